Imports System.IO
Imports System.Reflection.Assembly
Module Functions
'Dialogs
    Public Result As MsgBoxResult
    ''' <summary>
    ''' Each dialog is created once, with the module, and the same instance is shared by every
    ''' caller.
    ''' </summary>
    Public AboutB As New frmAbout
    Public NewsB As New frmNews
    Public UpdateB As New frmUpdate
    Public OptionsB As New frmOptions
    Public SupportB As New frmSupported
    'Information
    Public Voltage, Cache, CPU, Sleep
    ''' <summary>
    ''' Starts at 0, and SaveSettings sets it to 3 once the settings and log file are in place.
    ''' </summary>
    Public Check = 0
    Public ReadOnly Property Time() As DateTime
        Get
            Return Now
        End Get
    End Property
    ''' <summary>
    ''' Appends one line per call to Logs\Log.txt under the startup folder. The file is opened and
    ''' closed on each call. A missing Logs folder, which SaveSettings creates, or any other write
    ''' error is shown in a message box rather than thrown.
    ''' </summary>
    Public Function WriteLog(ByVal Message)
        Try
            Dim objWriter As New System.IO.StreamWriter(Application.StartupPath & "\Logs\Log.txt", True)
            objWriter.WriteLine(Message)
            objWriter.Close()
        Catch Except As Exception
            MsgBox(Except.Message, MsgBoxStyle.Information, Except.Source)
        End Try
    End Function
    ''' <summary>
    ''' The ANSI entry point is used. Its three ByRef Long parameters receive 64-bit byte counts,
    ''' and the return value is nonzero on success.
    ''' </summary>
    Private Declare Function GetDiskFreeSpaceEx Lib "kernel32" Alias "GetDiskFreeSpaceExA" (ByVal lpDirectoryName As String, ByRef lpFreeBytesAvailableToCaller As Long, ByRef lpTotalNumberOfBytes As Long, ByRef lpTotalNumberOfFreeBytes As Long) As Integer
    Public Function GetFreeSpace(ByVal Drive As String) As Long
        ' inputs:  drive, such as "c" or "C" or "c:".  ie, the drive Letter
        ' outputs: drive's free space, in megabytes
        Dim ret As Long
        Dim lBytesFree As Long, lTotalBytes As Long
        Dim lTotalFreeBytes As Long
        ret = GetDiskFreeSpaceEx(Drive, lBytesFree, lTotalBytes, lTotalFreeBytes)
        ' Only the total free bytes are used here, not the free bytes available to the caller.
        If ret > 0 Then
            ' success
            Return BytesToMegabytes(lTotalFreeBytes)
        Else
            ' error
            Throw New Exception("Invalid or unreadable drive")
        End If
    End Function
    Public Function GetTotalSpace(ByVal Drive As String) As Long
        ' inputs:  drive, such as "c" or "C" or "c:".  ie, the drive Letter
        ' outputs: drive's total space, in megabytes
        Dim ret As Long
        Dim lBytesFree As Long, lTotalBytes As Long
        Dim lTotalFreeBytes As Long
        ret = GetDiskFreeSpaceEx(Drive, lBytesFree, lTotalBytes, lTotalFreeBytes)
        ' Same call as GetFreeSpace, but it returns the drive's total size instead of its free
        ' space.
        If ret > 0 Then
            ' success
            Return BytesToMegabytes(lTotalBytes)
        Else
            ' error
            Throw New Exception("Invalid or unreadable drive")
        End If
    End Function
    Public Function BytesToMegabytes(ByVal Bytes As Long) As Long
        ' Inputs: Bytes
        ' Returns megabytes, rounded to a whole number
        Dim Megabytes As Double
        ' Divides twice by 1024, so 5,242,880 bytes gives 5.0.
        Megabytes = (Bytes / 1024) / 1024
        ' The value is first formatted to two decimals with group separators, then CLng rounds to
        ' a whole number using banker's rounding: 1.50 becomes 2 and 2.50 becomes 2.
        BytesToMegabytes = CLng(Format(Megabytes, "###,###,##0.00"))
    End Function
    ''' <summary>
    ''' Sends a blocking request to a fixed public URL. Any exception, including an error status
    ''' that makes GetResponse throw, gives False.
    ''' </summary>
    Public Function IsConnectionAvailable() As Boolean
        ' Returns True if connection is available 
        Dim objUrl As New System.Uri("http://www.microsoft.com/")
        Dim objWebReq As System.Net.WebRequest
        objWebReq = System.Net.WebRequest.Create(objUrl)
        Dim objResp As System.Net.WebResponse
        Try
            'Attempt to get response and return True
            objResp = objWebReq.GetResponse
            objResp.Close()
            objWebReq = Nothing
            Return True
        Catch
            'Error, exit and return False
            objWebReq = Nothing
            Return False
        End Try
    End Function
    'Check for updates and ipod on startup
    Public Function CheckOnStart() As Boolean
        ' The stored string is compared to the number 1. SaveSettings seeds this key with "0", so
        ' the result stays False until the stored value is 1.
        If GetSetting("podHack", "Options", "CheckForUpdatesOnStartup", "") = 1 Then
            Return True
        Else
            Return False
        End If
    End Function
    Public Function CheckForIpod() As Boolean
        If GetSetting("podHack", "Options", "CheckForIpodOnStartup", "") = 1 Then
            Return True
        Else
            Return False
        End If
    End Function
    Public Function LoadInfo() As Boolean
        If GetSetting("podHack", "Options", "LoadInfoOnStartup", "") = 1 Then
            Return True
        Else
            Return False
        End If
    End Function
    ''' <summary>
    ''' Must run before WriteLog can succeed, because it creates the Logs folder and an empty
    ''' Log.txt when they are missing.
    ''' </summary>
    Public Sub SaveSettings()
        'Save the settings to the registry.
        If Directory.Exists(Application.StartupPath & "\Logs") = False Then
            Directory.CreateDirectory(Application.StartupPath & "\Logs")
        End If
        If System.IO.File.Exists(Application.StartupPath & "\Logs\Log.txt") = False Then
            Dim objWriter As New System.IO.StreamWriter(Application.StartupPath & "\Logs\Log.txt")
            objWriter.Write("")
            objWriter.Close()
        End If
        ' The version is overwritten on every call, and it is the value the update dialog compares
        ' against.
        SaveSetting("podHack", "Options", "Version", "20")
        ' The startup flags are only written when absent, so existing choices survive each run.
        If GetSetting("podHack", "Options", "LoadInfoOnStartup", "") = "" Then SaveSetting("podHack", "Options", "LoadInfoOnStartup", "0")
        If GetSetting("podHack", "Options", "CheckForIpodOnStartup", "") = "" Then SaveSetting("podHack", "Options", "CheckForIpodOnStartup", "0")
        If GetSetting("podHack", "Options", "CheckForUpdatesOnStartup", "") = "" Then SaveSetting("podHack", "Options", "CheckForUpdatesOnStartup", "0")
        WriteLog(Time & " - Started podHack v2")
        WriteLog(Time & " - Checked  for podHack registry settings.")
        ' Set only after the folder, the log file and the registry defaults exist.
        Check = 3
    End Sub
End Module
