' Draws the collar and band pattern pieces in the active CAD drawing from the neck lengths
' gdBNeckLength and gdFNeckLength and from udtSetting and udtStyle values. Each public routine
' first selects a layer and colour: 129 for the shoulder band, 117 for band collars and 116 for
' vee collars. It then builds the outline as lines and three-point arcs and adds markings. Seams
' are added only when SeamAll is positive, and the piece is labelled through gsPieceName. Every
' routine shares the module-level scratch points dpP0, dpP1 and P0 to P4 and the anchor points
' such as CfNeckPt, so each value must be consumed before it is reassigned. The layer 117 and 129
' pieces finish with SeparatePieces and an offset; the vee collars end after labelling.
Partial Module modCollars

    Friend Sub ShoulderGatherBand()


        ' The layer number set here is also passed to AddSeams and SeparatePieces below, so all
        ' three must change together.
        gActiveCAD.SetLayer(-1, 129)
        gActiveCAD.SetColor(-1, colFacingFront)

        Dim dHeight As Double

        ' For example, FNeckDepth = 3 gives (2.75 + 3) * 2 + 3 = 14.5, and FNeckDepth = 0 gives
        ' 8.5.
        dHeight = ((2.75 + udtSetting.FNeckDepth) * 2) + 3

        Dim dWidth As Double
        dWidth = 2

        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = dHeight
        ' The long straight edge runs up the y axis from the origin to (0, dHeight).
        AddLineBP(dpP0, dpP1)

        dpP0.X = 0
        dpP0.Y = dHeight
        dpP1.X = dWidth
        dpP1.Y = dHeight
        ' P1 is found from the top-left corner at distance dWidth, using a -45 degree angle
        ' relative to the horizontal top reference; it ends the upper slanted edge.
        LinePt(dpP0, dpP1, dWidth, DEG2RAD(-45), P1)
        AddLineBP(dpP0, P1)

        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = dWidth
        dpP1.Y = 0
        ' This mirrors the top: the same construction from the origin at +45 degrees yields P0.
        LinePt(dpP0, dpP1, dWidth, DEG2RAD(45), P0)
        AddLineBP(dpP0, P0)

        ' Joining P0 and P1 closes the outline, so both corner calculations must run before this
        ' line.
        AddLineBP(P0, P1)

        dpP0.X = 0.5
        dpP0.Y = 2
        gsPieceName = "Pattern: Shoulder Band"
        ' The label is drawn at 90 degrees so it reads along the long edge.
        DrawTextToAngle(dpP0, DEG2RAD(90))

        ' A SeamAll of zero or below skips the seam allowance. The False flag differs from the
        ' True that the collar routines pass.
        If udtSetting.SeamAll > 0 Then
            AddSeams(129, colFacingFront, False)
        End If

        dpP0.X = 8.0 : dpP0.Y = 0.0
        SeparatePieces(129, dpP0)

    End Sub

    Friend Sub BandCollarForSideButton()

        gActiveCAD.SetLayer(-1, 117)
        gActiveCAD.SetColor(-1, colLCollar)

        ' The front extension is fixed at 0.5 here, whereas the vee collars get it from
        ' GetExtensions. It is used at the right end and again at the left end.
        FExtension = 0.5
        BExtension = 0

        StandWidth = udtSetting.CollarBandWidth

        Dim CfExtPt As Point2d
        Dim CbExtPt As Point2d
        ' The band is laid out symmetrically about x = 0, with both end points at height
        ' CollarBandHeight. With B = 3 and F = 4, CfNeckPt is (7, h) and CbExtPt is (-7, h).
        CbExtPt.X = -(gdBNeckLength + gdFNeckLength)
        CbExtPt.Y = udtSetting.CollarBandHeight

        CfNeckPt.X = gdBNeckLength + gdFNeckLength
        CfNeckPt.Y = udtSetting.CollarBandHeight

        Dim CfExtPt2 As Point2d
        Dim CbExtStylePt As Point2d
        Dim CbExtPt2 As Point2d
        Dim CbNeckPt2 As Point2d

        ' The two shoulder points sit at ±gdBNeckLength on the baseline.
        CbNeckPt2.X = gdBNeckLength
        CbNeckPt2.Y = 0
        CbExtPt2.X = -(gdBNeckLength)
        CbExtPt2.Y = 0

        ' P0 lies 0.67 of the full neck length along the baseline, for example 7 * 0.67 = 4.69.
        ' The two calls then place CfStylePt StandWidth from CfNeckPt, first toward P0 and then
        ' turned by -gdRAngle.
        P0.X = ((gdBNeckLength + gdFNeckLength) * 0.67)
        P0.Y = 0
        Locate(CfNeckPt, P0, StandWidth, CfStylePt)
        LinePt(CfNeckPt, CfStylePt, StandWidth, -gdRAngle, CfStylePt)

        P0.X = -((gdBNeckLength + gdFNeckLength) * 0.67)
        P0.Y = 0
        ' This is the mirrored construction for the left end: P0 is negated and the turn is
        ' +gdRAngle.
        Locate(CbExtPt, P0, StandWidth, CbExtStylePt)
        LinePt(CbExtPt, CbExtStylePt, StandWidth, gdRAngle, CbExtStylePt)

        dpP0.X = CbNeckPt2.X + 0.25
        dpP0.Y = CbNeckPt2.Y
        LocatePtArc(CbNeckPt2, dpP0, CfNeckPt, gdFNeckLength + gdSideButtonNeckLength, CfExtPt)
        Dim CfExtPt3 As modStructures.Point2d
        LocatePtArc(CbNeckPt2, dpP0, CfNeckPt, gdFNeckLength + 0.25, CfExtPt3)
        LocatePtArc(CfNeckPt, CfExtPt3, CfExtPt, gdSideButtonNeckLength, CfExtPt)

        dpP0.X = gdBNeckLength
        dpP0.Y = StandWidth
        dpP1.X = gdBNeckLength + 0.25
        dpP1.Y = StandWidth
        ' The upper edge repeats the construction at height StandWidth. Its final length is
        ' gdSideButtonNeckLength - 0.75, so the top extension is 0.75 shorter than the bottom one.
        LocatePtArc(dpP0, dpP1, CfStylePt, gdFNeckLength + gdSideButtonNeckLength, CfExtPt2)

        Dim CbStylePt2 As Point2d
        LocatePtArc(dpP0, dpP1, CfStylePt, gdFNeckLength + 0.25, CbStylePt2)
        LocatePtArc(CfStylePt, CbStylePt2, CfExtPt2, gdSideButtonNeckLength - 0.75, CfExtPt2)

        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = StandWidth
        ' The centre back is marked on the y axis across the full band width.
        DrawCB(dpP0, dpP1)

        dpP0.X = 0.125
        dpP0.Y = (StandWidth - 0.25)
        DrawCBText(dpP0)

        dpP0.X = 0
        dpP0.Y = 0
        ' The bottom edge runs from centre back to the shoulder point, which receives a filled
        ' rectangle marking.
        AddLineBP(dpP0, CbNeckPt2)
        FilledRectangleMarking(CbNeckPt2)

        DrawCF(CfNeckPt, CfStylePt)
        DrawDiamondMarking(CfNeckPt)

        dpP0.X = CfNeckPt.X - 0.25
        dpP0.Y = StandWidth / 2
        DrawCFText(dpP0)

        dpP0.X = 0
        dpP0.Y = StandWidth
        dpP1.X = gdBNeckLength
        dpP1.Y = StandWidth
        AddLineBP(dpP0, dpP1)
        dpP0.X = gdBNeckLength
        dpP0.Y = StandWidth
        dpP1.X = gdBNeckLength + 0.25
        dpP1.Y = StandWidth

        If udtSetting.CollarBandHeight = 0 Then
            AddLineBP(dpP0, CfStylePt)
            dStyleLineLength = LINELENGTH(dpP0, CfStylePt)
        Else
            AddArcBP(dpP0, dpP1, CfStylePt)
            dStyleLineLength = LENGTHOFARC(dpP0, dpP1, CfStylePt)
        End If
        ' This arc draws the upper side-button extension out to CfExtPt2.
        AddArcBP(CfStylePt, CbStylePt2, CfExtPt2)

        Locate(CfNeckPt, CfStylePt, FExtension, P0)
        LinePt(CfNeckPt, P0, FExtension, -gdRAngle, P0)
        ' P1 is 0.25 from CfExtPt, turned by -gdRAngle, and serves as the middle point of the end
        ' arc between the two extension tips.
        Locate(CfExtPt, CfNeckPt, 0.25, P1)
        LinePt(CfExtPt, P1, 0.25, -gdRAngle, P1)
        AddArcBP(CfExtPt, P1, CfExtPt2)

        ' The neck edge follows the same zero-height test as the style line.
        If udtSetting.CollarBandHeight = 0 Then
            AddLineBP(CbNeckPt2, CfNeckPt)
        Else
            dpP0.X = CbNeckPt2.X + 0.25
            dpP0.Y = CbNeckPt2.Y
            AddArcBP(CbNeckPt2, dpP0, CfNeckPt)
        End If

        AddArcBP(CfNeckPt, CfExtPt3, CfExtPt)

        ' The left half mirrors the right across the centre back, with a shoulder rectangle at
        ' -gdBNeckLength.
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = -gdBNeckLength
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)
        dpP0.X = -gdBNeckLength
        dpP0.Y = 0
        FilledRectangleMarking(dpP0)

        dpP0.X = 0
        dpP0.Y = StandWidth
        dpP1.X = -gdBNeckLength
        dpP1.Y = StandWidth
        AddLineBP(dpP0, dpP1)
        dpP0.X = -gdBNeckLength
        dpP0.Y = StandWidth
        dpP1.X = -(gdBNeckLength + 0.25)
        dpP1.Y = StandWidth

        If udtSetting.CollarBandHeight = 0 Then
            AddLineBP(dpP0, CbExtStylePt)
            dStyleLineLength = LINELENGTH(dpP0, CbExtStylePt)
        Else
            AddArcBP(dpP0, dpP1, CbExtStylePt)
            dStyleLineLength = LENGTHOFARC(dpP0, dpP1, CbExtStylePt)
        End If

        ' P0 is FExtension from CbExtPt, turned by +gdRAngle, and becomes the outer end of the
        ' left neck edge.
        Locate(CbExtPt, CbExtStylePt, FExtension, P0)
        LinePt(CbExtPt, P0, FExtension, gdRAngle, P0)
        Locate(P0, CbExtPt, 0.25, P1)
        LinePt(P0, P1, 0.25, -gdRAngle, P1)

        ' The arc's middle point is set 0.25 directly above P0, so the end curve rises from P0
        ' toward CbExtStylePt.
        P1.X = P0.X
        P1.Y = P0.Y + 0.25

        AddArcBP(P0, P1, CbExtStylePt)


        ' The left neck edge stops at P0 rather than at CbExtPt, which extends that end by
        ' FExtension.
        If udtSetting.CollarBandHeight = 0 Then
            AddLineBP(CbExtPt2, P0)
        Else
            AddArcBP(CbExtPt2, CbExtPt, P0)
        End If

        ' A centre front marking and diamond are placed at the left end as well, so both ends
        ' carry them.
        DrawCF(CbExtPt, CbExtStylePt)
        DrawDiamondMarking(CbExtPt)

        dpP0.X = CbExtPt.X - 0.25
        dpP0.Y = StandWidth / 2
        DrawCFText(dpP0)

        If udtSetting.SeamAll > 0 Then
            AddSeams(117, colLCollar, True)
        End If

        dpP0.X = 1 : dpP0.Y = StandWidth - 0.25
        ' The label text comes from the chosen collar style rather than a fixed name.
        gsPieceName = udtStyleText.CollarStyle & " Collar"
        DrawText(dpP0, 117)

        dpP0.X = 0 : dpP0.Y = -4.0
        SeparatePieces(117, dpP0)

    End Sub

    Friend Sub BandCollarForNoClosure()

        gActiveCAD.SetLayer(-1, 117)
        gActiveCAD.SetColor(-1, colLCollar)


        StandWidth = udtSetting.CollarBandWidth

        ' The outline is a rectangle 0 ≤ x ≤ B + F and 0 ≤ y ≤ StandWidth, with the shoulder point
        ' at x = B.
        CfNeckPt.X = gdBNeckLength + gdFNeckLength
        CfNeckPt.Y = 0

        CbNeckPt.X = 0
        CbNeckPt.Y = 0

        ShldNeckPt.X = gdBNeckLength
        ShldNeckPt.Y = 0

        CfStylePt.X = CfNeckPt.X
        CfStylePt.Y = StandWidth

        CbStylePt.X = 0
        CbStylePt.Y = StandWidth

        ' DrawCollarCB draws the centre back edge according to the closure style and also sets
        ' BExtension.
        DrawCollarCB(StandWidth)

        AddLineBP(CbNeckPt, CfNeckPt)

        ' The fold line overshoots both edges by SeamAll. With SeamAll = 0.625 and StandWidth =
        ' 1.5 it runs from y = -0.625 to 2.125.
        dpP0.X = CfNeckPt.X
        dpP0.Y = (CfNeckPt.Y - udtSetting.SeamAll)
        dpP1.X = CfStylePt.X
        dpP1.Y = (CfStylePt.Y + udtSetting.SeamAll)
        DrawCF(dpP0, dpP1)

        dpP0.X = CfNeckPt.X - 0.125
        dpP0.Y = 0.125
        DrawPlaceOnFoldText(dpP0, gdRAngle)
        ' This line draws the top edge, which closes the rectangle against the fold line.
        AddLineBP(CbStylePt, CfStylePt)

        FilledRectangleMarking(ShldNeckPt)

        If udtSetting.SeamAll > 0 Then
            AddSeams(117, colLCollar, True)
        End If

        dpP0.X = 1 : dpP0.Y = StandWidth - 0.25
        gsPieceName = "Band Collar"
        DrawText(dpP0, 117)

        dpP0.X = 0 : dpP0.Y = -4.0
        SeparatePieces(117, dpP0)

    End Sub

    Private Sub DrawCollarCB(ByVal dCollarWidth As Double)

        ' Button widths below 0.75 give 0.25, and 0.75 and above give 0.5.
        If udtSetting.ButtonWidth < 0.75 Then
            dExtension = 0.25
        End If

        If udtSetting.ButtonWidth >= 0.75 Then
            dExtension = 0.5
        End If

        ' Only variable-style and slit closures get an extension: half the button width plus
        ' dExtension. For example, ButtonWidth 0.5 gives 0.5 and ButtonWidth 1.0 gives 1.0. Every
        ' other closure gets 0.
        Select Case udtStyle.BClosure
            Case mpButtonStyleConstants.mpVariableStyle, mpButtonStyleConstants.mpSlitOpening
                BExtension = (udtSetting.ButtonWidth / 2) + dExtension
            Case Else
                BExtension = 0
        End Select

        ' A vee stand collar spans -dCollarWidth to +dCollarWidth. The Exit Sub at the end of this
        ' block keeps the single-height branch below from also running.
        If udtStyle.CollarStyle = mpCollarStyleConstants.mpVeeStandCollar Then
            Select Case udtStyle.BClosure
                Case mpButtonStyleConstants.mpButtonClosure, mpButtonStyleConstants.mpButtonHole, mpButtonStyleConstants.mpCenterFrontLine
                    dpP0.X = 0
                    dpP0.Y = -dCollarWidth
                    dpP1.X = 0
                    dpP1.Y = dCollarWidth
                    AddLineBP(dpP0, dpP1)
                    ' The copies count of 3 is attached only when gActiveCAD.Last returns True for
                    ' the handle in glEHandle0.
                    bReturnVal = gActiveCAD.Last(glEHandle0)
                    If bReturnVal Then
                        SetNumCopiesXData(glEHandle0, 3)
                    End If
                    dpP0.X = 0.125
                    dpP0.Y = dCollarWidth - 0.25
                    DrawCBText(dpP0)
                ' The side-button extension is drawn as a rectangle reaching left to x =
                ' -BExtension: a vertical edge plus top and bottom lines back to x = 0.
                Case mpButtonStyleConstants.mpVariableStyle, mpButtonStyleConstants.mpSlitOpening
                    dpP0.X = 0
                    dpP0.Y = -dCollarWidth
                    dpP1.X = 0
                    dpP1.Y = dCollarWidth
                    DrawCB(dpP0, dpP1)
                    dpP0.X = 0.125
                    dpP0.Y = dCollarWidth - 0.25
                    DrawCBText(dpP0)
                    'CF Sidebutton
                    dpP0.X = -BExtension
                    dpP0.Y = -dCollarWidth
                    dpP1.X = -BExtension
                    dpP1.Y = dCollarWidth
                    AddLineBP(dpP0, dpP1)  '6-17-08
                    bReturnVal = gActiveCAD.Last(glEHandle0)
                    If bReturnVal Then
                        SetNumCopiesXData(glEHandle0, 3)
                    End If
                    dpP0.X = 0
                    dpP0.Y = dCollarWidth
                    dpP1.X = -BExtension
                    dpP1.Y = dCollarWidth
                    AddLineBP(dpP0, dpP1)  '6-17-08
                    dpP0.X = 0
                    dpP0.Y = -dCollarWidth
                    dpP1.X = -BExtension
                    dpP1.Y = -dCollarWidth
                    AddLineBP(dpP0, dpP1)

                ' The remaining closures are drawn as a fold, overshooting by SeamAll at both ends
                ' and tagged as a mirror line.
                Case Else
                    dpP0.X = 0
                    dpP0.Y = -(dCollarWidth + udtSetting.SeamAll)
                    dpP1.X = 0
                    dpP1.Y = dCollarWidth + udtSetting.SeamAll
                    DrawCB(dpP0, dpP1)
                    bReturnVal = gActiveCAD.Last(glEHandle0)
                    If bReturnVal Then
                        SetMirrorLineXData(glEHandle0)
                    End If
                    dpP0.X = 0.125
                    dpP0.Y = dCollarWidth - 1
                    DrawPlaceOnFoldText(dpP0, gdRAngle)
            End Select

            Exit Sub

        End If

        ' This is the single-height band from y = 0 to dCollarWidth. Unlike the vee branch, it
        ' attaches no copies or mirror XData.
        Select Case udtStyle.BClosure
            Case mpButtonStyleConstants.mpButtonClosure, mpButtonStyleConstants.mpButtonHole, mpButtonStyleConstants.mpCenterFrontLine
                dpP0.X = 0
                dpP0.Y = 0
                dpP1.X = 0
                dpP1.Y = dCollarWidth
                AddLineBP(dpP0, dpP1)
                dpP0.X = 0.125
                dpP0.Y = dCollarWidth - 0.25
                DrawCBText(dpP0)

            Case mpButtonStyleConstants.mpVariableStyle, mpButtonStyleConstants.mpSlitOpening
                dpP0.X = 0
                dpP0.Y = 0
                dpP1.X = 0
                dpP1.Y = dCollarWidth
                DrawCB(dpP0, dpP1)
                dpP0.X = 0.125
                dpP0.Y = dCollarWidth - 0.25
                DrawCBText(dpP0)
                'CF Sidebutton
                dpP0.X = -BExtension
                dpP0.Y = 0
                dpP1.X = -BExtension
                dpP1.Y = dCollarWidth
                AddLineBP(dpP0, dpP1)  '6-17-08
                dpP0.X = 0
                dpP0.Y = dCollarWidth
                dpP1.X = -BExtension
                dpP1.Y = dCollarWidth
                AddLineBP(dpP0, dpP1)  '6-17-08
                dpP0.X = 0
                dpP0.Y = 0
                dpP1.X = -BExtension
                dpP1.Y = 0
                AddLineBP(dpP0, dpP1)

            ' The fold line extends from -SeamAll to dCollarWidth + SeamAll.
            Case Else
                dpP0.X = 0
                dpP0.Y = -udtSetting.SeamAll
                dpP1.X = 0
                dpP1.Y = dCollarWidth + udtSetting.SeamAll
                DrawCB(dpP0, dpP1)
                dpP0.X = 0.125
                dpP0.Y = dCollarWidth - 1
                DrawPlaceOnFoldText(dpP0, gdRAngle)
        End Select

    End Sub

    Friend Sub VeeNotchedCollar()

        gActiveCAD.SetLayer(-1, 116)
        gActiveCAD.SetColor(-1, colUCollar)

        Call GetExtensions(FExtension, BExtension)

        Dim dNLength As Double
        Dim dBand As Double
        Dim dWidth As Double

        dBand = udtSetting.CollarWidth
        ' The centre back edge is twice CollarWidth high.
        dWidth = udtSetting.CollarWidth * 2
        dNLength = gdBNeckLength + gdFNeckLength

        CfNeckPt.X = gdBNeckLength + (gdFNeckLength / 2)
        CfNeckPt.Y = udtSetting.CollarBandHeight / 2
        ShldNeckPt.X = gdBNeckLength
        ShldNeckPt.Y = 0

        'first draw band
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = dWidth
        AddLineBP(dpP0, dpP1)
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = 1
        dpP1.Y = -0.25
        dAngle = DEG2RAD(35)

        ' The starting CfNeckPt is only a direction seed. It is pushed out dNLength at -35 degrees
        ' from the origin, then re-measured to length dNLength along the arc through (1, -0.25).
        LinePt(dpP0, CfNeckPt, dNLength, -dAngle, CfNeckPt)
        LocatePtArc(dpP0, dpP1, CfNeckPt, dNLength, CfNeckPt)
        AddArcBP(dpP0, dpP1, CfNeckPt)

        'add Left CF marking 12-9-2011
        LocatePtArc(dpP0, dpP1, CfNeckPt, gdBNeckLength, dpP0)
        FilledCircleMarking(dpP0)

        ' P2 is the midpoint of (CfNeckPt.X + 0.5, 0) and (B, 0). For example, CfNeckPt.X = 6 and
        ' B = 3 give P2 = (4.75, 0). P4 lies 1 past CfNeckPt at half its height.
        P0.X = CfNeckPt.X + 0.5
        P0.Y = 0
        P1.X = gdBNeckLength
        P1.Y = 0

        LocateMid(P0, P1, P2)
        P4.X = CfNeckPt.X + 1
        P4.Y = (CfNeckPt.Y / 2)

        AddLineBP(CfNeckPt, P4)

        dpP0.X = 0
        dpP0.Y = dWidth
        dpP1.X = 1
        dpP1.Y = dWidth
        AddLineBP(dpP0, dpP1)

        P3.X = P2.X
        P3.Y = (P2.Y + udtSetting.NotchWidth)
        ' P3 is 2 from P2, starting from a point NotchWidth above P2 and turned -45 degrees; P2 to
        ' P3 forms the notch edge.
        LinePt(P2, P3, 2, DEG2RAD(-45), P3)

        AddLineBP(P2, P3)
        dpP0.X = 1
        dpP0.Y = dWidth
        dpP1.X = 1.25
        dpP1.Y = dWidth
        ' The outer edge is closed by an arc from (1, dWidth) to P3 and a second arc from P2 down
        ' to P4.
        AddArcBP(dpP0, dpP1, P3)
        dpP1.X = P2.X + 0.25
        dpP1.Y = P2.Y
        AddArcBP(P2, dpP1, P4)

        dpP0.X = 0
        dpP0.Y = 0
        DrawMarkings(dpP0, P2)
        DrawDiamondMarking(CfNeckPt)

        If udtSetting.SeamAll > 0 Then
            AddSeams(116, colUCollar, True)
        End If

        dpP0.X = gdBNeckLength - 1
        dpP0.Y = udtSetting.CollarWidth / 2
        gsPieceName = udtStyleText.CollarStyle & " Collar"
        DrawText(dpP0, 116)


    End Sub

    Friend Sub VeeStarCollar()

        gActiveCAD.SetLayer(-1, 116)
        gActiveCAD.SetColor(-1, colUCollar)

        Call GetExtensions(FExtension, BExtension)

        Dim dNLength As Double
        Dim dBand As Double

        ' The centre back height includes the band height. For example, CollarWidth 2.5 and
        ' CollarBandHeight 1 give 3.5.
        dBand = udtSetting.CollarWidth + udtSetting.CollarBandHeight
        dNLength = gdBNeckLength + gdFNeckLength

        CfNeckPt.X = gdBNeckLength * 2
        CfNeckPt.Y = udtSetting.CollarBandHeight / 2

        ShldNeckPt.X = gdBNeckLength
        ShldNeckPt.Y = -0.25
        'first draw band
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = dBand
        AddLineBP(dpP0, dpP1)
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = 1
        dpP1.Y = 0
        AddArcBP(dpP0, dpP1, ShldNeckPt)

        ' P0 is taken at distance -3 along the arc through the shoulder point, (1, 0) and the
        ' origin. dpP1 is reassigned at -0.25 to act as the middle point of the next arc.
        LocatePtArc(ShldNeckPt, dpP1, dpP0, -3, P0)
        LocatePtArc(ShldNeckPt, dpP1, dpP0, -0.25, dpP1)

        AddArcBP(ShldNeckPt, dpP1, P0)

        LocatePtArc(P0, dpP1, ShldNeckPt, -gdFNeckLength, CfNeckPt)
        AddLineBP(P0, CfNeckPt)

        ' P1 is CollarWidth from CfNeckPt, turned by -gdRAngle, and forms the front edge of the
        ' star point.
        Locate(CfNeckPt, P0, udtSetting.CollarWidth, P1)
        LinePt(CfNeckPt, P1, udtSetting.CollarWidth, -gdRAngle, P1)
        AddLineBP(CfNeckPt, P1)
        dpP1.X = CfNeckPt.X - 3
        dpP1.Y = udtSetting.CollarBandHeight
        AddLineBP(dpP1, P1)

        dpP1.X = 0
        dpP1.Y = dBand
        ' The top point sits CollarPoint beyond x = CfNeckPt.X - 3. For example, CfNeckPt.X = 8
        ' and CollarPoint = 1.5 give 6.5.
        CfStylePt.X = CfNeckPt.X - 3 + udtSetting.CollarPoint
        CfStylePt.Y = dBand
        AddLineBP(dpP1, CfStylePt)
        dpP1.X = CfNeckPt.X - 3
        dpP1.Y = udtSetting.CollarBandHeight
        AddLineBP(CfStylePt, dpP1)

        dpP0.X = 0
        dpP0.Y = udtSetting.CollarBandHeight
        dpP1.X = CfNeckPt.X - 3
        dpP1.Y = udtSetting.CollarBandHeight

        ' The markings run along the band seam at height CollarBandHeight.
        DrawMarkings(dpP0, dpP1)
        FilledCircleMarking(ShldNeckPt)

        DrawDiamondMarking(CfNeckPt)

        If udtSetting.SeamAll > 0 Then
            AddSeams(116, colUCollar, True)
        End If

        dpP0.X = gdBNeckLength
        dpP0.Y = udtSetting.CollarWidth / 2
        gsPieceName = udtStyleText.CollarStyle & " Collar"
        DrawText(dpP0, 116)


    End Sub

    Friend Sub VeeWingCollar()

        gActiveCAD.SetLayer(-1, 116)
        gActiveCAD.SetColor(-1, colUCollar)

        Call GetExtensions(FExtension, BExtension)

        Dim dNLength As Double
        Dim dBand As Double

        dBand = udtSetting.CollarWidth
        dNLength = gdBNeckLength + gdFNeckLength

        CfNeckPt.X = gdBNeckLength + gdFNeckLength
        CfNeckPt.Y = 0
        ShldNeckPt.X = gdBNeckLength
        ShldNeckPt.Y = 0

        ' The style point sits 2 in from the centre front and CollarPoint above the band. With B =
        ' 3, F = 4, CollarWidth 2 and CollarPoint 1, it is (5, 3).
        CfStylePt.X = CfNeckPt.X - 2
        CfStylePt.Y = dBand + udtSetting.CollarPoint

        'first draw band
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = dBand
        AddLineBP(dpP0, dpP1)

        dpP0.X = 0
        dpP0.Y = 0
        AddLineBP(dpP0, CfNeckPt)

        dpP0.X = 0
        dpP0.Y = dBand
        dpP1.X = 0.25
        dpP1.Y = dBand
        ' The top arc leaves (0, dBand) through (0.25, dBand), and a second arc bulges through
        ' (CfNeckPt.X - 1, dBand / 2) down to the neck point.
        AddArcBP(dpP0, dpP1, CfStylePt)

        dpP0.X = CfNeckPt.X - 1
        dpP0.Y = dBand / 2
        AddArcBP(CfStylePt, dpP0, CfNeckPt)

        dpP0.X = gdBNeckLength
        dpP0.Y = 0
        ' The shoulder is marked at (gdBNeckLength, 0) on the straight neck edge.
        FilledCircleMarking(dpP0)

        DrawDiamondMarking(CfNeckPt)

        If udtSetting.SeamAll > 0 Then
            AddSeams(116, colUCollar, True)
        End If

        dpP0.X = gdBNeckLength
        dpP0.Y = udtSetting.CollarWidth / 2
        gsPieceName = udtStyleText.CollarStyle & " Collar"
        DrawText(dpP0, 116)


    End Sub

    Friend Sub VeeCloverCollar()

        gActiveCAD.SetLayer(-1, 116)
        gActiveCAD.SetColor(-1, colUCollar)

        Call GetExtensions(FExtension, BExtension)

        Dim dNLength As Double
        Dim dBand As Double
        Dim dWidth As Double

        dBand = udtSetting.CollarWidth
        dWidth = udtSetting.CollarWidth
        dNLength = gdBNeckLength + gdFNeckLength

        CfNeckPt.X = gdBNeckLength + gdFNeckLength
        CfNeckPt.Y = udtSetting.CollarBandHeight / 2
        ShldNeckPt.X = gdBNeckLength
        ShldNeckPt.Y = 0

        'first draw band
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = dWidth
        AddLineBP(dpP0, dpP1)

        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = 1
        dpP1.Y = 0
        dAngle = DEG2RAD(25)

        ' This uses the same seed-then-arc construction as the notched collar, but at 25 degrees
        ' with an arc through (1, 0).
        LinePt(dpP0, CfNeckPt, dNLength, -dAngle, CfNeckPt)
        LocatePtArc(dpP0, dpP1, CfNeckPt, dNLength, CfNeckPt)
        AddArcBP(dpP0, dpP1, CfNeckPt)

        'add Left CF marking 12-9-2011
        LocatePtArc(dpP0, dpP1, CfNeckPt, gdBNeckLength, dpP0)
        FilledCircleMarking(dpP0)

        dpP0.X = 0
        dpP0.Y = dWidth
        P1.X = gdBNeckLength
        P1.Y = dWidth
        AddLineBP(dpP0, P1)
        ' The straight top edge stops at the shoulder x value, and P0 lies 0.5 short of CfNeckPt
        ' on the baseline.
        P0.X = CfNeckPt.X - 0.5
        P0.Y = 0
        AddLineBP(CfNeckPt, P0)

        LocateMid(P0, P1, P2)

        dpP1.X = P1.X + 0.25
        dpP1.Y = P1.Y
        AddArcBP(P1, dpP1, P2)
        dpP1.X = P0.X - 0.1
        dpP1.Y = P0.Y + 0.25
        AddArcBP(P2, dpP1, P0)

        dpP0.X = 0
        dpP0.Y = dWidth / 2

        ' The markings run from mid-height at centre back to the lobe midpoint P2.
        DrawMarkings(dpP0, P2)

        DrawDiamondMarking(CfNeckPt)

        If udtSetting.SeamAll > 0 Then
            AddSeams(116, colUCollar, True)
        End If

        dpP0.X = gdBNeckLength - 1
        dpP0.Y = udtSetting.CollarWidth / 2
        gsPieceName = udtStyleText.CollarStyle & " Collar"
        DrawText(dpP0, 116)

    End Sub

End Module
