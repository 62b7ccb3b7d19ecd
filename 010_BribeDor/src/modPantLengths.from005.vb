' Verbatim from 005's modPantLengths (005_BriroRia/src/modPantLengths.4.vb, modPantLengths.6.vb, modPantLengths.7.vb): routines 010 calls
' that its own modPantLengths lacks; the lead makes this file a link to the shared piece.
Partial Module modPantLengths
    Private DartPt1 As modStructures.Point2d
    Private Int1, Int2 As modStructures.Point2d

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

    'Draw front pant with staggered seams for puzzle pieces.
    Friend Sub DrawPuzzlePantsFrontSSInseam(ByRef FSideHip As Point2d, ByRef FCrotchPt As Point2d, _
                                            ByRef FGrain As Double, ByRef FHem As Double, ByRef Ss As Point2d, ByRef Inseam As Point2d)

        ' The ByRef FSideHip, FCrotchPt, FGrain and FHem parameters hide the module fields of the
        ' same names inside this sub.
        Dim SideMid As Double
        Dim SS1 As Point2d
        Dim SS2 As Point2d

        ' The tier 1/2 seam sits halfway in height between the crotch point and the inseam end.
        LocateMid(FCrotchPt, Inseam, dpP0)
        SideMid = dpP0.Y
        ' Tier seams span the hem width plus KneeCir on each side, centred FGrain from the side
        ' hip.
        SS1.X = FSideHip.X + FGrain - FHem / 2 - udtSetting.KneeCir
        SS1.Y = SideMid
        SS2.X = FSideHip.X + FGrain + FHem / 2 + udtSetting.KneeCir
        SS2.Y = SideMid
        dpP0.X = FSideHip.X
        dpP0.Y = FSideHip.Y - (ONE + udtSetting.HipShape)
        Dim In1 As Point2d
        Dim In2 As Point2d
        ' Tier 1 top corners lie midway from the crotch point and the side seam start toward the
        ' mid-leg points, levelled to In2.
        LocateMid(FCrotchPt, SS2, In2)
        LocateMid(dpP0, SS1, In1)
        In1.Y = In2.Y
        Dim Inn1 As Point2d
        Dim Inn2 As Point2d
        LocateMid(SS2, Inseam, Inn2)
        LocateMid(SS1, Ss, Inn1)
        Inn1.Y = Inn2.Y
        ' These offsets come after levelling and tilt each seam so the pieces stagger: tier 1 top
        ' rises 3 at In1, the tier 1/2 seam is 4 higher at SS2 than at SS1, and the tier 2/3 seam
        ' differs by 6.
        In1.Y = In1.Y + 3
        SS2.Y = SS2.Y + 2
        SS1.Y = SS1.Y - 2
        Inn1.Y = Inn1.Y + 3
        Inn2.Y = Inn2.Y - 3

        dpP0.X = FSideHip.X
        dpP0.Y = FSideHip.Y - (ONE + udtSetting.HipShape)
        ' The side seam starts ONE + HipShape below the side hip.
        AddLineBP(dpP0, In1)
        'Front Inseam
        dpP1.X = In2.X
        dpP1.Y = In2.Y + 0.25
        AddArcBP(FCrotchPt, dpP1, In2)
        AddLineBP(In1, In2)
        'Draw the left side seam of the front tier 1
        gActiveCAD.SetLayer(-1, 109)
        gActiveCAD.SetColor(-1, colLSFront)
        LegLength = LINELENGTH(In1, In2)
        ' Shared edges are drawn again after each layer change so every tier layer holds its own
        ' closed rectangle.
        AddLineBP(In1, In2)
        'Create rectangle
        AddLineBP(In1, SS1)
        AddLineBP(In2, SS2)
        AddLineBP(SS1, SS2)
        dpP0.X = In1.X + 2
        dpP0.Y = In1.Y - 4
        gsPieceName = "Tier 1"
        DrawText(dpP0, 109)

        'Draw the left side seam of the front tier 2
        gActiveCAD.SetLayer(-1, 110)
        gActiveCAD.SetColor(-1, colLSSFront)
        AddLineBP(SS1, SS2)
        'Create rectangle
        AddLineBP(SS1, Inn1)
        AddLineBP(SS2, Inn2)
        AddLineBP(Inn1, Inn2)
        dpP0.X = SS1.X + 2
        dpP0.Y = SS1.Y - 1
        gsPieceName = "Tier 2"
        DrawText(dpP0, 110)

        'Draw the left side seam of the front tier 3
        gActiveCAD.SetLayer(-1, 111)
        gActiveCAD.SetColor(-1, colLCFront)
        AddLineBP(Inn1, Inn2)
        'Create rectangle
        AddLineBP(Inn1, Ss)
        AddLineBP(Inn2, Inseam)
        AddLineBP(Ss, Inseam)
        gdFHemline = LINELENGTH(Ss, Inseam)
        dpP0.X = Inn1.X + 2
        dpP0.Y = Inn1.Y - 4
        gsPieceName = "Tier 3"
        DrawText(dpP0, 111)

    End Sub

    'Draw back pant with staggered seams for puzzle pieces.
    Friend Sub DrawPuzzlePantsBackSSInseam(ByRef BSideHip As Point2d, ByRef BCrotchPt As Point2d, _
                                           ByRef BGrain As Double, ByRef BHem As Double, ByRef Ss As Point2d, ByRef Inseam As Point2d)

        ' This mirrors the front split: seams reach toward smaller X, and the crotch arc runs from
        ' In2 to BCrotchPt.
        Dim SideMid As Double
        Dim SS1 As Point2d
        Dim SS2 As Point2d

        LocateMid(BCrotchPt, Inseam, dpP0)
        SideMid = dpP0.Y
        SS1.X = BSideHip.X - BGrain + BHem / 2 + udtSetting.KneeCir
        SS1.Y = SideMid
        SS2.X = BSideHip.X - BGrain - BHem / 2 - udtSetting.KneeCir
        SS2.Y = SideMid
        dpP0.X = BSideHip.X
        dpP0.Y = BSideHip.Y - (ONE + udtSetting.HipShape)
        Dim In1 As Point2d
        Dim In2 As Point2d
        LocateMid(BCrotchPt, SS2, In2)
        LocateMid(dpP0, SS1, In1)
        In1.Y = In2.Y
        Dim Inn1 As Point2d
        Dim Inn2 As Point2d
        LocateMid(SS2, Inseam, Inn2)
        LocateMid(SS1, Ss, Inn1)
        Inn1.Y = Inn2.Y
        In1.Y = In1.Y + 3
        SS2.Y = SS2.Y + 2
        SS1.Y = SS1.Y - 2
        Inn1.Y = Inn1.Y + 3
        Inn2.Y = Inn2.Y - 3

        dpP0.X = BSideHip.X
        dpP0.Y = BSideHip.Y - (ONE + udtSetting.HipShape)
        AddLineBP(dpP0, In1)
        'Back inseam
        dpP1.X = In2.X
        dpP1.Y = In2.Y + 0.25
        AddArcBP(In2, dpP1, BCrotchPt)
        AddLineBP(In1, In2)
        'Draw the left side seam of the Back tier 1
        gActiveCAD.SetLayer(-1, 113)
        gActiveCAD.SetColor(-1, colLSBack)
        LegLength = LINELENGTH(In1, In2)
        AddLineBP(In1, In2)
        'Create a rectangle
        AddLineBP(In1, SS1)
        AddLineBP(In2, SS2)
        AddLineBP(SS1, SS2)
        dpP0.X = In1.X - 5
        dpP0.Y = In1.Y - 4
        gsPieceName = "Tier 1"
        DrawText(dpP0, 113)

        'Draw the left side seam of the Back tier 2
        gActiveCAD.SetLayer(-1, 114)
        gActiveCAD.SetColor(-1, colLSSBack)
        AddLineBP(SS1, SS2)
        'Create a rectangle
        AddLineBP(SS1, Inn1)
        AddLineBP(SS2, Inn2)
        AddLineBP(Inn1, Inn2)
        dpP0.X = SS1.X - 5
        dpP0.Y = SS1.Y - 2
        gsPieceName = "Tier 2"
        DrawText(dpP0, 114)

        'Draw the left side seam of the Back tier 3
        gActiveCAD.SetLayer(-1, 115)
        gActiveCAD.SetColor(-1, colLCBack)
        AddLineBP(Inn1, Inn2)
        'Create a rectangle
        AddLineBP(Inn1, Ss)
        AddLineBP(Inseam, Inn2)
        AddLineBP(Ss, Inseam)
        gdBHemline = LINELENGTH(Ss, Inseam)
        dpP0.X = Inn1.X - 4
        dpP0.Y = Inn1.Y - 4
        gsPieceName = "Tier 3"
        DrawText(dpP0, 115)

    End Sub

    'Draw front pant with staggered seams for tiered puzzle pieces with parallel seamlines.
    Friend Sub DrawTieredPantsFrontSSInseam(ByRef FSideHip As Point2d, ByRef FCrotchPt As Point2d, _
                                            ByRef FGrain As Double, ByRef FHem As Double, ByRef Ss As Point2d, ByRef Inseam As Point2d)

        ' Seams stay level and sides vertical; Ss and Inseam are moved, and the caller gets the
        ' moved points.
        Dim SideMid As Double
        Dim SS1 As Point2d
        Dim SS2 As Point2d

        LocateMid(FCrotchPt, Inseam, dpP0)
        SideMid = dpP0.Y
        SS1.X = FSideHip.X + FGrain - FHem / 2 - udtSetting.KneeCir
        SS1.Y = SideMid
        SS2.X = FSideHip.X + FGrain + FHem / 2 + udtSetting.KneeCir
        SS2.Y = SideMid
        dpP0.X = FSideHip.X
        dpP0.Y = FSideHip.Y - (ONE + udtSetting.HipShape)
        Dim In1 As Point2d
        Dim In2 As Point2d
        LocateMid(FCrotchPt, SS2, In2)
        LocateMid(dpP0, SS1, In1)
        In1.Y = In2.Y
        Dim Inn1 As Point2d
        Dim Inn2 As Point2d
        LocateMid(SS2, Inseam, Inn2)
        LocateMid(SS1, Ss, Inn1)
        Inn1.Y = Inn2.Y
        'Get the front panel
        SS1.X = In1.X
        Inn1.X = In1.X
        Ss.X = In1.X
        SS2.X = In2.X
        Inn2.X = In2.X
        Inseam.X = In2.X

        dpP0.X = FSideHip.X
        dpP0.Y = FSideHip.Y - (ONE + udtSetting.HipShape)
        AddLineBP(dpP0, In1)
        'Front Inseam
        dpP1.X = In2.X
        dpP1.Y = In2.Y + 0.25
        AddArcBP(FCrotchPt, dpP1, In2)
        ' This top seam is drawn at the original width, before tier 1 is widened.
        AddLineBP(In1, In2)
        'Draw the left side seam of the front tier 1
        gActiveCAD.SetLayer(-1, 109)
        gActiveCAD.SetColor(-1, colLSFront)
        ' Each tier is widened on the inseam side by 1.5 times the tier 1 top seam, and the
        ' widening adds up: LegLength 10 gives tiers 25, 40 and 55 wide, and 55 becomes
        ' gdFHemline.
        LegLength = LINELENGTH(In1, In2)
        In2.X = In2.X + LegLength * 1.5
        SS2.X = In2.X
        AddLineBP(In1, In2)
        'Create rectangle
        AddLineBP(In1, SS1)
        AddLineBP(In2, SS2)
        AddLineBP(SS1, SS2)
        dpP0.X = In1.X + 2
        dpP0.Y = In1.Y - 1
        gsPieceName = "Tier 1"
        DrawText(dpP0, 109)

        'Draw the left side seam of the front tier 2
        gActiveCAD.SetLayer(-1, 110)
        gActiveCAD.SetColor(-1, colLSSFront)
        SS2.X = SS2.X + LegLength * 1.5
        Inn2.X = SS2.X
        ' The tier 2 top is drawn at tier 2 width, wider than the bottom of tier 1.
        AddLineBP(SS1, SS2)
        'Create rectangle
        AddLineBP(SS1, Inn1)
        AddLineBP(SS2, Inn2)
        AddLineBP(Inn1, Inn2)
        dpP0.X = SS1.X + 2
        dpP0.Y = SS1.Y - 1
        gsPieceName = "Tier 2"
        DrawText(dpP0, 110)

        'Draw the left side seam of the front tier 3
        gActiveCAD.SetLayer(-1, 111)
        gActiveCAD.SetColor(-1, colLCFront)
        Inn2.X = Inn2.X + LegLength * 1.5
        Inseam.X = Inn2.X
        AddLineBP(Inn1, Inn2)
        'Create rectangle
        AddLineBP(Inn1, Ss)
        AddLineBP(Inn2, Inseam)
        AddLineBP(Ss, Inseam)
        gdFHemline = LINELENGTH(Ss, Inseam)
        dpP0.X = Inn1.X + 2
        dpP0.Y = Inn1.Y - 1
        gsPieceName = "Tier 3"
        DrawText(dpP0, 111)

    End Sub

    'Draw back pant with staggered seams for tiered puzzle pieces with parallel seamlines.
    Friend Sub DrawTieredPantsBackSSInseam(ByRef BSideHip As Point2d, ByRef BCrotchPt As Point2d, _
                                           ByRef BGrain As Double, ByRef BHem As Double, ByRef Ss As Point2d, ByRef Inseam As Point2d)

        ' This mirrors the front, but the widening goes toward smaller X.
        Dim SideMid As Double
        Dim SS1 As Point2d
        Dim SS2 As Point2d

        LocateMid(BCrotchPt, Inseam, dpP0)
        SideMid = dpP0.Y
        SS1.X = BSideHip.X - BGrain + BHem / 2 + udtSetting.KneeCir
        SS1.Y = SideMid
        SS2.X = BSideHip.X - BGrain - BHem / 2 - udtSetting.KneeCir
        SS2.Y = SideMid
        dpP0.X = BSideHip.X
        dpP0.Y = BSideHip.Y - (ONE + udtSetting.HipShape)
        Dim In1 As Point2d
        Dim In2 As Point2d
        LocateMid(BCrotchPt, SS2, In2)
        LocateMid(dpP0, SS1, In1)
        In1.Y = In2.Y
        Dim Inn1 As Point2d
        Dim Inn2 As Point2d
        LocateMid(SS2, Inseam, Inn2)
        LocateMid(SS1, Ss, Inn1)
        Inn1.Y = Inn2.Y
        'Get the back panel
        SS1.X = In1.X
        Inn1.X = In1.X
        Ss.X = In1.X
        SS2.X = In2.X
        Inn2.X = In2.X
        Inseam.X = In2.X

        dpP0.X = BSideHip.X
        dpP0.Y = BSideHip.Y - (ONE + udtSetting.HipShape)
        AddLineBP(dpP0, In1)
        'Back inseam
        dpP1.X = In2.X
        dpP1.Y = In2.Y + 0.25
        AddArcBP(In2, dpP1, BCrotchPt)
        AddLineBP(In1, In2)
        'Draw the left side seam of the back tier 1
        gActiveCAD.SetLayer(-1, 113)
        gActiveCAD.SetColor(-1, colLSBack)
        LegLength = LINELENGTH(In1, In2)
        In2.X = In2.X - LegLength * 1.5
        SS2.X = In2.X
        AddLineBP(In1, In2)
        'Create rectangle
        AddLineBP(In1, SS1)
        AddLineBP(In2, SS2)
        AddLineBP(SS1, SS2)
        dpP0.X = In1.X - 5
        dpP0.Y = In1.Y - 1
        gsPieceName = "Tier 1"
        DrawText(dpP0, 113)

        'Draw the left side seam of the back tier 2
        gActiveCAD.SetLayer(-1, 114)
        gActiveCAD.SetColor(-1, colLSSBack)
        SS2.X = SS2.X - LegLength * 1.5
        Inn2.X = SS2.X
        AddLineBP(SS1, SS2)
        'Create rectangle
        AddLineBP(SS1, Inn1)
        AddLineBP(SS2, Inn2)
        AddLineBP(Inn1, Inn2)
        dpP0.X = SS1.X - 5
        dpP0.Y = SS1.Y - 1
        gsPieceName = "Tier 2"
        DrawText(dpP0, 114)

        'Draw the left side seam of the back tier 3
        gActiveCAD.SetLayer(-1, 115)
        gActiveCAD.SetColor(-1, colLCBack)
        Inn2.X = Inn2.X - LegLength * 1.5
        Inseam.X = Inn2.X
        AddLineBP(Inn1, Inn2)
        'Create rectangle
        AddLineBP(Inn1, Ss)
        AddLineBP(Inseam, Inn2)
        AddLineBP(Ss, Inseam)
        gdBHemline = LINELENGTH(Ss, Inseam)
        dpP0.X = Inn1.X - 5
        dpP0.Y = Inn1.Y - 1
        gsPieceName = "Tier 3"
        DrawText(dpP0, 115)

    End Sub
End Module
