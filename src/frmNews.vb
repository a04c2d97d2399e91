' Shows a news text in the rich text box. GetNews uses a leftover local news.dat if one exists;
' otherwise it downloads a fresh copy when a connection is available. It then loads the file and
' deletes it, so each copy is shown only once. The Get button clears the status and the box before
' calling GetNews.
Imports System.Net
Imports System.IO
Public Class frmNews

    Sub GetNews()
        Dim wcNews As New WebClient
        Try
            ' A leftover news.dat is shown instead of downloading, and this branch exits before
            ' the status line is updated.
            If File.Exists("news.dat") Then
                rtbNews.LoadFile("news.dat", RichTextBoxStreamType.PlainText)
                File.Delete("news.dat")
                WriteLog(Time & " - Removed old news file..")
                Exit Sub
            Else
                If IsConnectionAvailable() = True Then
                    Me.Status.Text = "Status: Getting Latest News....."
                    ' The path is relative, so the file lands in the current working directory.
                    wcNews.DownloadFile("http://homepages.example/~podfan/ipod/news.txt", "news.dat")
                    WriteLog(Time & " - Downloaded latest news.")
                Else
                    MsgBox("Please connect to the internet before trying to update!", MsgBoxStyle.Information, "Not Connected!")
                    Exit Sub
                End If
            End If
            rtbNews.LoadFile("news.dat", RichTextBoxStreamType.PlainText)
            File.Delete("news.dat")
            Me.Status.Text = "Status: Got Latest News."
            WriteLog(Time & " - Retrieved latest news.")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, ex.Source)
        Finally
            ' Finally also runs on each Exit Sub above, so the client is disposed on every path.
            wcNews.Dispose()
        End Try
    End Sub
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        WriteLog(Time & " - Exited News Dialog.")
        Me.Close()
    End Sub

    Private Sub btnGet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGet.Click
        Status.Text = "Status:"
        rtbNews.Clear()
        GetNews()
    End Sub
End Class
