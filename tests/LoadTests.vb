''' <summary>
''' Opens sample saves through Browse and checks what Form1 shows afterwards. It covers the backup
''' question and the copy it makes, the slot values in the controls, and how an unknown header or an
''' empty slot disables editing. Every expected value traces back to the MakeSlot arguments in
''' Harness.
''' </summary>
Public Class LoadTests
    <Fact>
    Sub BrowseBacksUpTheFileAndShowsSlotOne()
        Dim file As String = WriteSave(SampleSave())
        ' Backups go under the program's own startup folder, so Finally deletes that folder
        ' whether or not the test passes.
        Dim backups As String = Path.Combine(Application.StartupPath, "Backup")
        Using form As Form1 = ShowForm()
            Try
                Dim asked As List(Of String) = Browse(form, file, DialogResult.Yes)
                Assert.StartsWith("Do you want to create a backup?", asked.Single())
                ' The copy may sit in any subfolder of Backup, but there must be exactly one,
                ' equal byte for byte to the file.
                Dim copy As String = Directory.GetFiles(backups, "rp_savedata.dat", SearchOption.AllDirectories).Single()
                Assert.Equal(System.IO.File.ReadAllBytes(file), System.IO.File.ReadAllBytes(copy))

                Assert.True(form.RadioButton1.Checked AndAlso form.RadioButton3.Enabled)
                Assert.Equal("Selected slot 1", form.ToolStripLabel1.Text)
                ' Slot 1 was built with lives 5, start-as 0 and power-up 1, which show as Mario
                ' with a Mushroom.
                Assert.Equal(5D, form.NumericUpDown1.Value)
                Assert.Equal("Mario", form.ComboBox11.SelectedItem)
                Assert.Equal("Mushroom", form.ComboBox12.SelectedItem)
            Finally
                If Directory.Exists(backups) Then Directory.Delete(backups, True)
            End Try
        End Using
    End Sub

    <Fact>
    Sub AnotherHeaderIsAnUnknownFileThatCannotBeSaved()
        Dim bytes As Byte() = SampleSave()
        ' These bytes differ from the sample only in the first four, which replace RPSD.
        Array.Copy(New Byte() {&HAB, &HCD, &HEF, 1}, bytes, 4)
        Dim file As String = Nothing
        ' The valid sample is opened first so the slot buttons start enabled; the file is then
        ' overwritten and browsed again, which must disable them.
        Using form As Form1 = Open(SampleSave(), file)
            form.RadioButton2.Checked = True
            System.IO.File.WriteAllBytes(file, bytes)
            Dim asked As List(Of String) = Browse(form, file)
            Assert.Equal("Unknown File", asked.Last())
            Assert.False(form.RadioButton1.Enabled OrElse form.RadioButton2.Enabled OrElse form.RadioButton3.Enabled)
            Assert.False(form.Button2.Enabled)
        End Using
    End Sub

    <Fact>
    Sub EmptyFirstSlotShowsDefaultsAndTheOthersStillOpen()
        Dim file As String = Nothing
        ' Slot 1 is all zeros, unlike the two filled slots after it.
        Using form As Form1 = Open(MakeSave(New Byte(Slot_Size - 1) {}, MakeSlot(10, 1, 2, 1), MakeSlot(20, 4, 9, 0)), file)
            Assert.Equal("Selected slot 1 is empty", form.ToolStripLabel1.Text)
            Assert.False(form.Button2.Enabled OrElse form.ComboBox11.Enabled OrElse form.btn_copy.Enabled OrElse form.PB00.Enabled)
            Assert.Equal(0, form.ComboBox11.SelectedIndex)
            Assert.Equal(0, form.ComboBox12.SelectedIndex)
            ' An empty slot leaves the controls at their defaults: first entries and 1 life.
            Assert.Equal(1D, form.NumericUpDown1.Value)

            form.RadioButton2.Checked = True
            Assert.Equal("Selected slot 2", form.ToolStripLabel1.Text)
            Assert.True(form.Button2.Enabled)
            Assert.Equal(10D, form.NumericUpDown1.Value)
        End Using
    End Sub

    <Fact>
    Sub SelectingASlotShowsItsValues()
        Dim file As String = Nothing
        Dim bytes As Byte() = SampleSave()
        ' A slot with no coins is still a save.
        bytes(SlotAt(2) + 2) = 0
        Using form As Form1 = Open(bytes, file)
            ' Slot 1 has quick-save byte 0, so the label says yes and CheckBox1 is unchecked.
            Assert.Equal("Is Quick Save slot: yes", form.ToolStripLabel2.Text)
            Assert.False(form.CheckBox1.Checked)

            ' Slot 2: Luigi with a Fire Flower and the Super Star bit, quick save off.
            form.RadioButton2.Checked = True
            Assert.Equal("Selected slot 2", form.ToolStripLabel1.Text)
            Assert.Equal(10D, form.NumericUpDown1.Value)
            Assert.Equal("Luigi", form.ComboBox11.SelectedItem)
            Assert.Equal("Fire Flower", form.ComboBox12.SelectedItem)
            Assert.True(form.CheckBox2.Checked)
            ' Slot 2 was built with power-up 128 + 2 and quick-save byte 1.
            Assert.True(form.CheckBox1.Checked)
            Assert.Equal("Is Quick Save slot: no", form.ToolStripLabel2.Text)

            ' Slot 3: Toadette with the Crown; the star of slot 2 is not carried over.
            form.RadioButton3.Checked = True
            Assert.Equal(20D, form.NumericUpDown1.Value)
            Assert.Equal("Toadette", form.ComboBox11.SelectedItem)
            Assert.Equal("Crown", form.ComboBox12.SelectedItem)
            ' Slot 3's power-up 9 lacks the 128 bit, so CheckBox2 is cleared on switching.
            Assert.False(form.CheckBox2.Checked)
            Dim boxes = form.GroupBox1.Controls.OfType(Of PictureBox)()
            ' Slot 3 holds an item in every place, so each picture box in GroupBox1 has an image.
            Assert.All(boxes, Sub(box) Assert.True(box.Enabled AndAlso box.Image IsNot Nothing))
        End Using
    End Sub
End Class
