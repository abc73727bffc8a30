<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Pdf_Options
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Pdf_Options))
        Me.settingsGroupBox = New System.Windows.Forms.GroupBox()
        Me.prepressRadioButton = New System.Windows.Forms.RadioButton()
        Me.printerRadioButton = New System.Windows.Forms.RadioButton()
        Me.ebookRadioButton = New System.Windows.Forms.RadioButton()
        Me.screenRadioButton = New System.Windows.Forms.RadioButton()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.RadioButtonSame = New System.Windows.Forms.RadioButton()
        Me.RadioButtonDetination = New System.Windows.Forms.RadioButton()
        Me.TextBoxDestination = New System.Windows.Forms.TextBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.CheckBoxOver = New System.Windows.Forms.CheckBox()
        Me.CheckBoxSuffix = New System.Windows.Forms.CheckBox()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.settingsGroupBox.SuspendLayout()
        Me.SuspendLayout()
        '
        'settingsGroupBox
        '
        Me.settingsGroupBox.Controls.Add(Me.Label2)
        Me.settingsGroupBox.Controls.Add(Me.prepressRadioButton)
        Me.settingsGroupBox.Controls.Add(Me.printerRadioButton)
        Me.settingsGroupBox.Controls.Add(Me.ebookRadioButton)
        Me.settingsGroupBox.Controls.Add(Me.screenRadioButton)
        Me.settingsGroupBox.Location = New System.Drawing.Point(22, 13)
        Me.settingsGroupBox.Margin = New System.Windows.Forms.Padding(4)
        Me.settingsGroupBox.Name = "settingsGroupBox"
        Me.settingsGroupBox.Padding = New System.Windows.Forms.Padding(4)
        Me.settingsGroupBox.Size = New System.Drawing.Size(587, 185)
        Me.settingsGroupBox.TabIndex = 10
        Me.settingsGroupBox.TabStop = False
        Me.settingsGroupBox.Text = "Compression Settings"
        '
        'prepressRadioButton
        '
        Me.prepressRadioButton.AutoSize = True
        Me.prepressRadioButton.Location = New System.Drawing.Point(22, 125)
        Me.prepressRadioButton.Margin = New System.Windows.Forms.Padding(4)
        Me.prepressRadioButton.Name = "prepressRadioButton"
        Me.prepressRadioButton.Size = New System.Drawing.Size(385, 21)
        Me.prepressRadioButton.TabIndex = 3
        Me.prepressRadioButton.Text = "Prepress - high quality, color preserving, 300 dpi images"
        Me.prepressRadioButton.UseVisualStyleBackColor = True
        '
        'printerRadioButton
        '
        Me.printerRadioButton.AutoSize = True
        Me.printerRadioButton.Location = New System.Drawing.Point(22, 98)
        Me.printerRadioButton.Margin = New System.Windows.Forms.Padding(4)
        Me.printerRadioButton.Name = "printerRadioButton"
        Me.printerRadioButton.Size = New System.Drawing.Size(260, 21)
        Me.printerRadioButton.TabIndex = 2
        Me.printerRadioButton.Text = "Printer - high quality, 300 dpi images"
        Me.printerRadioButton.UseVisualStyleBackColor = True
        '
        'ebookRadioButton
        '
        Me.ebookRadioButton.AutoSize = True
        Me.ebookRadioButton.Checked = True
        Me.ebookRadioButton.Location = New System.Drawing.Point(22, 71)
        Me.ebookRadioButton.Margin = New System.Windows.Forms.Padding(4)
        Me.ebookRadioButton.Name = "ebookRadioButton"
        Me.ebookRadioButton.Size = New System.Drawing.Size(374, 21)
        Me.ebookRadioButton.TabIndex = 1
        Me.ebookRadioButton.TabStop = True
        Me.ebookRadioButton.Text = "eBook - medium resolution, low quality, 150 dpi images"
        Me.ebookRadioButton.UseVisualStyleBackColor = True
        '
        'screenRadioButton
        '
        Me.screenRadioButton.AutoSize = True
        Me.screenRadioButton.Location = New System.Drawing.Point(22, 43)
        Me.screenRadioButton.Margin = New System.Windows.Forms.Padding(4)
        Me.screenRadioButton.Name = "screenRadioButton"
        Me.screenRadioButton.Size = New System.Drawing.Size(428, 21)
        Me.screenRadioButton.TabIndex = 0
        Me.screenRadioButton.Text = "Screen - low resolution, screen-view-only quality, 72 dpi images"
        Me.screenRadioButton.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(19, 219)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(95, 17)
        Me.Label1.TabIndex = 13
        Me.Label1.Text = "Target Path : "
        '
        'RadioButtonSame
        '
        Me.RadioButtonSame.AutoSize = True
        Me.RadioButtonSame.Checked = True
        Me.RadioButtonSame.Location = New System.Drawing.Point(23, 246)
        Me.RadioButtonSame.Margin = New System.Windows.Forms.Padding(4)
        Me.RadioButtonSame.Name = "RadioButtonSame"
        Me.RadioButtonSame.Size = New System.Drawing.Size(131, 21)
        Me.RadioButtonSame.TabIndex = 14
        Me.RadioButtonSame.TabStop = True
        Me.RadioButtonSame.Text = "Same as source"
        Me.RadioButtonSame.UseVisualStyleBackColor = True
        '
        'RadioButtonDetination
        '
        Me.RadioButtonDetination.AutoSize = True
        Me.RadioButtonDetination.Location = New System.Drawing.Point(23, 274)
        Me.RadioButtonDetination.Margin = New System.Windows.Forms.Padding(4)
        Me.RadioButtonDetination.Name = "RadioButtonDetination"
        Me.RadioButtonDetination.Size = New System.Drawing.Size(108, 21)
        Me.RadioButtonDetination.TabIndex = 15
        Me.RadioButtonDetination.Text = "Destination :"
        Me.RadioButtonDetination.UseVisualStyleBackColor = True
        '
        'TextBoxDestination
        '
        Me.TextBoxDestination.Location = New System.Drawing.Point(146, 273)
        Me.TextBoxDestination.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBoxDestination.Name = "TextBoxDestination"
        Me.TextBoxDestination.Size = New System.Drawing.Size(349, 22)
        Me.TextBoxDestination.TabIndex = 16
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.White
        Me.Button1.Location = New System.Drawing.Point(503, 326)
        Me.Button1.Margin = New System.Windows.Forms.Padding(4)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(100, 28)
        Me.Button1.TabIndex = 17
        Me.Button1.Text = "Accept"
        Me.Button1.UseVisualStyleBackColor = False
        '
        'CheckBoxOver
        '
        Me.CheckBoxOver.AutoSize = True
        Me.CheckBoxOver.Location = New System.Drawing.Point(165, 246)
        Me.CheckBoxOver.Margin = New System.Windows.Forms.Padding(4)
        Me.CheckBoxOver.Name = "CheckBoxOver"
        Me.CheckBoxOver.Size = New System.Drawing.Size(161, 21)
        Me.CheckBoxOver.TabIndex = 18
        Me.CheckBoxOver.Text = "OverWrite Sourcefile"
        Me.CheckBoxOver.UseVisualStyleBackColor = True
        '
        'CheckBoxSuffix
        '
        Me.CheckBoxSuffix.AutoSize = True
        Me.CheckBoxSuffix.Checked = True
        Me.CheckBoxSuffix.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBoxSuffix.Location = New System.Drawing.Point(23, 305)
        Me.CheckBoxSuffix.Margin = New System.Windows.Forms.Padding(4)
        Me.CheckBoxSuffix.Name = "CheckBoxSuffix"
        Me.CheckBoxSuffix.Size = New System.Drawing.Size(324, 21)
        Me.CheckBoxSuffix.TabIndex = 19
        Me.CheckBoxSuffix.Text = "User Suffix for compresed file (Compressed__)"
        Me.CheckBoxSuffix.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.BackColor = System.Drawing.Color.White
        Me.Button2.Location = New System.Drawing.Point(503, 270)
        Me.Button2.Margin = New System.Windows.Forms.Padding(4)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(100, 28)
        Me.Button2.TabIndex = 20
        Me.Button2.Text = "Browse"
        Me.Button2.UseVisualStyleBackColor = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.White
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Green
        Me.Label2.Location = New System.Drawing.Point(403, 75)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(113, 17)
        Me.Label2.TabIndex = 5
        Me.Label2.Text = "(Recommended)"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.White
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label3.Location = New System.Drawing.Point(320, 246)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(212, 17)
        Me.Label3.TabIndex = 6
        Me.Label3.Text = "(Test on different location first !!)"
        '
        'Pdf_Options
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(630, 377)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.CheckBoxSuffix)
        Me.Controls.Add(Me.CheckBoxOver)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.TextBoxDestination)
        Me.Controls.Add(Me.RadioButtonDetination)
        Me.Controls.Add(Me.RadioButtonSame)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.settingsGroupBox)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Pdf_Options"
        Me.Text = "Options"
        Me.settingsGroupBox.ResumeLayout(False)
        Me.settingsGroupBox.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Private WithEvents settingsGroupBox As System.Windows.Forms.GroupBox
    Private WithEvents prepressRadioButton As System.Windows.Forms.RadioButton
    Private WithEvents printerRadioButton As System.Windows.Forms.RadioButton
    Private WithEvents ebookRadioButton As System.Windows.Forms.RadioButton
    Private WithEvents screenRadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents RadioButtonSame As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButtonDetination As System.Windows.Forms.RadioButton
    Friend WithEvents TextBoxDestination As System.Windows.Forms.TextBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents CheckBoxOver As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxSuffix As System.Windows.Forms.CheckBox
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
End Class
