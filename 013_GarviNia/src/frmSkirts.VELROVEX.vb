' Controls 013's code (modSkirtNavigation, modVELSANIAControlArrays.women.vb) drives on frmSkirts that
' 005's children's frmSkirts does not hold: the women's side closures and the skirt pleat width,
' created with the form and placed on a Women page of tabAll (004's modBLBFormLayout).
Partial Public Class frmSkirts
    Friend WithEvents optClosure21 As New DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optClosure22 As New DevExpress.XtraEditors.CheckEdit
    Friend WithEvents cmbSkirtPleatWidth As New DevExpress.XtraEditors.ComboBoxEdit

    Private Sub frmSkirts_WomenLoad(sender As Object, e As EventArgs) Handles Me.Load
        If tabAll.TabPages.Count > 0 AndAlso tabAll.TabPages(tabAll.TabPages.Count - 1).Name = "tabWomen" Then Return
        Dim page As DevExpress.XtraTab.XtraTabPage = AddBodywearPage(tabAll, "Women")
        AddBodywearGroup(page, "Closures", {optClosure21, optClosure22}, {"Side Button", "Side Gusset"}, "optClosure21,optClosure22")
        AddBodywearGroup(page, "Pleats", {cmbSkirtPleatWidth}, {"Pleat Width:"}, "cmbSkirtPleatWidth")
    End Sub
End Class
