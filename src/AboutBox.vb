''' <summary>
''' Help > About. Everything shown is read from the assembly's attributes.
''' </summary>
Public Class AboutBox

    Private Sub AboutBox_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        UpdateFontsColors(Me)
        With My.Application.Info
            Text = "About " & .ProductName
            lblProduct.Text = .ProductName
            lblVersion.Text = "Version " & .Version.ToString
            lblCopyright.Text = .Copyright
            lblCompany.Text = .CompanyName
            txtDescription.Text = .Description
        End With
    End Sub
End Class
