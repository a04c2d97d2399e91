' Finds one connected player by scanning drive roots for iPod_Control\Device\SysInfo, and turns
' four device features on or off by creating or deleting empty flag files in that Device folder.
' The found root is kept in txtLocation.Text, and each device path is built by appending to it, so
' an empty box means no player is detected. ApplyHacks runs DoHacks, whose branch follows the
' shared Check value set by the two all-or-nothing checkboxes. Each Create or Delete step calls
' ChkStatus to confirm and log the file state, and Count then refreshes the tally. Startup can run
' detection and an update check.
Imports System.IO
Imports System.Net
''' <summary>
''' txtLocation.Text must end in a path separator, as the drive roots from GetLogicalDrives do,
''' because every device path here is that text followed directly by "iPod_Control\...".
''' </summary>
Public Class Form1
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    ''' <summary>
    ''' InitializeComponent builds the designer's controls, so it must run before any member here
    ''' touches them.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub 'New

#End Region

    ''' <summary>
    ''' Undoes btnMinimise, which only hides the form. Show makes it visible again, Activate and
    ''' Focus bring it forward, and setting WindowState to Normal restores it if it was minimised.
    ''' It is reached from the tray double-click and the context menu's show item.
    ''' </summary>
    Public Sub ShowHack()
        Me.Show()
        Me.Activate()
        Me.WindowState = FormWindowState.Normal
        Me.Focus()
        WriteLog(Time & " - Restored podHack main window.")
    End Sub

    ''' <summary>
    ''' Returns True only when the downloaded version number is higher than the stored "Version"
    ''' setting. With no connection no Return runs, so the Function yields its default, False, and
    ''' nothing is downloaded; a failed download shows its message and also yields False.
    ''' </summary>
    Public Function CheckUpdate() As Boolean
        If IsConnectionAvailable() Then
            Dim NewVer As New WebClient
            Try
                ' Both files are saved under relative names in the current working directory, and
                ' LoadFile below reads ver.dat from there, so this download has to finish before
                ' that read.
                NewVer.DownloadFile("http://updates.example/ipod/ver.txt", "ver.dat")
                WriteLog(Time & " - Downloaded latest version number from podHack server.")
                lstLog.Items.Add("Retrieved Latest Version")
                ' ver_info.dat is fetched here but not read by this method.
                NewVer.DownloadFile("http://updates.example/ipod/ver_info.txt", "ver_info.dat")
                WriteLog(Time & " - Downloaded latest version information from podHack server.")
                lstLog.Items.Add("Retrieved Latest Version Information")
                ' Loading the file into txtLatest is how the downloaded number reaches the
                ' comparison below, which reads txtLatest.Text.
                txtLatest.LoadFile("ver.dat", RichTextBoxStreamType.PlainText)
                ' Val compares the two version strings as numbers, so "20" < "100" is True and a
                ' trailing newline is ignored. An empty stored version counts as 0.
                If Val(GetSetting("podHack", "Options", "Version", "")) < Val(txtLatest.Text) Then
                    Return True
                Else
                    Return False
                End If
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.OKOnly + MsgBoxStyle.Exclamation, ex.Source)
            Finally
                ' Finally disposes the client on every path out of the Try, including after either
                ' Return.
                NewVer.Dispose()
            End Try
        End If
    End Function

    Public Sub ShowNews()
        NewsB.StartPosition = FormStartPosition.CenterParent
        NewsB.ShowDialog()
        WriteLog(Time & " - Viewed News Dialog.")
    End Sub

    Public Sub ShowSupport()
        SupportB.StartPosition = FormStartPosition.CenterParent
        SupportB.ShowDialog()
        WriteLog(Time & " - Viewed Support Dialog.")
    End Sub

    Public Sub ShowAbout()
        AboutB.StartPosition = FormStartPosition.CenterParent
        AboutB.ShowDialog()
        WriteLog(Time & " - Viewed About Dialog.")
    End Sub

    Public Sub ShowOptions()
        OptionsB.StartPosition = FormStartPosition.CenterParent
        OptionsB.ShowDialog()
        WriteLog(Time & " - Viewed Options Dialog.")
    End Sub

    Public Sub ShowUpdates()
        UpdateB.StartPosition = FormStartPosition.CenterParent
        UpdateB.ShowDialog()
        WriteLog(Time & " - Viewed Update Dialog.")
    End Sub

    ''' <summary>
    ''' Detection calls this before adding a drive to lbMulti, so True means one player is already
    ''' listed and the current drive would be a second. With an empty list it gives False, and the
    ''' first drive is added.
    ''' </summary>
    Public Function Multi() As Boolean
        If lbMulti.Items.Count = 1 Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Opens Help.dat from the program folder in a text editor, downloading it first when it is
    ''' missing and the user agrees. Shell gets Wait False, so it returns at once and the -1 timeout
    ''' has no effect. The path is wrapped in quotes so that a folder with spaces stays one
    ''' argument. Declining, or having no connection, returns without opening anything. Any
    ''' exception, including a failed download, is shown by the Catch.
    ''' </summary>
    Public Sub GetHelp()
        Try
            Dim HelpDownload As New WebClient
            If File.Exists(Application.StartupPath & "\Help.dat") Then
                ' SetAttributes replaces all of the file's attributes with ReadOnly, so the editor
                ' cannot save changes over the help file.
                File.SetAttributes(Application.StartupPath & "\Help.dat", FileAttributes.ReadOnly)
                WriteLog(Time & " - Viewed help file.")
                Shell("notepad """ & Application.StartupPath & "\Help.dat""", AppWinStyle.MaximizedFocus, False, -1)
            Else
                ' Result is a shared variable also used by ClearLog, ExitApp and Detect_iPod, so
                ' its value only matters right after each MsgBox.
                Result = MsgBox("The file 'Help.dat' doesn't exist. Would you like to download the latest?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Get Latest?")
                If Result = MsgBoxResult.Yes Then
                    If IsConnectionAvailable() Then
                        ' The download goes to the same startup-folder path tested above, so the
                        ' next call opens it directly.
                        HelpDownload.DownloadFile("http://updates.example/ipod/Help.dat", Application.StartupPath & "\Help.dat")
                        WriteLog(Time & " - Downloaded help file from podHack server.")
                        Shell("notepad """ & Application.StartupPath & "\Help.dat""", AppWinStyle.MaximizedFocus, False, -1)
                    Else
                        MsgBox("Please connect to the internet before trying to update!", MsgBoxStyle.OKOnly + MsgBoxStyle.Information, "Not Connected!")
                        Exit Sub
                    End If
                Else
                    Exit Sub
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.OKOnly + MsgBoxStyle.Exclamation, ex.Source)
        End Try
    End Sub

    ''' <summary>
    ''' Confirms that a Create or Delete step left its flag file in the expected state, and logs the
    ''' outcome. Odd codes follow a create and expect the file present; even codes follow a delete
    ''' and expect it absent: 1-2 voltage, 3-4 deep sleep, 5-6 cache, 7-8 speed. Callers pass
    ''' integers, which become the String Number and are compared back as numbers, so ChkStatus(5)
    ''' takes Case 5. Success goes to lstLog and WriteLog, failure only to lstLog. A code outside 1
    ''' to 8 matches no case and logs nothing.
    ''' </summary>
    Public Function ChkStatus(ByVal Number As String)
        ' The four shared path variables are rebuilt from the current txtLocation.Text, so the
        ' checks follow the drive in use. DoHacks and the four Exists functions assign the same
        ' values.
        CPU = txtLocation.Text & "iPod_Control\Device\_show_speed"
        Voltage = txtLocation.Text & "iPod_Control\Device\_show_voltage"
        Cache = txtLocation.Text & "iPod_Control\Device\_disable_cache"
        Sleep = txtLocation.Text & "iPod_Control\Device\_short_deepsleep"
        Try
            Select Case Number
                Case 1
                    If File.Exists(Voltage) Then
                        lstLog.Items.Add(Time & " - Show Voltage: Success!")
                        WriteLog(Time & " - Enabled Voltage Hack.")
                    Else
                        lstLog.Items.Add(Time & " - Show Voltage: Failed!")
                        Exit Function
                    End If
                Case 2
                    If Not File.Exists(Voltage) Then
                        lstLog.Items.Add(Time & " - Hide Voltage: Success!")
                        WriteLog(Time & " - Disabled Voltage Hack.")
                    Else
                        lstLog.Items.Add(Time & " - Hide Voltage: Failed!")
                        Exit Function
                    End If
                Case 3
                    If File.Exists(Sleep) Then
                        lstLog.Items.Add(Time & " - Activate Deep Sleep: Success!")
                        WriteLog(Time & " - Activated Deep Sleep.")
                    Else
                        lstLog.Items.Add(Time & " - Activate Deep Sleep: Failed!")
                        Exit Function
                    End If
                Case 4
                    If Not File.Exists(Sleep) Then
                        lstLog.Items.Add(Time & " - De-Activate Deep Sleep: Success!")
                        WriteLog(Time & " - De-Activated Deep Sleep.")
                    Else
                        lstLog.Items.Add(Time & " - De-Activate Deep Sleep: Failed!")
                        Exit Function
                    End If
                Case 5
                    If File.Exists(Cache) Then
                        lstLog.Items.Add(Time & " - Disable Cache: Success!")
                        WriteLog(Time & " - Disabled HDD Cache.")
                    Else
                        lstLog.Items.Add(Time & " - Disable Cache: Failed!")
                        Exit Function
                    End If
                Case 6
                    If Not File.Exists(Cache) Then
                        lstLog.Items.Add(Time & " - Enable Cache: Success!")
                        WriteLog(Time & " - Enabled HDD Cache.")
                    Else
                        lstLog.Items.Add(Time & " - Enable Cache: Failed!")
                        Exit Function
                    End If
                Case 7
                    If File.Exists(CPU) Then
                        lstLog.Items.Add(Time & " - Show CPU Speed: Success!")
                        WriteLog(Time & " - Enabled Show CPU.")
                    Else
                        lstLog.Items.Add(Time & " - Show CPU Speed: Failed!")
                        Exit Function
                    End If
                Case 8
                    If Not File.Exists(CPU) Then
                        lstLog.Items.Add(Time & " - Hide CPU Speed: Success!")
                        WriteLog(Time & " - Disabled Show CPU.")
                    Else
                        lstLog.Items.Add(Time & " - Hide CPU Speed: Failed!")
                        Exit Function
                    End If
            End Select
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.OKOnly + MsgBoxStyle.Exclamation, ex.Source)
            Exit Function
        End Try
    End Function

    ''' <summary>
    ''' Creating a StreamWriter makes the file, or truncates an existing one, and writing an empty
    ''' string leaves it empty, because only the flag's presence matters. Close releases the handle
    ''' before ChkStatus checks the file. If the Device folder is missing, the constructor throws,
    ''' ChkStatus is skipped and only the message appears.
    ''' </summary>
    Public Sub CreateVoltage()
        Try
            Dim VtgCreate As New StreamWriter(txtLocation.Text & "iPod_Control\Device\_show_voltage")
            VtgCreate.Write("")
            VtgCreate.Close()
            ChkStatus(1)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.OKOnly + MsgBoxStyle.Exclamation, ex.Source)
        End Try
    End Sub

    ''' <summary>
    ''' File.Delete does not throw for a file that is already absent, so removing a flag that was
    ''' never set still reports success through ChkStatus(2).
    ''' </summary>
    Public Sub DeleteVoltage()
        Try
            File.Delete(txtLocation.Text & "iPod_Control\Device\_show_voltage")
            ChkStatus(2)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.OKOnly + MsgBoxStyle.Exclamation, ex.Source)
        End Try
    End Sub

    ''' <summary>
    ''' Same create pattern as CreateVoltage, for the deep-sleep flag confirmed by ChkStatus code 3.
    ''' </summary>
    Public Sub CreateSleep()
        Try
            Dim SleepCreate As New StreamWriter(txtLocation.Text & "iPod_Control\Device\_short_deepsleep")
            SleepCreate.Write("")
            SleepCreate.Close()
            ChkStatus(3)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.OKOnly + MsgBoxStyle.Exclamation, ex.Source)
        End Try
    End Sub

    ''' <summary>
    ''' With no Try here, an exception goes to the caller. When called from DoHacks, its Catch shows
    ''' the message, and the steps after this one are skipped.
    ''' </summary>
    Public Sub DeleteSleep()
        File.Delete(txtLocation.Text & "iPod_Control\Device\_short_deepsleep")
        ChkStatus(4)
    End Sub

    ''' <summary>
    ''' Creating this flag is logged as disabling the cache, and deleting it (DeleteCache, code 6)
    ''' as enabling it, so code 5 confirms it is present.
    ''' </summary>
    Public Sub CreateCache()
        Try
            Dim CacheCreate As New StreamWriter(txtLocation.Text & "iPod_Control\Device\_disable_cache")
            CacheCreate.Write("")
            CacheCreate.Close()
            ChkStatus(5)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.OKOnly + MsgBoxStyle.Exclamation, ex.Source)
        End Try
    End Sub

    Public Sub DeleteCache()
        Try
            File.Delete(txtLocation.Text & "iPod_Control\Device\_disable_cache")
            ChkStatus(6)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.OKOnly + MsgBoxStyle.Exclamation, ex.Source)
        End Try
    End Sub

    ''' <summary>
    ''' Same create pattern, for the speed flag confirmed by ChkStatus code 7.
    ''' </summary>
    Public Sub CreateSpeed()
        Try
            Dim SpdCreate As New StreamWriter(txtLocation.Text & "iPod_Control\Device\_show_speed")
            SpdCreate.Write("")
            SpdCreate.Close()
            ChkStatus(7)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.OKOnly + MsgBoxStyle.Exclamation, ex.Source)
        End Try
    End Sub

    Public Sub DeleteSpeed()
        Try
            File.Delete(txtLocation.Text & "iPod_Control\Device\_show_speed")
            ChkStatus(8)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.OKOnly + MsgBoxStyle.Exclamation, ex.Source)
        End Try
    End Sub

    ''' <summary>
    ''' Applies the mode chosen by Check. A value of 1 with chkEnable ticked creates all four flags,
    ''' 0 with chkDisable ticked deletes all four, and 3 makes each flag follow its own checkbox.
    ''' Any other Check value changes nothing. Every step except DeleteSleep catches its own errors,
    ''' so a failure in one of them does not stop the remaining steps.
    ''' </summary>
    Public Sub DoHacks()
        CPU = txtLocation.Text & "iPod_Control\Device\_show_speed"
        Voltage = txtLocation.Text & "iPod_Control\Device\_show_voltage"
        Cache = txtLocation.Text & "iPod_Control\Device\_disable_cache"
        Sleep = txtLocation.Text & "iPod_Control\Device\_short_deepsleep"
        Try
            ' With a root such as "E:\", this tests "E:\iPod_Control\Device\". If the player was
            ' removed since detection, the folder is gone and nothing is written.
            If Not Directory.Exists(txtLocation.Text & "iPod_Control\Device\") Then
                MsgBox("Your iPod has been disconnected or isn't function properly. Please re-connect and try again.", MsgBoxStyle.OKOnly + MsgBoxStyle.Information, "Not Working.")
                Exit Sub
            Else
                ' The Checked test repeats the condition under which chkEnable_CheckedChanged set
                ' Check to 1.
                If Check = 1 Then
                    If chkEnable.Checked = True Then
                        CreateVoltage()
                        CreateSleep()
                        CreateCache()
                        CreateSpeed()
                    End If
                End If
                ' Check is 0 only after chkDisable was ticked, and while it is, chkEnable stays
                ' disabled, so the create-all mode cannot be picked at the same time.
                If Check = 0 Then
                    If chkDisable.Checked = True Then
                        DeleteVoltage()
                        DeleteSleep()
                        DeleteCache()
                        DeleteSpeed()
                    End If
                End If
                ' Check becomes 3 when either all-or-nothing box is unticked. Each feature is then
                ' created or deleted to match its box; for example, only chkSleep ticked creates
                ' the sleep flag and deletes the other three.
                If Check = 3 Then
                    If chkVoltage.Checked = True Then
                        CreateVoltage()
                    Else
                        DeleteVoltage()
                    End If
                    If chkSleep.Checked = True Then
                        CreateSleep()
                    Else
                        DeleteSleep()
                    End If
                    If chkCache.Checked = True Then
                        CreateCache()
                    Else
                        DeleteCache()
                    End If
                    If chkSpeed.Checked = True Then
                        CreateSpeed()
                    Else
                        DeleteSpeed()
                    End If
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.OKOnly + MsgBoxStyle.Exclamation, ex.Source)
        End Try
    End Sub

    ''' <summary>
    ''' Besides answering, each of the four Exists functions refreshes its shared path variable from
    ''' txtLocation.Text. With an empty location, the path is relative to the current directory.
    ''' </summary>
    Public Function SleepExists() As Boolean
        Sleep = txtLocation.Text & "iPod_Control\Device\_short_deepsleep"
        If File.Exists(Sleep) Then
            Return True
        Else
            Return False
        End If
    End Function

    Public Function CacheExists() As Boolean
        Cache = txtLocation.Text & "iPod_Control\Device\_disable_cache"
        If File.Exists(Cache) Then
            Return True
        Else
            Return False
        End If
    End Function

    Public Function CPUExists() As Boolean
        CPU = txtLocation.Text & "iPod_Control\Device\_show_speed"
        If File.Exists(CPU) Then
            Return True
        Else
            Return False
        End If
    End Function

    Public Function VoltageExists() As Boolean
        Voltage = txtLocation.Text & "iPod_Control\Device\_show_voltage"
        If File.Exists(Voltage) Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Connection here means only that a root has been recorded in txtLocation.Text; the drive
    ''' itself is not touched.
    ''' </summary>
    Public Function iPodConnected() As Boolean
        If txtLocation.Text <> "" Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Called after each successful detection, so the marker tracks the recorded root.
    ''' </summary>
    Public Sub CheckIfConnected()
        If iPodConnected() = True Then
            ' An "X" marks a detected player.
            stsConnected.Text = "X"
        Else
            stsConnected.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Syncs the four feature checkboxes to the flag files on the player and counts them. With only
    ''' the sleep and cache flags present, two boxes are ticked and the panel reads "2 Of 4 Hacks
    ''' Applied". Applied is untyped, so it is an Object that holds the integer sum.
    ''' </summary>
    Public Sub CheckForHacks()
        Dim Applied
        Applied = 0
        If SleepExists() Then
            chkSleep.Checked = True
            Applied = Applied + 1
        Else
            chkSleep.Checked = False
        End If
        If CPUExists() Then
            chkSpeed.Checked = True
            Applied = Applied + 1
        Else
            chkSpeed.Checked = False
        End If
        If CacheExists() Then
            chkCache.Checked = True
            Applied = Applied + 1
        Else
            chkCache.Checked = False
        End If
        If VoltageExists() Then
            chkVoltage.Checked = True
            Applied = Applied + 1
        Else
            chkVoltage.Checked = False
        End If
        stsHacksApplied.Text = Applied & " Of 4 Hacks Applied"
        lstLog.Items.Add(Time & " - Detected iPod Hacks")
        WriteLog(Time & " - Detected/Checked for iPod Hacks.")
    End Sub

    ''' <summary>
    ''' Counts like CheckForHacks, but it only unticks boxes whose flag is missing and never ticks
    ''' any. After DoHacks, a step whose create failed shows as an unticked box: if only the cache
    ''' flag could not be made, chkCache is cleared and the panel reads "3 Of 4 Hacks Applied". It
    ''' writes nothing to lstLog.
    ''' </summary>
    Public Sub Count()
        Dim Applied
        Applied = 0
        If SleepExists() Then
            Applied = Applied + 1
        Else
            chkSleep.Checked = False
        End If
        If CPUExists() Then
            Applied = Applied + 1
        Else
            chkSpeed.Checked = False
        End If
        If CacheExists() Then
            Applied = Applied + 1
        Else
            chkCache.Checked = False
        End If
        If VoltageExists() Then
            Applied = Applied + 1
        Else
            chkVoltage.Checked = False
        End If
        stsHacksApplied.Text = Applied & " Of 4 Hacks Applied"
        WriteLog(Time & " - Counted iPod Hacks.")
    End Sub

    ''' <summary>
    ''' Called by GetPodInfo after the information file is loaded; it only forwards to
    ''' CheckForHacks.
    ''' </summary>
    Public Sub iPodStatus()
        CheckForHacks()
    End Sub

    ''' <summary>
    ''' Scans only when no root is recorded. Otherwise it asks, and a Yes runs Detect_iPod2, the
    ''' same scan without this guard. The first drive holding SysInfo is recorded and listed in
    ''' lbMulti, and its information, space and connected marker are loaded. A second match makes
    ''' Multi() True: the user is warned, the form is disposed and the scan stops.
    ''' </summary>
    Public Sub Detect_iPod()
        ' OneDrive holds each drive string as an Object, and & turns it back into text for the
        ' paths.
        Dim OneDrive As Object
        If txtLocation.Text = "" Then
            Try
                ' Clearing lbMulti first lets Multi() count only the drives found in this scan.
                lbMulti.Items.Clear()
                Dim DriveArray As String() = Directory.GetLogicalDrives
                For Each OneDrive In DriveArray
                    ' GetLogicalDrives returns roots that end in a separator, such as "E:\". This
                    ' test therefore checks "E:\iPod_Control\Device\SysInfo", and only drives
                    ' holding a SysInfo file count as a player.
                    If File.Exists(OneDrive & "iPod_Control\Device\SysInfo") Then
                        If Multi() Then
                            MsgBox("There is more than one iPod connected. Please remove one and try again.", MsgBoxStyle.OKOnly + MsgBoxStyle.Exclamation, "Multiple iPods")
                            WriteLog(Time & " - More than one iPod connected.")
                            Dispose()
                            Exit Sub
                        Else
                            lbMulti.Items.Add(OneDrive)
                            txtLocation.Text = OneDrive
                            stsLocation.Text = "iPod Found At: " & OneDrive
                            WriteLog(Time & " - Found iPod at: " & OneDrive)
                            ' GetPodInfo fills rtbInformation and the feature checkboxes only when
                            ' LoadInfo() returns True; the space and connection panels are updated
                            ' either way.
                            If LoadInfo() = True Then
                                GetPodInfo()
                            End If
                            GetSpaces()
                            CheckIfConnected()
                            lstLog.Items.Add(Time & " - iPod Found At: " & OneDrive)
                        End If
                    End If
                Next OneDrive
                ' No drive matched, so every status panel says so; in this branch txtLocation.Text
                ' is still empty.
                If lbMulti.Items.Count = 0 Then
                    stsLocation.Text = "No iPod Found"
                    stsSongs.Text = "No iPod Found"
                    stsHacksApplied.Text = "No iPod Found"
                    stsTotal.Text = "No iPod Found"
                    stsFree.Text = "No iPod Found"
                    lstLog.Items.Add(Time & " - No iPod Connected!")
                End If
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.OKOnly + MsgBoxStyle.Information, ex.Source)
            End Try
        ElseIf txtLocation.Text <> "" Then
            Result = MsgBox("An iPod is already connected! Are you sure you want to continue?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Continue?")
            ' Any answer but Yes keeps the current drive and skips the rescan.
            If Result = MsgBoxResult.Yes Then
                Detect_iPod2()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Forced rescan used when a root is already recorded. Unlike Detect_iPod, it also passes the
    ''' no-player case to WriteLog.
    ''' </summary>
    Public Sub Detect_iPod2()
        Dim OneDrive As Object
        Try
            lbMulti.Items.Clear()
            Dim DriveArray As String() = Directory.GetLogicalDrives
            For Each OneDrive In DriveArray
                If File.Exists(OneDrive & "iPod_Control\Device\SysInfo") Then
                    If Multi() Then
                        MsgBox("There is more than one iPod connected. Please remove one and try again.", MsgBoxStyle.OKOnly + MsgBoxStyle.Exclamation, "Multiple iPods")
                        WriteLog(Time & " - More than one iPod connected.")
                        Dispose()
                        Exit Sub
                    Else
                        lbMulti.Items.Add(OneDrive)
                        txtLocation.Text = OneDrive
                        stsLocation.Text = "iPod Found At: " & OneDrive
                        WriteLog(Time & " - Found iPod at: " & OneDrive)
                        If LoadInfo() = True Then
                            GetPodInfo()
                        End If
                        GetSpaces()
                        CheckIfConnected()
                        lstLog.Items.Add(Time & " - iPod Found At: " & OneDrive)
                    End If
                End If
            Next OneDrive
            If lbMulti.Items.Count = 0 Then
                stsLocation.Text = "No iPod Found"
                stsSongs.Text = "No iPod Found"
                stsHacksApplied.Text = "No iPod Found"
                stsTotal.Text = "No iPod Found"
                stsFree.Text = "No iPod Found"
                lstLog.Items.Add(Time & " - No iPod Connected!")
                WriteLog(Time & " - No iPod Found.")
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.OKOnly + MsgBoxStyle.Information, ex.Source)
        End Try
    End Sub

    ''' <summary>
    ''' Needs a recorded root. It loads SysInfo into rtbInformation as plain text, the same text
    ''' btnSaveInfo writes back. It then refreshes the checkboxes through iPodStatus, even when
    ''' SysInfo was missing.
    ''' </summary>
    Public Sub GetPodInfo()
        Try
            If iPodConnected() = True Then
                If File.Exists(txtLocation.Text & "iPod_Control\Device\SysInfo") Then
                    rtbInformation.LoadFile(txtLocation.Text & "iPod_Control\Device\SysInfo", RichTextBoxStreamType.PlainText)
                    WriteLog(Time & " - Loaded iPod information file from iPod found at: " & txtLocation.Text)
                Else
                    MsgBox("Your iPod Information File Doesn't Exist!", MsgBoxStyle.OKOnly + MsgBoxStyle.Exclamation, "SysInfo Missing!")
                    WriteLog(Time & " - iPod information file found missing.")
                End If
                iPodStatus()
            Else
                MsgBox("You iPod must be connected and detected first!", MsgBoxStyle.OKOnly + MsgBoxStyle.Information, "Not Connected!")
                WriteLog(Time & " - iPod not connected or detected error.")
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.OKOnly + MsgBoxStyle.Information, ex.Source)
        End Try
    End Sub

    ''' <summary>
    ''' Each getter result is divided by 1024, labelled GB and formatted with grouping and two
    ''' decimals: 20480 gives "20.00 GB" and 1536 gives "1.50 GB". Both getters are called again for
    ''' the two log lines rather than reusing the first values.
    ''' </summary>
    Public Sub GetSpaces()
        Try
            stsTotal.Text = "Total Space: " & Format(GetTotalSpace(txtLocation.Text) / 1024, "###,###,##0.00") & " GB"
            stsFree.Text = "Free Space: " & Format(GetFreeSpace(txtLocation.Text) / 1024, "###,###,##0.00") & " GB"
            lstLog.Items.Add(Time & " - Total Space: " & Format(GetTotalSpace(txtLocation.Text) / 1024, "###,###,##0.00") & " GB")
            lstLog.Items.Add(Time & " - Free Space: " & Format(GetFreeSpace(txtLocation.Text) / 1024, "###,###,##0.00") & " GB")
            WriteLog(Time & " - Got HDD Space details from iPod located at: " & txtLocation.Text)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.OKOnly + MsgBoxStyle.Information, ex.Source)
        End Try
    End Sub

    ''' <summary>
    ''' Only the on-screen lstLog is emptied; the clearing itself is still passed to WriteLog.
    ''' </summary>
    Public Sub ClearLog()
        Result = MsgBox("Are you sure you want to clear the log?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Clear Log?")
        If Result = MsgBoxResult.Yes Then
            lstLog.Items.Clear()
            WriteLog(Time & " - Cleared the podHack log.")
        End If
    End Sub

    ''' <summary>
    ''' Only a Yes exits. WriteLog records the exit before Tray is disposed, and Application.Exit
    ''' closes the forms.
    ''' </summary>
    Public Sub ExitApp()
        Result = MsgBox("Are you sure you want to exit podHack?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Exit?")
        If Result = MsgBoxResult.Yes Then
            WriteLog(Time & " - Exited podHack v2.")
            Tray.Dispose()
            Application.Exit()
            Tray.Dispose()
        End If
    End Sub

    Public Sub ViewMusic()
        MsgBox("This feature is not complete yet. Sorry.", MsgBoxStyle.OKOnly + MsgBoxStyle.Information, "Not Finished")
    End Sub

    ''' <summary>
    ''' Order matters, because Count reads the flag files that DoHacks has just created or deleted.
    ''' It is reached from the toolbar, btnApply and the File menu.
    ''' </summary>
    Public Sub ApplyHacks()
        DoHacks()
        Count()
    End Sub

    ''' <summary>
    ''' Shown by the checkbox hover handlers when a description file in the Info folder is missing.
    ''' </summary>
    Public Sub ShowErrMsg()
        MsgBox("Your information files are missing! Please re-install them and try again!", MsgBoxStyle.OKOnly + MsgBoxStyle.Exclamation, "Not Found")
        WriteLog(Time & " - Detected information files to be missing.")
    End Sub

    Private Sub mnuFileDetect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFileDetect.Click
        Detect_iPod()
    End Sub

    Private Sub btnClearLog_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClearLog.Click
        ClearLog()
    End Sub

    Private Sub mnuFileExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFileExit.Click
        ExitApp()
    End Sub

    Private Sub mnuCtxExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCtxExit.Click
        ExitApp()
    End Sub

    ''' <summary>
    ''' Dispatches on the clicked button's position in ToolBar.Buttons, so adding or reordering
    ''' buttons changes which action runs. Positions 3 and 7 have no case and do nothing.
    ''' </summary>
    Private Sub ToolBar_ButtonClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles ToolBar.ButtonClick
        Select Case ToolBar.Buttons.IndexOf(e.Button)
            Case 0
                Detect_iPod()
            Case 1
                ApplyHacks()
            Case 2
                ViewMusic()
            Case 4
                ShowUpdates()
            Case 5
                ShowNews()
            Case 6
                ShowAbout()
            Case 8
                ExitApp()
        End Select
    End Sub

    Private Sub mnuFileMusic_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFileMusic.Click
        ViewMusic()
    End Sub

    Private Sub btnApply_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnApply.Click
        ApplyHacks()
    End Sub

    Private Sub mnuFileApply_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFileApply.Click
        ApplyHacks()
    End Sub

    ''' <summary>
    ''' SaveSettings runs first, before detection and before the Version setting is read for the
    ''' label. Detection runs only when CheckForIpod() returns True; otherwise every panel shows the
    ''' not-found text.
    ''' </summary>
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        SaveSettings()
        If CheckForIpod() = True Then
            Detect_iPod()
        Else
            stsLocation.Text = "No iPod Found!"
            stsSongs.Text = "No iPod Found!"
            stsHacksApplied.Text = "No iPod Found!"
            stsTotal.Text = "No iPod Found!"
            stsFree.Text = "No iPod Found!"
        End If
        ' The update check runs at startup only when CheckOnStart() allows it. Its result appears
        ' only in the news panel, stsNews.
        If CheckOnStart() Then
            If CheckUpdate() Then
                stsNews.Text = "News: New Version Available!"
            Else
                stsNews.Text = "News: No New Version Available!"
            End If
        End If
        stsVerInfo.Text = "Version " & GetSetting("podHack", "Options", "Version", "")
    End Sub

    ''' <summary>
    ''' Ticking chkEnable locks the four feature boxes and chkDisable and sets Check to 1, the
    ''' create-all mode of DoHacks. Unticking unlocks them and sets Check to 3, the per-box mode.
    ''' Because each all-or-nothing box disables the other while ticked, only one of them can be
    ''' ticked at a time.
    ''' </summary>
    Private Sub chkEnable_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkEnable.CheckedChanged
        If chkEnable.Checked = True Then
            chkVoltage.Enabled = False
            chkSpeed.Enabled = False
            chkCache.Enabled = False
            chkSleep.Enabled = False
            chkDisable.Enabled = False
            Check = 1
        Else
            chkVoltage.Enabled = True
            chkSpeed.Enabled = True
            chkCache.Enabled = True
            chkSleep.Enabled = True
            chkDisable.Enabled = True
            Check = 3
        End If
    End Sub

    ''' <summary>
    ''' Mirror of chkEnable_CheckedChanged: ticking sets Check to 0, the delete-all mode, and locks
    ''' the other boxes, while unticking returns Check to 3.
    ''' </summary>
    Private Sub chkDisable_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkDisable.CheckedChanged
        If chkDisable.Checked = False Then
            chkVoltage.Enabled = True
            chkSpeed.Enabled = True
            chkCache.Enabled = True
            chkSleep.Enabled = True
            chkEnable.Enabled = True
            Check = 3
        Else
            chkVoltage.Enabled = False
            chkSpeed.Enabled = False
            chkCache.Enabled = False
            chkSleep.Enabled = False
            chkEnable.Enabled = False
            Check = 0
        End If
    End Sub

    ''' <summary>
    ''' Hides the form instead of minimising it; ShowHack, from the tray, brings it back.
    ''' </summary>
    Private Sub btnMinimise_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMinimise.Click
        Me.Hide()
    End Sub

    Private Sub mnuCtxShow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCtxShow.Click
        ShowHack()
    End Sub

    ''' <summary>
    ''' Writes rtbInformation back over SysInfo on the player. An empty box is refused, so an
    ''' unloaded box cannot overwrite the file with nothing. StreamWriter truncates the existing
    ''' file, and the inner Finally closes it even if Write fails. The outer Catch shows any error
    ''' and skips the two log lines inside the Try.
    ''' </summary>
    Private Sub btnSaveInfo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveInfo.Click
        Dim InfoWriter As StreamWriter
        If iPodConnected() = True Then
            If rtbInformation.Text = "" Then
                MsgBox("Please load the information file first!", MsgBoxStyle.OKOnly + MsgBoxStyle.Exclamation, "Could Cause Serious Damage!")
            Else
                Try
                    InfoWriter = New StreamWriter(txtLocation.Text & "iPod_Control\Device\SysInfo")
                    Try
                        InfoWriter.Write(rtbInformation.Text)
                    Finally
                        InfoWriter.Close()
                    End Try
                    lstLog.Items.Add(Time & " - Saved SysInfo to iPod.")
                    WriteLog(Time & " - Saved changed settings to iPod.")
                Catch ex As Exception
                    MsgBox(ex.Message, MsgBoxStyle.OKOnly + MsgBoxStyle.Information, ex.Source)
                End Try
            End If
        Else
            MsgBox("You iPod must be connected and detected first!", MsgBoxStyle.OKOnly + MsgBoxStyle.Information, "Not Connected!")
            WriteLog(Time & " - Found iPod not connected or detected.")
        End If
        WriteLog(Time & " - Enabled checking for updates on start-up.")
    End Sub

    ''' <summary>
    ''' Reloads SysInfo from the player, replacing any unsaved edits in rtbInformation.
    ''' </summary>
    Private Sub btnReload_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReload.Click
        If iPodConnected() = True Then
            rtbInformation.Text = ""
            rtbInformation.LoadFile(txtLocation.Text & "iPod_Control\Device\SysInfo", RichTextBoxStreamType.PlainText)
            lstLog.Items.Add(Time & " - Reloaded iPod Information.")
            WriteLog(Time & " - Reloaded/Retrieved iPod information.")
        Else
            MsgBox("You iPod must be connected and detected first!", MsgBoxStyle.OKOnly + MsgBoxStyle.Information, "Not Connected!")
            WriteLog(Time & " - Found iPod not connected or detected.")
        End If
    End Sub

    Private Sub mnuLocalHelpOpen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuLocalHelpOpen.Click
        GetHelp()
    End Sub

    Private Sub mnuHelpNews_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuHelpNews.Click
        ShowNews()
    End Sub

    Private Sub mnuHelpAbout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuHelpAbout.Click
        ShowAbout()
    End Sub

    Private Sub mnuCtxNews_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCtxNews.Click
        ShowNews()
    End Sub

    Private Sub mnuCtxAbout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCtxAbout.Click
        ShowAbout()
    End Sub

    Private Sub mnuHelpUpdates_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuHelpUpdates.Click
        ShowUpdates()
    End Sub

    Private Sub mnuCtxUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCtxUpdate.Click
        ShowUpdates()
    End Sub

    Private Sub mnuHelpOptions_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuHelpOptions.Click
        ShowOptions()
    End Sub

    Private Sub mnuCtxOptions_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCtxOptions.Click
        ShowOptions()
    End Sub

    Private Sub Tray_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tray.DoubleClick
        ShowHack()
    End Sub

    ''' <summary>
    ''' MouseMove fires repeatedly while the pointer is over the box, so the description is re-read
    ''' on each move. The file is set read-only before it is loaded; if it is missing, ShowErrMsg
    ''' runs instead.
    ''' </summary>
    Private Sub chkVoltage_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles chkVoltage.MouseMove
        If File.Exists(Application.StartupPath & "\Info\Voltage.dat") Then
            File.SetAttributes(Application.StartupPath & "\Info\Voltage.dat", FileAttributes.ReadOnly)
            rtbHackInfo.LoadFile(Application.StartupPath & "\Info\Voltage.dat", RichTextBoxStreamType.PlainText)
        Else
            ShowErrMsg()
        End If
    End Sub

    ''' <summary>
    ''' Same as chkVoltage_MouseMove, with Cache.dat.
    ''' </summary>
    Private Sub chkCache_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles chkCache.MouseMove
        If File.Exists(Application.StartupPath & "\Info\Cache.dat") Then
            File.SetAttributes(Application.StartupPath & "\Info\Cache.dat", FileAttributes.ReadOnly)
            rtbHackInfo.LoadFile(Application.StartupPath & "\Info\Cache.dat", RichTextBoxStreamType.PlainText)
        Else
            ShowErrMsg()
        End If
    End Sub

    ''' <summary>
    ''' Same as chkVoltage_MouseMove, with Speed.dat.
    ''' </summary>
    Private Sub chkSpeed_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles chkSpeed.MouseMove
        If File.Exists(Application.StartupPath & "\Info\Speed.dat") Then
            File.SetAttributes(Application.StartupPath & "\Info\Speed.dat", FileAttributes.ReadOnly)
            rtbHackInfo.LoadFile(Application.StartupPath & "\Info\Speed.dat", RichTextBoxStreamType.PlainText)
        Else
            ShowErrMsg()
        End If
    End Sub

    ''' <summary>
    ''' Same as chkVoltage_MouseMove, with DeepSleep.dat.
    ''' </summary>
    Private Sub chkSleep_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles chkSleep.MouseMove
        If File.Exists(Application.StartupPath & "\Info\DeepSleep.dat") Then
            File.SetAttributes(Application.StartupPath & "\Info\DeepSleep.dat", FileAttributes.ReadOnly)
            rtbHackInfo.LoadFile(Application.StartupPath & "\Info\DeepSleep.dat", RichTextBoxStreamType.PlainText)
        Else
            ShowErrMsg()
        End If
    End Sub

    Private Sub mnuHelpSupported_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuHelpSupported.Click
        ShowSupport()
    End Sub

    ''' <summary>
    ''' The all-or-nothing boxes show fixed text rather than a file, so they need nothing from the
    ''' Info folder.
    ''' </summary>
    Private Sub chkEnable_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles chkEnable.MouseMove
        rtbHackInfo.Text = "Enabling this will apply all the hacks to your iPod."
    End Sub

    Private Sub chkDisable_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles chkDisable.MouseMove
        rtbHackInfo.Text = "Enabling this will remove all the hacks from your iPod."
    End Sub
End Class
