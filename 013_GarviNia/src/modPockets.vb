''' <summary>
''' Builds the front pocket pattern pieces for pants and skirts: a pocket facing, pocket bags for
''' several opening shapes, and a slash pocket bag with its welt. Each entry procedure
''' (ControlPocketBag, SlashPocket, PocketBag) first calls CalcPockets to fill the front and back
''' dimensions, chosen by giGarmentType. Most of them then call CalcPocketWaistline to derive the
''' pocket waist and side points, and then draw lines, arcs, markings, seams and a label on a CAD
''' layer. All points and lengths are module fields reused as scratch by every procedure, and the
''' ByRef parameters share their names with those fields, so writes through them change module
''' state. Order matters: CalcPocketWaistline reads FDart and FSideHip set by CalcPockets, and the
''' opening procedures read RPocketBottom left by earlier code, which TrouserPocket never sets
''' itself.
''' </summary>
Module modPockets

    ''' <summary>
    ''' A Dim list with one trailing As gives every name that type in VB.NET, so each name on these
    ''' lines is a Point2d (and on the Double lines a Double); all are shared module state that each
    ''' procedure overwrites.
    ''' </summary>
    Dim FMidHip, BMidHip, FMidCrotch, BMidCrotch As Point2d
    Dim SideAtHem, LPocketWaist As Point2d
    Dim CrotchPt, BCrotchPt As Point2d
    Dim FSideHip, BSideHip As Point2d
    Dim CfWaistPt, CbWaistPt, BSideWaist As Point2d
    ''' <summary>
    ''' FCwd is filled by GetSkirtDimensions and then replaced in CalcPocketWaistline from CWDart,
    ''' so only the latter value reaches the dart construction.
    ''' </summary>
    Dim FCwd, BCwd As Double
    Dim PktAtSide As Point2d

    ''' <summary>
    ''' Filled by GetPantDimensions or GetSkirtDimensions in CalcPockets; SDart, the grains, hems
    ''' and crotch extensions are only passed to the pant call.
    ''' </summary>
    Dim FWaist, BWaist, SDart As Double
    Dim FDart, BDart As Double
    Dim FGrain, BGrain As Double
    Dim FHem, BHem As Double
    Dim FCrotchExt, BCrotchExt As Double

    Dim RDart1, LDart1, DartPt1 As Point2d
    Dim RDart2, DartPt2 As Point2d
    ''' <summary>
    ''' Scratch helper points; every use assigns both coordinates first, so no value carries meaning
    ''' between steps.
    ''' </summary>
    Dim dpP0, dpP1, dpP2 As Point2d
    Dim P0, P1, P2, P3 As Point2d
    ''' <summary>
    ''' Scratch length, recomputed before each Locate or LinePt that uses it.
    ''' </summary>
    Dim LegLength As Double
    Dim RPocketBottom As Point2d
    Dim RPocketWaist, MidPocketWaist As Point2d
    Dim CfHem As Point2d
    Dim MidDart1, MidDart2 As Point2d
    Dim FSideWaist, CenterWaist As Point2d
    ''' <summary>
    ''' Angles returned by CalcAngle at each dart point; CalcPocketWaistline uses them to pivot the
    ''' center front points.
    ''' </summary>
    Dim DAngle1, DAngle2 As Double
    Dim HipArcLength As Double

    ''' <summary>
    ''' Garment types 5 and 6 take the pant dimensions and every other type takes the skirt ones;
    ''' callers pass the module fields of the same names, so the ByRef results land in module state.
    ''' </summary>
    Friend Sub CalcPockets(ByRef FSideWaist As Point2d, ByRef CfWaistPt As Point2d, ByRef FSideHip As Point2d, ByRef FWaist As Double)

        Select Case giGarmentType

            Case 5, 6
                GetPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FMidHip, BMidHip, FSideHip, BSideHip, CrotchPt, BCrotchPt, FMidCrotch, BMidCrotch, FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt, FDart, BDart, SDart)

            Case Else
                GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)

        End Select

        ' With no front waist darts, FDart is forced to 0.25 so the dart built in
        ' CalcPocketWaistline keeps a width; for example, CenterWaist.X then becomes -(FCwd +
        ' 0.25).
        If udtStyle.NumFWaistDarts = 0 Then FDart = 0.25

    End Sub

    ''' <summary>
    ''' Requires CalcPockets first. It sets SideAtHem from the side-curve length, builds two front
    ''' darts, pivots the center front about both dart points to close them, and returns CfHem,
    ''' MidPocketWaist and RPocketWaist through ByRef; FSideHip can also be moved.
    ''' </summary>
    Friend Sub CalcPocketWaistline(ByRef CfWaistPt As Point2d, ByRef FSideWaist As Point2d, ByRef FSideHip As Point2d, ByRef RPocketWaist As Point2d, ByRef MidPocketWaist As Point2d, ByRef CfHem As Point2d, ByRef SideAtHem As Point2d)

        ' Recomputed from the waist measurement plus ease, so the dart positions below depend on
        ' the current measurement and setting, not on the skirt dimension call.
        FCwd = CWDart(udtMeas.WaistCir + udtSetting.WaistEase)

        ' The side curve is always the arc through FSideWaist, a point 0.25 above FSideHip, and
        ' FSideHip, the same three points later drawn with AddArcBP, so the measured length
        ' matches the drawn curve.
        dpP1.X = FSideHip.X : dpP1.Y = FSideHip.Y + 0.25

        ' When the waist and hip share an X the side is vertical, so it is measured as a straight
        ' line instead of an arc.
        If FSideWaist.X = FSideHip.X Then
            HipArcLength = LINELENGTH(FSideWaist, FSideHip)
        Else
            HipArcLength = LENGTHOFARC(FSideWaist, dpP1, FSideHip)
        End If

        ' Lengths within 1/8 of 7.5 keep the hip point, so an arc of 7.5 gives SideAtHem =
        ' FSideHip.
        If HipArcLength >= 7.375 And HipArcLength <= 7.625 Then 'end at hip
            SideAtHem.X = FSideHip.X : SideAtHem.Y = FSideHip.Y
        ElseIf HipArcLength > 7.625 Then 'draw pocket to arclength 7 1/2"
            dpP1.X = FSideHip.X : dpP1.Y = FSideHip.Y + 0.25
            If FSideWaist.X = FSideHip.X Then
                Locate(FSideWaist, FSideHip, udtSetting.HipDepth, FSideHip)
            Else
                LocatePtArc(FSideWaist, dpP1, FSideHip, udtSetting.HipDepth, FSideHip)
            End If
            SideAtHem.X = FSideHip.X : SideAtHem.Y = FSideHip.Y
        ElseIf HipArcLength < 7.375 Then
            SideAtHem.X = FSideHip.X
            SideAtHem.Y = FSideHip.Y - Math.Abs(7.5 - HipArcLength)
        End If

        ' These styles ignore the length test and keep SideAtHem at the hip point.
        Select Case udtStyleText.LStyle
            Case "Boyfriend", "Pull On"
                SideAtHem.X = FSideHip.X
                SideAtHem.Y = FSideHip.Y
        End Select

        'waist dart
        'already have FCwd,FSideWaist
        CenterWaist.X = -(FCwd + FDart) : CenterWaist.Y = CfWaistPt.Y
        ' The second dart is centered one third of the way from CenterWaist to FSideWaist.
        LegLength = LINELENGTH(CenterWaist, FSideWaist) / 3
        Locate(CenterWaist, FSideWaist, LegLength, MidDart2)
        ' RDart2 and MidPocketWaist sit half the dart width on either side of MidDart2, so the two
        ' legs are FDart apart on the waist.
        Locate(MidDart2, CenterWaist, FDart / 2, RDart2)
        Locate(MidDart2, CenterWaist, -FDart / 2, MidPocketWaist)
        ' DartPt2 starts 3 along the waist from MidDart2 and is turned by -gdRAngle; the
        ' intersection below then fixes its final position.
        Locate(MidDart2, CenterWaist, 3, DartPt2)
        LinePt(MidDart2, DartPt2, 3, -gdRAngle, DartPt2)
        dpP0.X = SideAtHem.X + 1 : dpP0.Y = SideAtHem.Y - 2
        dpP1.X = SideAtHem.X : dpP1.Y = SideAtHem.Y - 2
        FindInt(dpP1, dpP0, MidDart2, DartPt2, DartPt2)
        ' First dart sits at the center side: with FCwd 3 and FDart 1, RDart1.X is -3, LDart1.X is
        ' -4 and DartPt1.X is -3.5, with its point 4 below SideAtHem.
        RDart1.X = -FCwd : RDart1.Y = CfWaistPt.Y
        DartPt1.X = -(FCwd + FDart / 2) : DartPt1.Y = SideAtHem.Y - 4
        MidDart1.X = DartPt1.X : MidDart1.Y = CfWaistPt.Y
        LDart1.X = -(FCwd + FDart) : LDart1.Y = CfWaistPt.Y
        ' Each angle is taken at the dart point between its two legs and is used as the rotation
        ' that closes that dart.
        DAngle1 = CalcAngle(DartPt1, RDart1, LDart1)
        DAngle2 = CalcAngle(DartPt2, RDart2, MidPocketWaist)

        ' CfWaistPt is pivoted about DartPt2 by DAngle2 and the result about DartPt1 by DAngle1;
        ' LegLength is remeasured before each pivot so the radius stays the point's distance to
        ' that pivot.
        LegLength = LINELENGTH(CfWaistPt, DartPt2)
        LinePt(DartPt2, CfWaistPt, LegLength, DAngle2, P0)
        LegLength = LINELENGTH(P0, DartPt1)
        LinePt(DartPt1, P0, LegLength, DAngle1, P0)
        ' A second point 1 below the waist on X = 0 gets the same two pivots, so P0 and P1 give
        ' the rotated center front direction.
        dpP0.X = 0 : dpP0.Y = CfWaistPt.Y - 1
        LegLength = LINELENGTH(dpP0, DartPt2)
        LinePt(DartPt2, dpP0, LegLength, DAngle2, P1)
        LegLength = LINELENGTH(P1, DartPt1)
        LinePt(DartPt1, P1, LegLength, DAngle1, P1)
        ' CfHem is set 6.5 along the rotated center front from P0 toward P1.
        Locate(P0, P1, 6.5, CfHem)
        ' RPocketWaist is ByRef, so the caller's point gets the rotated X and a Y CfDrop below the
        ' side waist.
        RPocketWaist.X = P0.X : RPocketWaist.Y = FSideWaist.Y - udtSetting.CfDrop

    End Sub

    ''' <summary>
    ''' Draws the pocket facing on layer 149 and then hands the module fields to LinedPocketFacing
    ''' for the lined bag on layer 147.
    ''' </summary>
    Friend Sub ControlPocketBag()

        gActiveCAD.SetLayer(-1, 149)
        gActiveCAD.SetColor(-1, colPocketBag)
        CalcPockets(FSideWaist, CfWaistPt, FSideHip, FWaist)
        CalcPocketWaistline(CfWaistPt, FSideWaist, FSideHip, RPocketWaist, MidPocketWaist, CfHem, SideAtHem)
        ' Moves RPocketWaist so it is FWaist along the line from FSideWaist through its current
        ' position.
        Locate(FSideWaist, RPocketWaist, FWaist, RPocketWaist)

        ' CfWaistPt is overwritten with the pocket waist point, and CfHem is set 3 below it, so
        ' the front edge drawn next is vertical.
        CfWaistPt.X = RPocketWaist.X : CfWaistPt.Y = RPocketWaist.Y
        CfHem.X = CfWaistPt.X : CfHem.Y = CfWaistPt.Y - 3
        ' The bottom sits half of FWaist left of the origin at hip level; for example, FWaist 7
        ' gives X -3.5.
        RPocketBottom.X = -FWaist / 2 : RPocketBottom.Y = FSideHip.Y
        RPocketWaist.X = RPocketBottom.X : RPocketWaist.Y = CfWaistPt.Y

        Select Case giGarmentType
            Case 3
                AddLineBP(CfHem, CfWaistPt)
                AddLineBP(FSideWaist, CfWaistPt)
            Case Else
                Select Case udtStyleText.LStyle
                    Case "Classic Jeans", "Hip Huggers", "Sweat Pants", "Pull On", "Jeans", "Hip Hugger"
                        AddLineBP(FSideWaist, CfWaistPt)
                        AddLineBP(CfHem, CfWaistPt)
                    Case Else
                        AddLineBP(FSideWaist, CfWaistPt)
                        AddLineBP(CfHem, CfWaistPt)
                End Select
        End Select

        ' The side is straight for these styles and an arc otherwise; in both cases a circle
        ' marking goes 1.5 down the side from the waist.
        Select Case udtStyleText.LStyle
            Case "Boyfriend", "Pull On"
                AddLineBP(FSideWaist, FSideHip)
                Locate(FSideWaist, FSideHip, 1.5, P0)
                CircleMarking(P0)
            Case Else
                dpP1.X = FSideHip.X : dpP1.Y = FSideHip.Y + 0.25
                AddArcBP(FSideWaist, dpP1, FSideHip)
                dpP1.X = FSideHip.X : dpP1.Y = FSideHip.Y + 0.25
                LocatePtArc(FSideWaist, dpP1, FSideHip, 1.5, P0)
                CircleMarking(P0)
        End Select

        ' The front edge curves from CfHem through a point 2 left and 2 down, then a second arc
        ' runs on to RPocketBottom.
        dpP0.X = CfWaistPt.X - 0.25 : dpP0.Y = CfHem.Y
        dpP1.X = CfHem.X - 2 : dpP1.Y = CfHem.Y - 2
        AddArcBP(CfHem, dpP0, dpP1)
        dpP0.X = CfHem.X - 2 : dpP0.Y = CfHem.Y - 2
        dpP1.X = dpP0.X : dpP1.Y = dpP0.Y - 0.25
        AddArcBP(dpP0, dpP1, RPocketBottom)
        ' Marks the hip point and a point 1 below it on the side seam.
        dpP0.X = FSideHip.X : dpP0.Y = FSideHip.Y - 1
        CircleMarking(dpP0)
        FilledRectangleMarking(FSideHip)
        dpP0.X = FSideHip.X : dpP0.Y = FSideHip.Y - 1
        AddLineBP(FSideHip, dpP0)
        dpP0.X = FSideHip.X : dpP0.Y = FSideHip.Y - 1
        ' Below the hip the side runs straight down 1, slants 1/8 outward over the next inch, and
        ' then arcs to RPocketBottom to close the piece.
        dpP1.X = FSideHip.X + 0.125 : dpP1.Y = FSideHip.Y - 2
        AddLineBP(dpP0, dpP1) 'end bag line on side
        dpP0.X = FSideHip.X + 0.125
        dpP0.Y = FSideHip.Y - 2
        dpP1.X = dpP0.X + 0.25 : dpP1.Y = dpP0.Y
        AddArcBP(dpP0, dpP1, RPocketBottom) 'end bag line on side

        DrawMarkings(RPocketWaist, RPocketBottom)
        ' Seams are added only when SeamAll is positive; a zero or negative setting leaves the
        ' piece without seam allowance.
        If udtSetting.SeamAll > 0 Then
            AddSeams(149, colPocketBag, False)
        End If

        dpP0.X = FSideHip.X + 3 : dpP0.Y = CfWaistPt.Y - 3
        gsPieceName = "Pocket Facing"
        DrawText(dpP0, 149)
        ' LinedPocketFacing reruns CalcPockets, so the CfWaistPt shift made above is replaced
        ' there by the recomputed dimensions.
        LinedPocketFacing(FSideWaist, CfWaistPt, FSideHip, FWaist, RPocketWaist, MidPocketWaist, CfHem, SideAtHem)

    End Sub

    ''' <summary>
    ''' Draws a slash pocket bag on layer 149 and a rectangular welt on layer 148, placing the slash
    ''' opening by PktOpen below the side waist.
    ''' </summary>
    Friend Sub SlashPocket()

        gActiveCAD.SetLayer(-1, 149)
        gActiveCAD.SetColor(-1, colPocketBag)
        CalcPockets(FSideWaist, CfWaistPt, FSideHip, FWaist)
        CalcPocketWaistline(CfWaistPt, FSideWaist, FSideHip, RPocketWaist, MidPocketWaist, CfHem, SideAtHem)

        ' For these styles RPocketWaist is raised to the side waist level before being moved along
        ' the waist.
        Select Case udtStyleText.LStyle
            Case "Hip Huggers", "Classic Jeans"
                RPocketWaist.Y = FSideWaist.Y
        End Select

        Locate(FSideWaist, RPocketWaist, FWaist, RPocketWaist)

        ' The bag bottom sits a quarter of FWaist left of the origin and BagDepth below the hip.
        RPocketBottom.X = -FWaist / 4 : RPocketBottom.Y = FSideHip.Y - udtSetting.BagDepth
        ' Points 1.25 in from each end of RPocketWaist–CfHem are turned by opposite right-angle
        ' signs to make a line, which is stretched to 10 and intersected with
        ' FSideWaist–MidPocketWaist; this puts RPocketWaist on that waist line.
        LegLength = LINELENGTH(RPocketWaist, CfHem)
        Locate(RPocketWaist, CfHem, 1.25, P0)
        Locate(CfHem, RPocketWaist, 1.25, P1)
        LinePt(CfHem, P1, LegLength, gdRAngle, P1)
        LinePt(RPocketWaist, P0, LegLength, -gdRAngle, P0)
        Locate(P1, P0, 10, P0)
        FindInt(P0, P1, FSideWaist, MidPocketWaist, RPocketWaist)

        Select Case giGarmentType
            Case 5, 6
                Select Case udtStyleText.LStyle
                    Case "Hip Huggers", "Sweat Pants", "Pull On", "Side Panel", "Classic Jeans"
                        AddLineBP(FSideWaist, RPocketWaist)
                    Case Else
                        AddLineBP(FSideWaist, RPocketWaist)
                End Select
            Case 8, 18
                Select Case udtStyleText.LStyle
                    Case "Jeans", "Pull On", "Hip Hugger"
                        AddLineBP(FSideWaist, RPocketWaist)
                    Case Else
                        AddLineBP(FSideWaist, RPocketWaist)
                End Select
            Case Else
                AddLineBP(FSideWaist, RPocketWaist)
        End Select

        dpP1.X = FSideHip.X : dpP1.Y = FSideHip.Y + 0.25

        ' A vertical side is drawn as a line, otherwise as the same three-point arc used to
        ' measure it.
        If FSideWaist.X = FSideHip.X Then
            AddLineBP(FSideWaist, FSideHip)
        Else
            AddArcBP(FSideWaist, dpP1, FSideHip)
        End If

        FilledRectangleMarking(FSideHip)
        dpP0.X = FSideHip.X : dpP0.Y = FSideHip.Y - 1
        AddLineBP(FSideHip, dpP0)
        dpP0.X = FSideHip.X : dpP0.Y = FSideHip.Y - 1
        ' The side bag line slants 3/8 outward from 1 below the hip down to BagDepth below it,
        ' then joins straight across to RPocketBottom.
        dpP1.X = FSideHip.X + 0.375 : dpP1.Y = FSideHip.Y - udtSetting.BagDepth
        AddLineBP(dpP0, dpP1)
        AddLineBP(RPocketWaist, RPocketBottom)
        dpP1.X = FSideHip.X + 0.375 : dpP1.Y = FSideHip.Y - udtSetting.BagDepth
        AddLineBP(dpP1, RPocketBottom)

        ' The grainline runs 2 inside RPocketWaist, from 1 below the waist to 1 above the bag
        ' bottom.
        P0.X = RPocketWaist.X - 2 : P0.Y = RPocketWaist.Y - 1
        P1.X = RPocketWaist.X - 2 : P1.Y = RPocketBottom.Y + 1
        DrawGrainline(P0, P1)

        ' The slash opening runs from 2.25 below the side waist and 1.5 in, down PktOpen to a
        ' point 1.25 in, so it leans slightly toward the side.
        P0.X = FSideWaist.X + 1.5
        P0.Y = FSideWaist.Y - 2.25
        P1.X = FSideWaist.X + 1.25
        P1.Y = FSideWaist.Y - 2.25 - udtSetting.PktOpen
        DrawMarkings(P0, P1)
        ' P2 and P3 are set 0.5 along the slash from each end and turned by opposite right-angle
        ' signs, so the three markings outline a box on one side of the opening.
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

        ' The label is placed from the hip X and the waist Y, 3 across and 3 down.
        dpP0.X = FSideHip.X + 3 : dpP0.Y = CfWaistPt.Y - 3
        gsPieceName = "Slash Pocket Bag"
        DrawText(dpP0, 149)

        'draw the welt
        gActiveCAD.SetLayer(-1, 148)
        gActiveCAD.SetColor(-1, colLSPocket)

        ' Height is twice LPocketHeight plus 1/4 and width is PktOpen plus 3/4; for example,
        ' LPocketHeight 1.5 and PktOpen 6 give 6.75 by 3.25.
        dpP0.X = 0 : dpP0.Y = udtSetting.LPocketHeight * 2 + 0.25
        dpP1.X = 0 : dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        dpP0.X = 0 : dpP0.Y = udtSetting.LPocketHeight * 2 + 0.25
        dpP1.X = udtSetting.PktOpen + 0.75 : dpP1.Y = udtSetting.LPocketHeight * 2 + 0.25
        AddLineBP(dpP0, dpP1)
        dpP0.X = udtSetting.PktOpen + 0.75 : dpP0.Y = udtSetting.LPocketHeight * 2 + 0.25
        dpP1.X = udtSetting.PktOpen + 0.75 : dpP1.Y = 0
        AddLineBP(dpP0, dpP1)
        dpP0.X = 0 : dpP0.Y = 0
        dpP1.X = udtSetting.PktOpen + 0.75 : dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        ' The marking sits at exactly half the welt height, (2 × LPocketHeight + 0.25) / 2, so
        ' 1.625 for a height of 1.5.
        dpP0.X = 0 : dpP0.Y = udtSetting.LPocketHeight + 0.125
        dpP1.X = udtSetting.PktOpen + 0.75 : dpP1.Y = udtSetting.LPocketHeight + 0.125
        DrawMarkings(dpP0, dpP1)

        dpP0.X = udtSetting.PktOpen / 2 + 0.25
        dpP0.Y = 2
        gsPieceName = "Welt"
        DrawText(dpP0, 148)
        If udtSetting.SeamAll > 0 Then
            AddSeams(148, colLSPocket, True)
        End If

    End Sub

    ''' <summary>
    ''' Reads RPocketBottom from module state without setting it, so it must run after a caller such
    ''' as PocketBag has placed the bag bottom.
    ''' </summary>
    Friend Sub TrouserPocket(ByRef FSideWaist As Point2d, ByRef FSideHip As Point2d, ByRef RPocketWaist As Point2d)

        gActiveCAD.SetLayer(-1, 147)
        gActiveCAD.SetColor(-1, colLPocket)

        Select Case udtStyleText.LStyle
            Case "Jeans", "Hip Huggers", "Sweat Pants", "Pull On"
                ' LPocketWaist is PktOpen along the waist from FSideWaist toward RPocketWaist and
                ' marks where the opening leaves the waist.
                Locate(FSideWaist, RPocketWaist, udtSetting.PktOpen, LPocketWaist)
            Case Else
                Locate(FSideWaist, RPocketWaist, udtSetting.PktOpen, LPocketWaist)
        End Select

        AddLineBP(RPocketWaist, LPocketWaist)

        ' Straight-side styles take PktDepth along the straight side; the others measure along the
        ' side curve.
        Select Case udtStyleText.LStyle
            Case "Boyfriend", "Pull On"
                Locate(FSideWaist, FSideHip, udtSetting.PktDepth, PktAtSide)
            Case Else
                dpP1.X = FSideHip.X : dpP1.Y = FSideHip.Y + 0.25
                ' When the side arc is no longer than PktDepth, the pocket end stops 1/4 short of
                ' the arc's end so it cannot land on or past FSideHip. For example, an arc of 6
                ' with PktDepth 7 gives 5.75. A side waist and hip on one X take the straight side.
                If FSideWaist.X = FSideHip.X Then
                    LegLength = LINELENGTH(FSideWaist, FSideHip)
                    If LegLength > udtSetting.PktDepth Then
                        Locate(FSideWaist, FSideHip, udtSetting.PktDepth, PktAtSide)
                    Else
                        Locate(FSideWaist, FSideHip, LegLength - 0.25, PktAtSide)
                    End If
                Else
                    LegLength = LENGTHOFARC(FSideWaist, dpP1, FSideHip)
                    If LegLength > udtSetting.PktDepth Then
                        LocatePtArc(FSideWaist, dpP1, FSideHip, udtSetting.PktDepth, PktAtSide)
                    Else
                        LegLength = LegLength - 0.25 'shrink length of line
                        LocatePtArc(FSideWaist, dpP1, FSideHip, LegLength, PktAtSide)
                    End If
                End If
        End Select

        ' The opening runs from LPocketWaist to PktAtSide, and the side continues from there down
        ' to the hip.
        AddLineBP(LPocketWaist, PktAtSide)
        AddLineBP(PktAtSide, FSideHip)
        FilledRectangleMarking(FSideHip)
        ' At the hip it adds a square marking, then a line and a circle marking 1 below, before
        ' the bag side slants 3/8 out to BagDepth below the hip.
        dpP0.X = FSideHip.X : dpP0.Y = FSideHip.Y - 1
        AddLineBP(FSideHip, dpP0)
        dpP0.X = FSideHip.X : dpP0.Y = FSideHip.Y - 1
        CircleMarking(dpP0)
        dpP0.X = FSideHip.X : dpP0.Y = FSideHip.Y - 1
        dpP1.X = FSideHip.X + 0.375 : dpP1.Y = FSideHip.Y - udtSetting.BagDepth
        AddLineBP(dpP0, dpP1) 'end bag line on side
        ' The inner edge stops 1 above the bottom, and an arc through a point 0.75 above the
        ' bottom turns it to 1 left along the bottom line.
        dpP0.X = RPocketBottom.X : dpP0.Y = RPocketBottom.Y + 1 'radius from end of line to existing line in bottom
        dpP1.X = RPocketBottom.X : dpP1.Y = RPocketBottom.Y + 0.75
        dpP2.X = RPocketBottom.X - 1 : dpP2.Y = RPocketBottom.Y
        AddLineBP(RPocketWaist, dpP0)
        AddArcBP(dpP0, dpP1, dpP2)
        dpP0.X = RPocketBottom.X - 1 : dpP0.Y = RPocketBottom.Y
        dpP1.X = FSideHip.X + 0.375 : dpP1.Y = FSideHip.Y - udtSetting.BagDepth
        AddLineBP(dpP1, dpP0) 'end bag line on bottom
        P0.X = RPocketWaist.X - 2 : P0.Y = RPocketWaist.Y - 1
        P1.X = RPocketWaist.X - 2 : P1.Y = RPocketBottom.Y + 1
        DrawGrainline(P0, P1)
        If udtSetting.SeamAll > 0 Then
            AddSeams(147, colLPocket, True)
        End If
        dpP0.X = FSideHip.X + 2 : dpP0.Y = FSideHip.Y
        gsPieceName = "Trouser Pocket Bag"
        DrawText(dpP0, 147)
        ' The finished piece on layer 147 is passed to SeparatePieces with an X offset of 17,
        ' where the other bags pass 15.
        dpP0.X = 17 : dpP0.Y = 0
        SeparatePieces(147, dpP0)

    End Sub

    ''' <summary>
    ''' Draws a bag whose opening drops from LPocketWaist to a corner and then runs across to the
    ''' side, with the same bag, markings and seams as the other openings.
    ''' </summary>
    Friend Sub WesternPocket(ByRef FSideWaist As Point2d, ByRef FSideHip As Point2d, ByRef RPocketWaist As Point2d)

        gActiveCAD.SetLayer(-1, 147)
        gActiveCAD.SetColor(-1, colLPocket)
        RPocketBottom.X = RPocketWaist.X
        RPocketBottom.Y = FSideHip.Y - udtSetting.BagDepth

        Select Case udtStyleText.LStyle
            Case "Jeans", "Hip Huggers", "Sweat Pants", "Pull On"
                Locate(FSideWaist, RPocketWaist, udtSetting.PktOpen, LPocketWaist)
            Case Else
                Locate(FSideWaist, RPocketWaist, udtSetting.PktOpen, LPocketWaist)
        End Select

        AddLineBP(RPocketWaist, LPocketWaist)
        ' PktAtSide is PktDepth below LPocketWaist on the hip X; the corner is 1 left of
        ' LPocketWaist and 1 above PktAtSide, so with PktDepth 3 and a waist Y of 0 it lies at Y
        ' -2.
        PktAtSide.X = FSideHip.X : PktAtSide.Y = LPocketWaist.Y - udtSetting.PktDepth
        dpP0.X = LPocketWaist.X - 1 : dpP0.Y = PktAtSide.Y + 1
        AddLineBP(PktAtSide, dpP0)
        AddLineBP(LPocketWaist, dpP0)
        AddLineBP(PktAtSide, FSideHip)
        FilledRectangleMarking(FSideHip)
        dpP0.X = FSideHip.X : dpP0.Y = FSideHip.Y - 1
        AddLineBP(FSideHip, dpP0)
        dpP0.X = FSideHip.X : dpP0.Y = FSideHip.Y - 1
        CircleMarking(dpP0)
        dpP0.X = FSideHip.X : dpP0.Y = FSideHip.Y - 1
        dpP1.X = FSideHip.X + 0.375 : dpP1.Y = FSideHip.Y - udtSetting.BagDepth
        AddLineBP(dpP0, dpP1) 'end bag line on side
        dpP0.X = RPocketBottom.X : dpP0.Y = RPocketBottom.Y + 1 'radius from end of line to existing line in bottom
        dpP1.X = RPocketBottom.X : dpP1.Y = RPocketBottom.Y + 0.75
        dpP2.X = RPocketBottom.X - 1 : dpP2.Y = RPocketBottom.Y
        AddLineBP(RPocketWaist, dpP0)
        AddArcBP(dpP0, dpP1, dpP2)
        dpP0.X = RPocketBottom.X - 1 : dpP0.Y = RPocketBottom.Y
        dpP1.X = FSideHip.X + 0.375 : dpP1.Y = FSideHip.Y - udtSetting.BagDepth
        AddLineBP(dpP1, dpP0) 'end bag line on bottom
        ' The grainline here runs 0.5 inside RPocketWaist rather than the 2 used by the facing
        ' pieces.
        P0.X = RPocketWaist.X - 0.5 : P0.Y = RPocketWaist.Y - 1
        P1.X = RPocketWaist.X - 0.5 : P1.Y = RPocketBottom.Y + 1
        DrawGrainline(P0, P1)
        If udtSetting.SeamAll > 0 Then
            AddSeams(147, colLPocket, True)
        End If
        dpP0.X = FSideHip.X + 2 : dpP0.Y = FSideHip.Y
        gsPieceName = "Western Pocket Bag"
        DrawText(dpP0, 147)
        dpP0.X = 15 : dpP0.Y = 0
        SeparatePieces(147, dpP0)

    End Sub

    ''' <summary>
    ''' Same bag as WesternPocket, but the opening is one arc from LPocketWaist through a point 1/4
    ''' below it to PktAtSide, giving a curved scoop.
    ''' </summary>
    Friend Sub ScoopPocket(ByRef FSideWaist As Point2d, ByRef FSideHip As Point2d, ByRef RPocketWaist As Point2d)


        gActiveCAD.SetLayer(-1, 147)
        gActiveCAD.SetColor(-1, colLPocket)
        RPocketBottom.X = RPocketWaist.X
        RPocketBottom.Y = FSideHip.Y - udtSetting.BagDepth

        Select Case udtStyleText.LStyle
            Case "Jeans", "Hip Huggers", "Sweat Pants", "Pull On"
                Locate(FSideWaist, RPocketWaist, udtSetting.PktOpen, LPocketWaist)
            Case Else
                Locate(FSideWaist, RPocketWaist, udtSetting.PktOpen, LPocketWaist)
        End Select

        AddLineBP(RPocketWaist, LPocketWaist)
        PktAtSide.X = FSideHip.X : PktAtSide.Y = LPocketWaist.Y - udtSetting.PktDepth
        dpP1.X = LPocketWaist.X : dpP1.Y = LPocketWaist.Y - 0.25
        AddArcBP(LPocketWaist, dpP1, PktAtSide)
        AddLineBP(PktAtSide, FSideHip)
        FilledRectangleMarking(FSideHip)
        dpP0.X = FSideHip.X : dpP0.Y = FSideHip.Y - 1
        AddLineBP(FSideHip, dpP0)
        dpP0.X = FSideHip.X : dpP0.Y = FSideHip.Y - 1
        CircleMarking(dpP0)
        dpP0.X = FSideHip.X : dpP0.Y = FSideHip.Y - 1
        dpP1.X = FSideHip.X + 0.375 : dpP1.Y = FSideHip.Y - udtSetting.BagDepth
        AddLineBP(dpP0, dpP1) 'end bag line on side
        dpP0.X = RPocketBottom.X : dpP0.Y = RPocketBottom.Y + 1 'radius from end of line to existing line in bottom
        dpP1.X = RPocketBottom.X : dpP1.Y = RPocketBottom.Y + 0.75
        dpP2.X = RPocketBottom.X - 1 : dpP2.Y = RPocketBottom.Y
        AddLineBP(RPocketWaist, dpP0)
        AddArcBP(dpP0, dpP1, dpP2)
        dpP0.X = RPocketBottom.X - 1 : dpP0.Y = RPocketBottom.Y
        dpP1.X = FSideHip.X + 0.375 : dpP1.Y = FSideHip.Y - udtSetting.BagDepth
        AddLineBP(dpP1, dpP0) 'end bag line on bottom
        P0.X = RPocketWaist.X - 0.5 : P0.Y = RPocketWaist.Y - 1
        P1.X = RPocketWaist.X - 0.5 : P1.Y = RPocketBottom.Y + 1
        DrawGrainline(P0, P1)
        If udtSetting.SeamAll > 0 Then
            AddSeams(147, colLPocket, True)
        End If
        dpP0.X = FSideHip.X + 2 : dpP0.Y = FSideHip.Y
        gsPieceName = "Scoop Pocket Bag"
        DrawText(dpP0, 147)
        dpP0.X = 15 : dpP0.Y = 0
        SeparatePieces(147, dpP0)

    End Sub

    ''' <summary>
    ''' Draws the pocket facing on layer 149 and then draws the bag chosen by LPocket on layer 147;
    ''' an LPocket value outside the five listed cases adds no bag.
    ''' </summary>
    Friend Sub PocketBag()

        gActiveCAD.SetLayer(-1, 149)
        gActiveCAD.SetColor(-1, colPocketBag)
        CalcPockets(FSideWaist, CfWaistPt, FSideHip, FWaist)

        Select Case udtStyleText.LStyle
            Case "Classic Jeans", "Hip Huggers", "Sweat Pants", "Pull On", "Jeans", "Hip Hugger"
                ' Jeans-like styles skip the waistline construction and put RPocketWaist a third
                ' of FWaist from center front toward the side; for example, FWaist 7.5 gives 2.5.
                Locate(CfWaistPt, FSideWaist, FWaist / 3, RPocketWaist)
            Case Else
                ' Other styles take the dart-closed waistline; the final RPocketWaist is FWaist -
                ' 2 from FSideWaist toward MidPocketWaist.
                CalcPocketWaistline(CfWaistPt, FSideWaist, FSideHip, RPocketWaist, MidPocketWaist, CfHem, SideAtHem)
                Locate(FSideWaist, RPocketWaist, FWaist, RPocketWaist)
                Locate(FSideWaist, MidPocketWaist, FWaist - 2, RPocketWaist)
        End Select

        ' The bag bottom is straight below RPocketWaist and BagDepth below the hip; the opening
        ' procedures called below read this module value.
        RPocketBottom.X = RPocketWaist.X
        RPocketBottom.Y = FSideHip.Y - udtSetting.BagDepth
        AddLineBP(FSideWaist, RPocketWaist)

        Select Case udtStyleText.LStyle
            Case "Boyfriend", "Pull On"
                AddLineBP(FSideWaist, FSideHip)
            Case Else
                dpP1.X = FSideHip.X : dpP1.Y = FSideHip.Y + 0.25
                If FSideWaist.X = FSideHip.X Then
                    AddLineBP(FSideWaist, FSideHip)
                Else
                    AddArcBP(FSideWaist, dpP1, FSideHip)
                End If
        End Select

        FilledRectangleMarking(FSideHip)
        dpP0.X = FSideHip.X : dpP0.Y = FSideHip.Y - 1
        AddLineBP(FSideHip, dpP0)
        dpP0.X = FSideHip.X : dpP0.Y = FSideHip.Y - 1
        dpP1.X = FSideHip.X + 0.375 : dpP1.Y = FSideHip.Y - udtSetting.BagDepth
        AddLineBP(dpP0, dpP1) 'end bag line on side
        dpP0.X = FSideHip.X : dpP0.Y = FSideHip.Y - 1
        CircleMarking(dpP0)

        dpP0.X = RPocketBottom.X : dpP0.Y = RPocketBottom.Y + 1 'radius from end of line to existing line in bottom
        dpP1.X = RPocketBottom.X : dpP1.Y = RPocketBottom.Y + 0.75
        dpP2.X = RPocketBottom.X - 1 : dpP2.Y = RPocketBottom.Y
        AddLineBP(RPocketWaist, dpP0)
        AddArcBP(dpP0, dpP1, dpP2)
        dpP0.X = RPocketBottom.X - 1 : dpP0.Y = RPocketBottom.Y
        dpP1.X = FSideHip.X + 0.375 : dpP1.Y = FSideHip.Y - udtSetting.BagDepth
        AddLineBP(dpP1, dpP0) 'end bag line on bottom

        P0.X = RPocketWaist.X - 2 : P0.Y = RPocketWaist.Y - 1
        P1.X = RPocketWaist.X - 2 : P1.Y = RPocketBottom.Y + 1
        DrawGrainline(P0, P1)
        If udtSetting.SeamAll > 0 Then
            AddSeams(149, colPocketBag, True)
        End If

        dpP0.X = FSideHip.X + 3 : dpP0.Y = CfWaistPt.Y - 3
        gsPieceName = "Pocket Facing"
        DrawText(dpP0, 149)

        ' Each opening procedure receives the same module fields ByRef and draws its bag from the
        ' RPocketWaist and RPocketBottom set above.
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
    ''' Draws a bag whose opening turns a rounded corner, and also keeps LPocketWaist from lying to
    ''' the right of RPocketWaist.
    ''' </summary>
    Friend Sub JeansPocket(ByRef FSideWaist As Point2d, ByRef FSideHip As Point2d, ByRef RPocketWaist As Point2d)

        gActiveCAD.SetLayer(-1, 147)
        gActiveCAD.SetColor(-1, colLPocket)
        RPocketBottom.X = RPocketWaist.X
        RPocketBottom.Y = FSideHip.Y - udtSetting.BagDepth

        Locate(FSideWaist, RPocketWaist, udtSetting.PktOpen, LPocketWaist)
        ' If PktOpen carries LPocketWaist past RPocketWaist, it is pulled back to 0.5 left of it,
        ' so afterwards LPocketWaist.X is never greater than RPocketWaist.X.
        If LPocketWaist.X > RPocketWaist.X Then LPocketWaist.X = RPocketWaist.X - 0.5
        AddLineBP(RPocketWaist, LPocketWaist)
        ' The opening's corner point is (LPocketWaist.X, PktAtSide.Y). Both straight legs stop at
        ' 3/4 of their length toward it, and an arc bridges the gap; for example, a horizontal leg
        ' of 4 stops 1 short of the corner.
        PktAtSide.X = FSideHip.X : PktAtSide.Y = LPocketWaist.Y - udtSetting.PktDepth
        dpP0.X = LPocketWaist.X : dpP0.Y = PktAtSide.Y
        LegLength = LINELENGTH(PktAtSide, dpP0)
        Locate(PktAtSide, dpP0, LegLength * 0.75, P0)
        AddLineBP(PktAtSide, P0)
        dpP0.X = LPocketWaist.X : dpP0.Y = PktAtSide.Y
        LegLength = LINELENGTH(LPocketWaist, dpP0)
        Locate(LPocketWaist, dpP0, LegLength * 0.75, P1)
        AddLineBP(LPocketWaist, P1)
        dpP1.X = P0.X + 0.25 : dpP1.Y = PktAtSide.Y
        AddArcBP(P0, dpP1, P1)
        AddLineBP(PktAtSide, FSideHip)
        FilledRectangleMarking(FSideHip)
        dpP0.X = FSideHip.X : dpP0.Y = FSideHip.Y - 1
        AddLineBP(FSideHip, dpP0)
        dpP0.X = FSideHip.X : dpP0.Y = FSideHip.Y - 1
        CircleMarking(dpP0)
        dpP0.X = FSideHip.X : dpP0.Y = FSideHip.Y - 1
        dpP1.X = FSideHip.X + 0.375 : dpP1.Y = FSideHip.Y - udtSetting.BagDepth
        AddLineBP(dpP0, dpP1) 'end bag line on side
        dpP0.X = RPocketBottom.X : dpP0.Y = RPocketBottom.Y + 1 'radius from end of line to existing line in bottom
        dpP1.X = RPocketBottom.X : dpP1.Y = RPocketBottom.Y + 0.75
        dpP2.X = RPocketBottom.X - 1 : dpP2.Y = RPocketBottom.Y
        AddLineBP(RPocketWaist, dpP0)
        AddArcBP(dpP0, dpP1, dpP2)
        dpP0.X = RPocketBottom.X - 1 : dpP0.Y = RPocketBottom.Y
        dpP1.X = FSideHip.X + 0.375 : dpP1.Y = FSideHip.Y - udtSetting.BagDepth
        AddLineBP(dpP1, dpP0) 'end bag line on bottom

        P0.X = RPocketWaist.X - 0.5 : P0.Y = RPocketWaist.Y - 1
        P1.X = RPocketWaist.X - 0.5 : P1.Y = RPocketBottom.Y + 1
        DrawGrainline(P0, P1)
        If udtSetting.SeamAll > 0 Then
            AddSeams(147, colLPocket, True)
        End If
        dpP0.X = FSideHip.X + 2 : dpP0.Y = FSideHip.Y
        gsPieceName = "Jeans Pocket Bag"
        DrawText(dpP0, 147)
        dpP0.X = 15 : dpP0.Y = 0
        SeparatePieces(147, dpP0)

    End Sub

    ''' <summary>
    ''' Builds the opening exactly as JeansPocket does but without its LPocketWaist clamp, then
    ''' labels the piece as pointed.
    ''' </summary>
    Friend Sub PointPocket(ByRef FSideWaist As Point2d, ByRef FSideHip As Point2d, ByRef RPocketWaist As Point2d)

        gActiveCAD.SetLayer(-1, 147)
        gActiveCAD.SetColor(-1, colLPocket)
        RPocketBottom.X = RPocketWaist.X
        RPocketBottom.Y = FSideHip.Y - udtSetting.BagDepth

        Select Case udtStyleText.LStyle
            Case "Jeans", "Hip Huggers", "Sweat Pants", "Pull On"
                Locate(FSideWaist, RPocketWaist, udtSetting.PktOpen, LPocketWaist)
            Case Else
                Locate(FSideWaist, RPocketWaist, udtSetting.PktOpen, LPocketWaist)
        End Select

        AddLineBP(RPocketWaist, LPocketWaist)
        PktAtSide.X = FSideHip.X : PktAtSide.Y = LPocketWaist.Y - udtSetting.PktDepth
        dpP0.X = LPocketWaist.X : dpP0.Y = PktAtSide.Y
        LegLength = LINELENGTH(PktAtSide, dpP0)
        Locate(PktAtSide, dpP0, LegLength * 0.75, P0)
        AddLineBP(PktAtSide, P0)
        dpP0.X = LPocketWaist.X : dpP0.Y = PktAtSide.Y
        LegLength = LINELENGTH(LPocketWaist, dpP0)
        Locate(LPocketWaist, dpP0, LegLength * 0.75, P1)
        AddLineBP(LPocketWaist, P1)
        dpP1.X = P0.X + 0.25 : dpP1.Y = PktAtSide.Y
        AddArcBP(P0, dpP1, P1)
        AddLineBP(PktAtSide, FSideHip)
        FilledRectangleMarking(FSideHip)
        dpP0.X = FSideHip.X : dpP0.Y = FSideHip.Y - 1
        AddLineBP(FSideHip, dpP0)
        dpP0.X = FSideHip.X : dpP0.Y = FSideHip.Y - 1
        CircleMarking(dpP0)
        dpP0.X = FSideHip.X : dpP0.Y = FSideHip.Y - 1
        dpP1.X = FSideHip.X + 0.375 : dpP1.Y = FSideHip.Y - udtSetting.BagDepth
        AddLineBP(dpP0, dpP1) 'end bag line on side
        dpP0.X = RPocketBottom.X : dpP0.Y = RPocketBottom.Y + 1 'radius from end of line to existing line in bottom
        dpP1.X = RPocketBottom.X : dpP1.Y = RPocketBottom.Y + 0.75
        dpP2.X = RPocketBottom.X - 1 : dpP2.Y = RPocketBottom.Y
        AddLineBP(RPocketWaist, dpP0)
        AddArcBP(dpP0, dpP1, dpP2)
        dpP0.X = RPocketBottom.X - 1 : dpP0.Y = RPocketBottom.Y
        dpP1.X = FSideHip.X + 0.375 : dpP1.Y = FSideHip.Y - udtSetting.BagDepth
        AddLineBP(dpP1, dpP0) 'end bag line on bottom
        P0.X = RPocketWaist.X - 0.5 : P0.Y = RPocketWaist.Y - 1
        P1.X = RPocketWaist.X - 0.5 : P1.Y = RPocketBottom.Y + 1
        DrawGrainline(P0, P1)
        If udtSetting.SeamAll > 0 Then
            AddSeams(147, colLPocket, True)
        End If
        dpP0.X = FSideHip.X + 2 : dpP0.Y = FSideHip.Y
        gsPieceName = "Pointed Pocket Bag"
        DrawText(dpP0, 147)
        dpP0.X = 15 : dpP0.Y = 0
        SeparatePieces(147, dpP0)

    End Sub

    ''' <summary>
    ''' Draws the lined pocket bag on layer 147 from the points ControlPocketBag prepared, including
    ''' RPocketBottom. The waistline result goes into TempPocketWaist, so the caller's RPocketWaist
    ''' is not replaced.
    ''' </summary>
    Friend Sub LinedPocketFacing(ByRef FSideWaist As Point2d, ByRef CfWaistPt As Point2d, ByRef FSideHip As Point2d, ByRef FWaist As Double,
                                 ByRef RPocketWaist As Point2d, ByRef MidPocketWaist As Point2d, ByRef CfHem As Point2d, ByRef SideAtHem As Point2d)

        Dim TempPocketWaist As Point2d

        gActiveCAD.SetLayer(-1, 147)
        gActiveCAD.SetColor(-1, colLPocket)
        ' Running CalcPockets again resets CfWaistPt and the other dimensions through ByRef, so
        ' the label below is placed from the recomputed waist.
        CalcPockets(FSideWaist, CfWaistPt, FSideHip, FWaist)
        CalcPocketWaistline(CfWaistPt, FSideWaist, FSideHip, TempPocketWaist, MidPocketWaist, CfHem, SideAtHem)

        Select Case udtStyleText.LStyle
            Case "Boyfriend", "Pull On"
                AddLineBP(FSideWaist, FSideHip)
                Locate(FSideWaist, FSideHip, 1.5, P0)
                CircleMarking(P0)
            Case Else
                dpP1.X = FSideHip.X : dpP1.Y = FSideHip.Y + 0.25
                AddArcBP(FSideWaist, dpP1, FSideHip)
                dpP1.X = FSideHip.X : dpP1.Y = FSideHip.Y + 0.25
                LocatePtArc(FSideWaist, dpP1, FSideHip, 1.5, P0)
                CircleMarking(P0)
        End Select

        dpP0.X = FSideHip.X : dpP0.Y = FSideHip.Y - 1
        CircleMarking(dpP0)
        dpP1.X = FSideHip.X + 0.25 : dpP1.Y = FSideHip.Y
        ' The notch is drawn at the hip point, toward a point 0.25 outward on the same level.
        DrawNotch(FSideHip, dpP1)
        dpP0.X = FSideHip.X : dpP0.Y = FSideHip.Y - 1
        AddLineBP(FSideHip, dpP0)
        dpP0.X = FSideHip.X : dpP0.Y = FSideHip.Y - 1
        dpP1.X = FSideHip.X + 0.125 : dpP1.Y = FSideHip.Y - 2
        AddLineBP(dpP0, dpP1) 'end bag line on side
        dpP0.X = FSideHip.X + 0.125
        dpP0.Y = FSideHip.Y - 2
        dpP1.X = dpP0.X + 0.25 : dpP1.Y = dpP0.Y
        AddArcBP(dpP0, dpP1, RPocketBottom) 'end bag line on side
        ' The inner edge runs straight from RPocketWaist to RPocketBottom and the waist line
        ' closes the top.
        AddLineBP(RPocketWaist, RPocketBottom)
        AddLineBP(FSideWaist, RPocketWaist)
        ' Points 2 in from each end of the inner edge are turned by gdRAngle with a length of 2,
        ' and P1 is then pulled 2 toward P0, so the grainline sits beside the inner edge.
        Locate(RPocketWaist, RPocketBottom, 2, P0)
        Locate(RPocketBottom, RPocketWaist, 2, P1)
        LinePt(P0, RPocketWaist, 2, gdRAngle, P0)
        LinePt(RPocketBottom, P1, 2, gdRAngle, P1)
        Locate(P1, P0, 2, P1)
        DrawGrainline(P0, P1)
        If udtSetting.SeamAll > 0 Then
            AddSeams(147, colLPocket, True)
        End If
        dpP0.X = RPocketWaist.X - 3 : dpP0.Y = CfWaistPt.Y - 3
        gsPieceName = "Pocket Bag"
        DrawText(dpP0, 147)
        RPocketWaist.X = RPocketWaist.X
        MidPocketWaist.X = MidPocketWaist.X
        ' CfHem is ByRef, so after this call the caller's CfHem holds the bag bottom point.
        CfHem.X = RPocketBottom.X : CfHem.Y = RPocketBottom.Y
        FSideHip.X = FSideHip.X
        SideAtHem.X = SideAtHem.X

        ' The finished bag on layer 147 is passed to SeparatePieces with an X offset of 15.
        dpP0.X = 15 : dpP0.Y = 0
        SeparatePieces(147, dpP0)

    End Sub


End Module
