' Points the module's shared control variables and option-button arrays at the matching controls
' on frmSwimwear, so any code that works through these shared names acts on the swimwear form once
' LoadSwimwearControlArrays has run.
Partial Module modVELSANIAControlArrays


    ' ----- SWIMWEAR -----
    Friend Sub LoadSwimwearControlArrays()
        ' The assignments run in order inside one Try, so an exception on any control skips every
        ' later assignment, and those variables keep whatever they referenced before this call.
        Try

            lstMainStyles = frmSwimwear.lstMainStyles
            chkSort = frmSwimwear.chkSort

            ' Each toolbar variable receives the form's own button object, so later changes made
            ' through tbHome and the rest act directly on frmSwimwear's controls.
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

            ' CAD1 to CAD3 are assigned one by one rather than into an array, unlike the option
            ' buttons below.
            CAD1 = frmSwimwear.CAD1
            CAD2 = frmSwimwear.CAD2
            CAD3 = frmSwimwear.CAD3

            rtfSummary = frmSwimwear.rtfSummary
            rtfDimensions = frmSwimwear.rtfDimensions
            rtfDefaults = frmSwimwear.rtfDefaults
            cmbStretch = frmSwimwear.cmbStretch
            cmbSeams = frmSwimwear.cmbSeams

            cmbHipDepth = frmSwimwear.cmbHipDepth
            cmbRuffleWidth = frmSwimwear.cmbRuffleWidth

            ' The option-button arrays are filled from index 1 upward, so index 1 holds
            ' optBodiceStyle1; slot 0 is never set here.
            BodiceStyleBtns(1) = frmSwimwear.optBodiceStyle1
            BodiceStyleBtns(2) = frmSwimwear.optBodiceStyle2
            BodiceStyleBtns(3) = frmSwimwear.optBodiceStyle3
            BodiceStyleBtns(4) = frmSwimwear.optBodiceStyle4

            PantyBtns(1) = frmSwimwear.optPanties1
            PantyBtns(2) = frmSwimwear.optPanties2
            PantyBtns(3) = frmSwimwear.optPanties3
            PantyBtns(4) = frmSwimwear.optPanties4
            PantyBtns(5) = frmSwimwear.optPanties5

            ' UFDartBtns is filled from the optStyleline buttons, and each index matches the
            ' control's numeric suffix.
            UFDartBtns(1) = frmSwimwear.optStyleline1
            UFDartBtns(2) = frmSwimwear.optStyleline2
            UFDartBtns(3) = frmSwimwear.optStyleline3

            LeotardLegCutBtns(1) = frmSwimwear.optLegCut1
            LeotardLegCutBtns(2) = frmSwimwear.optLegCut2
            LeotardLegCutBtns(3) = frmSwimwear.optLegCut3
            LeotardLegCutBtns(4) = frmSwimwear.optLegCut4
            LeotardLegCutBtns(5) = frmSwimwear.optLegCut5

            cmbCrotchWidth = frmSwimwear.cmbCrotchWidth
            cmbStrapWidth = frmSwimwear.cmbStrapWidth

            cmbFNeckDepth = frmSwimwear.cmbFNeckDepth
            cmbBNeckDepth = frmSwimwear.cmbBNeckDepth
            seBNeckUpDown = frmSwimwear.seBNeckUpDown
            seBNeckLeftRight = frmSwimwear.seBNeckLeftRight
            seFNeckUpDown = frmSwimwear.seFNeckUpDown
            seFNeckLeftRight = frmSwimwear.seFNeckLeftRight
            btnFNeckReset = frmSwimwear.btnFNeckReset
            btnBNeckReset = frmSwimwear.btnBNeckReset

            seBArmUpDown = frmSwimwear.seBArmUpDown
            seBArmLeftRight = frmSwimwear.seBArmLeftRight
            seFArmUpDown = frmSwimwear.seFArmUpDown
            seFArmLeftRight = frmSwimwear.seFArmLeftRight
            btnFArmReset = frmSwimwear.btnFArmReset
            btnBArmReset = frmSwimwear.btnBArmReset

        Catch ex As Exception
            ' The routine's name is taken by reflection so GeneralError reports it without a
            ' hard-coded string; the error is not rethrown, so the caller carries on.
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try
    End Sub

End Module
