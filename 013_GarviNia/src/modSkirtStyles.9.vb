' Draws skirt pattern pieces into the active CAD drawing: a sarong back, a side wedge, a paper-bag
' front and back, and one skirt panel with its facing. Each routine picks a layer with GetLayer,
' loads the shared skirt measurements with GetSkirtDimensions, and builds outlines from lines,
' arcs, markings and piece text. It then adds seam allowances, usually only when SeamAll is
' positive, and moves pieces apart with SeparatePieces. The same piece number (108, 109, 111, 112,
' 113, 129, 131) is passed to DrawText, AddSeams and SeparatePieces to tie a piece's entities
' together. The routines work through module-wide points such as dpP0, dpP1, P0, P1, RDart1 and
' LDart1, which each step overwrites, so the order of assignments before each call matters.
' PaperBagSkirtFront ends by calling PaperBagSkirtBack, and PanelSkirtFront ends by calling
' EightPanelFacing.
Option Strict Off
Option Explicit On

Imports System.Math
Imports GarviNia.modLIBGlobals
Imports GarviNia.modStructures
Imports GarviNia.modSkirtSeams
Imports GarviNia.modMarkings
Imports GarviNia.modText
Imports GarviNia.modCalc
Imports GarviNia.modConvertXData
Imports GarviNia.modErrorCodes
Imports GarviNia.modDrawHemAllowances
Imports GarviNia.modLayerConstants
Imports GarviNia.modCalcSkirtDarts
Imports GarviNia.modCalcSkirtLengths
Imports GarviNia.modSkirtClosures
Imports GarviNia.modFunctionCalls
Partial Module modSkirtStyles

#Region "Global Variables"

