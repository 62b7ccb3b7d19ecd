Partial Module modCollars

    ''' <summary>
    ''' The piece is mirrored about X = 0, with the front half on negative X and the back half on
    ''' positive X. With gdFNeckLength = 4 the neck arcs run from (0,-2) to (±2,0), the shoulders
    ''' sit at ±(CollarWidth + 2), and the lower point is at (0,-6).
    ''' </summary>
    Friend Sub JabotCollar()
        ' Draws a Jabot collar which is really not a collar at all but a ruffled piece of
        ' sheer cloth that sits in the neck opening of the front bodice.

        gActiveCAD.SetLayer(-1, 116)
        gActiveCAD.SetColor(-1, colUCollar)

        dpP0.X = 0.0#
        dpP0.Y = -(gdFNeckLength / 2)
        ' The ±0.25 X offset of the arc's middle point bows each neck arc towards its own side of
        ' CF. The back arc uses +0.25 so the two halves stay mirror images.
        dpP1.X = -0.25
        dpP1.Y = dpP0.Y
        dpP2.X = -(gdFNeckLength / 2)
        dpP2.Y = 0.0#
        AddArcBP(dpP0, dpP1, dpP2)          'Neck arc
        dpP0.X = dpP2.X
        dpP0.Y = dpP2.Y
        dpP1.X = -(udtSetting.CollarWidth + (gdFNeckLength / 2))
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)               'Line from front neck point to shoulder point

        dpP0.X = 0
        dpP0.Y = -(gdFNeckLength / 2)
        dpP1.X = 0
        ' The CF ends at 1.5 × gdFNeckLength below the origin. Both shoulder lines must end on
        ' this same point for the outline to close.
        dpP1.Y = -(gdFNeckLength + (gdFNeckLength / 2))
        DrawCF(dpP0, dpP1)                  'Centre Front fold line

        dpP0.X = -(udtSetting.CollarWidth + (gdFNeckLength / 2))
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = -(gdFNeckLength + (gdFNeckLength / 2))
        AddLineBP(dpP0, dpP1)               'Line from shoulder point to CF end of line

        dpP0.X = 0.0#
        dpP0.Y = -(gdFNeckLength / 2)
        dpP1.X = 0.25
        dpP1.Y = -(gdFNeckLength / 2)
        dpP2.X = gdFNeckLength / 2
        dpP2.Y = 0.0#
        AddArcBP(dpP0, dpP1, dpP2)          'Draw back neck arc
        dpP0.X = gdFNeckLength / 2
        dpP0.Y = 0.0#
        dpP1.X = udtSetting.CollarWidth + (gdFNeckLength / 2)
        dpP1.Y = 0.0#
        AddLineBP(dpP0, dpP1)               'Line from neck point to back shoulder point
        dpP0.X = udtSetting.CollarWidth + (gdFNeckLength / 2)
        dpP0.Y = 0.0#
        dpP1.X = 0
        dpP1.Y = -(gdFNeckLength + (gdFNeckLength / 2))
        AddLineBP(dpP0, dpP1)               'Line from back shoulder point to CF end of line

        ' Seams are added only for a positive SeamAll. With zero or a negative value the piece
        ' stays on its cut line.
        If udtSetting.SeamAll > 0 Then
            AddSeams(116, colUCollar, False)
        End If

        dpP0.X = 0.5
        ' The label goes 1 below the bottom of the neck arcs, inside the outline.
        dpP0.Y = -(gdFNeckLength / 2) - 1
        gsPieceName = udtStyleText.CollarStyle & " Collar"
        DrawText(dpP0, 116)            'Write the piece name
    End Sub

    Friend Sub SquareNeckCollar()
        ' This routine produces a square neck collar. This collar has a pronounced effect
        ' on the finished bodice with gaping seen between the bodice and collar leaf on
        ' the front bodice as well as possible dragging of the CB.

        gActiveCAD.SetLayer(-1, 116)
        gActiveCAD.SetColor(-1, colUCollar)

        Call GetExtensions(FExtension, BExtension)
        Dim BustAdj As Double
        Call BustCupAdjustment(BustAdj)

        ' Calculate the measurements.
        ' /// This is some seat-of-the-pants stuff based on trial and error at this point.
        Ff = (udtMeas.Cf + 2.75)
        Depth = (udtMeas.Cf / 3) * 2
        ' This reduces to Depth + Cb/2 + 0.375. With Cf = 12 and Cb = 15: Depth = 8 and Cb =
        ' 15.875.
        Cb = Depth + 1 - (udtMeas.Cb / 2) + udtMeas.Cb - 0.625
        Fb = Cb + 1 + udtSetting.BNeckDepth
        ' Ff - Cf is always 2.75 and Fb - Cb is 1 + BNeckDepth, so YOffset = 1.75 - BNeckDepth
        ' whatever the measurements. BNeckDepth 0.5 gives 1.25.
        YOffset = Ff - udtMeas.Cf - (Fb - Cb)
        ' This is the horizontal span from the back neck point to the body width. Each CB point is
        ' placed this far to the left of the front neck point.
        BackNeck = gdBodyWidth - Math.Abs(gdpBNeckPt.X)

        ShldNeckPt.X = gdpFNeckPt.X
        ' Because Ff - Cf is fixed, this is always CollarWidth + 2.75.
        ShldNeckPt.Y = udtSetting.CollarWidth + (Ff - udtMeas.Cf)
        dpP0.X = FExtension
        dpP0.Y = udtMeas.Cf - udtSetting.FNeckDepth
        P0.X = 0
        P0.Y = 0
        P1.X = 0
        P1.Y = 1
        Call FindInt(dpP0, gdpFNeckPt, P0, P1, CfNeckPt)
        LegLength = LINELENGTH(CfNeckPt, dpP0)
        dpP1.X = 0
        dpP1.Y = udtSetting.CollarWidth - udtSetting.FNeckDepth
        Call Locate(ShldNeckPt, dpP1, gdFNeckLength, CfNeckPt)  'Locate the neckpoint at the CF

        ' Only the Y from Locate is kept. X is forced 1 to the right of the shoulder neck point.
        CfNeckPt.X = ShldNeckPt.X + 1

        ' Calculate the angles.  Note: these angles change to reflect the current outline
        ' based on the shoulder slope that is chosen.
        dpP0.X = gdpFNeckPt.X - 2
        dpP0.Y = gdpFNeckPt.Y
        FAngle = CalcAngle(gdpFNeckPt, dpP0, gdpFShldPt)            ' Calculate front neck/shoulder angle

        ' This local declaration hides the module-level OverlapAngle. The module field is only set
        ' in SailorInsetCollar.
        Dim OverlapAngle As Double = INCHtoRAD(gdpFNeckPt, dpP0, 0.25)   ' Compute overlap angle for collar
        dpP0.X = gdpBNeckPt.X + 2
        dpP0.Y = gdpBNeckPt.Y                      ' Calculate back neck to shoulder angle
        dpP1.X = gdpBNeckPt.X
        dpP1.Y = gdpBNeckPt.Y
        BAngle = CalcAngle(dpP1, gdpBShldPt, dpP0)
        ' Every back point uses ShldNeckPt as its base and this same angle. Changing dAngle for
        ' one point and not the others breaks the join between the back neck and the style line.
        dAngle = DEG2RAD(180.0#) + Math.Abs(FAngle) + Math.Abs(BAngle) + OverlapAngle

        dpP0.X = gdpFNeckPt.X
        dpP0.Y = (udtSetting.CollarWidth + (Ff - udtMeas.Cf))
        AddLineBP(dpP0, CfNeckPt)           'Draw collar leaf front shoulder
        ' Last reads the most recently added entity. It must follow the AddLineBP straight away,
        ' or the copy count goes onto another entity.
        bReturnVal = gActiveCAD.Last(glEHandle0)            'Set XData
        If bReturnVal Then Call SetNumCopiesXData(glEHandle0, 3)

        LocatePtArc(dpP0, dpP1, dpP2, 0.25, P0)  'Locate arc midpoint
        LinePt(P0, dpP0, 0.25, -gdRAngle, P3)
        Call Locate(P0, P3, udtSetting.CollarWidth, P3)
        dpP0.X = gdpFNeckPt.X
        dpP0.Y = (udtSetting.CollarWidth + (Ff - udtMeas.Cf))

        Call FilledRectangleMarking(dpP0)

        dpP0.X = gdpFNeckPt.X
        dpP0.Y = (udtSetting.CollarWidth + (Ff - udtMeas.Cf))
        Call Locate(CfNeckPt, dpP0, udtSetting.CollarWidth, P0)
        Call LinePt(CfNeckPt, P0, udtSetting.CollarWidth, gdRAngle, CfStylePt)
        AddLineBP(CfNeckPt, CfStylePt)       'Draw CF panel line

        ' Draw the back neck
        '-------------------------------
        dpP0.X = gdpFNeckPt.X - BackNeck
        dpP0.Y = udtSetting.CollarWidth + YOffset
        LegLength = LINELENGTH(ShldNeckPt, dpP0)
        LinePt(ShldNeckPt, dpP0, LegLength, dAngle, CbNeckPt)
        dpP1.X = gdpFNeckPt.X - BackNeck + 0.5
        dpP1.Y = udtSetting.CollarWidth + YOffset
        LegLength = LINELENGTH(ShldNeckPt, dpP1)
        LinePt(ShldNeckPt, dpP1, LegLength, dAngle, dpP1)
        AddArcBP(CbNeckPt, dpP1, ShldNeckPt)    'Draw Collar Leaf Back Neck Line
        LocatePtArc(CbNeckPt, dpP1, ShldNeckPt, 0.25, P0)
        LocatePtArc(ShldNeckPt, dpP1, CbNeckPt, 0.25, P0)
        LinePt(ShldNeckPt, P0, 0.25, gdRAngle, P0)
        Call Locate(ShldNeckPt, P0, udtSetting.CollarWidth, P0)    'Locate arc midpoint
        P2.X = P0.X
        ' The 0.25 lift gives the arc a middle point off the chord, so the neck arc is not drawn
        ' flat.
        P2.Y = P0.Y + 0.25

        ' Draw the style line
        '-------------------------------
        dpP1.X = gdpFNeckPt.X - BackNeck
        dpP1.Y = 0 + YOffset
        LegLength = LINELENGTH(ShldNeckPt, dpP1)
        LinePt(ShldNeckPt, dpP1, LegLength, dAngle, CbStylePt)
        AddLineBP(CbNeckPt, CbStylePt)       'Draw CF panel line
        AddArcBP(P0, P2, CbStylePt)         'neck arc located by repeating neck arc
        AddLineBP(P0, CfStylePt)          'Neck to CF line.

        ' Each end is inset 0.5 along the CB edge and offset 0.5 to the same side, then pulled in
        ' a further 0.25. The grainline ends up 1.5 shorter than the CB edge: a 4 edge gives 2.5.
        Call Locate(CbNeckPt, CbStylePt, 0.5, P4)   'grain line
        Call Locate(CbStylePt, CbNeckPt, 0.5, P5)
        LinePt(CbNeckPt, P4, 0.5, gdRAngle, P4)
        LinePt(CbStylePt, P5, 0.5, -gdRAngle, P5)
        Call Locate(P4, P5, 0.25, P4)
        Call Locate(P5, P4, 0.25, P5)
        DrawGrainline(P4, P5)               'Draw the grain line

        dpP0.X = P0.X + 1.5
        dpP0.Y = udtSetting.CollarWidth
        gsPieceName = udtStyleText.CollarStyle & " Collar"
        DrawText(dpP0, 116)            'Write the piece name

        If udtSetting.SeamAll > 0 Then
            AddSeams(116, colUCollar, True)
        End If
    End Sub

    Friend Sub SailorCollar()
        ' This routine produces a Sailor collar. It is basically a variation of the SquareNeck
        ' collar with the addition of a back extension at the CB for the folded back portion.

        gActiveCAD.SetLayer(-1, 116)
        gActiveCAD.SetColor(-1, colUCollar)

        Call GetExtensions(FExtension, BExtension)

        ' Calculate the measurements.
        ' /// This is some seat-of-the-pants stuff based on trial and error at this point.
        Ff = (udtMeas.Cf + 2.75)
        Depth = (udtMeas.Cf / 3) * 2
        Cb = Depth + 1 - (udtMeas.Cb / 2) + udtMeas.Cb - 0.625
        Fb = Cb + 1 + udtSetting.BNeckDepth
        YOffset = Ff - udtMeas.Cf - (Fb - Cb)
        BackNeck = gdBodyWidth - Math.Abs(gdpBNeckPt.X)

        ShldNeckPt.X = gdpFNeckPt.X
        ShldNeckPt.Y = udtSetting.CollarWidth + (Ff - udtMeas.Cf)

        dpP1.X = 0
        dpP1.Y = udtSetting.CollarWidth - udtSetting.FNeckDepth
        Call Locate(ShldNeckPt, dpP1, gdFNeckLength, CfNeckPt)  'Locate the neckpoint at the CF

        ' Calculate the angles.  Note: these angles change to reflect the current outline
        ' based on the shoulder slope that is chosen.
        dpP0.X = gdpFNeckPt.X - 2
        dpP0.Y = gdpFNeckPt.Y
        FAngle = CalcAngle(gdpFNeckPt, dpP0, gdpFShldPt)            ' Calculate front neck/shoulder angle

        Dim OverlapAngle As Double = INCHtoRAD(gdpFNeckPt, dpP0, 0.25)   ' Compute overlap angle for collar

        dpP0.X = gdpBNeckPt.X + 2
        dpP0.Y = gdpBNeckPt.Y                      ' Calculate back neck to shoulder angle
        dpP1.X = gdpBNeckPt.X
        dpP1.Y = gdpBNeckPt.Y
        BAngle = CalcAngle(dpP1, gdpBShldPt, dpP0)
        dAngle = DEG2RAD(180.0#) + Math.Abs(FAngle) + Math.Abs(BAngle) + OverlapAngle

        AddLineBP(ShldNeckPt, CfNeckPt)           ' Draw collar leaf front shoulder

        Call FilledRectangleMarking(ShldNeckPt)

        ' Draw the back neck
        '-------------------------------
        dpP0.X = gdpFNeckPt.X - BackNeck
        dpP0.Y = udtSetting.CollarWidth + YOffset
        LegLength = LINELENGTH(ShldNeckPt, dpP0)
        LinePt(ShldNeckPt, dpP0, LegLength, dAngle, CbNeckPt)
        dpP1.X = gdpFNeckPt.X - BackNeck + 0.5
        dpP1.Y = udtSetting.CollarWidth + YOffset
        LegLength = LINELENGTH(ShldNeckPt, dpP1)
        LinePt(ShldNeckPt, dpP1, LegLength, dAngle, dpP1)
        AddArcBP(CbNeckPt, dpP1, ShldNeckPt)    'Draw Collar Leaf Back Neck Line

        ' Draw the style line
        '-------------------------------
        dpP1.X = gdpFNeckPt.X - BackNeck
        dpP1.Y = 0 + YOffset
        LegLength = LINELENGTH(ShldNeckPt, dpP1)
        LinePt(ShldNeckPt, dpP1, LegLength, dAngle, CbStylePt)
        ' The CB is cut to exactly CollarWidth from the neck, whatever distance LinePt produced.
        Call Locate(CbNeckPt, CbStylePt, udtSetting.CollarWidth, CbStylePt)
        DrawCB(CbNeckPt, CbStylePt)         'Draw the CB
        bReturnVal = gActiveCAD.Last(glEHandle0)            'Set XData
        ' Only the CB carries mirror XData, so the piece is handled as half of a symmetric collar
        ' folded at CB.
        If bReturnVal Then Call SetMirrorLineXData(glEHandle0)

        ' The back extension is half the back width less 1, square to the CB. BWidth 14 gives 6.
        Call Locate(CbStylePt, CbNeckPt, udtMeas.BWidth / 2 - 1, P0)
        LinePt(CbStylePt, P0, udtMeas.BWidth / 2 - 1, -gdRAngle, P0)
        AddLineBP(CbStylePt, P0)        ' Draw the back extension.
        bReturnVal = gActiveCAD.Last(glEHandle0)                 'Set XData.
        If bReturnVal Then Call SetNumCopiesXData(glEHandle0, 1)

        Call Locate(P0, CbStylePt, 0.25, P1)                ' Draw the line to create the angle at the CB
        LinePt(P0, P1, 0.25, -gdRAngle, P1)
        AddArcBP(P0, P1, CfNeckPt)                          ' draw the arc from the extension to the neck point.

        If udtSetting.SeamAll > 0 Then                      ' draw the CB seams
            Select Case udtStyle.UClosure
                ' Only these closure codes get CB seam markings. Other codes still get seams, but
                ' without these marks.
                Case 0, 1, 2, 3, 5, 7, 8
                    ' A negative distance runs past the CB ends, so the marks extend outward by
                    ' the seam allowance.
                    Call Locate(CbNeckPt, CbStylePt, -udtSetting.SeamAll, P4)
                    Call Locate(CbStylePt, CbNeckPt, -udtSetting.SeamAll, P5)
                    Call DrawMarkings(CbNeckPt, P4)
                    Call DrawMarkings(CbStylePt, P5)
            End Select

            AddSeams(116, colUCollar, True)
        End If

        dpP0.X = CbStylePt.X + 10                           'Place pieces so they can be separated after all
        dpP0.Y = CbStylePt.Y                                'the front has been traced and connected.
        ' The piece is aligned on CbStylePt with a point 10 to its right, so it can be moved apart
        ' from the bodice pieces.
        AlignPieces(116, CbStylePt, P0, CbStylePt, dpP0)
        dpP0.X = CbStylePt.X + 3
        dpP0.Y = CbStylePt.Y + 3
        gsPieceName = udtStyleText.CollarStyle & " Collar"
        If udtStyle.BClosure = 0 Then
            ' This is set only for BClosure 0 and never reset here, so the value stays for later
            ' pieces.
            giBodySideXData = 209
        End If
        DrawText(dpP0, 116)                'Write the piece name
        dpP0.X = CbStylePt.X + 0.125
        dpP0.Y = CbStylePt.Y + 2
        DrawPlaceOnFoldText(dpP0, gdRAngle)
    End Sub

    ''' <summary>
    ''' Three pieces are drawn in turn on layers 116, 117 and 118. Each SetLayer must come before
    ''' that piece's entities, because the seams and labels are added per layer.
    ''' </summary>
    Friend Sub SailorInsetCollar()
        ' Separate routine to produce a Sailor collar inset.  The concept here is to separate
        ' the Sailor colllar into two pieces to be sure that the inset is cut identically to
        ' the collar leaf.
        ' This way there is minimal risk of differences in the final product.

        Dim BExtendPt As Point2d

        Call GetExtensions(FExtension, BExtension)

        ' Calculate the measurements.
        ' /// This is some seat-of-the-pants stuff based on trial and error at this point.
        Ff = (udtMeas.Cf + 2.75)
        Depth = (udtMeas.Cf / 3) * 2
        Cb = Depth + 1 - (udtMeas.Cb / 2) + udtMeas.Cb - 0.625
        Fb = Cb + 1 + udtSetting.BNeckDepth

        ShldNeckPt.X = gdpFNeckPt.X
        ShldNeckPt.Y = udtSetting.CollarWidth + (Ff - udtMeas.Cf)
        dpP1.X = 0
        dpP1.Y = udtSetting.CollarWidth - udtSetting.FNeckDepth
        ' The distance here is Cf, not gdFNeckLength as in the other collars. The X of the result
        ' is then forced onto the CF line at 0.
        Call Locate(ShldNeckPt, dpP1, udtMeas.Cf, CfNeckPt)  'Locate the neckpoint at the CF
        CfNeckPt.X = 0

        ' Calculate the angles.  Note: these angles change to reflect the current outline
        ' based on the shoulder slope that is chosen.
        dpP0.X = gdpFNeckPt.X - 2
        dpP0.Y = gdpFNeckPt.Y
        FAngle = CalcAngle(gdpFNeckPt, dpP0, gdpFShldPt)                     ' Calculate front neck/shoulder angle
        OverlapAngle = INCHtoRAD(gdpFNeckPt, dpP0, 0.25) ' Compute overlap angle for collar
        dpP0.X = gdpBNeckPt.X + 2
        dpP0.Y = gdpBNeckPt.Y                           ' Calculate back neck to shoulder angle
        dpP1.X = gdpBNeckPt.X
        dpP1.Y = gdpBNeckPt.Y
        BAngle = CalcAngle(dpP1, gdpBShldPt, dpP0)
        dAngle = DEG2RAD(180.0#) + Math.Abs(FAngle) + Math.Abs(BAngle) + OverlapAngle

        YOffset = Ff - udtMeas.Cf - (Fb - Cb)
        BackNeck = gdBodyWidth - Math.Abs(gdpBNeckPt.X)

        gActiveCAD.SetLayer(-1, 116)
        gActiveCAD.SetColor(-1, colUCollar)

        ' Draw the neck line
        '-------------------------------
        AddLineBP(ShldNeckPt, CfNeckPt)             ' Draw collar leaf front shoulder

        ' The circle marks where gdFNeckLength ends along the front shoulder line.
        Call Locate(ShldNeckPt, CfNeckPt, gdFNeckLength, dpP0)
        Call FilledCircleMarking(dpP0)  ' Draw the circle at the FNeckPt

        ' Draw the back neck
        '-------------------------------
        dpP0.X = gdpFNeckPt.X - BackNeck
        dpP0.Y = udtSetting.CollarWidth + YOffset
        LegLength = LINELENGTH(ShldNeckPt, dpP0)
        LinePt(ShldNeckPt, dpP0, LegLength, dAngle, CbNeckPt)
        dpP1.X = gdpFNeckPt.X - BackNeck + 0.5
        dpP1.Y = udtSetting.CollarWidth + YOffset
        LegLength = LINELENGTH(ShldNeckPt, dpP1)
        LinePt(ShldNeckPt, dpP1, LegLength, dAngle, dpP1)
        AddArcBP(CbNeckPt, dpP1, ShldNeckPt)    'Draw Collar Leaf Back Neck Line
        Call FilledRectangleMarking(ShldNeckPt)     ' Draw the filled rectangle at the SF corner.

        ' Draw the style line
        '-------------------------------
        dpP1.X = gdpFNeckPt.X - BackNeck
        dpP1.Y = 0 + YOffset
        LegLength = LINELENGTH(ShldNeckPt, dpP1)
        LinePt(ShldNeckPt, dpP1, LegLength, dAngle, CbStylePt)
        ' The CB is always 12 long here, whatever CollarWidth is.
        Call Locate(CbNeckPt, CbStylePt, 12, CbStylePt)         ' fix the incorrect bHt#

        Select Case udtStyle.BClosure
            Case 0
                Call DrawCB(CbNeckPt, CbStylePt)   'Draw the CB
                bReturnVal = gActiveCAD.Last(glEHandle0)                 'Set XData
                If bReturnVal Then Call SetMirrorLineXData(glEHandle0)
            Case 1, 2, 3
                AddLineBP(CbNeckPt, CbStylePt)         'Draw CF panel line (change to 12" for Sailor inset)
                bReturnVal = gActiveCAD.Last(glEHandle0)             ' Set XData
                If bReturnVal Then Call SetNumCopiesXData(glEHandle0, 3)
        End Select

        ' The extension is the full half back width, with no 1 taken off as in SailorCollar.
        ' BWidth 14 gives 7.
        Call Locate(CbStylePt, CbNeckPt, udtMeas.BWidth / 2, P0)                ' Draw the back extension.
        Call LinePt(CbStylePt, P0, udtMeas.BWidth / 2, -gdRAngle, BExtendPt)
        AddLineBP(CbStylePt, BExtendPt)                 'Draw CB extention (Quarter Line) to point
        Call Locate(BExtendPt, CbStylePt, 8, P1)                ' Draw the line to create the angle at the CB
        Call LinePt(BExtendPt, P1, 8, -gdRAngle, P1)
        Call Locate(P1, BExtendPt, 3, P4)               ' Locate point for floor length line (to create angle)
        AddLineBP(BExtendPt, P4)                ' draw FL quarter line
        ' A negative distance puts P3 1 beyond CfNeckPt, on the far side from the shoulder neck
        ' point.
        Call Locate(CfNeckPt, ShldNeckPt, -1, P3)

        ' This code makes the "rolled over" section of the collar leaf.
        '----------------------------------------------------------------
        AddLineBP(CfNeckPt, P3)       ' Draws line from front neck point past the neck.
        Call Locate(P3, CfNeckPt, 2, P2)    ' Locate point on line for center of arc.
        Call LinePt(P3, P2, 2, gdRAngle, P2)         ' Locate point on line for center of arc (24 line at 90 degrees).
        P0 = LocateMid1(P3, P2)                           ' Find the mid point on the 24 line.
        Call LinePt(P0, P3, 1, -gdRAngle, P5)        ' Find a point one inch from 12 line.
        Call Locate(P0, P5, 5, P5)                          ' Find a point 5" from the midpoint on the line one inch from 24 line.
        Call Locate(P3, CfNeckPt, -0.25, P0)        ' Find midpoint of arc.
        AddArcBP(P3, P0, P5)             ' Draw upper arc.
        Call Locate(P1, P2, 3, P3)                        ' Find a point 3 inches from midpoint of lower line.
        ' Only X moves, so the point leaves the line it was located on.
        P2.X = P2.X - 0.5                                   ' Move point half an inch closer to the new point.
        AddLineBP(P3, P2)                ' Draw lower leg of inset leaf line.
        Call Locate(P2, P3, -0.25, P0)              ' Locate quarter inch arc for lower leg of insert leaf.
        AddArcBP(P2, P0, P5)                   ' Draw quarter inch arc from line to arc.
        P1.X = P1.X + 0.25                                  ' Move back extension to allow for seam allowance
        AddLineBP(P4, P3)               ' Draw floor length line.

        If udtSetting.SeamAll > 0 Then
            Select Case udtStyle.UClosure
                ' The inset marks CB seams for fewer closure codes than SailorCollar does.
                Case 0, 5
                    Call Locate(CbNeckPt, CbStylePt, -udtSetting.SeamAll, P4)
                    Call Locate(CbStylePt, CbNeckPt, -udtSetting.SeamAll, P5)
                    Call DrawMarkings(CbNeckPt, P4)
                    Call DrawMarkings(CbStylePt, P5)
            End Select

            AddSeams(116, colUCollar, True)
        End If

        dpP0.X = CbStylePt.X + 10                       ' Place pieces so they can be separated after all
        dpP0.Y = CbStylePt.Y                            ' the front has been traced and connected.
        AlignPieces(116, CbStylePt, BExtendPt, CbStylePt, dpP0)
        dpP0.X = CbStylePt.X + 3
        dpP0.Y = CbStylePt.Y + 3
        gsPieceName = udtStyleText.CollarStyle & " Collar"
        If udtStyle.BClosure = 0 Then
            giBodySideXData = 209
        End If
        DrawText(dpP0, 116)           'Write the piece name
        dpP0.X = CbStylePt.X + 0.125
        dpP0.Y = CbStylePt.Y + 2
        DrawPlaceOnFoldText(dpP0, gdRAngle)


        '
        ' Draw the Collar Lining
        '
        gActiveCAD.SetLayer(-1, 117)
        gActiveCAD.SetColor(-1, colLCollar)

        ' P0 lies FNeckDepth along the front shoulder line from the shoulder neck point. Its X
        ' sets the half width of the lining.
        Call Locate(ShldNeckPt, CfNeckPt, udtSetting.FNeckDepth, P0)
        dpP0.X = P0.X - udtSetting.SeamAll
        dpP0.Y = P0.Y
        ' For P0.X ≤ 0, P0.X + |2·P0.X| equals -P0.X, which mirrors the left edge across X = 0.
        ' With P0.X = -3 and SeamAll 0.625, the edges fall at -3.625 and 3.625. For a positive
        ' P0.X the right edge moves to 3·P0.X instead.
        dpP1.X = P0.X + Math.Abs(P0.X * 2) + udtSetting.SeamAll
        dpP1.Y = P0.Y
        DrawCB(dpP0, dpP1)
        bReturnVal = gActiveCAD.Last(glEHandle0)
        If bReturnVal Then Call SetMirrorLineXData(glEHandle0)

        dpP1.X = dpP0.X
        dpP1.Y = CfNeckPt.Y
        AddLineBP(dpP0, dpP1)               ' Draw Center Fold line.
        dpP0.X = P0.X + Math.Abs(P0.X * 2) + udtSetting.SeamAll
        dpP0.Y = P0.Y
        dpP1.X = P0.X + Math.Abs(P0.X * 2)
        dpP1.Y = CfNeckPt.Y
        AddLineBP(dpP0, dpP1)               ' Draw CB Seam Allowance Line
        dpP0.X = P0.X - udtSetting.SeamAll
        dpP0.Y = CfNeckPt.Y
        dpP1.X = P0.X + Math.Abs(P0.X * 2)
        dpP1.Y = CfNeckPt.Y
        AddLineBP(dpP0, dpP1)               'Draw CF Seam Allowance Line

        If udtSetting.SeamAll > 0 Then
            AddSeams(117, colLCollar, False)
        End If

        dpP0.X = P0.X + 0.5
        dpP0.Y = P0.Y - 0.5
        gsPieceName = "Sailor Collar Inset"
        DrawText(dpP0, 117)            'Write the piece name
        ' The lining is moved to a fixed spot that does not depend on the measurements.
        dpP0.X = 8
        dpP0.Y = 30
        SeparatePieces(117, dpP0)


        '
        ' Draw the Tie Ring
        '
        gActiveCAD.SetLayer(-1, 118)
        gActiveCAD.SetColor(-1, colCollarPlacket)

        ' The tie ring is a fixed 4.5 square at the origin, independent of all measurements and
        ' settings.
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = 4.5
        AddLineBP(dpP0, dpP1)    ' draw the black angle
        bReturnVal = gActiveCAD.Last(glEHandle0)
        ' Only this first edge is flagged not to be copied. The other three edges carry no XData.
        If bReturnVal Then Call SetDoNotCopyXData(glEHandle0)

        dpP0.X = 0
        dpP0.Y = 4.5
        dpP1.X = 4.5
        dpP1.Y = 4.5
        AddLineBP(dpP0, dpP1)    ' draw the top
        dpP0.X = 4.5
        dpP0.Y = 4.5
        dpP1.X = 4.5
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)    ' draw the side
        dpP0.X = 4.5
        dpP0.Y = 0
        dpP1.X = 0.0#
        dpP1.Y = 0.0#
        AddLineBP(dpP0, dpP1)    ' draw the black angle

        dpP0.X = 1
        dpP0.Y = 2
        gsPieceName = "Sailor Tie Ring"
        DrawText(dpP0, 118)
        If udtSetting.SeamAll > 0 Then
            AddSeams(118, colCollarPlacket, True)
        End If

        ' The tie ring is moved to its own fixed spot, 6 to the right of the lining's spot.
        dpP0.X = 14
        dpP0.Y = 30
        SeparatePieces(118, dpP0)
    End Sub


End Module
