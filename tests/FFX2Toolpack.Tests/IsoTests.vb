Imports System.IO

Public Class IsoTests
    Implements IDisposable

    ' 17 files, so FILE00015 (the size table) is among them; file 5 has flags 1 and holds its
    ' uncompressed size in bytes 1 to 4, file 2 fills its sector exactly.
    Const NUM As Integer = 17
    Dim iso() As Byte
    Dim ofs(NUM) As Integer
    Dim lens(NUM - 1) As Integer

    Public Sub New()
        Dim fill As Integer = &HAC800

        For i As Integer = 0 To NUM - 1
            lens(i) = If(i = 2, 2048, 8 * (40 + 173 * i))
            ofs(i) = fill
            fill += ((lens(i) + 2047) \ 2048) * 2048
        Next
        ofs(NUM) = fill

        ReDim iso(fill - 1)
        For k As Integer = 0 To &HAC7FF
            iso(k) = CByte(k Mod 251)
        Next
        Array.Clear(iso, &H8C000, &H20000)

        For i As Integer = 0 To NUM - 1
            Dim pad As Integer = ofs(i + 1) - ofs(i) - lens(i)
            Dim entry As UInteger = CUInt(ofs(i) \ 2048) Or (CUInt(If(i = 5, 1, 0)) << 22) Or (CUInt(pad \ 8) << 24)
            BitConverter.GetBytes(entry).CopyTo(iso, &H8C000 + i * 4)
            For k As Integer = 0 To lens(i) - 1
                iso(ofs(i) + k) = CByte((i * 13 + k) Mod 256)
            Next
        Next
        BitConverter.GetBytes(9000).CopyTo(iso, ofs(5) + 1)

        File.WriteAllBytes(sRoot & "ffx2_int.iso", iso)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        For Each sFile As String In Directory.GetFiles(sRoot & "content").Concat(Directory.GetFiles(sRoot & "replace"))
            File.Delete(sFile)
        Next
        File.Delete(sRoot & "ffx2_int.iso")
        File.Delete(sRoot & "ffx2_int_repack.iso")
    End Sub

    Private Function Part(ByVal Offset As Integer, ByVal Size As Integer) As Byte()
        Return iso.Skip(Offset).Take(Size).ToArray()
    End Function

    <Fact>
    Public Sub UnpackWritesEveryPartOfTheIso()
        Using frm As New frmStartup
            frm.Show()
            ' An image too short to hold the sector table fails, and the window takes clicks again.
            File.WriteAllBytes(sRoot & "ffx2_int.iso", Part(0, 16))
            Assert.ThrowsAny(Of Exception)(Sub() frm.btnIsoUnpack.PerformClick())
            Assert.True(frm.Enabled)

            File.WriteAllBytes(sRoot & "ffx2_int.iso", iso)
            frm.btnIsoUnpack.PerformClick()
            Assert.Equal("Ready", frm.lblProgress.Text)
        End Using

        Assert.Equal(Part(0, &H8C000), File.ReadAllBytes(sRoot & "content\iso_header.dat"))
        Assert.Equal(Part(&H8C000, &H20000), File.ReadAllBytes(sRoot & "content\cdrom.mdg"))
        Assert.Equal(Part(&HAC000, &H800), File.ReadAllBytes(sRoot & "content\cdrom.fid"))
        For i As Integer = 0 To NUM - 1
            Assert.Equal(Part(ofs(i), ofs(i + 1) - ofs(i)), File.ReadAllBytes(sRoot & String.Format("content\FILE{0:D5}.dat", i)))
        Next
    End Sub

    <Fact>
    Public Sub RepackPlacesEveryFileAndWritesTheSizeTable()
        Dim repl(4999) As Byte
        For k As Integer = 0 To repl.Length - 1
            repl(k) = CByte(200 + k Mod 7)
        Next

        Using frm As New frmStartup
            frm.Show()
            ' Before the unpack content\ is empty: repack fails, and the window takes clicks again.
            Assert.ThrowsAny(Of Exception)(Sub() frm.btnIsoRepack.PerformClick())
            Assert.True(frm.Enabled)

            frm.btnIsoUnpack.PerformClick()
            File.WriteAllBytes(sRoot & "replace\FILE00003.dat", repl)
            frm.btnIsoRepack.PerformClick()
            Assert.Equal("Ready", frm.lblProgress.Text)
        End Using

        ' Files move up behind the replaced one, which gets flags 0 and its tail padding
        ' (2048 - 5000 Mod 2048) / 8 = 143 in the top byte; the size table holds three bytes a
        ' file: 0x1623 for itself, the replaced file's and the compressed file's sizes / 8, and
        ' the others' sizes without padding / 8.
        Dim sizes(NUM * 3) As Byte
        Dim newOfs(NUM - 1) As Integer
        Dim fill As Integer = &HAC800
        Dim tbl(&H1FFFF) As Byte

        For i As Integer = 0 To NUM - 1
            Dim size As Integer = If(i = 3, 5000, ofs(i + 1) - ofs(i))
            Dim entry As UInteger = If(i = 3, 143UI << 24, BitConverter.ToUInt32(iso, &H8C000 + i * 4) And &HFFC00000UI) Or CUInt(fill \ 2048)
            Dim value As Integer = If(i = 15, &H1623, If(i = 3, 625, If(i = 5, 1125, lens(i) \ 8)))

            BitConverter.GetBytes(entry).CopyTo(tbl, i * 4)
            BitConverter.GetBytes(value).Take(3).ToArray().CopyTo(sizes, i * 3)
            newOfs(i) = fill
            fill += ((size + 2047) \ 2048) * 2048
        Next
        Assert.Equal(sizes, File.ReadAllBytes(sRoot & "replace\FILE00015.dat"))

        Dim expected(newOfs(NUM - 1) + ofs(NUM) - ofs(NUM - 1) - 1) As Byte
        Part(0, &H8C000).CopyTo(expected, 0)
        tbl.CopyTo(expected, &H8C000)
        Part(&HAC000, &H800).CopyTo(expected, &HAC000)
        For i As Integer = 0 To NUM - 1
            Dim content() As Byte = If(i = 3, repl, If(i = 15, sizes, Part(ofs(i), ofs(i + 1) - ofs(i))))
            content.CopyTo(expected, newOfs(i))
        Next
        Assert.Equal(expected, File.ReadAllBytes(sRoot & "ffx2_int_repack.iso"))
    End Sub
End Class
