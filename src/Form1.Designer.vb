Partial Class Form1
  Inherits System.Windows.Forms.Form

  'Form overrides dispose to clean up the component list.
  Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
    If disposing Then
      If Not (components Is Nothing) Then
        components.Dispose()
      End If
    End If
    MyBase.Dispose(disposing)
  End Sub 'Dispose

  'Required by the Windows Form Designer
  Private components As System.ComponentModel.IContainer

  Friend WithEvents MainMenu1 As System.Windows.Forms.MainMenu
  Friend WithEvents ToolBar As System.Windows.Forms.ToolBar
  Friend WithEvents Status As System.Windows.Forms.StatusBar
  Friend WithEvents lstLog As System.Windows.Forms.ListView
  Friend WithEvents chItem As System.Windows.Forms.ColumnHeader
  Friend WithEvents chkVoltage As System.Windows.Forms.CheckBox
  Friend WithEvents chkCache As System.Windows.Forms.CheckBox
  Friend WithEvents chkSpeed As System.Windows.Forms.CheckBox
  Friend WithEvents chkSleep As System.Windows.Forms.CheckBox
  Friend WithEvents chkEnable As System.Windows.Forms.CheckBox
  Friend WithEvents stsLocation As System.Windows.Forms.StatusBarPanel
  Friend WithEvents stsConnected As System.Windows.Forms.StatusBarPanel
  Friend WithEvents stsSongs As System.Windows.Forms.StatusBarPanel
  Friend WithEvents stsVerInfo As System.Windows.Forms.StatusBarPanel
  Friend WithEvents chkDisable As System.Windows.Forms.CheckBox
  Friend WithEvents tbrDetect As System.Windows.Forms.ToolBarButton
  Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
  Friend WithEvents tbrExit As System.Windows.Forms.ToolBarButton
  Friend WithEvents tbrApply As System.Windows.Forms.ToolBarButton
  Friend WithEvents tbrUpdates As System.Windows.Forms.ToolBarButton
  Friend WithEvents tbrAbout As System.Windows.Forms.ToolBarButton
  Friend WithEvents tbrNews As System.Windows.Forms.ToolBarButton
  Friend WithEvents tbrSep4 As System.Windows.Forms.ToolBarButton
  Friend WithEvents tbrSep5 As System.Windows.Forms.ToolBarButton
  Friend WithEvents btnApply As System.Windows.Forms.Button
  Friend WithEvents btnMinimise As System.Windows.Forms.Button
  Friend WithEvents Status2 As System.Windows.Forms.StatusBar
  Friend WithEvents stsTotal As System.Windows.Forms.StatusBarPanel
  Friend WithEvents stsFree As System.Windows.Forms.StatusBarPanel
  Friend WithEvents stsNews As System.Windows.Forms.StatusBarPanel
  Friend WithEvents btnClearLog As System.Windows.Forms.Button
  Friend WithEvents txtLocation As System.Windows.Forms.TextBox
  Friend WithEvents lblLocation As System.Windows.Forms.Label
  Friend WithEvents Label1 As System.Windows.Forms.Label
  Friend WithEvents rtbHackInfo As System.Windows.Forms.RichTextBox
  Friend WithEvents rtbInformation As System.Windows.Forms.RichTextBox
  Friend WithEvents lblInformation As System.Windows.Forms.Label
  Friend WithEvents tbrMusic As System.Windows.Forms.ToolBarButton
  Friend WithEvents MenuItem6 As System.Windows.Forms.MenuItem
  Friend WithEvents MenuItem11 As System.Windows.Forms.MenuItem
  Friend WithEvents mnuFile As System.Windows.Forms.MenuItem
  Friend WithEvents mnuFileDetect As System.Windows.Forms.MenuItem
  Friend WithEvents mnuFileApply As System.Windows.Forms.MenuItem
  Friend WithEvents mnuHelp As System.Windows.Forms.MenuItem
  Friend WithEvents mnuFileMusic As System.Windows.Forms.MenuItem
  Friend WithEvents mnuFileExit As System.Windows.Forms.MenuItem
  Friend WithEvents mnuHelpUpdates As System.Windows.Forms.MenuItem
  Friend WithEvents mnuHelpNews As System.Windows.Forms.MenuItem
  Friend WithEvents mnuHelpAbout As System.Windows.Forms.MenuItem
  Friend WithEvents mnuHelpSupported As System.Windows.Forms.MenuItem
  Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
  Friend WithEvents ContextMenu1 As System.Windows.Forms.ContextMenu
  Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem
  Friend WithEvents MenuItem7 As System.Windows.Forms.MenuItem
  Friend WithEvents stsNothing As System.Windows.Forms.StatusBarPanel
  Friend WithEvents stsHacksApplied As System.Windows.Forms.StatusBarPanel
  Friend WithEvents Tray As System.Windows.Forms.NotifyIcon
  Friend WithEvents btnSaveInfo As System.Windows.Forms.Button
  Friend WithEvents btnReload As System.Windows.Forms.Button
  Friend WithEvents mnuLocalHelp As System.Windows.Forms.MenuItem
  Friend WithEvents mnuLocalHelpOpen As System.Windows.Forms.MenuItem
  Friend WithEvents txtLatest As System.Windows.Forms.RichTextBox
  Friend WithEvents mnuCtxShow As System.Windows.Forms.MenuItem
  Friend WithEvents mnuCtxUpdate As System.Windows.Forms.MenuItem
  Friend WithEvents mnuCtxNews As System.Windows.Forms.MenuItem
  Friend WithEvents mnuCtxAbout As System.Windows.Forms.MenuItem
  Friend WithEvents mnuCtxExit As System.Windows.Forms.MenuItem
  Friend WithEvents mnuCtxOptions As System.Windows.Forms.MenuItem
  Friend WithEvents mnuHelpOptions As System.Windows.Forms.MenuItem
  Friend WithEvents lbMulti As System.Windows.Forms.ListBox

  'NOTE: The following procedure is required by the Windows Form Designer
  'It can be modified using the Windows Form Designer. 
  'Do not modify it using the code editor.
  <System.Diagnostics.DebuggerStepThrough()> _
  Private Sub InitializeComponent()
    Me.components = New System.ComponentModel.Container()
    Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(Form1))
    Me.ToolBar = New System.Windows.Forms.ToolBar()
    Me.tbrDetect = New System.Windows.Forms.ToolBarButton()
    Me.tbrApply = New System.Windows.Forms.ToolBarButton()
    Me.tbrMusic = New System.Windows.Forms.ToolBarButton()
    Me.tbrSep4 = New System.Windows.Forms.ToolBarButton()
    Me.tbrUpdates = New System.Windows.Forms.ToolBarButton()
    Me.tbrNews = New System.Windows.Forms.ToolBarButton()
    Me.tbrAbout = New System.Windows.Forms.ToolBarButton()
    Me.tbrSep5 = New System.Windows.Forms.ToolBarButton()
    Me.tbrExit = New System.Windows.Forms.ToolBarButton()
    Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
    Me.Status = New System.Windows.Forms.StatusBar()
    Me.stsLocation = New System.Windows.Forms.StatusBarPanel()
    Me.stsSongs = New System.Windows.Forms.StatusBarPanel()
    Me.stsHacksApplied = New System.Windows.Forms.StatusBarPanel()
    Me.stsNothing = New System.Windows.Forms.StatusBarPanel()
    Me.stsConnected = New System.Windows.Forms.StatusBarPanel()
    Me.stsVerInfo = New System.Windows.Forms.StatusBarPanel()
    Me.MainMenu1 = New System.Windows.Forms.MainMenu()
    Me.mnuFile = New System.Windows.Forms.MenuItem()
    Me.mnuFileDetect = New System.Windows.Forms.MenuItem()
    Me.mnuFileApply = New System.Windows.Forms.MenuItem()
    Me.mnuFileMusic = New System.Windows.Forms.MenuItem()
    Me.MenuItem6 = New System.Windows.Forms.MenuItem()
    Me.mnuFileExit = New System.Windows.Forms.MenuItem()
    Me.mnuHelp = New System.Windows.Forms.MenuItem()
    Me.mnuHelpOptions = New System.Windows.Forms.MenuItem()
    Me.mnuHelpUpdates = New System.Windows.Forms.MenuItem()
    Me.mnuHelpNews = New System.Windows.Forms.MenuItem()
    Me.mnuHelpSupported = New System.Windows.Forms.MenuItem()
    Me.MenuItem11 = New System.Windows.Forms.MenuItem()
    Me.mnuHelpAbout = New System.Windows.Forms.MenuItem()
    Me.mnuLocalHelp = New System.Windows.Forms.MenuItem()
    Me.mnuLocalHelpOpen = New System.Windows.Forms.MenuItem()
    Me.lstLog = New System.Windows.Forms.ListView()
    Me.chItem = New System.Windows.Forms.ColumnHeader()
    Me.chkVoltage = New System.Windows.Forms.CheckBox()
    Me.chkCache = New System.Windows.Forms.CheckBox()
    Me.chkSpeed = New System.Windows.Forms.CheckBox()
    Me.chkSleep = New System.Windows.Forms.CheckBox()
    Me.chkEnable = New System.Windows.Forms.CheckBox()
    Me.chkDisable = New System.Windows.Forms.CheckBox()
    Me.btnApply = New System.Windows.Forms.Button()
    Me.btnMinimise = New System.Windows.Forms.Button()
    Me.Status2 = New System.Windows.Forms.StatusBar()
    Me.stsTotal = New System.Windows.Forms.StatusBarPanel()
    Me.stsFree = New System.Windows.Forms.StatusBarPanel()
    Me.stsNews = New System.Windows.Forms.StatusBarPanel()
    Me.btnClearLog = New System.Windows.Forms.Button()
    Me.txtLocation = New System.Windows.Forms.TextBox()
    Me.lblLocation = New System.Windows.Forms.Label()
    Me.Label1 = New System.Windows.Forms.Label()
    Me.rtbHackInfo = New System.Windows.Forms.RichTextBox()
    Me.rtbInformation = New System.Windows.Forms.RichTextBox()
    Me.lblInformation = New System.Windows.Forms.Label()
    Me.Tray = New System.Windows.Forms.NotifyIcon(Me.components)
    Me.ContextMenu1 = New System.Windows.Forms.ContextMenu()
    Me.mnuCtxShow = New System.Windows.Forms.MenuItem()
    Me.MenuItem2 = New System.Windows.Forms.MenuItem()
    Me.mnuCtxOptions = New System.Windows.Forms.MenuItem()
    Me.mnuCtxUpdate = New System.Windows.Forms.MenuItem()
    Me.mnuCtxNews = New System.Windows.Forms.MenuItem()
    Me.mnuCtxAbout = New System.Windows.Forms.MenuItem()
    Me.MenuItem7 = New System.Windows.Forms.MenuItem()
    Me.mnuCtxExit = New System.Windows.Forms.MenuItem()
    Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
    Me.btnSaveInfo = New System.Windows.Forms.Button()
    Me.btnReload = New System.Windows.Forms.Button()
    Me.txtLatest = New System.Windows.Forms.RichTextBox()
    Me.lbMulti = New System.Windows.Forms.ListBox()
    CType(Me.stsLocation, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.stsSongs, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.stsHacksApplied, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.stsNothing, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.stsConnected, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.stsVerInfo, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.stsTotal, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.stsFree, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.stsNews, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.SuspendLayout()
    '
    'ToolBar
    '
    Me.ToolBar.Appearance = System.Windows.Forms.ToolBarAppearance.Flat
    Me.ToolBar.Buttons.AddRange(New System.Windows.Forms.ToolBarButton() {Me.tbrDetect, Me.tbrApply, Me.tbrMusic, Me.tbrSep4, Me.tbrUpdates, Me.tbrNews, Me.tbrAbout, Me.tbrSep5, Me.tbrExit})
    Me.ToolBar.ButtonSize = New System.Drawing.Size(16, 16)
    Me.ToolBar.Dock = System.Windows.Forms.DockStyle.None
    Me.ToolBar.DropDownArrows = True
    Me.ToolBar.ImageList = Me.ImageList1
    Me.ToolBar.Location = New System.Drawing.Point(0, 0)
    Me.ToolBar.Name = "ToolBar"
    Me.ToolBar.ShowToolTips = True
    Me.ToolBar.Size = New System.Drawing.Size(600, 42)
    Me.ToolBar.TabIndex = 0
    '
    'tbrDetect
    '
    Me.tbrDetect.ImageIndex = 0
    Me.tbrDetect.Text = "Detect"
    Me.tbrDetect.ToolTipText = "Detect iPod"
    '
    'tbrApply
    '
    Me.tbrApply.ImageIndex = 3
    Me.tbrApply.Text = "Apply"
    Me.tbrApply.ToolTipText = "Applys Selected Hacks"
    '
    'tbrMusic
    '
    Me.tbrMusic.ImageIndex = 9
    Me.tbrMusic.Text = "Music"
    Me.tbrMusic.ToolTipText = "View iPod Music"
    '
    'tbrSep4
    '
    Me.tbrSep4.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
    '
    'tbrUpdates
    '
    Me.tbrUpdates.ImageIndex = 4
    Me.tbrUpdates.Text = "Updates"
    Me.tbrUpdates.ToolTipText = "Check For Updates"
    '
    'tbrNews
    '
    Me.tbrNews.ImageIndex = 6
    Me.tbrNews.Text = "News"
    Me.tbrNews.ToolTipText = "Get Latest News"
    '
    'tbrAbout
    '
    Me.tbrAbout.ImageIndex = 5
    Me.tbrAbout.Text = "About"
    Me.tbrAbout.ToolTipText = "PodHack 2 Information"
    '
    'tbrSep5
    '
    Me.tbrSep5.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
    '
    'tbrExit
    '
    Me.tbrExit.ImageIndex = 1
    Me.tbrExit.Text = "Exit PodHack 2"
    Me.tbrExit.ToolTipText = "Exit PodHack 2"
    '
    'ImageList1
    '
    Me.ImageList1.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
    Me.ImageList1.ImageSize = New System.Drawing.Size(16, 16)
    Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
    Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
    '
    'Status
    '
    Me.Status.Location = New System.Drawing.Point(0, 389)
    Me.Status.Name = "Status"
    Me.Status.Panels.AddRange(New System.Windows.Forms.StatusBarPanel() {Me.stsLocation, Me.stsSongs, Me.stsHacksApplied, Me.stsNothing, Me.stsConnected, Me.stsVerInfo})
    Me.Status.ShowPanels = True
    Me.Status.Size = New System.Drawing.Size(600, 22)
    Me.Status.SizingGrip = False
    Me.Status.TabIndex = 1
    '
    'stsLocation
    '
    Me.stsLocation.Alignment = System.Windows.Forms.HorizontalAlignment.Center
    Me.stsLocation.Text = "iPod Fount At I:\"
    Me.stsLocation.Width = 95
    '
    'stsSongs
    '
    Me.stsSongs.Alignment = System.Windows.Forms.HorizontalAlignment.Center
    Me.stsSongs.Text = "Songs: 20000"
    Me.stsSongs.Width = 80
    '
    'stsHacksApplied
    '
    Me.stsHacksApplied.Alignment = System.Windows.Forms.HorizontalAlignment.Center
    Me.stsHacksApplied.Text = "Hacks Applied: 0 Of 4"
    Me.stsHacksApplied.Width = 123
    '
    'stsNothing
    '
    Me.stsNothing.Alignment = System.Windows.Forms.HorizontalAlignment.Center
    Me.stsNothing.Width = 220
    '
    'stsConnected
    '
    Me.stsConnected.Alignment = System.Windows.Forms.HorizontalAlignment.Center
    Me.stsConnected.Width = 22
    '
    'stsVerInfo
    '
    Me.stsVerInfo.Alignment = System.Windows.Forms.HorizontalAlignment.Center
    Me.stsVerInfo.Text = "Version 2"
    Me.stsVerInfo.Width = 60
    '
    'MainMenu1
    '
    Me.MainMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuFile, Me.mnuHelp, Me.mnuLocalHelp})
    '
    'mnuFile
    '
    Me.mnuFile.Index = 0
    Me.mnuFile.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuFileDetect, Me.mnuFileApply, Me.mnuFileMusic, Me.MenuItem6, Me.mnuFileExit})
    Me.mnuFile.Text = "&File"
    '
    'mnuFileDetect
    '
    Me.mnuFileDetect.Index = 0
    Me.mnuFileDetect.Text = "&Detect iPod"
    '
    'mnuFileApply
    '
    Me.mnuFileApply.Index = 1
    Me.mnuFileApply.Text = "&Apply Hacks"
    '
    'mnuFileMusic
    '
    Me.mnuFileMusic.Index = 2
    Me.mnuFileMusic.Text = "&View Music"
    '
    'MenuItem6
    '
    Me.MenuItem6.Index = 3
    Me.MenuItem6.Text = "-"
    '
    'mnuFileExit
    '
    Me.mnuFileExit.Index = 4
    Me.mnuFileExit.Text = "E&xit"
    '
    'mnuHelp
    '
    Me.mnuHelp.Index = 1
    Me.mnuHelp.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuHelpOptions, Me.mnuHelpUpdates, Me.mnuHelpNews, Me.mnuHelpSupported, Me.MenuItem11, Me.mnuHelpAbout})
    Me.mnuHelp.Text = "&Help"
    '
    'mnuHelpOptions
    '
    Me.mnuHelpOptions.Index = 0
    Me.mnuHelpOptions.Text = "&Options"
    '
    'mnuHelpUpdates
    '
    Me.mnuHelpUpdates.Index = 1
    Me.mnuHelpUpdates.Text = "&Check For Updates"
    '
    'mnuHelpNews
    '
    Me.mnuHelpNews.Index = 2
    Me.mnuHelpNews.Text = "&News"
    '
    'mnuHelpSupported
    '
    Me.mnuHelpSupported.Index = 3
    Me.mnuHelpSupported.Text = "&Supported iPods"
    '
    'MenuItem11
    '
    Me.MenuItem11.Index = 4
    Me.MenuItem11.Text = "-"
    '
    'mnuHelpAbout
    '
    Me.mnuHelpAbout.Index = 5
    Me.mnuHelpAbout.Text = "&About"
    '
    'mnuLocalHelp
    '
    Me.mnuLocalHelp.Index = 2
    Me.mnuLocalHelp.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuLocalHelpOpen})
    Me.mnuLocalHelp.Text = "&Local Help"
    '
    'mnuLocalHelpOpen
    '
    Me.mnuLocalHelpOpen.Index = 0
    Me.mnuLocalHelpOpen.Text = "&Open"
    '
    'lstLog
    '
    Me.lstLog.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.chItem})
    Me.lstLog.FullRowSelect = True
    Me.lstLog.GridLines = True
    Me.lstLog.Location = New System.Drawing.Point(8, 256)
    Me.lstLog.Name = "lstLog"
    Me.lstLog.Size = New System.Drawing.Size(368, 97)
    Me.lstLog.TabIndex = 2
    Me.ToolTip1.SetToolTip(Me.lstLog, "The podHack log.")
    Me.lstLog.View = System.Windows.Forms.View.Details
    '
    'chItem
    '
    Me.chItem.Text = "Log Message"
    Me.chItem.Width = 363
    '
    'chkVoltage
    '
    Me.chkVoltage.Location = New System.Drawing.Point(8, 72)
    Me.chkVoltage.Name = "chkVoltage"
    Me.chkVoltage.TabIndex = 3
    Me.chkVoltage.Text = "Show Voltage"
    Me.ToolTip1.SetToolTip(Me.chkVoltage, "Show Voltage instead of Battery meter.")
    '
    'chkCache
    '
    Me.chkCache.Location = New System.Drawing.Point(8, 96)
    Me.chkCache.Name = "chkCache"
    Me.chkCache.Size = New System.Drawing.Size(128, 24)
    Me.chkCache.TabIndex = 4
    Me.chkCache.Text = "Disable HDD Cache"
    Me.ToolTip1.SetToolTip(Me.chkCache, "Turns off the iPod HDD cache.")
    '
    'chkSpeed
    '
    Me.chkSpeed.Location = New System.Drawing.Point(8, 120)
    Me.chkSpeed.Name = "chkSpeed"
    Me.chkSpeed.Size = New System.Drawing.Size(128, 24)
    Me.chkSpeed.TabIndex = 5
    Me.chkSpeed.Text = "Show CPU Speed"
    Me.ToolTip1.SetToolTip(Me.chkSpeed, "Shows the iPods current CPU speed.")
    '
    'chkSleep
    '
    Me.chkSleep.Location = New System.Drawing.Point(8, 144)
    Me.chkSleep.Name = "chkSleep"
    Me.chkSleep.Size = New System.Drawing.Size(128, 24)
    Me.chkSleep.TabIndex = 6
    Me.chkSleep.Text = "Enable Deep Sleep"
    Me.ToolTip1.SetToolTip(Me.chkSleep, "Put you iPod to sleep when you turn it off.")
    '
    'chkEnable
    '
    Me.chkEnable.Location = New System.Drawing.Point(8, 168)
    Me.chkEnable.Name = "chkEnable"
    Me.chkEnable.Size = New System.Drawing.Size(128, 24)
    Me.chkEnable.TabIndex = 7
    Me.chkEnable.Text = "Enable All Hacks"
    Me.ToolTip1.SetToolTip(Me.chkEnable, "Enables all the iPod hacks.")
    '
    'chkDisable
    '
    Me.chkDisable.Location = New System.Drawing.Point(8, 192)
    Me.chkDisable.Name = "chkDisable"
    Me.chkDisable.Size = New System.Drawing.Size(120, 24)
    Me.chkDisable.TabIndex = 8
    Me.chkDisable.Text = "Disable All Hacks"
    Me.ToolTip1.SetToolTip(Me.chkDisable, "Disables all the iPod hacks.")
    '
    'btnApply
    '
    Me.btnApply.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
    Me.btnApply.ImageIndex = 2
    Me.btnApply.ImageList = Me.ImageList1
    Me.btnApply.Location = New System.Drawing.Point(8, 224)
    Me.btnApply.Name = "btnApply"
    Me.btnApply.Size = New System.Drawing.Size(112, 23)
    Me.btnApply.TabIndex = 9
    Me.btnApply.Text = "Apply Hacks"
    Me.ToolTip1.SetToolTip(Me.btnApply, "Select the hacks you want applied and click this button.")
    '
    'btnMinimise
    '
    Me.btnMinimise.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
    Me.btnMinimise.ImageIndex = 7
    Me.btnMinimise.ImageList = Me.ImageList1
    Me.btnMinimise.Location = New System.Drawing.Point(128, 224)
    Me.btnMinimise.Name = "btnMinimise"
    Me.btnMinimise.Size = New System.Drawing.Size(136, 23)
    Me.btnMinimise.TabIndex = 10
    Me.btnMinimise.Text = "Minimize To Tray"
    Me.ToolTip1.SetToolTip(Me.btnMinimise, "Minimizes podHack into the system tray.")
    '
    'Status2
    '
    Me.Status2.Location = New System.Drawing.Point(0, 367)
    Me.Status2.Name = "Status2"
    Me.Status2.Panels.AddRange(New System.Windows.Forms.StatusBarPanel() {Me.stsTotal, Me.stsFree, Me.stsNews})
    Me.Status2.ShowPanels = True
    Me.Status2.Size = New System.Drawing.Size(600, 22)
    Me.Status2.SizingGrip = False
    Me.Status2.TabIndex = 11
    '
    'stsTotal
    '
    Me.stsTotal.Alignment = System.Windows.Forms.HorizontalAlignment.Center
    Me.stsTotal.MinWidth = 115
    Me.stsTotal.Text = "Total Space: 40.65 Gb"
    Me.stsTotal.Width = 115
    '
    'stsFree
    '
    Me.stsFree.Alignment = System.Windows.Forms.HorizontalAlignment.Center
    Me.stsFree.MinWidth = 115
    Me.stsFree.Text = "Free Space: 40.65 Gb"
    Me.stsFree.Width = 115
    '
    'stsNews
    '
    Me.stsNews.MinWidth = 370
    Me.stsNews.Width = 370
    '
    'btnClearLog
    '
    Me.btnClearLog.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
    Me.btnClearLog.ImageIndex = 8
    Me.btnClearLog.ImageList = Me.ImageList1
    Me.btnClearLog.Location = New System.Drawing.Point(272, 224)
    Me.btnClearLog.Name = "btnClearLog"
    Me.btnClearLog.Size = New System.Drawing.Size(104, 23)
    Me.btnClearLog.TabIndex = 12
    Me.btnClearLog.Text = "Clear Log"
    Me.ToolTip1.SetToolTip(Me.btnClearLog, "Clear the log below.")
    '
    'txtLocation
    '
    Me.txtLocation.Location = New System.Drawing.Point(64, 48)
    Me.txtLocation.Name = "txtLocation"
    Me.txtLocation.ReadOnly = True
    Me.txtLocation.Size = New System.Drawing.Size(24, 20)
    Me.txtLocation.TabIndex = 13
    Me.txtLocation.Text = ""
    Me.ToolTip1.SetToolTip(Me.txtLocation, "The location of your iPod")
    '
    'lblLocation
    '
    Me.lblLocation.Location = New System.Drawing.Point(8, 48)
    Me.lblLocation.Name = "lblLocation"
    Me.lblLocation.TabIndex = 14
    Me.lblLocation.Text = "Location:"
    '
    'Label1
    '
    Me.Label1.Location = New System.Drawing.Point(136, 48)
    Me.Label1.Name = "Label1"
    Me.Label1.Size = New System.Drawing.Size(100, 16)
    Me.Label1.TabIndex = 15
    Me.Label1.Text = "Hack Information"
    '
    'rtbHackInfo
    '
    Me.rtbHackInfo.Location = New System.Drawing.Point(136, 72)
    Me.rtbHackInfo.Name = "rtbHackInfo"
    Me.rtbHackInfo.ReadOnly = True
    Me.rtbHackInfo.Size = New System.Drawing.Size(240, 144)
    Me.rtbHackInfo.TabIndex = 16
    Me.rtbHackInfo.Text = ""
    Me.ToolTip1.SetToolTip(Me.rtbHackInfo, "iPod hack information section.")
    '
    'rtbInformation
    '
    Me.rtbInformation.Location = New System.Drawing.Point(384, 72)
    Me.rtbInformation.Name = "rtbInformation"
    Me.rtbInformation.Size = New System.Drawing.Size(208, 256)
    Me.rtbInformation.TabIndex = 17
    Me.rtbInformation.Text = ""
    Me.ToolTip1.SetToolTip(Me.rtbInformation, "The iPod information section.")
    '
    'lblInformation
    '
    Me.lblInformation.Location = New System.Drawing.Point(384, 48)
    Me.lblInformation.Name = "lblInformation"
    Me.lblInformation.TabIndex = 18
    Me.lblInformation.Text = "iPod Information"
    '
    'Tray
    '
    Me.Tray.ContextMenu = Me.ContextMenu1
    Me.Tray.Icon = CType(resources.GetObject("Tray.Icon"), System.Drawing.Icon)
    Me.Tray.Text = "podHack 2"
    Me.Tray.Visible = True
    '
    'ContextMenu1
    '
    Me.ContextMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuCtxShow, Me.MenuItem2, Me.mnuCtxOptions, Me.mnuCtxUpdate, Me.mnuCtxNews, Me.mnuCtxAbout, Me.MenuItem7, Me.mnuCtxExit})
    '
    'mnuCtxShow
    '
    Me.mnuCtxShow.Index = 0
    Me.mnuCtxShow.Text = "&Show podHack 2"
    '
    'MenuItem2
    '
    Me.MenuItem2.Index = 1
    Me.MenuItem2.Text = "-"
    '
    'mnuCtxOptions
    '
    Me.mnuCtxOptions.Index = 2
    Me.mnuCtxOptions.Text = "&Options"
    '
    'mnuCtxUpdate
    '
    Me.mnuCtxUpdate.Index = 3
    Me.mnuCtxUpdate.Text = "&Updates"
    '
    'mnuCtxNews
    '
    Me.mnuCtxNews.Index = 4
    Me.mnuCtxNews.Text = "&News"
    '
    'mnuCtxAbout
    '
    Me.mnuCtxAbout.Index = 5
    Me.mnuCtxAbout.Text = "&About"
    '
    'MenuItem7
    '
    Me.MenuItem7.Index = 6
    Me.MenuItem7.Text = "-"
    '
    'mnuCtxExit
    '
    Me.mnuCtxExit.Index = 7
    Me.mnuCtxExit.Text = "E&xit"
    '
    'btnSaveInfo
    '
    Me.btnSaveInfo.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
    Me.btnSaveInfo.ImageIndex = 10
    Me.btnSaveInfo.ImageList = Me.ImageList1
    Me.btnSaveInfo.Location = New System.Drawing.Point(384, 336)
    Me.btnSaveInfo.Name = "btnSaveInfo"
    Me.btnSaveInfo.Size = New System.Drawing.Size(80, 23)
    Me.btnSaveInfo.TabIndex = 21
    Me.btnSaveInfo.Text = "&Save"
    Me.ToolTip1.SetToolTip(Me.btnSaveInfo, "Save the edited system information to your iPod.")
    '
    'btnReload
    '
    Me.btnReload.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
    Me.btnReload.ImageIndex = 11
    Me.btnReload.ImageList = Me.ImageList1
    Me.btnReload.Location = New System.Drawing.Point(472, 336)
    Me.btnReload.Name = "btnReload"
    Me.btnReload.Size = New System.Drawing.Size(120, 23)
    Me.btnReload.TabIndex = 22
    Me.btnReload.Text = "&Reload/Get"
    Me.ToolTip1.SetToolTip(Me.btnReload, "Reloads, or retrieves your iPod system information.")
    '
    'txtLatest
    '
    Me.txtLatest.Location = New System.Drawing.Point(144, 80)
    Me.txtLatest.Name = "txtLatest"
    Me.txtLatest.ReadOnly = True
    Me.txtLatest.TabIndex = 24
    Me.txtLatest.Text = ""
    Me.txtLatest.Visible = False
    '
    'lbMulti
    '
    Me.lbMulti.Location = New System.Drawing.Point(392, 80)
    Me.lbMulti.Name = "lbMulti"
    Me.lbMulti.Size = New System.Drawing.Size(120, 95)
    Me.lbMulti.TabIndex = 25
    Me.lbMulti.Visible = False
    '
    'Form1
    '
    Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
    Me.ClientSize = New System.Drawing.Size(600, 411)
    Me.Controls.Add(Me.lbMulti)
    Me.Controls.Add(Me.btnReload)
    Me.Controls.Add(Me.btnSaveInfo)
    Me.Controls.Add(Me.lblInformation)
    Me.Controls.Add(Me.rtbInformation)
    Me.Controls.Add(Me.rtbHackInfo)
    Me.Controls.Add(Me.Label1)
    Me.Controls.Add(Me.txtLocation)
    Me.Controls.Add(Me.lblLocation)
    Me.Controls.Add(Me.btnClearLog)
    Me.Controls.Add(Me.Status2)
    Me.Controls.Add(Me.btnMinimise)
    Me.Controls.Add(Me.btnApply)
    Me.Controls.Add(Me.chkDisable)
    Me.Controls.Add(Me.chkEnable)
    Me.Controls.Add(Me.chkSleep)
    Me.Controls.Add(Me.chkSpeed)
    Me.Controls.Add(Me.chkCache)
    Me.Controls.Add(Me.chkVoltage)
    Me.Controls.Add(Me.lstLog)
    Me.Controls.Add(Me.Status)
    Me.Controls.Add(Me.ToolBar)
    Me.Controls.Add(Me.txtLatest)
    Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
    Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
    Me.MaximizeBox = False
    Me.MaximumSize = New System.Drawing.Size(606, 464)
    Me.Menu = Me.MainMenu1
    Me.MinimumSize = New System.Drawing.Size(606, 464)
    Me.Name = "Form1"
    Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
    Me.Text = "podHack 2"
    CType(Me.stsLocation, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.stsSongs, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.stsHacksApplied, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.stsNothing, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.stsConnected, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.stsVerInfo, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.stsTotal, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.stsFree, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.stsNews, System.ComponentModel.ISupportInitialize).EndInit()
    Me.ResumeLayout(False)

  End Sub

End Class
