' These procedures keep three pieces of shared state in step: the numeric style codes in udtStyle,
' their display strings in udtStyleText, and the enabled, checked or text state of the form's
' option controls. Each procedure reads the current style and enables or disables button arrays
' and combo boxes. When a current choice becomes unavailable, it resets the code and the matching
' text, then checks the matching button. The module-level flags gbSetHemTreatment, gbSetHemShape,
' gbSetBackClosure and gbLoadStyle decide whether the ByStyle routines run or defaults are
' rewritten. Some procedures pass errors to GeneralError, or GeneralErrorNoDialog, with their own
' name found through reflection.
Imports System.Reflection
Imports DevExpress.XtraBars
Imports DevExpress.XtraEditors
Imports System.ComponentModel

Module modSetComponentOptions

    ''' <summary>
    ''' Any of the three box pleats (side, centre front, centre back) keeps the pleat width combo
    ''' enabled. So turning the side pleat off disables the width only when the front and back
    ''' pleats are also off.
    ''' </summary>
    Friend Sub SetSideBoxPleats()

        '*********************************************************************************************
        ' Description:  Sets user interface control availability and values based on tailored settings.
        ' Returns:      None
        '*********************************************************************************************

        Try

            If udtStyle.SsBoxPleat = True Then
                ' A side box pleat rules out the narrow hem shape, so a narrow selection must fall
                ' back to straight.
                HemShapeBtns(NARROW_HEM_SHAPE).Enabled = False
                If udtStyle.HemShape = NARROW_HEM_SHAPE Then
                    udtStyle.HemShape = STRAIGHT_HEM_SHAPE
                    udtStyleText.HemShape = "Straight"
                    ' The button is indexed by udtStyle.HemShape after it has been updated, so the
                    ' straight button is the one checked. Code, text and control then agree.
                    HemShapeBtns(udtStyle.HemShape).Checked = True
                End If
                cmbPleatWidth.Enabled = True
            Else
                HemShapeBtns(NARROW_HEM_SHAPE).Enabled = True
                If udtStyle.CFBoxPleat = False And udtStyle.CbBoxPleat = False Then
                    cmbPleatWidth.Enabled = False
                End If
            End If

        Catch ex As Exception

            ' Reflection supplies this procedure's name for the error report, so the name need not
            ' be hard-coded.
            Dim strProcName As String = MethodBase.GetCurrentMethod().Name
            GeneralError(strProcName, ex)

        End Try

    End Sub

    ''' <summary>
    ''' The hem, centre extension and pleat routines run in a fixed sequence. The wrap-shape and
    ''' circle-skirt settings for the selected skirt style (LStyle) are applied last.
    ''' </summary>
    Friend Sub SetDressWaistSkirtStyles()

        '*********************************************************************************************
        ' Description:  Sets user interface control availability and values based on tailored settings.
        ' Returns:      None
        '*********************************************************************************************

        Try

            EnableSkirtStyleSettings()

            EnableHemSweepByStyle()

            ' Hem shape is re-derived only when gbSetHemShape is not set and the garment type is
            ' not 5.
            If gbSetHemShape = False Then
                If giGarmentType <> 5 Then
                    EnableHemShapeByStyle()
                End If
            End If

            ' gbSetHemTreatment is True only while SetHemTreatmentOptions runs, since it is set at
            ' its start and cleared in its Finally block. While it is set, the hem treatment is
            ' not re-derived here.
            If gbSetHemTreatment = False Then
                EnableHemlineTreatmentByStyle()
            End If

            EnableCenterExtensionByStyle()

            EnableDressSkirtPleatsByStyle()

            EnableInitialSkirtStyleSettings()

            SetDressWaistSkirtDarts()

            ' This only turns the wrap shape on for the NW seam style. No branch here turns it off
            ' for other styles.
            If udtStyle.LStyle = NW_SEAM_SKIRT_STYLE Then
                EnableSkirtWrapShape(True)
            End If

            ' LStyle 3 enables the circle skirt options; every other value disables them.
            Select Case udtStyle.LStyle

                Case 3

                    EnableCircleSkirts(True)

                Case Else

                    EnableCircleSkirts(False)

            End Select

        Catch ex As Exception

            Dim strProcName As String = MethodBase.GetCurrentMethod().Name
            GeneralError(strProcName, ex)

        End Try

    End Sub

    ''' <summary>
    ''' The armhole type comes from garment type and shoulder length. Garment type 1 always gets a
    ''' standard armhole. For other types, a length above 0.375 gives a deltoid armhole, a length at
    ''' or below -0.25 gives off-the-shoulder, and anything between gives standard. For example, 0.5
    ''' with sleeve style 3 gives deltoid with No Sleeve. A length of -0.25 with sleeve 8 gives
    ''' standard and keeps the sleeve. A length of 0 gives standard.
    ''' </summary>
    Friend Sub SetShoulderLength()

        '*********************************************************************************************
        ' Description:  This procedure sets the user interface to handle the shoulder length settings.
        ' Returns:      None
        ' Globals:      udtStyle, udtStyleText, udtSetting
        '*********************************************************************************************

        Try

            Select Case giGarmentType

                Case 1

                    udtStyle.ArmholeType = STANDARD_ARMHOLE

                Case Else

                    ' VB's / is floating division, so 3 / 8 is 0.375. A length of exactly 0.375
                    ' fails both tests and gets a standard armhole.
                    If udtSetting.ShoulderLength > 3 / 8 Then

                        udtStyle.ArmholeType = DELTOID_ARMHOLE

                        Select Case udtStyle.SleeveStyle

                            ' The listed sleeve styles stay as selected with a deltoid armhole.
                            ' Any other style is replaced by No Sleeve, in both code and text.
                            Case 1, 2, 5, 6, 7, 9, 11, 12, 13, 17, 21, 22, 24, 25, 26, 27, 28, 42, 43, 45

                            Case Else

                                udtStyle.SleeveStyle = NO_SLEEVE
                                udtStyleText.SleeveStyle = "No Sleeve"

                        End Select

                    ElseIf udtSetting.ShoulderLength <= -0.25 Then

                        Select Case udtStyle.SleeveStyle

                            ' These sleeve styles are kept even at a very short shoulder, but the
                            ' armhole reverts to standard instead of off-the-shoulder.
                            Case 8, 14, 18, 34, 44

                                udtStyle.ArmholeType = STANDARD_ARMHOLE

                            Case Else

                                udtStyle.SleeveStyle = NO_SLEEVE
                                udtStyleText.SleeveStyle = "No Sleeve"
                                udtStyle.ArmholeType = OFF_THE_SHOULDER_ARMHOLE

                        End Select

                    Else

                        udtStyle.ArmholeType = STANDARD_ARMHOLE

                    End If

            End Select

        Catch ex As Exception

            Dim strProcName As String = MethodBase.GetCurrentMethod().Name
            ' Errors here go to GeneralErrorNoDialog, unlike the GeneralError calls in the other
            ' procedures of this module.
            GeneralErrorNoDialog(strProcName, ex)

        End Try

    End Sub

    Friend Sub SetPeplumStyles()

        '*********************************************************************************************
        ' Description:  Sets user interface control availability and values based on tailored settings.
        ' Returns:      None
        '*********************************************************************************************

        If gbSetBackClosure = False Then
            EnableBackClosuresByStyle()
        End If

        ' No closure and beads are never allowed for a peplum. If either is currently selected,
        ' ResetFrontClosureOption is called to move off it.
        UClosureBtns(NO_CLOSURE).Enabled = False
        UClosureBtns(BEADS_CLOSURE).Enabled = False

        Select Case udtStyle.UClosure
            Case NO_CLOSURE, BEADS_CLOSURE
                ResetFrontClosureOption()
        End Select

        ' Ruffle gathers stay usable only for a gathered midriff or a ruffle hem. The Gathered
        ' peplum case below re-enables them anyway.
        If udtStyleText.MidriffStyle <> "Gathered" And udtStyleText.HemlineTreatment <> "Ruffle" Then
            cmbRuffleGathers.Enabled = False
        End If

        ' Belting makes the facing midriff available, but the Gathered peplum case disables it
        ' again whatever the belt state.
        If udtStyle.BeltedFront = True Or udtStyle.BeltedBack = True Then
            MidriffBtns(FACING_MIDRIFF).Enabled = True
        End If

        ' Cases match the display text exactly. Text that matches no case leaves the belt
        ' checkboxes and hem treatment as they were.
        Select Case udtStyleText.PeplumStyle

            ' A waistband peplum clears both belts in the checkboxes and in udtStyle, so the
            ' controls and the state agree.
            Case "Waistband"

                EnableHemTreatment(False)
                chkBeltBack.Enabled = False
                chkBeltFront.Enabled = False
                chkBeltBack.Checked = False
                chkBeltFront.Checked = False
                udtStyle.BeltedBack = False
                udtStyle.BeltedFront = False
            Case "Graduated", "Handkerchief"

                ' This disables back closures even if EnableBackClosuresByStyle enabled them
                ' earlier in this procedure.
                EnableBackClosures(False)
                EnableHemTreatment(False)
                chkBeltBack.Enabled = True
                chkBeltFront.Enabled = True
            Case "Pleated", "Flounce", "Petal", "Split"

                EnableHemTreatment(False)
                chkBeltBack.Enabled = True
                chkBeltFront.Enabled = True
            ' Straight is the only peplum that keeps hem treatments. They are re-derived by style
            ' unless SetHemTreatmentOptions is running.
            Case "Straight"

                If gbSetHemTreatment = False Then
                    EnableHemlineTreatmentByStyle()
                End If

                chkBeltBack.Enabled = True
                chkBeltFront.Enabled = True

            Case "Gathered"

                EnableHemTreatment(False)

                ' After every treatment is disabled, only BASIC_HEM and index 1 are re-enabled.
                ' Any current treatment code above 1 then falls back to BASIC_HEM with the text
                ' "None".
                HemBtns(BASIC_HEM).Enabled = True
                HemBtns(1).Enabled = True

                If udtStyle.HemlineTreatment > 1 Then
                    udtStyle.HemlineTreatment = BASIC_HEM
                    udtStyleText.HemlineTreatment = "None"
                    HemBtns(udtStyle.HemlineTreatment).Checked = True
                End If

                MidriffBtns(FACING_MIDRIFF).Enabled = False
                chkBeltBack.Enabled = True
                chkBeltFront.Enabled = True
                cmbRuffleGathers.Enabled = True

        End Select

    End Sub

    Friend Sub SetDressBodiceLengthOptions()

        '*********************************************************************************************
        ' Description:  Sets user interface control availability and values based on tailored settings.
        ' Returns:      None
        '*********************************************************************************************

        cmbRaiseWaist.Enabled = False

        ' Waist pleats default to enabled. Only the ULength 3 branch below disables and clears
        ' them.
        chkFWaistPleats.Enabled = True
        chkBWaistPleats.Enabled = True

        ' When a saved style is loading (gbLoadStyle True), its stored skirt, hem and blousing
        ' values are kept. Otherwise they are reset to the classic defaults here.
        If gbLoadStyle = False Then
            udtStyle.LStyle = BASIC_SKIRT_STYLE
            udtStyleText.LStyle = "Classic"
            lstSkirtStyles.SelectedItem = udtStyleText.LStyle

            udtStyle.HemlineSweep = HEMLINE_SWEEP_SAME_AS_FRONT
            udtStyleText.HemlineSweep = "Straight"
            HemSweepBtns(udtStyle.HemlineSweep).Checked = True

            udtStyle.HemlineTreatment = BASIC_HEM
            udtStyleText.HemlineTreatment = "None"
            HemBtns(udtStyle.HemlineTreatment).Checked = True

            udtStyle.HemShape = STRAIGHT_HEM_SHAPE
            udtStyleText.HemShape = "Straight"
            HemShapeBtns(udtStyle.HemShape).Checked = True

            ' The blousing setting and the combo text are reset together so that they agree.
            udtSetting.Blousing = 0
            cmbBlousing.Text = "0"

            EnableCircleSkirts(False)

        End If

        ' Peasant and Pinafore call EnableWaistFit(False, 3); every other upper style calls
        ' EnableWaistFit(True, 1).
        Select Case udtStyleText.UStyle

            Case "Peasant", "Pinafore"

                EnableWaistFit(False, 3)

            Case Else

                EnableWaistFit(True, 1)

        End Select

        ' A ULength value outside these four cases leaves the raise-waist combo disabled from the
        ' start of this procedure and the other combos unchanged.
        Select Case udtStyle.ULength

            Case UL_NATURAL_WAISTLINE

                EnableFrontDressWaistStyles(False)
                EnableBackDressWaistStyles(False)
                EnableFrontTorsoDarts(True)
                EnableBackTorsoDarts(True)

                chkFYoke.Enabled = True
                chkBYoke.Enabled = True

                cmbRaiseWaist.Enabled = False
                cmbBlousing.Enabled = False
                cmbLength.Enabled = True
                cmbSkirtLength.Enabled = False

            Case UL_SMOCKED_WAISTLINE

                EnableFrontDressWaistStyles(False)
                EnableBackDressWaistStyles(False)
                EnableFrontTorsoDarts(True)
                EnableBackTorsoDarts(True)

                chkFYoke.Enabled = True
                chkBYoke.Enabled = True

                cmbRaiseWaist.Enabled = False
                cmbBlousing.Enabled = True
                cmbLength.Enabled = False
                cmbSkirtLength.Enabled = True

            Case UL_HIGH_WAISTLINE

                EnableFrontDressWaistStyles(True)
                EnableBackDressWaistStyles(True)
                EnableFrontTorsoDarts(True)
                EnableBackTorsoDarts(True)

                ChangeRaiseWaistline()

                chkFYoke.Enabled = True
                chkBYoke.Enabled = True

                cmbRaiseWaist.Enabled = True
                cmbBlousing.Enabled = False
                cmbLength.Enabled = False
                cmbSkirtLength.Enabled = True

                ' At a high waistline the waist dart counts are copied from the torso dart counts.
                ' For example, two front torso darts give two front waist darts.
                udtStyle.NumFWaistDarts = udtStyle.NumFTorsoDarts
                udtStyle.NumBWaistDarts = udtStyle.NumBTorsoDarts

            ' ULength 3 removes yokes and waist darts. It also clears waist pleats in both the
            ' checkboxes and udtStyle.
            Case 3

                EnableYokes(False)

                EnableFrontWaistDarts(False)
                EnableBackWaistDarts(False)

                EnableFrontDressWaistStyles(True)
                EnableBackDressWaistStyles(True)

                ChangeRaiseWaistline()

                EnableFrontTorsoDarts(True)
                EnableBackTorsoDarts(True)

                chkFWaistPleats.Enabled = False
                chkFWaistPleats.Checked = False
                udtStyle.FWaistPleats = False

                chkBWaistPleats.Enabled = False
                chkBWaistPleats.Checked = False
                udtStyle.BWaistPleats = False

                cmbRaiseWaist.Enabled = True
                cmbBlousing.Enabled = False
                cmbLength.Enabled = False
                cmbSkirtLength.Enabled = True

        End Select

        Select Case udtStyleText.UStyle

            Case "Classic", "Sleeveless", "Tee Shirt"

                EnableFrontDarts(True)
                EnableBackDarts(True)

                ' This repeats the EnableWaistFit(True, 1) already made for these styles, now
                ' after the waistline branch's Enable calls have run.
                If udtStyle.ULength = UL_HIGH_WAISTLINE Then
                    EnableWaistFit(True, 1)
                End If

        End Select

    End Sub

    ''' <summary>
    ''' Jumpsuit bodice lengths reuse the dart ByStyle routines. At the smocked waistline and at
    ''' ULength 3 with WaistFit 1, each torso dart count is raised to at least DART_ONE and then
    ''' copied to the waist. For example, front 0 becomes DART_ONE while back 2 stays 2, and the
    ''' waist counts become DART_ONE and 2.
    ''' </summary>
    Friend Sub SetJumpsuitBodiceLengthOptions()

        '*********************************************************************************************
        ' Description:  Sets user interface control availability and values based on tailored settings.
        ' Returns:      None
        '*********************************************************************************************

        EnableFrontDartsByStyle()

        EnableBackDartsByStyle()

        Select Case udtStyle.ULength

            Case UL_NATURAL_WAISTLINE

                EnableUpperFrontWaistDarts(False)
                EnableUpperBackWaistDarts(False)

                EnableFrontTorsoDartsByStyle()
                EnableBackTorsoDartsByStyle()

            Case UL_SMOCKED_WAISTLINE

                EnableUpperFrontWaistDarts(True)
                EnableUpperBackWaistDarts(True)

                EnableFrontTorsoDartsByStyle()
                EnableBackTorsoDartsByStyle()

                Select Case udtStyle.WaistFit

                    Case 1

                        If udtStyle.NumFTorsoDarts = 0 Then
                            udtStyle.NumFTorsoDarts = DART_ONE
                        End If

                        If udtStyle.NumBTorsoDarts = 0 Then
                            udtStyle.NumBTorsoDarts = DART_ONE
                        End If

                        udtStyle.NumFWaistDarts = udtStyle.NumFTorsoDarts
                        udtStyle.NumBWaistDarts = udtStyle.NumBTorsoDarts

                End Select

            Case 3

                EnableUpperFrontWaistDarts(False)
                EnableUpperBackWaistDarts(False)

                EnableFrontTorsoDartsByStyle()
                EnableBackTorsoDartsByStyle()

                Select Case udtStyle.WaistFit

                    Case 1

                        If udtStyle.NumFTorsoDarts = 0 Then
                            udtStyle.NumFTorsoDarts = DART_ONE
                        End If

                        If udtStyle.NumBTorsoDarts = 0 Then
                            udtStyle.NumBTorsoDarts = DART_ONE
                        End If

                        udtStyle.NumFWaistDarts = udtStyle.NumFTorsoDarts
                        udtStyle.NumBWaistDarts = udtStyle.NumBTorsoDarts

                End Select

                ' At ULength 3, a front yoke using YOKE_SEAM is switched to the armscye seam, with
                ' its text and button updated to match.
                If udtStyle.FYoke = True Then

                    If udtStyle.YokeSeam = YOKE_SEAM Then
                        udtStyle.YokeSeam = ARMSCYE_YOKE_SEAM
                        udtStyleText.YokeSeam = "Armscye"
                        YokeSeamBtns(udtStyle.YokeSeam).Checked = True
                    End If
                End If

        End Select

        Select Case udtStyleText.UStyle

            ' For Halter and Sundress at ULength 3, the single back dart is disabled and the back
            ' dart option is reset. At other lengths the single dart is re-enabled.
            Case "Halter", "Sundress"

                Select Case udtStyle.ULength

                    Case 3

                        UBDartBtns(DART_ONE).Enabled = False
                        ResetBackDartOption()

                    Case Else

                        UBDartBtns(DART_ONE).Enabled = True

                End Select

        End Select

    End Sub

    Friend Sub SetHemTreatmentOptions()

        '*********************************************************************************************
        ' Description:  Sets user interface control availability and values based on tailored settings.
        ' Returns:      None
        '*********************************************************************************************

        Try

            ' The flag marks this procedure as running, so other procedures skip
            ' EnableHemlineTreatmentByStyle. The Finally block clears it even when an exception is
            ' caught.
            gbSetHemTreatment = True

            ' Disable all the interdependant options.
            cmbGodetHeight.Enabled = False
            cmbGodetWidth.Enabled = False
            cmbRuffleWidth.Enabled = False
            cmbRuffleGathers.Enabled = False

            ' Hem shape is offered only with the basic hem. Any other treatment disables it.
            Select Case udtStyle.HemlineTreatment

                Case BASIC_HEM

                    EnableHemShape(True)

                Case Else

                    EnableHemShape(False)

            End Select

            Select Case udtStyle.HemlineTreatment

                ' Treatment 6 is the only one that enables godet style buttons 1 to 3, and below,
                ' the godet height and width.
                Case 6

                    GodetStyleBtns(1).Enabled = True
                    GodetStyleBtns(2).Enabled = True
                    GodetStyleBtns(3).Enabled = True

                Case Else

                    GodetStyleBtns(1).Enabled = False
                    GodetStyleBtns(2).Enabled = False
                    GodetStyleBtns(3).Enabled = False

            End Select

            Select Case udtStyle.HemlineTreatment

                ' The ruffle hem enables both gathers and width. Codes 2, 3, 7, 8 and 9 enable
                ' only the width.
                Case RUFFLE_HEM

                    cmbRuffleGathers.Enabled = True
                    cmbRuffleWidth.Enabled = True

                Case 2, 3, 7, 8, 9

                    cmbRuffleWidth.Enabled = True

                Case 6

                    cmbGodetHeight.Enabled = True
                    cmbGodetWidth.Enabled = True
            End Select

            ' The finished length is the combo value divided by udtGlobal.dUnits and rounded by
            ' CInt. Garment types 3 and 8 use the skirt length as is; the others use the length
            ' minus udtMeas.Cb. For example, text "36" with dUnits 1 and Cb 16 gives 20.
            ' Non-numeric text raises InvalidCastException, and dUnits 0 makes the Double
            ' infinite, which CInt rejects with OverflowException. Both are caught below.
            Select Case giGarmentType

                Case 3, 8

                    udtSetting.FinLength = CInt(CInt(cmbSkirtLength.Text) / udtGlobal.dUnits)

                Case Else

                    udtSetting.FinLength = CInt(CInt(cmbLength.Text) / udtGlobal.dUnits - udtMeas.Cb)

            End Select

        Catch ex As Exception

            Dim strProcName As String = MethodBase.GetCurrentMethod().Name
            GeneralError(strProcName, ex)

        Finally
            gbSetHemTreatment = False
        End Try

    End Sub

    ''' <summary>
    ''' When either belt is on, midriff styles and belt width are enabled, and the raise-waist value
    ''' is forced to 0 in udtSetting and the combo. With both belts off, raise waist is re-enabled
    ''' only for a peplum; other styles leave it as it was.
    ''' </summary>
    Friend Sub SetBeltBackStyles()

        '*********************************************************************************************
        ' Description:  Sets user interface control availability and values based on tailored settings.
        ' Returns:      None
        '*********************************************************************************************

        EnableBackTorsoDarts(True)

        ' Both belt flags are tested, so turning off the back belt keeps belt options on while the
        ' front belt is still set.
        If udtStyle.BeltedBack = True Or udtStyle.BeltedFront = True Then
            EnableMidriffStyles(True)
            cmbBeltWidth.Enabled = True
            cmbRaiseWaist.Enabled = False
            udtSetting.RaiseWaist = 0
            cmbRaiseWaist.Text = "0"
        Else
            EnableMidriffStyles(False)
            cmbBeltWidth.Enabled = False
        End If

        If udtStyle.BeltedFront = False And udtStyle.BeltedBack = False And udtStyleText.UStyle = "Peplum" Then
            cmbRaiseWaist.Enabled = True
        End If

    End Sub

    ''' <summary>
    ''' The same belt logic as SetBeltBackStyles applies here, except that the front torso darts are
    ''' enabled instead of the back ones.
    ''' </summary>
    Friend Sub SetBeltFrontStyles()

        '*********************************************************************************************
        ' Description:  Sets user interface control availability and values based on tailored settings.
        ' Returns:      None
        '*********************************************************************************************

        EnableFrontTorsoDarts(True)

        ' Zeroing RaiseWaist while belted keeps the stored value matching the disabled combo
        ' showing "0".
        If udtStyle.BeltedBack = True Or udtStyle.BeltedFront = True Then
            EnableMidriffStyles(True)
            cmbBeltWidth.Enabled = True
            cmbRaiseWaist.Enabled = False
            udtSetting.RaiseWaist = 0
            cmbRaiseWaist.Text = "0"
        Else
            EnableMidriffStyles(False)
            cmbBeltWidth.Enabled = False
        End If

        If udtStyle.BeltedFront = False And udtStyle.BeltedBack = False And udtStyleText.UStyle = "Peplum" Then
            cmbRaiseWaist.Enabled = True
        End If

    End Sub

End Module
