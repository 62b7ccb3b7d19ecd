''' <summary>
''' Draws the back neck facing pattern piece on CAD layer 139 in colFacingBack, choosing every line
''' and arc from the style codes in udtStyle and the sizes in udtSetting. BackNecklineFacings is the
''' entry point: it fetches the centre-back neck point and the extensions, works out a facing finish
''' length, then draws the neckline, the centre-back edge, an optional shoulder line, the upper and
''' lower outside edges, seams and hem-shape guides, in that order. The module-level points are
''' shared scratch between the methods. DrawBackLowerOutsideEdge reads BShoulderPt as left by the
''' methods called before it, so the upper edge has to be drawn first. The drawing paths end by
''' switching back to layer 129 and colFacingFront.
''' </summary>
Module modNeckineBackFacings

    ''' <summary>
    ''' Scratch points reused by every drawing method here; each case sets the coordinates it needs
    ''' just before drawing.
    ''' </summary>
    Private dpP0 As Point2d
    Private dpP1 As Point2d
    ''' <summary>
    ''' Module-level neck and shoulder points. DrawFacingBackShoulderLine and
    ''' DrawBackUpperOutsideEdge set them, and DrawBackLowerOutsideEdge later reads BShoulderPt.
    ''' </summary>
    Private BNeckPt As Point2d
    Private BShoulderPt As Point2d

    Private FExtension As Double
    ''' <summary>
    ''' Set by GetExtensions. DrawBackLowerOutsideEdge reads this field directly rather than taking
    ''' it as a parameter.
    ''' </summary>
    Private BExtension As Double
    ''' <summary>
    ''' Y coordinate at which the facing ends; see BackNecklineFacings for how it is chosen.
    ''' </summary>
    Private BackFinLength As Double
    Private CbNeckPt As Point2d
    ''' <summary>
    ''' Builds the whole back neck facing. It fetches the base points, picks BackFinLength, and
    ''' calls the drawing methods in an order that matters, because later methods read points that
    ''' earlier ones store.
    ''' </summary>
    Friend Sub BackNecklineFacings()

        ' CbNeckPt is filled before any drawing, and CalcNeckline also runs before anything is
        ' drawn, so the neckline methods see current values.
        GetCbNeckPoint(CbNeckPt)

        GetExtensions(FExtension, BExtension)
        CalcNeckline()

        ' Closures 3, 4 and 20 with lengths 0, 1 or 4 use the negated FinLength; other closures
        ' with those lengths end at 0; any other length ends at RaiseWaist. Example: closure 3,
        ' length 1 and FinLength 10 give -10.
        Select Case udtStyle.BClosure
            Case 3, 4, 20

                Select Case udtStyle.ULength
                    Case 0, 1, 4
                        BackFinLength = -udtSetting.FinLength
                    Case Else
                        BackFinLength = udtSetting.RaiseWaist
                End Select
            Case Else

                Select Case udtStyle.ULength
                    Case 0, 1, 4
                        BackFinLength = 0.0
                    Case Else
                        BackFinLength = udtSetting.RaiseWaist
                End Select
        End Select

        ' The neckline, centre-back line and both outside edges take BackFinLength less the
        ' centre-back extension, while the hem shapes take it unreduced. Example: RaiseWaist 3
        ' and CbExtension 1 give 2 here and 3 for the hem shapes.
        DrawBackNeckline(BackFinLength - udtSetting.CbExtension, 139, colFacingBack)
        DrawCenterBackFacing(BackFinLength - udtSetting.CbExtension, BExtension)
        ' The shoulder line is drawn only for these four styles. Back necklines 13 and 16 are left
        ' out because DrawBackUpperOutsideEdge draws their own line down from the shoulder or
        ' armscye point.
        Select Case udtStyleText.UStyle
            Case "Arcs 1", "Asymmetry 1", "Flower Power 1", "Rectangles 1"
                If Not udtStyle.BNeckline = 16 And Not udtStyle.BNeckline = 13 Then
                    DrawFacingBackShoulderLine()
                End If
        End Select
        ' Must run before the lower edge, because on its non-combo path it stores the shortened
        ' shoulder point in BShoulderPt, which DrawBackLowerOutsideEdge reads for several
        ' necklines.
        DrawBackUpperOutsideEdge(CbNeckPt, BackFinLength - udtSetting.CbExtension)
        DrawBackLowerOutsideEdge(CbNeckPt, BackFinLength - udtSetting.CbExtension)
        ' Seams are added only when SeamAll is positive, and only to what has been drawn so far.
        ' The hem-shape guides below come after this call.
        If udtSetting.SeamAll > 0 Then AddSeams(139, colFacingBack, True)
        ' Only hem shapes 3, 4, 7 and 10 draw a guide. For the V shapes, closure 3 gets the plain
        ' V and every other closure gets the zipper variant.
        Select Case udtStyle.HemShape
            Case 3, 4
                DrawStraightBackHemShape(BackFinLength)
            Case 7, 10 'V-shape
                If (udtStyle.BClosure = 3) Then
                    DrawVBackHemShape(BackFinLength)
                Else
                    DrawVBackHemShapeForZipper(BackFinLength)
                End If

        End Select

    End Sub

    ''' <summary>
    ''' Shortens the back shoulder line to a facing-width piece starting at the neck point and draws
    ''' it. Locate is given the neck point, the shoulder point and a distance, and its result
    ''' overwrites BShoulderPt.
    ''' </summary>
    Friend Sub DrawFacingBackShoulderLine()

        gActiveCAD.SetLayer(-1&, 139&)
        gActiveCAD.SetColor(-1&, colFacingBack)
        ' Copies of the global neck and shoulder points are taken so that Locate can overwrite
        ' BShoulderPt without changing gdpBShldPt.
        BNeckPt.X = gdpBNeckPt.X
        BNeckPt.Y = gdpBNeckPt.Y
        BShoulderPt.X = gdpBShldPt.X
        BShoulderPt.Y = gdpBShldPt.Y
        Select Case udtStyle.BDarts
            Case 2
                dpP0.X = -(gdBodyWidth - udtSetting.BTorsoDartPosition)
                dpP0.Y = 0
            Case 4
                dpP0.X = -(gdBodyWidth - udtSetting.BTorsoDartPosition)
                dpP0.Y = 0
        End Select

        'changes for it to be compatible for Combination back
        Select Case udtStyle.FNeckline
            Case 20
                ' A zero gdBLegLength falls back to FacingWidth. The fallback is written to the
                ' global itself, so DrawBackUpperOutsideEdge sees the same non-zero length later.
                If gdBLegLength = 0 Then gdBLegLength = udtSetting.FacingWidth
                Locate(BNeckPt, BShoulderPt, gdBLegLength, BShoulderPt)
                AddLineBP(BNeckPt, BShoulderPt)
            Case Else
                ' The distance is FacingWidth for a plain facing and gdFShLth when combination
                ' facings are on. Both branches then draw from the shoulder point to the neck
                ' point.
                If gbComboFacing = False Then
                    Locate(BNeckPt, BShoulderPt, udtSetting.FacingWidth, BShoulderPt)
                Else
                    Locate(BNeckPt, BShoulderPt, gdFShLth, BShoulderPt)
                End If
                AddLineBP(BShoulderPt, BNeckPt)
        End Select
        ' Restores the front-facing layer and colour so that whatever is drawn next does not land
        ' on layer 139.
        gActiveCAD.SetLayer(-1&, 129&)
        gActiveCAD.SetColor(-1&, colFacingFront)

    End Sub

    ''' <summary>
    ''' Draws the outside edge from the shoulder towards the facing's inner level. With combination
    ''' facings it hands the whole job to a combined armhole routine. Otherwise it places
    ''' BShoulderPt and BNeckPoint, then draws a neckline-specific line or arc.
    ''' </summary>
    Friend Sub DrawBackUpperOutsideEdge(CbNeckPt As Point2d, BackFinLength As Double)

        Dim udtPoint2d As Point2d
        Dim BNeckPoint As Point2d

        ' The combo routines are chosen by armhole type (11, 10 or any other), and the four named
        ' styles use their BothSides variant. This path leaves BShoulderPt as it was.
        If gbComboFacing = True Then 'when combo is clicked
            Select Case udtStyle.ArmholeType
                Case 11 '- Halter
                    Select Case udtStyleText.UStyle
                        Case "Arcs 1", "Asymmetry 1", "Flower Power 1", "Rectangles 1"
                            ComboSheathHalterArmholeFacingBackBothSides(139, colFacingBack)
                        Case Else
                            ComboHalterArmholeFacingBack(139, colFacingBack)
                    End Select
                Case 10 'Square
                    Select Case udtStyleText.UStyle
                        Case "Arcs 1", "Asymmetry 1", "Flower Power 1", "Rectangles 1"
                            ComboSheathSquareArmholeFacingBackBothSides(139, colFacingBack)
                        Case Else
                            ComboSheathSquareArmholeFacingBack(139, colFacingBack)
                    End Select
                Case Else 'combine both the armhole facing
                    Select Case udtStyleText.UStyle
                        Case "Arcs 1", "Asymmetry 1", "Flower Power 1", "Rectangles 1"
                            ComboSheathArmholeFacingBackBothSides(139, colFacingBack)
                        Case Else
                            ComboSheathArmholeFacingBack(139, colFacingBack)
                    End Select
            End Select
        Else 'when other facings are available
            gActiveCAD.SetLayer(-1&, 139&)
            gActiveCAD.SetColor(-1&, colFacingBack)
            Select Case udtStyle.FNeckline
                Case 20
                    ' Sets the module-level BNeckPt and BShoulderPt as DrawFacingBackShoulderLine
                    ' does, with gdBLegLength as the distance.
                    BNeckPt.X = gdpBNeckPt.X
                    BNeckPt.Y = gdpBNeckPt.Y
                    BShoulderPt.X = gdpBShldPt.X
                    BShoulderPt.Y = gdpBShldPt.Y
                    If gdBLegLength = 0 Then gdBLegLength = udtSetting.FacingWidth
                    Locate(BNeckPt, BShoulderPt, gdBLegLength, BShoulderPt)
                Case Else
                    ' Here only BShoulderPt is copied; Locate measures from gdpBNeckPt directly,
                    ' and the module BNeckPt is not touched.
                    BShoulderPt.X = gdpBShldPt.X
                    BShoulderPt.Y = gdpBShldPt.Y
                    Locate(gdpBNeckPt, BShoulderPt, udtSetting.FacingWidth, BShoulderPt)
            End Select

            ' BNeckPoint.Y is the lower level of the facing: either CbNeckPt.Y less FacingWidth,
            ' or BackFinLength. For the dipped necklines 26 and 40, udtPoint2d marks the dip
            ' instead. Example: Cb 16, ButtonWidth 1 and BNeckDepth 4 give Y = 16 - 0.5 - 2 - 2 =
            ' 11.5 and X = CbNeckPt.X + 6.
            Select Case udtStyle.BNeckline
                Case 26, 40
                    udtPoint2d.X = CbNeckPt.X + (udtSetting.BNeckDepth + 2)
                    udtPoint2d.Y = udtMeas.Cb - 0.5 - (udtSetting.ButtonWidth + 1) - (udtSetting.BNeckDepth / 2)
                Case 27, 39, 43
                    ' For the low-back necklines, CbNeckPt is replaced by the centre-back waist
                    ' point for the rest of this method.
                    CbNeckPt.X = gdpCbWaistPt.X
                    CbNeckPt.Y = gdpCbWaistPt.Y
                    BNeckPoint.X = BShoulderPt.X
                    BNeckPoint.Y = CbNeckPt.Y - udtSetting.FacingWidth
                Case 7, 14, 22, 23, 24, 25, 28, 29, 30, 32, 35, 36, 37, 38, 44, 45
                    CbNeckPt.X = gdpCbWaistPt.X
                    CbNeckPt.Y = gdpCbWaistPt.Y
                    BNeckPoint.X = BShoulderPt.X
                    BNeckPoint.Y = BackFinLength
                Case Else
                    Select Case udtStyle.BClosure
                        Case 0, 1, 2, 16
                            BNeckPoint.X = CbNeckPt.X + udtSetting.FacingWidth
                            BNeckPoint.Y = CbNeckPt.Y - udtSetting.FacingWidth
                        Case 3, 4, 20
                            BNeckPoint.X = CbNeckPt.X + udtSetting.FacingWidth
                            BNeckPoint.Y = BackFinLength
                    End Select
            End Select

            ' VB takes the first matching Case, and each neckline code appears in only one Case
            ' below. Codes not listed draw nothing here, but the layer is still restored.
            Select Case udtStyle.BNeckline
                Case 13
                    ' The line goes from the shoulder point to a point 1 in from its X at
                    ' BNeckPoint's level, then straight across. With closure 3 or 20 it stops
                    ' FacingWidth + 1 short of -gdBodyWidth. Example: body width 20 and facing 3
                    ' end at X -16 instead of -20.
                    dpP0.X = gdpBShldPt.X - 1
                    dpP0.Y = BNeckPoint.Y
                    AddLineBP(gdpBShldPt, dpP0)
                    Select Case udtStyle.BClosure
                        Case 3, 20
                            dpP1.X = -(gdBodyWidth - udtSetting.FacingWidth - 1)
                            dpP1.Y = BNeckPoint.Y
                        Case Else
                            dpP1.X = -gdBodyWidth
                            dpP1.Y = BNeckPoint.Y
                    End Select
                    AddLineBP(dpP0, dpP1)
                Case 16
                    ' Same as neckline 13, but the first line drops straight down from the armscye
                    ' intersection, since dpP0 keeps its X.
                    dpP0.X = gdpBArmscyeInt.X
                    dpP0.Y = BNeckPoint.Y
                    AddLineBP(gdpBArmscyeInt, dpP0)
                    Select Case udtStyle.BClosure
                        Case 3, 20
                            dpP1.X = -(gdBodyWidth - udtSetting.FacingWidth - 1)
                            dpP1.Y = BNeckPoint.Y
                        Case Else
                            dpP1.X = -gdBodyWidth
                            dpP1.Y = BNeckPoint.Y
                    End Select
                    AddLineBP(dpP0, dpP1)
                Case 26, 40
                    ' The arc uses the shoulder point, a point 0.25 higher in Y than the dip, and
                    ' the dip itself.
                    dpP0.X = udtPoint2d.X
                    dpP0.Y = udtPoint2d.Y + 0.25
                    AddArcBP(BShoulderPt, dpP0, udtPoint2d)
                Case 46  'Boat Neckline
                    ' Ends at 1 inside the side waist X, at waist level. The lower edge starts its
                    ' boat-neck lines from this same point.
                    dpP1.X = gdpBSideWaist.X - 1
                    dpP1.Y = gdpCbWaistPt.Y
                    AddLineBP(BShoulderPt, dpP1)
                Case 4
                    dpP0.X = CbNeckPt.X + udtSetting.FacingWidth
                    dpP0.Y = gdpBNeckPt.Y - 0.5 - udtSetting.FacingWidth
                    dpP1.X = dpP0.X + 0.25
                    dpP1.Y = dpP0.Y
                    AddArcBP(dpP0, dpP1, BShoulderPt)
                Case 10, 11 ' Basic  and Pintucks (both has same neckline )
                    dpP1.X = -gdBodyWidth + udtSetting.FacingWidth
                    dpP1.Y = BNeckPoint.Y
                    AddLineBP(BShoulderPt, dpP1)
                Case 38
                    dpP0.X = BShoulderPt.X
                    dpP0.Y = BNeckPoint.Y
                    AddLineBP(dpP0, BShoulderPt)
                Case 2, 3, 5, 6, 18, 31, 33, 34, 41, 42 'V-Neck
                    ' Starts FacingWidth + 1 from the centre back. The lower edge's V-neck and
                    ' default cases use the same FacingWidth + 1 offset, so the two edges meet.
                    dpP0.X = CbNeckPt.X + udtSetting.FacingWidth + 1
                    dpP0.Y = CbNeckPt.Y - udtSetting.FacingWidth
                    AddLineBP(dpP0, BShoulderPt)
                Case 7, 14, 22, 23, 24, 25, 27, 28, 29, 30, 32, 35, 36, 37, 39, 43, 44, 45 'curvy v with shoulder on facings
                    AddLineBP(BNeckPoint, BShoulderPt)
                Case 1, 17, 47
                    Select Case udtStyle.BDarts
                        Case 4
                            ' With dart type 4, the arc starts at the point that Locate gives
                            ' between the centre-back neck and the right back dart, at
                            ' facing-width distance.
                            Locate(gdpCbNeck, gdpRightBackDt, udtSetting.FacingWidth, dpP0)
                            dpP1.X = dpP0.X + 0.5
                            dpP1.Y = dpP0.Y - 0.1
                            AddArcBP(dpP0, dpP1, BShoulderPt)
                        Case Else
                            Select Case udtStyle.BClosure
                                ' Closures 3, 4 and 20 start the arc FacingWidth in from the
                                ' centre back, where the lower edge's vertical line for these
                                ' necklines begins. Other closures start it on the centre back
                                ' itself.
                                Case 3, 4, 20
                                    dpP0.X = CbNeckPt.X + udtSetting.FacingWidth
                                    dpP0.Y = CbNeckPt.Y - udtSetting.FacingWidth
                                    dpP1.X = dpP0.X + 0.25
                                    dpP1.Y = CbNeckPt.Y - udtSetting.FacingWidth
                                Case Else
                                    dpP0.X = CbNeckPt.X
                                    dpP0.Y = CbNeckPt.Y - udtSetting.FacingWidth
                                    dpP1.X = dpP0.X + 0.25
                                    dpP1.Y = CbNeckPt.Y - udtSetting.FacingWidth
                            End Select
                            AddArcBP(dpP0, dpP1, BShoulderPt)
                    End Select
            End Select
            gActiveCAD.SetLayer(-1&, 129&)
            gActiveCAD.SetColor(-1&, colFacingFront)
        End If
    End Sub

    ''' <summary>
    ''' Closes the facing's lower side. It sets BNeckPoint on the centre-back X, then draws lines
    ''' that join it to the outside edge. It reads the module BShoulderPt and BExtension, so it
    ''' depends on DrawBackUpperOutsideEdge and GetExtensions having run first.
    ''' </summary>
    Friend Sub DrawBackLowerOutsideEdge(CbNeckPt As Point2d, BackFinLength As Double)

        Dim BNeckPoint As Point2d
        Dim udtPoint2d As Point2d
        gActiveCAD.SetLayer(-1&, 139&)
        gActiveCAD.SetColor(-1&, colFacingBack)
        ' Unlike the upper edge, BNeckPoint.X stays on the centre back here. Only Y varies,
        ' between CbNeckPt.Y less FacingWidth and BackFinLength.
        Select Case udtStyle.BNeckline
            Case 26
                CbNeckPt.X = gdpCbWaistPt.X
                CbNeckPt.Y = gdpCbWaistPt.Y
                BNeckPoint.X = CbNeckPt.X
                BNeckPoint.Y = BackFinLength
                udtPoint2d.X = CbNeckPt.X + (udtSetting.BNeckDepth + 2)
                udtPoint2d.Y = udtMeas.Cb - 0.5 - (udtSetting.ButtonWidth + 1) - (udtSetting.BNeckDepth / 2)
            Case 27, 39, 40, 43
                CbNeckPt.X = gdpCbWaistPt.X
                CbNeckPt.Y = gdpCbWaistPt.Y
                BNeckPoint.X = CbNeckPt.X
                Select Case udtStyle.BClosure
                    Case 0, 1, 2, 16
                        BNeckPoint.Y = CbNeckPt.Y - udtSetting.FacingWidth
                    Case 3, 4, 20
                        BNeckPoint.Y = BackFinLength
                End Select
                udtPoint2d.X = CbNeckPt.X + (udtSetting.BNeckDepth + 2)
                udtPoint2d.Y = udtMeas.Cb - 0.5 - (udtSetting.ButtonWidth + 1) - (udtSetting.BNeckDepth / 2)
            Case 45, 46
                ' Necklines 45 and 46 keep the passed CbNeckPt rather than moving it to the waist
                ' point.
                BNeckPoint.X = CbNeckPt.X
                BNeckPoint.Y = BackFinLength
            Case 22, 23, 30
                CbNeckPt.X = gdpCbWaistPt.X
                CbNeckPt.Y = gdpCbWaistPt.Y
                BNeckPoint.X = CbNeckPt.X
                BNeckPoint.Y = BackFinLength

            Case 7, 14, 24, 25, 28, 29, 32, 35, 36, 37, 38, 44
                CbNeckPt.X = gdpCbWaistPt.X
                CbNeckPt.Y = gdpCbWaistPt.Y
                BNeckPoint.X = CbNeckPt.X
                BNeckPoint.Y = BackFinLength

            Case Else
                Select Case udtStyle.BClosure
                    Case 0, 1, 2, 16
                        BNeckPoint.X = CbNeckPt.X
                        BNeckPoint.Y = CbNeckPt.Y - udtSetting.FacingWidth
                    Case 3, 4, 20
                        BNeckPoint.X = CbNeckPt.X
                        BNeckPoint.Y = BackFinLength
                End Select
        End Select

        ' Closure 16 is grouped with 0, 1 and 2 when BNeckPoint is placed, but it falls into the
        ' Case Else branch here along with 3, 4 and 20.
        Select Case udtStyle.BClosure
            Case 0, 1, 2
                Select Case udtStyle.BNeckline
                    Case 2, 3, 5, 6, 18, 31, 33, 34, 41, 42
                        dpP1.X = CbNeckPt.X + udtSetting.FacingWidth + 1
                        dpP1.Y = BNeckPoint.Y
                        AddLineBP(BNeckPoint, dpP1)
                    Case 28
                        dpP0.X = BShoulderPt.X
                        dpP0.Y = BNeckPoint.Y

                        dpP1.X = CbNeckPt.X
                        dpP1.Y = BNeckPoint.Y

                        AddLineBP(dpP0, dpP1)
                    Case 46  'Boat Neckline
                        ' The vertical runs from the end point that the upper edge's boat-neck
                        ' line reached down to BNeckPoint's level, then across to the centre back.
                        dpP0.X = gdpBSideWaist.X - 1
                        dpP0.Y = gdpCbWaistPt.Y

                        dpP1.X = dpP0.X
                        dpP1.Y = BNeckPoint.Y

                        AddLineBP(dpP0, dpP1)
                        AddLineBP(BNeckPoint, dpP1)
                    Case 26, 40 'Dipped necklines
                        ' The dip point comes from the first Select; a vertical drops from it to
                        ' BNeckPoint's level, then a line joins the centre back.
                        dpP0.X = udtPoint2d.X
                        dpP0.Y = BNeckPoint.Y
                        AddLineBP(udtPoint2d, dpP0)
                        AddLineBP(BNeckPoint, dpP0)
                    Case 7, 14, 22, 23, 24, 25, 27, 29, 30, 32, 35, 36, 37, 38, 39, 43, 44, 45
                        dpP1.X = BShoulderPt.X
                        dpP1.Y = BNeckPoint.Y
                        AddLineBP(BNeckPoint, dpP1)
                    Case 4, 10, 11
                        dpP1.X = CbNeckPt.X + udtSetting.FacingWidth
                        dpP1.Y = BNeckPoint.Y
                        AddLineBP(BNeckPoint, dpP1)
                End Select
            Case Else
                Select Case udtStyle.BNeckline
                    Case 46  'Boat Neckline
                        dpP0.X = gdpBSideWaist.X - 1
                        dpP0.Y = gdpCbWaistPt.Y

                        dpP1.X = gdpBSideWaist.X - 1
                        dpP1.Y = BNeckPoint.Y

                        AddLineBP(dpP0, dpP1)

                        dpP1.X = gdpBSideWaist.X - 1
                        dpP1.Y = BNeckPoint.Y

                        AddLineBP(BNeckPoint, dpP1)
                    Case 26, 40 'Dipped necklines
                        dpP0.X = udtPoint2d.X
                        dpP0.Y = BNeckPoint.Y
                        AddLineBP(udtPoint2d, dpP0)
                        AddLineBP(BNeckPoint, dpP0)
                    Case 7, 14, 25, 27, 28, 29, 30, 32, 35, 36, 37
                        dpP0.X = BShoulderPt.X
                        dpP0.Y = BNeckPoint.Y
                        AddLineBP(dpP0, BNeckPoint)
                    Case 39, 43
                        dpP0.X = BShoulderPt.X
                        dpP0.Y = CbNeckPt.Y - udtSetting.FacingWidth
                        dpP1.X = BShoulderPt.X
                        dpP1.Y = BNeckPoint.Y
                        AddLineBP(dpP0, dpP1)
                        dpP0.X = BShoulderPt.X
                        dpP0.Y = BNeckPoint.Y
                        AddLineBP(dpP0, BNeckPoint)


                    ' These necklines use the FacingWidth offset without the +1, which matches the
                    ' arc start the upper edge uses for closures 3, 4 and 20.
                    Case 1, 4, 10, 11, 17, 47
                        ' Closure 3 with a V hem (7 or 10) skips these edges; its V hem guide
                        ' draws them on the facing.
                        If udtStyle.BClosure = 3 And (udtStyle.HemShape = 7 Or udtStyle.HemShape = 10) Then

                        Else
                            dpP0.X = CbNeckPt.X + udtSetting.FacingWidth
                            dpP0.Y = CbNeckPt.Y - udtSetting.FacingWidth
                            dpP1.X = CbNeckPt.X + udtSetting.FacingWidth
                            dpP1.Y = BNeckPoint.Y
                            AddLineBP(dpP0, dpP1)

                            dpP0.X = CbNeckPt.X + udtSetting.FacingWidth
                            dpP0.Y = BNeckPoint.Y
                            ' The horizontal runs past the centre back by BExtension. Example:
                            ' CbNeckPt.X 0, FacingWidth 3 and BExtension 1.5 run from X 3 to X
                            ' -1.5.
                            dpP1.X = CbNeckPt.X - BExtension
                            dpP1.Y = BNeckPoint.Y
                            AddLineBP(dpP0, dpP1)
                        End If
                    Case Else
                        ' The default outline has a vertical at FacingWidth + 1 from the centre
                        ' back and a horizontal that reaches BExtension beyond it. It meets the
                        ' V-neck start used by the upper edge.
                        dpP0.X = CbNeckPt.X + udtSetting.FacingWidth + 1
                        dpP0.Y = CbNeckPt.Y - udtSetting.FacingWidth
                        dpP1.X = CbNeckPt.X + udtSetting.FacingWidth + 1
                        dpP1.Y = BNeckPoint.Y
                        AddLineBP(dpP0, dpP1)

                        dpP0.X = CbNeckPt.X + udtSetting.FacingWidth + 1
                        dpP0.Y = BNeckPoint.Y
                        dpP1.X = CbNeckPt.X - BExtension
                        dpP1.Y = BNeckPoint.Y
                        AddLineBP(dpP0, dpP1)
                End Select

        End Select
        gActiveCAD.SetLayer(-1&, 129&)
        gActiveCAD.SetColor(-1&, colFacingFront)

    End Sub


    ''' <summary>
    ''' Works out the centre-back top and bottom points, passes them to the routine for the closure
    ''' type, then places the piece label. The local BNeckPt hides the module field, so the shared
    ''' neck point is left unchanged.
    ''' </summary>
    Friend Sub DrawCenterBackFacing(BackFinLength As Double, BExtension As Double)

        Dim BNeckPt As Point2d
        Dim BFinPt As Point2d

        gActiveCAD.SetLayer(-1&, 139&)
        gActiveCAD.SetColor(-1&, colFacingBack)
        GetCbNeckPoint(BNeckPt)
        Select Case udtStyle.BNeckline
            ' Neckline 45 draws nothing here: no centre-back line and no label.
            Case 45  'boat neck (no central stitching)
                Exit Sub
            Case 7, 14, 22, 23, 24, 25, 26, 28, 29, 30, 32, 35, 36, 37, 38, 44, 46 'curvy v with shoulder on facings
                BNeckPt.X = gdpCbWaistPt.X
                BNeckPt.Y = gdpCbWaistPt.Y
                BFinPt.X = BNeckPt.X
                BFinPt.Y = BackFinLength
            Case 27, 39, 40, 43
                BNeckPt.X = gdpCbWaistPt.X
                BNeckPt.Y = gdpCbWaistPt.Y
                ' Closures outside these two groups leave BFinPt at zero.
                Select Case udtStyle.BClosure
                    Case 0, 1, 2, 16
                        BFinPt.X = BNeckPt.X
                        BFinPt.Y = BNeckPt.Y - udtSetting.FacingWidth
                    Case 3, 4, 20
                        BFinPt.X = BNeckPt.X
                        BFinPt.Y = BackFinLength
                End Select
            Case Else
                Select Case udtStyle.BClosure
                    Case 0, 1, 2, 16
                        BFinPt.X = BNeckPt.X
                        BFinPt.Y = BNeckPt.Y - udtSetting.FacingWidth
                    Case 3, 4, 20
                        BFinPt.X = BNeckPt.X
                        BFinPt.Y = BackFinLength

                End Select
        End Select
        Dim udtPoint2d As Point2d
        ' Copy of the global back neck point, used only for the neckline 28 label position.
        udtPoint2d.X = gdpBNeckPt.X
        udtPoint2d.Y = gdpBNeckPt.Y
        ' Ribbing extends the facing 6 beyond FacingWidth, whatever the closure or BackFinLength.
        ' Example: neck Y 20 and facing 3 give 11.
        Select Case udtStyle.NeckFinish
            Case 2  'extra facing for ribbing
                BFinPt.Y = BNeckPt.Y - udtSetting.FacingWidth - 6
        End Select
        ' Neckline 44 draws its closure only for lengths 0 and 4; other lengths skip the
        ' centre-back line but still get the label.
        Select Case udtStyle.BNeckline
            Case 44 'Scooped leg
                Select Case udtStyle.ULength
                    Case 0, 4
                        Select Case udtStyle.BClosure
                            Case 0  'No closure
                                DrawBackNoClosure(BExtension, BNeckPt, BFinPt)
                            Case 1, 2, 16, 20 'Zipper Closure
                                DrawBackZipperClosure(BExtension, BNeckPt, BFinPt)
                            Case 4  'Overlap Closure
                                DrawBackOverlapClosure(BExtension, BNeckPt, BFinPt)
                            Case 3  'Placket Closure
                                DrawBackPlacketClosure(BExtension, BNeckPt, BFinPt)
                        End Select
                End Select
            Case Else
                Select Case udtStyle.BClosure
                    Case 0  'No closure
                        DrawBackNoClosure(BExtension, BNeckPt, BFinPt)
                    Case 1, 2, 16, 20 'Zipper Closure
                        DrawBackZipperClosure(BExtension, BNeckPt, BFinPt)
                    Case 4  'Overlap Closure
                        DrawBackOverlapClosure(BExtension, BNeckPt, BFinPt)
                    Case 3  'Placket Closure
                        DrawBackPlacketClosure(BExtension, BNeckPt, BFinPt)
                End Select
        End Select
        ' The label sits 1 in from the centre back and a quarter of FacingWidth below the neck.
        ' Neckline 44 moves it 1 above, and neckline 28 puts it 0.25 past the back neck X.
        Select Case udtStyle.BNeckline
            Case 44
                dpP0.X = BNeckPt.X + 1
                dpP0.Y = BNeckPt.Y + 1
            Case 28
                dpP0.X = udtPoint2d.X + 0.25
                dpP0.Y = BNeckPt.Y + 1
            Case Else
                dpP0.X = BNeckPt.X + 1
                dpP0.Y = BNeckPt.Y - (udtSetting.FacingWidth / 4)
        End Select
        ' DrawText receives only the position and the layer; the piece name is set in gsPieceName
        ' just before it.
        gsPieceName = "Neck Facing Back"
        DrawText(dpP0, 139&)
        gActiveCAD.SetLayer(-1&, 129&)
        gActiveCAD.SetColor(-1&, colFacingFront)
    End Sub

End Module
