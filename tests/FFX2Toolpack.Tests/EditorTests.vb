Imports System.IO

''' <summary>
''' xUnit makes a new instance per test, so every test starts with the game table loaded.
''' </summary>
Public Class EditorTests
    Public Sub New()
        ReadThingyTable(False)
    End Sub

    <Fact>
    Public Sub Editor1XAppliesAndSavesWithPointersRebuilt()
        ' The texts start 16 bytes after the records, where ofsText + szHeader points.
        Dim src() As Byte = MakeDat("t1x.dat", 8, {0}, {({POTION}), ({ETHER}), ({ELIXIR})}, 16)

        ' With no texts, as before any file is opened, a save fails before the chosen file is
        ' touched.
        Using frm As New frmEditor1X
            Assert.ThrowsAny(Of Exception)(Sub() CallPrivate(frm, "WriteFile", sRoot & "t1x.dat"))
        End Using
        Assert.Equal(src, File.ReadAllBytes(sRoot & "t1x.dat"))

        Using frm As New frmEditor1X
            frm.Show()
            CallPrivate(frm, "ReadFile", sRoot & "t1x.dat")
            ' Each entry is listed as its four-digit index and decoded text.
            Assert.Equal({"0000 - Potion\0", "0001 - Ether\0", "0002 - Elixir\0"}, Items(frm.lstData))

            frm.lstData.SelectedIndex = 1
            ' Selecting an entry fills the hex box with its bytes and the text box with their
            ' decoding.
            Assert.Equal(ETHER, frm.txtNameEnc.Text)
            Assert.Equal("Ether\0", frm.txtName.Text)

            frm.txtName.Text = "Hi-Ether\0"
            frm.btnApplyText1.PerformClick()
            CallPrivate(frm, "WriteFile", sRoot & "t1x_new.dat")
        End Using

        Using frm As New frmEditor1X
            frm.Show()
            CallPrivate(frm, "ReadFile", sRoot & "t1x_new.dat")
            ' Elixir still reads back, so its pointer followed the longer text.
            Assert.Equal({"0000 - Potion\0", "0001 - Hi-Ether\0", "0002 - Elixir\0"}, Items(frm.lstData))
        End Using

        ' Entry 2's text moved 3 bytes on; the records' other bytes are kept.
        Dim saved() As Byte = File.ReadAllBytes(sRoot & "t1x_new.dat")
        ' Record 2 starts at 32 + 2 * 8 = 48; its pointer was 7 + 6 = 13 behind Potion\0 and
        ' Ether\0, and becomes 7 + 9 = 16 behind the 9-byte Hi-Ether\0.
        Assert.Equal(CUShort(16), BitConverter.ToUInt16(saved, 32 + 2 * 8))
        ' Bytes 50 to 55 are the rest of the record after its 2-byte pointer.
        Assert.Equal(src.Skip(32 + 2 * 8 + 2).Take(6), saved.Skip(32 + 2 * 8 + 2).Take(6))
    End Sub

    <Fact>
    Public Sub Editor2XAppliesBothTextsAndSaves()
        ' Two texts per 20-byte record, with pointers at offsets 0 and 4, and 8 zero bytes before
        ' the texts.
        MakeDat("t2x.dat", 20, {0, 4}, {({POTION, HEALS}), ({ETHER, CURES})}, 8)

        Using frm As New frmEditor2X
            frm.Show()
            CallPrivate(frm, "ReadFile", sRoot & "t2x.dat")
            frm.lstData.SelectedIndex = 1
            Assert.Equal(CURES, frm.txtDescEnc.Text)
            Assert.Equal("Cures\0", frm.txtDesc.Text)

            frm.txtName.Text = "Elixir\0"
            frm.btnApplyName.PerformClick()
            frm.txtDesc.Text = "Heals\0"
            frm.btnApplyDesc.PerformClick()
            CallPrivate(frm, "WriteFile", sRoot & "t2x_new.dat")
        End Using

        Using frm As New frmEditor2X
            frm.Show()
            CallPrivate(frm, "ReadFile", sRoot & "t2x_new.dat")
            Assert.Equal({"0000 - Potion\0", "0001 - Elixir\0"}, Items(frm.lstData))
            frm.lstData.SelectedIndex = 1
            Assert.Equal(HEALS, frm.txtDescEnc.Text)
        End Using
    End Sub

    <Fact>
    Public Sub Editor2XExportsAndImportsCSV()
        MakeDat("t2x.dat", 20, {0, 4}, {({POTION, HEALS}), ({ETHER, CURES})})

        Using frm As New frmEditor2X
            frm.Show()
            CallPrivate(frm, "ReadFile", sRoot & "t2x.dat")
            CallPrivate(frm, "ExportCSV", sRoot & "t2x.csv")
            ' One line per entry: name, then description, each followed by a semicolon.
            Assert.Equal({"Potion\0;Heals\0;", "Ether\0;Cures\0;"}, File.ReadAllLines(sRoot & "t2x.csv"))

            File.WriteAllLines(sRoot & "t2x.csv", {"Potion\0;Heals\0;", "Elixir\0;Heals\0;"})
            ' The second row changes both texts of entry 1.
            CallPrivate(frm, "ImportCSV", sRoot & "t2x.csv")
            Assert.Equal({"0000 - Potion\0", "0001 - Elixir\0"}, Items(frm.lstData))
            CallPrivate(frm, "WriteFile", sRoot & "t2x_new.dat")
        End Using

        ' Skipping the header and the two 20-byte records compares only the texts, against a file
        ' built with Elixir and Heals for entry 1.
        Assert.Equal(MakeDat("t2x.dat", 20, {0, 4}, {({POTION, HEALS}), ({ELIXIR, HEALS})}).Skip(32 + 40), File.ReadAllBytes(sRoot & "t2x_new.dat").Skip(32 + 40))
    End Sub

    <Fact>
    Public Sub Editor2XReplaceMenusChangeWhatTheyName()
        MakeDat("t2x.dat", 20, {0, 4}, {({POTION, DASH}), ({DASH, CURES}), ({ETHER, HEALS})})

        Using frm As New frmEditor2X
            frm.Show()
            CallPrivate(frm, "ReadFile", sRoot & "t2x.dat")

            ' Every text that was -\0, name or description, becomes a lone terminator.
            frm.mnuReplace2.PerformClick()
            Assert.Equal({"0000 - Potion\0", "0001 - \0", "0002 - Ether\0"}, Items(frm.lstData))
            CallPrivate(frm, "WriteFile", sRoot & "t2x_new.dat")
            ' Past the header and three 20-byte records, Potion's description and entry 1's name
            ' are now a single 00.
            Assert.Equal(Bytes(POTION & "00" & "00" & CURES & ETHER & HEALS), File.ReadAllBytes(sRoot & "t2x_new.dat").Skip(32 + 60))

            ' The second menu then empties every description and keeps the names.
            frm.mnuReplaceText2.PerformClick()
            CallPrivate(frm, "WriteFile", sRoot & "t2x_new.dat")
            Assert.Equal(Bytes(POTION & "00" & "00" & "00" & ETHER & "00"), File.ReadAllBytes(sRoot & "t2x_new.dat").Skip(32 + 60))
        End Using
    End Sub

    ''' <summary>
    ''' Runs for a 228-byte record with the third pointer at 172, and for an 84-byte one with it at
    ''' 36 and 16 padding bytes.
    ''' </summary>
    <Theory>
    <InlineData(&HE4, 172, 0)>
    <InlineData(84, 36, 16)>
    Public Sub Editor3XAppliesAndSavesBothRecordSizes(ByVal szData As Integer, ByVal ptr3 As Integer, ByVal Pad As Integer)
        Dim src() As Byte = MakeDat("t3x.dat", szData, {0, 4, ptr3}, {({POTION, HEALS, ETHER}), ({ELIXIR, CURES, DASH})}, Pad)

        Using frm As New frmEditor3X
            frm.Show()
            CallPrivate(frm, "ReadFile", sRoot & "t3x.dat")
            frm.lstData.SelectedIndex = 1
            Assert.Equal("-\0", frm.txtData3.Text)

            ' Ether\0 is a byte shorter than Elixir\0, so entry 1's later pointers drop from 26
            ' and 32 to 25 and 31.
            frm.txtData1.Text = "Ether\0"
            frm.btnApplyData1.PerformClick()
            frm.txtData3.Text = "Potion\0"
            frm.btnApplyData3.PerformClick()
            CallPrivate(frm, "WriteFile", sRoot & "t3x_new.dat")
        End Using

        Dim expected() As Byte = MakeDat("t3x.dat", szData, {0, 4, ptr3}, {({POTION, HEALS, ETHER}), ({ETHER, CURES, POTION})}, Pad)
        ' The whole file is compared, so the pointers, the untouched record bytes and the padding
        ' must match too.
        Assert.Equal(expected, File.ReadAllBytes(sRoot & "t3x_new.dat"))
        ' Confirms the edits changed the file, so the match above is not just the source written
        ' back.
        Assert.NotEqual(src, expected)
    End Sub

    <Fact>
    Public Sub Editor6XSavesSevenTextsAndEveryOtherByte()
        ' Seven texts per 128-byte record, with six pointers at the start and one at 72, and 24
        ' padding bytes.
        Dim src() As Byte = MakeDat("t6x.dat", 128, {0, 4, 8, 12, 16, 20, 72}, {
            ({POTION, HEALS, ETHER, CURES, ELIXIR, DASH, POTION}),
            ({ETHER, DASH, CURES, POTION, HEALS, ELIXIR, ETHER})}, 24)

        Using frm As New frmEditor6X
            frm.Show()
            CallPrivate(frm, "ReadFile", sRoot & "t6x.dat")
            CallPrivate(frm, "WriteFile", sRoot & "t6x_new.dat")
        End Using

        ' Reading and saving with no edit must give back the file byte for byte.
        Assert.Equal(src, File.ReadAllBytes(sRoot & "t6x_new.dat"))

        Using frm As New frmEditor6X
            frm.Show()
            CallPrivate(frm, "ReadFile", sRoot & "t6x_new.dat")
            frm.lstData.SelectedIndex = 1
            Assert.Equal({"Ether\0", "-\0", "Cures\0", "Potion\0", "Heals\0", "Elixir\0", "Ether\0"},
                         {frm.txtText1.Text, frm.txtText2.Text, frm.txtText3.Text, frm.txtText4.Text, frm.txtText5.Text, frm.txtText6.Text, frm.txtText7.Text})
        End Using
    End Sub
End Class
