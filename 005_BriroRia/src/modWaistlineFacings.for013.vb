' modWaistlineFacings routines of modWaistlineFacings.vb that 013 also compile (linked).
Imports CADEngineCameo

Partial Module modWaistlineFacings

    ''' <summary>
    ''' Builds two facing pieces for a yoke waistline. The front piece goes on layer 129 and the
    ''' back piece on layer 139. Each is outlined from the waist down by dFacingWidth (Y falls below
    ''' the waist point), gets seams and a label, and is then moved by SeparatePieces. The shared
    ''' points dpP0, dpP1 and P0 to P3 are reused as scratch values all the way through.
    ''' </summary>
    Friend Sub YokeWaistlineFacing(ByVal dFacingWidth As Double)
        gActiveCAD.SetLayer(-1, 129)
        gActiveCAD.SetColor(-1, colFacingFront)
        ' This fills the waist, hip, centre-width and dart values that every later step reads, so
        ' it must run before the dart point is calculated.
        GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)
        CalcOneFrontSkirtDartPoint(RDart1, LDart1, DartPt1)
        WaistbandExtensions(FExtension, BExtension)
        ' The front side waist is shifted 0.25 outward before it is rotated, so the facing's side
        ' edge starts 0.25 beyond the skirt's side waist.
        FSideWaist.X = FSideWaist.X + 0.25
        ' The front branch is chosen by the closure's text name on udtStyleText. The back branch
        ' below is chosen by the numeric udtStyle.LClosure code.
        Select Case udtStyleText.LClosure
            Case "Button Front", "Wrap Front"
                dpP0.X = 0
                dpP0.Y = CfWaistPt.Y - dFacingWidth
                dpP1.X = 0
                dpP1.Y = CfWaistPt.Y
                DrawCF(dpP0, dpP1)
                dpP0.X = 0
                dpP0.Y = CfWaistPt.Y
                dpP1.X = FCwd
                dpP1.Y = CfWaistPt.Y
                AddLineBP(dpP0, dpP1)
                dpP0.X = FCwd
                dpP0.Y = CfWaistPt.Y
                dpP1.X = FCwd
                dpP1.Y = CfWaistPt.Y - dFacingWidth
                AddLineBP(dpP0, dpP1)
                dpP0.X = 0
                dpP0.Y = CfWaistPt.Y - dFacingWidth
                dpP1.X = FCwd
                dpP1.Y = CfWaistPt.Y - dFacingWidth
                AddLineBP(dpP0, dpP1)
                dpP0.X = FExtension + udtSetting.ButtonWidth / 2
                dpP0.Y = CfWaistPt.Y
                dpP1.X = FExtension + udtSetting.ButtonWidth / 2
                dpP1.Y = CfWaistPt.Y - dFacingWidth
            ' With a fly closure, the centre edge is a plain boundary line, not a fold line, so it
            ' gets no mirror data.
            Case "Front Zipper", "Zipper Fly", "Button Fly"
                dpP0.X = 0
                dpP0.Y = CfWaistPt.Y - dFacingWidth
                dpP1.X = 0
                dpP1.Y = CfWaistPt.Y
                AddLineBP(dpP0, dpP1)
            ' Other closures cut the centre front on a fold. The CF line is tagged as the mirror
            ' line, and when SeamAll is positive it is extended by SeamAll above the waist and
            ' below the facing edge. For example, with the waist at Y=0, a width of 3 and SeamAll
            ' 0.5, the fold runs from 0.5 down to -3.5.
            Case Else
                dpP0.X = 0
                dpP0.Y = CfWaistPt.Y - dFacingWidth
                dpP1.X = 0
                dpP1.Y = CfWaistPt.Y
                DrawCF(dpP0, dpP1)
                bReturnVal = gActiveCAD.Last(glEHandle0)
                If bReturnVal Then Call SetMirrorLineXData(glEHandle0)
                If udtSetting.SeamAll > 0 Then
                    dpP0.X = 0
                    dpP0.Y = CfWaistPt.Y
                    dpP1.X = 0
                    dpP1.Y = CfWaistPt.Y + udtSetting.SeamAll
                    DrawCF(dpP0, dpP1)
                    dpP0.X = 0
                    dpP0.Y = CfWaistPt.Y - dFacingWidth
                    dpP1.X = 0
                    dpP1.Y = CfWaistPt.Y - dFacingWidth - udtSetting.SeamAll
                    DrawCF(dpP0, dpP1)
                End If
        End Select
        ' The front dart is closed by rotating three side points about the dart apex by the dart
        ' angle. The angle is halved when there is only one front torso dart. P1 is taken 0.25
        ' above the side hip, so P0, P1 and P2 describe the rotated side curve.
        DartAngle = CalcAngle(DartPt1, LDart1, RDart1)
        If udtStyle.NumFTorsoDarts = 1 Then DartAngle = DartAngle / 2
        LegLength = LINELENGTH(FSideWaist, DartPt1)
        LinePt(DartPt1, FSideWaist, LegLength, DartAngle, P0)
        dpP0.X = FSideHip.X
        dpP0.Y = FSideHip.Y + 0.25
        LegLength = LINELENGTH(dpP0, DartPt1)
        LinePt(DartPt1, dpP0, LegLength, DartAngle, P1)
        LegLength = LINELENGTH(FSideHip, DartPt1)
        LinePt(DartPt1, FSideHip, LegLength, DartAngle, P2)
        dpP1.X = -FCwd
        dpP1.Y = CfWaistPt.Y
        ' P0 is recomputed from the arc through the CF waist, the point at -FCwd and the rotated
        ' side waist, using the front waist measure FWaist. The waist edge is then drawn as that
        ' arc.
        LocatePtArc(CfWaistPt, dpP1, P0, FWaist, P0)
        AddArcBP(P0, dpP1, CfWaistPt)
        ' The side seam end P3 is found at the facing width along the rotated side curve. Locate
        ' then resets it to LYokeDepth from the waist end P0, so the side line P0 to P3 has the
        ' yoke depth.
        LocatePtArc(P0, P1, P2, dFacingWidth, P3)
        Locate(P0, P3, udtSetting.LYokeDepth, P3)
        P1.X = P3.X
        P1.Y = P3.Y + 0.25
        AddLineBP(P0, P3)
        dpP1.X = -FCwd
        dpP1.Y = CfWaistPt.Y - dFacingWidth
        dpP0.X = 0
        dpP0.Y = CfWaistPt.Y - dFacingWidth
        ' The lower facing edge is an arc from the side point P3 to the centre at the facing
        ' depth, shaped by the point at -FCwd.
        AddArcBP(P3, dpP1, dpP0)
        If udtSetting.SeamAll > 0 Then
            AddSeams(129, colFacingFront, True)
        End If
        dpP0.X = -(FCwd + 0.5)
        dpP0.Y = CfWaistPt.Y - 1.0
        gsPieceName = "Facing Front"
        DrawText(dpP0, 129)
        dpP0.X = 0
        dpP0.Y = 8.0
        ' The finished front piece is shifted up 8 units so that it clears the back facing drawn
        ' next.
        SeparatePieces(129, dpP0)
        gActiveCAD.SetLayer(-1, 139)
        gActiveCAD.SetColor(-1, colFacingBack)
        CalcOneBackSkirtDartPoint(RDart1, LDart1, DartPt1)
        ' The back side waist is moved 0.5 inward, where the front moved 0.25 outward.
        BSideWaist.X = BSideWaist.X - 0.5
        dpP0.X = CbWaistPt.X
        dpP0.Y = CbWaistPt.Y - dFacingWidth
        ' Closure codes 0 to 3 and 5 put the centre back on a fold, which is mirror-tagged and
        ' extended by SeamAll like the front. Any other code gives a plain centre back line.
        Select Case udtStyle.LClosure
            Case 0 To 3, 5
                DrawCB(dpP0, CbWaistPt)
                bReturnVal = gActiveCAD.Last(glEHandle0)
                If bReturnVal Then Call SetMirrorLineXData(glEHandle0)
                If udtSetting.SeamAll > 0 Then
                    dpP1.X = CbWaistPt.X
                    dpP1.Y = CbWaistPt.Y + udtSetting.SeamAll
                    DrawCB(CbWaistPt, dpP1)
                    dpP0.X = CbWaistPt.X
                    dpP0.Y = CbWaistPt.Y - dFacingWidth
                    dpP1.X = CbWaistPt.X
                    dpP1.Y = CbWaistPt.Y - dFacingWidth - udtSetting.SeamAll
                    DrawCB(dpP0, dpP1)
                End If
            Case Else
                dpP1.X = CbWaistPt.X
                dpP1.Y = CbWaistPt.Y
                AddLineBP(dpP0, dpP1)
        End Select
        ' The dart legs are passed in the reverse order and the angle is negated in LinePt. This
        ' rotates the back side points the opposite way from the front, because the back piece
        ' lies on +X from CbWaistPt.
        DartAngle = CalcAngle(DartPt1, RDart1, LDart1)
        If udtStyle.NumBTorsoDarts = 1 Then DartAngle = DartAngle / 2
        LegLength = LINELENGTH(BSideWaist, DartPt1)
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
        LocatePtArc(P0, P1, P2, dFacingWidth, P3)
        Locate(P0, P3, udtSetting.LYokeDepth, P3)
        P1.X = P3.X
        P1.Y = P3.Y + 0.25
        AddLineBP(P3, P0)
        dpP0.X = CbWaistPt.X
        dpP0.Y = CbWaistPt.Y - dFacingWidth
        dpP1.X = CbWaistPt.X + BCwd
        dpP1.Y = CbWaistPt.Y - dFacingWidth
        AddArcBP(dpP0, dpP1, P3)
        dpP0.X = CbWaistPt.X + 2
        dpP0.Y = CbWaistPt.Y - 1.0
        gsPieceName = "Back Facing"
        DrawText(dpP0, 139)
        If udtSetting.SeamAll > 0 Then
            AddSeams(139, colFacingBack, True)
        End If
        ' The back piece is shifted to (-3, 8) in its own layer.
        dpP0.X = -3
        dpP0.Y = 8.0
        SeparatePieces(139, dpP0)
    End Sub

End Module
