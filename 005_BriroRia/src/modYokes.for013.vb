' modYokes routines of modYokes.vb that 013 also compile (linked).
Option Explicit On

Partial Module modYokes

    ' Draw garment front upper part Yoke with front neck line, extend to Armscye
    Friend Sub NecklineYokeFront([ShoulderPt] As modStructures.Point2d,
                                        [ArmscyeTop] As modStructures.Point2d,
                                        [UarmMid] As modStructures.Point2d,
                                        [YokeDepth] As Double)

        ' The layer number must match the one passed to DrawText, AddSeams and SeparatePieces
        ' below, or the label and seams will not move with the piece.
        gActiveCAD.SetLayer(-1, 131)
        gActiveCAD.SetColor(-1, modLayerConstants.colYFront)

        ' Draw front yoke neckline; plus shoulder line
        DrawYokeFrontNeckline(YokeDepth)

        DrawFrontShoulderLine(gdpFNeckPt, ShoulderPt, ShoulderPt, ShoulderPt)

        gdFShLth = LINELENGTH(gdpFNeckPt, ShoulderPt)
        AddArcBP(ShoulderPt, UarmMid, ArmscyeTop)
        gdFArmTop = LENGTHOFARC(ShoulderPt, UarmMid, ArmscyeTop)

        dpP0.X = 0
        dpP0.Y = YokeDepth
        ' Yoke seam runs from the centre front at yoke depth to the top of the armscye.
        AddLineBP(dpP0, ArmscyeTop)

        ' Label sits 2 in from the centre front, level with the yoke seam.
        dpP0.X = -2
        dpP0.Y = YokeDepth

        ' Put in piece name (call plugin "text code")
        gsPieceName = "Yoke Front"
        DrawText(dpP0, 131)

        ' If seam in then offset
        If udtSetting.SeamAll > 0 Then
            ' Seams go onto layer 131 before SeparatePieces, so the allowance moves with the
            ' outline.
            AddSeams(131, modLayerConstants.colYFront, True)
        End If

        ' For a One-Piece Dress, offset piece in readiness for Separate Pieces
        Select Case giGarmentType
            Case 5
                dpP0.X = 0
                dpP0.Y = 10
            Case Else
                dpP0.X = 0
                dpP0.Y = 5
        End Select

        SeparatePieces(131, dpP0)

    End Sub

    ' Draw garment front upper part Yoke with no tucks-pleats neck line, extend to Armscye
    Friend Sub ArmscyeYokeFront([ShoulderPt] As modStructures.Point2d,
                                        [ArmscyeTop] As modStructures.Point2d,
                                        [UarmMid] As modStructures.Point2d,
                                        [YokeDepth] As Double)

        gActiveCAD.SetLayer(-1, 131)
        gActiveCAD.SetColor(-1, modLayerConstants.colYFront)

        ' Draw front yoke neckline; plus shoulder line
        DrawYokeFrontNeckline(YokeDepth)

        DrawFrontShoulderLine(gdpFNeckPt, ShoulderPt, ShoulderPt, ShoulderPt)

        gdFShLth = LINELENGTH(gdpFNeckPt, ShoulderPt)
        AddArcBP(ShoulderPt, UarmMid, ArmscyeTop)
        gdFArmTop = LENGTHOFARC(ShoulderPt, UarmMid, ArmscyeTop)

        Select Case udtStyle.YokeStyle
            Case 2
                dpP0.X = 0
                dpP0.Y = YokeDepth
                dpP1.X = -0.25
                dpP1.Y = YokeDepth
                ' The arc runs from the armscye to the centre front, the reverse of the back
                ' pieces.
                AddArcBP(ArmscyeTop, dpP1, dpP0)
            Case Else
                dpP0.X = 0
                dpP0.Y = YokeDepth
                AddLineBP(dpP0, ArmscyeTop)
        End Select

        dpP0.X = -2
        ' Label goes 1 below ArmscyeTop rather than at yoke depth.
        dpP0.Y = (ArmscyeTop.Y + 1)

        ' Put in piece name (call plugin "text code")
        gsPieceName = "Yoke Front"
        DrawText(dpP0, 131)

        ' If seam in then offset
        If udtSetting.SeamAll > 0 Then
            AddSeams(131, modLayerConstants.colYFront, True)
        End If

        ' For a One-Piece Dress, offset piece in readiness for Separate Pieces
        Select Case giGarmentType
            Case 5
                dpP0.X = 0
                dpP0.Y = 10
            Case Else
                dpP0.X = 0
                dpP0.Y = 5
        End Select

        SeparatePieces(131, dpP0)

    End Sub

    Friend Sub ChestYokeFront([ShoulderPt] As modStructures.Point2d,
                                        [YokeSsPt] As modStructures.Point2d,
                                        [ArmscyeTop] As modStructures.Point2d,
                                        [UarmMid] As modStructures.Point2d,
                                        [LArmMid] As modStructures.Point2d,
                                        [FArmDepth] As modStructures.Point2d)

        gActiveCAD.SetLayer(-1, 131)
        gActiveCAD.SetColor(-1, modLayerConstants.colYFront)

        ' Draw front yoke neckline;
        Dim dFYokeDepth As Double

        ' Styles 2 and 3 take FYokeDepth off YokeSsPt.Y at centre front, e.g. 10 - 1.5 = 8.5. This
        ' depth must match the seam end set at 278 and 282, or the neckline and yoke seam will not
        ' meet.
        Select Case udtStyle.YokeStyle
            Case 2, 3
                dFYokeDepth = YokeSsPt.Y - udtSetting.FYokeDepth
            Case Else
                dFYokeDepth = YokeSsPt.Y
        End Select

        DrawYokeFrontNeckline(dFYokeDepth)

        ' plus shoulder line
        DrawFrontShoulderLine(gdpFNeckPt, ShoulderPt, ShoulderPt, ShoulderPt)

        gdFShLth = LINELENGTH(gdpFNeckPt, ShoulderPt)
        AddArcBP(ShoulderPt, UarmMid, ArmscyeTop)
        gdFArmTop = LENGTHOFARC(ShoulderPt, UarmMid, ArmscyeTop)

        ' The LArmMid passed in is not used. The middle point of the lower armscye curve is always
        ' 0.25 off ArmscyeTop in Y, directly beside it.
        LArmMid.X = ArmscyeTop.X
        LArmMid.Y = ArmscyeTop.Y - 0.25
        AddArcBP(ArmscyeTop, LArmMid, FArmDepth)
        gdFArmBot = LENGTHOFARC(ArmscyeTop, LArmMid, FArmDepth)

        ' Full front armscye is the upper arc plus the lower arc, e.g. 4.2 + 3.1 = 7.3.
        gdFArmLength = gdFArmTop + gdFArmBot

        ' Mark front Armscye length
        FilledRectangleMarking(ArmscyeTop)

        Select Case udtStyle.YokeStyle
            Case 3
                dpP0.X = 0
                dpP0.Y = YokeSsPt.Y - udtSetting.FYokeDepth
                AddLineBP(dpP0, YokeSsPt)
            Case 2
                dpP0.X = 0
                dpP0.Y = YokeSsPt.Y - udtSetting.FYokeDepth
                dpP1.X = -0.25
                dpP1.Y = YokeSsPt.Y - udtSetting.FYokeDepth
                AddArcBP(YokeSsPt, dpP1, dpP0)
            Case Else
                dpP0.X = 0
                dpP0.Y = YokeSsPt.Y
                AddLineBP(dpP0, YokeSsPt)
        End Select

        ' Side edge from the armhole depth to YokeSsPt closes the piece between the armscye and
        ' the yoke seam.
        AddLineBP(FArmDepth, YokeSsPt)

        dpP0.X = -2
        dpP0.Y = ArmscyeTop.Y

        ' Put in piece name (call plugin "text code")
        gsPieceName = "Yoke Front"
        DrawText(dpP0, 131)

        ' If seam in then offset
        If udtSetting.SeamAll > 0 Then
            AddSeams(131, modLayerConstants.colYFront, True)
        End If

        ' For a One-Piece Dress, offset piece in readiness for Separate Pieces
        Select Case giGarmentType
            Case 5
                dpP0.X = 0
                dpP0.Y = 10
            Case Else
                dpP0.X = 0
                dpP0.Y = 5
        End Select

        SeparatePieces(131, dpP0)

    End Sub

    ' Draw garment front upper part Yoke with no tucks-pleats neck line, extend to Shoulder
    Friend Sub ShoulderYokeFront([NeckPt] As modStructures.Point2d,
                                        [ShoulderPt] As modStructures.Point2d,
                                        [YokeDepth] As Double)

        gActiveCAD.SetLayer(-1, 131)
        gActiveCAD.SetColor(-1, modLayerConstants.colYFront)

        ' Draw front yoke neckline; plus shoulder line
        DrawYokeFrontNeckline(YokeDepth)

        ' The shoulder is one straight segment here rather than a DrawFrontShoulderLine call, and
        ' no armscye lengths are set for this style.
        AddLineBP(NeckPt, ShoulderPt)
        gdFShLth = LINELENGTH(NeckPt, ShoulderPt)

        Select Case udtStyle.YokeStyle
            Case 2
                dpP0.X = 0
                dpP0.Y = YokeDepth
                dpP1.X = -0.25
                dpP1.Y = YokeDepth
                AddArcBP(ShoulderPt, dpP1, dpP0)
            Case Else
                dpP0.X = 0
                dpP0.Y = YokeDepth
                AddLineBP(dpP0, ShoulderPt)
        End Select

        dpP0.X = -2
        dpP0.Y = ShoulderPt.Y - 1

        ' Put in piece name (call plugin "text code")
        gsPieceName = "Yoke Front"
        DrawText(dpP0, 131)

        ' If seam in then offset
        If udtSetting.SeamAll > 0 Then
            AddSeams(131, modLayerConstants.colYFront, True)
        End If

        ' For a One-Piece Dress, offset piece in readiness for Separate Pieces
        Select Case giGarmentType
            Case 5
                dpP0.X = 0
                dpP0.Y = 10
            Case Else
                dpP0.X = 0
                dpP0.Y = 4
        End Select

        SeparatePieces(131, dpP0)

    End Sub

    Friend Sub DecoYokeFront([NeckPt] As modStructures.Point2d,
                                    [ShoulderPt] As modStructures.Point2d)

        Dim CFx As modStructures.Point2d
        Dim dFYkDepth As Double
        Dim MidNkShl As modStructures.Point2d

        gActiveCAD.SetLayer(-1, 131)
        gActiveCAD.SetColor(-1, modLayerConstants.colYFront)

        ' Draw center front - extend beyond neck line
        dFYkDepth = udtMeas.Cf - udtSetting.FNeckDepth - 5

        CFx.X = 0
        CFx.Y = udtMeas.Cf - udtSetting.FNeckDepth

        dpP0.X = 0
        ' Centre front starts SeamAll past the neck point. With SeamAll 0.625 it runs from 14.625
        ' to 13 - 0.875 = 12.125.
        dpP0.Y = (CFx.Y + udtSetting.SeamAll)

        dpP1.X = 0
        dpP1.Y = (dFYkDepth + 4) - (udtSetting.SeamAll + 0.25)

        DrawCF(dpP0, dpP1)

        ' Without a box pleat, the line just drawn is tagged as the mirror line. If its handle
        ' cannot be fetched, the sub returns here, before the yoke, label, seams and separation.
        If udtStyle.CFBoxPleat <> True Then
            bReturnVal = gActiveCAD.Last(glEHandle0)
            If Not bReturnVal Then Exit Sub

            SetMirrorLineXData(glEHandle0) 'convert blockxdata to xdata and add on line
        End If

        ' Draw front yoke
        dpP0.X = -2
        dpP0.Y = (dFYkDepth + 2)

        dpP1.X = 0
        dpP1.Y = (dFYkDepth + 4)

        ' With seam allowance, the lower edge is split at P0. The part toward dpP0 is a yoke line,
        ' and the part at the centre front is drawn as centre front.
        If udtSetting.SeamAll > 0 Then
            Locate(dpP1, dpP0, udtSetting.SeamAll, P0)
            AddLineBP(P0, dpP0)
            DrawCF(dpP1, P0)
        Else
            AddLineBP(dpP0, dpP1)
        End If

        dpP1.X = -0.25
        dpP1.Y = CFx.Y
        ' Neckline arc ends on the centre front at neck depth, with its middle point 0.25 off
        ' centre.
        AddArcBP(NeckPt, dpP1, CFx)
        gdFNeckLength = LENGTHOFARC(NeckPt, dpP1, CFx)

        ' Only half the shoulder is drawn, to MidNkShl, but gdFShLth still holds the full
        ' neck-to-shoulder length.
        LocateMid(NeckPt, ShoulderPt, MidNkShl)
        AddLineBP(NeckPt, MidNkShl)
        gdFShLth = LINELENGTH(NeckPt, ShoulderPt)

        dpP0.X = -2
        dpP0.Y = (dFYkDepth + 2)
        AddLineBP(dpP0, MidNkShl)

        ' Put in piece name (call plugin "text code")
        dpP0.X = -2
        dpP0.Y = (MidNkShl.Y - 1)

        gsPieceName = "Yoke Front"
        DrawText(dpP0, 131)

        ' If seam in then offset
        If udtSetting.SeamAll > 0 Then
            AddSeams(131, modLayerConstants.colYFront, True)
        End If

        ' For a One-Piece Dress, offset piece in readiness for Separate Pieces
        Select Case giGarmentType
            Case 5
                dpP0.X = 0
                dpP0.Y = 10
            Case Else
                dpP0.X = 0
                dpP0.Y = 4
        End Select

        SeparatePieces(131, dpP0)

    End Sub

    Friend Sub TuxedoYokeFront([NeckPt] As modStructures.Point2d,
                                        [MidShlth] As modStructures.Point2d,
                                        [YokeDepth] As Double)

        gActiveCAD.SetLayer(-1, 131)
        gActiveCAD.SetColor(-1, modLayerConstants.colYFront)

        ' Draw front yoke neckline; plus shoulder line
        DrawYokeFrontNeckline(YokeDepth)

        AddLineBP(NeckPt, MidShlth)

        Select Case udtStyle.YokeStyle
            Case 2
                ' Style 2 puts the corner 1 past MidShlth in X, at yoke depth.
                dpP0.X = MidShlth.X + 1
                dpP0.Y = YokeDepth
                dpP1.X = 0
                dpP1.Y = YokeDepth

                ' LegLength is |MidShlth.X + 1|, e.g. MidShlth.X = -4 gives 3. P0, found by Locate
                ' with this length, is where the straight run to MidShlth meets the curve to the
                ' centre front.
                LegLength = LINELENGTH(dpP0, dpP1)
                Locate(dpP0, MidShlth, LegLength, P0)

                AddLineBP(P0, MidShlth)

                dpP2.X = -0.25
                dpP2.Y = YokeDepth
                AddArcBP(dpP1, dpP2, P0)
            Case 3
                dpP0.X = 0
                dpP0.Y = YokeDepth
                AddLineBP(dpP0, MidShlth)
            Case Else
                ' The default style is two straight edges meeting at a corner 1 past MidShlth in
                ' X.
                dpP0.X = (MidShlth.X + 1)
                dpP0.Y = YokeDepth
                AddLineBP(dpP0, MidShlth)

                dpP1.X = 0
                dpP1.Y = YokeDepth
                AddLineBP(dpP0, dpP1)
        End Select

        dpP0.X = -2
        dpP0.Y = MidShlth.Y - 1

        ' Put in piece name (call plugin "text code")
        gsPieceName = "Yoke Front"
        DrawText(dpP0, 131)

        ' If seam in then offset
        If udtSetting.SeamAll > 0 Then
            AddSeams(131, modLayerConstants.colYFront, True)
        End If

        ' For a One-Piece Dress, offset piece in readiness for Separate Pieces
        Select Case giGarmentType
            Case 5
                ' The tuxedo front is also moved 4 in X, unlike the other front yokes.
                dpP0.X = 4
                dpP0.Y = 10
            Case Else
                dpP0.X = 4
                dpP0.Y = 4
        End Select

        SeparatePieces(131, dpP0)

    End Sub

End Module
