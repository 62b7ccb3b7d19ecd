''' <summary>
''' Draws the skirt part of sheath-style pattern pieces into the active CAD drawing, in plain,
''' princess, princess-panel and action-pleat variants. The Draw* routines at the top only dispatch,
''' by garment type, style text, hem shape and hemline sweep, to the Sheath* workers. Each worker
''' sets a layer and colour, draws side seams, dart and gore lines with any flare, then hem curves,
''' and stores hem lengths in gdFHemline or gdBHemline. The waist sits at Y 0 and Y decreases toward
''' the hem, so the hip line is at -HipDepth. Module-level points carry state between calls, so call
''' order matters.
''' </summary>
Module modSheathSkirts
	''' <summary>
	''' Module-level points and lengths shared by the routines below; one call leaves its results
	''' here for the next. Several methods have parameters with the same names as these fields
	''' (FSideWaist, FSideHip, FSideHem, CfHem, BLDartPoint, BSideHip). Inside those methods the
	''' bare name means the parameter, not the field.
	''' </summary>
	Dim CbWaistPt As Point2d, FCenterHem As Point2d, BCenterHem As Point2d, SideFrontHem As Point2d, SideBackHem As Point2d, SideFLDartPoint As Point2d, SideBLDartPoint As Point2d, FSideWaist As Point2d
	Dim dpP0 As Point2d, dpP1 As Point2d, FLDartPoint As Point2d, BLDartPoint As Point2d, FMidHip As Point2d, BMidHip As Point2d, FSideHip As Point2d, BackFinLength As Double, LegLength As Double
	Dim CfHem As Point2d, CbHem As Point2d, dAngle As Double, FSideHem As Point2d, BSideHem As Point2d, BSideHip As Point2d, P0 As Point2d, P1 As Point2d, FrontFinLength As Double
	''' <summary>
	''' Chooses how the front skirt is drawn. It first places FSideHip on the hip line on the side
	''' picked by giFBodySide, then branches on garment type 12, the style text and the hem
	''' settings. FSideWaist is ByRef, so the side-1 sign change and any change made by the called
	''' routine reach the caller.
	''' </summary>
	Friend Sub DrawSheathFrontSkirt(ByRef FSideWaist As Point2d, ByVal FHip As Double)
		Dim LPoints As Point2d
		LPoints = New Point2d
		LPoints.X = 0
		LPoints.Y = 0
		' Side 0 puts the side seam at negative X and side 1 mirrors it to positive X. With FHip 9
		' and HipDepth 8 the hip point is (-9, -8) or (9, -8). Any other giFBodySide value leaves
		' FSideHip as it was.
		Select Case giFBodySide
			Case 0
				FSideHip.X = -FHip
				FSideHip.Y = -udtSetting.HipDepth
			Case 1
				' Forces the waist point to positive X so it lies on the same side as the mirrored
				' hip point.
				FSideWaist.X = Math.Abs(FSideWaist.X)
				FSideHip.X = FHip
				FSideHip.Y = -udtSetting.HipDepth
		End Select
		' Garment type 12 draws a skirt only for the Tankini style and sends every other style to
		' the leg cut. Other garment types treat Bodysuit as drawing nothing, Leotard styles as a
		' leg cut, and everything else as a skirt.
		Select Case giGarmentType
			Case 12 'Skirted Bodysuit
				Select Case udtStyleText.UStyle
					Case "Tankini"
						Select Case udtStyle.HemlineSweep
							Case 1
								SheathStraightSkirtFront(FSideWaist)
							Case 2
								' CalcFrontSkirtHemline works from FSideHip to produce the hem
								' points that SheathFlaredSkirtFront then flares. The straight
								' routine needs no such call here because it makes its own.
								CalcFrontSkirtHemline(CfHem, FSideHip, FSideHem)
								SheathFlaredSkirtFront(CfHem, FSideWaist, FSideHip, FSideHem)
						End Select
					Case Else
						' The leg cut starts from the origin held in LPoints and is drawn on layer
						' 100 with colUFront.
						FrontPanelLegCut(FSideWaist, LPoints, 100, colUFront)
				End Select
			Case Else
				Select Case udtStyleText.UStyle
					' An empty case: Bodysuit styles draw no front skirt at all.
					Case "Bodysuit"
					Case "Leotard", "Fitting Leotard"
						LPoints.X = 0
						LPoints.Y = 0
						FrontPanelLegCut(FSideWaist, LPoints, 100, colUFront)
					Case Else
						' A hem shape of 2 takes priority over the sweep. With any other hem
						' shape, sweep 1 is straight, 2 is flared, and any other sweep value draws
						' no skirt.
						Select Case udtStyle.HemShape
							Case 2
								Call SheathCurvedHemShapeFront(FSideWaist, FHip)
							Case Else
								Select Case udtStyle.HemlineSweep
									Case 1
										SheathStraightSkirtFront(FSideWaist)
									Case 2
										CalcFrontSkirtHemline(CfHem, FSideHip, FSideHem)
										SheathFlaredSkirtFront(CfHem, FSideWaist, FSideHip, FSideHem)
								End Select
						End Select
				End Select
		End Select
	End Sub
	''' <summary>
	''' Back counterpart of DrawSheathFrontSkirt. BSideHip is measured inward from the -gdBodyWidth
	''' line, and the dispatch follows the same garment-type, style and hem order as the front.
	''' </summary>
	Friend Sub DrawSheathBackSkirt(ByRef BSideWaist As Point2d, ByVal BHip As Double)
		Dim LPoint As Point2d
		LPoint = New Point2d
		' Start point for the back leg cut: with gdBodyWidth 20 and gdCbIndent 0.5 it is (-19.5,
		' 0).
		LPoint.X = -gdBodyWidth + gdCbIndent
		LPoint.Y = 0
		' Side 0 puts the hip point at -(gdBodyWidth - BHip) and side 1 at -(gdBodyWidth + BHip).
		' With width 20 and BHip 9 these are -11 and -29, one on each side of the -20 line.
		Select Case giBBodySide
			Case 0
				BSideHip.X = -(gdBodyWidth - BHip)
				BSideHip.Y = -udtSetting.HipDepth
			Case 1
				BSideHip.X = -(gdBodyWidth + BHip)
				BSideHip.Y = -udtSetting.HipDepth
		End Select
		Select Case giGarmentType
			Case 12
				Select Case udtStyleText.UStyle
					Case "Tankini"
						Select Case udtStyle.HemlineSweep
							Case 1
								SheathStraightSkirtBack(BSideWaist)
							Case 2
								CalcBackSkirtHemline(CbHem, BSideHip, BSideHem)
								SheathFlaredSkirtBack(CbHem, BSideWaist, BSideHip, BSideHem)
						End Select
					Case Else
						' dpP0 gets the same value as LPoint, -(gdBodyWidth - gdCbIndent). This
						' branch passes LPoint to the leg cut, while the Leotard branch below
						' passes dpP0.
						dpP0.X = -(gdBodyWidth - gdCbIndent)
						dpP0.Y = 0
						BackPanelLegCut(BSideWaist, LPoint, 104, colUBack)
				End Select
			Case Else
				Select Case udtStyleText.UStyle
					Case "Bodysuit"
					Case "Leotard", "Fitting Leotard"
						dpP0.X = -(gdBodyWidth - gdCbIndent)
						dpP0.Y = 0
						BackPanelLegCut(BSideWaist, dpP0, 104, colUBack)
					Case Else
						Select Case udtStyle.HemShape
							Case 2
								Call SheathCurvedHemShapeBack(BSideWaist, BHip)
							Case Else
								Select Case udtStyle.HemlineSweep
									Case 1
										SheathStraightSkirtBack(BSideWaist)
									Case 2
										CalcBackSkirtHemline(CbHem, BSideHip, BSideHem)
										SheathFlaredSkirtBack(CbHem, BSideWaist, BSideHip, BSideHem)
								End Select
						End Select
				End Select
		End Select
	End Sub
	''' <summary>
	''' Princess front dispatcher. Unlike the plain front, the curved hem shape is checked before
	''' the garment type, so it is used for every garment and style, Bodysuit and Leotard included.
	''' </summary>
	Friend Sub DrawSheathPrincessFrontSkirt(ByRef FUDartPoint As Point2d, ByRef WaistRightDart As Point2d, ByRef WaistLeftDart As Point2d, ByRef FSideWaist As Point2d, ByVal FHip As Double)
		Select Case udtStyle.HemShape
			Case 2 'Curved
				Call SheathPrincessCurvedHemShapeFront(FUDartPoint, WaistRightDart, WaistLeftDart, FSideWaist, FHip)
			Case Else
				Select Case giGarmentType
					Case 12
						Select Case udtStyleText.UStyle
							Case "Tankini"
								' Here sweep 1 is straight and every other value is flared, so
								' within this select no sweep value leaves the skirt undrawn.
								Select Case udtStyle.HemlineSweep
									Case 1
										SheathPrincessStraightSkirtFront(WaistRightDart, WaistLeftDart, FUDartPoint, FSideWaist, FHip)
									Case Else
										SheathPrincessFlaredSkirtFront(FUDartPoint, WaistRightDart, WaistLeftDart, FSideWaist, FHip)
								End Select
							Case Else
								' The princess leg cut starts at the origin, passed through the
								' shared dpP0.
								dpP0.X = 0
								dpP0.Y = 0
								FrontPanelPrincessLegCut(FSideWaist, dpP0, 100, colUFront)
						End Select
					Case Else
						Select Case udtStyleText.UStyle
							Case "Bodysuit"
							Case "Leotard", "Fitting Leotard"
								dpP0.X = 0
								dpP0.Y = 0
								FrontPanelPrincessLegCut(FSideWaist, dpP0, 100, colUFront)
							Case Else
								Select Case udtStyle.HemlineSweep
									Case 1
										SheathPrincessStraightSkirtFront(WaistRightDart, WaistLeftDart, FUDartPoint, FSideWaist, FHip)
									Case Else
										SheathPrincessFlaredSkirtFront(FUDartPoint, WaistRightDart, WaistLeftDart, FSideWaist, FHip)
								End Select
						End Select
				End Select
		End Select
	End Sub
	''' <summary>
	''' Princess back dispatcher, in the same order as the front, with the curved hem checked first.
	''' </summary>
	Friend Sub DrawSheathPrincessBackSkirt(ByRef BUDartPoint As Point2d, ByRef WaistRightDart As Point2d, ByRef WaistLeftDart As Point2d, ByRef BSideWaist As Point2d, ByVal BHip As Double)
		Select Case udtStyle.HemShape
			Case 2 'Curved
				Call SheathPrincessCurvedHemShapeBack(BUDartPoint, WaistRightDart, WaistLeftDart, BSideWaist, BHip)
			Case Else
				Select Case giGarmentType
					Case 12 'Skirted Bodysuit
						Select Case udtStyleText.UStyle
							Case "Tankini"
								Select Case udtStyle.HemlineSweep
									Case 1
										SheathPrincessStraightSkirtBack(BUDartPoint, WaistRightDart, WaistLeftDart, BSideWaist, BHip)
									Case Else
										' The flared routine declares its waist darts as left then
										' right, so this call passes them in that order, the
										' reverse of the straight call above.
										SheathPrincessFlaredSkirtBack(BUDartPoint, WaistLeftDart, WaistRightDart, BSideWaist, BHip)
								End Select
							Case Else
								CbWaistPt.X = -(gdBodyWidth - gdCbIndent)
								CbWaistPt.Y = 0
								BackPanelPrincessLegCut(BSideWaist, CbWaistPt, 104, colUBack)
						End Select
					Case Else
						Select Case udtStyleText.UStyle
							Case "Bodysuit"
							Case "Leotard", "Fitting Leotard"
								CbWaistPt.X = -(gdBodyWidth - gdCbIndent)
								CbWaistPt.Y = 0
								BackPanelPrincessLegCut(BSideWaist, CbWaistPt, 104, colUBack)
							Case Else
								Select Case udtStyle.HemlineSweep
									' Outside type 12, sweep 3 is drawn straight as well as sweep
									' 1. The Tankini branch above sends 3 to the flared routine.
									Case 1, 3
										SheathPrincessStraightSkirtBack(BUDartPoint, WaistRightDart, WaistLeftDart, BSideWaist, BHip)
									Case Else
										SheathPrincessFlaredSkirtBack(BUDartPoint, WaistLeftDart, WaistRightDart, BSideWaist, BHip)
								End Select
						End Select
				End Select
		End Select
	End Sub
	''' <summary>
	''' Princess-panel front dispatcher, choosing only by sweep: 1 is straight and any other value
	''' is flared. Garment type, style and hem shape are not consulted.
	''' </summary>
	Friend Sub DrawSheathPrincessPanelFrontSkirt(ByRef FUDartPoint As Point2d, ByRef SideFUDartPoint As Point2d, ByRef WaistRightDart As Point2d, ByRef SideWaistRightDart As Point2d, ByRef WaistLeftDart As Point2d, ByRef SideWaistLeftDart As Point2d, ByRef FSideWaist As Point2d, ByVal FHip As Double)
		Select Case udtStyle.HemlineSweep
			Case 1
				SheathPrincessPanelStraightSkirtFront(WaistRightDart, WaistLeftDart, SideWaistRightDart, SideWaistLeftDart, FUDartPoint, SideFUDartPoint, FSideWaist, FHip)
			Case Else
				SheathPrincessPanelFlaredSkirtFront(FUDartPoint, SideFUDartPoint, WaistRightDart, WaistLeftDart, SideWaistRightDart, SideWaistLeftDart, FSideWaist, FHip)
		End Select
	End Sub
	''' <summary>
	''' Back counterpart. The flared call again passes the inner waist darts left then right,
	''' matching that routine's parameter order.
	''' </summary>
	Friend Sub DrawSheathPrincessPanelBackSkirt(ByRef BUDartPoint As Point2d, ByRef SideBUDartPoint As Point2d, ByRef WaistRightDart As Point2d, ByRef SideWaistRightDart As Point2d, ByRef WaistLeftDart As Point2d, ByRef SideWaistLeftDart As Point2d, ByRef BSideWaist As Point2d, ByVal BHip As Double)
		Select Case udtStyle.HemlineSweep
			Case 1
				SheathPrincessPanelStraightSkirtBack(BUDartPoint, SideBUDartPoint, WaistRightDart, WaistLeftDart, SideWaistRightDart, SideWaistLeftDart, BSideWaist, BHip)
			Case Else
				SheathPrincessPanelFlaredSkirtBack(BUDartPoint, SideBUDartPoint, WaistLeftDart, WaistRightDart, SideWaistRightDart, SideWaistLeftDart, BSideWaist, BHip)
		End Select
	End Sub
	''' <summary>
	''' Action-pleat back dispatcher. Garment type 2 is always straight; other garments are straight
	''' for sweeps 1 and 3 and use the flared panel otherwise. The points arrive ByVal, so changes
	''' the workers make to them do not reach the caller.
	''' </summary>
	Friend Sub DrawSheathActionPleatBackSkirt(ByVal MidBSideWaist As Point2d, ByVal BSideWaist As Point2d, ByVal BHip As Double)
		Select Case giGarmentType
			Case 2
				Call SheathActionPleatStraightSkirtBack(MidBSideWaist, BSideWaist, BHip)
			Case Else
				Select Case udtStyle.HemlineSweep
					Case 1, 3
						SheathActionPleatStraightSkirtBack(MidBSideWaist, BSideWaist, BHip)
					Case Else
						SheathActionPanelFlaredSkirtBack(MidBSideWaist, BSideWaist, BHip)
				End Select
		End Select
	End Sub
#Region " Front Side Skirt "
	''' <summary>
	''' Draws the front side seam of a straight skirt and hands the hem to SkirtFrontHemShapes. It
	''' relies on FSideHip already being set, which DrawSheathFrontSkirt does, and it recomputes
	''' CfHem and FSideHem itself.
	''' </summary>
	Friend Sub SheathStraightSkirtFront(ByRef FSideWaist As Point2d)
		gActiveCAD.SetLayer(-1, 100)
		gActiveCAD.SetColor(-1, colUFront)
		' For WaistFit 3 the hip point is moved straight under the waist so the seam down to the
		' hip is vertical. With ULength 2 both points take their X from gdpFSideWaist, and because
		' FSideWaist is ByRef the caller sees that change too.
		If udtStyle.WaistFit = 3 Then
			If udtStyle.ULength = 2 Then
				FSideWaist.X = gdpFSideWaist.X
				FSideHip.X = gdpFSideWaist.X
			Else
				FSideHip.X = FSideWaist.X
			End If
			FSideHip.Y = -udtSetting.HipDepth
		End If
		' When the hem falls below the hip line on garment type 1, markings are drawn along the
		' hip line from X 0 to FSideHip. This test reads FSideHem as it stands before
		' CalcFrontSkirtHemline below recomputes it.
		If FSideHem.Y < -udtSetting.HipDepth Then
			If giGarmentType = 1 Then
				dpP0.X = 0
				dpP0.Y = FSideHip.Y
				DrawMarkings(dpP0, FSideHip)
			End If
		End If
		CalcFrontSkirtHemline(CfHem, FSideHip, FSideHem)
		' There are three cases, by where the hem sits against the hip line: on it, above it (Y
		' greater than -HipDepth), or below it. Only the last draws the seam in two parts, through
		' FSideHip.
		If FSideHem.Y = -udtSetting.HipDepth Then
			' Snaps the hem to FSideHip.Y so the seam ends exactly on the hip line.
			FSideHem.Y = FSideHip.Y
			Select Case giFBodySide
				Case 0 'Front Right / Back Left
					' For WaistFit 1 or 2 the seam is straight when the waist is already at or
					' outside the hem, and curves otherwise. On side 0 with waist X -7 and hem X
					' -9, -7 < -9 is false and the gap is 2, so an arc is drawn. Other WaistFit
					' values always get a straight line.
					If udtStyle.WaistFit = 1 Or udtStyle.WaistFit = 2 Then
						If FSideWaist.X < FSideHem.X Then
							AddLineBP(FSideWaist, FSideHem)
						Else
							' Points within 0.1 of each other in X are joined by a straight line,
							' so a waist at -8.95 over a hem at -9 still gets a line.
							If Math.Abs(FSideHem.X - FSideWaist.X) < 0.1 Then
								AddLineBP(FSideWaist, FSideHem)
							Else
								dpP1.X = FSideHem.X
								' The middle point handed to AddArcBP is 0.25 directly above the
								' end point. The same construction recurs for every waist-to-hip
								' or waist-to-hem curve in this module.
								dpP1.Y = FSideHem.Y + 0.25
								AddArcBP(FSideWaist, dpP1, FSideHem)
							End If
						End If
					Else
						AddLineBP(FSideWaist, FSideHem)
					End If
				' Side 1 mirrors side 0: X is positive there, so the straight-line test flips to
				' waist X greater than hem X.
				Case 1 'Front Left / Back Right
					If udtStyle.WaistFit = 1 Or udtStyle.WaistFit = 2 Then
						If FSideWaist.X > FSideHem.X Then
							AddLineBP(FSideWaist, FSideHem)
						Else
							If Math.Abs(FSideHem.X - FSideWaist.X) < 0.1 Then
								AddLineBP(FSideWaist, FSideHem)
							Else
								dpP1.X = FSideHem.X
								dpP1.Y = FSideHem.Y + 0.25
								AddArcBP(FSideWaist, dpP1, FSideHem)
							End If
						End If
					Else
						AddLineBP(FSideWaist, FSideHem)
					End If
			End Select
		ElseIf FSideHem.Y > -udtSetting.HipDepth Then
			If udtStyle.WaistFit = 1 Or udtStyle.WaistFit = 2 Then
			End If
			Select Case giFBodySide
				Case 0 'Front Right / Back Left
					If udtStyle.WaistFit = 1 Or udtStyle.WaistFit = 2 Then
						If FSideWaist.X < FSideHem.X Then
							AddLineBP(FSideWaist, FSideHem)
						Else
							If Math.Abs(FSideHem.X - FSideWaist.X) < 0.1 Then
								AddLineBP(FSideWaist, FSideHem)
							Else
								dpP1.X = FSideHem.X
								dpP1.Y = FSideHem.Y + 0.25
								AddArcBP(FSideWaist, dpP1, FSideHem)
							End If
						End If
					Else
						AddLineBP(FSideWaist, FSideHem)
					End If
				Case 1 'Front Left / Back Right
					If udtStyle.WaistFit = 1 Or udtStyle.WaistFit = 2 Then
						If FSideWaist.X > FSideHem.X Then
							AddLineBP(FSideWaist, FSideHem)
						Else
							If Math.Abs(FSideHem.X - FSideWaist.X) < 0.1 Then
								AddLineBP(FSideWaist, FSideHem)
							Else
								dpP1.X = FSideHem.X
								dpP1.Y = FSideHem.Y + 0.25
								AddArcBP(FSideWaist, dpP1, FSideHem)
							End If
						End If
					Else
						AddLineBP(FSideWaist, FSideHem)
					End If
			End Select
		Else
			' Hem below the hip: the curve or line stops at FSideHip, and a straight line
			' continues from the hip to the hem. Here the arc's middle point is built from the hip
			' rather than the hem.
			dpP1.X = FSideHip.X
			dpP1.Y = FSideHip.Y + 0.25
			Select Case giFBodySide
				Case 0 'Front Right / Back Left
					If udtStyle.WaistFit = 1 Or udtStyle.WaistFit = 2 Then
						If FSideWaist.X < FSideHip.X Then
							AddLineBP(FSideWaist, FSideHip)
						Else
							If Math.Abs(FSideHip.X - FSideWaist.X) < 0.1 Then
								AddLineBP(FSideWaist, FSideHip)
							Else
								AddArcBP(FSideWaist, dpP1, FSideHip)
							End If
						End If
					Else
						AddLineBP(FSideWaist, FSideHip)
					End If
				Case 1 'Front Left / Back Right
					If udtStyle.WaistFit = 1 Or udtStyle.WaistFit = 2 Then
						If FSideWaist.X > FSideHip.X Then
							AddLineBP(FSideWaist, FSideHip)
						Else
							If Math.Abs(FSideHip.X - FSideWaist.X) < 0.1 Then
								AddLineBP(FSideWaist, FSideHip)
							Else
								AddArcBP(FSideWaist, dpP1, FSideHip)
							End If
						End If
					Else
						AddLineBP(FSideWaist, FSideHip)
					End If
			End Select
			AddLineBP(FSideHip, FSideHem)
		End If
		' The hem between CfHem and the final FSideHem is drawn by SkirtFrontHemShapes.
		SkirtFrontHemShapes(CfHem, FSideHem)
	End Sub
	''' <summary>
	''' Draws a flared front side seam and its curved hem. FlareDepth picks where the flare starts:
	''' at the waist (0), on the waist-to-hip curve, at the hip, or further down the seam. From that
	''' point, a reference dropping to hem level is turned by dAngle to give the new FSideHem. The
	''' callers here pass the module fields ByRef, so the moved hem point persists.
	''' </summary>
	Friend Sub SheathFlaredSkirtFront(ByRef CfHem As Point2d, ByRef FSideWaist As Point2d, ByRef FSideHip As Point2d, ByRef FSideHem As Point2d)
		Dim NeckExtension As Double, ShoulderExtension As Double
		NeckExtension = Nothing
		ShoulderExtension = 0
		GetExtensions(NeckExtension, ShoulderExtension)
		gActiveCAD.SetLayer(-1, 100)
		gActiveCAD.SetColor(-1, colUFront)
		If udtSetting.FlareDepth = 0 Then
			' With no flare depth the whole waist-to-hem line swings. dAngle comes from HemFlare
			' over that line; side 0 turns by -dAngle and side 1 by +dAngle, and LinePt rebuilds
			' FSideHem at the unchanged length.
			dAngle = INCHtoRAD(FSideWaist, FSideHem, udtSetting.HemFlare)
			Select Case giFBodySide
				Case 0 'Front Right / Back Left
					LegLength = LINELENGTH(FSideWaist, FSideHem)
					Call LinePt(FSideWaist, FSideHem, LegLength, -dAngle, FSideHem)
				Case 1 'Front Left / Back Right
					LegLength = LINELENGTH(FSideWaist, FSideHem)
					Call LinePt(FSideWaist, FSideHem, LegLength, dAngle, FSideHem)
			End Select
			AddLineBP(FSideWaist, FSideHem)
		ElseIf udtSetting.FlareDepth < udtSetting.HipDepth Then
			' LocatePtArc finds FMidHip at FlareDepth along the waist-to-hip curve. Only the curve
			' up to that point is drawn, and the flare starts there, partway to the hip.
			dpP1.X = FSideHip.X
			dpP1.Y = FSideHip.Y + 0.25
			LocatePtArc(FSideWaist, dpP1, FSideHip, udtSetting.FlareDepth, FMidHip)
			dpP1.X = FMidHip.X
			dpP1.Y = FMidHip.Y + 0.25
			AddArcBP(FSideWaist, dpP1, FMidHip)
			dpP1.X = FMidHip.X
			' The reference runs straight down from FMidHip to the hem's Y. Turning it by dAngle
			' at its own length gives the flared hem end.
			dpP1.Y = FSideHem.Y
			dAngle = INCHtoRAD(FMidHip, dpP1, udtSetting.HemFlare)
			Select Case giFBodySide
				Case 0 'Front Right / Back Left
					LegLength = LINELENGTH(FMidHip, dpP1)
					Call LinePt(FMidHip, dpP1, LegLength, -dAngle, FSideHem)
				Case 1 'Front Left / Back Right
					LegLength = LINELENGTH(FMidHip, dpP1)
					Call LinePt(FMidHip, dpP1, LegLength, dAngle, FSideHem)
			End Select
			AddLineBP(FMidHip, FSideHem)
		ElseIf udtSetting.FlareDepth = udtSetting.HipDepth Then
			dpP1.X = FSideHip.X
			dpP1.Y = FSideHip.Y + 0.25
			AddArcBP(FSideWaist, dpP1, FSideHip)
			dpP1.X = FSideHip.X
			dpP1.Y = FSideHem.Y
			dAngle = INCHtoRAD(FSideHip, dpP1, udtSetting.HemFlare)
			Select Case giFBodySide
				Case 0 'Front Right / Back Left
					LegLength = LINELENGTH(FSideHip, dpP1)
					Call LinePt(FSideHip, dpP1, LegLength, -dAngle, FSideHem)
				Case 1 'Front Left / Back Right
					LegLength = LINELENGTH(FSideHip, dpP1)
					Call LinePt(FSideHip, dpP1, LegLength, dAngle, FSideHem)
			End Select
			AddLineBP(FSideHip, FSideHem)
		ElseIf udtSetting.FlareDepth > udtSetting.HipDepth Then
			dpP1.X = FSideHip.X
			dpP1.Y = FSideHip.Y + 0.25
			AddArcBP(FSideWaist, dpP1, FSideHip)
			' Past the hip, Locate steps FlareDepth - HipDepth along the hip-to-hem line. With
			' HipDepth 8 and FlareDepth 11, FMidHip is 3 along the seam below the hip; the seam
			' stays straight to there and flares from that point.
			Locate(FSideHip, FSideHem, udtSetting.FlareDepth - udtSetting.HipDepth, FMidHip)
			AddLineBP(FSideHip, FMidHip)
			dpP1.X = FMidHip.X
			dpP1.Y = FSideHem.Y
			dAngle = INCHtoRAD(FMidHip, dpP1, udtSetting.HemFlare)
			Select Case giFBodySide
				Case 0 'Front Right / Back Left
					LegLength = LINELENGTH(FMidHip, dpP1)
					Call LinePt(FMidHip, dpP1, LegLength, -dAngle, FSideHem)
				Case 1 'Front Left / Back Right
					LegLength = LINELENGTH(FMidHip, dpP1)
					Call LinePt(FMidHip, dpP1, LegLength, dAngle, FSideHem)
			End Select
			AddLineBP(FMidHip, FSideHem)
		End If
		'Connect hem
		Select Case giFBodySide
			' The hem curve's middle point is 3 to the left of CfHem for side 0 and 3 to the right
			' for side 1, at CfHem's height, mirroring the body side.
			Case 0 'Front Right / Back Left
				dpP1.X = CfHem.X - 3
				dpP1.Y = CfHem.Y
				DrawHemlineCurve(CfHem, dpP1, FSideHem)
				gdFHemline = LENGTHOFARC(CfHem, dpP1, FSideHem)
				gdFHemline = gdFHemline + gdFHemlineExt
			Case 1 'Front Left / Back Right
				dpP1.X = CfHem.X + 3
				dpP1.Y = CfHem.Y
				DrawHemlineCurve(CfHem, dpP1, FSideHem)
		End Select
		' For either side, the hem length is the curve's length plus gdFHemlineExt. An arc of 9.6
		' with an extension of 0.4 stores 10.0.
		gdFHemline = LENGTHOFARC(CfHem, dpP1, FSideHem)
		gdFHemline = gdFHemline + gdFHemlineExt
		' When SeamAll is positive, DrawSheathFlaredFrontHemline draws a further hemline from the
		' side waist, the new side hem and CfHem's height.
		If udtSetting.SeamAll > 0 Then
			Call DrawSheathFlaredFrontHemline(FSideWaist, FSideHem, CfHem.Y)
		End If
	End Sub
