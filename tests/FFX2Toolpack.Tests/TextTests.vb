''' <summary>
''' Checks the character table through the start window's encode and decode buttons, through
''' reloading by the editor's ASCII box, and for a byte the table lacks. xUnit makes an instance per
''' test, so each test starts with the game table.
''' </summary>
Public Class TextTests
    Public Sub New()
        ReadThingyTable(False)
    End Sub

    <Fact>
    Public Sub StartWindowEncodesAndDecodesByTheGameTable()
        Using frm As New frmStartup
            frm.Show()

            frm.txtDecode.Text = "Hello 1\0"
            frm.btnEncode.PerformClick()
            Assert.Equal("57747B7B7E3A3100", frm.txtEncode.Text)

            frm.txtDecode.Text = ""
            ' With the text box emptied, the restored text comes from decoding the hex box.
            frm.btnDecode.PerformClick()
            Assert.Equal("Hello 1\0", frm.txtDecode.Text)

            ' An empty box changes nothing.
            frm.txtDecode.Text = ""
            frm.btnEncode.PerformClick()
            Assert.Equal("57747B7B7E3A3100", frm.txtEncode.Text)
        End Using
    End Sub

    <Fact>
    Public Sub ReloadThingyTableFollowsTheAsciiBox()
        Using frm As New frmEditor1X
            frm.Show()

            frm.chkASCII.Checked = True
            frm.mnuReloadThingyTable.PerformClick()
            Assert.Equal("Hi\0", TranslateWithTableHEXtoCHAR("486900"))
            Assert.Equal("486900", TranslateWithTableCHARtoHEX("Hi\0", 0))

            frm.chkASCII.Checked = False
            frm.mnuReloadThingyTable.PerformClick()
            Assert.Equal(".Z\0", TranslateWithTableHEXtoCHAR("486900"))
        End Using
    End Sub

    <Fact>
    Public Sub ByteTheTableLacksSurvivesDecodeAndEncode()
        Dim sText As String = TranslateWithTableHEXtoCHAR("57F0E100")

        ' Missing bytes decode to <$XX> markers, which encoding turns back into the same bytes.
        Assert.Equal("57F0E100", TranslateWithTableCHARtoHEX(sText, 0))
        Assert.Equal("H", sText.Substring(0, 1))
    End Sub
End Class
