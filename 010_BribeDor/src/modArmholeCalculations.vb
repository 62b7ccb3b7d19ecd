' Computes and draws the front and back armhole curves of a pattern and stores their lengths in
' shared globals. Each armhole is split at ArmscyeTop into an upper part from the shoulder point
' and a lower part down to the armhole depth point, and the two measured lengths are summed.
' Working points live in module fields shared between calls. The front shoulder length gdFShLth
' must be set before any back shoulder is placed, because the back reuses it.
Option Strict Off
Option Explicit On
Imports BribeDor.modFunctionCalls

Module modArmholeCalculations
    ''' <summary>
    ''' Scratch length reused by several subs; it holds only the most recent leg measured.
    ''' </summary>
    Dim LegLength As Double
    ''' <summary>
    ''' Reference point directly below ArmscyeTop at the negated finished length, used only to turn
    ''' the tummy adjustment into an angle.
    ''' </summary>
    Dim dpP0 As Point2d

    ''' <summary>
    ''' Working points shared by the subs below; each call overwrites what the previous one left, so
    ''' values are not kept between armholes.
    ''' </summary>
    Dim NeckPt As Point2d
    Dim BNeckPt As Point2d
    Dim ShoulderPt As Point2d
    Dim UArmMid As Point2d
    Dim LArmMid As Point2d
    Dim ArmscyeTop As Point2d
    Dim ArmscyeBottom As Point2d
    Dim ShoulderRight As Point2d
    Dim ShoulderLeft As Point2d

    ''' <summary>
    ''' ShoulderPt is ByRef, so for type 5 the caller's shoulder point is replaced.
    ''' </summary>
    Friend Sub DrawBackArmhole(ByRef BNeckPt As Point2d, ByRef ShoulderPt As Point2d, ByVal BArmDepth As Point2d)
        Select Case udtStyle.ArmholeType
            Case 3

                With ArmscyeTop
                    .X = ShoulderPt.X
                    ' Type 3 puts ArmscyeTop 1/4 below the shoulder and draws the whole armhole as
                    ' one arc through it.
                    .Y = ShoulderPt.Y - 1 / 4
                End With
                AddArcBP(ShoulderPt, ArmscyeTop, BArmDepth)
                gdBArmLength = LENGTHOFARC(ShoulderPt, ArmscyeTop, BArmDepth)

            Case 1, 2, 4

                With UArmMid
                    .X = ShoulderPt.X - 1 / 8
                    .Y = ShoulderPt.Y - 3 / 4
                End With
                With ArmscyeTop
                    ' Example: ShoulderPt (6, 0), BArmDepth.Y -8, zero width and level settings
                    ' give UArmMid (5.875, -0.75) and ArmscyeTop (5.625, -4), halfway down.
                    .X = UArmMid.X - 1 / 4 + udtSetting.BChestWidth
                    .Y = ShoulderPt.Y - (ShoulderPt.Y - BArmDepth.Y) / 2 + udtSetting.BChestLevel
                End With
                GetBackLowerArmholePoint(ArmscyeTop, BArmDepth, LArmMid)
                DrawUpperBackArmhole(ShoulderPt, UArmMid, ArmscyeTop)
                DrawLowerBackArmhole(ArmscyeTop, LArmMid, BArmDepth)

            Case 5

                With ShoulderPt
                    ' Type 5 rebuilds the shoulder level with the neck at the front shoulder
                    ' length and joins it to the depth point with a straight line, so gdBArmLength
                    ' is not updated here.
                    .X = BNeckPt.X + gdFShLth
                    .Y = BNeckPt.Y
                End With
                DrawBackShoulderLine(BNeckPt, ShoulderPt)
                AddLineBP(ShoulderPt, BArmDepth)
        End Select

        ' Runs for every armhole type, including values no Case matches.
        gdpBArmDepth.X = BArmDepth.X
        gdpBArmDepth.Y = BArmDepth.Y
    End Sub
    Friend Sub DrawLowerFrontArmhole(ByVal ArmscyeBottom As Point2d, ByVal LArmMid As Point2d, ByVal FArmDepth As Point2d)

        AddArcBP(ArmscyeBottom, LArmMid, FArmDepth)
        FilledRectangleMarking(ArmscyeBottom)
        gdFArmBot = LENGTHOFARC(ArmscyeBottom, LArmMid, FArmDepth)
        ' Adds to whatever gdFArmTop holds, so the upper front segment must be measured first.
        gdFArmLength = gdFArmTop + gdFArmBot

    End Sub
    Friend Sub DrawUpperBackArmhole(ByVal ShoulderPt As Point2d, ByVal UArmMid As Point2d, ByVal ArmscyeTop As Point2d)

        Select Case udtStyle.ArmholeType
            Case 1, 2, 4

                Select Case udtStyle.BDarts
                    Case 3
                        'Draw Back armhole with darts

                        AddLineBP(ShoulderPt, gdpRightBackDt)
                        AddLineBP(gdpLeftBackDt, ArmscyeTop)
                        LegLength = LINELENGTH(ShoulderPt, gdpRightBackDt)
                        gdBArmTop = LINELENGTH(gdpLeftBackDt, ArmscyeTop) + LegLength
                    Case Else
                        'Draw back armhole with no darts
                        AddArcBP(ShoulderPt, UArmMid, ArmscyeTop)
                        gdBArmTop = LENGTHOFARC(ShoulderPt, UArmMid, ArmscyeTop)

                End Select

            Case 3

                AddArcBP(ShoulderPt, UArmMid, ArmscyeTop)
                gdBArmTop = LENGTHOFARC(ShoulderPt, UArmMid, ArmscyeTop)

        End Select
    End Sub
    Friend Sub DrawLowerBackArmhole(ByVal ArmscyeTop As Point2d, ByVal LArmMid As Point2d, ByVal BArmDepth As Point2d)

        AddArcBP(ArmscyeTop, LArmMid, BArmDepth)
        FilledCircleMarking(ArmscyeTop)
        gdBArmBot = LENGTHOFARC(ArmscyeTop, LArmMid, BArmDepth)
        ' Depends on gdBArmTop from DrawUpperBackArmhole having been set first.
        gdBArmLength = gdBArmTop + gdBArmBot

    End Sub
    Friend Sub GetFrontLowerArmholePoint(ByVal ArmscyeTop As Point2d, ByRef FArmDepth As Point2d, ByRef LArmMid As Point2d)

        ' Both conditions are always evaluated because And does not short-circuit.
        If udtSetting.TummyAdj > 0 And giGarmentType <> 5 Then

            'Calculate armhole depth for tummy adjustment
            With dpP0
                .X = ArmscyeTop.X
                .Y = -(udtSetting.FinLength)
            End With
            gdTummyAdjAngle = INCHtoRAD(ArmscyeTop, dpP0, udtSetting.TummyAdj)
            ' LegLength is the current ArmscyeTop-to-FArmDepth distance; LinePt writes the result
            ' back into the caller's FArmDepth through ByRef.
            LegLength = LINELENGTH(ArmscyeTop, FArmDepth)
            LinePt(ArmscyeTop, FArmDepth, LegLength, -gdTummyAdjAngle, FArmDepth)

            'Calculate lower armhole point
            With LArmMid
                .X = ArmscyeTop.X
                .Y = ArmscyeTop.Y - 1 / 4
            End With

            LinePt(ArmscyeTop, LArmMid, 1 / 4, -gdTummyAdjAngle, LArmMid)
        Else
            ' Exactly 45 takes the Else branch; above it, LArmMid sits 1/4 to the side of the
            ' depth point instead of 1/4 below ArmscyeTop.
            If udtMeas.ChestCir > 45 Then
                LArmMid.X = FArmDepth.X + 1 / 4
                LArmMid.Y = FArmDepth.Y
            Else
                With LArmMid
                    .X = ArmscyeTop.X
                    .Y = ArmscyeTop.Y - 1 / 4
                End With
            End If
        End If

    End Sub
    Friend Sub GetBackLowerArmholePoint(ByVal ArmscyeTop As Point2d, ByVal BArmDepth As Point2d, ByRef LArmMid As Point2d)
        If udtMeas.ChestCir > 45 Then
            ' Back offsets by -1/4 where the front adds 1/4, mirroring the two sides.
            LArmMid.X = BArmDepth.X - 1 / 4
            LArmMid.Y = BArmDepth.Y
        Else
            With LArmMid
                .X = ArmscyeTop.X
                .Y = ArmscyeTop.Y - 1 / 4
            End With
        End If
    End Sub
    Friend Sub DrawLiningFrontArmhole(ByVal ShoulderPt As Point2d, ByRef FArmDepth As Point2d)

        With UArmMid
            .X = ShoulderPt.X + 1 / 8
            .Y = ShoulderPt.Y - 3 / 4
        End With
        With ArmscyeTop
            ' The front runs opposite to the back: ArmscyeTop moves 1/4 outward and FChestWidth is
            ' subtracted.
            .X = ShoulderPt.X + 1 / 4 - udtSetting.FChestWidth
        End With
        With ArmscyeBottom
            .X = ArmscyeTop.X
            .Y = ArmscyeTop.Y
        End With
        GetFrontLowerArmholePoint(ArmscyeTop, FArmDepth, LArmMid)
        DrawUpperFrontArmhole(ShoulderPt, UArmMid, ArmscyeTop)
        DrawLowerFrontArmhole(ArmscyeBottom, LArmMid, FArmDepth)
    End Sub
    Friend Sub CalcFrontShoulderPt(ByRef NeckPt As Point2d, ByRef ShoulderPt As Point2d)
        NeckPt.X = gdpFNeckPt.X
        NeckPt.Y = gdpFNeckPt.Y

        'Calculate shoulder point 
        ShoulderPt.X = gdpFShldPt.X
        ShoulderPt.Y = gdpFShldPt.Y
        ' A positive ShoulderLength first lifts the shoulder 1/4 before Locate shifts it by the
        ' negated setting.
        If udtSetting.ShoulderLength > 0 Then ShoulderPt.Y = gdpFShldPt.Y + 1 / 4
        Locate(ShoulderPt, NeckPt, -udtSetting.ShoulderLength, ShoulderPt)
        ' gdFShLth is read by CalcBackShoulderPt, CalcBackArmhole and DrawBackArmhole type 5, so
        ' this must run before them.
        gdFShLth = LINELENGTH(NeckPt, ShoulderPt)
    End Sub
    Friend Sub CalcBackShoulderPt(ByRef NeckPt As Point2d, ByRef ShoulderPt As Point2d)
        NeckPt.X = gdpBNeckPt.X
        NeckPt.Y = gdpBNeckPt.Y

        'Calculate shoulder point 
        ShoulderPt.X = gdpBShldPt.X
        ShoulderPt.Y = gdpBShldPt.Y
        ' Places the back shoulder at the front shoulder length so both seams match.
        Locate(NeckPt, ShoulderPt, gdFShLth, ShoulderPt)
    End Sub
    Friend Sub CalcFrontArmhole(ByVal FArmDepth As Point2d, ByRef ArmscyeTop As Point2d)

        'Calculate neck point 
        NeckPt.X = gdpFNeckPt.X
        NeckPt.Y = gdpFNeckPt.Y

        'Calculate shoulder point 
        ShoulderPt.X = gdpFShldPt.X
        ShoulderPt.Y = gdpFShldPt.Y
        If udtSetting.ShoulderLength > 0 Then ShoulderPt.Y = gdpFShldPt.Y + 1 / 4

        Locate(ShoulderPt, NeckPt, -udtSetting.ShoulderLength, ShoulderPt)
        gdFShLth = LINELENGTH(NeckPt, ShoulderPt)

        'Calculate armhole points
        UArmMid.X = ShoulderPt.X + (1 / 8)
        UArmMid.Y = ShoulderPt.Y - (3 / 4)
        ArmscyeTop.X = ShoulderPt.X + (1 / 4) - udtSetting.FChestWidth
        ArmscyeTop.Y = ShoulderPt.Y - ((ShoulderPt.Y - FArmDepth.Y) / 2) + udtSetting.FChestLevel
        ' Unlike GetFrontLowerArmholePoint, the chest size and tummy adjustment are ignored here;
        ' LArmMid is always 1/4 below ArmscyeTop.
        LArmMid.X = ArmscyeTop.X
        LArmMid.Y = ArmscyeTop.Y - (1 / 4)

        ' Measures only; nothing is drawn, and the module's NeckPt and ShoulderPt are overwritten.
        gdFArmTop = LENGTHOFARC(ShoulderPt, UArmMid, ArmscyeTop)
        gdFArmBot = LENGTHOFARC(ArmscyeTop, LArmMid, FArmDepth)
        gdFArmLength = gdFArmTop + gdFArmBot

    End Sub
    Friend Sub CalcBackArmhole(ByVal BArmDepth As Point2d, ByRef BArmscyeTop As Point2d)

        'Calculate neck point 
        BNeckPt.X = gdpBNeckPt.X
        BNeckPt.Y = gdpBNeckPt.Y

        'Calculate shoulder point
        ShoulderPt.X = gdpBShldPt.X
        ShoulderPt.Y = gdpBShldPt.Y
        Locate(BNeckPt, ShoulderPt, gdFShLth, ShoulderPt)

        'Calculate armhole points
        With UArmMid
            .X = ShoulderPt.X - 1 / 8
            .Y = ShoulderPt.Y - 3 / 4
        End With
        With BArmscyeTop
            .X = UArmMid.X - 1 / 4 + udtSetting.BChestWidth
            .Y = ShoulderPt.Y - ((ShoulderPt.Y - BArmDepth.Y) / 2) + udtSetting.BChestLevel
        End With
        LArmMid.X = BArmscyeTop.X
        LArmMid.Y = BArmscyeTop.Y - 1 / 4
        ' Same split as the drawing path, giving the back length without adding any geometry.
        gdBArmTop = LENGTHOFARC(ShoulderPt, UArmMid, BArmscyeTop)
        gdBArmBot = LENGTHOFARC(BArmscyeTop, LArmMid, BArmDepth)
        gdBArmLength = gdBArmTop + gdBArmBot
    End Sub
End Module
