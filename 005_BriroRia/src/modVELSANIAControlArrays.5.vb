' Binds this toddler form's controls to the module-level names and control arrays of
' modVELSANIAControlArrays, so that code using those shared names acts on this form. Each
' assignment copies a control reference, so reads and writes through a module name reach the live
' control on frmToddlers. Radio buttons are put into arrays at indices that match their numeric
' name suffix, which leaves gaps in several arrays. The whole routine is one Try block, so the
' first failing assignment ends the binding and the error is passed to GeneralError.
Imports CADEngineCameo.NET
Imports DevExpress.XtraRichEdit
Imports DevExpress.XtraEditors
Imports System.Windows.Forms
Imports DevExpress.XtraRichEdit.API.Native
Imports DevExpress.XtraEditors.Controls
Partial Module modVELSANIAControlArrays
    ''' <summary>
    ''' Until this runs, every module-level name keeps whatever it held before, so code that reads
    ''' these names before it is called does not reach this form's controls.
    ''' </summary>
    Friend Sub LoadToddlerControlArrays()
        ' One handler covers all the assignments below: if one throws, the ones after it are
        ' skipped, and those names keep their earlier values.
        Try
            'main bodice style
            lstMainStyles = frmToddlers.lstMainStyles
            'to sort or not to sort
            chkSort = frmToddlers.chkSort
            'front neck style
            lstFNeckStyles = frmToddlers.lstFNeckStyles
            'sleeve style control array
            lstSleeveStyles = frmToddlers.lstSleeveStyles 'declared in general
            'sleeve cuff control array
            lstSleeveCuffStyles = frmToddlers.lstSleeveCuffs
            'collar style control source list box array
            lstCollarStyles = frmToddlers.lstCollarStyles
            '========toolbar
            tbHome = frmToddlers.tbHome
            tbCharts = frmToddlers.tbCharts
            tbDefaults = frmToddlers.tbDefaults
            tbSave = frmToddlers.tbSave
            tbPrint = frmToddlers.tbPrint
            tbGuideSheet = frmToddlers.tbGuideSheet
            tbSloper = frmToddlers.tbSloper
            tbHelp = frmToddlers.tbHelp
            tbZoomAll = frmToddlers.tbZoomAll
            tbZoomWin = frmToddlers.tbZoomWin
            tbFullScreen = frmToddlers.tbFullScreen
            tbEase = frmToddlers.tbEase
            tbDecimal = frmToddlers.tbDecimal
            '=================CAD
            CAD1 = frmToddlers.CAD1
            ' Three separate drawing surfaces are bound, each to its own module name; CAD1 is
            ' bound just above.
            CAD2 = frmToddlers.CAD2
            CAD3 = frmToddlers.CAD3
            '=================RTF BOXES
            rtfSummary = frmToddlers.rtfSummary
            rtfDimensions = frmToddlers.rtfDimensions
            rtfDefaults = frmToddlers.rtfDefaults
            '================DRESS SKIRT
            cmdCapReset = frmToddlers.cmdCapReset
            cmdCapDown = frmToddlers.cmdCapDown
            cmdCapUp = frmToddlers.cmdCapUp
            cmbZipperType = frmToddlers.cmbZipperType
            cmbStretch = frmToddlers.cmbStretch
            cmbFootLength = frmToddlers.cmbFootLength
            chkShoulderPlacket = frmToddlers.chkShoulderPlacket

            'combobox lists
            cmbFNeckDepth = frmToddlers.cmbFNeckDepth
            cmbBNeckDepth = frmToddlers.cmbBNeckDepth
            cmbNeckPoint = frmToddlers.cmbNeckPoint
            cmbNeckWidth = frmToddlers.cmbNeckWidth
            cmbButton = frmToddlers.cmbButton
            cmbShoulderLength = frmToddlers.cmbShoulderLength
            cmbSleeveHemCir = frmToddlers.cmbSleeveHemCir
            cmbSleeveCuffWidth = frmToddlers.cmbSleeveCuffWidth
            cmbSleeveCuffLength = frmToddlers.cmbSleeveCuffLength
            cmbSleeveCapHeight = frmToddlers.cmbSleeveCapHeight
            cmbSleeveLength = frmToddlers.cmbSleeveLength
            cmbCollar = frmToddlers.cmbCollar
            cmbCollarBandWidth = frmToddlers.cmbCollarBandWidth
            cmbCollarBandHeight = frmToddlers.cmbCollarBandHeight
            cmbArmhole = frmToddlers.cmbArmhole
            cmbLPocketHeight = frmToddlers.cmbLPocketHeight
            ' pants control arrays
            cmbFCrotchExt = frmToddlers.cmbFCrotchExt
            cmbBCrotchExt = frmToddlers.cmbBCrotchExt
            cmbCrotchWidth = frmToddlers.cmbCrotchWidth
            cmbCrotchEase = frmToddlers.cmbCrotchEase
            cmbLength = frmToddlers.cmbLength
            cmbSkirtLength = frmToddlers.cmbSkirtLength
            cmbPantLength = frmToddlers.cmbPantLength
            cmbWaistband = frmToddlers.cmbWaistband
            cmbFlare = frmToddlers.cmbFlare
            ' cmbPantFlare and cmbFlare both get frmToddlers.cmbFlare, so they are two names for
            ' one combo box. Setting a value through either name changes the same control.
            cmbPantFlare = frmToddlers.cmbFlare
            cmbKneeDepth = frmToddlers.cmbKneeDepth
            cmbKneeWidth = frmToddlers.cmbKneeWidth
            cmbHemCir = frmToddlers.cmbHemCir
            cmbRuffleWidth = frmToddlers.cmbRuffleWidth
            cmbRuffleGathers = frmToddlers.cmbRuffleGathers
            cmbSkirtGathers = frmToddlers.cmbSkirtGathers
            cmbPleatWidth = frmToddlers.cmbPleatWidth
            ' Some module names differ from the form's control names, for example cmbChestEase
            ' from cmbEase and cmbHemWidth from cmbHem, so search by the form-side name when
            ' tracing a control.
            cmbChestEase = frmToddlers.cmbEase
            cmbWaistEase = frmToddlers.cmbWaistEase
            cmbSeams = frmToddlers.cmbSeams
            cmbHemWidth = frmToddlers.cmbHem
            ' pockets
            cmbPktBag = frmToddlers.cmbPktBag
            cmbPktDepth = frmToddlers.cmbPktDepth
            cmbPktOpen = frmToddlers.cmbPktOpen

            '==============RADIOBUTTONS
            'dress & skirt options
            DressSkirtBtns(1) = frmToddlers.optSkirt1
            ' These arrays are filled from index 1, so slot 0 of DressSkirtBtns is not set here;
            ' the same holds for the other arrays that start at 1.
            DressSkirtBtns(2) = frmToddlers.optSkirt2
            DressSkirtBtns(3) = frmToddlers.optSkirt3
            DressSkirtBtns(4) = frmToddlers.optSkirt4
            DressSkirtBtns(5) = frmToddlers.optSkirt5
            DressSkirtBtns(6) = frmToddlers.optSkirt6
            DressSkirtBtns(7) = frmToddlers.optSkirt7
            DressSkirtBtns(8) = frmToddlers.optSkirt8
            'k's skirt yoke style
            SkirtYokeBtns(1) = frmToddlers.optSkirtYoke1
            SkirtYokeBtns(2) = frmToddlers.optSkirtYoke2
            SkirtYokeBtns(3) = frmToddlers.optSkirtYoke3
            'k's or i's hems
            HemBtns(0) = frmToddlers.optHem0
            ' Indices follow the optHem suffixes 0, 1, 2, 8 and 12, not a dense range. HemBtns
            ' must have an upper bound of at least 12, or the assignment at 12 throws and
            ' everything after it is skipped. Slots 3 to 7 and 9 to 11 are not set by this
            ' routine.
            HemBtns(1) = frmToddlers.optHem1
            HemBtns(2) = frmToddlers.optHem2
            HemBtns(8) = frmToddlers.optHem8
            HemBtns(12) = frmToddlers.optHem12
            'i's closures
            UClosureBtns(0) = frmToddlers.optClosure0
            ' UClosureBtns uses indices 0, 1, 3, 4 and 6, so slots 2 and 5 are not set here and a
            ' loop over the whole array can meet them.
            UClosureBtns(1) = frmToddlers.optClosure1
            UClosureBtns(3) = frmToddlers.optClosure3
            UClosureBtns(4) = frmToddlers.optClosure4
            UClosureBtns(6) = frmToddlers.optClosure6
            'i's waist style
            WaistBtns(1) = frmToddlers.optWaist1                 '1=pull-on
            ' The index is the suffix of each button's name, so the order of these lines does not
            ' matter. For example, optWaist10 always lands in slot 10 even though it is assigned
            ' after slot 12. The array needs an upper bound of at least 12.
            WaistBtns(3) = frmToddlers.optWaist3                 '3= elastic back
            WaistBtns(12) = frmToddlers.optWaist12               '12=elastic back CF Box pleat
            WaistBtns(10) = frmToddlers.optWaist10               '10=elastic back
            WaistBtns(4) = frmToddlers.optWaist4                 '4= zipper
            'i's leg style
            PantLegStyleBtns(1) = frmToddlers.optLegCut1         'straight
            ' Five contiguous slots, 1 to 5; the trailing comments give the leg cut for each
            ' index.
            PantLegStyleBtns(2) = frmToddlers.optLegCut2         'flare
            PantLegStyleBtns(3) = frmToddlers.optLegCut3         'knee
            PantLegStyleBtns(4) = frmToddlers.optLegCut4         'bell bottom
            PantLegStyleBtns(5) = frmToddlers.optLegCut5         'straight at hem , bell bottom at knee
            'i's hem sweep
            HemSweepBtns(1) = frmToddlers.optHemSweep1
            HemSweepBtns(2) = frmToddlers.optHemSweep2
            HemSweepBtns(3) = frmToddlers.optHemSweep3
            'leotard checkbox options
            chkCfBoxPleat = frmToddlers.chkCfBoxPleat
            ' The two box-pleat options are separate checkboxes, not array members, so each can be
            ' checked on its own.
            chkCbBoxPleat = frmToddlers.chkCbBoxPleat
            'leotard, tunic, and leggings body length
            ULengthBtns(0) = frmToddlers.optBodLength0
            ' ULengthBtns is the only body-length array here that starts at 0; it fills 0 to 5
            ' with no gaps.
            ULengthBtns(1) = frmToddlers.optBodLength1
            ULengthBtns(2) = frmToddlers.optBodLength2
            ULengthBtns(3) = frmToddlers.optBodLength3
            ULengthBtns(4) = frmToddlers.optBodLength4
            ULengthBtns(5) = frmToddlers.optBodLength5
            'leotard pant leg style selection
            LeotardLegCutBtns(1) = frmToddlers.optLeotardLegCut1
            ' Six leg cuts, 1 to 6, one more than PantLegStyleBtns above, so the two arrays do not
            ' share a size.
            LeotardLegCutBtns(2) = frmToddlers.optLeotardLegCut2
            LeotardLegCutBtns(3) = frmToddlers.optLeotardLegCut3
            LeotardLegCutBtns(4) = frmToddlers.optLeotardLegCut4
            LeotardLegCutBtns(5) = frmToddlers.optLeotardLegCut5
            LeotardLegCutBtns(6) = frmToddlers.optLeotardLegCut6

            'sleeve seam option
            SleeveSeamBtns(1) = frmToddlers.optUnderarmSeam1
            SleeveSeamBtns(2) = frmToddlers.optUnderarmSeam2
            'pant length control array for pants, leggings, and capri pants
            PantLengthBtns(1) = frmToddlers.optPantLength1
            PantLengthBtns(2) = frmToddlers.optPantLength2
            PantLengthBtns(3) = frmToddlers.optPantLength3
            PantLengthBtns(4) = frmToddlers.optPantLength4
            PantLengthBtns(5) = frmToddlers.optPantLength5
            'L bodice's lower pocket radio button array
            LPockets(0) = frmToddlers.optLPocket0
            ' LPockets fills 0 to 10 with no gaps and needs an upper bound of at least 10.
            LPockets(1) = frmToddlers.optLPocket1
            LPockets(2) = frmToddlers.optLPocket2
            LPockets(3) = frmToddlers.optLPocket3
            LPockets(4) = frmToddlers.optLPocket4
            LPockets(5) = frmToddlers.optLPocket5
            LPockets(6) = frmToddlers.optLPocket6
            LPockets(7) = frmToddlers.optLPocket7
            LPockets(8) = frmToddlers.optLPocket8
            LPockets(9) = frmToddlers.optLPocket9
            LPockets(10) = frmToddlers.optLPocket10
            lblCapEase = frmToddlers.lblCapEase
            ' cmbPocket fills 1 to 8 from the controls cmbPocket1 to cmbPocket8.
            cmbPocket(1) = frmToddlers.cmbPocket1
            cmbPocket(2) = frmToddlers.cmbPocket2
            cmbPocket(3) = frmToddlers.cmbPocket3
            cmbPocket(4) = frmToddlers.cmbPocket4
            cmbPocket(5) = frmToddlers.cmbPocket5
            cmbPocket(6) = frmToddlers.cmbPocket6
            cmbPocket(7) = frmToddlers.cmbPocket7
            cmbPocket(8) = frmToddlers.cmbPocket8
            ' Width and height combos are bound in pairs with the same index. Index n in
            ' cmbPocket, cmbPocketWidth and cmbPocketHeight all come from controls with suffix n,
            ' so one index selects all three controls of one pocket.
            cmbPocketWidth(1) = frmToddlers.cmbPktWidth1
            cmbPocketHeight(1) = frmToddlers.cmbPktHeight1
            cmbPocketWidth(2) = frmToddlers.cmbPktWidth2
            cmbPocketHeight(2) = frmToddlers.cmbPktHeight2
            cmbPocketWidth(3) = frmToddlers.cmbPktWidth3
            cmbPocketHeight(3) = frmToddlers.cmbPktHeight3
            cmbPocketWidth(4) = frmToddlers.cmbPktWidth4
            cmbPocketHeight(4) = frmToddlers.cmbPktHeight4
            cmbPocketWidth(5) = frmToddlers.cmbPktWidth5
            cmbPocketHeight(5) = frmToddlers.cmbPktHeight5
            cmbPocketWidth(6) = frmToddlers.cmbPktWidth6
            cmbPocketHeight(6) = frmToddlers.cmbPktHeight6
            cmbPocketWidth(7) = frmToddlers.cmbPktWidth7
            cmbPocketHeight(7) = frmToddlers.cmbPktHeight7
            cmbPocketWidth(8) = frmToddlers.cmbPktWidth8
            cmbPocketHeight(8) = frmToddlers.cmbPktHeight8
            '=========================================NUMERIC SPINNER BUTTONS
            seBNeckUpDown = frmToddlers.seBNeckUpDown
            ' Each region below gets four spin editors, up/down and left/right for back and front,
            ' plus a front and a back reset button. Here the region is the neck.
            seBNeckLeftRight = frmToddlers.seBNeckLeftRight
            seFNeckUpDown = frmToddlers.seFNeckUpDown
            seFNeckLeftRight = frmToddlers.seFNeckLeftRight
            btnFNeckReset = frmToddlers.btnFNeckReset
            btnBNeckReset = frmToddlers.btnBNeckReset

            ' The same six-control layout as the neck group, bound for the armhole.
            seBArmUpDown = frmToddlers.seBArmUpDown
            seBArmLeftRight = frmToddlers.seBArmLeftRight
            seFArmUpDown = frmToddlers.seFArmUpDown
            seFArmLeftRight = frmToddlers.seFArmLeftRight
            btnFArmReset = frmToddlers.btnFArmReset
            btnBArmReset = frmToddlers.btnBArmReset

            ' The same six-control layout again, bound for the pant.
            seBPantUpDown = frmToddlers.seBPantUpDown
            seBPantLeftRight = frmToddlers.seBPantLeftRight
            seFPantUpDown = frmToddlers.seFPantUpDown
            seFPantLeftRight = frmToddlers.seFPantLeftRight
            btnFPantReset = frmToddlers.btnFPantReset
            btnBPantReset = frmToddlers.btnBPantReset
        Catch ex As Exception
            ' GetCurrentMethod reflects on the running method, so sProcName holds
            ' "LoadToddlerControlArrays" without a hard-coded string that could go stale after a
            ' rename.
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            ' The exception is not rethrown here, so the Sub returns normally after GeneralError,
            ' with the module names bound only up to the failing line.
            GeneralError(sProcName, ex)
        End Try
    End Sub
End Module
