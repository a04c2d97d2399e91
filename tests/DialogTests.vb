''' <summary>
''' Drives the Help dialogs by arming WhenShown before the menu click that opens each one, so the
''' test body runs while the dialog is up and then closes it. Values are captured into locals and
''' asserted only after Main is disposed. Each test empties the log after Show, so the log checks
''' see only what the dialog wrote.
''' </summary>
Public Class DialogTests
    <Fact>
    Public Sub OptionsShowStoredSettingsSaveAtOnceAndApplyLogsThem()
        SaveSetting("podHack", "Options", "CheckForUpdatesOnStartup", "1")
        SaveSetting("podHack", "Options", "CheckForIpodOnStartup", "0")
        SaveSetting("podHack", "Options", "LoadInfoOnStartup", "1")
        ' AfterApply starts True, so the assertion proves that Apply disabled its own button.
        Dim Shown As String = Nothing, AfterTick As String = Nothing, AfterApply As Boolean = True
        Using Main As New Form1()
            Main.Show()
            NewLog()
            WhenShown(OptionsB,
                Sub()
                    Shown = OptionsB.chkCheckUpdate.Checked & "," & OptionsB.chkCheck.Checked & "," & OptionsB.chkInfo.Checked
                    ' Ticking the box must store "1" at once and enable Apply, before Apply is
                    ' pressed.
                    OptionsB.chkCheck.Checked = True
                    AfterTick = GetSetting("podHack", "Options", "CheckForIpodOnStartup", "") & "," & OptionsB.btnApply.Enabled
                    OptionsB.btnApply.PerformClick()
                    AfterApply = OptionsB.btnApply.Enabled
                    OptionsB.btnClose.PerformClick()
                End Sub)
            Main.mnuHelpOptions.PerformClick()
        End Using
        ' Settings are reset before any assertion, so a failing check cannot leave them set for
        ' other tests.
        For Each Name As String In {"CheckForUpdatesOnStartup", "CheckForIpodOnStartup", "LoadInfoOnStartup"}
            SaveSetting("podHack", "Options", Name, "0")
        Next
        Assert.Equal("True,False,True", Shown)
        Assert.Equal("1,True", AfterTick)
        Assert.False(AfterApply)
        Dim Log As String = LogText()
        ' Apply logs a line for every option, including the two left unchanged.
        Assert.Contains("Enabled getting iPod information on start-up.", Log)
        Assert.Contains("Enabled detecting iPod on start-up.", Log)
        Assert.Contains("Enabled checking for updates on start-up.", Log)
    End Sub

    <Fact>
    Public Sub AboutShowsAssemblyAttributesAndCloseLogs()
        Dim Shown As String = Nothing
        Using Main As New Form1()
            Main.Show()
            NewLog()
            WhenShown(AboutB,
                Sub()
                    Shown = AboutB.lblInfo.Text & "|" & AboutB.lblAuthor2.Text
                    AboutB.btnClose.PerformClick()
                End Sub)
            Main.mnuHelpAbout.PerformClick()
        End Using
        Assert.Equal("podHack 2 v2.0|podHack", Shown)
        Assert.Contains("Exited About Dialog.", LogText())
    End Sub

    <Fact>
    Public Sub SupportedIpodsOpensAndCloses()
        Using Main As New Form1()
            Main.Show()
            NewLog()
            WhenShown(SupportB, Sub() SupportB.btnClose.PerformClick())
            Main.mnuHelpSupported.PerformClick()
        End Using
        ' Close hides the dialog; the shared instance still exists after Main is disposed.
        Assert.False(SupportB.Visible)
        Assert.Contains("Viewed Support Dialog.", LogText())
    End Sub
End Class
