' Edits a binary item-data file made of fixed-size records, each pointing at two byte-encoded
' texts. ReadFile fills the parallel arrays below and the list box. The selection handler decodes
' the chosen entry into the text boxes, and the Apply buttons encode edits back into the byte
' arrays. WriteFile rebuilds the text pointers through RecalculateOffsets before writing records
' and texts. CSV export and import pass the same texts through the translation table, and import
' needs a file loaded first because it overwrites existing list items and uses the loaded entry
' count.
Imports System.IO

Public Class frmEditor2X

    'OpenFile
    Dim sOpenPath As String

    'SaveFile
    Dim sSavePath As String

    ''' <summary>
    ''' Arrays declared with this upper bound hold 10001 slots, and every loop runs 0 To numData, so
    ''' a numData read from a file must not exceed 10000.
    ''' </summary>
    Const MAX_ENTRYS As Integer = 10000

    ''' <summary>
    ''' numData is used as the last index, not a count: a value of 3 makes every loop handle four
    ''' entries.
    ''' </summary>
    Dim numData As Integer
    ''' <summary>
    ''' szData is the full record size, including the 8 bytes of the two UInt16 pairs, and ofsText
    ''' plus szHeader is the file position where the texts begin.
    ''' </summary>
    Dim szData As Integer
    Dim ofsText As Integer
    Dim szHeader As Integer

    'Data 1
    Dim data1_ptr(MAX_ENTRYS) As UInt16

    ''' <summary>
    ''' Raw encoded bytes per entry; data1_txt_str caches their string form and is refreshed only
    ''' when an entry is selected.
    ''' </summary>
    Dim data1_txt(MAX_ENTRYS)() As Byte
    Dim data1_txt_str(MAX_ENTRYS) As String

    'Data 2
    Dim data2_ptr(MAX_ENTRYS) As UInt16

    Dim data2_txt(MAX_ENTRYS)() As Byte
    Dim data2_txt_str(MAX_ENTRYS) As String

    'Unknown Data
    Dim data1_data(MAX_ENTRYS) As UInt16
    ''' <summary>
    ''' The second UInt16 of each pair is shown in the offset boxes and written back unchanged;
    ''' other_data holds the remaining szData - 8 bytes of each record.
    ''' </summary>
    Dim data2_data(MAX_ENTRYS) As UInt16
    Dim other_data(MAX_ENTRYS)() As Byte


    ''' <summary>
    ''' The chosen path stays in sOpenPath, whose file name the save dialog later offers as its
    ''' default.
    ''' </summary>
    Private Sub mnuOpen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuOpen.Click
        If OpenFileDlg("*.dat|*.dat", "Load Item Data", sOpenPath) Then
            ReadFile(sOpenPath)
        End If
    End Sub

    Private Sub mnuSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSave.Click
        ' Suggests the name of the file last opened; there is nothing to save before one is.
        If lstData.Items.Count > 0 AndAlso SaveFileDlg("*.dat|*.dat", "Save Item Data", IO.Path.GetFileName(sOpenPath), sSavePath) Then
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

    Private Sub mnuExportCSV_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuExportCSV.Click

        ' Shares sSavePath with the .dat save dialog, so the last path chosen in either one is
        ' kept.
        If SaveFileDlg("*.csv|*.csv", "Save CSV", "export.csv", sSavePath) Then
            ExportCSV(sSavePath)
        End If

    End Sub

    Private Sub ExportCSV(ByVal Path As String)

        Dim objWriter As New System.IO.StreamWriter(Path)

        ' Each row is the decoded first text, a semicolon, the decoded second text and a trailing
        ' semicolon, matching the two fields ImportCSV reads back.
        For i As Integer = 0 To numData
            'Data 1
            objWriter.Write(TranslateWithTableHEXtoCHAR(ByteArrayToString(data1_txt(i), 0)) & ";")
            'Data 2
            objWriter.Write(TranslateWithTableHEXtoCHAR(ByteArrayToString(data2_txt(i), 0)) & ";")


            objWriter.WriteLine()
        Next

        objWriter.Close()

    End Sub

    Private Sub mnuImportCSV_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuImportCSV.Click
        If OpenFileDlg("*.csv|*.csv", "Load CSV", sOpenPath) Then
            ImportCSV(sOpenPath)
        End If

    End Sub

    Private Sub ImportCSV(ByVal Path As String)

        Dim objReader As New System.IO.StreamReader(Path)
        Dim aData() As String

        ' Reads exactly numData + 1 lines and only their first two fields; rows map to entries by
        ' position, and lstData.Items(i) must already exist.
        For i As Integer = 0 To numData
            aData = Split(objReader.ReadLine(), ";")
            data1_txt(i) = HexStringToByteArray(TranslateWithTableCHARtoHEX(aData(0), 0))
            data2_txt(i) = HexStringToByteArray(TranslateWithTableCHARtoHEX(aData(1), 0))

            lstData.Items(i) = String.Format("{0:D4} - {1}", i, aData(0))
        Next

        objReader.Close()

    End Sub

    Private Sub mnuReplaceText2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuReplaceText2.Click

        ' Preset most text2
        For i As Integer = 0 To numData

            ' Every second text becomes the encoding of the literal two-character string \0, since
            ' VB strings have no escape sequences; first texts are left as they are.
            data2_txt(i) = HexStringToByteArray(TranslateWithTableCHARtoHEX("\0", 0))

        Next

    End Sub


    Private Sub mnuReplace2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuReplace2.Click

        Dim text1 As String
        Dim text2 As String

        For i As Integer = 0 To numData

            text1 = TranslateWithTableHEXtoCHAR(ByteArrayToString(data1_txt(i), 0))
            text2 = TranslateWithTableHEXtoCHAR(ByteArrayToString(data2_txt(i), 0))

            ' The comparison is on decoded text, so only texts decoding exactly to -\0 are reset;
            ' the list label changes only for the first text, the only one the list shows.
            If text2 = "-\0" Then
                data2_txt(i) = HexStringToByteArray(TranslateWithTableCHARtoHEX("\0", 0))
            End If

            If text1 = "-\0" Then
                data1_txt(i) = HexStringToByteArray(TranslateWithTableCHARtoHEX("\0", 0))
                lstData.Items(i) = String.Format("{0:D4} - {1}", i, "\0")
            End If

        Next

    End Sub

    Private Sub btnApplyName_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnApplyName.Click

        Dim intIndex As Integer = lstData.SelectedIndex

        If intIndex > -1 Then
            data1_txt(intIndex) = HexStringToByteArray(TranslateWithTableCHARtoHEX(txtName.Text, 0))
            lstData.Items(intIndex) = String.Format("{0:D4} - {1}", intIndex, txtName.Text)
        End If

    End Sub

    Private Sub btnApplyDesc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnApplyDesc.Click

        Dim intIndex As Integer = lstData.SelectedIndex

        If intIndex > -1 Then
            ' The list shows only the first text, so no label refresh is needed here.
            data2_txt(intIndex) = HexStringToByteArray(TranslateWithTableCHARtoHEX(txtDesc.Text, 0))
        End If

    End Sub

    Private Sub lstData_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstData.SelectedIndexChanged

        Dim intIndex As Integer = lstData.SelectedIndex

        ' Fills the boxes with the second UInt16 and byte length of each text, then the encoded
        ' string and its decoded form; edits in these boxes change nothing until an Apply button
        ' is pressed.
        If intIndex > -1 Then

            'Offsets
            txtOffset1.Text = data1_data(intIndex) & " - " & data1_txt(intIndex).Length
            txtOffset2.Text = data2_data(intIndex) & " - " & data2_txt(intIndex).Length

            'Encoded

            data1_txt_str(intIndex) = ByteArrayToString(data1_txt(intIndex), 0)
            data2_txt_str(intIndex) = ByteArrayToString(data2_txt(intIndex), 0)

            'Name
            txtNameEnc.Text = data1_txt_str(intIndex)
            txtDescEnc.Text = data2_txt_str(intIndex)

            'Decoded
            txtName.Text = TranslateWithTableHEXtoCHAR(data1_txt_str(intIndex))
            txtDesc.Text = TranslateWithTableHEXtoCHAR(data2_txt_str(intIndex))

        End If

    End Sub

