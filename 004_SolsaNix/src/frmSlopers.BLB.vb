' Controls 004's code (modBLBControlArrays.vb, modDesignDefaultSaveGlobals) uses on frmSlopers that 005's
' frmSlopers does not hold: 004's bodywear members of the form, created with it.
Partial Public Class frmSlopers
    Friend WithEvents chkMastectomy As New DevExpress.XtraEditors.CheckEdit
    Friend WithEvents cmbDartOverride As New DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbPantHemMove As New DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbSideHipPoint As New DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbSideWaistPoint As New DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbStretch As New DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents optBraShape0 As New DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optBraShape1 As New DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optBraShape2 As New DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optBraShape3 As New DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optBraShape4 As New DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optWaistFit1 As New DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optWaistFit2 As New DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optWaistFit3 As New DevExpress.XtraEditors.CheckEdit
End Class
