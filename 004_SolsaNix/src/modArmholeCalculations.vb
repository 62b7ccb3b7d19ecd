''' <summary>
''' Lays out the front and back armhole curves for a bodice block from shoulder, neck and
''' armhole-depth points, then sizes the sleeve cap against the finished armhole lengths.
''' DrawFrontArmhole and DrawBackArmhole compute a mid point and an ArmscyeTop point, then pick a
''' shape from udtStyle.ArmholeType, udtStyle.SleeveStyle, the neckline and the dart style, handing
''' the upper and lower curves to the helper routines. Those helpers store arc and line lengths in
''' globals such as gdFArmTop, gdBArmTop, gdFArmLength and gdBArmLength, which CalcArmhole later
''' reads to decide whether the armhole must drop. The module-level points are scratch values that
''' each call overwrites, so no routine may rely on them keeping their values between calls.
''' </summary>
Module modArmholeCalculations
    ''' <summary>
    ''' Set and read only in the two-leg back armhole of DrawUpperBackArmhole.
    ''' </summary>
    Private LegLength As Double
    ''' <summary>
    ''' Scratch points reused by the racing back and petal routines; each call overwrites them
    ''' before reading them.
    ''' </summary>
    Private P0 As Point2d
    Private P1 As Point2d
    Private P2 As Point2d
    ''' <summary>
    ''' Scratch points for the flared cut-on sleeve routines.
    ''' </summary>
    Private dpP0 As Point2d
    Private dpP1 As Point2d
    ''' <summary>
    ''' Used by DrawBackArmhole. DrawFrontArmhole has ByRef parameters with the same names that hide
    ''' these fields, so its writes go to the caller's variables instead.
    ''' </summary>
    Private UarmMid As Point2d
    Private LArmMid As Point2d
    Private ArmscyeTop As Point2d
    ''' <summary>
    ''' Passed to DrawFrontShoulderLine in the racing back case.
    ''' </summary>
    Private ShoulderRight As Point2d
    Private ShoulderLeft As Point2d


    '**********************************************************************
    '   Module Name:    modArmholeCalculations
    '**********************************************************************

    '   Purpose:    Calculate, Draw & Modify last BLock armholes.
    '**********************************************************************
    Friend Sub DrawRacingBackArmhole(ByVal BNeckPt As Point2d, ByVal ShoulderPt As Point2d, ByVal BArmDepth As Point2d)
        ' ShoulderPt is a ByVal copy, so relocating it by gdFShLth changes only this routine's
        ' points. The shoulder line is then drawn to the moved point.
        Locate(BNeckPt, ShoulderPt, gdFShLth, ShoulderPt)
        DrawBackShoulderLine(BNeckPt, ShoulderPt)

        ' The straight segment from the shoulder to P1 is the top of the armhole, and its length
        ' goes into gdBArmTop.
        LinePt(ShoulderPt, BNeckPt, gdFShLth, gdRAngle, P1)
        AddLineBP(ShoulderPt, P1)
        gdBArmTop = LINELENGTH(ShoulderPt, P1)
        Locate(P1, ShoulderPt, -0.25, P0)
        dpP0.X = BArmDepth.X - 0.25
        dpP0.Y = BArmDepth.Y
        ' The arc from P1 through P0 to BArmDepth is the bottom. Top plus bottom gives
        ' gdBArmLength, the back total that CalcArmhole reads.
        AddArcBP(P1, P0, BArmDepth)
        gdBArmBot = LENGTHOFARC(P1, P0, BArmDepth)
        gdBArmLength = gdBArmTop + gdBArmBot
    End Sub
    Friend Sub DrawFrontArmhole(ByVal NeckPt As Point2d, _
                                ByVal ShoulderPt As Point2d, _
                                ByVal dFChest As Double, _
                                ByRef FArmDepth As Point2d, _
                                ByRef UarmMid As Point2d, _
                                ByRef ArmscyeTop As Point2d, _
                                ByRef ArmscyeBottom As Point2d)

        ' Draw Armhole
        UarmMid.X = ShoulderPt.X + 0.125
        ' The upper curve's mid point sits 0.125 toward positive X from the shoulder and 0.75
        ' below it. For a shoulder at (-5, 10) that is (-4.875, 9.25).
        UarmMid.Y = ShoulderPt.Y - 0.75

        ' ArmscyeTop sits halfway down from the shoulder to FArmDepth, shifted by the chest
        ' settings. With a shoulder Y of 10 and a depth Y of 2 it starts at Y 6 plus FChestLevel,
        ' and at X -4.875 + 0.25 - FChestWidth.
        ArmscyeTop.X = UarmMid.X + 0.25 - udtSetting.FChestWidth
        ArmscyeTop.Y = ShoulderPt.Y - (ShoulderPt.Y - FArmDepth.Y) / 2 + udtSetting.FChestLevel

        ' Armhole types with no case here, 0 among them, draw nothing, but gdpFArmDepth is still
        ' recorded below.
        Select Case udtStyle.ArmholeType
            Case 3      ' Square
                ' Square throws away the computed ArmscyeTop, uses a point 0.25 below the
                ' shoulder, and stores the whole single arc in gdFArmLength.
                ArmscyeTop.X = ShoulderPt.X
                ArmscyeTop.Y = ShoulderPt.Y - 0.25

                AddArcBP(ShoulderPt, ArmscyeTop, FArmDepth)
                gdFArmLength = LENGTHOFARC(ShoulderPt, ArmscyeTop, FArmDepth)

            Case 2      ' Modified Square
                ' Adjust Armscyetop for Frontdart Cut on Sleeve
                Select Case udtStyle.FDarts
                    Case 0      ' No Darts
                        ' Starting the lower curve exactly where the upper curve ends keeps the
                        ' armhole continuous.
                        ArmscyeBottom.X = ArmscyeTop.X
                        ArmscyeBottom.Y = ArmscyeTop.Y

                    Case 8      ' 2 1/4" Faux Lapel 
                        ' In the faux lapel case ArmscyeBottom keeps the value the caller passed
                        ' in, so the lower curve starts from that point.
                        LArmMid.X = ArmscyeBottom.X
                        LArmMid.Y = ArmscyeBottom.Y - 0.25

                    Case 10, 11, 12     ' Styles with Lapels 
                        ' Lapel styles move the upper mid point 0.25 from the shoulder toward
                        ' ArmscyeTop and then 0.06 toward positive X. ArmscyeBottom again keeps
                        ' the caller's value.
                        Locate(ShoulderPt, ArmscyeTop, 0.25, UarmMid)
                        UarmMid.X = UarmMid.X + 0.06

                    Case Else
                        ArmscyeBottom.X = ArmscyeTop.X
                        ArmscyeBottom.Y = ArmscyeTop.Y
                End Select

                DrawUpperFrontArmhole(NeckPt, ShoulderPt, UarmMid, ArmscyeTop)
                DrawLowerFrontArmhole(ArmscyeBottom, FArmDepth)

            Case 1      ' Standard
                ' Adjust Armscyetop for Frontdart Cut on Sleeve
                Select Case udtStyle.FDarts
                    Case 0      ' No Darts
                        ArmscyeBottom.X = ArmscyeTop.X
                        ArmscyeBottom.Y = ArmscyeTop.Y

                    Case 8      ' 2 1/4" Faux Lapel 

                    Case 10, 11, 12     ' Styles with Lapels 
                        Locate(ShoulderPt, ArmscyeTop, 0.25, UarmMid)
                        UarmMid.X = UarmMid.X + 0.06

                    Case Else
                        ArmscyeBottom.X = ArmscyeTop.X
                        ArmscyeBottom.Y = ArmscyeTop.Y
                End Select

                ' A flared sleeve replaces both armhole curves with the cut-on sleeve outline.
                If udtStyle.SleeveStyle = 20 Then ' Flared
                    Call DrawFrontFlaredCutOnSleeve(ShoulderPt, FArmDepth)
                Else
                    Call DrawUpperFrontArmhole(NeckPt, ShoulderPt, UarmMid, ArmscyeTop)
                    Call DrawLowerFrontArmhole(ArmscyeBottom, FArmDepth)
                End If

            Case 5      ' Racing Back
                ' Racing back moves the shoulder to X -dFChest at neck height. A straight line to
                ' FArmDepth then replaces the curve. ShoulderPt is ByVal, so the caller's point is
                ' unchanged.
                ShoulderPt.X = -dFChest
                ShoulderPt.Y = NeckPt.Y
                Call DrawFrontShoulderLine(NeckPt, ShoulderPt, ShoulderRight, ShoulderLeft)
                AddLineBP(ShoulderPt, FArmDepth)

            Case 4      ' Contour
                ' Contour ignores the front dart style and always joins the two curves at
                ' ArmscyeTop.
                ArmscyeBottom.X = ArmscyeTop.X
                ArmscyeBottom.Y = ArmscyeTop.Y
                Call DrawUpperFrontArmhole(NeckPt, ShoulderPt, UarmMid, ArmscyeTop)
                Call DrawLowerFrontArmhole(ArmscyeBottom, FArmDepth)
        End Select
        ' gdpFArmDepth is updated for every armhole type, including the types with no case above.
        gdpFArmDepth.X = FArmDepth.X
        gdpFArmDepth.Y = FArmDepth.Y
    End Sub
    Friend Sub DrawBackArmhole(ByVal BNeckPt As Point2d, _
                                ByVal ShoulderPt As Point2d, _
                                ByRef BArmDepth As Point2d)
        ' Draw Armhole
        UarmMid.X = ShoulderPt.X - 0.125
        ' This mirrors the front: the mid point lies 0.125 toward negative X and ArmscyeTop moves
        ' by +BChestWidth. Both are written to the module fields, not to the caller's variables.
        UarmMid.Y = ShoulderPt.Y - 0.75

        ArmscyeTop.X = UarmMid.X - 0.25 + udtSetting.BChestWidth
        ArmscyeTop.Y = ShoulderPt.Y - (ShoulderPt.Y - BArmDepth.Y) / 2 + udtSetting.BChestLevel

        Select Case udtStyle.ArmholeType
            Case 3      ' Square
                ArmscyeTop.X = ShoulderPt.X
                ArmscyeTop.Y = ShoulderPt.Y - 0.25

                ' As on the front, Square stores the single arc's length directly as the back
                ' total.
                AddArcBP(ShoulderPt, ArmscyeTop, BArmDepth)
                gdBArmLength = LENGTHOFARC(ShoulderPt, ArmscyeTop, BArmDepth)

            Case 1, 2    ' Standard, Modified Square
                If udtStyle.SleeveStyle = 20 Then ' Flared
                    Call DrawBackFlaredCutOnSleeve(ShoulderPt, BArmDepth)
                Else
                    ' The back has no separate bottom point, so the lower curve starts at
                    ' ArmscyeTop.
                    Call DrawUpperBackArmhole(ShoulderPt, UarmMid, ArmscyeTop)
                    Call DrawLowerBackArmhole(ArmscyeTop, BArmDepth)
                End If

            Case 5      ' Racing Back
                ' Racing back puts the shoulder gdFShLth toward positive X from the back neck at
                ' the same height, then draws a straight line down to BArmDepth.
                ShoulderPt.X = BNeckPt.X + gdFShLth
                ShoulderPt.Y = BNeckPt.Y
                Call DrawBackShoulderLine(BNeckPt, ShoulderPt)
                AddLineBP(ShoulderPt, BArmDepth)

            Case 4      ' Contour
                Call DrawUpperBackArmhole(ShoulderPt, UarmMid, ArmscyeTop)
                Call DrawLowerBackArmhole(ArmscyeTop, BArmDepth)
        End Select
        gdpBArmDepth.X = BArmDepth.X
        gdpBArmDepth.Y = BArmDepth.Y
    End Sub
    Friend Sub DrawFrontFlaredCutOnSleeve(ByVal ShoulderPt As Point2d, ByVal FArmDepth As Point2d)
        ' The front flare runs 8 units toward negative X from the shoulder and then curves through
        ' a point 0.25 lower to the armhole depth. The back version mirrors it toward positive X.
        dpP0.X = ShoulderPt.X - 8
        dpP0.Y = ShoulderPt.Y
        AddLineBP(ShoulderPt, dpP0)

        dpP1.X = dpP0.X
        dpP1.Y = dpP0.Y - 0.25
        AddArcBP(dpP0, dpP1, FArmDepth)
    End Sub

    Friend Sub DrawBackFlaredCutOnSleeve(ByVal ShoulderPt As Point2d, ByVal BArmDepth As Point2d)
        ' This mirrors the front flare: the segment runs 8 units toward positive X.
        dpP0.X = ShoulderPt.X + 8
        dpP0.Y = ShoulderPt.Y
        AddLineBP(ShoulderPt, dpP0)

        dpP1.X = dpP0.X
        dpP1.Y = dpP0.Y - 0.25
        AddArcBP(dpP0, dpP1, BArmDepth)
    End Sub
    Friend Sub DrawUpperFrontArmhole(ByVal NeckPt As Point2d, _
                                    ByVal ShoulderPt As Point2d, _
                                    ByVal UarmMid As Point2d, _
                                    ByVal ArmscyeTop As Point2d)
        ' For a petal sleeve, P0 is placed off the shoulder line using the neck point and then
        ' offset 0.5 at -gdRAngle. Two arcs meet there, with their mid points nudged 0.05 up and
        ' 0.05 down. Only the arc down to ArmscyeTop counts toward gdFArmTop.
        If udtStyle.SleeveStyle = 16 Then   ' Petal
            Locate(ShoulderPt, NeckPt, -3, P0)

            Locate(P0, ShoulderPt, 0.5, P1)
            LinePt(P0, P1, 0.5, -gdRAngle, P0)

            Locate(P0, ShoulderPt, 0.25, P1)
            P1.Y = P1.Y + 0.05
            AddArcBP(P0, P1, ShoulderPt)

            Locate(P0, ArmscyeTop, 0.25, P2)
            P2.Y = P2.Y - 0.05
            AddArcBP(P0, P2, ArmscyeTop)
            gdFArmTop = LENGTHOFARC(P0, P2, ArmscyeTop)
        Else
            Select Case udtStyle.ArmholeType
                Case 0                 ' Modified Block
                    AddArcBP(ShoulderPt, UarmMid, ArmscyeTop)
                    gdFArmTop = LENGTHOFARC(ShoulderPt, UarmMid, ArmscyeTop)

                Case 1, 2, 4 ' Standard, Modified Square, Contour
                    Select Case udtStyle.FNeckline
                        Case 18 ' Square
                            ' With a square front neckline the upper armhole is a straight line to
                            ' gdpFArmscyeInt, which must already be set before this call.
                            AddLineBP(ArmscyeTop, gdpFArmscyeInt)
                            gdFArmTop = LINELENGTH(ArmscyeTop, gdpFArmscyeInt)
                        Case Else
                            AddArcBP(ShoulderPt, UarmMid, ArmscyeTop)
                            gdFArmTop = LENGTHOFARC(ShoulderPt, UarmMid, ArmscyeTop)
                    End Select

                ' This case draws the same shapes as the cases above but does not update
                ' gdFArmTop.
                Case 5
                    Select Case udtStyle.FNeckline
                        Case 18 ' Square
                            AddLineBP(ArmscyeTop, gdpFArmscyeInt)
                        Case Else
                            AddArcBP(ShoulderPt, UarmMid, ArmscyeTop)
                    End Select

                Case 3  ' Square
                    Select Case udtStyle.FNeckline
                        Case 18
                            AddLineBP(ArmscyeTop, gdpFArmscyeInt)
                            gdFArmTop = LINELENGTH(ArmscyeTop, gdpFArmscyeInt)
                        Case Else
                            AddArcBP(ShoulderPt, UarmMid, ArmscyeTop)
                            gdFArmTop = LENGTHOFARC(ShoulderPt, UarmMid, ArmscyeTop)
                    End Select
            End Select
        End If
    End Sub

    Friend Sub DrawUpperBackArmhole(ByVal ShoulderPt As Point2d, _
                                    ByVal UarmMid As Point2d, _
                                    ByVal ArmscyeTop As Point2d)
        ' A square back neckline draws one straight segment and returns early, skipping the petal
        ' and armhole type cases. gdBArmTop is the length of that segment.
        Select Case udtStyle.BNeckline
            Case 16     ' Square
                AddLineBP(gdpBArmscyeInt, ArmscyeTop)
                gdBArmTop = LINELENGTH(gdpBArmscyeInt, ArmscyeTop)
                Exit Sub
        End Select

        If udtStyle.SleeveStyle = 16 Then       ' Petal
            ' This is the same construction as the front petal, but the offset uses +gdRAngle and
            ' the neck point comes from gdpBNeckPt rather than from a parameter.
            Locate(ShoulderPt, gdpBNeckPt, -3, P0)
            Locate(P0, ShoulderPt, 0.5, P1)
            LinePt(P0, P1, 0.5, gdRAngle, P0)

            Locate(P0, ShoulderPt, 0.25, P1)
            P1.Y = P1.Y + 0.05
            AddArcBP(P0, P1, ShoulderPt)

            Locate(P0, ArmscyeTop, 0.25, P2)
            P2.Y = P2.Y - 0.05
            AddArcBP(P0, P2, ArmscyeTop)
            gdBArmTop = LENGTHOFARC(P0, P2, ArmscyeTop)
        Else
            Select Case udtStyle.ArmholeType
                Case 0      ' Modified Block
                    AddArcBP(ShoulderPt, UarmMid, ArmscyeTop)
                    gdBArmTop = LENGTHOFARC(ShoulderPt, UarmMid, ArmscyeTop)

                Case 1, 2, 4  ' Standard, Modified Square, Contour
                    Select Case udtStyle.BDarts
                        Case 7      ' Bodice with Vertical & Side Darts
                            ' A back with vertical and side darts uses two straight legs. The gap
                            ' between gdpRightBackDt and gdpLeftBackDt is the dart opening and is
                            ' left out of gdBArmTop, which adds only the two legs.
                            AddLineBP(ShoulderPt, gdpRightBackDt)
                            AddLineBP(gdpLeftBackDt, ArmscyeTop)

                            LegLength = LINELENGTH(ShoulderPt, gdpRightBackDt)
                            gdBArmTop = LINELENGTH(gdpLeftBackDt, ArmscyeTop) + LegLength

                        Case 9  ' Racing Back Shirt
                            AddArcBP(ShoulderPt, UarmMid, ArmscyeTop)
                            gdBArmTop = LENGTHOFARC(ShoulderPt, UarmMid, ArmscyeTop)

                        Case Else
                            AddArcBP(ShoulderPt, UarmMid, ArmscyeTop)
                            gdBArmTop = LENGTHOFARC(ShoulderPt, UarmMid, ArmscyeTop)
                    End Select

                Case 5  ' Racing Back
                    AddArcBP(ShoulderPt, UarmMid, ArmscyeTop)
                    gdBArmTop = LENGTHOFARC(ShoulderPt, UarmMid, ArmscyeTop)

                Case 3  ' Square
                    AddArcBP(ShoulderPt, UarmMid, ArmscyeTop)
                    gdBArmTop = LENGTHOFARC(ShoulderPt, UarmMid, ArmscyeTop)
            End Select
        End If
    End Sub
    Friend Sub CalcArmhole(ByRef DropArmHole As Boolean)
        Dim FArm As Double
        Dim BArm As Double
        Dim CapDepth As Double
        Dim FCapHT As Double
        Dim BCapHT As Double
        Dim BicepLth As Double
        Dim capAdjust As Double
        Dim CapPtAdjust As Double

        Try
            ' Standard, Modified Contour and Contour add 0.15 on top of the sleeve cap ease. Types
            ' without a case leave FArm, BArm and CapPtAdjust at 0.
            Select Case udtStyle.ArmholeType
                Case 1      ' STANDARD
                    FArm = gdFArmLength + 0.15 + udtSetting.SleeveCapEase
                    BArm = gdBArmLength + 0.15 + udtSetting.SleeveCapEase
                    CapPtAdjust = 0.5 - gdCapIncrement
                Case 2      ' MODIFIED SQUARE
                    FArm = gdFArmLength + udtSetting.SleeveCapEase
                    BArm = gdBArmLength + udtSetting.SleeveCapEase
                    CapPtAdjust = 0.4 - gdCapIncrement
                Case 3      ' SQUARE
                    FArm = gdFArmLength + udtSetting.SleeveCapEase
                    BArm = gdBArmLength + udtSetting.SleeveCapEase
                    CapPtAdjust = 0.3 - gdCapIncrement
                Case 7      ' Modified Contour
                    FArm = gdFArmLength + 0.15 + udtSetting.SleeveCapEase
                    BArm = gdBArmLength + 0.15 + udtSetting.SleeveCapEase
                    CapPtAdjust = 0.7 - gdCapIncrement
                Case 8      ' Contour
                    FArm = gdFArmLength + 0.15 + udtSetting.SleeveCapEase
                    BArm = gdBArmLength + 0.15 + udtSetting.SleeveCapEase
                    CapPtAdjust = 0.85 - gdCapIncrement
            End Select

            ' gdCapIncrement grows by 0.01 at the end of each call, so each call lowers the factor
            ' by 0.01. For Standard the factor is 0.5 with a zero increment and 0.47 after three calls.

            ' When BArm equals FArm the front branch sets CapDepth.
            If BArm > FArm Then     ' Back Armhole is larger
                ' The larger armhole sets the cap depth. Example: with FArm 10, BArm 9.5, a factor
                ' of 0.5 and a cap height of 0, CapDepth is 10 × 0.5 = 5.
                CapDepth = BArm * CapPtAdjust + udtSetting.SleeveCapHeight
            End If

            If FArm >= BArm Then     ' Front Armhole is larger
                CapDepth = FArm * CapPtAdjust + udtSetting.SleeveCapHeight
            End If

            ' Each armhole length is treated as a hypotenuse over the cap depth: sqrt(100 - 25) =
            ' 8.66 and sqrt(90.25 - 25) = 8.08, giving BicepLth = 16.74. If CapDepth exceeds an
            ' arm length, Math.Sqrt returns NaN instead of throwing.
            BCapHT = Math.Sqrt(BArm ^ 2 - CapDepth ^ 2)
            FCapHT = Math.Sqrt(FArm ^ 2 - CapDepth ^ 2)

            BicepLth = BCapHT + FCapHT

            ' If the sleeve hem is smaller than the raw bicep, the bicep is pulled toward it.
            ' Otherwise the gap is fixed at 2, so the line below always subtracts 0.4.
            If BicepLth > udtSetting.SleeveHemCir Then
                capAdjust = udtSetting.SleeveHemCir
            Else
                capAdjust = BicepLth - 2
            End If

            ' One fifth of the gap is removed. With a hem of 12, 16.74 - (4.74 / 5) gives 15.79.
            BicepLth = (BicepLth - ((BicepLth - capAdjust) / 5))

            gdCapIncrement = gdCapIncrement + 0.01

            ' A sleeve bicep narrower than the measured bicep sets DropArmHole. A NaN bicep
            ' compares False, so in that case DropArmHole stays False.
            If BicepLth < udtMeas.Bicep Then
                DropArmHole = True
            Else
                DropArmHole = False
            End If
            Exit Sub
        Catch Ex As Exception
            ' On an exception the error is reported with this routine's name, and DropArmHole
            ' keeps its value from entry.
            Dim ProcName As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(ProcName, Ex)
        End Try
    End Sub
    Friend Sub GetFrontLowerArmholePoint(ByVal ArmscyeTop As Point2d, ByVal FArmDepth As Point2d, ByRef LArmMid As Point2d)
        ' Above a chest of 45 the lower point lies 0.25 inward from the depth point at the same
        ' height. At exactly 45 or below it lies 0.25 under ArmscyeTop.
        If udtMeas.ChestCir > 45 Then
            LArmMid.X = FArmDepth.X + 0.25
            LArmMid.Y = FArmDepth.Y
        Else
            LArmMid.X = ArmscyeTop.X
            LArmMid.Y = ArmscyeTop.Y - 0.25
        End If
    End Sub
    Friend Sub GetBackLowerArmholePoint(ByVal ArmscyeTop As Point2d, ByVal BArmDepth As Point2d, ByRef LArmMid As Point2d)
        ' This mirrors the front, with the 0.25 offset toward negative X.
        If udtMeas.ChestCir > 45 Then
            LArmMid.X = BArmDepth.X - 0.25
            LArmMid.Y = BArmDepth.Y
        Else
            LArmMid.X = ArmscyeTop.X
            LArmMid.Y = ArmscyeTop.Y - 0.25
        End If
    End Sub
End Module
