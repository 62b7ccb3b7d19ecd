' Builds the front and back armhole curves of a bodice pattern from a shoulder point and an
' armhole depth point, and picks the construction by the style's armhole type. The drawn lengths
' go into shared globals for sleeve fitting. DrawFrontArmhole and DrawBackArmhole place the mid
' and top control points and then call the upper routine before the lower one. That order matters
' because the upper routine sets the top length and the lower routine adds its bottom length to
' form the armhole total. CalcArmhole later reads those totals to estimate the sleeve cap width
' and decide whether to drop the armhole. The module-level points and LegLength are scratch values
' shared by every routine and overwritten on each call.
Option Strict Off
Option Explicit On

Imports DrameTo.modCalculations
Imports DrameTo.modStructures
Imports DrameTo.modFunctionCalls
Imports DrameTo.modErrorCodes
Imports DrameTo.modLIBGlobals

Module modArmholeCalculations
    ''' <summary>
    ''' Each routine sets P0, P1, P2 and LegLength before reading them, so none of these carries a
    ''' meaningful value from one call to the next.
    ''' </summary>
    Private P0 As Point2d, P1 As Point2d, P2 As Point2d, LegLength As Double
    Private dpP0 As Point2d, dpP1 As Point2d 'Point objects
    ''' <summary>
    ''' The back routines use these module copies. DrawFrontArmhole has ByRef parameters with the
    ''' same names that hide them, so its UarmMid and ArmscyeTop go back to its caller. LArmMid is
    ''' always the module copy, filled by the lower-point routines.
    ''' </summary>
    Private UarmMid As Point2d, LArmMid As Point2d 'Deflections (Point objects)
    Private ArmscyeTop As Point2d 'Point type
    '16061...
    Friend Sub DrawFrontArmhole(ByVal NeckPt As Point2d, ByVal ShoulderPt As Point2d, ByVal dFChest As Double, ByRef FArmDepth As Point2d, ByRef UarmMid As Point2d, ByRef ArmscyeTop As Point2d, ByRef ArmscyeBottom As Point2d)

        'Armhole construction
        UarmMid.X = ShoulderPt.X + 0.125
        ' The mid control point sits 0.125 right of the shoulder and 0.75 below it; the back
        ' routine mirrors the X shift.
        UarmMid.Y = ShoulderPt.Y - 0.75

        ArmscyeTop.X = UarmMid.X + 0.25 - udtSetting.FChestWidth
        ' Y is halfway between shoulder and depth, shifted by the chest level setting. For
        ' example, shoulder Y 10 and depth Y 2 give 6 plus FChestLevel. X is set back from UarmMid
        ' by the chest width setting less 0.25.
        ArmscyeTop.Y = ShoulderPt.Y - (ShoulderPt.Y - FArmDepth.Y) / 2 + udtSetting.FChestLevel
        Select Case udtStyle.ArmholeType
            ' Square ignores the computed top and uses a guide point 0.25 under the shoulder. A
            ' single arc from shoulder to depth gives the whole armhole length without the
            ' upper/lower split.
            Case 3 'Square
                ArmscyeTop.X = ShoulderPt.X
                ArmscyeTop.Y = ShoulderPt.Y - 0.25
                Call AddArcBP(ShoulderPt, ArmscyeTop, FArmDepth)
                gdFArmLength = LENGTHOFARC(ShoulderPt, ArmscyeTop, FArmDepth)
            Case 2 'Modified
                Select Case udtStyle.FDarts
                    ' In cases 5 and 4, 6, 7 ArmscyeBottom is not set here, so the lower curve
                    ' starts from the value the caller passed in. In the other cases it starts at
                    ' the top point.
                    Case 0 '27-octo-2015...
                        ArmscyeBottom.X = ArmscyeTop.X
                        ArmscyeBottom.Y = ArmscyeTop.Y
                    Case 5
                        LArmMid.X = ArmscyeBottom.X
                        LArmMid.Y = ArmscyeBottom.Y - 0.25
                    Case 4, 6, 7 '18-nov-2016...
                        ' For these dart styles UarmMid is re-placed by Locate from the
                        ' shoulder-to-top line and nudged 0.06 in X, replacing the offset point
                        ' set above.
                        Call Locate(ShoulderPt, ArmscyeTop, 0.25, UarmMid)
                        UarmMid.X = UarmMid.X + 0.06
                    Case Else
                        ArmscyeBottom.X = ArmscyeTop.X
                        ArmscyeBottom.Y = ArmscyeTop.Y
                End Select

                ' The upper curve must run first because DrawLowerFrontArmhole adds gdFArmTop to
                ' its own bottom length.
                Call DrawUpperFrontArmhole(NeckPt, ShoulderPt, UarmMid, ArmscyeTop)
                Call DrawLowerFrontArmhole(ArmscyeBottom, FArmDepth)
            Case 1 'Compromise
                Select Case udtStyle.FDarts
                    Case 0 '27-octo-2015...
                        ArmscyeBottom.X = ArmscyeTop.X
                        ArmscyeBottom.Y = ArmscyeTop.Y
                    Case 5
                    Case 4, 6, 7 '18-nov-2016...
                        Call Locate(ShoulderPt, ArmscyeTop, 0.25, UarmMid)
                        UarmMid.X = UarmMid.X + 0.06
                    Case Else
                        ArmscyeBottom.X = ArmscyeTop.X
                        ArmscyeBottom.Y = ArmscyeTop.Y
                End Select
                Call DrawUpperFrontArmhole(NeckPt, ShoulderPt, UarmMid, ArmscyeTop)
                Call DrawLowerFrontArmhole(ArmscyeBottom, FArmDepth)
            Case 5 'Stayed 16/nov/15
                ' Stayed moves the shoulder to X = -dFChest at neck level. ShoulderPt is ByVal, so
                ' the caller's point is unchanged. The armhole is a straight line to the depth
                ' point and no length is recorded here.
                ShoulderPt.X = -dFChest
                ShoulderPt.Y = NeckPt.Y
                Call DrawFrontShoulderLine(NeckPt, ShoulderPt)
                Call AddLineBP(ShoulderPt, FArmDepth)
            Case 4 'Princess...
                ArmscyeBottom.X = ArmscyeTop.X
                ArmscyeBottom.Y = ArmscyeTop.Y
                Call DrawUpperFrontArmhole(NeckPt, ShoulderPt, UarmMid, ArmscyeTop)
                Call DrawLowerFrontArmhole(ArmscyeBottom, FArmDepth)
        End Select
        ' The depth is stored after drawing because the lower routine may have turned FArmDepth
        ' for the tummy adjustment. An unmatched armhole type draws nothing but still stores the
        ' depth.
        gdpFArmDepth.X = FArmDepth.X
        gdpFArmDepth.Y = FArmDepth.Y

    End Sub 'End: Sub DrawFrontArmhole...
    '16061...
    Friend Sub DrawBackArmhole(ByVal BNeckPt As Point2d, ByVal ShoulderPt As Point2d, ByRef BArmDepth As Point2d)

        'Armhole construction 16061...
        UarmMid.X = ShoulderPt.X - 0.125
        UarmMid.Y = ShoulderPt.Y - 0.75

        ' Mirror of the front: the chest width setting is added and the 0.25 is subtracted.
        ArmscyeTop.X = UarmMid.X - 0.25 + udtSetting.BChestWidth
        ArmscyeTop.Y = ShoulderPt.Y - (ShoulderPt.Y - BArmDepth.Y) / 2 + udtSetting.BChestLevel
        Select Case udtStyle.ArmholeType
            Case 3 '08-feb-2015
                ArmscyeTop.X = ShoulderPt.X
                ArmscyeTop.Y = ShoulderPt.Y - 0.25
                Call AddArcBP(ShoulderPt, ArmscyeTop, BArmDepth)
                gdBArmLength = LENGTHOFARC(ShoulderPt, ArmscyeTop, BArmDepth)
            ' The back has no separate bottom point, so the lower curve starts at ArmscyeTop.
            Case 1, 2
                Call DrawUpperBackArmhole(ShoulderPt, UarmMid, ArmscyeTop)
                Call DrawLowerBackArmhole(ArmscyeTop, BArmDepth)
            Case 5 'Stayed 16/nov/15
                ' The stayed back shoulder takes its length from gdFShLth, so it equals whatever
                ' that global holds when this runs.
                ShoulderPt.X = BNeckPt.X + gdFShLth
                ShoulderPt.Y = BNeckPt.Y
                Call DrawBackShoulderLine(BNeckPt, ShoulderPt)
                Call AddLineBP(ShoulderPt, BArmDepth)
            Case 4 'Princess
                Call DrawUpperBackArmhole(ShoulderPt, UarmMid, ArmscyeTop)
                Call DrawLowerBackArmhole(ArmscyeTop, BArmDepth)
        End Select
        ' BArmDepth reaches the lower routine ByVal, so the stored point is the one given, never
        ' turned.
        gdpBArmDepth.X = BArmDepth.X
        gdpBArmDepth.Y = BArmDepth.Y
    End Sub

    Friend Sub DrawFrontFlaredCutOnSleeve(ByVal ShoulderPt As Point2d, ByVal FArmDepth As Point2d)
        ' A straight line runs 8 units left of the shoulder at shoulder height. An arc then bows
        ' through a point 0.25 below that end to the depth point. No length is stored.
        dpP0.X = ShoulderPt.X - 8
        dpP0.Y = ShoulderPt.Y
        Call AddLineBP(ShoulderPt, dpP0)
        dpP1.X = dpP0.X
        dpP1.Y = dpP0.Y - 0.25
        Call AddArcBP(dpP0, dpP1, FArmDepth)
    End Sub

    Friend Sub DrawBackFlaredCutOnSleeve(ByVal ShoulderPt As Point2d, ByVal BArmDepth As Point2d)
        ' Same as the front cut-on sleeve but extended 8 units to the right.
        dpP0.X = ShoulderPt.X + 8
        dpP0.Y = ShoulderPt.Y
        Call AddLineBP(ShoulderPt, dpP0)
        dpP1.X = dpP0.X
        dpP1.Y = dpP0.Y - 0.25
        Call AddArcBP(dpP0, dpP1, BArmDepth)
    End Sub
    '14-dec-2022 DrawUpperFrontArmhole...
    Friend Sub DrawUpperFrontArmhole(ByVal NeckPt As Point2d, ByVal ShoulderPt As Point2d, ByVal UarmMid As Point2d, ByVal ArmscyeTop As Point2d)

        ' Sleeve style 27 overrides every armhole type. P0 is placed from the shoulder-neck line
        ' and then offset by LinePt at -gdRAngle. Two arcs, bowed 0.05 up and 0.05 down, join P0
        ' to the shoulder and to the top point.
        If udtStyle.SleeveStyle = 27 Then
            'Found it OK 30/jan/23
            Call Locate(ShoulderPt, NeckPt, -3, P0)

            Call Locate(P0, ShoulderPt, 0.5, P1)
            Call LinePt(P0, P1, 0.5, -gdRAngle, P0)

            Call Locate(P0, ShoulderPt, 0.25, P1)
            P1.Y = P1.Y + 0.05
            Call AddArcBP(P0, P1, ShoulderPt)

            Call Locate(P0, ArmscyeTop, 0.25, P2)
            P2.Y = P2.Y - 0.05
            Call AddArcBP(P0, P2, ArmscyeTop)
            ' Only the arc from P0 to the top point counts toward gdFArmTop.
            gdFArmTop = LENGTHOFARC(P0, P2, ArmscyeTop)
            Exit Sub
        End If

        Select Case udtStyle.ArmholeType
            Case 0
                Call AddArcBP(ShoulderPt, UarmMid, ArmscyeTop)
                gdFArmTop = LENGTHOFARC(ShoulderPt, UarmMid, ArmscyeTop)
            Case 1, 2, 4
                ' Neckline 22 replaces the curve with a straight line to the shared point
                ' gdpFArmscyeInt, and the length is measured as a line.
                Select Case udtStyle.FNeckline
                    Case 22
                        Call AddLineBP(ArmscyeTop, gdpFArmscyeInt)
                        gdFArmTop = LINELENGTH(ArmscyeTop, gdpFArmscyeInt)
                    Case Else
                        Call AddArcBP(ShoulderPt, UarmMid, ArmscyeTop)
                        gdFArmTop = LENGTHOFARC(ShoulderPt, UarmMid, ArmscyeTop)
                End Select
            Case 5
                Select Case udtStyle.FNeckline
                    Case 22
                        Call AddLineBP(ArmscyeTop, gdpFArmscyeInt)
                    Case Else
                        Call AddArcBP(ShoulderPt, UarmMid, ArmscyeTop)
                End Select
            Case 3
                Select Case udtStyle.FNeckline
                    Case 22
                        Call AddLineBP(ArmscyeTop, gdpFArmscyeInt)
                        gdFArmTop = LINELENGTH(ArmscyeTop, gdpFArmscyeInt)
                    Case Else
                        Call AddArcBP(ShoulderPt, UarmMid, ArmscyeTop)
                        gdFArmTop = LENGTHOFARC(ShoulderPt, UarmMid, ArmscyeTop)
                End Select
        End Select
    End Sub
    '14-dec-2022 DrawLowerFrontArmhole...
    Friend Sub DrawLowerFrontArmhole(ByRef ArmscyeBottom As Point2d, ByRef FArmDepth As Point2d)

        ' This call always sets LArmMid. It may also turn FArmDepth for a tummy adjustment, which
        ' passes ByRef back to DrawFrontArmhole before the arc is drawn.
        Call GetFrontLowerArmholePoint(ArmscyeBottom, FArmDepth, LArmMid)
        Call AddArcBP(ArmscyeBottom, LArmMid, FArmDepth)
        gdFArmBot = LENGTHOFARC(ArmscyeBottom, LArmMid, FArmDepth)

        ' Garment type 12 and spaghetti-strap leotards get no marker at the curve's start.
        If giGarmentType <> 12 Then
            If udtStyleText.LeotardStyle <> "Spaghetti Strap" Then
                FilledRectangleMarking(ArmscyeBottom)
            End If
        End If

        ' Spaghetti-strap tops count only the lower curve. Otherwise gdFArmTop must already hold
        ' the upper length from DrawUpperFrontArmhole.
        If udtStyleText.UStyle = "Spaghetti Strap" Then
            gdFArmLength = gdFArmBot
        Else
            gdFArmLength = gdFArmTop + gdFArmBot
        End If

    End Sub

    Friend Sub DrawUpperBackArmhole(ByVal ShoulderPt As Point2d, ByVal UarmMid As Point2d, ByVal ArmscyeTop As Point2d)
        ' Straight back neckline 16 replaces the upper curve with one line from gdpBArmscyeInt and
        ' returns before the sleeve-27 construction.
        Select Case udtStyle.BNeckline
            Case 16 'Straight
                Call AddLineBP(gdpBArmscyeInt, ArmscyeTop)
                gdBArmTop = LINELENGTH(gdpBArmscyeInt, ArmscyeTop)
                Exit Sub
        End Select

        ' gdBArmTop counts only the lower arc on this path.
        If udtStyle.SleeveStyle = 27 Then
            'Found it OK 30/jan/23
            Call Locate(ShoulderPt, gdpBNeckPt, -3, P0)

            ' Same construction as the front, but it uses +gdRAngle and reads the global
            ' gdpBNeckPt instead of a parameter.
            Call Locate(P0, ShoulderPt, 0.5, P1)
            Call LinePt(P0, P1, 0.5, gdRAngle, P0)

            Call Locate(P0, ShoulderPt, 0.25, P1)
            P1.Y = P1.Y + 0.05
            Call AddArcBP(P0, P1, ShoulderPt)

            Call Locate(P0, ArmscyeTop, 0.25, P2)
            P2.Y = P2.Y - 0.05
            Call AddArcBP(P0, P2, ArmscyeTop)
            gdBArmTop = LENGTHOFARC(P0, P2, ArmscyeTop)
            Exit Sub
        End If

        Select Case udtStyle.ArmholeType
            Case 0
                Call AddArcBP(ShoulderPt, UarmMid, ArmscyeTop)
                gdBArmTop = LENGTHOFARC(ShoulderPt, UarmMid, ArmscyeTop)
            Case 1, 2, 4
                Select Case udtStyle.BDarts
                    ' Back dart 3 splits the top into two straight legs: shoulder to the right
                    ' dart point, and left dart point to the top. The length sums both legs and
                    ' leaves out the gap between the dart points, so legs of 2 and 3 give 5.
                    Case 3
                        Call AddLineBP(ShoulderPt, gdpRightBackDt)
                        Call AddLineBP(gdpLeftBackDt, ArmscyeTop)
                        LegLength = LINELENGTH(ShoulderPt, gdpRightBackDt)
                        gdBArmTop = LINELENGTH(gdpLeftBackDt, ArmscyeTop) + LegLength
                    Case 9
                        Call AddArcBP(ShoulderPt, UarmMid, ArmscyeTop)
                        gdBArmTop = LENGTHOFARC(ShoulderPt, UarmMid, ArmscyeTop)
                    Case Else
                        Call AddArcBP(ShoulderPt, UarmMid, ArmscyeTop)
                        gdBArmTop = LENGTHOFARC(ShoulderPt, UarmMid, ArmscyeTop)
                End Select
            Case 5
                Call AddArcBP(ShoulderPt, UarmMid, ArmscyeTop)
                gdBArmTop = LENGTHOFARC(ShoulderPt, UarmMid, ArmscyeTop)
            Case 3
                Call AddArcBP(ShoulderPt, UarmMid, ArmscyeTop)
                gdBArmTop = LENGTHOFARC(ShoulderPt, UarmMid, ArmscyeTop)
        End Select

    End Sub

    Friend Sub DrawLowerBackArmhole(ByVal ArmscyeTop As Point2d, ByVal BArmDepth As Point2d)
        ' The lower back curve starts at ArmscyeTop itself. Its control point comes from
        ' GetBackLowerArmholePoint, which applies no tummy rotation.
        Call GetBackLowerArmholePoint(ArmscyeTop, BArmDepth, LArmMid)
        Call AddArcBP(ArmscyeTop, LArmMid, BArmDepth)
        gdBArmBot = LENGTHOFARC(ArmscyeTop, LArmMid, BArmDepth)
        If giGarmentType <> 12 Then
            ' The back marks a filled circle where the front marks a rectangle, and it skips the
            ' marker only for garment type 12.
            FilledCircleMarking(ArmscyeTop)
        End If

        If udtStyleText.UStyle = "Spaghetti Strap" Then
            gdBArmLength = gdBArmBot
        Else
            gdBArmLength = gdBArmTop + gdBArmBot
        End If
    End Sub

    Friend Sub CalcArmhole(ByRef DropArmHole As Boolean)

        'Purpose: Calculate the armhole to check if the user
        '         accidentally entered the wrong armhole type.

        Dim cA As Double, ArmCir As Double,
        SleeveRadius As Double, cB As Double,
        SleeveCirLth As Double, dCapPt As Double

        Dim DiagLth As Double, dCapLth As Double

        Try
            ' Other ArmholeType values leave cA and cB at 0.
            Select Case udtStyle.ArmholeType
                Case 1 'Compromise
                    ' cA and cB are the front and back armhole lengths plus cap ease, and
                    ' Compromise, Raglan and 1/2 Set-in add a further 0.15. dCapPt is the fraction
                    ' of the longer length taken as cap height, from 0.3 for Square to 0.85 for
                    ' 1/2 Set-in.
                    cA = gdFArmLength + 0.15 + udtSetting.SleeveCapEase
                    cB = gdBArmLength + 0.15 + udtSetting.SleeveCapEase
                    dCapPt = 0.5 - gdCapIncrement
                Case 2 'Modified
                    cA = gdFArmLength + udtSetting.SleeveCapEase
                    cB = gdBArmLength + udtSetting.SleeveCapEase
                    dCapPt = 0.4 - gdCapIncrement
                Case 3 'Square
                    cA = gdFArmLength + udtSetting.SleeveCapEase
                    cB = gdBArmLength + udtSetting.SleeveCapEase
                    dCapPt = 0.3 - gdCapIncrement
                Case 7 '19/jan/2023 Raglan
                    cA = gdFArmLength + 0.15 + udtSetting.SleeveCapEase
                    cB = gdBArmLength + 0.15 + udtSetting.SleeveCapEase
                    dCapPt = 0.7 - gdCapIncrement
                Case 8 '##/jan/2023 1/2 Set-in
                    cA = gdFArmLength + 0.15 + udtSetting.SleeveCapEase
                    cB = gdBArmLength + 0.15 + udtSetting.SleeveCapEase
                    dCapPt = 0.85 - gdCapIncrement
            End Select

            'To make the sleeve cap flat during fitting...
            dCapPt = dCapPt - gdCapIncrement

            ' gdCapIncrement is taken off twice; for example, Modified with 0.02 gives 0.4 - 0.04
            ' = 0.36. DiagLth uses the longer side. If cA equals cB, the front side is used.
            If cB > cA Then DiagLth = cB * dCapPt + udtSetting.SleeveCapHeight
            If cA >= cB Then DiagLth = cA * dCapPt + udtSetting.SleeveCapHeight

            'Calculate the length of the sleeve cap (dCapLth)...
            SleeveRadius = System.Math.Sqrt(cB ^ 2 - DiagLth ^ 2)
            ' Each side is the hypotenuse of a right triangle of height DiagLth, and the two
            ' horizontal legs sum to the cap width. For example, cA 9.5, cB 10, dCapPt 0.36 and
            ' cap height 0 give DiagLth 3.6, legs 9.33 and 8.79, and dCapLth 18.12. If DiagLth
            ' exceeds a side, Math.Sqrt returns NaN rather than throwing.
            SleeveCirLth = System.Math.Sqrt(cA ^ 2 - DiagLth ^ 2)

            dCapLth = SleeveRadius + SleeveCirLth

            Dim cSleeveHemCir As Double
            'Calculated sleeve hem measurement...
            If dCapLth > udtSetting.SleeveHemCir Then
                cSleeveHemCir = udtSetting.SleeveHemCir
            Else
                cSleeveHemCir = dCapLth - 2.0#
            End If
            ' ArmCir moves a fifth of the way from the cap width toward the hem. With hem setting
            ' 12 and dCapLth 18.12, ArmCir = 18.12 - 6.12/5 = 16.90. When the cap is no wider than
            ' the hem setting, the hem is taken as the cap less 2.
            ArmCir = dCapLth - (dCapLth - cSleeveHemCir) / 5

            'To make the sleeve cap flat during fitting...
            gdCapIncrement = gdCapIncrement + 0.01

            ' A bicep larger than ArmCir asks for a dropped armhole, and a NaN ArmCir compares
            ' false and gives False. Because gdCapIncrement grew by 0.01 above, each later call
            ' lowers dCapPt by a further 0.02 and flattens the cap.
            If ArmCir < udtMeas.Bicep Then
                DropArmHole = True
            Else
                DropArmHole = False
            End If

        Catch ex As Exception
            ' On an exception the error is reported under this method's name and DropArmHole keeps
            ' its incoming value.
            Dim ErrorLocation As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(ErrorLocation, ex)
        End Try

    End Sub

    Friend Sub GetFrontLowerArmholePoint(ByVal ArmscyeTop As Point2d, ByRef FArmDepth As Point2d, ByRef LArmMid As Point2d)

        ' This receives ArmscyeBottom from the front. The tummy adjustment turns FArmDepth about
        ' it, and the caller's depth point, where the lower curve ends, turns with it.
        If udtSetting.TummyAdj > 0 Then
            ' The parameter receives the bottom point from the front. dpP0 lies straight below it
            ' at -FinLength, giving the vertical reference from which INCHtoRAD derives
            ' gdTummyAdjAngle for the TummyAdj amount.
            dpP0.X = ArmscyeTop.X
            dpP0.Y = -udtSetting.FinLength
            gdTummyAdjAngle = INCHtoRAD(ArmscyeTop, dpP0, udtSetting.TummyAdj)
            LegLength = LINELENGTH(ArmscyeTop, FArmDepth)
            ' LinePt gets the current bottom-to-depth distance, so the turned depth point keeps
            ' that distance from the bottom point and is written back into FArmDepth.
            Call LinePt(ArmscyeTop, FArmDepth, LegLength, -gdTummyAdjAngle, FArmDepth)
            LArmMid.X = ArmscyeTop.X
            LArmMid.Y = ArmscyeTop.Y - 0.25
            ' LArmMid starts 0.25 below the bottom point and is re-placed by LinePt at the same
            ' angle, so the control point turns with the depth point.
            Call LinePt(ArmscyeTop, LArmMid, -0.25, -gdTummyAdjAngle, LArmMid)
        Else
            ' Without the adjustment, a chest over 45 puts the control point 0.25 to the right of
            ' the depth point at the same height. A chest of exactly 45 takes the else branch.
            If udtMeas.ChestCir > 45 Then
                LArmMid.X = FArmDepth.X + 0.25
                LArmMid.Y = FArmDepth.Y
            Else
                LArmMid.X = ArmscyeTop.X
                LArmMid.Y = ArmscyeTop.Y - 0.25
            End If
        End If
    End Sub

    Friend Sub GetBackLowerArmholePoint(ByVal ArmscyeTop As Point2d, ByVal BArmDepth As Point2d, ByRef LArmMid As Point2d)

        ' Mirrors the front rule without a tummy adjustment, with the 0.25 shift going left
        ' instead.
        If udtMeas.ChestCir > 45 Then
            LArmMid.X = BArmDepth.X - 0.25
            LArmMid.Y = BArmDepth.Y
        Else
            LArmMid.X = ArmscyeTop.X
            LArmMid.Y = ArmscyeTop.Y - 0.25
        End If
    End Sub


End Module
