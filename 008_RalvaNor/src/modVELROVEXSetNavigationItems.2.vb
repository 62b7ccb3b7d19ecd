' Moves a dress design through its option steps by deciding which step follows the one named in
' gsCurrentNav. A single Select Case on the current step name holds one ordered If/ElseIf chain
' per step. Each chain takes the first later step whose udtCount flag allows it, and for some
' steps a chosen udtStyle or udtStyleText value as well. Every chain falls back to "Integrated
' Pocket", which also disables navNext. The chosen name is written to gsCurrentNav and copied to
' gsPreviousNav and to giNavigation at index giNavFlag, so this shared state must be set before
' the call and holds the result afterwards. Exceptions go to GeneralError rather than to the
' caller.
Partial Module modVELROVEXSetNavigationItems
    ''' <summary>
    ''' Returns no value. The result is the new text of gsCurrentNav, which on entry names the step
    ''' being left. The Cases only read udtCount, udtStyle, udtStyleText and giGarmentType, so these
    ''' must already hold the user's choices. Each call moves exactly one step, because the next
    ''' call starts from the name this one wrote. Two calls in a row without changing the inputs
    ''' therefore move two steps.
    ''' </summary>
    Friend Sub VELROVEXGetDressCurrentNavItem()

        ' One Try covers both the step choice and the bookkeeping after it. A failure in either
        ' skips the statements that remain and goes straight to the Catch below.
        Try

            ' Each Case matches the exact name of the step being left, and the names assigned
            ' below double as those Case labels. Renaming a step means changing every assignment
            ' string and the matching Case label together. Otherwise the next call finds no Case
            ' and falls through to Case Else, which jumps straight to the pocket step.
            Select Case gsCurrentNav

                ' When leaving the first step, the bodice style text decides whether a
                ' style-specific step comes before the general bodice order.
                Case "Style"
                    ' Exact text comparison; any UStyle other than the five listed goes to Case
                    ' Else. For example, "Peasant" takes Case Else, and if the flags from ULength
                    ' through WaistFit are all False it reaches the sleeve-length rule there and
                    ' shows Sleeve Length.
                    Select Case udtStyleText.UStyle
                        Case "Yoked"
                            ' A yoked bodice always shows Yokes next, whatever the udtCount flags
                            ' hold; the Yokes Case then decides whether Yoke Seam follows.
                            gsCurrentNav = "Yokes"
                        Case "Dolman", "Kimono"
                            ' Dolman and Kimono share one step, and its Case below carries on with
                            ' the bodice order.
                            gsCurrentNav = "Kimono/Dolman Underarm Style"
                        Case "Peplum"
                            ' Leaving "Peplum Style" is handled by the Case Else at the bottom of
                            ' this Select, which goes straight to Integrated Pocket with navNext
                            ' disabled.
                            gsCurrentNav = "Peplum Style"
                        Case "Strapless"
                            ' Strapless moves to its own Case below, whose chain tests fewer flags
                            ' than the general order here.
                            gsCurrentNav = "Strapless Styleline"
                        Case Else
                            ' For every other style, the flags are tried in this fixed order and
                            ' the first True one wins, so swapping two ElseIf tests changes the
                            ' order in which those steps are offered. Example: ULength False,
                            ' giGarmentType not 4, FDarts False and BDarts True shows Back Darts,
                            ' and that Case then continues from the torso dart counts.
                            If udtCount.ULength = True Then
                                ' Once Bodice Length has been shown, leaving it uses its own Case,
                                ' which can add Midriff Style and the waist style steps that this
                                ' chain does not test.
                                gsCurrentNav = "Bodice Length"
                            ElseIf giGarmentType = 4 And udtCount.CbBackStyle = True Then
                                ' Offered only when giGarmentType is 4 and CbBackStyle is True;
                                ' for any other garment type the flag has no effect here. No Case
                                ' below matches "Center Back Style", so leaving it goes through
                                ' Case Else to the pocket step.
                                gsCurrentNav = "Center Back Style"
                            ElseIf udtCount.FDarts = True Then
                                gsCurrentNav = "Front Darts"
                            ElseIf udtCount.BDarts = True Then
                                gsCurrentNav = "Back Darts"
                            ElseIf udtCount.NumFTorsoDarts = True Then
                                ' The torso dart counts come after both dart flags. With FDarts
                                ' and BDarts False and NumFTorsoDarts True, this count is the next
                                ' step.
                                gsCurrentNav = "Number Front Torso Darts"
                            ElseIf udtCount.NumBTorsoDarts = True Then
                                gsCurrentNav = "Number Back Torso Darts"
                            ElseIf udtCount.FNeck = True Then
                                gsCurrentNav = "Front Neckline"
                            ElseIf udtCount.BNeck = True Then
                                gsCurrentNav = "Back Neckline"
                            ElseIf udtCount.UClosure = True Then
                                gsCurrentNav = "Front Closure"
                            ElseIf udtCount.BClosure = True Then
                                gsCurrentNav = "Back Closure"
                            ElseIf udtCount.WaistFit = True Then
                                ' Waist Fit is the last bodice step in this chain; the sleeve
                                ' steps are tested after it.
                                gsCurrentNav = "Waist Fit"
                            ElseIf udtStyleText.UStyle = "Dolman" Or udtStyleText.UStyle = "Kimono" Or udtStyleText.UStyle = "Peasant" Or udtStyleText.UStyle = "Warm Up" Then
                                ' Dolman and Kimono were already caught by the outer Select, so
                                ' here only Peasant or Warm Up passes this test. For those two
                                ' styles Sleeve Length is shown straight after the bodice steps,
                                ' and the SleeveStyle test and everything after it in this chain
                                ' are not reached. The Sleeve Length Case continues the order from
                                ' there.
                                gsCurrentNav = "Sleeve Length"
                            ElseIf udtCount.SleeveStyle = True Then
                                ' Reached only for styles outside the four named in the test
                                ' above, and shown only if SleeveStyle is True.
                                gsCurrentNav = "Sleeve Style"
                            ElseIf udtCount.CollarStyle = True Then
                                ' Collar Style comes directly after the sleeve flags. The roll,
                                ' shawl and lapel flags are not tested in this chain, so with
                                ' CollarStyle False the collar sub-steps are skipped even when
                                ' their own flags are True.
                                gsCurrentNav = "Collar Style"
                            ElseIf udtCount.LStyle = True Then
                                ' From Dress Skirt Style on, this chain follows the skirt and hem
                                ' order used by every Case in this method.
                                gsCurrentNav = "Dress Skirt Style"
                            ElseIf udtCount.HemlineSweep = True Then
                                ' This HemlineSweep is the udtCount flag. The
                                ' udtStyle.HemlineSweep tested on the next two conditions is the
                                ' sweep value already chosen.
                                gsCurrentNav = "Hemline Sweep"
                            ElseIf udtCount.NumFWaistDarts = True And udtStyle.HemlineSweep <> 2 And udtStyle.InsetPleats <> 2 Then
                                ' VB's And evaluates all three parts. The count step is offered
                                ' only when NumFWaistDarts is True and neither
                                ' udtStyle.HemlineSweep nor udtStyle.InsetPleats equals 2. For
                                ' example, HemlineSweep = 2 makes both waist dart tests fail, so
                                ' HemShape is tried next.
                                gsCurrentNav = "Number Front Waist Darts"
                            ElseIf udtCount.NumBWaistDarts = True And udtStyle.HemlineSweep <> 2 And udtStyle.InsetPleats <> 2 Then
                                ' Uses the same two udtStyle conditions as the front count, so
                                ' with HemlineSweep or InsetPleats at 2 neither waist dart count
                                ' is shown.
                                gsCurrentNav = "Number Back Waist Darts"
                            ElseIf udtCount.HemShape = True Then
                                gsCurrentNav = "Hem Shape"
                            ElseIf udtCount.HemlineTreatment = True And udtStyle.HemShape = 1 Then
                                ' The hemline treatment step needs both its flag and a chosen hem
                                ' shape of 1. With HemShape at any other value the chain moves on
                                ' to TrainStyle, even when HemlineTreatment is True.
                                gsCurrentNav = "Hemline Treatment"
                            ElseIf udtCount.TrainStyle = True Then
                                ' Only the flag is checked here; the Train Style Case decides
                                ' whether Train Waist follows.
                                gsCurrentNav = "Train Style"
                            ElseIf udtCount.Pleats = True Then
                                ' Pleats is checked after the train steps and before Skirt Length.
                                gsCurrentNav = "Pleats"
                            ElseIf udtCount.SkirtLenOption = True Then
                                ' Skirt Length is the last optional step before the pocket in
                                ' every chain.
                                gsCurrentNav = "Skirt Length"
                            Else
                                ' When no test above passes, the sequence ends: Integrated Pocket
                                ' becomes current and navNext.Enabled is set False. Nothing in
                                ' this method sets it back to True.
                                gsCurrentNav = "Integrated Pocket"
                                navNext.Enabled = False
                            End If
                    End Select

                ' Yokes has its own chain. It tests neither the giGarmentType 4 Center Back Style
                ' rule nor the Dolman, Kimono, Peasant and Warm Up sleeve rule.
                Case "Yokes"
                    ' After Dress Skirt Style the chain runs on through the skirt and hem steps to
                    ' the pocket step.
                    If udtStyle.FYoke Or udtStyle.BYoke Then
                        ' Yoke Seam depends on the chosen yoke values in udtStyle, not on a
                        ' udtCount flag. If FYoke Or BYoke is true, Yoke Seam is shown and all
                        ' later tests wait for the next call. With neither set, the chain starts
                        ' at Bodice Length.
                        gsCurrentNav = "Yoke Seam"
                    ElseIf udtCount.ULength = True Then
                        ' Bodice Length leads into its own Case next, which can bring in Midriff
                        ' Style and the waist style steps.
                        gsCurrentNav = "Bodice Length"
                    ElseIf udtCount.FDarts = True Then
                        gsCurrentNav = "Front Darts"
                    ElseIf udtCount.BDarts = True Then
                        gsCurrentNav = "Back Darts"
                    ElseIf udtCount.NumFTorsoDarts = True Then
                        gsCurrentNav = "Number Front Torso Darts"
                    ElseIf udtCount.NumBTorsoDarts = True Then
                        gsCurrentNav = "Number Back Torso Darts"
                    ElseIf udtCount.FNeck = True Then
                        gsCurrentNav = "Front Neckline"
                    ElseIf udtCount.BNeck = True Then
                        gsCurrentNav = "Back Neckline"
                    ElseIf udtCount.UClosure = True Then
                        gsCurrentNav = "Front Closure"
                    ElseIf udtCount.BClosure = True Then
                        gsCurrentNav = "Back Closure"
                    ElseIf udtCount.WaistFit = True Then
                        gsCurrentNav = "Waist Fit"
                    ElseIf udtCount.SleeveStyle = True Then
                        ' No Dolman-type sleeve test comes before this. On the Style path, Yokes
                        ' is reached only when UStyle was "Yoked", so that test would be False
                        ' anyway, and Sleeve Style is the next candidate after Waist Fit.
                        gsCurrentNav = "Sleeve Style"
                    ElseIf udtCount.CollarStyle = True Then
                        gsCurrentNav = "Collar Style"
                    ElseIf udtCount.LStyle = True Then
                        gsCurrentNav = "Dress Skirt Style"
                    ElseIf udtCount.HemlineSweep = True Then
                        gsCurrentNav = "Hemline Sweep"
                    ElseIf udtCount.NumFWaistDarts = True And udtStyle.HemlineSweep <> 2 And udtStyle.InsetPleats <> 2 Then
                        gsCurrentNav = "Number Front Waist Darts"
                    ElseIf udtCount.NumBWaistDarts = True And udtStyle.HemlineSweep <> 2 And udtStyle.InsetPleats <> 2 Then
                        gsCurrentNav = "Number Back Waist Darts"
                    ElseIf udtCount.HemShape = True Then
                        gsCurrentNav = "Hem Shape"
                    ElseIf udtCount.HemlineTreatment = True And udtStyle.HemShape = 1 Then
                        gsCurrentNav = "Hemline Treatment"
                    ElseIf udtCount.TrainStyle = True Then
                        gsCurrentNav = "Train Style"
                    ElseIf udtCount.Pleats = True Then
                        gsCurrentNav = "Pleats"
                    ElseIf udtCount.SkirtLenOption = True Then
                        gsCurrentNav = "Skirt Length"
                    Else
                        gsCurrentNav = "Integrated Pocket"
                        navNext.Enabled = False
                    End If

                ' Yoke Seam continues in the Yokes order from Bodice Length onward.
                Case "Yoke Seam"
                    ' Reached only from Yokes in this method, so the yoke test is not repeated and
                    ' the seam step is not offered twice.
                    If udtCount.ULength = True Then
                        gsCurrentNav = "Bodice Length"
                    ElseIf udtCount.FDarts = True Then
                        gsCurrentNav = "Front Darts"
                    ElseIf udtCount.BDarts = True Then
                        gsCurrentNav = "Back Darts"
                    ElseIf udtCount.NumFTorsoDarts = True Then
                        gsCurrentNav = "Number Front Torso Darts"
                    ElseIf udtCount.NumBTorsoDarts = True Then
                        gsCurrentNav = "Number Back Torso Darts"
                    ElseIf udtCount.FNeck = True Then
                        gsCurrentNav = "Front Neckline"
                    ElseIf udtCount.BNeck = True Then
                        gsCurrentNav = "Back Neckline"
                    ElseIf udtCount.UClosure = True Then
                        gsCurrentNav = "Front Closure"
                    ElseIf udtCount.BClosure = True Then
                        gsCurrentNav = "Back Closure"
                    ElseIf udtCount.WaistFit = True Then
                        gsCurrentNav = "Waist Fit"
                    ElseIf udtCount.SleeveStyle = True Then
                        ' As in Yokes, Sleeve Style follows Waist Fit directly, with no
                        ' sleeve-length style test in between.
                        gsCurrentNav = "Sleeve Style"
                    ElseIf udtCount.CollarStyle = True Then
                        gsCurrentNav = "Collar Style"
                    ElseIf udtCount.LStyle = True Then
                        gsCurrentNav = "Dress Skirt Style"
                    ElseIf udtCount.HemlineSweep = True Then
                        gsCurrentNav = "Hemline Sweep"
                    ElseIf udtCount.NumFWaistDarts = True And udtStyle.HemlineSweep <> 2 And udtStyle.InsetPleats <> 2 Then
                        gsCurrentNav = "Number Front Waist Darts"
                    ElseIf udtCount.NumBWaistDarts = True And udtStyle.HemlineSweep <> 2 And udtStyle.InsetPleats <> 2 Then
                        gsCurrentNav = "Number Back Waist Darts"
                    ElseIf udtCount.HemShape = True Then
                        gsCurrentNav = "Hem Shape"
                    ElseIf udtCount.HemlineTreatment = True And udtStyle.HemShape = 1 Then
                        gsCurrentNav = "Hemline Treatment"
                    ElseIf udtCount.TrainStyle = True Then
                        gsCurrentNav = "Train Style"
                    ElseIf udtCount.Pleats = True Then
                        gsCurrentNav = "Pleats"
                    ElseIf udtCount.SkirtLenOption = True Then
                        gsCurrentNav = "Skirt Length"
                    Else
                        gsCurrentNav = "Integrated Pocket"
                        navNext.Enabled = False
                    End If

                ' Dolman and Kimono bodices arrive here from Style. Like Yokes and Yoke Seam, this
                ' chain leaves out the waist style steps.
                Case "Kimono/Dolman Underarm Style"
                    ' Starts at the bodice length flag. Like the Yokes chain it has no Center Back
                    ' Style test, so that step comes only from Style's general chain.
                    If udtCount.ULength = True Then
                        gsCurrentNav = "Bodice Length"
                    ElseIf udtCount.FDarts = True Then
                        gsCurrentNav = "Front Darts"
                    ElseIf udtCount.BDarts = True Then
                        gsCurrentNav = "Back Darts"
                    ElseIf udtCount.NumFTorsoDarts = True Then
                        gsCurrentNav = "Number Front Torso Darts"
                    ElseIf udtCount.NumBTorsoDarts = True Then
                        gsCurrentNav = "Number Back Torso Darts"
                    ElseIf udtCount.FNeck = True Then
                        gsCurrentNav = "Front Neckline"
                    ElseIf udtCount.BNeck = True Then
                        gsCurrentNav = "Back Neckline"
                    ElseIf udtCount.UClosure = True Then
                        gsCurrentNav = "Front Closure"
                    ElseIf udtCount.BClosure = True Then
                        gsCurrentNav = "Back Closure"
                    ElseIf udtCount.WaistFit = True Then
                        gsCurrentNav = "Waist Fit"
                    ElseIf udtStyleText.UStyle = "Dolman" Or udtStyleText.UStyle = "Kimono" Or udtStyleText.UStyle = "Peasant" Or udtStyleText.UStyle = "Warm Up" Then
                        ' On this path UStyle is Dolman or Kimono, so this test passes whenever it
                        ' is reached. The SleeveStyle, CollarStyle and later tests in this Case
                        ' run only if UStyle has changed since Style was left. Sleeve Length's own
                        ' Case then offers the sleeve hem, cuff, placket, collar and skirt steps.
                        gsCurrentNav = "Sleeve Length"
                    ElseIf udtCount.SleeveStyle = True Then
                        gsCurrentNav = "Sleeve Style"
                    ElseIf udtCount.CollarStyle = True Then
                        gsCurrentNav = "Collar Style"
                    ElseIf udtCount.LStyle = True Then
                        gsCurrentNav = "Dress Skirt Style"
                    ElseIf udtCount.HemlineSweep = True Then
                        gsCurrentNav = "Hemline Sweep"
                    ElseIf udtCount.NumFWaistDarts = True And udtStyle.HemlineSweep <> 2 And udtStyle.InsetPleats <> 2 Then
                        gsCurrentNav = "Number Front Waist Darts"
                    ElseIf udtCount.NumBWaistDarts = True And udtStyle.HemlineSweep <> 2 And udtStyle.InsetPleats <> 2 Then
                        gsCurrentNav = "Number Back Waist Darts"
                    ElseIf udtCount.HemShape = True Then
                        gsCurrentNav = "Hem Shape"
                    ElseIf udtCount.HemlineTreatment = True And udtStyle.HemShape = 1 Then
                        gsCurrentNav = "Hemline Treatment"
                    ElseIf udtCount.TrainStyle = True Then
                        gsCurrentNav = "Train Style"
                    ElseIf udtCount.Pleats = True Then
                        gsCurrentNav = "Pleats"
                    ElseIf udtCount.SkirtLenOption = True Then
                        gsCurrentNav = "Skirt Length"
                    Else
                        gsCurrentNav = "Integrated Pocket"
                        navNext.Enabled = False
                    End If

                ' Reached from Style, Yokes, Yoke Seam, Kimono/Dolman Underarm Style or Strapless
                ' Styleline whenever their ULength flag was True.
                Case "Bodice Length"
                    ' udtStyle.ULength is the chosen bodice length, and it is tested before any
                    ' flag. Example: ULength = 2 with FDarts True shows Midriff Style now and
                    ' Front Darts on the next call, because the Midriff Style Case starts at the
                    ' darts.
                    If udtStyle.ULength = 2 Then
                        gsCurrentNav = "Midriff Style"
                    ElseIf udtCount.FDarts = True Then
                        gsCurrentNav = "Front Darts"
                    ElseIf udtCount.BDarts = True Then
                        gsCurrentNav = "Back Darts"
                    ElseIf udtCount.NumFTorsoDarts = True Then
                        gsCurrentNav = "Number Front Torso Darts"
                    ElseIf udtCount.NumBTorsoDarts = True Then
                        gsCurrentNav = "Number Back Torso Darts"
                    ElseIf udtCount.FWaistStyle = True Then
                        ' Front and back waist style follow the dart counts in this order. A
                        ' bodice with FWaistStyle True and no dart or count flags set shows Front
                        ' Waist Style next.
                        gsCurrentNav = "Front Waist Style"
                    ElseIf udtCount.BWaistStyle = True Then
                        gsCurrentNav = "Back Waist Style"
                    ElseIf udtCount.FNeck = True Then
                        gsCurrentNav = "Front Neckline"
                    ElseIf udtCount.BNeck = True Then
                        gsCurrentNav = "Back Neckline"
                    ElseIf udtCount.UClosure = True Then
                        gsCurrentNav = "Front Closure"
                    ElseIf udtCount.BClosure = True Then
                        gsCurrentNav = "Back Closure"
                    ElseIf udtCount.WaistFit = True Then
                        gsCurrentNav = "Waist Fit"
                    ElseIf udtStyleText.UStyle = "Dolman" Or udtStyleText.UStyle = "Kimono" Or udtStyleText.UStyle = "Peasant" Or udtStyleText.UStyle = "Warm Up" Then
                        ' The sleeve-length style rule is tested after Waist Fit here and in every
                        ' later bodice chain, so Dolman, Kimono, Peasant and Warm Up bodices never
                        ' reach the SleeveStyle test from these Cases.
                        gsCurrentNav = "Sleeve Length"
                    ElseIf udtCount.SleeveStyle = True Then
                        gsCurrentNav = "Sleeve Style"
                    ElseIf udtCount.CollarStyle = True Then
                        gsCurrentNav = "Collar Style"
                    ElseIf udtCount.LStyle = True Then
                        gsCurrentNav = "Dress Skirt Style"
                    ElseIf udtCount.HemlineSweep = True Then
                        gsCurrentNav = "Hemline Sweep"
                    ElseIf udtCount.NumFWaistDarts = True And udtStyle.HemlineSweep <> 2 And udtStyle.InsetPleats <> 2 Then
                        gsCurrentNav = "Number Front Waist Darts"
                    ElseIf udtCount.NumBWaistDarts = True And udtStyle.HemlineSweep <> 2 And udtStyle.InsetPleats <> 2 Then
                        gsCurrentNav = "Number Back Waist Darts"
                    ElseIf udtCount.HemShape = True Then
                        gsCurrentNav = "Hem Shape"
                    ElseIf udtCount.HemlineTreatment = True And udtStyle.HemShape = 1 Then
                        gsCurrentNav = "Hemline Treatment"
                    ElseIf udtCount.TrainStyle = True Then
                        gsCurrentNav = "Train Style"
                    ElseIf udtCount.Pleats = True Then
                        gsCurrentNav = "Pleats"
                    ElseIf udtCount.SkirtLenOption = True Then
                        gsCurrentNav = "Skirt Length"
                    Else
                        gsCurrentNav = "Integrated Pocket"
                        navNext.Enabled = False
                    End If

                ' Nothing in this method sets "Belt Style". It shares Midriff Style's successors,
                ' which start after Bodice Length.
                Case "Midriff Style", "Belt Style"
                    ' Midriff Style, and Belt Style with it, continue exactly as Bodice Length
                    ' does after its ULength test, so neither Bodice Length nor Midriff Style is
                    ' offered again.
                    If udtCount.FDarts = True Then
                        gsCurrentNav = "Front Darts"
                    ElseIf udtCount.BDarts = True Then
                        gsCurrentNav = "Back Darts"
                    ElseIf udtCount.NumFTorsoDarts = True Then
                        gsCurrentNav = "Number Front Torso Darts"
                    ElseIf udtCount.NumBTorsoDarts = True Then
                        gsCurrentNav = "Number Back Torso Darts"
                    ElseIf udtCount.FWaistStyle = True Then
                        gsCurrentNav = "Front Waist Style"
                    ElseIf udtCount.BWaistStyle = True Then
                        gsCurrentNav = "Back Waist Style"
                    ElseIf udtCount.FNeck = True Then
                        gsCurrentNav = "Front Neckline"
                    ElseIf udtCount.BNeck = True Then
                        gsCurrentNav = "Back Neckline"
                    ElseIf udtCount.UClosure = True Then
                        gsCurrentNav = "Front Closure"
                    ElseIf udtCount.BClosure = True Then
                        gsCurrentNav = "Back Closure"
                    ElseIf udtCount.WaistFit = True Then
                        gsCurrentNav = "Waist Fit"
                    ElseIf udtStyleText.UStyle = "Dolman" Or udtStyleText.UStyle = "Kimono" Or udtStyleText.UStyle = "Peasant" Or udtStyleText.UStyle = "Warm Up" Then
                        gsCurrentNav = "Sleeve Length"
                    ElseIf udtCount.SleeveStyle = True Then
                        gsCurrentNav = "Sleeve Style"
                    ElseIf udtCount.CollarStyle = True Then
                        gsCurrentNav = "Collar Style"
                    ElseIf udtCount.LStyle = True Then
                        gsCurrentNav = "Dress Skirt Style"
                    ElseIf udtCount.HemlineSweep = True Then
                        gsCurrentNav = "Hemline Sweep"
                    ElseIf udtCount.NumFWaistDarts = True And udtStyle.HemlineSweep <> 2 And udtStyle.InsetPleats <> 2 Then
                        gsCurrentNav = "Number Front Waist Darts"
                    ElseIf udtCount.NumBWaistDarts = True And udtStyle.HemlineSweep <> 2 And udtStyle.InsetPleats <> 2 Then
                        gsCurrentNav = "Number Back Waist Darts"
                    ElseIf udtCount.HemShape = True Then
                        gsCurrentNav = "Hem Shape"
                    ElseIf udtCount.HemlineTreatment = True And udtStyle.HemShape = 1 Then
                        gsCurrentNav = "Hemline Treatment"
                    ElseIf udtCount.TrainStyle = True Then
                        gsCurrentNav = "Train Style"
                    ElseIf udtCount.Pleats = True Then
                        gsCurrentNav = "Pleats"
                    ElseIf udtCount.SkirtLenOption = True Then
                        gsCurrentNav = "Skirt Length"
                    Else
                        gsCurrentNav = "Integrated Pocket"
                        navNext.Enabled = False
                    End If

                ' Strapless skips the dart, neckline, sleeve and collar steps. When
                ' udtCount.ULength is False but udtStyle.ULength is 2, Midriff Style is reached
                ' without showing Bodice Length.
                Case "Strapless Styleline"
                    ' Bodice Length is tried first. If it is shown, leaving it goes through the
                    ' Bodice Length Case, which tests the dart, neckline, sleeve and collar flags
                    ' again; the same holds for Midriff Style and the waist style steps. Example:
                    ' FWaistStyle True with the ULength flag False shows Front Waist Style, and
                    ' the next call can show Front Neckline if FNeck is True.
                    If udtCount.ULength = True Then
                        gsCurrentNav = "Bodice Length"
                    ElseIf udtStyle.ULength = 2 Then
                        gsCurrentNav = "Midriff Style"
                    ElseIf udtCount.FWaistStyle = True Then
                        gsCurrentNav = "Front Waist Style"
                    ElseIf udtCount.BWaistStyle = True Then
                        gsCurrentNav = "Back Waist Style"
                    ElseIf udtCount.UClosure = True Then
                        ' The closure steps are still tested on this path, unlike the neckline
                        ' steps.
                        gsCurrentNav = "Front Closure"
                    ElseIf udtCount.BClosure = True Then
                        gsCurrentNav = "Back Closure"
                    ElseIf udtCount.WaistFit = True Then
                        gsCurrentNav = "Waist Fit"
                    ElseIf udtCount.LStyle = True Then
                        ' After Waist Fit this chain goes straight to the skirt; no sleeve or
                        ' collar test appears in this Case.
                        gsCurrentNav = "Dress Skirt Style"
                    ElseIf udtCount.HemlineSweep = True Then
                        gsCurrentNav = "Hemline Sweep"
                    ElseIf udtCount.NumFWaistDarts = True And udtStyle.HemlineSweep <> 2 And udtStyle.InsetPleats <> 2 Then
                        gsCurrentNav = "Number Front Waist Darts"
                    ElseIf udtCount.NumBWaistDarts = True And udtStyle.HemlineSweep <> 2 And udtStyle.InsetPleats <> 2 Then
                        gsCurrentNav = "Number Back Waist Darts"
                    ElseIf udtCount.HemShape = True Then
                        gsCurrentNav = "Hem Shape"
                    ElseIf udtCount.HemlineTreatment = True And udtStyle.HemShape = 1 Then
                        gsCurrentNav = "Hemline Treatment"
                    ElseIf udtCount.TrainStyle = True Then
                        gsCurrentNav = "Train Style"
                    ElseIf udtCount.Pleats = True Then
                        gsCurrentNav = "Pleats"
                    ElseIf udtCount.SkirtLenOption = True Then
                        gsCurrentNav = "Skirt Length"
                    Else
                        gsCurrentNav = "Integrated Pocket"
                        navNext.Enabled = False
                    End If

                ' Every chain runs all the way to the pocket step, so the final Else always ends
                ' the sequence. Unlike the Style chain, the Front Darts and Back Darts
                ' chains include Front and Back Waist Style.
                Case "Front Darts"
                    ' Each linear Case starts with the test after its own step, so the step being
                    ' left is never chosen again. Example: BDarts False and NumFTorsoDarts True
                    ' shows Number Front Torso Darts next.
                    If udtCount.BDarts = True Then
                        gsCurrentNav = "Back Darts"
                    ElseIf udtCount.NumFTorsoDarts = True Then
                        gsCurrentNav = "Number Front Torso Darts"
                    ElseIf udtCount.NumBTorsoDarts = True Then
                        gsCurrentNav = "Number Back Torso Darts"
                    ElseIf udtCount.FWaistStyle = True Then
                        ' The waist style steps sit between the torso dart counts and the
                        ' necklines.
                        gsCurrentNav = "Front Waist Style"
                    ElseIf udtCount.BWaistStyle = True Then
                        gsCurrentNav = "Back Waist Style"
                    ElseIf udtCount.FNeck = True Then
                        gsCurrentNav = "Front Neckline"
                    ElseIf udtCount.BNeck = True Then
                        gsCurrentNav = "Back Neckline"
                    ElseIf udtCount.UClosure = True Then
                        gsCurrentNav = "Front Closure"
                    ElseIf udtCount.BClosure = True Then
                        gsCurrentNav = "Back Closure"
                    ElseIf udtCount.WaistFit = True Then
                        gsCurrentNav = "Waist Fit"
                    ElseIf udtStyleText.UStyle = "Dolman" Or udtStyleText.UStyle = "Kimono" Or udtStyleText.UStyle = "Peasant" Or udtStyleText.UStyle = "Warm Up" Then
                        gsCurrentNav = "Sleeve Length"
                    ElseIf udtCount.SleeveStyle = True Then
                        gsCurrentNav = "Sleeve Style"
                    ElseIf udtCount.CollarStyle = True Then
                        gsCurrentNav = "Collar Style"
                    ElseIf udtCount.LStyle = True Then
                        gsCurrentNav = "Dress Skirt Style"
                    ElseIf udtCount.HemlineSweep = True Then
                        gsCurrentNav = "Hemline Sweep"
                    ElseIf udtCount.NumFWaistDarts = True And udtStyle.HemlineSweep <> 2 And udtStyle.InsetPleats <> 2 Then
                        gsCurrentNav = "Number Front Waist Darts"
                    ElseIf udtCount.NumBWaistDarts = True And udtStyle.HemlineSweep <> 2 And udtStyle.InsetPleats <> 2 Then
                        gsCurrentNav = "Number Back Waist Darts"
                    ElseIf udtCount.HemShape = True Then
                        gsCurrentNav = "Hem Shape"
                    ElseIf udtCount.HemlineTreatment = True And udtStyle.HemShape = 1 Then
                        gsCurrentNav = "Hemline Treatment"
                    ElseIf udtCount.TrainStyle = True Then
                        gsCurrentNav = "Train Style"
                    ElseIf udtCount.Pleats = True Then
                        gsCurrentNav = "Pleats"
                    ElseIf udtCount.SkirtLenOption = True Then
                        gsCurrentNav = "Skirt Length"
                    Else
                        gsCurrentNav = "Integrated Pocket"
                        navNext.Enabled = False
                    End If

                Case "Back Darts"
                    ' Back Darts skips the BDarts test and starts at the torso dart counts. With
                    ' both counts False and FWaistStyle True, it shows Front Waist Style.
                    If udtCount.NumFTorsoDarts = True Then
                        gsCurrentNav = "Number Front Torso Darts"
                    ElseIf udtCount.NumBTorsoDarts = True Then
                        gsCurrentNav = "Number Back Torso Darts"
                    ElseIf udtCount.FWaistStyle = True Then
                        gsCurrentNav = "Front Waist Style"
                    ElseIf udtCount.BWaistStyle = True Then
                        gsCurrentNav = "Back Waist Style"
                    ElseIf udtCount.FNeck = True Then
                        gsCurrentNav = "Front Neckline"
                    ElseIf udtCount.BNeck = True Then
                        gsCurrentNav = "Back Neckline"
                    ElseIf udtCount.UClosure = True Then
                        gsCurrentNav = "Front Closure"
                    ElseIf udtCount.BClosure = True Then
                        gsCurrentNav = "Back Closure"
                    ElseIf udtCount.WaistFit = True Then
                        gsCurrentNav = "Waist Fit"
                    ElseIf udtStyleText.UStyle = "Dolman" Or udtStyleText.UStyle = "Kimono" Or udtStyleText.UStyle = "Peasant" Or udtStyleText.UStyle = "Warm Up" Then
                        gsCurrentNav = "Sleeve Length"
                    ElseIf udtCount.SleeveStyle = True Then
                        gsCurrentNav = "Sleeve Style"
                    ElseIf udtCount.CollarStyle = True Then
                        gsCurrentNav = "Collar Style"
                    ElseIf udtCount.LStyle = True Then
                        gsCurrentNav = "Dress Skirt Style"
                    ElseIf udtCount.HemlineSweep = True Then
                        gsCurrentNav = "Hemline Sweep"
                    ElseIf udtCount.NumFWaistDarts = True And udtStyle.HemlineSweep <> 2 And udtStyle.InsetPleats <> 2 Then
                        gsCurrentNav = "Number Front Waist Darts"
                    ElseIf udtCount.NumBWaistDarts = True And udtStyle.HemlineSweep <> 2 And udtStyle.InsetPleats <> 2 Then
                        gsCurrentNav = "Number Back Waist Darts"
                    ElseIf udtCount.HemShape = True Then
                        gsCurrentNav = "Hem Shape"
                    ElseIf udtCount.HemlineTreatment = True And udtStyle.HemShape = 1 Then
                        gsCurrentNav = "Hemline Treatment"
                    ElseIf udtCount.TrainStyle = True Then
                        gsCurrentNav = "Train Style"
                    ElseIf udtCount.Pleats = True Then
                        gsCurrentNav = "Pleats"
                    ElseIf udtCount.SkirtLenOption = True Then
                        gsCurrentNav = "Skirt Length"
                    Else
                        gsCurrentNav = "Integrated Pocket"
                        navNext.Enabled = False
                    End If

                ' Reached from any chain whose NumFTorsoDarts flag was True, once the flags tested
                ' before it in that chain were False.
                Case "Number Front Torso Darts"
                    ' The front count continues at the back count. If NumBTorsoDarts is False, the
                    ' waist styles are the next candidates.
                    If udtCount.NumBTorsoDarts = True Then
                        gsCurrentNav = "Number Back Torso Darts"
                    ElseIf udtCount.FWaistStyle = True Then
                        gsCurrentNav = "Front Waist Style"
                    ElseIf udtCount.BWaistStyle = True Then
                        gsCurrentNav = "Back Waist Style"
                    ElseIf udtCount.FNeck = True Then
                        gsCurrentNav = "Front Neckline"
                    ElseIf udtCount.BNeck = True Then
                        gsCurrentNav = "Back Neckline"
                    ElseIf udtCount.UClosure = True Then
                        gsCurrentNav = "Front Closure"
                    ElseIf udtCount.BClosure = True Then
                        gsCurrentNav = "Back Closure"
                    ElseIf udtCount.WaistFit = True Then
                        gsCurrentNav = "Waist Fit"
                    ElseIf udtStyleText.UStyle = "Dolman" Or udtStyleText.UStyle = "Kimono" Or udtStyleText.UStyle = "Peasant" Or udtStyleText.UStyle = "Warm Up" Then
                        gsCurrentNav = "Sleeve Length"
                    ElseIf udtCount.SleeveStyle = True Then
                        gsCurrentNav = "Sleeve Style"
                    ElseIf udtCount.CollarStyle = True Then
                        gsCurrentNav = "Collar Style"
                    ElseIf udtCount.LStyle = True Then
                        gsCurrentNav = "Dress Skirt Style"
                    ElseIf udtCount.HemlineSweep = True Then
                        gsCurrentNav = "Hemline Sweep"
                    ElseIf udtCount.NumFWaistDarts = True And udtStyle.HemlineSweep <> 2 And udtStyle.InsetPleats <> 2 Then
                        gsCurrentNav = "Number Front Waist Darts"
                    ElseIf udtCount.NumBWaistDarts = True And udtStyle.HemlineSweep <> 2 And udtStyle.InsetPleats <> 2 Then
                        gsCurrentNav = "Number Back Waist Darts"
                    ElseIf udtCount.HemShape = True Then
                        gsCurrentNav = "Hem Shape"
                    ElseIf udtCount.HemlineTreatment = True And udtStyle.HemShape = 1 Then
                        gsCurrentNav = "Hemline Treatment"
                    ElseIf udtCount.TrainStyle = True Then
                        gsCurrentNav = "Train Style"
                    ElseIf udtCount.Pleats = True Then
                        gsCurrentNav = "Pleats"
                    ElseIf udtCount.SkirtLenOption = True Then
                        gsCurrentNav = "Skirt Length"
                    Else
                        gsCurrentNav = "Integrated Pocket"
                        navNext.Enabled = False
                    End If

                Case "Number Back Torso Darts"
                    ' From the back torso count the order goes to the waist styles, then the
                    ' necklines. Example: FWaistStyle and BWaistStyle False with FNeck True shows
                    ' Front Neckline.
                    If udtCount.FWaistStyle = True Then
                        gsCurrentNav = "Front Waist Style"
                    ElseIf udtCount.BWaistStyle = True Then
                        gsCurrentNav = "Back Waist Style"
                    ElseIf udtCount.FNeck = True Then
                        gsCurrentNav = "Front Neckline"
                    ElseIf udtCount.BNeck = True Then
                        gsCurrentNav = "Back Neckline"
                    ElseIf udtCount.UClosure = True Then
                        gsCurrentNav = "Front Closure"
                    ElseIf udtCount.BClosure = True Then
                        gsCurrentNav = "Back Closure"
                    ElseIf udtCount.WaistFit = True Then
                        gsCurrentNav = "Waist Fit"
                    ElseIf udtStyleText.UStyle = "Dolman" Or udtStyleText.UStyle = "Kimono" Or udtStyleText.UStyle = "Peasant" Or udtStyleText.UStyle = "Warm Up" Then
                        gsCurrentNav = "Sleeve Length"
                    ElseIf udtCount.SleeveStyle = True Then
                        gsCurrentNav = "Sleeve Style"
                    ElseIf udtCount.CollarStyle = True Then
                        gsCurrentNav = "Collar Style"
                    ElseIf udtCount.LStyle = True Then
                        gsCurrentNav = "Dress Skirt Style"
                    ElseIf udtCount.HemlineSweep = True Then
                        gsCurrentNav = "Hemline Sweep"
                    ElseIf udtCount.NumFWaistDarts = True And udtStyle.HemlineSweep <> 2 And udtStyle.InsetPleats <> 2 Then
                        gsCurrentNav = "Number Front Waist Darts"
                    ElseIf udtCount.NumBWaistDarts = True And udtStyle.HemlineSweep <> 2 And udtStyle.InsetPleats <> 2 Then
                        gsCurrentNav = "Number Back Waist Darts"
                    ElseIf udtCount.HemShape = True Then
                        gsCurrentNav = "Hem Shape"
                    ElseIf udtCount.HemlineTreatment = True And udtStyle.HemShape = 1 Then
                        gsCurrentNav = "Hemline Treatment"
                    ElseIf udtCount.TrainStyle = True Then
                        gsCurrentNav = "Train Style"
                    ElseIf udtCount.Pleats = True Then
                        gsCurrentNav = "Pleats"
                    ElseIf udtCount.SkirtLenOption = True Then
                        gsCurrentNav = "Skirt Length"
                    Else
                        gsCurrentNav = "Integrated Pocket"
                        navNext.Enabled = False
                    End If

                ' Front Waist Style and Back Waist Style share the same successors: neckline,
                ' closure, fit, sleeve, collar, then the skirt steps.
                Case "Front Waist Style"
                    ' Back Waist Style is not tested here. It is therefore shown only on paths
                    ' where FWaistStyle was False when an earlier step was left. From Front Waist
                    ' Style the next candidate is Front Neckline, even if BWaistStyle is True.
                    If udtCount.FNeck = True Then
                        gsCurrentNav = "Front Neckline"
                    ElseIf udtCount.BNeck = True Then
                        gsCurrentNav = "Back Neckline"
                    ElseIf udtCount.UClosure = True Then
                        gsCurrentNav = "Front Closure"
                    ElseIf udtCount.BClosure = True Then
                        gsCurrentNav = "Back Closure"
                    ElseIf udtCount.WaistFit = True Then
                        gsCurrentNav = "Waist Fit"
                    ElseIf udtStyleText.UStyle = "Dolman" Or udtStyleText.UStyle = "Kimono" Or udtStyleText.UStyle = "Peasant" Or udtStyleText.UStyle = "Warm Up" Then
                        gsCurrentNav = "Sleeve Length"
                    ElseIf udtCount.SleeveStyle = True Then
                        gsCurrentNav = "Sleeve Style"
                    ElseIf udtCount.CollarStyle = True Then
                        gsCurrentNav = "Collar Style"
                    ElseIf udtCount.LStyle = True Then
                        gsCurrentNav = "Dress Skirt Style"
                    ElseIf udtCount.HemlineSweep = True Then
                        gsCurrentNav = "Hemline Sweep"
                    ElseIf udtCount.NumFWaistDarts = True And udtStyle.HemlineSweep <> 2 And udtStyle.InsetPleats <> 2 Then
                        gsCurrentNav = "Number Front Waist Darts"
                    ElseIf udtCount.NumBWaistDarts = True And udtStyle.HemlineSweep <> 2 And udtStyle.InsetPleats <> 2 Then
                        gsCurrentNav = "Number Back Waist Darts"
                    ElseIf udtCount.HemShape = True Then
                        gsCurrentNav = "Hem Shape"
                    ElseIf udtCount.HemlineTreatment = True And udtStyle.HemShape = 1 Then
                        gsCurrentNav = "Hemline Treatment"
                    ElseIf udtCount.TrainStyle = True Then
                        gsCurrentNav = "Train Style"
                    ElseIf udtCount.Pleats = True Then
                        gsCurrentNav = "Pleats"
                    ElseIf udtCount.SkirtLenOption = True Then
                        gsCurrentNav = "Skirt Length"
                    Else
                        gsCurrentNav = "Integrated Pocket"
                        navNext.Enabled = False
                    End If

                Case "Back Waist Style"
                    ' Same chain as Front Waist Style, with the neckline flags first.
                    If udtCount.FNeck = True Then
                        gsCurrentNav = "Front Neckline"
                    ElseIf udtCount.BNeck = True Then
                        gsCurrentNav = "Back Neckline"
                    ElseIf udtCount.UClosure = True Then
                        gsCurrentNav = "Front Closure"
                    ElseIf udtCount.BClosure = True Then
                        gsCurrentNav = "Back Closure"
                    ElseIf udtCount.WaistFit = True Then
                        gsCurrentNav = "Waist Fit"
                    ElseIf udtStyleText.UStyle = "Dolman" Or udtStyleText.UStyle = "Kimono" Or udtStyleText.UStyle = "Peasant" Or udtStyleText.UStyle = "Warm Up" Then
                        gsCurrentNav = "Sleeve Length"
                    ElseIf udtCount.SleeveStyle = True Then
                        gsCurrentNav = "Sleeve Style"
                    ElseIf udtCount.CollarStyle = True Then
                        gsCurrentNav = "Collar Style"
                    ElseIf udtCount.LStyle = True Then
                        gsCurrentNav = "Dress Skirt Style"
                    ElseIf udtCount.HemlineSweep = True Then
                        gsCurrentNav = "Hemline Sweep"
                    ElseIf udtCount.NumFWaistDarts = True And udtStyle.HemlineSweep <> 2 And udtStyle.InsetPleats <> 2 Then
                        gsCurrentNav = "Number Front Waist Darts"
                    ElseIf udtCount.NumBWaistDarts = True And udtStyle.HemlineSweep <> 2 And udtStyle.InsetPleats <> 2 Then
                        gsCurrentNav = "Number Back Waist Darts"
                    ElseIf udtCount.HemShape = True Then
                        gsCurrentNav = "Hem Shape"
                    ElseIf udtCount.HemlineTreatment = True And udtStyle.HemShape = 1 Then
                        gsCurrentNav = "Hemline Treatment"
                    ElseIf udtCount.TrainStyle = True Then
                        gsCurrentNav = "Train Style"
                    ElseIf udtCount.Pleats = True Then
                        gsCurrentNav = "Pleats"
                    ElseIf udtCount.SkirtLenOption = True Then
                        gsCurrentNav = "Skirt Length"
                    Else
                        gsCurrentNav = "Integrated Pocket"
                        navNext.Enabled = False
                    End If

                Case "Front Neckline"
                    ' Front Neckline passes on to Back Neckline only when BNeck is True; otherwise
                    ' the closures are tried.
                    If udtCount.BNeck = True Then
                        gsCurrentNav = "Back Neckline"
                    ElseIf udtCount.UClosure = True Then
                        gsCurrentNav = "Front Closure"
                    ElseIf udtCount.BClosure = True Then
                        gsCurrentNav = "Back Closure"
                    ElseIf udtCount.WaistFit = True Then
                        gsCurrentNav = "Waist Fit"
                    ElseIf udtStyleText.UStyle = "Dolman" Or udtStyleText.UStyle = "Kimono" Or udtStyleText.UStyle = "Peasant" Or udtStyleText.UStyle = "Warm Up" Then
                        gsCurrentNav = "Sleeve Length"
                    ElseIf udtCount.SleeveStyle = True Then
                        gsCurrentNav = "Sleeve Style"
                    ElseIf udtCount.CollarStyle = True Then
                        gsCurrentNav = "Collar Style"
                    ElseIf udtCount.LStyle = True Then
                        gsCurrentNav = "Dress Skirt Style"
                    ElseIf udtCount.HemlineSweep = True Then
                        gsCurrentNav = "Hemline Sweep"
                    ElseIf udtCount.NumFWaistDarts = True And udtStyle.HemlineSweep <> 2 And udtStyle.InsetPleats <> 2 Then
                        gsCurrentNav = "Number Front Waist Darts"
                    ElseIf udtCount.NumBWaistDarts = True And udtStyle.HemlineSweep <> 2 And udtStyle.InsetPleats <> 2 Then
                        gsCurrentNav = "Number Back Waist Darts"
                    ElseIf udtCount.HemShape = True Then
                        gsCurrentNav = "Hem Shape"
                    ElseIf udtCount.HemlineTreatment = True And udtStyle.HemShape = 1 Then
                        gsCurrentNav = "Hemline Treatment"
                    ElseIf udtCount.TrainStyle = True Then
                        gsCurrentNav = "Train Style"
                    ElseIf udtCount.Pleats = True Then
                        gsCurrentNav = "Pleats"
                    ElseIf udtCount.SkirtLenOption = True Then
                        gsCurrentNav = "Skirt Length"
                    Else
                        gsCurrentNav = "Integrated Pocket"
                        navNext.Enabled = False
                    End If

                Case "Back Neckline"
                    ' From Back Neckline the closures come first, then Waist Fit and the sleeve
                    ' rule.
                    If udtCount.UClosure = True Then
                        gsCurrentNav = "Front Closure"
                    ElseIf udtCount.BClosure = True Then
                        gsCurrentNav = "Back Closure"
                    ElseIf udtCount.WaistFit = True Then
                        gsCurrentNav = "Waist Fit"
                    ElseIf udtStyleText.UStyle = "Dolman" Or udtStyleText.UStyle = "Kimono" Or udtStyleText.UStyle = "Peasant" Or udtStyleText.UStyle = "Warm Up" Then
                        gsCurrentNav = "Sleeve Length"
                    ElseIf udtCount.SleeveStyle = True Then
                        gsCurrentNav = "Sleeve Style"
                    ElseIf udtCount.CollarStyle = True Then
                        gsCurrentNav = "Collar Style"
                    ElseIf udtCount.LStyle = True Then
                        gsCurrentNav = "Dress Skirt Style"
                    ElseIf udtCount.HemlineSweep = True Then
                        gsCurrentNav = "Hemline Sweep"
                    ElseIf udtCount.NumFWaistDarts = True And udtStyle.HemlineSweep <> 2 And udtStyle.InsetPleats <> 2 Then
                        gsCurrentNav = "Number Front Waist Darts"
                    ElseIf udtCount.NumBWaistDarts = True And udtStyle.HemlineSweep <> 2 And udtStyle.InsetPleats <> 2 Then
                        gsCurrentNav = "Number Back Waist Darts"
                    ElseIf udtCount.HemShape = True Then
                        gsCurrentNav = "Hem Shape"
                    ElseIf udtCount.HemlineTreatment = True And udtStyle.HemShape = 1 Then
                        gsCurrentNav = "Hemline Treatment"
                    ElseIf udtCount.TrainStyle = True Then
                        gsCurrentNav = "Train Style"
                    ElseIf udtCount.Pleats = True Then
                        gsCurrentNav = "Pleats"
                    ElseIf udtCount.SkirtLenOption = True Then
                        gsCurrentNav = "Skirt Length"
                    Else
                        gsCurrentNav = "Integrated Pocket"
                        navNext.Enabled = False
                    End If

                Case "Front Closure"
                    ' Front Closure tests only BClosure before moving on to Waist Fit.
                    If udtCount.BClosure = True Then
                        gsCurrentNav = "Back Closure"
                    ElseIf udtCount.WaistFit = True Then
                        gsCurrentNav = "Waist Fit"
                    ElseIf udtStyleText.UStyle = "Dolman" Or udtStyleText.UStyle = "Kimono" Or udtStyleText.UStyle = "Peasant" Or udtStyleText.UStyle = "Warm Up" Then
                        gsCurrentNav = "Sleeve Length"
                    ElseIf udtCount.SleeveStyle = True Then
                        gsCurrentNav = "Sleeve Style"
                    ElseIf udtCount.CollarStyle = True Then
                        gsCurrentNav = "Collar Style"
                    ElseIf udtCount.LStyle = True Then
                        gsCurrentNav = "Dress Skirt Style"
                    ElseIf udtCount.HemlineSweep = True Then
                        gsCurrentNav = "Hemline Sweep"
                    ElseIf udtCount.NumFWaistDarts = True And udtStyle.HemlineSweep <> 2 And udtStyle.InsetPleats <> 2 Then
                        gsCurrentNav = "Number Front Waist Darts"
                    ElseIf udtCount.NumBWaistDarts = True And udtStyle.HemlineSweep <> 2 And udtStyle.InsetPleats <> 2 Then
                        gsCurrentNav = "Number Back Waist Darts"
                    ElseIf udtCount.HemShape = True Then
                        gsCurrentNav = "Hem Shape"
                    ElseIf udtCount.HemlineTreatment = True And udtStyle.HemShape = 1 Then
                        gsCurrentNav = "Hemline Treatment"
                    ElseIf udtCount.TrainStyle = True Then
                        gsCurrentNav = "Train Style"
                    ElseIf udtCount.Pleats = True Then
                        gsCurrentNav = "Pleats"
                    ElseIf udtCount.SkirtLenOption = True Then
                        gsCurrentNav = "Skirt Length"
                    Else
                        gsCurrentNav = "Integrated Pocket"
                        navNext.Enabled = False
                    End If

                Case "Back Closure"
                    ' After Back Closure, only Waist Fit stands before the sleeve steps.
                    If udtCount.WaistFit = True Then
                        gsCurrentNav = "Waist Fit"
                    ElseIf udtStyleText.UStyle = "Dolman" Or udtStyleText.UStyle = "Kimono" Or udtStyleText.UStyle = "Peasant" Or udtStyleText.UStyle = "Warm Up" Then
                        gsCurrentNav = "Sleeve Length"
                    ElseIf udtCount.SleeveStyle = True Then
                        gsCurrentNav = "Sleeve Style"
                    ElseIf udtCount.CollarStyle = True Then
                        gsCurrentNav = "Collar Style"
                    ElseIf udtCount.LStyle = True Then
                        gsCurrentNav = "Dress Skirt Style"
                    ElseIf udtCount.HemlineSweep = True Then
                        gsCurrentNav = "Hemline Sweep"
                    ElseIf udtCount.NumFWaistDarts = True And udtStyle.HemlineSweep <> 2 And udtStyle.InsetPleats <> 2 Then
                        gsCurrentNav = "Number Front Waist Darts"
                    ElseIf udtCount.NumBWaistDarts = True And udtStyle.HemlineSweep <> 2 And udtStyle.InsetPleats <> 2 Then
                        gsCurrentNav = "Number Back Waist Darts"
                    ElseIf udtCount.HemShape = True Then
                        gsCurrentNav = "Hem Shape"
                    ElseIf udtCount.HemlineTreatment = True And udtStyle.HemShape = 1 Then
                        gsCurrentNav = "Hemline Treatment"
                    ElseIf udtCount.TrainStyle = True Then
                        gsCurrentNav = "Train Style"
                    ElseIf udtCount.Pleats = True Then
                        gsCurrentNav = "Pleats"
                    ElseIf udtCount.SkirtLenOption = True Then
                        gsCurrentNav = "Skirt Length"
                    Else
                        gsCurrentNav = "Integrated Pocket"
                        navNext.Enabled = False
                    End If

                Case "Waist Fit"
                    ' The sleeve-length style rule comes before the SleeveStyle flag. For UStyle
                    ' "Warm Up", Sleeve Length is next whatever SleeveStyle holds. Other styles go
                    ' to Sleeve Style only if it is True, and otherwise to Collar Style or the
                    ' skirt.
                    If udtStyleText.UStyle = "Dolman" Or udtStyleText.UStyle = "Kimono" Or udtStyleText.UStyle = "Peasant" Or udtStyleText.UStyle = "Warm Up" Then
                        gsCurrentNav = "Sleeve Length"
                    ElseIf udtCount.SleeveStyle = True Then
                        gsCurrentNav = "Sleeve Style"
                    ElseIf udtCount.CollarStyle = True Then
                        gsCurrentNav = "Collar Style"
                    ElseIf udtCount.LStyle = True Then
                        gsCurrentNav = "Dress Skirt Style"
                    ElseIf udtCount.HemlineSweep = True Then
                        gsCurrentNav = "Hemline Sweep"
                    ElseIf udtCount.NumFWaistDarts = True And udtStyle.HemlineSweep <> 2 And udtStyle.InsetPleats <> 2 Then
                        gsCurrentNav = "Number Front Waist Darts"
                    ElseIf udtCount.NumBWaistDarts = True And udtStyle.HemlineSweep <> 2 And udtStyle.InsetPleats <> 2 Then
                        gsCurrentNav = "Number Back Waist Darts"
                    ElseIf udtCount.HemShape = True Then
                        gsCurrentNav = "Hem Shape"
                    ElseIf udtCount.HemlineTreatment = True And udtStyle.HemShape = 1 Then
                        gsCurrentNav = "Hemline Treatment"
                    ElseIf udtCount.TrainStyle = True Then
                        gsCurrentNav = "Train Style"
                    ElseIf udtCount.Pleats = True Then
                        gsCurrentNav = "Pleats"
                    ElseIf udtCount.SkirtLenOption = True Then
                        gsCurrentNav = "Skirt Length"
                    Else
                        gsCurrentNav = "Integrated Pocket"
                        navNext.Enabled = False
                    End If

                Case "Sleeve Style"
                    ' From the sleeve steps on, the collar sub-steps are tested one by one.
                    ' Example: CollarStyle False and CollarRollType True shows Collar Roll Type
                    ' here, whereas the bodice chains above would go on to Dress Skirt Style.
                    If udtCount.SleeveLenOption = True Then
                        ' From Sleeve Style, Sleeve Length is offered only through the
                        ' SleeveLenOption flag; the style-text rule used in the bodice chains is
                        ' not tested here.
                        gsCurrentNav = "Sleeve Length"
                    ElseIf udtCount.SleeveHemShape = True Then
                        gsCurrentNav = "Sleeve Hemline Shape"
                    ElseIf udtCount.SleeveCuff = True Then
                        gsCurrentNav = "Sleeve Cuff"
                    ElseIf udtCount.SleevePlacket = True Then
                        gsCurrentNav = "Sleeve Placket"
                    ElseIf udtCount.CollarStyle = True Then
                        gsCurrentNav = "Collar Style"
                    ElseIf udtCount.CollarRollType = True Then
                        gsCurrentNav = "Collar Roll Type"
                    ElseIf udtCount.CollarShawlType = True Then
                        gsCurrentNav = "Shawl Collar Style"
                    ElseIf udtCount.CollarLapelStyle = True Then
                        gsCurrentNav = "Lapel Style"
                    ElseIf udtCount.LStyle = True Then
                        gsCurrentNav = "Dress Skirt Style"
                    ElseIf udtCount.HemlineSweep = True Then
                        gsCurrentNav = "Hemline Sweep"
                    ElseIf udtCount.NumFWaistDarts = True And udtStyle.HemlineSweep <> 2 And udtStyle.InsetPleats <> 2 Then
                        gsCurrentNav = "Number Front Waist Darts"
                    ElseIf udtCount.NumBWaistDarts = True And udtStyle.HemlineSweep <> 2 And udtStyle.InsetPleats <> 2 Then
                        gsCurrentNav = "Number Back Waist Darts"
                    ElseIf udtCount.HemShape = True Then
                        gsCurrentNav = "Hem Shape"
                    ElseIf udtCount.HemlineTreatment = True And udtStyle.HemShape = 1 Then
                        gsCurrentNav = "Hemline Treatment"
                    ElseIf udtCount.TrainStyle = True Then
                        gsCurrentNav = "Train Style"
                    ElseIf udtCount.Pleats = True Then
                        gsCurrentNav = "Pleats"
                    ElseIf udtCount.SkirtLenOption = True Then
                        gsCurrentNav = "Skirt Length"
                    Else
                        gsCurrentNav = "Integrated Pocket"
                        navNext.Enabled = False
                    End If

                ' Reached either from Sleeve Style through SleeveLenOption or directly through the
                ' style rule after Waist Fit; both paths continue with this same chain.
                Case "Sleeve Length"
                    ' The sleeve hem, cuff and placket flags are tried in that order, then the
                    ' collar steps.
                    If udtCount.SleeveHemShape = True Then
                        gsCurrentNav = "Sleeve Hemline Shape"
                    ElseIf udtCount.SleeveCuff = True Then
                        gsCurrentNav = "Sleeve Cuff"
                    ElseIf udtCount.SleevePlacket = True Then
                        gsCurrentNav = "Sleeve Placket"
                    ElseIf udtCount.CollarStyle = True Then
                        gsCurrentNav = "Collar Style"
                    ElseIf udtCount.CollarRollType = True Then
                        gsCurrentNav = "Collar Roll Type"
                    ElseIf udtCount.CollarShawlType = True Then
                        gsCurrentNav = "Shawl Collar Style"
                    ElseIf udtCount.CollarLapelStyle = True Then
                        gsCurrentNav = "Lapel Style"
                    ElseIf udtCount.LStyle = True Then
                        gsCurrentNav = "Dress Skirt Style"
                    ElseIf udtCount.HemlineSweep = True Then
                        gsCurrentNav = "Hemline Sweep"
                    ElseIf udtCount.NumFWaistDarts = True And udtStyle.HemlineSweep <> 2 And udtStyle.InsetPleats <> 2 Then
                        gsCurrentNav = "Number Front Waist Darts"
                    ElseIf udtCount.NumBWaistDarts = True And udtStyle.HemlineSweep <> 2 And udtStyle.InsetPleats <> 2 Then
                        gsCurrentNav = "Number Back Waist Darts"
                    ElseIf udtCount.HemShape = True Then
                        gsCurrentNav = "Hem Shape"
                    ElseIf udtCount.HemlineTreatment = True And udtStyle.HemShape = 1 Then
                        gsCurrentNav = "Hemline Treatment"
                    ElseIf udtCount.TrainStyle = True Then
                        gsCurrentNav = "Train Style"
                    ElseIf udtCount.Pleats = True Then
                        gsCurrentNav = "Pleats"
                    ElseIf udtCount.SkirtLenOption = True Then
                        gsCurrentNav = "Skirt Length"
                    Else
                        gsCurrentNav = "Integrated Pocket"
                        navNext.Enabled = False
                    End If

                Case "Sleeve Hemline Shape"
                    ' Sleeve Hemline Shape continues at the cuff; from there the order matches
                    ' Sleeve Length.
                    If udtCount.SleeveCuff = True Then
                        gsCurrentNav = "Sleeve Cuff"
                    ElseIf udtCount.SleevePlacket = True Then
                        gsCurrentNav = "Sleeve Placket"
                    ElseIf udtCount.CollarStyle = True Then
                        gsCurrentNav = "Collar Style"
                    ElseIf udtCount.CollarRollType = True Then
                        gsCurrentNav = "Collar Roll Type"
                    ElseIf udtCount.CollarShawlType = True Then
                        gsCurrentNav = "Shawl Collar Style"
                    ElseIf udtCount.CollarLapelStyle = True Then
                        gsCurrentNav = "Lapel Style"
                    ElseIf udtCount.LStyle = True Then
                        gsCurrentNav = "Dress Skirt Style"
                    ElseIf udtCount.HemlineSweep = True Then
                        gsCurrentNav = "Hemline Sweep"
                    ElseIf udtCount.NumFWaistDarts = True And udtStyle.HemlineSweep <> 2 And udtStyle.InsetPleats <> 2 Then
                        gsCurrentNav = "Number Front Waist Darts"
                    ElseIf udtCount.NumBWaistDarts = True And udtStyle.HemlineSweep <> 2 And udtStyle.InsetPleats <> 2 Then
                        gsCurrentNav = "Number Back Waist Darts"
                    ElseIf udtCount.HemShape = True Then
                        gsCurrentNav = "Hem Shape"
                    ElseIf udtCount.HemlineTreatment = True And udtStyle.HemShape = 1 Then
                        gsCurrentNav = "Hemline Treatment"
                    ElseIf udtCount.TrainStyle = True Then
                        gsCurrentNav = "Train Style"
                    ElseIf udtCount.Pleats = True Then
                        gsCurrentNav = "Pleats"
                    ElseIf udtCount.SkirtLenOption = True Then
                        gsCurrentNav = "Skirt Length"
                    Else
                        gsCurrentNav = "Integrated Pocket"
                        navNext.Enabled = False
                    End If

                Case "Sleeve Cuff"
                    ' After Sleeve Cuff, only the placket remains before the collar steps.
                    If udtCount.SleevePlacket = True Then
                        gsCurrentNav = "Sleeve Placket"
                    ElseIf udtCount.CollarStyle = True Then
                        gsCurrentNav = "Collar Style"
                    ElseIf udtCount.CollarRollType = True Then
                        gsCurrentNav = "Collar Roll Type"
                    ElseIf udtCount.CollarShawlType = True Then
                        gsCurrentNav = "Shawl Collar Style"
                    ElseIf udtCount.CollarLapelStyle = True Then
                        gsCurrentNav = "Lapel Style"
                    ElseIf udtCount.LStyle = True Then
                        gsCurrentNav = "Dress Skirt Style"
                    ElseIf udtCount.HemlineSweep = True Then
                        gsCurrentNav = "Hemline Sweep"
                    ElseIf udtCount.NumFWaistDarts = True And udtStyle.HemlineSweep <> 2 And udtStyle.InsetPleats <> 2 Then
                        gsCurrentNav = "Number Front Waist Darts"
                    ElseIf udtCount.NumBWaistDarts = True And udtStyle.HemlineSweep <> 2 And udtStyle.InsetPleats <> 2 Then
                        gsCurrentNav = "Number Back Waist Darts"
                    ElseIf udtCount.HemShape = True Then
                        gsCurrentNav = "Hem Shape"
                    ElseIf udtCount.HemlineTreatment = True And udtStyle.HemShape = 1 Then
                        gsCurrentNav = "Hemline Treatment"
                    ElseIf udtCount.TrainStyle = True Then
                        gsCurrentNav = "Train Style"
                    ElseIf udtCount.Pleats = True Then
                        gsCurrentNav = "Pleats"
                    ElseIf udtCount.SkirtLenOption = True Then
                        gsCurrentNav = "Skirt Length"
                    Else
                        gsCurrentNav = "Integrated Pocket"
                        navNext.Enabled = False
                    End If

                Case "Sleeve Placket"
                    ' Sleeve Placket is the last sleeve step, and the collar flags follow in
                    ' order.
                    If udtCount.CollarStyle = True Then
                        gsCurrentNav = "Collar Style"
                    ElseIf udtCount.CollarRollType = True Then
                        gsCurrentNav = "Collar Roll Type"
                    ElseIf udtCount.CollarShawlType = True Then
                        gsCurrentNav = "Shawl Collar Style"
                    ElseIf udtCount.CollarLapelStyle = True Then
                        gsCurrentNav = "Lapel Style"
                    ElseIf udtCount.LStyle = True Then
                        gsCurrentNav = "Dress Skirt Style"
                    ElseIf udtCount.HemlineSweep = True Then
                        gsCurrentNav = "Hemline Sweep"
                    ElseIf udtCount.NumFWaistDarts = True And udtStyle.HemlineSweep <> 2 And udtStyle.InsetPleats <> 2 Then
                        gsCurrentNav = "Number Front Waist Darts"
                    ElseIf udtCount.NumBWaistDarts = True And udtStyle.HemlineSweep <> 2 And udtStyle.InsetPleats <> 2 Then
                        gsCurrentNav = "Number Back Waist Darts"
                    ElseIf udtCount.HemShape = True Then
                        gsCurrentNav = "Hem Shape"
                    ElseIf udtCount.HemlineTreatment = True And udtStyle.HemShape = 1 Then
                        gsCurrentNav = "Hemline Treatment"
                    ElseIf udtCount.TrainStyle = True Then
                        gsCurrentNav = "Train Style"
                    ElseIf udtCount.Pleats = True Then
                        gsCurrentNav = "Pleats"
                    ElseIf udtCount.SkirtLenOption = True Then
                        gsCurrentNav = "Skirt Length"
                    Else
                        gsCurrentNav = "Integrated Pocket"
                        navNext.Enabled = False
                    End If


                ' Reached from any chain whose CollarStyle flag was True, once the flags tested
                ' before it in that chain were False.
                Case "Collar Style"
                    ' After Collar Style, the roll, shawl and lapel steps are offered by their own
                    ' flags. Collar Roll Type then leads to shawl or lapel before the skirt steps.
                    If udtCount.CollarRollType = True Then
                        gsCurrentNav = "Collar Roll Type"
                    ElseIf udtCount.CollarShawlType = True Then
                        gsCurrentNav = "Shawl Collar Style"
                    ElseIf udtCount.CollarLapelStyle = True Then
                        gsCurrentNav = "Lapel Style"
                    ElseIf udtCount.LStyle = True Then
                        ' With none of the three collar sub-flags True, the skirt sequence starts
                        ' here.
                        gsCurrentNav = "Dress Skirt Style"
                    ElseIf udtCount.HemlineSweep = True Then
                        gsCurrentNav = "Hemline Sweep"
                    ElseIf udtCount.NumFWaistDarts = True And udtStyle.HemlineSweep <> 2 And udtStyle.InsetPleats <> 2 Then
                        gsCurrentNav = "Number Front Waist Darts"
                    ElseIf udtCount.NumBWaistDarts = True And udtStyle.HemlineSweep <> 2 And udtStyle.InsetPleats <> 2 Then
                        gsCurrentNav = "Number Back Waist Darts"
                    ElseIf udtCount.HemShape = True Then
                        gsCurrentNav = "Hem Shape"
                    ElseIf udtCount.HemlineTreatment = True And udtStyle.HemShape = 1 Then
                        gsCurrentNav = "Hemline Treatment"
                    ElseIf udtCount.TrainStyle = True Then
                        gsCurrentNav = "Train Style"
                    ElseIf udtCount.Pleats = True Then
                        gsCurrentNav = "Pleats"
                    ElseIf udtCount.SkirtLenOption = True Then
                        gsCurrentNav = "Skirt Length"
                    Else
                        gsCurrentNav = "Integrated Pocket"
                        navNext.Enabled = False
                    End If

                Case "Collar Roll Type"
                    ' If neither shawl nor lapel applies, this Case continues to the skirt steps,
                    ' as Collar Style does.
                    If udtCount.CollarShawlType = True Then
                        gsCurrentNav = "Shawl Collar Style"
                    ElseIf udtCount.CollarLapelStyle = True Then
                        gsCurrentNav = "Lapel Style"
                    ElseIf udtCount.LStyle = True Then
                        gsCurrentNav = "Dress Skirt Style"
                    ElseIf udtCount.HemlineSweep = True Then
                        gsCurrentNav = "Hemline Sweep"
                    ElseIf udtCount.NumFWaistDarts = True And udtStyle.HemlineSweep <> 2 And udtStyle.InsetPleats <> 2 Then
                        gsCurrentNav = "Number Front Waist Darts"
                    ElseIf udtCount.NumBWaistDarts = True And udtStyle.HemlineSweep <> 2 And udtStyle.InsetPleats <> 2 Then
                        gsCurrentNav = "Number Back Waist Darts"
                    ElseIf udtCount.HemShape = True Then
                        gsCurrentNav = "Hem Shape"
                    ElseIf udtCount.HemlineTreatment = True And udtStyle.HemShape = 1 Then
                        gsCurrentNav = "Hemline Treatment"
                    ElseIf udtCount.TrainStyle = True Then
                        gsCurrentNav = "Train Style"
                    ElseIf udtCount.Pleats = True Then
                        gsCurrentNav = "Pleats"
                    ElseIf udtCount.SkirtLenOption = True Then
                        gsCurrentNav = "Skirt Length"
                    Else
                        gsCurrentNav = "Integrated Pocket"
                        navNext.Enabled = False
                    End If

                Case "Shawl Collar Style", "Lapel Style"
                    If udtCount.LStyle = True Then
                        ' Shawl Collar Style and Lapel Style share one Case, so leaving Shawl
                        ' Collar Style never offers Lapel Style, even with CollarLapelStyle True.
                        ' Both go on to the skirt sequence.
                        gsCurrentNav = "Dress Skirt Style"
                    ElseIf udtCount.HemlineSweep = True Then
                        gsCurrentNav = "Hemline Sweep"
                    ElseIf udtCount.NumFWaistDarts = True And udtStyle.HemlineSweep <> 2 And udtStyle.InsetPleats <> 2 Then
                        gsCurrentNav = "Number Front Waist Darts"
                    ElseIf udtCount.NumBWaistDarts = True And udtStyle.HemlineSweep <> 2 And udtStyle.InsetPleats <> 2 Then
                        gsCurrentNav = "Number Back Waist Darts"
                    ElseIf udtCount.HemShape = True Then
                        gsCurrentNav = "Hem Shape"
                    ElseIf udtCount.HemlineTreatment = True And udtStyle.HemShape = 1 Then
                        gsCurrentNav = "Hemline Treatment"
                    ElseIf udtCount.TrainStyle = True Then
                        gsCurrentNav = "Train Style"
                    ElseIf udtCount.Pleats = True Then
                        gsCurrentNav = "Pleats"
                    ElseIf udtCount.SkirtLenOption = True Then
                        gsCurrentNav = "Skirt Length"
                    Else
                        gsCurrentNav = "Integrated Pocket"
                        navNext.Enabled = False
                    End If

                ' Reached from any bodice, sleeve or collar step when the LStyle flag is True and
                ' no earlier test in that chain passed.
                Case "Dress Skirt Style"
                    ' The skirt style text, not a udtCount flag, picks at most one follow-up step.
                    ' Example: LStyle "Tiered" shows Number of Tiers even if HemlineSweep is True.
                    ' Any other text skips to the hem tests below.
                    If udtStyleText.LStyle = "Gored" Then
                        gsCurrentNav = "Number of Gores"
                    ElseIf udtStyleText.LStyle = "Yoked" Then
                        ' This branch is taken when the skirt style LStyle is "Yoked". It is
                        ' separate from UStyle "Yoked", which the Style Case uses to route to
                        ' Yokes.
                        gsCurrentNav = "Skirt Yoke Style"
                    ElseIf udtStyleText.LStyle = "Tiered" Then
                        gsCurrentNav = "Number of Tiers"
                    ElseIf udtStyleText.LStyle = "Chevron" Then
                        gsCurrentNav = "Number of Chevrons"
                    ElseIf udtStyleText.LStyle = "Flounced" Then
                        gsCurrentNav = "Number of Flounces"
                    ElseIf udtStyleText.LStyle = "Inset Hem" Then
                        gsCurrentNav = "Inset Hem Style"
                    ElseIf udtStyleText.LStyle = "Wrap" Then
                        gsCurrentNav = "Wrap Shape"
                    ElseIf udtCount.HemlineSweep = True Then
                        gsCurrentNav = "Hemline Sweep"
                    ElseIf udtCount.NumFWaistDarts = True And udtStyle.HemlineSweep <> 2 And udtStyle.InsetPleats <> 2 Then
                        gsCurrentNav = "Number Front Waist Darts"
                    ElseIf udtCount.NumBWaistDarts = True And udtStyle.HemlineSweep <> 2 And udtStyle.InsetPleats <> 2 Then
                        gsCurrentNav = "Number Back Waist Darts"
                    ElseIf udtCount.HemShape = True Then
                        gsCurrentNav = "Hem Shape"
                    ElseIf udtCount.HemlineTreatment = True And udtStyle.HemShape = 1 Then
                        gsCurrentNav = "Hemline Treatment"
                    ElseIf udtCount.TrainStyle = True Then
                        gsCurrentNav = "Train Style"
                    ElseIf udtCount.Pleats = True Then
                        gsCurrentNav = "Pleats"
                    ElseIf udtCount.SkirtLenOption = True Then
                        gsCurrentNav = "Skirt Length"
                    Else
                        gsCurrentNav = "Integrated Pocket"
                        navNext.Enabled = False
                    End If

                ' Wrap Shape, Number of Gores, Skirt Yoke Style, the three count steps and Inset
                ' Hem Style all continue with this same chain, starting at the HemlineSweep flag.
                Case "Wrap Shape"
                    If udtCount.HemlineSweep = True Then
                        gsCurrentNav = "Hemline Sweep"
                    ElseIf udtCount.NumFWaistDarts = True And udtStyle.HemlineSweep <> 2 And udtStyle.InsetPleats <> 2 Then
                        gsCurrentNav = "Number Front Waist Darts"
                    ElseIf udtCount.NumBWaistDarts = True And udtStyle.HemlineSweep <> 2 And udtStyle.InsetPleats <> 2 Then
                        gsCurrentNav = "Number Back Waist Darts"
                    ElseIf udtCount.HemShape = True Then
                        gsCurrentNav = "Hem Shape"
                    ElseIf udtCount.HemlineTreatment = True And udtStyle.HemShape = 1 Then
                        gsCurrentNav = "Hemline Treatment"
                    ElseIf udtCount.TrainStyle = True Then
                        gsCurrentNav = "Train Style"
                    ElseIf udtCount.Pleats = True Then
                        gsCurrentNav = "Pleats"
                    ElseIf udtCount.SkirtLenOption = True Then
                        gsCurrentNav = "Skirt Length"
                    Else
                        gsCurrentNav = "Integrated Pocket"
                        navNext.Enabled = False
                    End If

                Case "Number of Gores"
                    ' Gored skirts continue like every other skirt follow-up step.
                    If udtCount.HemlineSweep = True Then
                        gsCurrentNav = "Hemline Sweep"
                    ElseIf udtCount.NumFWaistDarts = True And udtStyle.HemlineSweep <> 2 And udtStyle.InsetPleats <> 2 Then
                        gsCurrentNav = "Number Front Waist Darts"
                    ElseIf udtCount.NumBWaistDarts = True And udtStyle.HemlineSweep <> 2 And udtStyle.InsetPleats <> 2 Then
                        gsCurrentNav = "Number Back Waist Darts"
                    ElseIf udtCount.HemShape = True Then
                        gsCurrentNav = "Hem Shape"
                    ElseIf udtCount.HemlineTreatment = True And udtStyle.HemShape = 1 Then
                        gsCurrentNav = "Hemline Treatment"
                    ElseIf udtCount.TrainStyle = True Then
                        gsCurrentNav = "Train Style"
                    ElseIf udtCount.Pleats = True Then
                        gsCurrentNav = "Pleats"
                    ElseIf udtCount.SkirtLenOption = True Then
                        gsCurrentNav = "Skirt Length"
                    Else
                        gsCurrentNav = "Integrated Pocket"
                        navNext.Enabled = False
                    End If

                Case "Skirt Yoke Style"
                    If udtCount.HemlineSweep = True Then
                        gsCurrentNav = "Hemline Sweep"
                    ElseIf udtCount.NumFWaistDarts = True And udtStyle.HemlineSweep <> 2 And udtStyle.InsetPleats <> 2 Then
                        gsCurrentNav = "Number Front Waist Darts"
                    ElseIf udtCount.NumBWaistDarts = True And udtStyle.HemlineSweep <> 2 And udtStyle.InsetPleats <> 2 Then
                        gsCurrentNav = "Number Back Waist Darts"
                    ElseIf udtCount.HemShape = True Then
                        gsCurrentNav = "Hem Shape"
                    ElseIf udtCount.HemlineTreatment = True And udtStyle.HemShape = 1 Then
                        gsCurrentNav = "Hemline Treatment"
                    ElseIf udtCount.TrainStyle = True Then
                        gsCurrentNav = "Train Style"
                    ElseIf udtCount.Pleats = True Then
                        gsCurrentNav = "Pleats"
                    ElseIf udtCount.SkirtLenOption = True Then
                        gsCurrentNav = "Skirt Length"
                    Else
                        gsCurrentNav = "Integrated Pocket"
                        navNext.Enabled = False
                    End If

                ' One Case covers the three count steps because they share their successors.
                Case "Number of Tiers", "Number of Flounces", "Number of Chevrons"
                    If udtCount.HemlineSweep = True Then
                        gsCurrentNav = "Hemline Sweep"
                    ElseIf udtCount.NumFWaistDarts = True And udtStyle.HemlineSweep <> 2 And udtStyle.InsetPleats <> 2 Then
                        gsCurrentNav = "Number Front Waist Darts"
                    ElseIf udtCount.NumBWaistDarts = True And udtStyle.HemlineSweep <> 2 And udtStyle.InsetPleats <> 2 Then
                        gsCurrentNav = "Number Back Waist Darts"
                    ElseIf udtCount.HemShape = True Then
                        gsCurrentNav = "Hem Shape"
                    ElseIf udtCount.HemlineTreatment = True And udtStyle.HemShape = 1 Then
                        gsCurrentNav = "Hemline Treatment"
                    ElseIf udtCount.TrainStyle = True Then
                        gsCurrentNav = "Train Style"
                    ElseIf udtCount.Pleats = True Then
                        gsCurrentNav = "Pleats"
                    ElseIf udtCount.SkirtLenOption = True Then
                        gsCurrentNav = "Skirt Length"
                    Else
                        gsCurrentNav = "Integrated Pocket"
                        navNext.Enabled = False
                    End If

                Case "Inset Hem Style"
                    ' Inset Hem Style also rejoins at Hemline Sweep.
                    If udtCount.HemlineSweep = True Then
                        gsCurrentNav = "Hemline Sweep"
                    ElseIf udtCount.NumFWaistDarts = True And udtStyle.HemlineSweep <> 2 And udtStyle.InsetPleats <> 2 Then
                        gsCurrentNav = "Number Front Waist Darts"
                    ElseIf udtCount.NumBWaistDarts = True And udtStyle.HemlineSweep <> 2 And udtStyle.InsetPleats <> 2 Then
                        gsCurrentNav = "Number Back Waist Darts"
                    ElseIf udtCount.HemShape = True Then
                        gsCurrentNav = "Hem Shape"
                    ElseIf udtCount.HemlineTreatment = True And udtStyle.HemShape = 1 Then
                        gsCurrentNav = "Hemline Treatment"
                    ElseIf udtCount.TrainStyle = True Then
                        gsCurrentNav = "Train Style"
                    ElseIf udtCount.Pleats = True Then
                        gsCurrentNav = "Pleats"
                    ElseIf udtCount.SkirtLenOption = True Then
                        gsCurrentNav = "Skirt Length"
                    Else
                        gsCurrentNav = "Integrated Pocket"
                        navNext.Enabled = False
                    End If

                ' Reached from any earlier step when the HemlineSweep flag is True, including
                ' every skirt follow-up step.
                Case "Hemline Sweep"
                    ' udtStyle.HemlineSweep is the sweep chosen on the step just left. Example:
                    ' choosing 2 there skips both waist dart counts, so with the HemShape flag
                    ' True the next step is Hem Shape.
                    If udtCount.NumFWaistDarts = True And udtStyle.HemlineSweep <> 2 And udtStyle.InsetPleats <> 2 Then
                        gsCurrentNav = "Number Front Waist Darts"
                    ElseIf udtCount.NumBWaistDarts = True And udtStyle.HemlineSweep <> 2 And udtStyle.InsetPleats <> 2 Then
                        gsCurrentNav = "Number Back Waist Darts"
                    ElseIf udtCount.HemShape = True Then
                        gsCurrentNav = "Hem Shape"
                    ElseIf udtCount.HemlineTreatment = True And udtStyle.HemShape = 1 Then
                        gsCurrentNav = "Hemline Treatment"
                    ElseIf udtCount.TrainStyle = True Then
                        gsCurrentNav = "Train Style"
                    ElseIf udtCount.Pleats = True Then
                        gsCurrentNav = "Pleats"
                    ElseIf udtCount.SkirtLenOption = True Then
                        gsCurrentNav = "Skirt Length"
                    Else
                        gsCurrentNav = "Integrated Pocket"
                        navNext.Enabled = False
                    End If

                Case "Number Front Waist Darts"
                    ' The back count is offered under the same udtStyle conditions as the front
                    ' count. It is skipped if either value is 2 at the time of this call.
                    If udtCount.NumBWaistDarts = True And udtStyle.HemlineSweep <> 2 And udtStyle.InsetPleats <> 2 Then
                        gsCurrentNav = "Number Back Waist Darts"
                    ElseIf udtCount.HemShape = True Then
                        gsCurrentNav = "Hem Shape"
                    ElseIf udtCount.HemlineTreatment = True And udtStyle.HemShape = 1 Then
                        gsCurrentNav = "Hemline Treatment"
                    ElseIf udtCount.TrainStyle = True Then
                        gsCurrentNav = "Train Style"
                    ElseIf udtCount.Pleats = True Then
                        gsCurrentNav = "Pleats"
                    ElseIf udtCount.SkirtLenOption = True Then
                        gsCurrentNav = "Skirt Length"
                    Else
                        gsCurrentNav = "Integrated Pocket"
                        navNext.Enabled = False
                    End If

                Case "Number Back Waist Darts"
                    ' After the back count come the hem steps.
                    If udtCount.HemShape = True Then
                        gsCurrentNav = "Hem Shape"
                    ElseIf udtCount.HemlineTreatment = True And udtStyle.HemShape = 1 Then
                        gsCurrentNav = "Hemline Treatment"
                    ElseIf udtCount.TrainStyle = True Then
                        gsCurrentNav = "Train Style"
                    ElseIf udtCount.Pleats = True Then
                        gsCurrentNav = "Pleats"
                    ElseIf udtCount.SkirtLenOption = True Then
                        gsCurrentNav = "Skirt Length"
                    Else
                        gsCurrentNav = "Integrated Pocket"
                        navNext.Enabled = False
                    End If

                Case "Hem Shape"
                    ' Hemline Treatment needs HemShape = 1, as chosen on the Hem Shape step just
                    ' left; any other shape skips to Train Style.
                    If udtCount.HemlineTreatment = True And udtStyle.HemShape = 1 Then
                        gsCurrentNav = "Hemline Treatment"
                    ElseIf udtCount.TrainStyle = True Then
                        gsCurrentNav = "Train Style"
                    ElseIf udtCount.Pleats = True Then
                        gsCurrentNav = "Pleats"
                    ElseIf udtCount.SkirtLenOption = True Then
                        gsCurrentNav = "Skirt Length"
                    Else
                        gsCurrentNav = "Integrated Pocket"
                        navNext.Enabled = False
                    End If

                Case "Hemline Treatment"
                    ' After Hemline Treatment, the remaining candidates are the train, pleats and
                    ' skirt length steps.
                    If udtCount.TrainStyle = True Then
                        gsCurrentNav = "Train Style"
                    ElseIf udtCount.Pleats = True Then
                        gsCurrentNav = "Pleats"
                    ElseIf udtCount.SkirtLenOption = True Then
                        gsCurrentNav = "Skirt Length"
                    Else
                        gsCurrentNav = "Integrated Pocket"
                        navNext.Enabled = False
                    End If

                Case "Train Style"

                    ' The chosen train value decides here, not a flag. Any udtStyle.TrainStyle
                    ' above 0 shows Train Waist, while 0 or below goes on to Pleats or later.
                    ' Train Waist is reached only from this branch.
                    If udtStyle.TrainStyle > 0 Then
                        gsCurrentNav = "Train Waist"
                    ElseIf udtCount.Pleats = True Then
                        gsCurrentNav = "Pleats"
                    ElseIf udtCount.SkirtLenOption = True Then
                        gsCurrentNav = "Skirt Length"
                    Else
                        gsCurrentNav = "Integrated Pocket"
                        navNext.Enabled = False
                    End If

                Case "Train Waist"
                    ' Train Waist continues where Train Style would have gone without a train.
                    If udtCount.Pleats = True Then
                        gsCurrentNav = "Pleats"
                    ElseIf udtCount.SkirtLenOption = True Then
                        gsCurrentNav = "Skirt Length"
                    Else
                        gsCurrentNav = "Integrated Pocket"
                        navNext.Enabled = False
                    End If

                Case "Pleats"
                    ' After Pleats, only Skirt Length remains before the pocket step.
                    If udtCount.SkirtLenOption = True Then
                        gsCurrentNav = "Skirt Length"
                    Else
                        gsCurrentNav = "Integrated Pocket"
                        navNext.Enabled = False
                    End If

                Case "Skirt Length"
                    ' Skirt Length has no condition to test: leaving it always ends at the pocket
                    ' step.
                    gsCurrentNav = "Integrated Pocket"
                    navNext.Enabled = False

                Case Else
                    ' Any name without its own Case ends here at the pocket step with navNext
                    ' disabled. That includes "Integrated Pocket" itself, "Peplum Style", "Center
                    ' Back Style" and an empty gsCurrentNav.
                    gsCurrentNav = "Integrated Pocket"
                    navNext.Enabled = False

            End Select

            ' Runs only when the Select completed without an exception. gsPreviousNav then holds
            ' the step just chosen, the same text as gsCurrentNav, not the step that was left.
            gsPreviousNav = gsCurrentNav
            ' Stores the chosen step in giNavigation at index giNavFlag. This method reads
            ' giNavFlag but never changes it, so the caller must set it first. An index outside
            ' giNavigation's range makes this store throw after gsPreviousNav has already been
            ' updated.
            giNavigation(giNavFlag) = gsPreviousNav

        Catch ex As Exception
            ' The error is reported with this method's name, obtained through reflection, and is
            ' not rethrown. gsCurrentNav keeps whatever value it had when the failure happened,
            ' which may already be the new step.
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try

    End Sub

End Module
