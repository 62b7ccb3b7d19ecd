''' <summary>
''' Woven shirt sloper (men's Shirt and Jumpsuit top, children's Top: modPatterns.DrawMenSlopers and
''' DrawChildrenSlopers). Written for 006, whose files call it and hold none: it follows the order of
''' 010's ClassicShirtFront/Back (chest, waist and hip, shirt neckline, shoulder, armhole, side seam,
''' seams, label, back moved aside) with 006's own drafting routines, as MensKnitShirtFront/Back do (the men's
''' chest from GetMenChest: GetChest's fitted back is the women's, from the underbust).
''' Front on layer 0, back on layer 1.
''' </summary>
Module modClassicShirtStyles

    Private NeckPt As Point2d
    Private ShoulderPt As Point2d
    Private FArmDepth As Point2d
    Private BArmDepth As Point2d
    Private UarmMid As Point2d
    Private ArmscyeTop As Point2d
    Private ArmscyeBottom As Point2d
    Private FSideWaist As Point2d
    Private BSideWaist As Point2d
    Private dpP0 As Point2d
    Private Depth As Double
    Private FChest As Double
    Private BChest As Double
    Private FWaist As Double
    Private BWaist As Double
    Private FHip As Double
    Private BHip As Double
    Private FrontFinLength As Double
    Private BackFinLength As Double
    Private HemAllowance As Double

    Friend Sub ClassicShirtFront()
        Try
            giFBodySide = 0
            gActiveCAD.SetLayer(-1, lyUFront)
            gActiveCAD.SetColor(-1, colUFront)

            GetSkirtFinLength(FrontFinLength, BackFinLength)
            ' the Jumpsuit's body ends where its pants (JumpsuitSlacks) start, half the hip depth below the waist, as 010's does
            If udtStyleText.UStyle = "Jumpsuit" Then FrontFinLength = -udtSetting.HipDepth / 2
            HemAllowance = udtSetting.SeamAll
            If udtGlobal.BodyType = eBodyType.Men Then GetMenChest(FChest, BChest) Else GetChest(FChest, BChest)
            GetWaist(FWaist, BWaist)
            GetHip(FHip, BHip)
            GetFrontSideWaist(FChest, FWaist, FHip, FSideWaist)
            ' As 010: Cf 17 and Cb 18 give a depth of 17 - 6 - 1 = 10.
            Depth = udtMeas.Cf - udtMeas.Cb / 3 - 1
            FArmDepth.X = -FChest
            FArmDepth.Y = Depth - udtSetting.Armdrop

            'Draw Necklines (front and back, each on its own layer)
            ShirtNecklines(FrontFinLength, HemAllowance)
            gActiveCAD.SetLayer(-1, lyUFront)
            gActiveCAD.SetColor(-1, colUFront)
            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y
            ShoulderPt.X = gdpFShldPt.X
            ShoulderPt.Y = gdpFShldPt.Y

            dpP0.X = 0.0 : dpP0.Y = FArmDepth.Y
            Call DrawMarkings(dpP0, FArmDepth)
            dpP0.X = 0.0 : dpP0.Y = 0.0
            Call DrawMarkings(dpP0, FSideWaist)

            Call DrawFrontShoulderLine(NeckPt, ShoulderPt)
            ArmscyeTop.X = ShoulderPt.X + 0.25 - udtSetting.FChestWidth
            ArmscyeTop.Y = ((udtMeas.Cf - Depth) / 2) + Depth + udtSetting.FChestLevel
            DrawFrontArmhole(NeckPt, ShoulderPt, FChest, FArmDepth, UarmMid, ArmscyeTop, ArmscyeBottom)
            Call DrawFrontSideWaist(FSideWaist, FArmDepth, 0.0)
            If udtStyleText.UStyle = "Jumpsuit" Then JumpsuitSide(FSideWaist, -(PantsHip() + udtSetting.SSMove)) Else DrawSheathFrontSkirt(FSideWaist, FHip)

            If udtSetting.SeamAll > 0 Then AddSeams(0, modLayerConstants.colUFront, True)

            'Add Label
            dpP0.X = -4 : dpP0.Y = Depth
            gsPieceName = "Front"
            Call DrawStyleText(dpP0, 0)
        Catch ex As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try
    End Sub

    Friend Sub ClassicShirtBack()
        giBBodySide = 0
        gActiveCAD.SetLayer(-1, lyUBack)
        gActiveCAD.SetColor(-1, colUBack)

        GetSkirtFinLength(FrontFinLength, BackFinLength)
        If udtGlobal.BodyType = eBodyType.Men Then GetMenChest(FChest, BChest) Else GetChest(FChest, BChest)
        GetWaist(FWaist, BWaist)
        GetHip(FHip, BHip)
        Call GetBackSideWaist(BChest, BWaist, BHip, BSideWaist)
        Depth = udtMeas.Cf - udtMeas.Cb / 3 - 1
        BArmDepth.X = -(gdBodyWidth - BChest)
        BArmDepth.Y = Depth - udtSetting.Armdrop

        'the back neckline was drawn by ShirtNecklines with the front
        Dim BNeckPt As Point2d
        BNeckPt.X = gdpBNeckPt.X : BNeckPt.Y = gdpBNeckPt.Y
        ShoulderPt.X = gdpBShldPt.X
        ShoulderPt.Y = gdpBShldPt.Y

        dpP0.X = -gdBodyWidth : dpP0.Y = BArmDepth.Y
        Call DrawMarkings(dpP0, BArmDepth)
        dpP0.X = -gdBodyWidth : dpP0.Y = BSideWaist.Y
        Call DrawMarkings(dpP0, BSideWaist)

        DrawBackShoulderLine(BNeckPt, ShoulderPt)
        Call DrawBackArmhole(BNeckPt, ShoulderPt, BArmDepth)
        Call DrawBackSideWaist(BSideWaist, BArmDepth, 0.0)
        If udtStyleText.UStyle = "Jumpsuit" Then JumpsuitSide(BSideWaist, -(gdBodyWidth - (PantsHip() - udtSetting.SSMove))) Else DrawSheathBackSkirt(BSideWaist, BHip)

        If udtSetting.SeamAll > 0 Then AddSeams(1, modLayerConstants.colUBack, True)

        'Add Label
        dpP0.X = -(gdBodyWidth - 2) : dpP0.Y = Depth
        gsPieceName = "Back"
        Call DrawText(dpP0, 1)
        'Separate Back
        dpP0.X = -7 : dpP0.Y = 0.0
        Call SeparatePieces(1, dpP0)
        gdBackXOffset = dpP0.X
    End Sub

    ''' <summary>
    ''' The hip quarter the Jumpsuit's pants (JumpsuitSlacks) start at, as GetPantDimensions gives it before the side seam
    ''' move: GetHip's, which Unfitted widens to a fuller chest, would end the body's side off the pants'.
    ''' </summary>
    Private Function PantsHip() As Double
        Return (udtMeas.HipCir + udtSetting.HipEase) / 4 * udtSetting.StretchReduction
    End Function

    ''' <summary>
    ''' The Jumpsuit's side from the waist to its pants' start, with no hem: the pants' side and allowance go on from
    ''' there. It curves as the slacks' side does (SlacksFront), straight when Unfitted.
    ''' </summary>
    Private Sub JumpsuitSide(ByVal SideWaist As Point2d, ByVal dHipX As Double)
        Dim SideEnd As Point2d, MidSide As Point2d
        SideEnd.X = dHipX : SideEnd.Y = -udtSetting.HipDepth / 2
        MidSide.X = dHipX : MidSide.Y = SideEnd.Y + 0.25
        If udtStyle.WaistFit = 3 Then AddLineBP(SideWaist, SideEnd) Else AddArcBP(SideWaist, MidSide, SideEnd)
    End Sub

End Module
