' Controls 004's code (modBLBControlArrays.vb, modDesignDefaultSaveGlobals) uses on frmSwimwear that 005's
' frmSwimwear does not hold: 004's bodywear members of the form, created with it.
Partial Public Class frmSwimwear
    Friend WithEvents chkCrotchPanel As New DevExpress.XtraEditors.CheckEdit
    Friend WithEvents cmbArmhole As New DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbCbDrop As New DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbCbExtension As New DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbCfDrop As New DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbCfExtension As New DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbFlare As New DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbLength As New DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbNeckPoint As New DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbNeckWidth As New DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbPantyStretch As New DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbRaiseWaistline As New DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbShoulderHeight As New DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbShoulderLength As New DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbShoulderPoint As New DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbSsDrop As New DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents lstBNeckStyles As New DevExpress.XtraEditors.ImageListBoxControl
    Friend WithEvents lstBodiceStyle As New DevExpress.XtraEditors.ImageListBoxControl
    Friend WithEvents lstFNeckStyles As New DevExpress.XtraEditors.ImageListBoxControl
    Friend WithEvents lstSkirtStyles As New DevExpress.XtraEditors.ImageListBoxControl
    Friend WithEvents optBodLength0 As New DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optBodLength1 As New DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optBodLength2 As New DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optFDarts0 As New DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optFDarts1 As New DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optLDarts0 As New DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optLDarts1 As New DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optLDarts2 As New DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optLegCut6 As New DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optLeotardLegStyle1 As New DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optLeotardLegStyle2 As New DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optLeotardLegStyle3 As New DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optLeotardLegStyle4 As New DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optLeotardLegStyle5 As New DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optPanties6 As New DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optWaistFit1 As New DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optWaistFit2 As New DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optWaistFit3 As New DevExpress.XtraEditors.CheckEdit
End Class
