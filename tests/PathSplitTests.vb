''' <summary>
''' Checks how a full sound file name splits. The path part keeps its trailing backslash or slash, a
''' drive with no separator gains a slash, and a name with no separator, or an empty name, gives an
''' empty path. The file part is whatever follows the last separator.
''' </summary>
Public Class PathSplitTests

    <Fact>
    Public Sub SoundFileNamesSplitIntoPathAndFile()
        Assert.Equal("C:\Windows\Media\", frmOptions.GetPathFromFullFileName("C:\Windows\Media\ding.wav"))
        Assert.Equal("/usr/share/sounds/", frmOptions.GetPathFromFullFileName("/usr/share/sounds/ding.wav"))
        Assert.Equal("C:/", frmOptions.GetPathFromFullFileName("C:ding.wav"))
        Assert.Equal("", frmOptions.GetPathFromFullFileName("ding.wav"))
        Assert.Equal("", frmOptions.GetPathFromFullFileName(""))
        Assert.Equal("ding.wav", frmOptions.FullFileNameToFileName("/usr/share/sounds/ding.wav"))
        Assert.Equal("ding.wav", frmOptions.FullFileNameToFileName("C:\Windows\Media\ding.wav"))
        Assert.Equal("", frmOptions.FullFileNameToFileName(""))
    End Sub
End Class
