''' <summary>
''' Advances a garment-design walkthrough by one step. Each Friend procedure reads the step name in
''' gsCurrentNav and replaces it with the next step that applies to one style family: Activewear,
''' Foundation, Swimwear, Skirt, Pants or a fit garment. Which steps apply is decided by the
''' udtCount flags, a few stored udtStyle values and the style names in udtStyleText, tested in a
''' fixed order so that a step whose flag is unset is skipped. When the chosen step has nothing
''' after it, navNext is disabled. Every path copies the new step into gsPreviousNav and into slot
''' giNavFlag of giNavigation, and reports exceptions to GeneralError with the procedure's name.
''' </summary>
Module modBLBSetNavigationItems

    ' This procedure sets the current navigation item after the current Activewear
    ' style is selected.
    Friend Sub BLBGetActivewearCurrentNavItem()

        ' Leotard and Bodysuit follow their own step orders, so they are handed to separate
        ' procedures. Exit Sub returns at once. The Try, the recording into gsPreviousNav and
        ' giNavigation, and the error reporting further down are all left to the called procedure
        ' for these two styles.
        Select Case udtStyleText.UStyle

            ' The called procedure does its own recording, so returning here without reaching the
            ' shared recording lines loses nothing.
            Case "Leotard"
                Call GetLeotardCurrentNavigationItems()
                Exit Sub

            Case "Bodysuit"
                Call GetBodysuitCurrentNavigationItems()
                Exit Sub

        End Select

        ' Only the generic Activewear chain runs inside this Try. Every style that reaches it is
        ' neither a Leotard nor a Bodysuit, because both of those returned earlier.
        Try

            ' Each Case names the step the user is on and tests the remaining steps in one fixed
            ' order. The order is Bodice Length, Center Back Style, Front Darts, Back Darts, Front
            ' Neckline, Back Neckline, Closure, Waist Fit, Sleeve Length for Dolman or Warm Up,
            ' Sleeve Style, Collar Style, Skirt Style, Hemline Sweep, Hem Shape, Hemline
            ' Treatment, Length and Skirt Length, ending at Integrated Pocket. A step is taken
            ' when its udtCount value is nonzero, and the first such step wins.
            Select Case gsCurrentNav

                ' The styles listed in the inner Case go to Bodice Style. Every other style skips
                ' Bodice Style entirely and walks the same chain that the Bodice Style case uses,
                ' starting at Bodice Length.
                Case "Style"
                    Select Case udtStyleText.UStyle
                        Case "Classic", "Bodysuit", "Leotard"
                            gsCurrentNav = "Bodice Style"
                        Case Else
                            ' Example: with ULength zero and CbBackStyle nonzero, the next step is
                            ' Center Back Style. If every flag up to SheathLenOption is zero and
                            ' the style is neither Dolman nor Warm Up, the chain ends at
                            ' Integrated Pocket with Next disabled.
                            If udtCount.ULength Then
                                gsCurrentNav = "Bodice Length"
                            ElseIf udtCount.CbBackStyle Then
                                gsCurrentNav = "Center Back Style"
                            ElseIf udtCount.FDarts Then
                                gsCurrentNav = "Front Darts"
                            ElseIf udtCount.BDarts Then
                                gsCurrentNav = "Back Darts"
                            ElseIf udtCount.FNeck Then
                                gsCurrentNav = "Front Neckline"
                            ElseIf udtCount.BNeck Then
                                gsCurrentNav = "Back Neckline"
                            ElseIf udtCount.UClosure Then
                                gsCurrentNav = "Closure"
                            ElseIf udtCount.WaistFit Then
                                gsCurrentNav = "Waist Fit"
                            ElseIf udtStyleText.UStyle = "Dolman" Or udtStyleText.UStyle = "Warm Up" Then
                                gsCurrentNav = "Sleeve Length"
                            ElseIf udtCount.SleeveStyle Then
                                gsCurrentNav = "Sleeve Style"
                            ElseIf udtCount.CollarStyle Then
                                gsCurrentNav = "Collar Style"
                            ElseIf udtCount.LStyle Then
                                gsCurrentNav = "Skirt Style"
                            ElseIf udtCount.HemlineSweep Then
                                gsCurrentNav = "Hemline Sweep"
                            ElseIf udtCount.HemShape Then
                                gsCurrentNav = "Hem Shape"
                            ElseIf udtCount.HemlineTreatment And udtStyle.HemShape = 1 Then
                                gsCurrentNav = "Hemline Treatment"
                            ElseIf udtCount.SheathLenOption Then
                                gsCurrentNav = "Length"
                            Else
                                gsCurrentNav = "Integrated Pocket"
                                navNext.Enabled = False
                            End If
                    End Select

                ' Bodice Style resumes at Bodice Length, the same sequence that non-listed styles
                ' take from Style. A change to the step order therefore has to be made in both
                ' places and again in every later case.
                Case "Bodice Style"
                    If udtCount.ULength Then
                        gsCurrentNav = "Bodice Length"
                    ElseIf udtCount.CbBackStyle Then
                        gsCurrentNav = "Center Back Style"
                    ElseIf udtCount.FDarts Then
                        gsCurrentNav = "Front Darts"
                    ElseIf udtCount.BDarts Then
                        gsCurrentNav = "Back Darts"
                    ElseIf udtCount.FNeck Then
                        gsCurrentNav = "Front Neckline"
                    ElseIf udtCount.BNeck Then
                        gsCurrentNav = "Back Neckline"
                    ElseIf udtCount.UClosure Then
                        gsCurrentNav = "Closure"
                    ElseIf udtCount.WaistFit Then
                        gsCurrentNav = "Waist Fit"
                    ElseIf udtStyleText.UStyle = "Dolman" Or udtStyleText.UStyle = "Warm Up" Then
                        gsCurrentNav = "Sleeve Length"
                    ElseIf udtCount.SleeveStyle Then
                        gsCurrentNav = "Sleeve Style"
                    ElseIf udtCount.CollarStyle Then
                        gsCurrentNav = "Collar Style"
                    ElseIf udtCount.LStyle Then
                        gsCurrentNav = "Skirt Style"
                    ElseIf udtCount.HemlineSweep Then
                        gsCurrentNav = "Hemline Sweep"
                    ElseIf udtCount.HemShape Then
                        gsCurrentNav = "Hem Shape"
                    ElseIf udtCount.HemlineTreatment And udtStyle.HemShape = 1 Then
                        gsCurrentNav = "Hemline Treatment"
                    ElseIf udtCount.SheathLenOption Then
                        gsCurrentNav = "Length"
                    Else
                        gsCurrentNav = "Integrated Pocket"
                        navNext.Enabled = False
                    End If

                ' Each later case is the same list with its own step and all earlier ones removed.
                ' The order of these If tests is what defines the order the user sees, and it also
                ' keeps navigation moving forward, never back.
                Case "Bodice Length"
                    If udtCount.CbBackStyle Then
                        gsCurrentNav = "Center Back Style"
                    ElseIf udtCount.FDarts Then
                        gsCurrentNav = "Front Darts"
                    ElseIf udtCount.BDarts Then
                        gsCurrentNav = "Back Darts"
                    ElseIf udtCount.FNeck Then
                        gsCurrentNav = "Front Neckline"
                    ElseIf udtCount.BNeck Then
                        gsCurrentNav = "Back Neckline"
                    ElseIf udtCount.UClosure Then
                        gsCurrentNav = "Closure"
                    ElseIf udtCount.WaistFit Then
                        gsCurrentNav = "Waist Fit"
                    ElseIf udtStyleText.UStyle = "Dolman" Or udtStyleText.UStyle = "Warm Up" Then
                        gsCurrentNav = "Sleeve Length"
                    ElseIf udtCount.SleeveStyle Then
                        gsCurrentNav = "Sleeve Style"
                    ElseIf udtCount.CollarStyle Then
                        gsCurrentNav = "Collar Style"
                    ElseIf udtCount.LStyle Then
                        gsCurrentNav = "Skirt Style"
                    ElseIf udtCount.HemlineSweep Then
                        gsCurrentNav = "Hemline Sweep"
                    ElseIf udtCount.HemShape Then
                        gsCurrentNav = "Hem Shape"
                    ElseIf udtCount.HemlineTreatment And udtStyle.HemShape = 1 Then
                        gsCurrentNav = "Hemline Treatment"
                    ElseIf udtCount.SheathLenOption Then
                        gsCurrentNav = "Length"
                    Else
                        gsCurrentNav = "Integrated Pocket"
                        navNext.Enabled = False
                    End If

                ' This case and the earlier ones never test SkirtLenOption, so from them a set
                ' SkirtLenOption alone still ends at Integrated Pocket. From Front Darts onward,
                ' SkirtLenOption leads to Skirt Length first.
                Case "Center Back Style"
                    If udtCount.FDarts Then
                        gsCurrentNav = "Front Darts"
                    ElseIf udtCount.BDarts Then
                        gsCurrentNav = "Back Darts"
                    ElseIf udtCount.FNeck Then
                        gsCurrentNav = "Front Neckline"
                    ElseIf udtCount.BNeck Then
                        gsCurrentNav = "Back Neckline"
                    ElseIf udtCount.UClosure Then
                        gsCurrentNav = "Closure"
                    ElseIf udtCount.WaistFit Then
                        gsCurrentNav = "Waist Fit"
                    ElseIf udtStyleText.UStyle = "Dolman" Or udtStyleText.UStyle = "Warm Up" Then
                        gsCurrentNav = "Sleeve Length"
                    ElseIf udtCount.SleeveStyle Then
                        gsCurrentNav = "Sleeve Style"
                    ElseIf udtCount.CollarStyle Then
                        gsCurrentNav = "Collar Style"
                    ElseIf udtCount.LStyle Then
                        gsCurrentNav = "Skirt Style"
                    ElseIf udtCount.HemlineSweep Then
                        gsCurrentNav = "Hemline Sweep"
                    ElseIf udtCount.HemShape Then
                        gsCurrentNav = "Hem Shape"
                    ElseIf udtCount.HemlineTreatment And udtStyle.HemShape = 1 Then
                        gsCurrentNav = "Hemline Treatment"
                    ElseIf udtCount.SheathLenOption Then
                        gsCurrentNav = "Length"
                    Else
                        gsCurrentNav = "Integrated Pocket"
                        navNext.Enabled = False
                    End If

                ' From here on, SkirtLenOption is tested after SheathLenOption. When both are set,
                ' Length is chosen first. Length has no Case of its own, so the next call sends it
                ' through Case Else to Integrated Pocket and Skirt Length is never shown.
                Case "Front Darts"
                    If udtCount.BDarts Then
                        gsCurrentNav = "Back Darts"
                    ElseIf udtCount.FNeck Then
                        gsCurrentNav = "Front Neckline"
                    ElseIf udtCount.BNeck Then
                        gsCurrentNav = "Back Neckline"
                    ElseIf udtCount.UClosure Then
                        gsCurrentNav = "Closure"
                    ElseIf udtCount.WaistFit Then
                        gsCurrentNav = "Waist Fit"
                    ElseIf udtStyleText.UStyle = "Dolman" Or udtStyleText.UStyle = "Warm Up" Then
                        gsCurrentNav = "Sleeve Length"
                    ElseIf udtCount.SleeveStyle Then
                        gsCurrentNav = "Sleeve Style"
                    ElseIf udtCount.CollarStyle Then
                        gsCurrentNav = "Collar Style"
                    ElseIf udtCount.LStyle Then
                        gsCurrentNav = "Skirt Style"
                    ElseIf udtCount.HemlineSweep Then
                        gsCurrentNav = "Hemline Sweep"
                    ElseIf udtCount.HemShape Then
                        gsCurrentNav = "Hem Shape"
                    ElseIf udtCount.HemlineTreatment And udtStyle.HemShape = 1 Then
                        gsCurrentNav = "Hemline Treatment"
                    ElseIf udtCount.SheathLenOption Then
                        gsCurrentNav = "Length"
                    ElseIf udtCount.SkirtLenOption Then
                        gsCurrentNav = "Skirt Length"
                    Else
                        gsCurrentNav = "Integrated Pocket"
                        navNext.Enabled = False
                    End If

                ' The darts steps are done, so the search resumes with the necklines. Example:
                ' FNeck zero and BNeck nonzero gives Back Neckline.
                Case "Back Darts"
                    If udtCount.FNeck Then
                        gsCurrentNav = "Front Neckline"
                    ElseIf udtCount.BNeck Then
                        gsCurrentNav = "Back Neckline"
                    ElseIf udtCount.UClosure Then
                        gsCurrentNav = "Closure"
                    ElseIf udtCount.WaistFit Then
                        gsCurrentNav = "Waist Fit"
                    ElseIf udtStyleText.UStyle = "Dolman" Or udtStyleText.UStyle = "Warm Up" Then
                        gsCurrentNav = "Sleeve Length"
                    ElseIf udtCount.SleeveStyle Then
                        gsCurrentNav = "Sleeve Style"
                    ElseIf udtCount.CollarStyle Then
                        gsCurrentNav = "Collar Style"
                    ElseIf udtCount.LStyle Then
                        gsCurrentNav = "Skirt Style"
                    ElseIf udtCount.HemlineSweep Then
                        gsCurrentNav = "Hemline Sweep"
                    ElseIf udtCount.HemShape Then
                        gsCurrentNav = "Hem Shape"
                    ElseIf udtCount.HemlineTreatment And udtStyle.HemShape = 1 Then
                        gsCurrentNav = "Hemline Treatment"
                    ElseIf udtCount.SheathLenOption Then
                        gsCurrentNav = "Length"
                    ElseIf udtCount.SkirtLenOption Then
                        gsCurrentNav = "Skirt Length"
                    Else
                        gsCurrentNav = "Integrated Pocket"
                        navNext.Enabled = False
                    End If

                ' From Front Neckline the search continues with the back neckline and the closure.
                Case "Front Neckline"
                    If udtCount.BNeck Then
                        gsCurrentNav = "Back Neckline"
                    ElseIf udtCount.UClosure Then
                        gsCurrentNav = "Closure"
                    ElseIf udtCount.WaistFit Then
                        gsCurrentNav = "Waist Fit"
                    ElseIf udtStyleText.UStyle = "Dolman" Or udtStyleText.UStyle = "Warm Up" Then
                        gsCurrentNav = "Sleeve Length"
                    ElseIf udtCount.SleeveStyle Then
                        gsCurrentNav = "Sleeve Style"
                    ElseIf udtCount.CollarStyle Then
                        gsCurrentNav = "Collar Style"
                    ElseIf udtCount.LStyle Then
                        gsCurrentNav = "Skirt Style"
                    ElseIf udtCount.HemlineSweep Then
                        gsCurrentNav = "Hemline Sweep"
                    ElseIf udtCount.HemShape Then
                        gsCurrentNav = "Hem Shape"
                    ElseIf udtCount.HemlineTreatment And udtStyle.HemShape = 1 Then
                        gsCurrentNav = "Hemline Treatment"
                    ElseIf udtCount.SheathLenOption Then
                        gsCurrentNav = "Length"
                    ElseIf udtCount.SkirtLenOption Then
                        gsCurrentNav = "Skirt Length"
                    Else
                        gsCurrentNav = "Integrated Pocket"
                        navNext.Enabled = False
                    End If

                ' From Back Neckline the bodice steps are done, and the search moves to Closure
                ' and Waist Fit.
                Case "Back Neckline"
                    If udtCount.UClosure Then
                        gsCurrentNav = "Closure"
                    ElseIf udtCount.WaistFit Then
                        gsCurrentNav = "Waist Fit"
                    ElseIf udtStyleText.UStyle = "Dolman" Or udtStyleText.UStyle = "Warm Up" Then
                        gsCurrentNav = "Sleeve Length"
                    ElseIf udtCount.SleeveStyle Then
                        gsCurrentNav = "Sleeve Style"
                    ElseIf udtCount.CollarStyle Then
                        gsCurrentNav = "Collar Style"
                    ElseIf udtCount.LStyle Then
                        gsCurrentNav = "Skirt Style"
                    ElseIf udtCount.HemlineSweep Then
                        gsCurrentNav = "Hemline Sweep"
                    ElseIf udtCount.HemShape Then
                        gsCurrentNav = "Hem Shape"
                    ElseIf udtCount.HemlineTreatment And udtStyle.HemShape = 1 Then
                        gsCurrentNav = "Hemline Treatment"
                    ElseIf udtCount.SheathLenOption Then
                        gsCurrentNav = "Length"
                    ElseIf udtCount.SkirtLenOption Then
                        gsCurrentNav = "Skirt Length"
                    Else
                        gsCurrentNav = "Integrated Pocket"
                        navNext.Enabled = False
                    End If

                ' After Closure the first test is WaistFit. A Dolman or Warm Up style with no
                ' waist fit goes to Sleeve Length whatever SleeveStyle holds.
                Case "Closure"
                    If udtCount.WaistFit Then
                        gsCurrentNav = "Waist Fit"
                    ElseIf udtStyleText.UStyle = "Dolman" Or udtStyleText.UStyle = "Warm Up" Then
                        gsCurrentNav = "Sleeve Length"
                    ElseIf udtCount.SleeveStyle Then
                        gsCurrentNav = "Sleeve Style"
                    ElseIf udtCount.CollarStyle Then
                        gsCurrentNav = "Collar Style"
                    ElseIf udtCount.LStyle Then
                        gsCurrentNav = "Skirt Style"
                    ElseIf udtCount.HemlineSweep Then
                        gsCurrentNav = "Hemline Sweep"
                    ElseIf udtCount.HemShape Then
                        gsCurrentNav = "Hem Shape"
                    ElseIf udtCount.HemlineTreatment And udtStyle.HemShape = 1 Then
                        gsCurrentNav = "Hemline Treatment"
                    ElseIf udtCount.SheathLenOption Then
                        gsCurrentNav = "Length"
                    ElseIf udtCount.SkirtLenOption Then
                        gsCurrentNav = "Skirt Length"
                    Else
                        gsCurrentNav = "Integrated Pocket"
                        navNext.Enabled = False
                    End If

                ' The style-name test comes first here, so Dolman and Warm Up always go to Sleeve
                ' Length from Waist Fit, and Sleeve Style is never offered to them.
                Case "Waist Fit"
                    If udtStyleText.UStyle = "Dolman" Or udtStyleText.UStyle = "Warm Up" Then
                        gsCurrentNav = "Sleeve Length"
                    ElseIf udtCount.SleeveStyle Then
                        gsCurrentNav = "Sleeve Style"
                    ElseIf udtCount.CollarStyle Then
                        gsCurrentNav = "Collar Style"
                    ElseIf udtCount.LStyle Then
                        gsCurrentNav = "Skirt Style"
                    ElseIf udtCount.HemlineSweep Then
                        gsCurrentNav = "Hemline Sweep"
                    ElseIf udtCount.HemShape Then
                        gsCurrentNav = "Hem Shape"
                    ElseIf udtCount.HemlineTreatment And udtStyle.HemShape = 1 Then
                        gsCurrentNav = "Hemline Treatment"
                    ElseIf udtCount.SheathLenOption Then
                        gsCurrentNav = "Length"
                    ElseIf udtCount.SkirtLenOption Then
                        gsCurrentNav = "Skirt Length"
                    Else
                        gsCurrentNav = "Integrated Pocket"
                        navNext.Enabled = False
                    End If

                ' Sleeve Style opens a sleeve sub-sequence: Sleeve Length when SleeveLenOption is
                ' set, then Sleeve Hemline Shape, then Sleeve Cuff, and then it rejoins the main
                ' chain at Collar Style. Example: SleeveLenOption zero and SleeveCuff nonzero
                ' gives Sleeve Cuff.
                Case "Sleeve Style"
                    If udtCount.SleeveLenOption Then
                        gsCurrentNav = "Sleeve Length"
                    ElseIf udtCount.SleeveHemShape Then
                        gsCurrentNav = "Sleeve Hemline Shape"
                    ElseIf udtCount.SleeveCuff Then
                        gsCurrentNav = "Sleeve Cuff"
                    ElseIf udtCount.CollarStyle Then
                        gsCurrentNav = "Collar Style"
                    ElseIf udtCount.LStyle Then
                        gsCurrentNav = "Skirt Style"
                    ElseIf udtCount.HemlineSweep Then
                        gsCurrentNav = "Hemline Sweep"
                    ElseIf udtCount.HemShape Then
                        gsCurrentNav = "Hem Shape"
                    ElseIf udtCount.HemlineTreatment And udtStyle.HemShape = 1 Then
                        gsCurrentNav = "Hemline Treatment"
                    ElseIf udtCount.SheathLenOption Then
                        gsCurrentNav = "Length"
                    ElseIf udtCount.SkirtLenOption Then
                        gsCurrentNav = "Skirt Length"
                    Else
                        gsCurrentNav = "Integrated Pocket"
                        navNext.Enabled = False
                    End If

                ' Sleeve Length is reached either from Sleeve Style or directly for Dolman and
                ' Warm Up. Both paths continue with Sleeve Hemline Shape, Sleeve Cuff and then
                ' Collar Style.
                Case "Sleeve Length"
                    If udtCount.SleeveHemShape Then
                        gsCurrentNav = "Sleeve Hemline Shape"
                    ElseIf udtCount.SleeveCuff Then
                        gsCurrentNav = "Sleeve Cuff"
                    ElseIf udtCount.CollarStyle Then
                        gsCurrentNav = "Collar Style"
                    ElseIf udtCount.LStyle Then
                        gsCurrentNav = "Skirt Style"
                    ElseIf udtCount.HemlineSweep Then
                        gsCurrentNav = "Hemline Sweep"
                    ElseIf udtCount.HemShape Then
                        gsCurrentNav = "Hem Shape"
                    ElseIf udtCount.HemlineTreatment And udtStyle.HemShape = 1 Then
                        gsCurrentNav = "Hemline Treatment"
                    ElseIf udtCount.SheathLenOption Then
                        gsCurrentNav = "Length"
                    ElseIf udtCount.SkirtLenOption Then
                        gsCurrentNav = "Skirt Length"
                    Else
                        gsCurrentNav = "Integrated Pocket"
                        navNext.Enabled = False
                    End If

                ' Only the cuff step is left in the sleeve sub-sequence. Without it, the search
                ' goes on to Collar Style.
                Case "Sleeve Hemline Shape"
                    If udtCount.SleeveCuff Then
                        gsCurrentNav = "Sleeve Cuff"
                    ElseIf udtCount.CollarStyle Then
                        gsCurrentNav = "Collar Style"
                    ElseIf udtCount.LStyle Then
                        gsCurrentNav = "Skirt Style"
                    ElseIf udtCount.HemlineSweep Then
                        gsCurrentNav = "Hemline Sweep"
                    ElseIf udtCount.HemShape Then
                        gsCurrentNav = "Hem Shape"
                    ElseIf udtCount.HemlineTreatment And udtStyle.HemShape = 1 Then
                        gsCurrentNav = "Hemline Treatment"
                    ElseIf udtCount.SheathLenOption Then
                        gsCurrentNav = "Length"
                    ElseIf udtCount.SkirtLenOption Then
                        gsCurrentNav = "Skirt Length"
                    Else
                        gsCurrentNav = "Integrated Pocket"
                        navNext.Enabled = False
                    End If

                ' The sleeve steps are done, and the search resumes at Collar Style.
                Case "Sleeve Cuff"
                    If udtCount.CollarStyle Then
                        gsCurrentNav = "Collar Style"
                    ElseIf udtCount.LStyle Then
                        gsCurrentNav = "Skirt Style"
                    ElseIf udtCount.HemlineSweep Then
                        gsCurrentNav = "Hemline Sweep"
                    ElseIf udtCount.HemShape Then
                        gsCurrentNav = "Hem Shape"
                    ElseIf udtCount.HemlineTreatment And udtStyle.HemShape = 1 Then
                        gsCurrentNav = "Hemline Treatment"
                    ElseIf udtCount.SheathLenOption Then
                        gsCurrentNav = "Length"
                    ElseIf udtCount.SkirtLenOption Then
                        gsCurrentNav = "Skirt Length"
                    Else
                        gsCurrentNav = "Integrated Pocket"
                        navNext.Enabled = False
                    End If

                ' The bodice, sleeve and collar steps are done, and the remaining steps concern
                ' the skirt and hem.
                Case "Collar Style"
                    If udtCount.LStyle Then
                        gsCurrentNav = "Skirt Style"
                    ElseIf udtCount.HemlineSweep Then
                        gsCurrentNav = "Hemline Sweep"
                    ElseIf udtCount.HemShape Then
                        gsCurrentNav = "Hem Shape"
                    ElseIf udtCount.HemlineTreatment And udtStyle.HemShape = 1 Then
                        gsCurrentNav = "Hemline Treatment"
                    ElseIf udtCount.SheathLenOption Then
                        gsCurrentNav = "Length"
                    ElseIf udtCount.SkirtLenOption Then
                        gsCurrentNav = "Skirt Length"
                    Else
                        gsCurrentNav = "Integrated Pocket"
                        navNext.Enabled = False
                    End If

                ' From Skirt Style the hem steps follow in order: Hemline Sweep, Hem Shape, then
                ' Hemline Treatment under its hem-shape condition.
                Case "Skirt Style"
                    If udtCount.HemlineSweep Then
                        gsCurrentNav = "Hemline Sweep"
                    ElseIf udtCount.HemShape Then
                        gsCurrentNav = "Hem Shape"
                    ElseIf udtCount.HemlineTreatment And udtStyle.HemShape = 1 Then
                        gsCurrentNav = "Hemline Treatment"
                    ElseIf udtCount.SheathLenOption Then
                        gsCurrentNav = "Length"
                    ElseIf udtCount.SkirtLenOption Then
                        gsCurrentNav = "Skirt Length"
                    Else
                        gsCurrentNav = "Integrated Pocket"
                        navNext.Enabled = False
                    End If

                ' Hem Shape comes before Hemline Treatment. That matters because Hemline Treatment
                ' depends on the stored hem shape being 1.
                Case "Hemline Sweep"
                    If udtCount.HemShape Then
                        gsCurrentNav = "Hem Shape"
                    ElseIf udtCount.HemlineTreatment And udtStyle.HemShape = 1 Then
                        gsCurrentNav = "Hemline Treatment"
                    ElseIf udtCount.SheathLenOption Then
                        gsCurrentNav = "Length"
                    ElseIf udtCount.SkirtLenOption Then
                        gsCurrentNav = "Skirt Length"
                    Else
                        gsCurrentNav = "Integrated Pocket"
                        navNext.Enabled = False
                    End If

                ' Same paired test as in the other cases. Example: a treatment count of 1 with
                ' HemShape 2 skips to Length, or to Skirt Length or Integrated Pocket if those
                ' flags are unset.
                Case "Hem Shape"
                    If udtCount.HemlineTreatment And udtStyle.HemShape = 1 Then
                        gsCurrentNav = "Hemline Treatment"
                    ElseIf udtCount.SheathLenOption Then
                        gsCurrentNav = "Length"
                    ElseIf udtCount.SkirtLenOption Then
                        gsCurrentNav = "Skirt Length"
                    Else
                        gsCurrentNav = "Integrated Pocket"
                        navNext.Enabled = False
                    End If

                ' Only the two length options remain before the final Integrated Pocket step.
                Case "Hemline Treatment"
                    If udtCount.SheathLenOption Then
                        gsCurrentNav = "Length"
                    ElseIf udtCount.SkirtLenOption Then
                        gsCurrentNav = "Skirt Length"
                    Else
                        gsCurrentNav = "Integrated Pocket"
                        navNext.Enabled = False
                    End If

                ' Any step not named in the Cases goes to Integrated Pocket with Next disabled.
                ' That includes Length, Skirt Length and Integrated Pocket itself, so calling
                ' again at the end keeps the user on the last step.
                Case Else
                    gsCurrentNav = "Integrated Pocket"
                    navNext.Enabled = False

            End Select

            ' The chosen step is recorded twice: as gsPreviousNav and in slot giNavFlag of
            ' giNavigation. giNavFlag is never changed in this module, so the slot written is
            ' whichever one the caller set; two calls with the same giNavFlag overwrite the same
            ' slot. When no branch changed gsCurrentNav, the unchanged name is recorded again.
            gsPreviousNav = gsCurrentNav 'get previous navigation item
            giNavigation(giNavFlag) = gsPreviousNav

        Catch ex As Exception

            ' GetCurrentMethod supplies this procedure's name so that GeneralError can report
            ' where the exception came from. If the exception happens after gsCurrentNav was
            ' assigned but before the recording lines run, the new step stays set but is not
            ' recorded.
            Dim strProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name

            GeneralError(strProcName, ex)

        End Try

    End Sub

    ' This procedure sets the current navigation item after the current Activewear
    ' style is selected.
    Private Sub GetLeotardCurrentNavigationItems()

        'set the current Activewear style navigation items when loading a Leotard
        ' for the first time or after resetting.
        Try

            ' Leotard order: Bodice Style and Bodice Length are always shown, with no flag tests.
            ' The darts, necklines, closure, sleeve and collar steps are then skipped when their
            ' flags are unset. Every path meets at Leg Style, then may go to Skirt Style, and ends
            ' at Skirt Length or Panty Styleline.
            Select Case gsCurrentNav
                Case "Style"
                    ' Unlike the generic Activewear chain, no flag is tested at the first two
                    ' steps, so a Leotard always visits Bodice Style and then Bodice Length.
                    gsCurrentNav = "Bodice Style"
                Case "Bodice Style"
                    gsCurrentNav = "Bodice Length"
                Case "Bodice Length"
                    ' From Bodice Length through Back Neckline, landing on Leg Style does not
                    ' touch navNext. Only the Closure case and the later ones disable it there
                    ' when LStyle is unset.
                    If udtCount.FDarts Then
                        gsCurrentNav = "Front Darts"
                    ElseIf udtCount.BDarts Then
                        gsCurrentNav = "Back Darts"
                    ElseIf udtCount.FNeck Then
                        gsCurrentNav = "Front Neckline"
                    ElseIf udtCount.BNeck Then
                        gsCurrentNav = "Back Neckline"
                    ElseIf udtCount.UClosure Then
                        gsCurrentNav = "Closure"
                    ElseIf udtStyleText.UStyle = "Raglan" Then
                        gsCurrentNav = "Sleeve Length"
                    ElseIf udtCount.SleeveStyle Then
                        gsCurrentNav = "Sleeve Style"
                    ElseIf udtCount.CollarStyle Then
                        gsCurrentNav = "Collar Style"
                    Else
                        ' Leg Style is the fallback when no bodice, sleeve or collar flag is set,
                        ' so every path from these cases reaches the leg step.
                        gsCurrentNav = "Leg Style"
                    End If
                ' Same order as from Bodice Length with Front Darts removed. Example: BDarts zero,
                ' FNeck zero and BNeck nonzero gives Back Neckline.
                Case "Front Darts"
                    If udtCount.BDarts Then
                        gsCurrentNav = "Back Darts"
                    ElseIf udtCount.FNeck Then
                        gsCurrentNav = "Front Neckline"
                    ElseIf udtCount.BNeck Then
                        gsCurrentNav = "Back Neckline"
                    ElseIf udtCount.UClosure Then
                        gsCurrentNav = "Closure"
                    ElseIf udtStyleText.UStyle = "Raglan" Then
                        gsCurrentNav = "Sleeve Length"
                    ElseIf udtCount.SleeveStyle Then
                        gsCurrentNav = "Sleeve Style"
                    ElseIf udtCount.CollarStyle Then
                        gsCurrentNav = "Collar Style"
                    Else
                        gsCurrentNav = "Leg Style"
                    End If
                ' The darts steps are done, and the search resumes at the necklines.
                Case "Back Darts"
                    If udtCount.FNeck Then
                        gsCurrentNav = "Front Neckline"
                    ElseIf udtCount.BNeck Then
                        gsCurrentNav = "Back Neckline"
                    ElseIf udtCount.UClosure Then
                        gsCurrentNav = "Closure"
                    ElseIf udtStyleText.UStyle = "Raglan" Then
                        gsCurrentNav = "Sleeve Length"
                    ElseIf udtCount.SleeveStyle Then
                        gsCurrentNav = "Sleeve Style"
                    ElseIf udtCount.CollarStyle Then
                        gsCurrentNav = "Collar Style"
                    Else
                        gsCurrentNav = "Leg Style"
                    End If
                ' From Front Neckline the candidates are Back Neckline, Closure, the sleeve steps,
                ' Collar Style and finally Leg Style.
                Case "Front Neckline"
                    If udtCount.BNeck Then
                        gsCurrentNav = "Back Neckline"
                    ElseIf udtCount.UClosure Then
                        gsCurrentNav = "Closure"
                    ElseIf udtStyleText.UStyle = "Raglan" Then
                        gsCurrentNav = "Sleeve Length"
                    ElseIf udtCount.SleeveStyle Then
                        gsCurrentNav = "Sleeve Style"
                    ElseIf udtCount.CollarStyle Then
                        gsCurrentNav = "Collar Style"
                    Else
                        gsCurrentNav = "Leg Style"
                    End If
                ' From Back Neckline only Closure and the sleeve, collar and leg steps remain.
                Case "Back Neckline"
                    If udtCount.UClosure Then
                        gsCurrentNav = "Closure"
                    ElseIf udtStyleText.UStyle = "Raglan" Then
                        gsCurrentNav = "Sleeve Length"
                    ElseIf udtCount.SleeveStyle Then
                        gsCurrentNav = "Sleeve Style"
                    ElseIf udtCount.CollarStyle Then
                        gsCurrentNav = "Collar Style"
                    Else
                        gsCurrentNav = "Leg Style"
                    End If
                Case "Closure"
                    If udtStyleText.UStyle = "Raglan" Then
                        gsCurrentNav = "Sleeve Length"
                    ElseIf udtCount.SleeveStyle Then
                        gsCurrentNav = "Sleeve Style"
                    ElseIf udtCount.CollarStyle Then
                        gsCurrentNav = "Collar Style"
                    Else
                        gsCurrentNav = "Leg Style"
                        ' Leg Style can lead on to Skirt Style only when LStyle is set. Without it
                        ' Leg Style is the last step, so Next is disabled now rather than on the
                        ' next call.
                        If Not udtCount.LStyle Then
                            navNext.Enabled = False
                        End If
                    End If
                ' Sleeve sub-sequence as in the generic chain, except that the fallback is Leg
                ' Style. Next is disabled there when LStyle is unset.
                Case "Sleeve Style"
                    If udtCount.SleeveLenOption Then
                        gsCurrentNav = "Sleeve Length"
                    ElseIf udtCount.SleeveHemShape Then
                        gsCurrentNav = "Sleeve Hemline Shape"
                    ElseIf udtCount.SleeveCuff Then
                        gsCurrentNav = "Sleeve Cuff"
                    ElseIf udtCount.CollarStyle Then
                        gsCurrentNav = "Collar Style"
                    Else
                        gsCurrentNav = "Leg Style"
                        If Not udtCount.LStyle Then navNext.Enabled = False
                    End If
                ' From Sleeve Length the candidates are Sleeve Hemline Shape, Sleeve Cuff and
                ' Collar Style, then Leg Style.
                Case "Sleeve Length"
                    If udtCount.SleeveHemShape Then
                        gsCurrentNav = "Sleeve Hemline Shape"
                    ElseIf udtCount.SleeveCuff Then
                        gsCurrentNav = "Sleeve Cuff"
                    ElseIf udtCount.CollarStyle Then
                        gsCurrentNav = "Collar Style"
                    Else
                        gsCurrentNav = "Leg Style"
                        If Not udtCount.LStyle Then navNext.Enabled = False
                    End If
                ' Only the cuff and collar steps remain before Leg Style.
                Case "Sleeve Hemline Shape"
                    If udtCount.SleeveCuff Then
                        gsCurrentNav = "Sleeve Cuff"
                    ElseIf udtCount.CollarStyle Then
                        gsCurrentNav = "Collar Style"
                    Else
                        gsCurrentNav = "Leg Style"
                        If Not udtCount.LStyle Then navNext.Enabled = False
                    End If
                ' From Sleeve Cuff the next step is Collar Style if set, otherwise Leg Style.
                Case "Sleeve Cuff"
                    If udtCount.CollarStyle Then
                        gsCurrentNav = "Collar Style"
                    Else
                        gsCurrentNav = "Leg Style"
                        If Not udtCount.LStyle Then navNext.Enabled = False
                    End If
                ' Collar Style always leads to Leg Style, and Next is disabled when no skirt step
                ' can follow.
                Case "Collar Style"
                    gsCurrentNav = "Leg Style"
                    If Not udtCount.LStyle Then navNext.Enabled = False
                ' With LStyle unset the step stays at Leg Style and Next is disabled. With LStyle
                ' set the step moves to Skirt Style, and Next stays enabled only when LDarts is
                ' also set, because Panty Styleline is the only step that can follow.
                Case "Leg Style"
                    If Not udtCount.LStyle Then
                        navNext.Enabled = False
                    Else
                        gsCurrentNav = "Skirt Style"
                        If Not udtCount.LDarts Then
                            navNext.Enabled = False
                        End If
                    End If
                Case "Skirt Style"
                    ' The stored value udtStyle.LStyle, not the count, decides the final step. Any
                    ' value above zero goes to Skirt Length, and zero or below goes to Panty
                    ' Styleline. Both are final, so Next is disabled either way. Example: LStyle 2
                    ' gives Skirt Length, and LStyle 0 gives Panty Styleline.
                    If udtStyle.LStyle > 0 Then
                        gsCurrentNav = "Skirt Length"
                        navNext.Enabled = False
                    Else
                        gsCurrentNav = "Panty Styleline"
                        navNext.Enabled = False
                    End If

                ' A repeat call on Panty Styleline keeps the step and keeps Next disabled.
                Case "Panty Styleline"
                    gsCurrentNav = "Panty Styleline"
                    navNext.Enabled = False

                ' Any other step, including Skirt Length and Leg Style's own repeat from outside
                ' the listed Cases, falls back to Leg Style with Next disabled.
                Case Else
                    gsCurrentNav = "Leg Style"
                    navNext.Enabled = False

            End Select

            ' Recorded the same way as the generic Activewear chain: as gsPreviousNav and in slot
            ' giNavFlag of giNavigation.
            gsPreviousNav = gsCurrentNav 'get previous navigation item
            giNavigation(giNavFlag) = gsPreviousNav

        Catch ex As Exception

            ' The reported name is this procedure's own, not the Activewear procedure that
            ' dispatched here.
            Dim strProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name

            GeneralError(strProcName, ex)

        End Try

    End Sub

    ''' <summary>
    ''' Bodysuit counterpart of the Leotard procedure. It has the same bodice, sleeve and collar
    ''' steps, but every path meets at Pant Style and then the pant steps. navNext is disabled only
    ''' when Integrated Pocket is chosen.
    ''' </summary>
    Private Sub GetBodysuitCurrentNavigationItems()

        'set the current Activewear style navigation items when loading a Bodysuit for the first time or after resetting.
        Try

            ' Style and Bodice Style advance with no flag tests, so a Bodysuit always visits
            ' Bodice Style and Bodice Length.
            Select Case gsCurrentNav
                Case "Style"
                    gsCurrentNav = "Bodice Style"
                Case "Bodice Style"
                    gsCurrentNav = "Bodice Length"
                Case "Bodice Length"
                    ' First set flag wins, in the order Front Darts, Back Darts, Front Neckline,
                    ' Back Neckline, Closure, Sleeve Style and Collar Style. With none set the
                    ' step is Pant Style, and Next stays enabled because pant steps still follow.
                    If udtCount.FDarts Then
                        gsCurrentNav = "Front Darts"
                    ElseIf udtCount.BDarts Then
                        gsCurrentNav = "Back Darts"
                    ElseIf udtCount.FNeck Then
                        gsCurrentNav = "Front Neckline"
                    ElseIf udtCount.BNeck Then
                        gsCurrentNav = "Back Neckline"
                    ElseIf udtCount.UClosure Then
                        gsCurrentNav = "Closure"
                    ElseIf udtStyleText.UStyle = "Raglan" Then
                        gsCurrentNav = "Sleeve Length"
                    ElseIf udtCount.SleeveStyle Then
                        gsCurrentNav = "Sleeve Style"
                    ElseIf udtCount.CollarStyle Then
                        gsCurrentNav = "Collar Style"
                    Else
                        gsCurrentNav = "Pant Style"
                    End If
                ' Same order as from Bodice Length with Front Darts removed.
                Case "Front Darts"
                    If udtCount.BDarts Then
                        gsCurrentNav = "Back Darts"
                    ElseIf udtCount.FNeck Then
                        gsCurrentNav = "Front Neckline"
                    ElseIf udtCount.BNeck Then
                        gsCurrentNav = "Back Neckline"
                    ElseIf udtCount.UClosure Then
                        gsCurrentNav = "Closure"
                    ElseIf udtStyleText.UStyle = "Raglan" Then
                        gsCurrentNav = "Sleeve Length"
                    ElseIf udtCount.SleeveStyle Then
                        gsCurrentNav = "Sleeve Style"
                    ElseIf udtCount.CollarStyle Then
                        gsCurrentNav = "Collar Style"
                    Else
                        gsCurrentNav = "Pant Style"
                    End If
                ' The darts steps are done, and the necklines come next.
                Case "Back Darts"
                    If udtCount.FNeck Then
                        gsCurrentNav = "Front Neckline"
                    ElseIf udtCount.BNeck Then
                        gsCurrentNav = "Back Neckline"
                    ElseIf udtCount.UClosure Then
                        gsCurrentNav = "Closure"
                    ElseIf udtStyleText.UStyle = "Raglan" Then
                        gsCurrentNav = "Sleeve Length"
                    ElseIf udtCount.SleeveStyle Then
                        gsCurrentNav = "Sleeve Style"
                    ElseIf udtCount.CollarStyle Then
                        gsCurrentNav = "Collar Style"
                    Else
                        gsCurrentNav = "Pant Style"
                    End If
                ' From Front Neckline the search continues with Back Neckline and Closure, then
                ' the sleeve and collar steps.
                Case "Front Neckline"
                    If udtCount.BNeck Then
                        gsCurrentNav = "Back Neckline"
                    ElseIf udtCount.UClosure Then
                        gsCurrentNav = "Closure"
                    ElseIf udtStyleText.UStyle = "Raglan" Then
                        gsCurrentNav = "Sleeve Length"
                    ElseIf udtCount.SleeveStyle Then
                        gsCurrentNav = "Sleeve Style"
                    ElseIf udtCount.CollarStyle Then
                        gsCurrentNav = "Collar Style"
                    Else
                        gsCurrentNav = "Pant Style"
                    End If
                ' Only Closure, the sleeve steps and Collar Style remain before Pant Style.
                Case "Back Neckline"
                    If udtCount.UClosure Then
                        gsCurrentNav = "Closure"
                    ElseIf udtStyleText.UStyle = "Raglan" Then
                        gsCurrentNav = "Sleeve Length"
                    ElseIf udtCount.SleeveStyle Then
                        gsCurrentNav = "Sleeve Style"
                    ElseIf udtCount.CollarStyle Then
                        gsCurrentNav = "Collar Style"
                    Else
                        gsCurrentNav = "Pant Style"
                    End If
                ' Both the LStyle branch and the final Else choose Pant Style, so LStyle does not
                ' change the outcome from Closure.
                Case "Closure"
                    If udtStyleText.UStyle = "Raglan" Then
                        gsCurrentNav = "Sleeve Length"
                    ElseIf udtCount.SleeveStyle Then
                        gsCurrentNav = "Sleeve Style"
                    ElseIf udtCount.CollarStyle Then
                        gsCurrentNav = "Collar Style"
                    ElseIf udtCount.LStyle Then
                        gsCurrentNav = "Pant Style"
                    Else
                        gsCurrentNav = "Pant Style"
                    End If
                ' Sleeve sub-sequence: Sleeve Length, Sleeve Hemline Shape, Sleeve Cuff, then
                ' Collar Style, with Pant Style as the fallback.
                Case "Sleeve Style"
                    If udtCount.SleeveLenOption Then
                        gsCurrentNav = "Sleeve Length"
                    ElseIf udtCount.SleeveHemShape Then
                        gsCurrentNav = "Sleeve Hemline Shape"
                    ElseIf udtCount.SleeveCuff Then
                        gsCurrentNav = "Sleeve Cuff"
                    ElseIf udtCount.CollarStyle Then
                        gsCurrentNav = "Collar Style"
                    Else
                        gsCurrentNav = "Pant Style"
                    End If
                ' From Sleeve Length the remaining sleeve steps are tested before Collar Style.
                Case "Sleeve Length"
                    If udtCount.SleeveHemShape Then
                        gsCurrentNav = "Sleeve Hemline Shape"
                    ElseIf udtCount.SleeveCuff Then
                        gsCurrentNav = "Sleeve Cuff"
                    ElseIf udtCount.CollarStyle Then
                        gsCurrentNav = "Collar Style"
                    Else
                        gsCurrentNav = "Pant Style"
                    End If
                ' Only Sleeve Cuff and Collar Style remain before Pant Style.
                Case "Sleeve Hemline Shape"
                    If udtCount.SleeveCuff Then
                        gsCurrentNav = "Sleeve Cuff"
                    ElseIf udtCount.CollarStyle Then
                        gsCurrentNav = "Collar Style"
                    Else
                        gsCurrentNav = "Pant Style"
                    End If
                ' From Sleeve Cuff the next step is Collar Style if set, otherwise Pant Style.
                Case "Sleeve Cuff"
                    If udtCount.CollarStyle Then
                        gsCurrentNav = "Collar Style"
                    Else
                        gsCurrentNav = "Pant Style"
                    End If
                ' Collar Style always leads to Pant Style.
                Case "Collar Style"
                    gsCurrentNav = "Pant Style"
                ' Each pant step is tested in turn: Pant Leg Style by PantLegStyle, Hemline
                ' Treatment by PantsHemline, and Pant Length by PantLenOption. The first set one
                ' wins, and with none set the design ends at Integrated Pocket. Example:
                ' PantLegStyle zero and PantsHemline nonzero gives Hemline Treatment.
                Case "Pant Style"
                    If udtCount.PantLegStyle Then
                        gsCurrentNav = "Pant Leg Style"
                    Else
                        If udtCount.PantsHemline Then
                            gsCurrentNav = "Hemline Treatment"
                        Else
                            If udtCount.PantLenOption Then
                                gsCurrentNav = "Pant Length"
                            Else
                                gsCurrentNav = "Integrated Pocket"
                                navNext.Enabled = False 'Integrated Pocket
                            End If
                        End If
                    End If
                ' From Pant Leg Style the remaining choices are Hemline Treatment, Pant Length or
                ' the final Integrated Pocket.
                Case "Pant Leg Style"
                    If udtCount.PantsHemline Then
                        gsCurrentNav = "Hemline Treatment"
                    Else
                        If udtCount.PantLenOption Then
                            gsCurrentNav = "Pant Length"
                        Else
                            gsCurrentNav = "Integrated Pocket"
                            navNext.Enabled = False
                        End If
                    End If
                ' Only Pant Length can still come before Integrated Pocket.
                Case "Hemline Treatment"
                    If udtCount.PantLenOption Then
                        gsCurrentNav = "Pant Length"
                    Else
                        gsCurrentNav = "Integrated Pocket"
                        navNext.Enabled = False
                    End If
                ' Pant Length has no further option, so it always leads to Integrated Pocket.
                Case "Pant Length"
                    gsCurrentNav = "Integrated Pocket"
                    navNext.Enabled = False

                ' Any other step, including a repeat call on Integrated Pocket, lands on
                ' Integrated Pocket with Next disabled.
                Case Else
                    gsCurrentNav = "Integrated Pocket"
                    navNext.Enabled = False
            End Select


            ' Recorded as in the other procedures: as gsPreviousNav and in slot giNavFlag of
            ' giNavigation.
            gsPreviousNav = gsCurrentNav 'get previous navigation item
            giNavigation(giNavFlag) = gsPreviousNav

        Catch ex As Exception

            Dim strProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name

            GeneralError(strProcName, ex)

        End Try

    End Sub

    ' This procedure sets the current navigation item after the current Foundation
    ' Garment style is selected.
    Friend Sub BLBGetFoundationCurrentNavItem()

        ' Each Foundation style has its own fixed list of steps and uses no udtCount tests. The
        ' inner Select maps the current step to the next one in that style's list. A step that is
        ' not in the style's list matches no inner Case, so gsCurrentNav and navNext are left as
        ' they are and the same step is recorded again.
        Try

            ' The style name chooses the list. Only the names in the Cases are known, and any
            ' other name goes to the reset in Case Else.
            Select Case udtStyleText.UStyle

                ' if the current Foundation garment style is a Bra
                Case "Underwire Bra", "Unwired Bra"

                    ' Both bra types share one list: Upper Cup Style, Number of Cup Seams, Bra Cup
                    ' Seamline, Bra Back Style, then the band and cup steps, Bra Closure and Panty
                    ' Style.
                    Select Case gsCurrentNav

                        Case "Style"
                            gsCurrentNav = "Upper Cup Style"

                        Case "Upper Cup Style"
                            gsCurrentNav = "Number of Cup Seams"

                        Case "Number of Cup Seams"
                            gsCurrentNav = "Bra Cup Seamline"

                        Case "Bra Cup Seamline"
                            gsCurrentNav = "Bra Back Style"

                        ' Only the Unwired Bra skips Lower Bra Band and goes straight from Bra
                        ' Back Style to Bra Cup Shape. The Underwire Bra takes Lower Bra Band
                        ' first. Both then continue to Bra Cup Shape and Bra Closure.
                        Case "Bra Back Style"
                            If udtStyleText.UStyle = "Unwired Bra" Then
                                gsCurrentNav = "Bra Cup Shape"
                            Else
                                gsCurrentNav = "Lower Bra Band"
                            End If

                        Case "Lower Bra Band"
                            gsCurrentNav = "Bra Cup Shape"

                        Case "Bra Cup Shape"
                            gsCurrentNav = "Bra Closure"

                        ' Panty Style is the last bra step, so Next is disabled.
                        Case "Bra Closure"
                            gsCurrentNav = "Panty Style"
                            navNext.Enabled = False

                    End Select

                ' Full Coverage Bra goes from Style straight to Bra Closure and already disables
                ' Next there. A further call still moves on to Panty Style.
                Case "Full Coverage Bra"
                    Select Case gsCurrentNav
                        Case "Style"
                            gsCurrentNav = "Bra Closure"
                            navNext.Enabled = False 'Bra Closure
                        Case "Bra Closure"
                            gsCurrentNav = "Panty Style"
                            navNext.Enabled = False
                    End Select

                ' Teddy has a single step after Style, Styleline, and it is final.
                Case "Teddy"
                    Select Case gsCurrentNav
                        Case "Style"
                            gsCurrentNav = "Styleline"
                            navNext.Enabled = False 'Styleline
                    End Select

                ' Body Shaper: Styleline, then Leg Style as the final step.
                Case "Body Shaper"
                    Select Case gsCurrentNav
                        Case "Style"
                            gsCurrentNav = "Styleline"
                        Case "Styleline"
                            gsCurrentNav = "Leg Style"
                            navNext.Enabled = False
                    End Select

                ' Paneled Corset: Styleline, then Bra Closure, then Panty Style as the final step.
                Case "Paneled Corset"
                    Select Case gsCurrentNav
                        Case "Style"
                            gsCurrentNav = "Styleline"
                        Case "Styleline"
                            gsCurrentNav = "Bra Closure"
                        Case "Bra Closure"
                            gsCurrentNav = "Panty Style"
                            navNext.Enabled = False
                    End Select

                ' These four styles share the short order Bra Closure then Panty Style. Unlike
                ' Full Coverage Bra, Next stays enabled at Bra Closure.
                Case "Waist Cincher", "Corset Stay 1", "Corset Stay 2", "17th Corset 2"
                    Select Case gsCurrentNav
                        Case "Style"
                            gsCurrentNav = "Bra Closure"
                        Case "Bra Closure"
                            gsCurrentNav = "Panty Style"
                            navNext.Enabled = False
                    End Select

                ' Any other style name resets navigation to Style and disables Next, whatever step
                ' was current.
                Case Else
                    gsCurrentNav = "Style"
                    navNext.Enabled = False
            End Select

            ' Recorded as in the other procedures, including the reset to Style.
            gsPreviousNav = gsCurrentNav 'get previous navigation item
            giNavigation(giNavFlag) = gsPreviousNav

        Catch ex As Exception

            Dim strProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name

            GeneralError(strProcName, ex)

        End Try

    End Sub

    ' This procedure sets the current navigation item after the current Swimwear
    ' style is selected.
    Friend Sub BLBGetSwimwearCurrentNavItem()

        Try

            ' Swimwear order after Bodice Style: Front Neckline (FNeck), Back Style (BNeck),
            ' Styleline (FDarts), Waistline (ULength), Waist Fit, Leg Style (LeotardLegStyle),
            ' Panty Style, Panty Styleline (LDarts), then Skirt Style (LStyle). Several step names
            ' differ from the flag that enables them, and these pairs are what link each flag to
            ' its step.
            Select Case gsCurrentNav
                Case "Style"
                    gsCurrentNav = "Bodice Style"
                Case "Bodice Style"
                    ' The nested Ifs test the flags in the order above. If none is set, no branch
                    ' assigns gsCurrentNav, so the step stays Bodice Style and Next is left
                    ' enabled.
                    If udtCount.FNeck Then
                        gsCurrentNav = "Front Neckline"
                    Else
                        If udtCount.BNeck Then
                            gsCurrentNav = "Back Style"
                        Else
                            If udtCount.FDarts Then
                                gsCurrentNav = "Styleline"
                            Else
                                If udtCount.ULength Then
                                    gsCurrentNav = "Waistline"
                                Else
                                    If udtCount.WaistFit Then
                                        gsCurrentNav = "Waist Fit"
                                    Else
                                        If udtCount.LeotardLegStyle Then
                                            gsCurrentNav = "Leg Style"
                                            ' Leg Style is final only when none of PantyStyle,
                                            ' LDarts and LStyle is set, because those are the only
                                            ' steps that can follow it. In that case Next is
                                            ' disabled at once.
                                            If Not udtCount.PantyStyle And Not udtCount.LDarts And Not udtCount.LStyle Then
                                                navNext.Enabled = False
                                            End If
                                        Else
                                            ' When reached from these earlier cases, Panty Style
                                            ' and Panty Styleline leave navNext alone even when
                                            ' nothing follows them. The Waist Fit and later cases
                                            ' do check this and disable Next.
                                            If udtCount.PantyStyle Then
                                                gsCurrentNav = "Panty Style"
                                            Else
                                                If udtCount.LDarts Then
                                                    gsCurrentNav = "Panty Styleline"
                                                Else
                                                    If udtCount.LStyle Then
                                                        ' Skirt Style is the end of the swimwear chain, so
                                                        ' Next is disabled.
                                                        gsCurrentNav = "Skirt Style"
                                                        navNext.Enabled = False
                                                    End If
                                                End If
                                            End If
                                        End If
                                    End If
                                End If
                            End If
                        End If
                    End If
                ' Same nesting as Bodice Style with Front Neckline removed. Example: BNeck zero
                ' and FDarts nonzero gives Styleline.
                Case "Front Neckline"
                    If udtCount.BNeck Then
                        gsCurrentNav = "Back Style"
                    Else
                        If udtCount.FDarts Then
                            gsCurrentNav = "Styleline"
                        Else
                            If udtCount.ULength Then
                                gsCurrentNav = "Waistline"
                            Else
                                If udtCount.WaistFit Then
                                    gsCurrentNav = "Waist Fit"
                                Else
                                    If udtCount.LeotardLegStyle Then
                                        gsCurrentNav = "Leg Style"
                                        If Not udtCount.PantyStyle And Not udtCount.LDarts And Not udtCount.LStyle Then
                                            navNext.Enabled = False
                                        End If
                                    Else
                                        If udtCount.PantyStyle Then
                                            gsCurrentNav = "Panty Style"
                                        Else
                                            If udtCount.LDarts Then
                                                gsCurrentNav = "Panty Styleline"
                                            Else
                                                If udtCount.LStyle Then
                                                    gsCurrentNav = "Skirt Style"
                                                    navNext.Enabled = False
                                                End If
                                            End If
                                        End If
                                    End If
                                End If
                            End If
                        End If
                    End If
                ' From Back Style the candidates start at Styleline. If no flag is set, the step
                ' stays Back Style.
                Case "Back Style"
                    If udtCount.FDarts Then
                        gsCurrentNav = "Styleline"
                    Else
                        If udtCount.ULength Then
                            gsCurrentNav = "Waistline"
                        Else
                            If udtCount.WaistFit Then
                                gsCurrentNav = "Waist Fit"
                            Else
                                If udtCount.LeotardLegStyle Then
                                    gsCurrentNav = "Leg Style"
                                    If Not udtCount.PantyStyle And Not udtCount.LDarts And Not udtCount.LStyle Then
                                        navNext.Enabled = False
                                    End If
                                Else
                                    If udtCount.PantyStyle Then
                                        gsCurrentNav = "Panty Style"
                                    Else
                                        If udtCount.LDarts Then
                                            gsCurrentNav = "Panty Styleline"
                                        Else
                                            If udtCount.LStyle Then
                                                gsCurrentNav = "Skirt Style"
                                                navNext.Enabled = False
                                            End If
                                        End If
                                    End If
                                End If
                            End If
                        End If
                    End If
                ' From Styleline the candidates start at Waistline. If no flag is set, the step
                ' stays Styleline.
                Case "Styleline"
                    If udtCount.ULength Then
                        gsCurrentNav = "Waistline"
                    Else
                        If udtCount.WaistFit Then
                            gsCurrentNav = "Waist Fit"
                        Else
                            If udtCount.LeotardLegStyle Then
                                gsCurrentNav = "Leg Style"
                                If Not udtCount.PantyStyle And Not udtCount.LDarts And Not udtCount.LStyle Then
                                    navNext.Enabled = False
                                End If
                            Else
                                If udtCount.PantyStyle Then
                                    gsCurrentNav = "Panty Style"
                                Else
                                    If udtCount.LDarts Then
                                        gsCurrentNav = "Panty Styleline"
                                    Else
                                        If udtCount.LStyle Then
                                            gsCurrentNav = "Skirt Style"
                                            navNext.Enabled = False
                                        End If
                                    End If
                                End If
                            End If
                        End If
                    End If
                ' From Waistline the candidates start at Waist Fit. If no flag is set, the step
                ' stays Waistline.
                Case "Waistline"
                    If udtCount.WaistFit Then
                        gsCurrentNav = "Waist Fit"
                    Else
                        If udtCount.LeotardLegStyle Then
                            gsCurrentNav = "Leg Style"
                            If Not udtCount.PantyStyle And Not udtCount.LDarts And Not udtCount.LStyle Then
                                navNext.Enabled = False
                            End If
                        Else
                            If udtCount.PantyStyle Then
                                gsCurrentNav = "Panty Style"
                            Else
                                If udtCount.LDarts Then
                                    gsCurrentNav = "Panty Styleline"
                                Else
                                    If udtCount.LStyle Then
                                        gsCurrentNav = "Skirt Style"
                                        navNext.Enabled = False
                                    End If
                                End If
                            End If
                        End If
                    End If
                ' From Waist Fit onward, each landing step also checks whether anything can follow
                ' it. Panty Style disables Next unless LDarts or LStyle is set, and Panty
                ' Styleline disables Next unconditionally.
                Case "Waist Fit"
                    If udtCount.LeotardLegStyle Then
                        gsCurrentNav = "Leg Style"
                        If Not udtCount.PantyStyle And Not udtCount.LDarts And Not udtCount.LStyle Then
                            navNext.Enabled = False
                        End If
                    Else
                        If udtCount.PantyStyle Then
                            gsCurrentNav = "Panty Style"
                            If Not udtCount.LDarts And Not udtCount.LStyle Then
                                navNext.Enabled = False
                            End If
                        Else
                            If udtCount.LDarts Then
                                gsCurrentNav = "Panty Styleline"
                                navNext.Enabled = False
                            Else
                                If udtCount.LStyle Then
                                    gsCurrentNav = "Skirt Style"
                                    navNext.Enabled = False
                                End If
                            End If
                        End If
                    End If
                ' With no later flag set, Leg Style repeats itself and disables Next. Otherwise it
                ' moves to the first of Panty Style, Panty Styleline and Skirt Style whose flag is
                ' set.
                Case "Leg Style"
                    If Not udtCount.PantyStyle And Not udtCount.LDarts And Not udtCount.LStyle Then
                        gsCurrentNav = "Leg Style"
                        navNext.Enabled = False
                    Else
                        If udtCount.PantyStyle Then
                            gsCurrentNav = "Panty Style"
                            If Not udtCount.LDarts And Not udtCount.LStyle Then
                                navNext.Enabled = False
                            End If
                        Else
                            If udtCount.LDarts Then
                                gsCurrentNav = "Panty Styleline"
                                navNext.Enabled = False
                            Else
                                If udtCount.LStyle Then
                                    gsCurrentNav = "Skirt Style"
                                    navNext.Enabled = False
                                End If
                            End If
                        End If
                    End If
                ' If neither LDarts nor LStyle is set, no branch runs, so the step stays Panty
                ' Style with Next unchanged.
                Case "Panty Style"
                    If udtCount.LDarts Then
                        gsCurrentNav = "Panty Styleline"
                        navNext.Enabled = False
                    Else
                        If udtCount.LStyle Then
                            gsCurrentNav = "Skirt Style"
                            navNext.Enabled = False
                        End If
                    End If
                ' A repeat call on Skirt Style keeps the step and keeps Next disabled.
                Case "Skirt Style"
                    gsCurrentNav = "Skirt Style"
                    navNext.Enabled = False
                ' Every other step, including Panty Styleline, goes back to Leg Style with Next
                ' disabled.
                Case Else
                    gsCurrentNav = "Leg Style"
                    navNext.Enabled = False
            End Select


            ' Recorded as in the other procedures, including the cases where the step did not
            ' change.
            gsPreviousNav = gsCurrentNav 'get previous navigation item
            giNavigation(giNavFlag) = gsPreviousNav

        Catch ex As Exception

            Dim strProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name

            GeneralError(strProcName, ex)

        End Try

    End Sub

    ' This procedure sets the current navigation item after the current skirt top or
    ' skirt bottom is selected.
    Friend Sub BLBGetSkirtCurrentNavItem()

        Try

            ' Skirt order: Waist Fit (WaistFit), Waistline (LWaist), Closure (LClosure), Wrap
            ' Shape when the stored LClosure is 2, Hemline Treatment, Integrated Pocket (LPocket),
            ' Pleats, and finally Skirt Length. Skirt Length is the last step and the fallback
            ' whenever nothing else is set, and Next is disabled only there.
            Select Case gsCurrentNav
                Case "Style"
                    If udtCount.WaistFit Then
                        gsCurrentNav = "Waist Fit"
                    Else
                        If udtCount.LWaist Then
                            gsCurrentNav = "Waistline"
                        Else
                            If udtCount.LClosure Then
                                gsCurrentNav = "Closure"
                            Else
                                ' Pleats is not tested on this path. A skirt with no hemline
                                ' treatment and no pocket therefore goes straight to Skirt Length
                                ' from here, even when Pleats is set.
                                If udtCount.HemlineTreatment Then
                                    gsCurrentNav = "Hemline Treatment"
                                Else
                                    If udtCount.LPocket Then
                                        gsCurrentNav = "Integrated Pocket"
                                    Else
                                        gsCurrentNav = "Skirt Length"
                                        navNext.Enabled = False 'Skirt Length
                                    End If
                                End If
                            End If
                        End If
                    End If
                ' Same nesting as Style with Waist Fit removed. Example: LWaist zero and LClosure
                ' nonzero gives Closure.
                Case "Waist Fit"
                    If udtCount.LWaist Then
                        gsCurrentNav = "Waistline"
                    Else
                        If udtCount.LClosure Then
                            gsCurrentNav = "Closure"
                        Else
                            If udtCount.HemlineTreatment Then
                                gsCurrentNav = "Hemline Treatment"
                            Else
                                If udtCount.LPocket Then
                                    gsCurrentNav = "Integrated Pocket"
                                Else
                                    gsCurrentNav = "Skirt Length"
                                    navNext.Enabled = False 'Skirt Length
                                End If
                            End If
                        End If
                    End If
                ' From Waistline the candidates are Closure, Hemline Treatment and Integrated
                ' Pocket, with Skirt Length as the fallback.
                Case "Waistline"
                    If udtCount.LClosure Then
                        gsCurrentNav = "Closure"
                    Else
                        If udtCount.HemlineTreatment Then
                            gsCurrentNav = "Hemline Treatment"
                        Else
                            If udtCount.LPocket Then
                                gsCurrentNav = "Integrated Pocket"
                            Else
                                gsCurrentNav = "Skirt Length"
                                navNext.Enabled = False 'Skirt Length
                            End If
                        End If
                    End If
                Case "Closure"
                    ' The stored closure value, not a count, decides Wrap Shape: value 2 always
                    ' goes there, and any other value skips to the later steps. Example: LClosure
                    ' 1, HemlineTreatment unset and LPocket set gives Integrated Pocket.
                    If udtStyle.LClosure = 2 Then
                        gsCurrentNav = "Wrap Shape"
                    Else
                        If udtCount.HemlineTreatment Then
                            gsCurrentNav = "Hemline Treatment"
                        Else
                            If udtCount.LPocket Then
                                gsCurrentNav = "Integrated Pocket"
                            Else
                                gsCurrentNav = "Skirt Length"
                                navNext.Enabled = False 'Skirt Length
                            End If
                        End If
                    End If
                ' Pleats is tested only after LPocket, so when both are set, Pleats comes after
                ' Integrated Pocket.
                Case "Hemline Treatment"
                    If udtCount.LPocket Then
                        gsCurrentNav = "Integrated Pocket"
                    Else
                        If udtCount.Pleats Then
                            gsCurrentNav = "Pleats"
                        Else
                            gsCurrentNav = "Skirt Length"
                            navNext.Enabled = False 'Skirt Length
                        End If
                    End If
                ' From Integrated Pocket the only remaining choice is Pleats before the final
                ' Skirt Length.
                Case "Integrated Pocket"
                    If udtCount.Pleats Then
                        gsCurrentNav = "Pleats"
                    Else
                        gsCurrentNav = "Skirt Length"
                        navNext.Enabled = False 'Skirt Length
                    End If
                ' Wrap Shape rejoins the chain at Hemline Treatment, the step that comes right
                ' after Closure for other closure values.
                Case "Wrap Shape"
                    If udtCount.HemlineTreatment Then
                        gsCurrentNav = "Hemline Treatment"
                    Else
                        If udtCount.LPocket Then
                            gsCurrentNav = "Integrated Pocket"
                        Else
                            gsCurrentNav = "Skirt Length"
                            navNext.Enabled = False 'Skirt Length
                        End If
                    End If
                ' Pleats, and calling again on Skirt Length, go to Skirt Length with Next off.
                Case "Pleats", "Skirt Length"
                    gsCurrentNav = "Skirt Length"
                    navNext.Enabled = False 'Skirt Length
                ' Any step not named in the Cases restarts the chain from the beginning, as if the
                ' current step were Style.
                Case Else
                    If udtCount.WaistFit Then
                        gsCurrentNav = "Waist Fit"
                    Else
                        If udtCount.LWaist Then
                            gsCurrentNav = "Waistline"
                        Else
                            If udtCount.LClosure Then
                                gsCurrentNav = "Closure"
                            Else
                                If udtCount.HemlineTreatment Then
                                    gsCurrentNav = "Hemline Treatment"
                                Else
                                    If udtCount.LPocket Then
                                        gsCurrentNav = "Integrated Pocket"
                                    Else
                                        gsCurrentNav = "Skirt Length"
                                        navNext.Enabled = False 'Skirt Length
                                    End If
                                End If
                            End If
                        End If
                    End If
            End Select


            ' Recorded as in the other procedures: as gsPreviousNav and in slot giNavFlag of
            ' giNavigation.
            gsPreviousNav = gsCurrentNav 'get previous navigation item
            giNavigation(giNavFlag) = gsPreviousNav

        Catch ex As Exception

            Dim strProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name

            GeneralError(strProcName, ex)

        End Try

    End Sub

    ' This procedure sets the current navigation item after the current pants
    ' top or pants bottom is selected.
    Friend Sub BLBGetPantsCurrentNavItem()

        Try

            ' The lower-body style name picks one of two step lists. The eight panty styles listed
            ' get Panty Leg Style then Panty Styleline, and every other name gets the pant chain.
            Select Case udtStyleText.LStyle
                Case "Briefs", "Bikinis", "Hip Huggers", "Thong", "String Bikini", "Waist Brief", "Bloomers", "Tap Pants"
                    ' For panty styles, any step other than Style and Panty Leg Style matches no
                    ' Case, so the step stays where it is and Next is left unchanged.
                    Select Case gsCurrentNav
                        Case "Style"
                            gsCurrentNav = "Panty Leg Style"
                        Case "Panty Leg Style"
                            gsCurrentNav = "Panty Styleline"
                            navNext.Enabled = False 'Panty Styleline

                    End Select
                Case Else
                    ' Pant order: Waist Fit, Waistline (LWaist), Closure (LClosure), Pant Leg
                    ' Style, Hemline Treatment (PantsHemline), Skort Panel, Pant Length
                    ' (PantLenOption), then Integrated Pocket. Integrated Pocket is the only step
                    ' that disables Next.
                    Select Case gsCurrentNav
                        Case "Style"
                            If udtCount.WaistFit Then
                                gsCurrentNav = "Waist Fit"
                            Else
                                If udtCount.LWaist Then
                                    gsCurrentNav = "Waistline"
                                Else
                                    If udtCount.LClosure Then
                                        gsCurrentNav = "Closure"
                                    Else
                                        If udtCount.PantLegStyle Then
                                            gsCurrentNav = "Pant Leg Style"
                                        Else
                                            If udtCount.PantsHemline Then
                                                gsCurrentNav = "Hemline Treatment"
                                            Else
                                                ' In the Style and Waist Fit cases only, a stored
                                                ' HemlineTreatment of 3 ends the search. Exit Select
                                                ' leaves the inner Select with gsCurrentNav
                                                ' unchanged and Next untouched, so the current step
                                                ' is recorded again.
                                                If udtStyle.HemlineTreatment = 3 Then
                                                    Exit Select
                                                ElseIf udtStyle.SkortPanel And udtStyle.LWaist = 3 = False Then
                                                    gsCurrentNav = "Skort Panel"
                                                Else
                                                    If udtCount.PantLenOption Then
                                                        gsCurrentNav = "Pant Length"
                                                    Else
                                                        gsCurrentNav = "Integrated Pocket"
                                                        navNext.Enabled = False 'Integrated Pocket
                                                    End If
                                                End If
                                            End If
                                        End If
                                    End If
                                End If
                            End If
                        ' Same nesting as Style with Waist Fit removed, including the
                        ' HemlineTreatment = 3 stop.
                        Case "Waist Fit"
                            If udtCount.LWaist Then
                                gsCurrentNav = "Waistline"
                            Else
                                If udtCount.LClosure Then
                                    gsCurrentNav = "Closure"
                                Else
                                    If udtCount.PantLegStyle Then
                                        gsCurrentNav = "Pant Leg Style"
                                    Else
                                        If udtCount.PantsHemline Then
                                            gsCurrentNav = "Hemline Treatment"
                                        Else
                                            If udtStyle.HemlineTreatment = 3 Then
                                                Exit Select
                                            ElseIf udtStyle.SkortPanel And udtStyle.LWaist = 3 = False Then
                                                gsCurrentNav = "Skort Panel"
                                            Else
                                                If udtCount.PantLenOption Then
                                                    gsCurrentNav = "Pant Length"
                                                Else
                                                    gsCurrentNav = "Integrated Pocket"
                                                    navNext.Enabled = False 'Integrated Pocket
                                                End If
                                            End If
                                        End If
                                    End If
                                End If
                            End If
                        ' From Waistline onward there is no HemlineTreatment = 3 stop, and the
                        ' skort test uses udtCount.SkortPanel.
                        Case "Waistline"
                            If udtCount.LClosure Then
                                gsCurrentNav = "Closure"
                            Else
                                If udtCount.PantLegStyle Then
                                    gsCurrentNav = "Pant Leg Style"
                                Else
                                    If udtCount.PantsHemline Then
                                        gsCurrentNav = "Hemline Treatment"
                                    Else
                                        If udtCount.SkortPanel And udtStyle.LWaist = 3 = False Then
                                            gsCurrentNav = "Skort Panel"
                                        Else
                                            If udtCount.PantLenOption Then
                                                gsCurrentNav = "Pant Length"
                                            Else
                                                gsCurrentNav = "Integrated Pocket"
                                                navNext.Enabled = False 'Integrated Pocket
                                            End If
                                        End If
                                    End If
                                End If
                            End If
                        ' From Closure the candidates start at Pant Leg Style.
                        Case "Closure"
                            If udtCount.PantLegStyle Then
                                gsCurrentNav = "Pant Leg Style"
                            Else
                                If udtCount.PantsHemline Then
                                    gsCurrentNav = "Hemline Treatment"
                                Else
                                    If udtCount.SkortPanel And udtStyle.LWaist = 3 = False Then
                                        gsCurrentNav = "Skort Panel"
                                    Else
                                        If udtCount.PantLenOption Then
                                            gsCurrentNav = "Pant Length"
                                        Else
                                            gsCurrentNav = "Integrated Pocket"
                                            navNext.Enabled = False 'Integrated Pocket
                                        End If
                                    End If
                                End If
                            End If
                        ' From Pant Leg Style the candidates are Hemline Treatment, Skort Panel
                        ' and Pant Length, with Integrated Pocket as the fallback.
                        Case "Pant Leg Style"
                            If udtCount.PantsHemline Then
                                gsCurrentNav = "Hemline Treatment"
                            Else
                                If udtCount.SkortPanel And udtStyle.LWaist = 3 = False Then
                                    gsCurrentNav = "Skort Panel"
                                Else
                                    If udtCount.PantLenOption Then
                                        gsCurrentNav = "Pant Length"
                                    Else
                                        gsCurrentNav = "Integrated Pocket"
                                        navNext.Enabled = False 'Integrated Pocket
                                    End If
                                End If
                            End If
                        ' Skort Panel still requires a waistline value other than 3. Example:
                        ' SkortPanel set and LWaist 1 gives Skort Panel.
                        Case "Hemline Treatment"
                            If udtCount.SkortPanel And udtStyle.LWaist = 3 = False Then
                                gsCurrentNav = "Skort Panel"
                            Else
                                If udtCount.PantLenOption Then
                                    gsCurrentNav = "Pant Length"
                                Else
                                    gsCurrentNav = "Integrated Pocket"
                                    navNext.Enabled = False 'Integrated Pocket
                                End If
                            End If
                        ' Only Pant Length can still come before Integrated Pocket.
                        Case "Skort Panel"
                            If udtCount.PantLenOption Then
                                gsCurrentNav = "Pant Length"
                            Else
                                gsCurrentNav = "Integrated Pocket"
                                navNext.Enabled = False 'Integrated Pocket
                            End If
                        ' Pant Length always leads to Integrated Pocket.
                        Case "Pant Length"
                            gsCurrentNav = "Integrated Pocket"
                            navNext.Enabled = False 'Integrated Pocket
                        ' Any unrecognised step restarts the chain as from Style, but without the
                        ' HemlineTreatment = 3 stop and using udtCount.SkortPanel.
                        Case Else
                            If udtCount.WaistFit Then
                                gsCurrentNav = "Waist Fit"
                            Else
                                If udtCount.LWaist Then
                                    gsCurrentNav = "Waistline"
                                Else
                                    If udtCount.LClosure Then
                                        gsCurrentNav = "Closure"
                                    Else
                                        If udtCount.PantLegStyle Then
                                            gsCurrentNav = "Pant Leg Style"
                                        Else
                                            If udtCount.PantsHemline Then
                                                gsCurrentNav = "Hemline Treatment"
                                            Else
                                                If udtCount.SkortPanel And udtStyle.LWaist = 3 = False Then
                                                    gsCurrentNav = "Skort Panel"
                                                Else
                                                    If udtCount.PantLenOption Then
                                                        gsCurrentNav = "Pant Length"
                                                    Else
                                                        gsCurrentNav = "Integrated Pocket"
                                                        navNext.Enabled = False 'Integrated Pocket
                                                    End If
                                                End If
                                            End If
                                        End If
                                    End If
                                End If
                            End If
                    End Select
            End Select


            ' Recorded as in the other procedures. For panty styles on an unmatched step, this
            ' records the unchanged step again.
            gsPreviousNav = gsCurrentNav 'get previous navigation item
            giNavigation(giNavFlag) = gsPreviousNav

        Catch ex As Exception

            Dim strProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name

            GeneralError(strProcName, ex)

        End Try

    End Sub

    'This procedure takes the current navigation screen item and checks ...
    Friend Sub BLBGetFitGarmentCurrentNavItem()

        Try

            ' Fit garment order: Bra Cup Shape when BraCupShape is set, then Waist Fit, which is
            ' final. From Style with neither flag set, the step stays Style and Next is unchanged.
            ' From Bra Cup Shape with WaistFit unset, the step stays Bra Cup Shape.
            Select Case gsCurrentNav
                Case "Style"
                    If udtCount.BraCupShape Then
                        gsCurrentNav = "Bra Cup Shape"
                    Else
                        If udtCount.WaistFit Then
                            gsCurrentNav = "Waist Fit"
                            navNext.Enabled = False 'Waist Fit
                        End If
                    End If
                Case "Bra Cup Shape"
                    If udtCount.WaistFit Then
                        gsCurrentNav = "Waist Fit"
                        navNext.Enabled = False 'Waist Fit
                    End If
                ' Any other step, including Waist Fit itself, goes to Waist Fit with Next
                ' disabled.
                Case Else
                    gsCurrentNav = "Waist Fit"
                    navNext.Enabled = False 'Waist Fit

            End Select


            ' Recorded as in the other procedures: as gsPreviousNav and in slot giNavFlag of
            ' giNavigation.
            gsPreviousNav = gsCurrentNav 'get previous navigation item
            giNavigation(giNavFlag) = gsPreviousNav

        Catch ex As Exception

            ' The name passed to GeneralError identifies this procedure. A failure between
            ' assigning gsCurrentNav and the recording lines leaves the new step set but not
            ' recorded.
            Dim strProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name

            GeneralError(strProcName, ex)

        End Try

    End Sub

End Module
