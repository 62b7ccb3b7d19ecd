Partial Class frmEthnic
    Inherits DevExpress.XtraEditors.XtraForm

    Friend WithEvents cmbPktWidth3 As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbPktHeight8 As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbPktHeight3 As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbPktWidth8 As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents LabelControl118 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents cmbPocket7 As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbPocket3 As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents LabelControl119 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents cmbPktWidth4 As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbPktHeight7 As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbPktHeight4 As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbPktWidth7 As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents LabelControl120 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents cmbPocket6 As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbPocket4 As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents LabelControl121 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents cmbPktWidth5 As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbPktHeight6 As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbPktHeight5 As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbPktWidth6 As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents LabelControl122 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents cmbPocket5 As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents optLPocket9 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optLPocket8 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optLPocket5 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optLPocket4 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optLPocket3 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optLPocket7 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optLPocket10 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optLPocket6 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optLPocket2 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optLPocket1 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optLPocket0 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optFDarts17 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents barTools As DevExpress.XtraBars.BarManager
    Friend WithEvents Bar1 As DevExpress.XtraBars.Bar
    Friend WithEvents tbHome As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents tbCharts As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents tbDefaults As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents tbGuideSheet As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents tbSloper As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents tbView As DevExpress.XtraBars.BarSubItem
    Friend WithEvents tbZoomAll As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents tbZoomWin As DevExpress.XtraBars.BarButtonItem
End Class
