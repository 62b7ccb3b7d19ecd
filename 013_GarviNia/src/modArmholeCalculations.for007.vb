' modArmholeCalculations routines of modArmholeCalculations.vb that 007 also compile (linked): moved here as they stand.
Option Explicit On
Option Strict On

Partial Module modArmholeCalculations

    Friend Sub CalcFrontArmhole(ByVal FArmDepth As Point2d, ByRef UarmMid As Point2d, ByRef ArmscyeTop As Point2d, _
                                                        ByRef LArmMid As Point2d, ByRef ArmscyeBottom As Point2d)

        ' This fills the module-level NeckPt and ShoulderPt. Routines that take parameters of the
        ' same name do not see these.
        CalcFrontShoulderPt(NeckPt, ShoulderPt)

        UarmMid.X = ShoulderPt.X + 0.125
        UarmMid.Y = ShoulderPt.Y - 0.75

        ' The front chest width is taken off X while the back adds it, so the two armholes open in
        ' opposite X directions.
        ArmscyeTop.X = UarmMid.X + 0.25 - udtSetting.FChestWidth
        ' Halfway between the shoulder and the arm depth, then moved by the chest level. Shoulder
        ' Y 0 and depth Y -8 give -4 plus the level.
        ArmscyeTop.Y = ShoulderPt.Y - ((ShoulderPt.Y - FArmDepth.Y) / 2) + udtSetting.FChestLevel

        ArmscyeBottom.X = ArmscyeTop.X
        ArmscyeBottom.Y = ArmscyeTop.Y

        GetFrontLowerArmholePoint(ArmscyeTop, FArmDepth, LArmMid)

        gdFArmTop = LENGTHOFARC(ShoulderPt, UarmMid, ArmscyeTop)
        gdFArmBot = LENGTHOFARC(ArmscyeTop, LArmMid, FArmDepth)
        gdFArmLength = gdFArmTop + gdFArmBot

    End Sub

    Friend Sub CalcBackArmhole(ByVal ShoulderPt As Point2d, ByVal BArmDepth As Point2d, ByRef UArmMid As Point2d, ByRef BArmscyeTop As Point2d, _
                                                                            ByRef LArmMid As Point2d, ByRef BArmscyeBottom As Point2d)

        gdpBArmDepth.X = BArmDepth.X
        gdpBArmDepth.Y = BArmDepth.Y

        UArmMid.X = ShoulderPt.X - 0.125
        UArmMid.Y = ShoulderPt.Y - 0.75

        BArmscyeTop.X = UArmMid.X - 0.25 + udtSetting.BChestWidth
        BArmscyeTop.Y = ShoulderPt.Y - ((ShoulderPt.Y - BArmDepth.Y) / 2) + udtSetting.BChestLevel

        BArmscyeBottom.X = BArmscyeTop.X
        BArmscyeBottom.Y = BArmscyeTop.Y

        GetBackLowerArmholePoint(BArmscyeTop, BArmDepth, LArmMid)

        gdBArmTop = LENGTHOFARC(ShoulderPt, UArmMid, BArmscyeTop)
        gdBArmBot = LENGTHOFARC(BArmscyeTop, LArmMid, BArmDepth)
        gdBArmLength = gdBArmTop + gdBArmBot

    End Sub

End Module
