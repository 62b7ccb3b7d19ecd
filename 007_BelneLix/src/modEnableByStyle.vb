''' <summary>
''' Adjusts the garment option controls to suit the style that is currently chosen. Each Friend Sub
''' reads the shared style state in udtStyleText, udtStyle, udtSetting and giGarmentType and enables
''' or disables the matching buttons, check boxes and combo boxes. Where an option no longer fits,
''' it also writes a fallback value into both the numeric field and its text twin, and checks the
''' matching control. The subs depend on each other through that shared state: EnableHemShapeByStyle
''' locks hem shape when a hemline treatment is set, and EnableHemlineTreatmentByStyle locks
''' treatments when HemShape is above 1. Each sub catches any exception and passes it, together with
''' its own name, to GeneralError.
''' </summary>
Module modEnableByStyle
    ''' <summary>
    ''' Sets the arm and shoulder controls and the ArmholeType code for the upper style named in
    ''' udtStyleText.UStyle. Branches guarded by gbLoadStyle apply their defaults only when it is
    ''' False, so stored values stay untouched while it is True. Branches without that guard
    ''' overwrite the settings on every call.
    ''' </summary>
    Friend Sub EnableArmShapeByStyle()
        Try
            Select Case udtStyleText.UStyle 'Main Style
                Case "Classic", "Ballerina", "Wrap Dress", "One Shoulder", "Peplum", "Twist", "Criss Cross", "Puzzle", "Shoulder Cut Out",
          "Deco", "Ribbing Inset", "Scarf Wrap"
                    EnableArmShape(True)
                    If gbLoadStyle = False Then
                        udtStyle.ArmholeType = 1
                        udtSetting.ShoulderLength = udtDefault.ShoulderLength
                        ' The stored length is shown multiplied by udtGlobal.dUnits and rounded to
                        ' udtGlobal.RoundUnits decimal places. For example, with dUnits 2 and
                        ' RoundUnits 1, a length of 1.25 displays as "2.5". Math.Round with a
                        ' digit count rounds exact midpoints to the even neighbour.
                        cmbShoulderLength.Text = Math.Round(udtSetting.ShoulderLength * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                    End If
                ' Strapped takes ArmholeType 1 and zeroes shoulder height, length and point
                ' outside any gbLoadStyle check, so these values are reset even when gbLoadStyle
                ' is True.
                Case "Strapped"
                    udtStyle.ArmholeType = 1
                    EnableArmShape(False)
                    ' These Enabled = False lines run after EnableArmShape, so whatever that call
                    ' set on these combos, they end up disabled. Each zeroed setting is mirrored
                    ' into its combo's text as "0" so the display matches udtSetting.
                    cmbArmhole.Enabled = False
                    cmbShoulderHeight.Enabled = False
                    udtSetting.ShoulderHeight = 0
                    cmbShoulderHeight.Text = "0"
                    cmbShoulderLength.Enabled = False
                    udtSetting.ShoulderLength = 0
                    cmbShoulderLength.Text = "0"
                    cmbShoulderPoint.Enabled = False
                    udtSetting.ShoulderPoint = 0
                    cmbShoulderPoint.Text = "0"
                ' Tee Shirt and Side Placket share ArmholeType 2 and pass False to EnableArmShape
                ' but, unlike Strapped, leave the shoulder combos enabled.
                Case "Tee Shirt", "Side Placket"
                    udtStyle.ArmholeType = 2 'Drop
                    EnableArmShape(False)
                    If gbLoadStyle = False Then
                        ' Only a length that is not positive is replaced. A stored -1 or 0 becomes
                        ' 1 and shows as 1 times dUnits, while a positive length such as 0.5 is
                        ' kept as it is.
                        If udtSetting.ShoulderLength <= 0 Then
                            udtSetting.ShoulderLength = 1
                            cmbShoulderLength.Text = Math.Round(udtSetting.ShoulderLength * udtGlobal.dUnits,
                                                                      udtGlobal.RoundUnits).ToString
                        End If
                    End If
                ' Sweatshirt repeats the positive-length rule above but uses ArmholeType 3 and
                ' also sets the arm drop.
                Case "Sweatshirt"
                    udtStyle.ArmholeType = 3 'Cap
                    EnableArmShape(False)
                    If gbLoadStyle = False Then
                        If udtSetting.ShoulderLength <= 0 Then
                            udtSetting.ShoulderLength = 1
                            cmbShoulderLength.Text = Math.Round(udtSetting.ShoulderLength * udtGlobal.dUnits,
                                                                      udtGlobal.RoundUnits).ToString
                        End If
                        ' Unlike the length, ArmDropSetting is forced to 1 whenever gbLoadStyle is
                        ' False, whatever its earlier value. Its scaled, rounded value is written
                        ' to cmbArmhole.
                        udtSetting.ArmDropSetting = 1
                        cmbArmhole.Text = Math.Round(udtSetting.ArmDropSetting * udtGlobal.dUnits,
                                                           udtGlobal.RoundUnits).ToString
                    End If
                ' Sleeveless also fixes the sleeve, setting the numeric SleeveStyle and its text
                ' twin together so the two stay in step.
                Case "Sleeveless" 'Facing
                    udtStyle.ArmholeType = 4
                    udtStyle.SleeveStyle = 1
                    udtStyleText.SleeveStyle = "Facing"
                    EnableArmShape(True)
                    If gbLoadStyle = False Then
                        ' This is the opposite of the drop-shoulder rule: a zero or positive
                        ' length becomes -1, so with dUnits 2 the combo shows "-2". A length that
                        ' is already negative is kept.
                        If udtSetting.ShoulderLength >= 0 Then
                            udtSetting.ShoulderLength = -1
                            cmbShoulderLength.Text = Math.Round(udtSetting.ShoulderLength * udtGlobal.dUnits,
                                                                      udtGlobal.RoundUnits).ToString
                        End If
                    End If
                ' Tank shares ArmholeType 4 and the negative-length rule with Sleeveless but
                ' leaves the sleeve style fields alone.
                Case "Tank"
                    udtStyle.ArmholeType = 4
                    EnableArmShape(True)
                    If gbLoadStyle = False Then
                        If udtSetting.ShoulderLength >= 0 Then
                            udtSetting.ShoulderLength = -1
                            cmbShoulderLength.Text = Math.Round(udtSetting.ShoulderLength * udtGlobal.dUnits,
                                                                      udtGlobal.RoundUnits).ToString
                        End If
                    End If
                ' Ballet clears both ArmholeType and SleeveStyle to 0 and zeroes the shoulder
                ' values, but unlike Strapped it leaves cmbArmhole enabled.
                Case "Ballet"
                    udtStyle.ArmholeType = 0
                    udtStyle.SleeveStyle = 0
                    EnableArmShape(False)
                    cmbShoulderHeight.Enabled = False
                    udtSetting.ShoulderHeight = 0
                    cmbShoulderHeight.Text = "0"
                    cmbShoulderLength.Enabled = False
                    udtSetting.ShoulderLength = 0
                    cmbShoulderLength.Text = "0"
                    cmbShoulderPoint.Enabled = False
                    udtSetting.ShoulderPoint = 0
                    cmbShoulderPoint.Text = "0"
                ' Dolman, Raglan and Kimono each pair a sleeve code with its text. Besides the
                ' shoulder fields, they also zero and disable the side arm point and side waist
                ' point, always and not only when gbLoadStyle is False.
                Case "Dolman"
                    udtStyle.ArmholeType = 7
                    udtStyle.SleeveStyle = 22
                    udtStyleText.SleeveStyle = "Dolman"
                    EnableArmShape(False)
                    cmbSideArmPoint.Enabled = False
                    udtSetting.SideArmPoint = 0
                    cmbSideArmPoint.Text = "0"
                    cmbSideWaistPoint.Enabled = False
                    udtSetting.SideWaistPoint = 0
                    cmbSideWaistPoint.Text = "0"
                    cmbShoulderHeight.Enabled = False
                    udtSetting.ShoulderHeight = 0
                    cmbShoulderHeight.Text = "0"
                    cmbShoulderLength.Enabled = False
                    udtSetting.ShoulderLength = 0
                    cmbShoulderLength.Text = "0"
                    cmbShoulderPoint.Enabled = False
                    udtSetting.ShoulderPoint = 0
                    cmbShoulderPoint.Text = "0"
                Case "Raglan", "Warm Up"
                    udtStyle.ArmholeType = 6
                    udtStyle.SleeveStyle = 21
                    udtStyleText.SleeveStyle = "Raglan"
                    ' Raglan and Warm Up additionally fix the RaglanStyle text to "One Piece", a
                    ' field no other branch writes.
                    udtStyleText.RaglanStyle = "One Piece"
                    EnableArmShape(False)
                    cmbSideArmPoint.Enabled = False
                    udtSetting.SideArmPoint = 0
                    cmbSideArmPoint.Text = "0"
                    cmbSideWaistPoint.Enabled = False
                    udtSetting.SideWaistPoint = 0
                    cmbSideWaistPoint.Text = "0"
                    cmbShoulderHeight.Enabled = False
                    udtSetting.ShoulderHeight = 0
                    cmbShoulderHeight.Text = "0"
                    cmbShoulderLength.Enabled = False
                    udtSetting.ShoulderLength = 0
                    cmbShoulderLength.Text = "0"
                    cmbShoulderPoint.Enabled = False
                    udtSetting.ShoulderPoint = 0
                    cmbShoulderPoint.Text = "0"
                Case "Kimono"
                    udtStyle.ArmholeType = 8
                    udtStyle.SleeveStyle = 23
                    udtStyleText.SleeveStyle = "Kimono"
                    EnableArmShape(False)
                    cmbSideArmPoint.Enabled = False
                    udtSetting.SideArmPoint = 0
                    cmbSideArmPoint.Text = "0"
                    cmbSideWaistPoint.Enabled = False
                    udtSetting.SideWaistPoint = 0
                    cmbSideWaistPoint.Text = "0"
                    cmbShoulderHeight.Enabled = False
                    udtSetting.ShoulderHeight = 0
                    cmbShoulderHeight.Text = "0"
                    cmbShoulderLength.Enabled = False
                    udtSetting.ShoulderLength = 0
                    cmbShoulderLength.Text = "0"
                    cmbShoulderPoint.Enabled = False
                    udtSetting.ShoulderPoint = 0
                    cmbShoulderPoint.Text = "0"
                ' Shoulder Drape uses the same ArmholeType 8 and SleeveStyle 23 codes as Kimono.
                ' It leaves udtStyleText.SleeveStyle as it was, keeps the side points available,
                ' and disables cmbArmhole instead.
                Case "Shoulder Drape"
                    udtStyle.ArmholeType = 8
                    udtStyle.SleeveStyle = 23
                    EnableArmShape(False)
                    cmbArmhole.Enabled = False
                    cmbShoulderHeight.Enabled = False
                    udtSetting.ShoulderHeight = 0
                    cmbShoulderHeight.Text = "0"
                    cmbShoulderLength.Enabled = False
                    udtSetting.ShoulderLength = 0
                    cmbShoulderLength.Text = "0"
                    cmbShoulderPoint.Enabled = False
                    udtSetting.ShoulderPoint = 0
                    cmbShoulderPoint.Text = "0"
                ' Infinity and Yoga Top differ from the Sundress, Halter and Bandeau group below
                ' only in also disabling cmbArmhole.
                Case "Infinity", "Yoga Top"
                    udtStyle.ArmholeType = 0
                    EnableArmShape(False)
                    cmbArmhole.Enabled = False
                    cmbShoulderHeight.Enabled = False
                    udtSetting.ShoulderHeight = 0
                    cmbShoulderHeight.Text = "0"
                    cmbShoulderLength.Enabled = False
                    udtSetting.ShoulderLength = 0
                    cmbShoulderLength.Text = "0"
                    cmbShoulderPoint.Enabled = False
                    udtSetting.ShoulderPoint = 0
                    cmbShoulderPoint.Text = "0"
                Case "Sundress", "Halter", "Bandeau"
                    udtStyle.ArmholeType = 0
                    EnableArmShape(False)
                    cmbShoulderHeight.Enabled = False
                    udtSetting.ShoulderHeight = 0
                    cmbShoulderHeight.Text = "0"
                    cmbShoulderLength.Enabled = False
                    udtSetting.ShoulderLength = 0
                    cmbShoulderLength.Text = "0"
                    cmbShoulderPoint.Enabled = False
                    udtSetting.ShoulderPoint = 0
                    cmbShoulderPoint.Text = "0"
            End Select
            ' This runs after any branch, including for a style not listed above, which otherwise
            ' changes nothing. It is skipped if an exception is thrown earlier in the Try block.
            gbResetShoulderLength = False
        Catch ex As Exception
            Dim sProcName As String
            ' The exception is not rethrown, so the caller carries on with whatever settings the
            ' steps before the failure had already written.
            sProcName = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(sProcName, ex)
        End Try
    End Sub 'EnableArmShapeByStyle
    ''' <summary>
    ''' Decides the waist fit options for the lower style text, passing EnableWaistFit an on/off
    ''' flag and a fit number. Lower styles not named here fall back to the numeric udtStyle.LWaist
    ''' code.
    ''' </summary>
    Friend Sub EnableSkirtWaistFitByStyle()

        Try

            Select Case udtStyleText.LStyle
                Case "Stretch Yoke", "Gathered"
                    EnableWaistFit(False, 3)
                Case "Sarong", "Slash Waist", "Pegged", "Circle", "Handkerchief"
                    EnableWaistFit(False, 1)
                Case "Shirred", "Contoured"
                    EnableWaistFit(True, 1)
                    ' This must follow the EnableWaistFit call so that button 3 stays disabled
                    ' after the others have been enabled.
                    WaistFitBtns(3).Enabled = False
                Case Else
                    ' For example, an unlisted lower style with LWaist 5 gets EnableWaistFit(True,
                    ' 1), while one with LWaist 4 gets EnableWaistFit(True, 3).
                    Select Case udtStyle.LWaist
                        Case 2, 5, 7
                            EnableWaistFit(True, 1)
                        Case Else
                            EnableWaistFit(True, 3)
                    End Select
            End Select
        Catch ex As Exception
            Dim sProcName As String
            sProcName = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(sProcName, ex)
        End Try

    End Sub 'EnableSkirtWaistFitByStyle

    ''' <summary>
    ''' Makes the same decision for the upper style. The default branch passes the current
    ''' udtStyle.WaistFit, whereas the Shoulder Cut Out branches that enable pass
    ''' udtDefault.WaistFit instead.
    ''' </summary>
    Friend Sub EnableWaistFitByStyle()
        Try
            Select Case udtStyleText.UStyle
                Case "Side Placket", "Sweatshirt", "Infinity"

                    EnableWaistFit(False, 3)
                Case "Shoulder Cut Out"
                    ' For Shoulder Cut Out with giGarmentType 3, the option stays available only
                    ' when ULength is 4; any other length disables it with fit 1. Every other
                    ' garment type enables it.
                    Select Case giGarmentType
                        Case 3
                            Select Case udtStyle.ULength
                                Case 4 'Gown
                                    EnableWaistFit(True, udtDefault.WaistFit) 'Show typical UpperFit
                                Case Else
                                    EnableWaistFit(False, 1)
                            End Select
                        Case Else
                            EnableWaistFit(True, udtDefault.WaistFit)
                    End Select
                Case "Yoga Top", "Peplum", "Warm Up", "Ribbing Inset"
                    EnableWaistFit(False, 1)
                Case Else
                    EnableWaistFit(True, udtStyle.WaistFit)
            End Select


        Catch ex As Exception
            Dim sProcName As String
            sProcName = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(sProcName, ex)
        End Try
    End Sub 'EnableWaistFitByStyle
    ''' <summary>
    ''' Decides the hem shape options. The first block enables or disables them by style, keyed on
    ''' the lower style for garment types 3 and 8 and on the upper style otherwise. Every later
    ''' block only disables buttons or resets HemShape, so any single matching condition wins over
    ''' an earlier enable.
    ''' </summary>
    Friend Sub EnableHemShapeByStyle()
        Try
            Select Case giGarmentType
                Case 3, 8 ' Dress, Bridal
                    Select Case udtStyleText.LStyle
                        Case "Shirred", "Circle", "Handkerchief", "Slash Waist", "Contoured", "Flounced", "Sarong",
                            "Side Panel", "Chevron", "Eight Panel", "Inset Hem", "Asymmetrical", "Ruched", "Cabana", "Tiered",
                            "Puzzle", "Scarf Hem", "Wrap"
                            EnableHemShape(False)
                        Case "Pegged"
                            EnableHemShape(True)
                            HemShapeBtns(8).Enabled = False
                        Case "Yoked"
                            EnableHemShape(True)
                            HemShapeBtns(8).Enabled = False
                            If udtStyle.LYoke = 3 Then HemShapeBtns(6).Enabled = False
                        Case Else
                            ' When HemlineSweep is 2, no enable call is made, so the hem shape
                            ' buttons keep whatever state they already had.
                            If udtStyle.HemlineSweep <> 2 Then EnableHemShape(True)
                    End Select
                    ' This is a separate Select so that Gored, which takes the Case Else path
                    ' above and may be enabled there, still loses button 6 afterwards.
                    Select Case udtStyleText.LStyle
                        Case "Gored"
                            HemShapeBtns(6).Enabled = False
                    End Select
                Case Else
                    Select Case udtStyleText.UStyle
                        Case "Wrap Dress", "Deco", "Scarf Wrap", "Sweatshirt", "Infinity", "Yoga Top", "Peplum", "Puzzle", "Ribbing Inset"
                            EnableHemShape(False)
                        Case Else
                            If udtStyle.HemlineSweep <> 2 Then EnableHemShape(True)
                    End Select
                    'Cannot have sides other than straight or waist
                    Select Case udtStyleText.UStyle
                        Case "Side Placket"
                            HemShapeBtns(2).Enabled = False
                    End Select
            End Select
            ' For garment type 2 with BClosure 3 or 4, button 7 is disabled and HemShape is forced
            ' to 1 with text "Straight". The button array is indexed by the HemShape code, so the
            ' reset also checks button 1.
            Select Case giGarmentType
                Case 2
                    Select Case udtStyle.BClosure
                        Case 3, 4 'Side
                            HemShapeBtns(7).Enabled = False
                            udtStyle.HemShape = 1
                            udtStyleText.HemShape = "Straight"
                            HemShapeBtns(udtStyle.HemShape).Checked = True
                    End Select
            End Select
            ' Front neckline 13 disables buttons 3 and 4 and turns a current shape of 3, 4 or 11
            ' into Straight (1). Any other shape is kept.
            Select Case udtStyle.FNeckline
                Case 13
                    HemShapeBtns(4).Enabled = False
                    HemShapeBtns(3).Enabled = False
                    Select Case udtStyle.HemShape
                        Case 3, 4, 11
                            udtStyle.HemShape = 1
                            udtStyleText.HemShape = "Straight"
                            HemShapeBtns(udtStyle.HemShape).Checked = True
                    End Select
                Case 29, 30, 43 'Jewel and one sided necklines
                    EnableHemShape(False)
            End Select


            ' Either dart code alone is enough to lock hem shape, since Or tests both conditions.
            If udtStyle.FDarts = 13 Or udtStyle.BDarts = 4 Then EnableHemShape(False)

            ' This step also touches the sweep buttons. For this style in garment type 3, sweep 3
            ' is disabled and a current sweep of 3 becomes 1, the same rule EnableHemSweepByStyle
            ' applies.
            If udtStyleText.UStyle = "Wrap Dress" And giGarmentType = 3 Then
                HemSweepBtns(3).Enabled = False
                If udtStyle.HemlineSweep = 3 Then
                    udtStyle.HemlineSweep = 1
                    udtStyleText.HemlineSweep = "Straight"
                    HemSweepBtns(udtStyle.HemlineSweep).Checked = True
                End If
                EnableHemShape(False)
            End If

            ' A hemline treatment above 0 locks hem shape. EnableHemlineTreatmentByStyle does the
            ' reverse when HemShape is above 1, and each reads the value the other left in
            ' udtStyle.
            If udtStyle.HemlineTreatment > 0 Then EnableHemShape(False)
        Catch ex As Exception
            Dim sProcName As String
            sProcName = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(sProcName, ex)
        End Try
    End Sub 'EnableHemShapeByStyle()
    ''' <summary>
    ''' Sets the hemline sweep buttons and the hip ease and depth combos, and handles only garment
    ''' types 2, 3 and 8. Each time sweep is disabled here, HemlineSweep is also forced: to 1
    ''' Straight, or to 2 Flared for FDarts 11. The matching button is then checked by index.
    ''' </summary>
    Friend Sub EnableHemSweepByStyle()
        Try
            Select Case giGarmentType
                Case 3, 8 ' Dress, Bridal
                    Select Case udtStyleText.LStyle
                        Case "Shirred", "Gathered", "Pegged", "Circle", "Handkerchief", "Slash Waist", "Contoured", "Flounced", "Sarong",
                            "Side Panel", "Chevron", "Eight Panel", "Inset Hem", "Asymmetrical", "Ruched", "Puzzle", "Cabana",
                            "Tiered", "Scarf Hem"
                            EnableHemlineSweep(False)
                            udtStyle.HemlineSweep = 1
                            udtStyleText.HemlineSweep = "Straight"
                            HemSweepBtns(udtStyle.HemlineSweep).Checked = True
                            cmbHipEase.Enabled = False
                            cmbHipDepth.Enabled = False
                        Case Else
                            EnableHemlineSweep(True)
                            ' Wrap Dress keeps the sweep enabled but not option 3. A chosen 3 is
                            ' moved to 1 before the button is checked, so the checked button
                            ' always matches the stored code.
                            If udtStyleText.UStyle = "Wrap Dress" Then
                                HemSweepBtns(3).Enabled = False
                                If udtStyle.HemlineSweep = 3 Then
                                    udtStyle.HemlineSweep = 1
                                    udtStyleText.HemlineSweep = "Straight"
                                    HemSweepBtns(udtStyle.HemlineSweep).Checked = True
                                End If
                            End If
                    End Select
                Case 2
                    Select Case udtStyleText.UStyle
                        Case "Wrap Dress"
                            EnableHemlineSweep(True)
                            HemSweepBtns(3).Enabled = False
                            If udtStyle.HemlineSweep = 3 Then
                                udtStyle.HemlineSweep = 1
                                udtStyleText.HemlineSweep = "Straight"
                                HemSweepBtns(udtStyle.HemlineSweep).Checked = True
                            End If
                        Case "Side Placket", "Scarf Wrap", "Sweatshirt", "Infinity", "Yoga Top", "Puzzle", "Ribbing Inset", "Deco"
                            EnableHemlineSweep(False)
                            cmbHipEase.Enabled = False
                            cmbHipDepth.Enabled = False
                            udtStyle.HemlineSweep = 1
                            udtStyleText.HemlineSweep = "Straight"
                            HemSweepBtns(udtStyle.HemlineSweep).Checked = True
                        ' Peplum locks the sweep to Straight yet, unlike the group above, keeps
                        ' hip ease and depth available.
                        Case "Peplum"
                            EnableHemlineSweep(False)
                            cmbHipEase.Enabled = True
                            cmbHipDepth.Enabled = True
                            udtStyle.HemlineSweep = 1
                            udtStyleText.HemlineSweep = "Straight"
                            HemSweepBtns(udtStyle.HemlineSweep).Checked = True
                        Case Else
                            cmbHipEase.Enabled = True
                            cmbHipDepth.Enabled = True
                            EnableHemlineSweep(True)
                    End Select
                    ' This dart check runs after the style check and overrides it. For example, a
                    ' Side Placket top with FDarts 1 first has the hip combos disabled, then
                    ' re-enabled here with the sweep still Straight.
                    Select Case udtStyle.FDarts '1=bustdart,10=bust princess seam, 3=Main seam darts
                        Case 1, 3, 10
                            EnableHemlineSweep(False)
                            cmbHipEase.Enabled = True
                            cmbHipDepth.Enabled = True
                            udtStyle.HemlineSweep = 1
                            udtStyleText.HemlineSweep = "Straight"
                            HemSweepBtns(udtStyle.HemlineSweep).Checked = True
                        ' FDarts 11 forces Flared (2) instead of Straight and locks the hip
                        ' combos.
                        Case 11
                            EnableHemlineSweep(False)
                            cmbHipEase.Enabled = False
                            cmbHipDepth.Enabled = False
                            udtStyle.HemlineSweep = 2
                            udtStyleText.HemlineSweep = "Flared"
                            HemSweepBtns(udtStyle.HemlineSweep).Checked = True
                    End Select
            End Select
        Catch ex As Exception
            Dim sProcName As String
            sProcName = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(sProcName, ex)
        End Try
    End Sub 'EnableHemSweepByStyle()

    ''' <summary>
    ''' Sets the hem treatment buttons. A style that rules treatments out also resets
    ''' HemlineTreatment to 0 with text "None" and checks button 0, so no disabled treatment stays
    ''' selected.
    ''' </summary>
    Friend Sub EnableHemlineTreatmentByStyle()
        Try
            Select Case giGarmentType
                Case 3, 8
                    Select Case udtStyleText.LStyle
                        Case "Wrap", "Cabana", "Asymmetrical", "Circle", "Handkerchief", _
                             "Slash Waist", "Puzzle", "Tiered", "Inset Hem", _
                             "Flounced", "Sarong", "Chevron", "Eight Panel", "Draped"
                            EnableHemTreatment(False)
                            udtStyle.HemlineTreatment = 0
                            udtStyleText.HemlineTreatment = "None"
                            HemBtns(udtStyle.HemlineTreatment).Checked = True
                        ' Gathered allows only buttons 0 and 1, which are enabled after the
                        ' blanket disable so they stay usable. A current treatment of 1 is kept;
                        ' any other value, for example 2, is reset to 0.
                        Case "Gathered"
                            EnableHemTreatment(False)
                            HemBtns(0).Enabled = True
                            HemBtns(1).Enabled = True
                            If udtStyle.HemlineTreatment <> 1 Then
                                udtStyle.HemlineTreatment = 0
                                udtStyleText.HemlineTreatment = "None"
                                HemBtns(udtStyle.HemlineTreatment).Checked = True
                            End If
                        Case Else

                            EnableHemTreatment(True)
                    End Select
                Case Else
                    Select Case udtStyleText.UStyle
                        Case "Scarf Wrap", "Sweatshirt", "Infinity", "Yoga Top", "Puzzle", "Ribbing Inset"
                            EnableHemTreatment(False)
                            udtStyle.HemlineTreatment = 0
                            udtStyleText.HemlineTreatment = "None"
                            HemBtns(udtStyle.HemlineTreatment).Checked = True
                        Case Else
                            EnableHemTreatment(True)
                    End Select
            End Select 'Garment Type
            ' Front neckline 29 rules out treatments for every garment type, overriding any enable
            ' above.
            Select Case udtStyle.FNeckline
                Case 29
                    EnableHemTreatment(False)
                    udtStyle.HemlineTreatment = 0
                    udtStyleText.HemlineTreatment = "None"
                    HemBtns(udtStyle.HemlineTreatment).Checked = True
            End Select
            ' Unlike the other disabling steps, this one leaves HemlineTreatment's value unchanged
            ' and only disables the buttons.
            If udtStyle.HemShape > 1 Then EnableHemTreatment(False)
        Catch ex As Exception
            Dim sProcName As String
            sProcName = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(sProcName, ex)
        End Try
    End Sub 'EnableHemlineTreatmentByStyle


    ''' <summary>
    ''' Only garment type 2 is handled; for other types the center back shape controls are left as
    ''' they were. The listed upper styles lock CbBackStyle to 1 "Straight" and check button 1.
    ''' </summary>
    Friend Sub EnableCenterBackShapeByStyle()
        Try

            Select Case giGarmentType
                Case 2
                    Select Case udtStyleText.UStyle
                        Case "Shoulder Cut Out", "Shoulder Drape", "One Shoulder", "Yoga Top", "Peplum", "Ribbing Inset", "Ballerina"

                            EnableCbShape(False)
                            udtStyle.CbBackStyle = 1
                            udtStyleText.CbBackStyle = "Straight"
                            CbStyleBtns(1).Checked = True
                        Case Else
                            EnableCbShape(True)

                    End Select

            End Select
        Catch ex As Exception
            Dim sProcName As String
            sProcName = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(sProcName, ex)
        End Try
    End Sub 'EnableCenterBackShapeByStyle()

    ''' <summary>
    ''' Sets the upper length buttons. Where a style rules out the current length, ULength is reset
    ''' to 1 "Waist Length" and button 1 is checked.
    ''' </summary>
    Friend Sub EnableDressWaistLengthsByStyle()
        Try

            Select Case udtStyleText.UStyle
                Case "Criss Cross", "Twist", "Ballerina"
                    EnableDressWaistLengths(True)
                    ' Button 0 is disabled only for giGarmentType 5, but a ULength of 0 is reset
                    ' to 1 for every garment type. Lengths 2 and 3 are always disabled and reset.
                    If giGarmentType = 5 Then ULengthBtns(0).Enabled = False
                    ULengthBtns(3).Enabled = False
                    ULengthBtns(2).Enabled = False
                    Select Case udtStyle.ULength
                        Case 0, 2, 3
                            udtStyle.ULength = 1
                            udtStyleText.ULength = "Waist Length"
                            ULengthBtns(udtStyle.ULength).Checked = True
                    End Select
                ' Deco forbids only length 0, so lengths 2 and 3 stay available.
                Case "Deco"
                    EnableDressWaistLengths(True)
                    If giGarmentType = 5 Then ULengthBtns(0).Enabled = False
                    Select Case udtStyle.ULength
                        Case 0
                            udtStyle.ULength = 1
                            udtStyleText.ULength = "Waist Length"
                            ULengthBtns(udtStyle.ULength).Checked = True
                    End Select
                ' These styles lock every length and always set Waist Length, whatever was chosen
                ' before.
                Case "Infinity", "Wrap Dress"
                    EnableDressWaistLengths(False)
                    udtStyle.ULength = 1
                    udtStyleText.ULength = "Waist Length"
                    ULengthBtns(udtStyle.ULength).Checked = True
                Case Else
                    EnableDressWaistLengths(True)
            End Select

        Catch ex As Exception
            Dim sProcName As String
            sProcName = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(sProcName, ex)
        End Try
    End Sub 'EnableDressWaistLengthsByStyle


    ''' <summary>
    ''' Enables or disables the center front and center back extensions together. It uses the lower
    ''' style for garment types 3 and 8 and the upper style for type 2; other garment types are left
    ''' unchanged.
    ''' </summary>
    Friend Sub EnableCenterExtensionByStyle()
        Try
            Select Case giGarmentType
                Case 3, 8
                    Select Case udtStyleText.LStyle
                        Case "Shirred", "Circle", "Handkerchief", "Slash Waist", "Contoured", "Flounced", "Sarong",
                             "Chevron", "Eight Panel", "Inset Hem", "Asymmetrical", "Ruched", "Draped", "Cabana", "Tiered",
                             "Puzzle", "Scarf Hem"
                            EnableCfExtension(False)
                            EnableCbExtension(False)
                        Case Else
                            EnableCfExtension(True)
                            EnableCbExtension(True)
                    End Select
                Case 2
                    Select Case udtStyleText.UStyle
                        Case "Wrap Dress", "Yoga Top", "Puzzle"
                            EnableCfExtension(False)
                            EnableCbExtension(False)
                        Case Else
                            EnableCfExtension(True)
                            EnableCbExtension(True)
                    End Select
            End Select
        Catch ex As Exception
            Dim sProcName As String
            sProcName = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(sProcName, ex)
        End Try
    End Sub 'EnableCenterExtensionByStyle

    ''' <summary>
    ''' Sets which center front, center back, side and kick pleat check boxes are available. Each
    ''' disabling step also unchecks the box and clears its udtStyle flag, so no disabled pleat
    ''' stays selected. Only the closure and panel checks at the top enable anything; every later
    ''' check only disables, so one match anywhere turns that pleat off.
    ''' </summary>
    Friend Sub EnablePleatsByStyle()
        Try


            'Disable the front center panel pleats for open center
            Select Case udtStyle.UClosure
                ' UClosure codes not listed in either case leave chkCfBoxPleat's enabled state as
                ' it was.
                Case 2, 3, 4, 5, 8, 13
                    chkCfBoxPleat.Enabled = False
                    chkCfBoxPleat.Checked = False
                    udtStyle.CFBoxPleat = False
                Case 0, 6
                    chkCfBoxPleat.Enabled = True
            End Select
            ' PanelStyle 1, or PanelStyle 2 with InsetPanel 1, turns the front box pleat off. Any
            ' other positive panel style re-enables it only when UClosure is 0; with UClosure 6 it
            ' keeps the enable set by the closure check above.
            If udtStyle.PanelStyle > 0 Then
                If udtStyle.PanelStyle = 1 Then
                    chkCfBoxPleat.Enabled = False
                    chkCfBoxPleat.Checked = False
                    udtStyle.CFBoxPleat = False
                ElseIf udtStyle.PanelStyle = 2 And udtStyle.InsetPanel = 1 Then
                    chkCfBoxPleat.Enabled = False
                    chkCfBoxPleat.Checked = False
                    udtStyle.CFBoxPleat = False
                Else
                    If udtStyle.UClosure = 0 Then chkCfBoxPleat.Enabled = True
                End If
            End If

            'Disable the rear center panel pleats for open center
            Select Case udtStyle.BClosure
                ' Only BClosure 0 allows the back box pleat; every other code disables and clears
                ' it.
                Case 0
                    chkCbBoxPleat.Enabled = True
                Case Else
                    chkCbBoxPleat.Enabled = False
                    chkCbBoxPleat.Checked = False
                    udtStyle.CbBoxPleat = False
            End Select

            ' Each listed front neckline code rules out the front box pleat, whatever the closure
            ' allowed above.
            Select Case udtStyle.FNeckline
                Case 2, 3, 5, 7, 8, 9, 10, 11, 12, 13, 14, 15, 16, 17, 18, 20, 24, 25, 26, 27, 28, 29, 30, 33, 34,
                        40, 42, 43, 45, 46, 47, 50, 51, 52, 54, 56, 59, 60
                    chkCfBoxPleat.Enabled = False
                    chkCfBoxPleat.Checked = False
                    udtStyle.CFBoxPleat = False
            End Select

            ' Each listed back neckline code likewise rules out the back box pleat.
            Select Case udtStyle.BNeckline
                Case 2, 3, 5, 7, 14, 18, 19, 20, 21, 22, 23, 24, 25, 26, 27, 28, 29, 30, 31, 33, 34, 35, 37, 38, 39, 40,
                    41, 44, 45
                    chkCbBoxPleat.Enabled = False
                    chkCbBoxPleat.Checked = False
                    udtStyle.CbBoxPleat = False
            End Select

            Select Case udtStyle.CollarStyle
                Case 11, 33, 38 'Peterpan
                    chkCfBoxPleat.Enabled = False
                    chkCfBoxPleat.Checked = False
                    udtStyle.CFBoxPleat = False
            End Select

            ' A TrainStyle of 1 rules out the back box pleat here and the side box pleat further
            ' down. Note that chkSfBoxPleat drives udtStyle.SsBoxPleat.
            If udtStyle.TrainStyle = 1 Then
                chkCbBoxPleat.Enabled = False
                chkCbBoxPleat.Checked = False
                udtStyle.CbBoxPleat = False
            End If

            Select Case udtStyleText.UStyle
                Case "Yoga Top", "One Shoulder", "Infinity",
                    "Ballerina", "Shoulder Cut Out", "Shoulder Drape", "Ribbing Inset"
                    chkCbBoxPleat.Enabled = False
                    chkCbBoxPleat.Checked = False
                    udtStyle.CbBoxPleat = False
            End Select

            Select Case udtStyleText.UStyle
                Case "Ballerina", "Twist", "Wrap Dress", "Criss Cross", "Deco", "Scarf Wrap",
                    "Shoulder Cut Out", "Shoulder Drape", "One Shoulder", "Infinity", "Puzzle",
                    "Yoga Top", "Ribbing Inset"
                    chkCfBoxPleat.Enabled = False
                    chkCfBoxPleat.Checked = False
                    udtStyle.CFBoxPleat = False
            End Select
            ' Hem shape 10 rules out the back box pleat, while shapes 2, 5, 7 and 9 rule out the
            ' back kick pleat instead.
            Select Case udtStyle.HemShape
                Case 10
                    chkCbBoxPleat.Enabled = False
                    chkCbBoxPleat.Checked = False
                    udtStyle.CbBoxPleat = False
                Case 2, 5, 7, 9 'Extended Hem, Rounded, Pointed, V-Shaped
                    chkBKickPleat.Enabled = False
                    chkBKickPleat.Checked = False
                    udtStyle.BKickPleat = False
            End Select
            If udtStyle.TrainStyle = 1 Then 'Has a train
                chkSfBoxPleat.Enabled = False
                chkSfBoxPleat.Checked = False
                udtStyle.SsBoxPleat = False
            End If
        Catch ex As Exception
            Dim sProcName As String
            sProcName = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(sProcName, ex)
        End Try
    End Sub 'EnablePleatsByStyle
    ''' <summary>
    ''' Applies pleat rules keyed on the numeric lower style code rather than its text. Codes 13,
    ''' 14, 15, 18, 19 and 20 turn off all five pleats. Otherwise the closures decide, which makes
    ''' the box pleat and kick pleat at the same center alternatives.
    ''' </summary>
    Friend Sub EnableDressSkirtPleatsByStyle()
        Try

            Select Case udtStyle.LStyle
                Case 13, 14, 15, 18, 19, 20
                    chkCfBoxPleat.Enabled = False
                    chkCfBoxPleat.Checked = False
                    udtStyle.CFBoxPleat = False
                    chkCbBoxPleat.Enabled = False
                    chkCbBoxPleat.Checked = False
                    udtStyle.CbBoxPleat = False
                    chkSfBoxPleat.Enabled = False
                    chkSfBoxPleat.Checked = False
                    udtStyle.SsBoxPleat = False
                    chkBKickPleat.Enabled = False
                    chkBKickPleat.Checked = False
                    udtStyle.BKickPleat = False
                    chkFKickPleat.Enabled = False
                    chkFKickPleat.Checked = False
                    udtStyle.FKickPleat = False
                Case Else
                    ' UClosure 0 or 6 gives the front a box pleat but no kick pleat, and 2 gives
                    ' the reverse. Other codes leave both front pleats as they were.
                    Select Case udtStyle.UClosure
                        Case 0, 6
                            chkFKickPleat.Enabled = False
                            chkFKickPleat.Checked = False
                            udtStyle.FKickPleat = False
                            chkCfBoxPleat.Enabled = True
                        Case 2
                            chkCfBoxPleat.Enabled = False
                            chkCfBoxPleat.Checked = False
                            udtStyle.CFBoxPleat = False
                            chkFKickPleat.Enabled = True
                    End Select
                    ' BClosure 0 allows the back box pleat unless TrainStyle is 1, and removes the
                    ' back kick pleat. Any other code removes the box pleat and allows the kick
                    ' pleat unless there is a train. So with BClosure 0 and TrainStyle 1, neither
                    ' back pleat is available.
                    Select Case udtStyle.BClosure
                        Case 0
                            If udtStyle.TrainStyle = 1 Then
                                chkCbBoxPleat.Enabled = False
                                chkCbBoxPleat.Checked = False
                                udtStyle.CbBoxPleat = False
                            Else
                                chkCbBoxPleat.Enabled = True
                            End If
                            chkBKickPleat.Enabled = False
                            chkBKickPleat.Checked = False
                            udtStyle.BKickPleat = False
                        Case Else
                            chkCbBoxPleat.Enabled = False
                            chkCbBoxPleat.Checked = False
                            udtStyle.CbBoxPleat = False
                            If udtStyle.TrainStyle = 1 Then
                                chkBKickPleat.Enabled = False
                                chkBKickPleat.Checked = False
                                udtStyle.BKickPleat = False
                            Else
                                chkBKickPleat.Enabled = True
                            End If
                    End Select

            End Select
            ' This runs for every lower style, after the block above, so codes 2, 3, 4, 12 and 16
            ' lose the side box pleat regardless of closure.
            Select Case udtStyle.LStyle
                Case 2, 3, 4, 12, 16
                    chkSfBoxPleat.Enabled = False
                    chkSfBoxPleat.Checked = False
                    udtStyle.SsBoxPleat = False
            End Select
        Catch ex As Exception
            Dim sProcName As String
            sProcName = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(sProcName, ex)
        End Try
    End Sub 'EnableDressSkirtPleatsByStyle()

    ''' <summary>
    ''' Enables the yoke check boxes by upper style. Only Enabled changes, so a disabled yoke's
    ''' checked state and stored value stay as they were.
    ''' </summary>
    Friend Sub EnableYokesByStyle()
        Try

            Select Case udtStyleText.UStyle
                Case "Classic", "Sleeveless", "Tee Shirt", "Dolman"
                    chkFYoke.Enabled = True
                    chkBYoke.Enabled = True
                ' Sundress enables only the front yoke; chkBYoke keeps its previous enabled state.
                Case "Sundress"
                    chkFYoke.Enabled = True
                Case Else
                    chkFYoke.Enabled = False
                    chkBYoke.Enabled = False
            End Select
        Catch ex As Exception
            Dim sProcName As String
            sProcName = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(sProcName, ex)
        End Try
    End Sub 'EnableYokesByStyle
End Module
