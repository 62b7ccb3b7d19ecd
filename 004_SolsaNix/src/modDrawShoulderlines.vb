''' <summary>
''' Draws the front and back shoulder lines of a bodice draft, choosing the construction from the
''' neckline code, the dart code and the selected body side. Both routines take their end points
''' ByRef and may move them, so callers see the adjusted neck or shoulder point afterwards. The
''' front routine stores the finished front shoulder length in gdFShLth. The back routine's dart
''' branches reuse that value to size the back shoulder, so the front must be drawn first. The pleat
''' branches share the module-level scratch points P0 to P3 and LegLength, which every call
''' overwrites.
''' </summary>
Module modDrawShoulderlines
    ''' <summary>
    ''' dpP0 and dpP1 are scratch points shared by the branches: a reference line for CalcAngle, and
    ''' the position of the pleat label.
    ''' </summary>
    Private dpP0 As Point2d
    Private dpP1 As Point2d
    Private LegLength As Double
    Private P0 As Point2d
    Private P1 As Point2d
    Private P2 As Point2d
    Private P3 As Point2d

    Friend Sub DrawFrontShoulderLine(ByRef NeckPt As Point2d, ByRef ShoulderPt As Point2d, ByRef ShoulderRight As Point2d, ByRef ShoulderLeft As Point2d)

        Select Case udtStyle.BNeckline
            Case 7 'NL_SCOOP
                ' The scoop case is chosen by the back neckline code. LocateMid writes into
                ' ShoulderPt, so both the drawn line and gdFShLth use the moved shoulder end.
                LocateMid(NeckPt, ShoulderPt, ShoulderPt)
                AddLineBP(NeckPt, ShoulderPt)
                gdFShLth = LINELENGTH(NeckPt, ShoulderPt)
            Case Else
                Select Case udtStyle.FNeckline
                    Case 22 'Fit Neckline
                        Select Case giFBodySide
                            Case 0 '(BODY) - Side Selection
                                ' For a draped fit on body side 0, Locate is given the shoulder,
                                ' the draped neck point and half the shoulder measurement (a ShLth
                                ' of 5 passes 2.5). It writes back into gdpDrapedFNeckPt, which
                                ' then becomes the neck end.
                                Locate(ShoulderPt, gdpDrapedFNeckPt, udtMeas.ShLth / 2, gdpDrapedFNeckPt)
                                NeckPt.X = gdpDrapedFNeckPt.X
                                NeckPt.Y = gdpDrapedFNeckPt.Y
                                AddLineBP(NeckPt, ShoulderPt)
                                gdFShLth = LINELENGTH(gdpDrapedFNeckPt, ShoulderPt)
                            Case 1 '(BODY) - Side Selection
                                ' Body side 1 draws the line as given and leaves gdFShLth at
                                ' whatever value an earlier call stored.
                                AddLineBP(NeckPt, ShoulderPt)
                        End Select

                        ' Returning here skips the dart handling below, so these neckline cases
                        ' never draw the plain or open-dart shoulder.
                        Return

                    Case 23
                        Select Case giFBodySide
                            Case 0 '(BODY) - Side Selection
                                Locate(ShoulderPt, gdpDrapedFNeckPt, udtMeas.ShLth / 2, gdpDrapedFNeckPt)
                                NeckPt.X = gdpDrapedFNeckPt.X
                                NeckPt.Y = gdpDrapedFNeckPt.Y
                                ' Pleat layout: with a neck-to-shoulder length of 6, P0 and P2 are
                                ' located using a distance of 2, measured from the shoulder end
                                ' and the neck end respectively.
                                LegLength = LINELENGTH(NeckPt, ShoulderPt)
                                Locate(ShoulderPt, NeckPt, LegLength / 3, P0)
                                Locate(NeckPt, ShoulderPt, LegLength / 3, P2)

                                AddLineBP(ShoulderPt, P0)
                                RectangleMarking(P0)
                                ' P1 is offset 1.5 in Y from P0, and P2 gets the same offset, so
                                ' the fold line P1–P2 stays parallel to the original P0–P2
                                ' segment.
                                P1.X = P0.X
                                P1.Y = P0.Y + 1.5
                                P2.Y = P2.Y + 1.5
                                RectangleMarking(P1)
                                LegLength = LINELENGTH(P1, P2)
                                ' P1 is recomputed from P2 using twice their distance (4 becomes
                                ' 8), which extends the fold line before it is drawn.
                                Locate(P2, P1, LegLength * 2, P1)
                                AddLineBP(P1, P2)
                                CircleMarking(P2)
                                P3.X = P2.X
                                P3.Y = P2.Y + 1.5
                                ' This moves the caller's neck point by 3 in Y. Because NeckPt is
                                ' ByRef, the caller keeps the shifted point.
                                NeckPt.Y = NeckPt.Y + 3
                                CircleMarking(P3)
                                LegLength = LINELENGTH(P3, NeckPt)
                                Locate(NeckPt, P3, LegLength * 2, P3)
                                AddLineBP(P3, NeckPt)
                                AddLineBP(P1, P0)
                                AddLineBP(P2, P3)
                                ' The length is measured from gdpDrapedFNeckPt rather than NeckPt,
                                ' so the 3 shift above does not change gdFShLth.
                                gdFShLth = LINELENGTH(gdpDrapedFNeckPt, ShoulderPt)
                                dpP0.X = P0.X + 0.5
                                dpP0.Y = P0.Y
                                ' gsPieceName is set just before DrawTextToAngle is called with
                                ' dpP0, which lies 0.5 in X past P0, and an angle of 0.
                                gsPieceName = "Pleats Fold Up"
                                DrawTextToAngle(dpP0, 0)
                            Case 1 '(BODY) - Side Selection
                                ' This is the same pleat construction applied to the neck point as
                                ' passed, without the draped adjustment, the gdFShLth update or
                                ' the label.
                                LegLength = LINELENGTH(NeckPt, ShoulderPt)
                                Locate(ShoulderPt, NeckPt, LegLength / 3, P0)
                                Locate(NeckPt, ShoulderPt, LegLength / 3, P2)

                                AddLineBP(ShoulderPt, P0)
                                RectangleMarking(P0)
                                P1.X = P0.X
                                P1.Y = P0.Y + 1.5
                                P2.Y = P2.Y + 1.5
                                RectangleMarking(P1)
                                LegLength = LINELENGTH(P1, P2)
                                Locate(P2, P1, LegLength * 2, P1)
                                AddLineBP(P1, P2)
                                CircleMarking(P2)
                                P3.X = P2.X
                                P3.Y = P2.Y + 1.5
                                NeckPt.Y = NeckPt.Y + 3
                                CircleMarking(P3)
                                LegLength = LINELENGTH(P3, NeckPt)
                                Locate(NeckPt, P3, LegLength * 2, P3)
                                AddLineBP(P3, NeckPt)
                                AddLineBP(P1, P0)
                                AddLineBP(P2, P3)
                        End Select

                        Return
                    Case 14 'Fitted
                        ' Fitted and length-to-waist front necklines draw no shoulder line here.
                        Return
                    Case 18 'Length To Waist
                        Return
                End Select

                Select Case udtStyle.FDarts
                    Case 10 'Open Dart (Enter Value)
                        ' Open dart: the two segments leave the gap between ShoulderRight and
                        ' ShoulderLeft undrawn. The stored length adds only the two segments, for
                        ' example 2.5 + 2.0 = 4.5.
                        AddLineBP(NeckPt, ShoulderRight)
                        AddLineBP(ShoulderLeft, ShoulderPt)
                        gdFShLth = LINELENGTH(NeckPt, ShoulderRight) + LINELENGTH(ShoulderLeft, ShoulderPt)
                    Case Else
                        AddLineBP(NeckPt, ShoulderPt)
                        gdFShLth = LINELENGTH(NeckPt, ShoulderPt)
                End Select
                Return
        End Select
    End Sub

    ''' <summary>
    ''' Draws the back shoulder. Neckline codes 9 and 10 rebuild the points themselves, while other
    ''' codes resize the line to the front length gdFShLth.
    ''' </summary>
    Friend Sub DrawBackShoulderLine(ByRef NeckPt As Point2d, ByRef ShoulderPt As Point2d)

        Dim SideOfPts As Double

        ' Each coordinate equal to 0 is treated as unset and taken from the stored back neck or
        ' shoulder point, one axis at a time.
        If NeckPt.X = 0 Then NeckPt.X = gdpBNeckPt.X
        If NeckPt.Y = 0 Then NeckPt.Y = gdpBNeckPt.Y
        If ShoulderPt.X = 0 Then ShoulderPt.X = gdpBShldPt.X
        If ShoulderPt.Y = 0 Then ShoulderPt.Y = gdpBShldPt.Y

        Select Case udtStyle.BNeckline
            Case 9 'NL NS 1/2"
                Select Case giBBodySide
                    Case 0 '(BODY) - Side Selection
                        ' Body side 0 ignores the passed points and restarts from the stored back
                        ' neck and shoulder points.
                        NeckPt.X = gdpBNeckPt.X
                        NeckPt.Y = gdpBNeckPt.Y
                        ShoulderPt.X = gdpBShldPt.X
                        ShoulderPt.Y = gdpBShldPt.Y
                        '**************************************************

                        dpP0.X = -gdBodyWidth
                        ' dpP0 and dpP1 share X = -gdBodyWidth, forming a vertical reference line
                        ' from Y 0 to half the Cb measurement. CalcAngle is given this line and
                        ' NeckPt.
                        dpP0.Y = udtMeas.Cb / 2
                        dpP1.X = -gdBodyWidth
                        dpP1.Y = 0
                        SideOfPts = CalcAngle(dpP0, dpP1, NeckPt)

                        '**************************************************
                        SideOfPts /= 2

                        ' Only half the CalcAngle result is used (10 becomes 5). LinePt is given
                        ' the side waist, each point's own distance from it and that half value,
                        ' and writes back into the same point, so the neck and shoulder ends are
                        ' both recomputed with one value.
                        LegLength = LINELENGTH(gdpBSideWaist, NeckPt)
                        LinePt(gdpBSideWaist, NeckPt, LegLength, SideOfPts, NeckPt)

                        LegLength = LINELENGTH(gdpBSideWaist, ShoulderPt)
                        LinePt(gdpBSideWaist, ShoulderPt, LegLength, SideOfPts, ShoulderPt)

                        AddLineBP(NeckPt, ShoulderPt)

                    Case 1 '(BODY) - Side Selection
                        AddLineBP(NeckPt, ShoulderPt)
                End Select
                Return

            Case 10 'NL NS W/PLEATS
                Select Case giBBodySide
                    Case 0 '(BODY) - Side Selection
                        NeckPt.X = gdpBNeckPt.X
                        NeckPt.Y = gdpBNeckPt.Y
                        ShoulderPt.X = gdpBShldPt.X
                        ShoulderPt.Y = gdpBShldPt.Y
                        '**************************************************
                        dpP0.X = -gdBodyWidth
                        dpP0.Y = udtMeas.Cb / 2
                        dpP1.X = -gdBodyWidth
                        dpP1.Y = 0
                        SideOfPts = CalcAngle(dpP0, dpP1, NeckPt)
                        '**************************************************

                        SideOfPts /= 2

                        LegLength = LINELENGTH(gdpBSideWaist, NeckPt)
                        LinePt(gdpBSideWaist, NeckPt, LegLength, SideOfPts, NeckPt)

                        LegLength = LINELENGTH(gdpBSideWaist, ShoulderPt)
                        LinePt(gdpBSideWaist, ShoulderPt, LegLength, SideOfPts, ShoulderPt)

                        ' The pleat layout matches the front one, but starts from the recomputed
                        ' neck and shoulder ends.
                        LegLength = LINELENGTH(NeckPt, ShoulderPt)
                        Locate(ShoulderPt, NeckPt, LegLength / 3, P0)
                        Locate(NeckPt, ShoulderPt, LegLength / 3, P2)
                        AddLineBP(ShoulderPt, P0)
                        RectangleMarking(P0)
                        P1.X = P0.X
                        P1.Y = P0.Y + 1.5
                        P2.Y = P2.Y + 1.5
                        RectangleMarking(P1)
                        LegLength = LINELENGTH(P1, P2)
                        Locate(P2, P1, LegLength * 2, P1)
                        AddLineBP(P1, P2)
                        CircleMarking(P2)
                        P3.X = P2.X
                        P3.Y = P2.Y + 1.5
                        NeckPt.Y = NeckPt.Y + 3
                        CircleMarking(P3)
                        LegLength = LINELENGTH(P3, NeckPt)
                        Locate(NeckPt, P3, LegLength * 2, P3)
                        AddLineBP(P3, NeckPt)
                        AddLineBP(P1, P0)
                        AddLineBP(P2, P3)

                    Case 1 '(BODY) - Side Selection
                        LegLength = LINELENGTH(NeckPt, ShoulderPt)
                        Locate(ShoulderPt, NeckPt, LegLength / 3, P0)
                        Locate(NeckPt, ShoulderPt, LegLength / 3, P2)
                        AddLineBP(ShoulderPt, P0)
                        RectangleMarking(P0)
                        P1.X = P0.X
                        P1.Y = P0.Y + 1.5
                        P2.Y = P2.Y + 1.5
                        RectangleMarking(P1)
                        LegLength = LINELENGTH(P1, P2)
                        Locate(P2, P1, LegLength * 2, P1)
                        AddLineBP(P1, P2)
                        CircleMarking(P2)
                        P3.X = P2.X
                        P3.Y = P2.Y + 1.5
                        NeckPt.Y = NeckPt.Y + 3
                        CircleMarking(P3)
                        LegLength = LINELENGTH(P3, NeckPt)
                        Locate(NeckPt, P3, LegLength * 2, P3)
                        AddLineBP(P3, NeckPt)
                        AddLineBP(P1, P0)
                        AddLineBP(P2, P3)
                        ' On body side 1 the label is placed 1 in X past P0, farther out than the
                        ' front label's 0.5.
                        dpP0.X = P0.X + 1
                        dpP0.Y = P0.Y
                        gsPieceName = "Pleats Fold Up"
                        DrawTextToAngle(dpP0, 0)
                End Select
                Return

            Case 13 'Fitted
                ' Fitted and length-to-waist back necklines skip the shoulder line entirely.
                Return
            Case 16 'Length To Waist
                Return
        End Select

        Select Case udtStyle.BDarts
            Case 2, 3 'Standard Dart
                ' Standard darts: when the shoulder length setting is positive, the shoulder end
                ' is shifted 0.25 in Y before Locate resizes the line to gdFShLth.
                If udtSetting.ShoulderLength > 0 Then
                    ShoulderPt.Y = ShoulderPt.Y + 0.25 'ONEQUARTERINCH
                End If
                Locate(NeckPt, ShoulderPt, gdFShLth, ShoulderPt)
                AddLineBP(NeckPt, ShoulderPt)
            Case Else
                ' Other dart codes take Locate's inputs from the stored gdpBNeckPt and gdpBShldPt
                ' rather than the passed points, but still draw from the passed NeckPt.
                Locate(gdpBNeckPt, gdpBShldPt, gdFShLth, ShoulderPt)
                AddLineBP(NeckPt, ShoulderPt)
        End Select

    End Sub

End Module
