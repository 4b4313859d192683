''' <summary>
''' Help > About: the product, version and copyright that the assembly carries.
''' </summary>
Public Class About_us
    Private Sub About_us_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = "About " & My.Application.Info.Title
        Label2.Text = My.Application.Info.ProductName
        Version.Text = String.Format(Version.Text, "", My.Application.Info.Version.Major, My.Application.Info.Version.Minor)
        Copyright.Text = My.Application.Info.Copyright
    End Sub
End Class
