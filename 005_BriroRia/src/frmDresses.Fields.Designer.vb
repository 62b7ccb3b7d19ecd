<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class frmDresses
    Inherits DevExpress.XtraEditors.XtraForm

    Public Sub New()
        InitializeComponent()
        AddKnitControls()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents tabPatterns As DevExpress.XtraTab.XtraTabControl
    Friend WithEvents tabPatt As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents TableLayoutPanel2 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents PanelControl1 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents CAD1 As CADEngine.NET.CADControl
    Friend WithEvents PanelControl2 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents CAD3 As CADEngine.NET.CADControl
    Friend WithEvents PanelControl3 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents CAD2 As CADEngine.NET.CADControl
    Friend WithEvents tabSummary As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents rtfSummary As DevExpress.XtraRichEdit.RichEditControl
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
    Friend WithEvents tbFullScreen As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents tbDecimal As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents tbEase As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents tbSave As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents tbPrint As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents chkSort As DevExpress.XtraBars.BarCheckItem
    Friend WithEvents tbHelp As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents tbCalc As DevExpress.XtraBars.BarEditItem
    Friend WithEvents RepositoryItemCalcEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
    Friend WithEvents barDockControlTop As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlBottom As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlLeft As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlRight As DevExpress.XtraBars.BarDockControl
    Friend WithEvents webPrint As System.Windows.Forms.WebBrowser
    Friend WithEvents tabDefaults As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents rtfDefaults As DevExpress.XtraRichEdit.RichEditControl
    Friend WithEvents tabDimensions As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents rtfDimensions As DevExpress.XtraRichEdit.RichEditControl
    Friend WithEvents tabAll As DevExpress.XtraTab.XtraTabControl
    Friend WithEvents tabStyle As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents GroupControl31 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents lstFNeckStyles As DevExpress.XtraEditors.ImageListBoxControl
    Friend WithEvents imgStyles As System.Windows.Forms.ImageList
    Friend WithEvents GroupControl29 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents lstMainStyles As DevExpress.XtraEditors.ImageListBoxControl
    Friend WithEvents grpYokes As DevExpress.XtraEditors.GroupControl
    Friend WithEvents XtraScrollableControl7 As DevExpress.XtraEditors.XtraScrollableControl
    Friend WithEvents optYokeSeam5 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optYokeSeam4 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optYokeSeam2 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents LabelControl43 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents optYokeSeam1 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents LabelControl62 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents optYokeStyle3 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optYokeStyle2 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optYokeStyle1 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkBYoke As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optYokeStyle4 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkFYoke As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents grpBNeck As DevExpress.XtraEditors.GroupControl
    Friend WithEvents scrollBNeck As DevExpress.XtraEditors.XtraScrollableControl
    Friend WithEvents optBNeck14 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optBNeck7 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optBNeck6 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optBNeck5 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optBNeck3 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optBNeck2 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optBNeck1 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents grpSideseam As DevExpress.XtraEditors.GroupControl
    Friend WithEvents XtraScrollableControl44 As DevExpress.XtraEditors.XtraScrollableControl
    Friend WithEvents optWaistFit3 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optWaistFit1 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents GroupControl18 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents XtraScrollableControl33 As DevExpress.XtraEditors.XtraScrollableControl
    Friend WithEvents optBClosure0 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optBClosure4 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optBClosure3 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optBClosure2 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optBClosure1 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents GroupControl9 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents XtraScrollableControl55 As DevExpress.XtraEditors.XtraScrollableControl
    Friend WithEvents optBodLength0 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optBodLength3 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optBodLength4 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optBodLength1 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents grpUClosure As DevExpress.XtraEditors.GroupControl
    Friend WithEvents XtraScrollableControl5 As DevExpress.XtraEditors.XtraScrollableControl
    Friend WithEvents optClosure8 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optClosure0 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optClosure1 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optClosure7 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optClosure2 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optClosure5 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optClosure3 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents GroupControl26 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents XtraScrollableControl68 As DevExpress.XtraEditors.XtraScrollableControl
    Friend WithEvents optBWaistStyle3 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optBWaistStyle1 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents GroupControl25 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents XtraScrollableControl67 As DevExpress.XtraEditors.XtraScrollableControl
    Friend WithEvents optFWaistStyle3 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optFWaistStyle1 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents tabDarts As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents GroupControl7 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents XtraScrollableControl34 As DevExpress.XtraEditors.XtraScrollableControl
    Friend WithEvents cmbBTorsoDartPos As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents LabelControl38 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents cmbFTorsoDartPos As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents LabelControl50 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents GroupControl36 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents XtraScrollableControl35 As DevExpress.XtraEditors.XtraScrollableControl
    Friend WithEvents cmbBLDartLength As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbBUDartLength As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbFLDartLength As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents LabelControl45 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl46 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl47 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl48 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents cmbFUDartLength As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents GroupControl37 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents XtraScrollableControl36 As DevExpress.XtraEditors.XtraScrollableControl
    Friend WithEvents cmbShoulderDartPos As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents LabelControl40 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents grpUBDarts As DevExpress.XtraEditors.GroupControl
    Friend WithEvents XtraScrollableControl9 As DevExpress.XtraEditors.XtraScrollableControl
    Friend WithEvents optBDarts2 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optBDarts1 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optBDarts0 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents GroupControl16 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents XtraScrollableControl3 As DevExpress.XtraEditors.XtraScrollableControl
    Friend WithEvents chkBWaistPleats As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkFWaistPleats As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents grpUFDarts As DevExpress.XtraEditors.GroupControl
    Friend WithEvents optFDarts15 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents XtraScrollableControl8 As DevExpress.XtraEditors.XtraScrollableControl
    Friend WithEvents optFDarts2 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optFDarts1 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optFDarts0 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optFDarts14 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents GroupControl17 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents XtraScrollableControl16 As DevExpress.XtraEditors.XtraScrollableControl
    Friend WithEvents optBTorsoDarts1 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optBTorsoDarts0 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents GroupControl19 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents XtraScrollableControl15 As DevExpress.XtraEditors.XtraScrollableControl
    Friend WithEvents optFTorsoDarts1 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optFTorsoDarts0 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents tabSleeve As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents GroupControl34 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents lstSleeveCuffs As DevExpress.XtraEditors.ImageListBoxControl
    Friend WithEvents GroupControl32 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents lstSleeveStyles As DevExpress.XtraEditors.ImageListBoxControl
    Friend WithEvents grpSlvCap As DevExpress.XtraEditors.GroupControl
    Friend WithEvents XtraScrollableControl25 As DevExpress.XtraEditors.XtraScrollableControl
    Friend WithEvents cmdCapReset As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cmdCapUp As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cmdCapDown As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LabelControl14 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblCapEase As FocusedTextBox.FocusedTextBox
    Friend WithEvents LabelControl13 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents cmbSleeveGathers As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbSleeveCapHeight As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents LabelControl11 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl12 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents grpSlvPlacket As DevExpress.XtraEditors.GroupControl
    Friend WithEvents XtraScrollableControl23 As DevExpress.XtraEditors.XtraScrollableControl
    Friend WithEvents optPlacket3 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optPlacket2 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optPlacket1 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optPlacket0 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents grpSlvGodet As DevExpress.XtraEditors.GroupControl
    Friend WithEvents XtraScrollableControl21 As DevExpress.XtraEditors.XtraScrollableControl
    Friend WithEvents optSleeveGodet3 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optSleeveGodet2 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optSleeveGodet1 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents grpSlvLength As DevExpress.XtraEditors.GroupControl
    Friend WithEvents XtraScrollableControl19 As DevExpress.XtraEditors.XtraScrollableControl
    Friend WithEvents chkDetachable As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents optSlvLength4 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optSlvLength3 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optSlvLength2 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optSlvLength1 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents grpSlvHemShape As DevExpress.XtraEditors.GroupControl
    Friend WithEvents XtraScrollableControl18 As DevExpress.XtraEditors.XtraScrollableControl
    Friend WithEvents optSleeveHemShape7 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optSleeveHemShape8 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optSleeveHemShape6 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optSleeveHemShape5 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optSleeveHemShape4 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optSleeveHemShape3 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optSleeveHemShape2 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optSleeveHemShape1 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents grpSlvUnderarm As DevExpress.XtraEditors.GroupControl
    Friend WithEvents XtraScrollableControl14 As DevExpress.XtraEditors.XtraScrollableControl
    Friend WithEvents chkSleeveGusset As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents LabelControl35 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents optUnderarmSeam6 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optUnderarmSeam5 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optUnderarmSeam4 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optUnderarmSeam3 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optUnderarmSeam2 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optUnderarmSeam1 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents grpSlvSettings As DevExpress.XtraEditors.GroupControl
    Friend WithEvents XtraScrollableControl24 As DevExpress.XtraEditors.XtraScrollableControl
    Friend WithEvents cmbSleevePleatWidth As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbSleeveFlare As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbSleeveElbow As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbSleeveElbowDepth As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbSleeveHemWidth As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents cmbSleeveHemCir As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents LabelControl10 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl9 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl8 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents cmbSleeveCuffWidth As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents LabelControl7 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents cmbSleeveCuffLength As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents LabelControl34 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl6 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl5 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl91 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents cmbSleeveLength As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents tabCollar As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents GroupControl35 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents lstCollarStyles As DevExpress.XtraEditors.ImageListBoxControl
    Friend WithEvents grpCollarStyle As DevExpress.XtraEditors.GroupControl
    Friend WithEvents XtraScrollableControl31 As DevExpress.XtraEditors.XtraScrollableControl
    Friend WithEvents LabelControl53 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl72 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents cmbCollarBandHeight As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbPeakDepth As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbNotchPoint As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbLapelAngle As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbCollarBandWidth As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbLapelWidth As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents chkCollarBand As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents cmbNotchAngle As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents LabelControl41 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents cmbNotchDepth As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents LabelControl15 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents cmbCollar As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents LabelControl16 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl26 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl17 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl22 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl18 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl23 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl19 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents cmbCollarSpread As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents LabelControl20 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents cmbCollarPoints As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents LabelControl21 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl24 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents cmbNotchWidth As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents GroupControl11 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents XtraScrollableControl6 As DevExpress.XtraEditors.XtraScrollableControl
    Friend WithEvents optLapelShape2 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optLapelShape1 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents GroupControl24 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents XtraScrollableControl53 As DevExpress.XtraEditors.XtraScrollableControl
    Friend WithEvents optLapel3 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optLapel2 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optLapel1 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents GroupControl28 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents XtraScrollableControl10 As DevExpress.XtraEditors.XtraScrollableControl
    Friend WithEvents optCollarLine1 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optCollarLine3 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optCollarLine2 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents grpCollarRoll As DevExpress.XtraEditors.GroupControl
    Friend WithEvents XtraScrollableControl29 As DevExpress.XtraEditors.XtraScrollableControl
    Friend WithEvents optRollType4 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optRollType3 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optRollType2 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optRollType1 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents grpCollarShawlNotch As DevExpress.XtraEditors.GroupControl
    Friend WithEvents XtraScrollableControl26 As DevExpress.XtraEditors.XtraScrollableControl
    Friend WithEvents optShawlNotchType3 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optShawlNotchType2 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optShawlNotchType1 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents grpCollarNotch As DevExpress.XtraEditors.GroupControl
    Friend WithEvents XtraScrollableControl27 As DevExpress.XtraEditors.XtraScrollableControl
    Friend WithEvents optNotchType2 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optNotchType1 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents tabPocket As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents GroupControl1 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents XtraScrollableControl61 As DevExpress.XtraEditors.XtraScrollableControl
    Friend WithEvents LabelControl113 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents cmbPktWidth1 As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbPktHeight1 As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents LabelControl114 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl115 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents cmbPocket1 As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbPktWidth2 As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbPktHeight2 As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents LabelControl116 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents cmbPocket8 As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbPocket2 As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents LabelControl117 As DevExpress.XtraEditors.LabelControl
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
    Friend WithEvents GroupControl33 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents XtraScrollableControl32 As DevExpress.XtraEditors.XtraScrollableControl
    Friend WithEvents optLPocket9 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optLPocket8 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optLPocket5 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optLPocket3 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optLPocket7 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optLPocket10 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optLPocket6 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optLPocket2 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optLPocket1 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optLPocket0 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents cmbLPocketHeight As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents LabelControl28 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl32 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents cmbPktBag As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents LabelControl25 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl29 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl30 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents cmbPktDepth As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbPktOpen As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents LabelControl31 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents tabSkirt As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents GroupControl23 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents XtraScrollableControl1 As DevExpress.XtraEditors.XtraScrollableControl
    Friend WithEvents optCircle4 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optCircle3 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optCircle2 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optCircle1 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents GroupControl45 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents lstSkirtStyles As DevExpress.XtraEditors.ImageListBoxControl
    Friend WithEvents GroupControl2 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents XtraScrollableControl11 As DevExpress.XtraEditors.XtraScrollableControl
    Friend WithEvents chkFKickPleat As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkBKickPleat As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents GroupControl21 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents XtraScrollableControl64 As DevExpress.XtraEditors.XtraScrollableControl
    Friend WithEvents optFlounce5 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optFlounce4 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optFlounce3 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optFlounce2 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optFlounce1 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents GroupControl8 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents XtraScrollableControl54 As DevExpress.XtraEditors.XtraScrollableControl
    Friend WithEvents cmbKickPleat As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents LabelControl64 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl78 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl63 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl42 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents cmbHipDepth As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents LabelControl79 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl94 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents cmbLYokeDepth As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbSkirtGathers As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents LabelControl71 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents cmbNumPleats As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents LabelControl73 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents cmbFlare As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents LabelControl74 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents cmbPleatWidth As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents LabelControl87 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl100 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents cmbSkirtLength As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbFlareDepth As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbCfExtension As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents LabelControl49 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents cmbCbExtension As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents LabelControl89 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl92 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents GroupControl20 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents XtraScrollableControl63 As DevExpress.XtraEditors.XtraScrollableControl
    Friend WithEvents optWrapShape6 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optWrapShape5 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optWrapShape4 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optWrapShape3 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optWrapShape2 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optWrapShape1 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents GroupControl10 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents XtraScrollableControl13 As DevExpress.XtraEditors.XtraScrollableControl
    Friend WithEvents optBWaistDarts0 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optBWaistDarts1 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents GroupControl15 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents XtraScrollableControl56 As DevExpress.XtraEditors.XtraScrollableControl
    Friend WithEvents optFWaistDarts0 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optFWaistDarts1 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents GroupControl5 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents XtraScrollableControl49 As DevExpress.XtraEditors.XtraScrollableControl
    Friend WithEvents optTiers3 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optTiers2 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optTiers1 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents GroupControl4 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents XtraScrollableControl50 As DevExpress.XtraEditors.XtraScrollableControl
    Friend WithEvents optGores2 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optGores1 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents GroupControl12 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents XtraScrollableControl59 As DevExpress.XtraEditors.XtraScrollableControl
    Friend WithEvents optSkirtLength5 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optSkirtLength4 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optSkirtLength3 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optSkirtLength2 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optSkirtLength1 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents GroupControl22 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents XtraScrollableControl51 As DevExpress.XtraEditors.XtraScrollableControl
    Friend WithEvents optSkirtYoke7 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optSkirtYoke6 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optSkirtYoke5 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optSkirtYoke4 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optSkirtYoke3 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optSkirtYoke2 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optSkirtYoke1 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents grpHemSweep As DevExpress.XtraEditors.GroupControl
    Friend WithEvents XtraScrollableControl58 As DevExpress.XtraEditors.XtraScrollableControl
    Friend WithEvents optHemSweep3 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optHemSweep2 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optHemSweep1 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents tabHemline As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents GroupControl6 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents optBNeck8 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optLPocket4 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optBNeck4 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents picStylePicBack As System.Windows.Forms.PictureBox
    Friend WithEvents optHemShape6 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optInsetPleats2 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents picStylePicFront As System.Windows.Forms.PictureBox
    Friend WithEvents cmbShoulderPoint As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents picBack As System.Windows.Forms.PictureBox
    Friend WithEvents optHemShape2 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents picFront As System.Windows.Forms.PictureBox
    Friend WithEvents optClosure17 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optBWaistStyle2 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optBodLength2 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optInsetPleats1 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optFWaistDarts3 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optFWaistStyle2 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optBNeck9 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optFWaistDarts2 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optYokeSeam3 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optBWaistDarts3 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optBWaistDarts2 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optWaistFit2 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optClosure4 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optClosure6 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents grpPleats As DevExpress.XtraEditors.GroupControl
    Friend WithEvents XtraScrollableControl38 As DevExpress.XtraEditors.XtraScrollableControl
    Friend WithEvents LabelControl33 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents chkShoulderPlacket As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkCbBoxPleat As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkSFPleat As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkCfBoxPleat As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents GroupControl41 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents XtraScrollableControl40 As DevExpress.XtraEditors.XtraScrollableControl
    Friend WithEvents optHemShape8 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optHemShape9 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optHemShape7 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optHemShape5 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optHemShape4 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optHemShape3 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optHemShape1 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents GroupControl40 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents XtraScrollableControl39 As DevExpress.XtraEditors.XtraScrollableControl
    Friend WithEvents optGodetStyle3 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optGodetStyle2 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optGodetStyle1 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents GroupControl39 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents XtraScrollableControl57 As DevExpress.XtraEditors.XtraScrollableControl
    Friend WithEvents optHem0 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optHem9 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optHem8 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optHem7 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optHem6 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optHem5 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optHem4 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optHem3 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optHem2 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optHem1 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents GroupControl38 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents XtraScrollableControl37 As DevExpress.XtraEditors.XtraScrollableControl
    Friend WithEvents LabelControl85 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents cmbFHemDepth As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents LabelControl84 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents cmbGodetWidth As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbGodetHeight As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbRuffleGathers As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents LabelControl51 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl52 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl54 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl55 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents cmbRuffleWidth As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbBHemDepth As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents LabelControl83 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents tabSettings As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents GroupControl3 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents XtraScrollableControl30 As DevExpress.XtraEditors.XtraScrollableControl
    Friend WithEvents seBNeckLeftRight As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents seFNeckLeftRight As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents LabelControl36 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btnBNeckReset As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnFNeckReset As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LabelControl108 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl123 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl124 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents seBNeckUpDown As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents seFNeckUpDown As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents GroupControl14 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents XtraScrollableControl47 As DevExpress.XtraEditors.XtraScrollableControl
    Friend WithEvents seBArmLeftRight As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents seFArmLeftRight As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents LabelControl37 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btnBArmReset As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnFArmReset As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LabelControl96 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl97 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl98 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents seBArmUpDown As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents seFArmUpDown As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents GroupControl13 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents XtraScrollableControl22 As DevExpress.XtraEditors.XtraScrollableControl
    Friend WithEvents cmbStretch As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents GroupControl47 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents XtraScrollableControl46 As DevExpress.XtraEditors.XtraScrollableControl
    Friend WithEvents cmbBYokeDepth As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbYokeGathers As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents LabelControl39 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl44 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl56 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents cmbFYokeDepth As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents GroupControl27 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents XtraScrollableControl69 As DevExpress.XtraEditors.XtraScrollableControl
    Friend WithEvents cmbCbWaistDepth As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents LabelControl103 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl104 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents cmbCfWaistDepth As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents GroupControl44 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents XtraScrollableControl43 As DevExpress.XtraEditors.XtraScrollableControl
    Friend WithEvents cmbHipEase As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbWaistEase As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents LabelControl68 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl69 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl70 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents cmbChestEase As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents GroupControl43 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents XtraScrollableControl42 As DevExpress.XtraEditors.XtraScrollableControl
    Friend WithEvents cmbHem As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbFacings As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents LabelControl65 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl66 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl67 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents cmbSeams As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents GroupControl46 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents XtraScrollableControl45 As DevExpress.XtraEditors.XtraScrollableControl
    Friend WithEvents cmbZipperType As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents LabelControl27 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl95 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents cmbLength As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents LabelControl88 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl76 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents cmbShoulderHeight As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents LabelControl81 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl90 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl75 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl77 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents cmbBlousing As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbSideArmPoint As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbRaiseWaist As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents LabelControl93 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblRaise As DevExpress.XtraEditors.LabelControl
    Friend WithEvents cmbShoulderLength As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbButton As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbArmhole As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents LabelControl80 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl61 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl82 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents GroupControl42 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents XtraScrollableControl41 As DevExpress.XtraEditors.XtraScrollableControl
    Friend WithEvents cmbNeckPoint As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbNeckWidth As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbBNeckDepth As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents LabelControl57 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl58 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl59 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl60 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents cmbFNeckDepth As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents ToolTipController1 As DevExpress.Utils.ToolTipController
    Friend WithEvents XtraScrollableControl2 As DevExpress.XtraEditors.XtraScrollableControl
    ''' <summary>
    ''' The option buttons, lists and boxes that 007's knit code (linked) drives on this screen and that
    ''' its layout lacks, each placed below the group of its sibling control.
    ''' </summary>
    Private Sub AddKnitControls()
        Dim iGroup As Integer = 100
        optFDarts4 = NewKnitOption(optFDarts0, "optFDarts4", 4, "", optFDarts0.Properties.RadioGroupIndex)
        optFDarts5 = NewKnitOption(optFDarts0, "optFDarts5", 5, "", optFDarts0.Properties.RadioGroupIndex)
        optFDarts6 = NewKnitOption(optFDarts0, "optFDarts6", 6, "", optFDarts0.Properties.RadioGroupIndex)
        optFDarts7 = NewKnitOption(optFDarts0, "optFDarts7", 7, "", optFDarts0.Properties.RadioGroupIndex)
        optFDarts8 = NewKnitOption(optFDarts0, "optFDarts8", 8, "", optFDarts0.Properties.RadioGroupIndex)
        optFDarts9 = NewKnitOption(optFDarts0, "optFDarts9", 9, "", optFDarts0.Properties.RadioGroupIndex)
        optFDarts10 = NewKnitOption(optFDarts0, "optFDarts10", 10, "", optFDarts0.Properties.RadioGroupIndex)
        optFDarts11 = NewKnitOption(optFDarts0, "optFDarts11", 11, "", optFDarts0.Properties.RadioGroupIndex)
        optFDarts12 = NewKnitOption(optFDarts0, "optFDarts12", 12, "", optFDarts0.Properties.RadioGroupIndex)
        optFDarts13 = NewKnitOption(optFDarts0, "optFDarts13", 13, "", optFDarts0.Properties.RadioGroupIndex)
        optBDarts3 = NewKnitOption(optBDarts0, "optBDarts3", 3, "", optBDarts0.Properties.RadioGroupIndex)
        optBDarts4 = NewKnitOption(optBDarts0, "optBDarts4", 4, "", optBDarts0.Properties.RadioGroupIndex)
        optFTorsoDarts2 = NewKnitOption(optFTorsoDarts0, "optFTorsoDarts2", 2, "", optFTorsoDarts0.Properties.RadioGroupIndex)
        optFTorsoDarts3 = NewKnitOption(optFTorsoDarts0, "optFTorsoDarts3", 3, "", optFTorsoDarts0.Properties.RadioGroupIndex)
        optFTorsoDarts4 = NewKnitOption(optFTorsoDarts0, "optFTorsoDarts4", 4, "", optFTorsoDarts0.Properties.RadioGroupIndex)
        optBTorsoDarts2 = NewKnitOption(optBTorsoDarts0, "optBTorsoDarts2", 2, "", optBTorsoDarts0.Properties.RadioGroupIndex)
        optBTorsoDarts3 = NewKnitOption(optBTorsoDarts0, "optBTorsoDarts3", 3, "", optBTorsoDarts0.Properties.RadioGroupIndex)
        optBTorsoDarts4 = NewKnitOption(optBTorsoDarts0, "optBTorsoDarts4", 4, "", optBTorsoDarts0.Properties.RadioGroupIndex)
        iGroup += 1
        optPanelStyle0 = NewKnitOption(optHemSweep1, "optPanelStyle0", 0, "None", iGroup)
        optPanelStyle1 = NewKnitOption(optHemSweep1, "optPanelStyle1", 1, "Side Inset", iGroup)
        optPanelStyle2 = NewKnitOption(optHemSweep1, "optPanelStyle2", 2, "Inset", iGroup)
        iGroup += 1
        optInsetPanel1 = NewKnitOption(optHemSweep1, "optInsetPanel1", 1, "Front", iGroup)
        optInsetPanel2 = NewKnitOption(optHemSweep1, "optInsetPanel2", 2, "Back", iGroup)
        chkRuching = NewKnitOption(optHemSweep1, "chkRuching", 0, "Ruching", -1)
        iGroup += 1
        optTrain0 = NewKnitOption(optHemSweep1, "optTrain0", 0, "No Train", iGroup)
        optTrain1 = NewKnitOption(optHemSweep1, "optTrain1", 1, "Cut On", iGroup)
        optTrain2 = NewKnitOption(optHemSweep1, "optTrain2", 2, "Fishtail", iGroup)
        iGroup += 1
        optTrainHem1 = NewKnitOption(optHemSweep1, "optTrainHem1", 1, "", iGroup)
        optTrainHem2 = NewKnitOption(optHemSweep1, "optTrainHem2", 2, "", iGroup)
        optTrainHem3 = NewKnitOption(optHemSweep1, "optTrainHem3", 3, "", iGroup)
        iGroup += 1
        optTrainWaist1 = NewKnitOption(optHemSweep1, "optTrainWaist1", 1, "Fitted", iGroup)
        optTrainWaist2 = NewKnitOption(optHemSweep1, "optTrainWaist2", 2, "", iGroup)
        optTrainWaist3 = NewKnitOption(optHemSweep1, "optTrainWaist3", 3, "", iGroup)
        lstBNeckStyles = NewKnitControl(New DevExpress.XtraEditors.ImageListBoxControl, scrollBNeck, "lstBNeckStyles")
        cmbSideWaistPoint = NewKnitControl(New DevExpress.XtraEditors.ComboBoxEdit, cmbSideArmPoint, "cmbSideWaistPoint")
        cmbSideHipPoint = NewKnitControl(New DevExpress.XtraEditors.ComboBoxEdit, cmbSideArmPoint, "cmbSideHipPoint")
        cmbDartOverride = NewKnitControl(New DevExpress.XtraEditors.ComboBoxEdit, cmbShoulderDartPos, "cmbDartOverride")
        cmbDartPtVert = NewKnitControl(New DevExpress.XtraEditors.ComboBoxEdit, cmbShoulderDartPos, "cmbDartPtVert")
        cmbDartPtHorz = NewKnitControl(New DevExpress.XtraEditors.ComboBoxEdit, cmbShoulderDartPos, "cmbDartPtHorz")
        cmbBustCupAdj = NewKnitControl(New DevExpress.XtraEditors.ComboBoxEdit, cmbShoulderDartPos, "cmbBustCupAdj")
    End Sub

    Friend WithEvents optFDarts4 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optFDarts5 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optFDarts6 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optFDarts7 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optFDarts8 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optFDarts9 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optFDarts10 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optFDarts11 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optFDarts12 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optFDarts13 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optBDarts3 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optBDarts4 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optFTorsoDarts2 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optFTorsoDarts3 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optFTorsoDarts4 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optBTorsoDarts2 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optBTorsoDarts3 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optBTorsoDarts4 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optPanelStyle0 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optPanelStyle1 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optPanelStyle2 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optInsetPanel1 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optInsetPanel2 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkRuching As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optTrain0 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optTrain1 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optTrain2 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optTrainHem1 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optTrainHem2 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optTrainHem3 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optTrainWaist1 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optTrainWaist2 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optTrainWaist3 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents lstBNeckStyles As DevExpress.XtraEditors.ImageListBoxControl
    Friend WithEvents cmbSideWaistPoint As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbSideHipPoint As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbDartOverride As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbDartPtVert As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbDartPtHorz As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbBustCupAdj As DevExpress.XtraEditors.ComboBoxEdit
End Class
