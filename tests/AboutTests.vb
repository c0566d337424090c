''' <summary>
''' Opens the About window and checks that its Load fills the version, build, website and image, and
''' that the OK button hides the window.
''' </summary>
Public Class AboutTests

    <Fact>
    Public Sub LoadSetsVersionBuildAndWebsite()
        Using About As New frmAbout
            About.Show()
            Assert.Equal("Version " & VERSION, About.lblProgramVersion.Text)
            Assert.Equal("Build " & BUILD, About.lblBuild.Text)
            Assert.StartsWith("www.vendor.example/", About.lblWebsiteForDownload.Text)
            Assert.NotNull(About.picProgramImage.Image)
            About.btnOK.PerformClick()
            Assert.False(About.Visible)
        End Using
    End Sub
End Class
