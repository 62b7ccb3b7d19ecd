''' <summary>
''' Drafts the front and back pieces of princess-seam, panel, Victorian-bodice and off-shoulder
''' dresses. Each draft reads the measurement and style settings, works out dart, armhole, shoulder
''' and waist points on a grid where the waist lies at Y = 0, and draws lines and arcs with
''' AddLineBP and AddArcBP on numbered layers. It then adds seam allowance and moves the extra
''' layers apart with SeparatePieces. The methods pass working points to one another through the
''' module-level fields and through globals. For example, the fronts store gdFSideseamLength, and
''' the backs pass it to CalcBackArmDepth, so a front should be drafted before its back. Some fronts
''' call their back directly: DressPanelStyleFront runs DressPanelStyleBack, which runs
''' DressUnderarmPanel, BodiceVictorianFront runs BodiceVictorianBack, and the off-shoulder fronts
''' pick a back by udtStyle.BDarts.
''' </summary>
Module modDressSheathsPrincess
    ''' <summary>
    ''' NeckInt1 and NeckInt2 receive the two crossing points returned by the off-shoulder princess
    ''' neckline routines. Each off-shoulder princess draft ends one seam at NeckInt1 and the
    ''' matching seam of the other piece at NeckInt2, so the two edges meet the neckline at separate
    ''' points.
    ''' </summary>
    Dim NeckInt1 As Point2d
    Dim NeckInt2 As Point2d

    Dim BArmscyeTop As Point2d
    Dim BUDartPoint As Point2d
    Dim BLDartPoint As Point2d
    Dim FLDartPoint As Point2d
    Dim FUDartPoint As Point2d
    Dim BArmDepth As Point2d
    ''' <summary>
    ''' BackFinLength and FrontFinLength hold the Y of the lower finished edge. They are first
    ''' filled by GetDressWaistLength and then, depending on the draft, replaced by
    ''' GetEmpireFinLength, reduced by udtSetting.Blousing or set directly. Because the waist sits
    ''' at Y = 0, a value of 0 puts the hem on the waist line, and negative values lie below it.
    ''' </summary>
    Dim BackFinLength As Double
    Dim UarmMid As Point2d
    Dim ArmscyeTop As Point2d
    Dim ArmscyeBottom As Point2d
    Dim LArmMid As Point2d
    Dim FSideHip As Point2d
    ''' <summary>
    ''' In the panel-style drafts, XOffset and YOffset first hold the absolute X and Y gap between
    ''' the points where the vertical style line crosses the two side dart legs. DressUnderarmPanel
    ''' moves the side-panel armhole by that gap, then overwrites XOffset with the shift that
    ''' carries the back half of the panel onto the front half.
    ''' </summary>
    Dim XOffset As Double
    Dim YOffset As Double
    Dim BNeckPt As Point2d
    Dim MidFStyleline As Point2d
    Dim MidBStyleline As Point2d
    Dim MidSideTop As Point2d
    Dim MidSideBottom As Point2d
    ''' <summary>
    ''' dPanelAngle is the angle at MidSideBottom between the offset SideTop and SideBottom.
    ''' DressUnderarmPanel turns the side-panel armhole points by this angle.
    ''' </summary>
    Dim dPanelAngle As Double
    Dim SideDartAngle As Double
    Dim FArmDepth As Point2d
    Dim ShoulderLeft As Point2d
    Dim ShoulderRight As Point2d
    Dim NeckPt As Point2d
    Dim ShoulderPt As Point2d
    Dim WaistRightDart As Point2d
    Dim WaistLeftDart As Point2d
    Dim WaistDartAngle As Double
    Dim SideTop As Point2d
    Dim SideBottom As Point2d
    Dim BSideWaist As Point2d
    Dim SideTopLength As Double
    Dim SideBottomLength As Double
    Dim SideDartCenter As Point2d
    Dim SideDartPt As Point2d
    ''' <summary>
    ''' FWDart is the front waist dart width. DressPanelStyleFront sets it and DressUnderarmPanel
    ''' reads it after DressPanelStyleBack has run, so this chain depends on the module field
    ''' keeping its value between the calls.
    ''' </summary>
    Dim FWDart As Double
    Dim dpP0 As Point2d
    Dim dpP1 As Point2d
    Dim dpP2 As Point2d
    Dim Depth As Double
    Dim FChest As Double
    Dim BChest As Double
    Dim FWaist As Double
    Dim BWaist As Double
    Dim FHip As Double
    Dim BHip As Double
    Dim FSideWaist As Point2d
    Dim LegLength As Double
    Dim P0 As Point2d
    Dim P1 As Point2d
    Dim P2 As Point2d
    Dim FrontFinLength As Double
    Dim SideFUDartPoint As Point2d
    Dim SideBUDartPoint As Point2d
    Dim SideWaistRightDart As Point2d
    Dim SideWaistLeftDart As Point2d
    Dim Int1 As Point2d
    ''' <summary>
    ''' BWDart is the back waist dart width. Some drafts take it from GetBackDartWidth and others
    ''' from the hip-minus-waist formula. DressUnderarmPanel reuses the value left by
    ''' DressPanelStyleBack.
    ''' </summary>
    Dim BWDart As Double
    Dim BustAdj As Double
    Dim dAngle As Double

    ''' <summary>
    ''' Drafts a front with a princess seam running from the armhole through the bust point. The
    ''' front panel goes on layer 100 and the side front on layer 102. Every side-front point above
    ''' the bust is pivoted about the bust point by the side dart's angle, so the side dart opening
    ''' is taken up by the seam instead of being drawn.
    ''' </summary>
    Friend Sub DressArmscyePrincessFront()
        Try
            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)

            ' Measurements and style values are read in this order because CalcSheathSideBustDart
            ' and CalcEmpireFrontDarts below use the dart point, chest, waist and hip values that
            ' these calls fill in.
            Call GetDressWaistLength(FrontFinLength, BackFinLength)
            Call BustCupAdjustment(BustAdj)
            Call GetFrontDartPoint(FUDartPoint, FLDartPoint)
            Call GetChest(FChest, BChest)
            Call GetWaist(FWaist, BWaist)
            Call GetHip(FHip, BHip)
            Call CalcSheathSideBustDart(SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt)
            ' SideDartAngle is the opening of the side bust dart, measured at the bust point
            ' between the two dart legs SideTop and SideBottom. It is taken before FArmDepth is
            ' raised, so the bust adjustment does not change it.
            SideDartAngle = CalcAngle(FUDartPoint, SideTop, SideBottom)
            ' A bust-cup adjustment raises the underarm point by twice its value. For example, a
            ' BustAdj of 0.5 moves FArmDepth.Y up by 1.
            FArmDepth.Y += BustAdj * 2

            Depth = (udtMeas.Cf / 3) * 2
            Call CalcEmpireFrontDarts(SideBottom, FUDartPoint, FrontFinLength, FWaist, FHip, FSideWaist)
            ' CalcEmpireFrontDarts returns its dart legs in the globals gdpEmpireFRDart and
            ' gdpEmpireFLDart. They are copied here so that the markers and the waistline below
            ' use this draft's values.
            WaistRightDart.X = gdpEmpireFRDart.X
            WaistRightDart.Y = gdpEmpireFRDart.Y
            WaistLeftDart.X = gdpEmpireFLDart.X
            WaistLeftDart.Y = gdpEmpireFLDart.Y

            ' Overwrites both fin lengths read at the start. The grainline end and the waistline
            ' below use these empire lengths.
            Call GetEmpireFinLength(FrontFinLength, BackFinLength)

            Call DrawNecklineFront(SideDartAngle, FrontFinLength, BustAdj, 100, colUFront)
            Call CalcFrontShoulderPt(NeckPt, ShoulderPt)
            Call CalcFrontArmhole(FArmDepth, UarmMid, ArmscyeTop, LArmMid, ArmscyeBottom)
            ' Each LINELENGTH and LinePt pair keeps the point at its own distance from FUDartPoint
            ' and turns it by SideDartAngle. ArmscyeTop stays in place for the front panel, and
            ' its turned copy becomes ArmscyeBottom, the side front's end of the seam at the
            ' armhole. LArmMid and FArmDepth are replaced by their turned copies because only the
            ' side front uses them.
            LegLength = LINELENGTH(FUDartPoint, ArmscyeTop)
            LinePt(FUDartPoint, ArmscyeTop, LegLength, SideDartAngle, ArmscyeBottom)
            LegLength = LINELENGTH(FUDartPoint, LArmMid)
            LinePt(FUDartPoint, LArmMid, LegLength, SideDartAngle, LArmMid)
            LegLength = LINELENGTH(FUDartPoint, FArmDepth)
            LinePt(FUDartPoint, FArmDepth, LegLength, SideDartAngle, FArmDepth)
            Call DrawFrontShoulderLine(NeckPt, ShoulderPt, ShoulderRight, ShoulderLeft)

            Call DrawUpperFrontArmhole(NeckPt, ShoulderPt, UarmMid, ArmscyeTop)


            ' The front panel's seam is a straight line from the armhole split point to the bust
            ' point. P0 and P1, each 2 units from the bust point along the seam and toward the
            ' right waist dart leg, are the matching markers.
            AddLineBP(ArmscyeTop, FUDartPoint)
            Locate(FUDartPoint, ArmscyeTop, 2, P0)
            Locate(FUDartPoint, WaistRightDart, 2, P1)
            FilledRectangleMarking(P0)
            FilledRectangleMarking(P1)

            Call DrawBustPt()

            ' The layer switches to 102 here, so everything drawn from this point on belongs to
            ' the side front.
            gActiveCAD.SetLayer(-1, 102)
            gActiveCAD.SetColor(-1, colUSFront)

            Call DrawLowerFrontArmhole(ArmscyeBottom, FArmDepth, LArmMid)
            ' The side front uses the same 2-unit markers as the front panel so the seam edges can
            ' be matched. P2, 1.75 units from the bust point toward the left waist dart leg, is
            ' the middle point of the arc that rounds the seam past the bust from P0 to P1.
            Locate(FUDartPoint, ArmscyeBottom, 2, P0)
            Locate(FUDartPoint, WaistLeftDart, 2, P1)
            Locate(FUDartPoint, WaistLeftDart, 1.75, P2)
            FilledRectangleMarking(P0)
            FilledRectangleMarking(P1)
            AddLineBP(ArmscyeBottom, P0)
            AddArcBP(P0, P2, P1)
            FilledRectangleMarking(P0)
            FilledRectangleMarking(P1)
            ' The grainline runs vertically 3 units outside the underarm, from arm depth to 3
            ' units above the fin length's Y.
            dpP0.X = FArmDepth.X + 3
            dpP0.Y = FArmDepth.Y
            dpP1.X = FArmDepth.X + 3
            dpP1.Y = FrontFinLength + 3
            Call DrawGrainline(dpP0, dpP1)

            ' With WaistFit 2 the side seam drops straight down from the underarm. The global
            ' gdpFSideWaist is updated too, so later steps that read it see the same X.
            If (udtStyle.WaistFit = 2) Then
                FSideWaist.X = FArmDepth.X
                gdpFSideWaist.X = FSideWaist.X
            End If
            AddLineBP(FArmDepth, FSideWaist)
            ' Stores the front side seam length. The back drafts pass it to CalcBackArmDepth so
            ' that the back side seam can be made to match it.
            gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)
            ' P1 still holds the side front's waist-dart marker, which
            ' EmpirePrincessFrontWaistline receives together with the bust point.
            Call EmpirePrincessFrontWaistline(P1, FUDartPoint)
            dpP0.X = ShoulderRight.X + 2
            dpP0.Y = FArmDepth.Y - 1
            ' DrawStyleText and DrawText take the label from the global gsPieceName, so it must be
            ' set just before each call.
            gsPieceName = "Front"
            Call DrawStyleText(dpP0, 100)
            dpP0.X = FArmDepth.X + 4
            dpP0.Y = FArmDepth.Y - 1
            gsPieceName = "Side Front"
            Call DrawText(dpP0, 102)
            If (udtSetting.SeamAll > 0) Then Call AddSeams(100, colUFront, True)
            If (udtSetting.SeamAll > 0) Then Call AddSeams(102, colUSFront, True)
            ' Only the side front layer is moved, by the offset GetSeparatePiecesFrontOffset
            ' returns, so the front panel stays where it was drafted.
            Call GetSeparatePiecesFrontOffset(dpP0)
            SeparatePieces(102, dpP0)
        Catch ex As Exception
            ' Any exception in the draft is reported under this method's name, found through
            ' reflection, and is not passed on to the caller.
            Dim st As String
            st = Reflection.MethodBase.GetCurrentMethod().Name
            Call GeneralError(st, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Drafts the back and side back for the armhole princess style on layers 104 and 105. The seam
    ''' curves from the armhole to the back dart point, and both seam ends at the armhole are placed
    ''' at equal arc lengths so that the two edges match.
    ''' </summary>
    Friend Sub DressArmscyePrincessBack()

        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)

        Call GetDressWaistLength(FrontFinLength, BackFinLength)
        Call GetBackDartPoint(BUDartPoint, BLDartPoint)
        Call GetChest(FChest, BChest)
        Call GetWaist(FWaist, BWaist)
        Call GetHip(FHip, BHip)

        Depth = (udtMeas.Cf / 3) * 2
        ' The back is measured from center back at X = -gdBodyWidth. For example, with gdBodyWidth
        ' 20 and BChest 9, BArmDepth.X = -(20 - 9) = -11.
        BArmDepth.X = -(gdBodyWidth - BChest)
        BArmDepth.Y = Depth
        ' The side waist sits at the back hip measure less 0.75 from center back. With gdBodyWidth
        ' 20 and BHip 10 that is -(20 - 9.25) = -10.75.
        BSideWaist.X = -(gdBodyWidth - (BHip - 0.75))
        BSideWaist.Y = 0
        Call CalcEmpireBackDarts(BArmDepth, BUDartPoint, BackFinLength, BWaist, BHip, BSideWaist)
        Call GetEmpireFinLength(FrontFinLength, BackFinLength)
        ' Moves BArmDepth using the front side seam length that the front draft stored, so the
        ' back side seam comes out to match it.
        Call CalcBackArmDepth(gdFSideseamLength, BSideWaist, BArmDepth)
        Call DrawNecklineBack(BackFinLength, 104, colUBack)
        ' The layer and color are set again after DrawNecklineBack because the AddLineBP and
        ' AddArcBP calls that follow draw on whatever layer is current.
        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)

        ShoulderPt.X = gdpBShldPt.X
        ShoulderPt.Y = gdpBShldPt.Y
        NeckPt.X = gdpBNeckPt.X
        NeckPt.Y = gdpBNeckPt.Y
        Call DrawBackShoulderLine(NeckPt, ShoulderPt)
        Call CalcBackArmhole(ShoulderPt, BArmDepth, UarmMid, ArmscyeTop, LArmMid, ArmscyeBottom)
        Call CalcBackArmscyePrincessDarts(ArmscyeTop)


        ' And binds tighter than Or, so ease circles are placed 0.5 in from each end of the
        ' shoulder either when the front darts are shape 2 with 4 darts, or for garment type 4
        ' whatever the dart settings.
        If (udtStyle.FDartShape = 2) And (udtStyle.FDarts = 4) Or (giGarmentType = 4) Then
            Locate(NeckPt, ShoulderPt, 0.5, P1)
            FilledEaseCircleMarking(P1)
            Locate(ShoulderPt, NeckPt, 0.5, P1)
            FilledEaseCircleMarking(P1)
        End If

        'create curved princess dart
        dpP1.X = BUDartPoint.X + 0.1
        dpP1.Y = BUDartPoint.Y + 0.25
        ' The arc lengths from the dart point to the upper and lower armhole points are measured,
        ' and both points are moved along their arcs to the average of the two. For example,
        ' lengths of 6 and 5 give 6 - (6 - 5) / 2 = 5.5 for each, so the two seam edges come out
        ' equal.
        LegLength = LENGTHOFARC(ArmscyeTop, dpP1, BUDartPoint)
        Dim lClen As Double = LENGTHOFARC(ArmscyeBottom, dpP1, BUDartPoint)
        LocatePtArc(BUDartPoint, dpP1, ArmscyeTop, LegLength - ((LegLength - lClen) / 2), ArmscyeTop)
        LocatePtArc(BUDartPoint, dpP1, ArmscyeBottom, LegLength - ((LegLength - lClen) / 2), ArmscyeBottom)

        Call DrawUpperBackArmhole(ShoulderPt, UarmMid, ArmscyeTop)

        ' The back panel's seam is drawn as an arc, and a circle marks the dart point as the match
        ' point.
        AddArcBP(ArmscyeTop, dpP1, BUDartPoint)
        FilledCircleMarking(BUDartPoint)

        gActiveCAD.SetLayer(-1, 105)
        gActiveCAD.SetColor(-1, colUSBack)


        ' The lower back armhole is drawn on the side back layer from the shifted ArmscyeBottom.
        Call DrawLowerBackArmhole(ArmscyeBottom, BArmDepth, LArmMid)
        'store the original x offset point so the back can be offset well relative to the front
        gdpBArmDepth.X = BArmDepth.X
        gdpBArmDepth.Y = BArmDepth.Y

        dpP1.X = BUDartPoint.X + 0.1
        dpP1.Y = BUDartPoint.Y + 0.25

        ' The same arc as on the back panel, through the same control point, so the side back's
        ' seam edge follows it.
        AddArcBP(ArmscyeBottom, dpP1, BUDartPoint)
        FilledCircleMarking(BUDartPoint)


        'add waistline for side back
        If (udtStyle.WaistFit = 2) Then
            BSideWaist.X = BArmDepth.X
            gdpBSideWaist.X = BSideWaist.X
        End If

        ' The side seam goes from the underarm point, already moved by CalcBackArmDepth, to the
        ' side waist.
        AddLineBP(BArmDepth, BSideWaist)

        ' The grainline lies 2 units inside the underarm, from arm depth to 3 above the back fin
        ' length's Y.
        dpP0.X = BArmDepth.X - 2
        dpP0.Y = BArmDepth.Y
        dpP1.X = BArmDepth.X - 2
        dpP1.Y = BackFinLength + 3
        Call DrawGrainline(dpP0, dpP1)
        Call EmpirePrincessBackWaistline()

        dpP0.X = -(gdBodyWidth - 1)
        dpP0.Y = Depth
        gsPieceName = "Back"
        Call DrawText(dpP0, 104)

        dpP0.X = BUDartPoint.X + 2
        dpP0.Y = BUDartPoint.Y + 1
        gsPieceName = "Side Back"
        Call DrawText(dpP0, 105)

        'add seam allowance
        If udtSetting.SeamAll > 0 Then Call AddSeams(104, colUBack, True)
        If udtSetting.SeamAll > 0 Then Call AddSeams(105, colUSBack, True)

        ' The side back is moved by the offset the helper returns, and the back panel goes 3 units
        ' further left. Both X positions are kept in globals so that later steps can place other
        ' work relative to them.
        Call GetSeparatePiecesBackOffset(dpP0)
        SeparatePieces(105, dpP0)
        gdSideBackXOffset = dpP0.X
        dpP0.X = dpP0.X - 3
        SeparatePieces(104, dpP0)
        gdBackXOffset = dpP0.X
    End Sub
    ''' <summary>
    ''' Drafts a front whose princess seam runs from a point on the shoulder through the bust point.
    ''' The side-front shoulder, armhole and seam ends are pivoted about the bust point by the side
    ''' dart angle so that the side dart is taken up by the seam. The front panel goes on layer 100
    ''' and the side front on layer 102.
    ''' </summary>
    Friend Sub DressShoulderPrincessFront()
        Try
            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)

            Call GetDressWaistLength(FrontFinLength, BackFinLength)
            Call BustCupAdjustment(BustAdj)
            Call GetFrontDartPoint(FUDartPoint, FLDartPoint)
            Call GetChest(FChest, BChest)
            Call GetWaist(FWaist, BWaist)
            Call GetHip(FHip, BHip)
            Depth = (udtMeas.Cf / 3) * 2

            Call CalcSheathSideBustDart(SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt)

            SideDartAngle = CalcAngle(FUDartPoint, SideTop, SideBottom)
            FArmDepth.Y += BustAdj * 2
            Depth = (udtMeas.Cf / 3) * 2


            Call CalcEmpireFrontDarts(SideBottom, FUDartPoint, FrontFinLength, FWaist, FHip, FSideWaist)
            WaistRightDart.X = gdpEmpireFRDart.X
            WaistRightDart.Y = gdpEmpireFRDart.Y
            WaistLeftDart.X = gdpEmpireFLDart.X
            WaistLeftDart.Y = gdpEmpireFLDart.Y

            Call GetEmpireFinLength(FrontFinLength, BackFinLength)
            Call DrawNecklineFront(SideDartAngle, FrontFinLength, BustAdj, 100, colUFront)
            Call CalcFrontShoulderPt(NeckPt, ShoulderPt)

            Call CalcFrontArmhole(FArmDepth, UarmMid, ArmscyeTop, LArmMid, ArmscyeBottom)
            ' The seam meets the shoulder at half the shoulder length plus
            ' udtSetting.ShoulderDartPos, measured from the neck. For example, a 5-unit shoulder
            ' with a 0.25 setting puts ShoulderRight 2.75 from NeckPt.
            LegLength = LINELENGTH(NeckPt, ShoulderPt)
            LegLength = LegLength / 2 + udtSetting.ShoulderDartPos
            Locate(NeckPt, ShoulderPt, LegLength, ShoulderRight)
            LegLength = LINELENGTH(FUDartPoint, ArmscyeTop)
            LinePt(FUDartPoint, ArmscyeTop, LegLength, SideDartAngle, ArmscyeBottom)
            LegLength = LINELENGTH(FUDartPoint, LArmMid)
            LinePt(FUDartPoint, LArmMid, LegLength, SideDartAngle, LArmMid)
            LegLength = LINELENGTH(FUDartPoint, FArmDepth)
            LinePt(FUDartPoint, FArmDepth, LegLength, SideDartAngle, FArmDepth)

            ' ArmscyeTop is replaced by its turned copy, so that both armhole drawing paths below
            ' use the pivoted armhole for the side front.
            ArmscyeTop.X = ArmscyeBottom.X
            ArmscyeTop.Y = ArmscyeBottom.Y

            ' The upper armhole midpoint and the shoulder point are turned as well, because in
            ' this style the whole armhole belongs to the side front. ShoulderRight stays on the
            ' front panel, and its turned copy becomes ShoulderLeft, the side front's end of the
            ' seam at the shoulder.
            LegLength = LINELENGTH(FUDartPoint, UarmMid)
            LinePt(FUDartPoint, UarmMid, LegLength, SideDartAngle, UarmMid)
            LegLength = LINELENGTH(FUDartPoint, ShoulderPt)
            LinePt(FUDartPoint, ShoulderPt, LegLength, SideDartAngle, ShoulderPt)
            LegLength = LINELENGTH(FUDartPoint, ShoulderRight)
            LinePt(FUDartPoint, ShoulderRight, LegLength, SideDartAngle, ShoulderLeft)
            ' The front panel's shoulder runs only from the neck to the seam point, and its seam
            ' runs from there to the bust point.
            AddLineBP(NeckPt, ShoulderRight)

            Call DrawBustPt()

            AddLineBP(ShoulderRight, FUDartPoint)

            Locate(FUDartPoint, ShoulderRight, 2, P0)
            Locate(FUDartPoint, WaistRightDart, 2, P1)
            FilledRectangleMarking(P0)
            FilledRectangleMarking(P1)

            gActiveCAD.SetLayer(-1, 102)
            gActiveCAD.SetColor(-1, colUSFront)


            ' The side front's shoulder is the turned segment from ShoulderLeft to the turned
            ' shoulder point.
            AddLineBP(ShoulderLeft, ShoulderPt)
            ' Armhole type 3 draws the armhole in one call. Every other type draws the upper and
            ' lower parts separately from the already turned points.
            Select Case udtStyle.ArmholeType
                Case 3
                    Call DrawFrontArmhole(NeckPt, ShoulderPt, FChest, FArmDepth, UarmMid, ArmscyeTop, ArmscyeBottom, LArmMid)
                Case Else
                    Call DrawUpperFrontArmhole(NeckPt, ShoulderPt, UarmMid, ArmscyeTop)
                    Call DrawLowerFrontArmhole(ArmscyeBottom, FArmDepth, LArmMid)
            End Select

            ' The side front's seam follows the same pattern as the armhole style: a straight part
            ' from the shoulder to the 2-unit marker, then an arc through the 1.75 point down to
            ' the waist-dart marker.
            Locate(FUDartPoint, ShoulderLeft, 2, P0)
            Locate(FUDartPoint, WaistLeftDart, 2, P1)
            Locate(FUDartPoint, WaistLeftDart, 1.75, P2)
            FilledRectangleMarking(P0)
            FilledRectangleMarking(P1)
            AddLineBP(ShoulderLeft, P0)
            AddArcBP(P0, P2, P1)
            FilledRectangleMarking(P0)
            FilledRectangleMarking(P1)
            gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)
            AddLineBP(FArmDepth, FSideWaist)
            dpP0.X = FArmDepth.X + 3
            dpP0.Y = FArmDepth.Y
            dpP1.X = FArmDepth.X + 3
            dpP1.Y = FrontFinLength + 3
            Call DrawGrainline(dpP0, dpP1)
            Call EmpirePrincessFrontWaistline(P1, FUDartPoint)
            dpP0.X = ShoulderRight.X + 2
            dpP0.Y = FArmDepth.Y - 1
            gsPieceName = "Front"
            Call DrawStyleText(dpP0, 100)
            dpP0.X = FArmDepth.X + 4
            dpP0.Y = FArmDepth.Y - 1
            gsPieceName = "Side Front"
            Call DrawText(dpP0, 102)
            If (udtSetting.SeamAll > 0) Then Call AddSeams(100, colUFront, True)
            If (udtSetting.SeamAll > 0) Then Call AddSeams(102, colUSFront, True)
            Call GetSeparatePiecesFrontOffset(dpP0)
            SeparatePieces(102, dpP0)

        Catch ex As Exception
            Dim st As String
            st = Reflection.MethodBase.GetCurrentMethod().Name
            Call GeneralError(st, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Drafts the back for the shoulder princess style. Back shoulder darts are worked out first,
    ''' and the seam then runs from the shoulder dart point to the back dart point. The back panel
    ''' on layer 104 takes the neck side of the shoulder, and the side back on layer 105 takes the
    ''' armhole side.
    ''' </summary>
    Friend Sub DressShoulderPrincessBack()

        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)

        Call GetDressWaistLength(FrontFinLength, BackFinLength)
        Call GetBackDartPoint(BUDartPoint, BLDartPoint)
        Call GetChest(FChest, BChest)
        Call GetWaist(FWaist, BWaist)
        Call GetHip(FHip, BHip)
        Depth = (udtMeas.Cf / 3) * 2
        ' BWDart is computed here but is not read again within this draft.
        BWDart = GetBackDartWidth(BWaist, BHip)
        BArmDepth.X = -(gdBodyWidth - BChest)
        BArmDepth.Y = Depth
        BSideWaist.X = -(gdBodyWidth - (BHip - 0.75))
        BSideWaist.Y = 0
        Call CalcEmpireBackDarts(BArmDepth, BUDartPoint, BackFinLength, BWaist, BHip, BSideWaist)
        Call GetEmpireFinLength(FrontFinLength, BackFinLength)
        Call CalcBackArmDepth(gdFSideseamLength, BSideWaist, BArmDepth)

        Call DrawNecklineBack(BackFinLength, 104, colUBack)

        'back shoulder darts
        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)
        ' CalcBackShoulderDarts is run before the shoulder lines are drawn because the globals
        ' gdpLeftBackDt, gdpRightBackDt and gdpBShoulderDtPt used below are read as they stand
        ' after it.
        Call CalcBackShoulderDarts()
        ShoulderPt.X = gdpBShldPt.X
        ShoulderPt.Y = gdpBShldPt.Y
        NeckPt.X = gdpBNeckPt.X
        NeckPt.Y = gdpBNeckPt.Y

        Call CalcBackArmhole(ShoulderPt, BArmDepth, UarmMid, ArmscyeTop, LArmMid, ArmscyeBottom)

        ' The back panel's shoulder runs from the back neck to the neck-side dart leg, and its
        ' dart leg returns to gdpBShoulderDtPt.
        AddLineBP(gdpBNeckPt, gdpLeftBackDt)

        ' The same And-before-Or condition as the other backs. Here only one ease circle is placed
        ' on each piece's part of the shoulder.
        If (udtStyle.FDartShape = 2) And (udtStyle.FDarts = 4) Or (giGarmentType = 4) Then
            Locate(NeckPt, gdpLeftBackDt, 0.5, P1)
            FilledEaseCircleMarking(P1)
        End If

        ' The seam arc starts at the shoulder dart point and bows through a control point 0.25
        ' above the back dart point.
        AddLineBP(gdpBShoulderDtPt, gdpLeftBackDt)
        dpP1.X = BUDartPoint.X
        dpP1.Y = BUDartPoint.Y + 0.25
        AddArcBP(gdpBShoulderDtPt, dpP1, BUDartPoint)


        FilledCircleMarking(BUDartPoint)

        gActiveCAD.SetLayer(-1, 105)
        gActiveCAD.SetColor(-1, colUSBack)

        ' The side back gets the other dart leg and the shoulder segment out to the shoulder
        ' point.
        AddLineBP(gdpBShoulderDtPt, gdpRightBackDt)

        AddLineBP(ShoulderPt, gdpRightBackDt)

        If (udtStyle.FDartShape = 2) And (udtStyle.FDarts = 4) Or (giGarmentType = 4) Then
            Locate(ShoulderPt, gdpRightBackDt, 0.5, P0)
            FilledEaseCircleMarking(P0)
        End If

        Select Case udtStyle.ArmholeType
            Case 3
                Call DrawBackArmhole(BNeckPt, ShoulderPt, BArmDepth, UarmMid, ArmscyeTop, LArmMid)
            Case Else
                Call DrawUpperBackArmhole(ShoulderPt, UarmMid, ArmscyeTop)
                Call DrawLowerBackArmhole(ArmscyeTop, BArmDepth, LArmMid)
        End Select

        dpP1.X = BUDartPoint.X
        dpP1.Y = BUDartPoint.Y + 0.25
        ' The side back repeats the seam arc through the same control point so that both edges
        ' follow one curve.
        AddArcBP(gdpBShoulderDtPt, dpP1, BUDartPoint)

        FilledCircleMarking(BUDartPoint)

        If (udtStyle.WaistFit = 2) Then
            BSideWaist.X = BArmDepth.X
            gdpBSideWaist.X = BSideWaist.X
        End If
        AddLineBP(BArmDepth, BSideWaist)

        dpP0.X = BArmDepth.X - 3
        dpP0.Y = BArmDepth.Y
        dpP1.X = BArmDepth.X - 3
        dpP1.Y = BackFinLength + 3
        Call DrawGrainline(dpP0, dpP1)
        Call EmpirePrincessBackWaistline()

        dpP0.X = -(gdBodyWidth - 1)
        dpP0.Y = Depth
        gsPieceName = "Back"
        Call DrawText(dpP0, 104)

        dpP0.X = BUDartPoint.X + 2
        dpP0.Y = BUDartPoint.Y + 1
        gsPieceName = "Side Back"
        Call DrawText(dpP0, 105)
        'add seam allowance
        If udtSetting.SeamAll > 0 Then Call AddSeams(104, colUBack, True)
        If udtSetting.SeamAll > 0 Then Call AddSeams(105, colUSBack, True)

        Call GetSeparatePiecesBackOffset(dpP0)
        SeparatePieces(105, dpP0)
        gdSideBackXOffset = dpP0.X
        dpP0.X = dpP0.X - 3
        SeparatePieces(104, dpP0)
        gdBackXOffset = dpP0.X
    End Sub

    ''' <summary>
    ''' Drafts a front whose princess seam runs from the neckline through the bust point.
    ''' CalcUpperFrontDarts does the pivoting about the bust point and returns the turned shoulder
    ''' and armhole points. The seam ends at the neckline are read from the globals gdpNeckBottom,
    ''' for the front panel, and gdpNeckTop, for the side front.
    ''' </summary>
    Friend Sub DressNecklinePrincessFront()
        Try
            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)

            Call GetDressWaistLength(FrontFinLength, BackFinLength)

            Call BustCupAdjustment(BustAdj)
            Call GetFrontDartPoint(FUDartPoint, FLDartPoint)
            Call GetChest(FChest, BChest)
            Call GetWaist(FWaist, BWaist)
            Call GetHip(FHip, BHip)
            Depth = (udtMeas.Cf / 3) * 2

            Call CalcSheathSideBustDart(SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt)

            SideDartAngle = CalcAngle(FUDartPoint, SideTop, SideBottom)
            FArmDepth.Y += BustAdj * 2
            Depth = (udtMeas.Cf / 3) * 2

            Call CalcEmpireFrontDarts(SideBottom, FUDartPoint, FrontFinLength, FWaist, FHip, FSideWaist)
            WaistRightDart.X = gdpEmpireFRDart.X
            WaistRightDart.Y = gdpEmpireFRDart.Y
            WaistLeftDart.X = gdpEmpireFLDart.X
            WaistLeftDart.Y = gdpEmpireFLDart.Y

            Call GetEmpireFinLength(FrontFinLength, BackFinLength)

            Call DrawNecklineFront(SideDartAngle, FrontFinLength, BustAdj, 100, colUFront)
            Call CalcFrontShoulderPt(NeckPt, ShoulderPt)
            Call CalcFrontArmhole(FArmDepth, UarmMid, ArmscyeTop, LArmMid, ArmscyeBottom)


            ' Receives the neck, shoulder, bust and armhole points with SideDartAngle and fills in
            ' ShoulderRight, ShoulderLeft, ArmscyeTop and ArmscyeBottom. This takes the place of
            ' the separate LinePt steps used in the shoulder and armhole styles.
            Call CalcUpperFrontDarts(NeckPt, ShoulderPt, FUDartPoint, UarmMid, LArmMid, FArmDepth, SideDartAngle, ShoulderRight, ShoulderLeft, ArmscyeTop, ArmscyeBottom)
            AddLineBP(FUDartPoint, gdpNeckBottom)
            Call DrawBustPt()

            ' The front panel's markers are 2 units from the bust point toward the neck and toward
            ' the right waist dart leg.
            Locate(FUDartPoint, gdpNeckBottom, 2, P0)
            Locate(FUDartPoint, WaistRightDart, 2, P1)
            FilledRectangleMarking(P0)
            FilledRectangleMarking(P1)

            gActiveCAD.SetLayer(-1, 102)
            gActiveCAD.SetColor(-1, colUSFront)
            ' Because the seam meets the neckline, the whole shoulder and armhole are drawn on the
            ' side front layer.
            Call DrawFrontShoulderLine(NeckPt, ShoulderPt, ShoulderRight, ShoulderLeft)
            Select Case udtStyle.ArmholeType
                Case 3
                    Call DrawFrontArmhole(NeckPt, ShoulderPt, FChest, FArmDepth, UarmMid, ArmscyeTop, ArmscyeBottom, LArmMid)
                Case Else
                    Call DrawUpperFrontArmhole(NeckPt, ShoulderPt, UarmMid, ArmscyeTop)
                    Call DrawLowerFrontArmhole(ArmscyeBottom, FArmDepth, LArmMid)
            End Select

            ' The side front's seam goes straight from gdpNeckTop to its 2-unit marker and then
            ' arcs through the 1.75 point to its waist-dart marker.
            Locate(FUDartPoint, gdpNeckTop, 2, P0)
            Locate(FUDartPoint, WaistLeftDart, 2, P1)
            Locate(FUDartPoint, WaistLeftDart, 1.75, P2)
            FilledRectangleMarking(P0)
            FilledRectangleMarking(P1)
            AddLineBP(gdpNeckTop, P0)
            AddArcBP(P0, P2, P1)
            FilledRectangleMarking(P0)
            FilledRectangleMarking(P1)
            gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)
            AddLineBP(FArmDepth, FSideWaist)
            dpP0.X = FArmDepth.X + 3
            dpP0.Y = FArmDepth.Y
            dpP1.X = FArmDepth.X + 3
            dpP1.Y = FrontFinLength + 3
            Call DrawGrainline(dpP0, dpP1)
            Call EmpirePrincessFrontWaistline(P1, FUDartPoint)

            ' The front label is placed 2 units left of center front, because in this style the
            ' front panel has no shoulder point to place it against.
            dpP0.X = -2
            dpP0.Y = FArmDepth.Y - 1
            gsPieceName = "Front"
            Call DrawStyleText(dpP0, 100)
            dpP0.X = FArmDepth.X + 4
            dpP0.Y = FArmDepth.Y - 1
            gsPieceName = "Side Front"
            Call DrawText(dpP0, 102)
            If (udtSetting.SeamAll > 0) Then Call AddSeams(100, colUFront, True)
            If (udtSetting.SeamAll > 0) Then Call AddSeams(102, colUSFront, True)
            Call GetSeparatePiecesFrontOffset(dpP0)
            SeparatePieces(102, dpP0)
        Catch ex As Exception
            Dim st As String
            st = Reflection.MethodBase.GetCurrentMethod().Name
            Call GeneralError(st, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Drafts the back for the neckline princess style. The seams run straight from the back dart
    ''' point to the dart ends held in gdpLeftBackDt and gdpRightBackDt. Because the seam meets the
    ''' neckline, the whole shoulder and armhole go on the side back layer, 105.
    ''' </summary>
    Friend Sub DressNecklinePrincessBack()

        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)

        ' Depth is computed before the measurements are read; it needs only udtMeas.Cf.
        Depth = (udtMeas.Cf / 3) * 2

        Call GetDressWaistLength(FrontFinLength, BackFinLength)
        Call GetBackDartPoint(BUDartPoint, BLDartPoint)
        Call GetChest(FChest, BChest)
        Call GetWaist(FWaist, BWaist)
        Call GetHip(FHip, BHip)
        BArmDepth.X = -(gdBodyWidth - BChest)
        BArmDepth.Y = Depth
        BSideWaist.X = -(gdBodyWidth - (BHip - 0.75))
        BSideWaist.Y = 0
        Call CalcEmpireBackDarts(BArmDepth, BUDartPoint, BackFinLength, BWaist, BHip, BSideWaist)
        Call GetEmpireFinLength(FrontFinLength, BackFinLength)
        Call CalcBackArmDepth(gdFSideseamLength, BSideWaist, BArmDepth)

        Call DrawNecklineBack(BackFinLength, 104, colUBack)
        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)

        ' The back panel's seam and the side back's seam are straight lines from the dart point to
        ' the two global dart ends, which are used as they stand.
        AddLineBP(BUDartPoint, gdpLeftBackDt)
        FilledCircleMarking(BUDartPoint)

        gActiveCAD.SetLayer(-1, 105)
        gActiveCAD.SetColor(-1, colUSBack)

        AddLineBP(BUDartPoint, gdpRightBackDt)

        ' Here the shoulder line is drawn from the global neck and shoulder points and not from
        ' local copies.
        Call DrawBackShoulderLine(gdpBNeckPt, gdpBShldPt)

        If (udtStyle.FDartShape = 2) And (udtStyle.FDarts = 4) Or (giGarmentType = 4) Then
            Locate(gdpBNeckPt, gdpBShldPt, 0.5, P1)
            FilledEaseCircleMarking(P1)
            Locate(gdpBShldPt, gdpBNeckPt, 0.5, P1)
            FilledEaseCircleMarking(P1)
        End If

        ShoulderPt.X = gdpBShldPt.X
        ShoulderPt.Y = gdpBShldPt.Y

        Call CalcBackArmhole(ShoulderPt, BArmDepth, UarmMid, ArmscyeTop, LArmMid, ArmscyeBottom)

        Select Case udtStyle.ArmholeType
            Case 3
                Call DrawBackArmhole(BNeckPt, ShoulderPt, BArmDepth, UarmMid, ArmscyeTop, LArmMid)
            Case Else
                Call DrawUpperBackArmhole(ShoulderPt, UarmMid, ArmscyeTop)
                Call DrawLowerBackArmhole(ArmscyeTop, BArmDepth, LArmMid)
        End Select

        FilledCircleMarking(BUDartPoint)

        If (udtStyle.WaistFit = 2) Then
            BSideWaist.X = BArmDepth.X
            gdpBSideWaist.X = BSideWaist.X
        End If
        AddLineBP(BArmDepth, BSideWaist)


        dpP0.X = BArmDepth.X - 2
        dpP0.Y = BArmDepth.Y
        dpP1.X = BArmDepth.X - 2
        dpP1.Y = BackFinLength + 3
        Call DrawGrainline(dpP0, dpP1)
        Call EmpirePrincessBackWaistline()

        dpP0.X = -(gdBodyWidth - 1)
        dpP0.Y = Depth
        gsPieceName = "Back"
        Call DrawText(dpP0, 104)

        dpP0.X = BUDartPoint.X + 2
        dpP0.Y = BUDartPoint.Y + 1
        gsPieceName = "Side Back"
        Call DrawText(dpP0, 105)
        'add seam allowance
        If udtSetting.SeamAll > 0 Then Call AddSeams(104, colUBack, True)
        If udtSetting.SeamAll > 0 Then Call AddSeams(105, colUSBack, True)

        Call GetSeparatePiecesBackOffset(dpP0)
        SeparatePieces(105, dpP0)
        gdSideBackXOffset = dpP0.X
        dpP0.X = dpP0.X - 3
        SeparatePieces(104, dpP0)
        gdBackXOffset = dpP0.X

    End Sub

    ''' <summary>
    ''' Drafts a panel-style front on layer 100. The seam is a vertical style line slightly outside
    ''' the front shoulder point, and the side dart is moved onto that line as a shorter dart. The
    ''' method then calls DressPanelStyleBack, which in turn builds the side panel, and only after
    ''' that adds the front label.
    ''' </summary>
    Friend Sub DressPanelStyleFront()
        Try
            Call GetDressWaistLength(FrontFinLength, BackFinLength)
            ' Blousing lowers both hem lines, for example a fin length of 0 with 1 of blousing
            ' becomes -1. DressPanelStyleBack and DressUnderarmPanel repeat the same reduction or
            ' read these values.
            FrontFinLength -= udtSetting.Blousing
            BackFinLength -= udtSetting.Blousing
            Call BustCupAdjustment(BustAdj)
            Call GetFrontDartPoint(FUDartPoint, FLDartPoint)
            Call GetChest(FChest, BChest)
            Call GetWaist(FWaist, BWaist)
            Call GetHip(FHip, BHip)
            Depth = (udtMeas.Cf / 3) * 2
            FWDart = GetFrontDartWidth(FWaist, FHip)
            ' FSideHip is kept so that DressUnderarmPanel can use half its X, which is -FHip / 2,
            ' as the side panel's separation offset.
            FSideHip.X = -FHip
            FSideHip.Y = FrontFinLength

            Call CalcSheathSideBustDart(SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt)
            SideDartAngle = CalcAngle(FUDartPoint, SideTop, SideBottom)


            FArmDepth.Y += BustAdj * 2
            ' The front side seam length is the sum of the parts above and below the side dart, so
            ' the dart opening is not counted. DressUnderarmPanel later passes this length to
            ' CalcBackArmDepth.
            SideTopLength = LINELENGTH(FArmDepth, SideTop)
            SideBottomLength = LINELENGTH(SideBottom, FSideWaist)
            gdFSideseamLength = SideTopLength + SideBottomLength
            ' The style line is vertical, 0.5 right of the front shoulder point's X, and its key
            ' point sits 2 below the bust point. P0, 10 units higher, is only the second point
            ' that defines the vertical line.
            MidFStyleline.X = gdpFShldPt.X + 0.5
            MidFStyleline.Y = FUDartPoint.Y - 2
            P0.X = MidFStyleline.X
            P0.Y = MidFStyleline.Y + 10
            WaistRightDart.X = MidFStyleline.X + FWDart / 2
            WaistRightDart.Y = 0
            ' FindInt returns where the vertical style line crosses each line from the bust point
            ' to a side dart leg. These two crossings bound the part of the side dart that reaches
            ' the style line.
            Call FindInt(MidFStyleline, P0, FUDartPoint, SideTop, MidSideTop)
            Call FindInt(MidFStyleline, P0, FUDartPoint, SideBottom, MidSideBottom)
            XOffset = Math.Abs(MidSideTop.X - MidSideBottom.X)
            YOffset = Math.Abs(MidSideTop.Y - MidSideBottom.Y)


            ' dAngle is the dart's opening at the bust point between the two crossings. Turning
            ' MidFStyleline by -dAngle gives P0, the second leg end of the dart moved onto the
            ' style line.
            dAngle = CalcAngle(FUDartPoint, MidSideTop, MidSideBottom)

            LegLength = LINELENGTH(FUDartPoint, MidFStyleline)
            LinePt(FUDartPoint, MidFStyleline, LegLength, -dAngle, P0)

            Call DrawNecklineFront(SideDartAngle, FrontFinLength, BustAdj, 100, colUFront)

            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)
            Call CalcFrontShoulderPt(NeckPt, ShoulderPt)
            Call CalcFrontArmhole(FArmDepth, UarmMid, ArmscyeTop, LArmMid, ArmscyeBottom)
            Call DrawBustPt()
            Call DrawFrontShoulderLine(NeckPt, ShoulderPt, ShoulderRight, ShoulderLeft)


            Call DrawUpperFrontArmhole(NeckPt, ShoulderPt, UarmMid, ArmscyeTop)

            'locate the new SideDartCenter

            LocateMid(P0, MidFStyleline, SideDartCenter)
            Locate(FUDartPoint, SideDartCenter, 0.5, SideDartPt)
            Call DrawDartLeg(SideDartPt, P0)
            Call DrawDartLeg(SideDartPt, MidFStyleline)

            Call TrueSideDartEnd(SideDartCenter, SideDartPt, P0, MidFStyleline)

            ' The upper style line runs from the upper dart leg to the armhole. The lower part
            ' starts at MidFStyleline and runs straight to the waist dart leg.
            AddLineBP(P0, ArmscyeTop)
            FilledRectangleMarking(MidFStyleline)
            AddLineBP(WaistRightDart, MidFStyleline)
            FilledRectangleMarking(WaistRightDart)


            ' Below the waist the seam heads for the dart end at Y = -LFDartLength. For example,
            ' with LFDartLength 5, a hem at -3 lies above the dart end, so the seam stops where it
            ' meets the hem line and MidFStyleline.X moves to that X. A hem at -8 takes the other
            ' branch.
            If (FrontFinLength > -udtSetting.LFDartLength) Then
                P0.X = 0
                P0.Y = FrontFinLength
                P1.X = -FHip
                P1.Y = FrontFinLength
                dpP1.X = MidFStyleline.X
                dpP1.Y = -udtSetting.LFDartLength
                Call FindInt(WaistRightDart, dpP1, P0, P1, Int1)
                AddLineBP(WaistRightDart, Int1)
                MidFStyleline.X = Int1.X
            Else
                ' Here the hem is at or below the dart end. The seam goes to the dart end, and a
                ' vertical line continues to the hem unless the hem is exactly at the dart end,
                ' for example from -5 down to -8.
                dpP1.X = MidFStyleline.X
                dpP1.Y = -udtSetting.LFDartLength
                AddLineBP(WaistRightDart, dpP1)
                If -udtSetting.LFDartLength <> FrontFinLength Then
                    dpP0.X = MidFStyleline.X
                    dpP0.Y = -udtSetting.LFDartLength
                    dpP1.X = MidFStyleline.X
                    dpP1.Y = FrontFinLength
                    AddLineBP(dpP0, dpP1)
                End If
            End If

            ' The front hem runs from center front at X = 0 to the style line's X at hem level,
            ' which the branches above may have moved.
            dpP0.X = 0
            dpP0.Y = FrontFinLength
            dpP1.X = MidFStyleline.X
            dpP1.Y = FrontFinLength
            AddLineBP(dpP0, dpP1)

            If udtSetting.SeamAll > 0 Then Call AddSeams(100, colUFront, True)

            Call DressPanelStyleBack()
            dpP0.X = FUDartPoint.X
            dpP0.Y = FUDartPoint.Y - 1
            gsPieceName = "Front"
            Call DrawStyleText(dpP0, 100)
        Catch ex As Exception
            Dim st As String
            st = Reflection.MethodBase.GetCurrentMethod().Name
            Call GeneralError(st, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Drafts the panel-style back on layer 104 with a vertical style line through its own dart
    ''' point. It leaves BUDartPoint, MidBStyleline, BArmscyeTop, BWDart and BSideWaist in the
    ''' module fields for DressUnderarmPanel, which it calls at the end.
    ''' </summary>
    Friend Sub DressPanelStyleBack()

        Call GetDressWaistLength(FrontFinLength, BackFinLength)
        FrontFinLength -= udtSetting.Blousing
        BackFinLength -= udtSetting.Blousing
        Call GetChest(FChest, BChest)
        Call GetWaist(FWaist, BWaist)
        Call GetHip(FHip, BHip)
        Depth = (udtMeas.Cf / 3) * 2

        BArmDepth.X = -(gdBodyWidth - BChest)
        BArmDepth.Y = Depth
        BSideWaist.X = -(gdBodyWidth - (BHip - 0.75))
        BSideWaist.Y = 0
        BWDart = GetBackDartWidth(BWaist, BHip)
        ' The dart point is set from half the back width rather than from GetBackDartPoint. For
        ' example, with gdBodyWidth 20 and BWidth 14 it is -(20 - 6.5) - 0.5 = -14, at arm depth
        ' height.
        BUDartPoint.X = -(gdBodyWidth - (udtMeas.BWidth / 2 - 0.5)) - 0.5
        BUDartPoint.Y = Depth
        MidBStyleline.X = BUDartPoint.X
        MidBStyleline.Y = BUDartPoint.Y - 2
        WaistLeftDart.X = BUDartPoint.X - BWDart / 2
        WaistLeftDart.Y = 0
        Call DrawNecklineBack(BackFinLength, 104, colUBack)
        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)

        Call DrawBackShoulderLine(gdpBNeckPt, gdpBShldPt)
        ShoulderPt.X = gdpBShldPt.X
        ShoulderPt.Y = gdpBShldPt.Y

        ' BArmscyeTop receives the upper armhole end, and the style line arcs from it down to the
        ' dart point through a control point 0.25 above.
        Call CalcBackArmhole(ShoulderPt, BArmDepth, UarmMid, BArmscyeTop, LArmMid, ArmscyeBottom)
        Call DrawUpperBackArmhole(ShoulderPt, UarmMid, BArmscyeTop)

        dpP1.X = MidBStyleline.X
        dpP1.Y = BUDartPoint.Y + 0.25
        dpP2.X = MidBStyleline.X
        dpP2.Y = BUDartPoint.Y
        AddArcBP(BArmscyeTop, dpP1, dpP2)
        FilledCircleMarking(dpP2)
        ' The straight part of the back style line goes down to the left leg of the waist dart.
        AddLineBP(BUDartPoint, WaistLeftDart)
        FilledCircleMarking(WaistLeftDart)

        ' The below-waist logic is the same as the front's, using LBDartLength, with the hem line
        ' taken from center back at -gdBodyWidth to -BHip.
        If (BackFinLength > -udtSetting.LBDartLength) Then
            P0.X = -gdBodyWidth
            P0.Y = BackFinLength
            P1.X = -BHip
            P1.Y = BackFinLength
            dpP1.X = BUDartPoint.X
            dpP1.Y = -udtSetting.LBDartLength
            Call FindInt(WaistLeftDart, dpP1, P0, P1, Int1)
            AddLineBP(WaistLeftDart, Int1)
            MidBStyleline.X = Int1.X
        Else
            dpP1.X = MidBStyleline.X
            dpP1.Y = -udtSetting.LBDartLength
            AddLineBP(WaistLeftDart, dpP1)
            If -udtSetting.LBDartLength <> BackFinLength Then
                dpP0.X = MidBStyleline.X
                dpP0.Y = -udtSetting.LBDartLength
                dpP1.X = MidBStyleline.X
                dpP1.Y = BackFinLength
                AddLineBP(dpP0, dpP1)
            End If

        End If

        dpP0.X = -gdBodyWidth
        dpP0.Y = BackFinLength
        dpP1.X = MidBStyleline.X
        dpP1.Y = BackFinLength
        AddLineBP(dpP0, dpP1)

        If udtSetting.SeamAll > 0 Then Call AddSeams(104, colUBack, True)

        dpP0.X = -(gdBodyWidth - 3)
        dpP0.Y = Depth + 2
        gsPieceName = "Back"
        Call DrawText(dpP0, 104)
        If (udtStyle.BKickPleat = True) Then
            Call DrawBackKickPleat(BackFinLength)
        End If

        ' The back is moved left by the front chest plus half the chest ease.
        dpP0.X = -(FChest + udtSetting.ChestEase / 2)
        dpP0.Y = 0
        Call SeparatePieces(104, dpP0)

        ' DressUnderarmPanel has to run here because it reads the back points this method just set
        ' and the front points DressPanelStyleFront left.
        Call DressUnderarmPanel()

    End Sub
    ''' <summary>
    ''' Builds the side panel on layer 102 by joining the front side section and the back side
    ''' section at the underarm, so the panel has no side seam. Its front half comes from the
    ''' style-line values DressPanelStyleFront left in the module fields. Its back half is shifted
    ''' right by the distance that lines BArmDepth up with FArmDepth.
    ''' </summary>
    Friend Sub DressUnderarmPanel()

        gActiveCAD.SetLayer(-1, 102)
        gActiveCAD.SetColor(-1, colUSFront)

        ' WaistLeftDart is rebuilt for the front half of the panel from the front style line and
        ' FWDart, replacing the value DressPanelStyleBack stored.
        WaistLeftDart.X = MidFStyleline.X - FWDart / 2
        WaistLeftDart.Y = 0
        ' SideTop is moved by the gap between the style-line crossings, and dPanelAngle is
        ' measured at MidSideBottom between that moved point and SideBottom.
        dpP0.X = SideTop.X + XOffset
        dpP0.Y = SideTop.Y - YOffset


        dPanelAngle = CalcAngle(MidSideBottom, dpP0, SideBottom)

        ' The armhole points move by the same gap. LArmMid is rebuilt 0.25 right of the underarm
        ' point before it is moved.
        ArmscyeTop.X = ArmscyeTop.X + XOffset
        ArmscyeTop.Y = ArmscyeTop.Y - YOffset
        LArmMid.X = FArmDepth.X + 0.25 + XOffset
        LArmMid.Y = FArmDepth.Y - YOffset
        FArmDepth.X = FArmDepth.X + XOffset
        FArmDepth.Y = FArmDepth.Y - YOffset

        ' Each armhole point keeps its distance from MidSideBottom and is swung by dPanelAngle, so
        ' the section above the side dart turns about the lower style-line crossing.
        LegLength = LINELENGTH(MidSideBottom, ArmscyeTop)
        LinePt(MidSideBottom, ArmscyeTop, LegLength, dPanelAngle, ArmscyeTop)
        LegLength = LINELENGTH(MidSideBottom, LArmMid)
        LinePt(MidSideBottom, LArmMid, LegLength, dPanelAngle, LArmMid)
        LegLength = LINELENGTH(MidSideBottom, FArmDepth)
        LinePt(MidSideBottom, FArmDepth, LegLength, dPanelAngle, FArmDepth)

        ' MidSideBottom is reused as the control point, 0.25 above MidFStyleline, for the
        ' style-line curve up to the armhole. Its crossing value is no longer needed.
        MidSideBottom.X = MidFStyleline.X
        MidSideBottom.Y = MidFStyleline.Y + 0.25
        AddArcBP(ArmscyeTop, LArmMid, FArmDepth)
        ' The panel's lower armhole arc length is added to gdFArmTop to give the full front
        ' armhole length.
        gdFArmBot = LENGTHOFARC(ArmscyeTop, LArmMid, FArmDepth)
        gdFArmLength = gdFArmTop + gdFArmBot
        FilledRectangleMarking(ArmscyeTop)
        AddArcBP(MidFStyleline, MidSideBottom, ArmscyeTop)
        FilledRectangleMarking(MidFStyleline)

        AddLineBP(WaistLeftDart, MidFStyleline)
        FilledRectangleMarking(WaistLeftDart)
        ' A hem at the waist, fin length 0, needs no seam below the waist. The style line's hem X
        ' is just the waist dart leg.
        If (FrontFinLength = 0) Then
            MidFStyleline.X = WaistLeftDart.X
        ElseIf (FrontFinLength > -udtSetting.LFDartLength) Then
            P0.X = 0
            P0.Y = FrontFinLength
            P1.X = -FHip
            P1.Y = FrontFinLength
            dpP1.X = MidFStyleline.X
            dpP1.Y = -udtSetting.LFDartLength
            Call FindInt(WaistLeftDart, dpP1, P0, P1, Int1)
            AddLineBP(WaistLeftDart, Int1)
            MidFStyleline.X = Int1.X
        Else
            dpP1.X = MidFStyleline.X
            dpP1.Y = -udtSetting.LFDartLength
            AddLineBP(WaistLeftDart, dpP1)
            If -udtSetting.LFDartLength <> FrontFinLength Then
                dpP0.X = MidFStyleline.X
                dpP0.Y = -udtSetting.LFDartLength
                dpP1.X = MidFStyleline.X
                dpP1.Y = FrontFinLength
                AddLineBP(dpP0, dpP1)
            End If
        End If


        ' CalcBackArmDepth sets the back underarm from the front side seam length. XOffset then
        ' becomes the X shift that puts BArmDepth on FArmDepth, and every back point of the panel
        ' is moved by it.
        Call CalcBackArmDepth(gdFSideseamLength, BSideWaist, BArmDepth)
        XOffset = FArmDepth.X - BArmDepth.X
        BArmscyeTop.X = BArmscyeTop.X + XOffset
        BArmscyeTop.Y = BArmscyeTop.Y
        BArmDepth.X = BArmDepth.X + XOffset
        BUDartPoint.X = BUDartPoint.X + XOffset
        MidBStyleline.X = MidBStyleline.X + XOffset

        WaistRightDart.X = BUDartPoint.X + BWDart / 2
        WaistRightDart.Y = 0
        dpP1.X = BArmscyeTop.X
        dpP1.Y = BArmscyeTop.Y - 0.25
        ' The back part of the lower armhole runs from the shifted back armhole end to the shared
        ' underarm point FArmDepth, through a point 0.25 below that end. Its length completes
        ' gdBArmLength.
        AddArcBP(BArmscyeTop, dpP1, FArmDepth)
        gdBArmBot = LENGTHOFARC(BArmscyeTop, dpP1, FArmDepth)
        gdBArmLength = gdBArmTop + gdBArmBot
        FilledCircleMarking(BArmscyeTop)

        dpP1.X = MidBStyleline.X
        dpP1.Y = BUDartPoint.Y + 0.25
        dpP2.X = MidBStyleline.X
        dpP2.Y = BUDartPoint.Y
        AddArcBP(BArmscyeTop, dpP1, dpP2)
        FilledCircleMarking(dpP2)

        dpP0.X = MidBStyleline.X
        dpP0.Y = BUDartPoint.Y
        AddLineBP(dpP0, WaistRightDart)
        dpP0.X = BUDartPoint.X + BWDart / 2
        dpP0.Y = 0
        FilledCircleMarking(dpP0)

        ' The back half of the panel is finished at FrontFinLength, the same hem Y as the front
        ' half, so that the hem line drawn below is one straight segment from the back style line
        ' to the front style line.
        If (FrontFinLength = 0) Then
            MidBStyleline.X = WaistRightDart.X
        ElseIf (FrontFinLength > -udtSetting.LBDartLength) Then
            P0.X = -gdBodyWidth
            P0.Y = FrontFinLength
            P1.X = -BHip
            P1.Y = FrontFinLength
            dpP1.X = MidBStyleline.X
            dpP1.Y = -udtSetting.LBDartLength
            Call FindInt(WaistRightDart, dpP1, P0, P1, Int1)
            AddLineBP(WaistRightDart, Int1)
            MidBStyleline.X = Int1.X
        Else
            dpP1.X = BUDartPoint.X
            dpP1.Y = -udtSetting.LBDartLength
            AddLineBP(WaistRightDart, dpP1)
            If -udtSetting.LBDartLength <> FrontFinLength Then
                dpP0.X = MidBStyleline.X
                dpP0.Y = -udtSetting.LBDartLength
                dpP1.X = MidBStyleline.X
                dpP1.Y = FrontFinLength
                AddLineBP(dpP0, dpP1)
            End If
        End If


        ' The grainline runs through the joined underarm point, from 2 below arm depth to 2 above
        ' the hem.
        dpP0.X = FArmDepth.X
        dpP0.Y = FArmDepth.Y - 2
        dpP1.X = FArmDepth.X
        dpP1.Y = FrontFinLength + 2
        Call DrawGrainline(dpP0, dpP1)
        dpP0.X = MidBStyleline.X
        dpP0.Y = FrontFinLength
        dpP1.X = MidFStyleline.X
        dpP1.Y = FrontFinLength
        AddLineBP(dpP0, dpP1)

        dpP0.X = FArmDepth.X + 1
        dpP0.Y = FArmDepth.Y - 2
        gsPieceName = "Side Panel"
        Call DrawText(dpP0, 102)

        If udtSetting.SeamAll > 0 Then Call AddSeams(102, colUSFront, True)
        dpP0.X = FSideHip.X / 2
        dpP0.Y = 0
        Call SeparatePieces(102, dpP0)
    End Sub
    ''' <summary>
    ''' Drafts a three-piece front: the front on layer 100, a front center panel on layer 102 and a
    ''' side front on layer 103. The panel lies between two seams 3 units apart. The shoulder and
    ''' armhole points are pivoted about the bust point as in the shoulder princess style, and the
    ''' three waist lengths are added into gdFStWaistLen.
    ''' </summary>
    Friend Sub DressPrincessPanelFront()
        Try
            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)

            Call GetDressWaistLength(FrontFinLength, BackFinLength)
            FrontFinLength -= udtSetting.Blousing
            BackFinLength -= udtSetting.Blousing

            Call BustCupAdjustment(BustAdj)
            Call GetFrontDartPoint(FUDartPoint, FLDartPoint)
            Call GetChest(FChest, BChest)
            Call GetWaist(FWaist, BWaist)
            Call GetHip(FHip, BHip)

            Depth = (udtMeas.Cf / 3) * 2
            ' The dart width is half of the hip, less 0.75, minus the waist. For example, FHip 10
            ' and FWaist 7 give (10 - 0.75 - 7) / 2 = 1.125, so each leg sits 0.5625 from its dart
            ' center.
            FWDart = (FHip - 0.75 - FWaist) / 2
            Call CalcSheathSideBustDart(SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt)
            SideDartAngle = CalcAngle(FUDartPoint, SideTop, SideBottom)
            FArmDepth.Y += BustAdj * 2
            Depth = (udtMeas.Cf / 3) * 2
            WaistRightDart.X = FUDartPoint.X + FWDart / 2
            WaistRightDart.Y = FrontFinLength
            WaistLeftDart.X = FUDartPoint.X - FWDart / 2
            WaistLeftDart.Y = FrontFinLength
            ' The second seam's dart is centered 3 units toward the side from the bust point. Its
            ' top, SideFUDartPoint, sits UFDartLength plus 1 below the bust point.
            SideWaistLeftDart.X = FUDartPoint.X - 3 - FWDart / 2
            SideWaistLeftDart.Y = FrontFinLength
            SideWaistRightDart.X = FUDartPoint.X - 3 + FWDart / 2
            SideWaistRightDart.Y = FrontFinLength
            SideFUDartPoint.X = FUDartPoint.X - 3
            SideFUDartPoint.Y = FUDartPoint.Y - udtSetting.UFDartLength - 1

            Call DrawNecklineFront(SideDartAngle, FrontFinLength, BustAdj, 100, colUFront)
            Call CalcFrontShoulderPt(NeckPt, ShoulderPt)
            Call CalcFrontArmhole(FArmDepth, UarmMid, ArmscyeTop, LArmMid, ArmscyeBottom)
            LegLength = LINELENGTH(NeckPt, ShoulderPt)
            LegLength = LegLength / 2 + udtSetting.ShoulderDartPos
            Locate(NeckPt, ShoulderPt, LegLength, ShoulderRight)
            LegLength = LINELENGTH(FUDartPoint, ArmscyeTop)
            LinePt(FUDartPoint, ArmscyeTop, LegLength, SideDartAngle, ArmscyeBottom)
            LegLength = LINELENGTH(FUDartPoint, LArmMid)
            LinePt(FUDartPoint, LArmMid, LegLength, SideDartAngle, LArmMid)
            LegLength = LINELENGTH(FUDartPoint, FArmDepth)
            LinePt(FUDartPoint, FArmDepth, LegLength, SideDartAngle, FArmDepth)
            ArmscyeTop.X = ArmscyeBottom.X
            ArmscyeTop.Y = ArmscyeBottom.Y
            LegLength = LINELENGTH(FUDartPoint, UarmMid)
            LinePt(FUDartPoint, UarmMid, LegLength, SideDartAngle, UarmMid)
            LegLength = LINELENGTH(FUDartPoint, ShoulderPt)
            LinePt(FUDartPoint, ShoulderPt, LegLength, SideDartAngle, ShoulderPt)
            LegLength = LINELENGTH(FUDartPoint, ShoulderRight)
            LinePt(FUDartPoint, ShoulderRight, LegLength, SideDartAngle, ShoulderLeft)
            AddLineBP(NeckPt, ShoulderRight)
            Call DrawBustPt()
            AddLineBP(ShoulderRight, FUDartPoint)
            AddLineBP(FUDartPoint, WaistRightDart)
            Locate(FUDartPoint, ShoulderRight, 2, P0)
            Locate(FUDartPoint, WaistRightDart, 2, P1)
            FilledRectangleMarking(P0)
            FilledRectangleMarking(P1)
            ' The front's waist runs from the right dart leg to center front at X = 0, and its
            ' length is kept for the total.
            dpP0.X = 0
            dpP0.Y = WaistRightDart.Y
            AddLineBP(WaistRightDart, dpP0)

            Dim RightFSldLth As Double = LINELENGTH(WaistRightDart, dpP0)

            gActiveCAD.SetLayer(-1, 102)
            gActiveCAD.SetColor(-1, colUSFront)

            AddLineBP(ShoulderLeft, ShoulderPt)
            Call DrawUpperFrontArmhole(NeckPt, ShoulderPt, UarmMid, ArmscyeTop)
            Locate(FUDartPoint, ShoulderLeft, 2, P0)
            Locate(FUDartPoint, WaistLeftDart, 2, P1)
            Locate(FUDartPoint, WaistLeftDart, 1.75, P2)
            FilledRectangleMarking(P0)
            FilledRectangleMarking(P1)
            AddLineBP(ShoulderLeft, P0)
            ' Unlike the empire styles, the panel's seam continues from its waist marker straight
            ' down to the left waist dart leg at hem level.
            AddLineBP(WaistLeftDart, P1)
            AddArcBP(P0, P2, P1)
            FilledRectangleMarking(P0)
            FilledRectangleMarking(P1)
            dpP0.X = WaistLeftDart.X - 2
            dpP0.Y = P0.Y
            dpP1.X = WaistLeftDart.X - 2
            dpP1.Y = FrontFinLength + 1
            Call DrawGrainline(dpP0, dpP1)

            ' The panel's second seam runs from the turned armhole point to the second dart top
            ' and down to that dart's right leg. The waist between the two darts is this panel's
            ' share of the waist length.
            AddLineBP(ArmscyeBottom, SideFUDartPoint)
            AddLineBP(SideFUDartPoint, SideWaistRightDart)
            FilledRectangleMarking(ArmscyeBottom)
            FilledRectangleMarking(SideFUDartPoint)
            AddLineBP(SideWaistRightDart, WaistLeftDart)


            Dim UndrFSldLth As Double = LINELENGTH(SideWaistRightDart, WaistLeftDart)

            gActiveCAD.SetLayer(-1, 103)
            gActiveCAD.SetColor(-1, colUSSFront)

            ' The side front repeats the second seam from the armhole down to the left leg of the
            ' second dart.
            AddLineBP(ArmscyeBottom, SideFUDartPoint)

            FilledRectangleMarking(SideFUDartPoint)
            AddLineBP(SideFUDartPoint, SideWaistLeftDart)
            Call DrawLowerFrontArmhole(ArmscyeBottom, FArmDepth, LArmMid)

            ' The side waist is moved to the hem level before the side seam length is stored for
            ' the back.
            FSideWaist.Y = FrontFinLength
            gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)
            AddLineBP(FArmDepth, FSideWaist)
            AddLineBP(SideWaistLeftDart, FSideWaist)


            Dim LeftFSldLth As Double = LINELENGTH(SideWaistLeftDart, FSideWaist)
            ' The total waist length counts only the fabric on the three pieces, so both dart
            ' openings are left out. For example, 3.5 + 2 + 1.5 gives 7.
            gdFStWaistLen = RightFSldLth + UndrFSldLth + LeftFSldLth


            dpP0.X = SideWaistLeftDart.X - 2
            dpP0.Y = FArmDepth.Y
            dpP1.X = SideWaistLeftDart.X - 2
            dpP1.Y = FrontFinLength + 1
            Call DrawGrainline(dpP0, dpP1)
            dpP0.X = ShoulderRight.X + 2
            dpP0.Y = FArmDepth.Y - 1
            gsPieceName = "Front"
            Call DrawStyleText(dpP0, 100)
            dpP0.X = SideWaistRightDart.X + 0.5
            dpP0.Y = FArmDepth.Y - 1
            gsPieceName = "Front Center Panel"
            Call DrawText(dpP0, 102)
            dpP0.X = FArmDepth.X + 1
            dpP0.Y = FArmDepth.Y - 1
            gsPieceName = "Side Front"
            Call DrawText(dpP0, 103)
            If (udtSetting.SeamAll > 0) Then Call AddSeams(100, colUFront, True)
            If (udtSetting.SeamAll > 0) Then Call AddSeams(102, colUSFront, True)
            If (udtSetting.SeamAll > 0) Then Call AddSeams(103, colUSSFront, True)
            ' The center panel is moved by the helper's offset and the side front 3 units further
            ' left.
            Call GetSeparatePiecesFrontOffset(dpP0)
            SeparatePieces(102, dpP0)
            dpP0.X = dpP0.X - 3
            SeparatePieces(103, dpP0)
        Catch ex As Exception
            Dim st As String
            st = Reflection.MethodBase.GetCurrentMethod().Name
            Call GeneralError(st, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Drafts the matching three-piece back: the back on layer 104, a back center panel on layer
    ''' 105 and a side back on layer 106. The second seam lies 3 units toward the side from the back
    ''' dart, and the three waist lengths are added into gdBStWaistLen.
    ''' </summary>
    Friend Sub DressPrincessPanelBack()
        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)

        Call GetDressWaistLength(FrontFinLength, BackFinLength)
        FrontFinLength -= udtSetting.Blousing
        BackFinLength -= udtSetting.Blousing
        Call GetBackDartPoint(BUDartPoint, BLDartPoint)

        Call GetChest(FChest, BChest)
        Call GetWaist(FWaist, BWaist)
        Call GetHip(FHip, BHip)
        Depth = (udtMeas.Cf / 3) * 2
        BWDart = GetBackDartWidth(BWaist, BHip)
        BArmDepth.X = -(gdBodyWidth - BChest)
        BArmDepth.Y = Depth
        BSideWaist.X = -(gdBodyWidth - (BHip - 0.75))
        BSideWaist.Y = 0

        ' The dart width uses the hip-minus-waist formula and replaces the GetBackDartWidth value.
        ' For example, BHip 9.5 and BWaist 7 give (9.5 - 0.75 - 7) / 2 = 0.875.
        BWDart = (BHip - 0.75 - BWaist) / 2
        WaistRightDart.X = BUDartPoint.X + BWDart / 2
        WaistRightDart.Y = BackFinLength
        WaistLeftDart.X = BUDartPoint.X - BWDart / 2
        WaistLeftDart.Y = BackFinLength
        SideWaistLeftDart.X = BUDartPoint.X + 3 - BWDart / 2
        SideWaistLeftDart.Y = BackFinLength
        SideWaistRightDart.X = BUDartPoint.X + 3 + BWDart / 2
        SideWaistRightDart.Y = BackFinLength
        SideBUDartPoint.X = BUDartPoint.X + 3
        SideBUDartPoint.Y = BUDartPoint.Y

        Call DrawNecklineBack(BackFinLength, 104, colUBack)
        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)

        'back shoulder darts
        Call CalcBackArmDepth(gdFSideseamLength, BSideWaist, BArmDepth)
        Call CalcBackShoulderDarts()
        ShoulderPt.X = gdpBShldPt.X
        ShoulderPt.Y = gdpBShldPt.Y


        Call CalcBackArmhole(ShoulderPt, BArmDepth, UarmMid, ArmscyeTop, LArmMid, ArmscyeBottom)

        AddLineBP(gdpBNeckPt, gdpLeftBackDt)
        AddLineBP(gdpBShoulderDtPt, gdpLeftBackDt)
        AddLineBP(BUDartPoint, WaistLeftDart)

        dpP1.X = BUDartPoint.X
        dpP1.Y = BUDartPoint.Y + 0.25
        AddArcBP(gdpBShoulderDtPt, dpP1, BUDartPoint)

        FilledCircleMarking(BUDartPoint)

        ' The back panel's waist runs from the left dart leg to center back at -gdBodyWidth.
        dpP0.X = -gdBodyWidth
        dpP0.Y = WaistLeftDart.Y
        AddLineBP(WaistLeftDart, dpP0)
        Dim LeftFBSldLth As Double = LINELENGTH(WaistLeftDart, dpP0)

        gActiveCAD.SetLayer(-1, 105)
        gActiveCAD.SetColor(-1, colUSBack)

        AddLineBP(gdpBShoulderDtPt, gdpRightBackDt)
        AddLineBP(ShoulderPt, gdpRightBackDt)
        Call DrawUpperBackArmhole(ShoulderPt, UarmMid, ArmscyeTop)
        AddLineBP(BUDartPoint, WaistRightDart)

        dpP1.X = BUDartPoint.X
        dpP1.Y = BUDartPoint.Y + 0.25
        AddArcBP(gdpBShoulderDtPt, dpP1, BUDartPoint)
        FilledCircleMarking(BUDartPoint)
        dpP0.X = WaistRightDart.X + 1
        dpP0.Y = ArmscyeTop.Y
        dpP1.X = WaistRightDart.X + 1
        dpP1.Y = BackFinLength + 1
        Call DrawGrainline(dpP0, dpP1)

        ' The center panel's second seam starts at the upper armhole end and runs down through
        ' SideBUDartPoint to the left leg of the second dart.
        AddLineBP(ArmscyeTop, SideBUDartPoint)
        AddLineBP(SideBUDartPoint, SideWaistLeftDart)
        FilledCircleMarking(ArmscyeTop)
        AddLineBP(WaistRightDart, SideWaistLeftDart)
        Dim RightBSldLth As Double = LINELENGTH(WaistRightDart, SideWaistLeftDart)
        gActiveCAD.SetLayer(-1, 106)
        gActiveCAD.SetColor(-1, colUSSBack)
        ' The side waist is moved to the hem and the underarm is worked out again from it, before
        ' the side back's armhole and side seam are drawn.
        BSideWaist.X = -(gdBodyWidth - (BHip - 0.75))
        BSideWaist.Y = BackFinLength

        Call CalcBackArmDepth(gdFSideseamLength, BSideWaist, BArmDepth)
        AddLineBP(ArmscyeTop, SideBUDartPoint)
        AddLineBP(SideBUDartPoint, SideWaistRightDart)
        Call DrawLowerBackArmhole(ArmscyeTop, BArmDepth, LArmMid)
        If (udtStyle.WaistFit = 2) Then
            BSideWaist.X = BArmDepth.X
            gdpBSideWaist.X = BSideWaist.X
        End If

        AddLineBP(BArmDepth, BSideWaist)
        AddLineBP(SideWaistRightDart, BSideWaist)
        Dim LeftBSldLth As Double = LINELENGTH(SideWaistRightDart, BSideWaist)
        gdBStWaistLen = LeftFBSldLth + RightBSldLth + LeftBSldLth

        dpP0.X = BArmDepth.X - 2
        dpP0.Y = BArmDepth.Y
        dpP1.X = BArmDepth.X - 2
        dpP1.Y = BackFinLength + 1
        Call DrawGrainline(dpP0, dpP1)

        dpP0.X = -(gdBodyWidth - 1)
        dpP0.Y = Depth
        gsPieceName = "Back"
        Call DrawText(dpP0, 104)

        dpP0.X = BUDartPoint.X + 1
        dpP0.Y = BUDartPoint.Y + 1
        gsPieceName = "Back Center Panel"
        Call DrawText(dpP0, 105)

        dpP0.X = BArmDepth.X - 3
        dpP0.Y = BArmDepth.Y - 2
        gsPieceName = "Side Back"
        Call DrawText(dpP0, 106)
        'add seam allowance
        If udtSetting.SeamAll > 0 Then Call AddSeams(104, colUBack, True)
        If udtSetting.SeamAll > 0 Then Call AddSeams(105, colUSBack, True)
        If udtSetting.SeamAll > 0 Then Call AddSeams(106, colUSSBack, True)


        ' The three back layers are placed right to left: the side back at the helper's offset,
        ' then the center panel and the back, each 3 units further left.
        Call GetSeparatePiecesBackOffset(dpP0)
        SeparatePieces(106, dpP0)
        gdSideBackXOffset = dpP0.X
        dpP0.X = dpP0.X - 3
        SeparatePieces(105, dpP0)
        dpP0.X = dpP0.X - 3
        SeparatePieces(104, dpP0)
        gdBackXOffset = dpP0.X
    End Sub
    ''' <summary>
    ''' Drafts a four-piece Victorian bodice front: Center Front on layer 100, Front on layer 101,
    ''' Mid Side Front on layer 102 and Side Front on layer 103. The side dart angle is combined
    ''' with the waist dart angle before the upper points are pivoted. The seam curves run from the
    ''' shoulder and armhole down to points set along the waist. The method calls
    ''' BodiceVictorianBack at the end.
    ''' </summary>
    Friend Sub BodiceVictorianFront()
        Dim MidSideFront As Point2d
        Dim MidSideSeam As Point2d
        Dim centerfront As Point2d
        Dim backwaist As Point2d
        Dim SideArmscyeBottom As Point2d
        Dim SideArmscyeTop As Point2d
        Try
            Call BustCupAdjustment(BustAdj)
            Call GetFrontDartPoint(FUDartPoint, FLDartPoint)
            Call GetChest(FChest, BChest)
            Call GetWaist(FWaist, BWaist)
            Call GetHip(FHip, BHip)
            Call GetFrontDartPoint(FUDartPoint, FLDartPoint)
            Depth = (udtMeas.Cf / 3) * 2

            Call CalcSheathSideBustDart(SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt)
            SideDartAngle = CalcAngle(FUDartPoint, SideTop, SideBottom)
            ' CalcBodiceSideBustDart fills in the waist dart legs and the side armhole points that
            ' the rest of the draft uses.
            Call CalcBodiceSideBustDart(WaistLeftDart, WaistRightDart, SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt, SideArmscyeBottom, SideArmscyeTop)
            FSideWaist.X = -(FHip - 0.75)
            FSideWaist.Y = 0
            ' Adding the waist dart's opening to the side dart's means that CalcUpperFrontDarts
            ' pivots the upper points by both openings together.
            WaistDartAngle = CalcAngle(FUDartPoint, WaistLeftDart, WaistRightDart)
            SideDartAngle += WaistDartAngle
            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)

            ' The bodice ends the blousing amount below the waist, since the fin lengths are set
            ' here rather than read.
            FrontFinLength = -udtSetting.Blousing
            BackFinLength = -udtSetting.Blousing
            Call DrawNecklineFront(SideDartAngle, FrontFinLength, BustAdj, 100, colUFront)
            Call CalcFrontShoulderPt(NeckPt, ShoulderPt)
            Call CalcFrontArmhole(FArmDepth, UarmMid, ArmscyeTop, LArmMid, ArmscyeBottom)
            Call CalcUpperFrontDarts(NeckPt, ShoulderPt, FUDartPoint, UarmMid, LArmMid, FArmDepth, SideDartAngle, ShoulderRight, ShoulderLeft, ArmscyeTop, ArmscyeBottom)
            Depth = (udtMeas.Cf / 3) * 2
            dpP1.X = WaistLeftDart.X - 0.25
            dpP1.Y = WaistLeftDart.Y
            ' The side waist is found along an arc from the left dart leg, at the waist length
            ' left over after the part from center front to the right leg. For example, FWaist 7
            ' with WaistRightDart.X at -3 gives 4.
            LegLength = FWaist - Math.Abs(WaistRightDart.X)
            LocatePtArc(WaistLeftDart, dpP1, FSideWaist, LegLength, FSideWaist)

            ' FSideWaist is then turned about the bust point by the waist dart's angle, to match
            ' the pivot applied above.
            LegLength = LINELENGTH(FUDartPoint, FSideWaist)
            LinePt(FUDartPoint, FSideWaist, LegLength, WaistDartAngle, FSideWaist)
            AddLineBP(FUDartPoint, gdpNeckBottom)

            ' The center front piece's lower edge ends halfway from center front to the right dart
            ' leg, and its seam arcs from the bust point down to that point.
            centerfront.X = WaistRightDart.X / 2
            centerfront.Y = WaistRightDart.Y
            dpP1.X = centerfront.X
            dpP1.Y = centerfront.Y + 0.25
            AddArcBP(FUDartPoint, dpP1, centerfront)
            Locate(FUDartPoint, gdpNeckBottom, 2, P0)
            Locate(FUDartPoint, WaistRightDart, 2, P1)
            FilledRectangleMarking(FUDartPoint)
            AddLineBP(backwaist, centerfront)


            dpP0.X = FUDartPoint.X + 0.5
            dpP0.Y = gdpNeckBottom.Y - 4
            gsPieceName = "Center Front"
            Call DrawStyleText(dpP0, 100)

            gActiveCAD.SetLayer(-1, 101)
            gActiveCAD.SetColor(-1, colUCFront)

            LegLength = LINELENGTH(NeckPt, ShoulderPt)
            LegLength = LegLength / 2 + udtSetting.ShoulderDartPos
            Locate(NeckPt, ShoulderPt, LegLength, ShoulderRight)
            AddLineBP(NeckPt, ShoulderRight)
            AddLineBP(gdpNeckTop, FUDartPoint)

            dpP1.X = centerfront.X
            dpP1.Y = centerfront.Y + 0.25

            AddArcBP(FUDartPoint, dpP1, centerfront)


            ' WaistLeftDart is reused as the point one third of the way from centerfront toward
            ' the side waist. For example, a 6-unit waist puts it 2 from centerfront.
            LegLength = LINELENGTH(FSideWaist, centerfront)
            Locate(centerfront, FSideWaist, LegLength / 3, WaistLeftDart)
            ' P0 is placed 0.25 from the shoulder seam point toward the neck and then moved 0.25
            ' by LinePt at -gdRAngle. It bows the shoulder-to-waist curve off the straight line.
            Locate(ShoulderRight, NeckPt, 0.25, P0)
            LinePt(ShoulderRight, P0, 0.25, -gdRAngle, P0)
            AddArcBP(ShoulderRight, P0, WaistLeftDart)
            FilledRectangleMarking(FUDartPoint)
            AddLineBP(WaistLeftDart, centerfront)
            dpP0.X = gdpNeckTop.X
            dpP0.Y = gdpNeckTop.Y - 0.5
            dpP1.X = gdpNeckTop.X
            dpP1.Y = FArmDepth.Y
            Call DrawGrainline(dpP0, dpP1)
            dpP0.X = gdpNeckTop.X - 1
            dpP0.Y = gdpNeckBottom.Y - 3
            gsPieceName = "Front"
            Call DrawText(dpP0, 101)

            gActiveCAD.SetLayer(-1, 102)
            gActiveCAD.SetColor(-1, colUSFront)

            ' The mid side front shares the same shoulder-to-waist arc, so both edges of that seam
            ' follow one curve.
            AddLineBP(ShoulderPt, ShoulderRight)
            AddArcBP(ShoulderRight, P0, WaistLeftDart)

            ' MidSideFront, the middle of the lower armhole arc, and MidSideSeam, the middle of
            ' the remaining waist, are where the next seam starts and ends.
            LocateMidArc(ArmscyeBottom, LArmMid, FArmDepth, MidSideFront)
            LocateMid(WaistLeftDart, FSideWaist, MidSideSeam)
            dpP1.X = MidSideSeam.X - 0.1
            dpP1.Y = MidSideSeam.Y + 0.25
            AddArcBP(MidSideFront, dpP1, MidSideSeam)

            AddLineBP(WaistLeftDart, MidSideSeam)

            Call DrawUpperFrontArmhole(NeckPt, ShoulderPt, UarmMid, ArmscyeTop)

            ' The control point for the upper part of the split armhole is placed 0.25 past half
            ' the arc length from the underarm. If that lands below MidSideFront, the point 0.25
            ' short of half is used instead.
            LegLength = LENGTHOFARC(ArmscyeBottom, LArmMid, FArmDepth)
            LocatePtArc(FArmDepth, LArmMid, ArmscyeBottom, LegLength / 2 + 0.25, P0)
            If P0.Y < MidSideFront.Y Then
                LocatePtArc(FArmDepth, LArmMid, ArmscyeBottom, LegLength / 2 - 0.25, P0)
            End If
            AddArcBP(MidSideFront, P0, ArmscyeBottom)

            dpP0.X = MidSideFront.X + 1
            dpP0.Y = gdpNeckTop.Y - 3
            dpP1.X = MidSideFront.X + 1
            dpP1.Y = FArmDepth.Y - 1
            Call DrawGrainline(dpP0, dpP1)
            dpP0.X = MidSideFront.X + 1
            dpP0.Y = gdpNeckBottom.Y - 3
            gsPieceName = "Mid Side Front"
            Call DrawText(dpP0, 102)
            gActiveCAD.SetLayer(-1, 103)
            gActiveCAD.SetColor(-1, colUSSFront)
            ' LArmMid is rebuilt 0.25 right of the underarm point for the side front's part of the
            ' armhole. Its arc length completes gdFArmLength.
            LArmMid.X = FArmDepth.X + 0.25
            LArmMid.Y = FArmDepth.Y

            AddArcBP(MidSideFront, LArmMid, FArmDepth)
            'display length
            gdFArmBot = LENGTHOFARC(ArmscyeBottom, LArmMid, FArmDepth)
            gdFArmLength = gdFArmTop + gdFArmBot

            dpP1.X = MidSideSeam.X - 0.1
            dpP1.Y = MidSideSeam.Y + 0.25
            AddArcBP(MidSideFront, dpP1, MidSideSeam)

            Locate(FUDartPoint, gdpNeckTop, 2, P0)
            Locate(FUDartPoint, WaistLeftDart, 2, P1)
            Locate(FUDartPoint, WaistLeftDart, 1.75, P2)

            dpP0.X = FSideWaist.X - 0.05
            dpP0.Y = FSideWaist.Y + 0.25

            AddLineBP(FArmDepth, FSideWaist)
            gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)
            AddLineBP(MidSideSeam, FSideWaist)

            dpP0.X = MidSideFront.X + 1
            dpP0.Y = MidSideFront.Y - 2
            dpP1.X = MidSideFront.X + 1
            dpP1.Y = MidSideSeam.Y + 4
            Call DrawGrainline(dpP0, dpP1)

            dpP0.X = MidSideFront.X - 1
            dpP0.Y = MidSideFront.Y - 2
            gsPieceName = "Side Front"
            Call DrawText(dpP0, 103)
            'add seam allowance
            If (udtSetting.SeamAll > 0) Then Call AddSeams(100, colUFront, True)
            If (udtSetting.SeamAll > 0) Then Call AddSeams(101, colUCFront, True)
            If (udtSetting.SeamAll > 0) Then Call AddSeams(102, colUSFront, True)
            If (udtSetting.SeamAll > 0) Then Call AddSeams(103, colUSSFront, True)
            ' The three extra front layers are moved by fixed offsets 4 units apart, so their
            ' spacing does not depend on the piece sizes.
            dpP0.X = -4
            dpP0.Y = 0
            SeparatePieces(101, dpP0)
            dpP0.X = -8
            dpP0.Y = 0
            SeparatePieces(102, dpP0)
            dpP0.X = -12
            dpP0.Y = 0
            SeparatePieces(103, dpP0)

            Call BodiceVictorianBack()
        Catch ex As Exception
            Dim st As String
            st = Reflection.MethodBase.GetCurrentMethod().Name
            Call GeneralError(st, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Drafts the matching four-piece Victorian back: Center Back on layer 104, Back on layer 107,
    ''' the mid side back on layer 105 and Side Back on layer 106. The upper back points are pivoted
    ''' about the dart point by the waist dart's angle in the opposite direction. The side seam is
    ''' then cut to the front side seam length.
    ''' </summary>
    Friend Sub BodiceVictorianBack()
        giBBodySide = 0
        Call GetChest(FChest, BChest)
        Call GetWaist(FWaist, BWaist)
        Call GetBackDartPoint(BUDartPoint, BLDartPoint)
        BWDart = GetBackDartWidth(BWaist, BHip)
        Depth = (udtMeas.Cf / 3) * 2

        BSideWaist.X = -(gdBodyWidth - (BHip - 0.75))
        BSideWaist.Y = 0

        BArmDepth.X = -(gdBodyWidth - BChest)
        BArmDepth.Y = Depth


        ' The underarm point is lowered by udtSetting.Armdrop along the line toward the side
        ' waist.
        Locate(BArmDepth, BSideWaist, udtSetting.Armdrop, BArmDepth)

        Call DrawNecklineBack(BackFinLength, 104, colUBack)

        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)

        ' BNeckPt is placed 2 units in from the shoulder point toward the back neck. It is where
        ' the center back and back pieces meet the shoulder.
        Call Locate(gdpBShldPt, gdpBNeckPt, 2, BNeckPt)

        ShoulderPt.X = gdpBShldPt.X
        ShoulderPt.Y = gdpBShldPt.Y

        Call CalcBackArmhole(ShoulderPt, BArmDepth, UarmMid, ArmscyeTop, LArmMid, ArmscyeBottom)
        ' The dart point is raised to the armhole level so that all upper points are pivoted about
        ' a point on that line.
        BUDartPoint.Y = ArmscyeTop.Y
        WaistLeftDart.X = BUDartPoint.X - BWDart / 2
        WaistLeftDart.Y = 0
        WaistRightDart.X = BUDartPoint.X + BWDart / 2
        WaistRightDart.Y = 0
        ' Each upper point keeps its distance from the dart point and is turned by -dAngle, the
        ' waist dart's opening taken in the other direction.
        dAngle = CalcAngle(BUDartPoint, WaistLeftDart, WaistRightDart)
        LegLength = LINELENGTH(BUDartPoint, BNeckPt)
        LinePt(BUDartPoint, BNeckPt, LegLength, -dAngle, BNeckPt)
        LegLength = LINELENGTH(BUDartPoint, ShoulderPt)
        LinePt(BUDartPoint, ShoulderPt, LegLength, -dAngle, ShoulderPt)
        LegLength = LINELENGTH(BUDartPoint, UarmMid)
        LinePt(BUDartPoint, UarmMid, LegLength, -dAngle, UarmMid)
        LegLength = LINELENGTH(BUDartPoint, ArmscyeTop)
        LinePt(BUDartPoint, ArmscyeTop, LegLength, -dAngle, ArmscyeTop)
        LegLength = LINELENGTH(BUDartPoint, LArmMid)
        LinePt(BUDartPoint, LArmMid, LegLength, -dAngle, LArmMid)
        LegLength = LINELENGTH(BUDartPoint, BArmDepth)
        LinePt(BUDartPoint, BArmDepth, LegLength, -dAngle, BArmDepth)


        LocateMid(BNeckPt, ShoulderPt, ShoulderLeft)
        dpP1.X = BSideWaist.X - 0.25
        dpP1.Y = BSideWaist.Y + 0.05

        ' The back side waist is found along an arc from the right dart leg, at the back waist
        ' left after the part from center back to the left leg. For example, with gdBodyWidth 20,
        ' WaistLeftDart.X of -17 and BWaist 8, that is 8 - 3 = 5.
        LegLength = BWaist - (gdBodyWidth - Math.Abs(WaistLeftDart.X))
        LocatePtArc(WaistRightDart, dpP1, BSideWaist, LegLength, BSideWaist)

        ' A back neck depth setting above 6 is capped at 6, and the cap is written back into
        ' udtSetting.
        If (udtSetting.BNeckDepth > 6) Then udtSetting.BNeckDepth = 6
        Dim NeckDepth As Double
        Dim RectTopLine As Point2d
        Dim NeckArcPt As Point2d
        Dim CBWaistDart As Point2d
        Dim CBWaist As Point2d
        Dim MidBackWaist As Point2d
        Dim MidSideSeam As Point2d
        NeckDepth = udtMeas.Cb - udtSetting.BNeckDepth
        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)

        ' The vertical line just outside half the torso dart position is intersected with the arc
        ' from center back at neck depth. RectTopLine is the top corner of the center back piece.
        dpP0.X = -gdBodyWidth
        dpP0.Y = NeckDepth
        dpP1.X = -(gdBodyWidth - 0.5)
        dpP1.Y = NeckDepth
        P0.X = -(gdBodyWidth - udtSetting.BTorsoDartPosition / 2 - 1)
        P0.Y = 0
        P1.X = -(gdBodyWidth - udtSetting.BTorsoDartPosition / 2 - 1)
        P1.Y = BUDartPoint.Y + 5
        Dim intCode As Long
        FindArcInt(P0, P1, dpP0, dpP1, BNeckPt, RectTopLine, NeckArcPt, intCode)
        LegLength = LENGTHOFARC(dpP0, dpP1, RectTopLine)

        ' NeckArcPt is set 0.25 past that corner along the arc. If it lands left of the corner, it
        ' is measured again from the other end with a negative length.
        LocatePtArc(dpP0, dpP1, BNeckPt, LegLength + 0.25, NeckArcPt)
        If (NeckArcPt.X < RectTopLine.X) Then LocatePtArc(BNeckPt, dpP1, dpP0, -(LegLength + 0.25), NeckArcPt)

        AddArcBP(dpP0, dpP1, RectTopLine)

        CBWaistDart.X = -(gdBodyWidth - udtSetting.BTorsoDartPosition / 2)
        CBWaistDart.Y = WaistLeftDart.Y
        dpP1.X = CBWaistDart.X
        dpP1.Y = CBWaistDart.Y + 0.25
        AddArcBP(RectTopLine, dpP1, CBWaistDart)
        CBWaist.X = -gdBodyWidth
        CBWaist.Y = 0
        AddLineBP(CBWaist, CBWaistDart)
        dpP0.X = -(gdBodyWidth - 0.5)
        dpP0.Y = RectTopLine.Y - 2
        gsPieceName = "Center Back"
        Call DrawText(dpP0, 104)
        gActiveCAD.SetLayer(-1, 107)
        gActiveCAD.SetColor(-1, colUCBack)

        dpP1.X = CBWaistDart.X
        dpP1.Y = CBWaistDart.Y + 0.25
        AddArcBP(RectTopLine, dpP1, CBWaistDart)
        AddLineBP(BNeckPt, ShoulderLeft)
        AddArcBP(RectTopLine, NeckArcPt, BNeckPt)

        dpP0.X = -gdBodyWidth
        dpP0.Y = BSideWaist.Y
        ' The waist dart is centered at the middle of the waist from center back to the side
        ' waist. Its legs at plus and minus half BWdart end the curves from the shoulder midpoint
        ' on the back and the mid side back.
        Call LocateMid(dpP0, BSideWaist, MidBackWaist)
        P0.X = MidBackWaist.X - BWDart / 2
        P0.Y = 0
        dpP1.X = P0.X
        dpP1.Y = P0.Y + 0.25
        AddArcBP(ShoulderLeft, dpP1, P0)

        AddLineBP(CBWaistDart, P0)


        dpP0.X = RectTopLine.X
        dpP0.Y = RectTopLine.Y - 0.5
        dpP1.X = RectTopLine.X
        dpP1.Y = BArmDepth.Y - 3
        Call DrawGrainline(dpP0, dpP1)
        dpP0.X = RectTopLine.X + 0.5
        dpP0.Y = RectTopLine.Y - 2
        gsPieceName = "Back"
        Call DrawText(dpP0, 107)

        gActiveCAD.SetLayer(-1, 105)
        gActiveCAD.SetColor(-1, colUSBack)

        AddLineBP(ShoulderPt, ShoulderLeft)
        AddArcBP(ShoulderPt, UarmMid, ArmscyeTop)
        P0.X = MidBackWaist.X + BWDart / 2
        P0.Y = 0
        dpP1.X = P0.X
        dpP1.Y = P0.Y + 0.25

        AddArcBP(ShoulderLeft, dpP1, P0)
        ' MidSideSeam is the middle between the dart center and the side waist, held on the waist
        ' line at Y = 0. The armhole-to-waist seam ends there.
        LocateMid(MidBackWaist, BSideWaist, MidSideSeam)

        MidSideSeam.Y = 0
        dpP1.X = MidSideSeam.X
        dpP1.Y = MidSideSeam.Y + 0.25
        AddArcBP(ArmscyeTop, dpP1, MidSideSeam)
        AddLineBP(MidSideSeam, P0)
        dpP0.X = MidBackWaist.X + 2
        dpP0.Y = RectTopLine.Y - 0.5
        dpP1.X = MidBackWaist.X + 2
        dpP1.Y = BArmDepth.Y
        Call DrawGrainline(dpP0, dpP1)

        dpP0.X = MidBackWaist.X + 1.5
        dpP0.Y = RectTopLine.Y - 0.5
        gsPieceName = "Mide Side Back"
        Call DrawText(dpP0, 105)

        gActiveCAD.SetLayer(-1, 106)
        gActiveCAD.SetColor(-1, colUSSBack)

        AddArcBP(ArmscyeTop, LArmMid, BArmDepth)

        dpP1.X = MidSideSeam.X
        dpP1.Y = MidSideSeam.Y + 0.25

        AddArcBP(ArmscyeTop, dpP1, MidSideSeam)


        ' The side waist is moved along the side seam to exactly the front side seam length from
        ' the underarm, and the global copy is updated so that later steps see the matched point.
        Locate(BArmDepth, BSideWaist, gdFSideseamLength, BSideWaist)
        AddLineBP(BArmDepth, BSideWaist)

        gdpBSideWaist.X = BSideWaist.X
        gdpBSideWaist.Y = BSideWaist.Y

        AddLineBP(MidSideSeam, BSideWaist)

        dpP0.X = BArmDepth.X - 2
        dpP0.Y = RectTopLine.Y - 3
        dpP1.X = BArmDepth.X - 2
        dpP1.Y = BArmDepth.Y - 5
        Call DrawGrainline(dpP0, dpP1)
        dpP0.X = BArmDepth.X - 2.25
        dpP0.Y = BArmDepth.Y
        gsPieceName = "Side Back"
        Call DrawText(dpP0, 106)
        'add seam allowance
        If udtSetting.SeamAll > 0 Then Call AddSeams(104, colUBack, True)
        If udtSetting.SeamAll > 0 Then Call AddSeams(107, colUCBack, True)
        If udtSetting.SeamAll > 0 Then Call AddSeams(105, colUSBack, True)
        If udtSetting.SeamAll > 0 Then Call AddSeams(106, colUSSBack, True)


        dpP0.X = -28
        dpP0.Y = 0
        SeparatePieces(104, dpP0)
        dpP0.X = -24
        dpP0.Y = 0
        SeparatePieces(107, dpP0)
        dpP0.X = -20
        dpP0.Y = 0
        SeparatePieces(105, dpP0)
        dpP0.X = -16
        dpP0.Y = 0
        SeparatePieces(106, dpP0)
    End Sub

    ''' <summary>
    ''' Drafts an off-shoulder front with an armhole princess seam. The neckline comes from the
    ''' off-shoulder routines, and the upper armhole point is set from the chest width and level
    ''' settings rather than from CalcFrontArmhole. The method chooses and runs the back draft from
    ''' udtStyle.BDarts.
    ''' </summary>
    Friend Sub DressOffShoulderArmscyePrincessFront()
        Try
            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)

            giFBodySide = 0
            Call GetDressWaistLength(FrontFinLength, BackFinLength)

            Call BustCupAdjustment(BustAdj)
            Call GetFrontDartPoint(FUDartPoint, FLDartPoint)
            Call GetChest(FChest, BChest)
            Call GetWaist(FWaist, BWaist)
            Call GetHip(FHip, BHip)
            FWDart = GetFrontDartWidth(FWaist, FHip)
            Depth = (udtMeas.Cf / 3) * 2
            Call CalcSheathSideBustDart(SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt)
            ' CalcEmpireFrontDarts runs once before and once after the side dart angle and the
            ' bust adjustment. The dart legs are copied only after the second run.
            Call CalcEmpireFrontDarts(SideBottom, FUDartPoint, FrontFinLength, FWaist, FHip, FSideWaist)

            SideDartAngle = CalcAngle(FUDartPoint, SideTop, SideBottom)
            FArmDepth.Y += BustAdj * 2
            Call CalcEmpireFrontDarts(SideBottom, FUDartPoint, FrontFinLength, FWaist, FHip, FSideWaist)

            Call GetEmpireFinLength(FrontFinLength, BackFinLength)
            WaistRightDart.X = gdpEmpireFRDart.X
            WaistRightDart.Y = gdpEmpireFRDart.Y
            WaistLeftDart.X = gdpEmpireFLDart.X
            WaistLeftDart.Y = gdpEmpireFLDart.Y

            ' CalcNeckline and CalcNeckShoulderPoints prepare the neck values, and
            ' FrontOffShoulderNeckline draws the neckline and returns NeckPt and ShoulderPt for
            ' the lines below.
            Call CalcNeckline()
            Call CalcNeckShoulderPoints(BustAdj)
            Call FrontOffShoulderNeckline(NeckPt, ShoulderPt, FrontFinLength, 100, colUFront)

            ' The upper armhole point lies inside the shoulder point by the front chest width. Its
            ' height is halfway between arm depth and udtMeas.Cf, plus the chest level and twice
            ' the bust adjustment. For example, Cf 15 gives Depth 10 and a base height of 12.5.
            ArmscyeTop.X = (gdpFShldPt.X + 0.375 - udtSetting.FChestWidth)
            ArmscyeTop.Y = (udtMeas.Cf - Depth) / 2 + Depth + udtSetting.FChestLevel + BustAdj * 2

            ' The upper armhole's middle point is 0.25 from the shoulder toward the armhole point
            ' and dropped 0.05, which gives the short armhole curve a slight bow.
            Locate(ShoulderPt, ArmscyeTop, 0.25, UarmMid)

            UarmMid.Y = UarmMid.Y - 0.05
            LArmMid.X = FArmDepth.X + 0.25
            LArmMid.Y = FArmDepth.Y
            gdFShLth = LINELENGTH(NeckPt, ShoulderPt)
            LegLength = LINELENGTH(FUDartPoint, ArmscyeTop)
            LinePt(FUDartPoint, ArmscyeTop, LegLength, SideDartAngle, ArmscyeBottom)
            LegLength = LINELENGTH(FUDartPoint, LArmMid)
            LinePt(FUDartPoint, LArmMid, LegLength, SideDartAngle, LArmMid)
            LegLength = LINELENGTH(FUDartPoint, FArmDepth)
            LinePt(FUDartPoint, FArmDepth, LegLength, SideDartAngle, FArmDepth)
            AddLineBP(NeckPt, ShoulderPt)
            Call DrawUpperFrontArmhole(NeckPt, ShoulderPt, UarmMid, ArmscyeTop)
            AddLineBP(ArmscyeTop, FUDartPoint)
            Locate(FUDartPoint, ArmscyeTop, 2, P0)
            Locate(FUDartPoint, WaistRightDart, 2, P1)
            FilledRectangleMarking(P0)
            FilledRectangleMarking(P1)

            gActiveCAD.SetLayer(-1, 102)
            gActiveCAD.SetColor(-1, colUSFront)
            Call DrawLowerFrontArmhole(ArmscyeBottom, FArmDepth, LArmMid)
            FSideWaist.Y = FrontFinLength

            ' The side waist is placed at the hem Y, and with WaistFit 2 also straight below the
            ' underarm, before the side seam length is stored.
            If (udtStyle.WaistFit = 2) Then
                FSideWaist.X = FArmDepth.X
                gdpFSideWaist.X = FSideWaist.X
            End If
            AddLineBP(FArmDepth, FSideWaist)
            gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)
            Locate(FUDartPoint, ArmscyeBottom, 2, P0)
            Locate(FUDartPoint, WaistLeftDart, 2, P1)
            Locate(FUDartPoint, WaistLeftDart, 1.75, P2)
            FilledRectangleMarking(P0)
            FilledRectangleMarking(P1)
            AddLineBP(ArmscyeBottom, P0)
            AddArcBP(P0, P2, P1)
            FilledRectangleMarking(P0)
            FilledRectangleMarking(P1)
            dpP0.X = FArmDepth.X + 3
            dpP0.Y = FArmDepth.Y
            dpP1.X = FArmDepth.X + 3
            dpP1.Y = FrontFinLength + 3
            Call DrawGrainline(dpP0, dpP1)
            Call EmpirePrincessFrontWaistline(P1, FUDartPoint)
            gdFWaistLength = FWaist
            dpP0.X = -3
            dpP0.Y = FArmDepth.Y - 1
            gsPieceName = "Front"
            Call DrawStyleText(dpP0, 100)
            dpP0.X = FArmDepth.X + 4
            dpP0.Y = FArmDepth.Y - 1
            gsPieceName = "Side Front"
            Call DrawText(dpP0, 102)
            If (udtSetting.SeamAll > 0) Then Call AddSeams(100, colUFront, True)
            If (udtSetting.SeamAll > 0) Then Call AddSeams(102, colUSFront, True)
            ' A belt is drafted for length style 2 before the side front is moved away.
            If (udtStyle.ULength = 2) Then Call BeltFront()
            Call GetSeparatePiecesFrontOffset(dpP0)
            SeparatePieces(102, dpP0)

            ' BDarts 6 gives the off-shoulder armscye princess back and 5 the off-shoulder
            ' princess back. Any other value gives the plain off-shoulder back.
            Select Case udtStyle.BDarts
                Case 6
                    Call DressOffShoulderArmscyePrincessBack()
                Case 5
                    Call DressOffShoulderPrincessBack()
                Case Else
                    Call DressOffShoulderBack()
            End Select
        Catch ex As Exception
            Dim st As String
            st = Reflection.MethodBase.GetCurrentMethod().Name
            Call GeneralError(st, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Drafts the off-shoulder back with a seam from the upper armhole to the back dart point. The
    ''' back keeps the neck-to-shoulder arc and upper armhole on layer 104, and the side back takes
    ''' the lower armhole on layer 105.
    ''' </summary>
    Friend Sub DressOffShoulderArmscyePrincessBack()
        giBBodySide = 0
        Call GetDressWaistLength(FrontFinLength, BackFinLength)

        Call GetBackDartPoint(BUDartPoint, BLDartPoint)
        Call GetChest(FChest, BChest)
        Call GetWaist(FWaist, BWaist)
        Call GetHip(FHip, BHip)

        Depth = (udtMeas.Cf / 3) * 2
        BArmDepth.X = -(gdBodyWidth - BChest)
        BArmDepth.Y = Depth
        Call CalcEmpireBackDarts(BArmDepth, BUDartPoint, BackFinLength, BWaist, BHip, BSideWaist)
        Call GetEmpireFinLength(FrontFinLength, BackFinLength)

        ' Without torso darts the side waist moves to the full back waist measure from center back
        ' before the underarm is matched to the front side seam.
        If udtStyle.NumBTorsoDarts = 0 Then BSideWaist.X = -(gdBodyWidth - BWaist)
        Call CalcBackArmDepth(gdFSideseamLength, BSideWaist, BArmDepth)
        Call BackOffShoulderNeckline(NeckPt, ShoulderPt, BackFinLength, 104, colUBack)
        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)


        ' The upper armhole point's height is halfway between the back shoulder point and arm
        ' depth, plus the back chest level. For example, a shoulder at 16 and arm depth at 10 give
        ' 13 before the level is added.
        UarmMid.X = gdpBShldPt.X - 0.5 + udtSetting.BChestWidth
        UarmMid.Y = gdpBShldPt.Y - 0.75 + udtSetting.BChestLevel - udtSetting.Armdrop
        ArmscyeTop.X = UarmMid.X - 0.01
        ArmscyeTop.Y = gdpBShldPt.Y - ((gdpBShldPt.Y - BArmDepth.Y) / 2) + udtSetting.BChestLevel
        ' The off-shoulder top edge is an arc from NeckPt to ShoulderPt through a point 0.25 from
        ' ShoulderPt toward the back shoulder point, raised 0.05.
        Locate(ShoulderPt, gdpBShldPt, 0.25, P2)
        P2.Y = P2.Y + 0.05
        AddArcBP(NeckPt, P2, ShoulderPt)
        Locate(ShoulderPt, ArmscyeTop, 0.25, UarmMid)
        UarmMid.Y = UarmMid.Y - 0.05
        Call DrawUpperBackArmhole(ShoulderPt, UarmMid, ArmscyeTop)
        ' The seam arcs from the upper armhole point to the dart point through a control point
        ' 0.25 left of and 0.1 below it. The side back repeats the same arc so that both edges
        ' match.
        dpP1.X = ArmscyeTop.X - 0.25
        dpP1.Y = ArmscyeTop.Y - 0.1
        AddArcBP(ArmscyeTop, dpP1, BUDartPoint)
        FilledCircleMarking(BUDartPoint)
        gActiveCAD.SetLayer(-1, 105)
        gActiveCAD.SetColor(-1, colUSBack)
        ' LArmMid is set 0.25 below the upper armhole point for the side back's lower armhole
        ' curve.
        LArmMid.X = ArmscyeTop.X
        LArmMid.Y = ArmscyeTop.Y - 0.25

        Call DrawLowerBackArmhole(ArmscyeTop, BArmDepth, LArmMid)
        FilledCircleMarking(ArmscyeTop)
        dpP1.X = ArmscyeTop.X - 0.25
        dpP1.Y = ArmscyeTop.Y - 0.1
        AddArcBP(ArmscyeTop, dpP1, BUDartPoint)

        FilledCircleMarking(BUDartPoint)
        ' The global side waist X is updated whether or not WaistFit is 2.
        If (udtStyle.WaistFit = 2) Then BSideWaist.X = BArmDepth.X
        gdpBSideWaist.X = BSideWaist.X
        AddLineBP(BArmDepth, BSideWaist)
        dpP0.X = BArmDepth.X - 3
        dpP0.Y = BArmDepth.Y
        dpP1.X = BArmDepth.X - 3
        dpP1.Y = BackFinLength + 3
        Call DrawGrainline(dpP0, dpP1)
        Call EmpirePrincessBackWaistline()
        gdBWaistLength = BWaist
        dpP0.X = -(gdBodyWidth - 1)
        dpP0.Y = Depth
        gsPieceName = "Back"
        Call DrawText(dpP0, 104)

        dpP0.X = BUDartPoint.X + 2
        dpP0.Y = BUDartPoint.Y + 1
        gsPieceName = "Side Back"
        Call DrawText(dpP0, 105)
        'add seam allowance
        If udtSetting.SeamAll > 0 Then Call AddSeams(104, colUBack, True)

        If udtSetting.SeamAll > 0 Then Call AddSeams(105, colUSBack, True)
        If (udtStyle.ULength = 2) Then Call BeltBack()
        Call GetSeparatePiecesBackOffset(dpP0)
        SeparatePieces(105, dpP0)
        gdSideBackXOffset = dpP0.X

        ' The back goes 4 units left of the side back rather than the 3 used by the other back
        ' drafts.
        dpP0.X = dpP0.X - 4
        dpP0.Y = 0
        Call SeparatePieces(104, dpP0)
        gdBackXOffset = dpP0.X
    End Sub

    ''' <summary>
    ''' Drafts an off-shoulder front with a shoulder princess seam. The seam ends at the neckline
    ''' are found by FrontPrincessOffShoulderNeckline from the pivoted shoulder point OffSP, while
    ''' ShoulderPt stays unturned for the shoulder line and armhole. The method then chooses and
    ''' runs the back draft from udtStyle.BDarts.
    ''' </summary>
    Friend Sub DressOffShoulderPrincessFront()
        Dim OffSP As Point2d
        Try

            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)

            Call GetDressWaistLength(FrontFinLength, BackFinLength)

            Call BustCupAdjustment(BustAdj)
            Call GetFrontDartPoint(FUDartPoint, FLDartPoint)
            Call GetChest(FChest, BChest)
            Call GetWaist(FWaist, BWaist)
            Call GetHip(FHip, BHip)
            FWDart = GetFrontDartWidth(FWaist, FHip)
            Depth = (udtMeas.Cf / 3) * 2
            Call CalcSheathSideBustDart(SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt)

            Call CalcEmpireFrontDarts(SideBottom, FUDartPoint, FrontFinLength, FWaist, FHip, FSideWaist)

            SideDartAngle = CalcAngle(FUDartPoint, SideTop, SideBottom)
            FArmDepth.Y += BustAdj * 2
            Call CalcEmpireFrontDarts(SideBottom, FUDartPoint, FrontFinLength, FWaist, FHip, FSideWaist)
            WaistRightDart.X = gdpEmpireFRDart.X
            WaistRightDart.Y = gdpEmpireFRDart.Y
            WaistLeftDart.X = gdpEmpireFLDart.X
            WaistLeftDart.Y = gdpEmpireFLDart.Y
            Call GetEmpireFinLength(FrontFinLength, BackFinLength)
            Call CalcNeckline()
            Call CalcNeckShoulderPoints(BustAdj)
            Call CalcFrontShoulderPt(NeckPt, ShoulderPt)
            Call CalcFrontArmhole(FArmDepth, UarmMid, ArmscyeTop, LArmMid, ArmscyeBottom)
            LegLength = LINELENGTH(NeckPt, ShoulderPt)
            LegLength = LegLength / 2 + udtSetting.ShoulderDartPos
            Locate(NeckPt, ShoulderPt, LegLength, ShoulderRight)
            LegLength = LINELENGTH(FUDartPoint, ArmscyeTop)
            LinePt(FUDartPoint, ArmscyeTop, LegLength, SideDartAngle, ArmscyeBottom)
            LegLength = LINELENGTH(FUDartPoint, LArmMid)
            LinePt(FUDartPoint, LArmMid, LegLength, SideDartAngle, LArmMid)
            LegLength = LINELENGTH(FUDartPoint, FArmDepth)
            LinePt(FUDartPoint, FArmDepth, LegLength, SideDartAngle, FArmDepth)
            LegLength = LINELENGTH(FUDartPoint, UarmMid)
            LinePt(FUDartPoint, UarmMid, LegLength, SideDartAngle, UarmMid)
            LegLength = LINELENGTH(FUDartPoint, ShoulderPt)
            ' The turned shoulder point goes into OffSP instead of overwriting ShoulderPt, so the
            ' later shoulder-line and armhole calls still get the unturned point.
            LinePt(FUDartPoint, ShoulderPt, LegLength, SideDartAngle, OffSP)
            LegLength = LINELENGTH(FUDartPoint, ShoulderRight)
            LinePt(FUDartPoint, ShoulderRight, LegLength, SideDartAngle, ShoulderLeft)
            ArmscyeTop.X = ArmscyeBottom.X
            ArmscyeTop.Y = ArmscyeBottom.Y

            ' Returns NeckInt1 and NeckInt2. The front panel's seam starts at NeckInt2 and the
            ' side front's at NeckInt1.
            Call FrontPrincessOffShoulderNeckline(OffSP, ShoulderLeft, ShoulderRight, NeckPt, ShoulderPt, FrontFinLength, NeckInt1, NeckInt2)

            AddLineBP(NeckInt2, FUDartPoint)
            AddLineBP(WaistRightDart, FUDartPoint)
            ' A notch is drawn at the right waist dart leg toward a point 0.25 to its right.
            dpP1.X = WaistRightDart.X + 0.25
            dpP1.Y = WaistRightDart.Y
            DrawNotch(WaistRightDart, dpP1)

            Locate(FUDartPoint, ShoulderRight, 2, P0)
            Locate(FUDartPoint, WaistRightDart, 2, P1)
            FilledRectangleMarking(P0)
            FilledRectangleMarking(P1)
            dpP0.X = 0
            dpP0.Y = WaistRightDart.Y
            AddLineBP(WaistRightDart, dpP0)
            gActiveCAD.SetLayer(-1, 102)
            gActiveCAD.SetColor(-1, colUSFront)

            Call DrawFrontShoulderLine(NeckPt, ShoulderPt, ShoulderRight, ShoulderLeft)

            ' The upper armhole's middle point is rebuilt 0.25 from the shoulder toward the
            ' armhole and dropped 0.05, replacing the turned value before the armhole is drawn.
            Call Locate(ShoulderPt, ArmscyeTop, 0.25, UarmMid)
            UarmMid.Y = UarmMid.Y - 0.05
            Call DrawUpperFrontArmhole(NeckPt, ShoulderPt, UarmMid, ArmscyeTop)
            Call DrawLowerFrontArmhole(ArmscyeBottom, FArmDepth, LArmMid)
            Locate(FUDartPoint, ShoulderLeft, 2, P0)
            Locate(FUDartPoint, WaistLeftDart, 2, P1)
            Locate(FUDartPoint, WaistLeftDart, 1.75, P2)
            FilledRectangleMarking(P0)
            FilledRectangleMarking(P1)
            AddLineBP(NeckInt1, P0)

            AddLineBP(WaistLeftDart, P1)
            AddArcBP(P0, P2, P1)
            FilledRectangleMarking(P0)
            FilledRectangleMarking(P1)

            ' The side seam length is stored once here and again after the WaistFit change, so the
            ' stored value reflects the final side waist.
            FSideWaist.Y = FrontFinLength
            gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)

            FSideWaist.Y = FrontFinLength

            If (udtStyle.WaistFit = 2) Then
                FSideWaist.X = FArmDepth.X
                gdpFSideWaist.X = FSideWaist.X
            End If

            AddLineBP(FArmDepth, FSideWaist)
            gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)
            dpP0.X = FArmDepth.X + 3
            dpP0.Y = FArmDepth.Y
            dpP1.X = FArmDepth.X + 3
            ' The grainline end also allows for the center front waist depth setting.
            dpP1.Y = FrontFinLength + udtSetting.CfWaistDepth + 3
            Call DrawGrainline(dpP0, dpP1)
            Call EmpirePrincessFrontWaistline(P1, FUDartPoint)
            gdFWaistLength = FWaist
            dpP0.X = ShoulderRight.X + 2
            dpP0.Y = FArmDepth.Y - 1
            gsPieceName = "Front"
            Call DrawStyleText(dpP0, 100)
            dpP0.X = FArmDepth.X + 4
            dpP0.Y = FArmDepth.Y - 1
            gsPieceName = "Side Front"
            Call DrawText(dpP0, 102)
            If (udtSetting.SeamAll > 0) Then Call AddSeams(100, colUFront, True)
            If (udtSetting.SeamAll > 0) Then Call AddSeams(102, colUSFront, True)
            If (udtStyle.ULength = 2) Then Call BeltFront()

            Call GetSeparatePiecesFrontOffset(dpP0)
            SeparatePieces(102, dpP0)
            Select Case udtStyle.BDarts
                Case 6
                    Call DressOffShoulderArmscyePrincessBack()
                Case 5
                    Call DressOffShoulderPrincessBack()
                Case Else
                    Call DressOffShoulderBack()
            End Select
        Catch ex As Exception
            Dim st As String
            st = Reflection.MethodBase.GetCurrentMethod().Name
            Call GeneralError(st, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Drafts the off-shoulder back with a shoulder princess seam. BackPrincessOffShoulderNeckline
    ''' returns the neckline crossings that the back and side back seams start from. The back piece
    ''' on layer 104 keeps only that seam, and the side back on layer 105 gets the shoulder, armhole
    ''' and side seam.
    ''' </summary>
    Friend Sub DressOffShoulderPrincessBack()

        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)

        Call GetDressWaistLength(FrontFinLength, BackFinLength)

        Call GetBackDartPoint(BUDartPoint, BLDartPoint)
        Call GetChest(FChest, BChest)
        Call GetWaist(FWaist, BWaist)
        Call GetHip(FHip, BHip)

        Depth = (udtMeas.Cf / 3) * 2
        BWDart = GetBackDartWidth(BWaist, BHip)
        BArmDepth.X = -(gdBodyWidth - BChest)
        BArmDepth.Y = Depth
        BSideWaist.X = -(gdBodyWidth - (BHip - 0.75))
        BSideWaist.Y = 0
        Call CalcEmpireBackDarts(BArmDepth, BUDartPoint, BackFinLength, BWaist, BHip, BSideWaist)
        Call GetEmpireFinLength(FrontFinLength, BackFinLength)

        Call CalcBackArmDepth(gdFSideseamLength, BSideWaist, BArmDepth)

        ShoulderPt.X = gdpBShldPt.X
        ShoulderPt.Y = gdpBShldPt.Y
        NeckPt.X = gdpBNeckPt.X
        NeckPt.Y = gdpBNeckPt.Y


        ' CalcBackShoulderDarts is run before BackPrincessOffShoulderNeckline, and its output is
        ' read by that routine through globals, not through parameters.
        Call CalcBackShoulderDarts()

        Call BackPrincessOffShoulderNeckline(BUDartPoint, NeckPt, ShoulderPt, BackFinLength, NeckInt1, NeckInt2)
        Call CalcBackArmDepth(gdFSideseamLength, BSideWaist, BArmDepth)

        UarmMid.X = gdpBShldPt.X - 0.5 + udtSetting.BChestWidth
        UarmMid.Y = gdpBShldPt.Y - 0.75 + udtSetting.BChestLevel - udtSetting.Armdrop
        ArmscyeTop.X = UarmMid.X - 0.01
        ArmscyeTop.Y = gdpBShldPt.Y - ((gdpBShldPt.Y - BArmDepth.Y) / 2) + udtSetting.BChestLevel

        AddLineBP(NeckInt1, BUDartPoint)
        FilledCircleMarking(BUDartPoint)
        gActiveCAD.SetLayer(-1, 105)
        gActiveCAD.SetColor(-1, colUSBack)

        ' The side waist is moved to the hem and the underarm is worked out again, so the lower
        ' armhole and side seam use the last match to the front side seam.
        BSideWaist.X = -(gdBodyWidth - (BHip - 0.75))
        BSideWaist.Y = BackFinLength
        Call CalcBackArmDepth(gdFSideseamLength, BSideWaist, BArmDepth)

        AddLineBP(ShoulderPt, NeckPt)

        AddLineBP(NeckInt2, BUDartPoint)
        FilledCircleMarking(BUDartPoint)
        ' The upper back armhole is a straight line from the shoulder to the upper armhole point,
        ' and its length is stored as gdBArmTop.
        AddLineBP(ShoulderPt, ArmscyeTop)
        gdBArmTop = LINELENGTH(ShoulderPt, ArmscyeTop)
        Call DrawLowerBackArmhole(ArmscyeTop, BArmDepth, LArmMid)
        FilledCircleMarking(BUDartPoint)



        If (udtStyle.WaistFit = 2) Then BSideWaist.X = BArmDepth.X
        gdpBSideWaist.X = BSideWaist.X
        AddLineBP(BArmDepth, BSideWaist)

        dpP0.X = BUDartPoint.X + 1
        dpP0.Y = BArmDepth.Y
        dpP1.X = BUDartPoint.X + 1
        dpP1.Y = BackFinLength + udtSetting.CbWaistDepth + 3
        Call DrawGrainline(dpP0, dpP1)
        Call EmpirePrincessBackWaistline()
        gdBWaistLength = BWaist
        dpP0.X = -(gdBodyWidth - 1)
        dpP0.Y = Depth
        gsPieceName = "Back"
        Call DrawText(dpP0, 104)
        dpP0.X = BUDartPoint.X + 2
        dpP0.Y = BUDartPoint.Y + 1
        gsPieceName = "Side Back"
        Call DrawText(dpP0, 105)
        ' Back torso darts are added only when at least one is set in the style.
        If udtStyle.NumBTorsoDarts > 0 Then Call SheathBackWaistDarts()
        'add seam allowance
        If udtSetting.SeamAll > 0 Then Call AddSeams(104, colUBack, True)
        If udtSetting.SeamAll > 0 Then Call AddSeams(105, colUSBack, True)
        If (udtStyle.ULength = 2) Then Call BeltBack()

        Call GetSeparatePiecesBackOffset(dpP0)
        SeparatePieces(105, dpP0)
        gdSideBackXOffset = dpP0.X
        dpP0.X = dpP0.X - 4
        SeparatePieces(104, dpP0)
        gdBackXOffset = dpP0.X
    End Sub

End Module
