' Points the module's shared control variables and control arrays at the controls of frmInfants,
' so that code reading those variables works on the infant form. Each variable is set by plain
' reference assignment inside one With block, so the form's controls must exist before the call,
' and each array must already be sized for the highest index used. Any exception stops the copying
' at the failing line and is passed to GeneralError with this method's name, leaving the later
' variables unchanged.
Partial Module modVELSANIAControlArrays

    Friend Sub LoadInfantControlArrays()

        Try
            ' frmInfants is the project's default form instance, which Visual Basic creates on
            ' first access if none exists yet, so every assignment below reads controls from that
            ' one instance.
            With frmInfants
                lstMainStyles = .lstMainStyles
                chkSort = .chkSort
                lstFNeckStyles = .lstFNeckStyles
                lstSleeveStyles = .lstSleeveStyles
                ' The module variable and the form control have different names here, so renaming
                ' either side needs this mapping kept in step.
                lstSleeveCuffStyles = .lstSleeveCuffs
                lstCollarStyles = .lstCollarStyles

                tbHome = .tbHome
                tbCharts = .tbCharts
                tbDefaults = .tbDefaults
                tbSave = .tbSave
                tbPrint = .tbPrint
                tbGuideSheet = .tbGuideSheet
                tbSloper = .tbSloper
                tbHelp = .tbHelp

                tbZoomAll = .tbZoomAll
                tbZoomWin = .tbZoomWin
                tbFullScreen = .tbFullScreen

                tbEase = .tbEase
                tbDecimal = .tbDecimal

                CAD1 = .CAD1
                CAD2 = .CAD2
                CAD3 = .CAD3

                rtfSummary = .rtfSummary
                rtfDimensions = .rtfDimensions
                rtfDefaults = .rtfDefaults

                cmdCapReset = .cmdCapReset
                cmdCapDown = .cmdCapDown
                cmdCapUp = .cmdCapUp

                cmbZipperType = .cmbZipperType
                cmbStretch = .cmbStretch
                cmbFootLength = .cmbFootLength

                chkLapShoulder = .chkLapShoulder
                chkSnapCrotch = .chkSnapCrotch
                chkShoulderPlacket = .chkShoulderPlacket

                cmbFNeckDepth = .cmbFNeckDepth
                cmbBNeckDepth = .cmbBNeckDepth

                cmbNeckPoint = .cmbNeckPoint
                cmbNeckWidth = .cmbNeckWidth

                cmbButton = .cmbButton

                cmbSleeveHemCir = .cmbSleeveHemCir
                cmbSleeveCuffWidth = .cmbSleeveCuffWidth
                cmbSleeveCuffLength = .cmbSleeveCuffLength
                cmbSleeveCapHeight = .cmbSleeveCapHeight
                cmbSleeveLength = .cmbSleeveLength

                cmbCollar = .cmbCollar
                cmbCollarBandHeight = .cmbCollarBandHeight
                cmbCollarBandWidth = .cmbCollarBandWidth

                cmbArmhole = .cmbArmhole

                cmbLPocketHeight = .cmbLPocketHeight

                cmbFCrotchExt = .cmbFCrotchExt
                cmbBCrotchExt = .cmbBCrotchExt

                cmbCrotchWidth = .cmbCrotchWidth

                cmbCrotchEase = .cmbCrotchEase

                cmbWaistband = .cmbWaistband

                cmbLength = .cmbLength
                ' cmbLength and cmbSkirtLength both end up referring to the same combo box, so a
                ' value set through either name is read back through the other.
                cmbSkirtLength = .cmbLength
                cmbPantLength = .cmbPantLength

                cmbRuffleWidth = .cmbRuffleWidth
                cmbRuffleGathers = .cmbRuffleGathers

                cmbSkirtGathers = .cmbSkirtGathers

                ' Chest ease comes from the form's general cmbEase box, and hem width further down
                ' comes from cmbHem, so the module names do not match the form names.
                cmbChestEase = .cmbEase

                cmbSeams = .cmbSeams

                cmbHemWidth = .cmbHem

                cmbPktBag = .cmbPktBag
                cmbPktDepth = .cmbPktDepth
                cmbPktOpen = .cmbPktOpen

                ' Only indices 1 and 2 are filled, and index 0 is not assigned by this method.
                DressSkirtBtns(1) = .optSkirt1
                DressSkirtBtns(2) = .optSkirt2

                ' Hem buttons use sparse indices 0, 1, 2, 8 and 12, so HemBtns needs at least 13
                ' elements. A shorter array throws IndexOutOfRangeException here, which is caught
                ' below, and every assignment after it is skipped. Indices 3 to 7 and 9 to 11 are
                ' not set by this method.
                HemBtns(0) = .optHem0
                HemBtns(1) = .optHem1
                HemBtns(2) = .optHem2
                HemBtns(8) = .optHem8
                HemBtns(12) = .optHem12

                ' The same sparse pattern applies here, with indices 0, 1, 3 and 6, so
                ' UClosureBtns needs at least 7 slots.
                UClosureBtns(0) = .optClosure0
                UClosureBtns(1) = .optClosure1
                UClosureBtns(3) = .optClosure3
                UClosureBtns(6) = .optClosure6

                SleeveSeamBtns(1) = .optUnderarmSeam1
                SleeveSeamBtns(2) = .optUnderarmSeam2

                ' Indices 0 to 4 are filled without gaps.
                LPockets(0) = .optLPocket0
                LPockets(1) = .optLPocket1
                LPockets(2) = .optLPocket2
                LPockets(3) = .optLPocket3
                LPockets(4) = .optLPocket4

                lblCapEase = .lblCapEase

                ' Pocket slots run from 1 through 8, and index 0 is not assigned.
                cmbPocket(1) = .cmbPocket1
                cmbPocket(2) = .cmbPocket2
                cmbPocket(3) = .cmbPocket3
                cmbPocket(4) = .cmbPocket4
                cmbPocket(5) = .cmbPocket5
                cmbPocket(6) = .cmbPocket6
                cmbPocket(7) = .cmbPocket7
                cmbPocket(8) = .cmbPocket8

                ' The width and height boxes for a pocket share its index, so cmbPocketWidth(n)
                ' and cmbPocketHeight(n) pair with cmbPocket(n).
                cmbPocketWidth(1) = .cmbPktWidth1
                cmbPocketHeight(1) = .cmbPktHeight1
                cmbPocketWidth(2) = .cmbPktWidth2
                cmbPocketHeight(2) = .cmbPktHeight2
                cmbPocketWidth(3) = .cmbPktWidth3
                cmbPocketHeight(3) = .cmbPktHeight3
                cmbPocketWidth(4) = .cmbPktWidth4
                cmbPocketHeight(4) = .cmbPktHeight4
                cmbPocketWidth(5) = .cmbPktWidth5
                cmbPocketHeight(5) = .cmbPktHeight5
                cmbPocketWidth(6) = .cmbPktWidth6
                cmbPocketHeight(6) = .cmbPktHeight6
                cmbPocketWidth(7) = .cmbPktWidth7
                cmbPocketHeight(7) = .cmbPktHeight7
                cmbPocketWidth(8) = .cmbPktWidth8
                cmbPocketHeight(8) = .cmbPktHeight8

                'infant neck/yoke updown and left-right spinners and reset buttons
                seBNeckUpDown = .seBNeckUpDown
                seBNeckLeftRight = .seBNeckLeftRight
                seFNeckUpDown = .seFNeckUpDown
                seFNeckLeftRight = .seFNeckLeftRight
                btnFNeckReset = .btnFNeckReset
                btnBNeckReset = .btnBNeckReset

                'infant arm updown and left-right spinners and reset buttons
                seBArmUpDown = .seBArmUpDown
                seBArmLeftRight = .seBArmLeftRight
                seFArmUpDown = .seFArmUpDown
                seFArmLeftRight = .seFArmLeftRight
                btnFArmReset = .btnFArmReset
                btnBArmReset = .btnBArmReset

                'infant pant updown and left-right spinners and reset buttons
                seBPantUpDown = .seBPantUpDown
                seBPantLeftRight = .seBPantLeftRight
                seFPantUpDown = .seFPantUpDown
                seFPantLeftRight = .seFPantLeftRight
                btnFPantReset = .btnFPantReset
                btnBPantReset = .btnBPantReset

            End With

        Catch ex As Exception
            ' The name of the running method is taken by reflection, so the error report names
            ' this loader without a hard-coded string.
            Dim Trace As String = System.Reflection.MethodInfo.GetCurrentMethod.Name

            ' Nothing is rethrown, so the caller carries on with only the assignments that
            ' finished before the failure.
            GeneralError(Trace, ex)

        End Try

    End Sub

End Module
