''' <summary>
''' Builds sample saves, opens them through Browse as a user would, and answers the dialogs that
''' the program asks on the way.
''' </summary>
Module Harness
    Public Const Slot_Size As Integer = 516
    Public Const Record As Integer = &H208
    Public Const Campaign As Integer = 1560
    Public Const Quick As Integer = &HC40
    Public ReadOnly Items As Byte() = {0, 1, 2, 3, 5, 6, 7, 8, 9, 14}

    Sub New()
        ' A fault in a handler fails its test instead of opening the exception dialog.
        Application.SetUnhandledExceptionMode(UnhandledExceptionMode.ThrowException)
    End Sub

    ''' <summary>One slot's 516 bytes with the given values and one of each item.</summary>
    Function MakeSlot(lives As Byte, startAs As Byte, powerup As Byte, quickSave As Byte) As Byte()
        Dim slot(Slot_Size - 1) As Byte
        slot(0) = 1 : slot(1) = 1 : slot(2) = 1
        For i As Integer = 0 To 4
            slot(&HC + i) = lives
        Next
        slot(&H11) = startAs
        slot(&H16) = powerup
        ' The quick-save byte: &H20 in the first campaign, &H21 in the second.
        slot(&H20) = quickSave
        slot(&H21) = quickSave
        Array.Copy(Items, 0, slot, &H151, 10)
        Return slot
    End Function

    ''' <summary>A whole file: "RPSD", then the main copies of the slots, three a campaign.</summary>
    Function MakeSave(ParamArray slots As Byte()()) As Byte()
        Dim file(Quick + 6 * Record - 1) As Byte
        Array.Copy(New Byte() {&H52, &H50, &H53, &H44}, file, 4)
        For i As Integer = 0 To slots.Length - 1
            Array.Copy(slots(i), 0, file, SlotAt(i), Slot_Size)
        Next
        Return file
    End Function

    ''' <summary>Where the main copy of slot i (0 to 5, 3 to 5 in the second campaign) starts.</summary>
    Function SlotAt(i As Integer) As Integer
        Return &H10 + (i Mod 3) * Record + (i \ 3) * Campaign
    End Function

    Function SampleSave() As Byte()
        Return MakeSave(MakeSlot(5, 0, 1, 0), MakeSlot(10, 1, 128 + 2, 1), MakeSlot(20, 4, 9, 0),
                        MakeSlot(30, 2, 3, 0), MakeSlot(40, 3, 4, 1), MakeSlot(50, 5, 5, 0))
    End Function

    ''' <summary>Writes the bytes as rp_savedata.dat in a new folder and returns its path.</summary>
    Function WriteSave(bytes As Byte()) As String
        Dim folder As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
        Directory.CreateDirectory(folder)
        Dim file As String = Path.Combine(folder, "rp_savedata.dat")
        System.IO.File.WriteAllBytes(file, bytes)
        Return file
    End Function

    ''' <summary>The bytes of the file from start on.</summary>
    Function Part(file As String, start As Integer, count As Integer) As Byte()
        Dim bytes As Byte() = System.IO.File.ReadAllBytes(file)
        Return bytes.Skip(start).Take(count).ToArray()
    End Function

    ''' <summary>Shows a new Form1 as the program starts it, and waits for its update check.</summary>
    Function ShowForm() As Form1
        Dim form As New Form1()
        form.Show()
        Do
            Application.DoEvents()
        Loop While form.BackgroundWorker1.IsBusy
        Return form
    End Function

    ''' <summary>
    ''' Runs the action while every dialog it opens is answered: a file dialog with Open, a
    ''' message box with the answer given. Returns the texts of the message boxes seen.
    ''' </summary>
    Function Answer(result As DialogResult, action As Action) As List(Of String)
        Dim seen As New List(Of String)
        Dim answered As New HashSet(Of Form)
        Dim timer As New Timer() With {.Interval = 50}
        AddHandler timer.Tick,
            Sub()
                For Each dialog As Form In Application.OpenForms.Cast(Of Form)().Where(Function(f) f.Modal AndAlso answered.Add(f)).ToArray()
                    Dim open As Button = FindButton(dialog, "Open")
                    If open IsNot Nothing Then
                        open.PerformClick()
                    Else
                        Dim text = dialog.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                        seen.Add(If(text Is Nothing, dialog.Text, CStr(text.GetValue(dialog))))
                        dialog.DialogResult = result
                    End If
                Next
            End Sub
        timer.Start()
        Try
            action()
        Finally
            timer.Dispose()
        End Try
        Return seen
    End Function

    Private Function FindButton(parent As Control, text As String) As Button
        For Each child As Control In parent.Controls
            If TypeOf child Is Button AndAlso child.Text = text Then Return CType(child, Button)
            Dim found As Button = FindButton(child, text)
            If found IsNot Nothing Then Return found
        Next
        Return Nothing
    End Function

    ''' <summary>A right click on the control: the message that opens its context menu.</summary>
    Sub RightClick(control As Control)
        Dim point As Point = control.PointToScreen(New Point(5, 5))
        Dim message As Message = Message.Create(control.Handle, &H7B, control.Handle, New IntPtr(point.Y << 16 Or point.X))
        GetType(Control).GetMethod("WndProc", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(control, {message})
    End Sub

    ''' <summary>Browse (Button3) on the file, with the backup question answered as given.</summary>
    Function Browse(form As Form1, file As String, Optional backup As DialogResult = DialogResult.No) As List(Of String)
        form.OpenFileDialog1.InitialDirectory = Path.GetDirectoryName(file)
        Return Answer(backup, AddressOf form.Button3.PerformClick)
    End Function

    ''' <summary>Shows Form1 and opens the bytes with Browse.</summary>
    Function Open(bytes As Byte(), ByRef file As String) As Form1
        file = WriteSave(bytes)
        Dim form As Form1 = ShowForm()
        Browse(form, file)
        Return form
    End Function

    ''' <summary>The slot's 516 bytes and its checksum, high byte first, as Save writes them.</summary>
    Function WithCrc(slot As Byte()) As Byte()
        Dim crc As Byte() = BitConverter.GetBytes(SaveEdit.ComputeChecksum(slot))
        Array.Reverse(crc)
        Return slot.Concat(crc).ToArray()
    End Function
End Module
