' A Windows Forms editor for a game save file, with three fixed-size slots per campaign, each
' stored twice: once in a main region and once in a quick-save region. Read_File loads the whole
' file chosen in OpenFileDialog1 and copies each slot's 516 bytes into the
' slotone/slottwo/slotthree arrays, which are also the entries of the slots list. Feed_Variables2
' shows the selected slot in the controls. Menu handlers, checkboxes and the unlock buttons change
' only those in-memory bytes, so nothing reaches disk until Write_Savefile runs. Write_Savefile
' writes the slot back at its offset, followed by a checksum from SaveEdit.ComputeChecksum, and
' then refreshes the controls.
Imports System.IO
Imports System.Net
Imports Microsoft.Win32

Public Class Form1
#Region "Variables"
    Public Declare Function PathIsDirectory Lib "shlwapi.dll" Alias "PathIsDirectoryA" (ByVal pszPath As String) As Long
    ''' <summary>
    ''' Upper bound of each slot array, so every slot buffer holds &amp;H204 = 516 bytes; the code
    ''' copies and writes Struct_Size + 1 bytes for that reason.
    ''' </summary>
    Private Struct_Size As Integer = &H203
    ''' <summary>
    ''' Main-region slot starts are 16, 536 and 1056, each 520 (&amp;H208) apart: 516 data bytes
    ''' plus a 4-byte checksum.
    ''' </summary>
    Private Struct_One As Integer = &H10
    Private Struct_Two As Integer = &H218
    Private Struct_Three As Integer = &H420
    ''' <summary>
    ''' Quick-save copies of the three slots start at 3136, 3656 and 4176, also 520 bytes apart.
    ''' </summary>
    Private Struct_One_quick As Integer = &HC40
    Private Struct_Two_quick As Integer = &HE48
    Private Struct_Three_quick As Integer = &H1050
    ''' <summary>
    ''' Set to 1560 for the second campaign and 0 otherwise; every file offset in Read_File and
    ''' Write_Savefile adds it, so slot 1 there starts at 16 + 1560 = 1576.
    ''' </summary>
    Private Offset_Luigi As Integer = 0
    ''' <summary>
    ''' 1 while the second campaign is active; it moves the quick-save flag up one byte and the
    ''' pipe-unlock byte down one byte.
    ''' </summary>
    Private Offset_Luigi_switch As Integer = 0

    ''' <summary>
    ''' Each of these equals its first-campaign counterpart plus 1560, e.g. &amp;H628 = &amp;H10 +
    ''' 1560; the reads and writes reach the same positions by adding Offset_Luigi instead.
    ''' </summary>
    Private Struct_One_luigi As Integer = &H628
    Private Struct_Two_luigi As Integer = &H830
    Private Struct_Three_luigi As Integer = &HA38

    Private Struct_One_quick_luigi As Integer = &H1258
    Private Struct_Two_quick_luigi As Integer = &H1460
    Private Struct_Three_quick_luigi As Integer = &H1668

    ''' <summary>
    ''' Positions inside a 516-byte slot buffer, not in the file; the offset_* fields below hold the
    ''' same values.
    ''' </summary>
    Public Enum Offset
        live = &HC
        start_powerup = &H16
        start_as = &H11
        inventory = &H151
        quicksave = &H20
        starcoins = &H128
        coins = &H2
        nabbit_unlocked = &H4D
        unlock_levels = &H6F
        unlock_pipes = &H21
        unlock_star_boulevard = &H23
        no_crash_after_unlock = &H51
    End Enum

    ''' <summary>
    ''' Written after 516 zero bytes when a slot's quick-save copy is blanked.
    ''' </summary>
    Private emptysave_crc() As Byte = {&HAC, &H72, &H7B, &H17} 'CRC of an "emptied" save
    ''' <summary>
    ''' Parallel to itemcodes: the item at index i is stored as itemcodes(i), so "Crown" is 14 and
    ''' "Nothing" is 15, which are the same codes the inventory menu handlers write.
    ''' </summary>
    Private items() As String = {"Mushroom", "Fire Flower", "Super Star", "Ice Flower", "Propeller Mushroom", "Mini Mushroom", "Penguin Suit", "Super Acorn", "P-Acorn", "Crown", "Nothing"}


    Private itemcodes() As Byte = {0, 1, 2, 3, 5, 6, 7, 8, 9, 14, 15}
    ''' <summary>
    ''' Target value for each byte starting at offset_unlock_levels; Button6 applies it byte by
    ''' byte, subject to the current value.
    ''' </summary>
    Private UnlockLevels() As Byte = {&H47, &HCF, &H47, &H47, &H47, 1, 1, 1, 0, 0, 0, &H47, &H47, &H47, &H47, &H47, &H47, &HCF, &H47, &H47, 1, 1, 1, &H42, 0, &H47, &H47, &H47, &H47, &H47, &H47, &H47, &H47, 1, 1, 1, 0, 0, &H47, &HCF, &H47, &H47, &H47, &H47, &H47, &H47, &H47, 1, 1, 1, 0, 0, 0, &H42, &H47, &HCF, &H47, &H47, &H47, &HCF, &H47, &HCF, &HCF, &H47, &H47, 1, 1, 1, 0, 2, 0, &H47, &HCF, &H47, &H47, &H47, &H47, &H47, &H47, &H47, &HCF, &H47, &H47, 1, 1, 1, &HCF, &H47, &HCF, &H47, &H47, &H47, &H47, &H47, &H47, 1, 1, 1, 0, 0, &HCF, &H47, &H47, &H47, &HCF, &H47, &H47, &H47, &H47, &H47, &H47, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1}
    Private onehundretpercent() As Byte = {&H43, &HC3, &H43, &H43, &H43, 1, 1, 1, 1, 0, 0, &H43, &H43, &H43, &H43, &H43, &H43, &HC3, &H43, &H43, 1, 1, 1, &H42, 0, &H43, &H43, &H43, &H43, &H43, &H43, &H43, &H43, 1, 1, 1, 0, 0, &H43, &HC3, &H43, &H43, &H43, &H43, &H43, &H43, &H43, 1, 1, 1, 0, &H42, 0, 0, &H43, &HC3, &H43, &H43, &H43, &HC3, &H43, &HC3, &HC3, &H43, &H43, 1, 1, 1, 0, 0, 0, &H43, &HC3, &H43, &H43, &H43, &H43, &H43, &H43, &H43, &HC3, &H43, &H43, 1, 1, 1, &HC3, &H43, &HC3, &H43, &H43, &H43, &H43, &H43, &H43, 1, 1, 1, &H42, &H42, &H43, &H43, &H43, &H43, &HC3, &H43, &H43, &H43, &H43, &H43, 1}

    Private teststring(10) As String
    Public Zeilen As New List(Of String)
    Private output As String

    Public bytestoread As String
    Public savepath As String
    Private datei As String
    Private dateiname As String
    Private crccheck As UInt32 = 0
    Private checksum2 As UInt32
    Private checksumcalculated As UInt16
    Private checksum(4) As Object
    Private origbytes() As Object
    Private changedbytes() As Object

    ''' <summary>
    ''' Zero block that Write_Savefile writes over a slot's quick-save copy; only its first 516
    ''' bytes are used.
    ''' </summary>
    Private emptybytes(516) As Byte
    Private bytes() As Byte

    ''' <summary>
    ''' These 516-byte buffers are filled by Read_File and edited in place, because the slots list
    ''' holds references to the same arrays.
    ''' </summary>
    Private slotone(Struct_Size) As Byte
    Private slottwo(Struct_Size) As Byte
    Private slotthree(Struct_Size) As Byte
    Private slotone_luigi(Struct_Size) As Byte
    Private slottwo_luigi(Struct_Size) As Byte
    Private slotthree_luigi(Struct_Size) As Byte

    Private quick_slotone(Struct_Size) As Byte
    Private quick_slottwo(Struct_Size) As Byte
    Private quick_slotthree(Struct_Size) As Byte
    Private quick_slotone_luigi(Struct_Size) As Byte
    Private quick_slottwo_luigi(Struct_Size) As Byte
    Private quick_slotthree_luigi(Struct_Size) As Byte

    ''' <summary>
    ''' Clipboard for one slot, filled by CopySave and read by PasteSave.
    ''' </summary>
    Private copybytes(Struct_Size) As Byte
    ''' <summary>
    ''' Index equals Save_Slot (0 to 2); Read_File appends the three slot buffers in order.
    ''' </summary>
    Private slots As List(Of Array)
    ''' <summary>
    ''' True means Write_Savefile mirrors the slot into its quick-save region; False means that
    ''' region is overwritten with zeros.
    ''' </summary>
    Private IsSlotQuick(3) As Boolean
    Private slotchanged(3) As Boolean

    Private emptysavesate As Boolean
    Private super_star As Byte = 0
    Private charpic_star As String = ""

    ''' <summary>
    ''' Expected hex text of the file's first four bytes; Read_File compares against it before
    ''' enabling editing.
    ''' </summary>
    Private checksavegame As String = "52505344"
    Private ControlsToToggle As New List(Of Control)

    Private offset_live As Integer = &HC

    Private offset_start_powerup As Integer = &H16
    Private offset_start_as As Integer = &H11

    Private offset_inventory As Integer = &H151
    Private offset_quicksave As Integer = &H20
    Private offset_starcoins As Integer = &H128
    Private offset_coins As Integer = &H2
    Private offset_nabbit_unlocked As Integer = &H4D
    Private offset_unlock_levels As Integer = &H6F
    Private offset_unlock_pipes As Integer = &H21
    Private offset_unlock_star_boulevard As Integer = &H23
    Private offset_no_crash_after_unlock As Integer = &H51


    Private check_save As String
    Private lives As Byte
    Private start_powerup As Byte
    Private start_as As Byte
    Private inventory(9) As Byte
    Private quick_save As Byte
    Private Save_Slot As Integer = 0

