''' <summary>
''' Helpers shared by the start window and the text editors: the character (thingy) table, the
''' hex text forms, the file dialogs and the ISO table values.
''' </summary>
Module modFunctions

#Region "Thingy Table"
    ' The one table that every Translate call uses; ReadThingyTable fills both directions.
    Dim tblHEXtoCHAR As New Dictionary(Of String, String)
    Dim tblCHARtoHEX As New Dictionary(Of String, String)
    Dim maxCHARLen As Integer = 0

    ' A byte the table lacks decodes to <$XX>, which encoding turns back into that byte.
    Dim rxRawByte As New Text.RegularExpressions.Regex("\G<\$([0-9A-Fa-f]{2})>")

    Public Sub ReadThingyTable(ByVal ASCII As Boolean)
        Dim sPath As String = Application.StartupPath & "\" & If(ASCII, "thingy_ascii.tbl", "thingy.tbl")

        tblHEXtoCHAR.Clear()
        tblCHARtoHEX.Clear()
        maxCHARLen = 0

        ' One entry a line: HEX=text. Split at the first "=", so "4D==" maps 4D to "=".
        For Each sLine As String In IO.File.ReadAllLines(sPath)
            Dim p As Integer = sLine.IndexOf("="c)

            If p > 0 Then
                Dim sHEX As String = sLine.Substring(0, p).ToUpper()
                Dim sCHAR As String = sLine.Substring(p + 1)

                tblHEXtoCHAR(sHEX) = sCHAR
                tblCHARtoHEX(sCHAR) = sHEX
                maxCHARLen = Math.Max(maxCHARLen, sCHAR.Length)
            End If
        Next
    End Sub

    Public Function TranslateWithTableHEXtoCHAR(ByVal sHEX As String) As String
        Dim sb As New Text.StringBuilder

        For i As Integer = 0 To sHEX.Length - 2 Step 2
            Dim sPair As String = sHEX.Substring(i, 2).ToUpper()

            If tblHEXtoCHAR.ContainsKey(sPair) Then
                sb.Append(tblHEXtoCHAR(sPair))
            Else
                sb.Append("<$" & sPair & ">")
            End If
        Next

        Return sb.ToString()
    End Function

    Public Function TranslateWithTableCHARtoHEX(ByVal sText As String, ByVal Start As Integer) As String
        Dim sb As New Text.StringBuilder
        Dim i As Integer = Start

        Do While i < sText.Length
            Dim m As Text.RegularExpressions.Match = rxRawByte.Match(sText, i)

            If m.Success Then
                sb.Append(m.Groups(1).Value.ToUpper())
                i += m.Length
            Else
                ' The longest table entry first, so "\0" wins over "\" followed by "0".
                Dim n As Integer = Math.Min(maxCHARLen, sText.Length - i)

                Do While n > 0 AndAlso Not tblCHARtoHEX.ContainsKey(sText.Substring(i, n))
                    n -= 1
                Loop

                If n > 0 Then
                    sb.Append(tblCHARtoHEX(sText.Substring(i, n)))
                    i += n
                Else
                    ' A character the table lacks has no byte and is left out.
                    i += 1
                End If
            End If
        Loop

        Return sb.ToString()
    End Function

    ''' <summary>
    ''' The bytes from the reader's position up to and including the first 00. The terminator
    ''' belongs to the text, so the editors can pack texts back to back by their length.
    ''' </summary>
    Public Function ReadTextArray(ByVal Reader As IO.BinaryReader) As Byte()
        Dim lstText As New List(Of Byte)
        Dim b As Byte

        Do
            b = Reader.ReadByte()
            lstText.Add(b)
        Loop Until b = 0

        Return lstText.ToArray()
    End Function

    ''' <summary>
    ''' The first Count bytes as hex pairs, such as "57747B00". Count 0 means the whole array.
    ''' </summary>
    Public Function ByteArrayToString(ByVal Bytes() As Byte, ByVal Count As Integer) As String
        Dim sb As New Text.StringBuilder

        If Count = 0 Then Count = Bytes.Length

        For i As Integer = 0 To Count - 1
            sb.Append(Bytes(i).ToString("X2"))
        Next

        Return sb.ToString()
    End Function

    Public Function HexStringToByteArray(ByVal sHEX As String) As Byte()
        Dim Bytes(sHEX.Length \ 2 - 1) As Byte

        For i As Integer = 0 To Bytes.Length - 1
            Bytes(i) = Convert.ToByte(sHEX.Substring(i * 2, 2), 16)
        Next

        Return Bytes
    End Function
#End Region

#Region "Files"
    Public Function OpenFileDlg(ByVal Filter As String, ByVal Title As String, ByRef Path As String) As Boolean
        Return ShowFileDlg(New OpenFileDialog, Filter, Title, Path)
    End Function

    Public Function SaveFileDlg(ByVal Filter As String, ByVal Title As String, ByVal FileName As String, ByRef Path As String) As Boolean
        Dim dlg As New SaveFileDialog
        dlg.FileName = FileName

        Return ShowFileDlg(dlg, Filter, Title, Path)
    End Function

    ''' <summary>
    ''' Shows the dialog and, when the user picks a file, puts its path into Path.
    ''' </summary>
    Private Function ShowFileDlg(ByVal dlg As FileDialog, ByVal Filter As String, ByVal Title As String, ByRef Path As String) As Boolean
        Using dlg
            dlg.Filter = Filter
            dlg.Title = Title

            If dlg.ShowDialog() = DialogResult.OK Then
                Path = dlg.FileName
                Return True
            End If
        End Using

        Return False
    End Function

    Public Sub DeleteFileIfExist(ByVal Path As String)
        If IO.File.Exists(Path) Then
            IO.File.Delete(Path)
        End If
    End Sub
#End Region

#Region "ISO"
    ''' <summary>
    ''' Rounds Value up to the next multiple of Alignment; a multiple stays as it is.
    ''' </summary>
    Public Function CalcAlignment(ByVal Value As Long, ByVal Alignment As Long) As Long
        Return ((Value + Alignment - 1) \ Alignment) * Alignment
    End Function

    ''' <summary>
    ''' The two flag bits of a table entry (bits 22 - 23); any of them set marks a compressed
    ''' file. Files from replace\ are written with flags 0.
    ''' </summary>
    Public Function IsCompressed(ByVal Flag As Byte) As Boolean
        Return Flag <> 0
    End Function
#End Region

End Module
