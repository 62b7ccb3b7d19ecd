' Draws the back piece of a straight sheath skirt and the front and back pieces of a flared sheath
' skirt into the active CAD drawing. Each routine first gets its hem points from a hemline
' calculator and selects the caller's layer and color. It then draws the side seam from the waist
' through the hip to the side hem, choosing lines or arcs by body side, waist fit and how deep the
' hem or flare sits, and ends with the hem curve, train, pleat and allowance. The routines share
' module-level points (hip, mid-hip, hem and the scratch control point dpP1) and global style and
' setting records, which must be filled before any call. The waist line lies at Y = 0, and depths
' below it are compared as negative Y values.
Option Strict Off
Option Explicit On
Partial Module modSheathSkirts
	'DESCRIPTION :  module for drawing sheath style skirts

    ' variables for Front Skirt
	
	' variables for Back Skirt
	
	Friend Sub SheathStraightSkirtBack(ByVal BSideWaist As Point2d, ByVal iLayerNum As Integer, ByVal colLayerColor As System.Drawing.Color)
		'  Purpose   : This sub is used to draw the back skirt piece for Sheath Skirt
		'  Inputs    : BSideWaist, iLayerNum, colLayerColor
		'  Outputs   : none
		
		' Flag Side Placket
		If udtStyleText.UStyle = "Side Placket" Then
			' The Side Placket style is drawn entirely by another routine on fixed layer 104 with
			' colUBack, so the iLayerNum and colLayerColor passed in are not used for it.
			SheathStraightSkirtBackForSidePlacket(BSideWaist, 104, colUBack)
			Exit Sub
		End If
		
		' Layer and color are set before any AddLineBP or AddArcBP call, so every entity drawn
		' after this lands on the caller's layer.
		gActiveCAD.SetLayer(-1, iLayerNum)
		gActiveCAD.SetColor(-1, colLayerColor)
		
		' With WaistFit 2 the waist-to-hip side seam becomes vertical. BSideHip.X is pulled to the
		' waist X, or, for garment type 3 at ULength 3, both points move to the stored
		' gdpBSideWaist.X; garment type 1 in that branch changes nothing. BSideWaist is ByVal, so
		' moving it stays local to this call.
		If udtStyle.WaistFit = 2 Then
			If udtStyle.ULength = 3 Then
				Select Case giGarmentType
					Case 1
					Case 3
						BSideWaist.X = gdpBSideWaist.X
						BSideHip.X = gdpBSideWaist.X
				End Select
			Else
				BSideHip.X = BSideWaist.X
			End If
		End If
		
		' For garment type 1, marks the waist line at Y = 0 and the hip line at the hip Y. Each
		' mark runs from the negative body-width offset to the side point, and gsPieceName labels
		' the marking.
		If giGarmentType = 1 Then
			dpP0.X = -gdBodyWidth
			dpP0.Y = 0
			gsPieceName = "Waist Line"
            modMarkings.DrawSloperMarkings(dpP0, BSideWaist, dpP0.X + 2.0)
			
			dpP0.X = -gdBodyWidth
			dpP0.Y = BSideHip.Y
			gsPieceName = "Hip Line"
			DrawSloperMarkings(dpP0, BSideHip, dpP0.X + 2)
		End If
		
		' Create Basic Structure
		Select Case giGarmentType
			' For garment type 3, only component flags 1, 2, 3 and 5 compute a hem. With any other
			' flag, CbHem and BSideHem keep whatever values they already held, and the side seam
			' is drawn from those. Hem shape 8 (fish tail) uses its own calculation.
			Case 3
				Select Case giComponentFlag
					Case 1, 2, 3
						CalcBackSkirtHemline(CbHem, BSideHip, BSideHem)
					Case 5
						Select Case udtStyle.HemShape
							Case 8
								GetBackFishTailHem(CbHem, BSideHem)
							Case Else
								CalcBackSkirtHemline(CbHem, BSideHip, BSideHem)
						End Select
				End Select
			Case Else
				Select Case udtStyle.HemShape
					Case 8
						GetBackFishTailHem(CbHem, BSideHem)
					Case Else
						CalcBackSkirtHemline(CbHem, BSideHip, BSideHem)
				End Select
		End Select
		
		' hip-dart length > -6.25 inch
		If BSideHem.Y >= -udtSetting.LBDartLength Then
			
			' The hem sits no lower than the back dart length, so the seam is a single piece from
			' waist to hem. For fitted waists (1 or 3), CalcBackSideHemInt recalculates the side
			' hem before the seam is chosen.
			If udtStyle.WaistFit = 1 Or udtStyle.WaistFit = 3 Then CalcBackSideHemInt(BSideWaist, BSideHip, BSideHem)
			If udtStyle.WaistFit = 1 Or udtStyle.WaistFit = 3 Then
				' A straight line is used when the waist X lies past the hem X in the body side's
				' direction, or within 0.1 of it. Otherwise an arc bows through a point 0.25 above
				' the hem. Example on the left: waist X -8 and hem X -7.5 differ by 0.5, so an arc
				' passes through (-7.5, hemY + 0.25). The Y check skips a zero-height line when
				' the hem is level with the waist.
				Select Case giBBodySide
					Case enumSide.LEFT_SIDE
						
						If BSideWaist.X > BSideHem.X Then
							If BSideWaist.Y <> BSideHem.Y Then AddLineBP(BSideWaist, BSideHem)
						Else
							If Math.Abs(BSideHem.X - BSideWaist.X) < 0.1 Then
								If BSideWaist.Y <> BSideHem.Y Then AddLineBP(BSideWaist, BSideHem)
							Else
								dpP1.X = BSideHem.X
								dpP1.Y = BSideHem.Y + 0.25
								AddArcBP(BSideWaist, dpP1, BSideHem)
							End If
						End If
						
					' The right side mirrors the left, flipping the X comparison.
					Case enumSide.RIGHT_SIDE
						
						If BSideWaist.X < BSideHem.X Then
							If BSideWaist.Y <> BSideHem.Y Then AddLineBP(BSideWaist, BSideHem)
						Else
							If Math.Abs(BSideHem.X - BSideWaist.X) < 0.1 Then
								If BSideWaist.Y <> BSideHem.Y Then AddLineBP(BSideWaist, BSideHem)
							Else
								dpP1.X = BSideHem.X
								dpP1.Y = BSideHem.Y + 0.25
								AddArcBP(BSideWaist, dpP1, BSideHem)
							End If
						End If
				End Select
			Else
				' An unfitted waist always gets a straight side seam when waist and hem Y differ.
				If BSideWaist.Y <> BSideHem.Y Then AddLineBP(BSideWaist, BSideHem)
			End If
			' hip-dart length = -6.25 inch
		ElseIf BSideHem.Y = -udtSetting.HipDepth Then 
			' The hem lies exactly at hip depth. Its Y is snapped to BSideHip.Y so the seam ends
			' on the hip line, and no side-hem recalculation is done in this branch.
			BSideHem.Y = BSideHip.Y
            Select Case giBBodySide
				Case enumSide.LEFT_SIDE
					If udtStyle.WaistFit = 1 Or udtStyle.WaistFit = 3 Then
						If BSideWaist.X > BSideHem.X Then
							If BSideWaist.Y <> BSideHem.Y Then AddLineBP(BSideWaist, BSideHem)
						Else
							If Math.Abs(BSideHem.X - BSideWaist.X) < 0.1 Then
								If BSideWaist.Y <> BSideHem.Y Then AddLineBP(BSideWaist, BSideHem)
							Else
								dpP1.X = BSideHem.X
								dpP1.Y = BSideHem.Y + 0.25
								AddArcBP(BSideWaist, dpP1, BSideHem)
							End If
						End If
					Else
						If BSideWaist.Y <> BSideHem.Y Then AddLineBP(BSideWaist, BSideHem)
					End If
				Case enumSide.RIGHT_SIDE
					If udtStyle.WaistFit = 1 Or udtStyle.WaistFit = 3 Then
						If BSideWaist.X < BSideHem.X Then
							If BSideWaist.Y <> BSideHem.Y Then AddLineBP(BSideWaist, BSideHem)
						Else
							If Math.Abs(BSideHem.X - BSideWaist.X) < 0.1 Then
								If BSideWaist.Y <> BSideHem.Y Then AddLineBP(BSideWaist, BSideHem)
							Else
								dpP1.X = BSideHem.X
								dpP1.Y = BSideHem.Y + 0.25
								AddArcBP(BSideWaist, dpP1, BSideHem)
							End If
						End If
					Else
						If BSideWaist.Y <> BSideHem.Y Then AddLineBP(BSideWaist, BSideHem)
					End If
			End Select
			
		Else
			' hip-dart length < -6.25 inch
			If BSideHem.Y > -udtSetting.HipDepth Then
				' The hem lies between the dart length and the hip depth. The same line-or-arc
				' choice as the short case applies, again after recalculating the hem for fitted
				' waists.
				If udtStyle.WaistFit = 1 Or udtStyle.WaistFit = 3 Then CalcBackSideHemInt(BSideWaist, BSideHip, BSideHem)
				Select Case giBBodySide
					Case enumSide.LEFT_SIDE
						If udtStyle.WaistFit = 1 Or udtStyle.WaistFit = 3 Then
							If BSideWaist.X > BSideHem.X Then
								If BSideWaist.Y <> BSideHem.Y Then AddLineBP(BSideWaist, BSideHem)
							Else
								If Math.Abs(BSideHem.X - BSideWaist.X) < 0.1 Then
									If BSideWaist.Y <> BSideHem.Y Then AddLineBP(BSideWaist, BSideHem)
								Else
									dpP1.X = BSideHem.X
									dpP1.Y = BSideHem.Y + 0.25
									AddArcBP(BSideWaist, dpP1, BSideHem)
								End If
							End If
						Else
							If BSideWaist.Y <> BSideHem.Y Then AddLineBP(BSideWaist, BSideHem)
						End If
					Case enumSide.RIGHT_SIDE
						If udtStyle.WaistFit = 1 Or udtStyle.WaistFit = 3 Then
							If BSideWaist.X < BSideHem.X Then
								If BSideWaist.Y <> BSideHem.Y Then AddLineBP(BSideWaist, BSideHem)
							Else
								If Math.Abs(BSideHem.X - BSideWaist.X) < 0.1 Then
									If BSideWaist.Y <> BSideHem.Y Then AddLineBP(BSideWaist, BSideHem)
								Else
									dpP1.X = BSideHem.X
									dpP1.Y = BSideHem.Y + 0.25
									AddArcBP(BSideWaist, dpP1, BSideHem)
								End If
							End If
						Else
							If BSideWaist.Y <> BSideHem.Y Then AddLineBP(BSideWaist, BSideHem)
						End If
				End Select
			Else
				' The hem lies below the hip, so the seam is drawn in two parts. The upper part
				' runs from waist to hip; its control point sits 0.25 above the hip and also
				' serves as the X test. A fitted left side draws a line only when the waist X
				' exceeds that control X.
				dpP1.X = BSideHip.X
				dpP1.Y = BSideHip.Y + 0.25
				Select Case giBBodySide
					Case enumSide.LEFT_SIDE
						If udtStyle.WaistFit = 1 Or udtStyle.WaistFit = 3 Then
							If BSideWaist.X > dpP1.X Then
								AddLineBP(BSideWaist, BSideHip)
							Else
								AddArcBP(BSideWaist, dpP1, BSideHip)
							End If
						Else
							AddLineBP(BSideWaist, BSideHip)
						End If
						
					Case enumSide.RIGHT_SIDE
						If udtStyle.WaistFit = 1 Or udtStyle.WaistFit = 3 Then
							If BSideWaist.X < dpP1.X Then
								AddLineBP(BSideWaist, BSideHip)
							Else
								AddArcBP(BSideWaist, dpP1, BSideHip)
							End If
						Else
							AddLineBP(BSideWaist, BSideHip)
						End If
				End Select
                ' The lower part runs from hip to hem, either as a box pleat or as a plain line.
                If udtStyle.SsBoxPleat Then
                    DrawSkirtBackSideBoxPleat(BSideHip, BSideHem)
                Else
                    AddLineBP(BSideHip, BSideHem)
                End If
			End If
			
		End If

        Select Case udtStyleText.UStyle
            Case "Kaftan Asymmetrical",
                "Kaftan One Shoulder", "Kaftan 1"
                ' Kaftan styles only copy the side hem into gdpBSideHem for later drawing and
                ' return here. This skips the hem shapes and the kick pleat.
                gdpBSideHem.X = BSideHem.X
                gdpBSideHem.Y = BSideHem.Y
                Exit Sub
        End Select
        ' Create Hemline Shapes
        Select Case giGarmentType
            ' Garment type 3 at ULength 4 always uses the standard hem shapes and ignores the
            ' train style. Otherwise TrainStyle 1 replaces the hem shapes with a cut-on straight
            ' train.
            Case 3
                If udtStyle.ULength = 4 Then
                    SkirtBackHemShapes(CbHem, BSideHem)
                Else
                    Select Case udtStyle.TrainStyle
                        Case 1
                            CutOnTrainStraightBack(CbHem, BSideHem)
                        Case Else
                            SkirtBackHemShapes(CbHem, BSideHem)
                    End Select
                End If
            Case Else
                Select Case udtStyle.TrainStyle
                    Case 1
                        CutOnTrainStraightBack(CbHem, BSideHem)
                    Case Else
                        SkirtBackHemShapes(CbHem, BSideHem)
                End Select
        End Select

        Select Case giGarmentType
            Case 3
                ' The kick pleat is placed at the side hem Y. In garment type 3 it is drawn only
                ' for component 5.
                If giComponentFlag = 5 Then
                    If udtStyle.BKickPleat Then DrawBackKickPleat(BSideHem.Y)
                End If
            Case Else
                If udtStyle.BKickPleat Then DrawBackKickPleat(BSideHem.Y)
        End Select
        
    End Sub
	
	''' <summary>
	''' Draws into the active CAD drawing and records the front hemline length in gdFHemline.
	''' FSideHem is first computed and then rotated by the flare.
	''' </summary>
	Friend Sub SheathFlaredSkirtFront(ByVal FSideWaist As Point2d, ByVal iLayerNum As Integer, ByVal colLayerColor As System.Drawing.Color)
		'  Purpose   : This sub draws the flared front skirt pattern
		'  Inputs    : FSideWaist, iLayerNum, colLayerColor
		'  Outputs   : none
		
		Call GetExtensions(FExtension, BExtension)
		' The hem is computed before drawing starts. GetExtensions also fills FExtension, which
		' the neckline-29 edge at the end uses.
		Call CalcFrontSkirtHemline(CfHem, FSideHip, FSideHem)
		
		gActiveCAD.SetLayer(-1, iLayerNum)
		gActiveCAD.SetColor(-1, colLayerColor)
		
		' side-hip -  hem up to 7 in. length
		If udtSetting.FlareDepth = 0 Then
			' With FlareDepth 0 the flare pivots at the waist. INCHtoRAD gives an angle from
			' HemFlare for the waist-to-hem leg, and LinePt rotates the hem about the waist at the
			' same leg length, so the seam length is unchanged. The left side (including
			' FRONT_CPV_LEFT) turns by -dAngle and the right by +dAngle; any other side value
			' leaves FSideHem unrotated.
			dAngle = INCHtoRAD(FSideWaist, FSideHem, udtSetting.HemFlare)
			
			Select Case giFBodySide
				Case enumSide.LEFT_SIDE, enumCPVSide.FRONT_CPV_LEFT
					LegLength = LINELENGTH(FSideWaist, FSideHem)
					LinePt(FSideWaist, FSideHem, LegLength, -dAngle, FSideHem)
				Case enumSide.RIGHT_SIDE
					LegLength = LINELENGTH(FSideWaist, FSideHem)
					LinePt(FSideWaist, FSideHem, LegLength, dAngle, FSideHem)
			End Select
			If FSideWaist.Y <> FSideHem.Y Then AddLineBP(FSideWaist, FSideHem)
			' side-hip -  hem up to 22.50 in. length
		ElseIf udtSetting.FlareDepth < udtSetting.HipDepth Then 
			' The flare starts above the hip. LocatePtArc places FMidHip on the waist-to-hip curve
			' at FlareDepth, and only that part of the curve is drawn.
			dpP1.X = FSideHip.X
			dpP1.Y = FSideHip.Y + 0.25
			LocatePtArc(FSideWaist, dpP1, FSideHip, udtSetting.FlareDepth, FMidHip)
			dpP1.X = FMidHip.X
			dpP1.Y = FMidHip.Y + 0.25
			AddArcBP(FSideWaist, dpP1, FMidHip)
			
			' The pivot leg runs straight down from FMidHip to hem level rather than to the
			' computed side hem. The flare is therefore measured from a vertical line at the flare
			' point.
			dpP1.X = FMidHip.X
			dpP1.Y = FSideHem.Y
			dAngle = INCHtoRAD(FMidHip, dpP1, udtSetting.HemFlare)
			'Calculating the point of the end of dart, so that the side hem point is not forced onto the same plane as the dart point
			Select Case giFBodySide
				Case enumSide.LEFT_SIDE, enumCPVSide.FRONT_CPV_LEFT
					LegLength = LINELENGTH(FMidHip, dpP1)
					LinePt(FMidHip, dpP1, LegLength, -dAngle, FSideHem)
				Case enumSide.RIGHT_SIDE
					LegLength = LINELENGTH(FMidHip, dpP1)
					LinePt(FMidHip, dpP1, LegLength, dAngle, FSideHem)
			End Select
			AddLineBP(FMidHip, FSideHem)
			' side-hip -  hem upto end
		ElseIf udtSetting.FlareDepth = udtSetting.HipDepth Then 
			' The flare starts exactly at the hip. The whole waist-to-hip curve is drawn, and the
			' hem is rotated about the hip.
			dpP1.X = FSideHip.X
			dpP1.Y = FSideHip.Y + 0.25
			AddArcBP(FSideWaist, dpP1, FSideHip)
			
			dpP1.X = FSideHip.X
			dpP1.Y = FSideHem.Y
			dAngle = INCHtoRAD(FSideHip, dpP1, udtSetting.HemFlare)
			Select Case giFBodySide
				Case enumSide.LEFT_SIDE, enumCPVSide.FRONT_CPV_LEFT
					LegLength = LINELENGTH(FSideHip, dpP1)
					LinePt(FSideHip, dpP1, LegLength, -dAngle, FSideHem)
				Case enumSide.RIGHT_SIDE
					LegLength = LINELENGTH(FSideHip, dpP1)
					LinePt(FSideHip, dpP1, LegLength, dAngle, FSideHem)
			End Select
			' Changed for Volume C Page 151
			AddLineBP(FSideHip, FSideHem)
		ElseIf udtSetting.FlareDepth > udtSetting.HipDepth Then 
			' The flare starts below the hip. Example: FlareDepth 9 and HipDepth 7 place FMidHip 2
			' along the hip-to-hem line. A straight segment joins the hip to FMidHip, and the hem
			' then pivots about FMidHip.
			dpP1.X = FSideHip.X
			dpP1.Y = FSideHip.Y + 0.25
			AddArcBP(FSideWaist, dpP1, FSideHip)
			'ADD EXTRA LINE OF LENGTH = GRADED FLARE DEPTH TO THE HIP
			Locate(FSideHip, FSideHem, (udtSetting.FlareDepth - udtSetting.HipDepth), FMidHip)
			AddLineBP(FSideHip, FMidHip)
			dpP1.X = FMidHip.X
			dpP1.Y = FSideHem.Y
			dAngle = INCHtoRAD(FMidHip, dpP1, udtSetting.HemFlare)
			Select Case giFBodySide
				Case enumSide.LEFT_SIDE, enumCPVSide.FRONT_CPV_LEFT
					'CHANGED TO DISTANCE FMIDHIP TO FSIDEHEM TO MAKE FLARE CORRECTLY
					LegLength = LINELENGTH(FMidHip, dpP1)
					LinePt(FMidHip, dpP1, LegLength, -dAngle, FSideHem)
				Case enumSide.RIGHT_SIDE
					LegLength = LINELENGTH(FMidHip, dpP1)
					LinePt(FMidHip, dpP1, LegLength, dAngle, FSideHem)
			End Select
			AddLineBP(FMidHip, FSideHem)
		End If

        ' Training Styles
        Select Case udtStyleText.UStyle
            Case "Kaftan Asymmetrical",
                "Kaftan One Shoulder", "Kaftan 1"
                ' Kaftan styles return before any hem curve is drawn, so gdFHemline is not updated
                ' for them.
                gdpFSideHem.X = FSideHem.X
                gdpFSideHem.Y = FSideHem.Y
                Exit Sub
        End Select
        Select Case udtStyle.TrainStyle
            ' A cut-on train draws its own hemline and returns. This skips the neckline-29 edge
            ' and the hem allowance.
            Case 1
                CutOnTrainFlaredFront(CfHem, FSideHip, FSideHem)
                Exit Sub
            Case Else
                Select Case giGarmentType
                    Case 14
                        ' Garment type 14 puts the arc's control point 3 to the left of CfHem
                        ' whatever the body side. gdFHemline is the arc length plus gdFHemlineExt.
                        dpP1.X = CfHem.X - 3.0#
                        dpP1.Y = CfHem.Y
                        AddArcBP(CfHem, dpP1, FSideHem)
                        gdFHemline = LENGTHOFARC(CfHem, dpP1, FSideHem) + gdFHemlineExt
                    Case Else
                        ' The control point sits 3 to the side of CfHem: minus 3 for left and plus
                        ' 3 for right. A CF extension gets a plain arc, and otherwise
                        ' DrawHemlineCurve draws the curve. gdFHemline is always measured as the
                        ' three-point arc, even when the curve routine did the drawing. Any other
                        ' side value draws no hem.
                        Select Case giFBodySide
                            Case enumSide.LEFT_SIDE, enumCPVSide.FRONT_CPV_LEFT
                                ' CF extension neckline
                                dpP1.X = CfHem.X - 3.0#
                                dpP1.Y = CfHem.Y
                                If udtSetting.CfExtension <> 0 Then
                                    AddArcBP(CfHem, dpP1, FSideHem)
                                Else
                                    DrawHemlineCurve(CfHem, dpP1, FSideHem)
                                End If
                                gdFHemline = LENGTHOFARC(CfHem, dpP1, FSideHem) + gdFHemlineExt
                            Case enumSide.RIGHT_SIDE
                                dpP1.X = CfHem.X + 3.0#
                                dpP1.Y = CfHem.Y
                                ' CF extension neckline
                                If udtSetting.CfExtension <> 0 Then
                                    AddArcBP(CfHem, dpP1, FSideHem)
                                Else
                                    DrawHemlineCurve(CfHem, dpP1, FSideHem)
                                End If
                                gdFHemline = LENGTHOFARC(CfHem, dpP1, FSideHem) + gdFHemlineExt
                        End Select
                End Select
        End Select

        ' Neckline 29 adds a straight centre-front edge from (FExtension, 0) on the waist line
        ' down to CfHem.
        If udtStyle.FNeckline = 29 Then
            dpP0.X = FExtension
            dpP0.Y = 0
            AddLineBP(dpP0, CfHem)
        End If

        ' draw hemline allowance
        If (udtSetting.SeamAll > 0 And udtSetting.CfExtension = 0) Then DrawSheathFlaredFrontHemline(FSideWaist, FSideHem, CfHem.Y)

    End Sub

    ''' <summary>
    ''' Mirrors the flared front with the rotation signs reversed: the left side turns by +dAngle
    ''' and the right by -dAngle. The hem control point sits +3 from CbHem on the left and -3 on the
    ''' right. It does not call GetExtensions, and it records gdBHemline.
    ''' </summary>
    Friend Sub SheathFlaredSkirtBack(ByVal BSideWaist As Point2d, ByVal iLayerNum As Integer, ByVal colLayerColor As System.Drawing.Color)
        '  Purpose   : This sub is used to draw the back skirt piece for Sheath Skirt
        '  Inputs    : BSideWaist, iLayerNum, colLayerColor
        '  Outputs   : none

        Call CalcBackSkirtHemline(CbHem, BSideHip, BSideHem)

        gActiveCAD.SetLayer(-1, iLayerNum)
        gActiveCAD.SetColor(-1, colLayerColor)

        ' for Side-Hip -  hem up to 7 in. length
        If udtSetting.FlareDepth = 0 Then
            ' With FlareDepth 0 the side hem pivots about the waist, keeping the waist-to-hem leg
            ' length.
            dAngle = INCHtoRAD(BSideWaist, BSideHem, udtSetting.HemFlare)
            Select Case giBBodySide
                Case enumSide.LEFT_SIDE

                    LegLength = LINELENGTH(BSideWaist, BSideHem)
                    LinePt(BSideWaist, BSideHem, LegLength, dAngle, BSideHem)
                Case enumSide.RIGHT_SIDE
                    LegLength = LINELENGTH(BSideWaist, BSideHem)
                    LinePt(BSideWaist, BSideHem, LegLength, -dAngle, BSideHem)
            End Select
            If BSideWaist.Y <> BSideHem.Y Then AddLineBP(BSideWaist, BSideHem)
            'gdLegLength cuts line into two parts from HIPDARTLENGTH of 22.50 inch
        ElseIf udtSetting.FlareDepth < udtSetting.HipDepth Then
            dpP1.X = BSideHip.X
            dpP1.Y = BSideHip.Y + 0.25
            ' BMidHip is placed on the waist-to-hip curve at FlareDepth, and the curve is drawn
            ' only up to it. The hem then pivots about a vertical leg from BMidHip.
            LocatePtArc(BSideWaist, dpP1, BSideHip, udtSetting.FlareDepth, BMidHip)
            dpP1.X = BMidHip.X
            dpP1.Y = BMidHip.Y + 0.25
            AddArcBP(BSideWaist, dpP1, BMidHip)
            dpP1.X = BMidHip.X
            dpP1.Y = BSideHem.Y
            dAngle = INCHtoRAD(BMidHip, dpP1, udtSetting.HemFlare)
            'Calculating the point of the end of dart, so that the side hem point is not forced onto the same plane as the dart point
            Select Case giBBodySide
                Case enumSide.LEFT_SIDE
                    LegLength = LINELENGTH(BMidHip, dpP1)
                    LinePt(BMidHip, dpP1, LegLength, dAngle, BSideHem)
                Case enumSide.RIGHT_SIDE
                    LegLength = LINELENGTH(BMidHip, dpP1)
                    LinePt(BMidHip, dpP1, LegLength, -dAngle, BSideHem)
            End Select
            AddLineBP(BMidHip, BSideHem)
            ' for Side-Hip -  hem upto end
        ElseIf udtSetting.FlareDepth = udtSetting.HipDepth Then
            ' The flare starts at the hip. The full curve is drawn to the hip, and the hem pivots
            ' about a vertical leg from the hip.
            dpP1.X = BSideHip.X
            dpP1.Y = BSideHip.Y + 0.25
            AddArcBP(BSideWaist, dpP1, BSideHip)
            dpP1.X = BSideHip.X
            dpP1.Y = BSideHem.Y
            dAngle = INCHtoRAD(BSideHip, dpP1, udtSetting.HemFlare)
            ' change for Volume C Page 110
            Select Case giBBodySide
                Case enumSide.LEFT_SIDE
                    LegLength = LINELENGTH(BSideHip, dpP1)
                    LinePt(BSideHip, dpP1, LegLength, dAngle, BSideHem)
                Case enumSide.RIGHT_SIDE
                    LegLength = LINELENGTH(BSideHip, dpP1)
                    LinePt(BSideHip, dpP1, LegLength, -dAngle, BSideHem)
            End Select
            ' Changed for Volume C Page 110
            AddLineBP(BSideHip, BSideHem)

        ElseIf udtSetting.FlareDepth > udtSetting.HipDepth Then
            ' The flare starts below the hip. BMidHip lies FlareDepth minus HipDepth along the
            ' hip-to-hem line, joined to the hip by a straight segment.
            dpP1.X = BSideHip.X
            dpP1.Y = BSideHip.Y + 0.25
            AddArcBP(BSideWaist, dpP1, BSideHip)
            'ADD EXTRA LINE OF LENGTH = GRADED FLARE DEPTH TO THE HIP
            Locate(BSideHip, BSideHem, (udtSetting.FlareDepth - udtSetting.HipDepth), BMidHip)
            AddLineBP(BSideHip, BMidHip)
            dpP1.X = BMidHip.X
            dpP1.Y = BSideHem.Y
            dAngle = INCHtoRAD(BMidHip, dpP1, udtSetting.HemFlare)
            Select Case giBBodySide
                Case enumSide.LEFT_SIDE
                    'CHANGED TO DISTANCE FMIDHIP TO FSIDEHEM TO MAKE FLARE CORRECTLY
                    LegLength = LINELENGTH(BMidHip, dpP1)
                    LinePt(BMidHip, dpP1, LegLength, dAngle, BSideHem)

                Case enumSide.RIGHT_SIDE
                    LegLength = LINELENGTH(BMidHip, dpP1)
                    LinePt(BMidHip, dpP1, LegLength, -dAngle, BSideHem)

            End Select
            AddLineBP(BMidHip, BSideHem)
        End If

        ' Training Styles
        Select Case udtStyleText.UStyle
            Case "Kaftan Asymmetrical", _
                 "Kaftan One Shoulder", "Kaftan 1"
                ' Kaftan styles store the side hem for later drawing and return before the hem,
                ' allowance and kick pleat.
                gdpBSideHem.X = BSideHem.X
                gdpBSideHem.Y = BSideHem.Y
                Exit Sub
        End Select

        Select Case udtStyle.TrainStyle
            Case 1
                ' A cut-on train draws its own hem and returns. This skips the allowance and the
                ' kick pleat.
                CutOnTrainFlaredBack(CbHem, BSideHip, BSideHem)
                Exit Sub
            Case Else
                Select Case giGarmentType
                    Case 14
                        ' Garment type 14 returns right after its arc. Unlike the other types, it
                        ' gets no hem allowance and no kick pleat.
                        dpP1.X = CbHem.X + 3.0#
                        dpP1.Y = CbHem.Y
                        AddArcBP(CbHem, dpP1, BSideHem)
                        gdBHemline = LENGTHOFARC(CbHem, dpP1, BSideHem) + gdBHemlineExt
                        Exit Sub
                    Case Else
                        Select Case giBBodySide
                            Case enumSide.LEFT_SIDE
                                ' The left side bows the hem 3 to the right of CbHem and the right
                                ' side 3 to its left. gdBHemline is always taken from the
                                ' three-point arc, whichever routine drew the curve.
                                dpP1.X = CbHem.X + 3.0#
                                dpP1.Y = CbHem.Y
                                If udtSetting.CbExtension <> 0 Then
                                    AddArcBP(CbHem, dpP1, BSideHem)
                                Else
                                    DrawHemlineCurve(CbHem, dpP1, BSideHem)
                                End If
                                gdBHemline = LENGTHOFARC(CbHem, dpP1, BSideHem) + gdBHemlineExt

                            Case enumSide.RIGHT_SIDE
                                dpP1.X = CbHem.X - 3.0#
                                dpP1.Y = CbHem.Y
                                If udtSetting.CbExtension <> 0 Then
                                    AddArcBP(CbHem, dpP1, BSideHem)
                                Else
                                    DrawHemlineCurve(CbHem, dpP1, BSideHem)
                                End If
                                gdBHemline = LENGTHOFARC(CbHem, dpP1, BSideHem) + gdBHemlineExt
                        End Select
                End Select
        End Select

        ' The hem allowance is added only when there is a seam allowance and no centre-back
        ' extension.
        If (udtSetting.SeamAll > 0 And udtSetting.CbExtension = 0) Then DrawSheathFlaredBackHemline(BSideWaist, BSideHem, CbHem.Y)

        ' The kick pleat is positioned at CbHem.Y here, whereas the straight back uses the side
        ' hem Y.
        If udtStyle.BKickPleat Then DrawBackKickPleat(CbHem.Y)


	End Sub
	
End Module
