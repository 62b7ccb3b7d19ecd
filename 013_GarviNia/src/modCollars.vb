' Drafts flat collar pattern pieces into the active CAD drawing: binding band, convertible, shirt,
' dress shirt, collar stand and mandarin collar. Each routine sets a collar layer and color, then
' builds points in one frame where x runs from center back along the neck edge and y runs up the
' collar height. It draws edges, arcs and markings, optionally adds seams, and labels the piece
' through DrawText. The module-level points and lengths are shared scratch state that each routine
' overwrites. dStyleLineLength is written only by CollarStand and is read by the convertible,
' shirt and dress shirt collars, so those see whatever CollarStand last stored, or zero if it has
' not run.
Partial Module modCollars

    ''' <summary>
    ''' Scratch points reused by every routine; each one is reassigned before use, so no value
    ''' carries meaning between calls.
    ''' </summary>
    Dim dpP0, dpP1, dpP2 As Point2d
    Private dExtension, StandWidth, BackNeck As Double
    Private CbStylePt, CbNeckPt, CfNeckPt, CfStylePt, ShldNeckPt, ShldStylePt As Point2d
    ''' <summary>
    ''' dStyleLineLength holds the length of the collar stand's top style line, so a collar drafted
    ''' afterwards can match its neck edge to it.
    ''' </summary>
    Private Depth, Ff, Cb, Fb, dStyleLineLength, LegLength, dAngle As Double
    Dim P0, P1, P2, P3, P4, P5 As Point2d
    ''' <summary>
    ''' FExtension is how far the front edge runs past CF for the closure; each routine recomputes
    ''' it, and BExtension is only filled by GetExtensions.
    ''' </summary>
    Private FAngle, BAngle, OverlapAngle, YOffset, FExtension, BExtension As Double
    Private bReturnVal As Boolean

    Friend Sub BindingCollar()

        'Set current layer to B-Collar 
        gActiveCAD.SetLayer(-1, 116)
        gActiveCAD.SetColor(-1, colUCollar)

        'Get extension of CF 
        modNecklineCalculations.GetExtensions(FExtension, BExtension)

        Dim dLength, dHeight As Double

        'Calculate collar band length depending on closure type 
        Select Case udtStyleText.UStyle
            Case "Kaftan One Shoulder", "Sari Blouse One Shoulder"
                ' One-shoulder styles take the bare neck length with no closure extension.
                dLength = gdFNeckLength + gdBNeckLength
            Case Else
                ' With closures on both sides the band is one run plus extensions less 1, e.g.
                ' front 8, back 9, extensions 0.5 each gives 17. Otherwise the length is doubled,
                ' e.g. (8+9+1)*2-1 = 35.
                If udtStyle.UClosure > 0 And udtStyle.BClosure > 0 Then
                    'Collar opens at both sides 
                    dLength = gdFNeckLength + gdBNeckLength + FExtension + BExtension - 1
                Else
                    'Collar meets at CF 
                    dLength = (gdFNeckLength + gdBNeckLength + (FExtension + BExtension)) * 2 - 1
                End If
        End Select
        'Collar band width 
        dHeight = udtSetting.CollarWidth

        'Draw collar band 
        dpP0.X = 0 : dpP0.Y = 0
        dpP1.X = 0 : dpP1.Y = dHeight
        AddLineBP(dpP0, dpP1)
        ' Last puts the handle of the just-drawn left edge into glEHandle0, so only that edge is
        ' passed to SetDoNotCopyXData.
        bReturnVal = gActiveCAD.Last(glEHandle0)
        If bReturnVal = True Then
            SetDoNotCopyXData(glEHandle0)
        End If


        ' The top, bottom and right edges close the dLength by CollarWidth rectangle.
        dpP0.X = 0 : dpP0.Y = dHeight
        dpP1.X = dLength : dpP1.Y = dHeight
        AddLineBP(dpP0, dpP1)
        dpP0.X = 0 : dpP0.Y = 0
        dpP1.X = dLength : dpP1.Y = 0
        AddLineBP(dpP0, dpP1)
        dpP0.X = dLength : dpP0.Y = 0
        dpP1.X = dLength : dpP1.Y = dHeight
        AddLineBP(dpP0, dpP1)

        'Draw CF line 
        dpP0.X = 0 : dpP0.Y = dHeight / 2
        ' The CF marking runs the full length at half the band height.
        dpP1.X = dLength : dpP1.Y = dHeight / 2
        DrawMarkings(dpP0, dpP1)

        'Draw BL 
        dpP0.X = gdBNeckLength : dpP0.Y = 0
        dpP1.X = gdBNeckLength : dpP1.Y = dHeight
        ' A bias grainline is drawn at x equal to the back neck length, at the negative of
        ' gd45Angle.
        DrawBiasGrainline(dpP0, dpP1, -gd45Angle)

        'Add Seams 
        If udtSetting.SeamAll > 0 Then
            AddSeams(116, colUCollar, True)
        End If

        'Add text 
        dpP0.X = gdBNeckLength + 1 : dpP0.Y = udtSetting.CollarWidth - 0.5
        ' Piece name and body-side XData must be set before DrawText reads them; this band always
        ' sets 209.
        gsPieceName = udtStyleText.CollarStyle & " Collar"
        giBodySideXData = 209
        DrawText(dpP0, 116)

    End Sub

    Friend Sub ConvertibleCollar()

        'Set current layer to B-Collar 
        gActiveCAD.SetLayer(-1, 116)
        gActiveCAD.SetColor(-1, colUCollar)

        'Get extension of CF 
        Select Case udtStyle.UClosure
            ' Closure 8 takes its extension from GetExtensions. Closure 7 uses half the button
            ' width plus 0.25 below 0.75 or 0.5 otherwise, e.g. width 1.0 gives 1.0. Any other
            ' closure gets none.
            Case 8
                'Get extension of CF 
                modNecklineCalculations.GetExtensions(FExtension, BExtension)
            Case 7
                If udtSetting.ButtonWidth < 0.75 Then
                    dExtension = 0.25
                End If
                If udtSetting.ButtonWidth >= 0.75 Then
                    dExtension = 0.5
                End If
                FExtension = udtSetting.ButtonWidth / 2 + dExtension
            Case Else
                FExtension = 0
        End Select

        'Modified March 05, 2004 
        If udtStyle.CollarBand = True Then
            ' A collar band cancels any extension, so the collar ends at CF.
            FExtension = 0
        End If

        Dim LENGTH As Double
        Select Case udtStyle.FNeckline
            ' Neckline codes 3, 16 and 29 use half the front neck length, e.g. back 3 and front 4
            ' give 5 instead of 7.
            Case 3, 16, 29
                LENGTH = gdBNeckLength + gdFNeckLength / 2
            Case Else
                LENGTH = gdBNeckLength + gdFNeckLength
        End Select

        'Draw Shirt outline 
        DrawCollarCB(udtSetting.CollarWidth)

        'Draw center back 
        ShldNeckPt.X = gdBNeckLength
        ShldNeckPt.Y = 0

        'Draw G-Line 
        dpP0.X = 0
        dpP0.Y = 0
        ' The straight neck edge runs from CB at the origin to the shoulder point.
        AddLineBP(dpP0, ShldNeckPt)

        'Draw CF 
        CfNeckPt.X = LENGTH
        ' CF sits 0.5 above the baseline; p is the extended front end at the same height.
        CfNeckPt.Y = 0.5

        Dim p As Point2d
        p.X = LENGTH + FExtension
        p.Y = 0.5

        'Modified March 05, 2004, CollarBand revision 
        dpP1.X = gdBNeckLength + 0.25
        dpP1.Y = 0
        ' With a band and a stored style length, p is recomputed by LocatePtArc on the
        ' shoulder–dpP1–p arc using dStyleLineLength, so the neck edge matches the stand.
        If udtStyle.CollarBand = True And dStyleLineLength > 0 Then
            LocatePtArc(ShldNeckPt, dpP1, p, dStyleLineLength, p)
        End If
        AddArcBP(ShldNeckPt, dpP1, p)

        If FExtension > 0 Then
            ' When extended, CfNeckPt is re-placed at the front neck length on the arc, so the
            ' diamond marks true CF rather than the extended end.
            LocatePtArc(ShldNeckPt, dpP1, p, LENGTH - gdBNeckLength, CfNeckPt)
        End If

        'Draw GP 
        dpP0.X = 0 : dpP0.Y = 0
        Locate(CfNeckPt, dpP0, udtSetting.SeamAll, P0)

        'Draw Stand 
        dpP1.X = LENGTH + udtSetting.CollarSpread / 2
        ' Collar tip: x is LENGTH plus half the spread, y is the width plus half the point, e.g.
        ' 7, 2, 3, 1 gives (8, 3.5).
        dpP1.Y = udtSetting.CollarWidth + udtSetting.CollarPoint / 2
        AddLineBP(p, dpP1)

        Select Case udtStyle.CollarStyleLine
            Case 1
                dpP0.X = gdBNeckLength : dpP0.Y = udtSetting.CollarWidth
                dpP1.X = 0 : dpP1.Y = udtSetting.CollarWidth
                AddLineBP(dpP0, dpP1)
                dpP0.X = LENGTH + udtSetting.CollarSpread / 2 : dpP0.Y = udtSetting.CollarWidth + udtSetting.CollarPoint / 2
                dpP1.X = gdBNeckLength : dpP1.Y = udtSetting.CollarWidth
                AddLineBP(dpP0, dpP1)
            Case 2
                dpP0.X = gdBNeckLength : dpP0.Y = udtSetting.CollarWidth
                dpP1.X = 0 : dpP1.Y = udtSetting.CollarWidth
                AddLineBP(dpP0, dpP1)
                dpP0.X = LENGTH + udtSetting.CollarSpread / 2 : dpP0.Y = udtSetting.CollarWidth + udtSetting.CollarPoint / 2
                dpP1.X = gdBNeckLength + 0.25 : dpP1.Y = udtSetting.CollarWidth
                dpP2.X = gdBNeckLength : dpP2.Y = udtSetting.CollarWidth
                AddArcBP(dpP0, dpP1, dpP2)
            Case 3
                dpP0.X = LENGTH + udtSetting.CollarSpread / 2 : dpP0.Y = udtSetting.CollarWidth + udtSetting.CollarPoint / 2
                dpP1.X = 0.25 : dpP1.Y = udtSetting.CollarWidth
                dpP2.X = 0 : dpP2.Y = udtSetting.CollarWidth
                LegLength = LENGTHOFARC(dpP0, dpP1, dpP2)
                LocatePtArc(dpP2, dpP1, dpP0, LegLength / 3, P0)
                LocatePtArc(dpP2, dpP1, dpP0, (LegLength / 3) * 2, P1)

                'Offsetting 
                dpP0.X = 0 : dpP0.Y = udtSetting.CollarWidth
                dpP1.X = 0.25 : dpP1.Y = udtSetting.CollarWidth + 0.25
                dpP2.X = P0.X : dpP2.Y = P0.Y - 0.25
                AddArcBP(dpP0, dpP1, dpP2)

                dpP0.X = P0.X : dpP0.Y = P0.Y - 0.25
                dpP1.X = P0.X + 0.25 : dpP1.Y = P0.Y
                dpP2.X = P1.X : dpP2.Y = P1.Y - 0.25
                AddArcBP(dpP0, dpP1, dpP2)

                dpP0.X = P1.X : dpP0.Y = P1.Y - 0.25
                dpP1.X = P1.X + 0.25 : dpP1.Y = P1.Y
                dpP2.X = LENGTH + udtSetting.CollarSpread / 2 : dpP2.Y = udtSetting.CollarWidth + udtSetting.CollarPoint / 2
                AddArcBP(dpP0, dpP1, dpP2)
        End Select

        If udtStyle.CollarBand = False Then
            ' The CF diamond is only drawn when there is no band.
            DrawDiamondMarking(CfNeckPt)
        End If

        'Draw BP 
        dpP0.X = gdBNeckLength : dpP0.Y = 0
        FilledRectangleMarking(dpP0)

        'Add Seams 
        If udtSetting.SeamAll > 0 Then
            AddSeams(116, colUCollar, True)
        End If

        'Add text 
        dpP0.X = gdBNeckLength + 1 : dpP0.Y = udtSetting.CollarWidth - 0.5
        gsPieceName = udtStyleText.CollarStyle & " Collar"
        ' Body-side XData is set only without a back closure; otherwise giBodySideXData keeps its
        ' earlier value.
        If udtStyle.BClosure = 0 Then
            giBodySideXData = 209
        End If
        DrawText(dpP0, 116)

    End Sub

    ''' <summary>
    ''' Drafts a shirt collar whose outline is one unit taller than CollarWidth. Its front end is
    ''' found on an arc from the shoulder, and the point is built from offsets off that end.
    ''' </summary>
    Friend Sub ShirtCollar()

        'Set current layer to B-Collar 
        gActiveCAD.SetLayer(-1, 116)
        gActiveCAD.SetColor(-1, colUCollar)

        'Get extension of CF 
        Select Case udtStyle.UClosure
            Case 8
                'Get extension of CF 
                modNecklineCalculations.GetExtensions(FExtension, BExtension)
            Case 7
                If udtSetting.ButtonWidth < 0.75 Then
                    dExtension = 0.25
                End If
                If udtSetting.ButtonWidth >= 0.75 Then
                    dExtension = 0.5
                End If
                FExtension = udtSetting.ButtonWidth / 2 + dExtension
            Case Else
                FExtension = 0
        End Select

        'Modified March 05, 2004 
        If udtStyle.CollarBand = True Then
            FExtension = 0
        End If

        Dim LENGTH As Double
        Select Case udtStyle.FNeckline
            Case 3, 16, 29
                LENGTH = gdBNeckLength + gdFNeckLength / 2
            Case Else
                LENGTH = gdBNeckLength + gdFNeckLength
        End Select

        'Draw CF at top 
        CfNeckPt.X = LENGTH
        CfNeckPt.Y = 0

        'Draw center back 
        ShldNeckPt.X = gdBNeckLength
        ShldNeckPt.Y = 0

        'Draw Shirt outline 
        DrawCollarCB(udtSetting.CollarWidth + 1)

        'Draw G-Line 
        dpP0.X = 0
        dpP0.Y = 0
        AddLineBP(dpP0, ShldNeckPt)

        'Draw gridline (AC) 
        dpP0.X = 0
        ' The gridline at y = 1 matches the extra unit added to the outline height.
        dpP0.Y = 1
        dpP1.X = ShldNeckPt.X
        dpP1.Y = 1
        DrawMarkings(dpP0, dpP1)

        'Calculate  Angle BAC 
        dAngle = INCHtoRAD(ShldNeckPt, CfNeckPt, 1)

        'Draw G-Line for front 
        Dim p As Point2d
        ' p starts from LinePt using LENGTH and the angle INCHtoRAD derives from the shoulder and
        ' CF points.
        LinePt(ShldNeckPt, CfNeckPt, LENGTH, -dAngle, p)

        'Drawing CF 
        dpP1.X = ShldNeckPt.X + 0.25 : dpP1.Y = ShldNeckPt.Y
        ' p is then re-placed on the arc by the front neck length, halved for codes 3, 16 and 29.
        ' It becomes CfNeckPt before any band adjustment, so the diamond stays at CF.
        Select Case udtStyle.FNeckline
            Case 3, 16, 29
                LocatePtArc(ShldNeckPt, dpP1, p, gdFNeckLength / 2, p)
            Case Else
                LocatePtArc(ShldNeckPt, dpP1, p, gdFNeckLength, p)
        End Select
        CfNeckPt.X = p.X
        CfNeckPt.Y = p.Y

        If udtStyle.CollarBand = True Then
            If dStyleLineLength > 0 Then
                LocatePtArc(ShldNeckPt, dpP1, p, dStyleLineLength, p)
            End If
        End If
        AddArcBP(ShldNeckPt, dpP1, p)

        If udtStyle.CollarBand = False Then
            DrawDiamondMarking(CfNeckPt)
        End If

        Select Case udtStyle.UClosure
            Case 7, 8
                ' The negative distance takes P2 past p by FExtension; with a band, FExtension is
                ' 0.
                LocatePtArc(p, dpP1, ShldNeckPt, -FExtension, P2)
                AddLineBP(p, P2)
        End Select

        ' P0 lies 0.375 back along the arc from p, then is pushed 0.375 off it at gdRAngle.
        LocatePtArc(p, dpP1, ShldNeckPt, 0.375, P0)
        LinePt(p, P0, 0.375, -gdRAngle, P0)

        dpP0.X = ShldNeckPt.X : dpP0.Y = 1
        dpP1.X = ShldNeckPt.X + 0.25 : dpP1.Y = 1
        DrawArcMarkings(dpP0, dpP1, P0)

        ' The tip P1 is found the same way using CollarPoint, e.g. a 2.5 point sets it 2.5 along
        ' and 2.5 out.
        LocatePtArc(P0, dpP1, dpP0, udtSetting.CollarPoint, P1)
        LinePt(P0, P1, udtSetting.CollarPoint, -gdRAngle, P1)

        Select Case udtStyle.UClosure
            ' With an extension the front edge is straight from P2 to P1; otherwise it curves
            ' p–P0–P1.
            Case 7, 8
                AddLineBP(P2, P1)
            Case Else
                AddArcBP(p, P0, P1)
        End Select

        'Draw Offeset 
        dpP0.X = 0 : dpP0.Y = udtSetting.CollarWidth + 1
        ' The outer edge curves from CB at the full outline height down to the tip.
        dpP1.X = 0.25 : dpP1.Y = udtSetting.CollarWidth + 1
        AddArcBP(dpP0, dpP1, P1)

        'Draw BP 
        FilledRectangleMarking(ShldNeckPt)

        'Add Seams 
        If udtSetting.SeamAll > 0 Then
            AddSeams(116, colUCollar, True)
        End If

        'Add text 
        dpP0.X = 1 : dpP0.Y = udtSetting.CollarWidth - 0.5
        gsPieceName = udtStyleText.CollarStyle & " Collar"
        If udtStyle.BClosure = 0 Then
            giBodySideXData = 209
        End If
        DrawText(dpP0, 116)

    End Sub

    ''' <summary>
    ''' Uses the full front neck length and no closure extension, whatever the neckline code or
    ''' closure.
    ''' </summary>
    Friend Sub DressShirtCollar()

        'Set current layer to B-Collar 
        gActiveCAD.SetLayer(-1, 116)
        gActiveCAD.SetColor(-1, colUCollar)

        'Draw CF 
        CfNeckPt.X = gdBNeckLength + gdFNeckLength
        CfNeckPt.Y = 0

        'Draw center back 
        ShldNeckPt.X = gdBNeckLength
        ShldNeckPt.Y = 0

        'Draw Shirt outline 
        DrawCollarCB(udtSetting.CollarWidth)

        'Draw G-Line 
        dpP0.X = 0
        dpP0.Y = 0
        AddLineBP(dpP0, ShldNeckPt)

        'Calculate  Angle BAC 
        dAngle = INCHtoRAD(ShldNeckPt, CfNeckPt, 1)

        'Draw G-Line for front 
        LinePt(ShldNeckPt, CfNeckPt, gdFNeckLength - 1 / 8, -dAngle, CfNeckPt)

        'Drawing CF 
        dpP1.X = ShldNeckPt.X + 0.25 : dpP1.Y = ShldNeckPt.Y
        ' CF is first set 1/8 short of the front neck length. A stored stand style length
        ' overrides it even when CollarBand is off.
        If dStyleLineLength > 0 Then
            LocatePtArc(ShldNeckPt, dpP1, CfNeckPt, dStyleLineLength, CfNeckPt)
        End If
        AddArcBP(ShldNeckPt, dpP1, CfNeckPt)

        'Draw GP for CF at bottom 
        P1.X = CfNeckPt.X + udtSetting.CollarSpread / 2.0#
        P1.Y = udtSetting.CollarWidth
        ' The point corner lies CollarPoint + 1.5 from CF toward a point half the spread past CF
        ' at full width, e.g. point 1 gives 2.5.
        Locate(CfNeckPt, P1, udtSetting.CollarPoint + 1.5, CfStylePt)

        'Drawing Offeset 
        dpP0.X = 0 : dpP0.Y = udtSetting.CollarWidth
        dpP1.X = ShldNeckPt.X : dpP1.Y = ShldNeckPt.Y + udtSetting.CollarWidth
        ' The outer edge runs straight over the back and then curves to the point corner; a
        ' straight line closes the front.
        AddLineBP(dpP0, dpP1)
        dpP0.X = ShldNeckPt.X + 0.25 : dpP0.Y = ShldNeckPt.Y + udtSetting.CollarWidth
        AddArcBP(dpP1, dpP0, CfStylePt)
        AddLineBP(CfNeckPt, CfStylePt)

        'Draw BP 
        FilledCircleMarking(ShldNeckPt)

        'Add Seams 
        If udtSetting.SeamAll > 0 Then
            AddSeams(116, colUCollar, True)
        End If

        'Add text 
        dpP0.X = 1 : dpP0.Y = udtSetting.CollarWidth - 0.5
        gsPieceName = udtStyleText.CollarStyle & " Collar"
        If udtStyle.BClosure = 0 Then
            giBodySideXData = 209
        End If
        DrawText(dpP0, 116)

    End Sub

    Friend Sub CollarStand()

        ' This local dExtension hides the module field: 0.25 below a 0.75 button width, else 0.5.
        Dim dExtension As Double

        If udtSetting.ButtonWidth < 0.75 Then
            dExtension = 0.25
        End If
        If udtSetting.ButtonWidth >= 0.75 Then
            dExtension = 0.5
        End If

        'Set current layer to L-Collar 
        gActiveCAD.SetLayer(-1, 117)
        gActiveCAD.SetColor(-1, colLCollar)

        Select Case udtStyle.UClosure
            Case 1, 7, 8
                ' Closure 2 adds DartPtHorz - 1 to the usual extension, e.g. 3 and button 0.5 give
                ' 2.5.
                FExtension = udtSetting.ButtonWidth / 2 + dExtension
            Case 2
                FExtension = udtSetting.DartPtHorz - 1 + (udtSetting.ButtonWidth / 2 + dExtension)
            Case 3
                FExtension = 0
            Case Else
                FExtension = 0
        End Select

        'Fixed May 4, 2011 to calculate extension when all closures are none 
        '0.5 is the default extension if length of CF is 1/2" 
        If FExtension = 0 Then
            ' A zero extension becomes 0.5, so the no-extension branch below runs only if closure
            ' 2 produced a negative value.
            FExtension = 0.5
        End If

        'Fixed April 14, 2012 change collar style 5 (brocade) to collar stand and added option to change collar band width 
        StandWidth = udtSetting.CollarBandWidth
        'Draw collar band 
        CfNeckPt.X = gdBNeckLength + gdFNeckLength
        ' CollarBandHeight raises CF; at 0 the neck edge stays straight.
        CfNeckPt.Y = udtSetting.CollarBandHeight

        CbNeckPt.X = 0
        CbNeckPt.Y = 0

        CbStylePt.X = 0
        CbStylePt.Y = StandWidth

        ShldNeckPt.X = gdBNeckLength
        ShldNeckPt.Y = 0

        ShldStylePt.X = gdBNeckLength
        ShldStylePt.Y = StandWidth

        ' The front top corner aims StandWidth toward a point 67% along the baseline, then LinePt
        ' turns it by gdRAngle. E.g. neck 3+4 aims at x = 4.69.
        P0.X = (gdBNeckLength + gdFNeckLength) * 0.67
        P0.Y = 0
        Locate(CfNeckPt, P0, StandWidth, CfStylePt)
        LinePt(CfNeckPt, CfStylePt, StandWidth, -gdRAngle, CfStylePt)

        'Draw BL 
        DrawCollarCB(StandWidth)

        'Draw base line 
        AddLineBP(CbNeckPt, ShldNeckPt)

        'Draw CF 
        DrawCF(CfNeckPt, CfStylePt)
        DrawDiamondMarking(CfNeckPt)

        'Add CF text 
        dpP0.X = CfNeckPt.X - 0.25
        dpP0.Y = StandWidth / 2
        DrawCFText(dpP0)

        'Draw style line 
        AddLineBP(CbStylePt, ShldStylePt)
        dpP1.X = ShldStylePt.X + 0.25
        dpP1.Y = ShldStylePt.Y
        ' The straight or arced style line length is stored in dStyleLineLength for the other
        ' collars to match.
        If udtSetting.CollarBandHeight = 0 Then
            AddLineBP(ShldStylePt, CfStylePt)
            dStyleLineLength = LINELENGTH(ShldStylePt, CfStylePt)
        Else
            AddArcBP(ShldStylePt, dpP1, CfStylePt)
            dStyleLineLength = LENGTHOFARC(ShldStylePt, dpP1, CfStylePt)
        End If

        If (FExtension > 0) Then
            ' P0 is the extended front end, FExtension off CF and turned by gdRAngle.
            Locate(CfNeckPt, CfStylePt, FExtension, P0)
            LinePt(CfNeckPt, P0, FExtension, -gdRAngle, P0)
        Else
            P0.X = CfNeckPt.X
            P0.Y = CfNeckPt.Y
        End If

        'Modified May 20, 2014 
        Select Case udtStyle.UClosure
            ' Closures 2, 7 and 8 round the front through a point 0.25 right and 0.05 above the
            ' top corner; others through a point 0.25 above P0.
            Case 2, 7, 8
                Locate(P0, CfNeckPt, 0.25, P1)
                LinePt(P0, P1, 0.25, -gdRAngle, P1)
                P1.X = CfStylePt.X + 0.25
                P1.Y = CfStylePt.Y + 0.05
                AddArcBP(P0, P1, CfStylePt)
            Case Else
                Locate(P0, CfNeckPt, 0.25, P1)
                LinePt(P0, P1, 0.25, -gdRAngle, P1)
                P1.X = P0.X
                P1.Y = P0.Y + 0.25
                AddArcBP(P0, P1, CfStylePt)
        End Select

        If udtSetting.CollarBandHeight = 0 Then
            ' The neck edge matches the style line: straight at height 0, otherwise an arc through
            ' CF.
            AddLineBP(ShldNeckPt, P0)
        Else
            AddArcBP(ShldNeckPt, CfNeckPt, P0)
        End If

        FilledRectangleMarking(ShldNeckPt)

        'Draw BP  
        If udtStyle.CollarStyle <> 5 Then
            ' The circle at the shoulder style point is left off for collar style 5.
            FilledCircleMarking(ShldStylePt)
        End If

        'Add Seams 
        If udtSetting.SeamAll > 0 Then
            AddSeams(117, colLCollar, True)
        End If

        'Add text 
        dpP0.X = 1 : dpP0.Y = StandWidth - 0.25
        If udtStyle.CollarStyle = 5 Then
            ' Style 5 keeps its style name as the label; every other style is labelled Collar
            ' Stand.
            gsPieceName = udtStyleText.CollarStyle & " Collar"
        Else
            'Fixed April 14, 2012 to display collar stand when collar style 5 is changed to collar stand. Replace udtStyle.CollarStyle with "Collar Stand" 
            gsPieceName = "Collar Stand"
        End If
        If udtStyle.BClosure = 0 Then
            giBodySideXData = 209
        End If
        DrawText(dpP0, 117)

        'Separate piece
        dpP0.X = 0 : dpP0.Y = -4
        ' SeparatePieces is given layer 117 and an offset 4 below the origin.
        SeparatePieces(117, dpP0)

    End Sub

    ''' <summary>
    ''' Drafts a mandarin collar on the lower-collar layer: a straight back, an arced neck edge up
    ''' to CF at 0.5, and an arced top edge with a marked front curve.
    ''' </summary>
    Friend Sub MandarinCollar()

        'Set current layer to L-Collar 
        gActiveCAD.SetLayer(-1, 117)
        gActiveCAD.SetColor(-1, colLCollar)

        Dim LENGTH As Double

        Select Case udtStyle.FNeckline
            Case 3, 16, 29
                LENGTH = gdBNeckLength + gdFNeckLength / 2
            Case Else
                LENGTH = gdBNeckLength + gdFNeckLength
        End Select

        StandWidth = udtSetting.CollarWidth

        'Draw collar band 
        CfNeckPt.X = LENGTH
        CfNeckPt.Y = 0.5

        ShldNeckPt.X = gdBNeckLength
        ShldNeckPt.Y = 0

        ' CfStylePt aims CollarWidth toward a point 67% along LENGTH, then is turned by gdRAngle
        ' to form the front top corner.
        P0.X = LENGTH * 0.67 : P0.Y = 0
        Locate(CfNeckPt, P0, udtSetting.CollarWidth, CfStylePt)
        LinePt(CfNeckPt, CfStylePt, udtSetting.CollarWidth, -gdRAngle, CfStylePt)

        'Draw BL 
        DrawCollarCB(StandWidth)

        'Draw base line 
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = gdBNeckLength
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        'Draw center back 
        dpP0.X = ShldNeckPt.X + 0.25
        dpP0.Y = ShldNeckPt.Y
        AddArcBP(ShldNeckPt, dpP0, CfNeckPt)

        'Draw CF 
        DrawDiamondMarking(CfNeckPt)
        AddLineBP(CfNeckPt, CfStylePt)

        'Add CF text 
        Select Case udtStyle.FNeckline 'Neckline back 
            ' CF text appears only for neckline code 1.
            Case 1
                dpP0.X = CfNeckPt.X - 0.25
                dpP0.Y = StandWidth / 2
                DrawCFText(dpP0)
        End Select

        'Draw base line 
        dpP0.X = gdBNeckLength : dpP0.Y = StandWidth
        dpP1.X = gdBNeckLength + 0.25 : dpP1.Y = StandWidth
        AddArcBP(dpP0, dpP1, CfStylePt)

        ' P1 sits a third of the stand width down the CF edge from the top corner.
        Locate(CfStylePt, CfNeckPt, StandWidth / 3, P1)

        'Drawing base line
        dpP0.X = gdBNeckLength : dpP0.Y = StandWidth
        dpP1.X = gdBNeckLength + 0.25 : dpP1.Y = StandWidth
        ' After the top arc is drawn, CfStylePt is moved 1.5 along it and P0 1.25 along, so the
        ' arc marking runs from P1 to that point.
        LocatePtArc(CfStylePt, dpP1, dpP0, 1.25, P0)
        LocatePtArc(CfStylePt, dpP1, dpP0, 1.5, CfStylePt)

        DrawArcMarkings(P1, P0, CfStylePt)

        'Joint
        dpP0.X = 0 : dpP0.Y = StandWidth
        ' The joint line at stand height covers only the back section, from CB to the back neck
        ' point.
        dpP1.X = gdBNeckLength : dpP1.Y = StandWidth
        AddLineBP(dpP0, dpP1)

        'Draw BP 
        dpP0.X = gdBNeckLength : dpP0.Y = 0
        FilledRectangleMarking(dpP0)

        'Add Seams 
        If udtSetting.SeamAll > 0 Then
            AddSeams(117, colLCollar, True)
        End If

        'Add text 
        dpP0.X = 1 : dpP0.Y = StandWidth - 0.25
        gsPieceName = udtStyleText.CollarStyle & " Collar"
        If udtStyle.BClosure = 0 Then
            giBodySideXData = 209
        End If
        DrawText(dpP0, 117)

        'Separate piece
        dpP0.X = 0 : dpP0.Y = -4
        SeparatePieces(117, dpP0)

    End Sub

End Module
