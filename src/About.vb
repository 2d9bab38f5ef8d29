Public Class About

    ''' <summary>
    ''' Product, version, copyright and company come from the assembly.
    ''' </summary>
    Private Sub About_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        With My.Application.Info
            Me.Text = "About " & .ProductName
            lblProductName.Text = .ProductName
            lblVersion.Text = "Version " & .Version.ToString
            lblCopyright.Text = .Copyright
            lblCompanyName.Text = .CompanyName
        End With
    End Sub
End Class
