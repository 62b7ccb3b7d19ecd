''' <summary>
''' Draws the hem edge of front and back pattern pieces on the active CAD layers. The caller picks
''' one entry method per body style: straight, side placket, flared, gored, shirt tail or weskit.
''' Every method except DrawStraightActionPleatBackHemline first loads FinLength and HemAllowance
''' through GetShirtFinLength, and most also load hip widths through GetHip. The method then places
''' the side hem point, branches on udtStyle.HemShape, and emits lines, arcs, seam-allowance lines
''' and markings. Front pieces put centre front at X = 0 and back pieces put centre back at X =
''' -gdBodyWidth. Hem lengths go out through globals such as gdFHemline, gdBHemline and gdHemLength,
''' and some methods read point fields left by an earlier call.
''' </summary>
Module modHemlines
	''' <summary>
	''' Waist ends of the two dart legs in the gored methods, recomputed before each use as the dart
	''' position plus or minus dDartWidth. With FTorsoDartPosition 5 and dDartWidth 0.5, the front
	''' left leg sits at X -5.5 and the right leg at X -4.5.
	''' </summary>
	Private WaistLeftDart As New Point2d
	Private WaistRightDart As New Point2d
	Private dDartWidth As Double
	Private FSideHip As New Point2d
	Private BSideHip As New Point2d
	''' <summary>
	''' Scratch points shared by every method and overwritten freely between draw calls. Their
	''' values carry no meaning from one method to the next.
	''' </summary>
	Private dpP0 As New Point2d
	Private dpP1 As New Point2d
	Private dpP2 As New Point2d
	''' <summary>
	''' Hem end where both dart legs meet. In the gored methods it splits the hem into a centre
	''' panel and a side panel, which are drawn on different layers.
	''' </summary>
	Private LDartPoint As New Point2d
	''' <summary>
	''' Filled by GetShirtFinLength together with FinLength. WeskitGoredHemlineFront overwrites it
	''' with SeamAll, and that value stays here until the next GetShirtFinLength call.
	''' </summary>
	Private HemAllowance As Double
	Private LegLength As Double
	''' <summary>
	''' Centre-back hem point. StraightHemlineBack and DrawStraightActionPleatBackHemline declare
	''' their own CbHem, so only the side placket back and the gored back methods write this field.
	''' </summary>
	Private CbHem As New Point2d
	Private dAngle As Double
	''' <summary>
	''' Side-seam end of the front hem. The tummy adjustment and the flare angle move it, and the
	''' gored tummy branch also shifts it by SeamAll. After a call it can therefore differ from
	''' (-FHip, FinLength).
	''' </summary>
	Private FSideHem As New Point2d
	Private BSideHem As New Point2d
	Private CenterHem As New Point2d
	''' <summary>
	''' Only FlaredHemlineFront fills these, through GetChest. FlaredHemlineBack reads BChest
	''' without refreshing it, so its HemShape 2 curve uses whatever the last front call stored.
	''' </summary>
	Private FChest As Double
	Private BChest As Double
	''' <summary>
	''' In the gored flared methods these are set 0.5 off the armhole-depth X (+0.5 front, -0.5
	''' back) on the waist line Y = 0. Only the HemShape 2 construction reads them.
	''' </summary>
	Private BSideWaist As New Point2d
	Private FSideWaist As New Point2d
	''' <summary>
	''' Working points for midpoints and split points in the shirt-tail and HemShape 2 curves. Some
	''' methods reuse them as plain scratch points.
	''' </summary>
	Private P0 As New Point2d
	Private P1 As New Point2d
	Private P2 As New Point2d
	''' <summary>
	''' Finished hem Y from GetShirtFinLength. The shirt-tail methods subtract CfExtension or
	''' CbExtension from it in place, and the reduced value stays in the field after they return.
	''' </summary>
	Private FinLength As Double
	''' <summary>
	''' Front side hem lies at X = -FHip and back side hem at X = -(gdBodyWidth - BHip).
	''' FlaredHemlineBack and both gored flared methods read these without calling GetHip, so they
	''' depend on the previous GetHip call.
	''' </summary>
	Private FHip As Double
	Private BHip As Double

	''' <summary>
	''' Front hem for a straight body. The Side Placket style is handed whole to
	''' SheathStraightSkirtSidePleatFront on layer 100. HemShape 4 draws the hem only as far as X =
	''' -3. HemShape 5 puts the side point 3 past FinLength, with a rounded corner and a rectangle
	''' marker. Every other shape draws a full hem to centre front, sets gdFHemline, and may add
	''' seam-allowance lines.
	''' </summary>
	Friend Sub StraightHemlineFront(ByVal FArmDepth As Point2d, ByVal ArmscyeTop As Point2d)
		Dim dWaist As Double
		Dim dBackWaist As Double

		If udtStyleText.UStyle = "Side Placket" Then
			SheathStraightSkirtSidePleatFront(FArmDepth, ArmscyeTop, 100, colUFront)
			Return
		End If

		gActiveCAD.SetLayer(-1, 100)
		gActiveCAD.SetColor(-1, colUFront)
		GetShirtFinLength(FinLength, HemAllowance)
		GetWaist(dWaist, dBackWaist)
		GetHip(FHip, BHip)

		Dim WaistPoint As Point2d
		Dim HipPoint As Point2d

		Select Case udtStyle.WaistFit
			Case 3
				WaistPoint.X = FArmDepth.X
			Case Else
				WaistPoint.X = -FHip
		End Select

		WaistPoint.Y = -udtSetting.HipDepth
		HipPoint.X = WaistPoint.X
		HipPoint.Y = WaistPoint.Y + 0.25
		FSideWaist.X = -dWaist
		FSideWaist.Y = 0.0#

		Select Case udtStyle.HemShape
			Case 4
				FSideHem.X = -FHip
				FSideHem.Y = FinLength

				' The tummy adjustment passes LinePt the current ArmscyeTop-to-hem distance and
				' the negated gdTummyAdjAngle, and replaces FSideHem with the result. Locate then
				' puts FSideHem gdFSideseamLength along the line from FArmDepth, so the side seam
				' keeps that length.
				If udtSetting.TummyAdj > 0 Then
					LegLength = LINELENGTH(ArmscyeTop, FSideHem)
					LinePt(ArmscyeTop, FSideHem, LegLength, -gdTummyAdjAngle, FSideHem)
					Locate(FArmDepth, FSideHem, gdFSideseamLength, FSideHem)
				End If

				' WaitFit 3 is the only case that draws the side seam from the armhole depth down
				' to the hem here. Other fits leave the side seam to other code.
				If udtStyle.WaistFit = 3 Then
					AddLineBP(FArmDepth, FSideHem)
				End If

				' Once CfExtension lowers the centre or the tummy adjustment moves the side, the
				' two hem ends no longer share a Y. An arc therefore replaces the straight line,
				' with its middle point 0.25 beside the end point on the same Y.
				If udtSetting.CfExtension > 0 Or udtSetting.TummyAdj > 0 Then
					dpP0.X = -3.0#
					dpP0.Y = FinLength - udtSetting.CfExtension
					dpP1.X = -3.25
					dpP1.Y = FinLength - udtSetting.CfExtension
					AddArcBP(dpP0, dpP1, FSideHem)
				Else
					dpP1.X = -3.0#
					dpP1.Y = FinLength
					AddLineBP(FSideHem, dpP1)
				End If
			Case 5
				gdpFArmDepth.X = FArmDepth.X
				gdpFArmDepth.Y = FArmDepth.Y
				' Example with FHip 10 and FinLength 20: FSideHem is (-10, 23). The corner arc
				' runs from (-7, 20) through (-7.25, 20) to the side, and the straight hem runs
				' from (0, 20) to (-7, 20).
				FSideHem.X = -FHip
				FSideHem.Y = FinLength + 3

				If udtStyle.WaistFit = 3 Then
					AddLineBP(FArmDepth, FSideHem)
				End If

				dpP0.X = FSideHem.X + 3.0#
				dpP0.Y = FinLength
				dpP1.X = FSideHem.X + 2.75
				dpP1.Y = FinLength
				AddArcBP(dpP0, dpP1, FSideHem)
				dpP0.X = 0.0#
				dpP0.Y = FinLength
				dpP1.X = FSideHem.X + 3.0#
				dpP1.Y = FinLength

				AddLineBP(dpP0, dpP1)
				RectangleMarking(FSideHem)
			Case Else
				FSideHem.X = -FHip
				FSideHem.Y = FinLength

				If udtSetting.TummyAdj > 0 Then
					' Banded Tank shortens the kept side-seam length by 2; every other style keeps
					' the full gdFSideseamLength.
					If udtStyleText.UStyle = "Banded Tank" Then
						LegLength = LINELENGTH(ArmscyeTop, FSideHem)
						LinePt(ArmscyeTop, FSideHem, LegLength, -gdTummyAdjAngle, FSideHem)
						Locate(FArmDepth, FSideHem, gdFSideseamLength - 2.0#, FSideHem)
					Else
						LegLength = LINELENGTH(ArmscyeTop, FSideHem)
						LinePt(ArmscyeTop, FSideHem, LegLength, -gdTummyAdjAngle, FSideHem)
						Locate(FArmDepth, FSideHem, gdFSideseamLength, FSideHem)
					End If
				End If

				If udtStyle.WaistFit = 3 Then
					AddLineBP(FArmDepth, FSideHem)
				End If

				If udtSetting.CfExtension > 0 Or udtSetting.TummyAdj > 0 Then
					dpP0.X = 0.0#
					dpP0.Y = FinLength - udtSetting.CfExtension
					dpP1.X = -0.25
					dpP1.Y = FinLength - udtSetting.CfExtension

					' HemlineTreatment 0 and 6 route the curve through DrawHemlineCurve, while
					' other treatments draw a plain arc. Both use the same three points.
					If udtStyle.HemlineTreatment = 0 Or udtStyle.HemlineTreatment = 6 Then
						DrawHemlineCurve(dpP0, dpP1, FSideHem)
					Else
						AddArcBP(dpP0, dpP1, FSideHem)
					End If

					' gdFHemline is the drawn hem length plus gdFHemlineExt, so later code that
					' reads it gets the extended value.
					gdFHemline = LENGTHOFARC(FSideHem, dpP1, dpP0) + gdFHemlineExt
				Else
					dpP1.X = 0.0#
					dpP1.Y = FinLength
					DrawHemline(FSideHem, dpP1)
					gdFHemline = LINELENGTH(FSideHem, dpP1) + gdFHemlineExt
				End If

				' Garment type 1 gets no hem seam-allowance lines from this method, whatever
				' SeamAll holds.
				If giGarmentType <> 1 Then
					If udtSetting.SeamAll > 0 Then
						' With an extension or tummy adjustment the allowance follows the curved
						' hem, offset HemAllowance from it. A short vertical line then closes it
						' at the side, offset SeamAll outward.
						If udtSetting.CfExtension > 0 Or udtSetting.TummyAdj > 0 Then
							dpP0.X = FSideHem.X - udtSetting.SeamAll
							dpP0.Y = FSideHem.Y - HemAllowance
							dpP1.X = -0.25
							dpP1.Y = FinLength - udtSetting.CfExtension - HemAllowance
							dpP2.X = 0.0#
							dpP2.Y = FinLength - udtSetting.CfExtension - HemAllowance
							DrawHemlineSeamCurve(dpP0, dpP1, dpP2)
							dpP0.X = FSideHem.X - udtSetting.SeamAll
							dpP0.Y = FSideHem.Y
							dpP1.X = FSideHem.X - udtSetting.SeamAll
							dpP1.Y = FSideHem.Y - HemAllowance
							DrawHemlineSeam(dpP0, dpP1)
						Else
							' Example with FHip 10, SeamAll 0.625, HemAllowance 1.5 and FinLength
							' 20: a vertical line runs from (-10.625, 20) to (-10.625, 18.5), then
							' the allowance line runs across to (0, 18.5).
							dpP0.X = FSideHem.X - udtSetting.SeamAll
							dpP0.Y = FinLength
							dpP1.X = FSideHem.X - udtSetting.SeamAll
							dpP1.Y = FinLength - HemAllowance
							DrawHemlineSeam(dpP0, dpP1)
							dpP0.X = FSideHem.X - udtSetting.SeamAll
							dpP0.Y = FinLength - HemAllowance
							dpP1.X = 0.0#
							dpP1.Y = FinLength - udtSetting.CfExtension - HemAllowance
							DrawHemlineSeam(dpP0, dpP1)
						End If
					End If
				End If
		End Select
	End Sub
	''' <summary>
	''' Back hem for a straight body, mirroring StraightHemlineFront with centre back at X =
	''' -gdBodyWidth. giComponentFlag 2 draws on the back facing layer 139 instead of layer 104. The
	''' local CbHem hides the module field, so this method leaves that field untouched.
	''' </summary>
	Friend Sub StraightHemlineBack(ByVal BArmDepth As Point2d)
		If udtStyleText.UStyle = "Side Placket" Then
			SheathStraightSkirtSidePleatBack(BArmDepth, 104, colUBack)
			Return
		End If

		Dim CbHem As Point2d
		Dim WaistPoint As Point2d

		Select Case giComponentFlag

			Case 2
				gActiveCAD.SetLayer(-1, 139)
				gActiveCAD.SetColor(-1, colFacingBack)
			Case Else
				gActiveCAD.SetLayer(-1, 104)
				gActiveCAD.SetColor(-1, colUBack)
		End Select

		GetShirtFinLength(FinLength, HemAllowance)
		GetHip(FHip, BHip)
		CbHem.X = -gdBodyWidth
		CbHem.Y = FinLength

		Select Case udtStyle.WaistFit
			Case 3
				WaistPoint.X = BArmDepth.X
			Case Else
				WaistPoint.X = -(gdBodyWidth - BHip)
		End Select

		WaistPoint.Y = -udtSetting.HipDepth
		Select Case udtStyle.HemShape
			Case 4
				BSideHem.X = -(gdBodyWidth - BHip)
				BSideHem.Y = FinLength

				If udtStyle.WaistFit = 3 Then
					AddLineBP(BArmDepth, BSideHem)
				End If

				DrawHemline(BSideHem, CbHem)
				gdBHemline = LINELENGTH(CbHem, BSideHem)

				If udtSetting.SeamAll > 0 Then
					dpP0.X = BSideHem.X + udtSetting.SeamAll
					dpP0.Y = FinLength - HemAllowance
					dpP1.X = BSideHem.X + udtSetting.SeamAll
					dpP1.Y = FinLength
					DrawHemlineSeam(dpP0, dpP1)
					dpP0.X = BSideHem.X + udtSetting.SeamAll
					dpP0.Y = FinLength - HemAllowance
					dpP1.X = -gdBodyWidth
					dpP1.Y = FinLength - HemAllowance
					DrawHemlineSeam(dpP0, dpP1)
				End If
			Case 5
				gdpBArmDepth.X = BArmDepth.X
				gdpBArmDepth.Y = BArmDepth.Y
				BSideHem.X = -(gdBodyWidth - BHip)
				BSideHem.Y = FinLength
				' HemShape 5 moves only the centre-back end 3 back from FinLength. The side stays
				' at FinLength with a rounded corner, and the marker goes 3 above the side hem
				' point.
				CbHem.Y = FinLength - 3

				If udtStyle.WaistFit = 3 Then
					AddLineBP(BArmDepth, BSideHem)
				End If

				dpP0.X = BSideHem.X - 3.0#
				dpP0.Y = FinLength - 3.0#
				dpP1.X = BSideHem.X - 2.75
				dpP1.Y = FinLength - 3.0#
				AddArcBP(dpP0, dpP1, BSideHem)
				dpP1.X = BSideHem.X - 3.0#
				dpP1.Y = FinLength - 3.0#
				AddLineBP(CbHem, dpP1)
				dpP0.X = BSideHem.X
				dpP0.Y = BSideHem.Y + 3.0#
				RectangleMarking(dpP0)
			Case Else
				BSideHem.X = -(gdBodyWidth - BHip)
				BSideHem.Y = FinLength

				If udtStyle.WaistFit = 3 Then
					AddLineBP(BArmDepth, BSideHem)
				End If

				' A non-zero CbExtension lowers the centre-back end and replaces the straight hem
				' with an arc. Its middle point lies 0.25 from CbHem toward the side.
				If udtSetting.CbExtension <> 0 Then

					CbHem.Y = FinLength - udtSetting.CbExtension
					dpP1.X = CbHem.X + 0.25
					dpP1.Y = CbHem.Y
					AddArcBP(CbHem, dpP1, BSideHem)
					gdBHemline = LENGTHOFARC(BSideHem, dpP1, CbHem)
				Else
					DrawHemline(BSideHem, CbHem)
					gdBHemline = LINELENGTH(CbHem, BSideHem)
				End If

				If giGarmentType <> 1 Then
					If udtSetting.SeamAll > 0 Then
						' Seam-allowance lines are drawn only for a straight, unextended back hem.
						' An extended back gets none here.
						If udtSetting.CbExtension = 0 Then
							dpP0.X = BSideHem.X + udtSetting.SeamAll
							dpP0.Y = FinLength
							dpP1.X = BSideHem.X + udtSetting.SeamAll
							dpP1.Y = FinLength - HemAllowance
							DrawHemlineSeam(dpP0, dpP1)
							dpP0.X = -gdBodyWidth
							dpP0.Y = FinLength - HemAllowance
							dpP1.X = BSideHem.X + udtSetting.SeamAll
							dpP1.Y = FinLength - HemAllowance
							DrawHemlineSeam(dpP0, dpP1)
						End If
					End If
				End If
		End Select

		' The kick pleat is positioned from FinLength, after the hem and any seam lines, on
		' whichever layer is still active.
		If udtStyle.BKickPleat Then
			DrawBackKickPleat(FinLength)
		End If
	End Sub
	''' <summary>
	''' Side placket front. The caller supplies the layer and colour for the hem, while
	''' DrawFrontSideVent at the end always receives layer 100 and colUFront. The HemShape branches
	''' match StraightHemlineFront but have no WaitFit 3 side seam. DrawMarkings and the side vent
	''' stand in for the side seam.
	''' </summary>
	Friend Sub SheathStraightSkirtSidePleatFront(ByVal FArmDepth As Point2d, ByVal ArmscyeTop As Point2d, ByVal iLayerNum As Integer, ByVal LayerColor As Color)
		gActiveCAD.SetLayer(-1, iLayerNum)
		gActiveCAD.SetColor(-1, LayerColor)
		GetShirtFinLength(FinLength, HemAllowance)
		GetHip(FHip, BHip)
		' FSideHip goes into a module field. ShirtTailFront and WeskitHemlineFront pass the same
		' field to DrawFrontSideVent, so on those paths it holds whatever this method last stored.
		FSideHip.X = FArmDepth.X
		FSideHip.Y = -udtSetting.HipDepth

		Select Case udtStyle.HemShape
			Case 4
				FSideHem.X = -FHip
				FSideHem.Y = FinLength

				If udtSetting.TummyAdj > 0 Then
					LegLength = LINELENGTH(ArmscyeTop, FSideHem)
					LinePt(ArmscyeTop, FSideHem, LegLength, -gdTummyAdjAngle, FSideHem)
					Locate(FArmDepth, FSideHem, gdFSideseamLength, FSideHem)
				End If

				If udtSetting.CfExtension <> 0 Or udtSetting.TummyAdj > 0 Then
					dpP0.X = -3.0#
					dpP0.Y = FinLength - udtSetting.CfExtension
					dpP1.X = -3.25
					dpP1.Y = FinLength - udtSetting.CfExtension
					AddArcBP(dpP0, dpP1, FSideHem)
				Else
					dpP1.X = -3.0#
					dpP1.Y = FinLength
					AddLineBP(FSideHem, dpP1)
				End If
			Case 5
				FSideHem.X = -FHip
				FSideHem.Y = FinLength + 3

				dpP0.X = FSideHem.X + 3.0#
				dpP0.Y = FinLength
				dpP1.X = FSideHem.X + 2.75
				dpP1.Y = FinLength
				AddArcBP(dpP0, dpP1, FSideHem)
				dpP0.X = 0.0#
				dpP0.Y = FinLength
				dpP1.X = FSideHem.X + 3.0#
				dpP1.Y = FinLength
				AddLineBP(dpP0, dpP1)
				RectangleMarking(FSideHem)
			Case Else
				FSideHem.X = -FHip
				FSideHem.Y = FinLength

				If udtSetting.CfExtension <> 0 Then
					dpP0.X = 0.0#
					dpP0.Y = FinLength - udtSetting.CfExtension
					dpP1.X = -0.25
					dpP1.Y = FinLength - udtSetting.CfExtension
					AddArcBP(dpP0, dpP1, FSideHem)
					gdFHemline = LENGTHOFARC(FSideHem, dpP1, dpP0) + gdFHemlineExt
				Else
					dpP1.X = 0.0#
					dpP1.Y = FinLength
					DrawHemline(FSideHem, dpP1)
					gdFHemline = LINELENGTH(FSideHem, dpP1) + gdFHemlineExt
				End If

				If udtSetting.SeamAll > 0 Then
					' Only the horizontal allowance line is drawn here, and only when CfExtension
					' is zero. The vertical side segment is left out.
					If udtSetting.CfExtension = 0 Then
						dpP0.X = FSideHem.X - udtSetting.SeamAll
						dpP0.Y = FinLength - HemAllowance
						dpP1.X = 0.0#
						dpP1.Y = FinLength - udtSetting.CfExtension - HemAllowance
						DrawHemlineSeam(dpP0, dpP1)
					End If
				End If
		End Select

		DrawMarkings(FArmDepth, FSideHem)
		DrawFrontSideVent(FSideHem.Y, FArmDepth, FSideHip, FSideHem, 100, colUFront)
	End Sub
	''' <summary>
	''' Side placket back. It writes the module CbHem, sets BSideHip for the back vent, and sets
	''' gdBHemline for HemShape 4 and for the default shape. The kick pleat is placed from
	''' BSideHem.Y rather than FinLength.
	''' </summary>
	Friend Sub SheathStraightSkirtSidePleatBack(ByVal BArmdepth As Point2d, ByVal iLayerNum As Integer, ByVal LayerColor As Color)
		gActiveCAD.SetLayer(-1, iLayerNum)
		gActiveCAD.SetColor(-1, LayerColor)
		GetShirtFinLength(FinLength, HemAllowance)
		GetHip(FHip, BHip)
		CbHem.X = -gdBodyWidth
		CbHem.Y = FinLength
		BSideHip.X = BArmdepth.X
		BSideHip.Y = -udtSetting.HipDepth

		Select Case udtStyle.HemShape
			Case 4
				BSideHem.X = -(gdBodyWidth - BHip)
				BSideHem.Y = FinLength
				AddLineBP(BSideHem, CbHem)
				gdBHemline = LINELENGTH(CbHem, BSideHem)
			Case 5
				BSideHem.X = -(gdBodyWidth - BHip)
				BSideHem.Y = FinLength
				CbHem.Y = FinLength - 3.0#
				dpP0.X = BSideHem.X - 3.0#
				dpP0.Y = FinLength - 3.0#
				dpP1.X = BSideHem.X - 2.75
				dpP1.Y = FinLength - 3.0#
				AddArcBP(dpP0, dpP1, BSideHem)
				dpP1.X = BSideHem.X - 3.0#
				dpP1.Y = FinLength - 3.0#
				AddLineBP(CbHem, dpP1)
				dpP0.X = BSideHem.X
				dpP0.Y = BSideHem.Y + 3.0#
				RectangleMarking(dpP0)
			Case Else
				BSideHem.X = -(gdBodyWidth - BHip)
				BSideHem.Y = FinLength

				If udtSetting.CbExtension <> 0 Then
					CbHem.Y = FinLength - udtSetting.CbExtension
					dpP1.X = CbHem.X + 0.25
					dpP1.Y = CbHem.Y
					AddArcBP(CbHem, dpP1, BSideHem)
					gdBHemline = LENGTHOFARC(BSideHem, dpP1, CbHem)
				Else
					DrawHemline(BSideHem, CbHem)
					gdBHemline = LINELENGTH(CbHem, BSideHem)
				End If
		End Select

		' This allowance check runs after every HemShape branch, so it also applies to HemShapes 4
		' and 5 and uses whichever BSideHem that branch set.
		If udtSetting.SeamAll > 0 Then
			If udtSetting.CbExtension = 0 Then
				dpP0.X = -gdBodyWidth
				dpP0.Y = FinLength - HemAllowance
				dpP1.X = BSideHem.X + udtSetting.SeamAll
				dpP1.Y = FinLength - HemAllowance
				DrawHemlineSeam(dpP0, dpP1)
			End If
		End If

		DrawMarkings(BArmdepth, BSideHem)
		DrawBackSideVent(BSideHem.Y, BArmdepth, BSideHip, BSideHem, 104, colUBack)

		If udtStyle.BKickPleat Then
			DrawBackKickPleat(BSideHem.Y)
		End If
	End Sub
	''' <summary>
	''' Flared front. The side hem point starts straight down from FArmDepth at FinLength and is
	''' then swung by the flare angle. HemShape 2 draws a shirt-tail curve. HemShape 3 draws a point
	''' at the dart position and HemShape 4 stops 3 short of centre front. Other shapes curve to
	''' centre front and may add seam allowance.
	''' </summary>
	Friend Sub FlaredHemlineFront(ByVal FArmDepth As Point2d)
		gActiveCAD.SetLayer(-1, 100)
		gActiveCAD.SetColor(-1, colUFront)
		GetShirtFinLength(FinLength, HemAllowance)
		GetChest(FChest, BChest)
		GetHip(FHip, BHip)
		FSideHem.X = FArmDepth.X
		FSideHem.Y = FinLength
		dpP0.X = 0.0#
		dpP0.Y = 0.0#
		dpP1.X = 0.0#
		dpP1.Y = udtMeas.Cf
		' The flare angle comes from INCHtoRAD, given a vertical segment from the origin to (0,
		' Cf) and udtSetting.HemFlare. The front applies it negated.
		dAngle = INCHtoRAD(dpP0, dpP1, udtSetting.HemFlare)
		LegLength = LINELENGTH(FArmDepth, FSideHem)
		LinePt(FArmDepth, FSideHem, LegLength, -dAngle, FSideHem)

		Select Case udtStyle.HemShape
			Case 2
				dpP0.X = 0.0#
				dpP0.Y = FinLength
				' Example with FChest 12: the straight hem runs from centre front to X -4. P0 is
				' the midpoint of (-4, FinLength) and (-11.5, FinLength + 2), which is (-7.75,
				' FinLength + 1). Two arcs meet at P0: one to (-4, FinLength) and one to
				' (FArmDepth.X, FinLength + 2).
				dpP1.X = -(FChest / 3.0#)
				dpP1.Y = FinLength
				AddLineBP(dpP0, dpP1)
				dpP0.X = -(FChest / 3.0#)
				dpP0.Y = FSideHem.Y
				dpP1.X = -(FChest - 0.5)
				dpP1.Y = FSideHem.Y + 2.0#
				LocateMid(dpP0, dpP1, P0)
				dpP1.X = -(FChest / 3.0# + 0.25)
				dpP1.Y = FinLength
				dpP2.X = -(FChest / 3.0#)
				dpP2.Y = FinLength
				AddArcBP(P0, dpP1, dpP2)
				dpP1.X = FArmDepth.X + 0.5
				dpP1.Y = FSideHem.Y + 2.0#
				dpP2.X = FArmDepth.X
				dpP2.Y = FSideHem.Y + 2.0#
				AddArcBP(P0, dpP1, dpP2)
				' P0 is reused as the point 2 back from the flared side hem toward FArmDepth. The
				' side seam stops there and a short line joins it to the shirt-tail corner.
				Locate(FSideHem, FArmDepth, 2.0#, P0)
				AddLineBP(FArmDepth, P0)
				dpP2.X = FArmDepth.X
				dpP2.Y = FSideHem.Y + 2.0#
				AddLineBP(dpP2, P0)
			Case 3
				AddLineBP(FArmDepth, FSideHem)
				dpP0.X = -udtSetting.FTorsoDartPosition
				dpP0.Y = FinLength - 1.5
				dpP1.X = 0.0#
				dpP1.Y = FinLength
				AddLineBP(dpP0, dpP1)
				dpP0.X = -udtSetting.FTorsoDartPosition
				dpP0.Y = FinLength - 1.5
				dpP1.X = -(udtSetting.FTorsoDartPosition + 0.25)
				dpP1.Y = FinLength - 1.375
				AddArcBP(dpP0, dpP1, FSideHem)
			Case 4
				AddLineBP(FArmDepth, FSideHem)
				' HemShapes 4 and default take the centre Y from udtSetting.FinLength and
				' CfExtension directly, negated, rather than from the FinLength field.
				CenterHem.X = -3.0#
				CenterHem.Y = -(udtSetting.FinLength + udtSetting.CfExtension)
				AddLineBP(CenterHem, FSideHem)
			Case Else
				AddLineBP(FArmDepth, FSideHem)
				CenterHem.X = 0.0#
				CenterHem.Y = -(udtSetting.FinLength + udtSetting.CfExtension)
				dpP1.X = -3.0#
				dpP1.Y = -(udtSetting.FinLength + udtSetting.CfExtension)
				DrawHemlineCurve(FSideHem, dpP1, CenterHem)
				gdFHemline = LENGTHOFARC(FSideHem, dpP1, CenterHem) + gdFHemlineExt

				If udtSetting.SeamAll > 0 Then
					DrawFlaredFrontHemline(FArmDepth, FSideHem, CenterHem)
				End If
		End Select
	End Sub
	''' <summary>
	''' Flared back. It uses the positive flare angle, the opposite sign from the front, because the
	''' back side seam lies on the other side of its centre line. dpP1, preset 3 in from centre
	''' back, is the middle point of the HemShape 3, 4 and default curves.
	''' </summary>
	Friend Sub FlaredHemlineBack(ByVal BArmDepth As Point2d)

		Select Case giComponentFlag

			Case 2
				gActiveCAD.SetLayer(-1, 139)
				gActiveCAD.SetColor(-1, colFacingBack)
			Case Else
				gActiveCAD.SetLayer(-1, 104)
				gActiveCAD.SetColor(-1, colUBack)
		End Select

		GetShirtFinLength(FinLength, HemAllowance)
		BSideHem.X = BArmDepth.X
		BSideHem.Y = FinLength
		dpP0.X = 0.0#
		dpP0.Y = 0.0#
		dpP1.X = 0.0#
		dpP1.Y = udtMeas.Cf
		dAngle = INCHtoRAD(dpP0, dpP1, udtSetting.HemFlare)
		LegLength = LINELENGTH(BArmDepth, BSideHem)
		LinePt(BArmDepth, BSideHem, LegLength, dAngle, BSideHem)
		CenterHem.X = -gdBodyWidth
		CenterHem.Y = FinLength
		dpP1.X = -(gdBodyWidth - 3.0#)
		dpP1.Y = FinLength

		Select Case udtStyle.HemShape
			Case 2
				dpP0.X = -gdBodyWidth
				dpP0.Y = FinLength - 2.0#
				' BChest is read from the module field, which FlaredHemlineFront's GetChest call
				' fills.
				dpP1.X = -(gdBodyWidth - BChest / 3.0#)
				dpP1.Y = FinLength - 2.0#
				AddLineBP(dpP0, dpP1)
				dpP0.X = -gdBodyWidth
				dpP0.Y = FinLength - 2.0#
				dpP1.X = -gdBodyWidth
				dpP1.Y = FinLength
				' In HemShape 2 the centre back is lowered by 2. DrawCB adds the 2-long
				' centre-back edge up to FinLength, and with SeamAll a further SeamAll beyond it.
				DrawCB(dpP0, dpP1)
				dpP0.X = BArmDepth.X - 0.5
				dpP0.Y = FinLength + 2.0#
				dpP1.X = -(gdBodyWidth - BChest / 3.0#)
				dpP1.Y = FinLength - 2.0#
				LocateMid(dpP0, dpP1, P0)
				dpP0.X = BArmDepth.X
				dpP0.Y = FinLength + 2.0#
				dpP1.X = BArmDepth.X - 0.5
				dpP1.Y = FinLength + 2.0#
				AddArcBP(dpP0, dpP1, P0)
				dpP0.X = -(gdBodyWidth - BChest / 3.0#)
				dpP0.Y = FinLength - 2.0#
				dpP1.X = -(gdBodyWidth - (BChest / 3.0# + 0.25))
				dpP1.Y = FinLength - 2.0#
				AddArcBP(dpP0, dpP1, P0)
				Locate(BSideHem, BArmDepth, 2.0#, P1)
				AddLineBP(BArmDepth, P1)
				dpP0.X = BArmDepth.X
				dpP0.Y = FinLength + 2.0#
				AddLineBP(dpP0, P1)

				If udtSetting.SeamAll > 0 Then
					dpP0.X = -gdBodyWidth
					dpP0.Y = FinLength - 2.0#
					dpP1.X = -gdBodyWidth
					dpP1.Y = FinLength - 2.0# - udtSetting.SeamAll
					DrawCB(dpP0, dpP1)
				End If
			Case 3, 4
				AddLineBP(BArmDepth, BSideHem)
				AddArcBP(CenterHem, dpP1, BSideHem)
			Case Else
				AddLineBP(BArmDepth, BSideHem)
				DrawHemlineCurve(CenterHem, dpP1, BSideHem)
				gdBHemline = LENGTHOFARC(CenterHem, dpP1, BSideHem)

				If udtSetting.SeamAll > 0 Then
					DrawFlaredBackHemline(BArmDepth, BSideHem, CenterHem)
				End If
		End Select

		If udtStyle.BKickPleat Then
			DrawBackKickPleat(FinLength)
		End If
	End Sub
	''' <summary>
	''' Gored straight front. The centre panel is drawn on layer 100 from the centre front to the
	''' right dart leg. The side panel is drawn on layer 102 from the left dart leg out to the side.
	''' Both legs end at LDartPoint, which CfExtension moves with the centre hem. Each panel gets
	''' its own hem, length and seam-allowance lines.
	''' </summary>
	Friend Sub GoredStraightHemlineFront(ByVal FArmDepth As Point2d, ByVal ArmscyeTop As Point2d)
		GetShirtFinLength(FinLength, HemAllowance)
		GetHip(FHip, BHip)
		FSideHem.X = -FHip
		FSideHem.Y = FinLength
		dDartWidth = GetFrontDartWidth()
		WaistRightDart.X = -(udtSetting.FTorsoDartPosition - dDartWidth)
		WaistRightDart.Y = 0.0#
		WaistLeftDart.X = -(udtSetting.FTorsoDartPosition + dDartWidth)
		WaistLeftDart.Y = 0.0#
		LDartPoint.X = -udtSetting.FTorsoDartPosition
		LDartPoint.Y = FinLength - udtSetting.CfExtension
		gActiveCAD.SetLayer(-1, 100)
		gActiveCAD.SetColor(-1, colUFront)
		dpP1.X = LDartPoint.X
		dpP1.Y = LDartPoint.Y + 0.25

		' With no torso darts the leg is a straight line. Otherwise it is an arc whose middle
		' point lies 0.25 further along Y than LDartPoint.
		Select Case udtStyle.NumFTorsoDarts
			Case 0
				AddLineBP(WaistRightDart, LDartPoint)
			Case Else
				AddArcBP(WaistRightDart, dpP1, LDartPoint)
		End Select

		FilledRectangleMarking(WaistRightDart)

		Select Case udtStyle.HemShape
			Case 4
				dpP0.X = -3.0#
				dpP0.Y = FinLength - udtSetting.CfExtension
				AddLineBP(dpP0, LDartPoint)
			Case Else
				dpP0.X = 0.0#
				dpP0.Y = FinLength - udtSetting.CfExtension
				DrawHemline(dpP0, LDartPoint)

				If udtSetting.SeamAll > 0 Then
					dpP0.X = LDartPoint.X - udtSetting.SeamAll
					dpP0.Y = FinLength - udtSetting.CfExtension
					dpP1.X = LDartPoint.X - udtSetting.SeamAll
					dpP1.Y = FinLength - udtSetting.CfExtension - HemAllowance
					DrawHemline(dpP0, dpP1)
					dpP0.X = LDartPoint.X - udtSetting.SeamAll
					dpP0.Y = FinLength - udtSetting.CfExtension - HemAllowance
					dpP1.X = 0.0#
					dpP1.Y = FinLength - udtSetting.CfExtension - HemAllowance
					DrawHemline(dpP0, dpP1)
				End If
		End Select

		' The side panel is switched to its own layer, so the centre and side panels stay separate
		' pieces.
		gActiveCAD.SetLayer(-1, 102)
		gActiveCAD.SetColor(-1, colUSFront)
		dpP1.X = LDartPoint.X
		dpP1.Y = LDartPoint.Y + 0.25

		Select Case udtStyle.NumFTorsoDarts
			Case 0
				AddLineBP(WaistLeftDart, LDartPoint)
			Case Else
				AddArcBP(WaistLeftDart, dpP1, LDartPoint)
		End Select

		FilledRectangleMarking(WaistLeftDart)

		Select Case udtStyle.HemShape
			Case 5
				FSideHem.X = -FHip
				FSideHem.Y = FinLength + 3

				Select Case udtStyle.WaistFit
					Case 3
						AddLineBP(FArmDepth, FSideHem)
					Case Else
				End Select

				dpP0.X = FSideHem.X + 3.0#
				dpP0.Y = FinLength
				dpP1.X = FSideHem.X + 2.75
				dpP1.Y = FinLength
				AddArcBP(dpP0, dpP1, FSideHem)
				dpP1.X = FSideHem.X + 3.0#
				dpP1.Y = FinLength
				AddLineBP(LDartPoint, dpP1)
				RectangleMarking(FSideHem)
			Case 4
				If udtSetting.TummyAdj > 0 Then
					LegLength = LINELENGTH(ArmscyeTop, FSideHem)
					LinePt(ArmscyeTop, FSideHem, LegLength, -gdTummyAdjAngle, FSideHem)
					Locate(FArmDepth, FSideHem, gdFSideseamLength, FSideHem)
				End If

				Select Case udtStyle.WaistFit
					Case 3
						AddLineBP(FArmDepth, FSideHem)
					Case Else
				End Select

				If udtSetting.CfExtension <> 0 Or udtSetting.TummyAdj > 0 Then
					dpP0.X = LDartPoint.X
					dpP0.Y = FinLength - udtSetting.CfExtension
					dpP1.X = LDartPoint.X - 0.25
					dpP1.Y = FinLength - udtSetting.CfExtension
					AddArcBP(FSideHem, dpP1, dpP0)
					' The front hem length adds -LDartPoint.X, the centre panel width, to the side
					' panel length. With FTorsoDartPosition 5 that adds 5, plus gdFHemlineExt.
					gdFHemline = LINELENGTH(FSideHem, dpP1) + -LDartPoint.X + gdFHemlineExt
				Else
					dpP1.X = LDartPoint.X
					dpP1.Y = FinLength
					AddLineBP(FSideHem, dpP1)
					gdFHemline = LINELENGTH(FSideHem, dpP1) + -LDartPoint.X + gdFHemlineExt
				End If
			Case Else
				If udtSetting.TummyAdj > 0 Then
					LegLength = LINELENGTH(ArmscyeTop, FSideHem)
					LinePt(ArmscyeTop, FSideHem, LegLength, -gdTummyAdjAngle, FSideHem)
					Locate(FArmDepth, FSideHem, gdFSideseamLength, FSideHem)
				End If

				If udtStyle.WaistFit = 3 Then
					AddLineBP(FArmDepth, FSideHem)
				End If

				If udtSetting.CfExtension <> 0 Then
					dpP0.X = LDartPoint.X
					dpP0.Y = FinLength - udtSetting.CfExtension
					dpP1.X = LDartPoint.X - 0.25
					dpP1.Y = FinLength - udtSetting.CfExtension
					AddArcBP(FSideHem, dpP1, dpP0)
					gdFHemline = LINELENGTH(FSideHem, dpP1) + -LDartPoint.X + gdFHemlineExt
				Else
					If udtSetting.TummyAdj > 0 Then
						dpP0.X = LDartPoint.X
						dpP0.Y = FinLength - udtSetting.CfExtension
						dpP1.X = LDartPoint.X - 0.25
						dpP1.Y = FinLength - udtSetting.CfExtension
						DrawHemlineCurve(FSideHem, dpP1, dpP0)
						gdFHemline = LINELENGTH(FSideHem, dpP1) + -LDartPoint.X + gdFHemlineExt

						'***TUMMY ADJUSTMENT
						Dim ptArcAllowancePoint As Point2d
						Dim ptSideSeamSeamPoint As Point2d
						Dim ptSideSeamRotatePoint As Point2d

						dpP1.X = LDartPoint.X - 3.0#
						dpP1.Y = LDartPoint.Y
						LocatePtArc(FSideHem, dpP1, LDartPoint, HemAllowance, ptArcAllowancePoint)
						LinePt(FSideHem, ptArcAllowancePoint, HemAllowance, -gdRAngle, ptArcAllowancePoint)

						Locate(FArmDepth, FSideHem, udtSetting.SeamAll, ptSideSeamSeamPoint)
						Locate(FSideHem, FArmDepth, udtSetting.SeamAll, ptSideSeamRotatePoint)
						' FArmDepth and FSideHem are both offset by SeamAll with gdRAngle.
						' FArmDepth is ByVal, so only this method's copy changes. FSideHem is the
						' module field and keeps the shifted value after the call.
						LinePt(FArmDepth, ptSideSeamSeamPoint, udtSetting.SeamAll, -gdRAngle, FArmDepth)
						LinePt(FSideHem, ptSideSeamRotatePoint, udtSetting.SeamAll, gdRAngle, FSideHem)

						Locate(FSideHem, FArmDepth, -HemAllowance, ptSideSeamSeamPoint)
						DrawHemlineSeam(FSideHem, ptSideSeamSeamPoint)
						dpP0.X = LDartPoint.X + udtSetting.SeamAll
						dpP0.Y = LDartPoint.Y - HemAllowance
						dpP1.X = LDartPoint.X - 3.0#
						dpP1.Y = LDartPoint.Y - HemAllowance
						DrawHemlineSeamCurve(dpP0, dpP1, ptArcAllowancePoint)
						DrawHemline(ptArcAllowancePoint, ptSideSeamSeamPoint)

						dpP0.X = LDartPoint.X + udtSetting.SeamAll
						dpP0.Y = LDartPoint.Y
						dpP1.X = LDartPoint.X + udtSetting.SeamAll
						dpP1.Y = LDartPoint.Y - HemAllowance
						DrawHemline(dpP0, dpP1)
					Else
						DrawHemline(FSideHem, LDartPoint)

						gdFHemline = LINELENGTH(FSideHem, LDartPoint) + -LDartPoint.X + gdFHemlineExt
					End If
				End If

				If udtSetting.SeamAll > 0 Then
					' The plain rectangle of allowance lines is drawn only when neither
					' CfExtension nor the tummy adjustment reshaped the hem. Those cases draw
					' their own lines or none.
					If udtSetting.CfExtension = 0 And udtSetting.TummyAdj = 0 Then
						dpP0.X = FSideHem.X - udtSetting.SeamAll
						dpP0.Y = FinLength
						dpP1.X = FSideHem.X - udtSetting.SeamAll
						dpP1.Y = FinLength - HemAllowance
						DrawHemline(dpP0, dpP1)
						dpP0.X = FSideHem.X - udtSetting.SeamAll
						dpP0.Y = FinLength - HemAllowance
						dpP1.X = LDartPoint.X + udtSetting.SeamAll
						dpP1.Y = FinLength - HemAllowance
						DrawHemline(dpP0, dpP1)
						dpP0.X = LDartPoint.X + udtSetting.SeamAll
						dpP0.Y = FinLength
						dpP1.X = LDartPoint.X + udtSetting.SeamAll
						dpP1.Y = FinLength - HemAllowance
						DrawHemline(dpP0, dpP1)
					End If
				End If
		End Select
	End Sub
	''' <summary>
	''' Gored straight back. The centre-back panel goes on layer 104 and the side panel on layer
	''' 105. HemShape 5 moves CbHem 3 back from FinLength, and LDartPoint.Y follows CbHem.Y, so the
	''' dart legs end at the raised hem.
	''' </summary>
	Friend Sub GoredStraightHemlineBack(ByVal BArmDepth As Point2d)
		GetShirtFinLength(FinLength, HemAllowance)
		GetHip(FHip, BHip)
		BSideHem.X = -(gdBodyWidth - BHip)
		BSideHem.Y = FinLength
		CbHem.X = -gdBodyWidth

		Select Case udtStyle.HemShape
			Case 5
				CbHem.Y = FinLength - 3.0#
			Case Else
				CbHem.Y = FinLength
		End Select

		dDartWidth = GetBackDartWidth()
		' Example with gdBodyWidth 20, BTorsoDartPosition 5 and dDartWidth 0.5: WaistLeftDart is
		' at X -15.5, nearer centre back at -20. WaistRightDart is at -14.5 and LDartPoint at -15.
		WaistRightDart.X = -(gdBodyWidth - (udtSetting.BTorsoDartPosition + dDartWidth))
		WaistRightDart.Y = 0.0#
		WaistLeftDart.X = -(gdBodyWidth - (udtSetting.BTorsoDartPosition - dDartWidth))
		WaistLeftDart.Y = 0.0#
		LDartPoint.X = -(gdBodyWidth - udtSetting.BTorsoDartPosition)
		LDartPoint.Y = CbHem.Y
		gActiveCAD.SetLayer(-1, 104)
		gActiveCAD.SetColor(-1, colUBack)
		dpP1.X = LDartPoint.X
		dpP1.Y = CbHem.Y + 0.25

		Select Case udtStyle.NumBTorsoDarts
			Case 0
				AddLineBP(WaistLeftDart, LDartPoint)
			Case Else
				AddArcBP(WaistLeftDart, dpP1, LDartPoint)
		End Select

		FilledRectangleMarking(WaistLeftDart)

		Select Case udtStyle.HemShape
			Case 5
				AddLineBP(CbHem, LDartPoint)
			Case Else
				DrawHemline(CbHem, LDartPoint)
				' gdHemLength keeps the centre-back panel hem length so the side panel can add it
				' into gdBHemline. HemShape 5 leaves gdHemLength and gdBHemline as an earlier call
				' set them.
				gdHemLength = LINELENGTH(CbHem, LDartPoint)

				If udtSetting.SeamAll > 0 Then
					dpP0.X = LDartPoint.X + udtSetting.SeamAll
					dpP0.Y = FinLength
					dpP1.X = LDartPoint.X + udtSetting.SeamAll
					dpP1.Y = FinLength - HemAllowance
					DrawHemline(dpP0, dpP1)
					dpP0.X = LDartPoint.X + udtSetting.SeamAll
					dpP0.Y = FinLength - HemAllowance
					dpP1.X = -gdBodyWidth
					dpP1.Y = FinLength - HemAllowance
					DrawHemline(dpP0, dpP1)
				End If
		End Select

		' The kick pleat is drawn while the centre-back layer 104 is still active.
		If udtStyle.BKickPleat Then
			DrawBackKickPleat(FinLength)
		End If

		gActiveCAD.SetLayer(-1, 105)
		gActiveCAD.SetColor(-1, colUSBack)
		dpP1.X = LDartPoint.X
		dpP1.Y = CbHem.Y + 0.25

		Select Case udtStyle.NumBTorsoDarts
			Case 0
				AddLineBP(WaistRightDart, LDartPoint)
			Case Else
				AddArcBP(WaistRightDart, dpP1, LDartPoint)
		End Select

		FilledRectangleMarking(WaistRightDart)

		Select Case udtStyle.HemShape
			Case 5
				BSideHem.X = -(gdBodyWidth - BHip)
				BSideHem.Y = FinLength

				Select Case udtStyle.WaistFit
					Case 3
						AddLineBP(BArmDepth, BSideHem)
					Case Else
				End Select

				dpP0.X = BSideHem.X - 3.0#
				dpP0.Y = FinLength - 3.0#
				dpP1.X = BSideHem.X - 2.75
				dpP1.Y = FinLength - 3.0#
				AddArcBP(dpP0, dpP1, BSideHem)
				dpP1.X = BSideHem.X - 3.0#
				dpP1.Y = FinLength - 3.0#
				AddLineBP(LDartPoint, dpP1)
				dpP0.X = BSideHem.X
				dpP0.Y = BSideHem.Y + 3.0#
				RectangleMarking(dpP0)
			Case Else
				Select Case udtStyle.WaistFit
					Case 3
						AddLineBP(BArmDepth, BSideHem)
					Case Else
				End Select

				DrawHemline(LDartPoint, BSideHem)
				gdBHemline = LINELENGTH(LDartPoint, BSideHem) + gdHemLength

				If udtSetting.SeamAll > 0 Then
					dpP0.X = LDartPoint.X - udtSetting.SeamAll
					dpP0.Y = FinLength
					dpP1.X = LDartPoint.X - udtSetting.SeamAll
					dpP1.Y = FinLength - HemAllowance
					DrawHemline(dpP0, dpP1)
					dpP0.X = LDartPoint.X - udtSetting.SeamAll
					dpP0.Y = FinLength - HemAllowance
					dpP1.X = BSideHem.X + udtSetting.SeamAll
					dpP1.Y = FinLength - HemAllowance
					DrawHemline(dpP0, dpP1)
					dpP0.X = BSideHem.X + udtSetting.SeamAll
					dpP0.Y = FinLength
					dpP1.X = BSideHem.X + udtSetting.SeamAll
					dpP1.Y = FinLength - HemAllowance
					DrawHemline(dpP0, dpP1)
				End If
		End Select
	End Sub
	''' <summary>
	''' Gored flared front. FHip is not refreshed here, so FSideHem's X comes from the last GetHip
	''' call in this module. The centre panel is drawn before the flare angle is applied. Only the
	''' side panel's hem point is swung, about FArmDepth.
	''' </summary>
	Friend Sub GoredFlaredHemlineFront(ByVal FArmDepth As Point2d)
		gActiveCAD.SetLayer(-1, 100)
		gActiveCAD.SetColor(-1, colUFront)
		GetShirtFinLength(FinLength, HemAllowance)
		FSideWaist.X = FArmDepth.X + 0.5
		FSideWaist.Y = 0.0#
		dDartWidth = GetFrontDartWidth()
		WaistRightDart.X = -(udtSetting.FTorsoDartPosition - dDartWidth)
		WaistRightDart.Y = 0.0#
		WaistLeftDart.X = -(udtSetting.FTorsoDartPosition + dDartWidth)
		WaistLeftDart.Y = 0.0#
		LDartPoint.X = -udtSetting.FTorsoDartPosition
		LDartPoint.Y = FinLength - udtSetting.CfExtension
		FSideHem.X = -FHip
		FSideHem.Y = FinLength
		dpP0.X = 0.0#
		dpP0.Y = 0.0#
		dpP1.X = 0.0#
		dpP1.Y = udtMeas.Cf
		dAngle = INCHtoRAD(dpP0, dpP1, udtSetting.HemFlare)
		dpP1.X = LDartPoint.X
		dpP1.Y = LDartPoint.Y + 0.25

		Select Case udtStyle.NumFTorsoDarts
			Case 0
				AddLineBP(WaistRightDart, LDartPoint)
			Case Else
				AddArcBP(WaistRightDart, dpP1, LDartPoint)
		End Select

		FilledRectangleMarking(WaistRightDart)

		Select Case udtStyle.HemShape
			Case 2
				dpP0.X = 0.0#
				dpP0.Y = FinLength - udtSetting.CfExtension
				dpP1.X = LDartPoint.X
				dpP1.Y = FinLength
				AddLineBP(dpP0, dpP1)
			Case 3
				dpP0.X = -udtSetting.FTorsoDartPosition
				dpP0.Y = FinLength - 1.5
				dpP1.X = 0.0#
				dpP1.Y = FinLength
				AddLineBP(dpP0, dpP1)
				AddLineBP(dpP0, LDartPoint)
			Case 4
				dpP0.X = -3.0#
				dpP0.Y = FinLength - udtSetting.CfExtension
				AddLineBP(dpP0, LDartPoint)
			Case Else
				dpP0.X = 0.0#
				dpP0.Y = FinLength - udtSetting.CfExtension
				DrawHemline(dpP0, LDartPoint)
				' gdHemLength is set only by the default shape. The matching default branch below
				' adds it to gdFHemline, so both panels count towards the front hem length.
				gdHemLength = LINELENGTH(dpP0, LDartPoint)
		End Select

		gActiveCAD.SetLayer(-1, 102)
		gActiveCAD.SetColor(-1, colUSFront)
		dpP1.X = LDartPoint.X
		dpP1.Y = LDartPoint.Y + 0.25

		Select Case udtStyle.NumFTorsoDarts
			Case 0
				AddLineBP(WaistLeftDart, LDartPoint)
			Case Else
				AddArcBP(WaistLeftDart, dpP1, LDartPoint)
		End Select

		FilledRectangleMarking(WaistLeftDart)
		' LegLength is measured from the unflared side hem point, so rotation by -dAngle keeps the
		' side seam at its original length.
		LegLength = LINELENGTH(FSideHem, FArmDepth)
		LinePt(FArmDepth, FSideHem, LegLength, -dAngle, FSideHem)

		Select Case udtStyle.HemShape
			Case 2
				' HemShape 2 builds a shirt-tail side. P0 is one third of the way from the hem to
				' the side waist, with X snapped to FArmDepth.X. P1 is halfway between the hem and
				' P0, and P2 is halfway between the dart point and the side waist. The two arcs
				' share the apex (P2.X, P1.Y).
				dpP1.X = FSideWaist.X
				dpP1.Y = FinLength
				LegLength = LINELENGTH(FSideWaist, dpP1)
				Locate(dpP1, FSideWaist, LegLength / 3.0#, P0)
				P0.X = FArmDepth.X
				LegLength = LINELENGTH(dpP1, P0)
				Locate(dpP1, FSideWaist, LegLength / 2.0#, P1)
				dpP0.X = LDartPoint.X
				dpP0.Y = FinLength
				dpP1.X = FSideWaist.X
				dpP1.Y = FinLength
				LegLength = LINELENGTH(dpP0, dpP1)
				Locate(dpP0, dpP1, LegLength / 2.0#, P2)
				dpP2.X = P2.X
				dpP2.Y = P1.Y
				dpP1.X = LDartPoint.X - 0.25
				dpP1.Y = FinLength
				AddArcBP(dpP2, dpP1, LDartPoint)
				dpP0.X = P0.X + 0.25
				dpP0.Y = P0.Y
				AddArcBP(P0, dpP0, dpP2)
				Locate(FSideHem, FArmDepth, 2.0#, P1)
				P1.Y = P0.Y
				AddLineBP(FArmDepth, P1)
				AddLineBP(P1, P0)
			Case 3
				AddLineBP(FArmDepth, FSideHem)
				dpP0.X = -udtSetting.FTorsoDartPosition
				dpP0.Y = FinLength - 1.5
				dpP1.X = -(udtSetting.FTorsoDartPosition + 0.25)
				dpP1.Y = FinLength - 1.375
				AddArcBP(dpP0, dpP1, FSideHem)
				AddLineBP(dpP0, LDartPoint)
			Case 5
				FSideHem.X = -FHip
				FSideHem.Y = FinLength + 3.0#
				AddLineBP(FSideHem, FArmDepth)
				dpP0.X = FSideHem.X + 3.0#
				dpP0.Y = FinLength
				dpP1.X = FSideHem.X + 2.75
				dpP1.Y = FinLength
				AddArcBP(dpP0, dpP1, FSideHem)
				dpP1.X = FSideHem.X + 3.0#
				dpP1.Y = FinLength
				AddLineBP(LDartPoint, dpP1)
				RectangleMarking(FSideHem)
			Case 4
				AddLineBP(FSideHem, FArmDepth)

				If udtSetting.CfExtension <> 0 Then
					dpP0.X = LDartPoint.X
					dpP0.Y = FinLength - udtSetting.CfExtension
					dpP1.X = LDartPoint.X - 0.25
					dpP1.Y = FinLength - udtSetting.CfExtension
					AddArcBP(FSideHem, dpP1, dpP0)
					gdFHemline = LINELENGTH(FSideHem, dpP1) + -LDartPoint.X + gdFHemlineExt
				Else
					dpP1.X = LDartPoint.X
					dpP1.Y = FinLength
					AddLineBP(FSideHem, dpP1)
					gdFHemline = LINELENGTH(FSideHem, dpP1) + -LDartPoint.X + gdFHemlineExt
				End If
			Case Else
				AddLineBP(FArmDepth, FSideHem)
				dpP1.X = LDartPoint.X - 0.25
				dpP1.Y = LDartPoint.Y
				DrawHemlineCurve(FSideHem, dpP1, LDartPoint)
				' The front hem length sums the flared side arc, the centre panel length from the
				' first branch, and gdFHemlineExt.
				gdFHemline = LENGTHOFARC(FSideHem, dpP1, LDartPoint) + gdHemLength + gdFHemlineExt

				If udtSetting.SeamAll > 0 Then
					DrawFlaredGoredFrontHemline(FArmDepth, LDartPoint, FSideHem)
				End If
		End Select
	End Sub
	''' <summary>
	''' Gored flared back. LDartPoint and the centre-back hem start are offset by
	''' udtSetting.CfExtension, and BSideHem uses BHip without a GetHip call here. The centre-back
	''' panel is drawn on layer 104 before the flare. The side panel is drawn on layer 105 after the
	''' hem point is swung by the positive flare angle.
	''' </summary>
	Friend Sub GoredFlaredHemlineBack(ByVal BArmDepth As Point2d)
		GetShirtFinLength(FinLength, HemAllowance)
		dDartWidth = GetBackDartWidth()
		WaistRightDart.X = -(gdBodyWidth - (udtSetting.BTorsoDartPosition + dDartWidth))
		WaistRightDart.Y = 0.0#
		WaistLeftDart.X = -(gdBodyWidth - (udtSetting.BTorsoDartPosition - dDartWidth))
		WaistLeftDart.Y = 0.0#
		LDartPoint.X = -(gdBodyWidth - udtSetting.BTorsoDartPosition)
		LDartPoint.Y = FinLength - udtSetting.CfExtension
		BSideHem.X = -(gdBodyWidth - BHip)
		BSideHem.Y = FinLength
		BSideWaist.X = BArmDepth.X - 0.5
		BSideWaist.Y = 0.0#
		dpP0.X = 0.0#
		dpP0.Y = 0.0#
		dpP1.X = 0.0#
		dpP1.Y = udtMeas.Cf
		dAngle = INCHtoRAD(dpP0, dpP1, udtSetting.HemFlare)
		gActiveCAD.SetLayer(-1, 104)
		gActiveCAD.SetColor(-1, colUBack)
		dpP1.X = LDartPoint.X
		dpP1.Y = LDartPoint.Y + 0.25

		Select Case udtStyle.NumBTorsoDarts
			Case 0
				AddLineBP(WaistLeftDart, LDartPoint)
			Case Else
				AddArcBP(WaistLeftDart, dpP1, LDartPoint)
		End Select

		FilledRectangleMarking(WaistLeftDart)

		dpP0.X = -gdBodyWidth
		dpP0.Y = FinLength - udtSetting.CfExtension

		Select Case udtStyle.HemShape
			Case 2, 3
				AddLineBP(dpP0, LDartPoint)
			Case Else
				DrawHemline(dpP0, LDartPoint)
		End Select

		' gdHemLength is set for every HemShape here, so gdBHemline below always includes the
		' current centre-back panel length.
		gdHemLength = LINELENGTH(dpP0, LDartPoint)
		If udtStyle.BKickPleat Then
			DrawBackKickPleat(FinLength)
		End If

		gActiveCAD.SetLayer(-1, 105)
		gActiveCAD.SetColor(-1, colUSBack)
		dpP1.X = LDartPoint.X
		dpP1.Y = LDartPoint.Y + 0.25

		Select Case udtStyle.NumBTorsoDarts
			Case 0
				AddLineBP(WaistRightDart, LDartPoint)
			Case Else
				AddArcBP(WaistRightDart, dpP1, LDartPoint)
		End Select

		FilledRectangleMarking(WaistRightDart)
		LegLength = LINELENGTH(BSideHem, BArmDepth)
		LinePt(BArmDepth, BSideHem, LegLength, dAngle, BSideHem)

		Select Case udtStyle.HemShape
			Case 2
				dpP1.X = BSideWaist.X
				dpP1.Y = FinLength
				LegLength = LINELENGTH(BSideWaist, dpP1)
				Locate(dpP1, BSideWaist, LegLength / 3.0#, P0)
				P0.X = BArmDepth.X
				LegLength = LINELENGTH(dpP1, P0)
				Locate(dpP1, BArmDepth, LegLength / 2.0#, P1)
				dpP0.X = -gdBodyWidth
				dpP0.Y = FinLength
				dpP1.X = BSideWaist.X
				dpP1.Y = FinLength
				LegLength = LINELENGTH(dpP0, dpP1)
				' In this HemShape 2 build, P2 lies two thirds of the way from centre back toward
				' the side waist.
				Locate(dpP0, dpP1, LegLength / 3.0# * 2.0#, P2)
				dpP2.X = P2.X
				dpP2.Y = P1.Y
				dpP1.X = LDartPoint.X + 0.25
				dpP1.Y = FinLength
				AddArcBP(LDartPoint, dpP1, dpP2)
				dpP0.X = P0.X - 0.25
				dpP0.Y = P0.Y
				AddArcBP(P0, dpP0, dpP2)
				Locate(BSideHem, BArmDepth, 2.0#, P1)
				P1.Y = P0.Y
				AddLineBP(BArmDepth, P1)
				AddLineBP(P1, P0)
			Case Else
				AddLineBP(BArmDepth, BSideHem)
				dpP1.X = LDartPoint.X + 0.25
				dpP1.Y = FinLength - udtSetting.CfExtension

				Select Case udtStyle.HemShape
					Case 3
						AddArcBP(BSideHem, dpP1, LDartPoint)
					Case Else
						DrawHemlineCurve(BSideHem, dpP1, LDartPoint)

						If udtSetting.SeamAll > 0 Then
							DrawFlaredGoredBackHemline(BArmDepth, LDartPoint, BSideHem)
						End If
				End Select

				' gdBHemline is set for every shape except HemShape 2, which leaves it at its
				' earlier value.
				gdBHemline = LENGTHOFARC(LDartPoint, dpP1, BSideHem) + gdHemLength
		End Select
	End Sub

	''' <summary>
	''' Shirt-tail front. FChest arrives as a parameter, and this shadows the module field. The
	''' centre front runs straight to one third of FChest. Two arcs meeting at a midpoint P0 then
	''' rise to the side point, which sits 2 beyond the reduced FinLength.
	''' </summary>
	Friend Sub ShirtTailFront(ByVal FArmDepth As Point2d, ByVal FChest As Double, ByVal ArmscyeTop As Point2d)
		GetShirtFinLength(FinLength, HemAllowance)
		GetHip(FHip, BHip)
		' CfExtension is folded into FinLength once here, and every later point uses the reduced
		' value. Example: FinLength 20 and CfExtension 1 give 19.
		FinLength = FinLength - udtSetting.CfExtension
		FSideHem.X = -FHip
		FSideHem.Y = FinLength + 2

		If udtSetting.TummyAdj > 0 Then
			LegLength = LINELENGTH(ArmscyeTop, FSideHem)
			LinePt(ArmscyeTop, FSideHem, LegLength, -gdTummyAdjAngle, FSideHem)
			' The tummy adjustment keeps a side seam 2 shorter than gdFSideseamLength, matching
			' the side point set 2 past FinLength.
			Locate(FArmDepth, FSideHem, gdFSideseamLength - 2.0#, FSideHem)
		End If

		Select Case udtStyle.WaistFit
			Case 3
				' Side Placket draws markings along the side instead of a seam line. A side vent
				' is then added at the end.
				If udtStyleText.UStyle = "Side Placket" Then
					DrawMarkings(FArmDepth, FSideHem)
				Else
					AddLineBP(FArmDepth, FSideHem)
				End If
			Case Else
		End Select

		dpP0.X = 0.0#
		dpP0.Y = FinLength
		dpP1.X = -(FChest / 3.0#)
		dpP1.Y = FinLength
		AddLineBP(dpP0, dpP1)
		dpP0.X = -(FChest / 3.0#)
		dpP0.Y = FinLength
		dpP1.X = -(FChest - 0.5)
		dpP1.Y = FinLength + 2.0#
		' Example with FChest 12 and FinLength 19: P0 is the midpoint of (-4, 19) and (-11.5, 21),
		' which is (-7.75, 20).
		LocateMid(dpP0, dpP1, P0)
		dpP1.X = -(FChest / 3.0# + 0.25)
		dpP1.Y = FinLength
		dpP2.X = -(FChest / 3.0#)
		dpP2.Y = FinLength
		AddArcBP(P0, dpP1, dpP2)
		dpP1.X = FSideHem.X + 0.25
		dpP1.Y = FSideHem.Y
		AddArcBP(P0, dpP1, FSideHem)

		If udtStyleText.UStyle = "Side Placket" Then
			' FSideHip is the module field that SheathStraightSkirtSidePleatFront fills. This
			' method does not set it.
			DrawFrontSideVent(FSideHem.Y, FArmDepth, FSideHip, FSideHem, 100, colUFront)
		End If
	End Sub

	''' <summary>
	''' Shirt-tail back, the mirror of ShirtTailFront. CbExtension is folded into FinLength and the
	''' centre back is lowered by FrontHemDepth. DrawCB draws the centre-back edge from FinLength to
	''' FrontHemDepth plus SeamAll beyond.
	''' </summary>
	Friend Sub ShirtTailBack(ByVal BArmDepth As Point2d, ByVal BChest As Double)
		GetShirtFinLength(FinLength, HemAllowance)
		GetHip(FHip, BHip)
		FinLength = FinLength - udtSetting.CbExtension
		BSideHem.X = -(gdBodyWidth - BHip)
		' BSideHem.Y starts at the lowered centre level only temporarily. The side seam and curves
		' use the corner at FinLength + 2, and BSideHem.Y is set to that value before the vent.
		BSideHem.Y = FinLength - udtSetting.FrontHemDepth
		dpP1.X = BSideHem.X
		dpP1.Y = FinLength + 2

		Select Case udtStyle.WaistFit
			Case 3
				If udtStyleText.UStyle = "Side Placket" Then
					DrawMarkings(BArmDepth, dpP1)
				Else
					AddLineBP(BArmDepth, dpP1)
				End If
			Case Else
		End Select

		dpP0.X = -gdBodyWidth
		dpP0.Y = FinLength - udtSetting.FrontHemDepth
		dpP1.X = -(gdBodyWidth - BChest / 3.0#)
		dpP1.Y = FinLength - udtSetting.FrontHemDepth
		AddLineBP(dpP0, dpP1)
		dpP0.X = BSideHem.X - 0.5
		dpP0.Y = FinLength + 2.0#
		dpP1.X = -(gdBodyWidth - BChest / 3.0#)
		dpP1.Y = FinLength - udtSetting.FrontHemDepth
		LocateMid(dpP0, dpP1, P0)
		dpP0.X = BSideHem.X
		dpP0.Y = FinLength + 2.0#
		dpP1.X = BSideHem.X - 0.5
		dpP1.Y = FinLength + 2.0#
		AddArcBP(dpP0, dpP1, P0)
		dpP0.X = -(gdBodyWidth - BChest / 3.0#)
		dpP0.Y = FinLength - udtSetting.FrontHemDepth
		dpP1.X = -(gdBodyWidth - (BChest / 3.0# + 0.25))
		dpP1.Y = FinLength - udtSetting.FrontHemDepth
		AddArcBP(dpP0, dpP1, P0)
		dpP0.X = -gdBodyWidth
		dpP0.Y = FinLength
		dpP1.X = -gdBodyWidth
		dpP1.Y = FinLength - udtSetting.FrontHemDepth - udtSetting.SeamAll
		DrawCB(dpP0, dpP1)
		' The reset makes DrawBackSideVent start at the side corner rather than at the lowered
		' centre-back level.
		BSideHem.Y = FinLength + 2

		If udtStyleText.UStyle = "Side Placket" Then
			DrawBackSideVent(BSideHem.Y, BArmDepth, BSideHip, BSideHem, 104, colUBack)
		End If
	End Sub
	''' <summary>
	''' Gored shirt-tail front. Both dart legs are straight, and the centre panel hem is a straight
	''' line from centre front to LDartPoint on layer 100. On layer 102 the side panel rises through
	''' two arcs. They meet at P2, the midpoint of LDartPoint and the side point 2 past FinLength.
	''' </summary>
	Friend Sub GoredShirtTailFront(ByVal FArmDepth As Point2d, ByVal ArmscyeTop As Point2d)
		GetShirtFinLength(FinLength, HemAllowance)
		GetHip(FHip, BHip)
		FinLength = FinLength - udtSetting.CfExtension
		dDartWidth = GetFrontDartWidth()
		WaistRightDart.X = -(udtSetting.FTorsoDartPosition - dDartWidth)
		WaistRightDart.Y = 0.0#
		WaistLeftDart.X = -(udtSetting.FTorsoDartPosition + dDartWidth)
		WaistLeftDart.Y = 0.0#
		LDartPoint.X = -udtSetting.FTorsoDartPosition
		LDartPoint.Y = FinLength
		gActiveCAD.SetLayer(-1, 100)
		gActiveCAD.SetColor(-1, colUFront)
		AddLineBP(LDartPoint, WaistRightDart)
		FilledRectangleMarking(WaistRightDart)
		dpP0.X = 0.0#
		dpP0.Y = FinLength
		dpP1.X = LDartPoint.X
		dpP1.Y = FinLength
		AddLineBP(dpP0, dpP1)

		gActiveCAD.SetLayer(-1, 102)
		gActiveCAD.SetColor(-1, colUSFront)
		AddLineBP(LDartPoint, WaistLeftDart)
		FilledRectangleMarking(WaistLeftDart)
		FSideHem.X = -FHip
		FSideHem.Y = FinLength + 2.0#

		If udtSetting.TummyAdj > 0 Then
			LegLength = LINELENGTH(ArmscyeTop, FSideHem)
			LinePt(ArmscyeTop, FSideHem, LegLength, -gdTummyAdjAngle, FSideHem)
			Locate(FArmDepth, FSideHem, gdFSideseamLength - 2.0#, FSideHem)
		End If

		Select Case udtStyle.WaistFit
			Case 3
				AddLineBP(FArmDepth, FSideHem)
			Case Else
		End Select

		dpP0.X = LDartPoint.X
		dpP0.Y = FinLength
		' Example with FTorsoDartPosition 5, FHip 10 and FinLength 20: the side point is (-10, 22)
		' and P2 is (-7.5, 21).
		LocateMid(dpP0, FSideHem, P2)
		dpP1.X = LDartPoint.X - 0.25
		dpP1.Y = FinLength
		AddArcBP(P2, dpP1, LDartPoint)
		dpP0.X = FSideHem.X + 0.25
		dpP0.Y = FSideHem.Y
		AddArcBP(FSideHem, dpP0, P2)
	End Sub
	''' <summary>
	''' Gored shirt-tail back. The centre-back panel on layer 104 has straight dart legs, a straight
	''' hem and a DrawCB edge. On layer 105 the side panel rises from the dart point to the side
	''' corner through two arcs meeting at P0. P0 is the midpoint of the dart point and a point 0.5
	''' inside the corner.
	''' </summary>
	Friend Sub GoredShirtTailBack(ByVal BArmDepth As Point2d)
		GetShirtFinLength(FinLength, HemAllowance)
		GetHip(FHip, BHip)
		dDartWidth = GetBackDartWidth()
		WaistRightDart.X = -(gdBodyWidth - (udtSetting.BTorsoDartPosition + dDartWidth))
		WaistRightDart.Y = 0.0#
		WaistLeftDart.X = -(gdBodyWidth - (udtSetting.BTorsoDartPosition - dDartWidth))
		WaistLeftDart.Y = 0.0#
		LDartPoint.X = -(gdBodyWidth - udtSetting.BTorsoDartPosition)
		' The dart point sits FrontHemDepth below FinLength, where the hem curves end.
		LDartPoint.Y = FinLength - udtSetting.FrontHemDepth
		gActiveCAD.SetLayer(-1, 104)
		gActiveCAD.SetColor(-1, colUBack)
		AddLineBP(WaistLeftDart, LDartPoint)
		FilledRectangleMarking(WaistLeftDart)
		dpP0.X = -gdBodyWidth
		dpP0.Y = FinLength - udtSetting.FrontHemDepth
		AddLineBP(dpP0, LDartPoint)
		dpP0.X = -gdBodyWidth
		dpP0.Y = FinLength
		dpP1.X = -gdBodyWidth
		dpP1.Y = FinLength - udtSetting.FrontHemDepth - udtSetting.SeamAll
		DrawCB(dpP0, dpP1)
		gActiveCAD.SetLayer(-1, 105)
		gActiveCAD.SetColor(-1, colUSBack)
		AddLineBP(WaistRightDart, LDartPoint)
		FilledRectangleMarking(WaistRightDart)
		BSideHem.X = -(gdBodyWidth - BHip)
		BSideHem.Y = FinLength + 2.0#

		Select Case udtStyle.WaistFit
			Case 3
				AddLineBP(BArmDepth, BSideHem)
			Case Else
		End Select

		dpP0.X = BSideHem.X - 0.5
		dpP0.Y = FinLength + 2.0#
		dpP1.X = LDartPoint.X
		dpP1.Y = FinLength - udtSetting.FrontHemDepth
		LocateMid(dpP0, dpP1, P0)
		dpP0.X = BSideHem.X
		dpP0.Y = FinLength + 2.0#
		dpP1.X = BSideHem.X - 0.5
		dpP1.Y = FinLength + 2.0#
		AddArcBP(dpP0, dpP1, P0)
		dpP0.X = LDartPoint.X
		dpP0.Y = FinLength - udtSetting.FrontHemDepth
		dpP1.X = LDartPoint.X + 0.25
		dpP1.Y = FinLength - udtSetting.FrontHemDepth
		AddArcBP(dpP0, dpP1, P0)
	End Sub
	''' <summary>
	''' Weskit front. The hem drops in a straight line from centre front to a point 1.5 before
	''' FinLength at the dart position, then arcs out to the side. Example with FTorsoDartPosition 5
	''' and FinLength 20: the point is (-5, 18.5) and the arc's middle point is (-5.25, 18.625).
	''' </summary>
	Friend Sub WeskitHemlineFront(ByVal FArmDepth As Point2d, ByVal ArmscyeTop As Point2d)
		GetShirtFinLength(FinLength, HemAllowance)
		gActiveCAD.SetLayer(-1, 100)
		gActiveCAD.SetColor(-1, colUFront)
		GetHip(FHip, BHip)
		FSideHem.X = -FHip
		FSideHem.Y = FinLength

		If udtSetting.TummyAdj > 0 Then
			LegLength = LINELENGTH(ArmscyeTop, FSideHem)
			LinePt(ArmscyeTop, FSideHem, LegLength, -gdTummyAdjAngle, FSideHem)
			Locate(FArmDepth, FSideHem, gdFSideseamLength, FSideHem)
		End If

		Select Case udtStyle.WaistFit
			Case 3
				If udtStyleText.UStyle = "Side Placket" Then
					DrawMarkings(FArmDepth, FSideHem)
				Else
					AddLineBP(FArmDepth, FSideHem)
				End If
			Case Else
		End Select

		dpP0.X = -udtSetting.FTorsoDartPosition
		dpP0.Y = FinLength - 1.5
		dpP1.X = 0.0#
		dpP1.Y = FinLength
		AddLineBP(dpP0, dpP1)
		dpP0.X = -udtSetting.FTorsoDartPosition
		dpP0.Y = FinLength - 1.5
		dpP1.X = -(udtSetting.FTorsoDartPosition + 0.25)
		dpP1.Y = FinLength - 1.375
		AddArcBP(dpP0, dpP1, FSideHem)
		If udtStyleText.UStyle = "Side Placket" Then
			DrawFrontSideVent(FSideHem.Y, FArmDepth, FSideHip, FSideHem, 100, colUFront)
		End If
	End Sub
	''' <summary>
	''' Gored weskit front. Both dart legs end at the weskit point (-FTorsoDartPosition, FinLength -
	''' 1.5) rather than at LDartPoint. The centre panel on layer 100 is a line from there to centre
	''' front, lowered by CfExtension. The side panel on layer 102 is an arc to the side hem.
	''' </summary>
	Friend Sub WeskitGoredHemlineFront(ByVal FArmDepth As Point2d, ByVal ArmscyeTop As Point2d)
		GetShirtFinLength(FinLength, HemAllowance)
		GetHip(FHip, BHip)
		' Replacing HemAllowance with SeamAll changes the shared field. Any code reading it before
		' the next GetShirtFinLength call sees SeamAll.
		HemAllowance = udtSetting.SeamAll
		FSideHem.X = -FHip
		FSideHem.Y = FinLength
		dDartWidth = GetFrontDartWidth()
		WaistRightDart.X = -(udtSetting.FTorsoDartPosition - dDartWidth)
		WaistRightDart.Y = 0.0#
		WaistLeftDart.X = -(udtSetting.FTorsoDartPosition + dDartWidth)
		WaistLeftDart.Y = 0.0#
		LDartPoint.X = -udtSetting.FTorsoDartPosition
		LDartPoint.Y = FinLength - udtSetting.CfExtension
		gActiveCAD.SetLayer(-1, 100)
		gActiveCAD.SetColor(-1, colUFront)
		dpP0.X = -udtSetting.FTorsoDartPosition
		dpP0.Y = FinLength - 1.5
		AddLineBP(dpP0, WaistRightDart)
		FilledRectangleMarking(WaistRightDart)
		dpP0.X = -udtSetting.FTorsoDartPosition
		dpP0.Y = FinLength - 1.5
		dpP1.X = 0.0#
		dpP1.Y = FinLength - udtSetting.CfExtension
		AddLineBP(dpP0, dpP1)
		gActiveCAD.SetLayer(-1, 102)
		gActiveCAD.SetColor(-1, colUSFront)
		dpP0.X = -udtSetting.FTorsoDartPosition
		dpP0.Y = FinLength - 1.5
		AddLineBP(dpP0, WaistLeftDart)
		FilledRectangleMarking(WaistLeftDart)

		If udtSetting.TummyAdj > 0 Then
			LegLength = LINELENGTH(ArmscyeTop, FSideHem)
			LinePt(ArmscyeTop, FSideHem, LegLength, -gdTummyAdjAngle, FSideHem)
			Locate(FArmDepth, FSideHem, gdFSideseamLength, FSideHem)
		End If

		Select Case udtStyle.WaistFit
			Case 3
				AddLineBP(FArmDepth, FSideHem)
			Case Else
		End Select

		dpP0.X = -udtSetting.FTorsoDartPosition
		dpP0.Y = FinLength - 1.5
		dpP1.X = -(udtSetting.FTorsoDartPosition + 0.25)
		dpP1.Y = FinLength - 1.375
		AddArcBP(dpP0, dpP1, FSideHem)
	End Sub
	''' <summary>
	''' Draws hem seam-allowance lines for a straight back with an action pleat, from points the
	''' caller passes. The local HemAllowance comes from udtSetting.HemWidth, not from the module
	''' field. The parameters hide the module CbHem and BSideHem.
	''' </summary>
	Friend Sub DrawStraightActionPleatBackHemline(ByRef CbHem As Point2d, ByRef BSideHem As Point2d, ByRef BCenterHem As Point2d)
		Dim HemAllowance As Double
		Dim FormAllowance As Double
		FormAllowance = udtSetting.SeamAll
		gActiveCAD.SetLayer(-1, 104)
		gActiveCAD.SetColor(-1, colUBack)
		HemAllowance = udtSetting.HemWidth

		' Example with BCenterHem.X -15, SeamAll 0.625 and HemWidth 1.5: the vertical line sits at
		' X -14.375. It runs 1.5 back from the hem, then across to CbHem.X.
		dpP0.X = BCenterHem.X + udtSetting.SeamAll
		dpP0.Y = BCenterHem.Y
		dpP1.X = BCenterHem.X + udtSetting.SeamAll
		dpP1.Y = BCenterHem.Y - HemAllowance
		DrawHemline(dpP0, dpP1)
		dpP0.X = BCenterHem.X + udtSetting.SeamAll
		dpP0.Y = CbHem.Y - HemAllowance
		dpP1.X = CbHem.X
		dpP1.Y = CbHem.Y - HemAllowance
		DrawHemline(dpP0, dpP1)
		gActiveCAD.SetLayer(-1, 105)
		gActiveCAD.SetColor(-1, colUSBack)

		' With a CbExtension only the centre panel lines are drawn. The method returns with layer
		' 105 and colUSBack still active.
		If udtSetting.CbExtension <> 0 Then Exit Sub

		dpP0.X = BSideHem.X + FormAllowance
		dpP0.Y = BSideHem.Y
		dpP1.X = BSideHem.X + FormAllowance
		dpP1.Y = BSideHem.Y - HemAllowance
		DrawHemline(dpP0, dpP1)

		' The side panel allowance mirrors the centre one. Its inner edge sits SeamAll on the
		' other side of BCenterHem.X, and its outer edge is FormAllowance in from the side.
		dpP0.X = BCenterHem.X - udtSetting.SeamAll
		dpP0.Y = BSideHem.Y
		dpP1.X = BCenterHem.X - udtSetting.SeamAll
		dpP1.Y = BSideHem.Y - HemAllowance
		DrawHemline(dpP0, dpP1)

		dpP0.X = BCenterHem.X - udtSetting.SeamAll
		dpP0.Y = BSideHem.Y - HemAllowance
		dpP1.X = BSideHem.X + FormAllowance
		dpP1.Y = BSideHem.Y - HemAllowance
		DrawHemline(dpP0, dpP1)
	End Sub
End Module
