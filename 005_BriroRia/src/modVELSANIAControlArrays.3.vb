' Points the module's shared control variables and indexed button slots at the matching controls
' on frmBlouses, so that code working through those variables acts on the blouse form.
' LoadBlouseControlArrays is the only routine here. It runs top to bottom as plain assignments,
' and every indexed slot gets the control whose name ends in the same number. Any variable or slot
' it does not name keeps whatever it held before the call. A further block of bindings is compiled
' only when the VELROVEX symbol is not defined, and any exception stops the remaining assignments
' and goes to GeneralError with this routine's name.
Option Explicit On

Partial Module modVELSANIAControlArrays
#Region "Load Control Arrays - Blouses"
    ''' <summary>
    ''' Run this before reading these variables is meant to reach the blouse form's controls; a
    ''' second call reassigns each named variable from frmBlouses again. Nothing is cleared first,
    ''' so if the variables were bound to another form earlier, slots this routine skips (for
    ''' example BNeckBtns(10) to (13)) keep the earlier form's controls.
    ''' </summary>
    Friend Sub LoadBlouseControlArrays()
        ' A single Try covers every assignment, so one failure, such as an index the holder cannot
        ' take, abandons all later bindings in this routine and not just the failing one.
        Try

            'main styles
            lstMainStyles = frmBlouses.lstMainStyles

            'front neck
            lstFNeckStyles = frmBlouses.lstFNeckStyles

            'sleeve styles
            lstSleeveStyles = frmBlouses.lstSleeveStyles
            ' The variable and control names differ here (lstSleeveCuffStyles from
            ' lstSleeveCuffs), so a search by one name will not find the other; several later
            ' lines do the same.
            lstSleeveCuffStyles = frmBlouses.lstSleeveCuffs

            lstCollarStyles = frmBlouses.lstCollarStyles
            ' The order of these independent assignments matters only in one way: after an
            ' exception, it decides which bindings were made and which were skipped.
            chkSort = frmBlouses.chkSort

            'toolbar
            tbHome = frmBlouses.tbHome
            tbCharts = frmBlouses.tbCharts
            tbDefaults = frmBlouses.tbDefaults
            tbSave = frmBlouses.tbSave
            tbPrint = frmBlouses.tbPrint
            tbGuideSheet = frmBlouses.tbGuideSheet
            tbSloper = frmBlouses.tbSloper
            tbHelp = frmBlouses.tbHelp
            tbZoomAll = frmBlouses.tbZoomAll
            tbZoomWin = frmBlouses.tbZoomWin
            tbFullScreen = frmBlouses.tbFullScreen
            tbEase = frmBlouses.tbEase
            tbDecimal = frmBlouses.tbDecimal

            'drawing views
            CAD1 = frmBlouses.CAD1
            ' The three drawing-view variables line up by number with the form controls CAD1, CAD2
            ' and CAD3.
            CAD2 = frmBlouses.CAD2
            CAD3 = frmBlouses.CAD3

            rtfSummary = frmBlouses.rtfSummary
            rtfDimensions = frmBlouses.rtfDimensions
            rtfDefaults = frmBlouses.rtfDefaults

            cmbStretch = frmBlouses.cmbStretch
            cmbZipperType = frmBlouses.cmbZipperType
            cmbFNeckDepth = frmBlouses.cmbFNeckDepth
            cmbBNeckDepth = frmBlouses.cmbBNeckDepth
            cmbNeckPoint = frmBlouses.cmbNeckPoint
            cmbNeckWidth = frmBlouses.cmbNeckWidth
            cmbButton = frmBlouses.cmbButton
            cmbRaiseWaist = frmBlouses.cmbRaiseWaist
            cmbKickPleat = frmBlouses.cmbKickPleat
            cmbHipDepth = frmBlouses.cmbHipDepth
            cmbBeltWidth = frmBlouses.cmbBeltWidth
            cmbShoulderDartPos = frmBlouses.cmbShoulderDartPos
            cmbFLDartLength = frmBlouses.cmbFLDartLength
            cmbBLDartLength = frmBlouses.cmbBLDartLength
            cmbFUDartLength = frmBlouses.cmbFUDartLength
            cmbBUDartLength = frmBlouses.cmbBUDartLength
            ' Here the variable names spell out Position, while the form members end in Pos, for
            ' both the front and back torso dart combos.
            cmbFTorsoDartPosition = frmBlouses.cmbFTorsoDartPos
            cmbBTorsoDartPosition = frmBlouses.cmbBTorsoDartPos
            cmbSideArmPoint = frmBlouses.cmbSideArmPoint
            cmbShoulderLength = frmBlouses.cmbShoulderLength
            cmbShoulderPoint = frmBlouses.cmbShoulderPoint
            cmbShoulderHeight = frmBlouses.cmbShoulderHeight
            cmbArmhole = frmBlouses.cmbArmhole
            cmbPleatWidth = frmBlouses.cmbPleatWidth
            cmbFYokeDepth = frmBlouses.cmbFYokeDepth
            cmbBYokeDepth = frmBlouses.cmbBYokeDepth
            cmbLength = frmBlouses.cmbLength
            cmbLPocketHeight = frmBlouses.cmbLPocketHeight
            cmbPktDepth = frmBlouses.cmbPktDepth
            cmbPktOpen = frmBlouses.cmbPktOpen
            cmbPktBag = frmBlouses.cmbPktBag
            cmbSleeveHemCir = frmBlouses.cmbSleeveHemCir
            cmbSleeveCuffWidth = frmBlouses.cmbSleeveCuffWidth
            cmbSleeveCuffLength = frmBlouses.cmbSleeveCuffLength
            cmbSleeveCapHeight = frmBlouses.cmbSleeveCapHeight
            cmbSleeveLength = frmBlouses.cmbSleeveLength
            cmbSleeveHemWidth = frmBlouses.cmbSleeveHemWidth
            cmbSleeveGathers = frmBlouses.cmbSleeveGathers
            cmbSleeveFlare = frmBlouses.cmbSleeveFlare
            ' cmbSleeveElbowCir reads from the form's cmbSleeveElbow, and the form has a separate
            ' cmbSleeveElbowDepth on the next line, so keep the two apart when editing.
            cmbSleeveElbowCir = frmBlouses.cmbSleeveElbow
            cmbSleeveElbowDepth = frmBlouses.cmbSleeveElbowDepth
            cmbSleevePleatWidth = frmBlouses.cmbSleevePleatWidth
            cmbCollar = frmBlouses.cmbCollar
            cmbCollarBandWidth = frmBlouses.cmbCollarBandWidth
            cmbCollarBandHeight = frmBlouses.cmbCollarBandHeight
            cmbCollarPoints = frmBlouses.cmbCollarPoints
            cmbCollarSpread = frmBlouses.cmbCollarSpread
            cmbNotchWidth = frmBlouses.cmbNotchWidth
            cmbNotchDepth = frmBlouses.cmbNotchDepth
            cmbNotchPoint = frmBlouses.cmbNotchPoint
            cmbLapelAngle = frmBlouses.cmbLapelAngle
            cmbLapelWidth = frmBlouses.cmbLapelWidth
            cmbPeakDepth = frmBlouses.cmbPeakDepth
            cmbNotchAngle = frmBlouses.cmbNotchAngle
            cmbCfExtension = frmBlouses.cmbCfExtension
            cmbCbExtension = frmBlouses.cmbCbExtension
            chkCfBoxPleat = frmBlouses.chkCfBoxPleat
            chkCbBoxPleat = frmBlouses.chkCbBoxPleat
            chkFKickPleat = frmBlouses.chkFKickPleat
            chkBKickPleat = frmBlouses.chkBKickPleat
            ' chkSfBoxPleat is bound to chkSFPleat, unlike the front and back box-pleat boxes just
            ' above, whose names match.
            chkSfBoxPleat = frmBlouses.chkSFPleat
            cmbFlare = frmBlouses.cmbFlare
            cmbFlareDepth = frmBlouses.cmbFlareDepth
            cmbGodetHeight = frmBlouses.cmbGodetHeight
            cmbGodetWidth = frmBlouses.cmbGodetWidth
            cmbRuffleWidth = frmBlouses.cmbRuffleWidth
            cmbRuffleGathers = frmBlouses.cmbRuffleGathers
            cmbFHemDepth = frmBlouses.cmbFHemDepth
            cmbChestEase = frmBlouses.cmbChestEase
            cmbWaistEase = frmBlouses.cmbWaistEase
            cmbHipEase = frmBlouses.cmbHipEase
            cmbSeams = frmBlouses.cmbSeams
            cmbFacings = frmBlouses.cmbFacings
            ' cmbHemWidth is taken from the form's cmbHem.
            cmbHemWidth = frmBlouses.cmbHem

            'back neck
            BNeckBtns(1) = frmBlouses.optBNeck1
            ' BNeckBtns is filled at 1 to 9 and at 14, and slot 0 and slots 10 to 13 are not
            ' touched here, so code looping over the whole holder may meet empty or earlier
            ' entries. Because index 14 receives optBNeck14, the holder must accept 15 positions
            ' (0 to 14), or this line throws.
            BNeckBtns(2) = frmBlouses.optBNeck2
            BNeckBtns(3) = frmBlouses.optBNeck3
            BNeckBtns(4) = frmBlouses.optBNeck4
            BNeckBtns(5) = frmBlouses.optBNeck5
            BNeckBtns(6) = frmBlouses.optBNeck6
            BNeckBtns(7) = frmBlouses.optBNeck7
            BNeckBtns(8) = frmBlouses.optBNeck8
            BNeckBtns(9) = frmBlouses.optBNeck9
            BNeckBtns(14) = frmBlouses.optBNeck14
            'buttons
            UClosureBtns(0) = frmBlouses.optClosure0
            ' UClosureBtns uses 0 to 8 plus 17, leaving 9 to 16 untouched, so the holder must
            ' reach index 17.
            UClosureBtns(1) = frmBlouses.optClosure1
            UClosureBtns(2) = frmBlouses.optClosure2
            UClosureBtns(3) = frmBlouses.optClosure3
            UClosureBtns(4) = frmBlouses.optClosure4
            UClosureBtns(5) = frmBlouses.optClosure5
            UClosureBtns(6) = frmBlouses.optClosure6
            UClosureBtns(7) = frmBlouses.optClosure7
            UClosureBtns(8) = frmBlouses.optClosure8
            UClosureBtns(17) = frmBlouses.optClosure17

#Region "top closures"
            ' BClosureBtns runs 0 to 4 with no gaps.
            BClosureBtns(0) = frmBlouses.optBClosure0
            BClosureBtns(1) = frmBlouses.optBClosure1
            BClosureBtns(2) = frmBlouses.optBClosure2
            BClosureBtns(3) = frmBlouses.optBClosure3
            BClosureBtns(4) = frmBlouses.optBClosure4
#End Region

            'front darts
            UFDartBtns(0) = frmBlouses.optFDarts0
            ' Only slots 0 to 2 of UFDartBtns are set unconditionally. Slots 4 to 13 come from the
            ' conditional block at the end, and slot 3 is set by neither.
            UFDartBtns(1) = frmBlouses.optFDarts1
            UFDartBtns(2) = frmBlouses.optFDarts2

            'back darts
            UBDartBtns(0) = frmBlouses.optBDarts0
            UBDartBtns(1) = frmBlouses.optBDarts1
            UBDartBtns(2) = frmBlouses.optBDarts2

            'hems
            HemSweepBtns(1) = frmBlouses.optHemSweep1
            ' HemSweepBtns starts at 1, so slot 0 is left as it was. Many groups below also start
            ' at 1, while UClosureBtns, BClosureBtns, the dart groups, SleevePlacketBtns,
            ' LPockets, HemBtns and PanelStyleBtns start at 0.
            HemSweepBtns(2) = frmBlouses.optHemSweep2
            HemSweepBtns(3) = frmBlouses.optHemSweep3


#Region "collars"

            ' chkCollarBand is a single check box, not a slot in any of the collar button groups
            ' that follow.
            chkCollarBand = frmBlouses.chkCollarBand

            CollarStyleBtns(1) = frmBlouses.optCollarLine1
            CollarStyleBtns(2) = frmBlouses.optCollarLine2
            CollarStyleBtns(3) = frmBlouses.optCollarLine3

            CollarShawlNotchBtns(1) = frmBlouses.optShawlNotchType1
            CollarShawlNotchBtns(2) = frmBlouses.optShawlNotchType2
            CollarShawlNotchBtns(3) = frmBlouses.optShawlNotchType3

            CollarNotchBtns(1) = frmBlouses.optNotchType1
            CollarNotchBtns(2) = frmBlouses.optNotchType2

            CollarRollBtns(1) = frmBlouses.optRollType1
            CollarRollBtns(2) = frmBlouses.optRollType2
            CollarRollBtns(3) = frmBlouses.optRollType3
            CollarRollBtns(4) = frmBlouses.optRollType4

#End Region

#Region "lapels"

            LapelShapeBtns(1) = frmBlouses.optLapelShape1
            LapelShapeBtns(2) = frmBlouses.optLapelShape2

            LapelBtns(1) = frmBlouses.optLapel1
            LapelBtns(2) = frmBlouses.optLapel2
            LapelBtns(3) = frmBlouses.optLapel3

#End Region

            ' SleeveSeamBtns 1 to 6 take the form's optUnderarmSeam buttons, so the form's names
            ' speak of the underarm seam while the variable's name does not.
            SleeveSeamBtns(1) = frmBlouses.optUnderarmSeam1
            SleeveSeamBtns(2) = frmBlouses.optUnderarmSeam2
            SleeveSeamBtns(3) = frmBlouses.optUnderarmSeam3
            SleeveSeamBtns(4) = frmBlouses.optUnderarmSeam4
            SleeveSeamBtns(5) = frmBlouses.optUnderarmSeam5
            SleeveSeamBtns(6) = frmBlouses.optUnderarmSeam6

            SleeveHemShapeBtns(1) = frmBlouses.optSleeveHemShape1
            SleeveHemShapeBtns(2) = frmBlouses.optSleeveHemShape2
            SleeveHemShapeBtns(3) = frmBlouses.optSleeveHemShape3
            SleeveHemShapeBtns(4) = frmBlouses.optSleeveHemShape4
            SleeveHemShapeBtns(5) = frmBlouses.optSleeveHemShape5
            SleeveHemShapeBtns(6) = frmBlouses.optSleeveHemShape6
            SleeveHemShapeBtns(7) = frmBlouses.optSleeveHemShape7
            SleeveHemShapeBtns(8) = frmBlouses.optSleeveHemShape8

            SleeveLengthBtns(1) = frmBlouses.optSlvLength1
            SleeveLengthBtns(2) = frmBlouses.optSlvLength2
            SleeveLengthBtns(3) = frmBlouses.optSlvLength3
            SleeveLengthBtns(4) = frmBlouses.optSlvLength4

            ' The three cap buttons are plain variables, not an indexed group; SleeveGodetBtns and
            ' SleevePlacketBtns follow without a break but are separate holders.
            cmdCapReset = frmBlouses.cmdCapReset
            cmdCapDown = frmBlouses.cmdCapDown
            cmdCapUp = frmBlouses.cmdCapUp
            SleeveGodetBtns(1) = frmBlouses.optSleeveGodet1
            SleeveGodetBtns(2) = frmBlouses.optSleeveGodet2
            SleeveGodetBtns(3) = frmBlouses.optSleeveGodet3
            ' Of the sleeve groups, only SleevePlacketBtns starts at 0.
            SleevePlacketBtns(0) = frmBlouses.optPlacket0
            SleevePlacketBtns(1) = frmBlouses.optPlacket1
            SleevePlacketBtns(2) = frmBlouses.optPlacket2

            chkSleeveGusset = frmBlouses.chkSleeveGusset
            ' chkDetachableSleeve comes from the form's chkDetachable.
            chkDetachableSleeve = frmBlouses.chkDetachable
            chkShoulderPlacket = frmBlouses.chkShoulderPlacket

            'pockets
            LPockets(0) = frmBlouses.optLPocket0
            ' LPockets covers 0 to 10 without gaps, eleven buttons in all.
            LPockets(1) = frmBlouses.optLPocket1
            LPockets(2) = frmBlouses.optLPocket2
            LPockets(3) = frmBlouses.optLPocket3
            LPockets(4) = frmBlouses.optLPocket4
            LPockets(5) = frmBlouses.optLPocket5
            LPockets(6) = frmBlouses.optLPocket6
            LPockets(7) = frmBlouses.optLPocket7
            LPockets(8) = frmBlouses.optLPocket8
            LPockets(9) = frmBlouses.optLPocket9
            LPockets(10) = frmBlouses.optLPocket10

            'waist pleats 
            chkFWaistPleats = frmBlouses.chkFWaistPleats
            chkBWaistPleats = frmBlouses.chkBWaistPleats

            ' PeplumBtns covers 1 to 10, leaving slot 0 unset.
            PeplumBtns(1) = frmBlouses.optPeplum1
            PeplumBtns(2) = frmBlouses.optPeplum2
            PeplumBtns(3) = frmBlouses.optPeplum3
            PeplumBtns(4) = frmBlouses.optPeplum4
            PeplumBtns(5) = frmBlouses.optPeplum5
            PeplumBtns(6) = frmBlouses.optPeplum6
            PeplumBtns(7) = frmBlouses.optPeplum7
            PeplumBtns(8) = frmBlouses.optPeplum8
            PeplumBtns(9) = frmBlouses.optPeplum9
            PeplumBtns(10) = frmBlouses.optPeplum10

            chkBeltBack = frmBlouses.chkBeltBack
            chkBeltFront = frmBlouses.chkBeltFront

            chkFYoke = frmBlouses.chkFYoke
            chkBYoke = frmBlouses.chkBYoke
            ' chkWaistCasing reads the form's chkCasing. The combo cmbYokeGathers below is bound
            ' among the yoke check boxes rather than with the long combo list above.
            chkWaistCasing = frmBlouses.chkCasing
            cmbYokeGathers = frmBlouses.cmbYokeGathers

            YokeStyleBtns(1) = frmBlouses.optYokeStyle1
            YokeStyleBtns(2) = frmBlouses.optYokeStyle2
            YokeStyleBtns(3) = frmBlouses.optYokeStyle3
            YokeStyleBtns(4) = frmBlouses.optYokeStyle4

            YokeSeamBtns(1) = frmBlouses.optYokeSeam1
            YokeSeamBtns(2) = frmBlouses.optYokeSeam2
            YokeSeamBtns(3) = frmBlouses.optYokeSeam3
            YokeSeamBtns(4) = frmBlouses.optYokeSeam4
            YokeSeamBtns(5) = frmBlouses.optYokeSeam5

            'torso darts
            FTorsoDartBtns(0) = frmBlouses.optFTorsoDarts0
            ' Only slots 0 and 1 of each torso-dart group are set here; slots 2 to 4 are added by
            ' the conditional block.
            FTorsoDartBtns(1) = frmBlouses.optFTorsoDarts1

            BTorsoDartBtns(0) = frmBlouses.optBTorsoDarts0
            BTorsoDartBtns(1) = frmBlouses.optBTorsoDarts1

            'hem conditions
            HemBtns(0) = frmBlouses.optHem0
            ' HemBtns runs 0 to 9, while HemShapeBtns below runs 1 to 9, so the two groups are
            ' offset by one at the low end.
            HemBtns(1) = frmBlouses.optHem1
            HemBtns(2) = frmBlouses.optHem2
            HemBtns(3) = frmBlouses.optHem3
            HemBtns(4) = frmBlouses.optHem4
            HemBtns(5) = frmBlouses.optHem5
            HemBtns(6) = frmBlouses.optHem6
            HemBtns(7) = frmBlouses.optHem7
            HemBtns(8) = frmBlouses.optHem8
            HemBtns(9) = frmBlouses.optHem9

            'hem shapes
            HemShapeBtns(1) = frmBlouses.optHemShape1
            HemShapeBtns(2) = frmBlouses.optHemShape2
            HemShapeBtns(3) = frmBlouses.optHemShape3
            HemShapeBtns(4) = frmBlouses.optHemShape4
            HemShapeBtns(5) = frmBlouses.optHemShape5
            HemShapeBtns(6) = frmBlouses.optHemShape6
            HemShapeBtns(7) = frmBlouses.optHemShape7
            HemShapeBtns(8) = frmBlouses.optHemShape8
            HemShapeBtns(9) = frmBlouses.optHemShape9

            'godets
            GodetStyleBtns(1) = frmBlouses.optGodetStyle1
            GodetStyleBtns(2) = frmBlouses.optGodetStyle2
            GodetStyleBtns(3) = frmBlouses.optGodetStyle3

            MidriffBtns(1) = frmBlouses.optMidriffStyle1
            MidriffBtns(2) = frmBlouses.optMidriffStyle2
            MidriffBtns(3) = frmBlouses.optMidriffStyle3
            MidriffBtns(4) = frmBlouses.optMidriffStyle4

            WaistFitBtns(1) = frmBlouses.optWaistFit1
            WaistFitBtns(2) = frmBlouses.optWaistFit2
            WaistFitBtns(3) = frmBlouses.optWaistFit3

            lblCapEase = frmBlouses.lblCapEase

            ' cmbPocket, cmbPocketWidth and cmbPocketHeight share indexes 1 to 8, so slot n of
            ' each refers to the form controls ending in n. For example, index 3 gives cmbPocket3,
            ' cmbPktWidth3 and cmbPktHeight3, and slot 0 of each is left unset.
            cmbPocket(1) = frmBlouses.cmbPocket1
            cmbPocket(2) = frmBlouses.cmbPocket2
            cmbPocket(3) = frmBlouses.cmbPocket3
            cmbPocket(4) = frmBlouses.cmbPocket4
            cmbPocket(5) = frmBlouses.cmbPocket5
            cmbPocket(6) = frmBlouses.cmbPocket6
            cmbPocket(7) = frmBlouses.cmbPocket7
            cmbPocket(8) = frmBlouses.cmbPocket8

            ' The form names use Pkt while the variables use Pocket, and width and height are
            ' assigned in pairs for each index.
            cmbPocketWidth(1) = frmBlouses.cmbPktWidth1
            cmbPocketHeight(1) = frmBlouses.cmbPktHeight1
            cmbPocketWidth(2) = frmBlouses.cmbPktWidth2
            cmbPocketHeight(2) = frmBlouses.cmbPktHeight2
            cmbPocketWidth(3) = frmBlouses.cmbPktWidth3
            cmbPocketHeight(3) = frmBlouses.cmbPktHeight3
            cmbPocketWidth(4) = frmBlouses.cmbPktWidth4
            cmbPocketHeight(4) = frmBlouses.cmbPktHeight4
            cmbPocketWidth(5) = frmBlouses.cmbPktWidth5
            cmbPocketHeight(5) = frmBlouses.cmbPktHeight5
            cmbPocketWidth(6) = frmBlouses.cmbPktWidth6
            cmbPocketHeight(6) = frmBlouses.cmbPktHeight6
            cmbPocketWidth(7) = frmBlouses.cmbPktWidth7
            cmbPocketHeight(7) = frmBlouses.cmbPktHeight7
            cmbPocketWidth(8) = frmBlouses.cmbPktWidth8
            cmbPocketHeight(8) = frmBlouses.cmbPktHeight8

            ' The four neck adjusters and two reset buttons are plain variables, one per form
            ' control, with front and back kept apart.
            seBNeckUpDown = frmBlouses.seBNeckUpDown
            seBNeckLeftRight = frmBlouses.seBNeckLeftRight
            seFNeckUpDown = frmBlouses.seFNeckUpDown
            seFNeckLeftRight = frmBlouses.seFNeckLeftRight
            btnFNeckReset = frmBlouses.btnFNeckReset
            btnBNeckReset = frmBlouses.btnBNeckReset

            ' The armhole adjusters mirror the neck ones above, with matching UpDown and LeftRight
            ' names and a reset button per side.
            seBArmUpDown = frmBlouses.seBArmUpDown
            seBArmLeftRight = frmBlouses.seBArmLeftRight
            seFArmUpDown = frmBlouses.seFArmUpDown
            seFArmLeftRight = frmBlouses.seFArmLeftRight
            btnFArmReset = frmBlouses.btnFArmReset
            btnBArmReset = frmBlouses.btnBArmReset

#If Not VELROVEX Then
            ' The controls 007's knit code drives (added in AddKnitControls; 013 links this file with forms of its own).
            UFDartBtns(4) = frmBlouses.optFDarts4
            UFDartBtns(5) = frmBlouses.optFDarts5
            UFDartBtns(6) = frmBlouses.optFDarts6
            UFDartBtns(7) = frmBlouses.optFDarts7
            UFDartBtns(8) = frmBlouses.optFDarts8
            UFDartBtns(9) = frmBlouses.optFDarts9
            UFDartBtns(10) = frmBlouses.optFDarts10
            UFDartBtns(11) = frmBlouses.optFDarts11
            UFDartBtns(12) = frmBlouses.optFDarts12
            UFDartBtns(13) = frmBlouses.optFDarts13
            ' UBDartBtns gains slots 3 and 4 here, giving 0 to 4 in these builds.
            UBDartBtns(3) = frmBlouses.optBDarts3
            UBDartBtns(4) = frmBlouses.optBDarts4
            ' Together with the unconditional lines, each torso-dart group spans 0 to 4 in these
            ' builds.
            FTorsoDartBtns(2) = frmBlouses.optFTorsoDarts2
            FTorsoDartBtns(3) = frmBlouses.optFTorsoDarts3
            FTorsoDartBtns(4) = frmBlouses.optFTorsoDarts4
            BTorsoDartBtns(2) = frmBlouses.optBTorsoDarts2
            BTorsoDartBtns(3) = frmBlouses.optBTorsoDarts3
            BTorsoDartBtns(4) = frmBlouses.optBTorsoDarts4
            ' PanelStyleBtns starts at 0, while InsetPanelBtns just below starts at 1.
            PanelStyleBtns(0) = frmBlouses.optPanelStyle0
            PanelStyleBtns(1) = frmBlouses.optPanelStyle1
            PanelStyleBtns(2) = frmBlouses.optPanelStyle2
            InsetPanelBtns(1) = frmBlouses.optInsetPanel1
            InsetPanelBtns(2) = frmBlouses.optInsetPanel2
            chkRuching = frmBlouses.chkRuching
            ' lstBNeckStyles is bound only in this block, unlike lstFNeckStyles at the top, so the
            ' back-neck list is assigned only in builds without VELROVEX.
            lstBNeckStyles = frmBlouses.lstBNeckStyles
            cmbSideWaistPoint = frmBlouses.cmbSideWaistPoint
            cmbSideHipPoint = frmBlouses.cmbSideHipPoint
            cmbDartOverride = frmBlouses.cmbDartOverride
            cmbDartPtVert = frmBlouses.cmbDartPtVert
            cmbDartPtHorz = frmBlouses.cmbDartPtHorz
            cmbBustCupAdj = frmBlouses.cmbBustCupAdj
            ' CbStyleBtns takes the form's optCbBack buttons at slots 1 and 2.
            CbStyleBtns(1) = frmBlouses.optCbBack1
            CbStyleBtns(2) = frmBlouses.optCbBack2
#End If
        Catch ex As Exception
            ' The routine name is read by reflection at run time, so the name passed to
            ' GeneralError follows the method if it is renamed.
            Dim strProcName As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            ' The exception reaches GeneralError after only part of the binding has run, and this
            ' routine returns no status of its own to say which bindings were skipped.
            GeneralError(strProcName, ex)
        End Try
    End Sub
#End Region

End Module
