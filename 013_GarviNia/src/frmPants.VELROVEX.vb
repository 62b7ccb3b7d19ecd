' Controls 013's code (modPantsNavigation, modVELSANIAControlArrays.women.vb) drives on frmPants that
' 005's children's frmPants does not hold: the women's side closures and the pant hem move, created with
' the form and placed on a Women page of tabAll (004's modBLBFormLayout).
Partial Public Class frmPants
    Friend WithEvents optClosure21 As New DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optClosure22 As New DevExpress.XtraEditors.CheckEdit
    Friend WithEvents cmbPantHemMove As New DevExpress.XtraEditors.ComboBoxEdit

    Private Sub frmPants_WomenLoad(sender As Object, e As EventArgs) Handles Me.Load
        If tabAll.TabPages.Count > 0 AndAlso tabAll.TabPages(tabAll.TabPages.Count - 1).Name = "tabWomen" Then Return
        Dim page As DevExpress.XtraTab.XtraTabPage = AddBodywearPage(tabAll, "Women")
        AddBodywearGroup(page, "Closures", {optClosure21, optClosure22}, {"Side Button", "Side Gusset"}, "optClosure21,optClosure22")
        AddBodywearGroup(page, "Settings", {cmbPantHemMove}, {"Pant Hem Move:"}, "cmbPantHemMove")
    End Sub
End Class
