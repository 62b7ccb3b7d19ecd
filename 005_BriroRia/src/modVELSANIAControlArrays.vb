' Gathers references to the controls of the Slopers form's default instance into module-level
' variables, so other code can reach them by short names and, for the waist dart option buttons,
' by index. One routine does all the copying inside a single Try block. The variables it fills are
' declared in another part of this partial module. Only references are copied, so each variable
' points at a control on that one form instance. Any failure goes to the shared error routine
' instead of being thrown to the caller.
Imports DevExpress.XtraBars
Imports DevExpress.XtraEditors
Imports DevExpress.XtraRichEdit
Imports DevExpress.XtraPrinting

Partial Module modVELSANIAControlArrays

    ''' <summary>
    ''' Must run before any code that reads these variables. If the default form instance is
    ''' disposed and later recreated through My.Forms, the variables still point at the old controls
    ''' until this runs again.
    ''' </summary>
    Friend Sub LoadSloperControlArrays()

        Try

            'LOAD CONTROLS INTO CONTROL ARRAYS - SLOPERS FORM

            lstMainStyles = My.Forms.frmSlopers.lstMainStyles
            chkSort = My.Forms.frmSlopers.chkSort
            tbHome = My.Forms.frmSlopers.tbHome
            tbCharts = My.Forms.frmSlopers.tbCharts
            tbDefaults = My.Forms.frmSlopers.tbDefaults
            tbSave = My.Forms.frmSlopers.tbSave
            tbPrint = My.Forms.frmSlopers.tbPrint
            tbGuideSheet = My.Forms.frmSlopers.tbGuideSheet
            tbSloper = My.Forms.frmSlopers.tbSloper
            tbHelp = My.Forms.frmSlopers.tbHelp
            tbZoomAll = My.Forms.frmSlopers.tbZoomAll
            tbZoomWin = My.Forms.frmSlopers.tbZoomWin
            tbFullScreen = My.Forms.frmSlopers.tbFullScreen
            tbEase = My.Forms.frmSlopers.tbEase
            tbDecimal = My.Forms.frmSlopers.tbDecimal

            'Panel Controls
            CAD1 = My.Forms.frmSlopers.CAD1
            CAD2 = My.Forms.frmSlopers.CAD2
            CAD3 = My.Forms.frmSlopers.CAD3

            rtfSummary = My.Forms.frmSlopers.rtfSummary
            rtfDimensions = My.Forms.frmSlopers.rtfDimensions
            rtfDefaults = My.Forms.frmSlopers.rtfDefaults

            ' Each combo box is stored under a variable of the same name as its control, except
            ' for the torso dart position box further down.
            cmbChestEase = My.Forms.frmSlopers.cmbChestEase
            cmbWaistEase = My.Forms.frmSlopers.cmbWaistEase
            cmbHipEase = My.Forms.frmSlopers.cmbHipEase
            cmbCrotchEase = My.Forms.frmSlopers.cmbCrotchEase
            cmbSeams = My.Forms.frmSlopers.cmbSeams
            cmbCrotchWidth = My.Forms.frmSlopers.cmbCrotchWidth
            cmbSideArmPoint = My.Forms.frmSlopers.cmbSideArmPoint
            cmbShoulderLength = My.Forms.frmSlopers.cmbShoulderLength
            cmbShoulderPoint = My.Forms.frmSlopers.cmbShoulderPoint
            cmbShoulderHeight = My.Forms.frmSlopers.cmbShoulderHeight
            cmbArmhole = My.Forms.frmSlopers.cmbArmhole
            cmbFNeckDepth = My.Forms.frmSlopers.cmbFNeckDepth
            cmbBNeckDepth = My.Forms.frmSlopers.cmbBNeckDepth
            cmbNeckPoint = My.Forms.frmSlopers.cmbNeckPoint
            cmbNeckWidth = My.Forms.frmSlopers.cmbNeckWidth
            cmbFLDartLength = My.Forms.frmSlopers.cmbFLDartLength
            cmbBLDartLength = My.Forms.frmSlopers.cmbBLDartLength
            cmbFDartPosition = My.Forms.frmSlopers.cmbFDartPosition
            cmbBDartPosition = My.Forms.frmSlopers.cmbBDartPosition
            ' The variable name differs from the form's control name here, so a search by one name
            ' will not find the other.
            cmbBTorsoDartPosition = My.Forms.frmSlopers.cmbBTorsoDartPos
            cmbHipDepth = My.Forms.frmSlopers.cmbHipDepth
            cmbHipShape = My.Forms.frmSlopers.cmbHipShape
            cmbLowWaist = My.Forms.frmSlopers.cmbLowWaist

            ' These two variables were already set above from the same controls, so assigning them
            ' again leaves them unchanged.
            cmbArmhole = My.Forms.frmSlopers.cmbArmhole
            cmbSideArmPoint = My.Forms.frmSlopers.cmbSideArmPoint
            cmbSsMove = My.Forms.frmSlopers.cmbSsMove
            cmbCfDrop = My.Forms.frmSlopers.cmbCfDrop
            cmbCbDrop = My.Forms.frmSlopers.cmbCbDrop
            cmbSsDrop = My.Forms.frmSlopers.cmbSsDrop
            cmbFCrotchExt = My.Forms.frmSlopers.cmbFCrotchExt
            cmbBCrotchExt = My.Forms.frmSlopers.cmbBCrotchExt

            'Check Boxes
            chkWildCut = My.Forms.frmSlopers.chkWildCut

            'Option Buttons - all in arrays
            FWaistDartBtns(1) = My.Forms.frmSlopers.optFWaistDarts1
            ' These arrays are filled only at indices 1 through 3, so index 0 is never set here
            ' and loops over these buttons should start at 1.
            FWaistDartBtns(2) = My.Forms.frmSlopers.optFWaistDarts2
            FWaistDartBtns(3) = My.Forms.frmSlopers.optFWaistDarts3

            BWaistDartBtns(1) = My.Forms.frmSlopers.optBWaistDarts1
            BWaistDartBtns(2) = My.Forms.frmSlopers.optBWaistDarts2
            BWaistDartBtns(3) = My.Forms.frmSlopers.optBWaistDarts3

            'Image Adjustment Neckline Spin Controls
            seBNeckUpDown = My.Forms.frmSlopers.seBNeckUpDown
            ' Each side has up-down and left-right spinners plus its own reset button, and the arm
            ' and leg groups below follow the same back and front pattern.
            seBNeckLeftRight = My.Forms.frmSlopers.seBNeckLeftRight
            seFNeckUpDown = My.Forms.frmSlopers.seFNeckUpDown
            seFNeckLeftRight = My.Forms.frmSlopers.seFNeckLeftRight
            btnFNeckReset = My.Forms.frmSlopers.btnFNeckReset
            btnBNeckReset = My.Forms.frmSlopers.btnBNeckReset

            'Image Adjustment Arm Spin Controls
            seBArmUpDown = My.Forms.frmSlopers.seBArmUpDown
            seBArmLeftRight = My.Forms.frmSlopers.seBArmLeftRight
            seFArmUpDown = My.Forms.frmSlopers.seFArmUpDown
            seFArmLeftRight = My.Forms.frmSlopers.seFArmLeftRight
            btnFArmReset = My.Forms.frmSlopers.btnFArmReset
            btnBArmReset = My.Forms.frmSlopers.btnBArmReset


            'Image Adjustment Leg Spin Controls
            seBPantUpDown = My.Forms.frmSlopers.seBPantUpDown
            seBPantLeftRight = My.Forms.frmSlopers.seBPantLeftRight
            seFPantUpDown = My.Forms.frmSlopers.seFPantUpDown
            seFPantLeftRight = My.Forms.frmSlopers.seFPantLeftRight
            btnFPantReset = My.Forms.frmSlopers.btnFPantReset
            btnBPantReset = My.Forms.frmSlopers.btnBPantReset

        Catch ex As Exception

            ' Takes the method name at run time, so the error report says where the failure
            ' happened without a hard-coded string.
            Dim sTrac As String = Reflection.MethodBase.GetCurrentMethod.Name
            ' The exception is not rethrown, so the caller carries on. Variables assigned before
            ' the failing line keep their new references, and later ones keep their earlier
            ' values.
            Call GeneralError(sTrac, ex)

        End Try

    End Sub

End Module
