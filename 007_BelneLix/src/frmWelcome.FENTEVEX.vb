' 007's home screen: 005's welcome screen (linked) offering the knit garment families that 007's
' dispatchers (modPatterns) draft and its designer database (CameoFENTEVEXDesigner) lists: Tag 1 fit
' garments, 2 tops, 3 dresses, 8 skirts, 9 accessories; the jackets and children's screens are not
' part of this library.
Partial Public Class frmWelcome
    Private Sub frmWelcome_FENTEVEXLoad(sender As Object, e As EventArgs) Handles Me.Load
        btnJackets.Visible = False
        btnJumpsuits.Visible = False
        btnPants.Visible = False
        btnSwimwear.Visible = False
        btnInfants.Visible = False
        btnToddlers.Visible = False
    End Sub
End Class
