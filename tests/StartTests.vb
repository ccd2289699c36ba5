<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Public Class StartTests
    <Fact>
    Sub StartOpensForm1WithItsPicturesAndIcon()
        Dim shown As Form1 = Nothing
        Dim pictures As New List(Of Object)
        Dim boxes As Integer
        ' The entry point blocks in the message loop until Form1 closes, so a timer on that loop
        ' does the checking.
        Dim timer As New Timer() With {.Interval = 100}
        AddHandler timer.Tick,
            Sub()
                shown = Application.OpenForms.OfType(Of Form1)().FirstOrDefault()
                ' Keep polling until the form is visible and its update check has finished.
                If shown Is Nothing OrElse Not shown.Visible OrElse shown.BackgroundWorker1.IsBusy Then Return
                timer.Stop()
                pictures.AddRange({shown.Icon, shown.PictureBox1.Image, shown.Mushroom.Image, shown.Crown.Image})
                boxes = shown.GroupBox1.Controls.OfType(Of PictureBox)().Count()
                ' Closing the main form ends the run, so Invoke returns.
                shown.Close()
            End Sub
        timer.Start()
        ' The program's own entry: My.Application runs and makes Form1 its main form.
        GetType(Form1).Assembly.EntryPoint.Invoke(Nothing, New Object() {New String() {}})
        timer.Dispose()
        Assert.Equal("NSMBUD-Save Editor 1.2 - by Jordan", shown.Text)
        Assert.All(pictures, Sub(p) Assert.NotNull(p))
        ' GroupBox1 holds ten picture boxes, as many as the item bytes at &H151.
        Assert.Equal(10, boxes)
    End Sub

    <Fact>
    Sub InfoShowsAndHidesTheInfoText()
        Using form As Form1 = ShowForm()
            form.Button1.PerformClick()
            Assert.True(form.TextBox3.Visible AndAlso form.LinkLabel1.Visible AndAlso form.Label4.Visible)
            Assert.StartsWith("Savegame Editor", form.TextBox3.Text)
            Assert.Equal("Hide", form.Button1.Text)
            form.Button1.PerformClick()
            Assert.False(form.TextBox3.Visible OrElse form.LinkLabel1.Visible OrElse form.Label4.Visible)
            Assert.Equal("Info", form.Button1.Text)
        End Using
    End Sub
End Class
