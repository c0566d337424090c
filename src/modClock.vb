''' <summary>
''' Holds the program's shared runtime state and option values in module-level fields, and moves the
''' options between those fields and a text file of key=value lines under the common application
''' data folder. LoadOptionsToVars reads the whole file through ReadAllOptions and pulls each key
''' out with ReadOneOption. It overwrites only the fields whose key yields text, then turns the two
''' saved interval indexes into seconds. SaveOptionsFromVars builds the same key=value lines from
''' the fields and passes them to WriteAllOptions, which replaces the file. When the file is
''' missing, empty or unreadable, the fields keep their declared defaults.
''' </summary>
Module modClock
    Public CurrentMethod As Integer = 0
    Public CurrentInterval As Integer = 1
    Public SecondsInInterval As Integer = 0
    Public Repetitions As Integer = 0
    Public STATUS_ABORT As Boolean = False
    Public STATUS_PAUSE As Boolean = False
    Public FormUpdate As Boolean = False
    Public Const EXENAME As String = "SportsWatchClock.exe"
    Public Const VERSION As String = "4.0"
    Public Const BUILD As String = "2020-10-15"
    Public Const LOGO_SIZE As Double = 0.4
    Public Const LOGO_MARGIN As Integer = 28
    Public Const LOGO_WIDTH As Integer = 880
    Public Const LOGO_RATIO As Double = 7.4066
    Public Const OPTIONSFILENAME = "options.ini"

    ''' <summary>
    ''' The OPT_ fields start at these defaults and keep them for any key that is absent from the
    ''' file or reads back empty. The interval keys in the file hold indexes, and the *_SEC fields
    ''' are derived from those indexes on load.
    ''' </summary>
    Public OPT_METHOD As Integer = 4
    Public OPT_UPDOWN1 As Integer = 1
    Public OPT_UPDOWN2 As Integer = 2
    Public OPT_INTERVAL1_INDEX As Integer = 2
    Public OPT_INTERVAL2_INDEX As Integer = 1
    ''' <summary>
    ''' The default 10 and 5 seconds match the default indexes 2 and 1 under the conversion rule in
    ''' LoadOptionsToVars, so the two stay consistent when no file exists.
    ''' </summary>
    Public OPT_INTERVAL1_SEC As Integer = 10
    Public OPT_INTERVAL2_SEC As Integer = 5
    Public OPT_REPETITIONS As Integer = 0
    Public OPT_BACKCOLOR As Color = Color.Black
    Public OPT_FORECOLOR1 As Color = Color.Lime
    Public OPT_FORECOLOR2 As Color = Color.Red
    Public OPT_FONTNAME As String = "Century Gothic"
    Public OPT_FONTSTYLE As String = "Bold"
    Public OPT_SOUNDPATH1 As String = ""
    Public OPT_SOUNDPATH2 As String = ""
    Public OPT_SOUNDFILE1 As String = ""
    Public OPT_SOUNDFILE2 As String = ""
    Public OPT_WINDOWSIZE As Integer = 1
    Public OPT_WINDOWTOP As Integer = 0
    Public OPT_WINDOWLEFT As Integer = 0
    Public OPT_WINDOWHEIGHT As Integer = 0
    Public OPT_WINDOWWIDTH As Integer = 0

    Public AboutForm As frmAbout
    Public OptionsForm As frmOptions

    Public Sub LoadOptionsToVars()
        Dim SBuffer As String = ""
        Dim SValue As String

        ' An empty buffer skips every assignment below, including the index-to-seconds conversion.
        SBuffer = ReadAllOptions(OPTIONSFILENAME)
        If SBuffer <> "" Then
            SValue = ReadOneOption(SBuffer, "Method")
            ' CInt raises an exception on text that is not numeric, and this method does not catch
            ' it, so the exception reaches the caller.
            If SValue <> "" Then OPT_METHOD = CInt(SValue)
            SValue = ReadOneOption(SBuffer, "UpDown1")
            If SValue <> "" Then OPT_UPDOWN1 = CInt(SValue)
            SValue = ReadOneOption(SBuffer, "UpDown2")
            If SValue <> "" Then OPT_UPDOWN2 = CInt(SValue)
            SValue = ReadOneOption(SBuffer, "Interval1")
            If SValue <> "" Then OPT_INTERVAL1_INDEX = CInt(SValue)
            SValue = ReadOneOption(SBuffer, "Interval2")
            If SValue <> "" Then OPT_INTERVAL2_INDEX = CInt(SValue)
            SValue = ReadOneOption(SBuffer, "Repetitions")
            If SValue <> "" Then OPT_REPETITIONS = CInt(SValue)
            SValue = ReadOneOption(SBuffer, "BackColor")
            ' Colors are stored as the signed integer from ToArgb, so FromArgb restores alpha as
            ' well as RGB; for example, Color.Black is stored as -16777216 and read back
            ' unchanged.
            If SValue <> "" Then OPT_BACKCOLOR = Color.FromArgb(CInt(SValue))
            SValue = ReadOneOption(SBuffer, "ForeColor1")
            If SValue <> "" Then OPT_FORECOLOR1 = Color.FromArgb(CInt(SValue))
            SValue = ReadOneOption(SBuffer, "ForeColor2")
            If SValue <> "" Then OPT_FORECOLOR2 = Color.FromArgb(CInt(SValue))
            SValue = ReadOneOption(SBuffer, "SoundPath1")
            If SValue <> "" Then OPT_SOUNDPATH1 = SValue
            SValue = ReadOneOption(SBuffer, "SoundPath2")
            If SValue <> "" Then OPT_SOUNDPATH2 = SValue
            SValue = ReadOneOption(SBuffer, "SoundFile1")
            If SValue <> "" Then OPT_SOUNDFILE1 = SValue
            SValue = ReadOneOption(SBuffer, "SoundFile2")
            If SValue <> "" Then OPT_SOUNDFILE2 = SValue
            SValue = ReadOneOption(SBuffer, "FontName")
            If SValue <> "" Then OPT_FONTNAME = SValue
            SValue = ReadOneOption(SBuffer, "FontStyle")
            If SValue <> "" Then OPT_FONTSTYLE = SValue
            SValue = ReadOneOption(SBuffer, "WindowSize")
            If SValue <> "" Then OPT_WINDOWSIZE = CInt(SValue)
            SValue = ReadOneOption(SBuffer, "WindowTop")
            If SValue <> "" Then OPT_WINDOWTOP = CInt(SValue)
            SValue = ReadOneOption(SBuffer, "WindowLeft")
            If SValue <> "" Then OPT_WINDOWLEFT = CInt(SValue)
            SValue = ReadOneOption(SBuffer, "WindowHeight")
            If SValue <> "" Then OPT_WINDOWHEIGHT = CInt(SValue)
            SValue = ReadOneOption(SBuffer, "WindowWidth")
            If SValue <> "" Then OPT_WINDOWWIDTH = CInt(SValue)

            ' convert indexes to seconds
            If OPT_INTERVAL1_INDEX = 0 Then
                OPT_INTERVAL1_SEC = 0
            Else
                ' Indexes 1 to 12 step by 5 seconds up to one minute, and each higher index adds
                ' 15 seconds. Index 2 gives 10, index 12 gives 60, and index 14 gives 60 + 2 * 15
                ' = 90.
                If OPT_INTERVAL1_INDEX <= 12 Then
                    OPT_INTERVAL1_SEC = (OPT_INTERVAL1_INDEX * 5)
                Else
                    OPT_INTERVAL1_SEC = (60 + ((OPT_INTERVAL1_INDEX - 12) * 15))
                End If
            End If
            If OPT_INTERVAL2_INDEX = 0 Then
                OPT_INTERVAL2_SEC = 0
            Else
                If OPT_INTERVAL2_INDEX <= 12 Then
                    OPT_INTERVAL2_SEC = (OPT_INTERVAL2_INDEX * 5)
                Else
                    OPT_INTERVAL2_SEC = (60 + ((OPT_INTERVAL2_INDEX - 12) * 15))
                End If
            End If
        End If
    End Sub

    Public Sub SaveOptionsFromVars()
        Dim SBuffer As String = ""

        ' Each line has the form Key=value followed by CRLF, which is what ReadOneOption parses.
        ' The keys must keep the same spelling used in LoadOptionsToVars.
        SBuffer = SBuffer & "Method=" & CStr(OPT_METHOD) & vbCrLf
        SBuffer = SBuffer & "UpDown1=" & CStr(OPT_UPDOWN1) & vbCrLf
        SBuffer = SBuffer & "UpDown2=" & CStr(OPT_UPDOWN2) & vbCrLf
        SBuffer = SBuffer & "Interval1=" & CStr(OPT_INTERVAL1_INDEX) & vbCrLf
        SBuffer = SBuffer & "Interval2=" & CStr(OPT_INTERVAL2_INDEX) & vbCrLf
        SBuffer = SBuffer & "Repetitions=" & CStr(OPT_REPETITIONS) & vbCrLf

        ' Colors are written as ToArgb integers so that LoadOptionsToVars can rebuild them with
        ' FromArgb.
        SBuffer = SBuffer & "BackColor=" & CStr(OPT_BACKCOLOR.ToArgb) & vbCrLf
        SBuffer = SBuffer & "ForeColor1=" & CStr(OPT_FORECOLOR1.ToArgb) & vbCrLf
        SBuffer = SBuffer & "ForeColor2=" & CStr(OPT_FORECOLOR2.ToArgb) & vbCrLf
        SBuffer = SBuffer & "SoundPath1=" & OPT_SOUNDPATH1 & vbCrLf
        SBuffer = SBuffer & "SoundPath2=" & OPT_SOUNDPATH2 & vbCrLf
        SBuffer = SBuffer & "SoundFile1=" & OPT_SOUNDFILE1 & vbCrLf
        SBuffer = SBuffer & "SoundFile2=" & OPT_SOUNDFILE2 & vbCrLf

        SBuffer = SBuffer & "FontName=" & OPT_FONTNAME & vbCrLf
        SBuffer = SBuffer & "FontStyle=" & OPT_FONTSTYLE & vbCrLf

        SBuffer = SBuffer & "WindowSize=" & CStr(OPT_WINDOWSIZE) & vbCrLf
        SBuffer = SBuffer & "WindowTop=" & CStr(OPT_WINDOWTOP) & vbCrLf
        SBuffer = SBuffer & "WindowLeft=" & CStr(OPT_WINDOWLEFT) & vbCrLf
        SBuffer = SBuffer & "WindowHeight=" & CStr(OPT_WINDOWHEIGHT) & vbCrLf
        SBuffer = SBuffer & "WindowWidth=" & CStr(OPT_WINDOWWIDTH) & vbCrLf

        ' WriteLine adds one more line ending after the final CRLF, which leaves a blank last line
        ' that ReadOneOption never matches.
        WriteAllOptions(OPTIONSFILENAME, SBuffer)
    End Sub

    ''' <summary>
    ''' Returns the whole file text, or "" when the file does not exist, is empty or cannot be read.
    ''' Only a read failure shows a message box.
    ''' </summary>
    Public Function ReadAllOptions(FileName As String) As String
        Dim SBuffer As String
        Dim Reader As System.IO.StreamReader

        ' check for existing options file
        If Not System.IO.File.Exists(System.Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) & "\BriveTec\SportsWatch Clock\" & FileName) Then
            ReadAllOptions = ""
            Exit Function
        End If

        ' read file
        Try
            Reader = New System.IO.StreamReader(System.Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) & "\BriveTec\SportsWatch Clock\" & FileName)
            SBuffer = Reader.ReadToEnd()
            ' Comparing a String with Nothing is true for an empty string as well, so an empty
            ' file also yields "".
            If SBuffer = Nothing Then
                ReadAllOptions = ""
            Else
                ReadAllOptions = SBuffer
            End If
            Reader.Close()
        Catch ex As Exception
            ReadAllOptions = ""
            MsgBox("Error while reading options!" & vbCrLf & "(" & System.Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) & "\BriveTec\SportsWatch Clock\" & FileName, MsgBoxStyle.Critical)
        End Try
    End Function

    ''' <summary>
    ''' Returns the text after the first case-insensitive occurrence of Keyword anywhere in the
    ''' buffer, up to the next CRLF. The value start skips the keyword plus one character, which
    ''' assumes "=" follows directly. For example, in "Method=4" followed by CRLF, "Method" is found
    ''' at 1, so the value starts at 1 + 6 + 1 = 8 and ends before the CRLF at 9, giving "4". The
    ''' function returns "" on any failure.
    ''' </summary>
    Public Function ReadOneOption(ByRef LocalBuffer As String, ByRef Keyword As String) As String
        Dim I As Integer = 0
        Dim J As Integer = 0
        Dim K As Integer = 0

        ' set to failure value
        ReadOneOption = ""

        ' look for keyword in buffer
        K = InStr(1, LocalBuffer, Keyword, CompareMethod.Text)
        ' InStr returns 0 when Keyword does not occur, which leaves the failure value "".
        If K <= 0 Then Exit Function

        ' find end of keyword
        K = K + Len(Keyword) + 1

        ' check still inside buffer
        If K > Len(LocalBuffer) Then Exit Function

        ' find end of value
        I = InStr(K, LocalBuffer, vbCrLf, CompareMethod.Text)
        ' InStr gives 0 when no CRLF follows, and comparing an Integer with Nothing tests for 0,
        ' so in that case the value runs to the end of the buffer.
        If I = Nothing Then
            I = Len(LocalBuffer) + 1
        End If

        ' check for reasonable answer (value shorter than 50 characters)
        If K > 0 And I > 0 And (I - K) < 50 Then
            ' return answer
            ReadOneOption = Mid(LocalBuffer, K, I - K)
            ' Values of 50 characters or more do not return here; only a sound path (folder) may
            ' be longer, under 200 characters, below.
            Exit Function
        End If

        ' put special cases here (folder)
        If InStr(LCase(Keyword), "Path", CompareMethod.Text) > 0 And (K > 0 And I > 0 And ((I - K) < 200)) Then
            ' Only keys containing "path", in any case, reach this branch, and it accepts values
            ' of 50 to 199 characters. Longer path values, and values of 50 or more characters for
            ' any other key, return "".
            ReadOneOption = Mid(LocalBuffer, K, I - K)
            Exit Function
        End If
    End Function

    ''' <summary>
    ''' Creates the folder if needed, which does nothing when it already exists, and then replaces
    ''' the file because the writer opens with append set to False. Failures show a message box
    ''' instead of raising an exception.
    ''' </summary>
    Public Sub WriteAllOptions(FileName As String, OBuffer As String)
        Dim Writer As System.IO.StreamWriter

        ' write file
        Try
            System.IO.Directory.CreateDirectory(System.Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) & "\BriveTec\SportsWatch Clock")
            Writer = New System.IO.StreamWriter(System.Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) & "\BriveTec\SportsWatch Clock\" & FileName, False)
            Writer.WriteLine(OBuffer)
            Writer.Close()
        Catch ex As Exception
            MsgBox("Error while writing options!" & vbCrLf & "(" & System.Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) & "\BriveTec\SportsWatch Clock\" & FileName & ")", MsgBoxStyle.Critical)
        End Try
    End Sub
End Module
