<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmStartup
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
        Me.btnEditor2X = New System.Windows.Forms.Button()
        Me.btnIsoUnpack = New System.Windows.Forms.Button()
        Me.btnIsoRepack = New System.Windows.Forms.Button()
        Me.btnEditor1X = New System.Windows.Forms.Button()
        Me.btnEditor6X = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtEncode = New System.Windows.Forms.TextBox()
        Me.txtDecode = New System.Windows.Forms.TextBox()
        Me.btnEncode = New System.Windows.Forms.Button()
        Me.btnDecode = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.lblProgress = New System.Windows.Forms.Label()
        Me.pbISO = New System.Windows.Forms.ProgressBar()
        Me.btnEditor3X = New System.Windows.Forms.Button()
        Me.btnEditor4X = New System.Windows.Forms.Button()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnEditor2X
        '
        Me.btnEditor2X.Location = New System.Drawing.Point(8, 40)
        Me.btnEditor2X.Name = "btnEditor2X"
        Me.btnEditor2X.Size = New System.Drawing.Size(75, 23)
        Me.btnEditor2X.TabIndex = 0
        Me.btnEditor2X.Text = "2 Text Editor"
        Me.btnEditor2X.UseVisualStyleBackColor = True
        '
        'btnIsoUnpack
        '
        Me.btnIsoUnpack.Location = New System.Drawing.Point(8, 24)
        Me.btnIsoUnpack.Name = "btnIsoUnpack"
        Me.btnIsoUnpack.Size = New System.Drawing.Size(96, 23)
        Me.btnIsoUnpack.TabIndex = 1
        Me.btnIsoUnpack.Text = "ISO Unpack"
        Me.btnIsoUnpack.UseVisualStyleBackColor = True
        '
        'btnIsoRepack
        '
        Me.btnIsoRepack.Location = New System.Drawing.Point(112, 24)
        Me.btnIsoRepack.Name = "btnIsoRepack"
        Me.btnIsoRepack.Size = New System.Drawing.Size(96, 23)
        Me.btnIsoRepack.TabIndex = 2
        Me.btnIsoRepack.Text = "ISO Repack"
        Me.btnIsoRepack.UseVisualStyleBackColor = True
        '
        'btnEditor1X
        '
        Me.btnEditor1X.Location = New System.Drawing.Point(8, 8)
        Me.btnEditor1X.Name = "btnEditor1X"
        Me.btnEditor1X.Size = New System.Drawing.Size(75, 23)
        Me.btnEditor1X.TabIndex = 3
        Me.btnEditor1X.Text = "1 Text Editor"
        Me.btnEditor1X.UseVisualStyleBackColor = True
        '
        'btnEditor6X
        '
        Me.btnEditor6X.Enabled = False
        Me.btnEditor6X.Location = New System.Drawing.Point(8, 136)
        Me.btnEditor6X.Name = "btnEditor6X"
        Me.btnEditor6X.Size = New System.Drawing.Size(75, 23)
        Me.btnEditor6X.TabIndex = 4
        Me.btnEditor6X.Text = "6 Text Editor"
        Me.btnEditor6X.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(8, 24)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(78, 13)
        Me.Label1.TabIndex = 5
        Me.Label1.Text = "Decoded Text:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(112, 24)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(77, 13)
        Me.Label2.TabIndex = 6
        Me.Label2.Text = "Encoded Text:"
        '
        'txtEncode
        '
        Me.txtEncode.Location = New System.Drawing.Point(112, 48)
        Me.txtEncode.Name = "txtEncode"
        Me.txtEncode.Size = New System.Drawing.Size(100, 20)
        Me.txtEncode.TabIndex = 7
        '
        'txtDecode
        '
        Me.txtDecode.Location = New System.Drawing.Point(8, 48)
        Me.txtDecode.Name = "txtDecode"
        Me.txtDecode.Size = New System.Drawing.Size(100, 20)
        Me.txtDecode.TabIndex = 8
        '
        'btnEncode
        '
        Me.btnEncode.Location = New System.Drawing.Point(8, 72)
        Me.btnEncode.Name = "btnEncode"
        Me.btnEncode.Size = New System.Drawing.Size(96, 23)
        Me.btnEncode.TabIndex = 9
        Me.btnEncode.Text = "Encode Text"
        Me.btnEncode.UseVisualStyleBackColor = True
        '
        'btnDecode
        '
        Me.btnDecode.Location = New System.Drawing.Point(112, 72)
        Me.btnDecode.Name = "btnDecode"
        Me.btnDecode.Size = New System.Drawing.Size(96, 23)
        Me.btnDecode.TabIndex = 10
        Me.btnDecode.Text = "Decode Text"
        Me.btnDecode.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.btnDecode)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.btnEncode)
        Me.GroupBox1.Controls.Add(Me.txtEncode)
        Me.GroupBox1.Controls.Add(Me.txtDecode)
        Me.GroupBox1.Location = New System.Drawing.Point(88, 8)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(216, 104)
        Me.GroupBox1.TabIndex = 11
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Text En/Decode"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.lblProgress)
        Me.GroupBox2.Controls.Add(Me.pbISO)
        Me.GroupBox2.Controls.Add(Me.btnIsoRepack)
        Me.GroupBox2.Controls.Add(Me.btnIsoUnpack)
        Me.GroupBox2.Location = New System.Drawing.Point(88, 120)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(216, 96)
        Me.GroupBox2.TabIndex = 12
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "ISO Un/Repacker"
        '
        'lblProgress
        '
        Me.lblProgress.Location = New System.Drawing.Point(8, 56)
        Me.lblProgress.Name = "lblProgress"
        Me.lblProgress.Size = New System.Drawing.Size(200, 16)
        Me.lblProgress.TabIndex = 4
        Me.lblProgress.Text = "Ready"
        Me.lblProgress.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pbISO
        '
        Me.pbISO.Location = New System.Drawing.Point(8, 72)
        Me.pbISO.Name = "pbISO"
        Me.pbISO.Size = New System.Drawing.Size(200, 15)
        Me.pbISO.TabIndex = 3
        '
        'btnEditor3X
        '
        Me.btnEditor3X.Location = New System.Drawing.Point(8, 72)
        Me.btnEditor3X.Name = "btnEditor3X"
        Me.btnEditor3X.Size = New System.Drawing.Size(75, 23)
        Me.btnEditor3X.TabIndex = 13
        Me.btnEditor3X.Text = "3 Text Editor"
        Me.btnEditor3X.UseVisualStyleBackColor = True
        '
        'btnEditor4X
        '
        Me.btnEditor4X.Enabled = False
        Me.btnEditor4X.Location = New System.Drawing.Point(8, 104)
        Me.btnEditor4X.Name = "btnEditor4X"
        Me.btnEditor4X.Size = New System.Drawing.Size(75, 23)
        Me.btnEditor4X.TabIndex = 14
        Me.btnEditor4X.Text = "4 Text Editor"
        Me.btnEditor4X.UseVisualStyleBackColor = True
        '
        'frmStartup
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(311, 225)
        Me.Controls.Add(Me.btnEditor4X)
        Me.Controls.Add(Me.btnEditor3X)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.btnEditor6X)
        Me.Controls.Add(Me.btnEditor1X)
        Me.Controls.Add(Me.btnEditor2X)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "frmStartup"
        Me.Text = "FFX, X-2 Toolpack by Calnevik"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnEditor2X As System.Windows.Forms.Button
    Friend WithEvents btnIsoUnpack As System.Windows.Forms.Button
    Friend WithEvents btnIsoRepack As System.Windows.Forms.Button
    Friend WithEvents btnEditor1X As System.Windows.Forms.Button
    Friend WithEvents btnEditor6X As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtEncode As System.Windows.Forms.TextBox
    Friend WithEvents txtDecode As System.Windows.Forms.TextBox
    Friend WithEvents btnEncode As System.Windows.Forms.Button
    Friend WithEvents btnDecode As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents pbISO As System.Windows.Forms.ProgressBar
    Friend WithEvents lblProgress As System.Windows.Forms.Label
    Friend WithEvents btnEditor3X As System.Windows.Forms.Button
    Friend WithEvents btnEditor4X As System.Windows.Forms.Button

End Class
