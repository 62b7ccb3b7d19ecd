' modArmholeCalculations routines of modArmholeCalculations.vb that 004 also compile (linked).

Partial Module modArmholeCalculations

    ''' <summary>
    ''' Both armhole types make ArmscyeBottom a copy of ArmscyeTop and put LArmMid a quarter unit
    ''' below it. LArmMid is not a parameter here, so it is module state that the lower draw reads.
    ''' Other armhole types draw nothing.
    ''' </summary>
    Friend Sub DrawLiningFrontArmhole(ByVal NeckPt As Point2d, ByVal ShoulderPt As Point2d, ByRef FArmDepth As Point2d, ByRef UarmMid As Point2d, ByRef ArmscyeTop As Point2d, ByRef ArmscyeBottom As Point2d)

        Select Case udtStyle.ArmholeType
            Case Is = 2
                ' Only type 2 recomputes ArmscyeTop.X, measuring it from ShoulderPt. Type 1 keeps
                ' the caller's ArmscyeTop, and both keep its Y.
                ArmscyeTop.X = ShoulderPt.X + 0.25 - udtSetting.FChestWidth
                ArmscyeBottom.X = ArmscyeTop.X : ArmscyeBottom.Y = ArmscyeTop.Y
                LArmMid.X = ArmscyeTop.X : LArmMid.Y = ArmscyeTop.Y - 0.25

                DrawUpperFrontArmhole(NeckPt, ShoulderPt, UarmMid, ArmscyeTop)
                DrawLowerFrontArmhole(ArmscyeBottom, LArmMid, FArmDepth)

            Case Is = 1
                ArmscyeBottom.X = ArmscyeTop.X : ArmscyeBottom.Y = ArmscyeTop.Y
                LArmMid.X = ArmscyeTop.X : LArmMid.Y = ArmscyeTop.Y - 0.25

                DrawUpperFrontArmhole(NeckPt, ShoulderPt, UarmMid, ArmscyeTop)
                DrawLowerFrontArmhole(ArmscyeBottom, LArmMid, FArmDepth)

        End Select

    End Sub

    ''' <summary>
    ''' Draws the arc from ArmscyeBottom through LArmMid to FArmDepth, marks its start and totals
    ''' the front armhole. gdFArmTop must already hold the upper length, which the callers shown
    ''' ensure by calling DrawUpperFrontArmhole first.
    ''' </summary>
    Friend Sub DrawLowerFrontArmhole(ByRef ArmscyeBottom As Point2d, ByRef LArmMid As Point2d, ByRef FArmDepth As Point2d)

        AddArcBP(ArmscyeBottom, LArmMid, FArmDepth)
        gdFArmBot = LENGTHOFARC(ArmscyeBottom, LArmMid, FArmDepth)

        FilledRectangleMarking(ArmscyeBottom)

        gdFArmLength = gdFArmTop + gdFArmBot

    End Sub

    Friend Sub DrawLowerBackArmhole(ByVal ArmscyeTop As Point2d, ByVal LArmMid As Point2d, ByVal BArmDepth As Point2d)

        AddArcBP(ArmscyeTop, LArmMid, BArmDepth)
        gdBArmBot = LENGTHOFARC(ArmscyeTop, LArmMid, BArmDepth)

        FilledCircleMarking(ArmscyeTop)

        ' gdBArmTop comes from DrawUpperBackArmhole, which DrawBackArmhole calls just before this.
        gdBArmLength = gdBArmTop + gdBArmBot

    End Sub

    ''' <summary>
    ''' Computes the front armhole lengths without drawing anything. NeckPt, ShoulderPt, UarmMid and
    ''' LArmMid are not parameters and are overwritten as module state. Example: ShoulderPt.Y 20,
    ''' FArmDepth.Y 12 and FChestLevel 0.5 give ArmscyeTop.Y = 20 − 4 + 0.5 = 16.5 and LArmMid.Y =
    ''' 16.25.
    ''' </summary>
    Friend Sub CalcFrontArmhole(ByVal FArmDepth As Point2d, ByRef ArmscyeTop As Point2d)

        NeckPt.X = gdpFNeckPt.X : NeckPt.Y = gdpFNeckPt.Y
        ShoulderPt.X = gdpFShldPt.X : ShoulderPt.Y = gdpFShldPt.Y
        ' A positive ShoulderLength raises the shoulder a quarter unit before the Locate call.
        ' Zero or a negative value leaves Y at the stored point.
        If udtSetting.ShoulderLength > 0 Then ShoulderPt.Y = gdpFShldPt.Y + 1 / 4
        Locate(ShoulderPt, NeckPt, -udtSetting.ShoulderLength, ShoulderPt)
        gdFShLth = LINELENGTH(NeckPt, ShoulderPt)

        UarmMid.X = ShoulderPt.X + 1 / 8
        UarmMid.Y = ShoulderPt.Y - 3 / 4
        ArmscyeTop.X = UarmMid.X + 1 / 4 - udtSetting.FChestWidth

        ArmscyeTop.Y = ShoulderPt.Y - (ShoulderPt.Y - FArmDepth.Y) / 2 + udtSetting.FChestLevel

        LArmMid.X = ArmscyeTop.X : LArmMid.Y = ArmscyeTop.Y - 1 / 4

        gdFArmTop = LENGTHOFARC(ShoulderPt, UarmMid, ArmscyeTop)
        gdFArmBot = LENGTHOFARC(ArmscyeTop, LArmMid, FArmDepth)
        gdFArmLength = gdFArmTop + gdFArmBot

    End Sub

    ''' <summary>
    ''' Same shoulder steps as CalcFrontArmhole, but the results go to the caller through ByRef, and
    ''' gdFShLth is refreshed.
    ''' </summary>
    Friend Sub CalcFrontShoulderPt(ByRef NeckPt As Point2d, ByRef ShoulderPt As Point2d)

        NeckPt.X = gdpFNeckPt.X : NeckPt.Y = gdpFNeckPt.Y
        ShoulderPt.X = gdpFShldPt.X : ShoulderPt.Y = gdpFShldPt.Y
        If udtSetting.ShoulderLength > 0 Then ShoulderPt.Y = gdpFShldPt.Y + 1 / 4
        Locate(ShoulderPt, NeckPt, -udtSetting.ShoulderLength, ShoulderPt)
        gdFShLth = LINELENGTH(NeckPt, ShoulderPt)

    End Sub

End Module
