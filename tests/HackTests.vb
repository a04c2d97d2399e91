Imports System.IO

''' <summary>
''' Each test points the main window at a new temporary folder through txtLocation, sets check
''' boxes, and reads the result from the marker files, the status bar and the log list.
''' </summary>
Public Class HackTests
    ''' <summary>
    ''' Present reports found names in this order, so expected strings must list them the same way.
    ''' </summary>
    Private Shared ReadOnly Markers As String() = {"_show_voltage", "_short_deepsleep", "_disable_cache", "_show_speed"}

    ''' <summary>
    ''' A stand-in drive root whose path ends in a separator, as "E:\" does, with its Device folder.
    ''' </summary>
    Private Shared Function NewRoot(ByVal WithDevice As Boolean) As String
        ' A random folder keeps tests apart. The trailing separator lets Root & "iPod_Control/..."
        ' join without an extra separator.
        Dim Root As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName()) & Path.DirectorySeparatorChar
        Directory.CreateDirectory(Root)
        If WithDevice Then Directory.CreateDirectory(Root & "iPod_Control/Device")
        Return Root
    End Function

    ''' <summary>
    ''' With only _show_voltage and _disable_cache present this returns
    ''' "_show_voltage,_disable_cache"; with none it returns "".
    ''' </summary>
    Private Shared Function Present(ByVal Root As String) As String
        Return String.Join(",", Array.FindAll(Markers, Function(Name) File.Exists(Root & "iPod_Control/Device/" & Name)))
    End Function

    <Fact>
    Public Sub ApplyCreatesTickedAndDeletesUntickedMarkers()
        Dim Root As String = NewRoot(True)
        ' Speed is left unticked, so Apply must delete this marker.
        File.WriteAllText(Root & "iPod_Control/Device/_show_speed", "")
        Using Main As New Form1()
            Main.Show()
            Main.txtLocation.Text = Root
            Main.chkVoltage.Checked = True
            Main.chkCache.Checked = True
            Main.btnApply.PerformClick()
            Assert.Equal("_show_voltage,_disable_cache", Present(Root))
            ' Panel 2 counts markers now present out of four.
            Assert.Equal("2 Of 4 Hacks Applied", Main.Status.Panels(2).Text)
            Dim Lines As New List(Of String)
            For Each Item As ListViewItem In Main.lstLog.Items
                ' Keeps the text after the first " - "; the four entries follow box order and
                ' report Success for both creates and deletes.
                Lines.Add(Item.Text.Substring(Item.Text.IndexOf(" - ") + 3))
            Next
            Assert.Equal({"Show Voltage: Success!", "De-Activate Deep Sleep: Success!", "Disable Cache: Success!", "Hide CPU Speed: Success!"}, Lines)
        End Using
    End Sub

    <Fact>
    Public Sub EnableAllCreatesAndDisableAllDeletesEveryMarker()
        Dim Root As String = NewRoot(True)
        Using Main As New Form1()
            Main.Show()
            Main.txtLocation.Text = Root
            ' chkEnable acts on all four markers whatever the single boxes show; the menu item
            ' takes the same path as btnApply.
            Main.chkEnable.Checked = True
            Main.mnuFileApply.PerformClick()
            Assert.Equal(String.Join(",", Markers), Present(Root))
            Assert.Equal("4 Of 4 Hacks Applied", Main.Status.Panels(2).Text)
            Main.chkEnable.Checked = False
            Main.chkDisable.Checked = True
            Main.btnApply.PerformClick()
            Assert.Equal("", Present(Root))
            Assert.Equal("0 Of 4 Hacks Applied", Main.Status.Panels(2).Text)
        End Using
    End Sub

    <Fact>
    Public Sub ApplyWritesNothingWithoutTheDeviceFolder()
        ' Without the Device folder Apply must show "Not Working." and create nothing, not even
        ' iPod_Control.
        Dim Root As String = NewRoot(False)
        Using Main As New Form1()
            Main.Show()
            Main.txtLocation.Text = Root
            Main.chkVoltage.Checked = True
            Answer("OK")
            Main.btnApply.PerformClick()
            Assert.Equal("Not Working.", Caption)
            Assert.Empty(Directory.GetFileSystemEntries(Root))
        End Using
    End Sub

    <Fact>
    Public Sub CheckForHacksTicksExactlyTheBoxesWithMarkers()
        Dim Root As String = NewRoot(True)
        File.WriteAllText(Root & "iPod_Control/Device/_short_deepsleep", "")
        File.WriteAllText(Root & "iPod_Control/Device/_show_speed", "")
        Using Main As New Form1()
            Main.Show()
            Main.txtLocation.Text = Root
            ' Voltage is ticked with no marker, so CheckForHacks must also untick boxes, not only
            ' tick them.
            Main.chkVoltage.Checked = True
            Main.CheckForHacks()
            ' The array order is Voltage, Cache, Speed, Sleep, so the two True values come from
            ' _show_speed and _short_deepsleep.
            Assert.Equal({False, False, True, True}, {Main.chkVoltage.Checked, Main.chkCache.Checked, Main.chkSpeed.Checked, Main.chkSleep.Checked})
            Assert.Equal("2 Of 4 Hacks Applied", Main.Status.Panels(2).Text)
        End Using
    End Sub

    <Fact>
    Public Sub HoverShowsTheHackInformationFile()
        ' The program reads Info\ from its own folder; the build puts the files beside these tests.
        Dim Installed As String = Application.StartupPath & "/Info/"
        ' Only missing files are copied, because File.Copy without overwrite throws on an existing
        ' target.
        Directory.CreateDirectory(Installed)
        For Each Source As String In Directory.GetFiles(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Info"))
            If Not File.Exists(Installed & Path.GetFileName(Source)) Then File.Copy(Source, Installed & Path.GetFileName(Source))
        Next
        ' OnMouseMove is protected, so reflection calls it to raise MouseMove as a real pointer
        ' would.
        Dim MouseMove = GetType(Control).GetMethod("OnMouseMove", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        Using Main As New Form1()
            Main.Show()
            For Each Hover In {Tuple.Create(CType(Main.chkVoltage, Control), "Voltage"), Tuple.Create(CType(Main.chkCache, Control), "Cache"),
                               Tuple.Create(CType(Main.chkSpeed, Control), "Speed"), Tuple.Create(CType(Main.chkSleep, Control), "DeepSleep")}
                MouseMove.Invoke(Hover.Item1, {New MouseEventArgs(MouseButtons.None, 0, 2, 2, 0)})
                ' Each box maps to its own .dat file, the sleep box to DeepSleep.dat; TrimEnd
                ' drops trailing whitespace the text box does not keep.
                Assert.Equal(File.ReadAllText(Installed & Hover.Item2 & ".dat").TrimEnd(), Main.rtbHackInfo.Text)
            Next
        End Using
    End Sub
End Class
