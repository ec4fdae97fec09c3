Public Class frmStartup

#Region "Variables"
    Dim sRoot As String = Application.StartupPath & "\"
    Dim sPathISO As String = sRoot & "ffx2_int.iso"
    Dim sPathISO2 As String = sRoot & "ffx2_int_repack.iso"
    Dim sPathContent As String = sRoot & "content\"
    Dim sPathReplace As String = sRoot & "replace\"

    Dim ofsISOHeader As Long = &H0
    ''' <summary>
    ''' Fixed ISO layout: the header runs up to 0x8C000, the sector table fills 0x8C000 to 0xAC000
    ''' (0x20000 bytes), and one 2048-byte directory sector follows. The first packed file starts at
    ''' ofsStart = 0xAC800.
    ''' </summary>
    Dim ofsLBA As Long = &H8C000
    Dim ofsLBADIR As Long = &HAC000
    Dim szISOHeader As Long = ofsLBA - ofsISOHeader
    Dim szLBA As Long = ofsLBADIR - ofsLBA
    Dim szLBADIR As Long = 2048
    Dim ofsStart = ofsLBADIR + szLBADIR

    Dim sISOHeader As String = sPathContent & "iso_header.dat"
    Dim sLBA As String = sPathContent & "cdrom.mdg"
    Dim sLBAPatch As String = sPathContent & "cdrom_patched.mdg"
    Dim sLBADIR As String = sPathContent & "cdrom.fid"
    Dim sSZTBL As String = sPathContent & "FILE00015.dat"
    Dim sSZTBLNew As String = sPathReplace & "FILE00015.dat"

    ''' <summary>
    ''' 0x20000 / 4 = 32768 four-byte table entries. The arrays reserve one slot more than that.
    ''' </summary>
    Dim maxLBA As Integer = szLBA / &H4
    Dim numLBA As Integer = 0
    Dim LBA_Data(0 To maxLBA) As UInt32
    Dim LBA_Data_new(0 To maxLBA) As UInt32
    Dim LBA_Offset(0 To maxLBA) As Long
    Dim LBA_Size(0 To maxLBA) As Long
    Dim LBA_Type(0 To maxLBA) As Byte
    Dim LBA_Flag(0 To maxLBA) As Byte