#End Region

#Region "Form1 is loaded"
    ''' <summary>
    ''' Shows a copy cursor when files are dragged over the form.
    ''' </summary>
    Private Sub Form1_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles Me.DragEnter
        If e.Data.GetDataPresent(DataFormats.FileDrop) Then
            e.Effect = DragDropEffects.Copy
        End If
    End Sub

    ''' <summary>
    ''' Gives every ComboBox in GroupBox1 the item list with "Nothing" preselected, starts the
    ''' update check on a background thread, and registers the controls that ToggleControls enables
    ''' or disables together.
    ''' </summary>
    Private Sub Form1_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        slots = New List(Of Array)
        For Each controls As Control In GroupBox1.Controls
            If controls.GetType() Is GetType(ComboBox) Then
                Dim boxes As ComboBox = CType(controls, ComboBox)
                boxes.Items.Add("Mushroom")
                boxes.Items.Add("Fire Flower")
                boxes.Items.Add("Super Star")
                boxes.Items.Add("Ice Flower")
                boxes.Items.Add("Propeller Mushroom")
                boxes.Items.Add("Mini Mushroom")
                boxes.Items.Add("Penguin Suit")
                boxes.Items.Add("Super Acorn")
                boxes.Items.Add("P-Acorn")
                boxes.Items.Add("Crown")
                boxes.Items.Add("Nothing")
                boxes.Text = "Nothing"
            End If
        Next
        BackgroundWorker1.RunWorkerAsync()
        ControlsToToggle.Add(Button2)
        ControlsToToggle.Add(ComboBox11)
        ControlsToToggle.Add(ComboBox12)
        ControlsToToggle.Add(CheckBox1)
        ControlsToToggle.Add(NumericUpDown1)
        ControlsToToggle.Add(CheckBox2)
        ControlsToToggle.Add(Button4)
        ControlsToToggle.Add(Button6)
        ControlsToToggle.Add(btn_copy)
    End Sub

    ''' <summary>
    ''' The API result is a number, so any nonzero return becomes True.
    ''' </summary>
    Function gPathIsDirectory(ByVal vsPath As String) As Boolean
        gPathIsDirectory = PathIsDirectory(vsPath)
    End Function

    ''' <summary>
    ''' Toggles the info panel; the button caption tells which state it is in.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click

        If TextBox3.Visible = False Then

            TextBox3.Visible = True
            Button1.Text = "Hide"
            LinkLabel1.Visible = True
            Label4.Visible = True

        Else
            TextBox3.Visible = False
            Button1.Text = "Info"
            LinkLabel1.Visible = False
            Label4.Visible = False

        End If


    End Sub
    ''' <summary>
    ''' Writes only the slot currently selected; the status text shows it 1-based.
    ''' </summary>
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click

        Write_Savefile()
        ToolStripLabel3.Text = "Slot " & Save_Slot + 1 & " saved..."
    End Sub


