' frmHistoric: the Historic collection's designer (no part holds it). Its controls are the ones the
' 013 code reaches (modCollectionsControlArrays, modHistoric*), of the types the other 013 designers
' give the same names.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class frmHistoric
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
        Me.CAD1 = New CADEngine.NET.CADControl()
        Me.CAD2 = New CADEngine.NET.CADControl()
        Me.CAD3 = New CADEngine.NET.CADControl()
        Me.btnBArmReset = New DevExpress.XtraEditors.SimpleButton()
        Me.btnBNeckReset = New DevExpress.XtraEditors.SimpleButton()
        Me.btnFArmReset = New DevExpress.XtraEditors.SimpleButton()
        Me.btnFNeckReset = New DevExpress.XtraEditors.SimpleButton()
        Me.chkLacing = New DevExpress.XtraEditors.CheckEdit()
        Me.cmbArmhole = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbBLDartLength = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbBNeckDepth = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbBUDartLength = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbBodiceGathers = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbBodiceLength = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbBustCupAdj = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbButton = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbCbWaistDepth = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbCfLength = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbCfWaistDepth = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbChestEase = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbCollar = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbCrotchEase = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbDartOverride = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbDartPtHorz = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbDartPtVert = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbFLDartLength = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbFNeckDepth = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbFUDartLength = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbFacings = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbFlare = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbGodetHeight = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbGodetWidth = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbHem = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbHipEase = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbMiscCircum = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbMiscDepth = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbMiscHeight = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbMiscLength = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbMiscWidth = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbNeckWidth = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbRaiseWaist = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbRuffleGathers = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbRuffleWidth = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbSeams = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbShoulderHeight = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbShoulderLength = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbShoulderPoint = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbSideArmPoint = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbSideHipPoint = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbSideWaistPoint = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbSkirtGathers = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbSkirtLength = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbSleeveCapHeight = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.txtSleeveHem = New FocusedTextBox.FocusedTextBox()
        Me.txtSleeveLength = New FocusedTextBox.FocusedTextBox()
        Me.txtTrainLength = New FocusedTextBox.FocusedTextBox()
        Me.cmbSleeveCuffLength = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbSleeveCuffWidth = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbSleeveElbowCir = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbSleeveElbowDepth = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbSleeveFlare = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbSleeveGathers = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbTorsoCirc = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbWaistEase = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbZipperType = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.lblLength = New System.Windows.Forms.Label()
        Me.lstCollarStyles = New DevExpress.XtraEditors.ImageListBoxControl()
        Me.lstSleeveCuffs = New DevExpress.XtraEditors.ImageListBoxControl()
        Me.lstSleeveStyles = New DevExpress.XtraEditors.ImageListBoxControl()
        Me.lstStyles = New DevExpress.XtraEditors.ImageListBoxControl()
        Me.optBClosure0 = New DevExpress.XtraEditors.CheckEdit()
        Me.optBClosure1 = New DevExpress.XtraEditors.CheckEdit()
        Me.optBClosure16 = New DevExpress.XtraEditors.CheckEdit()
        Me.optBClosure2 = New DevExpress.XtraEditors.CheckEdit()
        Me.optBClosure20 = New DevExpress.XtraEditors.CheckEdit()
        Me.optBClosure3 = New DevExpress.XtraEditors.CheckEdit()
        Me.optBClosure5 = New DevExpress.XtraEditors.CheckEdit()
        Me.optClosure0 = New DevExpress.XtraEditors.CheckEdit()
        Me.optClosure1 = New DevExpress.XtraEditors.CheckEdit()
        Me.optClosure15 = New DevExpress.XtraEditors.CheckEdit()
        Me.optClosure17 = New DevExpress.XtraEditors.CheckEdit()
        Me.optClosure18 = New DevExpress.XtraEditors.CheckEdit()
        Me.optClosure3 = New DevExpress.XtraEditors.CheckEdit()
        Me.optFNeck1 = New DevExpress.XtraEditors.CheckEdit()
        Me.optFNeck2 = New DevExpress.XtraEditors.CheckEdit()
        Me.optFNeck28 = New DevExpress.XtraEditors.CheckEdit()
        Me.optFNeck3 = New DevExpress.XtraEditors.CheckEdit()
        Me.optFNeck37 = New DevExpress.XtraEditors.CheckEdit()
        Me.optFNeck5 = New DevExpress.XtraEditors.CheckEdit()
        Me.optFNeck6 = New DevExpress.XtraEditors.CheckEdit()
        Me.optFacing0 = New DevExpress.XtraEditors.CheckEdit()
        Me.optFacing1 = New DevExpress.XtraEditors.CheckEdit()
        Me.optFacing2 = New DevExpress.XtraEditors.CheckEdit()
        Me.optFacing3 = New DevExpress.XtraEditors.CheckEdit()
        Me.optHemSweep1 = New DevExpress.XtraEditors.CheckEdit()
        Me.optHemSweep11 = New DevExpress.XtraEditors.CheckEdit()
        Me.optHemSweep2 = New DevExpress.XtraEditors.CheckEdit()
        Me.optSleeveSeam7 = New DevExpress.XtraEditors.CheckEdit()
        Me.optSleeveSeam8 = New DevExpress.XtraEditors.CheckEdit()
        Me.optSleeveSeam9 = New DevExpress.XtraEditors.CheckEdit()
        Me.optTabs1 = New DevExpress.XtraEditors.CheckEdit()
        Me.optTabs2 = New DevExpress.XtraEditors.CheckEdit()
        Me.picStyle = New System.Windows.Forms.PictureBox()
        Me.rtfDefaults = New DevExpress.XtraRichEdit.RichEditControl()
        Me.rtfDimensions = New DevExpress.XtraRichEdit.RichEditControl()
        Me.rtfSummary = New DevExpress.XtraRichEdit.RichEditControl()
        Me.seBArmLeftRight = New DevExpress.XtraEditors.SpinEdit()
        Me.seBArmUpDown = New DevExpress.XtraEditors.SpinEdit()
        Me.seBNeckLeftRight = New DevExpress.XtraEditors.SpinEdit()
        Me.seBNeckUpDown = New DevExpress.XtraEditors.SpinEdit()
        Me.seFArmLeftRight = New DevExpress.XtraEditors.SpinEdit()
        Me.seFArmUpDown = New DevExpress.XtraEditors.SpinEdit()
        Me.seFNeckLeftRight = New DevExpress.XtraEditors.SpinEdit()
        Me.seFNeckUpDown = New DevExpress.XtraEditors.SpinEdit()
        Me.tabAll = New DevExpress.XtraTab.XtraTabControl()
        Me.tbCharts = New DevExpress.XtraBars.BarButtonItem()
        Me.tbDefaults = New DevExpress.XtraBars.BarButtonItem()
        Me.tbEase = New DevExpress.XtraBars.BarButtonItem()
        Me.tbFullScreen = New DevExpress.XtraBars.BarButtonItem()
        Me.tbGuideSheet = New DevExpress.XtraBars.BarButtonItem()
        Me.tbHelp = New DevExpress.XtraBars.BarButtonItem()
        Me.tbHome = New DevExpress.XtraBars.BarButtonItem()
        Me.tbPrint = New DevExpress.XtraBars.BarButtonItem()
        Me.tbSave = New DevExpress.XtraBars.BarButtonItem()
        Me.tbSloper = New DevExpress.XtraBars.BarButtonItem()
        Me.tbZoomAll = New DevExpress.XtraBars.BarButtonItem()
        Me.tbZoomWin = New DevExpress.XtraBars.BarButtonItem()
        Me.Controls.Add(Me.CAD1)
        Me.Controls.Add(Me.CAD2)
        Me.Controls.Add(Me.CAD3)
        Me.Controls.Add(Me.txtSleeveHem)
        Me.Controls.Add(Me.txtSleeveLength)
        Me.Controls.Add(Me.txtTrainLength)
        Me.Controls.Add(Me.btnBArmReset)
        Me.Controls.Add(Me.btnBNeckReset)
        Me.Controls.Add(Me.btnFArmReset)
        Me.Controls.Add(Me.btnFNeckReset)
        Me.Controls.Add(Me.chkLacing)
        Me.Controls.Add(Me.cmbArmhole)
        Me.Controls.Add(Me.cmbBLDartLength)
        Me.Controls.Add(Me.cmbBNeckDepth)
        Me.Controls.Add(Me.cmbBUDartLength)
        Me.Controls.Add(Me.cmbBodiceGathers)
        Me.Controls.Add(Me.cmbBodiceLength)
        Me.Controls.Add(Me.cmbBustCupAdj)
        Me.Controls.Add(Me.cmbButton)
        Me.Controls.Add(Me.cmbCbWaistDepth)
        Me.Controls.Add(Me.cmbCfLength)
        Me.Controls.Add(Me.cmbCfWaistDepth)
        Me.Controls.Add(Me.cmbChestEase)
        Me.Controls.Add(Me.cmbCollar)
        Me.Controls.Add(Me.cmbCrotchEase)
        Me.Controls.Add(Me.cmbDartOverride)
        Me.Controls.Add(Me.cmbDartPtHorz)
        Me.Controls.Add(Me.cmbDartPtVert)
        Me.Controls.Add(Me.cmbFLDartLength)
        Me.Controls.Add(Me.cmbFNeckDepth)
        Me.Controls.Add(Me.cmbFUDartLength)
        Me.Controls.Add(Me.cmbFacings)
        Me.Controls.Add(Me.cmbFlare)
        Me.Controls.Add(Me.cmbGodetHeight)
        Me.Controls.Add(Me.cmbGodetWidth)
        Me.Controls.Add(Me.cmbHem)
        Me.Controls.Add(Me.cmbHipEase)
        Me.Controls.Add(Me.cmbMiscCircum)
        Me.Controls.Add(Me.cmbMiscDepth)
        Me.Controls.Add(Me.cmbMiscHeight)
        Me.Controls.Add(Me.cmbMiscLength)
        Me.Controls.Add(Me.cmbMiscWidth)
        Me.Controls.Add(Me.cmbNeckWidth)
        Me.Controls.Add(Me.cmbRaiseWaist)
        Me.Controls.Add(Me.cmbRuffleGathers)
        Me.Controls.Add(Me.cmbRuffleWidth)
        Me.Controls.Add(Me.cmbSeams)
        Me.Controls.Add(Me.cmbShoulderHeight)
        Me.Controls.Add(Me.cmbShoulderLength)
        Me.Controls.Add(Me.cmbShoulderPoint)
        Me.Controls.Add(Me.cmbSideArmPoint)
        Me.Controls.Add(Me.cmbSideHipPoint)
        Me.Controls.Add(Me.cmbSideWaistPoint)
        Me.Controls.Add(Me.cmbSkirtGathers)
        Me.Controls.Add(Me.cmbSkirtLength)
        Me.Controls.Add(Me.cmbSleeveCapHeight)
        Me.Controls.Add(Me.cmbSleeveCuffLength)
        Me.Controls.Add(Me.cmbSleeveCuffWidth)
        Me.Controls.Add(Me.cmbSleeveElbowCir)
        Me.Controls.Add(Me.cmbSleeveElbowDepth)
        Me.Controls.Add(Me.cmbSleeveFlare)
        Me.Controls.Add(Me.cmbSleeveGathers)
        Me.Controls.Add(Me.cmbTorsoCirc)
        Me.Controls.Add(Me.cmbWaistEase)
        Me.Controls.Add(Me.cmbZipperType)
        Me.Controls.Add(Me.optBClosure0)
        Me.Controls.Add(Me.optBClosure1)
        Me.Controls.Add(Me.optBClosure16)
        Me.Controls.Add(Me.optBClosure2)
        Me.Controls.Add(Me.optBClosure20)
        Me.Controls.Add(Me.optBClosure3)
        Me.Controls.Add(Me.optBClosure5)
        Me.Controls.Add(Me.optClosure0)
        Me.Controls.Add(Me.optClosure1)
        Me.Controls.Add(Me.optClosure15)
        Me.Controls.Add(Me.optClosure17)
        Me.Controls.Add(Me.optClosure18)
        Me.Controls.Add(Me.optClosure3)
        Me.Controls.Add(Me.optFNeck1)
        Me.Controls.Add(Me.optFNeck2)
        Me.Controls.Add(Me.optFNeck28)
        Me.Controls.Add(Me.optFNeck3)
        Me.Controls.Add(Me.optFNeck37)
        Me.Controls.Add(Me.optFNeck5)
        Me.Controls.Add(Me.optFNeck6)
        Me.Controls.Add(Me.optFacing0)
        Me.Controls.Add(Me.optFacing1)
        Me.Controls.Add(Me.optFacing2)
        Me.Controls.Add(Me.optFacing3)
        Me.Controls.Add(Me.optHemSweep1)
        Me.Controls.Add(Me.optHemSweep11)
        Me.Controls.Add(Me.optHemSweep2)
        Me.Controls.Add(Me.optSleeveSeam7)
        Me.Controls.Add(Me.optSleeveSeam8)
        Me.Controls.Add(Me.optSleeveSeam9)
        Me.Controls.Add(Me.optTabs1)
        Me.Controls.Add(Me.optTabs2)
        Me.Controls.Add(Me.picStyle)
        Me.Controls.Add(Me.rtfDefaults)
        Me.Controls.Add(Me.rtfDimensions)
        Me.Controls.Add(Me.rtfSummary)
        Me.Controls.Add(Me.seBArmLeftRight)
        Me.Controls.Add(Me.seBArmUpDown)
        Me.Controls.Add(Me.seBNeckLeftRight)
        Me.Controls.Add(Me.seBNeckUpDown)
        Me.Controls.Add(Me.seFArmLeftRight)
        Me.Controls.Add(Me.seFArmUpDown)
        Me.Controls.Add(Me.seFNeckLeftRight)
        Me.Controls.Add(Me.seFNeckUpDown)
        Me.Controls.Add(Me.tabAll)
        '
        ' Layout: the toolbar on top; the style list with the style's picture on the left; the front and
        ' back drawings (CAD2, CAD3) on the right; the options and the summary, defaults and dimensions
        ' documents in tabs below the pattern pieces (CAD1), which take the rest.
        '
        Me.barTools = New DevExpress.XtraBars.BarManager(Me.components)
        Me.Bar1 = New DevExpress.XtraBars.Bar()
        Me.barDockControlTop = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlBottom = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlLeft = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlRight = New DevExpress.XtraBars.BarDockControl()
        Me.pnlStyles = New System.Windows.Forms.Panel()
        Me.pnlDrawings = New System.Windows.Forms.Panel()
        Me.tabOptions = New DevExpress.XtraTab.XtraTabPage()
        Me.tabSummary = New DevExpress.XtraTab.XtraTabPage()
        Me.tabDefaults = New DevExpress.XtraTab.XtraTabPage()
        Me.tabDimensions = New DevExpress.XtraTab.XtraTabPage()
        Me.tlpOptions = New System.Windows.Forms.TableLayoutPanel()
        Me.tbHome.Caption = "Home" : Me.tbHome.Tag = "tbHome"
        Me.tbCharts.Caption = "Charts" : Me.tbCharts.Tag = "tbCharts"
        Me.tbDefaults.Caption = "Defaults" : Me.tbDefaults.Tag = "tbDefaults"
        Me.tbGuideSheet.Caption = "Guide Sheet" : Me.tbGuideSheet.Tag = "tbGuideSheet"
        Me.tbSloper.Caption = "Show Overlay" : Me.tbSloper.Tag = "tbSloper"
        Me.tbSloper.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        Me.tbSave.Caption = "Save" : Me.tbSave.Tag = "tbSave"
        Me.tbPrint.Caption = "Print" : Me.tbPrint.Tag = "tbPrint"
        Me.tbZoomAll.Caption = "Zoom All" : Me.tbZoomAll.Tag = "tbZoomAll"
        Me.tbZoomWin.Caption = "Zoom Window" : Me.tbZoomWin.Tag = "tbZoomWin"
        Me.tbFullScreen.Caption = "Full Screen" : Me.tbFullScreen.Tag = "tbFullScreen"
        Me.tbEase.Caption = "Ease Chart" : Me.tbEase.Tag = "tbEase"
        Me.tbHelp.Caption = "Help" : Me.tbHelp.Tag = "tbHelp"
        Me.barTools.Bars.AddRange(New DevExpress.XtraBars.Bar() {Me.Bar1})
        Me.barTools.DockControls.Add(Me.barDockControlTop)
        Me.barTools.DockControls.Add(Me.barDockControlBottom)
        Me.barTools.DockControls.Add(Me.barDockControlLeft)
        Me.barTools.DockControls.Add(Me.barDockControlRight)
        Me.barDockControlTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.barDockControlTop.Manager = Me.barTools
        Me.barDockControlBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.barDockControlBottom.Manager = Me.barTools
        Me.barDockControlLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.barDockControlLeft.Manager = Me.barTools
        Me.barDockControlRight.Dock = System.Windows.Forms.DockStyle.Right
        Me.barDockControlRight.Manager = Me.barTools
        Me.barTools.Form = Me
        Me.barTools.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.tbHome, Me.tbCharts, Me.tbDefaults, Me.tbGuideSheet, Me.tbSloper, Me.tbSave, Me.tbPrint, Me.tbZoomAll, Me.tbZoomWin, Me.tbFullScreen, Me.tbEase, Me.tbHelp})
        Me.Bar1.BarName = "barTools"
        Me.Bar1.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
        Me.Bar1.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.tbHome), New DevExpress.XtraBars.LinkPersistInfo(Me.tbCharts), New DevExpress.XtraBars.LinkPersistInfo(Me.tbDefaults), New DevExpress.XtraBars.LinkPersistInfo(Me.tbGuideSheet), New DevExpress.XtraBars.LinkPersistInfo(Me.tbSloper), New DevExpress.XtraBars.LinkPersistInfo(Me.tbSave, True), New DevExpress.XtraBars.LinkPersistInfo(Me.tbPrint), New DevExpress.XtraBars.LinkPersistInfo(Me.tbZoomAll, True), New DevExpress.XtraBars.LinkPersistInfo(Me.tbZoomWin), New DevExpress.XtraBars.LinkPersistInfo(Me.tbFullScreen), New DevExpress.XtraBars.LinkPersistInfo(Me.tbEase), New DevExpress.XtraBars.LinkPersistInfo(Me.tbHelp, True)})
        Me.Bar1.OptionsBar.UseWholeRow = True
        Me.Bar1.Text = "Tools"
        Me.lstStyles.Dock = System.Windows.Forms.DockStyle.Fill
        Me.picStyle.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.picStyle.Height = 220
        Me.picStyle.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.pnlStyles.Controls.Add(Me.lstStyles)
        Me.pnlStyles.Controls.Add(Me.picStyle)
        Me.pnlStyles.Dock = System.Windows.Forms.DockStyle.Left
        Me.pnlStyles.Width = 240
        Me.CAD2.Dock = System.Windows.Forms.DockStyle.Top
        Me.CAD2.Height = 300
        Me.CAD3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlDrawings.Controls.Add(Me.CAD3)
        Me.pnlDrawings.Controls.Add(Me.CAD2)
        Me.pnlDrawings.Dock = System.Windows.Forms.DockStyle.Right
        Me.pnlDrawings.Width = 300
        Me.CAD1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CAD1.Name = "CAD1"
        Me.CAD2.Name = "CAD2"
        Me.CAD3.Name = "CAD3"
        Me.txtSleeveHem.Name = "txtSleeveHem"
        Me.txtSleeveLength.Name = "txtSleeveLength"
        Me.txtTrainLength.Name = "txtTrainLength"
        Me.btnBArmReset.Name = "btnBArmReset"
        Me.btnBNeckReset.Name = "btnBNeckReset"
        Me.btnFArmReset.Name = "btnFArmReset"
        Me.btnFNeckReset.Name = "btnFNeckReset"
        Me.chkLacing.Name = "chkLacing"
        Me.cmbArmhole.Name = "cmbArmhole"
        Me.cmbBLDartLength.Name = "cmbBLDartLength"
        Me.cmbBNeckDepth.Name = "cmbBNeckDepth"
        Me.cmbBUDartLength.Name = "cmbBUDartLength"
        Me.cmbBodiceGathers.Name = "cmbBodiceGathers"
        Me.cmbBodiceLength.Name = "cmbBodiceLength"
        Me.cmbBustCupAdj.Name = "cmbBustCupAdj"
        Me.cmbButton.Name = "cmbButton"
        Me.cmbCbWaistDepth.Name = "cmbCbWaistDepth"
        Me.cmbCfLength.Name = "cmbCfLength"
        Me.cmbCfWaistDepth.Name = "cmbCfWaistDepth"
        Me.cmbChestEase.Name = "cmbChestEase"
        Me.cmbCollar.Name = "cmbCollar"
        Me.cmbCrotchEase.Name = "cmbCrotchEase"
        Me.cmbDartOverride.Name = "cmbDartOverride"
        Me.cmbDartPtHorz.Name = "cmbDartPtHorz"
        Me.cmbDartPtVert.Name = "cmbDartPtVert"
        Me.cmbFLDartLength.Name = "cmbFLDartLength"
        Me.cmbFNeckDepth.Name = "cmbFNeckDepth"
        Me.cmbFUDartLength.Name = "cmbFUDartLength"
        Me.cmbFacings.Name = "cmbFacings"
        Me.cmbFlare.Name = "cmbFlare"
        Me.cmbGodetHeight.Name = "cmbGodetHeight"
        Me.cmbGodetWidth.Name = "cmbGodetWidth"
        Me.cmbHem.Name = "cmbHem"
        Me.cmbHipEase.Name = "cmbHipEase"
        Me.cmbMiscCircum.Name = "cmbMiscCircum"
        Me.cmbMiscDepth.Name = "cmbMiscDepth"
        Me.cmbMiscHeight.Name = "cmbMiscHeight"
        Me.cmbMiscLength.Name = "cmbMiscLength"
        Me.cmbMiscWidth.Name = "cmbMiscWidth"
        Me.cmbNeckWidth.Name = "cmbNeckWidth"
        Me.cmbRaiseWaist.Name = "cmbRaiseWaist"
        Me.cmbRuffleGathers.Name = "cmbRuffleGathers"
        Me.cmbRuffleWidth.Name = "cmbRuffleWidth"
        Me.cmbSeams.Name = "cmbSeams"
        Me.cmbShoulderHeight.Name = "cmbShoulderHeight"
        Me.cmbShoulderLength.Name = "cmbShoulderLength"
        Me.cmbShoulderPoint.Name = "cmbShoulderPoint"
        Me.cmbSideArmPoint.Name = "cmbSideArmPoint"
        Me.cmbSideHipPoint.Name = "cmbSideHipPoint"
        Me.cmbSideWaistPoint.Name = "cmbSideWaistPoint"
        Me.cmbSkirtGathers.Name = "cmbSkirtGathers"
        Me.cmbSkirtLength.Name = "cmbSkirtLength"
        Me.cmbSleeveCapHeight.Name = "cmbSleeveCapHeight"
        Me.cmbSleeveCuffLength.Name = "cmbSleeveCuffLength"
        Me.cmbSleeveCuffWidth.Name = "cmbSleeveCuffWidth"
        Me.cmbSleeveElbowCir.Name = "cmbSleeveElbowCir"
        Me.cmbSleeveElbowDepth.Name = "cmbSleeveElbowDepth"
        Me.cmbSleeveFlare.Name = "cmbSleeveFlare"
        Me.cmbSleeveGathers.Name = "cmbSleeveGathers"
        Me.cmbTorsoCirc.Name = "cmbTorsoCirc"
        Me.cmbWaistEase.Name = "cmbWaistEase"
        Me.cmbZipperType.Name = "cmbZipperType"
        Me.optBClosure0.Name = "optBClosure0"
        Me.optBClosure1.Name = "optBClosure1"
        Me.optBClosure16.Name = "optBClosure16"
        Me.optBClosure2.Name = "optBClosure2"
        Me.optBClosure20.Name = "optBClosure20"
        Me.optBClosure3.Name = "optBClosure3"
        Me.optBClosure5.Name = "optBClosure5"
        Me.optClosure0.Name = "optClosure0"
        Me.optClosure1.Name = "optClosure1"
        Me.optClosure15.Name = "optClosure15"
        Me.optClosure17.Name = "optClosure17"
        Me.optClosure18.Name = "optClosure18"
        Me.optClosure3.Name = "optClosure3"
        Me.optFNeck1.Name = "optFNeck1"
        Me.optFNeck2.Name = "optFNeck2"
        Me.optFNeck28.Name = "optFNeck28"
        Me.optFNeck3.Name = "optFNeck3"
        Me.optFNeck37.Name = "optFNeck37"
        Me.optFNeck5.Name = "optFNeck5"
        Me.optFNeck6.Name = "optFNeck6"
        Me.optFacing0.Name = "optFacing0"
        Me.optFacing1.Name = "optFacing1"
        Me.optFacing2.Name = "optFacing2"
        Me.optFacing3.Name = "optFacing3"
        Me.optHemSweep1.Name = "optHemSweep1"
        Me.optHemSweep11.Name = "optHemSweep11"
        Me.optHemSweep2.Name = "optHemSweep2"
        Me.optSleeveSeam7.Name = "optSleeveSeam7"
        Me.optSleeveSeam8.Name = "optSleeveSeam8"
        Me.optSleeveSeam9.Name = "optSleeveSeam9"
        Me.optTabs1.Name = "optTabs1"
        Me.optTabs2.Name = "optTabs2"
        ' Each option group is one radio group; a button's caption is the name the historic routines give its value
        ' (udtStyleText) and its Tag the slot of the control array (modCollectionsControlArrays) it stands in.
        For Each g As Object() In New Object()() {
            New Object() {1, Me.optClosure0, 0, "No Closure", Me.optClosure1, 1, "Front Buttons", Me.optClosure3, 3, "Front Zipper", Me.optClosure15, 15, "Front Opening", Me.optClosure17, 17, "Front Lacing", Me.optClosure18, 18, "Front Hooks"},
            New Object() {2, Me.optBClosure0, 0, "No Closure", Me.optBClosure1, 1, "Back Zipper", Me.optBClosure2, 2, "Back Gusset", Me.optBClosure3, 3, "Back Placket", Me.optBClosure5, 5, "Back Opening", Me.optBClosure16, 16, "Back Lacing", Me.optBClosure20, 20, "Back Opening"},
            New Object() {3, Me.optFNeck1, 1, "Round", Me.optFNeck2, 2, "Scoop Neck", Me.optFNeck3, 3, "Straight Vee", Me.optFNeck5, 5, "Sweetheart", Me.optFNeck6, 6, "Square", Me.optFNeck28, 28, "Jeweled Vee", Me.optFNeck37, 37, "Gathered"},
            New Object() {4, Me.optFacing0, 0, "No Finish", Me.optFacing1, 1, "Neck Facing", Me.optFacing2, 2, "Deep Facing", Me.optFacing3, 3, "Binding"},
            New Object() {5, Me.optHemSweep1, 1, "Straight", Me.optHemSweep2, 2, "Flared", Me.optHemSweep11, 4, "Godets"},
            New Object() {6, Me.optSleeveSeam7, 7, "Cut On", Me.optSleeveSeam8, 8, "Sewn On", Me.optSleeveSeam9, 9, "Inset Strip"},
            New Object() {7, Me.optTabs1, 1, "Sewn On", Me.optTabs2, 2, "Cut On"}}
            For i As Integer = 1 To g.Length - 1 Step 3
                Dim opt As DevExpress.XtraEditors.CheckEdit = CType(g(i), DevExpress.XtraEditors.CheckEdit)
                opt.Properties.RadioGroupIndex = CInt(g(0)) : opt.Tag = g(i + 1) : opt.Properties.Caption = CStr(g(i + 2)) : opt.Width = 150
            Next
        Next
        Me.chkLacing.Properties.Caption = "Lacing Adjustment" : Me.chkLacing.Width = 150
        Me.picStyle.Name = "picStyle"
        Me.rtfDefaults.Name = "rtfDefaults"
        Me.rtfDimensions.Name = "rtfDimensions"
        Me.rtfSummary.Name = "rtfSummary"
        Me.seBArmLeftRight.Name = "seBArmLeftRight"
        Me.seBArmUpDown.Name = "seBArmUpDown"
        Me.seBNeckLeftRight.Name = "seBNeckLeftRight"
        Me.seBNeckUpDown.Name = "seBNeckUpDown"
        Me.seFArmLeftRight.Name = "seFArmLeftRight"
        Me.seFArmUpDown.Name = "seFArmUpDown"
        Me.seFNeckLeftRight.Name = "seFNeckLeftRight"
        Me.seFNeckUpDown.Name = "seFNeckUpDown"
        Me.tabAll.Name = "tabAll"
        ' Every other control of the form (the options the historic styles enable) goes, in the order it
        ' was added, into the Options tab, each after a label naming it, three to a row.
        Me.tlpOptions.AutoScroll = True
        Me.tlpOptions.ColumnCount = 6
        Me.tlpOptions.Dock = System.Windows.Forms.DockStyle.Fill
        For Each ctl As System.Windows.Forms.Control In Me.Controls.Cast(Of System.Windows.Forms.Control)().ToArray()
            If ctl Is Me.CAD1 OrElse ctl Is Me.tabAll OrElse ctl Is Me.rtfSummary OrElse ctl Is Me.rtfDefaults OrElse ctl Is Me.rtfDimensions Then Continue For
            Me.tlpOptions.Controls.Add(New System.Windows.Forms.Label() With {.AutoSize = True, .Margin = New System.Windows.Forms.Padding(8, 6, 0, 0),
                .Text = System.Text.RegularExpressions.Regex.Replace(System.Text.RegularExpressions.Regex.Replace(ctl.Name, "^(cmb|txt|chk|opt|btn|se)", ""), "(?<=[a-z0-9])(?=[A-Z])", " ")})
            Me.tlpOptions.Controls.Add(ctl)
        Next
        Me.tabOptions.Text = "Options"
        Me.tabOptions.Controls.Add(Me.tlpOptions)
        Me.tabSummary.Text = "Summary"
        Me.rtfSummary.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabSummary.Controls.Add(Me.rtfSummary)
        Me.tabDefaults.Text = "Defaults"
        Me.rtfDefaults.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabDefaults.Controls.Add(Me.rtfDefaults)
        Me.tabDimensions.Text = "Dimensions"
        Me.rtfDimensions.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabDimensions.Controls.Add(Me.rtfDimensions)
        Me.tabAll.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.tabOptions, Me.tabSummary, Me.tabDefaults, Me.tabDimensions})
        Me.tabAll.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.tabAll.Height = 260
        ' Docked in reverse order of the collection: the bars first, then the side panels and the tabs,
        ' CAD1 (first) fills what is left.
        Me.Controls.Add(Me.pnlStyles)
        Me.Controls.Add(Me.pnlDrawings)
        Me.Controls.Add(Me.barDockControlLeft)
        Me.Controls.Add(Me.barDockControlRight)
        Me.Controls.Add(Me.barDockControlBottom)
        Me.Controls.Add(Me.barDockControlTop)
        Me.ClientSize = New System.Drawing.Size(1280, 900)
        Me.Name = "frmHistoric"
        Me.Text = "Historic"
    End Sub

    Friend WithEvents barTools As DevExpress.XtraBars.BarManager
    Friend WithEvents Bar1 As DevExpress.XtraBars.Bar
    Friend WithEvents barDockControlTop As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlBottom As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlLeft As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlRight As DevExpress.XtraBars.BarDockControl
    Friend WithEvents pnlStyles As System.Windows.Forms.Panel
    Friend WithEvents pnlDrawings As System.Windows.Forms.Panel
    Friend WithEvents tlpOptions As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents tabOptions As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents tabSummary As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents tabDefaults As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents tabDimensions As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents CAD1 As CADEngine.NET.CADControl
    Friend WithEvents CAD2 As CADEngine.NET.CADControl
    Friend WithEvents CAD3 As CADEngine.NET.CADControl
    Friend WithEvents btnBArmReset As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnBNeckReset As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnFArmReset As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnFNeckReset As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents chkLacing As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents cmbArmhole As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbBLDartLength As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbBNeckDepth As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbBUDartLength As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbBodiceGathers As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbBodiceLength As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbBustCupAdj As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbButton As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbCbWaistDepth As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbCfLength As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbCfWaistDepth As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbChestEase As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbCollar As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbCrotchEase As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbDartOverride As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbDartPtHorz As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbDartPtVert As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbFLDartLength As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbFNeckDepth As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbFUDartLength As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbFacings As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbFlare As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbGodetHeight As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbGodetWidth As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbHem As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbHipEase As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbMiscCircum As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbMiscDepth As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbMiscHeight As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbMiscLength As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbMiscWidth As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbNeckWidth As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbRaiseWaist As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbRuffleGathers As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbRuffleWidth As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbSeams As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbShoulderHeight As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbShoulderLength As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbShoulderPoint As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbSideArmPoint As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbSideHipPoint As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbSideWaistPoint As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbSkirtGathers As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbSkirtLength As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbSleeveCapHeight As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbSleeveCuffLength As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbSleeveCuffWidth As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbSleeveElbowCir As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbSleeveElbowDepth As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbSleeveFlare As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbSleeveGathers As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbTorsoCirc As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbWaistEase As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbZipperType As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents lblLength As System.Windows.Forms.Label
    Friend WithEvents lstCollarStyles As DevExpress.XtraEditors.ImageListBoxControl
    Friend WithEvents lstSleeveCuffs As DevExpress.XtraEditors.ImageListBoxControl
    Friend WithEvents lstSleeveStyles As DevExpress.XtraEditors.ImageListBoxControl
    Friend WithEvents lstStyles As DevExpress.XtraEditors.ImageListBoxControl
    Friend WithEvents optBClosure0 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optBClosure1 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optBClosure16 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optBClosure2 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optBClosure20 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optBClosure3 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optBClosure5 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optClosure0 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optClosure1 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optClosure15 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optClosure17 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optClosure18 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optClosure3 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optFNeck1 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optFNeck2 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optFNeck28 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optFNeck3 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optFNeck37 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optFNeck5 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optFNeck6 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optFacing0 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optFacing1 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optFacing2 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optFacing3 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optHemSweep1 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optHemSweep11 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optHemSweep2 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optSleeveSeam7 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optSleeveSeam8 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optSleeveSeam9 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optTabs1 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optTabs2 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents picStyle As System.Windows.Forms.PictureBox
    Friend WithEvents rtfDefaults As DevExpress.XtraRichEdit.RichEditControl
    Friend WithEvents rtfDimensions As DevExpress.XtraRichEdit.RichEditControl
    Friend WithEvents rtfSummary As DevExpress.XtraRichEdit.RichEditControl
    Friend WithEvents seBArmLeftRight As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents seBArmUpDown As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents seBNeckLeftRight As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents seBNeckUpDown As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents seFArmLeftRight As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents seFArmUpDown As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents seFNeckLeftRight As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents seFNeckUpDown As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents tabAll As DevExpress.XtraTab.XtraTabControl
    Friend WithEvents tbCharts As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents tbDefaults As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents tbEase As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents tbFullScreen As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents tbGuideSheet As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents tbHelp As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents tbHome As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents tbPrint As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents tbSave As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents tbSloper As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents tbZoomAll As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents tbZoomWin As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents txtSleeveHem As FocusedTextBox.FocusedTextBox
    Friend WithEvents txtSleeveLength As FocusedTextBox.FocusedTextBox
    Friend WithEvents txtTrainLength As FocusedTextBox.FocusedTextBox
End Class
