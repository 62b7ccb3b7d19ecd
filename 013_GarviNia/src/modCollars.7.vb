' Draws flat pattern pieces for collar styles, two neck bindings and a neckline gather band into
' the active CAD drawing. Each Sub selects a layer (116 for collars, 129 for bindings, 139 for the
' band) and a colour, then builds the outline from AddLineBP and AddArcBP calls using module-level
' scratch points (dpP0, dpP1, dpP2, P0, P1, P2) that are overwritten step by step, so the order of
' assignments matters. Sizes come from the shared neckline lengths gdBNeckLength and gdFNeckLength
' and from udtSetting, which must already hold values when these Subs are called. Markings and a
' label set through gsPieceName follow, and seam allowance is added only when udtSetting.SeamAll
' is positive.
Partial Module modCollars
    ''' <summary>
    ''' Builds a rectangle dWidth long and twice CollarWidth tall, with a marking line along its
    ''' middle at y = CollarWidth.
    ''' </summary>
    Friend Sub RibbingCollar()
        Dim dWidth As Double

        gActiveCAD.SetLayer(-1, 116)
        gActiveCAD.SetColor(-1, colUCollar)
        ' Example: back neck 3.5 and front neck 4.5 give 7 + 9 - 1 = 15.
        dWidth = gdBNeckLength * 2 + gdFNeckLength * 2 - 1 'Collar is narrower than the neckline
        'Draw collar
        'ribbing
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = udtSetting.CollarWidth * 2
        AddLineBP(dpP0, dpP1)  '1
        ' gActiveCAD.Last puts the handle of the most recently added entity, the first side line,
        ' into glEHandle0; that entity is flagged only when the call returns True.
        bReturnVal = gActiveCAD.Last(glEHandle0)
        If bReturnVal = True Then SetDoNotCopyXData(glEHandle0)
        dpP0.X = dWidth
        dpP0.Y = 0
        dpP1.X = dWidth
        dpP1.Y = udtSetting.CollarWidth * 2
        AddLineBP(dpP0, dpP1)  '2
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = dWidth
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)  '3
        dpP1.X = dWidth
        dpP1.Y = udtSetting.CollarWidth * 2
        dpP0.X = 0
        dpP0.Y = udtSetting.CollarWidth * 2
        AddLineBP(dpP0, dpP1)  '4
        dpP1.X = dWidth
        dpP1.Y = udtSetting.CollarWidth
        dpP0.X = 0
        dpP0.Y = udtSetting.CollarWidth
        ' Both points lie on y = CollarWidth, so the marking runs along the horizontal centre of
        ' the piece.
        DrawMarkings(dpP0, dpP1) '3
        'centre front mark
        dpP0.X = dWidth / 2
        dpP0.Y = 0
        dpP1.X = dWidth / 2
        dpP1.Y = udtSetting.CollarWidth * 2
        DrawDiamondMarking(dpP0)
        DrawDiamondMarking(dpP1)
        'shoulder marks
        dpP0.X = gdBNeckLength - 0.5
        dpP0.Y = 0
        dpP1.X = gdBNeckLength - 0.5
        dpP1.Y = udtSetting.CollarWidth * 2
        FilledRectangleMarking(dpP0)
        FilledRectangleMarking(dpP1)
        dpP0.X = (gdBNeckLength - 0.5) + (gdFNeckLength * 2)
        dpP0.Y = 0
        dpP1.X = (gdBNeckLength - 0.5) + (gdFNeckLength * 2)
        dpP1.Y = udtSetting.CollarWidth * 2
        FilledRectangleMarking(dpP0)
        FilledRectangleMarking(dpP1)

        'add 45' bias grain mark
        dpP0.X = gdBNeckLength
        dpP0.Y = 0.5
        dpP1.X = gdBNeckLength
        dpP1.Y = (udtSetting.CollarWidth * 2) - 0.5
        DrawBiasGrainline(dpP0, dpP1, -gd45Angle)

        'text
        dpP0.X = gdBNeckLength + 3
        dpP0.Y = udtSetting.CollarWidth
        gsPieceName = udtStyleText.CollarStyle & " Collar"
        DrawText(dpP0, 116)
        'seamline
        If udtSetting.SeamAll > 0 Then AddSeams(116, colUCollar)

    End Sub

    ''' <summary>
    ''' Same strip as RibbingCollar, but each short end is replaced by two slanted lines that meet
    ''' on the centre line, giving pointed ends.
    ''' </summary>
    Friend Sub VNeckRibbingCollar()
        Dim dWidth As Double

        gActiveCAD.SetLayer(-1, 116)
        gActiveCAD.SetColor(-1, colUCollar)
        dWidth = gdBNeckLength * 2 + gdFNeckLength * 2 - 1 'Collar is narrower than the neckline
        Dim dCollarWidth As Double
        dCollarWidth = udtSetting.CollarWidth 'collar width
        'Draw collar
        'ribbing
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = dCollarWidth * 2
        ' P0-P1 is the horizontal centre line across the full width; FindInt intersects each
        ' slanted line with it to find the tip of each end.
        P0.X = 0
        P0.Y = dCollarWidth
        P1.X = dWidth
        P1.Y = dCollarWidth

        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = dCollarWidth
        ' LinePt writes its result back into dpP1, so the vertical edge is replaced by a point at
        ' distance dCollarWidth and -45 degrees from dpP0. Only the direction of dpP0-dpP1 is used
        ' afterwards.
        LinePt(dpP0, dpP1, dCollarWidth, DEG2RAD(-45), dpP1)
        Dim dpPtInt As Point2d
        FindInt(dpP0, dpP1, P0, P1, dpPtInt)
        ' Sides 1 and 2 run from the bottom and top corners to the same intersection, forming the
        ' left point.
        AddLineBP(dpP0, dpPtInt) ' 1
        dpP1.X = 0
        dpP1.Y = dCollarWidth * 2
        AddLineBP(dpP1, dpPtInt) ' 2

        'end of V-Neck shape
        dpP0.X = dWidth
        dpP0.Y = 0
        dpP1.X = dWidth
        dpP1.Y = dCollarWidth
        ' The right end repeats the construction with +45 degrees, so the two points face opposite
        ' ways.
        LinePt(dpP0, dpP1, dCollarWidth, DEG2RAD(45), dpP1)
        Dim d2PtInt As Point2d
        FindInt(dpP0, dpP1, P0, P1, d2PtInt)
        dpP0.X = dWidth
        dpP0.Y = 0
        AddLineBP(dpP0, d2PtInt) ' 3
        dpP1.X = dWidth
        dpP1.Y = dCollarWidth * 2
        AddLineBP(dpP1, d2PtInt) ' 4

        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = dWidth
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1) ' 5
        dpP1.X = dWidth
        dpP1.Y = dCollarWidth * 2
        dpP0.X = 0
        dpP0.Y = dCollarWidth * 2
        AddLineBP(dpP0, dpP1) ' 6
        ' This marking runs between the two tips, not from x = 0 to dWidth.
        DrawMarkings(dpPtInt, d2PtInt) '3
        'centre front mark
        dpP0.X = dWidth / 2
        dpP0.Y = 0
        dpP1.X = dWidth / 2
        dpP1.Y = dCollarWidth * 2
        CircleMarking(dpP0)
        CircleMarking(dpP1)
        'shoulder marks
        dpP0.X = dWidth / 2 + gdBNeckLength
        dpP0.Y = 0
        dpP1.X = dpP0.X
        dpP1.Y = dCollarWidth * 2
        FilledRectangleMarking(dpP0)
        FilledRectangleMarking(dpP1)
        dpP0.X = dWidth / 2 - gdBNeckLength
        dpP0.Y = 0
        dpP1.X = dpP0.X
        dpP1.Y = dCollarWidth * 2
        FilledRectangleMarking(dpP0)
        FilledRectangleMarking(dpP1)

        'add 45' bias grain mark
        dpP0.X = gdBNeckLength
        dpP0.Y = 0.5
        dpP1.X = gdBNeckLength
        dpP1.Y = (dCollarWidth * 2) - 0.5
        DrawBiasGrainline(dpP0, dpP1, -gd45Angle)

        'text
        dpP0.X = gdBNeckLength + 3
        dpP0.Y = dCollarWidth
        gsPieceName = udtStyleText.CollarStyle & " Collar"
        DrawText(dpP0, 116)
        'seamline
        If udtSetting.SeamAll > 0 Then AddSeams(116, colUCollar)

    End Sub

    ''' <summary>
    ''' Builds a diamond whose long axis is the horizontal fold at y = Cf, with tips FNeckDepth
    ''' above and below it at x = 0.
    ''' </summary>
    Friend Sub InsetCowlCollar()
        Dim dFCf As Double, dFNeckY As Double, dFNeckX As Double

        gActiveCAD.SetLayer(-1, 116)
        gActiveCAD.SetColor(-1, colUCollar)

        'Call function for Additional Fullness
        Call BustCupAdjustment(dFCf)

        'Locations of collar front points
        dFCf = udtMeas.Cf - udtSetting.FNeckDepth
        ' The fold runs from +dFNeckX to -dFNeckX, so its full span is four times the magnitude of
        ' gdpFNeckPt.X.
        dFNeckX = Math.Abs(gdpFNeckPt.X * 2)
        dFNeckY = udtMeas.Cf

        dpP0.X = dFNeckX
        dpP0.Y = udtMeas.Cf
        dpP1.X = -dFNeckX
        dpP1.Y = udtMeas.Cf
        DrawCF(dpP0, dpP1)
        ' The fold drawn by DrawCF is the entity flagged here.
        bReturnVal = gActiveCAD.Last(glEHandle0)
        If bReturnVal = True Then SetDoNotCopyXData(glEHandle0)

        'left side of collar
        dpP0.X = dFNeckX
        dpP0.Y = udtMeas.Cf
        dpP1.X = 0
        dpP1.Y = dFCf
        AddLineBP(dpP0, dpP1)  '1
        dpP0.X = 0
        dpP0.Y = dFCf
        dpP1.X = -dFNeckX
        dpP1.Y = udtMeas.Cf
        AddLineBP(dpP0, dpP1)  '2
        dpP0.X = dFNeckX
        dpP0.Y = udtMeas.Cf
        dpP1.X = 0
        dpP1.Y = udtMeas.Cf + udtSetting.FNeckDepth
        AddLineBP(dpP0, dpP1)  '3
        dpP0.X = 0
        dpP0.Y = udtMeas.Cf + udtSetting.FNeckDepth
        dpP1.X = -dFNeckX
        dpP1.Y = udtMeas.Cf
        AddLineBP(dpP0, dpP1)  '4

        'text
        dpP0.X = -1
        dpP0.Y = udtMeas.Cf - 1

        gsPieceName = udtStyleText.CollarStyle & " Collar"
        DrawText(dpP0, 116)

        ' The Foldline label is placed 0.25 off the fold line at angle 0, so it reads along the
        ' fold.
        dpP0.X = 0
        dpP0.Y = udtMeas.Cf - 0.25
        gsPieceName = "Foldline"
        DrawTextToAngle(dpP0, 0)

        'seamline
        If udtSetting.SeamAll > 0 Then AddSeams(116, colUCollar)

    End Sub

    ''' <summary>
    ''' Builds a strip one back plus one front neck length long and CollarWidth tall, drawn after
    ''' DrawCollarCB.
    ''' </summary>
    Friend Sub CrossOverCollar()
        Dim dWidth As Double

        gActiveCAD.SetLayer(-1, 116)
        gActiveCAD.SetColor(-1, colUCollar)


        dWidth = gdBNeckLength + gdFNeckLength

        DrawCollarCB(udtSetting.CollarWidth)

        'along edge
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = dWidth
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)   '13

        'at CB (draw line counterclockwise)
        dpP0.X = dWidth
        dpP0.Y = 0
        ' The end is slanted by moving its lower corner 0.5 inward. Example: width 8 runs the end
        ' from (8, 0) to (7.5, CollarWidth).
        dpP1.X = dWidth - 0.5 'notch for metal button
        dpP1.Y = udtSetting.CollarWidth
        AddLineBP(dpP0, dpP1)  '14
        DrawDiamondMarking(dpP0)

        'along bottom of collar
        dpP1.X = dWidth - 0.5 'notch for metal button
        dpP1.Y = udtSetting.CollarWidth
        dpP0.X = 0
        dpP0.Y = udtSetting.CollarWidth
        AddLineBP(dpP0, dpP1)  '15

        'add center front mark
        dpP0.X = gdBNeckLength + 0.5
        dpP0.Y = 0
        FilledRectangleMarking(dpP0)

        ' add text
        dpP0.X = 2
        dpP0.Y = udtSetting.CollarWidth / 2
        gsPieceName = udtStyleText.CollarStyle & " Collar"
        ' giBodySideXData is set before DrawText and is not cleared here when BClosure is
        ' non-zero.
        If udtStyle.BClosure = 0 Then 'button
            giBodySideXData = 209
        End If
        DrawText(dpP0, 116)


		If udtSetting.SeamAll > 0 Then AddSeams(116, colUCollar, True)

    End Sub


    ''' <summary>
    ''' Works through the module-level points ShldNeckPt, CfNeckPt and CfStylePt and the angle
    ''' dAngle, each reassigned in sequence.
    ''' </summary>
    Friend Sub ScrunchCollar()
        gActiveCAD.SetLayer(-1, 116)
        gActiveCAD.SetColor(-1, colUCollar)


        'collar outer corner meets center front
        CfNeckPt.X = gdBNeckLength + gdFNeckLength
        CfNeckPt.Y = 0
        'collar inner corner meets shoulder/neck line
        ShldNeckPt.X = gdBNeckLength
        ShldNeckPt.Y = 0

        DrawCollarCB(udtSetting.CollarWidth)

        'along edge
        dpP0.X = 0
        dpP0.Y = 0
        AddLineBP(dpP0, ShldNeckPt)   '13
        'draw the collar
        dAngle = INCHtoRAD(ShldNeckPt, CfNeckPt, 1)
        LinePt(ShldNeckPt, CfNeckPt, gdFNeckLength - 0.125, -dAngle, CfNeckPt) 'allows for 1/8" notch in collar
        ' The point 0.25 along y = 0 past ShldNeckPt is the second point given to AddArcBP,
        ' between the shoulder point and the moved CfNeckPt.
        dpP1.X = ShldNeckPt.X + 0.25
        dpP1.Y = ShldNeckPt.Y
        AddArcBP(ShldNeckPt, dpP1, CfNeckPt) '18

        ' P1 lies half of CollarSpread beyond CfNeckPt at the collar width; Locate derives
        ' CfStylePt from CfNeckPt, P1 and CollarPoint + 1.5. Example: CollarPoint 2 gives a
        ' distance of 3.5.
        P1.X = CfNeckPt.X + udtSetting.CollarSpread / 2
        P1.Y = udtSetting.CollarWidth
        'end of collar
        Locate(CfNeckPt, P1, udtSetting.CollarPoint + 1.5, CfStylePt)
        AddLineBP(CfNeckPt, CfStylePt)  '19

        dpP0.X = 0
        dpP0.Y = udtSetting.CollarWidth
        ' The lower edge closes the outline from the centre back corner to the style point.
        AddLineBP(dpP0, CfStylePt)  '20

        'add shoulder line marking
        FilledCircleMarking(ShldNeckPt)

        'seamline
        If udtSetting.SeamAll > 0 Then AddSeams(116, colUCollar, True)

        'add text
        dpP0.X = 1
        dpP0.Y = udtSetting.CollarWidth - 0.5
        gsPieceName = udtStyleText.CollarStyle & " Collar"
        DrawText(dpP0, 116)
    End Sub

    Friend Sub VeeRibbingCollar()
        Dim dWidth As Double

        gActiveCAD.SetLayer(-1, 116)
        gActiveCAD.SetColor(-1, colUCollar)

		' Example: back 3.5 and front 4.5 give 6.4; for Spaghetti Strap, arm tops of 2 and 2 raise
		' it to 9.6.
		Select Case udtStyleText.UStyle
			Case "Spaghetti Strap"
                dWidth = (gdFNeckLength + gdBNeckLength + gdFArmTop + gdBArmTop) * 0.8
			Case Else
				dWidth = (gdBNeckLength + gdFNeckLength) * 0.8
        End Select


        ' P0 and P1 end the straight top and bottom edges at the back neck length, and P2 is the
        ' tip on the centre line. dWidth has to exceed gdBNeckLength for the tip to lie beyond the
        ' straight part, for example 6.4 against 3.5.
        P0.X = gdBNeckLength
        P0.Y = 0
        P1.X = gdBNeckLength
        P1.Y = udtSetting.CollarWidth * 2
        P2.X = dWidth
        P2.Y = udtSetting.CollarWidth


		dpP0.X = 0
		dpP0.Y = -udtSetting.SeamAll
		dpP1.X = 0
		dpP1.Y = udtSetting.CollarWidth * 2 + udtSetting.SeamAll
		' DrawCollarCB receives the doubled width because this piece is twice CollarWidth tall.
		DrawCollarCB(udtSetting.CollarWidth * 2)

		'along edge 
        dpP0.X = 0
        dpP0.Y = 0
        AddLineBP(dpP0, P0)
		bReturnVal = gActiveCAD.Last(glEHandle0)
		If bReturnVal = True Then SetDoNotCopyXData(glEHandle0)
        ' Each arc starts at the end of its straight edge, takes a point 0.25 further along as its
        ' second point and ends at the tip P2.
        dpP1.X = P0.X + 0.25
        dpP1.Y = P0.Y
        AddArcBP(P0, dpP1, P2) '9
        dpP0.X = 0
        dpP0.Y = udtSetting.CollarWidth * 2
        AddLineBP(dpP0, P1)
        dpP1.X = P1.X + 0.25
        dpP1.Y = P1.Y
        AddArcBP(P1, dpP1, P2) '10
        'rectangle collar
        dpP1.X = dWidth
        dpP1.Y = udtSetting.CollarWidth
        dpP0.X = 0
        dpP0.Y = udtSetting.CollarWidth
        ' The centre marking runs from x = 0 to the tip.
        DrawMarkings(dpP0, dpP1) '7

        'add text
        dpP0.X = 3
        dpP0.Y = udtSetting.CollarWidth + 0.25
        gsPieceName = udtStyleText.CollarStyle & " Collar"
        If udtStyle.BClosure = 0 Then 'button
            giBodySideXData = 209
        End If
        DrawText(dpP0, 116)

        If udtSetting.SeamAll > 0 Then AddSeams(116, colUCollar)


    End Sub

    Friend Sub OffShoulderCollar()
        Dim dWidth As Double

        gActiveCAD.SetLayer(-1, 116)
        gActiveCAD.SetColor(-1, colUCollar)


        ' x = 0 is centre front. The width covers neck and armhole tops on both sides, doubled, so
        ' the piece is whole and is cut once. For example, front 4.5, back 3.5 and arm tops 2
        ' and 2 give 24.
        dWidth = (gdFNeckLength + gdBNeckLength + (gdFArmTop + gdBArmTop)) * 2
        ' dBth is the full height; the centre front line extends SeamAll past both edges so it
        ' reaches across the seam allowance.
        Dim dBth As Double = udtSetting.CollarWidth * 2
        'center front
        dpP0.X = 0
        dpP0.Y = -udtSetting.SeamAll
        dpP1.X = 0
        dpP1.Y = dBth + udtSetting.SeamAll
        DrawCF(dpP0, dpP1)
        bReturnVal = gActiveCAD.Last(glEHandle0)
        If bReturnVal = True Then SetDoNotCopyXData(glEHandle0)

        'lower edge 
        dpP0.X = 0
        dpP0.Y = dBth
        dpP1.X = dWidth
        dpP1.Y = dBth
        AddLineBP(dpP0, dpP1) '9

        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = dWidth
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1) '9

        dpP0.X = dWidth
        dpP0.Y = 0
        dpP1.X = dWidth
        dpP1.Y = dBth
        AddLineBP(dpP0, dpP1) '9

        'markings at grainline and center back/front
        dpP0.X = 0
        dpP0.Y = dBth / 2
        dpP1.X = dWidth
        dpP1.Y = dBth / 2
        DrawMarkings(dpP0, dpP1)

        'shoulder line marking
        dpP0.X = gdBNeckLength
        dpP0.Y = 0
        FilledRectangleMarking(dpP0)
        dpP0.Y = dBth
        FilledRectangleMarking(dpP0)

        'notches at CB
        dpP0.X = dWidth - gdBNeckLength
        dpP0.Y = 0
        FilledRectangleMarking(dpP0)
        dpP0.Y = dBth
        FilledRectangleMarking(dpP0)

        dpP0.X = dWidth / 2
        dpP0.Y = 0
        DrawDiamondMarking(dpP0)
        dpP0.Y = dBth
        DrawDiamondMarking(dpP0)

        If udtSetting.SeamAll > 0 Then AddSeams(116, colUCollar, True)

        'add text
        dpP0.X = gdBNeckLength + 1
        dpP0.Y = udtSetting.CollarWidth - 0.5
        gsPieceName = udtStyleText.CollarStyle & " Collar"
        DrawText(dpP0, 116)

    End Sub
    ''' <summary>
    ''' Builds a rectangle twice the neck lengths wide and twice CollarWidth tall, whose top and
    ''' bottom edges are three-point arcs bowed 1 outward at the middle.
    ''' </summary>
    Friend Sub CowlCollar()
        Dim dWidth As Double

        gActiveCAD.SetLayer(-1, 116)
        gActiveCAD.SetColor(-1, colUCollar)


        ' Example: back 3.5 and front 4.5 give 16, so the top arc passes through (8, -1).
        dWidth = (gdBNeckLength + gdFNeckLength) * 2

        'collar arc
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = dWidth / 2
        dpP1.Y = -1
        dpP2.X = dWidth
        dpP2.Y = 0
        AddArcBP(dpP0, dpP1, dpP2) '11
        ' The flagged entity here is the top arc, not a straight line.
        bReturnVal = gActiveCAD.Last(glEHandle0)
        If bReturnVal = True Then SetDoNotCopyXData(glEHandle0)

        'sides
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = udtSetting.CollarWidth * 2
        AddLineBP(dpP0, dpP1) '11
        dpP0.X = dWidth
        dpP0.Y = 0
        dpP1.X = dWidth
        dpP1.Y = udtSetting.CollarWidth * 2
        AddLineBP(dpP0, dpP1) '12

        'bottom
        dpP2.X = dWidth
        dpP2.Y = udtSetting.CollarWidth * 2
        dpP1.X = dWidth / 2
        dpP1.Y = (udtSetting.CollarWidth * 2) + 1
        dpP0.X = 0
        dpP0.Y = udtSetting.CollarWidth * 2
        AddArcBP(dpP0, dpP1, dpP2) '13

        'markings -- center-back at top
        dpP1.X = dWidth
        dpP1.Y = udtSetting.CollarWidth
        dpP0.X = 0
        dpP0.Y = udtSetting.CollarWidth
        DrawMarkings(dpP0, dpP1) '7

        'centre front marking
        dpP0.X = dWidth / 2
        dpP0.Y = -1
        dpP1.X = dWidth / 2
        dpP1.Y = (udtSetting.CollarWidth * 2) + 1
        DrawDiamondMarking(dpP0)
        DrawDiamondMarking(dpP1)

        dpP0.X = gdBNeckLength + 3
        dpP0.Y = udtSetting.CollarWidth + 1
        gsPieceName = udtStyleText.CollarStyle & " Collar"
        DrawText(dpP0, 116)
        '8 draw grainline
        dpP0.X = gdBNeckLength
        dpP0.Y = 0.5
        dpP1.X = gdBNeckLength
        dpP1.Y = (udtSetting.CollarWidth * 2) - 0.5
        DrawBiasGrainline(dpP0, dpP1, -gd45Angle)
        If udtSetting.SeamAll > 0 Then AddSeams(116, colUCollar)

    End Sub

    ''' <summary>
    ''' Builds a plain rectangular binding on layer 129 as long as both neck lengths plus the
    ''' extension from GetExtensions, doubled.
    ''' </summary>
    Friend Sub BindingFacing()
        Dim dWidth As Double, dBth As Double

        gActiveCAD.SetLayer(-1, 129)
        gActiveCAD.SetColor(-1, colFacingFront)

        Call GetExtensions(FExtension, 0)

        ' Example: front 4.5, back 3.5 and extension 1 give 18; the height is one CollarWidth, not
        ' two.
        dWidth = (gdFNeckLength + gdBNeckLength + FExtension) * 2
        dBth = udtSetting.CollarWidth
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = dBth
        AddLineBP(dpP0, dpP1)

        dpP0.X = 0
        dpP0.Y = dBth
        dpP1.X = dWidth
        dpP1.Y = dBth
        AddLineBP(dpP0, dpP1)

        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = dWidth
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        dpP0.X = dWidth
        dpP0.Y = 0
        dpP1.X = dWidth
        dpP1.Y = dBth
        AddLineBP(dpP0, dpP1)

        'add 45' bias grain mark
        dpP0.X = dWidth / 2
        dpP0.Y = dBth + 0.25
        dpP1.X = dWidth / 2
        dpP1.Y = -0.25
        DrawBiasGrainline(dpP0, dpP1, -gd45Angle)

        If udtSetting.SeamAll > 0 Then AddSeams(129, colFacingFront, True)

        'add text
        dpP0.X = gdBNeckLength + 1
        dpP0.Y = udtSetting.CollarWidth - 0.5
        gsPieceName = "Neck Binding"
        DrawText(dpP0, 129)

		' Cloak bindings get circle marks at a quarter and three quarters of the length on both
		' edges, for example 4.5 and 13.5 on a length of 18.
		Select Case udtStyleText.UStyle
			Case "Cloak"
		        'shoulder markings
                dpP0.X = (dWidth / 2) - (dWidth / 4)
		        dpP0.Y = dBth
		        CircleMarking(dpP0)
		        dpP1.X = (dWidth / 2) - (dWidth / 4)
		        dpP1.Y = 0
		        CircleMarking(dpP1)
                dpP0.X = (dWidth / 2) + (dWidth / 4)
		        dpP0.Y = dBth
		        CircleMarking(dpP0)
                dpP1.X = (dWidth / 2) + (dWidth / 4)
		        dpP1.Y = 0
		        CircleMarking(dpP1)
		End Select

        dpP0.X = 0
        dpP0.Y = 0
        ' All layer 129 entities turn 90 degrees about the origin, then SeparatePieces moves them
        ' by an offset chosen from the collar style and body style. Example: Mantle 1 with front
        ' neck 4.5 gives (-10, -22.5).
        RotatePieces(129, dpP0, 90)
        If udtStyle.CollarStyle > 0 Then
            dpP0.X = 10
            dpP0.Y = 0
        Else
            Select Case udtStyleText.UStyle
                Case "Mantle 1"
                    dpP0.X = -10
                    dpP0.Y = -(gdFNeckLength * 5)
                Case "Cloak"
                    dpP0.X = 8
                    dpP0.Y = -10
                Case Else
                    dpP0.X = 8
                    dpP0.Y = 0
            End Select
        End If
        SeparatePieces(129, dpP0)

    End Sub
    Friend Sub BindingFacingWithTies()
        Dim dWidth As Double, dBth As Double

        gActiveCAD.SetLayer(-1, 129)
        gActiveCAD.SetColor(-1, colFacingFront)

        Call GetExtensions(FExtension, 0)

        ' The extra factor of 2 makes this binding twice the length of BindingFacing, 36 with the
        ' numbers above.
        dWidth = (gdFNeckLength + gdBNeckLength + FExtension) * 2 * 2
        dBth = udtSetting.CollarWidth
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = dBth
        AddLineBP(dpP0, dpP1)

        dpP0.X = 0
        dpP0.Y = dBth
        dpP1.X = dWidth
        dpP1.Y = dBth
        AddLineBP(dpP0, dpP1)

        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = dWidth
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        dpP0.X = dWidth
        dpP0.Y = 0
        dpP1.X = dWidth
        dpP1.Y = dBth
        AddLineBP(dpP0, dpP1)

        'add 45' bias grain mark
        dpP0.X = dWidth / 2
        dpP0.Y = dBth + 0.25
        dpP1.X = dWidth / 2
        dpP1.Y = -0.25
        DrawBiasGrainline(dpP0, dpP1, -gd45Angle)

        If udtSetting.SeamAll > 0 Then AddSeams(129, colFacingFront, True)

        'add text
        dpP0.X = gdBNeckLength + 1
        dpP0.Y = udtSetting.CollarWidth - 0.5
        gsPieceName = "Neck Binding"
        DrawText(dpP0, 129)

        dpP0.X = 0
        dpP0.Y = 0
        RotatePieces(129, dpP0, 90)
        ' Only Mantle 2 moves the rotated pieces; other styles leave them at the origin.
        If udtStyleText.UStyle = "Mantle 2" Then
            dpP0.X = 25
            dpP0.Y = -(gdFNeckLength * 5)
            SeparatePieces(129, dpP0)
        End If

    End Sub

    ''' <summary>
    ''' Builds a long strip on layer 139 with a fixed depth of 2 and slanted short ends.
    ''' </summary>
    Friend Sub NecklineGatherBand()
        Dim dLength As Double, dWidth As Double

        gActiveCAD.SetLayer(-1, 139)
        gActiveCAD.SetColor(-1, colFacingBack)
        ' Example: gdpFNeckPt.X of -4 gives 8 + 3 = 11.
        dLength = Math.Abs(gdpFNeckPt.X * 2) + 3
        dWidth = 2

        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = dLength
        AddLineBP(dpP0, dpP1)

        dpP0.X = 0
        dpP0.Y = dLength
        dpP1.X = dWidth
        dpP1.Y = dLength
        ' LinePt gives P1 at distance 2 from the top corner at -45 degrees; the bottom end mirrors
        ' it at +45 degrees into P0, and AddLineBP(P0, P1) closes the far long side.
        LinePt(dpP0, dpP1, dWidth, DEG2RAD(-45), P1)
        AddLineBP(dpP0, P1)

        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = dWidth
        dpP1.Y = 0
        LinePt(dpP0, dpP1, dWidth, DEG2RAD(45), P0)
        AddLineBP(dpP0, P0)
        AddLineBP(P0, P1)

        'add text
        dpP0.X = 0.5
        dpP0.Y = 2
        gsPieceName = "Pattern: Neckline Band"
        ' The label is turned 90 degrees to run along the long edge.
        DrawTextToAngle(dpP0, DEG2RAD(90))
        If udtSetting.SeamAll > 0 Then AddSeams(139, colFacingBack)

        ' After seams, the whole layer shifts 3 along x.
        dpP0.X = 3
        dpP0.Y = 0
        SeparatePieces(139, dpP0)


    End Sub

End Module