#End Region
#Region "Load Savegame"
    ''' <summary>
    ''' The backup folder name comes from the current date and time, with colons removed and spaces
    ''' turned into underscores, so each backup gets its own folder under the program directory. The
    ''' backup is copied before Read_File loads the file.
    ''' </summary>
    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click

        If OpenFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            datei = OpenFileDialog1.FileName
            dateiname = Path.GetFileName(OpenFileDialog1.FileName)
            Dim backupfolder As String = Application.StartupPath & "\Backup\" & Date.Now.ToString().Replace(":", "").Replace(" ", "_") & "\"
            Dim result As DialogResult = MessageBox.Show("Do you want to create a backup?" & vbCr & "Backup will be saved in " & vbCr & backupfolder, "Backup File?", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            If result = DialogResult.Yes Then
                If (Not Directory.Exists(backupfolder)) Then
                    System.IO.Directory.CreateDirectory(backupfolder)
                End If
                FileCopy(datei, backupfolder & dateiname)
            End If

            Read_File()
            ' Selecting the first radio button fires its CheckedChanged handler, which sets
            ' Save_Slot to 0 and shows that slot.
            RadioButton1.Select()

        End If


    End Sub

    ''' <summary>
    ''' Fills the UI from one slot buffer. A first byte of 0 counts as an empty slot: the editing
    ''' controls are disabled and reset, but copy/paste can still fill it.
    ''' </summary>
    Public Sub Feed_Variables2(ByVal slot() As Byte)
        ' Picture boxes are sorted by name so that the n-th box shows inventory byte
        ' offset_inventory + n.
        Dim placeboxes = From placebox In Me.GroupBox1.Controls.OfType(Of PictureBox)() Order By placebox.Name
        Dim countbox As Integer = 0
        ' Clearing this first fires CheckBox2_CheckedChanged, so super_star starts at 0 and is set
        ' again only if the star bit is present.
        CheckBox2.Checked = False

        If slot(0) = 0 Then
            'Empty Savegame
            'Disable all comboboxes. Disable Copy Button
            For Each pictureboxes As PictureBox In placeboxes
                pictureboxes.Image = Nothing
                pictureboxes.Enabled = False
            Next
            ToolStripLabel1.Text = "Selected slot " & Save_Slot + 1 & " is empty"
            ToolStripLabel2.Text = "You can copy and paste another Slot"
            Me.ToggleControls(False)
            Me.ComboBox11.SelectedIndex = 0
            Me.ComboBox12.SelectedIndex = 0
            Me.NumericUpDown1.Value = 1
            Return

        Else

            lives = slot(Offset.live)

            start_as = slot(offset_start_as)
            start_powerup = slot(offset_start_powerup)
            ' Read from &H20 in the first campaign and &H21 in the second.
            quick_save = slot(offset_quicksave + Offset_Luigi_switch)


            For Each pictureboxes As PictureBox In placeboxes

                ' Image resources are named "_" plus the item code, e.g. a byte of 5 loads "_5".
                pictureboxes.Image = My.Resources.ResourceManager.GetObject("_" + (slot(countbox + offset_inventory)).ToString)
                pictureboxes.Enabled = True
                countbox += 1
            Next

            ' Only the first of the five lives bytes is read; Write_Savefile writes all five with
            ' the same value.
            Me.NumericUpDown1.Value = lives

            Me.ComboBox11.SelectedIndex = start_as
            'Check if Super Star bit is set

            If start_powerup >= 128 Then
                start_powerup = start_powerup - 128
                CheckBox2.Checked = True

            End If

            Me.ComboBox12.SelectedIndex = start_powerup
            ' A flag byte of 0 marks the slot for mirroring into the quick-save region on the next
            ' write; any other value blanks that region.
            If quick_save = 0 Then
                Me.CheckBox1.Checked = False
                IsSlotQuick(Save_Slot) = True


            Else
                Me.CheckBox1.Checked = True
                IsSlotQuick(Save_Slot) = False
            End If

            ToggleControls(True)

            Button7.Enabled = True ' Button "Change Savegame"

            ToolStripLabel1.Text = "Selected slot " & Save_Slot + 1
            If IsSlotQuick(Save_Slot) = True Then
                ToolStripLabel2.Text = "Is Quick Save slot: yes"
            ElseIf Not IsSlotQuick(Save_Slot) = True Then
                ToolStripLabel2.Text = "Is Quick Save slot: no"
            End If
        End If


    End Sub
#End Region

    ''' <summary>
    ''' Computes the checksum of the current slot into crccheck without writing anything.
    ''' </summary>
    Public Sub check()
        crccheck = SaveEdit.ComputeChecksum(slots(Save_Slot))
    End Sub
