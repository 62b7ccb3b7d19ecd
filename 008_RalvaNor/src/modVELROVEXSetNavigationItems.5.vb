' Advances the step shown in the garment wizard to the next step that applies. Each routine reads
' the current step name from gsCurrentNav, picks the next step from the udtCount flags and the
' style settings in udtStyle and udtStyleText, and writes the new name back to gsCurrentNav. When
' the chosen step is the last one in the sequence, the navNext control is disabled. The chosen
' step is then copied into gsPreviousNav and stored in giNavigation at index giNavFlag. That index
' is never changed here, so the caller decides which slot gets written.
Partial Module modVELROVEXSetNavigationItems

    'VELROVEX Navigation Items
    '--------------------------------------------------------------------------------------
    Friend Sub VELROVEXGetPantsCurrentNavItem()

        ' Pants sequence, in order: Style, Dart Style, Waistline, Closure, Pant Leg Style, Number
        ' Front Waist Darts, Number Back Waist Darts, Hemline, Pant Length, Integrated Pocket.
        ' Starting from the current step, each later step is tried in turn, and the first one
        ' whose udtCount flag is True (and whose style exclusions pass) becomes the new current
        ' step.
        Try

            ' Each Case handles one current step and only tests the steps after it, so the wizard
            ' never moves backwards. An unrecognised name, including "Integrated Pocket" itself,
            ' lands in Case Else.
            Select Case gsCurrentNav
                Case "Style"
                    If udtCount.DartStyle = True Then
                        gsCurrentNav = "Dart Style"
                    ElseIf udtCount.LWaist = True Then
                        gsCurrentNav = "Waistline"
                    ElseIf udtCount.LClosure = True Then
                        gsCurrentNav = "Closure"
                    ElseIf udtCount.PantLegStyle = True And udtStyle.LDarts <> 3 And udtStyleText.LStyle <> "Culottes" Then
                        gsCurrentNav = "Pant Leg Style"
                    ElseIf udtCount.NumFWaistDarts = True And udtStyle.LDarts <> 3 And udtStyleText.LStyle <> "Culottes" And udtStyle.LWaist <> 3 And udtStyle.LWaist <> 7 And udtStyle.LWaist <> 8 And udtStyle.LWaist <> 5 And udtStyle.LWaist <> 9 And udtStyle.LWaist <> 11 Then
                        gsCurrentNav = "Number Front Waist Darts"
                    ElseIf udtCount.NumBWaistDarts = True And udtStyle.LDarts <> 3 And udtStyle.LDarts <> 4 And udtStyleText.LStyle <> "Culottes" And udtStyle.LWaist <> 3 And udtStyle.LWaist <> 7 And udtStyle.LWaist <> 8 And udtStyle.LWaist <> 5 And udtStyle.LWaist <> 9 And udtStyle.LWaist <> 11 Then
                        gsCurrentNav = "Number Back Waist Darts"
                    ElseIf udtCount.PantsHemline = True Then
                        gsCurrentNav = "Hemline"
                    ElseIf udtCount.PantLenOption Then
                        gsCurrentNav = "Pant Length"
                    Else
                        ' Integrated Pocket is the fallback whenever no earlier step applies. It
                        ' is the final pants step, so Next is switched off here and in every other
                        ' branch that reaches it.
                        gsCurrentNav = "Integrated Pocket"
                        navNext.Enabled = False
                    End If
                ' This is the Style chain with the Dart Style test removed, because that step has
                ' just been shown.
                Case "Dart Style"
                    If udtCount.LWaist = True Then
                        gsCurrentNav = "Waistline"
                    ElseIf udtCount.LClosure = True Then
                        gsCurrentNav = "Closure"
                    ElseIf udtCount.PantLegStyle = True And udtStyle.LDarts <> 3 And udtStyleText.LStyle <> "Culottes" Then
                        gsCurrentNav = "Pant Leg Style"
                    ElseIf udtCount.NumFWaistDarts = True And udtStyle.LDarts <> 3 And udtStyleText.LStyle <> "Culottes" And udtStyle.LWaist <> 3 And udtStyle.LWaist <> 7 And udtStyle.LWaist <> 8 And udtStyle.LWaist <> 5 And udtStyle.LWaist <> 9 And udtStyle.LWaist <> 11 Then
                        gsCurrentNav = "Number Front Waist Darts"
                    ElseIf udtCount.NumBWaistDarts = True And udtStyle.LDarts <> 3 And udtStyle.LDarts <> 4 And udtStyleText.LStyle <> "Culottes" And udtStyle.LWaist <> 3 And udtStyle.LWaist <> 7 And udtStyle.LWaist <> 8 And udtStyle.LWaist <> 5 And udtStyle.LWaist <> 9 And udtStyle.LWaist <> 11 Then
                        gsCurrentNav = "Number Back Waist Darts"
                    ElseIf udtCount.PantsHemline = True Then
                        gsCurrentNav = "Hemline"
                    ElseIf udtCount.PantLenOption Then
                        gsCurrentNav = "Pant Length"
                    Else
                        gsCurrentNav = "Integrated Pocket"
                        navNext.Enabled = False
                    End If
                Case "Waistline"
                    If udtCount.LClosure = True Then
                        gsCurrentNav = "Closure"
                    ElseIf udtCount.PantLegStyle = True And udtStyle.LDarts <> 3 And udtStyleText.LStyle <> "Culottes" Then
                        gsCurrentNav = "Pant Leg Style"
                    ElseIf udtCount.NumFWaistDarts = True And udtStyle.LDarts <> 3 And udtStyleText.LStyle <> "Culottes" And udtStyle.LWaist <> 3 And udtStyle.LWaist <> 7 And udtStyle.LWaist <> 8 And udtStyle.LWaist <> 5 And udtStyle.LWaist <> 9 And udtStyle.LWaist <> 11 Then
                        gsCurrentNav = "Number Front Waist Darts"
                    ElseIf udtCount.NumBWaistDarts = True And udtStyle.LDarts <> 3 And udtStyle.LDarts <> 4 And udtStyleText.LStyle <> "Culottes" And udtStyle.LWaist <> 3 And udtStyle.LWaist <> 7 And udtStyle.LWaist <> 8 And udtStyle.LWaist <> 5 And udtStyle.LWaist <> 9 And udtStyle.LWaist <> 11 Then
                        gsCurrentNav = "Number Back Waist Darts"
                    ElseIf udtCount.PantsHemline = True Then
                        gsCurrentNav = "Hemline"
                    ElseIf udtCount.PantLenOption Then
                        gsCurrentNav = "Pant Length"
                    Else
                        gsCurrentNav = "Integrated Pocket"
                        navNext.Enabled = False
                    End If
                Case "Closure"
                    ' Worked case: current step "Closure", PantLegStyle True, LStyle "Culottes".
                    ' The leg style test fails, and both dart tests fail on Culottes, so the
                    ' result is "Hemline" if PantsHemline is True. Otherwise it is "Pant Length"
                    ' if PantLenOption is True, and "Integrated Pocket" with Next disabled if
                    ' neither is.
                    If udtCount.PantLegStyle = True And udtStyle.LDarts <> 3 And udtStyleText.LStyle <> "Culottes" Then
                        gsCurrentNav = "Pant Leg Style"
                    ElseIf udtCount.NumFWaistDarts = True And udtStyle.LDarts <> 3 And udtStyleText.LStyle <> "Culottes" And udtStyle.LWaist <> 3 And udtStyle.LWaist <> 7 And udtStyle.LWaist <> 8 And udtStyle.LWaist <> 5 And udtStyle.LWaist <> 9 And udtStyle.LWaist <> 11 Then
                        gsCurrentNav = "Number Front Waist Darts"
                    ElseIf udtCount.NumBWaistDarts = True And udtStyle.LDarts <> 3 And udtStyle.LDarts <> 4 And udtStyleText.LStyle <> "Culottes" And udtStyle.LWaist <> 3 And udtStyle.LWaist <> 7 And udtStyle.LWaist <> 8 And udtStyle.LWaist <> 5 And udtStyle.LWaist <> 9 And udtStyle.LWaist <> 11 Then
                        gsCurrentNav = "Number Back Waist Darts"
                    ElseIf udtCount.PantsHemline = True Then
                        gsCurrentNav = "Hemline"
                    ElseIf udtCount.PantLenOption Then
                        gsCurrentNav = "Pant Length"
                    Else
                        gsCurrentNav = "Integrated Pocket"
                        navNext.Enabled = False
                    End If
                Case "Pant Leg Style"
                    ' Here the front-dart test excludes LDarts 4 as well, which the front-dart
                    ' tests in the earlier Cases do not.
                    If udtCount.NumFWaistDarts = True And udtStyle.LDarts <> 3 And udtStyle.LDarts <> 4 And udtStyleText.LStyle <> "Culottes" And udtStyle.LWaist <> 3 And udtStyle.LWaist <> 7 And udtStyle.LWaist <> 8 And udtStyle.LWaist <> 5 And udtStyle.LWaist <> 9 And udtStyle.LWaist <> 11 Then
                        gsCurrentNav = "Number Front Waist Darts"
                    ElseIf udtCount.NumBWaistDarts = True And udtStyle.LDarts <> 3 And udtStyle.LDarts <> 4 And udtStyleText.LStyle <> "Culottes" And udtStyle.LWaist <> 3 And udtStyle.LWaist <> 7 And udtStyle.LWaist <> 8 And udtStyle.LWaist <> 5 And udtStyle.LWaist <> 9 And udtStyle.LWaist <> 11 Then
                        gsCurrentNav = "Number Back Waist Darts"
                    ElseIf udtCount.PantsHemline = True Then
                        gsCurrentNav = "Hemline"
                    ElseIf udtCount.PantLenOption = True Then
                        gsCurrentNav = "Pant Length"
                    Else
                        gsCurrentNav = "Integrated Pocket"
                        navNext.Enabled = False
                    End If
                Case "Number Front Waist Darts"
                    If udtCount.NumBWaistDarts = True And udtStyle.LDarts <> 3 And udtStyle.LDarts <> 4 And udtStyleText.LStyle <> "Culottes" And udtStyle.LWaist <> 3 And udtStyle.LWaist <> 7 And udtStyle.LWaist <> 8 And udtStyle.LWaist <> 5 And udtStyle.LWaist <> 9 And udtStyle.LWaist <> 11 Then
                        gsCurrentNav = "Number Back Waist Darts"
                    ElseIf udtCount.PantsHemline = True Then
                        gsCurrentNav = "Hemline"
                    ElseIf udtCount.PantLenOption = True Then
                        gsCurrentNav = "Pant Length"
                    Else
                        gsCurrentNav = "Integrated Pocket"
                        navNext.Enabled = False
                    End If
                Case "Number Back Waist Darts"
                    If udtCount.PantsHemline = True Then
                        gsCurrentNav = "Hemline"
                    ElseIf udtCount.PantLenOption = True Then
                        gsCurrentNav = "Pant Length"
                    Else
                        gsCurrentNav = "Integrated Pocket"
                        navNext.Enabled = False
                    End If
                Case "Hemline"
                    If udtCount.PantLenOption = True Then
                        gsCurrentNav = "Pant Length"
                    Else
                        gsCurrentNav = "Integrated Pocket"
                        navNext.Enabled = False
                    End If
                Case "Pant Length"
                    ' Pant Length is always followed by Integrated Pocket, so no flag is tested.
                    gsCurrentNav = "Integrated Pocket"
                    navNext.Enabled = False
                Case Else
                    ' Case Else starts the sequence from the beginning, as Style does.
                    If udtCount.DartStyle = True Then
                        gsCurrentNav = "Dart Style"
                    ElseIf udtCount.LWaist = True Then
                        gsCurrentNav = "Waistline"
                    ElseIf udtCount.LClosure = True Then
                        gsCurrentNav = "Closure"
                    ElseIf udtCount.PantLegStyle = True And udtStyle.LDarts <> 3 And udtStyleText.LStyle <> "Culottes" Then
                        gsCurrentNav = "Pant Leg Style"
                    ElseIf udtCount.NumFWaistDarts = True And udtStyle.LDarts <> 3 And udtStyleText.LStyle <> "Culottes" And udtStyle.LWaist <> 3 And udtStyle.LWaist <> 7 And udtStyle.LWaist <> 8 And udtStyle.LWaist <> 5 And udtStyle.LWaist <> 9 And udtStyle.LWaist <> 11 Then
                        gsCurrentNav = "Number Front Waist Darts"
                    ElseIf udtCount.NumBWaistDarts = True And udtStyle.LDarts <> 3 And udtStyle.LDarts <> 4 And udtStyleText.LStyle <> "Culottes" And udtStyle.LWaist <> 3 And udtStyle.LWaist <> 7 And udtStyle.LWaist <> 8 And udtStyle.LWaist <> 5 And udtStyle.LWaist <> 9 And udtStyle.LWaist <> 11 Then
                        gsCurrentNav = "Number Back Waist Darts"
                    ElseIf udtCount.PantLenOption Then
                        gsCurrentNav = "Pant Length"
                    ElseIf udtCount.PantsHemline = True Then
                        gsCurrentNav = "Hemline"
                    Else
                        gsCurrentNav = "Integrated Pocket"
                        navNext.Enabled = False
                    End If
            End Select

            'Set Previous Nav
            gsPreviousNav = gsCurrentNav

            'Set Nav Flag Location
            giNavigation(giNavFlag) = gsPreviousNav

        Catch ex As Exception
            ' The method name found by reflection and the exception go to GeneralError. Because an
            ' exception skips the rest of the Try block, gsPreviousNav and giNavigation are not
            ' updated when one occurs.
            Dim st As String = Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(st, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Fit-garment sequence: Style, Back Darts, front dart count, back dart count. For the upper
    ''' styles "Fitting Dress" and "Strapless Fitting Dress", the dart steps are named "Torso"
    ''' instead of "Waist".
    ''' </summary>
    Friend Sub VELROVEXGetFitGarmentCurrentNavItem()

        Try

            ' If no branch below assigns a new name, gsCurrentNav keeps its old value. It is still
            ' copied into gsPreviousNav and giNavigation afterwards.
            Select Case gsCurrentNav
                Case "Style"
                    ' When none of the three flags is True, the step stays "Style" and Next stays
                    ' as it was.
                    If udtCount.BDarts = True Then
                        gsCurrentNav = "Back Darts"
                    ElseIf udtCount.NumFWaistDarts = True Then
                        ' Only the step name depends on the upper style; the flag that gates it is
                        ' NumFWaistDarts in both cases.
                        Select Case udtStyleText.UStyle
                            Case "Fitting Dress", "Strapless Fitting Dress"
                                gsCurrentNav = "Number Front Torso Darts"
                            Case Else
                                gsCurrentNav = "Number Front Waist Darts"
                        End Select
                    ElseIf udtCount.NumBWaistDarts = True Then
                        Select Case udtStyleText.UStyle
                            Case "Fitting Dress", "Strapless Fitting Dress"
                                gsCurrentNav = "Number Back Torso Darts"
                            Case Else
                                gsCurrentNav = "Number Back Waist Darts"
                        End Select
                        ' Next is disabled only when the back-dart step is chosen. Choosing the
                        ' front-dart step leaves Next enabled so the back-dart step can still
                        ' follow.
                        navNext.Enabled = False
                    End If
                Case "Back Darts"
                    ' From Back Darts, the front-dart step is preferred. If neither dart flag is
                    ' True, the step remains "Back Darts".
                    Select Case udtStyleText.UStyle
                        Case "Fitting Dress", "Strapless Fitting Dress"
                            If udtCount.NumFWaistDarts = True Then
                                gsCurrentNav = "Number Front Torso Darts"
                            ElseIf udtCount.NumBWaistDarts = True Then
                                gsCurrentNav = "Number Back Torso Darts"
                                navNext.Enabled = False
                            End If
                        Case Else
                            If udtCount.NumFWaistDarts = True Then
                                gsCurrentNav = "Number Front Waist Darts"
                            ElseIf udtCount.NumBWaistDarts = True Then
                                gsCurrentNav = "Number Back Waist Darts"
                                navNext.Enabled = False
                            End If
                    End Select
                Case "Number Front Waist Darts"
                    ' Only "Number Front Waist Darts" is matched here. A current step of "Number
                    ' Front Torso Darts" falls through to Case Else instead.
                    Select Case udtStyleText.UStyle
                        Case "Fitting Dress", "Strapless Fitting Dress"
                            If udtCount.NumBWaistDarts = True Then
                                gsCurrentNav = "Number Back Torso Darts"
                                navNext.Enabled = False
                            End If
                        Case Else
                            If udtCount.NumBWaistDarts = True Then
                                gsCurrentNav = "Number Back Waist Darts"
                                navNext.Enabled = False
                            End If
                    End Select
                ' Case Else goes straight to the back-dart step without testing NumBWaistDarts.
                ' Worked case: UStyle "Fitting Dress" and current step "Number Front Torso Darts"
                ' give "Number Back Torso Darts", with Next disabled.
                Case Else

                    Select Case udtStyleText.UStyle
                        Case "Fitting Dress", "Strapless Fitting Dress"
                            gsCurrentNav = "Number Back Torso Darts"
                            navNext.Enabled = False
                        Case Else
                            gsCurrentNav = "Number Back Waist Darts"
                            navNext.Enabled = False
                    End Select
            End Select

            'Set Previous Nav
            gsPreviousNav = gsCurrentNav

            'Set Nav Flag Location
            giNavigation(giNavFlag) = gsPreviousNav

        Catch ex As Exception
            ' As in the pants routine, an exception here leaves gsPreviousNav and giNavigation
            ' unchanged.
            Dim st As String = Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(st, ex)
        End Try

    End Sub

End Module
