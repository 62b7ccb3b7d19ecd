' Draws the underarm seams and wrist or hem edge of a sleeve pattern into the drawing, choosing
' the geometry from the style's seam type, hem shape, cuff and godet settings. The work is done by
' one routine that reads and writes shared module-level points: the underarm, elbow and wrist
' points, scratch points such as dpP0, dpP1 and P0 to P5, and the LegLength and gdFinWrist values.
' Wrist points are first filled by GetWristPts and may then be moved by the chosen branch. After
' drawing, the bicep width and overarm length are recorded from the final points, and a hem facing
' is added for some hem shapes.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports CADEngineCameo.NET.PLUS
Imports CADEngineCameo.NET.PLUS.Wrappers
Partial Module modSleeves
    ''' <summary>
    ''' Draws the sleeve's underarm seam lines and wrist edge for the current style, then records
    ''' gdFinWrist, gdBicepWidth and gdSleeveOverarmLength from the final points; SlvLength is the Y
    ''' of the sleeve top, and XOffset is passed on to the wrist and facing routines.
    ''' </summary>
    Friend Sub DrawSleeveUnderarmSeam(ByVal SlvLength As Double, ByRef XOffset As Double)
        Dim B1Start As modStructures.Point2d
        Dim B2Start As modStructures.Point2d
        Dim B1Base As modStructures.Point2d
        Try
            ' Detachable sleeves and the side placket style are drawn entirely by the placket
            ' routine; exiting here means none of the summary values at the end are set by this
            ' call.
            If modStructures.udtStyle.SleeveDetachable = True Or modStructures.udtStyleText.UStyle = "Side Placket" Then
                DrawSleeveUnderarmPlacket(SlvLength, XOffset)
                Exit Sub
            End If
            ' A zero pleat width is replaced by 1 in the shared settings, so the change persists
            ' for every later reader of SleevePleatWidth, not just this routine.
            If modStructures.udtSetting.SleevePleatWidth = 0 Then modStructures.udtSetting.SleevePleatWidth = 1
            ' Wrist points must be set before the seam branches below, which draw from them; seam
            ' types 4, 5 and 6 overwrite them with their own positions.
            GetWristPts(XOffset, BWristPt, FWristPt)
            ' Seam types 1 and 2 share straight underarm lines, type 3 uses curved ones, and types
            ' 4, 5 and 6 rebuild the wrist points; any other value draws nothing but still reaches
            ' the summary steps after the Select.
            Select Case modStructures.udtStyle.SleeveSeam
                Case 1, 2
                    Select Case modStructures.udtStyle.SleeveHemShape
                        Case 1
                            modFunctionCalls.AddLineBP(BUArmPt, BWristPt)
                            Select Case modStructures.udtStyle.SleeveStyle
                                Case 33 'Bell Bottom Sleeve
                                    ' For the bell bottom style the front underarm point is moved
                                    ' along the front seam so the front leg ends up the same
                                    ' length as the back leg, and the moved FUarmPt stays in the
                                    ' shared point.
                                    LegLength = modCalculations.LINELENGTH((BUArmPt), (BWristPt))
                                    modCalculations.LINELENGTH((FUarmPt), (FWristPt))
                                    modCalculations.Locate((FWristPt), (FUarmPt), LegLength, FUarmPt)
                            End Select
                            modFunctionCalls.AddLineBP(FUarmPt, FWristPt)
                            ' Finished wrist width is the straight distance between the wrist
                            ' points; wrist points at X 0 and X 9 on one level give 9.
                            gdFinWrist = modCalculations.LINELENGTH((BWristPt), (FWristPt))
                            If modStructures.udtStyle.SleeveCuff = 0 Then
                                modMarkings.DrawHemline((BWristPt), (FWristPt))
                                modSleeves.DrawShirtSleeveHem()
                                ' The hem allowance is added only when SeamAll is positive and
                                ' only for garment types other than 1 and 12.
                                If (giGarmentType <> 1) And (giGarmentType <> 12) Then
                                    If modStructures.udtSetting.SeamAll > 0 Then modSleeves.AddSleeveHem(FWristPt, BWristPt, modStructures.udtSetting.SleeveHemWidth)
                                End If
                            ElseIf modStructures.udtStyle.SleeveCuff = 7 Then
                                modMarkings.DrawHemline(BWristPt, FWristPt)
                                modPantLengths.StraightLegRolledCuff(BUArmPt, BWristPt, FWristPt)
                            ElseIf modStructures.udtStyle.SleeveCuff = 25 Then
                                ' Cuff type 25 draws a band: two side lines from each wrist point
                                ' shifted in Y by twice the cuff width, a line joining their ends,
                                ' and a hemline seam at one cuff width; with a width of 1.5 and
                                ' wrists at Y 0 the band ends at Y -3 and the seam sits at Y -1.5.
                                modMarkings.DrawMarkings((BWristPt), (FWristPt))
                                ' dpP0 and dpP1 are shared scratch points, so both are fully reset
                                ' before each line; parenthesised arguments are passed by value,
                                ' so the callee cannot change them.
                                dpP0.X = BWristPt.X
                                dpP0.Y = BWristPt.Y
                                dpP1.X = BWristPt.X
                                dpP1.Y = BWristPt.Y - (modStructures.udtSetting.SleeveCuffWidth * 2)
                                modFunctionCalls.AddLineBP((dpP0), (dpP1))
                                dpP0.X = FWristPt.X
                                dpP0.Y = FWristPt.Y
                                dpP1.X = FWristPt.X
                                dpP1.Y = FWristPt.Y - (modStructures.udtSetting.SleeveCuffWidth * 2)
                                modFunctionCalls.AddLineBP((dpP0), (dpP1))
                                dpP0.X = BWristPt.X
                                dpP0.Y = BWristPt.Y - modStructures.udtSetting.SleeveCuffWidth * 2
                                dpP1.X = FWristPt.X
                                dpP1.Y = FWristPt.Y - modStructures.udtSetting.SleeveCuffWidth * 2
                                modFunctionCalls.AddLineBP((dpP0), (dpP1))
                                dpP0.X = BWristPt.X
                                dpP0.Y = BWristPt.Y - modStructures.udtSetting.SleeveCuffWidth
                                dpP1.X = FWristPt.X
                                dpP1.Y = FWristPt.Y - modStructures.udtSetting.SleeveCuffWidth
                                modMarkings.DrawHemlineSeam((dpP0), (dpP1))
                            Else
                                modFunctionCalls.AddLineBP(BWristPt, FWristPt)
                                modSleeves.DrawShirtSleeveHem()
                            End If
                        Case 2
                            modFunctionCalls.AddLineBP(BUArmPt, BWristPt)
                            modFunctionCalls.AddLineBP(FUarmPt, FWristPt)
                            modSleeves.DrawShirtSleeveHem()
                        Case 3
                            modFunctionCalls.AddLineBP(BUArmPt, BWristPt)
                            modFunctionCalls.AddLineBP(FUarmPt, FWristPt)
                            ' Hem shape 3 curves the wrist edge through the midpoint shifted by
                            ' 1/2 in Y, so gdFinWrist becomes the arc length instead of the
                            ' straight width.
                            modCalculations.LocateMid((BWristPt), (FWristPt), P0)
                            P0.Y = P0.Y - 1 / 2
                            modFunctionCalls.AddArcBP(BWristPt, P0, FWristPt)
                            gdFinWrist = modCalculations.LENGTHOFARC(BWristPt, P0, FWristPt)
                            modSleeves.DrawShirtSleeveHem()
                        Case 4
                            modFunctionCalls.AddLineBP(BUArmPt, BWristPt)
                            modFunctionCalls.AddLineBP(FUarmPt, FWristPt)
                            modSleeves.DrawShirtSleeveHem()
                        Case 5
                            modFunctionCalls.AddLineBP(BUArmPt, BWristPt)
                            modFunctionCalls.AddLineBP(FUarmPt, FWristPt)
                            ' Hem shape 5 makes a pointed edge: P1 and P2 are found by Locate with
                            ' a distance of 1 from the midpoint toward each wrist point, then the
                            ' midpoint is shifted by 2 in Y to become the tip joined to both.
                            modCalculations.LocateMid((BWristPt), (FWristPt), P0)
                            modCalculations.Locate(P0, BWristPt, 1, P1)
                            modCalculations.Locate(P0, FWristPt, 1, P2)
                            P0.Y = P0.Y + 2
                            modFunctionCalls.AddLineBP(BWristPt, P1)
                            modFunctionCalls.AddLineBP(FWristPt, P2)
                            modFunctionCalls.AddLineBP(P1, P0)
                            modFunctionCalls.AddLineBP(P2, P0)
                        Case 6
                            modFunctionCalls.AddLineBP(BUArmPt, BWristPt)
                            modFunctionCalls.AddLineBP(FUarmPt, FWristPt)
                            ' Hem shape 6 builds its tip from a point one unit from the midpoint
                            ' in Y, using Locate with a distance of 2 along that direction, and
                            ' joins both wrist points to it.
                            modCalculations.LocateMid((BWristPt), (FWristPt), P0)
                            dpP0.X = P0.X
                            dpP0.Y = P0.Y - 1
                            modCalculations.Locate((P0), (dpP0), 2, P1)
                            modFunctionCalls.AddLineBP(BWristPt, P1)
                            modFunctionCalls.AddLineBP(FWristPt, P1)
                        Case 8 'Dolman
                            ' The dolman branch draws the seams only down to the elbows; the lower
                            ' part is built from B1Start, two units beside the back elbow, by
                            ' rotating points about it.
                            modFunctionCalls.AddLineBP(FUarmPt, FElbowPt)
                            modFunctionCalls.AddLineBP(BUArmPt, BElbowPt)
                            ' B2Start and B1Base are found by Locate with a distance of 2 from
                            ' each wrist point toward the other, giving the inner corners before
                            ' rotation.
                            modCalculations.Locate((BWristPt), (FWristPt), 2, B2Start)
                            modCalculations.Locate((FWristPt), (BWristPt), 2, B1Base)
                            B1Start.X = BElbowPt.X + 2
                            B1Start.Y = BElbowPt.Y
                            dpP1.X = B1Start.X
                            dpP1.Y = SlvLength
                            Dim dblAngle As Double
                            ' The angle comes from INCHtoRAD using the vertical line from B1Start
                            ' down to the sleeve top level and an amount of 3; it is then applied
                            ' as opposite turns for the back and front sides.
                            dblAngle = modCalculations.INCHtoRAD((B1Start), (dpP1), 3)
                            LegLength = modCalculations.LINELENGTH((B1Start), (BWristPt))
                            ' LinePt keeps the distance from B1Start and applies the negative
                            ' angle, so the back wrist point is moved in place; the front point
                            ' gets the positive angle below.
                            modCalculations.LinePt(B1Start, BWristPt, LegLength, -dblAngle, BWristPt)
                            modFunctionCalls.AddLineBP((BElbowPt), (BWristPt))
                            LegLength = modCalculations.LINELENGTH((B1Start), (FWristPt))
                            modCalculations.LinePt((B1Start), FWristPt, LegLength, dblAngle, FWristPt)
                            modFunctionCalls.AddLineBP((FElbowPt), (FWristPt))
                            ' Both inner corners are placed using the front wrist distance
                            ' measured after the rotation, so B2Start and B1Base lie at the same
                            ' distance from B1Start.
                            LegLength = modCalculations.LINELENGTH(B1Start, FWristPt)
                            modCalculations.LinePt(B1Start, B2Start, LegLength, -dblAngle, B2Start)
                            modCalculations.LinePt(B1Start, B1Base, LegLength, dblAngle, B1Base)
                            ' P1 and P2 are found by Locate with a distance of 2 from each inner
                            ' corner toward B1Start; the line joining them is marked with circles
                            ' at both ends.
                            modCalculations.Locate(B1Base, B1Start, 2, P1)
                            modCalculations.Locate(B2Start, B1Start, 2, P2)
                            modFunctionCalls.AddLineBP((P1), (P2))
                            modMarkings.CircleMarking(P1)
                            modMarkings.CircleMarking(P2)

                            ' Negative distances in these Locate calls take P3 and P4 from each
                            ' corner on the side away from the second point.
                            modCalculations.Locate(B1Base, FWristPt, -1, P3)
                            modCalculations.Locate(P3, P1, -1 / 2, P3)
                            modCalculations.Locate(B2Start, BWristPt, -1, P4)
                            modCalculations.Locate(P4, P2, -1 / 2, P4)
                            LegLength = modCalculations.LINELENGTH(P2, P4)
                            ' P3 is placed along P1 to P3 at the length of P2 to P4, so both short
                            ' legs match.
                            modCalculations.Locate(P1, P3, LegLength, P3)
                            modFunctionCalls.AddLineBP(P1, P3)
                            modFunctionCalls.AddLineBP(P2, P4)
                            modCalculations.Locate(BWristPt, B2Start, 1 / 2, P5)
                            modFunctionCalls.AddLineBP(BWristPt, P5)
                            modFunctionCalls.AddLineBP(P5, P4)
                            LegLength = modCalculations.LINELENGTH(P4, P5)
                            ' P5 is reused here as the midpoint between the front wrist point and
                            ' B1Base, for the front closing lines.
                            modCalculations.LocateMid(FWristPt, B1Base, P5)
                            modFunctionCalls.AddLineBP(FWristPt, P5)
                            modFunctionCalls.AddLineBP(P5, P3)

                        Case 7 'Godet
                            ' In the godet branch the seams run straight to the wrist points and
                            ' the second Select below adds the godet piece for styles 1 to 3.
                            modFunctionCalls.AddLineBP(BUArmPt, BWristPt)
                            modFunctionCalls.AddLineBP(FUarmPt, FWristPt)
                            Select Case modStructures.udtStyle.SleeveGodetStyle
                                Case 1, 2, 3
                                    ' Godet styles 1 to 3 only mark the slash: a line from the
                                    ' wrist midpoint, offset in Y by GodetHeight, with a filled
                                    ' circle at its end, plus the hemline and optional hem.
                                    modCalculations.LocateMid(BWristPt, FWristPt, P0)
                                    dpP0.X = P0.X
                                    dpP0.Y = P0.Y + modStructures.udtSetting.GodetHeight
                                    modMarkings.DrawMarkings(dpP0, P0)
                                    modMarkings.FilledCircleMarking(dpP0)
                                    modMarkings.DrawHemline(BWristPt, FWristPt)
                                    If modStructures.udtSetting.SeamAll > 0.0# Then AddSleeveHem(FWristPt, BWristPt, modStructures.udtSetting.SleeveHemWidth)
                                    gdFinWrist = modCalculations.LINELENGTH((BWristPt), (FWristPt))
                                Case 4
                                    ' Style 4 draws a panel whose top is an arc whose end points
                                    ' sit 0.75 short of GodetHeight in Y from the midpoint and
                                    ' whose centre point reaches the full height.
                                    modCalculations.LocateMid(BWristPt, FWristPt, P0)
                                    modCalculations.Locate(P0, BWristPt, 1, P1)
                                    modCalculations.Locate(P0, FWristPt, 1, P2)
                                    modFunctionCalls.AddLineBP(BWristPt, P0)
                                    modFunctionCalls.AddLineBP(FWristPt, P1)
                                    dpP0.X = P1.X
                                    dpP0.Y = P0.Y + (modStructures.udtSetting.GodetHeight - 0.75)
                                    dpP1.X = P0.X
                                    dpP1.Y = P0.Y + modStructures.udtSetting.GodetHeight
                                    dpP2.X = P2.X
                                    dpP2.Y = P0.Y + (modStructures.udtSetting.GodetHeight - 0.75)
                                    modFunctionCalls.AddArcBP(dpP0, dpP1, dpP2)
                                    modFunctionCalls.AddLineBP(P1, dpP0)
                                    modFunctionCalls.AddLineBP(P2, dpP2)
                                    ' The panel width is stored back into the shared settings so
                                    ' later godet drawing can read it.
                                    modStructures.udtSetting.GodetWidth = modCalculations.LINELENGTH(P1, P2)
                            End Select

                            ' This runs after the outline so the godet routines see the points and
                            ' settings set above; style 4 gets no separate godet piece.
                            Select Case modStructures.udtStyle.SleeveGodetStyle
                                Case 1
                                    modHemlineTreatments.TriangleGodet()
                                Case 2
                                    modHemlineTreatments.SemiCircleGodet()
                                Case 3
                                    modHemlineTreatments.CircularGodet()
                            End Select
                    End Select
                Case 3
                    Select Case modStructures.udtStyle.SleeveHemShape
                        Case 1
                            ' Each seam arc passes through a point that shares the wrist point's
                            ' X; if the underarm point also has that X all three points line up
                            ' and no arc fits, so hem shape 1 shifts the wrist point by 0.25
                            ' first.
                            If BWristPt.X = BUArmPt.X Then
                                BWristPt.X = BUArmPt.X + 0.25
                            End If
                            If FWristPt.X = FUarmPt.X Then
                                FWristPt.X = FUarmPt.X - 0.25
                            End If
                            dpP1.X = BWristPt.X
                            ' The arc's middle point is the wrist point shifted by 0.25 in Y,
                            ' giving a slight curve near the wrist end; the other hem shapes below
                            ' reuse the same construction without the X shift.
                            dpP1.Y = BWristPt.Y + 0.25
                            modFunctionCalls.AddArcBP(BUArmPt, dpP1, BWristPt)
                            dpP1.X = FWristPt.X
                            dpP1.Y = FWristPt.Y + 0.25
                            modFunctionCalls.AddArcBP(FUarmPt, dpP1, FWristPt)
                            gdFinWrist = modCalculations.LINELENGTH(BWristPt, FWristPt)
                            ' Cuff handling mirrors the straight-seam branch, except the hem
                            ' allowance here does not depend on garment type.
                            If modStructures.udtStyle.SleeveCuff = 0 Then
                                modMarkings.DrawHemline(BWristPt, FWristPt)
                                If modStructures.udtSetting.SeamAll > 0.0# Then AddSleeveHem(FWristPt, BWristPt, modStructures.udtSetting.SleeveHemWidth)
                                modSleeves.DrawShirtSleeveHem()
                            ElseIf modStructures.udtStyle.SleeveCuff = 7 Then
                                modMarkings.DrawHemline(BWristPt, FWristPt)
                                modPantLengths.StraightLegRolledCuff(BUArmPt, BWristPt, FWristPt)
                            Else
                                modFunctionCalls.AddLineBP(BWristPt, FWristPt)
                                gdFinWrist = modCalculations.LINELENGTH(BWristPt, FWristPt)
                                modSleeves.DrawShirtSleeveHem()
                            End If
                        Case 2
                            dpP1.X = BWristPt.X
                            dpP1.Y = BWristPt.Y + 0.25
                            modFunctionCalls.AddArcBP(BUArmPt, dpP1, BWristPt)
                            dpP1.X = FWristPt.X
                            dpP1.Y = FWristPt.Y + 0.25
                            modFunctionCalls.AddArcBP(FUarmPt, dpP1, FWristPt)
                            modSleeves.DrawShirtSleeveHem()
                        Case 3
                            dpP1.X = BWristPt.X
                            dpP1.Y = BWristPt.Y + 0.25
                            modFunctionCalls.AddArcBP(BUArmPt, dpP1, BWristPt)
                            dpP1.X = FWristPt.X
                            dpP1.Y = FWristPt.Y + 0.25
                            modFunctionCalls.AddArcBP(FUarmPt, dpP1, FWristPt)
                            modCalculations.LocateMid((BWristPt), (FWristPt), P0)
                            ' Same curved wrist edge as hem shape 3 of the straight seams, but
                            ' gdFinWrist is not recalculated here.
                            P0.Y = P0.Y - 0.5
                            modFunctionCalls.AddArcBP(BWristPt, P0, FWristPt)
                        Case 4
                            dpP1.X = BWristPt.X
                            dpP1.Y = BWristPt.Y + 0.25
                            modFunctionCalls.AddArcBP(BUArmPt, dpP1, BWristPt)
                            dpP1.X = FWristPt.X
                            dpP1.Y = FWristPt.Y + 0.25
                            modFunctionCalls.AddArcBP(FUarmPt, dpP1, FWristPt)
                            modSleeves.DrawShirtSleeveHem()
                        Case 5
                            dpP1.X = BWristPt.X
                            dpP1.Y = BWristPt.Y + 0.25
                            modFunctionCalls.AddArcBP(BUArmPt, dpP1, BWristPt)
                            dpP1.X = FWristPt.X
                            dpP1.Y = FWristPt.Y + 0.25
                            modFunctionCalls.AddArcBP(FUarmPt, dpP1, FWristPt)
                            modCalculations.LocateMid((BWristPt), (FWristPt), P0)
                            modCalculations.Locate(P0, BWristPt, 1, P1)
                            modCalculations.Locate(P0, FWristPt, 1, P2)
                            P0.Y = P0.Y + 2
                            modFunctionCalls.AddLineBP(BWristPt, P1)
                            modFunctionCalls.AddLineBP(FWristPt, P2)
                            modFunctionCalls.AddLineBP(P1, P0)
                            modFunctionCalls.AddLineBP(P2, P0)
                        Case 6
                            dpP1.X = BWristPt.X
                            dpP1.Y = BWristPt.Y + 0.25
                            modFunctionCalls.AddArcBP(BUArmPt, dpP1, BWristPt)
                            dpP1.X = FWristPt.X
                            dpP1.Y = FWristPt.Y + 0.25
                            modFunctionCalls.AddArcBP(FUarmPt, dpP1, FWristPt)
                            modCalculations.LocateMid((BWristPt), (FWristPt), P0)
                            dpP0.X = P0.X
                            dpP0.Y = P0.Y - 1
                            modCalculations.Locate((P0), (dpP0), 2, P1)
                            modFunctionCalls.AddLineBP(BWristPt, P1)
                            modFunctionCalls.AddLineBP(FWristPt, P1)
                        Case 7 'Godet
                            ' Godet handling here repeats the straight-seam godet branch, with
                            ' straight seam lines rather than arcs.
                            modFunctionCalls.AddLineBP(BUArmPt, BWristPt)
                            modFunctionCalls.AddLineBP(FUarmPt, FWristPt)
                            Select Case modStructures.udtStyle.SleeveGodetStyle
                                Case 1, 2, 3
                                    modCalculations.LocateMid(BWristPt, FWristPt, P0)
                                    dpP0.X = P0.X
                                    dpP0.Y = P0.Y + modStructures.udtSetting.GodetHeight
                                    modMarkings.DrawMarkings(dpP0, P0)
                                    modMarkings.FilledCircleMarking(dpP0)
                                    modMarkings.DrawHemline(BWristPt, FWristPt)
                                    If modStructures.udtSetting.SeamAll > 0.0# Then AddSleeveHem(FWristPt, BWristPt, modStructures.udtSetting.SleeveHemWidth)
                                    gdFinWrist = modCalculations.LINELENGTH((BWristPt), (FWristPt))
                                Case 4
                                    modCalculations.LocateMid(BWristPt, FWristPt, P0)
                                    modCalculations.Locate(P0, BWristPt, 1, P1)
                                    modCalculations.Locate(P0, FWristPt, 1, P2)
                                    modFunctionCalls.AddLineBP(BWristPt, P0)
                                    modFunctionCalls.AddLineBP(FWristPt, P1)
                                    dpP0.X = P1.X
                                    dpP0.Y = P0.Y + (modStructures.udtSetting.GodetHeight - 0.75)
                                    dpP1.X = P0.X
                                    dpP1.Y = P0.Y + modStructures.udtSetting.GodetHeight
                                    dpP2.X = P2.X
                                    dpP2.Y = P0.Y + (modStructures.udtSetting.GodetHeight - 0.75)
                                    modFunctionCalls.AddArcBP(dpP0, dpP1, dpP2)
                                    modFunctionCalls.AddLineBP(P1, dpP0)
                                    modFunctionCalls.AddLineBP(P2, dpP2)
                                    modStructures.udtSetting.GodetWidth = modCalculations.LINELENGTH(P1, P2)
                            End Select
                            Select Case modStructures.udtStyle.SleeveGodetStyle
                                Case 1
                                    modHemlineTreatments.TriangleGodet()
                                Case 2
                                    modHemlineTreatments.SemiCircleGodet()
                                Case 3
                                    modHemlineTreatments.CircularGodet()
                            End Select
                    End Select
                Case 4
                    ' Seam type 4 ignores the wrist points from GetWristPts and places them half a
                    ' unit out from each elbow, at SleeveLength below the back underarm point.
                    FWristPt.X = FElbowPt.X + 1 / 2
                    FWristPt.Y = BUArmPt.Y - modStructures.udtSetting.SleeveLength
                    BWristPt.X = BElbowPt.X - 1 / 2
                    BWristPt.Y = BUArmPt.Y - modStructures.udtSetting.SleeveLength
                    modFunctionCalls.AddLineBP(FUarmPt, FElbowPt)
                    modFunctionCalls.AddLineBP(FElbowPt, FWristPt)
                    modFunctionCalls.AddLineBP(BUArmPt, BElbowPt)
                    modFunctionCalls.AddLineBP(BWristPt, BElbowPt)
                    LegLength = modCalculations.LINELENGTH((BWristPt), (FWristPt))
                    ' LegLength is the wrist width; P0 sits one fifth of it in from the back
                    ' wrist, and P1 is set in from the front wrist by SleeveHemCir less that
                    ' fifth, so with a width of 10 and SleeveHemCir 12, P0 is 2 from the back
                    ' wrist and P1 is 10 in from the front.
                    P0.X = BWristPt.X + LegLength / 5
                    P0.Y = BWristPt.Y
                    modFunctionCalls.AddLineBP((BWristPt), (P0))
                    P1.X = FWristPt.X - (modStructures.udtSetting.SleeveHemCir - LegLength / 5)
                    P1.Y = FWristPt.Y
                    modFunctionCalls.AddLineBP(FWristPt, P1)
                    ' The shared peak at elbow level is offset from P0 by half the extra
                    ' circumference; with the same numbers it is 1 unit back from P0.
                    dpP1.X = P0.X - (modStructures.udtSetting.SleeveHemCir - LegLength) / 2
                    dpP1.Y = BElbowPt.Y
                    modFunctionCalls.AddLineBP(P0, dpP1)
                    modFunctionCalls.AddLineBP(P1, dpP1)

                    ' dpP1 is reused as a point Wrist beyond P1 and 1/4 off in Y; it is only used
                    ' to measure the hem arc for hem shape 2, which is not drawn here.
                    dpP1.X = P1.X + Wrist
                    dpP1.Y = P1.Y + 1 / 4

                    Select Case modStructures.udtStyle.SleeveHemShape
                        Case 2
                            ' For hem shape 2 the finished wrist is the measured arc plus the
                            ' wrist width held in LegLength.
                            gdFinWrist = modCalculations.LENGTHOFARC(P1, dpP1, FWristPt) + LegLength
                        Case 6
                            ' Hem shape 6 joins P1 and the front wrist to a point one unit off
                            ' their midpoint in Y.
                            modCalculations.LocateMid(P1, FWristPt, P0)
                            P2.X = P0.X
                            P2.Y = P0.Y - 1
                            modFunctionCalls.AddLineBP(P1, P2)
                            modFunctionCalls.AddLineBP(FWristPt, P2)
                    End Select
                Case 5
                    ' Seam type 5 puts the front wrist at three times Wrist in X and rebuilds the
                    ' back side from the origin, so it depends on the pattern being drawn around
                    ' (0, 0).
                    FWristPt.X = Wrist * 3
                    FWristPt.Y = BUArmPt.Y - modStructures.udtSetting.SleeveLength
                    modFunctionCalls.AddLineBP(FUarmPt, FElbowPt)
                    modFunctionCalls.AddLineBP(FElbowPt, FWristPt)
                    LegLength = modCalculations.LINELENGTH(FElbowPt, FWristPt)

                    dpP0.X = 0
                    dpP0.Y = 0

                    'Center Bicep (Acruate Line)
                    dpP1.X = BElbowPt.X / 2
                    dpP1.Y = FElbowPt.Y
                    ' P0 is found by Locate at distance Wrist from the origin toward half the back
                    ' elbow X, and is then turned by plus and minus gdRAngle to give the back
                    ' wrist point and P2.
                    modCalculations.Locate((dpP0), (dpP1), Wrist, P0)

                    'Line the Wrist Points (Abruptly) & Extend Bicep Line
                    modCalculations.LinePt(dpP0, P0, Wrist, gdRAngle, BWristPt)
                    modCalculations.LinePt(dpP0, P0, Wrist, -gdRAngle, P2)
                    modFunctionCalls.AddLineBP(BUArmPt, BElbowPt)

                    'The other
                    modCalculations.Locate(BWristPt, BElbowPt, LegLength, P3)

                    'BICEP
                    DartPoint.X = BElbowPt.X - BElbowPt.X / 2
                    DartPoint.Y = BElbowPt.Y
                    ' The dart point sits halfway to the back elbow in X; DartBottom is placed at
                    ' the same distance from it as the elbow, so the two dart legs are equal.
                    LegLength = modCalculations.LINELENGTH(DartPoint, BElbowPt)
                    modCalculations.Locate((DartPoint), (P3), LegLength, DartBottom)
                    modMarkings.DrawDartLeg(DartPoint, BElbowPt)
                    modMarkings.DrawDartLeg(DartPoint, DartBottom)
                    modFunctionCalls.AddLineBP(BWristPt, DartBottom)

                    dpP1.X = P2.X + Wrist
                    dpP1.Y = P2.Y
                    modFunctionCalls.AddLineBP(FWristPt, dpP1)
                    ' LegLength now holds the front hem segment so it can be added to the arc
                    ' length for gdFinWrist.
                    LegLength = modCalculations.LINELENGTH(FWristPt, dpP1)

                    dpP1.X = P2.X + Wrist
                    dpP1.Y = P2.Y
                    modFunctionCalls.AddArcBP(BWristPt, P2, dpP1)
                    gdFinWrist = modCalculations.LENGTHOFARC(BWristPt, P2, dpP1) + LegLength

                    'DART BOTTOM
                    modCalculations.LocateMid(BElbowPt, P3, P0)
                    Dim dpAngle As Double
                    ' The angle from CalcAngle for DartPoint, P3 and the back wrist point is
                    ' turned into its supplement for LinePt, giving a direction from DartBottom
                    ' toward DartPoint for P1.
                    dpAngle = modCalculations.CalcAngle(DartPoint, P3, BWristPt)
                    LegLength = modCalculations.LINELENGTH(DartPoint, DartBottom)
                    modCalculations.LinePt(DartBottom, DartPoint, LegLength, 3.14159265358979 - dpAngle, P1)
                    ' Int1 is where the line from the dart point to the midpoint of elbow and P3
                    ' meets the line through DartBottom and P1; both closing lines and the dart
                    ' centre end there.
                    modCalculations.FindInt(DartPoint, P0, DartBottom, P1, Int1)
                    modFunctionCalls.AddLineBP(DartBottom, Int1)
                    modFunctionCalls.AddLineBP(BElbowPt, Int1)

                    dpP0.X = BElbowPt.X - BElbowPt.X / 2
                    dpP0.Y = BElbowPt.Y
                    modMarkings.DrawDartCenter(DartPoint, Int1)

                Case 6

                    ' Seam type 6 resets both elbow levels to SleeveElbowDepth below their
                    ' underarm points, overwriting any earlier elbow Y.
                    BElbowPt.Y = BUArmPt.Y - modStructures.udtSetting.SleeveElbowDepth
                    FElbowPt.Y = FUarmPt.Y - modStructures.udtSetting.SleeveElbowDepth
                    'Added 3/29/05
                    If modStructures.udtStyleText.UStyle = "Raglan" Then
                        FElbowPt.X = FElbowPt.X + CenterBicep
                        BElbowPt.X = BElbowPt.X + CenterBicep
                    End If
                    modFunctionCalls.AddLineBP(FUarmPt, FElbowPt)
                    modFunctionCalls.AddLineBP(BUArmPt, BElbowPt)
                    dpP0.X = 0
                    dpP0.Y = 2
                    dpP1.X = 0
                    dpP1.Y = SlvLength
                    Dim dblAngle As Double
                    ' The flare angle comes from INCHtoRAD using a vertical line from Y 2 to the
                    ' sleeve top level and the SleeveFlare amount; front and back are turned in
                    ' opposite directions by it.
                    dblAngle = modCalculations.INCHtoRAD(dpP0, dpP1, modStructures.udtSetting.SleeveFlare)
                    dpP1.X = FElbowPt.X
                    dpP1.Y = 0
                    ' The distance from each elbow straight down to Y 0 is kept, so each wrist
                    ' point lands at that distance from its elbow, turned by the flare angle.
                    LegLength = modCalculations.LINELENGTH(FElbowPt, dpP1)
                    modCalculations.LinePt(FElbowPt, dpP1, LegLength, dblAngle, FWristPt)
                    modFunctionCalls.AddLineBP(FElbowPt, FWristPt)
                    dpP1.X = BElbowPt.X
                    dpP1.Y = 0
                    LegLength = modCalculations.LINELENGTH((BElbowPt), (dpP1))
                    modCalculations.LinePt((BElbowPt), (dpP1), LegLength, -dblAngle, BWristPt)
                    modFunctionCalls.AddLineBP(BElbowPt, BWristPt)
                    dpP1.X = 0
                    dpP1.Y = -0.25
                    ' The wrist edge is an arc from front to back wrist through (0, -0.25), so it
                    ' assumes the sleeve centre is at X 0.
                    modFunctionCalls.AddArcBP(FWristPt, dpP1, BWristPt)
            End Select

            ' These values are taken after every branch so they reflect any moved underarm or
            ' wrist points; with SlvLength 24 and a back wrist at Y 1 the overarm length is 23.
            gdBicepWidth = modCalculations.LINELENGTH(BUArmPt, FUarmPt)
            gdSleeveOverarmLength = SlvLength - BWristPt.Y
            ' The hem facing depends only on the hem shape, so shapes 5, 6 and 8 get a facing
            ' whatever the seam type.
            Select Case modStructures.udtStyle.SleeveHemShape
                Case 5, 6, 8
                    modSleeves.DrawSleeveHemFacing(SlvLength, XOffset)
                Case Else
            End Select
        Catch ex As Exception
            ' Any failure ends the drawing where it happened and is reported under this method's
            ' name; summary values not yet reached keep their previous values.
            Dim strProc As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(strProc, ex)
        End Try
    End Sub

End Module
