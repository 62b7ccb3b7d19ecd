' The jacket buttons 010's SetPeplumStyles sets that the men's jacket screen lacks (front closure 7, the midriff's
' waistband button 2): on no panel, so hidden.
Partial Public Class frmJackets
    Friend WithEvents optClosure7 As New DevExpress.XtraEditors.CheckEdit With {.Name = "optClosure7"}
    Friend WithEvents optMidriff2 As New DevExpress.XtraEditors.CheckEdit With {.Name = "optMidriff2"}
End Class