#Region "Write Savegame"
    ''' <summary>
    ''' Copies the control values into the current slot buffer, then writes the buffer and its
    ''' checksum at 16 + 520 * Save_Slot + Offset_Luigi. Slot 2 in the first campaign, for example,
    ''' goes to 1056. The file is opened with OpenOrCreate and overwritten in place, so its length
    ''' and the other slots stay as they are.
    ''' </summary>
    Sub Write_Savefile()

        slots(Save_Slot)(offset_live) = NumericUpDown1.Value
        slots(Save_Slot)(offset_live + 1) = NumericUpDown1.Value
        slots(Save_Slot)(offset_live + 2) = NumericUpDown1.Value
        slots(Save_Slot)(offset_live + 3) = NumericUpDown1.Value
        slots(Save_Slot)(offset_live + 4) = NumericUpDown1.Value

        slots(Save_Slot)(offset_start_as) = ComboBox11.SelectedIndex
        ' Adds 128 back when the Super Star box is checked, restoring bit 7.
        slots(Save_Slot)(offset_start_powerup) = ComboBox12.SelectedIndex + super_star

        ' The checksum covers the buffer after the edits above, so it must be computed after them
        ' and before the write.
        crccheck = SaveEdit.ComputeChecksum(slots(Save_Slot))

        Dim fs As New FileStream(datei, FileMode.OpenOrCreate)
        Dim writer As BinaryWriter = New BinaryWriter(fs)
        writer.BaseStream.Position = Struct_One + Save_Slot * &H208 + Offset_Luigi
        writer.BaseStream.Write(slots(Save_Slot), 0, slots(Save_Slot).Length)

        Dim bytes As Byte()
        bytes = BitConverter.GetBytes(crccheck)
        ' BitConverter returns host byte order; reversing it stores the checksum most significant
        ' byte first on a little-endian machine.
        Array.Reverse(bytes)

        ' 516 data bytes plus these 4 fill the slot's full 520-byte stride.
        writer.BaseStream.Write(bytes, 0, 4)


        writer.BaseStream.Position = Struct_One_quick + &H208 * Save_Slot + Offset_Luigi

        If Not IsSlotQuick(Save_Slot) Then


            writer.BaseStream.Write(emptybytes, 0, Struct_Size + 1)
            writer.BaseStream.Write(emptysave_crc, 0, 4)

        ElseIf IsSlotQuick(Save_Slot) Then

            writer.BaseStream.Write(slots(Save_Slot), 0, slots(Save_Slot).Length)
            writer.BaseStream.Write(bytes, 0, 4)


        End If

        writer.Close()
        fs.Close()

        ' Re-reads the just-written buffer so the controls match what was saved.
        Feed_Variables2(slots.Item(Save_Slot))

    End Sub
