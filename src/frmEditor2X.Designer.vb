<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmEditor2X
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.txtNameEnc = New System.Windows.Forms.TextBox()
        Me.txtName = New System.Windows.Forms.TextBox()
        Me.txtDesc = New System.Windows.Forms.TextBox()
        Me.txtDescEnc = New System.Windows.Forms.TextBox()
        Me.lstData = New System.Windows.Forms.ListBox()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.mnuFile = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuOpen = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSave = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuExit = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuTools = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuReloadThingyTable = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuExportCSV = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuImportCSV = New System.Windows.Forms.ToolStripMenuItem()
        Me.chkASCII = New System.Windows.Forms.CheckBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.txtOffset2 = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtOffset1 = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.btnApplyDesc = New System.Windows.Forms.Button()
        Me.btnApplyName = New System.Windows.Forms.Button()
        Me.mnuReplaceText2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuReplace2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuStrip1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'txtNameEnc
        '
        Me.txtNameEnc.Location = New System.Drawing.Point(8, 40)
        Me.txtNameEnc.Multiline = True
        Me.txtNameEnc.Name = "txtNameEnc"
        Me.txtNameEnc.Size = New System.Drawing.Size(448, 72)
        Me.txtNameEnc.TabIndex = 5
        '
        'txtName
        '
        Me.txtName.Location = New System.Drawing.Point(8, 16)
        Me.txtName.Multiline = True
        Me.txtName.Name = "txtName"
        Me.txtName.Size = New System.Drawing.Size(376, 48)
        Me.txtName.TabIndex = 6
        '
        'txtDesc
        '
        Me.txtDesc.Location = New System.Drawing.Point(8, 72)
        Me.txtDesc.Multiline = True
        Me.txtDesc.Name = "txtDesc"
        Me.txtDesc.Size = New System.Drawing.Size(376, 48)
        Me.txtDesc.TabIndex = 10
        '
        'txtDescEnc
        '
        Me.txtDescEnc.Location = New System.Drawing.Point(8, 144)
        Me.txtDescEnc.Multiline = True
        Me.txtDescEnc.Name = "txtDescEnc"
        Me.txtDescEnc.Size = New System.Drawing.Size(448, 72)
        Me.txtDescEnc.TabIndex = 9
        '
        'lstData
        '
        Me.lstData.FormattingEnabled = True
        Me.lstData.Location = New System.Drawing.Point(8, 32)
        Me.lstData.Name = "lstData"
        Me.lstData.Size = New System.Drawing.Size(144, 342)
        Me.lstData.TabIndex = 12
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFile, Me.mnuTools})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(632, 24)
        Me.MenuStrip1.TabIndex = 13
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'mnuFile
        '
        Me.mnuFile.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuOpen, Me.mnuSave, Me.ToolStripSeparator1, Me.mnuExit})
        Me.mnuFile.Name = "mnuFile"
        Me.mnuFile.Size = New System.Drawing.Size(37, 20)
        Me.mnuFile.Text = "&File"
        '
        'mnuOpen
        '
        Me.mnuOpen.Name = "mnuOpen"
        Me.mnuOpen.Size = New System.Drawing.Size(103, 22)
        Me.mnuOpen.Text = "&Open"
        '
        'mnuSave
        '
        Me.mnuSave.Name = "mnuSave"
        Me.mnuSave.Size = New System.Drawing.Size(103, 22)
        Me.mnuSave.Text = "&Save"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(100, 6)
        '
        'mnuExit
        '
        Me.mnuExit.Name = "mnuExit"
        Me.mnuExit.Size = New System.Drawing.Size(103, 22)
        Me.mnuExit.Text = "&Exit"
        '
        'mnuTools
        '
        Me.mnuTools.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuReloadThingyTable, Me.mnuExportCSV, Me.mnuImportCSV, Me.mnuReplaceText2, Me.mnuReplace2})
        Me.mnuTools.Name = "mnuTools"
        Me.mnuTools.Size = New System.Drawing.Size(48, 20)
        Me.mnuTools.Text = "&Tools"
        '
        'mnuReloadThingyTable
        '
        Me.mnuReloadThingyTable.Name = "mnuReloadThingyTable"
        Me.mnuReloadThingyTable.Size = New System.Drawing.Size(187, 22)
        Me.mnuReloadThingyTable.Text = "&Reload Thingy Table"
        '
        'mnuExportCSV
        '
        Me.mnuExportCSV.Name = "mnuExportCSV"
        Me.mnuExportCSV.Size = New System.Drawing.Size(187, 22)
        Me.mnuExportCSV.Text = "&Export CSV"
        '
        'mnuImportCSV
        '
        Me.mnuImportCSV.Name = "mnuImportCSV"
        Me.mnuImportCSV.Size = New System.Drawing.Size(187, 22)
        Me.mnuImportCSV.Text = "&Import CSV"
        '
        'chkASCII
        '
        Me.chkASCII.AutoSize = True
        Me.chkASCII.Location = New System.Drawing.Point(8, 400)
        Me.chkASCII.Name = "chkASCII"
        Me.chkASCII.Size = New System.Drawing.Size(218, 17)
        Me.chkASCII.TabIndex = 14
        Me.chkASCII.Text = "Use ASCII Thingy Table (click on reload)"
        Me.chkASCII.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.txtOffset2)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.txtOffset1)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.txtNameEnc)
        Me.GroupBox1.Controls.Add(Me.txtDescEnc)
        Me.GroupBox1.Location = New System.Drawing.Point(160, 32)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(464, 224)
        Me.GroupBox1.TabIndex = 15
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Encoded"
        '
        'txtOffset2
        '
        Me.txtOffset2.Location = New System.Drawing.Point(48, 120)
        Me.txtOffset2.Name = "txtOffset2"
        Me.txtOffset2.Size = New System.Drawing.Size(100, 20)
        Me.txtOffset2.TabIndex = 13
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(8, 128)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(39, 13)
        Me.Label2.TabIndex = 12
        Me.Label2.Text = "Data2:"
        '
        'txtOffset1
        '
        Me.txtOffset1.Location = New System.Drawing.Point(48, 16)
        Me.txtOffset1.Name = "txtOffset1"
        Me.txtOffset1.Size = New System.Drawing.Size(100, 20)
        Me.txtOffset1.TabIndex = 11
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(8, 24)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(39, 13)
        Me.Label1.TabIndex = 10
        Me.Label1.Text = "Data1:"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.btnApplyDesc)
        Me.GroupBox2.Controls.Add(Me.btnApplyName)
        Me.GroupBox2.Controls.Add(Me.txtName)
        Me.GroupBox2.Controls.Add(Me.txtDesc)
        Me.GroupBox2.Location = New System.Drawing.Point(160, 264)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(464, 128)
        Me.GroupBox2.TabIndex = 16
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Decoded"
        '
        'btnApplyDesc
        '
        Me.btnApplyDesc.Location = New System.Drawing.Point(392, 72)
        Me.btnApplyDesc.Name = "btnApplyDesc"
        Me.btnApplyDesc.Size = New System.Drawing.Size(64, 48)
        Me.btnApplyDesc.TabIndex = 19
        Me.btnApplyDesc.Text = "Apply Changes"
        Me.btnApplyDesc.UseVisualStyleBackColor = True
        '
        'btnApplyName
        '
        Me.btnApplyName.Location = New System.Drawing.Point(392, 16)
        Me.btnApplyName.Name = "btnApplyName"
        Me.btnApplyName.Size = New System.Drawing.Size(64, 48)
        Me.btnApplyName.TabIndex = 18
        Me.btnApplyName.Text = "Apply Changes"
        Me.btnApplyName.UseVisualStyleBackColor = True
        '
        'mnuReplaceText2
        '
        Me.mnuReplaceText2.Name = "mnuReplaceText2"
        Me.mnuReplaceText2.Size = New System.Drawing.Size(187, 22)
        Me.mnuReplaceText2.Text = "&Replace Text2 with 00"
        '
        'mnuReplace2
        '
        Me.mnuReplace2.Name = "mnuReplace2"
        Me.mnuReplace2.Size = New System.Drawing.Size(187, 22)
        Me.mnuReplace2.Text = "&Replace -\0 with \0"
        '
        'frmEditor2X
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(632, 422)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.chkASCII)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Controls.Add(Me.lstData)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "frmEditor2X"
        Me.Text = "2 Text Editor (Items, Other)"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtNameEnc As System.Windows.Forms.TextBox
    Friend WithEvents txtName As System.Windows.Forms.TextBox
    Friend WithEvents txtDesc As System.Windows.Forms.TextBox
    Friend WithEvents txtDescEnc As System.Windows.Forms.TextBox
    Friend WithEvents lstData As System.Windows.Forms.ListBox
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents mnuFile As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuOpen As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSave As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuExit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuTools As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuReloadThingyTable As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents chkASCII As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents btnApplyDesc As System.Windows.Forms.Button
    Friend WithEvents btnApplyName As System.Windows.Forms.Button
    Friend WithEvents txtOffset2 As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtOffset1 As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents mnuExportCSV As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuImportCSV As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuReplaceText2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuReplace2 As System.Windows.Forms.ToolStripMenuItem
End Class
