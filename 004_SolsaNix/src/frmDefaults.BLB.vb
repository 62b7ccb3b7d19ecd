' Controls 004's code (modBLBControlArrays.vb, modDesignDefaultSaveGlobals) uses on frmDefaults that 005's
' frmDefaults does not hold: 004's bodywear members of the form, created with it.
Partial Public Class frmDefaults
    Friend WithEvents cmbBStrapOffset As New DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbBraBand As New DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbBraHeight As New DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbCbHeight As New DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbCfHeight As New DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbCfWidth As New DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbCrotchWidth As New DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbDartOverride As New DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbFStrapOffset As New DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbSideHipPoint As New DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbSideWaistPoint As New DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbSleeveShortLen As New DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbSleeveThreeQtrLen As New DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbSleeveWristLen As New DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbStrapWidth As New DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbUnderarmHeight As New DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents optBraShape0 As New DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optBraShape1 As New DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optBraShape2 As New DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optBraShape3 As New DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optBraShape4 As New DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optWaistFit1 As New DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optWaistFit2 As New DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optWaistFit3 As New DevExpress.XtraEditors.CheckEdit
End Class
