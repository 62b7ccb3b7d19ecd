' Draws the colour-block pattern pieces for the Mondrian dress onto the active CAD document:
' thirteen front sections and three back sections, each on its own layer and colour. Both subs
' first fill shared point variables from the measurement, dart, neckline and armhole modules. They
' then derive band edges from a fixed band width of 1.5 and draw each section's outline. When
' SeamAll is positive, seam allowances are added per layer, and SeparatePieces then moves each
' layer by a fixed offset so the sections lie apart. The back sub reads gdFSideseamLength, which
' the front sub builds up, so the back's arm depth depends on the last front run.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Partial Module modColorBlocks

	''' <summary>
	''' Works through one long sequence. The calculation calls fill the left-side points,
	''' CalculateFrontRightSidePoints supplies the R-prefixed mirror points, and the band points are
	''' derived from both. Thirteen closed sections are then drawn on layers 200 to 212. Any
	''' exception goes to GeneralError, and sections already drawn stay on their layers.
	''' </summary>
	Friend Sub Mondrian1FlaredFront()
		Try

			'**************************************************************************************************************************************************
			'   THIS SUB DRAWS A PLAIN, ONE-SEAM, FLARED BLOCK AND CUT WITH FACING FOR A THE MONDRIAN DRESS
			'**************************************************************************************************************************************************


			'   DRAW STRAIGHT FRONT RIGHT SIDE
			modLIBGlobals.giFBodySide = 0

			'   GET SKIRT FIN LENGTH
			Call modCalcSkirtLengths.GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength)

			'   GET POINTS
			Call modDartCalculations.BustCupAdjustment(BustAdj)
			' The bust-cup adjustment has to come before the dart, chest, waist and hip points,
			' which come before the neckline and armhole steps that consume them.
			Call modDartCalculations.GetFrontDartPoint(FUDartPoint, FLDartPoint)
			Call modDartCalculations.GetChest(FChest, BChest)
			Call modDartCalculations.GetWaist(FWaist, BWaist)
			Call modDartCalculations.GetHip(FHip, BHip)

			'   CALC NECKLINE
			Call modNecklineCalculations.CalcNeckline()
			' BustAdj is passed on so the neck and shoulder points reflect the same cup adjustment
			' applied to the arm depth below.
			Call modNecklineCalculations.CalcNeckShoulderPoints(BustAdj)
			Call modNecklineCalculations.GetCfNeckPoint(CfNeckPt)


			' Every band offset below is a multiple of this width. With 1.5, the hem band runs 3.0
			' to 4.5 above the hem, and the chest band runs 1 to 2.5 from the arm depth.
			dBandWidth = 1.5
			Depth = ((modStructures.udtMeas.Cf / 3) * 2)

			' Only SideTop, SideBottom and FUDartPoint are used from this dart step. SideTop is
			' moved later, but SideDartAngle is measured first from the unmoved points.
			Call modDartCalculations.CalcSheathSideBustDart(SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt)
			SideDartAngle = modCalc.CalcAngle(FUDartPoint, SideTop, SideBottom)


			'   CALC ARMHOLE, SHOULDER LINE AND SLEEVE HEAD DART
			FArmDepth.Y = FArmDepth.Y + (BustAdj * 2)
			' The bust-adjusted arm depth is copied into the global gdpFArmDepth, presumably for
			' other modules that need the front arm depth.
			gdpFArmDepth.X = FArmDepth.X
			gdpFArmDepth.Y = FArmDepth.Y
			Call modArmholeCalculations.CalcFrontShoulderPt(NeckPt, ShoulderPt)
			' The R-prefixed points used from here on are read only after this call, so
			' CalculateFrontRightSidePoints must keep running after the left armhole is computed.
			Call modArmholeCalculations.CalcFrontArmhole(FArmDepth, UarmMid, ArmscyeTop, LArmMid, ArmscyeBottom)

			Call CalculateFrontRightSidePoints()


			' The point 0.25 left of CfNeckPt serves as the neckline arc's middle guide.
			' LocatePtArc is given half the band width (0.75) and returns P0LT, the left edge of
			' the centre neck band. The right edge P0RT mirrors this with a point 0.25 to the
			' right.
			dpP1.X = CfNeckPt.X - 0.25
			dpP1.Y = CfNeckPt.Y
			Call modFunctionCalls.LocatePtArc(CfNeckPt, dpP1, NeckPt, dBandWidth / 2, P0LT)
			dpP1.X = CfNeckPt.X + 0.25
			dpP1.Y = CfNeckPt.Y
			Call modFunctionCalls.LocatePtArc(CfNeckPt, dpP1, RNeckPt, dBandWidth / 2, P0RT)

			' P1LT and P1RT mark the top of the chest band, one unit from the arm depth toward
			' SideTop.
			Call modCalc.Locate(FArmDepth, SideTop, 1, P1LT)
			Call modCalc.Locate(RFArmDepth, RSideTop, 1, P1RT)

			LegLength = modCalc.LINELENGTH(SideTop, SideBottom)
			' SideTop is both input and output here. It moves to 1 + 1.5 = 2.5 from the arm depth,
			' so the chest band between P1 and SideTop is one band width deep.
			Call modCalc.Locate(FArmDepth, SideTop, 1 + dBandWidth, SideTop)
			Call modCalc.Locate(RFArmDepth, RSideTop, 1 + dBandWidth, RSideTop)

			' Both dart points are levelled with the new SideTop, so the vertical fin column P3
			' starts at the bottom of the chest band.
			FUDartPoint.Y = SideTop.Y
			RFUDartPoint.Y = SideTop.Y

			SideBottom.Y = SideTop.Y - LegLength
			RSideBottom.Y = SideBottom.Y

			' FSideHip is placed HipDepth along the side from waist toward hem, and the band below
			' it ends at HipDepth + 1.5 (P2LB/P2RB).
			Call modCalc.Locate(FSideWaist, FSideHem, modStructures.udtSetting.HipDepth, FSideHip)
			Call modCalc.Locate(RFSideWaist, RFSideHem, modStructures.udtSetting.HipDepth, RFSideHip)

			' The P3 column is one band width wide, with its right edge on RFUDartPoint.X, and
			' runs from the dart level down to hip level.
			P3LT.X = RFUDartPoint.X - dBandWidth
			P3LT.Y = RFUDartPoint.Y
			P3LB.X = P3LT.X
			P3LB.Y = FSideHip.Y
			P3RB.X = RFUDartPoint.X
			P3RB.Y = FSideHip.Y

			Call modCalc.Locate(FSideWaist, FSideHem, modStructures.udtSetting.HipDepth + dBandWidth, P2LB)
			Call modCalc.Locate(RFSideWaist, RFSideHem, modStructures.udtSetting.HipDepth + dBandWidth, P2RB)

			' Measured up from the hem: P6 sits 3.0 above it and P5 sits 4.5 above it, so the hem
			' band between them is one band width tall.
			Call modCalc.Locate(FSideHem, FSideWaist, (dBandWidth * 2) + dBandWidth, P5LT)
			Call modCalc.Locate(RFSideHem, RFSideWaist, (dBandWidth * 2) + dBandWidth, P5RT)
			Call modCalc.Locate(FSideHem, FSideWaist, dBandWidth * 2, P6LT)
			Call modCalc.Locate(RFSideHem, RFSideWaist, dBandWidth * 2, P6RT)

			' The P4 column repeats the P3 column's x positions and spans from the bottom of the
			' hip band (P2LB.Y) to the top of the hem band (P5LT.Y).
			P4RT.X = RFUDartPoint.X
			P4RT.Y = P2LB.Y
			P4LT.X = RFUDartPoint.X - dBandWidth
			P4LT.Y = P4RT.Y
			P4LB.X = P4LT.X
			P4LB.Y = P5LT.Y
			P4RB.X = RFUDartPoint.X
			P4RB.Y = P4LB.Y

			'   LEFT FRONT SIDE
			gActiveCAD.SetLayer(-1, 200)
			' Each section's layer number is reused below by AddSeams and SeparatePieces, so a
			' layer and its colour must stay paired consistently across the three steps.
			gActiveCAD.SetColor(-1, modLayerConstants.colBlock1)

			dpP1.X = CfNeckPt.X - 0.25
			dpP1.Y = CfNeckPt.Y
			' dpP1 is the guide point and is also overwritten with the located point at 0.75 +
			' 0.25 = 1.0. That result becomes the middle point of the arc from P0LT to NeckPt.
			Call modFunctionCalls.LocatePtArc(CfNeckPt, dpP1, NeckPt, (dBandWidth / 2) + 0.25, dpP1)
			Call modFunctionCalls.AddArcBP(P0LT, dpP1, NeckPt)

			Call modDrawShoulderlines.DrawFrontShoulderLine(NeckPt, ShoulderPt, ShoulderRight, ShoulderLeft)

			Call modArmholeCalculations.DrawFrontArmhole(NeckPt, ShoulderPt, FChest, FArmDepth, UarmMid, ArmscyeTop, ArmscyeBottom, LArmMid)

			' Wrapping FArmDepth in parentheses passes it as an expression, so a ByRef parameter
			' cannot change the stored point.
			Call modFunctionCalls.AddLineBP((FArmDepth), P1LT)

			' gdFSideseamLength starts with the section 1 side edge and later gains the chest band
			' edge and the side leg. The back sub uses the total for its arm depth.
			gdFSideseamLength = modCalc.LINELENGTH(FArmDepth, P1LT)

			' These two lines close section 1 down the band edge at x = P0LT.X and across to P1LT
			' at chest-band level.
			dpP0.X = P0LT.X
			dpP0.Y = P1LT.Y
			Call modFunctionCalls.AddLineBP(P0LT, dpP0)

			dpP0.X = P0LT.X
			dpP0.Y = P1LT.Y
			Call modFunctionCalls.AddLineBP(P1LT, dpP0)

			dpP0.X = ArmscyeTop.X + 2
			dpP0.Y = ArmscyeTop.Y

			gsPieceName = "Section 1"
			Call modText.DrawStyleText((dpP0), 200)

			'   RIGHT FRONT SIDE BODY
			gActiveCAD.SetLayer(-1, 201)
			gActiveCAD.SetColor(-1, modLayerConstants.colBlock2)
			' Section 2 is the centre-front neck band: the neck arc through CfNeckPt between the
			' two band edges, closed by both verticals and a line at chest-band level.
			Call modFunctionCalls.AddArcBP(P0LT, CfNeckPt, P0RT)

			dpP0.X = P0LT.X
			dpP0.Y = P1LT.Y
			Call modFunctionCalls.AddLineBP(P0LT, dpP0)

			dpP1.X = P0RT.X
			dpP1.Y = P1RT.Y
			Call modFunctionCalls.AddLineBP(P0RT, dpP1)

			Call modFunctionCalls.AddLineBP(dpP0, dpP1)

			dpP0.X = P0LT.X + 0.125
			dpP0.Y = RArmscyeTop.Y
			gsPieceName = "Section 2"
			Call modText.DrawText((dpP0), 201)

			gActiveCAD.SetLayer(-1, 212)
			gActiveCAD.SetColor(-1, modLayerConstants.colBlock13)

			dpP1.X = CfNeckPt.X + 0.25
			dpP1.Y = CfNeckPt.Y
			Call modFunctionCalls.LocatePtArc(CfNeckPt, dpP1, RNeckPt, (dBandWidth / 2) + 0.25, dpP1)
			Call modFunctionCalls.AddArcBP(P0RT, dpP1, RNeckPt)

			Call modDrawShoulderlines.DrawFrontShoulderLine(RNeckPt, RShoulderPt, RShoulderRight, RShoulderLeft)

			Call modArmholeCalculations.DrawFrontArmhole(RNeckPt, RShoulderPt, FChest, RFArmDepth, RUarmMid, RArmscyeTop, RArmscyeBottom, RLArmMid)

			Call modFunctionCalls.AddLineBP(RFArmDepth, P1RT)

			dpP1.X = P0RT.X
			dpP1.Y = P1RT.Y
			Call modFunctionCalls.AddLineBP(P0RT, dpP1)

			dpP1.X = P0RT.X
			dpP1.Y = P1RT.Y
			Call modFunctionCalls.AddLineBP(P1RT, dpP1)

			dpP0.X = P0RT.X + 2
			dpP0.Y = CfNeckPt.Y - 2
			gsPieceName = "Section 3"
			Call modText.DrawText((dpP0), 212)

			'   LEFT SLASH AND SPREAD
			gActiveCAD.SetLayer(-1, 202)
			gActiveCAD.SetColor(-1, modLayerConstants.colBlock3)

			' Section 4 is the chest band across the full front, bounded by the P1 line and the
			' lowered SideTop line.
			Call modFunctionCalls.AddLineBP(P1LT, P1RT)
			Call modFunctionCalls.AddLineBP(SideTop, RSideTop)
			Call modFunctionCalls.AddLineBP(P1LT, SideTop)
			' The side seam length gains only the left chest band edge between P1LT and SideTop.
			gdFSideseamLength = gdFSideseamLength + modCalc.LINELENGTH(SideTop, P1LT)
			Call modFunctionCalls.AddLineBP(P1RT, RSideTop)

			' The grainline runs along centre front, inset 0.125 inside the band's top and bottom
			' edges.
			dpP0.X = CfNeckPt.X
			dpP0.Y = P1LT.Y - 0.125
			dpP1.X = dpP0.X
			dpP1.Y = SideTop.Y + 0.125
			Call modMarkings.DrawGrainline(dpP0, dpP1)

			dpP0.X = CfNeckPt.X - 4
			dpP0.Y = P1LT.Y - 0.5
			gsPieceName = "Section 4"
			Call modText.DrawText((dpP0), 202)

			'   RIGHT SLASH AND SPREAD
			gActiveCAD.SetLayer(-1, 203)
			gActiveCAD.SetColor(-1, modLayerConstants.colBlock4)

			Call modFunctionCalls.AddLineBP(SideBottom, FUDartPoint)
			Call modFunctionCalls.AddLineBP(FUDartPoint, P3LT)
			' When WaistFit is 2, the side is drawn straight from SideBottom to the hip with no
			' waist point. Either branch adds the SideBottom-to-FSideWaist span to the side seam
			' length.
			Select Case modStructures.udtStyle.WaistFit
				Case 2
					Call modFunctionCalls.AddLineBP(SideBottom, FSideHip)
					gdFSideseamLength = gdFSideseamLength + modCalc.LINELENGTH(SideBottom, FSideWaist)
				Case Else
					Call modFunctionCalls.AddLineBP(SideBottom, FSideWaist)
					gdFSideseamLength = gdFSideseamLength + modCalc.LINELENGTH(SideBottom, FSideWaist)
					Call modFunctionCalls.AddLineBP(FSideWaist, FSideHip)
			End Select
			Call modFunctionCalls.AddLineBP(P3LT, P3LB)
			Call modFunctionCalls.AddLineBP(FSideHip, P3LB)
			dpP0.X = SideBottom.X + 4
			dpP0.Y = SideBottom.Y - 2
			gsPieceName = "Section 5"
			Call modText.DrawText((dpP0), 203)

			'   RIGHT SLASH AND SPREAD
			gActiveCAD.SetLayer(-1, 204)
			gActiveCAD.SetColor(-1, modLayerConstants.colBlock5)
			' Section 6 is the P3 column, bounded by the levelled dart point and the hip line.
			Call modFunctionCalls.AddLineBP(P3LT, RFUDartPoint)
			Call modFunctionCalls.AddLineBP(P3LT, P3LB)
			Call modFunctionCalls.AddLineBP(RFUDartPoint, P3RB)
			Call modFunctionCalls.AddLineBP(P3LB, P3RB)

			dpP0.X = P3LT.X + 0.125
			dpP0.Y = P3LT.Y - 2
			gsPieceName = "Section 6"
			Call modText.DrawText((dpP0), 204)

			'   RIGHT SIDE
			gActiveCAD.SetLayer(-1, 205)
			gActiveCAD.SetColor(-1, modLayerConstants.colBlock6)
			' This mirrors section 5 on the right side. Both WaistFit branches then reach
			' DrawFinLine, which closes the piece against the P3 column.
			Call modFunctionCalls.AddLineBP(RSideBottom, RFUDartPoint)
			Select Case modStructures.udtStyle.WaistFit
				Case 2
					Call modFunctionCalls.AddLineBP((RSideBottom), RFSideHip)
					GoTo DrawFinLine
				Case Else
					Call modFunctionCalls.AddLineBP(RSideBottom, RFSideWaist)
					Call modFunctionCalls.AddLineBP(RFSideWaist, RFSideHip)
			End Select