#End Region
#Region "Back Skirt"
	''' <summary>
	''' Draws the back on layer 2 with one dart. The centre back line overshoots both ends and is
	''' tagged as a mirror line, and the side runs as a curve from waist to hip and then straight to
	''' the hem at Y = 0. Piece 112 then gets text, optional seams and separation.
	''' </summary>
	Friend Sub SarongSkirtBack()
		Call GetLayer(iLayerNum, colLayerColor, 2)
		Call GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)
		Call DrawOneBackSkirtDart()

		'draw CB bigger than normal
		dpP0.X = CbWaistPt.X
		' The centre back starts SeamAll above the waist and ends SeamAll below the hem level Y =
		' 0; with SeamAll 0.625 it runs from waist + 0.625 down to -0.625.
		dpP0.Y = CbWaistPt.Y + udtSetting.SeamAll
		dpP1.X = CbWaistPt.X
		dpP1.Y = -udtSetting.SeamAll
		' Parenthesised arguments are passed as copies, so DrawCB cannot change dpP0 or dpP1.
		Call DrawCB((dpP0), (dpP1))

		'convert last entity to mirror line
		bReturnVal = gActiveCAD.Last(glEHandle0)
		If bReturnVal Then Call SetMirrorLineXData(glEHandle0)

		'then draw small extension from center back to edge of pattern

		dpP1.X = BSideHip.X
		' The middle point given to AddArcBP sits 0.25 above the side hip, bending the side curve
		' slightly between waist and hip.
		dpP1.Y = BSideHip.Y + 0.25#
		Call AddArcBP(BSideWaist, (dpP1), BSideHip)

		dpP1.X = BSideHip.X
		dpP1.Y = 0
		' Y = 0 is the hem level throughout this module, so the side seam runs straight down from
		' the hip to the hem.
		Call AddLineBP(BSideHip, (dpP1))

		Call FilledRectangleMarking(BSideHip)


		dpP0.X = BSideHip.X
		dpP0.Y = 0
		dpP1.X = CbWaistPt.X
		dpP1.Y = 0
		Call AddLineBP((dpP0), (dpP1))

		' The label is placed 2 units in from -gdBodyWidth and 4 below the centre back waist.
		dpP0.X = -(gdBodyWidth - 2)
		dpP0.Y = CbWaistPt.Y - 4
		gsPieceName = "Skirt Back"
		Call DrawText((dpP0), 112)

		'add all around seam allowance
		If (udtSetting.SeamAll > 0) Then
			Call AddSeams(112, modLayerConstants.colLBack, True)
		End If

		'separate pieces
		Call GetSeparatePiecesBackOffset((dpP0))
		Call SeparatePieces(112, (dpP0))


	End Sub
	''' <summary>
	''' Draws a small wedge on layer 9 as piece 131. Two points sit half of LYokeDepth either side
	''' of the front side waist and meet at an apex LYokeDepth + 2 × WaistbandWidth below. A
	''' rectangle 2 × WaistbandWidth tall sits above them. With LYokeDepth 4 and WaistbandWidth 1.5,
	''' the points are at X ± 2, the apex is 7 below, and the rectangle is 3 tall.
	''' </summary>
	Friend Sub SideWedge()

		Call GetLayer(iLayerNum, colLayerColor, 9)
		Call GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)

		P0.X = FSideWaist.X + udtSetting.LYokeDepth / 2
		P0.Y = FSideWaist.Y
		P1.X = FSideWaist.X - udtSetting.LYokeDepth / 2
		P1.Y = FSideWaist.Y

		Call DrawMarkings((P0), (P1))

		dpP0.X = FSideWaist.X
		dpP0.Y = FSideWaist.Y - (udtSetting.LYokeDepth + udtSetting.WaistbandWidth * 2)

		Call AddLineBP((P0), (dpP0))
		Call AddLineBP((P1), (dpP0))

		P0.X = FSideWaist.X + udtSetting.LYokeDepth / 2
		P0.Y = FSideWaist.Y + udtSetting.WaistbandWidth * 2
		P1.X = FSideWaist.X - udtSetting.LYokeDepth / 2
		P1.Y = FSideWaist.Y + udtSetting.WaistbandWidth * 2


		Call AddLineBP((P0), (P1))

		P0.X = FSideWaist.X + udtSetting.LYokeDepth / 2
		P0.Y = FSideWaist.Y + udtSetting.WaistbandWidth * 2
		P1.X = FSideWaist.X + udtSetting.LYokeDepth / 2
		P1.Y = FSideWaist.Y

		Call AddLineBP((P0), (P1))

		P0.X = FSideWaist.X - udtSetting.LYokeDepth / 2
		P0.Y = FSideWaist.Y
		P1.X = FSideWaist.X - udtSetting.LYokeDepth / 2
		P1.Y = FSideWaist.Y + (udtSetting.WaistbandWidth * 2)

		Call AddLineBP((P0), (P1))


		' Here seams are added whatever the value of SeamAll.
		Call AddSeams(131, modLayerConstants.colYFront, True)

		' Garment types other than 6, 8 and 18 leave the wedge where it was drawn.
		Select Case giGarmentType
			Case 6
				dpP0.X = -2.5# * 2.0#
				dpP0.Y = 0
				Call SeparatePieces(131, (dpP0))
			Case 8, 18
				'need to leave room for ties and extensions

				Select Case udtStyle.LStyle
					Case 3
						' With LStyle 3 the wedge moves further left to clear the ties and
						' extensions, for example -(9 + 2 × 2) = -13 for a pleat width of 2;
						' otherwise it moves by -5.
						dpP0.X = -(9 + udtSetting.SkirtPleatWidth * 2)

						dpP0.Y = 0
						Call SeparatePieces(131, (dpP0))
					Case Else
						dpP0.X = -2.5# * 2.0#
						dpP0.Y = 0
						Call SeparatePieces(131, (dpP0))
				End Select
		End Select

	End Sub
	''' <summary>
	''' Builds the paper-bag front. Piece 108 runs from centre front to the dart line with a casing
	''' 5 units tall above the waist. Piece 111 on layer 3 is the upper side front and pocket, down
	''' to 13 below the waist. Piece 109 on layer 7 is the lower side front and pocket, from the
	''' foldline 7 below the waist to the hem. Piece 131 on layer 9 is a waist tab. It then calls
	''' PaperBagSkirtBack inside the same Try, so a failure in the front also skips the back.
	''' </summary>
	Friend Sub PaperBagSkirtFront()
		Try

			Call GetLayer(iLayerNum, colLayerColor, 1)
			Call GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)
			Call CalcOneFrontSkirtDartPoint(RDart1, LDart1, DartPt1)
			Call CalcFrontSkirtHemline(CfHem, FSideHip, FSideHem)
			Call SkirtFrontSeams(CfWaistPt, CfHem)

			'Draw casing into center front
			FExtension = 0
			Casing = 5

			'reset left notches
			RDart1.X = DartPt1.X
			LDart1.X = DartPt1.X

			'create waist end /closure curve for center front lap edge
			Select Case udtStyle.LClosure
				' Closures 4 and 5 draw the centre front as two DrawCF segments, from the waist to
				' the casing top and then SeamAll further up; other closures draw one plain line.
				Case 4, 5
					dpP0.X = FExtension
					dpP0.Y = CfWaistPt.Y
					dpP1.X = FExtension
					dpP1.Y = CfWaistPt.Y + Casing
					Call DrawCF((dpP0), (dpP1))

					dpP0.X = FExtension
					dpP0.Y = CfWaistPt.Y + Casing + udtSetting.SeamAll
					dpP1.X = FExtension
					dpP1.Y = CfWaistPt.Y + Casing
					Call DrawCF((dpP0), (dpP1))
				Case Else
					dpP0.X = FExtension
					dpP0.Y = CfWaistPt.Y
					dpP1.X = FExtension
					dpP1.Y = CfWaistPt.Y + Casing

					Call AddLineBP((dpP0), (dpP1))

			End Select



			dpP0.X = FExtension
			dpP0.Y = CfWaistPt.Y + Casing
			dpP1.X = RDart1.X
			dpP1.Y = CfWaistPt.Y + Casing

			Call AddLineBP((dpP0), (dpP1))

			dpP0.X = RDart1.X
			dpP0.Y = CfWaistPt.Y
			dpP1.X = RDart1.X
			dpP1.Y = CfWaistPt.Y + Casing

			Call AddLineBP((dpP0), (dpP1))

			dpP0.X = 0
			dpP0.Y = CfWaistPt.Y
			dpP1.X = RDart1.X
			dpP1.Y = CfWaistPt.Y

			Call DrawMarkings((dpP0), (RDart1))

			dpP1.X = RDart1.X
			dpP1.Y = 0

			Call AddLineBP((RDart1), (dpP1))

			dpP1.X = RDart1.X
			dpP1.Y = 0

			' A positive HemlineTreatment draws a plain line; otherwise DrawHemline draws the hem.
			' gdHemLength keeps this centre-front hem width so it can later be added into
			' gdFHemline.
			If udtStyle.HemlineTreatment > 0 Then
				Call AddLineBP((CfHem), (dpP1))
			Else
				Call DrawHemline(CfHem, (dpP1))
			End If
			gdHemLength = LINELENGTH((CfHem), (dpP1))

			'front kick pleat
			If udtStyle.FKickPleat Then Call DrawFrontKickPleat(0)

			dpP0.X = RDart1.X + 1
			dpP0.Y = CfWaistPt.Y - 4
			gsPieceName = "Skirt Front"
			Call DrawStyleText((dpP0), 108)

			' On layer 3 the side waist is moved straight above the side hip so the side seam is
			' vertical. The side hip is redefined as 13 below the waist, the bottom of the upper
			' pocket piece.
			Call GetLayer(iLayerNum, colLayerColor, 3)

			FSideWaist.X = FSideHip.X
			FSideHip.Y = FSideWaist.Y - 13

			dpP0.X = FSideWaist.X
			dpP0.Y = FSideWaist.Y + Casing
			dpP1.X = LDart1.X
			dpP1.Y = CfWaistPt.Y + Casing

			Call AddLineBP((dpP0), (dpP1))

			dpP0.X = FSideWaist.X
			dpP0.Y = CfWaistPt.Y
			dpP1.X = FSideWaist.X
			dpP1.Y = CfWaistPt.Y + Casing

			Call AddLineBP((dpP0), (dpP1))

			dpP0.X = LDart1.X
			dpP0.Y = CfWaistPt.Y
			dpP1.X = LDart1.X
			dpP1.Y = CfWaistPt.Y + Casing

			Call AddLineBP((dpP0), (dpP1))

			dpP1.X = LDart1.X
			dpP1.Y = LDart1.Y - 13	'waistline drop

			Call AddLineBP(LDart1, (dpP1))

			'left notches
			Call DrawMarkings(LDart1, FSideWaist)

			' With the centre front at X = 0, |RDart1.X| is the centre piece's waist width. For
			' example, RDart1.X = -3 and a side waist length of 5 give 8.
			gdFWaistLength = Abs(RDart1.X) + LINELENGTH(LDart1, FSideWaist)


			Call AddLineBP(FSideWaist, FSideHip)

			dpP0.X = FSideHip.X
			' The foldline sits 7 below the waist, inside the upper piece that reaches 13 below,
			' so the upper and lower side pieces overlap between those levels.
			dpP0.Y = FSideWaist.Y - 7		'drop to facing and foldbacks
			dpP1.X = LDart1.X
			dpP1.Y = LDart1.Y - 7	'drop to foldline

			Call DrawMarkings((dpP0), (dpP1))

			Call FilledRectangleMarking(dpP0)
			Call FilledCircleMarking(dpP1)

			dpP1.X = LDart1.X
			dpP1.Y = LDart1.Y - 13	'drop to top of pocket and pocket opening minus foldback width

			Call AddLineBP((dpP1), (FSideHip))

			'facing and foldbacks
			Call DrawTriangleMarking((dpP1))
			Call DrawTriangleMarking(FSideHip)


			dpP0.X = FSideHip.X + 3
			dpP0.Y = FSideWaist.Y - 1

			dpP1.X = FSideHip.X + 3
			dpP1.Y = FSideHip.Y + 2

			Call DrawGrainline((dpP0), (dpP1))

			dpP0.X = FSideHip.X + 3.5
			dpP0.Y = CfWaistPt.Y - 3
			gsPieceName = "Upper Side Front and Pocket"
			Call DrawText((dpP0), 111)

			'Draw pocket facing and Pocket
			Call GetLayer(iLayerNum, colLayerColor, 7)

			dpP0.X = LDart1.X
			dpP0.Y = LDart1.Y - 7
			dpP1.X = LDart1.X
			dpP1.Y = 0

			Call AddLineBP((dpP0), (dpP1))


			' HemlineSweep 3 shifts the side hem 1 unit in +X from the hip; the back shifts its
			' side hem by -1 instead.
			If udtStyle.HemlineSweep = 3 Then
				FSideHem.X = FSideHip.X + 1
			Else
				FSideHem.X = FSideHip.X
			End If

			' FSideHip now becomes the top of the lower piece, on the foldline 7 below the waist.
			FSideHip.Y = FSideWaist.Y - 7
			FSideHem.Y = 0
			Call AddLineBP(FSideHip, FSideHem)

			dpP0.X = LDart1.X
			dpP0.Y = LDart1.Y - 7
			Call DrawMarkings(FSideHip, (dpP0))
			Call FilledRectangleMarking(FSideHip)
			Call FilledCircleMarking((dpP0))

			dpP0.X = FSideHip.X + 3
			dpP0.Y = LDart1.Y - 7.25

			gsPieceName = "Foldline"
			Call DrawTextToAngle((dpP0), 0)

			' These three lines box off a band 6 units tall above the foldline, from 7 to 1 below
			' the waist, marked with triangles at its lower corners.
			dpP0.X = LDart1.X
			dpP0.Y = FSideHip.Y + 6
			dpP1.X = LDart1.X
			dpP1.Y = FSideHip.Y
			Call AddLineBP((dpP0), (dpP1))

			dpP1.X = FSideHip.X
			dpP1.Y = FSideHip.Y + 6
			Call AddLineBP((FSideHip), (dpP1))

			dpP0.X = LDart1.X
			dpP0.Y = FSideHip.Y + 6
			dpP1.X = FSideHip.X
			dpP1.Y = FSideHip.Y + 6
			Call AddLineBP((dpP0), (dpP1))

			Call DrawTriangleMarking((dpP1))
			Call DrawTriangleMarking((dpP0))

			dpP1.X = LDart1.X
			dpP1.Y = 0

			If udtStyle.HemlineTreatment > 0 Then
				Call AddLineBP((FSideHem), (dpP1))
			Else
				Call DrawHemline(FSideHem, (dpP1))
			End If
			' The front hem total adds the side piece hem, the centre front hem from gdHemLength
			' and gdFHemlineExt. LegLength keeps the side hem width for sizing the waist tab.
			gdFHemline = LINELENGTH((FSideHem), (dpP1)) + gdHemLength + gdFHemlineExt

			LegLength = LINELENGTH((FSideHem), (dpP1))

			dpP0.X = FSideHip.X + 3
			dpP0.Y = FSideWaist.Y - 3
			dpP1.X = FSideHip.X + 3
			dpP1.Y = 3

			Call DrawGrainline((dpP0), (dpP1))

			dpP0.X = FSideHip.X + 2
			dpP0.Y = CfWaistPt.Y - 5
			gsPieceName = "Lower Side Front and Pocket"
			Call DrawText((dpP0), 109)

			Call GetLayer(iLayerNum, colLayerColor, 9)

			'Draw Waist Tab
			dpP0.X = FSideWaist.X
			' The tab is 1.5 tall and 2 × LegLength long, drawn leftward from the side waist, with
			' a point at each end reaching 1 unit out at mid-height 0.75. A LegLength of 6 gives a
			' 12-unit body plus the two points.
			dpP0.Y = FSideWaist.Y + 1.5
			dpP1.X = FSideWaist.X + 1
			dpP1.Y = FSideWaist.Y + 0.75
			Call AddLineBP((dpP0), (dpP1))

			dpP0.X = FSideWaist.X
			dpP0.Y = FSideWaist.Y
			dpP1.X = FSideWaist.X + 1
			dpP1.Y = FSideWaist.Y + 0.75
			Call AddLineBP((dpP0), (dpP1))

			dpP0.X = FSideWaist.X
			dpP0.Y = FSideWaist.Y + 1.5
			dpP1.X = FSideWaist.X - LegLength * 2
			dpP1.Y = FSideWaist.Y + 1.5
			Call AddLineBP((dpP0), (dpP1))

			dpP0.X = FSideWaist.X
			dpP0.Y = FSideWaist.Y
			dpP1.X = FSideWaist.X - LegLength * 2
			dpP1.Y = FSideWaist.Y
			Call AddLineBP((dpP0), (dpP1))

			dpP0.X = FSideWaist.X - LegLength * 2
			dpP0.Y = FSideWaist.Y + 1.5
			dpP1.X = FSideWaist.X - LegLength * 2 - 1
			dpP1.Y = FSideWaist.Y + 0.75

			Call AddLineBP((dpP0), (dpP1))

			dpP0.X = FSideWaist.X - LegLength * 2
			dpP0.Y = FSideWaist.Y
			dpP1.X = FSideWaist.X - LegLength * 2 - 1
			dpP1.Y = FSideWaist.Y + 0.75

			Call AddLineBP((dpP0), (dpP1))

			dpP0.X = FSideWaist.X - LegLength
			dpP0.Y = FSideWaist.Y + 0.75

			gsPieceName = "Waist Tab"
			Call DrawText((dpP0), 131)


			' All four front pieces get seams only when SeamAll is positive.
			If udtSetting.SeamAll > 0 Then

				Call AddSeams(108, modLayerConstants.colLFront, True)
				Call DrawStraightSideFrontHemline(RDart1.X, FSideHip, 0)
				Call AddSeams(111, modLayerConstants.colLCFront, True)
				Call AddSeams(109, modLayerConstants.colLSFront, True)
				Call AddSeams(131, modLayerConstants.colYFront, True)
			End If

			'separate pieces
			Call GetSeparatePiecesFrontOffset((dpP0))

			Call SeparatePieces(109, (dpP0))

			'Draw pocket facing and Pocket
			dpP0.X = -12
			dpP0.Y = 0
			Call SeparatePieces(111, (dpP0))

			'Separate Waist Tab
			dpP0.X = -18
			dpP0.Y = 8
			Call SeparatePieces(131, (dpP0))

			Call PaperBagSkirtBack()

		Catch ex As Exception
			Call GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
		End Try

	End Sub
	''' <summary>
	''' Draws the paper-bag back as piece 112, from centre back to the dart line, and piece 113 on
	''' layer 8, from the dart line to the side. Both use the same 5-unit casing as the front. It
	''' has no Try block of its own, so errors go to the caller's handler when it is called from
	''' PaperBagSkirtFront.
	''' </summary>
	Friend Sub PaperBagSkirtBack()

		Call GetLayer(iLayerNum, colLayerColor, 2)
		Call GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)
		Call CalcOneBackSkirtDartPoint(LDart1, RDart1, DartPt1)
		Call CalcBackSkirtHemline(CbHem, BSideHip, BSideHem)
		Call SkirtBackSeams(CbWaistPt, CbHem)

		gdBWaistLength = BWaist + BDart
		Casing = 5

		'reset left notch
		RDart1.X = DartPt1.X
		LDart1.X = DartPt1.X

		' Closure 4 draws a plain centre back up to the casing top; other closures draw it with
		' DrawCB plus a further SeamAll extension above the casing.
		Select Case udtStyle.LClosure
			Case 4
				dpP1.X = CbWaistPt.X
				dpP1.Y = CbWaistPt.Y + Casing
				Call AddLineBP(CbWaistPt, dpP1)
			Case Else
				dpP1.X = CbWaistPt.X
				dpP1.Y = CbWaistPt.Y + Casing
				Call DrawCB(CbWaistPt, (dpP1))

				dpP0.X = CbWaistPt.X
				dpP0.Y = CbWaistPt.Y + Casing + udtSetting.SeamAll

				dpP1.X = CbWaistPt.X
				dpP1.Y = CbWaistPt.Y + Casing
				Call DrawCB((dpP0), (dpP1))

		End Select


		dpP0.X = CbWaistPt.X
		dpP0.Y = CbWaistPt.Y + Casing
		dpP1.X = LDart1.X
		dpP1.Y = CbWaistPt.Y + Casing

		Call AddLineBP((dpP0), (dpP1))

		dpP0.X = LDart1.X
		dpP0.Y = CbWaistPt.Y
		dpP1.X = LDart1.X
		dpP1.Y = CbWaistPt.Y + Casing

		Call AddLineBP((dpP0), (dpP1))

		Call DrawMarkings(CbWaistPt, LDart1)

		dpP0.X = LDart1.X
		dpP0.Y = 0

		Call AddLineBP((dpP0), LDart1)

		dpP0.X = DartPt1.X
		dpP0.Y = 0

		If udtStyle.HemlineTreatment > 0 Then
			Call AddLineBP((dpP0), CbHem)
		Else
			Call DrawHemline((dpP0), (CbHem))
		End If
		gdHemLength = LINELENGTH((dpP0), (CbHem))

		'back kick pleat
		If udtStyle.LClosure = 4 And udtStyle.HemlineTreatment = 0 And udtStyle.BKickPleat Then Call DrawBackKickPleat(0)

		Call GetLayer(iLayerNum, colLayerColor, 8)

		BSideWaist.X = BSideHip.X

		dpP0.X = BSideWaist.X
		dpP0.Y = CbWaistPt.Y + Casing
		dpP1.X = RDart1.X
		dpP1.Y = CbWaistPt.Y + Casing

		Call AddLineBP((dpP0), (dpP1))

		dpP0.X = BSideWaist.X
		dpP0.Y = CbWaistPt.Y
		dpP1.X = BSideWaist.X
		dpP1.Y = CbWaistPt.Y + Casing

		Call AddLineBP((dpP0), (dpP1))

		dpP0.X = RDart1.X
		dpP0.Y = CbWaistPt.Y
		dpP1.X = RDart1.X
		dpP1.Y = CbWaistPt.Y + Casing

		Call AddLineBP((dpP0), (dpP1))


		dpP1.X = LDart1.X
		dpP1.Y = 0

		Call AddLineBP(LDart1, dpP1)

		Call DrawMarkings(RDart1, BSideWaist)

		' -gdBodyWidth is used as the centre back X here. With gdBodyWidth 10, LDart1.X -7 and a
		' side waist length of 5, the width is 3 + 5 = 8.
		gdBWaistLength = Abs(-gdBodyWidth - LDart1.X) + LINELENGTH(RDart1, BSideWaist)


		dpP1.X = BSideHip.X
		dpP1.Y = BSideHip.Y + 0.25#

		' Closure 21 draws the side waist-to-hip as a marking instead of a cut line.
		Select Case udtStyle.LClosure
			Case 21
				Call DrawMarkings(BSideWaist, (BSideHip))
			Case Else
				Call AddLineBP(BSideWaist, (BSideHip))
		End Select

		If udtStyle.HemlineSweep = 3 Then
			BSideHem.X = BSideHip.X - 1
		Else
			BSideHem.X = BSideHip.X
		End If
		BSideHem.Y = 0
		Call AddLineBP(BSideHip, BSideHem)

		Call FilledRectangleMarking((BSideHip))

		dpP1.X = LDart1.X
		dpP1.Y = 0

		If udtStyle.HemlineTreatment > 0 Then
			Call AddLineBP(BSideHem, (dpP1))
		Else
			Call DrawHemline(BSideHem, (dpP1))
		End If
		' The back hem total adds the side back hem, the back piece hem from gdHemLength and
		' gdBHemlineExt.
		gdBHemline = LINELENGTH(BSideHem, (dpP1)) + gdHemLength + gdBHemlineExt

		If udtSetting.SeamAll > 0 Then
			Call AddSeams(112, modLayerConstants.colLBack, True)
			Call DrawStraightSideBackHemline(LDart1.X, BSideHip, 0)
			Call AddSeams(113, modLayerConstants.colLSBack, True)
		End If

		dpP0.X = -(gdBodyWidth - 0.5)
		dpP0.Y = CbWaistPt.Y - 4
		gsPieceName = "Skirt Back"
		Call DrawText((dpP0), 112)

		dpP0.X = -(gdBodyWidth - 5)
		dpP0.Y = CbWaistPt.Y - 4
		gsPieceName = "Skirt Side Back"
		Call DrawText((dpP0), 113)

		' Both offsets are taken from FSideHip.X as GetSkirtDimensions set it at the start of this
		' routine: 6 left for the side back and 9 left for the back.
		dpP0.X = (FSideHip.X) - 6
		dpP0.Y = 0
		Call SeparatePieces(113, (dpP0))

		dpP0.X = (FSideHip.X) - 9
		dpP0.Y = 0
		Call SeparatePieces(112, (dpP0))

	End Sub
	''' <summary>
	''' Draws one skirt panel as piece 108. It is FWaist wide at the waist, widens to FHip at hip
	''' level, flares 2 more on each side at the hem, and ends in a point 3 below the hem. It then
	''' draws the matching facing through EightPanelFacing. Errors go to GeneralError.
	''' </summary>
	Friend Sub PanelSkirtFront()
		Try

			Call GetLayer(iLayerNum, colLayerColor, 1)
			Dim lWidth As Double = udtSetting.FinLength + 3

			Call GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)
			Call CalcOneFrontSkirtDartPoint(RDart1, LDart1, DartPt1)


			'MAIN
			FHip = Math.Abs(FSideHip.X)

			' For garment types 3 and 16, WaistFit 2 or a missing front or back torso dart sets
			' the waist to the average of the two stitched waist lengths, with the hip equal to
			' it. For example, 30 and 28 give 29 with no hip flare.
			If (giGarmentType = 3 Or giGarmentType = 16) Then
				If udtStyle.WaistFit = 2 Then

					FWaist = (gdFStWaistLen + gdBStWaistLen) / 2
					FHip = FWaist

				End If

				If udtStyle.NumFTorsoDarts = 0 Or udtStyle.NumBTorsoDarts = 0 Then

					'Loose
					FWaist = (gdFStWaistLen + gdBStWaistLen) / 2
					FHip = FWaist

				End If
			End If

			' For waist styles 3, 12 and 15, FWaist ends up equal to FHip.
			Select Case udtStyle.LWaist
				Case 3, 12, 15
					FWaist = (gdFStWaistLen + gdBStWaistLen) / 2
					FWaist = FHip
			End Select

			gdFWaistLength = FWaist
			gdBWaistLength = BWaist

			' DartPt1.Y holds the hip level, HipDepth below the side waist.
			DartPt1.Y = FSideWaist.Y - udtSetting.HipDepth

			' The side waist sits half of FWaist left of the centre front, and the side hip half
			' of the hip excess further out. With CF at 0, FWaist 14 and FHip 18, they land at -7
			' and -9, and DartPt.X is 2.
			FSideWaist.X = CfWaistPt.X - FWaist / 2
			FSideWaist.Y = CfWaistPt.Y

			FSideHip.X = FSideWaist.X - (FHip - FWaist) / 2

			Dim DartPt As Point2d
			DartPt.X = (FHip - FWaist) / 2

			' DartPt takes FSideHip.Y before the next line moves FSideHip to the hip level, so
			' this order must stay.
			DartPt.Y = FSideHip.Y
			FSideHip.Y = DartPt1.Y

			' Both hem corners flare 2 beyond their hip points: FSideHem at FSideHip.X - 2 and
			' HipPt at DartPt.X + 2, both at Y = 0.
			FSideHem.X = FSideHip.X - 2
			FSideHem.Y = 0

			Dim HipPt As Point2d
			HipPt.X = DartPt.X + 2
			HipPt.Y = FSideHem.Y

			Call AddLineBP((CfWaistPt), (FSideWaist))

			bReturnVal = gActiveCAD.Last(glEHandle0)

			' The XData value 7 is attached to the waist line only if Last found it as the newest
			' entity.
			If bReturnVal Then Call SetNumCopiesXData(glEHandle0, 7)

			Call AddLineBP(FSideWaist, FSideHip)
			Call AddLineBP((DartPt), CfWaistPt)
			Call AddLineBP((FSideHip), FSideHem)
			Call AddLineBP((DartPt), (HipPt))

			Call FilledRectangleMarking(FSideHip)
			Call FilledRectangleMarking(DartPt)

			'GRAINLINE
			dpP0.X = FSideWaist.X / 2
			dpP0.Y = CfWaistPt.Y - 2
			dpP1.X = FSideWaist.X / 2
			dpP1.Y = FSideHem.Y

			Call DrawGrainline((dpP0), (dpP1))

			dpP0.X = FSideWaist.X / 2
			' The hem point lies 3 below the hem on the grainline, so the panel ends in a point.
			dpP0.Y = FSideHem.Y - 3
			Call AddLineBP(FSideHem, (dpP0))
			Call AddLineBP(HipPt, (dpP0))

			Call FilledCircleMarking(FSideHem)
			Call FilledCircleMarking(HipPt)


			If udtSetting.SeamAll > 0 Then
				Call AddSeams(108, modLayerConstants.colLFront, True)
			End If

			dpP0.X = FSideHip.X + 1
			dpP0.Y = CfWaistPt.Y - 4
			gsPieceName = "Panel"
			Call DrawStyleText((dpP0), 108)

			' The hip and hem points are passed ByVal, so changes EightPanelFacing makes to them
			' stay inside it.
			Call EightPanelFacing(FSideHip, FSideHem, DartPt, HipPt)

		Catch ex As Exception
			Call GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
		End Try

	End Sub
	''' <summary>
	''' Draws the panel facing as piece 129 on layer 13. Each side is cut FacingWidth along from the
	''' hem toward the hip, the top edge joins the two cut points, and the bottom repeats the
	''' panel's point 3 below the hem midpoint. Sari types may place it lower. Reassigning the ByVal
	''' parameters changes only local copies.
	''' </summary>
	Friend Sub EightPanelFacing(ByVal FSideHip As modStructures.Point2d, ByVal FSideHem As modStructures.Point2d, ByVal RFSideHip As modStructures.Point2d, ByVal RFSideHem As modStructures.Point2d)

		Try

			Call GetLayer(iLayerNum, colLayerColor, 13)

			'front waistband facing
			Call Locate((FSideHem), (FSideHip), udtSetting.FacingWidth, FSideHip)
			Call AddLineBP(FSideHip, FSideHem)

			bReturnVal = gActiveCAD.Last(glEHandle0)

			If bReturnVal Then Call SetNumCopiesXData(glEHandle0, 7)

			Call Locate((RFSideHem), (RFSideHip), udtSetting.FacingWidth, RFSideHip)
			Call AddLineBP(RFSideHip, RFSideHem)

			'hemline facing
			Call LocateMid((FSideHem), RFSideHem, dpP0)
			' The point 3 below the hem midpoint matches the pointed hem of the panel.
			dpP0.Y = dpP0.Y - 3
			Call AddLineBP((FSideHem), (dpP0))
			Call AddLineBP((RFSideHem), (dpP0))

			Call AddLineBP((FSideHip), (RFSideHip))

			Call FilledCircleMarking(FSideHem)
			Call FilledCircleMarking(RFSideHem)

			'GRAINLINE
			dpP0.X = (FSideHip.X) / 2
			dpP0.Y = FSideHip.Y - 0.25#
			dpP1.X = (FSideHip.X) / 2
			dpP1.Y = FSideHem.Y - 1

			Call DrawGrainline((dpP0), (dpP1))

			If udtSetting.SeamAll > 0 Then
				Call AddSeams(129, modLayerConstants.colFacingFront, True)
			End If

			dpP0.X = FSideHip.X + 1
			dpP0.Y = FSideHip.Y - 1
			gsPieceName = "Panel Facing"
			Call DrawText((dpP0), 129)

			'This bit moves the backing up on saris.  Code assumes it is on the back

			Select Case giGarmentType


				' For garment type 20 with upper style "Anarkali", the facing also moves down by
				' FinLength + 4, for example -44 for a FinLength of 40; every case moves it 8 left
				' of the hip point.
				Case 20
					dpP0.X = FSideHip.X - 8
					If udtStyleText.UStyle = "Anarkali" Then

						dpP0.Y = -((udtSetting.FinLength + 4))

					Else

						dpP0.Y = 0
					End If
				Case Else
					dpP0.X = FSideHip.X - 8
					dpP0.Y = 0
			End Select

			Call SeparatePieces(129, (dpP0))

		Catch ex As Exception
			Call GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
		End Try
	End Sub

#End Region

End Module
