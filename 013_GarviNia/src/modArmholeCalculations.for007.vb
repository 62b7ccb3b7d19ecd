' modArmholeCalculations routines of modArmholeCalculations.vb that 007 also compile (linked).
Option Explicit On
Option Strict On

Partial Module modArmholeCalculations

    ''' <summary>
    ''' Module-wide length of the back armhole's shoulder leg. DrawUpperBackArmhole sets it for
    ''' BDarts 3 before adding it to the lower leg, and the value stays after the call.
    ''' </summary>
    Dim LegLength As Double

    ''' <summary>
    ''' This subroutine draws the front armhole.
    ''' </summary>
    ''' <remarks></remarks>

    Friend Sub DrawFrontArmhole(ByVal NeckPt As Point2d, ByVal ShoulderPt As Point2d, _
                                    ByVal dFChest As Double, _
                                    ByRef FArmDepth As Point2d, _
                                    ByRef UarmMid As Point2d, _
                                    ByRef ArmscyeTop As Point2d, _
                                    ByRef ArmscyeBottom As Point2d, _
                                    ByVal LArmMid As Point2d)

        Dim dFArmLeg As Double = udtMeas.FWidth / 2 + gdDesignEase - 0.25 + udtSetting.FChestWidth

        ' ArmholeType picks how the front armhole is drawn into the pattern. Only cases 3 and 11
        ' and the Case Else path leave ArmscyeTop set for the caller. Cases 10 and 5 keep whatever
        ' the caller passed in.
        Select Case udtStyle.ArmholeType

            ' Example: ShoulderPt (-8, 15) and FArmDepth.Y 7 give UarmMid (-8, 14.25) and LArmMid
            ' (-9, 7), or (-7, 7) when giFBodySide = 1. LArmMid is ByVal, so these changes stay
            ' local. The arc runs to LArmMid and a straight line closes it to FArmDepth, and
            ' gdFArmLength is not updated here.
            Case 10
                UarmMid.X = ShoulderPt.X
                UarmMid.Y = ShoulderPt.Y - 0.75
                LArmMid.X = ShoulderPt.X - 1
                LArmMid.Y = FArmDepth.Y
                If giFBodySide = 1 Then
                    LArmMid.X = ShoulderPt.X + 1
                    LArmMid.Y = FArmDepth.Y
                End If

                AddArcBP(ShoulderPt, UarmMid, LArmMid)
                AddLineBP(FArmDepth, LArmMid)

            ' ArmscyeTop sits FChestWidth outward from the shoulder and 0.25 below it. A single
            ' arc from the shoulder through it to the arm depth is the whole armhole, so its
            ' length is the armhole length.
            Case 3, 11
                ArmscyeTop.X = ShoulderPt.X + udtSetting.FChestWidth
                ArmscyeTop.Y = ShoulderPt.Y - 0.25
                AddArcBP(ShoulderPt, ArmscyeTop, FArmDepth)
                gdFArmLength = (LENGTHOFARC(ShoulderPt, ArmscyeTop, FArmDepth))

            ' ShoulderPt is ByVal, so moving it to X = -dFChest at neck height only reshapes this
            ' drawing. The shoulder line is redrawn flat, and the armhole is a straight drop to
            ' FArmDepth.
            Case 5
                ShoulderPt.X = -dFChest
                ShoulderPt.Y = NeckPt.Y
                DrawFrontShoulderLine(NeckPt, ShoulderPt, ShoulderRight, ShoulderLeft)
                AddLineBP(ShoulderPt, FArmDepth)

            ' The two-part armhole: the upper curve ends at ArmscyeTop and the lower curve starts
            ' at ArmscyeBottom.
            Case Else
                DrawUpperFrontArmhole(NeckPt, ShoulderPt, UarmMid, ArmscyeTop)
                ' By name: the 005 lower arc that 007 compiles takes LArmMid second.
                DrawLowerFrontArmhole(ArmscyeBottom:=ArmscyeBottom, FArmDepth:=FArmDepth, LArmMid:=LArmMid)

        End Select

        ' Recorded after every case, so later routines read the arm depth from gdpFArmDepth
        ' whatever the armhole type.
        gdpFArmDepth.X = FArmDepth.X
        gdpFArmDepth.Y = FArmDepth.Y

        ' Sleeve styles 50 and 51 add markings after the armhole is drawn. gdFArmLength is
        ' overwritten with the length of the P0-P1-P2 arc, where P1 is 1 outward from ArmscyeTop
        ' and P2 is level with the arm depth. This replaces any length the case above set.
        Select Case udtStyle.SleeveStyle
            Case 50, 51

                Locate(ShoulderPt, NeckPt, 1, P0)

                P1.X = ArmscyeTop.X + 1
                P1.Y = ArmscyeTop.Y

                P2.X = P1.X
                P2.Y = FArmDepth.Y

                gdFArmLength = LENGTHOFARC(P0, P1, P2)
                DrawArcMarkings(P0, P1, P2)
                FilledRectangleMarking(P2)

        End Select

    End Sub

    ''' <summary>
    ''' Computes the front armhole points and lengths without drawing. The shoulder comes from
    ''' CalcFrontShoulderPt using the module's NeckPt and ShoulderPt, not from a parameter.
    ''' </summary>
    Friend Sub CalcFrontArmhole(ByVal FArmDepth As Point2d, ByRef UarmMid As Point2d, ByRef ArmscyeTop As Point2d, _
                                                        ByRef LArmMid As Point2d, ByRef ArmscyeBottom As Point2d)

        CalcFrontShoulderPt(NeckPt, ShoulderPt)

        UarmMid.X = ShoulderPt.X + 0.125
        UarmMid.Y = ShoulderPt.Y - 0.75

        ' Example: ShoulderPt (5, 15), FArmDepth.Y 7, FChestWidth 0 and FChestLevel 0 give UarmMid
        ' (5.125, 14.25). ArmscyeTop is then (5.375, 11), halfway down the armhole.
        ArmscyeTop.X = UarmMid.X + 0.25 - udtSetting.FChestWidth
        ArmscyeTop.Y = ShoulderPt.Y - ((ShoulderPt.Y - FArmDepth.Y) / 2) + udtSetting.FChestLevel

        ' Top and bottom coincide, so the upper and lower arcs meet at one point.
        ArmscyeBottom.X = ArmscyeTop.X
        ArmscyeBottom.Y = ArmscyeTop.Y

        GetFrontLowerArmholePoint(ArmscyeTop, FArmDepth, LArmMid)

        ' The total armhole length is the upper arc plus the lower arc, each taken through its mid
        ' point.
        gdFArmTop = LENGTHOFARC(ShoulderPt, UarmMid, ArmscyeTop)
        gdFArmBot = LENGTHOFARC(ArmscyeTop, LArmMid, FArmDepth)
        gdFArmLength = gdFArmTop + gdFArmBot

    End Sub

    ''' <summary>
    ''' Mirror of CalcFrontArmhole with the X offsets reversed. Example: ShoulderPt (-5, 15) and
    ''' BArmDepth.Y 7, with zero settings, give UArmMid (-5.125, 14.25) and BArmscyeTop (-5.375,
    ''' 11).
    ''' </summary>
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

    ''' <summary>
    ''' This subroutine draws the upper part of the back armhole.
    ''' </summary>
    ''' <remarks></remarks>

    Friend Sub DrawUpperBackArmhole(ByVal ShoulderPt As Point2d, ByVal UarmMid As Point2d, ByVal ArmscyeTop As Point2d)

        ' Back neckline 16 starts the armhole at gdpBArmscyeInt with a straight line, so the
        ' shoulder point is not used.
        Select Case udtStyle.BNeckline
            Case 16
                AddLineBP(gdpBArmscyeInt, ArmscyeTop)
                gdBArmTop = LINELENGTH(gdpBArmscyeInt, ArmscyeTop)

            Case Else

                ' Sleeve style 27 builds a turning point P0 from the shoulder-neck line. Two arcs
                ' bowed 0.05 apart join P0 to the shoulder and to ArmscyeTop. Only the P0 to
                ' ArmscyeTop arc counts in gdBArmTop.
                If udtStyle.SleeveStyle = 27 Then
                    Locate(ShoulderPt, gdpBNeckPt, -3, P0)
                    Locate(P0, ShoulderPt, 0.5, P1)
                    LinePt(P0, P1, 0.5, gdRAngle, P0)
                    Locate(P0, ShoulderPt, 0.25, P1)
                    P1.Y += 0.05
                    AddArcBP(P0, P1, ShoulderPt)
                    Locate(P0, ArmscyeTop, 0.25, P2)
                    P2.Y -= 0.05
                    AddArcBP(P0, P2, ArmscyeTop)
                    gdBArmTop = LENGTHOFARC(P0, P2, ArmscyeTop)
                Else
                    ' Armhole types 0, 5 and 3 draw the same single arc as the default dart case
                    ' below.
                    Select Case udtStyle.ArmholeType
                        Case 0
                            AddArcBP(ShoulderPt, UarmMid, ArmscyeTop)
                            gdBArmTop = LENGTHOFARC(ShoulderPt, UarmMid, ArmscyeTop)

                        Case 5
                            AddArcBP(ShoulderPt, UarmMid, ArmscyeTop)
                            gdBArmTop = LENGTHOFARC(ShoulderPt, UarmMid, ArmscyeTop)

                        Case 3
                            AddArcBP(ShoulderPt, UarmMid, ArmscyeTop)
                            gdBArmTop = LENGTHOFARC(ShoulderPt, UarmMid, ArmscyeTop)

                        Case Else
                            ' DART INTAKE
                            Select Case udtStyle.BDarts
                                Case 6

                                    AddLineBP(ShoulderPt, ArmscyeTop)

                                    gdBArmTop = LINELENGTH(ShoulderPt, ArmscyeTop)

                                ' The back dart cuts the armhole. The length is the
                                ' shoulder-to-right-leg line plus the left-leg-to-top line, so the
                                ' dart intake between gdpRightBackDt and gdpLeftBackDt is not
                                ' counted.
                                Case 3
                                    AddLineBP(ShoulderPt, gdpRightBackDt)
                                    AddLineBP(gdpLeftBackDt, ArmscyeTop)

                                    LegLength = LINELENGTH(ShoulderPt, gdpRightBackDt)
                                    gdBArmTop = LINELENGTH(gdpLeftBackDt, ArmscyeTop) + LegLength

                                Case Else
                                    AddArcBP(ShoulderPt, UarmMid, ArmscyeTop)
                                    gdBArmTop = LENGTHOFARC(ShoulderPt, UarmMid, ArmscyeTop)

                            End Select
                    End Select
                End If

        End Select

    End Sub

End Module