#End Region

#Region " Back Side Skirt "
	''' <summary>
	''' Back version of SheathStraightSkirtFront, drawn on layer 104 with colUBack. The hem point
	''' produced by the hemline calculation goes into the local pPoint1 rather than the module's
	''' CbHem, and that local point is what SkirtBackHemShapes receives.
	''' </summary>
	Friend Sub SheathStraightSkirtBack(ByRef BSideWaist As Point2d)
		Dim pPoint1 As Point2d
		gActiveCAD.SetLayer(-1, 104)
		gActiveCAD.SetColor(-1, colUBack)
		If udtStyle.WaistFit = 3 Then
			If udtStyle.ULength = 2 Then
				BSideWaist.X = gdpBSideWaist.X
				BSideHip.X = gdpBSideWaist.X
			Else
				BSideHip.X = BSideWaist.X
			End If
		End If
		' For below-hip hems on garment type 1, markings run along the hip line from X
		' -gdBodyWidth to BSideHip.
		If BSideHem.Y < -udtSetting.HipDepth Then
			Select Case giGarmentType
				Case 1 'Leggings
					dpP0.X = -gdBodyWidth
					dpP0.Y = BSideHip.Y
					DrawMarkings(dpP0, BSideHip)
			End Select
		End If
		pPoint1 = New Point2d
		CalcBackSkirtHemline(pPoint1, BSideHip, BSideHem)
		If BSideHem.Y = -udtSetting.HipDepth Then
			BSideHem.Y = BSideHip.Y
			Select Case giBBodySide
				Case 0 'Left 
					If udtStyle.WaistFit = 1 Or udtStyle.WaistFit = 2 Then
						' Side 0 lies at greater X than the -gdBodyWidth line, so the seam stays
						' straight when the waist X is greater than the hem X. With width 20,
						' waist -13 and hem -11 the test fails and the gap is 2, so an arc is
						' drawn.
						If BSideWaist.X > BSideHem.X Then
							AddLineBP(BSideWaist, BSideHem)
						Else
							If Math.Abs(BSideHem.X - BSideWaist.X) < 0.1 Then
								AddLineBP(BSideWaist, BSideHem)
							Else
								dpP1.X = BSideHem.X
								dpP1.Y = BSideHem.Y + 0.25
								AddArcBP(BSideWaist, dpP1, BSideHem)
							End If
						End If
					Else
						AddLineBP(BSideWaist, BSideHem)
					End If
				Case 1 'Right
					If udtStyle.WaistFit = 1 Or udtStyle.WaistFit = 2 Then
						If BSideWaist.X < BSideHem.X Then
							AddLineBP(BSideWaist, BSideHem)
						Else
							If Math.Abs(BSideHem.X - BSideWaist.X) < 0.1 Then
								AddLineBP(BSideWaist, BSideHem)
							Else
								dpP1.X = BSideHem.X
								dpP1.Y = BSideHem.Y + 0.25
								AddArcBP(BSideWaist, dpP1, BSideHem)
							End If
						End If
					Else
						AddLineBP(BSideWaist, BSideHem)
					End If
			End Select
		ElseIf BSideHem.Y > -udtSetting.HipDepth Then
			Select Case giBBodySide
				Case 0 'Left
					If udtStyle.WaistFit = 1 Or udtStyle.WaistFit = 2 Then
						If BSideWaist.X > BSideHem.X Then
							AddLineBP(BSideWaist, BSideHem)
						Else
							If Math.Abs(BSideHem.X - BSideWaist.X) < 0.1 Then
								AddLineBP(BSideWaist, BSideHem)
							Else
								dpP1.X = BSideHem.X
								dpP1.Y = BSideHem.Y + 0.25
								AddArcBP(BSideWaist, dpP1, BSideHem)
							End If
						End If
					Else
						AddLineBP(BSideWaist, BSideHem)
					End If
				Case 1 'Right
					If udtStyle.WaistFit = 1 Or udtStyle.WaistFit = 2 Then
						If BSideWaist.X < BSideHem.X Then
							AddLineBP(BSideWaist, BSideHem)
						Else
							If Math.Abs(BSideHem.X - BSideWaist.X) < 0.1 Then
								AddLineBP(BSideWaist, BSideHem)
							Else
								dpP1.X = BSideHem.X
								dpP1.Y = BSideHem.Y + 0.25
								AddArcBP(BSideWaist, dpP1, BSideHem)
							End If
						End If
					Else
						AddLineBP(BSideWaist, BSideHem)
					End If
			End Select
		Else
			' Below the hip, the back compares the waist with the hip X directly and has no 0.1
			' tolerance. On side 0, any waist X not greater than the hip X gets an arc.
			dpP1.X = BSideHip.X
			dpP1.Y = BSideHip.Y + 0.25
			Select Case giBBodySide
				Case 0 'Left 
					If udtStyle.WaistFit = 1 Or udtStyle.WaistFit = 2 Then
						If BSideWaist.X > dpP1.X Then
							AddLineBP(BSideWaist, BSideHip)
						Else
							AddArcBP(BSideWaist, dpP1, BSideHip)
						End If
					Else
						AddLineBP(BSideWaist, BSideHip)
					End If
				Case 1 'Right
					If udtStyle.WaistFit = 1 Or udtStyle.WaistFit = 2 Then
						If BSideWaist.X < dpP1.X Then
							AddLineBP(BSideWaist, BSideHip)
						Else
							AddArcBP(BSideWaist, dpP1, BSideHip)
						End If
					Else
						AddLineBP(BSideWaist, BSideHip)
					End If
			End Select
			AddLineBP(BSideHip, BSideHem)
		End If
		' SkirtBackHemShapes finishes the hem from pPoint1 to BSideHem.
		SkirtBackHemShapes(pPoint1, BSideHem)
	End Sub
	''' <summary>
	''' Back flared side seam, using the same four FlareDepth cases as the front but with the angle
	''' signs reversed per side: side 0 turns by +dAngle and side 1 by -dAngle. The hem length goes
	''' to gdBHemline with gdBHemlineExt added.
	''' </summary>
	Friend Sub SheathFlaredSkirtBack(ByRef CbHem As Point2d, ByRef BSideWaist As Point2d, ByRef BSideHip As Point2d, ByRef BSideHem As Point2d)
		gActiveCAD.SetLayer(-1, 104)
		gActiveCAD.SetColor(-1, colUBack)
		If udtSetting.FlareDepth = 0 Then
			dAngle = INCHtoRAD(BSideWaist, BSideHem, udtSetting.HemFlare)
			Select Case giBBodySide
				Case 0 'Back Left
					LegLength = LINELENGTH(BSideWaist, BSideHem)
					Call LinePt(BSideWaist, BSideHem, LegLength, dAngle, BSideHem)
				Case 1 'Back Right
					LegLength = LINELENGTH(BSideWaist, BSideHem)
					Call LinePt(BSideWaist, BSideHem, LegLength, -dAngle, BSideHem)
			End Select
			AddLineBP(BSideWaist, BSideHem)
		ElseIf udtSetting.FlareDepth < udtSetting.HipDepth Then
			dpP1.X = BSideHip.X
			dpP1.Y = BSideHip.Y + 0.25
			' BMidHip is the point FlareDepth along the waist-to-hip curve; the flare starts
			' there.
			LocatePtArc(BSideWaist, dpP1, BSideHip, udtSetting.FlareDepth, BMidHip)
			dpP1.X = BMidHip.X
			dpP1.Y = BMidHip.Y + 0.25
			AddArcBP(BSideWaist, dpP1, BMidHip)
			dpP1.X = BMidHip.X
			dpP1.Y = BSideHem.Y
			dAngle = INCHtoRAD(BMidHip, dpP1, udtSetting.HemFlare)
			Select Case giBBodySide
				Case 0 'Back Left
					LegLength = LINELENGTH(BMidHip, dpP1)
					Call LinePt(BMidHip, dpP1, LegLength, dAngle, BSideHem)
				Case 1 'Back Right
					LegLength = LINELENGTH(BMidHip, dpP1)
					Call LinePt(BMidHip, dpP1, LegLength, -dAngle, BSideHem)
			End Select
			AddLineBP(BMidHip, BSideHem)
		ElseIf udtSetting.FlareDepth = udtSetting.HipDepth Then
			dpP1.X = BSideHip.X
			dpP1.Y = BSideHip.Y + 0.25
			AddArcBP(BSideWaist, dpP1, BSideHip)
			dpP1.X = BSideHip.X
			dpP1.Y = BSideHem.Y
			dAngle = INCHtoRAD(BSideHip, dpP1, udtSetting.HemFlare)
			Select Case giBBodySide
				Case 0 'Back Left
					LegLength = LINELENGTH(BSideHip, dpP1)
					Call LinePt(BSideHip, dpP1, LegLength, dAngle, BSideHem)
				Case 1 'Back Right
					LegLength = LINELENGTH(BSideHip, dpP1)
					Call LinePt(BSideHip, dpP1, LegLength, -dAngle, BSideHem)
			End Select
			AddLineBP(BSideHip, BSideHem)
		ElseIf udtSetting.FlareDepth > udtSetting.HipDepth Then
			dpP1.X = BSideHip.X
			dpP1.Y = BSideHip.Y + 0.25
			AddArcBP(BSideWaist, dpP1, BSideHip)
			' Below the hip, the flare point is FlareDepth - HipDepth along the straight
			' hip-to-hem seam.
			Locate(BSideHip, BSideHem, udtSetting.FlareDepth - udtSetting.HipDepth, BMidHip)
			AddLineBP(BSideHip, BMidHip)
			dpP1.X = BMidHip.X
			dpP1.Y = BSideHem.Y
			dAngle = INCHtoRAD(BMidHip, dpP1, udtSetting.HemFlare)
			Select Case giBBodySide
				Case 0 'Back Left
					LegLength = LINELENGTH(BMidHip, dpP1)
					Call LinePt(BMidHip, dpP1, LegLength, dAngle, BSideHem)
				Case 1 'Back Right
					LegLength = LINELENGTH(BMidHip, dpP1)
					Call LinePt(BMidHip, dpP1, LegLength, -dAngle, BSideHem)
			End Select
			AddLineBP(BMidHip, BSideHem)
		End If
		'Connect hem
		Select Case giBBodySide
			Case 0 'Back Left
				' The curve's middle point is 3 to the right of CbHem on side 0 and 3 to the left
				' on side 1, the reverse of the front.
				dpP1.X = CbHem.X + 3
				dpP1.Y = CbHem.Y
				DrawHemlineCurve(CbHem, dpP1, BSideHem)
				gdBHemline = LENGTHOFARC(CbHem, dpP1, BSideHem)
				gdBHemline = gdBHemline + gdBHemlineExt
			Case 1 'Back Right
				dpP1.X = CbHem.X - 3
				dpP1.Y = CbHem.Y
				DrawHemlineCurve(CbHem, dpP1, BSideHem)
				gdBHemline = LENGTHOFARC(CbHem, dpP1, BSideHem)
				gdBHemline = gdBHemline + gdBHemlineExt
		End Select
		If udtSetting.SeamAll > 0 Then
			Call DrawSheathFlaredBackHemline(BSideWaist, BSideHem, CbHem.Y)
		End If
	End Sub