#Region "I/O"

    Private Sub ReadFile(ByVal Path As String)

        'File
        Dim BinaryR As BinaryReader
        BinaryR = New BinaryReader(System.IO.File.OpenRead(Path))

        'Clear
        lstData.Items.Clear()

        'Read Header
        BinaryR.BaseStream.Seek(&H10, SeekOrigin.Begin)

        'Read File Count
        numData = BinaryR.ReadInt32
        'Read Size
        szData = BinaryR.ReadInt32
        'Read Offset Text
        ofsText = BinaryR.ReadInt32
        'Read Size of Header
        szHeader = BinaryR.ReadInt32

        'Read File + Decode Text
        Dim bakPosition As Long

        ' Each record is four UInt16 values followed by szData - 8 bytes; the text reads jump
        ' elsewhere, and bakPosition restores the cursor so the next record is read in sequence.
        ' Example: ofsText &H1000, szHeader &H20 and a pointer of &H40 seek to &H1060.
        For i As Integer = 0 To numData

            'Data 1
            data1_ptr(i) = BinaryR.ReadUInt16
            data1_data(i) = BinaryR.ReadUInt16

            'Data 2
            data2_ptr(i) = BinaryR.ReadUInt16
            data2_data(i) = BinaryR.ReadUInt16

            'Other Data (minus 8 bytes)
            other_data(i) = BinaryR.ReadBytes(szData - 8)

            '
            bakPosition = BinaryR.BaseStream.Position

            'Read Name
            BinaryR.BaseStream.Seek(ofsText + szHeader + data1_ptr(i), SeekOrigin.Begin)
            ' ReadTextArray decides where each text ends.
            data1_txt(i) = ReadTextArray(BinaryR)

            'Read Description
            BinaryR.BaseStream.Seek(ofsText + szHeader + data2_ptr(i), SeekOrigin.Begin)
            data2_txt(i) = ReadTextArray(BinaryR)

            '
            BinaryR.BaseStream.Seek(bakPosition, SeekOrigin.Begin)

            'Add
            Dim str As String = String.Format("{0:D4} - {1}", i, TranslateWithTableHEXtoCHAR(ByteArrayToString(data1_txt(i), data1_txt(i).Length)))
            lstData.Items.Add(str)

        Next

        BinaryR.Close()

    End Sub

    ''' <summary>
    ''' Texts are written from ofsText + szHeader, where ReadFile finds them; ofsText and szHeader
    ''' are written unchanged.
    ''' </summary>
    Private Sub WriteFile(ByVal Path As String)

        ' Recalculate Offsets, before the old file is deleted, since a missing text fails here
        RecalculateOffsets()

        ' Delete File
        DeleteFileIfExist(Path)

        'File
        Dim BinaryW As BinaryWriter
        ' OpenWrite does not truncate an existing file, which is why it is deleted first;
        ' otherwise bytes past the new end would remain.
        BinaryW = New BinaryWriter(System.IO.File.OpenWrite(Path))

        'Write Magic
        ' Integer literals write 4 bytes each, so these four fill the 16-byte block that ReadFile
        ' skips with its seek to &H10.
        BinaryW.Write(&H1)
        BinaryW.Write(&H0)
        BinaryW.Write(&H0)
        BinaryW.Write(&H0)

        'Write File Count
        BinaryW.Write(numData)
        'Write Size
        BinaryW.Write(szData)
        'Write Offset Text
        BinaryW.Write(ofsText)
        'Write Size of Header
        BinaryW.Write(szHeader)

        'Write Others
        For i As Integer = 0 To numData
            ' Records are written back to back right after the 32-byte header, in the layout
            ' ReadFile parses, with each UInt16 taking 2 bytes.
            BinaryW.Write(data1_ptr(i))
            BinaryW.Write(data1_data(i))
            BinaryW.Write(data2_ptr(i))
            BinaryW.Write(data2_data(i))
            BinaryW.Write(other_data(i))
        Next

        'Write Text
        BinaryW.Seek(ofsText + szHeader, SeekOrigin.Begin)
        ' Texts go out in the order RecalculateOffsets assigned, the first then the second text of
        ' entry 0, then entry 1, so every pointer matches the written position.
        For i As Integer = 0 To numData

            'Text 1
            BinaryW.Write(data1_txt(i))

            'Text 2
            BinaryW.Write(data2_txt(i))

        Next

        BinaryW.Close()

    End Sub

    ''' <summary>
    ''' Packs all texts contiguously, relative to the start of the text area. Example: entry 0 with
    ''' 5- and 10-byte texts gets pointers 0 and 5, and entry 1 starts at 15. The running total is
    ''' an Integer stored into UInt16 arrays, so the conversion succeeds only while it stays within
    ''' 65535.
    ''' </summary>
    Private Sub RecalculateOffsets()

        ' Recalculate the Offsets
        Dim CurrentOffset As Integer = 0

        For i As Integer = 0 To numData

            ' Save Offset for Data1
            data1_ptr(i) = CurrentOffset

            ' Add Size
            CurrentOffset += data1_txt(i).Length

            ' Save Offset for Data2
            data2_ptr(i) = CurrentOffset

            ' Add Size
            CurrentOffset += data2_txt(i).Length

        Next

    End Sub

#End Region


End Class
