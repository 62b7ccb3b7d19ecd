''' <summary>
''' Draws the four princess-seam sheath bodice patterns: a front and a back for a seam running into
''' the armhole, and a front and a back for a seam running into the shoulder. Each procedure first
''' loads finished lengths, chest, waist and hip widths and dart points into the module-level fields
''' through shared helpers. It then derives the waist dart legs and armhole points, and draws the
''' centre piece on one layer. After a GetLayer switch it draws the side piece. Finally it labels
''' pieces 100/102 or 104/105, optionally adds seams, and moves the side piece (and on the back, the
''' back piece) apart with SeparatePieces.
''' </summary>
Module modDecoPrincess
    ''' <summary>
    ''' Scratch points and lengths shared by all four procedures; every call overwrites them, but a
    ''' value set only on one branch (such as the side finished lengths) keeps whatever an earlier
    ''' call left.
    ''' </summary>
    Private SideFrontFinLength As Double
    Private SideBackFinLength As Double
    Private BLDartPoint As Point2d
    Private FUDartPoint As Point2d
    Private BArmDepth As Point2d
    Private BackFinLength As Double
    Private FLDartPoint As Point2d
    Private BUDartPoint As Point2d
    Private UarmMid As Point2d
    Private ArmscyeTop As Point2d
    Private BNeckPt As Point2d
    Private SideDartAngle As Double
    Private FArmDepth As Point2d
    Private ArmscyeBottom As Point2d
    Private ShoulderLeft As Point2d
    Private ShoulderRight As Point2d
    Private NeckPt As Point2d
    Private ShoulderPt As Point2d
    Private WaistRightDart As Point2d
    Private WaistLeftDart As Point2d
    Private LArmMid As Point2d
    Private SideTop As Point2d
    Private SideBottom As Point2d
    Private BSideWaist As Point2d
    Private SideDartCenter As Point2d
    Private SideDartPt As Point2d
    Private FWDart As Double
    Private FHip As Double
    Private BHip As Double
    Private dpP0 As Point2d
    Private dpP1 As Point2d
    Private FChest As Double
    Private Depth As Double
    Private BChest As Double
    Private FWaist As Double
    Private FSideWaist As Point2d
    Private LegLength As Double
    Private P0 As Point2d
    Private P1 As Point2d
    Private P2 As Point2d
    Private FrontFinLength As Double
    Private BWDart As Double
    Private BustAdj As Double
    Private BWaist As Double
    Private iLayerNum As Integer
    Private colLayerColor As Color

    ''' <summary>
    ''' Front with the princess line running from the armhole through the bust point to the waist
    ''' dart; the side bust dart is closed by turning the lower armhole points about the bust point.
    ''' </summary>
    Friend Sub SheathFlapperArmscyePrincessFront()
        Try
            Call GetLayer(iLayerNum, colLayerColor, 1)

            ' ULength 4 needs only dress waist lengths; any other value also fills the side-front
            ' and side-back finished lengths.
            Select Case udtStyle.ULength
                Case 4
                    Call GetDressWaistLength(FrontFinLength, BackFinLength)
                Case Else
                    Call GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength)
            End Select

            Call BustCupAdjustment(BustAdj)
            Call GetFrontDartPoint(FUDartPoint, FLDartPoint)
            Call GetChest(FChest, BChest)
            Call GetWaist(FWaist, BWaist)
            Call GetHip(FHip, BHip)

            Call GetFrontDartPoint(FUDartPoint, FLDartPoint)

            FWDart = GetFrontDartWidth(FWaist, FHip)

            ' Two thirds of the Cf measurement, e.g. Cf 15 gives 10.
            Depth = udtMeas.Cf / 3 * 2

            Call CalcSheathSideBustDart(SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt)

            ' Opening of the side bust dart, measured from the bust dart point to the two side
            ' dart ends; the LinePt calls below turn points by this angle.
            SideDartAngle = CalcAngle(FUDartPoint, SideTop, SideBottom)

            ' Raised only after CalcSheathSideBustDart has used the unadjusted depth; e.g. BustAdj
            ' 0.25 lifts the armhole depth point by 0.5.
            FArmDepth.Y = FArmDepth.Y + BustAdj * 2

            ' Waist dart legs sit half the dart width either side of the bust point on the waist
            ' line (Y = 0); e.g. X 4 and width 1.5 give legs at 4.75 and 3.25.
            WaistRightDart.X = FUDartPoint.X + FWDart / 2
            WaistRightDart.Y = 0#

            WaistLeftDart.X = FUDartPoint.X - FWDart / 2
            WaistLeftDart.Y = 0#

            ' With WaistFit 2 the side waist sits directly below the armhole depth point, so the
            ' side seam is straight down.
            If udtStyle.WaistFit = 2 Then FSideWaist.X = FArmDepth.X

            Call DrawNecklineFront(SideDartAngle, FrontFinLength, BustAdj, 100, colUFront)

            Call CalcFrontShoulderPt(NeckPt, ShoulderPt)
            Call CalcFrontArmhole(FArmDepth, UarmMid, ArmscyeTop, LArmMid, ArmscyeBottom)

            LegLength = LINELENGTH(NeckPt, ShoulderPt)
            ' The seam meets the shoulder at its midpoint shifted by ShoulderDartPos; e.g.
            ' shoulder 5 and position 0.25 put ShoulderRight 2.75 from the neck point.
            LegLength = LegLength / 2 + udtSetting.ShoulderDartPos
            Call Locate(NeckPt, ShoulderPt, LegLength, ShoulderRight)

            ' Each LinePt keeps the point's distance from the bust point and turns it by the dart
            ' angle, closing the side dart. The turned armhole-top point becomes ArmscyeBottom,
            ' the matching point on the side front, while ArmscyeTop stays on the front piece.
            LegLength = LINELENGTH(FUDartPoint, ArmscyeTop)
            Call LinePt(FUDartPoint, ArmscyeTop, LegLength, SideDartAngle, ArmscyeBottom)

            LegLength = LINELENGTH(FUDartPoint, LArmMid)
            Call LinePt(FUDartPoint, LArmMid, LegLength, SideDartAngle, LArmMid)

            LegLength = LINELENGTH(FUDartPoint, FArmDepth)
            Call LinePt(FUDartPoint, FArmDepth, LegLength, SideDartAngle, FArmDepth)

            Call DrawFrontShoulderLine(NeckPt, ShoulderPt, ShoulderRight, ShoulderLeft)
            Call DrawBustPt()

            Call DrawUpperFrontArmhole(NeckPt, ShoulderPt, UarmMid, ArmscyeTop)

            ' Front piece's princess seam: armhole point to bust point, then down to the right
            ' waist dart leg.
            Call AddLineBP(ArmscyeTop, FUDartPoint)
            Call AddLineBP(FUDartPoint, WaistRightDart)

            ' The notch mark runs 0.25 outward from the dart leg along the waist.
            dpP1.X = WaistRightDart.X + 0.25
            dpP1.Y = WaistRightDart.Y

            Call DrawNotch(WaistRightDart, dpP1)

            ' Match marks 2 from the bust point on each leg; the side front gets marks at the same
            ' distance so the two seams line up.
            Call Locate(FUDartPoint, ArmscyeTop, 2, P0)
            Call Locate(FUDartPoint, WaistRightDart, 2, P1)
            Call FilledRectangleMarking(P0)
            Call FilledRectangleMarking(P1)

            ' Lines drawn from here on go to the layer used for the side front.
            Call GetLayer(iLayerNum, colLayerColor, 7)

            Call DrawLowerFrontArmhole(ArmscyeBottom, FArmDepth, LArmMid)

            Call Locate(FUDartPoint, ArmscyeBottom, 2, P0)
            Call Locate(FUDartPoint, WaistLeftDart, 2, P1)
            ' P2, at 1.75 along the waist leg, is the middle point of the arc P0–P2–P1. The arc
            ' rounds the side front seam over the bust instead of meeting at the bust point;
            ' straight lines run from the armhole and the waist leg up to P0 and P1.
            Call Locate(FUDartPoint, WaistLeftDart, 1.75, P2)

            Call AddLineBP(ArmscyeBottom, P0)
            Call AddLineBP(WaistLeftDart, P1)

            dpP1.X = WaistLeftDart.X - 0.25
            dpP1.Y = WaistLeftDart.Y

            Call DrawNotch(WaistLeftDart, dpP1)

            Call AddArcBP(P0, P2, P1)
            Call FilledRectangleMarking(P0)
            Call FilledRectangleMarking(P1)

            Call DrawSheathFrontSideseam(FArmDepth, SideTop, SideBottom, FSideWaist)

            ' Grainline for the side front, 1 inside the side waist, from armhole depth down to
            ' the lower dart point's height.
            dpP0.X = FSideWaist.X + 1
            dpP0.Y = FArmDepth.Y

            dpP1.X = dpP0.X
            dpP1.Y = FLDartPoint.Y

            Call DrawGrainline(dpP0, dpP1)

            ' Extra torso darts only when the style asks for them.
            If udtStyle.NumFTorsoDarts > 0 Then Call SheathFrontWaistDarts()

            ' Skirt portion below the waist, built from the same dart legs, side waist and hip
            ' width.
            Call DrawCollectionsSheathPrincessFrontSkirt(FUDartPoint, WaistRightDart, WaistLeftDart, FSideWaist, FHip)

            dpP0.X = ShoulderRight.X + 2
            dpP0.Y = FArmDepth.Y - 1
            ' gsPieceName is read by the text call that follows, so it is set just before each
            ' one.
            gsPieceName = "Front"
            Call DrawStyleText(dpP0, 100)

            dpP0.X = FArmDepth.X + 4
            dpP0.Y = FArmDepth.Y - 1
            gsPieceName = "Side Front"
            Call DrawText(dpP0, 102)

            ' Seam allowances are added to each piece separately and only when SeamAll is above
            ' zero.
            If udtSetting.SeamAll > 0 Then Call AddSeams(100, colUFront, True)
            If udtSetting.SeamAll > 0 Then Call AddSeams(102, colUSFront, True)

            ' Only the side front (102) is moved by the offset; the front stays where it was
            ' drawn.
            Call GetSeparatePiecesFrontOffset(dpP0)
            Call SeparatePieces(102, dpP0)

        Catch ex As Exception
            ' Any exception stops drawing at that step, leaving what was already added, and is
            ' reported under this method's name.
            Call GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Back with armhole princess line; unlike the fronts it has no error handler, so exceptions
    ''' reach the caller.
    ''' </summary>
    Friend Sub SheathFlapperArmscyePrincessBack()
        Call GetLayer(iLayerNum, colLayerColor, 2)

        Dim dLen As Double

        Select Case udtStyle.ULength
            Case 4
                Call GetDressWaistLength(FrontFinLength, BackFinLength)
            Case Else
                Call GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength)
        End Select

        Call GetBackDartPoint(BUDartPoint, BLDartPoint)
        Call GetChest(FChest, BChest)
        Call GetWaist(FWaist, BWaist)
        Call GetHip(FHip, BHip)

        BWDart = GetBackDartWidth(BWaist, BHip)

        Depth = udtMeas.Cf / 3 * 2

        ' The back is drawn to the left of the origin; e.g. body width 10 and back chest 9 give X
        ' = -1.
        BArmDepth.X = -(gdBodyWidth - BChest)
        BArmDepth.Y = Depth

        ' Side waist uses the back hip less 0.75; e.g. hip 9.5 and body width 10 give X = -1.25.
        BSideWaist.X = -(gdBodyWidth - (BHip - 0.75))
        BSideWaist.Y = 0#

        WaistLeftDart.X = BUDartPoint.X - BWDart / 2
        WaistLeftDart.Y = 0#

        WaistRightDart.X = BUDartPoint.X + BWDart / 2
        WaistRightDart.Y = 0#

        Call DrawNecklineBack(BackFinLength, 104, colUBack)

        ' Reselects layer 2 after the neckline drawing, so the lines that follow go to the back
        ' piece's layer.
        Call GetLayer(iLayerNum, colLayerColor, 2)

        ShoulderPt.X = gdpBShldPt.X
        ShoulderPt.Y = gdpBShldPt.Y
        NeckPt.X = gdpBNeckPt.X
        NeckPt.Y = gdpBNeckPt.Y

        Call CalcBackArmDepth(gdFSideseamLength, BSideWaist, BArmDepth)

        ' Replaces the X that CalcBackArmDepth left with the back chest plus 0.25; e.g. 10 and 9
        ' give -0.75.
        BArmDepth.X = -(gdBodyWidth - (BChest + 0.25))

        Call CalcBackArmhole(ShoulderPt, BArmDepth, UarmMid, ArmscyeTop, LArmMid, ArmscyeBottom)

        Call CalcBackArmscyePrincessDarts(ArmscyeTop)
        Call DrawBackShoulderLine(NeckPt, ShoulderPt)

        ' And binds tighter than Or, so marks appear for dart shape 2 with four darts, or for
        ' garment type 4. Ease marks sit 0.5 in from each end of the shoulder.
        If udtStyle.FDartShape = 2 And udtStyle.FDarts = 4 Or giGarmentType = 4 Then
            Call Locate(NeckPt, ShoulderPt, 0.5, P1)
            Call FilledEaseCircleMarking(P1)
            Call Locate(ShoulderPt, NeckPt, 0.5, P1)
            Call FilledEaseCircleMarking(P1)
        End If

        ' Control point 0.1 right and 0.25 above the dart point gives the seam arcs their curve.
        dpP1.X = BUDartPoint.X + 0.1
        dpP1.Y = BUDartPoint.Y + 0.25
        ' Both armhole seam points are moved along their arcs so each seam has the average length;
        ' e.g. arcs of 6 and 5 become 5.5 each, so the back and side back seams match.
        LegLength = LENGTHOFARC(ArmscyeTop, dpP1, BUDartPoint)
        dLen = LENGTHOFARC(ArmscyeBottom, dpP1, BUDartPoint)

        Call LocatePtArc(BUDartPoint, dpP1, ArmscyeTop, LegLength - (LegLength - dLen) / 2, ArmscyeTop)
        Call LocatePtArc(BUDartPoint, dpP1, ArmscyeBottom, LegLength - (LegLength - dLen) / 2, ArmscyeBottom)

        Call DrawUpperBackArmhole(ShoulderPt, UarmMid, ArmscyeTop)
        Call AddArcBP(ArmscyeTop, dpP1, BUDartPoint)
        ' Back piece's seam continues from the dart point down to the left waist dart leg, with
        ' its notch 0.25 outward.
        Call AddLineBP(BUDartPoint, WaistLeftDart)
        Call FilledCircleMarking(BUDartPoint)

        dpP0.X = WaistLeftDart.X - 0.25
        dpP0.Y = WaistLeftDart.Y

        Call DrawNotch(WaistLeftDart, dpP0)

        ' Lines drawn from here on go to the layer used for the side back.
        Call GetLayer(iLayerNum, colLayerColor, 8)

        Call DrawLowerBackArmhole(ArmscyeBottom, BArmDepth, LArmMid)

        dpP1.X = BUDartPoint.X + 0.1
        dpP1.Y = BUDartPoint.Y + 0.25
        Call AddArcBP(ArmscyeBottom, dpP1, BUDartPoint)
        Call AddLineBP(BUDartPoint, WaistRightDart)
        Call FilledCircleMarking(BUDartPoint)

        dpP0.X = WaistRightDart.X + 0.25
        dpP0.Y = WaistRightDart.Y

        Call DrawNotch(WaistRightDart, dpP0)

        ' Side seam runs from the armhole depth point to the side waist fixed above.
        Call DrawSheathBackSideseam(BArmDepth, BSideWaist)

        ' Grainline for the side back, 2 left of the armhole depth point, down to the lower dart
        ' point's height.
        dpP0.X = BArmDepth.X - 2
        dpP0.Y = BArmDepth.Y

        dpP1.X = dpP0.X
        dpP1.Y = BLDartPoint.Y

        Call DrawGrainline(dpP0, dpP1)

        Call DrawCollectionsSheathPrincessBackSkirt(BLDartPoint, WaistRightDart, WaistLeftDart, BSideWaist, BHip)

        ' Back label placed 1 in from the left body-width edge at armhole depth.
        dpP0.X = -(gdBodyWidth - 1)
        dpP0.Y = Depth
        gsPieceName = "Back"
        Call DrawText(dpP0, 104)

        dpP0.X = BUDartPoint.X + 2
        dpP0.Y = BUDartPoint.Y + 1
        gsPieceName = "Side Back"
        Call DrawText(dpP0, 105)

        If udtSetting.SeamAll > 0 Then Call AddSeams(104, colUBack, True)
        If udtSetting.SeamAll > 0 Then Call AddSeams(105, colUSBack, True)

        ' The side back is moved first and its X offset is kept in gdSideBackXOffset. The back is
        ' then moved 7 further left with no vertical shift, and that offset is kept in
        ' gdBackXOffset; e.g. -5 gives -12.
        Call GetSeparatePiecesBackOffset(dpP0)
        Call SeparatePieces(105, dpP0) 'seperate side back
        gdSideBackXOffset = dpP0.X
        dpP0.X = dpP0.X - 7
        dpP0.Y = 0#
        Call SeparatePieces(104, dpP0) 'seperate back
        gdBackXOffset = dpP0.X

    End Sub

    ''' <summary>
    ''' Front with the princess line running from the shoulder through the bust point to the waist
    ''' dart; the whole armhole and the outer shoulder move to the side front.
    ''' </summary>
    Friend Sub SheathFlapperShoulderPrincessFront()
        Try
            Call GetLayer(iLayerNum, colLayerColor, 1)

            Select Case udtStyle.ULength
                Case 4
                    Call GetDressWaistLength(FrontFinLength, BackFinLength)
                Case Else
                    Call GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength)
            End Select

            Call BustCupAdjustment(BustAdj)
            Call GetFrontDartPoint(FUDartPoint, FLDartPoint)
            Call GetChest(FChest, BChest)
            Call GetWaist(FWaist, BWaist)
            Call GetHip(FHip, BHip)

            FWDart = GetFrontDartWidth(FWaist, FHip)

            Depth = udtMeas.Cf / 3 * 2

            Call CalcSheathSideBustDart(SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt)

            SideDartAngle = CalcAngle(FUDartPoint, SideTop, SideBottom)

            FArmDepth.Y = FArmDepth.Y + BustAdj * 2

            WaistRightDart.X = FUDartPoint.X + FWDart / 2
            WaistRightDart.Y = 0

            WaistLeftDart.X = FUDartPoint.X - FWDart / 2
            WaistLeftDart.Y = 0

            If udtStyle.WaistFit = 2 Then FSideWaist.X = FArmDepth.X

            Call DrawNecklineFront(SideDartAngle, FrontFinLength, BustAdj, 100, colUFront)

            ' Reselects layer 1 after the neckline drawing for the front piece's lines.
            Call GetLayer(iLayerNum, colLayerColor, 1)

            Call CalcFrontShoulderPt(NeckPt, ShoulderPt)
            Call CalcFrontArmhole(FArmDepth, UarmMid, ArmscyeTop, LArmMid, ArmscyeBottom)

            LegLength = LINELENGTH(NeckPt, ShoulderPt)
            LegLength = LegLength / 2 + udtSetting.ShoulderDartPos
            Call Locate(NeckPt, ShoulderPt, LegLength, ShoulderRight)

            LegLength = LINELENGTH(FUDartPoint, ArmscyeTop)
            Call LinePt(FUDartPoint, ArmscyeTop, LegLength, SideDartAngle, ArmscyeBottom)

            LegLength = LINELENGTH(FUDartPoint, LArmMid)
            Call LinePt(FUDartPoint, LArmMid, LegLength, SideDartAngle, LArmMid)

            LegLength = LINELENGTH(FUDartPoint, FArmDepth)
            Call LinePt(FUDartPoint, FArmDepth, LegLength, SideDartAngle, FArmDepth)

            ' The turned armhole-top point replaces ArmscyeTop, so both upper and lower armhole
            ' are drawn on the side front.
            ArmscyeTop.X = ArmscyeBottom.X
            ArmscyeTop.Y = ArmscyeBottom.Y

            LegLength = LINELENGTH(FUDartPoint, UarmMid)
            Call LinePt(FUDartPoint, UarmMid, LegLength, SideDartAngle, UarmMid)

            ' Shoulder point and the seam's shoulder point are turned by the dart angle too; the
            ' turned seam point becomes ShoulderLeft, the side front's end of the seam.
            LegLength = LINELENGTH(FUDartPoint, ShoulderPt)
            Call LinePt(FUDartPoint, ShoulderPt, LegLength, SideDartAngle, ShoulderPt)

            LegLength = LINELENGTH(FUDartPoint, ShoulderRight)
            Call LinePt(FUDartPoint, ShoulderRight, LegLength, SideDartAngle, ShoulderLeft)

            ' Front piece's shoulder stops at the seam point; the side front gets ShoulderLeft to
            ' ShoulderPt below.
            Call AddLineBP(NeckPt, ShoulderRight)

            Call DrawBustPt()
            Call AddLineBP(ShoulderRight, FUDartPoint)
            Call AddLineBP(FUDartPoint, WaistRightDart)

            dpP1.X = WaistRightDart.X + 0.25
            dpP1.Y = WaistRightDart.Y

            Call DrawNotch(WaistRightDart, dpP1)

            Call Locate(FUDartPoint, ShoulderRight, 2, P0)
            Call Locate(FUDartPoint, WaistRightDart, 2, P1)
            Call FilledRectangleMarking(P0)
            Call FilledRectangleMarking(P1)

            Call GetLayer(iLayerNum, colLayerColor, 7)
            Call AddLineBP(ShoulderLeft, ShoulderPt)

            ' ArmholeType 3 draws the armhole in one call; other types draw the upper and lower
            ' halves separately.
            Select Case udtStyle.ArmholeType
                Case 3
                    Call DrawFrontArmhole(NeckPt, ShoulderPt, FChest, FArmDepth, UarmMid, ArmscyeTop, ArmscyeBottom, LArmMid)
                Case Else
                    Call DrawUpperFrontArmhole(NeckPt, ShoulderPt, UarmMid, ArmscyeTop)
                    Call DrawLowerFrontArmhole(ArmscyeBottom, FArmDepth, LArmMid)
            End Select

            ' Match marks and the rounded bust arc mirror the armhole version, measured from
            ' ShoulderLeft instead of the armhole.
            Call Locate(FUDartPoint, ShoulderLeft, 2, P0)
            Call Locate(FUDartPoint, WaistLeftDart, 2, P1)
            Call Locate(FUDartPoint, WaistLeftDart, 1.75, P2)

            Call AddLineBP(ShoulderLeft, P0)
            Call AddLineBP(WaistLeftDart, P1)

            dpP1.X = WaistLeftDart.X - 0.25
            dpP1.Y = WaistLeftDart.Y

            Call DrawNotch(WaistLeftDart, dpP1)

            Call AddArcBP(P0, P2, P1)
            Call FilledRectangleMarking(P0)
            Call FilledRectangleMarking(P1)

            Call DrawSheathFrontSideseam(FArmDepth, SideTop, SideBottom, FSideWaist)

            ' Grainline sits 2 inside the side waist here.
            dpP0.X = FSideWaist.X + 2
            dpP0.Y = FArmDepth.Y

            dpP1.X = dpP0.X
            dpP1.Y = FLDartPoint.Y

            Call DrawGrainline(dpP0, dpP1)
            Call DrawCollectionsSheathPrincessFrontSkirt(FUDartPoint, WaistRightDart, WaistLeftDart, FSideWaist, FHip)

            dpP0.X = ShoulderRight.X + 2
            dpP0.Y = FArmDepth.Y - 1
            gsPieceName = "Front"
            Call DrawStyleText(dpP0, 100)

            dpP0.X = FArmDepth.X + 4
            dpP0.Y = FArmDepth.Y - 1
            gsPieceName = "Side Front"
            Call DrawText(dpP0, 102)

            If udtSetting.SeamAll > 0 Then Call AddSeams(100, colUFront, True)
            If udtSetting.SeamAll > 0 Then Call AddSeams(102, colUSFront, True)

            Call GetSeparatePiecesFrontOffset(dpP0)
            Call SeparatePieces(102, dpP0)

        Catch ex As Exception
            Call GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Back with shoulder princess line. CalcBackShoulderDarts supplies the shared shoulder dart
    ''' points, and both seams meet at gdpBShoulderDtPt, then curve to the back dart point.
    ''' </summary>
    Friend Sub SheathFlapperShoulderPrincessBack()
        Call GetLayer(iLayerNum, colLayerColor, 2)

        Select Case udtStyle.ULength
            Case 4
                Call GetDressWaistLength(FrontFinLength, BackFinLength)
            Case Else
                Call GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength)
        End Select

        Call GetBackDartPoint(BUDartPoint, BLDartPoint)
        Call GetChest(FChest, BChest)
        Call GetWaist(FWaist, BWaist)
        Call GetHip(FHip, BHip)

        BWDart = GetBackDartWidth(BWaist, BHip)

        Depth = udtMeas.Cf / 3 * 2

        BArmDepth.X = -(gdBodyWidth - BChest)
        BArmDepth.Y = Depth

        BSideWaist.X = -(gdBodyWidth - (BHip - 0.75))
        BSideWaist.Y = 0

        WaistLeftDart.X = BUDartPoint.X - BWDart / 2
        WaistLeftDart.Y = 0

        WaistRightDart.X = BUDartPoint.X + BWDart / 2
        WaistRightDart.Y = 0

        Call DrawNecklineBack(BackFinLength, 104, colUBack)

        Call GetLayer(iLayerNum, colLayerColor, 2)

        Call CalcBackArmDepth(gdFSideseamLength, BSideWaist, BArmDepth)
        Call CalcBackShoulderDarts()

        ShoulderPt.X = gdpBShldPt.X
        ShoulderPt.Y = gdpBShldPt.Y
        ' Neck point kept in BNeckPt for this version; the back piece's shoulder runs from it to
        ' the left shoulder dart point.
        BNeckPt.X = gdpBNeckPt.X
        BNeckPt.Y = gdpBNeckPt.Y

        Call CalcBackArmhole(ShoulderPt, BArmDepth, UarmMid, ArmscyeTop, LArmMid, ArmscyeBottom)

        Call AddLineBP(BNeckPt, gdpLeftBackDt)

        ' Ease mark 0.5 from the neck on the back piece; the side back gets its own mark 0.5 from
        ' the shoulder point below.
        If udtStyle.FDartShape = 2 And udtStyle.FDarts = 4 Or giGarmentType = 4 Then
            Call Locate(BNeckPt, gdpLeftBackDt, 0.5, P1)
            Call FilledEaseCircleMarking(P1)
        End If

        Call AddLineBP(gdpBShoulderDtPt, gdpLeftBackDt)
        Call AddLineBP(BUDartPoint, WaistLeftDart)

        dpP1.X = BUDartPoint.X
        dpP1.Y = BUDartPoint.Y + 0.25

        ' Both back pieces share this arc from the shoulder dart point to the dart point, with the
        ' control point 0.25 straight above the dart point.
        Call AddArcBP(gdpBShoulderDtPt, dpP1, BUDartPoint)
        Call FilledCircleMarking(BUDartPoint)

        dpP0.X = WaistLeftDart.X - 0.25
        dpP0.Y = WaistLeftDart.Y
        Call DrawNotch(WaistLeftDart, dpP0)

        ' Lines drawn from here on go to the side back's layer.
        Call GetLayer(iLayerNum, colLayerColor, 8)

        Call AddLineBP(gdpBShoulderDtPt, gdpRightBackDt)
        Call AddLineBP(ShoulderPt, gdpRightBackDt)

        If udtStyle.FDartShape = 2 And udtStyle.FDarts = 4 Or giGarmentType = 4 Then
            Call Locate(ShoulderPt, gdpRightBackDt, 0.5, P0)
            Call FilledEaseCircleMarking(P0)
        End If

        Select Case udtStyle.ArmholeType
            Case 3
                Call DrawBackArmhole(BNeckPt, ShoulderPt, BArmDepth, UarmMid, ArmscyeTop, LArmMid)
            Case Else
                Call DrawUpperBackArmhole(ShoulderPt, UarmMid, ArmscyeTop)
                Call DrawLowerBackArmhole(ArmscyeTop, BArmDepth, LArmMid)
        End Select

        Call AddLineBP(BUDartPoint, WaistRightDart)
        dpP1.X = BUDartPoint.X
        dpP1.Y = BUDartPoint.Y + 0.25

        Call AddArcBP(gdpBShoulderDtPt, dpP1, BUDartPoint)
        Call FilledCircleMarking(BUDartPoint)

        dpP0.X = WaistRightDart.X + 0.25
        dpP0.Y = WaistRightDart.Y

        Call DrawNotch(WaistRightDart, dpP0)

        Call DrawSheathBackSideseam(BArmDepth, BSideWaist)

        ' Grainline 3 left of the armhole depth point.
        dpP0.X = BArmDepth.X - 3
        dpP0.Y = BArmDepth.Y

        dpP1.X = dpP0.X
        dpP1.Y = BLDartPoint.Y

        Call DrawGrainline(dpP0, dpP1)

        Call DrawCollectionsSheathPrincessBackSkirt(BLDartPoint, WaistRightDart, WaistLeftDart, BSideWaist, BHip)

        dpP0.X = -(gdBodyWidth - 1)
        dpP0.Y = Depth
        gsPieceName = "Back"
        Call DrawText(dpP0, 104)

        dpP0.X = BUDartPoint.X + 2
        dpP0.Y = BUDartPoint.Y + 1
        gsPieceName = "Side Back"
        Call DrawText(dpP0, 105)

        If udtSetting.SeamAll > 0 Then Call AddSeams(104, colUBack, True)
        If udtSetting.SeamAll > 0 Then Call AddSeams(105, colUSBack, True)

        ' Same separation as the armhole back: side back moved and its offset stored, then the
        ' back moved 7 further left.
        Call GetSeparatePiecesBackOffset(dpP0)
        Call SeparatePieces(105, dpP0) 'seperate side back
        gdSideBackXOffset = dpP0.X
        dpP0.X = dpP0.X - 7
        dpP0.Y = 0#
        Call SeparatePieces(104, dpP0) 'seperate back
        gdBackXOffset = dpP0.X

    End Sub

End Module
