Imports FFX2_Toolpack.My

Public Class StartupTests
    <Fact>
    Public Sub EditorButtonShowsEditorAndClosesStartWindow()
        ' Default instances are used because the test checks that the editor's My.Forms instance
        ' becomes visible and this window is disposed.
        Dim frm As frmStartup = MyProject.Forms.frmStartup
        frm.Show()

        frm.btnEditor1X.PerformClick()

        Assert.True(MyProject.Forms.frmEditor1X.Visible)
        Assert.True(frm.IsDisposed)
        MyProject.Forms.frmEditor1X.Close()
    End Sub
End Class
