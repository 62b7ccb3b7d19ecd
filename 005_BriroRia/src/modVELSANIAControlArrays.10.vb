' Points shared module-level control variables and control arrays at the controls of either
' frmSkirts or frmAccessories, so that shared code can work through one set of names whichever
' form is open. Each loader only assigns form members to those variables, so the loader that ran
' last decides which form a shared name refers to. Variables that the accessories loader does not
' assign keep whatever the skirts loader put in them. Both loaders catch any exception and pass it
' to GeneralError with the method's own name, so a failure stops the binding at that point and
' does not reach the caller.
Partial Module modVELSANIAControlArrays

    ''' <summary>
    ''' Must run before any code reads these shared variables for frmSkirts. Running it again after
    ''' LoadAccessoriesControlArrays points the common names back at this form.
    ''' </summary>
    Friend Sub LoadSkirtControlArrays()

        Try

            ' The list, sort box, tb buttons, CAD1–CAD3 and rtfSummary are also assigned by
            ' LoadAccessoriesControlArrays, so these names always refer to the form loaded last.
            lstMainStyles = frmSkirts.lstMainStyles
            chkSort = frmSkirts.chkSort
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
            CAD1 = frmSkirts.CAD1
            CAD2 = frmSkirts.CAD2
            CAD3 = frmSkirts.CAD3
            rtfSummary = frmSkirts.rtfSummary
            rtfDimensions = frmSkirts.rtfDimensions
            rtfDefaults = frmSkirts.rtfDefaults
            cmbStretch = frmSkirts.cmbStretch
            chkBeltLoops = frmSkirts.chkBeltLoops
            cmbZipperType = frmSkirts.cmbZipperType
            cmbButton = frmSkirts.cmbButton

            cmbFLDartLength = frmSkirts.cmbFLDartLength
            cmbBLDartLength = frmSkirts.cmbBLDartLength
            cmbSkirtLength = frmSkirts.cmbSkirtLength
#If VELROVEX Then
            ' 013's skirt length routine (SetSkirtLengthOptions) shows the length in cmbLength, the women's Skirts' length box.
            cmbLength = frmSkirts.cmbSkirtLength
