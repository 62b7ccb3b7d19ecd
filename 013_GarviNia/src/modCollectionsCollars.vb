Option Strict Off
Option Explicit On

Imports System.Math

Module modCollectionsCollars
    ''' <summary>
    ''' Scratch geometry shared by every routine in this module. The values only mean something
    ''' inside the routine that last set them, so a routine must assign a field before it reads it.
    ''' </summary>
    Dim dpP0, dpP1, dpP2 As modStructures.Point2d
    Dim CbStylePt, CbNeckPt, CfNeckPt, CfStylePt As modStructures.Point2d
    Dim BackNeck As Double
    Dim ShldNeckPt As modStructures.Point2d
    Dim Depth, Ff, Cb, Fb As Double
    Dim LegLength As Double
    Dim dAngle As Double
    Dim P0, P1, P2, P3 As modStructures.Point2d
    Dim FAngle, BAngle, YOffset, FExtension, BExtension As Double
    Dim NeckPt As modStructures.Point2d, ShoulderPt As modStructures.Point2d
    Dim CfHem, CbHem As modStructures.Point2d
    Dim bReturnVal As Boolean

    Friend Sub VeeJabotCollar()
        gActiveCAD.SetLayer(-1, 116)
        gActiveCAD.SetColor(-1, colUCollar)
        GetExtensions(FExtension, BExtension)
        ' For front neckline style 29 the front extension is dropped, so the front neck line is
        ' intersected with x = 0 starting from the centre-front line itself.
        If udtStyle.FNeckline = 29 Then FExtension = 0
        '"Calculate Collar points
        '"points for neckline
        Ff = udtMeas.Cf + 2.75
        Depth = udtMeas.Cf / 3 * 2
        ' This reduces to Depth + 0.375 + udtMeas.Cb / 2. Only Fb - Cb is used below, so Depth and
        ' the Cb measurement cancel out of YOffset.
        Cb = (Depth + 1) - udtMeas.Cb / 2 + udtMeas.Cb - 0.625
        Fb = Cb + 1 + udtSetting.BNeckDepth
        ' This reduces to 1.75 - udtSetting.BNeckDepth and does not depend on body measurements.
        ' For example, BNeckDepth 0.5 gives YOffset 1.25.
        YOffset = Ff - udtMeas.Cf - (Fb - Cb)
        BackNeck = gdBodyWidth - Abs(gdpBNeckPt.X)

        '"Top of Back Shoulder point
        ShldNeckPt.X = gdpFNeckPt.X
        ' Ff - udtMeas.Cf is always 2.75, so the shoulder-neck point sits 2.75 above the collar
        ' width.
        ShldNeckPt.Y = udtSetting.CollarWidth + (Ff - udtMeas.Cf)

        '"Back Neck
        '"CF Collar Hem
        dpP0.X = FExtension
        dpP0.Y = udtMeas.Cf - udtSetting.FNeckDepth
        P0.X = 0
        P0.Y = 0
        P1.X = 0
        P1.Y = 1
        ' P0 to P1 is the vertical line x = 0, so CfNeckPt is where the front neck line meets
        ' centre front.
        FindInt(dpP0, gdpFNeckPt, P0, P1, CfNeckPt)
        LegLength = LINELENGTH(CfNeckPt, dpP0)
        dpP1.X = 0
        dpP1.Y = udtSetting.CollarWidth - udtSetting.FNeckDepth
        Locate(dpP1, ShldNeckPt, LegLength, CfNeckPt)
        '"CB Collar Hem
        '"Get Front Neck Angle
        dpP0.X = gdpFNeckPt.X - 2
        dpP0.Y = gdpFNeckPt.Y
        ' Each reference point lies 2 units along the horizontal from its neck point (left at the
        ' front, right at the back). FAngle and BAngle therefore measure the shoulder line against
        ' the horizontal at each neck point.
        FAngle = CalcAngle(gdpFNeckPt, dpP0, gdpFShldPt)
        dpP0.X = gdpBNeckPt.X + 2
        dpP0.Y = gdpBNeckPt.Y
        dpP1.X = gdpBNeckPt.X
        dpP1.Y = gdpBNeckPt.Y
        BAngle = CalcAngle(dpP1, gdpBShldPt, dpP0)
        Dim dAng As Double
        ' The turn applied to the back neck points is a half turn plus both shoulder angles. This
        ' keeps the back collar edge continuous with the front across the shoulder seam.
        dAngle = DEG2RAD(180) + Abs(FAngle) + Abs(BAngle) + dAng
        '"DRAWING

        '"************************************************************************************************
        '" FRONT COLLAR
        '"************************************************************************************************


        '"Front Top of Shoulder Point to Front Neck Point
        AddLineBP(ShldNeckPt, CfNeckPt)

        '"Add # of copies to xdata so text can act like 2 - segment item in auto marker
        bReturnVal = gActiveCAD.Last(glEHandle0)
        ' The copy count is written only when the last entity handle was obtained.
        If bReturnVal = True Then SetNumCopiesXData(glEHandle0, 3)

        '"Mark to match
        FilledRectangleMarking(ShldNeckPt)
        Locate(CfNeckPt, ShldNeckPt, udtSetting.CollarWidth, P0)
        ' CfStylePt is the outer collar edge, one collar width from CfNeckPt, set off at gdRAngle.
        LinePt(CfNeckPt, P0, udtSetting.CollarWidth, gdRAngle, CfStylePt)

        '"Center Front Marking
        Dim CF1 As New Point2d
        CF1.X = CfNeckPt.X
        CF1.Y = CfNeckPt.Y - udtMeas.Cf / 2
        dpP0.X = CF1.X - 0.25
        dpP0.Y = CF1.Y
        Dim CF2 As New Point2d
        Locate(CfStylePt, CfNeckPt, -(udtMeas.Cf / 4), CF2)
        ' The centre-front end is angled by -15 degrees, and the arc below rounds it into the CF
        ' line.
        LinePt(CfStylePt, CF2, udtMeas.Cf / 4, DEG2RAD(-15), CF2)
        DrawCF(CfNeckPt, CF1)
        DrawDiamondMarking(CfNeckPt)
        AddLineBP(CfStylePt, CF2)
        AddArcBP(CF1, dpP0, CF2)
        ' Seam markings go at both ends of the CF line, and only when a seam allowance is set.
        If udtSetting.SeamAll > 0 Then DrawVerticalCenterSeams(CF1, udtSetting.SeamAll, False)
        If udtSetting.SeamAll > 0 Then DrawVerticalCenterSeams(CfNeckPt, udtSetting.SeamAll, True, 1.5)

        '"************************************************************************************************
        '" Back collar Calculations
        '"************************************************************************************************
        '"Back Neck two-piece
        '"point between top of back neck point and (dpFShldPt.y - udtMeas.Cf)
        dpP0.X = gdpFNeckPt.X - BackNeck
        dpP0.Y = udtSetting.CollarWidth + YOffset
        LegLength = LINELENGTH(ShldNeckPt, dpP0)
        ' CbNeckPt keeps its distance from ShldNeckPt but is rotated by dAngle, which swings the
        ' back neck around the shoulder.
        LinePt(ShldNeckPt, dpP0, LegLength, dAngle, CbNeckPt)
        ' The 0.5 shift gives a third, distinct point so the back neck can be drawn as an arc.
        dpP1.X = gdpFNeckPt.X - BackNeck + 0.5
        dpP1.Y = udtSetting.CollarWidth + YOffset
        LegLength = LINELENGTH(ShldNeckPt, dpP1)
        '"Extend the angle
        LinePt(ShldNeckPt, dpP1, LegLength, dAngle, dpP1)
        AddArcBP(CbNeckPt, dpP1, ShldNeckPt)

        '"CF Collar Hem
        '"Center Front Marking
        '"CB Collar Hem
        '"Find the midpoint of top line of collar at fanglebphshldpt and find point on that angle udtsetting.collarwidth
        LocatePtArc(CbNeckPt, dpP1, ShldNeckPt, 0.25, P0)
        LocatePtArc(ShldNeckPt, dpP1, CbNeckPt, 0.25, P0)
        '"get new X coord
        LinePt(P0, CbNeckPt, 0.25, gdRAngle, P2)
        '"get new Y coord
        Locate(P0, P2, udtSetting.CollarWidth, P2)
        P2.X = P2.X - 0.1

        '"Because the neckline may be adjusted to accomodate plackets and fly,
        '"find the angle between the neckline and front shoulder
        dpP1.X = gdpFNeckPt.X - BackNeck
        dpP1.Y = 0 + YOffset
        LegLength = LINELENGTH(ShldNeckPt, dpP1)
        ' CbStylePt is rotated like CbNeckPt but starts from YOffset rather than CollarWidth +
        ' YOffset. The CB line between them spans the collar width.
        LinePt(ShldNeckPt, dpP1, LegLength, dAngle, CbStylePt)
        AddLineBP(CbNeckPt, CbStylePt)

        '"COLLAR -----------------------------
        '"Collar - just a rectangle - compose collar from the collar stand top
        '"point back to the front neck point

        Locate(ShldNeckPt, CfNeckPt, udtSetting.CollarWidth, P3)
        LinePt(ShldNeckPt, P3, udtSetting.CollarWidth, -gdRAngle, P3)
        AddArcBP(P3, P2, CbStylePt)
        AddLineBP(P3, CfStylePt)
        'Text
        dpP0.X = P3.X + 1.5
        dpP0.Y = udtSetting.CollarWidth
        gsPieceName = udtStyleText.CollarStyle & " Collar"
        DrawText(dpP0, 116)
        If udtSetting.SeamAll > 0 Then AddSeams(116, colUCollar, True)
    End Sub

    Friend Sub FlatJabotCollar()
        gActiveCAD.SetLayer(-1, 116)
        gActiveCAD.SetColor(-1, colUCollar)
        '"points for neckline
        Ff = udtMeas.Cf + 2.75
        Depth = udtMeas.Cf / 3 * 2
        Cb = (Depth + 1) - udtMeas.Cb / 2 + udtMeas.Cb - 0.625
        Fb = Cb + 1 + udtSetting.BNeckDepth
        YOffset = Ff - udtMeas.Cf - (Fb - Cb)
        BackNeck = gdBodyWidth - Abs(gdpBNeckPt.X)
        '"Top of Back Shoulder point
        ShldNeckPt.X = gdpFNeckPt.X
        ShldNeckPt.Y = udtSetting.CollarWidth + (Ff - udtMeas.Cf)
        '"Back Neck
        '"CF Collar Hem
        '"CB Collar Hem
        '"Get Front Neck Angle
        dpP0.X = gdpFNeckPt.X - 2
        dpP0.Y = gdpFNeckPt.Y
        FAngle = CalcAngle(gdpFNeckPt, dpP0, gdpFShldPt)
        dpP0.X = gdpBNeckPt.X + 2
        dpP0.Y = gdpBNeckPt.Y
        dpP1.X = gdpBNeckPt.X
        dpP1.Y = gdpBNeckPt.Y
        BAngle = CalcAngle(dpP1, gdpBShldPt, dpP0)
        Dim dAng As Double
        dAngle = DEG2RAD(180) + Abs(FAngle) + Abs(BAngle) + dAng
        '"DRAWING
        '"************************************************************************************************
        '" Back collar Calculations
        '"************************************************************************************************
        '"Back Neck two-piece
        '"point between top of back neck point and (dpFShldPt.y - udtMeas.Cf)
        Dim cf As New Point2d
        cf.X = 0
        ' cf starts on x = 0 at the collar's centre-front height, then is moved along the neck arc
        ' by the full neck length, front plus back.
        cf.Y = udtSetting.CollarWidth - udtSetting.FNeckDepth
        dpP0.X = gdpFNeckPt.X - BackNeck
        dpP0.Y = udtSetting.CollarWidth + YOffset
        LegLength = LINELENGTH(ShldNeckPt, dpP0)
        LinePt(ShldNeckPt, dpP0, LegLength, dAngle, CbNeckPt)
        LocatePtArc(CbNeckPt, ShldNeckPt, cf, gdFNeckLength + gdBNeckLength, cf)
        AddArcBP(CbNeckPt, ShldNeckPt, cf)

        '"Add # of copies to xdata so text can act like 2 - segment item in auto marker
        bReturnVal = gActiveCAD.Last(glEHandle0)
        If bReturnVal = True Then SetNumCopiesXData(glEHandle0, 3)

        'Center Front Marking
        FilledRectangleMarking(ShldNeckPt)
        'Do Not Add this to the length of the Collar Width, because I will not cut this until after transfer
        CfStylePt.X = cf.X - 1
        ' CollarWidth cancels, so this is -FNeckDepth. For example, FNeckDepth 1 puts the style
        ' point at y = -1, one unit left of cf.
        CfStylePt.Y = udtSetting.CollarWidth - udtSetting.FNeckDepth - udtSetting.CollarWidth

        Dim t1, t2 As New Point2d
        t2.X = cf.X
        t2.Y = cf.Y - udtMeas.Cf / 2
        dpP0.X = t2.X - 0.25
        dpP0.Y = t2.Y
        Locate(CfStylePt, cf, -(udtMeas.Cf / 4), t1)
        LinePt(CfStylePt, t1, udtMeas.Cf / 4, DEG2RAD(-15), t1)
        DrawCF(cf, t2)
        DrawDiamondMarking(cf)
        AddLineBP(CfStylePt, t1)
        AddArcBP(t2, dpP0, t1)
        dpP1.X = gdpFNeckPt.X - BackNeck + 0.5
        dpP1.Y = udtSetting.CollarWidth + YOffset
        LegLength = LINELENGTH(ShldNeckPt, dpP1)
        '"Extend the angle
        LinePt(ShldNeckPt, dpP1, LegLength, dAngle, dpP1)
        '"Find the midpoint of top line of collar at fanglebphshldpt and find point on that angle udtsetting.collarwidth
        LocatePtArc(ShldNeckPt, dpP1, CbNeckPt, 0.25, P0)
        '"get new X coord
        LinePt(ShldNeckPt, P0, 0.25, gdRAngle, P0)
        '"get new Y coord
        Locate(ShldNeckPt, P0, udtSetting.CollarWidth, P0)
        '"Because the neckline may be adjusted to accomodate plackets and fly,
        '"find the angle between the neckline and front shoulder
        dpP1.X = gdpFNeckPt.X - BackNeck
        dpP1.Y = YOffset
        LegLength = LINELENGTH(ShldNeckPt, dpP1)
        LinePt(ShldNeckPt, dpP1, LegLength, dAngle, CbStylePt)
        AddLineBP(CbNeckPt, CbStylePt)
        dpP1.X = cf.X - 1
        dpP1.Y = udtSetting.CollarWidth - udtSetting.FNeckDepth - udtSetting.CollarWidth
        AddArcBP(dpP1, P0, CbStylePt)
        dpP0.X = P0.X + 1.5
        dpP0.Y = udtSetting.CollarWidth
        gsPieceName = udtStyleText.CollarStyle & " Collar"
        DrawText(dpP0, 116)
        If udtSetting.SeamAll > 0 Then AddSeams(116, colUCollar, True)
        ' CB and hem seam markings are only drawn when a seam allowance exists.
        If udtSetting.SeamAll > 0 Then DrawVerticalCenterSeams(cf, udtSetting.SeamAll)
        If udtSetting.SeamAll > 0 Then DrawVerticalCenterSeams(t2, udtSetting.SeamAll, False)
    End Sub

    Friend Sub VeeTiesCollar()
        Dim dAng, TieLen As Double
        Dim A1 As New Point2d, B1 As New Point2d
        Dim Pt As New Point2d
        ' TieLen is used only to place the tie end, so changing it lengthens the tie without
        ' moving the collar body.
        TieLen = 15
        gActiveCAD.SetLayer(-1, 116)
        gActiveCAD.SetColor(-1, colUCollar)
        GetExtensions(FExtension, BExtension)
        If udtStyle.FNeckline = 29 Then FExtension = 0
        '"Calculate Collar points
        '"points for neckline
        Ff = udtMeas.Cf + 2.75
        Depth = udtMeas.Cf / 3 * 2
        Cb = (Depth + 1) - udtMeas.Cb / 2 + udtMeas.Cb - 0.625
        Fb = Cb + 1 + udtSetting.BNeckDepth
        YOffset = Ff - udtMeas.Cf - (Fb - Cb)
        BackNeck = gdBodyWidth - Abs(gdpBNeckPt.X)
        '"Top of Back Shoulder point
        ShldNeckPt.X = gdpFNeckPt.X
        ShldNeckPt.Y = udtSetting.CollarWidth + (Ff - udtMeas.Cf)

        '"Back Neck
        '"CF Collar Hem
        dpP0.X = FExtension
        dpP0.Y = udtMeas.Cf - udtSetting.FNeckDepth
        P0.X = 0
        P0.Y = 0
        P1.X = 0
        P1.Y = 1
        FindInt(dpP0, gdpFNeckPt, P0, P1, CfNeckPt)
        LegLength = LINELENGTH(CfNeckPt, dpP0)
        dpP1.X = 0
        dpP1.Y = udtSetting.CollarWidth - udtSetting.FNeckDepth
        Locate(dpP1, ShldNeckPt, LegLength, CfNeckPt)

        '"CB Collar Hem
        '"Get Front Neck Angle
        dpP0.X = gdpFNeckPt.X - 2
        dpP0.Y = gdpFNeckPt.Y
        FAngle = CalcAngle(gdpFNeckPt, dpP0, gdpFShldPt)
        dpP0.X = gdpBNeckPt.X + 2
        dpP0.Y = gdpBNeckPt.Y
        dpP1.X = gdpBNeckPt.X
        dpP1.Y = gdpBNeckPt.Y
        BAngle = CalcAngle(dpP1, gdpBShldPt, dpP0)
        dAngle = DEG2RAD(180) + Abs(FAngle) + Abs(BAngle) + dAng


        '" FRONT COLLAR
        '" Front Top of Shoulder Point to Front Neck Point
        AddLineBP(ShldNeckPt, CfNeckPt)
        DrawDiamondMarking(CfNeckPt)

        '"Add # of copies to xdata so text can act like 2 - segment item in auto marker
        bReturnVal = gActiveCAD.Last(glEHandle0)
        If bReturnVal = True Then SetNumCopiesXData(glEHandle0, 3)

        '"Mark to match
        FilledRectangleMarking(ShldNeckPt)

        Locate(CfNeckPt, ShldNeckPt, udtSetting.CollarWidth, P0)
        LinePt(CfNeckPt, P0, udtSetting.CollarWidth, gdRAngle, CfStylePt)


        ' Pt is measured from CfNeckPt along the CfNeckPt–ShldNeckPt line, using the negated tie
        ' length.
        Locate(CfNeckPt, ShldNeckPt, -TieLen, Pt)
        '"endpoint extension of pt
        Locate(Pt, CfNeckPt, udtSetting.CollarWidth, A1)
        ' B1 is one collar width from Pt, mirroring how CfStylePt was set from CfNeckPt, so the
        ' tie keeps the collar width.
        LinePt(Pt, A1, udtSetting.CollarWidth, gdRAngle, B1)
        AddLineBP(CfNeckPt, Pt)
        AddLineBP(CfStylePt, B1)
        AddLineBP(Pt, B1)

        dpP0.X = gdpFNeckPt.X - BackNeck
        dpP0.Y = udtSetting.CollarWidth + YOffset
        LegLength = LINELENGTH(ShldNeckPt, dpP0)
        LinePt(ShldNeckPt, dpP0, LegLength, dAngle, CbNeckPt)
        dpP1.X = gdpFNeckPt.X - BackNeck + 0.5
        dpP1.Y = udtSetting.CollarWidth + YOffset
        LegLength = LINELENGTH(ShldNeckPt, dpP1)
        '"Extend the angle
        LinePt(ShldNeckPt, dpP1, LegLength, dAngle, dpP1)
        AddArcBP(CbNeckPt, dpP1, ShldNeckPt)

        '"CF Collar Hem
        '"Center Front Marking
        '"CB Collar Hem
        '"Find the midpoint of top line of collar at fanglebphshldpt and find point on that angle udtsetting.collarwidth
        LocatePtArc(CbNeckPt, dpP1, ShldNeckPt, 0.25, P0)
        LocatePtArc(ShldNeckPt, dpP1, CbNeckPt, 0.25, P0)
        '"get new X coord
        LinePt(P0, CbNeckPt, 0.25, gdRAngle, P2)
        '"get new Y coord
        Locate(P0, P2, udtSetting.CollarWidth, P2)
        P2.X = P2.X - 0.1

        '"Because the neckline may be adjusted to accomodate plackets and fly,
        '"find the angle between the neckline and front shoulder
        dpP1.X = gdpFNeckPt.X - BackNeck
        dpP1.Y = 0 + YOffset
        LegLength = LINELENGTH(ShldNeckPt, dpP1)
        LinePt(ShldNeckPt, dpP1, LegLength, dAngle, CbStylePt)
        AddLineBP(CbNeckPt, CbStylePt)

        '"COLLAR -----------------------------
        '"Collar - just a rectangle - compose collar from the collar stand top
        '" point back to the front neck point
        Locate(ShldNeckPt, CfNeckPt, udtSetting.CollarWidth, P3)
        LinePt(ShldNeckPt, P3, udtSetting.CollarWidth, -gdRAngle, P3)
        AddArcBP(P3, P2, CbStylePt)
        AddLineBP(P3, CfStylePt)
        'Text
        dpP0.X = P3.X + udtSetting.CollarWidth
        dpP0.Y = udtSetting.CollarWidth
        gsPieceName = udtStyleText.CollarStyle & " Collar"
        DrawText(dpP0, 116)
        If udtSetting.SeamAll > 0 Then AddSeams(116, colUCollar, True)
    End Sub
    Friend Sub FlatTieCollar()
        Dim dAng, TieLen As Double
        ' This is a shorter tie than VeeTiesCollar's 15.
        TieLen = 6
        gActiveCAD.SetLayer(-1, 116)
        gActiveCAD.SetColor(-1, colUCollar)

        '"points for neckline
        Ff = udtMeas.Cf + 2.75
        Depth = udtMeas.Cf / 3 * 2
        Cb = (Depth + 1) - udtMeas.Cb / 2 + udtMeas.Cb - 0.625
        Fb = Cb + 1 + udtSetting.BNeckDepth
        YOffset = Ff - udtMeas.Cf - (Fb - Cb)
        BackNeck = gdBodyWidth - Abs(gdpBNeckPt.X)
        '"Top of Back Shoulder point
        ShldNeckPt.X = gdpFNeckPt.X
        ShldNeckPt.Y = udtSetting.CollarWidth + (Ff - udtMeas.Cf)
        '"Back Neck
        '"CF Collar Hem
        '"CB Collar Hem
        '"Get Front Neck Angle
        dpP0.X = gdpFNeckPt.X - 2
        dpP0.Y = gdpFNeckPt.Y
        FAngle = CalcAngle(gdpFNeckPt, dpP0, gdpFShldPt)
        dpP0.X = gdpBNeckPt.X + 2
        dpP0.Y = gdpBNeckPt.Y
        dpP1.X = gdpBNeckPt.X
        dpP1.Y = gdpBNeckPt.Y
        BAngle = CalcAngle(dpP1, gdpBShldPt, dpP0)
        dAngle = DEG2RAD(180) + Abs(FAngle) + Abs(BAngle) + dAng

        Dim cf As New Point2d
        cf.X = 0
        cf.Y = udtSetting.CollarWidth - udtSetting.FNeckDepth
        dpP0.X = gdpFNeckPt.X - BackNeck
        dpP0.Y = udtSetting.CollarWidth + YOffset
        LegLength = LINELENGTH(ShldNeckPt, dpP0)
        LinePt(ShldNeckPt, dpP0, LegLength, dAngle, CbNeckPt)
        LocatePtArc(CbNeckPt, ShldNeckPt, cf, gdFNeckLength + gdBNeckLength, cf)
        AddArcBP(CbNeckPt, ShldNeckPt, cf)
        DrawDiamondMarking(cf)

        '"Add # of copies to xdata so text can act like 2 - segment item in auto marker
        bReturnVal = gActiveCAD.Last(glEHandle0)
        If bReturnVal = True Then SetNumCopiesXData(glEHandle0, 3)
        '"Mark to match
        FilledRectangleMarking(ShldNeckPt)

        'Do Not Add this to the length of the Collar Width, because I will not cut this until after transfer
        CfStylePt.X = cf.X - 1
        CfStylePt.Y = udtSetting.CollarWidth - udtSetting.FNeckDepth - udtSetting.CollarWidth


        dpP1.X = gdpFNeckPt.X - BackNeck + 0.5
        dpP1.Y = udtSetting.CollarWidth + YOffset
        LegLength = LINELENGTH(ShldNeckPt, dpP1)
        '"Extend the angle
        LinePt(ShldNeckPt, dpP1, LegLength, dAngle, dpP1)
        '"Find the midpoint of top line of collar at fanglebphshldpt and find point on that angle udtsetting.collarwidth
        LocatePtArc(ShldNeckPt, dpP1, CbNeckPt, 0.25, P0)
        '"get new X coord
        LinePt(ShldNeckPt, P0, 0.25, gdRAngle, P0)
        '"get new Y coord
        Locate(ShldNeckPt, P0, udtSetting.CollarWidth, P0)

        '"Because the neckline may be adjusted to accomodate plackets and fly,
        '"find the angle between the neckline and front shoulder
        dpP1.X = gdpFNeckPt.X - BackNeck
        dpP1.Y = YOffset
        LegLength = LINELENGTH(ShldNeckPt, dpP1)
        LinePt(ShldNeckPt, dpP1, LegLength, dAngle, CbStylePt)
        AddLineBP(CbNeckPt, CbStylePt)

        dpP1.X = cf.X - 1
        dpP1.Y = udtSetting.CollarWidth - udtSetting.FNeckDepth - udtSetting.CollarWidth
        AddArcBP(dpP1, P0, CbStylePt)

        '"COLLAR -----------------------------
        '"Collar - just a rectangle - compose collar from the collar stand top
        '" point back to the front neck point
        Dim QR As New Point2d, QS As New Point2d
        ' The tie end is measured from cf, the arc-located centre front, rather than from a front
        ' neck intersection.
        Locate(cf, ShldNeckPt, -TieLen, QS)
        '"endpoint extension of pt
        Locate(QS, cf, udtSetting.CollarWidth, QR)
        LinePt(QS, QR, udtSetting.CollarWidth, gdRAngle, QR)
        AddLineBP(cf, QS)
        AddLineBP(CfStylePt, QR)
        AddLineBP(QS, QR)

        'Text
        dpP0.X = P0.X + 1.5
        dpP0.Y = udtSetting.CollarWidth
        gsPieceName = udtStyleText.CollarStyle & " Collar"
        DrawText(dpP0, 116)
        If udtSetting.SeamAll > 0 Then AddSeams(116, colUCollar, True)
    End Sub
    Friend Sub CapeCollar()
        Try
            Dim CapeCbNeckPt, CapeCfHem, P0 As New Point2d
            gActiveCAD.SetLayer(-1, 116)
            gActiveCAD.SetColor(-1, colUCollar)
            '  Collar Calculations
            GetCfNeckPoint(CfNeckPt)
            ' Cape and bertha hems sit 2 above the two-thirds Cf depth used by the jabot collars.
            Depth = udtMeas.Cf / 3 * 2 - 2
            Dim HBWidth As Double, HFWidth As Double
            ' Back half-width is a quarter of chest plus ease, plus 0.5, and the front is 1.25
            ' times that. For example, chest 36 with ease 4 gives 10.5 back and 13.125 front.
            HBWidth = (udtMeas.ChestCir + udtSetting.ChestEase) / 4 + 0.5
            HFWidth = HBWidth + (HBWidth / 4)
            Dim Depth1 As Double
            Depth1 = Depth
            CapeCfHem = New Point2d() With {.X = -HFWidth, .Y = Depth}
            ' The back neck end is placed from the body width less the front width (less 0.5), so
            ' front and back together span the body width.
            CapeCbNeckPt = New Point2d() With {.X = -(gdBodyWidth - (HFWidth - 0.5)), .Y = Depth}
            P0.X = 0
            P0.Y = Depth1
            '================================================================

            '  FRONT PATTERN
            DrawNecklineFront(0, Depth1, 0, 116, colUCollar)
            Dim shldTop As New Point2d, ShldTop2 As New Point2d
            shldTop.X = gdpFNeckPt.X
            shldTop.Y = gdpFNeckPt.Y
            ShldTop2.X = gdpFShldPt.X
            ' Raising the shoulder end by 0.5 must be matched on the back piece, which is done
            ' after the back shoulder is cut to length.
            ShldTop2.Y = gdpFShldPt.Y + 0.5
            AddLineBP(shldTop, ShldTop2)

            '  PUT LENGTH OF FRONT SHOULDER LINE INTO THE GLOBAL VARIABLE
            gdFShLth = LINELENGTH(shldTop, ShldTop2)
            dpP0.X = CapeCfHem.X
            dpP0.Y = CapeCfHem.Y + 0.25
            AddArcBP(ShldTop2, dpP0, CapeCfHem)

            dpP0.X = -udtSetting.DartPtHorz
            dpP0.Y = Depth - 4
            AddLineBP(P0, dpP0)
            AddLineBP(dpP0, CapeCfHem)

            dpP0.X = -3
            dpP0.Y = Depth + 3
            gsPieceName = "Cape Collar Front"
            DrawText(dpP0, 116)

            '   BACK PATTERN
            '   BACK NECKLINE
            '   points for neckline
            DrawNecklineBack(Depth1, 117, colLCollar)

            ' The back outline is drawn after switching the current layer to 117, the layer later
            ' passed to AddSeams and SeparatePieces for the back piece.
            gActiveCAD.SetLayer(-1, 117)
            gActiveCAD.SetColor(-1, colLCollar)

            Dim shldTop3 As New Point2d, ShldTop4 As New Point2d
            shldTop3.X = gdpBNeckPt.X
            shldTop3.Y = gdpBNeckPt.Y
            ShldTop4.X = gdpBShldPt.X
            ShldTop4.Y = gdpBShldPt.Y

            ' The back shoulder is set to the front shoulder length so the two shoulder seams
            ' match.
            Locate(shldTop3, ShldTop4, gdFShLth, ShldTop4)
            ShldTop4.Y = ShldTop4.Y + 0.5

            AddLineBP(shldTop3, ShldTop4)
            dpP0.X = CapeCbNeckPt.X
            dpP0.Y = CapeCbNeckPt.Y + 0.25
            AddArcBP(ShldTop4, dpP0, CapeCbNeckPt)

            Dim BackHem As New Point2d
            BackHem.X = -gdBodyWidth
            BackHem.Y = Depth1
            AddLineBP(CapeCbNeckPt, BackHem)

            ' Seams are added only after both outlines are complete.
            If udtSetting.SeamAll > 0 Then AddSeams(116, colUCollar, True)
            If udtSetting.SeamAll > 0 Then AddSeams(117, colLCollar, True)

            dpP0.X = -(gdBodyWidth - 2)
            dpP0.Y = Depth + 3
            gsPieceName = "Cape Collar Back"
            DrawText(dpP0, 117)
            dpP0.X = -HBWidth
            dpP0.Y = 0
            ' The back piece is separated using a horizontal offset of one back half-width.
            SeparatePieces(117, dpP0)
        Catch ex As Exception
            Dim strProc As String
            strProc = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(strProc, ex)
        End Try
    End Sub
    Friend Sub BerthaCollar()
        Try
            gActiveCAD.SetLayer(-1, 116)
            gActiveCAD.SetColor(-1, colUCollar)
            '  Collar Calculations
            GetCfNeckPoint(CfNeckPt)
            GetCbNeckPoint(CbNeckPt)
            Depth = udtMeas.Cf / 3 * 2 - 2
            Dim BHem As Double

            BHem = Depth
            CfHem.X = -1
            CfHem.Y = BHem

            '  FRONT PATTERN
            DrawFrontNeckline(0, 0, BHem, 116, colUCollar)
            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y
            ShoulderPt.X = gdpFShldPt.X
            ShoulderPt.Y = gdpFShldPt.Y + 0.5
            AddLineBP(CfNeckPt, CfHem)
            AddLineBP(NeckPt, ShoulderPt)
            '  PUT LENGTH OF FRONT SHOULDER LINE INTO THE GLOBAL VARIABLE
            gdFShLth = LINELENGTH(NeckPt, ShoulderPt)
            dpP0.X = CfHem.X - 0.25
            dpP0.Y = CfHem.Y
            AddArcBP(ShoulderPt, dpP0, CfHem)

            dpP0.X = -3
            dpP0.Y = Depth + 3
            gsPieceName = "Cape Collar Front"
            DrawText(dpP0, 116)

            '   BACK PATTERN
            '   BACK NECKLINE
            '   points for neckline
            DrawBackNeckline(BHem, 117, colLCollar)

            gActiveCAD.SetLayer(-1, 117)
            gActiveCAD.SetColor(-1, colLCollar)

            NeckPt.X = gdpBNeckPt.X
            NeckPt.Y = gdpBNeckPt.Y
            ShoulderPt.X = gdpBShldPt.X
            ShoulderPt.Y = gdpBShldPt.Y
            CbHem.X = -gdBodyWidth
            CbHem.Y = BHem
            DrawCB(CbNeckPt, CbHem)
            ' As on the cape, the back shoulder takes the front length gdFShLth, so BerthaCollar
            ' must store it first.
            Locate(NeckPt, ShoulderPt, gdFShLth, ShoulderPt)

            ' This matches the 0.5 raise on the front shoulder end.
            ShoulderPt.Y = ShoulderPt.Y + 0.5

            AddLineBP(NeckPt, ShoulderPt)
            dpP0.X = CbHem.X + 0.25
            dpP0.Y = CbHem.Y
            AddArcBP(ShoulderPt, dpP0, CbHem)

            If udtSetting.SeamAll > 0 Then AddSeams(116, colUCollar, True)
            If udtSetting.SeamAll > 0 Then AddSeams(117, colLCollar, True)

            '  VERTICAL SEAM MARKINGS
            If udtSetting.SeamAll > 0 Then DrawVerticalCenterSeams(CbNeckPt, udtSetting.SeamAll)
            If udtSetting.SeamAll > 0 Then DrawVerticalCenterSeams(CbHem, udtSetting.SeamAll, False)

            '  MISCELLANEOUS TEXT NOTATIONS
            dpP0.X = -(gdBodyWidth - 2)
            dpP0.Y = Depth + 3
            gsPieceName = "Cape Collar Back"
            DrawText(dpP0, 117)
            dpP0.X = -6
            dpP0.Y = 0
            SeparatePieces(117, dpP0)
        Catch ex As Exception
            Dim strProc As String
            strProc = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(strProc, ex)
        End Try
    End Sub


    Friend Sub SideDrapeCollar()
        '  COMMENTS:    Draws two bow type collars 1.) The collar and 2.) The unseen Back bow cut
        gActiveCAD.SetLayer(-1, 116)
        gActiveCAD.SetColor(-1, colUCollar)

        Dim CollarDepth As Double
        Dim B1 As Double
        ' The local Integer Depth hides the module field, so this routine leaves the shared Depth
        ' untouched.
        Dim Depth As Integer
        Depth = 10
        ' Neck circumference divided by 2π is the neck radius, and 2 is added. For example,
        ' NeckCir 14 gives about 2.23 + 2 = 4.23.
        CollarDepth = udtMeas.NeckCir / 6.28318530717958 + 2
        CfNeckPt.X = 0
        CfNeckPt.Y = Depth
        dpP1.X = -0.25
        dpP1.Y = Depth
        ShldNeckPt.X = -(CollarDepth * 2)
        ShldNeckPt.Y = Depth + CollarDepth
        AddArcBP(CfNeckPt, dpP1, ShldNeckPt)
        '  CIRCLE MARKINGS AND LABEL
        CircleMarking(CfNeckPt)
        '  COLLAR WIDTH
        B1 = LENGTHOFARC(CfNeckPt, dpP1, ShldNeckPt)

        dpP0.X = ShldNeckPt.X + udtSetting.SeamAll
        dpP0.Y = ShldNeckPt.Y
        ' The CB line runs one seam allowance past the piece on each side.
        dpP1.X = -(CollarDepth * 2 + Depth * 1.5 + udtSetting.SeamAll)
        dpP1.Y = ShldNeckPt.Y
        DrawCB(dpP0, dpP1)

        '  BACK OF BOW COLLAR 1
        dpP0.X = -(CollarDepth * 2 + Depth * 1.5)
        dpP0.Y = ShldNeckPt.Y
        dpP1.X = -(CollarDepth * 2 + Depth * 1.5)
        dpP1.Y = ShldNeckPt.Y - 0.25
        dpP2.X = -(CollarDepth * 2 + Depth)
        dpP2.Y = 0
        AddArcBP(dpP0, dpP1, dpP2)
        dpP1.X = -(CollarDepth * 2 + Depth - 0.25)
        dpP1.Y = 0
        dpP2.X = -(CollarDepth * 2 + Depth)
        dpP2.Y = 0
        AddArcBP(CfNeckPt, dpP1, dpP2)
        dpP0.X = -5
        dpP0.Y = Depth - 3
        gsPieceName = udtStyleText.CollarStyle
        DrawText(dpP0, 116)

        '  Sketch up BACK OF BOW COLLAR DINKY COLLAR
        gActiveCAD.SetLayer(-1, 107)
        gActiveCAD.SetColor(-1, colUCBack)
        ' The bow piece is B1 + 15 long and 2 high. The circles at distance B1 on both long edges
        ' match the collar's neck arc length.
        dpP0.X = B1 + 15
        dpP0.Y = 0
        dpP1.X = B1 + 15
        dpP1.Y = 2
        AddLineBP(dpP0, dpP1)

        dpP0.X = 0
        dpP0.Y = -udtSetting.SeamAll
        dpP1.X = 0
        dpP1.Y = 2 + udtSetting.SeamAll
        DrawCB(dpP0, dpP1)

        dpP0.X = 0
        dpP0.Y = 2
        dpP1.X = B1 + 15
        dpP1.Y = 2
        AddLineBP(dpP0, dpP1)
        Locate(dpP0, dpP1, B1, P0)
        CircleMarking(P0)

        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = B1 + 15
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)
        Locate(dpP0, dpP1, B1, P0)
        CircleMarking(P0)

        '  Bow Collar LABEL
        dpP0.X = (B1 + 15) / 2
        dpP0.Y = 1
        gsPieceName = " Neck Bow"
        DrawText(dpP0, 107)
        If udtSetting.SeamAll > 0 Then AddSeams(116, colUCollar, True)
        If udtSetting.SeamAll > 0 Then AddSeams(107, colUCBack, True)

        dpP0.X = 5
        dpP0.Y = 0
        SeparatePieces(107, dpP0)
    End Sub
    Friend Sub WrappedTieEnd()

        gActiveCAD.SetLayer(-1, 117)
        gActiveCAD.SetColor(-1, colLCollar)

        Dim TieLen As Double
        TieLen = 25
        dpP0.X = 0
        dpP0.Y = udtSetting.CollarWidth
        dpP1.X = TieLen
        dpP1.Y = udtSetting.CollarWidth
        AddLineBP(dpP0, dpP1)
        dpP0.X = TieLen
        dpP0.Y = 0
        dpP1.X = TieLen
        dpP1.Y = udtSetting.CollarWidth
        AddLineBP(dpP0, dpP1)
        '  Mark over stitching
        dpP0.X = TieLen - 0.25
        ' The over-stitching mark sits just inside the far end, 0.5 below the top edge.
        dpP0.Y = udtSetting.CollarWidth - 0.5
        DrawCBText(dpP0)

        '  BOTTOM AND GRAIN
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = TieLen
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = udtSetting.CollarWidth
        AddLineBP(dpP0, dpP1)
        dpP0.X = TieLen / 2
        dpP0.Y = 0.5
        dpP1.X = dpP0.X
        ' The grainline is inset 0.5 top and bottom, so CollarWidth must exceed 1 for it to point
        ' upward.
        dpP1.Y = udtSetting.CollarWidth - 0.5
        DrawGrainline(dpP0, dpP1)
        dpP0.X = TieLen - 6
        dpP0.Y = udtSetting.CollarWidth - 0.5
        '  piece name
        gsPieceName = udtStyleText.CollarStyle & " Wrapped Tie End"
        DrawText(dpP0, 117)
        If udtSetting.SeamAll > 0 Then AddSeams(117, colLCollar)
        ' Only the separation offset depends on the collar style.
        Select Case udtStyle.CollarStyle
            Case 56 'Tuxedo  
                dpP0.X = -10
                dpP0.Y = -10
            Case Else
                dpP0.X = -10
                dpP0.Y = -7
        End Select
        SeparatePieces(117, dpP0)
    End Sub

    Friend Sub ShoulderTiesCollar()
        Try
            gActiveCAD.SetLayer(-1, 116)
            gActiveCAD.SetColor(-1, colUCollar)

            Dim CF, CbLen As Double
            ' This needs gdFShLth already set by an earlier routine. If it is zero, the piece
            ' collapses to a vertical line.
            CbLen = gdFShLth * 2
            CF = udtMeas.Cf + udtSetting.HipDepth

            dpP0.X = 0
            dpP0.Y = 0
            dpP1.X = CbLen
            dpP1.Y = 0
            AddLineBP(dpP0, dpP1)
            dpP0.X = 0
            dpP0.Y = 0
            dpP1.X = 0
            dpP1.Y = -CF
            AddLineBP(dpP0, dpP1)
            dpP0.X = CbLen
            dpP0.Y = 0
            dpP1.X = CbLen
            dpP1.Y = -CF
            AddLineBP(dpP0, dpP1)
            dpP0.X = 0
            dpP0.Y = -CF
            dpP1.X = CbLen / 2
            ' The point is half the width below the bottom edge. For example, gdFShLth 5 gives
            ' width 10, and the tip sits 5 below.
            dpP1.Y = -(CF + CbLen / 2)
            AddLineBP(dpP0, dpP1)
            dpP0.X = CbLen
            dpP0.Y = -CF
            AddLineBP(dpP0, dpP1)
            dpP0.X = 1
            dpP0.Y = -2
            gsPieceName = udtStyleText.CollarStyle
            DrawText(dpP0, 116)
            If udtSetting.SeamAll > 0 Then AddSeams(116, colUCollar, True)
        Catch ex As Exception
            Dim strProc As String
            strProc = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(strProc, ex)
        End Try
    End Sub

End Module