#End Region
    Private Sub frmStartup_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The character table is loaded once here and used by both encode and decode.
        ReadThingyTable(False)
    End Sub

    Private Sub btnEditor1X_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEditor1X.Click
        frmEditor1X.Show()
        Me.Close()
    End Sub

    Private Sub btnEditor2X_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEditor2X.Click
        frmEditor2X.Show()
        Me.Close()
    End Sub

    Private Sub btnEditor3X_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEditor3X.Click
        frmEditor3X.Show()
        Me.Close()
    End Sub

    Private Sub btnEditor4X_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEditor4X.Click
        frmEditor4X.Show()
        Me.Close()
    End Sub

    Private Sub btnEditor6X_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEditor6X.Click
        frmEditor6X.Show()
        Me.Close()
    End Sub

    Private Sub btnEncode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEncode.Click
        If txtDecode.Text <> "" Then
            txtEncode.Text = TranslateWithTableCHARtoHEX(txtDecode.Text, 0)
        End If
    End Sub

    Private Sub btnDecode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDecode.Click
        If txtEncode.Text <> "" Then
            txtDecode.Text = TranslateWithTableHEXtoCHAR(txtEncode.Text)
        End If
    End Sub

    Private Sub btnIsoUnpack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnIsoUnpack.Click
        If IO.File.Exists(sPathISO) Then
            ' The form is disabled while DoEvents runs, so clicks cannot start a second unpack or
            ' repack partway through. Finally enables it again, also when a step fails.
            Me.Enabled = False

            Try
                ' extract iso_header.dat / cdrom.mdg / cdrom.fid
                ExtractFile(sPathISO, sISOHeader, ofsISOHeader, szISOHeader)
                ExtractFile(sPathISO, sLBA, ofsLBA, szLBA)
                ExtractFile(sPathISO, sLBADIR, ofsLBADIR, szLBADIR)

                ' read out lba count
                ReadLBA(sLBA)

                ' init progress bar / label for extract filenames
                pbISO.Minimum = 0 : pbISO.Maximum = numLBA - 1 : pbISO.Value = 0
                lblProgress.Text = String.Format("Unpack Files {0:D5}/{1:D5}", 0, numLBA)
                Dim sFile As String = ""

                ' extract all files by lba
                For i As Integer = 0 To numLBA - 1
                    sFile = String.Format("FILE{0:D5}.dat", i)

                    ' Files are named by table index with five digits. Repack finds the
                    ' replace/content pair by this same name, so the numbering must not change.
                    ExtractFile(sPathISO, sPathContent & sFile, LBA_Offset(i), LBA_Size(i))

                    'update progress bar / label
                    pbISO.Value = i
                    lblProgress.Text = String.Format("Unpack Files {0:D5}/{1:D5}", i + 1, numLBA)
                    Application.DoEvents()
                Next

                ' finished!
                lblProgress.Text = "Ready"
            Finally
                Me.Enabled = True
            End Try
        Else
            MsgBox(String.Format("Can't find '{0}'!", sPathISO))
        End If
    End Sub

    Private Sub btnIsoRepack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnIsoRepack.Click
        Me.Enabled = False

        Try
            ' create new lba table / sizes with patches from replace\
            DeleteFileIfExist(sSZTBLNew)
            ' This must run before GenerateNewSizetbl and before the write loop. Through ReadLBA it
            ' fills numLBA, sizes, types and flags, and it replaces LBA_Offset with the new positions.
            GenerateNewLBA(sLBA, sLBAPatch)
            GenerateNewSizetbl(sSZTBLNew)

            ' create iso and write lba table and filesystem chart
            DeleteFileIfExist(sPathISO2)
            WriteFile(sPathISO2, sISOHeader, ofsISOHeader)
            WriteFile(sPathISO2, sLBAPatch, ofsLBA)
            WriteFile(sPathISO2, sLBADIR, ofsLBADIR)

            ' init progress bar / label for extract filenames
            pbISO.Minimum = 0 : pbISO.Maximum = numLBA - 1 : pbISO.Value = 0
            lblProgress.Text = String.Format("Repack Files {0:D5}/{1:D5}", 0, numLBA)
            Dim sFile As String = ""

            ' write all files to right offset by lba
            For i As Integer = 0 To numLBA - 1
                sFile = String.Format("FILE{0:D5}.dat", i)

                If IO.File.Exists(sPathReplace & sFile) Then
                    ' get file from replace and write
                    WriteFile(sPathISO2, sPathReplace & sFile, LBA_Offset(i))
                Else
                    ' get file from content and write
                    WriteFile(sPathISO2, sPathContent & sFile, LBA_Offset(i))
                End If

                'update progress bar / label
                pbISO.Value = i
                lblProgress.Text = String.Format("Repack Files {0:D5}/{1:D5}", i + 1, numLBA)
                Application.DoEvents()
            Next

            ' finished!
            lblProgress.Text = "Ready"
        Finally
            Me.Enabled = True
        End Try
    End Sub

    Private Sub ExtractFile(ByVal ISOPath As String, ByVal OutPath As String, ByVal Offset As Long, ByVal Size As Long)
        ' OpenWrite does not truncate an existing file, so the old output is deleted first.
        ' Otherwise stale tail bytes would remain.
        DeleteFileIfExist(OutPath)

        Dim binReader As New IO.BinaryReader(IO.File.OpenRead(ISOPath))
        Dim binBuffer() As Byte

        ' read at offset and size
        binReader.BaseStream.Seek(Offset, IO.SeekOrigin.Begin)
        binBuffer = binReader.ReadBytes(Size)
        binReader.Close()

        ' write
        Dim binWriter As New IO.BinaryWriter(IO.File.OpenWrite(OutPath))
        binWriter.Write(binBuffer)
        binWriter.Close()
    End Sub

    Private Sub WriteFile(ByVal ISOPath As String, ByVal InPath As String, ByVal Offset As Long)
        ' read all input
        Dim binReader As New IO.BinaryReader(IO.File.OpenRead(InPath))
        Dim binBuffer() As Byte = binReader.ReadBytes(FileLen(InPath))
        binReader.Close()

        ' open iso and write on offset
        Dim binWriter As New IO.BinaryWriter(IO.File.OpenWrite(ISOPath))
        binWriter.BaseStream.Seek(Offset, IO.SeekOrigin.Begin)
        binWriter.Write(binBuffer)
        binWriter.Close()
    End Sub

    Private Sub ReadLBA(ByVal PathLBA As String)
        ' reading lba table to count of files and sizes
        Dim binReader As New IO.BinaryReader(IO.File.OpenRead(PathLBA))
        Dim iLBA As Integer = 0
        Dim lOffset As Long = 0
        Dim uiNextLBA As UInt32 = 0

        ' The table must end with a zero entry. Without one, reading runs past the end of the
        ' stream.
        Do
            ' read first value is LBA
            LBA_Data(iLBA) = binReader.ReadUInt32()
            ' read next uint value (here do not know type/flag/lba)
            uiNextLBA = binReader.ReadUInt32()

            ' convert lba 32 bit value
            LBA_Offset(iLBA) = (LBA_Data(iLBA) And &H3FFFFF) * &H800                ' LBA = Bit 0 - 21
            LBA_Type(iLBA) = (LBA_Data(iLBA) And &HFF000000) >> 24                 ' TYPE = Bit 24 - 31
            LBA_Flag(iLBA) = (LBA_Data(iLBA) And &HC00000) >> 22                    ' FLAGS = Bit 22 - 23

            If uiNextLBA = 0 Then   ' seek at end of lba table
                ' The last file reaches to the end of the source ISO. The ISO must exist even when
                ' this is called during repack.
                LBA_Size(iLBA) = FileLen(sPathISO) - LBA_Offset(iLBA)   ' get file end in iso 
                iLBA += 1
                Exit Do
            Else
                lOffset = (uiNextLBA And &H3FFFFF) * &H800
                ' The size is the distance to the next file, so it includes the sector padding.
                LBA_Size(iLBA) = lOffset - LBA_Offset(iLBA)   ' calc size dif of next offset
                ' Step back so the next pass reads this entry as its own start.
                binReader.BaseStream.Seek(-4, IO.SeekOrigin.Current) ' set back on next uint value
                iLBA += 1
            End If
        Loop

        numLBA = iLBA
        binReader.Close()
    End Sub

    Private Sub GenerateNewLBA(ByVal OldPath As String, ByVal Path As String)
        Dim binWriter As IO.BinaryWriter
        Dim szAligned As Integer
        Dim fill As Long = ofsStart
        Dim sFile As String = ""

        ' laod original lba file to get count of all files
        ReadLBA(OldPath)

        ' init progress bar / label for extract filenames
        pbISO.Minimum = 0 : pbISO.Maximum = numLBA - 1 : pbISO.Value = 0
        lblProgress.Text = String.Format("Make LBA {0:D5}/{1:D5}", 0, numLBA)
        Dim x, r As Integer

        ' get all old lba and check if files replace
        For r = 0 To numLBA - 1
            sFile = String.Format("FILE{0:D5}.dat", r)
            ' new lba data before last computed file end
            If IO.File.Exists(sPathReplace & sFile) Then
                ' The top byte holds the unused tail of the last sector in 8-byte units.
                ' GenerateNewSizetbl subtracts it again. Example: a 5000-byte file gives (2048 -
                ' 904) / 8 = 143. Replaced files get flags 0.
                x = (&H800 - FileLen(sPathReplace & sFile) Mod &H800) / 8
                ' fill must stay a multiple of 2048 so that fill / 2048 is an exact sector number.
                LBA_Data_new(r) = (fill / 2048) Or 0 Or (CUInt(x) << 24)
                szAligned = CalcAlignment(FileLen(sPathReplace & sFile), 2048)
            Else
                LBA_Data_new(r) = (fill / 2048) Or (CUInt(LBA_Flag(r)) << 22) Or (CUInt(LBA_Type(r)) << 24)
                szAligned = CalcAlignment(FileLen(sPathContent & sFile), 2048)
            End If
            ' setup offset for next file
            LBA_Offset(r) = fill
            ' fill += next file length
            fill += szAligned

            ' update progress bar / label
            If (r + 1 Mod CInt(maxLBA / 100)) Then
                pbISO.Value = r
                lblProgress.Text = String.Format("Make LBA {0:D5}/{1:D5}", r + 1, numLBA)
                Application.DoEvents()
            End If
        Next

        ' write lba data
        DeleteFileIfExist(Path)
        binWriter = New IO.BinaryWriter(IO.File.OpenWrite(Path))
        ' Exactly maxLBA entries are written, 0x20000 bytes, so the patched table fills its slot.
        ' Unused entries stay zero, which ReadLBA treats as the end marker.
        For q As Integer = 0 To maxLBA - 1
            binWriter.Write(LBA_Data_new(q))
        Next
        binWriter.Close()
    End Sub

    Private Sub GenerateNewSizetbl(ByVal Path As String)
        Dim binWriter As IO.BinaryWriter
        Dim value As Integer
        Dim sFile As String = ""
        Dim lSize As Integer

        value = 0
        DeleteFileIfExist(Path)
        binWriter = New IO.BinaryWriter(IO.File.OpenWrite(Path))

        ' init progress bar / label for extract filenames
        pbISO.Minimum = 0 : pbISO.Maximum = numLBA - 1 : pbISO.Value = 0
        lblProgress.Text = String.Format("Generate Sizetable {0:D5}/{1:D5}", 0, numLBA)

        For j As Integer = 0 To numLBA - 1 ' get byte/file sizes 
            sFile = String.Format("FILE{0:D5}.dat", j)

            ' This subtracts the tail padding recorded in the type byte from the sector-rounded
            ' size.
            lSize = LBA_Size(j) - LBA_Type(j) * 8

            ' test for LBA 11-> <FILENUM> = (Size-xx)/8
            If sFile = "FILE00015.dat" Then
                ' Entry 15 always gets this fixed value, whatever the files contain.
                value = &H1623
                ' test for LBA 11-> last file in FFX2
            ElseIf sFile = "FILE24554.dat" Then
                value = &H0
            Else
                If IO.File.Exists(sPathReplace & sFile) Then
                    value = CalcAlignment(FileLen(sPathReplace & sFile), 8) / 8
                ElseIf IsCompressed(LBA_Flag(j)) Then
                    ' A compressed file counts by the uncompressed size stored in its header.
                    value = CalcAlignment(GetUncompressedSize(sPathContent & sFile), 8) / 8
                Else
                    value = lSize / 8
                End If
            End If

            ' Each Integer is written as 4 bytes, then the stream steps back 1, so every entry
            ' keeps only 3 little-endian bytes. For example, 0x1623 is stored as 23 16 00. Values
            ' must stay below 2^24, and the file ends up numLBA * 3 + 1 bytes long.
            binWriter.Write(value)
            binWriter.BaseStream.Seek(-1, IO.SeekOrigin.Current)

            ' update progress bar / label
            If (j + 1 Mod CInt(maxLBA / 100)) Then
                pbISO.Value = j
                lblProgress.Text = String.Format("Generate Sizetable {0:D5}/{1:D5}", j + 1, numLBA)
                Application.DoEvents()
            End If
        Next

        ' close writer
        binWriter.Close()
    End Sub

    ''' <summary>
    ''' Byte 0 is skipped. Bytes 1 to 4 hold the uncompressed size as a little-endian Int32, so the
    ''' file needs at least 5 bytes.
    ''' </summary>
    Function GetUncompressedSize(ByVal Path As String) As Integer
        Dim value As Integer = 0
        Dim binReader As New IO.BinaryReader(IO.File.OpenRead(Path))

        binReader.ReadByte()                              ' byte  0   compressed file
        value = binReader.ReadInt32()                   'uint32  1   uncompressed size
        binReader.Close()

        Return value
    End Function
End Class
