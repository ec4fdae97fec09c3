<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmEditor6X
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
        Me.mnuTools = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuReloadThingyTable = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.mnuFile = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuOpen = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSave = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuExit = New System.Windows.Forms.ToolStripMenuItem()
        Me.lstData = New System.Windows.Forms.ListBox()
        Me.txtText1 = New System.Windows.Forms.TextBox()
        Me.txtText1ENC = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.chkASCII = New System.Windows.Forms.CheckBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtText2 = New System.Windows.Forms.TextBox()
        Me.txtText2ENC = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtText3 = New System.Windows.Forms.TextBox()
        Me.txtText3ENC = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtText4 = New System.Windows.Forms.TextBox()
        Me.txtText4ENC = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtText5 = New System.Windows.Forms.TextBox()
        Me.txtText5ENC = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtText6 = New System.Windows.Forms.TextBox()
        Me.txtText6ENC = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.txtText7 = New System.Windows.Forms.TextBox()
        Me.txtText7ENC = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.MenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'mnuTools
        '
        Me.mnuTools.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuReloadThingyTable})
        Me.mnuTools.Name = "mnuTools"
        Me.mnuTools.Size = New System.Drawing.Size(48, 20)
        Me.mnuTools.Text = "&Tools"
        '
        'mnuReloadThingyTable
        '
        Me.mnuReloadThingyTable.Name = "mnuReloadThingyTable"
        Me.mnuReloadThingyTable.Size = New System.Drawing.Size(182, 22)
        Me.mnuReloadThingyTable.Text = "&Reload Thingy Table"
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFile, Me.mnuTools})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(632, 24)
        Me.MenuStrip1.TabIndex = 31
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
        'lstData
        '
        Me.lstData.FormattingEnabled = True
        Me.lstData.Location = New System.Drawing.Point(8, 32)
        Me.lstData.Name = "lstData"
        Me.lstData.Size = New System.Drawing.Size(144, 316)
        Me.lstData.TabIndex = 30
        '
        'txtText1
        '
        Me.txtText1.Location = New System.Drawing.Point(160, 88)
        Me.txtText1.Multiline = True
        Me.txtText1.Name = "txtText1"
        Me.txtText1.Size = New System.Drawing.Size(464, 24)
        Me.txtText1.TabIndex = 29
        '
        'txtText1ENC
        '
        Me.txtText1ENC.Location = New System.Drawing.Point(160, 48)
        Me.txtText1ENC.Multiline = True
        Me.txtText1ENC.Name = "txtText1ENC"
        Me.txtText1ENC.Size = New System.Drawing.Size(464, 24)
        Me.txtText1ENC.TabIndex = 28
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(160, 72)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(87, 13)
        Me.Label2.TabIndex = 27
        Me.Label2.Text = "Text 1 Decoded:"
        '
        'chkASCII
        '
        Me.chkASCII.Location = New System.Drawing.Point(8, 352)
        Me.chkASCII.Name = "chkASCII"
        Me.chkASCII.Size = New System.Drawing.Size(144, 40)
        Me.chkASCII.TabIndex = 32
        Me.chkASCII.Text = "Use ASCII Thingy Table (click on reload)"
        Me.chkASCII.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(160, 32)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(86, 13)
        Me.Label1.TabIndex = 26
        Me.Label1.Text = "Text 1 Encoded:"
        '
        'txtText2
        '
        Me.txtText2.Location = New System.Drawing.Point(160, 168)
        Me.txtText2.Multiline = True
        Me.txtText2.Name = "txtText2"
        Me.txtText2.Size = New System.Drawing.Size(464, 24)
        Me.txtText2.TabIndex = 36
        '
        'txtText2ENC
        '
        Me.txtText2ENC.Location = New System.Drawing.Point(160, 128)
        Me.txtText2ENC.Multiline = True
        Me.txtText2ENC.Name = "txtText2ENC"
        Me.txtText2ENC.Size = New System.Drawing.Size(464, 24)
        Me.txtText2ENC.TabIndex = 35
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(160, 152)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(87, 13)
        Me.Label3.TabIndex = 34
        Me.Label3.Text = "Text 2 Decoded:"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(160, 112)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(86, 13)
        Me.Label4.TabIndex = 33
        Me.Label4.Text = "Text 2 Encoded:"
        '
        'txtText3
        '
        Me.txtText3.Location = New System.Drawing.Point(160, 248)
        Me.txtText3.Multiline = True
        Me.txtText3.Name = "txtText3"
        Me.txtText3.Size = New System.Drawing.Size(464, 24)
        Me.txtText3.TabIndex = 40
        '
        'txtText3ENC
        '
        Me.txtText3ENC.Location = New System.Drawing.Point(160, 208)
        Me.txtText3ENC.Multiline = True
        Me.txtText3ENC.Name = "txtText3ENC"
        Me.txtText3ENC.Size = New System.Drawing.Size(464, 24)
        Me.txtText3ENC.TabIndex = 39
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(160, 232)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(87, 13)
        Me.Label5.TabIndex = 38
        Me.Label5.Text = "Text 3 Decoded:"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(160, 192)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(86, 13)
        Me.Label6.TabIndex = 37
        Me.Label6.Text = "Text 3 Encoded:"
        '
        'txtText4
        '
        Me.txtText4.Location = New System.Drawing.Point(160, 328)
        Me.txtText4.Multiline = True
        Me.txtText4.Name = "txtText4"
        Me.txtText4.Size = New System.Drawing.Size(464, 24)
        Me.txtText4.TabIndex = 44
        '
        'txtText4ENC
        '
        Me.txtText4ENC.Location = New System.Drawing.Point(160, 288)
        Me.txtText4ENC.Multiline = True
        Me.txtText4ENC.Name = "txtText4ENC"
        Me.txtText4ENC.Size = New System.Drawing.Size(464, 24)
        Me.txtText4ENC.TabIndex = 43
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(160, 312)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(87, 13)
        Me.Label7.TabIndex = 42
        Me.Label7.Text = "Text 4 Decoded:"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(160, 272)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(86, 13)
        Me.Label8.TabIndex = 41
        Me.Label8.Text = "Text 4 Encoded:"
        '
        'txtText5
        '
        Me.txtText5.Location = New System.Drawing.Point(160, 408)
        Me.txtText5.Multiline = True
        Me.txtText5.Name = "txtText5"
        Me.txtText5.Size = New System.Drawing.Size(464, 24)
        Me.txtText5.TabIndex = 48
        '
        'txtText5ENC
        '
        Me.txtText5ENC.Location = New System.Drawing.Point(160, 368)
        Me.txtText5ENC.Multiline = True
        Me.txtText5ENC.Name = "txtText5ENC"
        Me.txtText5ENC.Size = New System.Drawing.Size(464, 24)
        Me.txtText5ENC.TabIndex = 47
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(160, 392)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(87, 13)
        Me.Label9.TabIndex = 46
        Me.Label9.Text = "Text 5 Decoded:"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(160, 352)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(86, 13)
        Me.Label10.TabIndex = 45
        Me.Label10.Text = "Text 5 Encoded:"
        '
        'txtText6
        '
        Me.txtText6.Location = New System.Drawing.Point(160, 488)
        Me.txtText6.Multiline = True
        Me.txtText6.Name = "txtText6"
        Me.txtText6.Size = New System.Drawing.Size(464, 24)
        Me.txtText6.TabIndex = 52
        '
        'txtText6ENC
        '
        Me.txtText6ENC.Location = New System.Drawing.Point(160, 448)
        Me.txtText6ENC.Multiline = True
        Me.txtText6ENC.Name = "txtText6ENC"
        Me.txtText6ENC.Size = New System.Drawing.Size(464, 24)
        Me.txtText6ENC.TabIndex = 51
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(160, 472)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(87, 13)
        Me.Label11.TabIndex = 50
        Me.Label11.Text = "Text 6 Decoded:"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(160, 432)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(86, 13)
        Me.Label12.TabIndex = 49
        Me.Label12.Text = "Text 6 Encoded:"
        '
        'txtText7
        '
        Me.txtText7.Location = New System.Drawing.Point(160, 576)
        Me.txtText7.Multiline = True
        Me.txtText7.Name = "txtText7"
        Me.txtText7.Size = New System.Drawing.Size(464, 24)
        Me.txtText7.TabIndex = 56
        '
        'txtText7ENC
        '
        Me.txtText7ENC.Location = New System.Drawing.Point(160, 536)
        Me.txtText7ENC.Multiline = True
        Me.txtText7ENC.Name = "txtText7ENC"
        Me.txtText7ENC.Size = New System.Drawing.Size(464, 24)
        Me.txtText7ENC.TabIndex = 55
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(160, 560)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(87, 13)
        Me.Label13.TabIndex = 54
        Me.Label13.Text = "Text 7 Decoded:"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(160, 520)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(86, 13)
        Me.Label14.TabIndex = 53
        Me.Label14.Text = "Text 7 Encoded:"
        '
        'frmEditor6X
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(632, 606)
        Me.Controls.Add(Me.txtText7)
        Me.Controls.Add(Me.txtText7ENC)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.txtText6)
        Me.Controls.Add(Me.txtText6ENC)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.txtText5)
        Me.Controls.Add(Me.txtText5ENC)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.txtText4)
        Me.Controls.Add(Me.txtText4ENC)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.txtText3)
        Me.Controls.Add(Me.txtText3ENC)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.txtText2)
        Me.Controls.Add(Me.txtText2ENC)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Controls.Add(Me.lstData)
        Me.Controls.Add(Me.txtText1)
        Me.Controls.Add(Me.txtText1ENC)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.chkASCII)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "frmEditor6X"
        Me.Text = "7 Text Editor (Garment Grid)"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents mnuTools As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuReloadThingyTable As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents mnuFile As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuOpen As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSave As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuExit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lstData As System.Windows.Forms.ListBox
    Friend WithEvents txtText1 As System.Windows.Forms.TextBox
    Friend WithEvents txtText1ENC As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents chkASCII As System.Windows.Forms.CheckBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtText2 As System.Windows.Forms.TextBox
    Friend WithEvents txtText2ENC As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtText3 As System.Windows.Forms.TextBox
    Friend WithEvents txtText3ENC As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtText4 As System.Windows.Forms.TextBox
    Friend WithEvents txtText4ENC As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtText5 As System.Windows.Forms.TextBox
    Friend WithEvents txtText5ENC As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtText6 As System.Windows.Forms.TextBox
    Friend WithEvents txtText6ENC As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txtText7 As System.Windows.Forms.TextBox
    Friend WithEvents txtText7ENC As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label

End Class
