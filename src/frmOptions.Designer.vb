<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmOptions
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmOptions))
        Me.btnSave = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.lblMethod = New System.Windows.Forms.Label()
        Me.cmbMethod = New System.Windows.Forms.ComboBox()
        Me.ColorDialog1 = New System.Windows.Forms.ColorDialog()
        Me.FontDialog1 = New System.Windows.Forms.FontDialog()
        Me.lblUpDown = New System.Windows.Forms.Label()
        Me.cmbUpDown1 = New System.Windows.Forms.ComboBox()
        Me.cmbUpDown2 = New System.Windows.Forms.ComboBox()
        Me.lblRepetitions = New System.Windows.Forms.Label()
        Me.udRepetitions = New System.Windows.Forms.NumericUpDown()
        Me.lblBackColor = New System.Windows.Forms.Label()
        Me.btnBackColor = New System.Windows.Forms.Button()
        Me.btnForeColor1 = New System.Windows.Forms.Button()
        Me.lblFont = New System.Windows.Forms.Label()
        Me.btnFont = New System.Windows.Forms.Button()
        Me.lblWindowSize = New System.Windows.Forms.Label()
        Me.rbWindowSize1 = New System.Windows.Forms.RadioButton()
        Me.rbWindowSize2 = New System.Windows.Forms.RadioButton()
        Me.lblForeColor = New System.Windows.Forms.Label()
        Me.btnForeColor2 = New System.Windows.Forms.Button()
        Me.txtFontName = New System.Windows.Forms.TextBox()
        Me.txtFontStyle = New System.Windows.Forms.TextBox()
        Me.pnlBackColor = New System.Windows.Forms.Panel()
        Me.pnlForeColor1 = New System.Windows.Forms.Panel()
        Me.pnlForeColor2 = New System.Windows.Forms.Panel()
        Me.txtWindowWidth = New System.Windows.Forms.TextBox()
        Me.txtWindowHeight = New System.Windows.Forms.TextBox()
        Me.txtWindowTop = New System.Windows.Forms.TextBox()
        Me.txtWindowLeft = New System.Windows.Forms.TextBox()
        Me.lblInterval = New System.Windows.Forms.Label()
        Me.cmbInterval1 = New System.Windows.Forms.ComboBox()
        Me.cmbInterval2 = New System.Windows.Forms.ComboBox()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.lblSounds = New System.Windows.Forms.Label()
        Me.txtFileSound1 = New System.Windows.Forms.TextBox()
        Me.btnSound1 = New System.Windows.Forms.Button()
        Me.btnSound2 = New System.Windows.Forms.Button()
        Me.txtFileSound2 = New System.Windows.Forms.TextBox()
        Me.txtPathSound1 = New System.Windows.Forms.TextBox()
        Me.txtPathSound2 = New System.Windows.Forms.TextBox()
        Me.btnPlay1 = New System.Windows.Forms.Button()
        Me.btnPlay2 = New System.Windows.Forms.Button()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        CType(Me.udRepetitions, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnSave
        '
        Me.btnSave.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnSave.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSave.Location = New System.Drawing.Point(224, 402)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(88, 34)
        Me.btnSave.TabIndex = 21
        Me.btnSave.Text = "Save"
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCancel.Location = New System.Drawing.Point(107, 402)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(88, 34)
        Me.btnCancel.TabIndex = 22
        Me.btnCancel.Text = "Cancel"
        '
        'lblMethod
        '
        Me.lblMethod.AutoSize = True
        Me.lblMethod.Location = New System.Drawing.Point(16, 12)
        Me.lblMethod.Name = "lblMethod"
        Me.lblMethod.Size = New System.Drawing.Size(49, 15)
        Me.lblMethod.TabIndex = 29
        Me.lblMethod.Text = "Method"
        '
        'cmbMethod
        '
        Me.cmbMethod.FormattingEnabled = True
        Me.cmbMethod.Items.AddRange(New Object() {"System clock", "Simple 60", "Single interval", "Dual interval"})
        Me.cmbMethod.Location = New System.Drawing.Point(112, 12)
        Me.cmbMethod.Name = "cmbMethod"
        Me.cmbMethod.Size = New System.Drawing.Size(147, 23)
        Me.cmbMethod.TabIndex = 0
        '
        'lblUpDown
        '
        Me.lblUpDown.AutoSize = True
        Me.lblUpDown.Location = New System.Drawing.Point(14, 48)
        Me.lblUpDown.Name = "lblUpDown"
        Me.lblUpDown.Size = New System.Drawing.Size(72, 15)
        Me.lblUpDown.TabIndex = 30
        Me.lblUpDown.Text = "Up or Down"
        '
        'cmbUpDown1
        '
        Me.cmbUpDown1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbUpDown1.FormattingEnabled = True
        Me.cmbUpDown1.Items.AddRange(New Object() {"Up", "Down"})
        Me.cmbUpDown1.Location = New System.Drawing.Point(112, 45)
        Me.cmbUpDown1.Name = "cmbUpDown1"
        Me.cmbUpDown1.Size = New System.Drawing.Size(88, 23)
        Me.cmbUpDown1.TabIndex = 1
        '
        'cmbUpDown2
        '
        Me.cmbUpDown2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbUpDown2.FormattingEnabled = True
        Me.cmbUpDown2.Items.AddRange(New Object() {"Up", "Down"})
        Me.cmbUpDown2.Location = New System.Drawing.Point(244, 45)
        Me.cmbUpDown2.Name = "cmbUpDown2"
        Me.cmbUpDown2.Size = New System.Drawing.Size(88, 23)
        Me.cmbUpDown2.TabIndex = 2
        '
        'lblRepetitions
        '
        Me.lblRepetitions.AutoSize = True
        Me.lblRepetitions.Location = New System.Drawing.Point(14, 123)
        Me.lblRepetitions.Name = "lblRepetitions"
        Me.lblRepetitions.Size = New System.Drawing.Size(69, 15)
        Me.lblRepetitions.TabIndex = 32
        Me.lblRepetitions.Text = "Repetitions"
        '
        'udRepetitions
        '
        Me.udRepetitions.Location = New System.Drawing.Point(112, 123)
        Me.udRepetitions.Name = "udRepetitions"
        Me.udRepetitions.Size = New System.Drawing.Size(88, 21)
        Me.udRepetitions.TabIndex = 5
        '
        'lblBackColor
        '
        Me.lblBackColor.AutoSize = True
        Me.lblBackColor.Location = New System.Drawing.Point(14, 161)
        Me.lblBackColor.Name = "lblBackColor"
        Me.lblBackColor.Size = New System.Drawing.Size(63, 15)
        Me.lblBackColor.TabIndex = 33
        Me.lblBackColor.Text = "BackColor"
        '
        'btnBackColor
        '
        Me.btnBackColor.Location = New System.Drawing.Point(147, 156)
        Me.btnBackColor.Name = "btnBackColor"
        Me.btnBackColor.Size = New System.Drawing.Size(24, 24)
        Me.btnBackColor.TabIndex = 7
        Me.btnBackColor.Text = "..."
        Me.btnBackColor.UseVisualStyleBackColor = True
        '
        'btnForeColor1
        '
        Me.btnForeColor1.Location = New System.Drawing.Point(148, 191)
        Me.btnForeColor1.Name = "btnForeColor1"
        Me.btnForeColor1.Size = New System.Drawing.Size(24, 24)
        Me.btnForeColor1.TabIndex = 9
        Me.btnForeColor1.Text = "..."
        Me.btnForeColor1.UseVisualStyleBackColor = True
        '
        'lblFont
        '
        Me.lblFont.AutoSize = True
        Me.lblFont.Location = New System.Drawing.Point(16, 272)
        Me.lblFont.Name = "lblFont"
        Me.lblFont.Size = New System.Drawing.Size(31, 15)
        Me.lblFont.TabIndex = 36
        Me.lblFont.Text = "Font"
        '
        'btnFont
        '
        Me.btnFont.Location = New System.Drawing.Point(192, 267)
        Me.btnFont.Name = "btnFont"
        Me.btnFont.Size = New System.Drawing.Size(24, 24)
        Me.btnFont.TabIndex = 17
        Me.btnFont.Text = "..."
        Me.btnFont.UseVisualStyleBackColor = True
        '
        'lblWindowSize
        '
        Me.lblWindowSize.AutoSize = True
        Me.lblWindowSize.Location = New System.Drawing.Point(16, 337)
        Me.lblWindowSize.Name = "lblWindowSize"
        Me.lblWindowSize.Size = New System.Drawing.Size(76, 15)
        Me.lblWindowSize.TabIndex = 37
        Me.lblWindowSize.Text = "Window size"
        '
        'rbWindowSize1
        '
        Me.rbWindowSize1.AutoSize = True
        Me.rbWindowSize1.Location = New System.Drawing.Point(112, 335)
        Me.rbWindowSize1.Name = "rbWindowSize1"
        Me.rbWindowSize1.Size = New System.Drawing.Size(143, 19)
        Me.rbWindowSize1.TabIndex = 19
        Me.rbWindowSize1.TabStop = True
        Me.rbWindowSize1.Text = "Maintain window size"
        Me.rbWindowSize1.UseVisualStyleBackColor = True
        '
        'rbWindowSize2
        '
        Me.rbWindowSize2.AutoSize = True
        Me.rbWindowSize2.Location = New System.Drawing.Point(112, 360)
        Me.rbWindowSize2.Name = "rbWindowSize2"
        Me.rbWindowSize2.Size = New System.Drawing.Size(132, 19)
        Me.rbWindowSize2.TabIndex = 20
        Me.rbWindowSize2.TabStop = True
        Me.rbWindowSize2.Text = "Maximize at startup"
        Me.rbWindowSize2.UseVisualStyleBackColor = True
        '
        'lblForeColor
        '
        Me.lblForeColor.AutoSize = True
        Me.lblForeColor.Location = New System.Drawing.Point(16, 196)
        Me.lblForeColor.Name = "lblForeColor"
        Me.lblForeColor.Size = New System.Drawing.Size(61, 15)
        Me.lblForeColor.TabIndex = 34
        Me.lblForeColor.Text = "ForeColor"
        '
        'btnForeColor2
        '
        Me.btnForeColor2.Location = New System.Drawing.Point(276, 191)
        Me.btnForeColor2.Name = "btnForeColor2"
        Me.btnForeColor2.Size = New System.Drawing.Size(24, 24)
        Me.btnForeColor2.TabIndex = 11
        Me.btnForeColor2.Text = "..."
        Me.btnForeColor2.UseVisualStyleBackColor = True
        '
        'txtFontName
        '
        Me.txtFontName.Enabled = False
        Me.txtFontName.Location = New System.Drawing.Point(112, 269)
        Me.txtFontName.Name = "txtFontName"
        Me.txtFontName.Size = New System.Drawing.Size(75, 21)
        Me.txtFontName.TabIndex = 16
        '
        'txtFontStyle
        '
        Me.txtFontStyle.Enabled = False
        Me.txtFontStyle.Location = New System.Drawing.Point(112, 296)
        Me.txtFontStyle.Name = "txtFontStyle"
        Me.txtFontStyle.Size = New System.Drawing.Size(75, 21)
        Me.txtFontStyle.TabIndex = 18
        '
        'pnlBackColor
        '
        Me.pnlBackColor.Location = New System.Drawing.Point(112, 156)
        Me.pnlBackColor.Name = "pnlBackColor"
        Me.pnlBackColor.Size = New System.Drawing.Size(26, 24)
        Me.pnlBackColor.TabIndex = 6
        '
        'pnlForeColor1
        '
        Me.pnlForeColor1.Location = New System.Drawing.Point(112, 191)
        Me.pnlForeColor1.Name = "pnlForeColor1"
        Me.pnlForeColor1.Size = New System.Drawing.Size(26, 24)
        Me.pnlForeColor1.TabIndex = 8
        '
        'pnlForeColor2
        '
        Me.pnlForeColor2.Location = New System.Drawing.Point(244, 191)
        Me.pnlForeColor2.Name = "pnlForeColor2"
        Me.pnlForeColor2.Size = New System.Drawing.Size(26, 24)
        Me.pnlForeColor2.TabIndex = 10
        '
        'txtWindowWidth
        '
        Me.txtWindowWidth.Enabled = False
        Me.txtWindowWidth.Location = New System.Drawing.Point(375, 415)
        Me.txtWindowWidth.Name = "txtWindowWidth"
        Me.txtWindowWidth.Size = New System.Drawing.Size(39, 21)
        Me.txtWindowWidth.TabIndex = 28
        Me.txtWindowWidth.Visible = False
        '
        'txtWindowHeight
        '
        Me.txtWindowHeight.Enabled = False
        Me.txtWindowHeight.Location = New System.Drawing.Point(375, 388)
        Me.txtWindowHeight.Name = "txtWindowHeight"
        Me.txtWindowHeight.Size = New System.Drawing.Size(39, 21)
        Me.txtWindowHeight.TabIndex = 27
        Me.txtWindowHeight.Visible = False
        '
        'txtWindowTop
        '
        Me.txtWindowTop.Enabled = False
        Me.txtWindowTop.Location = New System.Drawing.Point(375, 326)
        Me.txtWindowTop.Name = "txtWindowTop"
        Me.txtWindowTop.Size = New System.Drawing.Size(39, 21)
        Me.txtWindowTop.TabIndex = 25
        Me.txtWindowTop.Visible = False
        '
        'txtWindowLeft
        '
        Me.txtWindowLeft.Enabled = False
        Me.txtWindowLeft.Location = New System.Drawing.Point(375, 353)
        Me.txtWindowLeft.Name = "txtWindowLeft"
        Me.txtWindowLeft.Size = New System.Drawing.Size(39, 21)
        Me.txtWindowLeft.TabIndex = 26
        Me.txtWindowLeft.Visible = False
        '
        'lblInterval
        '
        Me.lblInterval.AutoSize = True
        Me.lblInterval.Location = New System.Drawing.Point(14, 86)
        Me.lblInterval.Name = "lblInterval"
        Me.lblInterval.Size = New System.Drawing.Size(76, 15)
        Me.lblInterval.TabIndex = 31
        Me.lblInterval.Text = "Interval (sec)"
        '
        'cmbInterval1
        '
        Me.cmbInterval1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbInterval1.FormattingEnabled = True
        Me.cmbInterval1.Items.AddRange(New Object() {"5", "10", "15", "20", "25", "30", "35", "40", "45", "50", "55", "60", "1'15""", "1'30""", "1'45""", "2'", "2'15""", "2'30""", "2'45""", "3'", "3'15""", "3'30""", "3'45""", "4'", "4'15""", "4'30""", "4'45""", "5'"})
        Me.cmbInterval1.Location = New System.Drawing.Point(112, 83)
        Me.cmbInterval1.Name = "cmbInterval1"
        Me.cmbInterval1.Size = New System.Drawing.Size(88, 23)
        Me.cmbInterval1.TabIndex = 3
        '
        'cmbInterval2
        '
        Me.cmbInterval2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbInterval2.FormattingEnabled = True
        Me.cmbInterval2.Items.AddRange(New Object() {"5", "10", "15", "20", "25", "30", "35", "40", "45", "50", "55", "60", "1'15""", "1'30""", "1'45""", "2'", "2'15""", "2'30""", "2'45""", "3'", "3'15""", "3'30""", "3'45""", "4'", "4'15""", "4'30""", "4'45""", "5'"})
        Me.cmbInterval2.Location = New System.Drawing.Point(244, 83)
        Me.cmbInterval2.Name = "cmbInterval2"
        Me.cmbInterval2.Size = New System.Drawing.Size(88, 23)
        Me.cmbInterval2.TabIndex = 4
        '
        'lblSounds
        '
        Me.lblSounds.AutoSize = True
        Me.lblSounds.Location = New System.Drawing.Point(16, 232)
        Me.lblSounds.Name = "lblSounds"
        Me.lblSounds.Size = New System.Drawing.Size(49, 15)
        Me.lblSounds.TabIndex = 35
        Me.lblSounds.Text = "Sounds"
        '
        'txtFileSound1
        '
        Me.txtFileSound1.Enabled = False
        Me.txtFileSound1.Location = New System.Drawing.Point(112, 232)
        Me.txtFileSound1.Name = "txtFileSound1"
        Me.txtFileSound1.Size = New System.Drawing.Size(75, 21)
        Me.txtFileSound1.TabIndex = 12
        '
        'btnSound1
        '
        Me.btnSound1.Location = New System.Drawing.Point(192, 230)
        Me.btnSound1.Name = "btnSound1"
        Me.btnSound1.Size = New System.Drawing.Size(24, 24)
        Me.btnSound1.TabIndex = 13
        Me.btnSound1.Text = "..."
        Me.btnSound1.UseVisualStyleBackColor = True
        '
        'btnSound2
        '
        Me.btnSound2.Location = New System.Drawing.Point(324, 229)
        Me.btnSound2.Name = "btnSound2"
        Me.btnSound2.Size = New System.Drawing.Size(24, 24)
        Me.btnSound2.TabIndex = 15
        Me.btnSound2.Text = "..."
        Me.btnSound2.UseVisualStyleBackColor = True
        '
        'txtFileSound2
        '
        Me.txtFileSound2.Enabled = False
        Me.txtFileSound2.Location = New System.Drawing.Point(244, 232)
        Me.txtFileSound2.Name = "txtFileSound2"
        Me.txtFileSound2.Size = New System.Drawing.Size(75, 21)
        Me.txtFileSound2.TabIndex = 14
        '
        'txtPathSound1
        '
        Me.txtPathSound1.Enabled = False
        Me.txtPathSound1.Location = New System.Drawing.Point(375, 213)
        Me.txtPathSound1.Name = "txtPathSound1"
        Me.txtPathSound1.Size = New System.Drawing.Size(39, 21)
        Me.txtPathSound1.TabIndex = 23
        Me.txtPathSound1.Visible = False
        '
        'txtPathSound2
        '
        Me.txtPathSound2.Enabled = False
        Me.txtPathSound2.Location = New System.Drawing.Point(375, 240)
        Me.txtPathSound2.Name = "txtPathSound2"
        Me.txtPathSound2.Size = New System.Drawing.Size(39, 21)
        Me.txtPathSound2.TabIndex = 24
        Me.txtPathSound2.Visible = False
        '
        'btnPlay1
        '
        Me.btnPlay1.Location = New System.Drawing.Point(216, 230)
        Me.btnPlay1.Name = "btnPlay1"
        Me.btnPlay1.Size = New System.Drawing.Size(24, 24)
        Me.btnPlay1.TabIndex = 13
        Me.btnPlay1.Text = ">"
        Me.btnPlay1.UseVisualStyleBackColor = True
        '
        'btnPlay2
        '
        Me.btnPlay2.Location = New System.Drawing.Point(348, 230)
        Me.btnPlay2.Name = "btnPlay2"
        Me.btnPlay2.Size = New System.Drawing.Size(24, 24)
        Me.btnPlay2.TabIndex = 15
        Me.btnPlay2.Text = ">"
        Me.btnPlay2.UseVisualStyleBackColor = True
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'frmOptions
        '
        Me.AcceptButton = Me.btnSave
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(426, 456)
        Me.Controls.Add(Me.pnlForeColor2)
        Me.Controls.Add(Me.pnlForeColor1)
        Me.Controls.Add(Me.pnlBackColor)
        Me.Controls.Add(Me.txtFontStyle)
        Me.Controls.Add(Me.txtPathSound2)
        Me.Controls.Add(Me.txtWindowLeft)
        Me.Controls.Add(Me.txtWindowHeight)
        Me.Controls.Add(Me.txtPathSound1)
        Me.Controls.Add(Me.txtWindowTop)
        Me.Controls.Add(Me.txtWindowWidth)
        Me.Controls.Add(Me.txtFileSound2)
        Me.Controls.Add(Me.txtFileSound1)
        Me.Controls.Add(Me.txtFontName)
        Me.Controls.Add(Me.rbWindowSize2)
        Me.Controls.Add(Me.rbWindowSize1)
        Me.Controls.Add(Me.btnPlay2)
        Me.Controls.Add(Me.btnPlay1)
        Me.Controls.Add(Me.btnSound2)
        Me.Controls.Add(Me.btnSound1)
        Me.Controls.Add(Me.btnFont)
        Me.Controls.Add(Me.btnForeColor2)
        Me.Controls.Add(Me.btnForeColor1)
        Me.Controls.Add(Me.btnBackColor)
        Me.Controls.Add(Me.udRepetitions)
        Me.Controls.Add(Me.cmbInterval2)
        Me.Controls.Add(Me.cmbInterval1)
        Me.Controls.Add(Me.cmbUpDown2)
        Me.Controls.Add(Me.cmbUpDown1)
        Me.Controls.Add(Me.cmbMethod)
        Me.Controls.Add(Me.lblWindowSize)
        Me.Controls.Add(Me.lblFont)
        Me.Controls.Add(Me.lblSounds)
        Me.Controls.Add(Me.lblForeColor)
        Me.Controls.Add(Me.lblBackColor)
        Me.Controls.Add(Me.lblInterval)
        Me.Controls.Add(Me.lblRepetitions)
        Me.Controls.Add(Me.lblUpDown)
        Me.Controls.Add(Me.lblMethod)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.btnCancel)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmOptions"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "SportsWatch Clock Options"
        Me.TopMost = True
        CType(Me.udRepetitions, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents lblMethod As System.Windows.Forms.Label
    Friend WithEvents ColorDialog1 As System.Windows.Forms.ColorDialog
    Friend WithEvents FontDialog1 As System.Windows.Forms.FontDialog
    Friend WithEvents lblUpDown As System.Windows.Forms.Label
    Friend WithEvents cmbUpDown1 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbUpDown2 As System.Windows.Forms.ComboBox
    Friend WithEvents lblRepetitions As System.Windows.Forms.Label
    Friend WithEvents udRepetitions As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblBackColor As System.Windows.Forms.Label
    Friend WithEvents btnBackColor As System.Windows.Forms.Button
    Friend WithEvents btnForeColor1 As System.Windows.Forms.Button
    Friend WithEvents lblFont As System.Windows.Forms.Label
    Friend WithEvents btnFont As System.Windows.Forms.Button
    Friend WithEvents lblWindowSize As System.Windows.Forms.Label
    Friend WithEvents rbWindowSize1 As System.Windows.Forms.RadioButton
    Friend WithEvents rbWindowSize2 As System.Windows.Forms.RadioButton
    Friend WithEvents lblForeColor As System.Windows.Forms.Label
    Friend WithEvents btnForeColor2 As System.Windows.Forms.Button
    Friend WithEvents txtFontName As System.Windows.Forms.TextBox
    Friend WithEvents txtFontStyle As System.Windows.Forms.TextBox
    Friend WithEvents pnlBackColor As System.Windows.Forms.Panel
    Friend WithEvents pnlForeColor1 As System.Windows.Forms.Panel
    Friend WithEvents pnlForeColor2 As System.Windows.Forms.Panel
    Friend WithEvents txtWindowWidth As System.Windows.Forms.TextBox
    Friend WithEvents txtWindowHeight As System.Windows.Forms.TextBox
    Friend WithEvents txtWindowTop As System.Windows.Forms.TextBox
    Friend WithEvents txtWindowLeft As System.Windows.Forms.TextBox
    Friend WithEvents lblInterval As System.Windows.Forms.Label
    Friend WithEvents cmbInterval1 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbInterval2 As System.Windows.Forms.ComboBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents lblSounds As System.Windows.Forms.Label
    Friend WithEvents txtFileSound1 As System.Windows.Forms.TextBox
    Friend WithEvents btnSound1 As System.Windows.Forms.Button
    Friend WithEvents btnSound2 As System.Windows.Forms.Button
    Friend WithEvents txtFileSound2 As System.Windows.Forms.TextBox
    Friend WithEvents txtPathSound1 As System.Windows.Forms.TextBox
    Friend WithEvents txtPathSound2 As System.Windows.Forms.TextBox
    Friend WithEvents btnPlay1 As System.Windows.Forms.Button
    Friend WithEvents btnPlay2 As System.Windows.Forms.Button
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents cmbMethod As System.Windows.Forms.ComboBox
End Class
