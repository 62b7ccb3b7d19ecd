''' <summary>
''' Drafts the front and back bodice pieces of sheath-style garments with raglan armhole lines, in
''' four pairings: side-bust-dart, waist-dart, no-dart and blouson. Each front routine fills the
''' module fields with measurements and style settings through the Get* helpers. It then locates the
''' side arm-depth and side-waist points, draws two raglan arcs from the neck to the side, adds
''' darts, side seam, skirt or waist line, seam allowance and label, and calls its matching back
''' routine. After the back routine returns, the front routine calls CalcFrontArmhole with armhole
''' points the back routine left in the shared fields, so the front must run first. The back
''' routines also read globals the front set, such as BustAdj and gdFSideseamLength, so both side
''' seams come out the same length.
''' </summary>
Friend Module modSheathRaglanStyles
	''' <summary>
	''' Module-level points and measurements are shared by every routine below, and a back routine
	''' reads what its front routine left in them.
	''' </summary>
	Private FLDartPoint As Point2d
    Private BArmDepth As Point2d
    Private FSideHem As Point2d
    Private BSideHem As Point2d
    Private FArmDepth As Point2d
    Private BustAdj As Double
    Private SideDartAngle As Double
	Private ArmscyeTop As Point2d
	Private ArmscyeBottom As Point2d
	Private ShoulderLeft As Point2d
	Private ShoulderRight As Point2d
	Private NeckPt As Point2d
    Private LArmMid As Point2d
    Private UarmMid As Point2d
    Private BSideWaist As Point2d
	Private SideDartCenter As Point2d
	Private SideDartPt As Point2d
	Private SideTop As Point2d
	Private SideBottom As Point2d
	Private BHip As Double
	Private BChest As Double
	Private FrontFinLength As Double
	Private BackFinLength As Double
	Private SideFrontFinLength As Double
	Private SideBackFinLength As Double
	''' <summary>
	''' dpP0 and dpP1 are scratch points that are overwritten many times within one routine; read
	''' each use from its nearest assignment.
	''' </summary>
	Private dpP0 As Point2d
	Private dpP1 As Point2d
	''' <summary>
	''' Holds the flare rotation in the blouson routines; the no-dart routines declare a local
	''' dAngle that hides this field.
	''' </summary>
	Private dAngle As Double
	Private FChest As Double
	Private Depth As Double
	Private FHip As Double
	Private FWaist As Double
	Private BWaist As Double
	Private FSideWaist As Point2d
	''' <summary>
	''' P0 and P1 are scratch points for curve control points and seam offsets.
	''' </summary>
	Private P0 As Point2d
	Private P1 As Point2d
	Private LegLength As Double
	Private FUDartPoint As Point2d
	''' <summary>
	''' Filled by GetLayer: the third argument selects 1 for the front piece and 2 for the back.
	''' </summary>
	Private iLayerNum As Integer
	Private colLayerColor As System.Drawing.Color

	''' <summary>
	''' Front with a side bust dart: builds the front, calls SheathRaglanBack, then computes the
	''' front armhole.
	''' </summary>
	Friend Sub SheathRaglanFront()
        Try

			Call GetLayer(iLayerNum, colLayerColor, 1)

            Call GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength)
            Call BustCupAdjustment(BustAdj)

			Call GetFrontDartPoint(FUDartPoint, FLDartPoint)

			Call GetTShirtChest(FChest, BChest, FHip, BHip)
            Call GetWaist(FWaist, BWaist)

            ' Fills the side dart points and gives the first values of FArmDepth and FSideWaist,
            ' which the next lines adjust.
            Call CalcSheathSideBustDart(SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt)
            ' A straight waist fit puts the side waist directly under the lower side-dart leg.
            If udtStyle.WaistFit = TWFT_STRAIGHT Then FSideWaist.X = SideBottom.X
            ' Runs after the straight-fit rule, so a blouse always gets the hip-minus-0.75 side
            ' waist; for example, FHip 10 gives X = -9.25.
            If giGarmentType = GT_BLOUSE Then FSideWaist.X = -(FHip - 0.75)
			' Raises arm depth by twice the bust adjustment; for example, BustAdj 0.5 lifts it
			' 1.0.
			FArmDepth.Y = FArmDepth.Y + (BustAdj * 2.0)
			' Moves FArmDepth 1.0 along the line toward FSideWaist.
			Locate(FArmDepth, FSideWaist, 1.0#, FArmDepth)

            ' Resets X to the chest width after the Locate, so only the vertical part of that
            ' shift survives. Front pieces lie at negative X, with center front at X = 0.
            FArmDepth.X = -FChest

            ' Copies the point to the global, where other drafting routines read it.
            gdpFArmDepth.X = FArmDepth.X
            gdpFArmDepth.Y = FArmDepth.Y

				Call RaglanNecklines(BustAdj, FrontFinLength, BackFinLength, FRONT, colUFront)
                ' Reloads layer 1 into the shared fields before the raglan drawing that follows
                ' RaglanNecklines.
                Call GetLayer(iLayerNum, colLayerColor, 1)

				' The arc control point sits 1/8 right of and 3/4 below the front shoulder point.
				dpP1.X = gdpFShldPt.X + 1.0# / 8.0#
				dpP1.Y = gdpFShldPt.Y - 3.0# / 4.0#

				' Finds two points on the arc FArmDepth–dpP1–shoulder at half the arm length less
				' 1.0 and less 1.25. For example, gdFArmLength 18 gives 8.0 and 7.75.
				Call LocatePtArc(FArmDepth, dpP1, gdpFShldPt, gdFArmLength / 2.0# - 1.0#, gdpFMidArm)
				Call LocatePtArc(FArmDepth, dpP1, gdpFShldPt, gdFArmLength / 2.0# - 1.0# - 1.0# / 4.0#, gdpFLowerArm)

				' Takes the chord midpoint between mid-arm and raglan mid-neck and pushes it 3/8
				' off the chord at -gdRAngle. The back uses +gdRAngle, so the two upper arcs bow
				' in mirror directions.
				Call LocateMid(gdpFMidArm, gdpRaglanFMidNeck, gdpFMidChest)
				Call Locate(gdpFMidChest, gdpFMidArm, 3.0# / 8.0#, P0)
				Call LinePt(gdpFMidChest, P0, 3.0# / 8.0#, -gdRAngle, gdpFMidChest)

				Call DrawBustPt()

					Call AddArcBP(gdpRaglanFMidNeck, gdpFMidChest, gdpFMidArm)
                    ' The upper and lower arc lengths are stored in globals so later code can
                    ' match the pieces to these raglan edges.
                    gdFUpperArmLength = LENGTHOFARC(gdpRaglanFMidNeck, gdpFMidChest, gdpFMidArm)
					Call AddArcBP(gdpFMidArm, gdpFLowerArm, FArmDepth)
                    gdFLowerArmLength = LENGTHOFARC(gdpFMidArm, gdpFLowerArm, FArmDepth)
					' The front mid-arm notch is a rectangle and the back uses a circle, which
					' tells the two pieces apart.
					Call FilledRectangleMarking(gdpFMidArm)

					Call DrawFrontUpperDarts(NeckPt, FUDartPoint, SideTop, SideBottom, ShoulderLeft, ShoulderRight, ArmscyeTop, ArmscyeBottom, SideDartCenter, SideDartPt, FArmDepth, FSideWaist)

            Call DrawSheathFrontSideseam(FArmDepth, SideTop, SideBottom, FSideWaist)
            If udtStyle.NumFTorsoDarts > 0 Then
                Call SheathFrontWaistDarts()
            End If
            ' Picks what closes the bottom. A sheath at length 4, and every garment type not
            ' listed, gets the full skirt. A short sheath gets a waist line from center front (X =
            ' 0) to the side waist. A blouse draws that line only at length 1 and otherwise leaves
            ' the bottom open.
            Select Case giGarmentType
                Case GT_3_SHEATH
                    Select Case udtStyle.ULength
                        Case 4
                            Call DrawSheathFrontSkirt(FSideWaist, FHip, iLayerNum, colLayerColor)
                        Case Else
                            dpP0.X = 0.0#
                            dpP0.Y = FSideWaist.Y
                            Call AddLineBP(dpP0, FSideWaist)
                    End Select
                Case GT_BLOUSE
                    If udtStyle.ULength = 1 Then
                        dpP0.X = 0.0#
                        dpP0.Y = FSideWaist.Y
                        Call AddLineBP(dpP0, FSideWaist)
                    End If
                Case Else
                    Call DrawSheathFrontSkirt(FSideWaist, FHip, iLayerNum, colLayerColor)

            End Select
            ' Blouses never get the automatic seam allowance here, whatever SeamAll holds.
            If giGarmentType <> GT_BLOUSE And udtSetting.SeamAll > 0 Then Call AddSeams(FRONT, colUFront, True)

            gdpFNeckPt.X = gdpFNeckPt.X
            gdpFNeckPt.Y = gdpFNeckPt.Y
            ' The label is anchored at shoulder X and arm-depth height.
            dpP0.X = gdpFShldPt.X
            dpP0.Y = FArmDepth.Y
            gsPieceName = "Front"
            Call DrawStyleText(dpP0, FRONT)

            ' The back is drafted after the front because it reads BustAdj and globals the front
            ' has just set.
            Call SheathRaglanBack()

            ' UarmMid, ArmscyeTop and LArmMid are set by the back routine, so this call must stay
            ' after SheathRaglanBack.
            Call CalcFrontArmhole(FArmDepth, UarmMid, ArmscyeTop, LArmMid, ArmscyeBottom)

        Catch ex As Exception
            ' SheathRaglanBack has no handler of its own, so its exceptions are also reported here
            ' under this method's name.
            Dim strProcName As String
            strProcName = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(strProcName, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Front where the side bust dart is closed and its angle swung into the side seam and waist
    ''' darts instead of being drawn as a side dart.
    ''' </summary>
    Friend Sub SheathRaglanWaistDartFront()
        Try

			Call GetLayer(iLayerNum, colLayerColor, 1)

            Call GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength)
            Call BustCupAdjustment(BustAdj)

			Call GetFrontDartPoint(FUDartPoint, FLDartPoint)

			Call GetTShirtChest(FChest, BChest, FHip, BHip)
            Call GetWaist(FWaist, BWaist)

			Call CalcSheathSideBustDart(SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt)

			' The dart's opening angle at the dart point, between its two legs. It is reused below
			' to rotate the side waist and to shape the waist darts.
			SideDartAngle = CalcAngle(FUDartPoint, SideTop, SideBottom)

            FArmDepth.X = -FChest

            gdpFArmDepth.X = FArmDepth.X
            gdpFArmDepth.Y = FArmDepth.Y

                ' The unrotated side-waist target lies on Y = 0: below the chest point for a
                ' straight fit, otherwise at hip less 0.75.
                Select Case udtStyle.WaistFit
                    Case TWFT_STRAIGHT
                        dpP1.X = FArmDepth.X
                        dpP1.Y = 0.0#
                    Case Else
                        dpP1.X = -(FHip - 0.75)
                        dpP1.Y = 0.0#
                End Select

				' Rotating the target about FUDartPoint by -SideDartAngle, at its own distance,
				' swings the side waist as if the side dart were closed.
				LegLength = LINELENGTH(dpP1, FUDartPoint)
				Call LinePt(FUDartPoint, dpP1, LegLength, -SideDartAngle, FSideWaist)

				dpP1.X = gdpFShldPt.X + 1.0# / 8.0#
				dpP1.Y = gdpFShldPt.Y - 3.0# / 4.0#

				Call LocatePtArc(FArmDepth, dpP1, gdpFShldPt, gdFArmLength / 2.0# - 1.0#, gdpFMidArm)
				Call LocatePtArc(FArmDepth, dpP1, gdpFShldPt, gdFArmLength / 2.0# - 1.0# - 1.0# / 4.0#, gdpFLowerArm)

				' Necklines are drawn after the arc points here, but still before the midpoint
				' step, which needs gdpRaglanFMidNeck.
				Call RaglanNecklines(BustAdj, FrontFinLength, BackFinLength, FRONT, colUFront)
                Call GetLayer(iLayerNum, colLayerColor, 1)
				Call LocateMid(gdpFMidArm, gdpRaglanFMidNeck, gdpFMidChest)
				Call Locate(gdpFMidChest, gdpFMidArm, 3.0# / 8.0#, P0)
				Call LinePt(gdpFMidChest, P0, 3.0# / 8.0#, -gdRAngle, gdpFMidChest)

				Call DrawBustPt()

				Call AddArcBP(gdpRaglanFMidNeck, gdpFMidChest, gdpFMidArm)
				Call AddArcBP(gdpFMidArm, gdpFLowerArm, FArmDepth)
                gdFLowerArmLength = LENGTHOFARC(gdpFMidArm, gdpFLowerArm, FArmDepth)

				Call FilledRectangleMarking(gdpFMidArm)

                ' Recomputes the rotated side waist by the same rule as above, just before the
                ' side seam is drawn.
                Select Case udtStyle.WaistFit
                    Case TWFT_STRAIGHT
                        dpP1.X = FArmDepth.X
                        dpP1.Y = 0.0#
                    Case Else
                        dpP1.X = -(FHip - 0.75)
                        dpP1.Y = 0.0#
                End Select

                LegLength = LINELENGTH(dpP1, FUDartPoint)

                Call LinePt(FUDartPoint, dpP1, LegLength, -SideDartAngle, FSideWaist)

				' The side seam is a single straight line in this variant; DrawSheathFrontSideseam
				' is not used.
				Call AddLineBP(FArmDepth, FSideWaist)

				' HemlineSweep 2 selects the flared skirt. Otherwise a straight skirt is used, or,
				' for short sheaths and length-1 blouses, the dress dart version with no skirt.
				If udtStyle.HemlineSweep = 2 Then
					If udtStyle.NumFTorsoDarts > 0 Then
						Call SheathFrontDartsForWaist(SideDartAngle)
					End If
					Call SheathFlaredSkirtForWaist(FUDartPoint, SideDartAngle, FSideWaist, FHip)
				Else
					Select Case giGarmentType
                        Case GT_3_SHEATH
							Select Case udtStyle.ULength
								Case 4
									If udtStyle.NumFTorsoDarts > 0 Then
										Call SheathFrontDartsForWaist(SideDartAngle)
									End If
                                    Call SheathStraightSkirtForWaist(FUDartPoint, SideDartAngle, FSideWaist)
								Case Else
									If udtStyle.NumFTorsoDarts > 0 Then
										Call SheathFrontDartsForWaistDresses(SideDartAngle, FSideWaist)
									End If
							End Select
                        Case GT_BLOUSE
                            If udtStyle.ULength = 1 Then
                                If udtStyle.NumFTorsoDarts > 0 Then
                                    Call SheathFrontDartsForWaistDresses(SideDartAngle, FSideWaist)
                                End If
                            End If
                        Case Else
							If udtStyle.NumFTorsoDarts > 0 Then
								Call SheathFrontDartsForWaist(SideDartAngle)
							End If
							Call SheathStraightSkirtForWaist(FUDartPoint, SideDartAngle, FSideWaist)
					End Select
				End If

			If giGarmentType <> GT_BLOUSE And udtSetting.SeamAll > 0 Then Call AddSeams(FRONT, colUFront, True)

            ' Stored for the back routine, which places its arm depth at this distance from its
            ' side waist so both side seams match.
            gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)

			' The label sits 1.0 right of the shoulder in this variant.
			dpP0.X = gdpFShldPt.X + 1.0#
			dpP0.Y = FArmDepth.Y
            gsPieceName = "Front"
            Call DrawStyleText(dpP0, FRONT)

            Call SheathRaglanBack()

            Call CalcFrontArmhole(FArmDepth, UarmMid, ArmscyeTop, LArmMid, ArmscyeBottom)

        Catch ex As Exception
            Dim strProcName As String
            strProcName = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(strProcName, ex)
        End Try
    End Sub

	''' <summary>
	''' Back for the side-dart and waist-dart fronts; it expects the front's BustAdj and
	''' gdFSideseamLength to be set already.
	''' </summary>
	Friend Sub SheathRaglanBack()

			Call GetLayer(iLayerNum, colLayerColor, 2)

            Call GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength)

        Call GetTShirtChest(FChest, BChest, FHip, BHip)
        Call GetWaist(FWaist, BWaist)

        Call CalcNeckline()
        ' Neck and shoulder points use whatever BustAdj the front routine last stored.
        Call CalcNeckShoulderPoints(BustAdj)
			' Arm depth starts at two thirds of udtMeas.Cf; for example, Cf 15 gives 10.
			Depth = udtMeas.Cf / 3 * 2
        ' The upper armhole point is 1/2 inside the back shoulder plus the chest-width setting,
        ' and 2.5 below it, moved by chest level and lowered by Armdrop.
        UarmMid.X = gdpBShldPt.X - 1.0# / 2.0# + udtSetting.BChestWidth
        UarmMid.Y = gdpBShldPt.Y - 5.0# / 2.0# + udtSetting.BChestLevel - udtSetting.Armdrop

        ArmscyeTop.X = UarmMid.X
        ' Sits 60% of the way from shoulder height down to Depth; shoulder Y 16 and Depth 10 give
        ' 12.4 before the level and Armdrop adjustments.
        ArmscyeTop.Y = gdpBShldPt.Y - (gdpBShldPt.Y - Depth) * 0.6 + udtSetting.BChestLevel - udtSetting.Armdrop


        ' Center back lies at X = -gdBodyWidth, so the side sits BChest to its right.
        BArmDepth.X = -(gdBodyWidth - BChest)
			BArmDepth.Y = Depth

        BSideWaist.X = -(gdBodyWidth - (BHip - 0.75))
        BSideWaist.Y = 0.0#

        ' Steps from the side waist toward arm depth by the front side seam length, then resets X
        ' to chest width. Both side seams then have the same height.
        Call Locate(BSideWaist, BArmDepth, gdFSideseamLength, BArmDepth)
			BArmDepth.X = -(gdBodyWidth - BChest)

        gdpBArmDepth.X = BArmDepth.X
        gdpBArmDepth.Y = BArmDepth.Y

			Call GetBackLowerArmholePoint(ArmscyeTop, BArmDepth, LArmMid)
			' The last argument receives ArmscyeTop again, so the back armhole values are refined
			' into it.
			Call CalcBackArmhole(gdpBShldPt, BArmDepth, UarmMid, ArmscyeTop, LArmMid, ArmscyeTop)


			Call LocatePtArc(BArmDepth, UarmMid, gdpBShldPt, gdBArmLength / 2.0# - 1.0#, gdpBMidArm)
			Call LocatePtArc(BArmDepth, UarmMid, gdpBShldPt, gdBArmLength / 2.0# - 1.0# - 1.0# / 4.0#, gdpBLowerArm)

			Call LocateMid(gdpBMidArm, gdpRaglanBMidNeck, gdpBMidChest)
			Call Locate(gdpBMidChest, gdpBMidArm, 3.0# / 8.0#, P0)
			' +gdRAngle mirrors the front's -gdRAngle bulge.
			Call LinePt(gdpBMidChest, P0, 3.0# / 8.0#, gdRAngle, gdpBMidChest)


				Call AddArcBP(gdpRaglanBMidNeck, gdpBMidChest, gdpBMidArm)
                gdBUpperArmLength = LENGTHOFARC(gdpRaglanBMidNeck, gdpBMidChest, gdpBMidArm)
				Call AddArcBP(gdpBMidArm, gdpBLowerArm, BArmDepth)
                gdBLowerArmLength = LENGTHOFARC(gdpBMidArm, gdpBLowerArm, BArmDepth)

				Call FilledCircleMarking(gdpBMidArm)

        Call DrawSheathBackSideseam(BArmDepth, BSideWaist)
        If udtStyle.NumBTorsoDarts > 0 Then
            Call SheathBackWaistDarts()
        End If
        Select Case giGarmentType
            Case GT_3_SHEATH
                Select Case udtStyle.ULength
                    Case 4
                        Call DrawSheathBackSkirt(BSideWaist, BHip, iLayerNum, colLayerColor)
                    Case Else
                        ' Waist line for short lengths runs from center back to the side waist.
                        dpP0.X = -gdBodyWidth
                        dpP0.Y = BSideWaist.Y
                        Call AddLineBP(dpP0, BSideWaist)
                End Select
            Case GT_BLOUSE
                If udtStyle.ULength = 1 Then
                    dpP0.X = -gdBodyWidth
                    dpP0.Y = BSideWaist.Y
                    Call AddLineBP(dpP0, BSideWaist)
                End If
            Case Else
                Call DrawSheathBackSkirt(BSideWaist, BHip, iLayerNum, colLayerColor)

        End Select

            ' The label sits 3.0 in from center back and 2.0 above Depth.
            dpP0.X = -(gdBodyWidth - 3.0#)
            dpP0.Y = Depth + 2.0#
            gsPieceName = "Back"
            Call DrawText(dpP0, BACK)

        If giGarmentType <> GT_BLOUSE And udtSetting.SeamAll > 0 Then Call AddSeams(BACK, colUBack, True)
        ' After seams are added, the back is shifted by the separation offset. The X shift is kept
        ' in gdBackXOffset for code that places things on the moved piece.
        Call GetSeparatePiecesBackOffset(dpP0)
        Call SeparatePieces(BACK, dpP0)

        gdBackXOffset = dpP0.X

        ' Runs after separation, with the same arguments as the earlier call.
        Call CalcBackArmhole(gdpBShldPt, BArmDepth, UarmMid, ArmscyeTop, LArmMid, ArmscyeTop)


	End Sub

    ''' <summary>
    ''' Dartless front: no bust dart point or side dart is computed, and arm depth comes from Depth,
    ''' Armdrop and the hem point.
    ''' </summary>
    Friend Sub SheathRaglanNoDartFront()
        Try

			Call GetLayer(iLayerNum, colLayerColor, 1)
            Call GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength)
            Call BustCupAdjustment(BustAdj)
			Call GetTShirtChest(FChest, BChest, FHip, BHip)
            Call GetWaist(FWaist, BWaist)

			Depth = udtMeas.Cf / 3 * 2
			' This local shadows the module field. It lowers Depth by its excess over 3/8; for
			' example, Cf 15 and Cb 16 give dAngle 3 and Depth 10 - 2.625 = 7.375.
			Dim dAngle As Double = Depth + 1.0# - udtMeas.Cb / 2.0#
			Depth = Depth - (dAngle - 3.0# / 8.0#)
		dpP0.X = -FChest
		dpP0.Y = Depth

		dpP1.X = -FHip
		dpP1.Y = FrontFinLength

		' Moves the chest point Armdrop toward the hem point (-FHip, FrontFinLength), then
		' restores chest X.
		Call Locate(dpP0, dpP1, udtSetting.Armdrop, FArmDepth)
		FArmDepth.X = -FChest

        If udtStyle.WaistFit = TWFT_STRAIGHT Then
            FSideWaist.X = FArmDepth.X
        Else
            FSideWaist.X = -(FHip - 0.75)
        End If
        FSideWaist.Y = 0.0#

        ' Stored before the back is drafted, because the back copies this length when a front dart
        ' style is set.
        gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)

        Call RaglanNecklines(BustAdj, FrontFinLength, BackFinLength, FRONT, colUFront)
        Call GetLayer(iLayerNum, colLayerColor, 1)

            dpP1.X = gdpFShldPt.X + 1.0# / 8.0#
            dpP1.Y = gdpFShldPt.Y - 3.0# / 4.0#

            Call LocatePtArc(FArmDepth, dpP1, gdpFShldPt, gdFArmLength / 2.0# - 1.0#, gdpFMidArm)
            Call LocatePtArc(FArmDepth, dpP1, gdpFShldPt, gdFArmLength / 2.0# - 1.0# - 1.0# / 4.0#, gdpFLowerArm)

        Call LocateMid(gdpFMidArm, gdpRaglanFMidNeck, gdpFMidChest)
            Call Locate(gdpFMidChest, gdpFMidArm, 3.0# / 8.0#, P0)
            Call LinePt(gdpFMidChest, P0, 3.0# / 8.0#, -gdRAngle, gdpFMidChest)

            Call DrawBustPt()

            Call AddArcBP(gdpRaglanFMidNeck, gdpFMidChest, gdpFMidArm)
            Call AddArcBP(gdpFMidArm, gdpFLowerArm, FArmDepth)
			gdFUpperArmLength = LENGTHOFARC(gdpRaglanFMidNeck, gdpFMidChest, gdpFMidArm)
			gdFLowerArmLength = LENGTHOFARC(gdpFMidArm, gdpFLowerArm, FArmDepth)

            Call FilledRectangleMarking(gdpFMidArm)

            ' With a straight fit, the side waist is collapsed onto arm depth, so no side seam
            ' line is drawn at this step.
            If udtStyle.WaistFit = TWFT_STRAIGHT Then
                FSideWaist.X = FArmDepth.X
                FSideWaist.Y = FArmDepth.Y
            Else
                Call AddLineBP(FArmDepth, FSideWaist)
            End If

            If udtStyle.NumFTorsoDarts > 0 Then
                Call SheathFrontWaistDarts()
            End If

            ' Lengths 0 and 4 get a skirt except on blouses. Short empire raises the waist to
            ' RaiseWaist with a vertical side seam at chest X. Other lengths put the waist line at
            ' Y = 0. The last two record the side waist and waist length in globals.
            Select Case udtStyle.ULength
                Case 0, 4
                    If giGarmentType <> GT_BLOUSE Then Call DrawSheathFrontSkirt(FSideWaist, FHip, iLayerNum, colLayerColor)
                Case ULT_SHORT_EMPIRE
                    FSideWaist.X = FArmDepth.X
                    FSideWaist.Y = udtSetting.RaiseWaist

                    dpP0.X = 0.0#
                    dpP0.Y = FSideWaist.Y
                    Call AddLineBP(FArmDepth, FSideWaist)
                    Call AddLineBP(dpP0, FSideWaist)
                    gdpFSideWaist.X = FSideWaist.X
                    gdpFSideWaist.Y = FSideWaist.Y
                    gdEmpireFWaistLength = LINELENGTH(dpP0, FSideWaist)
                Case Else
                    FSideWaist.Y = 0.0#

                    dpP0.X = 0.0#
                    dpP0.Y = FSideWaist.Y

                    Call AddLineBP(dpP0, FSideWaist)
                    gdpFSideWaist.X = FSideWaist.X
                    gdpFSideWaist.Y = FSideWaist.Y
                    gdEmpireFWaistLength = LINELENGTH(dpP0, FSideWaist)
            End Select
            If giGarmentType <> GT_BLOUSE And udtSetting.SeamAll > 0 Then Call AddSeams(FRONT, colUFront, True)

            dpP0.X = gdpFShldPt.X
            dpP0.Y = FArmDepth.Y
            gsPieceName = "Front"
            Call DrawStyleText(dpP0, FRONT)

            Call SheathRaglanNoDartBack()

            Call CalcFrontArmhole(FArmDepth, UarmMid, ArmscyeTop, LArmMid, ArmscyeBottom)


        Catch ex As Exception
            Dim strProcName As String
            strProcName = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(strProcName, ex)
        End Try
    End Sub

	''' <summary>
	''' Dartless back, using the same lowered Depth as the dartless front.
	''' </summary>
	Friend Sub SheathRaglanNoDartBack()
        Call GetLayer(iLayerNum, colLayerColor, 2)
        Call GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength)
			Call GetTShirtChest(FChest, BChest, FHip, BHip)
            Call GetWaist(FWaist, BWaist)
        Call CalcNeckline()
        Call CalcNeckShoulderPoints(BustAdj)

			Depth = udtMeas.Cf / 3 * 2
			Dim dAngle As Double = Depth + 1.0# - udtMeas.Cb / 2.0#
			Depth = Depth - (dAngle - 3.0# / 8.0#)

        UarmMid.X = gdpBShldPt.X - 1.0# / 2.0# + udtSetting.BChestWidth
        UarmMid.Y = gdpBShldPt.Y - 5.0# / 2.0# + udtSetting.BChestLevel - udtSetting.Armdrop

        ArmscyeTop.X = UarmMid.X
        ArmscyeTop.Y = gdpBShldPt.Y - (gdpBShldPt.Y - Depth) * 0.6 + udtSetting.BChestLevel - udtSetting.Armdrop

        BSideWaist.X = -(gdBodyWidth - (BHip - 0.75))
        BSideWaist.Y = 0.0#

        ' With no front darts, arm depth is stepped Armdrop toward the side waist and raised 0.5.
        ' Otherwise the Locate runs from the side waist toward BArmDepth's current value, left by
        ' earlier drafting, by the front side seam length.
        If udtStyle.FDarts = FDT_0 Then
            BArmDepth.X = -(gdBodyWidth - BChest)
            BArmDepth.Y = Depth

            Call Locate(BArmDepth, BSideWaist, udtSetting.Armdrop, BArmDepth)
            BArmDepth.Y = BArmDepth.Y + 0.5
        Else
            Call Locate(BSideWaist, BArmDepth, gdFSideseamLength, BArmDepth)
        End If
        ' Both branches end with X reset to the back chest width.
        BArmDepth.X = -(gdBodyWidth - BChest)

        gdpBArmDepth.X = BArmDepth.X
        gdpBArmDepth.Y = BArmDepth.Y

        Call LocatePtArc(BArmDepth, UarmMid, gdpBShldPt, gdBArmLength / 2.0# - 1.0#, gdpBMidArm)
        Call LocatePtArc(BArmDepth, UarmMid, gdpBShldPt, gdBArmLength / 2.0# - 1.0# - 1.0# / 4.0#, gdpBLowerArm)

        Call LocateMid(gdpBMidArm, gdpRaglanBMidNeck, gdpBMidChest)
        Call Locate(gdpBMidChest, gdpBMidArm, 3.0# / 8.0#, P0)
        Call LinePt(gdpBMidChest, P0, 3.0# / 8.0#, gdRAngle, gdpBMidChest)


        Call AddArcBP(gdpRaglanBMidNeck, gdpBMidChest, gdpBMidArm)
        gdBUpperArmLength = LENGTHOFARC(gdpRaglanBMidNeck, gdpBMidChest, gdpBMidArm)
        Call AddArcBP(gdpBMidArm, gdpBLowerArm, BArmDepth)
        gdBLowerArmLength = LENGTHOFARC(gdpBMidArm, gdpBLowerArm, BArmDepth)

        Call FilledCircleMarking(gdpBMidArm)

        Call DrawSheathBackSideseam(BArmDepth, BSideWaist)
        If udtStyle.NumBTorsoDarts > 0 Then
            Call SheathBackWaistDarts()
        End If

        ' Mirrors the front's length branches, with center back at -gdBodyWidth. Here the
        ' non-empire short case also draws the side seam as a vertical line at chest X.
        Select Case udtStyle.ULength
            Case 0, 4
                If giGarmentType <> GT_BLOUSE Then Call DrawSheathBackSkirt(BSideWaist, BHip, iLayerNum, colLayerColor)
            Case ULT_SHORT_EMPIRE
                BSideWaist.X = BArmDepth.X
                BSideWaist.Y = udtSetting.RaiseWaist
                dpP0.X = -gdBodyWidth
                dpP0.Y = BSideWaist.Y

                Call AddLineBP(BArmDepth, BSideWaist)
                Call AddLineBP(dpP0, BSideWaist)

                gdpBSideWaist.X = BSideWaist.X
                gdpBSideWaist.Y = BSideWaist.Y

                gdEmpireBWaistLength = LINELENGTH(dpP0, BSideWaist)
            Case Else
                BSideWaist.X = BArmDepth.X
                BSideWaist.Y = 0.0#
                dpP0.X = -gdBodyWidth
                dpP0.Y = BSideWaist.Y

                Call AddLineBP(BArmDepth, BSideWaist)
                Call AddLineBP(dpP0, BSideWaist)

                gdpBSideWaist.X = BSideWaist.X
                gdpBSideWaist.Y = BSideWaist.Y


                gdEmpireBWaistLength = LINELENGTH(dpP0, BSideWaist)
        End Select

        dpP0.X = -(gdBodyWidth - 3.0#)
        dpP0.Y = Depth + 2.0#
        gsPieceName = "Back"
        Call DrawText(dpP0, BACK)

        If giGarmentType <> GT_BLOUSE And udtSetting.SeamAll > 0 Then Call AddSeams(BACK, colUBack, True)
        Call GetSeparatePiecesBackOffset(dpP0)
        Call SeparatePieces(BACK, dpP0)

        gdBackXOffset = dpP0.X

        ' Unlike SheathRaglanBack, this passes ArmscyeBottom as the last argument.
        Call CalcBackArmhole(gdpBShldPt, BArmDepth, UarmMid, ArmscyeTop, LArmMid, ArmscyeBottom)


	End Sub

	''' <summary>
	''' Blouson front: the side seam is flared outward, ends at a hem line with a curved hem instead
	''' of a waist, and has its own seam and hem allowance drawing.
	''' </summary>
	Friend Sub SheathRaglanBlousonFront()

        Try

			Call GetLayer(iLayerNum, colLayerColor, 1)

            Call GetFrontDartPoint(FUDartPoint, FLDartPoint)

            Call BustCupAdjustment(BustAdj)
			Call GetTShirtChest(FChest, BChest, FHip, BHip)
            Call GetWaist(FWaist, BWaist)
            Call GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength)

            Call CalcSheathSideBustDart(SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt)

				SideDartAngle = CalcAngle(FUDartPoint, SideTop, SideBottom)

        ' A sheath flares by the side dart angle. Other types convert udtSetting.HemFlare,
        ' measured between arm depth and a point at FrontFinLength height, into an angle.
        Select Case giGarmentType
            Case GT_3_SHEATH
                dAngle = SideDartAngle
            Case Else
                dpP1.X = FArmDepth.X
                dpP1.Y = FrontFinLength
                dAngle = INCHtoRAD(FArmDepth, dpP1, udtSetting.HemFlare)
        End Select
            Select Case udtStyle.WaistFit
                Case 1
                    dpP1.X = -(FHip - 0.75)
                    dpP1.Y = 0.0#
                Case TWFT_STRAIGHT
                    dpP1.X = gdpFArmDepth.X
                    dpP1.Y = 0.0#
            End Select

        LegLength = LINELENGTH(FArmDepth, FSideWaist)
        ' Rotates FSideWaist about FArmDepth by -dAngle at its current distance, which tilts the
        ' side seam outward.
        Call LinePt(FArmDepth, FSideWaist, LegLength, -dAngle, FSideWaist)

				' The raglan arcs end at gdpFArmDepth, 1.0 along the flared seam, not at FArmDepth
				' itself.
				Call Locate(FArmDepth, FSideWaist, 1.0#, gdpFArmDepth)

            dpP1.X = gdpFShldPt.X + 1.0# / 8.0#
			dpP1.Y = gdpFShldPt.Y - 3.0# / 4.0#

            Call RaglanNecklines(BustAdj, FrontFinLength, BackFinLength, FRONT, colUFront)
			Call GetLayer(iLayerNum, colLayerColor, 1)

			Call LocatePtArc(gdpFArmDepth, dpP1, gdpFShldPt, gdFArmLength / 2.0# - 1.0#, gdpFMidArm)
			Call LocatePtArc(gdpFArmDepth, dpP1, gdpFShldPt, gdFArmLength / 2.0# - 1.0# - 1.0# / 4.0#, gdpFLowerArm)

			Call LocateMid(gdpFMidArm, gdpRaglanFMidNeck, gdpFMidChest)
			Call Locate(gdpFMidChest, gdpFMidArm, 3.0# / 8.0#, P0)
			Call LinePt(gdpFMidChest, P0, 3.0# / 8.0#, -gdRAngle, gdpFMidChest)

			Call DrawBustPt()

			Call AddArcBP(gdpRaglanFMidNeck, gdpFMidChest, gdpFMidArm)
			Call AddArcBP(gdpFMidArm, gdpFLowerArm, gdpFArmDepth)
			gdFLowerArmLength = LENGTHOFARC(gdpFMidArm, gdpFLowerArm, gdpFArmDepth)

			Call FilledRectangleMarking(gdpFMidArm)

        dpP1.X = FArmDepth.X
        dpP1.Y = 0.0#
        LegLength = LINELENGTH(dpP1, FUDartPoint)
        Call LinePt(FUDartPoint, dpP1, LegLength, -SideDartAngle, P0)

        ' Reads gdFSideseamLength before it is overwritten two lines down, and places the hem end
        ' that far, less FrontFinLength, along the flared seam.
        Call Locate(FArmDepth, FSideWaist, gdFSideseamLength - FrontFinLength, FSideHem)

			Call AddLineBP(gdpFArmDepth, FSideHem)
			' The new length is what the blouson back uses for its own hem point.
			gdFSideseamLength = LINELENGTH(gdpFArmDepth, FSideHem)

			' The hem curve runs from center front at hem height, through a point 1/4 to the side,
			' to the side hem.
			dpP0.X = 0.0#
			dpP0.Y = FrontFinLength
			dpP1.X = -1.0# / 4.0#
			dpP1.Y = FrontFinLength

			Call DrawHemlineCurve(dpP0, dpP1, FSideHem)
			' The stored hem length adds gdFHemlineExt to the arc length.
			gdFHemline = LENGTHOFARC(dpP0, dpP1, FSideHem) + gdFHemlineExt

        If udtSetting.SeamAll > 0 Then

            ' Offsets both side seam ends by SeamAll perpendicular to the seam. FArmDepth and
            ' FSideHem are overwritten, so CalcFrontArmhole later receives the offset arm depth
            ' when seams are on.
            Call Locate(FArmDepth, FSideHem, udtSetting.SeamAll, P0)
            Call Locate(FSideHem, FArmDepth, udtSetting.SeamAll, P1)
            Call LinePt(FArmDepth, P0, udtSetting.SeamAll, -gdRAngle, FArmDepth)
            Call LinePt(FSideHem, P1, udtSetting.SeamAll, gdRAngle, FSideHem)
            ' A negative distance takes P0 past FSideHem by HemWidth, which gives the hem
            ' allowance line.
            Call Locate(FSideHem, FArmDepth, -udtSetting.HemWidth, P0)
            Call DrawHemlineSeam(FSideHem, P0)
            dpP0.X = 0.0#
            dpP0.Y = FrontFinLength
            dpP1.X = -1.0# / 4.0#
            dpP1.Y = FrontFinLength
            Call DrawHemlineSeamCurve(dpP0, dpP1, P0)
            ' Seam allowance is added here for every garment type, blouses included, whenever
            ' SeamAll > 0.
            Call AddSeams(FRONT, colUFront, True)
        End If
			dpP0.X = gdpFShldPt.X + 1.0#
        dpP0.Y = gdpFArmDepth.Y
        gsPieceName = "Front"
        Call DrawStyleText(dpP0, FRONT)

        Call SheathRaglanBlousonBack()

        Call CalcFrontArmhole(FArmDepth, UarmMid, ArmscyeTop, LArmMid, ArmscyeBottom)

        Catch ex As Exception
            Dim strProcName As String
            strProcName = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(strProcName, ex)
        End Try
    End Sub

	''' <summary>
	''' Blouson back: relies on gdpBShldPt and gdFSideseamLength from the blouson front, and does
	''' not recompute the neckline or shoulder points.
	''' </summary>
	Friend Sub SheathRaglanBlousonBack()

			Call GetLayer(iLayerNum, colLayerColor, 2)

            Call GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength)
        Call GetTShirtChest(FChest, BChest, FHip, BHip)
        Call GetWaist(FWaist, BWaist)
			Depth = udtMeas.Cf / 3 * 2
        UarmMid.X = gdpBShldPt.X - 1.0# / 2.0# + udtSetting.BChestWidth
        UarmMid.Y = gdpBShldPt.Y - 5.0# / 2.0# + udtSetting.BChestLevel - udtSetting.Armdrop

        ArmscyeTop.X = UarmMid.X
        ArmscyeTop.Y = gdpBShldPt.Y - (gdpBShldPt.Y - Depth) * 0.6 + udtSetting.BChestLevel - udtSetting.Armdrop

        BArmDepth.X = -(gdBodyWidth - BChest)
			BArmDepth.Y = Depth
        Call Locate(BArmDepth, BSideWaist, 1.0#, BArmDepth)
        Call Locate(BArmDepth, BSideWaist, udtSetting.Armdrop, BArmDepth)

        ' The final arm depth is chest X at Depth less Armdrop, and the side waist is hip less
        ' 0.75 at Y = 0.
        BArmDepth.X = -(gdBodyWidth - BChest)
			BArmDepth.Y = Depth - udtSetting.Armdrop
        BSideWaist.X = -(gdBodyWidth - (BHip - 0.75))
        BSideWaist.Y = 0.0#

        gdpBArmDepth.X = BArmDepth.X
        gdpBArmDepth.Y = BArmDepth.Y

        ' Flares the back seam by a fixed 4.0 converted to an angle, rotated the opposite way to
        ' the front.
        dAngle = INCHtoRAD(BArmDepth, BSideWaist, 4.0#)
        LegLength = LINELENGTH(BArmDepth, BSideWaist)
        Call LinePt(BArmDepth, BSideWaist, LegLength, dAngle, BSideWaist)

        ' Moves arm depth 1.5 down the flared seam, then places the hem end at the front's seam
        ' length so both seams match.
        Call Locate(BArmDepth, BSideWaist, 3.0# / 2.0#, BArmDepth)

        Call Locate(BArmDepth, BSideWaist, gdFSideseamLength, BSideHem)

        Call LocatePtArc(BArmDepth, UarmMid, gdpBShldPt, gdBArmLength / 2.0# - 1.0#, gdpBMidArm)
        Call LocatePtArc(BArmDepth, UarmMid, gdpBShldPt, gdBArmLength / 2.0# - 1.0# - 1.0# / 4.0#, gdpBLowerArm)

        Call LocateMid(gdpBMidArm, gdpRaglanBMidNeck, gdpBMidChest)
        Call Locate(gdpBMidChest, gdpBMidArm, 3.0# / 8.0#, P0)
		Call LinePt(gdpBMidChest, P0, 3.0# / 8.0#, gdRAngle, gdpBMidChest)

        Call AddArcBP(gdpRaglanBMidNeck, gdpBMidChest, gdpBMidArm)
        Call FilledCircleMarking(gdpBMidArm)
        Call AddArcBP(gdpBMidArm, gdpBLowerArm, BArmDepth)
        gdBLowerArmLength = LENGTHOFARC(gdpBMidArm, gdpBLowerArm, BArmDepth)

        Call AddLineBP(BArmDepth, BSideHem)


			' The hem curve mirrors the front's: center back at hem height, with a control point
			' 1/4 toward the side.
			dpP0.X = -gdBodyWidth
			dpP0.Y = BackFinLength
			dpP1.X = -gdBodyWidth + 1.0# / 4.0#
			dpP1.Y = BackFinLength

			Call DrawHemlineCurve(dpP0, dpP1, BSideHem)
			gdBHemline = LENGTHOFARC(dpP0, dpP1, BSideHem) + gdBHemlineExt

        dpP0.X = -(gdBodyWidth - 3.0#)
        dpP0.Y = Depth + 2.0#
        gsPieceName = "Back"
        Call DrawText(dpP0, BACK)
        If udtSetting.SeamAll > 0 Then
            Call Locate(BArmDepth, BSideHem, udtSetting.SeamAll, P0)
            Call Locate(BSideHem, BArmDepth, udtSetting.SeamAll, P1)
            ' The perpendicular signs are flipped from the front because the back lies mirrored.
            Call LinePt(BArmDepth, P0, udtSetting.SeamAll, gdRAngle, BArmDepth)
            Call LinePt(BSideHem, P1, udtSetting.SeamAll, -gdRAngle, BSideHem)
            Call Locate(BSideHem, BArmDepth, -udtSetting.HemWidth, P0)
            Call DrawHemlineSeam(BSideHem, P0)
            dpP0.X = -gdBodyWidth
            dpP0.Y = BackFinLength
            dpP1.X = -gdBodyWidth + 1.0# / 4.0#
            dpP1.Y = BackFinLength
            Call DrawHemlineSeamCurve(dpP0, dpP1, P0)
            Call AddSeams(BACK, colUBack, True)
        End If

        dpP0.X = -(gdBodyWidth - 3.0#)
        dpP0.Y = Depth + 2.0#
        gsPieceName = "Back"
        Call DrawText(dpP0, BACK)


        ' Separates the back by three times HemFlare to the left; for example, HemFlare 2 gives
        ' -6. The matching X shift is stored in gdBackXOffset.
        dpP0.X = -udtSetting.HemFlare * 3
        dpP0.Y = 0.0#
        Call SeparatePieces(BACK, dpP0)
        gdBackXOffset = dpP0.X

        ' Receives the seam-offset BArmDepth when SeamAll > 0.
        Call CalcBackArmhole(gdpBShldPt, BArmDepth, UarmMid, ArmscyeTop, LArmMid, ArmscyeBottom)


    End Sub
End Module
