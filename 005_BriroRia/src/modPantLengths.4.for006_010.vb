' modPantLengths routines of modPantLengths.4.vb that 006, 010 also compile each (linked).
Option Strict Off
Option Explicit On

Partial Module modPantLengths

    ''' <summary>
    ''' Draws a 2.5-deep waistband extension on the front. One band edge leaves the side waist point
    ''' and one leaves the centre front waist point. Their ends, P1 and P2, are joined as the band
    ''' top, and the first waist dart is carried up to that top.
    ''' </summary>
    Friend Sub DrawPantsFrontHighWaist(ByRef RDart1 As Point2d, ByRef LDart1 As Point2d, ByRef CfWaistPt As Point2d, ByRef RightBot As Point2d, ByRef FSideWaist As Point2d, ByRef LeftBot As Point2d)
        Dim Offset As Double

        Offset = 2.5
        'draw side waist seam
        Locate(FSideWaist, LeftBot, Offset, P0)
        dpP1.X = dpP0.X - Offset
        dpP1.Y = FSideWaist.Y
        ' The band edge leaves FSideWaist at twice DartAngle from the direction toward LeftBot,
        ' with length Offset. P1 is its end.
        DartAngle = CalcAngle(FSideWaist, P0, dpP1)
        LinePt(FSideWaist, P0, Offset, DartAngle * 2, P1)
        AddLineBP(FSideWaist, P1)

        'draw center front seam
        Locate(CfWaistPt, RightBot, Offset, P0)
        dpP1.X = dpP0.X - Offset
        dpP1.Y = CfWaistPt.Y
        DartAngle = CalcAngle(CfWaistPt, P0, dpP1)
        LinePt(CfWaistPt, P0, Offset, DartAngle * 2, P2)
        AddLineBP(CfWaistPt, P2)

        AddLineBP(P1, P2)

        'darts
        LocateMid(RDart1, LDart1, P0)
        ' The dart apex DartPt1 is where the vertical through the dart's waist midpoint meets the
        ' band top P1–P2. Both dart legs and a centre line starting LFDartLength below CfWaistPt
        ' all end there.
        dpP0.X = P0.X
        dpP0.Y = CfWaistPt.Y - udtSetting.LFDartLength
        dpP1.X = P0.X
        dpP1.Y = CfWaistPt.Y + udtSetting.LFDartLength
        FindInt(P1, P2, P0, dpP0, DartPt1)

        DrawDartLeg(RDart1, DartPt1)
        DrawDartLeg(LDart1, DartPt1)
        dpP0.X = DartPt1.X
        dpP0.Y = CfWaistPt.Y - udtSetting.LFDartLength
        DrawDartLeg(dpP0, DartPt1)
    End Sub

    ''' <summary>
    ''' This is the back counterpart: LeftTop is the side waist and RightTop the centre back waist.
    ''' The dart levels come from the module-level CbWaistPt and LBDartLength, not from a parameter.
    ''' </summary>
    Friend Sub DrawPantsBackHighWaist(ByRef RDart1 As Point2d, ByRef LDart1 As Point2d, ByRef RightTop As Point2d, ByRef RightBot As Point2d, ByRef LeftTop As Point2d, ByRef LeftBot As Point2d)
        Dim Offset As Double

        Offset = 2.5
        'draw side waist seam
        Locate(LeftTop, LeftBot, Offset, P0)
        dpP1.X = dpP0.X - Offset
        dpP1.Y = LeftTop.Y
        DartAngle = CalcAngle(LeftTop, P0, dpP1)
        LinePt(LeftTop, P0, Offset, DartAngle * 2, P1)
        AddLineBP(LeftTop, P1)

        'draw center back seam
        Locate(RightTop, RightBot, Offset, P0)
        dpP1.X = dpP0.X - Offset
        dpP1.Y = RightTop.Y
        DartAngle = CalcAngle(RightTop, P0, dpP1)
        LinePt(RightTop, P0, Offset, DartAngle * 2, P2)
        AddLineBP(RightTop, P2)

        AddLineBP(P1, P2)

        'darts
        LocateMid(RDart1, LDart1, P0)
        dpP0.X = P0.X
        dpP0.Y = CbWaistPt.Y - udtSetting.LBDartLength
        dpP1.X = P0.X
        dpP1.Y = CbWaistPt.Y + udtSetting.LBDartLength
        FindInt(P1, P2, P0, dpP0, DartPt1)

        DrawDartLeg(RDart1, DartPt1)
        DrawDartLeg(LDart1, DartPt1)
        dpP0.X = DartPt1.X
        dpP0.Y = CbWaistPt.Y - udtSetting.LBDartLength
        DrawDartLeg(dpP0, DartPt1)
    End Sub

End Module
