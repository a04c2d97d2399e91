Imports System.Net
Public Class frmUpdate
    Public Sub New()
        InitializeComponent()
    End Sub
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        ' Time is concatenated as text, so each log line starts with the current date and time in
        ' the local culture's format.
        WriteLog(Time & " - Exited Update Dialog.")
        Me.Close()
    End Sub
    Private Sub btnUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpdate.Click
        ' With no connection the handler does nothing at all: no message, log entry or list item.
        If IsConnectionAvailable() = True Then
            Dim webClient As New WebClient 'Create a webclient
            Try
                ' The version number and its release notes are downloaded into the startup folder
                ' and overwrite earlier copies.
                webClient.DownloadFile("http://downloads.example/ipod/ver.txt", "ver.dat")
                lstLog.Items.Add("Retrieved Latest Version")
                webClient.DownloadFile("http://downloads.example/ipod/ver_info.txt", "ver_info.dat")
                lstLog.Items.Add("Retrieved Latest Version Information")
                WriteLog(Time & " - Retrieved Latest Version Information")
                ' Both files are loaded as RTF, so a download in any other format makes LoadFile
                ' throw and the Catch shows the message.
                txtLatest.LoadFile("ver.dat", RichTextBoxStreamType.RichText)
                rtbLatest.LoadFile("ver_info.dat", RichTextBoxStreamType.RichText)
                lblLatest.Text = "v" & txtLatest.Text
                ' Val compares the numbers, not the text: stored "20" against a latest of "21"
                ' gives 20 < 21 and prompts. An empty or non-numeric setting reads as 0.
                If Val(GetSetting("podHack", "Options", "Version", "")) < Val(txtLatest.Text) Then
                    Result = MsgBox("A new version is available ( v" & txtLatest.Text & " ) Would you like to download it?", MsgBoxStyle.YesNo + MsgBoxStyle.Information, "New Version Available")
                    If Result = MsgBoxResult.Yes Then
                        Dim localFile As String = "iPodHacker" & txtLatest.Text & ".rar"
                        ' Version text containing a path separator, such as "..\x", gives a file
                        ' name unlike the whole string, so the download is refused.
                        If System.IO.Path.GetFileName(localFile) <> localFile Then
                            lstLog.Items.Add("Invalid Version Information")
                            WriteLog(Time & " - Invalid version information received.")
                            Exit Sub
                        End If
                        ' The URL and the local file name both come from the downloaded version
                        ' text, so "21" fetches iPodHacker21.rar into the working folder.
                        webClient.DownloadFile("http://downloads.example/ipod/downloads/iPodHacker" & txtLatest.Text & ".rar", localFile)
                        lstLog.Items.Add("Downloading Latest Version...")
                        lstLog.Items.Add("Download Complete")
                        MsgBox(Time & " - Updated application downloaded to: " & Application.StartupPath & "\", MsgBoxStyle.Information, "Location")
                        WriteLog(Time & " - Updated application downloaded to: " & Application.StartupPath & "\Location")
                    Else
                        lstLog.Items.Add("User Rejected Update")
                        WriteLog(Time & " - User rejected application update.")
                        Exit Sub
                    End If
                Else
                    MsgBox("You currently have the latest version!", MsgBoxStyle.Information, "Latest")
                    lstLog.Items.Add("No New Versions Available")
                    WriteLog(Time & " - No new versions available.")
                End If
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, ex.Source)
            Finally
                ' This runs on every path through the Try, including the early Exit Sub returns,
                ' so the WebClient is always released.
                webClient.Dispose()
            End Try

        End If
    End Sub

    Private Sub frmUpdate_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        lblLatest.Text = ""
        ' Shows the version stored in the registry, for example "v20" after SaveSettings has run.
        lblCurrent.Text = "v" & GetSetting("podHack", "Options", "Version", "")
    End Sub
End Class
