''' <summary>
''' Draws the center front edge of a front pattern piece into the active CAD drawing, along with any
''' extension, placket, zipper edge or wrap line that the closure needs. DrawCenterFront and
''' DrawAlternateCenterFront build a hem point directly below a neck point and pick one of seven
''' closure routines by udtStyle.UClosure. The closure routines set the layer and color, draw the
''' center front and any outer edge at offsets built from FExtension, and choose between hemline art
''' and a plain hem line. Most of them then add hem allowance lines when udtSetting.SeamAll is
''' positive. They read udtStyle, udtStyleText, udtSetting, udtMeas, giGarmentType and
''' giComponentFlag, and write globals such as gdFinCFLength, gdStartButton and gdpMidFCenterPt. The
''' module-level scratch points are shared by every routine and carry no meaning from one call to
''' the next.
''' </summary>
Module modNecklineClosuresFront
    ''' <summary>
    ''' Scratch points shared by all the routines below; each branch assigns both X and Y before
    ''' passing one on, so no value is expected to survive between calls or branches.
    ''' </summary>
    Private dpP0 As Point2d, dpP1 As Point2d, dpP2 As Point2d
    ''' <summary>
    ''' Holds the distance from the neck point to (0, dMidF); it is used only in the alternate bust
    ''' branches to find the split point.
    ''' </summary>
    Dim LegLength As Double
    ''' <summary>
    ''' Receives the success flag from gActiveCAD.Last before the mirror-line data is attached.
    ''' </summary>
    Dim bReturnVal As Boolean

    ''' <summary>
    ''' Builds the hem point below the neck point and hands both to the closure routine for
    ''' udtStyle.UClosure; a UClosure value with no case still sets the layer and color but draws
    ''' nothing.
    ''' </summary>
    Friend Sub DrawCenterFront(ByVal FinLength As Double, ByVal FExtension As Double, ByVal HemAllowance As Double,
                               ByVal iLayerNum As Integer, ByVal LayerColor As System.Drawing.Color)
        Dim CfHem As Point2d, CfNeckPt As Point2d, BackNeckPt As Point2d
        gActiveCAD.SetLayer(-1, iLayerNum)
        gActiveCAD.SetColor(-1, LayerColor)
        ' BackNeckPt starts as an empty Point2d and is handed to GetCfNeckPoint; after that its
        ' coordinates are the neck point for every closure except the surplice.
        GetCfNeckPoint(BackNeckPt)

        ' This copy of the global gdpFNeckPt is passed only to the surplice routine (UClosure 10).
        CfNeckPt.X = gdpFNeckPt.X : CfNeckPt.Y = gdpFNeckPt.Y
        ' Giving the hem the neck point's X keeps the center front vertical, so only FinLength
        ' sets where the line ends.
        CfHem.X = BackNeckPt.X
        CfHem.Y = FinLength        'Locks CF length to the longer back length.
        gdCFLength = LINELENGTH(BackNeckPt, CfHem)

        ' Several codes share a routine: 0, 6 and 16 use the plain front, 1 and 2 the
        ' single-breasted front, and 3 and 14 the zipper front.
        Select Case udtStyle.UClosure
            Case 0, 6, 16
                DrawFrontNoClosure(BackNeckPt, CfHem, HemAllowance, iLayerNum, LayerColor)
            Case 1, 2
                DrawSingleBreastedClosure(FExtension, BackNeckPt, CfHem, HemAllowance, iLayerNum, LayerColor)
            Case 4
                DrawButtonPlacketClosure(FExtension, BackNeckPt, CfHem, HemAllowance, iLayerNum, LayerColor)
            Case 5
                DrawHiddenPlacketClosure(FExtension, BackNeckPt, CfHem, HemAllowance, iLayerNum, LayerColor)
            Case 10 'surplice
                DrawSurpliceClosure(FExtension, CfNeckPt, CfHem, HemAllowance, iLayerNum, LayerColor)
            Case 12
                DrawDiagonalClosure(FExtension, BackNeckPt, CfHem, HemAllowance, iLayerNum, LayerColor)
            Case 3, 14
                DrawFrontZipperClosure(FExtension, BackNeckPt, CfHem, HemAllowance, iLayerNum, LayerColor)
        End Select

    End Sub

    ''' <summary>
    ''' Draws a center front with no extension in one of three ways: a closed three-unit strip for
    ''' FNeckline 16, a cut or CF line for giGarmentType 5, or a fold line with CF and place-on-fold
    ''' text for every other garment type; seam ticks and a collar marking follow on the paths that
    ''' do not exit early.
    ''' </summary>
    Friend Sub DrawFrontNoClosure(ByVal CfNeckPt As Point2d, ByVal CfHem As Point2d, ByVal HemAllowance As Double,
                                 ByVal iLayerNum As Integer, ByVal LayerColor As System.Drawing.Color)
        Dim dMidF As Double
        ' Worked example: Cf 15 and Cb 18 give 15 - 6 - 1 = 8; the value is used only as the Y of
        ' the lower end of the alternate bust leg.
        dMidF = udtMeas.Cf - udtMeas.Cb / 3 - 1
        gActiveCAD.SetLayer(-1, iLayerNum)
        gActiveCAD.SetColor(-1, LayerColor)

        ' The strip's far edge at X = 3 is drawn as a CF line, while the connectors to the neck
        ' and hem points are plain outline; gdFinCFLength is set only on this path of this
        ' routine.
        If udtStyle.FNeckline = 16 Then
            gdFinCFLength = LINELENGTH(CfNeckPt, CfHem)
            dpP0.X = 3
            dpP0.Y = CfNeckPt.Y
            dpP1.X = 3
            dpP1.Y = CfHem.Y
            DrawCF(dpP0, dpP1)
            AddLineBP(CfNeckPt, dpP0)
            AddLineBP(dpP1, CfHem)

            ' The X = 3 line is lengthened at both ends by SeamAll: with SeamAll 0.625 and a neck
            ' Y of 16, one segment runs from Y 16.625 to 16, and a second runs from the hem Y
            ' minus 0.625 to the hem Y.
            If udtSetting.SeamAll > 0 Then
                dpP0.X = 3
                dpP0.Y = CfNeckPt.Y + udtSetting.SeamAll
                dpP1.X = 3
                dpP1.Y = CfNeckPt.Y
                DrawCF(dpP0, dpP1)
                dpP0.X = 3
                dpP0.Y = CfHem.Y - udtSetting.SeamAll
                dpP1.X = 3
                dpP1.Y = CfHem.Y
                DrawCF(dpP0, dpP1)
            End If
            ' Leaving here keeps the seam-tick and collar-marking blocks below from running for
            ' this neckline.
            Exit Sub
        Else
            ' Only for the "Bike Shirt" style the hem tick drawn below uses the general seam
            ' allowance instead of the hem allowance passed in.
            If udtStyleText.UStyle = "Bike Shirt" Then HemAllowance = udtSetting.SeamAll

            ' For giGarmentType 5, the skirt neckline and the one-piece length each draw their
            ' line and return at once; every other case draws the line, places CF text and then
            ' continues to the shared seam and collar blocks.
            If giGarmentType = 5 Then
                Select Case udtStyle.FNeckline
                    Case 13 'skirt
                        DrawCF(CfHem, CfNeckPt)
                        Exit Sub
                End Select

                Select Case udtStyle.ULength
                    Case 1 'One-piece
                        DrawCF(CfHem, CfNeckPt)
                        ' The one-piece seam ticks stay on the center front X: one goes SeamAll
                        ' beyond the neck point and one goes HemAllowance beyond the hem.
                        If udtSetting.SeamAll > 0 Then
                            dpP1.X = CfNeckPt.X
                            dpP1.Y = CfNeckPt.Y + udtSetting.SeamAll
                            DrawCF(CfNeckPt, dpP1)
                            dpP1.X = CfHem.X
                            dpP1.Y = CfHem.Y - HemAllowance
                            DrawCF(CfHem, dpP1)
                        End If
                        Exit Sub
                End Select

                ' A leotard with LeotardLegStyle 4 gets a plain outline edge and returns before
                ' text and seam ticks; other leotards get a CF line and carry on.
                If udtStyleText.UStyle = "Leotard" Then
                    Select Case udtStyle.LeotardLegStyle
                        Case 4
                            AddLineBP(CfHem, CfNeckPt)
                            Exit Sub
                        Case Else
                            DrawCF(CfHem, CfNeckPt)
                    End Select
                Else
                    AddLineBP(CfHem, CfNeckPt)
                End If


                ' Text sits just left of center front at half the neck point's Y, so a neck Y of
                ' 16 puts it at Y 8.
                dpP0.X = -0.125
                dpP0.Y = CfNeckPt.Y / 2
                DrawCFText(dpP0)
            Else
                ' The alternate bust case splits the center front into two differently layered
                ' lines; every other dart setting draws one full fold line.
                Select Case udtStyle.FDarts
                    Case 4 'Alternate bust
                        ' The leg runs from the neck point to (0, dMidF); Locate is given a third
                        ' of its length, e.g. 2 for a leg of 6, and leaves the split point in the
                        ' global gdpMidFCenterPt.
                        dpP1.X = 0 : dpP1.Y = dMidF
                        LegLength = LINELENGTH(CfNeckPt, dpP1)
                        Call Locate(CfNeckPt, dpP1, LegLength / 3, gdpMidFCenterPt)
                        ' Above the split the line goes to layer 102 in colUSFront and below it to
                        ' layer 100 in colUFront; iLayerNum is not restored, and this case exits
                        ' before the fold text and seam ticks.
                        gActiveCAD.SetLayer(-1, 102)
                        gActiveCAD.SetColor(-1, colUSFront)
                        DrawCF(CfNeckPt, gdpMidFCenterPt)
                        gActiveCAD.SetLayer(-1, 100)
                        gActiveCAD.SetColor(-1, colUFront)
                        DrawCF(gdpMidFCenterPt, CfHem)
                        dpP0.X = -0.125
                        dpP0.Y = CfNeckPt.Y / 2
                        DrawCFText(dpP0)
                        Exit Sub
                    Case Else
                        ' A leotard with ULength 0 and leg style 4 gets a plain outline edge
                        ' instead of a CF line, so no mirror data is attached to it.
                        If udtStyleText.UStyle = "Leotard" And udtStyle.ULength = 0 And udtStyle.LeotardLegStyle = 4 Then
                            AddLineBP(CfHem, CfNeckPt)
                        Else
                            DrawCF(CfHem, CfNeckPt)
                            ' Last is asked for the entity just drawn, and the handle is passed to
                            ' SetMirrorLineXData only when that call returns True.
                            bReturnVal = gActiveCAD.Last(glEHandle0)
                            If bReturnVal Then SetMirrorLineXData(glEHandle0)
                        End If
                        ' On the non-closure side the CF text sits 1 below the neck point;
                        ' otherwise it sits halfway down, so a neck Y of 16 gives Y 15 or Y 8.
                        If giComponentFlag = enumComponentSide.NonClosureSide Then
                            dpP0.X = -0.125
                            dpP0.Y = CfNeckPt.Y - 1
                        Else
                            dpP0.X = -0.125
                            dpP0.Y = CfNeckPt.Y / 2
                        End If

                        DrawCFText(dpP0)
                        ' The place-on-fold text sits 2 below the neck point and is turned by
                        ' gdRAngle.
                        dpP0.X = -0.125
                        dpP0.Y = CfNeckPt.Y - 2
                        DrawPlaceOnFoldText(dpP0, gdRAngle)
                End Select
            End If

            ' Ticks are skipped for giGarmentType 1 and for any LeotardLegStyle of 4 whatever the
            ' style name; the neck tick extends the line SeamAll past the neck and the hem tick
            ' extends it HemAllowance past the hem.
            If udtSetting.SeamAll > 0 Then
                If Not giGarmentType = 1 And udtStyle.LeotardLegStyle <> 4 Then
                    dpP1.X = CfNeckPt.X
                    dpP1.Y = CfNeckPt.Y + udtSetting.SeamAll
                    DrawCF(CfNeckPt, dpP1)
                    dpP1.X = CfHem.X
                    dpP1.Y = CfHem.Y - HemAllowance
                    DrawCF(CfHem, dpP1)
                End If
            End If

            ' Reached only for UClosure 0 with CollarStyle 10. It marks an L: a vertical line at X
            ' = -(ButtonWidth + 0.5) / 2 from the seam line down to 6 below the neck, then a line
            ' across to center front. For example, a ButtonWidth of 1 puts the vertical at X
            ' -0.75.
            If udtStyle.UClosure = 0 And udtStyle.CollarStyle = 10 Then
                dpP0.X = -(udtSetting.ButtonWidth + 0.5) / 2
                dpP0.Y = CfNeckPt.Y + udtSetting.SeamAll
                dpP1.X = -(udtSetting.ButtonWidth + 0.5) / 2
                dpP1.Y = CfNeckPt.Y - 6
                DrawMarkings(dpP0, dpP1)

                dpP0.X = 0
                dpP0.Y = CfNeckPt.Y - 6
                dpP1.X = -(udtSetting.ButtonWidth + 0.5) / 2
                dpP1.Y = CfNeckPt.Y - 6
                DrawMarkings(dpP0, dpP1)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Draws the center front plus an extension edge at X = FExtension, with its top connector, its
    ''' hem and its hem allowance. gdFinCFLength and gdStartButton are set on the alternate bust
    ''' path and on the non-HemShape 4 default path; the FNeckline 16 path sets only gdFinCFLength.
    ''' </summary>
    Friend Sub DrawSingleBreastedClosure(ByVal FExtension As Double, ByVal CfNeckPt As Point2d, ByVal CfHem As Point2d,
                               ByVal HemAllowance As Double, ByVal iLayerNum As Integer, ByVal LayerColor As System.Drawing.Color)
        Dim dMidF As Double
        dMidF = udtMeas.Cf - udtMeas.Cb / 3 - 1

        gActiveCAD.SetLayer(-1, iLayerNum)
        gActiveCAD.SetColor(-1, LayerColor)

        If udtStyle.FNeckline = 16 Then
            Dim dGlueTab As Double
            ' The glue tab is half a button plus 0.5, so a ButtonWidth of 1 gives 1.0; with
            ' FExtension 0.75 the marking then stands at X 1.75.
            dGlueTab = udtSetting.ButtonWidth / 2 + 0.5
            DrawCF(CfNeckPt, CfNeckPt)
            gdFinCFLength = LINELENGTH(CfNeckPt, CfHem)
            dpP0.X = 3
            dpP0.Y = CfNeckPt.Y
            dpP1.X = 3
            dpP1.Y = CfHem.Y
            ' This is the same three-unit strip as the plain front, but every side is outline, and
            ' a marking line replaces the seam ticks before the early exit.
            AddLineBP(dpP0, dpP1)
            AddLineBP(CfNeckPt, dpP0)
            AddLineBP(dpP1, CfHem)
            dpP0.X = FExtension + dGlueTab
            dpP0.Y = CfHem.Y
            dpP1.X = dpP0.X
            dpP1.Y = CfNeckPt.Y
            DrawMarkings(dpP0, dpP1)
            Exit Sub
        Else
            Select Case udtStyle.FDarts
                Case 4 'Alternate bust
                    ' The split point is found as in the plain front, but here the upper part's
                    ' layer depends on the side: the non-closure side stays on layer 100 in
                    ' colUFront, and the closure side uses layer 102 in colUSFront.
                    dpP1.X = 0 : dpP1.Y = dMidF
                    LegLength = LINELENGTH(CfNeckPt, dpP1)
                    Call Locate(CfNeckPt, dpP1, LegLength / 3, gdpMidFCenterPt)
                    gdFinCFLength = LINELENGTH(CfHem, CfNeckPt)
                    gdStartButton = CfNeckPt.Y
                    Select Case giComponentFlag
                        Case enumComponentSide.NonClosureSide
                            gActiveCAD.SetLayer(-1, 100)
                            gActiveCAD.SetColor(-1, colUFront)
                        Case Else
                            gActiveCAD.SetLayer(-1, 102)
                            gActiveCAD.SetColor(-1, colUSFront)
                    End Select
                    DrawCF(CfNeckPt, gdpMidFCenterPt)
                    ' Above the split the extension is a closed box: a vertical at FExtension from
                    ' the split up to the neck, a top connector from the neck point, and a line
                    ' back across to the split point.
                    dpP0.X = FExtension
                    dpP0.Y = gdpMidFCenterPt.Y
                    dpP1.X = FExtension
                    dpP1.Y = CfNeckPt.Y
                    AddLineBP(dpP0, dpP1)
                    dpP1.X = FExtension
                    dpP1.Y = CfNeckPt.Y
                    AddLineBP(CfNeckPt, dpP1)
                    dpP0.X = FExtension
                    dpP0.Y = gdpMidFCenterPt.Y
                    AddLineBP(dpP0, gdpMidFCenterPt)

                    ' From here on everything in this routine is drawn on layer 100, whatever
                    ' iLayerNum was.
                    gActiveCAD.SetLayer(-1, 100)
                    gActiveCAD.SetColor(-1, colUFront)

                    ' For HemShape 4 the lower CF stops 3 above the hem, and a crossing line at
                    ' the split joins the extension edge. An arc through (-2.75, hem Y) to (-3,
                    ' hem Y) starts at the top of the edge, and no CF text is placed.
                    Select Case udtStyle.HemShape
                        Case 4
                            dpP0.X = CfHem.X
                            dpP0.Y = CfHem.Y + 3
                            DrawCF(dpP0, gdpMidFCenterPt)
                            dpP0.X = 0
                            dpP0.Y = gdpMidFCenterPt.Y
                            dpP1.X = FExtension
                            dpP1.Y = gdpMidFCenterPt.Y
                            AddLineBP(dpP0, dpP1)
                            dpP0.X = FExtension
                            dpP0.Y = CfHem.Y + 3
                            dpP1.X = FExtension
                            dpP1.Y = gdpMidFCenterPt.Y
                            AddLineBP(dpP0, dpP1)
                            dpP0.X = FExtension
                            dpP0.Y = CfHem.Y + 3
                            dpP1.X = -2.75
                            dpP1.Y = CfHem.Y
                            dpP2.X = -3
                            dpP2.Y = CfHem.Y
                            AddArcBP(dpP0, dpP1, dpP2)
                        Case Else
                            ' Other hem shapes run the lower CF and the extension edge all the way
                            ' to the hem, add a crossing line at the split, and close the bottom
                            ' with hemline art from the extension edge to center front.
                            DrawCF(gdpMidFCenterPt, CfHem)
                            dpP0.X = -0.125
                            dpP0.Y = CfNeckPt.Y / 2
                            DrawCFText(dpP0)
                            dpP0.X = FExtension
                            dpP0.Y = CfHem.Y
                            dpP1.X = FExtension
                            dpP1.Y = gdpMidFCenterPt.Y
                            AddLineBP(dpP0, dpP1)
                            dpP0.X = 0
                            dpP0.Y = gdpMidFCenterPt.Y
                            dpP1.X = FExtension
                            dpP1.Y = gdpMidFCenterPt.Y
                            AddLineBP(dpP0, dpP1)
                            dpP0.X = FExtension
                            dpP0.Y = CfHem.Y
                            DrawHemline(dpP0, CfHem)
                    End Select
                Case Else
                    ' The default dart setting uses the same HemShape 4 rounding, with the CF and
                    ' the extension edge running from 3 above the hem to the neck point.
                    Select Case udtStyle.HemShape
                        Case 4
                            dpP0.X = CfHem.X
                            dpP0.Y = CfHem.Y + 3
                            DrawCF(dpP0, CfNeckPt)
                            dpP0.X = FExtension
                            dpP0.Y = CfHem.Y + 3
                            dpP1.X = FExtension
                            dpP1.Y = CfNeckPt.Y
                            AddLineBP(dpP0, dpP1)
                            dpP0.X = FExtension
                            dpP0.Y = CfHem.Y + 3
                            dpP1.X = -2.75
                            dpP1.Y = CfHem.Y
                            dpP2.X = -3
                            dpP2.Y = CfHem.Y
                            AddArcBP(dpP0, dpP1, dpP2)
                            dpP1.X = FExtension
                            dpP1.Y = CfNeckPt.Y
                            ' For necklines 10 and 11 the top connector is drawn as a marking
                            ' instead of an outline.
                            Select Case udtStyle.FNeckline
                                Case 10, 11
                                    DrawMarkings(CfNeckPt, dpP1)
                                Case Else
                                    AddLineBP(CfNeckPt, dpP1)
                            End Select
                        Case Else
                            DrawCF(CfHem, CfNeckPt)
                            dpP0.X = FExtension
                            dpP0.Y = CfHem.Y
                            dpP1.X = FExtension
                            dpP1.Y = CfNeckPt.Y
                            AddLineBP(dpP0, dpP1)
                            dpP1.X = FExtension
                            dpP1.Y = CfNeckPt.Y
                            Select Case udtStyle.FNeckline
                                Case 10, 11
                                    DrawMarkings(CfNeckPt, dpP1)
                                Case Else
                                    AddLineBP(CfNeckPt, dpP1)
                            End Select
                            dpP0.X = FExtension
                            dpP0.Y = CfHem.Y

                            ' Hemline art is drawn only for a straight hem (HemShape 1) on the
                            ' closure side, for styles not listed here, and for garment types
                            ' other than 5; every other case gets a plain line.
                            Select Case udtStyle.HemShape
                                Case 1
                                    Select Case udtStyleText.UStyle
                                        Case "Classic Vest", "Formal Vest", "Oversized", "Oversized Shirt", "Bodysuit", "Sweatshirt"
                                            AddLineBP(dpP0, CfHem)
                                        Case Else
                                            If giGarmentType = 5 Then
                                                AddLineBP(dpP0, CfHem)
                                            Else
                                                If giComponentFlag = enumComponentSide.NonClosureSide Then
                                                    AddLineBP(dpP0, CfHem)
                                                Else
                                                    DrawHemline(dpP0, CfHem)
                                                End If
                                            End If
                                    End Select
                                Case Else
                                    AddLineBP(dpP0, CfHem)
                            End Select

                            ' Among the default dart shapes, only this path records the center
                            ' front length and the first button height.
                            gdFinCFLength = LINELENGTH(CfHem, CfNeckPt)
                            gdStartButton = CfNeckPt.Y
                            dpP0.X = -0.125
                            dpP0.Y = CfNeckPt.Y / 2
                            DrawCFText(dpP0)
                    End Select
            End Select

            ' The listed styles jump straight past the allowance. For the rest it is drawn only on
            ' the closure side with no hemline treatment and a straight hem. For example,
            ' FExtension 1, SeamAll 0.625 and HemAllowance 1.25 give a line from (0, hem - 1.25)
            ' to (1.625, hem - 1.25) and a vertical at X 1.625 from the hem down to it.
            If udtSetting.SeamAll > 0 Then
                Select Case udtStyleText.UStyle
                    Case "Classic Vest", "Formal Vest", "Oversized", "Oversized Shirt", "Bodysuit"
                        GoTo SkipSeam
                End Select
                If udtStyleText.UStyle <> "Bodysuit" And giComponentFlag <> enumComponentSide.NonClosureSide Then
                    If udtStyle.HemlineTreatment = enumHemlineTreatment.NoTreatment Then
                        Select Case udtStyle.HemShape
                            Case 1 'Straight
                                dpP0.X = 0
                                dpP0.Y = CfHem.Y - HemAllowance
                                dpP1.X = FExtension + udtSetting.SeamAll
                                dpP1.Y = CfHem.Y - HemAllowance
                                DrawHemlineSeam(dpP0, dpP1)
                                dpP0.X = FExtension + udtSetting.SeamAll
                                dpP0.Y = CfHem.Y
                                dpP1.X = FExtension + udtSetting.SeamAll
                                dpP1.Y = CfHem.Y - HemAllowance
                                DrawHemlineSeam(dpP0, dpP1)
                        End Select
                    End If
                End If
SkipSeam:
            End If
        End If

    End Sub

    ''' <summary>
    ''' Works like the single-breasted routine, but the center front is drawn as outline and no
    ''' extension edge is drawn; FExtension only sets where the HemShape 4 arc starts and where the
    ''' hem allowance corner falls.
    ''' </summary>
    Friend Sub DrawFrontZipperClosure(ByVal FExtension As Double, ByVal CfNeckPt As Point2d, ByVal CfHem As Point2d,
                                      ByVal HemAllowance As Double, ByVal iLayerNum As Integer, ByVal LayerColor As System.Drawing.Color)
        Dim dMidF As Double
        dMidF = udtMeas.Cf - udtMeas.Cb / 3 - 1
        gActiveCAD.SetLayer(-1, iLayerNum)
        gActiveCAD.SetColor(-1, LayerColor)

        ' FNeckline 16 gets the three-unit strip as plain outline and returns with no seam or
        ' markings.
        If udtStyle.FNeckline = 16 Then
            gdFinCFLength = LINELENGTH(CfNeckPt, CfHem)

            dpP0.X = 3
            dpP0.Y = CfNeckPt.Y
            dpP1.X = 3
            dpP1.Y = CfHem.Y
            AddLineBP(dpP0, dpP1)
            AddLineBP(CfNeckPt, dpP0)
            AddLineBP(dpP1, CfHem)
            Exit Sub
        Else
            Select Case udtStyle.FDarts
                Case 4 'Alternate bust
                    dpP1.X = 0 : dpP1.Y = dMidF
                    LegLength = LINELENGTH(CfNeckPt, dpP1)
                    Call Locate(CfNeckPt, dpP1, LegLength / 3, gdpMidFCenterPt)
                    ' The split point is found as in the other routines; the upper part goes to
                    ' layer 102 in colUSFront on either side, and everything after it stays on
                    ' layer 100.
                    gActiveCAD.SetLayer(-1, 102)
                    gActiveCAD.SetColor(-1, colUSFront)
                    AddLineBP(CfNeckPt, gdpMidFCenterPt)
                    gActiveCAD.SetLayer(-1, 100)
                    gActiveCAD.SetColor(-1, colUFront)

                    Select Case udtStyle.HemShape
                        ' The line from center front stops 3 above the hem, and the arc begins
                        ' from (FExtension, hem + 3).
                        Case 4
                            dpP0.X = CfHem.X
                            dpP0.Y = CfHem.Y + 3
                            AddLineBP(dpP0, gdpMidFCenterPt)
                            dpP0.X = FExtension
                            dpP0.Y = CfHem.Y + 3
                            dpP1.X = -2.75
                            dpP1.Y = CfHem.Y
                            dpP2.X = -3
                            dpP2.Y = CfHem.Y
                            AddArcBP(dpP0, dpP1, dpP2)
                        Case Else
                            AddLineBP(gdpMidFCenterPt, CfHem)
                            dpP0.X = -0.125
                            dpP0.Y = CfNeckPt.Y / 2
                            DrawCFText(dpP0)
                    End Select
                Case Else
                    Select Case udtStyle.HemShape
                        Case 4
                            ' On the non-closure side the HemShape 4 rounding is skipped, and the
                            ' edge runs the full length to the hem.
                            If giComponentFlag = enumComponentSide.NonClosureSide Then
                                AddLineBP(CfHem, CfNeckPt)
                            Else
                                dpP0.X = CfHem.X
                                dpP0.Y = CfHem.Y + 3
                                AddLineBP(dpP0, CfNeckPt)
                                dpP0.X = FExtension
                                dpP0.Y = CfHem.Y + 3
                                dpP1.X = -2.75
                                dpP1.Y = CfHem.Y
                                dpP2.X = -3
                                dpP2.Y = CfHem.Y
                                AddArcBP(dpP0, dpP1, dpP2)
                            End If
                        Case Else
                            AddLineBP(CfHem, CfNeckPt)
                    End Select

                    ' Only the default dart path records gdFinCFLength here; the alternate bust
                    ' path leaves the global unchanged.
                    gdFinCFLength = LINELENGTH(CfHem, CfNeckPt)
                    If giComponentFlag = enumComponentSide.NonClosureSide Then
                        dpP0.X = -0.125
                        dpP0.Y = CfNeckPt.Y - 1
                    Else
                        dpP0.X = -0.125
                        dpP0.Y = CfNeckPt.Y / 2
                    End If
                    DrawCFText(dpP0)
            End Select

            ' For giGarmentType 1 the allowance is drawn as CF lines: a copy of the center front
            ' shifted right by SeamAll and joined at the neck and the hem. For example, SeamAll
            ' 0.5 with the center front at X 0 puts the copy at X 0.5.
            Select Case giGarmentType
                Case 1 'Use seaming for Facings
                    If udtSetting.SeamAll > 0 Then
                        dpP0.X = CfNeckPt.X + udtSetting.SeamAll
                        dpP0.Y = CfNeckPt.Y
                        dpP1.X = CfHem.X + udtSetting.SeamAll
                        dpP1.Y = CfHem.Y
                        DrawCF(dpP0, dpP1)
                        dpP1.X = CfNeckPt.X + udtSetting.SeamAll
                        dpP1.Y = CfNeckPt.Y
                        DrawCF(CfNeckPt, dpP1)
                        dpP1.X = CfHem.X + udtSetting.SeamAll
                        dpP1.Y = CfHem.Y
                        DrawCF(CfHem, dpP1)
                    End If
            End Select

            ' For other garment types only a straight hem on a style other than Bodysuit or
            ' Leotard gets allowance; its horizontal runs just from FExtension to FExtension +
            ' SeamAll.
            If udtSetting.SeamAll > 0 And giGarmentType <> 1 Then

                Select Case udtStyle.HemShape
                    Case 1
                        If udtStyleText.UStyle <> "Bodysuit" And udtStyleText.UStyle <> "Leotard" Then
                            dpP0.X = FExtension + udtSetting.SeamAll
                            dpP0.Y = CfHem.Y
                            dpP1.X = FExtension + udtSetting.SeamAll
                            dpP1.Y = CfHem.Y - HemAllowance
                            DrawHemlineSeam(dpP0, dpP1)

                            dpP0.X = FExtension
                            dpP0.Y = CfHem.Y - HemAllowance
                            dpP1.X = FExtension + udtSetting.SeamAll
                            dpP1.Y = CfHem.Y - HemAllowance
                            DrawHemlineSeam(dpP0, dpP1)
                        End If
                End Select
            End If
        End If

    End Sub

    ''' <summary>
    ''' Draws the center front, a marking with fold text at FExtension, and the outer edge at three
    ''' times FExtension, then the hem and the allowance. For example, FExtension 0.5 puts the
    ''' marking at X 0.5 and the edge at X 1.5. This routine always sets gdFinCFLength and
    ''' gdStartButton.
    ''' </summary>
    Friend Sub DrawButtonPlacketClosure(ByVal FExtension As Double, ByVal CfNeckPt As Point2d, ByVal CfHem As Point2d,
                                        ByVal HemAllowance As Double, ByVal iLayerNum As Integer, ByVal LayerColor As System.Drawing.Color)
        gActiveCAD.SetLayer(-1, iLayerNum)
        gActiveCAD.SetColor(-1, LayerColor)

        DrawCF(CfNeckPt, CfHem)
        gdFinCFLength = LINELENGTH(CfHem, CfNeckPt)
        gdStartButton = CfNeckPt.Y
        dpP0.X = 0
        ' Unlike the other routines, the CF text sits on the center front X at 2 below the neck
        ' point.
        dpP0.Y = CfNeckPt.Y - 2
        DrawCFText(dpP0)
        dpP0.X = FExtension
        dpP0.Y = CfHem.Y
        dpP1.X = FExtension
        dpP1.Y = CfNeckPt.Y
        DrawMarkings(dpP0, dpP1)
        dpP0.X = FExtension
        dpP0.Y = CfNeckPt.Y - 2
        DrawFoldlineText(dpP0)
        dpP0.X = FExtension * 3
        dpP0.Y = CfHem.Y
        dpP1.X = FExtension * 3
        dpP1.Y = CfNeckPt.Y
        AddLineBP(dpP0, dpP1)
        dpP1.X = FExtension * 3
        dpP1.Y = CfNeckPt.Y
        AddLineBP(CfNeckPt, dpP1)

        dpP0.X = FExtension * 3
        dpP0.Y = CfHem.Y
        ' The hem runs from the outer edge back to center front. Hemline art is drawn only for a
        ' straight hem with no treatment, on a style not listed, and for garment types other than
        ' 5.
        Select Case udtStyle.HemShape
            Case 1
                If udtStyle.HemlineTreatment = 0 Then
                    Select Case udtStyleText.UStyle
                        Case "Crop Top", "Cropped", "Oversized", "Oversized Shirt"
                            AddLineBP(dpP0, CfHem)
                        Case Else
                            If giGarmentType = 5 Then
                                AddLineBP(dpP0, CfHem)
                            Else
                                DrawHemline(dpP0, CfHem)
                            End If
                    End Select
                Else
                    AddLineBP(dpP0, CfHem)
                End If
            Case Else
                AddLineBP(dpP0, CfHem)
        End Select

        If udtSetting.SeamAll > 0 Then
            If giGarmentType <> 5 Then
                If udtStyle.HemlineTreatment = 0 Then
                    'Does not fold back to the inside
                    If udtStyle.HemShape > 1 Then HemAllowance = udtSetting.SeamAll

                    dpP0.X = CfHem.X
                    dpP0.Y = CfHem.Y - HemAllowance
                    dpP1.X = FExtension * 3 + udtSetting.SeamAll
                    dpP1.Y = CfHem.Y - HemAllowance
                    DrawHemlineSeam(dpP0, dpP1)
                    dpP0.X = FExtension * 3 + udtSetting.SeamAll
                    dpP0.Y = CfHem.Y
                    dpP1.X = FExtension * 3 + udtSetting.SeamAll
                    dpP1.Y = CfHem.Y - HemAllowance
                    DrawHemlineSeam(dpP0, dpP1)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' The placket is laid out in units of u = ButtonWidth / 2 + dGlue. Markings stand at u, 3u and
    ''' 5u - 0.125. The top edge steps between the neck Y and 0.125 above it, and the outer edge at
    ''' FExtension rises to that higher level.
    ''' </summary>
    Friend Sub DrawHiddenPlacketClosure(ByVal FExtension As Double, ByVal CfNeckPt As Point2d, ByVal CfHem As Point2d,
                                        ByVal HemAllowance As Double, ByVal iLayerNum As Integer, ByVal LayerColor As System.Drawing.Color)
        Dim dGlue As Double
        gActiveCAD.SetLayer(-1, iLayerNum)
        gActiveCAD.SetColor(-1, LayerColor)

        ' The glue width steps at 0.75: a ButtonWidth of 0.5 gives 0.25, and a ButtonWidth of 0.75
        ' gives 0.5.
        If udtSetting.ButtonWidth < 0.75 Then dGlue = 0.25
        If udtSetting.ButtonWidth >= 0.75 Then dGlue = 0.5

        DrawCF(CfHem, CfNeckPt)
        gdFinCFLength = LINELENGTH(CfHem, CfNeckPt)
        gdStartButton = CfNeckPt.Y
        dpP0.X = -0.125
        dpP0.Y = CfNeckPt.Y / 2
        DrawCFText(dpP0)
        'Do not add hemline art for pants, use hemline.
        dpP0.X = FExtension
        dpP0.Y = CfHem.Y
        Select Case udtStyle.HemShape
            Case 1
                If giGarmentType = 5 Then   'pants
                    AddLineBP(dpP0, CfHem)
                Else
                    ' This choice tests the style text "None", while the allowance block below
                    ' tests the numeric HemlineTreatment.
                    If udtStyleText.HemlineTreatment = "None" Then
                        DrawHemline(dpP0, CfHem)
                    Else
                        AddLineBP(dpP0, CfHem)
                    End If
                End If
            Case Else
                AddLineBP(dpP0, CfHem)
        End Select

        ' With a ButtonWidth of 1, u is 1.0, so the markings fall at X 1, 3 and 4.875; with a
        ' ButtonWidth of 0.5, u is 0.5 and they fall at 0.5, 1.5 and 2.375.
        dpP0.X = udtSetting.ButtonWidth / 2 + dGlue
        dpP0.Y = CfHem.Y
        dpP1.X = udtSetting.ButtonWidth / 2 + dGlue
        dpP1.Y = CfNeckPt.Y
        DrawMarkings(dpP0, dpP1)
        dpP0.X = (udtSetting.ButtonWidth / 2 + dGlue) * 3
        dpP0.Y = CfHem.Y
        dpP1.X = (udtSetting.ButtonWidth / 2 + dGlue) * 3
        dpP1.Y = CfNeckPt.Y + 0.125
        DrawMarkings(dpP0, dpP1)
        dpP0.X = (udtSetting.ButtonWidth / 2 + dGlue) * 5 - 0.125
        dpP0.Y = CfHem.Y
        dpP1.X = (udtSetting.ButtonWidth / 2 + dGlue) * 5 - 0.125
        dpP1.Y = CfNeckPt.Y
        DrawMarkings(dpP0, dpP1)

        ' The outer edge and the four top segments alternate between the neck Y and 0.125 above
        ' it: up at 3u and at FExtension, level at u and at 5u - 0.125.
        dpP0.X = FExtension
        dpP0.Y = CfHem.Y
        dpP1.X = FExtension
        dpP1.Y = CfNeckPt.Y + 0.125
        AddLineBP(dpP0, dpP1)
        dpP1.X = udtSetting.ButtonWidth / 2 + dGlue
        dpP1.Y = CfNeckPt.Y
        AddLineBP(CfNeckPt, dpP1)

        dpP0.X = udtSetting.ButtonWidth / 2 + dGlue
        dpP0.Y = CfNeckPt.Y
        dpP1.X = (udtSetting.ButtonWidth / 2 + dGlue) * 3
        dpP1.Y = CfNeckPt.Y + 0.125
        AddLineBP(dpP0, dpP1)
        dpP0.X = (udtSetting.ButtonWidth / 2 + dGlue) * 3
        dpP0.Y = CfNeckPt.Y + 0.125
        dpP1.X = (udtSetting.ButtonWidth / 2 + dGlue) * 5 - 0.125
        dpP1.Y = CfNeckPt.Y
        AddLineBP(dpP0, dpP1)
        dpP0.X = (udtSetting.ButtonWidth / 2 + dGlue) * 5 - 0.125
        dpP0.Y = CfNeckPt.Y
        dpP1.X = FExtension
        dpP1.Y = CfNeckPt.Y + 0.125
        AddLineBP(dpP0, dpP1)

        ' The allowance is drawn only for a straight hem with no hemline treatment and for garment
        ' types other than 5, with its corner at FExtension + SeamAll.
        If udtSetting.SeamAll > 0 Then
            If giGarmentType <> 5 Then
                If udtStyle.HemlineTreatment = 0 Then

                    Select Case udtStyle.HemShape
                        Case 1
                            dpP0.X = CfHem.X
                            dpP0.Y = CfHem.Y - HemAllowance
                            dpP1.X = FExtension + udtSetting.SeamAll
                            dpP1.Y = CfHem.Y - HemAllowance
                            DrawHemlineSeam(dpP0, dpP1)
                            dpP0.X = FExtension + udtSetting.SeamAll
                            dpP0.Y = CfHem.Y
                            dpP1.X = FExtension + udtSetting.SeamAll
                            dpP1.Y = CfHem.Y - HemAllowance
                            DrawHemlineSeam(dpP0, dpP1)
                    End Select
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Draws a wrap front whose slanted line runs from the neck point to X = FExtension. The
    ''' FNeckPt argument is used only on the closure side of giGarmentType 5; the other branches
    ''' read the global gdpFNeckPt.
    ''' </summary>
    Friend Sub DrawSurpliceClosure(ByVal FExtension As Double, ByVal FNeckPt As Point2d, ByVal CfHem As Point2d,
                                   ByVal HemAllowance As Double, ByVal iLayerNum As Integer, ByVal LayerColor As System.Drawing.Color)
        gActiveCAD.SetLayer(-1, iLayerNum)
        gActiveCAD.SetColor(-1, LayerColor)

        ' The origin is where the center front and the extension edge stop in most branches.
        Dim dpTempPt As Point2d
        dpTempPt.X = 0
        dpTempPt.Y = 0

        Select Case giGarmentType
            Case 5
                ' On the non-closure side of giGarmentType 5, the wrap ends at (FExtension, 0),
                ' and the extension edge is drawn from Y 0 down only when the hem lies below Y 0.
                If giComponentFlag = enumComponentSide.NonClosureSide Then
                    dpP1.X = 0 : dpP1.Y = 0
                    AddLineBP(CfHem, dpP1)
                    dpP1.X = FExtension : dpP1.Y = 0
                    AddLineBP(gdpFNeckPt, dpP1)
                    If CfHem.Y < 0 Then
                        dpP0.X = FExtension : dpP0.Y = 0
                        dpP1.X = FExtension : dpP1.Y = CfHem.Y
                        AddLineBP(dpP0, dpP1)
                    End If
                Else
                    ' On the closure side the CF runs from the hem up to Y 8, and the wrap line
                    ' goes straight to the hem at FExtension.
                    dpP1.X = 0 : dpP1.Y = 8
                    DrawCF(CfHem, dpP1)
                    dpP1.X = FExtension : dpP1.Y = CfHem.Y
                    AddLineBP(FNeckPt, dpP1)
                End If

                ' Both sides of giGarmentType 5 close the bottom with a plain line from the center
                ' front hem to FExtension.
                dpP1.X = FExtension : dpP1.Y = CfHem.Y
                AddLineBP(CfHem, dpP1)

            Case Else
                If giComponentFlag = enumComponentSide.NonClosureSide Then
                    ' The center front is drawn from the hem up to the origin only when the hem
                    ' lies below Y 0; it is a CF line on the closure side and outline on the other
                    ' side.
                    If CfHem.Y < 0 Then AddLineBP(CfHem, dpTempPt)
                Else
                    If CfHem.Y < 0 Then DrawCF(CfHem, dpTempPt)
                End If
                ' A belted front ends the wrap line at Y = KickPleatHeight instead of Y 0, while
                ' the extension edge below still starts at Y 0.
                If udtStyle.BeltedFront Then
                    dpP1.X = FExtension : dpP1.Y = udtSetting.KickPleatHeight
                Else
                    dpP1.X = FExtension : dpP1.Y = 0
                End If
                AddLineBP(gdpFNeckPt, dpP1)
                If CfHem.Y < 0 Then
                    dpP0.X = FExtension : dpP0.Y = 0
                    dpP1.X = FExtension : dpP1.Y = CfHem.Y
                    AddLineBP(dpP0, dpP1)
                End If

                dpP1.X = FExtension : dpP1.Y = CfHem.Y
                If udtStyle.HemlineTreatment > 0 Then 'No hemline art is needed for hidden fronts.
                    AddLineBP(CfHem, dpP1)
                Else
                    ' Hemline art is kept for a straight hem (HemShape 1 or lower) on the closure
                    ' side; a shaped hem or the non-closure side gets a plain line.
                    If udtStyle.HemShape > 1 Then
                        AddLineBP(CfHem, dpP1)
                    Else
                        If giComponentFlag = enumComponentSide.NonClosureSide Then
                            AddLineBP(CfHem, dpP1)
                        Else
                            DrawHemline(CfHem, dpP1)
                        End If
                    End If
                End If
        End Select

        ' Garment types 3 and 5 get no allowance here, and others need a straight hem with the
        ' text "None". For example, FExtension 2, SeamAll 0.5 and HemAllowance 1 give a vertical
        ' at X 2.5 and a hem line from X 0 to 2.5 drawn in two pieces that meet at X 2.
        If udtSetting.SeamAll > 0 Then
            If giGarmentType <> 3 And giGarmentType <> 5 Then
                Select Case udtStyle.HemShape
                    Case 1
                        Select Case udtStyleText.HemlineTreatment
                            Case "None"
                                dpP0.X = FExtension + udtSetting.SeamAll
                                dpP0.Y = CfHem.Y
                                dpP1.X = FExtension + udtSetting.SeamAll
                                dpP1.Y = CfHem.Y - HemAllowance
                                DrawHemlineSeam(dpP0, dpP1)
                                dpP0.X = 0
                                dpP0.Y = CfHem.Y - HemAllowance
                                dpP1.X = FExtension
                                dpP1.Y = CfHem.Y - HemAllowance
                                DrawHemlineSeam(dpP0, dpP1)
                                dpP0.X = FExtension
                                dpP0.Y = CfHem.Y - HemAllowance
                                dpP1.X = FExtension + udtSetting.SeamAll
                                dpP1.Y = CfHem.Y - HemAllowance
                                DrawHemlineSeam(dpP0, dpP1)
                        End Select
                End Select
            End If
        End If
    End Sub

    ''' <summary>
    ''' Draws the full center front, a short top edge out to (FExtension, neck Y - 0.25), and a
    ''' slanted line from there back to the center front hem point. For example, FExtension 4 and a
    ''' neck Y of 16 put the corner at (4, 15.75).
    ''' </summary>
    Friend Sub DrawDiagonalClosure(ByVal FExtension As Double, ByVal CfNeckPt As Point2d, ByVal CfHem As Point2d,
                                   ByVal HemAllowance As Double, ByVal iLayerNum As Integer, ByVal LayerColor As System.Drawing.Color)
        gActiveCAD.SetLayer(-1, iLayerNum)
        gActiveCAD.SetColor(-1, LayerColor)

        DrawCF(CfNeckPt, CfHem)

        dpP1.X = FExtension
        dpP1.Y = CfNeckPt.Y - 0.25
        AddLineBP(CfNeckPt, dpP1)
        dpP0.X = FExtension
        dpP0.Y = CfNeckPt.Y - 0.25

        AddLineBP(dpP0, CfHem)
        ' The slanted edge meets center front at the hem, so the allowance box is only SeamAll
        ' wide: SeamAll 0.5 and HemAllowance 1 give a line from (0, hem - 1) to (0.5, hem - 1) and
        ' a vertical at X 0.5 up to the hem.
        If udtSetting.SeamAll > 0 Then
            dpP0.X = 0
            dpP0.Y = CfHem.Y - HemAllowance
            dpP1.X = udtSetting.SeamAll
            dpP1.Y = CfHem.Y - HemAllowance
            DrawHemlineSeam(dpP0, dpP1)
            dpP0.X = udtSetting.SeamAll
            dpP0.Y = CfHem.Y
            dpP1.X = udtSetting.SeamAll
            dpP1.Y = CfHem.Y - HemAllowance
            DrawHemlineSeam(dpP0, dpP1)
        End If
    End Sub

    ''' <summary>
    ''' Dispatches like DrawCenterFront, but it takes the neck point from the caller and does not
    ''' set gdCFLength. UClosure 16 has no case here, so it draws nothing, and the surplice reads
    ''' the global gdpFNeckPt.
    ''' </summary>
    Friend Sub DrawAlternateCenterFront(ByVal CfNeckPt As Point2d, ByVal FinLength As Double, ByVal FExtension As Double,
                                           ByVal HemAllowance As Double, ByVal iLayerNum As Integer, ByVal LayerColor As System.Drawing.Color)
        gActiveCAD.SetLayer(-1, iLayerNum)
        gActiveCAD.SetColor(-1, LayerColor)

        Dim FrontHem As Point2d
        FrontHem.X = CfNeckPt.X
        ' The hem is moved by the center front extension, so FinLength 20 and CfExtension 2 put it
        ' at Y 18, on the neck point's X.
        FrontHem.Y = FinLength - udtSetting.CfExtension

        Select Case udtStyle.UClosure
            Case 0, 6
                DrawFrontNoClosure(CfNeckPt, FrontHem, HemAllowance, iLayerNum, LayerColor)
            Case 1, 2
                DrawSingleBreastedClosure(FExtension, CfNeckPt, FrontHem, HemAllowance, iLayerNum, LayerColor)
            Case 4
                DrawButtonPlacketClosure(FExtension, CfNeckPt, FrontHem, HemAllowance, iLayerNum, LayerColor)
            Case 5
                DrawHiddenPlacketClosure(FExtension, CfNeckPt, FrontHem, HemAllowance, iLayerNum, LayerColor)
            Case 10
                DrawSurpliceClosure(FExtension, gdpFNeckPt, FrontHem, HemAllowance, iLayerNum, LayerColor)
            Case 12
                DrawDiagonalClosure(FExtension, CfNeckPt, FrontHem, HemAllowance, iLayerNum, LayerColor)
            Case 3, 14
                DrawFrontZipperClosure(FExtension, CfNeckPt, FrontHem, HemAllowance, iLayerNum, LayerColor)
        End Select
    End Sub
End Module
