' Drafts the front and back panels of a flared princess-seam sheath skirt as a series of line, arc
' and marker drawing calls. Each sub fills module-level points (dart tip, side hip, side and
' centre hems) from udtSetting, with Y values negative below the waist. It then branches on
' FlareDepth against zero and HipDepth to decide where each seam stops following the body and
' starts flaring. It draws the side panel on one layer and the centre panel on another, and adds
' up the panel hem lengths in gdFHemline or gdBHemline. Each sub ends either with the cut-on-train
' routine or with the centre hemline and, when SeamAll is positive, the seam-allowance hemline.
' Any exception goes to GeneralError.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Partial Module modSheathSkirts

	''' <summary>
	''' Draws both front panels. DartPoint supplies the X of the dart line, WaistLeftDart and
	''' WaistRightDart are the waist ends of the two dart legs, FSideWaist is the side waist, and
	''' FHip places the side hip at X = -FHip. The first flare block sets dAngle and HipPoint, and
	''' the centre-panel block after the layer switch reuses both, so the two blocks must stay in
	''' this order.
	''' </summary>
	Friend Sub SheathPrincessFlaredSkirtFront(ByVal DartPoint As modStructures.Point2d, ByVal WaistRightDart As modStructures.Point2d, ByVal WaistLeftDart As modStructures.Point2d, ByVal FSideWaist As modStructures.Point2d, ByVal FHip As Double)

		Try
			Dim HipPoint, SideWaist As modStructures.Point2d

			' Finished length as a negative Y below the waist; the centre-front extension is
			' subtracted from it later.
			FrontFinLength = -modStructures.udtSetting.FinLength

			FLDartPoint.X = DartPoint.X
			' The dart tip sits LFDartLength below the waist.
			FLDartPoint.Y = -modStructures.udtSetting.LFDartLength

			FSideHip.X = -FHip
			FSideHip.Y = -modStructures.udtSetting.HipDepth

			FSideHem.X = -FHip
			' FSideHem starts at the SideFrontFinLength level, not FrontFinLength; it is passed to
			' CalcFrontSkirtHemline and then replaced by LinePt in each flare branch below.
			FSideHem.Y = SideFrontFinLength

			' Side-panel lines go on layer 7; layer 1 is selected before the centre panel is
			' drawn.
			GetLayer(iLayerNum, colLayerColor, 7)

			'Find the center front hemline with no extra seam allowance
			CalcFrontSkirtHemline(CfHem, FSideHip, FSideHem)

			' Subtracted only after CfHem is found, so the extension moves SideFrontHem and
			' FCenterHem lower without entering the hemline calculation.
			FrontFinLength = FrontFinLength - udtSetting.CfExtension

			SideFrontHem.X = FLDartPoint.X
			SideFrontHem.Y = FrontFinLength
			' When the hem is level with or above the dart tip, the tip is raised by 0.5. For
			' example, a hem and tip both at -6 move the tip to -5.5.
			If SideFrontHem.Y >= FLDartPoint.Y Then FLDartPoint.Y = FLDartPoint.Y + 0.5

			' A FlareDepth of 0 makes both seams flare straight from the waist; the side seam is a
			' single rotated line.
			If udtSetting.FlareDepth = 0 Then 'The Flare Depth is 0
				HipPoint.X = FLDartPoint.X
				HipPoint.Y = FLDartPoint.Y

				SideWaist.X = FSideWaist.X
				SideWaist.Y = FSideWaist.Y

				'Draw a vertical line to find the center front hemline angle
				dpP1.X = FSideWaist.X
				dpP1.Y = SideFrontHem.Y

				'Find the front hemline angle
				dAngle = INCHtoRAD(FSideWaist, dpP1, udtSetting.HemFlare / 3)

				' Garment type 3 does not draw this waist-to-dart leg.
				Select Case giGarmentType
					Case 3
						'Do nothing
					Case Else
						AddLineBP(WaistLeftDart, FLDartPoint)
				End Select

				FilledRectangleMarking(FLDartPoint)

				LegLength = LINELENGTH(FSideHem, FSideWaist)
				' LinePt keeps the seam's original length and rotates its end about FSideWaist,
				' writing the result back into FSideHem.
				LinePt(FSideWaist, FSideHem, LegLength, -dAngle, FSideHem)

				' Without an extension, the side hem is snapped to the centre-front hem level so
				' the hem can be drawn as a straight line. With an extension, the rotated Y stays,
				' and the hem is drawn as an arc further down.
				If udtSetting.CfExtension = 0 Then FSideHem.Y = CfHem.Y
				' Skips a zero-length seam when the rotated hem lands at waist height.
				If FSideWaist.Y <> FSideHem.Y Then AddLineBP(FSideWaist, FSideHem)

				LegLength = LINELENGTH(HipPoint, SideFrontHem)
				LinePt(HipPoint, SideFrontHem, LegLength, dAngle, SideFrontHem)
				' The dart-line hem is always snapped to CfHem level, whatever the extension.
				SideFrontHem.Y = CfHem.Y
				AddLineBP(HipPoint, SideFrontHem)

			ElseIf udtSetting.FlareDepth < udtSetting.HipDepth Then
				'Locate the HipSideWaist point using the side waist and the side hip points
				HipPoint.X = FLDartPoint.X
				HipPoint.Y = FLDartPoint.Y

				' A point 0.25 above the side hip serves as the middle point of the waist-to-hip
				' curve. LocatePtArc returns the point FlareDepth along that curve as SideWaist.
				dpP1.X = FSideHip.X
				dpP1.Y = (FSideHip.Y + 0.25)

				LocatePtArc(FSideWaist, dpP1, FSideHip, udtSetting.FlareDepth, SideWaist)

				dpP1.X = SideWaist.X
				dpP1.Y = (SideWaist.Y + 0.25)
				' The curve is drawn only as far as SideWaist; below that point the side seam runs
				' straight at the flare angle.
				AddArcBP(FSideWaist, dpP1, SideWaist)

				dpP1.X = SideWaist.X
				dpP1.Y = SideFrontHem.Y

				' The angle is measured from SideWaist, so the flare opens from the depth where
				' the curve stops.
				dAngle = INCHtoRAD(SideWaist, dpP1, udtSetting.HemFlare / 3)

				LegLength = LINELENGTH(SideWaist, dpP1)
				LinePt(SideWaist, dpP1, LegLength, -dAngle, FSideHem)

				If udtSetting.CfExtension = 0 Then FSideHem.Y = CfHem.Y
				AddLineBP(SideWaist, FSideHem)

				' A dart ending at or above the flare depth and one ending below it both flare the
				' dart line from the dart tip.
				If udtSetting.FlareDepth >= udtSetting.LFDartLength Then
					HipPoint.X = FLDartPoint.X
					HipPoint.Y = FLDartPoint.Y
					LegLength = LINELENGTH(HipPoint, SideFrontHem)
					LinePt(HipPoint, SideFrontHem, LegLength, dAngle, SideFrontHem)

					Select Case giGarmentType
						Case 3
							'Do nothing
						Case Else
							AddLineBP(WaistLeftDart, FLDartPoint)
					End Select

					SideFrontHem.Y = CfHem.Y
					AddLineBP(HipPoint, SideFrontHem)
					FilledRectangleMarking(FLDartPoint)
				Else
					HipPoint.X = FLDartPoint.X
					HipPoint.Y = FLDartPoint.Y
					LegLength = LINELENGTH(HipPoint, SideFrontHem)
					LinePt(HipPoint, SideFrontHem, LegLength, dAngle, SideFrontHem)

					Select Case giGarmentType
						Case 3
							'Do nothing
						Case Else
							AddLineBP(WaistLeftDart, FLDartPoint)
					End Select

					SideFrontHem.Y = CfHem.Y
					AddLineBP(HipPoint, SideFrontHem)
					FilledRectangleMarking(FLDartPoint)
				End If
			ElseIf udtSetting.FlareDepth = udtSetting.HipDepth Then
				' When FlareDepth equals HipDepth, the side follows the full curve to the hip, and
				' the hip point becomes the flare start.
				HipPoint.X = FLDartPoint.X
				HipPoint.Y = -udtSetting.LFDartLength

				SideWaist.X = FSideHip.X
				SideWaist.Y = FSideHip.Y

				dpP1.X = FSideHip.X
				dpP1.Y = FSideHip.Y + 0.25
				AddArcBP(FSideWaist, dpP1, FSideHip)

				dpP1.X = SideWaist.X
				dpP1.Y = SideFrontHem.Y
				dAngle = INCHtoRAD(SideWaist, dpP1, udtSetting.HemFlare / 3)
				LegLength = LINELENGTH(SideWaist, dpP1)
				LinePt(SideWaist, dpP1, LegLength, -dAngle, FSideHem)

				If udtSetting.CfExtension = 0 Then FSideHem.Y = CfHem.Y
				AddLineBP(SideWaist, FSideHem)

				' If the dart ends at or above the hip line, the dart line runs straight from the
				' tip down to hip level before flaring; otherwise it flares from the tip.
				If udtSetting.FlareDepth >= udtSetting.LFDartLength Then
					HipPoint.Y = FSideHip.Y
					LegLength = LINELENGTH(HipPoint, SideFrontHem)
					LinePt(HipPoint, SideFrontHem, LegLength, dAngle, SideFrontHem)

					Select Case giGarmentType
						Case 3
							'Do nothing
						Case Else
							AddLineBP(WaistLeftDart, FLDartPoint)
					End Select

					AddLineBP(FLDartPoint, HipPoint)
					SideFrontHem.Y = CfHem.Y
					AddLineBP(HipPoint, SideFrontHem)
					FilledRectangleMarking(FLDartPoint)
				Else
					HipPoint.Y = FLDartPoint.Y
					LegLength = LINELENGTH(HipPoint, SideFrontHem)
					LinePt(HipPoint, SideFrontHem, LegLength, dAngle, SideFrontHem)

					Select Case giGarmentType
						Case 3
							'Do nothing
						Case Else
							AddLineBP(WaistLeftDart, FLDartPoint)
					End Select

					SideFrontHem.Y = CfHem.Y
					AddLineBP(HipPoint, SideFrontHem)
					FilledRectangleMarking(FLDartPoint)
				End If
			ElseIf udtSetting.FlareDepth > udtSetting.HipDepth Then

				' When FlareDepth exceeds HipDepth, the full hip curve is drawn. SideWaist is then
				' placed FlareDepth - HipDepth further down the hip-to-hem line; for example, 12
				' and 8 put it 4 below the hip.
				dpP1.X = FSideHip.X
				dpP1.Y = FSideHip.Y + 0.25
				AddArcBP(FSideWaist, dpP1, FSideHip)

				'Locate the HemPoint
				'Locate the Fhem point => position is inside the hem
				Locate(FSideHip, FSideHem, udtSetting.FlareDepth - udtSetting.HipDepth, SideWaist)

				AddLineBP(FSideHip, SideWaist)

				dpP1.X = SideWaist.X
				dpP1.Y = SideFrontHem.Y
				dAngle = INCHtoRAD(SideWaist, dpP1, udtSetting.HemFlare / 3)
				LegLength = LINELENGTH(SideWaist, dpP1)
				LinePt(SideWaist, dpP1, LegLength, -dAngle, FSideHem)

				If udtSetting.CfExtension = 0 Then FSideHem.Y = CfHem.Y
				AddLineBP(SideWaist, FSideHem)
				' In this branch the dart leg is drawn for every garment type, including 3.
				AddLineBP(WaistLeftDart, FLDartPoint)
				FilledRectangleMarking(FLDartPoint)

				HipPoint.X = FLDartPoint.X
				' HipPoint is level with SideWaist, so the dart-line seam starts flaring at the
				' same depth as the side seam.
				HipPoint.Y = SideWaist.Y
				AddLineBP(FLDartPoint, HipPoint)
				LegLength = LINELENGTH(HipPoint, SideFrontHem)
				LinePt(HipPoint, SideFrontHem, LegLength, dAngle, SideFrontHem)
				SideFrontHem.Y = CfHem.Y
				AddLineBP(HipPoint, SideFrontHem)
			End If

			' With an extension, the hem is an arc through a point 0.25 left of SideFrontHem, and
			' gdFHemline starts with that arc length. Without one, the hem is a straight line.
			If udtSetting.CfExtension <> 0 Then
				dpP0.X = SideFrontHem.X - 0.25
				dpP0.Y = SideFrontHem.Y
				AddArcBP(SideFrontHem, dpP0, FSideHem)
				gdFHemline = LENGTHOFARC(SideFrontHem, dpP0, FSideHem)
			Else
				DrawHemline(FSideHem, SideFrontHem)
				gdFHemline = LINELENGTH(FSideHem, SideFrontHem)
			End If

			GetLayer(iLayerNum, colLayerColor, 1)

			' Only FlareDepth against zero and LFDartLength is tested here; dAngle and HipPoint
			' keep the values set by the branch above. The centre panel's dart-line edge turns by
			' -dAngle, mirroring the side panel's +dAngle.
			If udtSetting.FlareDepth = 0 Then 'The Flare Depth is 0
				Select Case giGarmentType
					Case 3
						'Do nothing
					Case Else
						AddLineBP(WaistRightDart, FLDartPoint)
				End Select

				FilledRectangleMarking(FLDartPoint)
				FCenterHem.X = FLDartPoint.X
				FCenterHem.Y = FrontFinLength
				LegLength = LINELENGTH(FLDartPoint, FCenterHem)
				LinePt(FLDartPoint, FCenterHem, LegLength, -dAngle, FCenterHem)

				FCenterHem.Y = CfHem.Y
				AddLineBP(FLDartPoint, FCenterHem)

			ElseIf udtSetting.FlareDepth <= udtSetting.LFDartLength Then
				Select Case giGarmentType
					Case 3
						'Do nothing
					Case Else
						AddLineBP(WaistRightDart, FLDartPoint)
				End Select

				FilledRectangleMarking(FLDartPoint)
				FCenterHem.X = FLDartPoint.X
				FCenterHem.Y = FrontFinLength
				LegLength = LINELENGTH(FLDartPoint, FCenterHem)
				LinePt(FLDartPoint, FCenterHem, LegLength, -dAngle, FCenterHem)
				FCenterHem.Y = CfHem.Y
				AddLineBP(FLDartPoint, FCenterHem)
			Else
				Select Case giGarmentType
					Case 3
						'Do nothing
					Case Else
						AddLineBP(WaistRightDart, FLDartPoint)
				End Select

				FilledRectangleMarking(FLDartPoint)
				AddLineBP(FLDartPoint, HipPoint)
				FCenterHem.X = HipPoint.X
				FCenterHem.Y = FrontFinLength
				LegLength = LINELENGTH(HipPoint, FCenterHem)
				LinePt(HipPoint, FCenterHem, LegLength, -dAngle, FCenterHem)
				FCenterHem.Y = CfHem.Y
				AddLineBP(HipPoint, FCenterHem)
			End If

			' TrainStyle 1 hands all hem points to the cut-on-train routine. Otherwise the centre
			' hem is drawn and added to gdFHemline, and the seam-allowance hem is drawn only when
			' SeamAll is positive.
			Select Case udtStyle.TrainStyle
				Case 1
					CutOnTrainFlaredPrincessFront(CfHem, FCenterHem, SideFrontHem, HipPoint, SideWaist, FSideHem)
				Case Else
					DrawHemline(CfHem, FCenterHem)
					gdFHemline = gdFHemline + LINELENGTH(CfHem, FCenterHem)

					If udtSetting.SeamAll > 0 Then _
						DrawFlaredGoredFrontHemline(CfHem, WaistRightDart, WaistLeftDart, SideWaist, FCenterHem, SideFrontHem, FSideHem)
			End Select

		Catch ex As Exception
'UPGRADE_WARNING: Couldn't resolve default property of object getCurrentMethod(). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
			GeneralError(System.Reflection.MethodBase.GetCurrentMethod.Name, ex)
		End Try
	End Sub

	''' <summary>
	''' Mirror of the front sub for the back panels, with these differences: the side hip is
	''' measured in from -gdBodyWidth, layers 8 and 2 are used, the rotation signs are swapped,
	''' circle markers replace rectangles, and gdBHemlineExt is added to the hem length.
	''' </summary>
	Friend Sub SheathPrincessFlaredSkirtBack(ByVal BUDartPoint As modStructures.Point2d, ByVal WaistLeftDart As modStructures.Point2d, ByVal WaistRightDart As modStructures.Point2d, BSideWaist As modStructures.Point2d, BHip As Double)

		Try
			Dim HipPoint, SideWaist As modStructures.Point2d

			' Only the "15th Kirtle" style adds TrainLength, and only to the back length.
			Select Case udtStyle.StyleName
				Case Is = "15th Kirtle"
					BackFinLength = -(udtSetting.FinLength + udtSetting.TrainLength)
				Case Else
					BackFinLength = -udtSetting.FinLength
			End Select

			BLDartPoint.X = BUDartPoint.X
			BLDartPoint.Y = -udtSetting.LBDartLength

			' For example, gdBodyWidth 20 and BHip 9 put the back side hip at X = -11.
			BSideHip.X = -(gdBodyWidth - BHip)
			BSideHip.Y = -udtSetting.HipDepth

			GetLayer(iLayerNum, colLayerColor, 8)

			'Find the center back hemline with no extra seam allowance
			CalcBackSkirtHemline(CbHem, BSideHip, BSideHem)

			BackFinLength = BackFinLength - udtSetting.CbExtension

			SideBackHem.X = BLDartPoint.X
			SideBackHem.Y = BackFinLength

			If SideBackHem.Y >= BLDartPoint.Y Then BLDartPoint.Y = BLDartPoint.Y + 0.5

			If udtSetting.FlareDepth = 0 Then 'The Flare Depth is 0
				HipPoint.X = BLDartPoint.X
				HipPoint.Y = BLDartPoint.Y
				SideWaist.X = BSideWaist.X
				SideWaist.Y = BSideWaist.Y
				dpP1.X = BSideWaist.X
				dpP1.Y = SideBackHem.Y
				' Back angles are mirrored: the side seam turns by +dAngle and the dart-line edges
				' by -dAngle.
				dAngle = INCHtoRAD(BSideWaist, dpP1, udtSetting.HemFlare / 3)

				Select Case giGarmentType
					Case 3
						'Do nothing
					Case Else
						AddLineBP(WaistRightDart, BLDartPoint)
				End Select

				FilledCircleMarking(BLDartPoint)

				' BSideHem is not assigned in this sub before this point, so it is rotated from
				' whatever value it holds after CalcBackSkirtHemline.
				LegLength = LINELENGTH(BSideHem, BSideWaist)
				LinePt(BSideWaist, BSideHem, LegLength, dAngle, BSideHem)

				If udtSetting.CbExtension = 0 Then BSideHem.Y = CbHem.Y
				If BSideWaist.Y <> BSideHem.Y Then AddLineBP(BSideWaist, BSideHem)

				LegLength = LINELENGTH(HipPoint, SideBackHem)
				LinePt(HipPoint, SideBackHem, LegLength, -dAngle, SideBackHem)
				SideBackHem.Y = CbHem.Y
				AddLineBP(HipPoint, SideBackHem)

			ElseIf udtSetting.FlareDepth < udtSetting.HipDepth Then
				HipPoint.X = BLDartPoint.X
				HipPoint.Y = BLDartPoint.Y

				dpP1.X = BSideHip.X
				dpP1.Y = BSideHip.Y + 0.25
				' Same arc construction as the front: a point 0.25 above the side hip shapes the
				' curve, and SideWaist lies FlareDepth along it.
				LocatePtArc(BSideWaist, dpP1, BSideHip, udtSetting.FlareDepth, SideWaist)
				dpP1.X = SideWaist.X
				dpP1.Y = SideWaist.Y + 0.25
				AddArcBP(BSideWaist, dpP1, SideWaist)

				dpP1.X = SideWaist.X
				dpP1.Y = SideBackHem.Y
				dAngle = INCHtoRAD(SideWaist, dpP1, udtSetting.HemFlare / 3)

				LegLength = LINELENGTH(SideWaist, dpP1)
				LinePt(SideWaist, dpP1, LegLength, dAngle, BSideHem)

				If udtSetting.CbExtension = 0 Then BSideHem.Y = CbHem.Y

				AddLineBP(SideWaist, BSideHem)
				AddLineBP(WaistRightDart, BLDartPoint)

				If udtSetting.FlareDepth >= udtSetting.LBDartLength Then
					HipPoint.X = BLDartPoint.X
					HipPoint.Y = BLDartPoint.Y

					LegLength = LINELENGTH(HipPoint, SideBackHem)
					LinePt(HipPoint, SideBackHem, LegLength, -dAngle, SideBackHem)
					AddLineBP(WaistRightDart, BLDartPoint)

					SideBackHem.Y = CbHem.Y
					AddLineBP(HipPoint, SideBackHem)
					FilledCircleMarking(BLDartPoint)
				Else
					HipPoint.X = BLDartPoint.X
					HipPoint.Y = BLDartPoint.Y
					LegLength = LINELENGTH(HipPoint, SideBackHem)
					LinePt(HipPoint, SideBackHem, LegLength, -dAngle, SideBackHem)
					AddLineBP(WaistRightDart, BLDartPoint)

					SideBackHem.Y = CbHem.Y
					AddLineBP(HipPoint, SideBackHem)
					FilledCircleMarking(BLDartPoint)
				End If
			ElseIf udtSetting.FlareDepth = udtSetting.HipDepth Then
				SideWaist.X = BSideHip.X
				SideWaist.Y = BSideHip.Y

				dpP1.X = BSideHip.X
				dpP1.Y = BSideHip.Y + 0.25
				AddArcBP(BSideWaist, dpP1, BSideHip)

				dpP1.X = BSideHip.X
				dpP1.Y = SideBackHem.Y
				' The flare is measured from the side hip, which here is also SideWaist.
				dAngle = INCHtoRAD(BSideHip, dpP1, udtSetting.HemFlare / 3)

				LegLength = LINELENGTH(BSideHip, dpP1)
				LinePt(BSideHip, dpP1, LegLength, dAngle, BSideHem)
				If udtSetting.CbExtension = 0 Then BSideHem.Y = CbHem.Y
				AddLineBP(BSideHip, BSideHem)

				If udtSetting.FlareDepth >= udtSetting.LBDartLength Then
					HipPoint.X = BLDartPoint.X
					HipPoint.Y = BSideHip.Y
					LegLength = LINELENGTH(HipPoint, SideBackHem)
					LinePt(HipPoint, SideBackHem, LegLength, -dAngle, SideBackHem)
					AddLineBP(WaistRightDart, BLDartPoint)
					AddLineBP(BLDartPoint, HipPoint)
					SideBackHem.Y = CbHem.Y
					AddLineBP(HipPoint, SideBackHem)
					FilledCircleMarking(BLDartPoint)
				Else
					HipPoint.Y = BLDartPoint.Y
					LegLength = LINELENGTH(HipPoint, SideBackHem)
					LinePt(HipPoint, SideBackHem, LegLength, -dAngle, SideBackHem)
					AddLineBP(WaistRightDart, BLDartPoint)
					SideBackHem.Y = CbHem.Y
					AddLineBP(HipPoint, SideBackHem)
					FilledCircleMarking(BLDartPoint)
				End If
			ElseIf udtSetting.FlareDepth > udtSetting.HipDepth Then
				dpP1.X = BSideHip.X
				dpP1.Y = BSideHip.Y + 0.25
				AddArcBP(BSideWaist, dpP1, BSideHip)

				'Locate the HemPoint
				'Locate the Bhem point => position is inside the hem
				Locate(BSideHip, BSideHem, udtSetting.FlareDepth - udtSetting.HipDepth, SideWaist)
				AddLineBP(BSideHip, SideWaist)

				dpP1.X = SideWaist.X
				dpP1.Y = SideBackHem.Y
				dAngle = INCHtoRAD(SideWaist, dpP1, udtSetting.HemFlare / 3)

				LegLength = LINELENGTH(SideWaist, dpP1)
				LinePt(SideWaist, dpP1, LegLength, dAngle, BSideHem)
				If udtSetting.CbExtension = 0 Then BSideHem.Y = CbHem.Y
				AddLineBP(SideWaist, BSideHem)
				AddLineBP(WaistRightDart, BLDartPoint)
				FilledCircleMarking(BLDartPoint)

				HipPoint.X = BLDartPoint.X
				HipPoint.Y = SideWaist.Y
				AddLineBP(BLDartPoint, HipPoint)

				LegLength = LINELENGTH(HipPoint, SideBackHem)
				LinePt(HipPoint, SideBackHem, LegLength, -dAngle, SideBackHem)
				SideBackHem.Y = CbHem.Y
				AddLineBP(HipPoint, SideBackHem)
			End If

			' The back hem arc passes 0.25 to the right of SideBackHem, mirroring the front, and
			' gdBHemlineExt is added to either hem length.
			If udtSetting.CbExtension <> 0 Then
				dpP0.X = SideBackHem.X + 0.25
				dpP0.Y = SideBackHem.Y
				AddArcBP(BSideHem, dpP0, SideBackHem)
				gdBHemline = LENGTHOFARC(SideBackHem, dpP0, BSideHem) + gdBHemlineExt
			Else
				DrawHemline(BSideHem, SideBackHem)
				gdBHemline = LINELENGTH(SideBackHem, BSideHem) + gdBHemlineExt
			End If
			' Centre-back panel lines go on layer 2.
			GetLayer(iLayerNum, colLayerColor, 2)

			If udtSetting.FlareDepth = 0 Then 'The Flare Depth is 0
				Select Case giGarmentType
					Case 3
						'Do nothing
					Case Else
						AddLineBP(WaistLeftDart, BLDartPoint)
				End Select

				FilledCircleMarking(BLDartPoint)
				BCenterHem.X = BLDartPoint.X
				BCenterHem.Y = BackFinLength
				LegLength = LINELENGTH(BLDartPoint, BCenterHem)
				LinePt(BLDartPoint, BCenterHem, LegLength, dAngle, BCenterHem)

				BCenterHem.Y = CbHem.Y
				AddLineBP(BLDartPoint, BCenterHem)

			ElseIf udtSetting.FlareDepth <= udtSetting.LBDartLength Then
				AddLineBP(WaistLeftDart, BLDartPoint)
				FilledCircleMarking(BLDartPoint)
				BCenterHem.X = BLDartPoint.X
				BCenterHem.Y = BackFinLength
				LegLength = LINELENGTH(BLDartPoint, BCenterHem)
				LinePt(BLDartPoint, BCenterHem, LegLength, dAngle, BCenterHem)
				BCenterHem.Y = CbHem.Y
				AddLineBP(BLDartPoint, BCenterHem)
			Else
				AddLineBP(WaistLeftDart, BLDartPoint)
				FilledCircleMarking(BLDartPoint)

				' Only X is set here; Y keeps the depth given to HipPoint by the flare branch
				' above.
				HipPoint.X = BLDartPoint.X
				AddLineBP(BLDartPoint, HipPoint)
				BCenterHem.X = HipPoint.X
				BCenterHem.Y = BackFinLength
				LegLength = LINELENGTH(HipPoint, BCenterHem)
				LinePt(HipPoint, BCenterHem, LegLength, dAngle, BCenterHem)

				BCenterHem.Y = CbHem.Y
				AddLineBP(HipPoint, BCenterHem)
			End If

			Select Case udtStyle.TrainStyle
				Case 1
					CutOnTrainFlaredPrincessBack(CbHem, BCenterHem, SideBackHem, HipPoint, SideWaist, BSideHem)
				Case Else
					' CbHem is reset to the body-width edge at the full back length, extension
					' included, replacing the value from CalcBackSkirtHemline. gdHemLength keeps
					' the centre hem length on its own, before it is added to gdBHemline.
					CbHem.X = -gdBodyWidth
					CbHem.Y = BackFinLength
					DrawHemline(CbHem, BCenterHem)
					gdHemLength = LINELENGTH(CbHem, BCenterHem)
					gdBHemline = gdBHemline + gdHemLength

					If udtSetting.SeamAll > 0 Then _
						DrawFlaredGoredBackHemline(CbHem, WaistLeftDart, WaistRightDart, SideWaist, BCenterHem, SideBackHem, BSideHem)
			End Select

		Catch ex As Exception
'UPGRADE_WARNING: Couldn't resolve default property of object getCurrentMethod(). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
			GeneralError(System.Reflection.MethodBase.GetCurrentMethod.Name, ex)
		End Try
	End Sub
End Module