#End If
            cmbHipDepth = frmSkirts.cmbHipDepth
            cmbLPocketHeight = frmSkirts.cmbLPocketHeight
            cmbPktDepth = frmSkirts.cmbPktDepth
            cmbPktOpen = frmSkirts.cmbPktOpen
            cmbPktBag = frmSkirts.cmbPktBag
            cmbCfExtension = frmSkirts.cmbCfExtension
            cmbCbExtension = frmSkirts.cmbCbExtension
            cmbLowWaist = frmSkirts.cmbLowWaist
            cmbFlare = frmSkirts.cmbFlare
            cmbFlareDepth = frmSkirts.cmbFlareDepth
            cmbGodetHeight = frmSkirts.cmbGodetHeight
            cmbGodetWidth = frmSkirts.cmbGodetWidth
            cmbRuffleWidth = frmSkirts.cmbRuffleWidth
            cmbRuffleGathers = frmSkirts.cmbRuffleGathers
            cmbFHemDepth = frmSkirts.cmbFHemDepth
            cmbPleatWidth = frmSkirts.cmbPleatWidth
            cmbNumPleats = frmSkirts.cmbNumPleats
            cmbPleatWidth = frmSkirts.cmbPleatWidth
            cmbSkirtGathers = frmSkirts.cmbSkirtGathers
            cmbLYokeDepth = frmSkirts.cmbLYokeDepth
            cmbWaistband = frmSkirts.cmbWaistband
            cmbFDartPosition = frmSkirts.cmbFDartPosition
            cmbBDartPosition = frmSkirts.cmbBDartPosition
            cmbSsMove = frmSkirts.cmbSsMove
            cmbCfDrop = frmSkirts.cmbCfDrop
            cmbCbDrop = frmSkirts.cmbCbDrop
            cmbSsDrop = frmSkirts.cmbSsDrop
            cmbKickPleat = frmSkirts.cmbKickPleat
            chkCfBoxPleat = frmSkirts.chkCfBoxPleat
            chkCbBoxPleat = frmSkirts.chkCbBoxPleat
            chkFKickPleat = frmSkirts.chkFKickPleat
            chkBKickPleat = frmSkirts.chkBKickPleat
            ' The variable and control names differ here (chkSfBoxPleat from chkSFPleat), as they
            ' do for cmbHemWidth from cmbHem further down, so a text search on one name will not
            ' find the other.
            chkSfBoxPleat = frmSkirts.chkSFPleat
            cmbWaistEase = frmSkirts.cmbWaistEase
            cmbHipEase = frmSkirts.cmbHipEase
            cmbSeams = frmSkirts.cmbSeams
            cmbFacings = frmSkirts.cmbFacings
            cmbHemWidth = frmSkirts.cmbHem

            ' Each slot takes the index that matches the control's numeric suffix, so an option's
            ' number can be used directly as an array index. This group and most that follow start
            ' at 1 and leave slot 0 untouched. If an array is dimensioned smaller than the highest
            ' index written, the write throws IndexOutOfRangeException and the Catch ends the
            ' whole load there.
            WaistBtns(1) = frmSkirts.optWaist1
            WaistBtns(2) = frmSkirts.optWaist2
            WaistBtns(3) = frmSkirts.optWaist3
            WaistBtns(4) = frmSkirts.optWaist4
            WaistBtns(5) = frmSkirts.optWaist5
            WaistBtns(6) = frmSkirts.optWaist6
            WaistBtns(7) = frmSkirts.optWaist7
            WaistBtns(8) = frmSkirts.optWaist8
            WaistBtns(9) = frmSkirts.optWaist9
            WaistBtns(10) = frmSkirts.optWaist10
            WaistBtns(11) = frmSkirts.optWaist11

            SkirtYokeBtns(1) = frmSkirts.optSkirtYoke1
            SkirtYokeBtns(2) = frmSkirts.optSkirtYoke2
            SkirtYokeBtns(3) = frmSkirts.optSkirtYoke3
            SkirtYokeBtns(4) = frmSkirts.optSkirtYoke4
            SkirtYokeBtns(5) = frmSkirts.optSkirtYoke5
            SkirtYokeBtns(6) = frmSkirts.optSkirtYoke6
            SkirtYokeBtns(7) = frmSkirts.optSkirtYoke7

            SkirtCircleBtns(1) = frmSkirts.optCircle1
            SkirtCircleBtns(2) = frmSkirts.optCircle2
            SkirtCircleBtns(3) = frmSkirts.optCircle3
            SkirtCircleBtns(4) = frmSkirts.optCircle4

            SkirtFlounceBtns(1) = frmSkirts.optFlounce1
            SkirtFlounceBtns(2) = frmSkirts.optFlounce2
            SkirtFlounceBtns(3) = frmSkirts.optFlounce3
            SkirtFlounceBtns(4) = frmSkirts.optFlounce4
            SkirtFlounceBtns(5) = frmSkirts.optFlounce5

            TierBtns(1) = frmSkirts.optTiers1
            TierBtns(2) = frmSkirts.optTiers2
            TierBtns(3) = frmSkirts.optTiers3

            GoreBtns(1) = frmSkirts.optGores1
            GoreBtns(2) = frmSkirts.optGores2

            WrapShapeBtns(1) = frmSkirts.optWrapShape1
            WrapShapeBtns(2) = frmSkirts.optWrapShape2
            WrapShapeBtns(3) = frmSkirts.optWrapShape3
            WrapShapeBtns(4) = frmSkirts.optWrapShape4
            WrapShapeBtns(5) = frmSkirts.optWrapShape5
            WrapShapeBtns(6) = frmSkirts.optWrapShape6

            SkirtLengthBtns(1) = frmSkirts.optSkirtLength1
            SkirtLengthBtns(2) = frmSkirts.optSkirtLength2
            SkirtLengthBtns(3) = frmSkirts.optSkirtLength3
            SkirtLengthBtns(4) = frmSkirts.optSkirtLength4
            SkirtLengthBtns(5) = frmSkirts.optSkirtLength5

            ' LClosureBtns, LPockets and HemBtns start at slot 0, unlike the 1-based groups, so
            ' code scanning them for the selected option must start at 0 to include optClosure0,
            ' optLPocket0 and optHem0.
            LClosureBtns(0) = frmSkirts.optClosure0
            LClosureBtns(1) = frmSkirts.optClosure1
            LClosureBtns(2) = frmSkirts.optClosure2
            LClosureBtns(3) = frmSkirts.optClosure3
            LClosureBtns(4) = frmSkirts.optClosure4
            LClosureBtns(5) = frmSkirts.optClosure5
            LClosureBtns(6) = frmSkirts.optClosure6
            LClosureBtns(7) = frmSkirts.optClosure7
            LClosureBtns(8) = frmSkirts.optClosure8
            LClosureBtns(9) = frmSkirts.optClosure9
            LClosureBtns(10) = frmSkirts.optClosure10

            ' Slots 15 to 17 follow the same suffix rule, so LClosureBtns must be dimensioned to
            ' at least 17 or this assignment throws.
            LClosureBtns(15) = frmSkirts.optClosure15
            LClosureBtns(16) = frmSkirts.optClosure16
            LClosureBtns(17) = frmSkirts.optClosure17

            SkirtYokeBtns(1) = frmSkirts.optSkirtYoke1
            SkirtYokeBtns(2) = frmSkirts.optSkirtYoke2
            SkirtYokeBtns(3) = frmSkirts.optSkirtYoke3
            SkirtYokeBtns(4) = frmSkirts.optSkirtYoke4
            SkirtYokeBtns(5) = frmSkirts.optSkirtYoke5
            SkirtYokeBtns(6) = frmSkirts.optSkirtYoke6

            HemSweepBtns(1) = frmSkirts.optHemSweep1
            HemSweepBtns(2) = frmSkirts.optHemSweep2
            HemSweepBtns(3) = frmSkirts.optHemSweep3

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

            WaistFitBtns(1) = frmSkirts.optWaistFit1
            WaistFitBtns(2) = frmSkirts.optWaistFit2
            WaistFitBtns(3) = frmSkirts.optWaistFit3

            FWaistDartBtns(1) = frmSkirts.optFWaistDarts1
            FWaistDartBtns(2) = frmSkirts.optFWaistDarts2
            FWaistDartBtns(3) = frmSkirts.optFWaistDarts3

            BWaistDartBtns(1) = frmSkirts.optBWaistDarts1
            BWaistDartBtns(2) = frmSkirts.optBWaistDarts2
            BWaistDartBtns(3) = frmSkirts.optBWaistDarts3

            HemBtns(0) = frmSkirts.optHem0
            HemBtns(1) = frmSkirts.optHem1
            HemBtns(2) = frmSkirts.optHem2
            HemBtns(3) = frmSkirts.optHem3
            HemBtns(4) = frmSkirts.optHem4
            HemBtns(5) = frmSkirts.optHem5
            HemBtns(6) = frmSkirts.optHem6
            HemBtns(7) = frmSkirts.optHem7
            HemBtns(8) = frmSkirts.optHem8
            HemBtns(9) = frmSkirts.optHem9

            HemShapeBtns(1) = frmSkirts.optHemShape1
            HemShapeBtns(2) = frmSkirts.optHemShape2
            HemShapeBtns(3) = frmSkirts.optHemShape3
            HemShapeBtns(4) = frmSkirts.optHemShape4
            HemShapeBtns(5) = frmSkirts.optHemShape5
            HemShapeBtns(6) = frmSkirts.optHemShape6
            HemShapeBtns(7) = frmSkirts.optHemShape7
            HemShapeBtns(8) = frmSkirts.optHemShape8
            HemShapeBtns(9) = frmSkirts.optHemShape9

            GodetStyleBtns(1) = frmSkirts.optGodetStyle1
            GodetStyleBtns(2) = frmSkirts.optGodetStyle2
            GodetStyleBtns(3) = frmSkirts.optGodetStyle3

            ' cmbPocket, cmbPocketWidth and cmbPocketHeight use the same indices 1 to 8, so slot n
            ' of each array holds the control with suffix n. LoadAccessoriesControlArrays later
            ' overwrites only slots 1 and 5.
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

            ' The controls 007's knit code drives (added in AddKnitControls).
            TrainStyleBtns(0) = frmSkirts.optTrain0
            TrainStyleBtns(1) = frmSkirts.optTrain1
            TrainStyleBtns(2) = frmSkirts.optTrain2
            TrainHemBtns(1) = frmSkirts.optTrainHem1
            TrainHemBtns(2) = frmSkirts.optTrainHem2
            TrainHemBtns(3) = frmSkirts.optTrainHem3
            TrainWaistBtns(1) = frmSkirts.optTrainWaist1
            TrainWaistBtns(2) = frmSkirts.optTrainWaist2
            TrainWaistBtns(3) = frmSkirts.optTrainWaist3
            InsetBtns(1) = frmSkirts.optInsetPleats1
            InsetBtns(2) = frmSkirts.optInsetPleats2
            cmbTrainLength = frmSkirts.cmbTrainLength
        Catch ex As Exception

            ' GetCurrentMethod().Name returns "LoadSkirtControlArrays" here, so the error report
            ' names this loader. Assignments made before the exception stay in place, and the rest
            ' are skipped.
            Dim ProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(ProcName, ex)

        End Try

    End Sub

    ''' <summary>
    ''' Points the shared names at frmAccessories. Only the common names, the accessory size boxes
    ''' and a few pocket slots are set. Skirt-only variables, such as the option-button arrays and
    ''' most cmbPocket slots, still refer to frmSkirts controls if the skirts loader ran earlier.
    ''' </summary>
    Friend Sub LoadAccessoriesControlArrays()

        Try

            lstMainStyles = frmAccessories.lstMainStyles
            chkSort = frmAccessories.chkSort
            tbHome = frmAccessories.tbHome
            tbCharts = frmAccessories.tbCharts
            tbDefaults = frmAccessories.tbDefaults
            tbSave = frmAccessories.tbSave
            tbPrint = frmAccessories.tbPrint
            tbGuideSheet = frmAccessories.tbGuideSheet
            tbSloper = frmAccessories.tbSloper
            tbHelp = frmAccessories.tbHelp
            tbZoomAll = frmAccessories.tbZoomAll
            tbZoomWin = frmAccessories.tbZoomWin
            tbFullScreen = frmAccessories.tbFullScreen
            tbEase = frmAccessories.tbEase
            tbDecimal = frmAccessories.tbDecimal
            CAD1 = frmAccessories.CAD1
            CAD2 = frmAccessories.CAD2
            CAD3 = frmAccessories.CAD3
            rtfSummary = frmAccessories.rtfSummary
            ' This form's cmbLength, cmbWidth and the other size boxes go into cmbALength and its
            ' sibling variables, so they do not overwrite cmbLength, which the skirts loader
            ' assigns when VELROVEX is defined.
            cmbALength = frmAccessories.cmbLength
            cmbAWidth = frmAccessories.cmbWidth
            cmbADepth = frmAccessories.cmbDepth
            cmbAHeight = frmAccessories.cmbHeight
            cmbADiameter = frmAccessories.cmbDiameter
            cmbACircum = frmAccessories.cmbCircum
            ' cmbSeams is shared with the skirts loader, so code reading it gets whichever form
            ' was bound last.
            cmbSeams = frmAccessories.cmbSeams
            cmbOpenHeight = frmAccessories.cmbOpenHeight
            cmbOpenWidth = frmAccessories.cmbOpenWidth

            ' Only slots 1 and 5 are bound, from controls with the same suffixes as on the skirts
            ' form. Code using slot 1 or 5 reaches this form's controls, while every other slot
            ' keeps its earlier reference.
            cmbPocket(1) = frmAccessories.cmbPocket1
            cmbPocket(5) = frmAccessories.cmbPocket5
            cmbPocketHeight(1) = frmAccessories.cmbPktHeight1
            cmbPocketWidth(1) = frmAccessories.cmbPktWidth1
            cmbPocketHeight(5) = frmAccessories.cmbPktHeight5
            cmbPocketWidth(5) = frmAccessories.cmbPktWidth5

        Catch ex As Exception

            ' Reports the same way as the skirts loader, except that the name passed here is
            ' "LoadAccessoriesControlArrays".
            Dim ProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(ProcName, ex)

        End Try

    End Sub

End Module
