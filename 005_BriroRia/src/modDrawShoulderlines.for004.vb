' modDrawShoulderlines routines of modDrawShoulderlines.vb that 004 also compile (linked).

Partial Module modDrawShoulderlines

    ' ******************************************************************************************************
    '   Procedure Name  :   DrawFrontShoulderLinePlacket
    '   Parameters      :   NeckPt - Neck point: Coordinate
    '                   :   ShoulderPt - Shoulder point: Coordinate
    '   Purpose         :   Draw the Shoulder Line of front Bodice
    ' ******************************************************************************************************
    Friend Sub DrawFrontShoulderLinePlacket(ByRef NeckPt As Point2d, ByRef ShoulderPt As Point2d, ByRef ShoulderRight As Point2d, ByRef ShoulderLeft As Point2d)
        ' Draws the front shoulder seam, optionally with a buttoned placket, and leaves the front
        ' length in gdFShLth for DrawBackShoulderLinePlacket to match. When the front is darted,
        ' the seam is split at ShoulderRight and ShoulderLeft. bOdd is only a case label: Case
        ' bOdd matches when udtStyle.ShoulderPlacket equals True. P0 to P3 are not declared here,
        ' so they are shared work points that each call overwrites.
        Const bOdd As Boolean = True
        ' The front placket is twice the button width plus 0.375. With a ButtonWidth of 0.5 it is
        ' 1.375, against 0.75 for the back placket's ButtonWidth + 0.25.
        Dim dPlacket As Double = udtSetting.ButtonWidth * 2 + 0.375
        ' LegLength is the back shoulder length between the stored back neck and shoulder points,
        ' rounded to three places. The ease-circle tests below compare it with the front length.
        LegLength = Math.Round(LINELENGTH(gdpBNeckPt, gdpBShldPt), 3)
        ' With front darts, the seam is drawn as two segments: neck to ShoulderRight on layer 100,
        ' and ShoulderLeft to ShoulderPt on layer 102. Otherwise it is one segment from neck to
        ' shoulder.
        Select Case udtStyle.FDarts
            Case StyleConstants.YesNo.Yes
                gActiveCAD.SetLayer(-1, 100)
                gActiveCAD.SetColor(-1, colUFront)
                Select Case udtStyle.ShoulderPlacket
                    Case bOdd
                        Call DrawMarkings(NeckPt, ShoulderRight)
                        ' For a placket, P0 and P1 are placed dPlacket in from each end of the
                        ' seam, then set off by dPlacket at gdRAngle. The angle's sign flips for
                        ' the B body side, so the placket falls on the other side of the seam
                        ' line.
                        Call Locate(NeckPt, ShoulderRight, dPlacket, P0)
                        Call Locate(ShoulderRight, NeckPt, dPlacket, P1)
                        Select Case giFBodySide
                            Case StyleConstants.BodySideConstants.BSide
                                LinePt(NeckPt, P0, dPlacket, gdRAngle, P0)
                                LinePt(ShoulderRight, P1, dPlacket, -gdRAngle, P1)
                            Case Else
                                LinePt(NeckPt, P0, dPlacket, -gdRAngle, P0)
                                LinePt(ShoulderRight, P1, dPlacket, gdRAngle, P1)
                        End Select
                        ' P2 and P3 are the midpoints between each seam end and its placket
                        ' corner. DrawMarkings runs between them once the outline is drawn.
                        LocateMid(NeckPt, P0, P2)
                        LocateMid(ShoulderRight, P1, P3)
                        ' The three lines close the placket: its outer edge from P0 to P1, and the
                        ' two ends back to the seam.
                        AddLineBP(P0, P1)
                        AddLineBP(NeckPt, P0)
                        AddLineBP(ShoulderRight, P1)
                        DrawMarkings(P2, P3)
                    Case Else
                        AddLineBP(NeckPt, ShoulderRight)
                End Select
                ' The darted front length adds both segments and leaves out the gap between
                ' ShoulderRight and ShoulderLeft. For segments of 6.1 and 6.8 it is 12.9.
                gdFShLth = Math.Round(LINELENGTH(NeckPt, ShoulderRight) + LINELENGTH(ShoulderLeft, ShoulderPt), 3)
                ' An ease circle is marked 0.5 in from the neck only when the back is longer than
                ' the front, no fixed ShoulderLength is set and the back has no darts. With a
                ' LegLength of 13.2 and a gdFShLth of 12.9, the mark is drawn.
                If LegLength > gdFShLth And udtSetting.ShoulderLength = 0 And udtStyle.BDarts <> StyleConstants.YesNo.Yes Then
                    Locate(NeckPt, ShoulderRight, 0.5, P1)
                    FilledEaseCircleMarking(P1)
                End If
                ' The second dart segment goes on layer 102 in colUSFront. Its placket offsets
                ' start from ShoulderPt, so they use the opposite angle signs from the first
                ' segment.
                gActiveCAD.SetLayer(-1, 102)
                gActiveCAD.SetColor(-1, colUSFront)
                Select Case udtStyle.ShoulderPlacket
                    Case bOdd
                        Call DrawMarkings(ShoulderPt, ShoulderLeft)
                        Call Locate(ShoulderPt, ShoulderLeft, dPlacket, P0)
                        Call Locate(ShoulderLeft, ShoulderPt, dPlacket, P1)
                        Select Case giFBodySide
                            Case StyleConstants.BodySideConstants.BSide
                                LinePt(ShoulderPt, P0, dPlacket, -gdRAngle, P0)
                                LinePt(ShoulderLeft, P1, dPlacket, gdRAngle, P1)
                            Case Else
                                LinePt(ShoulderPt, P0, dPlacket, gdRAngle, P0)
                                LinePt(ShoulderLeft, P1, dPlacket, -gdRAngle, P1)
                        End Select
                        LocateMid(ShoulderLeft, P1, P2)
                        LocateMid(ShoulderPt, P0, P3)
                        AddLineBP(P0, P1)
                        AddLineBP(ShoulderPt, P0)
                        AddLineBP(ShoulderLeft, P1)
                        DrawMarkings(P2, P3)
                    Case Else
                        AddLineBP(ShoulderLeft, ShoulderPt)
                End Select
                ' The matching ease mark on the second segment sits 0.5 in from ShoulderPt, under
                ' the same three conditions.
                If LegLength > gdFShLth And udtSetting.ShoulderLength = 0 And udtStyle.BDarts <> StyleConstants.YesNo.Yes Then
                    Locate(ShoulderPt, ShoulderLeft, 0.5, P0)
                    FilledEaseCircleMarking(P0)
                End If
                ' Layer 100 and colUFront are restored, so later front drawing does not land on
                ' the split-shoulder layer.
                gActiveCAD.SetLayer(-1, 100)
                gActiveCAD.SetColor(-1, colUFront)
            Case Else
                Select Case udtStyle.ShoulderPlacket
                    Case bOdd
                        Call DrawMarkings(NeckPt, ShoulderPt)
                        Call Locate(NeckPt, ShoulderPt, dPlacket, P0)
                        Call Locate(ShoulderPt, NeckPt, dPlacket, P1)
                        Select Case giFBodySide
                            Case StyleConstants.BodySideConstants.BSide
                                LinePt(NeckPt, P0, dPlacket, gdRAngle, P0)
                                LinePt(ShoulderPt, P1, dPlacket, -gdRAngle, P1)
                            Case Else
                                LinePt(NeckPt, P0, dPlacket, -gdRAngle, P0)
                                LinePt(ShoulderPt, P1, dPlacket, gdRAngle, P1)
                        End Select
                        LocateMid(NeckPt, P0, P2)
                        LocateMid(ShoulderPt, P1, P3)
                        AddLineBP(P0, P1)
                        AddLineBP(NeckPt, P0)
                        AddLineBP(ShoulderPt, P1)
                        DrawMarkings(P2, P3)
                    Case Else
                        AddLineBP(NeckPt, ShoulderPt)
                End Select
                ' The stored front length is rounded to 3 places here, as in the dart branch
                ' above.
                gdFShLth = Math.Round(LINELENGTH(NeckPt, ShoulderPt), 3)
                ' Dolman styles get no ease circles on an undarted front.
                If udtStyleText.UStyle <> "Dolman" Then
                    ' Unlike the darted branch, this test also requires no shoulder placket. When
                    ' it passes, marks go 0.5 in from both ends of the seam.
                    If LegLength > gdFShLth And udtSetting.ShoulderLength = 0 And Not udtStyle.ShoulderPlacket And udtStyle.BDarts <> StyleConstants.YesNo.Yes Then
                        Locate(ShoulderPt, NeckPt, 0.5, P0)
                        Locate(NeckPt, ShoulderPt, 0.5, P1)
                        FilledEaseCircleMarking(P1)
                        FilledEaseCircleMarking(P0)
                    End If
                End If
        End Select
    End Sub

    ' ******************************************************************************************************
    '   Procedure Name  :   DrawBackShoulderLinePlacket
    '   Parameters      :   NeckPt - Neck point: Coordinate
    '                   :   ShoulderPt - Shoulder point: Coordinate
    '   Purpose         :   Draw the Shoulder Line of Back Bodice
    ' ******************************************************************************************************
    Friend Sub DrawBackShoulderLinePlacket(ByVal NeckPt As Point2d, ByRef ShoulderPt As Point2d, ByVal ShoulderRight As Point2d, ByVal ShoulderLeft As Point2d)
        ' Draws the back shoulder seam to the front length left in gdFShLth, so
        ' DrawFrontShoulderLinePlacket must run first. NeckPt and the split points are copies, but
        ' ShoulderPt is passed by reference, so any relocation below reaches the caller. The back
        ' has no body-side switch: its placket offsets always turn with gdRAngle from the neck
        ' end, and no midpoint markings are drawn.
        Const bOdd As Boolean = True
        ' DrawBackShoulderLine passes its shoulder point as both split points: its backs have no
        ' shoulder split, so they take the whole seam whatever BDarts says.
        Dim iBDarts As Integer = If(ShoulderLeft.X = ShoulderPt.X And ShoulderLeft.Y = ShoulderPt.Y, eBackDart.NO_DART, udtStyle.BDarts)

        ' The back placket is the button width plus 0.25, narrower than the front's 2 ×
        ' ButtonWidth + 0.375.
        Dim dPlacket As Double = udtSetting.ButtonWidth + 0.25

        ' A zero coordinate is filled from the stored back neck or shoulder point one axis at a
        ' time, so a point whose X alone is zero keeps its Y.
        If NeckPt.X = 0 Then NeckPt.X = gdpBNeckPt.X
        If NeckPt.Y = 0 Then NeckPt.Y = gdpBNeckPt.Y
        If ShoulderPt.X = 0 Then ShoulderPt.X = gdpBShldPt.X
        If ShoulderPt.Y = 0 Then ShoulderPt.Y = gdpBShldPt.Y
        ' The shared front length is rounded in place to three places, matching the rounding of
        ' LegLength below.
        gdFShLth = Math.Round(gdFShLth, 3)
        ' With a fixed shoulder length, or with a placket on a non-Dolman style, Locate re-places
        ' ShoulderPt at gdFShLth from NeckPt along the seam. This gives the back the front's
        ' length.
        If udtSetting.ShoulderLength <> 0 Or (udtStyle.ShoulderPlacket And udtStyleText.UStyle <> "Dolman") Then
            Locate(NeckPt, ShoulderPt, gdFShLth, ShoulderPt)
        End If
        Select Case iBDarts
            ' Darted backs are drawn in two segments: NeckPt to ShoulderLeft on layer 104, and
            ' ShoulderPt to ShoulderRight on layer 105. LegLength is their combined length,
            ' without the dart gap.
            Case StyleConstants.YesNo.Yes
                ' The combined back length keeps three places, like the gdFShLth it is compared
                ' with below.
                LegLength = Math.Round(LINELENGTH(NeckPt, ShoulderLeft) + LINELENGTH(ShoulderRight, ShoulderPt), 3)
                gActiveCAD.SetLayer(-1, 104)
                gActiveCAD.SetColor(-1, colUBack)
                Select Case udtStyle.ShoulderPlacket
                    Case bOdd
                        DrawMarkings(NeckPt, ShoulderLeft)
                        Locate(NeckPt, ShoulderLeft, dPlacket, P0)
                        Locate(ShoulderLeft, NeckPt, dPlacket, P1)
                        LinePt(NeckPt, P0, dPlacket, gdRAngle, P0)
                        LinePt(ShoulderLeft, P1, dPlacket, -gdRAngle, P1)
                        AddLineBP(P0, P1)
                        AddLineBP(NeckPt, P0)
                        AddLineBP(ShoulderLeft, P1)
                    Case Else
                        AddLineBP(NeckPt, ShoulderLeft)
                End Select
                ' Back ease circles need only the back to be longer than the front. The
                ' ShoulderLength and dart conditions of the front routine are not applied here.
                If LegLength > gdFShLth Then
                    Locate(NeckPt, ShoulderLeft, 0.5, P1)
                    FilledEaseCircleMarking(P1)
                End If
                gActiveCAD.SetLayer(-1, 105)
                gActiveCAD.SetColor(-1, colUSBack)
                Select Case udtStyle.ShoulderPlacket
                    Case bOdd
                        DrawMarkings(ShoulderPt, ShoulderRight)
                        Locate(ShoulderPt, ShoulderRight, dPlacket, P0)
                        Locate(ShoulderRight, ShoulderPt, dPlacket, P1)
                        ' On the second segment the offsets start from ShoulderPt, so the angle
                        ' signs are swapped relative to the first segment.
                        LinePt(ShoulderPt, P0, dPlacket, -gdRAngle, P0)
                        LinePt(ShoulderRight, P1, dPlacket, gdRAngle, P1)
                        AddLineBP(P0, P1)
                        AddLineBP(ShoulderPt, P0)
                        AddLineBP(ShoulderRight, P1)
                    Case Else
                        AddLineBP(ShoulderPt, ShoulderRight)
                End Select
                If LegLength > gdFShLth Then
                    Locate(ShoulderPt, ShoulderRight, 0.5, P0)
                    FilledEaseCircleMarking(P0)
                End If
                ' Layer 104 and colUBack are restored for later back drawing.
                gActiveCAD.SetLayer(-1, 104)
                gActiveCAD.SetColor(-1, colUBack)
            Case Else
                Select Case udtStyle.ShoulderPlacket
                    Case bOdd
                        DrawMarkings(NeckPt, ShoulderPt)
                        Locate(NeckPt, ShoulderPt, dPlacket, P0)
                        Locate(ShoulderPt, NeckPt, dPlacket, P1)
                        LinePt(NeckPt, P0, dPlacket, gdRAngle, P0)
                        LinePt(ShoulderPt, P1, dPlacket, -gdRAngle, P1)
                        AddLineBP(P0, P1)
                        AddLineBP(NeckPt, P0)
                        AddLineBP(ShoulderPt, P1)
                    Case Else
                        AddLineBP(NeckPt, ShoulderPt)
                End Select
                ' LegLength is recomputed from the points as drawn, including any relocation of
                ' ShoulderPt above, before the ease test.
                LegLength = Math.Round(LINELENGTH(NeckPt, ShoulderPt), 3)
                ' Dolman backs skip the ease circles. Otherwise both ends get a mark 0.5 in when
                ' the back is longer than the front.
                If udtStyleText.UStyle <> "Dolman" Then
                    If LegLength > gdFShLth Then
                        Locate(ShoulderPt, NeckPt, 0.5, P0)
                        Locate(NeckPt, ShoulderPt, 0.5, P1)
                        FilledEaseCircleMarking(P0)
                        FilledEaseCircleMarking(P1)
                    End If
                End If
        End Select
    End Sub

    ' ******************************************************************************************************
    '   Procedure Name  :   DrawFrontShoulderLineDolman
    '   Parameters      :   NeckPt - Neck point: Coordinate
    '                   :   TopWristPt - Top wrist point: Coordinate
    '                   :   ShortTopPt - Short sleeve top point: Coordinate
    '   Purpose         :   Draw the Shoulder Line of Front Bodice
    ' ******************************************************************************************************
    Friend Sub DrawFrontShoulderLineDolman(ByVal NeckPt As Point2d, ByVal TopWristPt As Point2d, ByVal ShortTopPt As Point2d)
        ' Draws a Dolman front shoulder in two pieces: neck to ShortTopPt on front layer 100, then
        ' the sleeve top from TopWristPt to ShortTopPt on layer 126. When ShoulderPlacket is True,
        ' each piece gets the same placket construction as the set-in front. ShortTopPt is a copy,
        ' so the shifts below do not reach the caller.
        Const bOdd As Boolean = True
        Dim dPlacket As Double = udtSetting.ButtonWidth * 2 + 0.375

        gActiveCAD.SetLayer(-1, 100)
        gActiveCAD.SetColor(-1, colUFront)
        Select Case udtStyle.ShoulderPlacket
            Case bOdd
                ' With a placket, the body piece ends at ShortTopPt shifted left by the front
                ' placket width.
                ShortTopPt.X = ShortTopPt.X - dPlacket 'move the placket point

                Call DrawMarkings(NeckPt, ShortTopPt)

                Call Locate(NeckPt, ShortTopPt, dPlacket, P0)
                Call Locate(ShortTopPt, NeckPt, dPlacket, P1)

                Select Case giFBodySide
                    Case StyleConstants.BodySideConstants.BSide
                        LinePt(NeckPt, P0, dPlacket, gdRAngle, P0)
                        LinePt(ShortTopPt, P1, dPlacket, -gdRAngle, P1)

                    Case Else
                        LinePt(NeckPt, P0, dPlacket, -gdRAngle, P0)
                        LinePt(ShortTopPt, P1, dPlacket, gdRAngle, P1)
                End Select

                LocateMid(NeckPt, P0, P2)
                LocateMid(ShortTopPt, P1, P3)

                AddLineBP(P0, P1)
                AddLineBP(NeckPt, P0)
                AddLineBP(ShortTopPt, P1)

                DrawMarkings(P2, P3)
            Case Else
                AddLineBP(NeckPt, ShortTopPt)
        End Select

        gActiveCAD.SetLayer(-1, 126)
        gActiveCAD.SetColor(-1, colSleeveShort)
        Select Case udtStyle.ShoulderPlacket
            Case bOdd
                ' Adding both placket widths back leaves ShortTopPt right of its original X by the
                ' back placket width. With a ButtonWidth of 0.5, -1.375 then +1.375 + 0.75 gives a
                ' net +0.75.
                ShortTopPt.X = ShortTopPt.X + (udtSetting.ButtonWidth * 2 + 0.375) + (udtSetting.ButtonWidth + 0.25) 'move the placket point
                Call DrawMarkings(TopWristPt, ShortTopPt)
                Call Locate(TopWristPt, ShortTopPt, dPlacket, P0)
                Call Locate(ShortTopPt, TopWristPt, dPlacket, P1)
                Select Case giFBodySide
                    Case StyleConstants.BodySideConstants.BSide
                        ' Because the sleeve piece is measured from the wrist end, it uses the
                        ' opposite angle signs from the body piece on each body side.
                        LinePt(TopWristPt, P0, dPlacket, -gdRAngle, P0)
                        LinePt(ShortTopPt, P1, dPlacket, gdRAngle, P1)

                    Case Else
                        LinePt(TopWristPt, P0, dPlacket, gdRAngle, P0)
                        LinePt(ShortTopPt, P1, dPlacket, -gdRAngle, P1)
                End Select
                LocateMid(ShortTopPt, P1, P2)
                LocateMid(TopWristPt, P0, P3)
                AddLineBP(P0, P1)
                AddLineBP(TopWristPt, P0)
                AddLineBP(ShortTopPt, P1)
                DrawMarkings(P2, P3)
            Case Else
                AddLineBP(ShortTopPt, TopWristPt)
        End Select

        ' The front layer and colour are restored after the sleeve piece.
        gActiveCAD.SetLayer(-1, 100)
        gActiveCAD.SetColor(-1, colUFront)
    End Sub

    ' ******************************************************************************************************
    '   Procedure Name  :   DrawBackShoulderLineDolman
    '   Parameters      :   NeckPt - Neck point: Coordinate
    '                   :   TopWristPt - Top wrist point: Coordinate
    '                   :   ShortTopPt - Short sleeve top point: Coordinate
    '   Purpose         :   Draw the Shoulder Line of Back Bodice
    ' ******************************************************************************************************
    Friend Sub DrawBackShoulderLineDolman(ByVal NeckPt As Point2d, ByVal TopWristPt As Point2d, ByVal ShortTopPt As Point2d)
        ' Mirrors DrawFrontShoulderLineDolman for the back on layers 104 and 127. It uses the back
        ' placket width for the offsets, with no body-side switch and no midpoint markings.
        Const bOdd As Boolean = True
        Dim dPlacket As Double = udtSetting.ButtonWidth + 0.25

        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)
        Select Case udtStyle.ShoulderPlacket
            Case bOdd
                ' Here ShortTopPt.X moves right by the front placket width, the opposite direction
                ' to the front routine.
                ShortTopPt.X = ShortTopPt.X + ((udtSetting.ButtonWidth * 2 + 0.375)) 'move the placket point
                Call DrawMarkings(NeckPt, ShortTopPt)
                Call Locate(NeckPt, ShortTopPt, dPlacket, P0)
                Call Locate(ShortTopPt, NeckPt, dPlacket, P1)
                LinePt(NeckPt, P0, dPlacket, gdRAngle, P0)
                LinePt(ShortTopPt, P1, dPlacket, -gdRAngle, P1)
                AddLineBP(P0, P1)
                AddLineBP(NeckPt, P0)
                AddLineBP(ShortTopPt, P1)
            Case Else
                AddLineBP(NeckPt, ShortTopPt)
        End Select

        gActiveCAD.SetLayer(-1, 127)
        gActiveCAD.SetColor(-1, colSleeveShortBack)
        Select Case udtStyle.ShoulderPlacket
            Case bOdd
                ' Subtracting both widths leaves a net shift of minus the back placket width. With
                ' a ButtonWidth of 0.5, +1.375 then -2.125 gives a net -0.75.
                ShortTopPt.X = ShortTopPt.X - (udtSetting.ButtonWidth * 2 + 0.375) - (udtSetting.ButtonWidth + 0.25) 'move the placket point
                Call DrawMarkings(TopWristPt, ShortTopPt)
                Call Locate(TopWristPt, ShortTopPt, dPlacket, P0)
                Call Locate(ShortTopPt, TopWristPt, dPlacket, P1)
                LinePt(TopWristPt, P0, dPlacket, -gdRAngle, P0)
                LinePt(ShortTopPt, P1, dPlacket, gdRAngle, P1)
                AddLineBP(P0, P1)
                AddLineBP(TopWristPt, P0)
                AddLineBP(ShortTopPt, P1)
            Case Else
                AddLineBP(TopWristPt, ShortTopPt)
        End Select
        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)
    End Sub

    ' ******************************************************************************************************
    '   Procedure Name  :   DrawFrontShoulderLineDolmanPrincess
    '   Parameters      :   NeckPt - Neck point: Coordinate
    '                   :   TopWristPt - Top wrist point: Coordinate
    '                   :   ShoulderPt - Shoulder point: Coordinate
    '                   :   ShortTopPt - Short sleeve top point: Coordinate
    '   Purpose         :   Draw the Shoulder Line of Front Bodice
    ' ******************************************************************************************************
    Friend Sub DrawFrontShoulderLineDolmanPrincess(ByVal NeckPt As Point2d, ByVal TopWristPt As Point2d, ByVal ShoulderPt As Point2d, ByVal ShortTopPt As Point2d)

        ' Draws a Dolman princess front in three pieces: neck to ShoulderPt on layer 100,
        ' ShoulderPt to ShortTopPt on layer 102, and TopWristPt to ShortTopPt on layer 126. Each
        ' piece gets an optional placket built as in the other front routines.
        Const bOdd As Boolean = True
        Dim dPlacket As Double = udtSetting.ButtonWidth * 2 + 0.375

        gActiveCAD.SetLayer(-1, 100)
        gActiveCAD.SetColor(-1, colUFront)
        Select Case udtStyle.ShoulderPlacket
            Case bOdd
                Call DrawMarkings(NeckPt, ShoulderPt)
                Call Locate(NeckPt, ShoulderPt, dPlacket, P0)
                Call Locate(ShoulderPt, NeckPt, dPlacket, P1)

                Select Case giFBodySide
                    Case StyleConstants.BodySideConstants.BSide
                        LinePt(NeckPt, P0, dPlacket, gdRAngle, P0)
                        LinePt(ShoulderPt, P1, dPlacket, -gdRAngle, P1)
                    Case Else
                        LinePt(NeckPt, P0, dPlacket, -gdRAngle, P0)
                        LinePt(ShoulderPt, P1, dPlacket, gdRAngle, P1)
                End Select

                LocateMid(NeckPt, P0, P2)
                LocateMid(ShoulderPt, P1, P3)
                AddLineBP(P0, P1)
                AddLineBP(NeckPt, P0)
                AddLineBP(ShoulderPt, P1)
                DrawMarkings(P2, P3)
            Case Else
                AddLineBP(NeckPt, ShoulderPt)
        End Select
        gActiveCAD.SetLayer(-1, 102)
        gActiveCAD.SetColor(-1, colUSFront)
        Select Case udtStyle.ShoulderPlacket
            Case bOdd
                ' With a placket, the middle piece ends 2 × ButtonWidth + 0.375 left of
                ' ShortTopPt's original X.
                ShortTopPt.X = ShortTopPt.X - (udtSetting.ButtonWidth * 2 + 0.375)
                Call DrawMarkings(ShoulderPt, ShortTopPt)
                Call Locate(ShoulderPt, ShortTopPt, dPlacket, P0)
                Call Locate(ShortTopPt, ShoulderPt, dPlacket, P1)
                Select Case giFBodySide
                    Case StyleConstants.BodySideConstants.BSide
                        LinePt(ShoulderPt, P0, dPlacket, gdRAngle, P0)
                        LinePt(ShortTopPt, P1, dPlacket, -gdRAngle, P1)
                    Case Else
                        LinePt(ShoulderPt, P0, dPlacket, -gdRAngle, P0)
                        LinePt(ShortTopPt, P1, dPlacket, gdRAngle, P1)
                End Select
                LocateMid(ShortTopPt, P1, P2)
                LocateMid(ShoulderPt, P0, P3)
                AddLineBP(P0, P1)
                AddLineBP(ShoulderPt, P0)
                AddLineBP(ShortTopPt, P1)
                DrawMarkings(P2, P3)
            Case Else
                AddLineBP(ShoulderPt, ShortTopPt)
        End Select

        gActiveCAD.SetLayer(-1, 126)
        gActiveCAD.SetColor(-1, colSleeveShort)
        Select Case udtStyle.ShoulderPlacket
            Case bOdd
                ' The sleeve piece then ends the back placket width right of the original X, the
                ' same net shift as in DrawFrontShoulderLineDolman.
                ShortTopPt.X = ShortTopPt.X + (udtSetting.ButtonWidth * 2 + 0.375) + (udtSetting.ButtonWidth + 0.25)
                Call DrawMarkings(TopWristPt, ShortTopPt)
                Call Locate(TopWristPt, ShortTopPt, dPlacket, P0)
                Call Locate(ShortTopPt, TopWristPt, dPlacket, P1)
                Select Case giFBodySide
                    Case StyleConstants.BodySideConstants.BSide
                        LinePt(TopWristPt, P0, dPlacket, -gdRAngle, P0)
                        LinePt(ShortTopPt, P1, dPlacket, gdRAngle, P1)

                    Case Else
                        LinePt(TopWristPt, P0, dPlacket, gdRAngle, P0)
                        LinePt(ShortTopPt, P1, dPlacket, -gdRAngle, P1)
                End Select
                LocateMid(ShortTopPt, P1, P2)
                LocateMid(TopWristPt, P0, P3)
                AddLineBP(P0, P1)
                AddLineBP(TopWristPt, P0)
                AddLineBP(ShortTopPt, P1)
                DrawMarkings(P2, P3)
            Case Else
                AddLineBP(ShortTopPt, TopWristPt)
        End Select

        ' The front layer and colour are restored for later drawing.
        gActiveCAD.SetLayer(-1, 100)
        gActiveCAD.SetColor(-1, colUFront)
    End Sub

    ' ******************************************************************************************************
    '   Procedure Name  :   DrawBackShoulderLineDolmanPrincess
    '   Parameters      :   NeckPt - Neck point: Coordinate
    '                   :   TopWristPt - Top wrist point: Coordinate
    '                   :   ShoulderPt - Shoulder point: Coordinate
    '                   :   ShortTopPt - Short sleeve top point: Coordinate
    '   Purpose         :   Draw the Shoulder Line of Back Bodice
    ' ******************************************************************************************************
    Friend Sub DrawBackShoulderLineDolmanPrincess(ByVal NeckPt As Point2d, ByVal TopWristPt As Point2d, ByVal ShoulderPt As Point2d, ByVal ShortTopPt As Point2d)

        ' The back counterpart of the princess routine: neck to ShoulderPt on layer 104,
        ' ShortTopPt to ShoulderPt on layer 105, and TopWristPt to ShortTopPt on layer 127. It
        ' uses the back placket width, with no body-side switch.
        Const bOdd As Boolean = True
        Dim dPlacket As Double = udtSetting.ButtonWidth + 0.25

        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)

        Select Case udtStyle.ShoulderPlacket
            Case bOdd
                Call DrawMarkings(NeckPt, ShoulderPt)

                Call Locate(NeckPt, ShoulderPt, dPlacket, P0)
                Call Locate(ShoulderPt, NeckPt, dPlacket, P1)

                LinePt(NeckPt, P0, dPlacket, gdRAngle, P0)
                LinePt(ShoulderPt, P1, dPlacket, -gdRAngle, P1)

                AddLineBP(P0, P1)
                AddLineBP(NeckPt, P0)
                AddLineBP(ShoulderPt, P1)

            Case Else
                AddLineBP(NeckPt, ShoulderPt)
        End Select
        gActiveCAD.SetLayer(-1, 105)
        gActiveCAD.SetColor(-1, colUSBack)

        Select Case udtStyle.ShoulderPlacket
            Case bOdd
                ' The middle piece starts the front placket width right of ShortTopPt's original
                ' X. It is drawn from ShortTopPt toward ShoulderPt, so its offsets use -gdRAngle
                ' at the ShortTopPt end.
                ShortTopPt.X = ShortTopPt.X + ((udtSetting.ButtonWidth * 2 + 0.375))
                Call DrawMarkings(ShortTopPt, ShoulderPt)
                Call Locate(ShortTopPt, ShoulderPt, dPlacket, P0)
                Call Locate(ShoulderPt, ShortTopPt, dPlacket, P1)
                LinePt(ShortTopPt, P0, dPlacket, -gdRAngle, P0)
                LinePt(ShoulderPt, P1, dPlacket, gdRAngle, P1)
                AddLineBP(P0, P1)
                AddLineBP(ShortTopPt, P0)
                AddLineBP(ShoulderPt, P1)
            Case Else
                AddLineBP(ShortTopPt, ShoulderPt)
        End Select
        gActiveCAD.SetLayer(-1, 127)
        gActiveCAD.SetColor(-1, colSleeveShortBack)

        Select Case udtStyle.ShoulderPlacket
            Case bOdd
                ' The net shift for the sleeve piece is minus the back placket width, as in
                ' DrawBackShoulderLineDolman.
                ShortTopPt.X = ShortTopPt.X - (udtSetting.ButtonWidth * 2 + 0.375) - (udtSetting.ButtonWidth + 0.25) 'move the placket point
                Call DrawMarkings(TopWristPt, ShortTopPt)
                Call Locate(TopWristPt, ShortTopPt, dPlacket, P0)
                Call Locate(ShortTopPt, TopWristPt, dPlacket, P1)
                LinePt(TopWristPt, P0, dPlacket, -gdRAngle, P0)
                LinePt(ShortTopPt, P1, dPlacket, gdRAngle, P1)
                AddLineBP(P0, P1)
                AddLineBP(TopWristPt, P0)
                AddLineBP(ShortTopPt, P1)
            Case Else
                AddLineBP(TopWristPt, ShortTopPt)
        End Select

        ' The back layer and colour are restored for later drawing.
        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)
    End Sub

End Module