DrawFinLine:
			Call modFunctionCalls.AddLineBP(RFUDartPoint, P3RB)
			Call modFunctionCalls.AddLineBP(RFSideHip, P3RB)

			dpP0.X = RFUDartPoint.X + 2
			dpP0.Y = RSideBottom.Y - 2
			gsPieceName = "Section 7"
			Call modText.DrawText((dpP0), 205)

			'   BODY FRONT SIDE SKIRT
			gActiveCAD.SetLayer(-1, 206)
			gActiveCAD.SetColor(-1, modLayerConstants.colBlock7)
			' Section 8 is the hip band, from the hip line down to P2 at one band width below it.
			Call modFunctionCalls.AddLineBP(FSideHip, RFSideHip)
			Call modFunctionCalls.AddLineBP(FSideHip, P2LB)
			Call modFunctionCalls.AddLineBP(RFSideHip, P2RB)
			Call modFunctionCalls.AddLineBP(P2LB, P2RB)

			dpP0.X = CfNeckPt.X
			dpP0.Y = FSideHip.Y - 0.125
			dpP1.X = dpP0.X
			dpP1.Y = P2LB.Y + 0.125
			Call modMarkings.DrawGrainline(dpP0, dpP1)

			dpP0.X = CfNeckPt.X - 4
			dpP0.Y = FSideHip.Y - 0.5
			gsPieceName = "Section 8"
			Call modText.DrawText((dpP0), 206)

			'   DRAW BODY FRONT SIDE FINS
			gActiveCAD.SetLayer(-1, 207)
			gActiveCAD.SetColor(-1, modLayerConstants.colBlock8)
			' Section 9 is the left skirt panel between the hip band and the hem band, bounded on
			' the right by the P4 column.
			Call modFunctionCalls.AddLineBP(P2LB, P4LT)
			Call modFunctionCalls.AddLineBP(P2LB, P5LT)
			Call modFunctionCalls.AddLineBP(P4LT, P4LB)
			Call modFunctionCalls.AddLineBP(P4LB, P5LT)

			dpP0.X = P2LB.X + 4
			dpP0.Y = P2LB.Y - 2
			gsPieceName = "Section 9"
			Call modText.DrawText((dpP0), 207)

			'   RIGHT FRONT SIDE SKIRT
			gActiveCAD.SetLayer(-1, 208)
			gActiveCAD.SetColor(-1, modLayerConstants.colBlock9)

			Call modFunctionCalls.AddLineBP(P4LT, P4RT)
			Call modFunctionCalls.AddLineBP(P4LT, P4LB)
			Call modFunctionCalls.AddLineBP(P4RT, P4RB)
			Call modFunctionCalls.AddLineBP(P4LB, P4RB)

			dpP0.X = P4LT.X + 0.125
			dpP0.Y = P4LT.Y - 2
			gsPieceName = "Section 10"
			Call modText.DrawText((dpP0), 208)

			'   DRAW SKIRT FIN BANDS
			gActiveCAD.SetLayer(-1, 209)
			gActiveCAD.SetColor(-1, modLayerConstants.colBlock10)

			' Section 11 mirrors section 9 on the right side of the P4 column.
			Call modFunctionCalls.AddLineBP(P2RB, P4RT)
			Call modFunctionCalls.AddLineBP(P4RT, P4RB)
			Call modFunctionCalls.AddLineBP(P2RB, P5RT)
			Call modFunctionCalls.AddLineBP(P4RB, P5RT)

			dpP0.X = P4RT.X + 2
			dpP0.Y = P4RT.Y - 2
			gsPieceName = "Section 11"
			Call modText.DrawText((dpP0), 209)

			'   DRAW FRONT SIDE SKIRT HEM BAND
			gActiveCAD.SetLayer(-1, 210)
			gActiveCAD.SetColor(-1, modLayerConstants.colBlock11)

			' Section 12 is the hem band between P5 (4.5 above the hem) and P6 (3.0 above the
			' hem).
			Call modFunctionCalls.AddLineBP(P5LT, P5RT)
			Call modFunctionCalls.AddLineBP(P5LT, P6LT)
			Call modFunctionCalls.AddLineBP(P5RT, P6RT)
			Call modFunctionCalls.AddLineBP(P6LT, P6RT)

			dpP0.X = CfNeckPt.X
			dpP0.Y = P5LT.Y - 0.125
			dpP1.X = dpP0.X
			dpP1.Y = P6LT.Y + 0.125
			Call modMarkings.DrawGrainline(dpP0, dpP1)

			dpP0.X = CfNeckPt.X - 4
			dpP0.Y = P5LT.Y - 0.5
			gsPieceName = "Section 12"
			Call modText.DrawText((dpP0), 210)

			'   DRAW HEMS
			gActiveCAD.SetLayer(-1, 211)
			gActiveCAD.SetColor(-1, modLayerConstants.colBlock12)
			' Section 13 runs from P6 to the hem. The hem allowance is added only when SeamAll is
			' positive.
			Call modFunctionCalls.AddLineBP(P6LT, P6RT)
			Call modFunctionCalls.AddLineBP(P6LT, FSideHem)
			Call modFunctionCalls.AddLineBP(P6RT, RFSideHem)
			Call modMarkings.DrawHemline(FSideHem, RFSideHem)
			If modStructures.udtSetting.SeamAll > 0 Then Call modDrawHemAllowances.DrawStraightFrontHemAllowance(True, RFSideHem, FSideHem)

			dpP0.X = CfNeckPt.X
			dpP0.Y = P6LT.Y - 0.125
			dpP1.X = dpP0.X
			dpP1.Y = FSideHem.Y + 0.125
			Call modMarkings.DrawGrainline(dpP0, dpP1)

			dpP0.X = CfNeckPt.X - 4
			dpP0.Y = P6LT.Y - 1
			gsPieceName = "Section 13"
			Call modText.DrawText((dpP0), 211)

			' The layer and colour pairs here must match those used when each section was drawn,
			' or the allowances land on the wrong piece.
			If modStructures.udtSetting.SeamAll > 0 Then Call modMarkings.AddSeams(200, modLayerConstants.colBlock1, True)
			If modStructures.udtSetting.SeamAll > 0 Then Call modMarkings.AddSeams(201, modLayerConstants.colBlock2, True)
			If modStructures.udtSetting.SeamAll > 0 Then Call modMarkings.AddSeams(202, modLayerConstants.colBlock3, True)
			If modStructures.udtSetting.SeamAll > 0 Then Call modMarkings.AddSeams(203, modLayerConstants.colBlock4, True)
			If modStructures.udtSetting.SeamAll > 0 Then Call modMarkings.AddSeams(204, modLayerConstants.colBlock5, True)
			If modStructures.udtSetting.SeamAll > 0 Then Call modMarkings.AddSeams(205, modLayerConstants.colBlock6, True)
			If modStructures.udtSetting.SeamAll > 0 Then Call modMarkings.AddSeams(206, modLayerConstants.colBlock7, True)
			If modStructures.udtSetting.SeamAll > 0 Then Call modMarkings.AddSeams(207, modLayerConstants.colBlock8, True)
			If modStructures.udtSetting.SeamAll > 0 Then Call modMarkings.AddSeams(208, modLayerConstants.colBlock9, True)
			If modStructures.udtSetting.SeamAll > 0 Then Call modMarkings.AddSeams(209, modLayerConstants.colBlock10, True)
			If modStructures.udtSetting.SeamAll > 0 Then Call modMarkings.AddSeams(210, modLayerConstants.colBlock11, True)
			If modStructures.udtSetting.SeamAll > 0 Then Call modMarkings.AddSeams(211, modLayerConstants.colBlock12, True)
			If modStructures.udtSetting.SeamAll > 0 Then Call modMarkings.AddSeams(212, modLayerConstants.colBlock13, True)

			' The offsets lay the sections out in a grid: x of -3, 0 or 3 for left, centre or
			' right pieces, and y rows from 6 down to -12 from neck to hem. Layer 204 (section 6)
			' gets no offset and stays where it was drawn.
			dpP0.X = -3
			dpP0.Y = 6
			Call modMarkings.SeparatePieces(200, dpP0)

			dpP0.X = 0
			Call modMarkings.SeparatePieces(201, dpP0)

			dpP0.X = 3
			Call modMarkings.SeparatePieces(212, dpP0)

			dpP0.X = 0
			dpP0.Y = 3
			Call modMarkings.SeparatePieces(202, dpP0)

			dpP0.X = -3
			dpP0.Y = 0
			Call modMarkings.SeparatePieces(203, dpP0)

			dpP0.X = 3
			Call modMarkings.SeparatePieces(205, dpP0)

			dpP0.X = 0
			dpP0.Y = -3
			Call modMarkings.SeparatePieces(206, dpP0)

			dpP0.X = -3
			dpP0.Y = -6
			Call modMarkings.SeparatePieces(207, dpP0)

			dpP0.X = 0
			Call modMarkings.SeparatePieces(208, dpP0)

			dpP0.X = 3
			Call modMarkings.SeparatePieces(209, dpP0)

			dpP0.X = 0
			dpP0.Y = -9
			Call modMarkings.SeparatePieces(210, dpP0)

			dpP0.X = 0
			dpP0.Y = -12
			Call modMarkings.SeparatePieces(211, dpP0)

		Catch ex As Exception
			' The failing method's name is reported, and the remaining drawing steps are skipped.
			Call modErrorCodes.GeneralError(System.Reflection.MethodBase.GetCurrentMethod.Name, ex)
		End Try
	End Sub

	''' <summary>
	''' Draws three back sections on layers 104, 107 and 105: the side body, a centre-back strip of
	''' half a band width, and a hem band. It has no error handler, so exceptions reach the caller.
	''' </summary>
	Friend Sub Mondrian1StraightBack()

		'**************************************************************************************************************************************************
		'   THIS SUB DRAWS A PLAIN, ONE-SEAM, FLARED BLOCK AND CUT WITH FACING FOR A THE MONDRIAN DRESS
		'**************************************************************************************************************************************************

		'   DRAW STRAIGHT BACK RIGHT SIDE

		modLIBGlobals.giBBodySide = 0

		'   GET SKIRT FIN LENGTH
		Call modCalcSkirtLengths.GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength)

		'   GET STRAIGHT BLOCK BACK POINTS
		Call modDartCalculations.GetChest(FChest, BChest)
		' BSideWaist is derived from the chest, waist and hip values fetched here, so these calls
		' must come before GetBackSideWaist.
		Call modDartCalculations.GetWaist(FWaist, BWaist)
		Call modDartCalculations.GetHip(FHip, BHip)
		Call modDartCalculations.GetBackSideWaist(BChest, BWaist, BHip, BSideWaist)

		Call modNecklineCalculations.GetCbNeckPoint(CbNeckPt)
		dBandWidth = 1.5
		Depth = ((modStructures.udtMeas.Cf / 3) * 2)

		'   CALC ARMHOLE AND SHOULDER DART
		Call CalculateBackLeftSidePoints()

		' The back arm depth is derived from gdFSideseamLength, which Mondrian1FlaredFront
		' accumulates.
		Call modDartCalculations.CalcBackArmDepth(gdFSideseamLength, BSideWaist, BArmDepth)

		' The back neck and shoulder points come from the global gdpBNeckPt and gdpBShldPt and are
		' copied into the shared working points.
		BNeckPt.X = gdpBNeckPt.X
		BNeckPt.Y = gdpBNeckPt.Y
		ShoulderPt.X = gdpBShldPt.X
		ShoulderPt.Y = gdpBShldPt.Y

		' P0RT is half a band width (0.75) around the back neck from centre back. P0 is located at
		' 1.0 and is used as the middle point of the arc ending at BNeckPt.
		dpP0.X = CbNeckPt.X + 0.5
		dpP0.Y = CbNeckPt.Y
		Call modFunctionCalls.LocatePtArc(CbNeckPt, dpP0, BNeckPt, dBandWidth / 2, P0RT)

		Call modFunctionCalls.LocatePtArc(CbNeckPt, dpP0, BNeckPt, (dBandWidth / 2) + 0.25, P0)

		' P1RB is directly below P0RT, and its height is two band widths (3.0) above the side hem.
		P1RB.X = P0RT.X
		P1RB.Y = BSideHem.Y + (dBandWidth * 2)

		Call modCalc.Locate(BSideHem, BSideHip, dBandWidth * 2, P2RB)

		' P2LB uses BackFinLength plus 3.0 directly as a y coordinate on the centre-back line.
		P2LB.X = CbNeckPt.X
		P2LB.Y = BackFinLength + (dBandWidth * 2)

		'   RIGHT SIDE BODY
		gActiveCAD.SetLayer(-1, 104)
		gActiveCAD.SetColor(-1, modLayerConstants.colUBack)
		Call modFunctionCalls.AddArcBP(P0RT, P0, BNeckPt)
		Call modDrawShoulderlines.DrawBackShoulderLine(BNeckPt, ShoulderPt)
		Call modArmholeCalculations.CalcBackArmhole(ShoulderPt, BArmDepth, UarmMid, ArmscyeTop, LArmMid, ArmscyeBottom)
		Call modArmholeCalculations.DrawBackArmhole(BNeckPt, ShoulderPt, BArmDepth, UarmMid, ArmscyeTop, LArmMid)
		Call modSheathSideseams.DrawSheathBackSideseam(BArmDepth, BSideWaist)
		Call modFunctionCalls.AddLineBP(P0RT, P1RB)

		' When WaistFit is 2, the side drops straight from waist to P2RB. Otherwise it curves
		' through BMidHip to the hip and then runs straight.
		Select Case modStructures.udtStyle.WaistFit
			Case 2
				Call modFunctionCalls.AddLineBP(BSideWaist, P2RB)
			Case Else
				Call modFunctionCalls.AddArcBP(BSideWaist, BMidHip, BSideHip)
				Call modFunctionCalls.AddLineBP(BSideHip, P2RB)
		End Select

		Call modFunctionCalls.AddLineBP(P1RB, P2RB)

		'   CENTER BACK
		gActiveCAD.SetLayer(-1, 107)
		gActiveCAD.SetColor(-1, modLayerConstants.colUCBack)
		dpP0.X = CbNeckPt.X + 0.5
		dpP0.Y = CbNeckPt.Y
		' The centre-back strip follows the neck curve from CbNeckPt to P0RT and runs down to the
		' P1RB/P2LB line.
		Call modFunctionCalls.AddArcBP(CbNeckPt, dpP0, P0RT)
		Call modFunctionCalls.AddLineBP(CbNeckPt, P2LB)
		Call modFunctionCalls.AddLineBP(P0RT, P1RB)
		Call modFunctionCalls.AddLineBP(P2LB, P1RB)

		gActiveCAD.SetLayer(-1, 105)
		gActiveCAD.SetColor(-1, modLayerConstants.colUSBack)

		' The hem band spans from the P2 line down to the hem.
		Call modFunctionCalls.AddLineBP(P2LB, P2RB)
		Call modFunctionCalls.AddLineBP(P2LB, CbHem)
		Call modFunctionCalls.AddLineBP(P2RB, BSideHem)

		Call modMarkings.DrawHemline(CbHem, BSideHem)
		If modStructures.udtSetting.SeamAll > 0 Then Call modDrawHemAllowances.DrawStraightBackHemAllowance(True, BSideHem, CbHem)

		' Seam allowances reuse each layer's drawing colour and are added only when SeamAll is
		' positive.
		If modStructures.udtSetting.SeamAll > 0 Then Call modMarkings.AddSeams(104, modLayerConstants.colUBack, True)
		If modStructures.udtSetting.SeamAll > 0 Then Call modMarkings.AddSeams(107, modLayerConstants.colUCBack, True)
		If modStructures.udtSetting.SeamAll > 0 Then Call modMarkings.AddSeams(105, modLayerConstants.colUSBack, True)

		' The label is placed a fixed 3 inside the body width, measured from the left.
		dpP0.X = -(modLIBGlobals.gdBodyWidth - 3)
		dpP0.Y = BArmDepth.Y
		gsPieceName = "Back Section 1"
		Call modText.DrawText((dpP0), 104)

		dpP0.X = CbNeckPt.X + 0.125
		dpP0.Y = BArmDepth.Y
		gsPieceName = "Back Section 2"
		Call modText.DrawText((dpP0), 107)

		dpP0.X = CbHem.X + 2
		dpP0.Y = P2LB.Y - 0.5
		gsPieceName = "Back Section 3"
		Call modText.DrawText((dpP0), 105)

		' The side body and hem band shift left by 10, with the hem band also moved down by 3. The
		' centre strip shifts left by 13.
		dpP0.X = -10
		dpP0.Y = 0
		Call modMarkings.SeparatePieces(104, dpP0)

		dpP0.X = -13
		dpP0.Y = 0
		Call modMarkings.SeparatePieces(107, dpP0)

		dpP0.X = -10
		dpP0.Y = -3
		Call modMarkings.SeparatePieces(105, dpP0)
	End Sub
End Module
