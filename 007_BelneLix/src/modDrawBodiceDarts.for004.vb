' modDrawBodiceDarts routines of modDrawBodiceDarts.vb that 004 also compile (linked).
Imports System.Math

Partial Module modDrawBodiceDarts

    ''' <summary>
    ''' Draws the two legs of the upper front dart that udtStyle.FDarts picks: 1 is a side dart
    ''' whose ends are trued, 2 is a side dart drawn as plain lines, 4 is a shoulder dart and 5 is
    ''' an armscye dart. Any other value draws nothing. DartPt is ByVal, so the tip worked out in
    ''' each case stays local to this call. The shoulder and armscye points come from
    ''' CalcUpperFrontDarts.
    ''' </summary>
    Friend Sub DrawFrontUpperDarts(ByVal NeckPt As Point2d, ByVal DartPoint As Point2d,
                                    ByVal SideTop As Point2d, ByVal SideBottom As Point2d, ByVal ShoulderLeft As Point2d, ByVal ShoulderRight As Point2d,
                                    ByVal ArmscyeTop As Point2d, ByVal ArmscyeBottom As Point2d, ByVal SideDartCenter As Point2d, ByVal DartPt As Point2d, ByVal ArmDepth As Point2d)

        ' The midpoint of the side opening, which only cases 1 and 2 aim the dart tip at.
        Dim DartMid As Point2d

        Select Case udtStyle.FDarts
            Case 1
                LocateMid(SideTop, SideBottom, DartMid)
                Locate(DartPoint, DartMid, (udtSetting.UFDartLength), DartPt)

                ' The side ends are trued before either leg is drawn, so both legs use the ends
                ' this call leaves.
                TrueSideDartEnd(SideDartCenter, DartPt, SideTop, SideBottom)
                DrawDartLeg(DartPt, SideTop)
                DrawDartLeg(DartPt, SideBottom)
            Case 2
                LocateMid(SideTop, SideBottom, DartMid)
                Locate(DartPoint, DartMid, (udtSetting.UFDartLength), DartPt)
                ' Draws the same two side legs as case 1, but as straight lines with AddLineBP and
                ' without truing the side ends first.
                AddLineBP(DartPt, SideTop)
                AddLineBP(DartPt, SideBottom)

            Case 4
                ' The shoulder dart tip is found from the two shoulder ends that
                ' CalcUpperFrontDarts case 4 sets, together with NeckPt.
                TrueDartEnd(ShoulderRight, ShoulderLeft, NeckPt, DartPoint, DartPt)

                DrawDartLeg(DartPt, ShoulderRight)
                DrawDartLeg(DartPt, ShoulderLeft)
            Case 5
                TrueDartEnd(ArmscyeTop, ArmscyeBottom, ArmDepth, DartPoint, DartPt)

                ' Unlike the other cases, these legs run from the armscye points to the tip.
                DrawDartLeg(ArmscyeTop, DartPt)
                DrawDartLeg(ArmscyeBottom, DartPt)

        End Select
    End Sub

    ''' <summary>
    ''' Pivots the points beyond the dart around DartPoint by SideDartAngle. Each point's distance
    ''' from DartPoint is measured with LINELENGTH first and passed to LinePt, so the moved point
    ''' keeps that distance. Only cases 4, 5, 6, 7 and 12 change any point.
    ''' </summary>
    Friend Sub CalcUpperFrontDarts(ByVal NeckPt As Point2d, ByRef ShoulderPt As Point2d, _
                                     ByVal DartPoint As Point2d, ByRef UarmMid As Point2d, ByRef LArmMid As Point2d, _
                                     ByRef ArmDepth As Point2d, ByVal SideDartAngle As Double, _
                                     ByRef ShoulderRight As Point2d, ByRef ShoulderLeft As Point2d, _
                                     ByRef ArmscyeTop As Point2d, ByRef ArmscyeBottom As Point2d)

        Select Case udtStyle.FDarts
            Case 5
                ' The armscye dart points are left as they are while giComponentFlag is 2 or 3.
                If (giComponentFlag <> 3 And giComponentFlag <> 2) Then
                    LegLength = LINELENGTH(DartPoint, ArmscyeTop)
                    ' ArmscyeBottom receives the pivoted copy of ArmscyeTop, and ArmscyeTop stays
                    ' put, so the pair marks the dart opening on the armscye.
                    LinePt(DartPoint, ArmscyeTop, LegLength, SideDartAngle, ArmscyeBottom)

                    LegLength = LINELENGTH(DartPoint, LArmMid)
                    ' LArmMid and ArmDepth are both source and output, so they are moved in place.
                    LinePt(DartPoint, LArmMid, LegLength, SideDartAngle, LArmMid)

                    LegLength = LINELENGTH(DartPoint, ArmDepth)
                    LinePt(DartPoint, ArmDepth, LegLength, SideDartAngle, ArmDepth)
                End If
            Case 4
                LegLength = LINELENGTH(NeckPt, ShoulderPt)
                ' The dart sits at half the neck-to-shoulder length plus ShoulderDartPos. For
                ' example, a length of 5 and a ShoulderDartPos of 0.5 give 2.5 + 0.5 = 3.0.
                LegLength = LegLength / 2 + (udtSetting.ShoulderDartPos)
                Locate(NeckPt, ShoulderPt, LegLength, ShoulderRight)

                LegLength = LINELENGTH(DartPoint, UarmMid)
                LinePt(DartPoint, UarmMid, LegLength, SideDartAngle, UarmMid)

                LegLength = LINELENGTH(DartPoint, ShoulderPt)
                LinePt(DartPoint, ShoulderPt, LegLength, SideDartAngle, ShoulderPt)

                LegLength = LINELENGTH(DartPoint, ShoulderRight)
                ' ShoulderLeft, the second end of the shoulder dart, is the pivoted copy of
                ' ShoulderRight.
                LinePt(DartPoint, ShoulderRight, LegLength, SideDartAngle, ShoulderLeft)

                LegLength = LINELENGTH(DartPoint, ArmscyeTop)
                LinePt(DartPoint, ArmscyeTop, LegLength, SideDartAngle, ArmscyeBottom)

                LegLength = LINELENGTH(DartPoint, LArmMid)
                LinePt(DartPoint, LArmMid, LegLength, SideDartAngle, LArmMid)

                LegLength = LINELENGTH(DartPoint, ArmDepth)
                LinePt(DartPoint, ArmDepth, LegLength, SideDartAngle, ArmDepth)

                ' After pivoting, ArmscyeTop takes ArmscyeBottom's position, so the two armscye
                ' points coincide.
                ArmscyeTop.X = ArmscyeBottom.X
                ArmscyeTop.Y = ArmscyeBottom.Y

            Case 6, 7, 12

                LegLength = LINELENGTH(DartPoint, ShoulderPt)
                LinePt(DartPoint, ShoulderPt, LegLength, SideDartAngle, ShoulderPt)

                If udtSetting.ShoulderLength > 0 Then
                    ShoulderPt.Y = gdpFShldPt.Y + 0.25
                End If
                If udtSetting.ShoulderLength <> 0 Then
                    ' The negative distance moves ShoulderPt along the neck-to-shoulder line by
                    ' ShoulderLength, and the result is stored back into the global gdpFShldPt.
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
                    ' The armscye points shift in X by the same ShoulderLength; for example, 0.5
                    ' moves an X of 10 to 9.5. ArmDepth is not shifted.
                    UarmMid.X = UarmMid.X - udtSetting.ShoulderLength
                    ArmscyeBottom.X = ArmscyeBottom.X - udtSetting.ShoulderLength
                    LArmMid.X = LArmMid.X - udtSetting.ShoulderLength
                End If

                ArmscyeTop.X = ArmscyeBottom.X
                ArmscyeTop.Y = ArmscyeBottom.Y

        End Select

    End Sub

End Module
