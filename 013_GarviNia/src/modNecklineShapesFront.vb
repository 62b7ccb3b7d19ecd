' Draws the front neckline of a garment piece into the active CAD drawing, choosing a shape from
' udtStyle.FNeckline and related style codes and plotting it from udtMeas measurements and
' udtSetting adjustments. DrawFrontNeckline, DrawRaglanFrontNeckline, DrawYokeFrontNeckline,
' DrawShirtYokeFrontNeckline and DrawRightFrontNeckline pick a working neck point and send it to
' one drawer per style. The drawers read the shared front neck point gdpFNeckPt, and many write
' their final neck point back into it and the drawn neckline length into gdFNeckLength. The
' module-level points (dpP0–dpP2, P0–P3, CfNeckPt, FUDartPoint and others) are scratch state that
' every procedure may overwrite, so no caller can count on them keeping a value across a call.
' When udtStyle.FDarts is 7, most drawers pass their points through LinePt from the upper dart
' point with SideDartAngle; for giFBodySide 1 they negate X and flip the sign of their fixed
' offsets.
Option Strict Off
Option Explicit On

Imports CADEngineCameo.NET
Imports PLUSManaged

Module modNecklineShapesFront
    ''' <summary>
    ''' dpP0, dpP1 and dpP2 are shared scratch points for arc ends, arc middle points and line ends.
    ''' Any drawer in this module may overwrite them, so a procedure that calls another drawer must
    ''' set them again before it reads them.
    ''' </summary>
    Private dpP0 As Point2d
    Private dpP1 As Point2d
    Private dpP2 As Point2d
    ''' <summary>
    ''' P0 to P3 hold the offset points that the seam-allowance, pleat and draped-facing
    ''' constructions build. Like the dp points, any procedure here may overwrite them.
    ''' </summary>
    Private P0 As Point2d
    Private P1 As Point2d
    Private P2 As Point2d
    Private P3 As Point2d
    ''' <summary>
    ''' Set from SeamAll or HemWidth by the off-shoulder procedures and refilled by GetHemAllowance
    ''' in DrawCenterFrontBoxPleat before its hem markings read it.
    ''' </summary>
    Private HemAllowance As Double
    Private CenterTop As Point2d
    ''' <summary>
    ''' Receives intersection results from FindInt, FindArcInt and LocatePtArc in the seam-allowance
    ''' and draped-facing constructions.
    ''' </summary>
    Private Int1 As Point2d
    ''' <summary>
    ''' Filled by GetFrontDartPoint. FUDartPoint is the point that every FDarts 7 LinePt call
    ''' measures from. Several procedures take a parameter with the same name, and that parameter
    ''' hides this field inside them.
    ''' </summary>
    Private FUDartPoint As Point2d
    Private FLDartPoint As Point2d
    ''' <summary>
    ''' Filled by GetExtensions. FExtension is the X of the vertical line at which the
    ''' seam-allowance constructions find their intersection, and DrawFrontNecklineByStyle
    ''' overwrites it with a computed value.
    ''' </summary>
    Private FExtension As Double
    Private BExtension As Double
    ''' <summary>
    ''' Scratch distance handed to LinePt together with an angle. Each LinePt call is preceded by a
    ''' fresh LINELENGTH from the same origin to the point being moved.
    ''' </summary>
    Private LegLength As Double
    ''' <summary>
    ''' Angle scratch from CalcAngle or INCHtoRAD, used by the draped, funnel, built-up and
    ''' right-front constructions.
    ''' </summary>
    Private dAngle As Double
    ''' <summary>
    ''' Shared center-front neck point, refilled by GetCfNeckPoint in most drawers. Procedures that
    ''' declare a local CfNeckPt leave this field untouched. DrawVictorianNeckline lowers its Y, and
    ''' CorsetOffShoulderFrontNeckline sets only its Y.
    ''' </summary>
    Private CfNeckPt As Point2d
    ''' <summary>
    ''' NeckTop and NeckBottom are the two dart-leg ends on the neckline. NeckBottom is placed
    ''' directly and NeckTop is NeckBottom moved through LinePt with SideDartAngle, in the jewel,
    ''' pleated and Victorian drawers.
    ''' </summary>
    Private NeckTop As Point2d
    Private NeckBottom As Point2d
    Private bReturnVal As Boolean
    ''' <summary>
    ''' Passed as the last argument of FindArcInt in FrontPrincessOffShoulderNeckline, so whatever
    ''' that call writes stays in this field.
    ''' </summary>
    Private lReturnVal As Long = 0

    '**********************************************************************************
    'This procedure draws the front neckline
    '**********************************************************************************
    Friend Sub DrawFrontNeckline(ByVal BustAdj As Double, ByVal SideDartAngle As Double, _
        ByVal FrontFinLength As Double, ByVal iLayerNum As Integer, ByVal LayerColor As Color)

        ' This local hides the module CfNeckPt. The inline branches below and the call to
        ' DrawBoatNeckline use this copy, while the separate drawers fill their own point from
        ' GetCfNeckPoint.
        Dim CfNeckPt As Point2d

        GetCfNeckPoint(CfNeckPt)
        ' Fills the module FUDartPoint and FLDartPoint. The scoop, vee, curved vee, sweetheart and
        ' square drawers receive FUDartPoint from here as a ByVal argument.
        GetFrontDartPoint(FUDartPoint, FLDartPoint)

        ' gdpFNeckPt is copied field by field into a fresh point. Point2d behaves as a value type
        ' throughout this module: points declared without New get their fields set directly.
        ' Drawers that move their ByVal neck point therefore leave gdpFNeckPt alone unless they
        ' write it back on purpose.
        Dim udtFNeckPt As New Point2d
        udtFNeckPt.X = gdpFNeckPt.X
        udtFNeckPt.Y = gdpFNeckPt.Y

        Dim udtFShldPt As New Point2d
        udtFShldPt.X = gdpFShldPt.X
        udtFShldPt.Y = gdpFShldPt.Y

        ' Sets the layer and color for the entities that the inline branches below draw. The
        ' separate drawers set them again themselves, and some switch to fixed layers partway
        ' through.
        gActiveCAD.SetLayer(-1, iLayerNum)
        gActiveCAD.SetColor(-1, LayerColor)

        'Draw Front Neckline
        Select Case modStructures.udtStyle.FNeckline
            ' Dispatches on udtStyle.FNeckline. Several codes share a drawer: 1, 30, 33 and 37 go
            ' to jewel, 2 and 58 to scoop, and 34 and 57 to ShelleyNeckline. A code with no Case
            ' draws nothing here.
            Case 1, 30, 33, 37
                DrawJewelNeckline(udtFNeckPt, SideDartAngle, iLayerNum, LayerColor)

            Case 40
                DrawFrontBellNeckline(udtFNeckPt, iLayerNum, LayerColor)

            Case 41
                DrawFrontDoublePointedNeckline(udtFNeckPt, iLayerNum, LayerColor)

            Case 43
                DrawFrontHeartNeckline(udtFNeckPt, iLayerNum, LayerColor)

            Case 42
                DrawFrontInvertedTriangleNeckline(udtFNeckPt, iLayerNum, LayerColor)

            Case 45
                DrawFrontNotchedVeeNeckline(udtFNeckPt, iLayerNum, LayerColor)

            Case 46
                DrawFrontOvalNeckline(udtFNeckPt, iLayerNum, LayerColor)

            Case 47
                DrawFrontOpenSquareNeckline(udtFNeckPt, iLayerNum, LayerColor)

            Case 48
                DrawFrontPetalNeckline(udtFNeckPt, FrontFinLength, iLayerNum, LayerColor)

            Case 49
                DrawFrontPointedNeckline(udtFNeckPt, iLayerNum, LayerColor)

            Case 51
                DrawFrontPointedUpNeckline(udtFNeckPt, iLayerNum, LayerColor)

            Case 44
                DrawFrontNotchedSquareNeckline(udtFNeckPt, iLayerNum, LayerColor)

            Case 50
                DrawFrontPointedSweetheartNeckline(udtFNeckPt, iLayerNum, LayerColor)

            Case 52
                DrawFrontRoundedSquareNeckline(udtFNeckPt, iLayerNum, LayerColor)

            Case 53
                DrawFrontScallopedNeckline(udtFNeckPt, iLayerNum, LayerColor)

            Case 54
                DrawFrontStarNeckline(udtFNeckPt, iLayerNum, LayerColor)

            Case 55
                DrawFrontTeardropNeckline(udtFNeckPt, iLayerNum, LayerColor)

            Case 56
                DrawFrontTunicNeckline(udtFNeckPt, iLayerNum, LayerColor)

            Case 7
                Call DrawFunnelNeck(udtFNeckPt, iLayerNum, LayerColor)

            Case 15
                Call DrawBuiltUpNeck(udtFNeckPt, iLayerNum, LayerColor)

            Case 8
                ' The draped drawer gets the shoulder point and FrontFinLength, because it builds
                ' a bias facing that reaches down to the fin length instead of a neckline arc.
                DrawDrapedNeckline(udtFShldPt, FrontFinLength, udtFNeckPt, iLayerNum, LayerColor)

            Case 31
                DrawVictorianNeckline(udtFShldPt, udtFNeckPt, SideDartAngle, iLayerNum, LayerColor)

            Case 24
                DrawPleatedNeckline(udtFNeckPt, SideDartAngle, iLayerNum, LayerColor)

            Case 26
                DrawSteppedNeckline(udtFNeckPt, SideDartAngle, iLayerNum, LayerColor)

            Case 9
                ' Triangle, keyhole and diamond all get FrontFinLength and BustAdj, which they use
                ' to clamp the center-front depth and place the shoulder-side points.
                DrawTriangleNeckline(FrontFinLength, BustAdj, udtFNeckPt, iLayerNum, LayerColor)

            Case 10
                DrawKeyholeNeckline(FrontFinLength, BustAdj, udtFNeckPt, iLayerNum, LayerColor)

            Case 18
                DrawDiamondNeckline(FrontFinLength, BustAdj, udtFNeckPt, iLayerNum, LayerColor)

            Case 2, 58
                DrawScoopNeckline(FUDartPoint, udtFNeckPt, SideDartAngle, iLayerNum, LayerColor)

            Case 28
                Call DrawJeweledVeeNeckline(udtFNeckPt, iLayerNum, LayerColor)

            Case 17
                DrawVeeBoatNeckline(BustAdj, udtFNeckPt, SideDartAngle, iLayerNum, LayerColor)

            Case 3
                'code for modification of the Vee, scoop, and square necklines
                DrawVeeNeckline(FUDartPoint, udtFNeckPt, SideDartAngle, iLayerNum, LayerColor)

            Case 16
                DrawCurvedVeeNeckline(FUDartPoint, udtFNeckPt, SideDartAngle, iLayerNum, LayerColor)

            Case 27
                DrawTajNeckline(udtFNeckPt, iLayerNum, LayerColor)

            Case 5
                DrawSweetHeartNeckline(BustAdj, FUDartPoint, udtFNeckPt, SideDartAngle, iLayerNum, LayerColor)

            Case 6
                'code for modification of the Vee, scoop, and square necklines
                DrawSquareNeckline(FUDartPoint, udtFNeckPt, SideDartAngle, iLayerNum, LayerColor)

            Case 59
                DrawFrontDiagonalKeyholeNeckline(udtFNeckPt, iLayerNum, LayerColor)

            Case 39
                ' Code 39 draws two vertical lines CollarWidth long, plus an arc across their
                ' tops. The center-front line's top is measured from the neck point's Y, not from
                ' CfNeckPt. For example, with neck Y 15 and CollarWidth 1.5, the center-front top
                ' is at 16 and the neck-side top at 16.5.
                dpP0.X = CfNeckPt.X
                dpP0.Y = udtFNeckPt.Y - 0.5 + modStructures.udtSetting.CollarWidth
                Call AddLineBP(CfNeckPt, dpP0)

                dpP0.X = udtFNeckPt.X
                dpP0.Y = udtFNeckPt.Y + modStructures.udtSetting.CollarWidth
                Call AddLineBP(udtFNeckPt, dpP0)

                dpP0.X = udtFNeckPt.X
                dpP0.Y = udtFNeckPt.Y + modStructures.udtSetting.CollarWidth
                dpP1.X = udtFNeckPt.X + 0.25
                dpP1.Y = udtFNeckPt.Y + modStructures.udtSetting.CollarWidth
                dpP2.X = CfNeckPt.X
                dpP2.Y = udtFNeckPt.Y - 0.5 + modStructures.udtSetting.CollarWidth
                ' The arc runs from the neck-side top, through a middle point 0.25 farther along
                ' X, to the center-front top, so it joins the two ends drawn just before.
                Call AddArcBP(dpP0, dpP1, dpP2)

            Case 38
                ' Code 38 draws one arc from the center-front point to the neck point. Its middle
                ' point sits on X = 0, 0.25 above the center front. Side 1 negates the neck
                ' point's X.
                Select Case modLIBGlobals.giFBodySide
                    Case 1
                        dpP0.X = -udtFNeckPt.X
                        dpP0.Y = udtFNeckPt.Y

                        dpP1.X = 0.0
                        dpP1.Y = CfNeckPt.Y + 0.25
                        Call AddArcBP(CfNeckPt, dpP1, dpP0)
                    Case Else
                        dpP1.X = 0.0
                        dpP1.Y = CfNeckPt.Y + 0.25
                        Call AddArcBP(CfNeckPt, dpP1, udtFNeckPt)
                End Select

            Case 25
                ' Code 25 first moves udtFNeckPt through LinePt with SideDartAngle, then draws the
                ' arc to the moved point. It marks a circle at half the arc's measured length and
                ' stores the moved point in gdpFNeckPt.
                LegLength = LINELENGTH(FUDartPoint, udtFNeckPt)
                LinePt(FUDartPoint, udtFNeckPt, LegLength, SideDartAngle, udtFNeckPt)
                dpP1.X = -0.25
                dpP1.Y = CfNeckPt.Y
                Call AddArcBP(CfNeckPt, dpP1, udtFNeckPt)

                gdFNeckLength = LENGTHOFARC(CfNeckPt, dpP1, udtFNeckPt)
                Call LocatePtArc(CfNeckPt, dpP1, udtFNeckPt, gdFNeckLength / 2, dpP0)
                Call CircleMarking(dpP0)
                gdpFNeckPt.X = udtFNeckPt.X
                gdpFNeckPt.Y = udtFNeckPt.Y

            Case 20, 21
                'Modification of arcs for Draped 20 & 21
                LegLength = LINELENGTH(udtFShldPt, udtFNeckPt)
                ' Codes 20 and 21 draw nothing. They move the neck point through LinePt from the
                ' shoulder point with four times SideDartAngle into gdpDrapedFNeckPt, and store
                ' the shoulder-to-neck distance rounded to three places in gdBLegLength (4.12345
                ' becomes 4.123).
                LinePt(udtFShldPt, udtFNeckPt, LegLength, SideDartAngle * 4, gdpDrapedFNeckPt)
                gdBLegLength = Math.Round(LegLength, 3)

            Case 23
                ' Code 23's arc has its middle point 0.25 from the center front, shifted by
                ' FNeckWidth. With FDarts 7, the center-front point, the middle point and the
                ' shoulder point are all moved through LinePt before drawing.
                dpP1.X = CfNeckPt.X - 0.25 + udtSetting.FNeckWidth
                dpP1.Y = CfNeckPt.Y

                Select Case udtStyle.FDarts
                    Case 7
                        LegLength = LINELENGTH(FUDartPoint, CfNeckPt)
                        LinePt(FUDartPoint, CfNeckPt, LegLength, SideDartAngle, CfNeckPt)
                        LegLength = LINELENGTH(FUDartPoint, dpP1)
                        LinePt(FUDartPoint, dpP1, LegLength, SideDartAngle, dpP1)
                        LegLength = LINELENGTH(FUDartPoint, udtFShldPt)
                        LinePt(FUDartPoint, udtFShldPt, LegLength, SideDartAngle, udtFShldPt)
                End Select

                Select Case modLIBGlobals.giFBodySide
                    Case 1
                        dpP1.X = CfNeckPt.X + 0.25 - udtSetting.FNeckWidth
                        dpP1.Y = CfNeckPt.Y
                        udtFShldPt.X = -udtFShldPt.X
                        ' On either side, a 1-unit horizontal stub leaves the shoulder point, and
                        ' the arc ends at the stub's far end, not at the shoulder point. For
                        ' example, a mirrored shoulder X of -6 gives a stub end at -7.
                        dpP0.X = udtFShldPt.X - 1
                        dpP0.Y = udtFShldPt.Y
                        Call AddLineBP(udtFShldPt, dpP0)
                        Call AddArcBP(CfNeckPt, dpP1, dpP0)
                    Case Else
                        dpP0.X = udtFShldPt.X + 1
                        dpP0.Y = udtFShldPt.Y
                        Call AddLineBP(udtFShldPt, dpP0)
                        Call AddArcBP(CfNeckPt, dpP1, dpP0)
                End Select

            Case 19
                ' Code 19 draws two arcs that meet at dpP0 = (-2 + FNeckWidth, Cf + 0.5 +
                ' 2·BustAdj + FNeckHeight). With Cf 14, BustAdj 0.25 and both settings 0, that is
                ' (-2, 15). The first arc ends at the shared gdpFNeckPt, which FDarts 7 moves in
                ' place.
                dpP0.X = -2.0 + udtSetting.FNeckWidth
                dpP0.Y = udtMeas.Cf + 0.5 + (BustAdj * 2) + udtSetting.FNeckHeight

                dpP1.X = -2.25 + udtSetting.FNeckWidth
                dpP1.Y = udtMeas.Cf + 0.5 + (BustAdj * 2) + udtSetting.FNeckHeight

                Select Case udtStyle.FDarts
                    Case 7
                        LegLength = LINELENGTH(FUDartPoint, dpP0)
                        LinePt(FUDartPoint, dpP0, LegLength, SideDartAngle, dpP0)
                        LegLength = LINELENGTH(FUDartPoint, dpP1)
                        LinePt(FUDartPoint, dpP1, LegLength, SideDartAngle, dpP1)
                        LegLength = LINELENGTH(FUDartPoint, gdpFNeckPt)
                        LinePt(FUDartPoint, gdpFNeckPt, LegLength, SideDartAngle, gdpFNeckPt)
                End Select

                Call AddArcBP(dpP0, dpP1, gdpFNeckPt)

                ' dpP0 is rebuilt because the FDarts 7 step above moved it. Moving it again gives
                ' the same shared point, so both arcs start exactly at the same place.
                dpP0.X = -2.0 + udtSetting.FNeckWidth
                dpP0.Y = udtMeas.Cf + 0.5 + (BustAdj * 2) + udtSetting.FNeckHeight

                dpP1.X = -0.25
                dpP1.Y = CfNeckPt.Y
                Select Case udtStyle.FDarts
                    Case 7
                        LegLength = LINELENGTH(FUDartPoint, dpP0)
                        LinePt(FUDartPoint, dpP0, LegLength, SideDartAngle, dpP0)
                        LegLength = LINELENGTH(FUDartPoint, dpP1)
                        LinePt(FUDartPoint, dpP1, LegLength, SideDartAngle, dpP1)
                        LegLength = LINELENGTH(FUDartPoint, CfNeckPt)
                        LinePt(FUDartPoint, CfNeckPt, LegLength, SideDartAngle, CfNeckPt)
                End Select

                Call AddArcBP(dpP0, dpP1, CfNeckPt)

            Case 22
                ' CalcFrontUpperArmscyeInt fills gdpFArmscyeInt, and code 22 draws a single
                ' straight line from the center front to that point.
                Call CalcFrontUpperArmscyeInt(CfNeckPt)
                Select Case udtStyle.FDarts
                    Case 7
                        LegLength = LINELENGTH(FUDartPoint, CfNeckPt)
                        LinePt(FUDartPoint, CfNeckPt, LegLength, SideDartAngle, CfNeckPt)
                        LegLength = LINELENGTH(FUDartPoint, gdpFArmscyeInt)
                        LinePt(FUDartPoint, gdpFArmscyeInt, LegLength, SideDartAngle, gdpFArmscyeInt)
                End Select

                Call AddLineBP(CfNeckPt, gdpFArmscyeInt)

            Case 4
                DrawBoatNeckline(FUDartPoint, CfNeckPt, udtFNeckPt, SideDartAngle, iLayerNum, LayerColor)

            Case 11
                ' Code 11 hands off to the notched-collar module: CollarStyle 28 uses the revere
                ' variants and every other collar style the lapel variants. The "Formal Vest"
                ' variants take no arguments.
                Select Case udtStyle.CollarStyle
                    Case 28
                        If udtStyleText.UStyle = "Formal Vest" Then
                            Call modNotchedCollars.RevereVestNeckline()
                        Else
                            Call modNotchedCollars.RevereNeckline(BustAdj, iLayerNum, LayerColor)
                        End If

                    Case Else
                        If udtStyleText.UStyle = "Formal Vest" Then
                            Call modNotchedCollars.LapelVestNeckline()
                        Else
                            Call modNotchedCollars.LapelNeckline(BustAdj, iLayerNum, LayerColor)
                        End If
                End Select

            Case 12
                ' Code 12 picks a shawl-collar drawer by ShawlType 1 to 4. Any other ShawlType
                ' draws nothing.
                Select Case udtStyle.ShawlType
                    Case 1
                        If udtStyleText.UStyle = "Formal Vest" Then
                            Call modShawlCollars.ShawlVestCollar()
                        Else
                            Call modShawlCollars.ShawlCollar(BustAdj, iLayerNum, LayerColor)
                        End If

                    Case 2
                        Call modShawlCollars.WingShawlCollar(BustAdj, iLayerNum, LayerColor)

                    Case 3
                        Call modShawlCollars.NotchedShawlCollar(BustAdj, iLayerNum, LayerColor)
                    Case 4
                        Call modShawlCollars.ScallopedShawlCollar(BustAdj, iLayerNum, LayerColor)
                End Select

            Case 34, 57
                Call modShawlCollars.ShelleyNeckline(BustAdj, iLayerNum, LayerColor)

            Case 14
                ' Code 14 writes 14 into the shared udtStyle.UClosure before drawing the band
                ' neckline. The change stays in place after this procedure returns, so later
                ' closure code sees 14.
                udtStyle.UClosure = 14
                Call modShawlCollars.BandNeckline(FrontFinLength, BustAdj)

            Case 35
                Call modShawlCollars.SallyNeckline(BustAdj, iLayerNum, LayerColor)

        End Select
    End Sub
    '**********************************************************************************
    'This procedure draws the front neckline
    '**********************************************************************************
    Friend Sub DrawFrontNecklineByStyle()
        ' Only the "Pleated Crossover" style is handled; every other style does nothing.
        ' FExtension = DartPtHorz − 1 + ButtonWidth/2 + 0.5, so DartPtHorz 3.5 and ButtonWidth 1
        ' give 3.5. The shared gdpCfNeckPt is set to (3.5, −LYokeDepth/2), which is −2 for a yoke
        ' depth of 4.
        Select Case udtStyleText.UStyle
            Case "Pleated Crossover"
                FExtension = udtSetting.DartPtHorz - 1 + (udtSetting.ButtonWidth / 2 + 0.5)
                gdpCfNeckPt.X = FExtension
                gdpCfNeckPt.Y = -(udtSetting.LYokeDepth / 2)
                Call AddLineBP(gdpFNeckPt, gdpCfNeckPt)

        End Select
    End Sub
    '**********************************************************************************
    'This procedure draws the jewel neckline
    '**********************************************************************************
    Friend Sub DrawJewelNeckline(ByVal FNeckPt As Point2d, ByVal SideDartAngle As Double, _
        ByVal iLayerNum As Integer, ByVal LayerColor As Color)
        ' Receives the dart end computed by TrueDartEnd for the FDarts 6 dart legs.
        Dim udtCfNeckPt As New Point2d

        ' Refills the module CfNeckPt and the dart points, so this drawer does not depend on what
        ' the caller left in them.
        GetCfNeckPoint(CfNeckPt)
        GetFrontDartPoint(FUDartPoint, FLDartPoint)
        Call gActiveCAD.SetLayer(-1, iLayerNum)
        Call gActiveCAD.SetColor(-1, LayerColor)

        ' Side 1 draws one mirrored arc and returns without updating gdpFNeckPt or gdFNeckLength,
        ' because those writes sit only in the other branch.
        Select Case modLIBGlobals.giFBodySide
            Case 1
                dpP0.X = -FNeckPt.X
                dpP0.Y = FNeckPt.Y

                dpP1.X = CfNeckPt.X + 0.25
                dpP1.Y = CfNeckPt.Y
                Call AddArcBP(dpP0, dpP1, CfNeckPt)
            Case Else


                ' FDarts 6 and 12 split the neckline around a dart opening. NeckBottom is
                ' (gdpFNeckPt.X + 0.6875, CfNeckPt.Y + 0.8125), and NeckTop is that point moved
                ' through LinePt with SideDartAngle. For example, neck X −3 and CF Y 12 give
                ' NeckBottom (−2.3125, 12.8125), with the upper arc's middle point at (−2.75,
                ' 13.75).
                Select Case udtStyle.FDarts
                    Case 6, 12
                        NeckTop.X = gdpFNeckPt.X + 0.6875
                        NeckTop.Y = CfNeckPt.Y + 0.8125
                        dpP1.X = gdpFNeckPt.X + 0.25
                        dpP1.Y = CfNeckPt.Y + 1.75
                        Select Case udtStyle.FDarts
                            Case 6

                                NeckBottom.X = gdpFNeckPt.X + 0.6875
                                NeckBottom.Y = CfNeckPt.Y + 0.8125
                                LegLength = LINELENGTH(FUDartPoint, NeckBottom)
                                LinePt(FUDartPoint, NeckBottom, LegLength, SideDartAngle, NeckTop)
                                LegLength = LINELENGTH(FUDartPoint, dpP1)
                                LinePt(FUDartPoint, dpP1, LegLength, SideDartAngle, dpP1)
                                LegLength = LINELENGTH(FUDartPoint, FNeckPt)
                                ' The neck point is moved by the same dart angle as NeckTop, so
                                ' the upper arc runs between two points that have moved together.
                                LinePt(FUDartPoint, FNeckPt, LegLength, SideDartAngle, FNeckPt)

                                'draw dart ends
                                If modLIBGlobals.giComponentFlag = 1 Then
                                    If modStructures.udtStyle.FDarts = 6 Then
                                        Call modDartCalculations.TrueDartEnd(NeckTop, NeckBottom, CfNeckPt, FUDartPoint, udtCfNeckPt)
                                        Call modMarkings.DrawDartLeg(NeckTop, udtCfNeckPt)
                                        Call modMarkings.DrawDartLeg(NeckBottom, udtCfNeckPt)
                                    End If
                                End If

                            ' FDarts 12 moves the same three points as FDarts 6 but draws no dart
                            ' legs here.
                            Case 12
                                NeckBottom.X = gdpFNeckPt.X + 0.6875
                                NeckBottom.Y = CfNeckPt.Y + 0.8125
                                LegLength = LINELENGTH(FUDartPoint, NeckBottom)
                                LinePt(FUDartPoint, NeckBottom, LegLength, SideDartAngle, NeckTop)
                                LegLength = LINELENGTH(FUDartPoint, dpP1)
                                LinePt(FUDartPoint, dpP1, LegLength, SideDartAngle, dpP1)
                                LegLength = LINELENGTH(FUDartPoint, FNeckPt)
                                LinePt(FUDartPoint, FNeckPt, LegLength, SideDartAngle, FNeckPt)
                        End Select

                        Select Case udtStyle.FDarts
                            Case 12
                                ' For FDarts 12, the dart ends are published in gdpNeckTop and
                                ' gdpNeckBottom. Unless giComponentFlag is 2, the upper arc is
                                ' drawn on the USFRONT layer, after which the layer returns to
                                ' UFRONT.
                                gdpNeckTop.X = NeckTop.X
                                gdpNeckTop.Y = NeckTop.Y

                                gdpNeckBottom.X = NeckBottom.X
                                gdpNeckBottom.Y = NeckBottom.Y

                                If giComponentFlag <> 2 Then
                                    gActiveCAD.SetLayer(-1, modLayerConstants.USFRONT)
                                    gActiveCAD.SetColor(-1, modLayerConstants.colUSFront)
                                End If
                                NeckTop.X = NeckTop.X
                                NeckTop.Y = NeckTop.Y
                                Call AddArcBP(NeckTop, dpP1, FNeckPt)
                                ' gdFNeckLength starts as the upper arc's length, and the lower
                                ' arc's length is added after it is drawn, so the stored total
                                ' leaves out the dart gap.
                                gdFNeckLength = LENGTHOFARC(NeckTop, dpP1, FNeckPt)
                                gActiveCAD.SetLayer(-1, modLayerConstants.UFRONT)
                                gActiveCAD.SetColor(-1, modLayerConstants.colUFront)
                            Case Else
                                NeckTop.X = NeckTop.X
                                NeckTop.Y = NeckTop.Y
                                ' Garment type 1 draws the arc through DrawArcMarkings instead of
                                ' as a plain arc. The measured length comes from the same three
                                ' points either way.
                                If giGarmentType = 1 Then
                                    Call DrawArcMarkings(NeckTop, dpP1, FNeckPt)
                                Else
                                    Call AddArcBP(NeckTop, dpP1, FNeckPt)
                                End If
                                gdFNeckLength = LENGTHOFARC(NeckTop, dpP1, FNeckPt)
                        End Select

                        ' Component 2 draws the lower arc on the front-facing layer.
                        If giComponentFlag = 2 Then
                            gActiveCAD.SetLayer(-1, modLayerConstants.FACINGFRONT)
                            gActiveCAD.SetColor(-1, modLayerConstants.colFacingFront)
                        End If
                        dpP1.X = CfNeckPt.X - 0.25
                        dpP1.Y = CfNeckPt.Y

                        ' The lower arc ends at NeckBottom's unmoved position, while the upper arc
                        ' starts at the moved NeckTop. The space between them is the dart opening.
                        dpP2.X = gdpFNeckPt.X + 0.6875
                        dpP2.Y = CfNeckPt.Y + 0.8125
                        If giGarmentType = 1 Then
                            Call DrawArcMarkings(CfNeckPt, dpP1, dpP2)
                        Else
                            Call AddArcBP(CfNeckPt, dpP1, dpP2)
                        End If
                        gdFNeckLength = gdFNeckLength + LENGTHOFARC(CfNeckPt, dpP1, dpP2)

                    ' FDarts 7 moves all three arc points through LinePt before drawing a single
                    ' arc, with its middle point 0.25 from the center front.
                    Case 7
                        dpP1.X = -0.25
                        dpP1.Y = CfNeckPt.Y
                        Select Case udtStyle.FDarts
                            Case 7
                                LegLength = LINELENGTH(FUDartPoint, CfNeckPt)
                                LinePt(FUDartPoint, CfNeckPt, LegLength, SideDartAngle, CfNeckPt)
                                LegLength = LINELENGTH(FUDartPoint, dpP1)
                                LinePt(FUDartPoint, dpP1, LegLength, SideDartAngle, dpP1)
                                LegLength = LINELENGTH(FUDartPoint, FNeckPt)
                                LinePt(FUDartPoint, FNeckPt, LegLength, SideDartAngle, FNeckPt)
                        End Select

                        Call AddArcBP(FNeckPt, dpP1, CfNeckPt)
                        gdFNeckLength = LENGTHOFARC(FNeckPt, dpP1, CfNeckPt)

                    Case Else
                        Select Case modLIBGlobals.giFBodySide
                            Case 1
                                FNeckPt.X = -FNeckPt.X
                                dpP1.X = 0.25
                                dpP1.Y = CfNeckPt.Y
                                Call AddArcBP(FNeckPt, dpP1, CfNeckPt)
                            Case Else
                                dpP1.X = -0.25
                                dpP1.Y = CfNeckPt.Y
                                If modLIBGlobals.giGarmentType = 1 Then
                                    Call DrawArcMarkings(FNeckPt, dpP1, CfNeckPt)
                                Else
                                    Call AddArcBP(FNeckPt, dpP1, CfNeckPt)
                                End If
                                ' For other dart codes, a single arc runs from the neck point to
                                ' the center front, with its middle point at X −0.25.
                                gdFNeckLength = LENGTHOFARC(FNeckPt, dpP1, CfNeckPt)
                        End Select
                End Select
                ' The possibly moved neck point becomes the new shared gdpFNeckPt for every branch
                ' except side 1.
                gdpFNeckPt.X = FNeckPt.X
                gdpFNeckPt.Y = FNeckPt.Y
        End Select
    End Sub
    '**********************************************************************************
    'This procedure draws the front neckline
    '**********************************************************************************
    Friend Sub DrawJeweledVeeNeckline(ByVal FNeckPt As Point2d, ByVal iLayerNum As Integer, _
        ByVal LayerColor As Color)
        ' FShldPt0 is the point 1 unit along the arc from dpP0 toward the neck point, so the
        ' straight vee leg starts on that curve.
        Dim FShldPt0 As New Point2d


        GetExtensions(FExtension, BExtension)
        GetCfNeckPoint(CfNeckPt)
        Call gActiveCAD.SetLayer(-1, iLayerNum)
        Call gActiveCAD.SetColor(-1, LayerColor)
        ' dpP0 = (FNeckWidth, Cf − 0.25 + FNeckHeight), and the middle point sits 0.25 to its
        ' left. With Cf 14 and both settings 0, that gives (0, 13.75) and (−0.25, 13.75).
        dpP0.X = udtSetting.FNeckWidth
        dpP0.Y = udtMeas.Cf - 0.25 + udtSetting.FNeckHeight

        dpP1.X = -0.25 + udtSetting.FNeckWidth
        dpP1.Y = dpP0.Y

        Call LocatePtArc(dpP0, dpP1, FNeckPt, 1, FShldPt0)

        ' Side 1 negates X for both the neck point and FShldPt0, then draws the curve and the
        ' straight line to the center front, without setting gdFNeckLength.
        Select Case giFBodySide
            Case 1
                FNeckPt.X = -FNeckPt.X
                dpP1.X = FNeckPt.X
                dpP1.Y = FNeckPt.Y - 0.25
                FShldPt0.X = -FShldPt0.X
                Call AddArcBP(FNeckPt, dpP1, FShldPt0)
                Call AddLineBP(CfNeckPt, FShldPt0)
            Case Else
                Select Case modStructures.udtStyleText.UStyle
                    ' For these named styles, the curve and the straight line are drawn plainly,
                    ' and only the curve's length goes into gdFNeckLength.
                    Case "Asymmetry 1", "Asymmetry 2", "Chevron", "Circles 1", "Lightning", "Rectangles 1", "Rectangles 2", "Squared Away", "Triangles 1"
                        dpP1.X = FNeckPt.X
                        dpP1.Y = FNeckPt.Y - 0.25
                        If giFBodySide = 1 Then
                            FNeckPt.X = -FNeckPt.X
                            dpP1.X = FNeckPt.X
                            dpP1.Y = FNeckPt.Y - 0.25
                            FShldPt0.X = CfNeckPt.X + 1 + udtSetting.FNeckWidth
                        End If
                        Call AddArcBP(FNeckPt, dpP1, FShldPt0)
                        gdFNeckLength = LENGTHOFARC(FNeckPt, dpP1, FShldPt0)
                        Call AddLineBP(CfNeckPt, FShldPt0)
                    Case Else
                        dpP1.X = FNeckPt.X
                        dpP1.Y = FNeckPt.Y - 0.25
                        ' In the default case, the curve runs from FShldPt0 to the neck point,
                        ' with its middle point 0.25 below the neck point, and its length is
                        ' recorded.
                        Call AddArcBP(FShldPt0, dpP1, FNeckPt)
                        gdFNeckLength = LENGTHOFARC(FShldPt0, dpP1, FNeckPt)


                        ' With no closure (UClosure 0 or 5), the straight leg is plain for
                        ' asymmetric garments, garment type 5 and FDarts 7, 14, 15 or 18, and also
                        ' when gbFlareCf is set. Otherwise DrawCF marks it as the fold and a seam
                        ' allowance may follow.
                        Select Case udtStyle.UClosure
                            Case 0, 5
                                If gbAsymmetry Or (giGarmentType = 5) Or _
                                  (udtStyle.FDarts = 7) Or (udtStyle.FDarts = 14) Or _
                                  (udtStyle.FDarts = 15) Or (udtStyle.FDarts = 18) Then
                                    Call AddLineBP(FShldPt0, CfNeckPt)
                                Else
                                    If gbFlareCf Then
                                        Call AddLineBP(FShldPt0, CfNeckPt)
                                    Else
                                        Call DrawCF(FShldPt0, CfNeckPt)
                                        ' Seam allowance: P0 and P1 are SeamAll along the leg from
                                        ' each end, then moved SeamAll through LinePt with
                                        ' ±gdRAngle. The line through them is intersected with the
                                        ' vertical line X = FExtension to find Int1, where the
                                        ' seam meets the extension.
                                        If udtSetting.SeamAll > 0 Then
                                            Call Locate(FShldPt0, CfNeckPt, udtSetting.SeamAll, P0)
                                            Call LinePt(FShldPt0, P0, udtSetting.SeamAll, gdRAngle, P0)
                                            Call Locate(CfNeckPt, FShldPt0, udtSetting.SeamAll, P1)
                                            Call LinePt(CfNeckPt, P1, udtSetting.SeamAll, -gdRAngle, P1)
                                            dpP0.X = FExtension
                                            dpP0.Y = CfNeckPt.Y
                                            dpP1.X = FExtension
                                            dpP1.Y = 0
                                            Call FindInt(P0, P1, dpP0, dpP1, Int1)
                                            Call DrawHemlineSeam(P0, Int1)
                                            dpP0.X = FExtension
                                            dpP0.Y = CfNeckPt.Y
                                            Call DrawCF(dpP0, Int1)
                                            ' With a negative distance, P1 becomes a point SeamAll
                                            ' from P0 on the side away from the old P1. Short seam
                                            ' marks then close the corner at P0.
                                            Call Locate(P0, P1, -udtSetting.SeamAll, P1)
                                            Call DrawHemlineSeam(P1, P0)
                                            Call LinePt(P1, P0, udtSetting.SeamAll, -gdRAngle, P0)
                                            Call DrawHemlineSeam(P0, P1)
                                        End If
                                    End If
                                End If
                            Case Else
                                Call AddLineBP(FShldPt0, CfNeckPt)
                        End Select
                End Select
        End Select

    End Sub
    '**********************************************************************************
    'This procedure draws the front neckline
    '**********************************************************************************
    Friend Sub DrawScoopNeckline(ByVal FUDartPoint As Point2d, ByVal FNeckPt As Point2d, ByVal SideDartAngle As Double, _
        ByVal iLayerNum As Integer, ByVal LayerColor As Color)
        Dim FShldPt0 As Point2d
        Dim udtNewNeckPt As Point2d
        Dim udtUDartEnd As Point2d
        Dim udtDartTop As Point2d
        Dim udtMidPt As Point2d

        ' Sets the drawing layer and refills the module CfNeckPt. This drawer reads its dart point
        ' from the ByVal parameter, not from the module field.
        Call gActiveCAD.SetLayer(-1, iLayerNum)
        Call gActiveCAD.SetColor(-1, LayerColor)

        Call GetCfNeckPoint(CfNeckPt)

        Select Case modLIBGlobals.giFBodySide
            Case 1
                ' On side 1, code 58 adds a corner point udtUDartEnd 1 unit outward and
                ' FNeckHeight higher than FShldPt0. For example, neck X 3 gives FShldPt0.X 2.3125
                ' and a corner at 3.3125 when the settings are 0.
                Select Case udtStyle.FNeckline
                    Case 58
                        dpP0.X = -FNeckPt.X
                        dpP0.Y = FNeckPt.Y
                        FShldPt0.X = dpP0.X - 0.6875 - udtSetting.FNeckWidth
                        FShldPt0.Y = CfNeckPt.Y + 1.8125 + udtSetting.FNeckHeight

                        udtUDartEnd.X = FShldPt0.X + 1 - udtSetting.FNeckWidth
                        udtUDartEnd.Y = FShldPt0.Y + udtSetting.FNeckHeight
                        Call AddLineBP(dpP0, udtUDartEnd)
                        Call AddLineBP(udtUDartEnd, FShldPt0)

                        dpP1.X = 0.25
                        dpP1.Y = CfNeckPt.Y
                        Call AddArcBP(CfNeckPt, dpP1, FShldPt0)
                    Case Else
                        dpP0.X = -FNeckPt.X
                        dpP0.Y = FNeckPt.Y

                        dpP1.X = CfNeckPt.X + 0.25
                        dpP1.Y = CfNeckPt.Y
                        ' Side 1 mirrors the default scoop: the neck point's X is negated, and
                        ' FShldPt0 sits 0.6875 + FNeckWidth inward from it and 1.8125 +
                        ' FNeckHeight above the center front.
                        FShldPt0.X = dpP0.X - 0.6875 - udtSetting.FNeckWidth
                        FShldPt0.Y = CfNeckPt.Y + 1.8125 + udtSetting.FNeckHeight
                        Call AddLineBP(dpP0, FShldPt0)
                        Call AddArcBP(CfNeckPt, dpP1, FShldPt0)
                End Select

            Case Else
                If giComponentFlag <> 2 Then
                    ' The two Katori styles draw the shoulder-side line on USFRONT and the center
                    ' arc on UFRONT (Single) or UCFRONT (Double). They store FShldPt0 in
                    ' gdpRaglanFMidNeck and sum the line and arc into gdFNeckLength.
                    Select Case udtStyleText.UStyle
                        Case "Katori Blouse Single"
                            dpP1.X = -0.25
                            dpP1.Y = CfNeckPt.Y

                            FShldPt0.X = FNeckPt.X + 0.6875 + udtSetting.FNeckWidth
                            FShldPt0.Y = CfNeckPt.Y + 1.8125 + udtSetting.FNeckHeight

                            gdpRaglanFMidNeck.X = FShldPt0.X
                            gdpRaglanFMidNeck.Y = FShldPt0.Y

                            gActiveCAD.SetLayer(-1, modLayerConstants.USFRONT)
                            gActiveCAD.SetColor(-1, modLayerConstants.colUSFront)
                            Call AddLineBP(FNeckPt, FShldPt0)

                            gActiveCAD.SetLayer(-1, modLayerConstants.UFRONT)
                            gActiveCAD.SetColor(-1, modLayerConstants.colUFront)
                            Call AddArcBP(CfNeckPt, dpP1, FShldPt0)

                            gdpFNeckPt.X = FNeckPt.X
                            gdpFNeckPt.Y = FNeckPt.Y

                            gdFNeckLength = LENGTHOFARC(CfNeckPt, dpP1, FShldPt0) + _
                            LINELENGTH(FNeckPt, FShldPt0)

                        Case "Katori Blouse Double"
                            dpP1.X = -0.25
                            dpP1.Y = CfNeckPt.Y

                            FShldPt0.X = FNeckPt.X + 0.6875 + udtSetting.FNeckWidth
                            FShldPt0.Y = CfNeckPt.Y + 1.8125 + udtSetting.FNeckHeight

                            gdpRaglanFMidNeck.X = FShldPt0.X
                            gdpRaglanFMidNeck.Y = FShldPt0.Y

                            gActiveCAD.SetLayer(-1, modLayerConstants.USFRONT)
                            gActiveCAD.SetColor(-1, modLayerConstants.colUSFront)
                            Call AddLineBP(FNeckPt, FShldPt0)

                            gActiveCAD.SetLayer(-1, modLayerConstants.UCFRONT)
                            gActiveCAD.SetColor(-1, modLayerConstants.colUCFront)
                            Call AddArcBP(CfNeckPt, dpP1, FShldPt0)

                            gdpFNeckPt.X = FNeckPt.X
                            gdpFNeckPt.Y = FNeckPt.Y

                            gdFNeckLength = LENGTHOFARC(CfNeckPt, dpP1, FShldPt0) + _
                              LINELENGTH(FNeckPt, FShldPt0)
                        Case Else
                            ' Every other style jumps to the same code used when giComponentFlag
                            ' is 2.
                            GoTo DrawScoopNeck
                    End Select
                Else
DrawScoopNeck:
                    dpP1.X = -0.25
                    dpP1.Y = CfNeckPt.Y

                    ' FShldPt0 = (neck X + 0.6875 + FNeckWidth, CF Y + 1.8125 + FNeckHeight). With
                    ' neck X −3, CF Y 12 and both settings 0, that is (−2.3125, 13.8125).
                    FShldPt0.X = FNeckPt.X + 0.6875 + udtSetting.FNeckWidth
                    FShldPt0.Y = CfNeckPt.Y + 1.8125 + udtSetting.FNeckHeight
                    Select Case udtStyle.FDarts
                        Case 7
                            LegLength = LINELENGTH(FUDartPoint, CfNeckPt)
                            LinePt(FUDartPoint, CfNeckPt, LegLength, SideDartAngle, CfNeckPt)
                            LegLength = LINELENGTH(FUDartPoint, dpP1)
                            LinePt(FUDartPoint, dpP1, LegLength, SideDartAngle, dpP1)
                            LegLength = LINELENGTH(FUDartPoint, FShldPt0)
                            LinePt(FUDartPoint, FShldPt0, LegLength, SideDartAngle, FShldPt0)
                    End Select

                    ' The center arc's length is stored first, and the straight shoulder-side part
                    ' is added to it below.
                    Call AddArcBP(CfNeckPt, dpP1, FShldPt0)
                    gdFNeckLength = LENGTHOFARC(CfNeckPt, dpP1, FShldPt0)

                    ' Code 58 puts a corner point 1 unit farther from the center front and
                    ' FNeckHeight higher than FShldPt0, draws two lines through it, adds both to
                    ' the length, and jumps past the dart handling.
                    Select Case udtStyle.FNeckline
                        Case 58
                            udtNewNeckPt.X = FShldPt0.X - 1 + udtSetting.FNeckWidth
                            udtNewNeckPt.Y = FShldPt0.Y + udtSetting.FNeckHeight
                            Call AddLineBP(FNeckPt, udtNewNeckPt)
                            Call AddLineBP(udtNewNeckPt, FShldPt0)

                            gdpFNeckPt.X = FNeckPt.X
                            gdpFNeckPt.Y = FNeckPt.Y

                            gdFNeckLength = gdFNeckLength + _
                             LINELENGTH(FNeckPt, udtNewNeckPt) + LINELENGTH(udtNewNeckPt, FShldPt0)
                            GoTo DrawScoopNeckExit

                    End Select

                    ' FDarts 6 moves the neck point, and a copy of FShldPt0 called udtDartTop,
                    ' through LinePt with SideDartAngle. The shoulder-side line ends at
                    ' udtDartTop, so the gap up to FShldPt0 is the dart opening.
                    Select Case udtStyle.FDarts
                        Case 6

                            LegLength = LINELENGTH(FUDartPoint, FNeckPt)
                            LinePt(FUDartPoint, FNeckPt, LegLength, SideDartAngle, FNeckPt)

                            LegLength = LINELENGTH(FUDartPoint, FShldPt0)
                            LinePt(FUDartPoint, FShldPt0, LegLength, SideDartAngle, udtDartTop)
                            ' TrueDartEnd writes into FUDartPoint, which here is the ByVal
                            ' parameter. Only this call's copy changes, and the dart legs below
                            ' then run to that adjusted point.
                            If modLIBGlobals.giComponentFlag = 1 Then
                                Call TrueDartEnd(udtDartTop, FShldPt0, CfNeckPt, FUDartPoint, FUDartPoint)
                                Select Case udtStyle.FDartShape
                                    ' FDartShape 1 draws curved legs. Each curve bends through a
                                    ' point found by going 0.25 from the leg's midpoint, turned by
                                    ' gdRAngle (one sign per leg), so the two legs bow in opposite
                                    ' directions.
                                    Case 1
                                        LocateMid(FUDartPoint, udtDartTop, udtMidPt)
                                        LegLength = LINELENGTH(FUDartPoint, udtMidPt)
                                        LinePt(udtMidPt, FUDartPoint, LegLength, -gdRAngle, dpP2)
                                        Call Locate(udtMidPt, dpP2, 0.25, dpP2)
                                        Call DrawCurvedUpperDartLeg(FUDartPoint, dpP2, udtDartTop)

                                        LocateMid(FUDartPoint, FShldPt0, udtMidPt)
                                        LegLength = LINELENGTH(FUDartPoint, udtMidPt)
                                        LinePt(udtMidPt, FUDartPoint, LegLength, gdRAngle, dpP2)
                                        Call Locate(udtMidPt, dpP2, 0.25, dpP2)
                                        Call DrawCurvedUpperDartLeg(FUDartPoint, dpP2, FShldPt0)
                                    Case Else
                                        Call DrawDartLeg(udtDartTop, FUDartPoint)
                                        Call DrawDartLeg(FShldPt0, FUDartPoint)
                                End Select
                            End If

                            Call AddLineBP(FNeckPt, udtDartTop)
                        Case 7
                            LegLength = LINELENGTH(FUDartPoint, FNeckPt)
                            LinePt(FUDartPoint, FNeckPt, LegLength, SideDartAngle, FNeckPt)
                            Call AddLineBP(FNeckPt, FShldPt0)
                        Case Else
                            Call AddLineBP(FNeckPt, FShldPt0)
                    End Select
                    gdpFNeckPt.X = FNeckPt.X
                    gdpFNeckPt.Y = FNeckPt.Y
                    ' The added segment runs to udtDartTop for FDarts 6, because that is where the
                    ' drawn line ends; for every other code it runs to FShldPt0.
                    gdFNeckLength = gdFNeckLength + LINELENGTH(FNeckPt, If(udtStyle.FDarts = 6, udtDartTop, FShldPt0))
DrawScoopNeckExit:
                End If


        End Select


    End Sub
    '**********************************************************************************
    'This procedure draws the front neckline
    '**********************************************************************************
    Friend Sub DrawVeeNeckline(ByVal FUDartPoint As Point2d, ByVal FNeckPt As Point2d, ByVal SideDartAngle As Double, _
        ByVal iLayerNum As Integer, ByVal LayerColor As Color)

        Call gActiveCAD.SetLayer(-1, iLayerNum)
        Call gActiveCAD.SetColor(-1, LayerColor)
        ' FExtension is refilled here because the no-closure branch starts the vee at the
        ' extension line instead of at CfNeckPt.
        GetExtensions(FExtension, BExtension)

        GetCfNeckPoint(CfNeckPt)

        Select Case modLIBGlobals.giFBodySide
            ' Side 1 draws one straight line from the mirrored neck point to the center front and
            ' exits, leaving gdFNeckLength and gdpFNeckPt unchanged.
            Case 1
                dpP0.X = -FNeckPt.X
                dpP0.Y = FNeckPt.Y
                Call AddLineBP(dpP0, CfNeckPt)
                Exit Sub
            Case Else

                Select Case modStructures.udtStyleText.UStyle
                    ' The named styles and FDarts 14, 15 and 18 draw a plain line and exit early,
                    ' so the gdpFNeckPt write at the end is skipped for them.
                    Case "Asymmetry 1", "Asymmetry 2", "Chevron", "Circles 1", "Lightning", "Rectangles 1", "Rectangles 2", "Squared Away", "Triangles 1"
                        '*****************
                        Call AddLineBP(FNeckPt, CfNeckPt)
                        gdFNeckLength = LINELENGTH(CfNeckPt, FNeckPt)
                        Exit Sub

                    Case Else
                        '******* Draw Interior Details *******
                        Select Case modStructures.udtStyle.FDarts
                            Case 14, 15, 18
                                '*****************
                                Call AddLineBP(FNeckPt, CfNeckPt)
                                gdFNeckLength = LINELENGTH(CfNeckPt, FNeckPt)
                                Exit Sub
                        End Select
                End Select

                '******* Draw Outside Details *******
                Select Case udtStyle.UClosure
                    Case 0, 5
                        ' With no closure, the vee starts at (FExtension, CF Y), and with FDarts 7
                        ' both of its ends are moved through LinePt first.
                        dpP0.X = FExtension
                        dpP0.Y = CfNeckPt.Y
                        Select Case udtStyle.FDarts
                            Case 7
                                LegLength = LINELENGTH(FUDartPoint, dpP0)
                                LinePt(FUDartPoint, dpP0, LegLength, SideDartAngle, dpP0)
                                LegLength = LINELENGTH(FUDartPoint, FNeckPt)
                                LinePt(FUDartPoint, FNeckPt, LegLength, SideDartAngle, FNeckPt)
                        End Select

                        If gbFlareCf Then
                            Call AddLineBP(dpP0, FNeckPt)
                        Else
                            ' For the "Twist" style this branch draws nothing and leaves
                            ' gdFNeckLength as it was. The other styles draw the line as markings,
                            ' unless the garment is asymmetric, FDarts is 7 or the garment type is
                            ' 5.
                            If udtStyleText.UStyle <> "Twist" Then
                                If (Not gbAsymmetry) And (Not (udtStyle.FDarts = 7)) And (giGarmentType <> 5) Then
                                    Call DrawMarkings(dpP0, FNeckPt)
                                Else
                                    Call AddLineBP(dpP0, FNeckPt)
                                End If
                                gdFNeckLength = LINELENGTH(dpP0, FNeckPt)

                                ' The seam allowance uses the same construction as the jeweled vee
                                ' but with the turn signs swapped, because the line runs from the
                                ' extension toward the neck instead of the other way.
                                If udtSetting.SeamAll > 0 And (Not gbAsymmetry) And (Not modStructures.udtStyle.CFBoxPleat) And (Not (udtStyle.FDarts = 7)) And (giGarmentType <> 5) Then
                                    Call Locate(dpP0, FNeckPt, udtSetting.SeamAll, P0)
                                    Call LinePt(dpP0, P0, udtSetting.SeamAll, -gdRAngle, P0)

                                    Call Locate(FNeckPt, dpP0, udtSetting.SeamAll, P1)
                                    Call LinePt(FNeckPt, P1, udtSetting.SeamAll, gdRAngle, P1)
                                    dpP0.X = FExtension
                                    dpP0.Y = CfNeckPt.Y
                                    dpP1.X = FExtension
                                    dpP1.Y = 0
                                    Call FindInt(P0, P1, dpP0, dpP1, Int1)
                                    Call DrawHemlineSeam(P1, Int1)
                                    dpP0.X = FExtension
                                    dpP0.Y = CfNeckPt.Y
                                    Call DrawCF(dpP0, Int1)
                                    ' A negative distance places the new P0 SeamAll beyond P1 on
                                    ' the side away from the old P0, for the short closing marks.
                                    Call Locate(P1, P0, -udtSetting.SeamAll, P0)
                                    Call DrawHemlineSeam(P1, P0)
                                    Call LinePt(P0, P1, udtSetting.SeamAll, -gdRAngle, P1)
                                    Call DrawHemlineSeam(P0, P1)
                                End If
                            End If
                        End If
                    Case Else
                        ' With any other closure, the line runs from CfNeckPt itself, and FDarts 7
                        ' moves both ends first.
                        Select Case udtStyle.FDarts
                            Case 7
                                LegLength = LINELENGTH(FUDartPoint, CfNeckPt)
                                LinePt(FUDartPoint, CfNeckPt, LegLength, SideDartAngle, CfNeckPt)
                                LegLength = LINELENGTH(FUDartPoint, FNeckPt)
                                LinePt(FUDartPoint, FNeckPt, LegLength, SideDartAngle, FNeckPt)
                        End Select

                        Call AddLineBP(CfNeckPt, FNeckPt)
                        gdFNeckLength = LINELENGTH(CfNeckPt, FNeckPt)
                End Select
        End Select

        ' Reached only by the branches that did not exit early; this publishes the possibly moved
        ' neck point.
        gdpFNeckPt.X = FNeckPt.X
        gdpFNeckPt.Y = FNeckPt.Y
    End Sub
    '**********************************************************************************
    'This procedure draws the front neckline
    '**********************************************************************************
    Friend Sub DrawCurvedVeeNeckline(ByVal FUDartPoint As Point2d, ByVal FNeckPt As Point2d, ByVal SideDartAngle As Double, _
        ByVal iLayerNum As Integer, ByVal LayerColor As Color)


        Call gActiveCAD.SetLayer(-1, iLayerNum)
        Call gActiveCAD.SetColor(-1, LayerColor)

        GetExtensions(FExtension, BExtension)
        GetCfNeckPoint(CfNeckPt)
        Select Case modLIBGlobals.giFBodySide
            Case 1
                ' On side 1, the middle point is offset 0.25 outward and 0.25 up from the center
                ' front, with the settings subtracted on X. With CF X 0 and settings 0, that gives
                ' (0.25, CF Y + 0.25).
                dpP0.X = -FNeckPt.X
                dpP0.Y = FNeckPt.Y


                dpP1.X = CfNeckPt.X + 0.25 - udtSetting.FNeckWidth
                dpP1.Y = CfNeckPt.Y + 0.25 + udtSetting.FNeckHeight
                Call AddArcBP(dpP0, dpP1, CfNeckPt)
                Exit Sub
            Case Else

                Select Case modStructures.udtStyleText.UStyle
                    ' This list leaves out "Chevron", which goes on to the closure branch and
                    ' there gets a straight line instead of a curve.
                    Case "Asymmetry 1", "Asymmetry 2", "Circles 1", "Lightning", "Rectangles 1", "Rectangles 2", "Squared Away", "Triangles 1"
                        '****************
                        dpP1.X = CfNeckPt.X - 0.25 + udtSetting.FNeckWidth
                        dpP1.Y = CfNeckPt.Y + 0.25 + udtSetting.FNeckHeight
                        Call AddArcBP(FNeckPt, dpP1, CfNeckPt)
                        gdFNeckLength = LENGTHOFARC(CfNeckPt, dpP1, FNeckPt)
                        Exit Sub

                    Case Else
                        Select Case modStructures.udtStyle.FDarts
                            Case 14, 15, 18
                                '*****************
                                dpP1.X = CfNeckPt.X - 0.25 + udtSetting.FNeckWidth
                                dpP1.Y = CfNeckPt.Y + 0.25 + udtSetting.FNeckHeight
                                Call AddArcBP(FNeckPt, dpP1, CfNeckPt)
                                gdFNeckLength = LENGTHOFARC(CfNeckPt, dpP1, FNeckPt)
                                Exit Sub

                        End Select
                End Select
                '******* Draw Outside Details *******
                Select Case udtStyle.UClosure
                    Case 0, 5
                        dpP0.X = FExtension
                        dpP0.Y = CfNeckPt.Y
                        Select Case udtStyle.FDarts
                            Case 7
                                LegLength = LINELENGTH(FUDartPoint, dpP0)
                                LinePt(FUDartPoint, dpP0, LegLength, SideDartAngle, dpP0)
                                LegLength = LINELENGTH(FUDartPoint, FNeckPt)
                                LinePt(FUDartPoint, FNeckPt, LegLength, SideDartAngle, FNeckPt)
                        End Select

                        If gbFlareCf Then
                            ' In every sub-branch, the middle point is the start point moved by
                            ' (−0.25 + FNeckWidth, 0.25 + FNeckHeight). For example, a start at
                            ' (1.5, 12) gives (1.25, 12.25).
                            dpP1.X = dpP0.X - 0.25 + udtSetting.FNeckWidth
                            dpP1.Y = dpP0.Y + 0.25 + udtSetting.FNeckHeight
                            Call AddArcBP(dpP0, dpP1, FNeckPt)
                        Else
                            dpP1.X = dpP0.X - 0.25 + udtSetting.FNeckWidth
                            dpP1.Y = dpP0.Y + 0.25 + udtSetting.FNeckHeight
                            If gbAsymmetry Or (udtStyle.FDarts = 7) Or (giGarmentType = 5) Then
                                Call AddArcBP(dpP0, dpP1, FNeckPt)
                            Else
                                Select Case udtStyleText.UStyle
                                    Case "Chevron"
                                        Call AddLineBP(dpP0, FNeckPt)
                                    Case "Curved Yokes"
                                        Call AddArcBP(dpP0, dpP1, FNeckPt)
                                    Case Else
                                        ' Only this default sub-branch records gdFNeckLength; the
                                        ' flare, asymmetric, Chevron and "Curved Yokes" paths
                                        ' leave it as it was.
                                        Call DrawArcMarkings(dpP0, dpP1, FNeckPt)
                                        gdFNeckLength = LENGTHOFARC(dpP0, dpP1, FNeckPt)
                                        If udtSetting.SeamAll > 0 And (Not (udtStyle.FDarts = 7)) And (giGarmentType <> 5) Then
                                            dpP1.X = dpP0.X - 0.25 + udtSetting.FNeckWidth
                                            dpP1.Y = dpP0.Y + 0.25 + udtSetting.FNeckHeight
                                            ' The curved seam is built from P2, 3 units along the
                                            ' arc, turned SeamAll off the arc through P3, which is
                                            ' 3 − SeamAll along. It runs from P1 through P2 to
                                            ' Int1, fixed at (FExtension, CF Y + SeamAll).
                                            Call LocatePtArc(dpP0, dpP1, FNeckPt, 3, P2)
                                            Call LocatePtArc(dpP0, dpP1, FNeckPt, 3 - udtSetting.SeamAll, P3)
                                            Call LinePt(P2, P3, udtSetting.SeamAll, gdRAngle, P2)
                                            Call Locate(dpP0, FNeckPt, udtSetting.SeamAll, P0)
                                            Call LinePt(dpP0, P0, udtSetting.SeamAll, -gdRAngle, P0)
                                            Call Locate(FNeckPt, dpP0, udtSetting.SeamAll, P1)
                                            Call LinePt(FNeckPt, P1, udtSetting.SeamAll, gdRAngle, P1)
                                            Int1.X = FExtension
                                            Int1.Y = CfNeckPt.Y + udtSetting.SeamAll
                                            Call DrawHemlineSeamCurve(P1, P2, Int1)
                                            dpP0.X = FExtension
                                            dpP0.Y = CfNeckPt.Y
                                            Call DrawCF(dpP0, Int1)
                                            Call Locate(P1, P0, -udtSetting.SeamAll, P0)
                                            Call DrawHemlineSeam(P1, P0)
                                            Call LinePt(P0, P1, udtSetting.SeamAll, -gdRAngle, P1)
                                            Call DrawHemlineSeam(P0, P1)
                                        End If
                                End Select
                            End If
                        End If
                    Case Else
                        ' With other closures, FDarts 7 moves the center-front and neck points
                        ' before the arc is drawn from CfNeckPt itself.
                        Select Case udtStyle.FDarts
                            Case 7
                                LegLength = LINELENGTH(FUDartPoint, CfNeckPt)
                                LinePt(FUDartPoint, CfNeckPt, LegLength, SideDartAngle, CfNeckPt)
                                LegLength = LINELENGTH(FUDartPoint, FNeckPt)
                                LinePt(FUDartPoint, FNeckPt, LegLength, SideDartAngle, FNeckPt)
                                dpP1.X = 0
                                dpP1.Y = CfNeckPt.Y
                                LegLength = LINELENGTH(FUDartPoint, dpP1)
                                LinePt(FUDartPoint, dpP1, LegLength, SideDartAngle, dpP0)
                        End Select

                        dpP1.X = CfNeckPt.X - 0.25 + udtSetting.FNeckWidth
                        dpP1.Y = CfNeckPt.Y + 0.25 + udtSetting.FNeckHeight
                        Call AddArcBP(CfNeckPt, dpP1, FNeckPt)
                        gdFNeckLength = LENGTHOFARC(CfNeckPt, dpP1, FNeckPt)
                        ' Closures 1 and 2 add a horizontal line from the center front out to the
                        ' extension X.
                        Select Case udtStyle.UClosure
                            Case 1, 2
                                dpP1.X = FExtension
                                dpP1.Y = CfNeckPt.Y
                                Call AddLineBP(CfNeckPt, dpP1)
                        End Select
                End Select
        End Select

        gdpFNeckPt.X = FNeckPt.X
        gdpFNeckPt.Y = FNeckPt.Y
    End Sub
    '**********************************************************************************
    'This procedure draws the front neckline
    '**********************************************************************************
    Friend Sub DrawSweetHeartNeckline(ByVal BustAdj As Double, ByVal FUDartPoint As Point2d, _
        ByVal FNeckPt As Point2d, ByVal SideDartAngle As Double, _
        ByVal iLayerNum As Integer, ByVal LayerColor As Color)
        Dim FShldPt0 As Point2d
        Dim CfNeckPt As Point2d
        Dim OtherCircle1 As Point2d
        Dim OtherCircle2 As Point2d
        Dim OtherCircle3 As Point2d
        ' Passed unchanged as the last argument of FindArcInt in the seam-allowance construction.
        Dim CirRadius As Long = -1

        Call gActiveCAD.SetLayer(-1, iLayerNum)
        Call gActiveCAD.SetColor(-1, LayerColor)
        Call GetCfNeckPoint(CfNeckPt)


        Select Case modLIBGlobals.giFBodySide
            Case 1
                ' On side 1, FShldPt0 sits 0.5 + FNeckWidth inward from the mirrored neck point,
                ' at Y = Cf − FNeckDepth + 1 + 2·BustAdj + FNeckHeight. For example, Cf 14, depth
                ' 3 and BustAdj 0.25 give 12.5, and neck X 3 gives 2.5.
                dpP0.X = -FNeckPt.X
                dpP0.Y = FNeckPt.Y
                FShldPt0.X = -FNeckPt.X - 0.5 - udtSetting.FNeckWidth
                FShldPt0.Y = udtMeas.Cf - udtSetting.FNeckDepth + 1 + BustAdj * 2 + udtSetting.FNeckHeight
                Call AddLineBP(dpP0, FShldPt0)
                ' The arc's middle point sits 0.25 from FShldPt0 at the same height, on the far
                ' side from the center front, so the curve leaves the corner level before sweeping
                ' to the center front.
                P1.X = FShldPt0.X - 0.25
                P1.Y = FShldPt0.Y
                Call AddArcBP(FShldPt0, P1, CfNeckPt)

            Case Else
                If giComponentFlag <> 2 Then
                    Select Case modStructures.udtStyleText.UStyle
                        ' The Katori styles draw the straight part on USFRONT and the curve on
                        ' UFRONT or UCFRONT, store the corner point in gdpRaglanFMidNeck, and
                        ' record the straight and curved lengths together.
                        Case "Katori Blouse Single"
                            '*************************************
                            FShldPt0.X = FNeckPt.X + 0.5 + udtSetting.FNeckWidth
                            FShldPt0.Y = udtMeas.Cf - udtSetting.FNeckDepth + 1 + BustAdj * 2 + udtSetting.FNeckHeight

                            gdpRaglanFMidNeck.X = FShldPt0.X
                            gdpRaglanFMidNeck.Y = FShldPt0.Y

                            gActiveCAD.SetLayer(-1, modLayerConstants.USFRONT)
                            gActiveCAD.SetColor(-1, modLayerConstants.colUSFront)
                            Call AddLineBP(FNeckPt, FShldPt0)

                            gActiveCAD.SetLayer(-1, modLayerConstants.UFRONT)
                            gActiveCAD.SetColor(-1, modLayerConstants.colUFront)
                            P1.X = FShldPt0.X + 0.25
                            P1.Y = FShldPt0.Y
                            Call AddArcBP(FShldPt0, P1, CfNeckPt)

                            gdpFNeckPt.X = FNeckPt.X
                            gdpFNeckPt.Y = FNeckPt.Y

                            gdFNeckLength = LENGTHOFARC(FShldPt0, P1, CfNeckPt) + _
                                  LINELENGTH(FNeckPt, FShldPt0)
                        Case "Katori Blouse Double"
                            '*************************************
                            FShldPt0.X = FNeckPt.X + 0.5 + udtSetting.FNeckWidth
                            FShldPt0.Y = udtMeas.Cf - udtSetting.FNeckDepth + 1 + BustAdj * 2 + udtSetting.FNeckHeight

                            gdpRaglanFMidNeck.X = FShldPt0.X
                            gdpRaglanFMidNeck.Y = FShldPt0.Y

                            gActiveCAD.SetLayer(-1, modLayerConstants.USFRONT)
                            gActiveCAD.SetColor(-1, modLayerConstants.colUSFront)
                            Call AddLineBP(FNeckPt, FShldPt0)

                            gActiveCAD.SetLayer(-1, modLayerConstants.UCFRONT)
                            gActiveCAD.SetColor(-1, modLayerConstants.colUCFront)
                            P1.X = FShldPt0.X + 0.25
                            P1.Y = FShldPt0.Y
                            Call AddArcBP(FShldPt0, P1, CfNeckPt)

                            gdpFNeckPt.X = FNeckPt.X
                            gdpFNeckPt.Y = FNeckPt.Y

                            gdFNeckLength = LENGTHOFARC(FShldPt0, P1, CfNeckPt) + _
                                  LINELENGTH(FNeckPt, FShldPt0)
                        ' The named styles draw the same line and curve plainly, without recording
                        ' a length.
                        Case "Asymmetry 1", "Asymmetry 2", "Circles 1", "Lightning", "Rectangles 1", "Rectangles 2", "Squared Away", "Triangles 1"
                            '*************************************
                            FShldPt0.X = FNeckPt.X + 0.5 + udtSetting.FNeckWidth
                            FShldPt0.Y = udtMeas.Cf - udtSetting.FNeckDepth + 1 + BustAdj * 2 + udtSetting.FNeckHeight
                            Call AddLineBP(FNeckPt, FShldPt0)
                            P1.X = FShldPt0.X + 0.25
                            P1.Y = FShldPt0.Y
                            Call AddArcBP(FShldPt0, P1, CfNeckPt)
                        Case Else
                            GoTo DrawSweetHeartNeck
                    End Select
                Else

DrawSweetHeartNeck:
                    Select Case udtStyle.FDarts
                        ' FDarts 14, 15 and 18 draw plain shapes and exit, skipping the gdpFNeckPt
                        ' write at the end.
                        Case 14, 15, 18
                            '*************************************
                            FShldPt0.X = FNeckPt.X + 0.5 + udtSetting.FNeckWidth
                            FShldPt0.Y = udtMeas.Cf - udtSetting.FNeckDepth + 1 + BustAdj * 2 + udtSetting.FNeckHeight
                            Call AddLineBP(FNeckPt, FShldPt0)
                            P1.X = FShldPt0.X + 0.25
                            P1.Y = FShldPt0.Y
                            Call AddArcBP(FShldPt0, P1, CfNeckPt)
                            Exit Sub
                        Case Else
                            ' Here the corner's X comes from the shared gdpFNeckPt, not the
                            ' FNeckPt argument. The two differ when a caller passes another point,
                            ' as DrawRaglanFrontNeckline does with gdpRaglanFMidNeck.
                            FShldPt0.X = gdpFNeckPt.X + 0.5
                            FShldPt0.Y = udtMeas.Cf - udtSetting.FNeckDepth + 1
                            FShldPt0.X = FShldPt0.X + udtSetting.FNeckWidth
                            FShldPt0.Y = FShldPt0.Y + (BustAdj * 2) + udtSetting.FNeckHeight
                            Select Case udtStyle.FDarts
                                Case 7
                                    LegLength = LINELENGTH(FUDartPoint, FNeckPt)
                                    LinePt(FUDartPoint, FNeckPt, LegLength, SideDartAngle, FNeckPt)
                                    LegLength = LINELENGTH(FUDartPoint, FShldPt0)
                                    LinePt(FUDartPoint, FShldPt0, LegLength, SideDartAngle, FShldPt0)
                            End Select
                            ' With no closure, the straight part is drawn as markings unless the
                            ' garment is asymmetric, FDarts is 7 or the garment type is 5. Other
                            ' closures always get a plain line.
                            If udtStyle.UClosure = 0 Or udtStyle.UClosure = 5 Then
                                If gbAsymmetry Or udtStyle.FDarts = 7 Or (giGarmentType = 5) Then
                                    Call AddLineBP(FNeckPt, FShldPt0)
                                Else
                                    Call DrawMarkings(FNeckPt, FShldPt0)
                                End If
                            Else
                                Call AddLineBP(FNeckPt, FShldPt0)
                            End If

                            ' OtherCircle1 is set to (0, 20) and passed as given to FindArcInt in
                            ' the seam construction below.
                            OtherCircle1.X = 0
                            OtherCircle1.Y = 20
                            Select Case udtStyle.FDarts
                                Case 7
                                    ' With FDarts 7, the curve's middle point is 0.25 along the
                                    ' straight part from the corner, moved 0.25 through LinePt
                                    ' with −gdRAngle, and the center-front point is moved by the
                                    ' dart angle. Otherwise the middle point is 0.25 to the side
                                    ' of the corner.
                                    Call Locate(FShldPt0, FNeckPt, 0.25, P1)
                                    Call LinePt(FShldPt0, P1, 0.25, -gdRAngle, P1)
                                    LegLength = LINELENGTH(FUDartPoint, CfNeckPt)
                                    LinePt(FUDartPoint, CfNeckPt, LegLength, SideDartAngle, CfNeckPt)
                                Case Else
                                    P1.X = FShldPt0.X + 0.25
                                    P1.Y = FShldPt0.Y
                            End Select
                            '****************
                            If udtStyle.UClosure = 0 Or udtStyle.UClosure = 5 Then
                                If gbAsymmetry Or udtStyle.FDarts = 7 Or (giGarmentType = 5) Then
                                    Call AddArcBP(FShldPt0, P1, CfNeckPt)
                                Else
                                    Call DrawArcMarkings(FShldPt0, P1, CfNeckPt)
                                End If
                            Else
                                Call AddArcBP(FShldPt0, P1, CfNeckPt)
                            End If
                            '****************

                            If udtStyle.UClosure = 0 Or udtStyle.UClosure = 5 Then
                                If udtSetting.SeamAll > 0 And (Not gbAsymmetry) And (Not modStructures.udtStyle.CFBoxPleat) And (Not (udtStyle.FDarts = 7)) And (giGarmentType <> 5) Then
                                    ' Seam allowance: OtherCircle2 is offset SeamAll from the
                                    ' curve's center-front end, FShldPt0 is replaced by a corner
                                    ' offset SeamAll, and OtherCircle3 is offset at the neck end.
                                    ' FindArcInt then refines OtherCircle2 before the seam lines
                                    ' are drawn.
                                    LocatePtArc(CfNeckPt, P1, FShldPt0, udtSetting.SeamAll, P0)
                                    LinePt(CfNeckPt, P0, udtSetting.SeamAll, -gdRAngle, OtherCircle2)
                                    Call Locate(FShldPt0, FNeckPt, udtSetting.SeamAll, P0)
                                    Call LinePt(P0, FShldPt0, udtSetting.SeamAll, gdRAngle, FShldPt0)
                                    Call Locate(FNeckPt, FShldPt0, udtSetting.SeamAll, P1)
                                    Call LinePt(FNeckPt, P1, udtSetting.SeamAll, gdRAngle, OtherCircle3)
                                    P1.X = FShldPt0.X + 0.25
                                    P1.Y = FShldPt0.Y
                                    Call FindArcInt(OtherCircle1, CfNeckPt, OtherCircle2, P1, FShldPt0, Int1, OtherCircle2, CirRadius)
                                    Call DrawHemlineSeam(OtherCircle3, FShldPt0)
                                    Call DrawHemlineSeamCurve(FShldPt0, P1, OtherCircle2)
                                    Call DrawCF(CfNeckPt, OtherCircle2)
                                    Call Locate(FNeckPt, FShldPt0, -udtSetting.SeamAll, P0)
                                    Call DrawHemlineSeam(OtherCircle3, P0)
                                End If
                            End If
                    End Select
                    gdpFNeckPt.X = FNeckPt.X
                    gdpFNeckPt.Y = FNeckPt.Y
                End If
        End Select


    End Sub
    '**********************************************************************************
    'This procedure draws the front neckline
    '**********************************************************************************
    Friend Sub DrawSquareNeckline(ByVal FUDartPoint As Point2d, ByVal FNeckPt As Point2d, _
        ByVal SideDartAngle As Double, ByVal iLayerNum As Integer, ByVal LayerColor As Color)
        Dim FShldPt0 As Point2d

        Call gActiveCAD.SetLayer(-1, iLayerNum)
        Call gActiveCAD.SetColor(-1, LayerColor)
        Call GetCfNeckPoint(CfNeckPt)
        ' The square's corner is computed from gdpFNeckPt before the side is tested. With neck X
        ' −3 and FNeckWidth 0, it lies at X −2, level with the center front plus FNeckHeight.
        FShldPt0.X = gdpFNeckPt.X + 1 + udtSetting.FNeckWidth
        FShldPt0.Y = CfNeckPt.Y + udtSetting.FNeckHeight

        Select Case modLIBGlobals.giFBodySide
            Case 1
                dpP0.X = -FNeckPt.X
                dpP0.Y = FNeckPt.Y
                ' Side 1 rebuilds the corner from the mirrored neck point, 1 + FNeckWidth inward,
                ' then draws both straight sides without recording a length.
                FShldPt0.X = -FNeckPt.X - 1 - udtSetting.FNeckWidth
                FShldPt0.Y = CfNeckPt.Y + udtSetting.FNeckHeight
                Call AddLineBP(dpP0, FShldPt0)
                Call AddLineBP(CfNeckPt, FShldPt0)
            Case Else
                If giComponentFlag <> 2 Then
                    Select Case modStructures.udtStyleText.UStyle
                        ' The Katori styles put the shoulder-side line on USFRONT and the
                        ' center-front line on UFRONT or UCFRONT, store the corner in
                        ' gdpRaglanFMidNeck, and record both lengths.
                        Case "Katori Blouse Single"
                            '*********************************
                            gdpRaglanFMidNeck.X = FShldPt0.X
                            gdpRaglanFMidNeck.Y = FShldPt0.Y

                            gActiveCAD.SetLayer(-1, modLayerConstants.USFRONT)
                            gActiveCAD.SetColor(-1, modLayerConstants.colUSFront)
                            Call AddLineBP(FNeckPt, FShldPt0)

                            gActiveCAD.SetLayer(-1, modLayerConstants.UFRONT)
                            gActiveCAD.SetColor(-1, modLayerConstants.colUFront)
                            Call AddLineBP(CfNeckPt, FShldPt0)

                            gdpFNeckPt.X = FNeckPt.X
                            gdpFNeckPt.Y = FNeckPt.Y

                            gdFNeckLength = LINELENGTH(FShldPt0, CfNeckPt) + _
                                     LINELENGTH(FNeckPt, FShldPt0)
                        Case "Katori Blouse Double"
                            '*********************************
                            gdpRaglanFMidNeck.X = FShldPt0.X
                            gdpRaglanFMidNeck.Y = FShldPt0.Y

                            gActiveCAD.SetLayer(-1, modLayerConstants.USFRONT)
                            gActiveCAD.SetColor(-1, modLayerConstants.colUSFront)
                            Call AddLineBP(FNeckPt, FShldPt0)

                            gActiveCAD.SetLayer(-1, modLayerConstants.UCFRONT)
                            gActiveCAD.SetColor(-1, modLayerConstants.colUCFront)
                            Call AddLineBP(CfNeckPt, FShldPt0)

                            gdpFNeckPt.X = FNeckPt.X
                            gdpFNeckPt.Y = FNeckPt.Y

                            gdFNeckLength = LINELENGTH(FShldPt0, CfNeckPt) + _
                                     LINELENGTH(FNeckPt, FShldPt0)
                        Case Else
                            GoTo DrawSquareNeck
                    End Select
                Else

DrawSquareNeck:
                    ' With FDarts 7, the neck point and the corner are moved through LinePt by the
                    ' dart angle before the first side is drawn.
                    Select Case udtStyle.FDarts
                        Case 7
                            LegLength = LINELENGTH(FUDartPoint, FNeckPt)
                            LinePt(FUDartPoint, FNeckPt, LegLength, SideDartAngle, FNeckPt)
                            LegLength = LINELENGTH(FUDartPoint, FShldPt0)
                            LinePt(FUDartPoint, FShldPt0, LegLength, SideDartAngle, FShldPt0)
                    End Select

                    Call AddLineBP(FNeckPt, FShldPt0)
                    gdFNeckLength = LINELENGTH(FNeckPt, FShldPt0)

                    ' CfNeckPt is turned only after the first line has been measured; the
                    ' center front line is added to gdFNeckLength once it is drawn.
                    Select Case udtStyle.FDarts
                        Case 7
                            LegLength = LINELENGTH(FUDartPoint, CfNeckPt)
                            LinePt(FUDartPoint, CfNeckPt, LegLength, SideDartAngle, CfNeckPt)
                    End Select

                    Call AddLineBP(CfNeckPt, FShldPt0)
                    gdFNeckLength = gdFNeckLength + LINELENGTH(CfNeckPt, FShldPt0)

                    gdpFNeckPt.X = FNeckPt.X
                    gdpFNeckPt.Y = FNeckPt.Y
                End If
        End Select
    End Sub
    '**********************************************************************************
    'This procedure draws the front neckline
    '**********************************************************************************
    Friend Sub DrawVeeBoatNeckline(ByVal BustAdj As Double, ByVal FNeckPt As Point2d, _
        ByVal SideDartAngle As Double, ByVal iLayerNum As Integer, ByVal LayerColor As Color)


        Call gActiveCAD.SetLayer(-1, iLayerNum)
        Call gActiveCAD.SetColor(-1, LayerColor)

        Call GetExtensions(FExtension, BExtension)
        Call GetCfNeckPoint(CfNeckPt)
        Call GetFrontDartPoint(FUDartPoint, FLDartPoint)
        Select Case modLIBGlobals.giFBodySide
            Case 1
                ' Side 1 mirrors the vee boat: an arc from the neck point to dpP2, 1 − FNeckWidth
                ' from the center front, with its middle point 0.25 farther out, then a line to
                ' the center front. With Cf 14, BustAdj 0.25 and FNeckHeight 0, both Y values are
                ' 15.
                dpP0.X = -FNeckPt.X
                dpP0.Y = FNeckPt.Y

                dpP1.X = CfNeckPt.X + 1.25 - udtSetting.FNeckWidth
                dpP1.Y = udtMeas.Cf + 0.5 + (BustAdj * 2) + udtSetting.FNeckHeight

                dpP2.X = CfNeckPt.X + 1 - udtSetting.FNeckWidth
                dpP2.Y = udtMeas.Cf + 0.5 + (BustAdj * 2) + udtSetting.FNeckHeight
                Call AddArcBP(dpP0, dpP1, dpP2)
                Call AddLineBP(CfNeckPt, dpP2)
            Case Else
                Select Case modStructures.udtStyleText.UStyle
                    ' The named styles and FDarts 14, 15 and 18 draw the arc from the neck point
                    ' and the straight line to the center front plainly, recording only the arc's
                    ' length.
                    Case "Asymmetry 1", "Asymmetry 2", "Chevron", "Circles 1", "Lightning", "Rectangles 1", "Rectangles 2", "Squared Away", "Triangles 1"
                        '**********************************************************
                        dpP1.X = CfNeckPt.X - 1.25 + udtSetting.FNeckWidth
                        dpP1.Y = udtMeas.Cf + 0.5 + (BustAdj * 2) + udtSetting.FNeckHeight

                        dpP2.X = CfNeckPt.X - 1 + udtSetting.FNeckWidth
                        dpP2.Y = udtMeas.Cf + 0.5 + (BustAdj * 2) + udtSetting.FNeckHeight
                        Call AddArcBP(FNeckPt, dpP1, dpP2)
                        gdFNeckLength = LENGTHOFARC(FNeckPt, dpP1, dpP2)

                        Call AddLineBP(CfNeckPt, dpP2)

                    Case Else
                        Select Case udtStyle.FDarts
                            Case 14, 15, 18
                                '**********************************************************
                                dpP1.X = CfNeckPt.X - 1.25 + udtSetting.FNeckWidth
                                dpP1.Y = udtMeas.Cf + 0.5 + (BustAdj * 2) + udtSetting.FNeckHeight

                                dpP2.X = CfNeckPt.X - 1 + udtSetting.FNeckWidth
                                dpP2.Y = udtMeas.Cf + 0.5 + (BustAdj * 2) + udtSetting.FNeckHeight
                                Call AddArcBP(FNeckPt, dpP1, dpP2)
                                gdFNeckLength = LENGTHOFARC(FNeckPt, dpP1, dpP2)

                                Call AddLineBP(CfNeckPt, dpP2)
                            Case Else
                                dpP0.X = -1 + udtSetting.FNeckWidth
                                dpP0.Y = udtMeas.Cf + 0.5 + (BustAdj * 2) + udtSetting.FNeckHeight

                                dpP1.X = -1.25 + udtSetting.FNeckWidth
                                dpP1.Y = udtMeas.Cf + 0.5 + (BustAdj * 2) + udtSetting.FNeckHeight
                                Select Case udtStyle.FDarts
                                    Case 7
                                        LegLength = LINELENGTH(FUDartPoint, dpP0)
                                        LinePt(FUDartPoint, dpP0, LegLength, SideDartAngle, dpP0)
                                        LegLength = LINELENGTH(FUDartPoint, dpP1)
                                        LinePt(FUDartPoint, dpP1, LegLength, SideDartAngle, dpP1)
                                        LegLength = LINELENGTH(FUDartPoint, gdpFNeckPt)
                                        LinePt(FUDartPoint, gdpFNeckPt, LegLength, SideDartAngle, gdpFNeckPt)
                                End Select

                                ' In the default case, the arc ends at the shared gdpFNeckPt, not
                                ' at FNeckPt. With FDarts 7, gdpFNeckPt has just been moved in
                                ' place, so later readers see the moved point.
                                Call AddArcBP(dpP0, dpP1, gdpFNeckPt)

                                Select Case udtStyle.UClosure
                                    Case 0, 5
                                        If gbAsymmetry Or (giGarmentType = 5) Or (udtStyle.FDarts = 7) Then
                                            ' Each closure sub-branch rebuilds dpP0 and, for
                                            ' FDarts 7, moves it again. This lands on the same
                                            ' corner and also moves CfNeckPt before the straight
                                            ' line is drawn.
                                            dpP0.X = -1 + udtSetting.FNeckWidth
                                            dpP0.Y = udtMeas.Cf + 0.5 + (BustAdj * 2) + udtSetting.FNeckHeight
                                            Select Case udtStyle.FDarts
                                                Case 7
                                                    LegLength = LINELENGTH(FUDartPoint, dpP0)
                                                    LinePt(FUDartPoint, dpP0, LegLength, SideDartAngle, dpP0)
                                                    LegLength = LINELENGTH(FUDartPoint, CfNeckPt)
                                                    LinePt(FUDartPoint, CfNeckPt, LegLength, SideDartAngle, CfNeckPt)
                                            End Select

                                            Call AddLineBP(dpP0, CfNeckPt)
                                        Else
                                            dpP0.X = -1 + udtSetting.FNeckWidth
                                            dpP0.Y = udtMeas.Cf + 0.5 + (BustAdj * 2) + udtSetting.FNeckHeight
                                            Select Case udtStyle.FDarts
                                                Case 7
                                                    LegLength = LINELENGTH(FUDartPoint, dpP0)
                                                    LinePt(FUDartPoint, dpP0, LegLength, SideDartAngle, dpP0)
                                                    LegLength = LINELENGTH(FUDartPoint, CfNeckPt)
                                                    LinePt(FUDartPoint, CfNeckPt, LegLength, SideDartAngle, CfNeckPt)
                                            End Select

                                            ' Without flare, the straight line is the fold, drawn
                                            ' through DrawCF, and the seam allowance repeats the
                                            ' jeweled-vee construction between the corner and the
                                            ' center front.
                                            If gbFlareCf Then
                                                Call AddLineBP(dpP0, CfNeckPt)
                                            Else
                                                Call DrawCF(dpP0, CfNeckPt)
                                                If udtSetting.SeamAll > 0 Then
                                                    Call Locate(dpP0, CfNeckPt, udtSetting.SeamAll, P0)
                                                    Call LinePt(dpP0, P0, udtSetting.SeamAll, gdRAngle, P0)
                                                    Call Locate(CfNeckPt, dpP0, udtSetting.SeamAll, P1)
                                                    Call LinePt(CfNeckPt, P1, udtSetting.SeamAll, -gdRAngle, P1)
                                                    dpP0.X = FExtension
                                                    dpP0.Y = CfNeckPt.Y
                                                    dpP1.X = FExtension
                                                    dpP1.Y = 0
                                                    Call FindInt(P0, P1, dpP0, dpP1, Int1)
                                                    Call DrawHemlineSeam(P0, Int1)
                                                    dpP0.X = FExtension
                                                    dpP0.Y = CfNeckPt.Y
                                                    Call DrawCF(dpP0, Int1)
                                                    Call Locate(P0, P1, -udtSetting.SeamAll, P1)
                                                    Call DrawHemlineSeam(P1, P0)
                                                    Call LinePt(P1, P0, udtSetting.SeamAll, -gdRAngle, P0)
                                                    Call DrawHemlineSeam(P0, P1)
                                                End If
                                            End If
                                        End If
                                    Case Else
                                        dpP0.X = -1 + udtSetting.FNeckWidth
                                        dpP0.Y = udtMeas.Cf + 0.5 + (BustAdj * 2) + udtSetting.FNeckHeight
                                        Select Case udtStyle.FDarts
                                            Case 7
                                                LegLength = LINELENGTH(FUDartPoint, dpP0)
                                                LinePt(FUDartPoint, dpP0, LegLength, SideDartAngle, dpP0)
                                                LegLength = LINELENGTH(FUDartPoint, CfNeckPt)
                                                LinePt(FUDartPoint, CfNeckPt, LegLength, SideDartAngle, CfNeckPt)
                                        End Select

                                        Call AddLineBP(dpP0, CfNeckPt)
                                End Select
                        End Select
                End Select
        End Select

    End Sub
    '**********************************************************************************
    'This procedure draws the front neckline
    '**********************************************************************************
    Friend Sub DrawTajNeckline(ByVal FNeckPt As Point2d, ByVal iLayerNum As Integer, _
        ByVal LayerColor As Color)
        Dim FShldPt0 As Point2d
        Dim CfNeckPt As Point2d
        Dim OtherCircle1 As Point2d
        Dim OtherCircle2 As Point2d
        Dim OtherCircle3 As Point2d
        Dim CirRadius As Long = -1


        Call gActiveCAD.SetLayer(-1, iLayerNum)
        Call gActiveCAD.SetColor(-1, LayerColor)
        Call GetCfNeckPoint(CfNeckPt)
        ' Passed as given to FindArcInt in the seam-allowance construction below.
        OtherCircle1.X = 0
        OtherCircle1.Y = 20

        ' For the Katori styles, the upper arc is drawn on USFRONT; the lower arc switches to
        ' UFRONT or UCFRONT below.
        If giComponentFlag <> 2 Then
            Select Case modStructures.udtStyleText.UStyle
                Case "Katori Blouse Single", "Katori Blouse Double"
                    gActiveCAD.SetLayer(-1, modLayerConstants.USFRONT)
                    gActiveCAD.SetColor(-1, modLayerConstants.colUSFront)
            End Select
        End If

        ' The middle corner FShldPt0 sits halfway in Y between the neck point and the center
        ' front, shifted 0.75 + FNeckWidth inward. With neck (−3, 16) and CF Y 12, it is at
        ' (−2.25, 14), and the arc's middle point is at (−2.5, 14.25).
        FShldPt0.X = gdpFNeckPt.X + 0.75 + udtSetting.FNeckWidth
        FShldPt0.Y = FNeckPt.Y - (FNeckPt.Y - CfNeckPt.Y) / 2 + udtSetting.FNeckHeight

        dpP1.X = gdpFNeckPt.X + 0.5
        dpP1.Y = FShldPt0.Y + 0.25

        ' gdpRaglanFMidNeck receives the middle corner for every style, not only the Katori ones.
        gdpRaglanFMidNeck.X = FShldPt0.X
        gdpRaglanFMidNeck.Y = FShldPt0.Y
        Call AddArcBP(FShldPt0, dpP1, FNeckPt)
        gdFNeckLength = LENGTHOFARC(FShldPt0, dpP1, FNeckPt)

        If giComponentFlag <> 2 Then
            Select Case modStructures.udtStyleText.UStyle
                Case "Katori Blouse Single"
                    gActiveCAD.SetLayer(-1, modLayerConstants.UFRONT)
                    gActiveCAD.SetColor(-1, modLayerConstants.colUFront)

                Case "Katori Blouse Double"
                    gActiveCAD.SetLayer(-1, modLayerConstants.UCFRONT)
                    gActiveCAD.SetColor(-1, modLayerConstants.colUCFront)

            End Select
        End If

        ' The lower arc's middle point sits on X = 0, 0.25 above the center front, so the curve
        ' leaves the center front level.
        P1.X = 0
        P1.Y = CfNeckPt.Y + 0.25
        ' When the garment is asymmetric or has no closure, the lower arc is drawn as a hemline
        ' curve, except for garment type 5; otherwise it is a plain arc.
        If gbAsymmetry Or (udtStyle.UClosure = 0) Or (udtStyle.UClosure = 5) Then
            If giGarmentType = 5 Then
                Call AddArcBP(CfNeckPt, P1, FShldPt0)
            Else
                Call DrawHemlineCurve(CfNeckPt, P1, FShldPt0)
            End If
        Else
            Call AddArcBP(CfNeckPt, P1, FShldPt0)
        End If

        gdFNeckLength = gdFNeckLength + LENGTHOFARC(CfNeckPt, P1, FShldPt0)

        '*************
        If udtStyle.UClosure = 0 Or udtStyle.UClosure = 5 Then
            If udtSetting.SeamAll > 0 And (Not gbAsymmetry) And (Not modStructures.udtStyle.CFBoxPleat) And (giGarmentType <> 5) Then
                ' The seam offsets are taken SeamAll along the lower arc from each end and moved
                ' SeamAll through LinePt with ∓gdRAngle. FindArcInt and LocatePtArc then produce
                ' the points for the curved seam and its center-front fold.
                LocatePtArc(CfNeckPt, P1, FShldPt0, udtSetting.SeamAll, P0)
                LinePt(CfNeckPt, P0, udtSetting.SeamAll, -gdRAngle, OtherCircle2)
                LocatePtArc(FShldPt0, P1, CfNeckPt, udtSetting.SeamAll, P0)
                LinePt(FShldPt0, P0, udtSetting.SeamAll, gdRAngle, OtherCircle3)
                LocatePtArc(CfNeckPt, P1, FShldPt0, udtSetting.SeamAll, P0)
                Call LinePt(P0, CfNeckPt, udtSetting.SeamAll, gdRAngle, P1)
                Call FindArcInt(OtherCircle1, CfNeckPt, OtherCircle2, P1, FShldPt0, Int1, OtherCircle2, CirRadius)
                LocatePtArc(OtherCircle3, OtherCircle2, P1, udtSetting.SeamAll, Int1)
                Call DrawHemlineSeamCurve(OtherCircle3, Int1, OtherCircle2)
                Call DrawCF(CfNeckPt, OtherCircle2)
            End If
        End If
        gdpFNeckPt.X = FNeckPt.X
        gdpFNeckPt.Y = FNeckPt.Y

        ' The layer is always reset to UFRONT, so the next drawer starts on the front layer
        ' whatever the style chose.
        Call gActiveCAD.SetLayer(-1, modLayerConstants.UFRONT)
        Call gActiveCAD.SetColor(-1, modLayerConstants.colUFront)

    End Sub
    '**********************************************************************************
    'This procedure draws the front neckline
    '**********************************************************************************
    Friend Sub DrawBoatNeckline(ByVal FUDartPoint As Point2d, ByVal CfNeckPt As Point2d, _
        ByVal FNeckPt As Point2d, ByVal SideDartAngle As Double, ByVal iLayerNum As Integer, _
        ByVal LayerColor As Color)

        Call GetCfNeckPoint(CfNeckPt)
        Call gActiveCAD.SetLayer(-1, iLayerNum)
        Call gActiveCAD.SetColor(-1, LayerColor)

        Select Case modLIBGlobals.giFBodySide
            Case 1
                ' Side 1 draws a single arc from the mirrored neck point to the center front, with
                ' its middle point at (CF X + 0.25 − FNeckWidth, CF Y + FNeckHeight).
                dpP0.X = -FNeckPt.X
                dpP0.Y = FNeckPt.Y
                '******
                dpP1.X = CfNeckPt.X + 0.25 - udtSetting.FNeckWidth
                dpP1.Y = CfNeckPt.Y + udtSetting.FNeckHeight
                Call AddArcBP(dpP0, dpP1, CfNeckPt)
            Case Else
                '******
                dpP1.X = CfNeckPt.X - 0.25 + udtSetting.FNeckWidth
                dpP1.Y = CfNeckPt.Y + udtSetting.FNeckHeight
                Select Case udtStyle.FDarts
                    Case 7
                        LegLength = LINELENGTH(FUDartPoint, CfNeckPt)
                        LinePt(FUDartPoint, CfNeckPt, LegLength, SideDartAngle, CfNeckPt)
                        LegLength = LINELENGTH(FUDartPoint, dpP1)
                        LinePt(FUDartPoint, dpP1, LegLength, SideDartAngle, dpP1)
                        LegLength = LINELENGTH(FUDartPoint, gdpFNeckPt)
                        LinePt(FUDartPoint, gdpFNeckPt, LegLength, SideDartAngle, gdpFNeckPt)

                        ' The arc ends at the shared gdpFNeckPt, not at FNeckPt. With FDarts 7
                        ' that shared point is turned in place first, and FNeckPt takes it.
                        Call AddArcBP(CfNeckPt, dpP1, gdpFNeckPt)
                        FNeckPt.X = gdpFNeckPt.X
                        FNeckPt.Y = gdpFNeckPt.Y
                    Case Else
                        Call AddArcBP(CfNeckPt, dpP1, gdpFNeckPt)
                End Select

                gdpFNeckPt.X = FNeckPt.X
                gdpFNeckPt.Y = FNeckPt.Y
        End Select

    End Sub


    '**********************************************************************************
    'This procedure draws the front neckline
    '**********************************************************************************
    Friend Sub DrawTriangleNeckline(ByVal FrontFinLength As Double, ByVal BustAdj As Double, ByVal FNeckPt As Point2d, ByVal iLayerNum As Integer, ByVal LayerColor As Color)
        Dim OtherCircle1 As Point2d
        Dim OtherCircle2 As Point2d

        '********************************************************************
        ' THIS PROCEDURE CREATES THE TRIANGLE NECKLINE STYLE
        ' Modifies Neckline depth from triangle apex
        ' Can create closures
        '********************************************************************

        Call GetCfNeckPoint(CfNeckPt)

        Call gActiveCAD.SetLayer(-1, iLayerNum)
        Call gActiveCAD.SetColor(-1, LayerColor)
        ' The center-front depth is clamped. With Cf 14, FNeckDepth 2 and FrontFinLength 13, Cf −
        ' depth = 12 is below 13, so CF Y becomes 14. With FrontFinLength 10 the first test fails
        ' and the depth of 2 is under 3, so CF Y becomes 11. Otherwise the GetCfNeckPoint value
        ' stands.
        If (udtMeas.Cf - udtSetting.FNeckDepth < FrontFinLength) Then
            CfNeckPt.Y = FrontFinLength + 1
        ElseIf (udtSetting.FNeckDepth < 3) Then
            CfNeckPt.Y = udtMeas.Cf - 3
        End If
DefineTriangleNeckline:
        ' OtherCircle1 = (0, Cf + 2·BustAdj − 0.5) is the shoulder-side end of the center line,
        ' and OtherCircle2 sits ButtonWidth + 1 lower. With Cf 14, BustAdj 0.25 and ButtonWidth
        ' 0.5, they are at Y 14 and 12.5.
        OtherCircle1.X = 0
        OtherCircle1.Y = udtMeas.Cf + (BustAdj * 2) - 0.5
        OtherCircle2.X = CfNeckPt.X
        OtherCircle2.Y = udtMeas.Cf - 0.5 + (BustAdj * 2) - (udtSetting.ButtonWidth + 1)

        dpP1.X = OtherCircle1.X - 0.25
        dpP1.Y = OtherCircle1.Y
        Call AddArcBP(OtherCircle1, dpP1, FNeckPt) 'draw shldr arc to cf
        gdFNeckLength = LENGTHOFARC(OtherCircle1, dpP1, FNeckPt)    'calc shldr arc
        ' With no closure, the upper center-front segment is a plain line; other closures draw it
        ' as the fold through DrawCF.
        Select Case udtStyle.UClosure
            Case 0, 5
                Call AddLineBP(OtherCircle1, OtherCircle2)
            Case Else
                Call DrawCF(OtherCircle1, OtherCircle2)
        End Select
        ' The triangle's outer corner is (−3, CF Y); lines run to it from OtherCircle2 and from
        ' the center-front point. Circle markings then tag the three center-front points.
        dpP1.X = -3
        dpP1.Y = CfNeckPt.Y
        Call AddLineBP(OtherCircle2, dpP1)
        dpP1.X = -3
        dpP1.Y = CfNeckPt.Y
        Call AddLineBP(CfNeckPt, dpP1)
        Call CircleMarking(OtherCircle1)
        Call CircleMarking(OtherCircle2)
        Call CircleMarking(CfNeckPt)

        ' Any closure other than 0 and 5 adds the button extension from the center-front point.
        If udtStyle.UClosure <> 0 And udtStyle.UClosure <> 5 Then
            Call DrawTriangleNeckButtonExtension(CfNeckPt, BustAdj, iLayerNum, LayerColor)
        End If
    End Sub
    '**********************************************************************************
    'This procedure draws the front neckline
    '**********************************************************************************
    Friend Sub DrawKeyholeNeckline(ByVal FrontFinLength As Double, ByVal BustAdj As Double, ByVal FNeckPt As Point2d, ByVal iLayerNum As Integer, ByVal LayerColor As Color)
        Dim OtherCircle1 As Point2d
        Dim OtherCircle2 As Point2d

        '********************************************************************
        ' THIS PROCEDURE CREATES THE KEYHOLE NECKLINE STYLE
        ' Modifies Neckline depth from keyhole apex
        ' Can create closures
        '********************************************************************
        Call GetCfNeckPoint(CfNeckPt)

        Call gActiveCAD.SetLayer(-1, iLayerNum)
        Call gActiveCAD.SetColor(-1, LayerColor)
        If (udtMeas.Cf - udtSetting.FNeckDepth < FrontFinLength) Then
            CfNeckPt.Y = FrontFinLength + 1
        ElseIf (udtSetting.FNeckDepth < 3) Then
            CfNeckPt.Y = udtMeas.Cf - 3
        End If
DefineKeyholeNeckline:
        OtherCircle1.X = 0
        OtherCircle1.Y = udtMeas.Cf + (BustAdj * 2) - 0.5
        OtherCircle2.X = CfNeckPt.X
        OtherCircle2.Y = udtMeas.Cf - 0.5 + (BustAdj * 2) - (udtSetting.ButtonWidth + 1)

        dpP1.X = OtherCircle1.X - 0.25
        dpP1.Y = OtherCircle1.Y
        Call AddArcBP(OtherCircle1, dpP1, FNeckPt) 'draw shldr arc to cf
        gdFNeckLength = LENGTHOFARC(OtherCircle1, dpP1, FNeckPt)    'calc shldr arc
        Select Case udtStyle.UClosure
            Case 0, 5
                Call AddLineBP(OtherCircle1, OtherCircle2)
            Case Else
                Call DrawCF(OtherCircle1, OtherCircle2)
        End Select

        ' The keyhole shares the triangle's shoulder arc and center line but joins OtherCircle2 to
        ' the center-front point with an arc whose middle point is at (−0.25, CF Y + 0.25).
        dpP1.X = -0.25
        dpP1.Y = CfNeckPt.Y + 0.25
        Call AddArcBP(OtherCircle2, dpP1, CfNeckPt)
        Call CircleMarking(OtherCircle1)
        Call CircleMarking(OtherCircle2)
        Call CircleMarking(CfNeckPt)
        If udtStyle.UClosure <> 0 And udtStyle.UClosure <> 5 Then
            Call DrawTriangleNeckButtonExtension(CfNeckPt, BustAdj, iLayerNum, LayerColor)
        End If
    End Sub
    '**********************************************************************************
    'This procedure draws the front neckline
    '**********************************************************************************
    Friend Sub DrawDiamondNeckline(ByVal FrontFinLength As Double, ByVal BustAdj As Double, _
      ByVal FNeckPt As Point2d, ByVal iLayerNum As Integer, ByVal LayerColor As Color)
        Dim OtherCircle1 As Point2d
        Dim OtherCircle2 As Point2d

        '********************************************************************
        ' THIS PROCEDURE CREATES THE DIAMOND NECKLINE STYLE
        ' Modifies Neckline depth from diamond apex
        ' Can create closures
        '****************
        Dim NeckWidth As Double


        '********************************************************************
        Call GetCfNeckPoint(CfNeckPt)

        Call gActiveCAD.SetLayer(-1, iLayerNum)
        Call gActiveCAD.SetColor(-1, LayerColor)
        If (udtMeas.Cf - udtSetting.FNeckDepth < FrontFinLength) Then
            CfNeckPt.Y = FrontFinLength + 1
        ElseIf (udtSetting.FNeckDepth < 3) Then
            CfNeckPt.Y = udtMeas.Cf - 3
        End If
DefineDiamondNeckline:
        OtherCircle1.X = 0
        OtherCircle1.Y = udtMeas.Cf + (BustAdj * 2) - 0.5
        OtherCircle2.X = CfNeckPt.X
        OtherCircle2.Y = udtMeas.Cf - 0.5 + (BustAdj * 2) - (udtSetting.ButtonWidth + 1)

        dpP1.X = OtherCircle1.X - 0.25
        dpP1.Y = OtherCircle1.Y
        Call AddArcBP(OtherCircle1, dpP1, FNeckPt) 'draw shldr arc to cf
        gdFNeckLength = LENGTHOFARC(OtherCircle1, dpP1, FNeckPt)    'calc shldr arc
        Select Case udtStyle.UClosure
            Case 0, 5
                Call AddLineBP(OtherCircle1, OtherCircle2)
            Case Else
                Call DrawCF(OtherCircle1, OtherCircle2)
        End Select

        ' NeckWidth is half the gap between OtherCircle2 and the center-front point. With Y values
        ' 12.5 and 11 it is 0.75, so the diamond's side corner sits at (CF X − 3 + FNeckWidth,
        ' 11.75 + FNeckHeight), level with the middle of the opening.
        NeckWidth = (OtherCircle2.Y - CfNeckPt.Y) / 2
        dpP1.X = CfNeckPt.X - 3 + udtSetting.FNeckWidth
        dpP1.Y = CfNeckPt.Y + NeckWidth + udtSetting.FNeckHeight
        Call AddLineBP(OtherCircle2, dpP1)
        dpP1.X = CfNeckPt.X - 3 + udtSetting.FNeckWidth
        dpP1.Y = CfNeckPt.Y + NeckWidth + udtSetting.FNeckHeight
        Call AddLineBP(CfNeckPt, dpP1)
        Call CircleMarking(OtherCircle1)
        Call CircleMarking(OtherCircle2)
        Call CircleMarking(CfNeckPt)
        If udtStyle.UClosure <> 0 And udtStyle.UClosure <> 5 Then
            Call DrawTriangleNeckButtonExtension(CfNeckPt, BustAdj, iLayerNum, LayerColor)
        End If
    End Sub
    '**********************************************************************************
    'This procedure draws the front neckline
    '**********************************************************************************
    Friend Sub DrawSteppedNeckline(ByVal FNeckPt As Point2d, ByVal SideDartAngle As Double, _
        ByVal iLayerNum As Integer, ByVal LayerColor As Color)
        Dim StepHt As Double
        Dim StepWd As Double

        Call gActiveCAD.SetLayer(-1, iLayerNum)
        Call gActiveCAD.SetColor(-1, LayerColor)

        Call GetCfNeckPoint(CfNeckPt)
        Call GetFrontDartPoint(FUDartPoint, FLDartPoint)

        ' The step sizes come from the shared neck point. With gdpFNeckPt (−3, 16) and CF Y 12,
        ' StepHt is 4 and StepWd is 3, so the steps drop at Y 14.8 and 13.32 and move in to X −2.1
        ' and −0.99.
        StepHt = gdpFNeckPt.Y - CfNeckPt.Y
        StepWd = System.Math.Abs(gdpFNeckPt.X)

        '****************
        ' UPPER STEP
        '****************
        dpP1.X = gdpFNeckPt.X + udtSetting.FNeckWidth
        dpP1.Y = gdpFNeckPt.Y - (StepHt * 0.3)
        ' With FDarts 7, every corner is moved through LinePt by the dart angle before its segment
        ' is drawn, so each pair is recomputed and moved just before it is used.
        Select Case udtStyle.FDarts
            Case 7
                LegLength = LINELENGTH(FUDartPoint, FNeckPt)
                LinePt(FUDartPoint, FNeckPt, LegLength, SideDartAngle, FNeckPt)
                LegLength = LINELENGTH(FUDartPoint, dpP1)
                LinePt(FUDartPoint, dpP1, LegLength, SideDartAngle, dpP1)
        End Select
        Call AddLineBP(FNeckPt, dpP1)

        'STEP CORNER 1
        dpP0.X = gdpFNeckPt.X + udtSetting.FNeckWidth
        dpP0.Y = gdpFNeckPt.Y - (StepHt * 0.3)
        dpP1.X = gdpFNeckPt.X + (StepWd * 0.3)
        dpP1.Y = gdpFNeckPt.Y - (StepHt * 0.3)
        Select Case udtStyle.FDarts
            Case 7
                LegLength = LINELENGTH(FUDartPoint, dpP0)
                LinePt(FUDartPoint, dpP0, LegLength, SideDartAngle, dpP0)
                LegLength = LINELENGTH(FUDartPoint, dpP1)
                LinePt(FUDartPoint, dpP1, LegLength, SideDartAngle, dpP1)
        End Select
        Call AddLineBP(dpP0, dpP1)

        '****************
        ' MIDDLE STEP
        '****************
        'STEP CORNER 2
        dpP0.X = gdpFNeckPt.X + (StepWd * 0.3)
        dpP0.Y = gdpFNeckPt.Y - (StepHt * 0.3)
        dpP1.X = gdpFNeckPt.X + (StepWd * 0.3)
        dpP1.Y = gdpFNeckPt.Y - (StepHt * 0.67)
        Select Case udtStyle.FDarts
            Case 7
                LegLength = LINELENGTH(FUDartPoint, dpP0)
                LinePt(FUDartPoint, dpP0, LegLength, SideDartAngle, dpP0)
                LegLength = LINELENGTH(FUDartPoint, dpP1)
                LinePt(FUDartPoint, dpP1, LegLength, SideDartAngle, dpP1)
        End Select
        Call AddLineBP(dpP0, dpP1)

        'STEP CORNER 3
        dpP0.X = gdpFNeckPt.X + (StepWd * 0.3)
        dpP0.Y = gdpFNeckPt.Y - (StepHt * 0.67)
        dpP1.X = gdpFNeckPt.X + (StepWd * 0.67)
        dpP1.Y = gdpFNeckPt.Y - (StepHt * 0.67)
        Select Case udtStyle.FDarts
            Case 7
                LegLength = LINELENGTH(FUDartPoint, dpP0)
                LinePt(FUDartPoint, dpP0, LegLength, SideDartAngle, dpP0)
                LegLength = LINELENGTH(FUDartPoint, dpP1)
                LinePt(FUDartPoint, dpP1, LegLength, SideDartAngle, dpP1)
        End Select
        Call AddLineBP(dpP0, dpP1)

        '****************
        ' LOWER STEP
        '****************
        'STEP CORNER 4
        dpP0.X = gdpFNeckPt.X + (StepWd * 0.67)
        dpP0.Y = gdpFNeckPt.Y - (StepHt * 0.67)
        dpP1.X = gdpFNeckPt.X + (StepWd * 0.67)
        dpP1.Y = CfNeckPt.Y + udtSetting.FNeckHeight
        Select Case udtStyle.FDarts
            Case 7
                LegLength = LINELENGTH(FUDartPoint, dpP0)
                LinePt(FUDartPoint, dpP0, LegLength, SideDartAngle, dpP0)
                LegLength = LINELENGTH(FUDartPoint, dpP1)
                LinePt(FUDartPoint, dpP1, LegLength, SideDartAngle, dpP1)
        End Select
        Call AddLineBP(dpP0, dpP1)

        '****************
        ' CF POINT
        '****************
        dpP0.X = 0
        ' The last segment starts at (0, CF Y), so the staircase ends on the center-front line
        ' whatever X GetCfNeckPoint returned.
        dpP0.Y = CfNeckPt.Y
        dpP1.X = gdpFNeckPt.X + (StepWd * 0.67)
        dpP1.Y = CfNeckPt.Y + udtSetting.FNeckHeight
        Select Case udtStyle.FDarts
            Case 7
                LegLength = LINELENGTH(FUDartPoint, dpP0)
                LinePt(FUDartPoint, dpP0, LegLength, SideDartAngle, dpP0)
                LegLength = LINELENGTH(FUDartPoint, dpP1)
                LinePt(FUDartPoint, dpP1, LegLength, SideDartAngle, dpP1)
        End Select
        Call AddLineBP(dpP0, dpP1)
        gdpFNeckPt.X = FNeckPt.X
        gdpFNeckPt.Y = FNeckPt.Y
    End Sub
    '**********************************************************************************
    'This procedure draws the front neckline
    '**********************************************************************************
    Friend Sub DrawPleatedNeckline(ByVal FNeckPt As Point2d, ByVal SideDartAngle As Double, _
        ByVal iLayerNum As Integer, ByVal LayerColor As Color)
        Dim UFNeckLength As Double

        Call gActiveCAD.SetLayer(-1, iLayerNum)
        Call gActiveCAD.SetColor(-1, LayerColor)

        Call GetCfNeckPoint(CfNeckPt)
        Call GetFrontDartPoint(FUDartPoint, FLDartPoint)

        ' NeckBottom and the moved NeckTop mark a dart width at the neck, and UFNeckLength is that
        ' width less 0.25. The pleats below share it out, each pleat taking one third.
        NeckBottom.X = gdpFNeckPt.X + 0.6875
        NeckBottom.Y = CfNeckPt.Y + 0.8125
        LegLength = LINELENGTH(FUDartPoint, NeckBottom)
        LinePt(FUDartPoint, NeckBottom, LegLength, SideDartAngle, NeckTop)

        UFNeckLength = LINELENGTH(NeckTop, NeckBottom) - 0.25

        LegLength = LINELENGTH(FUDartPoint, FNeckPt)
        LinePt(FUDartPoint, FNeckPt, LegLength, SideDartAngle, FNeckPt)

        'Center Front Neck Extension
        dpP0.X = 0
        dpP0.Y = CfNeckPt.Y

        'Find the Center Point of the Facing
        dpP1.X = -0.25
        dpP1.Y = CfNeckPt.Y
        ' The neck arc is only measured here, not drawn; its length places three pleats whose
        ' edges are joined by straight segments.
        gdFNeckLength = LENGTHOFARC(dpP0, dpP1, FNeckPt)    'calc neck arc
        'Find the first pleat center P0
        LocatePtArc(dpP0, dpP1, FNeckPt, gdFNeckLength * 0.1, P0)

        'Find the first pleat fabric edge P1
        LocatePtArc(dpP0, dpP1, FNeckPt, gdFNeckLength * 0.1 - UFNeckLength * 1 / 3 / 2, P1)

        'Find the second pleat fabric edge P2
        LocatePtArc(dpP0, dpP1, FNeckPt, gdFNeckLength * 0.1 + UFNeckLength * 1 / 3 / 2, P2)

        'Pleat #1
        'Calculate one point to establish the two pleat directions
        LinePt(P1, P0, 0.25, gdRAngle, P3)
        Locate(P1, P3, 2, P3)

        Call DrawMarkings(P1, P3)

        'Calculate one point to establish the pleat direction
        LinePt(P2, P0, 0.25, -gdRAngle, P3)
        Locate(P2, P3, 2, P3)

        Call DrawMarkings(P2, P3)

        'Calculate one point to establish the pleat center direction
        LinePt(P0, P1, 0.25, -gdRAngle, P3)
        Locate(P0, P3, 2, P3)
        ' The pleat center is moved back 0.125 along its mark before it is drawn and joined, so
        ' the fabric outline dips slightly at each pleat.
        Locate(P0, P3, -0.125, P0)

        Call DrawPleatCenter(P0, P3)

        ' The outline zig-zags from the center front through edge, center, edge; later segments
        ' join one pleat's far edge to the next pleat's near edge.
        Call AddLineBP(dpP0, P1)
        Call AddLineBP(P1, P0)
        Call AddLineBP(P0, P2)

        'Pleat #2
        'Find the first pleat center P0
        LocatePtArc(dpP0, dpP1, FNeckPt, gdFNeckLength * 0.3, P0)

        'Find the first pleat fabric edge P1
        LocatePtArc(dpP0, dpP1, FNeckPt, gdFNeckLength * 0.3 - UFNeckLength * 1 / 3 / 2, P1)

        Call AddLineBP(P2, P1)

        'Find the second pleat fabric edge P2
        LocatePtArc(dpP0, dpP1, FNeckPt, gdFNeckLength * 0.3 + UFNeckLength * 1 / 3 / 2, P2)

        'Calculate one point to establish the two pleat directions
        LinePt(P1, P0, 0.25, gdRAngle, P3)
        Locate(P1, P3, 2, P3)

        Call DrawMarkings(P1, P3)

        'Calculate one point to establish the pleat direction
        LinePt(P2, P0, 0.25, -gdRAngle, P3)
        Locate(P2, P3, 2, P3)

        Call DrawMarkings(P2, P3)

        'Calculate one point to establish the pleat center direction
        LinePt(P0, P1, 0.25, -gdRAngle, P3)
        Locate(P0, P3, 2, P3)
        Locate(P0, P3, -0.125, P0)

        Call DrawPleatCenter(P0, P3)

        Call AddLineBP(P1, P0)
        Call AddLineBP(P0, P2)

        'Pleat #3
        'Find the first pleat center P0
        LocatePtArc(dpP0, dpP1, FNeckPt, gdFNeckLength * 0.5, P0)

        'Find the first pleat fabric edge P1
        LocatePtArc(dpP0, dpP1, FNeckPt, gdFNeckLength * 0.5 - UFNeckLength * 1 / 3 / 2, P1)

        Call AddLineBP(P2, P1)

        'Find the second pleat fabric edge P2
        LocatePtArc(dpP0, dpP1, FNeckPt, gdFNeckLength * 0.5 + UFNeckLength * 1 / 3 / 2, P2)

        'Calculate one point to establish the two pleat directions
        LinePt(P1, P0, 0.25, gdRAngle, P3)
        Locate(P1, P3, 2, P3)

        Call DrawMarkings(P1, P3)

        'Calculate one point to establish the pleat direction
        LinePt(P2, P0, 0.25, -gdRAngle, P3)
        Locate(P2, P3, 2, P3)

        Call DrawMarkings(P2, P3)

        'Calculate one point to establish the pleat center direction
        LinePt(P0, P1, 0.25, -gdRAngle, P3)
        Locate(P0, P3, 2, P3)
        Locate(P0, P3, -0.125, P0)

        Call DrawPleatCenter(P0, P3)

        Call AddLineBP(P1, P0)
        Call AddLineBP(P0, P2)
        ' After the third pleat, a straight segment closes the outline to the moved neck point,
        ' covering the last half of the arc's length.
        Call AddLineBP(P2, FNeckPt)

        gdpFNeckPt.X = FNeckPt.X
        gdpFNeckPt.Y = FNeckPt.Y
    End Sub
    '**********************************************************************************
    'This procedure draws the drape neckline
    '**********************************************************************************
    Friend Sub DrawDrapedNeckline(ByVal ShoulderPt As Point2d, ByVal FinLength As Double, _
      ByVal FNeckPt As Point2d, ByVal iLayerNum As Integer, ByVal LayerColor As Color)

        Call gActiveCAD.SetLayer(-1, iLayerNum)
        Call gActiveCAD.SetColor(-1, LayerColor)

        Dim CfNeckPt As Point2d
        Dim FUDartPoint As Point2d
        Dim FLDartPoint As Point2d

        Call GetCfNeckPoint(CfNeckPt)
        Call GetFrontDartPoint(FUDartPoint, FLDartPoint)

        'Locate the facing edge and the foldline
        Call Locate(FNeckPt, ShoulderPt, 0.5, FNeckPt)
        Call Locate(FNeckPt, ShoulderPt, 1.5, P1)

        'Find an angle point and the CF point
        P2.X = 0
        P2.Y = CfNeckPt.Y

        P3.X = 0
        P3.Y = CfNeckPt.Y - 1
        dpP2.X = ShoulderPt.X + 1
        dpP2.Y = ShoulderPt.Y
        ' dAngle is the angle at the shoulder between the point 1 above the center front and a
        ' horizontal ray. P3, the center-front point, the fold point and the facing edge are all
        ' moved through it about the shoulder so the piece can be laid on the bias.
        dAngle = CalcAngle(ShoulderPt, P3, dpP2)

        'Locate the Cleaned Facing edge. Start at CF point
        LegLength = LINELENGTH(ShoulderPt, P3)
        LinePt(ShoulderPt, P3, LegLength, dAngle, P3)

        'CF Point
        LegLength = LINELENGTH(ShoulderPt, P2)
        LinePt(ShoulderPt, P2, LegLength, dAngle, P2)

        'Foldline
        LegLength = LINELENGTH(ShoulderPt, P1)
        LinePt(ShoulderPt, P1, LegLength, dAngle, P1)

        'Facing edge
        LegLength = LINELENGTH(ShoulderPt, FNeckPt)
        LinePt(ShoulderPt, FNeckPt, LegLength, dAngle, FNeckPt)

        'Find the CF point
        dpP2.X = P1.X + 1
        dpP2.Y = P1.Y
        ' A second angle, measured at the fold point, moves the center-front point and the facing
        ' edge again. The facing edge ends up in gdpDrapedFNeckPt.
        dAngle = CalcAngle(P1, P2, dpP2)

        'Locate the Cleaned Facing edge. Start at CF point
        LegLength = LINELENGTH(P1, P2)
        LinePt(P1, P2, LegLength, dAngle, P2)

        'Facing edge
        LegLength = LINELENGTH(P1, FNeckPt)
        LinePt(P1, FNeckPt, LegLength, dAngle, gdpDrapedFNeckPt)

        'Locate the CF starting point
        dpP0.X = gdpDrapedFNeckPt.X + 10
        dpP0.Y = gdpDrapedFNeckPt.Y

        'Locate the CF ending point
        dpP1.X = 0
        dpP1.Y = FinLength

        ' The center-front fold runs from (0, FinLength) to Int1, where a horizontal line through
        ' the facing edge meets the line toward the moved center-front point.
        Call FindInt(gdpDrapedFNeckPt, dpP0, dpP1, P2, Int1)

        'Draw the CF
        Call DrawCF(dpP1, Int1)
        ' Right after DrawCF, Last fetches the newest entity handle into glEHandle0 and, on
        ' success, marks it with mirror-line XData. No other entity may be added between those two
        ' calls.
        Dim bReturnVal As Boolean = gActiveCAD.Last(glEHandle0)
        If (bReturnVal) Then Call SetMirrorLineXData(glEHandle0)
        'Draw the cleaned edge
        Call DrawMarkings(gdpDrapedFNeckPt, Int1)

        'Draw the facing width
        Call LocatePtArc(gdpDrapedFNeckPt, P1, ShoulderPt, udtSetting.FacingWidth, P0)

        'Locate a point to be the angle point for the facing corner
        dpP0.X = gdpDrapedFNeckPt.X - 1
        dpP0.Y = gdpDrapedFNeckPt.Y
        ' The facing corner is found from twice the angle between a horizontal line and the
        ' facing-width point, and is placed FacingWidth from the facing edge.
        dAngle = CalcAngle(gdpDrapedFNeckPt, dpP0, P0)
        LinePt(gdpDrapedFNeckPt, P0, udtSetting.FacingWidth, -(dAngle * 2), P0)
        Call AddLineBP(gdpDrapedFNeckPt, P0)

        'Find the CF point for the fin edge
        dpP1.X = 0
        dpP1.Y = FinLength
        ' The facing's bottom point sits FacingWidth along the fold from Int1, on the side away
        ' from (0, FinLength).
        Locate(Int1, dpP1, -udtSetting.FacingWidth, P1)
        Call AddLineBP(P0, P1)

        ' With a seam allowance, short markings are added at the facing bottom and a hem mark
        ' HemWidth long at the foot of the fold.
        If udtSetting.SeamAll > 0 Then
            dpP0.X = P1.X
            dpP0.Y = P1.Y + udtSetting.SeamAll
            Call DrawMarkings(dpP0, P1)

            'Draw the bottom markings
            dpP0.X = 0
            dpP0.Y = FinLength

            dpP1.X = 0
            dpP1.Y = FinLength - udtSetting.HemWidth
            Call DrawMarkings(dpP0, dpP1)
        End If
        Call DrawCF(Int1, P1)

        'Create instruction text
        dpP0.X = 0
        dpP0.Y = 3
        ' The label text goes into gsPieceName, not into the call's arguments. The text angle is
        ' reset to 0 afterwards so later text is drawn unrotated.
        gsPieceName = "Place on Bias Foldline"
        Call gActiveCAD.SetTextAngle(-1, gdRAngle)
        DrawTextToAngle(dpP0, gdRAngle)
        Call gActiveCAD.SetTextAngle(-1, 0)
    End Sub
    '**********************************************************************************
    'This procedure draws the Victorian neckline
    '**********************************************************************************
    Friend Sub DrawVictorianNeckline(ByVal ShoulderPt As Point2d, ByVal FNeckPt As Point2d, _
      ByVal SideDartAngle As Double, ByVal iLayerNum As Integer, ByVal LayerColor As Color)

        Call gActiveCAD.SetLayer(-1, iLayerNum)
        Call gActiveCAD.SetColor(-1, LayerColor)

        Call GetCfNeckPoint(CfNeckPt)
        Call GetFrontDartPoint(FUDartPoint, FLDartPoint)
        ' NeckBottom and the moved NeckTop are built as in the jewel drawer. Both the neck point
        ' and the shoulder point are moved by the dart angle, and the shoulder point is written
        ' into the ShoulderPt parameter.
        NeckBottom.X = gdpFNeckPt.X + 0.6875
        NeckBottom.Y = CfNeckPt.Y + 0.8125
        LegLength = LINELENGTH(FUDartPoint, NeckBottom)
        LinePt(FUDartPoint, NeckBottom, LegLength, SideDartAngle, NeckTop)

        LegLength = LINELENGTH(FUDartPoint, dpP1)
        LinePt(FUDartPoint, dpP1, LegLength, SideDartAngle, dpP1)

        LegLength = LINELENGTH(FUDartPoint, FNeckPt)
        LinePt(FUDartPoint, FNeckPt, LegLength, SideDartAngle, FNeckPt)

        gdpNeckTop.X = NeckTop.X
        gdpNeckTop.Y = NeckTop.Y

        gdpNeckBottom.X = NeckBottom.X
        gdpNeckBottom.Y = NeckBottom.Y
        ' NeckTop is shifted by the width and height settings only after its unshifted value has
        ' been published in gdpNeckTop.
        NeckTop.X = NeckTop.X + udtSetting.FNeckWidth
        NeckTop.Y = NeckTop.Y + udtSetting.FNeckHeight
        LegLength = LINELENGTH(FUDartPoint, gdpFShldPt)
        LinePt(FUDartPoint, gdpFShldPt, LegLength, SideDartAngle, ShoulderPt)

        ' The shared neck point is reset to 2 units from the moved shoulder toward the moved neck
        ' point, and the upper arc starts there.
        Call Locate(ShoulderPt, FNeckPt, 2, gdpFNeckPt)

        LegLength = LINELENGTH(NeckTop, FUDartPoint)

        ' Both published dart ends are replaced by points one third of NeckTop's distance to the
        ' dart point along their own legs, so the opening starts lower than the raw dart ends.
        Call Locate(NeckTop, FUDartPoint, LegLength / 3, gdpNeckTop)
        Call Locate(NeckBottom, FUDartPoint, LegLength / 3, gdpNeckBottom)
        gActiveCAD.SetLayer(-1, modLayerConstants.UCFRONT)
        gActiveCAD.SetColor(-1, modLayerConstants.colUCFront)
        dpP1.X = gdpNeckTop.X - 0.25
        dpP1.Y = gdpNeckTop.Y
        Call AddArcBP(gdpFNeckPt, dpP1, gdpNeckTop)
        gActiveCAD.SetLayer(-1, modLayerConstants.UFRONT)
        gActiveCAD.SetColor(-1, modLayerConstants.colUFront)
        ' The module CfNeckPt is lowered to 3 below the lower dart end. The lower arc, drawn on
        ' UFRONT, runs from there to the dart end with its middle point 0.25 outward and 0.15
        ' down.
        CfNeckPt.Y = gdpNeckBottom.Y - 3
        dpP1.X = gdpNeckBottom.X + 0.25
        dpP1.Y = gdpNeckBottom.Y - 0.15

        Call AddArcBP(CfNeckPt, dpP1, gdpNeckBottom)
    End Sub
    '**********************************************************************************
    'This procedure draws the Funnel Neckline
    '***********************************************************************************
    Friend Sub DrawFunnelNeck(ByVal FNeckPt As Point2d, ByVal iLayerNum As Integer, _
        ByVal LayerColor As Color)

        Call gActiveCAD.SetLayer(-1, iLayerNum)
        Call gActiveCAD.SetColor(-1, LayerColor)

        Call GetCfNeckPoint(CfNeckPt)
        Call GetFrontDartPoint(FUDartPoint, FLDartPoint)
        Dim udtXPlus As Double
        Dim udtYPlus As Double
        Dim udtShoulderPoint As New Point2d

        ' udtYPlus is the vertical leg of a right triangle with hypotenuse gdFSlope and base half
        ' of FWidth. For example, FWidth 14 and gdFSlope 17 give √240 ≈ 15.49 before
        ' FShoulderPoint is added. If gdFSlope is shorter than half the width, Math.Sqrt returns
        ' NaN and every derived point becomes NaN.
        udtXPlus = udtMeas.FWidth / 2
        udtYPlus = Math.Sqrt((gdFSlope ^ 2) - (udtXPlus ^ 2))

        udtYPlus = udtYPlus + udtSetting.FShoulderPoint
        udtShoulderPoint.X = -udtXPlus
        udtShoulderPoint.Y = udtYPlus

        ' P0 is placed ShLth/2 + 1.5 from the shoulder point toward the neck point, which is 6.5
        ' for ShLth 10. It is then moved through LinePt by the angle INCHtoRAD gives for 1 unit
        ' relative to the back shoulder point.
        Locate(udtShoulderPoint, FNeckPt, (udtMeas.ShLth / 2 + 1.5), P0)
        dAngle = INCHtoRAD(gdpBShldPt, P0, 1.0#)
        LegLength = LINELENGTH(udtShoulderPoint, P0)
        LinePt(udtShoulderPoint, P0, LegLength, dAngle, P0)

        ' The first arc's middle point lies 0.25 from the neck point toward P0 and 0.1 lower. Its
        ' length goes into gdTempLength, not gdFNeckLength.
        Call Locate(FNeckPt, P0, 0.25, dpP1)
        dpP1.Y = dpP1.Y - 0.1

        Call AddArcBP(FNeckPt, dpP1, P0)

        gdTempLength = LENGTHOFARC(FNeckPt, dpP1, P0)

        ' The funnel's second arc runs from P0 to the center front, with its middle point at
        ' (−0.25, CF Y).
        dpP1.X = -0.25
        dpP1.Y = CfNeckPt.Y
        Call AddArcBP(P0, dpP1, CfNeckPt)

    End Sub
    '**********************************************************************************
    'This procedure draws the Built Up Neckline
    '***********************************************************************************
    Friend Sub DrawBuiltUpNeck(ByVal FNeckPt As Point2d, ByVal iLayerNum As Integer, _
        ByVal LayerColor As Color)

        Call gActiveCAD.SetLayer(-1, iLayerNum)
        Call gActiveCAD.SetColor(-1, LayerColor)

        Call GetCfNeckPoint(CfNeckPt)
        Call GetFrontDartPoint(FUDartPoint, FLDartPoint)
        Dim udtXPlus As Double
        Dim udtYPlus As Double
        Dim udtShoulderPoint As New Point2d

        ' Built-up shares the funnel's shoulder-point construction exactly, including the NaN case
        ' when gdFSlope is shorter than half the front width.
        udtXPlus = udtMeas.FWidth / 2
        udtYPlus = Math.Sqrt((gdFSlope ^ 2) - (udtXPlus ^ 2))

        udtYPlus = udtYPlus + udtSetting.FShoulderPoint
        udtShoulderPoint.X = -udtXPlus
        udtShoulderPoint.Y = udtYPlus

        Locate(udtShoulderPoint, FNeckPt, (udtMeas.ShLth / 2 + 1.5), P0)
        dAngle = INCHtoRAD(gdpBShldPt, P0, 1.0#)
        LegLength = LINELENGTH(udtShoulderPoint, P0)
        LinePt(udtShoulderPoint, P0, LegLength, dAngle, P0)

        Call Locate(FNeckPt, P0, 0.25, dpP1)
        dpP1.Y = dpP1.Y - 0.1

        Call AddArcBP(FNeckPt, dpP1, P0)

        gdTempLength = LENGTHOFARC(FNeckPt, dpP1, P0)

        ' Unlike the funnel, the built-up's lower arc starts at the center front, with its middle
        ' point 0.25 above it on X = 0, and its length is recorded in gdFNeckLength.
        dpP1.X = 0
        dpP1.Y = CfNeckPt.Y + 0.25
        Call AddArcBP(CfNeckPt, dpP1, P0)
        gdFNeckLength = LENGTHOFARC(CfNeckPt, dpP1, P0)


    End Sub
    '**********************************************************************************
    'This procedure draws the raglan front neckline
    '**********************************************************************************
    Friend Sub DrawRaglanFrontNeckline(ByVal FrontFinLength As Double, ByVal BustAdj As Double, _
      ByVal iLayerNum As Integer, ByVal LayerColor As Color)
        Dim udtFNeckPt As Point2d
        Dim OtherCircle1 As Point2d

        Call gActiveCAD.SetLayer(-1, iLayerNum)
        Call gActiveCAD.SetColor(-1, LayerColor)

        Call GetFrontDartPoint(FUDartPoint, FLDartPoint)

        'Draw CF Facing
        OtherCircle1.X = 0
        OtherCircle1.Y = udtMeas.Cf - 0.5
        dpP1.X = -0.25
        dpP1.Y = OtherCircle1.Y
        ' The raglan neck point is 1.25 along the arc from the shared neck point toward the
        ' center-front point (0, Cf − 0.5). It is stored in gdpRaglanFMidNeck and handed to the
        ' style drawers in place of gdpFNeckPt.
        Call LocatePtArc(gdpFNeckPt, dpP1, OtherCircle1, 1.25, gdpRaglanFMidNeck)
        udtFNeckPt.X = gdpRaglanFMidNeck.X
        udtFNeckPt.Y = gdpRaglanFMidNeck.Y

        ' Every drawer below receives a SideDartAngle of 0. Code 59 draws nothing on the raglan
        ' front.
        Select Case udtStyle.FNeckline
            Case 40
                DrawFrontBellNeckline(udtFNeckPt, iLayerNum, LayerColor)

            Case 59

            Case 41
                DrawFrontDoublePointedNeckline(udtFNeckPt, iLayerNum, LayerColor)

            Case 43
                DrawFrontHeartNeckline(udtFNeckPt, iLayerNum, LayerColor)

            Case 42
                DrawFrontInvertedTriangleNeckline(udtFNeckPt, iLayerNum, LayerColor)

            Case 45
                DrawFrontNotchedVeeNeckline(udtFNeckPt, iLayerNum, LayerColor)

            Case 46
                DrawFrontOvalNeckline(udtFNeckPt, iLayerNum, LayerColor)

            Case 47
                DrawFrontOpenSquareNeckline(udtFNeckPt, iLayerNum, LayerColor)

            Case 48
                DrawFrontPetalNeckline(udtFNeckPt, FrontFinLength, iLayerNum, LayerColor)

            Case 49
                DrawFrontPointedNeckline(udtFNeckPt, iLayerNum, LayerColor)

            Case 51
                DrawFrontPointedUpNeckline(udtFNeckPt, iLayerNum, LayerColor)

            Case 44
                DrawFrontNotchedSquareNeckline(udtFNeckPt, iLayerNum, LayerColor)

            Case 50
                DrawFrontPointedSweetheartNeckline(udtFNeckPt, iLayerNum, LayerColor)

            Case 52
                DrawFrontRoundedSquareNeckline(udtFNeckPt, iLayerNum, LayerColor)

            Case 53
                DrawFrontScallopedNeckline(udtFNeckPt, iLayerNum, LayerColor)

            Case 54
                DrawFrontStarNeckline(udtFNeckPt, iLayerNum, LayerColor)

            Case 55
                DrawFrontTeardropNeckline(udtFNeckPt, iLayerNum, LayerColor)

            Case 56
                DrawFrontTunicNeckline(udtFNeckPt, iLayerNum, LayerColor)
            Case 38
                ' For code 38, the center-front start depends on ULength: 1 puts it at Y 1, 2 and
                ' 3 at RaiseWaist + 2, and any other length at Y 0.
                Select Case udtStyle.ULength
                    Case 1
                        OtherCircle1.Y = 1.0#
                    Case 2, 3
                        OtherCircle1.Y = udtSetting.RaiseWaist + 2.0#
                    Case Else
                        OtherCircle1.Y = 0.0#
                End Select
                OtherCircle1.X = 0.0#

                dpP1.X = 0.0#
                dpP1.Y = OtherCircle1.Y + 0.25
                Call AddArcBP(OtherCircle1, dpP1, udtFNeckPt)

            Case 9  'Triangle
                Call DrawTriangleNeckline(FrontFinLength, BustAdj, udtFNeckPt, iLayerNum, LayerColor)

            Case 10  'Keyhole
                Call DrawKeyholeNeckline(FrontFinLength, BustAdj, udtFNeckPt, iLayerNum, LayerColor)

            Case 18  'Diamond
                Call DrawDiamondNeckline(FrontFinLength, BustAdj, udtFNeckPt, iLayerNum, LayerColor)

            Case 1, 30, 33
                Call DrawJewelNeckline(udtFNeckPt, 0, iLayerNum, LayerColor)

            Case 2, 58
                ' DrawScoopNeckline and the other vee-family drawers receive the module
                ' FUDartPoint just filled by GetFrontDartPoint at the top of this procedure.
                DrawScoopNeckline(FUDartPoint, udtFNeckPt, 0, iLayerNum, LayerColor)

            Case 5  'Sweet Heart
                Call DrawSweetHeartNeckline(BustAdj, FUDartPoint, udtFNeckPt, 0, iLayerNum, LayerColor)

            Case 6  'Square
                Call DrawSquareNeckline(FUDartPoint, udtFNeckPt, 0, iLayerNum, LayerColor)

            Case 16  'Curved Vee
                Call DrawCurvedVeeNeckline(FUDartPoint, udtFNeckPt, 0, iLayerNum, LayerColor)

            Case 3  'Vee
                Call DrawVeeNeckline(FUDartPoint, udtFNeckPt, 0, iLayerNum, LayerColor)

            Case 11
                Call LapelNeckline(BustAdj, iLayerNum, LayerColor)

        End Select
    End Sub
    '**********************************************************************************
    'This procedure draws the front neckline
    '**********************************************************************************
    Friend Sub DrawYokeFrontNeckline(ByVal YokeDepth As Double, ByVal BustAdj As Double)

        ' giComponentFlag is held at 7 while the yoke neckline and closure are drawn, and restored
        ' from giTempComponentFlag at the end. That is one shared slot, so no other code that
        ' saves into giTempComponentFlag may run inside this bracket.
        giTempComponentFlag = giComponentFlag
        giComponentFlag = 7
        gActiveCAD.SetLayer(-1, modLayerConstants.YFRONT)
        gActiveCAD.SetColor(-1, modLayerConstants.colYFront)

        Dim CfNeckPt As Point2d, udtNeckPt As Point2d
        Dim udtCfPt As Point2d
        '***********Locate neck point as center front ************
        GetCfNeckPoint(CfNeckPt)
        GetExtensions(FExtension, BExtension)
        GetFrontDartPoint(FUDartPoint, FLDartPoint)

        If (YokeDepth > CfNeckPt.Y) Then
            CfNeckPt.Y = YokeDepth + 0.5        ' makes sure there is a line to draw cf
        End If

        udtNeckPt.X = gdpFNeckPt.X
        udtNeckPt.Y = gdpFNeckPt.Y

        ' The yoke's center-front line runs from the neck point down to (0, YokeDepth). With
        ' YokeDepth 12 and CF Y 11, CF Y becomes 12.5, so gdFinCFLength is 0.5 when GetCfNeckPoint
        ' gives X 0.
        udtCfPt.X = 0
        udtCfPt.Y = YokeDepth
        gdFinCFLength = LINELENGTH(CfNeckPt, udtCfPt)

        ' All yoke necklines draw on YFRONT with SideDartAngle 0; codes not listed draw no
        ' neckline but still get the closure below.
        Select Case udtStyle.FNeckline
            Case 1, 33
                Call DrawJewelNeckline(udtNeckPt, 0, modLayerConstants.YFRONT, modLayerConstants.colYFront)

            Case 28  '28=Jeweled Vee
                Call DrawJeweledVeeNeckline(udtNeckPt, modLayerConstants.YFRONT, modLayerConstants.colYFront)

            Case 16  '16=Curved Vee
                Call DrawCurvedVeeNeckline(FUDartPoint, udtNeckPt, 0, modLayerConstants.YFRONT, modLayerConstants.colYFront)

            Case 3  '3=Vee
                Call DrawVeeNeckline(FUDartPoint, udtNeckPt, 0, modLayerConstants.YFRONT, modLayerConstants.colYFront)

            Case 17  '17=Vee Boat
                Call DrawVeeBoatNeckline(BustAdj, udtNeckPt, 0, modLayerConstants.YFRONT, modLayerConstants.colYFront)

            Case 5  '5=Sweet Heart
                Call DrawSweetHeartNeckline(BustAdj, FUDartPoint, udtNeckPt, 0, modLayerConstants.YFRONT, modLayerConstants.colYFront)

            Case 2, 58
                Call DrawScoopNeckline(FUDartPoint, udtNeckPt, 0, modLayerConstants.YFRONT, modLayerConstants.colYFront)
            Case 4  '4=Boat
                Call DrawBoatNeckline(FUDartPoint, CfNeckPt, udtNeckPt, 0, modLayerConstants.YFRONT, modLayerConstants.colYFront)

            Case 6  '6=Square neckline
                Call DrawSquareNeckline(FUDartPoint, udtNeckPt, 0, modLayerConstants.YFRONT, modLayerConstants.colYFront)
        End Select

        'draw closure here
        If udtStyle.YokeSeam <> 4 Then
            Select Case udtStyle.UClosure
                Case 8
                    Call DrawButtonPlacketClosure(FExtension, CfNeckPt, udtCfPt, modLayerConstants.YFRONT, modLayerConstants.colYFront)

                Case 1, 2, 7, 11, 12
                    Call DrawSingleBreastedClosure(FExtension, CfNeckPt, udtCfPt, modLayerConstants.YFRONT, modLayerConstants.colYFront)

                Case 3, 15
                    Call DrawFrontZipperClosure(FExtension, CfNeckPt, udtCfPt, 0, modLayerConstants.YFRONT, modLayerConstants.colYFront)

                Case 0, 5
                    Call DrawFrontNoClosure(FExtension, CfNeckPt, udtCfPt, 0, modLayerConstants.YFRONT, modLayerConstants.colYFront)
                    If udtSetting.SeamAll > 0.0# Then
                        dpP1.X = CfNeckPt.X
                        dpP1.Y = CfNeckPt.Y + udtSetting.SeamAll
                        Call DrawHemlineSeam(CfNeckPt, dpP1)

                        dpP1.X = udtCfPt.X
                        dpP1.Y = udtCfPt.Y - udtSetting.SeamAll
                        Call DrawHemlineSeam(udtCfPt, dpP1)
                    End If

            End Select
        End If
        giComponentFlag = giTempComponentFlag
    End Sub

    '**********************************************************************************
    'This procedure draws the front neckline
    '**********************************************************************************
    Friend Sub DrawShirtYokeFrontNeckline(ByVal FNeckPt As Point2d, ByVal FinLength As Double, _
     ByVal iLayerNum As Integer, ByVal LayerColor As Color)

        ' giComponentFlag is held at 7 for the shirt-yoke neckline and restored at the end, with
        ' the same single-slot rule as the front yoke.
        giTempComponentFlag = giComponentFlag
        giComponentFlag = 7

        Dim CfNeckPt As Point2d
        CfNeckPt.X = 0
        CfNeckPt.Y = udtMeas.Cf - udtSetting.FNeckDepth


        ' GetCfNeckPoint sets the center-front point used by DrawAlternateCenterFront, and the
        ' center front is drawn on UFRONT before the neckline.
        GetCfNeckPoint(CfNeckPt)
        GetExtensions(FExtension, BExtension)
        DrawAlternateCenterFront(CfNeckPt, FinLength, FExtension, modLayerConstants.UFRONT, modLayerConstants.colUFront)

        Dim BustAdj As Double
        BustCupAdjustment(BustAdj)
        Select Case udtStyle.FNeckline
            Case 1, 33

                Call DrawJewelNeckline(FNeckPt, 0, iLayerNum, LayerColor)
            Case 28

                Call DrawJeweledVeeNeckline(FNeckPt, iLayerNum, LayerColor)

            Case 2, 58

                ' The scoop receives the module FUDartPoint as left by the last GetFrontDartPoint
                ' call anywhere in this module, because this procedure does not refill it.
                Call DrawScoopNeckline(FUDartPoint, FNeckPt, 0, iLayerNum, LayerColor)
        End Select
        giComponentFlag = giTempComponentFlag
    End Sub
    '**********************************************************************************
    'This procedure draws the Right Front neckline
    '**********************************************************************************
    Friend Sub DrawRightFrontNeckline(ByVal BustAdj As Double, ByVal SideDartAngle As Double)

        Dim FShldPt0 As Point2d
        Dim FShldPt1 As Point2d
        Dim FShldPt2 As Point2d
        Dim OppleConBtnhole As Point2d
        Dim CfNeckPt As Point2d
        Dim udtFNeckPt As Point2d
        Dim udtFShldPt As Point2d
        Dim udtFUDartPoint As Point2d
        Dim udtNeckTop As Point2d
        Dim udtNeckBottom As Point2d
        Dim StepHt As Double
        Dim StepWd As Double

        GetCfNeckPoint(CfNeckPt)
        ' FShldPt0 is the point that the FDarts 6 moves measure from on the right front, at
        ' (DartPtHorz, Cf + 2.75 + FNeckPoint − DartPtVert + BustAdj).
        FShldPt0.X = udtSetting.DartPtHorz
        FShldPt0.Y = udtMeas.Cf + 2.75 + udtSetting.FNeckPoint - udtSetting.DartPtVert + BustAdj

        ' Neck and shoulder points are mirrored by negating X, so every offset below subtracts
        ' where the left-side drawers add. For example, neck X 3 puts the jewel dart ends at X
        ' 2.3125.
        udtFNeckPt.X = -gdpFNeckPt.X
        udtFNeckPt.Y = gdpFNeckPt.Y

        udtFShldPt.X = -gdpFShldPt.X
        udtFShldPt.Y = gdpFShldPt.Y

        gActiveCAD.SetLayer(-1, modLayerConstants.UFRONT)
        gActiveCAD.SetColor(-1, modLayerConstants.colUFront)

        Select Case udtStyle.FNeckline
            Case 1, 33
                Select Case udtStyle.FDarts
                    Case 6, 12
                        udtNeckTop.X = udtFNeckPt.X - 0.6875
                        udtNeckTop.Y = CfNeckPt.Y + 0.8125
                        dpP1.X = udtFNeckPt.X - 0.25
                        dpP1.Y = CfNeckPt.Y + 1.75
                        Select Case udtStyle.FDarts
                            Case 6
                                udtNeckBottom.X = udtFNeckPt.X - 0.6875
                                udtNeckBottom.Y = CfNeckPt.Y + 0.8125
                                LegLength = LINELENGTH(FShldPt0, udtNeckBottom)
                                LinePt(FShldPt0, udtNeckBottom, LegLength, SideDartAngle, udtNeckTop)
                                LegLength = LINELENGTH(FShldPt0, dpP1)
                                LinePt(FShldPt0, dpP1, LegLength, SideDartAngle, dpP1)
                                LegLength = LINELENGTH(FShldPt0, udtFNeckPt)
                                LinePt(FShldPt0, udtFNeckPt, LegLength, SideDartAngle, udtFNeckPt)
                                'draw dart ends
                                TrueDartEnd(udtNeckTop, udtNeckBottom, CfNeckPt, FShldPt0, udtFUDartPoint)
                                Call DrawDartLeg(udtNeckTop, udtFUDartPoint)
                                Call DrawDartLeg(udtNeckBottom, udtFUDartPoint)
                        End Select

                        ' The upper arc starts at NeckTop shifted by the settings, and its length
                        ' starts gdFNeckLength, to which the lower arc's length is added.
                        udtNeckTop.X = udtNeckTop.X - udtSetting.FNeckWidth
                        udtNeckTop.Y = udtNeckTop.Y + udtSetting.FNeckHeight

                        Call AddArcBP(udtNeckTop, dpP1, udtFNeckPt)
                        gdFNeckLength = LENGTHOFARC(udtNeckTop, dpP1, udtFNeckPt)

                        dpP1.X = 0.25
                        dpP1.Y = CfNeckPt.Y
                        dpP2.X = udtFNeckPt.X - 0.6875 - udtSetting.FNeckWidth
                        dpP2.Y = CfNeckPt.Y + 0.8125 + udtSetting.FNeckHeight
                        Call AddArcBP(CfNeckPt, dpP1, dpP2)
                        gdFNeckLength = gdFNeckLength + LENGTHOFARC(CfNeckPt, dpP1, dpP2)
                    Case Else
                        dpP1.X = 0.25
                        dpP1.Y = CfNeckPt.Y
                        Call AddArcBP(udtFNeckPt, dpP1, CfNeckPt)
                        gdFNeckLength = LENGTHOFARC(udtFNeckPt, dpP1, CfNeckPt)
                End Select

            Case 23
                ' Code 23 draws a single arc from the center front to the mirrored shoulder point,
                ' with its middle point at 0.25 − FNeckWidth.
                udtFShldPt.X = -gdpFShldPt.X
                udtFShldPt.Y = gdpFShldPt.Y
                dpP1.X = 0.25 - udtSetting.FNeckWidth
                dpP1.Y = CfNeckPt.Y
                Call AddArcBP(CfNeckPt, dpP1, udtFShldPt)

            Case 17
                ' Code 17 uses dpP0 at 1 − FNeckWidth and its middle point 0.25 farther out, both
                ' at Y Cf + 0.5 + 2·BustAdj + FNeckHeight, then draws a line to the center front.
                dpP0.X = 1 - udtSetting.FNeckWidth
                dpP0.Y = udtMeas.Cf + 0.5 + (BustAdj * 2) + udtSetting.FNeckHeight

                dpP1.X = 1.25 - udtSetting.FNeckWidth
                dpP1.Y = udtMeas.Cf + 0.5 + (BustAdj * 2) + udtSetting.FNeckHeight
                Call AddArcBP(dpP0, dpP1, udtFNeckPt)
                dpP0.X = 1 - udtSetting.FNeckWidth
                dpP0.Y = udtMeas.Cf + 0.5 + (BustAdj * 2) + udtSetting.FNeckHeight
                Call AddLineBP(dpP0, CfNeckPt)

            Case 19
                ' Code 19 puts the two arcs' meeting point at 2 − FNeckWidth. The second arc
                ' reaches the center front with its middle point at (0.25, CF Y).
                dpP0.X = 2 - udtSetting.FNeckWidth
                dpP0.Y = udtMeas.Cf + 0.5 + (BustAdj * 2) + udtSetting.FNeckHeight

                dpP1.X = 2.25 - udtSetting.FNeckWidth
                dpP1.Y = udtMeas.Cf + 0.5 + (BustAdj * 2) + udtSetting.FNeckHeight
                Call AddArcBP(dpP0, dpP1, udtFNeckPt)

                dpP0.X = 2 - udtSetting.FNeckWidth
                dpP0.Y = udtMeas.Cf + 0.5 + (BustAdj * 2) + udtSetting.FNeckHeight

                dpP1.X = 0.25
                dpP1.Y = CfNeckPt.Y
                Call AddArcBP(dpP0, dpP1, CfNeckPt)

            Case 22
                Call CalcFrontUpperArmscyeInt(CfNeckPt)
                Call AddLineBP(CfNeckPt, gdpFArmscyeInt)

            Case 15
                ' Code 15 repeats the built-up construction on the mirrored side, using
                ' OppleConBtnhole as the moved shoulder-side point, and closes with a short line
                ' and an arc to the center front.
                Locate(udtFShldPt, udtFNeckPt, (udtMeas.ShLth / 2 + 1.5), OppleConBtnhole)
                dAngle = INCHtoRAD(gdpBShldPt, OppleConBtnhole, 1.0#)
                LegLength = LINELENGTH(udtFShldPt, OppleConBtnhole)
                LinePt(udtFShldPt, OppleConBtnhole, LegLength, dAngle, OppleConBtnhole)
                Locate(udtFNeckPt, OppleConBtnhole, 0.25, dpP1)
                dpP1.Y = dpP1.Y - 0.1
                Call AddArcBP(udtFNeckPt, dpP1, OppleConBtnhole)
                dpP1.X = 0.25
                dpP1.Y = CfNeckPt.Y

                Call AddLineBP(dpP1, CfNeckPt)
                dpP1.X = -0.5
                dpP1.Y = CfNeckPt.Y + 0.05
                dpP2.X = 0.25
                dpP2.Y = CfNeckPt.Y
                Call AddArcBP(OppleConBtnhole, dpP1, dpP2)

            Case 3
                Call AddLineBP(CfNeckPt, udtFNeckPt)
                gdFNeckLength = LINELENGTH(CfNeckPt, udtFNeckPt)

            Case 58
                ' Code 58 draws the mirrored two-segment shoulder corner, publishes the mirrored
                ' neck point in gdpFNeckPt, and adds the center arc's length to the segments'
                ' lengths.
                udtNeckBottom.X = udtFNeckPt.X - 0.6875 - udtSetting.FNeckWidth
                udtNeckBottom.Y = CfNeckPt.Y + 1.8125 + udtSetting.FNeckHeight
                FShldPt1.X = udtNeckBottom.X + 1 - udtSetting.FNeckWidth
                FShldPt1.Y = udtNeckBottom.Y + udtSetting.FNeckHeight
                Call AddLineBP(udtFNeckPt, FShldPt1)
                Call AddLineBP(FShldPt1, udtNeckBottom)

                gdpFNeckPt.X = udtFNeckPt.X
                gdpFNeckPt.Y = udtFNeckPt.Y

                gdFNeckLength = LINELENGTH(udtFNeckPt, FShldPt1) + _
                              LINELENGTH(FShldPt1, udtNeckBottom)

                dpP1.X = 0.25
                dpP1.Y = CfNeckPt.Y
                dpP2.X = udtFNeckPt.X - 0.6875 - udtSetting.FNeckWidth
                dpP2.Y = CfNeckPt.Y + 1.8125 + udtSetting.FNeckHeight
                Call AddArcBP(CfNeckPt, dpP1, dpP2)
                gdFNeckLength = gdFNeckLength + LENGTHOFARC(CfNeckPt, dpP1, dpP2)

            Case 2
                dpP1.X = 0.25
                dpP1.Y = CfNeckPt.Y
                dpP2.X = udtFNeckPt.X - 0.6875 - udtSetting.FNeckWidth
                dpP2.Y = CfNeckPt.Y + 1.8125 + udtSetting.FNeckHeight
                Call AddArcBP(CfNeckPt, dpP1, dpP2)
                gdFNeckLength = LENGTHOFARC(CfNeckPt, dpP1, dpP2)

                dpP1.X = udtFNeckPt.X - 0.6875 - udtSetting.FNeckWidth
                dpP1.Y = CfNeckPt.Y + 1.8125 + udtSetting.FNeckHeight
                Call AddLineBP(udtFNeckPt, dpP1)
                gdFNeckLength = gdFNeckLength + LINELENGTH(udtFNeckPt, dpP1)


            Case 4  'Boat Neck
                dpP1.X = 0.25
                dpP1.Y = CfNeckPt.Y
                Call AddArcBP(CfNeckPt, dpP1, udtFNeckPt)

            Case 5
                ' FShldPt2 anchors the mirrored sweetheart at (neck X − 0.5, Cf − FNeckDepth + 1).
                ' The line and the curve's start add 2·BustAdj and the settings to it.
                FShldPt2.X = udtFNeckPt.X - 0.5
                FShldPt2.Y = udtMeas.Cf - udtSetting.FNeckDepth + 1
                dpP1.X = FShldPt2.X - udtSetting.FNeckWidth
                dpP1.Y = FShldPt2.Y + (BustAdj * 2) + udtSetting.FNeckHeight
                Call AddLineBP(udtFNeckPt, dpP1)

                dpP0.X = FShldPt2.X - udtSetting.FNeckWidth
                dpP0.Y = FShldPt2.Y + (BustAdj * 2) + udtSetting.FNeckHeight
                dpP1.X = FShldPt2.X - 0.25
                dpP1.Y = FShldPt2.Y + (BustAdj * 2)
                Call AddArcBP(dpP0, dpP1, CfNeckPt)

            Case 6  'Square
                dpP1.X = udtFNeckPt.X - 1 - udtSetting.FNeckWidth
                dpP1.Y = CfNeckPt.Y + udtSetting.FNeckHeight
                Call AddLineBP(udtFNeckPt, dpP1)
                gdFNeckLength = LINELENGTH(udtFNeckPt, dpP1)
                dpP0.X = udtFNeckPt.X - 1 - udtSetting.FNeckWidth
                dpP0.Y = CfNeckPt.Y + udtSetting.FNeckHeight
                Call AddLineBP(dpP0, CfNeckPt)

            Case 26  'Stepped
                ' The stepped shape uses the same 0.3 and 0.67 fractions of StepHt and StepWd as
                ' DrawSteppedNeckline, subtracted from the mirrored neck X, and no points are
                ' moved by a dart angle.
                StepHt = gdpFNeckPt.Y - CfNeckPt.Y
                StepWd = System.Math.Abs(gdpFNeckPt.X)
                'STEP CORNER 1
                dpP1.X = udtFNeckPt.X - udtSetting.FNeckWidth
                dpP1.Y = gdpFNeckPt.Y - (StepHt * 0.3)
                Call AddLineBP(udtFNeckPt, dpP1)
                dpP0.X = udtFNeckPt.X - udtSetting.FNeckWidth
                dpP0.Y = gdpFNeckPt.Y - (StepHt * 0.3)
                dpP1.X = udtFNeckPt.X - (StepWd * 0.3)
                dpP1.Y = gdpFNeckPt.Y - (StepHt * 0.3)
                Call AddLineBP(dpP0, dpP1)
                'STEP CORNER 2
                dpP0.X = udtFNeckPt.X - (StepWd * 0.3)
                dpP0.Y = gdpFNeckPt.Y - (StepHt * 0.3)
                dpP1.X = udtFNeckPt.X - (StepWd * 0.3)
                dpP1.Y = gdpFNeckPt.Y - (StepHt * 0.67)
                Call AddLineBP(dpP0, dpP1)
                'STEP CORNER 3
                dpP0.X = udtFNeckPt.X - (StepWd * 0.3)
                dpP0.Y = gdpFNeckPt.Y - (StepHt * 0.67)
                dpP1.X = udtFNeckPt.X - (StepWd * 0.67)
                dpP1.Y = gdpFNeckPt.Y - (StepHt * 0.67)
                Call AddLineBP(dpP0, dpP1)
                'STEP CORNER 4
                dpP0.X = udtFNeckPt.X - (StepWd * 0.67)
                dpP0.Y = gdpFNeckPt.Y - (StepHt * 0.67)
                dpP1.X = udtFNeckPt.X - (StepWd * 0.67)
                dpP1.Y = CfNeckPt.Y + udtSetting.FNeckHeight
                Call AddLineBP(dpP0, dpP1)
                dpP0.X = 0
                dpP0.Y = CfNeckPt.Y
                dpP1.X = udtFNeckPt.X - (StepWd * 0.67)
                dpP1.Y = CfNeckPt.Y + udtSetting.FNeckHeight
                Call AddLineBP(dpP0, dpP1)
        End Select
    End Sub
    ''' <summary>
    ''' CfNeckPt is ByRef, so the caller receives the clamped center-front point. The listed
    ''' FNeckline codes are replaced with 2 in the shared udtStyle, and that change persists after
    ''' return.
    ''' </summary>
    Friend Sub DrawStrappedFrontNeckline(ByRef CfNeckPt As Point2d, ByVal BustAdj As Double, _
      ByVal SideDartAngle As Double, ByVal FrontFinLength As Double, ByVal iLayerNum As Integer, _
                                        ByVal LayerColor As Color)

        gActiveCAD.SetLayer(-1, iLayerNum)
        gActiveCAD.SetColor(-1, LayerColor)

        Dim FShldPt0 As Point2d
        Dim DartPt As Point2d

        Select Case udtStyle.FNeckline
            Case 1, 7, 11, 12, 13, 14, 15, 16, 23, 24, 25, 28
                '********************
                'Naive fix: Don't show facings
                udtStyle.FNeckline = 2
                '********************
            Case 8

            Case 9

            Case 10

            Case 17

            Case 18

            Case 19

            Case 20

            Case 21

            Case 22
        End Select
        Call GetFrontDartPoint(DartPt, FLDartPoint)

        CfNeckPt.X = 0
        ' The center front starts at Cf − 1 + 2·BustAdj for the armscye lookup. The strap's inner
        ' edge FShldPt0 is StrapWidth beyond gdpFArmscyeInt on X.
        CfNeckPt.Y = udtMeas.Cf - 1 + BustAdj * 2
        Call CalcFrontUpperArmscyeInt(CfNeckPt)
        FShldPt0.X = gdpFArmscyeInt.X + udtSetting.StrapWidth
        FShldPt0.Y = gdpFArmscyeInt.Y
        ' The depth is then clamped. With Cf 14, BustAdj 0.25, FNeckDepth 3 and FrontFinLength 11,
        ' 13.5 − 3 = 10.5 is below 11, so CF Y becomes 12; otherwise it would be Cf − FNeckDepth +
        ' 2·BustAdj = 11.5.
        If (CfNeckPt.Y - udtSetting.FNeckDepth < FrontFinLength) Then
            CfNeckPt.Y = FrontFinLength + 1
        Else
            CfNeckPt.Y = udtMeas.Cf - udtSetting.FNeckDepth + (BustAdj * 2)
        End If

        Select Case udtStyle.FNeckline
            Case 3
                ' The strapped vee passes the dart point from GetFrontDartPoint as the point the
                ' vee drawer measures from, and the strap edge as its neck point.
                Call DrawVeeNeckline(DartPt, FShldPt0, SideDartAngle, iLayerNum, LayerColor)

            Case 2
                dpP1.X = -0.25 + udtSetting.FNeckWidth
                dpP1.Y = CfNeckPt.Y + udtSetting.FNeckHeight
                Call AddArcBP(CfNeckPt, dpP1, FShldPt0)
                gdFNeckLength = LENGTHOFARC(CfNeckPt, dpP1, FShldPt0)

            Case 4
                'naive fix: don't show facings
                CfNeckPt.Y = gdpFArmscyeInt.Y - 0.75
                dpP1.X = CfNeckPt.X - 1
                dpP1.Y = CfNeckPt.Y
                Call AddArcBP(CfNeckPt, dpP1, FShldPt0)

            Case 17
                dpP0.X = -1 + udtSetting.FNeckWidth
                dpP0.Y = gdpFArmscyeInt.Y - 0.75
                dpP1.X = -1.25 + udtSetting.FNeckWidth
                dpP1.Y = gdpFArmscyeInt.Y - 0.75 + udtSetting.FNeckHeight
                Call AddArcBP(dpP0, dpP1, FShldPt0)
                Call AddLineBP(dpP0, CfNeckPt)

            Case 6
                'code for partial facing around neckline
                dpP1.X = FShldPt0.X + 1 + udtSetting.FNeckWidth
                dpP1.Y = CfNeckPt.Y + udtSetting.FNeckHeight
                Call AddLineBP(FShldPt0, dpP1)
                gdFNeckLength = LINELENGTH(FShldPt0, dpP1)
                dpP0.X = FShldPt0.X + 1 + udtSetting.FNeckWidth
                dpP0.Y = CfNeckPt.Y + udtSetting.FNeckHeight
                Call AddLineBP(dpP0, CfNeckPt)

            Case 5
                '***************** Naive fix: don't show facings
                If (CfNeckPt.Y < DartPt.Y + 1) Then
                    CfNeckPt.Y = DartPt.Y + 1
                End If

                P0.X = FShldPt0.X + 0.5           'point0
                P0.Y = CfNeckPt.Y + 1.0#

                dpP1.X = P0.X + udtSetting.FNeckWidth
                dpP1.Y = P0.Y + (BustAdj * 2) + udtSetting.FNeckHeight
                Call AddLineBP(FShldPt0, dpP1)

                dpP0.X = P0.X + udtSetting.FNeckWidth
                dpP0.Y = P0.Y + (BustAdj * 2) + udtSetting.FNeckHeight
                dpP1.X = P0.X + 0.25
                dpP1.Y = P0.Y + 0.1 + (BustAdj * 2)
                Call AddArcBP(dpP0, dpP1, CfNeckPt)
        End Select
    End Sub
    Friend Sub FrontOffShoulderNeckline(ByRef NeckPt As Point2d, ByRef ShoulderPt As Point2d, _
                                  ByVal FrontFinLength As Double, ByVal iLayerNum As Integer, _
                                  ByVal LayerColor As Color)
        Dim CfNeckPt As Point2d

        gActiveCAD.SetLayer(-1, iLayerNum)
        gActiveCAD.SetColor(-1, LayerColor)

        CfNeckPt.X = 0
        CfNeckPt.Y = udtMeas.Cf - udtSetting.FNeckDepth
        ' The new shoulder point starts 3 past the shoulder on the far side from the neck and is
        ' moved 2 through LinePt with −gdRAngle. NeckPt is 0.5 from the old shoulder toward it,
        ' and both are ByRef outputs.
        Call Locate(gdpFShldPt, gdpFNeckPt, -3, ShoulderPt)
        Call Locate(ShoulderPt, gdpFShldPt, 2, P1)
        Call LinePt(ShoulderPt, P1, 2, -gdRAngle, ShoulderPt)
        Call Locate(gdpFShldPt, ShoulderPt, 0.5, NeckPt)
        gActiveCAD.SetLayer(-1, modLayerConstants.UFRONT)
        gActiveCAD.SetColor(-1, modLayerConstants.colUFront)

        ' HemAllowance is SeamAll for train style 1, HemWidth for hem shape 1, and SeamAll
        ' otherwise.
        If udtStyle.TrainStyle = 1 Then
            HemAllowance = udtSetting.SeamAll
        ElseIf udtStyle.HemShape = 1 Then
            HemAllowance = udtSetting.HemWidth
        Else
            HemAllowance = udtSetting.SeamAll
        End If

        GetExtensions(FExtension, BExtension)
        ' The center front is drawn to FrontFinLength less CfExtension before the neckline.
        DrawAlternateCenterFront(CfNeckPt, FrontFinLength - udtSetting.CfExtension, FExtension, iLayerNum, LayerColor)

        Select Case udtStyle.FNeckline
            Case 3
                ' The vee receives the module FUDartPoint as last filled elsewhere, because this
                ' procedure does not call GetFrontDartPoint.
                Call DrawVeeNeckline(FUDartPoint, NeckPt, 0, iLayerNum, LayerColor)
            Case Else
                dpP1.X = -0.25 + udtSetting.FNeckWidth
                dpP1.Y = CfNeckPt.Y + udtSetting.FNeckHeight
                Call AddArcBP(CfNeckPt, dpP1, NeckPt)
                gdFNeckLength = LENGTHOFARC(CfNeckPt, dpP1, NeckPt)
        End Select

    End Sub
    Friend Sub FrontPrincessOffShoulderNeckline(ByRef OldShoulderPt As Point2d, ByRef ShoulderLeft As Point2d, _
                                                ByRef ShoulderRight As Point2d, ByRef NeckPt As Point2d, _
                                                ByRef ShoulderPt As Point2d, ByRef FrontFinLength As Double, _
                                                ByRef NeckInt1 As Point2d, ByRef NeckInt2 As Point2d)
        Dim CfNeckPt As Point2d

        Call GetCfNeckPoint(CfNeckPt)
        Call GetFrontDartPoint(FUDartPoint, FLDartPoint)

        ' The off-shoulder point and neck point are built as in FrontOffShoulderNeckline, but from
        ' the ByRef OldShoulderPt and ShoulderLeft supplied by the caller.
        Call Locate(OldShoulderPt, ShoulderLeft, -3, ShoulderPt)
        Call Locate(ShoulderPt, OldShoulderPt, 2, P1)
        Call LinePt(ShoulderPt, P1, 2, -gdRAngle, ShoulderPt)
        Call Locate(OldShoulderPt, ShoulderPt, 0.5, NeckPt)
        ' Garment type 3 always uses SeamAll; other types use HemWidth only for hem shape 1.
        Select Case modLIBGlobals.giGarmentType
            Case 3
                HemAllowance = udtSetting.SeamAll
            Case Else
                Select Case udtStyle.HemShape
                    Case 1
                        HemAllowance = udtSetting.HemWidth
                    Case Else
                        HemAllowance = udtSetting.SeamAll
                End Select
        End Select


        GetExtensions(FExtension, BExtension)
        DrawAlternateCenterFront(CfNeckPt, FrontFinLength, FExtension, modLayerConstants.UFRONT, modLayerConstants.colUFront)

        gActiveCAD.SetLayer(-1, modLayerConstants.UFRONT)
        gActiveCAD.SetColor(-1, modLayerConstants.colUFront)
        Select Case udtStyle.FNeckline
            Case 3
                ' For the vee, NeckInt1 is where the center-front-to-neck line crosses the dart
                ' leg toward ShoulderLeft. NeckInt2 lies the same distance along the other leg, so
                ' both legs meet the neckline at equal lengths.
                Call FindInt(CfNeckPt, NeckPt, FUDartPoint, ShoulderLeft, NeckInt1)
                LegLength = LINELENGTH(FUDartPoint, NeckInt1)
                Call Locate(FUDartPoint, ShoulderRight, LegLength, NeckInt2)
                gActiveCAD.SetLayer(-1, modLayerConstants.USFRONT)
                gActiveCAD.SetColor(-1, modLayerConstants.colUSFront)
                Call AddLineBP(NeckPt, NeckInt1)

                gActiveCAD.SetLayer(-1, modLayerConstants.UFRONT)
                gActiveCAD.SetColor(-1, modLayerConstants.colUFront)
                Call AddLineBP(CfNeckPt, NeckInt2)
            Case Else
                dpP0.X = 0
                dpP0.Y = CfNeckPt.Y
                dpP1.X = -0.25 + udtSetting.FNeckWidth
                dpP1.Y = CfNeckPt.Y + udtSetting.FNeckHeight

                ' For other shapes, FindArcInt finds where the left dart leg meets the neck arc.
                ' NeckInt2 is then set to the same distance along the right leg, and the arc is
                ' drawn to it.
                Call FindArcInt(FUDartPoint, ShoulderLeft, NeckPt, dpP1, dpP0, NeckInt1, NeckInt2, lReturnVal)

                gActiveCAD.SetLayer(-1, modLayerConstants.USFRONT)
                gActiveCAD.SetColor(-1, modLayerConstants.colUSFront)
                Call AddLineBP(NeckPt, NeckInt1)

                gActiveCAD.SetLayer(-1, modLayerConstants.UFRONT)
                gActiveCAD.SetColor(-1, modLayerConstants.colUFront)
                LegLength = LINELENGTH(FUDartPoint, NeckInt1)
                Call Locate(FUDartPoint, ShoulderRight, LegLength, NeckInt2)
                Call AddArcBP(dpP0, dpP1, NeckInt2)
        End Select
        ' Closures 1, 2 and 8 add a horizontal line from the center front to the extension X.
        Select Case udtStyle.UClosure
            Case 1, 2, 8
                dpP1.X = FExtension
                dpP1.Y = CfNeckPt.Y
                Call AddLineBP(CfNeckPt, dpP1)
        End Select
    End Sub
    Friend Sub CorsetOffShoulderFrontNeckline(ByRef BustAdj As Double, ByRef NeckPt As Point2d, ByRef ShoulderPt As Point2d, ByRef FrontFinLength As Double)
        ' Only the module CfNeckPt's Y is set; its X keeps whatever an earlier call left. The
        ' center front is drawn with the module FExtension, which this procedure does not refill.
        CfNeckPt.Y = udtMeas.Cf - udtSetting.FNeckDepth
        HemAllowance = udtSetting.SeamAll
        Call Locate(gdpFShldPt, gdpFNeckPt, -3, ShoulderPt)
        Call Locate(ShoulderPt, gdpFShldPt, 2, P1)
        Call LinePt(ShoulderPt, P1, 2, -gdRAngle, ShoulderPt)
        Call Locate(gdpFShldPt, ShoulderPt, 0.5, NeckPt)
        gActiveCAD.SetLayer(-1, modLayerConstants.UFRONT)
        gActiveCAD.SetColor(-1, modLayerConstants.colUFront)

        DrawCenterFront(0, FrontFinLength, FExtension, modLayerConstants.UFRONT, modLayerConstants.colUFront)
        Select Case udtStyle.FNeckline
            Case 3
                dpP0.X = 0
                ' The neckline starts 2·BustAdj below... the neck depth at X 0: its start Y is CF
                ' Y + 2·BustAdj, and the arc's middle point is shifted by the width and height
                ' settings.
                dpP0.Y = CfNeckPt.Y + BustAdj * 2
                Call AddLineBP(dpP0, NeckPt)
                gdFNeckLength = LINELENGTH(dpP0, NeckPt)
            Case Else
                dpP0.X = 0
                dpP0.Y = CfNeckPt.Y + BustAdj * 2
                dpP1.X = -0.25 + udtSetting.FNeckWidth
                dpP1.Y = CfNeckPt.Y + BustAdj * 2 + udtSetting.FNeckHeight
                Call AddArcBP(dpP0, dpP1, NeckPt)
                gdFNeckLength = LENGTHOFARC(dpP0, dpP1, NeckPt)
        End Select
    End Sub
    Friend Sub CorsetOffShoulderBackNeckline(ByRef NeckPt As Point2d, ByRef ShoulderPt As Point2d, ByRef BackFinLength As Double)
        Dim CfNeckPt As Point2d
        Dim udtBackEdge As Double
        ' The center back sits at X −gdBodyWidth. For example, width 10 puts it at −10 and the
        ' arc's middle point at −9.75 + BNeckWidth.
        udtBackEdge = -gdBodyWidth
        CfNeckPt.Y = udtMeas.Cb - udtSetting.BNeckDepth
        HemAllowance = udtSetting.SeamAll

        gActiveCAD.SetLayer(-1, modLayerConstants.UBACK)
        gActiveCAD.SetColor(-1, modLayerConstants.colUBack)
        DrawCenterBack(BackFinLength, BExtension, modLayerConstants.UBACK, modLayerConstants.colUBack)

        gActiveCAD.SetLayer(-1, modLayerConstants.UBACK)
        gActiveCAD.SetColor(-1, modLayerConstants.colUBack)
        Call Locate(gdpBShldPt, gdpBNeckPt, -3, ShoulderPt)
        Call Locate(ShoulderPt, gdpBShldPt, 2, P1)
        ' The back shoulder is moved with +gdRAngle where the front uses −gdRAngle, which mirrors
        ' the same off-shoulder construction on the back.
        Call LinePt(ShoulderPt, P1, 2, gdRAngle, ShoulderPt)
        Call Locate(gdpBShldPt, ShoulderPt, 0.5, NeckPt)


        Select Case udtStyle.BNeckline
            Case 3
                dpP0.X = udtBackEdge
                dpP0.Y = CfNeckPt.Y
                Call AddLineBP(dpP0, NeckPt)
                gdBNeckLength = LINELENGTH(dpP0, NeckPt)
            Case Else
                dpP0.X = udtBackEdge
                dpP0.Y = CfNeckPt.Y
                dpP1.X = (udtBackEdge + 0.25) + udtSetting.BNeckWidth
                dpP1.Y = CfNeckPt.Y + udtSetting.BNeckHeight
                Call AddArcBP(dpP0, dpP1, NeckPt)
                gdBNeckLength = LENGTHOFARC(dpP0, dpP1, NeckPt)
        End Select


    End Sub
    Friend Sub DrawCenterFrontBoxPleat(ByVal CfNeckPt As Point2d, ByVal CfHem As Point2d)
        ' HemAllowance is refilled here, and only the hem-shape 1 markings below read it.
        GetHemAllowance(HemAllowance)

        Select Case udtStyle.FNeckline
            Case 1, 33
                ' The pleat reaches PleatWidth/2 from the center front. For a jewel neck without a
                ' yoke, it starts 0.25 + PleatWidth/3 lower; PleatWidth 3 gives X 1.5 and a drop
                ' of 1.25.
                gdpCfPleatAtNeck.X = udtSetting.PleatWidth / 2
                If udtStyle.FYoke Then
                    gdpCfPleatAtNeck.Y = CfNeckPt.Y
                Else
                    gdpCfPleatAtNeck.Y = CfNeckPt.Y + 0.25 + udtSetting.PleatWidth / 3
                End If
            Case Else
                gdpCfPleatAtNeck.X = udtSetting.PleatWidth / 2
                gdpCfPleatAtNeck.Y = CfNeckPt.Y
        End Select

        ' Without a yoke, the neck edge over the pleat is marked: curved for jewel codes 1 and 33,
        ' straight otherwise.
        If Not udtStyle.FYoke Then
            Select Case udtStyle.FNeckline
                Case 1, 33
                    dpP1.X = 0.25
                    dpP1.Y = CfNeckPt.Y
                    Call DrawArcMarkings(CfNeckPt, dpP1, gdpCfPleatAtNeck)

                Case Else
                    Call DrawMarkings(CfNeckPt, gdpCfPleatAtNeck)
            End Select
        End If
        dpP1.X = gdpCfPleatAtNeck.X
        dpP1.Y = CfHem.Y
        Call DrawHemline(gdpCfPleatAtNeck, dpP1)

        'If the Hem Allowance is at the Hem Line
        If udtSetting.SeamAll = 0 Then
            dpP1.X = gdpCfPleatAtNeck.X
            dpP1.Y = CfHem.Y
            Call DrawHemline(CfHem, dpP1)
        End If
        'If the Hem Allowance is above or below the Hem Line
        If udtSetting.SeamAll > 0 Then
            ' With a yoke, the allowance runs straight across at SeamAll below the pleat top;
            ' without one, jewel necks get a curved allowance and other necks a straight one.
            If udtStyle.FYoke Then
                dpP0.X = CfNeckPt.X
                dpP0.Y = gdpCfPleatAtNeck.Y + udtSetting.SeamAll
                dpP1.X = gdpCfPleatAtNeck.X
                dpP1.Y = gdpCfPleatAtNeck.Y + udtSetting.SeamAll
                Call DrawMarkings(dpP0, dpP1)
                dpP0.X = gdpCfPleatAtNeck.X
                dpP0.Y = gdpCfPleatAtNeck.Y + udtSetting.SeamAll
                Call DrawMarkings(dpP0, gdpCfPleatAtNeck)
            Else
                Select Case udtStyle.FNeckline
                    Case 1, 33
                        dpP0.X = CfNeckPt.X
                        dpP0.Y = CfNeckPt.Y + udtSetting.SeamAll
                        dpP1.X = CfNeckPt.X + 0.25
                        dpP1.Y = CfNeckPt.Y + udtSetting.SeamAll
                        Call DrawArcMarkings(gdpCfPleatAtNeck, dpP1, dpP0)

                    Case Else
                        dpP0.X = CfNeckPt.X
                        dpP0.Y = CfNeckPt.Y + udtSetting.SeamAll
                        dpP1.X = gdpCfPleatAtNeck.X
                        dpP1.Y = CfNeckPt.Y + udtSetting.SeamAll
                        Call DrawMarkings(dpP0, dpP1)
                        dpP0.X = gdpCfPleatAtNeck.X
                        dpP0.Y = CfNeckPt.Y + udtSetting.SeamAll
                        Call DrawMarkings(dpP0, gdpCfPleatAtNeck)
                End Select
            End If
            ' The hem allowance uses HemAllowance for hem shape 1 and SeamAll otherwise, drawn
            ' across the pleat and down its outer edge.
            Select Case udtStyle.HemShape
                Case 1
                    dpP0.X = 0
                    dpP0.Y = CfHem.Y - HemAllowance

                    dpP1.X = gdpCfPleatAtNeck.X
                    dpP1.Y = CfHem.Y - HemAllowance
                    Call DrawHemlineSeam(dpP0, dpP1)
                    dpP0.X = gdpCfPleatAtNeck.X
                    dpP0.Y = CfHem.Y
                    dpP1.X = gdpCfPleatAtNeck.X
                    dpP1.Y = CfHem.Y - HemAllowance
                    Call DrawHemlineSeam(dpP0, dpP1)
                Case Else
                    dpP0.X = 0
                    dpP0.Y = CfHem.Y - udtSetting.SeamAll
                    dpP1.X = gdpCfPleatAtNeck.X
                    dpP1.Y = CfHem.Y - udtSetting.SeamAll
                    Call DrawHemlineSeam(dpP0, dpP1)

                    dpP0.X = gdpCfPleatAtNeck.X
                    dpP0.Y = CfHem.Y
                    dpP1.X = gdpCfPleatAtNeck.X
                    dpP1.Y = CfHem.Y - udtSetting.SeamAll
                    Call DrawHemlineSeam(dpP0, dpP1)
            End Select
        End If
    End Sub
End Module
