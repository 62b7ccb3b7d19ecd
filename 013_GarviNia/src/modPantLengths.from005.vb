' Members of 005's modPantLengths that the code compiled into 013 calls and no module compiled into 013
' holds: copied from 005_BriroRia/src/modPantLengths.4.vb as they stand.
Partial Module modPantLengths
    Dim Int1 As Point2D


    Friend Sub DrawPantFlaredBackHemline(ByRef SideHip As Point2d, ByRef SideHem As Point2d, ByRef CenterHem As Point2d)
        'allowance line along the hem
        Locate(SideHem, SideHip, udtSetting.SeamAll, P0)
        LinePt(SideHem, P0, udtSetting.SeamAll, -gdRAngle, P0)

        'hemline line
        Locate(SideHip, SideHem, udtSetting.SeamAll, P1)
        LinePt(SideHip, P1, udtSetting.SeamAll, gdRAngle, P1)

        Locate(P0, P1, -udtSetting.HemWidth, Int1)
        DrawHemlineSeam(P0, Int1)

        Select Case udtStyle.BClosure
            ' Back closure 1 draws the same centre allowance line and curve as Culottes, whatever
            ' the leg style.
            Case 1
                dpP0.X = CenterHem.X - udtSetting.SeamAll
                dpP0.Y = CenterHem.Y
                dpP1.X = CenterHem.X - udtSetting.SeamAll
                dpP1.Y = CenterHem.Y - udtSetting.HemWidth
                DrawHemlineSeam(dpP0, dpP1)

                dpP0.X = CenterHem.X - udtSetting.SeamAll
                dpP0.Y = CenterHem.Y - udtSetting.HemWidth
                dpP1.X = CenterHem.X + 0.25
                dpP1.Y = CenterHem.Y - udtSetting.HemWidth
                DrawHemlineSeamCurve(dpP0, dpP1, Int1)

            Case Else
                Select Case udtStyleText.LStyle
                    Case "Culottes"
                        dpP0.X = CenterHem.X - udtSetting.SeamAll
                        dpP0.Y = CenterHem.Y
                        dpP1.X = CenterHem.X - udtSetting.SeamAll
                        dpP1.Y = CenterHem.Y - udtSetting.HemWidth
                        DrawHemlineSeam(dpP0, dpP1)

                        dpP0.X = CenterHem.X - udtSetting.SeamAll
                        dpP0.Y = CenterHem.Y - udtSetting.HemWidth
                        dpP1.X = CenterHem.X + 0.25
                        dpP1.Y = CenterHem.Y - udtSetting.HemWidth
                        DrawHemlineSeamCurve(dpP0, dpP1, Int1)

                    Case Else
                        ' With no closure and no culottes, the curve starts at the centre hem
                        ' itself, with no SeamAll offset.
                        dpP0.X = CenterHem.X
                        dpP0.Y = CenterHem.Y - udtSetting.HemWidth
                        dpP1.X = CenterHem.X + 0.25
                        dpP1.Y = CenterHem.Y - udtSetting.HemWidth
                        DrawHemlineSeamCurve(dpP0, dpP1, Int1)
                End Select

        End Select

    End Sub


    Friend Sub DrawPantFlaredFrontHemline(ByRef SideHip As Point2d, ByRef SideHem As Point2d, ByRef CenterHem As Point2d)
        'allowance line along the hem
        Locate(SideHem, SideHip, udtSetting.SeamAll, P0)
        ' P0 is SeamAll off the side seam at the hem and P1 the same at the hip. The right-angle
        ' signs are reversed in the back hemline to mirror this.
        LinePt(SideHem, P0, udtSetting.SeamAll, gdRAngle, P0)

        'hemline line
        Locate(SideHip, SideHem, udtSetting.SeamAll, P1)
        LinePt(SideHip, P1, udtSetting.SeamAll, -gdRAngle, P1)

        ' Negating HemWidth puts Int1 on the side of P0 away from P1, so the hem allowance runs
        ' past the allowance line.
        Locate(P0, P1, -udtSetting.HemWidth, Int1)
        DrawHemlineSeam(P0, Int1)

        dpP0.X = CenterHem.X + udtSetting.SeamAll
        dpP0.Y = CenterHem.Y - udtSetting.HemWidth
        dpP1.X = CenterHem.X - 0.25
        dpP1.Y = CenterHem.Y - udtSetting.HemWidth
        DrawHemlineSeamCurve(dpP0, dpP1, Int1)

        Select Case udtStyleText.LStyle
            Case "Culottes"
                dpP0.X = CenterHem.X + udtSetting.SeamAll
                dpP0.Y = CenterHem.Y
                dpP1.X = CenterHem.X + udtSetting.SeamAll
                dpP1.Y = CenterHem.Y - udtSetting.HemWidth
                ' Culottes get a vertical allowance line at the centre, SeamAll out from the
                ' centre hem and HemWidth long.
                DrawHemlineSeam(dpP0, dpP1)

        End Select
    End Sub


    'Draw front pant with staggered seams for puzzle pieces.
    Friend Sub DrawPuzzlePantsFrontSSInseam(ByRef FSideHip As Point2d, ByRef FCrotchPt As Point2d, _
                                            ByRef FGrain As Double, ByRef FHem As Double, ByRef Ss As Point2d, ByRef Inseam As Point2d)

        ' The ByRef FSideHip, FCrotchPt, FGrain and FHem parameters hide the module fields of the
        ' same names inside this sub.
        Dim SideMid As Double
        Dim SS1 As Point2d
        Dim SS2 As Point2d

        ' The tier 1/2 seam sits halfway in height between the crotch point and the inseam end.
        LocateMid(FCrotchPt, Inseam, dpP0)
        SideMid = dpP0.Y
        ' Tier seams span the hem width plus KneeCir on each side, centred FGrain from the side
        ' hip.
        SS1.X = FSideHip.X + FGrain - FHem / 2 - udtSetting.KneeCir
        SS1.Y = SideMid
        SS2.X = FSideHip.X + FGrain + FHem / 2 + udtSetting.KneeCir
        SS2.Y = SideMid
        dpP0.X = FSideHip.X
        dpP0.Y = FSideHip.Y - (ONE + udtSetting.HipShape)
        Dim In1 As Point2d
        Dim In2 As Point2d
        ' Tier 1 top corners lie midway from the crotch point and the side seam start toward the
        ' mid-leg points, levelled to In2.
        LocateMid(FCrotchPt, SS2, In2)
        LocateMid(dpP0, SS1, In1)
        In1.Y = In2.Y
        Dim Inn1 As Point2d
        Dim Inn2 As Point2d
        LocateMid(SS2, Inseam, Inn2)
        LocateMid(SS1, Ss, Inn1)
        Inn1.Y = Inn2.Y
        ' These offsets come after levelling and tilt each seam so the pieces stagger: tier 1 top
        ' rises 3 at In1, the tier 1/2 seam is 4 higher at SS2 than at SS1, and the tier 2/3 seam
        ' differs by 6.
        In1.Y = In1.Y + 3
        SS2.Y = SS2.Y + 2
        SS1.Y = SS1.Y - 2
        Inn1.Y = Inn1.Y + 3
        Inn2.Y = Inn2.Y - 3

        dpP0.X = FSideHip.X
        dpP0.Y = FSideHip.Y - (ONE + udtSetting.HipShape)
        ' The side seam starts ONE + HipShape below the side hip.
        AddLineBP(dpP0, In1)
        'Front Inseam
        dpP1.X = In2.X
        dpP1.Y = In2.Y + 0.25
        AddArcBP(FCrotchPt, dpP1, In2)
        AddLineBP(In1, In2)
        'Draw the left side seam of the front tier 1
        gActiveCAD.SetLayer(-1, 109)
        gActiveCAD.SetColor(-1, colLSFront)
        LegLength = LINELENGTH(In1, In2)
        ' Shared edges are drawn again after each layer change so every tier layer holds its own
        ' closed rectangle.
        AddLineBP(In1, In2)
        'Create rectangle
        AddLineBP(In1, SS1)
        AddLineBP(In2, SS2)
        AddLineBP(SS1, SS2)
        dpP0.X = In1.X + 2
        dpP0.Y = In1.Y - 4
        gsPieceName = "Tier 1"
        DrawText(dpP0, 109)

        'Draw the left side seam of the front tier 2
        gActiveCAD.SetLayer(-1, 110)
        gActiveCAD.SetColor(-1, colLSSFront)
        AddLineBP(SS1, SS2)
        'Create rectangle
        AddLineBP(SS1, Inn1)
        AddLineBP(SS2, Inn2)
        AddLineBP(Inn1, Inn2)
        dpP0.X = SS1.X + 2
        dpP0.Y = SS1.Y - 1
        gsPieceName = "Tier 2"
        DrawText(dpP0, 110)

        'Draw the left side seam of the front tier 3
        gActiveCAD.SetLayer(-1, 111)
        gActiveCAD.SetColor(-1, colLCFront)
        AddLineBP(Inn1, Inn2)
        'Create rectangle
        AddLineBP(Inn1, Ss)
        AddLineBP(Inn2, Inseam)
        AddLineBP(Ss, Inseam)
        gdFHemline = LINELENGTH(Ss, Inseam)
        dpP0.X = Inn1.X + 2
        dpP0.Y = Inn1.Y - 4
        gsPieceName = "Tier 3"
        DrawText(dpP0, 111)

    End Sub


    'Draw back pant with staggered seams for puzzle pieces.
    Friend Sub DrawPuzzlePantsBackSSInseam(ByRef BSideHip As Point2d, ByRef BCrotchPt As Point2d, _
                                           ByRef BGrain As Double, ByRef BHem As Double, ByRef Ss As Point2d, ByRef Inseam As Point2d)

        ' This mirrors the front split: seams reach toward smaller X, and the crotch arc runs from
        ' In2 to BCrotchPt.
        Dim SideMid As Double
        Dim SS1 As Point2d
        Dim SS2 As Point2d

        LocateMid(BCrotchPt, Inseam, dpP0)
        SideMid = dpP0.Y
        SS1.X = BSideHip.X - BGrain + BHem / 2 + udtSetting.KneeCir
        SS1.Y = SideMid
        SS2.X = BSideHip.X - BGrain - BHem / 2 - udtSetting.KneeCir
        SS2.Y = SideMid
        dpP0.X = BSideHip.X
        dpP0.Y = BSideHip.Y - (ONE + udtSetting.HipShape)
        Dim In1 As Point2d
        Dim In2 As Point2d
        LocateMid(BCrotchPt, SS2, In2)
        LocateMid(dpP0, SS1, In1)
        In1.Y = In2.Y
        Dim Inn1 As Point2d
        Dim Inn2 As Point2d
        LocateMid(SS2, Inseam, Inn2)
        LocateMid(SS1, Ss, Inn1)
        Inn1.Y = Inn2.Y
        In1.Y = In1.Y + 3
        SS2.Y = SS2.Y + 2
        SS1.Y = SS1.Y - 2
        Inn1.Y = Inn1.Y + 3
        Inn2.Y = Inn2.Y - 3

        dpP0.X = BSideHip.X
        dpP0.Y = BSideHip.Y - (ONE + udtSetting.HipShape)
        AddLineBP(dpP0, In1)
        'Back inseam
        dpP1.X = In2.X
        dpP1.Y = In2.Y + 0.25
        AddArcBP(In2, dpP1, BCrotchPt)
        AddLineBP(In1, In2)
        'Draw the left side seam of the Back tier 1
        gActiveCAD.SetLayer(-1, 113)
        gActiveCAD.SetColor(-1, colLSBack)
        LegLength = LINELENGTH(In1, In2)
        AddLineBP(In1, In2)
        'Create a rectangle
        AddLineBP(In1, SS1)
        AddLineBP(In2, SS2)
        AddLineBP(SS1, SS2)
        dpP0.X = In1.X - 5
        dpP0.Y = In1.Y - 4
        gsPieceName = "Tier 1"
        DrawText(dpP0, 113)

        'Draw the left side seam of the Back tier 2
        gActiveCAD.SetLayer(-1, 114)
        gActiveCAD.SetColor(-1, colLSSBack)
        AddLineBP(SS1, SS2)
        'Create a rectangle
        AddLineBP(SS1, Inn1)
        AddLineBP(SS2, Inn2)
        AddLineBP(Inn1, Inn2)
        dpP0.X = SS1.X - 5
        dpP0.Y = SS1.Y - 2
        gsPieceName = "Tier 2"
        DrawText(dpP0, 114)

        'Draw the left side seam of the Back tier 3
        gActiveCAD.SetLayer(-1, 115)
        gActiveCAD.SetColor(-1, colLCBack)
        AddLineBP(Inn1, Inn2)
        'Create a rectangle
        AddLineBP(Inn1, Ss)
        AddLineBP(Inseam, Inn2)
        AddLineBP(Ss, Inseam)
        gdBHemline = LINELENGTH(Ss, Inseam)
        dpP0.X = Inn1.X - 4
        dpP0.Y = Inn1.Y - 4
        gsPieceName = "Tier 3"
        DrawText(dpP0, 115)

    End Sub


    'Draw front pant with staggered seams for tiered puzzle pieces with parallel seamlines.
    Friend Sub DrawTieredPantsFrontSSInseam(ByRef FSideHip As Point2d, ByRef FCrotchPt As Point2d, _
                                            ByRef FGrain As Double, ByRef FHem As Double, ByRef Ss As Point2d, ByRef Inseam As Point2d)

        ' Seams stay level and sides vertical; Ss and Inseam are moved, and the caller gets the
        ' moved points.
        Dim SideMid As Double
        Dim SS1 As Point2d
        Dim SS2 As Point2d

        LocateMid(FCrotchPt, Inseam, dpP0)
        SideMid = dpP0.Y
        SS1.X = FSideHip.X + FGrain - FHem / 2 - udtSetting.KneeCir
        SS1.Y = SideMid
        SS2.X = FSideHip.X + FGrain + FHem / 2 + udtSetting.KneeCir
        SS2.Y = SideMid
        dpP0.X = FSideHip.X
        dpP0.Y = FSideHip.Y - (ONE + udtSetting.HipShape)
        Dim In1 As Point2d
        Dim In2 As Point2d
        LocateMid(FCrotchPt, SS2, In2)
        LocateMid(dpP0, SS1, In1)
        In1.Y = In2.Y
        Dim Inn1 As Point2d
        Dim Inn2 As Point2d
        LocateMid(SS2, Inseam, Inn2)
        LocateMid(SS1, Ss, Inn1)
        Inn1.Y = Inn2.Y
        'Get the front panel
        SS1.X = In1.X
        Inn1.X = In1.X
        Ss.X = In1.X
        SS2.X = In2.X
        Inn2.X = In2.X
        Inseam.X = In2.X

        dpP0.X = FSideHip.X
        dpP0.Y = FSideHip.Y - (ONE + udtSetting.HipShape)
        AddLineBP(dpP0, In1)
        'Front Inseam
        dpP1.X = In2.X
        dpP1.Y = In2.Y + 0.25
        AddArcBP(FCrotchPt, dpP1, In2)
        ' This top seam is drawn at the original width, before tier 1 is widened.
        AddLineBP(In1, In2)
        'Draw the left side seam of the front tier 1
        gActiveCAD.SetLayer(-1, 109)
        gActiveCAD.SetColor(-1, colLSFront)
        ' Each tier is widened on the inseam side by 1.5 times the tier 1 top seam, and the
        ' widening adds up: LegLength 10 gives tiers 25, 40 and 55 wide, and 55 becomes
        ' gdFHemline.
        LegLength = LINELENGTH(In1, In2)
        In2.X = In2.X + LegLength * 1.5
        SS2.X = In2.X
        AddLineBP(In1, In2)
        'Create rectangle
        AddLineBP(In1, SS1)
        AddLineBP(In2, SS2)
        AddLineBP(SS1, SS2)
        dpP0.X = In1.X + 2
        dpP0.Y = In1.Y - 1
        gsPieceName = "Tier 1"
        DrawText(dpP0, 109)

        'Draw the left side seam of the front tier 2
        gActiveCAD.SetLayer(-1, 110)
        gActiveCAD.SetColor(-1, colLSSFront)
        SS2.X = SS2.X + LegLength * 1.5
        Inn2.X = SS2.X
        ' The tier 2 top is drawn at tier 2 width, wider than the bottom of tier 1.
        AddLineBP(SS1, SS2)
        'Create rectangle
        AddLineBP(SS1, Inn1)
        AddLineBP(SS2, Inn2)
        AddLineBP(Inn1, Inn2)
        dpP0.X = SS1.X + 2
        dpP0.Y = SS1.Y - 1
        gsPieceName = "Tier 2"
        DrawText(dpP0, 110)

        'Draw the left side seam of the front tier 3
        gActiveCAD.SetLayer(-1, 111)
        gActiveCAD.SetColor(-1, colLCFront)
        Inn2.X = Inn2.X + LegLength * 1.5
        Inseam.X = Inn2.X
        AddLineBP(Inn1, Inn2)
        'Create rectangle
        AddLineBP(Inn1, Ss)
        AddLineBP(Inn2, Inseam)
        AddLineBP(Ss, Inseam)
        gdFHemline = LINELENGTH(Ss, Inseam)
        dpP0.X = Inn1.X + 2
        dpP0.Y = Inn1.Y - 1
        gsPieceName = "Tier 3"
        DrawText(dpP0, 111)

    End Sub


    'Draw back pant with staggered seams for tiered puzzle pieces with parallel seamlines.
    Friend Sub DrawTieredPantsBackSSInseam(ByRef BSideHip As Point2d, ByRef BCrotchPt As Point2d, _
                                           ByRef BGrain As Double, ByRef BHem As Double, ByRef Ss As Point2d, ByRef Inseam As Point2d)

        ' This mirrors the front, but the widening goes toward smaller X.
        Dim SideMid As Double
        Dim SS1 As Point2d
        Dim SS2 As Point2d

        LocateMid(BCrotchPt, Inseam, dpP0)
        SideMid = dpP0.Y
        SS1.X = BSideHip.X - BGrain + BHem / 2 + udtSetting.KneeCir
        SS1.Y = SideMid
        SS2.X = BSideHip.X - BGrain - BHem / 2 - udtSetting.KneeCir
        SS2.Y = SideMid
        dpP0.X = BSideHip.X
        dpP0.Y = BSideHip.Y - (ONE + udtSetting.HipShape)
        Dim In1 As Point2d
        Dim In2 As Point2d
        LocateMid(BCrotchPt, SS2, In2)
        LocateMid(dpP0, SS1, In1)
        In1.Y = In2.Y
        Dim Inn1 As Point2d
        Dim Inn2 As Point2d
        LocateMid(SS2, Inseam, Inn2)
        LocateMid(SS1, Ss, Inn1)
        Inn1.Y = Inn2.Y
        'Get the back panel
        SS1.X = In1.X
        Inn1.X = In1.X
        Ss.X = In1.X
        SS2.X = In2.X
        Inn2.X = In2.X
        Inseam.X = In2.X

        dpP0.X = BSideHip.X
        dpP0.Y = BSideHip.Y - (ONE + udtSetting.HipShape)
        AddLineBP(dpP0, In1)
        'Back inseam
        dpP1.X = In2.X
        dpP1.Y = In2.Y + 0.25
        AddArcBP(In2, dpP1, BCrotchPt)
        AddLineBP(In1, In2)
        'Draw the left side seam of the back tier 1
        gActiveCAD.SetLayer(-1, 113)
        gActiveCAD.SetColor(-1, colLSBack)
        LegLength = LINELENGTH(In1, In2)
        In2.X = In2.X - LegLength * 1.5
        SS2.X = In2.X
        AddLineBP(In1, In2)
        'Create rectangle
        AddLineBP(In1, SS1)
        AddLineBP(In2, SS2)
        AddLineBP(SS1, SS2)
        dpP0.X = In1.X - 5
        dpP0.Y = In1.Y - 1
        gsPieceName = "Tier 1"
        DrawText(dpP0, 113)

        'Draw the left side seam of the back tier 2
        gActiveCAD.SetLayer(-1, 114)
        gActiveCAD.SetColor(-1, colLSSBack)
        SS2.X = SS2.X - LegLength * 1.5
        Inn2.X = SS2.X
        AddLineBP(SS1, SS2)
        'Create rectangle
        AddLineBP(SS1, Inn1)
        AddLineBP(SS2, Inn2)
        AddLineBP(Inn1, Inn2)
        dpP0.X = SS1.X - 5
        dpP0.Y = SS1.Y - 1
        gsPieceName = "Tier 2"
        DrawText(dpP0, 114)

        'Draw the left side seam of the back tier 3
        gActiveCAD.SetLayer(-1, 115)
        gActiveCAD.SetColor(-1, colLCBack)
        Inn2.X = Inn2.X - LegLength * 1.5
        Inseam.X = Inn2.X
        AddLineBP(Inn1, Inn2)
        'Create rectangle
        AddLineBP(Inn1, Ss)
        AddLineBP(Inseam, Inn2)
        AddLineBP(Ss, Inseam)
        gdBHemline = LINELENGTH(Ss, Inseam)
        dpP0.X = Inn1.X - 5
        dpP0.Y = Inn1.Y - 1
        gsPieceName = "Tier 3"
        DrawText(dpP0, 115)

    End Sub


    ''' <summary>
    ''' The ByRef parameters FSideHip, FSideWaist, FCrotchExt, FCrotchPt, FGrain and FHem shadow the
    ''' module fields of the same names, so those fields are neither read nor written here. Ss and
    ''' Inseam are the hem points; leg styles 3 and 5 move them, and the caller gets the moved
    ''' points back.
    ''' </summary>
    Friend Sub DrawPantsFrontSSInseam(ByRef FSideHip As modStructures.Point2d, ByRef FSideWaist As modStructures.Point2d, ByRef FCrotchExt As Double, ByRef FCrotchPt As modStructures.Point2d, ByRef FGrain As Double, ByRef FHem As Double, ByRef Ss As modStructures.Point2d, ByRef Inseam As modStructures.Point2d)
        Dim dButtonWidth As Double, dKneeDepth_Renamed As Double

        Select Case udtStyleText.LStyle
            Case "Side Placket" : dButtonWidth = udtSetting.ButtonWidth * 2 + 0.375 + udtSetting.SeamAll * 2
            Case Else : dButtonWidth = udtSetting.SeamAll
        End Select

        ' Y falls down the leg. With side waist Y 0, KneeDepth 24 and SsDrop 0.5, the knee is at
        ' -23.5. Waist style 9 also adds FYokeDepth, so an FYokeDepth of 2 puts the knee at -21.5.
        If udtStyle.LWaist = 9 Then
            dKneeDepth_Renamed = (FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop + udtSetting.FYokeDepth)
        Else
            dKneeDepth_Renamed = (FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop)
        End If

        ' Only legs that reach below the knee get knee shaping. Shorter legs take the Else branch,
        ' where the inseam is one arc from the crotch extension to the hem.
        If udtSetting.PantsFinLength > udtSetting.KneeDepth - gdCrotchDepth Then
            Select Case udtStyle.PantLegStyle
                Case Is = 2
                    ' In leg style 2, only garment type 6 checks for No Sideseam and Wrap Pants.
                    ' Wrap Pants starts at FSideHip itself, without the hip drop.
                    Select Case giGarmentType
                        Case 6
                            Select Case udtStyleText.LStyle
                                Case Is = "No Sideseam" 'no sideseams
                                Case Is = "Wrap Pants"
                                    AddLineBP(FSideHip, Ss)
                                Case Else
                                    dpP0.X = FSideHip.X
                                    ' The hip shaping point sits 1 + HipShape below FSideHip, so a
                                    ' HipShape of 0.5 puts it 1.5 lower.
                                    dpP0.Y = FSideHip.Y - (1 + udtSetting.HipShape)
                                    AddLineBP(dpP0, Ss)
                            End Select
                        Case Else
                            dpP0.X = FSideHip.X
                            dpP0.Y = FSideHip.Y - (1 + udtSetting.HipShape)
                            AddLineBP(dpP0, Ss)
                    End Select

                    If udtStyle.PantsHemline = 3 Then
                        ' The godet marking goes at GodetHeight, measured with Locate from the hem
                        ' point Ss toward dpP0.
                        Locate(Ss, dpP0, udtSetting.GodetHeight, dpP1)
                        FilledCircleMarking(dpP1) 'drawing markings
                    End If

                    ' FCrotchExt is used both as an X position and as a drop. With FCrotchExt 2
                    ' and FCrotchPt.Y -10, the arc passes (1.5, -11) and ends at (1.25, -12).
                    dpP1.X = FCrotchExt - 0.5
                    dpP1.Y = FCrotchPt.Y - FCrotchExt / 2
                    dpP2.X = FCrotchExt - 0.75
                    dpP2.Y = FCrotchPt.Y - FCrotchExt
                    AddArcBP(FCrotchPt, dpP1, dpP2)

                    If udtStyle.PantGusset Then
                        LocatePtArc(FCrotchPt, dpP1, dpP2, gdGussetLength / 2, P0)
                        FilledCircleMarking(P0) 'drawing markings
                        CircleMarking(FCrotchPt) 'drawing markings
                    End If

                    ' This repeats dpP2 so the inseam starts exactly at the end of the crotch arc.
                    dpP0.X = FCrotchExt - 0.75
                    dpP0.Y = FCrotchPt.Y - FCrotchExt
                    AddLineBP(dpP0, Inseam)

                    If udtStyle.PantsHemline = 3 Then
                        Locate(Inseam, dpP0, udtSetting.GodetHeight, dpP1)
                        FilledCircleMarking(dpP1) 'drawing markings
                    End If

                Case Is = 1

                    If udtStyleText.LStyle = "No Sideseam" Then 'No sideseams
                    Else
                        dpP0.X = FSideHip.X
                        dpP0.Y = FSideHip.Y - (1 + udtSetting.HipShape)
                        dpP1.X = FSideHip.X + FGrain - FHem / 2 - udtSetting.KneeCir
                        dpP1.Y = dKneeDepth_Renamed
                        AddLineBP(dpP0, dpP1)
                        dpP0.X = FSideHip.X + FGrain - FHem / 2 - udtSetting.KneeCir
                        dpP0.Y = dKneeDepth_Renamed
                        AddLineBP(dpP0, Ss)
                    End If

                    If udtStyle.PantsHemline = 3 Then
                        Locate(Ss, dpP0, udtSetting.GodetHeight, dpP1)
                        FilledCircleMarking(dpP1) 'drawing markings
                    End If

                    ' The inseam knee point mirrors the side knee point across the grain at
                    ' FSideHip.X + FGrain ± (FHem / 2 + KneeCir). With 0, 5, 8 and 0.5, the knees
                    ' fall at X 0.5 and 9.5. The arc's middle point sits 0.25 above the knee.
                    dpP1.X = FSideHip.X + FGrain + FHem / 2 + udtSetting.KneeCir
                    dpP1.Y = dKneeDepth_Renamed + 0.25
                    dpP2.X = FSideHip.X + FGrain + FHem / 2 + udtSetting.KneeCir
                    dpP2.Y = dKneeDepth_Renamed
                    AddArcBP(FCrotchPt, dpP1, dpP2)

                    If udtStyle.PantGusset Then
                        ' The filled circle sits half of gdGussetLength along the crotch arc, and
                        ' the open circle marks the crotch point.
                        LocatePtArc(FCrotchPt, dpP1, dpP2, gdGussetLength / 2, P0)
                        FilledCircleMarking(P0) 'drawing markings
                        CircleMarking(FCrotchPt) 'drawing markings
                    End If

                    ' This repeats dpP2 so the inseam line starts where the crotch arc ends.
                    dpP0.X = FSideHip.X + FGrain + FHem / 2 + udtSetting.KneeCir
                    dpP0.Y = dKneeDepth_Renamed
                    AddLineBP(dpP0, Inseam)

                    If udtStyle.PantsHemline = 3 Then
                        Locate(Inseam, dpP0, udtSetting.GodetHeight, dpP1)
                        FilledCircleMarking(dpP1) 'drawing markings
                    End If

                Case Is = 3

                    dpP0.X = FSideHip.X
                    dpP0.Y = FSideHip.Y - (1 + udtSetting.HipShape)
                    dpP1.X = FSideHip.X + FGrain - FHem / 2 - udtSetting.KneeCir
                    dpP1.Y = dKneeDepth_Renamed
                    AddLineBP(dpP0, dpP1)

                    dpP0.X = FSideHip.X + FGrain - FHem / 2 - udtSetting.KneeCir
                    dpP0.Y = dKneeDepth_Renamed
                    dAngle = INCHtoRAD(Ss, dpP0, udtSetting.PantFlare / 2)
                    LegLength = LINELENGTH(Ss, dpP0)
                    ' The side seam turns about the knee by -dAngle and the inseam by +dAngle, so
                    ' the two hem points move in opposite directions, each by half of PantFlare.
                    ' LegLength keeps the knee-to-hem length the same.
                    Call LinePt(dpP0, Ss, LegLength, -dAngle, Ss)
                    AddLineBP(dpP0, Ss)

                    dpP1.X = FSideHip.X + FGrain + FHem / 2 + udtSetting.KneeCir
                    dpP1.Y = dKneeDepth_Renamed + 0.25
                    dpP2.X = FSideHip.X + FGrain + FHem / 2 + udtSetting.KneeCir
                    dpP2.Y = dKneeDepth_Renamed
                    AddArcBP(FCrotchPt, dpP1, dpP2)

                    If udtStyle.PantGusset Then
                        LocatePtArc(FCrotchPt, dpP1, dpP2, gdGussetLength / 2, P0)
                        FilledCircleMarking(P0)
                        CircleMarking(FCrotchPt)
                    End If

                    dpP1.X = FSideHip.X + FGrain + FHem / 2 + udtSetting.KneeCir
                    dpP1.Y = dKneeDepth_Renamed
                    dAngle = INCHtoRAD(Inseam, dpP1, udtSetting.PantFlare / 2)
                    LegLength = LINELENGTH(Inseam, dpP1)
                    Call LinePt(dpP1, Inseam, LegLength, dAngle, Inseam)
                    AddLineBP(Inseam, dpP1)

                Case Is = 4
                    Select Case giGarmentType
                        Case 6
                            Select Case udtStyleText.LStyle
                                Case Is = "No Sideseam" 'no sideseams
                                Case Is = "Wrap Pants"
                                    AddLineBP(FSideHip, Ss)
                                Case Else
                                    dpP0.X = FSideHip.X
                                    dpP0.Y = FSideHip.Y - (1 + udtSetting.HipShape)
                                    ' For Side Placket, the side seam goes through DrawMarkings
                                    ' instead of a plain line.
                                    If udtStyleText.LStyle = "Side Placket" Then
                                        DrawMarkings(dpP0, Ss) 'drawing markings
                                    Else
                                        AddLineBP(dpP0, Ss)
                                    End If
                            End Select
                        Case Else
                            dpP0.X = FSideHip.X
                            dpP0.Y = FSideHip.Y - (1 + udtSetting.HipShape)
                            If udtStyleText.LStyle = "Side Placket" Then
                                DrawMarkings(dpP0, Ss) 'drawing markings
                            Else
                                AddLineBP(dpP0, Ss)
                            End If
                    End Select

                    If udtStyle.PantsHemline = 3 Then
                        Locate(Ss, dpP0, udtSetting.GodetHeight, dpP1)
                        FilledCircleMarking(dpP1) 'drawing markings
                    End If

                    dpP1.X = FCrotchExt - 0.5
                    dpP1.Y = FCrotchPt.Y - FCrotchExt / 2
                    dpP2.X = FCrotchExt - 0.75
                    dpP2.Y = FCrotchPt.Y - FCrotchExt
                    AddArcBP(FCrotchPt, dpP1, dpP2)

                    If udtStyle.PantGusset Then
                        LocatePtArc(FCrotchPt, dpP1, dpP2, gdGussetLength / 2, P0)
                        FilledCircleMarking(P0) 'drawing markings
                        CircleMarking(FCrotchPt) 'drawing markings
                    End If

                    dpP0.X = FCrotchExt - 0.75
                    dpP0.Y = FCrotchPt.Y - FCrotchExt
                    AddLineBP(dpP0, Inseam)

                    If udtStyle.PantsHemline = 3 Then
                        Locate(Inseam, dpP0, udtSetting.GodetHeight, dpP1)
                        FilledCircleMarking(dpP1) 'drawing markings
                    End If

                Case Is = 5
                    dpP0.X = FSideHip.X
                    dpP0.Y = FSideHip.Y - (1 + udtSetting.HipShape)
                    dpP1.X = FSideHip.X + FGrain - FHem / 2 - udtSetting.KneeCir
                    dpP1.Y = dKneeDepth_Renamed
                    AddLineBP(dpP0, dpP1)

                    dpP0.X = FSideHip.X + FGrain - FHem / 2 - udtSetting.KneeCir
                    dpP0.Y = dKneeDepth_Renamed
                    dAngle = INCHtoRAD(Ss, dpP0, udtSetting.PantFlare / 2)
                    LegLength = LINELENGTH(Ss, dpP0)
                    Call LinePt(dpP0, Ss, LegLength, -dAngle, Ss)

                    dpP0.X = FSideHip.X + FGrain - FHem / 2 - udtSetting.KneeCir
                    dpP0.Y = dKneeDepth_Renamed
                    dpP1.X = Ss.X
                    dpP1.Y = Ss.Y + 0.25
                    ' If the knee X and the flared hem X match to 0.1, dpP1 lies on the same
                    ' vertical as both ends. In that case a straight line is drawn instead of an
                    ' arc through three points in a line.
                    If Math.Round(dpP0.X, 1) = Math.Round(Ss.X, 1) Then
                        AddLineBP(dpP0, Ss)
                    Else
                        AddArcBP(dpP0, dpP1, Ss)
                    End If

                    dpP1.X = FSideHip.X + FGrain + FHem / 2 + udtSetting.KneeCir
                    dpP1.Y = dKneeDepth_Renamed + 0.25
                    dpP2.X = FSideHip.X + FGrain + FHem / 2 + udtSetting.KneeCir
                    dpP2.Y = dKneeDepth_Renamed
                    AddArcBP(FCrotchPt, dpP1, dpP2)

                    If udtStyle.PantGusset Then
                        LocatePtArc(FCrotchPt, dpP1, dpP2, gdGussetLength / 2, P0)
                        FilledCircleMarking(P0)
                        CircleMarking(FCrotchPt)
                    End If

                    dpP1.X = FSideHip.X + FGrain + FHem / 2 + udtSetting.KneeCir
                    dpP1.Y = dKneeDepth_Renamed
                    dAngle = INCHtoRAD(Inseam, dpP1, udtSetting.PantFlare / 2)
                    LegLength = LINELENGTH(Inseam, dpP1)
                    Call LinePt(dpP1, Inseam, LegLength, dAngle, Inseam)

                    dpP0.X = FSideHip.X + FGrain + FHem / 2 + udtSetting.KneeCir
                    dpP0.Y = dKneeDepth_Renamed
                    dpP1.X = Inseam.X
                    dpP1.Y = Inseam.Y + 0.25
                    If Math.Round(dpP0.X, 1) = Math.Round(Inseam.X, 1) Then
                        AddLineBP(dpP0, Inseam)
                    Else
                        AddArcBP(dpP0, dpP1, Inseam)
                    End If

            End Select
        Else
            Select Case giGarmentType
                Case 6
                    Select Case udtStyleText.LStyle
                        Case Is = "No Sideseam" 'no sideseams
                        Case Is = "Wrap Pants"
                            AddLineBP(FSideHip, Ss)
                        Case Else
                            dpP0.X = FSideHip.X
                            dpP0.Y = FSideHip.Y - (1 + udtSetting.HipShape)
                            AddLineBP(dpP0, Ss)
                    End Select
                Case Else
                    dpP0.X = FSideHip.X
                    dpP0.Y = FSideHip.Y - (1 + udtSetting.HipShape)
                    AddLineBP(dpP0, Ss)
            End Select
            dpP0.X = FCrotchExt
            dpP0.Y = FCrotchPt.Y
            dpP1.X = Inseam.X
            dpP1.Y = Inseam.Y + 0.25
            ' This arc starts at (FCrotchExt, FCrotchPt.Y), not at FCrotchPt, and its middle point
            ' is 0.25 above the inseam end of the hem.
            AddArcBP(dpP0, dpP1, Inseam)

            If udtStyle.PantGusset Then
                LocatePtArc(dpP0, dpP1, Inseam, gdGussetLength / 2, P0)
                FilledCircleMarking(P0) 'drawing markings
                CircleMarking(FCrotchPt) 'drawing markings
            End If
        End If
        ' The godet wedge is drawn after both seams so it uses the final hem points, including the
        ' flare moves of styles 3 and 5. With SeamAll 0.625 and GodetHeight 8, the wedge is 1.25
        ' wide at the hem midpoint and 8 high.
        Select Case udtStyle.PantsHemline
            Case 3
                LocateMid(Ss, Inseam, P0)
                dpP1.X = P0.X
                dpP1.Y = P0.Y + udtSetting.GodetHeight
                DrawPleatCenter(dpP1, P0)
                dpP0.X = P0.X + udtSetting.SeamAll
                dpP0.Y = P0.Y
                DrawPleatCenter(dpP0, dpP1)
                dpP0.X = P0.X - udtSetting.SeamAll
                dpP0.Y = P0.Y
                DrawPleatCenter(dpP0, dpP1)
                FilledCircleMarking(dpP1)
        End Select
    End Sub


	''' <summary>
	''' These are shared scratch values. Every branch overwrites dpP0, dpP1, dpP2, P0 and P1, so
	''' nothing should rely on them between calls.
	''' </summary>
	''' <summary>
	''' Ss and Inseam are ByRef because the bootcut and fitted legs rotate them about the knee, so
	''' the caller gets the moved hem ends. Inside this Sub the parameters hide the module fields of
	''' the same name.
	''' </summary>
	Friend Sub DrawPantsBackSSInseam(ByRef BSideHip As modStructures.Point2d, ByRef BSideWaist As modStructures.Point2d, ByRef BCrotchExt As Double, ByRef BCrotchPt As modStructures.Point2d, ByRef BGrain As Double, ByRef BHem As Double, ByRef Ss As modStructures.Point2d, ByRef Inseam As modStructures.Point2d)
		Dim ss1, dSideHipY As Double
		Select Case udtStyleText.LStyle
			Case "Side Placket"
				ss1 = udtSetting.ButtonWidth + 0.375 + udtSetting.SeamAll * 2
			Case Else
				ss1 = udtSetting.SeamAll
		End Select
		' The Y of the knee points is KneeDepth below the side waist, raised by SsDrop. For
		' example, waist Y 0, KneeDepth 22 and SsDrop 0.5 give -21.5. Waist style 9 also adds
		' FYokeDepth.
		If udtStyle.LWaist = 9 Then
			dSideHipY = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop + udtSetting.FYokeDepth
		Else
			dSideHipY = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
		End If
		' Only legs whose finished length passes the knee get knee points. Shorter legs run
		' straight from hip to hem.
		If udtSetting.PantsFinLength > udtSetting.KneeDepth - gdCrotchDepth Then
			Select Case udtStyle.PantLegStyle
				Case 2 'Tapered
					Select Case giGarmentType
						Case 6
							Select Case udtStyleText.LStyle
								Case "Wrap Pants"
									AddLineBP(BSideHip, Ss)
								Case "No Sideseam"
								Case Else
									dpP0.X = BSideHip.X
									' The side seam starts 1 + HipShape below the side hip point,
									' for example 1.5 when HipShape is 0.5.
									dpP0.Y = BSideHip.Y - (1 + udtSetting.HipShape)
									AddLineBP(dpP0, Ss)
							End Select
						Case Else
							dpP0.X = BSideHip.X
							dpP0.Y = BSideHip.Y - (1 + udtSetting.HipShape)
							AddLineBP(dpP0, Ss)
					End Select
					If udtStyle.PantsHemline = 3 Then 'POUF
						Locate(Ss, dpP0, udtSetting.GodetHeight, dpP1)
						FilledCircleMarking(dpP1)
					End If
					AddLineBP(Inseam, BCrotchPt)
					If udtStyle.PantGusset Then
						Locate(BCrotchPt, Inseam, gdGussetLength / 2, P0)
						FilledCircleMarking(P0)
						CircleMarking(BCrotchPt)
					End If
					If udtStyle.PantsHemline = 3 Then
						Locate(Inseam, BCrotchPt, udtSetting.GodetHeight, dpP1)
						FilledCircleMarking(dpP1)
					End If
					If giGarmentType = 5 Then
						If udtStyle.UStyle = 10 Then
							' This draws a line SeamAll away from the side seam, with each end
							' pulled in SeamAll.
							If udtSetting.SeamAll > 0 Then
								dpP0.X = BSideHip.X
								dpP0.Y = BSideHip.Y - (1 + udtSetting.HipShape)
								Locate(dpP0, Ss, udtSetting.SeamAll, P0)
								Locate(Ss, dpP0, udtSetting.SeamAll, P1)
								LinePt(dpP0, P0, udtSetting.SeamAll, gdRAngle, P0)
								LinePt(Ss, P1, udtSetting.SeamAll, -gdRAngle, P1)
								AddLineBP(P0, P1)
							End If
						End If
					End If
				Case 1 'Straight
					If udtStyleText.LStyle <> "No Sideseam" Then
						dpP0.X = BSideHip.X
						dpP0.Y = BSideHip.Y - (1 + udtSetting.HipShape)
						' The knee sits BHem/2 + KneeCir on each side of the grain. For example,
						' BGrain 5, BHem 8 and KneeCir 0.5 put the side knee 0.5 and the inner
						' knee 9.5 left of BSideHip.X, a 9 wide knee.
						dpP1.X = BSideHip.X - BGrain + BHem / 2 + udtSetting.KneeCir
						dpP1.Y = dSideHipY
						AddLineBP(dpP0, dpP1)
						dpP0.X = BSideHip.X - BGrain + BHem / 2 + udtSetting.KneeCir
						dpP0.Y = dSideHipY
						AddLineBP(dpP0, Ss)
					End If
					If udtStyle.PantsHemline = 3 Then
						Locate(Ss, dpP0, udtSetting.GodetHeight, dpP1)
						FilledCircleMarking(dpP1)
					End If
					dpP0.X = BSideHip.X - BGrain - BHem / 2 - udtSetting.KneeCir
					dpP0.Y = dSideHipY
					dpP1.X = BSideHip.X - BGrain - BHem / 2 - udtSetting.KneeCir
					' The point 0.25 above the inner knee is the middle point handed to AddArcBP
					' for the crotch curve.
					dpP1.Y = dSideHipY + 0.25
					AddArcBP(dpP0, dpP1, BCrotchPt)
					If udtStyle.PantGusset Then
						' The arc points are passed crotch first, so the gusset notch lies half
						' the gusset length from the crotch point.
						LocatePtArc(BCrotchPt, dpP1, dpP0, gdGussetLength / 2, P0)
						FilledCircleMarking(P0)
						CircleMarking(BCrotchPt)
					End If
					' dpP1 held the arc offset point, so it is reset to the knee point before the
					' inseam is drawn.
					dpP1.X = BSideHip.X - BGrain - BHem / 2 - udtSetting.KneeCir
					dpP1.Y = dSideHipY
					AddLineBP(Inseam, dpP1)
					If udtStyle.PantsHemline = 3 Then
						Locate(Inseam, dpP1, udtSetting.GodetHeight, dpP1)
						FilledCircleMarking(dpP1)
					End If
				Case 3 'Bootcut
					dpP0.X = BSideHip.X
					dpP0.Y = BSideHip.Y - (1 + udtSetting.HipShape)
					dpP1.X = BSideHip.X - BGrain + BHem / 2 + udtSetting.KneeCir
					dpP1.Y = dSideHipY
					AddLineBP(dpP0, dpP1)
					dpP0.X = BSideHip.X - BGrain + BHem / 2 + udtSetting.KneeCir
					dpP0.Y = dSideHipY
					' The angle is derived from half of PantFlare, and Ss swings about the knee
					' point at unchanged leg length. The inseam uses the negative angle, so the
					' two hem ends turn in opposite directions.
					dAngle = INCHtoRAD(dpP0, Ss, udtSetting.PantFlare / 2)
					LegLength = LINELENGTH(dpP0, Ss)
					LinePt(dpP0, Ss, LegLength, dAngle, Ss)
					AddLineBP(dpP0, Ss)
					dpP1.X = BSideHip.X - BGrain - BHem / 2 - udtSetting.KneeCir
					dpP1.Y = dSideHipY + 0.25
					dpP2.X = BSideHip.X - BGrain - BHem / 2 - udtSetting.KneeCir
					dpP2.Y = dSideHipY
					AddArcBP(BCrotchPt, dpP1, dpP2)
					If udtStyle.PantGusset Then
						LocatePtArc(BCrotchPt, dpP1, dpP2, gdGussetLength / 2, P0)
						FilledCircleMarking(P0)
						CircleMarking(BCrotchPt)
					End If
					dpP0.X = BSideHip.X - BGrain - BHem / 2 - udtSetting.KneeCir
					dpP0.Y = dSideHipY
					dAngle = INCHtoRAD(dpP0, Inseam, udtSetting.PantFlare / 2)
					LegLength = LINELENGTH(dpP0, Inseam)
					LinePt(dpP0, Inseam, LegLength, -dAngle, Inseam)
					AddLineBP(dpP0, Inseam)
				Case 4 'Flared
					Select Case giGarmentType
						Case 6
							Select Case udtStyleText.LStyle
								Case "Wrap Pants"
									AddLineBP(BSideHip, Ss)
								Case "No Sideseam"
								Case Else
									dpP0.X = BSideHip.X
									dpP0.Y = BSideHip.Y - (1 + udtSetting.HipShape)
									If udtStyleText.LStyle = "Side Placket" Then
										DrawMarkings(dpP0, Ss)
									Else
										AddLineBP(dpP0, Ss)
									End If
							End Select
						Case Else
							dpP0.X = BSideHip.X
							dpP0.Y = BSideHip.Y - (1 + udtSetting.HipShape)
							If udtStyleText.LStyle = "Side Placket" Then
								DrawMarkings(dpP0, Ss)
							Else
								AddLineBP(dpP0, Ss)
							End If
					End Select
					If udtStyle.PantsHemline = 3 Then 'POUF
						Locate(Ss, dpP0, udtSetting.GodetHeight, dpP1)
						FilledCircleMarking(dpP1)
					End If
					' On flared legs the inner knee X comes from the body width and crotch
					' extension, not from BGrain or BHem.
					dpP1.X = -(gdBodyWidth + BCrotchExt - 1)
					dpP1.Y = dSideHipY + 0.25
					dpP2.X = -(gdBodyWidth + BCrotchExt - 1)
					dpP2.Y = dSideHipY
					AddArcBP(BCrotchPt, dpP1, dpP2)
					If udtStyle.PantGusset Then
						LocatePtArc(BCrotchPt, dpP1, dpP2, gdGussetLength / 2, P0)
						FilledCircleMarking(P0)
						CircleMarking(BCrotchPt)
					End If
					AddLineBP(Inseam, dpP2)
					If udtStyle.PantsHemline = 3 Then
						Locate(Inseam, dpP2, udtSetting.GodetHeight, dpP1)
						FilledCircleMarking(dpP1)
					End If
					If giGarmentType = 5 Then
						If udtStyleText.UStyle = "Overalls" Then
							If udtSetting.SeamAll > 0 Then
								P0.X = -(gdBodyWidth - BHip - udtSetting.SeamAll)
								P0.Y = BSideHip.Y - (1 + udtSetting.HipShape)
								P1.X = Ss.X + udtSetting.SeamAll
								P1.Y = Ss.Y
								AddLineBP(P0, P1)
							End If
						End If
					End If
				Case 5 'Fitted
					dpP0.X = BSideHip.X
					dpP0.Y = BSideHip.Y - (1 + udtSetting.HipShape)
					dpP1.X = BSideHip.X - BGrain + BHem / 2 + udtSetting.KneeCir
					dpP1.Y = dSideHipY
					AddLineBP(dpP0, dpP1)
					dpP0.X = BSideHip.X - BGrain + BHem / 2 + udtSetting.KneeCir
					dpP0.Y = dSideHipY
					dAngle = INCHtoRAD(dpP0, Ss, udtSetting.PantFlare / 2)
					LegLength = LINELENGTH(dpP0, Ss)
					LinePt(dpP0, Ss, LegLength, dAngle, Ss)
					dpP0.X = BSideHip.X - BGrain + BHem / 2 + udtSetting.KneeCir
					dpP0.Y = dSideHipY
					dpP1.X = Ss.X
					dpP1.Y = Ss.Y + 0.25
					' When the knee and hem X agree to one decimal, all three arc points share one
					' X and lie on a vertical line, so a straight line is drawn instead.
					If Math.Round(dpP0.X, 1) = Math.Round(Ss.X, 1) Then
						AddLineBP(dpP0, Ss)
					Else
						AddArcBP(dpP0, dpP1, Ss)
					End If
					dpP1.X = BSideHip.X - BGrain - BHem / 2 - udtSetting.KneeCir
					dpP1.Y = dSideHipY + 0.25
					dpP2.X = BSideHip.X - BGrain - BHem / 2 - udtSetting.KneeCir
					dpP2.Y = dSideHipY
					AddArcBP(BCrotchPt, dpP1, dpP2)
					If udtStyle.PantGusset Then
						LocatePtArc(BCrotchPt, dpP1, dpP2, gdGussetLength / 2, P0)
						FilledCircleMarking(P0)
						CircleMarking(BCrotchPt)
					End If
					dpP0.X = BSideHip.X - BGrain - BHem / 2 - udtSetting.KneeCir
					dpP0.Y = dSideHipY
					dAngle = INCHtoRAD(dpP0, Inseam, udtSetting.PantFlare / 2)
					LegLength = LINELENGTH(dpP0, Inseam)
					LinePt(dpP0, Inseam, LegLength, -dAngle, Inseam)
					dpP0.X = BSideHip.X - BGrain - BHem / 2 - udtSetting.KneeCir
					dpP0.Y = dSideHipY
					dpP1.X = Inseam.X
					dpP1.Y = Inseam.Y + 0.25
					If Math.Round(dpP0.X, 1) = Math.Round(Inseam.X, 1) Then
						AddLineBP(dpP0, Inseam)
					Else
						AddArcBP(dpP0, dpP1, Inseam)
					End If
			End Select
		Else
			Select Case giGarmentType
				Case 6
					Select Case udtStyleText.LStyle
						Case "Wrap Pants"
							AddLineBP(BSideHip, Ss)
						Case "No Sideseam"
						Case Else
							dpP0.X = BSideHip.X
							dpP0.Y = BSideHip.Y - (1 + udtSetting.HipShape)
							AddLineBP(dpP0, Ss)
					End Select
				Case Else
					dpP0.X = BSideHip.X
					dpP0.Y = BSideHip.Y - (1 + udtSetting.HipShape)
					AddLineBP(dpP0, Ss)
			End Select
			dpP1.X = Inseam.X
			dpP1.Y = Inseam.Y + 0.25
			AddArcBP(Inseam, dpP1, BCrotchPt)
			If udtStyle.PantGusset Then
				LocatePtArc(BCrotchPt, dpP1, Inseam, gdGussetLength / 2, P0)
				FilledCircleMarking(P0)
				CircleMarking(BCrotchPt)
			End If
		End If
		' For a pouf hem, the hem midpoint gets a centre mark GodetHeight high, plus two lines
		' from SeamAll either side meeting at its top.
		If udtStyle.PantsHemline = 3 Then
			LocateMid(Ss, Inseam, P0)
			dpP1.X = P0.X
			dpP1.Y = P0.Y + udtSetting.GodetHeight
			DrawPleatCenter(dpP1, P0)
			dpP0.X = P0.X + udtSetting.SeamAll
			dpP0.Y = P0.Y
			DrawPleatCenter(dpP0, dpP1)
			dpP0.X = P0.X - udtSetting.SeamAll
			dpP0.Y = P0.Y
			DrawPleatCenter(dpP0, dpP1)
			FilledCircleMarking(dpP1)
		End If
	End Sub

End Module
