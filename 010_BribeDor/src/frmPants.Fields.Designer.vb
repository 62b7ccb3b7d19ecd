<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class frmPants
    Inherits DevExpress.XtraEditors.XtraForm

    Public Sub New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.XtraScrollableControl61 = New DevExpress.XtraEditors.XtraScrollableControl()
        Me.LabelControl113 = New DevExpress.XtraEditors.LabelControl()
        Me.cmbPktWidth1 = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbPktHeight1 = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.LabelControl114 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl115 = New DevExpress.XtraEditors.LabelControl()
        Me.cmbPocket1 = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbPktWidth2 = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbPktHeight2 = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.LabelControl116 = New DevExpress.XtraEditors.LabelControl()
        Me.cmbPocket8 = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbPocket2 = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.LabelControl117 = New DevExpress.XtraEditors.LabelControl()
        Me.cmbPktWidth3 = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbPktHeight8 = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbPktHeight3 = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbPktWidth8 = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.LabelControl118 = New DevExpress.XtraEditors.LabelControl()
        Me.cmbPocket7 = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbPocket3 = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.LabelControl119 = New DevExpress.XtraEditors.LabelControl()
        Me.cmbPktWidth4 = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbPktHeight7 = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbPktHeight4 = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbPktWidth7 = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.LabelControl120 = New DevExpress.XtraEditors.LabelControl()
        Me.cmbPocket6 = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbPocket4 = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.LabelControl121 = New DevExpress.XtraEditors.LabelControl()
        Me.cmbPktWidth5 = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbPktHeight6 = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbPktHeight5 = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbPktWidth6 = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.LabelControl122 = New DevExpress.XtraEditors.LabelControl()
        Me.cmbPocket5 = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.GroupControl33 = New DevExpress.XtraEditors.GroupControl()
        Me.XtraScrollableControl32 = New DevExpress.XtraEditors.XtraScrollableControl()
        Me.optLPocket9 = New DevExpress.XtraEditors.CheckEdit()
        Me.optLPocket8 = New DevExpress.XtraEditors.CheckEdit()
        Me.optLPocket5 = New DevExpress.XtraEditors.CheckEdit()
        Me.optLPocket4 = New DevExpress.XtraEditors.CheckEdit()
        Me.optLPocket3 = New DevExpress.XtraEditors.CheckEdit()
        Me.optLPocket7 = New DevExpress.XtraEditors.CheckEdit()
        Me.optLPocket10 = New DevExpress.XtraEditors.CheckEdit()
        Me.optLPocket6 = New DevExpress.XtraEditors.CheckEdit()
        Me.optLPocket2 = New DevExpress.XtraEditors.CheckEdit()
        Me.optLPocket1 = New DevExpress.XtraEditors.CheckEdit()
        Me.optLPocket0 = New DevExpress.XtraEditors.CheckEdit()
        Me.cmbLPocketHeight = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.LabelControl28 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl32 = New DevExpress.XtraEditors.LabelControl()
        Me.cmbPktBag = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.LabelControl25 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl29 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl30 = New DevExpress.XtraEditors.LabelControl()
        Me.cmbPktDepth = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbPktOpen = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.LabelControl31 = New DevExpress.XtraEditors.LabelControl()
        Me.XtraTabPage7 = New DevExpress.XtraTab.XtraTabPage()
        Me.optClosure4 = New DevExpress.XtraEditors.CheckEdit()
        Me.optClosure5 = New DevExpress.XtraEditors.CheckEdit()
        Me.optBWaistDarts0 = New DevExpress.XtraEditors.CheckEdit()
        Me.GroupControl9 = New DevExpress.XtraEditors.GroupControl()
        Me.optClosure2 = New DevExpress.XtraEditors.CheckEdit()
        Me.GroupControl16 = New DevExpress.XtraEditors.GroupControl()
        Me.picBack = New System.Windows.Forms.PictureBox()
        Me.GroupControl11 = New DevExpress.XtraEditors.GroupControl()
        Me.picFront = New System.Windows.Forms.PictureBox()
        Me.GroupControl36 = New DevExpress.XtraEditors.GroupControl()
        Me.optClosure1 = New DevExpress.XtraEditors.CheckEdit()
        Me.GroupControl38 = New DevExpress.XtraEditors.GroupControl()
        Me.picStylePicFront = New System.Windows.Forms.PictureBox()
        Me.GroupControl4 = New DevExpress.XtraEditors.GroupControl()
        Me.picStylePicBack = New System.Windows.Forms.PictureBox()
        Me.GroupControl3 = New DevExpress.XtraEditors.GroupControl()
        Me.GroupControl2 = New DevExpress.XtraEditors.GroupControl()
        Me.GroupControl47 = New DevExpress.XtraEditors.GroupControl()
        Me.GroupControl44 = New DevExpress.XtraEditors.GroupControl()
        Me.GroupControl43 = New DevExpress.XtraEditors.GroupControl()
        Me.XtraScrollableControl47 = New DevExpress.XtraEditors.XtraScrollableControl()
        Me.seBPantLeftRight = New DevExpress.XtraEditors.SpinEdit()
        Me.seFPantLeftRight = New DevExpress.XtraEditors.SpinEdit()
        Me.LabelControl51 = New DevExpress.XtraEditors.LabelControl()
        Me.btnBPantReset = New DevExpress.XtraEditors.SimpleButton()
        Me.btnFPantReset = New DevExpress.XtraEditors.SimpleButton()
        Me.LabelControl52 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl54 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl64 = New DevExpress.XtraEditors.LabelControl()
        Me.seBPantUpDown = New DevExpress.XtraEditors.SpinEdit()
        Me.seFPantUpDown = New DevExpress.XtraEditors.SpinEdit()
        Me.XtraScrollableControl14 = New DevExpress.XtraEditors.XtraScrollableControl()
        Me.cmbCrotchWidth = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl()
        Me.XtraScrollableControl34 = New DevExpress.XtraEditors.XtraScrollableControl()
        Me.cmbStretch = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.XtraScrollableControl35 = New DevExpress.XtraEditors.XtraScrollableControl()
        Me.cmbBLDartLength = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbFLDartLength = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.LabelControl45 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl47 = New DevExpress.XtraEditors.LabelControl()
        Me.XtraScrollableControl37 = New DevExpress.XtraEditors.XtraScrollableControl()
        Me.cmbCuffWidth = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.LabelControl53 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl55 = New DevExpress.XtraEditors.LabelControl()
        Me.cmbFlounceWidth = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbFlare = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.LabelControl42 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl85 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl87 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl88 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl89 = New DevExpress.XtraEditors.LabelControl()
        Me.cmbSsMove = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.XtraScrollableControl46 = New DevExpress.XtraEditors.XtraScrollableControl()
        Me.LabelControl56 = New DevExpress.XtraEditors.LabelControl()
        Me.cmbLYokeDepth = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.XtraScrollableControl43 = New DevExpress.XtraEditors.XtraScrollableControl()
        Me.cmbHipEase = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbWaistEase = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.LabelControl68 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl69 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl70 = New DevExpress.XtraEditors.LabelControl()
        Me.cmbCrotchEase = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.XtraScrollableControl42 = New DevExpress.XtraEditors.XtraScrollableControl()
        Me.cmbHem = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbFacings = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.LabelControl65 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl66 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl67 = New DevExpress.XtraEditors.LabelControl()
        Me.cmbSeams = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.ToolTipController1 = New DevExpress.Utils.ToolTipController(Me.components)
        Me.XtraScrollableControl2 = New DevExpress.XtraEditors.XtraScrollableControl()
        Me.tabAll = New DevExpress.XtraTab.XtraTabControl()
        Me.tabPatterns = New DevExpress.XtraTab.XtraTabControl()
        Me.barDockControlLeft = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlRight = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlBottom = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlTop = New DevExpress.XtraBars.BarDockControl()
        Me.tabPatt = New DevExpress.XtraTab.XtraTabPage()
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel()
        Me.PanelControl1 = New DevExpress.XtraEditors.PanelControl()
        Me.PanelControl2 = New DevExpress.XtraEditors.PanelControl()
        Me.PanelControl3 = New DevExpress.XtraEditors.PanelControl()
        Me.tabSummary = New DevExpress.XtraTab.XtraTabPage()
        Me.barTools = New DevExpress.XtraBars.BarManager(Me.components)
        Me.Bar1 = New DevExpress.XtraBars.Bar()
        Me.RepositoryItemCalcEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit()
        Me.tabDefaults = New DevExpress.XtraTab.XtraTabPage()
        Me.tabDimensions = New DevExpress.XtraTab.XtraTabPage()
        Me.XtraTabPage1 = New DevExpress.XtraTab.XtraTabPage()
        Me.GroupControl22 = New DevExpress.XtraEditors.GroupControl()
        Me.lstMainStyles = New DevExpress.XtraEditors.ImageListBoxControl()
        Me.grpSideseam = New DevExpress.XtraEditors.GroupControl()
        Me.XtraScrollableControl9 = New DevExpress.XtraEditors.XtraScrollableControl()
        Me.optWaistFit3 = New DevExpress.XtraEditors.CheckEdit()
        Me.optWaistFit2 = New DevExpress.XtraEditors.CheckEdit()
        Me.optWaistFit1 = New DevExpress.XtraEditors.CheckEdit()
        Me.grpUFDarts = New DevExpress.XtraEditors.GroupControl()
        Me.XtraScrollableControl8 = New DevExpress.XtraEditors.XtraScrollableControl()
        Me.optWaist7 = New DevExpress.XtraEditors.CheckEdit()
        Me.optWaist8 = New DevExpress.XtraEditors.CheckEdit()
        Me.optWaist4 = New DevExpress.XtraEditors.CheckEdit()
        Me.optWaist6 = New DevExpress.XtraEditors.CheckEdit()
        Me.optWaist5 = New DevExpress.XtraEditors.CheckEdit()
        Me.optWaist3 = New DevExpress.XtraEditors.CheckEdit()
        Me.optWaist2 = New DevExpress.XtraEditors.CheckEdit()
        Me.optWaist1 = New DevExpress.XtraEditors.CheckEdit()
        Me.grpUClosure = New DevExpress.XtraEditors.GroupControl()
        Me.XtraScrollableControl5 = New DevExpress.XtraEditors.XtraScrollableControl()
        Me.optClosure13 = New DevExpress.XtraEditors.CheckEdit()
        Me.optClosure0 = New DevExpress.XtraEditors.CheckEdit()
        Me.optClosure9 = New DevExpress.XtraEditors.CheckEdit()
        Me.optClosure8 = New DevExpress.XtraEditors.CheckEdit()
        Me.optClosure7 = New DevExpress.XtraEditors.CheckEdit()
        Me.optClosure6 = New DevExpress.XtraEditors.CheckEdit()
        Me.optClosure3 = New DevExpress.XtraEditors.CheckEdit()
        Me.optClosure11 = New DevExpress.XtraEditors.CheckEdit()
        Me.GroupControl15 = New DevExpress.XtraEditors.GroupControl()
        Me.XtraScrollableControl12 = New DevExpress.XtraEditors.XtraScrollableControl()
        Me.optBikiniStyle3 = New DevExpress.XtraEditors.CheckEdit()
        Me.optBikiniStyle2 = New DevExpress.XtraEditors.CheckEdit()
        Me.optBikiniStyle1 = New DevExpress.XtraEditors.CheckEdit()
        Me.GroupControl14 = New DevExpress.XtraEditors.GroupControl()
        Me.XtraScrollableControl10 = New DevExpress.XtraEditors.XtraScrollableControl()
        Me.optPantCut3 = New DevExpress.XtraEditors.CheckEdit()
        Me.optPantCut2 = New DevExpress.XtraEditors.CheckEdit()
        Me.optPantCut1 = New DevExpress.XtraEditors.CheckEdit()
        Me.GroupControl13 = New DevExpress.XtraEditors.GroupControl()
        Me.XtraScrollableControl7 = New DevExpress.XtraEditors.XtraScrollableControl()
        Me.chkBeltLoops = New DevExpress.XtraEditors.CheckEdit()
        Me.GroupControl12 = New DevExpress.XtraEditors.GroupControl()
        Me.XtraScrollableControl59 = New DevExpress.XtraEditors.XtraScrollableControl()
        Me.optPantLength5 = New DevExpress.XtraEditors.CheckEdit()
        Me.optPantLength4 = New DevExpress.XtraEditors.CheckEdit()
        Me.optPantLength3 = New DevExpress.XtraEditors.CheckEdit()
        Me.optPantLength2 = New DevExpress.XtraEditors.CheckEdit()
        Me.optPantLength1 = New DevExpress.XtraEditors.CheckEdit()
        Me.GroupControl39 = New DevExpress.XtraEditors.GroupControl()
        Me.XtraScrollableControl38 = New DevExpress.XtraEditors.XtraScrollableControl()
        Me.optHem5 = New DevExpress.XtraEditors.CheckEdit()
        Me.optHem0 = New DevExpress.XtraEditors.CheckEdit()
        Me.optHem4 = New DevExpress.XtraEditors.CheckEdit()
        Me.optHem3 = New DevExpress.XtraEditors.CheckEdit()
        Me.optHem2 = New DevExpress.XtraEditors.CheckEdit()
        Me.optHem1 = New DevExpress.XtraEditors.CheckEdit()
        Me.grpBCrotch = New DevExpress.XtraEditors.GroupControl()
        Me.XtraScrollableControl44 = New DevExpress.XtraEditors.XtraScrollableControl()
        Me.chkPantGusset = New DevExpress.XtraEditors.CheckEdit()
        Me.chkWildCut = New DevExpress.XtraEditors.CheckEdit()
        Me.GroupControl8 = New DevExpress.XtraEditors.GroupControl()
        Me.XtraScrollableControl3 = New DevExpress.XtraEditors.XtraScrollableControl()
        Me.optLDarts2 = New DevExpress.XtraEditors.CheckEdit()
        Me.optLDarts1 = New DevExpress.XtraEditors.CheckEdit()
        Me.GroupControl6 = New DevExpress.XtraEditors.GroupControl()
        Me.XtraScrollableControl51 = New DevExpress.XtraEditors.XtraScrollableControl()
        Me.optBWaistDarts3 = New DevExpress.XtraEditors.CheckEdit()
        Me.optBWaistDarts2 = New DevExpress.XtraEditors.CheckEdit()
        Me.optBWaistDarts1 = New DevExpress.XtraEditors.CheckEdit()
        Me.GroupControl7 = New DevExpress.XtraEditors.GroupControl()
        Me.XtraScrollableControl52 = New DevExpress.XtraEditors.XtraScrollableControl()
        Me.optFWaistDarts0 = New DevExpress.XtraEditors.CheckEdit()
        Me.optFWaistDarts3 = New DevExpress.XtraEditors.CheckEdit()
        Me.optFWaistDarts2 = New DevExpress.XtraEditors.CheckEdit()
        Me.optFWaistDarts1 = New DevExpress.XtraEditors.CheckEdit()
        Me.GroupControl5 = New DevExpress.XtraEditors.GroupControl()
        Me.XtraScrollableControl4 = New DevExpress.XtraEditors.XtraScrollableControl()
        Me.optLegCut5 = New DevExpress.XtraEditors.CheckEdit()
        Me.optLegCut4 = New DevExpress.XtraEditors.CheckEdit()
        Me.optLegCut3 = New DevExpress.XtraEditors.CheckEdit()
        Me.optLegCut2 = New DevExpress.XtraEditors.CheckEdit()
        Me.optLegCut1 = New DevExpress.XtraEditors.CheckEdit()
        Me.XtraTabPage4 = New DevExpress.XtraTab.XtraTabPage()
        Me.GroupControl1 = New DevExpress.XtraEditors.GroupControl()
        Me.XtraScrollableControl40 = New DevExpress.XtraEditors.XtraScrollableControl()
        Me.cmbBDartPosition = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbFDartPosition = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.XtraScrollableControl13 = New DevExpress.XtraEditors.XtraScrollableControl()
        Me.cmbZipperType = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbWaistband = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbPleatWidth = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbPanelWidth = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbKneeDepth = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbKneeWidth = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbHemCir = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbLength = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.XtraScrollableControl49 = New DevExpress.XtraEditors.XtraScrollableControl()
        Me.cmbPantHemMove = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbHipDepth = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbBCrotchExt = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbFCrotchExt = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbHipShape = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbSsDrop = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbLowWaist = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbCbDrop = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbCfDrop = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.tbView = New DevExpress.XtraBars.BarSubItem()
        Me.tbZoomAll = New DevExpress.XtraBars.BarButtonItem()
        Me.tbZoomWin = New DevExpress.XtraBars.BarButtonItem()
        Me.tbFullScreen = New DevExpress.XtraBars.BarButtonItem()
        Me.tbDecimal = New DevExpress.XtraBars.BarButtonItem()
        Me.tbEase = New DevExpress.XtraBars.BarButtonItem()
        Me.tbSave = New DevExpress.XtraBars.BarButtonItem()
        Me.tbPrint = New DevExpress.XtraBars.BarButtonItem()
        Me.chkSort = New DevExpress.XtraBars.BarCheckItem()
        Me.tbHelp = New DevExpress.XtraBars.BarButtonItem()
        Me.tbCalc = New DevExpress.XtraBars.BarEditItem()
        Me.webPrint = New System.Windows.Forms.WebBrowser()
        Me.rtfDefaults = New DevExpress.XtraRichEdit.RichEditControl()
        Me.rtfDimensions = New DevExpress.XtraRichEdit.RichEditControl()
        Me.imgStyles = New System.Windows.Forms.ImageList(Me.components)
        Me.LabelControl63 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl75 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl27 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl61 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl60 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl59 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl96 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl98 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl99 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl100 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl11 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl83 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl79 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl71 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl72 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl73 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl74 = New DevExpress.XtraEditors.LabelControl()
        Me.tbSloper = New DevExpress.XtraBars.BarButtonItem()
        Me.tbHome = New DevExpress.XtraBars.BarButtonItem()
        Me.tbCharts = New DevExpress.XtraBars.BarButtonItem()
        Me.tbDefaults = New DevExpress.XtraBars.BarButtonItem()
        Me.tbGuideSheet = New DevExpress.XtraBars.BarButtonItem()
        Me.CAD1 = New CADEngine.NET.CADControl()
        Me.CAD2 = New CADEngine.NET.CADControl()
        Me.CAD3 = New CADEngine.NET.CADControl()
        Me.rtfSummary = New DevExpress.XtraRichEdit.RichEditControl()
        Me.cmbRuffleWidth = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbGodetHeight = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbGodetWidth = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbRuffleGathers = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.optLDarts3 = New DevExpress.XtraEditors.CheckEdit()
        Me.optLDarts4 = New DevExpress.XtraEditors.CheckEdit()
        Me.optWrapShape1 = New DevExpress.XtraEditors.CheckEdit()
        Me.optWrapShape2 = New DevExpress.XtraEditors.CheckEdit()
        Me.optWrapShape3 = New DevExpress.XtraEditors.CheckEdit()
        Me.optWrapShape4 = New DevExpress.XtraEditors.CheckEdit()
        Me.optWrapShape5 = New DevExpress.XtraEditors.CheckEdit()
        Me.optWrapShape6 = New DevExpress.XtraEditors.CheckEdit()
        Me.optWaist9 = New DevExpress.XtraEditors.CheckEdit()
        Me.optWaist10 = New DevExpress.XtraEditors.CheckEdit()
        Me.optWaist11 = New DevExpress.XtraEditors.CheckEdit()
        Me.optClosure10 = New DevExpress.XtraEditors.CheckEdit()
        Me.optClosure15 = New DevExpress.XtraEditors.CheckEdit()
        Me.optClosure16 = New DevExpress.XtraEditors.CheckEdit()
        Me.optHem6 = New DevExpress.XtraEditors.CheckEdit()
        Me.optHem7 = New DevExpress.XtraEditors.CheckEdit()
        Me.optHem8 = New DevExpress.XtraEditors.CheckEdit()
        Me.optHem9 = New DevExpress.XtraEditors.CheckEdit()
        Me.optHem10 = New DevExpress.XtraEditors.CheckEdit()
        Me.optHem11 = New DevExpress.XtraEditors.CheckEdit()
        Me.optHem12 = New DevExpress.XtraEditors.CheckEdit()
        Me.optHem14 = New DevExpress.XtraEditors.CheckEdit()
        Me.optGodetStyle1 = New DevExpress.XtraEditors.CheckEdit()
        Me.optGodetStyle2 = New DevExpress.XtraEditors.CheckEdit()
        Me.optGodetStyle3 = New DevExpress.XtraEditors.CheckEdit()
        Me.chkSkort = New DevExpress.XtraEditors.CheckEdit()
        InitializeComponentPart1()
        InitializeComponentPart2()
        InitializeComponentPart3()
        InitializeComponentPart4()
        InitializeComponentPart5()
        InitializeComponentPart6()
        InitializeComponentPart7()
    End Sub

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
    Friend WithEvents optLPocket4 As DevExpress.XtraEditors.CheckEdit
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
    Friend WithEvents XtraTabPage7 As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents optClosure4 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optClosure5 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optBWaistDarts0 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents GroupControl9 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents optClosure2 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents GroupControl16 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents picBack As System.Windows.Forms.PictureBox
    Friend WithEvents GroupControl11 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents picFront As System.Windows.Forms.PictureBox
    Friend WithEvents GroupControl36 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents optClosure1 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents GroupControl38 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents picStylePicFront As System.Windows.Forms.PictureBox
    Friend WithEvents GroupControl4 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents picStylePicBack As System.Windows.Forms.PictureBox
    Friend WithEvents GroupControl3 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents GroupControl2 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents GroupControl47 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents GroupControl44 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents GroupControl43 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents XtraScrollableControl47 As DevExpress.XtraEditors.XtraScrollableControl
    Friend WithEvents seBPantLeftRight As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents seFPantLeftRight As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents LabelControl51 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btnBPantReset As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnFPantReset As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LabelControl52 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl54 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl64 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents seBPantUpDown As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents seFPantUpDown As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents XtraScrollableControl14 As DevExpress.XtraEditors.XtraScrollableControl
    Friend WithEvents cmbCrotchWidth As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents LabelControl4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents XtraScrollableControl34 As DevExpress.XtraEditors.XtraScrollableControl
    Friend WithEvents cmbStretch As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents XtraScrollableControl35 As DevExpress.XtraEditors.XtraScrollableControl
    Friend WithEvents cmbBLDartLength As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbFLDartLength As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents LabelControl45 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl47 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents XtraScrollableControl37 As DevExpress.XtraEditors.XtraScrollableControl
    Friend WithEvents cmbCuffWidth As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents LabelControl53 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl55 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents cmbFlounceWidth As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbFlare As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents LabelControl42 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl85 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl87 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl88 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl89 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents cmbSsMove As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents XtraScrollableControl46 As DevExpress.XtraEditors.XtraScrollableControl
    Friend WithEvents LabelControl56 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents cmbLYokeDepth As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents XtraScrollableControl43 As DevExpress.XtraEditors.XtraScrollableControl
    Friend WithEvents cmbHipEase As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbWaistEase As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents LabelControl68 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl69 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl70 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents cmbCrotchEase As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents XtraScrollableControl42 As DevExpress.XtraEditors.XtraScrollableControl
    Friend WithEvents cmbHem As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbFacings As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents LabelControl65 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl66 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl67 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents cmbSeams As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents ToolTipController1 As DevExpress.Utils.ToolTipController
    Friend WithEvents XtraScrollableControl2 As DevExpress.XtraEditors.XtraScrollableControl
    Friend WithEvents tabAll As DevExpress.XtraTab.XtraTabControl
    Friend WithEvents tabPatterns As DevExpress.XtraTab.XtraTabControl
    Friend WithEvents barDockControlLeft As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlRight As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlBottom As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlTop As DevExpress.XtraBars.BarDockControl
    Friend WithEvents tabPatt As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents TableLayoutPanel2 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents PanelControl1 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents PanelControl2 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents PanelControl3 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents tabSummary As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents barTools As DevExpress.XtraBars.BarManager
    Friend WithEvents Bar1 As DevExpress.XtraBars.Bar
    Friend WithEvents RepositoryItemCalcEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
    Friend WithEvents tabDefaults As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents tabDimensions As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents XtraTabPage1 As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents GroupControl22 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents lstMainStyles As DevExpress.XtraEditors.ImageListBoxControl
    Friend WithEvents grpSideseam As DevExpress.XtraEditors.GroupControl
    Friend WithEvents XtraScrollableControl9 As DevExpress.XtraEditors.XtraScrollableControl
    Friend WithEvents optWaistFit3 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optWaistFit2 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optWaistFit1 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents grpUFDarts As DevExpress.XtraEditors.GroupControl
    Friend WithEvents XtraScrollableControl8 As DevExpress.XtraEditors.XtraScrollableControl
    Friend WithEvents optWaist7 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optWaist8 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optWaist4 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optWaist6 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optWaist5 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optWaist3 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optWaist2 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optWaist1 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents grpUClosure As DevExpress.XtraEditors.GroupControl
    Friend WithEvents XtraScrollableControl5 As DevExpress.XtraEditors.XtraScrollableControl
    Friend WithEvents optClosure13 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optClosure0 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optClosure9 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optClosure8 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optClosure7 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optClosure6 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optClosure3 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optClosure11 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents GroupControl15 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents XtraScrollableControl12 As DevExpress.XtraEditors.XtraScrollableControl
    Friend WithEvents optBikiniStyle3 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optBikiniStyle2 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optBikiniStyle1 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents GroupControl14 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents XtraScrollableControl10 As DevExpress.XtraEditors.XtraScrollableControl
    Friend WithEvents optPantCut3 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optPantCut2 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optPantCut1 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents GroupControl13 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents XtraScrollableControl7 As DevExpress.XtraEditors.XtraScrollableControl
    Friend WithEvents chkBeltLoops As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents GroupControl12 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents XtraScrollableControl59 As DevExpress.XtraEditors.XtraScrollableControl
    Friend WithEvents optPantLength5 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optPantLength4 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optPantLength3 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optPantLength2 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optPantLength1 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents GroupControl39 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents XtraScrollableControl38 As DevExpress.XtraEditors.XtraScrollableControl
    Friend WithEvents optHem5 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optHem0 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optHem4 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optHem3 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optHem2 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optHem1 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents grpBCrotch As DevExpress.XtraEditors.GroupControl
    Friend WithEvents XtraScrollableControl44 As DevExpress.XtraEditors.XtraScrollableControl
    Friend WithEvents chkPantGusset As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkWildCut As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents GroupControl8 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents XtraScrollableControl3 As DevExpress.XtraEditors.XtraScrollableControl
    Friend WithEvents optLDarts2 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optLDarts1 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents GroupControl6 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents XtraScrollableControl51 As DevExpress.XtraEditors.XtraScrollableControl
    Friend WithEvents optBWaistDarts3 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optBWaistDarts2 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optBWaistDarts1 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents GroupControl7 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents XtraScrollableControl52 As DevExpress.XtraEditors.XtraScrollableControl
    Friend WithEvents optFWaistDarts0 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optFWaistDarts3 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optFWaistDarts2 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optFWaistDarts1 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents GroupControl5 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents XtraScrollableControl4 As DevExpress.XtraEditors.XtraScrollableControl
    Friend WithEvents optLegCut5 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optLegCut4 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optLegCut3 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optLegCut2 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optLegCut1 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents XtraTabPage4 As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents GroupControl1 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents XtraScrollableControl40 As DevExpress.XtraEditors.XtraScrollableControl
    Friend WithEvents cmbBDartPosition As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbFDartPosition As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents XtraScrollableControl13 As DevExpress.XtraEditors.XtraScrollableControl
    Friend WithEvents cmbZipperType As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbWaistband As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbPleatWidth As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbPanelWidth As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbKneeDepth As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbKneeWidth As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbHemCir As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbLength As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents XtraScrollableControl49 As DevExpress.XtraEditors.XtraScrollableControl
    Friend WithEvents cmbPantHemMove As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbHipDepth As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbBCrotchExt As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbFCrotchExt As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbHipShape As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbSsDrop As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbLowWaist As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbCbDrop As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbCfDrop As DevExpress.XtraEditors.ComboBoxEdit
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
    Friend WithEvents webPrint As System.Windows.Forms.WebBrowser
    Friend WithEvents rtfDefaults As DevExpress.XtraRichEdit.RichEditControl
    Friend WithEvents rtfDimensions As DevExpress.XtraRichEdit.RichEditControl
    Friend WithEvents imgStyles As System.Windows.Forms.ImageList
    Friend WithEvents LabelControl63 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl75 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl27 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl61 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl60 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl59 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl96 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl98 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl99 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl100 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl11 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl83 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl79 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl71 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl72 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl73 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl74 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents tbSloper As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents tbHome As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents tbCharts As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents tbDefaults As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents tbGuideSheet As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents CAD1 As CADEngine.NET.CADControl
    Friend WithEvents CAD2 As CADEngine.NET.CADControl
    Friend WithEvents CAD3 As CADEngine.NET.CADControl
    Friend WithEvents rtfSummary As DevExpress.XtraRichEdit.RichEditControl
    Friend WithEvents cmbRuffleWidth As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbGodetHeight As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbGodetWidth As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbRuffleGathers As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents optLDarts3 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optLDarts4 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optWrapShape1 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optWrapShape2 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optWrapShape3 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optWrapShape4 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optWrapShape5 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optWrapShape6 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optWaist9 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optWaist10 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optWaist11 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optClosure10 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optClosure15 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optClosure16 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optHem6 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optHem7 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optHem8 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optHem9 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optHem10 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optHem11 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optHem12 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optHem14 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optGodetStyle1 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optGodetStyle2 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optGodetStyle3 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkSkort As DevExpress.XtraEditors.CheckEdit
End Class
