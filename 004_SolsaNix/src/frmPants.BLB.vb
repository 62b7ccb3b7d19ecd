' Controls 004's code (modBLBControlArrays.vb, modDesignDefaultSaveGlobals) uses on frmPants that 005's
' frmPants does not hold: 004's bodywear members of the form, created with it.
Partial Public Class frmPants
    Friend WithEvents chkCrotchPanel As New DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkSkortPanel As New DevExpress.XtraEditors.CheckEdit
    Friend WithEvents cmbCrotchWidth As New DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbPantHemMove As New DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbPantLength As New DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents optLDarts0 As New DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optPantyLeg1 As New DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optPantyLeg2 As New DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optPantyLeg3 As New DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optPantyLeg4 As New DevExpress.XtraEditors.CheckEdit
End Class