#End Region

#Region "Get new inventory"
    ''' <summary>
    ''' Strips the first two characters of the picture box name and uses the rest as the inventory
    ''' index; e.g. a remainder of "3" writes at &amp;H151 + 3 = &amp;H154.
    ''' </summary>
    Public Sub GetNewInvBytes(name As String, value As Byte)

        slots(Save_Slot)(CInt(name.Remove(0, 2)) + offset_inventory) = value

    End Sub
#End Region

    Private Sub RadioButton3_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton3.CheckedChanged
        Save_Slot = 2
        Feed_Variables2(slotthree)
    End Sub

    Private Sub RadioButton2_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton2.CheckedChanged
        Save_Slot = 1
        Feed_Variables2(slottwo)
    End Sub

    Private Sub RadioButton1_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton1.CheckedChanged
        Save_Slot = 0
        Feed_Variables2(slotone)

    End Sub
    Private Sub RadioButton4_CheckedChanged(sender As Object, e As EventArgs)
        Save_Slot = 3
        Feed_Variables2(slotone_luigi)
    End Sub

#Region "Fill Inventory"
    ''' <summary>
    ''' Each inventory menu handler finds the picture box that opened the context menu, shows the
    ''' item image, and stores the item code in the slot buffer.
    ''' </summary>
    Private Sub Mushroom_Click(sender As Object, e As EventArgs) Handles Mushroom.Click
        Dim placebox As PictureBox = CType(DirectCast(DirectCast(sender, ToolStripMenuItem).Owner, ContextMenuStrip).SourceControl, PictureBox)
        placebox.Image = My.Resources.ResourceManager.GetObject("_0")
        GetNewInvBytes(placebox.Name, 0)

    End Sub
    Private Sub FireFlower_Click(sender As Object, e As EventArgs) Handles FireFlower.Click
        Dim placebox As PictureBox = CType(DirectCast(DirectCast(sender, ToolStripMenuItem).Owner, ContextMenuStrip).SourceControl, PictureBox)
        placebox.Image = My.Resources.ResourceManager.GetObject("_1")
        GetNewInvBytes(placebox.Name, 1)

    End Sub
    Private Sub SuperStar_Click(sender As Object, e As EventArgs) Handles SuperStar.Click
        Dim placebox As PictureBox = CType(DirectCast(DirectCast(sender, ToolStripMenuItem).Owner, ContextMenuStrip).SourceControl, PictureBox)
        placebox.Image = My.Resources.ResourceManager.GetObject("_2")
        GetNewInvBytes(placebox.Name, 2)

    End Sub
    Private Sub IceFlower_Click(sender As Object, e As EventArgs) Handles IceFlower.Click
        Dim placebox As PictureBox = CType(DirectCast(DirectCast(sender, ToolStripMenuItem).Owner, ContextMenuStrip).SourceControl, PictureBox)
        placebox.Image = My.Resources.ResourceManager.GetObject("_3")
        GetNewInvBytes(placebox.Name, 3)

    End Sub
    Private Sub PropellerMushroom_Click(sender As Object, e As EventArgs) Handles PropellerMushroom.Click
        Dim placebox As PictureBox = CType(DirectCast(DirectCast(sender, ToolStripMenuItem).Owner, ContextMenuStrip).SourceControl, PictureBox)
        placebox.Image = My.Resources.ResourceManager.GetObject("_5")
        GetNewInvBytes(placebox.Name, 5)

    End Sub
    Private Sub MiniMushroom_Click(sender As Object, e As EventArgs) Handles MiniMushroom.Click
        Dim placebox As PictureBox = CType(DirectCast(DirectCast(sender, ToolStripMenuItem).Owner, ContextMenuStrip).SourceControl, PictureBox)
        placebox.Image = My.Resources.ResourceManager.GetObject("_6")
        GetNewInvBytes(placebox.Name, 6)

    End Sub
    Private Sub PenguinSuit_Click(sender As Object, e As EventArgs) Handles PenguinSuit.Click
        Dim placebox As PictureBox = CType(DirectCast(DirectCast(sender, ToolStripMenuItem).Owner, ContextMenuStrip).SourceControl, PictureBox)
        placebox.Image = My.Resources.ResourceManager.GetObject("_7")
        GetNewInvBytes(placebox.Name, 7)

    End Sub
    Private Sub SuperAcorn_Click(sender As Object, e As EventArgs) Handles SuperAcorn.Click
        Dim placebox As PictureBox = CType(DirectCast(DirectCast(sender, ToolStripMenuItem).Owner, ContextMenuStrip).SourceControl, PictureBox)
        placebox.Image = My.Resources.ResourceManager.GetObject("_8")
        GetNewInvBytes(placebox.Name, 8)

    End Sub
    Private Sub PAcorn_Click(sender As Object, e As EventArgs) Handles PAcorn.Click
        Dim placebox As PictureBox = CType(DirectCast(DirectCast(sender, ToolStripMenuItem).Owner, ContextMenuStrip).SourceControl, PictureBox)
        placebox.Image = My.Resources.ResourceManager.GetObject("_9")
        GetNewInvBytes(placebox.Name, 9)

    End Sub
    Private Sub Crown_Click(sender As Object, e As EventArgs) Handles Crown.Click
        Dim placebox As PictureBox = CType(DirectCast(DirectCast(sender, ToolStripMenuItem).Owner, ContextMenuStrip).SourceControl, PictureBox)
        placebox.Image = My.Resources.ResourceManager.GetObject("_14")
        GetNewInvBytes(placebox.Name, 14)

    End Sub
    ''' <summary>
    ''' Code 15 is "Nothing", so the box is cleared instead of loading an image.
    ''' </summary>
    Private Sub Nichts_Click(sender As Object, e As EventArgs) Handles Nichts.Click
        Dim placebox As PictureBox = CType(DirectCast(DirectCast(sender, ToolStripMenuItem).Owner, ContextMenuStrip).SourceControl, PictureBox)
        placebox.Image = Nothing
        GetNewInvBytes(placebox.Name, 15)

    End Sub

#End Region

#Region "Copy and Paste"
    Private Sub btn_copy_Click(sender As Object, e As EventArgs) Handles btn_copy.Click
        CopySave()
        btn_paste.Enabled = True

    End Sub
    ''' <summary>
    ''' Copies only the 516 data bytes; the checksum is recomputed on the next write.
    ''' </summary>
    Sub CopySave()
        Array.Copy(slots(Save_Slot), copybytes, Struct_Size + 1)

    End Sub
    Sub PasteSave()
        ' The paste overwrites the target buffer in place, so the slots list sees it at once, but
        ' it reaches the file only through Write_Savefile.
        Array.Copy(copybytes, slots(Save_Slot), Struct_Size + 1)
        ' This is the quick-save byte at its first-campaign position. Offset_Luigi_switch is not
        ' added here.
        If copybytes(offset_quicksave) = 0 Then
            IsSlotQuick(Save_Slot) = True
        Else
            IsSlotQuick(Save_Slot) = False
        End If

        If emptysavesate = True Then
            IsSlotQuick(Save_Slot) = False
        End If

        Feed_Variables2(slots(Save_Slot))
    End Sub
    Private Sub btn_paste_Click(sender As Object, e As EventArgs) Handles btn_paste.Click
        btn_paste.Enabled = False
        PasteSave()

    End Sub

