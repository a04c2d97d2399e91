Partial Class frmUpdate
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents lblLatestInfo As System.Windows.Forms.Label
    Friend WithEvents rtbLatest As System.Windows.Forms.RichTextBox
    Friend WithEvents btnUpdate As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents lblLog As System.Windows.Forms.Label
    Friend WithEvents lblCurrentInfo As System.Windows.Forms.Label
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents lstLog As System.Windows.Forms.ListView
    Friend WithEvents chItem As System.Windows.Forms.ColumnHeader
    Friend WithEvents lblCurrentVersion As System.Windows.Forms.Label
    Friend WithEvents lblLatestVersion As System.Windows.Forms.Label
    Friend WithEvents lblCurrent As System.Windows.Forms.Label
    Friend WithEvents lblLatest As System.Windows.Forms.Label
    Friend WithEvents txtLatest As System.Windows.Forms.RichTextBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer


    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.lblCurrentVersion = New System.Windows.Forms.Label()
        Me.lblCurrent = New System.Windows.Forms.Label()
        Me.lblLatestVersion = New System.Windows.Forms.Label()
        Me.lblLatest = New System.Windows.Forms.Label()
        Me.lblCurrentInfo = New System.Windows.Forms.Label()
        Me.lblLatestInfo = New System.Windows.Forms.Label()
        Me.rtbLatest = New System.Windows.Forms.RichTextBox()
        Me.lblLog = New System.Windows.Forms.Label()
        Me.lstLog = New System.Windows.Forms.ListView()
        Me.chItem = New System.Windows.Forms.ColumnHeader()
        Me.btnUpdate = New System.Windows.Forms.Button()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.txtLatest = New System.Windows.Forms.RichTextBox()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.SuspendLayout()
        '
        'lblCurrentVersion
        '
        Me.lblCurrentVersion.Location = New System.Drawing.Point(8, 8)
        Me.lblCurrentVersion.Name = "lblCurrentVersion"
        Me.lblCurrentVersion.Size = New System.Drawing.Size(96, 16)
        Me.lblCurrentVersion.TabIndex = 0
        Me.lblCurrentVersion.Text = "Current Version:"
        '
        'lblCurrent
        '
        Me.lblCurrent.Location = New System.Drawing.Point(104, 8)
        Me.lblCurrent.Name = "lblCurrent"
        Me.lblCurrent.Size = New System.Drawing.Size(80, 16)
        Me.lblCurrent.TabIndex = 1
        '
        'lblLatestVersion
        '
        Me.lblLatestVersion.Location = New System.Drawing.Point(8, 32)
        Me.lblLatestVersion.Name = "lblLatestVersion"
        Me.lblLatestVersion.Size = New System.Drawing.Size(96, 16)
        Me.lblLatestVersion.TabIndex = 2
        Me.lblLatestVersion.Text = "Latest Version:"
        '
        'lblLatest
        '
        Me.lblLatest.Location = New System.Drawing.Point(104, 32)
        Me.lblLatest.Name = "lblLatest"
        Me.lblLatest.Size = New System.Drawing.Size(80, 16)
        Me.lblLatest.TabIndex = 3
        '
        'lblCurrentInfo
        '
        Me.lblCurrentInfo.Location = New System.Drawing.Point(192, 8)
        Me.lblCurrentInfo.Name = "lblCurrentInfo"
        Me.lblCurrentInfo.Size = New System.Drawing.Size(176, 40)
        Me.lblCurrentInfo.TabIndex = 4
        Me.lblCurrentInfo.Text = "Click Check to compare your version with the latest."
        '
        'lblLatestInfo
        '
        Me.lblLatestInfo.Location = New System.Drawing.Point(8, 56)
        Me.lblLatestInfo.Name = "lblLatestInfo"
        Me.lblLatestInfo.Size = New System.Drawing.Size(176, 16)
        Me.lblLatestInfo.TabIndex = 5
        Me.lblLatestInfo.Text = "Latest Version Information:"
        '
        'rtbLatest
        '
        Me.rtbLatest.Location = New System.Drawing.Point(8, 72)
        Me.rtbLatest.Name = "rtbLatest"
        Me.rtbLatest.ReadOnly = True
        Me.rtbLatest.Size = New System.Drawing.Size(360, 96)
        Me.rtbLatest.TabIndex = 6
        Me.rtbLatest.Text = ""
        '
        'lblLog
        '
        Me.lblLog.Location = New System.Drawing.Point(8, 176)
        Me.lblLog.Name = "lblLog"
        Me.lblLog.Size = New System.Drawing.Size(96, 16)
        Me.lblLog.TabIndex = 7
        Me.lblLog.Text = "Log:"
        '
        'lstLog
        '
        Me.lstLog.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.chItem})
        Me.lstLog.FullRowSelect = True
        Me.lstLog.GridLines = True
        Me.lstLog.Location = New System.Drawing.Point(8, 192)
        Me.lstLog.Name = "lstLog"
        Me.lstLog.Size = New System.Drawing.Size(360, 80)
        Me.lstLog.TabIndex = 8
        Me.lstLog.View = System.Windows.Forms.View.Details
        '
        'chItem
        '
        Me.chItem.Text = "Log Message"
        Me.chItem.Width = 355
        '
        'btnUpdate
        '
        Me.btnUpdate.Location = New System.Drawing.Point(192, 280)
        Me.btnUpdate.Name = "btnUpdate"
        Me.btnUpdate.Size = New System.Drawing.Size(88, 23)
        Me.btnUpdate.TabIndex = 9
        Me.btnUpdate.Text = "&Check"
        Me.ToolTip1.SetToolTip(Me.btnUpdate, "Check for a newer version of podHack.")
        '
        'btnClose
        '
        Me.btnClose.Location = New System.Drawing.Point(288, 280)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(80, 23)
        Me.btnClose.TabIndex = 10
        Me.btnClose.Text = "C&lose"
        '
        'txtLatest
        '
        Me.txtLatest.Location = New System.Drawing.Point(8, 280)
        Me.txtLatest.Name = "txtLatest"
        Me.txtLatest.ReadOnly = True
        Me.txtLatest.TabIndex = 11
        Me.txtLatest.Text = ""
        Me.txtLatest.Visible = False
        '
        'ImageList1
        '
        Me.ImageList1.ImageSize = New System.Drawing.Size(16, 16)
        '
        'frmUpdate
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(376, 312)
        Me.Controls.Add(Me.txtLatest)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.btnUpdate)
        Me.Controls.Add(Me.lstLog)
        Me.Controls.Add(Me.lblLog)
        Me.Controls.Add(Me.rtbLatest)
        Me.Controls.Add(Me.lblLatestInfo)
        Me.Controls.Add(Me.lblCurrentInfo)
        Me.Controls.Add(Me.lblLatest)
        Me.Controls.Add(Me.lblLatestVersion)
        Me.Controls.Add(Me.lblCurrent)
        Me.Controls.Add(Me.lblCurrentVersion)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmUpdate"
        Me.Text = "podHack Updates"
        Me.ResumeLayout(False)

    End Sub

End Class
