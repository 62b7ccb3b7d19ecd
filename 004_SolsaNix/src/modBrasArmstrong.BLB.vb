' The cup contour points HorizontalBraTop and VerticalBraTop start from (called GetContourPoints in
' modBrasArmstrong; no part holds it): the bust point, the contour around it at the bust radius,
' the centre front of the contour and of the bra (BraCfHeight as in VerticalBraSloper), the side
' seam at bust level, and the angles that close the side bust dart above and below the bust point.
Partial Module modBrasArmstrong
    Friend Sub GetContourPoints(ByRef DartPt As Point2d, ByRef CTCont As Point2d, ByRef CBCont As Point2d,
                                ByRef CBTop As Point2d, ByRef CBBot As Point2d, ByRef LCont As Point2d,
                                ByRef RCont As Point2d, ByRef BLCont As Point2d, ByRef BRCont As Point2d,
                                ByRef STCont As Point2d, ByRef SBCont As Point2d, ByRef SideInt As Point2d,
                                ByRef dTopAngle As Double, ByRef dBotAngle As Double, ByRef dCfAngle As Double)
        Dim R As Double = udtMeas.BustRadius
        Dim WLeft, WRight, SideWaist, ArmDepth As Point2d
        Dim SideDartAngle As Double

        BraBustCupAdjustment(BustAdj)
        GetBraChest(FChest, BChest)
        GetFrontBraDartPoint(DartPt)
        CalcBraBodiceSideBustDart(WLeft, WRight, SideDartAngle, SideWaist, ArmDepth)

        CTCont.X = 0 : CTCont.Y = DartPt.Y + R / 2
        CBCont.X = 0 : CBCont.Y = DartPt.Y - R / 2
        CBTop.X = 0 : CBTop.Y = DartPt.Y + udtSetting.BraCfHeight / 2
        CBBot.X = 0 : CBBot.Y = DartPt.Y - udtSetting.BraCfHeight / 2
        ' R (right) is the centre-front side of the cup, L the side-seam side.
        RCont.X = DartPt.X + R / 4 : RCont.Y = DartPt.Y + R
        LCont.X = DartPt.X - R / 4 : LCont.Y = DartPt.Y + R
        BRCont.X = DartPt.X + R / 2 : BRCont.Y = DartPt.Y - R
        BLCont.X = DartPt.X - R / 2 : BLCont.Y = DartPt.Y - R
        STCont.X = DartPt.X - R : STCont.Y = DartPt.Y + R / 2
        SBCont.X = DartPt.X - R : SBCont.Y = DartPt.Y - R / 2
        SideInt.X = ArmDepth.X : SideInt.Y = DartPt.Y

        dCfAngle = CalcAngle(DartPt, CTCont, CBCont)
        dTopAngle = SideDartAngle / 2
        dBotAngle = -SideDartAngle / 2
    End Sub
End Module
