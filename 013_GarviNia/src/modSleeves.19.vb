' Draws the lower part of a sleeve pattern: the underarm seams from the underarm points down to
' the wrist, the wrist or hem edge, and any cuff, dart, godet or facing marks the chosen style
' asks for. DrawSleeveUnderarmSeam is the entry point; it picks a branch by seam type and then by
' hem shape, and hands the two dart seams to DrawWristDartSleeveSeam and DrawElbowDartSleeveSeam.
' All three work through module-level points and values rather than return values: the underarm
' and elbow points must already be set, the wrist points and dHalfWrist are set or overwritten
' here, and scratch points such as P0 to P5, dpP0, dpP1 and LegLength are reused from step to
' step. Y grows toward the sleeve top, so wrist points sit below the underarm at BUArmPt.Y minus
' the sleeve length. Values left for later code include gdFinWrist, gdBicepWidth and
' gdSleeveOverarmLength.
Partial Module modSleeves

    ''' <summary>
    ''' SlvLength is the Y of the sleeve top, used for the overarm length and for the elbow taper of
    ''' hem shape 8; XOffset is only passed on to the placket, wrist point and hem facing routines.
    ''' </summary>
    Friend Sub DrawSleeveUnderarmSeam(ByVal SlvLength As Double, ByVal XOffset As Double)

        'KEY VARIABLES:
        'SlvLength  - providing sleeve length to the top of the sleeve
        'XOffset - value to offset the sleeve in ABSOLUTE terms

        'calculate:
        'BElbowPT.x
        'BElbowPt.y
        'FElbowPt.x
        'FElbowPt.y

        'If the sleeve is detachable or side placket is selected, send the data to the
        'appropriate subroutine to create the pattern
        If udtStyle.SleeveDetachable = True Or udtStyleText.UStyle = "Side Placket" Then

            ' Detachable and side placket sleeves are drawn wholly by the placket routine, so
            ' nothing below runs for them, including the bicep and overarm values.
            Call DrawSleeveUnderarmPlacket(SlvLength, XOffset)
            Exit Sub

        End If

        ' Every drawing step below runs inside one handler; an exception stops the rest of the
        ' sleeve and goes to GeneralError with this method's name, so values assigned later in the
        ' block, such as gdBicepWidth, are not updated on that run.
        Try

            ' A pleat width of zero is written back as 1 in the shared settings, so any code
            ' reading this setting after this point gets 1 instead of 0.
            If udtSetting.SleevePleatWidth = 0 Then
                udtSetting.SleevePleatWidth = 1
            End If

            'calculate where the wrist points are if sleeve width or seam variables have been changed
            Call GetWristPts(XOffset, BWristPt, FWristPt, dHalfWrist)

            ' The outer choice is the seam finish (1 and 2 French or flat, 3 clean, 4 wrist dart,
            ' 5 elbow dart, 6 flared); inside the French, flat and clean cases the hem shape picks
            ' how the legs and wrist edge are drawn. Any other seam value draws no seam.
            Select Case udtStyle.SleeveSeam

                Case 1, 2 'french or flat seam

                    Select Case udtStyle.SleeveHemShape

                        Case 1 'Straight
                            Call AddLineBP(BUArmPt, BWristPt)

                            Select Case udtStyle.SleeveStyle

                                Case 24 'set-in
                                    ' For style 24 the back leg length is kept in LegLength and
                                    ' passed to Locate with the front wrist and front underarm
                                    ' points, the result written back into FUarmPt, so the front
                                    ' leg is set from the back leg's length before it is drawn.
                                    LegLength = LINELENGTH(BUArmPt, BWristPt)
                                    Call LINELENGTH(FUarmPt, FWristPt)
                                    Call Locate(FWristPt, FUarmPt, LegLength, FUarmPt)

                            End Select

                            Call AddLineBP(FUarmPt, FWristPt)

                            ' Finished wrist width is the straight distance between the two wrist
                            ' points.
                            gdFinWrist = LINELENGTH(BWristPt, FWristPt)

                            ' With no cuff the wrist gets a hemline and shirt hem; the hem
                            ' allowance is added only when the garment is not outerwear and
                            ' SeamAll is above zero.
                            If udtStyle.SleeveCuff = Cuffs.None Then
                                Call DrawHemline(BWristPt, FWristPt)
                                Call DrawShirtSleeveHem()
                                If giGarmentType <> Garment_Type.Outerwear Then
                                    If udtSetting.SeamAll > 0 Then
                                        Call AddSleeveHem(FWristPt, BWristPt, udtSetting.SleeveHemWidth)
                                    End If
                                End If

                            ElseIf udtStyle.SleeveCuff = Cuffs.Roll_Up Then
                                Call DrawHemline(BWristPt, FWristPt)
                                Call StraightLegRolledCuff(BUArmPt, BWristPt, FWristPt)

                            ElseIf udtStyle.SleeveCuff = Cuffs.Separate Then
                                Call DrawMarkings(BWristPt, FWristPt)
                                ' Separate cuff: a band twice the cuff width deep hangs below the
                                ' wrist, with a vertical at each wrist point, a closing line
                                ' across the bottom and a hemline seam at one cuff width as the
                                ' fold. Example: wrist Y 20 and cuff width 2 give verticals down
                                ' to Y 16 and the fold at Y 18.
                                dpP0.X = BWristPt.X
                                dpP0.Y = BWristPt.Y
                                dpP1.X = BWristPt.X
                                dpP1.Y = BWristPt.Y - (udtSetting.SleeveCuffWidth * 2)
                                Call AddLineBP(dpP0, dpP1)
                                dpP0.X = FWristPt.X
                                dpP0.Y = FWristPt.Y
                                dpP1.X = FWristPt.X
                                dpP1.Y = FWristPt.Y - (udtSetting.SleeveCuffWidth * 2)
                                Call AddLineBP(dpP0, dpP1)

                                dpP0.X = BWristPt.X
                                dpP0.Y = BWristPt.Y - (udtSetting.SleeveCuffWidth * 2)
                                dpP1.X = FWristPt.X
                                dpP1.Y = FWristPt.Y - (udtSetting.SleeveCuffWidth * 2)
                                Call AddLineBP(dpP0, dpP1)

                                dpP0.X = BWristPt.X
                                dpP0.Y = BWristPt.Y - (udtSetting.SleeveCuffWidth)
                                dpP1.X = FWristPt.X
                                dpP1.Y = FWristPt.Y - (udtSetting.SleeveCuffWidth)
                                Call DrawHemlineSeam(dpP0, dpP1)
                            Else
                                ' Any other cuff closes the wrist with a straight line and gets
                                ' the shirt hem.
                                Call AddLineBP(BWristPt, FWristPt)
                                Call DrawShirtSleeveHem()
                            End If

                        Case 2 'Fitted
                            ' Fitted draws only the two legs and the shirt hem; gdFinWrist is not
                            ' assigned in this branch.
                            Call AddLineBP(BUArmPt, BWristPt)
                            Call AddLineBP(FUarmPt, FWristPt)
                            Call DrawShirtSleeveHem()

                        Case 3 'first tapered Dropped

                            Call AddLineBP(BUArmPt, BWristPt)
                            Call AddLineBP(FUarmPt, FWristPt)

                            Call LocateMid(BWristPt, FWristPt, P0)
                            ' The wrist center is dropped 0.5 and an arc through both wrist points
                            ' and that center forms a curved hem, so gdFinWrist takes the arc
                            ' length rather than the chord.
                            P0.Y = P0.Y - 0.5
                            Call AddArcBP(BWristPt, P0, FWristPt)
                            gdFinWrist = LENGTHOFARC(BWristPt, P0, FWristPt)

                            Call DrawShirtSleeveHem()

                        Case 4 'first taperd Straight
                            Call AddLineBP(BUArmPt, BWristPt)
                            Call AddLineBP(FUarmPt, FWristPt)

                            Call DrawShirtSleeveHem()

                        Case 5 '2nd tapered...start
                            Call AddLineBP(BUArmPt, BWristPt)
                            Call AddLineBP(FUarmPt, FWristPt)

                            Call LocateMid(BWristPt, FWristPt, P0)
                            ' P1 and P2 sit 1 from the wrist midpoint toward each wrist point and
                            ' the midpoint is raised 2, so the wrist edge runs in from each side
                            ' and rises to a peak. Example: wrist points (-5,10) and (5,10) give
                            ' P1 (-1,10), P2 (1,10) and P0 (0,12).
                            Call Locate(P0, BWristPt, 1, P1)
                            Call Locate(P0, FWristPt, 1, P2)

                            P0.Y = P0.Y + 2

                            Call AddLineBP(BWristPt, P1)
                            Call AddLineBP(FWristPt, P2)

                            Call AddLineBP(P1, P0)
                            Call AddLineBP(P2, P0)

                        Case 6 'first tapered, dropped, rolled
                            Call AddLineBP(BUArmPt, BWristPt)
                            Call AddLineBP(FUarmPt, FWristPt)

                            Call LocateMid(BWristPt, FWristPt, P0)
                            dpP0.X = P0.X
                            ' dpP0, one unit below the midpoint, only supplies a downward
                            ' direction; P1 is located 2 along it from the midpoint and both wrist
                            ' points are joined to P1 in a V.
                            dpP0.Y = P0.Y - 1
                            Call Locate(P0, dpP0, 2, P1)
                            Call AddLineBP(BWristPt, P1)
                            Call AddLineBP(FWristPt, P1)

                        Case 8 '2nd tapered, dropped
                            Dim dAngle As Double
                            Dim DartPoint As Point2d
                            Dim DartBottom As Point2d
                            Dim dpTop As Point2d

                            ' Only the upper legs go to the elbow points here; the lower legs are
                            ' drawn from the elbow points after the wrist points are turned below.
                            Call AddLineBP(FUarmPt, FElbowPt)
                            Call AddLineBP(BUArmPt, BElbowPt)

                            'locate the dart end
                            Call Locate(BWristPt, FWristPt, 2, DartBottom)
                            ' DartBottom and dpTop start 2 in from the back and front wrist points
                            ' along the wrist line, and DartPoint sits 2 to the right of the back
                            ' elbow at elbow height.
                            Call Locate(FWristPt, BWristPt, 2, dpTop)
                            DartPoint.X = BElbowPt.X + 2      'located with elbowPoints
                            DartPoint.Y = BElbowPt.Y          'located with elbowPoints

                            'taper the outer arm over the elbow
                            dpP1.X = DartPoint.X
                            dpP1.Y = SlvLength
                            ' dpP1 lies straight above DartPoint at the sleeve top; INCHtoRAD
                            ' turns the 3 passed with these two points into the angle used for
                            ' every turn in this case.
                            dAngle = INCHtoRAD(DartPoint, dpP1, 3)

                            'locate BWristPt with angle
                            LegLength = LINELENGTH(DartPoint, BWristPt)
                            ' Each wrist point is recomputed by LinePt from DartPoint with its own
                            ' current distance, back with -dAngle and front with +dAngle, and
                            ' written back into the shared wrist point, so the bicep, overarm and
                            ' facing steps at the end see the moved wrist.
                            Call LinePt(DartPoint, BWristPt, LegLength, -dAngle, BWristPt)
                            Call AddLineBP(BElbowPt, BWristPt)

                            'locate FwristPT with angle
                            LegLength = LINELENGTH(DartPoint, FWristPt)
                            Call LinePt(DartPoint, FWristPt, LegLength, dAngle, FWristPt)
                            Call AddLineBP(FElbowPt, FWristPt)

                            'locate darts below elbow
                            LegLength = LINELENGTH(DartPoint, FWristPt)
                            ' LegLength was just taken to the rotated FWristPt, so dpTop and DartBottom
                            ' end at the same distance from DartPoint as the front wrist.
                            Call LinePt(DartPoint, dpTop, LegLength, dAngle, dpTop)
                            ' DartBottom turns with -dAngle like the back wrist, dpTop with
                            ' +dAngle like the front wrist.
                            Call LinePt(DartPoint, DartBottom, LegLength, -dAngle, DartBottom)

                            ' P1 and P2 sit 2 from dpTop and DartBottom toward DartPoint; the line
                            ' between them and the two circles mark the dart below the elbow.
                            Call Locate(dpTop, DartPoint, 2, P1)
                            Call Locate(DartBottom, DartPoint, 2, P2)
                            Call AddLineBP(P1, P2)
                            Call CircleMarking(P1)
                            Call CircleMarking(P2)
                            'now locate penultimate point for dart
                            Call Locate(dpTop, FWristPt, -1, P3)
                            Call Locate(P3, P1, -0.5, P3)


                            Call Locate(DartBottom, BWristPt, -1, P4)
                            Call Locate(P4, P2, -0.5, P4)

                            LegLength = LINELENGTH(P2, P4)
                            ' P3 is then placed again from P1 at the length from P2 to P4, so both
                            ' dart legs are equally long.
                            Call Locate(P1, P3, LegLength, P3)

                            Call AddLineBP(P1, P3)
                            Call AddLineBP(P2, P4)

                            ' The back wrist edge bends through P5, 0.5 from BWristPt toward
                            ' DartBottom, before reaching the dart leg end P4.
                            Call Locate(BWristPt, DartBottom, 0.5, P5)
                            Call AddLineBP(BWristPt, P5)
                            Call AddLineBP(P5, P4)

                            LegLength = LINELENGTH(P4, P5)
                            ' P5 is reused as the midpoint of FWristPt and dpTop, so the front
                            ' wrist edge bends there on its way to P3.
                            Call LocateMid(FWristPt, dpTop, P5)
                            Call AddLineBP(FWristPt, P5)
                            Call AddLineBP(P5, P3)

                        Case 7 'Godet
                            Call AddLineBP(BUArmPt, BWristPt)
                            Call AddLineBP(FUarmPt, FWristPt)
                            Call LocateMid(BWristPt, FWristPt, P0)
                            dpP0.X = P0.X
                            ' The godet apex is GodetHeight above the wrist midpoint, marked by a
                            ' line down to the midpoint and a filled circle.
                            dpP0.Y = P0.Y + udtSetting.GodetHeight
                            Call DrawMarkings(dpP0, P0)
                            Call FilledCircleMarking(dpP0)
                            Call DrawHemline(BWristPt, FWristPt)
                            ' In this branch the hem allowance depends only on SeamAll, with no
                            ' garment type test.
                            If udtSetting.SeamAll > 0 Then
                                Call AddSleeveHem(FWristPt, BWristPt, udtSetting.SleeveHemWidth)
                            End If
                            gdFinWrist = LINELENGTH(BWristPt, FWristPt)
                            ' The godet piece is drawn as style 1 triangle, 2 semicircle or 3
                            ' circular; any other value draws none.
                            Select Case udtStyle.SleeveGodetStyle
                                Case 1
                                    Call TriangleGodet()
                                Case 2
                                    Call SemiCircleGodet()
                                Case 3
                                    Call CircularGodet()
                            End Select

                    End Select

                Case 3 'clean

                    Select Case udtStyle.SleeveHemShape

                        Case 1 'Straight
                            ' Clean seam legs are arcs through the underarm point, a point 0.25
                            ' above the wrist and the wrist point. If a leg is vertical those
                            ' three points are collinear and define no arc, so the wrist is first
                            ' moved 0.25 sideways (back right, front left), and the moved points
                            ' are kept for all later uses.
                            If BWristPt.X = BUArmPt.X Then BWristPt.X = BUArmPt.X + 0.25
                            If FWristPt.X = FUarmPt.X Then FWristPt.X = FUarmPt.X - 0.25
                            dpP1.X = BWristPt.X
                            dpP1.Y = BWristPt.Y + 0.25
                            Call AddArcBP(BUArmPt, dpP1, BWristPt)
                            dpP1.X = FWristPt.X
                            dpP1.Y = FWristPt.Y + 0.25
                            Call AddArcBP(FUarmPt, dpP1, FWristPt)
                            gdFinWrist = LINELENGTH(BWristPt, FWristPt)


                            ' Cuff handling follows the French and flat case, except that the hem
                            ' allowance is not tied to garment type and is added before the shirt
                            ' hem.
                            If udtStyle.SleeveCuff = Cuffs.None Then
                                'hemline from the arm curve over the next 2 inches
                                Call DrawHemline(BWristPt, FWristPt)
                                If udtSetting.SeamAll > 0 Then
                                    Call AddSleeveHem(FWristPt, BWristPt, udtSetting.SleeveHemWidth)
                                End If
                                Call DrawShirtSleeveHem()
                            ElseIf udtStyle.SleeveCuff = Cuffs.Roll_Up Then
                                Call DrawHemline(BWristPt, FWristPt)
                                Call StraightLegRolledCuff(BUArmPt, BWristPt, FWristPt)
                            Else
                                Call AddLineBP(BWristPt, FWristPt)
                                gdFinWrist = LINELENGTH(BWristPt, FWristPt)
                                Call DrawShirtSleeveHem()
                            End If

                        Case 2 'Fitted radius

                            ' The remaining clean hem shapes draw the same leg arcs without the
                            ' vertical-leg shift, then shape the wrist edge as the matching French
                            ' or flat case does.
                            dpP1.X = BWristPt.X
                            dpP1.Y = BWristPt.Y + 0.25
                            Call AddArcBP(BUArmPt, dpP1, BWristPt)
                            dpP1.X = FWristPt.X
                            dpP1.Y = FWristPt.Y + 0.25
                            Call AddArcBP(FUarmPt, dpP1, FWristPt)
                            Call DrawShirtSleeveHem()

                        Case 3 'first tapered Dropped

                            dpP1.X = BWristPt.X
                            dpP1.Y = BWristPt.Y + 0.25
                            Call AddArcBP(BUArmPt, dpP1, BWristPt)
                            dpP1.X = FWristPt.X
                            dpP1.Y = FWristPt.Y + 0.25
                            Call AddArcBP(FUarmPt, dpP1, FWristPt)


                            Call LocateMid(BWristPt, FWristPt, P0)
                            P0.Y = P0.Y - 0.5
                            Call AddArcBP(BWristPt, P0, FWristPt)

                        Case 4 'first taperd Straight
                            dpP1.X = BWristPt.X
                            dpP1.Y = BWristPt.Y + 0.25
                            Call AddArcBP(BUArmPt, dpP1, BWristPt)
                            dpP1.X = FWristPt.X
                            dpP1.Y = FWristPt.Y + 0.25
                            Call AddArcBP(FUarmPt, dpP1, FWristPt)
                            Call DrawShirtSleeveHem()

                        Case 5 '2nd tapered...start
                            dpP1.X = BWristPt.X
                            dpP1.Y = BWristPt.Y + 0.25
                            Call AddArcBP(BUArmPt, dpP1, BWristPt)
                            dpP1.X = FWristPt.X
                            dpP1.Y = FWristPt.Y + 0.25
                            Call AddArcBP(FUarmPt, dpP1, FWristPt)

                            Call LocateMid(BWristPt, FWristPt, P0)
                            Call Locate(P0, BWristPt, 1, P1)
                            Call Locate(P0, FWristPt, 1, P2)

                            P0.Y = P0.Y + 2

                            Call AddLineBP(BWristPt, P1)
                            Call AddLineBP(FWristPt, P2)

                            Call AddLineBP(P1, P0)
                            Call AddLineBP(P2, P0)

                        Case 6 'first tapered, dropped, rolled

                            dpP1.X = BWristPt.X
                            dpP1.Y = BWristPt.Y + 0.25
                            Call AddArcBP(BUArmPt, dpP1, BWristPt)
                            dpP1.X = FWristPt.X
                            dpP1.Y = FWristPt.Y + 0.25
                            Call AddArcBP(FUarmPt, dpP1, FWristPt)

                            'com TopPt of roll
                            Call LocateMid(BWristPt, FWristPt, P0)
                            dpP0.X = P0.X
                            dpP0.Y = P0.Y - 1
                            Call Locate(P0, dpP0, 2, P1)
                            Call AddLineBP(BWristPt, P1)
                            Call AddLineBP(FWristPt, P1)


                        Case 7 'Godet
                            ' A godet under a clean seam uses straight legs, not arcs.
                            Call AddLineBP(BUArmPt, BWristPt)
                            Call AddLineBP(FUarmPt, FWristPt)
                            Select Case udtStyle.SleeveGodetStyle
                                ' Apex marking, hemline, hem allowance and finished wrist are done
                                ' only for godet styles 1 to 3, the same styles that get a godet
                                ' piece below.
                                Case 1 To 3
                                    Call LocateMid(BWristPt, FWristPt, P0)
                                    dpP0.X = P0.X
                                    dpP0.Y = P0.Y + udtSetting.GodetHeight
                                    Call DrawMarkings(dpP0, P0)
                                    Call FilledCircleMarking(dpP0)
                                    Call DrawHemline(BWristPt, FWristPt)
                                    If udtSetting.SeamAll > 0 Then
                                        Call AddSleeveHem(FWristPt, BWristPt, udtSetting.SleeveHemWidth)
                                    End If
                                    gdFinWrist = LINELENGTH(BWristPt, FWristPt)
                            End Select

                            Select Case udtStyle.SleeveGodetStyle
                                Case 1
                                    Call TriangleGodet()
                                Case 2
                                    Call SemiCircleGodet()
                                Case 3
                                    Call CircularGodet()
                            End Select

                    End Select

                Case 4 'dart
                    Dim dDartLength As Double
                    ' The wrist dart routine returns its dart length in dDartLength, which this
                    ' method does not read afterwards.
                    Call DrawWristDartSleeveSeam(dDartLength)

                Case 5 'elbow dart
                    Call DrawElbowDartSleeveSeam()

                Case 6 'flared
                    Call DrawFlaredSleeveSeam()

            End Select

            ' Measured after the seam branch because hem shape 8 and the dart routines move the
            ' wrist points; the bicep width is the distance between the underarm points and the
            ' overarm length runs from the sleeve top down to the back wrist Y.
            gdBicepWidth = LINELENGTH(BUArmPt, FUarmPt)
            gdSleeveOverarmLength = SlvLength - BWristPt.Y

            Select Case udtStyle.SleeveHemShape
                Case 5, 6, 8
                    ' Hem shapes 5, 6 and 8 get a separate hem facing whatever seam type was
                    ' drawn.
                    Call DrawSleeveHemFacing(SlvLength, XOffset)
            End Select


        Catch ex As Exception

            Call GeneralError(System.Reflection.MethodBase.GetCurrentMethod.Name, ex)

        End Try

    End Sub
    ''' <summary>
    ''' Sets its own wrist points, draws both legs through the elbow points, and adds a dart 1 wide
    ''' at the wrist rising to elbow height; the dart leg length comes back through dDartLength.
    ''' </summary>
    Friend Sub DrawWristDartSleeveSeam(ByRef dDartLength As Double)
        'purpose: for the case that there is a wrist dart in the sleeve that has been selected from the DB.

        'Key Variables
        'SlvLength - providing sleeve length to the top of the sleeve
        'XOffset - value to offset the sleeve in ABSOLUTE terms

        Dim DartPoint As Point2d

        ' For the three back inset treatments dHalfWrist is reset to a quarter of the hem
        ' circumference, replacing the shared value for this and later code; otherwise the value
        ' already in dHalfWrist is used.
        If udtStyleText.SleeveTreatment = "Back Flounce Inset" Or _
        udtStyleText.SleeveTreatment = "Back Ruffle Inset" Or _
        udtStyleText.SleeveTreatment = "Back Wing Inset" Then
            dHalfWrist = (udtSetting.SleeveHemCir) / 4
        End If

        'wrist end
        FWristPt.X = (dHalfWrist * 2) + 0.5
        ' Wrist points sit symmetrically about X = 0 at plus and minus (2 × dHalfWrist + 0.5).
        ' Example: hem circumference 10 with an inset gives dHalfWrist 2.5 and wrist X of -5.5 and
        ' 5.5.
        FWristPt.Y = BUArmPt.Y - udtSetting.SleeveLength
        BWristPt.X = -((dHalfWrist * 2) + 0.5)
        BWristPt.Y = BUArmPt.Y - udtSetting.SleeveLength

        'dart
        DartPoint.X = BWristPt.X + (udtSetting.SleeveHemCir / 4)
        ' The dart apex is a quarter of the hem circumference right of the back wrist at back
        ' elbow height; with the numbers above, -5.5 + 2.5 gives X -3.
        DartPoint.Y = BElbowPt.Y

        Call AddLineBP(FUarmPt, FElbowPt)
        Call AddLineBP(FElbowPt, FWristPt)
        Call AddLineBP(BUArmPt, BElbowPt)
        Call AddLineBP(BWristPt, BElbowPt)

        'add underarm length
        LegLength = LINELENGTH(BWristPt, FWristPt)

        'add the dart
        P0.X = DartPoint.X - 0.5
        ' The dart opens 0.5 either side of the apex X at the wrist, so each wrist edge runs from
        ' a wrist point to its dart leg end and each leg rises to DartPoint.
        P0.Y = BWristPt.Y

        Call AddLineBP(BWristPt, P0)
        P1.X = DartPoint.X + 0.5
        P1.Y = FWristPt.Y
        Call AddLineBP(FWristPt, P1)
        Call AddLineBP(P0, DartPoint)
        Call AddLineBP(P1, DartPoint)
        ' Both dart legs have this length, since the wrist points share one Y and the leg ends sit
        ' equally either side of the apex X.
        dDartLength = LINELENGTH(P0, DartPoint)

    End Sub
    ''' <summary>
    ''' Draws a sleeve with an elbow dart on the back leg; the back wrist is built out from the
    ''' origin rather than from the elbow, and the finished wrist joins an arc at the back to a
    ''' straight run at the front.
    ''' </summary>
    Friend Sub DrawElbowDartSleeveSeam()
        'PURPOSE: DRAWS SLEEVE WITH A DART AT THE ELBOW


        '-------------------------------------------------------------
        'from previously calculated coordinates
        'BUArmPt.X
        'BUArmPt.Y
        'BElbowPt.X
        'BElbowPt.Y
        'FUarmPt.X
        'FUarmPt.Y
        'FElbowPt.X
        'FElbowPt.Y

        'KEY VARIABLES:
        'SlvLength  - providing sleeve length to the top of the sleeve
        'XOffset - value to offset the sleeve in ABSOLUTE terms

        'calculate:
        'FWristPT(.x, .y)
        'BWristPT(.x, .y)
        'BElbowPt(.x, .y)
        'FElbowPt(.x, .y)

        'first points go through tied variables, the re-alter information to fit!
        '-------------------------------------------------------------

        'wrist end
        FWristPt.X = dHalfWrist * 3
        ' Front wrist X is three half-wrists from the origin, at the same drop below the underarm
        ' as the other sleeve styles.
        FWristPt.Y = BUArmPt.Y - udtSetting.SleeveLength
        Call AddLineBP(FUarmPt, FElbowPt)
        Call AddLineBP(FElbowPt, FWristPt)
        'add underarm length
        LegLength = LINELENGTH(FElbowPt, FWristPt)

        'construct a rectangle at wrist
        'one line will go to one horizontal
        dpP0.X = 0
        dpP0.Y = 0
        ' dpP0 is the origin and dpP1 only gives a direction, halfway to the back elbow X at elbow
        ' height; P0 is dHalfWrist from the origin along it.
        dpP1.X = BElbowPt.X / 2
        dpP1.Y = FElbowPt.Y

        Call Locate(dpP0, dpP1, dHalfWrist, P0)
        ' BWristPt and P2 come from LinePt with gdRAngle and its negative, each at distance
        ' dHalfWrist, so they lie on opposite sides of the origin-to-P0 direction.
        Call LinePt(dpP0, P0, dHalfWrist, gdRAngle, BWristPt)
        Call LinePt(dpP0, P0, dHalfWrist, -gdRAngle, P2)
        Call AddLineBP(BUArmPt, BElbowPt)
        ' P3 is placed from BWristPt toward the back elbow at the front lower-leg length held in
        ' LegLength, so the back lower leg matches the front.
        Call Locate(BWristPt, BElbowPt, LegLength, P3)

        ' The apex sits at half the back elbow X; for BElbowPt.X of -8, DartPoint.X is -4 and the
        ' first dart leg is 4 long.
        DartPoint.X = BElbowPt.X - (BElbowPt.X / 2)
        DartPoint.Y = BElbowPt.Y
        LegLength = LINELENGTH(DartPoint, BElbowPt)

        ' DartBottom is that same distance from the apex toward P3, giving two equal dart legs.
        Call Locate(DartPoint, P3, LegLength, DartBottom)
        Call DrawDartLeg(DartPoint, BElbowPt)
        Call DrawDartLeg(DartPoint, DartBottom)
        Call AddLineBP(BWristPt, DartBottom)

        ' The front wrist edge runs straight from FWristPt to a point dHalfWrist right of P2, and
        ' LegLength now holds that run.
        dpP1.X = P2.X + dHalfWrist
        dpP1.Y = P2.Y
        Call AddLineBP(FWristPt, dpP1)
        LegLength = LINELENGTH(FWristPt, dpP1)

        dpP1.X = P2.X + dHalfWrist
        dpP1.Y = P2.Y
        ' The back wrist edge is an arc from BWristPt through P2 to that same point, so gdFinWrist
        ' is the arc plus the straight front run.
        Call AddArcBP(BWristPt, P2, dpP1)

        gdFinWrist = LENGTHOFARC(BWristPt, P2, dpP1) + LegLength

        Call LocateMid(BElbowPt, P3, P0)
        ' P0 is the midpoint of the back elbow and P3; dAngle, a module-level variable, comes from
        ' CalcAngle on DartPoint, P3 and BWristPt, and P1 is set from DartBottom at the dart leg
        ' length with pi minus that angle. Int1 is where DartPoint-P0 meets DartBottom-P1.
        dAngle = CalcAngle(DartPoint, P3, BWristPt)
        LegLength = LINELENGTH(DartPoint, DartBottom)
        Call LinePt(DartBottom, DartPoint, LegLength, 3.14159265358979 - dAngle, P1)
        Call FindInt(DartPoint, P0, DartBottom, P1, Int1)

        ' Lines from DartBottom and the back elbow meet at Int1, and the dart center is drawn from
        ' the apex to Int1.
        Call AddLineBP(DartBottom, Int1)
        Call AddLineBP(BElbowPt, Int1)

        dpP0.X = BElbowPt.X - (BElbowPt.X / 2)
        dpP0.Y = BElbowPt.Y
        Call DrawDartCenter(DartPoint, Int1)

    End Sub

End Module
