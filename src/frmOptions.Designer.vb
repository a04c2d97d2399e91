Partial Class frmOptions
    Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
    Public Sub New()
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)

        If disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)

    End Sub
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    Friend WithEvents lblPodHackoptions As System.Windows.Forms.Label
    Friend WithEvents chkCheckUpdate As System.Windows.Forms.CheckBox
    Friend WithEvents btnApply As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents chkCheck As System.Windows.Forms.CheckBox
    Friend WithEvents chkInfo As System.Windows.Forms.CheckBox
    Friend WithEvents Status As System.Windows.Forms.StatusBar
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.lblPodHackoptions = New System.Windows.Forms.Label()
        Me.chkCheckUpdate = New System.Windows.Forms.CheckBox()
        Me.chkCheck = New System.Windows.Forms.CheckBox()
        Me.chkInfo = New System.Windows.Forms.CheckBox()
        Me.btnApply = New System.Windows.Forms.Button()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.Status = New System.Windows.Forms.StatusBar()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.SuspendLayout()
        '
        'lblPodHackoptions
        '
        Me.lblPodHackoptions.Location = New System.Drawing.Point(8, 8)
        Me.lblPodHackoptions.Name = "lblPodHackoptions"
        Me.lblPodHackoptions.Size = New System.Drawing.Size(176, 16)
        Me.lblPodHackoptions.TabIndex = 0
        Me.lblPodHackoptions.Text = "podHack Options"
        '
        'chkCheckUpdate
        '
        Me.chkCheckUpdate.Location = New System.Drawing.Point(8, 32)
        Me.chkCheckUpdate.Name = "chkCheckUpdate"
        Me.chkCheckUpdate.Size = New System.Drawing.Size(248, 24)
        Me.chkCheckUpdate.TabIndex = 1
        Me.chkCheckUpdate.Text = "Check for updates on startup"
        '
        'chkCheck
        '
        Me.chkCheck.Location = New System.Drawing.Point(8, 56)
        Me.chkCheck.Name = "chkCheck"
        Me.chkCheck.Size = New System.Drawing.Size(248, 24)
        Me.chkCheck.TabIndex = 2
        Me.chkCheck.Text = "Check for iPod on startup"
        '
        'chkInfo
        '
        Me.chkInfo.Location = New System.Drawing.Point(8, 80)
        Me.chkInfo.Name = "chkInfo"
        Me.chkInfo.Size = New System.Drawing.Size(248, 24)
        Me.chkInfo.TabIndex = 3
        Me.chkInfo.Text = "Load iPod information on startup"
        '
        'btnApply
        '
        Me.btnApply.Enabled = False
        Me.btnApply.Location = New System.Drawing.Point(88, 112)
        Me.btnApply.Name = "btnApply"
        Me.btnApply.Size = New System.Drawing.Size(80, 23)
        Me.btnApply.TabIndex = 4
        Me.btnApply.Text = "&Apply"
        '
        'btnClose
        '
        Me.btnClose.Location = New System.Drawing.Point(176, 112)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(80, 23)
        Me.btnClose.TabIndex = 5
        Me.btnClose.Text = "C&lose"
        '
        'Status
        '
        Me.Status.Location = New System.Drawing.Point(0, 144)
        Me.Status.Name = "Status"
        Me.Status.Size = New System.Drawing.Size(264, 22)
        Me.Status.SizingGrip = False
        Me.Status.TabIndex = 6
        Me.Status.Text = "Status:"
        '
        'ImageList1
        '
        Me.ImageList1.ImageSize = New System.Drawing.Size(16, 16)
        '
        'frmOptions
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(264, 166)
        Me.Controls.Add(Me.Status)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.btnApply)
        Me.Controls.Add(Me.chkInfo)
        Me.Controls.Add(Me.chkCheck)
        Me.Controls.Add(Me.chkCheckUpdate)
        Me.Controls.Add(Me.lblPodHackoptions)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmOptions"
        Me.Text = "podHack Options"
        Me.ResumeLayout(False)

    End Sub
#End Region

End Class
