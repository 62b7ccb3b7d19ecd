' modVELSANIAControlArrays routines of modVELSANIAControlArrays.vb that 006 also compile (linked).

Partial Module modVELSANIAControlArrays

    ''' <summary>
    ''' Points the module's shared control variables and fixed-index button arrays at the controls
    ''' of the default frmDefaults instance, so later code can read and set the Defaults form
    ''' through these names. Each variable holds a reference to the control, so a change made
    ''' through it shows on the form. It must run before any code reads these variables. If the
    ''' default instance is disposed and created again, it must run again, because the variables
    ''' would still reference the old controls.
    ''' </summary>
    Friend Sub LoadDefaultsControlArrays()

        ' Reading My.Forms.frmDefaults creates the default instance on first use, so a failure
        ' while the form is being built surfaces at the first assignment and goes to the Catch
        ' below. Any assignment that finished before an exception keeps its new reference.
        Try

            'LOAD CONTROLS INTO CONTROL ARRAYS - DEFAULTS FORM
            rtfNotes = My.Forms.frmDefaults.rtfNotes
            ' Non-input components are shared the same way as the combo boxes: the second rich
            ' text box, the printable link and the printing system of this form instance.
            rtfDefaults = My.Forms.frmDefaults.rtfDefaults
            ctrlPrintLink = My.Forms.frmDefaults.PrintableComponentLink1
            ctrlPrintSys = My.Forms.frmDefaults.PrintingSystem1

            ' Most ease, neck, shoulder, dart, drop and shell combo boxes map to form controls of
            ' the same name. Some take a differently named control, for example
            ' cmbFTorsoDartPosition takes cmbFTorsoDartPos, so renaming a control on the form
            ' means changing the right-hand side here.
            cmbChestEase = My.Forms.frmDefaults.cmbChestEase
            cmbWaistEase = My.Forms.frmDefaults.cmbWaistEase
            cmbHipEase = My.Forms.frmDefaults.cmbHipEase
            cmbCrotchEase = My.Forms.frmDefaults.cmbCrotchEase
            cmbFNeckDepth = My.Forms.frmDefaults.cmbFNeckDepth
            cmbBNeckDepth = My.Forms.frmDefaults.cmbBNeckDepth
            cmbNeckPoint = My.Forms.frmDefaults.cmbNeckPoint
            cmbNeckWidth = My.Forms.frmDefaults.cmbNeckWidth
            cmbSideArmPoint = My.Forms.frmDefaults.cmbSideArmPoint
            cmbArmhole = My.Forms.frmDefaults.cmbArmhole
            cmbShoulderHeight = My.Forms.frmDefaults.cmbShoulderHeight
            cmbShoulderLength = My.Forms.frmDefaults.cmbShoulderLength
            cmbShoulderPoint = My.Forms.frmDefaults.cmbShoulderPoint
            ' cmbSleeveLength and cmbShellSleeveLength (set further down) both reference the
            ' form's cmbShellSleeveLength. They are two names for one control, so a value written
            ' through either appears in both.
            cmbSleeveLength = My.Forms.frmDefaults.cmbShellSleeveLength
            cmbSleeveHemCir = My.Forms.frmDefaults.cmbShellSleeveHemCir
            cmbFLDartLength = My.Forms.frmDefaults.cmbFLDartLength
            cmbBLDartLength = My.Forms.frmDefaults.cmbBLDartLength
            cmbFUDartLength = My.Forms.frmDefaults.cmbFUDartLength
            cmbBUDartLength = My.Forms.frmDefaults.cmbBUDartLength
            cmbFTorsoDartPosition = My.Forms.frmDefaults.cmbFTorsoDartPos
            cmbBTorsoDartPosition = My.Forms.frmDefaults.cmbBTorsoDartPos
            cmbFDartPosition = My.Forms.frmDefaults.cmbFDartPosition
            cmbBDartPosition = My.Forms.frmDefaults.cmbBDartPosition
            cmbSsMove = My.Forms.frmDefaults.cmbSsMove
            cmbCfDrop = My.Forms.frmDefaults.cmbCfDrop
            cmbCbDrop = My.Forms.frmDefaults.cmbCbDrop
            cmbSsDrop = My.Forms.frmDefaults.cmbSsDrop
            cmbFCrotchExt = My.Forms.frmDefaults.cmbFCrotchExt
            cmbBCrotchExt = My.Forms.frmDefaults.cmbBCrotchExt
            cmbLowWaist = My.Forms.frmDefaults.cmbLowWaist
            cmbHipDepth = My.Forms.frmDefaults.cmbHipDepth
            cmbHipShape = My.Forms.frmDefaults.cmbHipShape
            cmbShellSleeveLength = My.Forms.frmDefaults.cmbShellSleeveLength
            cmbShellSleeveHemCir = My.Forms.frmDefaults.cmbShellSleeveHemCir
            cmbShellKneeDepth = My.Forms.frmDefaults.cmbShellKneeDepth
            cmbShellKneeWidth = My.Forms.frmDefaults.cmbShellKneeWidth
            cmbShellPantLength = My.Forms.frmDefaults.cmbShellPantLength
            cmbShellPantHemCir = My.Forms.frmDefaults.cmbShellPantHemCir
            cmbShellLength = My.Forms.frmDefaults.cmbShellLength

            ' Each torso dart array takes slots 0 and 1, so both arrays need at least two
            ' elements. The slot number matches the digit at the end of the option button's name.
            DFTorsoDartBtns(0) = My.Forms.frmDefaults.optFTorsoDarts0
            DFTorsoDartBtns(1) = My.Forms.frmDefaults.optFTorsoDarts1
            DBTorsoDartBtns(0) = My.Forms.frmDefaults.optBTorsoDarts0
            DBTorsoDartBtns(1) = My.Forms.frmDefaults.optBTorsoDarts1

            ' Slots again follow the trailing digit of each option button: 0 to 3 for the front
            ' waist darts and 1 to 3 for the back.
            DFWaistDartBtns(0) = My.Forms.frmDefaults.optFWaistDarts0
            DFWaistDartBtns(1) = My.Forms.frmDefaults.optFWaistDarts1
            DFWaistDartBtns(2) = My.Forms.frmDefaults.optFWaistDarts2
            DFWaistDartBtns(3) = My.Forms.frmDefaults.optFWaistDarts3
            DBWaistDartBtns(1) = My.Forms.frmDefaults.optBWaistDarts1
            DBWaistDartBtns(2) = My.Forms.frmDefaults.optBWaistDarts2
            DBWaistDartBtns(3) = My.Forms.frmDefaults.optBWaistDarts3

            ' The check boxes and finishing combo boxes follow. cmbHemWidth takes the form's
            ' cmbHem, which has a shorter name.
            chkWildCut = My.Forms.frmDefaults.chkWildCut
            chkZeroEase = My.Forms.frmDefaults.chkZeroEase
            cmbSeams = My.Forms.frmDefaults.cmbSeams
            cmbHemWidth = My.Forms.frmDefaults.cmbHem
            cmbFacings = My.Forms.frmDefaults.cmbFacings
            cmbCfExtension = My.Forms.frmDefaults.cmbCfExtension
            cmbCbExtension = My.Forms.frmDefaults.cmbCbExtension
            cmbKneeDepth = My.Forms.frmDefaults.cmbKneeDepth
            cmbKneeWidth = My.Forms.frmDefaults.cmbKneeWidth
            cmbWaistband = My.Forms.frmDefaults.cmbWaistband
            cmbPantFlare = My.Forms.frmDefaults.cmbPantFlare
            ' This replaces the earlier assignment of cmbSleeveHemCir. When the method ends,
            ' cmbSleeveHemCir and cmbSleeveHemWidth both reference the form's cmbSleeveHemWidth,
            ' so moving this line above the first assignment would change which control
            ' cmbSleeveHemCir holds.
            cmbSleeveHemCir = My.Forms.frmDefaults.cmbSleeveHemWidth
            cmbSleeveCuffWidth = My.Forms.frmDefaults.cmbSleeveCuffWidth
            cmbSleeveCuffLength = My.Forms.frmDefaults.cmbSleeveCuffLength
            cmbSleeveCapHeight = My.Forms.frmDefaults.cmbSleeveCapHeight
            cmbSleeveHemWidth = My.Forms.frmDefaults.cmbSleeveHemWidth
            cmbSleeveElbowCir = My.Forms.frmDefaults.cmbSleeveElbowCir
            cmbSleeveElbowDepth = My.Forms.frmDefaults.cmbSleeveElbowDepth
            cmbCollar = My.Forms.frmDefaults.cmbCollar
            cmbFlare = My.Forms.frmDefaults.cmbFlare
            cmbPktBag = My.Forms.frmDefaults.cmbPktBag
            cmbPktDepth = My.Forms.frmDefaults.cmbPktDepth
            cmbPktOpen = My.Forms.frmDefaults.cmbPktOpen

            ' The length and crotch-cut option arrays start at index 1, matching the trailing
            ' digit of each control. Code that loops over them or maps a choice to a number starts
            ' at 1. There are six sheath, four sleeve, five skirt, five pant and four crotch-cut
            ' buttons.
            DSheathLengthBtns(1) = My.Forms.frmDefaults.optSheathLength1
            DSheathLengthBtns(2) = My.Forms.frmDefaults.optSheathLength2
            DSheathLengthBtns(3) = My.Forms.frmDefaults.optSheathLength3
            DSheathLengthBtns(4) = My.Forms.frmDefaults.optSheathLength4
            DSheathLengthBtns(5) = My.Forms.frmDefaults.optSheathLength5
            DSheathLengthBtns(6) = My.Forms.frmDefaults.optSheathLength6
            DSleeveLengthBtns(1) = My.Forms.frmDefaults.optSlvLength1
            DSleeveLengthBtns(2) = My.Forms.frmDefaults.optSlvLength2
            DSleeveLengthBtns(3) = My.Forms.frmDefaults.optSlvLength3
            DSleeveLengthBtns(4) = My.Forms.frmDefaults.optSlvLength4
            DSkirtLengthBtns(1) = My.Forms.frmDefaults.optSkirtLength1
            DSkirtLengthBtns(2) = My.Forms.frmDefaults.optSkirtLength2
            DSkirtLengthBtns(3) = My.Forms.frmDefaults.optSkirtLength3
            DSkirtLengthBtns(4) = My.Forms.frmDefaults.optSkirtLength4
            DSkirtLengthBtns(5) = My.Forms.frmDefaults.optSkirtLength5
            DPantLengthBtns(1) = My.Forms.frmDefaults.optPantLength1
            DPantLengthBtns(2) = My.Forms.frmDefaults.optPantLength2
            DPantLengthBtns(3) = My.Forms.frmDefaults.optPantLength3
            DPantLengthBtns(4) = My.Forms.frmDefaults.optPantLength4
            DPantLengthBtns(5) = My.Forms.frmDefaults.optPantLength5
            DCrotchCutBtns(1) = My.Forms.frmDefaults.optPantCut1
            DCrotchCutBtns(2) = My.Forms.frmDefaults.optPantCut2
            DCrotchCutBtns(3) = My.Forms.frmDefaults.optPantCut3
            DCrotchCutBtns(4) = My.Forms.frmDefaults.optPantCut4

            'Variation Direction Buttons
            'Sheath
            DcmbSheathBlouseLen = My.Forms.frmDefaults.cmbSheathBlouse
            ' The sheath lengths get six combo references in all, blouse through floor, the same
            ' count as the sheath length buttons above.
            DcmbSheathMiniLen = My.Forms.frmDefaults.cmbSheathMini
            DcmbSheathKneeLen = My.Forms.frmDefaults.cmbSheathKnee
            DcmbSheathMidiLen = My.Forms.frmDefaults.cmbSheathMidi
            DcmbSheathMaxiLen = My.Forms.frmDefaults.cmbSheathMaxi
            DcmbSheathFloorLen = My.Forms.frmDefaults.cmbSheathFloor
            'Sleeve
            DcmbSleeveShortLen = My.Forms.frmDefaults.cmbSleeveShort
            ' The sleeve lengths come as length and hem pairs for short, three-quarter, elbow and
            ' wrist, the same four as the sleeve length buttons. cmbSleeveThreeQtrLen takes
            ' cmbSleeveThree.
            DcmbSleeveThreeQtrLen = My.Forms.frmDefaults.cmbSleeveThree
            DcmbSleeveElbowLen = My.Forms.frmDefaults.cmbSleeveElbowLen
            DcmbSleeveWristLen = My.Forms.frmDefaults.cmbSleeveWrist
            DcmbSleeveShortHem = My.Forms.frmDefaults.cmbSleeveShortHem
            DcmbSleeveThreeQtrHem = My.Forms.frmDefaults.cmbSleeveThreeHem
            DcmbSleeveElbowHem = My.Forms.frmDefaults.cmbSleeveElbowHem
            DcmbSleeveWristHem = My.Forms.frmDefaults.cmbSleeveWristHem
            'Skirt
            DcmbSkirtMiniLen = My.Forms.frmDefaults.cmbSkirtMini
            ' The skirt lengths get five references, mini through floor, one for each skirt length
            ' button.
            DcmbSkirtKneeLen = My.Forms.frmDefaults.cmbSkirtKnee
            DcmbSkirtMidiLen = My.Forms.frmDefaults.cmbSkirtMidi
            DcmbSkirtMaxiLen = My.Forms.frmDefaults.cmbSkirtMaxi
            DcmbSkirtFloorLen = My.Forms.frmDefaults.cmbSkirtFloor
            'Pant
            DcmbPantShortsLen = My.Forms.frmDefaults.cmbPantShorts
            ' Each of the five pant cuts, shorts through ankle, gets a length combo and a hem
            ' combo, matching the five pant length buttons.
            DcmbPantBermudaLen = My.Forms.frmDefaults.cmbPantBermuda
            DcmbPantKneeLen = My.Forms.frmDefaults.cmbPantKnee
            DcmbPantCapriLen = My.Forms.frmDefaults.cmbPantCapri
            DcmbPantAnkleLen = My.Forms.frmDefaults.cmbPantAnkle
            DcmbPantShortsHem = My.Forms.frmDefaults.cmbPantShortsHem
            DcmbPantBermudaHem = My.Forms.frmDefaults.cmbPantBermudaHem
            DcmbPantKneeHem = My.Forms.frmDefaults.cmbPantKneeHem
            DcmbPantCapriHem = My.Forms.frmDefaults.cmbPantCapriHem
            DcmbPantAnkleHem = My.Forms.frmDefaults.cmbPantAnkleHem

            'Image Adjustment Arm Spin Controls
            seBArmUpDown = My.Forms.frmDefaults.seBArmUpDown
            ' Each arm image, back and front, has two spin editors: one for up and down and one
            ' for left and right.
            seBArmLeftRight = My.Forms.frmDefaults.seBArmLeftRight
            seFArmUpDown = My.Forms.frmDefaults.seFArmUpDown
            seFArmLeftRight = My.Forms.frmDefaults.seFArmLeftRight

            'Image Adjustment Leg Spin Controls
            seBPantUpDown = My.Forms.frmDefaults.seBPantUpDown
            ' The leg images use the same back and front, two-axis layout as the arm spin editors.
            seBPantLeftRight = My.Forms.frmDefaults.seBPantLeftRight
            seFPantUpDown = My.Forms.frmDefaults.seFPantUpDown
            seFPantLeftRight = My.Forms.frmDefaults.seFPantLeftRight

        Catch ex As Exception

            ' The method name is read by reflection when the error occurs, so the name passed to
            ' GeneralError stays correct if the method is renamed.
            Dim sTrac As String = Reflection.MethodBase.GetCurrentMethod.Name
            ' The Catch does not rethrow, so the caller continues with only the variables that
            ' were set before the failure.
            Call GeneralError(sTrac, ex)

        End Try

    End Sub

End Module
