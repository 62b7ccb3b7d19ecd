' Advances a jumpsuit design wizard by one step: the step name held in gsCurrentNav is replaced by
' the name of the next step that applies to the current garment. Each case reads on/off members of
' udtCount, a few chosen values in udtStyle and the style text in udtStyleText. It tests later
' steps in a fixed order and takes the first one that applies, so steps that don't fit the garment
' are skipped. Every chain ends at "Integrated Pocket", where navNext is disabled. The step chosen
' is then copied to gsPreviousNav and stored in giNavigation at index giNavFlag, and any exception
' is caught and passed to GeneralError.
Option Explicit On
Partial Module modVELROVEXSetNavigationItems
    ''' <summary>
    ''' Takes no arguments and returns nothing; it works entirely on module-level state. On entry
    ''' gsCurrentNav must hold the exact name of the step being left, and on exit it holds the step
    ''' to show next. Names are compared as literal text, so a step renamed in one place but not in
    ''' the other no longer matches its case. It then falls through to Case Else, which jumps
    ''' straight to Integrated Pocket.
    ''' </summary>
    Friend Sub VELROVEXGetJumpsuitCurrentNavItem()
        ' The Try covers both the step choice and the two bookkeeping assignments at the end, so
        ' an exception in either part is reported through the Catch and is not rethrown from this
        ' method.
        Try
            ' Every case below is a prioritized list of later steps: the tests run top to bottom
            ' and the first true one wins, so the wizard's step order is simply the order of these
            ' tests. A new step is inserted by adding its test at the same position in every case
            ' that comes before it, and by giving it a case of its own that tests the steps after
            ' it.
            Select Case gsCurrentNav
                ' Style is the earliest step handled here; its successor depends first on the
                ' upper style text, and only ordinary styles go straight on to the shared detail
                ' sequence.
                Case "Style"
                    ' UStyle is matched as whole text: Yoked, Dolman, Kimono, Peplum and Strapless
                    ' each send the user to a dedicated bodice step, and every other value goes to
                    ' the shared sequence under Case Else.
                    Select Case udtStyleText.UStyle
                        Case "Yoked"
                            ' A yoked style always visits Yokes next without consulting any
                            ' udtCount member; the Yokes case then decides whether Yoke Seam
                            ' follows.
                            gsCurrentNav = "Yokes"
                        Case "Dolman", "Kimono"
                            ' Dolman and Kimono share one underarm step, entered without any
                            ' udtCount test.
                            gsCurrentNav = "Kimono/Dolman Underarm Style"
                        Case "Peplum"
                            ' Peplum is sent to its own step unconditionally, like the other named
                            ' styles in this inner Select.
                            gsCurrentNav = "Peplum Style"
                        Case "Strapless"
                            ' Strapless goes to its styleline step, whose case below continues
                            ' with a shorter list that leaves out the darts and necklines.
                            gsCurrentNav = "Strapless Styleline"
                        ' Any other style starts the shared sequence from the top: bodice length,
                        ' darts, torso dart counts, necklines, closures, sleeves, collar, then the
                        ' pant steps, hemline and pant length.
                        Case Else
                            ' Each udtCount member tested in these chains acts as a switch for its
                            ' step: when it is set the step applies to this garment and is chosen,
                            ' and when it is not the test falls through to the next step.
                            If udtCount.ULength Then
                                gsCurrentNav = "Bodice Length"
                            ElseIf udtCount.FDarts Then
                                ' FDarts and BDarts are tested separately, so a garment with only
                                ' back darts goes straight from here to Back Darts.
                                gsCurrentNav = "Front Darts"
                            ElseIf udtCount.BDarts Then
                                gsCurrentNav = "Back Darts"
                            ElseIf udtCount.NumFTorsoDarts Then
                                ' The torso dart count steps come after the dart steps, and each
                                ' is offered only when its own member is set, whatever FDarts and
                                ' BDarts hold.
                                gsCurrentNav = "Number Front Torso Darts"
                            ElseIf udtCount.NumBTorsoDarts Then
                                gsCurrentNav = "Number Back Torso Darts"
                            ElseIf udtCount.FNeck Then
                                ' Necklines follow the darts, front before back.
                                gsCurrentNav = "Front Neckline"
                            ElseIf udtCount.BNeck Then
                                gsCurrentNav = "Back Neckline"
                            ElseIf udtCount.UClosure Then
                                ' Closures follow the necklines; with UClosure off and BClosure
                                ' set, Back Closure is chosen directly.
                                gsCurrentNav = "Front Closure"
                            ElseIf udtCount.BClosure Then
                                gsCurrentNav = "Back Closure"
                            ElseIf udtStyleText.UStyle = "Dolman" Or udtStyleText.UStyle = "Kimono" Or udtStyleText.UStyle = "Peasant" Or udtStyleText.UStyle = "Warm Up" Then
                                gsCurrentNav = "Sleeve Length"
                            ElseIf udtCount.SleeveStyle Then
                                gsCurrentNav = "Sleeve Style"
                            ElseIf udtCount.CollarStyle Then
                                gsCurrentNav = "Collar Style"
                            ElseIf udtCount.LStyle Then
                                ' Pant Style comes after the collar; from here on every chain
                                ' carries the same pant tail, shortened to the steps after the one
                                ' it stands on.
                                gsCurrentNav = "Jumpsuit Pant Style"
                            ElseIf udtCount.PantLegStyle And udtStyleText.LStyle <> "Culottes" Then
                                ' Visual Basic's And does not short-circuit, so both sides are
                                ' evaluated, and the comparison binds tighter than And. With
                                ' LStyle set to Culottes, this test and the two waist-dart tests
                                ' below all fail whatever their members hold. A culottes jumpsuit
                                ' therefore goes straight to the Hemline or Pant Length test.
                                gsCurrentNav = "Jumpsuit Pant Leg Style"
                            ElseIf udtCount.NumFWaistDarts And udtStyleText.LStyle <> "Culottes" Then
                                ' Front waist darts come before back waist darts and carry the
                                ' same Culottes exclusion.
                                gsCurrentNav = "Number Front Waist Darts"
                            ElseIf udtCount.NumBWaistDarts And udtStyleText.LStyle <> "Culottes" Then
                                gsCurrentNav = "Number Back Waist Darts"
                            ElseIf udtCount.PantsHemline Then
                                ' PantsHemline is tested without the Culottes exclusion, so
                                ' culottes still reach Hemline when that member is set.
                                gsCurrentNav = "Hemline"
                            ElseIf udtCount.PantLenOption Then
                                gsCurrentNav = "Pant Length"
                            Else
                                ' Integrated Pocket is the terminal step of every chain: it is
                                ' chosen when no later test succeeds, so it is reached even when
                                ' every udtCount member is off.
                                gsCurrentNav = "Integrated Pocket"
                                ' In this method navNext is only disabled, always together with
                                ' Integrated Pocket; nothing here sets it back to True.
                                navNext.Enabled = False
                            End If
                    End Select
                ' Yokes is the step that follows Yoked; its chain is the general one, headed by a
                ' Yoke Seam test.
                Case "Yokes"
                    If udtStyle.FYoke Or udtStyle.BYoke Then
                        ' Yoke Seam depends on udtStyle, the chosen yoke settings, rather than on
                        ' a udtCount member: either a front or a back yoke is enough, and Or
                        ' evaluates both sides. With neither yoke chosen the seam step is skipped
                        ' and the user continues at Bodice Length, as a plain style would after
                        ' Style.
                        gsCurrentNav = "Yoke Seam"
                    ElseIf udtCount.ULength Then
                        gsCurrentNav = "Bodice Length"
                    ElseIf udtCount.FDarts Then
                        gsCurrentNav = "Front Darts"
                    ElseIf udtCount.BDarts Then
                        gsCurrentNav = "Back Darts"
                    ElseIf udtCount.NumFTorsoDarts Then
                        gsCurrentNav = "Number Front Torso Darts"
                    ElseIf udtCount.NumBTorsoDarts Then
                        gsCurrentNav = "Number Back Torso Darts"
                    ElseIf udtCount.FNeck Then
                        gsCurrentNav = "Front Neckline"
                    ElseIf udtCount.BNeck Then
                        gsCurrentNav = "Back Neckline"
                    ElseIf udtCount.UClosure Then
                        gsCurrentNav = "Front Closure"
                    ElseIf udtCount.BClosure Then
                        gsCurrentNav = "Back Closure"
                    ElseIf udtCount.SleeveStyle Then
                        gsCurrentNav = "Sleeve Style"
                    ElseIf udtCount.CollarStyle Then
                        gsCurrentNav = "Collar Style"
                    ElseIf udtCount.LStyle Then
                        gsCurrentNav = "Jumpsuit Pant Style"
                    ElseIf udtCount.PantLegStyle And udtStyleText.LStyle <> "Culottes" Then
                        gsCurrentNav = "Jumpsuit Pant Leg Style"
                    ElseIf udtCount.NumFWaistDarts And udtStyleText.LStyle <> "Culottes" Then
                        gsCurrentNav = "Number Front Waist Darts"
                    ElseIf udtCount.NumBWaistDarts And udtStyleText.LStyle <> "Culottes" Then
                        gsCurrentNav = "Number Back Waist Darts"
                    ElseIf udtCount.PantsHemline Then
                        gsCurrentNav = "Hemline"
                    ElseIf udtCount.PantLenOption Then
                        gsCurrentNav = "Pant Length"
                    Else
                        gsCurrentNav = "Integrated Pocket"
                        navNext.Enabled = False
                    End If
                Case "Yoke Seam"
                    ' Yoke Seam resumes at Bodice Length, so yoked garments rejoin the shared
                    ' sequence here with no further yoke step.
                    If udtCount.ULength Then
                        gsCurrentNav = "Bodice Length"
                    ElseIf udtCount.FDarts Then
                        gsCurrentNav = "Front Darts"
                    ElseIf udtCount.BDarts Then
                        gsCurrentNav = "Back Darts"
                    ElseIf udtCount.NumFTorsoDarts Then
                        gsCurrentNav = "Number Front Torso Darts"
                    ElseIf udtCount.NumBTorsoDarts Then
                        gsCurrentNav = "Number Back Torso Darts"
                    ElseIf udtCount.FNeck Then
                        gsCurrentNav = "Front Neckline"
                    ElseIf udtCount.BNeck Then
                        gsCurrentNav = "Back Neckline"
                    ElseIf udtCount.UClosure Then
                        gsCurrentNav = "Front Closure"
                    ElseIf udtCount.BClosure Then
                        gsCurrentNav = "Back Closure"
                    ElseIf udtCount.SleeveStyle Then
                        gsCurrentNav = "Sleeve Style"
                    ElseIf udtCount.CollarStyle Then
                        gsCurrentNav = "Collar Style"
                    ElseIf udtCount.LStyle Then
                        gsCurrentNav = "Jumpsuit Pant Style"
                    ElseIf udtCount.PantLegStyle And udtStyleText.LStyle <> "Culottes" Then
                        gsCurrentNav = "Jumpsuit Pant Leg Style"
                    ElseIf udtCount.NumFWaistDarts And udtStyleText.LStyle <> "Culottes" Then
                        gsCurrentNav = "Number Front Waist Darts"
                    ElseIf udtCount.NumBWaistDarts And udtStyleText.LStyle <> "Culottes" Then
                        gsCurrentNav = "Number Back Waist Darts"
                    ElseIf udtCount.PantsHemline Then
                        gsCurrentNav = "Hemline"
                    ElseIf udtCount.PantLenOption Then
                        gsCurrentNav = "Pant Length"
                    Else
                        gsCurrentNav = "Integrated Pocket"
                        navNext.Enabled = False
                    End If
                ' The underarm step resumes at Bodice Length. Unlike the Yokes and Yoke Seam chains,
                ' it keeps the style-name Sleeve Length test between Back Closure and Sleeve Style.
                Case "Kimono/Dolman Underarm Style"
                    If udtCount.ULength Then
                        ' Trace: with UStyle Dolman and udtCount.ULength set, the calls go from
                        ' Style to Kimono/Dolman Underarm Style and then to Bodice Length.
                        gsCurrentNav = "Bodice Length"
                    ElseIf udtCount.FDarts Then
                        gsCurrentNav = "Front Darts"
                    ElseIf udtCount.BDarts Then
                        gsCurrentNav = "Back Darts"
                    ElseIf udtCount.NumFTorsoDarts Then
                        gsCurrentNav = "Number Front Torso Darts"
                    ElseIf udtCount.NumBTorsoDarts Then
                        gsCurrentNav = "Number Back Torso Darts"
                    ElseIf udtCount.FNeck Then
                        gsCurrentNav = "Front Neckline"
                    ElseIf udtCount.BNeck Then
                        gsCurrentNav = "Back Neckline"
                    ElseIf udtCount.UClosure Then
                        gsCurrentNav = "Front Closure"
                    ElseIf udtCount.BClosure Then
                        gsCurrentNav = "Back Closure"
                    ElseIf udtStyleText.UStyle = "Dolman" Or udtStyleText.UStyle = "Kimono" Or udtStyleText.UStyle = "Peasant" Or udtStyleText.UStyle = "Warm Up" Then
                        ' A garment that reached the underarm step from Style has UStyle Dolman or
                        ' Kimono. Unless that text has changed since, this test succeeds once the
                        ' earlier members are all off, and the SleeveStyle test below is not
                        ' reached from this case.
                        gsCurrentNav = "Sleeve Length"
                    ElseIf udtCount.SleeveStyle Then
                        gsCurrentNav = "Sleeve Style"
                    ElseIf udtCount.CollarStyle Then
                        gsCurrentNav = "Collar Style"
                    ElseIf udtCount.LStyle Then
                        gsCurrentNav = "Jumpsuit Pant Style"
                    ElseIf udtCount.PantLegStyle And udtStyleText.LStyle <> "Culottes" Then
                        gsCurrentNav = "Jumpsuit Pant Leg Style"
                    ElseIf udtCount.NumFWaistDarts And udtStyleText.LStyle <> "Culottes" Then
                        gsCurrentNav = "Number Front Waist Darts"
                    ElseIf udtCount.NumBWaistDarts And udtStyleText.LStyle <> "Culottes" Then
                        gsCurrentNav = "Number Back Waist Darts"
                    ElseIf udtCount.PantsHemline Then
                        gsCurrentNav = "Hemline"
                    ElseIf udtCount.PantLenOption Then
                        gsCurrentNav = "Pant Length"
                    Else
                        gsCurrentNav = "Integrated Pocket"
                        navNext.Enabled = False
                    End If
                ' Bodice Length is reached only through a udtCount.ULength test; the value then
                ' chosen, udtStyle.ULength, decides between Midriff Style and the dart steps.
                Case "Bodice Length"
                    If udtStyle.ULength = 2 Then
                        ' Only the value 2 leads to Midriff Style. With udtStyle.ULength at 1, for
                        ' example, the test fails and the chain continues at Front Darts, or
                        ' further down when FDarts is not set.
                        gsCurrentNav = "Midriff Style"
                    ElseIf udtCount.FDarts Then
                        gsCurrentNav = "Front Darts"
                    ElseIf udtCount.BDarts Then
                        gsCurrentNav = "Back Darts"
                    ElseIf udtCount.NumFTorsoDarts Then
                        gsCurrentNav = "Number Front Torso Darts"
                    ElseIf udtCount.NumBTorsoDarts Then
                        gsCurrentNav = "Number Back Torso Darts"
                    ElseIf udtCount.FNeck Then
                        gsCurrentNav = "Front Neckline"
                    ElseIf udtCount.BNeck Then
                        gsCurrentNav = "Back Neckline"
                    ElseIf udtCount.UClosure Then
                        gsCurrentNav = "Front Closure"
                    ElseIf udtCount.BClosure Then
                        gsCurrentNav = "Back Closure"
                    ElseIf udtStyleText.UStyle = "Dolman" Or udtStyleText.UStyle = "Kimono" Or udtStyleText.UStyle = "Peasant" Or udtStyleText.UStyle = "Warm Up" Then
                        gsCurrentNav = "Sleeve Length"
                    ElseIf udtCount.SleeveStyle Then
                        gsCurrentNav = "Sleeve Style"
                    ElseIf udtCount.CollarStyle Then
                        gsCurrentNav = "Collar Style"
                    ElseIf udtCount.LStyle Then
                        gsCurrentNav = "Jumpsuit Pant Style"
                    ElseIf udtCount.PantLegStyle And udtStyleText.LStyle <> "Culottes" Then
                        gsCurrentNav = "Jumpsuit Pant Leg Style"
                    ElseIf udtCount.NumFWaistDarts And udtStyleText.LStyle <> "Culottes" Then
                        gsCurrentNav = "Number Front Waist Darts"
                    ElseIf udtCount.NumBWaistDarts And udtStyleText.LStyle <> "Culottes" Then
                        gsCurrentNav = "Number Back Waist Darts"
                    ElseIf udtCount.PantsHemline Then
                        gsCurrentNav = "Hemline"
                    ElseIf udtCount.PantLenOption Then
                        gsCurrentNav = "Pant Length"
                    Else
                        gsCurrentNav = "Integrated Pocket"
                        navNext.Enabled = False
                    End If
                ' Midriff Style and Belt Style both resume at Front Darts, so they fill one slot
                ' between Bodice Length and the darts; this method never assigns Belt Style itself
                ' and only leaves it.
                Case "Midriff Style", "Belt Style"
                    If udtCount.FDarts Then
                        gsCurrentNav = "Front Darts"
                    ElseIf udtCount.BDarts Then
                        gsCurrentNav = "Back Darts"
                    ElseIf udtCount.NumFTorsoDarts Then
                        gsCurrentNav = "Number Front Torso Darts"
                    ElseIf udtCount.NumBTorsoDarts Then
                        gsCurrentNav = "Number Back Torso Darts"
                    ElseIf udtCount.FNeck Then
                        gsCurrentNav = "Front Neckline"
                    ElseIf udtCount.BNeck Then
                        gsCurrentNav = "Back Neckline"
                    ElseIf udtCount.UClosure Then
                        gsCurrentNav = "Front Closure"
                    ElseIf udtCount.BClosure Then
                        gsCurrentNav = "Back Closure"
                    ElseIf udtStyleText.UStyle = "Dolman" Or udtStyleText.UStyle = "Kimono" Or udtStyleText.UStyle = "Peasant" Or udtStyleText.UStyle = "Warm Up" Then
                        gsCurrentNav = "Sleeve Length"
                    ElseIf udtCount.SleeveStyle Then
                        gsCurrentNav = "Sleeve Style"
                    ElseIf udtCount.CollarStyle Then
                        gsCurrentNav = "Collar Style"
                    ElseIf udtCount.LStyle Then
                        gsCurrentNav = "Jumpsuit Pant Style"
                    ElseIf udtCount.PantLegStyle And udtStyleText.LStyle <> "Culottes" Then
                        gsCurrentNav = "Jumpsuit Pant Leg Style"
                    ElseIf udtCount.NumFWaistDarts And udtStyleText.LStyle <> "Culottes" Then
                        gsCurrentNav = "Number Front Waist Darts"
                    ElseIf udtCount.NumBWaistDarts And udtStyleText.LStyle <> "Culottes" Then
                        gsCurrentNav = "Number Back Waist Darts"
                    ElseIf udtCount.PantsHemline Then
                        gsCurrentNav = "Hemline"
                    ElseIf udtCount.PantLenOption Then
                        gsCurrentNav = "Pant Length"
                    Else
                        gsCurrentNav = "Integrated Pocket"
                        navNext.Enabled = False
                    End If
                ' The strapless chain leaves out the darts, torso dart counts, necklines and the
                ' style-name Sleeve Length test, and it can reach Midriff Style without visiting
                ' Bodice Length.
                Case "Strapless Styleline"
                    If udtCount.ULength Then
                        gsCurrentNav = "Bodice Length"
                    ElseIf udtStyle.ULength = 2 Then
                        ' Here udtStyle.ULength = 2 is checked directly, so Midriff Style is
                        ' reached even with udtCount.ULength off. Once Midriff Style or Bodice
                        ' Length is the current step, though, their own cases resume at Front
                        ' Darts, so the dart and neckline tests apply again from that point.
                        gsCurrentNav = "Midriff Style"
                    ElseIf udtCount.UClosure Then
                        gsCurrentNav = "Front Closure"
                    ElseIf udtCount.BClosure Then
                        gsCurrentNav = "Back Closure"
                    ElseIf udtCount.SleeveStyle Then
                        gsCurrentNav = "Sleeve Style"
                    ElseIf udtCount.CollarStyle Then
                        gsCurrentNav = "Collar Style"
                    ElseIf udtCount.LStyle Then
                        gsCurrentNav = "Jumpsuit Pant Style"
                    ElseIf udtCount.PantLegStyle And udtStyleText.LStyle <> "Culottes" Then
                        gsCurrentNav = "Jumpsuit Pant Leg Style"
                    ElseIf udtCount.NumFWaistDarts And udtStyleText.LStyle <> "Culottes" Then
                        gsCurrentNav = "Number Front Waist Darts"
                    ElseIf udtCount.NumBWaistDarts And udtStyleText.LStyle <> "Culottes" Then
                        gsCurrentNav = "Number Back Waist Darts"
                    ElseIf udtCount.PantsHemline Then
                        gsCurrentNav = "Hemline"
                    ElseIf udtCount.PantLenOption Then
                        gsCurrentNav = "Pant Length"
                    Else
                        gsCurrentNav = "Integrated Pocket"
                        navNext.Enabled = False
                    End If
                ' From Front Darts onward each case is the tail of the case before it: it starts
                ' at the step that follows it in the shared order, so moving one step means
                ' editing every case above it as well.
                Case "Front Darts"
                    If udtCount.BDarts Then
                        ' Back Darts, when set, always follows Front Darts; otherwise the torso
                        ' dart counts are tried next.
                        gsCurrentNav = "Back Darts"
                    ElseIf udtCount.NumFTorsoDarts Then
                        gsCurrentNav = "Number Front Torso Darts"
                    ElseIf udtCount.NumBTorsoDarts Then
                        gsCurrentNav = "Number Back Torso Darts"
                    ElseIf udtCount.FNeck Then
                        gsCurrentNav = "Front Neckline"
                    ElseIf udtCount.BNeck Then
                        gsCurrentNav = "Back Neckline"
                    ElseIf udtCount.UClosure Then
                        gsCurrentNav = "Front Closure"
                    ElseIf udtCount.BClosure Then
                        gsCurrentNav = "Back Closure"
                    ElseIf udtStyleText.UStyle = "Dolman" Or udtStyleText.UStyle = "Kimono" Or udtStyleText.UStyle = "Peasant" Or udtStyleText.UStyle = "Warm Up" Then
                        gsCurrentNav = "Sleeve Length"
                    ElseIf udtCount.SleeveStyle Then
                        gsCurrentNav = "Sleeve Style"
                    ElseIf udtCount.CollarStyle Then
                        gsCurrentNav = "Collar Style"
                    ElseIf udtCount.LStyle Then
                        gsCurrentNav = "Jumpsuit Pant Style"
                    ElseIf udtCount.PantLegStyle And udtStyleText.LStyle <> "Culottes" Then
                        gsCurrentNav = "Jumpsuit Pant Leg Style"
                    ElseIf udtCount.NumFWaistDarts And udtStyleText.LStyle <> "Culottes" Then
                        gsCurrentNav = "Number Front Waist Darts"
                    ElseIf udtCount.NumBWaistDarts And udtStyleText.LStyle <> "Culottes" Then
                        gsCurrentNav = "Number Back Waist Darts"
                    ElseIf udtCount.PantsHemline Then
                        gsCurrentNav = "Hemline"
                    ElseIf udtCount.PantLenOption Then
                        gsCurrentNav = "Pant Length"
                    Else
                        gsCurrentNav = "Integrated Pocket"
                        navNext.Enabled = False
                    End If
                Case "Back Darts"
                    ' Back Darts resumes at the torso dart counts, front before back, then the
                    ' necklines.
                    If udtCount.NumFTorsoDarts Then
                        gsCurrentNav = "Number Front Torso Darts"
                    ElseIf udtCount.NumBTorsoDarts Then
                        gsCurrentNav = "Number Back Torso Darts"
                    ElseIf udtCount.FNeck Then
                        gsCurrentNav = "Front Neckline"
                    ElseIf udtCount.BNeck Then
                        gsCurrentNav = "Back Neckline"
                    ElseIf udtCount.UClosure Then
                        gsCurrentNav = "Front Closure"
                    ElseIf udtCount.BClosure Then
                        gsCurrentNav = "Back Closure"
                    ElseIf udtStyleText.UStyle = "Dolman" Or udtStyleText.UStyle = "Kimono" Or udtStyleText.UStyle = "Peasant" Or udtStyleText.UStyle = "Warm Up" Then
                        gsCurrentNav = "Sleeve Length"
                    ElseIf udtCount.SleeveStyle Then
                        gsCurrentNav = "Sleeve Style"
                    ElseIf udtCount.CollarStyle Then
                        gsCurrentNav = "Collar Style"
                    ElseIf udtCount.LStyle Then
                        gsCurrentNav = "Jumpsuit Pant Style"
                    ElseIf udtCount.PantLegStyle And udtStyleText.LStyle <> "Culottes" Then
                        gsCurrentNav = "Jumpsuit Pant Leg Style"
                    ElseIf udtCount.NumFWaistDarts And udtStyleText.LStyle <> "Culottes" Then
                        gsCurrentNav = "Number Front Waist Darts"
                    ElseIf udtCount.NumBWaistDarts And udtStyleText.LStyle <> "Culottes" Then
                        gsCurrentNav = "Number Back Waist Darts"
                    ElseIf udtCount.PantsHemline Then
                        gsCurrentNav = "Hemline"
                    ElseIf udtCount.PantLenOption Then
                        gsCurrentNav = "Pant Length"
                    Else
                        gsCurrentNav = "Integrated Pocket"
                        navNext.Enabled = False
                    End If
                Case "Number Front Torso Darts"
                    ' The back torso dart count is the only dart step still left once the front
                    ' count has been shown.
                    If udtCount.NumBTorsoDarts Then
                        gsCurrentNav = "Number Back Torso Darts"
                    ElseIf udtCount.FNeck Then
                        gsCurrentNav = "Front Neckline"
                    ElseIf udtCount.BNeck Then
                        gsCurrentNav = "Back Neckline"
                    ElseIf udtCount.UClosure Then
                        gsCurrentNav = "Front Closure"
                    ElseIf udtCount.BClosure Then
                        gsCurrentNav = "Back Closure"
                    ElseIf udtStyleText.UStyle = "Dolman" Or udtStyleText.UStyle = "Kimono" Or udtStyleText.UStyle = "Peasant" Or udtStyleText.UStyle = "Warm Up" Then
                        gsCurrentNav = "Sleeve Length"
                    ElseIf udtCount.SleeveStyle Then
                        gsCurrentNav = "Sleeve Style"
                    ElseIf udtCount.CollarStyle Then
                        gsCurrentNav = "Collar Style"
                    ElseIf udtCount.LStyle Then
                        gsCurrentNav = "Jumpsuit Pant Style"
                    ElseIf udtCount.PantLegStyle And udtStyleText.LStyle <> "Culottes" Then
                        gsCurrentNav = "Jumpsuit Pant Leg Style"
                    ElseIf udtCount.NumFWaistDarts And udtStyleText.LStyle <> "Culottes" Then
                        gsCurrentNav = "Number Front Waist Darts"
                    ElseIf udtCount.NumBWaistDarts And udtStyleText.LStyle <> "Culottes" Then
                        gsCurrentNav = "Number Back Waist Darts"
                    ElseIf udtCount.PantsHemline Then
                        gsCurrentNav = "Hemline"
                    ElseIf udtCount.PantLenOption Then
                        gsCurrentNav = "Pant Length"
                    Else
                        gsCurrentNav = "Integrated Pocket"
                        navNext.Enabled = False
                    End If
                Case "Number Back Torso Darts"
                    If udtCount.FNeck Then
                        ' With the dart steps done, the necklines come next, then the closures.
                        gsCurrentNav = "Front Neckline"
                    ElseIf udtCount.BNeck Then
                        gsCurrentNav = "Back Neckline"
                    ElseIf udtCount.UClosure Then
                        gsCurrentNav = "Front Closure"
                    ElseIf udtCount.BClosure Then
                        gsCurrentNav = "Back Closure"
                    ElseIf udtStyleText.UStyle = "Dolman" Or udtStyleText.UStyle = "Kimono" Or udtStyleText.UStyle = "Peasant" Or udtStyleText.UStyle = "Warm Up" Then
                        gsCurrentNav = "Sleeve Length"
                    ElseIf udtCount.SleeveStyle Then
                        gsCurrentNav = "Sleeve Style"
                    ElseIf udtCount.CollarStyle Then
                        gsCurrentNav = "Collar Style"
                    ElseIf udtCount.LStyle Then
                        gsCurrentNav = "Jumpsuit Pant Style"
                    ElseIf udtCount.PantLegStyle And udtStyleText.LStyle <> "Culottes" Then
                        gsCurrentNav = "Jumpsuit Pant Leg Style"
                    ElseIf udtCount.NumFWaistDarts And udtStyleText.LStyle <> "Culottes" Then
                        gsCurrentNav = "Number Front Waist Darts"
                    ElseIf udtCount.NumBWaistDarts And udtStyleText.LStyle <> "Culottes" Then
                        gsCurrentNav = "Number Back Waist Darts"
                    ElseIf udtCount.PantsHemline Then
                        gsCurrentNav = "Hemline"
                    ElseIf udtCount.PantLenOption Then
                        gsCurrentNav = "Pant Length"
                    Else
                        gsCurrentNav = "Integrated Pocket"
                        navNext.Enabled = False
                    End If
                Case "Front Neckline"
                    If udtCount.BNeck Then
                        ' Front Neckline passes to Back Neckline when its member is set, and
                        ' otherwise on to the closures.
                        gsCurrentNav = "Back Neckline"
                    ElseIf udtCount.UClosure Then
                        gsCurrentNav = "Front Closure"
                    ElseIf udtCount.BClosure Then
                        gsCurrentNav = "Back Closure"
                    ElseIf udtStyleText.UStyle = "Dolman" Or udtStyleText.UStyle = "Kimono" Or udtStyleText.UStyle = "Peasant" Or udtStyleText.UStyle = "Warm Up" Then
                        gsCurrentNav = "Sleeve Length"
                    ElseIf udtCount.SleeveStyle Then
                        gsCurrentNav = "Sleeve Style"
                    ElseIf udtCount.CollarStyle Then
                        gsCurrentNav = "Collar Style"
                    ElseIf udtCount.LStyle Then
                        gsCurrentNav = "Jumpsuit Pant Style"
                    ElseIf udtCount.PantLegStyle And udtStyleText.LStyle <> "Culottes" Then
                        gsCurrentNav = "Jumpsuit Pant Leg Style"
                    ElseIf udtCount.NumFWaistDarts And udtStyleText.LStyle <> "Culottes" Then
                        gsCurrentNav = "Number Front Waist Darts"
                    ElseIf udtCount.NumBWaistDarts And udtStyleText.LStyle <> "Culottes" Then
                        gsCurrentNav = "Number Back Waist Darts"
                    ElseIf udtCount.PantsHemline Then
                        gsCurrentNav = "Hemline"
                    ElseIf udtCount.PantLenOption Then
                        gsCurrentNav = "Pant Length"
                    Else
                        gsCurrentNav = "Integrated Pocket"
                        navNext.Enabled = False
                    End If
                Case "Back Neckline"
                    ' This case starts the shared sequence at Front Closure.
                    If udtCount.UClosure Then
                        gsCurrentNav = "Front Closure"
                    ElseIf udtCount.BClosure Then
                        gsCurrentNav = "Back Closure"
                    ElseIf udtStyleText.UStyle = "Dolman" Or udtStyleText.UStyle = "Kimono" Or udtStyleText.UStyle = "Peasant" Or udtStyleText.UStyle = "Warm Up" Then
                        gsCurrentNav = "Sleeve Length"
                    ElseIf udtCount.SleeveStyle Then
                        gsCurrentNav = "Sleeve Style"
                    ElseIf udtCount.CollarStyle Then
                        gsCurrentNav = "Collar Style"
                    ElseIf udtCount.LStyle Then
                        gsCurrentNav = "Jumpsuit Pant Style"
                    ElseIf udtCount.PantLegStyle And udtStyleText.LStyle <> "Culottes" Then
                        gsCurrentNav = "Jumpsuit Pant Leg Style"
                    ElseIf udtCount.NumFWaistDarts And udtStyleText.LStyle <> "Culottes" Then
                        gsCurrentNav = "Number Front Waist Darts"
                    ElseIf udtCount.NumBWaistDarts And udtStyleText.LStyle <> "Culottes" Then
                        gsCurrentNav = "Number Back Waist Darts"
                    ElseIf udtCount.PantsHemline Then
                        gsCurrentNav = "Hemline"
                    ElseIf udtCount.PantLenOption Then
                        gsCurrentNav = "Pant Length"
                    Else
                        gsCurrentNav = "Integrated Pocket"
                        navNext.Enabled = False
                    End If
                Case "Front Closure"
                    If udtCount.BClosure Then
                        ' Front Closure moves on to Back Closure, then to the sleeve steps.
                        gsCurrentNav = "Back Closure"
                    ElseIf udtStyleText.UStyle = "Dolman" Or udtStyleText.UStyle = "Kimono" Or udtStyleText.UStyle = "Peasant" Or udtStyleText.UStyle = "Warm Up" Then
                        gsCurrentNav = "Sleeve Length"
                    ElseIf udtCount.SleeveStyle Then
                        gsCurrentNav = "Sleeve Style"
                    ElseIf udtCount.CollarStyle Then
                        gsCurrentNav = "Collar Style"
                    ElseIf udtCount.LStyle Then
                        gsCurrentNav = "Jumpsuit Pant Style"
                    ElseIf udtCount.PantLegStyle And udtStyleText.LStyle <> "Culottes" Then
                        gsCurrentNav = "Jumpsuit Pant Leg Style"
                    ElseIf udtCount.NumFWaistDarts And udtStyleText.LStyle <> "Culottes" Then
                        gsCurrentNav = "Number Front Waist Darts"
                    ElseIf udtCount.NumBWaistDarts And udtStyleText.LStyle <> "Culottes" Then
                        gsCurrentNav = "Number Back Waist Darts"
                    ElseIf udtCount.PantsHemline Then
                        gsCurrentNav = "Hemline"
                    ElseIf udtCount.PantLenOption Then
                        gsCurrentNav = "Pant Length"
                    Else
                        gsCurrentNav = "Integrated Pocket"
                        navNext.Enabled = False
                    End If
                Case "Back Closure"
                    ' The style-name test comes first here, before any udtCount member, so a
                    ' Peasant or Warm Up style always moves from Back Closure to Sleeve Length,
                    ' even when SleeveStyle is also set. Dolman and Kimono pass this test too,
                    ' because this case is not inside the inner UStyle Select of the Style case.
                    If udtStyleText.UStyle = "Dolman" Or udtStyleText.UStyle = "Kimono" Or udtStyleText.UStyle = "Peasant" Or udtStyleText.UStyle = "Warm Up" Then
                        gsCurrentNav = "Sleeve Length"
                    ElseIf udtCount.SleeveStyle Then
                        gsCurrentNav = "Sleeve Style"
                    ElseIf udtCount.CollarStyle Then
                        gsCurrentNav = "Collar Style"
                    ElseIf udtCount.LStyle Then
                        gsCurrentNav = "Jumpsuit Pant Style"
                    ElseIf udtCount.PantLegStyle And udtStyleText.LStyle <> "Culottes" Then
                        gsCurrentNav = "Jumpsuit Pant Leg Style"
                    ElseIf udtCount.NumFWaistDarts And udtStyleText.LStyle <> "Culottes" Then
                        gsCurrentNav = "Number Front Waist Darts"
                    ElseIf udtCount.NumBWaistDarts And udtStyleText.LStyle <> "Culottes" Then
                        gsCurrentNav = "Number Back Waist Darts"
                    ElseIf udtCount.PantsHemline Then
                        gsCurrentNav = "Hemline"
                    ElseIf udtCount.PantLenOption Then
                        gsCurrentNav = "Pant Length"
                    Else
                        gsCurrentNav = "Integrated Pocket"
                        navNext.Enabled = False
                    End If
                ' Sleeve Style opens the longer sleeve and collar list. After the sleeve detail
                ' members come CollarStyle and then the collar detail members CollarRollType,
                ' CollarShawlType and CollarLapelStyle, which the earlier chains don't test.
                Case "Sleeve Style"
                    If udtCount.SleeveLenOption Then
                        ' Here Sleeve Length is chosen by the SleeveLenOption member, whereas the
                        ' earlier chains choose it by style name; either way the Sleeve Length
                        ' case continues with the hemline shape.
                        gsCurrentNav = "Sleeve Length"
                    ElseIf udtCount.SleeveHemShape Then
                        gsCurrentNav = "Sleeve Hemline Shape"
                    ElseIf udtCount.SleeveCuff Then
                        gsCurrentNav = "Sleeve Cuff"
                    ElseIf udtCount.SleevePlacket Then
                        gsCurrentNav = "Sleeve Placket"
                    ElseIf udtCount.CollarStyle Then
                        ' A collar detail step can be chosen without Collar Style: with
                        ' CollarStyle off and CollarRollType set, this chain goes straight to
                        ' Collar Roll Type.
                        gsCurrentNav = "Collar Style"
                    ElseIf udtCount.CollarRollType Then
                        gsCurrentNav = "Collar Roll Type"
                    ElseIf udtCount.CollarShawlType Then
                        gsCurrentNav = "Shawl Collar Style"
                    ElseIf udtCount.CollarLapelStyle Then
                        gsCurrentNav = "Lapel Style"
                    ElseIf udtCount.LStyle Then
                        gsCurrentNav = "Jumpsuit Pant Style"
                    ElseIf udtCount.PantLegStyle And udtStyleText.LStyle <> "Culottes" Then
                        gsCurrentNav = "Jumpsuit Pant Leg Style"
                    ElseIf udtCount.NumFWaistDarts And udtStyleText.LStyle <> "Culottes" Then
                        gsCurrentNav = "Number Front Waist Darts"
                    ElseIf udtCount.NumBWaistDarts And udtStyleText.LStyle <> "Culottes" Then
                        gsCurrentNav = "Number Back Waist Darts"
                    ElseIf udtCount.PantsHemline Then
                        gsCurrentNav = "Hemline"
                    ElseIf udtCount.PantLenOption Then
                        gsCurrentNav = "Pant Length"
                    Else
                        gsCurrentNav = "Integrated Pocket"
                        navNext.Enabled = False
                    End If
                ' Sleeve Length never leads back to Sleeve Style. Trace: UStyle Peasant at Back
                ' Closure gives Sleeve Length; from there, with SleeveHemShape set, the next step
                ' is Sleeve Hemline Shape, so Sleeve Style is passed over for that garment.
                Case "Sleeve Length"
                    If udtCount.SleeveHemShape Then
                        gsCurrentNav = "Sleeve Hemline Shape"
                    ElseIf udtCount.SleeveCuff Then
                        gsCurrentNav = "Sleeve Cuff"
                    ElseIf udtCount.SleevePlacket Then
                        gsCurrentNav = "Sleeve Placket"
                    ElseIf udtCount.CollarStyle Then
                        gsCurrentNav = "Collar Style"
                    ElseIf udtCount.CollarRollType Then
                        gsCurrentNav = "Collar Roll Type"
                    ElseIf udtCount.CollarShawlType Then
                        gsCurrentNav = "Shawl Collar Style"
                    ElseIf udtCount.CollarLapelStyle Then
                        gsCurrentNav = "Lapel Style"
                    ElseIf udtCount.LStyle Then
                        gsCurrentNav = "Jumpsuit Pant Style"
                    ElseIf udtCount.PantLegStyle And udtStyleText.LStyle <> "Culottes" Then
                        gsCurrentNav = "Jumpsuit Pant Leg Style"
                    ElseIf udtCount.NumFWaistDarts And udtStyleText.LStyle <> "Culottes" Then
                        gsCurrentNav = "Number Front Waist Darts"
                    ElseIf udtCount.NumBWaistDarts And udtStyleText.LStyle <> "Culottes" Then
                        gsCurrentNav = "Number Back Waist Darts"
                    ElseIf udtCount.PantsHemline Then
                        gsCurrentNav = "Hemline"
                    ElseIf udtCount.PantLenOption Then
                        gsCurrentNav = "Pant Length"
                    Else
                        gsCurrentNav = "Integrated Pocket"
                        navNext.Enabled = False
                    End If
                ' Each sleeve detail case drops the tests for itself and the steps before it,
                ' keeping the order hemline shape, cuff, placket.
                Case "Sleeve Hemline Shape"
                    If udtCount.SleeveCuff Then
                        gsCurrentNav = "Sleeve Cuff"
                    ElseIf udtCount.SleevePlacket Then
                        gsCurrentNav = "Sleeve Placket"
                    ElseIf udtCount.CollarStyle Then
                        gsCurrentNav = "Collar Style"
                    ElseIf udtCount.CollarRollType Then
                        gsCurrentNav = "Collar Roll Type"
                    ElseIf udtCount.CollarShawlType Then
                        gsCurrentNav = "Shawl Collar Style"
                    ElseIf udtCount.CollarLapelStyle Then
                        gsCurrentNav = "Lapel Style"
                    ElseIf udtCount.LStyle Then
                        gsCurrentNav = "Jumpsuit Pant Style"
                    ElseIf udtCount.PantLegStyle And udtStyleText.LStyle <> "Culottes" Then
                        gsCurrentNav = "Jumpsuit Pant Leg Style"
                    ElseIf udtCount.NumFWaistDarts And udtStyleText.LStyle <> "Culottes" Then
                        gsCurrentNav = "Number Front Waist Darts"
                    ElseIf udtCount.NumBWaistDarts And udtStyleText.LStyle <> "Culottes" Then
                        gsCurrentNav = "Number Back Waist Darts"
                    ElseIf udtCount.PantsHemline Then
                        gsCurrentNav = "Hemline"
                    ElseIf udtCount.PantLenOption Then
                        gsCurrentNav = "Pant Length"
                    Else
                        gsCurrentNav = "Integrated Pocket"
                        navNext.Enabled = False
                    End If
                Case "Sleeve Cuff"
                    If udtCount.SleevePlacket Then
                        gsCurrentNav = "Sleeve Placket"
                    ElseIf udtCount.CollarStyle Then
                        gsCurrentNav = "Collar Style"
                    ElseIf udtCount.CollarRollType Then
                        gsCurrentNav = "Collar Roll Type"
                    ElseIf udtCount.CollarShawlType Then
                        gsCurrentNav = "Shawl Collar Style"
                    ElseIf udtCount.CollarLapelStyle Then
                        gsCurrentNav = "Lapel Style"
                    ElseIf udtCount.LStyle Then
                        gsCurrentNav = "Jumpsuit Pant Style"
                    ElseIf udtCount.PantLegStyle And udtStyleText.LStyle <> "Culottes" Then
                        gsCurrentNav = "Jumpsuit Pant Leg Style"
                    ElseIf udtCount.NumFWaistDarts And udtStyleText.LStyle <> "Culottes" Then
                        gsCurrentNav = "Number Front Waist Darts"
                    ElseIf udtCount.NumBWaistDarts And udtStyleText.LStyle <> "Culottes" Then
                        gsCurrentNav = "Number Back Waist Darts"
                    ElseIf udtCount.PantsHemline Then
                        gsCurrentNav = "Hemline"
                    ElseIf udtCount.PantLenOption Then
                        gsCurrentNav = "Pant Length"
                    Else
                        gsCurrentNav = "Integrated Pocket"
                        navNext.Enabled = False
                    End If
                Case "Sleeve Placket"
                    ' After the placket the collar steps begin; this is the last of the sleeve
                    ' cases.
                    If udtCount.CollarStyle Then
                        gsCurrentNav = "Collar Style"
                    ElseIf udtCount.CollarRollType Then
                        gsCurrentNav = "Collar Roll Type"
                    ElseIf udtCount.CollarShawlType Then
                        gsCurrentNav = "Shawl Collar Style"
                    ElseIf udtCount.CollarLapelStyle Then
                        gsCurrentNav = "Lapel Style"
                    ElseIf udtCount.LStyle Then
                        gsCurrentNav = "Jumpsuit Pant Style"
                    ElseIf udtCount.PantLegStyle And udtStyleText.LStyle <> "Culottes" Then
                        gsCurrentNav = "Jumpsuit Pant Leg Style"
                    ElseIf udtCount.NumFWaistDarts And udtStyleText.LStyle <> "Culottes" Then
                        gsCurrentNav = "Number Front Waist Darts"
                    ElseIf udtCount.NumBWaistDarts And udtStyleText.LStyle <> "Culottes" Then
                        gsCurrentNav = "Number Back Waist Darts"
                    ElseIf udtCount.PantsHemline Then
                        gsCurrentNav = "Hemline"
                    ElseIf udtCount.PantLenOption Then
                        gsCurrentNav = "Pant Length"
                    Else
                        gsCurrentNav = "Integrated Pocket"
                        navNext.Enabled = False
                    End If
                ' Collar Style passes to its detail steps in the order roll type, shawl collar,
                ' lapel, and then to the pant steps.
                Case "Collar Style"
                    If udtCount.CollarRollType Then
                        gsCurrentNav = "Collar Roll Type"
                    ElseIf udtCount.CollarShawlType Then
                        gsCurrentNav = "Shawl Collar Style"
                    ElseIf udtCount.CollarLapelStyle Then
                        gsCurrentNav = "Lapel Style"
                    ElseIf udtCount.LStyle Then
                        gsCurrentNav = "Jumpsuit Pant Style"
                    ElseIf udtCount.PantLegStyle And udtStyleText.LStyle <> "Culottes" Then
                        gsCurrentNav = "Jumpsuit Pant Leg Style"
                    ElseIf udtCount.NumFWaistDarts And udtStyleText.LStyle <> "Culottes" Then
                        gsCurrentNav = "Number Front Waist Darts"
                    ElseIf udtCount.NumBWaistDarts And udtStyleText.LStyle <> "Culottes" Then
                        gsCurrentNav = "Number Back Waist Darts"
                    ElseIf udtCount.PantsHemline Then
                        gsCurrentNav = "Hemline"
                    ElseIf udtCount.PantLenOption Then
                        gsCurrentNav = "Pant Length"
                    Else
                        gsCurrentNav = "Integrated Pocket"
                        navNext.Enabled = False
                    End If
                ' Shawl is tested before Lapel. Because both lead to the same shared case below,
                ' at most one of the two follows Collar Roll Type: with both CollarShawlType and
                ' CollarLapelStyle set, only Shawl Collar Style is shown.
                Case "Collar Roll Type"
                    If udtCount.CollarShawlType Then
                        gsCurrentNav = "Shawl Collar Style"
                    ElseIf udtCount.CollarLapelStyle Then
                        gsCurrentNav = "Lapel Style"
                    ElseIf udtCount.LStyle Then
                        gsCurrentNav = "Jumpsuit Pant Style"
                    ElseIf udtCount.PantLegStyle And udtStyleText.LStyle <> "Culottes" Then
                        gsCurrentNav = "Jumpsuit Pant Leg Style"
                    ElseIf udtCount.NumFWaistDarts And udtStyleText.LStyle <> "Culottes" Then
                        gsCurrentNav = "Number Front Waist Darts"
                    ElseIf udtCount.NumBWaistDarts And udtStyleText.LStyle <> "Culottes" Then
                        gsCurrentNav = "Number Back Waist Darts"
                    ElseIf udtCount.PantsHemline Then
                        gsCurrentNav = "Hemline"
                    ElseIf udtCount.PantLenOption Then
                        gsCurrentNav = "Pant Length"
                    Else
                        gsCurrentNav = "Integrated Pocket"
                        navNext.Enabled = False
                    End If
                ' Shawl Collar Style and Lapel Style share one successor list that starts at the
                ' pant steps, so the other collar detail is not visited after either of them.
                Case "Shawl Collar Style", "Lapel Style"
                    If udtCount.LStyle Then
                        gsCurrentNav = "Jumpsuit Pant Style"
                    ElseIf udtCount.PantLegStyle And udtStyleText.LStyle <> "Culottes" Then
                        gsCurrentNav = "Jumpsuit Pant Leg Style"
                    ElseIf udtCount.NumFWaistDarts And udtStyleText.LStyle <> "Culottes" Then
                        gsCurrentNav = "Number Front Waist Darts"
                    ElseIf udtCount.NumBWaistDarts And udtStyleText.LStyle <> "Culottes" Then
                        gsCurrentNav = "Number Back Waist Darts"
                    ElseIf udtCount.PantsHemline Then
                        gsCurrentNav = "Hemline"
                    ElseIf udtCount.PantLenOption Then
                        gsCurrentNav = "Pant Length"
                    Else
                        gsCurrentNav = "Integrated Pocket"
                        navNext.Enabled = False
                    End If
                ' Jumpsuit Pant Style starts the pant tail. For Culottes the next three tests all
                ' fail, so the next step is Hemline or Pant Length.
                Case "Jumpsuit Pant Style"
                    If udtCount.PantLegStyle And udtStyleText.LStyle <> "Culottes" Then
                        gsCurrentNav = "Jumpsuit Pant Leg Style"
                    ElseIf udtCount.NumFWaistDarts And udtStyleText.LStyle <> "Culottes" Then
                        gsCurrentNav = "Number Front Waist Darts"
                    ElseIf udtCount.NumBWaistDarts And udtStyleText.LStyle <> "Culottes" Then
                        gsCurrentNav = "Number Back Waist Darts"
                    ElseIf udtCount.PantsHemline Then
                        gsCurrentNav = "Hemline"
                    ElseIf udtCount.PantLenOption Then
                        gsCurrentNav = "Pant Length"
                    Else
                        gsCurrentNav = "Integrated Pocket"
                        navNext.Enabled = False
                    End If
                Case "Jumpsuit Pant Leg Style"
                    ' With the leg style done, only the waist dart counts, hemline and length
                    ' remain.
                    If udtCount.NumFWaistDarts And udtStyleText.LStyle <> "Culottes" Then
                        gsCurrentNav = "Number Front Waist Darts"
                    ElseIf udtCount.NumBWaistDarts And udtStyleText.LStyle <> "Culottes" Then
                        gsCurrentNav = "Number Back Waist Darts"
                    ElseIf udtCount.PantsHemline Then
                        gsCurrentNav = "Hemline"
                    ElseIf udtCount.PantLenOption Then
                        gsCurrentNav = "Pant Length"
                    Else
                        gsCurrentNav = "Integrated Pocket"
                        navNext.Enabled = False
                    End If
                Case "Number Front Waist Darts"
                    If udtCount.NumBWaistDarts And udtStyleText.LStyle <> "Culottes" Then
                        gsCurrentNav = "Number Back Waist Darts"
                    ElseIf udtCount.PantsHemline Then
                        gsCurrentNav = "Hemline"
                    ElseIf udtCount.PantLenOption Then
                        gsCurrentNav = "Pant Length"
                    Else
                        gsCurrentNav = "Integrated Pocket"
                        navNext.Enabled = False
                    End If
                Case "Number Back Waist Darts"
                    ' The waist darts are done; Hemline and Pant Length are the only steps left
                    ' before Integrated Pocket.
                    If udtCount.PantsHemline Then
                        gsCurrentNav = "Hemline"
                    ElseIf udtCount.PantLenOption Then
                        gsCurrentNav = "Pant Length"
                    Else
                        gsCurrentNav = "Integrated Pocket"
                        navNext.Enabled = False
                    End If
                Case "Hemline"
                    ' Pant Length follows Hemline only when PantLenOption is set.
                    If udtCount.PantLenOption Then
                        gsCurrentNav = "Pant Length"
                    Else
                        gsCurrentNav = "Integrated Pocket"
                        navNext.Enabled = False
                    End If
                Case "Pant Length"
                    ' Pant Length is the last optional step, so its successor is fixed and needs
                    ' no test.
                    gsCurrentNav = "Integrated Pocket"
                    navNext.Enabled = False
                Case Else
                    ' Any name not listed above lands here, Integrated Pocket itself included, so
                    ' calling the method on the last step keeps the wizard there with navNext
                    ' disabled.
                    gsCurrentNav = "Integrated Pocket"
                    navNext.Enabled = False
            End Select
            ' After this line gsPreviousNav holds the step just chosen, not the one left behind.
            gsPreviousNav = gsCurrentNav
            ' giNavFlag is read but not changed here, so the slot written is whatever index it
            ' held on entry. If that index is outside giNavigation, the exception goes to the
            ' Catch after gsCurrentNav and gsPreviousNav already hold the new step.
            giNavigation(giNavFlag) = gsPreviousNav
        Catch ex As Exception
            ' GetCurrentMethod gives this method's own name, so the error report names
            ' VELROVEXGetJumpsuitCurrentNavItem without a hard-coded string.
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            ' GeneralError receives the method name and the exception. The Catch does not rethrow,
            ' so the caller continues with whatever gsCurrentNav held when the exception occurred.
            GeneralError(sProcName, ex)
        End Try

    End Sub

End Module
