' Draws the back neckline of a garment pattern into the active CAD drawing, choosing the curve
' from the style code in udtStyle.BNeckline and the closure, dart and garment-type settings.
' DrawBackNeckline and DrawRaglanBackNeckline dispatch to one shape routine per style code; the
' other public routines handle yoke, strapped, off-shoulder and box-pleat backs. Every routine
' works through module-level scratch points (dpP0–dpP2, P0–P3, CBNeckPt, BNeckPt) that each call
' overwrites, so no routine may rely on their values after calling another. Results reach other
' code through globals such as gdBNeckLength, gdpBNeckPt, gdpCbWaistPt and gdpCbPleatAtNeck.
' Routines that set a layer and color usually restore layer 100 with colUFront before returning.
Option Strict Off
Option Explicit On
Module modNecklineShapesBack
    ''' <summary>
    ''' Scratch points shared by every routine in the module. Each routine sets the ones it needs
    ''' before use, and a nested call such as DrawBackVNeckline or
    ''' DrawBackDiamondNeckButtonExtension overwrites them, so the caller must not read them
    ''' afterwards.
    ''' </summary>
    Private dpP0, dpP1, dpP2, P0, P1, P2, P3 As Point2d
    ''' <summary>
    ''' Hem depth filled by GetHemAllowance or chosen from HemShape and garment type;
    ''' DrawCenterBackBoxPleat uses it for the hem lines across the pleat.
    ''' </summary>
    Private HemAllowance As Double
    Private Int1 As Point2d
    ''' <summary>
    ''' Module copies of the back neck, centre-back neck and back shoulder points. Several routines
    ''' take a ByVal parameter also named BNeckPt or CbNeckPt, which hides the field inside that
    ''' routine, so edits there never reach these fields.
    ''' </summary>
    Private BNeckPt, CBNeckPt, BShoulderPt As Point2d
    ''' <summary>
    ''' Front and back closure extensions from GetExtensions, plus a reusable leg length and angle.
    ''' LegLength often holds the first part of a two-part neckline so it can be added into
    ''' gdBNeckLength.
    ''' </summary>
    Private FExtension, BExtension, LegLength, dAngle As Double
    ''' <summary>
    ''' Status out-parameter passed to FindArcInt; its value is not inspected here.
    ''' </summary>
    Private lReturnVal As Long = 0
    ''' <summary>
    ''' Holds the result of gActiveCAD.Last, which decides whether the last entity is tagged as a
    ''' mirror line.
    ''' </summary>
    Private bReturnVal As Boolean

    ''' <summary>
    ''' Main back-neckline entry for a normal bodice. It draws on iLayerNum in LayerColor, refreshes
    ''' the CB neck, neck and shoulder points, and then picks a shape by udtStyle.BNeckline.
    ''' Designer styles 18–45 get the layer, color and BackFinLength passed on. Basic styles 1–14
    ''' get only the neck point and draw on the current layer. A few styles (12, 13, 16, 35, 10/11,
    ''' 4, 100) are built inline. The layer is reset to 100 afterwards.
    ''' </summary>
    Friend Sub DrawBackNeckline(ByVal BackFinLength As Double, ByVal iLayerNum As Integer, ByVal LayerColor As Color)

        gActiveCAD.SetLayer(-1, iLayerNum)
        gActiveCAD.SetColor(-1, LayerColor)

        ' Extensions are needed first because the self-tie branch (case 100) offsets its closure
        ' lines by BExtension.
        GetExtensions(FExtension, BExtension)

        'Back center neck point is needed for all neckline styles
        GetCbNeckPoint(CBNeckPt)

        'these values may have been changed in CkNeck  module, reset here.
        BNeckPt.X = gdpBNeckPt.X
        ' Copy from the globals instead of reusing the module fields, because the Stanhope and
        ' stand-up branches mirror these X values for the left side and would otherwise carry the
        ' mirrored value into the next call.
        BNeckPt.Y = gdpBNeckPt.Y
        BShoulderPt.X = gdpBShldPt.X
        BShoulderPt.Y = gdpBShldPt.Y

        'The marking for NeckWidth should have gone, rather than .5. This Select statement
        'bails you out when you forget to choose a neckline style. It should not be necessary when you
        'indicate which neckline style to assume in the CkStyleRightSide dialog.
        If udtStyle.BNeckline = 0 Then udtStyle.BNeckline = 1
        ' Style codes need not be in numeric order here (33 comes before 30); each code matches
        ' one Case. Codes with no Case, such as 8, 9, 15 or any unknown value, draw nothing.
        Select Case udtStyle.BNeckline
            'If the designer wants this neckline, add a call to it here.
            Case 18 : DrawBackBellNeckline(BNeckPt, iLayerNum, LayerColor) '(Bell)
            ' Cowl is the only designer style that does not receive the neck point or fin length.
            Case 19 : DrawBackCowlNeckline(iLayerNum, LayerColor) 'Cowl
            Case 20 : DrawBackDoubleDiamondNeckline(BNeckPt, BackFinLength, iLayerNum, LayerColor) '(doublediamond)
            Case 21 : DrawBackDoubleKeyholeNeckline(BNeckPt, BackFinLength, iLayerNum, LayerColor) '(doublekeyhole)
            Case 22 : DrawBackDoublePointedNeckline(BNeckPt, iLayerNum, LayerColor) '(doublepointed)
            Case 23 : DrawBackDoubleTriangleNeckline(BNeckPt, BackFinLength, iLayerNum, LayerColor) '(doubletriangle)
            Case 24 : DrawBackHeartNeckline(BNeckPt, iLayerNum, LayerColor) '(heart)
            Case 25 : DrawBackHexagonNeckline(BNeckPt, BackFinLength, iLayerNum, LayerColor) '(hexagon)
            Case 26 : DrawBackHorseshoeNeckline(BNeckPt, BackFinLength, iLayerNum, LayerColor) '(horseshoe)
            Case 27 : DrawBackInvertedTriangleNeckline(BNeckPt, BackFinLength, iLayerNum, LayerColor) '(invertedtriangle)
            Case 28 : DrawBackKnottedNeckline(BNeckPt, BackFinLength, iLayerNum, LayerColor) '(knotted)
            Case 29 : DrawBackLacedNeckline(BNeckPt, BackFinLength, iLayerNum, LayerColor) '(laced)
            Case 33 : DrawBackOvalNeckline(BNeckPt, iLayerNum, LayerColor) '(oval)
            Case 30 : DrawBackOpenCowlNeckline(BNeckPt, BackFinLength, iLayerNum, LayerColor) '(opencowl)
            Case 31 : DrawBackOpenScallopedNeckline(BNeckPt, iLayerNum, LayerColor) '(openscallop)
            Case 32 : DrawBackOpenSquareNeckline(BNeckPt, BackFinLength, iLayerNum, LayerColor) '(opensquare)
            Case 34 : DrawBackPetalNeckline(BNeckPt, BackFinLength, iLayerNum, LayerColor) '(petal)
            Case 36 : DrawBackPointedNeckline(BNeckPt, iLayerNum, LayerColor) '(pointed)
            Case 37 : DrawBackRoundedSquareNeckline(BNeckPt, BackFinLength, iLayerNum, LayerColor) '(roundedsquare)
            Case 38 : DrawBackScallopedNeckline(BNeckPt, iLayerNum, LayerColor) '(scallop)
            Case 39 : DrawBackStarNeckline(BNeckPt, iLayerNum, LayerColor) '(star)
            Case 40 : DrawBackSweetheartNeckline(BNeckPt, iLayerNum, LayerColor) '(sweetheart)
            Case 41 : DrawBackTeardropNeckline(BNeckPt, BackFinLength, iLayerNum, LayerColor) '(teardrop)
            Case 42 : DrawBackTriangleNeckline(BNeckPt, BackFinLength, iLayerNum, LayerColor) '(triangle)
            Case 44 : DrawBackWideDiamondNeckline(BNeckPt, BackFinLength, iLayerNum, LayerColor) '(widediamond)

                'Anytime a new one is added, Add case and call here.
            Case 45 : DrawWideVeeBackStyle(BNeckPt, BackFinLength, iLayerNum, LayerColor)

            ' Codes 1, 17 and 43 share the jewel shape. 0 is mapped to 1 above, so a missing
            ' choice also ends up here.
            Case 1, 17, 43 : DrawBackJewelNeckline(BNeckPt)
            Case 2 : DrawBackScoopNeckline(BNeckPt)
            Case 6 : DrawBackSquareNeckline(BNeckPt)
            Case 3 : DrawBackVNeckline(BNeckPt)
            Case 5 : DrawBackCurvedVeeNeckline(BNeckPt)
            Case 7 : DrawBackDiamondNeckline(BNeckPt)
            Case 14 : DrawBackKeyholeNeckline(BNeckPt)
            Case 12 'Strapless Neckline
                ' Strapless only lowers the CB neck point by the back neck depth, capped at 6. A
                ' depth of 8 becomes 6, so a CB neck at Y 17 moves to 11. This branch adds no
                ' drawing entities.
                If udtSetting.BNeckDepth > 6 Then udtSetting.BNeckDepth = 6
                CBNeckPt.Y = CBNeckPt.Y - udtSetting.BNeckDepth
            Case 13 'Stanhope Neckline
                ' Stanhope needs the CB neck below the shoulder. If it sits higher, it is put 1
                ' below the shoulder's Y.
                If CBNeckPt.Y > BShoulderPt.Y Then CBNeckPt.Y = BShoulderPt.Y - 1

                Select Case giBBodySide
                    Case 1 'left side.
                        ' For the left side the shoulder X is reflected across the centre-back
                        ' line x = -gdBodyWidth. With a body width of 8 and a shoulder at -5, the
                        ' result is -(8 + 3) = -11, which is 3 beyond the CB line on the other
                        ' side.
                        BShoulderPt.X = -(gdBodyWidth + (gdBodyWidth - Math.Abs(BShoulderPt.X)))
                        ' The arc control point sits 0.5 from the CB on the same Y, toward the
                        ' shoulder, so the curve leaves the centre back level. On the left side
                        ' that is -0.5 because the piece is mirrored.
                        dpP1.X = CBNeckPt.X - 0.5
                        dpP1.Y = CBNeckPt.Y

                        ' A 1-inch straight stub runs from the shoulder toward the CB, and the arc
                        ' then joins that stub end to the CB neck.
                        dpP0.X = BShoulderPt.X + 1
                        dpP0.Y = BShoulderPt.Y
                        AddLineBP(BShoulderPt, dpP0)
                        AddArcBP(CBNeckPt, dpP1, dpP0)
                    Case Else
                        dpP1.X = CBNeckPt.X + 0.5
                        dpP1.Y = CBNeckPt.Y

                        'Left side of Neckline.
                        dpP0.X = BShoulderPt.X - 1
                        dpP0.Y = BShoulderPt.Y
                        AddLineBP(BShoulderPt, dpP0)
                        AddArcBP(CBNeckPt, dpP1, dpP0)
                End Select
            Case 16 'Backyoke
                ' Back yoke draws a straight line from the CB neck to gdpBArmscyeInt.
                ' CalcBackUpperArmscyeInt runs first with the current CB neck point so that the
                ' line target reflects it.
                CalcBackUpperArmscyeInt(CBNeckPt)
                AddLineBP(CBNeckPt, gdpBArmscyeInt)
            Case 35 'Backless
                ' Backless uses a shallow arc whose control point is 0.25 above the CB neck,
                ' ending at the neck point.
                dpP1.X = CBNeckPt.X
                dpP1.Y = CBNeckPt.Y + 0.25
                AddArcBP(CBNeckPt, dpP1, BNeckPt)
            Case 10, 11 'Back Lapel, Back Bertha
                ' Lapel and bertha find the collar end P0 from the shoulder and neck points with
                ' Locate at half the shoulder length plus 1.5, for example 5 / 2 + 1.5 = 4.0.
                ' LinePt then turns it by -dAngle at the same leg length, and Locate finally
                ' re-places it from the neck point at gdTempLength.
                Locate(BShoulderPt, BNeckPt, udtMeas.ShLth / 2 + 1.5, P0)
                dAngle = INCHtoRAD(BShoulderPt, P0, 1)
                LegLength = LINELENGTH(BShoulderPt, P0)
                LinePt(BShoulderPt, P0, LegLength, -dAngle, P0)
                Locate(BNeckPt, P0, gdTempLength, P0)
                dpP1.X = P0.X - 0.25
                dpP1.Y = P0.Y - 0.1
                ' The inner curve's control point is 0.25 from the neck toward P0, lowered by 0.1
                ' so the arc bows slightly downward.
                Locate(BNeckPt, P0, 0.25, dpP1)
                dpP1.Y = dpP1.Y - 0.1
                AddArcBP(BNeckPt, dpP1, P0)
                ' The outer curve runs from P0 to the CB neck with its control 0.5 inside the CB
                ' line at CB height. Only this outer arc's length is stored in gdBNeckLength.
                dpP1.X = -(gdBodyWidth - 0.5)
                dpP1.Y = CBNeckPt.Y
                AddArcBP(P0, dpP1, CBNeckPt)
                gdBNeckLength = LENGTHOFARC(P0, dpP1, CBNeckPt)
            Case 4 'Stand-up Neckline Back
                Select Case giBBodySide
                    Case 1 'left side
                        ' The stand-up left side mirrors the neck point across the CB line with
                        ' the same formula as the Stanhope shoulder. The control point is 0.5
                        ' outward from the CB.
                        dpP0.X = -(gdBodyWidth + (gdBodyWidth - Math.Abs(BNeckPt.X)))
                        dpP0.Y = BNeckPt.Y
                        dpP1.X = CBNeckPt.X - 0.5
                        dpP1.Y = CBNeckPt.Y
                        AddArcBP(CBNeckPt, dpP1, dpP0)
                    ' Any body-side value other than 1 is treated as the right side.
                    Case Else 'if giBBodySide returns right side or 0.
                        dpP1.X = CBNeckPt.X + 0.5
                        dpP1.Y = CBNeckPt.Y
                        AddArcBP(CBNeckPt, dpP1, BNeckPt)
                End Select
            Case 100 'sl_SelfTie
                ' Self-tie builds everything CollarWidth above the neck point. It draws a short
                ' rise 0.25 outward, then an arc toward the CB ending 0.5 below that height, with
                ' its control point 0.25 on the other side of the neck X.
                dpP0.X = BNeckPt.X + 0.25
                dpP0.Y = BNeckPt.Y + udtSetting.CollarWidth
                AddLineBP(BNeckPt, dpP0)
                dpP0.X = BNeckPt.X + 0.25
                dpP0.Y = BNeckPt.Y + udtSetting.CollarWidth
                dpP1.X = BNeckPt.X - 0.25
                dpP1.Y = BNeckPt.Y + udtSetting.CollarWidth
                dpP2.X = CBNeckPt.X
                dpP2.Y = BNeckPt.Y - 0.5 + udtSetting.CollarWidth
                AddArcBP(dpP0, dpP1, dpP2)
                ' dpP0 and dpP2 run from the top of the tie band down to the CB neck. The closure
                ' decides how that centre-back edge is drawn.
                dpP0.X = CBNeckPt.X
                dpP0.Y = BNeckPt.Y - 0.5 + udtSetting.CollarWidth
                dpP1.X = CBNeckPt.X
                dpP1.Y = BNeckPt.Y - 1 + udtSetting.CollarWidth
                dpP2.X = CBNeckPt.X
                dpP2.Y = CBNeckPt.Y
                Select Case udtStyle.BClosure
                    ' Closure 3 marks the CB edge and draws the extension edge BExtension beyond
                    ' the CB, from the CB neck up to the band top. The second line traces the same
                    ' span in the opposite direction.
                    Case 3
                        DrawMarkings(dpP0, dpP2)
                        dpP0.X = CBNeckPt.X - BExtension
                        dpP0.Y = CBNeckPt.Y
                        dpP1.X = CBNeckPt.X - BExtension
                        dpP1.Y = BNeckPt.Y - 0.5 + udtSetting.CollarWidth
                        AddLineBP(dpP0, dpP1)
                        dpP0.X = CBNeckPt.X - BExtension
                        dpP0.Y = BNeckPt.Y - 0.5 + udtSetting.CollarWidth
                        dpP1.X = CBNeckPt.X - BExtension
                        dpP1.Y = CBNeckPt.Y
                        AddLineBP(dpP0, dpP1)
                    Case 6
                        ' Closure 6 draws the CB edge as a plain line with no extension.
                        AddLineBP(dpP0, dpP2)
                    Case Else
                        DrawMarkings(dpP0, dpP2)
                        ' With no closure extension, a seam allowance is added only when SeamAll
                        ' is positive. It is drawn from the CB neck to a point SeamAll above the
                        ' band top.
                        If udtSetting.SeamAll > 0 Then
                            dpP0.X = CBNeckPt.X
                            dpP0.Y = BNeckPt.Y - 0.5 + udtSetting.CollarWidth
                            dpP1.X = CBNeckPt.X
                            dpP1.Y = dpP0.Y + udtSetting.SeamAll
                            DrawHemlineSeam(CBNeckPt, dpP1)
                        End If
                End Select

            ' Retired style codes are matched explicitly so they add nothing, rather than falling
            ' through.
            Case 8 'sl_DRESSSTAND REMOVED
            Case 9 'sl_ROLLCOLLAR REMOVED
            Case 15 'REMOVED
        End Select


        ' Restore the default layer and color so later drawing does not land on the neckline
        ' layer.
        gActiveCAD.SetLayer(-1, 100)
        gActiveCAD.SetColor(-1, colUFront)

    End Sub

    ''' <summary>
    ''' Back neckline for a raglan back, drawn on layer 104 in colUBack. The raglan seam starts
    ''' partway along the back neck curve, so the neck point is first moved 1.25 along that curve
    ''' before the same style dispatch as DrawBackNeckline runs. Styles absent from this Select,
    ''' such as 5, 12, 13 and 19, add no neckline geometry here.
    ''' </summary>
    Friend Sub DrawRaglanBackNeckline()
        Dim Layer As Integer = 104
        Dim LayerColor As Color = colUBack

        Dim FinLength As Double

        gActiveCAD.SetLayer(-1, 104) 'UBack
        gActiveCAD.SetColor(-1, colUBack)

        ' The CB neck is set directly at 0.5 below the Cb measurement, not through GetCbNeckPoint.
        CBNeckPt.X = -gdBodyWidth
        CBNeckPt.Y = udtMeas.Cb - 0.5

        dpP1.X = CBNeckPt.X + 0.5
        dpP1.Y = CBNeckPt.Y
        ' LocatePtArc finds the raglan mid-neck point 1.25 along the arc from the bodice neck
        ' point to the CB neck. The same control point as the plain neck curve (0.5 off the CB) is
        ' used, and the result is stored globally in gdpRaglanBMidNeck.
        LocatePtArc(gdpBNeckPt, dpP1, CBNeckPt, 1.25, gdpRaglanBMidNeck)

        BNeckPt.X = gdpRaglanBMidNeck.X
        BNeckPt.Y = gdpRaglanBMidNeck.Y

        Select Case udtStyle.BNeckline
            Case 18
                DrawBackBellNeckline(BNeckPt, Layer, LayerColor)
            Case 20
                ' FinLength is never assigned in this routine, so the designer shapes receive 0 as
                ' their fin length.
                DrawBackDoubleDiamondNeckline(BNeckPt, FinLength, Layer, LayerColor)
            Case 21
                DrawBackDoubleKeyholeNeckline(BNeckPt, FinLength, Layer, LayerColor)
            Case 22
                DrawBackDoublePointedNeckline(BNeckPt, Layer, LayerColor)
            Case 23
                DrawBackDoubleTriangleNeckline(BNeckPt, FinLength, Layer, LayerColor)
            Case 24
                DrawBackHeartNeckline(BNeckPt, Layer, LayerColor)
            Case 25
                DrawBackHexagonNeckline(BNeckPt, FinLength, Layer, LayerColor)
            Case 26
                DrawBackHorseshoeNeckline(BNeckPt, FinLength, Layer, LayerColor)
            Case 27
                DrawBackInvertedTriangleNeckline(BNeckPt, FinLength, Layer, LayerColor)
            Case 28
                DrawBackKnottedNeckline(BNeckPt, FinLength, Layer, LayerColor)
            Case 29
                DrawBackLacedNeckline(BNeckPt, FinLength, Layer, LayerColor)
            Case 33
                DrawBackOvalNeckline(BNeckPt, Layer, LayerColor)
            Case 30
                DrawBackOpenCowlNeckline(BNeckPt, FinLength, Layer, LayerColor)
            Case 31
                DrawBackOpenScallopedNeckline(BNeckPt, Layer, LayerColor)
            Case 32
                DrawBackOpenSquareNeckline(BNeckPt, FinLength, Layer, LayerColor)
            Case 34
                DrawBackPetalNeckline(BNeckPt, FinLength, Layer, LayerColor)
            Case 36
                DrawBackPointedNeckline(BNeckPt, Layer, LayerColor)
            Case 37
                DrawBackRoundedSquareNeckline(BNeckPt, FinLength, Layer, LayerColor)
            Case 38
                DrawBackScallopedNeckline(BNeckPt, Layer, LayerColor)
            Case 39
                DrawBackStarNeckline(BNeckPt, Layer, LayerColor)
            Case 40
                DrawBackSweetheartNeckline(BNeckPt, Layer, LayerColor)
            Case 41
                DrawBackTeardropNeckline(BNeckPt, FinLength, Layer, LayerColor)
            Case 42
                DrawBackTriangleNeckline(BNeckPt, FinLength, Layer, LayerColor)
            Case 44
                DrawBackWideDiamondNeckline(BNeckPt, FinLength, Layer, LayerColor)
            Case 45
                DrawWideVeeBackStyle(BNeckPt, FinLength, Layer, LayerColor)
            Case 1, 17, 43
                DrawBackJewelNeckline(BNeckPt)
            Case 2
                DrawBackScoopNeckline(BNeckPt)
            Case 6
                DrawBackSquareNeckline(BNeckPt)
            Case 3 'unclosured
                DrawBackVNeckline(BNeckPt)
            Case 7
                DrawBackDiamondNeckline(BNeckPt)
            Case 14
                DrawBackKeyholeNeckline(BNeckPt)
            Case 35
                ' Backless on a raglan picks the CB height from the garment length: 1 puts it at Y
                ' 1, 2 or 3 puts it 2 above RaiseWaist, and anything else puts it at Y 0.
                Select Case udtStyle.ULength
                    Case 1
                        CBNeckPt.Y = 1
                    Case 2, 3
                        CBNeckPt.Y = udtSetting.RaiseWaist + 2
                    Case Else
                        CBNeckPt.Y = 0
                End Select
                CBNeckPt.X = -gdBodyWidth
                dpP1.X = CBNeckPt.X
                dpP1.Y = CBNeckPt.Y + 0.25
                AddArcBP(CBNeckPt, dpP1, BNeckPt)
        End Select

        gActiveCAD.SetLayer(-1, 100)
        gActiveCAD.SetColor(-1, colUFront)
    End Sub

    ''' <summary>
    ''' Jewel neckline, which depends on the back dart option. BDarts 3 and 6 split the curve at a
    ''' neckline dart into two arcs. BDarts 8 uses the snooker centre-dart points. Otherwise a
    ''' single arc runs from the CB to the neck. Dart points are recalculated only when
    ''' giComponentFlag is 1; for other flags the current global dart points are used. gdBNeckLength
    ''' always excludes the dart gap.
    ''' </summary>
    Friend Sub DrawBackJewelNeckline(ByVal BNeckPt As Point2d)

        GetCbNeckPoint(CBNeckPt)
        'Back Dart scenarios
        If udtStyle.BDarts = 3 Then
            If giComponentFlag = 1 Then
                ' The dart base sits on Y 0, BTorsoDartPosition in from the CB line. With a body
                ' width of 8 and a position of 3, that is X -5.
                dpP0.X = -(gdBodyWidth - udtSetting.BTorsoDartPosition)
                dpP0.Y = 0
                CalcBackNecklineDarts(dpP0, CBNeckPt.Y, BNeckPt)
                LegLength = LINELENGTH(dpP0, gdpLeftBackDt)
                ' The right dart point is moved along its own direction so its distance from the
                ' dart base equals the left leg's. This keeps both dart legs the same length so
                ' they close cleanly.
                Locate(dpP0, gdpRightBackDt, LegLength, gdpRightBackDt)
                gdpBNeckPt.X = BNeckPt.X
                gdpBNeckPt.Y = BNeckPt.Y
            End If

            Select Case giComponentFlag
                ' Torso-and-underarm components ignore the dart and draw one arc from the CB neck
                ' to the neck point.
                Case 2 'TORSO AND UNDERARM COMPONENTS
                    dpP0.X = -gdBodyWidth
                    dpP0.Y = CBNeckPt.Y
                    dpP1.X = -(gdBodyWidth - 0.5)
                    dpP1.Y = CBNeckPt.Y
                    AddArcBP(CBNeckPt, dpP1, BNeckPt)
                Case Else 'OTHERWISE DRAW PATTERN
                    dpP0.X = -gdBodyWidth
                    dpP0.Y = CBNeckPt.Y
                    dpP1.X = -(gdBodyWidth - 0.5)
                    dpP1.Y = CBNeckPt.Y
                    ' The CB-side arc ends at the left dart point. Its length is kept in LegLength
                    ' and added to the shoulder-side arc below.
                    AddArcBP(dpP0, dpP1, gdpLeftBackDt)
                    LegLength = LENGTHOFARC(dpP0, dpP1, gdpLeftBackDt)
                    ' The shoulder-side control point is 0.25 from the right dart toward the neck,
                    ' lowered 0.1. This piece goes on layer 105 (colUSBack), then the layer is
                    ' switched back to 104.
                    Locate(gdpRightBackDt, BNeckPt, 0.25, P0)
                    P0.Y = P0.Y - 0.1
                    gActiveCAD.SetLayer(-1, 105)
                    gActiveCAD.SetColor(-1, colUSBack)
                    AddArcBP(gdpRightBackDt, P0, BNeckPt)

                    gActiveCAD.SetLayer(-1, 104)
                    gActiveCAD.SetColor(-1, colUBack)
                    gdpBNeckPt.X = BNeckPt.X
                    gdpBNeckPt.Y = BNeckPt.Y
                    gdBNeckLength = LENGTHOFARC(gdpRightBackDt, P0, BNeckPt) + LegLength
            End Select
        Else
            If udtStyle.BDarts = 6 Then
                If giComponentFlag = 1 Then
                    dpP0.X = -(gdBodyWidth - udtSetting.BTorsoDartPosition)
                    dpP0.Y = 0
                    CalcBackNecklineDarts(dpP0, CBNeckPt.Y, BNeckPt)
                    LegLength = LINELENGTH(dpP0, gdpLeftBackDt)
                    Locate(dpP0, gdpRightBackDt, LegLength, gdpRightBackDt)
                    gdpBNeckPt.X = BNeckPt.X
                    gdpBNeckPt.Y = BNeckPt.Y
                End If

                Select Case giComponentFlag
                    Case 2 'TORSO AND UNDERARM COMPONENTS
                        dpP0.X = -gdBodyWidth
                        dpP0.Y = CBNeckPt.Y
                        dpP1.X = -(gdBodyWidth - 0.5)
                        dpP1.Y = CBNeckPt.Y
                        AddArcBP(CBNeckPt, dpP1, BNeckPt)
                    Case Else 'OTHERWISE DRAW PATTERN
                        ' The dart legs run from the shoulder dart point to each neckline dart
                        ' point before the two neck arcs are drawn.
                        DrawDartLeg(gdpBShoulderDtPt, gdpRightBackDt)
                        DrawDartLeg(gdpBShoulderDtPt, gdpLeftBackDt)

                        dpP1.X = CBNeckPt.X + 0.5
                        dpP1.Y = CBNeckPt.Y

                        ' Garment type 1 draws the neck as markings rather than cut lines. The
                        ' length stored is the same either way.
                        Select Case giGarmentType
                            Case 1
                                Call DrawArcMarkings(CBNeckPt, dpP1, gdpLeftBackDt)
                            Case Else
                                AddArcBP(CBNeckPt, dpP1, gdpLeftBackDt)
                        End Select

                        LegLength = LENGTHOFARC(CBNeckPt, dpP1, gdpLeftBackDt)
                        Locate(gdpRightBackDt, BNeckPt, 0.25, P0)
                        P0.Y = P0.Y - 0.1
                        Select Case giGarmentType
                            Case 1
                                Call DrawArcMarkings(gdpRightBackDt, P0, BNeckPt)
                            Case Else
                                AddArcBP(gdpRightBackDt, P0, BNeckPt)
                        End Select
                        gdBNeckLength = LENGTHOFARC(gdpRightBackDt, P0, BNeckPt) + LegLength
                End Select
            Else
                ' Snooker darts take all three arc points from globals. CalcBackCenterDarts fills
                ' them unless this is the torso-and-underarm component. The dpP0 set just below is
                ' not used in this branch.
                If udtStyle.BDarts = 8 Then 'snooker shape
                    dpP0.X = -(gdBodyWidth - 3)
                    dpP0.Y = 0

                    Select Case giComponentFlag
                        Case 2 'TORSO AND UNDERARM COMPONENTS
                        Case Else
                            CalcBackCenterDarts(CBNeckPt.Y, BNeckPt)
                    End Select

                    Select Case giGarmentType
                        Case 1
                            DrawArcMarkings(gdpCbNeck, gdpBDartMidNeck, gdpBNeckPt)
                        Case Else
                            AddArcBP(gdpCbNeck, gdpBDartMidNeck, gdpBNeckPt)
                    End Select

                    gdBNeckLength = LENGTHOFARC(gdpCbNeck, gdpBDartMidNeck, gdpBNeckPt)
                Else
                    Select Case giBBodySide
                        Case 1 'left side
                            ' The left side mirrors the neck point across the CB line, with the
                            ' control point 0.5 beyond it. This branch draws with AddArcBP only
                            ' and does not update gdBNeckLength.
                            BNeckPt.X = -(gdBodyWidth + (gdBodyWidth - Math.Abs(BNeckPt.X)))
                            dpP1.X = -(gdBodyWidth + 0.5) + udtSetting.BNeckWidth
                            dpP1.Y = CBNeckPt.Y + udtSetting.BNeckHeight
                            AddArcBP(CBNeckPt, dpP1, BNeckPt)

                        Case Else 'if giBBodySide returns right side or 0.
                            ' The control point is 0.5 inside the CB line, shifted by BNeckWidth
                            ' and BNeckHeight. With a body width of 8 and both settings 0, it lies
                            ' at (-7.5, CB neck Y), so the curve starts level at the centre back.
                            dpP1.X = -(gdBodyWidth - 0.5) + udtSetting.BNeckWidth
                            dpP1.Y = CBNeckPt.Y + udtSetting.BNeckHeight

                            Select Case giGarmentType
                                Case 1
                                    DrawArcMarkings(CBNeckPt, dpP1, BNeckPt)
                                Case Else
                                    AddArcBP(CBNeckPt, dpP1, BNeckPt)
                            End Select
                            gdBNeckLength = LENGTHOFARC(CBNeckPt, dpP1, BNeckPt)
                    End Select
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Scoop neckline: a curve from the CB neck to a corner point, then a straight line up to the
    ''' neck point. Both parts count toward gdBNeckLength.
    ''' </summary>
    Friend Sub DrawBackScoopNeckline(ByVal BNeckPt As Point2d)
        GetCbNeckPoint(CBNeckPt)

        dpP1.X = CBNeckPt.X + 0.25
        dpP1.Y = CBNeckPt.Y

        ' The corner lies 0.6875 inside the stored bodice neck X and 1.8125 above the CB neck,
        ' shifted by the width and height settings. With a CB neck at 15 and height 0, the corner
        ' is at Y 16.8125. It uses gdpBNeckPt.X even when the passed neck point differs, as on a
        ' raglan.
        dpP2.X = gdpBNeckPt.X - 0.6875 + udtSetting.BNeckWidth
        dpP2.Y = CBNeckPt.Y + 1.8125 + udtSetting.BNeckHeight

        AddArcBP(CBNeckPt, dpP1, dpP2)
        LegLength = LENGTHOFARC(CBNeckPt, dpP1, dpP2)

        dpP0.X = gdpBNeckPt.X - 0.6875 + udtSetting.BNeckWidth
        dpP0.Y = CBNeckPt.Y + 1.8125 + udtSetting.BNeckHeight

        AddLineBP(dpP0, BNeckPt)
        gdBNeckLength = LegLength + LINELENGTH(dpP0, BNeckPt)
    End Sub

    ''' <summary>
    ''' Square neckline: two straight lines meeting at a corner 1 inside the neck point's X and
    ''' level with the CB neck, shifted by BNeckWidth and BNeckHeight. This routine does not set
    ''' gdBNeckLength.
    ''' </summary>
    Friend Sub DrawBackSquareNeckline(ByVal BNeckPt As Point2d)

        GetCbNeckPoint(CBNeckPt)

        dpP0.X = BNeckPt.X - 1 + udtSetting.BNeckWidth
        dpP0.Y = CBNeckPt.Y + udtSetting.BNeckHeight
        AddLineBP(dpP0, BNeckPt)

        dpP0.X = BNeckPt.X - 1 + udtSetting.BNeckWidth
        dpP0.Y = CBNeckPt.Y + udtSetting.BNeckHeight
        AddLineBP(dpP0, CBNeckPt)
    End Sub
    ''' <summary>
    ''' Straight V back. With no closure (BClosure 0), garment type 5 gets a plain line and other
    ''' types get markings plus a seam-allowance outline. Any closure gets a plain line.
    ''' gdBNeckLength is always the straight CB-to-neck distance.
    ''' </summary>
    Friend Sub DrawBackVNeckline(ByVal BNeckPt As Point2d)
        GetCbNeckPoint(CBNeckPt)

        Select Case udtStyle.BClosure
            Case 0
                Select Case giGarmentType
                    Case 5
                        AddLineBP(CBNeckPt, BNeckPt)
                    Case Else
                        Call DrawMarkings(CBNeckPt, BNeckPt)
                End Select
                gdBNeckLength = LINELENGTH(CBNeckPt, BNeckPt)
                'Draw Seam Allowance if not a no patch.
                Select Case giGarmentType
                    Case 5
                    Case Else
                        If udtSetting.SeamAll > 0 Then
                            ' The allowance ends are made by stepping SeamAll along the neck line
                            ' from each end and turning that step by gdRAngle with LinePt.
                            ' Opposite signs at the two ends put both offsets on the same side of
                            ' the line.
                            Locate(CBNeckPt, BNeckPt, udtSetting.SeamAll, P0)
                            LinePt(CBNeckPt, P0, udtSetting.SeamAll, gdRAngle, P0)
                            Locate(BNeckPt, CBNeckPt, udtSetting.SeamAll, P1)
                            LinePt(BNeckPt, P1, udtSetting.SeamAll, -gdRAngle, P1)
                            dpP1.X = CBNeckPt.X
                            dpP1.Y = 0
                            ' The offset edge is intersected with the vertical centre-back line
                            ' (CB neck down to Y 0), so the allowance closes exactly on the CB.
                            FindInt(P0, P1, CBNeckPt, dpP1, Int1)
                            DrawHemlineSeam(P1, Int1)
                            DrawCB(CBNeckPt, Int1)
                            ' A negative distance places P0 on the far side of P1, and the final
                            ' segment turns back by gdRAngle to close the allowance at the
                            ' neck-point end.
                            Locate(P1, P0, -udtSetting.SeamAll, P0)
                            DrawHemlineSeam(P1, P0)
                            LinePt(P0, P1, udtSetting.SeamAll, gdRAngle, P1)
                            DrawHemlineSeam(P0, P1)
                        End If
                End Select
            Case Else
                AddLineBP(CBNeckPt, BNeckPt)
                gdBNeckLength = LINELENGTH(CBNeckPt, BNeckPt)
        End Select
    End Sub

    ''' <summary>
    ''' Curved V back, following the same closure and garment-type split as the straight V but with
    ''' an arc. The arc's control point sits 0.25 inside the CB line and 0.25 above the CB neck,
    ''' shifted by the width and height settings. gdBNeckLength is the arc length.
    ''' </summary>
    Friend Sub DrawBackCurvedVeeNeckline(ByVal BNeckPt As Point2d)
        GetCbNeckPoint(CBNeckPt)

        Select Case udtStyle.BClosure
            Case 0
                dpP1.X = -(gdBodyWidth - 0.25) + udtSetting.BNeckWidth
                dpP1.Y = CBNeckPt.Y + 0.25 + udtSetting.BNeckHeight

                Select Case giGarmentType
                    Case 5
                        Call AddArcBP(CBNeckPt, dpP1, BNeckPt)
                    Case Else
                        Call DrawArcMarkings(CBNeckPt, dpP1, BNeckPt)
                End Select

                gdBNeckLength = LENGTHOFARC(CBNeckPt, dpP1, BNeckPt)
                'Draw Seam Allowance if not a no patch.
                Select Case giGarmentType
                    Case 5
                    Case Else
                        If udtSetting.SeamAll > 0 Then
                            dpP1.X = CBNeckPt.X + 0.25 + udtSetting.BNeckWidth
                            dpP1.Y = CBNeckPt.Y + 0.25 + udtSetting.BNeckHeight
                            ' Two points 3 and 3 − SeamAll along the neck arc give a local
                            ' direction. Turning it by -gdRAngle gives P2, a point on the offset
                            ' curve that guides DrawHemlineSeamCurve.
                            LocatePtArc(CBNeckPt, dpP1, BNeckPt, 3, P2)
                            LocatePtArc(CBNeckPt, dpP1, BNeckPt, 3 - udtSetting.SeamAll, P3)
                            LinePt(P2, P3, udtSetting.SeamAll, -gdRAngle, P2)
                            Locate(CBNeckPt, BNeckPt, udtSetting.SeamAll, P0)
                            LinePt(CBNeckPt, P0, udtSetting.SeamAll, gdRAngle, P0)
                            Locate(BNeckPt, CBNeckPt, udtSetting.SeamAll, P1)
                            LinePt(BNeckPt, P1, udtSetting.SeamAll, -gdRAngle, P1)
                            ' The offset curve meets the CB directly SeamAll above the CB neck.
                            Int1.X = CBNeckPt.X
                            Int1.Y = CBNeckPt.Y + udtSetting.SeamAll
                            dpP1.X = CBNeckPt.X + 0.25 + udtSetting.BNeckWidth
                            dpP1.Y = Int1.Y + 0.25 + udtSetting.BNeckHeight
                            DrawHemlineSeamCurve(P1, P2, Int1)
                            DrawCB(CBNeckPt, Int1)
                            Locate(P1, P0, -udtSetting.SeamAll, P0)
                            DrawHemlineSeam(P1, P0)
                            LinePt(P0, P1, udtSetting.SeamAll, gdRAngle, P1)
                            DrawHemlineSeam(P0, P1)
                        End If
                End Select
            Case Else
                dpP1.X = CBNeckPt.X + 0.25 + udtSetting.BNeckWidth
                dpP1.Y = CBNeckPt.Y + 0.25 + udtSetting.BNeckHeight
                AddArcBP(CBNeckPt, dpP1, BNeckPt)
                gdBNeckLength = LENGTHOFARC(CBNeckPt, dpP1, BNeckPt)
        End Select
    End Sub

    ''' <summary>
    ''' Diamond back opening below the neckline. A normal neck arc is drawn first, then a
    ''' centre-back slit down to NeckDartPt, then two straight lines forming a point out to
    ''' BTorsoDartPosition and back to BNeckWaistPt. The lower point is also published as
    ''' gdpCbWaistPt.
    ''' </summary>
    Friend Sub DrawBackDiamondNeckline(ByVal BNeckPt As Point2d)

        Dim DartLength As Double

        GetExtensions(FExtension, BExtension)
        GetCbNeckPoint(CBNeckPt)
        'Neckline to Dart
        Dim NeckDartPt, BNeckWaistPt As Point2d
        NeckDartPt.X = CBNeckPt.X
        ' The opening starts ButtonWidth + 1 below the CB neck, which leaves room for the button
        ' extension drawn at the end.
        NeckDartPt.Y = CBNeckPt.Y - (udtSetting.ButtonWidth + 1)

        'Dart
        BNeckWaistPt.X = CBNeckPt.X
        BNeckWaistPt.Y = NeckDartPt.Y - udtSetting.BNeckDepth
        ' DartLength is half the opening depth, so the widest point sits at mid-depth. Example: CB
        ' neck 16 and ButtonWidth 0.5 put NeckDartPt at 14.5. A depth of 6 puts the waist point at
        ' 8.5, so DartLength is 3 and the side point is at Y 11.5.
        DartLength = (NeckDartPt.Y - BNeckWaistPt.Y) / 2

        'Point for Waist Dart
        gdpCbWaistPt.X = BNeckWaistPt.X
        gdpCbWaistPt.Y = BNeckWaistPt.Y

        'Width for diamond neckline.

        dpP1.X = CBNeckPt.X + 0.5
        dpP1.Y = CBNeckPt.Y
        AddArcBP(CBNeckPt, dpP1, BNeckPt)
        gdBNeckLength = LENGTHOFARC(CBNeckPt, dpP1, BNeckPt)

        'jenny
        Select Case udtStyle.BClosure
            Case 0 'jenny
                AddLineBP(CBNeckPt, NeckDartPt)
            Case Else 'case 1"kam snaps", 2 hooks & eyes, case 3 button closure, 4 zipper
                DrawCB(CBNeckPt, NeckDartPt) 'draw to neck dart point, snap and overlap at Side Seam.
        End Select

        'Y coordinate for point for straight line to waist
        dpP1.X = CBNeckPt.X + udtSetting.BTorsoDartPosition
        dpP1.Y = NeckDartPt.Y - DartLength
        AddLineBP(NeckDartPt, dpP1)
        AddLineBP(dpP1, BNeckWaistPt)

        CircleMarking(NeckDartPt)
        CircleMarking(BNeckWaistPt)
        CircleMarking(CBNeckPt)

        ' Only snap (1) and button (3) closures get the extension rectangle. Other closures leave
        ' the CB line alone.
        Select Case udtStyle.BClosure
            Case 1, 3
                DrawBackDiamondNeckButtonExtension(CBNeckPt)
        End Select
    End Sub
    ''' <summary>
    ''' Keyhole back. It matches the diamond except that the opening is one arc from NeckDartPt down
    ''' to BNeckWaistPt, and the CB neck is fixed at 0.5 below Cb regardless of GetCbNeckPoint.
    ''' </summary>
    Friend Sub DrawBackKeyholeNeckline(ByVal BNeckPt As Point2d)

        Dim DartLength As Double

        GetExtensions(FExtension, BExtension)
        GetCbNeckPoint(CBNeckPt)
        CBNeckPt.Y = udtMeas.Cb - 0.5
        'Neckline to Dart
        Dim NeckDartPt, BNeckWaistPt As Point2d
        NeckDartPt.X = CBNeckPt.X
        NeckDartPt.Y = CBNeckPt.Y - (udtSetting.ButtonWidth + 1)

        'Dart
        BNeckWaistPt.X = CBNeckPt.X
        BNeckWaistPt.Y = NeckDartPt.Y - udtSetting.BNeckDepth
        DartLength = (NeckDartPt.Y - BNeckWaistPt.Y) / 2

        'Point for Waist Dart
        gdpCbWaistPt.X = BNeckWaistPt.X
        gdpCbWaistPt.Y = BNeckWaistPt.Y

        'Width for diamond neckline.
        dpP1.X = CBNeckPt.X + 0.5
        dpP1.Y = CBNeckPt.Y
        AddArcBP(CBNeckPt, dpP1, BNeckPt)
        gdBNeckLength = LENGTHOFARC(CBNeckPt, dpP1, BNeckPt)

        'Neckline to Dart
        Select Case udtStyle.BClosure
            Case 0 'jenny
                AddLineBP(CBNeckPt, NeckDartPt)
            Case Else 'case 1"kam snaps", 2 hooks & eyes, case 3 button closure, 4 zipper
                DrawCB(CBNeckPt, NeckDartPt) 'draw to neck dart point, snap and overlap at Side Seam.
        End Select

        'VB6 dart ends with a 1/4 radius arc.
        dpP1.X = CBNeckPt.X + 0.25 + udtSetting.BNeckWidth
        dpP1.Y = NeckDartPt.Y - 0.25
        AddArcBP(NeckDartPt, dpP1, BNeckWaistPt)
        CircleMarking(NeckDartPt)
        CircleMarking(BNeckWaistPt)
        CircleMarking(CBNeckPt)

        Select Case udtStyle.BClosure
            Case 1, 3
                DrawBackDiamondNeckButtonExtension(CBNeckPt)
            Case Else
        End Select
    End Sub

    ''' <summary>
    ''' Draws the rectangular closure extension beside the CB for the diamond and keyhole openings
    ''' (and for style 24). It draws the outer edge plus top and bottom lines ButtonExt beyond the
    ''' CB, toward smaller X.
    ''' </summary>
    Friend Sub DrawBackDiamondNeckButtonExtension(ByVal CbNeckPt As Point2d)
        Dim Length, ButtonExt As Double
        'This subroutine is common to both Diamond and Keyhole necklines only.

        If udtSetting.ButtonWidth < 0.75 Then Length = 0.25
        ' The margin beyond half the button is 0.25 for buttons under 0.75 wide and 0.5 otherwise.
        ' A 0.5 button gives 0.25 + 0.25 = 0.5, and a 1.0 button gives 0.5 + 0.5 = 1.0.
        If udtSetting.ButtonWidth >= 0.75 Then Length = 0.5
        If udtStyle.BClosure = 3 Then ButtonExt = udtSetting.ButtonWidth / 2 + Length

        Dim Pt As Point2d
        ' The bottom of the extension matches the top of the opening, ButtonWidth + 1 below the CB
        ' neck. Style 24 uses a fixed 3.
        Select Case udtStyle.BNeckline
            Case 24
                Pt.X = CbNeckPt.X
                Pt.Y = CbNeckPt.Y - 3
            Case Else
                Pt.X = CbNeckPt.X
                Pt.Y = CbNeckPt.Y - (udtSetting.ButtonWidth + 1)
        End Select

        Select Case udtStyle.BClosure
            Case 1, 3

                If udtStyle.BClosure = 1 Then ButtonExt = udtSetting.ButtonWidth / 2 + Length

                dpP0.X = CbNeckPt.X - ButtonExt
                dpP0.Y = CbNeckPt.Y
                dpP1.X = CbNeckPt.X - ButtonExt
                dpP1.Y = Pt.Y
                AddLineBP(dpP0, dpP1)
                dpP1.X = CbNeckPt.X - ButtonExt
                dpP1.Y = CbNeckPt.Y

                AddLineBP(CbNeckPt, dpP1)
                dpP1.X = CbNeckPt.X - ButtonExt
                dpP1.Y = Pt.Y

                AddLineBP(Pt, dpP1)
        End Select
    End Sub
    ''' <summary>
    ''' Back neckline of a back yoke on layer 132 in colYBack. giComponentFlag is temporarily set to
    ''' BGRN_YOKE so helpers treat this as a yoke, and its previous value is restored at the end.
    ''' Any early exit added here must restore it as well. The neck curve ends at the bodice neck
    ''' point or, with twin darts, at a dart-adjusted point. The CB edge is then drawn down to
    ''' YokeDepth according to the closure.
    ''' </summary>
    Friend Sub DrawYokeBackNeckline(ByVal YokeDepth As Double)
        'We store the gener comp flag because it was changed in MirDupBack.
        giTempComponentFlag = giComponentFlag
        giComponentFlag = BGRN_YOKE 'We need this so that Yoke extensions with shoulders, set where to extend upwards, but not downwards.
        gActiveCAD.SetLayer(-1, 132)
        gActiveCAD.SetColor(-1, colYBack)

        GetCbNeckPoint(CBNeckPt)
        GetExtensions(FExtension, BExtension)

        Dim YokeIntrsctn, YokeDrop As Point2d
        ' YokeDrop is where the yoke seam meets the centre back.
        YokeDrop.X = -gdBodyWidth
        YokeDrop.Y = YokeDepth


        Select Case udtStyle.BDarts
            Case sl_ENGDARTNONE, sl_ENGDARTBACKLOWARMSCYE, sl_ENGDARTMIDWAISTLINE, sl_ENGDARTBACKCURVEDARTS, sl_BACKSNOOKER
                YokeIntrsctn.X = gdpBNeckPt.X
                YokeIntrsctn.Y = gdpBNeckPt.Y
            Case sl_ENGDARTBACKTWINDARTS
                dpP0.X = -(gdBodyWidth - 3)
                dpP0.Y = 0
                ' With twin darts, CalcBackNecklineDarts computes the neck end point from a dart
                ' base 3 inside the CB line, and also sets the left and right dart points used
                ' below.
                CalcBackNecklineDarts(dpP0, CBNeckPt.Y, YokeIntrsctn)
        End Select
        'DARTS
        Select Case udtStyle.BDarts
            Case sl_ENGDARTNONE, sl_ENGDARTBACKLOWARMSCYE, sl_ENGDARTMIDWAISTLINE, sl_ENGDARTBACKCURVEDARTS, sl_BACKSNOOKER
                dpP1.X = -(gdBodyWidth - 0.5) + udtSetting.BNeckWidth
                dpP1.Y = CBNeckPt.Y + udtSetting.BNeckHeight
                AddArcBP(CBNeckPt, dpP1, YokeIntrsctn)
                gdBNeckLength = LENGTHOFARC(CBNeckPt, dpP1, YokeIntrsctn)

            Case sl_ENGDARTBACKTWINDARTS
                dpP1.X = -(gdBodyWidth - 0.5) + udtSetting.BNeckWidth
                dpP1.Y = CBNeckPt.Y + udtSetting.BNeckHeight
                ' As in the jewel twin-dart case, the neck is split at the dart. Both arcs'
                ' lengths are summed into gdBNeckLength and the dart legs are drawn to the
                ' shoulder dart point.
                AddArcBP(CBNeckPt, dpP1, gdpLeftBackDt)
                LegLength = LENGTHOFARC(CBNeckPt, dpP1, gdpLeftBackDt)
                Locate(gdpRightBackDt, YokeIntrsctn, 0.25, P0)
                P0.Y = P0.Y - 0.1
                AddArcBP(gdpRightBackDt, P0, YokeIntrsctn)
                gdBNeckLength = LegLength + LENGTHOFARC(gdpRightBackDt, P0, YokeIntrsctn)


                DrawDartLeg(gdpLeftBackDt, gdpBShoulderDtPt)
                DrawDartLeg(gdpRightBackDt, gdpBShoulderDtPt)


        End Select


        Select Case udtStyle.BClosure
            Case 1, 2 'KAMSNAPS BEGIN AT NECKLINE, FOR HOOKS AND EYES CB LINE STILL EXTENDS DOWN TO YOKE MARKING.
                ' Snaps and hooks draw a plain CB edge from the yoke seam to the neck. The dpP0
                ' value set here is not used afterwards.
                AddLineBP(YokeDrop, CBNeckPt)
                dpP0.X = -(gdBodyWidth - 0.25)
                dpP0.Y = CBNeckPt.Y - 1
            Case 3, 4 'BUTTONS AND ZIPPER CB BEGIN AT YOKE MARKING.
                DrawCB(YokeDrop, CBNeckPt) 'CB STARTS AT NECKLINE MARKING
                ' Buttons and zippers record the CB length and the Y where buttons begin. They
                ' then draw the extension flange BExtension beyond the CB, with top and bottom
                ' lines at the neck and the yoke seam.
                gdFinCBLength = LINELENGTH(YokeDrop, CBNeckPt)
                gdBStartButton = CBNeckPt.Y
                'add marking flanges.
                dpP0.X = -(gdBodyWidth + BExtension)
                dpP0.Y = CBNeckPt.Y
                dpP1.X = -(gdBodyWidth + BExtension)
                dpP1.Y = YokeDrop.Y
                AddLineBP(dpP0, dpP1)
                dpP1.X = -(gdBodyWidth + BExtension)
                dpP1.Y = CBNeckPt.Y
                AddLineBP(CBNeckPt, dpP1)
                dpP1.X = -(gdBodyWidth + BExtension)
                dpP1.Y = YokeDepth
                AddLineBP(YokeDrop, dpP1)

                dpP0.X = -(gdBodyWidth - 0.25)
                dpP0.Y = CBNeckPt.Y - 1
                DrawCBText(dpP0)
            Case 0 'JENNY IS AN UNCLOSURED YOKE
                ' With no closure, the CB edge is drawn unless YokeSeam is 4. If gActiveCAD.Last
                ' returns the newly added entity's handle, that entity is tagged as the mirror
                ' line so the piece can be mirrored about it.
                If udtStyle.YokeSeam <> 4 Then
                    'jenny CB starts at Neckline
                    DrawCB(YokeDrop, CBNeckPt)
                    bReturnVal = gActiveCAD.Last(glEHandle0)
                    If bReturnVal Then Call SetMirrorLineXData(glEHandle0)
                End If
        End Select
        'Draw shoulder lines out to FinLnth.
        If udtSetting.SeamAll > 0 Then
            ' Seam-allowance ticks at the neck and yoke-seam ends of the CB are drawn only for the
            ' unclosured yoke when SeamAll is positive.
            Select Case udtStyle.BClosure
                Case 0
                    dpP1.X = -gdBodyWidth
                    dpP1.Y = CBNeckPt.Y + udtSetting.SeamAll
                    DrawHemlineSeam(CBNeckPt, dpP1)
                    dpP1.X = -gdBodyWidth
                    dpP1.Y = YokeDrop.Y - udtSetting.SeamAll
                    DrawHemlineSeam(YokeDrop, dpP1)
                Case Else
            End Select
        End If
        giComponentFlag = giTempComponentFlag
    End Sub

    ''' <summary>
    ''' Strapped back: a scoop (style 2) or square (style 6) neckline that ends at the inner edge of
    ''' a strap instead of at the neck point. It also recomputes the global gdpBArmscyeInt from the
    ''' shoulder point and chest settings. CbNeckPt is overwritten, so the passed value is ignored.
    ''' Other style codes draw nothing.
    ''' </summary>
    Friend Sub DrawStrappedBackNeckline(ByVal CbNeckPt As Point2d, ByRef BackFinLength As Double, ByVal iLayerNum As Integer, ByVal LayerColor As Color)

        gActiveCAD.SetLayer(-1, iLayerNum)
        gActiveCAD.SetColor(-1, LayerColor)

        GetExtensions(FExtension, BExtension)
        'These next two lines are added to fix a problem.  These lines do not work well in learn sub.
        CbNeckPt.X = -gdBodyWidth
        CbNeckPt.Y = udtMeas.Cb - udtSetting.BNeckDepth
        ' The CB neck is kept at least 1 above the fin length. Otherwise the depth is at least 3:
        ' with Cb 17 and a depth of 2, the CB neck is lowered to 14 instead of 15.
        If CbNeckPt.Y < BackFinLength Then
            CbNeckPt.Y = BackFinLength + 1

        Else
            If udtSetting.BNeckDepth < 3 Then CbNeckPt.Y = udtMeas.Cb - 3
        End If
        ' The armscye point sits 0.5 inside the shoulder X, shifted by BChestWidth. It is 3 below
        ' the shoulder Y, adjusted by BChestLevel and lowered by Armdrop.
        gdpBArmscyeInt.X = gdpBShldPt.X - 0.5 + udtSetting.BChestWidth
        gdpBArmscyeInt.Y = gdpBShldPt.Y - 3 + udtSetting.BChestLevel - udtSetting.Armdrop
        'Get left point from Armscye Intersection to establish bottom of Strap
        Dim StrapStart As Point2d

        ' The strap's inner edge is StrapWidth toward the CB from the armscye point, at the same
        ' height. The neckline ends there.
        StrapStart.X = gdpBArmscyeInt.X - udtSetting.StrapWidth
        StrapStart.Y = gdpBArmscyeInt.Y

        Select Case udtStyle.BNeckline
            Case 2
                dpP1.X = -(gdBodyWidth - 0.25)
                dpP1.Y = CbNeckPt.Y
                AddArcBP(CbNeckPt, dpP1, StrapStart)
                gdBNeckLength = LENGTHOFARC(CbNeckPt, dpP1, StrapStart)
            Case 6
                dpP0.X = StrapStart.X - 1 + udtSetting.BNeckWidth
                dpP0.Y = CbNeckPt.Y + udtSetting.BNeckHeight
                AddLineBP(dpP0, StrapStart)
                gdBNeckLength = LINELENGTH(dpP0, StrapStart)
                dpP0.X = StrapStart.X - 1 + udtSetting.BNeckWidth
                dpP0.Y = CbNeckPt.Y + udtSetting.BNeckHeight
                AddLineBP(dpP0, CbNeckPt)

        End Select
        gActiveCAD.SetLayer(-1, 100)
        gActiveCAD.SetColor(-1, colUFront)
    End Sub

    ''' <summary>
    ''' Off-shoulder back with a separate centre-back piece. It returns the new shoulder and neck
    ''' points through the ByRef NeckPt and ShoulderPt. The centre back is drawn first, down to the
    ''' fin length less CbExtension. Style 3 reuses DrawBackVNeckline, which fetches its own CB
    ''' neck; other styles draw an arc from the CB neck to NeckPt.
    ''' </summary>
    Friend Sub BackOffShoulderNeckline(ByRef NeckPt As Point2d, ByRef ShoulderPt As Point2d, ByRef BackFinLength As Double, ByVal iLayerNum As Integer, ByVal LayerColor As Color)

        gActiveCAD.SetLayer(-1, iLayerNum)
        gActiveCAD.SetColor(-1, LayerColor)

        GetHemAllowance(HemAllowance)
        Dim NeckC As Point2d
        GetCbNeckPoint(NeckC)
        GetExtensions(FExtension, BExtension)
        DrawAlternateCenterBack(NeckC, (BackFinLength - udtSetting.CbExtension), BExtension, iLayerNum, LayerColor)

        'Neck to shoulder point
        Locate(gdpBShldPt, gdpBNeckPt, -3, ShoulderPt)
        Locate(ShoulderPt, gdpBShldPt, 2, P1)
        LinePt(ShoulderPt, P1, 2, gdRAngle, ShoulderPt)

        'Neck depth of 1/2" from neckpoint
        Locate(gdpBShldPt, ShoulderPt, 0.5, NeckPt)

        Select Case udtStyle.BNeckline
            Case 3
                DrawBackVNeckline(NeckPt)

            Case Else
                dpP1.X = -(gdBodyWidth - 0.25) + udtSetting.BNeckWidth
                dpP1.Y = NeckC.Y + udtSetting.BNeckHeight
                AddArcBP(NeckC, dpP1, NeckPt)
                gdBNeckLength = LENGTHOFARC(NeckC, dpP1, NeckPt)
        End Select
    End Sub
    ''' <summary>
    ''' Princess-seamed off-shoulder back on layer 104. The CB neck (BElbowPt) sits 1.5 below the
    ''' shoulder Y. The neckline is cut where it crosses the princess seam from BWaistDartPt to
    ''' gdpBShoulderDtPt, and NeckInt1 and NeckInt2 return those crossings. The side-panel part goes
    ''' on layer 105 and the centre-panel part on 104.
    ''' </summary>
    Friend Sub BackPrincessOffShoulderNeckline(ByRef BWaistDartPt As Point2d, ByRef NeckPt As Point2d, ByRef ShoulderPt As Point2d, ByRef BackFinLength As Double, ByRef NeckInt1 As Point2d, ByRef NeckInt2 As Point2d)


        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)

        ' Hem allowance is SeamAll for garment type 3, HemWidth for hem shape 1, and SeamAll
        ' otherwise.
        If giGarmentType = 3 Then
            HemAllowance = udtSetting.SeamAll
        ElseIf udtStyle.HemShape = 1 Then
            HemAllowance = udtSetting.HemWidth
        Else : HemAllowance = udtSetting.SeamAll
        End If

        Dim BElbowPt As Point2d
        BElbowPt.X = -gdBodyWidth
        BElbowPt.Y = gdpBShldPt.Y - 1.5

        GetExtensions(FExtension, BExtension)

        'Draw long back piece
        DrawAlternateCenterBack(BElbowPt, BackFinLength, BExtension, 104, colUBack)

        'Ubackunder
        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)

        'Neck to shoulder point
        Locate(gdpBShldPt, gdpRightBackDt, -3, ShoulderPt)
        Locate(ShoulderPt, gdpBShldPt, 1, P1)
        LinePt(ShoulderPt, P1, 1, gdRAngle, ShoulderPt)
        'Neck depth of 1/2" from neckpoint
        Locate(gdpBShldPt, ShoulderPt, 0.5, NeckPt)

        Select Case udtStyle.BNeckline
            Case 3
                ' For a V, the straight CB-to-neck line is intersected with the princess seam.
                ' NeckInt2 is then placed on that seam line at the same distance from BWaistDartPt
                ' as NeckInt1, so both panels meet the neckline at the same seam length.
                FindInt(BElbowPt, NeckPt, BWaistDartPt, gdpBShoulderDtPt, NeckInt1)
                LegLength = LINELENGTH(BWaistDartPt, NeckInt1)
                Locate(BWaistDartPt, gdpBShoulderDtPt, LegLength, NeckInt2)
                gActiveCAD.SetLayer(-1, 105)
                gActiveCAD.SetColor(-1, colUSBack)
                AddLineBP(NeckPt, NeckInt1)

                gActiveCAD.SetLayer(-1, 104)
                gActiveCAD.SetColor(-1, colUBack)
                AddLineBP(BElbowPt, NeckInt2)
            Case Else
                dpP1.X = -(gdBodyWidth - 0.25) + udtSetting.BNeckWidth
                dpP1.Y = BElbowPt.Y + udtSetting.BNeckHeight
                ' For curved styles, FindArcInt intersects the seam with the neck arc. NeckInt2 is
                ' then re-placed at NeckInt1's distance along the seam, and the centre-panel arc
                ' runs from BElbowPt to NeckInt2.
                FindArcInt(BWaistDartPt, gdpBShoulderDtPt, NeckPt, dpP1, BElbowPt, NeckInt1, NeckInt2, lReturnVal)
                gActiveCAD.SetLayer(-1, 105)
                gActiveCAD.SetColor(-1, colUSBack)
                AddLineBP(NeckPt, NeckInt1)
                gActiveCAD.SetLayer(-1, 104)
                gActiveCAD.SetColor(-1, colUBack)
                LegLength = LINELENGTH(BWaistDartPt, NeckInt1)
                Locate(BWaistDartPt, gdpBShoulderDtPt, LegLength, NeckInt2)
                AddArcBP(BElbowPt, dpP1, NeckInt2)
        End Select
    End Sub

    ''' <summary>
    ''' Draws a centre-back box pleat: markings along its top, the pleat edge down the CB to the
    ''' hem, and hem or seam allowance lines across it. The pleat edge sits PleatWidth / 2 beyond
    ''' the CB, so a width of 2 puts it 1 out. The pleat's neck point is published in
    ''' gdpCbPleatAtNeck.
    ''' </summary>
    Friend Sub DrawCenterBackBoxPleat(ByVal CbNeckPt As Point2d, ByVal CbHem As Point2d)

        GetHemAllowance(HemAllowance)
        ' The style text must equal "Dress Shirt" exactly for the simpler dress-shirt layout,
        ' which always uses HemAllowance for the hem lines.
        If udtStyleText.UStyle = "Dress Shirt" Then
            gdpCbPleatAtNeck.X = CbNeckPt.X - udtSetting.PleatWidth / 2
            gdpCbPleatAtNeck.Y = CbNeckPt.Y
            dpP0.X = CbNeckPt.X
            dpP0.Y = CbNeckPt.Y + udtSetting.SeamAll
            dpP1.X = gdpCbPleatAtNeck.X
            dpP1.Y = gdpCbPleatAtNeck.Y + udtSetting.SeamAll
            DrawMarkings(dpP0, dpP1)
            dpP0.X = gdpCbPleatAtNeck.X
            dpP0.Y = CbHem.Y
            dpP1.X = gdpCbPleatAtNeck.X
            dpP1.Y = gdpCbPleatAtNeck.Y + udtSetting.SeamAll
            DrawMarkings(dpP0, dpP1)
            dpP0.X = CbNeckPt.X
            dpP0.Y = CbHem.Y - HemAllowance
            dpP1.X = gdpCbPleatAtNeck.X
            dpP1.Y = CbHem.Y - HemAllowance
            DrawHemlineSeam(dpP0, dpP1)
            dpP0.X = gdpCbPleatAtNeck.X
            dpP0.Y = CbHem.Y
            dpP1.X = gdpCbPleatAtNeck.X
            dpP1.Y = CbHem.Y - HemAllowance
            DrawHemlineSeam(dpP0, dpP1)

        Else
            Select Case udtStyle.BNeckline
                Case 1, 17 'JewelNeck (Detail and Collared)
                    gdpCbPleatAtNeck.X = CbNeckPt.X - udtSetting.PleatWidth / 2
                    If udtStyle.BYoke Then
                        gdpCbPleatAtNeck.Y = CbNeckPt.Y
                    Else
                        'create a tiny point 1/2 in in order to draw singed arc to darting cb plkts.
                        gdpCbPleatAtNeck.Y = CbNeckPt.Y + 0.25 + udtSetting.PleatWidth / 3
                    End If
                Case Else
                    gdpCbPleatAtNeck.X = CbNeckPt.X - udtSetting.PleatWidth / 2
                    gdpCbPleatAtNeck.Y = CbNeckPt.Y
            End Select

            If Not udtStyle.BYoke Then
                Select Case udtStyle.BNeckline
                    Case 1, 17 'JewelNeck (Detail and Collared) get rid of notch on if pleats.
                        dpP1.X = CbNeckPt.X - 0.25
                        dpP1.Y = CbNeckPt.Y
                        DrawMarkings(CbNeckPt, gdpCbPleatAtNeck)
                    Case Else
                        DrawMarkings(CbNeckPt, gdpCbPleatAtNeck)
                End Select
            End If
            dpP1.X = gdpCbPleatAtNeck.X
            dpP1.Y = CbHem.Y

            DrawCB(gdpCbPleatAtNeck, dpP1)

            ' With no seam allowance, a hemline is drawn across the pleat at the hem.
            If udtSetting.SeamAll = 0 Then 'no patch
                dpP1.X = gdpCbPleatAtNeck.X
                dpP1.Y = CbHem.Y
                DrawHemline(CbHem, dpP1)
            End If
            'Draw Seam Allowance if not a no patch.
            If udtSetting.SeamAll > 0 Then
                Select Case udtStyle.BNeckline
                    Case 1, 17 'JewelNeck (Detail and Collared)
                        dpP0.X = CbNeckPt.X
                        dpP0.Y = CbNeckPt.Y + udtSetting.SeamAll
                        dpP1.X = CbNeckPt.X - 0.25
                        dpP1.Y = CbNeckPt.Y + udtSetting.SeamAll
                        DrawArcMarkings(gdpCbPleatAtNeck, dpP1, dpP0)
                    Case Else
                        dpP0.X = CbNeckPt.X
                        dpP0.Y = gdpCbPleatAtNeck.Y + udtSetting.SeamAll
                        dpP1.X = gdpCbPleatAtNeck.X
                        dpP1.Y = gdpCbPleatAtNeck.Y + udtSetting.SeamAll
                        DrawMarkings(dpP0, dpP1)
                        dpP0.X = gdpCbPleatAtNeck.X
                        dpP0.Y = gdpCbPleatAtNeck.Y + udtSetting.SeamAll
                        DrawMarkings(dpP0, gdpCbPleatAtNeck)
                End Select
                ' Hem shapes 1, 4 and 11 draw hem lines using HemAllowance, but only when
                ' HemlineTreatment is 0. Other shapes use SeamAll for the hem lines.
                Select Case udtStyle.HemShape
                    Case 1, 4, 11
                        If udtStyle.HemlineTreatment = 0 Then 'jenny
                            dpP0.X = CbNeckPt.X
                            dpP0.Y = CbHem.Y - HemAllowance
                            dpP1.X = gdpCbPleatAtNeck.X
                            dpP1.Y = CbHem.Y - HemAllowance
                            DrawHemlineSeam(dpP0, dpP1)
                            dpP0.X = gdpCbPleatAtNeck.X
                            dpP0.Y = CbHem.Y
                            dpP1.X = gdpCbPleatAtNeck.X
                            dpP1.Y = CbHem.Y - HemAllowance
                            DrawHemlineSeam(dpP0, dpP1)
                        End If
                    Case Else
                        dpP0.X = CbNeckPt.X
                        dpP0.Y = CbHem.Y - udtSetting.SeamAll
                        dpP1.X = gdpCbPleatAtNeck.X
                        dpP1.Y = CbHem.Y - udtSetting.SeamAll
                        DrawHemlineSeam(dpP0, dpP1)
                        dpP0.X = gdpCbPleatAtNeck.X
                        dpP0.Y = CbHem.Y
                        dpP1.X = gdpCbPleatAtNeck.X
                        dpP1.Y = CbHem.Y - udtSetting.SeamAll
                        DrawHemlineSeam(dpP0, dpP1)
                End Select
            End If
        End If
    End Sub

    ''' <summary>
    ''' Off-shoulder back with the CB neck 1 below the given neck point. It draws the alternate
    ''' centre back to the fin length less CbExtension, then a scoop arc (style 2) or a straight V
    ''' (style 3) to the neck point. Other styles add no neckline.
    ''' </summary>
    Friend Sub OffShoulderBackNeckline(ByVal NeckPt As Point2d, ByVal BackFinLength As Double, ByVal iLayerNum As Integer, ByVal LayerColor As Color)

        gActiveCAD.SetLayer(-1, iLayerNum)
        gActiveCAD.SetColor(-1, LayerColor)

        Dim CenterBackPt As Point2d
        CenterBackPt.X = -gdBodyWidth
        CenterBackPt.Y = NeckPt.Y - 1

        If udtStyleText.TrainStyle = "Cut On" Then HemAllowance = udtSetting.SeamAll
        ' HemAllowance ends up as HemWidth only for hem shape 1; every other shape uses SeamAll.
        If udtStyle.HemShape <> 1 Then
            HemAllowance = udtSetting.SeamAll
        Else
            HemAllowance = udtSetting.HemWidth
        End If

        GetExtensions(FExtension, BExtension)
        DrawAlternateCenterBack(CenterBackPt, (BackFinLength - udtSetting.CbExtension), BExtension, iLayerNum, LayerColor)


        Select Case udtStyle.BNeckline
            Case 2
                dpP1.X = -(gdBodyWidth - 0.25) + udtSetting.BNeckWidth
                dpP1.Y = CenterBackPt.Y + udtSetting.BNeckHeight
                AddArcBP(CenterBackPt, dpP1, NeckPt)
                gdBNeckLength = LENGTHOFARC(CenterBackPt, dpP1, NeckPt)
            Case 3
                DrawBackVNeckline(NeckPt)

        End Select
    End Sub

End Module
