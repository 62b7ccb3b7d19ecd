Imports System.Math

Module modDrawBodiceDarts
    ''' <summary>
    ''' Shared scratch value reused by every routine here. Each use sets it just before reading it,
    ''' so no value carries over between calls.
    ''' </summary>
    Private LegLength As Double

    Friend Sub DrawFrontUpperDarts(ByVal NeckPt As Point2d, ByVal DartPoint As Point2d,
                                    ByVal SideTop As Point2d, ByVal SideBottom As Point2d, ByVal ShoulderLeft As Point2d, ByVal ShoulderRight As Point2d,
                                    ByVal ArmscyeTop As Point2d, ByVal ArmscyeBottom As Point2d, ByVal SideDartCenter As Point2d, ByVal DartPt As Point2d, ByVal ArmDepth As Point2d)

        Dim DartMid As Point2d

        ' DartPt is passed ByVal, so the end point found here is not returned to the caller. Dart
        ' styles without a Case draw nothing.
        Select Case udtStyle.FDarts
            Case 1
                LocateMid(SideTop, SideBottom, DartMid)
                Locate(DartPoint, DartMid, (udtSetting.UFDartLength), DartPt)

                TrueSideDartEnd(SideDartCenter, DartPt, SideTop, SideBottom)
                DrawDartLeg(DartPt, SideTop)
                DrawDartLeg(DartPt, SideBottom)
            Case 2
                LocateMid(SideTop, SideBottom, DartMid)
                Locate(DartPoint, DartMid, (udtSetting.UFDartLength), DartPt)
                ' Style 2 uses straight lines and skips trueing the side dart end.
                AddLineBP(DartPt, SideTop)
                AddLineBP(DartPt, SideBottom)

            Case 4
                TrueDartEnd(ShoulderRight, ShoulderLeft, NeckPt, DartPoint, DartPt)

                DrawDartLeg(DartPt, ShoulderRight)
                DrawDartLeg(DartPt, ShoulderLeft)
            Case 5
                TrueDartEnd(ArmscyeTop, ArmscyeBottom, ArmDepth, DartPoint, DartPt)

                DrawDartLeg(ArmscyeTop, DartPt)
                DrawDartLeg(ArmscyeBottom, DartPt)

        End Select
    End Sub
    Friend Sub DrawAsymmetricFrontDarts(ByRef XOffset As Double, ByRef yOffset As Double, ByRef SideDartAngle As Double, _
                                         ByRef LDartPoint As Point2d, ByRef RDartPoint As Point2d, ByRef ArmDepth As Point2d, _
                                         ByRef SideWaist As Point2d, ByRef SideTop As Point2d, ByRef SideBottom As Point2d, _
                                         ByRef ArmscyeTop As Point2d, ByRef ArmscyeBottom As Point2d, ByRef DartPt As Point2d)


        Dim DartMid As Point2d

        Dim Ang As Double

        Dim AsymTemp As Point2d
        Dim DartPtTemp As Point2d
        Dim asymptTemp As Point2d
        ' Only body sides 0 and 1 are handled; any other value leaves every argument unchanged.
        Select Case giFBodySide
            Case 0
                LocateMid(SideTop, SideBottom, DartMid)
                Ang = CalcAngle(SideBottom, DartPt, SideWaist)

                LegLength = LINELENGTH(SideBottom, RDartPoint)
                LinePt(RDartPoint, SideBottom, LegLength, SideDartAngle, asymptTemp)
                LegLength = LINELENGTH(asymptTemp, LDartPoint)
                LinePt(LDartPoint, asymptTemp, LegLength, -SideDartAngle, asymptTemp)

                ' Abs makes both offsets non-negative, and they are always subtracted, so the
                ' shift is toward smaller X and Y whichever way asymptTemp lies.
                XOffset = Abs(asymptTemp.X - SideBottom.X)
                yOffset = Abs(asymptTemp.Y - SideBottom.Y)

                ' DartPt is ByRef, so the caller sees the shifted point.
                DartPt.X = DartPt.X - XOffset
                DartPt.Y = DartPt.Y - yOffset

                LegLength = LINELENGTH(DartPt, SideBottom)
                ' Pi minus Ang gives the supplementary angle at SideBottom.
                LinePt(SideBottom, DartPt, LegLength, 3.14159265358979 - Ang, DartPtTemp)
                ' The intersection is written back into DartMid, so the midpoint from LocateMid is
                ' replaced before Locate uses it.
                FindInt(DartPt, DartMid, SideBottom, DartPtTemp, DartMid)

                Locate(DartPt, DartMid, udtSetting.UFDartLength, DartPt)

                AsymTemp.X = SideTop.X + 0.25
                AsymTemp.Y = SideTop.Y + 0.04
                AddArcBP(DartPt, AsymTemp, SideTop)
                AsymTemp.X = DartPt.X - 0.25
                AsymTemp.Y = DartPt.Y - 0.12
                AddArcBP(DartPt, AsymTemp, asymptTemp)


            Case 1
                ' XOffset and yOffset are only written in the side-0 branch. For side 1 they must
                ' already hold the offsets from an earlier side-0 call, or whatever the caller
                ' passed in.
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

    Friend Sub CalcUpperFrontDarts(ByVal NeckPt As Point2d, ByRef ShoulderPt As Point2d, _
                                     ByVal DartPoint As Point2d, ByRef UarmMid As Point2d, ByRef LArmMid As Point2d, _
                                     ByRef ArmDepth As Point2d, ByVal SideDartAngle As Double, _
                                     ByRef ShoulderRight As Point2d, ByRef ShoulderLeft As Point2d, _
                                     ByRef ArmscyeTop As Point2d, ByRef ArmscyeBottom As Point2d)

        Select Case udtStyle.FDarts
            Case 5
                ' With component flag 2 or 3, the armhole points are left unrotated.
                If (giComponentFlag <> 3 And giComponentFlag <> 2) Then
                    LegLength = LINELENGTH(DartPoint, ArmscyeTop)
                    LinePt(DartPoint, ArmscyeTop, LegLength, SideDartAngle, ArmscyeBottom)

                    LegLength = LINELENGTH(DartPoint, LArmMid)
                    LinePt(DartPoint, LArmMid, LegLength, SideDartAngle, LArmMid)

                    LegLength = LINELENGTH(DartPoint, ArmDepth)
                    LinePt(DartPoint, ArmDepth, LegLength, SideDartAngle, ArmDepth)
                End If
            Case 4
                LegLength = LINELENGTH(NeckPt, ShoulderPt)
                ' The dart sits past the neck-to-shoulder midpoint by ShoulderDartPos. For
                ' example, a length of 5 and a ShoulderDartPos of 0.5 place it 3 from NeckPt.
                LegLength = LegLength / 2 + (udtSetting.ShoulderDartPos)
                Locate(NeckPt, ShoulderPt, LegLength, ShoulderRight)

                LegLength = LINELENGTH(DartPoint, UarmMid)
                LinePt(DartPoint, UarmMid, LegLength, SideDartAngle, UarmMid)

                LegLength = LINELENGTH(DartPoint, ShoulderPt)
                LinePt(DartPoint, ShoulderPt, LegLength, SideDartAngle, ShoulderPt)

                LegLength = LINELENGTH(DartPoint, ShoulderRight)
                ' ShoulderLeft comes from rotating ShoulderRight, so the two form the dart legs at
                ' the same distance from DartPoint.
                LinePt(DartPoint, ShoulderRight, LegLength, SideDartAngle, ShoulderLeft)

                LegLength = LINELENGTH(DartPoint, ArmscyeTop)
                LinePt(DartPoint, ArmscyeTop, LegLength, SideDartAngle, ArmscyeBottom)

                LegLength = LINELENGTH(DartPoint, LArmMid)
                LinePt(DartPoint, LArmMid, LegLength, SideDartAngle, LArmMid)

                LegLength = LINELENGTH(DartPoint, ArmDepth)
                LinePt(DartPoint, ArmDepth, LegLength, SideDartAngle, ArmDepth)

                ' ArmscyeTop is overwritten only after its old value was used above to rotate
                ' ArmscyeBottom. Moving this copy earlier would rotate the wrong point.
                ArmscyeTop.X = ArmscyeBottom.X
                ArmscyeTop.Y = ArmscyeBottom.Y

            Case 6, 7, 12

                LegLength = LINELENGTH(DartPoint, ShoulderPt)
                LinePt(DartPoint, ShoulderPt, LegLength, SideDartAngle, ShoulderPt)

                If udtSetting.ShoulderLength > 0 Then
                    ' This reads gdpFShldPt before it is updated below, so it uses the previous
                    ' shoulder point. A negative ShoulderLength skips this but still moves the
                    ' point.
                    ShoulderPt.Y = gdpFShldPt.Y + 0.25
                End If
                If udtSetting.ShoulderLength <> 0 Then
                    Locate(ShoulderPt, NeckPt, -(udtSetting.ShoulderLength), ShoulderPt)
                    gdpFShldPt.X = ShoulderPt.X
                    gdpFShldPt.Y = ShoulderPt.Y
                End If

                LegLength = LINELENGTH(DartPoint, UarmMid)
                LinePt(DartPoint, UarmMid, LegLength, SideDartAngle, UarmMid)

                LegLength = LINELENGTH(DartPoint, ArmscyeTop)
                LinePt(DartPoint, ArmscyeTop, LegLength, SideDartAngle, ArmscyeBottom)

                LegLength = LINELENGTH(DartPoint, LArmMid)
                LinePt(DartPoint, LArmMid, LegLength, SideDartAngle, LArmMid)

                LegLength = LINELENGTH(DartPoint, ArmDepth)
                LinePt(DartPoint, ArmDepth, LegLength, SideDartAngle, ArmDepth)

                If udtSetting.ShoulderLength <> 0 Then
                    ' The offset is applied on X only, keeping the armhole points in line with the
                    ' shortened shoulder.
                    UarmMid.X = UarmMid.X - udtSetting.ShoulderLength
                    ArmscyeBottom.X = ArmscyeBottom.X - udtSetting.ShoulderLength
                    LArmMid.X = LArmMid.X - udtSetting.ShoulderLength
                End If

                ArmscyeTop.X = ArmscyeBottom.X
                ArmscyeTop.Y = ArmscyeBottom.Y

        End Select

    End Sub

    Friend Sub CalcCowlUpperFrontDarts(ByRef NeckPt As Point2d, ByRef ShoulderPt As Point2d, _
                                     ByRef DartPoint As Point2d, ByRef UarmMid As Point2d, ByRef LArmMid As Point2d, _
                                     ByRef ArmDepth As Point2d, ByRef SideDartAngle As Double, _
                                     ByRef ArmscyeTop As Point2d, ByRef ArmscyeBottom As Point2d)

        LegLength = LINELENGTH(DartPoint, ArmscyeTop)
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
        ' NeckPt is rotated last, and SideDartAngle is never changed here despite being ByRef.
        LinePt(DartPoint, NeckPt, LegLength, SideDartAngle, NeckPt)

    End Sub


End Module
