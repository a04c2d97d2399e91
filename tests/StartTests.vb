''' <summary>
''' Both start-up checks are turned off first, so Show runs start-up with no detection or network
''' use; NewLog runs before the form is built, because start-up writes the log.
''' </summary>
Public Class StartTests
    <Fact>
    Public Sub StartLogsAndShowsVersionWithNoIpod()
        SaveSetting("podHack", "Options", "CheckForIpodOnStartup", "0")
        SaveSetting("podHack", "Options", "CheckForUpdatesOnStartup", "0")
        NewLog()
        Using Main As New Form1()
            Main.Show()
            Assert.Contains("Started podHack v2", LogText())
            Assert.Equal("Version 20", Main.Status.Panels(5).Text)
            Assert.Equal("No iPod Found!", Main.Status.Panels(0).Text)
        End Using
    End Sub
End Class
