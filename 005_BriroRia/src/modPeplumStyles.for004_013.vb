' modPeplumStyles routines of modPeplumStyles.vb that 004, 013 also compile each (linked).
Option Strict Off
Option Explicit On

Partial Module modPeplumStyles

	''' <summary>
	''' Drafts the petal-shaped front peplum on layer 131. The centre-front waist starts at
	''' FExtension, the side seam's shape depends on WaistFit and on how FinLength compares with
	''' HipDepth, and an arc runs from the centre-front waist down to the side hem. Seams, the label
	''' and the piece offset are added last. FExtension, FSideHip, FSideHem, dpP0 and dpP1 are
	''' module-level fields, so their values stay set after the call.
	''' </summary>
	Friend Sub PetalPeplumFront(ByVal FSideWaist As modStructures.Point2d, ByVal FHip As Double)

		' The layer and colour are set before anything is drawn, so every entity below lands on
		' layer 131, which AddSeams, DrawText and SeparatePieces then take by that same number.
		gActiveCAD.SetLayer(-1, 131)
		gActiveCAD.SetColor(-1, colYFront)

		GetExtensions(FExtension, BExtension)
        ' Closure types 11 and 12 zero the front extension, so the centre-front edge and the hem
        ' arc start at X = 0.
        If udtStyle.UClosure = 12 Or udtStyle.UClosure = 11 Then FExtension = 0
		' The piece is drawn downward from the waist at Y = 0, so the finished length is negated;
		' FinLength 6 puts the hem at Y = -6.
		FrontFinLength = -udtSetting.FinLength
		HemAllowance = udtSetting.SeamAll
        ' A belted front lowers the side waist point by the belt width before any line uses it.
        If udtStyle.BeltedFront Then FSideWaist.Y = FSideWaist.Y - udtSetting.BeltWidth

		' FSideHip sits at hip depth below the waist; FSideHip1 shares its X but sits 0.25 above
		' the hem level (FinLength 6 gives Y = -5.75) and serves as the middle point of the side
		' arcs.
		FSideHip.X = -FHip
		FSideHip.Y = -udtSetting.HipDepth
		FSideHip1.X = FSideHip.X
		FSideHip1.Y = FrontFinLength + 0.25

		FSideHem.X = -FHip
		FSideHem.Y = FrontFinLength

		dpP0.X = FExtension
		dpP0.Y = udtSetting.RaiseWaist
		AddLineBP(dpP0, FSideWaist)

        ' WaistFit 3 takes a straight side seam from the waist directly to the hem, whatever the
        ' hip depth.
        If udtStyle.WaistFit = 3 Then
            AddLineBP(FSideWaist, FSideHem)
        Else
            ' This branch covers peplums ending at least 1 above hip depth; HipDepth 8 with
            ' FinLength 6 comes here.
            If udtSetting.FinLength <= udtSetting.HipDepth - 1 Then
                ' X values are negative, so this tests whether the side waist lies further out
                ' than the hem. That case, and a near-vertical side within 0.1, get a straight
                ' line; otherwise the side curves through FSideHip1.
                If FSideWaist.X < FSideHem.X Then
                    AddLineBP(FSideWaist, FSideHip)
                ElseIf System.Math.Abs(FSideHem.X - FSideWaist.X) < 0.1 Then
                    AddLineBP(FSideWaist, FSideHip)
                Else
                    AddArcBP(FSideWaist, FSideHip1, FSideHem)
                End If
            Else
                ' CInt rounds half to even, so HipDepth 8.5 becomes 8 and FinLength 8 takes the
                ' single side arc here.
                If udtSetting.FinLength = CInt(udtSetting.HipDepth) Then
                    AddArcBP(FSideWaist, FSideHip1, FSideHem)
                Else
                    ' Peplums longer than hip depth curve from the waist to the hip through a
                    ' point 0.25 above it, then run straight down to the hem.
                    dpP0.X = FSideHip.X
                    dpP0.Y = FSideHip.Y + 0.25
                    AddArcBP(FSideWaist, dpP0, FSideHip)
                    AddLineBP(FSideHip, FSideHem)
                End If
            End If
        End If

        ' The hem arc starts at the same centre-front waist point used for the waistline, passes
        ' just below the waist at Y = -0.25, and ends at the side hem.
        dpP0.X = FExtension
        dpP0.Y = udtSetting.RaiseWaist

        ' This test uses HipDepth itself, not HipDepth - 1 as above. Peplums up to hip depth pull
        ' the arc's middle point 0.1 left of the extension line.
        If udtSetting.FinLength <= udtSetting.HipDepth Then
            dpP1.X = FExtension - 0.1
            dpP1.Y = -0.25
            AddArcBP(dpP0, dpP1, FSideHem)
        Else
            dpP1.X = FExtension
            dpP1.Y = -0.25
            AddArcBP(dpP0, dpP1, FSideHem)
        End If

        ' Seam allowances are added only for a positive SeamAll, after every outline entity exists
        ' on layer 131.
        If udtSetting.SeamAll > 0 Then AddSeams(131, colYFront, True)

        dpP0.X = -4
        dpP0.Y = -2
        ' gsPieceName is set just before DrawText, which receives only a point and a layer.
        gsPieceName = "Peplum Front"
        DrawText(dpP0, 131)

        ' A Cummerbund midriff moves the piece 8 down instead of 4.
        Select Case udtStyleText.MidriffStyle
            Case "Cummerbund"
                dpP0.X = 0
                dpP0.Y = -8
            Case Else
                dpP0.X = 0
                dpP0.Y = -4
        End Select

        SeparatePieces(131, dpP0)

	End Sub

	''' <summary>
	''' Drafts the scarf peplum front on layer 131. The centre-front edge comes from
	''' PeplumFrontExtension; the side runs from the waist to a point found by Locate, then straight
	''' down to the hem, and a hem line runs back to centre front.
	''' </summary>
	Friend Sub ScarfPeplumFront(ByVal FSideWaist As modStructures.Point2d)

		gActiveCAD.SetLayer(-1, 131)
		gActiveCAD.SetColor(-1, colYFront)

		GetExtensions(FExtension, BExtension)
		' Front neckline 13 removes the extension before PeplumFrontExtension receives it.
		If udtStyle.FNeckline = 13 Then FExtension = 0
		FrontFinLength = -udtSetting.FinLength
		HemAllowance = udtSetting.SeamAll
		Dim dWaistRaised As Double = udtSetting.RaiseWaist
        If udtStyle.BeltedFront Then FSideWaist.Y = FSideWaist.Y - udtSetting.BeltWidth

        PeplumFrontExtension(FrontFinLength, FExtension)

		' The incoming X is replaced by the front waist length, so only the passed Y (after any
		' belt drop) is kept.
		FSideWaist.X = -gdFWaistLength
		Dim Point1 As modStructures.Point2d
		' Point1 starts at half the hip circumference and at 0.67 of the drop (FinLength 9 gives Y
		' = -6.03) before Locate is given the side waist, this point and FinLength, with Point1 as
		' its output.
		Point1.X = -(udtMeas.HipCir / 2)
		Point1.Y = FrontFinLength * 0.67
        Locate(FSideWaist, Point1, udtSetting.FinLength, Point1)

		' The side hem sits directly below the located point.
		FSideHem.X = Point1.X
		FSideHem.Y = FrontFinLength

		' Layer 131 and colYFront are set again after the PeplumFrontExtension call, so the lines
		' below land on layer 131 whatever that call left active.
		gActiveCAD.SetLayer(-1, 131)
		gActiveCAD.SetColor(-1, colYFront)

		CfWaistPt.X = 0
		CfWaistPt.Y = dWaistRaised
		AddLineBP(CfWaistPt, FSideWaist)
        AddLineBP(FSideWaist, Point1)
		AddLineBP(Point1, FSideHem)

        FilledRectangleMarking(Point1)

		dpP0.X = 0
		dpP0.Y = FrontFinLength
		AddLineBP(dpP0, FSideHem)

		If udtSetting.SeamAll > 0 Then AddSeams(131, colYFront, True)

		dpP0.X = -4
		dpP0.Y = -2
		gsPieceName = "Peplum Front"
		DrawText(dpP0, 131)

		' The offset is taken from the module-level FHip as it stands from earlier work; this
		' routine never sets it.
		dpP0.X = FHip * 1.25
		dpP0.Y = -4
        SeparatePieces(131, dpP0)

    End Sub

	''' <summary>
	''' Drafts the scarf peplum back on layer 132. X is measured from the centre back at
	''' -gdBodyWidth, and the steps mirror ScarfPeplumFront.
	''' </summary>
	Friend Sub ScarfPeplumBack(ByVal BSideWaist As modStructures.Point2d)

		gActiveCAD.SetLayer(-1, 132)
		gActiveCAD.SetColor(-1, colYBack)

		' Declared Integer, so a fractional FinLength is rounded half to even: 6.5 becomes -6.
		' Locate below still gets the unrounded FinLength.
		Dim BackFinLength As Integer

		BackFinLength = -udtSetting.FinLength
		HemAllowance = udtSetting.SeamAll
        If udtStyle.BeltedBack Then BSideWaist.Y = BSideWaist.Y - udtSetting.BeltWidth

        ' BExtension is the module-level value from an earlier GetExtensions call, since this
        ' routine never calls GetExtensions.
        PeplumBackExtension(BackFinLength, BExtension, HemAllowance)

		BSideWaist.X = -(gdBodyWidth - gdBWaistLength)
		Dim Point1 As modStructures.Point2d
        Point1.X = -(gdBodyWidth - (udtMeas.HipCir / 2))
		Point1.Y = BackFinLength * 0.67
        Locate(BSideWaist, Point1, udtSetting.FinLength, Point1)

		BSideHem.X = Point1.X
		BSideHem.Y = BackFinLength

		' Unlike the front, the back waistline is drawn at the side waist's Y rather than at
		' RaiseWaist.
		dpP0.X = -gdBodyWidth
		dpP0.Y = BSideWaist.Y
		AddLineBP(dpP0, BSideWaist)
		AddLineBP(BSideWaist, Point1)

        FilledRectangleMarking(Point1)

		AddLineBP(Point1, BSideHem)
		dpP0.X = -gdBodyWidth
		dpP0.Y = BackFinLength
		AddLineBP(dpP0, BSideHem)

		If udtSetting.SeamAll > 0 Then AddSeams(132, colYBack, True)

		dpP0.X = -(gdBodyWidth - 2)
		dpP0.Y = -2
		gsPieceName = "Peplum Back"
		DrawText(dpP0, 132)

		dpP0.X = gdBackXOffset
		dpP0.Y = -4
		SeparatePieces(132, dpP0)

	End Sub

	''' <summary>
	''' Draws the centre-back edge of the back peplum by closure type. Types 1 and 2 draw a plain
	''' line. Types 3 and 4 draw a centre-back line plus an extension box of width BExtension with
	''' hem and hem-seam lines. Every other type draws a centre-back line stretched by SeamAll at
	''' both ends.
	''' </summary>
	Friend Sub PeplumBackExtension(ByVal BackFinLength As Double, ByVal BExtension As Double, ByVal HemAllowance As Double)

		Select Case udtStyle.BClosure
			Case 1, 2
				dpP0.X = -gdBodyWidth
				dpP0.Y = BackFinLength
				dpP1.X = -gdBodyWidth
                dpP1.Y = udtSetting.RaiseWaist
				AddLineBP(dpP0, dpP1)
				Exit Sub
			Case 3, 4
				dpP0.X = -gdBodyWidth
				dpP0.Y = BackFinLength
				dpP1.X = -gdBodyWidth
                dpP1.Y = udtSetting.RaiseWaist
				DrawCB(dpP0, dpP1)

                ' The outer edge of the extension lies BExtension beyond the centre back; with
                ' gdBodyWidth 10 and BExtension 1.5 it is at X = -11.5.
                dpP0.X = -(gdBodyWidth + BExtension)
                dpP0.Y = udtSetting.RaiseWaist
                dpP1.X = -(gdBodyWidth + BExtension)
                dpP1.Y = BackFinLength
				AddLineBP(dpP0, dpP1)

				dpP0.X = -gdBodyWidth
                dpP0.Y = udtSetting.RaiseWaist
                dpP1.X = -(gdBodyWidth + BExtension)
                dpP1.Y = udtSetting.RaiseWaist
				AddLineBP(dpP0, dpP1)

				dpP0.X = -gdBodyWidth
				dpP0.Y = BackFinLength
				dpP1.X = -(gdBodyWidth + BExtension)
				dpP1.Y = BackFinLength
				DrawHemline(dpP0, dpP1)

				If udtSetting.SeamAll > 0 Then
					' The hem seam lines reach SeamAll past the extension (X = -12.125 for SeamAll
					' 0.625) and sit HemAllowance below the hem.
					dpP0.X = -(gdBodyWidth + BExtension + udtSetting.SeamAll)
					dpP0.Y = BackFinLength - HemAllowance
					dpP1.X = -gdBodyWidth
					dpP1.Y = BackFinLength - HemAllowance
					DrawHemlineSeam(dpP0, dpP1)

					dpP0.X = -(gdBodyWidth + BExtension + udtSetting.SeamAll)
					dpP0.Y = BackFinLength
					dpP1.X = -(gdBodyWidth + BExtension + udtSetting.SeamAll)
					dpP1.Y = BackFinLength - HemAllowance
					DrawHemlineSeam(dpP0, dpP1)
				End If

			Case Else
				dpP0.X = -gdBodyWidth
				dpP0.Y = BackFinLength - udtSetting.SeamAll
				dpP1.X = -gdBodyWidth
                dpP1.Y = udtSetting.RaiseWaist + udtSetting.SeamAll
                DrawCB(dpP0, dpP1)
                If udtStyle.CbBoxPleat = False Then
                    ' Only when Last reports success is the handle in glEHandle0, taken as the
                    ' centre-back line just drawn, tagged as a mirror line; a box pleat skips the
                    ' tag.
                    bReturnVal = gActiveCAD.Last(glEHandle0)
                    If bReturnVal Then SetMirrorLineXData(glEHandle0)
                End If
		End Select


	End Sub

End Module
