' Works out the key points of the front and back armholes for a garment pattern, draws them as
' arcs and lines, and stores their lengths in shared globals that CalcArmhole later uses to size
' the sleeve cap. The point routines (the shoulder, armhole and lower-armhole getters) fill ByRef
' points from the shoulder and armhole-depth points plus offsets from udtSetting, and the drawing
' routines use those points. Call order matters: DrawUpperFrontArmhole sets gdFArmTop before
' DrawLowerFrontArmhole adds it into gdFArmLength. CalcFrontShoulderPt sets gdFShLth, which
' CalcBackShoulderPt reads. DrawBackArmhole stores gdpBArmDepth, which GetBackLowerArmholePoint
' reads.
#Region " Option Statements "

Option Explicit On
Option Strict On

#End Region

#Region " Imports Statements "
#End Region

''' <summary>
''' This module contains the armhole calculation and drawing routines.
''' </summary>
''' <remarks></remarks>

Module modArmholeCalculations
#Region " Variable Declaration "

    ''' <summary>
    ''' Scratch points for DrawBackArmhole and DrawUpperFrontArmhole; each routine overwrites them
    ''' before use.
    ''' </summary>
    Dim P0 As Point2d
    Dim P1 As Point2d
    Dim P2 As Point2d

    ''' <summary>
    ''' Scratch reference point used only by the tummy adjustment in GetFrontLowerArmholePoint.
    ''' </summary>
    Dim dpP0 As Point2d

    ''' <summary>
    ''' Routine parameters named NeckPt and ShoulderPt hide this field and the next, so those
    ''' routines read and write their own arguments instead.
    ''' </summary>
    Dim NeckPt As Point2d
    Dim ShoulderPt As Point2d

    Dim ShoulderRight As Point2d
    Dim ShoulderLeft As Point2d

#End Region

#Region " Functions & Subroutines "

    ''' <summary>
    ''' This subroutine draws the back armhole.
    ''' </summary>
    ''' <remarks></remarks>

    Friend Sub DrawBackArmhole(ByVal BNeckPt As Point2d, _
                                    ByVal ShoulderPt As Point2d, _
                                    ByRef BArmDepth As Point2d, _
                                    ByRef UarmMid As Point2d, _
                                    ByRef ArmscyeTop As Point2d, _
                                    ByVal LArmMid As Point2d)

        ' Only UarmMid, ArmscyeTop and BArmDepth are ByRef, so changes to ShoulderPt and LArmMid
        ' made here stay local.
        Select Case udtStyle.ArmholeType

            Case 10

                ' Type 10 makes a short cap. For example, a shoulder at (5, 10) gives UarmMid (5,
                ' 9.25) and a lower point at (6, BArmDepth.Y).
                UarmMid.X = ShoulderPt.X
                UarmMid.Y = ShoulderPt.Y - 0.75
                LArmMid.X = ShoulderPt.X + 1
                LArmMid.Y = BArmDepth.Y
                ' On body side 1 the lower point goes 1 to the left instead, mirroring the curve.
                If giBBodySide = 1 Then

                    Select Case udtStyle.ArmholeType

                        Case 10

                            LArmMid.X = ShoulderPt.X - 1
                            LArmMid.Y = BArmDepth.Y

                    End Select

                End If

                ' The arc runs from the shoulder to the depth level, and a straight line then
                ' joins it to BArmDepth. No length is stored for this type.
                AddArcBP(ShoulderPt, UarmMid, LArmMid)
                AddLineBP(BArmDepth, LArmMid)

            ' Types 3 and 11 draw one arc. Its top point lies BChestWidth right of the shoulder
            ' and 0.25 below it, and the arc length is written straight to gdBArmLength.
            Case 3, 11

                ArmscyeTop.X = ShoulderPt.X + udtSetting.BChestWidth
                ArmscyeTop.Y = ShoulderPt.Y - 0.25
                AddArcBP(ShoulderPt, ArmscyeTop, BArmDepth)
                gdBArmLength = (LENGTHOFARC(ShoulderPt, ArmscyeTop, BArmDepth))

            ' Type 5 rebuilds the shoulder level with the neck at the front shoulder length, then
            ' draws a straight line down to the depth point.
            Case 5
                ShoulderPt.X = BNeckPt.X + gdFShLth
                ShoulderPt.Y = BNeckPt.Y
                DrawBackShoulderLine(BNeckPt, ShoulderPt)
                AddLineBP(ShoulderPt, BArmDepth)

            ' Any other type draws two arcs joined at ArmscyeTop; DrawLowerBackArmhole adds up
            ' gdBArmLength.
            Case Else
                DrawUpperBackArmhole(ShoulderPt, UarmMid, ArmscyeTop)
                DrawLowerBackArmhole(ArmscyeTop, BArmDepth, LArmMid)

        End Select

        ' Only side 0 records the depth point, and GetBackLowerArmholePoint reads its Y for large
        ' chests.
        If giBBodySide = 0 Then
            gdpBArmDepth.X = BArmDepth.X
            gdpBArmDepth.Y = BArmDepth.Y
        End If

        ' Sleeve styles 50 and 51 replace any gdBArmLength set above with the length of a marking
        ' arc.
        Select Case udtStyle.SleeveStyle
            Case 50, 51

                Locate(ShoulderPt, BNeckPt, 1, P0)

                ' P1 sits 1 left of ArmscyeTop, and P2 lies directly below it at the armhole-depth
                ' level.
                P1.X = ArmscyeTop.X - 1
                P1.Y = ArmscyeTop.Y

                P2.X = P1.X
                P2.Y = BArmDepth.Y

                gdBArmLength = LENGTHOFARC(P0, P1, P2)
                DrawArcMarkings(P0, P1, P2)
                FilledCircleMarking(P2)

        End Select

    End Sub

    ''' <summary>
    ''' This subroutine draws linings front armhole.
    ''' </summary>
    ''' <remarks></remarks>

    Friend Sub DrawLiningFrontArmhole(ByVal NeckPt As Point2d, ByVal ShoulderPt As Point2d, _
                                    ByRef FArmDepth As Point2d, _
                                    ByRef UarmMid As Point2d, _
                                    ByRef ArmscyeTop As Point2d, _
                                    ByRef ArmscyeBottom As Point2d, _
                                    ByVal LArmMid As Point2d)

        ' Type 2 and every other type take the same steps. ArmscyeBottom is copied from ArmscyeTop
        ' so the lower arc starts where the upper arc ends.
        Select Case udtStyle.ArmholeType

            Case 2

                ArmscyeBottom.X = ArmscyeTop.X
                ArmscyeBottom.Y = ArmscyeTop.Y
                DrawUpperFrontArmhole(NeckPt, ShoulderPt, UarmMid, ArmscyeTop)
                DrawLowerFrontArmhole(ArmscyeBottom, FArmDepth, LArmMid)

            Case Else
                ArmscyeBottom.X = ArmscyeTop.X
                ArmscyeBottom.Y = ArmscyeTop.Y
                DrawUpperFrontArmhole(NeckPt, ShoulderPt, UarmMid, ArmscyeTop)
                DrawLowerFrontArmhole(ArmscyeBottom, FArmDepth, LArmMid)

        End Select

    End Sub

    ''' <summary>
    ''' This subroutine draws the upper part of the front armhole.
    ''' </summary>
    ''' <remarks></remarks>

    Friend Sub DrawUpperFrontArmhole(ByVal NeckPt As Point2d, ByVal ShoulderPt As Point2d, _
                                    ByVal UarmMid As Point2d, ByVal ArmscyeTop As Point2d)

        ' Sleeve style 27 draws two bowed arcs from a point P0 found by Locate and LinePt. The
        ' midpoints are nudged 0.05 up and down, and only the arc to ArmscyeTop counts toward
        ' gdFArmTop.
        If udtStyle.SleeveStyle = 27 Then
            Locate(ShoulderPt, NeckPt, -3, P0)
            Locate(P0, ShoulderPt, 0.5, P1)
            LinePt(P0, P1, 0.5, -gdRAngle, P0)
            Locate(P0, ShoulderPt, 0.25, P1)
            P1.Y += 0.05
            AddArcBP(P0, P1, ShoulderPt)
            Locate(P0, ArmscyeTop, 0.25, P2)
            P2.Y -= 0.05
            AddArcBP(P0, P2, ArmscyeTop)
            gdFArmTop = LENGTHOFARC(P0, P2, ArmscyeTop)
        Else
            ' For other styles, neckline 22 uses a straight segment to gdpFArmscyeInt in place of
            ' the shoulder arc.
            Select Case udtStyle.ArmholeType
                Case 0
                    AddArcBP(ShoulderPt, UarmMid, ArmscyeTop)
                    gdFArmTop = LENGTHOFARC(ShoulderPt, UarmMid, ArmscyeTop)

                ' Type 5 draws but leaves gdFArmTop as it was, so DrawLowerFrontArmhole adds
                ' whatever value an earlier call left there.
                Case 5
                    Select Case udtStyle.FNeckline
                        Case 22
                            AddLineBP(ArmscyeTop, gdpFArmscyeInt)
                        Case Else
                            AddArcBP(ShoulderPt, UarmMid, ArmscyeTop)
                    End Select

                Case 3
                    Select Case udtStyle.FNeckline
                        Case 22
                            AddLineBP(ArmscyeTop, gdpFArmscyeInt)
                            gdFArmTop = LINELENGTH(ArmscyeTop, gdpFArmscyeInt)
                        Case Else
                            AddArcBP(ShoulderPt, UarmMid, ArmscyeTop)
                            gdFArmTop = LENGTHOFARC(ShoulderPt, UarmMid, ArmscyeTop)
                    End Select

                Case Else
                    Select Case udtStyle.FNeckline

                        Case 22
                            AddLineBP(ArmscyeTop, gdpFArmscyeInt)
                            gdFArmTop = LINELENGTH(ArmscyeTop, gdpFArmscyeInt)

                        Case Else
                            AddArcBP(ShoulderPt, UarmMid, ArmscyeTop)
                            gdFArmTop = LENGTHOFARC(ShoulderPt, UarmMid, ArmscyeTop)

                    End Select

            End Select
        End If

    End Sub

    ''' <summary>
    ''' This subroutine draws the lower part of the front armhole.
    ''' </summary>
    ''' <remarks></remarks>

    Friend Sub DrawLowerFrontArmhole(ByVal ArmscyeBottom As Point2d, ByVal FArmDepth As Point2d, ByVal LArmMid As Point2d)

        ' The square marking identifies the front join point, while the back uses a filled circle.
        AddArcBP(ArmscyeBottom, LArmMid, FArmDepth)
        FilledRectangleMarking(ArmscyeBottom)

        gdFArmBot = LENGTHOFARC(ArmscyeBottom, LArmMid, FArmDepth)
        ' The total needs gdFArmTop from DrawUpperFrontArmhole, which must already have run.
        gdFArmLength = gdFArmTop + gdFArmBot

    End Sub

    ''' <summary>
    ''' This subroutine draws the lower part of the back armhole.
    ''' </summary>
    ''' <remarks></remarks>

    Friend Sub DrawLowerBackArmhole(ByVal ArmscyeTop As Point2d, ByVal BArmDepth As Point2d, ByVal LArmMid As Point2d)

        AddArcBP(ArmscyeTop, LArmMid, BArmDepth)
        FilledCircleMarking(ArmscyeTop)

        gdBArmBot = LENGTHOFARC(ArmscyeTop, LArmMid, BArmDepth)
        ' Adds the lower arc to gdBArmTop, which must already hold the upper back length.
        gdBArmLength = gdBArmTop + gdBArmBot

    End Sub

    ''' <summary>
    ''' This subroutine checks whether the sleeve cap fits the armhole.
    ''' </summary>
    ''' <remarks></remarks>

    Friend Sub CalcArmhole(ByRef DropArmHole As Boolean)

        Dim dRLength As Double
        Dim FLength As Double
        Dim BLength As Double
        Dim CLength As Double
        Dim DLength As Double
        Dim dCapHeight As Double

        Try

            ' EQ1a - YOU WANT THE LENGTH FROM ARMHOLE DEPTH TO ARMHOLE TOP X ARMHOLE AT CURRENT HEIGHT
            ' EQ2a - USE EQUATION (EQ1a^2-CURRENT HEIGHT^2)

            ' WHEN DECREASING CAP HEIGHTS... HIGH BOTTOM CAP HEIGHTS FAIL TOO EARLY.
            ' WHEN LOW CAP HEIGHTS ARE REACHED... MID CAP HEIGHTS FAIL MORE THAN LIKELY.

            Dim dUHeight As Double
            Dim BotCalc As Double
            Dim dCapReduce As Double

            ' Each armhole type picks extra ease and a reduction factor. Types 1, 7 and any
            ' unlisted type add 0.15 and use 0.7. Type 2 uses 0.5, type 3 uses 0.3, and neither
            ' adds 0.15. Type 8 uses 0.85.
            Select Case udtStyle.ArmholeType

                Case 1

                    FLength = gdFArmLength + 0.15 + udtSetting.SleeveCapEase
                    BLength = gdBArmLength + 0.15 + udtSetting.SleeveCapEase
                    dCapReduce = 0.7 - gdCapIncrement

                Case 2
                    FLength = gdFArmLength + udtSetting.SleeveCapEase
                    BLength = gdBArmLength + udtSetting.SleeveCapEase
                    dCapReduce = 0.5 - gdCapIncrement

                Case 3
                    FLength = gdFArmLength + udtSetting.SleeveCapEase
                    BLength = gdBArmLength + udtSetting.SleeveCapEase
                    dCapReduce = 0.3 - gdCapIncrement


                Case 7

                    FLength = gdFArmLength + 0.15 + udtSetting.SleeveCapEase
                    BLength = gdBArmLength + 0.15 + udtSetting.SleeveCapEase
                    dCapReduce = 0.7 - gdCapIncrement

                Case 8

                    FLength = gdFArmLength + 0.15 + udtSetting.SleeveCapEase
                    BLength = gdBArmLength + 0.15 + udtSetting.SleeveCapEase
                    dCapReduce = 0.85 - gdCapIncrement

                Case Else

                    FLength = gdFArmLength + 0.15 + udtSetting.SleeveCapEase
                    BLength = gdBArmLength + 0.15 + udtSetting.SleeveCapEase
                    dCapReduce = 0.7 - gdCapIncrement

            End Select

            ' The cap height comes from the longer armhole. If the two lengths are equal, neither
            ' line runs and dCapHeight stays 0.
            If BLength > FLength Then dCapHeight = (BLength * dCapReduce) + udtSetting.SleeveCapHeight
            If FLength > BLength Then dCapHeight = (FLength * dCapReduce) + udtSetting.SleeveCapHeight

            ' Each armhole length acts as the hypotenuse of a right triangle whose other leg is
            ' the cap height. For example, F=9, B=10, factor 0.7 and SleeveCapHeight 0 give cap 7,
            ' C=√51≈7.14, D=√32≈5.66 and a sum of 12.80. A cap taller than a length makes
            ' Math.Sqrt return NaN.
            CLength = Math.Sqrt((BLength ^ 2) - (dCapHeight ^ 2))
            DLength = Math.Sqrt((FLength ^ 2) - (dCapHeight ^ 2))

            dRLength = CLength + DLength

            ' IF RLENGTH IS GREATER THAN THE HEM CIRCUMFERENCE THEN WE NEED TO LOOK AT HOW CLOSELY
            ' TO NARROWING WE CAN GET.
            If dRLength > udtSetting.SleeveHemCir Then
                ' When the sleeve is narrower than the hem, BotCalc sits 2 below it, so the next
                ' line gives dRLength − 0.4 (12.80 becomes 12.40).
                BotCalc = udtSetting.SleeveHemCir
            Else
                BotCalc = dRLength - 2
            End If

            ' The upper width stays within one fifth of the gap between the cap base and BotCalc.
            dUHeight = dRLength - ((dRLength - BotCalc) / 5)

            ' Each call lowers the reduction factor by 0.01, so the next call gives a lower cap
            ' and a wider sleeve top.
            gdCapIncrement += 0.01

            ' With a bicep of 11, an upper width of 12.40 reaches 11.75, so DropArmHole is False.
            ' Comparisons with NaN are false, which also gives False.
            If dUHeight < udtMeas.Bicep + 0.75 Then
                DropArmHole = True
            Else
                DropArmHole = False
            End If

        Catch ex As Exception
            ' If an exception occurs before the assignment, DropArmHole keeps the caller's value
            ' and GeneralError reports it under this method's name.
            Dim sProcName As String
            sProcName = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(sProcName, ex)
        End Try

    End Sub

    ''' <summary>
    ''' This subroutine calculates the lower front armhole point.
    ''' </summary>
    ''' <remarks></remarks>

    Friend Sub GetFrontLowerArmholePoint(ByVal ArmscyeTop As Point2d, ByVal FArmDepth As Point2d, ByRef LArmMid As Point2d)

        ' The tummy adjustment turns an inch amount into an angle against a vertical line dropped
        ' from ArmscyeTop to −FinLength. It then sets the lower point from ArmscyeTop along that
        ' angle.
        If udtSetting.TummyAdj > 0 Then
            dpP0.X = ArmscyeTop.X
            dpP0.Y = -udtSetting.FinLength
            gdTummyAdjAngle = (INCHtoRAD(ArmscyeTop, dpP0, udtSetting.TummyAdj))
            LegLength = LINELENGTH(ArmscyeTop, FArmDepth)
            LinePt(ArmscyeTop, FArmDepth, LegLength, -gdTummyAdjAngle, FArmDepth)

            LArmMid.X = ArmscyeTop.X
            LArmMid.Y = ArmscyeTop.Y - 0.25
            LinePt(ArmscyeTop, LArmMid, -0.25, -gdTummyAdjAngle, LArmMid)

        Else

            ' For chests over 45, the lower point moves to the depth level, 0.25 out from
            ' FArmDepth. Side 1 subtracts the offset, and other sides add it.
            If udtMeas.ChestCir > 45 Then
                Select Case giFBodySide
                    Case 1
                        LArmMid.X = FArmDepth.X - 0.25
                    Case Else
                        LArmMid.X = FArmDepth.X + 0.25
                End Select
                LArmMid.Y = FArmDepth.Y
            Else
                LArmMid.X = ArmscyeTop.X
                LArmMid.Y = ArmscyeTop.Y - 0.25
            End If

        End If

    End Sub

    ''' <summary>
    ''' This subroutine calculates the lower back armhole point.
    ''' </summary>
    ''' <remarks></remarks>

    Friend Sub GetBackLowerArmholePoint(ByVal ArmscyeTop As Point2d, ByVal BArmDepth As Point2d, ByRef LArmMid As Point2d)

        ' The signs are the reverse of the front ones, and Y comes from gdpBArmDepth (stored by
        ' DrawBackArmhole) instead of BArmDepth.
        If udtMeas.ChestCir > 45 Then
            Select Case giBBodySide
                Case 1
                    LArmMid.X = BArmDepth.X + 0.25
                Case Else
                    LArmMid.X = BArmDepth.X - 0.25
            End Select
            LArmMid.Y = gdpBArmDepth.Y
        Else
            LArmMid.X = ArmscyeTop.X
            LArmMid.Y = ArmscyeTop.Y - 0.25
        End If

    End Sub

    ''' <summary>
    ''' This subroutine calculates the front neck and shoulder points.
    ''' </summary>
    ''' <remarks></remarks>

    Friend Sub CalcFrontShoulderPt(ByRef NeckPt As Point2d, ByRef ShoulderPt As Point2d)

        NeckPt.X = gdpFNeckPt.X
        NeckPt.Y = gdpFNeckPt.Y

        ShoulderPt.X = gdpFShldPt.X
        ShoulderPt.Y = gdpFShldPt.Y

        ' Darts 6 and 7 keep the stored shoulder point and leave gdFShLth unchanged.
        Select Case udtStyle.FDarts
            Case 6, 7

            Case Else

                ' A positive ShoulderLength first raises the shoulder 0.25. Locate is then given
                ' the negated length, and gdFShLth records the result.
                If udtSetting.ShoulderLength > 0 Then
                    ShoulderPt.Y = gdpFShldPt.Y + 0.25
                End If

                Locate(ShoulderPt, NeckPt, -udtSetting.ShoulderLength, ShoulderPt)
                gdFShLth = LINELENGTH(NeckPt, ShoulderPt)
        End Select

        ' made changes for jumper patterns

        Select Case udtStyleText.UStyle
            ' The match is exact on the text "Jumper". The point is moved with Locate at 1 and the
            ' length measured again.
            Case "Jumper"
                Locate(ShoulderPt, NeckPt, 1, ShoulderPt)
                gdFShLth = LINELENGTH(NeckPt, ShoulderPt)
        End Select

    End Sub

    ''' <summary>
    ''' This subroutine calculates the back neck and shoulder points.
    ''' </summary>
    ''' <remarks></remarks>

    Friend Sub CalcBackShoulderPt(ByRef NeckPt As Point2d, ByRef ShoulderPt As Point2d)

        NeckPt.X = gdpBNeckPt.X
        NeckPt.Y = gdpBNeckPt.Y

        ShoulderPt.X = gdpBShldPt.X
        ShoulderPt.Y = gdpBShldPt.Y

        ' Uses the front shoulder length, so this reads whatever gdFShLth CalcFrontShoulderPt last
        ' set.
        Locate(NeckPt, ShoulderPt, gdFShLth, ShoulderPt)

    End Sub

    ''' <summary>
    ''' This subroutine calculates the front armhole points and lengths.
    ''' </summary>
    ''' <remarks></remarks>

    ''' <summary>
    ''' This subroutine calculates the back armhole points and lengths.
    ''' </summary>
    ''' <remarks></remarks>

    ''' <summary>
    ''' This subroutine calculates the front armhole points.
    ''' </summary>
    ''' <remarks></remarks>

    Friend Sub GetFrontArmholePoints(ByVal ShoulderPt As Point2d, ByVal FArmDepth As Point2d, _
                                    ByRef ArmscyeTop As Point2d, _
                                    ByRef UArmMid As Point2d, _
                                    ByRef LArmMid As Point2d)

        ' The adjustment is 5% of the shoulder's distance from X zero. For example, X=6 gives 0.3,
        ' UArmMid.X=6.125 and, with FChestWidth 1, ArmscyeTop.X=5.425. Side 1 then negates both.
        Dim dAdjUArm As Double = Math.Abs(CDbl(ShoulderPt.X * 0.05))


        UArmMid.X = ShoulderPt.X + 0.125
        ArmscyeTop.X = UArmMid.X + dAdjUArm - udtSetting.FChestWidth
        Select Case giFBodySide
            Case 1
                UArmMid.X = -UArmMid.X
                ArmscyeTop.X = -ArmscyeTop.X
        End Select
        UArmMid.Y = ShoulderPt.Y - 0.375
        ' ArmscyeTop sits halfway between the shoulder and depth levels, shifted by FChestLevel.
        ' Shoulder Y 10 and depth Y 2 give 6 plus the level.
        ArmscyeTop.Y = ShoulderPt.Y - ((ShoulderPt.Y - FArmDepth.Y) / 2) + udtSetting.FChestLevel

        LArmMid.X = ArmscyeTop.X
        LArmMid.Y = ArmscyeTop.Y - 0.25

    End Sub

    ''' <summary>
    ''' This subroutine calculates the back armhole points.
    ''' </summary>
    ''' <remarks></remarks>

    Friend Sub GetBackArmholePoints(ByVal ShoulderPt As Point2d, ByVal BArmDepth As Point2d, _
                                    ByRef ArmscyeTop As Point2d, _
                                    ByRef UArmMid As Point2d, _
                                    ByRef LArmMid As Point2d)

        ' The offsets mirror the front ones: 0.125 to the left, and BChestWidth added instead of
        ' subtracted.
        Dim dAdjUArm As Double = Math.Abs(CDbl(ShoulderPt.X * 0.05))

        UArmMid.X = ShoulderPt.X - 0.125
        ArmscyeTop.X = UArmMid.X - dAdjUArm + udtSetting.BChestWidth
        Select Case giBBodySide
            Case 1
                ' Side 1 reflects each X about gdBodyWidth and makes it negative. For example,
                ' gdBodyWidth 10 and ArmscyeTop.X 6 give an adjustment of 4 and a new X of −14.
                Dim dAdjArmscyeTop As Double = gdBodyWidth - Math.Abs(CDbl(ArmscyeTop.X))
                Dim dAdjUArmMid As Double = gdBodyWidth - Math.Abs(CDbl(UArmMid.X))
                UArmMid.X = -(gdBodyWidth + dAdjUArmMid)
                ArmscyeTop.X = -(gdBodyWidth + dAdjArmscyeTop)
        End Select
        UArmMid.Y = ShoulderPt.Y - 0.375
        ' Same halfway rule as the front, but shifted by BChestLevel.
        ArmscyeTop.Y = ShoulderPt.Y - ((ShoulderPt.Y - BArmDepth.Y) / 2) + udtSetting.BChestLevel

        LArmMid.X = ArmscyeTop.X
        LArmMid.Y = ArmscyeTop.Y - 0.25

    End Sub

#End Region

End Module
