<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAbout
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

    Friend WithEvents btnOK As Button
    Friend WithEvents picProgramImage As PictureBox
    Friend WithEvents lblProgramName As Label
    Friend WithEvents lblCreadtedBy As Label
    Friend WithEvents lblEmailForFeedback As LinkLabel
    Friend WithEvents picManufacturer As PictureBox
    Friend WithEvents lblCopyright As Label
    Friend WithEvents lblFeedbackTo As System.Windows.Forms.Label
    Friend WithEvents lblBuild As System.Windows.Forms.Label
    Friend WithEvents lblWebsiteForDownload As System.Windows.Forms.LinkLabel
    Friend WithEvents lblDownloadFrom As System.Windows.Forms.Label
    Friend WithEvents lblProgramVersion As System.Windows.Forms.Label
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAbout))
        Me.btnOK = New System.Windows.Forms.Button()
        Me.lblProgramName = New System.Windows.Forms.Label()
        Me.lblCreadtedBy = New System.Windows.Forms.Label()
        Me.picProgramImage = New System.Windows.Forms.PictureBox()
        Me.lblEmailForFeedback = New System.Windows.Forms.LinkLabel()
        Me.lblProgramVersion = New System.Windows.Forms.Label()
        Me.picManufacturer = New System.Windows.Forms.PictureBox()
        Me.lblCopyright = New System.Windows.Forms.Label()
        Me.lblFeedbackTo = New System.Windows.Forms.Label()
        Me.lblBuild = New System.Windows.Forms.Label()
        Me.lblWebsiteForDownload = New System.Windows.Forms.LinkLabel()
        Me.lblDownloadFrom = New System.Windows.Forms.Label()
        CType(Me.picProgramImage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picManufacturer, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnOK
        '
        Me.btnOK.BackColor = System.Drawing.SystemColors.Control
        Me.btnOK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnOK.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnOK.Location = New System.Drawing.Point(176, 400)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(120, 40)
        Me.btnOK.TabIndex = 9
        Me.btnOK.Text = "OK"
        Me.btnOK.UseVisualStyleBackColor = False
        '
        'lblProgramName
        '
        Me.lblProgramName.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblProgramName.Location = New System.Drawing.Point(243, 36)
        Me.lblProgramName.Name = "lblProgramName"
        Me.lblProgramName.Size = New System.Drawing.Size(216, 34)
        Me.lblProgramName.TabIndex = 10
        Me.lblProgramName.Text = "SportsWatch Clock"
        '
        'lblCreadtedBy
        '
        Me.lblCreadtedBy.AutoSize = True
        Me.lblCreadtedBy.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCreadtedBy.Location = New System.Drawing.Point(243, 144)
        Me.lblCreadtedBy.Name = "lblCreadtedBy"
        Me.lblCreadtedBy.Size = New System.Drawing.Size(151, 15)
        Me.lblCreadtedBy.TabIndex = 11
        Me.lblCreadtedBy.Text = "This program is created by"
        Me.lblCreadtedBy.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'picProgramImage
        '
        Me.picProgramImage.Image = CType(resources.GetObject("picProgramImage.Image"), System.Drawing.Image)
        Me.picProgramImage.Location = New System.Drawing.Point(18, 20)
        Me.picProgramImage.Name = "picProgramImage"
        Me.picProgramImage.Size = New System.Drawing.Size(200, 200)
        Me.picProgramImage.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picProgramImage.TabIndex = 12
        Me.picProgramImage.TabStop = False
        '
        'lblEmailForFeedback
        '
        Me.lblEmailForFeedback.AutoSize = True
        Me.lblEmailForFeedback.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEmailForFeedback.Location = New System.Drawing.Point(60, 362)
        Me.lblEmailForFeedback.Name = "lblEmailForFeedback"
        Me.lblEmailForFeedback.Size = New System.Drawing.Size(138, 16)
        Me.lblEmailForFeedback.TabIndex = 15
        Me.lblEmailForFeedback.TabStop = True
        Me.lblEmailForFeedback.Text = "feedback@vendor.example"
        '
        'lblProgramVersion
        '
        Me.lblProgramVersion.AutoSize = True
        Me.lblProgramVersion.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblProgramVersion.Location = New System.Drawing.Point(243, 70)
        Me.lblProgramVersion.Name = "lblProgramVersion"
        Me.lblProgramVersion.Size = New System.Drawing.Size(68, 15)
        Me.lblProgramVersion.TabIndex = 11
        Me.lblProgramVersion.Text = "Version 2.0"
        '
        'picManufacturer
        '
        Me.picManufacturer.Image = CType(resources.GetObject("picManufacturer.Image"), System.Drawing.Image)
        Me.picManufacturer.Location = New System.Drawing.Point(246, 168)
        Me.picManufacturer.Name = "picManufacturer"
        Me.picManufacturer.Size = New System.Drawing.Size(182, 36)
        Me.picManufacturer.TabIndex = 16
        Me.picManufacturer.TabStop = False
        '
        'lblCopyright
        '
        Me.lblCopyright.AutoSize = True
        Me.lblCopyright.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCopyright.Location = New System.Drawing.Point(243, 106)
        Me.lblCopyright.Name = "lblCopyright"
        Me.lblCopyright.Size = New System.Drawing.Size(94, 15)
        Me.lblCopyright.TabIndex = 11
        Me.lblCopyright.Text = "©2009 BriveTec"
        Me.lblCopyright.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'lblFeedbackTo
        '
        Me.lblFeedbackTo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFeedbackTo.Location = New System.Drawing.Point(18, 298)
        Me.lblFeedbackTo.Name = "lblFeedbackTo"
        Me.lblFeedbackTo.Size = New System.Drawing.Size(444, 60)
        Me.lblFeedbackTo.TabIndex = 11
        Me.lblFeedbackTo.Text = "SportsWatch invites you to provide feedback. Your suggestions will help to improve" &
    " this software and it may help you and others to be more productive. Please send " &
    "your feedback to"
        Me.lblFeedbackTo.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'lblBuild
        '
        Me.lblBuild.AutoSize = True
        Me.lblBuild.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBuild.Location = New System.Drawing.Point(243, 88)
        Me.lblBuild.Name = "lblBuild"
        Me.lblBuild.Size = New System.Drawing.Size(97, 15)
        Me.lblBuild.TabIndex = 11
        Me.lblBuild.Text = "Build yyy-MM-dd"
        '
        'lblWebsiteForDownload
        '
        Me.lblWebsiteForDownload.AutoSize = True
        Me.lblWebsiteForDownload.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblWebsiteForDownload.Location = New System.Drawing.Point(60, 278)
        Me.lblWebsiteForDownload.Name = "lblWebsiteForDownload"
        Me.lblWebsiteForDownload.Size = New System.Drawing.Size(122, 16)
        Me.lblWebsiteForDownload.TabIndex = 15
        Me.lblWebsiteForDownload.TabStop = True
        Me.lblWebsiteForDownload.Text = "www.product.example"
        Me.lblWebsiteForDownload.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblDownloadFrom
        '
        Me.lblDownloadFrom.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDownloadFrom.Location = New System.Drawing.Point(15, 226)
        Me.lblDownloadFrom.Name = "lblDownloadFrom"
        Me.lblDownloadFrom.Size = New System.Drawing.Size(444, 50)
        Me.lblDownloadFrom.TabIndex = 11
        Me.lblDownloadFrom.Text = "This program is FREEWARE. See the license document in the applications folder for" &
    " the conditions that apply to the use of this software. For more info and for ne" &
    "w versions, visit the website"
        Me.lblDownloadFrom.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'frmAbout
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.White
        Me.CancelButton = Me.btnOK
        Me.ClientSize = New System.Drawing.Size(474, 454)
        Me.ControlBox = False
        Me.Controls.Add(Me.picManufacturer)
        Me.Controls.Add(Me.lblWebsiteForDownload)
        Me.Controls.Add(Me.lblEmailForFeedback)
        Me.Controls.Add(Me.picProgramImage)
        Me.Controls.Add(Me.lblCopyright)
        Me.Controls.Add(Me.lblDownloadFrom)
        Me.Controls.Add(Me.lblFeedbackTo)
        Me.Controls.Add(Me.lblCreadtedBy)
        Me.Controls.Add(Me.lblProgramName)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.lblBuild)
        Me.Controls.Add(Me.lblProgramVersion)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmAbout"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "About SportsWatch Clock"
        Me.TopMost = True
        CType(Me.picProgramImage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picManufacturer, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
