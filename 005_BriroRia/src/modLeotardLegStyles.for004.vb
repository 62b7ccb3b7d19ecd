' modLeotardLegStyles routines of modLeotardLegStyles.vb that 004 also compile (linked).
Option Explicit On

Partial Module modLeotardLegStyles

    ''' <summary>
    ''' Draws the front leg opening, then the x 0 line and the crotch line, for the chosen
    ''' LeotardLegStyle. Points use negative y below the y 0 waist line and negative x away from the
    ''' x 0 edge. The method sets gdFLegLength (and gdFWaistLength for style 6) and always ends on
    ''' the lUFront layer.
    ''' </summary>
    Friend Sub MaillotFrontLegCut(BWaistPt As Point2d, FWaist As Double, FHip As Double, nHipDepth As Double, FInseam As Double, Crotch As Double)
        Select Case udtStyle.LeotardLegStyle
            Case 1  ' Short - no buttonhole
                ' The hip point sits 0.125 above nHipDepth and the arc's middle point 0.5 above
                ' it. nHipDepth 8 gives y -7.875 and -7.5.
                dpP1.X = -FHip : dpP1.Y = -(nHipDepth - 0.5)
                dpP2.X = -FHip : dpP2.Y = -(nHipDepth - 0.125)
                AddArcBP(BWaistPt, dpP1, dpP2)
                dpP0.X = -FHip : dpP0.Y = -(nHipDepth - 0.125)
                dpP1.X = -FInseam : dpP1.Y = (-Crotch + 0.25)
                dpP2.X = -FInseam : dpP2.Y = -Crotch
                AddArcBP(dpP0, dpP1, dpP2)
                ' gdFLegLength covers only the hip-to-crotch arc, not the waist-to-hip arc drawn
                ' before it.
                gdFLegLength = LENGTHOFARC(dpP0, dpP1, dpP2)
            Case 2  ' Deluxe - with buttonhole
                ' The reference arc from (-FWaist, 0) to the hip is only measured. P0 is taken at
                ' half its length and P1 0.25 earlier (length 8 gives 4 and 3.75), so the drawn
                ' arc from BWaistPt bends through P1 and stops at P0.
                dpP0.X = -FWaist : dpP0.Y = 0
                dpP1.X = -FHip : dpP1.Y = -(nHipDepth - 0.5)
                dpP2.X = -FHip : dpP2.Y = -(nHipDepth - 0.125)
                LegLength = LENGTHOFARC(dpP0, dpP1, dpP2)
                LocatePtArc(dpP0, dpP1, dpP2, LegLength / 2, P0)
                LocatePtArc(dpP0, dpP1, dpP2, (LegLength / 2) - 0.25, P1)
                AddArcBP(BWaistPt, P1, P0)
                dpP1.X = -FInseam : dpP1.Y = (-Crotch + 0.25)
                dpP2.X = -FInseam : dpP2.Y = -Crotch
                ' The leg then runs from P0 to the crotch point, and only this second arc counts
                ' in gdFLegLength.
                AddArcBP(P0, dpP1, dpP2)
                gdFLegLength = LENGTHOFARC(P0, dpP1, dpP2)
            Case 3  ' Short - buttonhole
                dpP1.X = -FHip : dpP1.Y = -(nHipDepth - 0.5)
                dpP2.X = -FHip : dpP2.Y = -(nHipDepth - 0.125)
                ' Here the arc is measured from BWaistPt itself and the cut point lies at a
                ' quarter of its length: length 8 puts P0 at 2 and P1 at 1.75.
                LegLength = LENGTHOFARC(BWaistPt, dpP1, dpP2)
                LocatePtArc(BWaistPt, dpP1, dpP2, (LegLength / 4), P0)
                LocatePtArc(BWaistPt, dpP1, dpP2, (LegLength / 4) - 0.25, P1)
                AddArcBP(BWaistPt, P1, P0)
                dpP1.X = -FInseam : dpP1.Y = -(Crotch - 0.25)
                dpP2.X = -FInseam : dpP2.Y = -Crotch
                AddArcBP(P0, dpP1, dpP2)
                gdFLegLength = LENGTHOFARC(P0, dpP1, dpP2)
            Case 4  ' Deluxe - no buttonhole
                dpP0.X = -FWaist : dpP0.Y = 0
                dpP1.X = -FHip : dpP1.Y = -(nHipDepth - 0.5)
                dpP2.X = -FHip : dpP2.Y = -(nHipDepth - 0.125)
                ' Locate is given negative distances from the hip point along the hip-to-middle
                ' direction. gdCrotchDepth 10 with HipDepth 8 gives -2 for P0 and -1.75 for P1, so
                ' P1 lies 0.25 closer to the hip point.
                Locate(dpP2, dpP1, -(gdCrotchDepth - udtSetting.HipDepth), P0)
                Locate(dpP2, dpP1, -(gdCrotchDepth - udtSetting.HipDepth - 0.25), P1)
                AddArcBP(BWaistPt, P1, P0)
                dpP1.X = P0.X + 0.25 : dpP1.Y = P0.Y - 0.05
                dpP1.X = -FInseam : dpP1.Y = (-Crotch + 0.25)
                dpP2.X = -FInseam : dpP2.Y = -Crotch
                AddArcBP(P0, dpP1, dpP2)
                gdFLegLength = LENGTHOFARC(P0, dpP1, dpP2)
            Case 5  ' Secondary Points
                ' FCrotchExt is a share of FHip less 0.5: FHip 9 with gdFCrotch 0.25 gives 1.75.
                ' Inseam.X is then FCrotchExt - 1.5 = 0.25, on the positive side of x 0, and
                ' Inseam sits 3 below Crotch.
                FCrotchExt = FHip * gdFCrotch - 0.5
                Inseam.X = -(-(FCrotchExt - 1.5)) : Inseam.Y = -(Crotch + 3)
                ' Ss sits 0.5 in from the hip line at crotch height. The hip arc now ends exactly
                ' at nHipDepth, and a straight line drops from there to Ss.
                Ss.X = -(FHip - 0.5) : Ss.Y = -Crotch
                dpP1.X = -FHip : dpP1.Y = -(nHipDepth - 0.25)
                dpP2.X = -FHip : dpP2.Y = -nHipDepth
                AddArcBP(BWaistPt, dpP1, dpP2)
                dpP0.X = -FHip : dpP0.Y = -nHipDepth
                dpP1.X = Ss.X : dpP1.Y = Ss.Y
                AddLineBP(dpP0, dpP1)
                dpP1.X = FCrotchExt : dpP1.Y = -Crotch
                AddLineBP(Inseam, dpP1)
                dpP1.X = Ss.X + 0.25 : dpP1.Y = Ss.Y
                ' The side seam arc from Ss to Inseam bows 0.25 toward x 0 at Ss's height. Its
                ' length alone becomes gdFLegLength.
                AddArcBP(Ss, dpP1, Inseam)   ' Side Seam
                gdFLegLength = LENGTHOFARC(Ss, dpP1, Inseam)
                'Crotch
                dpP0.X = 0 : dpP0.Y = 0 : dpP1.X = 0 : dpP1.Y = -(Crotch + FCrotchExt)
                dpP2.X = FCrotchExt : dpP2.Y = -Crotch
                P0.X = FCrotchExt - 0.25 : P0.Y = -Crotch
                ' The line through the first point pair is x 0 and the line through the second
                ' pair is y -Crotch, so CrotchInt is (0, -Crotch).
                FindInt(dpP0, dpP1, dpP2, P0, CrotchInt)
                ' MidHip is halfway between (0, -(Crotch + FCrotchExt)) and CrotchInt, then raised
                ' 3. Crotch 15 with FCrotchExt 1.75 gives y -15.875 + 3 = -12.875. MidHip is
                ' module-level and is read again by case 5 of the second Select.
                LocateMid(dpP1, CrotchInt, MidHip)
                LocateMid(dpP2, CrotchInt, MidCrotch)
                MidHip.Y = MidHip.Y + 3
                dpP0.X = FCrotchExt : dpP0.Y = -Crotch
                dpP1.X = MidHip.X : dpP1.Y = MidHip.Y - 0.25
                ' The crotch end curve runs from MidHip to (FCrotchExt, -Crotch), with its middle
                ' point 0.25 below MidHip.
                AddArcBP(MidHip, dpP1, dpP0)  'End Curve on Crotch Seam
            Case 6
                ' Style 6 draws a short waist curve on the front layer, then repeats it together
                ' with the full leg line on lining layer 109.
                gActiveCAD.SetLayer(-1, lUFront)
                gActiveCAD.SetColor(-1, colUFront)
                dpP1.X = BWaistPt.X + 0.25 : dpP1.Y = BWaistPt.Y
                ' Both waist arcs meet at (-(FHip / 2), -(Crotch / 5)), and the second starts on x
                ' 0 a third of Crotch down. Crotch 15 gives y -3 and -5.
                dpP2.X = -(FHip / 2) : dpP2.Y = -(Crotch / 5)
                AddArcBP(BWaistPt, dpP1, dpP2)
                LegLength = LENGTHOFARC(BWaistPt, dpP1, dpP2)
                dpP0.X = 0 : dpP0.Y = -(Crotch / 3)
                dpP1.X = -0.25 : dpP1.Y = -(Crotch / 3)
                dpP2.X = -(FHip / 2) : dpP2.Y = -(Crotch / 5)
                AddArcBP(dpP0, dpP1, dpP2) 'End Curve on Crotch Seam
                ' gdFWaistLength sums the two front-layer arcs. The lining copies drawn next do
                ' not change it.
                gdFWaistLength = LegLength + LENGTHOFARC(dpP0, dpP1, dpP2)
                'Lining
                gActiveCAD.SetLayer(-1, 109)
                gActiveCAD.SetColor(-1, colLSFront)
                dpP1.X = BWaistPt.X + 0.25 : dpP1.Y = BWaistPt.Y
                dpP2.X = -(FHip / 2) : dpP2.Y = -(Crotch / 5)
                AddArcBP(BWaistPt, dpP1, dpP2)
                dpP0.X = 0 : dpP0.Y = -(Crotch / 3)
                dpP1.X = -0.25 : dpP1.Y = -(Crotch / 3)
                dpP2.X = -(FHip / 2) : dpP2.Y = -(Crotch / 5)
                AddArcBP(dpP0, dpP1, dpP2) 'End Curve on Crotch Seam
                ' The lining also gets the style-1 hip and leg arcs, and gdFLegLength comes from
                ' its hip-to-crotch arc as in style 1.
                dpP1.X = -FHip : dpP1.Y = -(nHipDepth - 0.5)
                dpP2.X = -FHip : dpP2.Y = -(nHipDepth - 0.125)
                AddArcBP(BWaistPt, dpP1, dpP2)
                dpP0.X = -FHip : dpP0.Y = -(nHipDepth - 0.125)
                dpP1.X = -FInseam : dpP1.Y = -Crotch + 0.25
                dpP2.X = -FInseam : dpP2.Y = -Crotch
                AddArcBP(dpP0, dpP1, dpP2)
                gdFLegLength = LENGTHOFARC(dpP0, dpP1, dpP2)
        End Select
        ' The second Select draws the x 0 line and the crotch line, chosen by style, garment type
        ' and UClosure. It runs after every first-Select branch, so MidHip and the layer left by
        ' that branch carry over.
        Select Case udtStyle.LeotardLegStyle
            Case 6
                gActiveCAD.SetLayer(-1, lUFront)
                gActiveCAD.SetColor(-1, colUFront)
                Select Case udtStyle.UClosure
                    ' For style 6 the front layer gets x 0 only from the waist to a third of
                    ' Crotch. Any closure other than 3 uses DrawCF run SeamAll lower and tags it
                    ' with mirror xdata when Last succeeds.
                    Case Is = 3 'None
                        dpP0.X = 0 : dpP0.Y = 0
                        dpP1.X = 0 : dpP1.Y = -(Crotch / 3)
                        AddLineBP(dpP0, dpP1)
                    Case Else
                        dpP0.X = 0 : dpP0.Y = 0
                        dpP1.X = 0 : dpP1.Y = -(Crotch / 3 + udtSetting.SeamAll)
                        DrawCF(dpP0, dpP1)
                        bReturnVal = gActiveCAD.Last(glEHandle0)
                        If bReturnVal = True Then SetMirrorLineXData(glEHandle0)
                        DrawCF(dpP0, dpP1)
                End Select
                gActiveCAD.SetLayer(-1, 109)
                gActiveCAD.SetColor(-1, colLSFront)
                Select Case udtStyle.UClosure
                    Case Is = 3 'None
                        dpP0.X = 0 : dpP0.Y = -(Crotch / 3)
                        dpP1.X = 0 : dpP1.Y = -Crotch
                        AddLineBP(dpP0, dpP1)
                    Case Else
                        ' The lining's x 0 line starts SeamAll above a third of Crotch and ends
                        ' SeamAll below the crotch. Crotch 15 with SeamAll 0.5 gives y -4.5 to
                        ' -15.5.
                        dpP0.X = 0 : dpP0.Y = -(Crotch / 3 - udtSetting.SeamAll)
                        dpP1.X = 0 : dpP1.Y = -(Crotch + udtSetting.SeamAll)
                        DrawCF(dpP0, dpP1)
                End Select
                dpP0.X = 0 : dpP0.Y = -Crotch
                dpP1.X = -FInseam : dpP1.Y = -Crotch
                AddLineBP(dpP0, dpP1)
                ' The lining on layer 109 gets its own seams and is separated with the point (0,
                ' -5) before the front layer is restored below.
                If udtSetting.SeamAll > 0 Then AddSeams(109, colLSFront, True)
                dpP0.X = 0 : dpP0.Y = -5
                SeparatePieces(109, dpP0)
            Case 5
                ' For style 5 the x 0 line goes to MidHip. Garment type 12 with UStyle "Cut Out"
                ' starts it 2 below the waist.
                If giGarmentType = 12 Then
                    Select Case udtStyleText.UStyle
                        Case "Cut Out"
                            dpP0.X = 0 : dpP0.Y = -2
                            AddLineBP(dpP0, MidHip)
                        Case Else
                            dpP0.X = 0 : dpP0.Y = 0
                            AddLineBP(dpP0, MidHip)
                    End Select
                Else
                    dpP0.X = 0 : dpP0.Y = 0
                    AddLineBP(dpP0, MidHip)
                End If
            Case Else
                ' For the other styles, garment type 12 chooses by UStyle ("Plunge" gives a plain
                ' line), and other types choose by UClosure (3 gives a plain line). Lines drawn
                ' with DrawCF get mirror xdata when Last succeeds.
                Select Case giGarmentType
                    Case 12
                        Select Case udtStyleText.UStyle
                            Case "Plunge"
                                dpP0.X = 0 : dpP0.Y = 0
                                dpP1.X = 0 : dpP1.Y = -Crotch
                                AddLineBP(dpP0, dpP1)
                            Case Else
                                dpP0.X = 0 : dpP0.Y = 0
                                dpP1.X = 0 : dpP1.Y = -Crotch
                                DrawCF(dpP0, dpP1)
                                bReturnVal = gActiveCAD.Last(glEHandle0)
                                If bReturnVal = True Then SetMirrorLineXData(glEHandle0)
                        End Select
                    Case Else
                        Select Case udtStyle.UClosure
                            Case Is = 3 'None
                                dpP0.X = 0 : dpP0.Y = 0
                                dpP1.X = 0 : dpP1.Y = -Crotch
                                AddLineBP(dpP0, dpP1)
                            Case Else
                                dpP0.X = 0 : dpP0.Y = 0
                                dpP1.X = 0 : dpP1.Y = -Crotch
                                DrawCF(dpP0, dpP1)
                                bReturnVal = gActiveCAD.Last(glEHandle0)
                                If bReturnVal = True Then SetMirrorLineXData(glEHandle0)
                        End Select
                End Select
                ' Every style in this branch closes the piece with a horizontal line from x 0 to
                ' the inseam at -Crotch.
                dpP0.X = 0 : dpP0.Y = -Crotch
                dpP1.X = -FInseam : dpP1.Y = -Crotch
                AddLineBP(dpP0, dpP1)

                ' Only UClosure 0 with a positive SeamAll extends the x 0 line SeamAll below the
                ' crotch.
                Select Case udtStyle.UClosure
                    Case 0
                        If udtSetting.SeamAll > 0 Then
                            dpP0.X = 0 : dpP0.Y = -Crotch
                            dpP1.X = 0 : dpP1.Y = -Crotch - udtSetting.SeamAll
                            DrawCF(dpP0, dpP1)
                        End If
                End Select
        End Select
        'Back to Upper layers
        gActiveCAD.SetLayer(-1, lUFront)
        ' Layer and colour return to lUFront whichever branch ran.
        gActiveCAD.SetColor(-1, colUFront)
    End Sub

    ''' <summary>
    ''' Back counterpart of MaillotFrontLegCut: the same leg styles, measured in from x
    ''' -gdBodyWidth. It sets gdBLegLength (and gdBWaistLength for style 6), and style 6 also calls
    ''' CircleSkirt. It ends on the lUFront layer, not lUBack.
    ''' </summary>
    Friend Sub MaillotBackLegCut(BWaistPt As Point2d, BWaist As Double, BHip As Double, nHipDepth As Double, BInseam As Double, Crotch As Double)
        Dim ReferPoint As Point2d, BodyWidthFixed As Double = 0.5
        ' ReferPoint, the top of the -gdBodyWidth edge line, sits 0.5 in from that edge except for
        ' garment types 1 and 14. gdBodyWidth 30 gives -29.5, or -30 for those two types.
        If giGarmentType = 1 Then BodyWidthFixed = 0
        Select Case giGarmentType
            Case 14 'Bathing suit
                ReferPoint.X = -gdBodyWidth
            Case Else
                ReferPoint.X = -(gdBodyWidth - BodyWidthFixed)
        End Select
        ReferPoint.Y = 0
        Select Case udtStyle.LeotardLegStyle
            Case 1
                dpP1.X = -(gdBodyWidth - BHip) : dpP1.Y = -(nHipDepth - 0.5)
                dpP2.X = -(gdBodyWidth - BHip) : dpP2.Y = -(nHipDepth - 0.125)
                AddArcBP(BWaistPt, dpP1, dpP2)
                dpP0.X = -(gdBodyWidth - BHip) : dpP0.Y = -(nHipDepth - 0.125)
                ' The leg then turns 2 and 2.75 below and inward from the hip point, so nHipDepth
                ' 8 ends the turn at y -10.75.
                dpP1.X = -(gdBodyWidth - (BHip - 2)) : dpP1.Y = -(nHipDepth + 2)
                dpP2.X = -(gdBodyWidth - (BHip - 2.75)) : dpP2.Y = -(nHipDepth + 2.75)
                AddArcBP(dpP0, dpP1, dpP2)
                LegLength = LENGTHOFARC(dpP0, dpP1, dpP2)
                dpP0.X = -(gdBodyWidth - (BHip - 2.75)) : dpP0.Y = -(nHipDepth + 2.75)
                dpP1.X = -(gdBodyWidth - BInseam - 0.25) : dpP1.Y = -(Crotch - 0.5)
                dpP2.X = -(gdBodyWidth - BInseam) : dpP2.Y = -(Crotch - 0.25)
                AddLineBP(dpP0, dpP2)
                TempLegLength = LENGTHOFARC(dpP0, dpP1, dpP2)
                'Next Short line
                dpP0.X = -(gdBodyWidth - BInseam) : dpP0.Y = -Crotch
                dpP1.X = -(gdBodyWidth - BInseam) : dpP1.Y = -(Crotch - 0.25)
                AddLineBP(dpP0, dpP1)
                ' gdBLegLength adds both measured legs plus a flat 0.25 for the short vertical
                ' line just drawn from -Crotch to -(Crotch - 0.25).
                gdBLegLength = LegLength + TempLegLength + 0.25
            Case 2
                ' As in the front's style 2, P0 lies at half the reference arc from (-(gdBodyWidth
                ' - BWaist), 0), and P1 lies 0.25 before it.
                dpP0.X = -(gdBodyWidth - BWaist) : dpP0.Y = 0
                dpP1.X = -(gdBodyWidth - BHip) : dpP1.Y = -(nHipDepth - 0.5)
                dpP2.X = -(gdBodyWidth - BHip) : dpP2.Y = -(nHipDepth - 0.125)
                LegLength = LENGTHOFARC(dpP0, dpP1, dpP2)
                LocatePtArc(dpP0, dpP1, dpP2, LegLength / 2, P0)
                LocatePtArc(dpP0, dpP1, dpP2, (LegLength / 2) - 0.25, P1)
                AddArcBP(BWaistPt, P1, P0)
                'Creating Angle Curve
                dpP0.X = -(gdBodyWidth - BInseam) : dpP0.Y = -Crotch
                ' LocateMid overwrites P1 with the point halfway between the inseam crotch point
                ' and P0. The angle curve then runs from that midpoint to P0, with its middle 0.25
                ' lower and 0.25 more negative in x than P0.
                LocateMid(dpP0, P0, P1)
                dpP1.X = P0.X - 0.25 : dpP1.Y = P0.Y - 0.25
                AddArcBP(P1, dpP1, P0)
                TempLegLength = LENGTHOFARC(P1, dpP1, P0)
                'Ending with Inseam Curve
                dpP1.X = -(gdBodyWidth - (BInseam + 0.125)) : dpP1.Y = (-Crotch + 0.25)
                dpP2.X = -(gdBodyWidth - BInseam) : dpP2.Y = -Crotch
                ' The inseam arc starts at the new P1, so the leg is split there into
                ' TempLegLength and LegLength, whose sum is gdBLegLength.
                AddArcBP(P1, dpP1, dpP2)
                LegLength = LENGTHOFARC(P1, dpP1, dpP2)
                gdBLegLength = LegLength + TempLegLength
            Case 3
                dpP0.X = -(gdBodyWidth - BWaist) : dpP0.Y = 0
                dpP1.X = -(gdBodyWidth - BHip) : dpP1.Y = -(nHipDepth - 0.5)
                dpP2.X = -(gdBodyWidth - BHip) : dpP2.Y = -(nHipDepth - 0.125)
                ' Style 3 measures the arc from BWaistPt, and P0 and P1 fall at a quarter of its
                ' length and 0.25 before that.
                LegLength = LENGTHOFARC(BWaistPt, dpP1, dpP2)
                LocatePtArc(BWaistPt, dpP1, dpP2, LegLength / 4, P0)
                LocatePtArc(BWaistPt, dpP1, dpP2, (LegLength / 4) - 0.25, P1)
                AddArcBP(BWaistPt, P1, P0)
                'Creating Angle Curve
                dpP0.X = -(gdBodyWidth - BInseam) : dpP0.Y = -Crotch
                LocateMid(dpP0, P0, P1)
                dpP1.X = P0.X - 0.25 : dpP1.Y = P0.Y - 0.25
                AddArcBP(P1, dpP1, P0)
                TempLegLength = LENGTHOFARC(P1, dpP1, P0)
                'Ending with Inseam Curve
                dpP1.X = -(gdBodyWidth - (BInseam + 0.125)) : dpP1.Y = (-Crotch + 0.25)
                dpP2.X = -(gdBodyWidth - BInseam) : dpP2.Y = -Crotch
                AddArcBP(P1, dpP1, dpP2)
                LegLength = LENGTHOFARC(P1, dpP1, dpP2)
                gdBLegLength = LegLength + TempLegLength
            Case 4
                dpP0.X = -(gdBodyWidth - BWaist) : dpP0.Y = 0
                dpP1.X = -(gdBodyWidth - BHip) : dpP1.Y = -(nHipDepth - 0.5)
                dpP2.X = -(gdBodyWidth - BHip) : dpP2.Y = -(nHipDepth - 0.125)
                ' Uses the same negative Locate distances as the front's style 4. The rest matches
                ' style 2, except the inseam arc's middle sits 0.25 rather than 0.125 in from
                ' BInseam.
                Locate(dpP2, dpP1, -(gdCrotchDepth - udtSetting.HipDepth), P0)
                Locate(dpP2, dpP1, -(gdCrotchDepth - udtSetting.HipDepth - 0.25), P1)
                AddArcBP(BWaistPt, P1, P0)
                'Creating Angle Curve
                dpP0.X = -(gdBodyWidth - BInseam) : dpP0.Y = -Crotch
                LocateMid(dpP0, P0, P1)
                dpP1.X = P0.X - 0.25 : dpP1.Y = P0.Y - 0.25
                AddArcBP(P1, dpP1, P0)
                TempLegLength = LENGTHOFARC(P1, dpP1, P0)
                'Ending with Inseam Curve
                dpP1.X = -(gdBodyWidth - (BInseam + 0.25)) : dpP1.Y = (-Crotch + 0.25)
                dpP2.X = -(gdBodyWidth - BInseam) : dpP2.Y = -Crotch
                AddArcBP(P1, dpP1, dpP2)
                LegLength = LENGTHOFARC(P1, dpP1, dpP2)
                gdBLegLength = LegLength + TempLegLength
            Case 5  ' Secondary Points
                ' FCrotchExt is overwritten here from BHip and gdBCrotch, so after this call it no
                ' longer holds the front's value. BCrotchExt is the same share without the 0.5
                ' cut.
                FCrotchExt = BHip * gdBCrotch - 0.5
                BCrotchExt = BHip * gdBCrotch
                ' Inseam and CrotchPt lie beyond -gdBodyWidth by BCrotchExt - 1.5 and by
                ' BCrotchExt. gdBodyWidth 30 with BCrotchExt 3 gives x -31.5 and -33.
                Inseam.X = -(gdBodyWidth + (BCrotchExt - 1.5)) : Inseam.Y = -(Crotch + 3)
                Ss.X = -(gdBodyWidth - BHip + 0.5) : Ss.Y = -Crotch
                dpP1.X = -(gdBodyWidth - BHip) : dpP1.Y = -(nHipDepth - 0.25)
                dpP2.X = -(gdBodyWidth - BHip) : dpP2.Y = -nHipDepth
                AddArcBP(BWaistPt, dpP1, dpP2)
                dpP0.X = -(gdBodyWidth - BHip) : dpP0.Y = -nHipDepth
                AddLineBP(dpP0, Ss)
                CrotchPt.X = -(gdBodyWidth + BCrotchExt) : CrotchPt.Y = -Crotch
                AddLineBP(CrotchPt, Inseam)
                dpP1.X = Ss.X - 0.5 : dpP1.Y = Ss.Y
                ' The side seam bows 0.5 toward more negative x at Ss's height, and only its
                ' length becomes gdBLegLength.
                AddArcBP(Inseam, dpP1, Ss)   'Side Seam
                gdBLegLength = LENGTHOFARC(Inseam, dpP1, Ss)
                'Crotch
                dpP1.X = CrotchPt.X + 0.25 : dpP1.Y = CrotchPt.Y : dpP2.X = -gdBodyWidth : dpP2.Y = -nHipDepth
                P0.X = -gdBodyWidth : P0.Y = -(nHipDepth - 0.25)
                ' CrotchPt and dpP1 lie on y -Crotch, while dpP2 and P0 lie on x -gdBodyWidth, so
                ' CrotchInt is (-gdBodyWidth, -Crotch).
                FindInt(CrotchPt, dpP1, dpP2, P0, CrotchInt)
                LocateMid(CrotchPt, CrotchInt, MidCrotch)
                LocateMid(dpP2, CrotchInt, MidHip)
                ' MidCrotch starts halfway from CrotchPt to CrotchInt, then moves a further third
                ' of their x gap toward CrotchPt. With -33 and -30 it goes from -31.5 to -32.5.
                ' MidHip is halfway between the hip and crotch heights on x -gdBodyWidth.
                MidCrotch.X = MidCrotch.X + (CrotchPt.X - CrotchInt.X) / 3
                P1.X = MidCrotch.X + 0.25 : P1.Y = MidCrotch.Y
                AddArcBP(MidCrotch, P1, MidHip) 'End Curve on Crotch Seam
                ' A straight line from CrotchPt to the moved MidCrotch joins the curve to MidHip,
                ' completing the crotch seam.
                AddLineBP(CrotchPt, MidCrotch)
            Case 6
                ' Style 6 mirrors the front. The waist arcs meet at (-(gdBodyWidth - BHip / 2),
                ' -(Crotch / 5)) and their sum becomes gdBWaistLength. The lining on layer 105
                ' also gets the style-1 hip and leg curves.
                gActiveCAD.SetLayer(-1, lUBack)
                gActiveCAD.SetColor(-1, colUBack)
                dpP1.X = BWaistPt.X - 0.25 : dpP1.Y = BWaistPt.Y
                dpP2.X = -(gdBodyWidth - BHip / 2) : dpP2.Y = -(Crotch / 5)
                AddArcBP(BWaistPt, dpP1, dpP2)
                LegLength = LENGTHOFARC(BWaistPt, dpP1, dpP2)
                dpP0.X = -gdBodyWidth : dpP0.Y = -(Crotch / 3)
                dpP1.X = -(gdBodyWidth - 0.25) : dpP1.Y = -(Crotch / 3)
                dpP2.X = -(gdBodyWidth - BHip / 2) : dpP2.Y = -(Crotch / 5)
                AddArcBP(dpP0, dpP1, dpP2) 'End Curve on Crotch Seam
                gdBWaistLength = LegLength + LENGTHOFARC(dpP0, dpP1, dpP2)
                'Lining
                gActiveCAD.SetLayer(-1, 105)
                gActiveCAD.SetColor(-1, colUSBack)
                dpP1.X = BWaistPt.X - 0.25 : dpP1.Y = BWaistPt.Y
                dpP2.X = -(gdBodyWidth - BHip / 2) : dpP2.Y = -(Crotch / 5)
                AddArcBP(BWaistPt, dpP1, dpP2)
                dpP0.X = -gdBodyWidth : dpP0.Y = -(Crotch / 3)
                dpP1.X = -(gdBodyWidth - 0.25) : dpP1.Y = -(Crotch / 3)
                dpP2.X = -(gdBodyWidth - BHip / 2) : dpP2.Y = -(Crotch / 5)
                AddArcBP(dpP0, dpP1, dpP2) 'End Curve on Crotch Seam
                dpP1.X = -(gdBodyWidth - BHip) : dpP1.Y = -(nHipDepth - 0.5)
                dpP2.X = -(gdBodyWidth - BHip) : dpP2.Y = -(nHipDepth - 0.125)
                AddArcBP(BWaistPt, dpP1, dpP2)
                dpP0.X = -(gdBodyWidth - BHip) : dpP0.Y = -(nHipDepth - 0.125)
                dpP1.X = -(gdBodyWidth - (BHip - 2)) : dpP1.Y = -(nHipDepth + 2)
                dpP2.X = -(gdBodyWidth - (BHip - 2.75)) : dpP2.Y = -(nHipDepth + 2.75)
                AddArcBP(dpP0, dpP1, dpP2)
                LegLength = LENGTHOFARC(dpP0, dpP1, dpP2)
                dpP0.X = -(gdBodyWidth - (BHip - 2.75)) : dpP0.Y = -(nHipDepth + 2.75)
                ' The lining's lower leg stops 0.25 in and 0.25 up from the crotch point, and the
                ' closing line spans that gap. gdBLegLength adds a flat 0.25 for it.
                dpP1.X = -(gdBodyWidth - BInseam - 0.5) : dpP1.Y = -(Crotch - 0.5)
                dpP2.X = -(gdBodyWidth - BInseam - 0.25) : dpP2.Y = -(Crotch - 0.25)
                AddArcBP(dpP0, dpP1, dpP2)
                TempLegLength = LENGTHOFARC(dpP0, dpP1, dpP2)
                'Next Short line
                dpP0.X = -(gdBodyWidth - BInseam) : dpP0.Y = -Crotch
                dpP1.X = -(gdBodyWidth - BInseam - 0.25) : dpP1.Y = -(Crotch - 0.25)
                AddLineBP(dpP0, dpP1)
                gdBLegLength = LegLength + TempLegLength + 0.25

                ' gdCFLength is set to 6 before CircleSkirt runs, and layer 108 is then separated
                ' with the point (15, -10).
                gdCFLength = 6
                CircleSkirt()
                dpP0.X = 15 : dpP0.Y = -10
                SeparatePieces(108, dpP0)
        End Select
        ' For style 6 the -gdBodyWidth edge is split. The part from ReferPoint to a third of
        ' Crotch goes on lUBack. The part from there to -Crotch, plus the crotch line, goes on
        ' layer 105, which is seamed and separated with the point (-3, -5).
        Select Case udtStyle.LeotardLegStyle
            Case 6
                gActiveCAD.SetLayer(-1, lUBack)
                gActiveCAD.SetColor(-1, colUBack)
                dpP1.X = -gdBodyWidth : dpP1.Y = -(Crotch / 3)
                AddLineBP(ReferPoint, dpP1)

                gActiveCAD.SetLayer(-1, 105)
                gActiveCAD.SetColor(-1, colUSBack)
                dpP0.X = -gdBodyWidth : dpP0.Y = -(Crotch / 3)
                dpP1.X = -gdBodyWidth : dpP1.Y = -Crotch
                AddLineBP(dpP0, dpP1)
                dpP0.X = -gdBodyWidth : dpP0.Y = -Crotch
                dpP1.X = -(gdBodyWidth - BInseam) : dpP1.Y = -Crotch
                AddLineBP(dpP0, dpP1)
                If udtSetting.SeamAll > 0 Then AddSeams(105, colUSBack, True)
                dpP0.X = -3 : dpP0.Y = -5
                SeparatePieces(105, dpP0)
            Case 5  'Adding a line to complete Front pivot
                ' With BClosure 0 the edge runs 1 from ReferPoint toward the crotch and then
                ' curves to MidHip. Otherwise one straight line goes from ReferPoint to MidHip.
                ' MidHip is the value set by case 5 above.
                If udtStyle.BClosure = 0 Then
                    dpP1.X = -gdBodyWidth : dpP1.Y = -Crotch
                    Locate(ReferPoint, dpP1, 1, P0)
                    AddLineBP(ReferPoint, P0)
                    dpP1.X = MidHip.X : dpP1.Y = MidHip.Y + 0.25
                    AddArcBP(P0, dpP1, MidHip)
                Else
                    dpP1.X = -gdBodyWidth : dpP1.Y = -Crotch
                    AddLineBP(ReferPoint, MidHip)
                End If
            Case Else
                Select Case giGarmentType
                    ' For garment type 14 with BClosure 0 the edge is drawn with DrawCB and runs
                    ' SeamAll past the crotch. Every other combination draws a plain line from
                    ' ReferPoint to (-gdBodyWidth, -Crotch).
                    Case 14
                        If udtStyle.BClosure = 0 Then
                            dpP1.X = -gdBodyWidth : dpP1.Y = -Crotch - udtSetting.SeamAll
                            DrawCB(ReferPoint, dpP1)
                        Else
                            dpP1.X = -gdBodyWidth : dpP1.Y = -Crotch
                            AddLineBP(ReferPoint, dpP1)
                        End If
                    Case Else
                        If udtStyle.BClosure = 0 Then
                            dpP2.X = -gdBodyWidth : dpP2.Y = -Crotch
                            AddLineBP(ReferPoint, dpP2)
                        Else
                            dpP1.X = -gdBodyWidth : dpP1.Y = -Crotch
                            AddLineBP(ReferPoint, dpP1)
                        End If
                End Select
                dpP0.X = -gdBodyWidth : dpP0.Y = -Crotch
                dpP1.X = -(gdBodyWidth - BInseam) : dpP1.Y = -Crotch
                AddLineBP(dpP0, dpP1)
        End Select
        'Back to Upper layers
        gActiveCAD.SetLayer(-1, lUFront)
        ' Ends on the lUFront layer even though this method draws the back.
        gActiveCAD.SetColor(-1, colUFront)
    End Sub

    ''' <summary>
    ''' Princess-seam version of the front leg cut. The leg opening is split at the vertical through
    ''' BustPt, with the side part on layer 102 and the centre part on lUFront. Styles 1 to 4 find
    ''' Int1 where that vertical meets the leg curve, and gdFLegLength sums the arcs on both sides.
    ''' Styles 5 and 6 draw nothing in the first Select.
    ''' </summary>
    Friend Sub FrontPrincessLegCut(BustPt As Point2d, dpBNotch As Point2d, FWaist As Double, FHip As Double, nHipDepth As Double, FInseam As Double, Crotch As Double)
        Select Case udtStyle.LeotardLegStyle
            Case 1  'Short - No Buttonhole
                gActiveCAD.SetLayer(-1, 102)
                gActiveCAD.SetColor(-1, colUSFront)
                dpP1.X = -FHip : dpP1.Y = -(nHipDepth - 0.5)
                dpP2.X = -FHip : dpP2.Y = -(nHipDepth - 0.125)
                AddArcBP(dpBNotch, dpP1, dpP2)
                dpP0.X = -FHip : dpP0.Y = -(nHipDepth - 0.125)
                dpP1.X = -FInseam : dpP1.Y = (-Crotch + 0.25)
                dpP2.X = -FInseam : dpP2.Y = -Crotch
                P0.X = BustPt.X : P0.Y = -(Crotch + 1)
                ' FindArcInt intersects the vertical from BustPt to 1 below the crotch with the
                ' hip-to-crotch arc, and Int1 is the intersection used afterwards.
                FindArcInt(BustPt, P0, dpP0, dpP1, dpP2, Int1, Int2, lReturnVal)
                dpP0.X = -FHip : dpP0.Y = -(nHipDepth - 0.125)
                ' The side arc's middle point lies 0.25 from the hip point toward Int1 and is
                ' raised 0.1.
                Locate(dpP0, Int1, 0.25, dpP1) : dpP1.Y = dpP1.Y + 0.1
                AddArcBP(dpP0, dpP1, Int1)
                LegLength = LENGTHOFARC(dpP0, dpP1, Int1)
                ' The two panel seams start 0.25 either side of BustPt.X at y 0 and both end at
                ' Int1, so they are 0.5 apart at the top and meet at the leg line.
                dpP0.X = BustPt.X - 0.25 : dpP0.Y = 0
                AddLineBP(dpP0, Int1)

                gActiveCAD.SetLayer(-1, lUFront)
                gActiveCAD.SetColor(-1, colUFront)
                dpP0.X = -FInseam : dpP0.Y = -Crotch
                dpP1.X = -FInseam + 0.05 : dpP1.Y = -(Crotch - 0.25)
                ' The centre part's leg arc runs from the crotch point up to Int1, and
                ' gdFLegLength adds it to the side arc.
                AddArcBP(dpP0, dpP1, Int1)
                gdFLegLength = LENGTHOFARC(dpP0, dpP1, Int1) + LegLength
                dpP0.X = BustPt.X + 0.25 : dpP0.Y = 0
                AddLineBP(dpP0, Int1)
            Case 2  'Deluxe - With Buttonhole
                gActiveCAD.SetLayer(-1, 102)
                gActiveCAD.SetColor(-1, colUSFront)
                dpP0.X = -FWaist : dpP0.Y = 0
                dpP1.X = -FHip : dpP1.Y = -(nHipDepth - 0.5)
                dpP2.X = -FHip : dpP2.Y = -(nHipDepth - 0.125)
                LegLength = LENGTHOFARC(dpP0, dpP1, dpP2)
                ' As in MaillotFrontLegCut's style 2, the cut point comes from half the reference
                ' arc. It is held in P3 because P0 is reassigned to the vertical's lower end
                ' below.
                LocatePtArc(dpP0, dpP1, dpP2, LegLength / 2, P3)
                LocatePtArc(dpP0, dpP1, dpP2, (LegLength / 2) - 0.25, P1)
                AddArcBP(dpBNotch, P1, P3)
                dpP1.X = -FInseam : dpP1.Y = (-Crotch + 0.25)
                dpP2.X = -FInseam : dpP2.Y = -Crotch
                P0.X = BustPt.X : P0.Y = -(Crotch + 1)
                ' The arc searched for Int1 runs from P3 through (-FInseam, 0.25 above the crotch)
                ' to the crotch point. The drawn side arc goes from P3 to Int1, with its middle
                ' 0.25 toward x 0.
                FindArcInt(BustPt, P0, P3, dpP1, dpP2, Int1, Int2, lReturnVal)
                dpP1.X = P3.X + 0.25 : dpP1.Y = P3.Y
                AddArcBP(P3, dpP1, Int1)
                LegLength = LENGTHOFARC(P3, dpP1, Int1)
                dpP0.X = BustPt.X - 0.25 : dpP0.Y = 0
                AddLineBP(dpP0, Int1)

                gActiveCAD.SetLayer(-1, lUFront)
                gActiveCAD.SetColor(-1, colUFront)
                dpP0.X = -FInseam : dpP0.Y = -Crotch
                dpP1.X = -FInseam : dpP1.Y = -(Crotch - 0.25)
                AddArcBP(dpP0, dpP1, Int1)
                gdFLegLength = LENGTHOFARC(dpP0, dpP1, Int1) + LegLength
                dpP0.X = BustPt.X + 0.25 : dpP0.Y = 0
                AddLineBP(dpP0, Int1)
            Case 3  'Short - With Buttonhole
                gActiveCAD.SetLayer(-1, 102)
                gActiveCAD.SetColor(-1, colUSFront)
                dpP1.X = -FHip : dpP1.Y = -(nHipDepth - 0.5)
                dpP2.X = -FHip : dpP2.Y = -(nHipDepth - 0.125)
                ' Style 3 takes the quarter point of the arc from dpBNotch. Its search arc's
                ' middle point is 0.25 in from and 0.05 below P3, rather than above the crotch.
                LegLength = LENGTHOFARC(dpBNotch, dpP1, dpP2)
                LocatePtArc(dpBNotch, dpP1, dpP2, LegLength / 4, P3)
                LocatePtArc(dpBNotch, dpP1, dpP2, (LegLength / 4) - 0.25, P1)
                AddArcBP(dpBNotch, P1, P3)
                dpP1.X = P3.X + 0.25 : dpP1.Y = P3.Y - 0.05
                dpP2.X = -FInseam : dpP2.Y = -Crotch
                P0.X = BustPt.X : P0.Y = -(Crotch + 1)
                FindArcInt(BustPt, P0, P3, dpP1, dpP2, Int1, Int2, lReturnVal)
                dpP1.X = P3.X + 0.25 : dpP1.Y = P3.Y
                AddArcBP(P3, dpP1, Int1)
                LegLength = LENGTHOFARC(P3, dpP1, Int1)
                dpP0.X = BustPt.X - 0.25 : dpP0.Y = 0
                AddLineBP(dpP0, Int1)

                gActiveCAD.SetLayer(-1, lUFront)
                gActiveCAD.SetColor(-1, colUFront)
                dpP0.X = -FInseam : dpP0.Y = -Crotch
                dpP1.X = -FInseam : dpP1.Y = -(Crotch - 0.25)
                AddArcBP(dpP0, dpP1, Int1)
                gdFLegLength = LENGTHOFARC(dpP0, dpP1, Int1) + LegLength
                dpP0.X = BustPt.X + 0.25 : dpP0.Y = 0
                AddLineBP(dpP0, Int1)
            Case 4  'Deluxe - No Buttonhole
                gActiveCAD.SetLayer(-1, 102)
                gActiveCAD.SetColor(-1, colUSFront)
                dpP1.X = -FHip : dpP1.Y = -(nHipDepth - 0.5)
                dpP2.X = -FHip : dpP2.Y = -(nHipDepth - 0.125)
                ' Style 4 places P3 and P1 with the same negative Locate distances as the Maillot
                ' style 4. Its centre arc's middle point is 0.1 in from FInseam.
                Locate(dpP2, dpP1, -(gdCrotchDepth - udtSetting.HipDepth), P3)
                Locate(dpP2, dpP1, -(gdCrotchDepth - udtSetting.HipDepth - 0.25), P1)
                AddArcBP(dpBNotch, P1, P3)
                dpP1.X = -FInseam : dpP1.Y = (-Crotch + 0.25)
                dpP2.X = -FInseam : dpP2.Y = -Crotch
                P0.X = BustPt.X : P0.Y = -(Crotch + 1)
                FindArcInt(BustPt, P0, P3, dpP1, dpP2, Int1, Int2, lReturnVal)
                dpP1.X = P3.X + 0.25 : dpP1.Y = P3.Y + 0.1
                AddArcBP(P3, dpP1, Int1)
                LegLength = LENGTHOFARC(P3, dpP1, Int1)
                dpP0.X = BustPt.X - 0.25 : dpP0.Y = 0
                AddLineBP(dpP0, Int1)

                gActiveCAD.SetLayer(-1, lUFront)
                gActiveCAD.SetColor(-1, colUFront)
                dpP0.X = -FInseam : dpP0.Y = -Crotch
                dpP1.X = -(FInseam - 0.1) : dpP1.Y = -(Crotch - 0.25)
                AddArcBP(dpP0, dpP1, Int1)
                gdFLegLength = LENGTHOFARC(dpP0, dpP1, Int1) + LegLength
                dpP0.X = BustPt.X + 0.25 : dpP0.Y = 0
                AddLineBP(dpP0, Int1)
        End Select
        'Back to Upper layers
        gActiveCAD.SetLayer(-1, lUFront)
        ' The second Select starts on lUFront, and only style 6 switches to lining layer 109
        ' again.
        gActiveCAD.SetColor(-1, colUFront)
        Select Case udtStyle.LeotardLegStyle
            Case 6
                gActiveCAD.SetLayer(-1, lUFront)
                gActiveCAD.SetColor(-1, colUFront)
                ' Unlike MaillotFrontLegCut, style 6 here always uses DrawCF with mirror xdata for
                ' both parts, whatever UClosure is, and the lining line ends exactly at -Crotch.
                dpP0.X = 0 : dpP0.Y = 0
                dpP1.X = 0 : dpP1.Y = -(Crotch / 3)
                DrawCF(dpP0, dpP1)
                bReturnVal = gActiveCAD.Last(glEHandle0)
                If bReturnVal = True Then SetMirrorLineXData(glEHandle0)
                gActiveCAD.SetLayer(-1, 109)
                gActiveCAD.SetColor(-1, colLSFront)
                dpP0.X = 0 : dpP0.Y = -(Crotch / 3)
                dpP1.X = 0 : dpP1.Y = -Crotch
                DrawCF(dpP0, dpP1)
                bReturnVal = gActiveCAD.Last(glEHandle0)
                If bReturnVal = True Then SetMirrorLineXData(glEHandle0)
                dpP0.X = 0 : dpP0.Y = -Crotch
                dpP1.X = -FInseam : dpP1.Y = -Crotch
                AddLineBP(dpP0, dpP1)
                If udtSetting.SeamAll > 0 Then AddSeams(109, colLSFront, True)
                dpP0.X = 0 : dpP0.Y = -5
                SeparatePieces(109, dpP0)
            Case 5
                ' MidHip is not set in this method. It holds whatever the module-level value last
                ' was, for example from MaillotFrontLegCut's style 5.
                dpP0.X = 0 : dpP0.Y = 0
                AddLineBP(dpP0, MidHip)
            Case Else
                Select Case giGarmentType
                    Case 12
                        Select Case udtStyleText.UStyle
                            Case "Plunge"
                                dpP0.X = 0 : dpP0.Y = 0
                                dpP1.X = 0 : dpP1.Y = -Crotch
                                AddLineBP(dpP0, dpP1)
                            Case "Cut Out"
                                dpP0.X = 0 : dpP0.Y = -2
                                dpP1.X = 0 : dpP1.Y = -Crotch
                                AddLineBP(dpP0, dpP1)
                            Case Else
                                dpP0.X = 0 : dpP0.Y = 0
                                dpP1.X = 0 : dpP1.Y = -Crotch
                                DrawCF(dpP0, dpP1)
                                bReturnVal = gActiveCAD.Last(glEHandle0)
                                If bReturnVal = True Then SetMirrorLineXData(glEHandle0)
                        End Select
                    Case Else
                        ' Only UClosure 3 and 0 draw an x 0 line. Any other value leaves just the
                        ' crotch line below.
                        Select Case udtStyle.UClosure
                            Case 3  'None
                                dpP0.X = 0 : dpP0.Y = 0
                                dpP1.X = 0 : dpP1.Y = -Crotch
                                AddLineBP(dpP0, dpP1)
                            Case 0
                                dpP0.X = 0 : dpP0.Y = 0
                                dpP1.X = 0 : dpP1.Y = -Crotch
                                DrawCF(dpP0, dpP1)
                                bReturnVal = gActiveCAD.Last(glEHandle0)
                                If bReturnVal = True Then SetMirrorLineXData(glEHandle0)
                        End Select
                End Select
                dpP0.X = 0 : dpP0.Y = -Crotch
                dpP1.X = -FInseam : dpP1.Y = -Crotch
                AddLineBP(dpP0, dpP1)
        End Select
    End Sub

    ''' <summary>
    ''' Princess-seam version of the back leg cut for styles 1 to 4, with the side part on layer 105
    ''' and the centre part on lUBack. The two parts are split where the vertical through BustPt
    ''' meets the leg line, at Int1. gdBLegLength adds the side part's straight line to both arcs.
    ''' The method ends on lUBack, and ReferPoint is always 0.5 in from -gdBodyWidth.
    ''' </summary>
    Friend Sub BackPrincessLegCut(BustPt As Point2d, dpBNotch As Point2d, BWaist As Double, BHip As Double, nHipDepth As Double, BInseam As Double, Crotch As Double)
        Dim ReferPoint As Point2d, BodyWidthFixed As Double = 0.5
        Select Case udtStyle.LeotardLegStyle
            Case 1  'Short - No Buttonhole
                gActiveCAD.SetLayer(-1, 105)
                gActiveCAD.SetColor(-1, colUSBack)
                ' Unlike MaillotBackLegCut's style 1, the hip point here sits 0.125 below
                ' nHipDepth and the arc's middle 0.25 above it.
                dpP1.X = -(gdBodyWidth - BHip) : dpP1.Y = -(nHipDepth - 0.25)
                dpP2.X = -(gdBodyWidth - BHip) : dpP2.Y = -(nHipDepth + 0.125)
                AddArcBP(dpBNotch, dpP1, dpP2)
                dpP0.X = -(gdBodyWidth - BHip) : dpP0.Y = -(nHipDepth + 0.125)
                dpP1.X = -(gdBodyWidth - (BHip - 2)) : dpP1.Y = -(nHipDepth + 2)
                dpP2.X = -(gdBodyWidth - (BHip - 2.75)) : dpP2.Y = -(nHipDepth + 2.75)
                AddArcBP(dpP0, dpP1, dpP2)
                TempLegLength = LENGTHOFARC(dpP0, dpP1, dpP2)
                gActiveCAD.SetLayer(-1, lUBack)
                gActiveCAD.SetColor(-1, colUBack)
                dpP0.X = -(gdBodyWidth - (BHip - 2.75)) : dpP0.Y = -(nHipDepth + 2.75)
                dpP1.X = -(gdBodyWidth - BInseam - 0.25) : dpP1.Y = -(Crotch - 0.5)
                dpP2.X = -(gdBodyWidth - BInseam) : dpP2.Y = -(Crotch - 0.25)
                LegLength = LENGTHOFARC(dpP0, dpP1, dpP2)
                ' P0 is the half-length point of the lower leg arc, and it fixes the direction of
                ' the line used to find Int1.
                LocatePtArc(dpP0, dpP1, dpP2, LegLength / 2, P0)
                If P0.X > dpP0.X Then
                    'Since the Point is not behind the other one (toward the waist) get the other point
                    LocatePtArc(dpP0, dpP1, dpP2, -(LegLength / 2), P0)
                End If
                dpP1.X = BustPt.X : dpP1.Y = BustPt.Y - 1
                ' Int1 is where the line from the turn point through P0 crosses the vertical from
                ' BustPt to 1 below it.
                FindInt(dpP0, P0, BustPt, dpP1, Int1)
                dpP0.X = -(gdBodyWidth - BInseam) : dpP0.Y = -Crotch
                dpP1.X = -(gdBodyWidth - BInseam - 0.25) : dpP1.Y = -(Crotch - 0.5)
                ' The centre part's arc from the crotch point to Int1 has its middle 0.25 in and
                ' 0.5 up, and its length replaces LegLength.
                AddArcBP(dpP0, dpP1, Int1)
                LegLength = LENGTHOFARC(dpP0, dpP1, Int1)
                dpP0.X = BustPt.X - 0.25 : dpP0.Y = 0
                AddLineBP(dpP0, Int1)

                gActiveCAD.SetLayer(-1, 105)
                gActiveCAD.SetColor(-1, colUSBack)
                dpP0.X = -(gdBodyWidth - (BHip - 2.5)) : dpP0.Y = -(nHipDepth + 3)
                dpP0.X = -(gdBodyWidth - (BHip - 2.75)) : dpP0.Y = -(nHipDepth + 2.75)
                ' The side part closes with a straight line from the turn point to Int1. Its
                ' length joins TempLegLength and LegLength in gdBLegLength.
                AddLineBP(dpP0, Int1)
                gdBLegLength = LINELENGTH(dpP0, Int1) + TempLegLength + LegLength
                dpP0.X = BustPt.X + 0.25 : dpP0.Y = 0
                AddLineBP(dpP0, Int1)

            Case 2  'Deluxe - With Back Notch
                gActiveCAD.SetLayer(-1, 105)
                gActiveCAD.SetColor(-1, colUSBack)
                dpP0.X = -(gdBodyWidth - BWaist) : dpP0.Y = 0
                dpP1.X = -(gdBodyWidth - BHip) : dpP1.Y = -(nHipDepth - 0.5)
                dpP2.X = -(gdBodyWidth - BHip) : dpP2.Y = -(nHipDepth - 0.125)
                LegLength = LENGTHOFARC(dpP0, dpP1, dpP2)
                LocatePtArc(dpP0, dpP1, dpP2, LegLength / 2, P0)
                LocatePtArc(dpP0, dpP1, dpP2, (LegLength / 2) - 0.25, P1)
                AddArcBP(dpBNotch, P1, P0)
                'Creating Angle Curve
                dpP0.X = -(gdBodyWidth - BInseam) : dpP0.Y = -Crotch
                ' As in MaillotBackLegCut, P1 is overwritten by the midpoint of the crotch point
                ' and P0, and the side part gets the angle curve from there to P0.
                LocateMid(dpP0, P0, P1)
                dpP1.X = P0.X - 0.25 : dpP1.Y = P0.Y - 0.25
                AddArcBP(P1, dpP1, P0)
                LegLength = LENGTHOFARC(P1, dpP1, P0)
                'Ending with Inseam Curve
                gActiveCAD.SetLayer(-1, lUBack)
                gActiveCAD.SetColor(-1, colUBack)
                dpP1.X = -(gdBodyWidth - (BInseam + 0.125)) : dpP1.Y = (-Crotch + 0.25)
                dpP2.X = -(gdBodyWidth - BInseam) : dpP2.Y = -Crotch
                dpP1.X = BustPt.X : dpP1.Y = BustPt.Y - 1
                ' Int1 comes from the line from the crotch point through the new P1 meeting the
                ' BustPt vertical, then is raised 0.25. dpP1 and dpP2 are reset afterwards because
                ' the search reused dpP1.
                FindInt(dpP2, P1, BustPt, dpP1, Int1)
                Int1.Y = Int1.Y + 0.25
                dpP1.X = -(gdBodyWidth - (BInseam + 0.125)) : dpP1.Y = (-Crotch + 0.25)
                dpP2.X = -(gdBodyWidth - BInseam) : dpP2.Y = -Crotch
                AddArcBP(dpP2, dpP1, Int1)
                TempLegLength = LENGTHOFARC(dpP2, dpP1, Int1)
                'Back Short
                dpP0.X = BustPt.X - 0.25 : dpP0.Y = 0
                AddLineBP(dpP0, Int1)

                gActiveCAD.SetLayer(-1, 105)
                gActiveCAD.SetColor(-1, colUSBack)
                dpP0.X = -(gdBodyWidth - (BHip - 2.5)) : dpP0.Y = -(nHipDepth + 3)
                ' The side part closes with a straight line from P1 to Int1, and gdBLegLength adds
                ' it to the angle curve and the inseam arc.
                AddLineBP(P1, Int1)
                gdBLegLength = LINELENGTH(P1, Int1) + TempLegLength + LegLength
                dpP0.X = BustPt.X + 0.25 : dpP0.Y = 0
                AddLineBP(dpP0, Int1)

            Case 3  'Short - With Back Notch
                gActiveCAD.SetLayer(-1, 105)
                gActiveCAD.SetColor(-1, colUSBack)
                dpP0.X = -(gdBodyWidth - BWaist) : dpP0.Y = 0
                dpP1.X = -(gdBodyWidth - BHip) : dpP1.Y = -(nHipDepth - 0.5)
                dpP2.X = -(gdBodyWidth - BHip) : dpP2.Y = -(nHipDepth - 0.125)
                LegLength = LENGTHOFARC(dpP0, dpP1, dpP2)
                ' Style 3 differs from style 2 only in taking the quarter point of the reference
                ' arc: length 8 gives P0 at 2 and P1 at 1.75.
                LocatePtArc(dpP0, dpP1, dpP2, LegLength / 4, P0)
                LocatePtArc(dpP0, dpP1, dpP2, (LegLength / 4) - 0.25, P1)
                AddArcBP(dpBNotch, P1, P0)
                'Creating Angle Curve
                dpP0.X = -(gdBodyWidth - BInseam) : dpP0.Y = -Crotch
                LocateMid(dpP0, P0, P1)
                dpP1.X = P0.X - 0.25 : dpP1.Y = P0.Y - 0.25
                AddArcBP(P1, dpP1, P0)
                LegLength = LENGTHOFARC(P1, dpP1, P0)
                'Ending with Inseam Curve
                gActiveCAD.SetLayer(-1, lUBack)
                gActiveCAD.SetColor(-1, colUBack)
                dpP1.X = -(gdBodyWidth - (BInseam + 0.125)) : dpP1.Y = (-Crotch + 0.25)
                dpP2.X = -(gdBodyWidth - BInseam) : dpP2.Y = -Crotch
                dpP1.X = BustPt.X : dpP1.Y = BustPt.Y - 1
                FindInt(dpP2, P1, BustPt, dpP1, Int1)
                Int1.Y = Int1.Y + 0.25
                dpP1.X = -(gdBodyWidth - (BInseam + 0.125)) : dpP1.Y = (-Crotch + 0.25)
                dpP2.X = -(gdBodyWidth - BInseam) : dpP2.Y = -Crotch
                AddArcBP(dpP2, dpP1, Int1)
                TempLegLength = LENGTHOFARC(dpP2, dpP1, Int1)

                dpP0.X = BustPt.X - 0.25 : dpP0.Y = 0
                AddLineBP(dpP0, Int1)

                gActiveCAD.SetLayer(-1, 105)
                gActiveCAD.SetColor(-1, colUSBack)
                dpP0.X = -(gdBodyWidth - (BHip - 2.5)) : dpP0.Y = -(nHipDepth + 3)
                AddLineBP(P1, Int1)
                gdBLegLength = LINELENGTH(P1, Int1) + TempLegLength + LegLength
                dpP0.X = BustPt.X + 0.25 : dpP0.Y = 0
                AddLineBP(dpP0, Int1)
            Case 4  'Deluxe - With Back Notch
                gActiveCAD.SetLayer(-1, 105)
                gActiveCAD.SetColor(-1, colUSBack)
                dpP0.X = -(gdBodyWidth - BWaist) : dpP0.Y = 0
                dpP1.X = -(gdBodyWidth - BHip) : dpP1.Y = -(nHipDepth - 0.5)
                dpP2.X = -(gdBodyWidth - BHip) : dpP2.Y = -(nHipDepth - 0.125)
                ' Style 4 places P0 and P1 with the negative Locate distances of the other style-4
                ' cuts, and the rest follows style 2.
                Locate(dpP2, dpP1, -(gdCrotchDepth - udtSetting.HipDepth), P0)
                Locate(dpP2, dpP1, -(gdCrotchDepth - udtSetting.HipDepth - 0.25), P1)
                AddArcBP(dpBNotch, P1, P0)
                'Creating Angle Curve
                dpP0.X = -(gdBodyWidth - BInseam) : dpP0.Y = -Crotch
                LocateMid(dpP0, P0, P1)
                dpP1.X = P0.X - 0.25 : dpP1.Y = P0.Y - 0.25
                AddArcBP(P1, dpP1, P0)
                LegLength = LENGTHOFARC(P1, dpP1, P0)
                'Ending with Inseam Curve
                gActiveCAD.SetLayer(-1, lUBack)
                gActiveCAD.SetColor(-1, colUBack)
                dpP1.X = -(gdBodyWidth - (BInseam + 0.125)) : dpP1.Y = (-Crotch + 0.25)
                dpP2.X = -(gdBodyWidth - BInseam) : dpP2.Y = -Crotch
                dpP1.X = BustPt.X : dpP1.Y = BustPt.Y - 1
                FindInt(dpP2, P1, BustPt, dpP1, Int1)
                Int1.Y = Int1.Y + 0.25
                dpP1.X = -(gdBodyWidth - (BInseam + 0.125)) : dpP1.Y = (-Crotch + 0.25)
                dpP2.X = -(gdBodyWidth - BInseam) : dpP2.Y = -Crotch
                AddArcBP(dpP2, dpP1, Int1)
                TempLegLength = LENGTHOFARC(dpP2, dpP1, Int1)

                dpP0.X = BustPt.X - 0.25 : dpP0.Y = 0
                AddLineBP(dpP0, Int1)

                gActiveCAD.SetLayer(-1, 105)
                gActiveCAD.SetColor(-1, colUSBack)
                dpP0.X = -(gdBodyWidth - (BHip - 2.5)) : dpP0.Y = -(nHipDepth + 3)
                AddLineBP(P1, Int1)
                gdBLegLength = LINELENGTH(P1, Int1) + TempLegLength + LegLength
                dpP0.X = BustPt.X + 0.25 : dpP0.Y = 0
                AddLineBP(dpP0, Int1)
        End Select
        'Back to Upper Layers
        gActiveCAD.SetLayer(-1, lUBack)
        ' After the style branch, the back edge and crotch are drawn on lUBack for every style,
        ' including 5 and 6, which the first Select skips.
        gActiveCAD.SetColor(-1, colUBack)
        ReferPoint.X = -(gdBodyWidth - BodyWidthFixed)
        ReferPoint.Y = 0
        ' With BClosure 0 the edge runs 1 from ReferPoint toward the crotch point, then arcs down
        ' to it through a point 0.25 above. Otherwise it is one straight line.
        If udtStyle.BClosure = 0 Then
            dpP1.X = -gdBodyWidth : dpP1.Y = -Crotch
            Locate(ReferPoint, dpP1, 1, P0)
            AddLineBP(ReferPoint, P0)
            dpP1.X = -gdBodyWidth : dpP1.Y = -(Crotch - 0.25)
            dpP2.X = -gdBodyWidth : dpP2.Y = -Crotch
            AddArcBP(P0, dpP1, dpP2)
        Else
            dpP1.X = -gdBodyWidth : dpP1.Y = -Crotch
            AddLineBP(ReferPoint, dpP1)
        End If
        dpP0.X = -gdBodyWidth : dpP0.Y = -Crotch
        dpP1.X = -(gdBodyWidth - BInseam) : dpP1.Y = -Crotch
        ' The crotch line from -gdBodyWidth to the inseam closes the piece, and the layer stays
        ' lUBack on return.
        AddLineBP(dpP0, dpP1)
    End Sub

End Module
