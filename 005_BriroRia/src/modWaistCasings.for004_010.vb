' modWaistCasings routines of modWaistCasings.vb that 004, 010 also compile each (linked).
Option Strict Off
Option Explicit On

Partial Module modWaistCasings

    ''' <summary>
    ''' Draws the back waist casing for a skirt or lower garment above the back waist line, from
    ''' centre back (CbWaistPt) to side waist (BSideWaist). It works through module-level points
    ''' (CbTopPt, SsTopPt, CbMidPt, SsMidPt, BFacingPt, dpP0, dpP1, P0) and records the back waist
    ''' length in gdBWaistLength for later use.
    ''' </summary>
    Friend Sub DrawSkirtBackCasing(ByVal CbWaistPt As modStructures.Point2d, ByVal BSideWaist As modStructures.Point2d, ByVal BSideHip As modStructures.Point2d)
        'Purpose: Create Waistband for the Back skirt pattern.
        Dim ButtonPlacket As Double
        Select Case udtStyleText.LStyle
            Case "Side Placket"
                ' Only the "Side Placket" style gives a non-zero placket width, for example
                ' ButtonWidth 0.5 and SeamAll 0.625 give 0.5*2 + 0.375 + 0.625 = 2.0; this width
                ' later shortens the casing top and places the placket lines.
                ButtonPlacket = udtSetting.ButtonWidth * 2 + 0.375 + udtSetting.SeamAll
            Case Else
                Select Case udtStyle.LClosure
                    Case 5, 16 ' Loops close to the side seam and Buttons and Loops at Front Side
                        ButtonPlacket = 0

                End Select
        End Select

        ' A jumpsuit gets no casing height here: a mini or knee length draws only the waist seam,
        ' a maxi length draws the empire seam, and any other length draws neither.
        If giGarmentType = modPattern.enumGarmentType.Jumpsuit Then
            Select Case udtStyle.ULength
                Case modPattern.enumSkirtLength.Mini_Length, modPattern.enumSkirtLength.Knee_Length
                    Call AddLineBP(CbWaistPt, BSideWaist)
                    If udtStyleText.LStyle <> "Side Panel" Then
                        ' The "Side Panel" style leaves gdBWaistLength at whatever value it
                        ' already held.
                        gdBWaistLength = LINELENGTH(CbWaistPt, BSideWaist)
                    End If
                Case modPattern.enumSkirtLength.Maxi_Length
                    If udtStyleText.LStyle = "Side Panel" Then
                        Call EmpireSidePanelBack(CbWaistPt, BSideWaist)
                    Else
                        Call EmpireBack(CbWaistPt)
                    End If
            End Select

            'Draw the waist darts if necessary.
            If udtStyle.NumBTorsoDarts > 0 And udtStyleText.LStyle <> "Side Panel" Then

                Call JumpsuitBackWaistDarts(CbWaistPt)
            End If

        Else 'Not a jumpsuit

            ' Type 4, and any waist type not listed, does not assign dWaistHeight, so it keeps its
            ' earlier module value.
            Select Case udtStyle.LWaist
                Case 3 'Waistband, Grosgrain Waistband
                    ' The height is doubled because this band folds over; the fold line is marked
                    ' later at half height, so WaistbandWidth 1.25 gives a height of 2.5 with the
                    ' fold at 1.25.
                    dWaistHeight = udtSetting.WaistbandWidth * 2
                Case 10 'Contour
                    ' The extra 0.5 matches the fixed 0.5 marking drawn for the contour band
                    ' further down.
                    dWaistHeight = udtSetting.WaistbandWidth + 0.5
                Case 5 'Shaped waistband
                    dWaistHeight = udtSetting.WaistbandWidth
                Case 2 'Facing
                    dWaistHeight = udtSetting.FacingWidth

                    ' The hip point is copied and moved 0.25 in Y before being passed with the
                    ' real hip point to LocatePtArc, which returns BFacingPt; the fitted facing
                    ' uses that point to set its side top.
                    dpP1.X = BSideHip.X : dpP1.Y = BSideHip.Y + 0.25
                    Call LocatePtArc(BSideWaist, dpP1, BSideHip, udtSetting.FacingWidth, BFacingPt)
                Case 4 'Sewn down facing
                    'Sewn down facing total facing size
            End Select

            ' With unequal drops the waist line slopes, so each top point is first set
            ' dWaistHeight along the waist line and then turned about its own waist point. The
            ' angles have opposite signs because the two ends face each other.
            If udtSetting.CbDrop <> udtSetting.SsDrop Then
                'Center front and front side waistband length must be calculated due to a side seam drop if at all
                '  possible due to the calculation used but a waistband height to an offset Center front
                Call Locate(CbWaistPt, BSideWaist, dWaistHeight, CbTopPt)
                Call LinePt(CbWaistPt, CbTopPt, dWaistHeight, gdRAngle, CbTopPt)
                Call Locate(BSideWaist, CbWaistPt, dWaistHeight, SsTopPt)
                Call LinePt(BSideWaist, SsTopPt, dWaistHeight, -gdRAngle, SsTopPt)
                Select Case udtStyle.LWaist
                    Case 3
                        ' Midpoints give the fold line for a folded band, halfway up the sloped
                        ' sides.
                        Call LocateMid(BSideWaist, SsTopPt, SsMidPt)
                        Call LocateMid(CbWaistPt, CbTopPt, CbMidPt)
                    Case 10
                        Call Locate(BSideWaist, SsTopPt, 0.5, SsMidPt)
                        Call Locate(CbWaistPt, CbTopPt, 0.5, CbMidPt)
                    Case 5
                        'Side panel draw all the way to point of the side panel
                        SsTopPt.X = BSideWaist.X + 1
                        SsTopPt.Y = BSideWaist.Y + dWaistHeight
                    Case 2
                        Select Case udtStyleText.WaistFit
                            Case "Unfitted" ' Waistband, Facing not shape to the waist
                                SsTopPt.X = BSideWaist.X
                                SsTopPt.Y = BSideWaist.Y + dWaistHeight
                            Case Else
                                ' dpP0 lies FacingWidth from centre back in negative Y. CbTopPt is
                                ' placed twice that distance away at twice the angle CalcAngle
                                ' returns. SsTopPt is then re-placed LegLength from CbTopPt, using
                                ' the SsTopPt set earlier in this branch as the direction.
                                dpP0.X = CbWaistPt.X
                                dpP0.Y = CbWaistPt.Y - udtSetting.FacingWidth
                                dAngle = CalcAngle(CbWaistPt, dpP0, BSideWaist)
                                Call LinePt(CbWaistPt, dpP0, udtSetting.FacingWidth * 2, dAngle * 2, CbTopPt)
                                LegLength = LINELENGTH(dpP0, BFacingPt)
                                Call Locate(CbTopPt, SsTopPt, LegLength, SsTopPt)
                        End Select
                    Case 4
                        'Sewn down facing total facing size
                End Select
            Else
                ' With a level waist, both top points are offset by dWaistHeight in Y only.
                SsTopPt.X = BSideWaist.X : SsTopPt.Y = BSideWaist.Y + dWaistHeight
                CbTopPt.X = CbWaistPt.X : CbTopPt.Y = CbWaistPt.Y + dWaistHeight
                Select Case udtStyle.LWaist
                    Case 3, 10
                        SsMidPt.X = BSideWaist.X : SsMidPt.Y = BSideWaist.Y + dWaistHeight / 2
                        CbMidPt.X = CbWaistPt.X : CbMidPt.Y = CbWaistPt.Y + dWaistHeight / 2
                    Case 5
                        Select Case udtStyleText.LStyle
                            Case "Side Panel" 'To pattern making at 1 than grading it to 0
                                SsTopPt.X = BSideWaist.X
                                SsTopPt.Y = BSideWaist.Y + dWaistHeight
                            Case Else
                                SsTopPt.X = BSideWaist.X + 1
                                SsTopPt.Y = BSideWaist.Y + dWaistHeight
                        End Select
                    Case 2
                        Select Case udtStyleText.WaistFit
                            Case "Unfitted"
                                SsTopPt.X = BSideWaist.X
                                SsTopPt.Y = BSideWaist.Y + dWaistHeight
                            Case Else
                                ' BFacingPt is mirrored about the side waist Y. For example, side
                                ' waist Y 10 and facing Y 8 give 8 + (10 - 8) * 2 = 12. Centre
                                ' back takes the same Y so the top edge is level.
                                SsTopPt.X = BFacingPt.X 'waist and center front to match the drop at the front side waist
                                SsTopPt.Y = BFacingPt.Y + (BSideWaist.Y - BFacingPt.Y) * 2
                                CbTopPt.Y = SsTopPt.Y
                        End Select
                    Case 4
                        'Sewn down facing total facing size
                End Select
            End If

            If udtStyleText.LStyle = "Side Placket" Then
                ' The distance is negated, so SsTopPt moves along the top-edge line the opposite
                ' way from a positive ButtonPlacket.
                Call Locate(SsTopPt, CbTopPt, -ButtonPlacket, SsTopPt)
            End If

            ' The waist seam is drawn as a marking because the casing continues above it.
            Call DrawMarkings(CbWaistPt, BSideWaist)

            ' The length is taken from the waist points, so the placket changes below do not alter
            ' it.
            If udtStyleText.LStyle <> "Side Panel" Then gdBWaistLength = LINELENGTH(CbWaistPt, BSideWaist)

            If udtStyleText.LStyle = "Side Placket" Then
                ' The placket edge starts ButtonPlacket out from the side waist. One marking joins
                ' the half-width points on the waist and top edges, and another joins the side
                ' waist to the full-width point on the top edge.
                dpP0.X = BSideWaist.X + ButtonPlacket : dpP0.Y = BSideWaist.Y
                Call AddLineBP(dpP0, SsTopPt)
                Call Locate(SsTopPt, CbTopPt, ButtonPlacket / 2, P0)
                dpP1.X = BSideWaist.X + ButtonPlacket / 2 : dpP1.Y = BSideWaist.Y
                Call DrawMarkings(P0, dpP1)
                Call Locate(SsTopPt, CbTopPt, ButtonPlacket, P0)
                Call DrawMarkings(BSideWaist, P0)
            Else
                ' With closure 15 the side edge is a marking, except for "Boxers", which cut it as
                ' a line.
                If udtStyle.LClosure = 15 Then 'Drawstring casing#
                    If udtStyleText.LStyle = "Boxers" Then
                        Call AddLineBP(BSideWaist, SsTopPt)
                    Else
                        Call DrawMarkings(BSideWaist, SsTopPt)
                    End If
                Else
                    Call AddLineBP(BSideWaist, SsTopPt)
                End If

            End If

            ' The top edge is drawn for every waist type outside a jumpsuit.
            Call AddLineBP(CbTopPt, SsTopPt)

            Select Case udtStyle.LWaist
                Case 3
                    Call DrawMarkings(CbMidPt, SsMidPt)
                Case 10
                    Call DrawMarkings(CbMidPt, SsMidPt)

                    ' After the centre marking, the contour band gets a second marking 0.5 from
                    ' the waist, measured straight in Y.
                    SsMidPt.X = BSideWaist.X
                    SsMidPt.Y = BSideWaist.Y + 0.5

                    CbMidPt.X = CbWaistPt.X
                    CbMidPt.Y = CbWaistPt.Y + 0.5

                    Call DrawMarkings(CbMidPt, SsMidPt)
            End Select

            ' When there is no closure or the waist slopes, centre back is a plain line. Otherwise
            ' DrawCB runs to a point SeamAll past CbTopPt in Y.
            Select Case udtStyle.LClosure
                Case 4 'No Closure
                    Call AddLineBP(CbWaistPt, CbTopPt)
                Case Else
                    If udtSetting.CbDrop <> udtSetting.SsDrop Then
                        Call AddLineBP(CbWaistPt, CbTopPt)
                    Else
                        If udtStyleText.LStyle = "Side Panel" Then
                            ' This is an exact floating-point comparison, so only a side panel
                            ' whose top lies exactly at -gdBodyWidth gets the centre-back
                            ' treatment.
                            If CbTopPt.X = -gdBodyWidth Then
                                dpP1.X = CbTopPt.X : dpP1.Y = CbTopPt.Y + udtSetting.SeamAll
                                Call DrawCB(CbWaistPt, dpP1)
                            Else
                                Call AddLineBP(CbWaistPt, CbTopPt)
                            End If

                        Else
                            dpP1.X = CbTopPt.X : dpP1.Y = CbTopPt.Y + udtSetting.SeamAll
                            Call DrawCB(CbWaistPt, dpP1)
                        End If

                    End If ' udtSetting.CbDrop = udtSetting.SsDrop Then
            End Select

        End If 'Jumpsuit

    End Sub

End Module
