' modPantLengths routines of modPantLengths.6.vb that 006, 010 also compile each (linked).

Partial Module modPantLengths

    '======================================================================================
    Friend Sub DrawPantsFrontFacedWaist(ByRef RDart1 As modStructures.Point2d, ByRef LDart1 As modStructures.Point2d, ByRef RDart2 As modStructures.Point2d, ByRef LDart2 As modStructures.Point2d, ByRef RDart3 As modStructures.Point2d, ByRef LDart3 As modStructures.Point2d, ByRef CfWaistPt As modStructures.Point2d, ByRef RightBot As modStructures.Point2d, ByRef FSideWaist As modStructures.Point2d, ByRef LeftBot As modStructures.Point2d)
        ' The faced front waist uses the same construction as the front waistband extension, with
        ' the facing depth WaistbandWidth in place of the fixed 2.5. P1 and P2 end up as the
        ' facing's top edge.
        Dim WBandWidth As Double
        WBandWidth = udtSetting.WaistbandWidth

        modCalculations.Locate(FSideWaist, LeftBot, WBandWidth, P0)
        ' Each colon-joined line builds one facing edge in this order: a point WBandWidth along
        ' the seam, the doubled DartAngle turn, the edge end (P1 here, P2 below), and then the
        ' drawn edge.
        dpP1.X = dpP0.X - WBandWidth : dpP1.Y = FSideWaist.Y : DartAngle = modCalculations.CalcAngle(FSideWaist, P0, dpP1) : modCalculations.LinePt(FSideWaist, P0, WBandWidth, DartAngle * 2.0#, P1) : modFunctionCalls.AddLineBP(FSideWaist, P1)
        modCalculations.Locate(CfWaistPt, RightBot, WBandWidth, P0)
        dpP1.X = dpP0.X - WBandWidth : dpP1.Y = CfWaistPt.Y : DartAngle = modCalculations.CalcAngle(CfWaistPt, P0, dpP1) : modCalculations.LinePt(CfWaistPt, P0, WBandWidth, DartAngle * 2.0#, P2) : modFunctionCalls.AddLineBP(CfWaistPt, P2)
        modFunctionCalls.AddLineBP(P1, P2)
        '---------------------------------------------------------------------
        ' BUILD LOWER DART
        If udtStyle.NumFWaistDarts > 0 Then
            modCalculations.LocateMid(RDart1, LDart1, P0)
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

End Module
