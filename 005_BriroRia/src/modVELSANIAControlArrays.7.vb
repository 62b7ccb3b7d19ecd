' Binds the jacket form's controls to shared module-level names, so other code can reach them
' without naming frmJackets. It also gathers numbered option buttons and combo boxes into arrays
' whose index matches the number at the end of each control's name. LoadJacketControlArrays does
' all the work in one pass of plain reference assignments: list boxes first, then toolbar items,
' the CAD and rich text controls, combo and check boxes, and finally the indexed groups and spin
' edits. The variables hold whatever controls frmJackets exposes at the moment of the call, so
' code that reads them should run after this method. The method must run again whenever frmJackets
' refers to a different set of controls. Option Strict Off lets these assignments bind and convert
' at run time rather than being checked at compile time.
Option Strict Off
Option Explicit On

Imports DevExpress.LookAndFeel
Imports System.Windows.Forms
Imports DevExpress.XtraBars.Ribbon

Partial Module modVELSANIAControlArrays

    ''' <summary>
    ''' Takes no arguments and returns nothing; its only effect is the assignments below. Calling it
    ''' twice against the same form stores the same references again and leaves the state as it was
    ''' after the first call.
    ''' </summary>
    Friend Sub LoadJacketControlArrays()
        ' An exception stops the block at the line that raised it. Assignments already made stay
        ' in place and later ones are skipped, so a failure part way through leaves some shared
        ' names pointing at the form and others holding their earlier values.
        Try

            ' The style list boxes and the sort check box are single controls, so each gets its
            ' own variable rather than an array slot.
            lstMainStyles = frmJackets.lstMainStyles
            lstFNeckStyles = frmJackets.lstFNeckStyles
            lstSleeveStyles = frmJackets.lstSleeveStyles
            ' This shared name differs from the form's control name: lstSleeveCuffStyles takes
            ' frmJackets.lstSleeveCuffs, so a search for one name will not find uses of the other.
            lstSleeveCuffStyles = frmJackets.lstSleeveCuffs
            lstCollarStyles = frmJackets.lstCollarStyles
            chkSort = frmJackets.chkSort

            ' Toolbar items are copied one by one under the same names they carry on the form.
            tbHome = frmJackets.tbHome
            tbCharts = frmJackets.tbCharts
            tbDefaults = frmJackets.tbDefaults
            tbSave = frmJackets.tbSave
            tbPrint = frmJackets.tbPrint
            tbGuideSheet = frmJackets.tbGuideSheet
            tbSloper = frmJackets.tbSloper
            tbHelp = frmJackets.tbHelp

            tbZoomAll = frmJackets.tbZoomAll
            tbZoomWin = frmJackets.tbZoomWin
            tbFullScreen = frmJackets.tbFullScreen
            tbEase = frmJackets.tbEase
            tbDecimal = frmJackets.tbDecimal

            ' The three CAD controls and three rich text boxes keep matching names, so code that
            ' uses CAD1 to CAD3 or the rtf variables works on this form's instances.
            CAD1 = frmJackets.CAD1
            CAD2 = frmJackets.CAD2
            CAD3 = frmJackets.CAD3
            rtfSummary = frmJackets.rtfSummary
            rtfDimensions = frmJackets.rtfDimensions
            rtfDefaults = frmJackets.rtfDefaults

            ' Each combo box is mapped one to one. Most keep their form name but a few are
            ' renamed, so the right-hand side is where to check which form control a variable
            ' stands for.
            cmbStretch = frmJackets.cmbStretch
            cmbZipperType = frmJackets.cmbZipperType
            cmbFNeckDepth = frmJackets.cmbFNeckDepth
            cmbBNeckDepth = frmJackets.cmbBNeckDepth
            cmbNeckPoint = frmJackets.cmbNeckPoint
            cmbNeckWidth = frmJackets.cmbNeckWidth
            cmbButton = frmJackets.cmbButton
            cmbShoulderDartPos = frmJackets.cmbShoulderDartPos
            cmbFLDartLength = frmJackets.cmbFLDartLength
            cmbBLDartLength = frmJackets.cmbBLDartLength
            cmbFUDartLength = frmJackets.cmbFUDartLength
            cmbBUDartLength = frmJackets.cmbBUDartLength
            ' cmbFTorsoDartPosition and cmbBTorsoDartPosition take form controls whose names end
            ' in Pos, not Position.
            cmbFTorsoDartPosition = frmJackets.cmbFTorsoDartPos
            cmbBTorsoDartPosition = frmJackets.cmbBTorsoDartPos
            cmbSideArmPoint = frmJackets.cmbSideArmPoint
            cmbShoulderLength = frmJackets.cmbShoulderLength
            cmbShoulderPoint = frmJackets.cmbShoulderPoint
            cmbShoulderHeight = frmJackets.cmbShoulderHeight
            cmbArmhole = frmJackets.cmbArmhole
            cmbRaiseWaist = frmJackets.cmbRaiseWaist
            cmbFYokeDepth = frmJackets.cmbFYokeDepth
            cmbBYokeDepth = frmJackets.cmbBYokeDepth
            cmbPleatWidth = frmJackets.cmbPleatWidth
            cmbLength = frmJackets.cmbLength
            cmbHipDepth = frmJackets.cmbHipDepth
            cmbLPocketHeight = frmJackets.cmbLPocketHeight
            cmbPktDepth = frmJackets.cmbPktDepth
            cmbPktOpen = frmJackets.cmbPktOpen
            cmbPktBag = frmJackets.cmbPktBag
            cmbSleeveHemCir = frmJackets.cmbSleeveHemCir
            cmbSleeveCuffWidth = frmJackets.cmbSleeveCuffWidth
            cmbSleeveCuffLength = frmJackets.cmbSleeveCuffLength
            cmbSleeveCapHeight = frmJackets.cmbSleeveCapHeight
            cmbSleeveLength = frmJackets.cmbSleeveLength
            cmbSleeveHemWidth = frmJackets.cmbSleeveHemWidth
            cmbSleeveGathers = frmJackets.cmbSleeveGathers
            cmbSleeveFlare = frmJackets.cmbSleeveFlare
            ' cmbSleeveElbowCir is bound to cmbSleeveElbow, another case where the variable name
            ' is longer than the control's.
            cmbSleeveElbowCir = frmJackets.cmbSleeveElbow
            cmbSleeveElbowDepth = frmJackets.cmbSleeveElbowDepth
            cmbSleevePleatWidth = frmJackets.cmbSleevePleatWidth
            cmbCollar = frmJackets.cmbCollar
            cmbCollarBandWidth = frmJackets.cmbCollarBandWidth
            cmbCollarBandHeight = frmJackets.cmbCollarBandHeight
            cmbCollarPoints = frmJackets.cmbCollarPoints
            cmbCollarSpread = frmJackets.cmbCollarSpread
            cmbNotchWidth = frmJackets.cmbNotchWidth
            cmbNotchDepth = frmJackets.cmbNotchDepth
            cmbNotchPoint = frmJackets.cmbNotchPoint
            cmbLapelAngle = frmJackets.cmbLapelAngle
            cmbLapelWidth = frmJackets.cmbLapelWidth
            cmbPeakDepth = frmJackets.cmbPeakDepth
            cmbNotchAngle = frmJackets.cmbNotchAngle
            cmbCfExtension = frmJackets.cmbCfExtension
            cmbCbExtension = frmJackets.cmbCbExtension

            cmbFlare = frmJackets.cmbFlare
            cmbFlareDepth = frmJackets.cmbFlareDepth
            cmbGodetHeight = frmJackets.cmbGodetHeight
            cmbGodetWidth = frmJackets.cmbGodetWidth
            cmbRuffleWidth = frmJackets.cmbRuffleWidth
            cmbRuffleGathers = frmJackets.cmbRuffleGathers
            cmbKickPleat = frmJackets.cmbKickPleat
            cmbFHemDepth = frmJackets.cmbFHemDepth
            cmbBeltWidth = frmJackets.cmbBeltWidth

            ' chkSfBoxPleat, chkWaistCasing and, below, cmbHemWidth are bound to form controls
            ' named chkSFPleat, chkCasing and cmbHem.
            chkCfBoxPleat = frmJackets.chkCfBoxPleat
            chkCbBoxPleat = frmJackets.chkCbBoxPleat
            chkFKickPleat = frmJackets.chkFKickPleat
            chkBKickPleat = frmJackets.chkBKickPleat
            chkSfBoxPleat = frmJackets.chkSFPleat
            chkBeltBack = frmJackets.chkBeltBack
            chkBeltFront = frmJackets.chkBeltFront
            chkWaistCasing = frmJackets.chkCasing
            cmbChestEase = frmJackets.cmbChestEase
            cmbWaistEase = frmJackets.cmbWaistEase
            cmbHipEase = frmJackets.cmbHipEase
            cmbSeams = frmJackets.cmbSeams
            cmbFacings = frmJackets.cmbFacings
            cmbHemWidth = frmJackets.cmbHem

            ' From here on, numbered option buttons go into arrays whose index equals the number
            ' ending the control's name, so PeplumBtns(3) is optPeplum3. Each array must already
            ' be large enough: storing into index 10 of an array whose upper bound is 9 throws
            ' IndexOutOfRangeException, which the Catch reports and which skips every assignment
            ' after it. Index 0 of this and the other one-based arrays is not touched here.
            PeplumBtns(1) = frmJackets.optPeplum1
            PeplumBtns(2) = frmJackets.optPeplum2
            PeplumBtns(3) = frmJackets.optPeplum3
            PeplumBtns(4) = frmJackets.optPeplum4
            PeplumBtns(5) = frmJackets.optPeplum5
            PeplumBtns(6) = frmJackets.optPeplum6
            PeplumBtns(7) = frmJackets.optPeplum7
            PeplumBtns(8) = frmJackets.optPeplum8
            PeplumBtns(9) = frmJackets.optPeplum9
            PeplumBtns(10) = frmJackets.optPeplum10

            ' CbStyleBtns and LiningBtns fill only indexes 1 and 2.
            CbStyleBtns(1) = frmJackets.optCbBack1
            CbStyleBtns(2) = frmJackets.optCbBack2

            LiningBtns(1) = frmJackets.optLining1
            LiningBtns(2) = frmJackets.optLining2

            ' BNeckBtns skips indexes 10 through 13 and then fills 14, so it needs an upper bound
            ' of at least 14. A loop over its full range meets slots this method never sets; those
            ' hold Nothing unless something else has filled them.
            BNeckBtns(1) = frmJackets.optBNeck1
            BNeckBtns(2) = frmJackets.optBNeck2
            BNeckBtns(3) = frmJackets.optBNeck3
            BNeckBtns(4) = frmJackets.optBNeck4
            BNeckBtns(5) = frmJackets.optBNeck5
            BNeckBtns(6) = frmJackets.optBNeck6
            BNeckBtns(7) = frmJackets.optBNeck7
            BNeckBtns(8) = frmJackets.optBNeck8
            BNeckBtns(9) = frmJackets.optBNeck9
            BNeckBtns(14) = frmJackets.optBNeck14

            ' UClosureBtns starts at 0 and has a gap from 9 to 16 before index 17, so it needs an
            ' upper bound of at least 17. Code that maps a closure choice to a button must allow
            ' for the empty slots in that gap.
            UClosureBtns(0) = frmJackets.optClosure0
            UClosureBtns(1) = frmJackets.optClosure1
            UClosureBtns(2) = frmJackets.optClosure2
            UClosureBtns(3) = frmJackets.optClosure3
            UClosureBtns(4) = frmJackets.optClosure4
            UClosureBtns(5) = frmJackets.optClosure5
            UClosureBtns(6) = frmJackets.optClosure6
            UClosureBtns(7) = frmJackets.optClosure7
            UClosureBtns(8) = frmJackets.optClosure8
            UClosureBtns(17) = frmJackets.optClosure17

            ' BClosureBtns, UFDartBtns and UBDartBtns are zero-based with no gaps: 0 to 4, 0 to 2
            ' and 0 to 2.
            BClosureBtns(0) = frmJackets.optBClosure0
            BClosureBtns(1) = frmJackets.optBClosure1
            BClosureBtns(2) = frmJackets.optBClosure2
            BClosureBtns(3) = frmJackets.optBClosure3
            BClosureBtns(4) = frmJackets.optBClosure4

            UFDartBtns(0) = frmJackets.optFDarts0
            UFDartBtns(1) = frmJackets.optFDarts1
            UFDartBtns(2) = frmJackets.optFDarts2

            UBDartBtns(0) = frmJackets.optBDarts0
            UBDartBtns(1) = frmJackets.optBDarts1
            UBDartBtns(2) = frmJackets.optBDarts2

            HemSweepBtns(1) = frmJackets.optHemSweep1
            HemSweepBtns(2) = frmJackets.optHemSweep2
            HemSweepBtns(3) = frmJackets.optHemSweep3

            ' chkCollarBand is a single check box placed among the collar groups; the collar
            ' arrays that follow are all one-based.
            chkCollarBand = frmJackets.chkCollarBand
            CollarStyleBtns(1) = frmJackets.optCollarLine1
            CollarStyleBtns(2) = frmJackets.optCollarLine2
            CollarStyleBtns(3) = frmJackets.optCollarLine3

            CollarShawlNotchBtns(1) = frmJackets.optShawlNotchType1
            CollarShawlNotchBtns(2) = frmJackets.optShawlNotchType2
            CollarShawlNotchBtns(3) = frmJackets.optShawlNotchType3

            CollarNotchBtns(1) = frmJackets.optNotchType1
            CollarNotchBtns(2) = frmJackets.optNotchType2

            CollarRollBtns(1) = frmJackets.optRollType1
            CollarRollBtns(2) = frmJackets.optRollType2
            CollarRollBtns(3) = frmJackets.optRollType3
            CollarRollBtns(4) = frmJackets.optRollType4

            LapelShapeBtns(1) = frmJackets.optLapelShape1
            LapelShapeBtns(2) = frmJackets.optLapelShape2

            LapelBtns(1) = frmJackets.optLapel1
            LapelBtns(2) = frmJackets.optLapel2
            LapelBtns(3) = frmJackets.optLapel3

            ' The cap buttons are single controls, kept by name rather than in an array.
            cmdCapReset = frmJackets.cmdCapReset
            cmdCapDown = frmJackets.cmdCapDown
            cmdCapUp = frmJackets.cmdCapUp

            ' SleeveSeamBtns runs 1 to 6 and SleeveHemShapeBtns runs 1 to 8, both one-based.
            SleeveSeamBtns(1) = frmJackets.optUnderarmSeam1
            SleeveSeamBtns(2) = frmJackets.optUnderarmSeam2
            SleeveSeamBtns(3) = frmJackets.optUnderarmSeam3
            SleeveSeamBtns(4) = frmJackets.optUnderarmSeam4
            SleeveSeamBtns(5) = frmJackets.optUnderarmSeam5
            SleeveSeamBtns(6) = frmJackets.optUnderarmSeam6

            SleeveHemShapeBtns(1) = frmJackets.optSleeveHemShape1
            SleeveHemShapeBtns(2) = frmJackets.optSleeveHemShape2
            SleeveHemShapeBtns(3) = frmJackets.optSleeveHemShape3
            SleeveHemShapeBtns(4) = frmJackets.optSleeveHemShape4
            SleeveHemShapeBtns(5) = frmJackets.optSleeveHemShape5
            SleeveHemShapeBtns(6) = frmJackets.optSleeveHemShape6
            SleeveHemShapeBtns(7) = frmJackets.optSleeveHemShape7
            SleeveHemShapeBtns(8) = frmJackets.optSleeveHemShape8

            SleeveLengthBtns(1) = frmJackets.optSlvLength1
            SleeveLengthBtns(2) = frmJackets.optSlvLength2
            SleeveLengthBtns(3) = frmJackets.optSlvLength3
            SleeveLengthBtns(4) = frmJackets.optSlvLength4

            SleeveGodetBtns(1) = frmJackets.optSleeveGodet1
            SleeveGodetBtns(2) = frmJackets.optSleeveGodet2
            SleeveGodetBtns(3) = frmJackets.optSleeveGodet3

            ' SleevePlacketBtns is zero-based, 0 to 2, unlike the other sleeve groups.
            SleevePlacketBtns(0) = frmJackets.optPlacket0
            SleevePlacketBtns(1) = frmJackets.optPlacket1
            SleevePlacketBtns(2) = frmJackets.optPlacket2

            chkSleeveGusset = frmJackets.chkSleeveGusset
            ' chkDetachableSleeve is bound to the form control chkDetachable.
            chkDetachableSleeve = frmJackets.chkDetachable
            chkShoulderPlacket = frmJackets.chkShoulderPlacket

            ' LPockets takes eleven buttons, 0 to 10, so it needs an upper bound of at least 10.
            LPockets(0) = frmJackets.optLPocket0
            LPockets(1) = frmJackets.optLPocket1
            LPockets(2) = frmJackets.optLPocket2
            LPockets(3) = frmJackets.optLPocket3
            LPockets(4) = frmJackets.optLPocket4
            LPockets(5) = frmJackets.optLPocket5
            LPockets(6) = frmJackets.optLPocket6
            LPockets(7) = frmJackets.optLPocket7
            LPockets(8) = frmJackets.optLPocket8
            LPockets(9) = frmJackets.optLPocket9
            LPockets(10) = frmJackets.optLPocket10

            chkFWaistPleats = frmJackets.chkFWaistPleats
            chkBWaistPleats = frmJackets.chkBWaistPleats

            FTorsoDartBtns(0) = frmJackets.optFTorsoDarts0
            FTorsoDartBtns(1) = frmJackets.optFTorsoDarts1

            BTorsoDartBtns(0) = frmJackets.optBTorsoDarts0
            BTorsoDartBtns(1) = frmJackets.optBTorsoDarts1

            ' HemBtns is zero-based, 0 to 9, while HemShapeBtns after it is one-based, 1 to 9.
            ' Both match the name suffix, but a loop written for one range misses index 0 or
            ' reaches an unset slot in the other.
            HemBtns(0) = frmJackets.optHem0
            HemBtns(1) = frmJackets.optHem1
            HemBtns(2) = frmJackets.optHem2
            HemBtns(3) = frmJackets.optHem3
            HemBtns(4) = frmJackets.optHem4
            HemBtns(5) = frmJackets.optHem5
            HemBtns(6) = frmJackets.optHem6
            HemBtns(7) = frmJackets.optHem7
            HemBtns(8) = frmJackets.optHem8
            HemBtns(9) = frmJackets.optHem9

            HemShapeBtns(1) = frmJackets.optHemShape1
            HemShapeBtns(2) = frmJackets.optHemShape2
            HemShapeBtns(3) = frmJackets.optHemShape3
            HemShapeBtns(4) = frmJackets.optHemShape4
            HemShapeBtns(5) = frmJackets.optHemShape5
            HemShapeBtns(6) = frmJackets.optHemShape6
            HemShapeBtns(7) = frmJackets.optHemShape7
            HemShapeBtns(8) = frmJackets.optHemShape8
            HemShapeBtns(9) = frmJackets.optHemShape9

            YokeStyleBtns(1) = frmJackets.optYokeStyle1
            YokeStyleBtns(2) = frmJackets.optYokeStyle2
            YokeStyleBtns(3) = frmJackets.optYokeStyle3
            YokeStyleBtns(4) = frmJackets.optYokeStyle4

            YokeSeamBtns(1) = frmJackets.optYokeSeam1
            YokeSeamBtns(2) = frmJackets.optYokeSeam2
            YokeSeamBtns(3) = frmJackets.optYokeSeam3
            YokeSeamBtns(4) = frmJackets.optYokeSeam4
            YokeSeamBtns(5) = frmJackets.optYokeSeam5

            GodetStyleBtns(1) = frmJackets.optGodetStyle1
            GodetStyleBtns(2) = frmJackets.optGodetStyle2
            GodetStyleBtns(3) = frmJackets.optGodetStyle3

            MidriffBtns(1) = frmJackets.optMidriffStyle1
            MidriffBtns(2) = frmJackets.optMidriffStyle2
            MidriffBtns(3) = frmJackets.optMidriffStyle3
            MidriffBtns(4) = frmJackets.optMidriffStyle4

            WaistFitBtns(1) = frmJackets.optWaistFit1
            WaistFitBtns(2) = frmJackets.optWaistFit2
            WaistFitBtns(3) = frmJackets.optWaistFit3

            ' JacketLengthBtns is filled from the form's optSheathLength1 to optSheathLength6, so
            ' the variable and the controls go by different names for this group.
            JacketLengthBtns(1) = frmJackets.optSheathLength1
            JacketLengthBtns(2) = frmJackets.optSheathLength2
            JacketLengthBtns(3) = frmJackets.optSheathLength3
            JacketLengthBtns(4) = frmJackets.optSheathLength4
            JacketLengthBtns(5) = frmJackets.optSheathLength5
            JacketLengthBtns(6) = frmJackets.optSheathLength6

            lblCapEase = frmJackets.lblCapEase

            chkFYoke = frmJackets.chkFYoke
            chkBYoke = frmJackets.chkBYoke
            cmbYokeGathers = frmJackets.cmbYokeGathers

            ' cmbPocket, cmbPocketWidth and cmbPocketHeight are parallel arrays over pocket slots
            ' 1 to 8. The same index in each gives the combo boxes for one pocket; for example,
            ' index 3 pairs cmbPocket3 with cmbPktWidth3 and cmbPktHeight3.
            cmbPocket(1) = frmJackets.cmbPocket1
            cmbPocket(2) = frmJackets.cmbPocket2
            cmbPocket(3) = frmJackets.cmbPocket3
            cmbPocket(4) = frmJackets.cmbPocket4
            cmbPocket(5) = frmJackets.cmbPocket5
            cmbPocket(6) = frmJackets.cmbPocket6
            cmbPocket(7) = frmJackets.cmbPocket7
            cmbPocket(8) = frmJackets.cmbPocket8

            ' Width and height are assigned in pairs per slot. A failure at either one stops the
            ' filling there, leaving both arrays unset for the later slots.
            cmbPocketWidth(1) = frmJackets.cmbPktWidth1
            cmbPocketHeight(1) = frmJackets.cmbPktHeight1
            cmbPocketWidth(2) = frmJackets.cmbPktWidth2
            cmbPocketHeight(2) = frmJackets.cmbPktHeight2
            cmbPocketWidth(3) = frmJackets.cmbPktWidth3
            cmbPocketHeight(3) = frmJackets.cmbPktHeight3
            cmbPocketWidth(4) = frmJackets.cmbPktWidth4
            cmbPocketHeight(4) = frmJackets.cmbPktHeight4
            cmbPocketWidth(5) = frmJackets.cmbPktWidth5
            cmbPocketHeight(5) = frmJackets.cmbPktHeight5
            cmbPocketWidth(6) = frmJackets.cmbPktWidth6
            cmbPocketHeight(6) = frmJackets.cmbPktHeight6
            cmbPocketWidth(7) = frmJackets.cmbPktWidth7
            cmbPocketHeight(7) = frmJackets.cmbPktHeight7
            cmbPocketWidth(8) = frmJackets.cmbPktWidth8
            cmbPocketHeight(8) = frmJackets.cmbPktHeight8

            ' The neckline spin edits and reset buttons come in front and back sets, one spin edit
            ' per direction, and are kept as single variables.
            seBNeckUpDown = frmJackets.seBNeckUpDown
            seBNeckLeftRight = frmJackets.seBNeckLeftRight
            seFNeckUpDown = frmJackets.seFNeckUpDown
            seFNeckLeftRight = frmJackets.seFNeckLeftRight
            btnFNeckReset = frmJackets.btnFNeckReset
            btnBNeckReset = frmJackets.btnBNeckReset

            ' The armhole spin edits and reset buttons follow the same front and back, up-down and
            ' left-right pattern as the neckline ones.
            seBArmUpDown = frmJackets.seBArmUpDown
            seBArmLeftRight = frmJackets.seBArmLeftRight
            seFArmUpDown = frmJackets.seFArmUpDown
            seFArmLeftRight = frmJackets.seFArmLeftRight
            btnFArmReset = frmJackets.btnFArmReset
            btnBArmReset = frmJackets.btnBArmReset

        Catch ex As Exception
            ' GetCurrentMethod().Name yields LoadJacketControlArrays, so the error report names
            ' this method without a hard-coded string that would go stale if the method were
            ' renamed.
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            ' GeneralError receives the method name and the exception. The exception does not
            ' propagate, so a caller sees a normal return even when some assignments were skipped.
            GeneralError(sProcName, ex)
        End Try
    End Sub

End Module
