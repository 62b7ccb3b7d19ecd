' Builds the front bodice dart geometry for a pattern-drafting program by passing points through
' the shared geometry helpers. DrawAsymmetricFrontDarts branches on giFBodySide: side 0 works from
' the side seam and writes XOffset and yOffset, while side 1 reads those offsets to shift the
' armscye point, so side 1 depends on values the caller carries over. CalcCowlUpperFrontDarts
' feeds each upper-front point, with DartPoint and SideDartAngle, into LinePt.
Imports System.Math

Module modDrawBodiceDarts
    ''' <summary>
    ''' Scratch distance reused by both subs, holding whichever length was computed last.
    ''' </summary>
    Private LegLength As Double

    Friend Sub DrawAsymmetricFrontDarts(ByRef XOffset As Double, ByRef yOffset As Double, ByRef SideDartAngle As Double, _
                                         ByRef LDartPoint As Point2d, ByRef RDartPoint As Point2d, ByRef ArmDepth As Point2d, _
                                         ByRef SideWaist As Point2d, ByRef SideTop As Point2d, ByRef SideBottom As Point2d, _
                                         ByRef ArmscyeTop As Point2d, ByRef ArmscyeBottom As Point2d, ByRef DartPt As Point2d)


        Dim DartMid As Point2d

        Dim Ang As Double

        Dim AsymTemp As Point2d
        Dim DartPtTemp As Point2d
        Dim asymptTemp As Point2d
        ' Only the values 0 and 1 are handled; any other value leaves every argument unchanged.
        Select Case giFBodySide
            Case 0
                LocateMid(SideTop, SideBottom, DartMid)
                Ang = CalcAngle(SideBottom, DartPt, SideWaist)

                LegLength = LINELENGTH(SideBottom, RDartPoint)
                ' The two LinePt calls use SideDartAngle and then -SideDartAngle, and asymptTemp
                ' is both input and output of the second call.
                LinePt(RDartPoint, SideBottom, LegLength, SideDartAngle, asymptTemp)
                LegLength = LINELENGTH(asymptTemp, LDartPoint)
                LinePt(LDartPoint, asymptTemp, LegLength, -SideDartAngle, asymptTemp)

                ' Abs makes both offsets non-negative, so DartPt always moves toward smaller X and
                ' Y. For example, with asymptTemp (3,5) and SideBottom (4,2), the offsets are 1
                ' and 3, and DartPt (10,10) becomes (9,7).
                XOffset = Abs(asymptTemp.X - SideBottom.X)
                yOffset = Abs(asymptTemp.Y - SideBottom.Y)

                DartPt.X = DartPt.X - XOffset
                DartPt.Y = DartPt.Y - yOffset

                LegLength = LINELENGTH(DartPt, SideBottom)
                ' The angle passed is pi minus Ang, the supplement of the angle from CalcAngle.
                LinePt(SideBottom, DartPt, LegLength, 3.14159265358979 - Ang, DartPtTemp)
                ' DartMid is both input and output, so FindInt overwrites the midpoint.
                FindInt(DartPt, DartMid, SideBottom, DartPtTemp, DartMid)

                Locate(DartPt, DartMid, udtSetting.UFDartLength, DartPt)

                AsymTemp.X = SideTop.X + 0.25
                AsymTemp.Y = SideTop.Y + 0.04
                AddArcBP(DartPt, AsymTemp, SideTop)
                AsymTemp.X = DartPt.X - 0.25
                AsymTemp.Y = DartPt.Y - 0.12
                AddArcBP(DartPt, AsymTemp, asymptTemp)


            Case 1
                ' Reads XOffset and yOffset without setting them first.
                ArmscyeBottom.X = ArmscyeBottom.X - XOffset
                ArmscyeBottom.Y = ArmscyeBottom.Y - yOffset

                LocateMid(ArmscyeTop, ArmscyeBottom, DartMid)
                Ang = CalcAngle(ArmscyeBottom, DartPt, ArmDepth)

                LegLength = LINELENGTH(DartPt, ArmscyeBottom)
                LinePt(ArmscyeBottom, DartPt, LegLength, 3.14159265358979 - Ang, DartPtTemp)

                FindInt(DartPt, DartMid, ArmscyeBottom, DartPtTemp, DartMid)

                Locate(DartPt, DartMid, udtSetting.UFDartLength, DartPt)

                AsymTemp.X = ArmscyeTop.X - 0.25
                AsymTemp.Y = ArmscyeTop.Y - 0.05
                AddArcBP(ArmscyeTop, AsymTemp, DartPt)

                AsymTemp.X = DartPt.X + 0.25
                AsymTemp.Y = DartPt.Y + 0.02
                AddArcBP(ArmscyeBottom, AsymTemp, DartPt)
        End Select

    End Sub

    Friend Sub CalcCowlUpperFrontDarts(ByRef NeckPt As Point2d, ByRef ShoulderPt As Point2d, _
                                     ByRef DartPoint As Point2d, ByRef UarmMid As Point2d, ByRef LArmMid As Point2d, _
                                     ByRef ArmDepth As Point2d, ByRef SideDartAngle As Double, _
                                     ByRef ArmscyeTop As Point2d, ByRef ArmscyeBottom As Point2d)

        LegLength = LINELENGTH(DartPoint, ArmscyeTop)
        ' ArmscyeTop goes in unchanged and its result is written to ArmscyeBottom. Each later
        ' point is replaced in place, and all use the same DartPoint and SideDartAngle.
        LinePt(DartPoint, ArmscyeTop, LegLength, SideDartAngle, ArmscyeBottom)

        LegLength = LINELENGTH(DartPoint, LArmMid)
        LinePt(DartPoint, LArmMid, LegLength, SideDartAngle, LArmMid)

        LegLength = LINELENGTH(DartPoint, ArmDepth)
        LinePt(DartPoint, ArmDepth, LegLength, SideDartAngle, ArmDepth)

        LegLength = LINELENGTH(DartPoint, UarmMid)
        LinePt(DartPoint, UarmMid, LegLength, SideDartAngle, UarmMid)

        LegLength = LINELENGTH(DartPoint, ShoulderPt)
        LinePt(DartPoint, ShoulderPt, LegLength, SideDartAngle, ShoulderPt)

        LegLength = LINELENGTH(DartPoint, NeckPt)
        LinePt(DartPoint, NeckPt, LegLength, SideDartAngle, NeckPt)

    End Sub


End Module
