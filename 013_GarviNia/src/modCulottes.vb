Option Strict Off
Option Explicit On

Module modCulottes
	' 
	' Culottes.bas - this is the subroutines for drawing Culotte garments (shorts cut
	' with a full circular hemline). Culottes can have Straight, Darted or Elastic
	' waists.
	' 
	' Creation date: 95.11.12
	' Updated: 99.01.16
	' 
	' Public functions included in this module:
	' 
	' DartedCulottes - master subroutine for drawing darted culottes.
	' 
	' BoxPleatCulotte - master subroutine for drawing Culottes with Straight
	' or Plain waists with only one dart, at side.

	Private bReturnVal As Boolean

	''' <summary>
	''' These fields are module-wide and shared by every routine below; a field a routine reads
	''' before it assigns it holds whatever the previous routine left there.
	''' </summary>
	Private InseamDiff As Double

	' Dart style culottes
	Private FMidHip, BMidHip, FSideHip, BSideHip, BSideWaist, CfWaistPt As modStructures.Point2d
	Private Ss, Inseam, FCrotchPt, BCrotchPt As modStructures.Point2d
	Private dpP0, dpP1, dpP2, CenterHem, FSideHem, BSideHem As modStructures.Point2d
	Private FWaist, BWaist, SDart, Crotch, FGrain, BGrain As Double
	Private FHem, BHem, FDart, BDart, FCrotchExt, BCrotchExt As Double
	Private CbWaistPt, FSideWaist, SsAtKnee, InseamAtKnee, FMidCrotch, BMidCrotch As modStructures.Point2d
	Private dAngle, LegLength As Double
	Private RDart1, RDart2, RDart3, LDart1, LDart2, LDart3 As modStructures.Point2d
	Private DartPt1, DartPt2, DartPt3, MidDart1 As modStructures.Point2d
	' Culottes
	Friend Sub DartedCulottes()
		Try
			gActiveCAD.SetLayer(-1, 108) 'Set LayerList to Notch
			gActiveCAD.SetColor(-1, colLFront)

			GetCulottePantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCrotchPt, BCrotchPt, FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt, FDart, BDart, SDart)
			CalcOneFrontPantDartPoint(RDart1, LDart1, DartPt1)

			Crotch = gdCrotchDepth + udtSetting.CrotchEase
			CenterHem.X = FCrotchPt.X
			CenterHem.Y = 0

			' FMidHip.X is measured from X = 0, where the CF line is drawn, not from CfWaistPt.X.
			FMidHip.X = udtSetting.FCrotchWidth
			FMidHip.Y = CfWaistPt.Y - (Crotch / 2) + udtSetting.FCrotchHeight

			gdFWaistLength = FWaist
			dpP0.X = 0
			dpP0.Y = CfWaistPt.Y
			dpP1.X = 0
			dpP1.Y = 0
			' The reference line runs straight down the CF from waist height to the Y = 0
			' baseline, and PantFlare is turned into dAngle against it.
			dAngle = INCHtoRAD(dpP0, dpP1, udtSetting.PantFlare)

			' CenterHem.Y must already be 0 here so the measured length starts from the baseline.
			InseamDiff = LINELENGTH(CenterHem, FCrotchPt)
			' The distance passed is the current hem-to-crotch length less the finished length.
			' With the crotch 20 above the Y = 0 baseline and a finished length of 12, it is 8. A
			' finished length longer than the measured line makes it negative.
			Locate(CenterHem, FCrotchPt, InseamDiff - udtSetting.PantsFinLength, CenterHem)

			dpP0.X = 0
			dpP0.Y = CfWaistPt.Y
			AddLineBP(dpP0, RDart1)

			' Draw the dart markings
			DrawDartLeg(RDart1, DartPt1)
			DrawDartLeg(LDart1, DartPt1)
			LegLength = LINELENGTH(FSideWaist, DartPt1)
			LinePt(DartPt1, FSideWaist, LegLength, -dAngle, FSideWaist)
			AddLineBP(LDart1, FSideWaist)
			dpP0.X = FSideWaist.X
			dpP0.Y = CenterHem.Y
			LegLength = LINELENGTH(FSideWaist, dpP0)
			' dpP0 lies straight below the side waist on the hem baseline. Turning it by the same
			' angle gives the flared side hem.
			LinePt(FSideWaist, dpP0, LegLength, -dAngle, FSideHem)
			AddLineBP(FSideWaist, FSideHip)
			AddLineBP(FSideHip, FSideHem)
			gdFSideseamLength = LINELENGTH(FSideHip, FSideHem) + LINELENGTH(FSideWaist, FSideHip)
			' Set marking for CEF and FEF if necessary
			FilledRectangleMarking(FSideHip)
			'Draw a grainline halfway between the CF and side hips
			dpP0.X = FSideHip.X / 2
			dpP0.Y = CfWaistPt.Y - 2
			dpP1.X = FSideHip.X / 2
			dpP1.Y = CenterHem.Y + 2
			DrawGrainline(dpP0, dpP1)
			dpP1.X = FMidHip.X
			dpP1.Y = FMidHip.Y - 0.25
			' The crotch curve bows through a point 0.25 below FMidHip.
			AddArcBP(FMidHip, dpP1, FCrotchPt)
			LegLength = LENGTHOFARC(FMidHip, dpP1, FCrotchPt)
			Select Case udtStyle.LClosure
				Case LSS.ZipflyClosure
					DrawMarkings(CfWaistPt, FMidHip)
				Case Else
					AddLineBP(CfWaistPt, FMidHip)
			End Select

			' The crotch length is the straight CF-to-FMidHip segment plus the arc below it.
			gdFCrotchLength = LINELENGTH(CfWaistPt, FMidHip) + LegLength
			AddLineBP(CenterHem, FCrotchPt)
			' The front hem curve passes through a point 1 left of CenterHem. The back uses a
			' point 0.25 to the right.
			dpP1.X = CenterHem.X - 1
			dpP1.Y = CenterHem.Y
			DrawHemlineCurve(FSideHem, dpP1, CenterHem)
			gdFHemline = LENGTHOFARC(CenterHem, dpP1, FSideHem)

			' add the first dart directly to the pattern
			MidDart1 = LocateMid1(RDart1, LDart1)
			TrueFirstFrontDart(RDart1, LDart1, MidDart1, DartPt1)

			' The knee line is drawn only when the leg below the crotch reaches past the knee.
			' KneeDepth 22 and crotch depth 10 put the knee 12 below the crotch, so a finished
			' length of 14 draws it and 12 does not.
			If udtSetting.PantsFinLength > udtSetting.KneeDepth - gdCrotchDepth Then 'add knee all, if necessary
				' Both ends share one Y, so the recorded width is FHem + 2 * KneeCir, centred on
				' FSideHip.X + FGrain. FHem 10 and KneeCir 1 give 12.
				dpP0.X = FSideHip.X + FGrain - (FHem / 2) - udtSetting.KneeCir
				dpP0.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
				dpP1.X = FSideHip.X + FGrain + (FHem / 2) + udtSetting.KneeCir
				dpP1.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
				DrawKneeline(dpP1, dpP0)
				gdFKneeWidth = LINELENGTH(dpP0, dpP1)
			End If

			If udtStyle.LClosure = LSS.ButtonClosure Then FrontSideButtonClosure(CfWaistPt, FSideWaist, FSideHip)

			' With SeamAll zero or negative, neither the flared hem allowance nor seams are added.
			If udtSetting.SeamAll > 0 Then DrawFlaredFrontHemline(FSideHip, FSideHem, CenterHem)
			If udtStyle.LClosure = LSS.ZipflyClosure Then CutOnFlyFront(CfWaistPt, FMidHip)
			If udtSetting.SeamAll > 0 Then
				AddSeams(108, colLFront, True)
			End If
			dpP0.X = -4
			dpP0.Y = CfWaistPt.Y - 4
			gsPieceName = "Front"
			DrawStyleText(dpP0, 108)
		Catch ex As Exception
			' Reflection supplies this routine's own name for the error report.
			Dim st As String = System.Reflection.MethodInfo.GetCurrentMethod().Name
			GeneralError(st, ex)
		End Try
	End Sub



	' file: PantSkirts.bas
	' This module contains all the common routines used to draw slacks,
	' culottes, and skirts. This also includes all darting both for pants
	' and skirts.

	' Code Completed : 97.12.23
	' Update Started : 97.11.13

	' Subroutine: DartedCulottesBack
	Friend Sub DartedCulottesBack()
		' Unlike the front routines, this one has no Try block, so any exception reaches the
		' caller.
		gActiveCAD.SetLayer(-1, 112) 'Set LayerList to Notch
		gActiveCAD.SetColor(-1, colLBack)

		GetCulottePantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCrotchPt, BCrotchPt, FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt, FDart, BDart, SDart)
		CalcOneBackPantDartPoint(RDart1, LDart1, DartPt1)

		' Culottes

		Crotch = gdCrotchDepth + udtSetting.CrotchEase

		' The back crotch point is measured from CbWaistPt.X, unlike the front.
		BMidHip.X = CbWaistPt.X + udtSetting.BCrotchWidth
		BMidHip.Y = (CbWaistPt.Y) - (Crotch / 2) + udtSetting.BCrotchHeight


		'****************************
		'draw the waistline
		gdBWaistLength = BWaist
		dpP0.X = 0
		dpP0.Y = CfWaistPt.Y
		dpP1.X = 0
		dpP1.Y = 0
		dAngle = INCHtoRAD(dpP0, dpP1, udtSetting.PantFlare)

		' The back hem centre starts BCrotchExt in from the CB on the Y = 0 baseline before its
		' length is set.
		CenterHem.X = CbWaistPt.X - BCrotchExt
		CenterHem.Y = 0

		InseamDiff = LINELENGTH(CenterHem, BCrotchPt)
		Locate(CenterHem, BCrotchPt, InseamDiff - udtSetting.PantsFinLength, CenterHem)

		AddLineBP(CbWaistPt, LDart1)

		' Draw the dart markings
		DrawDartLeg(LDart1, DartPt1)
		DrawDartLeg(RDart1, DartPt1)
		LegLength = LINELENGTH(BSideWaist, DartPt1)
		LinePt(DartPt1, BSideWaist, LegLength, dAngle, BSideWaist)

		' draw the side waistline
		dpP0.X = BSideWaist.X
		dpP0.Y = CenterHem.Y
		LegLength = LINELENGTH(BSideWaist, dpP0)
		LinePt(BSideWaist, dpP0, LegLength, dAngle, BSideHem)
		' Moves the back side waist along the side seam so the seam, measured from the hem, is
		' gdFSideseamLength, the length the front routine stored. Draw the front first, or the
		' back matches a stale length.
		Locate(BSideHem, BSideWaist, gdFSideseamLength, BSideWaist)
		AddLineBP(BSideWaist, BSideHip)
		AddLineBP(BSideHip, BSideHem)
		' Draw all of the Waist information
		AddLineBP(RDart1, BSideWaist)
		RectangleMarking(BSideHip)

		' Draw the hemline
		AddLineBP(CenterHem, BCrotchPt)
		dpP1.X = CenterHem.X + 0.25
		dpP1.Y = CenterHem.Y
		DrawHemlineCurve(CenterHem, dpP1, BSideHem)
		gdBHemline = LENGTHOFARC(CenterHem, dpP1, BSideHem)

		' Draw the crotch curve
		AddLineBP(BMidHip, CbWaistPt)
		LegLength = LINELENGTH(BMidHip, CbWaistPt)
		dpP1.X = BMidHip.X
		dpP1.Y = BMidHip.Y - 0.25
		AddArcBP(BCrotchPt, dpP1, BMidHip)
		gdBCrotchLength = LENGTHOFARC(BCrotchPt, dpP1, BMidHip) + LegLength

		' Draw the grainline
		dpP0.X = CbWaistPt.X + 2
		dpP0.Y = CenterHem.Y + 2
		dpP1.X = CbWaistPt.X + 2
		dpP1.Y = CbWaistPt.Y - 2
		DrawGrainline(dpP0, dpP1)

		' add the first dart directly to the pattern
		MidDart1 = LocateMid1(LDart1, RDart1)
		TrueFirstBackDart(RDart1, LDart1, MidDart1, DartPt1)

		If udtSetting.PantsFinLength > udtSetting.KneeDepth - gdCrotchDepth Then   'add knee all, if necessary
			' Same width rule as the front, centred on BSideHip.X - BGrain.
			dpP0.X = BSideHip.X - BGrain - (BHem / 2) - udtSetting.KneeCir
			dpP0.Y = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
			dpP1.X = BSideHip.X - BGrain + (BHem / 2) + udtSetting.KneeCir
			dpP1.Y = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
			DrawBackKneeline(dpP0, dpP1)
			gdBKneeWidth = LINELENGTH(dpP0, dpP1)
		End If

		If udtSetting.SeamAll > 0 Then
			DrawFlaredBackHemline(BSideHip, BSideHem, CenterHem)
			AddSeams(112, colLBack, True)
		End If
		dpP0.X = CbWaistPt.X + 2
		dpP0.Y = CbWaistPt.Y - 4
		gsPieceName = "Back"
		DrawText(dpP0, 112)
		dpP0.X = -(4.5 * udtSetting.PantFlare)
		dpP0.Y = 0
		' The piece is shifted by an offset that grows with flare. PantFlare 2 gives -9.
		SeparatePieces(112, dpP0)
	End Sub


	Friend Sub BoxPleatCulotteFront()
		Try
			gActiveCAD.SetLayer(-1, 108) 'Set LayerList to Notch
			gActiveCAD.SetColor(-1, colLFront)

			GetCulottePantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCrotchPt, BCrotchPt, FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt, FDart, BDart, SDart)
			CalcOneFrontPantDartPoint(RDart1, LDart1, DartPt1)

			'****************************
			'****************************


			'results of testing: 03-11-84

			'1) there are no darts on the waistline of a straight or plain waist
			'2) the crotch curve must be symetrical for straight pants, meaning that
			'       FMidHip.X = FSideHip.X / 2 and BMidHip.X = FMidHip.X
			'3) the back crotch is in 2.5 from the Cb for back pants, otherwise known
			'        as Ext.
			'4) the front crotch is in 1.5 or 2.5 - test it when you figure out
			'       the stitch width
			'5) the pants are essentially one shape with darts and even the darts
			'       can be worked into this shape.
			'       This is shown with plain waist, in tuck waist the darts are away
			'       from the Cf so they can open.
			'6) the waist is seamed in 1 1/2, or is this for pants?
			'7) the Ref on the culottes remains all the way down to the hemline

			'****************************
			'****************************
			'draw the front
			'****************************
			'****************************
			' BoxPleat Culottes

			Crotch = gdCrotchDepth + udtSetting.CrotchEase

			FMidHip.X = CfWaistPt.X + 5 + udtSetting.FCrotchWidth
			FMidHip.Y = CfWaistPt.Y - (Crotch / 2) + udtSetting.FCrotchHeight

			FCrotchPt.X = FCrotchPt.X + 5
			CenterHem.X = FCrotchPt.X
			CenterHem.Y = 0

			gdFWaistLength = FWaist
			dpP0.X = 0
			dpP0.Y = CfWaistPt.Y
			dpP1.X = 0
			dpP1.Y = 0
			dAngle = INCHtoRAD(dpP0, dpP1, udtSetting.PantFlare)
			CenterHem.X = FCrotchPt.X
			CenterHem.Y = 0

			InseamDiff = LINELENGTH(CenterHem, FCrotchPt)
			Locate(CenterHem, FCrotchPt, InseamDiff - udtSetting.PantsFinLength, CenterHem)

			' draw the first dart
			dpP0.X = 5
			dpP0.Y = CfWaistPt.Y
			AddLineBP(dpP0, RDart1)

			' Draw the dart markings
			DrawDartLeg(RDart1, DartPt1)
			DrawDartLeg(LDart1, DartPt1)
			LegLength = LINELENGTH(FSideWaist, DartPt1)
			LinePt(DartPt1, FSideWaist, LegLength, -dAngle, FSideWaist)
			AddLineBP(LDart1, FSideWaist)
			dpP0.X = FSideWaist.X
			dpP0.Y = CenterHem.Y
			LegLength = LINELENGTH(FSideWaist, dpP0)
			LinePt(FSideWaist, dpP0, LegLength, -dAngle, FSideHem)
			AddLineBP(FSideWaist, FSideHip)
			AddLineBP(FSideHip, FSideHem)
			gdFSideseamLength = LINELENGTH(FSideHip, FSideHem) + LINELENGTH(FSideWaist, FSideHip)
			' Set marking for CEF and FEF if necessary
			FilledRectangleMarking(FSideHip)

			' Draw the hemline
			AddLineBP(CenterHem, FCrotchPt)
			dpP1.X = CenterHem.X - 1
			dpP1.Y = CenterHem.Y
			DrawHemlineCurve(FSideHem, dpP1, CenterHem)
			gdFHemline = LENGTHOFARC(CenterHem, dpP1, FSideHem)

			' Draw the centerfront markings
			dpP0.X = 0
			dpP0.Y = CfWaistPt.Y
			dpP1.X = 0
			dpP1.Y = CfWaistPt.Y - 4.5
			DrawMarkings(dpP0, dpP1)
			' Last fetches the entity just drawn into gLEHandle0, and its line type changes only
			' when that succeeds. Each SetLineType must directly follow the marking it restyles.
			bReturnVal = gActiveCAD.Last(gLEHandle0)
			If bReturnVal Then SetLineType(18)
			dpP0.X = 0
			dpP0.Y = CfWaistPt.Y - 4.5
			dpP1.X = 0
			dpP1.Y = CenterHem.Y
			DrawMarkings(dpP0, dpP1)
			bReturnVal = gActiveCAD.Last(gLEHandle0)
			If bReturnVal Then SetLineType(26)
			' Pleat fold line at X = 5, from half the crotch depth below the waist down to the
			' hem.
			dpP0.X = 5
			dpP0.Y = CfWaistPt.Y - (Crotch / 2)
			dpP1.X = 5
			dpP1.Y = CenterHem.Y
			DrawMarkings(dpP0, dpP1)
			bReturnVal = gActiveCAD.Last(gLEHandle0)
			If bReturnVal Then SetLineType(9)
			dpP1.X = 0
			dpP1.Y = CfWaistPt.Y - 4.5
			FilledCircleMarking(dpP1)

			' Draw the crotch curve
			dpP1.X = FMidHip.X
			dpP1.Y = FMidHip.Y - 0.25
			AddArcBP(FMidHip, dpP1, FCrotchPt)
			LegLength = LENGTHOFARC(FMidHip, dpP1, FCrotchPt)
			dpP0.X = CfWaistPt.X + 5
			dpP0.Y = CfWaistPt.Y
			dpP1.X = CfWaistPt.X + 5 + udtSetting.FCrotchWidth
			dpP1.Y = CfWaistPt.Y - (Crotch / 2) + udtSetting.FCrotchHeight
			Select Case udtStyle.LClosure
				Case LSS.ZipflyClosure
					DrawMarkings(dpP0, dpP1)
				Case Else
					AddLineBP(dpP0, dpP1)
			End Select
			gdFCrotchLength = LINELENGTH(dpP0, dpP1) + LegLength

			' Draw the grainline
			dpP0.X = FSideHip.X / 2
			dpP0.Y = CfWaistPt.Y - 2
			dpP1.X = FSideHip.X / 2
			dpP1.Y = CenterHem.Y + 2
			DrawGrainline(dpP0, dpP1)

			' add the first dart directly to the pattern
			MidDart1 = LocateMid1(RDart1, LDart1)
			TrueFirstFrontDart(RDart1, LDart1, MidDart1, DartPt1)

			If udtSetting.PantsFinLength > udtSetting.KneeDepth - gdCrotchDepth Then   'add knee all, if necessary
				dpP0.X = FSideHip.X + FGrain - (FHem / 2) - udtSetting.KneeCir
				dpP0.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
				dpP1.X = FSideHip.X + FGrain + (FHem / 2) + udtSetting.KneeCir
				dpP1.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
				DrawKneeline(dpP1, dpP0)
				gdFKneeWidth = LINELENGTH(dpP0, dpP1)
			End If

			dpP0.X = CfWaistPt.X + 5
			dpP0.Y = CfWaistPt.Y
			If udtStyle.LClosure = LSS.ZipflyClosure Then CutOnFlyFront(dpP0, FMidHip)
			If udtSetting.SeamAll > 0 Then
				DrawFlaredFrontHemline(FSideHip, FSideHem, CenterHem)
				AddSeams(108, colLFront, True)
			End If
			dpP0.X = -4
			dpP0.Y = CfWaistPt.Y - 4
			gsPieceName = "Front"
			DrawStyleText(dpP0, 108)
		Catch ex As Exception
			Dim st As String = System.Reflection.MethodInfo.GetCurrentMethod().Name
			GeneralError(st, ex)
		End Try
	End Sub


	Friend Sub BoxPleatCulottesBack()
		gActiveCAD.SetLayer(-1, 112) 'Set LayerList to Notch
		gActiveCAD.SetColor(-1, colLBack)

		GetCulottePantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCrotchPt, BCrotchPt, FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt, FDart, BDart, SDart)
		CalcOneBackPantDartPoint(RDart1, LDart1, DartPt1)

		Crotch = gdCrotchDepth + udtSetting.CrotchEase
		BMidHip.X = CbWaistPt.X - 5 + udtSetting.BCrotchWidth
		BMidHip.Y = CbWaistPt.Y - (Crotch / 2) + udtSetting.BCrotchHeight

		gdBWaistLength = BWaist
		dpP0.X = 0
		dpP0.Y = CfWaistPt.Y
		dpP1.X = 0
		dpP1.Y = 0
		dAngle = INCHtoRAD(dpP0, dpP1, udtSetting.PantFlare)
		CenterHem.X = CbWaistPt.X - BCrotchExt
		CenterHem.Y = 0
		CenterHem.X = CenterHem.X - 5
		BCrotchPt.X = BCrotchPt.X - 5

		InseamDiff = LINELENGTH(CenterHem, BCrotchPt)
		Locate(CenterHem, BCrotchPt, InseamDiff - udtSetting.PantsFinLength, CenterHem)
		' draw the CB marking line
		dpP0.X = CbWaistPt.X
		dpP0.Y = CbWaistPt.Y - 4.5
		DrawMarkings(CbWaistPt, dpP0)
		bReturnVal = gActiveCAD.Last(gLEHandle0)
		If bReturnVal Then SetLineType(18)

		' draw the CB waist marking
		FilledCircleMarking(dpP0)
		' draw the CB waist centerline
		dpP0.X = CbWaistPt.X
		dpP0.Y = CbWaistPt.Y - 4.5
		dpP1.X = CbWaistPt.X
		dpP1.Y = CenterHem.Y
		DrawMarkings(dpP0, dpP1)
		bReturnVal = gActiveCAD.Last(gLEHandle0)
		If bReturnVal Then SetLineType(26)
		dpP0.X = CbWaistPt.X - 5
		dpP0.Y = CbWaistPt.Y - (Crotch / 2)
		dpP1.X = CbWaistPt.X - 5
		dpP1.Y = CenterHem.Y
		DrawMarkings(dpP0, dpP1)
		bReturnVal = gActiveCAD.Last(gLEHandle0)
		If bReturnVal Then SetLineType(9)
		CbWaistPt.X = CbWaistPt.X - 5
		dpP0.X = CbWaistPt.X
		dpP0.Y = CbWaistPt.Y
		AddLineBP(CbWaistPt, LDart1)

		' Draw the dart markings
		DrawDartLeg(LDart1, DartPt1)
		DrawDartLeg(RDart1, DartPt1)
		LegLength = LINELENGTH(BSideWaist, DartPt1)
		LinePt(DartPt1, BSideWaist, LegLength, dAngle, BSideWaist)

		' draw the side waistline
		dpP0.X = BSideWaist.X
		dpP0.Y = CenterHem.Y
		LegLength = LINELENGTH(BSideWaist, dpP0)
		LinePt(BSideWaist, dpP0, LegLength, dAngle, BSideHem)
		' Matches the back side seam to the stored front length, as in the darted back.
		Locate(BSideHem, BSideWaist, gdFSideseamLength, BSideWaist)
		AddLineBP(BSideWaist, BSideHip)
		AddLineBP(BSideHip, BSideHem)
		' Draw all of the Waist information
		AddLineBP(RDart1, BSideWaist)
		RectangleMarking(BSideHip)
		' Draw the hemline
		AddLineBP(CenterHem, BCrotchPt)
		dpP1.X = CenterHem.X + 0.25
		dpP1.Y = CenterHem.Y
		DrawHemlineCurve(CenterHem, dpP1, BSideHem)
		gdBHemline = LENGTHOFARC(CenterHem, dpP1, BSideHem)

		' Draw the crotch curve
		dpP0.X = CbWaistPt.X + udtSetting.BCrotchWidth
		dpP0.Y = (CbWaistPt.Y) - (Crotch / 2) + udtSetting.BCrotchHeight
		AddLineBP(dpP0, CbWaistPt)
		LegLength = LINELENGTH(dpP0, CbWaistPt)
		dpP1.X = CbWaistPt.X + udtSetting.BCrotchWidth
		dpP1.Y = (CbWaistPt.Y) - (Crotch / 2) - 0.25 + udtSetting.BCrotchHeight
		AddArcBP(BCrotchPt, dpP1, BMidHip)
		gdBCrotchLength = LENGTHOFARC(BCrotchPt, dpP1, BMidHip) + LegLength

		'Draw the grainline
		dpP0.X = CbWaistPt.X + 10
		dpP0.Y = CenterHem.Y + 2
		dpP1.X = CbWaistPt.X + 10
		dpP1.Y = CbWaistPt.Y - 2
		DrawGrainline(dpP0, dpP1)

		' add the first dart directly to the pattern
		MidDart1 = LocateMid1(LDart1, RDart1)
		TrueFirstBackDart(RDart1, LDart1, MidDart1, DartPt1)

		If udtSetting.PantsFinLength > udtSetting.KneeDepth - gdCrotchDepth Then   'add knee all, if necessary
			dpP0.X = BSideHip.X - BGrain - (BHem / 2) - udtSetting.KneeCir
			dpP0.Y = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
			dpP1.X = BSideHip.X - BGrain + (BHem / 2) + udtSetting.KneeCir
			dpP1.Y = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
			DrawBackKneeline(dpP0, dpP1)
			gdBKneeWidth = LINELENGTH(dpP0, dpP1)
		End If
		If udtSetting.SeamAll > 0 Then
			DrawFlaredBackHemline(BSideHip, BSideHem, CenterHem)
			AddSeams(112, colLBack, True)
		End If
		dpP0.X = CbWaistPt.X + 2
		dpP0.Y = CbWaistPt.Y - 4
		gsPieceName = "Back"
		DrawText(dpP0, 112)
		dpP0.X = -(4.5 * udtSetting.PantFlare)
		dpP0.Y = 0
		SeparatePieces(112, dpP0)
	End Sub


	' Subroutine: ElasticCulottesFront
	Friend Sub ElasticCulottesFront()
		Try


			gActiveCAD.SetLayer(-1, 108) 'Set LayerList to Notch
			gActiveCAD.SetColor(-1, colLFront)


			GetCulottePantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCrotchPt, BCrotchPt, FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt, FDart, BDart, SDart)

			GetFrontKneeLine(FSideWaist, FSideHip, FCrotchPt, FGrain, FHem, Ss, Inseam, SsAtKnee, InseamAtKnee)

			'**************************************
			'draw the front

			' Culottes

			Crotch = gdCrotchDepth + udtSetting.CrotchEase

			CenterHem.X = FCrotchPt.X
			CenterHem.Y = 0


			FMidHip.X = udtSetting.FCrotchWidth
			FMidHip.Y = CfWaistPt.Y - (Crotch / 2) + udtSetting.FCrotchHeight

			gdFWaistLength = FWaist
			dpP0.X = 0
			dpP0.Y = CfWaistPt.Y
			dpP1.X = 0
			dpP1.Y = 0
			dAngle = INCHtoRAD(dpP0, dpP1, udtSetting.PantFlare)

			InseamDiff = LINELENGTH(CenterHem, FCrotchPt)
			Locate(CenterHem, FCrotchPt, InseamDiff - udtSetting.PantsFinLength, CenterHem)

			' The elastic front has no dart. DartPt1 is only the pivot on the waist, FDartPosition
			' left of CF, for turning the side waist.
			DartPt1.X = -udtSetting.FDartPosition
			DartPt1.Y = CfWaistPt.Y

			LegLength = LINELENGTH(FSideWaist, DartPt1)
			LinePt(DartPt1, FSideWaist, LegLength, -dAngle, FSideWaist)
			dpP0.X = FSideWaist.X
			dpP0.Y = CenterHem.Y
			LegLength = LINELENGTH(FSideWaist, dpP0)
			LinePt(FSideWaist, dpP0, LegLength, -dAngle, FSideHem)
			Locate(FSideWaist, FSideHem, udtSetting.HipDepth, FSideHip)
			' Waist styles not listed in either case draw no waistline here, and gdFWaistLength
			' keeps FWaist.
			Select Case udtStyle.LWaist
				Case LSS.StraightWaist, LSS.PlainWaist, LSS.PleatedWaist, LSS.SepEaseClScallop
					DrawPantsFrontCasing(CfWaistPt, FSideWaist, FSideHip)
				Case LSS.TuckWaist, LSS.DartWaist, LSS.ElasticWaist, LSS.BandWaist, LSS.DrawstringWaist
					AddLineBP(CfWaistPt, FSideWaist)
					gdFWaistLength = LINELENGTH(CfWaistPt, FSideWaist)
			End Select

			Select Case udtStyle.LClosure
				Case LSS.ButtonClosure
					DrawMarkings(FSideWaist, FSideHip)
					AddLineBP(FSideHip, FSideHem)
				Case Else
					AddLineBP(FSideWaist, FSideHem)
			End Select

			gdFSideseamLength = LINELENGTH(FSideWaist, FSideHem)
			FilledRectangleMarking(FSideHip)
			'Draw a grainline halfway between the CF and side hips
			dpP0.X = FSideHip.X / 2
			dpP0.Y = CfWaistPt.Y - 2
			dpP1.X = FSideHip.X / 2
			dpP1.Y = CenterHem.Y + 2
			DrawGrainline(dpP0, dpP1)
			dpP1.X = FMidHip.X
			dpP1.Y = FMidHip.Y - 0.25
			AddArcBP(FMidHip, dpP1, FCrotchPt)
			LegLength = LENGTHOFARC(FMidHip, dpP1, FCrotchPt)
			Select Case udtStyle.LClosure
				Case LSS.ZipflyClosure
					DrawMarkings(CfWaistPt, FMidHip)
				Case Else
					AddLineBP(CfWaistPt, FMidHip)
			End Select
			gdFCrotchLength = LINELENGTH(CfWaistPt, FMidHip) + LegLength
			AddLineBP(CenterHem, FCrotchPt)
			dpP1.X = CenterHem.X - 1
			dpP1.Y = CenterHem.Y
			' A plain arc through a point 1 left of CenterHem forms this hem.
			AddArcBP(FSideHem, dpP1, CenterHem)
			gdFHemline = LENGTHOFARC(CenterHem, dpP1, FSideHem)

			If udtSetting.PantsFinLength > udtSetting.KneeDepth - gdCrotchDepth Then  'add knee all, if necessary
				DrawKneeline(InseamAtKnee, SsAtKnee)
				gdFKneeWidth = LINELENGTH(SsAtKnee, InseamAtKnee)
			End If

			' For a seated figure, a dart centre runs across hip level from FMidHip.X to the side
			' hip. Two arc markings pass 0.5 above and below it at X = -(LegLength / 2).
			If udtMeas.SeatedFigure Then
				dpP0.X = FMidHip.X
				dpP0.Y = FSideHip.Y
				DrawDartCenter(dpP0, FSideHip)
				LegLength = LINELENGTH(dpP0, FSideHip)
				dpP1.X = -(LegLength / 2)
				dpP1.Y = FSideHip.Y - 0.5
				DrawArcMarkings(dpP0, dpP1, FSideHip)
				dpP1.X = -(LegLength / 2)
				dpP1.Y = FSideHip.Y + 0.5
				DrawArcMarkings(dpP0, dpP1, FSideHip)
			End If


			If udtStyle.LClosure = LSS.ButtonClosure Then FrontSideButtonClosure(CfWaistPt, FSideWaist, FSideHip)
			If udtStyle.LClosure = LSS.ZipflyClosure Then CutOnFlyFront(CfWaistPt, FMidHip)

			If udtSetting.SeamAll > 0 Then AddSeams(108, colLFront, True)

			dpP0.X = -4
			dpP0.Y = CfWaistPt.Y - 4
			gsPieceName = "Front"
			DrawStyleText(dpP0, 108)
		Catch ex As Exception
			Dim st As String = System.Reflection.MethodInfo.GetCurrentMethod().Name
			GeneralError(st, ex)
		End Try
	End Sub

	'Subroutine: ElasticCulottesBack
	Friend Sub ElasticCulottesBack()
		gActiveCAD.SetLayer(-1, 112) 'Set LayerList to Notch
		gActiveCAD.SetColor(-1, colLBack)

		GetCulottePantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCrotchPt, BCrotchPt, FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt, FDart, BDart, SDart)

		GetBackKneeLine(BSideWaist, BSideHip, BCrotchPt, BGrain, BHem, Ss, Inseam, SsAtKnee, InseamAtKnee)

		'**********************************************************
		' ELASTIC CULOTTES
		'**********************************************************

		' Culottes

		Crotch = gdCrotchDepth + udtSetting.CrotchEase

		BMidHip.X = CbWaistPt.X + udtSetting.BCrotchWidth
		BMidHip.Y = (CbWaistPt.Y) - (Crotch / 2) + udtSetting.BCrotchHeight


		' Draw the waistline
		gdBWaistLength = BWaist
		dpP0.X = 0
		dpP0.Y = CfWaistPt.Y
		dpP1.X = 0
		dpP1.Y = 0
		dAngle = INCHtoRAD(dpP0, dpP1, udtSetting.PantFlare)
		CenterHem.X = CbWaistPt.X - BCrotchExt
		CenterHem.Y = 0

		InseamDiff = LINELENGTH(CenterHem, BCrotchPt)
		Locate(CenterHem, BCrotchPt, InseamDiff - udtSetting.PantsFinLength, CenterHem)

		' Body width 10 and BDartPosition 3 put the pivot at X = -7, at CB waist height.
		DartPt1.X = -(gdBodyWidth - udtSetting.BDartPosition)
		DartPt1.Y = CbWaistPt.Y

		LegLength = LINELENGTH(BSideWaist, DartPt1)
		LinePt(DartPt1, BSideWaist, LegLength, dAngle, BSideWaist)

		dpP0.X = BSideWaist.X
		dpP0.Y = CenterHem.Y
		LegLength = LINELENGTH(BSideWaist, dpP0)
		LinePt(BSideWaist, dpP0, LegLength, dAngle, BSideHem)
		Locate(BSideHem, BSideWaist, gdFSideseamLength, BSideWaist)
		Locate(BSideWaist, BSideHem, udtSetting.HipDepth, BSideHip)

		Select Case udtStyle.LWaist
			Case LSS.StraightWaist, LSS.PlainWaist, LSS.PleatedWaist, LSS.SepEaseClScallop
				DrawPantsBackCasing(CbWaistPt, BSideWaist, BSideHip)
			Case LSS.TuckWaist, LSS.DartWaist, LSS.ElasticWaist, LSS.BandWaist, LSS.DrawstringWaist
				AddLineBP(CbWaistPt, BSideWaist)
				gdBWaistLength = LINELENGTH(CbWaistPt, BSideWaist)
		End Select

		Select Case udtStyle.LClosure
			Case LSS.ButtonClosure
				DrawMarkings(BSideWaist, BSideHip)
				AddLineBP(BSideHip, BSideHem)
			Case Else
				AddLineBP(BSideWaist, BSideHem)
		End Select

		' Draw all of the Waist information
		RectangleMarking(BSideHip)

		' Draw the hemline
		AddLineBP(CenterHem, BCrotchPt)
		dpP1.X = CenterHem.X + 0.25
		dpP1.Y = CenterHem.Y
		AddArcBP(CenterHem, dpP1, BSideHem)
		gdBHemline = LENGTHOFARC(CenterHem, dpP1, BSideHem)

		' Draw the crotch curve
		AddLineBP(BMidHip, CbWaistPt)
		LegLength = LINELENGTH(BMidHip, CbWaistPt)
		dpP1.X = BMidHip.X
		dpP1.Y = BMidHip.Y - 0.25
		AddArcBP(BCrotchPt, dpP1, BMidHip)
		gdBCrotchLength = LENGTHOFARC(BCrotchPt, dpP1, BMidHip) + LegLength

		' Draw the grainline
		dpP0.X = CbWaistPt.X + 2
		dpP0.Y = CenterHem.Y + 2
		dpP1.X = CbWaistPt.X + 2
		dpP1.Y = CbWaistPt.Y - 2
		DrawGrainline(dpP0, dpP1)

		If udtSetting.PantsFinLength > udtSetting.KneeDepth - gdCrotchDepth Then   'add knee all, if necessary
			DrawBackKneeline(InseamAtKnee, SsAtKnee)
			gdBKneeWidth = LINELENGTH(SsAtKnee, InseamAtKnee)
		End If
		If udtStyle.LClosure = LSS.ButtonClosure Then BackSideButtonClosure(CbWaistPt, BSideWaist, BSideHip)
		If udtSetting.SeamAll > 0 Then
			AddSeams(112, colLBack, True)
		End If
		dpP0.X = CbWaistPt.X + 2
		dpP0.Y = CbWaistPt.Y - 4
		gsPieceName = "Back"
		DrawText(dpP0, 112)

		dpP0.X = -(4.5 * udtSetting.PantFlare)
		dpP0.Y = 0

		SeparatePieces(112, dpP0)
	End Sub


	Friend Sub SkortFrontPanel()


		' This is the front hip or known as a regular skort panel

		Dim StartingPoint, HemPoint1 As modStructures.Point2d
		Dim TheCurve, TempPtX As Double

		gActiveCAD.SetLayer(-1, 111) 'Set LayerList to Notch
		gActiveCAD.SetColor(-1, colLCFront)


		GetPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FMidHip, BMidHip, FSideHip, BSideHip, FCrotchPt, BCrotchPt, FMidCrotch, BMidCrotch, FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt, FDart, BDart, SDart)

		SlackFrontPantLength(Ss, Inseam)

		Select Case udtStyle.NumFWaistDarts
			Case 0
				CalcOneFrontPantDartPoint(RDart1, LDart1, DartPt1)
				AddLineBP(CfWaistPt, FSideWaist)
				gdFWaistLength = LINELENGTH(CfWaistPt, FSideWaist)
			Case 1
				DrawOneFrontPantDart(FSideWaist, RDart1, LDart1, DartPt1)
			Case 2
				DrawTwoFrontPantDarts(FSideWaist, RDart1, LDart1, DartPt1, RDart2, LDart2, DartPt2)
			Case 3
				DrawThreeFrontPantDarts(FSideWaist, RDart1, LDart1, DartPt1, RDart2, LDart2, DartPt2, RDart3, LDart3, DartPt3)
		End Select


		' this is for all skirts except shorts & hotpants. Shortsandhotpants.bas has all the others

		Select Case udtStyle.SkirtWrapShape
			' TempPtX stays 0 for any SkirtWrapShape outside 1 to 6, which puts the wrap line on
			' the CF. Shape 1 with FDartPosition 3 gives 3 * 2 + 2 = 8, and shape 6 gives 6.
			Case 1
				'full gathers

				TempPtX = udtSetting.FDartPosition * 2 + 2

			Case 2, 3, 4, 5
				TempPtX = udtSetting.FDartPosition
			Case 6
				TempPtX = udtSetting.FDartPosition * 2
		End Select

		StartingPoint.X = 0
		' StartingPoint is on the CF at inseam height. HemPoint1 is at the same height below the
		' side hip.
		StartingPoint.Y = Inseam.Y

		HemPoint1.X = FSideHip.X
		HemPoint1.Y = Inseam.Y

		dpP1.X = FSideHip.X
		dpP1.Y = FSideHip.Y + 0.25
		AddArcBP(FSideWaist, dpP1, FSideHip)

		' draw the FSideHip notch and the FSideSkort line.

		FilledRectangleMarking(FSideHip)
		dpP1.X = FSideHip.X
		dpP1.Y = Ss.Y

		AddLineBP(FSideHip, dpP1)

		' set the do not transfer or delete x-data on last line drawn.
		bReturnVal = gActiveCAD.Last(gLEHandle0)
		' The flag goes on the side-hip line just drawn, and only when Last succeeds.
		If bReturnVal Then SetDoNotCopyXData(gLEHandle0)

		' everything down from the waist is one line
		dpP0.X = 0
		dpP0.Y = CfWaistPt.Y
		' For shape 6, the CF line stops half the knee depth below the waist.
		If udtStyle.SkirtWrapShape = 6 Then
			dpP1.X = StartingPoint.X
			dpP1.Y = CfWaistPt.Y - (udtSetting.KneeDepth / 2)
			DrawCF(dpP0, dpP1)
		Else
			DrawCF(dpP0, StartingPoint)
		End If

		' This is the wrap point and the waistline to it

		dpP0.X = 0
		dpP0.Y = CfWaistPt.Y
		dpP1.X = TempPtX
		dpP1.Y = CfWaistPt.Y
		Select Case udtStyle.LWaist
			Case LSS.PlainWaist
				' A plain waist draws the waist-to-wrap line with DrawCF rather than as a cut
				' line.
				DrawCF(CfWaistPt, dpP1)
			Case Else
				AddLineBP(CfWaistPt, dpP1)
		End Select

		Select Case udtStyle.SkirtWrapShape
			Case 1
				dpP0.X = FSideHip.X
				dpP0.Y = Ss.Y

				dpP1.X = 0
				dpP1.Y = Ss.Y
				DrawHemline(dpP0, dpP1)

				dpP1.X = TempPtX
				dpP1.Y = StartingPoint.Y
				DrawHemline(StartingPoint, dpP1)

				dpP0.X = TempPtX
				dpP0.Y = StartingPoint.Y

				dpP1.X = TempPtX
				dpP1.Y = CfWaistPt.Y
				AddLineBP(dpP0, dpP1)
			Case 4
				dpP0.X = FSideHip.X
				dpP0.Y = Ss.Y

				dpP1.X = 0
				dpP1.Y = Ss.Y
				AddLineBP(dpP0, dpP1)

				' Add the center stay and arc in.

				dpP0.X = TempPtX
				dpP0.Y = CfWaistPt.Y

				dpP1.X = TempPtX
				dpP1.Y = CfWaistPt.Y - 0.25

				dpP2.X = 0
				dpP2.Y = StartingPoint.Y
				AddArcBP(dpP0, dpP1, dpP2)
			Case 6
				dpP0.X = TempPtX
				dpP0.Y = CfWaistPt.Y

				dpP1.X = TempPtX
				dpP1.Y = CfWaistPt.Y - 0.25

				AddArcBP(dpP0, dpP1, HemPoint1)

			Case 5

				LegLength = LINELENGTH(CfWaistPt, StartingPoint)

				' Ten arcs split the CF-to-StartingPoint length. Each bulges 0.5 outward at its
				' middle and starts where the last ended. A length of 20 gives arcs 2 tall.
				TheCurve = LegLength / 10
				'draw ten arcs

				dpP0.X = TempPtX
				dpP0.Y = CfWaistPt.Y

				For i As Integer = 1 To 10
					dpP1.X = TempPtX + 0.5
					dpP1.Y = dpP0.Y - (TheCurve / 2)
					dpP2.X = TempPtX
					dpP2.Y = dpP0.Y - TheCurve
					AddArcBP(dpP0, dpP1, dpP2)
					dpP0.Y = dpP0.Y - TheCurve
				Next i

				dpP0.X = FSideHip.X
				dpP0.Y = Ss.Y

				dpP1.X = 0
				dpP1.Y = Ss.Y

				AddLineBP(dpP0, dpP1)

				dpP0.X = TempPtX
				dpP0.Y = StartingPoint.Y
				AddLineBP(StartingPoint, dpP0)
			Case 2
				dpP0.X = TempPtX
				dpP0.Y = CfWaistPt.Y

				dpP1.X = 0
				dpP1.Y = StartingPoint.Y
				AddLineBP(dpP0, dpP1)

				'add the hemline
				dpP0.X = FSideHip.X
				dpP0.Y = Ss.Y

				dpP1.X = 0
				dpP1.Y = Ss.Y
				AddLineBP(dpP0, dpP1)

			Case 3
				' add the skort line
				dpP0.X = FSideHip.X
				dpP0.Y = Ss.Y

				dpP1.X = 0
				dpP1.Y = Ss.Y
				AddLineBP(dpP0, dpP1)

				'draw CF line least amount

				dpP0.X = TempPtX
				dpP0.Y = CfWaistPt.Y

				dpP1.X = TempPtX
				' The shape 3 wrap line stops 3 above inseam height, then curves to half of
				' TempPtX on the inseam line and joins back to the CF.
				dpP1.Y = StartingPoint.Y + 3
				AddLineBP(dpP0, dpP1)

				dpP0.X = TempPtX
				dpP0.Y = StartingPoint.Y + 3
				dpP1.X = TempPtX
				dpP1.Y = StartingPoint.Y + 2.75

				dpP2.X = TempPtX / 2
				dpP2.Y = StartingPoint.Y
				AddArcBP(dpP0, dpP1, dpP2)
				AddLineBP(StartingPoint, dpP2)
		End Select

		' draw the grainline from the FSideSkort to the waistline - going down
		' all work that needs to be done on grainline must be done now - it can not
		' be done later on but must be done now - 95.10.27

		dpP0.X = FSideHip.X + FGrain
		dpP0.Y = FSideHip.Y
		dpP1.X = FSideHip.X + FGrain
		' The grainline runs from the hip to half the hip's Y, so a hip at Y 30 ends at 15.
		dpP1.Y = FSideHip.Y / 2
		DrawGrainline(dpP0, dpP1)


		If udtStyle.SkirtWrapShape = 1 Then
			dpP0.X = TempPtX / 2
			dpP0.Y = StartingPoint.Y
			dpP1.X = TempPtX / 2
			dpP1.Y = CfWaistPt.Y
			DrawCF(dpP0, dpP1)
		End If

		If udtSetting.SeamAll > 0 Then
			' Hem-allowance lines are drawn here only for shape 1.
			If udtStyle.SkirtWrapShape = 1 Then
				dpP0.X = FSideHip.X - udtSetting.SeamAll
				dpP0.Y = Ss.Y

				dpP1.X = FSideHip.X - udtSetting.SeamAll
				dpP1.Y = Ss.Y - udtSetting.HemWidth
				DrawHemlineSeam(dpP0, dpP1)

				dpP0.X = FSideHip.X - udtSetting.SeamAll
				dpP0.Y = Ss.Y - udtSetting.HemWidth

				dpP1.X = -RDart1.X + -RDart1.X + udtSetting.SeamAll
				dpP1.Y = Ss.Y - udtSetting.HemWidth
				DrawHemlineSeam(dpP0, dpP1)

				dpP0.X = TempPtX + udtSetting.SeamAll
				dpP0.Y = StartingPoint.Y

				dpP1.X = TempPtX + udtSetting.SeamAll
				dpP1.Y = StartingPoint.Y - udtSetting.HemWidth
				DrawHemlineSeam(dpP0, dpP1)

				dpP0.X = StartingPoint.X

				dpP0.Y = StartingPoint.Y - udtSetting.HemWidth

				dpP1.X = TempPtX + udtSetting.SeamAll
				dpP1.Y = StartingPoint.Y - udtSetting.HemWidth
				DrawHemlineSeam(dpP0, dpP1)
			End If
		End If

		If udtMeas.SeatedFigure Then DrawFrontHipDart(FSideWaist, FSideHip)

		If udtSetting.SeamAll > 0 Then AddSeams(111, colLCFront, True)

		dpP0.X = -4
		dpP0.Y = CfWaistPt.Y - 4
		gsPieceName = "Skort Side Panel"
		DrawText(dpP0, 111)

		' And now seperate the pieces
		dpP0.X = Math.Abs(FSideHip.X) + 8
		dpP0.Y = 0
		SeparatePieces(111, dpP0)

		' And add the waist facing

		If Not udtStyleText.SkirtWrapShape = "Straight" Then
			If udtStyle.SkortPanel Then SkirtFrontFacing(CfWaistPt, StartingPoint, HemPoint1, TempPtX)
		End If

	End Sub
End Module
