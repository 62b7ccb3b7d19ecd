<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class frmSkirts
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
    Friend WithEvents XtraTabPage1 As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents GroupControl8 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents XtraScrollableControl1 As DevExpress.XtraEditors.XtraScrollableControl
    Friend WithEvents optCircle4 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optCircle3 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optCircle2 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optCircle1 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents GroupControl22 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents lstMainStyles As DevExpress.XtraEditors.ImageListBoxControl
    Friend WithEvents imgStyles As System.Windows.Forms.ImageList
    Friend WithEvents GroupControl10 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents XtraScrollableControl12 As DevExpress.XtraEditors.XtraScrollableControl
    Friend WithEvents optFlounce5 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optFlounce4 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optFlounce3 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optFlounce2 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optFlounce1 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents GroupControl9 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents XtraScrollableControl9 As DevExpress.XtraEditors.XtraScrollableControl
    Friend WithEvents optWrapShape6 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optWrapShape5 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optWrapShape4 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optWrapShape3 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optWrapShape2 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optWrapShape1 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents grpUClosure As DevExpress.XtraEditors.GroupControl
    Friend WithEvents XtraScrollableControl5 As DevExpress.XtraEditors.XtraScrollableControl
    Friend WithEvents optClosure0 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optClosure10 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optClosure9 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optClosure5 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optClosure4 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optClosure3 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optClosure2 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optClosure1 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents GroupControl4 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents XtraScrollableControl3 As DevExpress.XtraEditors.XtraScrollableControl
    Friend WithEvents optGores2 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optGores1 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents GroupControl5 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents XtraScrollableControl6 As DevExpress.XtraEditors.XtraScrollableControl
    Friend WithEvents optTiers3 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optTiers2 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optTiers1 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents GroupControl11 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents XtraScrollableControl13 As DevExpress.XtraEditors.XtraScrollableControl
    Friend WithEvents optWaist7 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optWaist11 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optWaist4 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optWaist3 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optWaist9 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optWaist6 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optWaist5 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optWaist2 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optWaist1 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents GroupControl17 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents XtraScrollableControl16 As DevExpress.XtraEditors.XtraScrollableControl
    Friend WithEvents optBWaistDarts3 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optBWaistDarts2 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optBWaistDarts1 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents GroupControl16 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents XtraScrollableControl15 As DevExpress.XtraEditors.XtraScrollableControl
    Friend WithEvents optFWaistDarts3 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optFWaistDarts2 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optFWaistDarts1 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents GroupControl12 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents XtraScrollableControl59 As DevExpress.XtraEditors.XtraScrollableControl
    Friend WithEvents optSkirtLength5 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optSkirtLength4 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optSkirtLength3 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optSkirtLength2 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optSkirtLength1 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents grpHemSweep As DevExpress.XtraEditors.GroupControl
    Friend WithEvents XtraScrollableControl10 As DevExpress.XtraEditors.XtraScrollableControl
    Friend WithEvents optHemSweep3 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optHemSweep2 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optHemSweep1 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents grpUYoke As DevExpress.XtraEditors.GroupControl
    Friend WithEvents XtraScrollableControl8 As DevExpress.XtraEditors.XtraScrollableControl
    Friend WithEvents optSkirtYoke7 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optSkirtYoke6 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optSkirtYoke5 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optSkirtYoke4 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optSkirtYoke3 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optSkirtYoke2 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optSkirtYoke1 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents XtraTabPage4 As DevExpress.XtraTab.XtraTabPage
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
    Friend WithEvents LabelControl27 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents optLPocket4 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents XtraTabPage6 As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents GroupControl14 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents XtraScrollableControl4 As DevExpress.XtraEditors.XtraScrollableControl
    Friend WithEvents chkBeltLoops As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents grpPleats As DevExpress.XtraEditors.GroupControl
    Friend WithEvents XtraScrollableControl11 As DevExpress.XtraEditors.XtraScrollableControl
    Friend WithEvents LabelControl17 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents chkSFPleat As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents LabelControl6 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents chkBKickPleat As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkFKickPleat As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkCbBoxPleat As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkCfBoxPleat As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents GroupControl41 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents XtraScrollableControl40 As DevExpress.XtraEditors.XtraScrollableControl
    Friend WithEvents optHemShape9 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optHemShape5 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optHemShape7 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optHemShape3 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optHemShape1 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optHemShape8 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents GroupControl39 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents XtraScrollableControl38 As DevExpress.XtraEditors.XtraScrollableControl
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
    Friend WithEvents GroupControl40 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents XtraScrollableControl39 As DevExpress.XtraEditors.XtraScrollableControl
    Friend WithEvents optGodetStyle3 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optGodetStyle2 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optGodetStyle1 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optHemShape6 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optHemShape4 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optHemShape2 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents GroupControl38 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents XtraScrollableControl37 As DevExpress.XtraEditors.XtraScrollableControl
    Friend WithEvents LabelControl15 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents cmbFHemDepth As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents LabelControl71 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents cmbGodetWidth As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbGodetHeight As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbRuffleGathers As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents LabelControl51 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl52 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl54 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl55 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents cmbRuffleWidth As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbBHemDepth As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents LabelControl72 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents XtraTabPage7 As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents optWaist10 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optClosure8 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optClosure15 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optClosure17 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optClosure16 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents GroupControl13 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents optWaistFit3 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optWaistFit2 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optWaistFit1 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents CheckEdit1 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optClosure6 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optClosure7 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optWaist8 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents GroupControl15 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents XtraScrollableControl22 As DevExpress.XtraEditors.XtraScrollableControl
    Friend WithEvents cmbStretch As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents picBack As System.Windows.Forms.PictureBox
    Friend WithEvents picFront As System.Windows.Forms.PictureBox
    Friend WithEvents picStylePicFront As System.Windows.Forms.PictureBox
    Friend WithEvents picStylePicBack As System.Windows.Forms.PictureBox
    Friend WithEvents GroupControl36 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents XtraScrollableControl35 As DevExpress.XtraEditors.XtraScrollableControl
    Friend WithEvents cmbBLDartLength As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbFLDartLength As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents LabelControl45 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl47 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents GroupControl7 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents XtraScrollableControl18 As DevExpress.XtraEditors.XtraScrollableControl
    Friend WithEvents cmbBDartPosition As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbFDartPosition As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents LabelControl7 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl75 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents GroupControl2 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents XtraScrollableControl49 As DevExpress.XtraEditors.XtraScrollableControl
    Friend WithEvents LabelControl14 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl13 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents cmbHipDepth As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents LabelControl79 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents cmbSsDrop As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbLowWaist As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbCbDrop As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbCfDrop As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents LabelControl74 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl80 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl86 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl87 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl88 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents cmbSsMove As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents GroupControl47 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents XtraScrollableControl46 As DevExpress.XtraEditors.XtraScrollableControl
    Friend WithEvents LabelControl56 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents cmbLYokeDepth As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents GroupControl44 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents XtraScrollableControl43 As DevExpress.XtraEditors.XtraScrollableControl
    Friend WithEvents cmbHipEase As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbWaistEase As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents LabelControl68 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl69 As DevExpress.XtraEditors.LabelControl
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
    Friend WithEvents LabelControl12 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl11 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl10 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl83 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents cmbKickPleat As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents LabelControl9 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents cmbSkirtGathers As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents LabelControl8 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents cmbNumPleats As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents LabelControl4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents cmbFlare As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents cmbWaistband As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents cmbPleatWidth As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents LabelControl60 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl100 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents cmbSkirtLength As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbFlareDepth As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbCfExtension As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents LabelControl63 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents cmbButton As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbCbExtension As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents LabelControl78 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl61 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl42 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents ToolTipController1 As DevExpress.Utils.ToolTipController
    Friend WithEvents XtraScrollableControl2 As DevExpress.XtraEditors.XtraScrollableControl
    ''' <summary>
    ''' The option buttons, lists and boxes that 007's knit code (linked) drives on this screen and that
    ''' its layout lacks, each placed below the group of its sibling control.
    ''' </summary>
    Private Sub AddKnitControls()
        Dim iGroup As Integer = 100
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
        iGroup += 1
        optInsetPleats1 = NewKnitOption(optHemSweep1, "optInsetPleats1", 1, "Side Panel", iGroup)
        optInsetPleats2 = NewKnitOption(optHemSweep1, "optInsetPleats2", 2, "Back Panel", iGroup)
        cmbTrainLength = NewKnitControl(New DevExpress.XtraEditors.ComboBoxEdit, optHemSweep1, "cmbTrainLength")
    End Sub

    Friend WithEvents optTrain0 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optTrain1 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optTrain2 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optTrainHem1 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optTrainHem2 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optTrainHem3 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optTrainWaist1 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optTrainWaist2 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optTrainWaist3 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optInsetPleats1 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optInsetPleats2 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents cmbTrainLength As DevExpress.XtraEditors.ComboBoxEdit
End Class
