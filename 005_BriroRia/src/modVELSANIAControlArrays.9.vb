' Binds the controls of the pants form frmPants to module-level variables and to index-addressed
' arrays, so other routines of this module can reach a control by a shared name or by its option
' number instead of going through the form. Single controls are copied one per variable, while
' each numbered group of option buttons or combos is stored so that the control ending in digit N
' lands in slot N of its array. Everything runs inside one Try block, so the first exception stops
' the copying at that point, leaves the earlier assignments in place and is handed to GeneralError
' along with this method's name. Code that reads these variables only sees frmPants's controls
' once LoadPantsControlArrays has run.
Option Strict Off
Option Explicit On

Imports System.Reflection

Partial Module modVELSANIAControlArrays
    
    ''' <summary>
    ''' Friend, so any code in the assembly can call it; it takes no arguments and reads only
    ''' frmPants, so each call rebinds every variable to the controls of whatever frmPants refers to
    ''' at that moment.
    ''' </summary>
    Friend Sub LoadPantsControlArrays()
        
        Try
            
            ' These are plain one-to-one copies: each module variable receives the form control of
            ' the same name, except where noted below.
            lstMainStyles = frmPants.lstMainStyles
            chkSort = frmPants.chkSort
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
            CAD1 = frmPants.CAD1
            CAD2 = frmPants.CAD2
            CAD3 = frmPants.CAD3
            rtfSummary = frmPants.rtfSummary
            rtfDimensions = frmPants.rtfDimensions
            rtfDefaults = frmPants.rtfDefaults
            cmbStretch = frmPants.cmbStretch
            cmbZipperType = frmPants.cmbZipperType
            cmbFLDartLength = frmPants.cmbFLDartLength
            cmbBLDartLength = frmPants.cmbBLDartLength
            cmbLength = frmPants.cmbLength
            ' cmbPantLength and cmbLength both end up referring to frmPants.cmbLength, so a change
            ' made through either name affects the same combo.
            cmbPantLength = frmPants.cmbLength
            cmbHipDepth = frmPants.cmbHipDepth
            cmbHipShape = frmPants.cmbHipShape
            cmbLPocketHeight = frmPants.cmbLPocketHeight
            cmbPktDepth = frmPants.cmbPktDepth
            cmbPktOpen = frmPants.cmbPktOpen
            cmbPktBag = frmPants.cmbPktBag
            cmbFlare = frmPants.cmbFlare
            ' Like the length pair, cmbFlare and cmbPantFlare share frmPants.cmbFlare.
            cmbPantFlare = frmPants.cmbFlare
            cmbCuffWidth = frmPants.cmbCuffWidth
            cmbRuffleWidth = frmPants.cmbRuffleWidth
            cmbGodetHeight = frmPants.cmbGodetHeight
            cmbGodetWidth = frmPants.cmbGodetWidth
            cmbRuffleGathers = frmPants.cmbRuffleGathers
            cmbFDartPosition = frmPants.cmbFDartPosition
            cmbBDartPosition = frmPants.cmbBDartPosition
            cmbSsMove = frmPants.cmbSsMove
            cmbCfDrop = frmPants.cmbCfDrop
            cmbCbDrop = frmPants.cmbCbDrop
            cmbSsDrop = frmPants.cmbSsDrop
            cmbFCrotchExt = frmPants.cmbFCrotchExt
            cmbBCrotchExt = frmPants.cmbBCrotchExt
            cmbLowWaist = frmPants.cmbLowWaist
            cmbWaistband = frmPants.cmbWaistband
            cmbHemCir = frmPants.cmbHemCir
            cmbKneeWidth = frmPants.cmbKneeWidth
            cmbKneeDepth = frmPants.cmbKneeDepth
            cmbPleatWidth = frmPants.cmbPleatWidth
            cmbLYokeDepth = frmPants.cmbLYokeDepth
            cmbPanelWidth = frmPants.cmbPanelWidth
            ' This repeats the earlier cmbPantFlare assignment, and the variable still ends up
            ' holding frmPants.cmbFlare.
            cmbPantFlare = frmPants.cmbFlare
            cmbWaistEase = frmPants.cmbWaistEase
            cmbHipEase = frmPants.cmbHipEase
            cmbCrotchEase = frmPants.cmbCrotchEase
            cmbSeams = frmPants.cmbSeams
            cmbFacings = frmPants.cmbFacings
            ' cmbHemWidth takes frmPants.cmbHem, so the module name and the form name differ here;
            ' search for cmbHem when tracing this combo on the form.
            cmbHemWidth = frmPants.cmbHem

            ' Option groups are indexed by the digit in the control name: optLegCut1 goes to
            ' PantLegStyleBtns(1), and so on. Slot 0 of this array is not assigned here, so loops
            ' over it should start at 1.
            PantLegStyleBtns(1) = frmPants.optLegCut1
            PantLegStyleBtns(2) = frmPants.optLegCut2
            PantLegStyleBtns(3) = frmPants.optLegCut3
            PantLegStyleBtns(4) = frmPants.optLegCut4
            PantLegStyleBtns(5) = frmPants.optLegCut5

            LDartBtns(1) = frmPants.optLDarts1
            LDartBtns(2) = frmPants.optLDarts2
            LDartBtns(3) = frmPants.optLDarts3
            LDartBtns(4) = frmPants.optLDarts4

            WrapShapeBtns(1) = frmPants.optWrapShape1
            WrapShapeBtns(2) = frmPants.optWrapShape2
            WrapShapeBtns(3) = frmPants.optWrapShape3
            WrapShapeBtns(4) = frmPants.optWrapShape4
            WrapShapeBtns(5) = frmPants.optWrapShape5
            WrapShapeBtns(6) = frmPants.optWrapShape6

            WaistBtns(1) = frmPants.optWaist1
            WaistBtns(2) = frmPants.optWaist2
            WaistBtns(3) = frmPants.optWaist3
            WaistBtns(4) = frmPants.optWaist4
            WaistBtns(5) = frmPants.optWaist5
            WaistBtns(6) = frmPants.optWaist6
            WaistBtns(7) = frmPants.optWaist7
            WaistBtns(8) = frmPants.optWaist8
            WaistBtns(9) = frmPants.optWaist9
            WaistBtns(10) = frmPants.optWaist10
            WaistBtns(11) = frmPants.optWaist11

            ' LClosureBtns, LPockets, FWaistDartBtns and PantHemBtns start at index 0, unlike the
            ' leg, dart, wrap and waist arrays above, which start at 1.
            LClosureBtns(0) = frmPants.optClosure0
            LClosureBtns(1) = frmPants.optClosure1
            LClosureBtns(2) = frmPants.optClosure2
            LClosureBtns(3) = frmPants.optClosure3
            LClosureBtns(4) = frmPants.optClosure4
            LClosureBtns(5) = frmPants.optClosure5
            LClosureBtns(6) = frmPants.optClosure6
            LClosureBtns(7) = frmPants.optClosure7
            LClosureBtns(8) = frmPants.optClosure8
            LClosureBtns(9) = frmPants.optClosure9
            LClosureBtns(10) = frmPants.optClosure10
            ' Indexes 11 through 14 are skipped, and only 15 and 16 are filled after 10. Code
            ' walking LClosureBtns from 0 to 16 therefore meets four slots this routine never
            ' sets.
            LClosureBtns(15) = frmPants.optClosure15
            LClosureBtns(16) = frmPants.optClosure16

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

            FWaistDartBtns(0) = frmPants.optFWaistDarts0
            FWaistDartBtns(1) = frmPants.optFWaistDarts1
            FWaistDartBtns(2) = frmPants.optFWaistDarts2
            FWaistDartBtns(3) = frmPants.optFWaistDarts3

            ' The back set starts at 1 while the front set starts at 0, so index 0 is filled only
            ' in FWaistDartBtns.
            BWaistDartBtns(1) = frmPants.optBWaistDarts1
            BWaistDartBtns(2) = frmPants.optBWaistDarts2
            BWaistDartBtns(3) = frmPants.optBWaistDarts3

            PantHemBtns(0) = frmPants.optHem0
            PantHemBtns(1) = frmPants.optHem1
            PantHemBtns(2) = frmPants.optHem2
            PantHemBtns(3) = frmPants.optHem3
            PantHemBtns(4) = frmPants.optHem4
            PantHemBtns(5) = frmPants.optHem5
            PantHemBtns(6) = frmPants.optHem6
            PantHemBtns(7) = frmPants.optHem7
            PantHemBtns(8) = frmPants.optHem8
            PantHemBtns(9) = frmPants.optHem9
            PantHemBtns(10) = frmPants.optHem10
            PantHemBtns(11) = frmPants.optHem11
            PantHemBtns(12) = frmPants.optHem12
            ' Index 13 is skipped, so this routine fills PantHemBtns slots 0 to 12 and 14 only.
            PantHemBtns(14) = frmPants.optHem14

            GodetStyleBtns(1) = frmPants.optGodetStyle1
            GodetStyleBtns(2) = frmPants.optGodetStyle2
            GodetStyleBtns(3) = frmPants.optGodetStyle3

            chkPantGusset = frmPants.chkPantGusset
            chkWildCut = frmPants.chkWildCut
            ' chkSkortPanel is the one checkbox whose variable name differs from its form control,
            ' chkSkort.
            chkSkortPanel = frmPants.chkSkort
            chkBeltLoops = frmPants.chkBeltLoops

            WaistFitBtns(1) = frmPants.optWaistFit1
            WaistFitBtns(2) = frmPants.optWaistFit2
            WaistFitBtns(3) = frmPants.optWaistFit3

            CrotchCutBtns(1) = frmPants.optPantCut1
            CrotchCutBtns(2) = frmPants.optPantCut2
            CrotchCutBtns(3) = frmPants.optPantCut3

            PantLengthBtns(1) = frmPants.optPantLength1
            PantLengthBtns(2) = frmPants.optPantLength2
            PantLengthBtns(3) = frmPants.optPantLength3
            PantLengthBtns(4) = frmPants.optPantLength4
            PantLengthBtns(5) = frmPants.optPantLength5

            ' Pockets 1 to 8 fill three arrays at the same index n, matching the digit in the form
            ' names cmbPocketN, cmbPktWidthN and cmbPktHeightN. Index 0 is left untouched in all
            ' three arrays.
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

            ' Front and back each get an up/down control, a left/right control and a reset button,
            ' copied as plain references like the single controls above.
            seBPantUpDown = frmPants.seBPantUpDown
            seBPantLeftRight = frmPants.seBPantLeftRight
            seFPantUpDown = frmPants.seFPantUpDown
            seFPantLeftRight = frmPants.seFPantLeftRight
            btnFPantReset = frmPants.btnFPantReset
            btnBPantReset = frmPants.btnBPantReset
             
        Catch ex As Exception
            ' GetCurrentMethod().Name yields "LoadPantsControlArrays", so the error report names
            ' this routine. Execution then leaves the Sub, and the assignments after the failing
            ' line are not attempted.
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try
    End Sub
    
End Module
