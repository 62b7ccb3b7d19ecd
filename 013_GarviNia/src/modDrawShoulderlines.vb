' Draws the shoulder seams of bodice fronts, backs and dolman sleeves into the active CAD drawing.
' The variant is picked from the style codes in udtStyle, udtStyleText and udtSetting and from the
' garment type, and dart legs, pleat folds, placket boxes and ease circles are added where the
' style calls for them. The front routines store the drawn front shoulder length in gdFShLth, and
' the back routines read it to place or test the back shoulder point, so a front is drawn before
' its matching back. DrawBackShoulderLine writes its final shoulder point into gdpBShldPt, and
' several routines move the caller's points through ByRef parameters. The placket and dolman
' routines switch CAD layer and color for each seam segment and set the body layer (100 front, 104
' back) again before returning.
Option Strict Off
Option Explicit On

Imports CADEngineCameo.NET
Imports System.Math
Imports GarviNia.modStructures

Module modDrawShoulderlines
    'DRAWS SHOULDER LINE AND SHOULDER DARTS
    Private dpP0, dpP1, P0, P1, P2, P3 As Point2d
    ''' <summary>
    ''' Scratch length. In DrawFrontShoulderLinePlacket it holds the back shoulder length for the
    ''' ease tests. In DrawBackShoulderLinePlacket it holds the drawn back length that is compared
    ''' with gdFShLth. Elsewhere it holds temporary segment lengths.
    ''' </summary>
    Private LegLength As Double

    'FRONT CALCULATIONS AND ROUTINES
    Friend Sub DrawFrontShoulderLine(ByRef NeckPt As Point2d, ByRef ShoulderPt As Point2d, ByRef ShoulderRight As Point2d,
                                    ByRef ShoulderLeft As Point2d)
        ' Draws the front shoulder seam and usually sets gdFShLth, the front length the back
        ' routines later match. A placket style goes wholly to DrawFrontShoulderLinePlacket.
        ' Otherwise the back neckline, then the front neckline, then the front dart type picks the
        ' variant. NeckPt and ShoulderPt are ByRef, so the draped and shawl branches hand moved
        ' points back to the caller. Front necklines 22 and 23, and body side 1 of necklines 20
        ' and 21, leave gdFShLth as it was.
        Dim MidPt As Point2d
        ' A True placket flag skips every branch below, including the back-neckline 8 test.
        If udtStyle.ShoulderPlacket = True Then
            DrawFrontShoulderLinePlacket(NeckPt, ShoulderPt, ShoulderRight, ShoulderLeft)
        Else
            Select Case udtStyle.BNeckline
                ' Back neckline 8 overrides every front neckline and dart choice with one straight
                ' seam.
                Case 8
                    AddLineBP(ShoulderPt, NeckPt)
                    gdFShLth = LINELENGTH(NeckPt, ShoulderPt)
                Case Else
                    Select Case udtStyle.FNeckline
                        'DRAW FRONT LINE FROM DRAPED NECKLINE LOCATION
                        Case 22, 23
                            'PRINCESS SEAM AND PRINCESS/DOLMAN--NOTHING TO DO

                        'ON TO NEXT CASE STATEMENTS
                        Case 20
                            ' Body side 0 recomputes the draped neck point and body side 1 uses
                            ' the passed NeckPt; any other side value draws nothing.
                            Select Case giFBodySide
                                Case 0
                                    ' Locate writes over gdpDrapedFNeckPt itself, putting the
                                    ' draped neck point udtMeas.ShLth / 2 from ShoulderPt on the
                                    ' line toward its old position. The caller's NeckPt then takes
                                    ' that point.
                                    Locate(ShoulderPt, gdpDrapedFNeckPt, udtMeas.ShLth / 2, gdpDrapedFNeckPt)
                                    NeckPt.X = gdpDrapedFNeckPt.X
                                    NeckPt.Y = gdpDrapedFNeckPt.Y
                                    AddLineBP(NeckPt, ShoulderPt)
                                    gdFShLth = LINELENGTH(gdpDrapedFNeckPt, ShoulderPt)
                                ' Body side 1 draws from the neck point as given and does not set
                                ' gdFShLth.
                                Case 1
                                    AddLineBP(NeckPt, ShoulderPt)
                            End Select

                        Case 21
                            'SHORT NECK SHAWL
                            Select Case giFBodySide
                                Case 0
                                    Locate(ShoulderPt, gdpDrapedFNeckPt, udtMeas.ShLth / 2, gdpDrapedFNeckPt)
                                    NeckPt.X = gdpDrapedFNeckPt.X
                                    NeckPt.Y = gdpDrapedFNeckPt.Y
                                    ' Pleat layout for the shawl. With a neck-to-shoulder length
                                    ' of 6, P0 sits 2 from the shoulder and P2 sits 2 from the
                                    ' neck. The seam is drawn only from the shoulder to P0, and
                                    ' fold lines replace the rest. P1 and P2 drop 1.5 in Y, P3
                                    ' drops a further 1.5 below P2, and the neck point itself
                                    ' drops 3. Rectangle and circle markings tag the two pleat
                                    ' edges.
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
                                    ' P1 is passed as both input and output, which pushes it out
                                    ' to twice the P1–P2 length from P2 so the fold line runs past
                                    ' the pleat. The same is done later for P3 from the lowered
                                    ' neck point.
                                    Locate(P2, P1, LegLength * 2, P1)
                                    AddLineBP(P1, P2)
                                    CircleMarking(P2)
                                    P3.X = P2.X
                                    P3.Y = P2.Y + 1.5
                                    ' NeckPt is ByRef, so the caller's neck point ends 3 lower
                                    ' than it came in.
                                    NeckPt.Y = NeckPt.Y + 3
                                    CircleMarking(P3)
                                    LegLength = LINELENGTH(P3, NeckPt)
                                    Locate(NeckPt, P3, LegLength * 2, P3)
                                    AddLineBP(P3, NeckPt)
                                    AddLineBP(P1, P0)
                                    AddLineBP(P2, P3)
                                    ' gdFShLth is measured from the draped neck point. NeckPt
                                    ' equalled that point before its 3-unit drop, so the pleat
                                    ' folds do not change the stored front length.
                                    gdFShLth = LINELENGTH(gdpDrapedFNeckPt, ShoulderPt)
                                    ' The label anchor sits 0.5 to the right of P0. The text
                                    ' travels in gsPieceName, since DrawTextToAngle is given only
                                    ' the point and angle, and the global keeps "Pleats Fold Up"
                                    ' after the call.
                                    dpP0.X = P0.X + 0.5
                                    dpP0.Y = P0.Y
                                    gsPieceName = "Pleats Fold Up"
                                    DrawTextToAngle(dpP0, 0)
                                Case 1
                                    ' Side 1 repeats the pleat layout from the unmoved neck point
                                    ' and does not set gdFShLth.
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

                        Case 8
                            'CALL ASSYMETRIC
                            AddLineBP(gdpDrapedFNeckPt, ShoulderPt)
                            gdFShLth = LINELENGTH(gdpDrapedFNeckPt, ShoulderPt)

                        Case Else

                            Select Case udtStyle.FDarts
                                ' Dart type 4 splits the front shoulder at ShoulderRight and
                                ' ShoulderLeft. After either drawing branch, gdFShLth becomes the
                                ' sum of the two split pieces, leaving out the gap between them,
                                ' even when the arc is what was drawn.
                                Case 4
                                    If udtStyle.FDartShape = 2 Then
                                        ' The arc passes through the chord midpoint raised 0.5 in
                                        ' Y, and the ease circles go 0.5 along the arc from each
                                        ' end.
                                        LocateMid(NeckPt, ShoulderPt, MidPt)
                                        MidPt.Y = MidPt.Y + 0.5
                                        AddArcBP(ShoulderPt, MidPt, NeckPt)
                                        LocatePtArc(ShoulderPt, MidPt, NeckPt, 0.5, P0)
                                        LocatePtArc(NeckPt, MidPt, ShoulderPt, 0.5, P1)
                                        FilledEaseCircleMarking(P0)
                                        FilledEaseCircleMarking(P1)
                                    Else
                                        AddLineBP(NeckPt, ShoulderRight)
                                        AddLineBP(ShoulderLeft, ShoulderPt)
                                        ' Ease circles are added only for a back with dart type 1
                                        ' and dart shape 2. They sit 0.5 from ShoulderPt and
                                        ' NeckPt toward their split points.
                                        If udtStyle.BDartShape = 2 And udtStyle.BDarts = 1 Then
                                            Locate(ShoulderPt, ShoulderLeft, 0.5, P0)
                                            Locate(NeckPt, ShoulderRight, 0.5, P1)
                                            FilledEaseCircleMarking(P0)
                                            FilledEaseCircleMarking(P1)
                                        End If
                                    End If

                                    gdFShLth = LINELENGTH(NeckPt, ShoulderRight) + LINELENGTH(ShoulderLeft, ShoulderPt)

                                Case Else
                                    ' No front dart split: one straight seam is drawn, its full
                                    ' length is stored in gdFShLth, and the same back-dart-driven
                                    ' ease circles are placed 0.5 in from each end.
                                    AddLineBP(NeckPt, ShoulderPt)
                                    gdFShLth = LINELENGTH(NeckPt, ShoulderPt)

                                    If udtStyle.BDartShape = 2 And udtStyle.BDarts = 1 Then
                                        Locate(ShoulderPt, NeckPt, 0.5, P0)
                                        Locate(NeckPt, ShoulderPt, 0.5, P1)
                                        FilledEaseCircleMarking(P0)
                                        FilledEaseCircleMarking(P1)
                                    End If
                            End Select
                    End Select
            End Select
        End If
    End Sub
    'END DRAW FRONT SHOULDER LINE
    'BACK CALCULATIONS AND ROUTINES

    Friend Sub DrawBackShoulderLine(ByRef NeckPt As Point2d, ByRef ShoulderPt As Point2d)
        ' Draws the back shoulder seam for non-placket styles, picking first by back neckline and
        ' then by back dart type, and writes the final ShoulderPt into gdpBShldPt. Most dart
        ' branches re-place ShoulderPt at gdFShLth from the neck so the back seam takes the front
        ' length. Jacket styles may then extend it by 0.5 and add ease circles. gbShoulderEase is
        ' cleared on entry and set only for garment type 4 when ease circles are drawn.
        Dim DartMid, DartCurve As Point2d
        If udtStyle.ShoulderPlacket = True Then
            ' On the placket path gbShoulderEase and gdpBShldPt are left untouched.
            DrawBackShoulderLinePlacket(NeckPt, ShoulderPt, ShoulderPt, ShoulderPt)
        Else
            ' A coordinate of exactly 0 is read as unset and replaced from the stored back points,
            ' one axis at a time, so a point that lies on an axis is replaced too. Both parameters
            ' are ByRef, so the caller sees the filled values.
            If NeckPt.X = 0 Then NeckPt.X = gdpBNeckPt.X
            If NeckPt.Y = 0 Then NeckPt.Y = gdpBNeckPt.Y
            If ShoulderPt.X = 0 Then ShoulderPt.X = gdpBShldPt.X
            If ShoulderPt.Y = 0 Then ShoulderPt.Y = gdpBShldPt.Y

            gbShoulderEase = False
            Select Case udtStyle.BNeckline
                ' Back necklines 13 and 16 draw no shoulder seam here, but gdpBShldPt is still
                ' refreshed from ShoulderPt at the end.
                Case 13, 16

                Case 8        'ASSYMETRIC NECKLINE
                    AddLineBP(ShoulderPt, NeckPt)

                Case 9        'SHORT NECK SHAWL
                    ' The shawl always starts from the stored back points and ignores the points
                    ' passed in.
                    NeckPt.X = gdpBNeckPt.X
                    NeckPt.Y = gdpBNeckPt.Y
                    ShoulderPt.X = gdpBShldPt.X
                    ShoulderPt.Y = gdpBShldPt.Y
                    ' dpP0 and dpP1 lie on the vertical line x = -gdBodyWidth, at y = udtMeas.CB /
                    ' 2 and y = 0. The angle CalcAngle gives for them and the neck point is
                    ' halved. LinePt then re-places the neck and shoulder points about
                    ' gdpBSideWaist, each at its own distance from it, using that half angle.
                    ' After that the pleat folds are laid out as on the front shawl.
                    dpP0.X = -gdBodyWidth
                    dpP0.Y = udtMeas.CB / 2
                    dpP1.X = -gdBodyWidth
                    dpP1.Y = 0
                    Dim angle As Double
                    angle = CalcAngle(dpP0, dpP1, NeckPt)
                    angle = angle / 2
                    LegLength = LINELENGTH(gdpBSideWaist, NeckPt)
                    LinePt(gdpBSideWaist, NeckPt, LegLength, angle, NeckPt)
                    LegLength = LINELENGTH(gdpBSideWaist, ShoulderPt)
                    LinePt(gdpBSideWaist, ShoulderPt, LegLength, angle, ShoulderPt)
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

                Case Else

                    ' A back dart value not handled below, 5 included, draws no seam in this
                    ' routine.
                    Select Case udtStyle.BDarts
                        'NO DARTS IN BACK
                        Case 0
                            Select Case giGarmentType
                                ' Garment type 2: the Pinafore Vest keeps the direction of the
                                ' passed points, while other styles take it from the stored
                                ' gdpBNeckPt and gdpBShldPt. Both re-place ShoulderPt at the front
                                ' length gdFShLth and draw from NeckPt.
                                Case 2
                                    Select Case udtStyleText.UStyle
                                        Case "Pinafore Vest"
                                            Locate(NeckPt, ShoulderPt, gdFShLth, ShoulderPt)
                                            AddLineBP(NeckPt, ShoulderPt)
                                        Case Else
                                            Locate(gdpBNeckPt, gdpBShldPt, gdFShLth, ShoulderPt)
                                            AddLineBP(NeckPt, ShoulderPt)
                                    End Select
                                Case Else
                                    Locate(NeckPt, ShoulderPt, gdFShLth, ShoulderPt)

                                    If giGarmentType = 4 Then
                                        Select Case udtStyleText.UStyle
                                            Case "Classic", "Box", "Peplum", "Blazer"
                                                ' For garment type 4 in these four styles, the
                                                ' negative distance moves ShoulderPt 0.5 away from
                                                ' the neck, past the front-matched length.
                                                Locate(ShoulderPt, NeckPt, -(0.5), ShoulderPt)
                                            Case Else
                                        End Select
                                    End If
                                    AddLineBP(NeckPt, ShoulderPt)
                            End Select
                            ' And binds tighter than Or, so this reads as (front dart shape 2 with
                            ' front dart type 4) or garment type 4. Every garment type 4 back
                            ' therefore gets ease circles 0.5 in from each end, and only type 4
                            ' raises gbShoulderEase.
                            If udtStyle.FDartShape = 2 And udtStyle.FDarts = 4 Or giGarmentType = 4 Then
                                Locate(ShoulderPt, NeckPt, 0.5, P0)
                                Locate(NeckPt, ShoulderPt, 0.5, P1)
                                FilledEaseCircleMarking(P0)
                                FilledEaseCircleMarking(P1)
                                If giGarmentType = 4 Then gbShoulderEase = True
                            End If


                        'BACK PRINCESS SEAM
                        Case 6
                            ' Princess back: ShoulderPt is re-placed from NeckPt, but the line is
                            ' drawn from the stored gdpBNeckPt.
                            Locate(NeckPt, ShoulderPt, gdFShLth, ShoulderPt)
                            If giGarmentType = 4 Then
                                Select Case udtStyleText.UStyle
                                    Case "Classic", "Box", "Peplum", "Blazer"
                                        Locate(ShoulderPt, NeckPt, -(0.5), ShoulderPt)
                                    Case Else
                                End Select
                            End If
                            AddLineBP(gdpBNeckPt, ShoulderPt)
                            If udtStyle.FDartShape = 2 And udtStyle.FDarts = 4 Or giGarmentType = 4 Then
                                Locate(ShoulderPt, NeckPt, 0.5, P0)
                                Locate(NeckPt, ShoulderPt, 0.5, P1)
                                FilledEaseCircleMarking(P0)
                                FilledEaseCircleMarking(P1)
                                If giGarmentType = 4 Then gbShoulderEase = True
                            End If

                        Case 7
                            'BACK SHOULDER DOLMAN/PRINCESS
                            If udtSetting.ShoulderLength > 0 Then ShoulderPt.Y = ShoulderPt.Y + 0.25
                            Locate(NeckPt, ShoulderPt, gdFShLth, ShoulderPt)
                            If giGarmentType = 4 Then
                                Select Case udtStyleText.UStyle
                                    Case "Classic", "Box", "Peplum", "Blazer"
                                        Locate(ShoulderPt, NeckPt, -(0.5), ShoulderPt)
                                    Case Else
                                End Select
                            End If
                            AddLineBP(NeckPt, ShoulderPt)
                            If udtStyle.FDartShape = 2 And udtStyle.FDarts = 4 Or giGarmentType = 4 Then
                                Locate(ShoulderPt, NeckPt, 0.5, P0)
                                Locate(NeckPt, ShoulderPt, 0.5, P1)
                                FilledEaseCircleMarking(P0)
                                FilledEaseCircleMarking(P1)
                                If giGarmentType = 4 Then gbShoulderEase = True
                            End If

                        Case 1
                            ' CalcBackShoulderDarts runs before the dart apex, the leg ends and
                            ' gbBackShoulderDart are read. The dart is drawn only when that flag
                            ' is set and the front neckline is neither 4 nor 15; otherwise one
                            ' straight seam is drawn.
                            CalcBackShoulderDarts()
                            If gbBackShoulderDart = True And udtStyle.FNeckline <> 4 And udtStyle.FNeckline <> 15 Then

                                If udtStyle.BDartShape = 1 Then
                                    TrueBackShoulderDart()
                                    ' Curved legs (shape 1): for each leg, LinePt turns the
                                    ' apex-to-midpoint direction by gdRAngle (minus for the left
                                    ' leg) about the midpoint at half the leg length. The control
                                    ' point is then set 0.25 from the midpoint toward that result,
                                    ' so each leg bows 0.25 off its straight line.
                                    LocateMid(gdpBShoulderDtPt, gdpRightBackDt, DartMid)
                                    LegLength = LINELENGTH(gdpBShoulderDtPt, DartMid)
                                    LinePt(DartMid, gdpBShoulderDtPt, LegLength, gdRAngle, DartCurve)
                                    Locate(DartMid, DartCurve, 0.25, DartCurve)
                                    DrawCurvedUpperDartLeg(gdpBShoulderDtPt, DartCurve, gdpRightBackDt)
                                    LocateMid(gdpBShoulderDtPt, gdpLeftBackDt, DartMid)
                                    LegLength = LINELENGTH(gdpBShoulderDtPt, DartMid)
                                    LinePt(DartMid, gdpBShoulderDtPt, LegLength, -(gdRAngle), DartCurve)
                                    Locate(DartMid, DartCurve, 0.25, DartCurve)
                                    DrawCurvedUpperDartLeg(gdpBShoulderDtPt, DartCurve, gdpLeftBackDt)

                                ElseIf udtStyle.BDartShape = 2 Then
                                    ' Shape 2 draws a closing line straight across the two leg
                                    ' ends instead of legs.
                                    AddLineBP(gdpLeftBackDt, gdpRightBackDt)
                                ElseIf udtStyle.BDartShape = 0 Then
                                    TrueBackShoulderDart()
                                    DrawDartLeg(gdpBShoulderDtPt, gdpLeftBackDt)
                                    DrawDartLeg(gdpBShoulderDtPt, gdpRightBackDt)
                                End If
                                ' The seam runs in two pieces, neck to left leg end and shoulder
                                ' to right leg end, leaving the dart opening between them.
                                AddLineBP(NeckPt, gdpLeftBackDt)
                                AddLineBP(ShoulderPt, gdpRightBackDt)
                            Else
                                AddLineBP(NeckPt, ShoulderPt)
                            End If

                            If udtStyle.FDartShape = 2 And udtStyle.FDarts = 4 Or giGarmentType = 4 Then
                                ' In this branch the ease circles step 0.5 from each outer end
                                ' toward the dart leg ends.
                                Locate(ShoulderPt, gdpRightBackDt, 0.5, P0)
                                Locate(NeckPt, gdpLeftBackDt, 0.5, P1)
                                FilledEaseCircleMarking(P0)
                                FilledEaseCircleMarking(P1)
                                If giGarmentType = 4 Then gbShoulderEase = True
                            End If

                        Case 2
                            ' Dart types 2 and 4 keep the passed shoulder point instead of
                            ' re-placing it at gdFShLth, apart from the optional 0.5 extension.
                            If giGarmentType = 4 Then
                                Select Case udtStyleText.UStyle
                                    Case "Classic", "Box", "Peplum", "Blazer"
                                        Locate(ShoulderPt, NeckPt, -(0.5), ShoulderPt)
                                    Case Else
                                End Select
                            End If
                            AddLineBP(NeckPt, ShoulderPt)
                            If udtStyle.FDartShape = 2 And udtStyle.FDarts = 4 Or giGarmentType = 4 Then
                                Locate(ShoulderPt, NeckPt, 0.5, P0)
                                Locate(NeckPt, ShoulderPt, 0.5, P1)
                                FilledEaseCircleMarking(P0)
                                FilledEaseCircleMarking(P1)
                                If giGarmentType = 4 Then gbShoulderEase = True
                            End If

                        Case 3
                            ' Armhole darts: the seam is measured and drawn from the stored
                            ' gdpBNeckPt and the legs from gdpBShoulderDtPt. TrueBackShoulderDart
                            ' runs after the legs here, not before them as in type 1, and there is
                            ' no 0.5 extension.
                            CalcBackArmscyeDarts()
                            Locate(gdpBNeckPt, gdpBShldPt, gdFShLth, ShoulderPt)
                            AddLineBP(gdpBNeckPt, ShoulderPt)
                            DrawDartLeg(gdpBShoulderDtPt, gdpLeftBackDt)
                            DrawDartLeg(gdpBShoulderDtPt, gdpRightBackDt)
                            TrueBackShoulderDart()
                            If udtStyle.FDartShape = 2 And udtStyle.FDarts = 4 Or giGarmentType = 4 Then
                                Locate(ShoulderPt, gdpBNeckPt, 0.5, P0)
                                Locate(gdpBNeckPt, ShoulderPt, 0.5, P1)
                                FilledEaseCircleMarking(P0)
                                FilledEaseCircleMarking(P1)
                                If giGarmentType = 4 Then gbShoulderEase = True
                            End If

                        Case 9
                            ' Type 9 computes the armhole darts but draws only the seam. The
                            ' jacket extension is measured back toward NeckPt, while the line
                            ' starts at gdpBNeckPt.
                            CalcBackArmscyeDarts()
                            Locate(gdpBNeckPt, gdpBShldPt, gdFShLth, ShoulderPt)
                            If giGarmentType = 4 Then
                                Select Case udtStyleText.UStyle
                                    Case "Classic", "Box", "Peplum", "Blazer"
                                        Locate(ShoulderPt, NeckPt, -(0.5), ShoulderPt)
                                    Case Else
                                End Select
                            End If
                            AddLineBP(gdpBNeckPt, ShoulderPt)
                            If udtStyle.FDartShape = 2 And udtStyle.FDarts = 4 Or giGarmentType = 4 Then
                                Locate(ShoulderPt, gdpBNeckPt, 0.5, P0)
                                Locate(gdpBNeckPt, ShoulderPt, 0.5, P1)
                                FilledEaseCircleMarking(P0)
                                FilledEaseCircleMarking(P1)
                                If giGarmentType = 4 Then gbShoulderEase = True
                            End If

                        Case 4
                            If giGarmentType = 4 Then
                                Select Case udtStyleText.UStyle
                                    Case "Classic", "Box", "Peplum", "Blazer"
                                        Locate(ShoulderPt, NeckPt, -(0.5), ShoulderPt)
                                    Case Else
                                End Select
                            End If
                            AddLineBP(NeckPt, ShoulderPt)
                            If udtStyle.FDartShape = 2 And udtStyle.FDarts = 4 Or giGarmentType = 4 Then
                                Locate(ShoulderPt, NeckPt, 0.5, P0)
                                Locate(NeckPt, ShoulderPt, 0.5, P1)
                                FilledEaseCircleMarking(P0)
                                FilledEaseCircleMarking(P1)
                                If giGarmentType = 4 Then gbShoulderEase = True
                            End If
                    End Select
            End Select

            ' Store the final shoulder point, after any re-placement or extension. The
            ' zero-coordinate fallbacks in the back routines read it.
            gdpBShldPt.X = ShoulderPt.X
            gdpBShldPt.Y = ShoulderPt.Y
        End If
    End Sub 'BACK SHOULDER

    ''' <summary>
    ''' Draws the back shoulder in left orientation. It first reflects the X of the three back dart
    ''' points across x = -gdBodyWidth, in place. With gdBodyWidth 10 and a point at x -7, the
    ''' offset is 3 and the new x is -13; a second call turns -13 back into -7. Dart types 0, 2, 6,
    ''' 7 and 9 draw a straight seam, type 1 draws the dart under the same flag and neckline test as
    ''' DrawBackShoulderLine, and type 3 adds armhole dart legs. Back necklines 13 and 16 draw
    ''' nothing.
    ''' </summary>
    Friend Sub DrawLeftBackShoulderLine(ByRef NeckPt As Point2d, ByRef ShoulderPt As Point2d)
        'DRAW BACK IN CORRECT ORIENTATION
        'NOTE THAT IF BUSTDART POINT IS TO LEFT OF CENTERLINE
        'LENGTH IS NEGATIVE--ABS MAKES IT POSITIVE WE MAKE IT NEG WHEN 
        'REPLACING BUSTDARTPOINT
        Dim DtLgthLeft, DtLgthBS, DtLgthRight As Double
        ' Same zero-as-unset fill as DrawBackShoulderLine, with ByRef results.
        If NeckPt.X = 0 Then NeckPt.X = gdpBNeckPt.X
        If NeckPt.Y = 0 Then NeckPt.Y = gdpBNeckPt.Y
        If ShoulderPt.X = 0 Then ShoulderPt.X = gdpBShldPt.X
        If ShoulderPt.Y = 0 Then ShoulderPt.Y = gdpBShldPt.Y

        DtLgthBS = gdBodyWidth - Abs(gdpBShoulderDtPt.X)
        DtLgthLeft = gdBodyWidth - Abs(gdpLeftBackDt.X)
        DtLgthRight = gdBodyWidth - Abs(gdpRightBackDt.X)

        gdpBShoulderDtPt.X = -(gdBodyWidth + DtLgthBS)
        gdpLeftBackDt.X = -(gdBodyWidth + DtLgthLeft)
        gdpRightBackDt.X = -(gdBodyWidth + DtLgthRight)

        Select Case udtStyle.BNeckline
            Case 13, 16

            Case Else

                Select Case udtStyle.BDarts
                    Case 0, 2, 6, 7, 9
                        AddLineBP(NeckPt, ShoulderPt)

                    Case 1
                        If gbBackShoulderDart = True And udtStyle.FNeckline <> 4 And udtStyle.FNeckline <> 15 Then
                            ' TrueBackShoulderDart runs on the already mirrored dart points,
                            ' before the legs are drawn.
                            TrueBackShoulderDart()

                            DrawDartLeg(gdpBShoulderDtPt, gdpLeftBackDt)
                            DrawDartLeg(gdpBShoulderDtPt, gdpRightBackDt)
                            AddLineBP(NeckPt, gdpLeftBackDt)
                            AddLineBP(ShoulderPt, gdpRightBackDt)
                        Else
                            AddLineBP(NeckPt, ShoulderPt)
                        End If

                    Case 3
                        AddLineBP(NeckPt, ShoulderPt)
                        DrawDartLeg(gdpBShoulderDtPt, gdpLeftBackDt)
                        DrawDartLeg(gdpBShoulderDtPt, gdpRightBackDt)
                        TrueBackShoulderDart()
                End Select
        End Select
        gdpBShldPt.X = ShoulderPt.X
        gdpBShldPt.Y = ShoulderPt.Y
    End Sub
    'END BACK SHOULDER CALCULATIONS

    'Shoulder Placket
    Friend Sub DrawFrontShoulderLinePlacket(ByRef NeckPt As Point2d, ByRef ShoulderPt As Point2d, ByRef ShoulderRight As Point2d, ByRef ShoulderLeft As Point2d)
        ' Draws the front shoulder for placket styles. Dart type 8 splits the seam into two
        ' placket halves on layers 100 and 102. Dart type 4 draws an arc or two split pieces with
        ' no box. Any other type draws one seam with an optional box. Each branch stores gdFShLth
        ' rounded to three places, and ease circles depend on the back shoulder being longer than
        ' the front.
        Dim MidPt As Point2d
        ' ShoulderLth is the constant True that the Select Case statements compare with
        ' udtStyle.ShoulderPlacket, so their first Case runs exactly when the placket flag is
        ' True.
        Dim ShoulderLth As Boolean = True
        ' Front placket box depth is two button widths plus 3/8; a 0.5 button width gives 1.375.
        Dim ButtonOffset As Double = udtSetting.ButtonWidth * 2 + 3 / 8
        ' Back shoulder length from the stored back points, rounded like gdFShLth so the ease test
        ' compares at three places. For example, 5.0001 against 5.0004 both round to 5.000, so no
        ' ease circle is added.
        LegLength = Math.Round(LINELENGTH(gdpBNeckPt, gdpBShldPt), 3)

        Select Case udtStyle.FDarts
            Case 8
                ' The neck half goes on layer 100 in colUFront.
                gActiveCAD.SetLayer(-1, 100)
                gActiveCAD.SetColor(-1, colUFront)

                Select Case udtStyle.ShoulderPlacket
                    Case ShoulderLth
                        DrawMarkings(NeckPt, ShoulderRight)

                        ' Box build: P0 and P1 are placed ButtonOffset in from each end of the
                        ' neck half. LinePt then swings each by gdRAngle from its end to form the
                        ' outer corners, with the signs flipped for body side 1. P2 and P3, the
                        ' midpoints of the two box sides, carry the center markings.
                        Locate(NeckPt, ShoulderRight, ButtonOffset, P0)
                        Locate(ShoulderRight, NeckPt, ButtonOffset, P1)

                        Select Case giFBodySide

                            Case 1
                                LinePt(NeckPt, P0, ButtonOffset, gdRAngle, P0)
                                LinePt(ShoulderRight, P1, ButtonOffset, -gdRAngle, P1)

                            Case Else
                                LinePt(NeckPt, P0, ButtonOffset, -gdRAngle, P0)
                                LinePt(ShoulderRight, P1, ButtonOffset, gdRAngle, P1)

                        End Select

                        LocateMid(NeckPt, P0, P2)
                        LocateMid(ShoulderRight, P1, P3)
                        AddLineBP(P0, P1)
                        AddLineBP(NeckPt, P0)
                        AddLineBP(ShoulderRight, P1)
                        DrawMarkings(P2, P3)
                    Case Else
                        AddLineBP(NeckPt, ShoulderRight)
                End Select

                ' Kept to three places, like LegLength.
                gdFShLth = Math.Round(LINELENGTH(NeckPt, ShoulderRight) + LINELENGTH(ShoulderLeft, ShoulderPt), 3)
                ' Ease circle 0.5 from the neck, drawn when the back is longer, no shoulder-length
                ' setting is in force and the back dart type is not 5. The shoulder half gets its
                ' own circle after it is drawn.
                If LegLength > gdFShLth And udtSetting.ShoulderLength = 0 And udtStyle.BDarts <> 5 Then
                    Locate(NeckPt, ShoulderRight, 1 / 2, P1)
                    FilledEaseCircleMarking(P1)
                End If

                ' The shoulder half goes on layer 102 in colUSFront. Its box is built from
                ' ShoulderPt and ShoulderLeft with gdRAngle signs opposite to those of the neck
                ' half.
                gActiveCAD.SetLayer(-1, 102)
                gActiveCAD.SetColor(-1, colUSFront)

                Select Case udtStyle.ShoulderPlacket
                    Case ShoulderLth
                        DrawMarkings(ShoulderPt, ShoulderLeft)

                        Locate(ShoulderPt, ShoulderLeft, ButtonOffset, P0)
                        Locate(ShoulderLeft, ShoulderPt, ButtonOffset, P1)

                        Select Case giFBodySide

                            Case 1
                                LinePt(ShoulderPt, P0, ButtonOffset, -gdRAngle, P0)
                                LinePt(ShoulderLeft, P1, ButtonOffset, gdRAngle, P1)

                            Case Else
                                LinePt(ShoulderPt, P0, ButtonOffset, gdRAngle, P0)
                                LinePt(ShoulderLeft, P1, ButtonOffset, -gdRAngle, P1)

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
                If LegLength > gdFShLth And udtSetting.ShoulderLength = 0 And udtStyle.BDarts <> 5 Then
                    Locate(ShoulderPt, ShoulderLeft, 1 / 2, P0)
                    FilledEaseCircleMarking(P0)
                End If

                ' Return to layer 100 and colUFront for whatever is drawn next.
                gActiveCAD.SetLayer(-1, 100)
                gActiveCAD.SetColor(-1, colUFront)


            Case 4
                ' Arc branch: gdFShLth is the straight chord from neck to shoulder, not the arc
                ' length, and the ease circles are added without the back-length test.
                If udtStyle.FDartShape = 2 Then
                    LocateMid(NeckPt, ShoulderPt, MidPt)
                    MidPt.Y = MidPt.Y + 0.5
                    AddArcBP(ShoulderPt, MidPt, NeckPt)
                    gdFShLth = Math.Round(LINELENGTH(NeckPt, ShoulderPt), 3)
                    LocatePtArc(ShoulderPt, MidPt, NeckPt, 0.5, P0)
                    LocatePtArc(NeckPt, MidPt, ShoulderPt, 0.5, P1)
                    FilledEaseCircleMarking(P0)
                    FilledEaseCircleMarking(P1)
                Else
                    ' Split without arc: both pieces get an ease circle 0.5 in from their outer
                    ' ends when the back is longer.
                    AddLineBP(NeckPt, ShoulderRight)
                    AddLineBP(ShoulderLeft, ShoulderPt)
                    ' Kept to three places, as in the dart-type 8 case and the arc branch above.
                    gdFShLth = Math.Round(LINELENGTH(NeckPt, ShoulderRight) + LINELENGTH(ShoulderLeft, ShoulderPt), 3)

                    If LegLength > gdFShLth And udtSetting.ShoulderLength = 0 And udtStyle.BDarts <> 5 Then
                        Locate(ShoulderPt, ShoulderLeft, 1 / 2, P0)
                        Locate(NeckPt, ShoulderRight, 1 / 2, P1)
                        FilledEaseCircleMarking(P0)
                        FilledEaseCircleMarking(P1)
                    End If
                End If

            ' Any other dart type: one seam from NeckPt to ShoulderPt, with a box when the placket
            ' flag is True.
            Case Else
                Select Case udtStyle.ShoulderPlacket
                    Case ShoulderLth
                        DrawMarkings(NeckPt, ShoulderPt)

                        Locate(NeckPt, ShoulderPt, ButtonOffset, P0)
                        Locate(ShoulderPt, NeckPt, ButtonOffset, P1)

                        Select Case giFBodySide

                            Case 1
                                LinePt(NeckPt, P0, ButtonOffset, gdRAngle, P0)
                                LinePt(ShoulderPt, P1, ButtonOffset, -gdRAngle, P1)

                            Case Else
                                LinePt(NeckPt, P0, ButtonOffset, -gdRAngle, P0)
                                LinePt(ShoulderPt, P1, ButtonOffset, gdRAngle, P1)

                        End Select

                        LocateMid(NeckPt, P0, P2)
                        LocateMid(ShoulderPt, P1, P3)
                        AddLineBP(P0, P1)
                        AddLineBP(NeckPt, P0)

                        ' Special handling for Dolman style
                        If udtStyleText.UStyle = "Dolman" Then
                            ' For Dolman, the box side at the shoulder end gets markings instead
                            ' of a seam line.
                            DrawMarkings(ShoulderPt, P1)
                        Else
                            AddLineBP(ShoulderPt, P1)
                        End If

                        DrawMarkings(P2, P3)
                    Case Else
                        AddLineBP(NeckPt, ShoulderPt)
                End Select

                ' gdFShLth is the straight neck-to-shoulder length, whether or not a box was
                ' drawn.
                gdFShLth = Math.Round(LINELENGTH(NeckPt, ShoulderPt), 3)

                ' Dolman skips ease circles. ShoulderPlacket = 0 holds only when the flag is
                ' False, so a placket drawn above also suppresses them.
                If udtStyleText.UStyle <> "Dolman" Then
                    If LegLength > gdFShLth And udtSetting.ShoulderLength = 0 And udtStyle.ShoulderPlacket = 0 And udtStyle.BDarts <> 5 Then
                        Locate(ShoulderPt, NeckPt, 1 / 2, P0)
                        Locate(NeckPt, ShoulderPt, 1 / 2, P1)
                        FilledEaseCircleMarking(P1)
                        FilledEaseCircleMarking(P0)
                    End If
                End If

        End Select
    End Sub
    ''' <summary>
    ''' Draws the back shoulder for placket styles. NeckPt, ShoulderRight and ShoulderLeft are
    ''' ByVal, so only changes to ShoulderPt reach the caller. Back dart type 5 with distinct split
    ''' points gives two placket halves on layers 104 and 105; everything else gives one seam. Ease
    ''' circles go on when the back comes out longer than gdFShLth, or when the front has dart shape
    ''' 2 with dart type 4.
    ''' </summary>
    Friend Sub DrawBackShoulderLinePlacket(NeckPt As Point2d, ByRef ShoulderPt As Point2d, ShoulderRight As Point2d, ShoulderLeft As Point2d)
        Dim ShoulderLth As Boolean = True
        ' DrawBackShoulderLine passes its shoulder point as both split points: its backs have no
        ' shoulder split, so they take the whole seam (Case Else, no back darts) whatever BDarts says.
        Dim iBDarts As Integer = If(ShoulderLeft.X = ShoulderPt.X And ShoulderLeft.Y = ShoulderPt.Y, 0, udtStyle.BDarts)
        ' Back box depth is one button width plus 1/4: a 0.5 button width gives 0.75, against
        ' 1.375 for the front.
        Dim ButtonOffset As Double = udtSetting.ButtonWidth + 1 / 4
        If NeckPt.X = 0 Then NeckPt.X = gdpBNeckPt.X
        If NeckPt.Y = 0 Then NeckPt.Y = gdpBNeckPt.Y
        If ShoulderPt.X = 0 Then ShoulderPt.X = gdpBShldPt.X
        If ShoulderPt.Y = 0 Then ShoulderPt.Y = gdpBShldPt.Y
        ' Rounds the shared front length in place, so later readers of gdFShLth also see three
        ' places.
        gdFShLth = Math.Round(gdFShLth, 3)

        ' And binds tighter than Or: the point is re-placed at the front length when a
        ' shoulder-length setting is in force, or when the placket is on and the style is not
        ' Dolman.
        If udtSetting.ShoulderLength <> 0 Or udtStyle.ShoulderPlacket = True And udtStyleText.UStyle <> "Dolman" Then
            Locate(NeckPt, ShoulderPt, gdFShLth, ShoulderPt)
        End If

        Select Case iBDarts

            Case 5
                ' Kept to three places, like gdFShLth above.
                LegLength = Math.Round(LINELENGTH(NeckPt, ShoulderLeft) + LINELENGTH(ShoulderRight, ShoulderPt), 3)
                ' Neck half on layer 104 in colUBack. Back box corners always turn +gdRAngle at
                ' the first end and -gdRAngle at the far end, with no body-side switch.
                gActiveCAD.SetLayer(-1, 104)
                gActiveCAD.SetColor(-1, colUBack)

                Select Case udtStyle.ShoulderPlacket
                    Case ShoulderLth
                        DrawMarkings(NeckPt, ShoulderLeft)

                        Locate(NeckPt, ShoulderLeft, ButtonOffset, P0)
                        Locate(ShoulderLeft, NeckPt, ButtonOffset, P1)
                        LinePt(NeckPt, P0, ButtonOffset, gdRAngle, P0)
                        LinePt(ShoulderLeft, P1, ButtonOffset, -gdRAngle, P1)
                        AddLineBP(P0, P1)
                        AddLineBP(NeckPt, P0)
                        AddLineBP(ShoulderLeft, P1)
                    Case Else
                        AddLineBP(NeckPt, ShoulderLeft)
                End Select

                ' Here LegLength is the sum of both halves, so a split back longer than the front
                ' gets an ease mark on each half.
                If udtStyle.FDartShape = 2 And udtStyle.FDarts = 4 Or LegLength > gdFShLth Then
                    Locate(NeckPt, ShoulderLeft, 0.5, P1)
                    FilledEaseCircleMarking(P1)
                End If
                ' The shoulder half goes on layer 105 in colUSBack.
                gActiveCAD.SetLayer(-1, 105)
                gActiveCAD.SetColor(-1, colUSBack)

                Select Case udtStyle.ShoulderPlacket
                    Case ShoulderLth
                        DrawMarkings(ShoulderPt, ShoulderRight)

                        Locate(ShoulderPt, ShoulderRight, ButtonOffset, P0)
                        Locate(ShoulderRight, ShoulderPt, ButtonOffset, P1)
                        LinePt(ShoulderPt, P0, ButtonOffset, -gdRAngle, P0)
                        LinePt(ShoulderRight, P1, ButtonOffset, gdRAngle, P1)
                        AddLineBP(P0, P1)
                        AddLineBP(ShoulderPt, P0)
                        AddLineBP(ShoulderRight, P1)
                    Case Else
                        AddLineBP(ShoulderPt, ShoulderRight)
                End Select

                If udtStyle.FDartShape = 2 And udtStyle.FDarts = 4 Or LegLength > gdFShLth Then
                    Locate(ShoulderPt, ShoulderRight, 1 / 2, P0)
                    FilledEaseCircleMarking(P0)
                End If
                ' Return to layer 104 and colUBack.
                gActiveCAD.SetLayer(-1, 104)
                gActiveCAD.SetColor(-1, colUBack)

            Case Else

                Select Case udtStyle.ShoulderPlacket
                    Case ShoulderLth
                        DrawMarkings(NeckPt, ShoulderPt)

                        Locate(NeckPt, ShoulderPt, ButtonOffset, P0)
                        Locate(ShoulderPt, NeckPt, ButtonOffset, P1)
                        LinePt(NeckPt, P0, ButtonOffset, gdRAngle, P0)
                        LinePt(ShoulderPt, P1, ButtonOffset, -gdRAngle, P1)
                        AddLineBP(P0, P1)
                        AddLineBP(NeckPt, P0)

                        ' Special handling for Dolman style
                        If udtStyleText.UStyle = "Dolman" Then
                            DrawMarkings(ShoulderPt, P1)
                        Else
                            AddLineBP(ShoulderPt, P1)
                        End If

                    Case Else
                        AddLineBP(NeckPt, ShoulderPt)
                End Select

                ' LegLength is measured after drawing, from the possibly re-placed ShoulderPt, and
                ' compared with the rounded front length.
                LegLength = Math.Round(LINELENGTH(NeckPt, ShoulderPt), 3)

                If udtStyleText.UStyle <> "Dolman" Then
                    If udtStyle.FDartShape = 2 And udtStyle.FDarts = 4 Or LegLength > gdFShLth Then
                        Locate(ShoulderPt, NeckPt, 0.5, P0)
                        Locate(NeckPt, ShoulderPt, 0.5, P1)
                        FilledEaseCircleMarking(P0)
                        FilledEaseCircleMarking(P1)
                    End If
                End If
        End Select
    End Sub

    'NO BUTTON PLACKET SHOULDER FOR FRONT DARTS
    Friend Sub DrawFrontDartsShoulderLine(NeckPt As Point2d, ShoulderPt As Point2d, ShoulderRight As Point2d, ShoulderLeft As Point2d)
        ' Draws a plain front shoulder with no placket, by front neckline and dart type. All
        ' points are ByVal, so nothing moves for the caller. Only draped neckline 20 and the
        ' default dart case set gdFShLth; dart types 4 to 7 and necklines 22 and 23 leave it as it
        ' was.
        Select Case udtStyle.FNeckline

            Case 22, 23
            'PRINCESS SEAM AND PRINCESS/DOLMAN--NOTHING TO DO

            'ON TO NEXT CASE STATEMENTS
            Case 20
                AddLineBP(gdpDrapedFNeckPt, ShoulderPt)
                gdFShLth = LINELENGTH(gdpDrapedFNeckPt, ShoulderPt)
            Case Else
                Select Case udtStyle.FDarts
                    Case 4
                        AddLineBP(NeckPt, ShoulderRight)
                        AddLineBP(ShoulderLeft, ShoulderPt)
                    Case 5
                        If udtStyle.FNeckline = 20 Then
                            AddLineBP(gdpDrapedFNeckPt, ShoulderPt)
                        Else
                            AddLineBP(NeckPt, ShoulderPt)
                        End If
                    Case 6, 7
                        AddLineBP(NeckPt, ShoulderPt)
                    Case Else
                        ' The default case draws from the stored gdpFNeckPt rather than NeckPt.
                        AddLineBP(gdpFNeckPt, ShoulderPt)
                        gdFShLth = LINELENGTH(gdpFNeckPt, ShoulderPt)
                End Select
        End Select
    End Sub
    'DOLMAN SHOULDER LINES
    Friend Sub DrawFrontShoulderLineDolman(NeckPt As Point2d, TopWristPt As Point2d, ShortTopPt As Point2d)
        ' Draws the dolman front as two seams: neck to short sleeve top on layer 100, then wrist
        ' top to short sleeve top on layer 126. With a placket, ShortTopPt (a ByVal copy) first
        ' moves left by the front box depth and then right by the front plus back depths. With a
        ' 0.5 button width that is -1.375 then +2.125, ending 0.75 right of the point passed in.
        ' Box corner signs flip with giFBodySide.
        Dim ShoulderLth As Boolean = True
        Dim ButtonOffset As Double = udtSetting.ButtonWidth * 2 + 3 / 8
        gActiveCAD.SetLayer(-1, 100)
        gActiveCAD.SetColor(-1, colUFront)

        Select Case udtStyle.ShoulderPlacket
            Case ShoulderLth
                ShortTopPt.X = ShortTopPt.X - ButtonOffset
                DrawMarkings(NeckPt, ShortTopPt)

                Locate(NeckPt, ShortTopPt, ButtonOffset, P0)
                Locate(ShortTopPt, NeckPt, ButtonOffset, P1)

                Select Case giFBodySide
                    Case 1
                        LinePt(NeckPt, P0, ButtonOffset, gdRAngle, P0)
                        LinePt(ShortTopPt, P1, ButtonOffset, -gdRAngle, P1)
                    Case Else
                        LinePt(NeckPt, P0, ButtonOffset, -gdRAngle, P0)
                        LinePt(ShortTopPt, P1, ButtonOffset, gdRAngle, P1)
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
            Case ShoulderLth
                ' The first added term equals ButtonOffset, the front depth; the second is the
                ' back box depth.
                ShortTopPt.X = ShortTopPt.X + (udtSetting.ButtonWidth * 2 + 0.375) + (udtSetting.ButtonWidth + 0.25)
                DrawMarkings(TopWristPt, ShortTopPt)

                Locate(TopWristPt, ShortTopPt, ButtonOffset, P0)
                Locate(ShortTopPt, TopWristPt, ButtonOffset, P1)

                Select Case giFBodySide
                    Case 1
                        LinePt(TopWristPt, P0, ButtonOffset, -gdRAngle, P0)
                        LinePt(ShortTopPt, P1, ButtonOffset, gdRAngle, P1)
                    Case Else
                        LinePt(TopWristPt, P0, ButtonOffset, gdRAngle, P0)
                        LinePt(ShortTopPt, P1, ButtonOffset, -gdRAngle, P1)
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

        ' Return to layer 100 and colUFront.
        gActiveCAD.SetLayer(-1, 100)
        gActiveCAD.SetColor(-1, colUFront)

    End Sub

    ''' <summary>
    ''' Back counterpart of the dolman seams, on layers 104 and 127, with a box depth of ButtonWidth
    ''' + 0.25. ShortTopPt first moves right by the front box depth and then left by the front plus
    ''' back depths. With a 0.5 button width that is +1.375 then -2.125, ending 0.75 left of the
    ''' point passed in. Box corners use fixed gdRAngle signs, with no body-side switch.
    ''' </summary>
    Friend Sub DrawBackShoulderLineDolman(NeckPt As Point2d, TopWristPt As Point2d, ShortTopPt As Point2d)
        Dim ShoulderLth As Boolean = True
        Dim ButtonOffset As Double = udtSetting.ButtonWidth + 0.25

        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)

        Select Case udtStyle.ShoulderPlacket
            Case ShoulderLth
                ' The shift uses the front depth, while the box below uses the back depth
                ' ButtonOffset.
                ShortTopPt.X = ShortTopPt.X + (udtSetting.ButtonWidth * 2 + 0.375)
                DrawMarkings(NeckPt, ShortTopPt)

                Locate(NeckPt, ShortTopPt, ButtonOffset, P0)
                Locate(ShortTopPt, NeckPt, ButtonOffset, P1)
                LinePt(NeckPt, P0, ButtonOffset, gdRAngle, P0)
                LinePt(ShortTopPt, P1, ButtonOffset, -gdRAngle, P1)
                AddLineBP(P0, P1)
                AddLineBP(NeckPt, P0)
                AddLineBP(ShortTopPt, P1)
            Case Else
                AddLineBP(NeckPt, ShortTopPt)
        End Select

        gActiveCAD.SetLayer(-1, 127)
        gActiveCAD.SetColor(-1, colSleeveShortBack)

        Select Case udtStyle.ShoulderPlacket
            Case ShoulderLth
                ShortTopPt.X = ShortTopPt.X - (udtSetting.ButtonWidth * 2 + 0.375) - (udtSetting.ButtonWidth + 0.25)
                DrawMarkings(TopWristPt, ShortTopPt)

                Locate(TopWristPt, ShortTopPt, ButtonOffset, P0)
                Locate(ShortTopPt, TopWristPt, ButtonOffset, P1)
                LinePt(TopWristPt, P0, ButtonOffset, -gdRAngle, P0)
                LinePt(ShortTopPt, P1, ButtonOffset, gdRAngle, P1)
                AddLineBP(P0, P1)
                AddLineBP(TopWristPt, P0)
                AddLineBP(ShortTopPt, P1)
            Case Else
                AddLineBP(TopWristPt, ShortTopPt)
        End Select

        ' Return to layer 104 and colUBack.
        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)

    End Sub
    'DOLMAN PRINCESS LINES
    Friend Sub DrawFrontShoulderLineDolmanPrincess(NeckPt As Point2d, TopWristPt As Point2d, ShoulderPt As Point2d, ShortTopPt As Point2d)
        ' Dolman princess front in three seams: neck to shoulder on layer 100, shoulder to short
        ' sleeve top on 102, and wrist top to short sleeve top on 126. Each can have a box of
        ' front depth. ShortTopPt moves only for the last two seams: left by the front depth, then
        ' right by the front plus back depths. With a 0.5 button width the sleeve seam ends 0.75
        ' right of the point passed in.
        Dim ShoulderLth As Boolean = True
        Dim ButtonOffset As Double = udtSetting.ButtonWidth * 2 + 0.375
        gActiveCAD.SetLayer(-1, 100)
        gActiveCAD.SetColor(-1, colUFront)

        Select Case udtStyle.ShoulderPlacket
            Case ShoulderLth
                DrawMarkings(NeckPt, ShoulderPt)

                Locate(NeckPt, ShoulderPt, ButtonOffset, P0)
                Locate(ShoulderPt, NeckPt, ButtonOffset, P1)

                Select Case giFBodySide
                    Case 1
                        LinePt(NeckPt, P0, ButtonOffset, gdRAngle, P0)
                        LinePt(ShoulderPt, P1, ButtonOffset, -gdRAngle, P1)
                    Case Else
                        LinePt(NeckPt, P0, ButtonOffset, -gdRAngle, P0)
                        LinePt(ShoulderPt, P1, ButtonOffset, gdRAngle, P1)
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

        ' Middle seam box: corners from ShoulderPt take +gdRAngle and those from ShortTopPt take
        ' -gdRAngle on body side 1, reversed otherwise.
        Select Case udtStyle.ShoulderPlacket
            Case ShoulderLth
                ShortTopPt.X = ShortTopPt.X - (udtSetting.ButtonWidth * 2 + 0.375)
                DrawMarkings(ShoulderPt, ShortTopPt)
                Locate(ShoulderPt, ShortTopPt, ButtonOffset, P0)
                Locate(ShortTopPt, ShoulderPt, ButtonOffset, P1)
                Select Case giFBodySide
                    Case 1
                        LinePt(ShoulderPt, P0, ButtonOffset, gdRAngle, P0)
                        LinePt(ShortTopPt, P1, ButtonOffset, -gdRAngle, P1)
                    Case Else
                        LinePt(ShoulderPt, P0, ButtonOffset, -gdRAngle, P0)
                        LinePt(ShortTopPt, P1, ButtonOffset, gdRAngle, P1)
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
            Case ShoulderLth
                ShortTopPt.X = ShortTopPt.X + (udtSetting.ButtonWidth * 2 + 0.375) + (udtSetting.ButtonWidth + 0.25)
                DrawMarkings(TopWristPt, ShortTopPt)
                Locate(TopWristPt, ShortTopPt, ButtonOffset, P0)
                Locate(ShortTopPt, TopWristPt, ButtonOffset, P1)

                Select Case giFBodySide
                    Case 1
                        LinePt(TopWristPt, P0, ButtonOffset, -gdRAngle, P0)
                        LinePt(ShortTopPt, P1, ButtonOffset, gdRAngle, P1)
                    Case Else
                        LinePt(TopWristPt, P0, ButtonOffset, gdRAngle, P0)
                        LinePt(ShortTopPt, P1, ButtonOffset, -gdRAngle, P1)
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

        gActiveCAD.SetLayer(-1, 100)
        gActiveCAD.SetColor(-1, colUFront)

    End Sub
    'DOLMAN BACK PRINCESS
    Friend Sub DrawBackShoulderLineDolmanPrincess(NeckPt As Point2d, TopWristPt As Point2d, ShoulderPt As Point2d, ShortTopPt As Point2d)
        ' Dolman princess back in three seams on layers 104, 105 and 127, with the back box depth.
        ' ShortTopPt moves right by the front depth for the middle seam, whose box is built from
        ' the short top toward the shoulder. It then moves left by the front plus back depths for
        ' the sleeve seam, ending 0.75 left of the point passed in at a 0.5 button width.
        Dim ShoulderLth As Boolean = True
        Dim ButtonOffset As Double = udtSetting.ButtonWidth + 0.25

        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)

        Select Case udtStyle.ShoulderPlacket
            Case ShoulderLth
                DrawMarkings(NeckPt, ShoulderPt)

                Locate(NeckPt, ShoulderPt, ButtonOffset, P0)
                Locate(ShoulderPt, NeckPt, ButtonOffset, P1)
                LinePt(NeckPt, P0, ButtonOffset, gdRAngle, P0)
                LinePt(ShoulderPt, P1, ButtonOffset, -gdRAngle, P1)
                AddLineBP(P0, P1)
                AddLineBP(NeckPt, P0)
                AddLineBP(ShoulderPt, P1)
            Case Else
                AddLineBP(NeckPt, ShoulderPt)
        End Select

        gActiveCAD.SetLayer(-1, 105)
        gActiveCAD.SetColor(-1, colUSBack)

        Select Case udtStyle.ShoulderPlacket
            Case ShoulderLth
                ShortTopPt.X = ShortTopPt.X + (udtSetting.ButtonWidth * 2 + 0.375)
                DrawMarkings(ShortTopPt, ShoulderPt)
                Locate(ShortTopPt, ShoulderPt, ButtonOffset, P0)
                Locate(ShoulderPt, ShortTopPt, ButtonOffset, P1)
                LinePt(ShortTopPt, P0, ButtonOffset, -gdRAngle, P0)
                LinePt(ShoulderPt, P1, ButtonOffset, gdRAngle, P1)
                AddLineBP(P0, P1)
                AddLineBP(ShortTopPt, P0)
                AddLineBP(ShoulderPt, P1)
            Case Else
                AddLineBP(ShortTopPt, ShoulderPt)
        End Select

        gActiveCAD.SetLayer(-1, 127)
        gActiveCAD.SetColor(-1, colSleeveShortBack)

        Select Case udtStyle.ShoulderPlacket
            Case ShoulderLth
                ShortTopPt.X = ShortTopPt.X - (udtSetting.ButtonWidth * 2 + 0.375) - (udtSetting.ButtonWidth + 0.25)
                DrawMarkings(TopWristPt, ShortTopPt)
                Locate(TopWristPt, ShortTopPt, ButtonOffset, P0)
                Locate(ShortTopPt, TopWristPt, ButtonOffset, P1)
                LinePt(TopWristPt, P0, ButtonOffset, -gdRAngle, P0)
                LinePt(ShortTopPt, P1, ButtonOffset, gdRAngle, P1)
                AddLineBP(P0, P1)
                AddLineBP(TopWristPt, P0)
                AddLineBP(ShortTopPt, P1)
            Case Else
                AddLineBP(TopWristPt, ShortTopPt)
        End Select

        ' Return to layer 104 and colUBack for whatever is drawn next.
        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)

    End Sub
End Module
