' Loads, shows and saves a table of item records held in a .dat file. Each record carries seven
' 16-bit text pointers, each with a companion value, plus opaque byte runs. ReadFile fills the
' parallel per-field arrays and the list box. Selecting a list entry shows that record's seven
' texts both raw and translated. WriteFile rebuilds the file from the same arrays after
' RecalculateOffsets repacks the texts end to end. All arrays are shared state indexed by record
' number, and a list index equals a record index.
Imports System.IO

Public Class frmEditor6X

    Dim sOpenPath As String
    Dim sSavePath As String

    ''' <summary>
    ''' Arrays declared with this bound hold indexes 0 to 10000, so a file whose numData exceeds
    ''' 10000 raises IndexOutOfRangeException while loading.
    ''' </summary>
    Const MAX_ENTRYS As Integer = 10000

    ''' <summary>
    ''' Header values from the file. numData is the last record index: loops run 0 To numData, so
    ''' there are numData + 1 records. szData is the size of one record, and ofsText plus szHeader
    ''' is the offset of the text block that every pointer is relative to.
    ''' </summary>
    Dim numData, szData, ofsText, szHeader As Integer

    ''' <summary>
    ''' For each of the seven text fields, _ptr is the offset into the text block, _txt holds the
    ''' raw bytes read there, and _txt_str holds the string form filled when an entry is selected.
    ''' </summary>
    Dim data1_ptr(MAX_ENTRYS) As UInt16
    Dim data1_txt(MAX_ENTRYS)() As Byte
    Dim data1_txt_str(MAX_ENTRYS) As String

    Dim data2_ptr(MAX_ENTRYS) As UInt16
    Dim data2_txt(MAX_ENTRYS)() As Byte
    Dim data2_txt_str(MAX_ENTRYS) As String

    Dim data3_ptr(MAX_ENTRYS) As UInt16
    Dim data3_txt(MAX_ENTRYS)() As Byte
    Dim data3_txt_str(MAX_ENTRYS) As String

    Dim data4_ptr(MAX_ENTRYS) As UInt16
    Dim data4_txt(MAX_ENTRYS)() As Byte
    Dim data4_txt_str(MAX_ENTRYS) As String

    Dim data5_ptr(MAX_ENTRYS) As UInt16
    Dim data5_txt(MAX_ENTRYS)() As Byte
    Dim data5_txt_str(MAX_ENTRYS) As String

    Dim data6_ptr(MAX_ENTRYS) As UInt16
    Dim data6_txt(MAX_ENTRYS)() As Byte
    Dim data6_txt_str(MAX_ENTRYS) As String

    Dim data7_ptr(MAX_ENTRYS) As UInt16
    Dim data7_txt(MAX_ENTRYS)() As Byte
    Dim data7_txt_str(MAX_ENTRYS) As String

    ''' <summary>
    ''' The value stored after each pointer in a record; it is written back exactly as it was read.
    ''' </summary>
    Dim data1_data(MAX_ENTRYS) As UInt16
    Dim data2_data(MAX_ENTRYS) As UInt16
    Dim data3_data(MAX_ENTRYS) As UInt16
    Dim data4_data(MAX_ENTRYS) As UInt16
    Dim data5_data(MAX_ENTRYS) As UInt16
    Dim data6_data(MAX_ENTRYS) As UInt16
    Dim data7_data(MAX_ENTRYS) As UInt16

    ''' <summary>
    ''' Opaque byte runs of each record, 48 bytes and szData - 76 bytes, copied back verbatim on
    ''' save so the record layout round-trips.
    ''' </summary>
    Dim other_data(MAX_ENTRYS)() As Byte
    Dim other_data2(MAX_ENTRYS)() As Byte

    Private Sub mnuOpen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuOpen.Click
        If OpenFileDlg("*.dat|*.dat", "Load Item Data", sOpenPath) Then
            ReadFile(sOpenPath)
        End If
    End Sub

    Private Sub mnuSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSave.Click
        ' There is nothing to save before a file is opened.
        If lstData.Items.Count > 0 AndAlso SaveFileDlg("*.dat|*.dat", "Save Item Data", Path.GetFileName(sOpenPath), sSavePath) Then
            WriteFile(sSavePath)
        End If
    End Sub

    Private Sub mnuExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuExit.Click
        Me.Close()
    End Sub

    Private Sub mnuReloadThingyTable_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuReloadThingyTable.Click
        ' The checkbox state is passed straight through as the table-reading mode.
        If chkASCII.Checked = True Then
            ReadThingyTable(True)
        Else
            ReadThingyTable(False)
        End If
    End Sub

    ''' <summary>
    ''' Reads the fixed-size record table first, then follows each record's seven pointers into the
    ''' text block and returns to the table before reading the next record.
    ''' </summary>
    Private Sub ReadFile(ByVal Path As String)
        Dim f As BinaryReader = New BinaryReader(File.OpenRead(Path))

        lstData.Items.Clear()

        ' The first 16 bytes are skipped; WriteFile emits them as the Int32 values 1, 0, 0, 0.
        f.BaseStream.Seek(16, SeekOrigin.Begin)

        numData = f.ReadInt32
        szData = f.ReadInt32
        ofsText = f.ReadInt32
        szHeader = f.ReadInt32

        For i As Integer = 0 To numData

            data1_ptr(i) = f.ReadUInt16
            data1_data(i) = f.ReadUInt16

            data2_ptr(i) = f.ReadUInt16
            data2_data(i) = f.ReadUInt16

            data3_ptr(i) = f.ReadUInt16
            data3_data(i) = f.ReadUInt16

            data4_ptr(i) = f.ReadUInt16
            data4_data(i) = f.ReadUInt16

            data5_ptr(i) = f.ReadUInt16
            data5_data(i) = f.ReadUInt16

            data6_ptr(i) = f.ReadUInt16
            data6_data(i) = f.ReadUInt16

            other_data(i) = f.ReadBytes(48)

            data7_ptr(i) = f.ReadUInt16
            data7_data(i) = f.ReadUInt16

            ' Each record holds six 2-byte pointers, each followed by 2 data bytes (24), then
            ' 48 other bytes, then the seventh pointer and its 2 data bytes (4), so 76 bytes
            ' are consumed. other_data2 keeps the rest of a record of szData bytes; for example,
            ' szData 128 leaves 52.
            other_data2(i) = f.ReadBytes(szData - 76)
            ' Remember where the next record starts, because the text reads below jump into the
            ' text block.
            Dim pos As Long = f.BaseStream.Position
            
            ' Example: ofsText 4000, szHeader 16 and pointer 24 put this text at byte 4040.
            f.BaseStream.Seek(ofsText + szHeader + data1_ptr(i), SeekOrigin.Begin)
            data1_txt(i) = ReadTextArray(f)
            f.BaseStream.Seek(ofsText + szHeader + data2_ptr(i), SeekOrigin.Begin)
            data2_txt(i) = ReadTextArray(f)
            f.BaseStream.Seek(ofsText + szHeader + data3_ptr(i), SeekOrigin.Begin)
            data3_txt(i) = ReadTextArray(f)
            f.BaseStream.Seek(ofsText + szHeader + data4_ptr(i), SeekOrigin.Begin)
            data4_txt(i) = ReadTextArray(f)
            f.BaseStream.Seek(ofsText + szHeader + data5_ptr(i), SeekOrigin.Begin)
            data5_txt(i) = ReadTextArray(f)
            f.BaseStream.Seek(ofsText + szHeader + data6_ptr(i), SeekOrigin.Begin)
            data6_txt(i) = ReadTextArray(f)
            f.BaseStream.Seek(ofsText + szHeader + data7_ptr(i), SeekOrigin.Begin)
            data7_txt(i) = ReadTextArray(f)

            ' Back to the record table so that the next iteration reads the following record.
            f.BaseStream.Seek(pos, SeekOrigin.Begin)
            ' Labels show the zero-padded record index and its translated first text, for example
            ' 0007 followed by the text.
            Dim listItem As String = String.Format("{0:D4} - {1}", i, TranslateWithTableHEXtoCHAR(ByteArrayToString(data1_txt(i), data1_txt(i).Length)))
            lstData.Items.Add(listItem)
       Next

        f.Close()
    End Sub

    ''' <summary>
    ''' Rebuilds the whole file from the in-memory arrays, so it relies on ReadFile having filled
    ''' them for every index up to numData.
    ''' </summary>
    Private Sub WriteFile(ByVal Path As String)
        ' Pointers must be rebuilt before the record table is written, because the table carries
        ' them, and before the old file is deleted, because a missing text fails here.
        RecalculateOffsets()

        DeleteFileIfExist(Path)

        Dim f As BinaryWriter = New BinaryWriter(File.OpenWrite(Path))

        ' Four Int32 values fill the 16 bytes that ReadFile skips.
        f.Write(1)
        f.Write(0)
        f.Write(0)
        f.Write(0)
        f.Write(numData)
        f.Write(szData)
        f.Write(ofsText)
        f.Write(szHeader)

        ' Fields are written in the same order and widths in which ReadFile consumed them, so each
        ' record is 76 + (szData - 76) = szData bytes as long as other_data2 keeps its length.
        For i As Integer = 0 To numData
            f.Write(data1_ptr(i))
            f.Write(data1_data(i))
            f.Write(data2_ptr(i))
            f.Write(data2_data(i))
            f.Write(data3_ptr(i))
            f.Write(data3_data(i))
            f.Write(data4_ptr(i))
            f.Write(data4_data(i))
            f.Write(data5_ptr(i))
            f.Write(data5_data(i))
            f.Write(data6_ptr(i))
            f.Write(data6_data(i))
            f.Write(other_data(i))
            f.Write(data7_ptr(i))
            f.Write(data7_data(i))
            f.Write(other_data2(i))
        Next

        ' Texts 1 to 7 of each entry in turn, the order RecalculateOffsets accumulates. The first
        ' pointer, 0, is the byte at ofsText + szHeader.
        f.Seek(ofsText + szHeader, SeekOrigin.Begin)
        For j As Integer = 0 To numData
            f.Write(data1_txt(j))
            f.Write(data2_txt(j))
            f.Write(data3_txt(j))
            f.Write(data4_txt(j))
            f.Write(data5_txt(j))
            f.Write(data6_txt(j))
            f.Write(data7_txt(j))
        Next

        f.Close()
    End Sub

    Private Sub RecalculateOffsets()
        ' Example: if entry 0's texts are 5, 3 and 0 bytes long, its first three pointers become
        ' 0, 5 and 8, and its fourth is also 8; the next entry continues from the running total.
        Dim sum As Integer = 0

        ' CUShort throws an OverflowException once a running offset passes 65535, so the text
        ' block must stay within 64 KiB.
        For i As Integer = 0 To numData
            data1_ptr(i) = CUShort(sum)
            sum += data1_txt(i).Length
            data2_ptr(i) = CUShort(sum)
            sum += data2_txt(i).Length
            data3_ptr(i) = CUShort(sum)
            sum += data3_txt(i).Length
            data4_ptr(i) = CUShort(sum)
            sum += data4_txt(i).Length
            data5_ptr(i) = CUShort(sum)
            sum += data5_txt(i).Length
            data6_ptr(i) = CUShort(sum)
            sum += data6_txt(i).Length
            data7_ptr(i) = CUShort(sum)
            sum += data7_txt(i).Length
        Next
    End Sub

    Private Sub lstData_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstData.SelectedIndexChanged
        ' List items were added in record order, so the selected index is the record index; -1
        ' means nothing is selected.
        Dim i As Integer = lstData.SelectedIndex
        If (i > -1) Then
            data1_txt_str(i) = ByteArrayToString(data1_txt(i), 0)
            data2_txt_str(i) = ByteArrayToString(data2_txt(i), 0)
            data3_txt_str(i) = ByteArrayToString(data3_txt(i), 0)
            data4_txt_str(i) = ByteArrayToString(data4_txt(i), 0)
            data5_txt_str(i) = ByteArrayToString(data5_txt(i), 0)
            data6_txt_str(i) = ByteArrayToString(data6_txt(i), 0)
            data7_txt_str(i) = ByteArrayToString(data7_txt(i), 0)

            ' The ENC boxes show the unconverted string, and the plain boxes show the same string
            ' passed through the thingy table.
            txtText1ENC.Text = data1_txt_str(i)
            txtText2ENC.Text = data2_txt_str(i)
            txtText3ENC.Text = data3_txt_str(i)
            txtText4ENC.Text = data4_txt_str(i)
            txtText5ENC.Text = data5_txt_str(i)
            txtText6ENC.Text = data6_txt_str(i)
            txtText7ENC.Text = data7_txt_str(i)


            txtText1.Text = TranslateWithTableHEXtoCHAR(data1_txt_str(i))
            txtText2.Text = TranslateWithTableHEXtoCHAR(data2_txt_str(i))
            txtText3.Text = TranslateWithTableHEXtoCHAR(data3_txt_str(i))
            txtText4.Text = TranslateWithTableHEXtoCHAR(data4_txt_str(i))
            txtText5.Text = TranslateWithTableHEXtoCHAR(data5_txt_str(i))
            txtText6.Text = TranslateWithTableHEXtoCHAR(data6_txt_str(i))
            txtText7.Text = TranslateWithTableHEXtoCHAR(data7_txt_str(i))

        End If
    End Sub

End Class
