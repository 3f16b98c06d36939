<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class MainForm
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.labelIn = New System.Windows.Forms.Label()
        Me.labelOut = New System.Windows.Forms.Label()
        Me.labelKey1 = New System.Windows.Forms.Label()
        Me.labelKey2 = New System.Windows.Forms.Label()
        Me.labelKey3 = New System.Windows.Forms.Label()
        Me.textBoxIn = New System.Windows.Forms.TextBox()
        Me.textBoxOut = New System.Windows.Forms.TextBox()
        Me.textBoxKey1 = New System.Windows.Forms.TextBox()
        Me.textBoxKey2 = New System.Windows.Forms.TextBox()
        Me.textBoxKey3 = New System.Windows.Forms.TextBox()
        Me.buttonCode = New System.Windows.Forms.Button()
        Me.buttonDecode = New System.Windows.Forms.Button()
        Me.buttonDestroy = New System.Windows.Forms.Button()
        Me.checkBox2 = New System.Windows.Forms.CheckBox()
        Me.progressBar1 = New System.Windows.Forms.ProgressBar()
        Me.SuspendLayout()
        '
        'labelIn
        '
        Me.labelIn.AutoSize = True
        Me.labelIn.Location = New System.Drawing.Point(12, 15)
        Me.labelIn.Name = "labelIn"
        Me.labelIn.Text = "Vstupní soubor:"
        '
        'labelOut
        '
        Me.labelOut.AutoSize = True
        Me.labelOut.Location = New System.Drawing.Point(12, 44)
        Me.labelOut.Name = "labelOut"
        Me.labelOut.Text = "Výstupní soubor:"
        '
        'labelKey1
        '
        Me.labelKey1.AutoSize = True
        Me.labelKey1.Location = New System.Drawing.Point(12, 73)
        Me.labelKey1.Name = "labelKey1"
        Me.labelKey1.Text = "Klíč 1:"
        '
        'labelKey2
        '
        Me.labelKey2.AutoSize = True
        Me.labelKey2.Location = New System.Drawing.Point(12, 102)
        Me.labelKey2.Name = "labelKey2"
        Me.labelKey2.Text = "Klíč 2:"
        '
        'labelKey3
        '
        Me.labelKey3.AutoSize = True
        Me.labelKey3.Location = New System.Drawing.Point(12, 131)
        Me.labelKey3.Name = "labelKey3"
        Me.labelKey3.Text = "Klíč 3:"
        '
        'textBoxIn
        '
        Me.textBoxIn.Location = New System.Drawing.Point(120, 12)
        Me.textBoxIn.Name = "textBoxIn"
        Me.textBoxIn.Size = New System.Drawing.Size(352, 20)
        '
        'textBoxOut
        '
        Me.textBoxOut.Location = New System.Drawing.Point(120, 41)
        Me.textBoxOut.Name = "textBoxOut"
        Me.textBoxOut.Size = New System.Drawing.Size(352, 20)
        '
        'textBoxKey1
        '
        Me.textBoxKey1.Location = New System.Drawing.Point(120, 70)
        Me.textBoxKey1.Name = "textBoxKey1"
        Me.textBoxKey1.Size = New System.Drawing.Size(352, 20)
        '
        'textBoxKey2
        '
        Me.textBoxKey2.Location = New System.Drawing.Point(120, 99)
        Me.textBoxKey2.Name = "textBoxKey2"
        Me.textBoxKey2.Size = New System.Drawing.Size(352, 20)
        '
        'textBoxKey3
        '
        Me.textBoxKey3.Location = New System.Drawing.Point(120, 128)
        Me.textBoxKey3.Name = "textBoxKey3"
        Me.textBoxKey3.Size = New System.Drawing.Size(352, 20)
        '
        'buttonCode
        '
        Me.buttonCode.Location = New System.Drawing.Point(120, 160)
        Me.buttonCode.Name = "buttonCode"
        Me.buttonCode.Size = New System.Drawing.Size(110, 25)
        Me.buttonCode.Text = "Šifrovat"
        '
        'buttonDecode
        '
        Me.buttonDecode.Location = New System.Drawing.Point(241, 160)
        Me.buttonDecode.Name = "buttonDecode"
        Me.buttonDecode.Size = New System.Drawing.Size(110, 25)
        Me.buttonDecode.Text = "Dešifrovat"
        '
        'buttonDestroy
        '
        Me.buttonDestroy.Location = New System.Drawing.Point(362, 160)
        Me.buttonDestroy.Name = "buttonDestroy"
        Me.buttonDestroy.Size = New System.Drawing.Size(110, 25)
        Me.buttonDestroy.Text = "Zničit"
        '
        'checkBox2
        '
        Me.checkBox2.AutoSize = True
        Me.checkBox2.Location = New System.Drawing.Point(120, 195)
        Me.checkBox2.Name = "checkBox2"
        Me.checkBox2.Text = "Nezobrazovat zprávu Hotovo"
        '
        'progressBar1
        '
        Me.progressBar1.Location = New System.Drawing.Point(12, 225)
        Me.progressBar1.Name = "progressBar1"
        Me.progressBar1.Size = New System.Drawing.Size(460, 23)
        '
        'MainForm
        '
        Me.ClientSize = New System.Drawing.Size(484, 261)
        Me.Controls.Add(Me.labelIn)
        Me.Controls.Add(Me.labelOut)
        Me.Controls.Add(Me.labelKey1)
        Me.Controls.Add(Me.labelKey2)
        Me.Controls.Add(Me.labelKey3)
        Me.Controls.Add(Me.textBoxIn)
        Me.Controls.Add(Me.textBoxOut)
        Me.Controls.Add(Me.textBoxKey1)
        Me.Controls.Add(Me.textBoxKey2)
        Me.Controls.Add(Me.textBoxKey3)
        Me.Controls.Add(Me.buttonCode)
        Me.Controls.Add(Me.buttonDecode)
        Me.Controls.Add(Me.buttonDestroy)
        Me.Controls.Add(Me.checkBox2)
        Me.Controls.Add(Me.progressBar1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "MainForm"
        Me.Text = "x-key"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents labelIn As System.Windows.Forms.Label
    Friend WithEvents labelOut As System.Windows.Forms.Label
    Friend WithEvents labelKey1 As System.Windows.Forms.Label
    Friend WithEvents labelKey2 As System.Windows.Forms.Label
    Friend WithEvents labelKey3 As System.Windows.Forms.Label
    Friend WithEvents textBoxIn As System.Windows.Forms.TextBox
    Friend WithEvents textBoxOut As System.Windows.Forms.TextBox
    Friend WithEvents textBoxKey1 As System.Windows.Forms.TextBox
    Friend WithEvents textBoxKey2 As System.Windows.Forms.TextBox
    Friend WithEvents textBoxKey3 As System.Windows.Forms.TextBox
    Friend WithEvents buttonCode As System.Windows.Forms.Button
    Friend WithEvents buttonDecode As System.Windows.Forms.Button
    Friend WithEvents buttonDestroy As System.Windows.Forms.Button
    Friend WithEvents checkBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents progressBar1 As System.Windows.Forms.ProgressBar
End Class
