<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' These tests share the global options and the single options file, which is why the assembly
''' attribute runs the tests one at a time.
''' </summary>
Public Class OptionsFileTests

    <Fact>
    Public Sub SavedOptionsReadBackFromTheFile()
        ' The file stores options as Key=value lines ending in CRLF. The values set below are then
        ' overwritten, so only LoadOptionsToVars can bring them back, including the long sound
        ' path.
        OPT_METHOD = 3 : OPT_UPDOWN1 = 2 : OPT_REPETITIONS = 7
        OPT_BACKCOLOR = Color.White : OPT_FORECOLOR1 = Color.Blue
        OPT_SOUNDPATH1 = "/tmp/" & New String("s"c, 50) & "/" : OPT_SOUNDFILE1 = "ding.wav"
        OPT_FONTNAME = "Arial" : OPT_FONTSTYLE = "Italic" : OPT_WINDOWWIDTH = 640
        modClock.SaveOptionsFromVars()
        Assert.Contains("Method=3" & vbCrLf, modClock.ReadAllOptions(OPTIONSFILENAME))

        OPT_METHOD = 1 : OPT_UPDOWN1 = 1 : OPT_REPETITIONS = 0
        OPT_BACKCOLOR = Color.Black : OPT_FORECOLOR1 = Color.Lime
        OPT_SOUNDPATH1 = "x" : OPT_SOUNDFILE1 = "x" : OPT_FONTNAME = "x" : OPT_FONTSTYLE = "x" : OPT_WINDOWWIDTH = 0
        modClock.LoadOptionsToVars()

        Assert.Equal(3, OPT_METHOD)
        Assert.Equal(2, OPT_UPDOWN1)
        Assert.Equal(7, OPT_REPETITIONS)
        Assert.Equal(Color.White.ToArgb, OPT_BACKCOLOR.ToArgb)
        Assert.Equal(Color.Blue.ToArgb, OPT_FORECOLOR1.ToArgb)
        Assert.Equal("/tmp/" & New String("s"c, 50) & "/", OPT_SOUNDPATH1)
        Assert.Equal("ding.wav", OPT_SOUNDFILE1)
        Assert.Equal("Arial", OPT_FONTNAME)
        Assert.Equal("Italic", OPT_FONTSTYLE)
        Assert.Equal(640, OPT_WINDOWWIDTH)
    End Sub

    <Theory>
    <InlineData(0, 0)>
    <InlineData(12, 60)>
    <InlineData(14, 90)>
    Public Sub IntervalIndexesBecomeSeconds(Index As Integer, Seconds As Integer)
        ' Only the index is saved, and LoadOptionsToVars turns it into seconds, for example index
        ' 12 into 60 and index 14 into 90. The -1 values show that the results really come from
        ' loading.
        OPT_INTERVAL1_INDEX = Index : OPT_INTERVAL2_INDEX = Index
        modClock.SaveOptionsFromVars()
        OPT_INTERVAL1_SEC = -1 : OPT_INTERVAL2_SEC = -1
        modClock.LoadOptionsToVars()
        Assert.Equal(Seconds, OPT_INTERVAL1_SEC)
        Assert.Equal(Seconds, OPT_INTERVAL2_SEC)
    End Sub

    <Fact>
    Public Sub ReadOneOptionRules()
        Dim Buffer As String = "Method=4" & vbCrLf & "SoundPath1=" & New String("a"c, 199) & vbCrLf & "SoundFile1=" & New String("b"c, 50) & vbCrLf & "FontName=Arial"
        ' Keys match regardless of case, and a missing key gives an empty string.
        Assert.Equal("4", modClock.ReadOneOption(Buffer, "method"))
        Assert.Equal("", modClock.ReadOneOption(Buffer, "UpDown1"))
        Assert.Equal(New String("a"c, 199), modClock.ReadOneOption(Buffer, "SoundPath1"))
        ' A 50-character SoundFile1 value reads as empty, while a 199-character SoundPath1 value
        ' comes back whole. An empty value also reads as empty.
        Assert.Equal("", modClock.ReadOneOption(Buffer, "SoundFile1"))
        Assert.Equal("Arial", modClock.ReadOneOption(Buffer, "FontName"))
        Assert.Equal("", modClock.ReadOneOption("FontName=", "FontName"))
    End Sub

    <Fact>
    Public Sub MissingFileLeavesTheValues()
        ' The options file sits in a folder under the common application data folder. Without the
        ' file, loading leaves every global as it was, including the derived seconds.
        System.IO.File.Delete(Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) & "\BriveTec\SportsWatch Clock\" & OPTIONSFILENAME)
        OPT_METHOD = 2 : OPT_INTERVAL1_INDEX = 3 : OPT_INTERVAL1_SEC = 33
        modClock.LoadOptionsToVars()
        Assert.Equal(2, OPT_METHOD)
        Assert.Equal(33, OPT_INTERVAL1_SEC)
    End Sub
End Class
