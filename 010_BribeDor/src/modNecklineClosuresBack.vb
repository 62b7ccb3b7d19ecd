''' <summary>
''' Draws the center-back edge of a back pattern piece, along with its closure, darts, labels and
''' hem seam-allowance corner, all placed on the line X = -gdBodyWidth. DrawCenterBack and
''' DrawAlternateCenterBack set the active CAD layer and colour, build the center-back hem point,
''' then branch on udtStyle.BClosure to the no-closure, zipper, placket or overlap routine and may
''' add a box pleat afterwards. Each routine reads the global style, setting and measurement records
''' and sends lines, arcs and text to the drawing helpers. The module-level points are scratch
''' values shared by every routine and are overwritten before each use, so nothing carries over
''' between calls. Some branches also write globals such as gdCBLength, gdFinCBLength,
''' gdBStartButton and gdpBShoulderDtPt.
''' </summary>
Module modNecklineClosuresBack
    ''' <summary>
    ''' Scratch points shared by all routines here; each assignment replaces whatever an earlier
    ''' call left behind.
    ''' </summary>
    Dim dpP0, dpP1, dpMidDart As Point2d
    Dim P1, P0, P2 As Point2d
    ''' <summary>
    ''' Holds the result of gActiveCAD.Last, which decides whether the last entity's handle can be
    ''' tagged.
    ''' </summary>
    Dim bReturnVal As Boolean
	Friend Sub DrawCenterBack(ByVal BackFinLength As Double, ByVal HemAllowance As Double, ByVal BExtension As Double, ByVal iLayerNum As Integer, ByVal LayerColor As System.Drawing.Color)
		Dim BHem As Point2d
		Dim CbNeckPt As Point2d
		Dim MidDart As Point2d
		' Layer and colour are set first so every entity drawn below lands on the caller's layer.
		gActiveCAD.SetLayer((-1), iLayerNum)
		gActiveCAD.SetColor((-1), LayerColor)
		' CbNeckPt has no value until this call fills it, so it must come before any use of the
		' neck point.
		GetCbNeckPoint(CbNeckPt)
		BHem.X = -gdBodyWidth
		BHem.Y = BackFinLength
		' Recorded as the distance from neck to hem; for example, a neck point at (-9, 2) and a
		' hem at (-9, 20) give 18.
		gdCBLength = LINELENGTH(CbNeckPt, BHem)
		' A hem shape of 4 ignores the passed allowance and uses the configured hem width instead.
		If udtStyle.HemShape = 4 Then HemAllowance = udtSetting.HemWidth
		' Back style 2 angles the center back so that it meets Y = 0 half a unit inside the fold
		' line; with gdBodyWidth 9 that point is X = -8.5.
		If udtStyle.CbBackStyle = 2 Then
			Select Case udtStyle.BDarts
				Case 4
					AddLineBP(gdpCbNeck, gdpRightBackDt)
					dpP0.X = CbNeckPt.X
					' Worked case: shoulder Y 3, Cb 16, Armdrop 1 gives 3 - (3 - 8) * 0.55 - 1 =
					' 4.75.
					dpP0.Y = (gdpBShldPt.Y - (gdpBShldPt.Y - udtMeas.Cb / 2) * 0.55 - udtSetting.Armdrop)
					AddLineBP(dpP0, gdpLeftBackDt)
					LocateMid(gdpRightBackDt, gdpLeftBackDt, MidDart)
					' The dart tip is recomputed from the dart midpoint toward its own previous
					' position and written back into the same global, so a second call starts from
					' the moved point.
					Locate(MidDart, gdpBShoulderDtPt, udtSetting.BShoulderDartLength, gdpBShoulderDtPt)
					DrawDartLeg(gdpRightBackDt, gdpBShoulderDtPt)
					DrawDartLeg(gdpLeftBackDt, gdpBShoulderDtPt)
					dpP0.X = CbNeckPt.X
					dpP0.Y = (gdpBShldPt.Y - (gdpBShldPt.Y - udtMeas.Cb / 2) * 0.55 - udtSetting.Armdrop)
					dpP1.X = -(gdBodyWidth - 0.5)
					dpP1.Y = 0
					AddLineBP(dpP0, dpP1)
					AddLineBP(BHem, dpP1)
				Case Else
					dpP1.X = -(gdBodyWidth - 0.5)
					dpP1.Y = 0
					AddLineBP(CbNeckPt, dpP1)
					AddLineBP(BHem, dpP1)
					dpP0.X = CbNeckPt.X + 0.125
					dpP0.Y = CbNeckPt.Y - 1
					DrawCBText(dpP0)
			End Select
			' Draws the seam-allowance corner at the hem. With SeamAll 0.5, hem (-9, 20) and
			' allowance 1.5, there is a vertical segment from (-9.5, 20) to (-9.5, 18.5) and a
			' horizontal segment from (-9, 18.5) to (-9.5, 18.5).
			If udtSetting.SeamAll > 0.0# Then
				dpP0.X = BHem.X - udtSetting.SeamAll
				dpP0.Y = BHem.Y
				dpP1.X = BHem.X - udtSetting.SeamAll
				dpP1.Y = BHem.Y - HemAllowance
				DrawHemlineSeam(dpP0, dpP1)
				dpP0.X = BHem.X
				dpP0.Y = BHem.Y - HemAllowance
				dpP1.X = BHem.X - udtSetting.SeamAll
				dpP1.Y = BHem.Y - HemAllowance
				DrawHemlineSeam(dpP0, dpP1)
				' Only this branch resets to layer 100 and colUFront; the closure branch leaves
				' the caller's layer active.
				gActiveCAD.SetLayer((-1), 100)
				gActiveCAD.SetColor((-1), colUFront)
			End If
		Else
			' Seated-figure darts are drawn before the closure so that both use the same neck
			' point.
			If udtMeas.SeatedFigure = True Then
				DrawCenterBackDarts(CbNeckPt)
			End If
			' A BClosure value outside 0 to 4 draws no center-back edge at all.
			Select Case udtStyle.BClosure
				Case 0
					DrawBackNoClosure(CbNeckPt, BHem, HemAllowance)
					Exit Select
				Case 1, 2
					DrawBackZipperClosure(CbNeckPt, BHem, HemAllowance)
					Exit Select
				Case 3
					DrawBackPlacketClosure(BExtension, CbNeckPt, BHem, HemAllowance)
					Exit Select
				Case 4
					DrawBackOverlapClosure(BExtension, CbNeckPt, BHem, HemAllowance)
					Exit Select
			End Select
			' The box pleat is skipped when giComponentFlag is 2.
			If udtStyle.CbBoxPleat = True And giComponentFlag <> 2 Then
				DrawCenterBackBoxPleat(CbNeckPt, BHem, HemAllowance)
			End If
		End If
	End Sub
	Friend Sub DrawBackNoClosure(ByVal CbNeckPt As Point2d, ByVal CbHem As Point2d, ByVal HemAllowance As Double)

		' For component flag 2, the center-back line is offset by SeamAll at both the hem end and
		' the neck end, and the remaining steps are skipped.
		If giComponentFlag = 2 Then
			dpP0.X = CbHem.X
			dpP0.Y = CbHem.Y - udtSetting.SeamAll
			dpP1.X = CbNeckPt.X
			dpP1.Y = CbNeckPt.Y + udtSetting.SeamAll
			DrawCB(dpP0, dpP1)
			dpP0.X = CbNeckPt.X + 0.125
			dpP0.Y = CbNeckPt.Y - 1
			DrawCBText(dpP0)
		Else
			If giGarmentType = 5 Then
				If udtStyleText.UStyle = "Leotard" Then
					' A leotard with leg style 4 gets a plain line, and every other leg style gets
					' the center-back line type.
					Select Case udtStyle.LeotardLegStyle
						Case 4
							AddLineBP(CbNeckPt, CbHem)
						Case Else
							DrawCB(CbNeckPt, CbHem)
					End Select
				Else
					AddLineBP(CbNeckPt, CbHem)
				End If
			Else
				' Four back darts split the center back into a neck segment and a hem segment that
				' end at the two dart legs.
				If udtStyle.BDarts = 4 Then
					AddLineBP(gdpCbNeck, gdpRightBackDt)
					AddLineBP(CbHem, gdpLeftBackDt)
					LocateMid(gdpRightBackDt, gdpLeftBackDt, dpMidDart)
					Locate(dpMidDart, gdpBShoulderDtPt, udtSetting.BShoulderDartLength, gdpBShoulderDtPt)
					DrawDartLeg(gdpRightBackDt, gdpBShoulderDtPt)
					DrawDartLeg(gdpLeftBackDt, gdpBShoulderDtPt)
					If giComponentFlag <> 2 Then
						'True Shoulder Point From CB end of Shoulder Dart
						TrueBackShoulderDart()
					End If
					If udtSetting.SeamAll > 0.0# And giGarmentType <> 1 Then
						dpP0.X = CbHem.X - udtSetting.SeamAll
						dpP0.Y = CbHem.Y
						dpP1.X = CbHem.X - udtSetting.SeamAll
						dpP1.Y = CbHem.Y - HemAllowance
						DrawHemlineSeam(dpP0, dpP1)
						dpP0.X = CbHem.X - udtSetting.SeamAll
						dpP0.Y = CbHem.Y - HemAllowance
						dpP1.X = CbHem.X
						dpP1.Y = CbHem.Y - HemAllowance
						DrawHemlineSeam(dpP0, dpP1)
					End If
				Else
					' A kick pleat keeps the center back as a plain line, so no mirror tag and no
					' fold label are added.
					If udtStyle.BKickPleat = True Then
						AddLineBP(CbNeckPt, CbHem)
					Else
						' Closure 12 on garment type 3 also gives a plain line; every other case
						' uses the center-back line type.
						Select Case udtStyle.UClosure
							Case 12
								If giGarmentType = 3 Then
									AddLineBP(CbNeckPt, CbHem)
								Else
									DrawCB(CbNeckPt, CbHem)
								End If
							Case Else
								DrawCB(CbNeckPt, CbHem)
								If udtStyle.CbBoxPleat = False Then
									' Only when the last entity can be fetched is its handle
									' tagged as a mirror line, and this happens only without a box
									' pleat.
									bReturnVal = gActiveCAD.Last(glEHandle0)
									If bReturnVal = True Then
										SetMirrorLineXData(glEHandle0)
									End If
								End If
						End Select
					End If
					' The center-back label sits 0.125 inside the fold line and 1 unit from the
					' neck.
					dpP0.X = -(gdBodyWidth - 0.125)
					dpP0.Y = CbNeckPt.Y - 1
					DrawCBText(dpP0)
					' The place-on-fold label follows the same cases as the center-back line type
					' above, with the exception that closure 12 on garment type 3 gets no label;
					' the label goes 1 unit from the hem.
					If udtStyle.BKickPleat = False Then
						Select Case udtStyle.UClosure
							Case 12
								If giGarmentType <> 3 Then
									dpP0.X = -(gdBodyWidth - 0.25)
									dpP0.Y = CbHem.Y + 1
									DrawPlaceOnFoldText(dpP0, gdRAngle)
								End If
							Case Else
								If udtStyle.CbBoxPleat = False Then
									dpP0.X = -(gdBodyWidth - 0.25)
									dpP0.Y = CbHem.Y + 1
									DrawPlaceOnFoldText(dpP0, gdRAngle)
								End If
						End Select
					End If
					' Seam extensions are drawn only when SeamAll is positive and the garment type
					' is not 1.
					If udtSetting.SeamAll > 0.0# And giGarmentType <> 1 Then
						If giGarmentType <> 5 Then
							' The neck end is extended by SeamAll only for a plain fold, meaning
							' no box pleat, no kick pleat and a hem shape other than 2.
							If udtStyle.CbBoxPleat = False And udtStyle.BKickPleat = False _
							And udtStyle.HemShape <> 2 Then
								dpP1.X = CbHem.X
								dpP1.Y = CbNeckPt.Y + udtSetting.SeamAll
								DrawCB(CbNeckPt, dpP1)
							End If
						End If
						If udtStyleText.HemlineTreatment = "None" Then
							If udtStyle.CbBoxPleat = False Then
								' Hem shapes 1, 3 and 4 extend the fold line at the hem by the hem
								' allowance; any other shape extends it by SeamAll.
								Select Case udtStyle.HemShape
									Case 1, 3, 4
										If udtStyle.BKickPleat = False And giGarmentType <> 5 Then
											dpP1.X = CbHem.X
											dpP1.Y = CbHem.Y - HemAllowance
											DrawCB(CbHem, dpP1)
										End If
									Case Else
										dpP1.X = CbHem.X
										dpP1.Y = CbHem.Y - udtSetting.SeamAll
										DrawCB(CbHem, dpP1)
								End Select
							End If
						Else
							' With a hemline treatment, the hem extension is always SeamAll, drawn
							' as a hem seam.
							If udtStyle.CbBoxPleat = False Then
								dpP1.X = CbHem.X
								dpP1.Y = CbHem.Y - udtSetting.SeamAll
								DrawHemlineSeam(CbHem, dpP1)
							End If
						End If
					End If
				End If
			End If
		End If
	End Sub
	Friend Sub DrawBackPlacketClosure(ByVal BExtension As Double, ByVal CbNeckPt As Point2d, ByVal CbHem As Point2d, ByVal HemAllowance As Double)
		' The placket keeps the true center-back line, and the extension edge is drawn parallel to
		' it at X = -(gdBodyWidth + BExtension); width 9 and extension 1 give X = -10.
		DrawCB(CbNeckPt, CbHem)
		' The finished center-back length and the neck Y are stored in globals for use elsewhere.
		gdFinCBLength = LINELENGTH(CbNeckPt, CbHem)
		gdBStartButton = CbNeckPt.Y
		dpP0.X = -(gdBodyWidth + BExtension)
		dpP0.Y = CbNeckPt.Y
		dpP1.X = -(gdBodyWidth + BExtension)
		dpP1.Y = CbHem.Y
		AddLineBP(dpP0, dpP1)
		dpP1.X = -(gdBodyWidth + BExtension)
		dpP1.Y = CbNeckPt.Y
		AddLineBP(CbNeckPt, dpP1)
		dpP1.X = -(gdBodyWidth + BExtension)
		dpP1.Y = CbHem.Y
		' The hem across the extension is a plain line when a hem treatment is set or for
		' component flag 2; otherwise it is drawn as a hemline.
		If udtStyle.HemlineTreatment > 0 Or giComponentFlag = 2 Then
			AddLineBP(CbHem, dpP1)
		Else
			DrawHemline(CbHem, dpP1)
		End If
		dpP0.X = -(gdBodyWidth - 0.25)
		dpP0.Y = CbNeckPt.Y - 1
		DrawCBText(dpP0)
		' The hem seam corner reaches past the extension edge by SeamAll, and hem shape 2 uses
		' SeamAll as its depth.
		If udtSetting.SeamAll > 0.0# And giComponentFlag <> 2 Then
			If udtStyleText.HemlineTreatment = "None" Then
				If udtStyle.HemShape = 2 Then HemAllowance = udtSetting.SeamAll
				dpP0.X = CbHem.X
				dpP0.Y = CbHem.Y - HemAllowance
				dpP1.X = -(gdBodyWidth + BExtension + udtSetting.SeamAll)
				dpP1.Y = CbHem.Y - HemAllowance
				DrawHemlineSeam(dpP0, dpP1)
				dpP0.X = -(gdBodyWidth + BExtension + udtSetting.SeamAll)
				dpP0.Y = CbHem.Y
				dpP1.X = -(gdBodyWidth + BExtension + udtSetting.SeamAll)
				dpP1.Y = CbHem.Y - HemAllowance
				DrawHemlineSeam(dpP0, dpP1)
			End If
		End If
	End Sub
    Friend Sub DrawBackZipperClosure(ByVal CbNeckPt As Point2d, ByVal CbHem As Point2d, ByVal HemAllowance As Double)
        ' Garment type 1 depends only on the style name: Fitting Shirt and Fitting Leotard are
        ' drawn, and any other style draws nothing here.
        If giGarmentType = 1 Then
            If udtStyleText.UStyle = "Fitting Shirt" Then
                AddLineBP(CbNeckPt, CbHem)
                ' The shirt's seam allowance is drawn as a closed strip: an outer line offset by
                ' SeamAll, plus connectors at the neck and the hem.
                If udtSetting.SeamAll > 0 Then
                    dpP0.X = (CbHem.X - udtSetting.SeamAll)
                    dpP0.Y = (CbHem.Y)
                    dpP1.X = (CbHem.X - udtSetting.SeamAll)
                    dpP1.Y = (CbNeckPt.Y)
                    DrawCB(dpP0, dpP1)

                    dpP0.X = (CbHem.X - udtSetting.SeamAll)
                    dpP0.Y = (CbNeckPt.Y)
                    DrawCB(dpP0, CbNeckPt)

                    dpP1.X = (CbHem.X - udtSetting.SeamAll)
                    dpP1.Y = (CbHem.Y)
                    DrawCB(CbHem, dpP1)

                End If
            ElseIf udtStyleText.UStyle = "Fitting Leotard" Then
                ' The leotard line runs from the neck down to the hem's Y, kept at the neck's X.
                dpP0.X = (CbNeckPt.X)
                dpP0.Y = (CbHem.Y)
                AddLineBP(dpP0, CbNeckPt)
            End If
        Else
            If giComponentFlag = 2 Then
                AddLineBP(CbNeckPt, CbHem)
            Else
                Select Case udtStyle.BDarts
                    ' The four-dart layout matches the one in DrawBackNoClosure, with a hem seam
                    ' corner of SeamAll by HemAllowance.
                    Case 4
                        AddLineBP(gdpCbNeck, gdpRightBackDt)
                        AddLineBP(CbHem, gdpLeftBackDt)
                        LocateMid(gdpRightBackDt, gdpLeftBackDt, dpMidDart)
                        Locate(dpMidDart, gdpBShoulderDtPt, udtSetting.BShoulderDartLength, gdpBShoulderDtPt)
                        DrawDartLeg(gdpRightBackDt, gdpBShoulderDtPt)
                        DrawDartLeg(gdpLeftBackDt, gdpBShoulderDtPt)
                        If giComponentFlag <> 2 Then
                            'True Shoulder Point From CB end of Shoulder Dart
                            TrueBackShoulderDart()
                        End If
                        If udtSetting.SeamAll > 0 Then
                            dpP0.X = (CbHem.X - udtSetting.SeamAll)
                            dpP0.Y = CbHem.Y
                            dpP1.X = (CbHem.X - udtSetting.SeamAll)
                            dpP1.Y = (CbHem.Y - HemAllowance)
                            DrawHemlineSeam(dpP0, dpP1)
                            dpP0.X = (CbHem.X - udtSetting.SeamAll)
                            dpP0.Y = CbHem.Y - HemAllowance
                            dpP1.X = CbHem.X
                            dpP1.Y = CbHem.Y - HemAllowance
                            DrawHemlineSeam(dpP0, dpP1)
                        End If
                    Case Else
                        AddLineBP(CbNeckPt, CbHem)
                        ' Closure 2 adds a circle mark Cb/2 along the center back from the neck; a
                        ' Cb of 16 places it 8 units down.
                        If udtStyle.BClosure = 2 Then
                            Locate(CbNeckPt, CbHem, udtMeas.Cb / 2, P0)
                            CircleMarking(P0)
                        End If
                        If giGarmentType = 1 Then
                            If udtStyleText.UStyle = "Fitting Shirt" Then
                                dpP0.X = (CbHem.X - udtSetting.SeamAll)
                                dpP0.Y = (CbHem.Y)
                                dpP1.X = (CbHem.X - udtSetting.SeamAll)
                                dpP1.Y = (CbNeckPt.Y)
                                DrawCB(dpP0, dpP1)
                                dpP0.X = (CbHem.X - udtSetting.SeamAll)
                                dpP0.Y = (CbNeckPt.Y)
                                DrawCB(dpP0, CbNeckPt)
                                dpP1.X = (CbHem.X - udtSetting.SeamAll)
                                dpP1.Y = (CbHem.Y)
                                DrawCB(CbHem, dpP1)
                            End If
                        End If
                        dpP0.X = -(gdBodyWidth - 0.25)
                        dpP0.Y = CbNeckPt.Y - 1
                        DrawCBText(dpP0)
                        If udtSetting.SeamAll > 0 Then
                            If giGarmentType <> 1 Then
                                If udtStyle.HemShape = 2 Then HemAllowance = udtSetting.SeamAll
                                ' Garment types 3 and 5 get no hem seam corner here.
                                If giGarmentType <> 3 And giGarmentType <> 5 Then
                                    dpP0.X = (CbNeckPt.X - udtSetting.SeamAll)
                                    dpP0.Y = (CbHem.Y)
                                    dpP1.X = (CbHem.X - udtSetting.SeamAll)
                                    dpP1.Y = (CbHem.Y - HemAllowance)
                                    DrawHemlineSeam(dpP0, dpP1)
                                    dpP0.X = (CbNeckPt.X)
                                    dpP0.Y = (CbHem.Y - HemAllowance)
                                    dpP1.X = (CbHem.X - udtSetting.SeamAll)
                                    dpP1.Y = (CbHem.Y - HemAllowance)
                                    DrawHemlineSeam(dpP0, dpP1)
                                End If
                            End If
                        End If
                End Select
            End If
        End If
    End Sub
    Friend Sub DrawBackOverlapClosure(ByVal BExtension As Double, ByVal CbNeckPt As Point2d, ByVal CbHem As Point2d, ByVal HemAllowance As Double)
        Dim EndFrom As Point2d
        Dim EndTo As Point2d
        ' Mirrors the back neck point across the center-back line. With gdBodyWidth 9 and neck X
        ' -6, the neck is 3 inside the line, so EndFrom.X = -(9 + 3) = -12.
        EndFrom.X = (-(gdBodyWidth + (gdBodyWidth - Math.Abs(gdpBNeckPt.X))))
        EndFrom.Y = gdpBNeckPt.Y
        EndTo.X = (-(gdBodyWidth + (gdBodyWidth - Math.Abs(gdpBShldPt.X))))
        EndTo.Y = gdpBShldPt.Y
        DrawCB(CbNeckPt, CbHem)
        dpP0.X = CbNeckPt.X + 1 / 8
        dpP0.Y = CbNeckPt.Y / 2
        DrawCBText(dpP0)
        dpP1.X = CbNeckPt.X - 0.25
        dpP1.Y = CbNeckPt.Y
        ' A short arc starts at the neck and passes 0.25 beyond the center back, ending at the
        ' point LocatePtArc places with 0.5.
        LocatePtArc(EndFrom, dpP1, CbNeckPt, 0.5, P0)
        AddArcBP(CbNeckPt, dpP1, P0)
        LocatePtArc(CbNeckPt, dpP1, EndFrom, 0.5 + (udtSetting.SeamAll), P2)
        ' P1 is found 0.5 from EndTo toward EndFrom, turned a right angle, then set gdFShLth from
        ' P0, giving the overlap's top edge.
        Locate(EndTo, EndFrom, 0.5, P1)
        LinePt(P1, EndTo, 0.5, gdRAngle, P1)
        Locate(P0, P1, gdFShLth, P1)
        AddLineBP(P0, P1)
        ' Worked case: with P1.X of -12, any extension below -11 is replaced by -13.
        If BExtension < P1.X + 1 Then BExtension = P1.X - 1
        ' Both cases round the overlap corner with an arc that ends 0.25 before the hem; ULength 1
        ' then always closes the hem with a plain line.
        Select Case udtStyle.ULength
            Case 1
                dpP0.X = -(gdBodyWidth + BExtension)
                dpP0.Y = CbHem.Y
                dpP1.X = -(gdBodyWidth + BExtension)
                dpP1.Y = CbHem.Y + 0.25
                AddArcBP(P1, dpP1, dpP0)
                dpP1.X = CbHem.X - BExtension
                dpP1.Y = CbHem.Y
                AddLineBP(CbHem, dpP1)
            Case Else
                dpP0.X = -(gdBodyWidth + BExtension)
                dpP0.Y = CbHem.Y
                dpP1.X = -(gdBodyWidth + BExtension)
                dpP1.Y = CbHem.Y + 0.25
                AddArcBP(P1, dpP1, dpP0)
                ' The hem is drawn as a hemline only when there is no hem treatment and no
                ' center-back extension.
                If udtStyleText.HemlineTreatment = "None" And udtSetting.CbExtension = 0 Then
                    DrawHemline(CbHem, dpP0)
                Else
                    AddLineBP(CbHem, dpP0)
                End If
        End Select
        If udtSetting.SeamAll > 0.0# And giComponentFlag <> 2 Then
            If udtStyleText.HemlineTreatment = "None" Then
                If udtStyle.HemShape = 2 Then HemAllowance = udtSetting.SeamAll
                dpP0.X = CbHem.X
                dpP0.Y = CbHem.Y - HemAllowance
                dpP1.X = -(gdBodyWidth + BExtension + udtSetting.SeamAll)
                dpP1.Y = CbHem.Y - HemAllowance
                DrawHemlineSeam(dpP0, dpP1)
                dpP0.X = -(gdBodyWidth + BExtension + udtSetting.SeamAll)
                dpP0.Y = CbHem.Y
                dpP1.X = -(gdBodyWidth + BExtension + udtSetting.SeamAll)
                dpP1.Y = CbHem.Y - HemAllowance
                DrawHemlineSeam(dpP0, dpP1)
            End If
        End If
    End Sub
    Friend Sub DrawAlternateCenterBack(ByVal CbNeckPt As Point2d, ByVal BackFinLength As Double, ByVal HemAllowance As Double, ByVal BExtension As Double, ByVal iLayerNum As Integer, ByVal LayerColor As System.Drawing.Color)
        Dim BHem As Point2d
        BHem.X = (-gdBodyWidth)
        ' The hem point is raised by CbExtension, and garment type 3 uses SeamAll as its hem
        ' allowance.
        BHem.Y = (BackFinLength - udtSetting.CbExtension)
        If giGarmentType = 3 Then HemAllowance = udtSetting.SeamAll
        gActiveCAD.SetLayer((-1), iLayerNum)
        gActiveCAD.SetColor((-1), LayerColor)
        ' A cut-on train draws a single straight center back, resets to layer 100 and leaves
        ' without any closure, dart or pleat.
        If udtStyleText.TrainStyle = "Cut On" Then
            If giGarmentType = 3 Then
                dpP1.X = (-gdBodyWidth)
                dpP1.Y = BackFinLength
            Else
                dpP1.X = -(gdBodyWidth)
                dpP1.Y = 0
            End If
            AddLineBP(CbNeckPt, dpP1)
            gActiveCAD.SetLayer((-1), 100)
            gActiveCAD.SetColor((-1), colUFront)
            Exit Sub
        End If
        ' Seated-figure darts are added only for a back yoke with yoke seam 2, 3 or 4.
        If udtStyle.BYoke = True Then
            Select Case udtStyle.YokeSeam
                Case 2, 3, 4
                    If udtMeas.SeatedFigure = True Then
                        DrawCenterBackDarts(CbNeckPt)
                    End If
            End Select
        End If
        Select Case udtStyle.BClosure
            Case 0
                DrawBackNoClosure(CbNeckPt, BHem, HemAllowance)
                Exit Select
            Case 1, 2
                DrawBackZipperClosure(CbNeckPt, BHem, HemAllowance)
                Exit Select
            Case 3
                DrawBackPlacketClosure(BExtension, CbNeckPt, BHem, HemAllowance)
                Exit Select
            Case 4
                DrawBackOverlapClosure(BExtension, CbNeckPt, BHem, HemAllowance)
                Exit Select
        End Select
        ' Unlike DrawCenterBack, the box pleat here does not check giComponentFlag.
        If udtStyle.CbBoxPleat = True Then
            DrawCenterBackBoxPleat(CbNeckPt, BHem, HemAllowance)
        End If
    End Sub
End Module
