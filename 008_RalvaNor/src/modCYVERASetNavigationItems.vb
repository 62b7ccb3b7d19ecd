' Advances a step-by-step style wizard by one step. Each of the four routines reads the current
' step name from gsCurrentNav, picks the next step that applies to the garment, and writes that
' name back. The choice depends on state set elsewhere: yes/no flags in udtCount that say which
' option steps exist, chosen values in udtStyle and udtStyleText, and giGarmentType. When no later
' step applies, most branches land on "Integrated Pocket" and disable navNext, and nothing here
' enables it again. Each routine ends by copying the chosen step to gsPreviousNav and into
' giNavigation at index giNavFlag, which it reads but never changes.
Option Strict Off
Option Explicit On

''' <summary>
''' There is one routine per garment family: tops, jumpsuit, pants and a fit garment. Each one
''' writes its step order as an If/ElseIf chain under every possible current step. The first true
''' test wins, so a later step is reached only when every earlier candidate in that chain is False.
''' Each Case repeats the tail of the order instead of sharing it. To reorder or add a step, edit
''' every Case whose list contains the neighbouring steps.
''' </summary>
Module modCYVERASetNavigationItems
    ''' <summary>
    ''' Moves the tops wizard one step forward. The full order is Center Back Style, Yokes, Yoke
    ''' Seam, front and back darts, torso dart counts, necklines, closures, Waist Fit, the sleeve
    ''' group, the collar group, Facings and Lining, the hem steps, Train Style, Pleats and Jacket
    ''' Length, then Integrated Pocket. Each Case lists only the steps it may lead to, and some
    ''' Cases leave out candidates that others include, so the path depends on where the user is
    ''' now. No handler is present, so an exception reaches the caller before gsPreviousNav and
    ''' giNavigation are updated.
    ''' </summary>
    Friend Sub CYVERAGetTopsCurrentNavItem()
        'Written in: FG2.0
        'Last Updated in: FG2.0

        Select Case gsCurrentNav
            ' Style is the first step. Dolman, Kimono and Peplum styles each get a dedicated
            ' follow-up step. Every other style enters the general chain below.
            Case "Style"

                ' UStyle holds the chosen style as text and is compared against these literal
                ' names. A style name that is spelled differently goes to Case Else.
                Select Case udtStyleText.UStyle

                    ' Dolman and Kimono share one underarm step. The Case for that step resumes at
                    ' Front Darts, so these styles are never offered Center Back Style, Yokes or
                    ' Yoke Seam.
                    Case "Dolman", "Kimono"

                        gsCurrentNav = "Kimono/Dolman Underarm Style"

                    ' Peplum also has its own step. Its Case below starts at Front Darts, so the
                    ' center back and yoke steps are skipped for Peplum as well.
                    Case "Peplum"

                        gsCurrentNav = "Peplum Style"

                    Case Else
                        ' Both conditions are required. With giGarmentType 4 but CbBackStyle
                        ' False, or with CbBackStyle True on any other type, the chain goes on to
                        ' the Yokes test.
                        If giGarmentType = 4 And udtCount.CbBackStyle = True Then ' For Center Back Style
                            gsCurrentNav = "Center Back Style"
                        ElseIf udtCount.Yoke = True Then
                            gsCurrentNav = "Yokes"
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
                        ElseIf udtStyleText.UStyle = "Dolman" Or udtStyleText.UStyle = "Kimono" Or udtStyleText.UStyle = "Peasant" Then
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
                        ElseIf giGarmentType = 4 And udtCount.SheathLenOption = True Then
                            gsCurrentNav = "Jacket Length"
                        Else
                            ' Integrated Pocket is the fallback last step, used when every test
                            ' above is False.
                            gsCurrentNav = "Integrated Pocket"
                            ' navNext is disabled in the same call that chooses Integrated Pocket,
                            ' so the user cannot move past it. This routine never sets Enabled
                            ' back to True.
                            navNext.Enabled = False
                        End If
                End Select
            ' After Center Back Style, the next candidate is Yoke Seam, tested against the yoke
            ' values in udtStyle. The Yokes step is not in this list. For example, FYoke True goes
            ' straight from Center Back Style to Yoke Seam.
            Case "Center Back Style"
                ' Or evaluates both sides, and either yoke alone is enough. With both False, the
                ' chain resumes at Front Darts.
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
                ElseIf udtStyleText.UStyle = "Dolman" Or udtStyleText.UStyle = "Kimono" Or udtStyleText.UStyle = "Peasant" Then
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
                ElseIf giGarmentType = 4 And udtCount.SheathLenOption = True Then
                    gsCurrentNav = "Jacket Length"
                Else
                    gsCurrentNav = "Integrated Pocket"
                    navNext.Enabled = False
                End If
            ' After Yokes, Yoke Seam follows only when FYoke or BYoke is True in udtStyle. The
            ' Yokes count flag is not tested again. Without a yoke value set, the next step comes
            ' from the dart tests.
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
                ElseIf udtStyleText.UStyle = "Dolman" Or udtStyleText.UStyle = "Kimono" Or udtStyleText.UStyle = "Peasant" Then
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
                ElseIf giGarmentType = 4 And udtCount.SheathLenOption = True Then
                    gsCurrentNav = "Jacket Length"
                Else
                    gsCurrentNav = "Integrated Pocket"
                    navNext.Enabled = False
                End If
            ' No yoke tests are left once Yoke Seam is done, so this list starts at the dart
            ' steps.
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
                ElseIf udtStyleText.UStyle = "Dolman" Or udtStyleText.UStyle = "Kimono" Or udtStyleText.UStyle = "Peasant" Then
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
                ElseIf giGarmentType = 4 And udtCount.SheathLenOption = True Then
                    gsCurrentNav = "Jacket Length"
                Else
                    gsCurrentNav = "Integrated Pocket"
                    navNext.Enabled = False
                End If
            ' This step is reached only from Style when UStyle is Dolman or Kimono. The style-name
            ' test further down is therefore always true here. With no dart, neckline, closure or
            ' Waist Fit flag set, the next step is Sleeve Length, and Sleeve Style is never
            ' offered.
            Case "Kimono/Dolman Underarm Style"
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
                ElseIf udtStyleText.UStyle = "Dolman" Or udtStyleText.UStyle = "Kimono" Or udtStyleText.UStyle = "Peasant" Then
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
                ElseIf giGarmentType = 4 And udtCount.SheathLenOption = True Then
                    gsCurrentNav = "Jacket Length"
                Else
                    gsCurrentNav = "Integrated Pocket"
                    navNext.Enabled = False
                End If
            ' This step is reached only from Style when UStyle is Peplum. The
            ' Dolman/Kimono/Peasant test below can never fire here, so the sleeve group is entered
            ' through Sleeve Style if its flag is set.
            Case "Peplum Style"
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
                ElseIf udtStyleText.UStyle = "Dolman" Or udtStyleText.UStyle = "Kimono" Or udtStyleText.UStyle = "Peasant" Then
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
                ElseIf giGarmentType = 4 And udtCount.SheathLenOption = True Then
                    gsCurrentNav = "Jacket Length"
                Else
                    gsCurrentNav = "Integrated Pocket"
                    navNext.Enabled = False
                End If
            ' From here each Case drops the step just left and keeps the rest of the order. A flag
            ' that is True but belongs to an earlier step is therefore not revisited when moving
            ' forward.
            Case "Front Darts"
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
                ElseIf udtStyleText.UStyle = "Dolman" Or udtStyleText.UStyle = "Kimono" Or udtStyleText.UStyle = "Peasant" Then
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
                ElseIf giGarmentType = 4 And udtCount.SheathLenOption = True Then
                    gsCurrentNav = "Jacket Length"
                Else
                    gsCurrentNav = "Integrated Pocket"
                    navNext.Enabled = False
                End If
            ' Back Darts leads to the torso dart counts, and then to the neckline steps.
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
                ElseIf udtStyleText.UStyle = "Dolman" Or udtStyleText.UStyle = "Kimono" Or udtStyleText.UStyle = "Peasant" Then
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
                ElseIf giGarmentType = 4 And udtCount.SheathLenOption = True Then
                    gsCurrentNav = "Jacket Length"
                Else
                    gsCurrentNav = "Integrated Pocket"
                    navNext.Enabled = False
                End If
            ' After the front torso dart count, only the back count and later steps remain.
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
                ElseIf udtStyleText.UStyle = "Dolman" Or udtStyleText.UStyle = "Kimono" Or udtStyleText.UStyle = "Peasant" Then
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
                ElseIf giGarmentType = 4 And udtCount.SheathLenOption = True Then
                    gsCurrentNav = "Jacket Length"
                Else
                    gsCurrentNav = "Integrated Pocket"
                    navNext.Enabled = False
                End If
            ' Both torso dart counts are done, so this list starts at the neckline steps.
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
                ElseIf udtStyleText.UStyle = "Dolman" Or udtStyleText.UStyle = "Kimono" Or udtStyleText.UStyle = "Peasant" Then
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
                ElseIf giGarmentType = 4 And udtCount.SheathLenOption = True Then
                    gsCurrentNav = "Jacket Length"
                Else
                    gsCurrentNav = "Integrated Pocket"
                    navNext.Enabled = False
                End If
            ' This list has no Pleats or Jacket Length test. Those steps can still be reached by
            ' passing through a later Case that lists them, such as Waist Fit, Collar Style or
            ' Hemline Sweep. For example, with giGarmentType 4 and only SheathLenOption set, Front
            ' Neckline goes straight to Integrated Pocket, whereas Waist Fit would go to Jacket
            ' Length.
            Case "Front Neckline"
                If udtCount.BNeck = True Then
                    gsCurrentNav = "Back Neckline"
                ElseIf udtCount.UClosure = True Then
                    gsCurrentNav = "Front Closure"
                ElseIf udtCount.BClosure = True Then
                    gsCurrentNav = "Back Closure"
                ElseIf udtCount.WaistFit = True Then
                    gsCurrentNav = "Waist Fit"
                ElseIf udtStyleText.UStyle = "Dolman" Or udtStyleText.UStyle = "Kimono" Or udtStyleText.UStyle = "Peasant" Then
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
                Else
                    gsCurrentNav = "Integrated Pocket"
                    navNext.Enabled = False
                End If
            ' Same list as Front Neckline without the Back Neckline test. It also has no Jacket
            ' Length or Pleats candidate.
            Case "Back Neckline"
                If udtCount.UClosure = True Then
                    gsCurrentNav = "Front Closure"
                ElseIf udtCount.BClosure = True Then
                    gsCurrentNav = "Back Closure"
                ElseIf udtCount.WaistFit = True Then
                    gsCurrentNav = "Waist Fit"
                ElseIf udtStyleText.UStyle = "Dolman" Or udtStyleText.UStyle = "Kimono" Or udtStyleText.UStyle = "Peasant" Then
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
                Else
                    gsCurrentNav = "Integrated Pocket"
                    navNext.Enabled = False
                End If
            ' Front Closure leads to Back Closure or further. Jacket Length is not listed here.
            Case "Front Closure"
                If udtCount.BClosure = True Then
                    gsCurrentNav = "Back Closure"
                ElseIf udtCount.WaistFit = True Then
                    gsCurrentNav = "Waist Fit"
                ElseIf udtStyleText.UStyle = "Dolman" Or udtStyleText.UStyle = "Kimono" Or udtStyleText.UStyle = "Peasant" Then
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
                Else
                    gsCurrentNav = "Integrated Pocket"
                    navNext.Enabled = False
                End If
            ' Back Closure begins at Waist Fit. Its list also ends at Hemline Treatment before the
            ' fallback.
            Case "Back Closure"
                If udtCount.WaistFit = True Then
                    gsCurrentNav = "Waist Fit"
                ElseIf udtStyleText.UStyle = "Dolman" Or udtStyleText.UStyle = "Kimono" Or udtStyleText.UStyle = "Peasant" Then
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
                Else
                    gsCurrentNav = "Integrated Pocket"
                    navNext.Enabled = False
                End If
            ' Waist Fit leads into the sleeve group. The style-name test comes first, so Dolman,
            ' Kimono and Peasant go to Sleeve Length and skip Sleeve Style. This Case also lists
            ' Jacket Length for giGarmentType 4.
            Case "Waist Fit"

                If udtStyleText.UStyle = "Dolman" Or udtStyleText.UStyle = "Kimono" Or udtStyleText.UStyle = "Peasant" Then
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
                ElseIf giGarmentType = 4 And udtCount.SheathLenOption = True Then
                    gsCurrentNav = "Jacket Length"
                Else
                    gsCurrentNav = "Integrated Pocket"
                    navNext.Enabled = False
                End If
            ' Inside the sleeve group the order changes to the detailed steps. These are Sleeve
            ' Length, Sleeve Hemline Shape, Sleeve Cuff and Sleeve Placket, then Collar Style,
            ' Collar Roll Type, Shawl Collar Style, Lapel Style and Facings and Lining, and then
            ' the hem steps.
            Case "Sleeve Style"
                ' Here Sleeve Length depends on the SleeveLenOption flag, not on the style name
                ' that decides it before the sleeve group.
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
                Else
                    gsCurrentNav = "Integrated Pocket"
                    navNext.Enabled = False
                End If
            ' Sleeve Length can be reached from Sleeve Style or directly for Dolman, Kimono and
            ' Peasant. Among the sleeve steps, this is the only Case whose list includes Pleats.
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
                ElseIf udtCount.Pleats = True Then
                    gsCurrentNav = "Pleats"
                Else
                    gsCurrentNav = "Integrated Pocket"
                    navNext.Enabled = False
                End If
            ' Sleeve Hemline Shape continues with cuff and placket, and then the collar group.
            Case "Sleeve Hemline Shape"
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
                Else
                    gsCurrentNav = "Integrated Pocket"
                    navNext.Enabled = False
                End If
            ' After the cuff only the placket remains in the sleeve group, so the collar steps
            ' come next.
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
                Else
                    gsCurrentNav = "Integrated Pocket"
                    navNext.Enabled = False
                End If
            ' The sleeve group is finished, so this list starts at the collar group. It has no
            ' Pleats or Jacket Length test.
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
                Else
                    gsCurrentNav = "Integrated Pocket"
                    navNext.Enabled = False
                End If
            ' Collar Style lists Pleats and Jacket Length after the hem steps, so both can be
            ' reached directly from here.
            Case "Collar Style"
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
                ElseIf udtCount.Pleats = True Then
                    gsCurrentNav = "Pleats"
                ElseIf giGarmentType = 4 And udtCount.SheathLenOption = True Then
                    gsCurrentNav = "Jacket Length"
                Else
                    gsCurrentNav = "Integrated Pocket"
                    navNext.Enabled = False
                End If
            ' This list skips the Hemline Sweep test and adds Train Style between Hemline
            ' Treatment and Pleats. For example, with only HemlineSweep and TrainStyle set, the
            ' next step is Train Style. Train Style has no Case of its own, so the step after it
            ' is Integrated Pocket through Case Else.
            Case "Collar Roll Type"
                If udtCount.CollarShawlType = True Then
                    gsCurrentNav = "Shawl Collar Style"
                ElseIf udtCount.CollarLapelStyle = True Then
                    gsCurrentNav = "Lapel Style"
                ElseIf udtCount.Linings = True Then
                    gsCurrentNav = "Facings and Lining"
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
                Else
                    gsCurrentNav = "Integrated Pocket"
                    navNext.Enabled = False
                End If
            ' Shawl Collar Style and Lapel Style share one list. It has no Pleats or Jacket Length
            ' test, so if only those are set the next step is Integrated Pocket.
            Case "Shawl Collar Style", "Lapel Style"
                If udtCount.Linings = True Then
                    gsCurrentNav = "Facings and Lining"
                ElseIf udtCount.HemlineSweep = True Then
                    gsCurrentNav = "Hemline Sweep"
                ElseIf udtCount.HemShape = True Then
                    gsCurrentNav = "Hem Shape"
                ElseIf udtCount.HemlineTreatment = True And udtStyle.HemShape = 1 Then
                    gsCurrentNav = "Hemline Treatment"
                Else
                    gsCurrentNav = "Integrated Pocket"
                    navNext.Enabled = False
                End If
            ' After Facings and Lining, the order is Hemline Sweep, Hem Shape, Hemline Treatment
            ' and Pleats. Jacket Length is not offered from here.
            Case "Facings and Lining"
                If udtCount.HemlineSweep = True Then
                    gsCurrentNav = "Hemline Sweep"
                ElseIf udtCount.HemShape = True Then
                    gsCurrentNav = "Hem Shape"
                ElseIf udtCount.HemlineTreatment = True And udtStyle.HemShape = 1 Then
                    gsCurrentNav = "Hemline Treatment"
                ElseIf udtCount.Pleats = True Then
                    gsCurrentNav = "Pleats"
                Else
                    gsCurrentNav = "Integrated Pocket"
                    navNext.Enabled = False
                End If
            ' Hemline Sweep leads to the rest of the hem steps and then to Pleats or Jacket
            ' Length.
            Case "Hemline Sweep"
                If udtCount.HemShape = True Then
                    gsCurrentNav = "Hem Shape"
                ElseIf udtCount.HemlineTreatment = True And udtStyle.HemShape = 1 Then
                    gsCurrentNav = "Hemline Treatment"
                ElseIf udtCount.Pleats = True Then
                    gsCurrentNav = "Pleats"
                ElseIf giGarmentType = 4 And udtCount.SheathLenOption = True Then
                    gsCurrentNav = "Jacket Length"
                Else
                    gsCurrentNav = "Integrated Pocket"
                    navNext.Enabled = False
                End If
            ' Hem Shape is the only hem Case besides Collar Roll Type that offers Train Style.
            Case "Hem Shape"
                ' udtCount.HemShape gates the Hem Shape step, while udtStyle.HemShape is a
                ' separate field. Hemline Treatment follows only when that field equals 1.
                If udtCount.HemlineTreatment = True And udtStyle.HemShape = 1 Then
                    gsCurrentNav = "Hemline Treatment"
                ElseIf udtCount.TrainStyle = True Then
                    gsCurrentNav = "Train Style"
                ElseIf udtCount.Pleats = True Then
                    gsCurrentNav = "Pleats"
                ElseIf giGarmentType = 4 And udtCount.SheathLenOption = True Then
                    gsCurrentNav = "Jacket Length"
                Else
                    gsCurrentNav = "Integrated Pocket"
                    navNext.Enabled = False
                End If
            ' Only Pleats and Jacket Length can follow Hemline Treatment.
            Case "Hemline Treatment"
                If udtCount.Pleats = True Then
                    gsCurrentNav = "Pleats"
                ElseIf giGarmentType = 4 And udtCount.SheathLenOption = True Then
                    gsCurrentNav = "Jacket Length"
                Else
                    gsCurrentNav = "Integrated Pocket"
                    navNext.Enabled = False
                End If
            ' Pleats leads to Jacket Length for giGarmentType 4 when SheathLenOption is set.
            ' Otherwise it leads to the final step.
            Case "Pleats"
                If giGarmentType = 4 And udtCount.SheathLenOption = True Then
                    gsCurrentNav = "Jacket Length"
                Else
                    gsCurrentNav = "Integrated Pocket"
                    navNext.Enabled = False
                End If

            ' Jacket Length is always followed by Integrated Pocket.
            Case "Jacket Length"
                gsCurrentNav = "Integrated Pocket"
                navNext.Enabled = False
            ' Any step name not listed above, including Train Style and Integrated Pocket itself,
            ' ends at Integrated Pocket with navNext disabled.
            Case Else
                gsCurrentNav = "Integrated Pocket"
                navNext.Enabled = False
        End Select

        ' gsPreviousNav ends equal to gsCurrentNav, whichever branch was taken.
        gsPreviousNav = gsCurrentNav
        ' The step is stored at slot giNavFlag of giNavigation. This routine does not change
        ' giNavFlag, so repeated calls with the same index overwrite the same slot.
        giNavigation(giNavFlag) = gsPreviousNav
    End Sub

    ''' <summary>
    ''' Moves the jumpsuit wizard one step forward. Through darts, necklines, closures, Waist Fit,
    ''' the sleeves and the collar, the order follows the tops routine. It then switches to leg
    ''' steps: Pant Leg Style, Leotard Leg Style, Hemline and Pant Length. Many Cases here have no
    ''' Else, so when none of their tests holds, gsCurrentNav keeps its value and navNext is left as
    ''' it was. No handler is present, so exceptions reach the caller.
    ''' </summary>
    Friend Sub CYVERAGetJumpsuitCurrentNavItem()
        'Written in: FG2.0
        'Last Updated in: FG2.0

        Select Case gsCurrentNav
            Case "Style"
                ' Only Dolman and Kimono get a dedicated step here. Peplum, Center Back Style,
                ' Yokes and Yoke Seam are not part of this sequence.
                Select Case udtStyleText.UStyle
                    Case "Dolman", "Kimono"
                        gsCurrentNav = "Kimono/Dolman Underarm Style"
                    Case Else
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

                        ElseIf udtStyleText.UStyle = "Dolman" Or udtStyleText.UStyle = "Kimono" Or udtStyleText.UStyle = "Peasant" Then
                            gsCurrentNav = "Sleeve Length"
                        ElseIf udtCount.SleeveStyle = True Then
                            gsCurrentNav = "Sleeve Style"
                        ElseIf udtCount.CollarStyle = True Then
                            gsCurrentNav = "Collar Style"
                        ElseIf udtCount.PantLegStyle = True Then
                            gsCurrentNav = "Pant Leg Style"
                        ElseIf udtCount.LeotardLegStyle = True Then
                            gsCurrentNav = "Leotard Leg Style"
                            ' Leotard Leg Style is treated as a final step, and navNext is
                            ' disabled as soon as it is chosen. The Hemline and Pant Length tests
                            ' after it are reached only when LeotardLegStyle is False.
                            navNext.Enabled = False
                        ElseIf udtCount.HemlineTreatment = True Then
                            gsCurrentNav = "Hemline"
                        ElseIf udtCount.PantLenOption = True Then
                            gsCurrentNav = "Pant Length"
                        Else
                            gsCurrentNav = "Integrated Pocket"
                            navNext.Enabled = False
                        End If
                End Select
            ' This list has no Sleeve Length test. For Dolman and Kimono, the sleeve group
            ' therefore starts at Sleeve Style when that flag is set. There is also no Else: with
            ' every flag False, gsCurrentNav stays on this step and navNext is unchanged.
            Case "Kimono/Dolman Underarm Style"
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
                ElseIf udtCount.SleeveStyle = True Then
                    gsCurrentNav = "Sleeve Style"
                ElseIf udtCount.CollarStyle = True Then
                    gsCurrentNav = "Collar Style"
                ElseIf udtCount.PantLegStyle = True Then
                    gsCurrentNav = "Pant Leg Style"
                ElseIf udtCount.LeotardLegStyle = True Then
                    gsCurrentNav = "Leotard Leg Style"
                    navNext.Enabled = False
                ElseIf udtCount.HemlineTreatment = True Then
                    gsCurrentNav = "Hemline"
                ElseIf udtCount.PantLenOption = True Then
                    gsCurrentNav = "Pant Length"
                End If
            ' Front Darts keeps an Else that ends at Integrated Pocket. Most later Cases in this
            ' routine do not.
            Case "Front Darts"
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
                ElseIf udtStyleText.UStyle = "Dolman" Or udtStyleText.UStyle = "Kimono" Or udtStyleText.UStyle = "Peasant" Then
                    gsCurrentNav = "Sleeve Length"
                ElseIf udtCount.SleeveStyle = True Then
                    gsCurrentNav = "Sleeve Style"
                ElseIf udtCount.CollarStyle = True Then
                    gsCurrentNav = "Collar Style"
                ElseIf udtCount.PantLegStyle = True Then
                    gsCurrentNav = "Pant Leg Style"
                ElseIf udtCount.LeotardLegStyle = True Then
                    gsCurrentNav = "Leotard Leg Style"
                    navNext.Enabled = False
                ElseIf udtCount.HemlineTreatment = True Then
                    gsCurrentNav = "Hemline"
                ElseIf udtCount.PantLenOption = True Then
                    gsCurrentNav = "Pant Length"
                Else
                    gsCurrentNav = "Integrated Pocket"
                    navNext.Enabled = False
                End If
            ' No Else here. If none of these flags holds, the wizard stays on Back Darts and
            ' navNext keeps its previous state.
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
                ElseIf udtStyleText.UStyle = "Dolman" Or udtStyleText.UStyle = "Kimono" Or udtStyleText.UStyle = "Peasant" Then
                    gsCurrentNav = "Sleeve Length"
                ElseIf udtCount.SleeveStyle = True Then
                    gsCurrentNav = "Sleeve Style"
                ElseIf udtCount.CollarStyle = True Then
                    gsCurrentNav = "Collar Style"
                ElseIf udtCount.PantLegStyle = True Then
                    gsCurrentNav = "Pant Leg Style"
                ElseIf udtCount.LeotardLegStyle = True Then
                    gsCurrentNav = "Leotard Leg Style"
                    navNext.Enabled = False
                ElseIf udtCount.HemlineTreatment = True Then
                    gsCurrentNav = "Hemline"
                ElseIf udtCount.PantLenOption = True Then
                    gsCurrentNav = "Pant Length"
                End If
            ' The order matches Back Darts minus the front torso count. This Case also has no
            ' fallback.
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
                ElseIf udtStyleText.UStyle = "Dolman" Or udtStyleText.UStyle = "Kimono" Or udtStyleText.UStyle = "Peasant" Then
                    gsCurrentNav = "Sleeve Length"
                ElseIf udtCount.SleeveStyle = True Then
                    gsCurrentNav = "Sleeve Style"
                ElseIf udtCount.CollarStyle = True Then
                    gsCurrentNav = "Collar Style"
                ElseIf udtCount.PantLegStyle = True Then
                    gsCurrentNav = "Pant Leg Style"
                ElseIf udtCount.LeotardLegStyle = True Then
                    gsCurrentNav = "Leotard Leg Style"
                    navNext.Enabled = False
                ElseIf udtCount.HemlineTreatment = True Then
                    gsCurrentNav = "Hemline"
                ElseIf udtCount.PantLenOption = True Then
                    gsCurrentNav = "Pant Length"
                End If
            ' Starts at the neckline steps. Without any flag set, the step is left as Number Back
            ' Torso Darts.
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
                ElseIf udtStyleText.UStyle = "Dolman" Or udtStyleText.UStyle = "Kimono" Or udtStyleText.UStyle = "Peasant" Then
                    gsCurrentNav = "Sleeve Length"
                ElseIf udtCount.SleeveStyle = True Then
                    gsCurrentNav = "Sleeve Style"
                ElseIf udtCount.CollarStyle = True Then
                    gsCurrentNav = "Collar Style"
                ElseIf udtCount.PantLegStyle = True Then
                    gsCurrentNav = "Pant Leg Style"
                ElseIf udtCount.LeotardLegStyle = True Then
                    gsCurrentNav = "Leotard Leg Style"
                    navNext.Enabled = False
                ElseIf udtCount.HemlineTreatment = True Then
                    gsCurrentNav = "Hemline"
                ElseIf udtCount.PantLenOption = True Then
                    gsCurrentNav = "Pant Length"
                End If
            ' Front Neckline has no Else. The same step is recorded again if every later flag is
            ' False.
            Case "Front Neckline"
                If udtCount.BNeck = True Then
                    gsCurrentNav = "Back Neckline"
                ElseIf udtCount.UClosure = True Then
                    gsCurrentNav = "Front Closure"
                ElseIf udtCount.BClosure = True Then
                    gsCurrentNav = "Back Closure"
                ElseIf udtCount.WaistFit = True Then
                    gsCurrentNav = "Waist Fit"
                ElseIf udtStyleText.UStyle = "Dolman" Or udtStyleText.UStyle = "Kimono" Or udtStyleText.UStyle = "Peasant" Then
                    gsCurrentNav = "Sleeve Length"
                ElseIf udtCount.SleeveStyle = True Then
                    gsCurrentNav = "Sleeve Style"
                ElseIf udtCount.CollarStyle = True Then
                    gsCurrentNav = "Collar Style"
                ElseIf udtCount.PantLegStyle = True Then
                    gsCurrentNav = "Pant Leg Style"
                ElseIf udtCount.LeotardLegStyle = True Then
                    gsCurrentNav = "Leotard Leg Style"
                    navNext.Enabled = False
                ElseIf udtCount.HemlineTreatment = True Then
                    gsCurrentNav = "Hemline"
                ElseIf udtCount.PantLenOption = True Then
                    gsCurrentNav = "Pant Length"
                End If
            ' The list begins at the closures. Like its neighbours, it has no fallback to
            ' Integrated Pocket.
            Case "Back Neckline"
                If udtCount.UClosure = True Then
                    gsCurrentNav = "Front Closure"
                ElseIf udtCount.BClosure = True Then
                    gsCurrentNav = "Back Closure"
                ElseIf udtCount.WaistFit = True Then
                    gsCurrentNav = "Waist Fit"
                ElseIf udtStyleText.UStyle = "Dolman" Or udtStyleText.UStyle = "Kimono" Or udtStyleText.UStyle = "Peasant" Then
                    gsCurrentNav = "Sleeve Length"
                ElseIf udtCount.SleeveStyle = True Then
                    gsCurrentNav = "Sleeve Style"
                ElseIf udtCount.CollarStyle = True Then
                    gsCurrentNav = "Collar Style"
                ElseIf udtCount.PantLegStyle = True Then
                    gsCurrentNav = "Pant Leg Style"
                ElseIf udtCount.LeotardLegStyle = True Then
                    gsCurrentNav = "Leotard Leg Style"
                    navNext.Enabled = False
                ElseIf udtCount.HemlineTreatment = True Then
                    gsCurrentNav = "Hemline"
                ElseIf udtCount.PantLenOption = True Then
                    gsCurrentNav = "Pant Length"
                End If
            ' Front Closure moves to Back Closure, Waist Fit or the sleeve and leg steps. There is
            ' no Else.
            Case "Front Closure"
                If udtCount.BClosure = True Then
                    gsCurrentNav = "Back Closure"
                ElseIf udtCount.WaistFit = True Then
                    gsCurrentNav = "Waist Fit"
                ElseIf udtStyleText.UStyle = "Dolman" Or udtStyleText.UStyle = "Kimono" Or udtStyleText.UStyle = "Peasant" Then
                    gsCurrentNav = "Sleeve Length"
                ElseIf udtCount.SleeveStyle = True Then
                    gsCurrentNav = "Sleeve Style"
                ElseIf udtCount.CollarStyle = True Then
                    gsCurrentNav = "Collar Style"
                ElseIf udtCount.PantLegStyle = True Then
                    gsCurrentNav = "Pant Leg Style"
                ElseIf udtCount.LeotardLegStyle = True Then
                    gsCurrentNav = "Leotard Leg Style"
                    navNext.Enabled = False
                ElseIf udtCount.HemlineTreatment = True Then
                    gsCurrentNav = "Hemline"
                ElseIf udtCount.PantLenOption = True Then
                    gsCurrentNav = "Pant Length"
                End If
            ' Back Closure starts at Waist Fit. With every flag False, the step does not change.
            Case "Back Closure"
                If udtCount.WaistFit = True Then
                    gsCurrentNav = "Waist Fit"
                ElseIf udtStyleText.UStyle = "Dolman" Or udtStyleText.UStyle = "Kimono" Or udtStyleText.UStyle = "Peasant" Then
                    gsCurrentNav = "Sleeve Length"
                ElseIf udtCount.SleeveStyle = True Then
                    gsCurrentNav = "Sleeve Style"
                ElseIf udtCount.CollarStyle = True Then
                    gsCurrentNav = "Collar Style"
                ElseIf udtCount.PantLegStyle = True Then
                    gsCurrentNav = "Pant Leg Style"
                ElseIf udtCount.LeotardLegStyle = True Then
                    gsCurrentNav = "Leotard Leg Style"
                    navNext.Enabled = False
                ElseIf udtCount.HemlineTreatment = True Then
                    gsCurrentNav = "Hemline"
                ElseIf udtCount.PantLenOption = True Then
                    gsCurrentNav = "Pant Length"
                End If
            ' Like Front Darts, this Case has an Else. From Waist Fit, a garment with no later
            ' option steps ends at Integrated Pocket.
            Case "Waist Fit"
                ' Dolman, Kimono and Peasant go to Sleeve Length here before the SleeveStyle flag
                ' is considered, as in the tops routine.
                If udtStyleText.UStyle = "Dolman" Or udtStyleText.UStyle = "Kimono" Or udtStyleText.UStyle = "Peasant" Then
                    gsCurrentNav = "Sleeve Length"
                ElseIf udtCount.SleeveStyle = True Then
                    gsCurrentNav = "Sleeve Style"
                ElseIf udtCount.CollarStyle = True Then
                    gsCurrentNav = "Collar Style"
                ElseIf udtCount.PantLegStyle = True Then
                    gsCurrentNav = "Pant Leg Style"
                ElseIf udtCount.LeotardLegStyle = True Then
                    gsCurrentNav = "Leotard Leg Style"
                    navNext.Enabled = False
                ElseIf udtCount.HemlineTreatment = True Then
                    gsCurrentNav = "Hemline"
                ElseIf udtCount.PantLenOption = True Then
                    gsCurrentNav = "Pant Length"
                Else
                    gsCurrentNav = "Integrated Pocket"
                    navNext.Enabled = False
                End If
            ' In the jumpsuit order the sleeve and collar steps run straight into the leg steps,
            ' without Facings and Lining or any tops hem steps.
            Case "Sleeve Style"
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
                ElseIf udtCount.PantLegStyle = True Then
                    gsCurrentNav = "Pant Leg Style"
                ElseIf udtCount.LeotardLegStyle = True Then
                    gsCurrentNav = "Leotard Leg Style"
                    navNext.Enabled = False
                ElseIf udtCount.HemlineTreatment = True Then
                    gsCurrentNav = "Hemline"
                ElseIf udtCount.PantLenOption = True Then
                    gsCurrentNav = "Pant Length"
                End If
            ' Sleeve Length continues with hemline shape, cuff and placket, then the collar and
            ' leg steps.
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
                ElseIf udtCount.PantLegStyle = True Then
                    gsCurrentNav = "Pant Leg Style"
                ElseIf udtCount.LeotardLegStyle = True Then
                    gsCurrentNav = "Leotard Leg Style"
                    navNext.Enabled = False
                ElseIf udtCount.HemlineTreatment = True Then
                    gsCurrentNav = "Hemline"
                ElseIf udtCount.PantLenOption = True Then
                    gsCurrentNav = "Pant Length"
                End If
            ' The order is the same as after Sleeve Length, starting one step later at Sleeve
            ' Cuff.
            Case "Sleeve Hemline Shape"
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
                ElseIf udtCount.PantLegStyle = True Then
                    gsCurrentNav = "Pant Leg Style"
                ElseIf udtCount.LeotardLegStyle = True Then
                    gsCurrentNav = "Leotard Leg Style"
                    navNext.Enabled = False
                ElseIf udtCount.HemlineTreatment = True Then
                    gsCurrentNav = "Hemline"
                ElseIf udtCount.PantLenOption = True Then
                    gsCurrentNav = "Pant Length"
                End If
            ' After the cuff, the placket is the last sleeve candidate before the collar group.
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
                ElseIf udtCount.PantLegStyle = True Then
                    gsCurrentNav = "Pant Leg Style"
                ElseIf udtCount.LeotardLegStyle = True Then
                    gsCurrentNav = "Leotard Leg Style"
                    navNext.Enabled = False
                ElseIf udtCount.HemlineTreatment = True Then
                    gsCurrentNav = "Hemline"
                ElseIf udtCount.PantLenOption = True Then
                    gsCurrentNav = "Pant Length"
                End If
            ' The sleeve group is finished here, so the collar steps are the first candidates.
            Case "Sleeve Placket"
                If udtCount.CollarStyle = True Then
                    gsCurrentNav = "Collar Style"
                ElseIf udtCount.CollarRollType = True Then
                    gsCurrentNav = "Collar Roll Type"
                ElseIf udtCount.CollarShawlType = True Then
                    gsCurrentNav = "Shawl Collar Style"
                ElseIf udtCount.CollarLapelStyle = True Then
                    gsCurrentNav = "Lapel Style"
                ElseIf udtCount.PantLegStyle = True Then
                    gsCurrentNav = "Pant Leg Style"
                ElseIf udtCount.LeotardLegStyle = True Then
                    gsCurrentNav = "Leotard Leg Style"
                    navNext.Enabled = False
                ElseIf udtCount.HemlineTreatment = True Then
                    gsCurrentNav = "Hemline"
                ElseIf udtCount.PantLenOption = True Then
                    gsCurrentNav = "Pant Length"
                End If
            ' Collar Style leads to the collar sub-steps and then the leg steps. It has no
            ' fallback.
            Case "Collar Style"
                If udtCount.CollarRollType = True Then
                    gsCurrentNav = "Collar Roll Type"
                ElseIf udtCount.CollarShawlType = True Then
                    gsCurrentNav = "Shawl Collar Style"
                ElseIf udtCount.CollarLapelStyle = True Then
                    gsCurrentNav = "Lapel Style"
                ElseIf udtCount.PantLegStyle = True Then
                    gsCurrentNav = "Pant Leg Style"
                ElseIf udtCount.LeotardLegStyle = True Then
                    gsCurrentNav = "Leotard Leg Style"
                    navNext.Enabled = False
                ElseIf udtCount.HemlineTreatment = True Then
                    gsCurrentNav = "Hemline"
                ElseIf udtCount.PantLenOption = True Then
                    gsCurrentNav = "Pant Length"
                End If
            ' This list skips the Leotard Leg Style test. With only LeotardLegStyle set, the
            ' wizard stays on Collar Roll Type and navNext is not disabled.
            Case "Collar Roll Type"
                If udtCount.CollarShawlType = True Then
                    gsCurrentNav = "Shawl Collar Style"
                ElseIf udtCount.CollarLapelStyle = True Then
                    gsCurrentNav = "Lapel Style"
                ElseIf udtCount.PantLegStyle = True Then
                    gsCurrentNav = "Pant Leg Style"
                ElseIf udtCount.HemlineTreatment = True Then
                    gsCurrentNav = "Hemline"
                ElseIf udtCount.PantLenOption = True Then
                    gsCurrentNav = "Pant Length"
                End If
            ' Shawl Collar Style and Lapel Style share this list. Unlike most jumpsuit Cases, it
            ' ends with an Else.
            Case "Shawl Collar Style", "Lapel Style"
                If udtCount.PantLegStyle = True Then
                    gsCurrentNav = "Pant Leg Style"
                ElseIf udtCount.LeotardLegStyle = True Then
                    gsCurrentNav = "Leotard Leg Style"
                    navNext.Enabled = False
                ElseIf udtCount.HemlineTreatment = True Then
                    gsCurrentNav = "Hemline"
                ElseIf udtCount.PantLenOption = True Then
                    gsCurrentNav = "Pant Length"
                Else
                    gsCurrentNav = "Integrated Pocket"
                    navNext.Enabled = False
                End If
            ' Pant Leg Style does not lead to Leotard Leg Style. It moves on to Hemline, Pant
            ' Length or Integrated Pocket.
            Case "Pant Leg Style"
                If udtCount.HemlineTreatment = True Then
                    gsCurrentNav = "Hemline"
                ElseIf udtCount.PantLenOption = True Then
                    gsCurrentNav = "Pant Length"
                Else
                    gsCurrentNav = "Integrated Pocket"
                    navNext.Enabled = False
                End If
            ' Leotard Leg Style leads back to itself with navNext disabled. It is a final step
            ' that does not fall through to Integrated Pocket.
            Case "Leotard Leg Style"
                gsCurrentNav = "Leotard Leg Style"
                navNext.Enabled = False
            ' Hemline is followed by Pant Length only when PantLenOption is set.
            Case "Hemline"
                If udtCount.PantLenOption = True Then
                    gsCurrentNav = "Pant Length"
                Else
                    gsCurrentNav = "Integrated Pocket"
                    navNext.Enabled = False
                End If
            ' Pant Length is always followed by Integrated Pocket.
            Case "Pant Length"
                gsCurrentNav = "Integrated Pocket"
                navNext.Enabled = False
            ' Any step name not listed, including Integrated Pocket, leads to Integrated Pocket.
            Case Else
                gsCurrentNav = "Integrated Pocket"
                navNext.Enabled = False
        End Select

        ' As in the tops routine, both globals end holding the chosen step, and the slot index
        ' giNavFlag is not changed.
        gsPreviousNav = gsCurrentNav
        giNavigation(giNavFlag) = gsPreviousNav
    End Sub

    ''' <summary>
    ''' Moves the pants wizard one step forward. The steps are Dart Style, Waistline, Closure, Pant
    ''' Leg Style, the front and back waist dart counts, Hemline and Pant Length, ending at
    ''' Integrated Pocket. Every Case here has an Else, and Case Else repeats the Style list. The
    ''' body is wrapped in Try, so an exception is reported rather than thrown to the caller.
    ''' </summary>
    Friend Sub CYVERAGetPantsCurrentNavItem()
        'Written in: FG2.0
        'Last Updated in: FG2.0

        Try
            Select Case gsCurrentNav
                Case "Style"
                    ' The pants flags LDarts, LWaist and LClosure decide the first steps. The
                    ' top-half flags such as FDarts are not used in this routine.
                    If udtCount.LDarts = True Then
                        gsCurrentNav = "Dart Style"
                    ElseIf udtCount.LWaist = True Then
                        gsCurrentNav = "Waistline"
                    ElseIf udtCount.LClosure = True Then
                        gsCurrentNav = "Closure"
                    ElseIf udtCount.PantLegStyle = True Then
                        gsCurrentNav = "Pant Leg Style"
                    ElseIf udtCount.NumFWaistDarts = True And udtStyle.LWaist <> 3 And udtStyle.LWaist <> 7 Then
                        gsCurrentNav = "Number Front Waist Darts"
                    ElseIf udtCount.NumBWaistDarts = True And udtStyle.LWaist <> 3 And udtStyle.LWaist <> 4 Then
                        gsCurrentNav = "Number Back Waist Darts"
                    ElseIf udtCount.PantsHemline = True Then
                        gsCurrentNav = "Hemline"
                    ElseIf udtCount.PantLenOption = True Then
                        gsCurrentNav = "Pant Length"
                    Else
                        gsCurrentNav = "Integrated Pocket"
                        navNext.Enabled = False
                    End If
                ' After Dart Style the list drops that step. The same LWaist exclusions apply to
                ' both dart counts.
                Case "Dart Style"
                    If udtCount.LWaist = True Then
                        gsCurrentNav = "Waistline"
                    ElseIf udtCount.LClosure = True Then
                        gsCurrentNav = "Closure"
                    ElseIf udtCount.PantLegStyle = True Then
                        gsCurrentNav = "Pant Leg Style"
                    ElseIf udtCount.NumFWaistDarts = True And udtStyle.LWaist <> 3 And udtStyle.LWaist <> 7 Then
                        gsCurrentNav = "Number Front Waist Darts"
                    ElseIf udtCount.NumBWaistDarts = True And udtStyle.LWaist <> 3 And udtStyle.LWaist <> 4 Then
                        gsCurrentNav = "Number Back Waist Darts"
                    ElseIf udtCount.PantsHemline = True Then
                        gsCurrentNav = "Hemline"
                    ElseIf udtCount.PantLenOption = True Then
                        gsCurrentNav = "Pant Length"
                    Else
                        gsCurrentNav = "Integrated Pocket"
                        navNext.Enabled = False
                    End If
                ' After Waistline the chain starts at Closure. The LWaist value chosen by this
                ' point decides which dart count steps follow.
                Case "Waistline"
                    If udtCount.LClosure = True Then
                        gsCurrentNav = "Closure"
                    ElseIf udtCount.PantLegStyle = True Then
                        gsCurrentNav = "Pant Leg Style"
                    ElseIf udtCount.NumFWaistDarts = True And udtStyle.LWaist <> 3 And udtStyle.LWaist <> 7 Then
                        gsCurrentNav = "Number Front Waist Darts"
                    ElseIf udtCount.NumBWaistDarts = True And udtStyle.LWaist <> 3 And udtStyle.LWaist <> 4 Then
                        gsCurrentNav = "Number Back Waist Darts"
                    ElseIf udtCount.PantsHemline = True Then
                        gsCurrentNav = "Hemline"
                    ElseIf udtCount.PantLenOption = True Then
                        gsCurrentNav = "Pant Length"
                    Else
                        gsCurrentNav = "Integrated Pocket"
                        navNext.Enabled = False
                    End If
                ' Closure leads to Pant Leg Style or further.
                Case "Closure"
                    If udtCount.PantLegStyle = True Then
                        gsCurrentNav = "Pant Leg Style"
                    ElseIf udtCount.NumFWaistDarts = True And udtStyle.LWaist <> 3 And udtStyle.LWaist <> 7 Then
                        gsCurrentNav = "Number Front Waist Darts"
                    ElseIf udtCount.NumBWaistDarts = True And udtStyle.LWaist <> 3 And udtStyle.LWaist <> 4 Then
                        gsCurrentNav = "Number Back Waist Darts"
                    ElseIf udtCount.PantsHemline = True Then
                        gsCurrentNav = "Hemline"
                    ElseIf udtCount.PantLenOption = True Then
                        gsCurrentNav = "Pant Length"
                    Else
                        gsCurrentNav = "Integrated Pocket"
                        navNext.Enabled = False
                    End If
                ' Pant Leg Style is followed by the dart counts, subject to the LWaist exclusions,
                ' and then by the hem steps.
                Case "Pant Leg Style"
                    If udtCount.NumFWaistDarts = True And udtStyle.LWaist <> 3 And udtStyle.LWaist <> 7 Then
                        gsCurrentNav = "Number Front Waist Darts"
                    ElseIf udtCount.NumBWaistDarts = True And udtStyle.LWaist <> 3 And udtStyle.LWaist <> 4 Then
                        gsCurrentNav = "Number Back Waist Darts"
                    ElseIf udtCount.PantsHemline = True Then
                        gsCurrentNav = "Hemline"
                    ElseIf udtCount.PantLenOption = True Then
                        gsCurrentNav = "Pant Length"
                    Else
                        gsCurrentNav = "Integrated Pocket"
                        navNext.Enabled = False
                    End If
                ' Only the back count and the hem steps remain. With LWaist 3 or 4, the back count
                ' is skipped and the next step is Hemline, Pant Length or Integrated Pocket.
                Case "Number Front Waist Darts"
                    If udtCount.NumBWaistDarts = True And udtStyle.LWaist <> 3 And udtStyle.LWaist <> 4 Then
                        gsCurrentNav = "Number Back Waist Darts"
                    ElseIf udtCount.PantsHemline = True Then
                        gsCurrentNav = "Hemline"
                    ElseIf udtCount.PantLenOption = True Then
                        gsCurrentNav = "Pant Length"
                    Else
                        gsCurrentNav = "Integrated Pocket"
                        navNext.Enabled = False
                    End If
                ' The dart counts are done, so only Hemline and Pant Length remain before the
                ' final step.
                Case "Number Back Waist Darts"
                    If udtCount.PantsHemline = True Then
                        gsCurrentNav = "Hemline"
                    ElseIf udtCount.PantLenOption = True Then
                        gsCurrentNav = "Pant Length"
                    Else
                        gsCurrentNav = "Integrated Pocket"
                        navNext.Enabled = False
                    End If
                ' Hemline is followed by Pant Length when that option exists.
                Case "Hemline"
                    If udtCount.PantLenOption = True Then
                        gsCurrentNav = "Pant Length"
                    Else
                        gsCurrentNav = "Integrated Pocket"
                        navNext.Enabled = False
                    End If
                ' Pant Length always ends the sequence.
                Case "Pant Length"
                    gsCurrentNav = "Integrated Pocket"
                    navNext.Enabled = False
                ' Any other step name, including Integrated Pocket, starts again at the first
                ' pants step that applies, because this list repeats the Style Case. For example,
                ' with LDarts True, a call made while on Integrated Pocket returns to Dart Style.
                ' navNext stays disabled in that case.
                Case Else
                    If udtCount.LDarts = True Then
                        gsCurrentNav = "Dart Style"
                    ElseIf udtCount.LWaist = True Then
                        gsCurrentNav = "Waistline"
                    ElseIf udtCount.LClosure = True Then
                        gsCurrentNav = "Closure"
                    ElseIf udtCount.PantLegStyle = True Then
                        gsCurrentNav = "Pant Leg Style"
                    ElseIf udtCount.NumFWaistDarts = True And udtStyle.LWaist <> 3 And udtStyle.LWaist <> 7 Then
                        gsCurrentNav = "Number Front Waist Darts"
                    ElseIf udtCount.NumBWaistDarts = True And udtStyle.LWaist <> 3 And udtStyle.LWaist <> 4 Then
                        gsCurrentNav = "Number Back Waist Darts"
                    ElseIf udtCount.PantsHemline = True Then
                        gsCurrentNav = "Hemline"
                    ElseIf udtCount.PantLenOption = True Then
                        gsCurrentNav = "Pant Length"
                    Else
                        gsCurrentNav = "Integrated Pocket"
                        navNext.Enabled = False
                    End If
            End Select

            ' These writes are inside the Try. An exception thrown before this point leaves
            ' gsPreviousNav and giNavigation as they were.
            gsPreviousNav = gsCurrentNav
            giNavigation(giNavFlag) = gsPreviousNav
        Catch ex As Exception
            ' The routine looks up its own name by reflection and passes it with the exception to
            ' GeneralError. The exception is not rethrown. If only the write to giNavigation
            ' failed, gsCurrentNav and gsPreviousNav already hold the new step.
            Dim strProcedure As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(strProcedure, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Moves the fit-garment wizard through Back Darts, Number Front Waist Darts and Number Back
    ''' Waist Darts. Number Back Waist Darts is the last step: navNext is disabled whenever it is
    ''' chosen, and this sequence has no Integrated Pocket step. The Style, Back Darts and Number
    ''' Front Waist Darts Cases have no Else, so with none of their flags set gsCurrentNav stays
    ''' where it is. The body is wrapped in Try as in the pants routine.
    ''' </summary>
    Friend Sub CYVERAGetFitGarmentCurrentNavItem()
        'Written in: FG2.0
        'Last Updated in: FG2.0

        Try
            Select Case gsCurrentNav
                Case "Style"
                    ' FDarts is not a candidate here, so the first possible step is Back Darts.
                    If udtCount.BDarts = True Then
                        gsCurrentNav = "Back Darts"
                    ElseIf udtCount.NumFWaistDarts = True Then
                        gsCurrentNav = "Number Front Waist Darts"
                    ElseIf udtCount.NumBWaistDarts = True Then
                        gsCurrentNav = "Number Back Waist Darts"
                        ' navNext is disabled together with choosing the back count. Reaching it
                        ' from Style by skipping the earlier steps still ends the sequence.
                        navNext.Enabled = False
                    End If
                Case "Back Darts"
                    ' From Back Darts, the front count comes first when its flag is set. Otherwise
                    ' the back count is tried.
                    If udtCount.NumFWaistDarts = True Then
                        gsCurrentNav = "Number Front Waist Darts"
                    ElseIf udtCount.NumBWaistDarts = True Then
                        gsCurrentNav = "Number Back Waist Darts"
                        navNext.Enabled = False
                    End If
                Case "Number Front Waist Darts"
                    ' If NumBWaistDarts is False, the wizard stays on Number Front Waist Darts and
                    ' navNext is not changed.
                    If udtCount.NumBWaistDarts = True Then
                        gsCurrentNav = "Number Back Waist Darts"
                        navNext.Enabled = False
                    End If
                ' Every other name, including Number Back Waist Darts itself, lands on Number Back
                ' Waist Darts with navNext disabled, whatever the NumBWaistDarts flag says. For
                ' example, a call from Style with every flag False leaves Style in place, but an
                ' unlisted name jumps here.
                Case Else
                    gsCurrentNav = "Number Back Waist Darts"
                    navNext.Enabled = False
            End Select

            ' Recorded inside the Try, as in the pants routine. Slot giNavFlag of giNavigation is
            ' overwritten with the chosen step.
            gsPreviousNav = gsCurrentNav
            giNavigation(giNavFlag) = gsPreviousNav
        Catch ex As Exception
            ' The procedure name found by reflection identifies this routine to GeneralError. The
            ' exception is handled here and not passed to the caller.
            Dim strProcedure As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(strProcedure, ex)
        End Try
    End Sub

End Module
