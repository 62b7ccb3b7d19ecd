''' <summary>
''' Drafts three bra-top variants as CAD pattern pieces. Each public routine draws outline pieces on
''' its own numbered layers and stores some edge lengths in shared globals. It then adds seam
''' allowance, shifts pieces apart and, in two of the three, drafts straps. HorizontalBraTop and
''' VerticalBraTop work from the contour points and angles passed to GetContourPoints, pivoting
''' around DartPoint; GatheredBraTop computes DartPoint from the measurements instead. The module
''' fields are scratch state shared by all three, and some are rewritten in place while drawing, so
''' each routine fills the ones it uses at its start. Any exception is reported through GeneralError
''' under the failing routine's name.
''' </summary>
Module modBrasArmstrong
    ''' <summary>
    ''' Only GatheredBraTop uses it, to hold the result of gActiveCAD.Last.
    ''' </summary>
    Private bReturnVal As Boolean
    ''' <summary>
    ''' This and the other bodice points passed to CalcBodiceSideBustDart are only read back through
    ''' FArmDepth, which places the side edge of the gathered front.
    ''' </summary>
    Private FArmDepth As Point2d
    Private FSideWaist As Point2d
    Private WaistLeft As Point2d
    Private WaistRight As Point2d
    Private WaistDartCenter As Point2d
    Private WaistDartPt As Point2d
    Private SideDartCenter As Point2d
    ''' <summary>
    ''' VerticalBraTop applies this angle negated to swing the lower centre-front points around
    ''' DartPoint.
    ''' </summary>
    Private CfAngle As Double
    Private SideseamInt As Point2d
    Private BChest As Double
    ''' <summary>
    ''' The dpP fields are scratch points reused segment after segment, so each is set again before
    ''' the call that reads it.
    ''' </summary>
    Private dpP0 As Point2d
    Private dpP1 As Point2d
    Private dpP2 As Point2d
    Private FChest As Double
    ''' <summary>
    ''' The pivot for every rotation, and the apex that the cup pieces round off.
    ''' </summary>
    Private DartPoint As Point2d
    Private LegLength As Double
    Private P0 As Point2d
    Private P1 As Point2d
    Private P2 As Point2d
    Private SideTop As Point2d
    Private SideBottom As Point2d
    Private SideDartPt As Point2d
    Private BustAdj As Double
    Private RContour As Point2d
    Private LContour As Point2d
    Private BLContour As Point2d
    Private BRContour As Point2d
    Private CTContour As Point2d
    Private CBContour As Point2d
    Private STContour As Point2d
    Private SBContour As Point2d
    Private CBraTop As Point2d
    Private CBraBot As Point2d
    ''' <summary>
    ''' Per-cup rotation angles, applied about DartPoint to the upper and lower cup side points.
    ''' </summary>
    Private TopAngle As Double
    Private BotAngle As Double
    Private SideDist As Double
    Friend Sub HorizontalBraTop()
        Dim UpperSide As Point2d
        Dim LowerSide As Point2d
        Try
            ' This must run first, because everything below reads these fields. The routines also
            ' rotate some of them in place, so they rely on this call for fresh values.
            GetContourPoints(DartPoint, CTContour, CBContour, CBraTop, CBraBot, LContour, RContour, BLContour, BRContour, STContour, SBContour, SideseamInt, TopAngle, BotAngle, CfAngle)

            GetChest(FChest, BChest)

            ' Gives the horizontal gap from the side top to the line at X = -(gdBodyWidth -
            ' (BChest - 0.5)). With gdBodyWidth 10, BChest 4.5 and STContour.X -4, the line is at
            ' -6 and SideDist is 2, so Sb.X and Sv.X land on -6.
            SideDist = Math.Abs(-(gdBodyWidth - (BChest - 0.5)) - STContour.X)
            Dim Sb As Point2d
            Sb.X = STContour.X - SideDist
            Sb.Y = STContour.Y
            Dim Sv As Point2d
            Sv.X = SBContour.X - SideDist
            Sv.Y = SBContour.Y
            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)
            ' The upper cup outline runs CTContour, CBraTop, RContour, STContour, UpperSide, then
            ' back to CTContour through P1, an arc and P0.
            AddLineBP(CTContour, CBraTop)
            dpP1.X = RContour.X + 0.25
            dpP1.Y = RContour.Y
            AddLineBP(CBraTop, RContour)
            gdFNeckLength = LINELENGTH(CBraTop, RContour)
            ' P0, with P1 and P2 below, keeps the outline off the sharp apex at DartPoint. The
            ' outline stops 1 unit short on each leg and is joined by an arc through a point 0.75
            ' along the side leg.
            Locate(DartPoint, CTContour, 1, P0)
            AddLineBP(CTContour, P0)
            ' LegLength keeps the current distance to DartPoint while TopAngle swings the point.
            ' STContour is overwritten here after Sb has already taken its unrotated position.
            LegLength = LINELENGTH(DartPoint, STContour)
            LinePt(DartPoint, STContour, LegLength, TopAngle, STContour)
            LegLength = LINELENGTH(DartPoint, SideseamInt)
            LinePt(DartPoint, SideseamInt, LegLength, TopAngle, UpperSide)
            Locate(DartPoint, UpperSide, 1, P1)
            Locate(DartPoint, UpperSide, 0.75, P2)
            AddLineBP(P1, UpperSide)
            AddArcBP(P0, P2, P1)
            dpP1.X = RContour.X - 0.25
            dpP1.Y = RContour.Y
            AddLineBP(RContour, STContour)
            ' Measured after the rotation, so it matches the drawn edge rather than the original
            ' contour.
            gdFArmLength = LINELENGTH(STContour, RContour)
            AddLineBP(STContour, UpperSide)
            DrawDOGS(UpperSide, CTContour)
            dpP0.X = DartPoint.X
            dpP0.Y = UpperSide.Y + 1
            gsPieceName = "Upper Cup"
            DrawStyleText(dpP0, 100)
            dpP0.X = CTContour.X
            dpP0.Y = UpperSide.Y
            ' The target pair runs horizontally from UpperSide at CTContour's X, so the piece is
            ' levelled along its UpperSide to CTContour edge.
            AlignPieces(100, UpperSide, CTContour, UpperSide, dpP0)
            gActiveCAD.SetLayer(-1, 102)
            gActiveCAD.SetColor(-1, colUSFront)
            ' The lower cup repeats the upper cup steps with the bottom contour points and
            ' BotAngle. As before, SBContour is rotated only after Sv has copied it.
            AddLineBP(CBContour, CBraBot)
            dpP1.X = BRContour.X + 0.25
            dpP1.Y = BRContour.Y
            AddLineBP(CBraBot, BRContour)
            gdFRBottomBand = LINELENGTH(CBraBot, BRContour)
            Locate(DartPoint, CBContour, 1, P0)
            AddLineBP(CBContour, P0)
            LegLength = LINELENGTH(DartPoint, SBContour)
            LinePt(DartPoint, SBContour, LegLength, BotAngle, SBContour)
            LegLength = LINELENGTH(DartPoint, SideseamInt)
            LinePt(DartPoint, SideseamInt, LegLength, BotAngle, LowerSide)
            AddLineBP(BRContour, SBContour)
            gdFLBottomBand = LINELENGTH(BRContour, SBContour)
            AddLineBP(SBContour, LowerSide)
            Locate(DartPoint, LowerSide, 1, P1)
            Locate(DartPoint, LowerSide, 0.75, P2)
            AddLineBP(P1, LowerSide)
            AddArcBP(P0, P2, P1)
            DrawDOGS(LowerSide, CBContour)
            dpP0.X = DartPoint.X
            dpP0.Y = LowerSide.Y + 2
            gsPieceName = "Lower Cup"
            DrawText(dpP0, 102)
            dpP0.X = CBContour.X
            dpP0.Y = LowerSide.Y
            AlignPieces(102, LowerSide, CBContour, LowerSide, dpP0)
            gActiveCAD.SetLayer(-1, 104)
            gActiveCAD.SetColor(-1, colUBack)
            ' The back band is a short vertical edge at X = -(gdBodyWidth - 0.75) from Sv.Y + 1
            ' down to Sv.Y, then across to Sv, up to Sb, and an arc back to its top. The bottom
            ' and arc lengths are stored.
            dpP0.X = -(gdBodyWidth - 0.75)
            dpP0.Y = Sv.Y + 1
            dpP1.X = -(gdBodyWidth - 0.75)
            dpP1.Y = Sv.Y
            AddLineBP(dpP0, dpP1)
            dpP0.X = -(gdBodyWidth - 0.75)
            dpP0.Y = Sv.Y
            AddLineBP(Sv, dpP1)
            gdBRBottomBand = LINELENGTH(Sv, dpP1)
            dpP0.X = -(gdBodyWidth - 0.75)
            dpP0.Y = Sv.Y + 1
            dpP1.X = -(gdBodyWidth - 1)
            dpP1.Y = Sv.Y + 1
            AddArcBP(dpP0, dpP1, Sb)
            gdBNeckLength = LENGTHOFARC(dpP0, dpP1, Sb)
            AddLineBP(Sb, Sv)
            dpP0.X = -(gdBodyWidth - 2)
            dpP0.Y = Sv.Y + 0.5
            dpP1.X = Sv.X - 1
            dpP1.Y = Sv.Y + 0.5
            DrawDOGS(dpP0, dpP1)
            ' A SeamAll of zero or less skips seam allowance on every layer.
            If udtSetting.SeamAll > 0 Then AddSeams(100, colUFront, True)
            If udtSetting.SeamAll > 0 Then AddSeams(102, colUSFront, True)
            If udtSetting.SeamAll > 0 Then AddSeams(104, colUBack, True)
            ' Layer 100 moves up 1 and the back layer moves 4 left, so the pieces do not overlap
            ' the lower cup.
            dpP0.X = 0
            dpP0.Y = 1
            SeparatePieces(100, dpP0)
            dpP0.X = -4
            dpP0.Y = 0
            SeparatePieces(104, dpP0)
            ' The strap position is taken 9 above CBraTop.
            Straps(CBraTop.Y + 9, 25)
        Catch ex As Exception
            ' The routine's own name comes from reflection, so the error report stays correct if
            ' the code is copied between routines.
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try
    End Sub
    Friend Sub VerticalBraTop()
        Dim Sb As Point2d
        Dim Sv As Point2d
        Try
            GetContourPoints(DartPoint, CTContour, CBContour, CBraTop, CBraBot, LContour, RContour, BLContour, BRContour, STContour, SBContour, SideseamInt, TopAngle, BotAngle, CfAngle)
            GetChest(FChest, BChest)

            SideDist = Math.Abs(-(gdBodyWidth - (BChest - 0.5)) - STContour.X)
            Sb.X = STContour.X - SideDist
            Sb.Y = STContour.Y
            Sv.X = SBContour.X - SideDist
            Sv.Y = SBContour.Y
            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)
            dpP1.X = RContour.X + 0.25
            dpP1.Y = RContour.Y
            AddLineBP(CBraTop, RContour)
            LegLength = LINELENGTH(DartPoint, CBraBot)
            ' CBraBot and BRContour are swung by -CfAngle about DartPoint, overwriting the fields.
            ' CBraTop and RContour stay where they are.
            LinePt(DartPoint, CBraBot, LegLength, -CfAngle, CBraBot)
            ' The centre-front edge is an arc from CBraTop through CTContour to the rotated
            ' CBraBot.
            AddArcBP(CBraTop, CTContour, CBraBot)
            LegLength = LINELENGTH(DartPoint, BRContour)
            LinePt(DartPoint, BRContour, LegLength, -CfAngle, BRContour)
            dpP1.X = BRContour.X + 0.25
            dpP1.Y = BRContour.Y
            AddLineBP(CBraBot, BRContour)
            ' The inner edge of the front piece bows 0.25 to the left of DartPoint. The side piece
            ' below bows 0.25 to the right, giving mirrored seams.
            dpP1.X = DartPoint.X - 0.25
            dpP1.Y = DartPoint.Y
            AddArcBP(RContour, dpP1, BRContour)
            gActiveCAD.SetLayer(-1, 104)
            gActiveCAD.SetColor(-1, colUBack)
            dpP1.X = LContour.X - 0.25
            dpP1.Y = LContour.Y
            ' Unlike HorizontalBraTop, the side piece uses STContour and SBContour unrotated.
            AddLineBP(LContour, STContour)
            AddLineBP(STContour, SBContour)
            dpP1.X = BLContour.X - 0.25
            dpP1.Y = BLContour.Y
            AddLineBP(SBContour, BLContour)
            dpP1.X = DartPoint.X + 0.25
            dpP1.Y = DartPoint.Y
            AddArcBP(LContour, dpP1, BLContour)
            gActiveCAD.SetLayer(-1, 132)
            gActiveCAD.SetColor(-1, colYBack)
            ' Layer 132 gets the same back band shape as in HorizontalBraTop, but no lengths are
            ' stored and no DOGS are drawn.
            dpP0.X = -(gdBodyWidth - 0.75)
            dpP0.Y = Sv.Y + 1
            dpP1.X = -(gdBodyWidth - 0.75)
            dpP1.Y = Sv.Y
            AddLineBP(dpP0, dpP1)
            dpP0.X = -(gdBodyWidth - 0.75)
            dpP0.Y = Sv.Y
            AddLineBP(Sv, dpP1)
            dpP0.X = -(gdBodyWidth - 0.75)
            dpP0.Y = Sv.Y + 1
            dpP1.X = -(gdBodyWidth - 1)
            dpP1.Y = Sv.Y + 1
            AddArcBP(dpP0, dpP1, Sb)
            AddLineBP(Sb, Sv)
            If udtSetting.SeamAll > 0 Then AddSeams(100, colUFront, True)
            If udtSetting.SeamAll > 0 Then AddSeams(104, colUBack, True)
            If udtSetting.SeamAll > 0 Then AddSeams(132, colYBack, True)
            dpP0.X = 3
            dpP0.Y = 0
            SeparatePieces(100, dpP0)
            dpP0.X = -2
            dpP0.Y = 0
            SeparatePieces(132, dpP0)
        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try
    End Sub
    Friend Sub GatheredBraTop()
        Dim Sv As Point2d
        Dim Sb As Point2d
        Try
            BustCupAdjustment(BustAdj)
            GetChest(FChest, BChest)
            ' With BustPoint 7, Cf 14, BustDepth 9 and BustAdj 0.5, DartPoint is (-3.5, 8.25).
            DartPoint.X = -(udtMeas.BustPoint / 2)
            DartPoint.Y = udtMeas.Cf + 2.75 - udtMeas.BustDepth + BustAdj
            ' Sv sits level with DartPoint. Sb is 3 lower and 0.25 further out: with gdBodyWidth
            ' 10 and BChest 4.5, Sv.X is -6 and Sb.X is -6.25.
            Sv.X = -(gdBodyWidth - (BChest - 0.5))
            Sv.Y = DartPoint.Y
            Sb.X = -(gdBodyWidth - (BChest - 0.75))
            Sb.Y = DartPoint.Y - 3
            CalcBodiceSideBustDart(WaistLeft, WaistRight, SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt, WaistDartCenter, WaistDartPt)
            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)
            dpP0.X = 0
            ' The centre-front line spans BustRadius + 1 each side of DartPoint, lengthened by
            ' SeamAll at both ends.
            dpP0.Y = DartPoint.Y - (udtMeas.BustRadius + 1) - udtSetting.SeamAll
            dpP1.X = 0
            dpP1.Y = DartPoint.Y + (udtMeas.BustRadius + 1) + udtSetting.SeamAll
            DrawCF(dpP0, dpP1)
            ' The mirror-line data is only set when Last succeeds in giving back a handle for the
            ' line just drawn.
            bReturnVal = gActiveCAD.Last(glEHandle0)
            If bReturnVal Then SetMirrorLineXData(glEHandle0)
            ' The top and bottom edges are matching arcs from FArmDepth.X + 0.5 to the centre
            ' front. Each ends at the height where the centre-front line stands before seam
            ' allowance is added.
            dpP0.X = FArmDepth.X + 0.5
            dpP0.Y = DartPoint.Y + (udtMeas.BustRadius + 0.25)
            dpP1.X = -0.25
            dpP1.Y = DartPoint.Y + (udtMeas.BustRadius + 1)
            dpP2.X = 0
            dpP2.Y = DartPoint.Y + (udtMeas.BustRadius + 1)
            AddArcBP(dpP0, dpP1, dpP2)
            dpP0.X = FArmDepth.X + 0.5
            dpP0.Y = DartPoint.Y - (udtMeas.BustRadius + 0.25)
            dpP1.X = -0.25
            dpP1.Y = DartPoint.Y - (udtMeas.BustRadius + 1)
            dpP2.X = 0
            dpP2.Y = DartPoint.Y - (udtMeas.BustRadius + 1)
            AddArcBP(dpP0, dpP1, dpP2)
            ' This side arc closes the two edge arcs. Its middle point sits at DartPoint.Y -
            ' BustRadius rather than level with DartPoint, so the curve is not symmetric.
            dpP0.X = FArmDepth.X + 0.5
            dpP0.Y = DartPoint.Y + (udtMeas.BustRadius + 0.25)
            dpP1.X = FArmDepth.X + 0.4
            dpP1.Y = DartPoint.Y - udtMeas.BustRadius
            dpP2.X = FArmDepth.X + 0.5
            dpP2.Y = DartPoint.Y - (udtMeas.BustRadius + 0.25)
            AddArcBP(dpP0, dpP1, dpP2)
            dpP0.X = FArmDepth.X + 1
            dpP0.Y = DartPoint.Y - 2
            dpP1.X = -1
            dpP1.Y = DartPoint.Y - 2
            DrawDOGS(dpP0, dpP1)
            gActiveCAD.SetLayer(-1, 104)
            gActiveCAD.SetColor(-1, colUBack)
            ' The back band is drawn like the other variants but is 1.75 tall and built up from
            ' Sb. Its bottom is stored in gdBLBottomBand and its top arc in gdBLTopBand.
            dpP0.X = -(gdBodyWidth - 0.75)
            dpP0.Y = Sb.Y + 1.75
            dpP1.X = -(gdBodyWidth - 0.75)
            dpP1.Y = Sb.Y
            AddLineBP(dpP0, dpP1)
            dpP0.X = -(gdBodyWidth - 0.75)
            dpP0.Y = Sb.Y
            AddLineBP(Sb, dpP1)
            gdBLBottomBand = LINELENGTH(Sb, dpP1)
            dpP0.X = -(gdBodyWidth - 0.75)
            dpP0.Y = Sb.Y + 1.75
            dpP1.X = -(gdBodyWidth - 1)
            dpP1.Y = Sb.Y + 1.75
            AddArcBP(dpP0, dpP1, Sv)
            gdBLTopBand = LENGTHOFARC(dpP0, dpP1, Sv)
            AddLineBP(Sv, Sb)
            dpP0.X = -(gdBodyWidth - 2)
            dpP0.Y = Sb.Y + 0.5
            dpP1.X = Sb.X - 1
            dpP1.Y = Sb.Y + 0.5
            DrawDOGS(dpP0, dpP1)
            dpP0.X = -4
            dpP0.Y = FArmDepth.Y
            gsPieceName = "Front"
            DrawStyleText(dpP0, 100)
            dpP0.X = -(gdBodyWidth - 2)
            dpP0.Y = Sb.Y + 0.5
            gsPieceName = "Back"
            DrawText(dpP0, 104)
            If udtSetting.SeamAll > 0 Then AddSeams(100, colUFront, True)
            If udtSetting.SeamAll > 0 Then AddSeams(104, colUBack, True)
            dpP0.X = -4
            dpP0.Y = 0
            SeparatePieces(104, dpP0)
            ' The straps start 4 above the bust radius.
            Straps(DartPoint.Y + (udtMeas.BustRadius + 4), 25)
            RectangleTemplate(3, 1, "Loop", 129, colFacingFront)
        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try
    End Sub
End Module
