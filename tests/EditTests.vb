''' <summary>
''' Drives Form1 through the Harness helpers to check that editing a slot and pressing Save
''' (Button2) writes the expected bytes. Each test opens a fresh sample save with Open, changes
''' controls or clicks menu items, saves, and reads the file back with Part. The result is compared
''' against slots built by MakeSlot and sealed by WithCrc. Copies reads both the main copy and the
''' quick copy of a slot, so a test can check that they agree or that the quick copy was cleared.
''' Dialogs raised by buttons are answered through Answer, which also returns the texts they showed.
''' </summary>
Public Class EditTests
    ''' <summary>The main copy and the quick copy of the slot at i, as they are in the file.</summary>
    Private Function Copies(file As String, i As Integer) As Byte()()
        ' Each part is 520 bytes: the slot and its four checksum bytes. The quick copy sits as far
        ' past Quick as the main copy sits past &H10, so slot 0 reads &H10 and &HC40, and slot 4
        ' (SlotAt 2096) reads 2096 and 5216.
        Return {Part(file, SlotAt(i), Slot_Size + 4), Part(file, SlotAt(i) - &H10 + Quick, Slot_Size + 4)}
    End Function

    <Fact>
    Sub ChecksumIsTheStandardCrc32()
        ' The ASCII digits 1 to 9 give the well-known CRC-32 check value, so a match shows
        ' ComputeChecksum follows standard CRC-32.
        Assert.Equal(&HCBF43926UI, SaveEdit.ComputeChecksum(System.Text.Encoding.ASCII.GetBytes("123456789")))
    End Sub

    <Fact>
    Sub SaveWritesTheEditedSlotWithItsChecksumAndQuickCopy()
        Dim file As String = Nothing
        Using form As Form1 = Open(SampleSave(), file)
            ' The Crown is offered only while Toadette is chosen.
            Assert.DoesNotContain("Crown", form.ComboBox12.Items.Cast(Of String)())
            form.NumericUpDown1.Value = 42
            ' Toadette must be chosen before the Crown is selected, since only then is the Crown
            ' in ComboBox12's list.
            form.ComboBox11.SelectedItem = "Toadette"
            form.ComboBox12.SelectedItem = "Crown"
            ' CheckBox2 adds 128 to the power-up byte, which is why the expected byte below is 128
            ' + 9.
            form.CheckBox2.Checked = True
            form.Button2.PerformClick()
            Assert.Equal("Slot 1 saved...", form.ToolStripLabel3.Text)

            ' Lives 42 fill bytes &HC to &H10, start-as 4 is Toadette, and the power-up is the
            ' Crown's 9 plus the 128 of CheckBox2; the quick-save byte stays 0.
            Dim expected As Byte() = MakeSlot(42, 4, 128 + 9, 0)
            Dim written As Byte()() = Copies(file, 0)
            Assert.Equal(WithCrc(expected), written(0))
            ' With CheckBox1 unchecked, Save writes the quick copy identical to the main copy,
            ' checksum included.
            Assert.Equal(written(0), written(1))
            ' The other slots are untouched.
            Assert.Equal(SampleSave().Skip(SlotAt(1)).Take(Quick - SlotAt(1)), Part(file, SlotAt(1), Quick - SlotAt(1)))

            form.ComboBox11.SelectedItem = "Mario"
            Assert.DoesNotContain("Crown", form.ComboBox12.Items.Cast(Of String)())
            ' Leaving Toadette drops the Crown from the list and moves the selection back to the
            ' first entry.
            Assert.Equal(0, form.ComboBox12.SelectedIndex)
        End Using
    End Sub

    <Fact>
    Sub QuickSaveOffClearsTheQuickCopyAndOnFillsIt()
        Dim file As String = Nothing
        Using form As Form1 = Open(SampleSave(), file)
            form.CheckBox1.Checked = True
            form.Button2.PerformClick()
            Dim off As Byte() = MakeSlot(5, 0, 1, 0)
            ' With quick save off, the main copy carries 1 at &H20, the quick-save byte of the
            ' first campaign.
            off(&H20) = 1
            Assert.Equal(WithCrc(off), Copies(file, 0)(0))
            ' The quick copy is overwritten with 516 zero bytes followed by four fixed checksum
            ' bytes, not left as it was.
            Assert.Equal(New Byte(Slot_Size - 1) {}.Concat({&HAC, &H72, &H7B, &H17}), Copies(file, 0)(1))
            Assert.Equal("Is Quick Save slot: no", form.ToolStripLabel2.Text)

            form.CheckBox1.Checked = False
            form.Button2.PerformClick()
            ' Unchecking puts &H20 back to 0, and Save again mirrors the main copy into the quick
            ' copy.
            Assert.Equal(WithCrc(MakeSlot(5, 0, 1, 0)), Copies(file, 0)(0))
            Assert.Equal(Copies(file, 0)(0), Copies(file, 0)(1))
        End Using
    End Sub

    <Fact>
    Sub ItemMenuSetsThePlaceAndItsPicture()
        Dim file As String = Nothing
        Using form As Form1 = Open(SampleSave(), file)
            ' RightClick sends the context-menu message, so the item menu opens for PB03 just as
            ' it would for a user.
            RightClick(form.PB03)
            form.Nichts.PerformClick()
            Assert.Null(form.PB03.Image)
            RightClick(form.PB03)
            form.Crown.PerformClick()
            Assert.NotNull(form.PB03.Image)
            RightClick(form.PB07)
            form.Nichts.PerformClick()
            form.Button2.PerformClick()
            ' Item bytes start at &H151, so PB03 and PB07 are places 3 and 7: the Crown wrote 14
            ' in place 3, Nichts wrote 15 in place 7, and the other eight keep the values of
            ' Items.
            Assert.Equal(New Byte() {0, 1, 2, 14, 5, 6, 7, 15, 9, 14}, Part(file, SlotAt(0) + &H151, 10))
        End Using
    End Sub

    <Fact>
    Sub AllStarCoinsOnlyAfterYes()
        Dim file As String = Nothing
        Using form As Form1 = Open(SampleSave(), file)
            Answer(DialogResult.No, AddressOf form.Button4.PerformClick)
            form.Button2.PerformClick()
            ' Answering No leaves the 41 bytes from &H128 at zero, even after Save; the range ends
            ' just where the item bytes at &H151 begin.
            Assert.All(Part(file, SlotAt(0) + &H128, 41), Sub(b) Assert.Equal(0, b))

            Dim asked As List(Of String) = Answer(DialogResult.Yes, AddressOf form.Button4.PerformClick)
            Assert.Equal({"This can't be undone, are you sure?"}, asked)
            form.Button2.PerformClick()
            Assert.All(Part(file, SlotAt(0) + &H128, 41), Sub(b) Assert.Equal(&H77, b))
            ' The fill touches neither the byte just before the range nor the item bytes after it.
            Assert.Equal(0, Part(file, SlotAt(0) + &H127, 1)(0))
            Assert.Equal(Items, Part(file, SlotAt(0) + &H151, 10))
        End Using
    End Sub

    <Fact>
    Sub UnlockAllLevelsRaisesTheLevelBytes()
        Dim slot As Byte() = MakeSlot(5, 0, 1, 0)
        ' Level 0 is locked; 1 and 2 are passed (&H43), where the table has &HCF and &H47.
        slot(&H6F + 1) = &H43
        slot(&H6F + 2) = &H43
        ' This slot has &H4D of 255 and &H51 of 1, while the kept slot has 5 and 9, so the two
        ' slots show which of these bytes the unlock rewrites.
        slot(&H4D) = 255 : slot(&H4E) = 7
        slot(&H51) = 1
        Dim kept As Byte() = MakeSlot(10, 1, 2, 1)
        kept(&H4D) = 5 : kept(&H4E) = 7
        kept(&H51) = 9
        Dim file As String = Nothing
        Using form As Form1 = Open(MakeSave(slot, kept), file)
            Answer(DialogResult.Yes, AddressOf form.Button6.PerformClick)
            form.Button2.PerformClick()
            Dim written As Byte() = Part(file, SlotAt(0), Slot_Size)
            ' The locked level 0 becomes &H47, level 1 turns from &H43 to &HC3, level 2 stays
            ' &H43, bytes 3 and 4 become &H47, and byte 5 becomes 1.
            Assert.Equal(New Byte() {&H47, &HC3, &H43, &H47, &H47, 1}, written.Skip(&H6F).Take(6))
            Assert.Equal(1, written(&H6F + 122))
            ' Here &H21 becomes 255, &H51 rises from 1 to 3, and &H4D and &H4E, which held 255 and
            ' 7, are cleared.
            Assert.Equal(New Byte() {255, 3, 0, 0}, {written(&H21), written(&H51), written(&H4D), written(&H4E)})

            ' Slot 2 keeps a higher &H51 and a &H4D that is not 255.
            form.RadioButton2.Checked = True
            Answer(DialogResult.Yes, AddressOf form.Button6.PerformClick)
            form.Button2.PerformClick()
            written = Part(file, SlotAt(1), Slot_Size)
            Assert.Equal(New Byte() {255, 9, 5, 7}, {written(&H21), written(&H51), written(&H4D), written(&H4E)})
        End Using
    End Sub

    <Fact>
    Sub CopiedSlotIsShownAtOnceAndWrittenBySave()
        Dim file As String = Nothing
        Using form As Form1 = Open(SampleSave(), file)
            form.RadioButton3.Checked = True
            form.btn_copy.PerformClick()
            Assert.True(form.btn_paste.Enabled)
            form.RadioButton1.Checked = True
            ' Pasting into slot 1 updates the controls at once and disables Paste again.
            form.btn_paste.PerformClick()
            Assert.Equal(20D, form.NumericUpDown1.Value)
            Assert.Equal("Toadette", form.ComboBox11.SelectedItem)
            Assert.False(form.btn_paste.Enabled)
            form.Button2.PerformClick()
            ' Save writes the pasted bytes, so slot 1's main copy now holds slot 3's values with a
            ' fresh checksum.
            Assert.Equal(WithCrc(MakeSlot(20, 4, 9, 0)), Copies(file, 0)(0))
        End Using
    End Sub

    <Fact>
    Sub SecondCampaignIsReadAndEditedInItsOwnPlace()
        Dim file As String = Nothing
        Using form As Form1 = Open(SampleSave(), file)
            ' Button7 switches to the second campaign, whose slots are SlotAt(3) to SlotAt(5); its
            ' caption then names the other campaign.
            form.Button7.PerformClick()
            Assert.Equal("Change to Super Mario", form.Button7.Text)
            Assert.Equal(30D, form.NumericUpDown1.Value)
            Assert.Equal("Blue Toad", form.ComboBox11.SelectedItem)
            form.RadioButton2.Checked = True
            ' Slot 2 of this campaign is index 4, built with quick-save byte 1, so CheckBox1 shows
            ' as checked.
            Assert.Equal(40D, form.NumericUpDown1.Value)
            Assert.True(form.CheckBox1.Checked)

            form.NumericUpDown1.Value = 44
            form.Button2.PerformClick()
            Assert.Equal(WithCrc(MakeSlot(44, 3, 4, 1)), Copies(file, 4)(0))
            ' Slot 2 of the first campaign keeps its bytes. Only the first 516 are compared
            ' because the sample file has zero checksum bytes there, while WithCrc adds a real
            ' one.
            Assert.Equal(WithCrc(MakeSlot(10, 1, 128 + 2, 1)).Take(Slot_Size), Copies(file, 1)(0).Take(Slot_Size))

            form.Button7.PerformClick()
            Assert.Equal("Change to Super Luigi", form.Button7.Text)
            ' Switching back keeps slot 2 selected and shows the first campaign's 10 lives.
            Assert.Equal(10D, form.NumericUpDown1.Value)
        End Using
    End Sub
End Class
