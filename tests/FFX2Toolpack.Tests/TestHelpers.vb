Imports System.IO
Imports System.Reflection

' The tests share the character table and the files beside the runner, so they run one at a time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Module TestHelpers
    ' Application.StartupPath is the runner's folder, the test output, as the program finds it.
    Public ReadOnly sRoot As String = Application.StartupPath & "\"

    ' Texts in the game's table, hex as ByteArrayToString writes it.
    Public Const POTION As String = "5F7E83787E7D00"  ' Potion\0
    Public Const ETHER As String = "548377748100"     ' Ether\0
    Public Const ELIXIR As String = "547B7887788100"  ' Elixir\0
    Public Const HEALS As String = "5774707B8200"     ' Heals\0
    Public Const CURES As String = "528481748200"     ' Cures\0
    Public Const DASH As String = "4700"              ' -\0

    ''' <summary>
    ''' Calls a form's private method, such as ReadFile, as its menu does after the file dialog.
    ''' </summary>
    Public Sub CallPrivate(ByVal Target As Object, ByVal Name As String, ByVal ParamArray Args() As Object)
        Target.GetType().GetMethod(Name, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Target, Args)
    End Sub

    Public Function Bytes(ByVal sHEX As String) As Byte()
        Return Enumerable.Range(0, sHEX.Length \ 2).Select(Function(i) Convert.ToByte(sHEX.Substring(i * 2, 2), 16)).ToArray()
    End Function

    Public Function Items(ByVal lst As ListBox) As String()
        Return lst.Items.Cast(Of Object).Select(Function(o) o.ToString()).ToArray()
    End Function

    ''' <summary>
    ''' Writes a .dat file as the editors read it: 1, 0, 0, 0, then count - 1, szData, ofsText and
    ''' szHeader, the records, Pad zero bytes, and the texts packed in entry order from
    ''' ofsText + szHeader. Each record holds a pointer at every place of PtrPos; every other byte
    ''' gets a value of its own.
    ''' </summary>
    Public Function MakeDat(ByVal Name As String, ByVal szData As Integer, ByVal PtrPos() As Integer, ByVal Texts()() As String, Optional ByVal Pad As Integer = 0) As Byte()
        Dim ms As New MemoryStream
        Dim w As New BinaryWriter(ms)
        Dim ofs As Integer = 0

        w.Write(1) : w.Write(0) : w.Write(0) : w.Write(0)
        w.Write(Texts.Length - 1) : w.Write(szData) : w.Write(Texts.Length * szData + Pad) : w.Write(32)

        For i As Integer = 0 To Texts.Length - 1
            Dim rec(szData - 1) As Byte
            For k As Integer = 0 To szData - 1
                rec(k) = CByte((i * 37 + k * 11 + 1) Mod 256)
            Next
            For t As Integer = 0 To PtrPos.Length - 1
                BitConverter.GetBytes(CUShort(ofs)).CopyTo(rec, PtrPos(t))
                ofs += Texts(i)(t).Length \ 2
            Next
            w.Write(rec)
        Next
        w.Write(New Byte(Pad - 1) {})

        For Each entry As String() In Texts
            For Each sText As String In entry
                w.Write(Bytes(sText))
            Next
        Next

        File.WriteAllBytes(sRoot & Name, ms.ToArray())
        Return ms.ToArray()
    End Function
End Module
