' Drafts the lower part of a shirt sleeve pattern into the active CAD drawing: underarm seams, hem
' allowance, wrist hem, cuff and placket markings, optional side plackets and a separate
' detachable short-sleeve piece. DrawSleeveUnderarmPlacket is the entry point. It gets the wrist
' points from GetWristPts and relies on the underarm points BUArmPt and FUArmPt already being set.
' It branches on hem shape, detachability, cuff and placket style, and calls AddSleeveHem and
' DrawShirtSleeveHem. Those two helpers read the same shared wrist and underarm points, udtSetting
' and udtStyleText, and reuse the shared dpP0–dpP2 points, so each call overwrites what the last
' one left. The entry point also stores the finished wrist width, bicep width and overarm length
' in globals for later steps.
Partial Module modSleeves

    ''' <summary>
    ''' Draws the sleeve below the underarm for the current style. XOffset only feeds GetWristPts,
    ''' and SlvLength is used only to derive the overarm length at the end.
    ''' </summary>
    Friend Sub DrawSleeveUnderarmPlacket(SlvLength As Double, XOffset As Double)
        Dim dpUPlItFront As modStructures.Point2d
        Dim dpUPlItBack As modStructures.Point2d
        Dim dHemWidth As Double = 1.5
        ' Throat lengths of the placket extensions: the front uses two button widths and the back
        ' one, each plus 0.375 and the seam allowance. With ButtonWidth 0.5 and SeamAll 0.625 the
        ' front is 1 + 0.375 + 0.625 = 2.0 and the back 1.5.
        Dim dFrtThroatLen As Double = (udtSetting.ButtonWidth * 2) + 0.375 + udtSetting.SeamAll
        Dim dBacThroatLen As Double = udtSetting.ButtonWidth + 0.375 + udtSetting.SeamAll
        Try

            ' A zero pleat width is replaced by 1 in the shared settings, so the pleat marks in
            ' DrawShirtSleeveHem never collapse onto each other. The change stays in udtSetting
            ' after this call.
            If udtSetting.SleevePleatWidth = 0 Then udtSetting.SleevePleatWidth = 1
            ' Fills BWristPt and FWristPt. Everything below is placed relative to these and to the
            ' underarm points.
            GetWristPts(XOffset, BWristPt, FWristPt, dHalfWrist)

            ' Locate is given SleeveShortLen from each underarm point toward its wrist point,
            ' giving the short-sleeve cut points on the back and front seams.
            Call Locate(BUArmPt, BWristPt, udtDefault.SleeveShortLen, dpUPlItBack)
            Call Locate(FUArmPt, FWristPt, udtDefault.SleeveShortLen, dpUPlItFront)
            ' The front cut point takes the back point's Y so the cut line is horizontal even when
            ' the two seams slope differently.
            dpUPlItFront.Y = dpUPlItBack.Y
            ' Straight, Curved and Pleated hems share one path, split by detachability, and
            ' Gathered has its own. For any other hem shape no seams or hem are drawn, but the
            ' measurements and the non-detachable side placket below still run.
            Select Case udtStyleText.SleeveHemShape
                Case "Straight", "Curved", "Pleated"
                    If udtStyle.SleeveDetachable Then
                        'detachable short sleeve
                        'underarm seams
                        If udtStyleText.UStyle = "Side Placket" Then
                            Call DrawMarkings(BUarmPt, dpUplItBack)
                            Call DrawMarkings(FUarmPt, dpUplItFront)
                            Call AddLineBP(dpUPlItFront, dpUPlItBack)
                        Else
                            Call AddLineBP(BUarmPt, dpUPlItBack)
                            Call AddLineBP(FUarmPt, dpUPlItFront)
                            Call DrawHemline(dpUPlItFront, dpUPlItBack)
                        End If

                        'sleeve hem
                        If udtStyleText.UStyle <> "Side Placket" Then
                            ' Hem allowance of a fixed 1.5 below the short-sleeve cut.
                            ' Side-placket sleeves get none.
                            Call AddSleeveHem(dpUPlItFront, dpUPlItBack, dHemWidth)
                        End If

                        'underarm placket
                        If udtStyleText.UStyle = "Side Placket" Then
                            ' Each extension is built the same way. Locate finds a point the
                            ' throat length along the seam from each end, and LinePt turns it by
                            ' gdRAngle about that end. The sign flips because the two ends are
                            ' swapped. Three lines close the shape, then a marking joins the
                            ' midpoints of its two short sides.
                            Call Locate(FUArmPt, dpUPlItFront, dFrtThroatLen, P0)
                            Call Locate(dpUPlItFront, FUarmPt, dFrtThroatLen, P1)
                            Call LinePt(FUarmPt, P0, dFrtThroatLen, gdRAngle, P0)
                            Call LinePt(dpUPlItFront, P1, dFrtThroatLen, -gdRAngle, P1)
                            Call AddLineBP(P0, P1)
                            Call AddLineBP(FUarmPt, P0)
                            Call AddLineBP(dpUPlItFront, P1)
                            Call LocateMid(FUarmPt, P0, P0)
                            Call LocateMid(dpUPlItFront, P1, P1)
                            Call DrawMarkings(P0, P1)

                            ' The back extension repeats the front steps with the back throat
                            ' length and the opposite angle signs.
                            Call Locate(BUArmPt, dpUPlItBack, dBacThroatLen, P0)
                            Call Locate(dpUPlItBack, BUArmPt, dBacThroatLen, P1)
                            Call LinePt(BUArmPt, P0, dBacThroatLen, -gdRAngle, P0)
                            Call LinePt(dpUPlItBack, P1, dBacThroatLen, gdRAngle, P1)
                            Call AddLineBP(P0, P1)
                            Call AddLineBP(BUArmPt, P0)
                            Call AddLineBP(dpUPlItBack, P1)
                            Call LocateMid(BUArmPt, P0, P0)
                            Call LocateMid(dpUPlItBack, P1, P1)
                            Call DrawMarkings(P0, P1)
                        End If

                        ' The lower detachable piece, from the cut line to the wrist, goes on its
                        ' own layer and colour so it can be told apart from the upper sleeve.
                        gActiveCAD.SetLayer(-1, 126)
                        gActiveCAD.SetColor(-1, colSleeveShort)
                        ' Same seam rule as above, now for the stretch between the cut line and
                        ' the wrist.
                        If udtStyleText.UStyle = "Side Placket" Then
                            Call DrawMarkings(BWristPt, dpUPlItBack)
                            Call DrawMarkings(FWristPt, dpUPlItFront)
                            Call AddLineBP(dpUPlItFront, dpUPlItBack)
                        Else
                            Call AddLineBP(BWristPt, dpUPlItBack)
                            Call AddLineBP(FWristPt, dpUPlItFront)
                        End If
                        Call AddLineBP(dpUPlItFront, dpUPlItBack)

                        ' Curved and Pleated hems get their curved hem and markings here whatever
                        ' the cuff. Straight hems are handled by the cuff test below.
                        Select Case udtStyleText.SleeveHemShape
                            Case "Curved", "Pleated"
                                Call DrawShirtSleeveHem()
                            Case Else
                        End Select

                        ' Without a cuff, a straight non-placket hem gets a hemline plus markings,
                        ' while a side-placket sleeve gets only a straight wrist line. With a
                        ' cuff, the wrist line is drawn for straight or side-placket sleeves, and
                        ' DrawShirtSleeveHem is called for the cuff placket markings.
                        If udtStyle.SleeveCuff = 0 Then
                            If udtStyleText.SleeveHemShape = "Straight" And udtStyleText.UStyle <> "Side Placket" Then
                                Call DrawHemline(BWristPt, FWristPt)
                                Call DrawShirtSleeveHem()
                            ElseIf udtStyleText.UStyle = "Side Placket" Then
                                Call AddLineBP(BWristPt, FWristPt)
                            End If
                        Else
                            If udtStyleText.SleeveHemShape = "Straight" Or udtStyleText.UStyle = "Side Placket" Then Call AddLineBP(BWristPt, FWristPt)
                            Call DrawShirtSleeveHem()
                        End If

                        ' Wrist hem allowance using the configured hem width, only for straight
                        ' hems without a side placket.
                        If udtStyleText.SleeveHemShape = "Straight" And udtStyleText.UStyle <> "Side Placket" Then
                            Call AddSleeveHem(FWristPt, BWristPt, udtSetting.SleeveHemWidth)
                        End If
                        ' The finished wrist of the detachable piece is the straight distance
                        ' between the wrist points.
                        gdFinWrist = LINELENGTH(BWristPt, FWristPt)

                        ' The grainline runs at X = 0 from 1 past the cut line to 1 short of the
                        ' wrist, so it stays inside the lower piece whatever its length.
                        dpP0.X = 0
                        dpP0.Y = dpUPlItBack.Y - 1
                        dpP1.X = 0
                        dpP1.Y = BWristPt.Y + 1
                        Call DrawGrainline(dpP0, dpP1)

                        'detachable underarm placket
                        If udtStyleText.UStyle = "Side Placket" Then

                            Call Locate(dpUPlItFront, FWristPt, dFrtThroatLen, P0)
                            Call Locate(FWristPt, dpUPlItFront, dFrtThroatLen, P1)
                            Call LinePt(dpUPlItFront, P0, dFrtThroatLen, gdRAngle, P0)
                            Call LinePt(FWristPt, P1, dFrtThroatLen, -gdRAngle, P1)
                            Call AddLineBP(P0, P1)
                            Call AddLineBP(dpUPlItFront, P0)
                            Call AddLineBP(FWristPt, P1)
                            Call LocateMid(dpUPlItFront, P0, P0)
                            Call LocateMid(FWristPt, P1, P1)
                            Call DrawMarkings(P0, P1)

                            Call Locate(dpUPlItBack, BWristPt, dBacThroatLen, P0)
                            Call Locate(BWristPt, dpUPlItBack, dBacThroatLen, P1)
                            Call LinePt(dpUPlItBack, P0, dBacThroatLen, -gdRAngle, P0)
                            Call LinePt(BWristPt, P1, dBacThroatLen, gdRAngle, P1)
                            Call AddLineBP(P0, P1)
                            Call AddLineBP(dpUPlItBack, P0)
                            Call AddLineBP(BWristPt, P1)
                            Call LocateMid(dpUPlItBack, P0, P0)
                            Call LocateMid(BWristPt, P1, P1)
                            Call DrawMarkings(P0, P1)
                        End If
                        ' Layer 119 and colSleeve are set again so drawing after this point is not
                        ' left on the short-sleeve layer.
                        gActiveCAD.SetLayer(-1, 119)
                        gActiveCAD.SetColor(-1, colSleeve)
                    Else
                        ''REALLY LONG SLEEVE
                        ' underarm seams
                        If udtStyleText.UStyle = "Side Placket" Then
                            Call DrawMarkings(BUarmPt, BWristPt)
                            Call DrawMarkings(FUarmPt, FWristPt)
                        Else
                            Call AddLineBP(BUarmPt, BWristPt)
                            Call AddLineBP(FUarmPt, FWristPt)
                        End If
                        ' The finished wrist is the straight wrist width.
                        gdFinWrist = LINELENGTH(BWristPt, FWristPt)

                        ' Without a cuff, a straight hem gets a hemline and markings. A
                        ' side-placket sleeve gets curved-hem markings for Curved or Pleated, or a
                        ' plain wrist line otherwise.
                        If udtStyle.SleeveCuff = 0 Then
                            If udtStyleText.SleeveHemShape = "Straight" And udtStyleText.UStyle <> "Side Placket" Then
                                Call DrawHemline(BWristPt, FWristPt)
                                Call DrawShirtSleeveHem()
                            ElseIf udtStyleText.UStyle = "Side Placket" Then
                                Select Case udtStyleText.SleeveHemShape
                                    Case "Curved", "Pleated"
                                        Call DrawShirtSleeveHem()
                                    Case Else
                                        Call AddLineBP(BWristPt, FWristPt)
                                End Select
                            End If

                            ' Wrist hem allowance is added only when giGarmentType is not 1, the
                            ' hem is straight without a side placket, and a positive seam
                            ' allowance is set.
                            If giGarmentType <> 1 Then
                                If udtStyleText.SleeveHemShape = "Straight" And udtStyleText.UStyle <> "Side Placket" Then
                                    If udtSetting.SeamAll > 0 Then
                                        Call AddSleeveHem(FWristPt, BWristPt, udtSetting.SleeveHemWidth)
                                    End If
                                End If
                            End If
                        Else
                            ' With a cuff, only straight or side-placket sleeves draw anything at
                            ' the wrist: the curved hem for Curved or Pleated, or a straight wrist
                            ' line otherwise.
                            If udtStyleText.SleeveHemShape = "Straight" Or udtStyleText.UStyle = "Side Placket" Then
                                Select Case udtStyleText.SleeveHemShape
                                    Case "Curved", "Pleated"
                                        Call DrawShirtSleeveHem()
                                    Case Else
                                        Call AddLineBP(BWristPt, FWristPt)
                                End Select
                            End If
                        End If
                    End If

                ' Gathered hem: the seams run to the wrist and the hem is an arc through the wrist
                ' midpoint dropped by 0.5. The finished wrist is that arc's length, not the
                ' straight width. DrawShirtSleeveHem rebuilds the same 0.5 arc, so the two values
                ' must change together.
                Case "Gathered"
                    'short sleeve
                    'underarm seams
                    If udtStyleText.UStyle = "Side Placket" Then
                        Call DrawMarkings(BUarmPt, BWristPt)
                        Call DrawMarkings(FUarmPt, FWristPt)
                    Else
                        Call AddLineBP(BUarmPt, BWristPt)
                        Call AddLineBP(FUarmPt, FWristPt)
                    End If

                    'hem
                    Call LocateMid(BWristPt, FWristPt, P0)
                    P0.Y = P0.Y - 0.5
                    Call AddArcBP(BWristPt, P0, FWristPt)
                    gdFinWrist = LENGTHOFARC(BWristPt, P0, FWristPt)
                    Call DrawShirtSleeveHem()

            End Select

            ' Stored for later steps: the bicep width is the distance between the underarm points,
            ' and the overarm length is SlvLength minus the back wrist Y. For example, SlvLength
            ' 25 with BWristPt.Y 1 gives 24.
            gdBicepWidth = LINELENGTH(BUArmPt, FUArmPt)

            gdSleeveOverarmLength = SlvLength - BWristPt.Y

            ' A non-detachable side placket runs along the whole seam from underarm to wrist,
            ' built like the extensions above.
            If udtStyleText.UStyle = "Side Placket" And udtStyle.SleeveDetachable = False Then
                Locate(FUarmPt, FWristPt, dFrtThroatLen, P0)
                Call Locate(FWristPt, FUarmPt, dFrtThroatLen, P1)
                Call LinePt(FUarmPt, P0, dFrtThroatLen, gdRAngle, P0)
                Call LinePt(FWristPt, P1, dFrtThroatLen, -gdRAngle, P1)
                Call AddLineBP(P0, P1)
                Call AddLineBP(FUarmPt, P0)
                Call AddLineBP(FWristPt, P1)
                Call LocateMid(FUarmPt, P0, P0)
                Call LocateMid(FWristPt, P1, P1)
                Call DrawMarkings(P0, P1)

                Call Locate(BUArmPt, BWristPt, dBacThroatLen, P0)
                Call Locate(BWristPt, BUArmPt, dBacThroatLen, P1)
                Call LinePt(BUArmPt, P0, dBacThroatLen, -gdRAngle, P0)
                Call LinePt(BWristPt, P1, dBacThroatLen, gdRAngle, P1)
                Call AddLineBP(P0, P1)
                Call AddLineBP(BUArmPt, P0)
                Call AddLineBP(BWristPt, P1)
                Call LocateMid(BUArmPt, P0, P0)
                Call LocateMid(BWristPt, P1, P1)
                Call DrawMarkings(P0, P1)
            End If

        Catch ex As Exception
            ' Any exception ends the drawing and is passed to GeneralError together with this
            ' method's name.
            Dim sMethodName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(sMethodName, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Draws the wrist hem allowance below the given wrist points, to a depth of dSleeveHemWidth.
    ''' Its shape depends on the taper, the difference between the bicep width (underarm points) and
    ''' the wrist width passed in.
    ''' </summary>
    Friend Sub AddSleeveHem(dpFWristPt As modStructures.Point2d, dpBWristPt As modStructures.Point2d, dSleeveHemWidth As Double)
        Dim dUTopLen As Double
        Dim dUBotLen As Double

        Try
            dUTopLen = LINELENGTH(BUArmPt, FUarmPt)
            dUBotLen = LINELENGTH(dpBWristPt, dpFWristPt)
            ' No taper: both side edges drop straight down, the seam allowance outside each wrist
            ' point, and a bottom edge joins them. Only an exact equality takes this branch, so
            ' any nonzero difference goes on to the next test.
            If Math.Abs(dUTopLen - dUBotLen) = 0 Then
                dpP0.X = dpBWristPt.X - udtSetting.SeamAll
                dpP0.Y = dpBWristPt.Y
                dpP1.X = dpBWristPt.X - udtSetting.SeamAll
                dpP1.Y = dpBWristPt.Y - dSleeveHemWidth
                Call DrawHemlineSeam(dpP0, dpP1)
                dpP0.X = dpFWristPt.X + udtSetting.SeamAll
                dpP0.Y = dpFWristPt.Y
                dpP1.X = dpFWristPt.X + udtSetting.SeamAll
                dpP1.Y = dpFWristPt.Y - dSleeveHemWidth
                Call DrawHemlineSeam(dpP0, dpP1)
                dpP0.X = dpBWristPt.X - udtSetting.SeamAll
                dpP0.Y = dpBWristPt.Y - dSleeveHemWidth
                dpP1.X = dpFWristPt.X + udtSetting.SeamAll
                dpP1.Y = dpFWristPt.Y - dSleeveHemWidth
                Call DrawHemlineSeam(dpP0, dpP1)
            ElseIf Math.Abs(dUTopLen - dUBotLen) > 0 And Math.Abs(dUTopLen - dUBotLen) < 3 Then
                'cut on bias when hem is close
                dpP0.X = dpBWristPt.X - udtSetting.SeamAll
                ' Difference strictly between 0 and 3, such as a bicep of 14 against a wrist of
                ' 12: each side edge slants a further 0.25 outward by the bottom, and the bottom
                ' edge spans the widened ends.
                dpP0.Y = dpBWristPt.Y
                dpP1.X = dpBWristPt.X - 0.25 - udtSetting.SeamAll
                dpP1.Y = dpBWristPt.Y - dSleeveHemWidth
                Call DrawHemlineSeam(dpP0, dpP1)
                dpP0.X = dpFWristPt.X + udtSetting.SeamAll
                dpP0.Y = dpFWristPt.Y
                dpP1.X = dpFWristPt.X + 0.25 + udtSetting.SeamAll
                dpP1.Y = dpFWristPt.Y - dSleeveHemWidth
                Call DrawHemlineSeam(dpP0, dpP1)
                dpP0.X = dpBWristPt.X - 0.25 - udtSetting.SeamAll
                dpP0.Y = dpBWristPt.Y - dSleeveHemWidth
                dpP1.X = dpFWristPt.X + 0.25 + udtSetting.SeamAll
                dpP1.Y = dpFWristPt.Y - dSleeveHemWidth
                Call DrawHemlineSeam(dpP0, dpP1)
            Else
                'dart out upper sleeve
                Locate(BUArmPt, dpBWristPt, udtSetting.SeamAll, P0)
                ' Difference of 3 or more, such as 16 against 12: offset points one seam allowance
                ' off the back seam are found at the underarm and at the wrist.
                Call Locate(dpBWristPt, BUArmPt, udtSetting.SeamAll, P1)
                Call LinePt(BUArmPt, P0, udtSetting.SeamAll, -gdRAngle, P0)
                Call LinePt(dpBWristPt, P1, udtSetting.SeamAll, gdRAngle, P1)

                ' P2 is placed a hem width from the wrist-level offset point back toward the
                ' underarm, and the angle at P1 between the horizontal and that point is measured.
                ' LinePt then swings P2 by twice that angle, so the allowance edge follows the
                ' seam's taper instead of running straight.
                Call Locate(P1, P0, dSleeveHemWidth, P2)
                dpP1.X = P1.X - dSleeveHemWidth : dpP1.Y = P1.Y
                DartAngle = CalcAngle(P1, dpP1, P2)
                Call LinePt(P1, P2, dSleeveHemWidth, -(DartAngle * 2), P2)

                ' The front seam gets the same construction as the back, with the horizontal
                ' reference pointing the other way and opposite angle signs.
                Locate(FUarmPt, dpFWristPt, udtSetting.SeamAll, P3)
                Call Locate(dpFWristPt, FUarmPt, udtSetting.SeamAll, P4)
                Call LinePt(FUarmPt, P3, udtSetting.SeamAll, gdRAngle, P3)
                Call LinePt(dpFWristPt, P4, udtSetting.SeamAll, -gdRAngle, P4)

                Call Locate(P4, P3, dSleeveHemWidth, P5)
                dpP1.X = P4.X + dSleeveHemWidth : dpP1.Y = P4.Y
                DartAngle = CalcAngle(P4, dpP1, P5)
                Call LinePt(P4, P5, dSleeveHemWidth, -(DartAngle * 2), P5)

                Call Locate(P4, P5, dSleeveHemWidth, P5)

                ' The two side edges from the wrist-level offset points, plus the bottom edge
                ' joining their ends, make up the tapered hem allowance.
                Call DrawHemlineSeam(P4, P5)
                Call Locate(P1, P2, dSleeveHemWidth, P2)
                Call DrawHemlineSeam(P1, P2)
                Call DrawHemlineSeam(P2, P5)
            End If

        Catch ex As Exception
            Dim sMethodName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(sMethodName, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Places placket or cuff markings near the back quarter of the wrist, and for Curved and
    ''' Pleated hems draws the curved hem and the pleat marks. It reads only the shared wrist points
    ''' and style settings.
    ''' </summary>
    Friend Sub DrawShirtSleeveHem()
        Dim P41 As modStructures.Point2d
        Dim P42 As modStructures.Point2d
        Dim P43 As modStructures.Point2d
        Dim P44 As modStructures.Point2d
        Dim dHemLen As Double

        Try

            ' P41 to P44 are the marking positions. For a straight hem of 12, P41 is at 3 from the
            ' back wrist point, P43 at 2.5, and P42 and P44 at 4 and 4.5.
            Select Case udtStyleText.SleeveHemShape
                Case "Straight"
                    dHemLen = LINELENGTH(FWristPt, BWristPt)
                    Call Locate(BWristPt, FWristPt, dHemLen / 4, P41)
                    Call Locate(BWristPt, FWristPt, (dHemLen / 4) - 0.5, P43)
                    Call Locate(P41, FWristPt, 1, P42)
                    Call Locate(P41, FWristPt, 1.5, P44)
                ' Same distances, measured along the gathered arc through the wrist midpoint
                ' dropped by 0.5, matching the arc drawn for the Gathered hem.
                Case "Gathered"
                    LocateMid(BWristPt, FWristPt, P0)
                    P0.Y = P0.Y - 0.5
                    dHemLen = LENGTHOFARC(FWristPt, P0, BWristPt)
                    Call LocatePtArc(BWristPt, P0, FWristPt, dHemLen / 4, P41)
                    Call LocatePtArc(BWristPt, P0, FWristPt, (dHemLen / 4) - 0.5, P43)
                    Call LocatePtArc(P41, P0, FWristPt, 1, P42)
                    Call LocatePtArc(P41, P0, FWristPt, 1.5, P44)
                ' Curved and Pleated hems draw two arcs meeting at X = 0 at wrist height. The
                ' front arc bows up 0.25 through X = 2 and the back arc bows down 0.25 through X =
                ' -2. The markings sit 1.5, 2, 3 and 3.5 along the back arc from the back wrist
                ' point.
                Case Else
                    dpP1.X = 2 : dpP1.Y = FWristPt.Y + 0.25
                    dpP2.X = 0 : dpP2.Y = FWristPt.Y
                    Call AddArcBP(FWristPt, dpP1, dpP2)
                    dHemLen = LENGTHOFARC(FWristPt, dpP1, dpP2)
                    dpP1.X = -2 : dpP1.Y = FWristPt.Y - 0.25
                    dpP2.X = 0 : dpP2.Y = FWristPt.Y
                    Call AddArcBP(BWristPt, dpP1, dpP2)
                    Call LENGTHOFARC(BWristPt, dpP1, dpP2)
                    dpP0.X = BWristPt.X : dpP0.Y = BWristPt.Y
                    Call LocatePtArc(BWristPt, dpP1, dpP2, 2, P41)
                    Call LocatePtArc(BWristPt, dpP1, dpP2, 3, P42)
                    Call LocatePtArc(BWristPt, dpP1, dpP2, 1.5, P43)
                    Call LocatePtArc(BWristPt, dpP1, dpP2, 3.5, P44)
            End Select

            ' Placket style decides which markings are drawn at P41.
            Select Case udtStyleText.SleevePlacket
                Case "Tailored"
                    Dim dLen As Double = 4.5
                    ' Tailored: a vertical slash line at P41's X from below the seam allowance up
                    ' to 4.5, labelled at height 2.5. gsPieceName is set just before the call
                    ' because the call itself takes only a position and an angle.
                    dpP0.X = P41.X : dpP0.Y = -udtSetting.SeamAll
                    dpP1.X = P41.X : dpP1.Y = dLen
                    Call DrawDartLeg(dpP0, dpP1)
                    dpP0.X = P41.X : dpP0.Y = 2.5
                    gsPieceName = "Slash Line"
                    Call DrawTextToAngle(dpP0, gdRAngle)
                ' Bias Bound: two lines start 0.125 either side of P41's X below the seam
                ' allowance and meet a centre line at height 3, with a filled circle at the left
                ' start.
                Case "Bias Bound"
                    dpP0.X = P41.X + 0.125 : dpP0.Y = -udtSetting.SeamAll
                    dpP1.X = P41.X : dpP1.Y = 3
                    Call DrawDartLeg(dpP0, dpP1)
                    dpP0.X = P41.X - 0.125 : dpP0.Y = -udtSetting.SeamAll
                    dpP1.X = P41.X : dpP1.Y = 3
                    Call DrawDartLeg(dpP0, dpP1)
                    Call FilledEaseCircleMarking(dpP0)
                    dpP0.X = P41.X : dpP0.Y = -udtSetting.SeamAll
                    dpP1.X = P41.X : dpP1.Y = 3
                    Call DrawDartLeg(dpP0, dpP1)
                ' With no named placket, markings depend on the cuff code, and a cuff code of 0
                ' draws nothing here.
                Case Else 'cuffed
                    If udtStyle.SleeveCuff > 0 Then
                        Select Case udtStyle.SleeveCuff
                            ' These cuff codes get no placket markings.
                            Case 3, 5, 6, 7, 8, 9, 10, 11, 15, 16, 18, 20, 21, 22, 23, 24 'no sleeve center overlap
                            ' Cuff code 2 draws the same converging three-line mark as Bias Bound,
                            ' but starting at P41's height and ending 3 above it.
                            Case 2 'top stitched cuff
                                dpP0.X = P41.X + 0.125 : dpP0.Y = P41.Y
                                dpP1.X = P41.X : dpP1.Y = P41.Y + 3
                                Call DrawDartLeg(dpP0, dpP1)
                                dpP0.X = P41.X - 0.125 : dpP0.Y = P41.Y
                                dpP1.X = P41.X : dpP1.Y = P41.Y + 3
                                Call DrawDartLeg(dpP0, dpP1)
                                Call FilledEaseCircleMarking(dpP0)
                                dpP1.X = P41.X : dpP1.Y = P41.Y + 3
                                Call DrawDartLeg(P41, dpP1)
                            ' Every other cuff code gets two circle and two rectangle markings at
                            ' the four positions.
                            Case Else
                                Call FilledEaseCircleMarking(P41)
                                Call EaseCircleMarking(P42)
                                Call EaseRectangleMarking(P43)
                                Call EaseRectangleMarking(P44)

                        End Select
                    End If
            End Select

            ' Pleat marks on the front arc sit 1 and pleat width + 1 from the centre, each a tick
            ' running 1 upward. With the default width of 1 they fall at 1 and 2.
            If udtStyleText.SleeveHemShape = "Pleated" Then
                dpP1.X = 2 : dpP1.Y = FWristPt.Y + 0.25
                dpP2.X = 0 : dpP2.Y = FWristPt.Y
                Call LocatePtArc(dpP2, dpP1, FWristPt, 1, P0)
                Call LocatePtArc(dpP2, dpP1, FWristPt, udtSetting.SleevePleatWidth + 1, P1)
                dpP0.X = P0.X : dpP0.Y = P0.Y + 1
                Call DrawMarkings(P0, dpP0)
                dpP0.X = P1.X : dpP0.Y = P1.Y + 1
                Call DrawMarkings(P1, dpP0)

                ' On the back arc, marks sit 0.25 and pleat width + 0.25 from the centre, on the
                ' same arc shape as the drawn back hem.
                dpP0.X = 0 : dpP0.Y = FWristPt.Y
                dpP1.X = -2 : dpP1.Y = FWristPt.Y - 0.25
                dpP2.X = BWristPt.X : dpP2.Y = FWristPt.Y
                Call LocatePtArc(dpP0, dpP1, dpP2, 0.25, P0)
                Call LocatePtArc(dpP0, dpP1, dpP2, udtSetting.SleevePleatWidth + 0.25, P1)
                dpP0.X = P0.X : dpP0.Y = P0.Y + 1
                Call DrawMarkings(P0, dpP0)
                dpP0.X = P1.X : dpP0.Y = P1.Y + 1
                Call DrawMarkings(P1, dpP0)
            End If

        Catch ex As Exception
            ' Any exception ends the markings and is reported through GeneralError with this
            ' method's name.
            Dim sMethodName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(sMethodName, ex)
        End Try
    End Sub
End Module
