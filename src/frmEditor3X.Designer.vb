<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmEditor3X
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
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.btnApplyData3 = New System.Windows.Forms.Button()
        Me.txtData3 = New System.Windows.Forms.TextBox()
        Me.btnApplyData2 = New System.Windows.Forms.Button()
        Me.btnApplyData1 = New System.Windows.Forms.Button()
        Me.txtData1 = New System.Windows.Forms.TextBox()
        Me.txtData2 = New System.Windows.Forms.TextBox()
        Me.chkASCII = New System.Windows.Forms.CheckBox()
        Me.txtOffset2 = New System.Windows.Forms.TextBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.txtOffset3 = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtData3ENC = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtOffset1 = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtData1ENC = New System.Windows.Forms.TextBox()
        Me.txtData2ENC = New System.Windows.Forms.TextBox()
        Me.mnuReloadThingyTable = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuTools = New System.Windows.Forms.ToolStripMenuItem()
        Me.lstData = New System.Windows.Forms.ListBox()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.mnuFile = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuOpen = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSave = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuExit = New System.Windows.Forms.ToolStripMenuItem()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.btnApplyData3)
        Me.GroupBox2.Controls.Add(Me.txtData3)
        Me.GroupBox2.Controls.Add(Me.btnApplyData2)
        Me.GroupBox2.Controls.Add(Me.btnApplyData1)
        Me.GroupBox2.Controls.Add(Me.txtData1)
        Me.GroupBox2.Controls.Add(Me.txtData2)
        Me.GroupBox2.Location = New System.Drawing.Point(160, 304)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(544, 184)
        Me.GroupBox2.TabIndex = 21
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Decoded"
        '
        'btnApplyData3
        '
        Me.btnApplyData3.Location = New System.Drawing.Point(464, 128)
        Me.btnApplyData3.Name = "btnApplyData3"
        Me.btnApplyData3.Size = New System.Drawing.Size(64, 48)
        Me.btnApplyData3.TabIndex = 21
        Me.btnApplyData3.Text = "Apply Changes"
        Me.btnApplyData3.UseVisualStyleBackColor = True
        '
        'txtData3
        '
        Me.txtData3.Location = New System.Drawing.Point(8, 128)
        Me.txtData3.Multiline = True
        Me.txtData3.Name = "txtData3"
        Me.txtData3.Size = New System.Drawing.Size(448, 48)
        Me.txtData3.TabIndex = 20
        '
        'btnApplyData2
        '
        Me.btnApplyData2.Location = New System.Drawing.Point(464, 72)
        Me.btnApplyData2.Name = "btnApplyData2"
        Me.btnApplyData2.Size = New System.Drawing.Size(64, 48)
        Me.btnApplyData2.TabIndex = 19
        Me.btnApplyData2.Text = "Apply Changes"
        Me.btnApplyData2.UseVisualStyleBackColor = True
        '
        'btnApplyData1
        '
        Me.btnApplyData1.Location = New System.Drawing.Point(464, 16)
        Me.btnApplyData1.Name = "btnApplyData1"
        Me.btnApplyData1.Size = New System.Drawing.Size(64, 48)
        Me.btnApplyData1.TabIndex = 18
        Me.btnApplyData1.Text = "Apply Changes"
        Me.btnApplyData1.UseVisualStyleBackColor = True
        '
        'txtData1
        '
        Me.txtData1.Location = New System.Drawing.Point(8, 16)
        Me.txtData1.Multiline = True
        Me.txtData1.Name = "txtData1"
        Me.txtData1.Size = New System.Drawing.Size(448, 48)
        Me.txtData1.TabIndex = 6
        '
        'txtData2
        '
        Me.txtData2.Location = New System.Drawing.Point(8, 72)
        Me.txtData2.Multiline = True
        Me.txtData2.Name = "txtData2"
        Me.txtData2.Size = New System.Drawing.Size(448, 48)
        Me.txtData2.TabIndex = 10
        '
        'chkASCII
        '
        Me.chkASCII.Location = New System.Drawing.Point(8, 384)
        Me.chkASCII.Name = "chkASCII"
        Me.chkASCII.Size = New System.Drawing.Size(144, 40)
        Me.chkASCII.TabIndex = 19
        Me.chkASCII.Text = "Use ASCII Thingy Table (click on reload)"
        Me.chkASCII.UseVisualStyleBackColor = True
        '
        'txtOffset2
        '
        Me.txtOffset2.Location = New System.Drawing.Point(464, 120)
        Me.txtOffset2.Name = "txtOffset2"
        Me.txtOffset2.Size = New System.Drawing.Size(72, 20)
        Me.txtOffset2.TabIndex = 13
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.txtOffset3)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.txtData3ENC)
        Me.GroupBox1.Controls.Add(Me.txtOffset2)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.txtOffset1)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.txtData1ENC)
        Me.GroupBox1.Controls.Add(Me.txtData2ENC)
        Me.GroupBox1.Location = New System.Drawing.Point(160, 32)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(544, 264)
        Me.GroupBox1.TabIndex = 20
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Encoded"
        '
        'txtOffset3
        '
        Me.txtOffset3.Location = New System.Drawing.Point(464, 200)
        Me.txtOffset3.Name = "txtOffset3"
        Me.txtOffset3.Size = New System.Drawing.Size(72, 20)
        Me.txtOffset3.TabIndex = 16
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(464, 184)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(39, 13)
        Me.Label3.TabIndex = 15
        Me.Label3.Text = "Data3:"
        '
        'txtData3ENC
        '
        Me.txtData3ENC.Location = New System.Drawing.Point(8, 184)
        Me.txtData3ENC.Multiline = True
        Me.txtData3ENC.Name = "txtData3ENC"
        Me.txtData3ENC.Size = New System.Drawing.Size(448, 72)
        Me.txtData3ENC.TabIndex = 14
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(464, 104)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(39, 13)
        Me.Label2.TabIndex = 12
        Me.Label2.Text = "Data2:"
        '
        'txtOffset1
        '
        Me.txtOffset1.Location = New System.Drawing.Point(464, 40)
        Me.txtOffset1.Name = "txtOffset1"
        Me.txtOffset1.Size = New System.Drawing.Size(72, 20)
        Me.txtOffset1.TabIndex = 11
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(464, 24)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(39, 13)
        Me.Label1.TabIndex = 10
        Me.Label1.Text = "Data1:"
        '
        'txtData1ENC
        '
        Me.txtData1ENC.Location = New System.Drawing.Point(8, 24)
        Me.txtData1ENC.Multiline = True
        Me.txtData1ENC.Name = "txtData1ENC"
        Me.txtData1ENC.Size = New System.Drawing.Size(448, 72)
        Me.txtData1ENC.TabIndex = 5
        '
        'txtData2ENC
        '
        Me.txtData2ENC.Location = New System.Drawing.Point(8, 104)
        Me.txtData2ENC.Multiline = True
        Me.txtData2ENC.Name = "txtData2ENC"
        Me.txtData2ENC.Size = New System.Drawing.Size(448, 72)
        Me.txtData2ENC.TabIndex = 9
        '
        'mnuReloadThingyTable
        '
        Me.mnuReloadThingyTable.Name = "mnuReloadThingyTable"
        Me.mnuReloadThingyTable.Size = New System.Drawing.Size(182, 22)
        Me.mnuReloadThingyTable.Text = "&Reload Thingy Table"
        '
        'mnuTools
        '
        Me.mnuTools.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuReloadThingyTable})
        Me.mnuTools.Name = "mnuTools"
        Me.mnuTools.Size = New System.Drawing.Size(48, 20)
        Me.mnuTools.Text = "&Tools"
        '
        'lstData
        '
        Me.lstData.FormattingEnabled = True
        Me.lstData.Location = New System.Drawing.Point(8, 32)
        Me.lstData.Name = "lstData"
        Me.lstData.Size = New System.Drawing.Size(144, 342)
        Me.lstData.TabIndex = 17
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFile, Me.mnuTools})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(710, 24)
        Me.MenuStrip1.TabIndex = 18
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
        Me.mnuOpen.Size = New System.Drawing.Size(152, 22)
        Me.mnuOpen.Text = "&Open"
        '
        'mnuSave
        '
        Me.mnuSave.Name = "mnuSave"
        Me.mnuSave.Size = New System.Drawing.Size(152, 22)
        Me.mnuSave.Text = "&Save"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(149, 6)
        '
        'mnuExit
        '
        Me.mnuExit.Name = "mnuExit"
        Me.mnuExit.Size = New System.Drawing.Size(152, 22)
        Me.mnuExit.Text = "&Exit"
        '
        'frmEditor3X
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(710, 492)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.chkASCII)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.lstData)
        Me.Controls.Add(Me.MenuStrip1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "frmEditor3X"
        Me.Text = "3 Text Editor (Costumes)"
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents btnApplyData3 As System.Windows.Forms.Button
    Friend WithEvents txtData3 As System.Windows.Forms.TextBox
    Friend WithEvents btnApplyData2 As System.Windows.Forms.Button
    Friend WithEvents btnApplyData1 As System.Windows.Forms.Button
    Friend WithEvents txtData1 As System.Windows.Forms.TextBox
    Friend WithEvents txtData2 As System.Windows.Forms.TextBox
    Friend WithEvents chkASCII As System.Windows.Forms.CheckBox
    Friend WithEvents txtOffset2 As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents txtOffset3 As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtData3ENC As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtOffset1 As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtData1ENC As System.Windows.Forms.TextBox
    Friend WithEvents txtData2ENC As System.Windows.Forms.TextBox
    Friend WithEvents mnuReloadThingyTable As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuTools As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lstData As System.Windows.Forms.ListBox
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents mnuFile As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuOpen As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSave As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuExit As System.Windows.Forms.ToolStripMenuItem
End Class
