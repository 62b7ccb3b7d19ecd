''' <summary>
''' Builds front pocket pattern pieces for pants and skirts and draws them onto CAD layers 147
''' (pocket bag), 148 (welt) and 149 (facing or slash bag). PocketBag and SlashPocket are the entry
''' points: each picks its layer and colour, runs CalcPockets to fill the module-level garment
''' points, then CalcPocketWaistline to derive the pocket's waist points, and then draws outlines,
''' markings, a grainline, optional seams and a label. PocketBag then dispatches on the pocket style
''' to one of the five pocket-bag routines, which draw on layer 147 and finish with SeparatePieces.
''' All routines share the module fields and overwrite the scratch points dpP0–dpP2 and P0–P3, so
''' they must run in the order PocketBag sets; TrouserPocket in particular reuses the RPocketBottom
''' that PocketBag left behind.
''' </summary>
Module modPockets
    Dim Distance As Double
    Dim FMidHip As Point2d
    Dim BMidHip As Point2d
    Dim FMidCrotch As Point2d
    Dim BMidCrotch As Point2d
    Dim SideAtHem As Point2d
    Dim LPocketWaist As Point2d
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
    ''' dpP0–dpP2 and P0–P3 are scratch points shared by every routine. Each drawing step assigns
    ''' both coordinates before it uses a point, so no value is expected to survive from one routine
    ''' to the next.
    ''' </summary>
    Dim dpP0 As Point2d
    Dim dpP1 As Point2d
    Dim dpP2 As Point2d
    Dim P0 As Point2d, P1 As Point2d, P2 As Point2d, P3 As Point2d
    Dim LegLength As Double
    Dim RPocketBottom As Point2d, RPocketWaist As Point2d, MidPocketWaist As Point2d, CfHem As Point2d
    Dim FSideWaist As Point2d
    Dim HipArcLength As Double
    ''' <summary>
    ''' The parameters share their names with module fields and hide them inside this Sub. Callers
    ''' pass those same module fields ByRef, so the lookup results land in the module state. Garment
    ''' types 5 and 6 use the pant lookup, and 2, 3, 4 and 8 use the skirt lookup. Type 14 uses the
    ''' skirt lookup only when UStyle is "Skirt". Any other type runs no lookup, and the points keep
    ''' whatever values they already held.
    ''' </summary>
    Sub CalcPockets(ByRef FSideWaist As Point2d, ByRef CfWaistPt As Point2d, ByRef FSideHip As Point2d, ByRef FWaist As Double)
        'Purpose To call routine to look up all the pants dimensions.
        Select Case giGarmentType
            Case 5, 6
                ' Only the pant lookup fills FMidHip, FCrotchPt and the other crotch and hem
                ' values. After a skirt lookup, FMidHip keeps its earlier value, yet
                ' CalcPocketWaistline still uses it.
                GetPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FMidHip, BMidHip, FSideHip, BSideHip, FCrotchPt, BCrotchPt, FMidCrotch, BMidCrotch, FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt, FDart, BDart, SDart)
            Case 14
                Select Case udtStyleText.UStyle
                    Case "Skirt"
                        GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)
                    Case Else
                        GetPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FMidHip, BMidHip, FSideHip, BSideHip, FCrotchPt, BCrotchPt, FMidCrotch, BMidCrotch, FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt, FDart, BDart, SDart)
                End Select
            Case 2, 3, 4, 8
                GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)
        End Select
    End Sub
    ''' <summary>
    ''' Derives the pocket's waist-side points from the garment points. RPocketWaist starts at the
    ''' centre-front waist, MidPocketWaist sits halfway between the side waist and that point, and
    ''' CfHem lies 6.5 units from the centre-front waist toward FMidHip. SideAtHem comes from the
    ''' length of the side curve between waist and hip.
    ''' </summary>
    Sub CalcPocketWaistline(ByRef CfWaistPt As Point2d, ByRef FSideWaist As Point2d, ByRef FSideHip As Point2d, ByRef RPocketWaist As Point2d, ByRef MidPocketWaist As Point2d, ByRef CfHem As Point2d, ByRef SideAtHem As Point2d)
        ' This third point, 0.25 above the hip, defines the side-seam arc from the side waist down
        ' to the hip. PocketBag, SlashPocket and TrouserPocket build the same point so that their
        ' curves match this measurement.
        dpP1.x = FSideHip.x
        dpP1.y = FSideHip.y + 0.25

        ' When the waist and hip share an x, the three arc points are collinear, so the straight
        ' length is measured instead of an arc.
        If FSideWaist.x = FSideHip.x Then
            HipArcLength = LINELENGTH(FSideWaist, FSideHip)
        Else
            HipArcLength = LENGTHOFARC(FSideWaist, dpP1, FSideHip)
        End If

        ' Lengths from 7.375 to 7.625, and any length above that band, leave SideAtHem on the hip
        ' point. A shorter curve moves SideAtHem below the hip by its shortfall from 7.5. For
        ' example, a length of 7.0 puts SideAtHem 0.5 below FSideHip, while 7.5 or 8.0 leave it on
        ' FSideHip.
        If HipArcLength >= 7.375 And HipArcLength <= 7.625 Then
            SideAtHem.x = FSideHip.x
            SideAtHem.y = FSideHip.y
        ElseIf HipArcLength > 7.625 Then
            dpP1.x = FSideHip.x
            dpP1.y = FSideHip.y + 0.25
            SideAtHem.x = FSideHip.x
            SideAtHem.y = FSideHip.y
        ElseIf HipArcLength < 7.375 Then
            SideAtHem.x = FSideHip.x
            SideAtHem.y = FSideHip.y - Math.Abs(7.5 - HipArcLength)
        End If

        ' The Boyfriend style always pins SideAtHem to the hip point, whatever the curve length.
        If udtStyleText.LStyle = "Boyfriend" Then
            SideAtHem.x = FSideHip.x
            SideAtHem.y = FSideHip.y
        End If

        RPocketWaist.x = CfWaistPt.x
        RPocketWaist.y = CfWaistPt.y

        ' MidPocketWaist is taken while RPocketWaist still equals the centre-front waist, so it is
        ' the midpoint of the whole front waistline.
        LocateMid(FSideWaist, RPocketWaist, MidPocketWaist)
        Locate(RPocketWaist, FMidHip, 6.5, CfHem)

    End Sub
    ''' <summary>
    ''' Draws the pocket facing on layer 149. It then draws the matching pocket bag through the
    ''' style-specific routine chosen at the end.
    ''' </summary>
    Sub PocketBag()
        gActiveCAD.SetLayer(-1, 149)
        gActiveCAD.SetColor(-1, colPocketBag)
        ' CalcPockets must run first, because every later step reads the side waist, hip and waist
        ' width that it fills.
        CalcPockets(FSideWaist, CfWaistPt, FSideHip, FWaist)
        CalcPocketWaistline(CfWaistPt, FSideWaist, FSideHip, RPocketWaist, MidPocketWaist, CfHem, SideAtHem)

        Locate(FSideWaist, RPocketWaist, FWaist, RPocketWaist)
        ' RPocketWaist is finally set from FWaist - 2 measured from the side waist toward
        ' MidPocketWaist. This puts the facing's inner edge 2 units short of the full front waist
        ' width along that direction.
        Locate(FSideWaist, MidPocketWaist, FWaist - 2, RPocketWaist)
        RPocketBottom.x = RPocketWaist.x
        ' The bag bottom sits BagDepth below the hip level, directly under RPocketWaist. The
        ' pocket routines rely on this shared RPocketBottom.
        RPocketBottom.y = FSideHip.y - udtSetting.BagDepth

        ' Garment types 3 and 5 always get a plain waist edge. Other types choose by waistband
        ' style: styles 2, 3, 5 and 10 draw a casing, styles 1 and 12 draw a straight edge, and
        ' other styles draw no waist edge here.
        Select Case giGarmentType
            Case 3, 5
                AddLineBP(RPocketWaist, FSideWaist)
            Case Else
                Select Case udtStyle.LWaist
                Case 2, 3, 5, 10
                    DrawPocketCasing(RPocketWaist, FSideWaist, FSideHip)
                Case 1, 12
                    AddLineBP(RPocketWaist, FSideWaist)
                Case 4
                End Select
        End Select
        ' WaistFit 3 and the Boyfriend style use a straight side seam from waist to hip. Every
        ' other case follows the same arc-or-line rule used when the hip length was measured.
        Select Case udtStyle.WaistFit
            Case 3
                AddLineBP(FSideWaist, FSideHip)
            Case Else
                Select Case udtStyleText.LStyle
                Case "Boyfriend"
                    AddLineBP(FSideWaist, FSideHip)
                Case Else
                    dpP1.x = FSideHip.x
                    dpP1.y = FSideHip.y + 0.25
                    If FSideWaist.x = FSideHip.x Then
                        AddLineBP(FSideWaist, FSideHip)
                    Else
                        AddArcBP(FSideWaist, dpP1, FSideHip)
                    End If
                End Select
        End Select

        ' The hip point is marked with a filled rectangle, and a circle is placed 1 unit below it.
        ' The side seam drops 1 unit straight down from the hip, then slants 0.375 outward to the
        ' bag bottom level.
        FilledRectangleMarking(FSideHip)

        dpP0.x = FSideHip.x
        dpP0.y = FSideHip.y - 1
        AddLineBP(FSideHip, dpP0)
        dpP0.x = FSideHip.x
        dpP0.y = FSideHip.y - 1
        dpP1.x = FSideHip.x + 0.375
        dpP1.y = FSideHip.y - udtSetting.BagDepth
        AddLineBP(dpP0, dpP1)

        dpP0.x = FSideHip.x
        dpP0.y = FSideHip.y - 1
        CircleMarking(dpP0)

        ' The inner edge runs down to 1 unit above the bag bottom. An arc through a point 0.75
        ' above the bottom then rounds the corner to 1 unit left of it. This avoids a square
        ' corner at the base of the bag.
        dpP0.x = RPocketBottom.x
        dpP0.y = RPocketBottom.y + 1
        AddLineBP(RPocketWaist, dpP0)
        dpP0.x = RPocketBottom.x
        dpP0.y = RPocketBottom.y + 1
        dpP1.x = RPocketBottom.x
        dpP1.y = RPocketBottom.y + 0.75
        dpP2.x = RPocketBottom.x - 1
        dpP2.y = RPocketBottom.y
        AddArcBP(dpP0, dpP1, dpP2)

        dpP0.x = RPocketBottom.x - 1
        dpP0.y = RPocketBottom.y
        ' The bottom edge closes the outline. It joins the slanted side seam's end to the end of
        ' the rounded corner.
        dpP1.x = FSideHip.x + 0.375
        dpP1.y = FSideHip.y - udtSetting.BagDepth
        AddLineBP(dpP1, dpP0)

        ' The grainline runs parallel to the inner edge, 2 units in from it. It spans from 1 below
        ' the waist to 1 above the bag bottom.
        P0.x = RPocketWaist.x - 2
        P0.y = RPocketWaist.y - 1
        P1.x = RPocketWaist.x - 2
        P1.y = RPocketBottom.y + 1
        DrawGrainline(P0, P1)

        ' Seam allowances are added to layer 149 only when SeamAll is positive.
        If udtSetting.SeamAll > 0 Then
            AddSeams(149, colPocketBag, True)
        End If
        ' The label is placed 3 units right of the hip and 3 units below the centre-front waist
        ' level.
        dpP0.x = FSideHip.x + 3
        dpP0.y = CfWaistPt.y - 3
        gsPieceName = "Pocket Facing"
        DrawText(dpP0, 149)

        ' Pocket style names not listed here draw no pocket bag.
        Select Case udtStyleText.LPocket
            Case "Trouser"
                TrouserPocket(FSideWaist, FSideHip, RPocketWaist)
            Case "Scoop"
                ScoopPocket(FSideWaist, FSideHip, RPocketWaist)
            Case "Western"
                WesternPocket(FSideWaist, FSideHip, RPocketWaist)
            Case "Jeans"
                JeansPocket(FSideWaist, FSideHip, RPocketWaist)
            Case "Pointed"
                PointPocket(FSideWaist, FSideHip, RPocketWaist)
        End Select
    End Sub
    ''' <summary>
    ''' Draws a slash pocket bag on layer 149 and then a separate welt rectangle on layer 148. It
    ''' does not dispatch to the pocket bag routines, so RPocketBottom is set here on its own terms.
    ''' </summary>
    Sub SlashPocket()
        gActiveCAD.SetLayer(-1, 149)
        gActiveCAD.SetColor(-1, colPocketBag)
        CalcPockets(FSideWaist, CfWaistPt, FSideHip, FWaist)
        CalcPocketWaistline(CfWaistPt, FSideWaist, FSideHip, RPocketWaist, MidPocketWaist, CfHem, SideAtHem)

        Select Case udtStyleText.LStyle
            ' For these two styles, the inner waist point is raised to the side-waist level before
            ' its width is placed. This keeps the pocket's waist edge level with the side.
            Case "Hip Huggers", "Classic Jeans"
                RPocketWaist.y = FSideWaist.y
        End Select

        Locate(FSideWaist, RPocketWaist, FWaist, RPocketWaist)

        ' Unlike PocketBag, the bag bottom's x is fixed at a quarter of the front waist width left
        ' of the origin. It does not depend on RPocketWaist; for example, FWaist 14 gives x =
        ' -3.5.
        RPocketBottom.x = -(FWaist / 4)
        RPocketBottom.y = FSideHip.y - udtSetting.BagDepth
        LegLength = LINELENGTH(RPocketWaist, CfHem)

        ' P0 and P1 start 1.25 in from each end of the waist-to-CfHem line. LinePt then swings
        ' each one LegLength off that line with opposite angle signs, because they are measured
        ' from opposite ends. P0 is then pulled to 10 units from P1. FindInt intersects line P0–P1
        ' with the side-to-mid waist line to give the final RPocketWaist.
        Locate(RPocketWaist, CfHem, 1.25, P0)
        Locate(CfHem, RPocketWaist, 1.25, P1)

        LinePt(CfHem, P1, LegLength, gdRAngle, P1)
        LinePt(RPocketWaist, P0, LegLength, -gdRAngle, P0)

        Locate(P1, P0, 10, P0)
        FindInt(P0, P1, FSideWaist, MidPocketWaist, RPocketWaist)
        AddLineBP(FSideWaist, RPocketWaist)
        dpP1.x = FSideHip.x
        dpP1.y = FSideHip.y + 0.25
        Select Case udtStyle.WaistFit
            Case 3
                AddLineBP(FSideWaist, FSideHip)
            Case Else
                ' Equal x values would make the three arc points collinear, so a straight line is
                ' drawn instead.
                If FSideWaist.x = FSideHip.x Then
                    AddLineBP(FSideWaist, FSideHip)
                Else
                    AddArcBP(FSideWaist, dpP1, FSideHip)
                End If
        End Select


        FilledRectangleMarking(FSideHip)

        dpP0.x = FSideHip.x
        dpP0.y = FSideHip.y - 1
        AddLineBP(FSideHip, dpP0)
        dpP0.x = FSideHip.x
        dpP0.y = FSideHip.y - 1
        dpP1.x = FSideHip.x + 0.375
        dpP1.y = FSideHip.y - udtSetting.BagDepth
        AddLineBP(dpP0, dpP1)

        ' The slash bag has square corners: straight edges from the waist point to the bottom, and
        ' from the slanted side seam to the bottom.
        AddLineBP(RPocketWaist, RPocketBottom)
        dpP1.x = FSideHip.x + 0.375
        dpP1.y = FSideHip.y - udtSetting.BagDepth
        AddLineBP(dpP1, RPocketBottom)


        P0.x = RPocketWaist.x - 2
        P0.y = RPocketWaist.y - 1
        P1.x = RPocketWaist.x - 2
        P1.y = RPocketBottom.y + 1
        DrawGrainline(P0, P1)

        ' These points mark the slash opening. Its top is 1.5 right of and 2.25 below the side
        ' waist, and its bottom is PktOpen further down and 0.25 further left.
        P0.x = FSideWaist.x + 1.5
        P0.y = FSideWaist.y - 2.25
        P1.x = FSideWaist.x + 1.25
        P1.y = FSideWaist.y - 2.25 - udtSetting.PktOpen
        DrawMarkings(P0, P1)

        ' P2 and P3 sit 0.5 in from each end of the opening and are then turned 0.5 off it.
        ' Joining them to the ends and to each other draws a 0.5-wide box alongside the slash.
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
        dpP0.x = FSideHip.x + 3
        dpP0.y = CfWaistPt.y - 3
        gsPieceName = "Slash Pocket Bag"
        DrawText(dpP0, 149)
        gActiveCAD.SetLayer(-1, 148)
        gActiveCAD.SetColor(-1, colLSPocket)
        ' The welt is drawn at the origin, PktOpen + 0.75 wide and 2 × LPocketHeight + 0.25 tall.
        ' A marking at mid-height shows where it folds. For example, PktOpen 6 and LPocketHeight
        ' 0.5 give a 6.75 × 1.25 welt with the marking at 0.625.
        dpP0.x = 0
        dpP0.y = udtSetting.LPocketHeight * 2 + 0.25
        dpP1.x = 0
        dpP1.y = 0
        AddLineBP(dpP0, dpP1)
        dpP0.x = 0
        dpP0.y = udtSetting.LPocketHeight * 2 + 0.25
        dpP1.x = udtSetting.PktOpen + 0.75
        dpP1.y = udtSetting.LPocketHeight * 2 + 0.25
        AddLineBP(dpP0, dpP1)
        dpP0.x = udtSetting.PktOpen + 0.75
        dpP0.y = udtSetting.LPocketHeight * 2 + 0.25
        dpP1.x = udtSetting.PktOpen + 0.75
        dpP1.y = 0
        AddLineBP(dpP0, dpP1)
        dpP0.x = 0
        dpP0.y = 0
        dpP1.x = udtSetting.PktOpen + 0.75
        dpP1.y = 0
        AddLineBP(dpP0, dpP1)
        dpP0.x = 0
        dpP0.y = udtSetting.LPocketHeight + 0.125
        dpP1.x = udtSetting.PktOpen + 0.75
        dpP1.y = udtSetting.LPocketHeight + 0.125
        DrawMarkings(dpP0, dpP1)
        dpP0.x = udtSetting.PktOpen / 2 + 0.25
        dpP0.y = 0.75
        gsPieceName = "Welt"
        DrawText(dpP0, 148)
        If udtSetting.SeamAll > 0 Then
            AddSeams(148, colLSPocket, True)
        End If
    End Sub

    ''' <summary>
    ''' Draws a trouser pocket bag on layer 147. It does not set RPocketBottom itself, so it depends
    ''' on PocketBag having set it.
    ''' </summary>
    Sub TrouserPocket(ByRef FSideWaist As Point2d, ByRef FSideHip As Point2d, ByRef RPocketWaist As Point2d)
        gActiveCAD.SetLayer(-1, 147)
        gActiveCAD.SetColor(-1, colLPocket)

        ' LPocketWaist is placed PktOpen from the side waist toward RPocketWaist, and it marks
        ' where the opening starts.
        Locate(FSideWaist, RPocketWaist, udtSetting.PktOpen, LPocketWaist)
        AddLineBP(RPocketWaist, LPocketWaist)

        Select Case udtStyle.WaistFit
            Case 3
                dpP1.x = FSideHip.x
                dpP1.y = FSideHip.y + 0.25

                ' The opening ends PktDepth down the side seam. If the seam is not longer than
                ' PktDepth, the end is held 0.25 short of the hip. For example, a 6-unit seam with
                ' a PktDepth of 7 places it 5.75 down.
                LegLength = LINELENGTH(FSideWaist, FSideHip)
                If LegLength > udtSetting.PktDepth Then
                    Locate(FSideWaist, FSideHip, udtSetting.PktDepth, PktAtSide)
                Else
                    Distance = LegLength - 0.25
                    Locate(FSideWaist, FSideHip, Distance, PktAtSide)
                End If

            Case Else
                Select Case udtStyleText.LStyle
                ' The Boyfriend style measures PktDepth along the straight waist-to-hip line
                ' without clamping.
                Case "Boyfriend"
                    Locate(FSideWaist, FSideHip, udtSetting.PktDepth, PktAtSide)
                Case Else
                    dpP1.x = FSideHip.x
                    dpP1.y = FSideHip.y + 0.25

                    If FSideWaist.x = FSideHip.x Then
                        LegLength = LINELENGTH(FSideWaist, FSideHip)
                        If LegLength > udtSetting.PktDepth Then
                            Locate(FSideWaist, FSideHip, udtSetting.PktDepth, PktAtSide)
                        Else
                            Distance = LegLength - 0.25
                            Locate(FSideWaist, FSideHip, Distance, PktAtSide)
                        End If
                    Else
                        ' For a curved side seam, the arc length is compared with PktDepth, and
                        ' the point is located along the arc so that it stays on the drawn seam.
                        LegLength = LENGTHOFARC(FSideWaist, dpP1, FSideHip)
                        If LegLength > udtSetting.PktDepth Then
                            LocatePtArc(FSideWaist, dpP1, FSideHip, udtSetting.PktDepth, PktAtSide)
                        Else
                            LegLength = LegLength - 0.25
                            LocatePtArc(FSideWaist, dpP1, FSideHip, LegLength, PktAtSide)
                        End If
                    End If
                End Select
        End Select

        ' The opening is straight from LPocketWaist to the side point, and the seam continues from
        ' there to the hip.
        AddLineBP(LPocketWaist, PktAtSide)
        AddLineBP(PktAtSide, FSideHip)

        FilledRectangleMarking(FSideHip)

        dpP0.x = FSideHip.x
        dpP0.y = FSideHip.y - 1
        AddLineBP(FSideHip, dpP0)

        dpP0.x = FSideHip.x
        dpP0.y = FSideHip.y - 1
        CircleMarking(dpP0)


        dpP0.x = FSideHip.x
        dpP0.y = FSideHip.y - 1
        dpP1.x = FSideHip.x + 0.375
        dpP1.y = FSideHip.y - udtSetting.BagDepth
        AddLineBP(dpP0, dpP1)


        dpP0.x = RPocketBottom.x
        dpP0.y = RPocketBottom.y + 1
        AddLineBP(RPocketWaist, dpP0)
        dpP0.x = RPocketBottom.x
        dpP0.y = RPocketBottom.y + 1
        dpP1.x = RPocketBottom.x
        dpP1.y = RPocketBottom.y + 0.75
        dpP2.x = RPocketBottom.x - 1
        dpP2.y = RPocketBottom.y
        AddArcBP(dpP0, dpP1, dpP2)

        dpP0.x = RPocketBottom.x - 1
        dpP0.y = RPocketBottom.y
        dpP1.x = FSideHip.x + 0.375
        dpP1.y = FSideHip.y - udtSetting.BagDepth
        AddLineBP(dpP1, dpP0)


        P0.x = RPocketWaist.x - 2
        P0.y = RPocketWaist.y - 1
        P1.x = RPocketWaist.x - 2
        P1.y = RPocketBottom.y + 1
        DrawGrainline(P0, P1)

        If udtSetting.SeamAll > 0 Then
            AddSeams(147, colLPocket, True)
        End If
        dpP0.x = FSideHip.x + 2
        dpP0.y = FSideHip.y
        gsPieceName = "Trouser Pocket Bag"
        DrawText(dpP0, 147)

        ' SeparatePieces(147, …) applies a 17-unit x offset here. The other pocket bag routines
        ' use 15.
        dpP0.x = 17
        dpP0.y = 0
        SeparatePieces(147, dpP0)
    End Sub
    ''' <summary>
    ''' Draws a western pocket bag on layer 147. Its opening is two straight segments meeting at a
    ''' corner.
    ''' </summary>
    Sub WesternPocket(ByRef FSideWaist As Point2d, ByRef FSideHip As Point2d, ByRef RPocketWaist As Point2d)
        gActiveCAD.SetLayer(-1, 147)
        gActiveCAD.SetColor(-1, colLPocket)

        RPocketBottom.x = RPocketWaist.x
        RPocketBottom.y = FSideHip.y - udtSetting.BagDepth

        Locate(FSideWaist, RPocketWaist, udtSetting.PktOpen, LPocketWaist)
        AddLineBP(RPocketWaist, LPocketWaist)

        ' Here PktAtSide is not measured along the side seam. It sits at the hip's x, PktDepth
        ' below the level of LPocketWaist.
        PktAtSide.x = FSideHip.x
        PktAtSide.y = LPocketWaist.y - udtSetting.PktDepth

        ' The corner point sits 1 unit left of LPocketWaist and 1 unit above PktAtSide, which
        ' gives the opening its angled shape.
        dpP0.x = LPocketWaist.x - 1
        dpP0.y = PktAtSide.y + 1
        AddLineBP(PktAtSide, dpP0)
        AddLineBP(LPocketWaist, dpP0)

        AddLineBP(PktAtSide, FSideHip)

        FilledRectangleMarking(FSideHip)

        dpP0.x = FSideHip.x
        dpP0.y = FSideHip.y - 1
        AddLineBP(FSideHip, dpP0)

        dpP0.x = FSideHip.x
        dpP0.y = FSideHip.y - 1
        CircleMarking(dpP0)

        dpP0.x = FSideHip.x
        dpP0.y = FSideHip.y - 1
        dpP1.x = FSideHip.x + 0.375
        dpP1.y = FSideHip.y - udtSetting.BagDepth
        AddLineBP(dpP0, dpP1)

        dpP0.x = RPocketBottom.x
        dpP0.y = RPocketBottom.y + 1
        AddLineBP(RPocketWaist, dpP0)
        dpP0.x = RPocketBottom.x
        dpP0.y = RPocketBottom.y + 1
        dpP1.x = RPocketBottom.x
        dpP1.y = RPocketBottom.y + 0.75
        dpP2.x = RPocketBottom.x - 1
        dpP2.y = RPocketBottom.y
        AddArcBP(dpP0, dpP1, dpP2)
        dpP0.x = RPocketBottom.x - 1
        dpP0.y = RPocketBottom.y
        dpP1.x = FSideHip.x + 0.375
        dpP1.y = FSideHip.y - udtSetting.BagDepth
        AddLineBP(dpP1, dpP0)

        ' On this bag and the scoop, jeans and pointed bags, the grainline sits 0.5 in from the
        ' inner edge instead of 2.
        P0.x = RPocketWaist.x - 0.5
        P0.y = RPocketWaist.y - 1
        P1.x = RPocketWaist.x - 0.5
        P1.y = RPocketBottom.y + 1
        DrawGrainline(P0, P1)
        If udtSetting.SeamAll > 0 Then
            AddSeams(147, colLPocket, True)
        End If
        dpP0.x = FSideHip.x + 2
        dpP0.y = FSideHip.y
        gsPieceName = "Western Pocket Bag"
        DrawText(dpP0, 147)

        dpP0.x = 15
        dpP0.y = 0
        SeparatePieces(147, dpP0)
    End Sub

    ''' <summary>
    ''' Draws a scoop pocket bag on layer 147. The opening is one arc from the waist to the side.
    ''' </summary>
    Sub ScoopPocket(ByRef FSideWaist As Point2d, ByRef FSideHip As Point2d, ByRef RPocketWaist As Point2d)
        gActiveCAD.SetLayer(-1, 147)
        gActiveCAD.SetColor(-1, colLPocket)
        RPocketBottom.x = RPocketWaist.x
        RPocketBottom.y = FSideHip.y - udtSetting.BagDepth
        Locate(FSideWaist, RPocketWaist, udtSetting.PktOpen, LPocketWaist)
        AddLineBP(RPocketWaist, LPocketWaist)
        PktAtSide.x = FSideHip.x
        PktAtSide.y = LPocketWaist.y - udtSetting.PktDepth

        ' The arc runs through a point 0.25 directly below LPocketWaist, so it leaves the waist
        ' almost vertically before curving to PktAtSide.
        dpP1.x = LPocketWaist.x
        dpP1.y = LPocketWaist.y - 0.25

        AddArcBP(LPocketWaist, dpP1, PktAtSide)

        AddLineBP(PktAtSide, FSideHip)

        FilledRectangleMarking(FSideHip)

        dpP0.x = FSideHip.x
        dpP0.y = FSideHip.y - 1
        AddLineBP(FSideHip, dpP0)

        dpP0.x = FSideHip.x
        dpP0.y = FSideHip.y - 1
        CircleMarking(dpP0)
        dpP0.x = FSideHip.x
        dpP0.y = FSideHip.y - 1
        dpP1.x = FSideHip.x + 0.375
        dpP1.y = FSideHip.y - udtSetting.BagDepth
        AddLineBP(dpP0, dpP1)
        dpP0.x = RPocketBottom.x
        dpP0.y = RPocketBottom.y + 1
        AddLineBP(RPocketWaist, dpP0)
        dpP0.x = RPocketBottom.x
        dpP0.y = RPocketBottom.y + 1
        dpP1.x = RPocketBottom.x
        dpP1.y = RPocketBottom.y + 0.75
        dpP2.x = RPocketBottom.x - 1
        dpP2.y = RPocketBottom.y
        AddArcBP(dpP0, dpP1, dpP2)
        dpP0.x = RPocketBottom.x - 1
        dpP0.y = RPocketBottom.y
        dpP1.x = FSideHip.x + 0.375
        dpP1.y = FSideHip.y - udtSetting.BagDepth
        AddLineBP(dpP1, dpP0)
        P0.x = RPocketWaist.x - 0.5
        P0.y = RPocketWaist.y - 1
        P1.x = RPocketWaist.x - 0.5
        P1.y = RPocketBottom.y + 1
        DrawGrainline(P0, P1)
        If udtSetting.SeamAll > 0 Then
            AddSeams(147, colLPocket, True)
        End If
        dpP0.x = FSideHip.x + 2
        dpP0.y = FSideHip.y
        gsPieceName = "Scoop Pocket Bag"
        DrawText(dpP0, 147)

        dpP0.x = 15
        dpP0.y = 0

        SeparatePieces(147, dpP0)
    End Sub

    ''' <summary>
    ''' Draws a jeans pocket bag on layer 147. The opening is made of two straight legs joined by an
    ''' arc.
    ''' </summary>
    Sub JeansPocket(ByRef FSideWaist As Point2d, ByRef FSideHip As Point2d, ByRef RPocketWaist As Point2d)
        gActiveCAD.SetLayer(-1, 147)
        gActiveCAD.SetColor(-1, colLPocket)
        RPocketBottom.x = RPocketWaist.x
        RPocketBottom.y = FSideHip.y - udtSetting.BagDepth
        Locate(FSideWaist, RPocketWaist, udtSetting.PktOpen, LPocketWaist)
        AddLineBP(RPocketWaist, LPocketWaist)

        PktAtSide.x = FSideHip.x
        PktAtSide.y = LPocketWaist.y - udtSetting.PktDepth

        ' P0 lies three quarters of the horizontal run from PktAtSide toward LPocketWaist's x, and
        ' P1 lies three quarters of the drop from LPocketWaist toward PktAtSide's level. For
        ' example, PktAtSide (10, -5) and LPocketWaist (4, 0) give P0 (5.5, -5) and P1 (4, -3.75).
        dpP0.x = LPocketWaist.x

        dpP0.y = PktAtSide.y
        LegLength = LINELENGTH(PktAtSide, dpP0)

        Locate(PktAtSide, dpP0, (LegLength * 0.75), P0)
        AddLineBP(PktAtSide, P0)
        dpP0.x = LPocketWaist.x
        dpP0.y = PktAtSide.y
        LegLength = LINELENGTH(LPocketWaist, dpP0)
        Locate(LPocketWaist, dpP0, (LegLength * 0.75), P1)
        AddLineBP(LPocketWaist, P1)

        ' The arc joining the two legs passes through a point 0.25 right of P0 at PktAtSide's
        ' level.
        dpP1.x = P0.x + 0.25
        dpP1.y = PktAtSide.y
        AddArcBP(P0, dpP1, P1)

        AddLineBP(PktAtSide, FSideHip)

        FilledRectangleMarking(FSideHip)

        dpP0.x = FSideHip.x
        dpP0.y = FSideHip.y - 1
        AddLineBP(FSideHip, dpP0)
        dpP0.x = FSideHip.x
        dpP0.y = FSideHip.y - 1
        CircleMarking(dpP0)
        dpP0.x = FSideHip.x
        dpP0.y = FSideHip.y - 1
        dpP1.x = FSideHip.x + 0.375
        dpP1.y = FSideHip.y - udtSetting.BagDepth
        AddLineBP(dpP0, dpP1)
        dpP0.x = RPocketBottom.x
        dpP0.y = RPocketBottom.y + 1
        AddLineBP(RPocketWaist, dpP0)
        dpP0.x = RPocketBottom.x
        dpP0.y = RPocketBottom.y + 1
        dpP1.x = RPocketBottom.x
        dpP1.y = RPocketBottom.y + 0.75
        dpP2.x = RPocketBottom.x - 1
        dpP2.y = RPocketBottom.y
        AddArcBP(dpP0, dpP1, dpP2)
        dpP0.x = RPocketBottom.x - 1
        dpP0.y = RPocketBottom.y
        dpP1.x = FSideHip.x + 0.375
        dpP1.y = FSideHip.y - udtSetting.BagDepth
        AddLineBP(dpP1, dpP0)
        P0.x = RPocketWaist.x - 0.5
        P0.y = RPocketWaist.y - 1
        P1.x = RPocketWaist.x - 0.5
        P1.y = RPocketBottom.y + 1
        DrawGrainline(P0, P1)
        If udtSetting.SeamAll > 0 Then
            AddSeams(147, colLPocket, True)
        End If
        dpP0.x = FSideHip.x + 2
        dpP0.y = FSideHip.y
        gsPieceName = "Jeans Pocket Bag"
        DrawText(dpP0, 147)

        dpP0.x = 15
        dpP0.y = 0

        SeparatePieces(147, dpP0)
    End Sub
    ''' <summary>
    ''' Draws the same opening geometry as JeansPocket, step for step. Only the piece label differs.
    ''' </summary>
    Sub PointPocket(ByRef FSideWaist As Point2d, ByRef FSideHip As Point2d, ByRef RPocketWaist As Point2d)
        gActiveCAD.SetLayer(-1, 147)
        gActiveCAD.SetColor(-1, colLPocket)

        RPocketBottom.x = RPocketWaist.x
        RPocketBottom.y = FSideHip.y - udtSetting.BagDepth

        Locate(FSideWaist, RPocketWaist, udtSetting.PktOpen, LPocketWaist)
        AddLineBP(RPocketWaist, LPocketWaist)

        PktAtSide.x = FSideHip.x
        PktAtSide.y = LPocketWaist.y - udtSetting.PktDepth

        dpP0.x = LPocketWaist.x

        dpP0.y = PktAtSide.y
        LegLength = LINELENGTH(PktAtSide, dpP0)

        Locate(PktAtSide, dpP0, (LegLength * 0.75), P0)
        AddLineBP(PktAtSide, P0)
        dpP0.x = LPocketWaist.x
        dpP0.y = PktAtSide.y
        LegLength = LINELENGTH(LPocketWaist, dpP0)
        Locate(LPocketWaist, dpP0, (LegLength * 0.75), P1)
        AddLineBP(LPocketWaist, P1)

        dpP1.x = P0.x + 0.25
        dpP1.y = PktAtSide.y
        AddArcBP(P0, dpP1, P1)


        AddLineBP(PktAtSide, FSideHip)

        FilledRectangleMarking(FSideHip)

        dpP0.x = FSideHip.x
        dpP0.y = FSideHip.y - 1
        AddLineBP(FSideHip, dpP0)

        dpP0.x = FSideHip.x
        dpP0.y = FSideHip.y - 1
        CircleMarking(dpP0)
        dpP0.x = FSideHip.x
        dpP0.y = FSideHip.y - 1
        dpP1.x = FSideHip.x + 0.375
        dpP1.y = FSideHip.y - udtSetting.BagDepth
        AddLineBP(dpP0, dpP1)
        dpP0.x = RPocketBottom.x
        dpP0.y = RPocketBottom.y + 1
        AddLineBP(RPocketWaist, dpP0)
        dpP0.x = RPocketBottom.x
        dpP0.y = RPocketBottom.y + 1
        dpP1.x = RPocketBottom.x
        dpP1.y = RPocketBottom.y + 0.75
        dpP2.x = RPocketBottom.x - 1
        dpP2.y = RPocketBottom.y
        AddArcBP(dpP0, dpP1, dpP2)
        dpP0.x = RPocketBottom.x - 1
        dpP0.y = RPocketBottom.y
        dpP1.x = FSideHip.x + 0.375
        dpP1.y = FSideHip.y - udtSetting.BagDepth
        AddLineBP(dpP1, dpP0)
        P0.x = RPocketWaist.x - 0.5
        P0.y = RPocketWaist.y - 1
        P1.x = RPocketWaist.x - 0.5
        P1.y = RPocketBottom.y + 1
        DrawGrainline(P0, P1)

        ' Seams are added to layer 147 only when SeamAll is positive. The label then goes 2 units
        ' right of the hip, and SeparatePieces offsets the layer by 15 units.
        If udtSetting.SeamAll > 0 Then
            AddSeams(147, colLPocket, True)
        End If
        dpP0.x = FSideHip.x + 2
        dpP0.y = FSideHip.y
        gsPieceName = "Pointed Pocket Bag"
        DrawText(dpP0, 147)

        dpP0.x = 15
        dpP0.y = 0

        SeparatePieces(147, dpP0)
    End Sub
End Module
