''' <summary>
''' Runs a full-window clock that either shows the time of day or counts seconds, driven by a timer
''' whose Tick event advances shared counters and redraws one label. Options live in module-level
''' globals: Load reads them from the options file, closing writes them back with the window's
''' normal bounds, and the options dialog sets a flag that the next tick picks up. Each tick
''' restarts the run through BeginRun when an abort is flagged, holds while paused, or otherwise
''' calls NextSecond and then ShowClock. NextSecond keeps the interval, elapsed-second and
''' repetition counters, and ShowClock turns them into text and colour. FitToWindow rescales the
''' text and the logo whenever the window is resized or options are applied.
''' </summary>
Public Class frmClock
    ''' <summary>
    ''' PlaySound from the Windows multimedia library: with SND_FILENAME the first argument is a
    ''' file path, and SND_ASYNC makes the call return while the sound plays, so the alert does not
    ''' hold up a tick.
    ''' </summary>
    Private Declare Auto Function PlaySound _
            Lib "winmm.dll" ( _
            ByVal lpszSoundName As String, _
            ByVal hModule As Integer, _
            ByVal dwFlags As Integer) As Integer
    Private Const SND_ASYNC As Integer = &H1
    Private Const SND_FILENAME As Integer = &H20000

    Private Sub frmClock_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        modClock.LoadOptionsToVars()
        ApplyOptions()
        ' A window size of 2 means maximized. Otherwise saved bounds are used only when both width
        ' and height are positive, so zero keeps the designer size.
        If OPT_WINDOWSIZE = 2 Then
            Me.WindowState = FormWindowState.Maximized
        ElseIf OPT_WINDOWWIDTH > 0 And OPT_WINDOWHEIGHT > 0 Then
            Me.SetBounds(OPT_WINDOWLEFT, OPT_WINDOWTOP, OPT_WINDOWWIDTH, OPT_WINDOWHEIGHT)
        End If
        BeginRun()
    End Sub

    Private Sub frmClock_Resize(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        FitToWindow()
    End Sub

    Private Sub frmClock_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' Bounds are saved only from the normal state, so closing while maximized or minimized
        ' keeps the last normal place for the next Load.
        If Me.WindowState = FormWindowState.Normal Then
            OPT_WINDOWTOP = Me.Top
            OPT_WINDOWLEFT = Me.Left
            OPT_WINDOWHEIGHT = Me.Height
            OPT_WINDOWWIDTH = Me.Width
        End If
        modClock.SaveOptionsFromVars()
    End Sub

    Private Sub tmrClock_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrClock.Tick
        ' FormUpdate is set after the options dialog returns OK, so new options always restart the
        ' run from interval 1.
        If FormUpdate Then
            FormUpdate = False
            ApplyOptions()
            STATUS_ABORT = True
        End If
        If STATUS_ABORT Then
            BeginRun()
        ElseIf Not STATUS_PAUSE Then
            NextSecond()
            ShowClock()
        End If
    End Sub

    Private Sub mnuPause_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPause.Click
        STATUS_PAUSE = Not STATUS_PAUSE
        If STATUS_PAUSE Then
            mnuPause.Text = "Continue"
        Else
            mnuPause.Text = "Pause"
        End If
    End Sub

    Private Sub mnuRestart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuRestart.Click
        STATUS_ABORT = True
        ' Runs the tick at once, so the reset shows immediately instead of after the next timer
        ' interval.
        tmrClock_Tick(sender, e)
    End Sub

    Private Sub mnuOptions_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuOptions.Click
        ' The dialog is created once and reused, and LoadOptionsToForm refreshes its controls each
        ' time it opens.
        If OptionsForm Is Nothing Then OptionsForm = New frmOptions
        OptionsForm.LoadOptionsToForm()
        If OptionsForm.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
            FormUpdate = True
            tmrClock_Tick(sender, e)
        End If
    End Sub

    Private Sub mnuAbout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuAbout.Click
        If AboutForm Is Nothing Then AboutForm = New frmAbout
        AboutForm.ShowDialog(Me)
    End Sub
    ' =========================================================================================
    ' Support Functions
    ' =========================================================================================
    Private Sub ApplyOptions()
        Me.BackColor = OPT_BACKCOLOR
        CurrentMethod = OPT_METHOD
        FitToWindow()
    End Sub

    ' -----------------------------------------------------------------------------------------
    ' Sub: FitToWindow
    '   Purpose: Size the clock text and the logo to the window
    ' -----------------------------------------------------------------------------------------
    Private Sub FitToWindow()
        Dim Style As FontStyle = FontStyle.Regular
        Dim Sample As String = "00:00"
        Dim Fit As SizeF
        Dim LogoWidth As Integer

        ' A minimized window has an empty client area, and measuring against it would give a zero
        ' or invalid font size.
        If Me.ClientSize.Width <= 0 Or Me.ClientSize.Height <= 0 Then Exit Sub
        If OPT_FONTSTYLE = "Bold Italic" Then
            Style = FontStyle.Bold Or FontStyle.Italic
        ElseIf OPT_FONTSTYLE = "Bold" Then
            Style = FontStyle.Bold
        ElseIf OPT_FONTSTYLE = "Italic" Then
            Style = FontStyle.Italic
        End If
        ' Method 1 shows hours, minutes and seconds, so it needs the wider sample.
        If OPT_METHOD = 1 Then Sample = "00:00:00"
        ' Measured at size 100, the text is then scaled to 90% of the window's width or height.
        Using Measure As New Font(OPT_FONTNAME, 100, Style), G As Graphics = lblClock.CreateGraphics()
            Fit = G.MeasureString(Sample, Measure)
        End Using
        ' Example: an 800x400 client area and a 400x150 sample give ratios 2 and 2.67. The smaller
        ' ratio, 2, times 90 gives a 180-point font, and the size is never below 1.
        lblClock.Font = New Font(OPT_FONTNAME, CSng(Math.Max(1, 90 * Math.Min(Me.ClientSize.Width / Fit.Width, Me.ClientSize.Height / Fit.Height))), Style)

        ' The logo takes LOGO_SIZE of the client width but is never wider than LOGO_WIDTH. It
        ' keeps its aspect ratio and sits in the bottom-right corner inside LOGO_MARGIN.
        LogoWidth = CInt(Math.Min(Me.ClientSize.Width * LOGO_SIZE, LOGO_WIDTH))
        picLogo.Size = New Size(LogoWidth, CInt(LogoWidth / LOGO_RATIO))
        picLogo.Location = New Point(Me.ClientSize.Width - LOGO_MARGIN - picLogo.Width, Me.ClientSize.Height - LOGO_MARGIN - picLogo.Height)
    End Sub

    ' -----------------------------------------------------------------------------------------
    ' Sub: BeginRun
    '   Purpose: Start the run again at interval 1 with no repetitions counted
    ' -----------------------------------------------------------------------------------------
    Private Sub BeginRun()
        STATUS_ABORT = False
        CurrentInterval = 1
        SecondsInInterval = 0
        Repetitions = 0
        ' Stopping before starting restarts the timer's countdown, so the first second of the new
        ' run lasts a full interval.
        tmrClock.Stop()
        tmrClock.Start()
        ShowClock()
    End Sub

    ' -----------------------------------------------------------------------------------------
    ' Sub: NextSecond
    '   Purpose: Count one second; at an interval's end play its alert and start the next one
    ' -----------------------------------------------------------------------------------------
    Private Sub NextSecond()
        ' Method 2 is a plain seconds counter that wraps from 59 to 0. Neither it nor method 1
        ' uses intervals.
        If CurrentMethod = 2 Then SecondsInInterval = (SecondsInInterval + 1) Mod 60
        If CurrentMethod <> 3 And CurrentMethod <> 4 Then Exit Sub
        ' After the last repetition the clock stays on its last value.
        If OPT_REPETITIONS > 0 And Repetitions >= OPT_REPETITIONS Then Exit Sub

        SecondsInInterval = SecondsInInterval + 1
        ' A zero-length interval ends on every tick.
        If SecondsInInterval < IntervalSeconds() Then Exit Sub
        If CurrentInterval = 1 Then
            ' The alert played belongs to the interval that just ended.
            If OPT_SOUNDFILE1 <> "" Then PlaySound(OPT_SOUNDPATH1 & OPT_SOUNDFILE1, 0, SND_FILENAME Or SND_ASYNC)
        Else
            If OPT_SOUNDFILE2 <> "" Then PlaySound(OPT_SOUNDPATH2 & OPT_SOUNDFILE2, 0, SND_FILENAME Or SND_ASYNC)
        End If
        ' A round is one interval in method 3, and both in method 4.
        If CurrentMethod = 3 Or CurrentInterval = 2 Then Repetitions = Repetitions + 1
        If OPT_REPETITIONS > 0 And Repetitions >= OPT_REPETITIONS Then
            ' Stepping back one second leaves the count on its last value, for example 4 of a
            ' 5-second interval counting up, or 1 counting down. The repetition check at the top
            ' of this method then holds it there.
            SecondsInInterval = SecondsInInterval - 1
            Exit Sub
        End If
        ' Method 4 alternates between intervals 1 and 2 (3 - 1 = 2, 3 - 2 = 1), while method 3
        ' keeps repeating interval 1.
        If CurrentMethod = 4 Then CurrentInterval = 3 - CurrentInterval
        SecondsInInterval = 0
    End Sub

    ''' <summary>
    ''' Interval 2's length is used only while CurrentInterval is 2; any other value uses interval
    ''' 1.
    ''' </summary>
    Private Function IntervalSeconds() As Integer
        If CurrentInterval = 2 Then
            IntervalSeconds = OPT_INTERVAL2_SEC
        Else
            IntervalSeconds = OPT_INTERVAL1_SEC
        End If
    End Function

    ' -----------------------------------------------------------------------------------------
    ' Sub: ShowClock
    '   Purpose: Show the time of day, or the count of the running interval in its colour
    ' -----------------------------------------------------------------------------------------
    Private Sub ShowClock()
        Dim Count As Integer = SecondsInInterval
        Dim UpDown As Integer = OPT_UPDOWN1

        ' Colour and direction default to interval 1. Only the second interval of method 4 uses
        ' the second set.
        lblClock.ForeColor = OPT_FORECOLOR1
        If CurrentMethod = 1 Then
            lblClock.Text = Now.ToString("HH:mm:ss")
            Exit Sub
        End If
        If CurrentMethod = 4 And CurrentInterval = 2 Then
            lblClock.ForeColor = OPT_FORECOLOR2
            UpDown = OPT_UPDOWN2
        End If
        ' Direction 2 counts down: with 10 seconds and 2 elapsed, the label shows 8. Method 2
        ' always counts up.
        If (CurrentMethod = 3 Or CurrentMethod = 4) And UpDown = 2 Then Count = IntervalSeconds() - SecondsInInterval
        ' Counts of a minute or more show as minutes and two-digit seconds, for example 255
        ' becomes 4:15.
        If Count >= 60 Then
            lblClock.Text = CStr(Count \ 60) & ":" & Format(Count Mod 60, "00")
        Else
            lblClock.Text = CStr(Count)
        End If
    End Sub
End Class
