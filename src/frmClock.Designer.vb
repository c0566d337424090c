<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmClock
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmClock))
        Me.lblClock = New System.Windows.Forms.Label()
        Me.picLogo = New System.Windows.Forms.PictureBox()
        Me.tmrClock = New System.Windows.Forms.Timer(Me.components)
        Me.mnuClock = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuPause = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuRestart = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuOptions = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuAbout = New System.Windows.Forms.ToolStripMenuItem()
        CType(Me.picLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.mnuClock.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblClock
        '
        Me.lblClock.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblClock.Location = New System.Drawing.Point(0, 0)
        Me.lblClock.Name = "lblClock"
        Me.lblClock.Size = New System.Drawing.Size(640, 360)
        Me.lblClock.TabIndex = 0
        Me.lblClock.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'picLogo
        '
        Me.picLogo.BackColor = System.Drawing.Color.Transparent
        Me.picLogo.Image = CType(resources.GetObject("picLogo.Image"), System.Drawing.Image)
        Me.picLogo.Name = "picLogo"
        Me.picLogo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picLogo.TabIndex = 1
        Me.picLogo.TabStop = False
        '
        'tmrClock
        '
        Me.tmrClock.Enabled = True
        Me.tmrClock.Interval = 1000
        '
        'mnuClock
        '
        Me.mnuClock.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuPause, Me.mnuRestart, Me.mnuOptions, Me.mnuAbout})
        Me.mnuClock.Name = "mnuClock"
        '
        'mnuPause
        '
        Me.mnuPause.Name = "mnuPause"
        Me.mnuPause.Text = "Pause"
        '
        'mnuRestart
        '
        Me.mnuRestart.Name = "mnuRestart"
        Me.mnuRestart.Text = "Restart"
        '
        'mnuOptions
        '
        Me.mnuOptions.Name = "mnuOptions"
        Me.mnuOptions.Text = "Options..."
        '
        'mnuAbout
        '
        Me.mnuAbout.Name = "mnuAbout"
        Me.mnuAbout.Text = "About..."
        '
        'frmClock
        '
        Me.ClientSize = New System.Drawing.Size(640, 360)
        Me.ContextMenuStrip = Me.mnuClock
        Me.Controls.Add(Me.picLogo)
        Me.Controls.Add(Me.lblClock)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmClock"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "SportsWatch Clock"
        CType(Me.picLogo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.mnuClock.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblClock As System.Windows.Forms.Label
    Friend WithEvents picLogo As System.Windows.Forms.PictureBox
    Friend WithEvents tmrClock As System.Windows.Forms.Timer
    Friend WithEvents mnuClock As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents mnuPause As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuRestart As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuOptions As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuAbout As System.Windows.Forms.ToolStripMenuItem
End Class
