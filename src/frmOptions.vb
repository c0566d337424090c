' Options dialog that shows the clock's shared OPT_ settings in controls, lets the user edit them,
' and writes them back. On load, LoadOptionsToForm copies each OPT_ value into its control. The
' color, font and WAV pickers change only the controls. Save turns the controls into Key=Value
' lines for WriteAllOptions, calls modClock.LoadOptionsToVars, and hides the form; Cancel only
' hides it. Combo choices are stored one-based, and each sound is kept as a separate folder and
' file name that are joined again for playback.
Imports System
Imports System.Runtime.InteropServices
Imports System.IO

Public Class frmOptions
    ''' <summary>
    ''' Win32 PlaySound. With only SND_FILENAME set, the name is taken as a file path and the call
    ''' returns only when the sound has finished, so the form does not respond while it plays.
    ''' </summary>
    Private Declare Auto Function PlaySound _
            Lib "winmm.dll" ( _
            ByVal lpszSoundName As String, _
            ByVal hModule As Integer, _
            ByVal dwFlags As Integer) As Integer
    Private Const SND_FILENAME As Integer = &H20000

    Private Sub frmOptions_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Filling the controls sets cmbMethod.SelectedIndex, which raises
        ' cmbMethod_SelectedIndexChanged, so the enabled state of the up/down and interval boxes
        ' follows the loaded method. Load runs only before the form is first shown, so a hidden
        ' and reshown form keeps whatever its controls last held unless LoadOptionsToForm is
        ' called again.
        LoadOptionsToForm()
        ToolTip1.SetToolTip(lblMethod, _
            System.Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) _
            & "\BriveTec\SportsWatch Clock\")
    End Sub

    ''' <summary>
    ''' The method number is SelectedIndex + 1. Method 3 enables the first up/down and interval
    ''' pair, and method 4 or higher enables both pairs. Example: SelectedIndex 2 gives 3, so
    ''' cmbUpDown1 and cmbInterval1 are enabled and the second pair is disabled. No selection (-1)
    ''' gives 0 and disables all four.
    ''' </summary>
    Private Sub cmbMethod_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbMethod.SelectedIndexChanged
        'Setting Up/Down and Interval Combo-boxes enable or disable
        cmbUpDown1.Enabled = (cmbMethod.SelectedIndex + 1) >= (3)
        cmbUpDown2.Enabled = (cmbMethod.SelectedIndex + 1) >= (4)
        cmbInterval1.Enabled = (cmbMethod.SelectedIndex + 1) >= (3)
        cmbInterval2.Enabled = (cmbMethod.SelectedIndex + 1) >= (4)
    End Sub

    ''' <summary>
    ''' Seeds the shared ColorDialog1 with the panel's current color so the dialog opens on it.
    ''' Until SaveOptionsFromForm reads it, the panel's BackColor is the only place the chosen color
    ''' is held; the two fore-color buttons work the same way.
    ''' </summary>
    Private Sub btnBackColor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBackColor.Click
        'ColorDialog
        ColorDialog1.Color = pnlBackColor.BackColor
        If ColorDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            pnlBackColor.BackColor = ColorDialog1.Color
        End If
    End Sub

    Private Sub btnForeColor1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnForeColor1.Click
        'ColorDialog
        ColorDialog1.Color = pnlForeColor1.BackColor
        If ColorDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            pnlForeColor1.BackColor = ColorDialog1.Color
        End If
    End Sub

    Private Sub btnForeColor2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnForeColor2.Click
        'ColorDialog
        ColorDialog1.Color = pnlForeColor2.BackColor
        If ColorDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            pnlForeColor2.BackColor = ColorDialog1.Color
        End If
    End Sub

    Private Sub txtFileSound_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtFileSound1.TextChanged, txtFileSound2.TextChanged
    End Sub

    Private Sub btnSound1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSound1.Click
        'OpenFileDialog
        With OpenFileDialog1
            ' An empty stored folder makes the dialog start in the Windows media folder.
            If txtPathSound1.Text <> "" Then
                .InitialDirectory = txtPathSound1.Text
            Else
                .InitialDirectory = "C:\Windows\Media\"
            End If
            .FileName = txtFileSound1.Text
            .DefaultExt = "WAV"
            .Filter = ".wav files (*.wav|*.wav"
        End With
        If OpenFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            ' The chosen path is split in two: C:\Windows\Media\ding.wav gives file ding.wav and
            ' folder C:\Windows\Media\ with its trailing backslash, which btnPlay1_Click relies on
            ' when it joins them.
            txtFileSound1.Text = FullFileNameToFileName(OpenFileDialog1.FileName)
            txtPathSound1.Text = GetPathFromFullFileName(OpenFileDialog1.FileName)
        Else
            ' Closing the dialog without OK clears both fields and drops any earlier sound for
            ' this slot; slot 2 below behaves the same way.
            txtFileSound1.Text = ""
            txtPathSound1.Text = ""
        End If
    End Sub

    Private Sub btnSound2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSound2.Click
        'OpenFileDialog
        With OpenFileDialog1
            If txtPathSound2.Text <> "" Then
                .InitialDirectory = txtPathSound2.Text
            Else
                .InitialDirectory = "C:\Windows\Media\"
            End If
            .FileName = txtFileSound2.Text
            .DefaultExt = "WAV"
            .Filter = ".wav files (*.wav|*.wav"
        End With
        If OpenFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            txtFileSound2.Text = FullFileNameToFileName(OpenFileDialog1.FileName)
            txtPathSound2.Text = GetPathFromFullFileName(OpenFileDialog1.FileName)
        Else
            txtFileSound2.Text = ""
            txtPathSound2.Text = ""
        End If
    End Sub

    Private Sub btnPlay1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPlay1.Click
        If txtFileSound1.Text <> "" Then
            ' Folder and file are concatenated with no separator added, so txtPathSound1 must end
            ' in one. The return value of PlaySound is ignored.
            PlaySound(txtPathSound1.Text & txtFileSound1.Text, 0, SND_FILENAME)
        End If
    End Sub

    Private Sub btnPlay2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPlay2.Click
        If txtFileSound2.Text <> "" Then
            PlaySound(txtPathSound2.Text & txtFileSound2.Text, 0, SND_FILENAME)
        End If
    End Sub

    Private Sub btnFont_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFont.Click
        'FontDialog
        If txtFontStyle.Text = "Bold Italic" Then
            ' Turns the stored style text back into a FontStyle so the dialog opens on the current
            ' font. Size 100 is used only for the dialog, since only name and style are saved.
            ' Unrecognised text falls to Regular.
            FontDialog1.Font = New Font(txtFontName.Text, 100, FontStyle.Bold Or FontStyle.Italic)
        ElseIf txtFontStyle.Text = "Bold" Then
            FontDialog1.Font = New Font(txtFontName.Text, 100, FontStyle.Bold)
        ElseIf txtFontStyle.Text = "Italic" Then
            FontDialog1.Font = New Font(txtFontName.Text, 100, FontStyle.Italic)
        Else
            FontDialog1.Font = New Font(txtFontName.Text, 100, FontStyle.Regular)
        End If
        ' The dialog result is not checked; name and style are read back from FontDialog1.Font
        ' whichever way the dialog closes.
        FontDialog1.ShowDialog()
        txtFontName.Text = FontDialog1.Font.Name
        ' Styles are compared exactly. A font that also carries Underline or Strikeout, such as
        ' Bold plus Underline, matches none of the first three cases and is stored as Regular.
        If FontDialog1.Font.Style = FontStyle.Bold Then
            txtFontStyle.Text = "Bold"
        ElseIf FontDialog1.Font.Style = FontStyle.Italic Then
            txtFontStyle.Text = "Italic"
        ElseIf FontDialog1.Font.Style = (FontStyle.Bold Or FontStyle.Italic) Then
            txtFontStyle.Text = "Bold Italic"
        Else
            txtFontStyle.Text = "Regular"
        End If
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        ' The order matters: the options are written first, then modClock.LoadOptionsToVars
        ' refreshes the shared values, and the form is hidden rather than closed so the same
        ' instance can be shown again.
        SaveOptionsFromForm()
        modClock.LoadOptionsToVars()
        Me.Hide()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' Hiding leaves the edited controls as they are; they are reset only when
        ' LoadOptionsToForm runs again.
        Me.Hide()
    End Sub
    ' =========================================================================================
    ' Public Functions
    ' =========================================================================================
    Public Sub LoadOptionsToForm()
        ' Stored values are one-based. An OPT_ value of 0 becomes SelectedIndex -1, an empty
        ' selection, which SaveOptionsFromForm writes back as 0.
        cmbMethod.SelectedIndex = OPT_METHOD - 1
        cmbUpDown1.SelectedIndex = OPT_UPDOWN1 - 1
        cmbUpDown2.SelectedIndex = OPT_UPDOWN2 - 1
        cmbInterval1.SelectedIndex = OPT_INTERVAL1_INDEX - 1
        cmbInterval2.SelectedIndex = OPT_INTERVAL2_INDEX - 1
        ' Assigning NumericUpDown.Value throws if OPT_REPETITIONS lies outside the control's
        ' Minimum to Maximum range.
        udRepetitions.Value = OPT_REPETITIONS
        pnlBackColor.BackColor = OPT_BACKCOLOR
        pnlForeColor1.BackColor = OPT_FORECOLOR1
        pnlForeColor2.BackColor = OPT_FORECOLOR2
        txtPathSound1.Text = OPT_SOUNDPATH1
        txtPathSound2.Text = OPT_SOUNDPATH2
        txtFileSound1.Text = OPT_SOUNDFILE1
        txtFileSound2.Text = OPT_SOUNDFILE2
        txtFontName.Text = OPT_FONTNAME
        txtFontStyle.Text = OPT_FONTSTYLE
        ' Only 1 and 2 select a radio button. Any other value leaves both unchecked, which
        ' SaveOptionsFromForm records as WindowSize=0.
        Select Case OPT_WINDOWSIZE
            Case 1
                rbWindowSize1.Checked = True
            Case 2
                rbWindowSize2.Checked = True
            Case Else
                rbWindowSize1.Checked = False
                rbWindowSize2.Checked = False
        End Select
        ' The window geometry is shown as editable text and saved back exactly as typed, with no
        ' numeric check in this form.
        txtWindowTop.Text = CStr(OPT_WINDOWTOP)
        txtWindowLeft.Text = CStr(OPT_WINDOWLEFT)
        txtWindowHeight.Text = CStr(OPT_WINDOWHEIGHT)
        txtWindowWidth.Text = CStr(OPT_WINDOWWIDTH)
    End Sub

    Public Sub SaveOptionsFromForm()
        ' Builds one Key=Value line per option, each ended by vbNewLine, in a fixed key order. The
        ' whole text then goes to WriteAllOptions to be stored under OPTIONSFILENAME.
        Dim DataToSave As String = ""
        DataToSave = DataToSave & "Method=" & (cmbMethod.SelectedIndex + 1) & vbNewLine
        DataToSave = DataToSave & "UpDown1=" & (cmbUpDown1.SelectedIndex + 1) & vbNewLine
        DataToSave = DataToSave & "UpDown2=" & (cmbUpDown2.SelectedIndex + 1) & vbNewLine
        DataToSave = DataToSave & "Interval1=" & (cmbInterval1.SelectedIndex + 1) & vbNewLine
        DataToSave = DataToSave & "Interval2=" & (cmbInterval2.SelectedIndex + 1) & vbNewLine
        DataToSave = DataToSave & "Repetitions=" & udRepetitions.Value & vbNewLine
        ' Colors are saved as their signed 32-bit ARGB integers; opaque white, for example, is
        ' written as -1.
        DataToSave = DataToSave & "BackColor=" & pnlBackColor.BackColor.ToArgb & vbNewLine
        DataToSave = DataToSave & "ForeColor1=" & pnlForeColor1.BackColor.ToArgb & vbNewLine
        DataToSave = DataToSave & "ForeColor2=" & pnlForeColor2.BackColor.ToArgb & vbNewLine
        DataToSave = DataToSave & "SoundPath1=" & txtPathSound1.Text & vbNewLine
        DataToSave = DataToSave & "SoundPath2=" & txtPathSound2.Text & vbNewLine
        DataToSave = DataToSave & "SoundFile1=" & txtFileSound1.Text & vbNewLine
        DataToSave = DataToSave & "SoundFile2=" & txtFileSound2.Text & vbNewLine
        DataToSave = DataToSave & "FontName=" & txtFontName.Text & vbNewLine
        DataToSave = DataToSave & "FontStyle=" & txtFontStyle.Text & vbNewLine
        If rbWindowSize1.Checked Then
            DataToSave = DataToSave & "WindowSize=" & "1" & vbNewLine
        Else
            If rbWindowSize2.Checked Then
                DataToSave = DataToSave & "WindowSize=" & "2" & vbNewLine
            Else
                DataToSave = DataToSave & "WindowSize=" & "0" & vbNewLine
            End If
        End If
        DataToSave = DataToSave & "WindowTop=" & txtWindowTop.Text & vbNewLine
        DataToSave = DataToSave & "WindowLeft=" & txtWindowLeft.Text & vbNewLine
        DataToSave = DataToSave & "WindowHeight=" & txtWindowHeight.Text & vbNewLine
        DataToSave = DataToSave & "WindowWidth=" & txtWindowWidth.Text & vbNewLine
        WriteAllOptions(OPTIONSFILENAME, DataToSave)
    End Sub
    ' =========================================================================================
    ' Support Functions
    ' =========================================================================================
    ' -----------------------------------------------------------------------------------------
    ' Function: GetPathFromFullFileName 
    '   Purpose: Get path from full filename (Right-most Slash)
    '       Input: Full File Name (String)
    '       Output: Path (String)
    ' -----------------------------------------------------------------------------------------
    Public Shared Function GetPathFromFullFileName(ByVal FullFileName As String) As String
        ' Empty input returns an empty path without entering the Try block.
        If FullFileName = "" Then
            GetPathFromFullFileName = ""
            Exit Function
        End If
        Try
            ' InStrRev gives a one-based position, or 0 when the character is absent. A backslash
            ' is looked for first and a forward slash only if there is none, and Left keeps the
            ' separator. Example: C:\Media\ding.wav finds position 9 and returns C:\Media\.
            Dim iPos As Integer = InStrRev(FullFileName, "\")
            If iPos = 0 Then iPos = InStrRev(FullFileName, "/")
            If iPos > 0 Then
                GetPathFromFullFileName = Microsoft.VisualBasic.Left(FullFileName, iPos)
            Else
                ' With no slash at all, a drive colon at position 2 gives the drive plus a forward
                ' slash, so C:ding.wav returns C:/. Any other input, such as ding.wav, has no
                ' folder part and returns an empty string.
                iPos = InStrRev(FullFileName, ":")
                If iPos = 2 Then
                    GetPathFromFullFileName = Microsoft.VisualBasic.Left(FullFileName, iPos) & "/"
                Else
                    GetPathFromFullFileName = ""
                End If
            End If
        Catch ex As Exception
            ' Any exception is shown to the user and becomes an empty path.
            MsgBox("Error NISI31" & vbNewLine & ex.ToString, MsgBoxStyle.Critical)
            GetPathFromFullFileName = ""
        End Try
    End Function
    ' -----------------------------------------------------------------------------------------
    ' Function: FullFileNameToFileName 
    '       Input: Full file Name (String)
    '       Output: FileName (String)
    '   This function extracts the filename from the full filename
    ' -----------------------------------------------------------------------------------------
    Public Shared Function FullFileNameToFileName(ByVal FullFileName As String) As String
        If FullFileName = "" Then
            FullFileNameToFileName = ""
            Exit Function
        End If
        Try
            ' Path.GetFileName returns the text after the last directory separator. If it throws,
            ' the message is shown and the full input is returned unchanged.
            FullFileNameToFileName = Path.GetFileName(FullFileName)
        Catch ex As Exception
            MsgBox("Error NISI65" & vbNewLine & ex.ToString, MsgBoxStyle.Critical)
            FullFileNameToFileName = FullFileName
        End Try
    End Function
End Class
