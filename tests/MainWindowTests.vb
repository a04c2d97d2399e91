''' <summary>
''' Covers main-window actions that confirm through a message box or hide the window, checking each
''' result through form state and the log file that NewLog empties after Show.
''' </summary>
Public Class MainWindowTests
    <Fact>
    Public Sub ViewMusicShowsNotCompleteMessage()
        Using Main As New Form1()
            Main.Show()
            NewLog()
            Answer("OK")
            Main.mnuFileMusic.PerformClick()
            Assert.Equal("Not Finished", Caption)
        End Using
    End Sub

    <Fact>
    Public Sub ClearLogEmptiesTheListOnlyOnYes()
        Using Main As New Form1()
            Main.Show()
            NewLog()
            Main.lstLog.Items.Add("entry")
            Answer("No")
            Main.btnClearLog.PerformClick()
            ' No must leave the list untouched.
            Assert.Equal(1, Main.lstLog.Items.Count)
            Answer("Yes")
            Main.btnClearLog.PerformClick()
            Assert.Equal(0, Main.lstLog.Items.Count)
            Assert.Contains("Cleared the podHack log.", LogText())
        End Using
    End Sub

    <Fact>
    Public Sub MinimizeToTrayHidesAndTrayMenuShowsAgain()
        Using Main As New Form1()
            Main.Show()
            NewLog()
            ' The window hides to the tray, and the tray menu's show item brings it back.
            Main.btnMinimise.PerformClick()
            Assert.False(Main.Visible)
            Main.mnuCtxShow.PerformClick()
            Assert.True(Main.Visible)
            Assert.Contains("Restored podHack main window.", LogText())
        End Using
    End Sub

    <Fact>
    Public Sub ExitAsksFirstAndEndsOnlyOnYes()
        Using Main As New Form1()
            Main.Show()
            NewLog()
            ' Answering No must keep the window up and log nothing about exiting.
            Answer("No")
            Main.mnuFileExit.PerformClick()
            Assert.True(Main.Visible)
            Assert.DoesNotContain("Exited podHack v2.", LogText())
            Answer("Yes")
            Main.mnuFileExit.PerformClick()
            Assert.Contains("Exited podHack v2.", LogText())
        End Using
        ' Takes the quit message that Application.Exit leaves, so that later tests' boxes still wait.
        Application.DoEvents()
    End Sub
End Class
