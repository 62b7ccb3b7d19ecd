''' <summary>
''' Sets which garment-option controls are enabled, and fills in matching defaults, from the chosen
''' garment style in udtStyleText.UStyle and, for Classic, Bodysuit and Leotard, the bodice style.
''' The work runs in a fixed order: reset the sleeve, set arm shape, set waist fit, then set the
''' armhole and shoulder controls. That order lets later branches override the "No Sleeve" reset
''' with a forced sleeve. The shared structures udtStyle, udtStyleText and udtSetting are written
''' directly. gbLoadStyle decides whether defaults replace current values; armhole type and forced
''' sleeves are set even when it is True.
''' </summary>
Module modEnableByStyle
    Friend Sub EnableArmShapeByStyle()

        Try
            ' When gbLoadStyle is True, the current sleeve is kept. Otherwise the sleeve resets to
            ' none, with code 0 and its text, and the list box selection is moved to match so the
            ' UI agrees with udtStyle.
            If gbLoadStyle = False Then
                udtStyle.SleeveStyle = 0
                udtStyleText.SleeveStyle = "No Sleeve"
                lstSleeveStyles.SelectedItem = udtStyleText.SleeveStyle
            End If

            'This sub is to change the enabled status of the
            'ArmShape combo. It will now be enabled by default
            'and only disabled for Raglan, Warm Up, TeeShirt, SweatShirt, Yoga Top, Dolman, and Hoodie

            Select Case udtStyleText.UStyle
                Case "Classic", "Bodysuit", "Leotard"
                    ' For these three styles, arm shape depends on the bodice rather than the
                    ' garment style.
                    Select Case udtStyleText.BodiceStyle
                        Case "Halter", "Bandeau", "Spaghetti Strap"
                            EnableArmShape(False)
                        Case Else
                            EnableArmShape(True)
                    End Select
                Case "Raglan", "Warm Up", "Tee Shirt", "Sweatshirt", "Yoga Top", "Dolman", "Hoodie"
                    EnableArmShape(False)
                Case Else
                    EnableArmShape(True)
            End Select

            ' enabled/disabled - waistfit
            Select Case udtStyleText.UStyle
                ' The second argument to EnableWaistFit is passed through unexplained. Styles not
                ' listed here, such as Raglan, leave the waist-fit control as it was.
                Case "Sweatshirt", "Panel Shirt", "Hoodie", "Yoga Top", "Sports Top"
                    EnableWaistFit(False, 3)
                Case "Classic", "Tee Shirt", "Tank", "Scarf Wrap", "Warm Up", "Dolman"
                    EnableWaistFit(True, 1)
                Case "Bodysuit", "Leotard", "Bike Shirt"
                    EnableWaistFit(False, 1)
            End Select

            'set defaults for armhole type and shoulder length (changed 12/1999 OK)
            Select Case udtStyleText.UStyle
                Case "Classic", "Bodysuit", "Leotard"
                    ' Bodice styles not named in this inner Select change nothing in this pass.
                    Select Case udtStyleText.BodiceStyle
                        Case "Classic", "Ballerina", "One Shoulder"
                            cmbArmhole.Enabled = True
                            cmbShoulderLength.Enabled = True
                            cmbShoulderPoint.Enabled = True
                            cmbShoulderHeight.Enabled = True
                            If gbLoadStyle = False Then
                                udtStyle.ArmholeType = 1
                                udtSetting.ShoulderLength = udtDefault.ShoulderLength
                                ' The setting is held in internal units and shown scaled by dUnits
                                ' and rounded to RoundUnits digits. For example, with dUnits 2 and
                                ' RoundUnits 1, a length of 1.0 displays as "2".
                                cmbShoulderLength.Text = Math.Round(udtSetting.ShoulderLength * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                            End If

                        Case "Halter", "Bandeau", "Spaghetti Strap"
                            ' The armhole type is cleared even while a style is loading, unlike
                            ' the Classic branch above, which keeps a loaded value.
                            udtStyle.ArmholeType = 0
                            'to disable armhole, shoulderlength, shoulderpoint,  shoulderheight
                            cmbArmhole.Enabled = False
                            cmbShoulderLength.Enabled = False
                            cmbShoulderPoint.Enabled = False
                            cmbShoulderHeight.Enabled = False
                        Case "Raglan"
                            ' A raglan bodice forces a one-piece raglan sleeve, code 32. This
                            ' replaces the "No Sleeve" set at the top, whatever gbLoadStyle is.
                            udtStyle.ArmholeType = 6
                            udtStyle.SleeveStyle = 32
                            udtStyleText.SleeveStyle = "Raglan"
                            udtStyleText.RaglanStyle = "One Piece"
                            cmbArmhole.Enabled = True
                            cmbShoulderLength.Enabled = False
                            cmbShoulderPoint.Enabled = False
                            cmbShoulderHeight.Enabled = False
                        Case "Tank"
                            udtStyle.ArmholeType = 4
                            cmbArmhole.Enabled = True
                            cmbShoulderLength.Enabled = True
                            cmbShoulderPoint.Enabled = True
                            cmbShoulderHeight.Enabled = True
                            If gbLoadStyle = False Then
                                ' Only a zero or positive length is replaced with -1.0, and an
                                ' existing negative value is kept. For example, 0.5 becomes -1.0,
                                ' which shows as "-2" with dUnits 2.
                                If udtSetting.ShoulderLength >= 0 Then
                                    udtSetting.ShoulderLength = -1.0#
                                    cmbShoulderLength.Text = Math.Round(udtSetting.ShoulderLength * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                                End If
                            End If
                    End Select
                Case "Bike Shirt", "Panel Shirt", "Scarf Wrap"
                    udtStyle.ArmholeType = 1
                    cmbArmhole.Enabled = True
                    cmbShoulderLength.Enabled = True
                    cmbShoulderPoint.Enabled = True
                    cmbShoulderHeight.Enabled = True
                    If gbLoadStyle = False Then
                        ' The text is written as "0" directly instead of through the scaling
                        ' formula, since zero scales to zero in any units.
                        cmbShoulderLength.Text = "0"
                        udtSetting.ShoulderLength = 0.0#
                    End If
                Case "Tee Shirt"
                    udtStyle.ArmholeType = 2
                    cmbArmhole.Enabled = True
                    cmbShoulderLength.Enabled = True
                    cmbShoulderHeight.Enabled = True
                    cmbShoulderPoint.Enabled = True
                    If gbLoadStyle = False Then
                        ' A zero or negative length, such as the -1.0 left by a tank, becomes 1.0,
                        ' while a positive length the user chose is kept.
                        If udtSetting.ShoulderLength <= 0.0# Then
                            udtSetting.ShoulderLength = 1.0#
                            cmbShoulderLength.Text = Math.Round(udtSetting.ShoulderLength * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                        End If
                    End If
                Case "Sweatshirt"
                    udtStyle.ArmholeType = 3
                    cmbArmhole.Enabled = True
                    cmbShoulderLength.Enabled = True
                    cmbShoulderPoint.Enabled = True
                    ' Sweatshirt keeps the armhole, shoulder length and shoulder point controls
                    ' enabled but disables shoulder height.
                    cmbShoulderHeight.Enabled = False
                    '12/16 need default on shoulder length
                    If gbLoadStyle = False Then
                        ' Sweatshirt uses the same rule as Tee Shirt: a length of zero or less
                        ' becomes 1.0.
                        If udtSetting.ShoulderLength <= 0.0# Then
                            udtSetting.ShoulderLength = 1.0#
                            cmbShoulderLength.Text = Math.Round(udtSetting.ShoulderLength * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                        End If
                    End If
                Case "Tank", "Sports Top"
                    udtStyle.ArmholeType = 4
                    cmbArmhole.Enabled = True
                    cmbShoulderLength.Enabled = True
                    cmbShoulderPoint.Enabled = True
                    cmbShoulderHeight.Enabled = True
                    If gbLoadStyle = False Then
                        ' This has the same negative-length rule as the Tank bodice branch, so
                        ' tank-type styles show a negative shoulder length by default.
                        If udtSetting.ShoulderLength >= 0.0# Then
                            udtSetting.ShoulderLength = -1.0#
                            cmbShoulderLength.Text = Math.Round(udtSetting.ShoulderLength * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                        End If
                    End If
                Case "Yoga Top"
                    ' Yoga Top has no armhole choice, so the type is cleared and all four armhole
                    ' and shoulder controls are disabled.
                    udtStyle.ArmholeType = 0
                    cmbArmhole.Enabled = False
                    cmbShoulderLength.Enabled = False
                    cmbShoulderPoint.Enabled = False
                    cmbShoulderHeight.Enabled = False
                Case "Warm Up"
                    ' Warm Up gets the same forced one-piece raglan sleeve and control states as
                    ' the Raglan bodice branch.
                    udtStyle.ArmholeType = 6
                    udtStyle.SleeveStyle = 32
                    udtStyleText.SleeveStyle = "Raglan"
                    udtStyleText.RaglanStyle = "One Piece"
                    cmbArmhole.Enabled = True
                    cmbShoulderLength.Enabled = False
                    cmbShoulderPoint.Enabled = False
                    cmbShoulderHeight.Enabled = False
                Case "Dolman"
                    ' Dolman pairs armhole type 7 with sleeve code 33. Only the armhole combo
                    ' stays enabled.
                    udtStyle.ArmholeType = 7
                    udtStyle.SleeveStyle = 33
                    udtStyleText.SleeveStyle = "Dolman"
                    cmbArmhole.Enabled = True
                    cmbShoulderLength.Enabled = False
                    cmbShoulderPoint.Enabled = False
                    cmbShoulderHeight.Enabled = False
                Case "Hoodie"
                    ' Hoodie forces a straight sleeve, code 29, and disables every control in this
                    ' pass. It is the only branch here that touches cmbDartOverride.
                    udtStyle.ArmholeType = 5
                    udtStyle.SleeveStyle = 29
                    udtStyleText.SleeveStyle = "Straight"
                    cmbArmhole.Enabled = False
                    cmbShoulderLength.Enabled = False
                    cmbShoulderPoint.Enabled = False
                    cmbShoulderHeight.Enabled = False
                    cmbDartOverride.Enabled = False
            End Select
        Catch ex As Exception
            ' The error is passed to GeneralError with this method's name and is not rethrown. Any
            ' changes made before the failure stay in place.
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try
    End Sub

End Module
