' Shared, module-level slots hold references to controls that live on other forms, so code
' anywhere in the assembly can reach them without naming the owning form. Each Load routine copies
' one form's controls (frmStyleName, frmMeasure, frmHelp, frmPrint, frmCatalog, frmSave or
' frmFullScreen) into these slots and must run before code uses them for that form. Several
' routines write the same slots (CAD2, CAD3, CADAll through CADFacing, lstStyles, rtfSummary,
' ctrlPrintLink, ctrlPrintSys, ClickedTextBox(0)), so each slot points at whichever form was
' loaded last. Routines that skip a slot leave the previous form's control in it.
Imports CADEngine.NET
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraNavBar
Imports DevExpress.XtraTab
Imports DevExpress.XtraEditors
Imports DevExpress.XtraRichEdit
Imports DevExpress.XtraBars
Imports DevExpress.XtraBars.Ribbon
Imports DevExpress.XtraBars.Navigation

''' <summary>
''' A Module has no instances, so every Friend variable here is a single shared value for the whole
''' assembly, and an assignment from one Load routine is seen everywhere until another routine
''' overwrites it.
''' </summary>
Module modGlobalControls

	'Command Button Arrays
	Friend ClickedTextBox(15) As FocusedTextBox.FocusedTextBox
	''' <summary>
	''' VB array bounds are inclusive, so picPhoto(5) has six slots, 0 through 5. LoadCatalogArrays
	''' fills only 1 to 3 and LoadSaveArrays resets those same three to Nothing; slots 0, 4 and 5
	''' are never assigned in this module.
	''' </summary>
	Friend picPhoto(5) As PictureBox
	''' <summary>
	''' Four slots, 0 to 3. LoadMeasurementChartControlArrays fills 1 to 3 with the measurement
	''' form's photos and leaves slot 0 unassigned, so indexing starts at 1.
	''' </summary>
	Friend picMeasPhoto(3) As PictureBox
	''' <summary>
	''' 26 slots (0 to 25), but LoadMeasurementChartControlArrays assigns only 1 through 18. Slot 0
	''' and slots 19 to 25 hold Nothing unless assigned outside this module.
	''' </summary>
	Friend txtMeasure(25) As FocusedTextBox.FocusedTextBox
	Friend navCollections(15) As DevExpress.XtraNavBar.NavBarGroup
	Friend cmbPocket(10) As DevExpress.XtraEditors.ComboBoxEdit
	Friend cmbPocketWidth(10) As DevExpress.XtraEditors.ComboBoxEdit
	Friend cmbPocketHeight(10) As DevExpress.XtraEditors.ComboBoxEdit
	''' <summary>
	''' Each CheckEdit array is sized by its upper bound, so StyleBtns(8) holds nine elements, 0
	''' through 8. Every element starts as Nothing until a control is stored in it.
	''' </summary>
	Friend StyleBtns(8) As CheckEdit
	Friend LeotardLegStyleBtns(5) As CheckEdit
	Friend DTopLengthBtns(5) As CheckEdit
	Friend DSheathLengthBtns(6) As CheckEdit
	Friend DSleeveLengthBtns(6) As CheckEdit
	Friend DSkirtLengthBtns(5) As CheckEdit
	Friend DPantLengthBtns(5) As CheckEdit
	Friend DFTorsoDartBtns(5) As CheckEdit
	Friend DBTorsoDartBtns(5) As CheckEdit
	Friend DFWaistDartBtns(4) As CheckEdit
	Friend DBWaistDartBtns(4) As CheckEdit
	Friend DBDartBtns(5) As CheckEdit
	Friend DCrotchCutBtns(4) As CheckEdit
	Friend DFDartBtns(15) As CheckEdit
	Friend DWaistFitBtns(4) As CheckEdit
	Friend BikiniStyleBtns(5) As CheckEdit
	Friend cmbBraStretch(5) As DevExpress.XtraEditors.ComboBoxEdit
	Friend FDartBtns(15) As CheckEdit
	Friend UClosureBtns(25) As CheckEdit
	Friend BClosureBtns(25) As CheckEdit
	Friend LClosureBtns(25) As CheckEdit
	Friend FDartStyleBtns(3) As CheckEdit
	Friend BDartStyleBtns(3) As CheckEdit
	Friend FNeckBtns(50) As CheckEdit
	Friend BNeckBtns(25) As CheckEdit
	Friend UFDartBtns(30) As CheckEdit
	Friend UBDartBtns(12) As CheckEdit
	Friend DressSkirtBtns(12) As CheckEdit
	Friend PanelStyleBtns(4) As CheckEdit
	Friend InsetPanelBtns(3) As CheckEdit
	Friend YokeStyleBtns(4) As CheckEdit
	Friend YokeSeamBtns(5) As CheckEdit
	Friend HemSweepBtns(12) As CheckEdit
	Friend WaistFitBtns(3) As CheckEdit
	Friend LDartBtns(4) As CheckEdit
	Friend ULengthBtns(6) As CheckEdit
	Friend MidriffBtns(4) As CheckEdit
	Friend FWaistShapeBtns(3) As CheckEdit
	Friend BWaistShapeBtns(3) As CheckEdit
	Friend BodiceStyleBtns(5) As CheckEdit
	Friend SkirtCircleBtns(5) As CheckEdit
	Friend StylelineBtns(5) As CheckEdit
	Friend PeplumBtns(11) As CheckEdit
	Friend CbStyleBtns(2) As CheckEdit
	Friend LiningBtns(2) As CheckEdit
	Friend PantStyleBtns(15) As CheckEdit
	Friend PantLegStyleBtns(5) As CheckEdit
	Friend SkirtYokeBtns(7) As CheckEdit
	Friend SkirtFlounceBtns(8) As CheckEdit
	Friend InsetBtns(4) As CheckEdit
	Friend PanelBtns(3) As CheckEdit
	Friend TierBtns(3) As CheckEdit
	Friend GoreBtns(2) As CheckEdit
	Friend WrapShapeBtns(8) As CheckEdit
	Friend TrimBtns(8) As CheckEdit
	Friend SkirtLengthBtns(5) As CheckEdit
	Friend JacketLengthBtns(6) As CheckEdit
	Friend SheathLengthBtns(6) As CheckEdit
	Friend PantLengthBtns(5) As CheckEdit
	Friend JumpsuitLengthBtns(5) As CheckEdit
	Friend CrotchCutBtns(4) As CheckEdit
	Friend WaistBtns(20) As CheckEdit
	Friend SleeveSeamBtns(10) As CheckEdit
	Friend SleeveHemShapeBtns(10) As CheckEdit
	Friend SleeveLengthBtns(6) As CheckEdit
	Friend SleeveGodetBtns(3) As CheckEdit
	Friend SleevePlacketBtns(4) As CheckEdit
	Friend CorsetTabBtns(2) As CheckEdit
	Friend NeckFinishBtns(4) As CheckEdit
	Friend CollarStyleBtns(23) As CheckEdit
	Friend CollarShawlNotchBtns(3) As CheckEdit
	Friend CollarShawlBtns(3) As CheckEdit
	Friend CollarNotchBtns(3) As CheckEdit
	Friend CollarRollBtns(4) As CheckEdit
	Friend LapelBtns(5) As CheckEdit
	Friend LapelShapeBtns(3) As CheckEdit
	Friend LPockets(12) As CheckEdit
	Friend FTorsoDartBtns(5) As CheckEdit
	Friend BTorsoDartBtns(5) As CheckEdit
	Friend FWaistDartBtns(5) As CheckEdit
	Friend BWaistDartBtns(5) As CheckEdit
	Friend HemBtns(14) As CheckEdit
	Friend PantHemBtns(14) As CheckEdit
	Friend HemShapeBtns(10) As CheckEdit
	Friend GodetStyleBtns(3) As CheckEdit
	Friend TrainStyleBtns(3) As CheckEdit
	Friend TrainHemBtns(3) As CheckEdit
	Friend TrainWaistBtns(3) As CheckEdit
	Friend BraCupShapeBtns(5) As CheckEdit
	Friend SilhouetteBtns(3) As CheckEdit
	Friend LeotardLegCutBtns(7) As CheckEdit
	Friend PantyBtns(8) As CheckEdit
	Friend PantyLegBtns(4) As CheckEdit
	Friend BraStyleBtns(4) As CheckEdit
	Friend BraLowerBandBtns(2) As CheckEdit
	Friend StrapBtns(5) As CheckEdit
	Friend BraUpperCupBtns(4) As CheckEdit
	Friend BraNumSeamsBtns(3) As CheckEdit
	Friend BraSeamBtns(3) As CheckEdit
	Friend BraClosureBtns(7) As CheckEdit
	Friend BraBackBtns(3) As CheckEdit

	'Global Control Variables
	'Global style list box and image arrays
	Friend lstStyles As ImageListBoxControl
	''' <summary>
	''' These single text boxes use the same FocusedTextBox type as the arrays above, not a plain
	''' TextBox. Nothing in this module assigns them.
	''' </summary>
	Friend txtSleeveLength As FocusedTextBox.FocusedTextBox
	Friend txtSleeveHemCir As FocusedTextBox.FocusedTextBox
	Friend txtTrainLength As FocusedTextBox.FocusedTextBox
	Friend lstMainStyles As ImageListBoxControl
	Friend lstSkirtStyles As ImageListBoxControl
	Friend lstFNeckStyles As ImageListBoxControl
	Friend lstBNeckStyles As ImageListBoxControl
	Friend lstCollarStyles As ImageListBoxControl
	Friend lstSleeveStyles As ImageListBoxControl
	Friend lstSleeveCuffStyles As ImageListBoxControl
	Friend lstSleeveTreatments As ImageListBoxControl
	Friend lstFrontDarts As ImageListBoxControl
	Friend lstBackDarts As ImageListBoxControl
	Friend lstLength As ImageListBoxControl
	''' <summary>
	''' When a Dim lists several names before one As clause, VB gives each name that type. Both of
	''' these variables are CheckEdit.
	''' </summary>
	Friend chkDetachableSleeve, chkSleeveGusset As CheckEdit
	Friend chkPantGusset, chkKneePleat As CheckEdit
	Friend chkShoulderPlacket, chkCfBoxPleat, chkCbBoxPleat, chkSfBoxPleat, chkFKickPleat, chkBKickPleat As CheckEdit
	Friend chkBeltFront, chkBeltBack As CheckEdit
	Friend chkWildCut As CheckEdit
	Friend chkBeltLoops As CheckEdit
	Friend cmbLayouts, cmbBustCupAdj, cmbFNeckDepth, cmbBNeckDepth, cmbNeckPoint As ComboBoxEdit
	Friend cmbNeckWidth, cmbNeckSplit As ComboBoxEdit

	''' <summary>
	''' Every name in each of these lines is a ComboBoxEdit, because one As clause applies to all
	''' names listed before it.
	''' </summary>
	Friend cmbButton, cmbZipperType, cmbCfLength, cmbBodiceGathers, cmbTorsoCir, cmbStretch, cmbStrapWidth As ComboBoxEdit
	Friend cmbBodiceLength, cmbSkirtLength, cmbPantLength, cmbBraSize, cmbAge, cmbGender, cmbChartType As ComboBoxEdit
	Friend cmbInseamLength, cmbSideDartPos As ComboBoxEdit
	Friend cmbShoulderDartPos, cmbBShoulderDartLen As ComboBoxEdit
	Friend cmbFLDartLength, cmbBLDartLength, cmbFUDartLength, cmbBUDartLength, cmbFDartPosition, cmbBDartPosition As ComboBoxEdit
	Friend cmbBTorsoDartPosition, cmbFTorsoDartPosition As ComboBoxEdit
	Friend cmbSideArmPoint, cmbSideWaistPoint, cmbSideHipPoint As ComboBoxEdit
	Friend cmbShoulderHeight, cmbShoulderLength, cmbShoulderPoint As ComboBoxEdit
	Friend cmbArmhole As ComboBoxEdit
	Friend cmbTummyAdj, cmbDartOverride As ComboBoxEdit
	Friend cmbDartPtVert, cmbDartPtHorz As ComboBoxEdit
	Friend cmbFYokeDepth, cmbBYokeDepth, cmbLYokeDepth As ComboBoxEdit
	Friend cmbCfWaistDepth, cmbCbWaistDepth As ComboBoxEdit
	Friend cmbDartWidth, cmbCasingWidth, cmbLength, cmbBlousing, cmbRaiseWaist, cmbHipDepth, cmbHipShape, cmbKickPleat, cmbBeltWidth, cmbWaistband As ComboBoxEdit
	Friend cmbHemCir, cmbKneeWidth, cmbKneeDepth, cmbPantFlare, cmbLPocketHeight As ComboBoxEdit
	Friend cmbPktDepth, cmbPktOpen, cmbPktBag As ComboBoxEdit
	Friend cmbSleeveHemCir, cmbSleeveCuffWidth, cmbSleeveCuffLength, cmbSleeveCapHeight, cmbSleeveLength, cmbSleeveHemWidth As ComboBoxEdit
	Friend cmbSleeveGathers, cmbSleeveFlare As ComboBoxEdit
	Friend cmbSleeveElbowCir, cmbSleeveElbowDepth As ComboBoxEdit
	Friend cmbSleevePleatWidth As ComboBoxEdit
	Friend cmbCollarBandWidth, cmbCollarBandHeight, cmbCollar, cmbCollarPoints, cmbCollarSpread As ComboBoxEdit
	Friend cmbNotchWidth, cmbNotchDepth, cmbNotchPoint, cmbLapelAngle As ComboBoxEdit
	Friend cmbLapelWidth, cmbPeakDepth, cmbNotchAngle As ComboBoxEdit
	Friend cmbSsMove, cmbPantHemMove As ComboBoxEdit
	''' <summary>
	''' This statement holds two declarator groups separated by a comma. The first As covers
	''' cmbCfDrop through cmbBCrotchExt, and cmbLowWaist gets its own As clause with the same type.
	''' </summary>
	Friend cmbCfDrop, cmbCbDrop, cmbSsDrop, cmbFCrotchExt, cmbBCrotchExt As ComboBoxEdit, cmbLowWaist As ComboBoxEdit
	Friend cmbCfExtension, cmbCbExtension As ComboBoxEdit
	Friend cmbFlare, cmbFlareDepth As ComboBoxEdit
	Friend cmbPleatWidth, cmbSkirtPleatWidth, cmbNumPleats, cmbSkirtGathers As ComboBoxEdit, cmbPanelWidth As ComboBoxEdit
	Friend cmbGodetHeight, cmbGodetWidth As ComboBoxEdit
	Friend cmbRuffleWidth, cmbRuffleGathers, cmbCuffWidth As ComboBoxEdit
	Friend cmbTrainLength As ComboBoxEdit
	Friend cmbFHemDepth As ComboBoxEdit
	Friend cmbChestEase, cmbHipEase, cmbWaistEase, cmbCrotchEase As ComboBoxEdit
	Friend cmbYokeGathers, cmbSeams, cmbFacings, cmbHemWidth As ComboBoxEdit
	Friend cmbALength, cmbAWidth, cmbADepth, cmbAHeight, cmbADiameter, cmbACircum As ComboBoxEdit
	Friend cmbOpenHeight, cmbOpenWidth As DevExpress.XtraEditors.ComboBoxEdit
	Friend cmbShellSleeveLength, cmbShellSleeveHemCir As ComboBoxEdit
	Friend cmbShellKneeDepth, cmbShellKneeWidth As ComboBoxEdit
	Friend cmbShellPantLength, cmbShellPantHemCir As ComboBoxEdit
	Friend cmbShellLength As ComboBoxEdit


	''' <summary>
	''' The D-prefixed combo boxes form a separate set from cmbSkirtLength, cmbPantLength and the
	''' other undecorated length combos. Assigning to one set does not update the other.
	''' </summary>
	Friend DcmbTopWaistLen, DcmbTopHighHipLen, DcmbTopHipLen, DcmbTopMidThighLen, DcmbTopKneeLen As ComboBoxEdit
	Friend DcmbSheathBlouseLen, DcmbSheathMiniLen, DcmbSheathKneeLen, DcmbSheathMidiLen, DcmbSheathMaxiLen, DcmbSheathFloorLen As ComboBoxEdit
	Friend DcmbSleeveShortLen, DcmbSleeveThreeQtrLen, DcmbSleeveElbowLen, DcmbSleeveWristLen, DcmbSleeveShortHem, DcmbSleeveThreeQtrHem As ComboBoxEdit
	Friend DcmbSleeveElbowHem, DcmbSleeveWristHem As ComboBoxEdit
	Friend DcmbSkirtMiniLen, DcmbSkirtKneeLen, DcmbSkirtMidiLen, DcmbSkirtMaxiLen, DcmbSkirtFloorLen As ComboBoxEdit
	Friend DcmbPantShortsLen, DcmbPantBermudaLen, DcmbPantKneeLen, DcmbPantCapriLen, DcmbPantAnkleLen As ComboBoxEdit
	Friend DcmbShirtShortLen, DcmbShirtThighLen, DcmbShirtKneeLen, DcmbShirtCalfLen, DcmbShirtAnkleLen, DcmbShirtFloorLen As ComboBoxEdit
	Friend DcmbPantShortsHem, DcmbPantBermudaHem, DcmbPantKneeHem, DcmbPantCapriHem, DcmbPantAnkleHem As ComboBoxEdit
	Friend cmbBraHeight, cmbUnderarmHeight, cmbCfHeight, cmbCfWidth, cmbCbHeight, cmbBraBand As ComboBoxEdit
	Friend cmbFStrapOffset, cmbBStrapOffset As ComboBoxEdit
	Friend cmbPantyStretch As ComboBoxEdit
	Friend cmbCrotchWidth As ComboBoxEdit
	Friend cmbFootLength As ComboBoxEdit

	'Access global settings controls
	Friend chkWaistCasing, chkLapShoulder, chkSnapCrotch As CheckEdit
	Friend chkFYoke, chkBYoke, chkSkortPanel, chkCollarBand As CheckEdit
	Friend chkFWaistPleats, chkBWaistPleats, chkFGathers, chkRuching As CheckEdit
	''' <summary>
	''' These three are SimpleButton command buttons, unlike the CheckEdit toggles declared around
	''' them.
	''' </summary>
	Friend cmdCapReset, cmdCapUp, cmdCapDown As SimpleButton
	Friend chkMastectomy, chkNursing, chkZeroEase, chkCasing, chkPrincessCut As CheckEdit
	Friend chkCrotchPanel As CheckEdit


	'Catalog style box and image arrays
	Friend lstFClosures, lstBClosures, lstWaistFit, lstHemSweep, lstKimonoDolman As ImageListBoxControl
	Friend lstYokeStyles, lstYokeSeams As ImageListBoxControl
	Friend lstInsetPanel, lstNumGores As ImageListBoxControl
	Friend lstNumTiers, lstYokeSkirtStyles, lstFlounceStyles As ImageListBoxControl
	Friend lstWrapShape, lstArmscyeStyle As ImageListBoxControl
	Friend lstPanelStyle As ImageListBoxControl
	Friend lstCorsetTabs, lstNeckFinish, lstSleeveSeam As ImageListBoxControl
	Friend lstBodiceStyle As ImageListBoxControl
	Friend lstPantStyle, lstPantCrotchCut, lstPantLegStyle, lstPantHemline, lstPantDartStyle As ImageListBoxControl
	Friend lstWaistline As ImageListBoxControl, lstLClosures As ImageListBoxControl, lstSkortShape As ImageListBoxControl
	Friend lstTrainStyle, lstTrainWaist, lstTrainHem As ImageListBoxControl, lstCBackStyle As ImageListBoxControl
	Friend lstLining As ImageListBoxControl
	Friend lstStyleline As ImageListBoxControl, lstMidriffStyle As ImageListBoxControl
	Friend lstBodiceLength, lstFWaistStyle, lstBWaistStyle, lstSkirtLength As ImageListBoxControl
	Friend lstSheathLength, lstPantLength As ImageListBoxControl
	Friend lstFDartStyles, lstBDartStyles As ImageListBoxControl
	Friend lstFTorsoDarts, lstBTorsoDarts As ImageListBoxControl
	Friend lstFWaistDarts, lstBWaistDarts As ImageListBoxControl
	Friend lstRaglan, lstSleeveGodet, lstSleeveUnderarm As ImageListBoxControl
	Friend lstSleeveHemline, lstSleeveLength, lstSleevePlacket As ImageListBoxControl
	Friend lstCollarStyleline, lstCollarShawl, lstCollarShawlNotch As ImageListBoxControl
	Friend lstCollarRollType, lstCollarNotchShape, lstCollarLapelStyle As ImageListBoxControl
	Friend lstCollarLapelShape As ImageListBoxControl
	Friend lstHemShape, lstHemTreatment As ImageListBoxControl
	Friend lstPeplumStyle, lstBeltStyle As ImageListBoxControl
	Friend lstHemGodetStyle As ImageListBoxControl
	Friend lstPocketIntegrated As ImageListBoxControl

	'Global CAD control arrays
	Friend CAD1, CAD2, CAD3, CADAll, CADTorso, CADCollar, CADSleeve, CADLower, CADPocket, CADFacing As CADControl
	Friend picStyle As PictureBox
	Friend navbarGarments As NavBarControl

	'Seated figure adjustment check button
	Friend chkSeatedFigure As CheckEdit
	Friend chkLacingAdj As CheckEdit
	''' <summary>
	''' Despite its lbl prefix, this is a FocusedTextBox. Code that uses it must treat it as an
	''' editable text box, not a label.
	''' </summary>
	Friend lblCapEase As FocusedTextBox.FocusedTextBox

	'Global help control arrays
	Friend tvLearning, tvContents, tvGlossary, tvIndex As TreeView
	Friend tvSettings, tvArticles, tvVideos, tvClasses, tvFit As TreeView
	Friend webArticles, webDictionary, webLearning, webClasses, webContents, webSettings As WebBrowser
	Friend cmbLearning, cmbContents, cmbVideos As ComboBoxEdit
	''' <summary>
	''' rtfSummary is reassigned by LoadMeasurementChartControlArrays, LoadFormPrintArrays,
	''' LoadCatalogArrays and LoadSaveArrays. Text written through it goes to the summary editor of
	''' whichever of those forms was loaded most recently.
	''' </summary>
	Friend rtfHelp, rtfEdit, rtfSummary, rtfDefaults, rtfDimensions, rtfYardage, rtfGS As RichEditControl

	'Global editor control arrays
	Friend rtfNotes As RichTextBox

	'Global print report link
	Friend ctrlPrintLink As PrintableComponentLink
	''' <summary>
	''' The yardage and guide-sheet print links are separate from ctrlPrintLink, which every
	''' printing Load routine overwrites. No routine in this module touches these two.
	''' </summary>
	Friend ctrlYCPrintLink As PrintableComponentLink
	Friend ctrlGSPrintLink As PrintableComponentLink
	''' <summary>
	''' ctrlPrintSys is set by the measurement, help, print and catalog loads, but not by
	''' LoadSaveArrays or LoadFullScreenArrays. After either of those runs, it still refers to the
	''' previous form's PrintingSystem.
	''' </summary>
	Friend ctrlPrintSys As PrintingSystem

	'Global main tab control array
	Friend tabAll As XtraTabControl

	'Global check controls
	Friend chkOverlay As BarCheckItem, chkFlip As BarCheckItem, chkSquare As BarCheckItem

	'Global toolbar buttons
	Friend tbBack As BarButtonItem, tbCalc As BarEditItem
	''' <summary>
	''' Ribbon and toolbar commands are held as BarButtonItem references, so code can enable, hide
	''' or caption them from outside the form that owns the bar.
	''' </summary>
	Friend tbCancel As BarButtonItem, tbPrintPatterns As BarButtonItem
	Friend tbPrintSummary As BarButtonItem, tbPrintGuideSheet As BarButtonItem
	Friend tbPatterns As BarButtonItem, tbUpdate, tbDelete, tbEditor, tbEmail As BarButtonItem
	Friend tbPE, tbYC, tbReprint As BarButtonItem
	Friend tbHome, tbCharts, tbDefaults As BarButtonItem
	Friend tbSave, tbPrint As BarButtonItem, tbGuideSheet As BarButtonItem
	Friend tbSloper As BarButtonItem, tbHelp As BarButtonItem
	Friend tbZoomAll, tbZoomWin, tbFullScreen, tbDecimal, tbEase As BarButtonItem
	Friend tbReset As BarButtonItem
	Friend tbPrevious, tbNext As BarButtonItem
	Friend tbPreview, tbDraft As BarButtonItem
	Friend tbNew, tbOpen As BarButtonItem
	Friend tbNotes, tbSend, tbDone As BarButtonItem
	''' <summary>
	''' The four galleries are GalleryControl instances, declared on one line under the same As
	''' clause.
	''' </summary>
	Friend galleryStyle, galleryOptions1, galleryOptions2, galleryOptions3 As GalleryControl

	''' <summary>
	''' The navigation frame and its two pages are stored next to the Next, Back and Draft bar
	''' buttons so that paging code can reach all of them through this module.
	''' </summary>
	Friend navFrame As NavigationFrame
	Friend navPage1 As NavigationPage, navPage2 As NavigationPage
	Friend navNext As BarButtonItem
	Friend navBack As BarButtonItem
	Friend navDraft As BarButtonItem
	Friend chkSort As DevExpress.XtraBars.BarCheckItem

	'-Jacket ease controls
	Friend seBArmLeftRight As SpinEdit
	''' <summary>
	''' The spin editors come in front and back pairs. Each pair has a left-right and an up-down
	''' editor for the arm, neck and pant areas, with one reset button per side declared below.
	''' </summary>
	Friend seBArmUpDown As SpinEdit
	Friend seFArmLeftRight As SpinEdit
	Friend seFArmUpDown As SpinEdit

	Friend btnFArmReset As SimpleButton
	Friend btnBArmReset As SimpleButton

	Friend seBNeckLeftRight As SpinEdit
	Friend seBNeckUpDown As SpinEdit
	Friend seFNeckLeftRight As SpinEdit
	Friend seFNeckUpDown As SpinEdit

	Friend btnFNeckReset As SimpleButton
	Friend btnBNeckReset As SimpleButton

	Friend seBPantLeftRight As SpinEdit
	Friend seBPantUpDown As SpinEdit
	Friend seFPantLeftRight As SpinEdit
	Friend seFPantUpDown As SpinEdit

	Friend btnFPantReset As SimpleButton
	Friend btnBPantReset As SimpleButton

	'Load global array of style list boxes
	Friend Sub LoadStyleNameArrays()

		' lstStyles is also replaced by LoadSaveArrays with frmSave's list. After a save load,
		' this call must be made again before code expects frmStyleName's list.
		lstStyles = frmStyleName.lstStyles

	End Sub

	'Load global array of measurement chart controls
	Friend Sub LoadMeasurementChartControlArrays()

		' Photos go into slots 1 to 3 so they match the one-based numbering of picPhoto1 to
		' picPhoto3. Slot 0 is left alone.
		picMeasPhoto(1) = frmMeasure.picPhoto1
		picMeasPhoto(2) = frmMeasure.picPhoto2
		picMeasPhoto(3) = frmMeasure.picPhoto3
		chkSeatedFigure = frmMeasure.chkSeated

		' The index is the only link between a number and a measurement field. For example,
		' txtMeasure(6) is frmMeasure.txtWaist and txtMeasure(7) is txtHip, so reordering these
		' lines changes which field any indexed access reads or writes.
		txtMeasure(1) = frmMeasure.txtChest
		txtMeasure(2) = frmMeasure.txtCb
		txtMeasure(3) = frmMeasure.txtBWidth
		txtMeasure(4) = frmMeasure.txtBSlope
		txtMeasure(5) = frmMeasure.txtNeck
		txtMeasure(6) = frmMeasure.txtWaist
		txtMeasure(7) = frmMeasure.txtHip
		txtMeasure(8) = frmMeasure.txtCrotchLength
		txtMeasure(9) = frmMeasure.txtShWrist
		txtMeasure(10) = frmMeasure.txtBicep
		txtMeasure(11) = frmMeasure.txtHeight
		txtMeasure(12) = frmMeasure.txtBustDepth
		txtMeasure(13) = frmMeasure.txtBustPt
		txtMeasure(14) = frmMeasure.txtBraBustCir
		txtMeasure(15) = frmMeasure.txtBraBustPt
		txtMeasure(16) = frmMeasure.txtBustMound
		txtMeasure(17) = frmMeasure.txtBustCurve
		txtMeasure(18) = frmMeasure.txtBustRadius

		' cmbBraSize and cmbAge are set only here, so they refer to frmMeasure's combos until the
		' program ends.
		cmbBraSize = frmMeasure.cmbBraSize
		cmbAge = frmMeasure.cmbAge
		rtfSummary = frmMeasure.rtfSummary
		' These lines point the shared print link and printing system at the measurement form's
		' components, replacing whatever a previous load stored there.
		ctrlPrintLink = frmMeasure.PrintableComponentLink1
		ctrlPrintSys = frmMeasure.PrintingSystem1

		' Slot 0 is shared with LoadCatalogArrays, which puts the catalog's style description
		' there. ClickedTextBox(0) is the measurement notes box only until the catalog loads
		' again.
		ClickedTextBox(0) = frmMeasure.txtNotes

	End Sub

	'Load global array of help control boxes
	Friend Sub LoadHelpControlArrays()

		' The tree views and browser controls come from frmHelp, one shared variable per tab.
		' webDictionary is declared with the others but is not assigned here.
		tvContents = frmHelp.tvContents
		tvIndex = frmHelp.tvIndex
		tvArticles = frmHelp.tvArticles
		tvVideos = frmHelp.tvVideos
		tvLearning = frmHelp.tvLearning
		tvClasses = frmHelp.tvClasses
		tvSettings = frmHelp.tvSettings
		tvFit = frmHelp.tvFit

		webClasses = frmHelp.webClasses
		webArticles = frmHelp.webArticles
		webLearning = frmHelp.webLearning
		webContents = frmHelp.webContents
		webSettings = frmHelp.webSettings

		cmbLearning = frmHelp.cmbLearning
		cmbContents = frmHelp.cmbContents
		cmbVideos = frmHelp.cmbVideos

		' rtfEdit is set only by this routine, so editing code always reaches frmHelp's editor
		' through it.
		rtfEdit = frmHelp.rtfEdit
		' Loading help also takes over the shared print link and printing system. Any later print
		' from the catalog, measurement or print form needs its own Load routine run again first.
		ctrlPrintLink = frmHelp.PrintableComponentLink1
		ctrlPrintSys = frmHelp.PrintingSystem1

	End Sub

	'Load global arrays of printing cad boxes
	Friend Sub LoadFormPrintArrays()

		' The print form supplies the full set of piece viewers plus CAD2 and CAD3, but no CAD1.
		' CAD1 keeps whatever LoadCatalogArrays last stored.
		CADAll = frmPrint.CADAll
		CADTorso = frmPrint.CADTorso
		CADCollar = frmPrint.CADCollar
		CADSleeve = frmPrint.CADSleeve
		CADPocket = frmPrint.CADPocket
		CADLower = frmPrint.CADLower
		CADFacing = frmPrint.CADFacing
		CAD2 = frmPrint.CAD2
		CAD3 = frmPrint.CAD3

		' The print form's summary link is named SummaryPrintableComponentLink1. That component,
		' not a generic PrintableComponentLink1, becomes the shared print link.
		rtfSummary = frmPrint.rtfSummary
		ctrlPrintLink = frmPrint.SummaryPrintableComponentLink1
		ctrlPrintSys = frmPrint.PrintingSystem1

	End Sub

	'Load global arrays used in the catalog
	Friend Sub LoadCatalogArrays()

		' CAD2 and CAD3 are shared with the print and save loads, so after this call they show the
		' catalog's viewers rather than those of frmPrint or frmSave.
		CAD1 = frmCatalog.CAD1
		CAD2 = frmCatalog.CAD2
		CAD3 = frmCatalog.CAD3

		' The catalog fills two clicked-box slots: 0 for the style description and 1 for notes.
		' Slot 1 is assigned nowhere else in this module.
		ClickedTextBox(0) = frmCatalog.txtStyleDescription
		ClickedTextBox(1) = frmCatalog.txtNotes

		' Front, back and side photos map to slots 1, 2 and 3 in that order. LoadSaveArrays later
		' clears exactly these three slots.
		picPhoto(1) = frmCatalog.picFront
		picPhoto(2) = frmCatalog.picBack
		picPhoto(3) = frmCatalog.picSide

		' navbarGarments is assigned only from the catalog, so it is Nothing until this routine
		' has run.
		navbarGarments = frmCatalog.navbarGarments
		rtfSummary = frmCatalog.rtfSummary
		ctrlPrintLink = frmCatalog.SummaryPrintableComponentLink
		ctrlPrintSys = frmCatalog.PrintingSystem1

	End Sub

	'Load global arrays used in the save routine
	Friend Sub LoadSaveArrays()

		' Clearing slots 1 to 3 drops the catalog's picture boxes. After a save load, picPhoto(1)
		' to picPhoto(3) are Nothing instead of still pointing at controls on frmCatalog.
		picPhoto(1) = Nothing
		picPhoto(2) = Nothing
		picPhoto(3) = Nothing

		' The save form supplies the same CAD set as the print form, with CAD1 left unchanged.
		' Code drawing into the shared viewers after this call draws on frmSave.
		CADAll = frmSave.CADAll
		CADTorso = frmSave.CADTorso
		CADCollar = frmSave.CADCollar
		CADSleeve = frmSave.CADSleeve
		CADPocket = frmSave.CADPocket
		CADLower = frmSave.CADLower
		CADFacing = frmSave.CADFacing
		CAD2 = frmSave.CAD2
		CAD3 = frmSave.CAD3
		' Unlike the other loads, this one swaps lstStyles and rtfSummary but leaves ctrlPrintLink
		' and ctrlPrintSys pointing at the previous form's print components.
		lstStyles = frmSave.lstStyles
		rtfSummary = frmSave.rtfSummary

	End Sub

	'Load global arrays used in full screen view
	Friend Sub LoadFullScreenArrays()

		' Full screen supplies only the seven piece viewers, CADAll to CADFacing. CAD1, CAD2 and
		' CAD3 keep the values stored by the catalog, print or save load that ran before.
		CADAll = frmFullScreen.CADAll
		CADTorso = frmFullScreen.CADTorso
		CADCollar = frmFullScreen.CADCollar
		CADSleeve = frmFullScreen.CADSleeve
		CADPocket = frmFullScreen.CADPocket
		CADLower = frmFullScreen.CADLower
		CADFacing = frmFullScreen.CADFacing

	End Sub

End Module
