' Advances the skirt designer from the step named in gsCurrentNav to the next step that applies to
' the current design, then records that step. The step order is fixed: Style, an optional
' style-specific step, Waistline, Closure, Wrap Shape, Hemline Sweep, the front and back waist
' dart steps, Hem Shape, Hemline Treatment, Integrated Pocket, Train Style, Train Waist, Pleats
' and finally Skirt Length. Most steps are skipped unless their udtCount flag is set, while Wrap
' Shape and Train Waist depend on the choices held in udtStyle. Reaching Skirt Length disables
' navNext, and the chosen step is copied into gsPreviousNav and into the giNavigation slot picked
' by giNavFlag.
Partial Module modVELROVEXSetNavigationItems

    ''' <summary>
    ''' gsCurrentNav must hold the label of the step being left when this is called; it is read and
    ''' then overwritten in place, so two calls in a row move forward two steps.
    ''' </summary>
    Friend Sub VELROVEXGetSkirtCurrentNavItem()

        '**************************************************************************************
        '* SUB: VELROVEXGetSkirtCurrentNavItem
        '*
        '* LAST UPDATE: 07/20/01
        '*
        '* COMMENTS: This routine retrieves the current navigation item for the skirt designer
        '*                              and moves the designer to the next requested item.
        '**************************************************************************************

        Try

            ' set current navigation item to the same as the previous
            Select Case gsCurrentNav
                ' Leaving the Style step, the chosen style decides whether a style-specific step
                ' comes first. For example, LStyle "Yoked" leads to "Skirt Yoke Style", and the
                ' next call then reaches the Case Else chain at the bottom.
                Case "Style"
                    Select Case udtStyleText.LStyle
                        Case "Gored" : gsCurrentNav = "Number of Gores"
                        Case "Yoked" : gsCurrentNav = "Skirt Yoke Style"
                        Case "Tiered" : gsCurrentNav = "Number of Tiers"
                        Case "Chevron" : gsCurrentNav = "Number of Chevrons"
                        Case "Flounced" : gsCurrentNav = "Number of Flounces"
                        Case "Inset Hem" : gsCurrentNav = "Inset Hem Style"
                        Case Else
                            ' The chain tests the flags of the later steps in the fixed order and
                            ' takes the first one that is set (True or nonzero), so any step whose
                            ' flag is clear is skipped.
                            If udtCount.LWaist Then
                                gsCurrentNav = "Waistline"
                            ElseIf udtCount.LClosure Then
                                gsCurrentNav = "Closure"
                            ElseIf udtCount.HemlineSweep Then
                                gsCurrentNav = "Hemline Sweep"
                            ElseIf udtCount.NumFWaistDarts Then
                                gsCurrentNav = "Number Front Waist Darts"
                            ElseIf udtCount.NumBWaistDarts Then
                                gsCurrentNav = "Number Back Waist Darts"
                            ElseIf udtCount.HemShape Then
                                gsCurrentNav = "Hem Shape"
                            ElseIf udtCount.HemlineTreatment Then
                                gsCurrentNav = "Hemline Treatment"
                            ElseIf udtCount.LPocket Then
                                gsCurrentNav = "Integrated Pocket"
                            ElseIf udtCount.TrainStyle Then
                                gsCurrentNav = "Train Style"
                            ElseIf udtCount.Pleats Then
                                gsCurrentNav = "Pleats"
                            Else
                                gsCurrentNav = "Skirt Length"
                                ' No optional step is left, so the wizard jumps to Skirt Length,
                                ' the last step, and Next is turned off; nothing in this routine
                                ' turns it back on.
                                navNext.Enabled = False
                            End If
                    End Select
                ' Each case from here on repeats the same chain, starting just after its own step,
                ' so the order stays the same whichever step the user leaves from.
                Case "Waistline"
                    If udtCount.LClosure Then
                        gsCurrentNav = "Closure"
                    ElseIf udtCount.HemlineSweep Then
                        gsCurrentNav = "Hemline Sweep"
                    ElseIf udtCount.NumFWaistDarts Then
                        gsCurrentNav = "Number Front Waist Darts"
                    ElseIf udtCount.NumBWaistDarts Then
                        gsCurrentNav = "Number Back Waist Darts"
                    ElseIf udtCount.HemShape Then
                        gsCurrentNav = "Hem Shape"
                    ElseIf udtCount.HemlineTreatment Then
                        gsCurrentNav = "Hemline Treatment"
                    ElseIf udtCount.LPocket Then
                        gsCurrentNav = "Integrated Pocket"
                    ElseIf udtCount.TrainStyle Then
                        gsCurrentNav = "Train Style"
                    ElseIf udtCount.Pleats Then
                        gsCurrentNav = "Pleats"
                    Else
                        gsCurrentNav = "Skirt Length"
                        navNext.Enabled = False
                    End If
                Case "Closure"
                    ' Wrap Shape has no udtCount flag. It is offered only when the closure choice
                    ' equals 2, and Closure is the only step that leads to it. Any other value,
                    ' such as 1, goes straight to the Hemline Sweep test.
                    If udtStyle.LClosure = 2 Then
                        gsCurrentNav = "Wrap Shape"
                    ElseIf udtCount.HemlineSweep Then
                        gsCurrentNav = "Hemline Sweep"
                    ElseIf udtCount.NumFWaistDarts Then
                        gsCurrentNav = "Number Front Waist Darts"
                    ElseIf udtCount.NumBWaistDarts Then
                        gsCurrentNav = "Number Back Waist Darts"
                    ElseIf udtCount.HemShape Then
                        gsCurrentNav = "Hem Shape"
                    ElseIf udtCount.HemlineTreatment Then
                        gsCurrentNav = "Hemline Treatment"
                    ElseIf udtCount.LPocket Then
                        gsCurrentNav = "Integrated Pocket"
                    ElseIf udtCount.TrainStyle Then
                        gsCurrentNav = "Train Style"
                    ElseIf udtCount.Pleats Then
                        gsCurrentNav = "Pleats"
                    Else
                        gsCurrentNav = "Skirt Length"
                        navNext.Enabled = False
                    End If
                ' Wrap Shape is reached only through closure choice 2, so leaving it resumes the
                ' chain at Hemline Sweep.
                Case "Wrap Shape"
                    If udtCount.HemlineSweep Then
                        gsCurrentNav = "Hemline Sweep"
                    ElseIf udtCount.NumFWaistDarts Then
                        gsCurrentNav = "Number Front Waist Darts"
                    ElseIf udtCount.NumBWaistDarts Then
                        gsCurrentNav = "Number Back Waist Darts"
                    ElseIf udtCount.HemShape Then
                        gsCurrentNav = "Hem Shape"
                    ElseIf udtCount.HemlineTreatment Then
                        gsCurrentNav = "Hemline Treatment"
                    ElseIf udtCount.LPocket Then
                        gsCurrentNav = "Integrated Pocket"
                    ElseIf udtCount.TrainStyle Then
                        gsCurrentNav = "Train Style"
                    ElseIf udtCount.Pleats Then
                        gsCurrentNav = "Pleats"
                    Else
                        gsCurrentNav = "Skirt Length"
                        navNext.Enabled = False
                    End If
                Case "Hemline Sweep"
                    If udtCount.NumFWaistDarts Then
                        gsCurrentNav = "Number Front Waist Darts"
                    ElseIf udtCount.NumBWaistDarts Then
                        gsCurrentNav = "Number Back Waist Darts"
                    ElseIf udtCount.HemShape Then
                        gsCurrentNav = "Hem Shape"
                    ElseIf udtCount.HemlineTreatment Then
                        gsCurrentNav = "Hemline Treatment"
                    ElseIf udtCount.LPocket Then
                        gsCurrentNav = "Integrated Pocket"
                    ElseIf udtCount.TrainStyle Then
                        gsCurrentNav = "Train Style"
                    ElseIf udtCount.Pleats Then
                        gsCurrentNav = "Pleats"
                    Else
                        gsCurrentNav = "Skirt Length"
                        navNext.Enabled = False
                    End If
                Case "Number Front Waist Darts"
                    If udtCount.NumBWaistDarts Then
                        gsCurrentNav = "Number Back Waist Darts"
                    ElseIf udtCount.HemShape Then
                        gsCurrentNav = "Hem Shape"
                    ElseIf udtCount.HemlineTreatment Then
                        gsCurrentNav = "Hemline Treatment"
                    ElseIf udtCount.LPocket Then
                        gsCurrentNav = "Integrated Pocket"
                    ElseIf udtCount.TrainStyle Then
                        gsCurrentNav = "Train Style"
                    ElseIf udtCount.Pleats Then
                        gsCurrentNav = "Pleats"
                    Else
                        gsCurrentNav = "Skirt Length"
                        navNext.Enabled = False
                    End If
                Case "Number Back Waist Darts"
                    If udtCount.HemShape Then
                        gsCurrentNav = "Hem Shape"
                    ElseIf udtCount.HemlineTreatment Then
                        gsCurrentNav = "Hemline Treatment"
                    ElseIf udtCount.LPocket Then
                        gsCurrentNav = "Integrated Pocket"
                    ElseIf udtCount.TrainStyle Then
                        gsCurrentNav = "Train Style"
                    ElseIf udtCount.Pleats Then
                        gsCurrentNav = "Pleats"
                    Else
                        gsCurrentNav = "Skirt Length"
                        navNext.Enabled = False
                    End If
                Case "Hem Shape"
                    If udtCount.HemlineTreatment Then
                        gsCurrentNav = "Hemline Treatment"
                    ElseIf udtCount.LPocket Then
                        gsCurrentNav = "Integrated Pocket"
                    ElseIf udtCount.TrainStyle Then
                        gsCurrentNav = "Train Style"
                    ElseIf udtCount.Pleats Then
                        gsCurrentNav = "Pleats"
                    Else
                        gsCurrentNav = "Skirt Length"
                        navNext.Enabled = False
                    End If
                Case "Hemline Treatment"
                    If udtCount.LPocket Then
                        gsCurrentNav = "Integrated Pocket"
                    ElseIf udtCount.TrainStyle Then
                        gsCurrentNav = "Train Style"
                    ElseIf udtCount.Pleats Then
                        gsCurrentNav = "Pleats"
                    Else
                        gsCurrentNav = "Skirt Length"
                        navNext.Enabled = False
                    End If
                Case "Integrated Pocket"
                    If udtCount.TrainStyle Then
                        gsCurrentNav = "Train Style"
                    ElseIf udtCount.Pleats Then
                        gsCurrentNav = "Pleats"
                    Else
                        gsCurrentNav = "Skirt Length"
                        navNext.Enabled = False
                    End If
                Case "Train Style"
                    ' Train Waist depends on the train style value rather than a count flag. For
                    ' example, TrainStyle 0 skips it and goes to Pleats when that flag is set,
                    ' otherwise to Skirt Length, while TrainStyle 1 always leads to Train Waist.
                    If udtStyle.TrainStyle > 0 Then
                        gsCurrentNav = "Train Waist"
                    ElseIf udtCount.Pleats Then
                        gsCurrentNav = "Pleats"
                    Else
                        gsCurrentNav = "Skirt Length"
                        navNext.Enabled = False
                    End If
                Case "Train Waist"
                    ' The If below sets gsCurrentNav on both branches, so this assignment never
                    ' survives past it.
                    gsCurrentNav = "Skirt Length"
                    If udtCount.Pleats Then
                        gsCurrentNav = "Pleats"
                    Else
                        gsCurrentNav = "Skirt Length"
                        navNext.Enabled = False
                    End If
                ' Pleats is the last optional step, so it always leads to Skirt Length.
                Case "Pleats"
                    gsCurrentNav = "Skirt Length"
                    navNext.Enabled = False
                ' Leaving the final step keeps the wizard on Skirt Length with Next still
                ' disabled, so an extra Next call changes nothing.
                Case "Skirt Length"
                    gsCurrentNav = "Skirt Length"
                    navNext.Enabled = False
                ' Any label not listed above, including the style-specific ones such as "Number of
                ' Gores", lands here. This chain runs on through Train Style and Pleats before
                ' Skirt Length.
                Case Else
                    ' Each GoTo jumps past the remaining tests. Without it, every later flag that
                    ' is also set would overwrite gsCurrentNav, and the wizard would land on the
                    ' last enabled step instead of the first one. This chain never offers Wrap
                    ' Shape or Train Waist, because those are reached only from Closure and Train
                    ' Style.
                    If udtCount.LWaist Then gsCurrentNav = "Waistline" : GoTo WayOut
                    If udtCount.LClosure Then gsCurrentNav = "Closure" : GoTo WayOut
                    If udtCount.HemlineSweep Then gsCurrentNav = "Hemline Sweep" : GoTo WayOut
                    If udtCount.NumFWaistDarts Then gsCurrentNav = "Number Front Waist Darts" : GoTo WayOut
                    If udtCount.NumBWaistDarts Then gsCurrentNav = "Number Back Waist Darts" : GoTo WayOut
                    If udtCount.HemShape Then gsCurrentNav = "Hem Shape" : GoTo WayOut
                    If udtCount.HemlineTreatment Then gsCurrentNav = "Hemline Treatment" : GoTo WayOut
                    If udtCount.LPocket Then gsCurrentNav = "Integrated Pocket" : GoTo WayOut
                    If udtCount.TrainStyle Then gsCurrentNav = "Train Style" : GoTo WayOut
                    If udtCount.Pleats Then gsCurrentNav = "Pleats" : GoTo WayOut
                    ' Reached only when all ten flags are clear.
                    gsCurrentNav = "Skirt Length"
                    navNext.Enabled = False
            End Select
' Both the GoTo exits and the normal end of the Select arrive here, so every path records the new
' step.
WayOut:
            ' save navigations
            gsPreviousNav = gsCurrentNav
            ' giNavFlag is not changed here, so the caller chooses which history slot receives the
            ' step. If the index is outside the array, the exception goes to the Catch after
            ' gsPreviousNav has already been updated.
            giNavigation(giNavFlag) = gsPreviousNav


        Catch ex As Exception
            ' Reflection supplies this routine's own name, so the error report names the method
            ' without a hard-coded string.
            Dim MethodName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            ' The exception is reported and not rethrown, so the caller continues with whatever
            ' gsCurrentNav and navNext held when the error occurred.
            GeneralError(MethodName, ex)
        End Try
    End Sub
End Module
