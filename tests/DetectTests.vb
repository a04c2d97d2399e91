Imports System.IO

''' <summary>
''' Mono lists one drive, "/", so the stand-in iPod is plugged in as /iPod_Control/Device/SysInfo.
''' </summary>
Public Class DetectTests
    Implements IDisposable

    ''' <summary>
    ''' Every plug-in test writes and asserts against this file, and Dispose deletes its whole tree
    ''' so the next test starts with no device present.
    ''' </summary>
    Private Const SysInfo As String = "/iPod_Control/Device/SysInfo"

    ''' <summary>
    ''' xUnit builds a fresh instance for each test, so this runs before every test; a "0" keeps
    ''' Detect from loading the information file unless a test sets "1" itself, as the load test
    ''' does.
    ''' </summary>
    Public Sub New()
        SaveSetting("podHack", "Options", "LoadInfoOnStartup", "0")
    End Sub

    ''' <summary>
    ''' Writes two LF-separated lines, which later tests compare with the editor's first two lines.
    ''' </summary>
    Private Shared Sub PlugIn()
        Directory.CreateDirectory("/iPod_Control/Device")
        File.WriteAllText(SysInfo, "ModelNumStr: xA1234" & vbLf & "visibleBuildID: 0x01108000" & vbLf)
    End Sub

    ''' <summary>
    ''' Runs after each test, pass or fail: the recursive delete removes any marker files too, and
    ''' resetting the setting stops a test's "1" from reaching the next test.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        If Directory.Exists("/iPod_Control") Then Directory.Delete("/iPod_Control", True)
        SaveSetting("podHack", "Options", "LoadInfoOnStartup", "0")
    End Sub

    ''' <summary>
    ''' Takes the text after the first colon, drops "GB" and parses it; "Total Space: 12.34 GB"
    ''' gives " 12.34 " and then 12.34.
    ''' </summary>
    Private Shared Function Gigabytes(ByVal Panel As String) As Double
        Return CDbl(Panel.Split(":"c)(1).Replace("GB", "").Trim())
    End Function

    <Fact>
    Public Sub DetectFindsTheIpodAndShowsItsSpace()
        PlugIn()
        Using Main As New Form1()
            Main.Show()
            Main.mnuFileDetect.PerformClick()
            Dim Drive As New DriveInfo("/")
            Assert.Equal("/", Main.txtLocation.Text)
            Assert.Equal("iPod Found At: /", Main.Status.Panels(0).Text)
            Assert.Equal("X", Main.Status.Panels(4).Text)
            Assert.StartsWith("Total Space: ", Main.Status2.Panels(0).Text)
            Assert.StartsWith("Free Space: ", Main.Status2.Panels(1).Text)
            ' The panel must show total size in binary gigabytes within 0.01: 500107862016 bytes /
            ' 1024^3 is about 465.76.
            Assert.InRange(Gigabytes(Main.Status2.Panels(0).Text), Drive.TotalSize / 1024 ^ 3 - 0.01, Drive.TotalSize / 1024 ^ 3 + 0.01)
            ' The window runs from space available to this process up to all free space plus 0.05
            ' GB, so the panel may show either figure.
            Assert.InRange(Gigabytes(Main.Status2.Panels(1).Text), Drive.AvailableFreeSpace / 1024 ^ 3 - 0.01, Drive.TotalFreeSpace / 1024 ^ 3 + 0.05)
        End Using
    End Sub

    <Fact>
    Public Sub DetectWithoutIpodSaysNoneFoundAndAsksBeforeScanningAgain()
        Using Main As New Form1()
            Main.Show()
            Main.mnuFileDetect.PerformClick()
            Assert.Equal("No iPod Found", Main.Status.Panels(0).Text)
            Assert.Equal("No iPod Found", Main.Status2.Panels(0).Text)
            PlugIn()
            Main.mnuFileDetect.PerformClick()
            Assert.Equal("iPod Found At: /", Main.Status.Panels(0).Text)
            ' Removing the folder after a successful Detect makes the next Detect ask "Continue?"
            ' before it scans again.
            Directory.Delete("/iPod_Control", True)
            ' The box is modal and PerformClick returns only once it closes, so the answer must be
            ' armed before the click.
            Answer("No")
            Main.mnuFileDetect.PerformClick()
            Assert.Equal("Continue?", Caption)
            ' Answering No leaves the earlier detection result in place.
            Assert.Equal("iPod Found At: /", Main.Status.Panels(0).Text)
            Answer("Yes")
            Main.mnuFileDetect.PerformClick()
            Assert.Equal("No iPod Found", Main.Status.Panels(0).Text)
        End Using
    End Sub

    <Fact>
    Public Sub DetectWithLoadInfoLoadsSysInfoAndTicksPresentHacks()
        PlugIn()
        ' Only the voltage marker exists, so after Detect only the voltage box may be ticked.
        File.WriteAllText("/iPod_Control/Device/_show_voltage", "")
        SaveSetting("podHack", "Options", "LoadInfoOnStartup", "1")
        Using Main As New Form1()
            Main.Show()
            Main.mnuFileDetect.PerformClick()
            ' Take(2) compares just the file's two lines with the start of the editor.
            Assert.Equal({"ModelNumStr: xA1234", "visibleBuildID: 0x01108000"}, Main.rtbInformation.Lines.Take(2))
            Assert.Equal({True, False, False, False}, {Main.chkVoltage.Checked, Main.chkCache.Checked, Main.chkSpeed.Checked, Main.chkSleep.Checked})
        End Using
    End Sub

    <Fact>
    Public Sub SaveWritesSysInfoAndReloadReadsItBackLineForLine()
        PlugIn()
        Using Main As New Form1()
            Main.Show()
            Main.mnuFileDetect.PerformClick()
            ' The editor text uses LF, and the check below expects the file to hold exactly this
            ' text, with no line-ending change and no trailing newline.
            Main.rtbInformation.Text = "ModelNumStr: xB5678" & vbLf & "visibleBuildID: 0x02008000"
            Main.btnSaveInfo.PerformClick()
            Assert.Equal("ModelNumStr: xB5678" & vbLf & "visibleBuildID: 0x02008000", File.ReadAllText(SysInfo))
            ' Overwriting the editor first proves that Reload takes its text from the file.
            Main.rtbInformation.Text = "edited"
            Main.btnReload.PerformClick()
            Assert.Equal({"ModelNumStr: xB5678", "visibleBuildID: 0x02008000"}, Main.rtbInformation.Lines.Take(2))
        End Using
    End Sub

    <Fact>
    Public Sub SaveRefusesAnEmptyEditorAndAnUndetectedIpod()
        PlugIn()
        Using Main As New Form1()
            Main.Show()
            ' Saving before any Detect must be refused with a "Not Connected!" box.
            Answer("OK")
            Main.btnSaveInfo.PerformClick()
            Assert.Equal("Not Connected!", Caption)
            ' With LoadInfoOnStartup at "0", Detect leaves the editor empty, so the next Save must
            ' refuse and the file must keep its first line.
            Main.mnuFileDetect.PerformClick()
            Answer("OK")
            Main.btnSaveInfo.PerformClick()
            Assert.Equal("Could Cause Serious Damage!", Caption)
            Assert.StartsWith("ModelNumStr: xA1234", File.ReadAllText(SysInfo))
        End Using
    End Sub
End Class
