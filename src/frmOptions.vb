''' <summary>
''' Edits three start-up flags stored through GetSetting and SaveSetting under the podHack "Options"
''' section, each saved as "1" or "0" and mirrored by one checkbox. Load reads the flags into the
''' checkboxes. Each checkbox change saves its own flag at once and enables Apply. Apply writes all
''' three flags again, logs each state and disables itself.
''' </summary>
Public Class frmOptions

    Private Sub frmOptions_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Write to the log
        WriteLog(Time & " - Restored podHack settings from system registry.")
        ' See if the checkbox for updating and iPod detection are checked
        If GetSetting("podHack", "Options", "CheckForUpdatesOnStartup", "0") = 1 Then
            ' Setting Checked raises CheckedChanged whenever the value actually changes, so
            ' loading can already rewrite the same flag and enable Apply.
            chkCheckUpdate.Checked = True
        Else
            chkCheckUpdate.Checked = False
        End If
        If GetSetting("podHack", "Options", "CheckForIpodOnStartup", "0") = 1 Then
            chkCheck.Checked = True
        Else
            chkCheck.Checked = False
        End If
        If GetSetting("podHack", "Options", "LoadInfoOnStartup", "0") = 1 Then
            chkInfo.Checked = True
        Else
            chkInfo.Checked = False
        End If
        Status.Text = "Status: Settings Loaded Successfully!"
    End Sub
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        WriteLog(Time & " - Exited Options Dialog.")
        Me.Close()
    End Sub
   Private Sub chkCheckUpdate_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkCheckUpdate.CheckedChanged
        ' The flag is saved immediately, so the choice persists even if the form is closed without
        ' pressing Apply.
        If chkCheckUpdate.Checked = True Then
            SaveSetting("podHack", "Options", "CheckForUpdatesOnStartup", "1")
        Else
            SaveSetting("podHack", "Options", "CheckForUpdatesOnStartup", "0")
        End If
        btnApply.Enabled = True
    End Sub
   
    Private Sub chkCheck_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkCheck.CheckedChanged
        ' This handler follows the same pattern as the other checkboxes: save "1" or "0" for this
        ' key at once, then enable Apply.
        If chkCheck.Checked = True Then
            SaveSetting("podHack", "Options", "CheckForIpodOnStartup", "1")
        Else
            SaveSetting("podHack", "Options", "CheckForIpodOnStartup", "0")
        End If
        btnApply.Enabled = True
    End Sub
    
    Private Sub chkInfo_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkInfo.CheckedChanged
        If chkInfo.Checked = True Then
            SaveSetting("podHack", "Options", "LoadInfoOnStartup", "1")
        Else
            SaveSetting("podHack", "Options", "LoadInfoOnStartup", "0")
        End If
        btnApply.Enabled = True
    End Sub
    ''' <summary>
    ''' The CheckedChanged handlers have already saved these same values, so rewriting them changes
    ''' nothing stored. The visible effect is the three log lines, the status text and Apply being
    ''' disabled.
    ''' </summary>
    Private Sub btnApply_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnApply.Click
        If chkInfo.Checked = True Then
            SaveSetting("podHack", "Options", "LoadInfoOnStartup", "1")
            WriteLog(Time & " - Enabled getting iPod information on start-up.")
        Else
            SaveSetting("podHack", "Options", "LoadInfoOnStartup", "0")
            WriteLog(Time & " - Disabled getting iPod information on start-up.")
        End If
        If chkCheck.Checked = True Then
            SaveSetting("podHack", "Options", "CheckForIpodOnStartup", "1")
            WriteLog(Time & " - Enabled detecting iPod on start-up.")
        Else
            SaveSetting("podHack", "Options", "CheckForIpodOnStartup", "0")
            WriteLog(Time & " - Disabled detecting iPod on start-up.")
        End If
        If chkCheckUpdate.Checked = True Then
            SaveSetting("podHack", "Options", "CheckForUpdatesOnStartup", "1")
            WriteLog(Time & " - Enabled checking for updates on start-up.")
        Else
            SaveSetting("podHack", "Options", "CheckForUpdatesOnStartup", "0")
            WriteLog(Time & " - Disabled checking for updates on start-up.")
        End If
        ' Apply stays disabled until one of the three checkboxes changes again.
        btnApply.Enabled = False
        Status.Text = "Status: Settings Saved Successfully!"
    End Sub
End Class
