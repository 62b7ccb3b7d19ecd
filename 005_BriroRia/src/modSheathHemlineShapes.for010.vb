' modSheathHemlineShapes routines of modSheathHemlineShapes.vb that 010 also compile (linked).
Imports System.Math
Imports CADEngineCameo.NET

Partial Module modSheathHemlineShapes

    ''' <summary>
    ''' Draws the hem of a princess-seamed sheath with a shirt-tail curve, front and back, on layers
    ''' 100 and 102 for the front and 104 and 105 for the back. Each routine sets the shared fin
    ''' length and ends both legs of the waist dart at the hem or at the dart point. It then draws
    ''' the centre panel's hemline and hem seam, and builds the side panel's side seam and curved
    ''' hem from thirds of the side seam and of the hem width. The steps reuse shared module points
    ''' (P0 to P5, dpP0 to dpP2, LDartPoint, Int1), and each step overwrites them, so their order
    ''' matters.
    ''' </summary>
    Friend Sub SheathPrincessShirtTailHemShapeFront(ByVal DartPoint As Point2d, ByVal WaistRightDart As Point2d, _
                            ByVal WaistLeftDart As Point2d, ByVal FSideWaist As Point2d, _
                                                    ByVal FHip As Double)
        ' The fin length is negative because the hem lies below the waist at Y 0, and the front
        ' drops further by the centre-front extension.
        FrontFinLength = -(udtSetting.FinLength + udtSetting.CfExtension)
        Dim ChestAdjust As Double
        If udtStyle.WaistFit <> 3 Then ChestAdjust = 0.5 'Adjustment for semi-fit and loose fit
        ' Only fitted waists (WaistFit 3) take the hip width from the side waist point, and they
        ' get no 0.5 ease at the side hem.
        If udtStyle.WaistFit = 3 Then
            FHip = Math.Abs(FSideWaist.X)
        End If


        HemAllowance = udtSetting.SeamAll
        LDartPoint.X = DartPoint.X
        LDartPoint.Y = -udtSetting.LFDartLength

        gActiveCAD.SetLayer(-1, 100)
        gActiveCAD.SetColor(-1, colUFront)

        ' If the hem is at or above the dart point, the dart leg is cut where it meets the
        ' horizontal hem line. Otherwise the whole leg is drawn, the dart point is marked, and a
        ' vertical line carries it down to the hem.
        If FrontFinLength >= -udtSetting.LFDartLength Then
            P0.X = 0
            P0.Y = FrontFinLength
            P1.X = -FHip
            P1.Y = FrontFinLength
            FindInt(WaistRightDart, LDartPoint, P0, P1, Int1)
            AddLineBP(WaistRightDart, Int1)
        Else
            AddLineBP(WaistRightDart, LDartPoint)
            FilledRectangleMarking(LDartPoint)
            dpP0.X = LDartPoint.X
            dpP0.Y = FrontFinLength
            AddLineBP(dpP0, LDartPoint)
        End If

        dpP0.X = 0
        dpP0.Y = FrontFinLength
        dpP1.X = LDartPoint.X
        dpP1.Y = FrontFinLength
        DrawHemline(dpP0, dpP1)
        ' HemAllowance equals SeamAll, so the seam box is offset by the same amount past the dart
        ' and downward. For example, SeamAll 0.5 puts its corner at (LDartPoint.X - 0.5,
        ' FrontFinLength - 0.5).
        If udtSetting.SeamAll > 0 Then
            dpP0.X = LDartPoint.X - udtSetting.SeamAll
            dpP0.Y = FrontFinLength
            dpP1.X = LDartPoint.X - udtSetting.SeamAll
            dpP1.Y = FrontFinLength - HemAllowance
            DrawHemlineSeam(dpP0, dpP1)
            dpP0.X = LDartPoint.X - udtSetting.SeamAll
            dpP0.Y = FrontFinLength - HemAllowance
            dpP1.X = 0
            dpP1.Y = FrontFinLength - HemAllowance
            DrawHemlineSeam(dpP0, dpP1)
        End If

        ' The side panel repeats the dart-leg step with the other leg, WaistLeftDart.
        gActiveCAD.SetLayer(-1, 102)
        gActiveCAD.SetColor(-1, colUSFront)

        If FrontFinLength >= -udtSetting.LFDartLength Then
            P0.X = 0
            P0.Y = FrontFinLength
            P1.X = -FHip
            P1.Y = FrontFinLength
            FindInt(WaistLeftDart, LDartPoint, P0, P1, Int1)
            AddLineBP(WaistLeftDart, Int1)
        Else
            AddLineBP(WaistLeftDart, LDartPoint)
            FilledRectangleMarking(LDartPoint)
            dpP0.X = LDartPoint.X
            dpP0.Y = FrontFinLength
            AddLineBP(dpP0, LDartPoint)
        End If

        dpP0.X = FSideWaist.X
        dpP0.Y = 0
        dpP1.X = -(FHip + ChestAdjust)
        dpP1.Y = FrontFinLength
        LegLength = LINELENGTH(dpP0, dpP1)

        ' Only the upper two thirds of the side seam is drawn straight. P0, a third of the way up
        ' from the hem corner, starts the curve, and P5, halfway between the corner and P0, sets
        ' the height of the curve's peak.
        Locate(dpP1, dpP0, (LegLength / 3), P0)
        AddLineBP(dpP0, P0)
        LegLength = LINELENGTH(dpP1, P0)
        Locate(dpP1, dpP0, (LegLength / 2), P5)
        Locate(P0, dpP0, 0.5, P1)
        LinePt(P0, P1, 0.5, -gdRAngle, P2)

        dpP0.X = 0
        dpP0.Y = FrontFinLength
        dpP1.X = -(FHip + ChestAdjust)
        dpP1.Y = FrontFinLength
        LegLength = LINELENGTH(dpP0, dpP1)

        ' The hem width is split in thirds: FHip 10 plus 0.5 ease gives 10.5, so P3 lands at X
        ' -3.5 and P4 at X -7.
        Locate(dpP0, dpP1, (LegLength / 3), P3)
        Locate(dpP0, dpP1, (LegLength / 3) * 2, P4)

        ' P3 moves onto the dart line so the side hem begins where the centre hem ends. The peak
        ' dpP2 sits above P4 at P5's height, and each arc passes through a point 0.25 across from
        ' one of its ends.
        P3.X = LDartPoint.X
        dpP2.X = P4.X
        dpP2.Y = P5.Y
        dpP1.X = P3.X - 0.25
        dpP1.Y = FrontFinLength
        AddArcBP(dpP2, dpP1, P3)
        dpP1.X = P0.X + 0.25
        dpP1.Y = P0.Y
        AddArcBP(P0, dpP1, dpP2)
    End Sub

    ''' <summary>
    ''' Mirrors the front about the centre back at X -gdBodyWidth, with widths growing toward +X. No
    ''' extension is added to the back fin length, and because the test is strict, a hem exactly at
    ''' the dart point takes the full-leg branch.
    ''' </summary>
    Friend Sub SheathPrincessShirtTailHemShapeBack(ByVal BUDartPoint As Point2d, ByVal WaistRightDart As Point2d, _
                            ByVal WaistLeftDart As Point2d, ByVal BSideWaist As Point2d, _
                                                    ByVal BHip As Double)
        BackFinLength = -udtSetting.FinLength
        HemAllowance = udtSetting.SeamAll
        LDartPoint.X = BUDartPoint.X
        LDartPoint.Y = -udtSetting.LBDartLength

        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)

        If BackFinLength > -udtSetting.LBDartLength Then
            P0.X = -gdBodyWidth
            P0.Y = BackFinLength
            P1.X = -BHip
            P1.Y = BackFinLength
            FindInt(WaistLeftDart, LDartPoint, P0, P1, Int1)
            AddLineBP(WaistLeftDart, Int1)
        Else
            AddLineBP(WaistLeftDart, LDartPoint)
            FilledRectangleMarking(LDartPoint)
            dpP0.X = LDartPoint.X
            dpP0.Y = BackFinLength
            AddLineBP(dpP0, LDartPoint)
        End If

        dpP0.X = -gdBodyWidth
        dpP0.Y = BackFinLength
        dpP1.X = LDartPoint.X
        dpP1.Y = BackFinLength
        DrawHemline(dpP0, dpP1)
        ' The seam box is offset by +SeamAll because the back's side lies toward +X.
        If udtSetting.SeamAll > 0 Then
            dpP0.X = LDartPoint.X + udtSetting.SeamAll
            dpP0.Y = BackFinLength
            dpP1.X = LDartPoint.X + udtSetting.SeamAll
            dpP1.Y = BackFinLength - HemAllowance
            DrawHemlineSeam(dpP0, dpP1)
            dpP0.X = LDartPoint.X + udtSetting.SeamAll
            dpP0.Y = BackFinLength - HemAllowance
            dpP1.X = -gdBodyWidth
            dpP1.Y = BackFinLength - HemAllowance
            DrawHemlineSeam(dpP0, dpP1)
        End If

        gActiveCAD.SetLayer(-1, 105)
        gActiveCAD.SetColor(-1, colUSBack)

        If BackFinLength > -udtSetting.LBDartLength Then
            P0.X = -gdBodyWidth
            P0.Y = BackFinLength
            P1.X = -BHip
            P1.Y = BackFinLength
            FindInt(WaistRightDart, LDartPoint, P0, P1, Int1)
            AddLineBP(WaistRightDart, Int1)
        Else
            AddLineBP(WaistRightDart, LDartPoint)
            FilledRectangleMarking(LDartPoint)
            dpP0.X = LDartPoint.X
            dpP0.Y = BackFinLength
            AddLineBP(dpP0, LDartPoint)
        End If

        BSideWaist.X = BSideWaist.X

        ' The back hem corner is BHip in from the centre back with no ease added, and the side
        ' seam starts from BSideWaist as passed, not from Y 0.
        dpP1.X = -(gdBodyWidth - BHip)
        dpP1.Y = BackFinLength
        LegLength = LINELENGTH(BSideWaist, dpP1)

        Locate(dpP1, BSideWaist, (LegLength / 3), P0)
        AddLineBP(BSideWaist, P0)
        LegLength = LINELENGTH(dpP1, P0)
        Locate(dpP1, BSideWaist, (LegLength / 2), P5)
        Locate(P0, BSideWaist, 0.5, P1)
        LinePt(P0, P1, 0.5, gdRAngle, P2)

        dpP0.X = -gdBodyWidth
        dpP0.Y = BackFinLength
        dpP1.X = -(gdBodyWidth - BHip)
        dpP1.Y = BackFinLength
        LegLength = LINELENGTH(dpP0, dpP1)

        Locate(dpP0, dpP1, (LegLength / 3), P3)
        Locate(dpP0, dpP1, (LegLength / 3) * 2, P4)

        ' The peak takes P4's X, and the first arc starts from the dart point's X on the hem line.
        dpP2.X = P4.X
        dpP2.Y = P5.Y
        dpP1.X = LDartPoint.X + 0.25
        dpP1.Y = BackFinLength
        dpP0.X = LDartPoint.X
        dpP0.Y = BackFinLength
        AddArcBP(dpP0, dpP1, dpP2)

        dpP1.X = P0.X - 0.25
        dpP1.Y = P0.Y
        AddArcBP(P0, dpP1, dpP2)
    End Sub

End Module
