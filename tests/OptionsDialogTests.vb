''' <summary>
''' Tests the options dialog against options saved to the shared file. Its controls are filled from
''' the options, Save closes it and updates both the globals and the file, and Cancel leaves both
''' alone. The method list enables the direction and interval lists, and Play passes the chosen
''' sound on. Method list indexes are one less than the method number.
''' </summary>
Public Class OptionsDialogTests

    Private Shared Function OpenDialog() As frmOptions
        OPT_METHOD = 4 : OPT_UPDOWN1 = 1 : OPT_UPDOWN2 = 2 : OPT_INTERVAL1_INDEX = 2 : OPT_INTERVAL2_INDEX = 1
        OPT_REPETITIONS = 3 : OPT_FORECOLOR1 = Color.Lime : OPT_FONTNAME = "Arial" : OPT_WINDOWSIZE = 2
        OPT_SOUNDPATH1 = "" : OPT_SOUNDFILE1 = ""
        ' Saving first gives the file a known content for the Cancel test to compare against.
        modClock.SaveOptionsFromVars()
        Dim Dialog As New frmOptions
        Dialog.Show()
        Return Dialog
    End Function

    <Fact>
    Public Sub LoadFillsTheControlsAndSaveWritesAndReloads()
        Using Dialog As frmOptions = OpenDialog()
            Assert.Equal(3, Dialog.cmbMethod.SelectedIndex)
            ' Interval index 2 appears as list index 1.
            Assert.Equal(1, Dialog.cmbInterval1.SelectedIndex)
            Assert.Equal(3D, Dialog.udRepetitions.Value)
            Assert.Equal("Arial", Dialog.txtFontName.Text)
            Assert.True(Dialog.rbWindowSize2.Checked)

            Dialog.cmbMethod.SelectedIndex = 2
            ' List entry 24 is a 255-second interval, which shows as 4 minutes 15 seconds.
            Dialog.cmbInterval1.SelectedIndex = 24
            Dialog.pnlForeColor1.BackColor = Color.Yellow
            Dialog.btnSave.PerformClick()

            Assert.False(Dialog.Visible)
            Assert.Equal(3, OPT_METHOD)
            Assert.Equal(255, OPT_INTERVAL1_SEC)
            Assert.Equal("4'15""", Dialog.cmbInterval1.Text)
            Assert.Equal(Color.Yellow.ToArgb, OPT_FORECOLOR1.ToArgb)
            Assert.Contains("Method=3", modClock.ReadAllOptions(OPTIONSFILENAME))
        End Using
    End Sub

    <Fact>
    Public Sub CancelLeavesTheFile()
        Using Dialog As frmOptions = OpenDialog()
            Dim Before As String = modClock.ReadAllOptions(OPTIONSFILENAME)
            Dialog.cmbMethod.SelectedIndex = 0
            Dialog.btnCancel.PerformClick()
            Assert.False(Dialog.Visible)
            Assert.Equal(Before, modClock.ReadAllOptions(OPTIONSFILENAME))
            Assert.Equal(4, OPT_METHOD)
        End Using
    End Sub

    <Fact>
    Public Sub MethodEnablesTheUpDownAndIntervalLists()
        Using Dialog As frmOptions = OpenDialog()
            Dialog.cmbMethod.SelectedIndex = 1
            ' Method 2 uses no interval, method 3 uses only the first, and method 4 uses both.
            Assert.False(Dialog.cmbUpDown1.Enabled Or Dialog.cmbInterval1.Enabled Or Dialog.cmbUpDown2.Enabled Or Dialog.cmbInterval2.Enabled)
            Dialog.cmbMethod.SelectedIndex = 2
            Assert.True(Dialog.cmbUpDown1.Enabled And Dialog.cmbInterval1.Enabled)
            Assert.False(Dialog.cmbUpDown2.Enabled Or Dialog.cmbInterval2.Enabled)
            Dialog.cmbMethod.SelectedIndex = 3
            Assert.True(Dialog.cmbUpDown2.Enabled And Dialog.cmbInterval2.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub PlayButtonHandsTheSoundFileToPlaySound()
        Dim Wave As String = System.IO.Path.GetTempFileName()
        ' Writes a minimal RIFF header that names the WAVE format and has a zero size field.
        System.IO.File.WriteAllBytes(Wave, System.Text.Encoding.ASCII.GetBytes("RIFF" & vbNullChar & vbNullChar & vbNullChar & vbNullChar & "WAVE"))
        Using Dialog As frmOptions = OpenDialog()
            Dialog.txtPathSound1.Text = frmOptions.GetPathFromFullFileName(Wave)
            Dialog.txtFileSound1.Text = frmOptions.FullFileNameToFileName(Wave)
            ' The assertion expects the full temporary path, rebuilt from the split path and file
            ' fields, in what Play writes to standard error.
            Assert.Contains(Wave & ": RIFF/WAVE file", StandardErrorOf(AddressOf Dialog.btnPlay1.PerformClick))
        End Using
    End Sub
End Class
