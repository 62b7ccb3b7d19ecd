' modPeplumStyles routines of modPeplumStyles.vb that 004 also compile (linked).
Option Strict Off
Option Explicit On

Partial Module modPeplumStyles

	''' <summary>
	''' Draws the straight peplum front on layer 131. It draws a waist line from centre front to the
	''' side waist, then a side seam whose shape depends on WaistFit and on how FinLength compares
	''' with HipDepth. A hem, optional seam allowances and a label follow, and the layer is passed
	''' to SeparatePieces. Y is 0 at the waist and negative below it, and X is 0 at centre front and
	''' negative toward the side. FSideWaist is passed ByVal, so the belt adjustment below changes
	''' only this routine's copy.
	''' </summary>
	Friend Sub StraightPeplumFront(ByVal FSideWaist As modStructures.Point2d, ByVal FHip As Double)

		gActiveCAD.SetLayer(-1, 131)
		gActiveCAD.SetColor(-1, colYFront)

		' GetExtensions fills the module-level FExtension and BExtension. PeplumFrontExtension
		' uses FExtension further down to size the closure overlap.
		GetExtensions(FExtension, BExtension)
		' Negating FinLength puts the hem below the waist. For example, FinLength 8 gives a hem at
		' Y = -8.
		FrontFinLength = -udtSetting.FinLength
		HemAllowance = udtSetting.SeamAll
        Dim dWaistRaised As Double = udtSetting.RaiseWaist
        ' With a belted front, only the side waist point is lowered by BeltWidth. The centre-front
        ' waist point below still uses RaiseWaist.
        If udtStyle.BeltedFront Then FSideWaist.Y = FSideWaist.Y - udtSetting.BeltWidth

        ' The centre-front edge is drawn before the Split adjustment, so it receives the
        ' unadjusted hem depth. For Split it ends at (-2, FinLength below the waist).
        PeplumFrontExtension(FrontFinLength, FExtension)

        ' Split raises the side hem by 2. Example: -8 becomes -6, so the hem line drawn later from
        ' (-2, -6 - 2 = -8) starts exactly where the Split centre-front edge ended.
        If udtStyleText.PeplumStyle = "Split" Then FrontFinLength = FrontFinLength + 2
		' FSideHip sits on the hip line at hip depth. FSideHip1 shares its X but sits 0.25 above
		' the hem, and serves as the middle point of the three-point side arcs.
		FSideHip.X = -FHip
		FSideHip.Y = -udtSetting.HipDepth
		FSideHip1.X = FSideHip.X
		FSideHip1.Y = FrontFinLength + 0.25

		FSideHem.X = -FHip
		FSideHem.Y = FrontFinLength

		gActiveCAD.SetLayer(-1, 131)
		gActiveCAD.SetColor(-1, colYFront)

		CfWaistPt.X = 0
		CfWaistPt.Y = dWaistRaised
		' The waist runs from centre front, raised by RaiseWaist, to the side waist at whatever Y
		' the caller supplied.
		AddLineBP(CfWaistPt, FSideWaist)

        ' WaistFit 3 gives a single straight side seam from waist to hem, with no hip shaping.
        If udtStyle.WaistFit = 3 Then
            AddLineBP(FSideWaist, FSideHem)
        Else
            ' This branch is for a peplum ending at least one unit above hip depth (for example,
            ' FinLength 6 with HipDepth 8). It uses a straight line to the hip point when the side
            ' waist is farther from centre front than the hem, or within 0.1 of it, and otherwise
            ' an arc through FSideHip1 to the hem.
            If udtSetting.FinLength <= udtSetting.HipDepth - 1 Then
                If FSideWaist.X < FSideHem.X Then
                    AddLineBP(FSideWaist, FSideHip)
                ElseIf System.Math.Abs(FSideHem.X - FSideWaist.X) < 0.1 Then
                    AddLineBP(FSideWaist, FSideHip)
                Else
                    AddArcBP(FSideWaist, FSideHip1, FSideHem)
                End If
            Else
                ' CInt rounds HipDepth before the comparison. For example, HipDepth 8.4 with
                ' FinLength 8 takes the arc to the hem. Longer peplums get an arc to the hip,
                ' through a point 0.25 above it, and then a straight line from the hip down to the
                ' hem.
                If udtSetting.FinLength = CInt(udtSetting.HipDepth) Then
                    AddArcBP(FSideWaist, FSideHip1, FSideHem)
                Else
                    dpP0.X = FSideHip.X
                    dpP0.Y = FSideHip.Y + 0.25
                    AddArcBP(FSideWaist, dpP0, FSideHip)
                    AddLineBP(FSideHip, FSideHem)
                End If
            End If
        End If

        ' The hem line ends at the side hem. For Split it starts at (-2, FrontFinLength - 2), the
        ' end of the angled centre-front edge. For other styles it starts at centre front at hem
        ' depth.
        Select Case udtStyleText.PeplumStyle
            Case "Split"
                dpP0.X = -2
                dpP0.Y = FrontFinLength - 2
                AddLineBP(dpP0, FSideHem)
            Case Else
                dpP0.X = 0
                dpP0.Y = FrontFinLength
                AddLineBP(dpP0, FSideHem)

        End Select

		' Seam allowances are added only when SeamAll is positive. A zero or negative setting
		' leaves the bare outline.
		If udtSetting.SeamAll > 0 Then AddSeams(131, colYFront, True)

		dpP0.X = -4
		dpP0.Y = -2
		' The piece name goes into the shared gsPieceName just before DrawText places the label at
		' (-4, -2) on layer 131.
		gsPieceName = "Peplum Front"
		DrawText(dpP0, 131)

        ' dpP0 becomes the point passed to SeparatePieces. A Cummerbund midriff uses Y -8, and
        ' every other style uses -4.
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
	''' Draws the straight peplum back on layer 132 by the same rules as the front, measured from
	''' centre back at X = -gdBodyWidth. BHip is the distance from centre back to the side hip. For
	''' example, gdBodyWidth 20 and BHip 9 put the side at X = -11. BSideWaist is ByVal, so the belt
	''' adjustment stays local.
	''' </summary>
	Friend Sub StraightPeplumBack(ByVal BSideWaist As modStructures.Point2d, ByVal BHip As Double)

		gActiveCAD.SetLayer(-1, 132)
		gActiveCAD.SetColor(-1, colYBack)

		Dim dWaistRaised As Double
		' BackFinLength is a local Integer that hides any module-level variable of that name.
		' Under Option Strict Off the negated FinLength is rounded on assignment, for example -7.5
		' becomes -8 by banker's rounding.
		Dim BackFinLength As Integer

		BackFinLength = -udtSetting.FinLength
		HemAllowance = udtSetting.SeamAll
		dWaistRaised = udtSetting.RaiseWaist

        ' Unlike the front, the Split rise of 2 is applied before the extension call.
        ' PeplumBackExtension therefore receives the raised hem depth.
        If udtStyleText.PeplumStyle = "Split" Then BackFinLength = BackFinLength + 2

        If udtStyle.BeltedBack Then BSideWaist.Y = BSideWaist.Y - udtSetting.BeltWidth

        PeplumBackExtension(BackFinLength, BExtension, HemAllowance)

		' The hip and hem points share X = BHip - gdBodyWidth. BSideHip1 sits 0.25 above the hem
		' and is the middle point for the arcs.
		BSideHip.X = -(gdBodyWidth - BHip)
		BSideHip.Y = -udtSetting.HipDepth
		BSideHip1.X = BSideHip.X
        BSideHip1.Y = BackFinLength + 0.25

		BSideHem.X = -(gdBodyWidth - BHip)
		BSideHem.Y = BackFinLength

		dpP0.X = -gdBodyWidth
		dpP0.Y = dWaistRaised
		' The waist runs from centre back, raised by RaiseWaist, to the side waist.
		AddLineBP(dpP0, BSideWaist)
        ' WaistFit 3 gives a straight side seam with no hip shaping.
        If udtStyle.WaistFit = 3 Then
            AddLineBP(BSideWaist, BSideHem)
        Else
            ' This is the same length test as the front, but the X comparison is mirrored because
            ' the back side lies to the right of centre back. A side waist to the right of the hip
            ' guide point gets a straight line to the hip, and anything else gets an arc to the
            ' hem. There is no 0.1 tolerance case here.
            If udtSetting.FinLength <= udtSetting.HipDepth - 1 Then
                If BSideWaist.X > BSideHip1.X Then
                    AddLineBP(BSideWaist, BSideHip)
                Else
                    AddArcBP(BSideWaist, BSideHip1, BSideHem)

                End If
            Else
                ' FinLength equal to the rounded HipDepth gives an arc straight to the hem. Longer
                ' peplums get an arc to the hip, through a point 0.25 above it, plus a line to the
                ' hem.
                If udtSetting.FinLength = CInt(udtSetting.HipDepth) Then
                    AddArcBP(BSideWaist, BSideHip1, BSideHem)
                Else
                    dpP0.X = BSideHip.X
                    dpP0.Y = BSideHip.Y + 0.25
                    AddArcBP(BSideWaist, dpP0, BSideHip)
                    AddLineBP(BSideHip, BSideHem)
                End If
            End If
        End If

        ' The hem line runs from centre back at BackFinLength (after the Split rise) to the side
        ' hem.
        dpP0.X = -gdBodyWidth
        dpP0.Y = BackFinLength
        AddLineBP(dpP0, BSideHem)

		If udtSetting.SeamAll > 0 Then AddSeams(132, colYBack, True)

		' The label sits 2 units inside centre back, 2 below the waist.
		dpP0.X = -(gdBodyWidth - 2)
		dpP0.Y = -2
		gsPieceName = "Peplum Back"
		DrawText(dpP0, 132)

        ' The back moves by gdBackXOffset in X, with the same -8 / -4 Y split as the front.
        Select Case udtStyleText.MidriffStyle
            Case "Cummerbund"
                dpP0.X = gdBackXOffset
                dpP0.Y = -8
            Case Else
                dpP0.X = gdBackXOffset
                dpP0.Y = -4
        End Select

		SeparatePieces(132, dpP0)

	End Sub

	''' <summary>
	''' Draws the gathered peplum as two rectangles, the front on layer 131 and the back on layer
	''' 132. Each is as wide as a quarter of the eased waist times the gather ratio and reaches
	''' FinLength below the raised waist. No body points are used, since the gathers take up the
	''' fullness. The front may carry a closure extension, and the back never does.
	''' </summary>
	Friend Sub GatheredPeplum()

		gActiveCAD.SetLayer(-1, 131)
		gActiveCAD.SetColor(-1, colYFront)

		GetExtensions(FExtension, BExtension)

		Dim nGatherWaist As Double

		' Example: WaistCir 28, WaistEase 1 and RuffleGathers 2 give 2 * 29 / 4 = 14.5. The front
		' then spans X 0 to -14.5.
		nGatherWaist = udtSetting.RuffleGathers * (udtMeas.WaistCir + udtSetting.WaistEase) / 4
		FrontFinLength = -udtSetting.FinLength
		HemAllowance = udtSetting.SeamAll

        ' Closures 1, 2, 7 and 13 add a strip from X 0 to FExtension, right of centre front. The
        ' strip gets a CF marker, a separately drawn hem, and hand-drawn hem seam lines. All other
        ' closures draw only a plain centre-front line.
        Select Case udtStyle.UClosure
            Case 1, 2, 7, 13
                dpP0.X = 0
                dpP0.Y = FrontFinLength
                dpP1.X = 0
                dpP1.Y = udtSetting.RaiseWaist
                DrawCF(dpP0, dpP1)

                dpP0.X = FExtension
                dpP0.Y = udtSetting.RaiseWaist
                dpP1.X = FExtension
                dpP1.Y = FrontFinLength
                AddLineBP(dpP0, dpP1)

                dpP0.X = 0
                dpP0.Y = udtSetting.RaiseWaist
                dpP1.X = FExtension
                dpP1.Y = udtSetting.RaiseWaist
                AddLineBP(dpP0, dpP1)

                dpP0.X = 0
                dpP0.Y = FrontFinLength
                dpP1.X = FExtension
                dpP1.Y = FrontFinLength
                DrawHemline(dpP0, dpP1)

                ' The strip's hem seam lines are offset down by HemAllowance and out by SeamAll.
                ' HemAllowance was set from SeamAll above, so both offsets are equal.
                If udtSetting.SeamAll > 0 Then
                    dpP0.X = FExtension + udtSetting.SeamAll
                    dpP0.Y = FrontFinLength - HemAllowance
                    dpP1.X = 0
                    dpP1.Y = FrontFinLength - HemAllowance
                    DrawHemlineSeam(dpP0, dpP1)

                    dpP0.X = FExtension + udtSetting.SeamAll
                    dpP0.Y = FrontFinLength
                    dpP1.X = FExtension + udtSetting.SeamAll
                    dpP1.Y = FrontFinLength - HemAllowance
                    DrawHemlineSeam(dpP0, dpP1)
                End If
            Case Else
                dpP0.X = 0
                dpP0.Y = FrontFinLength
                dpP1.X = 0
                dpP1.Y = udtSetting.RaiseWaist
                AddLineBP(dpP0, dpP1)
        End Select

        ' These three lines form the waist, the side at X = -nGatherWaist, and the hem. Together
        ' with the centre-front edge above, they close the front rectangle.
        dpP0.X = 0
        dpP0.Y = udtSetting.RaiseWaist
        dpP1.X = -nGatherWaist
        dpP1.Y = udtSetting.RaiseWaist
        AddLineBP(dpP0, dpP1)

        dpP0.X = -nGatherWaist
        dpP0.Y = udtSetting.RaiseWaist
        dpP1.X = -nGatherWaist
        dpP1.Y = FrontFinLength
        AddLineBP(dpP0, dpP1)

        dpP0.X = -nGatherWaist
        dpP0.Y = FrontFinLength
        dpP1.X = 0
        dpP1.Y = FrontFinLength
        AddLineBP(dpP0, dpP1)

        ' The front layer gets its seams and is passed to SeparatePieces before the layer is
        ' switched to 132 for the back.
        If udtSetting.SeamAll > 0 Then AddSeams(131, colYFront, False)

        Select Case udtStyleText.MidriffStyle
            Case "Cummerbund"
                dpP0.X = 0
                dpP0.Y = -8
            Case Else
                dpP0.X = 0
                dpP0.Y = -4
        End Select

        SeparatePieces(131, dpP0)

		' The back rectangle reuses nGatherWaist and FrontFinLength, so it has the same size as
		' the front minus any extension.
		gActiveCAD.SetLayer(-1, 132)
		gActiveCAD.SetColor(-1, colYBack)

		dpP0.X = -nGatherWaist
		dpP0.Y = udtSetting.RaiseWaist
		dpP1.X = -nGatherWaist
		dpP1.Y = FrontFinLength
		AddLineBP(dpP0, dpP1)

		dpP0.X = 0
		dpP0.Y = udtSetting.RaiseWaist
		dpP1.X = -nGatherWaist
		dpP1.Y = udtSetting.RaiseWaist
		AddLineBP(dpP0, dpP1)

		dpP0.X = 0
		dpP0.Y = udtSetting.RaiseWaist
		dpP1.X = 0
		dpP1.Y = FrontFinLength
		AddLineBP(dpP0, dpP1)

		dpP0.X = -nGatherWaist
		dpP0.Y = FrontFinLength
		dpP1.X = 0
		dpP1.Y = FrontFinLength
		AddLineBP(dpP0, dpP1)

		If udtSetting.SeamAll > 0 Then AddSeams(132, colYBack, False)

        Select Case udtStyleText.MidriffStyle
            Case "Cummerbund"
                ' The back offset is 1.5 rectangle widths to the left. For example, a width of
                ' 14.5 gives X = -21.75.
                dpP0.X = -(nGatherWaist * 1.5)
                dpP0.Y = -8
            Case Else
                dpP0.X = -(nGatherWaist * 1.5)
                dpP0.Y = -4
        End Select

        SeparatePieces(132, dpP0)

	End Sub

	''' <summary>
	''' Draws a circle-cut peplum covering front and back as one piece on layer 131. An inner waist
	''' semicircle of radius HipRadius and an outer hem arc share the centre (FinRadius, FinRadius).
	''' The two are joined by straight edges of length FinLength + RaiseWaist along the horizontal
	''' through that centre. Either edge can carry a closure extension, the right one chosen by
	''' UClosure and the left one by BClosure.
	''' </summary>
	Friend Sub CircularPeplum()

		gActiveCAD.SetLayer(-1, 131)
		gActiveCAD.SetColor(-1, colYFront)

		GetExtensions(FExtension, BExtension)

		' FinRadius is an Integer, so FinLength is rounded when copied. For example, 7.6 becomes
		' 8, which moves the circle centre.
		Dim FinRadius As Integer
		Dim HipRadius As Double
		Dim dFrontCircLength As Double

        FinRadius = udtSetting.FinLength


        ' The total is twice the sum of the front and back waist lengths, which is the full waist
        ' when each is a quarter. For example, (6 + 8) * 2 = 28.
        dFrontCircLength = (((gdFWaistLength) + (gdBWaistLength)) * 2)

		' Dividing by 2π gives the radius whose semicircle is half the total. For 28, HipRadius ≈
		' 4.456 and the arc from left through bottom to right measures about 14.
		HipRadius = dFrontCircLength / 6.28318530717958
		' The shared gdFWaistLength and gdBWaistLength are overwritten with equal quarters. In the
		' 6 and 8 example both become 7, and any routine reading them later sees these values.
		gdFWaistLength = dFrontCircLength / 4
		gdBWaistLength = dFrontCircLength / 4


		' The three points are the left end, the lowest point and the right end of the waist
		' semicircle around the centre.
		dpP0.X = FinRadius - HipRadius
		dpP0.Y = FinRadius
		dpP1.X = FinRadius
		dpP1.Y = FinRadius - HipRadius
		dpP2.X = FinRadius + HipRadius
		dpP2.Y = FinRadius
		AddArcBP(dpP0, dpP1, dpP2)

        ' The right edge runs outward from X = centre + HipRadius. Closures 1, 2, 7 and 13 also
        ' draw a CF marker and an extension box FExtension high above that edge, while other
        ' closures draw a plain line.
        Select Case udtStyle.UClosure
            Case 1, 2, 7, 13
                dpP0.X = FinRadius + HipRadius
                dpP0.Y = FinRadius
                dpP1.X = FinRadius + HipRadius + udtSetting.FinLength + udtSetting.RaiseWaist
                dpP1.Y = FinRadius
                DrawCF(dpP0, dpP1)

                dpP0.X = FinRadius + HipRadius
                dpP0.Y = FinRadius + FExtension
                dpP1.X = FinRadius + HipRadius + udtSetting.FinLength + udtSetting.RaiseWaist
                dpP1.Y = FinRadius + FExtension
                AddLineBP(dpP0, dpP1)

                dpP0.X = FinRadius + HipRadius
                dpP0.Y = FinRadius + FExtension
                dpP1.X = FinRadius + HipRadius
                dpP1.Y = FinRadius
                AddLineBP(dpP0, dpP1)

                dpP0.X = FinRadius + HipRadius + udtSetting.FinLength + udtSetting.RaiseWaist
                dpP0.Y = FinRadius + FExtension
                dpP1.X = FinRadius + HipRadius + udtSetting.FinLength + udtSetting.RaiseWaist
                dpP1.Y = FinRadius
                AddLineBP(dpP0, dpP1)
            Case Else
                dpP0.X = FinRadius + HipRadius
                dpP0.Y = FinRadius
                dpP1.X = FinRadius + HipRadius + udtSetting.FinLength + udtSetting.RaiseWaist
                dpP1.Y = FinRadius
                AddLineBP(dpP0, dpP1)
        End Select


        ' The left edge mirrors the right. BClosure 3 and 4 draw a marker and an extension box
        ' BExtension high, and other values draw a plain line.
        Select Case udtStyle.BClosure
            Case 3, 4
                dpP0.X = FinRadius - HipRadius
                dpP0.Y = FinRadius
                dpP1.X = FinRadius - HipRadius - udtSetting.FinLength - udtSetting.RaiseWaist
                dpP1.Y = FinRadius
                DrawCF(dpP0, dpP1)

                dpP0.X = FinRadius - HipRadius
                dpP0.Y = FinRadius + BExtension
                dpP1.X = FinRadius - (HipRadius + udtSetting.FinLength + udtSetting.RaiseWaist)
                dpP1.Y = FinRadius + BExtension
                AddLineBP(dpP0, dpP1)

                dpP0.X = FinRadius - HipRadius
                dpP0.Y = FinRadius + BExtension
                dpP1.X = FinRadius - HipRadius
                dpP1.Y = FinRadius
                AddLineBP(dpP0, dpP1)

                dpP0.X = FinRadius - (HipRadius + udtSetting.FinLength + udtSetting.RaiseWaist)
                dpP0.Y = FinRadius + BExtension
                dpP1.X = FinRadius - (HipRadius + udtSetting.FinLength + udtSetting.RaiseWaist)
                dpP1.Y = FinRadius
                AddLineBP(dpP0, dpP1)
            Case Else
                dpP0.X = FinRadius - HipRadius
                dpP0.Y = FinRadius
                dpP1.X = FinRadius - HipRadius - udtSetting.FinLength - udtSetting.RaiseWaist
                dpP1.Y = FinRadius
                AddLineBP(dpP0, dpP1)
        End Select

		' The outer hem arc passes from the far end of the left edge through a middle point to the
		' far end of the right edge.
		dpP0.X = FinRadius - HipRadius - udtSetting.FinLength - udtSetting.RaiseWaist
		dpP0.Y = FinRadius
		dpP1.X = FinRadius
		dpP1.Y = FinRadius - HipRadius - udtSetting.FinLength + udtSetting.RaiseWaist
		dpP2.X = FinRadius + HipRadius + udtSetting.FinLength + udtSetting.RaiseWaist
		dpP2.Y = FinRadius
		AddArcBP(dpP0, dpP1, dpP2)

        ' The label is placed 5 right of and 5 below the circle centre.
        dpP0.X = FinRadius + 5
        dpP0.Y = FinRadius - 5
        gsPieceName = "Peplum Front and Back"
        DrawText(dpP0, 131)

		If udtSetting.SeamAll > 0 Then AddSeams(131, colYFront, True)

		' The offset uses the module-level FHip, which this routine never sets, so it holds
		' whatever an earlier caller left there.
		dpP0.X = -(FHip * 2)
		dpP0.Y = -udtSetting.FinLength * 2
		SeparatePieces(131, dpP0)

	End Sub

	''' <summary>
	''' Draws a graduated front peplum on layer 131 that is longer at the side than at centre front.
	''' The side points are first laid out 2 wider than the hip, with the side hem 2.5 below the hem
	''' depth. Each side point is then recomputed by LinePt, keeping its distance from a control
	''' point at centre front hip depth and using the negated angle from CalcAngle. The waist, side
	''' seam and hem are then drawn through the moved points.
	''' </summary>
	Friend Sub GraduatedPeplumFront(ByVal FSideWaist As modStructures.Point2d, ByVal FHip As Double)

		gActiveCAD.SetLayer(-1, 131)
		gActiveCAD.SetColor(-1, colYFront)

		GetExtensions(FExtension, BExtension)
		Dim DartControlPoint As modStructures.Point2d


		' A peplum shorter than HipDepth + 1 is forced to that length, so HipDepth 8 and FinLength
		' 6 give -9. Longer ones get their lengths from GetSkirtFinLength.
		If udtSetting.FinLength < udtSetting.HipDepth + 1 Then
			FrontFinLength = -(udtSetting.HipDepth + 1)
		Else
			GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength, 0)
		End If

        ' With a belted front, only this copy of the side waist is lowered by BeltWidth.
        If udtStyle.BeltedFront Then FSideWaist.Y = FSideWaist.Y - udtSetting.BeltWidth
		HemAllowance = udtSetting.SeamAll


        ' Both dart legs are placed at the same point (0, RaiseWaist). DartControlPoint sits
        ' directly below them at hip depth, and dAngle is computed from these three points.
        FUDartPoint.X = 0
        WaistLeftDart.X = FUDartPoint.X
        WaistLeftDart.Y = udtSetting.RaiseWaist
        WaistRightDart.X = FUDartPoint.X
        WaistRightDart.Y = udtSetting.RaiseWaist
        DartControlPoint.X = FUDartPoint.X
        DartControlPoint.Y = -(udtSetting.HipDepth)

		' FSideHip1 sits 0.25 above the hip line and guides the waist-to-hip arc. FSideHem is 2.5
		' below FrontFinLength, which produces the graduation.
		FSideHip.X = -(FHip + 2)
		FSideHip.Y = -udtSetting.HipDepth
		FSideHip1.X = -(FHip + 2)
        FSideHip1.Y = -(udtSetting.HipDepth - 0.25)
		FSideHem.X = -(FHip + 2)
		FSideHem.Y = FrontFinLength - 2.5

		' Each side point is recomputed from its own distance to the control point, so all four
		' keep their spacing from that point.
		dAngle = CalcAngle(DartControlPoint, WaistRightDart, WaistLeftDart)
		LegLength = LINELENGTH(DartControlPoint, FSideWaist)
		LinePt(DartControlPoint, FSideWaist, LegLength, -dAngle, FSideWaist)
		LegLength = LINELENGTH(DartControlPoint, FSideHip)
		LinePt(DartControlPoint, FSideHip, LegLength, -dAngle, FSideHip)
		LegLength = LINELENGTH(DartControlPoint, FSideHip1)
		LinePt(DartControlPoint, FSideHip1, LegLength, -dAngle, FSideHip1)
        LegLength = LINELENGTH(DartControlPoint, FSideHem)
		LinePt(DartControlPoint, FSideHem, LegLength, -dAngle, FSideHem)

        ' The centre-front edge is drawn after the fin length is final, so it uses the clamped or
        ' computed value.
        PeplumFrontExtension(FrontFinLength, FExtension)

        ' dpP1 is a guide 0.25 toward the side at waist height, used as the arc's middle point.
        dpP0.X = 0
        dpP0.Y = udtSetting.RaiseWaist
        dpP1.X = -0.25
        dpP1.Y = udtSetting.RaiseWaist

        ' For FDarts 1 or 2, LocatePtArc repositions FSideWaist using the module-level FWaistLen.
        Select Case udtStyle.FDarts
            Case 1, 2
                LocatePtArc(dpP0, dpP1, FSideWaist, FWaistLen, FSideWaist)
        End Select

        ' The waist is drawn as a straight line only when the side waist ends up exactly at the
        ' centre-front waist height. Any difference produces an arc.
        If dpP0.Y = FSideWaist.Y Then
            AddLineBP(dpP0, FSideWaist)
        Else
            AddArcBP(dpP0, dpP1, FSideWaist)
        End If


        ' This uses the same side test as the straight front, but the arc ends at the hip. The
        ' hip-to-hem part is always a separate straight line.
        If FSideWaist.X < FSideHem.X Then
            AddLineBP(FSideWaist, FSideHip)
        ElseIf System.Math.Abs(FSideHem.X - FSideWaist.X) < 0.1 Then
            AddLineBP(FSideWaist, FSideHip)
        Else
            AddArcBP(FSideWaist, FSideHip1, FSideHip)
        End If

        AddLineBP(FSideHip, FSideHem)

        ' The hem arc runs from centre front at FrontFinLength to the lower, moved side hem, with
        ' a guide point 0.25 toward the side.
        dpP0.X = 0
        dpP0.Y = FrontFinLength
        dpP1.X = -0.25
        dpP1.Y = FrontFinLength
        AddArcBP(dpP0, dpP1, FSideHem)


        If udtSetting.SeamAll > 0 Then AddSeams(131, colYFront, True)

        dpP0.X = -4
        dpP0.Y = -2
        gsPieceName = "Peplum Front"
        DrawText(dpP0, 131)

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
	''' Draws the graduated back on layer 132. A real dart of width BWDart, placed from
	''' FDartPosition, sets the angle used by LinePt to move the side points. The hem depth is taken
	''' from the shared FrontFinLength. Beyond centre back the piece gains a strip 6 units wide with
	''' marking lines at 0, 2 and 4 and a centre-back line at 6, and its hem lies 5 below
	''' FrontFinLength.
	''' </summary>
	Friend Sub GraduatedPeplumBack(ByVal BSideWaist As modStructures.Point2d, ByVal BHip As Double)

		gActiveCAD.SetLayer(-1, 132)
		gActiveCAD.SetColor(-1, colYBack)

		Dim DartControlPoint As modStructures.Point2d


        ' The fin length is written into FrontFinLength, not a back variable, so the front and
        ' back share this value.
        If udtSetting.FinLength < udtSetting.HipDepth + 1 Then
            FrontFinLength = -(udtSetting.HipDepth + 1)
        Else
            GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength, 0)
        End If
		HemAllowance = udtSetting.SeamAll
        If udtStyle.BeltedBack Then BSideWaist.Y = BSideWaist.Y - udtSetting.BeltWidth


        ' The dart width is the hip less 0.75 less the module-level BWaist. For example, BHip 10
        ' and BWaist 7 give 2.25.
        BWDart = BHip - 0.75 - (BWaist)

        ' Example: gdBodyWidth 20, FDartPosition 3 and BWDart 2.25 put the dart legs at X -17 and
        ' -14.75. The control point at hip depth lands at X -15.875.
        WaistLeftDart.X = -(gdBodyWidth - udtSetting.FDartPosition)
        WaistLeftDart.Y = udtSetting.RaiseWaist
        WaistRightDart.X = -(gdBodyWidth - udtSetting.FDartPosition - BWDart)
        WaistRightDart.Y = udtSetting.RaiseWaist
        DartControlPoint.X = -(gdBodyWidth - (udtSetting.FDartPosition) - BWDart / 2)
        DartControlPoint.Y = -(udtSetting.HipDepth)

        BSideHip.X = -(gdBodyWidth - (BHip + 2))
		BSideHip.Y = -udtSetting.HipDepth
        BSideHip1.X = BSideHip.X
        BSideHip1.Y = BSideHip.Y + 0.25

		BSideHem.X = -(gdBodyWidth - (BHip + 2))
		BSideHem.Y = FrontFinLength - 2.5

		' The angle is passed positive here, where the front passes it negated, because the back
		' points lie on the other side of their control point.
		dAngle = CalcAngle(DartControlPoint, WaistRightDart, WaistLeftDart)
		LegLength = LINELENGTH(DartControlPoint, BSideWaist)
		LinePt(DartControlPoint, BSideWaist, LegLength, dAngle, BSideWaist)
        LegLength = LINELENGTH(DartControlPoint, BSideHip1)
        LinePt(DartControlPoint, BSideHip1, LegLength, dAngle, BSideHip1)
        LegLength = LINELENGTH(DartControlPoint, BSideHip)
		LinePt(DartControlPoint, BSideHip, LegLength, dAngle, BSideHip)
        LegLength = LINELENGTH(DartControlPoint, BSideHem)
		LinePt(DartControlPoint, BSideHem, LegLength, dAngle, BSideHem)

        ' Three marking lines run from the raised waist to 5 below FrontFinLength, at centre back
        ' and at 2 and 4 beyond it.
        dpP0.X = -gdBodyWidth
        dpP0.Y = udtSetting.RaiseWaist
        dpP1.X = -gdBodyWidth
        dpP1.Y = FrontFinLength - 5
        DrawMarkings(dpP0, dpP1)

        dpP0.X = -(gdBodyWidth + 2)
        dpP0.Y = udtSetting.RaiseWaist
        dpP1.X = -(gdBodyWidth + 2)
        dpP1.Y = FrontFinLength - 5
        DrawMarkings(dpP0, dpP1)

        dpP0.X = -(gdBodyWidth + 4)
        dpP0.Y = udtSetting.RaiseWaist
        dpP1.X = -(gdBodyWidth + 4)
        dpP1.Y = FrontFinLength - 5
        DrawMarkings(dpP0, dpP1)

        ' The outer centre-back line is extended by SeamAll at both ends. The last entity's handle
        ' is tagged with SetMirrorLineXData only if gActiveCAD.Last succeeded.
        dpP0.X = -(gdBodyWidth + 6)
        dpP0.Y = udtSetting.RaiseWaist + udtSetting.SeamAll
        dpP1.X = -(gdBodyWidth + 6)
        dpP1.Y = FrontFinLength - 5 - udtSetting.SeamAll
        DrawCB(dpP0, dpP1)
        bReturnVal = gActiveCAD.Last(glEHandle0)
        If bReturnVal Then SetMirrorLineXData(glEHandle0)

        ' The bottom and top lines close the 6-unit strip between centre back and the outer line.
        dpP0.X = -(gdBodyWidth + 6)
        dpP0.Y = FrontFinLength - 5
        dpP1.X = -gdBodyWidth
        dpP1.Y = FrontFinLength - 5
        AddLineBP(dpP0, dpP1)

        dpP0.X = -gdBodyWidth
        dpP0.Y = udtSetting.RaiseWaist
        dpP1.X = -(gdBodyWidth + 6)
        dpP1.Y = udtSetting.RaiseWaist
        AddLineBP(dpP0, dpP1)

        ' The back waist is always an arc, with a guide 0.25 toward the side. FDarts 1 or 2 let
        ' LocatePtArc move BSideWaist using the module-level BWaistLen.
        dpP0.X = -gdBodyWidth
        dpP0.Y = udtSetting.RaiseWaist
        dpP1.X = -(gdBodyWidth - 0.25)
        dpP1.Y = udtSetting.RaiseWaist

        Select Case udtStyle.FDarts
            Case 1, 2
                LocatePtArc(dpP0, dpP1, BSideWaist, BWaistLen, BSideWaist)
        End Select
        AddArcBP(dpP0, dpP1, BSideWaist)

        ' A side waist to the right of the hip guide gets a straight line to the hip, and
        ' otherwise an arc through BSideHip1. In both cases the seam continues straight to the
        ' hem.
        If BSideWaist.X > BSideHip1.X Then
            AddLineBP(BSideWaist, BSideHip)
        Else
            AddArcBP(BSideWaist, BSideHip1, BSideHip)
        End If

        AddLineBP(BSideHip, BSideHem)


        ' The hem arc starts at centre back, 5 below FrontFinLength, so it meets the bottom of the
        ' strip.
        dpP0.X = -gdBodyWidth
        dpP0.Y = FrontFinLength - 5
        dpP1.X = -(gdBodyWidth - 0.25)
        dpP1.Y = FrontFinLength - 5
        AddArcBP(dpP0, dpP1, BSideHem)

        If udtSetting.SeamAll > 0 Then AddSeams(132, colYBack, True)

        dpP0.X = -(gdBodyWidth - 2)
        dpP0.Y = -2
        gsPieceName = "Peplum Back"
        DrawText(dpP0, 132)
        Select Case udtStyleText.MidriffStyle
            Case "Cummerbund"
                ' The offset X comes from the module-level FHip rather than a back measurement.
                dpP0.X = -FHip
                dpP0.Y = -8
            Case Else
                dpP0.X = -FHip
                dpP0.Y = -4

        End Select
        SeparatePieces(132, dpP0)

    End Sub

	''' <summary>
	''' Draws one flat rectangle on layer 108 for a knife-pleated peplum, labelled "Front/Back" and
	''' "Cut 2". It spans half the eased waist plus one pleat width per pleat, less 1, and is
	''' FinLength + RaiseWaist tall. X runs from 0 to rLast and Y from 0 up to FrontLength. Pleat
	''' centre and leg lines are spaced evenly across it.
	''' </summary>
	Friend Sub PeplumKnifePleatedSkirt()

        Dim FrontLength, rLast, WaistCir As Double
        Dim PleatWidth, PleatSpacing, PleatOffset As Double
		Dim NumPleats, PleatCount As Integer
        Dim Pt As modStructures.Point2d

        gActiveCAD.SetLayer(-1, 108)
        gActiveCAD.SetColor(-1, colLFront)

        GetExtensions(FExtension, 0)
		' WaistCir here is half the eased waist. For example, (28 + 2) / 2 = 15.
		WaistCir = (udtMeas.WaistCir + udtSetting.WaistEase) / 2
		FrontLength = udtSetting.FinLength + udtSetting.RaiseWaist
		' Half the style's pleat count, less one, is stored in an Integer. For example, 12 gives
		' 5, and an odd count such as 9 gives 3.5, which rounds to 4.
		NumPleats = (udtStyle.NumPleats / 2) - 1
		PleatWidth = udtSetting.PleatWidth
		PleatSpacing = WaistCir / (NumPleats + 1)
		' Example: 15 + (5 + 1) * 1 - 1 = 20 for PleatWidth 1.
		rLast = WaistCir + (NumPleats + 1) * PleatWidth - 1

		' Closures 1, 2 and 7 add an extension box FExtension wide beyond rLast and mark centre
		' front at rLast. Closure 3 draws a plain edge there, and other closures add nothing at
		' rLast.
		Select Case udtStyle.UClosure
            Case 1, 2, 7

                dpP0.X = rLast
                dpP0.Y = FrontLength
                dpP1.X = rLast + FExtension
                dpP1.Y = FrontLength
                AddLineBP(dpP0, dpP1)

                dpP0.X = rLast + FExtension
                dpP0.Y = 0
                dpP1.X = rLast + FExtension
                dpP1.Y = FrontLength
                AddLineBP(dpP0, dpP1)

                dpP0.X = rLast
                dpP0.Y = 0
                dpP1.X = rLast + FExtension
                dpP1.Y = 0
                AddLineBP(dpP0, dpP1)

                dpP0.X = rLast
                dpP0.Y = FrontLength
                dpP1.X = rLast
                dpP1.Y = 0
                DrawCF(dpP0, dpP1)

            Case 3
                dpP0.X = rLast
                dpP0.Y = FrontLength
                dpP1.X = rLast
                dpP1.Y = 0
                AddLineBP(dpP0, dpP1)

        End Select

        ' These are the left edge at X 0, the top at FrontLength and the bottom at Y 0.
        dpP0.X = 0
        dpP0.Y = FrontLength
        dpP1.X = 0
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        dpP0.X = 0
        dpP0.Y = FrontLength
        dpP1.X = rLast
        dpP1.Y = FrontLength
        AddLineBP(dpP0, dpP1)

        dpP0.X = rLast
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)
        'Draw waist dart

        dpP0.X = udtSetting.PleatWidth / 2
        dpP0.Y = 0
        dpP1.X = udtSetting.PleatWidth / 2
        dpP1.Y = FrontLength
        DrawDartLeg(dpP0, dpP1)

		dpP0.X = rLast - udtSetting.PleatWidth / 2
		dpP0.Y = FrontLength
		dpP1.X = rLast - udtSetting.PleatWidth / 2
		dpP1.Y = 0
		' Pleat centres start at rLast / NumPleats. When NumPleats is 0 the loop below does not
		' run.
		Pt.X = rLast / NumPleats
		Pt.Y = FrontLength
		' Each pleat gets a centre line and two legs half a pleat width either side. PleatOffset
		' starts at 0 and grows by rLast / (NumPleats + 1). For rLast 20 and 5 pleats, the centres
		' fall at 4, 7.33, 10.67, 14 and 17.33.
		For PleatCount = 1 To NumPleats
			dpP0.X = Pt.X + PleatOffset
			dpP0.Y = FrontLength
			dpP1.X = Pt.X + PleatOffset
			dpP1.Y = 0
            DrawPleatCenter(dpP0, dpP1)

			dpP0.X = Pt.X - udtSetting.PleatWidth / 2 + PleatOffset
			dpP0.Y = FrontLength
			dpP1.X = Pt.X - udtSetting.PleatWidth / 2 + PleatOffset
			dpP1.Y = 0
            DrawDartLeg(dpP0, dpP1)

			dpP0.X = Pt.X + udtSetting.PleatWidth / 2 + PleatOffset
			dpP0.Y = FrontLength
			dpP1.X = Pt.X + udtSetting.PleatWidth / 2 + PleatOffset
			dpP1.Y = 0
            DrawDartLeg(dpP0, dpP1)

			PleatOffset += rLast / (NumPleats + 1)
		Next PleatCount
        ' Seams are added here without the SeamAll check the other pieces use.
        AddSeams(108, colLFront, False)

        dpP0.X = 10
        dpP0.Y = FrontLength - 2
        gsPieceName = "Front/Back"
        DrawStyleText(dpP0, 108)
        ' The "Cut 2" text goes 3 units below the style text and is drawn at angle 0.
        dpP0.Y = dpP0.Y - 3

        gsPieceName = "Cut 2"
		DrawTextToAngle(dpP0, 0)

        Select Case udtStyleText.MidriffStyle
            Case "Cummerbund"
                ' The piece is offset left by its full width, and down by its height plus 8 for a
                ' Cummerbund or plus 5 otherwise.
                dpP0.X = -rLast
                dpP0.Y = -(FrontLength + 8)
            Case Else
                dpP0.X = -rLast
                dpP0.Y = -(FrontLength + 5)
        End Select
        SeparatePieces(108, dpP0)

	End Sub

	''' <summary>
	''' Draws the centre-front edge of a peplum front down to the hem Y it is given. Its parameters
	''' hide the module-level FrontFinLength and FExtension, so the caller's values are used. A
	''' Split peplum gets only an angled edge from (-2, hem) to the raised centre-front waist and
	''' returns before any closure handling.
	''' </summary>
	Friend Sub PeplumFrontExtension(ByVal FrontFinLength As Double, ByVal FExtension As Double)

		Select Case udtStyleText.PeplumStyle
			Case "Split"
				dpP0.X = -2
				dpP0.Y = FrontFinLength
				dpP1.X = 0
                dpP1.Y = udtSetting.RaiseWaist
				AddLineBP(dpP0, dpP1)
				Exit Sub
		End Select

		Select Case udtStyle.UClosure
			' Closures 0 and 5 draw only a centre-front line, extended by SeamAll beyond both hem
			' and waist. Unless CbBoxPleat is set, that line is tagged as a mirror line when
			' gActiveCAD.Last returns its handle.
			Case 0, 5
				dpP0.X = 0
				dpP0.Y = FrontFinLength - udtSetting.SeamAll
				dpP1.X = 0
                dpP1.Y = udtSetting.RaiseWaist + udtSetting.SeamAll
                DrawCF(dpP0, dpP1)
                If udtStyle.CbBoxPleat = False Then
                    bReturnVal = gActiveCAD.Last(glEHandle0)
                    If bReturnVal Then SetMirrorLineXData(glEHandle0)

                End If
			' Closure 8 draws an extension box three times FExtension wide. For example,
			' FExtension 1.5 gives 4.5.
			Case 8
				dpP0.X = 0
				dpP0.Y = FrontFinLength
				dpP1.X = 0
				dpP1.Y = udtSetting.RaiseWaist
				DrawCF(dpP0, dpP1)

				dpP0.X = FExtension * 3
				dpP0.Y = udtSetting.RaiseWaist
				dpP1.X = FExtension * 3
				dpP1.Y = FrontFinLength
				AddLineBP(dpP0, dpP1)

				dpP0.X = 0
				dpP0.Y = udtSetting.RaiseWaist
				dpP1.X = FExtension * 3
				dpP1.Y = udtSetting.RaiseWaist
				AddLineBP(dpP0, dpP1)

				dpP0.X = 0
				dpP0.Y = FrontFinLength
				dpP1.X = FExtension * 3
				dpP1.Y = FrontFinLength
				AddLineBP(dpP0, dpP1)

			' These closures draw an extension box FExtension wide to the right of centre front,
			' with a CF marker on the fold.
			Case 1, 2, 7, 13, 14
				dpP0.X = 0
				dpP0.Y = FrontFinLength
				dpP1.X = 0
                dpP1.Y = udtSetting.RaiseWaist
                DrawCF(dpP0, dpP1)

				dpP0.X = FExtension
                dpP0.Y = udtSetting.RaiseWaist
                dpP1.X = FExtension
				dpP1.Y = FrontFinLength
				AddLineBP(dpP0, dpP1)

				dpP0.X = 0
                dpP0.Y = udtSetting.RaiseWaist
                dpP1.X = FExtension
                dpP1.Y = udtSetting.RaiseWaist
				AddLineBP(dpP0, dpP1)

				dpP0.X = 0
				dpP0.Y = FrontFinLength
				dpP1.X = FExtension
				dpP1.Y = FrontFinLength
				AddLineBP(dpP0, dpP1)

			' These closures draw a plain edge. Any closure value not listed draws nothing.
			Case 3, 11, 12
				dpP0.X = 0
				dpP0.Y = FrontFinLength
				dpP1.X = 0
                dpP1.Y = udtSetting.RaiseWaist
				AddLineBP(dpP0, dpP1)
		End Select

	End Sub

	''' <summary>
	''' Draws the front belt or midriff on layer 144 as a four-sided piece. The top edge at
	''' BeltHeight runs to -FWaistLen, the bottom edge at Y 0 runs to -WaistCirc, and a straight
	''' side joins them. Gathered and Pleated styles widen the piece, and Cummerbund raises it and
	''' adds horizontal pleats. The local FUDartPoint hides any module-level variable of that name.
	''' </summary>
	Friend Sub BeltFront()

		Dim BeltHeight, PleatWidth, WaistCirc, FPleatInt As Double
		Dim PleatCount, PleatIndex As Integer
		Dim FUDartPoint As modStructures.Point2d

		PleatCount = 0
		gActiveCAD.SetLayer(-1, 144)
		gActiveCAD.SetColor(-1, colFBelt)

		GetExtensions(FExtension, BExtension)

		' Garment types 3 and 5 use RaiseWaist as the height, and all others use BeltWidth.
		Select Case giGarmentType
			Case 3, 5
				BeltHeight = udtSetting.RaiseWaist
			Case Else
				BeltHeight = udtSetting.BeltWidth
		End Select

		' FWaistLen is module-level. It is reset here and widened below for Gathered and Pleated,
		' so later readers see the widened value.
		FWaistLen = gdFWaistLength

		' WaistFit 1 and 2 use a quarter of the eased waist for the bottom edge, and 3 uses the
		' front waist length. Any other value leaves WaistCirc at 0.
		Select Case udtStyle.WaistFit
			Case 1, 2
				WaistCirc = (udtMeas.WaistCir + udtSetting.WaistEase) / 4
			Case 3
				WaistCirc = FWaistLen
		End Select

		' Gathered multiplies the width by RuffleGathers and makes the top match. Pleated adds
		' four pleat widths to both edges, for example +6 for PleatWidth 1.5. Cummerbund uses
		' CInt(BeltHeight) pleats and grows the height by one pleat width per pleat, so height 3
		' with width 1 becomes 3 pleats and height 6.
		Select Case udtStyleText.MidriffStyle
			Case "Gathered"
				WaistCirc = WaistCirc * udtSetting.RuffleGathers
				FWaistLen = WaistCirc
			Case "Pleated"
				PleatCount = 4
				PleatWidth = udtSetting.PleatWidth
				WaistCirc = WaistCirc + PleatCount * udtSetting.PleatWidth
				FWaistLen = gdFWaistLength + PleatCount * udtSetting.PleatWidth
			Case "Cummerbund"
				PleatCount = CInt(BeltHeight)
				PleatWidth = udtSetting.PleatWidth
				BeltHeight = BeltHeight + udtSetting.PleatWidth * PleatCount
		End Select

		dpP0.X = 0 '' THIS SECTION DRAWS THE PIECE FOR THE BELT
		dpP0.Y = 0
		CfWaistPt.X = 0
		CfWaistPt.Y = BeltHeight

        ' Closures 1, 2, 7, 13 and 14 add an extension box FExtension wide right of centre front.
        ' Closure 3 draws a plain edge. Other closures draw a plain edge for garment type 5, and
        ' otherwise a CF line tagged as a mirror line.
        Select Case udtStyle.UClosure
            Case 1, 2, 7, 13, 14
                DrawCF(dpP0, CfWaistPt)

                dpP0.X = FExtension
                dpP0.Y = CfWaistPt.Y
                dpP1.X = FExtension
                dpP1.Y = 0
                AddLineBP(dpP0, dpP1)

                dpP0.X = 0
                dpP0.Y = CfWaistPt.Y
                dpP1.X = FExtension
                dpP1.Y = CfWaistPt.Y
                AddLineBP(dpP0, dpP1)

                dpP0.X = 0
                dpP0.Y = 0
                dpP1.X = FExtension
                dpP1.Y = 0
                AddLineBP(dpP0, dpP1)
            Case 3
                AddLineBP(dpP0, CfWaistPt)
            Case Else
                If giGarmentType = 5 Then
                    AddLineBP(dpP0, CfWaistPt)
                Else
                    DrawCF(dpP0, CfWaistPt)
                    bReturnVal = gActiveCAD.Last(glEHandle0)
                    If bReturnVal Then SetMirrorLineXData(glEHandle0)
                End If
        End Select


		' These are the top edge, the slanted side and the bottom edge.
		dpP1.X = -FWaistLen
		dpP1.Y = BeltHeight
		AddLineBP(CfWaistPt, dpP1)

		dpP0.X = -FWaistLen
		dpP0.Y = BeltHeight
		dpP1.X = -WaistCirc
		dpP1.Y = 0
		AddLineBP(dpP0, dpP1)

		dpP0.X = 0
		dpP0.Y = 0
		dpP1.X = -WaistCirc
		dpP1.Y = 0
		AddLineBP(dpP0, dpP1)

		' Cummerbund pleats are horizontal, running from the extension edge to where FindInt meets
		' the slanted side (dpP2 to dpP3) and returns Int1. They are spaced BeltHeight /
		' (PleatCount + 1) apart, so height 6 with 3 pleats gives Y 1.5, 3 and 4.5. The legs sit
		' half a pleat width above and below each centre.
		If udtStyleText.MidriffStyle = "Cummerbund" Then
			dpP2.X = -FWaistLen
			dpP2.Y = BeltHeight
			dpP3.X = -WaistCirc
			dpP3.Y = 0
			FUDartPoint.Y = BeltHeight / (PleatCount + 1)
			FUDartPoint.X = 0
			For PleatIndex = 1 To PleatCount
				dpP0.X = FExtension
				dpP0.Y = FUDartPoint.Y + FPleatInt
				dpP1.X = -FWaistLen
				dpP1.Y = FUDartPoint.Y + FPleatInt
                FindInt(dpP0, dpP1, dpP2, dpP3, Int1)
                DrawPleatCenter(dpP0, Int1)

				dpP0.X = FExtension
				dpP0.Y = FUDartPoint.Y - (udtSetting.PleatWidth / 2) + FPleatInt
				dpP1.X = -FWaistLen
				dpP1.Y = FUDartPoint.Y - (udtSetting.PleatWidth / 2) + FPleatInt
                FindInt(dpP0, dpP1, dpP2, dpP3, Int1)
                DrawDartLeg(dpP0, Int1)

				dpP0.X = FExtension
				dpP0.Y = FUDartPoint.Y + (udtSetting.PleatWidth / 2) + FPleatInt
				dpP1.X = -FWaistLen
				dpP1.Y = FUDartPoint.Y + (udtSetting.PleatWidth / 2) + FPleatInt
                FindInt(dpP0, dpP1, dpP2, dpP3, Int1)
                DrawDartLeg(dpP0, Int1)

				FPleatInt = FPleatInt + (BeltHeight / (PleatCount + 1))
			Next PleatIndex
		ElseIf udtStyleText.MidriffStyle = "Pleated" Then
			' Pleated pleats are vertical. The first centre is at -1.5 pleat widths, and each next
			' one is WaistCirc / 5 farther left. For example, WaistCirc 13 gives a step of 2.6.
			FUDartPoint.X = -(PleatWidth * 1.5)
			FUDartPoint.Y = BeltHeight
			For PleatIndex = 1 To PleatCount
				dpP0.X = FUDartPoint.X - FPleatInt
				dpP0.Y = BeltHeight
				dpP1.X = FUDartPoint.X - FPleatInt
				dpP1.Y = 0
                DrawPleatCenter(dpP0, dpP1)

                dpP0.X = FUDartPoint.X - PleatWidth / 2 - FPleatInt
                dpP0.Y = BeltHeight
                dpP1.X = FUDartPoint.X - PleatWidth / 2 - FPleatInt
                dpP1.Y = 0
                DrawDartLeg(dpP0, dpP1)


                dpP0.X = (FUDartPoint.X + PleatWidth / 2) - FPleatInt
                dpP0.Y = BeltHeight
                dpP1.X = (FUDartPoint.X + PleatWidth / 2) - FPleatInt
                dpP1.Y = 0
                DrawDartLeg(dpP0, dpP1)

				FPleatInt = FPleatInt + WaistCirc / (PleatCount + 1)
			Next PleatIndex
		End If

        Select Case giGarmentType
            Case 3, 5
                gsPieceName = "Midriff Front"
            Case Else
                gsPieceName = "Belt Front"
        End Select


		' The label is centred on half the top width at mid height.
		dpP0.X = -(FWaistLen / 2)
		dpP0.Y = BeltHeight / 2
		DrawText(dpP0, 144)

		If udtSetting.SeamAll > 0 Then AddSeams(144, colFBelt, True)

		' Each listed style moves the piece down by BeltHeight. Any other style leaves dpP0.Y at
		' the label height BeltHeight / 2.
		Select Case udtStyleText.MidriffStyle
            Case "Straight", "Gathered", "Pleated"
                dpP0.Y = -BeltHeight
            Case "Cummerbund"
                dpP0.Y = -BeltHeight
            Case Else
        End Select
        dpP0.X = 0
        SeparatePieces(144, dpP0)

    End Sub

	''' <summary>
	''' Draws the back belt or midriff on layer 145, mirroring BeltFront from centre back at X =
	''' -gdBodyWidth. The piece extends toward X 0 by BWaistLen at the top and WaistCirc at the
	''' bottom, with pleats running the other way. Closure extensions come from BClosure and
	''' BExtension.
	''' </summary>
	Friend Sub BeltBack()


        Dim BeltHeight, PleatWidth, WaistCirc, FPleatInt As Double
        Dim PleatCount, PleatIndex As Integer
        Dim FUDartPoint As modStructures.Point2d

		PleatCount = 0
		gActiveCAD.SetLayer(-1, 145)
        gActiveCAD.SetColor(-1, colBPeplum)

		GetExtensions(FExtension, BExtension)

		Select Case giGarmentType
			Case 3, 5
                ' For garment types 3 and 5, a height is set only when ULength is 2. Otherwise
                ' BeltHeight keeps its initial 0.
                If udtStyle.ULength = 2 Then BeltHeight = udtSetting.RaiseWaist
			Case Else
				BeltHeight = udtSetting.BeltWidth
		End Select

		' BWaistLen is module-level. It is reset from gdBWaistLength and may be widened below.
		BWaistLen = gdBWaistLength

		Select Case udtStyle.WaistFit
			Case 1, 2
				WaistCirc = (udtMeas.WaistCir + udtSetting.WaistEase) / 4
			Case 3
				WaistCirc = BWaistLen
		End Select


		' Gathered bases both edges on BWaistLen times RuffleGathers, whatever the WaistFit.
		' Pleated adds four pleat widths and Cummerbund raises the height, as in the front.
		Select Case udtStyleText.MidriffStyle
			Case "Gathered"
				WaistCirc = BWaistLen * udtSetting.RuffleGathers
				BWaistLen = WaistCirc

			Case "Pleated"
				PleatCount = 4
				PleatWidth = udtSetting.PleatWidth
				WaistCirc = WaistCirc + PleatCount * udtSetting.PleatWidth
				BWaistLen = gdBWaistLength + PleatCount * udtSetting.PleatWidth
			Case "Cummerbund"
				PleatCount = CInt(BeltHeight)
				PleatWidth = udtSetting.PleatWidth
				BeltHeight = BeltHeight + udtSetting.PleatWidth * PleatCount
		End Select

		' This default centre-back line is extended by SeamAll above and below. Closures 3 and 1
		' draw it as prepared.
		dpP0.X = -gdBodyWidth
        dpP0.Y = -udtSetting.SeamAll

		dpP1.X = -gdBodyWidth
        dpP1.Y = BeltHeight + udtSetting.SeamAll
        Select Case udtStyle.BClosure

            ' Closure 3 marks centre back and adds an extension box BExtension wide to the left of
            ' it.
            Case 3
                DrawCB(dpP0, dpP1)

                dpP0.X = -(gdBodyWidth + BExtension)
                dpP0.Y = BeltHeight
                dpP1.X = -(gdBodyWidth + BExtension)
                dpP1.Y = 0
                AddLineBP(dpP0, dpP1)


                dpP0.X = -gdBodyWidth
                dpP0.Y = BeltHeight
                dpP1.X = -(gdBodyWidth + BExtension)
                dpP1.Y = BeltHeight
                AddLineBP(dpP0, dpP1)


                dpP0.X = -gdBodyWidth
                dpP0.Y = 0
                dpP1.X = -(gdBodyWidth + BExtension)
                dpP1.Y = 0
                AddLineBP(dpP0, dpP1)
            Case 1
                AddLineBP(dpP0, dpP1)
            ' Other closures draw an unextended plain edge for garment type 5, and otherwise the
            ' extended CB line tagged as a mirror line.
            Case Else

                If giGarmentType = 5 Then
                    dpP0.X = -gdBodyWidth
                    dpP0.Y = 0
                    dpP1.X = -gdBodyWidth
                    dpP1.Y = BeltHeight
                    AddLineBP(dpP0, dpP1)
                Else
                    dpP0.X = -gdBodyWidth
                    dpP0.Y = -udtSetting.SeamAll
                    dpP1.X = -gdBodyWidth
                    dpP1.Y = BeltHeight + udtSetting.SeamAll
                    DrawCB(dpP0, dpP1)
                    bReturnVal = gActiveCAD.Last(glEHandle0)
                    If bReturnVal Then SetMirrorLineXData(glEHandle0)
                End If
        End Select


        dpP0.X = -gdBodyWidth
        dpP0.Y = BeltHeight
		dpP1.X = -(gdBodyWidth - BWaistLen)
		dpP1.Y = BeltHeight
		AddLineBP(dpP0, dpP1)

		dpP0.X = -(gdBodyWidth - BWaistLen)
		dpP0.Y = BeltHeight
		dpP1.X = -(gdBodyWidth - WaistCirc)
		dpP1.Y = 0
		AddLineBP(dpP0, dpP1)

		dpP0.X = -gdBodyWidth
		dpP0.Y = 0
		dpP1.X = -(gdBodyWidth - WaistCirc)
		dpP1.Y = 0
		AddLineBP(dpP0, dpP1)

        ' Cummerbund pleat lines start at the back extension edge and end where FindInt meets the
        ' slanted side. The spacing is BeltHeight / (PleatCount + 1), as in the front.
        If udtStyleText.MidriffStyle = "Cummerbund" Then
            dpP2.X = -(gdBodyWidth - BWaistLen)
            dpP2.Y = BeltHeight
            dpP3.X = -(gdBodyWidth - WaistCirc)
            dpP3.Y = 0
            FUDartPoint.Y = BeltHeight / (PleatCount + 1)
            FUDartPoint.X = 0
            For PleatIndex = 1 To PleatCount
                dpP0.X = -(gdBodyWidth + BExtension)
                dpP0.Y = FUDartPoint.Y + FPleatInt
                dpP1.X = -(gdBodyWidth - BWaistLen)
                dpP1.Y = FUDartPoint.Y + FPleatInt
                FindInt(dpP0, dpP1, dpP2, dpP3, Int1)
                DrawPleatCenter(dpP0, Int1)

                dpP0.X = -(gdBodyWidth + BExtension)
                dpP0.Y = FUDartPoint.Y - (udtSetting.PleatWidth / 2) + FPleatInt
                dpP1.X = -(gdBodyWidth - BWaistLen)
                dpP1.Y = FUDartPoint.Y - (udtSetting.PleatWidth / 2) + FPleatInt
                FindInt(dpP0, dpP1, dpP2, dpP3, Int1)
                DrawDartLeg(dpP0, Int1)

                dpP0.X = -(gdBodyWidth + BExtension)
                dpP0.Y = FUDartPoint.Y + (udtSetting.PleatWidth / 2) + FPleatInt
                dpP1.X = -(gdBodyWidth - BWaistLen)
                dpP1.Y = FUDartPoint.Y + (udtSetting.PleatWidth / 2) + FPleatInt
                FindInt(dpP0, dpP1, dpP2, dpP3, Int1)
                DrawDartLeg(dpP0, Int1)

                FPleatInt = FPleatInt + (BeltHeight / (PleatCount + 1))
            Next PleatIndex
        ElseIf udtStyleText.MidriffStyle = "Pleated" Then
            ' Pleated pleats start 1.5 pleat widths right of centre back and step right by
            ' WaistCirc / 5.
            FUDartPoint.X = -(gdBodyWidth - PleatWidth * 1.5)
            FUDartPoint.Y = BeltHeight
            For PleatIndex = 1 To PleatCount
                dpP0.X = FUDartPoint.X + FPleatInt
                dpP0.Y = BeltHeight
                dpP1.X = FUDartPoint.X + FPleatInt
                dpP1.Y = 0
                DrawPleatCenter(dpP0, dpP1)


                dpP0.X = FUDartPoint.X - PleatWidth / 2 + FPleatInt
                dpP0.Y = BeltHeight
                dpP1.X = FUDartPoint.X - PleatWidth / 2 + FPleatInt
                dpP1.Y = 0
                DrawDartLeg(dpP0, dpP1)


                dpP0.X = FUDartPoint.X + PleatWidth / 2 + FPleatInt
                dpP0.Y = BeltHeight
                dpP1.X = FUDartPoint.X + PleatWidth / 2 + FPleatInt
                dpP1.Y = 0
                DrawDartLeg(dpP0, dpP1)

                FPleatInt = FPleatInt + WaistCirc / (PleatCount + 1)
            Next PleatIndex
        End If

        Select Case giGarmentType
            Case 3, 5
                gsPieceName = "Midriff Back"
            Case Else
                gsPieceName = "Belt Back"
        End Select

        dpP0.X = -(gdBodyWidth - 3)
        dpP0.Y = BeltHeight / 2
        DrawText(dpP0, 145)

        If udtSetting.SeamAll > 0 Then AddSeams(145, colBPeplum, True)

        ' Gathered and Pleated offsets depend on the widened BWaistLen, so BWaistLen 14 gives X
        ' -24 and -16. Cummerbund and all other styles use gdBackXOffset.
        Select Case udtStyleText.MidriffStyle
            Case "Gathered"
                dpP0.X = -(BWaistLen + 10)
                dpP0.Y = -BeltHeight
                SeparatePieces(145, dpP0)
            Case "Pleated"
                dpP0.X = -(BWaistLen + 2)
                dpP0.Y = -BeltHeight
                SeparatePieces(145, dpP0)
            Case "Cummerbund"
                dpP0.X = gdBackXOffset
                dpP0.Y = -BeltHeight
                SeparatePieces(145, dpP0)

            Case Else
                dpP0.X = gdBackXOffset
                dpP0.Y = -BeltHeight
                SeparatePieces(145, dpP0)
        End Select

    End Sub

	''' <summary>
	''' Draws a tail-coat tail on layer 131 from body measurements it fetches itself. It draws a
	''' waist line from centre front to the front side waist, and a centre-back strip with an extra
	''' panel two pleat widths wide and its pleat centre line. A dart leg runs from each side waist
	''' to a point below their midpoint, and a curved lower edge rises from the centre-back hem to
	''' the centre-front waist.
	''' </summary>
	Friend Sub TailCoatPeplum()

		gActiveCAD.SetLayer(-1, 131)
		gActiveCAD.SetColor(-1, colYFront)

		GetExtensions(FExtension, BExtension)

        ' FNeckline 13 removes the front extension, so the centre-front waist point falls at X 0.
        If udtStyle.FNeckline = 13 Then FExtension = 0

		GetChest(FChest, BChest)
		GetWaist(FWaist, BWaist)
		GetHip(FHip, BHip)
		' The side waist points filled by these helpers are overwritten below with X from
		' gdFrontWaist and gdBackWaist and Y from RaiseWaist.
		GetFrontSideWaist(FChest, FWaist, FHip, FSideWaist)
		GetBackSideWaist(BChest, BWaist, BHip, BSideWaist)
		FrontFinLength = -udtSetting.FinLength
		BackFinLength = -udtSetting.FinLength
		HemAllowance = udtSetting.SeamAll
		Dim dWaistRaised As Double = udtSetting.RaiseWaist
		FSideWaist.X = -gdFrontWaist
		FSideWaist.Y = dWaistRaised
		FSideHem.X = -FHip
		FSideHem.Y = FrontFinLength
		BSideWaist.X = -(gdBodyWidth - gdBackWaist)
		BSideWaist.Y = dWaistRaised
		BSideHem.X = -(gdBodyWidth - BHip)
		BSideHem.Y = BackFinLength
		CfWaistPt.X = FExtension
		CfWaistPt.Y = FSideWaist.Y
		CbWaistPt.X = -gdBodyWidth
		CbWaistPt.Y = BSideWaist.Y
		CfHem.X = 0
		CfHem.Y = FrontFinLength
		CbHem.X = -gdBodyWidth
		CbHem.Y = BackFinLength
		gActiveCAD.SetLayer(-1, 131)
		gActiveCAD.SetColor(-1, colYFront)

		AddLineBP(CfWaistPt, FSideWaist)

		DrawCB(CbWaistPt, CbHem)

		' The extra panel reaches two pleat widths left of centre back, with its pleat centre line
		' at one pleat width. For example, PleatWidth 2 with centre back at -20 gives a panel edge
		' at -24 and a centre at -22.
		dpP0.X = CbWaistPt.X - udtSetting.PleatWidth * 2
		dpP0.Y = CbWaistPt.Y
		AddLineBP(CbWaistPt, dpP0)

		dpP1.X = CbHem.X - udtSetting.PleatWidth * 2
		dpP1.Y = CbHem.Y
		AddLineBP(dpP0, dpP1)

		AddLineBP(CbHem, dpP1)

		dpP0.X = CbWaistPt.X - udtSetting.PleatWidth
		dpP0.Y = CbWaistPt.Y
		dpP1.X = CbHem.X - udtSetting.PleatWidth
		dpP1.Y = CbHem.Y
        DrawPleatCenter(dpP0, dpP1)

		' The dart point lies LBDartLength below the midpoint between the front and back side
		' waists.
		LocateMid(FSideWaist, BSideWaist, P0)
		dpP0.X = P0.X
		dpP0.Y = P0.Y - udtSetting.LBDartLength
        DrawDartLeg(FSideWaist, dpP0)
        DrawDartLeg(BSideWaist, dpP0)

		AddLineBP(FSideWaist, BSideWaist)
		AddLineBP(CbWaistPt, BSideWaist)
		' The lower curve is built from points a third of the centre-back-to-side hem distance
		' from each end. For example, a distance of 9 puts them 3 from each end. P1 is then lifted
		' to 1 above the side hem, and dpP0 sits 0.25 beyond P0 at hem level as a guide.
		LegLength = LINELENGTH(CbHem, BSideHem)
		Locate(CbHem, BSideHem, LegLength / 3, P0)
		Locate(BSideHem, CbHem, LegLength / 3, P1)
		P1.Y = BSideHem.Y + 1
		dpP0.X = P0.X + 0.25
		dpP0.Y = CbHem.Y
        LocatePtArc(P1, dpP0, P0, -0.25, P2)
		' P2 from LocatePtArc is replaced with a guide 0.05 left of and 1 below the centre-front
		' waist, used for the arc from the waist down to P1.
		P2.X = CfWaistPt.X - 0.05
		P2.Y = CfWaistPt.Y - 1
		AddLineBP(CbHem, P0)
		AddArcBP(P0, dpP0, P1)
		AddArcBP(CfWaistPt, P2, P1)

		If udtSetting.SeamAll > 0 Then AddSeams(131, colYFront, True)

		dpP0.X = -FHip
		dpP0.Y = -4
		' Layer 132 is passed to SeparatePieces with (-FHip, -4) before the tail's own label and
		' move.
		SeparatePieces(132, dpP0)
		dpP0.X = -4
		dpP0.Y = -2
		gsPieceName = "Tails"
		DrawText(dpP0, 131)
		' A belt at front or back drops the tail by BeltWidth in addition to 4.
		If udtStyle.BeltedFront Or udtStyle.BeltedBack Then
			dpP0.X = 0
			dpP0.Y = -(4 + udtSetting.BeltWidth)
			SeparatePieces(131, dpP0)
		Else
			dpP0.X = 0
			dpP0.Y = -4
			SeparatePieces(131, dpP0)
		End If

	End Sub

End Module
