''' <summary>
''' Fills an About dialog with the product name, version and company when it loads, and logs the
''' time before the Close button closes it.
''' </summary>
Public Class frmAbout

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub About_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' These values come from the assembly's product, version and company attributes.
        lblInfo.Text = Application.ProductName & " v" & Application.ProductVersion
        lblAuthor2.Text = Application.CompanyName
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        WriteLog(Time & " - Exited About Dialog.")
        Close()
    End Sub
End Class
