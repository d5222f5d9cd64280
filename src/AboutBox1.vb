Public Class AboutBox1

    Private Sub AboutBox1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The name and version are read from the assembly's attributes.
        Me.Text = "About " & My.Application.Info.Title
        lblProductName.Text = My.Application.Info.ProductName
        lblVersion.Text = "Version " & My.Application.Info.Version.ToString
    End Sub

End Class
