Partial Class frmNews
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
    Friend WithEvents lblNews As System.Windows.Forms.Label
    Friend WithEvents rtbNews As System.Windows.Forms.RichTextBox
    Friend WithEvents Status As System.Windows.Forms.StatusBar
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents btnGet As System.Windows.Forms.Button
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.lblNews = New System.Windows.Forms.Label()
        Me.rtbNews = New System.Windows.Forms.RichTextBox()
        Me.btnGet = New System.Windows.Forms.Button()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.Status = New System.Windows.Forms.StatusBar()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.SuspendLayout()
        '
        'lblNews
        '
        Me.lblNews.Location = New System.Drawing.Point(8, 8)
        Me.lblNews.Name = "lblNews"
        Me.lblNews.Size = New System.Drawing.Size(176, 16)
        Me.lblNews.TabIndex = 0
        Me.lblNews.Text = "Latest podHack News:"
        '
        'rtbNews
        '
        Me.rtbNews.Location = New System.Drawing.Point(8, 24)
        Me.rtbNews.Name = "rtbNews"
        Me.rtbNews.ReadOnly = True
        Me.rtbNews.Size = New System.Drawing.Size(360, 176)
        Me.rtbNews.TabIndex = 1
        Me.rtbNews.Text = ""
        '
        'btnGet
        '
        Me.btnGet.Location = New System.Drawing.Point(200, 208)
        Me.btnGet.Name = "btnGet"
        Me.btnGet.Size = New System.Drawing.Size(80, 23)
        Me.btnGet.TabIndex = 2
        Me.btnGet.Text = "&Get"
        Me.ToolTip1.SetToolTip(Me.btnGet, "Get the latest podHack news.")
        '
        'btnClose
        '
        Me.btnClose.Location = New System.Drawing.Point(288, 208)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(80, 23)
        Me.btnClose.TabIndex = 3
        Me.btnClose.Text = "C&lose"
        '
        'Status
        '
        Me.Status.Location = New System.Drawing.Point(0, 240)
        Me.Status.Name = "Status"
        Me.Status.Size = New System.Drawing.Size(376, 22)
        Me.Status.SizingGrip = False
        Me.Status.TabIndex = 4
        Me.Status.Text = "Status:"
        '
        'ImageList1
        '
        Me.ImageList1.ImageSize = New System.Drawing.Size(16, 16)
        '
        'frmNews
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(376, 262)
        Me.Controls.Add(Me.Status)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.btnGet)
        Me.Controls.Add(Me.rtbNews)
        Me.Controls.Add(Me.lblNews)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmNews"
        Me.Text = "podHack News"
        Me.ResumeLayout(False)

    End Sub
#End Region

End Class