#End Region

#Region "Custom Savegame options"

    ''' <summary>
    ''' Keeps the flag byte and IsSlotQuick in step: checked stores 1 and stops mirroring, unchecked
    ''' stores 0 and mirrors the slot.
    ''' </summary>
    Private Sub CheckBox1_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox1.CheckedChanged
        If CheckBox1.Checked = True Then
            slots(Save_Slot)(offset_quicksave + Offset_Luigi_switch) = 1
            IsSlotQuick(Save_Slot) = False
        Else
            slots(Save_Slot)(offset_quicksave + Offset_Luigi_switch) = 0
            IsSlotQuick(Save_Slot) = True
        End If
    End Sub

    ''' <summary>
    ''' "Crown" is only offered when "Toadette" is selected. It is expected at index 9, so removing
    ''' it resets the power-up choice to the first entry.
    ''' </summary>
    Private Sub ComboBox11_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox11.SelectedIndexChanged

        'Disable Toadette Playing as Crown and vice versa
        If (ComboBox11.SelectedItem <> "Toadette") And (ComboBox12.Items.Item(ComboBox12.Items.Count - 1) = "Crown") Then
            ComboBox12.Items.RemoveAt(9)
            ComboBox12.SelectedIndex = 0
        ElseIf (ComboBox11.SelectedItem = "Toadette") And (ComboBox12.Items.Item(ComboBox12.Items.Count - 1) <> "Crown") Then
            ComboBox12.Items.Add("Crown")
        End If

        ' Character images are named after the selection with spaces removed, plus "_star" while
        ' the Super Star box is checked.
        PictureBox1.Image = My.Resources.ResourceManager.GetObject(ComboBox11.SelectedItem.ToString.Replace(" ", "") + charpic_star)

    End Sub
#End Region

