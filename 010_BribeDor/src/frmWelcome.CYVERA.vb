' 010's home screen: 005's welcome screen (linked) offering the men's garment families, each of which
' 010's ShowForm opens (Tag 1 slopers, 2 shirts, 4 jackets, 5 jumpsuits, 6 pants, 9 accessories); the
' dresses, skirts, swimwear, infants and toddlers screens are not part of this library.
Partial Public Class frmWelcome
    Private Sub frmWelcome_CYVERALoad(sender As Object, e As EventArgs) Handles Me.Load
        btnFitGarments.Text = "Slopers"
        btnBlouses.Text = "Shirts"
        btnDresses.Visible = False
        btnSkirts.Visible = False
        btnSwimwear.Visible = False
        btnInfants.Visible = False
        btnToddlers.Visible = False
    End Sub
End Class
