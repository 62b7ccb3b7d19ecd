Option Strict Off
Option Explicit On
Module modYokesApplied
    ''' <summary>
    ''' These scratch points are shared by every routine in the module. Each sub sets the fields it
    ''' needs before use, and afterwards they keep their last values, so they carry nothing from one
    ''' call to the next.
    ''' </summary>
    Private dpP0 As Point2d
    Private dpP1 As Point2d
    Private dpP2 As Point2d
    Private lReturnVal As Long

    Private LegLength As Double

    'Used to calculate Armscye and Neckline Arc
    Private YokePt As Point2d, YokeDepth As Double
    ''' <summary>
    ''' In VB.NET, both P0 and P1 are Point2d. P0 also receives the second output of FindArcInt.
    ''' </summary>
    Private P0, P1 As Point2d
    Public Sub YokeFront(ByRef ShoulderPt As Point2d, ByRef ArmscyeTop As Point2d, ByRef UarmMid As Point2d, ByRef LArmMid As Point2d, ByRef FArmDepth As Point2d, ByRef BustAdj As Double)
        gActiveCAD.SetLayer(-1, 131)
        gActiveCAD.SetColor(-1, colYFront)
        ' Example: Cf 16, FNeckDepth 3, FYokeDepth 4 gives a YokeDepth of 9. After the check
        ' below, YokeDepth is never lower than FArmDepth.Y, so the yoke line always crosses the
        ' armhole.
        YokeDepth = udtMeas.Cf - udtSetting.FNeckDepth - udtSetting.FYokeDepth
        'If shoulder yoke depth is greater than the armhole, take the chest depth
        'from the armhole and add the difference to the arm so it will sew on.
        If YokeDepth < FArmDepth.Y Then
            YokeDepth = FArmDepth.Y + 0.25
        End If 'YokeDepth < FArmDepth.y
        'Draw the Neckline
        DrawYokeFrontNeckline((YokeDepth), BustAdj)
        'Locate the Shoulder Point
        Locate(gdpFNeckPt, ShoulderPt, gdFShLth, ShoulderPt)
        'Add Shoulder Line
        AddLineBP(gdpFNeckPt, ShoulderPt)

        '-----------------------------------------------------
        'locate the armhole points.

        UarmMid.X = ShoulderPt.X + 0.125
        UarmMid.Y = ShoulderPt.Y - 0.75

        'locate the bottom of the yoke.
        ArmscyeTop.X = (UarmMid.X + 0.25) - udtSetting.FChestWidth
        'Set the ArmscyeTop.y at 1/2 the distance between ShoulderPt.Y and FArmDepth.Y
        ArmscyeTop.Y = ShoulderPt.Y - (ShoulderPt.Y - FArmDepth.Y) / 2 + udtSetting.FChestLevel
        ' When the armhole top is at or below the yoke line, the yoke meets the upper arc
        ' (shoulder, UarmMid, ArmscyeTop). Otherwise the full upper arc is drawn, the yoke meets
        ' the lower arc, and gdFArmTop becomes the sum of both arc lengths.
        If ArmscyeTop.Y <= YokeDepth Then
            'If the armhole depth is less than the yoke; find the yoke through the shoulder
            'Find the Arc intersection.
            dpP0.X = 0
            dpP0.Y = YokeDepth
            dpP1.X = -20
            dpP1.Y = YokeDepth
            ' YokePt receives the point where the horizontal yoke line at YokeDepth meets the
            ' armhole arc. Every later yoke-edge point, the label position and the arc lengths are
            ' taken from it.
            FindArcInt(dpP0, dpP1, ShoulderPt, UarmMid, ArmscyeTop, YokePt, P0, lReturnVal)
            'Add Armhole Arc
            AddArcBP(ShoulderPt, UarmMid, YokePt)
            gdFArmTop = LENGTHOFARC(ShoulderPt, UarmMid, YokePt)
        Else
            'Find the Arc intersection.
            dpP0.X = 0
            dpP0.Y = YokeDepth
            dpP1.X = -20
            dpP1.Y = YokeDepth
            FindArcInt(dpP0, dpP1, ArmscyeTop, LArmMid, FArmDepth, YokePt, P0, lReturnVal)
            'Add Armhole Arc
            AddArcBP(ShoulderPt, UarmMid, ArmscyeTop)
            gdFArmTop = LENGTHOFARC(ShoulderPt, UarmMid, ArmscyeTop)
            ' The lower arc is trimmed at YokePt and needs a middle point. dpP1 is placed on the
            ' original lower arc at half the chord length, so the trimmed arc follows the same
            ' curve.
            LegLength = LINELENGTH(ArmscyeTop, YokePt)
            LocatePtArc(ArmscyeTop, LArmMid, FArmDepth, LegLength / 2, dpP1)
            AddArcBP(ArmscyeTop, dpP1, YokePt)
            gdFArmTop = gdFArmTop + LENGTHOFARC(ArmscyeTop, dpP1, YokePt)
        End If
        'NOTE:  Locate Dart Point should be added after figure construction 
        'Add the Yoke
        Select Case udtStyle.UYoke
            Case Is = 1
                'None
                dpP0.X = 0
                dpP0.Y = YokePt.Y
                AddLineBP(dpP0, YokePt)
            Case Is = 2
                'V Angle in Center Back
                dpP0.X = 0
                dpP0.Y = YokePt.Y
                ' The V point sits halfway across at 2 below YokePt. Example: YokePt (7, 9) gives
                ' (3.5, 7).
                dpP1.X = YokePt.X / 2
                dpP1.Y = YokePt.Y - 2
                AddLineBP(dpP0, dpP1)
                dpP1.X = YokePt.X / 2
                dpP1.Y = YokePt.Y - 2
                AddLineBP(dpP1, YokePt)
            Case Is = 3
                'Curve to YokePt 2" up
                dpP0.X = 0
                dpP0.Y = YokePt.Y
                dpP1.X = -0.25
                dpP1.Y = YokePt.Y
                ' The curve's middle point is 1 below YokePt, halfway across.
                dpP2.X = YokePt.X / 2
                dpP2.Y = YokePt.Y - 1
                AddArcBP(dpP0, dpP1, dpP2)
                dpP0.X = YokePt.X / 2
                dpP0.Y = YokePt.Y - 1
                dpP1.X = YokePt.X + 0.25
                dpP1.Y = YokePt.Y
                AddArcBP(dpP0, dpP1, YokePt)
            Case Is = 5
                'Square Corner in Center Poyke Yoke
                dpP0.X = 0
                dpP0.Y = YokePt.Y
                AddLineBP(dpP0, YokePt)
                FilledRectangleMarking((gdpNotchPt1))
                ' This second marking is placed 1 beyond YokePt along X.
                P0.X = YokePt.X + 1
                P0.Y = YokePt.Y
                FilledRectangleMarking((P0))
        End Select 'Yock
        'Add to paper area
        dpP0.X = -4
        dpP0.Y = YokePt.Y + 2
        ' DrawText takes no name argument, so gsPieceName must be set before the call.
        gsPieceName = "Yoke Front"
        DrawText(dpP0, 131)
        'Draw Seam Allowances if requested

        If (udtSetting.SeamAll > 0) Then
            'Add Seams
            AddSeams(131, colYFront, True)   '---Sets the seam allowances

        End If
        ' Garment type 5 places the piece 10 up instead of 8.
        Select Case giGarmentType
            Case Is = 5
                dpP0.X = 0
                dpP0.Y = 10
            Case Else
                dpP0.X = 0
                dpP0.Y = 8
        End Select
        SeparatePieces(131, dpP0)  '--- Modified 06272000

    End Sub
    Public Sub YokeBack(ByRef BNeckPt As Point2d, ByRef ShoulderPt As Point2d, ByRef UarmMid As Point2d, ByRef ArmscyeTop As Point2d, ByRef BArmDepth As Point2d)

        YokeDepth = udtMeas.Cb - udtSetting.BNeckDepth - udtSetting.BYokeDepth
        'If shoulder yoke depth is greater than the armhole, take the chest depth
        'from the armhole and add the difference to the arm so it will sew on.
        If YokeDepth < BArmDepth.Y Then
            YokeDepth = BArmDepth.Y + 0.25
        End If 'YokeDepth < FArmDepth.y

        'Draw the Neckline
        Select Case udtStyle.UYoke
            ' The V and curved styles drop the centre back edge by 2, so the neckline is drawn 2
            ' lower to match. Any other UYoke value draws no neckline.
            Case Is = 1, 5
                DrawYokeBackNeckline((YokeDepth))
            Case Is = 2, 3
                DrawYokeBackNeckline((YokeDepth - 2))
        End Select
        '---------------------------------
        'Put the appropriate shoulder line on the pattern.
        'If line from yoke to armscye or shoulder to armscye.
        'If a dart is present calculate the dimensions.
        Select Case udtStyle.BDarts
            Case Is = 0
                'No back darts
                Call CalcBackArmscyeDarts()
                AddLineBP(gdpBNeckPt, gdpBShldPt)
            Case Is = 1
                'Back neck darts
                Call CalcBackShoulderDarts()
                'Add Shoulder line and darts.
                If (gbBackShoulderDart = False) Or (udtStyle.FNeckline = 4 Or udtStyle.FNeckline = 7) Then
                    AddLineBP(gdpBNeckPt, gdpBShldPt)
                Else
                    AddLineBP(gdpBNeckPt, gdpLeftBackDt)
                    DrawDartLeg(gdpBShoulderDtPt, gdpLeftBackDt)
                    DrawDartLeg(gdpBShoulderDtPt, gdpRightBackDt)
                    AddLineBP(gdpBShldPt, gdpRightBackDt)
                    'Redefine the dart settings for marker construction.
                    Call TrueBackShoulderDart()
                End If
            Case Is = 2
                'armhole darts
                Call CalcBackArmscyeDarts()
                AddLineBP(BNeckPt, gdpBShldPt)
            Case Is = 3
                'No darts with yoke
                AddLineBP(gdpBNeckPt, gdpBShldPt)
            Case Is = 4
                'Back shoulder yokes
                AddLineBP(gdpBNeckPt, gdpBShldPt)
        End Select
        'locate the top of the yoke.
        If YokeDepth > UarmMid.Y Then
            'Find the Arc intersection.
            dpP0.X = -gdBodyWidth
            dpP0.Y = YokeDepth
            dpP1.X = 0
            dpP1.Y = YokeDepth
            FindArcInt(dpP0, dpP1, ShoulderPt, UarmMid, ArmscyeTop, YokePt, P0, lReturnVal)
            'Add Armhole Arc
            LegLength = LINELENGTH(ShoulderPt, YokePt)
            LocatePtArc(ShoulderPt, UarmMid, ArmscyeTop, LegLength / 2, dpP1)
            AddArcBP(ShoulderPt, dpP1, YokePt)
            gdBArmTop = LENGTHOFARC(ShoulderPt, dpP1, YokePt)
        ElseIf YokeDepth > ArmscyeTop.Y Then
            'Find the Arc intersection.
            dpP0.X = -gdBodyWidth
            dpP0.Y = YokeDepth
            dpP1.X = 0
            dpP1.Y = YokeDepth
            FindArcInt(dpP0, dpP1, ShoulderPt, UarmMid, ArmscyeTop, YokePt, P0, lReturnVal)
            'Add Armhole Arc
            AddArcBP(ShoulderPt, UarmMid, YokePt)
            gdBArmTop = LENGTHOFARC(ShoulderPt, UarmMid, YokePt)
        Else
            'Find the Arc intersection.
            dpP0.X = -gdBodyWidth
            dpP0.Y = YokeDepth
            dpP1.X = 0
            dpP1.Y = YokeDepth
            ' P1, 0.25 in from BArmDepth, is the middle point of the lower armhole arc.
            P1.X = BArmDepth.X - 0.25
            P1.Y = BArmDepth.Y
            FindArcInt(dpP0, dpP1, ArmscyeTop, P1, BArmDepth, YokePt, P0, lReturnVal)
            'Add Armhole Arc
            AddArcBP(ShoulderPt, UarmMid, ArmscyeTop)
            gdBArmTop = LENGTHOFARC(ShoulderPt, UarmMid, ArmscyeTop)
            LegLength = LINELENGTH(ArmscyeTop, YokePt)
            LocatePtArc(ArmscyeTop, P1, BArmDepth, LegLength / 2, dpP1)
            AddArcBP(ArmscyeTop, dpP1, YokePt)
            gdBArmTop = gdBArmTop + LENGTHOFARC(ArmscyeTop, dpP1, YokePt)
        End If
        'Add the Yoke
        Select Case udtStyle.UYoke
            Case Is = 1
                'None
                dpP0.X = -gdBodyWidth
                dpP0.Y = YokeDepth
                AddLineBP(dpP0, YokePt)
            Case Is = 2
                'V Angle in Center Back
                dpP0.X = -gdBodyWidth
                dpP0.Y = YokeDepth - 2
                AddLineBP(dpP0, YokePt)
            Case Is = 3
                'Curve to YokePt 2" up
                dpP0.X = -gdBodyWidth
                dpP0.Y = (YokePt.Y) - 2
                dpP1.X = (YokePt.X) - 0.25
                dpP1.Y = YokePt.Y
                AddArcBP(dpP0, dpP1, YokePt)

            Case Is = 5
                'Square Corner in Center Poyke Yoke
                dpP0.X = -gdBodyWidth
                dpP0.Y = YokeDepth
                AddLineBP(dpP0, YokePt)
        End Select 'Yock
        'Align text

        dpP0.X = -(gdBodyWidth - 2)
        dpP0.Y = YokePt.Y + 2
        gsPieceName = "Yoke Back"
        DrawText(dpP0, 132)
        'Draw Seam Allowances if requested

        If (udtSetting.SeamAll > 0) Then
            'Add Seams
            AddSeams(132, colYBack, True)   '---Sets the seam allowances
        End If

        ' GetSeparatePiecesBackOffset supplies the X offset. Only Y is overridden here.
        GetSeparatePiecesBackOffset(dpP0)
        Select Case giGarmentType
            Case Is = 5
                dpP0.Y = 10
            Case Else
                dpP0.Y = 5
        End Select
        SeparatePieces(132, dpP0)  '--- Modified 06272000

    End Sub
    Public Sub LiningYokeBack(ByRef BNeckPt As Point2d, ByRef ShoulderPt As Point2d, ByRef UarmMid As Point2d, ByRef ArmscyeTop As Point2d, ByRef BArmDepth As Point2d)
        'PurposeL the yoke is adjusment_goesuated in the back only.
        'Right shoulder dart (if shoulder dartted) is used.
        'There is no FRONT in this mode and that all pattern values
        'are stored in the structure variables.
        'Calculates and draws a lining yoke muslin. 
        '------------------------------
        YokeDepth = udtMeas.Cb - udtSetting.BNeckDepth - udtSetting.BYokeDepth
        'If shoulder yoke depth is greater than the armhole, take the chest depth
        'from the armhole and add the difference to the arm so it will sew on.
        If YokeDepth < BArmDepth.Y Then
            YokeDepth = BArmDepth.Y + 0.25
        End If 'YokeDepth < FArmDepth.y

        'Draw the Neckline
        DrawYokeBackNeckline((YokeDepth))
        '---------------------------------
        'Put the appropriate shoulder line on the pattern.
        'If line from yoke to armscye or shoulder to armscye.
        'If a dart is present calculate the dimensions.
        Select Case udtStyle.BDarts
            Case Is = 0
                'No back darts
                Call CalcBackArmscyeDarts()
                AddLineBP(gdpBNeckPt, gdpBShldPt)
            Case Is = 1
                'Back neck darts
                Call CalcBackShoulderDarts()
                'Add Shoulder line and darts.
                If (gbBackShoulderDart = False) Or (udtStyle.FNeckline = 4 Or udtStyle.FNeckline = 7) Then
                    AddLineBP(gdpBNeckPt, gdpBShldPt)
                Else
                    AddLineBP(gdpBNeckPt, gdpLeftBackDt)
                    DrawDartLeg(gdpBShoulderDtPt, gdpLeftBackDt)
                    DrawDartLeg(gdpBShoulderDtPt, gdpRightBackDt)
                    AddLineBP(gdpBShldPt, gdpRightBackDt)
                    'Redefine the dart settings for marker construction.
                    Call TrueBackShoulderDart()
                End If
            Case Is = 2
                'armhole darts
                Call CalcBackArmscyeDarts()
                AddLineBP(BNeckPt, gdpBShldPt)
            Case Is = 3
                'No darts with yoke
                AddLineBP(gdpBNeckPt, gdpBShldPt)
            Case Is = 4
                'Back shoulder yokes
                AddLineBP(gdpBNeckPt, gdpBShldPt)
        End Select
        'locate the top of the yoke.
        If YokeDepth > UarmMid.Y Then
            'Find the Arc intersection.
            dpP0.X = -gdBodyWidth
            dpP0.Y = YokeDepth
            dpP1.X = 0
            dpP1.Y = YokeDepth
            FindArcInt(dpP0, dpP1, ShoulderPt, UarmMid, ArmscyeTop, YokePt, P0, lReturnVal)
            'Add Armhole Arc
            LegLength = LINELENGTH(ShoulderPt, YokePt)
            LocatePtArc(ShoulderPt, UarmMid, ArmscyeTop, LegLength / 2, dpP1)
            AddArcBP(ShoulderPt, dpP1, YokePt)
            gdBArmTop = LENGTHOFARC(ShoulderPt, dpP1, YokePt)
        ElseIf YokeDepth > ArmscyeTop.Y Then
            'Find the Arc intersection.
            dpP0.X = -gdBodyWidth
            dpP0.Y = YokeDepth
            dpP1.X = 0
            dpP1.Y = YokeDepth
            FindArcInt(dpP0, dpP1, ShoulderPt, UarmMid, ArmscyeTop, YokePt, P0, lReturnVal)
            'Add Armhole Arc
            AddArcBP(ShoulderPt, UarmMid, YokePt)
            gdBArmTop = LENGTHOFARC(ShoulderPt, UarmMid, YokePt)
        Else
            'Find the Arc intersection.
            dpP0.X = -gdBodyWidth
            dpP0.Y = YokeDepth
            dpP1.X = 0
            dpP1.Y = YokeDepth
            P1.X = BArmDepth.X - 0.25
            P1.Y = BArmDepth.Y
            FindArcInt(dpP0, dpP1, ArmscyeTop, P1, BArmDepth, YokePt, P0, lReturnVal)
            'Add Armhole Arc
            AddArcBP(ShoulderPt, UarmMid, ArmscyeTop)
            gdBArmTop = LENGTHOFARC(ShoulderPt, UarmMid, ArmscyeTop)
            LegLength = LINELENGTH(ArmscyeTop, YokePt)
            LocatePtArc(ArmscyeTop, P1, BArmDepth, LegLength / 2, dpP1)
            AddArcBP(ArmscyeTop, dpP1, YokePt)
            gdBArmTop = gdBArmTop + LENGTHOFARC(ArmscyeTop, dpP1, YokePt)
        End If
        'Add the Yoke
        dpP0.X = -gdBodyWidth
        dpP0.Y = YokeDepth
        AddLineBP(dpP0, YokePt)
        'Align text

        dpP0.X = -(gdBodyWidth - 2)
        dpP0.Y = YokePt.Y + 2
        gsPieceName = "Lining Yoke Back"
        DrawText(dpP0, 132)
        'Draw Seam Allowances if requested

        If (udtSetting.SeamAll > 0) Then
            'Add Seams
            AddSeams(132, colYBack, True)   '---Sets the seam allowances
        End If
        GetSeparatePiecesBackOffset(dpP0)
        dpP0.Y = 5
        SeparatePieces(132, dpP0)         '--- Modified 06272000

    End Sub

    Public Sub WesternYoke()
        gActiveCAD.SetLayer(-1, 131)
        gActiveCAD.SetColor(-1, colYFront)
        'The shoulder yoke is symmetrical across the shoulder line.

        'Draw the center front
        dpP0.X = 0
        ' The CF line runs past the neck and past the yoke bottom by SeamAll at each end. Example:
        ' Cf 16, FNeckDepth 3 and SeamAll 0.5 give a line from 13.5 down to 1.5.
        dpP0.Y = udtMeas.Cf - udtSetting.FNeckDepth + udtSetting.SeamAll
        dpP1.X = 0
        dpP1.Y = 2 - udtSetting.SeamAll
        DrawCF(dpP0, dpP1) '---- Sets the CF line for waistline drops & high hip/low hips
        dpP0.X = 0
        dpP0.Y = udtMeas.Cf - udtSetting.FNeckDepth
        dpP1.X = -0.25
        dpP1.Y = udtMeas.Cf - udtSetting.FNeckDepth
        dpP2.X = gdpFNeckPt.X + 0.6875
        dpP2.Y = udtMeas.Cf - udtSetting.FNeckDepth + 0.8125
        AddArcBP(dpP0, dpP1, dpP2)

        dpP1.X = gdpFNeckPt.X + 0.25
        dpP1.Y = udtMeas.Cf - udtSetting.FNeckDepth + 1.75
        dpP2.X = gdpFNeckPt.X + 0.6875
        dpP2.Y = udtMeas.Cf - udtSetting.FNeckDepth + 0.8125
        ' dpP1 is both input and output. It is then moved 0.05 in X before the second neck arc is
        ' drawn.
        LocatePtArc(dpP2, dpP1, dpP0, 0.25, dpP1)
        dpP1.x = dpP1.x - 0.05
        AddArcBP(gdpFNeckPt, dpP1, dpP2)
        ' P0 is set one third of ShLth along the shoulder. The yoke edge drops from P0 to a fixed
        ' Y of 2 and then runs straight to centre front.
        Locate(gdpFShldPt, gdpFNeckPt, udtMeas.ShLth / 3, P0)
        AddLineBP(gdpFNeckPt, P0)
        dpP1.X = P0.X + 3
        dpP1.Y = 2
        AddLineBP(P0, dpP1)
        dpP0.X = P0.X + 3
        dpP0.Y = 2
        dpP1.X = 0
        dpP1.Y = 2
        AddLineBP(dpP0, dpP1)
        '--- Draw the Seam Allowance & Notches
        If (udtSetting.SeamAll > 0) Then
            AddSeams(131, colYFront, True)               '---Sets the seam allowances
        End If
        dpP0.X = -2
        dpP0.Y = udtMeas.Cf - 2
        gsPieceName = "Yoke Front"
        DrawText(dpP0, 131)
        dpP0.X = 10
        dpP0.Y = 0
        SeparatePieces(131, dpP0)  '--- Modified 06272000

    End Sub

    ''' <summary>
    ''' Inside this sub, gdpBArmDepth refers to this parameter, not to any module-level name.
    ''' </summary>
    Public Sub SwingCoatYokeBack(ByRef BNeckPt As Point2d, ByRef ShoulderPt As Point2d, ByRef UarmMid As Point2d, ByRef ArmscyeTop As Point2d, ByRef gdpBArmDepth As Point2d)
        'Calculates and draws the back top yoke muslin swing coat_goes lining pattern.
        'There is no back on the waist pattern.
        'Calculates and draws a muslin body. No dart.
        '------------------------------
        YokeDepth = udtMeas.Cb - udtSetting.BNeckDepth - udtSetting.BYokeDepth
        'If shoulder yoke depth is greater than the armhole, take the chest depth
        'from the armhole and add the difference to the arm so it will sew on.
        If YokeDepth < gdpBArmDepth.Y Then
            YokeDepth = gdpBArmDepth.Y + 0.25
        End If 'YokeDepth < FArmDepth.y

        'Draw the Neckline
        DrawYokeBackNeckline((YokeDepth - 2))
        AddLineBP(BNeckPt, ShoulderPt)
        AddArcBP(ShoulderPt, UarmMid, ArmscyeTop)
        dpP0.X = -gdBodyWidth
        dpP0.Y = YokeDepth - 2
        dpP1.X = -gdBodyWidth + 0.25
        dpP1.Y = YokeDepth - 2
        AddArcBP(dpP0, dpP1, ArmscyeTop)
        dpP0.X = -(gdBodyWidth - 2)
        ' This label is placed from YokeDepth, not YokePt, because this routine never sets YokePt.
        dpP0.Y = YokeDepth + 2
        gsPieceName = "Yoke Back"
        DrawText(dpP0, 132)
        'Draw Seam Allowances if requested
        If (udtSetting.SeamAll > 0) Then
            AddSeams(132, colYBack, True)   '---Sets the seam allowances
        End If
        ' Example: a HemFlare of 1.5 moves the piece 6 to the left.
        dpP0.X = -udtSetting.HemFlare * 4
        dpP0.Y = 5
        SeparatePieces(132, dpP0)  '--- Modified 06272000

    End Sub
End Module
