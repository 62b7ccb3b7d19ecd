' Moves a sequence of named navigation steps forward by one: the step name held in gsCurrentNav is
' replaced by the name of the next step that applies to the current garment. Each Case lists the
' later steps in one fixed order and takes the first one whose flag in udtCount, or whose value in
' udtStyle, udtStyleText or giGarmentType, calls for it, so steps that do not apply are passed
' over. Every landing on Integrated Pocket, and three style-specific landings on Back Closure, set
' navNext.Enabled to False. The chosen name is then copied to gsPreviousNav and stored in
' giNavigation at index giNavFlag, so giNavFlag must hold the wanted slot before the call.
Imports DevExpress.XtraBars

Partial Module modVELROVEXSetNavigationItems

    ''' <summary>
    ''' Gets its result by reading gsCurrentNav, matching it against the step names in the Select
    ''' Case, and writing the next step name back into gsCurrentNav. No value is returned;
    ''' everything it produces goes into shared globals (gsCurrentNav, gsPreviousNav, giNavigation
    ''' and navNext.Enabled). Within this method navNext.Enabled is only ever set to False, never to
    ''' True. Calling it twice in a row advances two steps, because the second call starts from the
    ''' name the first call wrote.
    ''' </summary>
    Friend Sub VELROVEXGetTopsCurrentNavItem()
        'Called by the supported programs' Get Current Style Method

        'This module 'turns off' any navigation items that are not needed for
        '    the current style.  It also enables the correct 'next' button

        'Any items that are turned off in this module will be turned back on (enabled)
        '    when the user selects the 'next' button with the mouse

        Try

            ' Each Case is one step name, and its If/ElseIf chain tests only steps that come after
            ' it in the sequence, so the walk never moves backwards. The first true test wins and
            ' later tests are not looked at. For example, from "Front Neckline" with BNeck False,
            ' UClosure True and BClosure True, the result is "Front Closure", not "Back Closure".
            ' A name that matches no Case, including "Integrated Pocket" itself, drops to Case
            ' Else at the bottom.
            Select Case gsCurrentNav


                ' The first step after choosing a style depends on the style name, so this Case
                ' branches on udtStyleText.UStyle before falling back to the general flag chain.
                Case "Style"

                    ' Style names are compared against fixed labels; a style name that matches
                    ' none of the labels below goes to the Case Else and is handled only by the
                    ' udtCount flags and garment type.
                    Select Case udtStyleText.UStyle
                        ' Corset 1, 2, 3, 4 and 6 jump straight to Back Closure, passing over
                        ' darts, necklines and the front closure regardless of their udtCount
                        ' flags. Corset 5 is not in this list, so it takes the Case Else route and
                        ' is handled in the "Front Closure" Case further down.
                        Case "Corset 1", "Corset 2", "Corset 3", "Corset 4",
                         "Corset 6"
                            ' Only the step name is set here; the udtCount.BClosure flag is not
                            ' consulted for these corset styles.
                            gsCurrentNav = "Back Closure"
                            ' With Next disabled on Back Closure, the "Back Closure" Case below
                            ' (which would move on to Waist Fit and the later steps) is not
                            ' reached through the Next control for these styles.
                            navNext.Enabled = False
                        ' Yoked styles always go to the Yokes step, with no flag test; whether
                        ' Yoke Seam follows is decided in the "Yokes" Case from udtStyle.FYoke and
                        ' udtStyle.BYoke.
                        Case "Yoked"
                            gsCurrentNav = "Yokes"
                        ' Dolman and Kimono get the underarm step first; that Case then starts the
                        ' general chain at Front Darts.
                        Case "Dolman", "Kimono"
                            gsCurrentNav = "Kimono/Dolman Underarm Style"
                        ' Peplum goes to Peplum Style, whose Case adds the Belt Style step ahead
                        ' of the general chain when either belt option is set.
                        Case "Peplum"
                            gsCurrentNav = "Peplum Style"
                        ' Strapless goes to Strapless Styleline, whose Case uses a shorter chain
                        ' that does not test front or back darts or either neckline.
                        Case "Strapless"
                            gsCurrentNav = "Strapless Styleline"
                        ' All other style names, including Corset 5, Victorian, Peasant and Warm
                        ' Up, start the general chain here. Its order is the same as in the later
                        ' Cases: darts, torso darts, necklines, closures, waist fit, sleeves,
                        ' collar, hem steps, train, pleats, length, then the pocket step.
                        Case Else
                            ' Center Back Style is reached only from this point and only when
                            ' giGarmentType is 4 and udtCount.CbBackStyle is True; for any other
                            ' garment type the step is never offered, even when the flag is True.
                            If giGarmentType = 4 And udtCount.CbBackStyle = True Then
                                gsCurrentNav = "Center Back Style"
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
                                ' Victorian is the one Case Else style that stops Next at Back
                                ' Closure, like the corset styles above. It only applies when this
                                ' branch is reached, that is when no dart, neckline or front
                                ' closure flag came first.
                                If udtStyleText.UStyle = "Victorian" Then navNext.Enabled = False
                            Else
                                ' The nested Ifs from here on test in the same order as the ElseIf
                                ' chains in the later Cases; any step added or moved in one chain
                                ' has to be placed the same way in this nesting and in every other
                                ' Case to keep the sequence consistent.
                                If udtCount.WaistFit = True Then
                                    gsCurrentNav = "Waist Fit"
                                Else
                                    ' Inside this Case Else only Peasant and Warm Up can match,
                                    ' because Dolman and Kimono were already taken by the outer
                                    ' Case. A match sends the user to Sleeve Length without
                                    ' testing udtCount.SleeveStyle or udtCount.SleeveLenOption, so
                                    ' Sleeve Style is passed over for these styles.
                                    If udtStyleText.UStyle = "Dolman" Or udtStyleText.UStyle = "Kimono" Or udtStyleText.UStyle = "Peasant" Or udtStyleText.UStyle = "Warm Up" Then
                                        gsCurrentNav = "Sleeve Length"
                                    Else
                                        ' For styles not named in the test above, Sleeve Style is
                                        ' offered only when its udtCount flag is True; Sleeve
                                        ' Length then follows from the "Sleeve Style" Case only if
                                        ' SleeveLenOption is set.
                                        If udtCount.SleeveStyle = True Then
                                            gsCurrentNav = "Sleeve Style"
                                        Else
                                            If udtCount.CollarStyle = True Then
                                                gsCurrentNav = "Collar Style"
                                            Else
                                                If udtCount.HemlineSweep = True Then
                                                    gsCurrentNav = "Hemline Sweep"
                                                Else
                                                    If udtCount.HemShape = True Then
                                                        gsCurrentNav = "Hem Shape"
                                                    Else
                                                        ' Hemline Treatment needs both its udtCount flag and
                                                        ' udtStyle.HemShape equal to 1. For example, with
                                                        ' HemlineTreatment True, HemShape 2, TrainStyle
                                                        ' False and Pleats True, this test fails and the
                                                        ' result is Pleats.
                                                        If udtCount.HemlineTreatment = True And udtStyle.HemShape = 1 Then
                                                            gsCurrentNav = "Hemline Treatment"
                                                        Else
                                                            If udtCount.TrainStyle = True Then
                                                                gsCurrentNav = "Train Style"
                                                            Else
                                                                If udtCount.Pleats = True Then
                                                                    gsCurrentNav = "Pleats"
                                                                Else
                                                                    ' Jacket Length and Sheath Length share the
                                                                    ' SheathLenOption flag; giGarmentType picks which
                                                                    ' label is used. With SheathLenOption True and a
                                                                    ' garment type other than 4 or 7, both tests fail
                                                                    ' and the pocket step follows.
                                                                    If giGarmentType = 4 And udtCount.SheathLenOption = True Then
                                                                        gsCurrentNav = "Jacket Length"
                                                                    Else
                                                                        If giGarmentType = 7 And udtCount.SheathLenOption = True Then
                                                                            gsCurrentNav = "Sheath Length"
                                                                        Else
                                                                            ' Integrated Pocket is the end of every chain in
                                                                            ' this method; whenever it is chosen Next is
                                                                            ' disabled in the same branch.
                                                                            gsCurrentNav = "Integrated Pocket"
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
                                    End If
                                End If
                            End If
                    End Select

                ' Center Back Style, like Yokes, starts by testing udtStyle.FYoke and
                ' udtStyle.BYoke, which are the chosen yoke values rather than udtCount
                ' availability flags.
                Case "Center Back Style"
                    ' Yoke Seam is offered when either a front or a back yoke is set; this Case
                    ' and the "Yokes" Case are the only places that lead to it.
                    If udtStyle.FYoke = True Or udtStyle.BYoke = True Then
                        gsCurrentNav = "Yoke Seam"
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
                        gsCurrentNav = "Sleeve Length"
                    ElseIf udtCount.SleeveStyle = True Then
                        gsCurrentNav = "Sleeve Style"
                    ElseIf udtCount.CollarStyle = True Then
                        gsCurrentNav = "Collar Style"
                    ElseIf udtCount.HemlineSweep = True Then
                        gsCurrentNav = "Hemline Sweep"
                    ElseIf udtCount.HemShape = True Then
                        gsCurrentNav = "Hem Shape"
                    ElseIf udtCount.HemlineTreatment = True And udtStyle.HemShape = 1 Then
                        gsCurrentNav = "Hemline Treatment"
                    ElseIf udtCount.TrainStyle = True Then
                        gsCurrentNav = "Train Style"
                    ElseIf udtCount.Pleats = True Then
                        gsCurrentNav = "Pleats"
                    ElseIf giGarmentType = 4 And udtCount.SheathLenOption = True Then
                        gsCurrentNav = "Jacket Length"
                    ElseIf giGarmentType = 7 And udtCount.SheathLenOption = True Then
                        gsCurrentNav = "Sheath Length"
                    Else
                        ' Reached when no later step applies for this garment, for example garment
                        ' type 4 with every tested flag False and no yoke chosen.
                        gsCurrentNav = "Integrated Pocket"
                        navNext.Enabled = False
                    End If

                ' Same list as the "Center Back Style" Case: Yoke Seam when a yoke is set,
                ' otherwise the general chain from Front Darts onward.
                Case "Yokes"
                    If udtStyle.FYoke = True Or udtStyle.BYoke = True Then
                        gsCurrentNav = "Yoke Seam"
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
                        gsCurrentNav = "Sleeve Length"
                    ElseIf udtCount.SleeveStyle = True Then
                        gsCurrentNav = "Sleeve Style"
                    ElseIf udtCount.CollarStyle = True Then
                        gsCurrentNav = "Collar Style"
                    ElseIf udtCount.HemlineSweep = True Then
                        gsCurrentNav = "Hemline Sweep"
                    ElseIf udtCount.HemShape = True Then
                        gsCurrentNav = "Hem Shape"
                    ElseIf udtCount.HemlineTreatment = True And udtStyle.HemShape = 1 Then
                        gsCurrentNav = "Hemline Treatment"
                    ElseIf udtCount.TrainStyle = True Then
                        gsCurrentNav = "Train Style"
                    ElseIf udtCount.Pleats = True Then
                        gsCurrentNav = "Pleats"
                    ElseIf giGarmentType = 4 And udtCount.SheathLenOption = True Then
                        gsCurrentNav = "Jacket Length"
                    ElseIf giGarmentType = 7 And udtCount.SheathLenOption = True Then
                        gsCurrentNav = "Sheath Length"
                    Else
                        gsCurrentNav = "Integrated Pocket"
                        navNext.Enabled = False
                    End If

                ' After the yoke seam the chain resumes at Front Darts; the yoke tests are not
                ' repeated, so this step cannot lead back to itself.
                Case "Yoke Seam"
                    If udtCount.FDarts = True Then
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
                        gsCurrentNav = "Sleeve Length"
                    ElseIf udtCount.SleeveStyle = True Then
                        gsCurrentNav = "Sleeve Style"
                    ElseIf udtCount.CollarStyle = True Then
                        gsCurrentNav = "Collar Style"
                    ElseIf udtCount.HemlineSweep = True Then
                        gsCurrentNav = "Hemline Sweep"
                    ElseIf udtCount.HemShape = True Then
                        gsCurrentNav = "Hem Shape"
                    ElseIf udtCount.HemlineTreatment = True And udtStyle.HemShape = 1 Then
                        gsCurrentNav = "Hemline Treatment"
                    ElseIf udtCount.TrainStyle = True Then
                        gsCurrentNav = "Train Style"
                    ElseIf udtCount.Pleats = True Then
                        gsCurrentNav = "Pleats"
                    ElseIf giGarmentType = 4 And udtCount.SheathLenOption = True Then
                        gsCurrentNav = "Jacket Length"
                    ElseIf giGarmentType = 7 And udtCount.SheathLenOption = True Then
                        gsCurrentNav = "Sheath Length"
                    Else
                        gsCurrentNav = "Integrated Pocket"
                        navNext.Enabled = False
                    End If

                ' From the underarm step the list starts at Front Darts and runs on to the pocket
                ' step, as in the Belt Style Case.
                Case "Kimono/Dolman Underarm Style"

                    ' For Dolman and Kimono, if none of the darts, torso darts, neckline, closure
                    ' or waist fit flags is True, the style-name test further down sends the user
                    ' to Sleeve Length.
                    If udtCount.FDarts = True Then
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
                        gsCurrentNav = "Sleeve Length"
                    ElseIf udtCount.SleeveStyle = True Then
                        gsCurrentNav = "Sleeve Style"
                    ElseIf udtCount.CollarStyle = True Then
                        gsCurrentNav = "Collar Style"
                    ElseIf udtCount.HemlineSweep = True Then
                        gsCurrentNav = "Hemline Sweep"
                    ElseIf udtCount.HemShape = True Then
                        gsCurrentNav = "Hem Shape"
                    ElseIf udtCount.HemlineTreatment = True And udtStyle.HemShape = 1 Then
                        gsCurrentNav = "Hemline Treatment"
                    ElseIf udtCount.TrainStyle = True Then
                        gsCurrentNav = "Train Style"
                    ElseIf udtCount.Pleats = True Then
                        gsCurrentNav = "Pleats"
                    ElseIf giGarmentType = 4 And udtCount.SheathLenOption = True Then
                        gsCurrentNav = "Jacket Length"
                    ElseIf giGarmentType = 7 And udtCount.SheathLenOption = True Then
                        gsCurrentNav = "Sheath Length"
                    Else
                        gsCurrentNav = "Integrated Pocket"
                        navNext.Enabled = False
                    End If

                ' Peplum Style puts Belt Style ahead of the general chain; the "Belt Style" Case
                ' then resumes at Front Darts, so no dart or neckline step is lost by taking the
                ' belt step.
                Case "Peplum Style"
                    ' Either a front or a back belt is enough; both belt values come from
                    ' udtStyle, not from the udtCount flags.
                    If udtStyle.BeltedFront = True Or udtStyle.BeltedBack = True Then
                        gsCurrentNav = "Belt Style"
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
                        gsCurrentNav = "Sleeve Length"
                    ElseIf udtCount.SleeveStyle = True Then
                        gsCurrentNav = "Sleeve Style"
                    ElseIf udtCount.CollarStyle = True Then
                        gsCurrentNav = "Collar Style"
                    ElseIf udtCount.HemlineSweep = True Then
                        gsCurrentNav = "Hemline Sweep"
                    ElseIf udtCount.HemShape = True Then
                        gsCurrentNav = "Hem Shape"
                    ElseIf udtCount.HemlineTreatment = True And udtStyle.HemShape = 1 Then
                        gsCurrentNav = "Hemline Treatment"
                    ElseIf udtCount.TrainStyle = True Then
                        gsCurrentNav = "Train Style"
                    ElseIf udtCount.Pleats = True Then
                        gsCurrentNav = "Pleats"
                    ElseIf giGarmentType = 4 And udtCount.SheathLenOption = True Then
                        gsCurrentNav = "Jacket Length"
                    ElseIf giGarmentType = 7 And udtCount.SheathLenOption = True Then
                        gsCurrentNav = "Sheath Length"
                    Else
                        gsCurrentNav = "Integrated Pocket"
                        navNext.Enabled = False
                    End If

                ' Belt Style (from Peplum Style) and Midriff Style (from Strapless Styleline)
                ' share this one list, which starts at Front Darts and runs to the pocket step.
                Case "Belt Style", "Midriff Style"
                    If udtCount.FDarts = True Then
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
                        gsCurrentNav = "Sleeve Length"
                    ElseIf udtCount.SleeveStyle = True Then
                        gsCurrentNav = "Sleeve Style"
                    ElseIf udtCount.CollarStyle = True Then
                        gsCurrentNav = "Collar Style"
                    ElseIf udtCount.HemlineSweep = True Then
                        gsCurrentNav = "Hemline Sweep"
                    ElseIf udtCount.HemShape = True Then
                        gsCurrentNav = "Hem Shape"
                    ElseIf udtCount.HemlineTreatment = True And udtStyle.HemShape = 1 Then
                        gsCurrentNav = "Hemline Treatment"
                    ElseIf udtCount.TrainStyle = True Then
                        gsCurrentNav = "Train Style"
                    ElseIf udtCount.Pleats = True Then
                        gsCurrentNav = "Pleats"
                    ElseIf giGarmentType = 4 And udtCount.SheathLenOption = True Then
                        gsCurrentNav = "Jacket Length"
                    ElseIf giGarmentType = 7 And udtCount.SheathLenOption = True Then
                        gsCurrentNav = "Sheath Length"
                    Else
                        gsCurrentNav = "Integrated Pocket"
                        navNext.Enabled = False
                    End If

                ' Strapless Styleline uses a shorter chain with no Front Darts, Back Darts, Front
                ' Neckline or Back Neckline tests. Those steps can still appear for a strapless
                ' garment only by going through Midriff Style, whose shared Case tests them.
                Case "Strapless Styleline"
                    ' udtStyle.ULength equal to 2 adds the Midriff Style step; any other value
                    ' goes straight to the torso dart tests below. For example, ULength 2 gives
                    ' Midriff Style, then Front Darts if that flag is True.
                    If udtStyle.ULength = 2 Then
                        gsCurrentNav = "Midriff Style"
                    ElseIf udtCount.NumFTorsoDarts = True Then
                        gsCurrentNav = "Number Front Torso Darts"
                    ElseIf udtCount.NumBTorsoDarts = True Then
                        gsCurrentNav = "Number Back Torso Darts"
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
                    ElseIf udtCount.HemlineSweep = True Then
                        gsCurrentNav = "Hemline Sweep"
                    ElseIf udtCount.HemShape = True Then
                        gsCurrentNav = "Hem Shape"
                    ElseIf udtCount.HemlineTreatment = True And udtStyle.HemShape = 1 Then
                        gsCurrentNav = "Hemline Treatment"
                    ElseIf udtCount.TrainStyle = True Then
                        gsCurrentNav = "Train Style"
                    ElseIf udtCount.Pleats = True Then
                        gsCurrentNav = "Pleats"
                    ElseIf giGarmentType = 4 And udtCount.SheathLenOption = True Then
                        gsCurrentNav = "Jacket Length"
                    ElseIf giGarmentType = 7 And udtCount.SheathLenOption = True Then
                        gsCurrentNav = "Sheath Length"
                    Else
                        ' For a strapless garment with every tested flag False and ULength not 2,
                        ' the step after Strapless Styleline is already the pocket step.
                        gsCurrentNav = "Integrated Pocket"
                        navNext.Enabled = False
                    End If

                ' From this Case on, each step Case drops its own test and all earlier ones, so
                ' the chain only ever moves to a step further down the list.
                Case "Front Darts"
                    ' Back Darts is tried first after Front Darts; with BDarts False the chain
                    ' goes on to the torso dart counts.
                    If udtCount.BDarts = True Then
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
                        gsCurrentNav = "Sleeve Length"
                    ElseIf udtCount.SleeveStyle = True Then
                        gsCurrentNav = "Sleeve Style"
                    ElseIf udtCount.CollarStyle = True Then
                        gsCurrentNav = "Collar Style"
                    ElseIf udtCount.HemlineSweep = True Then
                        gsCurrentNav = "Hemline Sweep"
                    ElseIf udtCount.HemShape = True Then
                        gsCurrentNav = "Hem Shape"
                    ElseIf udtCount.HemlineTreatment = True And udtStyle.HemShape = 1 Then
                        gsCurrentNav = "Hemline Treatment"
                    ElseIf udtCount.TrainStyle = True Then
                        gsCurrentNav = "Train Style"
                    ElseIf udtCount.Pleats = True Then
                        gsCurrentNav = "Pleats"
                    ElseIf giGarmentType = 4 And udtCount.SheathLenOption = True Then
                        gsCurrentNav = "Jacket Length"
                    ElseIf giGarmentType = 7 And udtCount.SheathLenOption = True Then
                        gsCurrentNav = "Sheath Length"
                    Else
                        gsCurrentNav = "Integrated Pocket"
                        navNext.Enabled = False
                    End If

                ' After back darts the chain moves to the torso dart counts, then the necklines
                ' and closures.
                Case "Back Darts"
                    If udtCount.NumFTorsoDarts = True Then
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
                        gsCurrentNav = "Sleeve Length"
                    ElseIf udtCount.SleeveStyle = True Then
                        gsCurrentNav = "Sleeve Style"
                    ElseIf udtCount.CollarStyle = True Then
                        gsCurrentNav = "Collar Style"
                    ElseIf udtCount.HemlineSweep = True Then
                        gsCurrentNav = "Hemline Sweep"
                    ElseIf udtCount.HemShape = True Then
                        gsCurrentNav = "Hem Shape"
                    ElseIf udtCount.HemlineTreatment = True And udtStyle.HemShape = 1 Then
                        gsCurrentNav = "Hemline Treatment"
                    ElseIf udtCount.TrainStyle = True Then
                        gsCurrentNav = "Train Style"
                    ElseIf udtCount.Pleats = True Then
                        gsCurrentNav = "Pleats"
                    ElseIf giGarmentType = 4 And udtCount.SheathLenOption = True Then
                        gsCurrentNav = "Jacket Length"
                    ElseIf giGarmentType = 7 And udtCount.SheathLenOption = True Then
                        gsCurrentNav = "Sheath Length"
                    Else
                        gsCurrentNav = "Integrated Pocket"
                        navNext.Enabled = False
                    End If

                ' After the front torso dart count, the back count is tried before the necklines.
                Case "Number Front Torso Darts"
                    If udtCount.NumBTorsoDarts = True Then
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
                        gsCurrentNav = "Sleeve Length"
                    ElseIf udtCount.SleeveStyle = True Then
                        gsCurrentNav = "Sleeve Style"
                    ElseIf udtCount.CollarStyle = True Then
                        gsCurrentNav = "Collar Style"
                    ElseIf udtCount.HemlineSweep = True Then
                        gsCurrentNav = "Hemline Sweep"
                    ElseIf udtCount.HemShape = True Then
                        gsCurrentNav = "Hem Shape"
                    ElseIf udtCount.HemlineTreatment = True And udtStyle.HemShape = 1 Then
                        gsCurrentNav = "Hemline Treatment"
                    ElseIf udtCount.TrainStyle = True Then
                        gsCurrentNav = "Train Style"
                    ElseIf udtCount.Pleats = True Then
                        gsCurrentNav = "Pleats"
                    ElseIf giGarmentType = 4 And udtCount.SheathLenOption = True Then
                        gsCurrentNav = "Jacket Length"
                    ElseIf giGarmentType = 7 And udtCount.SheathLenOption = True Then
                        gsCurrentNav = "Sheath Length"
                    Else
                        gsCurrentNav = "Integrated Pocket"
                        navNext.Enabled = False
                    End If

                ' Both torso dart steps are done; the chain goes on to the necklines and closures.
                Case "Number Back Torso Darts"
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
                    ElseIf udtCount.HemlineSweep = True Then
                        gsCurrentNav = "Hemline Sweep"
                    ElseIf udtCount.HemShape = True Then
                        gsCurrentNav = "Hem Shape"
                    ElseIf udtCount.HemlineTreatment = True And udtStyle.HemShape = 1 Then
                        gsCurrentNav = "Hemline Treatment"
                    ElseIf udtCount.TrainStyle = True Then
                        gsCurrentNav = "Train Style"
                    ElseIf udtCount.Pleats = True Then
                        gsCurrentNav = "Pleats"
                    ElseIf giGarmentType = 4 And udtCount.SheathLenOption = True Then
                        gsCurrentNav = "Jacket Length"
                    ElseIf giGarmentType = 7 And udtCount.SheathLenOption = True Then
                        gsCurrentNav = "Sheath Length"
                    Else
                        gsCurrentNav = "Integrated Pocket"
                        navNext.Enabled = False
                    End If

                ' After the front neckline, the back neckline is tried first, then the closures.
                Case "Front Neckline"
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
                    ElseIf udtCount.HemlineSweep = True Then
                        gsCurrentNav = "Hemline Sweep"
                    ElseIf udtCount.HemShape = True Then
                        gsCurrentNav = "Hem Shape"
                    ElseIf udtCount.HemlineTreatment = True And udtStyle.HemShape = 1 Then
                        gsCurrentNav = "Hemline Treatment"
                    ElseIf udtCount.TrainStyle = True Then
                        gsCurrentNav = "Train Style"
                    ElseIf udtCount.Pleats = True Then
                        gsCurrentNav = "Pleats"
                    ElseIf giGarmentType = 4 And udtCount.SheathLenOption = True Then
                        gsCurrentNav = "Jacket Length"
                    ElseIf giGarmentType = 7 And udtCount.SheathLenOption = True Then
                        gsCurrentNav = "Sheath Length"
                    Else
                        gsCurrentNav = "Integrated Pocket"
                        navNext.Enabled = False
                    End If

                ' Necklines are done; the chain goes on to the closures, waist fit and sleeves.
                Case "Back Neckline"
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
                    ElseIf udtCount.HemlineSweep = True Then
                        gsCurrentNav = "Hemline Sweep"
                    ElseIf udtCount.HemShape = True Then
                        gsCurrentNav = "Hem Shape"
                    ElseIf udtCount.HemlineTreatment = True And udtStyle.HemShape = 1 Then
                        gsCurrentNav = "Hemline Treatment"
                    ElseIf udtCount.TrainStyle = True Then
                        gsCurrentNav = "Train Style"
                    ElseIf udtCount.Pleats = True Then
                        gsCurrentNav = "Pleats"
                    ElseIf giGarmentType = 4 And udtCount.SheathLenOption = True Then
                        gsCurrentNav = "Jacket Length"
                    ElseIf giGarmentType = 7 And udtCount.SheathLenOption = True Then
                        gsCurrentNav = "Sheath Length"
                    Else
                        gsCurrentNav = "Integrated Pocket"
                        navNext.Enabled = False
                    End If

                ' After Front Closure, Back Closure is tried before Waist Fit and the rest.
                Case "Front Closure"
                    If udtCount.BClosure = True Then
                        gsCurrentNav = "Back Closure"
                        ' Corset 5 is absent from the corset list in the Style Case, so it reaches
                        ' Back Closure through this Case; Next is disabled here, so for Corset 5
                        ' Back Closure is where the Next control stops, as it is for the other
                        ' corset styles.
                        If udtStyleText.UStyle = "Corset 5" Then navNext.Enabled = False
                    ElseIf udtCount.WaistFit = True Then
                        gsCurrentNav = "Waist Fit"
                    ElseIf udtStyleText.UStyle = "Dolman" Or udtStyleText.UStyle = "Kimono" Or udtStyleText.UStyle = "Peasant" Or udtStyleText.UStyle = "Warm Up" Then
                        gsCurrentNav = "Sleeve Length"
                    ElseIf udtCount.SleeveStyle = True Then
                        gsCurrentNav = "Sleeve Style"
                    ElseIf udtCount.CollarStyle = True Then
                        gsCurrentNav = "Collar Style"
                    ElseIf udtCount.HemlineSweep = True Then
                        gsCurrentNav = "Hemline Sweep"
                    ElseIf udtCount.HemShape = True Then
                        gsCurrentNav = "Hem Shape"
                    ElseIf udtCount.HemlineTreatment = True And udtStyle.HemShape = 1 Then
                        gsCurrentNav = "Hemline Treatment"
                    ElseIf udtCount.TrainStyle = True Then
                        gsCurrentNav = "Train Style"
                    ElseIf udtCount.Pleats = True Then
                        gsCurrentNav = "Pleats"
                    ElseIf giGarmentType = 4 And udtCount.SheathLenOption = True Then
                        gsCurrentNav = "Jacket Length"
                    ElseIf giGarmentType = 7 And udtCount.SheathLenOption = True Then
                        gsCurrentNav = "Sheath Length"
                    Else
                        gsCurrentNav = "Integrated Pocket"
                        navNext.Enabled = False
                    End If

                ' Back Closure leads on to Waist Fit when that flag is set. For the corset and
                ' Victorian styles Next was disabled on landing at Back Closure, so this Case
                ' serves the other styles.
                Case "Back Closure"
                    If udtCount.WaistFit = True Then
                        gsCurrentNav = "Waist Fit"
                    ElseIf udtStyleText.UStyle = "Dolman" Or udtStyleText.UStyle = "Kimono" Or udtStyleText.UStyle = "Peasant" Or udtStyleText.UStyle = "Warm Up" Then
                        gsCurrentNav = "Sleeve Length"
                    ElseIf udtCount.SleeveStyle = True Then
                        gsCurrentNav = "Sleeve Style"
                    ElseIf udtCount.CollarStyle = True Then
                        gsCurrentNav = "Collar Style"
                    ElseIf udtCount.HemlineSweep = True Then
                        gsCurrentNav = "Hemline Sweep"
                    ElseIf udtCount.HemShape = True Then
                        gsCurrentNav = "Hem Shape"
                    ElseIf udtCount.HemlineTreatment = True And udtStyle.HemShape = 1 Then
                        gsCurrentNav = "Hemline Treatment"
                    ElseIf udtCount.TrainStyle = True Then
                        gsCurrentNav = "Train Style"
                    ElseIf udtCount.Pleats = True Then
                        gsCurrentNav = "Pleats"
                    ElseIf giGarmentType = 4 And udtCount.SheathLenOption = True Then
                        gsCurrentNav = "Jacket Length"
                    ElseIf giGarmentType = 7 And udtCount.SheathLenOption = True Then
                        gsCurrentNav = "Sheath Length"
                    Else
                        gsCurrentNav = "Integrated Pocket"
                        navNext.Enabled = False
                    End If

                ' Here, as in the other Cases that test both, Train Style is tested before
                ' Pleats.
                Case "Waist Fit"
                    ' Waist Fit is followed by sleeves; for Dolman, Kimono, Peasant and Warm Up
                    ' the style name alone picks Sleeve Length and Sleeve Style is not offered.
                    If udtStyleText.UStyle = "Dolman" Or udtStyleText.UStyle = "Kimono" Or udtStyleText.UStyle = "Peasant" Or udtStyleText.UStyle = "Warm Up" Then
                        gsCurrentNav = "Sleeve Length"
                    ElseIf udtCount.SleeveStyle = True Then
                        gsCurrentNav = "Sleeve Style"
                    ElseIf udtCount.CollarStyle = True Then
                        gsCurrentNav = "Collar Style"
                    ElseIf udtCount.HemlineSweep = True Then
                        gsCurrentNav = "Hemline Sweep"
                    ElseIf udtCount.HemShape = True Then
                        gsCurrentNav = "Hem Shape"
                    ElseIf udtCount.HemlineTreatment = True And udtStyle.HemShape = 1 Then
                        gsCurrentNav = "Hemline Treatment"
                    ElseIf udtCount.TrainStyle = True Then
                        gsCurrentNav = "Train Style"
                    ElseIf udtCount.Pleats = True Then
                        gsCurrentNav = "Pleats"
                    ElseIf giGarmentType = 4 And udtCount.SheathLenOption = True Then
                        gsCurrentNav = "Jacket Length"
                    ElseIf giGarmentType = 7 And udtCount.SheathLenOption = True Then
                        gsCurrentNav = "Sheath Length"
                    Else
                        gsCurrentNav = "Integrated Pocket"
                        navNext.Enabled = False
                    End If
                ' From Sleeve Style onward the chain grows: the sleeve sub-steps, the collar
                ' sub-steps and Facings and Lining are tested only in this Case and the ones after
                ' it. Cases above Sleeve Style go from Collar Style straight to Hemline Sweep, so
                ' those steps appear only after the sleeve or collar step has been visited.
                Case "Sleeve Style"
                    ' Sleeve Length is offered here only when SleeveLenOption is True; with it
                    ' False the chain moves to the sleeve hem shape, cuff and placket tests.
                    If udtCount.SleeveLenOption = True Then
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
                    ElseIf udtCount.Linings = True Then
                        gsCurrentNav = "Facings and Lining"
                    ElseIf udtCount.HemlineSweep = True Then
                        gsCurrentNav = "Hemline Sweep"
                    ElseIf udtCount.HemShape = True Then
                        gsCurrentNav = "Hem Shape"
                    ElseIf udtCount.HemlineTreatment = True And udtStyle.HemShape = 1 Then
                        gsCurrentNav = "Hemline Treatment"
                    ElseIf udtCount.TrainStyle = True Then
                        gsCurrentNav = "Train Style"
                    ElseIf udtCount.Pleats = True Then
                        gsCurrentNav = "Pleats"
                    ElseIf giGarmentType = 4 And udtCount.SheathLenOption = True Then
                        gsCurrentNav = "Jacket Length"
                    ElseIf giGarmentType = 7 And udtCount.SheathLenOption = True Then
                        gsCurrentNav = "Sheath Length"
                    Else
                        gsCurrentNav = "Integrated Pocket"
                        navNext.Enabled = False
                    End If

                ' Sleeve Length may be reached either from Sleeve Style or by style name (Dolman,
                ' Kimono, Peasant, Warm Up); in both cases the chain continues with the sleeve
                ' sub-steps below.
                Case "Sleeve Length"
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
                    ElseIf udtCount.Linings = True Then
                        gsCurrentNav = "Facings and Lining"
                    ElseIf udtCount.HemlineSweep = True Then
                        gsCurrentNav = "Hemline Sweep"
                    ElseIf udtCount.HemShape = True Then
                        gsCurrentNav = "Hem Shape"
                    ElseIf udtCount.HemlineTreatment = True And udtStyle.HemShape = 1 Then
                        gsCurrentNav = "Hemline Treatment"
                    ElseIf udtCount.TrainStyle = True Then
                        gsCurrentNav = "Train Style"
                    ElseIf udtCount.Pleats = True Then
                        gsCurrentNav = "Pleats"
                    ElseIf giGarmentType = 4 And udtCount.SheathLenOption = True Then
                        gsCurrentNav = "Jacket Length"
                    ElseIf giGarmentType = 7 And udtCount.SheathLenOption = True Then
                        gsCurrentNav = "Sheath Length"
                    Else
                        gsCurrentNav = "Integrated Pocket"
                        navNext.Enabled = False
                    End If
                ' After Train Style this Case tests Pleats and the length steps, then the next
                ' step is the pocket step.
                Case "Sleeve Hemline Shape"
                    ' Reached from Sleeve Style or Sleeve Length when SleeveHemShape is True; the
                    ' cuff and placket tests come next, then the collar steps.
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
                    ElseIf udtCount.Linings = True Then
                        gsCurrentNav = "Facings and Lining"
                    ElseIf udtCount.HemlineSweep = True Then
                        gsCurrentNav = "Hemline Sweep"
                    ElseIf udtCount.HemShape = True Then
                        gsCurrentNav = "Hem Shape"
                    ElseIf udtCount.HemlineTreatment = True And udtStyle.HemShape = 1 Then
                        gsCurrentNav = "Hemline Treatment"
                    ElseIf udtCount.TrainStyle = True Then
                        gsCurrentNav = "Train Style"
                    ElseIf udtCount.Pleats = True Then
                        gsCurrentNav = "Pleats"
                    ElseIf giGarmentType = 4 And udtCount.SheathLenOption = True Then
                        gsCurrentNav = "Jacket Length"
                    ElseIf giGarmentType = 7 And udtCount.SheathLenOption = True Then
                        gsCurrentNav = "Sheath Length"
                    Else
                        gsCurrentNav = "Integrated Pocket"
                        navNext.Enabled = False
                    End If
                ' After the cuff, the placket is tried, then the collar steps.
                Case "Sleeve Cuff"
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
                    ElseIf udtCount.Linings = True Then
                        gsCurrentNav = "Facings and Lining"
                    ElseIf udtCount.HemlineSweep = True Then
                        gsCurrentNav = "Hemline Sweep"
                    ElseIf udtCount.HemShape = True Then
                        gsCurrentNav = "Hem Shape"
                    ElseIf udtCount.HemlineTreatment = True And udtStyle.HemShape = 1 Then
                        gsCurrentNav = "Hemline Treatment"
                    ElseIf udtCount.TrainStyle = True Then
                        gsCurrentNav = "Train Style"
                    ElseIf udtCount.Pleats = True Then
                        gsCurrentNav = "Pleats"
                    ElseIf giGarmentType = 4 And udtCount.SheathLenOption = True Then
                        gsCurrentNav = "Jacket Length"
                    ElseIf giGarmentType = 7 And udtCount.SheathLenOption = True Then
                        gsCurrentNav = "Sheath Length"
                    Else
                        gsCurrentNav = "Integrated Pocket"
                        navNext.Enabled = False
                    End If
                ' The sleeve sub-steps are done; the collar steps follow, starting with Collar
                ' Style.
                Case "Sleeve Placket"
                    If udtCount.CollarStyle = True Then
                        gsCurrentNav = "Collar Style"
                    ElseIf udtCount.CollarRollType = True Then
                        gsCurrentNav = "Collar Roll Type"
                    ElseIf udtCount.CollarShawlType = True Then
                        gsCurrentNav = "Shawl Collar Style"
                    ElseIf udtCount.CollarLapelStyle = True Then
                        gsCurrentNav = "Lapel Style"
                    ElseIf udtCount.Linings = True Then
                        gsCurrentNav = "Facings and Lining"
                    ElseIf udtCount.HemlineSweep = True Then
                        gsCurrentNav = "Hemline Sweep"
                    ElseIf udtCount.HemShape = True Then
                        gsCurrentNav = "Hem Shape"
                    ElseIf udtCount.HemlineTreatment = True And udtStyle.HemShape = 1 Then
                        gsCurrentNav = "Hemline Treatment"
                    ElseIf udtCount.TrainStyle = True Then
                        gsCurrentNav = "Train Style"
                    ElseIf udtCount.Pleats = True Then
                        gsCurrentNav = "Pleats"
                    ElseIf giGarmentType = 4 And udtCount.SheathLenOption = True Then
                        gsCurrentNav = "Jacket Length"
                    ElseIf giGarmentType = 7 And udtCount.SheathLenOption = True Then
                        gsCurrentNav = "Sheath Length"
                    Else
                        gsCurrentNav = "Integrated Pocket"
                        navNext.Enabled = False
                    End If
                ' After Collar Style the collar sub-steps are tried: roll type, shawl collar,
                ' lapel, then Facings and Lining.
                Case "Collar Style"
                    ' Collar Roll Type, Shawl Collar Style and Lapel Style are tested in that
                    ' order; more than one can be visited in a row if their flags are all True.
                    If udtCount.CollarRollType = True Then
                        gsCurrentNav = "Collar Roll Type"
                    ElseIf udtCount.CollarShawlType = True Then
                        gsCurrentNav = "Shawl Collar Style"
                    ElseIf udtCount.CollarLapelStyle = True Then
                        gsCurrentNav = "Lapel Style"
                    ElseIf udtCount.Linings = True Then
                        gsCurrentNav = "Facings and Lining"
                    ElseIf udtCount.HemlineSweep = True Then
                        gsCurrentNav = "Hemline Sweep"
                    ElseIf udtCount.HemShape = True Then
                        gsCurrentNav = "Hem Shape"
                    ElseIf udtCount.HemlineTreatment = True And udtStyle.HemShape = 1 Then
                        gsCurrentNav = "Hemline Treatment"
                    ElseIf udtCount.TrainStyle = True Then
                        gsCurrentNav = "Train Style"
                    ElseIf udtCount.Pleats = True Then
                        gsCurrentNav = "Pleats"
                    ElseIf giGarmentType = 4 And udtCount.SheathLenOption = True Then
                        gsCurrentNav = "Jacket Length"
                    ElseIf giGarmentType = 7 And udtCount.SheathLenOption = True Then
                        gsCurrentNav = "Sheath Length"
                    Else
                        gsCurrentNav = "Integrated Pocket"
                        navNext.Enabled = False
                    End If
                ' After the roll type the shawl and lapel steps are tried, then linings.
                Case "Collar Roll Type"
                    If udtCount.CollarShawlType = True Then
                        gsCurrentNav = "Shawl Collar Style"
                    ElseIf udtCount.CollarLapelStyle = True Then
                        gsCurrentNav = "Lapel Style"
                    ElseIf udtCount.Linings = True Then
                        gsCurrentNav = "Facings and Lining"
                    ElseIf udtCount.HemlineSweep = True Then
                        gsCurrentNav = "Hemline Sweep"
                    ElseIf udtCount.HemShape = True Then
                        gsCurrentNav = "Hem Shape"
                    ElseIf udtCount.HemlineTreatment = True And udtStyle.HemShape = 1 Then
                        gsCurrentNav = "Hemline Treatment"
                    ElseIf udtCount.TrainStyle = True Then
                        gsCurrentNav = "Train Style"
                    ElseIf udtCount.Pleats = True Then
                        gsCurrentNav = "Pleats"
                    ElseIf giGarmentType = 4 And udtCount.SheathLenOption = True Then
                        gsCurrentNav = "Jacket Length"
                    ElseIf giGarmentType = 7 And udtCount.SheathLenOption = True Then
                        gsCurrentNav = "Sheath Length"
                    Else
                        gsCurrentNav = "Integrated Pocket"
                        navNext.Enabled = False
                    End If

                ' From here the order is Linings, Hemline Sweep, Hem Shape, Hemline Treatment,
                ' Train Style, Pleats and the length steps, then the pocket step.
                Case "Shawl Collar Style"
                    ' Shawl Collar Style does not test CollarLapelStyle, so a Lapel Style step is
                    ' skipped when the user comes through the shawl collar step.
                    If udtCount.Linings = True Then
                        gsCurrentNav = "Facings and Lining"
                    ElseIf udtCount.HemlineSweep = True Then
                        gsCurrentNav = "Hemline Sweep"
                    ElseIf udtCount.HemShape = True Then
                        gsCurrentNav = "Hem Shape"
                    ElseIf udtCount.HemlineTreatment = True And udtStyle.HemShape = 1 Then
                        gsCurrentNav = "Hemline Treatment"
                    ElseIf udtCount.TrainStyle = True Then
                        gsCurrentNav = "Train Style"
                    ElseIf udtCount.Pleats = True Then
                        gsCurrentNav = "Pleats"
                    ElseIf giGarmentType = 4 And udtCount.SheathLenOption = True Then
                        gsCurrentNav = "Jacket Length"
                    ElseIf giGarmentType = 7 And udtCount.SheathLenOption = True Then
                        gsCurrentNav = "Sheath Length"
                    Else
                        gsCurrentNav = "Integrated Pocket"
                        navNext.Enabled = False
                    End If
                ' The collar sub-steps are done; Facings and Lining is tried next, then the hem
                ' steps.
                Case "Lapel Style"
                    If udtCount.Linings = True Then
                        gsCurrentNav = "Facings and Lining"
                    ElseIf udtCount.HemlineSweep = True Then
                        gsCurrentNav = "Hemline Sweep"
                    ElseIf udtCount.HemShape = True Then
                        gsCurrentNav = "Hem Shape"
                    ElseIf udtCount.HemlineTreatment = True And udtStyle.HemShape = 1 Then
                        gsCurrentNav = "Hemline Treatment"
                    ElseIf udtCount.TrainStyle = True Then
                        gsCurrentNav = "Train Style"
                    ElseIf udtCount.Pleats = True Then
                        gsCurrentNav = "Pleats"
                    ElseIf giGarmentType = 4 And udtCount.SheathLenOption = True Then
                        gsCurrentNav = "Jacket Length"
                    ElseIf giGarmentType = 7 And udtCount.SheathLenOption = True Then
                        gsCurrentNav = "Sheath Length"
                    Else
                        gsCurrentNav = "Integrated Pocket"
                        navNext.Enabled = False
                    End If
                ' After linings the chain moves into the hem steps.
                Case "Facings and Lining"
                    If udtCount.HemlineSweep = True Then
                        gsCurrentNav = "Hemline Sweep"
                    ElseIf udtCount.HemShape = True Then
                        gsCurrentNav = "Hem Shape"
                    ElseIf udtCount.HemlineTreatment = True And udtStyle.HemShape = 1 Then
                        gsCurrentNav = "Hemline Treatment"
                    ElseIf udtCount.TrainStyle = True Then
                        gsCurrentNav = "Train Style"
                    ElseIf udtCount.Pleats = True Then
                        gsCurrentNav = "Pleats"
                    ElseIf giGarmentType = 4 And udtCount.SheathLenOption = True Then
                        gsCurrentNav = "Jacket Length"
                    ElseIf giGarmentType = 7 And udtCount.SheathLenOption = True Then
                        gsCurrentNav = "Sheath Length"
                    Else
                        gsCurrentNav = "Integrated Pocket"
                        navNext.Enabled = False
                    End If
                ' From Hemline Sweep the hem shape comes next, then the treatment, train, pleats
                ' and length steps.
                Case "Hemline Sweep"
                    If udtCount.HemShape = True Then
                        gsCurrentNav = "Hem Shape"
                    ElseIf udtCount.HemlineTreatment = True And udtStyle.HemShape = 1 Then
                        gsCurrentNav = "Hemline Treatment"
                    ElseIf udtCount.TrainStyle = True Then
                        gsCurrentNav = "Train Style"
                    ElseIf udtCount.Pleats = True Then
                        gsCurrentNav = "Pleats"
                    ElseIf giGarmentType = 4 And udtCount.SheathLenOption = True Then
                        gsCurrentNav = "Jacket Length"
                    ElseIf giGarmentType = 7 And udtCount.SheathLenOption = True Then
                        gsCurrentNav = "Sheath Length"
                    Else
                        gsCurrentNav = "Integrated Pocket"
                        navNext.Enabled = False
                    End If
                ' Hemline Treatment still needs udtStyle.HemShape equal to 1 here; the shape
                ' chosen on the Hem Shape step decides whether the treatment step follows.
                Case "Hem Shape"
                    If udtCount.HemlineTreatment = True And udtStyle.HemShape = 1 Then
                        gsCurrentNav = "Hemline Treatment"
                    ElseIf udtCount.TrainStyle = True Then
                        gsCurrentNav = "Train Style"
                    ElseIf udtCount.Pleats = True Then
                        gsCurrentNav = "Pleats"
                    ElseIf giGarmentType = 4 And udtCount.SheathLenOption = True Then
                        gsCurrentNav = "Jacket Length"
                    ElseIf giGarmentType = 7 And udtCount.SheathLenOption = True Then
                        gsCurrentNav = "Sheath Length"
                    Else
                        gsCurrentNav = "Integrated Pocket"
                        navNext.Enabled = False
                    End If
                ' After the hem treatment, the train and pleats steps follow.
                Case "Hemline Treatment"
                    If udtCount.TrainStyle = True Then
                        gsCurrentNav = "Train Style"
                    ElseIf udtCount.Pleats = True Then
                        gsCurrentNav = "Pleats"
                    ElseIf giGarmentType = 4 And udtCount.SheathLenOption = True Then
                        gsCurrentNav = "Jacket Length"
                    ElseIf giGarmentType = 7 And udtCount.SheathLenOption = True Then
                        gsCurrentNav = "Sheath Length"
                    Else
                        gsCurrentNav = "Integrated Pocket"
                        navNext.Enabled = False
                    End If
                ' Train Waist is offered when udtStyle.TrainStyle is greater than 0; a value of 0
                ' or less passes over it. No udtCount flag guards Train Waist, and this Case is
                ' the only way to reach it.
                Case "Train Style"
                    If udtStyle.TrainStyle > 0 Then
                        gsCurrentNav = "Train Waist"
                    ElseIf udtCount.Pleats = True Then
                        gsCurrentNav = "Pleats"
                    ElseIf giGarmentType = 4 And udtCount.SheathLenOption = True Then
                        gsCurrentNav = "Jacket Length"
                    ElseIf giGarmentType = 7 And udtCount.SheathLenOption = True Then
                        gsCurrentNav = "Sheath Length"
                    Else
                        gsCurrentNav = "Integrated Pocket"
                        navNext.Enabled = False
                    End If
                ' After Train Waist the chain moves to pleats, then the length steps.
                Case "Train Waist"
                    If udtCount.Pleats = True Then
                        gsCurrentNav = "Pleats"
                    ElseIf giGarmentType = 4 And udtCount.SheathLenOption = True Then
                        gsCurrentNav = "Jacket Length"
                    ElseIf giGarmentType = 7 And udtCount.SheathLenOption = True Then
                        gsCurrentNav = "Sheath Length"
                    Else
                        gsCurrentNav = "Integrated Pocket"
                        navNext.Enabled = False
                    End If
                ' Pleats is the last step before the length steps; only garment types 4 and 7 can
                ' get a length step.
                Case "Pleats"
                    If giGarmentType = 4 And udtCount.SheathLenOption = True Then
                        gsCurrentNav = "Jacket Length"
                    ElseIf giGarmentType = 7 And udtCount.SheathLenOption = True Then
                        gsCurrentNav = "Sheath Length"
                    Else
                        gsCurrentNav = "Integrated Pocket"
                        navNext.Enabled = False
                    End If
                ' Jacket Length and Sheath Length are always followed directly by the pocket step.
                Case "Jacket Length"
                    gsCurrentNav = "Integrated Pocket"
                    navNext.Enabled = False
                Case "Sheath Length"
                    gsCurrentNav = "Integrated Pocket"
                    navNext.Enabled = False
                ' Catches "Integrated Pocket" itself and any name not listed, including an empty
                ' or misspelled step name. Calling the method again at the end therefore keeps the
                ' pocket step and keeps Next disabled.
                Case Else
                    gsCurrentNav = "Integrated Pocket"
                    navNext.Enabled = False
            End Select

            ' Runs after every Case, so gsPreviousNav always equals the newly chosen step, not the
            ' step the user just left.
            gsPreviousNav = gsCurrentNav
            ' giNavFlag is read but not changed here, so the slot written is whatever the caller
            ' set beforehand. If the index is not valid for giNavigation, the failure lands in the
            ' Catch after gsCurrentNav and gsPreviousNav have already changed.
            giNavigation(giNavFlag) = gsPreviousNav

        Catch ex As Exception

            ' GetCurrentMethod().Name gives "VELROVEXGetTopsCurrentNavItem", which is passed to
            ' GeneralError with the exception. Nothing is rethrown here, so the caller does not
            ' see the failure.
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name

            ' By the time any exception reaches here, gsCurrentNav and navNext.Enabled may already
            ' have been changed by the Select Case, while giNavigation may not yet hold the new
            ' name, so the globals can disagree after a logged error.
            GeneralError(sProcName, ex)

        End Try
    End Sub

End Module
