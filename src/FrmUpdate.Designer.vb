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
    Friend WithEvents lglCurrentInfo As System.Windows.Forms.Label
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

End Class
