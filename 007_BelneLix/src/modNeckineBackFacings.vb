''' <summary>
''' Draws the back neckline facing piece onto CAD layer 139 in the back facing color, choosing every
''' line from numeric style codes in udtStyle and sizes in udtSetting and udtMeas.
''' BackNecklineFacings is the entry point: it finds the center back neck point and the extensions,
''' and works out the Y level of the facing's finished end. It then draws the neckline, the center
''' back lines, the shoulder line and the upper and lower outside edges, then seams and hem guides.
''' The module fields carry state between these calls, so the call order matters. BNeckPt and
''' BShoulderPt are filled before the edges and read by both edge routines, while dpP0 and dpP1 are
''' scratch points that each routine overwrites. Most routines switch to layer 139 and end by
''' setting layer 129 with the front facing color.
''' </summary>
Module modNeckineBackFacings

    ''' <summary>
    ''' dpP0 and dpP1 are scratch points reused across the routines. BShoulderPt is filled by the
    ''' shoulder step or the style-name branch and recomputed in DrawBackUpperOutsideEdge.
    ''' DrawBackLowerOutsideEdge reads its X, so it must run after the upper edge.
    ''' </summary>
    Dim dpP0, dpP1, BNeckPt, BShoulderPt As Point2d
    ''' <summary>
    ''' GetExtensions fills FExtension and BExtension, and only BExtension is used in this module.
    ''' It is how far the lower edge reaches left of the center back X. BackFinLength is the Y of
    ''' the facing's finished end, chosen in BackNecklineFacings.
    ''' </summary>
    Dim FExtension, BExtension, BackFinLength As Double
    ''' <summary>
    ''' Filled by GetCbNeckPoint and passed by value to both edge routines; DrawCenterBackFacing
    ''' looks the point up again into its own local.
    ''' </summary>
    Dim CbNeckPt As Point2d

    ''' <summary>
    ''' The shoulder step must come before DrawBackUpperOutsideEdge and DrawBackLowerOutsideEdge,
    ''' because both read the BNeckPt and BShoulderPt fields it leaves behind.
    ''' </summary>
    Friend Sub BackNecklineFacings()
        'This subroutine draws the Back Neckline for the Facings included with the pattern.
        '8/8/07
        'Front Facing will be drawn with the Armhole Facing

        'Locate Center Back Neck Point
        GetCbNeckPoint(CbNeckPt)

        'Extensions
        GetExtensions(FExtension, BExtension)

        'Calculate Front and Back Neckline
        CalcNeckline()

        ' The end level depends on closure and garment length. For closures 3, 4 and 6 with
        ' ULength 0, 1 or 4 it is minus FinLength. For other closures with those lengths it is 0.
        ' For every other length it is RaiseWaist.
        Select Case udtStyle.BClosure
            Case 3, 4, 6
                Select Case udtStyle.ULength
                    Case 0, 1, 4
                        ' Example: FinLength 1.5 gives BackFinLength -1.5. With CbExtension 0.5
                        ' the neckline, center back and edge routines then receive -2.0.
                        BackFinLength = -udtSetting.FinLength
                    Case Else
                        BackFinLength = udtSetting.RaiseWaist
                End Select
            Case Else
                Select Case udtStyle.ULength
                    Case 0, 1, 4
                        BackFinLength = 0
                    Case Else
                        BackFinLength = udtSetting.RaiseWaist
                End Select
        End Select

        'Draw Back Neckline
        DrawBackNeckline(BackFinLength - udtSetting.CbExtension, 139, modLayerConstants.colFacingBack)

        'Draw Center Back Lines
        DrawCenterBackFacing(BackFinLength - udtSetting.CbExtension, BExtension)

        'Draw Asymmetry Any Shoulder Facing
        Select Case udtStyleText.UStyle
            ' For these four named styles, no back shoulder line is drawn here; the neck and
            ' shoulder fields are only copied from the global points.
            Case "Asymmetry 1", "Rectangles 1", "Arcs 1", "Flower Power 1"
                BNeckPt.X = gdpBNeckPt.X : BNeckPt.Y = gdpBNeckPt.Y
                BShoulderPt.X = gdpBShldPt.X : BShoulderPt.Y = gdpBShldPt.Y
                ' With a combo facing, BShoulderPt is passed to Locate with gdFShLth rather than
                ' FacingWidth, so the shoulder width matches the combined front piece.
                If gbComboFacing = True Then Locate(BNeckPt, BShoulderPt, gdFShLth, BShoulderPt)
            Case Else
                ' Back necklines 13 and 16 get their shoulder side lines in
                ' DrawBackUpperOutsideEdge, from gdpBShldPt or gdpBArmscyeInt, so the shared
                ' shoulder line is skipped for them.
                If Not (udtStyle.BNeckline = 16) And Not (udtStyle.BNeckline = 13) Then
                    DrawFacingBackShoulderLine()
                End If
        End Select

        ' The upper edge, neckline, center back lines and lower edge all get BackFinLength less
        ' CbExtension.
        DrawBackUpperOutsideEdge(CbNeckPt, BackFinLength - udtSetting.CbExtension)
        DrawBackLowerOutsideEdge(CbNeckPt, BackFinLength - udtSetting.CbExtension)

        ' Seams are added only after every outline above is drawn, and only when SeamAll is
        ' positive; zero or a negative value skips them.
        If udtSetting.SeamAll > 0 Then AddSeams(139, modLayerConstants.colFacingBack, True)

        'Draws the Hemline guides for the Facing Back Neckline
        Select Case udtStyle.HemShape
            ' The hem guides receive BackFinLength without CbExtension taken off, unlike the
            ' outlines above. Hem shapes other than 3, 4, 7 and 9 get no guide.
            Case 3, 4
                DrawStraightBackHemShape(BackFinLength)
            Case 7, 9
                ' A V hem uses the plain version only for closure 3; all other closures use the
                ' zipper version. DrawBackLowerOutsideEdge skips its lines for closure 3 with hem
                ' 7 or 9 for the same reason.
                If udtStyle.BClosure = 3 Then
                    DrawVBackHemShape(BackFinLength)
                Else
                    DrawVBackHemShapeForZipper(BackFinLength)
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Copies the global back neck and shoulder points into the module fields, passes BShoulderPt
    ''' to Locate with a facing distance and draws the line between the neck point and the result.
    ''' The updated BShoulderPt stays in the field for the edge routines.
    ''' </summary>
    Friend Sub DrawFacingBackShoulderLine()
        'Draws any Shoulder line for the back facing
        'If the shoulder line is not the Distance from Front, Shoulder Length is used
        '5/08/07

        gActiveCAD.SetLayer(-1, 139)
        gActiveCAD.SetColor(-1, colFacingBack)

        BNeckPt.X = gdpBNeckPt.X : BNeckPt.Y = gdpBNeckPt.Y
        BShoulderPt.X = gdpBShldPt.X : BShoulderPt.Y = gdpBShldPt.Y

        Select Case udtStyle.BDarts
            Case 6
                dpP0.X = -(gdBodyWidth - udtSetting.BTorsoDartPosition)
                dpP0.Y = 0
            Case 8
                dpP0.X = -(gdBodyWidth - udtSetting.BTorsoDartPosition)
                dpP0.Y = 0
            Case Else
        End Select

        Select Case udtStyle.FNeckline
            Case 20
                ' A zero leg length is replaced with FacingWidth in the global itself, so the
                ' later Locate call in DrawBackUpperOutsideEdge uses the same distance.
                If (gdBLegLength = 0) Then gdBLegLength = udtSetting.FacingWidth
                Locate(BNeckPt, BShoulderPt, gdBLegLength, BShoulderPt)
                AddLineBP(BNeckPt, BShoulderPt)
            Case Else
                ' A separate facing uses FacingWidth, while a combo facing uses the front shoulder
                ' length gdFShLth so that front and back agree.
                If gbComboFacing = False Then
                    'This allows for combo fronts and backs
                    Locate(BNeckPt, BShoulderPt, udtSetting.FacingWidth, BShoulderPt)
                Else
                    Locate(BNeckPt, BShoulderPt, gdFShLth, BShoulderPt)
                End If
                Call AddLineBP(BShoulderPt, BNeckPt)
        End Select

        'Reset Front Facing Settings
        gActiveCAD.SetLayer(-1, 129)
        gActiveCAD.SetColor(-1, colFacingFront)

    End Sub

    ''' <summary>
    ''' For a combo facing the whole edge is delegated to one of six combo armhole routines.
    ''' Otherwise it sets BShoulderPt, then BShoulderCurve, the end point of the outer edge, then
    ''' draws lines or an arc chosen by BNeckline.
    ''' </summary>
    Friend Sub DrawBackUpperOutsideEdge(ByVal CbNeckPt As Point2d, ByVal BackFinLength As Double)
        'Draws the Facing Back Outside Neckline Edge
        Dim BShoulderCurve, BUpperPt As Point2d
        ' ArmholeType 11, 10 or any other picks the routine family, and the four named styles pick
        ' the BothSides variant. Layer and color go in as arguments, and this branch neither sets
        ' nor resets the active layer.
        If gbComboFacing = True Then
            Select Case udtStyle.ArmholeType
                Case 11
                    Select Case udtStyleText.UStyle
                        Case "Arcs 1", "Rectangles 1", "Asymmetry 1", "Flower Power 1"
                            ComboSheathHalterArmholeFacingBackBothSides(139, colFacingBack)
                        Case Else
                            ComboHalterArmholeFacingBack(139, colFacingBack)
                    End Select
                Case 10
                    Select Case udtStyleText.UStyle
                        Case "Arcs 1", "Rectangles 1", "Asymmetry 1", "Flower Power 1"
                            ComboSheathSquareArmholeFacingBackBothSides(139, colFacingBack)
                        Case Else
                            ComboSheathSquareArmholeFacingBack(139, colFacingBack)
                    End Select
                Case Else
                    Select Case udtStyleText.UStyle
                        Case "Arcs 1", "Rectangles 1", "Asymmetry 1", "Flower Power 1"
                            ComboSheathArmholeFacingBackBothSides(139, colFacingBack)
                        Case Else
                            ComboSheathArmholeFacingBack(139, colFacingBack)
                    End Select
            End Select

        Else
            gActiveCAD.SetLayer(-1, 139)
            'Change:  Back Neck Facings  11/29/2020
            gActiveCAD.SetColor(-1, colFacingBack)

            Select Case udtStyle.FNeckline
                Case 20
                    ' Uses the BNeckPt left by the shoulder step and gdBLegLength, which that step
                    ' sets to FacingWidth when zero.
                    Locate(BNeckPt, BShoulderPt, gdBLegLength, BShoulderPt)
                Case Else
                    ' Other necklines restart from the global shoulder point, so any earlier
                    ' change to BShoulderPt is replaced here.
                    BShoulderPt.X = gdpBShldPt.X : BShoulderPt.Y = gdpBShldPt.Y
                    Locate(gdpBNeckPt, BShoulderPt, udtSetting.FacingWidth, BShoulderPt)
            End Select

            Select Case udtStyle.BNeckline
                Case 26, 33
                    ' Example: BNeckDepth 4 puts BUpperPt 6 right of the center back X. With Cb 17
                    ' and ButtonWidth 0.5, Y = 17 - 0.5 - 1.5 - 2 = 13.
                    BUpperPt.X = CbNeckPt.X + (udtSetting.BNeckDepth + 2)
                    BUpperPt.Y = udtMeas.Cb - 0.5 - (udtSetting.ButtonWidth + 1) - (udtSetting.BNeckDepth / 2)
                Case 22, 27, 34
                    ' These necklines measure from the center back waist point. Only the parameter
                    ' copy of CbNeckPt is moved.
                    CbNeckPt.X = gdpCbWaistPt.X : CbNeckPt.Y = gdpCbWaistPt.Y
                    BShoulderCurve.X = BShoulderPt.X
                    BShoulderCurve.Y = CbNeckPt.Y - udtSetting.FacingWidth
                Case 7, 14, 20, 21, 23, 24, 25, 28, 29, 30, 32, 37, 41, 42, 44, 45
                    CbNeckPt.X = gdpCbWaistPt.X : CbNeckPt.Y = gdpCbWaistPt.Y
                    BShoulderCurve.X = BShoulderPt.X
                    BShoulderCurve.Y = BackFinLength
                Case Else
                    Select Case udtStyle.BClosure
                        Case 0, 1, 2, 100
                            ' Example: CbNeckPt (-10, 16) and FacingWidth 3 give BShoulderCurve
                            ' (-7, 13) for closures 0, 1, 2 and 100. Closures 3, 4 and 6 keep X -7
                            ' and take Y from BackFinLength.
                            BShoulderCurve.X = CbNeckPt.X + udtSetting.FacingWidth
                            BShoulderCurve.Y = CbNeckPt.Y - udtSetting.FacingWidth
                        Case 3, 4, 6
                            BShoulderCurve.X = CbNeckPt.X + udtSetting.FacingWidth
                            BShoulderCurve.Y = BackFinLength
                        Case 5
                    End Select
            End Select

            Select Case udtStyle.BNeckline
                Case 13
                    'Drawn from Shldpt to the end of the finished extension of the neckline (FinLength)
                    dpP0.X = gdpBShldPt.X - 1
                    dpP0.Y = BShoulderCurve.Y
                    Call AddLineBP(gdpBShldPt, dpP0)

                    Select Case udtStyle.BClosure
                        Case 3, 6
                            ' Example: gdBodyWidth 10 and FacingWidth 3 end the line at X -6 for
                            ' closures 3 and 6, leaving room for the extension. Other closures run
                            ' to -10.
                            dpP1.X = -(gdBodyWidth - udtSetting.FacingWidth - 1)
                            dpP1.Y = BShoulderCurve.Y
                        Case Else
                            dpP1.X = -gdBodyWidth
                            dpP1.Y = BShoulderCurve.Y
                    End Select
                    Call AddLineBP(dpP0, dpP1)
                Case 16
                    'Drawn from the Back Armseye Intersection Point (BArmscyeIntPt)
                    dpP0.X = gdpBArmscyeInt.X
                    dpP0.Y = BShoulderCurve.Y
                    Call AddLineBP(gdpBArmscyeInt, dpP0)
                    Select Case udtStyle.BClosure
                        Case 3, 6
                            dpP1.X = -(gdBodyWidth - udtSetting.FacingWidth - 1)
                            dpP1.Y = BShoulderCurve.Y
                        Case Else
                            dpP1.X = -gdBodyWidth
                            dpP1.Y = BShoulderCurve.Y
                    End Select
                    Call AddLineBP(dpP0, dpP1)
                Case 26, 33
                    dpP0.X = BUpperPt.X
                    ' The arc is given BShoulderPt, a point 0.25 above BUpperPt and BUpperPt.
                    ' DrawBackLowerOutsideEdge computes BLowerPt with the same formula, so both
                    ' edges meet there.
                    dpP0.Y = BUpperPt.Y + 0.25
                    AddArcBP(BShoulderPt, dpP0, BUpperPt)
                Case 31
                    ' Neckline 31 runs from the shoulder point to 1 unit left of the back side
                    ' waist X, at the center back waist height.
                    dpP1.X = gdpBSideWaist.X - 1
                    dpP1.Y = gdpCbWaistPt.Y
                    Call AddLineBP(BShoulderPt, dpP1)
                Case 4
                    dpP0.X = CbNeckPt.X + udtSetting.FacingWidth
                    ' The arc's first point is FacingWidth right of center back and 0.5 plus
                    ' FacingWidth below the back neck point. The second point is 0.25 further
                    ' right at the same height.
                    dpP0.Y = gdpBNeckPt.Y - 0.5 - udtSetting.FacingWidth
                    dpP1.X = dpP0.X + 0.25
                    dpP1.Y = dpP0.Y
                    Call AddArcBP(dpP0, dpP1, BShoulderPt)
                Case 10, 11
                    ' Example: gdBodyWidth 10 and FacingWidth 3 end the line at X -7, at the
                    ' closure-based Y.
                    dpP1.X = -gdBodyWidth + udtSetting.FacingWidth
                    dpP1.Y = BShoulderCurve.Y
                    Call AddLineBP(BShoulderPt, dpP1)
                Case 45
                    dpP0.X = BShoulderPt.X
                    dpP0.Y = BShoulderCurve.Y
                    Call AddLineBP(dpP0, BShoulderPt)
                Case 2, 3, 5, 6, 18, 35, 36, 38, 39, 40
                    ' Example: CbNeckPt (-10, 16) and FacingWidth 3 give (-6, 13), one unit wider
                    ' than the plain facing width.
                    dpP0.X = CbNeckPt.X + udtSetting.FacingWidth + 1
                    dpP0.Y = CbNeckPt.Y - udtSetting.FacingWidth
                    Call AddLineBP(dpP0, BShoulderPt)
                Case 7, 14, 20, 21, 22, 23, 24, 25, 27, 28, 29, 30, 32, 34, 37, 41, 42, 44
                    'Drawn to the end of the finished extension of the facing (FacingExtension)
                    AddLineBP(BShoulderCurve, BShoulderPt)
                Case 1, 17, 43
                    Select Case udtStyle.BDarts
                        Case 8
                            ' With dart code 8, the arc's first point comes from Locate given
                            ' gdpCbNeck, gdpRightBackDt and FacingWidth. Its second point is 0.5
                            ' right and 0.1 down from it.
                            Locate(gdpCbNeck, gdpRightBackDt, udtSetting.FacingWidth, dpP0)
                            dpP1.X = dpP0.X + 0.5
                            dpP1.Y = dpP0.Y - 0.1
                            AddArcBP(dpP0, dpP1, BShoulderPt)
                        Case Else
                            Select Case udtStyle.BClosure
                                Case 3, 4, 6
                                    ' Closures 3, 4 and 6 start the arc FacingWidth right of
                                    ' center back, leaving room for the extension. Other closures
                                    ' start it at the center back X.
                                    dpP0.X = CbNeckPt.X + udtSetting.FacingWidth
                                    dpP0.Y = CbNeckPt.Y - udtSetting.FacingWidth
                                    dpP1.X = dpP0.X + 0.25
                                    dpP1.Y = CbNeckPt.Y - udtSetting.FacingWidth
                                    AddArcBP(dpP0, dpP1, BShoulderPt)
                                Case Else
                                    dpP0.X = CbNeckPt.X
                                    dpP0.Y = CbNeckPt.Y - udtSetting.FacingWidth
                                    dpP1.X = dpP0.X + 0.25
                                    dpP1.Y = CbNeckPt.Y - udtSetting.FacingWidth
                                    AddArcBP(dpP0, dpP1, BShoulderPt)
                            End Select
                    End Select
            End Select

            'Reset Front Facing Settings
            gActiveCAD.SetLayer(-1, 129)
            gActiveCAD.SetColor(-1, colFacingFront)
        End If
    End Sub

    ''' <summary>
    ''' Places LowerCurve on the center back X at the facing's lower level, then draws level lines,
    ''' and for some closures vertical ones, from it toward the shoulder side or past center back by
    ''' BExtension.
    ''' </summary>
    Friend Sub DrawBackLowerOutsideEdge(ByVal CbNeckPt As Point2d, ByVal BackFinLength As Double)
        'Draws a guideline for drawing the Back Outside Lower Neckline Edge
        Dim LowerCurve, BLowerPt As Point2d

        'Back Facing Layer Color Setting
        gActiveCAD.SetLayer(-1, 139)
        'Change: Back Neck Facing 11/29/2020
        gActiveCAD.SetColor(-1, colFacingBack)

        Select Case udtStyle.BNeckline
            ' Neckline 26 takes BackFinLength for every closure, while 22, 27, 33 and 34 choose
            ' their level by closure. BLowerPt repeats the upper edge's BUpperPt formula so the
            ' edges join.
            Case 26
                CbNeckPt.X = gdpCbWaistPt.X : CbNeckPt.Y = gdpCbWaistPt.Y
                LowerCurve.X = CbNeckPt.X
                LowerCurve.Y = BackFinLength
                BLowerPt.X = CbNeckPt.X + (udtSetting.BNeckDepth + 2)
                BLowerPt.Y = udtMeas.Cb - 0.5 - (udtSetting.ButtonWidth + 1) - (udtSetting.BNeckDepth / 2)
            Case 22, 27, 33, 34
                CbNeckPt.X = gdpCbWaistPt.X : CbNeckPt.Y = gdpCbWaistPt.Y
                LowerCurve.X = CbNeckPt.X
                Select Case udtStyle.BClosure
                    Case 0, 1, 2, 100
                        LowerCurve.Y = CbNeckPt.Y - udtSetting.FacingWidth
                    Case 3, 4, 6
                        LowerCurve.Y = BackFinLength
                    Case 5

                End Select
                BLowerPt.X = CbNeckPt.X + (udtSetting.BNeckDepth + 2)
                BLowerPt.Y = udtMeas.Cb - 0.5 - (udtSetting.ButtonWidth + 1) - (udtSetting.BNeckDepth / 2)
            ' Necklines 30 and 31 keep the passed neck point's X instead of switching to the waist
            ' point.
            Case 30, 31
                LowerCurve.X = CbNeckPt.X
                LowerCurve.Y = BackFinLength
            Case 20, 21, 24
                CbNeckPt.X = gdpCbWaistPt.X : CbNeckPt.Y = gdpCbWaistPt.Y
                LowerCurve.X = CbNeckPt.X
                LowerCurve.Y = BackFinLength
            Case 7, 14, 23, 25, 28, 29, 32, 37, 41, 42, 44, 45
                CbNeckPt.X = gdpCbWaistPt.X : CbNeckPt.Y = gdpCbWaistPt.Y
                LowerCurve.X = CbNeckPt.X
                LowerCurve.Y = BackFinLength
            Case Else
                Select Case udtStyle.BClosure
                    Case 0, 1, 2, 100
                        'Change Back Neck Facing Close.cAHEL.002 3/29/2023
                        LowerCurve.X = CbNeckPt.X
                        LowerCurve.Y = CbNeckPt.Y - udtSetting.FacingWidth
                    Case 3, 4, 6
                        LowerCurve.X = CbNeckPt.X
                        LowerCurve.Y = BackFinLength
                    Case 5
                End Select
        End Select

        ' Closure 100 is grouped with 0, 1 and 2 elsewhere, but here it falls to Case Else, which
        ' also draws vertical lines and the BExtension lines.
        Select Case udtStyle.BClosure
            Case 0, 1, 2
                Select Case udtStyle.BNeckline
                    Case 2, 3, 5, 6, 18, 35, 36, 38, 39, 40
                        ' Example: CbNeckPt.X -10 and FacingWidth 3 run the level line from -10 to
                        ' -6.
                        dpP1.X = CbNeckPt.X + udtSetting.FacingWidth + 1
                        dpP1.Y = LowerCurve.Y
                        AddLineBP(LowerCurve, dpP1)
                    Case 29
                        dpP0.X = BShoulderPt.X
                        dpP0.Y = LowerCurve.Y
                        dpP1.X = CbNeckPt.X
                        dpP1.Y = LowerCurve.Y
                        AddLineBP(dpP0, dpP1)
                    Case 31
                        dpP0.X = gdpBSideWaist.X - 1
                        dpP0.Y = gdpCbWaistPt.Y
                        dpP1.X = dpP0.X
                        dpP1.Y = LowerCurve.Y
                        AddLineBP(dpP0, dpP1)
                        AddLineBP(LowerCurve, dpP1)
                    Case 26, 33
                        ' Drops straight down from the point where the upper arc ended, then runs
                        ' across to center back.
                        dpP0.X = BLowerPt.X
                        dpP0.Y = LowerCurve.Y
                        AddLineBP(BLowerPt, dpP0)
                        AddLineBP(LowerCurve, dpP0)
                    Case 7, 14, 20, 21, 22, 23, 24, 25, 27, 28, 30, 32, 34, 37, 41, 42, 44, 45
                        dpP1.X = BShoulderPt.X
                        dpP1.Y = LowerCurve.Y
                        AddLineBP(LowerCurve, dpP1)
                    Case 4, 10, 11
                        dpP1.X = CbNeckPt.X + udtSetting.FacingWidth
                        dpP1.Y = LowerCurve.Y
                        AddLineBP(LowerCurve, dpP1)
                End Select
            Case Else
                Select Case udtStyle.BNeckline
                    Case 31
                        dpP0.X = gdpBSideWaist.X - 1
                        dpP0.Y = gdpCbWaistPt.Y
                        dpP1.X = gdpBSideWaist.X - 1
                        dpP1.Y = LowerCurve.Y
                        AddLineBP(dpP0, dpP1)
                        dpP1.X = gdpBSideWaist.X - 1
                        dpP1.Y = LowerCurve.Y
                        AddLineBP(LowerCurve, dpP1)
                    Case 26, 33
                        dpP0.X = BLowerPt.X
                        dpP0.Y = LowerCurve.Y
                        AddLineBP(BLowerPt, dpP0)
                        AddLineBP(LowerCurve, dpP0)
                    Case 7, 14, 24, 25, 27, 29, 32, 37, 41, 42, 44
                        dpP0.X = BShoulderPt.X
                        dpP0.Y = LowerCurve.Y
                        AddLineBP(dpP0, LowerCurve)

                    Case 22, 34
                        dpP0.X = BShoulderPt.X
                        dpP0.Y = CbNeckPt.Y - udtSetting.FacingWidth
                        dpP1.X = BShoulderPt.X
                        dpP1.Y = LowerCurve.Y
                        AddLineBP(dpP0, dpP1)
                        dpP0.X = BShoulderPt.X
                        dpP0.Y = LowerCurve.Y
                        AddLineBP(dpP0, LowerCurve)
                    Case 1, 4, 10, 11, 17, 43
                        ' Closure 3 with hem shape 7 or 9 draws nothing here, because
                        ' BackNecklineFacings draws a V hem guide for that case.
                        If udtStyle.BClosure = 3 And (udtStyle.HemShape = 7 Or udtStyle.HemShape = 9) Then
                        Else
                            ' Example: CbNeckPt (-10, 16), FacingWidth 3 and BExtension 1 draw a
                            ' vertical at X -7 from Y 13 down to the lower level. A level line
                            ' then runs from -7 to -11.
                            dpP0.X = CbNeckPt.X + udtSetting.FacingWidth
                            dpP0.Y = CbNeckPt.Y - udtSetting.FacingWidth
                            dpP1.X = CbNeckPt.X + udtSetting.FacingWidth
                            dpP1.Y = LowerCurve.Y
                            AddLineBP(dpP0, dpP1)
                            dpP0.X = CbNeckPt.X + udtSetting.FacingWidth
                            dpP0.Y = LowerCurve.Y
                            dpP1.X = CbNeckPt.X - BExtension
                            dpP1.Y = LowerCurve.Y
                            AddLineBP(dpP0, dpP1)
                        End If
                    Case Else
                        ' Same two lines as above, with the vertical 1 unit further right, at
                        ' FacingWidth plus 1.
                        dpP0.X = CbNeckPt.X + udtSetting.FacingWidth + 1
                        dpP0.Y = CbNeckPt.Y - udtSetting.FacingWidth
                        dpP1.X = CbNeckPt.X + udtSetting.FacingWidth + 1
                        dpP1.Y = LowerCurve.Y
                        AddLineBP(dpP0, dpP1)
                        dpP0.X = CbNeckPt.X + udtSetting.FacingWidth + 1
                        dpP0.Y = LowerCurve.Y
                        dpP1.X = CbNeckPt.X - BExtension
                        dpP1.Y = LowerCurve.Y
                        AddLineBP(dpP0, dpP1)
                End Select
        End Select

        'Reset Front Facing Settings
        gActiveCAD.SetLayer(-1, 129)
        gActiveCAD.SetColor(-1, colFacingFront)
    End Sub

    ''' <summary>
    ''' Finds the center back neck point and the facing's center back end, FacingNeck, by neckline
    ''' and closure, then draws the closure's center back lines and the piece label.
    ''' </summary>
    Friend Sub DrawCenterBackFacing(ByVal BackFinLength As Double, ByVal BExtension As Double)
        'Drawn to the end of the finished extension of the neckline (FinLength)

        Dim CbNeckPt, FacingNeck As Point2d
        'Back Facing Layer Color Setting
        gActiveCAD.SetLayer(-1, 139)
        'Change:  Back Neck Facings  11/29/2020
        gActiveCAD.SetColor(-1, colFacingBack)

        ' Looked up afresh into a local, so this routine ignores the module field of the same
        ' name.
        GetCbNeckPoint(CbNeckPt)
        'This condition allows for the Midriff Style by eliminating the Center Lines
        Select Case udtStyle.BNeckline
            ' Neckline 30 returns before any center back line, label or layer reset is drawn, so
            ' the active layer stays 139.
            Case 30
                Exit Sub
            Case 7, 14, 20, 21, 23, 24, 25, 26, 28, 29, 31, 32, 37, 41, 42, 44, 45

                CbNeckPt.X = gdpCbWaistPt.X : CbNeckPt.Y = gdpCbWaistPt.Y
                FacingNeck.X = CbNeckPt.X
                FacingNeck.Y = BackFinLength
            Case 22, 27, 33, 34
                CbNeckPt.X = gdpCbWaistPt.X : CbNeckPt.Y = gdpCbWaistPt.Y
                Select Case udtStyle.BClosure
                    Case 0, 1, 2, 100
                        FacingNeck.X = CbNeckPt.X
                        FacingNeck.Y = CbNeckPt.Y - udtSetting.FacingWidth
                    Case 3, 4, 6
                        FacingNeck.X = CbNeckPt.X
                        FacingNeck.Y = BackFinLength
                    Case 5

                End Select

            Case Else
                Select Case udtStyle.BClosure
                    Case 0, 1, 2, 100
                        FacingNeck.X = CbNeckPt.X
                        FacingNeck.Y = CbNeckPt.Y - udtSetting.FacingWidth
                    Case 3, 4, 6
                        FacingNeck.X = CbNeckPt.X
                        FacingNeck.Y = BackFinLength
                    Case 5
                End Select
        End Select

        Dim dpBNeck As Point2d
        dpBNeck.X = gdpBNeckPt.X
        dpBNeck.Y = gdpBNeckPt.Y

        'This was done to extend center back lines for back selvage 05-27-2017
        Select Case udtStyle.NeckFinish
            Case 100
                ' Example: CbNeckPt.Y 16 and FacingWidth 3 move FacingNeck.Y from 13 to 7, six
                ' units lower.
                FacingNeck.Y = CbNeckPt.Y - udtSetting.FacingWidth - 6
            Case Else
        End Select

        'Select Draw Center Back Line Closure Choice from above section
        Select Case udtStyle.BNeckline
            Case 28
                ' Neckline 28 gets center back lines only for ULength 0 or 4.
                Select Case udtStyle.ULength
                    Case 0, 4
                        Select Case udtStyle.BClosure
                            Case 0
                                DrawBackNoClosure(BExtension, CbNeckPt, FacingNeck)
                            Case 1, 2, 6, 100
                                DrawBackZipperClosure(BExtension, CbNeckPt, FacingNeck)
                            Case 4
                                DrawBackOverlapClosure(BExtension, CbNeckPt, FacingNeck)
                            Case 3
                                DrawBackPlacketClosure(BExtension, CbNeckPt, FacingNeck)
                            Case 5
                        End Select
                    Case Else
                End Select
            Case Else
                ' Closure 0 draws no closure, 1, 2, 6 and 100 a zipper, 4 an overlap and 3 a
                ' placket. Closure 5 and any other code draw no center back line.
                Select Case udtStyle.BClosure
                    Case 0
                        DrawBackNoClosure(BExtension, CbNeckPt, FacingNeck)
                    Case 1, 2, 6, 100
                        DrawBackZipperClosure(BExtension, CbNeckPt, FacingNeck)
                    Case 4
                        DrawBackOverlapClosure(BExtension, CbNeckPt, FacingNeck)
                    Case 3
                        DrawBackPlacketClosure(BExtension, CbNeckPt, FacingNeck)
                    Case 5
                End Select
        End Select

        ' Label position: neckline 28 puts it 1 right and 1 above the neck point. Neckline 29 puts
        ' it 0.25 right of the back neck X. Others put it 1 right and a quarter of the facing
        ' width below, e.g. 0.75 for width 3.
        Select Case udtStyle.BNeckline
            Case 28
                dpP0.X = CbNeckPt.X + 1
                dpP0.Y = CbNeckPt.Y + 1
            Case 29
                dpP0.X = dpBNeck.X + 0.25
                dpP0.Y = CbNeckPt.Y + 1
            Case Else
                dpP0.X = CbNeckPt.X + 1
                dpP0.Y = CbNeckPt.Y - udtSetting.FacingWidth / 4
        End Select

        ' The piece name is set just before DrawText is called with the label point and layer 139.
        gsPieceName = "Neck Facing Back"
        DrawText(dpP0, 139)

        'Reset Front Facing Settings
        gActiveCAD.SetLayer(-1, 129)
        gActiveCAD.SetColor(-1, colFacingFront)
    End Sub

End Module
