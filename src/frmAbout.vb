''' <summary>
''' Each failing action reports its own error code.
''' </summary>
Public Class frmAbout

    ''' <summary>
    ''' One tooltip component is shared by every hover text the Load handler assigns.
    ''' </summary>
    Private ToolTip1 As New System.Windows.Forms.ToolTip

#Region "Form_Events"
    ''' <summary>
    ''' Any exception here is swallowed without a message, and the assignments after the failing one
    ''' are skipped.
    ''' </summary>
    Private Sub frmAbout_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try

            ' These replace the designer placeholders "Version 2.0" and "Build yyy-MM-dd", so the
            ' shown version is set here.
            lblProgramVersion.Text = "Version " & VERSION
            lblBuild.Text = "Build " & BUILD
            lblWebsiteForDownload.Text = WebSiteURL()

            ' These three controls share one hint because lblTechnical_Click handles clicks on all
            ' three.
            ToolTip1.SetToolTip(lblProgramVersion, "Show more info")
            ToolTip1.SetToolTip(lblBuild, "Show more info")
            ToolTip1.SetToolTip(lblCopyright, "Show more info")
            ToolTip1.SetToolTip(picManufacturer, "http://www.vendor.example")
            ToolTip1.SetToolTip(lblWebsiteForDownload, "http://" & WebSiteURL())
            ' MailToURL reads lblProgramName.Text, so the tooltip's subject uses whatever that
            ' label holds when the form loads.
            ToolTip1.SetToolTip(lblEmailForFeedback, "mailto:" & MailToURL())

        Catch ex As Exception
        End Try

    End Sub
#End Region

#Region "Private_Method_Events"
    ''' <summary>
    ''' Builds one tab-aligned message from the OS, runtime, folders, machine and user of the
    ''' running process.
    ''' </summary>
    Private Sub lblTechnical_Click(sender As Object, e As EventArgs) Handles lblCopyright.Click, lblProgramVersion.Click, lblBuild.Click
        Try
            MsgBox("System  " & vbTab & " :  " & Environment.OSVersion.ToString & vbNewLine &
                   "NETVer  " & vbTab & " :  " & ".NET " & Environment.Version.ToString & vbNewLine &
                   "Sys.dir " & vbTab & " :  " & Environment.SystemDirectory & vbNewLine &
                   "App.dir " & vbTab & " :  " & Application.StartupPath & vbNewLine &
                   "Machine " & vbTab & " :  " & Environment.MachineName & vbNewLine &
                   "User    " & vbTab & " :  " & Environment.UserName)
        Catch ex As Exception
            MsgBox("Error U1AF11" & vbNewLine & ex.ToString, MsgBoxStyle.Critical)
        End Try
    End Sub

    Private Sub picManufacturer_Click(sender As Object, e As EventArgs) Handles picManufacturer.Click
        Try
            ' Process.Start with a URL hands it to the shell's default handler, so failure depends
            ' on what is registered there.
            Process.Start("http://www.vendor.example/en/index.html")
        Catch ex As Exception
            MsgBox("Error U1AF12" & vbNewLine & ex.ToString, MsgBoxStyle.Critical)
        End Try
    End Sub

    Private Sub lblWebsite_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lblWebsiteForDownload.LinkClicked
        Try
            Process.Start("http://" & WebSiteURL())
        Catch ex As Exception
            MsgBox("Error U1AF13" & vbNewLine & ex.ToString, MsgBoxStyle.Critical)
        End Try
    End Sub

    Private Sub lblMailto_Clicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lblEmailForFeedback.LinkClicked
        Try
            Process.Start("mailto:" & MailToURL())
        Catch ex As Exception
            MsgBox("Error U1AF14" & vbNewLine & ex.ToString, MsgBoxStyle.Critical)
        End Try
    End Sub

    ''' <summary>
    ''' Hide does not close the form, so the next display keeps its text and tooltips; Load may not
    ''' run again on a later Show.
    ''' </summary>
    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        ' Hide keeps the form undisposed for reuse. OK is both accept and cancel button, so Enter
        ' and Esc land here too.
        Me.Hide()
    End Sub


    Private Function WebSiteURL() As String
        Try
            WebSiteURL = "www.vendor.example/sportswatch/en/index.html"

        Catch ex As Exception
            MsgBox("Error U1AF21" & vbNewLine & ex.ToString, MsgBoxStyle.Critical)
            WebSiteURL = ""
        End Try
    End Function

    Private Function MailToURL() As String
        Try
            ' The subject is "Feedback " followed by the program-name label's text at the moment
            ' of the call.
            MailToURL = "feedback@vendor.example?subject=Feedback " & lblProgramName.Text
        Catch ex As Exception
            MsgBox("Error U1AF22" & vbNewLine & ex.ToString, MsgBoxStyle.Critical)
            MailToURL = ""
        End Try
    End Function

#End Region

End Class