#End Region

	''' <summary>
	''' Draws the side piece of a straight princess front: the side seam, then the hem and dart
	''' lines through SkirtFrontPrincessHemShapes. The lower dart end FLDartPoint sits below
	''' DartPoint at -LFDartLength, and FCenterHem sits below it at the hem height.
	''' </summary>
	Friend Sub SheathPrincessStraightSkirtFront(ByRef WaistRightDart As Point2d, ByRef WaistLeftDart As Point2d, ByRef DartPoint As Point2d, ByRef FSideWaist As Point2d, ByVal FHip As Double)
		Dim FPoint As Point2d
		FPoint = New Point2d
		' For WaistFit 3, the hip and hem start directly below the side waist, with hem Y 0 until
		' the hemline is computed. Otherwise the hip is at -FHip, which is always the negative
		' side here.
		If udtStyle.WaistFit = 3 Then
			FSideHip.X = FSideWaist.X
			FSideHip.Y = -udtSetting.HipDepth
			FSideHem.X = FSideWaist.X
			FSideHem.Y = 0
		Else
			FSideHip.X = -FHip
			FSideHip.Y = -udtSetting.HipDepth
		End If
		CalcFrontSkirtHemline(FPoint, FSideHip, FSideHem)
		FLDartPoint.X = DartPoint.X
		FLDartPoint.Y = -udtSetting.LFDartLength
		FCenterHem.X = FLDartPoint.X
		FCenterHem.Y = FPoint.Y
		' A hem above the dart end pulls the dart end up to 0.5 above the hem. With the hem at -18
		' and LFDartLength 20, -18 > -20, so FLDartPoint.Y becomes -17.5.
		If FPoint.Y > -udtSetting.LFDartLength Then
			FLDartPoint.Y = FPoint.Y + 0.5
		End If
		' ULength 1 or 2 draws on layer 109 with colLSFront; anything else uses layer 102 with
		' colUSFront. SeparatePieces at the end acts on layer 109 to match.
		Select Case udtStyle.ULength
			Case 1, 2
				gActiveCAD.SetLayer(-1, 109)
				gActiveCAD.SetColor(-1, colLSFront)
			Case Else
				gActiveCAD.SetLayer(-1, 102)
				gActiveCAD.SetColor(-1, colUSFront)
		End Select
		' These are the same three hem cases as the plain front, but with no body-side select.
		' Every test assumes the negative-X side, where waist X < hem X means a straight seam.
		If FSideHem.Y = -udtSetting.HipDepth Then
			If udtStyle.WaistFit = 1 Or udtStyle.WaistFit = 2 Then
				If FSideWaist.X < FSideHem.X Then
					AddLineBP(FSideWaist, FSideHem)
				Else
					If Math.Abs(FSideHem.X - FSideWaist.X) < 0.1 Then
						AddLineBP(FSideWaist, FSideHem)
					Else
						dpP1.X = FSideHem.X
						dpP1.Y = FSideHem.Y + 0.25
						AddArcBP(FSideWaist, dpP1, FSideHem)
					End If
				End If
			Else
				AddLineBP(FSideWaist, FSideHem)
			End If
		ElseIf FSideHem.Y > -udtSetting.HipDepth Then
			If udtStyle.WaistFit = 1 Or udtStyle.WaistFit = 2 Then
				If FSideWaist.X < FSideHem.X Then
					AddLineBP(FSideWaist, FSideHem)
				Else
					If Math.Abs(FSideHem.X - FSideWaist.X) < 0.1 Then
						AddLineBP(FSideWaist, FSideHem)
					Else
						dpP1.X = FSideHem.X
						dpP1.Y = FSideHem.Y + 0.25
						AddArcBP(FSideWaist, dpP1, FSideHem)
					End If
				End If
			Else
				AddLineBP(FSideWaist, FSideHem)
			End If
		Else
			' In the below-hip case, the straight-or-curve test compares the waist with
			' FSideHem.X, while the seam itself is drawn to FSideHip.
			dpP1.X = FSideHip.X
			dpP1.Y = FSideHip.Y + 0.25
			If udtStyle.WaistFit = 1 Or udtStyle.WaistFit = 2 Then
				If FSideWaist.X < FSideHem.X Then
					AddLineBP(FSideWaist, FSideHip)
				Else
					If Math.Abs(FSideHem.X - FSideWaist.X) < 0.1 Then
						AddLineBP(FSideWaist, FSideHip)
					Else
						AddArcBP(FSideWaist, dpP1, FSideHip)
					End If
				End If
			Else
				AddLineBP(FSideWaist, FSideHip)
			End If
			AddLineBP(FSideHip, FSideHem)
		End If
		SkirtFrontPrincessHemShapes(FPoint, FCenterHem, WaistRightDart, WaistLeftDart, FLDartPoint, FSideHem)
		' For ULength 1 or 2, the layer-109 pieces are separated using the point (0, -4).
		If udtStyle.ULength = 2 Or udtStyle.ULength = 1 Then
			dpP0.X = 0
			dpP0.Y = -4
			SeparatePieces(109, dpP0)
		End If
	End Sub

	''' <summary>
	''' Back version of the straight princess piece. Its first parameter has the same name as the
	''' module field BLDartPoint, so the field is written through the modSheathSkirts qualifier
	''' while the bare name reads the caller's dart point.
	''' </summary>
	Friend Sub SheathPrincessStraightSkirtBack(ByRef BLDartPoint As Point2d, ByRef WaistRightDart As Point2d, ByRef WaistLeftDart As Point2d, ByRef BSideWaist As Point2d, ByVal BHip As Double)
		Dim BPoint As Point2d
		BPoint = New Point2d
		If udtStyle.WaistFit = 3 Then
			BSideHip.X = BSideWaist.X
			BSideHip.Y = -udtSetting.HipDepth
			BSideHem.X = BSideWaist.X
			BSideHem.Y = 0
		Else
			BSideHip.X = -(gdBodyWidth - BHip)
			BSideHip.Y = -udtSetting.HipDepth
		End If
		CalcBackSkirtHemline(BPoint, BSideHip, BSideHem)
		modSheathSkirts.BLDartPoint.X = BLDartPoint.X
		modSheathSkirts.BLDartPoint.Y = -udtSetting.LBDartLength
		BCenterHem.X = BLDartPoint.X
		BCenterHem.Y = BPoint.Y
		' As on the front, a hem above -LBDartLength lifts the dart end to 0.5 above the hem.
		If BPoint.Y > -udtSetting.LBDartLength Then
			modSheathSkirts.BLDartPoint.Y = BPoint.Y + 0.5
		End If
		Select Case udtStyle.ULength
			Case 1, 2
				gActiveCAD.SetLayer(-1, 113)
				gActiveCAD.SetColor(-1, colLSBack)
			Case Else
				gActiveCAD.SetLayer(-1, 105)
				gActiveCAD.SetColor(-1, colUSBack)
		End Select
		' When the hem is on the hip line and the waist is outside it, the straight line goes to
		' BSideHip, while the curve in the other case ends at BSideHem.
		If BSideHem.Y = -udtSetting.HipDepth Then
			If udtStyle.WaistFit = 1 Or udtStyle.WaistFit = 2 Then
				If BSideWaist.X > BSideHem.X Then
					AddLineBP(BSideWaist, BSideHip)
				Else
					If Math.Abs(BSideHem.X - BSideWaist.X) < 0.1 Then
						AddLineBP(BSideWaist, BSideHip)
					Else
						dpP1.X = BSideHem.X
						dpP1.Y = BSideHem.Y + 0.25
						AddArcBP(BSideWaist, dpP1, BSideHem)
					End If
				End If
			Else
				AddLineBP(BSideWaist, BSideHem)
			End If
		ElseIf BSideHem.Y > -udtSetting.HipDepth Then
			If udtStyle.WaistFit = 1 Or udtStyle.WaistFit = 2 Then
				If BSideWaist.X > BSideHem.X Then
					AddLineBP(BSideWaist, BSideHem)
				Else
					If Math.Abs(BSideHem.X - BSideWaist.X) < 0.1 Then
						AddLineBP(BSideWaist, BSideHem)
					Else
						dpP1.X = BSideHem.X
						dpP1.Y = BSideHem.Y + 0.25
						AddArcBP(BSideWaist, dpP1, BSideHem)
					End If
				End If
			Else
				AddLineBP(BSideWaist, BSideHem)
			End If
		Else
			dpP1.X = BSideHip.X
			dpP1.Y = BSideHip.Y + 0.25
			' Below the hip there is no WaistFit 1 or 2 gate; only WaistFit 3 forces the straight
			' line. The hip point then gets a RectangleMarking before the line to the hem.
			If BSideWaist.X > dpP1.X Then
				AddLineBP(BSideWaist, BSideHip)
			Else
				If udtStyle.WaistFit = 3 Then
					AddLineBP(BSideWaist, BSideHip)
				Else
					AddArcBP(BSideWaist, dpP1, BSideHip)
				End If
			End If
			RectangleMarking(BSideHip)
			AddLineBP(BSideHip, BSideHem)
		End If
		SkirtBackPrincessHemShapes(BPoint, BCenterHem, WaistLeftDart, WaistRightDart, modSheathSkirts.BLDartPoint, BSideHem)
		' Separated pieces on layer 113 are offset with gdBackXOffset for X instead of 0.
		If udtStyle.ULength = 2 Or udtStyle.ULength = 1 Then
			dpP0.X = gdBackXOffset
			dpP0.Y = -4
			SeparatePieces(113, dpP0)
		End If
	End Sub

	''' <summary>
	''' Draws a flared princess front in two pieces: the side gore on layer 102, then the FCenterHem
	''' piece on layer 100. One flare angle is reused for the side seam and for both edges that meet
	''' at FLDartPoint. Both hem curves are measured and summed into gdFHemline. Any exception goes
	''' to GeneralError with this method's name, and drawing stops wherever it failed.
	''' </summary>
	Friend Sub SheathPrincessFlaredSkirtFront(ByRef DartPoint As Point2d, ByRef WaistRightDart As Point2d, ByRef WaistLeftDart As Point2d, ByRef FSideWaist As Point2d, ByVal FHip As Double)
		Dim FlareWaistpt As Point2d, FlareHippt As Point2d
		Try
			' Hem level of the gore lines. With FinLength 20 and CfExtension 1, FrontFinLength
			' ends as -21 after the subtraction below.
			FrontFinLength = -udtSetting.FinLength
			FLDartPoint.X = DartPoint.X
			FLDartPoint.Y = -udtSetting.LFDartLength
			FSideHip.X = -FHip
			FSideHip.Y = -udtSetting.HipDepth
			FSideHem.X = -FHip
			FSideHem.Y = 0
			gActiveCAD.SetLayer(-1, 102)
			gActiveCAD.SetColor(-1, colUSFront)
			CalcFrontSkirtHemline(CfHem, FSideHip, FSideHem)
			FrontFinLength = FrontFinLength - udtSetting.CfExtension
			SideFrontHem.X = FLDartPoint.X
			SideFrontHem.Y = FrontFinLength
			' When the gore hem is at or above the dart end, the dart end moves up 0.5. With
			' FrontFinLength -21 and LFDartLength 22 it goes from -22 to -21.5.
			If SideFrontHem.Y >= FLDartPoint.Y Then
				FLDartPoint.Y = FLDartPoint.Y + 0.5
			End If
			If udtSetting.FlareDepth = 0 Then
				FlareHippt.X = FLDartPoint.X
				FlareHippt.Y = FLDartPoint.Y
				FlareWaistpt.X = FSideWaist.X
				FlareWaistpt.Y = FSideWaist.Y
				dpP1.X = FSideWaist.X
				dpP1.Y = SideFrontHem.Y
				' The flare angle uses a third of HemFlare, so HemFlare 6 is converted as 2. The
				' same dAngle then turns the side seam (-dAngle), the gore edge at the dart
				' (+dAngle) and later the FCenterHem edge (-dAngle).
				dAngle = INCHtoRAD(FSideWaist, dpP1, udtSetting.HemFlare / 3)
				AddLineBP(WaistLeftDart, FLDartPoint)
				FilledRectangleMarking(FLDartPoint)
				LegLength = LINELENGTH(FSideHem, FSideWaist)
				Call LinePt(FSideWaist, FSideHem, LegLength, -dAngle, FSideHem)
				AddLineBP(FSideWaist, FSideHem)
				LegLength = LINELENGTH(FlareHippt, SideFrontHem)
				Call LinePt(FlareHippt, SideFrontHem, LegLength, dAngle, SideFrontHem)
				AddLineBP(FlareHippt, SideFrontHem)
			ElseIf udtSetting.FlareDepth < udtSetting.HipDepth Then
				FlareHippt.X = FLDartPoint.X
				FlareHippt.Y = FLDartPoint.Y
				dpP1.X = FSideHip.X
				dpP1.Y = FSideHip.Y + 0.25
				' LocatePtArc puts FlareWaistpt FlareDepth along the waist-to-hip curve; the side
				' seam is curved to there and flares below it.
				LocatePtArc(FSideWaist, dpP1, FSideHip, udtSetting.FlareDepth, FlareWaistpt)
				dpP1.X = FlareWaistpt.X
				dpP1.Y = FlareWaistpt.Y + 0.25
				AddArcBP(FSideWaist, dpP1, FlareWaistpt)
				dpP1.X = FlareWaistpt.X
				dpP1.Y = SideFrontHem.Y
				dAngle = INCHtoRAD(FlareWaistpt, dpP1, udtSetting.HemFlare / 3)
				LegLength = LINELENGTH(FlareWaistpt, dpP1)
				Call LinePt(FlareWaistpt, dpP1, LegLength, -dAngle, FSideHem)
				AddLineBP(FlareWaistpt, FSideHem)
				If udtSetting.FlareDepth >= udtSetting.LFDartLength Then
					FlareHippt.X = FLDartPoint.X
					FlareHippt.Y = FLDartPoint.Y
					LegLength = LINELENGTH(FlareHippt, SideFrontHem)
					Call LinePt(FlareHippt, SideFrontHem, LegLength, dAngle, SideFrontHem)
					AddLineBP(WaistLeftDart, FLDartPoint)
					AddLineBP(FlareHippt, SideFrontHem)
					FilledRectangleMarking(FLDartPoint)
				Else
					FlareHippt.X = FLDartPoint.X
					FlareHippt.Y = FLDartPoint.Y
					LegLength = LINELENGTH(FlareHippt, SideFrontHem)
					Call LinePt(FlareHippt, SideFrontHem, LegLength, dAngle, SideFrontHem)
					AddLineBP(WaistLeftDart, FLDartPoint)
					AddLineBP(FlareHippt, SideFrontHem)
					FilledRectangleMarking(FLDartPoint)
				End If
			ElseIf udtSetting.FlareDepth = udtSetting.HipDepth Then
				' Flare at the hip: FlareWaistpt is the hip point. FlareHippt, under the dart,
				' starts at -LFDartLength and is then either reset to hip level or left at the
				' dart end, depending on whether the flare reaches past the dart.
				FlareHippt.X = FLDartPoint.X
				FlareHippt.Y = -udtSetting.LFDartLength
				FlareWaistpt.X = FSideHip.X
				FlareWaistpt.Y = FSideHip.Y
				dpP1.X = FSideHip.X
				dpP1.Y = FSideHip.Y + 0.25
				AddArcBP(FSideWaist, dpP1, FSideHip)
				dpP1.X = FlareWaistpt.X
				dpP1.Y = SideFrontHem.Y
				dAngle = INCHtoRAD(FlareWaistpt, dpP1, udtSetting.HemFlare / 3)
				LegLength = LINELENGTH(FlareWaistpt, dpP1)
				Call LinePt(FlareWaistpt, dpP1, LegLength, -dAngle, FSideHem)
				AddLineBP(FlareWaistpt, FSideHem)
				' When the flare depth reaches the dart length, the gore edge runs straight from
				' FLDartPoint down to hip level and flares from there.
				If udtSetting.FlareDepth >= udtSetting.LFDartLength Then
					FlareHippt.Y = FSideHip.Y
					LegLength = LINELENGTH(FlareHippt, SideFrontHem)
					Call LinePt(FlareHippt, SideFrontHem, LegLength, dAngle, SideFrontHem)
					AddLineBP(WaistLeftDart, FLDartPoint)
					AddLineBP(FLDartPoint, FlareHippt)
					AddLineBP(FlareHippt, SideFrontHem)
					FilledRectangleMarking(FLDartPoint)
				Else
					FlareHippt.Y = FLDartPoint.Y
					LegLength = LINELENGTH(FlareHippt, SideFrontHem)
					Call LinePt(FlareHippt, SideFrontHem, LegLength, dAngle, SideFrontHem)
					AddLineBP(WaistLeftDart, FLDartPoint)
					AddLineBP(FlareHippt, SideFrontHem)
					FilledRectangleMarking(FLDartPoint)
				End If
			ElseIf udtSetting.FlareDepth > udtSetting.HipDepth Then
				dpP1.X = FSideHip.X
				dpP1.Y = FSideHip.Y + 0.25
				AddArcBP(FSideWaist, dpP1, FSideHip)
				' Below the hip, the flare point is FlareDepth - HipDepth down the hip-to-hem
				' seam. FlareHippt is placed under the dart at that same Y, so both edges flare
				' from one level.
				Call Locate(FSideHip, FSideHem, udtSetting.FlareDepth - udtSetting.HipDepth, FlareWaistpt)
				AddLineBP(FSideHip, FlareWaistpt)
				dpP1.X = FlareWaistpt.X
				dpP1.Y = SideFrontHem.Y
				dAngle = INCHtoRAD(FlareWaistpt, dpP1, udtSetting.HemFlare / 3)
				LegLength = LINELENGTH(FlareWaistpt, dpP1)
				Call LinePt(FlareWaistpt, dpP1, LegLength, -dAngle, FSideHem)
				AddLineBP(FlareWaistpt, FSideHem)
				AddLineBP(WaistLeftDart, FLDartPoint)
				FilledRectangleMarking(FLDartPoint)
				FlareHippt.X = FLDartPoint.X
				FlareHippt.Y = FlareWaistpt.Y
				AddLineBP(FLDartPoint, FlareHippt)
				LegLength = LINELENGTH(FlareHippt, SideFrontHem)
				Call LinePt(FlareHippt, SideFrontHem, LegLength, dAngle, SideFrontHem)
				AddLineBP(FlareHippt, SideFrontHem)
			End If
			' The gore hem curve uses a middle point 3 to the left of SideFrontHem at
			' FrontFinLength. Its length starts gdFHemline.
			dpP1.X = SideFrontHem.X - 3
			dpP1.Y = FrontFinLength
			DrawHemlineCurve(FSideHem, dpP1, SideFrontHem)
			gdFHemline = LENGTHOFARC(SideFrontHem, dpP1, FSideHem)
			gActiveCAD.SetLayer(-1, 100)
			gActiveCAD.SetColor(-1, colUFront)
			' The FCenterHem edge turns by -dAngle against the gore edge's +dAngle. Both start
			' from the same point with the same straight-down reference, so they spread apart
			' toward the hem.
			If udtSetting.FlareDepth = 0 Then
				AddLineBP(WaistRightDart, FLDartPoint)
				FilledRectangleMarking(FLDartPoint)
				FCenterHem.X = FLDartPoint.X
				FCenterHem.Y = FrontFinLength
				LegLength = LINELENGTH(FLDartPoint, FCenterHem)
				Call LinePt(FLDartPoint, FCenterHem, LegLength, -dAngle, FCenterHem)
				AddLineBP(FLDartPoint, FCenterHem)
			ElseIf udtSetting.FlareDepth <= udtSetting.LFDartLength Then
				AddLineBP(WaistRightDart, FLDartPoint)
				FilledRectangleMarking(FLDartPoint)
				FCenterHem.X = FLDartPoint.X
				FCenterHem.Y = FrontFinLength
				LegLength = LINELENGTH(FLDartPoint, FCenterHem)
				Call LinePt(FLDartPoint, FCenterHem, LegLength, -dAngle, FCenterHem)
				AddLineBP(FLDartPoint, FCenterHem)
			Else
				' For flares deeper than the dart, the edge drops straight from FLDartPoint to
				' FlareHippt, which keeps the value set in the branch above, and the FCenterHem
				' edge flares from there.
				AddLineBP(WaistRightDart, FLDartPoint)
				FilledRectangleMarking(FLDartPoint)
				AddLineBP(FLDartPoint, FlareHippt)
				FCenterHem.X = FlareHippt.X
				FCenterHem.Y = FrontFinLength
				LegLength = LINELENGTH(FlareHippt, FCenterHem)
				Call LinePt(FlareHippt, FCenterHem, LegLength, -dAngle, FCenterHem)
				AddLineBP(FlareHippt, FCenterHem)
			End If
			' The last curve starts at CfHem with a middle point only 0.25 to its left, at CfHem's
			' height.
			dpP1.X = CfHem.X - 0.25
			dpP1.Y = CfHem.Y
			DrawHemlineCurve(CfHem, dpP1, FCenterHem)
			' Example: a gore arc of 6.0, a last arc of 4.5 and gdFHemlineExt 0.25 give a
			' gdFHemline of 10.75.
			gdFHemline = gdFHemline + LENGTHOFARC(CfHem, dpP1, FCenterHem)
			gdFHemline = gdFHemline + gdFHemlineExt
			If udtSetting.SeamAll > 0 Then
				Call DrawFlaredGoredFrontHemline(CfHem, WaistRightDart, WaistLeftDart, FlareWaistpt, FCenterHem, SideFrontHem, FSideHem)
			End If
		Catch ex As Exception
			' The error report names the failing routine by reflection rather than by a hard-coded
			' string.
			Dim ProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
			GeneralError(ProcName, ex)
		End Try
	End Sub
	''' <summary>
	''' Back flared princess in two pieces, the side gore on layer 105 and the rest on layer 104.
	''' The flare signs are reversed from the front, and BLDartPoint is marked with filled circles
	''' rather than rectangles. The gore's hem arc plus gdBHemlineExt is stored in gdBHemline before
	''' the last curve's length is added.
	''' </summary>
	Friend Sub SheathPrincessFlaredSkirtBack(ByRef BUDartPoint As Point2d, ByRef WaistLeftDart As Point2d, ByRef WaistRightDart As Point2d, ByRef BSideWaist As Point2d, ByVal BHip As Double)
		Dim BaclWaistPt As Point2d, BackHipPt As Point2d
		Try
			BackFinLength = -udtSetting.FinLength
			BLDartPoint.X = BUDartPoint.X
			BLDartPoint.Y = -udtSetting.LBDartLength
			BSideHip.X = -(gdBodyWidth - BHip)
			BSideHip.Y = -udtSetting.HipDepth
			gActiveCAD.SetLayer(-1, 105)
			gActiveCAD.SetColor(-1, colUSBack)
			CalcBackSkirtHemline(CbHem, BSideHip, BSideHem)
			BackFinLength = BackFinLength - udtSetting.CbExtension
			SideBackHem.X = BLDartPoint.X
			SideBackHem.Y = BackFinLength
			' As on the front, a gore hem at or above the dart end lifts the dart end by 0.5.
			If SideBackHem.Y >= BLDartPoint.Y Then
				BLDartPoint.Y = BLDartPoint.Y + 0.5
			End If
			If udtSetting.FlareDepth = 0 Then
				BackHipPt.X = BLDartPoint.X
				BackHipPt.Y = BLDartPoint.Y
				BaclWaistPt.X = BSideWaist.X
				BaclWaistPt.Y = BSideWaist.Y
				dpP1.X = BSideWaist.X
				dpP1.Y = SideBackHem.Y
				dAngle = INCHtoRAD(BSideWaist, dpP1, udtSetting.HemFlare / 3)
				AddLineBP(WaistRightDart, BLDartPoint)
				' Back dart ends are marked with filled circles, where the front uses filled
				' rectangles.
				FilledCircleMarking(BLDartPoint)
				LegLength = LINELENGTH(BSideHem, BSideWaist)
				Call LinePt(BSideWaist, BSideHem, LegLength, dAngle, BSideHem)
				AddLineBP(BSideWaist, BSideHem)
				LegLength = LINELENGTH(BackHipPt, SideBackHem)
				Call LinePt(BackHipPt, SideBackHem, LegLength, -dAngle, SideBackHem)
				AddLineBP(BackHipPt, SideBackHem)
			ElseIf udtSetting.FlareDepth < udtSetting.HipDepth Then
				BackHipPt.X = BLDartPoint.X
				BackHipPt.Y = BLDartPoint.Y
				dpP1.X = BSideHip.X
				dpP1.Y = BSideHip.Y + 0.25
				LocatePtArc(BSideWaist, dpP1, BSideHip, udtSetting.FlareDepth, BaclWaistPt)
				dpP1.X = BaclWaistPt.X
				dpP1.Y = BaclWaistPt.Y + 0.25
				AddArcBP(BSideWaist, dpP1, BaclWaistPt)
				dpP1.X = BaclWaistPt.X
				dpP1.Y = SideBackHem.Y
				dAngle = INCHtoRAD(BaclWaistPt, dpP1, udtSetting.HemFlare / 3)
				LegLength = LINELENGTH(BaclWaistPt, dpP1)
				Call LinePt(BaclWaistPt, dpP1, LegLength, dAngle, BSideHem)
				AddLineBP(BaclWaistPt, BSideHem)
				AddLineBP(WaistRightDart, BLDartPoint)
				If udtSetting.FlareDepth >= udtSetting.LBDartLength Then
					BackHipPt.X = BLDartPoint.X
					BackHipPt.Y = BLDartPoint.Y
					LegLength = LINELENGTH(BackHipPt, SideBackHem)
					Call LinePt(BackHipPt, SideBackHem, LegLength, -dAngle, SideBackHem)
					AddLineBP(WaistRightDart, BLDartPoint)
					AddLineBP(BackHipPt, SideBackHem)
					FilledCircleMarking(BLDartPoint)
				Else
					BackHipPt.X = BLDartPoint.X
					BackHipPt.Y = BLDartPoint.Y
					LegLength = LINELENGTH(BackHipPt, SideBackHem)
					Call LinePt(BackHipPt, SideBackHem, LegLength, -dAngle, SideBackHem)
					AddLineBP(WaistRightDart, BLDartPoint)
					AddLineBP(BackHipPt, SideBackHem)
					FilledCircleMarking(BLDartPoint)
				End If
			ElseIf udtSetting.FlareDepth = udtSetting.HipDepth Then
				BaclWaistPt.X = BSideHip.X
				BaclWaistPt.Y = BSideHip.Y
				dpP1.X = BSideHip.X
				dpP1.Y = BSideHip.Y + 0.25
				AddArcBP(BSideWaist, dpP1, BSideHip)
				dpP1.X = BSideHip.X
				dpP1.Y = SideBackHem.Y
				dAngle = INCHtoRAD(BSideHip, dpP1, udtSetting.HemFlare / 3)
				LegLength = LINELENGTH(BSideHip, dpP1)
				Call LinePt(BSideHip, dpP1, LegLength, dAngle, BSideHem)
				AddLineBP(BSideHip, BSideHem)
				If udtSetting.FlareDepth >= udtSetting.LBDartLength Then
					BackHipPt.X = BLDartPoint.X
					BackHipPt.Y = BSideHip.Y
					LegLength = LINELENGTH(BackHipPt, SideBackHem)
					Call LinePt(BackHipPt, SideBackHem, LegLength, -dAngle, SideBackHem)
					AddLineBP(WaistRightDart, BLDartPoint)
					AddLineBP(BLDartPoint, BackHipPt)
					AddLineBP(BackHipPt, SideBackHem)
					FilledCircleMarking(BLDartPoint)
				Else
					BackHipPt.Y = BLDartPoint.Y
					LegLength = LINELENGTH(BackHipPt, SideBackHem)
					Call LinePt(BackHipPt, SideBackHem, LegLength, -dAngle, SideBackHem)
					AddLineBP(WaistRightDart, BLDartPoint)
					AddLineBP(BackHipPt, SideBackHem)
					FilledCircleMarking(BLDartPoint)
				End If
			ElseIf udtSetting.FlareDepth > udtSetting.HipDepth Then
				dpP1.X = BSideHip.X
				dpP1.Y = BSideHip.Y + 0.25
				AddArcBP(BSideWaist, dpP1, BSideHip)
				Call Locate(BSideHip, BSideHem, udtSetting.FlareDepth - udtSetting.HipDepth, BaclWaistPt)
				AddLineBP(BSideHip, BaclWaistPt)
				dpP1.X = BaclWaistPt.X
				dpP1.Y = SideBackHem.Y
				dAngle = INCHtoRAD(BaclWaistPt, dpP1, udtSetting.HemFlare / 3)
				LegLength = LINELENGTH(BaclWaistPt, dpP1)
				Call LinePt(BaclWaistPt, dpP1, LegLength, dAngle, BSideHem)
				AddLineBP(BaclWaistPt, BSideHem)
				AddLineBP(WaistRightDart, BLDartPoint)
				FilledCircleMarking(BLDartPoint)
				BackHipPt.X = BLDartPoint.X
				BackHipPt.Y = BaclWaistPt.Y
				AddLineBP(BLDartPoint, BackHipPt)
				LegLength = LINELENGTH(BackHipPt, SideBackHem)
				Call LinePt(BackHipPt, SideBackHem, LegLength, -dAngle, SideBackHem)
				AddLineBP(BackHipPt, SideBackHem)
			End If
			dpP1.X = SideBackHem.X + 3
			dpP1.Y = BackFinLength
			DrawHemlineCurve(BSideHem, dpP1, SideBackHem)
			gdBHemline = LENGTHOFARC(SideBackHem, dpP1, BSideHem)
			gdBHemline = gdBHemline + gdBHemlineExt
			gActiveCAD.SetLayer(-1, 104)
			gActiveCAD.SetColor(-1, colUBack)
			If udtSetting.FlareDepth = 0 Then
				AddLineBP(WaistLeftDart, BLDartPoint)
				FilledCircleMarking(BLDartPoint)
				BCenterHem.X = BLDartPoint.X
				BCenterHem.Y = BackFinLength
				LegLength = LINELENGTH(BLDartPoint, BCenterHem)
				Call LinePt(BLDartPoint, BCenterHem, LegLength, dAngle, BCenterHem)
				AddLineBP(BLDartPoint, BCenterHem)
			ElseIf udtSetting.FlareDepth <= udtSetting.LBDartLength Then
				AddLineBP(WaistLeftDart, BLDartPoint)
				FilledCircleMarking(BLDartPoint)
				BCenterHem.X = BLDartPoint.X
				BCenterHem.Y = BackFinLength
				LegLength = LINELENGTH(BLDartPoint, BCenterHem)
				Call LinePt(BLDartPoint, BCenterHem, LegLength, dAngle, BCenterHem)
				AddLineBP(BLDartPoint, BCenterHem)
			Else
				AddLineBP(WaistLeftDart, BLDartPoint)
				FilledCircleMarking(BLDartPoint)
				' For deeper flares, BackHipPt keeps the Y set in the FlareDepth branch above and
				' only its X is reset to the dart. The edge therefore drops straight to that level
				' before flaring.
				BackHipPt.X = BLDartPoint.X
				AddLineBP(BLDartPoint, BackHipPt)
				BCenterHem.X = BackHipPt.X
				BCenterHem.Y = BackFinLength
				LegLength = LINELENGTH(BackHipPt, BCenterHem)
				Call LinePt(BackHipPt, BCenterHem, LegLength, dAngle, BCenterHem)
				AddLineBP(BackHipPt, BCenterHem)
			End If
			' CbHem is replaced by a point on the -gdBodyWidth line at BackFinLength, so the last
			' curve starts there whatever the earlier hemline calculation gave. Its middle point
			' is 0.25 inward and 0.05 lower.
			CbHem.X = -gdBodyWidth
			CbHem.Y = BackFinLength
			dpP1.X = CbHem.X + 0.25
			dpP1.Y = BackFinLength - 0.05
			DrawHemlineCurve(CbHem, dpP1, BCenterHem)
			' The centre-back hem length, added to the side-back total in gdBHemline.
			gdHemLength = LENGTHOFARC(CbHem, dpP1, BCenterHem)
			gdBHemline = gdBHemline + gdHemLength
			If udtSetting.SeamAll > 0 Then
				Call DrawFlaredGoredBackHemline(CbHem, WaistLeftDart, WaistRightDart, BaclWaistPt, BCenterHem, SideBackHem, BSideHem)
			End If
		Catch ex As Exception
			Dim ProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
			GeneralError(ProcName, ex)
		End Try
	End Sub
	''' <summary>
	''' Draws a straight princess-panel front: the side panel's seam on layer 103, then it hands the
	''' hem and dart points to SkirtFrontPrincessPanelHemShapes. Lower dart ends are set under both
	''' FUDartPoint and SideFUDartPoint at -LFDartLength.
	''' </summary>
	Friend Sub SheathPrincessPanelStraightSkirtFront(ByRef WaistRightDart As Point2d, ByRef WaistLeftDart As Point2d, ByRef SideWaistRightDart As Point2d, ByRef SideWaistLeftDart As Point2d, ByRef FUDartPoint As Point2d, ByRef SideFUDartPoint As Point2d, ByRef FSideWaist As Point2d, ByVal FHip As Double)
		Dim FPoint As Point2d, SideFrontPanel As Point2d
		FPoint = New Point2d
		SideFrontPanel = New Point2d
		If udtStyle.WaistFit = 3 Then
			FSideHip.X = FSideWaist.X
			FSideHip.Y = -udtSetting.HipDepth
			FSideHem.X = FSideWaist.X
			FSideHem.Y = 0
		Else
			FSideHip.X = -FHip
			FSideHip.Y = -udtSetting.HipDepth
		End If
		CalcFrontSkirtHemline(FPoint, FSideHip, FSideHem)
		FCenterHem.X = FUDartPoint.X
		FCenterHem.Y = FPoint.Y
		FLDartPoint.X = FUDartPoint.X
		FLDartPoint.Y = -udtSetting.LFDartLength
		SideFLDartPoint.X = SideFUDartPoint.X
		SideFLDartPoint.Y = -udtSetting.LFDartLength
		' SideFrontPanel takes FSideHem.Y as computed by CalcFrontSkirtHemline, before the cases
		' below may reset FSideHem.Y to -FinLength.
		SideFrontPanel.X = SideFUDartPoint.X
		SideFrontPanel.Y = FSideHem.Y
		gActiveCAD.SetLayer(-1, 103)
		gActiveCAD.SetColor(-1, colUSSFront)
		' The cases test the hem against the dart end first, then against the hip line. Each case
		' except the above-hip one resets the hem to -FinLength only when ULength is not 3; the
		' above-hip case always resets it.
		If FSideHem.Y >= -udtSetting.LFDartLength Then
			If udtStyle.ULength <> 3 Then
				FSideHem.Y = -udtSetting.FinLength
			End If
			If udtStyle.WaistFit = 1 Or udtStyle.WaistFit = 2 Then
				If FSideWaist.X < FSideHem.X Then
					AddLineBP(FSideWaist, FSideHem)
				Else
					If Math.Abs(FSideHem.X - FSideWaist.X) < 0.1 Then
						AddLineBP(FSideWaist, FSideHem)
					Else
						dpP1.X = FSideHem.X
						dpP1.Y = FSideHem.Y + 0.25
						AddArcBP(FSideWaist, dpP1, FSideHem)
					End If
				End If
			Else
				AddLineBP(FSideWaist, FSideHem)
			End If
		ElseIf FSideHem.Y = -udtSetting.HipDepth Then
			If udtStyle.ULength <> 3 Then
				FSideHem.Y = -udtSetting.FinLength
			End If
			If udtStyle.WaistFit = 1 Or udtStyle.WaistFit = 2 Then
				If FSideWaist.X < FSideHem.X Then
					AddLineBP(FSideWaist, FSideHem)
				Else
					If Math.Abs(FSideHem.X - FSideWaist.X) < 0.1 Then
						AddLineBP(FSideWaist, FSideHem)
					Else
						dpP1.X = FSideHem.X
						dpP1.Y = FSideHem.Y + 0.25
						AddArcBP(FSideWaist, dpP1, FSideHem)
					End If
				End If
			Else
				AddLineBP(FSideWaist, FSideHem)
			End If
		ElseIf FSideHem.Y > -udtSetting.HipDepth Then
			FSideHem.Y = -udtSetting.FinLength
			If udtStyle.WaistFit = 1 Or udtStyle.WaistFit = 2 Then
				If FSideWaist.X < FSideHem.X Then
					AddLineBP(FSideWaist, FSideHem)
				Else
					If Math.Abs(FSideHem.X - FSideWaist.X) < 0.1 Then
						AddLineBP(FSideWaist, FSideHem)
					Else
						dpP1.X = FSideHem.X
						dpP1.Y = FSideHem.Y + 0.25
						AddArcBP(FSideWaist, dpP1, FSideHem)
					End If
				End If
			Else
				AddLineBP(FSideWaist, FSideHem)
			End If
		Else
			dpP1.X = FSideHip.X
			dpP1.Y = FSideHip.Y + 0.25
			If udtStyle.ULength <> 3 Then
				FSideHem.Y = -udtSetting.FinLength
			End If
			If udtStyle.WaistFit = 1 Or udtStyle.WaistFit = 2 Then
				If FSideWaist.X < FSideHem.X Then
					AddLineBP(FSideWaist, FSideHip)
				Else
					If Math.Abs(FSideHem.X - FSideWaist.X) < 0.1 Then
						AddLineBP(FSideWaist, FSideHip)
					Else
						AddArcBP(FSideWaist, dpP1, FSideHip)
					End If
				End If
			Else
				AddLineBP(FSideWaist, FSideHip)
			End If
			AddLineBP(FSideHip, FSideHem)
		End If
		SkirtFrontPrincessPanelHemShapes(FPoint, FCenterHem, SideFrontPanel, WaistRightDart, WaistLeftDart, SideWaistRightDart, SideWaistLeftDart, FLDartPoint, SideFLDartPoint, FSideHem)
	End Sub
	''' <summary>
	''' Back straight-panel version. For WaistFit 3 the hem Y comes from BackFinLength, which this
	''' method does not assign, so it holds whatever another routine in this module last stored.
	''' </summary>
	Friend Sub SheathPrincessPanelStraightSkirtBack(ByRef BUDartPoint As Point2d, ByRef SideBUDartPoint As Point2d, ByRef WaistRightDart As Point2d, ByRef WaistLeftDart As Point2d, ByRef SideWaistRightDart As Point2d, ByRef SideWaistLeftDart As Point2d, ByRef BSideWaist As Point2d, ByVal BHip As Double)
		Dim BPoint As Point2d, SideBackPanel As Point2d
		BPoint = New Point2d
		SideBackPanel = New Point2d
		If udtStyle.WaistFit = 3 Then
			BSideHip.X = BSideWaist.X
			BSideHip.Y = -udtSetting.HipDepth
			BSideHem.X = BSideWaist.X
			BSideHem.Y = BackFinLength
		Else
			BSideHip.X = -(gdBodyWidth - BHip)
			BSideHip.Y = -udtSetting.HipDepth
		End If
		CalcBackSkirtHemline(BPoint, BSideHip, BSideHem)
		BCenterHem.X = BUDartPoint.X
		BCenterHem.Y = BPoint.Y
		BLDartPoint.X = BUDartPoint.X
		BLDartPoint.Y = -udtSetting.LBDartLength
		SideBLDartPoint.X = SideBUDartPoint.X
		SideBLDartPoint.Y = -udtSetting.LBDartLength
		SideBackPanel.X = SideBUDartPoint.X
		SideBackPanel.Y = BSideHem.Y
		gActiveCAD.SetLayer(-1, 106)
		gActiveCAD.SetColor(-1, colUSSBack)
		' When the hem is at or above the dart end, the straight-or-curve test runs for every
		' WaistFit, unlike the later cases that gate it on WaistFit 1 or 2.
		If BSideHem.Y >= -udtSetting.LBDartLength Then
			If udtStyle.ULength <> 3 Then
				BSideHem.Y = -udtSetting.FinLength
			End If
			If BSideWaist.X > BSideHem.X Then
				AddLineBP(BSideWaist, BSideHem)
			Else
				If Math.Abs(BSideHem.X - BSideWaist.X) < 0.1 Then
					AddLineBP(BSideWaist, BSideHem)
				Else
					dpP1.X = BSideHem.X
					dpP1.Y = BSideHem.Y + 0.25
					AddArcBP(BSideWaist, dpP1, BSideHem)
				End If
			End If
		ElseIf BSideHem.Y = -udtSetting.HipDepth Then
			If udtStyle.ULength <> 3 Then
				BSideHem.Y = -udtSetting.FinLength
			End If
			If udtStyle.WaistFit = 1 Or udtStyle.WaistFit = 2 Then
				If BSideWaist.X > BSideHem.X Then
					AddLineBP(BSideWaist, BSideHem)
				Else
					If Math.Abs(BSideHem.X - BSideWaist.X) < 0.1 Then
						AddLineBP(BSideWaist, BSideHem)
					Else
						dpP1.X = BSideHem.X
						dpP1.Y = BSideHem.Y + 0.25
						AddArcBP(BSideWaist, dpP1, BSideHem)
					End If
				End If
			Else
				If udtStyle.ULength <> 3 Then
					BSideHem.Y = -udtSetting.FinLength
				End If
				AddLineBP(BSideWaist, BSideHem)
			End If
		ElseIf BSideHem.Y > -udtSetting.HipDepth Then
			If udtStyle.ULength <> 3 Then
				BSideHem.Y = -udtSetting.FinLength
			End If
			If udtStyle.WaistFit = 1 Or udtStyle.WaistFit = 2 Then
				If BSideWaist.X > BSideHem.X Then
					AddLineBP(BSideWaist, BSideHem)
				Else
					If Math.Abs(BSideHem.X - BSideWaist.X) < 0.1 Then
						AddLineBP(BSideWaist, BSideHem)
					Else
						dpP1.X = BSideHem.X
						dpP1.Y = BSideHem.Y + 0.25
						AddArcBP(BSideWaist, dpP1, BSideHem)
					End If
				End If
			Else
				If udtStyle.ULength <> 3 Then
					BSideHem.Y = -udtSetting.FinLength
				End If
				AddLineBP(BSideWaist, BSideHem)
			End If
		Else
			dpP1.X = BSideHip.X
			dpP1.Y = BSideHip.Y + 0.25
			If udtStyle.ULength <> 3 Then
				BSideHem.Y = -udtSetting.FinLength
			End If
			If BSideWaist.X > dpP1.X Then
				AddLineBP(BSideWaist, BSideHip)
			Else
				If udtStyle.WaistFit = 3 Then
					AddLineBP(BSideWaist, BSideHip)
				Else
					AddArcBP(BSideWaist, dpP1, BSideHip)
				End If
			End If
			' A notch is drawn at the hip, using a second point 0.25 to its left, before the seam
			' continues straight to the hem.
			dpP1.X = BSideHip.X - 0.25
			dpP1.Y = BSideHip.Y
			DrawNotch(BSideHip, dpP1)
			AddLineBP(BSideHip, BSideHem)
		End If
		SkirtBackPrincessPanelHemShapes(BPoint, BCenterHem, SideBackPanel, WaistLeftDart, WaistRightDart, SideWaistRightDart, SideWaistLeftDart, BLDartPoint, SideBLDartPoint, BSideHem)
	End Sub
	''' <summary>
	''' Draws a flared princess-panel front as three pieces: the side panel (layer 103), the panel
	''' between the two dart lines (layer 102) and the FCenterHem piece (layer 100). A fifth of
	''' HemFlare sets the angle, reused across pieces and recomputed only when FlareDepth is 0.
	''' gdFHemline is the sum of all three hem curves plus gdFHemlineExt.
	''' </summary>
	Friend Sub SheathPrincessPanelFlaredSkirtFront(ByRef FUDartPoint As Point2d, ByRef SideFUDartPoint As Point2d, ByRef WaistRightDart As Point2d, ByRef WaistLeftDart As Point2d, ByRef SideWaistRightDart As Point2d, ByRef SideWaistLeftDart As Point2d, ByRef FSideWaist As Point2d, ByVal FHip As Double)
		Dim FlareWaistpt As Point2d, FlareHippt As Point2d, SideFrontHempt As Point2d, CenterHempt As Point2d, LHemDistance As Double, LHemLength As Double, CenterHempt1 As Point2d
		FrontFinLength = -udtSetting.FinLength
		FLDartPoint.X = FUDartPoint.X
		FLDartPoint.Y = -udtSetting.LFDartLength
		SideFLDartPoint.X = SideFUDartPoint.X
		SideFLDartPoint.Y = -udtSetting.LFDartLength
		FSideHip.X = -FHip
		FSideHip.Y = -udtSetting.HipDepth
		FSideHem.X = -FHip
		FSideHem.Y = 0
		gActiveCAD.SetLayer(-1, 103)
		gActiveCAD.SetColor(-1, colUSSFront)
		CalcFrontSkirtHemline(CfHem, FSideHip, FSideHem)
		SideFrontHem.X = SideFLDartPoint.X
		SideFrontHem.Y = FrontFinLength
		' CenterHempt is the side panel's hem end under the SideFUDartPoint line. It starts at the
		' hem Y that CalcFrontSkirtHemline produced.
		CenterHempt.X = SideFUDartPoint.X
		CenterHempt.Y = FSideHem.Y
		If udtSetting.FlareDepth = 0 Then
			FlareHippt.X = SideFLDartPoint.X
			FlareHippt.Y = SideFLDartPoint.Y
			FlareWaistpt.X = FSideWaist.X
			FlareWaistpt.Y = FSideWaist.Y
			dpP1.X = FSideWaist.X
			dpP1.Y = CenterHempt.Y
			' A fifth of HemFlare is used: HemFlare 5 is converted as 1 for each flared edge.
			dAngle = INCHtoRAD(FSideWaist, dpP1, udtSetting.HemFlare / 5)
			AddLineBP(SideWaistLeftDart, SideFLDartPoint)
			FilledRectangleMarking(SideFLDartPoint)
			LegLength = LINELENGTH(FSideHem, FSideWaist)
			Call LinePt(FSideWaist, FSideHem, LegLength, -dAngle, FSideHem)
			AddLineBP(FSideWaist, FSideHem)
			LegLength = LINELENGTH(FlareHippt, CenterHempt)
			Call LinePt(FlareHippt, CenterHempt, LegLength, dAngle, CenterHempt)
			AddLineBP(FlareHippt, CenterHempt)
		ElseIf udtSetting.FlareDepth < udtSetting.HipDepth Then
			FlareHippt.X = SideFLDartPoint.X
			FlareHippt.Y = SideFLDartPoint.Y
			dpP1.X = FSideHip.X
			dpP1.Y = FSideHip.Y + 0.25
			LocatePtArc(FSideWaist, dpP1, FSideHip, udtSetting.FlareDepth, FlareWaistpt)
			dpP1.X = FlareWaistpt.X
			dpP1.Y = FlareWaistpt.Y + 0.25
			AddArcBP(FSideWaist, dpP1, FlareWaistpt)
			dpP1.X = FlareWaistpt.X
			dpP1.Y = CenterHempt.Y
			dAngle = INCHtoRAD(FlareWaistpt, dpP1, udtSetting.HemFlare / 5)
			LegLength = LINELENGTH(FlareWaistpt, dpP1)
			Call LinePt(FlareWaistpt, dpP1, LegLength, -dAngle, FSideHem)
			AddLineBP(FlareWaistpt, FSideHem)
			If udtSetting.FlareDepth >= udtSetting.LFDartLength Then
				FlareHippt.X = SideFLDartPoint.X
				FlareHippt.Y = SideFLDartPoint.Y
				LegLength = LINELENGTH(FlareHippt, CenterHempt)
				Call LinePt(FlareHippt, CenterHempt, LegLength, dAngle, CenterHempt)
				AddLineBP(SideWaistLeftDart, SideFLDartPoint)
				AddLineBP(FlareHippt, CenterHempt)
				FilledRectangleMarking(SideFLDartPoint)
			Else
				FlareHippt.X = SideFLDartPoint.X
				FlareHippt.Y = SideFLDartPoint.Y
				LegLength = LINELENGTH(FlareHippt, CenterHempt)
				Call LinePt(FlareHippt, CenterHempt, LegLength, dAngle, CenterHempt)
				AddLineBP(SideWaistLeftDart, SideFLDartPoint)
				AddLineBP(FlareHippt, CenterHempt)
				FilledRectangleMarking(SideFLDartPoint)
			End If
		ElseIf udtSetting.FlareDepth = udtSetting.HipDepth Then
			FlareHippt.X = SideFLDartPoint.X
			FlareHippt.Y = -udtSetting.LFDartLength
			FlareWaistpt.X = FSideHip.X
			FlareWaistpt.Y = FSideHip.Y
			dpP1.X = FSideHip.X
			dpP1.Y = FSideHip.Y + 0.25
			AddArcBP(FSideWaist, dpP1, FSideHip)
			dpP1.X = FlareWaistpt.X
			dpP1.Y = CenterHempt.Y
			dAngle = INCHtoRAD(FlareWaistpt, dpP1, udtSetting.HemFlare / 5)
			LegLength = LINELENGTH(FlareWaistpt, dpP1)
			Call LinePt(FlareWaistpt, dpP1, LegLength, -dAngle, FSideHem)
			AddLineBP(FlareWaistpt, FSideHem)
			If udtSetting.FlareDepth >= udtSetting.LFDartLength Then
				FlareHippt.Y = FSideHip.Y
				LegLength = LINELENGTH(FlareHippt, CenterHempt)
				Call LinePt(FlareHippt, CenterHempt, LegLength, dAngle, CenterHempt)
				AddLineBP(SideWaistLeftDart, SideFLDartPoint)
				AddLineBP(SideFLDartPoint, FlareHippt)
				AddLineBP(FlareHippt, CenterHempt)
				FilledRectangleMarking(SideFLDartPoint)
			Else
				FlareHippt.Y = SideFLDartPoint.Y
				LegLength = LINELENGTH(FlareHippt, CenterHempt)
				Call LinePt(FlareHippt, CenterHempt, LegLength, dAngle, CenterHempt)
				AddLineBP(SideWaistLeftDart, SideFLDartPoint)
				AddLineBP(FlareHippt, CenterHempt)
				FilledRectangleMarking(SideFLDartPoint)
			End If
		ElseIf udtSetting.FlareDepth > udtSetting.HipDepth Then
			dpP1.X = FSideHip.X
			dpP1.Y = FSideHip.Y + 0.25
			AddArcBP(FSideWaist, dpP1, FSideHip)
			Call Locate(FSideHip, FSideHem, udtSetting.FlareDepth - udtSetting.HipDepth, FlareWaistpt)
			AddLineBP(FSideHip, FlareWaistpt)
			dpP1.X = FlareWaistpt.X
			dpP1.Y = CenterHempt.Y
			dAngle = INCHtoRAD(FlareWaistpt, dpP1, udtSetting.HemFlare / 5)
			LegLength = LINELENGTH(FlareWaistpt, dpP1)
			Call LinePt(FlareWaistpt, dpP1, LegLength, -dAngle, FSideHem)
			AddLineBP(FlareWaistpt, FSideHem)
			AddLineBP(SideWaistLeftDart, SideFLDartPoint)
			FilledRectangleMarking(SideFLDartPoint)
			FlareHippt.X = SideFLDartPoint.X
			FlareHippt.Y = FlareWaistpt.Y
			AddLineBP(SideFLDartPoint, FlareHippt)
			LegLength = LINELENGTH(FlareHippt, CenterHempt)
			Call LinePt(FlareHippt, CenterHempt, LegLength, dAngle, CenterHempt)
			AddLineBP(FlareHippt, CenterHempt)
		End If
		'Create arc from side seam to center hem
		CenterHempt1.X = FlareHippt.X
		CenterHempt1.Y = FlareHippt.Y
		dpP1.X = CenterHempt.X - 3
		dpP1.Y = FrontFinLength
		' Side panel hem: a curve from FSideHem to CenterHempt, with its middle point 3 to the
		' left of CenterHempt at FrontFinLength. Its length is kept in LHemLength.
		DrawHemlineCurve(FSideHem, dpP1, CenterHempt)
		LHemLength = LENGTHOFARC(FSideHem, dpP1, CenterHempt)
		gActiveCAD.SetLayer(-1, 102)
		gActiveCAD.SetColor(-1, colUSFront)
		SideFrontHem.X = FLDartPoint.X
		SideFrontHem.Y = FrontFinLength
		SideFrontHempt.X = SideFUDartPoint.X
		SideFrontHempt.Y = FSideHem.Y
		' Second pass, for the panel between SideFLDartPoint and FLDartPoint. It reuses dAngle
		' from the first pass unless FlareDepth is 0, in which case the angle is recomputed from
		' SideFLDartPoint.
		If udtSetting.FlareDepth = 0 Then
			FlareHippt.X = FLDartPoint.X
			FlareHippt.Y = FLDartPoint.Y
			FlareWaistpt.X = SideFLDartPoint.X
			FlareWaistpt.Y = SideFLDartPoint.Y
			dpP1.X = SideFLDartPoint.X
			dpP1.Y = SideFrontHempt.Y
			dAngle = INCHtoRAD(SideFLDartPoint, dpP1, udtSetting.HemFlare / 5)
			AddLineBP(SideWaistRightDart, SideFLDartPoint)
			AddLineBP(WaistLeftDart, FLDartPoint)
			FilledRectangleMarking(FLDartPoint)
			FilledRectangleMarking(SideFLDartPoint)
			LegLength = LINELENGTH(SideFrontHempt, SideFLDartPoint)
			Call LinePt(SideFLDartPoint, SideFrontHempt, LegLength, -dAngle, SideFrontHempt)
			AddLineBP(SideFLDartPoint, SideFrontHempt)
			LegLength = LINELENGTH(FlareHippt, SideFrontHem)
			Call LinePt(FlareHippt, SideFrontHem, LegLength, dAngle, SideFrontHem)
			AddLineBP(FlareHippt, SideFrontHem)
		Else
			' FlareHippt takes FlareWaistpt.Y from the first pass, so both dart lines drop
			' straight to the side seam's flare level before flaring.
			If udtSetting.FlareDepth >= udtSetting.LFDartLength Then
				FlareHippt.X = SideFLDartPoint.X
				FlareHippt.Y = FlareWaistpt.Y
				FlareWaistpt.X = SideFLDartPoint.X
				FlareWaistpt.Y = -udtSetting.FlareDepth
				AddLineBP(SideWaistRightDart, SideFLDartPoint)
				AddLineBP(SideFLDartPoint, FlareHippt)
				LegLength = LINELENGTH(FlareHippt, SideFrontHempt)
				Call LinePt(FlareHippt, SideFrontHempt, LegLength, -dAngle, SideFrontHempt)
				AddLineBP(FlareHippt, SideFrontHempt)
				FlareHippt.X = FLDartPoint.X
				FlareHippt.Y = FlareWaistpt.Y
				LegLength = LINELENGTH(FlareHippt, SideFrontHem)
				Call LinePt(FlareHippt, SideFrontHem, LegLength, dAngle, SideFrontHem)
				AddLineBP(WaistLeftDart, FLDartPoint)
				AddLineBP(FLDartPoint, FlareHippt)
				AddLineBP(FlareHippt, SideFrontHem)
				FilledRectangleMarking(FLDartPoint)
				FilledRectangleMarking(SideFLDartPoint)
			Else
				FlareHippt.X = SideFLDartPoint.X
				FlareHippt.Y = SideFLDartPoint.Y
				FlareWaistpt.X = SideFLDartPoint.X
				FlareWaistpt.Y = SideFLDartPoint.Y
				AddLineBP(SideWaistRightDart, SideFLDartPoint)
				LegLength = LINELENGTH(FlareHippt, SideFrontHempt)
				Call LinePt(FlareHippt, SideFrontHempt, LegLength, -dAngle, SideFrontHempt)
				AddLineBP(FlareHippt, SideFrontHempt)
				FlareHippt.X = FLDartPoint.X
				FlareHippt.Y = FLDartPoint.Y
				AddLineBP(FLDartPoint, WaistLeftDart)
				AddLineBP(FLDartPoint, FlareHippt)
				LegLength = LINELENGTH(FlareHippt, SideFrontHem)
				Call LinePt(FlareHippt, SideFrontHem, LegLength, dAngle, SideFrontHem)
				AddLineBP(FlareHippt, SideFrontHem)
				FilledRectangleMarking(FLDartPoint)
				FilledRectangleMarking(SideFLDartPoint)
			End If
		End If
		' The middle panel's hem curve length is kept in LHemDistance.
		dpP1.X = SideFrontHem.X - 3
		dpP1.Y = FrontFinLength
		DrawHemlineCurve(SideFrontHempt, dpP1, SideFrontHem)
		LHemDistance = LENGTHOFARC(SideFrontHempt, dpP1, SideFrontHem)
		' Third piece, on layer 100: the FCenterHem edge from FLDartPoint, built as in the
		' princess flared front.
		gActiveCAD.SetLayer(-1, 100)
		gActiveCAD.SetColor(-1, colUFront)
		If udtSetting.FlareDepth = 0 Then
			AddLineBP(WaistRightDart, FLDartPoint)
			FilledRectangleMarking(FLDartPoint)
			FCenterHem.X = FLDartPoint.X
			FCenterHem.Y = FrontFinLength
			LegLength = LINELENGTH(FLDartPoint, FCenterHem)
			Call LinePt(FLDartPoint, FCenterHem, LegLength, -dAngle, FCenterHem)
			AddLineBP(FLDartPoint, FCenterHem)
		ElseIf udtSetting.FlareDepth <= udtSetting.LFDartLength Then
			AddLineBP(WaistRightDart, FLDartPoint)
			FilledRectangleMarking(FLDartPoint)
			FCenterHem.X = FLDartPoint.X
			FCenterHem.Y = FrontFinLength
			LegLength = LINELENGTH(FLDartPoint, FCenterHem)
			Call LinePt(FLDartPoint, FCenterHem, LegLength, -dAngle, FCenterHem)
			AddLineBP(FLDartPoint, FCenterHem)
		Else
			AddLineBP(WaistRightDart, FLDartPoint)
			FilledRectangleMarking(FLDartPoint)
			AddLineBP(FLDartPoint, FlareHippt)
			FCenterHem.X = FlareHippt.X
			FCenterHem.Y = FrontFinLength
			LegLength = LINELENGTH(FlareHippt, FCenterHem)
			Call LinePt(FlareHippt, FCenterHem, LegLength, -dAngle, FCenterHem)
			AddLineBP(FlareHippt, FCenterHem)
		End If
		dpP1.X = CfHem.X - 0.25
		dpP1.Y = CfHem.Y
		DrawHemlineCurve(CfHem, dpP1, FCenterHem)
		gdFHemline = LENGTHOFARC(CfHem, dpP1, FCenterHem)
		' Example: a last arc of 3.0, LHemLength 5.0, LHemDistance 4.0 and an extension of 0.5
		' give 12.5.
		gdFHemline = gdFHemline + LHemLength + LHemDistance + gdFHemlineExt
		If udtSetting.SeamAll > 0 Then
		End If
	End Sub
	''' <summary>
	''' Back mirror of the flared panel front: pieces on layers 106, 105 and 104, angle signs
	''' reversed, and the last curve starting from a CbHem placed on the -gdBodyWidth line at
	''' BackFinLength. Unlike the princess flared back, BackFinLength here has no CbExtension
	''' subtracted.
	''' </summary>
	Friend Sub SheathPrincessPanelFlaredSkirtBack(ByRef BUDartPoint As Point2d, ByRef SideBUDartPoint As Point2d, ByRef WaistLeftDart As Point2d, ByRef WaistRightDart As Point2d, ByRef SideWaistRightDart As Point2d, ByRef SideWaistLeftDart As Point2d, ByRef BSideWaist As Point2d, ByVal BHip As Double)
		Dim BaclWaistPt As Point2d, BackHipPt As Point2d, CenterHempt As Point2d, LHemDistance As Double, LHemLength As Double, SideBackHempt As Point2d, CenterHempt1 As Point2d
		BackFinLength = -udtSetting.FinLength
		BLDartPoint.X = BUDartPoint.X
		BLDartPoint.Y = -udtSetting.LBDartLength
		SideBLDartPoint.X = SideBUDartPoint.X
		SideBLDartPoint.Y = -udtSetting.LBDartLength
		BSideHip.X = -(gdBodyWidth - BHip)
		BSideHip.Y = -udtSetting.HipDepth
		gActiveCAD.SetLayer(-1, 106)
		gActiveCAD.SetColor(-1, colUSSBack)
		CalcBackSkirtHemline(CbHem, BSideHip, BSideHem)
		SideBackHem.X = SideBLDartPoint.X
		SideBackHem.Y = BackFinLength
		CenterHempt.X = SideBUDartPoint.X
		CenterHempt.Y = BSideHem.Y
		' The side panel comes first; its hem end CenterHempt sits under SideBUDartPoint at the
		' hem Y from CalcBackSkirtHemline.
		If udtSetting.FlareDepth = 0 Then
			BackHipPt.X = SideBLDartPoint.X
			BackHipPt.Y = SideBLDartPoint.Y
			BaclWaistPt.X = BSideWaist.X
			BaclWaistPt.Y = BSideWaist.Y
			dpP1.X = BSideWaist.X
			dpP1.Y = SideBackHem.Y
			dAngle = INCHtoRAD(BSideWaist, dpP1, udtSetting.HemFlare / 5)
			AddLineBP(SideWaistRightDart, SideBLDartPoint)
			FilledCircleMarking(SideBLDartPoint)
			LegLength = LINELENGTH(BSideHem, BSideWaist)
			Call LinePt(BSideWaist, BSideHem, LegLength, dAngle, BSideHem)
			AddLineBP(BSideWaist, BSideHem)
			LegLength = LINELENGTH(BackHipPt, CenterHempt)
			Call LinePt(BackHipPt, CenterHempt, LegLength, -dAngle, CenterHempt)
			AddLineBP(BackHipPt, CenterHempt)
		ElseIf udtSetting.FlareDepth < udtSetting.HipDepth Then
			BackHipPt.X = SideBLDartPoint.X
			BackHipPt.Y = SideBLDartPoint.Y
			dpP1.X = BSideHip.X
			dpP1.Y = BSideHip.Y + 0.25
			LocatePtArc(BSideWaist, dpP1, BSideHip, udtSetting.FlareDepth, BaclWaistPt)
			dpP1.X = BaclWaistPt.X
			dpP1.Y = BaclWaistPt.Y + 0.25
			AddArcBP(BSideWaist, dpP1, BaclWaistPt)
			dpP1.X = BaclWaistPt.X
			dpP1.Y = CenterHempt.Y
			dAngle = INCHtoRAD(BaclWaistPt, dpP1, udtSetting.HemFlare / 5)
			LegLength = LINELENGTH(BaclWaistPt, dpP1)
			Call LinePt(BaclWaistPt, dpP1, LegLength, dAngle, BSideHem)
			AddLineBP(BaclWaistPt, BSideHem)
			If udtSetting.FlareDepth >= udtSetting.LBDartLength Then
				BackHipPt.X = SideBLDartPoint.X
				BackHipPt.Y = SideBLDartPoint.Y
				LegLength = LINELENGTH(BackHipPt, CenterHempt)
				Call LinePt(BackHipPt, CenterHempt, LegLength, -dAngle, CenterHempt)
				AddLineBP(SideWaistRightDart, SideBLDartPoint)
				AddLineBP(BackHipPt, CenterHempt)
				FilledCircleMarking(SideBLDartPoint)
			Else
				BackHipPt.X = SideBLDartPoint.X
				BackHipPt.Y = SideBLDartPoint.Y
				LegLength = LINELENGTH(BackHipPt, CenterHempt)
				Call LinePt(BackHipPt, CenterHempt, LegLength, -dAngle, CenterHempt)
				AddLineBP(SideWaistRightDart, SideBLDartPoint)
				AddLineBP(BackHipPt, CenterHempt)
				FilledCircleMarking(SideBLDartPoint)
			End If
		ElseIf udtSetting.FlareDepth = udtSetting.HipDepth Then
			BackHipPt.X = SideBLDartPoint.X
			BackHipPt.Y = -udtSetting.LBDartLength
			BaclWaistPt.X = BSideHip.X
			BaclWaistPt.Y = BSideHip.Y
			dpP1.X = BSideHip.X
			dpP1.Y = BSideHip.Y + 0.25
			AddArcBP(BSideWaist, dpP1, BSideHip)
			dpP1.X = BaclWaistPt.X
			dpP1.Y = CenterHempt.Y
			' Here BaclWaistPt equals BSideHip, so the angle and length come out the same
			' whichever of the two a call names.
			dAngle = INCHtoRAD(BSideHip, dpP1, udtSetting.HemFlare / 5)
			LegLength = LINELENGTH(BaclWaistPt, dpP1)
			Call LinePt(BaclWaistPt, dpP1, LegLength, dAngle, BSideHem)
			AddLineBP(BSideHip, BSideHem)
			If udtSetting.FlareDepth >= udtSetting.LBDartLength Then
				BackHipPt.Y = BSideHip.Y
				LegLength = LINELENGTH(BackHipPt, CenterHempt)
				Call LinePt(BackHipPt, CenterHempt, LegLength, -dAngle, CenterHempt)
				AddLineBP(SideWaistRightDart, SideBLDartPoint)
				AddLineBP(SideBLDartPoint, BackHipPt)
				AddLineBP(BackHipPt, CenterHempt)
				FilledCircleMarking(SideBLDartPoint)
			Else
				BackHipPt.Y = SideBLDartPoint.Y
				LegLength = LINELENGTH(BackHipPt, CenterHempt)
				Call LinePt(BackHipPt, CenterHempt, LegLength, -dAngle, CenterHempt)
				AddLineBP(SideWaistRightDart, SideBLDartPoint)
				AddLineBP(BackHipPt, CenterHempt)
				FilledCircleMarking(SideBLDartPoint)
			End If
		ElseIf udtSetting.FlareDepth > udtSetting.HipDepth Then
			dpP1.X = BSideHip.X
			dpP1.Y = BSideHip.Y + 0.25
			AddArcBP(BSideWaist, dpP1, BSideHip)
			Call Locate(BSideHip, BSideHem, udtSetting.FlareDepth - udtSetting.HipDepth, BaclWaistPt)
			AddLineBP(BSideHip, BaclWaistPt)
			dpP1.X = BaclWaistPt.X
			dpP1.Y = CenterHempt.Y
			dAngle = INCHtoRAD(BaclWaistPt, dpP1, udtSetting.HemFlare / 5)
			LegLength = LINELENGTH(BaclWaistPt, dpP1)
			Call LinePt(BaclWaistPt, dpP1, LegLength, dAngle, BSideHem)
			AddLineBP(BaclWaistPt, BSideHem)
			AddLineBP(SideWaistRightDart, SideBLDartPoint)
			FilledCircleMarking(SideBLDartPoint)
			BackHipPt.X = SideBLDartPoint.X
			BackHipPt.Y = BaclWaistPt.Y
			AddLineBP(SideBLDartPoint, BackHipPt)
			LegLength = LINELENGTH(BackHipPt, CenterHempt)
			Call LinePt(BackHipPt, CenterHempt, LegLength, -dAngle, CenterHempt)
			AddLineBP(BackHipPt, CenterHempt)
		End If
		'Create arc from side seam to center hem
		CenterHempt1.X = BackHipPt.X
		CenterHempt1.Y = BackHipPt.Y
		dpP1.X = CenterHempt.X + 3
		dpP1.Y = BackFinLength
		DrawHemlineCurve(BSideHem, dpP1, CenterHempt)
		LHemLength = LENGTHOFARC(BSideHem, dpP1, CenterHempt)
		gActiveCAD.SetLayer(-1, 105)
		gActiveCAD.SetColor(-1, colUSBack)
		SideBackHem.X = BLDartPoint.X
		SideBackHem.Y = BackFinLength
		SideBackHempt.X = SideBUDartPoint.X
		SideBackHempt.Y = BSideHem.Y
		If udtSetting.FlareDepth = 0 Then
			BackHipPt.X = BLDartPoint.X
			BackHipPt.Y = BLDartPoint.Y
			BaclWaistPt.X = SideBLDartPoint.X
			BaclWaistPt.Y = SideBLDartPoint.Y
			dpP1.X = SideBLDartPoint.X
			dpP1.Y = SideBackHempt.Y
			dAngle = INCHtoRAD(SideBLDartPoint, dpP1, udtSetting.HemFlare / 5)
			AddLineBP(WaistRightDart, BLDartPoint)
			AddLineBP(SideWaistLeftDart, SideBLDartPoint)
			FilledCircleMarking(BLDartPoint)
			FilledCircleMarking(SideBLDartPoint)
			LegLength = LINELENGTH(SideBackHempt, SideBLDartPoint)
			Call LinePt(SideBLDartPoint, SideBackHempt, LegLength, dAngle, SideBackHempt)
			AddLineBP(SideBLDartPoint, SideBackHempt)
			LegLength = LINELENGTH(BackHipPt, SideBackHem)
			Call LinePt(BackHipPt, SideBackHem, LegLength, -dAngle, SideBackHem)
			AddLineBP(BackHipPt, SideBackHem)
		ElseIf udtSetting.FlareDepth >= udtSetting.LBDartLength Then
			BackHipPt.X = SideBLDartPoint.X
			BackHipPt.Y = BaclWaistPt.Y
			BaclWaistPt.X = SideBLDartPoint.X
			BaclWaistPt.Y = -udtSetting.FlareDepth
			AddLineBP(SideWaistLeftDart, SideBLDartPoint)
			AddLineBP(SideBLDartPoint, BackHipPt)
			LegLength = LINELENGTH(BackHipPt, SideBackHempt)
			Call LinePt(BackHipPt, SideBackHempt, LegLength, dAngle, SideBackHempt)
			AddLineBP(BackHipPt, SideBackHempt)
			BackHipPt.X = BLDartPoint.X
			BackHipPt.Y = BaclWaistPt.Y
			LegLength = LINELENGTH(BackHipPt, SideBackHem)
			Call LinePt(BackHipPt, SideBackHem, LegLength, -dAngle, SideBackHem)
			AddLineBP(WaistRightDart, BLDartPoint)
			AddLineBP(BLDartPoint, BackHipPt)
			AddLineBP(BackHipPt, SideBackHem)
			' This branch and the next mark the dart ends with filled rectangles, while the
			' FlareDepth 0 branch above uses filled circles.
			FilledRectangleMarking(BLDartPoint)
			FilledRectangleMarking(SideBLDartPoint)
		Else
			BackHipPt.X = SideBLDartPoint.X
			BackHipPt.Y = SideBLDartPoint.Y
			BaclWaistPt.X = SideBLDartPoint.X
			BaclWaistPt.Y = SideBLDartPoint.Y
			AddLineBP(SideWaistLeftDart, SideBLDartPoint)
			LegLength = LINELENGTH(BackHipPt, SideBackHempt)
			Call LinePt(BackHipPt, SideBackHempt, LegLength, dAngle, SideBackHempt)
			AddLineBP(BackHipPt, SideBackHempt)
			BackHipPt.X = BLDartPoint.X
			BackHipPt.Y = BLDartPoint.Y
			AddLineBP(BLDartPoint, WaistRightDart)
			AddLineBP(BLDartPoint, BackHipPt)
			LegLength = LINELENGTH(BackHipPt, SideBackHem)
			Call LinePt(BackHipPt, SideBackHem, LegLength, -dAngle, SideBackHem)
			AddLineBP(BackHipPt, SideBackHem)
			FilledRectangleMarking(BLDartPoint)
			FilledRectangleMarking(SideBLDartPoint)
		End If
		dpP1.X = SideBackHem.X + 3
		dpP1.Y = BackFinLength
		DrawHemlineCurve(SideBackHempt, dpP1, SideBackHem)
		LHemDistance = LENGTHOFARC(SideBackHempt, dpP1, SideBackHem)
		gActiveCAD.SetLayer(-1, 104)
		gActiveCAD.SetColor(-1, colUBack)
		If udtSetting.FlareDepth = 0 Then
			AddLineBP(WaistLeftDart, BLDartPoint)
			FilledCircleMarking(BLDartPoint)
			BCenterHem.X = BLDartPoint.X
			BCenterHem.Y = BackFinLength
			LegLength = LINELENGTH(BLDartPoint, BCenterHem)
			Call LinePt(BLDartPoint, BCenterHem, LegLength, dAngle, BCenterHem)
			AddLineBP(BLDartPoint, BCenterHem)
		ElseIf udtSetting.FlareDepth <= udtSetting.LBDartLength Then
			AddLineBP(WaistLeftDart, BLDartPoint)
			FilledCircleMarking(BLDartPoint)
			BCenterHem.X = BLDartPoint.X
			BCenterHem.Y = BackFinLength
			LegLength = LINELENGTH(BLDartPoint, BCenterHem)
			Call LinePt(BLDartPoint, BCenterHem, LegLength, dAngle, BCenterHem)
			AddLineBP(BLDartPoint, BCenterHem)
		Else
			AddLineBP(WaistLeftDart, BLDartPoint)
			FilledCircleMarking(BLDartPoint)
			BackHipPt.X = BLDartPoint.X
			AddLineBP(BLDartPoint, BackHipPt)
			BCenterHem.X = BackHipPt.X
			BCenterHem.Y = BackFinLength
			LegLength = LINELENGTH(BackHipPt, BCenterHem)
			Call LinePt(BackHipPt, BCenterHem, LegLength, dAngle, BCenterHem)
			AddLineBP(BackHipPt, BCenterHem)
		End If
		CbHem.X = -gdBodyWidth
		CbHem.Y = BackFinLength
		' The middle point is 0.25 inward from the -gdBodyWidth line and 0.05 below the hem level.
		dpP1.X = -(gdBodyWidth - 0.25)
		dpP1.Y = BackFinLength - 0.05
		DrawHemlineCurve(CbHem, dpP1, BCenterHem)
		gdBHemline = LENGTHOFARC(CbHem, dpP1, BCenterHem)
		' gdBHemline sums this curve, LHemLength, LHemDistance and gdBHemlineExt.
		gdBHemline = gdBHemline + LHemLength + LHemDistance + gdBHemlineExt
		If udtSetting.SeamAll > 0 Then
		End If
	End Sub

	''' <summary>
	''' Draws the back side seam of a straight action-pleat skirt on layer 105, adding marks for Lab
	''' Coat and a side vent for box pleats. Its points arrive ByVal, so only module fields such as
	''' BSideHip, BSideHem and BCenterHem carry results out. BCenterHem sits under MidBSideWaist at
	''' the hem level that CalcBackSkirtHemline gives.
	''' </summary>
	Friend Sub SheathActionPleatStraightSkirtBack(ByVal MidBSideWaist As Point2d, ByVal BSideWaist As Point2d, ByVal BHip As Double)
		Dim BSkirtSeam As Point2d
		BSkirtSeam = New Point2d
		If udtStyle.WaistFit = 3 Then
			BSideHip.X = BSideWaist.X
			BSideHip.Y = -udtSetting.HipDepth
			BSideHem.X = BSideWaist.X
			BSideHem.Y = -udtSetting.FinLength
		Else
			BSideHip.X = -(gdBodyWidth - BHip)
			BSideHip.Y = -udtSetting.HipDepth
		End If
		CalcBackSkirtHemline(BSkirtSeam, BSideHip, BSideHem)
		BCenterHem.X = MidBSideWaist.X
		BCenterHem.Y = BSkirtSeam.Y
		gActiveCAD.SetLayer(-1, 105)
		gActiveCAD.SetColor(-1, colUSBack)
		' WaistFit 1 and 2 use the four hem-position cases. WaistFit 3 draws at most one straight
		' line from waist to hem, and any other WaistFit draws no seam.
		Select Case udtStyle.WaistFit
			Case 1, 2
				If BSideHem.Y >= -udtSetting.LBDartLength Then
					If BSideWaist.X > BSideHem.X Then
						AddLineBP(BSideWaist, BSideHem)
					Else
						If Math.Abs(BSideHem.X - BSideWaist.X) < 0.1 Then
							AddLineBP(BSideWaist, BSideHem)
						Else
							dpP1.X = BSideHem.X
							dpP1.Y = BSideHem.Y + 0.25
							AddArcBP(BSideWaist, dpP1, BSideHem)
						End If
					End If
				ElseIf BSideHem.Y = -udtSetting.HipDepth Then
					If BSideWaist.X > BSideHem.X Then
						AddLineBP(BSideWaist, BSideHip)
					Else
						If Math.Abs(BSideHem.X - BSideWaist.X) < 0.1 Then
							AddLineBP(BSideWaist, BSideHip)
						Else
							dpP1.X = BSideHem.X
							dpP1.Y = BSideHem.Y + 0.25
							AddArcBP(BSideWaist, dpP1, BSideHem)
						End If
					End If
				ElseIf BSideHem.Y > -udtSetting.HipDepth Then
					If BSideWaist.X > BSideHem.X Then
						AddLineBP(BSideWaist, BSideHem)
					Else
						If Math.Abs(BSideHem.X - BSideWaist.X) < 0.1 Then
							AddLineBP(BSideWaist, BSideHem)
						Else
							dpP1.X = BSideHem.X
							dpP1.Y = BSideHem.Y + 0.25
							AddArcBP(BSideWaist, dpP1, BSideHem)
						End If
					End If
				Else
					dpP1.X = BSideHip.X
					dpP1.Y = BSideHip.Y + 0.25
					If BSideWaist.X > dpP1.X Then
						AddLineBP(BSideWaist, BSideHip)
					Else
						AddArcBP(BSideWaist, dpP1, BSideHip)
					End If
					dpP1.X = BSideHip.X - 0.25
					dpP1.Y = BSideHip.Y
					DrawNotch(BSideHip, dpP1)
					' With SsBoxPleat set, the hip-to-hem line is left out here. The vent call at
					' the end receives the same hip and hem points.
					If udtStyle.SsBoxPleat Then
					Else
						AddLineBP(BSideHip, BSideHem)
					End If
				End If
			Case 3
				If udtStyle.SsBoxPleat Then
				Else
					' The line is skipped when waist and hem share a Y, since it would have zero
					' height.
					If BSideWaist.Y <> BSideHem.Y Then
						AddLineBP(BSideWaist, BSideHem)
					End If
				End If
		End Select
		' Lab Coat skirts with FinLength over 7 get two circle marks on the side, 1 and 6 from the
		' waist. For WaistFit 3 they are measured straight from (BSideWaist.X, 0); otherwise they
		' follow the waist-to-hip curve. FinLength 8 draws both marks; 7 draws neither.
		If udtStyleText.UStyle = "Lab Coat" Then
			Select Case udtStyle.WaistFit
				Case 3
					If udtSetting.FinLength > 7 Then
						dpP0.X = BSideWaist.X
						dpP0.Y = 0
						Call Locate(dpP0, BSideHem, 1, P0)
						Call Locate(dpP0, BSideHem, 6, P1)
						CircleMarking(P0)
						CircleMarking(P1)
					End If
				Case Else
					If udtSetting.FinLength > 7 Then
						dpP1.X = BSideHip.X
						dpP1.Y = BSideHip.Y + 0.25
						LocatePtArc(BSideWaist, dpP1, BSideHip, 1, P0)
						LocatePtArc(BSideWaist, dpP1, BSideHip, 6, P1)
						CircleMarking(P0)
						CircleMarking(P1)
					End If
			End Select
		End If
		' Box pleats on garment types 2 and 8 get a side vent. Component flags 1 to 3 draw it on
		' layer 105 and flag 5 on layer 113; any other flag draws none.
		If udtStyle.SsBoxPleat Then
			Select Case giGarmentType
				Case 2, 8
					Select Case giComponentFlag
						Case 1, 2, 3
							Call DrawBackSideVent(BSideHem.Y, BSideWaist, BSideHip, BSideHem, 105, colUSBack)
						Case 5
							Call DrawBackSideVent(BSideHem.Y, BSideWaist, BSideHip, BSideHem, 113, colLSBack)
					End Select
			End Select
		End If
	End Sub
	''' <summary>
	''' Draws a flared back side piece for action-pleat styles. The side seam flares by the full
	''' HemFlare, the hem curves from BSideHem to BCenterHem, and the CbHem-to-BCenterHem hem is
	''' drawn on layer 104. gdBHemline is that straight length plus the curve plus gdBHemlineExt.
	''' Exceptions go to GeneralError.
	''' </summary>
	Friend Sub SheathActionPanelFlaredSkirtBack(ByVal MidBSideWaist As Point2d, ByVal BSideWaist As Point2d, ByVal BHip As Double)
		Try
			' This first call works from BSideHip as it stands on entry. BCenterHem.Y below is
			' taken from the CbHem it produces, and the call is repeated once BSideHip has been
			' set.
			CalcBackSkirtHemline(CbHem, BSideHip, BSideHem)
			BackFinLength = -udtSetting.FinLength
			BSideHip.X = -(gdBodyWidth - BHip)
			BSideHip.Y = -udtSetting.HipDepth
			BCenterHem.X = MidBSideWaist.X
			BCenterHem.Y = CbHem.Y
			gActiveCAD.SetLayer(-1, 105)
			gActiveCAD.SetColor(-1, colUSBack)
			CalcBackSkirtHemline(CbHem, BSideHip, BSideHem)
			BackFinLength = BackFinLength - udtSetting.CbExtension
			dpP1.X = BSideWaist.X
			dpP1.Y = BCenterHem.Y
			dAngle = INCHtoRAD(BSideWaist, dpP1, udtSetting.HemFlare)
			' The MidBSideWaist-to-BCenterHem line is drawn here on layer 105 and again after the
			' switch to layer 104, so it appears on both layers.
			AddLineBP(MidBSideWaist, BCenterHem)
			LegLength = LINELENGTH(BSideHem, BSideWaist)
			Call LinePt(BSideWaist, BSideHem, LegLength, dAngle, BSideHem)
			' If the flared hem ends level with the waist, no side line is drawn, since it would
			' have zero height.
			If BSideWaist.Y = BSideHem.Y Then
			Else
				AddLineBP(BSideWaist, BSideHem)
			End If
			dpP1.X = BCenterHem.X + 3
			dpP1.Y = BackFinLength
			' A positive HemlineTreatment draws the hem as a plain arc and the CbHem segment as a
			' straight line; zero uses DrawHemlineCurve and DrawHemline instead.
			If udtStyle.HemlineTreatment > 0 Then
				AddArcBP(BSideHem, dpP1, BCenterHem)
			Else
				DrawHemlineCurve(BSideHem, dpP1, BCenterHem)
			End If
			LegLength = LENGTHOFARC(BSideHem, dpP1, BCenterHem)
			gActiveCAD.SetLayer(-1, 104)
			gActiveCAD.SetColor(-1, colUBack)
			AddLineBP(MidBSideWaist, BCenterHem)
			If udtStyle.HemlineTreatment > 0 Then
				AddLineBP(CbHem, BCenterHem)
			Else
				DrawHemline(CbHem, BCenterHem)
			End If
			' Example: CbHem to BCenterHem 4.0, a curve of 6.5 and an extension of 0.5 give a
			' gdBHemline of 11.0.
			gdBHemline = LINELENGTH(CbHem, BCenterHem)
			gdBHemline = gdBHemline + LegLength
			gdBHemline = gdBHemline + gdBHemlineExt
			If udtSetting.SeamAll > 0 And udtStyle.HemlineTreatment = 0 Then
			End If
			If udtStyleText.UStyle = "Lab Coat" Then
				Select Case udtStyle.WaistFit
					Case 3
						If udtSetting.FinLength > 7 Then
							' For WaistFit 3, a start point is first found a distance of
							' BSideWaist.Y along the seam, and the two marks are placed 1 and 6
							' beyond it. Other fits measure from the waist itself.
							Call Locate(BSideWaist, BSideHem, BSideWaist.Y, dpP0)
							Call Locate(dpP0, BSideHem, 1, P0)
							Call Locate(dpP0, BSideHem, 6, P1)
							CircleMarking(P0)
							CircleMarking(P1)
						End If
					Case Else
						If udtSetting.FinLength > 7 Then
							Call Locate(BSideWaist, BSideHem, 1, P0)
							Call Locate(BSideWaist, BSideHem, 6, P1)
							CircleMarking(P0)
							CircleMarking(P1)
						End If
				End Select
			End If
		Catch ex As Exception
			Dim ProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
			GeneralError(ProcName, ex)
		End Try
	End Sub
End Module
