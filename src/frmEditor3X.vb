' Edits a binary item data file made of fixed-size records, each pointing at three byte texts
' stored in a text block after the record table. ReadFile loads the header, records and texts into
' parallel arrays indexed by entry, and fills the list with the first text of each. Selecting a
' list entry shows its three texts, and the apply buttons put edited text back into the byte
' arrays. WriteFile first rebuilds every text pointer from the current text lengths through
' RecalculateOffsets, then writes the header, the records and the packed texts.
Imports System.IO

Public Class frmEditor3X
    Private sOpenPath As String
    Private sSavePath As String

    ''' <summary>
    ''' Arrays declared with this bound have MAX_ENTRYS + 1 slots, indices 0 to 10000. The loops run
    ''' 0 To numData, so a file whose numData is above 10000 raises IndexOutOfRangeException.
    ''' </summary>
    Const MAX_ENTRYS As Integer = 10000

    ''' <summary>
    ''' Header values read at offset &amp;H10 and written back unchanged. szData is the byte size of
    ''' one record, and ofsText + szHeader is where pointer 0 of the text block lies.
    ''' </summary>
    Private numData As Integer
    Private szData As Integer
    Private ofsText As Integer
    Private szHeader As Integer

    ''' <summary>
    ''' For each entry, the _ptr arrays hold offsets into the text block, _txt the raw text bytes,
    ''' and _txt_str a cached string form that is refreshed only when the entry is selected.
    ''' </summary>
    Private data1_ptr(MAX_ENTRYS) As UInt16
    Private data1_txt(MAX_ENTRYS)() As Byte
    Private data1_txt_str(MAX_ENTRYS) As String

    Private data2_ptr(MAX_ENTRYS) As UInt16
    Private data2_txt(MAX_ENTRYS)() As Byte
    Private data2_txt_str(MAX_ENTRYS) As String

    Private data3_ptr(MAX_ENTRYS) As UInt16
    Private data3_txt(MAX_ENTRYS)() As Byte
    Private data3_txt_str(MAX_ENTRYS) As String

    ''' <summary>
    ''' The UInt16 that follows each pointer in the record is kept and written back as read. It is
    ''' only displayed beside the text length.
    ''' </summary>
    Private data1_data(MAX_ENTRYS) As UInt16
    Private data2_data(MAX_ENTRYS) As UInt16
    Private data3_data(MAX_ENTRYS) As UInt16

    ''' <summary>
    ''' Record bytes around the third pointer pair, kept so each record is rewritten with the same
    ''' contents.
    ''' </summary>
    Private other_data(MAX_ENTRYS)() As Byte
    Private other_data2(MAX_ENTRYS)() As Byte

    Private Sub mnuOpen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuOpen.Click
        If (OpenFileDlg("*.dat|*.dat", "Load Item Data", sOpenPath) = True) Then
            ReadFile(sOpenPath)
        End If
    End Sub

    Private Sub mnuSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSave.Click
        ' There is nothing to save before a file is opened.
        If lstData.Items.Count > 0 AndAlso (SaveFileDlg("*.dat|*.dat", "Save Item Data", Path.GetFileName(sOpenPath), sSavePath) = True) Then
            WriteFile(sSavePath)
        End If
    End Sub

    Private Sub mnuExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuExit.Click
        Me.Close()
    End Sub

    Private Sub mnuReloadThingyTable_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuReloadThingyTable.Click
        If chkASCII.Checked Then
            ReadThingyTable(True)
        Else
            ReadThingyTable(False)
        End If
    End Sub

    Private Sub btnApplyData1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnApplyData1.Click
        Dim idx As Integer = lstData.SelectedIndex

        If (idx > -1) Then
            ' A new text length moves no pointers until the next save. Only this button relabels
            ' the list, because the list shows the data1 text.
            data1_txt(idx) = HexStringToByteArray(TranslateWithTableCHARtoHEX(txtData1.Text, 0))
            lstData.Items(idx) = String.Format("{0:D4} - {1}", idx, txtData1.Text)
        End If
    End Sub

    Private Sub btnApplyData2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnApplyData2.Click
        Dim idx As Integer = lstData.SelectedIndex

        If (idx > -1) Then
            data2_txt(idx) = HexStringToByteArray(TranslateWithTableCHARtoHEX(txtData2.Text, 0))
        End If
    End Sub

    Private Sub btnApplyData3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnApplyData3.Click
        Dim idx As Integer = lstData.SelectedIndex

        If (idx > -1) Then
            data3_txt(idx) = HexStringToByteArray(TranslateWithTableCHARtoHEX(txtData3.Text, 0))
        End If
    End Sub

    Private Sub lstData_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstData.SelectedIndexChanged
        Dim idx As Integer = lstData.SelectedIndex

        If (idx > -1) Then
            ' Shows the stored UInt16 and the current byte length of each text, for example "12 -
            ' 7".
            txtOffset1.Text = data1_data(idx) & " - " & data1_txt(idx).Length
            txtOffset2.Text = data2_data(idx) & " - " & data2_txt(idx).Length
            txtOffset3.Text = data3_data(idx) & " - " & data3_txt(idx).Length

            data1_txt_str(idx) = ByteArrayToString(data1_txt(idx), 0)
            data2_txt_str(idx) = ByteArrayToString(data2_txt(idx), 0)
            data3_txt_str(idx) = ByteArrayToString(data3_txt(idx), 0)

            txtData1ENC.Text = data1_txt_str(idx)
            txtData2ENC.Text = data2_txt_str(idx)
            txtData3ENC.Text = data3_txt_str(idx)

            txtData1.Text = TranslateWithTableHEXtoCHAR(data1_txt_str(idx))
            txtData2.Text = TranslateWithTableHEXtoCHAR(data2_txt_str(idx))
            txtData3.Text = TranslateWithTableHEXtoCHAR(data3_txt_str(idx))
        End If
    End Sub

    Private Sub ReadFile(ByVal Path As String)
        Dim datfile As New BinaryReader(File.OpenRead(Path))
        Dim itm As String = Nothing

        lstData.Items.Clear()

        ' The first 16 bytes are skipped; WriteFile puts four Int32 values, 1, 0, 0 and 0, there.
        datfile.BaseStream.Seek(&H10, SeekOrigin.Begin)

        numData = datfile.ReadInt32()
        szData = datfile.ReadInt32()
        ofsText = datfile.ReadInt32()
        szHeader = datfile.ReadInt32()


        For i As Integer = 0 To numData
            data1_ptr(i) = datfile.ReadUInt16()
            data1_data(i) = datfile.ReadUInt16()
            data2_ptr(i) = datfile.ReadUInt16()
            data2_data(i) = datfile.ReadUInt16()
            ' The size of the block before the third pair depends on the record size. For szData
            ' &HE4 (228) it is &HA4 (164) bytes, leaving 228 - 12 - 164 = 52 bytes for
            ' other_data2. For 84 it is 28 bytes, leaving 44. The 12 counts the six UInt16 fields.
            If szData = &HE4 Then
                other_data(i) = datfile.ReadBytes(&HA4)
            ElseIf szData = 84 Then
                other_data(i) = datfile.ReadBytes(28)
            End If
            data3_ptr(i) = datfile.ReadUInt16()
            data3_data(i) = datfile.ReadUInt16()

            other_data2(i) = datfile.ReadBytes(szData - 12 - other_data(i).Length)

            With datfile
                ' The position of the next record is saved so that the text reads, which jump into
                ' the text block, can return to the record table.
                Dim p As Long = .BaseStream.Position

                ' Each text starts at its pointer, counted from ofsText + szHeader.
                .BaseStream.Seek(ofsText + szHeader + data1_ptr(i), SeekOrigin.Begin)
                data1_txt(i) = ReadTextArray(datfile)

                .BaseStream.Seek(ofsText + szHeader + data2_ptr(i), SeekOrigin.Begin)
                data2_txt(i) = ReadTextArray(datfile)

                .BaseStream.Seek(ofsText + szHeader + data3_ptr(i), SeekOrigin.Begin)
                data3_txt(i) = ReadTextArray(datfile)

                .BaseStream.Seek(p, SeekOrigin.Begin)
            End With

            ' The list label is the translated first text after a four-digit index, the same
            ' format that btnApplyData1 writes.
            itm = String.Format("{0:D4} - {1}", i, TranslateWithTableHEXtoCHAR(ByteArrayToString(data1_txt(i), data1_txt(i).Length)))

            lstData.Items.Add(itm)
        Next

        datfile.Close()
    End Sub

    Private Sub WriteFile(ByVal Path As String)
        ' Pointers must be rebuilt before the record table is written, because the table carries
        ' them, and before the old file is deleted, because a missing text fails here.
        RecalculateOffsets()

        ' File.OpenWrite does not truncate an existing file, so without this delete a shorter save
        ' would leave old bytes at the end.
        DeleteFileIfExist(Path)

        Dim datfile As New BinaryWriter(File.OpenWrite(Path))

        ' Each literal is an Integer, so these calls write four Int32 values that fill the 16
        ' bytes ReadFile skips.
        datfile.Write(1)
        datfile.Write(0)
        datfile.Write(0)
        datfile.Write(0)
        datfile.Write(numData)
        datfile.Write(szData)
        datfile.Write(ofsText)
        datfile.Write(szHeader)

        ' Records are written in the same field order ReadFile reads them, carrying the rebuilt
        ' pointers.
        For i As Integer = 0 To numData
            datfile.Write(data1_ptr(i))
            datfile.Write(data1_data(i))
            datfile.Write(data2_ptr(i))
            datfile.Write(data2_data(i))
            datfile.Write(other_data(i))
            datfile.Write(data3_ptr(i))
            datfile.Write(data3_data(i))
            datfile.Write(other_data2(i))
        Next

        ' Texts are written in the order data1, data2, data3 per entry, the same order
        ' RecalculateOffsets accumulates. The first pointer, 0, is the byte at ofsText + szHeader.
        datfile.Seek(ofsText + szHeader, SeekOrigin.Begin)
        For j As Integer = 0 To numData
            datfile.Write(data1_txt(j))
            datfile.Write(data2_txt(j))
            datfile.Write(data3_txt(j))
        Next

        datfile.Close()
    End Sub

    ''' <summary>
    ''' Packs the texts end to end. If entry 0 has text lengths 5, 3 and 4, its pointers become 0, 5
    ''' and 8, and entry 1's data1 pointer becomes 12. CUShort raises OverflowException once the
    ''' running sum passes 65535, which stops WriteFile before the old file is deleted.
    ''' </summary>
    Private Sub RecalculateOffsets()
        Dim sum As Integer = 0

        For i As Integer = 0 To numData
            data1_ptr(i) = CUShort(sum)
            sum += data1_txt(i).Length

            data2_ptr(i) = CUShort(sum)
            sum += data2_txt(i).Length

            data3_ptr(i) = CUShort(sum)
            sum += data3_txt(i).Length
        Next
    End Sub
End Class
