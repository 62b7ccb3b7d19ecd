' Points the module's shared control variables and control arrays at the live controls on
' frmDresses, so other code can reach the dress screen's widgets through this module and walk
' groups of option buttons by number. LoadDressControlArrays does the whole job as one long run of
' reference assignments inside a single Try block. The variables it fills are shared state, so
' anything that reads them relies on this method having run first. Each array slot is keyed to the
' number at the end of the control's name, and some slots in between are left unassigned. A
' further block of slots and fields is filled only when the VELROVEX compilation symbol is not
' defined.
Partial Module modVELSANIAControlArrays

    ''' <summary>
    ''' Only copies references and changes no control's state, so calling it again just rebinds the
    ''' same variables. Callers need frmDresses and its controls to exist before the call, and
    ''' should make the call before any code that reads these module variables or arrays.
    ''' </summary>
    Friend Sub LoadDressControlArrays()
        ' All the assignments share one Try block. If any one of them throws, every assignment
        ' after it is skipped while the earlier ones stay in place, so a failure partway through
        ' leaves the module only partly bound.
        Try
            ' Most variables take the same name as their control on the form. Where the two names
            ' differ (for example lstSleeveCuffStyles from lstSleeveCuffs), a search for one name
            ' will not find the other.
            lstMainStyles = frmDresses.lstMainStyles
            lstFNeckStyles = frmDresses.lstFNeckStyles
            lstSleeveStyles = frmDresses.lstSleeveStyles
            lstSleeveCuffStyles = frmDresses.lstSleeveCuffs
            lstCollarStyles = frmDresses.lstCollarStyles
            lstSkirtStyles = frmDresses.lstSkirtStyles
            ' From here to the end of the plain fields, each line binds exactly one scalar module
            ' variable. None of them is an array, so these lines cannot fail on an index.
            chkSort = frmDresses.chkSort
            tbHome = frmDresses.tbHome
            tbCharts = frmDresses.tbCharts
            tbDefaults = frmDresses.tbDefaults
            tbSave = frmDresses.tbSave
            tbPrint = frmDresses.tbPrint
            tbGuideSheet = frmDresses.tbGuideSheet
            tbSloper = frmDresses.tbSloper
            tbHelp = frmDresses.tbHelp
            tbZoomAll = frmDresses.tbZoomAll
            tbZoomWin = frmDresses.tbZoomWin
            tbFullScreen = frmDresses.tbFullScreen
            tbEase = frmDresses.tbEase
            tbDecimal = frmDresses.tbDecimal
            ' CAD1, CAD2 and CAD3 are only copied across here. This method shows nothing else
            ' about them.
            CAD1 = frmDresses.CAD1
            CAD2 = frmDresses.CAD2
            CAD3 = frmDresses.CAD3
            rtfSummary = frmDresses.rtfSummary
            rtfDimensions = frmDresses.rtfDimensions
            rtfDefaults = frmDresses.rtfDefaults
            cmbStretch = frmDresses.cmbStretch
            cmbZipperType = frmDresses.cmbZipperType
            cmbFNeckDepth = frmDresses.cmbFNeckDepth
            cmbBNeckDepth = frmDresses.cmbBNeckDepth
            cmbNeckPoint = frmDresses.cmbNeckPoint
            cmbNeckWidth = frmDresses.cmbNeckWidth
            cmbButton = frmDresses.cmbButton
            cmbShoulderDartPos = frmDresses.cmbShoulderDartPos
            cmbFLDartLength = frmDresses.cmbFLDartLength
            cmbBLDartLength = frmDresses.cmbBLDartLength
            cmbFUDartLength = frmDresses.cmbFUDartLength
            cmbBUDartLength = frmDresses.cmbBUDartLength
            ' Both torso dart position variables take controls whose names end in "Pos" rather
            ' than "Position".
            cmbFTorsoDartPosition = frmDresses.cmbFTorsoDartPos
            cmbBTorsoDartPosition = frmDresses.cmbBTorsoDartPos
            cmbSideArmPoint = frmDresses.cmbSideArmPoint
            cmbShoulderLength = frmDresses.cmbShoulderLength
            cmbShoulderPoint = frmDresses.cmbShoulderPoint
            cmbShoulderHeight = frmDresses.cmbShoulderHeight
            cmbArmhole = frmDresses.cmbArmhole
            cmbFYokeDepth = frmDresses.cmbFYokeDepth
            cmbBYokeDepth = frmDresses.cmbBYokeDepth
            cmbCfWaistDepth = frmDresses.cmbCfWaistDepth
            cmbCbWaistDepth = frmDresses.cmbCbWaistDepth
            cmbLength = frmDresses.cmbLength
            cmbSkirtLength = frmDresses.cmbSkirtLength
            cmbHipDepth = frmDresses.cmbHipDepth
            cmbLPocketHeight = frmDresses.cmbLPocketHeight
            cmbPktDepth = frmDresses.cmbPktDepth
            cmbPktOpen = frmDresses.cmbPktOpen
            cmbPktBag = frmDresses.cmbPktBag
            cmbSleeveHemCir = frmDresses.cmbSleeveHemCir
            cmbSleeveCuffWidth = frmDresses.cmbSleeveCuffWidth
            cmbSleeveCuffLength = frmDresses.cmbSleeveCuffLength
            cmbSleeveCapHeight = frmDresses.cmbSleeveCapHeight
            cmbSleeveLength = frmDresses.cmbSleeveLength
            cmbSleeveHemWidth = frmDresses.cmbSleeveHemWidth
            cmbSleeveGathers = frmDresses.cmbSleeveGathers
            cmbSleeveFlare = frmDresses.cmbSleeveFlare
            ' cmbSleeveElbowCir is bound to the form's cmbSleeveElbow, whose name has no "Cir"
            ' suffix.
            cmbSleeveElbowCir = frmDresses.cmbSleeveElbow
            cmbSleeveElbowDepth = frmDresses.cmbSleeveElbowDepth
            cmbSleevePleatWidth = frmDresses.cmbSleevePleatWidth
            cmbCollar = frmDresses.cmbCollar
            cmbCollarBandWidth = frmDresses.cmbCollarBandWidth
            cmbCollarBandHeight = frmDresses.cmbCollarBandHeight
            cmbCollarPoints = frmDresses.cmbCollarPoints
            cmbCollarSpread = frmDresses.cmbCollarSpread
            cmbNotchWidth = frmDresses.cmbNotchWidth
            cmbNotchDepth = frmDresses.cmbNotchDepth
            cmbNotchPoint = frmDresses.cmbNotchPoint
            cmbLapelAngle = frmDresses.cmbLapelAngle
            cmbLapelWidth = frmDresses.cmbLapelWidth
            cmbPeakDepth = frmDresses.cmbPeakDepth
            cmbNotchAngle = frmDresses.cmbNotchAngle
            cmbCfExtension = frmDresses.cmbCfExtension
            cmbCbExtension = frmDresses.cmbCbExtension
            cmbFlare = frmDresses.cmbFlare
            cmbFlareDepth = frmDresses.cmbFlareDepth
            cmbGodetHeight = frmDresses.cmbGodetHeight
            cmbGodetWidth = frmDresses.cmbGodetWidth
            cmbRuffleWidth = frmDresses.cmbRuffleWidth
            cmbRuffleGathers = frmDresses.cmbRuffleGathers
            cmbFHemDepth = frmDresses.cmbFHemDepth
            cmbPleatWidth = frmDresses.cmbPleatWidth
            cmbNumPleats = frmDresses.cmbNumPleats
            cmbSkirtGathers = frmDresses.cmbSkirtGathers
            cmbLYokeDepth = frmDresses.cmbLYokeDepth
            cmbKickPleat = frmDresses.cmbKickPleat
            cmbBlousing = frmDresses.cmbBlousing
            cmbRaiseWaist = frmDresses.cmbRaiseWaist
            ' The box and kick pleat checkboxes are single fields, not array slots. The side one,
            ' chkSfBoxPleat, comes from chkSFPleat.
            chkCfBoxPleat = frmDresses.chkCfBoxPleat
            chkCbBoxPleat = frmDresses.chkCbBoxPleat
            chkFKickPleat = frmDresses.chkFKickPleat
            chkBKickPleat = frmDresses.chkBKickPleat
            chkSfBoxPleat = frmDresses.chkSFPleat
            cmbChestEase = frmDresses.cmbChestEase
            cmbWaistEase = frmDresses.cmbWaistEase
            cmbHipEase = frmDresses.cmbHipEase
            cmbSeams = frmDresses.cmbSeams
            cmbFacings = frmDresses.cmbFacings
            ' cmbHemWidth is bound to the form's cmbHem, which is a different name from the
            ' variable.
            cmbHemWidth = frmDresses.cmbHem
            ' The numbered arrays begin here. The slot index always equals the trailing digit of
            ' the control's name, so optBodLength3 goes into ULengthBtns(3). Each array must
            ' already exist and reach its highest index used below. Otherwise the language raises
            ' an exception, and the Catch ends the method.
            ULengthBtns(1) = frmDresses.optBodLength1
            ULengthBtns(2) = frmDresses.optBodLength2
            ULengthBtns(3) = frmDresses.optBodLength3
            ULengthBtns(4) = frmDresses.optBodLength4
            ' Slot 0 is filled after slots 1 to 4. Because only references are stored, this order
            ' makes no difference to the result.
            ULengthBtns(0) = frmDresses.optBodLength0

            ' SkirtYokeBtns starts at index 1. Slot 0 is never assigned in this method, so code
            ' that walks the array from 0 meets an entry this method did not set.
            SkirtYokeBtns(1) = frmDresses.optSkirtYoke1
            SkirtYokeBtns(2) = frmDresses.optSkirtYoke2
            SkirtYokeBtns(3) = frmDresses.optSkirtYoke3
            SkirtYokeBtns(4) = frmDresses.optSkirtYoke4
            SkirtYokeBtns(5) = frmDresses.optSkirtYoke5
            SkirtYokeBtns(6) = frmDresses.optSkirtYoke6
            SkirtYokeBtns(7) = frmDresses.optSkirtYoke7

            ' Flounce, tier, gore, wrap shape and skirt length groups all start at index 1. Their
            ' top indices are 5, 3, 2, 6 and 5.
            SkirtFlounceBtns(1) = frmDresses.optFlounce1
            SkirtFlounceBtns(2) = frmDresses.optFlounce2
            SkirtFlounceBtns(3) = frmDresses.optFlounce3
            SkirtFlounceBtns(4) = frmDresses.optFlounce4
            SkirtFlounceBtns(5) = frmDresses.optFlounce5

            TierBtns(1) = frmDresses.optTiers1
            TierBtns(2) = frmDresses.optTiers2
            TierBtns(3) = frmDresses.optTiers3

            GoreBtns(1) = frmDresses.optGores1
            GoreBtns(2) = frmDresses.optGores2

            WrapShapeBtns(1) = frmDresses.optWrapShape1
            WrapShapeBtns(2) = frmDresses.optWrapShape2
            WrapShapeBtns(3) = frmDresses.optWrapShape3
            WrapShapeBtns(4) = frmDresses.optWrapShape4
            WrapShapeBtns(5) = frmDresses.optWrapShape5
            WrapShapeBtns(6) = frmDresses.optWrapShape6

            SkirtLengthBtns(1) = frmDresses.optSkirtLength1
            SkirtLengthBtns(2) = frmDresses.optSkirtLength2
            SkirtLengthBtns(3) = frmDresses.optSkirtLength3
            SkirtLengthBtns(4) = frmDresses.optSkirtLength4
            SkirtLengthBtns(5) = frmDresses.optSkirtLength5

            ' BNeckBtns fills slots 1 to 9 and then jumps to 14. Slots 10 to 13 are not assigned
            ' in this method, yet the array still needs an upper bound of at least 14.
            BNeckBtns(1) = frmDresses.optBNeck1
            BNeckBtns(2) = frmDresses.optBNeck2
            BNeckBtns(3) = frmDresses.optBNeck3
            BNeckBtns(4) = frmDresses.optBNeck4
            BNeckBtns(5) = frmDresses.optBNeck5
            BNeckBtns(6) = frmDresses.optBNeck6
            BNeckBtns(7) = frmDresses.optBNeck7
            BNeckBtns(8) = frmDresses.optBNeck8
            BNeckBtns(9) = frmDresses.optBNeck9
            ' This is the slot that sets BNeckBtns' minimum size. With an upper bound of 13, for
            ' example, this line would throw, and every binding from UClosureBtns onward would be
            ' skipped.
            BNeckBtns(14) = frmDresses.optBNeck14

            ' UClosureBtns fills slots 0 to 8 and then 17, leaving 9 to 16 unassigned here. The
            ' array therefore needs an upper bound of at least 17.
            UClosureBtns(0) = frmDresses.optClosure0
            UClosureBtns(1) = frmDresses.optClosure1
            UClosureBtns(2) = frmDresses.optClosure2
            UClosureBtns(3) = frmDresses.optClosure3
            UClosureBtns(4) = frmDresses.optClosure4
            UClosureBtns(5) = frmDresses.optClosure5
            UClosureBtns(6) = frmDresses.optClosure6
            UClosureBtns(7) = frmDresses.optClosure7
            UClosureBtns(8) = frmDresses.optClosure8
            UClosureBtns(17) = frmDresses.optClosure17

            ' BClosureBtns, UFDartBtns and UBDartBtns start at index 0, unlike the 1-based groups
            ' above.
            BClosureBtns(0) = frmDresses.optBClosure0
            BClosureBtns(1) = frmDresses.optBClosure1
            BClosureBtns(2) = frmDresses.optBClosure2
            BClosureBtns(3) = frmDresses.optBClosure3
            BClosureBtns(4) = frmDresses.optBClosure4

            ' Only slots 0 to 2 of UFDartBtns are filled here. Slots 4 to 13 are filled in the
            ' conditional block at the end, and slot 3 is not assigned anywhere in this method.
            UFDartBtns(0) = frmDresses.optFDarts0
            UFDartBtns(1) = frmDresses.optFDarts1
            UFDartBtns(2) = frmDresses.optFDarts2

            UBDartBtns(0) = frmDresses.optBDarts0
            UBDartBtns(1) = frmDresses.optBDarts1
            UBDartBtns(2) = frmDresses.optBDarts2

            ' The yoke checkboxes and the yoke gathers combo sit between the dart arrays and the
            ' yoke style arrays. They are plain fields, so an index error cannot hit them.
            chkFYoke = frmDresses.chkFYoke
            chkBYoke = frmDresses.chkBYoke
            cmbYokeGathers = frmDresses.cmbYokeGathers

            ' Yoke style runs from 1 to 4 and yoke seam from 1 to 5. Slot 0 of each is left
            ' unassigned.
            YokeStyleBtns(1) = frmDresses.optYokeStyle1
            YokeStyleBtns(2) = frmDresses.optYokeStyle2
            YokeStyleBtns(3) = frmDresses.optYokeStyle3
            YokeStyleBtns(4) = frmDresses.optYokeStyle4

            YokeSeamBtns(1) = frmDresses.optYokeSeam1
            YokeSeamBtns(2) = frmDresses.optYokeSeam2
            YokeSeamBtns(3) = frmDresses.optYokeSeam3
            YokeSeamBtns(4) = frmDresses.optYokeSeam4
            YokeSeamBtns(5) = frmDresses.optYokeSeam5

            ' Circle and hem sweep groups are both 1-based, with top indices 4 and 3.
            SkirtCircleBtns(1) = frmDresses.optCircle1
            SkirtCircleBtns(2) = frmDresses.optCircle2
            SkirtCircleBtns(3) = frmDresses.optCircle3
            SkirtCircleBtns(4) = frmDresses.optCircle4

            HemSweepBtns(1) = frmDresses.optHemSweep1
            HemSweepBtns(2) = frmDresses.optHemSweep2
            HemSweepBtns(3) = frmDresses.optHemSweep3

            chkCollarBand = frmDresses.chkCollarBand

            ' CollarStyleBtns is filled from controls named optCollarLine, not optCollarStyle.
            CollarStyleBtns(1) = frmDresses.optCollarLine1
            CollarStyleBtns(2) = frmDresses.optCollarLine2
            CollarStyleBtns(3) = frmDresses.optCollarLine3

            ' The shawl notch, notch, roll, lapel shape and lapel groups are all 1-based. Their
            ' top indices are 3, 2, 4, 2 and 3.
            CollarShawlNotchBtns(1) = frmDresses.optShawlNotchType1
            CollarShawlNotchBtns(2) = frmDresses.optShawlNotchType2
            CollarShawlNotchBtns(3) = frmDresses.optShawlNotchType3

            CollarNotchBtns(1) = frmDresses.optNotchType1
            CollarNotchBtns(2) = frmDresses.optNotchType2

            CollarRollBtns(1) = frmDresses.optRollType1
            CollarRollBtns(2) = frmDresses.optRollType2
            CollarRollBtns(3) = frmDresses.optRollType3
            CollarRollBtns(4) = frmDresses.optRollType4

            LapelShapeBtns(1) = frmDresses.optLapelShape1
            LapelShapeBtns(2) = frmDresses.optLapelShape2

            LapelBtns(1) = frmDresses.optLapel1
            LapelBtns(2) = frmDresses.optLapel2
            LapelBtns(3) = frmDresses.optLapel3

            ' The sleeve cap buttons are bound as three separate fields rather than as an array.
            cmdCapReset = frmDresses.cmdCapReset

            cmdCapDown = frmDresses.cmdCapDown
            cmdCapUp = frmDresses.cmdCapUp

            ' SleeveSeamBtns is filled from controls named optUnderarmSeam.
            SleeveSeamBtns(1) = frmDresses.optUnderarmSeam1
            SleeveSeamBtns(2) = frmDresses.optUnderarmSeam2
            SleeveSeamBtns(3) = frmDresses.optUnderarmSeam3
            SleeveSeamBtns(4) = frmDresses.optUnderarmSeam4
            SleeveSeamBtns(5) = frmDresses.optUnderarmSeam5
            SleeveSeamBtns(6) = frmDresses.optUnderarmSeam6

            ' SleeveHemShapeBtns uses slots 1 to 8.
            SleeveHemShapeBtns(1) = frmDresses.optSleeveHemShape1
            SleeveHemShapeBtns(2) = frmDresses.optSleeveHemShape2
            SleeveHemShapeBtns(3) = frmDresses.optSleeveHemShape3
            SleeveHemShapeBtns(4) = frmDresses.optSleeveHemShape4
            SleeveHemShapeBtns(5) = frmDresses.optSleeveHemShape5
            SleeveHemShapeBtns(6) = frmDresses.optSleeveHemShape6
            SleeveHemShapeBtns(7) = frmDresses.optSleeveHemShape7
            SleeveHemShapeBtns(8) = frmDresses.optSleeveHemShape8

            ' Sleeve length runs from 1 to 4 and sleeve godet from 1 to 3. SleevePlacketBtns,
            ' below, starts at 0 instead.
            SleeveLengthBtns(1) = frmDresses.optSlvLength1
            SleeveLengthBtns(2) = frmDresses.optSlvLength2
            SleeveLengthBtns(3) = frmDresses.optSlvLength3
            SleeveLengthBtns(4) = frmDresses.optSlvLength4

            SleeveGodetBtns(1) = frmDresses.optSleeveGodet1
            SleeveGodetBtns(2) = frmDresses.optSleeveGodet2
            SleeveGodetBtns(3) = frmDresses.optSleeveGodet3

            SleevePlacketBtns(0) = frmDresses.optPlacket0
            SleevePlacketBtns(1) = frmDresses.optPlacket1
            SleevePlacketBtns(2) = frmDresses.optPlacket2

            ' chkDetachableSleeve is bound to the form's chkDetachable, whose name is shorter than
            ' the variable's.
            chkSleeveGusset = frmDresses.chkSleeveGusset
            chkDetachableSleeve = frmDresses.chkDetachable
            chkShoulderPlacket = frmDresses.chkShoulderPlacket

            ' LPockets holds option buttons named optLPocket. It uses every slot from 0 to 10, so
            ' its upper bound must be at least 10.
            LPockets(0) = frmDresses.optLPocket0
            LPockets(1) = frmDresses.optLPocket1
            LPockets(2) = frmDresses.optLPocket2
            LPockets(3) = frmDresses.optLPocket3
            LPockets(4) = frmDresses.optLPocket4
            LPockets(5) = frmDresses.optLPocket5
            LPockets(6) = frmDresses.optLPocket6
            LPockets(7) = frmDresses.optLPocket7
            LPockets(8) = frmDresses.optLPocket8
            LPockets(9) = frmDresses.optLPocket9
            LPockets(10) = frmDresses.optLPocket10

            chkFWaistPleats = frmDresses.chkFWaistPleats
            chkBWaistPleats = frmDresses.chkBWaistPleats

            ' The torso dart arrays get only slots 0 and 1 here. Slots 2 to 4 of each are filled
            ' in the conditional block at the end.
            FTorsoDartBtns(0) = frmDresses.optFTorsoDarts0
            FTorsoDartBtns(1) = frmDresses.optFTorsoDarts1
            BTorsoDartBtns(0) = frmDresses.optBTorsoDarts0
            BTorsoDartBtns(1) = frmDresses.optBTorsoDarts1
            ' The front and back waist dart arrays each use slots 0 to 3.
            FWaistDartBtns(0) = frmDresses.optFWaistDarts0
            FWaistDartBtns(1) = frmDresses.optFWaistDarts1
            FWaistDartBtns(2) = frmDresses.optFWaistDarts2
            FWaistDartBtns(3) = frmDresses.optFWaistDarts3

            BWaistDartBtns(0) = frmDresses.optBWaistDarts0
            BWaistDartBtns(1) = frmDresses.optBWaistDarts1
            BWaistDartBtns(2) = frmDresses.optBWaistDarts2
            BWaistDartBtns(3) = frmDresses.optBWaistDarts3

            ' HemBtns uses every slot from 0 to 9, so its upper bound must be at least 9.
            HemBtns(0) = frmDresses.optHem0
            HemBtns(1) = frmDresses.optHem1
            HemBtns(2) = frmDresses.optHem2
            HemBtns(3) = frmDresses.optHem3
            HemBtns(4) = frmDresses.optHem4
            HemBtns(5) = frmDresses.optHem5
            HemBtns(6) = frmDresses.optHem6
            HemBtns(7) = frmDresses.optHem7
            HemBtns(8) = frmDresses.optHem8

            HemBtns(9) = frmDresses.optHem9

            ' HemShapeBtns is 1-based and runs to 9, so it shares HemBtns' minimum bound but
            ' leaves its slot 0 unset.
            HemShapeBtns(1) = frmDresses.optHemShape1
            HemShapeBtns(2) = frmDresses.optHemShape2
            HemShapeBtns(3) = frmDresses.optHemShape3
            HemShapeBtns(4) = frmDresses.optHemShape4
            HemShapeBtns(5) = frmDresses.optHemShape5
            HemShapeBtns(6) = frmDresses.optHemShape6
            HemShapeBtns(7) = frmDresses.optHemShape7
            HemShapeBtns(8) = frmDresses.optHemShape8
            HemShapeBtns(9) = frmDresses.optHemShape9

            ' The godet style and waist fit groups are 1-based with three slots each.
            GodetStyleBtns(1) = frmDresses.optGodetStyle1
            GodetStyleBtns(2) = frmDresses.optGodetStyle2
            GodetStyleBtns(3) = frmDresses.optGodetStyle3

            WaistFitBtns(1) = frmDresses.optWaistFit1
            WaistFitBtns(2) = frmDresses.optWaistFit2
            WaistFitBtns(3) = frmDresses.optWaistFit3

            ' FWaistShapeBtns and BWaistShapeBtns are filled from controls named optFWaistStyle
            ' and optBWaistStyle.
            FWaistShapeBtns(1) = frmDresses.optFWaistStyle1
            FWaistShapeBtns(2) = frmDresses.optFWaistStyle2
            FWaistShapeBtns(3) = frmDresses.optFWaistStyle3

            BWaistShapeBtns(1) = frmDresses.optBWaistStyle1
            BWaistShapeBtns(2) = frmDresses.optBWaistStyle2
            BWaistShapeBtns(3) = frmDresses.optBWaistStyle3

            lblCapEase = frmDresses.lblCapEase

            ' cmbPocket, cmbPocketWidth and cmbPocketHeight all use slots 1 to 8, so a single
            ' index picks out one pocket's combo, width and height together. Slot 0 of each is
            ' left unassigned.
            cmbPocket(1) = frmDresses.cmbPocket1
            cmbPocket(2) = frmDresses.cmbPocket2
            cmbPocket(3) = frmDresses.cmbPocket3
            cmbPocket(4) = frmDresses.cmbPocket4
            cmbPocket(5) = frmDresses.cmbPocket5
            cmbPocket(6) = frmDresses.cmbPocket6
            cmbPocket(7) = frmDresses.cmbPocket7
            cmbPocket(8) = frmDresses.cmbPocket8

            ' Width and height are assigned in interleaved pairs per index. On the form these
            ' controls are named cmbPktWidth and cmbPktHeight.
            cmbPocketWidth(1) = frmDresses.cmbPktWidth1
            cmbPocketHeight(1) = frmDresses.cmbPktHeight1
            cmbPocketWidth(2) = frmDresses.cmbPktWidth2
            cmbPocketHeight(2) = frmDresses.cmbPktHeight2
            cmbPocketWidth(3) = frmDresses.cmbPktWidth3
            cmbPocketHeight(3) = frmDresses.cmbPktHeight3
            cmbPocketWidth(4) = frmDresses.cmbPktWidth4
            cmbPocketHeight(4) = frmDresses.cmbPktHeight4
            cmbPocketWidth(5) = frmDresses.cmbPktWidth5
            cmbPocketHeight(5) = frmDresses.cmbPktHeight5
            cmbPocketWidth(6) = frmDresses.cmbPktWidth6
            cmbPocketHeight(6) = frmDresses.cmbPktHeight6
            cmbPocketWidth(7) = frmDresses.cmbPktWidth7
            cmbPocketHeight(7) = frmDresses.cmbPktHeight7
            cmbPocketWidth(8) = frmDresses.cmbPktWidth8
            cmbPocketHeight(8) = frmDresses.cmbPktHeight8

            ' The neck and armhole adjusters and their reset buttons are single fields. They come
            ' after every array assignment above, so an index failure earlier in the method leaves
            ' them unbound.
            seBNeckUpDown = frmDresses.seBNeckUpDown
            seBNeckLeftRight = frmDresses.seBNeckLeftRight
            seFNeckUpDown = frmDresses.seFNeckUpDown
            seFNeckLeftRight = frmDresses.seFNeckLeftRight
            btnFNeckReset = frmDresses.btnFNeckReset
            btnBNeckReset = frmDresses.btnBNeckReset
            seBArmUpDown = frmDresses.seBArmUpDown
            seBArmLeftRight = frmDresses.seBArmLeftRight
            seFArmUpDown = frmDresses.seFArmUpDown
            seFArmLeftRight = frmDresses.seFArmLeftRight
            btnFArmReset = frmDresses.btnFArmReset
            btnBArmReset = frmDresses.btnBArmReset


#If Not VELROVEX Then
            ' The controls 007's knit code drives (added in AddKnitControls; 013 links this file with forms of its own).
            UFDartBtns(4) = frmDresses.optFDarts4
            ' Compiled only when VELROVEX is not defined, and run last. With the symbol defined,
            ' none of these slots or fields is assigned by this method. Without it, UFDartBtns
            ' needs an upper bound of at least 13.
            UFDartBtns(5) = frmDresses.optFDarts5
            UFDartBtns(6) = frmDresses.optFDarts6
            UFDartBtns(7) = frmDresses.optFDarts7
            UFDartBtns(8) = frmDresses.optFDarts8
            UFDartBtns(9) = frmDresses.optFDarts9
            UFDartBtns(10) = frmDresses.optFDarts10
            UFDartBtns(11) = frmDresses.optFDarts11
            UFDartBtns(12) = frmDresses.optFDarts12
            UFDartBtns(13) = frmDresses.optFDarts13
            ' These two lines extend UBDartBtns to slot 4, following slots 0 to 2 above. That
            ' means the array needs an upper bound of at least 4 in this build.
            UBDartBtns(3) = frmDresses.optBDarts3
            UBDartBtns(4) = frmDresses.optBDarts4
            ' These lines extend both torso dart arrays from slots 0 and 1 up to slot 4.
            FTorsoDartBtns(2) = frmDresses.optFTorsoDarts2
            FTorsoDartBtns(3) = frmDresses.optFTorsoDarts3
            FTorsoDartBtns(4) = frmDresses.optFTorsoDarts4
            BTorsoDartBtns(2) = frmDresses.optBTorsoDarts2
            BTorsoDartBtns(3) = frmDresses.optBTorsoDarts3
            BTorsoDartBtns(4) = frmDresses.optBTorsoDarts4
            ' PanelStyleBtns starts at index 0, while InsetPanelBtns starts at 1.
            PanelStyleBtns(0) = frmDresses.optPanelStyle0
            PanelStyleBtns(1) = frmDresses.optPanelStyle1
            PanelStyleBtns(2) = frmDresses.optPanelStyle2
            InsetPanelBtns(1) = frmDresses.optInsetPanel1
            InsetPanelBtns(2) = frmDresses.optInsetPanel2
            chkRuching = frmDresses.chkRuching
            ' TrainStyleBtns starts at 0, while the train hem and train waist groups start at 1.
            ' Each has three slots.
            TrainStyleBtns(0) = frmDresses.optTrain0
            TrainStyleBtns(1) = frmDresses.optTrain1
            TrainStyleBtns(2) = frmDresses.optTrain2
            TrainHemBtns(1) = frmDresses.optTrainHem1
            TrainHemBtns(2) = frmDresses.optTrainHem2
            TrainHemBtns(3) = frmDresses.optTrainHem3
            TrainWaistBtns(1) = frmDresses.optTrainWaist1
            TrainWaistBtns(2) = frmDresses.optTrainWaist2
            TrainWaistBtns(3) = frmDresses.optTrainWaist3
            ' These plain fields are bound only in this conditional build. With VELROVEX defined
            ' they are not touched by this method.
            lstBNeckStyles = frmDresses.lstBNeckStyles
            cmbSideWaistPoint = frmDresses.cmbSideWaistPoint
            cmbSideHipPoint = frmDresses.cmbSideHipPoint
            cmbDartOverride = frmDresses.cmbDartOverride
            cmbDartPtVert = frmDresses.cmbDartPtVert
            cmbDartPtHorz = frmDresses.cmbDartPtHorz
            cmbBustCupAdj = frmDresses.cmbBustCupAdj
#End If
        Catch ex As Exception

            ' Reflection supplies this method's own name as a string, so the error report names
            ' the routine without a hard-coded literal.
            Dim strProc As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            ' The handler passes the exception on to GeneralError and does not rethrow it. The
            ' caller therefore gets no sign of failure and carries on with a partly bound module.
            GeneralError(strProc, ex)
            Exit Sub

        End Try
    End Sub

End Module
