' modEnableGarmentTypes routines of modEnableGarmentTypes.vb that 004 also compile (linked).
Option Explicit On

Partial Module modEnableGarmentTypes

    ''' <summary>
    ''' Narrows the lower (skirt) style to ones that fit the current upper length, closure, waist
    ''' fit and waist styles. Whenever the current LStyle code is in a disallowed list, it sets the
    ''' code back to 1 and the text to "Classic". It then reloads and reselects the skirt list box.
    ''' It changes udtStyle, udtStyleText and form controls in place, so callers see the adjusted
    ''' values once it returns.
    ''' </summary>
    Friend Sub EnableDressSkirtStyles()
        ' **************************************************************************************************************
        ' Sub EnableDressSkirtStyles - Enables/disables lower and upper styles based on selected
        '                   style, length and closure
        ' **************************************************************************************************************
        '   Generates: None
        '   Modules required:   None

        Dim bLength As Boolean



        ' bLength is False only when no upper length is set. The skirt list box is still reloaded
        ' in that case, but it is then disabled.
        bLength = True
        If udtStyle.ULength = 0 Then bLength = False

        ' Only lengths 1 to 4 prune lower styles. A length of 0, or any other value, leaves LStyle
        ' untouched and goes straight to the wrap-dress check and the list reload.
        Select Case udtStyle.ULength
            Case 1, 2 'WAIST  HIP
                ' Only closure 2 turns the skirt wrap shape options on. Nothing in this method
                ' turns them off.
                If udtStyle.UClosure = 2 Then
                    AllFormSettings.EnableSkirtWrapShape(True)
                End If

                ' Both waist-fit branches set the skirt waist darts and apply the circle-skirt
                ' sweep rule. They differ in how lower styles are pruned: fit 3 uses one fixed
                ' list whatever the closure, and any other fit picks its list by closure.
                Select Case udtStyle.WaistFit
                    Case 3
                        SetDressWaistSkirtDarts()
                        If udtStyle.LStyle = 2 Then 'Circle
                            ' A circle skirt cannot take hemline sweep 2. That button is disabled,
                            ' and if sweep 2 was already chosen, the sweep falls back to 1
                            ' "Straight" and the button at that index is checked so the form
                            ' matches the stored value.
                            HemSweepBtns(2).Enabled = False
                            If udtStyle.HemlineSweep = 2 Then
                                udtStyle.HemlineSweep = 1
                                udtStyleText.HemlineSweep = "Straight"
                                HemSweepBtns(udtStyle.HemlineSweep).Checked = True
                            End If
                        End If
                        ' Example: with fit 3, LStyle 12 becomes 1 "Classic", while LStyle 7 is
                        ' kept.
                        Select Case udtStyle.LStyle
                            Case 6, 8, 9, 10, 12, 13, 14, 16, 19, 20
                                udtStyle.LStyle = 1
                                udtStyleText.LStyle = "Classic"
                        End Select
                    Case Else
                        SetDressWaistSkirtDarts()
                        If udtStyle.LStyle = 2 Then 'Circle
                            HemSweepBtns(2).Enabled = False
                            If udtStyle.HemlineSweep = 2 Then
                                udtStyle.HemlineSweep = 1
                                udtStyleText.HemlineSweep = "Straight"
                                HemSweepBtns(udtStyle.HemlineSweep).Checked = True
                            End If
                        End If
                        ' Closure 3 removes a shorter list than the other closures. For example,
                        ' LStyle 15 survives closure 3 but becomes "Classic" under closure 1.
                        Select Case udtStyle.UClosure
                            Case 0, 5
                                'NO CLOSURE AND SARONG CAN HAVE KICK PLEAT
                            Case 3
                                Select Case udtStyle.LStyle
                                    Case 14, 16, 17, 18
                                        udtStyle.LStyle = 1
                                        udtStyleText.LStyle = "Classic"
                                End Select
                            Case Else
                                Select Case udtStyle.LStyle
                                    Case 7, 8, 12, 13, 14, 15, 16, 17, 18
                                        udtStyle.LStyle = 1
                                        udtStyleText.LStyle = "Classic"
                                End Select
                        End Select
                End Select
            Case 3 'HIGH HIP
                ' High hip runs three filters in turn, each on the result of the one before. Every
                ' reset lands on code 1, which is in none of the lists, so a later filter never
                ' undoes an earlier reset.
                Select Case udtStyle.LStyle
                    Case 8, 9, 10, 12, 13, 14, 19
                        udtStyle.LStyle = 1
                        udtStyleText.LStyle = "Classic"
                End Select

                ' A front or back waist style above 1 (1 is the reset value "Straight") removes a
                ' further set of lower styles.
                If udtStyle.FWaistStyle > 1 Or udtStyle.BWaistStyle > 1 Then
                    Select Case udtStyle.LStyle
                        Case 3, 7, 11, 15, 16, 17
                            udtStyle.LStyle = 1
                            udtStyleText.LStyle = "Classic"
                    End Select
                End If

                Select Case udtStyle.UClosure
                    Case 0, 5
                        'NO CLOSURE AND SARONG CAN HAVE KICK PLEAT
                    Case 3
                        Select Case udtStyle.LStyle
                            Case 14, 16, 17, 18
                                udtStyle.LStyle = 1
                                udtStyleText.LStyle = "Classic"
                        End Select
                    Case Else
                        Select Case udtStyle.LStyle
                            Case 7, 8, 12, 13, 14, 15, 16, 17, 18
                                udtStyle.LStyle = 1
                                udtStyleText.LStyle = "Classic"
                        End Select
                End Select

                ' At high and low hip the upper front and back waist darts are disabled. Waist and
                ' hip lengths instead call SetDressWaistSkirtDarts.
                EnableUpperFrontWaistDarts(False)
                EnableUpperBackWaistDarts(False)
            Case 4  'LOW HIP
                Select Case udtStyle.LStyle
                    Case 2, 6, 8, 9, 10, 12, 13, 14, 15, 16, 20
                        udtStyle.LStyle = 1
                        udtStyleText.LStyle = "Classic"
                End Select
                EnableUpperFrontWaistDarts(False)
                EnableUpperBackWaistDarts(False)
                ' Low hip copies the torso dart counts into the waist dart counts. For example, 2
                ' front torso darts give 2 front waist darts.
                udtStyle.NumFWaistDarts = udtStyle.NumFTorsoDarts
                udtStyle.NumBWaistDarts = udtStyle.NumBTorsoDarts
                If udtStyle.FWaistStyle > 1 Or udtStyle.BWaistStyle > 1 Then
                    Select Case udtStyle.LStyle
                        Case 3, 7, 11, 17, 18
                            udtStyle.LStyle = 1
                            udtStyleText.LStyle = "Classic"
                    End Select
                End If
        End Select

        ' This check is keyed on the style text, not a length code, so it applies at every length.
        ' A wrap dress loses hemline sweep 3, which falls back to 1 "Straight".
        If udtStyleText.UStyle = "Wrap Dress" Then
            HemSweepBtns(3).Enabled = False
            If udtStyle.HemlineSweep = 3 Then
                udtStyle.HemlineSweep = 1
                udtStyleText.HemlineSweep = "Straight"
                HemSweepBtns(udtStyle.HemlineSweep).Checked = True
            End If
            ' After EnableHemShape(False), only hem shape buttons 1 and 6 are explicitly
            ' re-enabled. Any other stored shape falls back to 1 "Straight" with its button
            ' checked.
            AllFormSettings.EnableHemShape(False)
            HemShapeBtns(1).Enabled = True
            HemShapeBtns(6).Enabled = True
            If udtStyle.HemShape <> 1 And udtStyle.HemShape <> 6 Then
                udtStyle.HemShape = 1
                udtStyleText.HemShape = "Straight"
                HemShapeBtns(udtStyle.HemShape).Checked = True
            End If

        End If
        'UPDATES LISTBOX SO THAT ONLY ENABLED SELECTIONS SHOW
        LoadDressSkirtsListBox()

        'DISABLE LISTBOX IF NO SELECTION
        lstSkirtStyles.Enabled = bLength
        'THEN RESELECT CORRECT STYLE
        lstSkirtStyles.SelectedItem = udtStyleText.LStyle
    End Sub

End Module
