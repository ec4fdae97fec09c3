' Loads a .dat item file into a list, lets the user edit each entry's text through a character
' table, and writes the file back. Each record is read in order, while its text is fetched from a
' separate block at ofsText + szHeader. The arrays indexed by record number are shared by loading,
' list selection, editing and saving. Saving recomputes every text pointer from the current text
' lengths before anything is written.
Imports System.IO

Public Class frmEditor1X
    Dim sOpenPath As String
    Dim sSavePath As String

    Const MAX_ENTRYS As Integer = 10000

    Dim numData As Integer
    Dim szData As Integer
    Dim ofsText As Integer
    Dim szHeader As Integer

    ''' <summary>
    ''' Each array has MAX_ENTRYS + 1 slots, since a VB array bound is the upper index, and slot i
    ''' always describes record i.
    ''' </summary>
    Dim data1_ptr(MAX_ENTRYS) As UInt16
    Dim data1_txt(MAX_ENTRYS)() As Byte
    Dim data1_txt_str(MAX_ENTRYS) As String
    Dim data1_data(MAX_ENTRYS) As UInt16


    Dim other_data(MAX_ENTRYS)() As Byte

    Private Sub mnuOpen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuOpen.Click
        If OpenFileDlg("*.dat|*.dat", "Load Item Data", sOpenPath) = True Then
            Me.ReadFile(sOpenPath)
        End If
    End Sub

    Private Sub mnuSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSave.Click
        ' There is nothing to save before a file is opened.
        If lstData.Items.Count > 0 AndAlso SaveFileDlg("*.dat|*.dat", "Save Item Data", System.IO.Path.GetFileName(sOpenPath), sSavePath) = True Then
            Me.WriteFile(sSavePath)
        End If
    End Sub

    Private Sub mnuExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuExit.Click
        Close()
    End Sub

    Private Sub mnuReloadThingyTable_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuReloadThingyTable.Click
        If chkASCII.Checked = True Then
            ReadThingyTable(True)
        Else
            ReadThingyTable(False)
        End If
    End Sub

    Private Sub ReadFile(ByVal Path As String)
        Dim brdr As New BinaryReader(File.OpenRead(Path))

        lstData.Items.Clear()

        ' The four header fields start after a 16-byte prefix that is skipped on reading.
        brdr.BaseStream.Seek(16, SeekOrigin.Begin)

        numData = brdr.ReadInt32
        szData = brdr.ReadInt32
        ofsText = brdr.ReadInt32
        szHeader = brdr.ReadInt32

        ' The bound is inclusive, so numData + 1 records are read; WriteFile and
        ' RecalculateOffsets use the same bound.
        For i As Integer = 0 To numData
            data1_ptr(i) = brdr.ReadUInt16
            data1_data(i) = brdr.ReadUInt16
            ' A record is szData bytes: two UInt16 values, then szData - 4 bytes kept unchanged so
            ' they can be written back as read.
            other_data(i) = brdr.ReadBytes(szData - 4)

            ' The position is saved and restored around the text read so the next record is read
            ' straight after this one.
            Dim pos As Long = brdr.BaseStream.Position
            brdr.BaseStream.Seek(ofsText + szHeader + data1_ptr(i), SeekOrigin.Begin)

            data1_txt(i) = ReadTextArray(brdr)
            brdr.BaseStream.Seek(pos, SeekOrigin.Begin)

            Dim ItemText As String = String.Format("{0:D4} - {1}", i, TranslateWithTableHEXtoCHAR(ByteArrayToString(data1_txt(i), data1_txt(i).Length)))

            lstData.Items.Add(ItemText)
        Next

        brdr.Close()
    End Sub

    Private Sub WriteFile(ByVal Path As String)
        ' This must run before the old file is deleted and before the record loop, since the
        ' pointers written there come from it and it fails on a missing text or an overflow.
        Call RecalculateOffsets()

        DeleteFileIfExist(Path)
        Dim bwrt As New BinaryWriter(File.OpenWrite(Path))

        ' The 16-byte prefix is always written as the Int32 values 1, 0, 0, 0.
        bwrt.Write(1)
        bwrt.Write(0)
        bwrt.Write(0)
        bwrt.Write(0)
        bwrt.Write(numData)
        bwrt.Write(szData)
        bwrt.Write(ofsText)
        bwrt.Write(szHeader)

        For i As Integer = 0 To numData
            bwrt.Write(data1_ptr(i))
            bwrt.Write(data1_data(i))
            bwrt.Write(other_data(i))
        Next

        ' The texts start at ofsText + szHeader, which may lie past the end of the records.
        bwrt.Seek(ofsText + szHeader, SeekOrigin.Begin)
        For i As Integer = 0 To numData
            bwrt.Write(data1_txt(i))
        Next

        bwrt.Close()
    End Sub

    Private Sub RecalculateOffsets()
        Dim lastpos As Integer = 0 'first string starts at position 0

        For i As Integer = 0 To numData
            ' Each pointer is the sum of the earlier text lengths, so lengths 5 and 3 give
            ' pointers 0 and 5, and the next would be 8.
            data1_ptr(i) = CType(lastpos, UInt16)
            lastpos = lastpos + data1_txt(i).Length
        Next
    End Sub

    Private Sub lstData_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstData.SelectedIndexChanged
        Dim pos As Integer = lstData.SelectedIndex

        If pos > -1 Then
            ' Shows the record's data value and its text length in bytes.
            txtOffset1.Text = data1_data(pos) & " - " & data1_txt(pos).Length

            data1_txt_str(pos) = ByteArrayToString(data1_txt(pos), 0)
            txtNameEnc.Text = data1_txt_str(pos)
            txtName.Text = TranslateWithTableHEXtoCHAR(data1_txt_str(pos))
        End If
    End Sub

    Private Sub btnApplyText1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnApplyText1.Click
        Dim pos As Integer = lstData.SelectedIndex

        If pos > -1 Then
            ' Only the text bytes change here; the pointers are brought in line with the new
            ' lengths when the file is saved.
            data1_txt(pos) = HexStringToByteArray(TranslateWithTableCHARtoHEX(txtName.Text, 0))

            lstData.Items.Item(pos) = String.Format("{0:D4} - {1}", pos, txtName.Text)
        End If
    End Sub
End Class
