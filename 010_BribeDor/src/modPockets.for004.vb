' modPockets routines of modPockets.vb that 004 also compile (linked).

Partial Module modPockets

    ''' <summary>
    ''' Draws the pocket facing on layer 149, then calls LinedPocketFacing for the bag on 147. That
    ''' routine reuses RPocketBottom and MidPocketHem set here, so it must not run first.
    ''' </summary>
    Friend Sub ControlPocketBag()
        gActiveCAD.SetLayer(-1, 149) : gActiveCAD.SetColor(-1, colPocketBag)
        CalcPockets(FSideWaist, CfWaistPt, FSideHip, FWaist)
        CalcPocketWaistline(CfWaistPt, FSideWaist, FSideHip, RPocketWaist, MidPocketWaist, CfHem, SideAtHem)

        ' Only garment types 5 and 6 draw the centre edge and a grainline here. Other types skip
        ' this block.
        Select Case giGarmentType
            Case Is = 5, 6
                Select Case udtStyleText.LStyle
                    Case Is = "Classic Jeans", "Hip Huggers", "Sweat Pants", "Pull On"
                        AddLineBP(FSideWaist, CfWaistPt) : AddLineBP(CfHem, CfWaistPt)
                    Case Else
                        AddLineBP(FSideWaist, RPocketWaist) : AddLineBP(CfHem, RPocketWaist)
                        ' The grainline is inset 2 from each end of the edge and moved 2 off it at
                        ' a right angle.
                        Locate(RPocketWaist, CfHem, 2, P0) : Locate(CfHem, RPocketWaist, 2, P1)
                        LinePt(P0, RPocketWaist, 2, gdRAngle, P0) : LinePt(CfHem, P1, 2, gdRAngle, P1)
                        DrawGrainline(P0, P1)
                End Select
        End Select

        ' Boyfriend gets a straight side edge. Other styles get an arc bowed through a point 0.25
        ' above FSideHip. Either way the circle marking sits 1.5 along that edge.
        Select Case udtStyleText.LStyle
            Case Is = "Boyfriend"
                AddLineBP(FSideWaist, FSideHip)
                Locate(FSideWaist, FSideHip, 1.5, P0) : CircleMarking(P0)
            Case Else
                dpP1.X = FSideHip.X : dpP1.Y = FSideHip.Y + 0.25
                AddArcBP(FSideWaist, dpP1, FSideHip)
                dpP1.X = FSideHip.X : dpP1.Y = FSideHip.Y + 0.25
                LocatePtArc(FSideWaist, dpP1, FSideHip, 1.5, P0) : CircleMarking(P0)
        End Select

        dpP0.X = FSideHip.X : dpP0.Y = FSideHip.Y - 1 : CircleMarking(dpP0) : FilledRectangleMarking(FSideHip)
        dpP0.X = FSideHip.X : dpP0.Y = FSideHip.Y - 1 : AddLineBP(FSideHip, dpP0)

        dpP0.X = FSideHip.X : dpP0.Y = FSideHip.Y - 1
        ' A short slanted line drops from 1 to 2 below the side hip and steps 0.125 outward in X.
        dpP1.X = FSideHip.X + 0.125 : dpP1.Y = FSideHip.Y - 2
        AddLineBP(dpP0, dpP1)
        ' The bottom corner sits a quarter of FWaist to the -X side and 1 below the side hem. For
        ' example, FWaist 14 and SideAtHem.Y -10 give (-3.5, -11).
        RPocketBottom.X = -(FWaist / 4)
        RPocketBottom.Y = SideAtHem.Y - 1
        dpP0.X = FSideHip.X + 0.125 : dpP0.Y = FSideHip.Y - 2
        ' The arc ends 0.25 short of CfHem, and a straight line closes that gap.
        Locate(CfHem, RPocketBottom, 0.25, P0)
        AddArcBP(dpP0, RPocketBottom, P0)
        AddLineBP(CfHem, P0)
        LegLength = LENGTHOFARC(dpP0, RPocketBottom, CfHem)
        LocatePtArc(dpP0, RPocketBottom, CfHem, 1, MidPocketHem)
        ' If the point 1 along the arc lands on the -X side of the arc's start, it is measured
        ' with -1 instead.
        If MidPocketHem.X < dpP0.X Then LocatePtArc(dpP0, RPocketBottom, CfHem, -1, MidPocketHem)

        LegLength = LINELENGTH(RPocketWaist, CfHem)
        ' P0 and P1 are inset 3.25 from each end, then swung at right angles by the edge's length.
        ' P0 is then set 10 from P1. FindInt gets that line and the FSideWaist to MidPocketWaist
        ' line, with RPocketWaist last.
        Locate(RPocketWaist, CfHem, 3.25, P0) : Locate(CfHem, RPocketWaist, 3.25, P1)
        LinePt(CfHem, P1, LegLength, gdRAngle, P1) : LinePt(RPocketWaist, P0, LegLength, -gdRAngle, P0)
        Locate(P1, P0, 10, P0)
        FindInt(P0, P1, FSideWaist, MidPocketWaist, RPocketWaist)

        DrawMarkings(RPocketWaist, RPocketBottom)
        ' The facing adds seams with False and the bag with True.
        If udtSetting.SeamAll > 0 Then AddSeams(149, colPocketBag, False)
        dpP0.X = FSideHip.X + 3 : dpP0.Y = CfWaistPt.Y - 3 : gsPieceName = "Pocket Facing"
        DrawText(dpP0, 149)

        LinedPocketFacing(FSideWaist, CfWaistPt, FSideHip, FWaist, RPocketWaist, MidPocketWaist, CfHem, SideAtHem)
    End Sub

    Friend Sub LinedPocketFacing(ByRef FSideWaist As Point2d, ByRef CfWaistPt As Point2d, ByRef FSideHip As Point2d,
                                 ByRef FWaist As Double, ByRef RPocketWaist As Point2d, ByRef MidPocketWaist As Point2d,
                                 ByRef CfHem As Point2d, ByRef SideAtHem As Point2d)
        Dim TempPocketWaist As Point2d
        gActiveCAD.SetLayer(-1, 147) : gActiveCAD.SetColor(-1, colLPocket)
        CalcPockets(FSideWaist, CfWaistPt, FSideHip, FWaist)
        ' TempPocketWaist takes the recalculated waist point, so the RPocketWaist set by
        ' ControlPocketBag still shapes the bag.
        CalcPocketWaistline(CfWaistPt, FSideWaist, FSideHip, TempPocketWaist, MidPocketWaist, CfHem, SideAtHem)

        Select Case udtStyleText.LStyle
            Case Is = "Boyfriend"
                AddLineBP(FSideWaist, FSideHip)
                Locate(FSideWaist, FSideHip, 1.5, P0) : CircleMarking(P0)
            Case Else
                dpP1.X = FSideHip.X : dpP1.Y = FSideHip.Y + 0.25
                AddArcBP(FSideWaist, dpP1, FSideHip)
                dpP1.X = FSideHip.X : dpP1.Y = FSideHip.Y + 0.25
                LocatePtArc(FSideWaist, dpP1, FSideHip, 1.5, P0) : CircleMarking(P0)
        End Select

        dpP0.X = FSideHip.X : dpP0.Y = FSideHip.Y - 1 : CircleMarking(dpP0)
        ' The bag marks the side hip with a 0.25 notch where the facing used a filled rectangle.
        dpP1.X = FSideHip.X + 0.25 : dpP1.Y = FSideHip.Y : DrawNotch(FSideHip, dpP1)
        dpP0.X = FSideHip.X : dpP0.Y = FSideHip.Y - 1 : AddLineBP(FSideHip, dpP0)
        dpP0.X = FSideHip.X : dpP0.Y = FSideHip.Y - 1
        dpP1.X = FSideHip.X + 0.125 : dpP1.Y = FSideHip.Y - 2 : AddLineBP(dpP0, dpP1)
        dpP0.X = FSideHip.X + 0.125 : dpP0.Y = FSideHip.Y - 2
        ' The bag's lower arc passes through MidPocketHem to RPocketBottom, both left by
        ' ControlPocketBag.
        AddArcBP(dpP0, MidPocketHem, RPocketBottom) : AddLineBP(RPocketWaist, RPocketBottom)
        AddLineBP(FSideWaist, RPocketWaist)
        Locate(RPocketWaist, RPocketBottom, 2, P0) : Locate(RPocketBottom, RPocketWaist, 2, P1)
        LinePt(P0, RPocketWaist, 2, gdRAngle, P0) : LinePt(RPocketBottom, P1, 2, gdRAngle, P1)
        ' P1 is pulled 2 toward P0, so the bag's grainline is shorter than the facing's.
        Locate(P1, P0, 2, P1) : DrawGrainline(P0, P1)
        If udtSetting.SeamAll > 0 Then AddSeams(147, colLPocket, True)
        dpP0.X = RPocketWaist.X - 4 : dpP0.Y = CfWaistPt.Y - 3 : gsPieceName = "Pocket Bag"
        DrawText(dpP0, 147)

        'ExpertPantBagPoints 3/28/2011
        RPocketWaist.X = RPocketWaist.X
        MidPocketWaist.X = MidPocketWaist.X
        ' CfHem is ByRef, so the caller's CfHem becomes the bag's bottom corner.
        CfHem.X = RPocketBottom.X
        CfHem.Y = RPocketBottom.Y
        FSideHip.X = FSideHip.X
        SideAtHem.X = SideAtHem.X

        ' The bag layer is moved 15 across.
        dpP0.X = 15 : dpP0.Y = 0
        SeparatePieces(147, dpP0)
    End Sub

End Module
