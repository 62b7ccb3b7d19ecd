' Draws the back neckline of a bodice pattern on the active CAD layer, choosing the shape from
' udtStyle.BNeckline and storing the resulting neckline length in gdBNeckLength. DrawBackNeckline,
' DrawRaglanBackNeckline and DrawYokeBackNeckline are the entry points: each sets its own layer
' and colour, picks the back neck point and dispatches to one shape routine. The routines share
' the module-level scratch points, so each one overwrites what the previous call left there. The
' centre-back neck point always comes from GetCbNeckPoint. The diamond and keyhole shapes end in a
' shared button-extension routine.
Option Strict Off
Option Explicit On
Imports BriroRia.GeneralizedCurve
Module modNecklineShapesBack

    ''' <summary>
    ''' Scratch points shared by every routine below. Their values only hold within a single drawing
    ''' call.
    ''' </summary>
    Dim dpP0, dpP1, dpP2, P0, P1, P2, P3, Int1, BNeckPt As modStructures.Point2d
    ''' <summary>
    ''' Filled by GetExtensions. LegLength holds the scoop arc length so the straight leg can be
    ''' added to it.
    ''' </summary>
    Dim FExtension, BExtension, LegLength As Double
    Dim CBNeckPt As modStructures.Point2d
    ''' <summary>
    ''' Result of gActiveCAD.Last in the yoke routine, where it decides whether the mirror-line data
    ''' is attached.
    ''' </summary>
    Dim bReturnVal As Boolean

    Friend Sub DrawBackNeckline(ByVal BackFinLength As Double, ByVal iLayerNum As Integer, ByVal LayerColor As System.Drawing.Color)
        gActiveCAD.SetLayer(-1, iLayerNum)
        gActiveCAD.SetColor(-1, LayerColor)
        GetExtensions(FExtension, BExtension)
        Dim BArmsDepth As Double
        Dim CBPT As New modStructures.Point2d
        ' CBPT is used only by the inline cases 12, 13, 16 and 4. The named shape routines fetch
        ' their own centre-back point.
        GetCbNeckPoint(CBPT)
        ' Locate Back Neck point
        BNeckPt.X = gdpBNeckPt.X
        BNeckPt.Y = gdpBNeckPt.Y
        'Locate back shoulder point
        Dim BshldPt As New modStructures.Point2d
        BshldPt.X = gdpBShldPt.X
        BshldPt.Y = gdpBShldPt.Y
        BArmsDepth = gdpBShldPt.Y - ((gdpBShldPt.Y - gdpBArmDepth.Y) / 2) + udtSetting.BChestLevel - udtSetting.Armdrop
        ' An unset style (0) is treated as style 1, the jewel neckline.
        If udtStyle.BNeckline = 0 Then udtStyle.BNeckline = 1
        Select Case udtStyle.BNeckline
            Case 1, 17
                DrawBackJewelNeckline(BNeckPt)
            Case 2
                DrawBackScoopNeckline(BNeckPt)
            Case 6
                DrawBackSquareNeckline(BNeckPt)
            Case 3
                DrawBackVNeckline(BNeckPt)
            Case 5
                DrawBackCurvedVeeNeckline(BNeckPt)
            Case 7
                DrawBackDiamondNeckline(BNeckPt, BackFinLength)
            Case 14
                DrawBackKeyholeNeckline(BNeckPt, BackFinLength)
            Case 12
                ' Example: a depth of 8 is clamped to 6, so a centre-back Y of 20 becomes 14.
                If udtSetting.BNeckDepth > 6 Then udtSetting.BNeckDepth = 6 'scoop nk not deeper than 6"
                CBPT.Y = CBPT.Y - udtSetting.BNeckDepth
            Case 13
                ' Keeps the arc's start below the shoulder point. A CBPT.Y of 16 against a
                ' shoulder Y of 15 becomes 14.
                If CBPT.Y > BshldPt.Y Then CBPT.Y = BshldPt.Y - 1
                ' The second arc point sits 0.5 across at the same height, so the curve leaves
                ' centre back level.
                dpP1.X = CBPT.X + 0.5
                dpP1.Y = CBPT.Y
                AddArcBP(CBPT, dpP1, BshldPt)
            Case 16
                CalcBackUpperArmscyeInt()
                ' CalcBackUpperArmscyeInt sets gdpBArmscyeInt. Copying its Y makes the line from
                ' centre back horizontal.
                CBPT.Y = gdpBArmscyeInt.Y
                AddLineBP(CBPT, gdpBArmscyeInt)

            Case 4
                dpP1.X = CBPT.X + 0.5
                dpP1.Y = CBPT.Y
                AddArcBP(CBPT, dpP1, BNeckPt)
        End Select
        ' Restores layer 100 and the front colour so later drawing does not land on the back neck
        ' layer.
        gActiveCAD.SetLayer(-1, 100)
        gActiveCAD.SetColor(-1, modLayerConstants.colUFront)
    End Sub

    Friend Sub DrawBackJewelNeckline(ByVal BNeckPt As modStructures.Point2d)
        GetCbNeckPoint(CBNeckPt)
        ' Example: with gdBodyWidth 10 and BNeckWidth 0, the arc's middle point is at X -9.5,
        ' which is BNeckHeight above the centre-back point.
        dpP1.X = -(gdBodyWidth - 0.5) + udtSetting.BNeckWidth
        dpP1.Y = CBNeckPt.Y + udtSetting.BNeckHeight

        ' Garment type 1 gets the curve as markings; every other type gets a pattern arc. The
        ' length is recorded either way.
        Select Case giGarmentType
            Case 1
                DrawArcMarkings(CBNeckPt, dpP1, BNeckPt)
            Case Else
                AddArcBP(CBNeckPt, dpP1, BNeckPt)
        End Select
        gdBNeckLength = LENGTHOFARC(CBNeckPt, dpP1, BNeckPt)
    End Sub

    Friend Sub DrawBackScoopNeckline(ByVal BNeckPt As modStructures.Point2d)
        GetCbNeckPoint(CBNeckPt)
        dpP1.X = CBNeckPt.X + 0.25
        dpP1.Y = CBNeckPt.Y

        ' dpP2 is measured from the global gdpBNeckPt, not from the BNeckPt argument. With zero
        ' width and height settings it sits 0.6875 in from the neck point and 1.8125 above centre
        ' back.
        dpP2.X = gdpBNeckPt.X - 0.6875 + udtSetting.BNeckWidth
        dpP2.Y = CBNeckPt.Y + 1.8125 + udtSetting.BNeckHeight

        AddArcBP(CBNeckPt, dpP1, dpP2)
        LegLength = LENGTHOFARC(CBNeckPt, dpP1, dpP2)
        dpP0.X = gdpBNeckPt.X - 0.6875 + udtSetting.BNeckWidth
        dpP0.Y = CBNeckPt.Y + 1.8125 + udtSetting.BNeckHeight

        AddLineBP(dpP0, BNeckPt)
        ' The recorded length is the arc from centre back plus the straight leg to the neck point.
        gdBNeckLength = LegLength + LINELENGTH(dpP0, BNeckPt)

    End Sub

    Friend Sub DrawBackSquareNeckline(ByVal BNeckPt As modStructures.Point2d)
        GetCbNeckPoint(CBNeckPt)

        ' The square corner sits 1 inward of the neck point, adjusted by BNeckWidth, and
        ' BNeckHeight above centre back. Both sides are drawn from this corner.
        dpP0.X = BNeckPt.X - 1.0 + udtSetting.BNeckWidth
        dpP0.Y = CBNeckPt.Y + udtSetting.BNeckHeight
        AddLineBP(dpP0, BNeckPt)
        dpP0.X = BNeckPt.X - 1.0 + udtSetting.BNeckWidth
        dpP0.Y = CBNeckPt.Y + udtSetting.BNeckHeight
        AddLineBP(dpP0, CBNeckPt)

    End Sub

    Friend Sub DrawBackVNeckline(ByVal BNeckPt As modStructures.Point2d)
        GetCbNeckPoint(CBNeckPt)
        Select Case udtStyle.BClosure
            ' BClosure 0 means no back opening. Garment type 5 draws a plain line; the other types
            ' get markings plus seam allowance.
            Case 0
                If giGarmentType = 5 Then
                    AddLineBP(CBNeckPt, BNeckPt)
                Else
                    DrawMarkings(CBNeckPt, BNeckPt)
                End If

                gdBNeckLength = LINELENGTH(CBNeckPt, BNeckPt)
                If giGarmentType <> 5 Then

                    If udtSetting.SeamAll > 0 Then
                        ' P0 and P1 step SeamAll in from each end of the neckline and are then
                        ' turned by gdRAngle to lie SeamAll off it.
                        Locate(CBNeckPt, BNeckPt, udtSetting.SeamAll, P0)        'seamline from front
                        LinePt(CBNeckPt, P0, udtSetting.SeamAll, gdRAngle, P0)
                        Locate(BNeckPt, CBNeckPt, udtSetting.SeamAll, P1)
                        LinePt(BNeckPt, P1, udtSetting.SeamAll, -gdRAngle, P1)
                        dpP1.X = CBNeckPt.X
                        dpP1.Y = 0
                        ' Int1 is where the offset line through P0 and P1 meets the vertical
                        ' through centre back. dpP1 shares CBNeckPt.X and sits at Y 0.
                        FindInt(P0, P1, CBNeckPt, dpP1, Int1)
                        DrawHemlineSeam(P1, Int1)
                        DrawCB(CBNeckPt, Int1)
                        ' A negative distance extends past P0, continuing the seam line beyond the
                        ' shoulder end.
                        Locate(P1, P0, -udtSetting.SeamAll, P0)
                        DrawHemlineSeam(P1, P0)
                        LinePt(P0, P1, udtSetting.SeamAll, gdRAngle, P1)
                        DrawHemlineSeam(P0, P1)
                    End If

                End If
            Case Else
                AddLineBP(CBNeckPt, BNeckPt)
                gdBNeckLength = LINELENGTH(CBNeckPt, BNeckPt)
        End Select
    End Sub

    Friend Sub DrawBackCurvedVeeNeckline(ByVal BNeckPt As modStructures.Point2d)
        GetCbNeckPoint(CBNeckPt)
        Select Case udtStyle.BClosure
            Case 0
                ' dpP1 is the bend point of the curved vee: 0.25 in from the body edge and 0.25
                ' above centre back, shifted by the width and height settings.
                dpP1.X = -(gdBodyWidth - 0.25) + udtSetting.BNeckWidth
                dpP1.Y = CBNeckPt.Y + 0.25 + udtSetting.BNeckHeight

                If giGarmentType = 5 Then
                    AddArcBP(CBNeckPt, dpP1, BNeckPt)
                Else
                    DrawArcMarkings(CBNeckPt, dpP1, BNeckPt)
                End If
                gdBNeckLength = LENGTHOFARC(CBNeckPt, dpP1, BNeckPt)
                If giGarmentType <> 5 Then
                    If udtSetting.SeamAll > 0 Then
                        dpP1.X = CBNeckPt.X + 0.25 + udtSetting.BNeckWidth
                        dpP1.Y = CBNeckPt.Y + 0.25 + udtSetting.BNeckHeight
                        ' P2 is 3 along the curve, and P3 is SeamAll closer to the start. The
                        ' direction from P2 to P3 is used to turn P2 off the curve by the seam
                        ' allowance.
                        LocatePtArc(CBNeckPt, dpP1, BNeckPt, 3, P2)
                        LocatePtArc(CBNeckPt, dpP1, BNeckPt, 3 - udtSetting.SeamAll, P3)
                        LinePt(P2, P3, udtSetting.SeamAll, -gdRAngle, P2)
                        Locate(CBNeckPt, BNeckPt, udtSetting.SeamAll, P0)
                        LinePt(CBNeckPt, P0, udtSetting.SeamAll, gdRAngle, P0)
                        Locate(BNeckPt, CBNeckPt, udtSetting.SeamAll, P1)
                        LinePt(BNeckPt, P1, udtSetting.SeamAll, -gdRAngle, P1)
                        Int1.X = CBNeckPt.X
                        ' For the curved seam, the centre-back end is simply SeamAll above the
                        ' neck point, not an intersection.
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
                End If
            Case Else
                dpP1.X = CBNeckPt.X + 0.25 + udtSetting.BNeckWidth
                dpP1.Y = CBNeckPt.Y + 0.25 + udtSetting.BNeckHeight
                AddArcBP(CBNeckPt, dpP1, BNeckPt)
                gdBNeckLength = LENGTHOFARC(CBNeckPt, dpP1, BNeckPt)
        End Select
    End Sub

    Friend Sub DrawBackDiamondNeckline(ByVal BNeckPt As modStructures.Point2d, ByVal BackFinLength As Double)

        GetExtensions(FExtension, BExtension)
        GetCbNeckPoint(CBNeckPt)
        ' The neck depth is limited by BackFinLength. If the neck would fall below it, the
        ' centre-back point is put 1 above it. Otherwise a depth under 3 is forced to 3 below Cb.
        If udtMeas.Cb - udtSetting.BNeckDepth < BackFinLength Then
            CBNeckPt.Y = BackFinLength + 1
        ElseIf udtSetting.BNeckDepth < 3 Then
            CBNeckPt.Y = udtMeas.Cb - 3
        End If
        dpP0.X = CBNeckPt.X
        dpP0.Y = udtMeas.Cb - 0.5
        dpP1.X = CBNeckPt.X + 0.5
        dpP1.Y = udtMeas.Cb - 0.5
        ' The upper neck arc starts 0.5 below Cb at centre back and runs level for 0.5 before
        ' curving to the neck point.
        AddArcBP(dpP0, dpP1, BNeckPt)
        gdBNeckLength = LENGTHOFARC(dpP0, dpP1, BNeckPt)
        dpP0.X = CBNeckPt.X
        dpP0.Y = udtMeas.Cb - 0.5
        dpP1.X = CBNeckPt.X
        ' The centre-back segment below the arc is ButtonWidth + 1 long. It is a plain line
        ' without a closure and is drawn by DrawCB otherwise.
        dpP1.Y = udtMeas.Cb - 0.5 - (udtSetting.ButtonWidth + 1)

        If udtStyle.BClosure = 0 Then
            AddLineBP(dpP0, dpP1)
        Else
            DrawCB(dpP0, dpP1)
        End If

        ' DiaLength is half the gap between the segment's bottom and the lowered neck point. With
        ' Cb 17, ButtonWidth 0.5 and a neck point at Y 14, the bottom is at 15 and DiaLength is
        ' 0.5. The diamond's side point is then at Y 14.5, BTorsoDartPosition across.
        Dim DiaLength As Double = ((udtMeas.Cb - 0.5 - (udtSetting.ButtonWidth + 1)) - CBNeckPt.Y) / 2
        dpP0.X = -gdBodyWidth
        dpP0.Y = udtMeas.Cb - 0.5 - (udtSetting.ButtonWidth + 1)
        dpP1.X = CBNeckPt.X + udtSetting.BTorsoDartPosition
        dpP1.Y = CBNeckPt.Y + DiaLength
        AddLineBP(dpP0, dpP1)
        dpP1.X = CBNeckPt.X + udtSetting.BTorsoDartPosition
        dpP1.Y = CBNeckPt.Y + DiaLength
        AddLineBP(CBNeckPt, dpP1)

        Select Case udtStyle.BClosure
            Case 1, 3
                DrawBackDiamondNeckButtonExtension(CBNeckPt)
        End Select
    End Sub

    Friend Sub DrawBackKeyholeNeckline(ByVal BNeckPt As modStructures.Point2d, ByVal BackFinLength As Double)

        GetExtensions(FExtension, BExtension)
        GetCbNeckPoint(CBNeckPt)
        ' This uses the same depth limits as the diamond shape.
        If udtMeas.Cb - udtSetting.BNeckDepth < BackFinLength Then
            CBNeckPt.Y = BackFinLength + 1
        ElseIf udtSetting.BNeckDepth < 3 Then
            CBNeckPt.Y = udtMeas.Cb - 3
        End If
        dpP0.X = CBNeckPt.X
        dpP0.Y = udtMeas.Cb - 0.5
        dpP1.X = CBNeckPt.X + 0.5
        dpP1.Y = udtMeas.Cb - 0.5
        AddArcBP(dpP0, dpP1, BNeckPt)
        gdBNeckLength = LENGTHOFARC(dpP0, dpP1, BNeckPt)
        dpP0.X = CBNeckPt.X
        dpP0.Y = udtMeas.Cb - 0.5
        dpP1.X = CBNeckPt.X
        dpP1.Y = udtMeas.Cb - 0.5 - (udtSetting.ButtonWidth + 1)

        If udtStyle.BClosure = 0 Then
            AddLineBP(dpP0, dpP1)
        Else
            DrawCB(dpP0, dpP1)
        End If

        dpP0.X = CBNeckPt.X
        dpP0.Y = udtMeas.Cb - 0.5 - (udtSetting.ButtonWidth + 1)
        dpP1.X = -(gdBodyWidth - 0.25) + udtSetting.BNeckWidth
        dpP1.Y = CBNeckPt.Y + 0.25 + udtSetting.BNeckHeight
        ' The keyhole closes with an arc from the bottom of the centre-back segment, through the
        ' width and height point, back down to the lowered neck point.
        AddArcBP(dpP0, dpP1, CBNeckPt)


        Select Case udtStyle.BClosure
            Case 1, 3
                DrawBackDiamondNeckButtonExtension(CBNeckPt)
        End Select
    End Sub

    Private Sub DrawBackDiamondNeckButtonExtension(ByVal CbNeckPt As modStructures.Point2d)
        Dim BExt As Double
        Dim ExtX As Double
        ' The extra width beyond half a button is 0.25 for buttons under 0.75 and 0.5 otherwise. A
        ' ButtonWidth of 1 gives an extension of 1.
        If udtSetting.ButtonWidth < 0.75 Then ExtX = 0.25
        If udtSetting.ButtonWidth >= 0.75 Then ExtX = 0.5
        If udtStyle.BClosure = 3 Then BExt = (udtSetting.ButtonWidth / 2) + ExtX

        Select Case udtStyle.BClosure
            Case 1, 3
                If udtStyle.BClosure = 1 Then BExt = (udtSetting.ButtonWidth / 2) + ExtX
                'button cover 1
                dpP0.X = CbNeckPt.X - BExt
                dpP0.Y = udtMeas.Cb - 0.5
                dpP1.X = CbNeckPt.X - BExt
                dpP1.Y = udtMeas.Cb - 0.5 - (udtSetting.ButtonWidth + 1)
                AddLineBP(dpP0, dpP1)

                dpP0.X = CbNeckPt.X
                dpP0.Y = udtMeas.Cb - 0.5
                dpP1.X = CbNeckPt.X - BExt
                dpP1.Y = udtMeas.Cb - 0.5
                AddLineBP(dpP0, dpP1)

                dpP0.X = CbNeckPt.X
                dpP0.Y = udtMeas.Cb - 0.5 - (udtSetting.ButtonWidth + 1)
                dpP1.X = CbNeckPt.X - BExt
                dpP1.Y = udtMeas.Cb - 0.5 - (udtSetting.ButtonWidth + 1)
                AddLineBP(dpP0, dpP1)

                dpP0.X = CbNeckPt.X - 0.125
                ' The buttonhole mark is centred vertically on the extension. It starts 0.125 off
                ' centre back and is ButtonWidth + 0.125 long.
                dpP0.Y = udtMeas.Cb - 0.5 - ((udtSetting.ButtonWidth + 1.5) / 2)
                dpP1.X = dpP0.X - (udtSetting.ButtonWidth + 0.125)
                dpP1.Y = dpP0.Y
                DrawMarkings(dpP0, dpP1)

                dpP0.Y = dpP0.Y + 0.125
                dpP1.X = dpP0.X
                ' A 0.25 cross mark is drawn at the starting end of the buttonhole.
                dpP1.Y = dpP0.Y - 0.25
                DrawMarkings(dpP0, dpP1)

        End Select

    End Sub

    Friend Sub DrawRaglanBackNeckline()
        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, modLayerConstants.colUBack)
        dpP1.X = -(gdBodyWidth - 0.5)
        GetCbNeckPoint(CBNeckPt)
        dpP1.Y = CBNeckPt.Y
        ' The raglan neck point is 1.25 along the back neck arc. It is stored in the global
        ' gdpBMidNeck and then used as the end of every shape.
        LocatePtArc(gdpBNeckPt, dpP1, CBNeckPt, 1.25, gdpBMidNeck)
        BNeckPt.X = gdpBMidNeck.X
        BNeckPt.Y = gdpBMidNeck.Y
        ' There is no 0→1 normalisation here, and styles 4 and 5 draw nothing on this path.
        Select Case udtStyle.BNeckline
            Case 1, 17
                DrawBackJewelNeckline(BNeckPt)
            Case 2
                DrawBackScoopNeckline(BNeckPt)
            Case 6
                DrawBackSquareNeckline(BNeckPt)
            Case 3
                DrawBackVNeckline(BNeckPt)
            Case 4
            Case 5
        End Select
        gActiveCAD.SetLayer(-1, 100)
        gActiveCAD.SetColor(-1, modLayerConstants.colUFront)
    End Sub

    Friend Sub DrawYokeBackNeckline(ByVal YokeDepth As Double)
        Dim BNeckPT, CBPt, YC As modStructures.Point2d
        gActiveCAD.SetLayer(-1, 132)
        gActiveCAD.SetColor(-1, modLayerConstants.colYBack)
        GetCbNeckPoint(CBPt)
        YC.X = -gdBodyWidth
        YC.Y = YokeDepth
        ' BNeckPT is set, and the neck arc drawn, only for BDarts 0 and 1.
        Select Case udtStyle.BDarts
            Case 0, 1
                BNeckPT.X = gdpBNeckPt.X
                BNeckPT.Y = gdpBNeckPt.Y
        End Select
        Select Case udtStyle.BDarts
            Case 0, 1
                dpP1.X = -(gdBodyWidth - 0.5) + udtSetting.BNeckWidth
                dpP1.Y = CBPt.Y + udtSetting.BNeckHeight
                AddArcBP(CBPt, dpP1, BNeckPT)
                gdBNeckLength = LENGTHOFARC(CBPt, dpP1, BNeckPT)
        End Select
        Select Case udtStyle.BClosure
            Case 1, 2
                AddLineBP(YC, CBPt)
                dpP0.X = -(gdBodyWidth - 0.25)
                dpP0.Y = CBPt.Y - 1
            ' Closures 3 and 4 draw centre back and store its length and start height for the
            ' buttons. They also add a BExtension-wide rectangle beyond centre back from the neck
            ' down to the yoke depth.
            Case 3, 4
                DrawCB(YC, CBPt)
                gdFinCBLength = LINELENGTH(YC, CBPt)
                gdBStartButton = CBPt.Y
                dpP0.X = -(gdBodyWidth + BExtension)
                dpP0.Y = CBPt.Y
                dpP1.X = -(gdBodyWidth + BExtension)
                dpP1.Y = YC.Y
                AddLineBP(dpP0, dpP1)
                dpP1.X = -(gdBodyWidth + BExtension)
                dpP1.Y = CBPt.Y
                AddLineBP(CBPt, dpP1)
                dpP1.X = -(gdBodyWidth + BExtension)
                dpP1.Y = YokeDepth
                AddLineBP(YC, dpP1)
                dpP0.X = -(gdBodyWidth - 0.25)
                dpP0.Y = CBPt.Y - 1
                DrawCBText(dpP0)
            Case 0
                If udtStyle.YokeSeam <> 4 Then
                    DrawCB(YC, CBPt)
                    ' When Last succeeds, it puts the handle of the centre-back line just drawn
                    ' into glEHandle0, so that line can be tagged as the mirror line.
                    bReturnVal = gActiveCAD.Last(glEHandle0)
                    If bReturnVal Then
                        SetMirrorLineXData(glEHandle0)
                    End If
                End If
        End Select
        ' Only the no-closure case gets seam allowance here: a SeamAll-long mark is drawn inward
        ' from the neck end and from the yoke end of centre back.
        If udtSetting.SeamAll > 0 Then
            Select Case udtStyle.BClosure
                Case 0
                    dpP1.X = -gdBodyWidth
                    dpP1.Y = CBPt.Y + udtSetting.SeamAll
                    DrawHemlineSeam(CBPt, dpP1)
                    dpP1.X = -gdBodyWidth
                    dpP1.Y = YC.Y - udtSetting.SeamAll
                    DrawHemlineSeam(YC, dpP1)
            End Select
        End If
    End Sub

 End Module
