' modWaistlineFacings routines of modWaistlineFacings.vb that 007, 010 also compile each (linked).
Imports CADEngineCameo

Partial Module modWaistlineFacings

    Friend Sub YokePantWaistlineFacing()
        gActiveCAD.SetLayer(-1, 129)
        gActiveCAD.SetColor(-1, colFacingFront)
        GetPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FMidHip, BMidHip, FSideHip, BSideHip, CrotchPt, BCrotchPt, FMidCrotch, BMidCrotch, FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt, FDart, BDart, SDart)
        CalcOneFrontPantDartPoint(RDart1, LDart1, DartPt1)
        WaistbandExtensions(FExtension, BExtension)
        ' FCwd is negated so the front waist arc bends through a point at negative X, while BCwd
        ' is added to CbWaistPt.X for the back waist arc further down.
        FCwd = -udtSetting.FDartPosition
        BCwd = udtSetting.BDartPosition
        Dim dYokeLength As Double = udtSetting.LYokeDepth
        dpP0.X = 0
        ' The yoke's center-front bottom sits dYokeLength below the waist at X = 0; with
        ' CfWaistPt.Y = 10 and LYokeDepth = 4 it lands at Y = 6. dpP0 is reused in between, so
        ' this point is rebuilt before each later use.
        dpP0.Y = CfWaistPt.Y - dYokeLength
        AddLineBP(dpP0, CfWaistPt)
        DartAngle = CalcAngle(DartPt1, LDart1, RDart1)
        ' With a single front torso dart only half of the measured dart angle is turned, e.g. 6
        ' becomes 3.
        If udtStyle.NumFTorsoDarts = 1 Then DartAngle = DartAngle / 2
        LegLength = LINELENGTH(FSideWaist, DartPt1)
        ' The side waist, a point 0.25 above the side hip, and the side hip are each passed to
        ' LinePt about DartPt1 with the same DartAngle, so the side curve keeps its shape; the
        ' middle point later serves as the through point of the side arc.
        LinePt(DartPt1, FSideWaist, LegLength, DartAngle, P0)
        dpP0.X = FSideHip.X
        dpP0.Y = FSideHip.Y + 0.25
        LegLength = LINELENGTH(dpP0, DartPt1)
        LinePt(DartPt1, dpP0, LegLength, DartAngle, P1)
        LegLength = LINELENGTH(FSideHip, DartPt1)
        LinePt(DartPt1, FSideHip, LegLength, DartAngle, P2)
        dpP1.X = FCwd
        dpP1.Y = CfWaistPt.Y
        ' P0 is both input and result: the turned side waist is replaced by a point fixed with
        ' FWaist on the waist arc, which the waist arc then ends at.
        LocatePtArc(CfWaistPt, dpP1, P0, FWaist, P0)
        AddArcBP(P0, dpP1, CfWaistPt)
        LocatePtArc(P0, P1, P2, dYokeLength, P3)
        dpP0.X = 0
        dpP0.Y = CfWaistPt.Y - dYokeLength
        ' P3 is reset to lie gdFYokeLength from the yoke's center bottom, so the yoke's lower edge
        ' takes that global length rather than the distance found on the side arc.
        Locate(dpP0, P3, gdFYokeLength, P3)
        P1.X = P3.X
        P1.Y = P3.Y + 0.25
        AddArcBP(P0, P1, P3)
        dpP0.X = 0
        dpP0.Y = CfWaistPt.Y - dYokeLength
        AddLineBP(P3, dpP0)
        If udtSetting.SeamAll > 0 Then
            AddSeams(129, colFacingFront, True)
        End If
        dpP0.X = FCwd + 0.5
        dpP0.Y = CfWaistPt.Y - 1.0
        gsPieceName = "Yoke and Front Facing"
        DrawText(dpP0, 129)
        dpP0.X = 0
        dpP0.Y = 8.0
        SeparatePieces(129, dpP0)
        gActiveCAD.SetLayer(-1, 139)
        gActiveCAD.SetColor(-1, colFacingBack)
        ' RDart1 takes the back dart's CB leg, so the angle below turns the back side as the front's does.
        CalcOneBackPantDartPoint(LDart1, RDart1, DartPt1)
        ' The back side waist is moved 0.5 toward negative X before its leg length is measured;
        ' this changes the shared BSideWaist value for the rest of this routine.
        BSideWaist.X = BSideWaist.X - 0.5
        dpP0.X = CbWaistPt.X
        dpP0.Y = CbWaistPt.Y - dYokeLength
        ' Closures 3 and 5 mark the center back with DrawHemline, plus SeamAll-long extensions
        ' past the waist and past the yoke bottom; any other closure draws a plain center back
        ' line.
        Select Case udtStyle.LClosure
            Case 3, 5
                DrawHemline(dpP0, CbWaistPt)
                If udtSetting.SeamAll > 0 Then
                    dpP1.X = CbWaistPt.X
                    dpP1.Y = CbWaistPt.Y + udtSetting.SeamAll
                    DrawHemline(CbWaistPt, dpP1)
                    dpP0.X = CbWaistPt.X
                    dpP0.Y = CbWaistPt.Y - dYokeLength
                    dpP1.X = CbWaistPt.X
                    dpP1.Y = CbWaistPt.Y - dYokeLength - udtSetting.SeamAll
                    DrawHemline(dpP0, dpP1)
                End If
            Case Else
                dpP1.X = CbWaistPt.X
                dpP1.Y = CbWaistPt.Y
                AddLineBP(dpP0, dpP1)
        End Select
        DartAngle = CalcAngle(DartPt1, RDart1, LDart1)
        If udtStyle.NumBTorsoDarts = 1 Then DartAngle = DartAngle / 2
        LegLength = LINELENGTH(BSideWaist, DartPt1)
        ' The back points are turned by -DartAngle, the opposite sign from the front.
        LinePt(DartPt1, BSideWaist, LegLength, -DartAngle, P0)
        dpP0.X = BSideHip.X
        dpP0.Y = BSideHip.Y + 0.25
        LegLength = LINELENGTH(dpP0, DartPt1)
        LinePt(DartPt1, dpP0, LegLength, -DartAngle, P1)
        LegLength = LINELENGTH(BSideHip, DartPt1)
        LinePt(DartPt1, BSideHip, LegLength, -DartAngle, P2)
        dpP1.X = CbWaistPt.X + BCwd
        dpP1.Y = CbWaistPt.Y
        LocatePtArc(CbWaistPt, dpP1, P0, BWaist, P0)
        AddArcBP(CbWaistPt, dpP1, P0)
        LocatePtArc(P0, P1, P2, dYokeLength, P3)
        dpP0.X = CbWaistPt.X
        dpP0.Y = CbWaistPt.Y - dYokeLength
        Locate(dpP0, P3, gdBYokeLength, P3)
        P1.X = P3.X
        P1.Y = P3.Y + 0.25
        AddArcBP(P3, P1, P0)
        dpP0.X = CbWaistPt.X
        dpP0.Y = CbWaistPt.Y - dYokeLength
        AddLineBP(dpP0, P3)
        dpP0.X = CbWaistPt.X + 2
        dpP0.Y = CbWaistPt.Y - 1.0
        gsPieceName = "Yoke and Back Facing"
        DrawText(dpP0, 139)
        If udtSetting.SeamAll > 0 Then
            AddSeams(139, colFacingBack, True)
        End If
        dpP0.X = -3
        dpP0.Y = 8.0
        SeparatePieces(139, dpP0)
    End Sub

End Module