#Region "Read whole savefile"

    ''' <summary>
    ''' Reads the whole file again from the dialog's current selection, using the current
    ''' Offset_Luigi. For each slot, a nonzero first byte in the quick-save region means the quick
    ''' copy is loaded; otherwise the main copy is used.
    ''' </summary>
    Sub Read_File()
        Dim reader As BinaryReader
        ' check_save is a String, so this stores the text "0".
        check_save = 0
        reader = New BinaryReader(OpenFileDialog1.OpenFile, System.Text.Encoding.Default)
        bytes = reader.ReadBytes(reader.BaseStream.Length)
        reader.Close()

        If bytes(Struct_One_quick + Offset_Luigi) > 0 Then

            Array.Copy(bytes, Struct_One_quick + Offset_Luigi, slotone, 0, Struct_Size + 1)
        Else
            Array.Copy(bytes, Struct_One + Offset_Luigi, slotone, 0, Struct_Size + 1)

        End If

        If bytes(Struct_Two_quick + Offset_Luigi) > 0 Then
            Array.Copy(bytes, Struct_Two_quick + Offset_Luigi, slottwo, 0, Struct_Size + 1)
        Else
            Array.Copy(bytes, Struct_Two + Offset_Luigi, slottwo, 0, Struct_Size + 1)
        End If

        If bytes(Struct_Three_quick + Offset_Luigi) > 0 Then
            Array.Copy(bytes, Struct_Three_quick + Offset_Luigi, slotthree, 0, Struct_Size + 1)
        Else
            Array.Copy(bytes, Struct_Three + Offset_Luigi, slotthree, 0, Struct_Size + 1)
        End If


        slots.Add(slotone)
        slots.Add(slottwo)
        slots.Add(slotthree)

        ' Builds two-digit hex text from the first four bytes for comparison with checksavegame.
        check_save = (bytes(0).ToString("X2") & bytes(1).ToString("X2") & bytes(2).ToString("X2") & bytes(3).ToString("X2"))

        ' Lists the current slot's 516 bytes next to the raw bytes of the first main slot at
        ' offset 16, as hex.
        For byte_Counter As Integer = 0 To Struct_Size

            ListBox1.Items.Add(Hex((slots(Save_Slot)(byte_Counter))))
            ListBox2.Items.Add(Hex(bytes(byte_Counter + Struct_One)))
        Next

        If check_save = checksavegame Then

            RadioButton1.Enabled = True
            RadioButton2.Enabled = True
            RadioButton3.Enabled = True
            Feed_Variables2(slots.Item(Save_Slot))


        Else
            ' The slots and datei now belong to this file, so nothing may be edited or saved.
            RadioButton1.Enabled = False
            RadioButton2.Enabled = False
            RadioButton3.Enabled = False
            btn_paste.Enabled = False
            Me.ToggleControls(False)
            MsgBox("Unknown File")
            Exit Sub

        End If

    End Sub

#End Region

    ''' <summary>
    ''' Sets the 41 bytes from &amp;H128 to &amp;H150 to &amp;H77, stopping just before the
    ''' inventory at &amp;H151. Like every edit here, this changes memory only.
    ''' </summary>
    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        Dim dialog As DialogResult
        dialog = MessageBox.Show("This can't be undone, are you sure?", "Get all Star Coins?", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
        If dialog = DialogResult.Yes Then
            ' 0 To 40 is inclusive, which gives 41 bytes.
            For counter As Integer = 0 To 40

                slots(Save_Slot)(counter + offset_starcoins) = &H77

            Next
        Else
            Exit Sub

        End If

    End Sub

#Region "Check for updates"
    ''' <summary>
    ''' Runs on the background worker. If the text fetched from the update address does not contain
    ''' this build's product version, the user is offered the releases page. Any network or parse
    ''' error is swallowed, so no prompt appears offline.
    ''' </summary>
    Sub CheckUpdate()
        Dim version As String
        Try

            Dim cville_req As HttpWebRequest = HttpWebRequest.Create(My.Settings.UpdateUrl)
            Dim cville_resp As HttpWebResponse = cville_req.GetResponse
            Dim cville_rstream As New StreamReader(cville_resp.GetResponseStream)
            version = cville_rstream.ReadToEnd
            cville_resp.Close()

            If Not version.Contains(Application.ProductVersion) Then
                Dim result As DialogResult = MessageBox.Show("There is a new version available. Do you want to visit GitHub?", "Update available", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                If result = DialogResult.Yes Then
                    Process.Start("https://updates.example/save-editor/releases")

                End If

            End If


        Catch ex As Exception

        End Try

    End Sub


#End Region

    Private Sub ToolStripLabel4_Click(sender As Object, e As EventArgs) Handles ToolStripLabel4.Click
        Process.Start("https://updates.example/save-editor/releases")
    End Sub

    Private Sub LinkLabel1_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        Process.Start("https://discord.gg/qyA38T8")
    End Sub

    ''' <summary>
    ''' Runs on a worker thread so the update request does not block the form while it loads.
    ''' </summary>
    Private Sub BackgroundWorker1_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker1.DoWork
        CheckUpdate()
    End Sub

    ''' <summary>
    ''' The "Crown" power-up shows the Peach image, with the star suffix if the star box is checked;
    ''' other choices show the character image.
    ''' </summary>
    Private Sub ComboBox12_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox12.SelectedIndexChanged


        If ComboBox12.SelectedItem = "Crown" Then

            PictureBox1.Image = My.Resources.ResourceManager.GetObject("Peach" + charpic_star)

        Else
            PictureBox1.Image = My.Resources.ResourceManager.GetObject(ComboBox11.SelectedItem.ToString.Replace(" ", "") + charpic_star)
        End If


    End Sub
#Region "Super Star"

    ''' <summary>
    ''' Sets both the image suffix and the 128 that Write_Savefile adds to the power-up byte.
    ''' </summary>
    Private Sub CheckBox2_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox2.CheckedChanged
        If CheckBox2.Checked = True Then
            charpic_star = ("_star")
            super_star = 128
        Else
            charpic_star = ""
            super_star = 0 'Delete Star bit if unchecked
        End If
        PictureBox1.Image = My.Resources.ResourceManager.GetObject(ComboBox11.SelectedItem.ToString.Replace(" ", "") + charpic_star)

    End Sub
#End Region


#Region "Unlock all levels"

    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
        MsgBox(UnlockLevels.Count)
    End Sub
    Private Sub ToggleControls(state As Boolean)
        ' Enable or Disable the controls depending on the state
        For Each item In ControlsToToggle
            item.Enabled = state
        Next
    End Sub

    ''' <summary>
    ''' Raises level bytes toward the UnlockLevels values without lowering them. Bytes below
    ''' &amp;H42 are replaced, and a 1 where the target is &amp;HCF is replaced. A &amp;H43 where
    ''' the target is &amp;HCF becomes &amp;HC3 instead. The changes stay in memory until the slot
    ''' is written.
    ''' </summary>
    Private Sub Button6_Click(sender As Object, e As EventArgs) Handles Button6.Click
        Dim dialog As DialogResult
        dialog = MessageBox.Show("This can't be undone, are you sure?", "Unlock all levels?", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
        If dialog = DialogResult.Yes Then
            For counter As Integer = 0 To UnlockLevels.Count - 1

                'save current state and new state of specific byte. Write new byte value
                'if new state is higher then previous state (needed for Pass stuff)

                If slots(Save_Slot)(counter + offset_unlock_levels) < &H42 Or UnlockLevels(counter) = &HCF And slots(Save_Slot)(counter + offset_unlock_levels) = 1 Then
                    slots(Save_Slot)(counter + offset_unlock_levels) = UnlockLevels(counter)

                ElseIf UnlockLevels(counter) = &HCF And slots(Save_Slot)(counter + offset_unlock_levels) = &H43 Then
                    slots(Save_Slot)(counter + offset_unlock_levels) = &HC3
                End If


            Next
            ' In the second campaign this moves to &H20, one position lower.
            slots(Save_Slot)(offset_unlock_pipes - Offset_Luigi_switch) = 255
            ' Raises the byte to at least 3 and leaves higher values alone.
            If slots(Save_Slot)(offset_no_crash_after_unlock) < 3 Then slots(Save_Slot)(offset_no_crash_after_unlock) = 3

            ' A value of 255 here is reset to 0, together with the byte at &H4E that follows it.
            If slots(Save_Slot)(Offset.nabbit_unlocked) = 255 Then
                slots(Save_Slot)(Offset.nabbit_unlocked) = 0
                slots(Save_Slot)(&H4E) = 0
            End If

        Else
            Exit Sub
        End If

    End Sub

#End Region

    ''' <summary>
    ''' Switches between campaigns by setting the 1560-byte file offset and the one-byte field
    ''' shift, then reloading the slots from the same file. The paste button is disabled so that a
    ''' slot copied under one campaign is not pasted into the other.
    ''' </summary>
    Private Sub Button7_Click(sender As Object, e As EventArgs) Handles Button7.Click
        If Offset_Luigi = 0 Then
            Button7.Text = "Change to Super Mario"
            Offset_Luigi = 1560 'New Super Luigi
            Offset_Luigi_switch = 1
            Read_File()
            Button7.BackColor = Color.Maroon
        Else
            Button7.Text = "Change to Super Luigi"
            Offset_Luigi = 0
            Offset_Luigi_switch = 0
            Read_File()
            Button7.BackColor = Color.Green
        End If
        btn_paste.Enabled = False

    End Sub

    Private Sub Button8_Click(sender As Object, e As EventArgs) Handles Button8.Click
        Process.Start("https://www.paypal.com/cgi-bin/webscr?cmd=_s-xclick&hosted_button_id=YOUR_BUTTON_ID&source=url")
    End Sub
End Class
