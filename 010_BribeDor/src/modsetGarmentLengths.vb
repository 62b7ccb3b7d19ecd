' Keeps the garment length choices, the stored length and hem-circumference settings, and the
' related option buttons and combo boxes consistent with each other, all through module-level
' globals shared with the forms. The Get routines copy per-length defaults from udtDefault into
' udtSetting, or into udtDefault's own current fields, and set the display names, falling back to
' a standard length when the stored option is unrecognised. SetPantLengthOptions and
' SetSleeveLengthOptions call their Get routine first, push the values into the combos scaled by
' udtGlobal.dUnits, then enable or disable dependent leg style, hem and seam buttons, switching
' the current choice when it becomes unavailable. EnableLengthOptions and SetComboGarmentLength
' work the other way, from button state or a typed length back into the shared settings. While
' gbLoadStyle is set, most of these routines leave the stored values alone so a loaded style is
' not overwritten by defaults.
Imports DevExpress.XtraEditors

Module modsetGarmentLengths
    ''' <summary>
    ''' Acts only for pants and shorts; for any other garment type it returns without touching
    ''' anything. It first enables or disables all five length buttons together, then lets the leg
    ''' style override that, and finally, when disabling outside a style load, forces the choice
    ''' back to full length with fresh defaults.
    ''' </summary>
    Friend Sub EnableLengthOptions(ByVal bEnabled As Boolean)

        Select Case giGarmentType

            Case LIB_PANTS, LIB_SHORTS
                PantLengthBtns(PANT_LEN_SHORTS).Enabled = bEnabled
                PantLengthBtns(PANT_LEN_SHORT_BERMUDA).Enabled = bEnabled
                PantLengthBtns(PANT_LEN_KNEE).Enabled = bEnabled
                PantLengthBtns(PANT_LEN_CAPRI).Enabled = bEnabled
                PantLengthBtns(PANT_LEN_FULL).Enabled = bEnabled
                ' This override runs even when bEnabled is True, so classic jeans and hip huggers
                ' never get the three shorter lengths enabled here. If one of those lengths was
                ' already selected, the choice moves to full length so the checked button is never
                ' a disabled one.
                Select Case udtStyle.PantLegStyle
                    Case PANT_LEG_CLASSIC_JEANS, PANT_LEG_HIPHUGGERS
                        PantLengthBtns(PANT_LEN_SHORTS).Enabled = False
                        PantLengthBtns(PANT_LEN_SHORT_BERMUDA).Enabled = False
                        PantLengthBtns(PANT_LEN_KNEE).Enabled = False

                        Select Case udtStyle.PantLenOption
                            Case PANT_LEN_SHORTS, PANT_LEN_SHORT_BERMUDA, PANT_LEN_KNEE
                                udtStyle.PantLenOption = PANT_LEN_FULL
                                udtStyleText.PantLenOption = "Pant"
                                ' The button arrays are indexed by the option constants
                                ' themselves, so checking the button at the stored option keeps
                                ' the UI in step with udtStyle.
                                PantLengthBtns(udtStyle.PantLenOption).Checked = True

                        End Select

                End Select

                ' During a style load the stored length option is kept even when the buttons are
                ' disabled; outside a load, disabling always resets to full length.
                If Not bEnabled And Not gbLoadStyle Then
                    udtStyle.PantLenOption = PANT_LEN_FULL
                    udtStyleText.PantLenOption = "Pant"
                    PantLengthBtns(udtStyle.PantLenOption).Checked = True
                    GetPantLength() 'Resets measurement to default for selected length
                    ' CInt rounds to a whole number of display units, e.g. PantsFinLength 40 with
                    ' dUnits 2.5 shows "100", and 40.3 shows "101" after 100.75 rounds.
                    cmbLength.Text = CInt(udtSetting.PantsFinLength * udtGlobal.dUnits).ToString
                    cmbHemCir.Text = CInt(udtSetting.PantHemCir * udtGlobal.dUnits).ToString
                End If

        End Select

    End Sub

    ''' <summary>
    ''' Reads the typed length back from cmbLength into the settings. The text must convert with
    ''' CInt; a non-numeric entry raises an exception, and this routine has no handler of its own.
    ''' </summary>
    Friend Sub SetComboGarmentLength()

        Select Case giGarmentType
            Case LIB_DRESS, LIB_SKIRT
                ' Dress and skirt lengths are stored relative to udtMeas.Cb: with text "100",
                ' dUnits 2.5 and Cb 15, 100 / 2.5 = 40, CInt keeps 40, and FinLength becomes 25.
                udtSetting.FinLength = CInt(CInt(cmbLength.Text) / udtGlobal.dUnits) - udtMeas.Cb
                If udtStyle.HemShape = 3 Or udtStyle.HemShape = 4 Then
                    ' Multiplying both sides by -1 makes this the same test as FinLength <=
                    ' LFDartLength; e.g. FinLength 8 and LFDartLength 10 gives -8 >= -10, so the
                    ' one- and two-dart buttons are disabled.
                    If -1 * udtSetting.FinLength >= -udtSetting.LFDartLength Then
                        FTorsoDartBtns(FRONT_1_DARTS).Enabled = False
                        FTorsoDartBtns(FRONT_2_DARTS).Enabled = False
                        ' The count is tested as a Boolean, so any nonzero value triggers the
                        ' switch to the no-darts button and setting.
                        If udtStyle.NumFTorsoDarts Then
                            FTorsoDartBtns(FRONT_NO_DARTS).Checked = True
                            udtStyle.NumFTorsoDarts = FRONT_NO_DARTS
                        End If

                    Else
                        FTorsoDartBtns(FRONT_1_DARTS).Enabled = True
                        FTorsoDartBtns(FRONT_2_DARTS).Enabled = True
                    End If
                End If

            Case LIB_PANTS, LIB_SHORTS
                ' Pants store the converted value directly, with no Cb subtraction and no CInt on
                ' the quotient, and SetPantLegStyleByInseam runs only after PantsFinLength holds
                ' the new value.
                udtSetting.PantsFinLength = CInt(cmbLength.Text) / udtGlobal.dUnits
                SetPantLegStyleByInseam()
        End Select
    End Sub

    ''' <summary>
    ''' Reloads the defaults for the current pant length, shows them in the length and hem combos,
    ''' then enables or disables leg style, hem band and hem-move controls for that length. Any
    ''' exception is reported through GeneralError instead of reaching the caller.
    ''' </summary>
    Friend Sub SetPantLengthOptions()

        Try
            GetPantLength()
            cmbLength.Text = CInt(udtSetting.PantsFinLength * udtGlobal.dUnits).ToString
            cmbHemCir.Text = CInt(udtSetting.PantHemCir * udtGlobal.dUnits).ToString

            Select Case udtStyle.PantLenOption
                Case PANT_LEN_SHORTS, PANT_LEN_SHORT_BERMUDA, PANT_LEN_KNEE
                    ' Leg style buttons are indexed partly by literals (1, 2, 4) and partly by
                    ' constants; for these short lengths only styles 1 and 4 stay available.
                    PantLegStyleBtns(1).Enabled = True
                    PantLegStyleBtns(4).Enabled = True
                    PantLegStyleBtns(2).Enabled = False
                    PantLegStyleBtns(PANT_LEG_CLASSIC_JEANS).Enabled = False
                    PantLegStyleBtns(PANT_LEG_HIPHUGGERS).Enabled = False
                    Select Case udtStyle.PantLegStyle
                        Case 2, PANT_LEG_CLASSIC_JEANS, PANT_LEG_HIPHUGGERS
                            ' A leg style that was just disabled falls back to style 1, whose
                            ' display name is set to "Slim Cut" alongside it.
                            udtStyle.PantLegStyle = 1
                            udtStyleText.PantLegStyle = "Slim Cut"
                            PantLegStyleBtns(udtStyle.PantLegStyle).Checked = True
                    End Select

                    ' The band hem is not offered for shorts, Bermuda, knee or capri lengths, and
                    ' a current band hem is replaced with no hemline.
                    PantHemBtns(PANT_HEM_BAND).Enabled = False
                    If udtStyle.PantsHemline = PANT_HEM_BAND Then
                        udtStyle.PantsHemline = PANT_HEMLINE_NONE
                        udtStyleText.PantsHemline = "None"
                        PantHemBtns(udtStyle.PantsHemline).Checked = True
                    End If

                    ' The hem move is locked at zero in the combo and in the setting, so both
                    ' sources agree.
                    cmbPantHemMove.Enabled = False
                    cmbPantHemMove.Text = "0"
                    udtSetting.PantHemMove = 0

                ' For shorts, only the listed LStyle names change anything; any other name leaves
                ' leg style buttons and the hem-move combo as they were.
                Case PANT_LEN_CAPRI
                    Select Case giGarmentType
                        Case LIB_PANTS
                            EnablePantsLegStyle(True)
                            cmbPantHemMove.Enabled = True
                            ' Each call resets the hem move to the default, replacing any value
                            ' the user entered earlier.
                            udtSetting.PantHemMove = udtDefault.PantHemMove
                            ' Math.Round keeps udtGlobal.RoundUnits decimal places, unlike the
                            ' whole-number CInt used for the length combos.
                            cmbPantHemMove.Text = Math.Round(udtSetting.PantHemMove * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                        Case LIB_SHORTS
                            Select Case udtStyleText.LStyle
                                Case "Classic", "Classic Jeans", "Hip Huggers", "Pull On", "No Sideseam", "Stretch Yoke", "Sailor", "Convertible"
                                    EnablePantsLegStyle(True)
                                    Select Case udtStyleText.LStyle
                                        Case "Classic", "Classic Jeans", "Hip Huggers", "Pull On", "Stretch Yoke"
                                            cmbPantHemMove.Enabled = True
                                            udtSetting.PantHemMove = udtDefault.PantHemMove
                                            cmbPantHemMove.Text = Math.Round(udtSetting.PantHemMove * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                                        Case "No Sideseam", "Sailor", "Convertible"
                                            cmbPantHemMove.Enabled = False
                                            cmbPantHemMove.Text = "0"
                                            udtSetting.PantHemMove = 0
                                    End Select
                            End Select

                    End Select

                    PantHemBtns(PANT_HEM_BAND).Enabled = False
                    If udtStyle.PantsHemline = PANT_HEM_BAND Then
                        udtStyle.PantsHemline = PANT_HEMLINE_NONE
                        udtStyleText.PantsHemline = "None"
                        PantHemBtns(udtStyle.PantsHemline).Checked = True
                    End If

                ' Full length repeats the capri handling for leg style and hem move but does not
                ' disable the band hem.
                Case PANT_LEN_FULL

                    Select Case giGarmentType
                        Case LIB_PANTS
                            EnablePantsLegStyle(True)
                            cmbPantHemMove.Enabled = True
                            udtSetting.PantHemMove = udtDefault.PantHemMove
                            cmbPantHemMove.Text = Math.Round(udtSetting.PantHemMove * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                        Case LIB_SHORTS
                            Select Case udtStyleText.LStyle
                                Case "Classic", "Classic Jeans", "Hip Huggers", "Pull On", "No Sideseam", "Stretch Yoke", "Sailor", "Convertible"
                                    EnablePantsLegStyle(True)
                                    Select Case udtStyleText.LStyle
                                        Case "Classic", "Classic Jeans", "Hip Huggers", "Pull On", "Stretch Yoke"
                                            cmbPantHemMove.Enabled = True
                                            udtSetting.PantHemMove = udtDefault.PantHemMove
                                            cmbPantHemMove.Text = Math.Round(udtSetting.PantHemMove * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString

                                        Case "No Sideseam", "Sailor", "Convertible"
                                            cmbPantHemMove.Enabled = False
                                            cmbPantHemMove.Text = "0"
                                            udtSetting.PantHemMove = 0
                                    End Select
                            End Select
                    End Select

                    ' The band hem is re-enabled only for leg styles 1 and 2 when the figure is
                    ' not seated; in every other case its enabled state is left unchanged here.
                    Select Case udtStyle.PantLegStyle
                        Case 1, 2
                            If Not udtMeas.SeatedFigure Then
                                PantHemBtns(PANT_HEM_BAND).Enabled = True
                            End If
                    End Select

            End Select

        Catch ex As Exception
            Dim sProcName As String
            ' The current method's name is passed so GeneralError can report where the exception
            ' arose.
            sProcName = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(sProcName, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Reloads sleeve length defaults, shows them unless a style is loading, then enables or
    ''' disables the cord seam option to match the sleeve length.
    ''' </summary>
    Friend Sub SetSleeveLengthOptions()

        Try
            GetSleeveLength()
            If Not gbLoadStyle Then
                ' InterfaceStyle 0 shows the raw stored values, 1 shows them scaled and rounded;
                ' any other value leaves both combos unchanged.
                Select Case udtGlobal.InterfaceStyle
                    Case 0
                        cmbSleeveLength.Text = udtSetting.SleeveLength.ToString
                        cmbSleeveHemCir.Text = udtSetting.SleeveHemCir.ToString
                    Case 1
                        cmbSleeveLength.Text = Math.Round(udtSetting.SleeveLength * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                        cmbSleeveHemCir.Text = Math.Round(udtSetting.SleeveHemCir * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                End Select
            End If

            Select Case udtStyle.SleeveLenOption

                ' The cord seam is unavailable for the three shorter sleeve lengths, and a current
                ' cord seam falls back to seam 1, named "Tapered".
                Case SLEEVE_LEN_SHORT, SLEEVE_LEN_ELBOW, SLEEVE_LEN_THREE_QTR
                    SleeveSeamBtns(SLEEVE_SEAM_CORD).Enabled = False
                    Select Case udtStyle.SleeveSeam
                        Case SLEEVE_SEAM_CORD
                            udtStyle.SleeveSeam = 1
                            udtStyleText.SleeveSeam = "Tapered"
                            SleeveSeamBtns(udtStyle.SleeveSeam).Checked = True
                    End Select

                Case Else
                    ' For wrist or any other length, the cord seam is enabled only for sleeve
                    ' styles 2 and 100 on non-detachable sleeves; otherwise its enabled state is
                    ' not touched.
                    Select Case udtStyle.SleeveStyle
                        Case 2, 100
                            If udtStyle.SleeveDetachable = False Then
                                SleeveSeamBtns(SLEEVE_SEAM_CORD).Enabled = True
                            End If
                    End Select
            End Select

        Catch ex As Exception
            Dim sProcName As String
            sProcName = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(sProcName, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Copies the length and hem defaults for the chosen sleeve length into udtSetting and sets its
    ''' display name. An unrecognised option is treated as wrist and also written back into
    ''' udtStyle, so later code sees a valid option.
    ''' </summary>
    Friend Sub GetSleeveLength()

        If gbLoadStyle Then Exit Sub

        Select Case udtStyle.SleeveLenOption
            Case SLEEVE_LEN_SHORT
                udtSetting.SleeveLength = udtDefault.SleeveShortLen
                udtSetting.SleeveHemCir = udtDefault.SleeveShortHem
                udtStyleText.SleeveLenOption = "Short"
            Case SLEEVE_LEN_ELBOW
                udtSetting.SleeveLength = udtDefault.SleeveElbowLen
                udtSetting.SleeveHemCir = udtDefault.SleeveElbowHem
                udtStyleText.SleeveLenOption = "Elbow"
            Case SLEEVE_LEN_THREE_QTR
                udtSetting.SleeveLength = udtDefault.SleeveThreeQtrLen
                udtSetting.SleeveHemCir = udtDefault.SleeveThreeQtrHem
                udtStyleText.SleeveLenOption = "Three Qtr"
            Case SLEEVE_LEN_WRIST
                udtSetting.SleeveLength = udtDefault.SleeveWristLen
                udtSetting.SleeveHemCir = udtDefault.SleeveWristHem
                udtStyleText.SleeveLenOption = "Wrist"
            Case Else
                udtSetting.SleeveLength = udtDefault.SleeveWristLen
                udtSetting.SleeveHemCir = udtDefault.SleeveWristHem
                udtStyleText.SleeveLenOption = "Wrist"
                udtStyle.SleeveLenOption = SLEEVE_LEN_WRIST
        End Select

    End Sub
    ''' <summary>
    ''' Same length table as GetSleeveLength but it writes only into udtDefault, has no gbLoadStyle
    ''' guard and sets no display name; an unrecognised default option is normalised to wrist.
    ''' </summary>
    Friend Sub GetDefaultSleeveLength()

        Select Case udtDefault.SleeveLengthOption
            Case SLEEVE_LEN_SHORT
                udtDefault.SleeveUnderarmLength = udtDefault.SleeveShortLen
                udtDefault.SleeveHemCir = udtDefault.SleeveShortHem
            Case SLEEVE_LEN_ELBOW
                udtDefault.SleeveUnderarmLength = udtDefault.SleeveElbowLen
                udtDefault.SleeveHemCir = udtDefault.SleeveElbowHem
            Case SLEEVE_LEN_THREE_QTR
                udtDefault.SleeveUnderarmLength = udtDefault.SleeveThreeQtrLen
                udtDefault.SleeveHemCir = udtDefault.SleeveThreeQtrHem
            Case SLEEVE_LEN_WRIST
                udtDefault.SleeveUnderarmLength = udtDefault.SleeveWristLen
                udtDefault.SleeveHemCir = udtDefault.SleeveWristHem
            Case Else
                udtDefault.SleeveUnderarmLength = udtDefault.SleeveWristLen
                udtDefault.SleeveHemCir = udtDefault.SleeveWristHem
                udtDefault.SleeveLengthOption = SLEEVE_LEN_WRIST
        End Select
    End Sub
    ''' <summary>
    ''' Copies the length and hem defaults for the chosen pant length into udtSetting and names it;
    ''' full length and any unrecognised option both use the ankle values, and the latter is
    ''' rewritten to full length in udtStyle.
    ''' </summary>
    Friend Sub GetPantLength()

        If gbLoadStyle Then Exit Sub

        Select Case udtStyle.PantLenOption
            Case PANT_LEN_SHORTS
                udtSetting.PantsFinLength = udtDefault.PantShortsLen
                udtSetting.PantHemCir = udtDefault.PantShortsHem
                udtStyleText.PantLenOption = "Shorts"
            Case PANT_LEN_SHORT_BERMUDA
                udtSetting.PantsFinLength = udtDefault.PantBermudaLen
                udtSetting.PantHemCir = udtDefault.PantBermudaHem
                udtStyleText.PantLenOption = "Bermuda"
            Case PANT_LEN_KNEE
                udtSetting.PantsFinLength = udtDefault.PantKneeLen
                udtSetting.PantHemCir = udtDefault.PantKneeHem
                udtStyleText.PantLenOption = "Knee"
            Case PANT_LEN_CAPRI
                udtSetting.PantsFinLength = udtDefault.PantCapriLen
                udtSetting.PantHemCir = udtDefault.PantCapriHem
                udtStyleText.PantLenOption = "Capri"
            Case PANT_LEN_FULL
                udtSetting.PantsFinLength = udtDefault.PantAnkleLen
                udtSetting.PantHemCir = udtDefault.PantAnkleHem
                udtStyleText.PantLenOption = "Pant"
            Case Else
                udtSetting.PantsFinLength = udtDefault.PantAnkleLen
                udtSetting.PantHemCir = udtDefault.PantAnkleHem
                udtStyleText.PantLenOption = "Pant"
                udtStyle.PantLenOption = PANT_LEN_FULL
        End Select

    End Sub
    ''' <summary>
    ''' Same table as GetPantLength applied to udtDefault's own fields, with no gbLoadStyle guard;
    ''' the name goes to PantLengthName and an unknown option is normalised to full length.
    ''' </summary>
    Friend Sub GetDefaultPantLength()

        Select Case udtDefault.PantLengthOption
            Case PANT_LEN_SHORTS
                udtDefault.PantsFinLength = udtDefault.PantShortsLen
                udtDefault.PantHemCir = udtDefault.PantShortsHem
                udtDefault.PantLengthName = "Shorts"
            Case PANT_LEN_SHORT_BERMUDA
                udtDefault.PantsFinLength = udtDefault.PantBermudaLen
                udtDefault.PantHemCir = udtDefault.PantBermudaHem
                udtDefault.PantLengthName = "Bermuda"
            Case PANT_LEN_KNEE
                udtDefault.PantsFinLength = udtDefault.PantKneeLen
                udtDefault.PantHemCir = udtDefault.PantKneeHem
                udtDefault.PantLengthName = "Knee"
            Case PANT_LEN_CAPRI
                udtDefault.PantsFinLength = udtDefault.PantCapriLen
                udtDefault.PantHemCir = udtDefault.PantCapriHem
                udtDefault.PantLengthName = "Capri"
            Case PANT_LEN_FULL
                udtDefault.PantsFinLength = udtDefault.PantAnkleLen
                udtDefault.PantHemCir = udtDefault.PantAnkleHem
                udtDefault.PantLengthName = "Pant"
            Case Else
                udtDefault.PantsFinLength = udtDefault.PantAnkleLen
                udtDefault.PantHemCir = udtDefault.PantAnkleHem
                udtDefault.PantLengthName = "Pant"
                udtDefault.PantLengthOption = PANT_LEN_FULL
        End Select


    End Sub
    ''' <summary>
    ''' Sets only the finished length, not a hem circumference, from the Shirt* defaults; an
    ''' unrecognised option falls back to knee length and is written back to udtStyle.
    ''' </summary>
    Friend Sub GetSheathLength()

        If gbLoadStyle Then Exit Sub

        Select Case udtStyle.SheathLenOption
            Case DRESS_LEN_SHORTEST
                udtSetting.FinLength = udtDefault.ShirtShortLen
                udtStyleText.SheathLenOption = "Short"
            Case DRESS_LEN_SHORT
                udtSetting.FinLength = udtDefault.ShirtThighLen
                udtStyleText.SheathLenOption = "Mini"
            Case DRESS_LEN_KNEE
                udtSetting.FinLength = udtDefault.ShirtKneeLen
                udtStyleText.SheathLenOption = "Knee"
            Case DRESS_LEN_MIDI
                udtSetting.FinLength = udtDefault.ShirtCalfLen
                udtStyleText.SheathLenOption = "Midi"
            Case DRESS_LEN_MAXI
                udtSetting.FinLength = udtDefault.ShirtAnkleLen
                udtStyleText.SheathLenOption = "Maxi"
            Case DRESS_LEN_FLOOR
                udtSetting.FinLength = udtDefault.ShirtFloorLen
                udtStyleText.SheathLenOption = "Floor"
            Case Else
                udtSetting.FinLength = udtDefault.ShirtKneeLen
                udtStyleText.SheathLenOption = "Knee"
                udtStyle.SheathLenOption = DRESS_LEN_KNEE
        End Select
    End Sub

    ''' <summary>
    ''' Skirt options are matched as the literals 1 to 5 rather than constants; options 3 and 4 both
    ''' take ShirtCalfLen and differ only in the display name.
    ''' </summary>
    Friend Sub GetSkirtLength()


        If gbLoadStyle Then Exit Sub

        Select Case udtStyle.SkirtLenOption
            Case 1
                udtSetting.FinLength = udtDefault.ShirtShortLen
                udtStyleText.SkirtLenOption = "Mini"
            Case 2
                udtSetting.FinLength = udtDefault.ShirtKneeLen
                udtStyleText.SkirtLenOption = "Knee"
            Case 3
                udtSetting.FinLength = udtDefault.ShirtCalfLen
                udtStyleText.SkirtLenOption = "Midi"
            Case 4
                udtSetting.FinLength = udtDefault.ShirtCalfLen
                udtStyleText.SkirtLenOption = "Maxi"
            Case 5
                udtSetting.FinLength = udtDefault.ShirtFloorLen
                udtStyleText.SkirtLenOption = "Floor"
            ' An unrecognised option falls back to knee length, stored through the DRESS_LEN_KNEE
            ' constant.
            Case Else
                udtSetting.FinLength = udtDefault.ShirtKneeLen
                udtStyle.SkirtLenOption = DRESS_LEN_KNEE
                udtStyleText.SkirtLenOption = "Knee"
        End Select
    End Sub

End Module
