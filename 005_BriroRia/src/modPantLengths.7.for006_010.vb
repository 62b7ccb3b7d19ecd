' modPantLengths routines of modPantLengths.7.vb that 006, 010 also compile each (linked).

Partial Module modPantLengths

    'Drawing back waist with faced darts
    Friend Sub DrawPantsBackFacedWaist(ByRef RDart1 As Point2d, ByRef LDart1 As Point2d, ByRef RDart2 As Point2d, _
                                  ByRef LDart2 As Point2d, ByRef RDart3 As Point2d, ByRef LDart3 As Point2d, _
                                  ByRef RightTop As Point2d, ByRef RightBot As Point2d, ByRef LeftTop As Point2d, ByRef LeftBot As Point2d)

        ' SeamB is the facing depth. The edges are built as in the faced front waist, from LeftTop
        ' at the side and RightTop at the centre back.
        Dim SeamB As Double

        SeamB = udtSetting.WaistbandWidth

        Locate(LeftTop, LeftBot, SeamB, P0)
        dpP1.X = dpP0.X - SeamB
        dpP1.Y = LeftTop.Y

        DartAngle = CalcAngle(LeftTop, P0, dpP1)

        LinePt(LeftTop, P0, SeamB, DartAngle * TWO, P1)
        AddLineBP(LeftTop, P1)

        Locate(RightTop, RightBot, SeamB, P0)
        dpP1.X = dpP0.X - SeamB
        dpP1.Y = RightTop.Y

        DartAngle = CalcAngle(RightTop, P0, dpP1)

        LinePt(RightTop, P0, SeamB, DartAngle * TWO, P2)
        AddLineBP(RightTop, P2)

        AddLineBP(P1, P2)
        ' Unlike the front version, dart 1 is drawn without checking NumBWaistDarts. Its apex is
        ' where the vertical through the dart midpoint meets the facing top P1–P2. Its levels come
        ' from the module-level CbWaistPt.
        LocateMid(RDart1, LDart1, P0)

        dpP0.X = P0.X
        dpP0.Y = CbWaistPt.Y - udtSetting.LBDartLength
        dpP1.X = P0.X
        dpP1.Y = CbWaistPt.Y + udtSetting.LBDartLength
        FindInt(P1, P2, P0, dpP0, DartPt1)
        DrawDartLeg(RDart1, DartPt1)
        DrawDartLeg(LDart1, DartPt1)
        dpP0.X = DartPt1.X
        dpP0.Y = CbWaistPt.Y - udtSetting.LBDartLength
        DrawDartLeg(dpP0, DartPt1)

        ' With two darts, dart 2's legs meet at CbWaistPt.Y + SeamB over its midpoint, and a
        ' centre line starts LBDartLength below CbWaistPt. Example: CbWaistPt.Y 40, SeamB 1.5 and
        ' LBDartLength 5 give an apex at Y 41.5 and a line from Y 35.
        If udtStyle.NumBWaistDarts = 2 Then
            LocateMid(RDart2, LDart2, P0)
            dpP0.X = P0.X
            dpP0.Y = CbWaistPt.Y + SeamB
            DrawDartLeg(RDart2, dpP0)
            dpP0.X = P0.X
            dpP0.Y = CbWaistPt.Y + SeamB
            DrawDartLeg(LDart2, dpP0)
            dpP0.X = P0.X
            dpP0.Y = CbWaistPt.Y - udtSetting.LBDartLength
            dpP1.X = P0.X
            dpP1.Y = CbWaistPt.Y + SeamB
            DrawDartLeg(dpP0, dpP1)
        End If

        ' Three darts work as above for darts 2 and 3, but only one centre line is drawn. It is
        ' placed with P0, which now holds dart 3's midpoint.
        If udtStyle.NumBWaistDarts = 3 Then
            LocateMid(RDart2, LDart2, P0)
            dpP0.X = P0.X
            dpP0.Y = CbWaistPt.Y + SeamB
            DrawDartLeg(RDart2, dpP0)
            dpP0.X = P0.X
            dpP0.Y = CbWaistPt.Y + SeamB
            DrawDartLeg(LDart2, dpP0)
            LocateMid(RDart3, LDart3, P0)
            dpP0.X = P0.X
            dpP0.Y = CbWaistPt.Y + SeamB
            DrawDartLeg(RDart3, dpP0)
            dpP0.X = P0.X
            dpP0.Y = CbWaistPt.Y + SeamB
            DrawDartLeg(LDart3, dpP0)
            dpP0.X = P0.X
            dpP0.Y = CbWaistPt.Y - udtSetting.LBDartLength
            dpP1.X = P0.X
            dpP1.Y = CbWaistPt.Y + SeamB
            DrawDartLeg(dpP0, dpP1)
        End If

    End Sub

End Module
