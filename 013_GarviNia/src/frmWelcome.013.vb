' The Women's Daywear Library starts on 005's home screen (frmWelcome, linked), whose garment buttons are
' the children's. 013 has no toddler, infant or swimwear screens; it has sheaths (garment type 7) and the
' collections (frmCollections, whose page opens the collection designers). Their buttons take those.
Partial Class frmWelcome

    Private Sub frmWelcome_WomenLoad(sender As Object, e As EventArgs) Handles Me.Load
        btnToddlers.Text = "Sheaths"
        btnToddlers.Tag = "7"
        btnInfants.Text = "Collections"
        RemoveHandler btnInfants.Click, AddressOf mnuGarments_Click
        AddHandler btnInfants.Click, AddressOf btnCollections_Click
        btnSwimwear.Visible = False
    End Sub

    Private Sub btnCollections_Click(sender As Object, e As EventArgs)
        gsPrevFormLoadedFlag = gsFormFlag
        UnloadPrevFormLoaded()
        gsFormFlag = "frmCollections"
        ShowForm()
    End Sub

End Class
