<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmWSlopers
    Inherits DevExpress.XtraEditors.XtraForm

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.CAD1 = New CADEngine.NET.CADControl()
        Me.CAD2 = New CADEngine.NET.CADControl()
        Me.CAD3 = New CADEngine.NET.CADControl()
        Me.btnBArmReset = New DevExpress.XtraEditors.SimpleButton()
        Me.btnBPantReset = New DevExpress.XtraEditors.SimpleButton()
        Me.btnFArmReset = New DevExpress.XtraEditors.SimpleButton()
        Me.btnFPantReset = New DevExpress.XtraEditors.SimpleButton()
        Me.chkWildCut = New DevExpress.XtraEditors.CheckEdit()
        Me.cmbArmhole = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbBCrotchExt = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbBDartPosition = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbBLDartLength = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbBNeckDepth = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbBShoulderDart = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbBUDartLength = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbBustCupAdj = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbCbDrop = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbCfDrop = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbChestEase = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbCrotchEase = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbCrotchWidth = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbDartOverride = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbDartPtHorz = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbDartPtVert = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbFCrotchExt = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbFDartPosition = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbFLDartLength = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbFNeckDepth = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbFUDartLength = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbHipDepth = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbHipEase = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbHipShape = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbInseamLength = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbLength = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbLowWaist = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbNeckPoint = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbNeckWidth = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbPantHemMove = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbSeams = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbShoulderHeight = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbShoulderLength = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbShoulderPoint = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbSideArmPoint = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbSideHipPoint = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbSideWaistPoint = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbSsDrop = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbSsMove = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbStretch = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbWaistEase = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.optBWaistDarts1 = New DevExpress.XtraEditors.CheckEdit()
        Me.optBWaistDarts2 = New DevExpress.XtraEditors.CheckEdit()
        Me.optBWaistDarts3 = New DevExpress.XtraEditors.CheckEdit()
        Me.optBraShape0 = New DevExpress.XtraEditors.CheckEdit()
        Me.optBraShape1 = New DevExpress.XtraEditors.CheckEdit()
        Me.optBraShape2 = New DevExpress.XtraEditors.CheckEdit()
        Me.optBraShape3 = New DevExpress.XtraEditors.CheckEdit()
        Me.optBraShape4 = New DevExpress.XtraEditors.CheckEdit()
        Me.optFWaistDarts1 = New DevExpress.XtraEditors.CheckEdit()
        Me.optFWaistDarts2 = New DevExpress.XtraEditors.CheckEdit()
        Me.optFWaistDarts3 = New DevExpress.XtraEditors.CheckEdit()
        Me.optLeotardLeg1 = New DevExpress.XtraEditors.CheckEdit()
        Me.optLeotardLeg2 = New DevExpress.XtraEditors.CheckEdit()
        Me.optLeotardLeg3 = New DevExpress.XtraEditors.CheckEdit()
        Me.optLeotardLeg4 = New DevExpress.XtraEditors.CheckEdit()
        Me.optStyle1 = New DevExpress.XtraEditors.CheckEdit()
        Me.optStyle2 = New DevExpress.XtraEditors.CheckEdit()
        Me.optStyle3 = New DevExpress.XtraEditors.CheckEdit()
        Me.optStyle4 = New DevExpress.XtraEditors.CheckEdit()
        Me.optWaistFit1 = New DevExpress.XtraEditors.CheckEdit()
        Me.optWaistFit2 = New DevExpress.XtraEditors.CheckEdit()
        Me.optWaistFit3 = New DevExpress.XtraEditors.CheckEdit()
        Me.rtfSummary = New DevExpress.XtraRichEdit.RichEditControl()
        Me.seBArmLeftRight = New DevExpress.XtraEditors.SpinEdit()
        Me.seBArmUpDown = New DevExpress.XtraEditors.SpinEdit()
        Me.seBPantLeftRight = New DevExpress.XtraEditors.SpinEdit()
        Me.seBPantUpDown = New DevExpress.XtraEditors.SpinEdit()
        Me.seFArmLeftRight = New DevExpress.XtraEditors.SpinEdit()
        Me.seFArmUpDown = New DevExpress.XtraEditors.SpinEdit()
        Me.seFPantLeftRight = New DevExpress.XtraEditors.SpinEdit()
        Me.seFPantUpDown = New DevExpress.XtraEditors.SpinEdit()
        Me.pnlOptions = New System.Windows.Forms.FlowLayoutPanel()
        Me.tabDrawings = New System.Windows.Forms.TabControl()
        Me.tpPattern = New System.Windows.Forms.TabPage()
        Me.tpFront = New System.Windows.Forms.TabPage()
        Me.tpBack = New System.Windows.Forms.TabPage()
        Me.tpSummary = New System.Windows.Forms.TabPage()
        Me.components = New System.ComponentModel.Container()
        Me.barTools = New DevExpress.XtraBars.BarManager(Me.components)
        Me.Bar1 = New DevExpress.XtraBars.Bar()
        Me.tbHome = New DevExpress.XtraBars.BarButtonItem()
        Me.tbCharts = New DevExpress.XtraBars.BarButtonItem()
        Me.tbDefaults = New DevExpress.XtraBars.BarButtonItem()
        Me.tbSave = New DevExpress.XtraBars.BarButtonItem()
        Me.tbPrint = New DevExpress.XtraBars.BarButtonItem()
        Me.tbSloper = New DevExpress.XtraBars.BarButtonItem()
        Me.tbZoomAll = New DevExpress.XtraBars.BarButtonItem()
        Me.tbZoomWin = New DevExpress.XtraBars.BarButtonItem()
        Me.tbFullScreen = New DevExpress.XtraBars.BarButtonItem()
        Me.tbDecimal = New DevExpress.XtraBars.BarButtonItem()
        Me.tbEase = New DevExpress.XtraBars.BarButtonItem()
        Me.tbHelp = New DevExpress.XtraBars.BarButtonItem()
        Me.barDockControlTop = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlBottom = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlLeft = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlRight = New DevExpress.XtraBars.BarDockControl()
        Me.lstMainStyles = New DevExpress.XtraEditors.ImageListBoxControl()
        CType(Me.barTools, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        Me.pnlOptions.Dock = System.Windows.Forms.DockStyle.Left
        Me.pnlOptions.Width = 260
        Me.pnlOptions.AutoScroll = True
        Me.pnlOptions.FlowDirection = System.Windows.Forms.FlowDirection.TopDown
        Me.pnlOptions.WrapContents = False
        Me.tabDrawings.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tpPattern.Text = "Pattern"
        Me.tpFront.Text = "Front"
        Me.tpBack.Text = "Back"
        Me.tpSummary.Text = "Summary"
        Me.tabDrawings.TabPages.AddRange(New System.Windows.Forms.TabPage() {Me.tpPattern, Me.tpFront, Me.tpBack, Me.tpSummary})
        Me.CAD1.Name = "CAD1"
        Me.CAD1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tpPattern.Controls.Add(Me.CAD1)
        Me.CAD2.Name = "CAD2"
        Me.CAD2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tpFront.Controls.Add(Me.CAD2)
        Me.CAD3.Name = "CAD3"
        Me.CAD3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tpBack.Controls.Add(Me.CAD3)
        Me.rtfSummary.Name = "rtfSummary"
        Me.rtfSummary.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tpSummary.Controls.Add(Me.rtfSummary)
        Me.btnBArmReset.Name = "btnBArmReset"
        Me.btnBArmReset.Text = "Reset Back Armhole"
        Me.btnBArmReset.Width = 230
        Me.pnlOptions.Controls.Add(Me.btnBArmReset)
        Me.btnBPantReset.Name = "btnBPantReset"
        Me.btnBPantReset.Text = "Reset Back Crotch"
        Me.btnBPantReset.Width = 230
        Me.pnlOptions.Controls.Add(Me.btnBPantReset)
        Me.btnFArmReset.Name = "btnFArmReset"
        Me.btnFArmReset.Text = "Reset Front Armhole"
        Me.btnFArmReset.Width = 230
        Me.pnlOptions.Controls.Add(Me.btnFArmReset)
        Me.btnFPantReset.Name = "btnFPantReset"
        Me.btnFPantReset.Text = "Reset Front Crotch"
        Me.btnFPantReset.Width = 230
        Me.pnlOptions.Controls.Add(Me.btnFPantReset)
        Me.chkWildCut.Name = "chkWildCut"
        Me.chkWildCut.Text = "Wild Cut"
        Me.chkWildCut.Width = 230
        Me.pnlOptions.Controls.Add(Me.chkWildCut)
        Me.cmbArmhole.Name = "cmbArmhole"
        Me.cmbArmhole.Width = 230
        Me.pnlOptions.Controls.Add(New System.Windows.Forms.Label With {.Text = "Armhole Depth:", .AutoSize = True})
        Me.pnlOptions.Controls.Add(Me.cmbArmhole)
        Me.cmbBCrotchExt.Name = "cmbBCrotchExt"
        Me.cmbBCrotchExt.Width = 230
        Me.pnlOptions.Controls.Add(New System.Windows.Forms.Label With {.Text = "Back Crotch Extension:", .AutoSize = True})
        Me.pnlOptions.Controls.Add(Me.cmbBCrotchExt)
        Me.cmbBDartPosition.Name = "cmbBDartPosition"
        Me.cmbBDartPosition.Width = 230
        Me.pnlOptions.Controls.Add(New System.Windows.Forms.Label With {.Text = "Back Dart Position:", .AutoSize = True})
        Me.pnlOptions.Controls.Add(Me.cmbBDartPosition)
        Me.cmbBLDartLength.Name = "cmbBLDartLength"
        Me.cmbBLDartLength.Width = 230
        Me.pnlOptions.Controls.Add(New System.Windows.Forms.Label With {.Text = "Lower Back Dart Length:", .AutoSize = True})
        Me.pnlOptions.Controls.Add(Me.cmbBLDartLength)
        Me.cmbBNeckDepth.Name = "cmbBNeckDepth"
        Me.cmbBNeckDepth.Width = 230
        Me.pnlOptions.Controls.Add(New System.Windows.Forms.Label With {.Text = "Back Neckline Depth:", .AutoSize = True})
        Me.pnlOptions.Controls.Add(Me.cmbBNeckDepth)
        Me.cmbBShoulderDart.Name = "cmbBShoulderDart"
        Me.cmbBShoulderDart.Width = 230
        Me.pnlOptions.Controls.Add(New System.Windows.Forms.Label With {.Text = "Back Shoulder Dart Length:", .AutoSize = True})
        Me.pnlOptions.Controls.Add(Me.cmbBShoulderDart)
        Me.cmbBUDartLength.Name = "cmbBUDartLength"
        Me.cmbBUDartLength.Width = 230
        Me.pnlOptions.Controls.Add(New System.Windows.Forms.Label With {.Text = "Upper Back Dart Length:", .AutoSize = True})
        Me.pnlOptions.Controls.Add(Me.cmbBUDartLength)
        Me.cmbBustCupAdj.Name = "cmbBustCupAdj"
        Me.cmbBustCupAdj.Width = 230
        Me.pnlOptions.Controls.Add(New System.Windows.Forms.Label With {.Text = "Bust Cup Adjustment:", .AutoSize = True})
        Me.pnlOptions.Controls.Add(Me.cmbBustCupAdj)
        Me.cmbCbDrop.Name = "cmbCbDrop"
        Me.cmbCbDrop.Width = 230
        Me.pnlOptions.Controls.Add(New System.Windows.Forms.Label With {.Text = "Center Back Waist Drop:", .AutoSize = True})
        Me.pnlOptions.Controls.Add(Me.cmbCbDrop)
        Me.cmbCfDrop.Name = "cmbCfDrop"
        Me.cmbCfDrop.Width = 230
        Me.pnlOptions.Controls.Add(New System.Windows.Forms.Label With {.Text = "Center Front Waist Drop:", .AutoSize = True})
        Me.pnlOptions.Controls.Add(Me.cmbCfDrop)
        Me.cmbChestEase.Name = "cmbChestEase"
        Me.cmbChestEase.Width = 230
        Me.pnlOptions.Controls.Add(New System.Windows.Forms.Label With {.Text = "Chest Ease:", .AutoSize = True})
        Me.pnlOptions.Controls.Add(Me.cmbChestEase)
        Me.cmbCrotchEase.Name = "cmbCrotchEase"
        Me.cmbCrotchEase.Width = 230
        Me.pnlOptions.Controls.Add(New System.Windows.Forms.Label With {.Text = "Crotch Ease:", .AutoSize = True})
        Me.pnlOptions.Controls.Add(Me.cmbCrotchEase)
        Me.cmbCrotchWidth.Name = "cmbCrotchWidth"
        Me.cmbCrotchWidth.Width = 230
        Me.pnlOptions.Controls.Add(New System.Windows.Forms.Label With {.Text = "Crotch Width:", .AutoSize = True})
        Me.pnlOptions.Controls.Add(Me.cmbCrotchWidth)
        Me.cmbDartOverride.Name = "cmbDartOverride"
        Me.cmbDartOverride.Width = 230
        Me.pnlOptions.Controls.Add(New System.Windows.Forms.Label With {.Text = "Dart Override:", .AutoSize = True})
        Me.pnlOptions.Controls.Add(Me.cmbDartOverride)
        Me.cmbDartPtHorz.Name = "cmbDartPtHorz"
        Me.cmbDartPtHorz.Width = 230
        Me.pnlOptions.Controls.Add(New System.Windows.Forms.Label With {.Text = "Dart Pt Horizontal:", .AutoSize = True})
        Me.pnlOptions.Controls.Add(Me.cmbDartPtHorz)
        Me.cmbDartPtVert.Name = "cmbDartPtVert"
        Me.cmbDartPtVert.Width = 230
        Me.pnlOptions.Controls.Add(New System.Windows.Forms.Label With {.Text = "Dart Pt Vertical:", .AutoSize = True})
        Me.pnlOptions.Controls.Add(Me.cmbDartPtVert)
        Me.cmbFCrotchExt.Name = "cmbFCrotchExt"
        Me.cmbFCrotchExt.Width = 230
        Me.pnlOptions.Controls.Add(New System.Windows.Forms.Label With {.Text = "Front Crotch Extension:", .AutoSize = True})
        Me.pnlOptions.Controls.Add(Me.cmbFCrotchExt)
        Me.cmbFDartPosition.Name = "cmbFDartPosition"
        Me.cmbFDartPosition.Width = 230
        Me.pnlOptions.Controls.Add(New System.Windows.Forms.Label With {.Text = "Front Dart Position:", .AutoSize = True})
        Me.pnlOptions.Controls.Add(Me.cmbFDartPosition)
        Me.cmbFLDartLength.Name = "cmbFLDartLength"
        Me.cmbFLDartLength.Width = 230
        Me.pnlOptions.Controls.Add(New System.Windows.Forms.Label With {.Text = "Lower Front Dart Length:", .AutoSize = True})
        Me.pnlOptions.Controls.Add(Me.cmbFLDartLength)
        Me.cmbFNeckDepth.Name = "cmbFNeckDepth"
        Me.cmbFNeckDepth.Width = 230
        Me.pnlOptions.Controls.Add(New System.Windows.Forms.Label With {.Text = "Front Neckline Depth:", .AutoSize = True})
        Me.pnlOptions.Controls.Add(Me.cmbFNeckDepth)
        Me.cmbFUDartLength.Name = "cmbFUDartLength"
        Me.cmbFUDartLength.Width = 230
        Me.pnlOptions.Controls.Add(New System.Windows.Forms.Label With {.Text = "Upper Front Dart Length:", .AutoSize = True})
        Me.pnlOptions.Controls.Add(Me.cmbFUDartLength)
        Me.cmbHipDepth.Name = "cmbHipDepth"
        Me.cmbHipDepth.Width = 230
        Me.pnlOptions.Controls.Add(New System.Windows.Forms.Label With {.Text = "Hip Depth:", .AutoSize = True})
        Me.pnlOptions.Controls.Add(Me.cmbHipDepth)
        Me.cmbHipEase.Name = "cmbHipEase"
        Me.cmbHipEase.Width = 230
        Me.pnlOptions.Controls.Add(New System.Windows.Forms.Label With {.Text = "Hip Ease:", .AutoSize = True})
        Me.pnlOptions.Controls.Add(Me.cmbHipEase)
        Me.cmbHipShape.Name = "cmbHipShape"
        Me.cmbHipShape.Width = 230
        Me.pnlOptions.Controls.Add(New System.Windows.Forms.Label With {.Text = "Hip Shape:", .AutoSize = True})
        Me.pnlOptions.Controls.Add(Me.cmbHipShape)
        Me.cmbInseamLength.Name = "cmbInseamLength"
        Me.cmbInseamLength.Width = 230
        Me.pnlOptions.Controls.Add(New System.Windows.Forms.Label With {.Text = "Inseam Length:", .AutoSize = True})
        Me.pnlOptions.Controls.Add(Me.cmbInseamLength)
        Me.cmbLength.Name = "cmbLength"
        Me.cmbLength.Width = 230
        Me.pnlOptions.Controls.Add(New System.Windows.Forms.Label With {.Text = "Length:", .AutoSize = True})
        Me.pnlOptions.Controls.Add(Me.cmbLength)
        Me.cmbLowWaist.Name = "cmbLowWaist"
        Me.cmbLowWaist.Width = 230
        Me.pnlOptions.Controls.Add(New System.Windows.Forms.Label With {.Text = "Skirt/Pant Circumference:", .AutoSize = True})
        Me.pnlOptions.Controls.Add(Me.cmbLowWaist)
        Me.cmbNeckPoint.Name = "cmbNeckPoint"
        Me.cmbNeckPoint.Width = 230
        Me.pnlOptions.Controls.Add(New System.Windows.Forms.Label With {.Text = "Neckline Point:", .AutoSize = True})
        Me.pnlOptions.Controls.Add(Me.cmbNeckPoint)
        Me.cmbNeckWidth.Name = "cmbNeckWidth"
        Me.cmbNeckWidth.Width = 230
        Me.pnlOptions.Controls.Add(New System.Windows.Forms.Label With {.Text = "Neckline Width:", .AutoSize = True})
        Me.pnlOptions.Controls.Add(Me.cmbNeckWidth)
        Me.cmbPantHemMove.Name = "cmbPantHemMove"
        Me.cmbPantHemMove.Width = 230
        Me.pnlOptions.Controls.Add(New System.Windows.Forms.Label With {.Text = "Pant Hem Movement:", .AutoSize = True})
        Me.pnlOptions.Controls.Add(Me.cmbPantHemMove)
        Me.cmbSeams.Name = "cmbSeams"
        Me.cmbSeams.Width = 230
        Me.pnlOptions.Controls.Add(New System.Windows.Forms.Label With {.Text = "Seams:", .AutoSize = True})
        Me.pnlOptions.Controls.Add(Me.cmbSeams)
        Me.cmbShoulderHeight.Name = "cmbShoulderHeight"
        Me.cmbShoulderHeight.Width = 230
        Me.pnlOptions.Controls.Add(New System.Windows.Forms.Label With {.Text = "Shoulder Height:", .AutoSize = True})
        Me.pnlOptions.Controls.Add(Me.cmbShoulderHeight)
        Me.cmbShoulderLength.Name = "cmbShoulderLength"
        Me.cmbShoulderLength.Width = 230
        Me.pnlOptions.Controls.Add(New System.Windows.Forms.Label With {.Text = "Shoulder Length:", .AutoSize = True})
        Me.pnlOptions.Controls.Add(Me.cmbShoulderLength)
        Me.cmbShoulderPoint.Name = "cmbShoulderPoint"
        Me.cmbShoulderPoint.Width = 230
        Me.pnlOptions.Controls.Add(New System.Windows.Forms.Label With {.Text = "Shoulder Point:", .AutoSize = True})
        Me.pnlOptions.Controls.Add(Me.cmbShoulderPoint)
        Me.cmbSideArmPoint.Name = "cmbSideArmPoint"
        Me.cmbSideArmPoint.Width = 230
        Me.pnlOptions.Controls.Add(New System.Windows.Forms.Label With {.Text = "Side/Arm Point:", .AutoSize = True})
        Me.pnlOptions.Controls.Add(Me.cmbSideArmPoint)
        Me.cmbSideHipPoint.Name = "cmbSideHipPoint"
        Me.cmbSideHipPoint.Width = 230
        Me.pnlOptions.Controls.Add(New System.Windows.Forms.Label With {.Text = "Side/Hip Point:", .AutoSize = True})
        Me.pnlOptions.Controls.Add(Me.cmbSideHipPoint)
        Me.cmbSideWaistPoint.Name = "cmbSideWaistPoint"
        Me.cmbSideWaistPoint.Width = 230
        Me.pnlOptions.Controls.Add(New System.Windows.Forms.Label With {.Text = "Side/Waist Point:", .AutoSize = True})
        Me.pnlOptions.Controls.Add(Me.cmbSideWaistPoint)
        Me.cmbSsDrop.Name = "cmbSsDrop"
        Me.cmbSsDrop.Width = 230
        Me.pnlOptions.Controls.Add(New System.Windows.Forms.Label With {.Text = "Sideseam Waist Drop:", .AutoSize = True})
        Me.pnlOptions.Controls.Add(Me.cmbSsDrop)
        Me.cmbSsMove.Name = "cmbSsMove"
        Me.cmbSsMove.Width = 230
        Me.pnlOptions.Controls.Add(New System.Windows.Forms.Label With {.Text = "Sideseam Movement:", .AutoSize = True})
        Me.pnlOptions.Controls.Add(Me.cmbSsMove)
        Me.cmbStretch.Name = "cmbStretch"
        Me.cmbStretch.Width = 230
        Me.pnlOptions.Controls.Add(New System.Windows.Forms.Label With {.Text = "Stretch:", .AutoSize = True})
        Me.pnlOptions.Controls.Add(Me.cmbStretch)
        Me.cmbWaistEase.Name = "cmbWaistEase"
        Me.cmbWaistEase.Width = 230
        Me.pnlOptions.Controls.Add(New System.Windows.Forms.Label With {.Text = "Waist Ease:", .AutoSize = True})
        Me.pnlOptions.Controls.Add(Me.cmbWaistEase)
        Me.optBWaistDarts1.Name = "optBWaistDarts1"
        Me.optBWaistDarts1.Text = "1 Dart"
        Me.optBWaistDarts1.Width = 230
        Me.pnlOptions.Controls.Add(New System.Windows.Forms.Label With {.Text = "Back Waist Darts:", .AutoSize = True})
        Me.pnlOptions.Controls.Add(Me.optBWaistDarts1)
        Me.optBWaistDarts2.Name = "optBWaistDarts2"
        Me.optBWaistDarts2.Text = "2 Darts"
        Me.optBWaistDarts2.Width = 230
        Me.pnlOptions.Controls.Add(Me.optBWaistDarts2)
        Me.optBWaistDarts3.Name = "optBWaistDarts3"
        Me.optBWaistDarts3.Text = "3 Darts"
        Me.optBWaistDarts3.Width = 230
        Me.pnlOptions.Controls.Add(Me.optBWaistDarts3)
        Me.optBraShape0.Name = "optBraShape0"
        Me.optBraShape0.Text = "Minimizer"
        Me.optBraShape0.Width = 230
        Me.pnlOptions.Controls.Add(New System.Windows.Forms.Label With {.Text = "Bra Cup Shape:", .AutoSize = True})
        Me.pnlOptions.Controls.Add(Me.optBraShape0)
        Me.optBraShape1.Name = "optBraShape1"
        Me.optBraShape1.Text = "Flat"
        Me.optBraShape1.Width = 230
        Me.pnlOptions.Controls.Add(Me.optBraShape1)
        Me.optBraShape2.Name = "optBraShape2"
        Me.optBraShape2.Text = "Oval"
        Me.optBraShape2.Width = 230
        Me.pnlOptions.Controls.Add(Me.optBraShape2)
        Me.optBraShape3.Name = "optBraShape3"
        Me.optBraShape3.Text = "Round"
        Me.optBraShape3.Width = 230
        Me.pnlOptions.Controls.Add(Me.optBraShape3)
        Me.optBraShape4.Name = "optBraShape4"
        Me.optBraShape4.Text = "Roundest"
        Me.optBraShape4.Width = 230
        Me.pnlOptions.Controls.Add(Me.optBraShape4)
        Me.optFWaistDarts1.Name = "optFWaistDarts1"
        Me.optFWaistDarts1.Text = "1 Dart"
        Me.optFWaistDarts1.Width = 230
        Me.pnlOptions.Controls.Add(New System.Windows.Forms.Label With {.Text = "Front Waist Darts:", .AutoSize = True})
        Me.pnlOptions.Controls.Add(Me.optFWaistDarts1)
        Me.optFWaistDarts2.Name = "optFWaistDarts2"
        Me.optFWaistDarts2.Text = "2 Darts"
        Me.optFWaistDarts2.Width = 230
        Me.pnlOptions.Controls.Add(Me.optFWaistDarts2)
        Me.optFWaistDarts3.Name = "optFWaistDarts3"
        Me.optFWaistDarts3.Text = "3 Darts"
        Me.optFWaistDarts3.Width = 230
        Me.pnlOptions.Controls.Add(Me.optFWaistDarts3)
        Me.optLeotardLeg1.Name = "optLeotardLeg1"
        Me.optLeotardLeg1.Text = "Straight Leg"
        Me.optLeotardLeg1.Width = 230
        Me.pnlOptions.Controls.Add(New System.Windows.Forms.Label With {.Text = "Leotard Leg Style:", .AutoSize = True})
        Me.pnlOptions.Controls.Add(Me.optLeotardLeg1)
        Me.optLeotardLeg2.Name = "optLeotardLeg2"
        Me.optLeotardLeg2.Text = "Ribbed Tied Leg"
        Me.optLeotardLeg2.Width = 230
        Me.pnlOptions.Controls.Add(Me.optLeotardLeg2)
        Me.optLeotardLeg3.Name = "optLeotardLeg3"
        Me.optLeotardLeg3.Text = "Bell Bottom Tiple Leg"
        Me.optLeotardLeg3.Width = 230
        Me.pnlOptions.Controls.Add(Me.optLeotardLeg3)
        Me.optLeotardLeg4.Name = "optLeotardLeg4"
        Me.optLeotardLeg4.Text = "Tiple Leg"
        Me.optLeotardLeg4.Width = 230
        Me.pnlOptions.Controls.Add(Me.optLeotardLeg4)
        Me.optStyle1.Name = "optStyle1"
        Me.optStyle1.Text = "Style 1"
        Me.optStyle1.Width = 230
        Me.pnlOptions.Controls.Add(New System.Windows.Forms.Label With {.Text = "Garment Style:", .AutoSize = True})
        Me.pnlOptions.Controls.Add(Me.optStyle1)
        Me.optStyle2.Name = "optStyle2"
        Me.optStyle2.Text = "Style 2"
        Me.optStyle2.Width = 230
        Me.pnlOptions.Controls.Add(Me.optStyle2)
        Me.optStyle3.Name = "optStyle3"
        Me.optStyle3.Text = "Style 3"
        Me.optStyle3.Width = 230
        Me.pnlOptions.Controls.Add(Me.optStyle3)
        Me.optStyle4.Name = "optStyle4"
        Me.optStyle4.Text = "Style 4"
        Me.optStyle4.Width = 230
        Me.pnlOptions.Controls.Add(Me.optStyle4)
        Me.optWaistFit1.Name = "optWaistFit1"
        Me.optWaistFit1.Text = "Fitted"
        Me.optWaistFit1.Width = 230
        Me.pnlOptions.Controls.Add(New System.Windows.Forms.Label With {.Text = "Waist Fit:", .AutoSize = True})
        Me.pnlOptions.Controls.Add(Me.optWaistFit1)
        Me.optWaistFit2.Name = "optWaistFit2"
        Me.optWaistFit2.Text = "Semi-Fitted"
        Me.optWaistFit2.Width = 230
        Me.pnlOptions.Controls.Add(Me.optWaistFit2)
        Me.optWaistFit3.Name = "optWaistFit3"
        Me.optWaistFit3.Text = "Unfitted"
        Me.optWaistFit3.Width = 230
        Me.pnlOptions.Controls.Add(Me.optWaistFit3)
        Me.seBArmLeftRight.Name = "seBArmLeftRight"
        Me.seBArmLeftRight.Width = 230
        Me.pnlOptions.Controls.Add(New System.Windows.Forms.Label With {.Text = "Back Armhole Left/Right:", .AutoSize = True})
        Me.pnlOptions.Controls.Add(Me.seBArmLeftRight)
        Me.seBArmUpDown.Name = "seBArmUpDown"
        Me.seBArmUpDown.Width = 230
        Me.pnlOptions.Controls.Add(New System.Windows.Forms.Label With {.Text = "Back Armhole Up/Down:", .AutoSize = True})
        Me.pnlOptions.Controls.Add(Me.seBArmUpDown)
        Me.seBPantLeftRight.Name = "seBPantLeftRight"
        Me.seBPantLeftRight.Width = 230
        Me.pnlOptions.Controls.Add(New System.Windows.Forms.Label With {.Text = "Back Crotch Left/Right:", .AutoSize = True})
        Me.pnlOptions.Controls.Add(Me.seBPantLeftRight)
        Me.seBPantUpDown.Name = "seBPantUpDown"
        Me.seBPantUpDown.Width = 230
        Me.pnlOptions.Controls.Add(New System.Windows.Forms.Label With {.Text = "Back Crotch Up/Down:", .AutoSize = True})
        Me.pnlOptions.Controls.Add(Me.seBPantUpDown)
        Me.seFArmLeftRight.Name = "seFArmLeftRight"
        Me.seFArmLeftRight.Width = 230
        Me.pnlOptions.Controls.Add(New System.Windows.Forms.Label With {.Text = "Front Armhole Left/Right:", .AutoSize = True})
        Me.pnlOptions.Controls.Add(Me.seFArmLeftRight)
        Me.seFArmUpDown.Name = "seFArmUpDown"
        Me.seFArmUpDown.Width = 230
        Me.pnlOptions.Controls.Add(New System.Windows.Forms.Label With {.Text = "Front Armhole Up/Down:", .AutoSize = True})
        Me.pnlOptions.Controls.Add(Me.seFArmUpDown)
        Me.seFPantLeftRight.Name = "seFPantLeftRight"
        Me.seFPantLeftRight.Width = 230
        Me.pnlOptions.Controls.Add(New System.Windows.Forms.Label With {.Text = "Front Crotch Left/Right:", .AutoSize = True})
        Me.pnlOptions.Controls.Add(Me.seFPantLeftRight)
        Me.seFPantUpDown.Name = "seFPantUpDown"
        Me.seFPantUpDown.Width = 230
        Me.pnlOptions.Controls.Add(New System.Windows.Forms.Label With {.Text = "Front Crotch Up/Down:", .AutoSize = True})
        Me.pnlOptions.Controls.Add(Me.seFPantUpDown)
        Me.lstMainStyles.Name = "lstMainStyles"
        Me.lstMainStyles.Width = 230
        Me.lstMainStyles.Height = 240
        Me.pnlOptions.Controls.Add(Me.lstMainStyles)
        Me.pnlOptions.Controls.SetChildIndex(Me.lstMainStyles, 0)
        Me.barTools.Bars.AddRange(New DevExpress.XtraBars.Bar() {Me.Bar1})
        Me.barTools.DockControls.Add(Me.barDockControlTop)
        Me.barTools.DockControls.Add(Me.barDockControlBottom)
        Me.barTools.DockControls.Add(Me.barDockControlLeft)
        Me.barTools.DockControls.Add(Me.barDockControlRight)
        Me.barTools.Form = Me
        Me.barTools.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.tbHome, Me.tbCharts, Me.tbDefaults, Me.tbSave, Me.tbPrint, Me.tbSloper, Me.tbZoomAll, Me.tbZoomWin, Me.tbFullScreen, Me.tbDecimal, Me.tbEase, Me.tbHelp})
        Me.barTools.MaxItemId = 12
        Me.Bar1.BarName = "barTools"
        Me.Bar1.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
        Me.Bar1.OptionsBar.UseWholeRow = True
        Me.Bar1.Text = "Tools"
        Me.Bar1.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.tbHome), New DevExpress.XtraBars.LinkPersistInfo(Me.tbCharts), New DevExpress.XtraBars.LinkPersistInfo(Me.tbDefaults), New DevExpress.XtraBars.LinkPersistInfo(Me.tbSave), New DevExpress.XtraBars.LinkPersistInfo(Me.tbPrint), New DevExpress.XtraBars.LinkPersistInfo(Me.tbSloper), New DevExpress.XtraBars.LinkPersistInfo(Me.tbZoomAll), New DevExpress.XtraBars.LinkPersistInfo(Me.tbZoomWin), New DevExpress.XtraBars.LinkPersistInfo(Me.tbFullScreen), New DevExpress.XtraBars.LinkPersistInfo(Me.tbDecimal), New DevExpress.XtraBars.LinkPersistInfo(Me.tbEase), New DevExpress.XtraBars.LinkPersistInfo(Me.tbHelp)})
        Me.tbHome.Caption = "Home"
        Me.tbHome.Id = 0
        Me.tbHome.Name = "tbHome"
        Me.tbHome.Tag = "tbHome"
        Me.tbCharts.Caption = "Charts"
        Me.tbCharts.Id = 1
        Me.tbCharts.Name = "tbCharts"
        Me.tbCharts.Tag = "tbCharts"
        Me.tbDefaults.Caption = "Defaults"
        Me.tbDefaults.Id = 2
        Me.tbDefaults.Name = "tbDefaults"
        Me.tbDefaults.Tag = "tbDefaults"
        Me.tbSave.Caption = "Save"
        Me.tbSave.Id = 3
        Me.tbSave.Name = "tbSave"
        Me.tbSave.Tag = "tbSave"
        Me.tbPrint.Caption = "Print"
        Me.tbPrint.Id = 4
        Me.tbPrint.Name = "tbPrint"
        Me.tbPrint.Tag = "tbPrint"
        Me.tbSloper.Caption = "Hide Overlay"
        Me.tbSloper.Id = 5
        Me.tbSloper.Name = "tbSloper"
        Me.tbSloper.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        Me.tbSloper.Tag = "tbSloper"
        Me.tbZoomAll.Caption = "Zoom All"
        Me.tbZoomAll.Id = 6
        Me.tbZoomAll.Name = "tbZoomAll"
        Me.tbZoomAll.Tag = "tbZoomAll"
        Me.tbZoomWin.Caption = "Zoom Window"
        Me.tbZoomWin.Id = 7
        Me.tbZoomWin.Name = "tbZoomWin"
        Me.tbZoomWin.Tag = "tbZoomWin"
        Me.tbFullScreen.Caption = "Full Screen"
        Me.tbFullScreen.Id = 8
        Me.tbFullScreen.Name = "tbFullScreen"
        Me.tbFullScreen.Tag = "tbFullScreen"
        Me.tbDecimal.Caption = "Decimal"
        Me.tbDecimal.Id = 9
        Me.tbDecimal.Name = "tbDecimal"
        Me.tbDecimal.Tag = "tbDecimal"
        Me.tbEase.Caption = "Ease"
        Me.tbEase.Id = 10
        Me.tbEase.Name = "tbEase"
        Me.tbEase.Tag = "tbEase"
        Me.tbHelp.Caption = "Help"
        Me.tbHelp.Id = 11
        Me.tbHelp.Name = "tbHelp"
        Me.tbHelp.Tag = "tbHelp"
        Me.barDockControlTop.CausesValidation = False
        Me.barDockControlTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.barDockControlTop.Manager = Me.barTools
        Me.barDockControlBottom.CausesValidation = False
        Me.barDockControlBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.barDockControlBottom.Manager = Me.barTools
        Me.barDockControlLeft.CausesValidation = False
        Me.barDockControlLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.barDockControlLeft.Manager = Me.barTools
        Me.barDockControlRight.CausesValidation = False
        Me.barDockControlRight.Dock = System.Windows.Forms.DockStyle.Right
        Me.barDockControlRight.Manager = Me.barTools
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1000, 700)
        Me.Controls.Add(Me.tabDrawings)
        Me.Controls.Add(Me.pnlOptions)
        Me.Controls.Add(Me.barDockControlLeft)
        Me.Controls.Add(Me.barDockControlRight)
        Me.Controls.Add(Me.barDockControlBottom)
        Me.Controls.Add(Me.barDockControlTop)
        CType(Me.barTools, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Name = "frmWSlopers"
        Me.Text = "Women's Fitting Slopers"
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents CAD1 As CADEngine.NET.CADControl
    Friend WithEvents CAD2 As CADEngine.NET.CADControl
    Friend WithEvents CAD3 As CADEngine.NET.CADControl
    Friend WithEvents btnBArmReset As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnBPantReset As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnFArmReset As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnFPantReset As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents chkWildCut As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents cmbArmhole As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbBCrotchExt As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbBDartPosition As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbBLDartLength As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbBNeckDepth As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbBShoulderDart As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbBUDartLength As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbBustCupAdj As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbCbDrop As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbCfDrop As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbChestEase As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbCrotchEase As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbCrotchWidth As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbDartOverride As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbDartPtHorz As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbDartPtVert As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbFCrotchExt As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbFDartPosition As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbFLDartLength As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbFNeckDepth As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbFUDartLength As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbHipDepth As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbHipEase As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbHipShape As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbInseamLength As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbLength As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbLowWaist As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbNeckPoint As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbNeckWidth As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbPantHemMove As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbSeams As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbShoulderHeight As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbShoulderLength As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbShoulderPoint As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbSideArmPoint As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbSideHipPoint As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbSideWaistPoint As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbSsDrop As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbSsMove As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbStretch As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbWaistEase As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents optBWaistDarts1 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optBWaistDarts2 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optBWaistDarts3 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optBraShape0 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optBraShape1 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optBraShape2 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optBraShape3 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optBraShape4 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optFWaistDarts1 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optFWaistDarts2 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optFWaistDarts3 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optLeotardLeg1 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optLeotardLeg2 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optLeotardLeg3 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optLeotardLeg4 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optStyle1 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optStyle2 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optStyle3 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optStyle4 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optWaistFit1 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optWaistFit2 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optWaistFit3 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents rtfSummary As DevExpress.XtraRichEdit.RichEditControl
    Friend WithEvents seBArmLeftRight As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents seBArmUpDown As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents seBPantLeftRight As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents seBPantUpDown As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents seFArmLeftRight As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents seFArmUpDown As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents seFPantLeftRight As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents seFPantUpDown As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents pnlOptions As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents tabDrawings As System.Windows.Forms.TabControl
    Friend WithEvents tpPattern As System.Windows.Forms.TabPage
    Friend WithEvents tpFront As System.Windows.Forms.TabPage
    Friend WithEvents tpBack As System.Windows.Forms.TabPage
    Friend WithEvents tpSummary As System.Windows.Forms.TabPage
    Friend WithEvents barTools As DevExpress.XtraBars.BarManager
    Friend WithEvents Bar1 As DevExpress.XtraBars.Bar
    Friend WithEvents tbHome As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents tbCharts As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents tbDefaults As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents tbSave As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents tbPrint As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents tbSloper As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents tbZoomAll As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents tbZoomWin As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents tbFullScreen As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents tbDecimal As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents tbEase As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents tbHelp As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents barDockControlTop As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlBottom As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlLeft As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlRight As DevExpress.XtraBars.BarDockControl
    Friend WithEvents lstMainStyles As DevExpress.XtraEditors.ImageListBoxControl
End Class
