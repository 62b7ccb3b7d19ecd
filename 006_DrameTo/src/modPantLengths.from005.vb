' Routines of 005's modPantLengths that the code compiled into 006 calls and no module compiled into 006
' holds: copied from 005_BriroRia/src/modPantLengths.4.vb as they stand.
Partial Module modPantLengths
    Dim DartPt1 As Point2D

    Friend Sub DrawPantsFrontHighWaist(ByRef RDart1 As Point2d, ByRef LDart1 As Point2d, ByRef CfWaistPt As Point2d, ByRef RightBot As Point2d, ByRef FSideWaist As Point2d, ByRef LeftBot As Point2d)
        Dim Offset As Double

        ' The high-waist band is a fixed 2.5 deep, measured along the side and centre seams.
        Offset = 2.5
        'draw side waist seam
        Locate(FSideWaist, LeftBot, Offset, P0)
        dpP1.X = dpP0.X - Offset
        dpP1.Y = FSideWaist.Y
        DartAngle = CalcAngle(FSideWaist, P0, dpP1)
        LinePt(FSideWaist, P0, Offset, DartAngle * 2, P1)
        AddLineBP(FSideWaist, P1)

        'draw center front seam
        Locate(CfWaistPt, RightBot, Offset, P0)
        dpP1.X = dpP0.X - Offset
        dpP1.Y = CfWaistPt.Y
        DartAngle = CalcAngle(CfWaistPt, P0, dpP1)
        LinePt(CfWaistPt, P0, Offset, DartAngle * 2, P2)
        AddLineBP(CfWaistPt, P2)

        AddLineBP(P1, P2)

        'darts
        LocateMid(RDart1, LDart1, P0)
        dpP0.X = P0.X
        dpP0.Y = CfWaistPt.Y - udtSetting.LFDartLength
        dpP1.X = P0.X
        dpP1.Y = CfWaistPt.Y + udtSetting.LFDartLength
        ' The dart apex is where the vertical through the midpoint of the dart legs meets the
        ' band's top line P1–P2, so P1 and P2 must be set first.
        FindInt(P1, P2, P0, dpP0, DartPt1)

        DrawDartLeg(RDart1, DartPt1)
        DrawDartLeg(LDart1, DartPt1)
        dpP0.X = DartPt1.X
        dpP0.Y = CfWaistPt.Y - udtSetting.LFDartLength
        ' The third leg runs from the apex down to LFDartLength below the waist and marks the
        ' dart's centre.
        DrawDartLeg(dpP0, DartPt1)
    End Sub

    Friend Sub DrawPantsBackHighWaist(ByRef RDart1 As Point2d, ByRef LDart1 As Point2d, ByRef RightTop As Point2d, ByRef RightBot As Point2d, ByRef LeftTop As Point2d, ByRef LeftBot As Point2d)
        Dim Offset As Double

        Offset = 2.5
        'draw side waist seam
        Locate(LeftTop, LeftBot, Offset, P0)
        dpP1.X = dpP0.X - Offset
        dpP1.Y = LeftTop.Y
        DartAngle = CalcAngle(LeftTop, P0, dpP1)
        LinePt(LeftTop, P0, Offset, DartAngle * 2, P1)
        AddLineBP(LeftTop, P1)

        'draw center back seam
        Locate(RightTop, RightBot, Offset, P0)
        dpP1.X = dpP0.X - Offset
        dpP1.Y = RightTop.Y
        DartAngle = CalcAngle(RightTop, P0, dpP1)
        LinePt(RightTop, P0, Offset, DartAngle * 2, P2)
        AddLineBP(RightTop, P2)

        AddLineBP(P1, P2)

        'darts
        LocateMid(RDart1, LDart1, P0)
        dpP0.X = P0.X
        ' This uses the module field CbWaistPt, not a parameter, so it must hold the back waist
        ' point before the call.
        dpP0.Y = CbWaistPt.Y - udtSetting.LBDartLength
        dpP1.X = P0.X
        dpP1.Y = CbWaistPt.Y + udtSetting.LBDartLength
        FindInt(P1, P2, P0, dpP0, DartPt1)

        DrawDartLeg(RDart1, DartPt1)
        DrawDartLeg(LDart1, DartPt1)
        dpP0.X = DartPt1.X
        dpP0.Y = CbWaistPt.Y - udtSetting.LBDartLength
        DrawDartLeg(dpP0, DartPt1)
    End Sub

    '======================================================================================
    Friend Sub DrawPantsFrontFacedWaist(ByRef RDart1 As modStructures.Point2d, ByRef LDart1 As modStructures.Point2d, ByRef RDart2 As modStructures.Point2d, ByRef LDart2 As modStructures.Point2d, ByRef RDart3 As modStructures.Point2d, ByRef LDart3 As modStructures.Point2d, ByRef CfWaistPt As modStructures.Point2d, ByRef RightBot As modStructures.Point2d, ByRef FSideWaist As modStructures.Point2d, ByRef LeftBot As modStructures.Point2d)
        Dim WBandWidth As Double
        WBandWidth = udtSetting.WaistbandWidth

        modCalculations.Locate(FSideWaist, LeftBot, WBandWidth, P0)
        ' This reflects the side seam down WBandWidth with the doubled-angle rule, and the next
        ' step does the same at centre front. The line joining P1 and P2 is the lower edge of the
        ' facing.
        dpP1.X = dpP0.X - WBandWidth : dpP1.Y = FSideWaist.Y : DartAngle = modCalculations.CalcAngle(FSideWaist, P0, dpP1) : modCalculations.LinePt(FSideWaist, P0, WBandWidth, DartAngle * 2.0#, P1) : modFunctionCalls.AddLineBP(FSideWaist, P1)
        modCalculations.Locate(CfWaistPt, RightBot, WBandWidth, P0)
        dpP1.X = dpP0.X - WBandWidth : dpP1.Y = CfWaistPt.Y : DartAngle = modCalculations.CalcAngle(CfWaistPt, P0, dpP1) : modCalculations.LinePt(CfWaistPt, P0, WBandWidth, DartAngle * 2.0#, P2) : modFunctionCalls.AddLineBP(CfWaistPt, P2)
        modFunctionCalls.AddLineBP(P1, P2)
        '---------------------------------------------------------------------
        ' BUILD LOWER DART
        If udtStyle.NumFWaistDarts > 0 Then
            modCalculations.LocateMid(RDart1, LDart1, P0)
            ' DartPt1 is where the vertical through the first dart's centre meets the facing edge.
            ' This writes the module-level DartPt1, which other routines here read.
            dpP0.X = P0.X : dpP0.Y = CfWaistPt.Y - udtSetting.LFDartLength : dpP1.X = P0.X : dpP1.Y = CfWaistPt.Y + udtSetting.LFDartLength : modCalculations.FindInt(P1, P2, P0, dpP0, DartPt1)
            modMarkings.DrawDartLeg(RDart1, DartPt1)
            modMarkings.DrawDartLeg(LDart1, DartPt1)
            dpP0.X = DartPt1.X : dpP0.Y = CfWaistPt.Y - udtSetting.LFDartLength
            modMarkings.DrawDartLeg(dpP0, DartPt1)
        End If
        '---------------------------------------------------------------------
        ' IF NECESSARY, MAKE TWO DARTS
        If udtStyle.NumFWaistDarts = 2 Then
            modCalculations.LocateMid(RDart2, LDart2, P0) 'GET CF WAIST LOCATION
            dpP0.X = P0.X : dpP0.Y = CfWaistPt.Y + WBandWidth : modMarkings.DrawDartLeg(RDart2, dpP0)
            dpP0.X = P0.X : dpP0.Y = CfWaistPt.Y + WBandWidth : modMarkings.DrawDartLeg(LDart2, dpP0)
            dpP0.X = P0.X : dpP0.Y = CfWaistPt.Y - udtSetting.LFDartLength : dpP1.X = P0.X : dpP1.Y = CfWaistPt.Y + WBandWidth
            modMarkings.DrawDartLeg(dpP0, dpP1)
        End If
        '---------------------------------------------------------------------
        If (udtStyle.NumFWaistDarts = 3) Then
            modCalculations.LocateMid(RDart2, LDart2, P0) 'GET CF WAIST LOCATION
            dpP0.X = P0.X : dpP0.Y = CfWaistPt.Y + WBandWidth : modMarkings.DrawDartLeg(RDart2, dpP0)
            dpP0.X = P0.X : dpP0.Y = CfWaistPt.Y + WBandWidth : modMarkings.DrawDartLeg(LDart2, dpP0)
            modCalculations.LocateMid(RDart3, LDart3, P0) 'GET CF WAIST LOCATION
            dpP0.X = P0.X : dpP0.Y = CfWaistPt.Y + WBandWidth : modMarkings.DrawDartLeg(RDart3, dpP0)
            dpP0.X = P0.X : dpP0.Y = CfWaistPt.Y + WBandWidth : modMarkings.DrawDartLeg(LDart3, dpP0)
            dpP0.X = P0.X : dpP0.Y = CfWaistPt.Y - udtSetting.LFDartLength : dpP1.X = P0.X : dpP1.Y = CfWaistPt.Y + WBandWidth
            modMarkings.DrawDartLeg(dpP0, dpP1)
        End If
    End Sub

    'Drawing back waist with faced darts
    Friend Sub DrawPantsBackFacedWaist(ByRef RDart1 As Point2d, ByRef LDart1 As Point2d, ByRef RDart2 As Point2d, _
                                  ByRef LDart2 As Point2d, ByRef RDart3 As Point2d, ByRef LDart3 As Point2d, _
                                  ByRef RightTop As Point2d, ByRef RightBot As Point2d, ByRef LeftTop As Point2d, ByRef LeftBot As Point2d)

        ' Only NumBWaistDarts of 2 or 3 draws darts beyond the first; any other count draws dart 1
        ' alone.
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
        ' P0 is reused from here on; the facing end points live on in P1 and P2, which FindInt
        ' needs.
        LocateMid(RDart1, LDart1, P0)

        dpP0.X = P0.X
        dpP0.Y = CbWaistPt.Y - udtSetting.LBDartLength
        dpP1.X = P0.X
        dpP1.Y = CbWaistPt.Y + udtSetting.LBDartLength
        ' The first dart apex is where the vertical through the dart midpoint meets the facing
        ' edge P1–P2. dpP1 set just above is not read by this call.
        FindInt(P1, P2, P0, dpP0, DartPt1)
        DrawDartLeg(RDart1, DartPt1)
        DrawDartLeg(LDart1, DartPt1)
        dpP0.X = DartPt1.X
        dpP0.Y = CbWaistPt.Y - udtSetting.LBDartLength
        DrawDartLeg(dpP0, DartPt1)

        If udtStyle.NumBWaistDarts = 2 Then
            LocateMid(RDart2, LDart2, P0)
            dpP0.X = P0.X
            ' Darts 2 and 3 meet SeamB above the centre back waist height, not on the facing edge.
            dpP0.Y = CbWaistPt.Y + SeamB
            DrawDartLeg(RDart2, dpP0)
            dpP0.X = P0.X
            dpP0.Y = CbWaistPt.Y + SeamB
            DrawDartLeg(LDart2, dpP0)
            dpP0.X = P0.X
            dpP0.Y = CbWaistPt.Y - udtSetting.LFDartLength
            dpP1.X = P0.X
            dpP1.Y = CbWaistPt.Y + SeamB
            DrawDartLeg(dpP0, dpP1)
        End If

        If udtStyle.NumBWaistDarts = 3 Then
            LocateMid(RDart2, LDart2, P0)
            dpP0.X = P0.X
            dpP0.Y = CbWaistPt.Y + SeamB
            DrawDartLeg(RDart2, dpP0)
            dpP0.X = P0.X
            dpP0.Y = CbWaistPt.Y + SeamB
            DrawDartLeg(LDart2, dpP0)
            ' P0 now holds the third dart midpoint, so the centre line below goes through dart 3
            ' only.
            LocateMid(RDart3, LDart3, P0)
            dpP0.X = P0.X
            dpP0.Y = CbWaistPt.Y + SeamB
            DrawDartLeg(RDart3, dpP0)
            dpP0.X = P0.X
            dpP0.Y = CbWaistPt.Y + SeamB
            DrawDartLeg(LDart3, dpP0)
            dpP0.X = P0.X
            dpP0.Y = CbWaistPt.Y - udtSetting.LFDartLength
            dpP1.X = P0.X
            dpP1.Y = CbWaistPt.Y + SeamB
            DrawDartLeg(dpP0, dpP1)
        End If

    End Sub

End Module
