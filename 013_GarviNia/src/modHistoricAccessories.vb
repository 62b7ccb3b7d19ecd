''' <summary>
''' Draws flat outline templates for historic headwear into the active CAD drawing, sized from
''' udtAccess.Length and udtAccess.Width: a half-oval scarf or veil, a rectangular wimple or gorget,
''' and curved fillet and barbette bands. Each routine first sets the layer and colour, then sets
''' gsPieceName before calling DrawText. Each routine except HalfCircleTemplate calls AddSeams when
''' udtSetting.SeamAll is positive. The module-level points are shared scratch values that every
''' routine overwrites before use.
''' </summary>
Module modHistoricAccessories

    ''' <summary>
    ''' Scratch point reused for line ends, arc points and label positions, so its value after one
    ''' call means nothing to the next.
    ''' </summary>
    Dim dpP0 As Point2d
    Dim dpP1 As Point2d
    Dim dpP2 As Point2d
    Dim dLength As Double
    Dim dWidth As Double
    ''' <summary>
    ''' Set only by HalfCircleTemplate; it chooses whether the straight edge is drawn as a cut line
    ''' or marked as a fold.
    ''' </summary>
    Dim bCutOnFold As Boolean

    Friend Sub HalfCircleTemplate()

        gActiveCAD.SetLayer(CmOBJ_CurrentDrawing, Layers.UBack)
        gActiveCAD.SetColor(CmOBJ_CurrentDrawing, colUFront)

        ' Reset on every call so an earlier OvalVeil run cannot leave the fold flag set; an
        ' unknown style keeps whatever gsPieceName held before.
        bCutOnFold = False
        Select Case udtStyleText.UStyle
            Case "Scarf"
                gsPieceName = "Scarf"
            Case "OvalVeil"
                bCutOnFold = True
                gsPieceName = "Veil"
            Case Else
        End Select

        dLength = udtAccess.Length
        dWidth = udtAccess.Width

        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = dLength
        dpP1.Y = 0

        ' False draws the straight edge from (0,0) to (Length,0) as a cut line; True marks it as a
        ' fold and puts the text 0.25 below its midpoint.
        Select Case bCutOnFold
            Case False
                Call AddLineBP(dpP0, dpP1)
            Case True
                DrawMarkings(dpP0, dpP1)
                dpP0.X = dLength / 2
                dpP0.Y = -0.25
                Call AddTextBP(dpP0, "Place on Fold")
                If udtSetting.SeamAll > 0 Then
                End If

            Case Else
        End Select

        ' The two arcs run from each end of the straight edge to the bottom point (Length/2,
        ' -Width), each through a point 0.25 to its side; with Length 40 and Width 20 the right
        ' arc uses (40,0), (20.25,-20) and (20,-20).
        dpP0.X = dLength
        dpP0.Y = 0
        dpP1.X = dLength / 2 + 0.25
        dpP1.Y = -dWidth
        dpP2.X = dLength / 2
        dpP2.Y = -dWidth
        Call AddArcBP(dpP0, dpP1, dpP2)

        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = dLength / 2 - 0.25
        dpP1.Y = -dWidth
        dpP2.X = dLength / 2
        dpP2.Y = -dWidth
        Call AddArcBP(dpP0, dpP1, dpP2)
        dpP0.X = dLength / 2
        dpP0.Y = -dWidth / 2
        Call DrawText(dpP0, Layers.UBack)

    End Sub
    Friend Sub Wimple()

        gActiveCAD.SetLayer(CmOBJ_CurrentDrawing, Layers.UBack)
        gActiveCAD.SetColor(CmOBJ_CurrentDrawing, colUFront)

        Select Case udtStyleText.UStyle
            Case "Wimple"
                gsPieceName = "Wimple"
            Case "Gorget"
                gsPieceName = "Gorget"
            Case Else
        End Select

        ' These locals hide the module fields, so Wimple leaves the module's dLength and dWidth
        ' unchanged.
        Dim dLength As Double = udtAccess.Length
        Dim dWidth As Double = udtAccess.Width

        ' Four lines close a rectangle Width wide and Length tall, with its lower left corner at
        ' the origin.
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = dLength
        Call AddLineBP(dpP0, dpP1)

        dpP0.X = 0
        dpP0.Y = dLength
        dpP1.X = dWidth
        dpP1.Y = dLength
        Call AddLineBP(dpP0, dpP1)

        dpP0.X = dWidth
        dpP0.Y = dLength
        dpP1.X = dWidth
        dpP1.Y = 0
        Call AddLineBP(dpP0, dpP1)

        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = dWidth
        dpP1.Y = 0
        Call AddLineBP(dpP0, dpP1)

        ' The bias grainline is inset 4 from top and bottom and the straight grainline 1; with
        ' Length 30 the bias line runs from y 26 to y 4.
        dpP0.X = dWidth / 2
        dpP0.Y = dLength - 4
        dpP1.X = dWidth / 2
        dpP1.Y = 4
        Call DrawBiasGrainline(dpP0, dpP1, gd45Angle)

        dpP0.X = dWidth / 2
        dpP0.Y = dLength - 1
        dpP1.X = dWidth / 2
        dpP1.Y = 1
        Call DrawGrainline(dpP0, dpP1)

        dpP0.X = dWidth / 2
        dpP0.Y = dLength / 3
        Call DrawText(dpP0, Layers.UBack)

        If udtSetting.SeamAll > 0 Then Call AddSeams(Layers.UBack, colUFront, True)

    End Sub
    Friend Sub Fillet()

        gActiveCAD.SetLayer(CmOBJ_CurrentDrawing, Layers.Lining)
        gActiveCAD.SetColor(CmOBJ_CurrentDrawing, colUBack)

        Dim dp1SS As Point2d
        Dim dpCenter As Point2d
        Dim dp2SWidth As Point2d

        ' With Length 10 and Width 3, dp1SS starts at (-10,13) and dp2SWidth is (0,-3);
        ' LocatePtArc then overwrites dp1SS using Length.
        dpCenter.X = 0
        dpCenter.Y = 0
        dp2SWidth.X = 0
        dp2SWidth.Y = -udtAccess.Width
        dp1SS.X = -udtAccess.Length
        dp1SS.Y = (udtAccess.Length + udtAccess.Width)

        ' The 0.25 offset gives the first arc a middle point just left of the fold line at the
        ' centre.
        dpP0.X = -0.25 'offset from 0
        dpP0.Y = 0
        Call LocatePtArc(dpCenter, dpP0, dp1SS, udtAccess.Length, dp1SS)
        Call AddArcBP(dp1SS, dpP0, dpCenter)

        Dim dp1S As Point2d, dp2S As Point2d
        Call LocatePtArc(dp1SS, dpP0, dpCenter, 0.25, dp2S)
        ' dp2S is turned by -gdRAngle before Locate places dp1S at distance Width from dp1SS, so
        ' the end line is Width long.
        Call LinePt(dp1SS, dp2S, 0.25, -gdRAngle, dp2S)
        Call Locate(dp1SS, dp2S, udtAccess.Width, dp1S)
        Call AddLineBP(dp1SS, dp1S)
        dpP0.X = -0.25
        dpP0.Y = dp2SWidth.Y
        Call AddArcBP(dp2SWidth, dpP0, dp1S)

        ' Marks the fold between the centre and (0,-Width).
        Call DrawMarkings(dpCenter, dp2SWidth)

        dpP0.X = -4
        dpP0.Y = (dpCenter.Y - 1)
        gsPieceName = "Fillet"
        Call DrawText(dpP0, Layers.Lining)

        ' Each fold mark is extended by SeamAll past its end; with SeamAll 0.5 and Width 3 the
        ' marks reach y 0.5 and y -3.5, and the fold text sits at (-0.25,-1.5).
        If udtSetting.SeamAll > 0 Then
            dpP0.X = dpCenter.X
            dpP0.Y = dpCenter.Y + udtSetting.SeamAll
            Call DrawMarkings(dpCenter, dpP0)
            dpP0.X = dp2SWidth.X
            dpP0.Y = dp2SWidth.Y - udtSetting.SeamAll
            Call DrawMarkings(dp2SWidth, dpP0)
            dpP0.X = -0.25
            dpP0.Y = dpCenter.Y - udtAccess.Width / 2
            Call DrawPlaceOnFoldText(dpP0, gdRAngle)
            Call AddSeams(Layers.Lining, colUBack, True)
        End If

    End Sub
    Friend Sub Barbette()

        gActiveCAD.SetLayer(CmOBJ_CurrentDrawing, Layers.UBack)
        gActiveCAD.SetColor(CmOBJ_CurrentDrawing, colUFront)

        Dim dp1SS As Point2d
        Dim dpCenter As Point2d
        Dim dp2SWidth As Point2d

        dpCenter.X = 0
        dpCenter.Y = 0
        dp2SWidth.X = 0
        dp2SWidth.Y = -udtAccess.Width
        ' Built like Fillet but drawn on the UBack layer; with Length 20 the start point is
        ' (-13,20).
        dp1SS.X = -(udtAccess.Length * 0.65)
        dp1SS.Y = (udtAccess.Length)

        dpP0.X = -0.25 'offset
        dpP0.Y = 0
        Call LocatePtArc(dpCenter, dpP0, dp1SS, udtAccess.Length, dp1SS)
        Call AddArcBP(dp1SS, dpP0, dpCenter)

        Dim dp1S As Point2d, dp2S As Point2d
        Call LocatePtArc(dp1SS, dpP0, dpCenter, 0.25, dp2S)
        Call LinePt(dp1SS, dp2S, 0.25, -gdRAngle, dp2S)
        ' The end line here is twice Width, while the second arc still ends at (0,-Width).
        Call Locate(dp1SS, dp2S, udtAccess.Width * 2, dp1S)
        Call AddLineBP(dp1SS, dp1S)
        dpP0.X = -0.25
        dpP0.Y = dp2SWidth.Y
        Call AddArcBP(dp2SWidth, dpP0, dp1S)

        Call DrawMarkings(dpCenter, dp2SWidth)

        dpP0.X = -4
        dpP0.Y = (dpCenter.Y - 1)
        gsPieceName = "Barbette"
        Call DrawText(dpP0, Layers.UBack)

        If udtSetting.SeamAll > 0 Then
            dpP0.X = dpCenter.X
            dpP0.Y = dpCenter.Y + udtSetting.SeamAll
            Call DrawMarkings(dpCenter, dpP0)
            dpP0.X = dp2SWidth.X
            dpP0.Y = dp2SWidth.Y - udtSetting.SeamAll
            Call DrawMarkings(dp2SWidth, dpP0)
            dpP0.X = -0.25
            dpP0.Y = dpCenter.Y - udtAccess.Width / 2
            Call DrawPlaceOnFoldText(dpP0, gdRAngle)
            Call AddSeams(Layers.UBack, colUFront, True)

        End If

    End Sub
End Module
