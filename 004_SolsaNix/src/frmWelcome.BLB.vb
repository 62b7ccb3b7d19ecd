' 004's home screen: 005's welcome screen (linked) offering the bodywear families. giGarmentType comes
' from each button's Tag (GetFormNameForCreateStyle: 1 slopers, 6 pants, 8 skirts, 9 accessories,
' 10 foundation, 11 activewear, 12 swimwear); the children's screens are not part of this library.
Partial Public Class frmWelcome
    Private Sub frmWelcome_BLBLoad(sender As Object, e As EventArgs) Handles Me.Load
        btnFitGarments.Text = "Slopers"
        btnBlouses.Text = "Foundation"
        btnBlouses.Tag = "10"
        btnDresses.Text = "Activewear"
        btnDresses.Tag = "11"
        btnJackets.Visible = False
        btnJumpsuits.Visible = False
        btnInfants.Visible = False
        btnToddlers.Visible = False
    End Sub
End Class
