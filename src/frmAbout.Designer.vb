<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAbout
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents lblInfo As System.Windows.Forms.Label
    Friend WithEvents lblInfo2 As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents lblAuthor As System.Windows.Forms.Label
    Friend WithEvents lblAuthor2 As System.Windows.Forms.Label
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents lblWeb As System.Windows.Forms.Label
    Friend WithEvents lblweb2 As System.Windows.Forms.Label
    Friend WithEvents lblemail As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.lblInfo = New System.Windows.Forms.Label()
        Me.lblInfo2 = New System.Windows.Forms.Label()
        Me.lblAuthor = New System.Windows.Forms.Label()
        Me.lblAuthor2 = New System.Windows.Forms.Label()
        Me.lblWeb = New System.Windows.Forms.Label()
        Me.lblweb2 = New System.Windows.Forms.Label()
        Me.lblemail = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.SuspendLayout()
        '
        'PictureBox1
        '
        Me.PictureBox1.Location = New System.Drawing.Point(8, 8)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(48, 48)
        Me.PictureBox1.TabIndex = 0
        Me.PictureBox1.TabStop = False
        '
        'lblInfo
        '
        Me.lblInfo.Location = New System.Drawing.Point(64, 8)
        Me.lblInfo.Name = "lblInfo"
        Me.lblInfo.Size = New System.Drawing.Size(224, 16)
        Me.lblInfo.TabIndex = 1
        Me.lblInfo.Text = "podHack 2"
        '
        'lblInfo2
        '
        Me.lblInfo2.Location = New System.Drawing.Point(64, 32)
        Me.lblInfo2.Name = "lblInfo2"
        Me.lblInfo2.Size = New System.Drawing.Size(224, 24)
        Me.lblInfo2.TabIndex = 2
        Me.lblInfo2.Text = "Applies and removes iPod hacks."
        '
        'lblAuthor
        '
        Me.lblAuthor.Location = New System.Drawing.Point(8, 64)
        Me.lblAuthor.Name = "lblAuthor"
        Me.lblAuthor.Size = New System.Drawing.Size(56, 16)
        Me.lblAuthor.TabIndex = 3
        Me.lblAuthor.Text = "Author:"
        '
        'lblAuthor2
        '
        Me.lblAuthor2.Location = New System.Drawing.Point(64, 64)
        Me.lblAuthor2.Name = "lblAuthor2"
        Me.lblAuthor2.Size = New System.Drawing.Size(224, 16)
        Me.lblAuthor2.TabIndex = 4
        '
        'lblWeb
        '
        Me.lblWeb.Location = New System.Drawing.Point(8, 88)
        Me.lblWeb.Name = "lblWeb"
        Me.lblWeb.Size = New System.Drawing.Size(56, 16)
        Me.lblWeb.TabIndex = 5
        Me.lblWeb.Text = "Web:"
        '
        'lblweb2
        '
        Me.lblweb2.Location = New System.Drawing.Point(64, 88)
        Me.lblweb2.Name = "lblweb2"
        Me.lblweb2.Size = New System.Drawing.Size(224, 16)
        Me.lblweb2.TabIndex = 6
        Me.lblweb2.Text = "http://homepages.example/~podfan/ipod/"
        '
        'lblemail
        '
        Me.lblemail.Location = New System.Drawing.Point(8, 112)
        Me.lblemail.Name = "lblemail"
        Me.lblemail.Size = New System.Drawing.Size(56, 16)
        Me.lblemail.TabIndex = 7
        Me.lblemail.Text = "E-mail:"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(64, 112)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(224, 16)
        Me.Label2.TabIndex = 8
        '
        'btnClose
        '
        Me.btnClose.Location = New System.Drawing.Point(208, 136)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(80, 23)
        Me.btnClose.TabIndex = 9
        Me.btnClose.Text = "&Close"
        '
        'ImageList1
        '
        Me.ImageList1.ImageSize = New System.Drawing.Size(16, 16)
        '
        'frmAbout
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(296, 168)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.lblemail)
        Me.Controls.Add(Me.lblweb2)
        Me.Controls.Add(Me.lblWeb)
        Me.Controls.Add(Me.lblAuthor2)
        Me.Controls.Add(Me.lblAuthor)
        Me.Controls.Add(Me.lblInfo2)
        Me.Controls.Add(Me.lblInfo)
        Me.Controls.Add(Me.PictureBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmAbout"
        Me.Text = "About podHack 2"
        Me.ResumeLayout(False)

    End Sub
End Class
