Imports System.Reflection

''' <summary>
''' Each test saves its options to the shared file before opening a window, because the clock's Load
''' reloads every option from that file.
''' </summary>
Public Class ClockTests

    ''' <summary>Saves the options that the clock's Load reads, then opens the clock window.</summary>
    Private Shared Function OpenClock(Method As Integer, Optional UpDown1 As Integer = 1, Optional Repetitions As Integer = 0) As frmClock
        ' With interval indexes 1 and 2, interval 1 lasts five seconds and interval 2 lasts ten,
        ' as the counts asserted below show. Interval 2 always counts down, and a zero window
        ' width and height keep the designer bounds.
        OPT_METHOD = Method : OPT_UPDOWN1 = UpDown1 : OPT_UPDOWN2 = 2 : OPT_REPETITIONS = Repetitions
        OPT_INTERVAL1_INDEX = 1 : OPT_INTERVAL2_INDEX = 2
        OPT_FORECOLOR1 = Color.Lime : OPT_FORECOLOR2 = Color.Red
        OPT_SOUNDPATH1 = "/tmp/" : OPT_SOUNDFILE1 = "alert1.wav" : OPT_SOUNDPATH2 = "/tmp/" : OPT_SOUNDFILE2 = "alert2.wav"
        OPT_WINDOWSIZE = 1 : OPT_WINDOWWIDTH = 0 : OPT_WINDOWHEIGHT = 0
        STATUS_PAUSE = False
        modClock.SaveOptionsFromVars()
        Dim Clock As New frmClock
        Clock.Show()
        Return Clock
    End Function

    ''' <summary>Raises the timer's Tick event, as the running timer does each second.</summary>
    Private Shared Sub Tick(Clock As frmClock, Optional Count As Integer = 1)
        ' OnTick is not public on the timer, so reflection calls it to raise Tick at once instead
        ' of waiting for real seconds.
        Dim OnTick As MethodInfo = GetType(Timer).GetMethod("OnTick", BindingFlags.NonPublic Or BindingFlags.Instance)
        For I As Integer = 1 To Count
            OnTick.Invoke(Clock.tmrClock, New Object() {EventArgs.Empty})
        Next
    End Sub

    <Fact>
    Public Sub SystemClockShowsTheTimeOfDay()
        Using Clock As frmClock = OpenClock(1)
            Tick(Clock)
            ' The second may roll over between the tick and this check, so the previous second is
            ' accepted too.
            Assert.Contains(Clock.lblClock.Text, {Now.AddSeconds(-1).ToString("HH:mm:ss"), Now.ToString("HH:mm:ss")})
        End Using
    End Sub

    <Fact>
    Public Sub Simple60StartsOverAfter59()
        Using Clock As frmClock = OpenClock(2)
            Assert.Equal("0", Clock.lblClock.Text)
            Tick(Clock, 59)
            Assert.Equal("59", Clock.lblClock.Text)
            Tick(Clock)
            Assert.Equal("0", Clock.lblClock.Text)
        End Using
    End Sub

    <Theory>
    <InlineData(1, "0", "4")>
    <InlineData(2, "5", "1")>
    Public Sub SingleIntervalCountsAndPlaysItsAlert(UpDown As Integer, First As String, Last As String)
        Using Clock As frmClock = OpenClock(3, UpDown)
            Assert.Equal(First, Clock.lblClock.Text)
            ' Four ticks leave one second before the interval ends. The fifth tick ends it, plays
            ' alert 1 and starts the interval again.
            Tick(Clock, 4)
            Assert.Equal(Last, Clock.lblClock.Text)
            Assert.Contains("/tmp/alert1.wav", StandardErrorOf(Sub() Tick(Clock)))
            Assert.Equal(First, Clock.lblClock.Text)
            Assert.Equal(Color.Lime.ToArgb, Clock.lblClock.ForeColor.ToArgb)
        End Using
    End Sub

    <Fact>
    Public Sub RepetitionsStopTheClockOnItsLastValue()
        Using Clock As frmClock = OpenClock(3, 1, 2)
            ' Two five-second rounds end on ticks 5 and 10. The last round leaves the count at 4,
            ' and later ticks change nothing.
            Tick(Clock, 10)
            Assert.Equal(2, Repetitions)
            Assert.Equal("4", Clock.lblClock.Text)
            Tick(Clock, 3)
            Assert.Equal("4", Clock.lblClock.Text)
        End Using
    End Sub

    <Fact>
    Public Sub DualIntervalSwitchesIntervalAndColour()
        Using Clock As frmClock = OpenClock(4)
            ' Tick 5 ends interval 1, so interval 2 starts counting down from 10 in the second
            ' colour.
            Tick(Clock, 5)
            Assert.Equal(2, CurrentInterval)
            Assert.Equal("10", Clock.lblClock.Text)
            Assert.Equal(Color.Red.ToArgb, Clock.lblClock.ForeColor.ToArgb)
            ' Nine more ticks bring the count to 1. The next tick ends interval 2, which completes
            ' the first round and switches back to interval 1.
            Tick(Clock, 9)
            Assert.Contains("/tmp/alert2.wav", StandardErrorOf(Sub() Tick(Clock)))
            Assert.Equal(1, CurrentInterval)
            Assert.Equal(1, Repetitions)
            Assert.Equal("0", Clock.lblClock.Text)
            Assert.Equal(Color.Lime.ToArgb, Clock.lblClock.ForeColor.ToArgb)
        End Using
    End Sub

    <Fact>
    Public Sub PauseHoldsAndRestartBeginsAtInterval1()
        Using Clock As frmClock = OpenClock(4)
            ' Five ticks finish interval 1, and two more leave interval 2 at 10 - 2 = 8.
            Tick(Clock, 7)
            Clock.mnuPause.PerformClick()
            Tick(Clock, 2)
            Assert.Equal("8", Clock.lblClock.Text)
            Assert.Equal("Continue", Clock.mnuPause.Text)
            Clock.mnuPause.PerformClick()
            Tick(Clock)
            Assert.Equal("7", Clock.lblClock.Text)
            ' Restart runs the tick itself, so no extra tick is needed before checking the reset.
            Clock.mnuRestart.PerformClick()
            Assert.Equal(1, CurrentInterval)
            Assert.Equal(0, Repetitions)
            Assert.Equal("0", Clock.lblClock.Text)
        End Using
    End Sub

    <Fact>
    Public Sub OptionsSavedThroughTheMenuChangeTheRunningClock()
        Using Clock As frmClock = OpenClock(2)
            Tick(Clock, 3)
            OptionsForm = New frmOptions
            ' ShowDialog blocks until the dialog closes, so its controls are set and saved from
            ' the Shown handler. Method index 2 is method 3, and direction index 1 counts down.
            AddHandler OptionsForm.Shown, Sub()
                                              OptionsForm.cmbMethod.SelectedIndex = 2
                                              OptionsForm.cmbUpDown1.SelectedIndex = 1
                                              OptionsForm.pnlForeColor1.BackColor = Color.Yellow
                                              OptionsForm.btnSave.PerformClick()
                                          End Sub
            Clock.mnuOptions.PerformClick()
            Assert.Equal(3, CurrentMethod)
            ' Saving applies the options and restarts the run: method 3 counting down from a
            ' five-second interval shows 5 in the new colour.
            Assert.Equal("5", Clock.lblClock.Text)
            Assert.Equal(Color.Yellow.ToArgb, Clock.lblClock.ForeColor.ToArgb)
        End Using
    End Sub

    <Fact>
    Public Sub ClosingSavesThePlaceThatTheNextLoadRestores()
        Dim Clock As frmClock = OpenClock(2)
        Clock.SetBounds(120, 90, 500, 300)
        ' Closing in the normal state writes the bounds into the options file.
        Clock.Close()
        Assert.Contains("WindowLeft=120", modClock.ReadAllOptions(OPTIONSFILENAME))
        ' The globals are cleared so that the asserted bounds can come only from the file that the
        ' new window's Load reads.
        OPT_WINDOWLEFT = 0 : OPT_WINDOWWIDTH = 0
        Using Again As New frmClock
            Again.Show()
            Assert.Equal(New Rectangle(120, 90, 500, 300), Again.Bounds)
        End Using
    End Sub
End Class
