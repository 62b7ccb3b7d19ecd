''' <summary>
''' Each Load routine points the shared control names at one window's controls, so common code can
''' read and set options through those names whichever window is open. Only references are assigned,
''' so a shared name and the form's field refer to the same control object. A routine overwrites
''' only the names it lists. Every name it leaves out keeps pointing at the controls of whichever
''' window was loaded before, so common code should only touch the names the current window's
''' routine sets.
''' </summary>
' 004's version of 005's modVELSANIAControlArrays, joined under that name: the shell (005 modStartUp) calls it so.
Partial Module modVELSANIAControlArrays

	''' <summary>
	''' Defaults window. Call this after frmDefaults' controls exist and before common code reads
	''' the shared names. It does not set lstMainStyles, the toolbar buttons, CAD1 to CAD3,
	''' rtfSummary or rtfDimensions, so those stay on the design window loaded before it. It does
	''' overwrite many names the design routines also set (seams, ease, neck, shoulder, side,
	''' WaistFitBtns, BraCupShapeBtns, rtfDefaults, the armhole and pant spin editors). Until the
	''' design window's routine runs again, those names keep pointing at frmDefaults even after it
	''' closes.
	''' </summary>
	Friend Sub LoadDefaultsControlArrays()

		' Control Arrays

		'rich text box controls
		rtfNotes = frmDefaults.rtfNotes
		' Every design routine except accessories also sets rtfDefaults, so whichever routine ran
		' last decides which box this name writes to.
		rtfDefaults = frmDefaults.rtfDefaults

		'print control
		ctrlPrintLink = frmDefaults.PrintableComponentLink1
		' No other routine here sets ctrlPrintLink or ctrlPrintSys, so printing through these
		' names always uses frmDefaults' components.
		ctrlPrintSys = frmDefaults.PrintingSystem1

		'combo boxes
		cmbSeams = frmDefaults.cmbSeams
		' The shared name differs from the form's control name here, as in the activewear, pants
		' and skirt routines.
		cmbHemWidth = frmDefaults.cmbHem
		cmbCfExtension = frmDefaults.cmbCfExtension
		cmbCbExtension = frmDefaults.cmbCbExtension
		cmbKneeDepth = frmDefaults.cmbKneeDepth
		cmbKneeWidth = frmDefaults.cmbKneeWidth
		cmbPantFlare = frmDefaults.cmbPantFlare
		' cmbSleeveHemCir starts on the same control as cmbSleeveHemWidth, but the shell sleeve
		' assignment further down replaces it. Keep that order, or the name ends on a different
		' control.
		cmbSleeveHemCir = frmDefaults.cmbSleeveHemWidth
		cmbSleeveCuffWidth = frmDefaults.cmbSleeveCuffWidth
		cmbSleeveCuffLength = frmDefaults.cmbSleeveCuffLength
		cmbSleeveCapHeight = frmDefaults.cmbSleeveCapHeight
		cmbSleeveHemWidth = frmDefaults.cmbSleeveHemWidth
		cmbSleeveElbowCir = frmDefaults.cmbSleeveElbowCir
		cmbSleeveElbowDepth = frmDefaults.cmbSleeveElbowDepth
		cmbCollar = frmDefaults.cmbCollar
		cmbPktBag = frmDefaults.cmbPktBag
		cmbPktDepth = frmDefaults.cmbPktDepth
		cmbPktOpen = frmDefaults.cmbPktOpen

		'waist fit direction buttons
		WaistFitBtns(1) = frmDefaults.optWaistFit1
		WaistFitBtns(2) = frmDefaults.optWaistFit2
		WaistFitBtns(3) = frmDefaults.optWaistFit3

		'foundation combo boxes
		cmbBraHeight = frmDefaults.cmbBraHeight
		cmbUnderarmHeight = frmDefaults.cmbUnderarmHeight
		cmbCfHeight = frmDefaults.cmbCfHeight
		cmbCfWidth = frmDefaults.cmbCfWidth
		cmbCbHeight = frmDefaults.cmbCbHeight
		cmbBraBand = frmDefaults.cmbBraBand
		cmbFStrapOffset = frmDefaults.cmbFStrapOffset
		cmbBStrapOffset = frmDefaults.cmbBStrapOffset
		cmbStrapWidth = frmDefaults.cmbStrapWidth
		cmbCrotchWidth = frmDefaults.cmbCrotchWidth

		'sheath skirt length buttons
		DSheathLengthBtns(1) = frmDefaults.optSheathLength1
		DSheathLengthBtns(2) = frmDefaults.optSheathLength2
		DSheathLengthBtns(3) = frmDefaults.optSheathLength3
		DSheathLengthBtns(4) = frmDefaults.optSheathLength4
		DSheathLengthBtns(5) = frmDefaults.optSheathLength5
		DSheathLengthBtns(6) = frmDefaults.optSheathLength6

		'skirt length buttons
		DSkirtLengthBtns(1) = frmDefaults.optSkirtLength1
		DSkirtLengthBtns(2) = frmDefaults.optSkirtLength2
		DSkirtLengthBtns(3) = frmDefaults.optSkirtLength3
		DSkirtLengthBtns(4) = frmDefaults.optSkirtLength4
		DSkirtLengthBtns(5) = frmDefaults.optSkirtLength5

		'sleeve length buttons
		DSleeveLengthBtns(1) = frmDefaults.optSlvLength1
		DSleeveLengthBtns(2) = frmDefaults.optSlvLength2
		DSleeveLengthBtns(3) = frmDefaults.optSlvLength3
		DSleeveLengthBtns(4) = frmDefaults.optSlvLength4

		'pant length buttons
		DPantLengthBtns(1) = frmDefaults.optPantLength1
		DPantLengthBtns(2) = frmDefaults.optPantLength2
		DPantLengthBtns(3) = frmDefaults.optPantLength3
		DPantLengthBtns(4) = frmDefaults.optPantLength4
		DPantLengthBtns(5) = frmDefaults.optPantLength5

		'dress sheath length drop down combo boxes
		DcmbSheathBlouseLen = frmDefaults.cmbSheathBlouse
		DcmbSheathMiniLen = frmDefaults.cmbSheathMini
		DcmbSheathKneeLen = frmDefaults.cmbSheathKnee
		DcmbSheathMidiLen = frmDefaults.cmbSheathMidi
		DcmbSheathMaxiLen = frmDefaults.cmbSheathMaxi
		DcmbSheathFloorLen = frmDefaults.cmbSheathFloor

		'dress sleeve length and hem drop down combo boxes
		DcmbSleeveShortLen = frmDefaults.cmbSleeveShortLen
		DcmbSleeveThreeQtrLen = frmDefaults.cmbSleeveThreeQtrLen
		DcmbSleeveElbowLen = frmDefaults.cmbSleeveElbowLen
		DcmbSleeveWristLen = frmDefaults.cmbSleeveWristLen
		DcmbSleeveShortHem = frmDefaults.cmbSleeveShortHem
		DcmbSleeveThreeQtrHem = frmDefaults.cmbSleeveThreeHem
		DcmbSleeveElbowHem = frmDefaults.cmbSleeveElbowHem
		DcmbSleeveWristHem = frmDefaults.cmbSleeveWristHem

		'dress skirt length drop down combo boxes
		DcmbSkirtMiniLen = frmDefaults.cmbSkirtMini
		DcmbSkirtKneeLen = frmDefaults.cmbSkirtKnee
		DcmbSkirtMidiLen = frmDefaults.cmbSkirtMidi
		DcmbSkirtMaxiLen = frmDefaults.cmbSkirtMaxi
		DcmbSkirtFloorLen = frmDefaults.cmbSkirtFloor

		'pant length drop down combo boxes
		DcmbPantShortsLen = frmDefaults.cmbPantShorts
		DcmbPantBermudaLen = frmDefaults.cmbPantBermuda
		DcmbPantKneeLen = frmDefaults.cmbPantKnee
		DcmbPantCapriLen = frmDefaults.cmbPantCapri
		DcmbPantAnkleLen = frmDefaults.cmbPantAnkle

		' Hem combos follow the same order as the length combos above: shorts, bermuda, knee,
		' capri, ankle.
		DcmbPantShortsHem = frmDefaults.cmbPantShortsHem
		DcmbPantBermudaHem = frmDefaults.cmbPantBermudaHem
		DcmbPantKneeHem = frmDefaults.cmbPantKneeHem
		DcmbPantCapriHem = frmDefaults.cmbPantCapriHem
		DcmbPantAnkleHem = frmDefaults.cmbPantAnkleHem

		'ease controls
		chkZeroEase = frmDefaults.chkZeroEase
		cmbChestEase = frmDefaults.cmbChestEase 'D1
		cmbWaistEase = frmDefaults.cmbWaistEase 'D2
		cmbHipEase = frmDefaults.cmbHipEase 'D3
		cmbCrotchEase = frmDefaults.cmbCrotchEase 'D4

		'neck combo boxes
		cmbFNeckDepth = frmDefaults.cmbFNeckDepth 'D7
		cmbBNeckDepth = frmDefaults.cmbBNeckDepth 'D8
		cmbNeckPoint = frmDefaults.cmbNeckPoint 'D12
		cmbNeckWidth = frmDefaults.cmbNeckWidth 'D13

		'side combo boxes
		cmbSideArmPoint = frmDefaults.cmbSideArmPoint 'D14
		cmbSideHipPoint = frmDefaults.cmbSideHipPoint 'D15
		cmbSideWaistPoint = frmDefaults.cmbSideWaistPoint 'D16

		'armhole
		cmbArmhole = frmDefaults.cmbArmhole 'D17

		'tummy adjustment
		cmbTummyAdj = frmDefaults.cmbTummyAdj

		'shoulder combo boxes
		cmbShoulderHeight = frmDefaults.cmbShoulderHeight 'D9
		cmbShoulderLength = frmDefaults.cmbShoulderLength 'D10
		cmbShoulderPoint = frmDefaults.cmbShoulderPoint 'D11

		'shell sleeve
		cmbSleeveLength = frmDefaults.cmbShellSleeveLength 'D18
		' This replaces the reference taken from cmbSleeveHemWidth above. From here on,
		' cmbSleeveHemCir and cmbShellSleeveHemCir name the same control.
		cmbSleeveHemCir = frmDefaults.cmbShellSleeveHemCir 'D19

		'dart override
		cmbDartOverride = frmDefaults.cmbDartOverride 'D20

		'slopertize adjust
		cmbSsMove = frmDefaults.cmbSsMove 'D21
		cmbPantHemMove = frmDefaults.cmbPantHemMove 'D22
		cmbCfDrop = frmDefaults.cmbCfDrop 'D23
		cmbCbDrop = frmDefaults.cmbCbDrop 'D24
		cmbSsDrop = frmDefaults.cmbSsDrop 'D25

		'crotch extension
		cmbFCrotchExt = frmDefaults.cmbFCrotchExt 'D26
		cmbBCrotchExt = frmDefaults.cmbBCrotchExt 'D27

		'waist and hip
		cmbLowWaist = frmDefaults.cmbLowWaist 'D28
		cmbHipDepth = frmDefaults.cmbHipDepth 'D29
		cmbHipShape = frmDefaults.cmbHipShape 'D30

		'panty joined leg controls
		cmbShellSleeveLength = frmDefaults.cmbShellSleeveLength 'D31
		cmbShellSleeveHemCir = frmDefaults.cmbShellSleeveHemCir 'D32
		cmbShellKneeDepth = frmDefaults.cmbShellKneeDepth 'D33
		cmbShellKneeWidth = frmDefaults.cmbShellKneeWidth 'D34
		cmbShellPantLength = frmDefaults.cmbShellPantLength 'D35
		cmbShellPantHemCir = frmDefaults.cmbShellPantHemCir 'D36
		cmbShellLength = frmDefaults.cmbShellLength 'D37

		'wildcut checkbox
		chkWildCut = frmDefaults.chkWildCut

		'hidden defaults changed by moving slopers
		'back armhole
		seBArmUpDown = frmDefaults.seBArmUpDown
		seBArmLeftRight = frmDefaults.seBArmLeftRight
		'front armhole
		seFArmUpDown = frmDefaults.seFArmUpDown
		seFArmLeftRight = frmDefaults.seFArmLeftRight
		'back pant
		seBPantUpDown = frmDefaults.seBPantUpDown
		seBPantLeftRight = frmDefaults.seBPantLeftRight
		'front pant
		seFPantUpDown = frmDefaults.seFPantUpDown
		seFPantLeftRight = frmDefaults.seFPantLeftRight

		' BraCupShapeBtns is filled from slot 0, with five slots 0 to 4, unlike the option arrays
		' above that start at 1.
		BraCupShapeBtns(0) = frmDefaults.optBraShape0
		BraCupShapeBtns(1) = frmDefaults.optBraShape1
		BraCupShapeBtns(2) = frmDefaults.optBraShape2
		BraCupShapeBtns(3) = frmDefaults.optBraShape3
		BraCupShapeBtns(4) = frmDefaults.optBraShape4

		' The darts, facings, flare and waistband controls 005's defaults routines (LoadFitGarmentDefaultComboBoxes,
		' the design-default combos and globals), which this screen uses, read.
		DBTorsoDartBtns(0) = frmDefaults.optBTorsoDarts0
		DBTorsoDartBtns(1) = frmDefaults.optBTorsoDarts1
		DBWaistDartBtns(1) = frmDefaults.optBWaistDarts1
		DBWaistDartBtns(2) = frmDefaults.optBWaistDarts2
		DBWaistDartBtns(3) = frmDefaults.optBWaistDarts3
		DCrotchCutBtns(1) = frmDefaults.optPantCut1
		DCrotchCutBtns(2) = frmDefaults.optPantCut2
		DCrotchCutBtns(3) = frmDefaults.optPantCut3
		DCrotchCutBtns(4) = frmDefaults.optPantCut4
		DFTorsoDartBtns(0) = frmDefaults.optFTorsoDarts0
		DFTorsoDartBtns(1) = frmDefaults.optFTorsoDarts1
		DFWaistDartBtns(0) = frmDefaults.optFWaistDarts0
		DFWaistDartBtns(1) = frmDefaults.optFWaistDarts1
		DFWaistDartBtns(2) = frmDefaults.optFWaistDarts2
		DFWaistDartBtns(3) = frmDefaults.optFWaistDarts3
		cmbBDartPosition = frmDefaults.cmbBDartPosition
		cmbBLDartLength = frmDefaults.cmbBLDartLength
		cmbBTorsoDartPosition = frmDefaults.cmbBTorsoDartPos
		cmbBUDartLength = frmDefaults.cmbBUDartLength
		cmbFDartPosition = frmDefaults.cmbFDartPosition
		cmbFLDartLength = frmDefaults.cmbFLDartLength
		cmbFTorsoDartPosition = frmDefaults.cmbFTorsoDartPos
		cmbFUDartLength = frmDefaults.cmbFUDartLength
		cmbFacings = frmDefaults.cmbFacings
		cmbFlare = frmDefaults.cmbFlare
		cmbWaistband = frmDefaults.cmbWaistband

	End Sub

	'*****************************************************************************************************************
	'THIS ROUTINE LOADS ALL DEFAULT SLOPER FORM CONTROL ARRAYS
	Friend Sub LoadSloperControlArrays()

		'Control Arrays

		'list controls

		'Sort control
		'Toolbar controls
		lstMainStyles = frmSlopers.lstMainStyles
		' The sloper window has no tbSloper button, so tbSloper still refers to the previous
		' design window's button after this routine runs. The same holds for the extra style
		' lists, which only activewear and swimwear set.
		chkSort = frmSlopers.chkSort
		tbHome = frmSlopers.tbHome
		tbCharts = frmSlopers.tbCharts
		tbDefaults = frmSlopers.tbDefaults
		tbSave = frmSlopers.tbSave
		tbPrint = frmSlopers.tbPrint
		tbGuideSheet = frmSlopers.tbGuideSheet
		tbHelp = frmSlopers.tbHelp
		tbZoomAll = frmSlopers.tbZoomAll
		tbZoomWin = frmSlopers.tbZoomWin
		tbFullScreen = frmSlopers.tbFullScreen
		tbEase = frmSlopers.tbEase
		tbDecimal = frmSlopers.tbDecimal
		'cad
		CAD1 = frmSlopers.CAD1
		CAD2 = frmSlopers.CAD2
		CAD3 = frmSlopers.CAD3
		'pull right summary and main styles list
		rtfSummary = frmSlopers.rtfSummary
		rtfDimensions = frmSlopers.rtfDimensions
		' This replaces any rtfDefaults reference taken from the defaults window.
		rtfDefaults = frmSlopers.rtfDefaults

		'ease controls
		cmbStretch = frmSlopers.cmbStretch 'D5
		cmbChestEase = frmSlopers.cmbChestEase 'D1
		cmbWaistEase = frmSlopers.cmbWaistEase 'D2
		cmbHipEase = frmSlopers.cmbHipEase 'D3
		cmbCrotchEase = frmSlopers.cmbCrotchEase 'D4

		'shoulder combo boxes
		cmbShoulderLength = frmSlopers.cmbShoulderLength 'D10
		cmbShoulderPoint = frmSlopers.cmbShoulderPoint 'D11
		cmbShoulderHeight = frmSlopers.cmbShoulderHeight 'D9

		'side combo boxes
		cmbSideArmPoint = frmSlopers.cmbSideArmPoint 'D14
		cmbSideWaistPoint = frmSlopers.cmbSideWaistPoint 'D16
		cmbSideHipPoint = frmSlopers.cmbSideHipPoint 'D15

		'armhole
		cmbArmhole = frmSlopers.cmbArmhole 'D17

		'seams
		cmbSeams = frmSlopers.cmbSeams 'D6

		'crotch width
		cmbCrotchWidth = frmSlopers.cmbCrotchWidth

		'dart override
		cmbDartOverride = frmSlopers.cmbDartOverride 'D20

		'neck combo boxes
		cmbFNeckDepth = frmSlopers.cmbFNeckDepth 'D7
		cmbBNeckDepth = frmSlopers.cmbBNeckDepth 'D8
		cmbNeckPoint = frmSlopers.cmbNeckPoint 'D12
		cmbNeckWidth = frmSlopers.cmbNeckWidth 'D13

		'slopertize adjust
		cmbSsMove = frmSlopers.cmbSsMove 'D21
		cmbPantHemMove = frmSlopers.cmbPantHemMove 'D22
		cmbCfDrop = frmSlopers.cmbCfDrop 'D23
		cmbCbDrop = frmSlopers.cmbCbDrop 'D24
		cmbSsDrop = frmSlopers.cmbSsDrop 'D25

		'waist and hip
		cmbHipDepth = frmSlopers.cmbHipDepth 'D29
		cmbHipShape = frmSlopers.cmbHipShape 'D30

		'crotch extensions, complimentary curve style
		cmbFCrotchExt = frmSlopers.cmbFCrotchExt 'D26
		cmbBCrotchExt = frmSlopers.cmbBCrotchExt 'D27

		'waist drop
		cmbLowWaist = frmSlopers.cmbLowWaist 'D28

		'foundation bra
		BraCupShapeBtns(0) = frmSlopers.optBraShape0
		BraCupShapeBtns(1) = frmSlopers.optBraShape1
		BraCupShapeBtns(2) = frmSlopers.optBraShape2
		BraCupShapeBtns(3) = frmSlopers.optBraShape3
		BraCupShapeBtns(4) = frmSlopers.optBraShape4

		'mastectomy bra shaping
		chkMastectomy = frmSlopers.chkMastectomy

		'waist fit direction buttons
		WaistFitBtns(1) = frmSlopers.optWaistFit1
		WaistFitBtns(2) = frmSlopers.optWaistFit2
		WaistFitBtns(3) = frmSlopers.optWaistFit3

		'wildcut style
		chkWildCut = frmSlopers.chkWildCut

		'hidden defaults changed by moving slopers
		'back neck
		seBNeckUpDown = frmSlopers.seBNeckUpDown
		seBNeckLeftRight = frmSlopers.seBNeckLeftRight
		'front neck
		seFNeckUpDown = frmSlopers.seFNeckUpDown
		seFNeckLeftRight = frmSlopers.seFNeckLeftRight
		'front and back neck reset buttons
		btnFNeckReset = frmSlopers.btnFNeckReset
		btnBNeckReset = frmSlopers.btnBNeckReset
		'back armhole
		seBArmUpDown = frmSlopers.seBArmUpDown
		seBArmLeftRight = frmSlopers.seBArmLeftRight
		'front armhole
		seFArmUpDown = frmSlopers.seFArmUpDown
		seFArmLeftRight = frmSlopers.seFArmLeftRight
		'front and back armhole reset buttons
		btnFArmReset = frmSlopers.btnFArmReset
		btnBArmReset = frmSlopers.btnBArmReset
		'back pant
		seBPantUpDown = frmSlopers.seBPantUpDown
		seBPantLeftRight = frmSlopers.seBPantLeftRight
		'front pant
		seFPantUpDown = frmSlopers.seFPantUpDown
		seFPantLeftRight = frmSlopers.seFPantLeftRight
		'front pant reset button
		btnFPantReset = frmSlopers.btnFPantReset
		btnBPantReset = frmSlopers.btnBPantReset

	End Sub

	''' <summary>
	''' Foundation window. It sets no spin editors, no reset buttons and no WaistFitBtns, so those
	''' keep whatever the previous window set.
	''' </summary>
	Friend Sub LoadFoundationControlArrays()

		'list controls
		lstMainStyles = frmFoundation.lstMainStyles

		'Sort control
		'Toolbar controls
		chkSort = frmFoundation.chkSort
		tbHome = frmFoundation.tbHome
		tbCharts = frmFoundation.tbCharts
		tbDefaults = frmFoundation.tbDefaults
		tbSave = frmFoundation.tbSave
		tbPrint = frmFoundation.tbPrint
		tbGuideSheet = frmFoundation.tbGuideSheet
		tbSloper = frmFoundation.tbSloper
		tbHelp = frmFoundation.tbHelp
		tbZoomAll = frmFoundation.tbZoomAll
		tbZoomWin = frmFoundation.tbZoomWin
		tbFullScreen = frmFoundation.tbFullScreen
		tbEase = frmFoundation.tbEase
		tbDecimal = frmFoundation.tbDecimal

		'cad controls
		CAD1 = frmFoundation.CAD1
		CAD2 = frmFoundation.CAD2
		CAD3 = frmFoundation.CAD3

		'pull right summary and main styles list
		rtfSummary = frmFoundation.rtfSummary
		rtfDimensions = frmFoundation.rtfDimensions
		rtfDefaults = frmFoundation.rtfDefaults

		cmbSeams = frmFoundation.cmbSeams 'D6
		'1 piece lining, full, jean, 2 way lining, 2 piece lining, full lining, lined jean
		cmbDartOverride = frmFoundation.cmbDartOverride 'D20
		' chkCrotchPanel is also set by the activewear, pants and swimwear routines.
		chkCrotchPanel = frmFoundation.chkCrotchPanel '1199
		'Bra Height 1
		cmbBraHeight = frmFoundation.cmbBraHeight 'D1215
		'Underarm Height 2
		cmbUnderarmHeight = frmFoundation.cmbUnderarmHeight 'D1216
		'CF Height 3
		cmbCfHeight = frmFoundation.cmbCfHeight 'D1218
		'CF Width 4
		cmbCfWidth = frmFoundation.cmbCfWidth 'D1219
		'CB Height 5
		cmbCbHeight = frmFoundation.cmbCbHeight 'D1217
		'Bra Band 6
		cmbBraBand = frmFoundation.cmbBraBand 'D1222
		'Front Strap Width 7
		cmbFStrapOffset = frmFoundation.cmbFStrapOffset 'D1220
		'Back Strap Width 8
		cmbBStrapOffset = frmFoundation.cmbBStrapOffset 'D1221
		'Strap Width 9
		cmbStrapWidth = frmFoundation.cmbStrapWidth 'D1223
		'CF Length 10
		cmbCfLength = frmFoundation.cmbCfLength 'D1225
		'CF Waist Length 12
		cmbCfWaistDepth = frmFoundation.cmbCfWaistDepth 'D1226
		'CB Waist Length 13
		cmbCbWaistDepth = frmFoundation.cmbCbWaistDepth 'D1227
		'Bra Ease 16
		cmbChestEase = frmFoundation.cmbChestEase 'D1
		'Waist Ease 17
		cmbWaistEase = frmFoundation.cmbWaistEase 'D2
		'Hip Ease 18
		cmbHipEase = frmFoundation.cmbHipEase 'D3
		'Length 19
		cmbLength = frmFoundation.cmbLength 'D1213
		'Fabric Stretch 20
		cmbStretch = frmFoundation.cmbStretchType 'D5
		'Crotch Width
		cmbCrotchWidth = frmFoundation.cmbCrotchWidth
		'Bra Stretch Combo Boxes
		cmbBraStretch(0) = frmFoundation.cmbBraStretch0 'D6
		' cmbBraStretch starts at slot 0 and has five slots, 0 to 4. It is set only in this
		' routine.
		cmbBraStretch(1) = frmFoundation.cmbBraStretch1 'D7
		cmbBraStretch(2) = frmFoundation.cmbBraStretch2 'D8
		cmbBraStretch(3) = frmFoundation.cmbBraStretch3 'D9
		cmbBraStretch(4) = frmFoundation.cmbBraStretch4 'D10

		'bra styleline buttons
		BraStyleBtns(1) = frmFoundation.optBraStyleline1
		BraStyleBtns(2) = frmFoundation.optBraStyleline2
		BraStyleBtns(3) = frmFoundation.optBraStyleline3

		'leotard leg cut buttons
		LeotardLegCutBtns(1) = frmFoundation.optLeotardLegStyle1
		LeotardLegCutBtns(2) = frmFoundation.optLeotardLegStyle2
		LeotardLegCutBtns(3) = frmFoundation.optLeotardLegStyle3
		LeotardLegCutBtns(4) = frmFoundation.optLeotardLegStyle4
		LeotardLegCutBtns(5) = frmFoundation.optLeotardLegStyle5
		LeotardLegCutBtns(6) = frmFoundation.optLeotardLegStyle6

		BraCupShapeBtns(0) = frmFoundation.optBraShape0
		BraCupShapeBtns(1) = frmFoundation.optBraShape1
		BraCupShapeBtns(2) = frmFoundation.optBraShape2
		BraCupShapeBtns(3) = frmFoundation.optBraShape3
		BraCupShapeBtns(4) = frmFoundation.optBraShape4

		BraLowerBandBtns(1) = frmFoundation.optLowerBraBand1
		BraLowerBandBtns(2) = frmFoundation.optLowerBraBand2

		' StrapBtns uses slots 0 to 2.
		StrapBtns(0) = frmFoundation.optStrapStyle0
		StrapBtns(1) = frmFoundation.optStrapStyle1
		StrapBtns(2) = frmFoundation.optStrapStyle2

		BraUpperCupBtns(1) = frmFoundation.optUpperCup1
		BraUpperCupBtns(2) = frmFoundation.optUpperCup2
		BraUpperCupBtns(3) = frmFoundation.optUpperCup3

		BraNumSeamsBtns(1) = frmFoundation.optNumCupSeams1
		BraNumSeamsBtns(2) = frmFoundation.optNumCupSeams2

		BraSeamBtns(1) = frmFoundation.optBraSeam1
		BraSeamBtns(2) = frmFoundation.optBraSeam2

		BraClosureBtns(1) = frmFoundation.optClosure1
		BraClosureBtns(2) = frmFoundation.optClosure2
		BraClosureBtns(3) = frmFoundation.optClosure3
		BraClosureBtns(4) = frmFoundation.optClosure4
		BraClosureBtns(5) = frmFoundation.optClosure5
		BraClosureBtns(6) = frmFoundation.optClosure6

		BraBackBtns(1) = frmFoundation.optBraBack1
		BraBackBtns(2) = frmFoundation.optBraBack20
		BraBackBtns(3) = frmFoundation.optBraBack2

		' Mastectomy is shared with the sloper routine; nursing is set only here.
		chkMastectomy = frmFoundation.chkMastectomy
		chkNursing = frmFoundation.chkNursing

	End Sub

	'*****************************************************************************************************************
	'THIS ROUTINE LOADS ALL ACTIVEWEAR FORM CONTROL ARRAYS
	Friend Sub LoadActivewearControlArrays()

		'Control Arrays

		'list controls
		lstMainStyles = frmActivewear.lstMainStyles
		' Activewear and swimwear are the only routines that fill the neck, bodice and skirt style
		' lists. Sleeve, cuff, collar and pant style lists are filled only here.
		lstFNeckStyles = frmActivewear.lstFNeckStyles
		lstBNeckStyles = frmActivewear.lstBNeckStyles
		lstSleeveStyles = frmActivewear.lstSleeveStyles
		' The shared name lstSleeveCuffStyles comes from the form's lstSleeveCuffs.
		lstSleeveCuffStyles = frmActivewear.lstSleeveCuffs
		lstCollarStyles = frmActivewear.lstCollarStyles
		lstPantStyle = frmActivewear.lstPantStyle
		lstSkirtStyles = frmActivewear.lstSkirtStyles
		lstBodiceStyle = frmActivewear.lstBodiceStyle

		'Sort control
		chkSort = frmActivewear.chkSort
		'Toolbar controls
		tbHome = frmActivewear.tbHome
		tbCharts = frmActivewear.tbCharts
		tbDefaults = frmActivewear.tbDefaults
		tbSave = frmActivewear.tbSave
		tbPrint = frmActivewear.tbPrint
		tbGuideSheet = frmActivewear.tbGuideSheet
		tbSloper = frmActivewear.tbSloper
		tbHelp = frmActivewear.tbHelp
		tbZoomAll = frmActivewear.tbZoomAll
		tbZoomWin = frmActivewear.tbZoomWin
		tbFullScreen = frmActivewear.tbFullScreen
		tbEase = frmActivewear.tbEase
		tbDecimal = frmActivewear.tbDecimal

		'cad controls
		CAD1 = frmActivewear.CAD1
		CAD2 = frmActivewear.CAD2
		CAD3 = frmActivewear.CAD3

		'pull right summary and main styles list
		rtfSummary = frmActivewear.rtfSummary
		rtfDimensions = frmActivewear.rtfDimensions
		rtfDefaults = frmActivewear.rtfDefaults

		'ease controls
		cmbStretch = frmActivewear.cmbStretch 'D5
		cmbCrotchWidth = frmActivewear.cmbCrotchWidth
		chkCrotchPanel = frmActivewear.chkCrotchPanel
		cmbZipperType = frmActivewear.cmbZipperType
		cmbCfExtension = frmActivewear.cmbCfExtension
		cmbCbExtension = frmActivewear.cmbCbExtension
		cmbHemCir = frmActivewear.cmbHemCir
		cmbPantHemMove = frmActivewear.cmbPantHemMove
		cmbDartOverride = frmActivewear.cmbDartOverride 'D20
		cmbHipDepth = frmActivewear.cmbHipDepth 'D29
		cmbRaiseWaist = frmActivewear.cmbRaiseWaistline 'D128
		cmbShoulderDartPos = frmActivewear.cmbShoulderDartPos 'D129
		cmbFLDartLength = frmActivewear.cmbFLDartLength 'D138
		cmbBLDartLength = frmActivewear.cmbBLDartLength 'D139
		cmbFUDartLength = frmActivewear.cmbFUDartLength 'D140
		cmbBUDartLength = frmActivewear.cmbBUDartLength 'D141
		cmbBTorsoDartPosition = frmActivewear.cmbBTorsoDartPos 'D165

		' LDartBtns uses slots 0 to 2 here and in the pants and swimwear routines.
		LDartBtns(0) = frmActivewear.optLDarts0
		LDartBtns(1) = frmActivewear.optLDarts1
		LDartBtns(2) = frmActivewear.optLDarts2

		'neck combo boxes
		cmbFNeckDepth = frmActivewear.cmbFNeckDepth 'D7
		cmbBNeckDepth = frmActivewear.cmbBNeckDepth 'D8
		cmbNeckPoint = frmActivewear.cmbNeckPoint 'D12
		cmbNeckWidth = frmActivewear.cmbNeckWidth 'D13

		'neck split button
		cmbButton = frmActivewear.cmbButton 'D1128

		'side combo boxes
		cmbSideArmPoint = frmActivewear.cmbSideArmPoint 'D14
		cmbSideWaistPoint = frmActivewear.cmbSideWaistPoint 'D16
		cmbSideHipPoint = frmActivewear.cmbSideHipPoint 'D15

		'shoulder combo boxes
		cmbShoulderLength = frmActivewear.cmbShoulderLength 'D10
		cmbShoulderPoint = frmActivewear.cmbShoulderPoint 'D11
		cmbShoulderHeight = frmActivewear.cmbShoulderHeight 'D9

		'armhole
		cmbArmhole = frmActivewear.cmbArmhole 'D17

		'body length and back yoke
		cmbLength = frmActivewear.cmbLength 'D104
		cmbSkirtLength = frmActivewear.cmbSkirtLength 'D90
		cmbPantLength = frmActivewear.cmbPantLength 'D94

		'flare
		cmbFlare = frmActivewear.cmbFlare 'D96

		'knee depth, knee flare and knee width
		cmbKneeDepth = frmActivewear.cmbKneeDepth 'D99
		cmbPantFlare = frmActivewear.cmbPantFlare  'D97
		cmbKneeWidth = frmActivewear.cmbKneeWidth 'D98

		'pocket height, depth and openings, width
		cmbLPocketHeight = frmActivewear.cmbLPocketHeight 'D55
		cmbPktDepth = frmActivewear.cmbPktDepth 'D134
		cmbPktOpen = frmActivewear.cmbPktOpen 'D135
		cmbPktBag = frmActivewear.cmbPktBag 'D1129

		cmbSleeveHemCir = frmActivewear.cmbSleeveHemCir 'D35
		cmbSleeveCuffWidth = frmActivewear.cmbSleeveCuffWidth 'D40
		cmbSleeveCuffLength = frmActivewear.cmbSleeveCuffLength 'D77
		cmbSleeveCapHeight = frmActivewear.cmbSleeveCapHeight 'D41
		cmbSleeveLength = frmActivewear.cmbSleeveLength 'D33
		cmbSleeveHemWidth = frmActivewear.cmbSleeveHemWidth 'D34
		cmbSleeveGathers = frmActivewear.cmbSleeveGathers 'D36
		cmbSleeveFlare = frmActivewear.cmbSleeveFlare 'D37
		' The shared name cmbSleeveElbowCir comes from the form's cmbSleeveElbow.
		cmbSleeveElbowCir = frmActivewear.cmbSleeveElbow 'D38
		cmbSleeveElbowDepth = frmActivewear.cmbSleeveElbowDepth 'D39
		cmbSleevePleatWidth = frmActivewear.cmbSleevePleatWidth 'D1136

		'collar combo boxes
		cmbCollar = frmActivewear.cmbCollar
		cmbCollarBandWidth = frmActivewear.cmbCollarBandWidth
		cmbCollarBandHeight = frmActivewear.cmbCollarBandHeight
		cmbCollarPoints = frmActivewear.cmbCollarPoints
		cmbCollarSpread = frmActivewear.cmbCollarSpread

		'godet height and width combo boxes
		cmbGodetHeight = frmActivewear.cmbGodetHeight
		cmbGodetWidth = frmActivewear.cmbGodetWidth

		'ruffle width
		cmbRuffleWidth = frmActivewear.cmbRuffleWidth
		cmbRuffleGathers = frmActivewear.cmbRuffleGathers

		'cuff width, only affects showing of cuff width and height when pants style changes
		cmbCuffWidth = frmActivewear.cmbCuffWidth 'D43

		'ease controls
		cmbChestEase = frmActivewear.cmbChestEase 'D1
		cmbWaistEase = frmActivewear.cmbWaistEase 'D2
		cmbHipEase = frmActivewear.cmbHipEase 'D3
		cmbCrotchEase = frmActivewear.cmbCrotchEase 'D4

		'seams
		cmbSeams = frmActivewear.cmbSeams 'D6

		'hemwidth
		cmbHemWidth = frmActivewear.cmbHem 'D53

		PantLegStyleBtns(1) = frmActivewear.optLegCut1
		PantLegStyleBtns(2) = frmActivewear.optLegCut2
		PantLegStyleBtns(3) = frmActivewear.optLegCut3
		PantLegStyleBtns(4) = frmActivewear.optLegCut4
		PantLegStyleBtns(5) = frmActivewear.optLegCut5

		' ULengthBtns uses slots 0 to 2, as in the swimwear routine.
		ULengthBtns(0) = frmActivewear.optBodLength0
		ULengthBtns(1) = frmActivewear.optBodLength1
		ULengthBtns(2) = frmActivewear.optBodLength2

		' Slots follow the number in each control's name, so the filled slots are sparse: 0, 2, 3,
		' 4, 7 and 21. The array must reach index 21, or that assignment throws
		' IndexOutOfRangeException.
		UClosureBtns(0) = frmActivewear.optClosure0
		UClosureBtns(21) = frmActivewear.optClosure21
		UClosureBtns(2) = frmActivewear.optClosure2
		UClosureBtns(3) = frmActivewear.optClosure3
		UClosureBtns(4) = frmActivewear.optClosure4
		UClosureBtns(7) = frmActivewear.optClosure7

		' BClosureBtns uses slots 0 to 5 and is set only here.
		BClosureBtns(0) = frmActivewear.optBClosure0
		BClosureBtns(1) = frmActivewear.optBClosure1
		BClosureBtns(2) = frmActivewear.optBClosure2
		BClosureBtns(3) = frmActivewear.optBClosure3
		BClosureBtns(4) = frmActivewear.optBClosure4
		BClosureBtns(5) = frmActivewear.optBClosure5

		' SkirtCircleBtns uses slots 1 to 4 here and in the skirt and swimwear routines.
		SkirtCircleBtns(1) = frmActivewear.optCircle1
		SkirtCircleBtns(2) = frmActivewear.optCircle2
		SkirtCircleBtns(3) = frmActivewear.optCircle3
		SkirtCircleBtns(4) = frmActivewear.optCircle4

		HemSweepBtns(1) = frmActivewear.optHemSweep1
		HemSweepBtns(2) = frmActivewear.optHemSweep2

		' UFDartBtns uses slots 0 to 4 here. Swimwear fills only 0 and 1, so after it runs, slots
		' 2 to 4 still refer to controls from an earlier activewear load.
		UFDartBtns(0) = frmActivewear.optFDarts0
		UFDartBtns(1) = frmActivewear.optFDarts1
		UFDartBtns(2) = frmActivewear.optFDarts2
		UFDartBtns(3) = frmActivewear.optFDarts3
		UFDartBtns(4) = frmActivewear.optFDarts4

		' UBDartBtns is set only here.
		UBDartBtns(0) = frmActivewear.optBDarts0
		UBDartBtns(1) = frmActivewear.optBDarts1
		UBDartBtns(2) = frmActivewear.optBDarts2
		UBDartBtns(3) = frmActivewear.optBDarts3
		UBDartBtns(4) = frmActivewear.optBDarts4

		'fullen casing checkbox
		chkCasing = frmActivewear.chkCasing

		'gusset checkbox
		chkSleeveGusset = frmActivewear.chkSleeveGusset

		'detachable sleeve checkbox
		chkDetachableSleeve = frmActivewear.chkDetachable

		'pant gusset
		chkPantGusset = frmActivewear.chkPantGusset

		'waist fit direction buttons
		WaistFitBtns(1) = frmActivewear.optWaistFit1
		WaistFitBtns(2) = frmActivewear.optWaistFit2
		WaistFitBtns(3) = frmActivewear.optWaistFit3

		'leotard leg cut buttons
		LeotardLegCutBtns(1) = frmActivewear.optLeotardLegStyle1
		LeotardLegCutBtns(2) = frmActivewear.optLeotardLegStyle2
		LeotardLegCutBtns(3) = frmActivewear.optLeotardLegStyle3
		LeotardLegCutBtns(4) = frmActivewear.optLeotardLegStyle4
		LeotardLegCutBtns(5) = frmActivewear.optLeotardLegStyle5
		' Slot 6 comes from optLeotardLegCut6 rather than optLeotardLegStyle6. The swimwear
		' routine takes it from optLegCut6, and the foundation routine from optLeotardLegStyle6.
		LeotardLegCutBtns(6) = frmActivewear.optLeotardLegCut6

		HemShapeBtns(1) = frmActivewear.optHemShape1
		HemShapeBtns(2) = frmActivewear.optHemShape2

		'cap reset buttons
		cmdCapReset = frmActivewear.cmdCapReset
		cmdCapDown = frmActivewear.cmdCapDown
		cmdCapUp = frmActivewear.cmdCapUp

		' SleeveSeamBtns, SleeveHemShapeBtns, SleeveLengthBtns and SleeveGodetBtns are set only
		' here and all start at slot 1.
		SleeveSeamBtns(1) = frmActivewear.optUnderarmSeam1
		SleeveSeamBtns(2) = frmActivewear.optUnderarmSeam2
		SleeveSeamBtns(3) = frmActivewear.optUnderarmSeam3
		SleeveSeamBtns(4) = frmActivewear.optUnderarmSeam4
		SleeveSeamBtns(5) = frmActivewear.optUnderarmSeam5
		SleeveSeamBtns(6) = frmActivewear.optUnderarmSeam6

		SleeveHemShapeBtns(1) = frmActivewear.optSleeveHemShape1
		SleeveHemShapeBtns(2) = frmActivewear.optSleeveHemShape2
		SleeveHemShapeBtns(3) = frmActivewear.optSleeveHemShape3
		SleeveHemShapeBtns(4) = frmActivewear.optSleeveHemShape4
		SleeveHemShapeBtns(5) = frmActivewear.optSleeveHemShape5
		SleeveHemShapeBtns(6) = frmActivewear.optSleeveHemShape6
		SleeveHemShapeBtns(7) = frmActivewear.optSleeveHemShape7
		SleeveHemShapeBtns(8) = frmActivewear.optSleeveHemShape8

		SleeveLengthBtns(1) = frmActivewear.optSlvLength1
		SleeveLengthBtns(2) = frmActivewear.optSlvLength2
		SleeveLengthBtns(3) = frmActivewear.optSlvLength3
		SleeveLengthBtns(4) = frmActivewear.optSlvLength4

		SleeveGodetBtns(1) = frmActivewear.optSleeveGodet1
		SleeveGodetBtns(2) = frmActivewear.optSleeveGodet2
		SleeveGodetBtns(3) = frmActivewear.optSleeveGodet3

		' LPockets uses slots 0 to 10 here and in the pants and skirt routines.
		LPockets(0) = frmActivewear.optLPocket0
		LPockets(1) = frmActivewear.optLPocket1
		LPockets(2) = frmActivewear.optLPocket2
		LPockets(3) = frmActivewear.optLPocket3
		LPockets(4) = frmActivewear.optLPocket4
		LPockets(5) = frmActivewear.optLPocket5
		LPockets(6) = frmActivewear.optLPocket6
		LPockets(7) = frmActivewear.optLPocket7
		LPockets(8) = frmActivewear.optLPocket8
		LPockets(9) = frmActivewear.optLPocket9
		LPockets(10) = frmActivewear.optLPocket10

		' HemBtns uses slots 0 to 9 here and in the pants routine.
		HemBtns(0) = frmActivewear.optHem0
		HemBtns(1) = frmActivewear.optHem1
		HemBtns(2) = frmActivewear.optHem2
		HemBtns(3) = frmActivewear.optHem3
		HemBtns(4) = frmActivewear.optHem4
		HemBtns(5) = frmActivewear.optHem5
		HemBtns(6) = frmActivewear.optHem6
		HemBtns(7) = frmActivewear.optHem7
		HemBtns(8) = frmActivewear.optHem8
		HemBtns(9) = frmActivewear.optHem9

		GodetStyleBtns(1) = frmActivewear.optGodetStyle1
		GodetStyleBtns(2) = frmActivewear.optGodetStyle2
		GodetStyleBtns(3) = frmActivewear.optGodetStyle3

		'cb back style buttons
		CbStyleBtns(1) = frmActivewear.optCbBack1
		CbStyleBtns(2) = frmActivewear.optCbBack2

		PantLengthBtns(1) = frmActivewear.optPantLength1
		PantLengthBtns(2) = frmActivewear.optPantLength2
		PantLengthBtns(3) = frmActivewear.optPantLength3
		PantLengthBtns(4) = frmActivewear.optPantLength4
		PantLengthBtns(5) = frmActivewear.optPantLength5

		SkirtLengthBtns(1) = frmActivewear.optSkirtLength1
		SkirtLengthBtns(2) = frmActivewear.optSkirtLength2
		SkirtLengthBtns(3) = frmActivewear.optSkirtLength3
		SkirtLengthBtns(4) = frmActivewear.optSkirtLength4
		SkirtLengthBtns(5) = frmActivewear.optSkirtLength5

		'dress sheath length
		SheathLengthBtns(1) = frmActivewear.optSheathLength1
		SheathLengthBtns(2) = frmActivewear.optSheathLength2
		SheathLengthBtns(3) = frmActivewear.optSheathLength3
		SheathLengthBtns(4) = frmActivewear.optSheathLength4
		SheathLengthBtns(5) = frmActivewear.optSheathLength5
		SheathLengthBtns(6) = frmActivewear.optSheathLength6

		lblCapEase = frmActivewear.lblCapEase

		cmbFCrotchExt = frmActivewear.cmbFCrotchExt
		cmbBCrotchExt = frmActivewear.cmbBCrotchExt

		' cmbPocket uses slots 1 to 8, and slot 0 is never set.
		cmbPocket(1) = frmActivewear.cmbPocket1
		cmbPocket(2) = frmActivewear.cmbPocket2
		cmbPocket(3) = frmActivewear.cmbPocket3
		cmbPocket(4) = frmActivewear.cmbPocket4
		cmbPocket(5) = frmActivewear.cmbPocket5
		cmbPocket(6) = frmActivewear.cmbPocket6
		cmbPocket(7) = frmActivewear.cmbPocket7
		cmbPocket(8) = frmActivewear.cmbPocket8

		' Width and height slot n come from cmbPktWidthn and cmbPktHeightn, so the same index
		' means the same pocket across cmbPocket, cmbPocketWidth and cmbPocketHeight.
		cmbPocketWidth(1) = frmActivewear.cmbPktWidth1
		cmbPocketHeight(1) = frmActivewear.cmbPktHeight1
		cmbPocketWidth(2) = frmActivewear.cmbPktWidth2
		cmbPocketHeight(2) = frmActivewear.cmbPktHeight2
		cmbPocketWidth(3) = frmActivewear.cmbPktWidth3
		cmbPocketHeight(3) = frmActivewear.cmbPktHeight3
		cmbPocketWidth(4) = frmActivewear.cmbPktWidth4
		cmbPocketHeight(4) = frmActivewear.cmbPktHeight4
		cmbPocketWidth(5) = frmActivewear.cmbPktWidth5
		cmbPocketHeight(5) = frmActivewear.cmbPktHeight5
		cmbPocketWidth(6) = frmActivewear.cmbPktWidth6
		cmbPocketHeight(6) = frmActivewear.cmbPktHeight6
		cmbPocketWidth(7) = frmActivewear.cmbPktWidth7
		cmbPocketHeight(7) = frmActivewear.cmbPktHeight7
		cmbPocketWidth(8) = frmActivewear.cmbPktWidth8
		cmbPocketHeight(8) = frmActivewear.cmbPktHeight8

		'hidden defaults changed by moving slopers
		'back neck
		seBNeckUpDown = frmActivewear.seBNeckUpDown
		seBNeckLeftRight = frmActivewear.seBNeckLeftRight
		'front neck
		seFNeckUpDown = frmActivewear.seFNeckUpDown
		seFNeckLeftRight = frmActivewear.seFNeckLeftRight
		'front and back neck reset buttons
		btnFNeckReset = frmActivewear.btnFNeckReset
		btnBNeckReset = frmActivewear.btnBNeckReset
		'back armhole
		seBArmUpDown = frmActivewear.seBArmUpDown
		seBArmLeftRight = frmActivewear.seBArmLeftRight
		'front armhole
		seFArmUpDown = frmActivewear.seFArmUpDown
		seFArmLeftRight = frmActivewear.seFArmLeftRight
		'front and back armhole reset buttons
		btnFArmReset = frmActivewear.btnFArmReset
		btnBArmReset = frmActivewear.btnBArmReset

	End Sub

	'*****************************************************************************************************************
	'THIS ROUTINE LOADS ALL PANTS FORM CONTROL ARRAYS
	Friend Sub LoadPantsControlArrays()

		'list controls
		lstMainStyles = frmPants.lstMainStyles

		'Sort control
		chkSort = frmPants.chkSort
		'Toolbar controls
		tbHome = frmPants.tbHome
		tbCharts = frmPants.tbCharts
		tbDefaults = frmPants.tbDefaults
		tbSave = frmPants.tbSave
		tbPrint = frmPants.tbPrint
		tbGuideSheet = frmPants.tbGuideSheet
		tbSloper = frmPants.tbSloper
		tbHelp = frmPants.tbHelp
		tbZoomAll = frmPants.tbZoomAll
		tbZoomWin = frmPants.tbZoomWin
		tbFullScreen = frmPants.tbFullScreen
		tbEase = frmPants.tbEase
		tbDecimal = frmPants.tbDecimal

		'cad controls
		CAD1 = frmPants.CAD1
		CAD2 = frmPants.CAD2
		CAD3 = frmPants.CAD3

		'pull right summary and main styles list
		rtfSummary = frmPants.rtfSummary
		rtfDimensions = frmPants.rtfDimensions
		rtfDefaults = frmPants.rtfDefaults

		'ease controls
		cmbStretch = frmPants.cmbStretch 'D5
		' Pants window. It sets only the pant spin editors and reset buttons, and leaves neck and
		' armhole ones on the previous window.
		chkCrotchPanel = frmPants.chkCrotchPanel
		cmbPantLength = frmPants.cmbPantLength
		cmbHipDepth = frmPants.cmbHipDepth
		cmbHipShape = frmPants.cmbHipShape
		cmbLPocketHeight = frmPants.cmbLPocketHeight
		cmbPktDepth = frmPants.cmbPktDepth 'D134
		cmbPktOpen = frmPants.cmbPktOpen 'D135
		cmbPktBag = frmPants.cmbPktBag 'D1129

		cmbFlare = frmPants.cmbFlare 'D96
		cmbCuffWidth = frmPants.cmbCuffWidth 'D43
		cmbRuffleWidth = frmPants.cmbRuffleWidth
		cmbGodetHeight = frmPants.cmbGodetHeight
		cmbGodetWidth = frmPants.cmbGodetWidth
		cmbRuffleGathers = frmPants.cmbRuffleGathers

		cmbSsMove = frmPants.cmbSsMove 'D21
		cmbPantHemMove = frmPants.cmbPantHemMove 'D22
		cmbCfDrop = frmPants.cmbCfDrop 'D23
		cmbCbDrop = frmPants.cmbCbDrop 'D24
		cmbSsDrop = frmPants.cmbSsDrop 'D25

		cmbFCrotchExt = frmPants.cmbFCrotchExt 'D26
		cmbBCrotchExt = frmPants.cmbBCrotchExt 'D27

		cmbFDartPosition = frmPants.cmbFDartPosition 'D18 (dual with sleeve cap ease on top)
		cmbBDartPosition = frmPants.cmbBDartPosition

		cmbLowWaist = frmPants.cmbLowWaist 'D28
		cmbWaistband = frmPants.cmbWaistband 'D1131
		' cmbHemCir is also set by the activewear routine.
		cmbHemCir = frmPants.cmbHemCir 'D51
		cmbKneeWidth = frmPants.cmbKneeWidth 'D98
		cmbKneeDepth = frmPants.cmbKneeDepth 'D99
		cmbLYokeDepth = frmPants.cmbLYokeDepth 'D100
		cmbPanelWidth = frmPants.cmbPanelWidth 'D1310
		' cmbPantFlare and cmbFlare both refer to frmPants.cmbFlare, so a value set through either
		' name shows in the other.
		cmbPantFlare = frmPants.cmbFlare
		'Slim Cut in INI Edit	'D101
		cmbWaistEase = frmPants.cmbWaistEase 'D2
		cmbHipEase = frmPants.cmbHipEase 'D3
		cmbCrotchEase = frmPants.cmbCrotchEase 'D4

		'seams
		cmbSeams = frmPants.cmbSeams 'D6

		'hemwidth
		cmbHemWidth = frmPants.cmbHem 'D53

		'zipper type
		cmbZipperType = frmPants.cmbZipperType ' D139 OR D153

		'crotch width
		cmbCrotchWidth = frmPants.cmbCrotchWidth

		' PantyLegBtns uses slots 1 to 4 and is set only here.
		PantyLegBtns(1) = frmPants.optPantyLeg1
		PantyLegBtns(2) = frmPants.optPantyLeg2
		PantyLegBtns(3) = frmPants.optPantyLeg3
		PantyLegBtns(4) = frmPants.optPantyLeg4 'D128

		' The Front and Back Darts buttons of the pants screen (005's frmPants), which the pocket and dart
		' rules (EnableLowerPockets, EnablePantDartsByStyle) set through these arrays as 005's arrays bind them
		FWaistDartBtns(0) = frmPants.optFWaistDarts0
		FWaistDartBtns(1) = frmPants.optFWaistDarts1
		FWaistDartBtns(2) = frmPants.optFWaistDarts2
		FWaistDartBtns(3) = frmPants.optFWaistDarts3
		BWaistDartBtns(1) = frmPants.optBWaistDarts1
		BWaistDartBtns(2) = frmPants.optBWaistDarts2
		BWaistDartBtns(3) = frmPants.optBWaistDarts3

		LDartBtns(0) = frmPants.optLDarts0
		LDartBtns(1) = frmPants.optLDarts1
		LDartBtns(2) = frmPants.optLDarts2
		LDartBtns(3) = frmPants.optLDarts3 ' Box Pleats and Princess of 005's Dart Style group, which EnableLowerDarts sets
		LDartBtns(4) = frmPants.optLDarts4

		PantLegStyleBtns(1) = frmPants.optLegCut1
		PantLegStyleBtns(2) = frmPants.optLegCut2
		PantLegStyleBtns(3) = frmPants.optLegCut3
		PantLegStyleBtns(4) = frmPants.optLegCut4
		PantLegStyleBtns(5) = frmPants.optLegCut5

		' WaistBtns uses slots 1 to 4, here and in the skirt routine.
		WaistBtns(1) = frmPants.optWaist1
		WaistBtns(2) = frmPants.optWaist2
		WaistBtns(3) = frmPants.optWaist3
		WaistBtns(4) = frmPants.optWaist4

		WaistFitBtns(1) = frmPants.optWaistFit1
		WaistFitBtns(2) = frmPants.optWaistFit2
		WaistFitBtns(3) = frmPants.optWaistFit3

		' LClosureBtns uses slots 0 to 4, here and in the skirt routine.
		LClosureBtns(0) = frmPants.optClosure0
		LClosureBtns(1) = frmPants.optClosure1
		LClosureBtns(2) = frmPants.optClosure2
		LClosureBtns(3) = frmPants.optClosure3
		LClosureBtns(4) = frmPants.optClosure4

		' WrapShapeBtns is set only here.
		WrapShapeBtns(1) = frmPants.optWrapShape1
		WrapShapeBtns(2) = frmPants.optWrapShape2
		WrapShapeBtns(3) = frmPants.optWrapShape3
		WrapShapeBtns(4) = frmPants.optWrapShape4
		WrapShapeBtns(5) = frmPants.optWrapShape5
		WrapShapeBtns(6) = frmPants.optWrapShape6

		LPockets(0) = frmPants.optLPocket0
		LPockets(1) = frmPants.optLPocket1
		LPockets(2) = frmPants.optLPocket2
		LPockets(3) = frmPants.optLPocket3
		LPockets(4) = frmPants.optLPocket4
		LPockets(5) = frmPants.optLPocket5
		LPockets(6) = frmPants.optLPocket6
		LPockets(7) = frmPants.optLPocket7
		LPockets(8) = frmPants.optLPocket8
		LPockets(9) = frmPants.optLPocket9
		LPockets(10) = frmPants.optLPocket10

		HemBtns(0) = frmPants.optHem0
		HemBtns(1) = frmPants.optHem1
		HemBtns(2) = frmPants.optHem2
		HemBtns(3) = frmPants.optHem3
		HemBtns(4) = frmPants.optHem4
		HemBtns(5) = frmPants.optHem5
		HemBtns(6) = frmPants.optHem6
		HemBtns(7) = frmPants.optHem7
		HemBtns(8) = frmPants.optHem8
		HemBtns(9) = frmPants.optHem9

		GodetStyleBtns(1) = frmPants.optGodetStyle1
		GodetStyleBtns(2) = frmPants.optGodetStyle2
		GodetStyleBtns(3) = frmPants.optGodetStyle3

		chkWildCut = frmPants.chkWildCut
		chkPantGusset = frmPants.chkPantGusset
		' chkSkortPanel is set only here.
		chkSkortPanel = frmPants.chkSkortPanel

		PantLengthBtns(1) = frmPants.optPantLength1
		PantLengthBtns(2) = frmPants.optPantLength2
		PantLengthBtns(3) = frmPants.optPantLength3
		PantLengthBtns(4) = frmPants.optPantLength4
		PantLengthBtns(5) = frmPants.optPantLength5

		cmbPocket(1) = frmPants.cmbPocket1
		cmbPocket(2) = frmPants.cmbPocket2
		cmbPocket(3) = frmPants.cmbPocket3
		cmbPocket(4) = frmPants.cmbPocket4
		cmbPocket(5) = frmPants.cmbPocket5
		cmbPocket(6) = frmPants.cmbPocket6
		cmbPocket(7) = frmPants.cmbPocket7
		cmbPocket(8) = frmPants.cmbPocket8

		cmbPocketWidth(1) = frmPants.cmbPktWidth1
		cmbPocketHeight(1) = frmPants.cmbPktHeight1
		cmbPocketWidth(2) = frmPants.cmbPktWidth2
		cmbPocketHeight(2) = frmPants.cmbPktHeight2
		cmbPocketWidth(3) = frmPants.cmbPktWidth3
		cmbPocketHeight(3) = frmPants.cmbPktHeight3
		cmbPocketWidth(4) = frmPants.cmbPktWidth4
		cmbPocketHeight(4) = frmPants.cmbPktHeight4
		cmbPocketWidth(5) = frmPants.cmbPktWidth5
		cmbPocketHeight(5) = frmPants.cmbPktHeight5
		cmbPocketWidth(6) = frmPants.cmbPktWidth6
		cmbPocketHeight(6) = frmPants.cmbPktHeight6
		cmbPocketWidth(7) = frmPants.cmbPktWidth7
		cmbPocketHeight(7) = frmPants.cmbPktHeight7
		cmbPocketWidth(8) = frmPants.cmbPktWidth8
		cmbPocketHeight(8) = frmPants.cmbPktHeight8

		'hidden defaults changed by moving slopers
		'back pant
		seBPantUpDown = frmPants.seBPantUpDown
		seBPantLeftRight = frmPants.seBPantLeftRight
		'front pant
		seFPantUpDown = frmPants.seFPantUpDown
		seFPantLeftRight = frmPants.seFPantLeftRight
		'front and back pant reset buttons
		btnFPantReset = frmPants.btnFPantReset
		btnBPantReset = frmPants.btnBPantReset

	End Sub

	'*****************************************************************************************************************
	'THIS ROUTINE LOADS ALL SKIRT FORM CONTROL ARRAYS
	Friend Sub LoadSkirtControlArrays()

		'list controls
		lstMainStyles = frmSkirts.lstMainStyles

		'Sort control
		chkSort = frmSkirts.chkSort
		'Toolbar controls
		tbHome = frmSkirts.tbHome
		tbCharts = frmSkirts.tbCharts
		tbDefaults = frmSkirts.tbDefaults
		tbSave = frmSkirts.tbSave
		tbPrint = frmSkirts.tbPrint
		tbGuideSheet = frmSkirts.tbGuideSheet
		tbSloper = frmSkirts.tbSloper
		tbHelp = frmSkirts.tbHelp
		tbZoomAll = frmSkirts.tbZoomAll
		tbZoomWin = frmSkirts.tbZoomWin
		tbFullScreen = frmSkirts.tbFullScreen
		tbEase = frmSkirts.tbEase
		tbDecimal = frmSkirts.tbDecimal

		'cad controls
		CAD1 = frmSkirts.CAD1
		CAD2 = frmSkirts.CAD2
		CAD3 = frmSkirts.CAD3

		'pull right summary and main styles list
		rtfSummary = frmSkirts.rtfSummary
		rtfDimensions = frmSkirts.rtfDimensions
		rtfDefaults = frmSkirts.rtfDefaults

		'ease controls
		cmbButton = frmSkirts.cmbButton
		' Skirt window. It sets no spin editors and no reset buttons, so all of those keep the
		' previous window's references.
		cmbLYokeDepth = frmSkirts.cmbLYokeDepth
		'Slim Cut in INI Edit
		cmbLength = frmSkirts.cmbLength 'D104
		cmbHipDepth = frmSkirts.cmbHipDepth
		cmbStretch = frmSkirts.cmbStretch 'D5
		cmbLPocketHeight = frmSkirts.cmbLPocketHeight
		cmbPktDepth = frmSkirts.cmbPktDepth 'D134
		cmbPktOpen = frmSkirts.cmbPktOpen 'D135
		cmbPktBag = frmSkirts.cmbPktBag 'D1129
		' cmbSkirtLength and cmbLength both refer to frmSkirts.cmbLength, so a value set through
		' either name shows in the other.
		cmbSkirtLength = frmSkirts.cmbLength 'D90 and D104
		'Slim Cut pant length in ini edit	'D94
		cmbFlare = frmSkirts.cmbFlare 'D96
		cmbPanelWidth = frmSkirts.cmbPanelWidth 'D1310
		cmbLowWaist = frmSkirts.cmbLowWaist 'D28
		cmbGodetHeight = frmSkirts.cmbGodetHeight
		cmbGodetWidth = frmSkirts.cmbGodetWidth
		cmbRuffleWidth = frmSkirts.cmbRuffleWidth
		cmbRuffleGathers = frmSkirts.cmbRuffleGathers
		' cmbFHemDepth and cmbSkirtGathers are set only here.
		cmbFHemDepth = frmSkirts.cmbFHemDepth ' D1802
		cmbSkirtGathers = frmSkirts.cmbSkirtGathers	'D1801
		cmbWaistband = frmSkirts.cmbWaistband
		cmbFDartPosition = frmSkirts.cmbFDartPosition 'D18 (dual with sleeve cap ease on top)
		cmbBDartPosition = frmSkirts.cmbBDartPosition
		cmbSsMove = frmSkirts.cmbSsMove 'D21
		cmbCfDrop = frmSkirts.cmbCfDrop 'D23
		cmbCbDrop = frmSkirts.cmbCbDrop 'D24
		cmbSsDrop = frmSkirts.cmbSsDrop 'D25
		cmbWaistEase = frmSkirts.cmbWaistEase 'D2
		cmbHipEase = frmSkirts.cmbHipEase 'D3
		cmbZipperType = frmSkirts.cmbZipperType 'up D139	down D153
		'seams
		cmbSeams = frmSkirts.cmbSeams 'D6

		'hemwidth
		cmbHemWidth = frmSkirts.cmbHem 'D53

		' The skirts screen's Front and Back Darts buttons (005's frmSkirts), as for the pants
		FWaistDartBtns(1) = frmSkirts.optFWaistDarts1
		FWaistDartBtns(2) = frmSkirts.optFWaistDarts2
		FWaistDartBtns(3) = frmSkirts.optFWaistDarts3
		BWaistDartBtns(1) = frmSkirts.optBWaistDarts1
		BWaistDartBtns(2) = frmSkirts.optBWaistDarts2
		BWaistDartBtns(3) = frmSkirts.optBWaistDarts3

		WaistBtns(1) = frmSkirts.optWaist1
		WaistBtns(2) = frmSkirts.optWaist2
		WaistBtns(3) = frmSkirts.optWaist3
		WaistBtns(4) = frmSkirts.optWaist4

		WaistFitBtns(1) = frmSkirts.optWaistFit1
		WaistFitBtns(2) = frmSkirts.optWaistFit2
		WaistFitBtns(3) = frmSkirts.optWaistFit3

		SkirtLengthBtns(1) = frmSkirts.optSkirtLength1
		SkirtLengthBtns(2) = frmSkirts.optSkirtLength2
		SkirtLengthBtns(3) = frmSkirts.optSkirtLength3
		SkirtLengthBtns(4) = frmSkirts.optSkirtLength4
		SkirtLengthBtns(5) = frmSkirts.optSkirtLength5

		LClosureBtns(0) = frmSkirts.optClosure0
		LClosureBtns(1) = frmSkirts.optClosure1
		LClosureBtns(2) = frmSkirts.optClosure2
		LClosureBtns(3) = frmSkirts.optClosure3
		LClosureBtns(4) = frmSkirts.optClosure4

		LPockets(0) = frmSkirts.optLPocket0
		LPockets(1) = frmSkirts.optLPocket1
		LPockets(2) = frmSkirts.optLPocket2
		LPockets(3) = frmSkirts.optLPocket3
		LPockets(4) = frmSkirts.optLPocket4
		LPockets(5) = frmSkirts.optLPocket5
		LPockets(6) = frmSkirts.optLPocket6
		LPockets(7) = frmSkirts.optLPocket7
		LPockets(8) = frmSkirts.optLPocket8
		LPockets(9) = frmSkirts.optLPocket9
		LPockets(10) = frmSkirts.optLPocket10

		HemBtns(0) = frmSkirts.optHem0
		HemBtns(1) = frmSkirts.optHem1
		HemBtns(2) = frmSkirts.optHem2
		HemBtns(3) = frmSkirts.optHem3
		HemBtns(4) = frmSkirts.optHem4
		HemBtns(5) = frmSkirts.optHem5
		HemBtns(6) = frmSkirts.optHem6
		HemBtns(7) = frmSkirts.optHem7
		' Only slots 0 to 8 are set in this routine. HemBtns(9) keeps any reference left by the
		' activewear or pants routine.
		HemBtns(8) = frmSkirts.optHem8

		HemSweepBtns(1) = frmSkirts.optHemSweep1
		HemSweepBtns(2) = frmSkirts.optHemSweep2
		HemSweepBtns(3) = frmSkirts.optHemSweep3

		SkirtCircleBtns(1) = frmSkirts.optCircle1
		SkirtCircleBtns(2) = frmSkirts.optCircle2
		SkirtCircleBtns(3) = frmSkirts.optCircle3
		SkirtCircleBtns(4) = frmSkirts.optCircle4

		GodetStyleBtns(1) = frmSkirts.optGodetStyle1
		GodetStyleBtns(2) = frmSkirts.optGodetStyle2
		GodetStyleBtns(3) = frmSkirts.optGodetStyle3

		'pocket arrays
		cmbPocket(1) = frmSkirts.cmbPocket1
		cmbPocket(2) = frmSkirts.cmbPocket2
		cmbPocket(3) = frmSkirts.cmbPocket3
		cmbPocket(4) = frmSkirts.cmbPocket4
		cmbPocket(5) = frmSkirts.cmbPocket5
		cmbPocket(6) = frmSkirts.cmbPocket6
		cmbPocket(7) = frmSkirts.cmbPocket7
		cmbPocket(8) = frmSkirts.cmbPocket8

		cmbPocketWidth(1) = frmSkirts.cmbPktWidth1
		cmbPocketHeight(1) = frmSkirts.cmbPktHeight1
		cmbPocketWidth(2) = frmSkirts.cmbPktWidth2
		cmbPocketHeight(2) = frmSkirts.cmbPktHeight2
		cmbPocketWidth(3) = frmSkirts.cmbPktWidth3
		cmbPocketHeight(3) = frmSkirts.cmbPktHeight3
		cmbPocketWidth(4) = frmSkirts.cmbPktWidth4
		cmbPocketHeight(4) = frmSkirts.cmbPktHeight4
		cmbPocketWidth(5) = frmSkirts.cmbPktWidth5
		cmbPocketHeight(5) = frmSkirts.cmbPktHeight5
		cmbPocketWidth(6) = frmSkirts.cmbPktWidth6
		cmbPocketHeight(6) = frmSkirts.cmbPktHeight6
		cmbPocketWidth(7) = frmSkirts.cmbPktWidth7
		cmbPocketHeight(7) = frmSkirts.cmbPktHeight7
		cmbPocketWidth(8) = frmSkirts.cmbPktWidth8
		cmbPocketHeight(8) = frmSkirts.cmbPktHeight8

	End Sub

	'*****************************************************************************************************************
	'THIS ROUTINE LOADS ALL SWIMWEAR FORM CONTROL ARRAYS
	Friend Sub LoadSwimwearControlArrays()

		'list controls
		lstMainStyles = frmSwimwear.lstMainStyles
		' Swimwear sets the neck, bodice and skirt style lists but not the sleeve, cuff, collar or
		' pant ones.
		lstFNeckStyles = frmSwimwear.lstFNeckStyles
		lstBNeckStyles = frmSwimwear.lstBNeckStyles
		lstBodiceStyle = frmSwimwear.lstBodiceStyle
		lstSkirtStyles = frmSwimwear.lstSkirtStyles

		'Sort control
		chkSort = frmSwimwear.chkSort
		'Toolbar controls
		tbHome = frmSwimwear.tbHome
		tbCharts = frmSwimwear.tbCharts
		tbDefaults = frmSwimwear.tbDefaults
		tbSave = frmSwimwear.tbSave
		tbPrint = frmSwimwear.tbPrint
		tbGuideSheet = frmSwimwear.tbGuideSheet
		tbSloper = frmSwimwear.tbSloper
		tbHelp = frmSwimwear.tbHelp
		tbZoomAll = frmSwimwear.tbZoomAll
		tbZoomWin = frmSwimwear.tbZoomWin
		tbFullScreen = frmSwimwear.tbFullScreen
		tbEase = frmSwimwear.tbEase
		tbDecimal = frmSwimwear.tbDecimal

		'cad controls
		CAD1 = frmSwimwear.CAD1
		CAD2 = frmSwimwear.CAD2
		CAD3 = frmSwimwear.CAD3

		'pull right summary and main styles list
		rtfSummary = frmSwimwear.rtfSummary
		rtfDimensions = frmSwimwear.rtfDimensions
		rtfDefaults = frmSwimwear.rtfDefaults

		'ease controls
		cmbStretch = frmSwimwear.cmbStretch 'D5
		' cmbPantyStretch is set only here.
		cmbPantyStretch = frmSwimwear.cmbPantyStretch

		'seams
		cmbSeams = frmSwimwear.cmbSeams 'D6
		chkCrotchPanel = frmSwimwear.chkCrotchPanel 'D1199
		cmbArmhole = frmSwimwear.cmbArmhole 'D17
		cmbLength = frmSwimwear.cmbLength 'D104
		cmbFlare = frmSwimwear.cmbFlare 'D96

		cmbCfExtension = frmSwimwear.cmbCfExtension
		cmbCbExtension = frmSwimwear.cmbCbExtension

		cmbShoulderHeight = frmSwimwear.cmbShoulderHeight 'D9
		cmbShoulderLength = frmSwimwear.cmbShoulderLength 'D10
		cmbShoulderPoint = frmSwimwear.cmbShoulderPoint 'D11
		cmbRaiseWaist = frmSwimwear.cmbRaiseWaistline 'D128
		cmbHipDepth = frmSwimwear.cmbHipDepth 'D29
		cmbCfDrop = frmSwimwear.cmbCfDrop 'D23
		cmbCbDrop = frmSwimwear.cmbCbDrop 'D24
		cmbSsDrop = frmSwimwear.cmbSsDrop 'D25

		WaistFitBtns(1) = frmSwimwear.optWaistFit1
		WaistFitBtns(2) = frmSwimwear.optWaistFit2
		WaistFitBtns(3) = frmSwimwear.optWaistFit3

		SkirtCircleBtns(1) = frmSwimwear.optCircle1
		SkirtCircleBtns(2) = frmSwimwear.optCircle2
		SkirtCircleBtns(3) = frmSwimwear.optCircle3
		SkirtCircleBtns(4) = frmSwimwear.optCircle4

		' Same 0 to 2 slots as in the activewear routine.
		ULengthBtns(0) = frmSwimwear.optBodLength0
		ULengthBtns(1) = frmSwimwear.optBodLength1
		ULengthBtns(2) = frmSwimwear.optBodLength2

		LDartBtns(0) = frmSwimwear.optLDarts0
		LDartBtns(1) = frmSwimwear.optLDarts1
		LDartBtns(2) = frmSwimwear.optLDarts2

		' PantyBtns uses slots 1 to 6 and is set only here.
		PantyBtns(1) = frmSwimwear.optPanties1
		PantyBtns(2) = frmSwimwear.optPanties2
		PantyBtns(3) = frmSwimwear.optPanties3
		PantyBtns(4) = frmSwimwear.optPanties4
		PantyBtns(5) = frmSwimwear.optPanties5
		PantyBtns(6) = frmSwimwear.optPanties6

		' Slots 2 and 3 are the screen's Styleline buttons Princess and Empire (Tag 2 and 3), which
		' EnableSwimwearStyles enables by udtStyle.Styleline; its bodice buttons are BodiceStyleBtns.
		UFDartBtns(0) = frmSwimwear.optFDarts0
		UFDartBtns(1) = frmSwimwear.optFDarts1
		UFDartBtns(2) = frmSwimwear.optStyleline2
		UFDartBtns(3) = frmSwimwear.optStyleline3

		BodiceStyleBtns(1) = frmSwimwear.optBodiceStyle1
		BodiceStyleBtns(2) = frmSwimwear.optBodiceStyle2
		BodiceStyleBtns(3) = frmSwimwear.optBodiceStyle3
		BodiceStyleBtns(4) = frmSwimwear.optBodiceStyle4

		LeotardLegCutBtns(1) = frmSwimwear.optLeotardLegStyle1
		LeotardLegCutBtns(2) = frmSwimwear.optLeotardLegStyle2
		LeotardLegCutBtns(3) = frmSwimwear.optLeotardLegStyle3
		LeotardLegCutBtns(4) = frmSwimwear.optLeotardLegStyle4
		LeotardLegCutBtns(5) = frmSwimwear.optLeotardLegStyle5
		' Slot 6 comes from optLegCut6, while slots 1 to 5 come from optLeotardLegStyle controls.
		LeotardLegCutBtns(6) = frmSwimwear.optLegCut6

		cmbCrotchWidth = frmSwimwear.cmbCrotchWidth
		cmbStrapWidth = frmSwimwear.cmbStrapWidth

		'neck
		cmbFNeckDepth = frmSwimwear.cmbFNeckDepth 'D7
		cmbBNeckDepth = frmSwimwear.cmbBNeckDepth 'D8
		cmbNeckPoint = frmSwimwear.cmbNeckPoint 'D12
		cmbNeckWidth = frmSwimwear.cmbNeckWidth 'D13

		'hidden defaults changed by moving slopers
		'back neck
		seBNeckUpDown = frmSwimwear.seBNeckUpDown
		seBNeckLeftRight = frmSwimwear.seBNeckLeftRight
		'front neck
		seFNeckUpDown = frmSwimwear.seFNeckUpDown
		seFNeckLeftRight = frmSwimwear.seFNeckLeftRight
		'front and back neck reset buttons
		btnFNeckReset = frmSwimwear.btnFNeckReset
		btnBNeckReset = frmSwimwear.btnBNeckReset
		'back armhole
		seBArmUpDown = frmSwimwear.seBArmUpDown
		seBArmLeftRight = frmSwimwear.seBArmLeftRight
		'front armhole
		seFArmUpDown = frmSwimwear.seFArmUpDown
		seFArmLeftRight = frmSwimwear.seFArmLeftRight
		'front and back armhole reset buttons
		btnFArmReset = frmSwimwear.btnFArmReset
		btnBArmReset = frmSwimwear.btnBArmReset

	End Sub

	''' <summary>
	''' Accessories window. It does not set tbDefaults, tbSloper, rtfDimensions, rtfDefaults, any
	''' spin editor or any option array, so those keep the previous window's references.
	''' </summary>
	Friend Sub LoadAccessoriesControlArrays()

		'list controls
		lstMainStyles = frmAccessories.lstMainStyles

		'Sort control
		chkSort = frmAccessories.chkSort

		'toolbar
		tbHome = frmAccessories.tbHome
		tbCharts = frmAccessories.tbCharts
		tbSave = frmAccessories.tbSave
		tbPrint = frmAccessories.tbPrint
		tbGuideSheet = frmAccessories.tbGuideSheet
		tbHelp = frmAccessories.tbHelp
		tbZoomAll = frmAccessories.tbZoomAll
		tbZoomWin = frmAccessories.tbZoomWin
		tbFullScreen = frmAccessories.tbFullScreen
		tbEase = frmAccessories.tbEase
		tbDecimal = frmAccessories.tbDecimal

		'cad
		CAD1 = frmAccessories.CAD1
		CAD2 = frmAccessories.CAD2
		CAD3 = frmAccessories.CAD3

		'pull right summary
		rtfSummary = frmAccessories.rtfSummary

		'scarf length and width
		cmbALength = frmAccessories.cmbLength 'D10
		cmbAWidth = frmAccessories.cmbWidth 'D11
		cmbADepth = frmAccessories.cmbDepth 'D1103
		'handbag
		cmbAHeight = frmAccessories.cmbHeight 'D1105
		cmbACircum = frmAccessories.cmbCircum 'D1101
		cmbOpenHeight = frmAccessories.cmbOpenHeight
		cmbOpenWidth = frmAccessories.cmbOpenWidth
		cmbADiameter = frmAccessories.cmbDiameter ' 005's LoadAccessoriesComboBoxes, which 004 uses, fills it
		cmbSeams = frmAccessories.cmbSeams 'D6
		' Only pocket slots 1 and 5 are set here. The other cmbPocket, cmbPocketWidth and
		' cmbPocketHeight slots keep earlier references.
		cmbPocket(1) = frmAccessories.cmbPocket1
		cmbPocket(5) = frmAccessories.cmbPocket5
		cmbPocketHeight(1) = frmAccessories.cmbPktHeight1
		cmbPocketWidth(1) = frmAccessories.cmbPktWidth1
		cmbPocketHeight(5) = frmAccessories.cmbPktHeight5
		cmbPocketWidth(5) = frmAccessories.cmbPktWidth5

	End Sub

End Module
