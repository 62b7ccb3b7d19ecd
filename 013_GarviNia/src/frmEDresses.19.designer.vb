Partial Class frmEDresses
    Inherits DevExpress.XtraEditors.XtraForm

#Region "Windows Form Designer generated code "

    Friend WithEvents optClosure3 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents grpSideseam As DevExpress.XtraEditors.GroupControl
    Friend WithEvents XtraScrollableControl6 As DevExpress.XtraEditors.XtraScrollableControl
    Friend WithEvents optWaistFit2 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optWaistFit1 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optBDartStyle2 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optBDartStyle1 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optBDartStyle0 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents grpFDartStyle As DevExpress.XtraEditors.GroupControl
    Friend WithEvents optFDartStyle2 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optFDartStyle1 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optFDartStyle0 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents GroupControl37 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents XtraScrollableControl36 As DevExpress.XtraEditors.XtraScrollableControl
    Friend WithEvents cmbBTorsoDartPos As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbShoulderDartPos As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbDartPtHorz As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbDartPtVert As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents LabelControl49 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl50 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents GroupControl35 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents XtraScrollableControl34 As DevExpress.XtraEditors.XtraScrollableControl
    Friend WithEvents cmbBustCupAdj As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbDartOverride As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents LabelControl45 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents GroupControl36 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents XtraScrollableControl35 As DevExpress.XtraEditors.XtraScrollableControl
    Friend WithEvents cmbBShoulderDartLen As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbBLDartLength As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbBUDartLength As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbFLDartLength As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents LabelControl47 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl102 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents cmbFUDartLength As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents GroupControl7 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents XtraScrollableControl4 As DevExpress.XtraEditors.XtraScrollableControl
    Friend WithEvents optLapelShape2 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optLapelShape1 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents GroupControl18 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents XtraScrollableControl12 As DevExpress.XtraEditors.XtraScrollableControl
    Friend WithEvents optLapel3 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optLapel2 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optLapel1 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents grpCollarSettings As DevExpress.XtraEditors.GroupControl
    Friend WithEvents XtraScrollableControl30 As DevExpress.XtraEditors.XtraScrollableControl
    Friend WithEvents cmbCollar As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents LabelControl26 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl22 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl23 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents cmbCollarSpread As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbCollarPoints As DevExpress.XtraEditors.ComboBoxEdit
#End Region

End Class
