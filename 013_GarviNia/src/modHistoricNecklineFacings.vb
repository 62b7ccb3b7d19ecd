''' <summary>
''' Drafts the front and back neck facing pieces for historic sheath styles on two CAD layers, 129
''' for the front and 139 for the back, then moves the pieces and adds seam allowances.
''' HistoricSheathNecklineFacings is the only entry point. It gets the neck points, draws each
''' neckline, and then calls the private drawers in a fixed order to outline each facing's shoulder,
''' centre line and outer edges. The front centre line lies at X = 0 and its facing runs toward
''' negative X. The back centre line lies at X = -gdBodyWidth and its facing runs toward positive X.
''' The drawers share module-level points and udtSetting.FacingWidth, and udtStyle codes and
''' udtStyleText.UStyle names choose the branches.
''' </summary>
Module modHistoricNecklineFacings

    ''' <summary>
    ''' Scratch points that each method sets before it reads them, so no method depends on a value
    ''' another method left in them.
    ''' </summary>
    Private dpP0 As Point2d
    Private dpP1 As Point2d
    ''' <summary>
    ''' Outer end of the front facing's shoulder line. DrawShoulderLine sets it, and
    ''' DrawUpperOutsideEdge starts the front outer edge from it.
    ''' </summary>
    Private FShldPt As Point2d
    ''' <summary>
    ''' Outer end of the back facing's shoulder line. DrawFacingBackShoulderLine and
    ''' DrawBackUpperOutsideEdge both compute it from the same inputs.
    ''' </summary>
    Private BShldPt As Point2d
    ''' <summary>
    ''' Filled once by GetCfNeckPoint and GetCbNeckPoint. The drawers take these points ByVal, so
    ''' the X values that the centre-line drawers set change only their local copies.
    ''' </summary>
    Private CfNeckPt As Point2d
    Private CbNeckPt As Point2d
    ''' <summary>
    ''' Filled by BustCupAdjustment and passed on to DrawFrontNeckline.
    ''' </summary>
    Private BustAdj As Double
    ''' <summary>
    ''' Lower ends of the centre lines. The centre drawer and the lower-edge drawer each work these
    ''' out again from the style codes.
    ''' </summary>
    Private CfHem As Point2d
    Private CbHem As Point2d

    Friend Sub HistoricSheathNecklineFacings()

        Dim dpP2 As Point2d
        Dim BRecBustDart As Integer
        Dim FHelp As Integer

        BustCupAdjustment(BustAdj)

        ' Both neckline helpers get the finished length as a negative Y. For example, a FinLength
        ' of 40 gives -40.
        FHelp = 0 - udtSetting.FinLength
        BRecBustDart = 0 - udtSetting.FinLength

        ' Starting width of 2 for every facing. DrawShoulderLine may reduce it, and the back
        ' facing then uses the reduced value too.
        udtSetting.FacingWidth = 2

        GetCfNeckPoint(CfNeckPt)
        GetCbNeckPoint(CbNeckPt)
        CalcNeckline()

        DrawFrontNeckline(BustAdj, 0, FHelp, 129, colFacingFront)
        ' Must run before DrawCenterFrontFacing and DrawUpperOutsideEdge, because it sets the
        ' FacingWidth they draw with and FShldPt, where the front outer edge starts.
        DrawShoulderLine()
        DrawCenterFrontFacing(CfNeckPt)
        DrawUpperOutsideEdge(CfNeckPt)

        'draw the facings
        If udtStyle.NeckFinish = 2 Then
            Call DrawLowerOutsideEdge(CfNeckPt)
        End If

        If udtStyle.NeckFinish = 1 Then
            Call DrawLowerOutsideEdge(CfNeckPt)
        End If

        DrawBackNeckline(BRecBustDart, 139, colFacingBack)
        DrawCenterBackFacing(CbNeckPt)
        DrawFacingBackShoulderLine()
        DrawBackUpperOutsideEdge(CbNeckPt)
        ' The back lower edge is drawn for NeckFinish 2, for BClosure 16 with any finish, and for
        ' BClosure 3 with NeckFinish 1.
        If (udtStyle.NeckFinish = 1 And udtStyle.BClosure = 3) Or udtStyle.BClosure = 16 Then
            Call DrawBackLowerOutsideEdge(CbNeckPt)
        End If
        If udtStyle.NeckFinish = 2 Then
            Call DrawBackLowerOutsideEdge(CbNeckPt)
        End If

        ' Zooming to everything drawn lets GetCurrentZoomBP return the view corners. dpP2.X is
        ' then used to place the pieces.
        gActiveCAD.SelectAll()
        gActiveCAD.ZoomSelectedTool()
        GetCurrentZoomBP(dpP1, dpP2)

        Select Case udtStyleText.UStyle
            Case "12th Bliaut 1"

                ' This style uses fixed offsets of 30 and 35 and ignores the zoom extent.
                dpP0.X = 30
                dpP0.Y = 0
                SeparatePieces(129, dpP0)
                dpP0.X = 35
                dpP0.Y = 0
                SeparatePieces(139, dpP0)

            Case "19th Mid Gown 2"
                ' The offset comes from the view corner plus 10, and both layers get the same
                ' point.
                dpP0.X = dpP2.X + 10
                dpP0.Y = 0
                SeparatePieces(129, dpP0)
                dpP0.Y = 0
                SeparatePieces(139, dpP0)
            Case Else
                dpP0.X = dpP2.X + 25
                dpP0.Y = 0
                SeparatePieces(129, dpP0)
                dpP0.Y = 0
                SeparatePieces(139, dpP0)
        End Select

        ' Seams are added only for a positive SeamAll, and each layer gets the colour it was drawn
        ' in.
        If udtSetting.SeamAll > 0 Then
            Call AddSeams(129, colFacingFront, True)
        End If
        If udtSetting.SeamAll > 0 Then
            Call AddSeams(139, colFacingBack, True)
        End If

    End Sub

    Private Sub DrawShoulderLine()

        gActiveCAD.SetLayer(-1, 129)
        gActiveCAD.SetColor(-1, colFacingFront)

        ' FacingWidth is capped at the front shoulder length. For example, with gdFShLth at 1.5
        ' the width becomes 1.5 for the rest of the run.
        If gdFShLth < udtSetting.FacingWidth Then udtSetting.FacingWidth = gdFShLth

        ' Locate gets the neck point, the shoulder point and the facing width, and it fills
        ' FShldPt.
        Locate(gdpFNeckPt, gdpFShldPt, udtSetting.FacingWidth, FShldPt)


        AddLineBP(gdpFNeckPt, FShldPt)
    End Sub

    Private Sub DrawFacingBackShoulderLine()

        gActiveCAD.SetLayer(-1, 139)
        gActiveCAD.SetColor(-1, colFacingBack)

        ' Uses the same FacingWidth as the front, so it includes any cap that DrawShoulderLine
        ' applied.
        Locate(gdpBNeckPt, gdpBShldPt, udtSetting.FacingWidth, BShldPt)

        AddLineBP(gdpBNeckPt, BShldPt)
    End Sub

    Private Sub DrawUpperOutsideEdge(ByVal CfNeckPt As Point2d)

        Dim Pt2 As Point2d

        gActiveCAD.SetLayer(-1, 129)
        gActiveCAD.SetColor(-1, colFacingFront)

        ' Only FNeckline 1, 37, 3, 28, 27, 2, 5 and 6 draw an upper outer edge. Other values leave
        ' it out.
        Select Case udtStyle.FNeckline
            Case 1, 37

                If udtStyle.NeckFinish = 2 Then
                    ' The curve ends one facing width below the centre front neck and one width
                    ' out. With FacingWidth 2 and CfNeckPt.Y -5 it ends at (-2, -7), and its
                    ' second point is at (-2.25, -7).
                    dpP0.X = -udtSetting.FacingWidth
                    dpP0.Y = CfNeckPt.Y - udtSetting.FacingWidth
                    dpP1.X = dpP0.X - 0.25
                    dpP1.Y = CfNeckPt.Y - udtSetting.FacingWidth
                    AddArcBP(FShldPt, dpP1, dpP0)
                    dpP0.X = 0
                    dpP0.Y = CfNeckPt.Y - udtSetting.FacingWidth
                    dpP1.X = -udtSetting.FacingWidth
                    dpP1.Y = CfNeckPt.Y - udtSetting.FacingWidth
                    ' Marks across the facing at its bottom level, and again SeamAll lower when
                    ' there is a seam allowance.
                    DrawMarkings(dpP0, dpP1)
                    If udtSetting.SeamAll > 0 Then
                        dpP0.X = 0
                        dpP0.Y = CfNeckPt.Y - udtSetting.FacingWidth - udtSetting.SeamAll
                        dpP1.X = -udtSetting.FacingWidth
                        dpP1.Y = CfNeckPt.Y - udtSetting.FacingWidth - udtSetting.SeamAll
                        DrawMarkings(dpP0, dpP1)
                    End If
                Else
                    Select Case udtStyle.UClosure
                        ' With these closures the curve ends at (-FacingWidth, neck -
                        ' FacingWidth). DrawLowerOutsideEdge then continues from that corner
                        ' straight down to the hem.
                        Case 1, 17

                            dpP0.X = -udtSetting.FacingWidth
                            dpP0.Y = CfNeckPt.Y - udtSetting.FacingWidth
                            dpP1.X = FShldPt.X
                            dpP1.Y = FShldPt.Y - 0.25
                            AddArcBP(FShldPt, dpP1, dpP0)
                        Case Else

                            ' Without an extension closure the curve runs back to the centre front
                            ' at X = 0.
                            dpP0.X = 0
                            dpP0.Y = CfNeckPt.Y - udtSetting.FacingWidth
                            dpP1.X = dpP0.X - 0.25
                            dpP1.Y = CfNeckPt.Y - udtSetting.FacingWidth
                            AddArcBP(FShldPt, dpP1, dpP0)
                    End Select

                End If

            Case 3, 28
                ' Straight edge from the shoulder to the corner. Only closures other than 1 and 17
                ' join it horizontally to the centre front, because those two closures carry the
                ' edge down the front instead.
                dpP1.X = -udtSetting.FacingWidth
                dpP1.Y = CfNeckPt.Y - udtSetting.FacingWidth
                AddLineBP(FShldPt, dpP1)
                If Not udtStyle.UClosure = 1 And Not udtStyle.UClosure = 17 Then
                    dpP0.X = 0
                    dpP0.Y = CfNeckPt.Y - udtSetting.FacingWidth
                    AddLineBP(dpP0, dpP1)
                End If

            Case 27

                ' Corner at neck height, twice the facing width out from the centre. For example,
                ' with FacingWidth 2 it sits at X = -4.
                Pt2.X = -(udtSetting.FacingWidth * 2)
                Pt2.Y = CfNeckPt.Y
                AddLineBP(Pt2, FShldPt)

                dpP0.X = 0
                dpP0.Y = CfNeckPt.Y - udtSetting.FacingWidth
                dpP1.X = dpP0.X - 0.25
                dpP1.Y = CfNeckPt.Y - udtSetting.FacingWidth
                AddArcBP(Pt2, dpP1, dpP0)

            Case 2, 5, 6

                If udtStyle.UClosure = 1 Or
                        udtStyle.UClosure = 17 Then

                    Select Case udtStyleText.UStyle
                        Case "16th Mid Gown"
                            ' The corner X is measured from the neck point. For example, with
                            ' gdpFNeckPt.X -4, NeckWidth 6, FNeckWidth 1 and FacingWidth 2, the
                            ' default case gives -4 + 3 + 1 - 2 = -2, and "16th Mid Gown" adds the
                            ' full NeckWidth to give 1.
                            dpP0.X = gdpFNeckPt.X + udtSetting.NeckWidth + udtSetting.FNeckWidth - udtSetting.FacingWidth
                        Case Else
                            dpP0.X = gdpFNeckPt.X + (udtSetting.NeckWidth / 2) + udtSetting.FNeckWidth - udtSetting.FacingWidth
                    End Select
                    dpP0.Y = CfNeckPt.Y - udtSetting.FacingWidth
                    dpP1.X = -udtSetting.FacingWidth
                    dpP1.Y = CfNeckPt.Y - udtSetting.FacingWidth
                    AddLineBP(dpP0, dpP1)
                Else
                    Select Case udtStyleText.UStyle
                        Case "16th Mid Gown"
                            dpP0.X = gdpFNeckPt.X + udtSetting.NeckWidth + udtSetting.FNeckWidth - udtSetting.FacingWidth
                        Case Else
                            dpP0.X = gdpFNeckPt.X + (udtSetting.NeckWidth / 2) + udtSetting.FNeckWidth - udtSetting.FacingWidth
                    End Select
                    dpP0.Y = CfNeckPt.Y - udtSetting.FacingWidth
                    dpP1.X = 0
                    dpP1.Y = CfNeckPt.Y - udtSetting.FacingWidth
                    AddLineBP(dpP0, dpP1)
                End If
                ' Both closure branches finish with the rise from the corner to the shoulder
                ' point.
                AddLineBP(dpP0, FShldPt)

        End Select

    End Sub

    Private Sub DrawBackUpperOutsideEdge(ByVal CbNeckPt As Point2d)

        gActiveCAD.SetLayer(-1, 139)
        gActiveCAD.SetColor(-1, colFacingBack)
        ' Computes BShldPt again here, so the outer edge starts exactly where the back shoulder
        ' line ended.
        Locate(gdpBNeckPt, gdpBShldPt, udtSetting.FacingWidth, BShldPt)

        If udtStyle.NeckFinish = 2 Then
            ' The curve ends one facing width in from the centre back, at X = -(gdBodyWidth -
            ' FacingWidth).
            dpP0.X = -(gdBodyWidth - udtSetting.FacingWidth)
            dpP0.Y = CbNeckPt.Y - udtSetting.FacingWidth
            dpP1.X = dpP0.X + 0.25
            dpP1.Y = CbNeckPt.Y - udtSetting.FacingWidth
            AddArcBP(BShldPt, dpP1, dpP0)
        Else
            Select Case udtStyle.BNeckline
                Case 6
                    ' Corner placed from the back neck point and BNeckWidth. A straight line joins
                    ' it to the shoulder and a horizontal line joins it to the centre back.
                    dpP0.X = gdpBNeckPt.X - 1 + udtSetting.BNeckWidth + udtSetting.FacingWidth
                    dpP0.Y = CbNeckPt.Y - udtSetting.FacingWidth
                    dpP1.X = dpP0.X + 0.25
                    dpP1.Y = CbNeckPt.Y - udtSetting.FacingWidth
                    AddLineBP(dpP0, BShldPt)
                    dpP1.X = -gdBodyWidth
                    dpP1.Y = CbNeckPt.Y - udtSetting.FacingWidth
                    AddLineBP(dpP0, dpP1)
                Case Else

                    Select Case udtStyle.BClosure
                        Case 3, 16
                            ' Closures 3 and 16 stop one width short of the centre back.
                            ' DrawBackLowerOutsideEdge draws the vertical line from there down.
                            dpP0.X = -(gdBodyWidth - udtSetting.FacingWidth)
                            dpP0.Y = CbNeckPt.Y - udtSetting.FacingWidth
                            dpP1.X = dpP0.X + 0.25
                            dpP1.Y = CbNeckPt.Y - udtSetting.FacingWidth
                            AddArcBP(dpP0, dpP1, BShldPt)
                        Case Else
                            dpP0.X = -gdBodyWidth
                            dpP0.Y = CbNeckPt.Y - udtSetting.FacingWidth
                            dpP1.X = dpP0.X + 0.25
                            dpP1.Y = CbNeckPt.Y - udtSetting.FacingWidth
                            AddArcBP(dpP0, dpP1, BShldPt)
                    End Select

            End Select
        End If
    End Sub

    Private Sub DrawLowerOutsideEdge(ByVal CfNeckPt As Point2d)

        gActiveCAD.SetLayer(-1, 129)
        gActiveCAD.SetColor(-1, colFacingFront)

        ' A neck finish of 2 makes a short facing whose hem sits 6 below the facing bottom. For
        ' example, CfNeckPt.Y -5 with FacingWidth 2 gives -13.
        If udtStyle.NeckFinish = 2 Then
            CfHem.X = 0
            CfHem.Y = CfNeckPt.Y - udtSetting.FacingWidth - 6

            dpP0.X = -udtSetting.FacingWidth
            dpP0.Y = CfHem.Y
            AddLineBP(CfHem, dpP0)

            dpP0.X = -udtSetting.FacingWidth
            dpP0.Y = CfHem.Y
            dpP1.X = -udtSetting.FacingWidth
            dpP1.Y = CfNeckPt.Y - udtSetting.FacingWidth
            AddLineBP(dpP0, dpP1)

            ' The marking runs from 1 above the hem up to SeamAll above the neck, 0.25 left of the
            ' centre.
            dpP0.X = CfHem.X
            dpP0.Y = CfHem.Y + 1
            dpP1.X = -0.25
            dpP1.Y = CfNeckPt.Y + udtSetting.SeamAll
            DrawMarkings(dpP0, dpP1)
            If udtSetting.SeamAll > 0 Then
                If udtStyle.UClosure = 0 Then
                    dpP0.X = CfHem.X
                    dpP0.Y = CfHem.Y - udtSetting.SeamAll
                    DrawMarkings(CfHem, dpP0)
                End If
            End If

        Else
            If udtStyle.UClosure = 1 Or
                    udtStyle.UClosure = 17 Then

                Dim Ext As Double
                Dim ExtB As Double
                ' Only the first extension value, Ext, is used here. The hem line runs from X =
                ' Ext to the facing's outer edge.
                GetExtensions(Ext, ExtB)

                CfHem.X = 0
                ' For closures 1 and 17 the front facing runs all the way down to the finished
                ' length.
                CfHem.Y = 0 - udtSetting.FinLength

                dpP0.X = -udtSetting.FacingWidth
                dpP0.Y = CfNeckPt.Y - udtSetting.FacingWidth
                dpP1.X = -udtSetting.FacingWidth
                dpP1.Y = CfHem.Y
                AddLineBP(dpP0, dpP1)
                dpP0.X = Ext
                dpP0.Y = CfHem.Y
                dpP1.X = -udtSetting.FacingWidth
                dpP1.Y = CfHem.Y
                AddLineBP(dpP0, dpP1)
            End If
        End If

    End Sub

    Private Sub DrawBackLowerOutsideEdge(ByVal CbNeckPt As Point2d)

        gActiveCAD.SetLayer(-1, 139)
        gActiveCAD.SetColor(-1, colFacingBack)
        Dim Ext As Double

        CbHem.X = -gdBodyWidth

        ' Closures 3 and 16 make the back facing run to the finished length plus the train. Other
        ' closures stop 6 below the facing bottom.
        If udtStyle.BClosure = 3 Or udtStyle.BClosure = 16 Then
            Dim CB As Double
            ' The second extension value is used here, and the hem line runs past the centre back
            ' to -gdBodyWidth - Ext.
            GetExtensions(CB, Ext)
            CbHem.Y = 0 - (udtSetting.FinLength + udtSetting.TrainLength)
        Else
            CbHem.Y = CbNeckPt.Y - udtSetting.FacingWidth - 6
        End If

        If udtStyle.BClosure = 3 Or udtStyle.BClosure = 16 Then

            dpP0.X = -gdBodyWidth + udtSetting.FacingWidth
            dpP0.Y = CbNeckPt.Y - udtSetting.FacingWidth
            dpP1.X = -gdBodyWidth + udtSetting.FacingWidth
            dpP1.Y = CbHem.Y
            AddLineBP(dpP0, dpP1)

            dpP0.X = -gdBodyWidth + udtSetting.FacingWidth
            dpP0.Y = CbHem.Y
            dpP1.X = -gdBodyWidth - Ext
            dpP1.Y = CbHem.Y
            AddLineBP(dpP0, dpP1)

        Else

            dpP0.X = -(gdBodyWidth - udtSetting.FacingWidth)
            dpP0.Y = CbHem.Y
            AddLineBP(CbHem, dpP0)

            dpP0.X = -(gdBodyWidth - udtSetting.FacingWidth)
            dpP0.Y = CbHem.Y
            dpP1.X = -(gdBodyWidth - udtSetting.FacingWidth)
            dpP1.Y = CbNeckPt.Y - udtSetting.FacingWidth
            AddLineBP(dpP0, dpP1)
        End If
        If udtSetting.SeamAll > 0 Then
            ' The hem seam mark is drawn only for BClosure 0, with a positive SeamAll.
            If udtStyle.BClosure = 0 Then
                dpP0.X = CbHem.X
                dpP0.Y = CbHem.Y - udtSetting.SeamAll
                DrawMarkings(CbHem, dpP0)
            End If
        End If
    End Sub

    Private Sub DrawCenterFrontFacing(ByVal CfNeckPt As Point2d)

        gActiveCAD.SetLayer(-1, 129)
        gActiveCAD.SetColor(-1, colFacingFront)

        ' Changes only the local copy of the neck point, because it is passed ByVal.
        CfNeckPt.X = 0
        CfHem.X = 0

        If udtStyle.NeckFinish = 2 Then
            CfHem.Y = CfNeckPt.Y - udtSetting.FacingWidth - 6
        Else
            If udtStyle.UClosure = 1 Or
                    udtStyle.UClosure = 17 Then

                ' Closures 1 and 17 carry the facing to the finished length. The other closures
                ' stop at the facing bottom, unless NeckFinish 2 gives the short facing.
                CfHem.Y = 0 - udtSetting.FinLength
            Else
                CfHem.Y = CfNeckPt.Y - udtSetting.FacingWidth
            End If
        End If

        Select Case udtStyle.UClosure

            ' Closure 0 marks the centre front as a fold with place-on-fold text.
            Case 0
                DrawCF(CfNeckPt, CfHem)
                dpP0.X = -0.125
                dpP0.Y = CfNeckPt.Y - (udtSetting.FacingWidth - 0.25)
                DrawPlaceOnFoldText(dpP0, gdRAngle)

            Case 1, 17

                Dim Ext As Double
                Dim ExtB As Double
                GetExtensions(Ext, ExtB)

                dpP0.X = -0.125
                dpP0.Y = CfNeckPt.Y / 2
                DrawCFText(dpP0)

                Select Case udtStyle.FNeckline
                    ' The extension's top line at neck height is drawn only for these necklines.
                    Case 1, 2, 4, 5, 6, 27, 28
                        dpP0.X = 0
                        dpP0.Y = CfNeckPt.Y
                        dpP1.X = Ext
                        dpP1.Y = CfNeckPt.Y
                        AddLineBP(dpP0, dpP1)
                End Select
                dpP1.X = 0
                dpP1.Y = CfNeckPt.Y
                DrawCF(CfHem, dpP1)

                ' The extension's outer edge is a vertical line at X = Ext from the hem up to the
                ' neck.
                dpP0.X = Ext
                dpP0.Y = CfHem.Y
                dpP1.X = Ext
                dpP1.Y = CfNeckPt.Y
                AddLineBP(dpP0, dpP1)

            Case 3, 18

                Select Case udtStyleText.UStyle
                    Case "Bliaut Corsage"

                        DrawCF(CfNeckPt, CfHem)
                        ' For this style the centre line is carried on across the seam allowance
                        ' below the facing.
                        If udtSetting.SeamAll > 0 Then
                            dpP0.X = 0
                            dpP0.Y = CfNeckPt.Y - udtSetting.FacingWidth
                            dpP1.X = 0
                            dpP1.Y = CfNeckPt.Y - udtSetting.FacingWidth - udtSetting.SeamAll
                            DrawCF(dpP0, dpP1)
                        End If

                    Case Else

                        AddLineBP(CfNeckPt, CfHem)

                End Select

                dpP0.X = -0.125
                dpP0.Y = CfNeckPt.Y - udtSetting.FacingWidth / 2
                DrawCFText(dpP0)

            Case 2

        End Select

        If udtSetting.SeamAll > 0 Then
            Select Case udtStyle.UClosure
                ' For closure 0 the fold line runs SeamAll past the neck and past the facing
                ' bottom.
                Case 0

                    dpP0.X = 0
                    dpP0.Y = CfNeckPt.Y
                    dpP1.X = 0
                    dpP1.Y = CfNeckPt.Y + udtSetting.SeamAll
                    DrawCF(dpP0, dpP1)
                    dpP0.X = 0
                    dpP0.Y = CfNeckPt.Y - udtSetting.FacingWidth
                    dpP1.X = 0
                    dpP1.Y = CfNeckPt.Y - udtSetting.FacingWidth - udtSetting.SeamAll
                    DrawCF(dpP0, dpP1)

            End Select
        End If

        ' The piece label sits one unit beyond the facing's outer edge, just below the neck.
        dpP0.X = -(udtSetting.FacingWidth + 1)
        dpP0.Y = CfNeckPt.Y - 0.25
        gsPieceName = "Neck Facing Front"
        DrawText(dpP0, 129)

    End Sub

    Private Sub DrawCenterBackFacing(ByVal CbNeckPt As Point2d)

        gActiveCAD.SetLayer(-1, 139)
        gActiveCAD.SetColor(-1, colFacingBack)

        CbNeckPt.X = -gdBodyWidth
        CbNeckPt.Y = CbNeckPt.Y
        CbHem.X = -gdBodyWidth

        If udtStyle.NeckFinish = 2 Then
            CbHem.Y = CbNeckPt.Y - udtSetting.FacingWidth - 6
        Else
            If udtStyle.BClosure = 3 Or udtStyle.BClosure = 16 Then
                CbHem.Y = 0 - (udtSetting.FinLength + udtSetting.TrainLength)
            Else
                CbHem.Y = CbNeckPt.Y - udtSetting.FacingWidth
            End If
        End If

        Select Case udtStyle.BClosure

            ' These closures mark the centre back as a CB line with its text.
            Case 0, 1, 17, 18
                DrawCB(CbNeckPt, CbHem)
                dpP0.X = -(gdBodyWidth - 0.1)
                dpP0.Y = CbNeckPt.Y - 0.25
                DrawCBText(dpP0)

            Case 3, 16

                Dim ExtA As Double
                Dim ExtB As Double
                ' Only the second extension value, ExtB, is used here. It sets the X of the
                ' extension's outer vertical line and the reach of its top and hem lines.
                GetExtensions(ExtA, ExtB)

                dpP0.X = CbNeckPt.X + 0.125
                dpP0.Y = CbNeckPt.Y / 2
                DrawCBText(dpP0)
                dpP1.X = CbNeckPt.X - ExtB
                dpP1.Y = CbNeckPt.Y
                AddLineBP(CbNeckPt, dpP1)
                DrawCB(CbHem, CbNeckPt)

                dpP0.X = CbNeckPt.X - ExtB
                dpP0.Y = CbHem.Y
                dpP1.X = CbNeckPt.X - ExtB
                dpP1.Y = CbNeckPt.Y
                AddLineBP(dpP0, dpP1)

                dpP1.X = CbHem.X - ExtB
                dpP1.Y = CbHem.Y
                AddLineBP(CbHem, dpP1)

            Case Else

                AddLineBP(CbNeckPt, CbHem)

        End Select

        If udtSetting.SeamAll > 0 Then
            Select Case udtStyle.BClosure
                ' The centre back seam marks run SeamAll above the neck and below the hem, only
                ' for these closures.
                Case 0, 1, 17, 18
                    dpP1.X = CbNeckPt.X
                    dpP1.Y = CbNeckPt.Y + udtSetting.SeamAll
                    DrawHemlineSeam(CbNeckPt, dpP1)
                    dpP1.X = CbHem.X
                    dpP1.Y = CbHem.Y - udtSetting.SeamAll
                    DrawHemlineSeam(CbHem, dpP1)

            End Select

        End If

        ' The label sits 2 in from the centre back, just below the neck.
        dpP0.X = -(gdBodyWidth - 2)
        dpP0.Y = CbNeckPt.Y - 0.25
        gsPieceName = "Neck Facing Back"
        DrawText(dpP0, 139)

    End Sub

End Module
