''' <summary>
''' Drafts toddler front-pocket pattern pieces by working out pocket points from the waist and hip
''' reference points, then drawing outlines, markings, grainlines, seams and labels on CAD layers
''' 147, 148 and 149. ToddlersPocketBag and ToddlersSlashPocket each fill the module's point fields
''' through CalcPockets and CalcPocketWaistline and draw a piece on layer 149. ToddlersPocketBag
''' then dispatches on udtStyleText.LPocket to one of five style routines, which draw the matching
''' bag on layer 147. Module-level points persist between calls, and the dp and P points are scratch
''' values that each routine overwrites, so a style routine reads RPocketBottom and LPocketWaist as
''' an earlier routine left them. Several routines take ByRef parameters that shadow module fields
''' of the same name, so inside them those names mean the caller's variables, and writes go back to
''' the caller.
''' </summary>
Module modToddlerPockets
    ''' <summary>
    ''' Holds the shortened pocket depth, used only in the trouser routine's straight-side case.
    ''' </summary>
    Private Distance As Double
    Dim FMidHip As Point2d
    Dim BMidHip As Point2d
    Dim FMidCrotch As Point2d
    Dim BMidCrotch As Point2d
    Dim SideAtHem As Point2d
    Dim LPocketWaist As Point2d
    Dim MidPocketHem As Point2d
    Dim FCrotchPt As Point2d
    Dim BCrotchPt As Point2d
    Dim FSideHip As Point2d
    Dim BSideHip As Point2d
    Dim CfWaistPt As Point2d
    Dim CbWaistPt As Point2d
    Dim BSideWaist As Point2d
    Dim FCwd As Double
    Dim BCwd As Double
    Dim PktAtSide As Point2d
    Dim FWaist As Double
    Dim BWaist As Double
    Dim SDart As Double
    Dim FDart As Double
    Dim BDart As Double
    Dim FGrain As Double
    Dim BGrain As Double
    Dim FHem As Double
    Dim BHem As Double
    Dim FCrotchExt As Double
    Dim BCrotchExt As Double
    ''' <summary>
    ''' dpP0 to dpP2 and P0 to P3 are scratch points, reassigned before each drawing step.
    ''' </summary>
    Dim dpP0 As Point2d
    Dim dpP1 As Point2d
    Dim dpP2 As Point2d
    Dim P0 As Point2d
    Dim P1 As Point2d
    Dim P2 As Point2d
    Dim P3 As Point2d
    ''' <summary>
    ''' Reused as a general length scratch: the waist-to-front length, the side length or a pocket
    ''' leg length, depending on the routine.
    ''' </summary>
    Dim LegLength As Double
    ''' <summary>
    ''' Shared between routines; ToddlersTrouserPocket and ToddlersLinedPocketFacing read it without
    ''' assigning it.
    ''' </summary>
    Dim RPocketBottom As Point2d
    Dim RPocketWaist As Point2d
    Dim MidPocketWaist As Point2d
    Dim CfHem As Point2d
    Dim FSideWaist As Point2d
    ''' <summary>
    ''' Side length from waist to hip, as measured by ToddlersCalcPocketWaistline.
    ''' </summary>
    Dim HipArcLength As Double
    ''' <summary>
    ''' Chooses the routine that fills the reference points: the skirt routine for the "Skirt"
    ''' style, the pant routine for any other style string. Only the pant branch receives FMidHip,
    ''' which ToddlersCalcPocketWaistline uses to place CfHem. The other arguments not among the
    ''' parameters are module fields.
    ''' </summary>
    Friend Sub ToddlersCalcPockets(ByRef FSideWaist As Point2d, ByRef CfWaistPt As Point2d, ByRef FSideHip As Point2d, ByRef FWaist As Double)
        Select Case udtStyleText.UStyle
            Case Is = "Skirt"
                GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)
            Case Else
                GetPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FMidHip, BMidHip, FSideHip, BSideHip, FCrotchPt, BCrotchPt, FMidCrotch, BMidCrotch, FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt, FDart, BDart, SDart)
        End Select
    End Sub
    ''' <summary>
    ''' Measures the side from waist to hip, derives SideAtHem from that length, and seeds
    ''' RPocketWaist, MidPocketWaist and CfHem; all are ByRef, so the results land in the caller's
    ''' variables.
    ''' </summary>
    Friend Sub ToddlersCalcPocketWaistline(ByRef CfWaistPt As Point2d, ByRef FSideWaist As Point2d, ByRef FSideHip As Point2d, ByRef RPocketWaist As Point2d,
                             ByRef MidPocketWaist As Point2d, ByRef CfHem As Point2d, ByRef SideAtHem As Point2d)

        ' dpP1 sits 0.25 above the side hip at the same X and is the middle argument of the
        ' waist-to-hip arc; a vertical side is measured as a straight line instead.
        dpP1.X = FSideHip.X
        dpP1.Y = FSideHip.y + 0.25
        If FSideWaist.X = FSideHip.X Then
            HipArcLength = LINELENGTH(FSideWaist, FSideHip)
        Else
            HipArcLength = LENGTHOFARC(FSideWaist, dpP1, FSideHip)
        End If
        ' A length within 0.125 of 7.5 keeps SideAtHem at the side hip, and so does a longer side.
        If HipArcLength >= 7.375 And HipArcLength <= 7.625 Then
            SideAtHem.X = FSideHip.X
            SideAtHem.Y = FSideHip.y
        ElseIf HipArcLength > 7.625 Then
            dpP1.X = FSideHip.X
            dpP1.Y = FSideHip.y + 0.25
            SideAtHem.X = FSideHip.X
            SideAtHem.Y = FSideHip.y

        ElseIf HipArcLength < 7.375 Then
            SideAtHem.X = FSideHip.X
            ' A short side lowers SideAtHem by the shortfall from 7.5; for example, a length of 7
            ' puts it 0.5 below FSideHip.
            SideAtHem.Y = FSideHip.y - Math.Abs(7.5 - HipArcLength)
        End If

        ' The pocket's front waist point starts at the center front waist, and MidPocketWaist is
        ' taken between it and the side waist.
        RPocketWaist.X = CfWaistPt.X
        RPocketWaist.Y = CfWaistPt.Y
        LocateMid(FSideWaist, RPocketWaist, MidPocketWaist)
        ' CfHem is located 6.5 from RPocketWaist toward FMidHip, the module field filled only by
        ' the pant branch of ToddlersCalcPockets.
        Locate(RPocketWaist, FMidHip, 6.5, CfHem)

    End Sub
    ''' <summary>
    ''' Draws the pocket facing on layer 149, then passes the module's side waist, side hip and
    ''' front waist points to the style routine chosen by udtStyleText.LPocket, which draws the bag
    ''' on layer 147.
    ''' </summary>
    Friend Sub ToddlersPocketBag()
        gActiveCAD.SetLayer(-1, 149)
        gActiveCAD.SetColor(-1, colPocketBag)
        ' Fills the module-level points that every later step reads, so these two calls must come
        ' first.
        CalcPockets(FSideWaist, CfWaistPt, FSideHip, FWaist)
        CalcPocketWaistline(CfWaistPt, FSideWaist, FSideHip, RPocketWaist, MidPocketWaist, CfHem, SideAtHem)

        Locate(FSideWaist, RPocketWaist, FWaist, RPocketWaist)
        ' RPocketWaist ends up FWaist - 2 from FSideWaist along the line toward MidPocketWaist;
        ' for example, FWaist 5 places it 3 away.
        Locate(FSideWaist, MidPocketWaist, FWaist - 2, RPocketWaist)

        ' The bag bottom lies straight below the front waist point and BagDepth below the side
        ' hip; ToddlersTrouserPocket reuses this value without setting its own.
        RPocketBottom.X = RPocketWaist.X
        RPocketBottom.Y = FSideHip.Y - udtSetting.BagDepth

        ' LWaist 2, 3, 5 and 10 draw a casing, 1 draws a plain waist line, and 4 or any unlisted
        ' value leaves the waist edge undrawn.
        Select Case udtStyle.LWaist

            Case 2, 3, 5, 10
                DrawPocketCasing(RPocketWaist, FSideWaist, FSideHip)

            Case 1
                AddLineBP(RPocketWaist, FSideWaist)

            Case 4
                'do nothing

        End Select

        ' WaistFit 3 gives a straight side; other fits draw an arc through dpP1 unless the side is
        ' vertical, matching how ToddlersCalcPocketWaistline measured it.
        Select Case udtStyle.WaistFit

            Case Is = 3
                AddLineBP(FSideWaist, FSideHip)
            Case Else
                dpP1.X = FSideHip.X
                dpP1.Y = FSideHip.Y + 0.25
                If FSideWaist.X = FSideHip.X Then
                    AddLineBP(FSideWaist, FSideHip)
                Else
                    AddArcBP(FSideWaist, dpP1, FSideHip)
                End If

        End Select

        FilledRectangleMarking(FSideHip)

        ' The side seam runs 1 straight down from the hip, then slants 0.375 across over the rest
        ' of the depth to the bag bottom level.
        dpP0.X = FSideHip.X
        dpP0.Y = FSideHip.Y - 1
        AddLineBP(FSideHip, dpP0)

        dpP0.X = FSideHip.X
        dpP0.Y = FSideHip.Y - 1
        dpP1.X = FSideHip.X + 0.375
        dpP1.Y = FSideHip.Y - udtSetting.BagDepth
        AddLineBP(dpP0, dpP1)

        dpP0.X = FSideHip.X
        dpP0.Y = FSideHip.Y - 1
        ' The circle marks where the straight part of the side seam ends.
        CircleMarking(dpP0)

        ' The front edge stops 1 above the bag bottom so that the following arc can turn the
        ' corner, ending 1 across at the bag bottom level.
        dpP0.X = RPocketBottom.X
        dpP0.Y = RPocketBottom.Y + 1
        AddLineBP(RPocketWaist, dpP0)

        dpP0.X = RPocketBottom.X
        dpP0.Y = RPocketBottom.Y + 1
        dpP1.X = RPocketBottom.X
        dpP1.Y = RPocketBottom.Y + 0.75
        dpP2.X = RPocketBottom.X - 1
        dpP2.Y = RPocketBottom.Y
        AddArcBP(dpP0, dpP1, dpP2)

        ' The bottom edge joins the arc's end to the foot of the slanted side seam, closing the
        ' outline.
        dpP0.X = RPocketBottom.X - 1
        dpP0.Y = RPocketBottom.Y
        dpP1.X = FSideHip.X + 0.375
        dpP1.Y = FSideHip.Y - udtSetting.BagDepth
        AddLineBP(dpP1, dpP0)

        ' The grainline runs 2 in from the front edge, from 1 below the waist to 1 above the bag
        ' bottom.
        P0.X = RPocketWaist.X - 2
        P0.Y = RPocketWaist.Y - 1
        P1.X = RPocketWaist.X - 2
        P1.Y = RPocketBottom.Y + 1
        DrawGrainline(P0, P1)
        ' Seam allowances are added to layer 149 only when SeamAll is positive.
        If udtSetting.SeamAll > 0 Then
            AddSeams(149, colPocketBag, True)
        End If
        dpP0.X = FSideHip.X + 0.5
        dpP0.Y = CfWaistPt.Y - 3
        gsPieceName = "Pocket Facing"
        DrawText(dpP0, 149)

        ' A style name not listed here draws no pocket bag.
        Select Case udtStyleText.LPocket

            Case "Trouser"
                ToddlersTrouserPocket(FSideWaist, FSideHip, RPocketWaist)
            Case "Scoop"
                ToddlersScoopPocket(FSideWaist, FSideHip, RPocketWaist)
            Case "Western"
                ToddlersWesternPocket(FSideWaist, FSideHip, RPocketWaist)
            Case "Jeans"
                ToddlersJeansPocket(FSideWaist, FSideHip, RPocketWaist)
            Case "Pointed"
                ToddlersPointPocket(FSideWaist, FSideHip, RPocketWaist)
        End Select

    End Sub

    ''' <summary>
    ''' Draws a slash pocket bag with its slash opening marked on layer 149, then a separate welt
    ''' rectangle on layer 148.
    ''' </summary>
    Friend Sub ToddlersSlashPocket()

        gActiveCAD.SetLayer(-1, 149)
        gActiveCAD.SetColor(-1, colPocketBag)
        CalcPockets(FSideWaist, CfWaistPt, FSideHip, FWaist)
        CalcPocketWaistline(CfWaistPt, FSideWaist, FSideHip, RPocketWaist, MidPocketWaist, CfHem, SideAtHem)
        ' For these two styles, the front waist point is set level with the side waist before it
        ' is moved along the waistline.
        If udtStyleText.LStyle = "Hip Huggers" Or udtStyleText.LStyle = "Classic Jeans" Then
            RPocketWaist.Y = FSideWaist.Y
        End If
        Locate(FSideWaist, RPocketWaist, FWaist, RPocketWaist)
        ' The bag bottom sits at a fixed X of -FWaist/4 rather than below the waist point; for
        ' example, FWaist 6 gives -1.5.
        RPocketBottom.X = -(FWaist / 4)
        RPocketBottom.Y = FSideHip.Y - udtSetting.BagDepth
        ' Points 1.25 in from each end of the RPocketWaist to CfHem line are passed to LinePt with
        ' LegLength and opposite gdRAngle signs, P0 is pulled to 10 from P1, and FindInt writes
        ' where that line meets the FSideWaist to MidPocketWaist waistline into RPocketWaist.
        LegLength = LINELENGTH(RPocketWaist, CfHem)
        Locate(RPocketWaist, CfHem, 1.25, P0)
        Locate(CfHem, RPocketWaist, 1.25, P1)
        LinePt(CfHem, P1, LegLength, gdRAngle, P1)
        LinePt(RPocketWaist, P0, LegLength, -gdRAngle, P0)
        Locate(P1, P0, 10, P0)
        FindInt(P0, P1, FSideWaist, MidPocketWaist, RPocketWaist)

        AddLineBP(FSideWaist, RPocketWaist)

        ' dpP1 is set before the Select because the arc branch needs it.
        dpP1.X = FSideHip.X
        dpP1.Y = FSideHip.Y + 0.25
        Select Case udtStyle.WaistFit
            Case Is = 3
                AddLineBP(FSideWaist, FSideHip)
            Case Else
                If FSideWaist.X = FSideHip.X Then
                    AddLineBP(FSideWaist, FSideHip)
                Else
                    AddArcBP(FSideWaist, dpP1, FSideHip)
                End If
        End Select

        FilledRectangleMarking(FSideHip)

        dpP0.X = FSideHip.X
        dpP0.Y = FSideHip.Y - 1
        AddLineBP(FSideHip, dpP0)

        dpP0.X = FSideHip.X
        dpP0.Y = FSideHip.Y - 1
        dpP1.X = FSideHip.X + 0.375
        dpP1.Y = FSideHip.Y - udtSetting.BagDepth
        AddLineBP(dpP0, dpP1)

        ' Unlike the pocket facing, the front edge meets the bottom edge in a sharp corner.
        AddLineBP(RPocketWaist, RPocketBottom)

        dpP1.X = FSideHip.X + 0.375
        dpP1.Y = FSideHip.Y - udtSetting.BagDepth
        AddLineBP(dpP1, RPocketBottom)

        P0.X = RPocketWaist.X - 2
        P0.Y = RPocketWaist.Y - 1
        P1.X = RPocketWaist.X - 2
        P1.Y = RPocketBottom.Y + 1
        DrawGrainline(P0, P1)

        ' The slash starts 2.25 below the side waist and runs PktOpen long, its lower end 0.25
        ' nearer the side's X than its upper end.
        P0.X = FSideWaist.X + 1.5
        P0.Y = FSideWaist.Y - 2.25
        P1.X = FSideWaist.X + 1.25
        P1.Y = FSideWaist.Y - 2.25 - udtSetting.PktOpen
        DrawMarkings(P0, P1)

        ' P2 and P3 are taken 0.5 in from each end of the slash and offset 0.5 by LinePt with
        ' opposite gdRAngle signs; the markings then join each slash end to its offset point and
        ' the two offset points to each other.
        Locate(P0, P1, 0.5, P2)
        Locate(P1, P0, 0.5, P3)
        LinePt(P0, P2, 0.5, -gdRAngle, P2)
        LinePt(P1, P3, 0.5, gdRAngle, P3)
        DrawMarkings(P0, P2)
        DrawMarkings(P1, P3)
        DrawMarkings(P2, P3)
        If udtSetting.SeamAll > 0 Then
            AddSeams(149, colPocketBag, True)
        End If
        dpP0.X = FSideHip.X + 3
        dpP0.Y = CfWaistPt.Y - 3
        gsPieceName = "Slash Pocket Bag"
        DrawText(dpP0, 149)

        ' The welt is drafted at the origin on layer 148, independent of the bag's points.
        gActiveCAD.SetLayer(-1, 148)
        gActiveCAD.SetColor(-1, colLSPocket)

        ' The welt is a rectangle PktOpen + 0.75 wide and 2 × LPocketHeight + 0.25 tall; for
        ' example, LPocketHeight 1 and PktOpen 4 give 4.75 by 2.25.
        dpP0.X = 0
        dpP0.Y = udtSetting.LPocketHeight * 2 + 0.25
        dpP1.X = 0
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        dpP0.X = 0
        dpP0.Y = udtSetting.LPocketHeight * 2 + 0.25
        dpP1.X = udtSetting.PktOpen + 0.75
        dpP1.Y = udtSetting.LPocketHeight * 2 + 0.25
        AddLineBP(dpP0, dpP1)

        dpP0.X = udtSetting.PktOpen + 0.75
        dpP0.Y = udtSetting.LPocketHeight * 2 + 0.25
        dpP1.X = udtSetting.PktOpen + 0.75
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = udtSetting.PktOpen + 0.75
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        ' The fold marking sits at LPocketHeight + 0.125, exactly half the welt's height.
        dpP0.X = 0
        dpP0.Y = udtSetting.LPocketHeight + 0.125
        dpP1.X = udtSetting.PktOpen + 0.75
        dpP1.Y = udtSetting.LPocketHeight + 0.125
        DrawMarkings(dpP0, dpP1)
        dpP0.X = udtSetting.PktOpen / 2 + 0.25
        dpP0.Y = 0.75
        gsPieceName = "Welt"
        DrawText(dpP0, 148)
        If udtSetting.SeamAll > 0 Then
            AddSeams(148, colLSPocket, True)
        End If
    End Sub

    ''' <summary>
    ''' Draws the trouser pocket bag from the points passed in and the module's RPocketBottom, which
    ''' this routine does not set, so it relies on the value left by ToddlersPocketBag.
    ''' </summary>
    Friend Sub ToddlersTrouserPocket(ByRef FSideWaist As Point2d, ByRef FSideHip As Point2d, ByRef RPocketWaist As Point2d)
        gActiveCAD.SetLayer(-1, 147)
        gActiveCAD.SetColor(-1, colLPocket)

        ' LPocketWaist marks the waist end of the opening, PktOpen from the side waist toward the
        ' front point.
        Locate(FSideWaist, RPocketWaist, udtSetting.PktOpen, LPocketWaist)
        AddLineBP(RPocketWaist, LPocketWaist)

        ' PktAtSide lies PktDepth down the side, measured the way the side is drawn. When the side
        ' is not longer than PktDepth, it is held 0.25 short of the hip; for example, a side of 3
        ' with PktDepth 4 gives 2.75.
        Select Case udtStyle.WaistFit

            Case Is = 3
                dpP1.X = FSideHip.X
                dpP1.Y = FSideHip.Y + 0.25
                LegLength = LINELENGTH(FSideWaist, FSideHip)
                If LegLength > udtSetting.PktDepth Then
                    Locate(FSideWaist, FSideHip, udtSetting.PktDepth, PktAtSide)
                Else
                    Distance = LegLength - 0.25
                    Locate(FSideWaist, FSideHip, Distance, PktAtSide)
                End If

            Case Else
                dpP1.X = FSideHip.X
                dpP1.Y = FSideHip.Y + 0.25
                LegLength = LENGTHOFARC(FSideWaist, dpP1, FSideHip)
                If LegLength > udtSetting.PktDepth Then
                    LocatePtArc(FSideWaist, dpP1, FSideHip, udtSetting.PktDepth, PktAtSide)
                Else
                    LegLength = LegLength - 0.25
                    LocatePtArc(FSideWaist, dpP1, FSideHip, LegLength, PktAtSide)
                End If
        End Select

        ' The opening is a straight slant from the waist to PktAtSide, and the side continues
        ' straight to the hip in both branches.
        AddLineBP(LPocketWaist, PktAtSide)

        AddLineBP(PktAtSide, FSideHip)

        FilledRectangleMarking(FSideHip)

        ' The side, front, rounded corner and bottom are drawn as in the pocket facing, so the bag
        ' matches it.
        dpP0.X = FSideHip.X
        dpP0.Y = FSideHip.Y - 1
        AddLineBP(FSideHip, dpP0)

        dpP0.X = FSideHip.X
        dpP0.Y = FSideHip.Y - 1
        CircleMarking(dpP0)

        dpP0.X = FSideHip.X
        dpP0.Y = FSideHip.Y - 1
        dpP1.X = FSideHip.X + 0.375
        dpP1.Y = FSideHip.Y - udtSetting.BagDepth
        AddLineBP(dpP0, dpP1)

        dpP0.X = RPocketBottom.X
        dpP0.Y = RPocketBottom.Y + 1
        AddLineBP(RPocketWaist, dpP0)

        dpP0.X = RPocketBottom.X
        dpP0.Y = RPocketBottom.Y + 1
        dpP1.X = RPocketBottom.X
        dpP1.Y = RPocketBottom.Y + 0.75
        dpP2.X = RPocketBottom.X - 1
        dpP2.Y = RPocketBottom.Y
        AddArcBP(dpP0, dpP1, dpP2)

        dpP0.X = RPocketBottom.X - 1
        dpP0.Y = RPocketBottom.Y
        dpP1.X = FSideHip.X + 0.375
        dpP1.Y = FSideHip.Y - udtSetting.BagDepth
        AddLineBP(dpP1, dpP0)

        ' The grainline sits 2 in from the front edge here, against 0.5 in the other style bags.
        P0.X = RPocketWaist.X - 2
        P0.Y = RPocketWaist.Y - 1
        P1.X = RPocketWaist.X - 2
        P1.Y = RPocketBottom.Y + 1
        DrawGrainline(P0, P1)
        If udtSetting.SeamAll > 0 Then
            AddSeams(147, colLPocket, True)
        End If
        dpP0.X = FSideHip.X + 0.5
        dpP0.Y = FSideHip.Y
        gsPieceName = "Trouser Pocket Bag"
        DrawText(dpP0, 147)
        ' The finished layer goes to SeparatePieces with an offset of 17 across; the other style
        ' bags use 15.
        dpP0.X = 17
        dpP0.Y = 0
        SeparatePieces(147, dpP0)
    End Sub

    ''' <summary>
    ''' Draws a western pocket bag whose opening is two straight lines meeting at a corner.
    ''' </summary>
    Friend Sub ToddlersWesternPocket(ByRef FSideWaist As Point2d, ByRef FSideHip As Point2d, ByRef RPocketWaist As Point2d)

        gActiveCAD.SetLayer(-1, 147)
        gActiveCAD.SetColor(-1, colLPocket)

        ' Recomputes RPocketBottom below the front waist point, so it does not depend on the
        ' caller's value.
        RPocketBottom.X = RPocketWaist.X
        RPocketBottom.Y = FSideHip.Y - udtSetting.BagDepth

        Locate(FSideWaist, RPocketWaist, udtSetting.PktOpen, LPocketWaist)
        AddLineBP(RPocketWaist, LPocketWaist)

        ' PktAtSide is placed PktDepth below the opening's waist level at the hip's X, rather than
        ' measured along the side.
        PktAtSide.X = FSideHip.X
        PktAtSide.Y = LPocketWaist.Y - udtSetting.PktDepth

        ' The corner sits 1 back in X from the opening's waist point and 1 above PktAtSide.
        dpP0.X = LPocketWaist.X - 1
        dpP0.Y = PktAtSide.Y + 1

        AddLineBP(PktAtSide, dpP0)
        AddLineBP(LPocketWaist, dpP0)
        AddLineBP(PktAtSide, FSideHip)

        FilledRectangleMarking(FSideHip)

        dpP0.X = FSideHip.X
        dpP0.Y = FSideHip.Y - 1
        AddLineBP(FSideHip, dpP0)

        dpP0.X = FSideHip.X
        dpP0.Y = FSideHip.Y - 1
        CircleMarking(dpP0)

        dpP0.X = FSideHip.X
        dpP0.Y = FSideHip.Y - 1
        dpP1.X = FSideHip.X + 0.375
        dpP1.Y = FSideHip.Y - udtSetting.BagDepth
        AddLineBP(dpP0, dpP1)

        dpP0.X = RPocketBottom.X
        dpP0.Y = RPocketBottom.Y + 1
        AddLineBP(RPocketWaist, dpP0)

        dpP0.X = RPocketBottom.X
        dpP0.Y = RPocketBottom.Y + 1
        dpP1.X = RPocketBottom.X
        dpP1.Y = RPocketBottom.Y + 0.75
        dpP2.X = RPocketBottom.X - 1
        dpP2.Y = RPocketBottom.Y
        AddArcBP(dpP0, dpP1, dpP2)

        dpP0.X = RPocketBottom.X - 1
        dpP0.Y = RPocketBottom.Y
        dpP1.X = FSideHip.X + 0.375
        dpP1.Y = FSideHip.Y - udtSetting.BagDepth
        AddLineBP(dpP1, dpP0)

        ' The grainline sits 0.5 in from the front edge.
        P0.X = RPocketWaist.X - 0.5
        P0.Y = RPocketWaist.Y - 1
        P1.X = RPocketWaist.X - 0.5
        P1.Y = RPocketBottom.Y + 1
        DrawGrainline(P0, P1)
        If udtSetting.SeamAll > 0 Then
            AddSeams(147, colLPocket, True)
        End If
        dpP0.X = FSideHip.X + 0.5
        dpP0.Y = FSideHip.Y
        gsPieceName = "Western Pocket Bag"
        DrawText(dpP0, 147)
        dpP0.X = 15
        dpP0.Y = 0
        SeparatePieces(147, dpP0)
    End Sub

    ''' <summary>
    ''' Draws a scoop pocket bag whose opening is a single arc from the waist down to the side.
    ''' </summary>
    Friend Sub ToddlersScoopPocket(ByRef FSideWaist As Point2d, ByRef FSideHip As Point2d, ByRef RPocketWaist As Point2d)

        gActiveCAD.SetLayer(-1, 147)
        gActiveCAD.SetColor(-1, colLPocket)

        RPocketBottom.X = RPocketWaist.X
        RPocketBottom.Y = FSideHip.Y - udtSetting.BagDepth

        Locate(FSideWaist, RPocketWaist, udtSetting.PktOpen, LPocketWaist)
        AddLineBP(RPocketWaist, LPocketWaist)

        PktAtSide.X = FSideHip.X
        PktAtSide.Y = LPocketWaist.Y - udtSetting.PktDepth

        ' The arc's middle argument lies 0.25 below the opening's waist point.
        dpP1.X = LPocketWaist.X
        dpP1.Y = LPocketWaist.Y - 0.25
        AddArcBP(LPocketWaist, dpP1, PktAtSide)

        AddLineBP(PktAtSide, FSideHip)

        FilledRectangleMarking(FSideHip)

        dpP0.X = FSideHip.X
        dpP0.Y = FSideHip.Y - 1
        AddLineBP(FSideHip, dpP0)

        dpP0.X = FSideHip.X
        dpP0.Y = FSideHip.Y - 1
        CircleMarking(dpP0)

        dpP0.X = FSideHip.X
        dpP0.Y = FSideHip.Y - 1
        dpP1.X = FSideHip.X + 0.375
        dpP1.Y = FSideHip.Y - udtSetting.BagDepth
        AddLineBP(dpP0, dpP1)

        dpP0.X = RPocketBottom.X
        dpP0.Y = RPocketBottom.Y + 1
        AddLineBP(RPocketWaist, dpP0)

        dpP0.X = RPocketBottom.X
        dpP0.Y = RPocketBottom.Y + 1
        dpP1.X = RPocketBottom.X
        dpP1.Y = RPocketBottom.Y + 0.75
        dpP2.X = RPocketBottom.X - 1
        dpP2.Y = RPocketBottom.Y
        AddArcBP(dpP0, dpP1, dpP2)

        dpP0.X = RPocketBottom.X - 1
        dpP0.Y = RPocketBottom.Y
        dpP1.X = FSideHip.X + 0.375
        dpP1.Y = FSideHip.Y - udtSetting.BagDepth
        AddLineBP(dpP1, dpP0)

        P0.X = RPocketWaist.X - 0.5
        P0.Y = RPocketWaist.Y - 1
        P1.X = RPocketWaist.X - 0.5
        P1.Y = RPocketBottom.Y + 1
        DrawGrainline(P0, P1)
        If udtSetting.SeamAll > 0 Then
            AddSeams(147, colLPocket, True)
        End If
        dpP0.X = FSideHip.X + 0.5
        dpP0.Y = FSideHip.Y
        gsPieceName = "Scoop Pocket Bag"
        DrawText(dpP0, 147)
        dpP0.X = 15
        dpP0.Y = 0
        SeparatePieces(147, dpP0)
    End Sub

    ''' <summary>
    ''' Draws a jeans pocket bag whose opening is two straight legs aimed at a square corner, joined
    ''' by an arc in place of the corner.
    ''' </summary>
    Friend Sub ToddlersJeansPocket(ByRef FSideWaist As Point2d, ByRef FSideHip As Point2d, ByRef RPocketWaist As Point2d)

        gActiveCAD.SetLayer(-1, 147)
        gActiveCAD.SetColor(-1, colLPocket)

        RPocketBottom.X = RPocketWaist.X
        RPocketBottom.Y = FSideHip.Y - udtSetting.BagDepth

        Locate(FSideWaist, RPocketWaist, udtSetting.PktOpen, LPocketWaist)
        AddLineBP(RPocketWaist, LPocketWaist)

        PktAtSide.X = FSideHip.X
        PktAtSide.Y = LPocketWaist.Y - udtSetting.PktDepth

        ' dpP0 is the corner below LPocketWaist at PktAtSide's height; each leg runs 75% of the
        ' way to it, so a leg 2 long stops 0.5 short.
        dpP0.X = LPocketWaist.X
        dpP0.Y = PktAtSide.Y

        LegLength = LINELENGTH(PktAtSide, dpP0)
        Locate(PktAtSide, dpP0, LegLength * 0.75, P0)

        AddLineBP(PktAtSide, P0)

        dpP0.X = LPocketWaist.X
        dpP0.Y = PktAtSide.Y

        LegLength = LINELENGTH(LPocketWaist, dpP0)
        Locate(LPocketWaist, dpP0, LegLength * 0.75, P1)

        AddLineBP(LPocketWaist, P1)

        ' The arc joins the two leg ends, with its middle argument 0.25 past P0 at PktAtSide's
        ' height.
        dpP1.X = P0.X + 0.25
        dpP1.Y = PktAtSide.Y

        AddArcBP(P0, dpP1, P1)


        AddLineBP(PktAtSide, FSideHip)

        FilledRectangleMarking(FSideHip)

        dpP0.X = FSideHip.X
        dpP0.Y = FSideHip.Y - 1
        AddLineBP(FSideHip, dpP0)

        dpP0.X = FSideHip.X
        dpP0.Y = FSideHip.Y - 1
        CircleMarking(dpP0)

        dpP0.X = FSideHip.X
        dpP0.Y = FSideHip.Y - 1
        dpP1.X = FSideHip.X + 0.375
        dpP1.Y = FSideHip.Y - udtSetting.BagDepth
        AddLineBP(dpP0, dpP1)

        dpP0.X = RPocketBottom.X
        dpP0.Y = RPocketBottom.Y + 1
        AddLineBP(RPocketWaist, dpP0)

        dpP0.X = RPocketBottom.X
        dpP0.Y = RPocketBottom.Y + 1
        dpP1.X = RPocketBottom.X
        dpP1.Y = RPocketBottom.Y + 0.75
        dpP2.X = RPocketBottom.X - 1
        dpP2.Y = RPocketBottom.Y
        AddArcBP(dpP0, dpP1, dpP2)

        dpP0.X = RPocketBottom.X - 1
        dpP0.Y = RPocketBottom.Y
        dpP1.X = FSideHip.X + 0.375
        dpP1.Y = FSideHip.Y - udtSetting.BagDepth
        AddLineBP(dpP1, dpP0)

        P0.X = RPocketWaist.X - 0.5
        P0.Y = RPocketWaist.Y - 1
        P1.X = RPocketWaist.X - 0.5
        P1.Y = RPocketBottom.Y + 1
        DrawGrainline(P0, P1)
        If udtSetting.SeamAll > 0 Then
            AddSeams(147, colLPocket, True)
        End If
        dpP0.X = FSideHip.X + 0.5
        dpP0.Y = FSideHip.Y
        gsPieceName = "Jeans Pocket Bag"
        DrawText(dpP0, 147)
        dpP0.X = 15
        dpP0.Y = 0
        SeparatePieces(147, dpP0)
    End Sub

    ''' <summary>
    ''' Draws the same outline as the jeans bag; only the label text and its offset of 2 from the
    ''' hip differ.
    ''' </summary>
    Friend Sub ToddlersPointPocket(ByRef FSideWaist As Point2d, ByRef FSideHip As Point2d, ByRef RPocketWaist As Point2d)

        gActiveCAD.SetLayer(-1, 147)
        gActiveCAD.SetColor(-1, colLPocket)

        RPocketBottom.X = RPocketWaist.X
        RPocketBottom.Y = FSideHip.Y - udtSetting.BagDepth

        Locate(FSideWaist, RPocketWaist, udtSetting.PktOpen, LPocketWaist)
        AddLineBP(RPocketWaist, LPocketWaist)

        PktAtSide.X = FSideHip.X
        PktAtSide.Y = LPocketWaist.Y - udtSetting.PktDepth

        dpP0.X = LPocketWaist.X
        dpP0.Y = PktAtSide.Y

        LegLength = LINELENGTH(PktAtSide, dpP0)
        Locate(PktAtSide, dpP0, LegLength * 0.75, P0)

        AddLineBP(PktAtSide, P0)

        dpP0.X = LPocketWaist.X
        dpP0.Y = PktAtSide.Y

        LegLength = LINELENGTH(LPocketWaist, dpP0)
        Locate(LPocketWaist, dpP0, LegLength * 0.75, P1)

        AddLineBP(LPocketWaist, P1)

        dpP1.X = P0.X + 0.25
        dpP1.Y = PktAtSide.Y

        AddArcBP(P0, dpP1, P1)


        AddLineBP(PktAtSide, FSideHip)

        FilledRectangleMarking(FSideHip)

        dpP0.X = FSideHip.X
        dpP0.Y = FSideHip.Y - 1
        AddLineBP(FSideHip, dpP0)

        dpP0.X = FSideHip.X
        dpP0.Y = FSideHip.Y - 1
        CircleMarking(dpP0)

        dpP0.X = FSideHip.X
        dpP0.Y = FSideHip.Y - 1
        dpP1.X = FSideHip.X + 0.375
        dpP1.Y = FSideHip.Y - udtSetting.BagDepth
        AddLineBP(dpP0, dpP1)

        dpP0.X = RPocketBottom.X
        dpP0.Y = RPocketBottom.Y + 1
        AddLineBP(RPocketWaist, dpP0)

        dpP0.X = RPocketBottom.X
        dpP0.Y = RPocketBottom.Y + 1
        dpP1.X = RPocketBottom.X
        dpP1.Y = RPocketBottom.Y + 0.75
        dpP2.X = RPocketBottom.X - 1
        dpP2.Y = RPocketBottom.Y
        AddArcBP(dpP0, dpP1, dpP2)

        dpP0.X = RPocketBottom.X - 1
        dpP0.Y = RPocketBottom.Y
        dpP1.X = FSideHip.X + 0.375
        dpP1.Y = FSideHip.Y - udtSetting.BagDepth
        AddLineBP(dpP1, dpP0)

        P0.X = RPocketWaist.X - 0.5
        P0.Y = RPocketWaist.Y - 1
        P1.X = RPocketWaist.X - 0.5
        P1.Y = RPocketBottom.Y + 1
        DrawGrainline(P0, P1)
        If udtSetting.SeamAll > 0 Then
            AddSeams(147, colLPocket, True)
        End If
        dpP0.X = FSideHip.X + 2
        dpP0.Y = FSideHip.Y
        gsPieceName = "Pointed Pocket Bag"
        DrawText(dpP0, 147)
        dpP0.X = 15
        dpP0.Y = 0
        SeparatePieces(147, dpP0)
    End Sub

    ''' <summary>
    ''' Draws a lined pocket bag on layer 147 and writes its bottom corner back to the caller's
    ''' CfHem. The local LPocketWaist shadows the module field and takes the front-waist slot in
    ''' CalcPocketWaistline, so RPocketWaist stays as the caller passed it. RPocketBottom is the
    ''' module value left by an earlier routine.
    ''' </summary>
    Friend Sub ToddlersLinedPocketFacing(ByRef FSideWaist As Point2d, ByRef CfWaistPt As Point2d, ByRef FSideHip As Point2d, ByRef FWaist As Double, ByRef RPocketWaist As Point2d, ByRef MidPocketWaist As Point2d, ByRef CfHem As Point2d, ByRef SideAtHem As Point2d)
        Dim LPocketWaist As Point2d

        gActiveCAD.SetLayer(-1, 147)
        gActiveCAD.SetColor(-1, colLPocket)

        CalcPockets(FSideWaist, CfWaistPt, FSideHip, FWaist)
        CalcPocketWaistline(CfWaistPt, FSideWaist, FSideHip, LPocketWaist, MidPocketWaist, CfHem, SideAtHem)

        ' Boyfriend keeps a straight side, and every other style uses the waist-to-hip arc; either
        ' way, a circle marks the point 1.5 along the side from the waist.
        Select Case udtStyleText.LStyle
            Case "Boyfriend"
                AddLineBP(FSideWaist, FSideHip)
                Locate(FSideWaist, FSideHip, 1.5, P0)
                CircleMarking(P0)
            Case Else
                dpP1.x = FSideHip.X
                dpP1.y = FSideHip.Y + 0.25
                AddArcBP(FSideWaist, dpP1, FSideHip)

                dpP1.x = FSideHip.X
                dpP1.y = FSideHip.Y + 0.25
                LocatePtArc(FSideWaist, dpP1, FSideHip, 1.5, P0)
                CircleMarking(P0)
        End Select

        dpP0.X = FSideHip.X
        dpP0.Y = FSideHip.Y - 1
        CircleMarking(dpP0)

        ' A notch at the hip points 0.25 across; the side then drops 1 straight and 1 more with a
        ' 0.125 step across before curving into the bag bottom.
        dpP1.X = FSideHip.X + 0.25
        dpP1.Y = FSideHip.Y
        DrawNotch(FSideHip, dpP1)

        dpP0.X = FSideHip.X
        dpP0.Y = FSideHip.Y - 1
        AddLineBP(FSideHip, dpP0)

        dpP0.X = FSideHip.X
        dpP0.Y = FSideHip.Y - 1
        dpP1.X = FSideHip.X + 0.125
        dpP1.Y = FSideHip.Y - 2
        AddLineBP(dpP0, dpP1)

        dpP0.X = FSideHip.X + 0.125
        dpP0.Y = FSideHip.Y - 2
        dpP1.X = dpP0.X + 0.25
        dpP1.Y = dpP0.Y
        ' The curve runs from the end of the side seam to RPocketBottom, with its middle argument
        ' 0.25 across at the same height.
        AddArcBP(dpP0, dpP1, RPocketBottom)

        AddLineBP(RPocketWaist, RPocketBottom)
        AddLineBP(FSideWaist, RPocketWaist)

        ' The grainline ends start 2 in from each end of the front edge, are offset 2 by LinePt
        ' with gdRAngle, and P1 is then pulled 2 toward P0, shortening the line.
        Locate(RPocketWaist, RPocketBottom, 2, P0)
        Locate(RPocketBottom, RPocketWaist, 2, P1)
        LinePt(P0, RPocketWaist, 2, gdRAngle, P0)
        LinePt(RPocketBottom, P1, 2, gdRAngle, P1)
        Locate(P1, P0, 2, P1)
        DrawGrainline(P0, P1)
        If udtSetting.SeamAll > 0 Then
            AddSeams(147, colLPocket, True)
        End If
        dpP0.X = RPocketWaist.X - 4
        dpP0.Y = CfWaistPt.Y - 3
        gsPieceName = "Pocket Bag"
        DrawText(dpP0, 147)
        RPocketWaist.X = RPocketWaist.X
        MidPocketWaist.X = MidPocketWaist.X
        ' CfHem is ByRef, so the caller receives the bag's bottom corner here.
        CfHem.X = RPocketBottom.X
        CfHem.Y = RPocketBottom.Y
        FSideHip.X = FSideHip.X
        SideAtHem.X = SideAtHem.X
        dpP0.X = 15
        dpP0.Y = 0
        SeparatePieces(147, dpP0)

    End Sub
End Module
