Imports System.IO
Imports System.Net

''' <summary>
''' The stand-in server runs in this process; web requests reach it as their proxy, as the start
''' command's http_proxy does.
''' </summary>
Public Class WebTests
    ''' <summary>
    ''' Shared across instances because xUnit builds one per test; the constructor starts the server
    ''' only on the first.
    ''' </summary>
    Private Shared Server As Threading.Thread

    Public Sub New()
        If Server Is Nothing Then
            ' Uses port 18089 instead of the default. Main loops forever, so a background thread
            ' lets the test process end.
            Server = New Threading.Thread(Sub() PodServer.PodServer.Main({"18089"}))
            Server.IsBackground = True
            Server.Start()
            ' A fixed half-second pause gives the listener time to start before the first request.
            Threading.Thread.Sleep(500)
        End If
        ' Every request without its own proxy now reaches the server, which picks the file from
        ' the request's Host.
        WebRequest.DefaultWebProxy = New WebProxy("http://127.0.0.1:18089")
    End Sub

    <Fact>
    Public Sub CheckUpdateFindsTheNewerServedVersion()
        Using Main As New Form1()
            Main.Show()
            ' The served version is newer, so CheckUpdate returns True and leaves "21" in ver.dat
            ' in the working directory.
            Assert.True(Main.CheckUpdate())
            Assert.Equal("21", File.ReadAllText("ver.dat"))
        End Using
    End Sub

    <Fact>
    Public Sub NewsGetShowsTheNewsOrANewsFileLeftBehind()
        Dim Fetched As String = Nothing, Status As String = Nothing, Left As String = Nothing
        Using Main As New Form1()
            Main.Show()
            WhenShown(NewsB,
                Sub()
                    NewsB.btnGet.PerformClick()
                    Fetched = NewsB.rtbNews.Text
                    Status = NewsB.Status.Text
                    ' A news.dat placed between clicks makes the second Get show that file's text;
                    ' afterward the file must be gone.
                    File.WriteAllText("news.dat", "Left behind")
                    NewsB.btnGet.PerformClick()
                    Left = NewsB.rtbNews.Text
                    NewsB.btnClose.PerformClick()
                End Sub)
            Main.mnuHelpNews.PerformClick()
        End Using
        Assert.StartsWith("podHack News", Fetched)
        Assert.Equal("Status: Got Latest News.", Status)
        Assert.Equal("Left behind", Left)
        Assert.False(File.Exists("news.dat"))
    End Sub

    <Fact>
    Public Sub UpdateCheckAnsweredNoLogsTheRejection()
        Dim Latest As String = Nothing, Lines As New List(Of String)
        Using Main As New Form1()
            Main.Show()
            WhenShown(UpdateB,
                Sub()
                    ' The update prompt is modal, so the No answer is armed before the click; the
                    ' log's last entry must record the rejection.
                    Answer("No")
                    UpdateB.btnUpdate.PerformClick()
                    Latest = UpdateB.lblLatest.Text
                    For Each Item As ListViewItem In UpdateB.lstLog.Items
                        Lines.Add(Item.Text)
                    Next
                    UpdateB.btnClose.PerformClick()
                End Sub)
            Main.mnuHelpUpdates.PerformClick()
        End Using
        Assert.Equal("v21", Latest)
        Assert.Equal("User Rejected Update", Lines.Last())
    End Sub

    <Fact>
    Public Sub UpdateChecksWithTheVersionFileMissingShowTheErrorInsteadOfCrashing()
        Dim Served As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "www")
        ' Renaming both ver.txt files makes the server answer 404 on both hosts; Finally renames
        ' them back even when an assertion fails.
        Dim Missing As String() = {Served & "/downloads.example/ipod/ver.txt", Served & "/updates.example/ipod/ver.txt"}
        For Each Name As String In Missing
            File.Move(Name, Name & ".off")
        Next
        Try
            Using Main As New Form1()
                Main.Show()
                Answer("OK")
                Assert.False(Main.CheckUpdate())
                ' A non-null caption shows that an error box appeared instead of an exception.
                Assert.NotNull(Caption)
                ' Show is not modal, so the test can click the dialog directly without WhenShown.
                UpdateB.Show()
                Dim Logged As Integer = UpdateB.lstLog.Items.Count
                Answer("OK")
                UpdateB.btnUpdate.PerformClick()
                Assert.NotNull(Caption)
                ' A failed check must add no log entries.
                Assert.Equal(Logged, UpdateB.lstLog.Items.Count)
                UpdateB.Hide()
            End Using
        Finally
            For Each Name As String In Missing
                File.Move(Name & ".off", Name)
            Next
        End Try
    End Sub

    <Fact>
    Public Sub LocalHelpOpensHelpFileInNotepad()
        ' A notepad of the test's own, first on PATH, notes the path it is given.
        Dim Recorder As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
        Directory.CreateDirectory(Recorder)
        ' The script writes its first argument, with no newline, to the file "opened".
        File.WriteAllText(Recorder & "/notepad", "#!/bin/sh" & vbLf & "printf '%s' ""$1"" > """ & Recorder & "/opened""" & vbLf)
        Process.Start("chmod", "+x " & Recorder & "/notepad").WaitForExit()
        ' Prepending puts this notepad first on the search path for the rest of the process.
        Environment.SetEnvironmentVariable("PATH", Recorder & ":" & Environment.GetEnvironmentVariable("PATH"))
        File.WriteAllText(Application.StartupPath & "/Help.dat", "Help")
        Using Main As New Form1()
            Main.Show()
            NewLog()
            Main.mnuLocalHelpOpen.PerformClick()
        End Using
        Assert.Contains("Viewed help file.", LogText())
        ' The process starts asynchronously, so this polls up to 50 × 100 ms, five seconds.
        For Wait As Integer = 1 To 50
            If File.Exists(Recorder & "/opened") Then Exit For
            Threading.Thread.Sleep(100)
        Next
        ' The program joins the path with a backslash, so the recorded argument ends in
        ' "\Help.dat" even on Mono.
        Assert.Equal(Application.StartupPath & "\Help.dat", File.ReadAllText(Recorder & "/opened"))
    End Sub
End Class
