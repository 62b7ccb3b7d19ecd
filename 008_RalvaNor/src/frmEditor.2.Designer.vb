Partial Class frmEditor
    Inherits DevExpress.XtraEditors.XtraForm

    Friend WithEvents BarAndDockingController1 As DevExpress.XtraBars.BarAndDockingController
    Friend WithEvents PanelControl1 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents lblCmd As System.Windows.Forms.Label
    Friend WithEvents imgStatusList As System.Windows.Forms.ImageList
    Friend WithEvents CAD1 As CADEngine.NET.CADControl
    Friend WithEvents SD1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents LFLBarManager As DevExpress.XtraBars.BarManager
    Friend WithEvents Bar2 As DevExpress.XtraBars.Bar
    Friend WithEvents mnuFile As DevExpress.XtraBars.BarSubItem
    Friend WithEvents btnNew As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnOpen As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnMerge As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnViewer As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnSave As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnSaveAs As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnCut As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnDXF As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnPNG As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnPrint As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnReprint As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnPrintMarks As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnOpenFolder As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnHome As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnSysMgr As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnExit As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents mnuSelect As DevExpress.XtraBars.BarSubItem
    Friend WithEvents btnSelectAdjoining As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnSelectAll As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnSelectCrossing As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnColorSelect As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnReverseSelect As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnSelectSymbols As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnSelectionFilter As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnBFTool As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnTFTool As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents mnuCreate As DevExpress.XtraBars.BarSubItem
    Friend WithEvents btnLine As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnArc As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnCircle As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnContLine As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnContinuousCurve As DevExpress.XtraBars.BarButtonItem
End Class
