''' <summary>
''' Drafts the front piece of a string bikini top on the active CAD drawing. StringBikini fills
''' module-level points from bodice and measurement helpers, turns the waist points about the front
''' dart point by the side-dart angle, then draws the strap edge, the two sides, the bottom arc, the
''' grainline and the label. The fields are shared scratch state that each call overwrites. Seams
''' and straps are added last, depending on the settings.
''' </summary>
Module modBikiniStyles
    Dim dpP0 As Point2d
    Dim dpP1 As Point2d
    Dim ShoulderLeft As Point2d
    Dim ShoulderRight As Point2d
    Dim WaistLeft As Point2d
    Dim WaistRight As Point2d
    Dim WaistDartCenter As Point2d
    Dim WaistDartPt As Point2d
    Dim SideDartCenter As Point2d
    Dim DartAngle As Double
    Dim FChest As Double
    Dim FWaist As Double
    Dim FSideWaist As Point2d
    Dim LegLength As Double
    Dim Int1 As Point2d
    Dim Int2 As Point2d
    Dim P0 As Point2d
    Dim P1 As Point2d
    Dim P2 As Point2d
    Dim P3 As Point2d
    Dim FArmDepth As Point2d
    Dim SideTop As Point2d
    Dim SideBottom As Point2d
    Dim SideDartPt As Point2d
    Dim BustAdj As Double
    Dim NeckPt As Point2d
    Dim ShoulderPt As Point2d
    Dim FUDartPoint As Point2d
    Friend Sub StringBikini()

        Try
            BustCupAdjustment(BustAdj)

            ' dpP0 is filled here, but from the center front step onward it is reused as scratch
            ' for the center front line, arc, grainline and label positions.
            GetFrontDartPoint(FUDartPoint, dpP0)
            CalcNeckline()
            CalcNeckShoulderPoints(BustAdj)
            GetChest(FChest, 0)
            GetWaist(FWaist, 0)
            ' These globals are copied after CalcNeckShoulderPoints, so the order of these calls
            ' matters.
            NeckPt.x = gdpFNeckPt.x
            NeckPt.y = gdpFNeckPt.y
            ShoulderPt.x = gdpFShldPt.x
            ShoulderPt.y = gdpFShldPt.y
            CalcBodiceSideBustDart(WaistLeft, WaistRight, SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt, WaistDartCenter, WaistDartPt)

            ' Each waist-side point keeps its distance from FUDartPoint and is passed to LinePt
            ' with the negative dart angle, and the result is written back into the same variable.
            DartAngle = CalcAngle(FUDartPoint, SideTop, SideBottom)
            LegLength = LINELENGTH(FUDartPoint, WaistLeft)
            LinePt(FUDartPoint, WaistLeft, LegLength, -DartAngle, WaistLeft)

            LegLength = LINELENGTH(FSideWaist, FUDartPoint)
            LinePt(FUDartPoint, FSideWaist, LegLength, -DartAngle, FSideWaist)
            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)
            'shoulder strap location
            Locate(FUDartPoint, ShoulderPt, 5, dpP1)
            ' With a strap width of 1, the two ends sit 0.5 on either side of dpP1 at the same y.
            ShoulderRight.x = dpP1.x + (udtSetting.StrapWidth / 2)
            ShoulderRight.y = dpP1.y
            ShoulderLeft.x = dpP1.x - (udtSetting.StrapWidth / 2)
            ShoulderLeft.y = dpP1.y
            AddLineBP(ShoulderLeft, ShoulderRight)
            'center front at bottom
            Locate(FUDartPoint, WaistRight, udtMeas.BustRadius + 0.5, P0)
            LinePt(P0, FUDartPoint, udtMeas.BustRadius + 0.5, -gdRAngle, P1)
            dpP0.x = 0
            dpP0.y = 0
            dpP1.x = 0
            dpP1.y = udtMeas.Cf
            FindInt(dpP0, dpP1, P0, P1, Int1)
            AddLineBP(ShoulderRight, Int1)
            LegLength = LINELENGTH(ShoulderRight, Int1)
            Locate(FUDartPoint, WaistLeft, udtMeas.BustRadius + 0.5, P2)
            LinePt(P2, FUDartPoint, udtMeas.BustRadius + 0.5, gdRAngle, P3)
            FindInt(P2, P3, FArmDepth, FSideWaist, Int2)
            ' Int2 is recomputed from ShoulderLeft using the right edge's length, so both side
            ' edges get equal lengths.
            Locate(ShoulderLeft, Int2, LegLength, Int2)
            AddLineBP(ShoulderLeft, Int2)
            ' The arc's helper point lies 0.25 left of Int1.
            dpP0.x = Int1.x - 0.25
            dpP0.y = Int1.y
            AddArcBP(Int1, dpP0, Int2)
            dpP0.x = ShoulderLeft.x
            dpP0.y = ShoulderRight.y - 0.75
            dpP1.x = ShoulderLeft.x
            dpP1.y = P0.y + 0.5
            DrawGrainline(dpP0, dpP1)
            dpP0.x = FUDartPoint.x - 2
            dpP0.y = FUDartPoint.y + 0.5
            gsPieceName = "Front"
            DrawText(dpP0, 100)
            ' Seams are added only when SeamAll is positive, and they use the same 100 passed to
            ' SetLayer and DrawText.
            If udtSetting.SeamAll > 0 Then AddSeams(100, colUFront, True)
            ' Any other strap style adds no straps.
            Select Case udtStyle.StrapStyle
                Case StrapChoices.scLOOP : Straps(ShoulderLeft.y + 3, 25)
                Case StrapChoices.scSTRAP : ShapedStraps(ShoulderLeft.y + 3)
            End Select
        Catch excError As Exception
            ' The error is reported with this method's name and is not rethrown.
            Dim strProc As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(strProc, excError)
        End Try
    End Sub
End Module
