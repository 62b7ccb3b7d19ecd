''' <summary>
''' Drafts the front pocket pieces of a garment pattern onto CAD layers: either a slash pocket bag
''' with its welt, or a pocket facing followed by one of several pocket-bag styles. SlashPocket and
''' PocketBag are the entry points. Each first calls CalcPockets for the side waist, centre front
''' waist and side hip points and the front waist measure, then calls CalcPocketWaistline to find
''' where the pocket meets the waist, and then moves that waist point before drawing. PocketBag then
''' chooses TrouserPocket, ScoopPocket, WesternPocket, JeansPocket or PointPocket from the pocket
''' style text, and each of these reuses the waist points and RPocketBottom left in module fields.
''' Results pass only through module-level fields, so the calls must run in this order.
''' </summary>
Module modPockets
    ''' <summary>
    ''' lReturnVal only receives the status argument of FindArcInt; Distance holds the shortened
    ''' opening length in TrouserPocket.
    ''' </summary>
    Dim lReturnVal As Long, Distance As Double
    ''' <summary>
    ''' GetPantDimensions fills these mid hip and mid crotch points for pant garment types; FMidHip
    ''' also sets the direction of CfHem when the front has no waist darts.
    ''' </summary>
    Dim FMidHip As Point2d, BMidHip As Point2d, FMidCrotch As Point2d, BMidCrotch As Point2d

    ''' <summary>
    ''' Public, so code outside this module can read the side hem point, the pocket's side waist
    ''' point and the opening point after drafting.
    ''' </summary>
    Public SideAtHem As Point2d, LPocketWaist As Point2d, POpening As Point2d
    ''' <summary>
    ''' Shared drafting state. CalcPockets, CalcPocketWaistline and the pocket style methods have
    ''' parameters named like several of these fields, and SlashPocket and PocketBag pass the fields
    ''' themselves ByRef. The writes inside those methods therefore land in these fields, where
    ''' later steps read them.
    ''' </summary>
    Dim MidPocketHem As Point2d, CrotchPt As Point2d, BCrotchPt As Point2d, FSideHip As Point2d, BSideHip As Point2d,
        CfWaistPt As Point2d, CbWaistPt As Point2d, BSideWaist As Point2d, Cwd As Double, PktAtSide As Point2d
    ''' <summary>
    ''' Front and back measures and dart widths; FDart is the front dart width that spaces the dart
    ''' legs in CalcPocketWaistline.
    ''' </summary>
    Dim FHip As Double, BHip As Double, FWaist As Double, BWaist As Double, SDart As Double, FDart As Double,
        BDart As Double, FGrain As Double
    Dim BGrain As Double, FHem As Double, BHem As Double, FCrotchExt As Double, BCrotchExt As Double
    ''' <summary>
    ''' Scratch points (dpP0 to dpP2, P0 to P3) are overwritten between drawing calls, so each use
    ''' sets both coordinates first. RPocketBottom must survive from PocketBag into TrouserPocket,
    ''' which reads it without setting it.
    ''' </summary>
    Dim RDart1 As Point2d, LDart1 As Point2d, DartPt1 As Point2d, RDart2 As Point2d, DartPt2 As Point2d,
        dpP0 As Point2d, dpP1 As Point2d,
        dpP2 As Point2d, Int2 As Point2d, P0 As Point2d, P1 As Point2d, P2 As Point2d, P3 As Point2d,
        LegLength As Double, RPocketBottom As Point2d, RPocketWaist As Point2d, MidPocketWaist As Point2d,
        CfHem As Point2d,
        MidDart1 As Point2d, MidDart2 As Point2d, FSideWaist As Point2d, CenterWaist As Point2d,
        DAngle1 As Double, DAngle2 As Double,
        OldPoint As Point2d
    ''' <summary>
    ''' Length of the front side seam from waist to hip, measured straight or along the arc; it
    ''' decides where SideAtHem goes.
    ''' </summary>
    Dim HipArcLength As Double

    ''' <summary>
    ''' Sets the waist and hip anchor points and the front waist measure. For pants (garment types 5
    ''' and 6) these values are passed to GetPantDimensions. Other types put the centre front waist
    ''' at X 0 and the side at X -FHip, both at height FinLength, with the side hip HipDepth lower.
    ''' Example: FHip 10, FinLength 30 and HipDepth 8 give FSideWaist (-10, 30) and FSideHip (-10,
    ''' 22).
    ''' </summary>
    Friend Sub CalcPockets(ByRef FSideWaist As Point2d, ByRef CfWaistPt As Point2d, ByRef FSideHip As Point2d, ByRef FWaist As Double)
        Select Case giGarmentType
            Case Is = 5, 6
                modCalcPantDarts.GetPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FMidHip, BMidHip,
                                                   FSideHip, BSideHip, CrotchPt, BCrotchPt, FMidCrotch, BMidCrotch,
                                                   FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt,
                                                   BCrotchExt, FDart, BDart, SDart)
            Case Else
                modDartCalculations.GetWaist(FWaist, BWaist)
                modDartCalculations.GetHip(FHip, BHip)
                CfWaistPt.X = 0
                CfWaistPt.Y = udtSetting.FinLength
                FSideWaist.X = -FHip
                FSideWaist.Y = udtSetting.FinLength
                FSideHip.X = -FHip
                FSideHip.Y = FSideWaist.Y - udtSetting.HipDepth
        End Select

        ' A dartless front gets an FDart of 0.25, whatever the branch above set.
        If udtStyle.NumFWaistDarts = 0 Then FDart = 0.25
    End Sub

    ''' <summary>
    ''' Finds the waist reference points for the pocket. It first measures the side seam to place
    ''' SideAtHem. With front darts, it then pivots the centre front about both dart points; without
    ''' them, it takes the centre front waist as it is. Either way it sets RPocketWaist,
    ''' MidPocketWaist and CfHem, which the callers later intersect and trim.
    ''' </summary>
    Friend Sub CalcPocketWaistline(ByRef CfWaistPt As Point2d, ByRef FSideWaist As Point2d, ByRef FSideHip As Point2d,
                                   ByRef RPocketWaist As Point2d,
                                   ByRef MidPocketWaist As Point2d, ByRef CfHem As Point2d, ByRef SideAtHem As Point2d)
        ' Cwd is the distance from centre front to the first dart leg; the dart X values below are
        ' negatives of it because the front lies at negative X.
        Cwd = udtSetting.FTorsoDartPosition
        ' A control point 0.25 above the side hip bows the side seam arc when the waist and hip do
        ' not share an X.
        dpP1.X = FSideHip.X
        dpP1.Y = FSideHip.Y + 0.25

        If FSideWaist.X = FSideHip.X Then
            HipArcLength = LINELENGTH(FSideWaist, FSideHip)
        Else
            HipArcLength = LENGTHOFARC(FSideWaist, dpP1, FSideHip)
        End If

        ' A side seam from 7.375 to 7.625 long, or longer, keeps SideAtHem at the side hip; a
        ' shorter one moves it down by the shortfall from 7.5. Example: an arc of 7.0 puts
        ' SideAtHem 0.5 below FSideHip, while 7.5 or 8 leaves it at FSideHip.
        If HipArcLength >= 7.375 And HipArcLength <= 7.625 Then
            SideAtHem.X = FSideHip.X
            SideAtHem.Y = FSideHip.Y
        ElseIf HipArcLength > 7.625 Then
            dpP1.X = FSideHip.X
            dpP1.Y = FSideHip.Y + 0.25
            SideAtHem.X = FSideHip.X
            SideAtHem.Y = FSideHip.Y
        ElseIf HipArcLength < 7.375 Then
            SideAtHem.X = FSideHip.X
            SideAtHem.Y = FSideHip.Y - Math.Abs(7.5 - HipArcLength)
        End If

        ' Boyfriend always uses the side hip itself, overriding the length rule above.
        Select Case udtStyleText.LStyle
            Case Is = "Boyfriend"
                SideAtHem.X = FSideHip.X
                SideAtHem.Y = FSideHip.Y
            Case Else
        End Select

        ' Dart case: the first dart spans -Cwd to -(Cwd+FDart) on the waist, and the second sits a
        ' third of the way from that dart toward the side waist.
        If udtStyle.NumFWaistDarts > 0 Then
            CenterWaist.X = -(Cwd + FDart)
            CenterWaist.Y = CfWaistPt.Y
            ' MidDart2 is a third of the CenterWaist to FSideWaist distance from CenterWaist.
            ' RDart2 and MidPocketWaist lie FDart/2 on either side of it, so MidPocketWaist is
            ' both the side leg of that dart and the middle point of the waist arc used later.
            LegLength = LINELENGTH(CenterWaist, FSideWaist) / 3
            Locate(CenterWaist, FSideWaist, LegLength, MidDart2)
            Locate(MidDart2, CenterWaist, FDart / 2, RDart2)
            Locate(MidDart2, CenterWaist, -(FDart / 2), MidPocketWaist)
            Locate(MidDart2, CenterWaist, 3, DartPt2)
            LinePt(MidDart2, DartPt2, 3, -gdRAngle, DartPt2)
            dpP0.X = SideAtHem.X + 1
            dpP0.Y = SideAtHem.Y - 2
            dpP1.X = SideAtHem.X
            dpP1.Y = SideAtHem.Y - 2
            FindInt(dpP1, dpP0, MidDart2, DartPt2, DartPt2)
            ' First dart: its legs are at -Cwd and -(Cwd+FDart) on the waist, and its point lies
            ' midway between them, 4 below SideAtHem. Example: Cwd 3 and FDart 1 give legs at X -3
            ' and -4 and the point at X -3.5.
            RDart1.X = -Cwd
            RDart1.Y = CfWaistPt.Y
            DartPt1.X = -(Cwd + FDart / 2)
            DartPt1.Y = SideAtHem.Y - 4
            MidDart1.X = DartPt1.X
            MidDart1.Y = CfWaistPt.Y
            LDart1.X = -(Cwd + FDart)
            LDart1.Y = CfWaistPt.Y
            ' DAngle1 and DAngle2 are the angles at each dart point between its two legs; they
            ' drive the pivots below.
            DAngle1 = CalcAngle(DartPt1, RDart1, LDart1)
            ' if still have this dart, then DAngle1 is non zero. It should be zero
            DAngle2 = CalcAngle(DartPt2, RDart2, MidPocketWaist)
            ' The centre front waist point is rotated about DartPt2 by DAngle2 and then about
            ' DartPt1 by DAngle1, carrying it across both darts; the result P0 becomes
            ' RPocketWaist.
            OldPoint.X = 0
            OldPoint.Y = CfWaistPt.Y
            LegLength = LINELENGTH(OldPoint, DartPt2)
            LinePt(DartPt2, OldPoint, LegLength, DAngle2, P0)
            LegLength = LINELENGTH(P0, DartPt1)
            LinePt(DartPt1, P0, LegLength, DAngle1, P0)
            ' A second centre front point, 1 lower, gets the same two rotations, so the line from
            ' P0 to P1 gives the pivoted centre front direction along which CfHem is placed 6.5
            ' down.
            OldPoint.X = 0
            OldPoint.Y = CfWaistPt.Y - 1
            LegLength = LINELENGTH(OldPoint, DartPt2)
            LinePt(DartPt2, OldPoint, LegLength, DAngle2, P1)
            LegLength = LINELENGTH(P1, DartPt1)
            LinePt(DartPt1, P1, LegLength, DAngle1, P1)
            Locate(P0, P1, 6.5, CfHem)
            RPocketWaist.X = P0.X
            RPocketWaist.Y = P0.Y
        Else
            ' Without darts the pocket waist starts at the centre front, MidPocketWaist is the
            ' midpoint of the straight waist, and CfHem lies 6.5 toward FMidHip.
            RPocketWaist.X = CfWaistPt.X
            RPocketWaist.Y = CfWaistPt.Y
            LocateMid(FSideWaist, RPocketWaist, MidPocketWaist)
            Locate(RPocketWaist, FMidHip, 6.5, CfHem)
        End If
    End Sub

    ''' <summary>
    ''' Draws the slash pocket bag on layer 149 and then the welt on layer 148. It runs the shared
    ''' calculations itself, trims the waist to the front waist measure, and moves the waist point
    ''' to where a line offset from the centre front meets the waistline.
    ''' </summary>
    Friend Sub SlashPocket()
        gActiveCAD.SetLayer(-1, 149) : gActiveCAD.SetColor(-1, colPocketBag)
        CalcPockets(FSideWaist, CfWaistPt, FSideHip, FWaist)
        CalcPocketWaistline(CfWaistPt, FSideWaist, FSideHip, RPocketWaist, MidPocketWaist, CfHem, SideAtHem)

        Select Case udtStyleText.LStyle
            ' These two styles level the pocket waist point with the side waist before it is
            ' trimmed.
            Case Is = "Hip Huggers", "Classic Jeans"
                RPocketWaist.Y = FSideWaist.Y
        End Select

        ' RPocketWaist is placed FWaist from the side waist: along a straight line with no darts,
        ' or along the waist arc through MidPocketWaist when darts exist.
        Select Case udtStyle.NumFWaistDarts
            Case Is = 0
                Locate(FSideWaist, RPocketWaist, FWaist, RPocketWaist)
            Case Else
                LocatePtArc(FSideWaist, MidPocketWaist, RPocketWaist, FWaist, RPocketWaist)
        End Select

        ' The slash bag bottom sits a quarter of FWaist from centre front and BagDepth below the
        ' hip. Example: FWaist 14 and BagDepth 10 give X -3.5, 10 below FSideHip.
        RPocketBottom.X = -(FWaist / 4) : RPocketBottom.Y = FSideHip.Y - udtSetting.BagDepth
        ' P0 and P1 sit 1.25 in from each end of the RPocketWaist to CfHem line. Both are swung by
        ' gdRAngle, with opposite signs from opposite ends, so they land on the same side. P0 is
        ' then pushed 10 beyond P1 so the line is long enough to cross the waist.
        LegLength = LINELENGTH(RPocketWaist, CfHem)
        Locate(RPocketWaist, CfHem, 1.25, P0) : Locate(CfHem, RPocketWaist, 1.25, P1)
        LinePt(CfHem, P1, LegLength, gdRAngle, P1) : LinePt(RPocketWaist, P0, LegLength, -gdRAngle, P0)
        Locate(P1, P0, 10, P0)

        ' The point where that line crosses the waist (a line or an arc) becomes the new
        ' RPocketWaist; FindArcInt's other result goes to Int2, which is not drawn.
        Select Case udtStyle.NumFWaistDarts
            Case Is = 0
                FindInt(P0, P1, FSideWaist, MidPocketWaist, RPocketWaist)
            Case Else
                FindArcInt(P0, P1, FSideWaist, MidPocketWaist, RPocketWaist, RPocketWaist, Int2, lReturnVal)
        End Select

        ' For pants, the waist is drawn straight for the listed styles and for dartless fronts,
        ' and as an arc otherwise; WaistFit 3 forces a straight side seam. Other garment types
        ' draw both edges straight.
        Select Case giGarmentType
            Case Is = 5, 6
                Select Case udtStyleText.LStyle
                    Case Is = "Classic Jeans", "Hip Huggers", "Sweat Pants", "Pull On", "Panel"
                        AddLineBP(FSideWaist, RPocketWaist)
                    Case Else
                        If udtStyle.NumFWaistDarts = 0 Then
                            AddLineBP(FSideWaist, RPocketWaist)
                        Else
                            AddArcBP(FSideWaist, MidPocketWaist, RPocketWaist)
                        End If
                End Select
                dpP1.X = FSideHip.X : dpP1.Y = FSideHip.Y + 0.25
                Select Case udtStyle.WaistFit
                    Case 3
                        AddLineBP(FSideWaist, FSideHip)
                    Case Else
                        If FSideWaist.X = FSideHip.X Then
                            AddLineBP(FSideWaist, FSideHip)
                        Else
                            AddArcBP(FSideWaist, dpP1, FSideHip)
                        End If
                End Select
            Case Else
                AddLineBP(FSideWaist, RPocketWaist) : AddLineBP(FSideWaist, FSideHip)
        End Select

        ' Side edge: a marker at the hip, a drop of 1, then a line slanting 0.375 inward down to
        ' BagDepth below the hip, which is joined across to RPocketBottom.
        FilledRectangleMarking(FSideHip)
        dpP0.X = FSideHip.X : dpP0.Y = FSideHip.Y - 1 : AddLineBP(FSideHip, dpP0)
        dpP0.X = FSideHip.X : dpP0.Y = FSideHip.Y - 1
        dpP1.X = FSideHip.X + 0.375 : dpP1.Y = FSideHip.Y - udtSetting.BagDepth
        AddLineBP(dpP0, dpP1)
        ' The slash bag's centre edge runs straight from RPocketWaist to RPocketBottom, with no
        ' rounded corner.
        AddLineBP(RPocketWaist, RPocketBottom)
        dpP1.X = FSideHip.X + 0.375 : dpP1.Y = FSideHip.Y - udtSetting.BagDepth
        AddLineBP(dpP1, RPocketBottom)
        ' Grainline 2 in from the pocket waist, running from 1 below the waist to 1 above the bag
        ' bottom.
        P0.X = RPocketWaist.X - 2 : P0.Y = RPocketWaist.Y - 1
        P1.X = RPocketWaist.X - 2 : P1.Y = RPocketBottom.Y + 1
        DrawGrainline(P0, P1)
        ' Slash opening marking: it starts 1.5 in and 2.25 below the side waist and runs PktOpen
        ' down, ending 1.25 in. P2 and P3 lie 0.5 from each end, turned by a right angle, and the
        ' three extra markings close a box around the opening.
        P0.X = FSideWaist.X + 1.5 : P0.Y = FSideWaist.Y - 2.25
        P1.X = FSideWaist.X + 1.25 : P1.Y = FSideWaist.Y - 2.25 - udtSetting.PktOpen
        DrawMarkings(P0, P1)
        Locate(P0, P1, 0.5, P2) : Locate(P1, P0, 0.5, P3)
        LinePt(P0, P2, 0.5, -gdRAngle, P2) : LinePt(P1, P3, 0.5, gdRAngle, P3)
        DrawMarkings(P0, P2) : DrawMarkings(P1, P3) : DrawMarkings(P2, P3)
        ' Seam allowance is added only when SeamAll is positive.
        If udtSetting.SeamAll > 0 Then AddSeams(149, colPocketBag, True)
        dpP0.X = FSideHip.X + 3 : dpP0.Y = CfWaistPt.Y - 3 : gsPieceName = "Slash Pocket Bag"
        DrawText(dpP0, 149)
        ' Welt: a rectangle at the origin, PktOpen + 0.75 wide and twice LPocketHeight plus 0.25
        ' high, with a fold marking across its middle. Example: PktOpen 5.5 and LPocketHeight 1
        ' give 6.25 by 2.25, with the fold at 1.125.
        gActiveCAD.SetLayer(-1, 148) : gActiveCAD.SetColor(-1, colLSPocket)
        dpP0.X = 0 : dpP0.Y = udtSetting.LPocketHeight * 2 + 0.25 : dpP1.X = 0 : dpP1.Y = 0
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
        dpP0.X = 0 : dpP0.Y = udtSetting.LPocketHeight + 0.125
        dpP1.X = udtSetting.PktOpen + 0.75 : dpP1.Y = udtSetting.LPocketHeight + 0.125
        DrawMarkings(dpP0, dpP1)
        dpP0.X = 1 : dpP0.Y = 0.25
        dpP1.X = 2 : dpP1.Y = 0.25
        LinePt(dpP0, dpP1, 1, DEG2RAD(45), dpP1)
        ' The welt label sits at mid width, 0.75 up.
        dpP0.X = udtSetting.PktOpen / 2 + 0.25 : dpP0.Y = 0.75
        gsPieceName = "Welt"
        DrawText(dpP0, 148)
        If udtSetting.SeamAll > 0 Then AddSeams(148, colLSPocket, True)
    End Sub

    ''' <summary>
    ''' Draws the trouser pocket bag on layer 147 from the waist points PocketBag left behind.
    ''' RPocketBottom is read here but not set, so it must still hold the value PocketBag computed.
    ''' </summary>
    Friend Sub TrouserPocket(ByRef FSideWaist As Point2d, ByRef FSideHip As Point2d, ByRef RPocketWaist As Point2d,
                             ByRef MidPocketWaist As Point2d)
        gActiveCAD.SetLayer(-1, 147) : gActiveCAD.SetColor(-1, colLPocket)

        ' LPocketWaist is PktOpen from the side waist, measured along the straight waist for the
        ' listed styles or dartless fronts and along the waist arc otherwise; the bag's waist edge
        ' then runs from it to RPocketWaist.
        Select Case udtStyleText.LStyle
            Case Is = "Classic Jeans", "Hip Huggers", "Sweat Pants", "Pull On"
                Locate(FSideWaist, RPocketWaist, udtSetting.PktOpen, LPocketWaist)

            Case Else
                If udtStyle.NumFWaistDarts = 0 Then
                    Locate(FSideWaist, RPocketWaist, udtSetting.PktOpen, LPocketWaist)
                Else
                    LocatePtArc(FSideWaist, MidPocketWaist, RPocketWaist, udtSetting.PktOpen, LPocketWaist)
                End If
        End Select

        AddLineBP(RPocketWaist, LPocketWaist)

        ' Boyfriend places PktAtSide PktDepth down the straight waist to hip line, without
        ' checking the side seam length.
        Select Case udtStyleText.LStyle
            Case Is = "Boyfriend"
                Locate(FSideWaist, FSideHip, udtSetting.PktDepth, PktAtSide)
            Case Else
                dpP1.X = FSideHip.X : dpP1.Y = FSideHip.Y + 0.25

                ' If the side arc is no longer than PktDepth, the opening ends 0.25 short of the
                ' hip: an arc of 7.5 with PktDepth 8 gives 7.25. A side waist and hip on one X
                ' take the straight side.
                If FSideWaist.X = FSideHip.X Then
                    LegLength = LINELENGTH(FSideWaist, FSideHip)
                    If LegLength > udtSetting.PktDepth Then
                        Locate(FSideWaist, FSideHip, udtSetting.PktDepth, PktAtSide)
                    Else
                        Distance = LegLength - 0.25
                        Locate(FSideWaist, FSideHip, Distance, PktAtSide)
                    End If
                Else
                    LegLength = LENGTHOFARC(FSideWaist, dpP1, FSideHip)
                    If LegLength > udtSetting.PktDepth Then
                        LocatePtArc(FSideWaist, dpP1, FSideHip, udtSetting.PktDepth, PktAtSide)
                    Else
                        Distance = LegLength - 0.25
                        LocatePtArc(FSideWaist, dpP1, FSideHip, Distance, PktAtSide)
                    End If
                End If
        End Select

        ' The opening is a straight line from LPocketWaist to PktAtSide, and the side seam
        ' continues from there to the hip.
        AddLineBP(LPocketWaist, PktAtSide)
        AddLineBP(PktAtSide, FSideHip)
        ' The bag side repeats the slash bag's: a hip marker, a drop of 1 with a circle marking,
        ' and a slant 0.375 inward down to BagDepth.
        FilledRectangleMarking(FSideHip)
        dpP0.X = FSideHip.X : dpP0.Y = FSideHip.Y - 1 : AddLineBP(FSideHip, dpP0)
        dpP0.X = FSideHip.X : dpP0.Y = FSideHip.Y - 1
        CircleMarking(dpP0)
        dpP0.X = FSideHip.X : dpP0.Y = FSideHip.Y - 1
        dpP1.X = FSideHip.X + 0.375 : dpP1.Y = FSideHip.Y - udtSetting.BagDepth
        AddLineBP(dpP0, dpP1)
        ' The centre edge stops 1 above RPocketBottom, leaving room for the rounded corner.
        dpP0.X = RPocketBottom.X : dpP0.Y = RPocketBottom.Y + 1
        AddLineBP(RPocketWaist, dpP0)
        dpP0.X = RPocketBottom.X : dpP0.Y = RPocketBottom.Y + 1
        dpP1.X = RPocketBottom.X : dpP1.Y = RPocketBottom.Y + 0.75
        dpP2.X = RPocketBottom.X - 1 : dpP2.Y = RPocketBottom.Y
        ' Rounded corner: an arc from 1 above RPocketBottom to 1 toward the side, with its middle
        ' argument 0.75 above RPocketBottom; the bottom line from the slanted side meets its end.
        AddArcBP(dpP0, dpP1, dpP2)
        dpP0.X = RPocketBottom.X - 1 : dpP0.Y = RPocketBottom.Y
        dpP1.X = FSideHip.X + 0.375 : dpP1.Y = FSideHip.Y - udtSetting.BagDepth
        AddLineBP(dpP1, dpP0)
        P0.X = RPocketWaist.X - 2 : P0.Y = RPocketWaist.Y - 1
        P1.X = RPocketWaist.X - 2 : P1.Y = RPocketBottom.Y + 1
        DrawGrainline(P0, P1)
        If udtSetting.SeamAll > 0 Then AddSeams(147, colLPocket, True)
        dpP0.X = FSideHip.X + 2 : dpP0.Y = FSideHip.Y
        gsPieceName = "Trouser Pocket Bag"
        DrawText(dpP0, 147)
        ' SeparatePieces is given layer 147 and an X offset of 17; the other style methods use 15.
        dpP0.X = 17 : dpP0.Y = 0
        SeparatePieces(147, dpP0)
    End Sub

    ''' <summary>
    ''' Western bag: the opening drops from LPocketWaist to a point 1 toward the side and 1 above
    ''' PktAtSide, then angles to PktAtSide on the side seam.
    ''' </summary>
    Friend Sub WesternPocket(ByRef FSideWaist As Point2d, ByRef FSideHip As Point2d, ByRef RPocketWaist As Point2d,
                             ByRef MidPocketWaist As Point2d)
        gActiveCAD.SetLayer(-1, 147) : gActiveCAD.SetColor(-1, colLPocket)
        ' The bag bottom is directly below RPocketWaist, BagDepth under the hip.
        RPocketBottom.X = RPocketWaist.X : RPocketBottom.Y = FSideHip.Y - udtSetting.BagDepth

        Select Case udtStyleText.LStyle
            Case Is = "Classic Jeans", "Hip Huggers", "Sweat Pants", "Pull On"
                Locate(FSideWaist, RPocketWaist, udtSetting.PktOpen, LPocketWaist)
            Case Else
                If udtStyle.NumFWaistDarts = 0 Then
                    Locate(FSideWaist, RPocketWaist, udtSetting.PktOpen, LPocketWaist)
                Else
                    LocatePtArc(FSideWaist, MidPocketWaist, RPocketWaist, udtSetting.PktOpen, LPocketWaist)
                End If
        End Select

        AddLineBP(RPocketWaist, LPocketWaist)
        ' PktAtSide is measured PktDepth down from LPocketWaist's height, not along the side seam,
        ' and sits at the hip's X.
        PktAtSide.X = FSideHip.X : PktAtSide.Y = LPocketWaist.Y - udtSetting.PktDepth
        dpP0.X = LPocketWaist.X - 1 : dpP0.Y = PktAtSide.Y + 1 : AddLineBP(PktAtSide, dpP0)
        AddLineBP(LPocketWaist, dpP0)
        AddLineBP(PktAtSide, FSideHip) : FilledRectangleMarking(FSideHip)
        dpP0.X = FSideHip.X : dpP0.Y = FSideHip.Y - 1 : AddLineBP(FSideHip, dpP0)
        dpP0.X = FSideHip.X : dpP0.Y = FSideHip.Y - 1
        CircleMarking(dpP0)
        dpP0.X = FSideHip.X : dpP0.Y = FSideHip.Y - 1
        dpP1.X = FSideHip.X + 0.375 : dpP1.Y = FSideHip.Y - udtSetting.BagDepth
        AddLineBP(dpP0, dpP1)
        dpP0.X = RPocketBottom.X : dpP0.Y = RPocketBottom.Y + 1 : AddLineBP(RPocketWaist, dpP0)
        dpP0.X = RPocketBottom.X : dpP0.Y = RPocketBottom.Y + 1
        dpP1.X = RPocketBottom.X : dpP1.Y = RPocketBottom.Y + 0.75
        dpP2.X = RPocketBottom.X - 1 : dpP2.Y = RPocketBottom.Y
        AddArcBP(dpP0, dpP1, dpP2)
        dpP0.X = RPocketBottom.X - 1 : dpP0.Y = RPocketBottom.Y
        dpP1.X = FSideHip.X + 0.375 : dpP1.Y = FSideHip.Y - udtSetting.BagDepth : AddLineBP(dpP1, dpP0)
        ' The grainline here is 0.5 in from the centre edge, not 2 as in the trouser and slash
        ' bags.
        P0.X = RPocketWaist.X - 0.5 : P0.Y = RPocketWaist.Y - 1
        P1.X = RPocketWaist.X - 0.5 : P1.Y = RPocketBottom.Y + 1
        DrawGrainline(P0, P1)
        If udtSetting.SeamAll > 0 Then AddSeams(147, colLPocket, True)
        dpP0.X = FSideHip.X + 2 : dpP0.Y = FSideHip.Y
        gsPieceName = "Western Pocket Bag"
        DrawText(dpP0, 147)
        dpP0.X = 15 : dpP0.Y = 0
        SeparatePieces(147, dpP0)
    End Sub

    ''' <summary>
    ''' Scoop bag: the opening is one arc from LPocketWaist to PktAtSide, with its middle argument
    ''' 0.25 below LPocketWaist.
    ''' </summary>
    Friend Sub ScoopPocket(ByRef FSideWaist As Point2d, ByRef FSideHip As Point2d, ByRef RPocketWaist As Point2d,
                           ByRef MidPocketWaist As Point2d)
        gActiveCAD.SetLayer(-1, 147) : gActiveCAD.SetColor(-1, colLPocket)
        RPocketBottom.X = RPocketWaist.X : RPocketBottom.Y = FSideHip.Y - udtSetting.BagDepth

        Select Case udtStyleText.LStyle
            Case Is = "Classic Jeans", "Hip Huggers", "Sweat Pants", "Pull On"
                Locate(FSideWaist, RPocketWaist, udtSetting.PktOpen, LPocketWaist)
            Case Else
                If udtStyle.NumFWaistDarts = 0 Then
                    Locate(FSideWaist, RPocketWaist, udtSetting.PktOpen, LPocketWaist)
                Else
                    LocatePtArc(FSideWaist, MidPocketWaist, RPocketWaist, udtSetting.PktOpen, LPocketWaist)
                End If
        End Select

        AddLineBP(RPocketWaist, LPocketWaist)
        ' As in WesternPocket, PktAtSide is PktDepth below LPocketWaist at the hip's X.
        PktAtSide.X = FSideHip.X : PktAtSide.Y = LPocketWaist.Y - udtSetting.PktDepth
        dpP1.X = LPocketWaist.X : dpP1.Y = LPocketWaist.Y - 0.25
        AddArcBP(LPocketWaist, dpP1, PktAtSide) : AddLineBP(PktAtSide, FSideHip)
        FilledRectangleMarking(FSideHip)
        dpP0.X = FSideHip.X : dpP0.Y = FSideHip.Y - 1 : AddLineBP(FSideHip, dpP0)
        dpP0.X = FSideHip.X : dpP0.Y = FSideHip.Y - 1
        CircleMarking(dpP0)
        dpP0.X = FSideHip.X : dpP0.Y = FSideHip.Y - 1
        dpP1.X = FSideHip.X + 0.375 : dpP1.Y = FSideHip.Y - udtSetting.BagDepth
        AddLineBP(dpP0, dpP1)
        dpP0.X = RPocketBottom.X : dpP0.Y = RPocketBottom.Y + 1 : AddLineBP(RPocketWaist, dpP0)
        dpP0.X = RPocketBottom.X : dpP0.Y = RPocketBottom.Y + 1
        dpP1.X = RPocketBottom.X : dpP1.Y = RPocketBottom.Y + 0.75
        dpP2.X = RPocketBottom.X - 1 : dpP2.Y = RPocketBottom.Y
        AddArcBP(dpP0, dpP1, dpP2)
        dpP0.X = RPocketBottom.X - 1 : dpP0.Y = RPocketBottom.Y
        dpP1.X = FSideHip.X + 0.375 : dpP1.Y = FSideHip.Y - udtSetting.BagDepth : AddLineBP(dpP1, dpP0)
        P0.X = RPocketWaist.X - 0.5 : P0.Y = RPocketWaist.Y - 1
        P1.X = RPocketWaist.X - 0.5 : P1.Y = RPocketBottom.Y + 1
        DrawGrainline(P0, P1)
        If udtSetting.SeamAll > 0 Then AddSeams(147, colLPocket, True)
        dpP0.X = FSideHip.X + 2 : dpP0.Y = FSideHip.Y
        gsPieceName = "Scoop Pocket Bag"
        DrawText(dpP0, 147)
        dpP0.X = 15 : dpP0.Y = 0 : SeparatePieces(147, dpP0)
    End Sub

    ''' <summary>
    ''' Draws the pocket facing on layer 149 from the shared calculations, then passes the same
    ''' waist points to the style method chosen by LPocket; any other LPocket value draws only the
    ''' facing.
    ''' </summary>
    Friend Sub PocketBag()
        gActiveCAD.SetLayer(-1, 149) : gActiveCAD.SetColor(-1, colPocketBag)
        CalcPockets(FSideWaist, CfWaistPt, FSideHip, FWaist)
        CalcPocketWaistline(CfWaistPt, FSideWaist, FSideHip, RPocketWaist, MidPocketWaist, CfHem, SideAtHem)

        Select Case udtStyle.NumFWaistDarts
            Case Is = 0
                Locate(FSideWaist, RPocketWaist, FWaist, RPocketWaist)
            Case Else
                LocatePtArc(FSideWaist, MidPocketWaist, RPocketWaist, FWaist, RPocketWaist)
        End Select

        ' The same offset-line intersection as in SlashPocket moves RPocketWaist before the bag
        ' bottom is placed beneath it.
        LegLength = LINELENGTH(RPocketWaist, CfHem)
        Locate(RPocketWaist, CfHem, 1.25, P0) : Locate(CfHem, RPocketWaist, 1.25, P1)
        LinePt(CfHem, P1, LegLength, gdRAngle, P1) : LinePt(RPocketWaist, P0, LegLength, -gdRAngle, P0)
        Locate(P1, P0, 10, P0)

        Select Case udtStyle.NumFWaistDarts
            Case Is = 0
                FindInt(P0, P1, FSideWaist, MidPocketWaist, RPocketWaist)
            Case Else
                FindArcInt(P0, P1, FSideWaist, MidPocketWaist, RPocketWaist, RPocketWaist, Int2, lReturnVal)
        End Select

        ' RPocketBottom is set after RPocketWaist's final move; TrouserPocket depends on this
        ' value, and the other styles recompute the same point.
        RPocketBottom.X = RPocketWaist.X
        RPocketBottom.Y = FSideHip.Y - udtSetting.BagDepth

        Select Case udtStyleText.LStyle
            Case Is = "Classic Jeans", "Hip Huggers", "Sweat Pants", "Pull On"
                AddLineBP(FSideWaist, RPocketWaist)
            Case Else
                If udtStyle.NumFWaistDarts = 0 Then
                    AddLineBP(FSideWaist, RPocketWaist)
                Else
                    AddArcBP(FSideWaist, MidPocketWaist, RPocketWaist)
                End If
        End Select

        ' Boyfriend keeps the facing's side seam straight; other styles use the arc through 0.25
        ' above the hip unless the waist and hip share an X.
        Select Case udtStyleText.LStyle
            Case Is = "Boyfriend"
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
        dpP0.X = FSideHip.X : dpP0.Y = FSideHip.Y - 1 : AddLineBP(FSideHip, dpP0)
        dpP0.X = FSideHip.X : dpP0.Y = FSideHip.Y - 1
        dpP1.X = FSideHip.X + 0.375 : dpP1.Y = FSideHip.Y - udtSetting.BagDepth
        AddLineBP(dpP0, dpP1)
        dpP0.X = FSideHip.X : dpP0.Y = FSideHip.Y - 1 : CircleMarking(dpP0)
        dpP0.X = RPocketBottom.X : dpP0.Y = RPocketBottom.Y + 1
        AddLineBP(RPocketWaist, dpP0)
        dpP0.X = RPocketBottom.X : dpP0.Y = RPocketBottom.Y + 1
        dpP1.X = RPocketBottom.X : dpP1.Y = RPocketBottom.Y + 0.75
        dpP2.X = RPocketBottom.X - 1 : dpP2.Y = RPocketBottom.Y
        AddArcBP(dpP0, dpP1, dpP2)
        dpP0.X = RPocketBottom.X - 1 : dpP0.Y = RPocketBottom.Y
        dpP1.X = FSideHip.X + 0.375 : dpP1.Y = FSideHip.Y - udtSetting.BagDepth : AddLineBP(dpP1, dpP0)
        P0.X = RPocketWaist.X - 2 : P0.Y = RPocketWaist.Y - 1
        P1.X = RPocketWaist.X - 2 : P1.Y = RPocketBottom.Y + 1
        DrawGrainline(P0, P1)
        If udtSetting.SeamAll > 0 Then AddSeams(149, colPocketBag, True)
        dpP0.X = FSideHip.X + 3 : dpP0.Y = CfWaistPt.Y - 3 : gsPieceName = "Pocket Facing" : DrawText(dpP0, 149)

        ' Each style switches to layer 147, so it runs only after the facing is finished on 149.
        Select Case udtStyleText.LPocket
            Case Is = "Trouser"
                TrouserPocket(FSideWaist, FSideHip, RPocketWaist, MidPocketWaist)
            Case Is = "Scoop"
                ScoopPocket(FSideWaist, FSideHip, RPocketWaist, MidPocketWaist)
            Case Is = "Western"
                WesternPocket(FSideWaist, FSideHip, RPocketWaist, MidPocketWaist)
            Case Is = "Jeans"
                JeansPocket(FSideWaist, FSideHip, RPocketWaist, MidPocketWaist)
            Case Is = "Pointed"
                PointPocket(FSideWaist, FSideHip, RPocketWaist, MidPocketWaist)
        End Select
    End Sub

    ''' <summary>
    ''' Jeans bag: the opening is two straight legs, each running three quarters of the way to the
    ''' corner below LPocketWaist level with PktAtSide, joined by an arc. Example: PktAtSide X -8,
    ''' LPocketWaist (-5, 30) and PktDepth 8 put the across leg's end at X -5.75 and the down leg's
    ''' end at Y 24.
    ''' </summary>
    Friend Sub JeansPocket(ByRef FSideWaist As Point2d, ByRef FSideHip As Point2d, ByRef RPocketWaist As Point2d,
                           ByRef MidPocketWaist As Point2d)
        gActiveCAD.SetLayer(-1, 147) : gActiveCAD.SetColor(-1, colLPocket)
        RPocketBottom.X = RPocketWaist.X : RPocketBottom.Y = FSideHip.Y - udtSetting.BagDepth

        Select Case udtStyleText.LStyle
            Case Is = "Classic Jeans", "Hip Huggers", "Sweat Pants", "Pull On"
                Locate(FSideWaist, RPocketWaist, udtSetting.PktOpen, LPocketWaist)
            Case Else
                If udtStyle.NumFWaistDarts = 0 Then
                    Locate(FSideWaist, RPocketWaist, udtSetting.PktOpen, LPocketWaist)
                Else
                    LocatePtArc(FSideWaist, MidPocketWaist, RPocketWaist, udtSetting.PktOpen, LPocketWaist)
                End If
        End Select

        AddLineBP(RPocketWaist, LPocketWaist)
        PktAtSide.X = FSideHip.X : PktAtSide.Y = LPocketWaist.Y - udtSetting.PktDepth
        dpP0.X = LPocketWaist.X : dpP0.Y = PktAtSide.Y : LegLength = LINELENGTH(PktAtSide, dpP0)
        Locate(PktAtSide, dpP0, LegLength * 0.75, P0) : AddLineBP(PktAtSide, P0)
        dpP0.X = LPocketWaist.X : dpP0.Y = PktAtSide.Y : LegLength = LINELENGTH(LPocketWaist, dpP0)
        Locate(LPocketWaist, dpP0, LegLength * 0.75, P1) : AddLineBP(LPocketWaist, P1)
        ' The arc's middle argument sits 0.25 past P0 along the across leg, level with PktAtSide.
        dpP1.X = P0.X + 0.25 : dpP1.Y = PktAtSide.Y : AddArcBP(P0, dpP1, P1)
        AddLineBP(PktAtSide, FSideHip) : FilledRectangleMarking(FSideHip)
        dpP0.X = FSideHip.X : dpP0.Y = FSideHip.Y - 1 : AddLineBP(FSideHip, dpP0)
        dpP0.X = FSideHip.X : dpP0.Y = FSideHip.Y - 1 : CircleMarking(dpP0)
        dpP0.X = FSideHip.X : dpP0.Y = FSideHip.Y - 1
        dpP1.X = FSideHip.X + 0.375 : dpP1.Y = FSideHip.Y - udtSetting.BagDepth
        AddLineBP(dpP0, dpP1)
        dpP0.X = RPocketBottom.X : dpP0.Y = RPocketBottom.Y + 1
        AddLineBP(RPocketWaist, dpP0)
        dpP0.X = RPocketBottom.X : dpP0.Y = RPocketBottom.Y + 1
        dpP1.X = RPocketBottom.X : dpP1.Y = RPocketBottom.Y + 0.75
        dpP2.X = RPocketBottom.X - 1 : dpP2.Y = RPocketBottom.Y
        AddArcBP(dpP0, dpP1, dpP2)
        dpP0.X = RPocketBottom.X - 1 : dpP0.Y = RPocketBottom.Y
        dpP1.X = FSideHip.X + 0.375 : dpP1.Y = FSideHip.Y - udtSetting.BagDepth
        AddLineBP(dpP1, dpP0)
        P0.X = RPocketWaist.X - 0.5 : P0.Y = RPocketWaist.Y - 1
        P1.X = RPocketWaist.X - 0.5 : P1.Y = RPocketBottom.Y + 1
        DrawGrainline(P0, P1)
        If udtSetting.SeamAll > 0 Then AddSeams(147, colLPocket, True)
        dpP0.X = FSideHip.X + 2 : dpP0.Y = FSideHip.Y : gsPieceName = "Jeans Pocket Bag"
        DrawText(dpP0, 147) : dpP0.X = 15 : dpP0.Y = 0 : SeparatePieces(147, dpP0)
    End Sub

    ''' <summary>
    ''' Pointed bag: it uses the same opening geometry and bag construction as JeansPocket and
    ''' differs only in the piece name.
    ''' </summary>
    Friend Sub PointPocket(ByRef FSideWaist As Point2d, ByRef FSideHip As Point2d, ByRef RPocketWaist As Point2d,
                           ByRef MidPocketWaist As Point2d)
        gActiveCAD.SetLayer(-1, 147) : gActiveCAD.SetColor(-1, colLPocket)
        RPocketBottom.X = RPocketWaist.X : RPocketBottom.Y = FSideHip.Y - udtSetting.BagDepth

        Select Case udtStyleText.LStyle
            Case Is = "Classic Jeans", "Hip Huggers", "Sweat Pants", "Pull On"
                Locate(FSideWaist, RPocketWaist, udtSetting.PktOpen, LPocketWaist)
            Case Else
                If udtStyle.NumFWaistDarts = 0 Then
                    Locate(FSideWaist, RPocketWaist, udtSetting.PktOpen, LPocketWaist)
                Else
                    LocatePtArc(FSideWaist, MidPocketWaist, RPocketWaist, udtSetting.PktOpen, LPocketWaist)
                End If
        End Select

        AddLineBP(RPocketWaist, LPocketWaist)
        PktAtSide.X = FSideHip.X : PktAtSide.Y = LPocketWaist.Y - udtSetting.PktDepth
        dpP0.X = LPocketWaist.X : dpP0.Y = PktAtSide.Y : LegLength = LINELENGTH(PktAtSide, dpP0)
        Locate(PktAtSide, dpP0, LegLength * 0.75, P0) : AddLineBP(PktAtSide, P0)
        dpP0.X = LPocketWaist.X : dpP0.Y = PktAtSide.Y : LegLength = LINELENGTH(LPocketWaist, dpP0)
        Locate(LPocketWaist, dpP0, LegLength * 0.75, P1) : AddLineBP(LPocketWaist, P1)
        ' The arc's middle argument lies 0.25 past P0, level with PktAtSide, joining the across
        ' and down legs.
        dpP1.X = P0.X + 0.25 : dpP1.Y = PktAtSide.Y : AddArcBP(P0, dpP1, P1)
        AddLineBP(PktAtSide, FSideHip) : FilledRectangleMarking(FSideHip)
        dpP0.X = FSideHip.X : dpP0.Y = FSideHip.Y - 1 : AddLineBP(FSideHip, dpP0)
        dpP0.X = FSideHip.X : dpP0.Y = FSideHip.Y - 1 : CircleMarking(dpP0)
        dpP0.X = FSideHip.X : dpP0.Y = FSideHip.Y - 1
        dpP1.X = FSideHip.X + 0.375 : dpP1.Y = FSideHip.Y - udtSetting.BagDepth
        AddLineBP(dpP0, dpP1)
        dpP0.X = RPocketBottom.X : dpP0.Y = RPocketBottom.Y + 1
        AddLineBP(RPocketWaist, dpP0)
        dpP0.X = RPocketBottom.X : dpP0.Y = RPocketBottom.Y + 1
        dpP1.X = RPocketBottom.X : dpP1.Y = RPocketBottom.Y + 0.75
        dpP2.X = RPocketBottom.X - 1 : dpP2.Y = RPocketBottom.Y
        AddArcBP(dpP0, dpP1, dpP2)
        dpP0.X = RPocketBottom.X - 1 : dpP0.Y = RPocketBottom.Y
        dpP1.X = FSideHip.X + 0.375 : dpP1.Y = FSideHip.Y - udtSetting.BagDepth
        AddLineBP(dpP1, dpP0)
        P0.X = RPocketWaist.X - 0.5 : P0.Y = RPocketWaist.Y - 1
        P1.X = RPocketWaist.X - 0.5 : P1.Y = RPocketBottom.Y + 1
        DrawGrainline(P0, P1)
        ' Seam allowance is added only when SeamAll is positive; the label and the 15 X offset for
        ' layer 147 follow.
        If udtSetting.SeamAll > 0 Then AddSeams(147, colLPocket, True)
        dpP0.X = FSideHip.X + 2 : dpP0.Y = FSideHip.Y : gsPieceName = "Pointed Pocket Bag"
        DrawText(dpP0, 147) : dpP0.X = 15 : dpP0.Y = 0 : SeparatePieces(147, dpP0)
    End Sub

End Module
