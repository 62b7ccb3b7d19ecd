' modSkirtStyles routines of modSkirtStyles.10.vb that 004 also compile (linked).
Option Strict Off
Option Explicit On

Partial Module modSkirtStyles

	''' <summary>
	''' Draws the front skirt on layer 108, then the back through FlouncedSkirtBack, and last the
	''' flounce piece. The flounce height used for that piece is worked out here from the part of
	''' the leg below the hip.
	''' </summary>
	Friend Sub FlouncedSkirtFront()
		' Holds both the tier spacing and the height passed to the flounce routine. It stays 0
		' when NumTiers is not 1, 2 or 3, and the hem then stays on Y = 0.
		Dim dFlounceHeight As Double

		Try
			gActiveCAD.SetLayer(-1, 108)

			gActiveCAD.SetColor(-1, colLFront)

			' Garment type 3 reads the dress dimensions and any other type reads the skirt
			' dimensions. The waist, hip and centre-front points they fill feed every later step.
			Select Case giGarmentType
				Case 3
					Call GetDressSkirtDimensions(FSideWaist, BSideWaist, CfWaistPt, CbWaistPt, FSideHip, BSideHip, FWaist, BWaist, FCwd, BCwd, FDart, BDart)
				Case Else
					Call GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)
			End Select

			' LWaist 3 draws an elastic casing and LWaist 8 draws elastic darts. Otherwise the
			' front waist dart count picks a dart routine; with no darts a plain waist line is
			' drawn and its length is kept in gdFWaistLength.
			Select Case udtStyle.LWaist
				Case 3
					Call DrawSkirtFrontCasing((CfWaistPt), (FSideWaist), (FSideHip))
				Case 8
					Call DrawElasticFrontSkirtDarts(FSideWaist, RDart1, LDart1, DartPt1, RDart2, LDart2, DartPt2)
				Case Else
					If udtStyle.NumFWaistDarts = 1 Then
						Call DrawOneFrontSkirtDart()
					ElseIf udtStyle.NumFWaistDarts = 2 Then
						Call DrawTwoFrontSkirtDarts()
					ElseIf udtStyle.NumFWaistDarts = 3 Then
						Call DrawThreeFrontSkirtDarts()
					Else
						AddLineBP(CfWaistPt, FSideWaist)
						gdFWaistLength = LINELENGTH(CfWaistPt, FSideWaist)
					End If
			End Select

			' Layer 108 and the front colour are set again, so what follows lands on the front
			' layer whatever the waist routines left active.
			gActiveCAD.SetLayer(-1, 108)

			gActiveCAD.SetColor(-1, colLFront)

			' The side hem starts on the hem line Y = 0, straight below the side hip. LegLength is
			' the vertical drop from the waist to that line; for example, a waist at Y 24 gives
			' 24.
			FSideHem.X = FSideHip.X
			FSideHem.Y = 0#

			dpP0.X = 0#
			dpP0.Y = CfWaistPt.Y
			dpP1.X = 0#
			dpP1.Y = FSideHem.Y
			LegLength = LINELENGTH(dpP0, dpP1)
			Select Case udtStyle.NumTiers

				Case 1

					' The length below the hip is split into NumTiers + 2 equal parts, and the
					' body ends at the last point located. This leaves one part of the old hem
					' depth below it. Example: LegLength 24 and HipDepth 8 give (24 - 8) / 3 =
					' 5.33, which puts P0 5.33 and P1 10.67 below the hip line.
					dFlounceHeight = (LegLength - udtSetting.HipDepth) / 3

					dpP0.X = 0#
					dpP0.Y = CfWaistPt.Y - udtSetting.HipDepth
					dpP1.X = 0#
					dpP1.Y = FSideHem.Y
					' Locate is given distances of one and two flounce heights, measured from the
					' hip-level centre-front point toward the hem point.
					Call Locate((dpP0), (dpP1), dFlounceHeight, P0)
					Call Locate((dpP0), (dpP1), dFlounceHeight * 2, P1)

					dpP0.X = 0#
					dpP0.Y = FSideHip.Y
					' A marking is drawn across the piece at hip level, then one at each tier
					' point above the new hem, from centre front to the side.
					Call DrawMarkings((dpP0), (FSideHip))
					dpP0.X = FSideHip.X
					dpP0.Y = P0.Y
					Call DrawMarkings((P0), (dpP0))

					' The side hem is raised to the lowest tier point, so the side seam and
					' hemline stop where the flounce joins.
					FSideHem.X = FSideHip.X
					FSideHem.Y = P1.Y
					Call DrawCF((CfWaistPt), (P1))

					' Gets the entity added most recently, the centre-front line from DrawCF, and
					' tags it with mirror-line data.
					bReturnVal = gActiveCAD.Last(glEHandle0)
					If bReturnVal = True Then
						Call SetMirrorLineXData(glEHandle0)
					End If

					' Short centre-front extensions are drawn, one SeamAll above the waist and one
					' SeamAll below the new hem.
					dpP0.X = CfWaistPt.X
					dpP0.Y = CfWaistPt.Y + udtSetting.SeamAll

					DrawCF(CfWaistPt, dpP0)

					dpP0.X = CfWaistPt.X
					dpP0.Y = P1.Y - udtSetting.SeamAll
					DrawCF(P1, dpP0)

				Case 2

					' Two tiers: the length below the hip is split into 4 parts, three points are
					' located, and the body ends at P2.
					dFlounceHeight = (LegLength - udtSetting.HipDepth) / 4

					dpP0.X = 0#
					dpP0.Y = CfWaistPt.Y - udtSetting.HipDepth
					dpP1.X = 0#
					dpP1.Y = FSideHem.Y
					Call Locate((dpP0), (dpP1), dFlounceHeight, P0)
					Call Locate((dpP0), (dpP1), dFlounceHeight * 2, P1)
					Call Locate((dpP0), (dpP1), dFlounceHeight * 3, P2)

					dpP0.X = 0#
					dpP0.Y = FSideHip.Y
					Call DrawMarkings((dpP0), (FSideHip))
					dpP0.X = FSideHip.X
					dpP0.Y = P0.Y
					Call DrawMarkings((P0), (dpP0))
					dpP0.X = FSideHip.X
					dpP0.Y = P1.Y
					Call DrawMarkings((P1), (dpP0))

					FSideHem.X = FSideHip.X
					FSideHem.Y = P2.Y
					Call DrawCF((CfWaistPt), (P2))

					bReturnVal = gActiveCAD.Last(glEHandle0)
					If bReturnVal = True Then
						Call SetMirrorLineXData(glEHandle0)
					End If

					dpP0.X = CfWaistPt.X
					dpP0.Y = CfWaistPt.Y + udtSetting.SeamAll

					DrawCF(CfWaistPt, dpP0)

					dpP0.X = CfWaistPt.X
					dpP0.Y = P2.Y - udtSetting.SeamAll
					DrawCF(P2, dpP0)

				Case 3

					' Three tiers: the length below the hip is split into 5 parts, four points are
					' located, and the body ends at P3.
					dFlounceHeight = (LegLength - udtSetting.HipDepth) / 5

					dpP0.X = 0#
					dpP0.Y = CfWaistPt.Y - udtSetting.HipDepth
					dpP1.X = 0#
					dpP1.Y = FSideHem.Y
					Call Locate((dpP0), (dpP1), dFlounceHeight, P0)
					Call Locate((dpP0), (dpP1), dFlounceHeight * 2, P1)
					Call Locate((dpP0), (dpP1), dFlounceHeight * 3, P2)
					Call Locate((dpP0), (dpP1), dFlounceHeight * 4, P3)

					dpP0.X = 0#
					dpP0.Y = FSideHip.Y
					Call DrawMarkings((dpP0), (FSideHip))
					dpP0.X = FSideHip.X
					dpP0.Y = P0.Y
					Call DrawMarkings((P0), (dpP0))
					dpP0.X = FSideHip.X
					dpP0.Y = P1.Y
					Call DrawMarkings((P1), (dpP0))
					dpP0.X = FSideHip.X
					dpP0.Y = P2.Y
					Call DrawMarkings((P2), (dpP0))

					FSideHem.X = FSideHip.X
					FSideHem.Y = P3.Y
					Call DrawCF((CfWaistPt), (P3))

					bReturnVal = gActiveCAD.Last(glEHandle0)
					If bReturnVal = True Then
						Call SetMirrorLineXData(glEHandle0)
					End If

					dpP0.X = CfWaistPt.X
					dpP0.Y = CfWaistPt.Y + udtSetting.SeamAll

					DrawCF(CfWaistPt, dpP0)

					dpP0.X = CfWaistPt.X
					dpP0.Y = P3.Y - udtSetting.SeamAll
					DrawCF(P3, dpP0)

			End Select

			' WaistFit 3 gives one straight side seam from waist to hem. Otherwise an arc runs
			' from waist to hip through a point 0.25 above the hip, then a straight line runs from
			' hip to hem.
			Select Case udtStyle.WaistFit
				Case 3
					AddLineBP(FSideWaist, FSideHem)
				Case Else
					dpP1.X = FSideHip.X
					dpP1.Y = FSideHip.Y + 0.25
					Call AddArcBP((FSideWaist), (dpP1), (FSideHip))
					AddLineBP(FSideHip, FSideHem)
			End Select

			Call FilledRectangleMarking((FSideHip))

			' The hemline runs from the side hem to centre front, and its drawn length is kept in
			' gdFHemline.
			dpP1.X = 0#
			dpP1.Y = FSideHem.Y
			AddLineBP(FSideHem, dpP1)
			gdFHemline = LINELENGTH(FSideHem, dpP1)

			' Seams are added only for a positive allowance, and the centre-front waist extension
			' is drawn once more before AddSeams.
			If udtSetting.SeamAll > 0 Then
				dpP0.X = CfWaistPt.X
				dpP0.Y = CfWaistPt.Y + udtSetting.SeamAll

				Call DrawCF(CfWaistPt, dpP0)

				Call AddSeams(108, colLFront, True)
			End If

			' The piece label sits at half the hip width, 4 below the waist.
			dpP0.X = FSideHip.X / 2
			dpP0.Y = CfWaistPt.Y - 4
			gsPieceName = "Skirt Front"

			Call DrawStyleText(dpP0, 108)

			' The back is drawn before the flounce. An exception thrown there reaches this
			' method's handler, so the flounce is then skipped.
			FlouncedSkirtBack()

			' The flounce style text picks the routine, and any other text draws no flounce. Petal
			' also gets the front width |FSideHip.X| and the back width gdBodyWidth -
			' |BSideHip.X|; for example, gdBodyWidth 20 and BSideHip.X -10 give 10.
			Select Case udtStyleText.SkirtFlounce
				Case "Circular"
					CircularRuffles(dFlounceHeight)
				Case "Gathered"
					StraightRuffles(dFlounceHeight)
				Case "Pleated"
					KnifePleatedHem(dFlounceHeight)
				Case "Handkerchief"
					HandkerchiefFlounce(dFlounceHeight)
				Case "Petal"
					PetalHemline(dFlounceHeight, Math.Abs(FSideHip.X), gdBodyWidth - Math.Abs(BSideHip.X))
			End Select

		Catch ex As Exception
			' The error is reported with the method name, and any entities already added stay in
			' the drawing.
			Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
			GeneralError(sProcName, ex)
		End Try
	End Sub

End Module
