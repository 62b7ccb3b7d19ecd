' Points a set of shared variables and indexed button arrays at the controls of the jumpsuit form,
' so that code written against those shared names acts on the jumpsuit screen.
' LoadJumpsuitControlArrays is one straight run of reference assignments with no branches. Single
' controls go to variables, and each numbered option-button or pocket group goes into an array
' slot equal to the number at the end of the control's name. The arrays must already exist and be
' large enough before the call, and the call must come before anything reads these names for this
' screen. Any exception halts the run partway and is handed to GeneralError.
Partial Module modVELSANIAControlArrays

    ''' <summary>
    ''' Every target receives a reference to a control object, not a copy of its state, so reading a
    ''' shared variable afterwards reads the live control on this form. If the form object is
    ''' replaced, the variables keep pointing at the old controls until this routine runs again. A
    ''' repeated call simply overwrites the same variables and slots.
    ''' </summary>
    Friend Sub LoadJumpsuitControlArrays()
        ' The whole body sits in one Try, so the first statement that fails ends the routine.
        ' Variables assigned before it are already bound to this form, and those after it keep
        ' whatever they held before the call.
        Try
            ' The shared names do not always match the form's control names. Here
            ' lstSleeveCuffStyles takes lstSleeveCuffs, and several later targets differ in the
            ' same way, so a search for a shared name on the form can come up empty.
            lstMainStyles = frmJumpsuits.lstMainStyles
            lstFNeckStyles = frmJumpsuits.lstFNeckStyles
            lstSleeveStyles = frmJumpsuits.lstSleeveStyles
            lstSleeveCuffStyles = frmJumpsuits.lstSleeveCuffs
            lstCollarStyles = frmJumpsuits.lstCollarStyles

            chkSort = frmJumpsuits.chkSort

            ' The toolbar items keep identical names on both sides, so each tb variable becomes
            ' the jumpsuit form's own item.
            tbHome = frmJumpsuits.tbHome
            tbCharts = frmJumpsuits.tbCharts
            tbDefaults = frmJumpsuits.tbDefaults
            tbSave = frmJumpsuits.tbSave
            tbPrint = frmJumpsuits.tbPrint
            tbGuideSheet = frmJumpsuits.tbGuideSheet
            tbSloper = frmJumpsuits.tbSloper
            tbHelp = frmJumpsuits.tbHelp
            tbZoomAll = frmJumpsuits.tbZoomAll
            tbZoomWin = frmJumpsuits.tbZoomWin
            tbFullScreen = frmJumpsuits.tbFullScreen
            tbEase = frmJumpsuits.tbEase
            tbDecimal = frmJumpsuits.tbDecimal

            ' The three CAD controls are bound one by one rather than through an array, so code
            ' reaches each of them by its own name.
            CAD1 = frmJumpsuits.CAD1
            CAD2 = frmJumpsuits.CAD2
            CAD3 = frmJumpsuits.CAD3

            rtfSummary = frmJumpsuits.rtfSummary
            rtfDimensions = frmJumpsuits.rtfDimensions
            rtfDefaults = frmJumpsuits.rtfDefaults

            cmbStretch = frmJumpsuits.cmbStretch
            cmbZipperType = frmJumpsuits.cmbZipperType

            cmbCrotchWidth = frmJumpsuits.cmbCrotchWidth
            cmbFNeckDepth = frmJumpsuits.cmbFNeckDepth
            cmbBNeckDepth = frmJumpsuits.cmbBNeckDepth
            cmbNeckPoint = frmJumpsuits.cmbNeckPoint
            cmbNeckWidth = frmJumpsuits.cmbNeckWidth
            cmbButton = frmJumpsuits.cmbButton
            cmbShoulderDartPos = frmJumpsuits.cmbShoulderDartPos
            cmbFLDartLength = frmJumpsuits.cmbFLDartLength
            cmbBLDartLength = frmJumpsuits.cmbBLDartLength
            cmbFUDartLength = frmJumpsuits.cmbFUDartLength
            cmbBUDartLength = frmJumpsuits.cmbBUDartLength
            ' The shared names end in Position while the form's controls end in Pos, so the
            ' mapping in these lines is the only link between the two names.
            cmbFTorsoDartPosition = frmJumpsuits.cmbFTorsoDartPos
            cmbBTorsoDartPosition = frmJumpsuits.cmbBTorsoDartPos
            cmbSideArmPoint = frmJumpsuits.cmbSideArmPoint
            cmbShoulderLength = frmJumpsuits.cmbShoulderLength
            cmbShoulderPoint = frmJumpsuits.cmbShoulderPoint
            cmbShoulderHeight = frmJumpsuits.cmbShoulderHeight
            cmbArmhole = frmJumpsuits.cmbArmhole
            cmbCfExtension = frmJumpsuits.cmbCfExtension
            cmbCbExtension = frmJumpsuits.cmbCbExtension
            cmbFYokeDepth = frmJumpsuits.cmbFYokeDepth
            cmbBYokeDepth = frmJumpsuits.cmbBYokeDepth
            cmbLength = frmJumpsuits.cmbLength
            ' cmbPantLength is bound to the same control as cmbLength, so both shared names refer
            ' to one combo box on this form, and a change made through either name shows through
            ' the other.
            cmbPantLength = frmJumpsuits.cmbLength
            cmbHipDepth = frmJumpsuits.cmbHipDepth
            cmbHipShape = frmJumpsuits.cmbHipShape
            cmbKneeDepth = frmJumpsuits.cmbKneeDepth
            cmbFlare = frmJumpsuits.cmbFlare
            ' cmbPantFlare and cmbFlare are likewise two names for the form's single cmbFlare
            ' control.
            cmbPantFlare = frmJumpsuits.cmbFlare
            cmbKneeWidth = frmJumpsuits.cmbKneeWidth
            cmbLPocketHeight = frmJumpsuits.cmbLPocketHeight
            cmbPktDepth = frmJumpsuits.cmbPktDepth
            cmbPktOpen = frmJumpsuits.cmbPktOpen
            cmbPktBag = frmJumpsuits.cmbPktBag
            cmbSleeveHemCir = frmJumpsuits.cmbSleeveHemCir
            cmbSleeveCuffWidth = frmJumpsuits.cmbSleeveCuffWidth
            cmbSleeveCuffLength = frmJumpsuits.cmbSleeveCuffLength
            cmbSleeveCapHeight = frmJumpsuits.cmbSleeveCapHeight
            cmbSleeveLength = frmJumpsuits.cmbSleeveLength
            cmbSleeveHemWidth = frmJumpsuits.cmbSleeveHemWidth
            cmbSleeveGathers = frmJumpsuits.cmbSleeveGathers
            cmbSleeveFlare = frmJumpsuits.cmbSleeveFlare
            ' cmbSleeveElbowCir takes the form's cmbSleeveElbow, one more place where the shared
            ' name and the control name differ.
            cmbSleeveElbowCir = frmJumpsuits.cmbSleeveElbow
            cmbSleeveElbowDepth = frmJumpsuits.cmbSleeveElbowDepth
            cmbSleevePleatWidth = frmJumpsuits.cmbSleevePleatWidth
            cmbCollar = frmJumpsuits.cmbCollar

            cmbCollarBandWidth = frmJumpsuits.cmbCollarBandWidth
            cmbCollarBandHeight = frmJumpsuits.cmbCollarBandHeight
            cmbCollarPoints = frmJumpsuits.cmbCollarPoints
            cmbCollarSpread = frmJumpsuits.cmbCollarSpread

            cmbNotchWidth = frmJumpsuits.cmbNotchWidth
            cmbNotchDepth = frmJumpsuits.cmbNotchDepth
            cmbNotchPoint = frmJumpsuits.cmbNotchPoint
            cmbLapelAngle = frmJumpsuits.cmbLapelAngle
            cmbLapelWidth = frmJumpsuits.cmbLapelWidth
            cmbPeakDepth = frmJumpsuits.cmbPeakDepth
            cmbNotchAngle = frmJumpsuits.cmbNotchAngle
            cmbFCrotchExt = frmJumpsuits.cmbFCrotchExt
            cmbBCrotchExt = frmJumpsuits.cmbBCrotchExt
            cmbGodetHeight = frmJumpsuits.cmbGodetHeight
            cmbGodetWidth = frmJumpsuits.cmbGodetWidth
            cmbRuffleWidth = frmJumpsuits.cmbRuffleWidth
            cmbRuffleGathers = frmJumpsuits.cmbRuffleGathers
            cmbCuffWidth = frmJumpsuits.cmbCuffWidth
            cmbBlousing = frmJumpsuits.cmbBlousing
            cmbRaiseWaist = frmJumpsuits.cmbRaiseWaist
            cmbHemCir = frmJumpsuits.cmbHemCir
            cmbChestEase = frmJumpsuits.cmbChestEase
            cmbWaistEase = frmJumpsuits.cmbWaistEase
            cmbHipEase = frmJumpsuits.cmbHipEase
            cmbCrotchEase = frmJumpsuits.cmbCrotchEase
            cmbSeams = frmJumpsuits.cmbSeams
            cmbFacings = frmJumpsuits.cmbFacings
            ' cmbHemWidth is bound to the control named cmbHem.
            cmbHemWidth = frmJumpsuits.cmbHem

            ' Option-button groups start here. Each group fills its array by the digit in the
            ' control's name, so PantStyleBtns(3) is optPStyle3. Groups numbered from 1 leave slot
            ' 0 as it was, and groups that have a 0 control fill slot 0 too. Each array therefore
            ' needs an upper bound at least as large as its highest number here. A smaller array
            ' raises IndexOutOfRangeException and skips every statement below it.
            PantStyleBtns(1) = frmJumpsuits.optPStyle1
            PantStyleBtns(2) = frmJumpsuits.optPStyle2
            PantStyleBtns(3) = frmJumpsuits.optPStyle3
            PantStyleBtns(4) = frmJumpsuits.optPStyle4

            PantLegStyleBtns(1) = frmJumpsuits.optLegCut1
            PantLegStyleBtns(2) = frmJumpsuits.optLegCut2
            PantLegStyleBtns(3) = frmJumpsuits.optLegCut3
            PantLegStyleBtns(4) = frmJumpsuits.optLegCut4
            PantLegStyleBtns(5) = frmJumpsuits.optLegCut5

            ' ULengthBtns uses slots 0 through 4, so its upper bound must be at least 4.
            ULengthBtns(0) = frmJumpsuits.optBodLength0
            ULengthBtns(1) = frmJumpsuits.optBodLength1
            ULengthBtns(2) = frmJumpsuits.optBodLength2
            ULengthBtns(3) = frmJumpsuits.optBodLength3
            ULengthBtns(4) = frmJumpsuits.optBodLength4

            BNeckBtns(1) = frmJumpsuits.optBNeck1
            BNeckBtns(2) = frmJumpsuits.optBNeck2
            BNeckBtns(3) = frmJumpsuits.optBNeck3
            BNeckBtns(4) = frmJumpsuits.optBNeck4
            BNeckBtns(5) = frmJumpsuits.optBNeck5
            BNeckBtns(6) = frmJumpsuits.optBNeck6
            BNeckBtns(7) = frmJumpsuits.optBNeck7
            BNeckBtns(8) = frmJumpsuits.optBNeck8
            BNeckBtns(9) = frmJumpsuits.optBNeck9
            ' BNeckBtns fills slots 1 to 9 and then 14, so it needs an upper bound of at least 14.
            ' Slots 0 and 10 to 13 are left as they were, which is Nothing in a freshly sized
            ' array. Any loop from 1 to 14 over it must allow for those empty slots.
            BNeckBtns(14) = frmJumpsuits.optBNeck14

            UClosureBtns(0) = frmJumpsuits.optClosure0
            UClosureBtns(1) = frmJumpsuits.optClosure1
            UClosureBtns(2) = frmJumpsuits.optClosure2
            UClosureBtns(3) = frmJumpsuits.optClosure3
            UClosureBtns(4) = frmJumpsuits.optClosure4
            UClosureBtns(5) = frmJumpsuits.optClosure5
            UClosureBtns(6) = frmJumpsuits.optClosure6
            UClosureBtns(7) = frmJumpsuits.optClosure7
            UClosureBtns(8) = frmJumpsuits.optClosure8
            ' UClosureBtns fills 0 to 8 and then 17, so it needs an upper bound of at least 17.
            ' Slots 9 to 16 stay untouched by this routine.
            UClosureBtns(17) = frmJumpsuits.optClosure17

            BClosureBtns(0) = frmJumpsuits.optBClosure0
            BClosureBtns(1) = frmJumpsuits.optBClosure1
            BClosureBtns(2) = frmJumpsuits.optBClosure2
            BClosureBtns(3) = frmJumpsuits.optBClosure3
            BClosureBtns(4) = frmJumpsuits.optBClosure4

            ' The front and back dart groups each have three choices, in slots 0 to 2.
            UFDartBtns(0) = frmJumpsuits.optFDarts0
            UFDartBtns(1) = frmJumpsuits.optFDarts1
            UFDartBtns(2) = frmJumpsuits.optFDarts2

            UBDartBtns(0) = frmJumpsuits.optBDarts0
            UBDartBtns(1) = frmJumpsuits.optBDarts1
            UBDartBtns(2) = frmJumpsuits.optBDarts2

            chkFYoke = frmJumpsuits.chkFYoke
            chkBYoke = frmJumpsuits.chkBYoke
            cmbYokeGathers = frmJumpsuits.cmbYokeGathers

            ' Yoke style and yoke seam buttons are numbered from 1, giving four and five slots.
            YokeStyleBtns(1) = frmJumpsuits.optYokeStyle1
            YokeStyleBtns(2) = frmJumpsuits.optYokeStyle2
            YokeStyleBtns(3) = frmJumpsuits.optYokeStyle3
            YokeStyleBtns(4) = frmJumpsuits.optYokeStyle4

            YokeSeamBtns(1) = frmJumpsuits.optYokeSeam1
            YokeSeamBtns(2) = frmJumpsuits.optYokeSeam2
            YokeSeamBtns(3) = frmJumpsuits.optYokeSeam3
            YokeSeamBtns(4) = frmJumpsuits.optYokeSeam4
            YokeSeamBtns(5) = frmJumpsuits.optYokeSeam5

            chkCollarBand = frmJumpsuits.chkCollarBand

            ' CollarStyleBtns takes the optCollarLine controls. The shawl notch, notch, roll and
            ' lapel groups that follow are also numbered from 1.
            CollarStyleBtns(1) = frmJumpsuits.optCollarLine1
            CollarStyleBtns(2) = frmJumpsuits.optCollarLine2
            CollarStyleBtns(3) = frmJumpsuits.optCollarLine3

            CollarShawlNotchBtns(1) = frmJumpsuits.optShawlNotchType1
            CollarShawlNotchBtns(2) = frmJumpsuits.optShawlNotchType2
            CollarShawlNotchBtns(3) = frmJumpsuits.optShawlNotchType3

            CollarNotchBtns(1) = frmJumpsuits.optNotchType1
            CollarNotchBtns(2) = frmJumpsuits.optNotchType2

            CollarRollBtns(1) = frmJumpsuits.optRollType1
            CollarRollBtns(2) = frmJumpsuits.optRollType2
            CollarRollBtns(3) = frmJumpsuits.optRollType3
            CollarRollBtns(4) = frmJumpsuits.optRollType4

            LapelShapeBtns(1) = frmJumpsuits.optLapelShape1
            LapelShapeBtns(2) = frmJumpsuits.optLapelShape2

            LapelBtns(1) = frmJumpsuits.optLapel1
            LapelBtns(2) = frmJumpsuits.optLapel2
            LapelBtns(3) = frmJumpsuits.optLapel3

            ' The three sleeve cap buttons are single controls. lblCapEase, bound further down, is
            ' a separate variable, not part of this group.
            cmdCapReset = frmJumpsuits.cmdCapReset
            cmdCapDown = frmJumpsuits.cmdCapDown
            cmdCapUp = frmJumpsuits.cmdCapUp

            ' SleeveSeamBtns is filled from the optUnderarmSeam controls, slots 1 to 6.
            SleeveSeamBtns(1) = frmJumpsuits.optUnderarmSeam1
            SleeveSeamBtns(2) = frmJumpsuits.optUnderarmSeam2
            SleeveSeamBtns(3) = frmJumpsuits.optUnderarmSeam3
            SleeveSeamBtns(4) = frmJumpsuits.optUnderarmSeam4
            SleeveSeamBtns(5) = frmJumpsuits.optUnderarmSeam5
            SleeveSeamBtns(6) = frmJumpsuits.optUnderarmSeam6

            SleeveHemShapeBtns(1) = frmJumpsuits.optSleeveHemShape1
            SleeveHemShapeBtns(2) = frmJumpsuits.optSleeveHemShape2
            SleeveHemShapeBtns(3) = frmJumpsuits.optSleeveHemShape3
            SleeveHemShapeBtns(4) = frmJumpsuits.optSleeveHemShape4
            SleeveHemShapeBtns(5) = frmJumpsuits.optSleeveHemShape5
            SleeveHemShapeBtns(6) = frmJumpsuits.optSleeveHemShape6
            SleeveHemShapeBtns(7) = frmJumpsuits.optSleeveHemShape7
            SleeveHemShapeBtns(8) = frmJumpsuits.optSleeveHemShape8
            SleeveLengthBtns(1) = frmJumpsuits.optSlvLength1
            SleeveLengthBtns(2) = frmJumpsuits.optSlvLength2
            SleeveLengthBtns(3) = frmJumpsuits.optSlvLength3
            SleeveLengthBtns(4) = frmJumpsuits.optSlvLength4

            SleeveGodetBtns(1) = frmJumpsuits.optSleeveGodet1
            SleeveGodetBtns(2) = frmJumpsuits.optSleeveGodet2
            SleeveGodetBtns(3) = frmJumpsuits.optSleeveGodet3

            ' SleevePlacketBtns starts at 0, unlike the other sleeve groups, so its slot 0 is
            ' filled.
            SleevePlacketBtns(0) = frmJumpsuits.optPlacket0
            SleevePlacketBtns(1) = frmJumpsuits.optPlacket1
            SleevePlacketBtns(2) = frmJumpsuits.optPlacket2

            chkSleeveGusset = frmJumpsuits.chkSleeveGusset
            ' chkDetachableSleeve takes the form's chkDetachable.
            chkDetachableSleeve = frmJumpsuits.chkDetachable

            chkShoulderPlacket = frmJumpsuits.chkShoulderPlacket

            ' LPockets holds eleven buttons in slots 0 through 10, so its upper bound must be at
            ' least 10.
            LPockets(0) = frmJumpsuits.optLPocket0
            LPockets(1) = frmJumpsuits.optLPocket1
            LPockets(2) = frmJumpsuits.optLPocket2
            LPockets(3) = frmJumpsuits.optLPocket3
            LPockets(4) = frmJumpsuits.optLPocket4
            LPockets(5) = frmJumpsuits.optLPocket5
            LPockets(6) = frmJumpsuits.optLPocket6
            LPockets(7) = frmJumpsuits.optLPocket7
            LPockets(8) = frmJumpsuits.optLPocket8
            LPockets(9) = frmJumpsuits.optLPocket9
            LPockets(10) = frmJumpsuits.optLPocket10

            chkFWaistPleats = frmJumpsuits.chkFWaistPleats
            chkBWaistPleats = frmJumpsuits.chkBWaistPleats

            ' The torso dart groups are two-way, using slots 0 and 1 only.
            FTorsoDartBtns(0) = frmJumpsuits.optFTorsoDarts0
            FTorsoDartBtns(1) = frmJumpsuits.optFTorsoDarts1
            BTorsoDartBtns(0) = frmJumpsuits.optBTorsoDarts0
            BTorsoDartBtns(1) = frmJumpsuits.optBTorsoDarts1

            ' The waist dart groups start at 1 and use slots 1 to 4, so their slot 0 is left as it
            ' was.
            FWaistDartBtns(1) = frmJumpsuits.optFWaistDarts1
            FWaistDartBtns(2) = frmJumpsuits.optFWaistDarts2
            FWaistDartBtns(3) = frmJumpsuits.optFWaistDarts3
            FWaistDartBtns(4) = frmJumpsuits.optFWaistDarts4

            BWaistDartBtns(1) = frmJumpsuits.optBWaistDarts1
            BWaistDartBtns(2) = frmJumpsuits.optBWaistDarts2
            BWaistDartBtns(3) = frmJumpsuits.optBWaistDarts3
            BWaistDartBtns(4) = frmJumpsuits.optBWaistDarts4

            PantHemBtns(0) = frmJumpsuits.optHem0
            PantHemBtns(1) = frmJumpsuits.optHem1
            PantHemBtns(2) = frmJumpsuits.optHem2
            PantHemBtns(3) = frmJumpsuits.optHem3
            PantHemBtns(4) = frmJumpsuits.optHem4
            PantHemBtns(5) = frmJumpsuits.optHem5
            PantHemBtns(6) = frmJumpsuits.optHem6
            PantHemBtns(7) = frmJumpsuits.optHem7
            PantHemBtns(8) = frmJumpsuits.optHem8
            PantHemBtns(9) = frmJumpsuits.optHem9
            PantHemBtns(10) = frmJumpsuits.optHem10
            PantHemBtns(11) = frmJumpsuits.optHem11
            PantHemBtns(12) = frmJumpsuits.optHem12
            ' PantHemBtns fills 0 to 12 and then 14, so it needs an upper bound of at least 14.
            ' Slot 13 is left as it was before the call.
            PantHemBtns(14) = frmJumpsuits.optHem14

            GodetStyleBtns(1) = frmJumpsuits.optGodetStyle1
            GodetStyleBtns(2) = frmJumpsuits.optGodetStyle2
            GodetStyleBtns(3) = frmJumpsuits.optGodetStyle3

            PantLengthBtns(1) = frmJumpsuits.optPantLength1
            PantLengthBtns(2) = frmJumpsuits.optPantLength2
            PantLengthBtns(3) = frmJumpsuits.optPantLength3
            PantLengthBtns(4) = frmJumpsuits.optPantLength4
            PantLengthBtns(5) = frmJumpsuits.optPantLength5

            lblCapEase = frmJumpsuits.lblCapEase

            ' HemShapeBtns runs from 1 to 7. It is a separate array from SleeveHemShapeBtns above.
            HemShapeBtns(1) = frmJumpsuits.optHemShape1
            HemShapeBtns(2) = frmJumpsuits.optHemShape2
            HemShapeBtns(3) = frmJumpsuits.optHemShape3
            HemShapeBtns(4) = frmJumpsuits.optHemShape4
            HemShapeBtns(5) = frmJumpsuits.optHemShape5
            HemShapeBtns(6) = frmJumpsuits.optHemShape6
            HemShapeBtns(7) = frmJumpsuits.optHemShape7

            WaistFitBtns(1) = frmJumpsuits.optWaistFit1
            WaistFitBtns(2) = frmJumpsuits.optWaistFit2
            WaistFitBtns(3) = frmJumpsuits.optWaistFit3
            ' CrotchCutBtns takes its buttons from the optPantCut controls, slots 1 to 3. Slot 4
            ' is then set outright rather than skipped, so a repeated call also clears anything
            ' left in that slot.
            CrotchCutBtns(1) = frmJumpsuits.optPantCut1
            CrotchCutBtns(2) = frmJumpsuits.optPantCut2
            CrotchCutBtns(3) = frmJumpsuits.optPantCut3
            ' The screen offers three crotch cuts, so slot 4 (Culotte Cut) holds no button.
            CrotchCutBtns(4) = Nothing

            chkPantGusset = frmJumpsuits.chkPantGusset

            chkCfBoxPleat = frmJumpsuits.chkCfBoxPleat
            chkCbBoxPleat = frmJumpsuits.chkCbBoxPleat
            ' chkSfBoxPleat is bound to the control named chkSFPleat.
            chkSfBoxPleat = frmJumpsuits.chkSFPleat
            chkFKickPleat = frmJumpsuits.chkFKickPleat
            chkBKickPleat = frmJumpsuits.chkBKickPleat

            ' LeotardLegCutBtns runs from 1 to 6.
            LeotardLegCutBtns(1) = frmJumpsuits.optLeotardLegCut1
            LeotardLegCutBtns(2) = frmJumpsuits.optLeotardLegCut2
            LeotardLegCutBtns(3) = frmJumpsuits.optLeotardLegCut3
            LeotardLegCutBtns(4) = frmJumpsuits.optLeotardLegCut4
            LeotardLegCutBtns(5) = frmJumpsuits.optLeotardLegCut5
            LeotardLegCutBtns(6) = frmJumpsuits.optLeotardLegCut6

            ' The pocket arrays hold combo boxes rather than option buttons, slots 1 to 8, with
            ' slot 0 unused.
            cmbPocket(1) = frmJumpsuits.cmbPocket1
            cmbPocket(2) = frmJumpsuits.cmbPocket2
            cmbPocket(3) = frmJumpsuits.cmbPocket3
            cmbPocket(4) = frmJumpsuits.cmbPocket4
            cmbPocket(5) = frmJumpsuits.cmbPocket5
            cmbPocket(6) = frmJumpsuits.cmbPocket6
            cmbPocket(7) = frmJumpsuits.cmbPocket7
            cmbPocket(8) = frmJumpsuits.cmbPocket8

            ' Width and height are set side by side for each pocket number. cmbPocketWidth(n) and
            ' cmbPocketHeight(n) belong to the same pocket as cmbPocket(n), so all three arrays
            ' need an upper bound of at least 8.
            cmbPocketWidth(1) = frmJumpsuits.cmbPktWidth1
            cmbPocketHeight(1) = frmJumpsuits.cmbPktHeight1
            cmbPocketWidth(2) = frmJumpsuits.cmbPktWidth2
            cmbPocketHeight(2) = frmJumpsuits.cmbPktHeight2
            cmbPocketWidth(3) = frmJumpsuits.cmbPktWidth3
            cmbPocketHeight(3) = frmJumpsuits.cmbPktHeight3
            cmbPocketWidth(4) = frmJumpsuits.cmbPktWidth4
            cmbPocketHeight(4) = frmJumpsuits.cmbPktHeight4
            cmbPocketWidth(5) = frmJumpsuits.cmbPktWidth5
            cmbPocketHeight(5) = frmJumpsuits.cmbPktHeight5
            cmbPocketWidth(6) = frmJumpsuits.cmbPktWidth6
            cmbPocketHeight(6) = frmJumpsuits.cmbPktHeight6
            cmbPocketWidth(7) = frmJumpsuits.cmbPktWidth7
            cmbPocketHeight(7) = frmJumpsuits.cmbPktHeight7
            cmbPocketWidth(8) = frmJumpsuits.cmbPktWidth8
            cmbPocketHeight(8) = frmJumpsuits.cmbPktHeight8

            ' The neckline adjusters are single controls. Front and back each get an up-down
            ' control, a left-right control and a reset button.
            seBNeckUpDown = frmJumpsuits.seBNeckUpDown
            seBNeckLeftRight = frmJumpsuits.seBNeckLeftRight
            seFNeckUpDown = frmJumpsuits.seFNeckUpDown
            seFNeckLeftRight = frmJumpsuits.seFNeckLeftRight
            btnFNeckReset = frmJumpsuits.btnFNeckReset
            btnBNeckReset = frmJumpsuits.btnBNeckReset

            ' The armhole adjusters follow the same front and back pattern as the neckline ones.
            seBArmUpDown = frmJumpsuits.seBArmUpDown
            seBArmLeftRight = frmJumpsuits.seBArmLeftRight
            seFArmUpDown = frmJumpsuits.seFArmUpDown
            seFArmLeftRight = frmJumpsuits.seFArmLeftRight
            btnFArmReset = frmJumpsuits.btnFArmReset
            btnBArmReset = frmJumpsuits.btnBArmReset

        Catch ex As Exception
            ' GetCurrentMethod returns the running routine, so ProcName is
            ' LoadJumpsuitControlArrays. That name is passed to GeneralError together with the
            ' exception.
            Dim ProcName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            ' The exception is not rethrown, so the caller carries on normally even when the
            ' statements after the failing one never ran.
            GeneralError(ProcName, ex)

        End Try
    End Sub

End Module
