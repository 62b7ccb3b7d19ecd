' Drafts the front necklines for notched, square-lapel and revere styles, their front facings, and
' the upper, under and squared notched collars, as CAD entities on numbered layers. Each routine
' rebuilds its points from the global measurements and settings (udtMeas, udtSetting, udtStyle)
' and from the front neck and shoulder points. The neckline, facing and collar routines therefore
' repeat the same roll-line and notch construction, and they must stay in step for the pieces to
' fit. Working points live in module fields that each call overwrites. gdpRollLineTop, though, is
' a global written here and read by later routines. The notched facing routines chain to
' NotchedUpperCollar, which chains to NotchedUnderCollar, and then to BackNecklineFacings.
Option Strict Off
Option Explicit On

Module modNotchedCollars
	''' <summary>
	''' Working values shared by every routine in this module. Each routine sets the fields it reads
	''' before using them, except that SquaredNotchedCollar reads FExtension as left by an earlier
	''' GetExtensions call. Values left over after one call mean nothing to the next.
	''' </summary>
	Dim FHip As Double
	Dim BHip As Double
	Dim CfNeckPt As Point2d
	Dim CbNeckPt As Point2d
	Dim CbStylePt As Point2d
	''' <summary>
	''' Set only for CollarRollType 1 to 4. Any other type keeps the amount from the previous call,
	''' which is zero before any assignment.
	''' </summary>
	Dim dRollAmount As Double
	Dim dpP0 As Point2d
	Dim dpP1 As Point2d
	Dim dpP2 As Point2d
	Dim LegLength As Double
	Dim FNeckPt As Point2d
	''' <summary>
	''' Signed length handed to DrawFrontFacingHemline. It is negative when taken from FinLength or
	''' Blousing, and positive when taken from FacingWidth.
	''' </summary>
	Dim FrontFinLength As Double
	''' <summary>
	''' Receives gActiveCAD.Last, so the code tags the last entity with XData only when a handle was
	''' found.
	''' </summary>
	Dim bReturnVal As Boolean
	Dim P0, P1, P2, P4 As Point2d
	Dim P9 As Point2d
	Dim P10 As Point2d
	Dim TopNotch As Point2d
	Dim NotchPt As Point2d

	Dim dAngle As Double
	Dim FExtension As Double
	Dim BExtension As Double
	''' <summary>
	''' Module copy written by the facing routines (zero, or BustCupAdjustment's result) and passed
	''' on to NotchedUpperCollar. Routines with a BustAdj parameter shadow this field.
	''' </summary>
	Dim BustAdj As Double
	Dim dpMidNeck As Point2d
	Dim dpRollBot As Point2d
	Dim LapelPt As Point2d
	
	
	
	''' <summary>
	''' Draws the front neckline and notched lapel edge on layer iLayerNum in LayerColor. It first
	''' finds the roll line from the neck area down to the roll-line bottom. It then fixes the break
	''' where the horizontal lapel line meets a line square to the shoulder at the neck point, and
	''' turns the lapel point about it by LapelAngle. Last, it draws the neck curve and the lapel
	''' outline chosen by LapelShape and LapelStyle. LapelStyle 3 is handed to SquareLapelNeckline
	''' instead.
	''' </summary>
	Friend Sub LapelNeckline(ByVal BustAdj As Double, ByVal iLayerNum As Integer, ByVal LayerColor As Color)
		
		
		Dim iCenter As Point2d
		
		Dim C1 As Point2d
		
		Dim dRad As Double
		Dim dUAngle As Double
		Dim lEHandle As Long
		
		lEHandle = 0
		
		If udtStyle.LapelStyle = 3 Then 'Square lapel
			Call SquareLapelNeckline(BustAdj, iLayerNum, LayerColor)
			Exit Sub
		End If
		
		' Layer and color are set before anything is drawn, so every entity below lands on the
		' caller's layer.
		gActiveCAD.SetLayer(-1, iLayerNum)
		
		gActiveCAD.SetColor(-1, LayerColor)
		
		Call GetExtensions(FExtension, BExtension)
		
		' Roll-line bottom sits on the front extension. Y is Cf - FNeckDepth + 2 × BustAdj; for
		' example, Cf 15, FNeckDepth 6 and BustAdj 0.25 give 9.5.
		dpRollBot.X = FExtension
		dpRollBot.Y = udtMeas.Cf - udtSetting.FNeckDepth + BustAdj * 2
		
		FNeckPt.X = gdpFNeckPt.X
		FNeckPt.Y = gdpFNeckPt.Y
		
		dUAngle = gdRAngle
		
		LegLength = LINELENGTH(FNeckPt, gdpFShldPt)
		
		' dRad is half the collar width less 0.25; CollarWidth 3 gives 1.25.
		dRad = (udtSetting.CollarWidth / 2) - 0.25
		
		' Measuring LegLength + dRad from the shoulder through the neck point puts C1 dRad past
		' the neck point, on the shoulder line extended.
		Call Locate(gdpFShldPt, FNeckPt, LegLength + dRad, C1)
		
		Call Locate(FNeckPt, gdpFShldPt, 0.25, dpMidNeck)
		
		' dpMidNeck starts 0.25 from the neck point toward the shoulder and is then turned by
		' gdRAngle about the neck point. It becomes the middle point of the three-point neck arc.
		Call LinePt(FNeckPt, dpMidNeck, 0.25, dUAngle, dpMidNeck)
		
		' dpP0 and dpP1 form a short horizontal segment at the Cf level. FindArcInt takes it with
		' the line dpRollBot–C1 and writes the roll-line top. dpP0 is passed twice, so later code
		' resets it before each use.
		dpP0.X = 0
		dpP0.Y = udtMeas.Cf
		
		dpP1.X = -0.25
		dpP1.Y = udtMeas.Cf
		
		Call FindArcInt(dpRollBot, C1, dpP0, dpP1, FNeckPt, gdpRollLineTop, dpP0, lEHandle)
		
		' The roll-line top is pulled NotchDepth back toward the roll-line bottom.
		Call Locate(gdpRollLineTop, dpRollBot, udtSetting.NotchDepth, gdpRollLineTop)
		
		dpP1.X = 0
		dpP1.Y = gdpRollLineTop.Y
		
		LegLength = LINELENGTH(gdpRollLineTop, dpP1)
		
		' dpP1 lies on x = 0 at the roll-top height. Going LegLength + LapelWidth from the roll
		' top through it puts LapelPt LapelWidth past x = 0 on the same horizontal; for example, a
		' roll top at X 3 with LapelWidth 2 gives X -2.
		Call Locate(gdpRollLineTop, dpP1, LegLength + udtSetting.LapelWidth, LapelPt)
		
		dAngle = DEG2RAD(udtSetting.LapelAngle)
		
		LegLength = LINELENGTH(FNeckPt, gdpFShldPt)
		
		' P4 is squared off the shoulder line at the neck point, at shoulder length, so the
		' segment FNeckPt–P4 is long enough to cross the lapel line.
		Call LinePt(FNeckPt, gdpFShldPt, LegLength, -dUAngle, P4)
		
		Call FindInt(LapelPt, gdpRollLineTop, FNeckPt, P4, NotchPt)
		
		LegLength = LINELENGTH(NotchPt, LapelPt)
		
		' LapelPt swings about the break point by LapelAngle and keeps its distance from it.
		Call LinePt(NotchPt, LapelPt, LegLength, dAngle, LapelPt)
		
		' The roll line is marked from gdpRollLineTop before NotchPt is reused below for the notch
		' marker.
		Call DrawMarkings(gdpRollLineTop, dpRollBot)
		
		Call CircleMarking(gdpRollLineTop)
		
		' NotchPt now becomes the notch marker, NotchWidth along the top edge from the roll-line
		' top toward the lapel point.
		Call Locate(gdpRollLineTop, LapelPt, udtSetting.NotchWidth, NotchPt)
		
		Call DrawTriangleMarking(NotchPt)
		
		' For Raglan, the neck arc starts at the raglan mid-neck point. dpMidNeck is rebuilt from
		' it and shifted in X by 0.2 - 0.1 × NotchDepth (NotchDepth 1 gives +0.1). This must run
		' before the arc below, but the roll line and notch above still come from the ordinary
		' neck point.
		Select Case udtStyleText.UStyle
			Case "Raglan"
				FNeckPt.X = gdpRaglanFMidNeck.X
				FNeckPt.Y = gdpRaglanFMidNeck.Y
				
				Call Locate(FNeckPt, gdpFShldPt, 0.25, dpMidNeck)
				
				Call LinePt(FNeckPt, dpMidNeck, 0.25, dUAngle, dpMidNeck)
				
				dpMidNeck.X = dpMidNeck.X + 0.2 - (udtSetting.NotchDepth * 0.1)
		End Select
		
		Call AddArcBP(FNeckPt, dpMidNeck, gdpRollLineTop)
		
		Select Case udtStyle.LapelShape
			Case 2 'Small Shawl collar
				Select Case udtStyle.LapelStyle
					Case 2 'Straight peaked lapel
						' The peak raises only Y, to PeakDepth from the notch marker's height; X
						' keeps the rotated value.
						LapelPt.Y = NotchPt.Y + udtSetting.PeakDepth
						
						Call AddLineBP(gdpRollLineTop, NotchPt)
						
						' dpP1 is the middle point of the front-edge curve to dpRollBot. With
						' UClosure 2 it is 0.5 above the roll bottom; otherwise it is 0.03 across
						' and 0.5 below the lapel point.
						If udtStyle.UClosure = 2 Then
							dpP1.X = dpRollBot.X
							dpP1.Y = dpRollBot.Y + 0.5
						Else
							dpP1.X = LapelPt.X + 0.03
							dpP1.Y = LapelPt.Y - 0.5
						End If
						
						LegLength = LINELENGTH(NotchPt, LapelPt)
						
						Call LocateMid(NotchPt, LapelPt, iCenter)
						
						' P1 and P0 are taken along that curve at half the notch-to-lapel distance
						' and 0.25 further. A distance of 3 gives 1.5 and 1.75. The line to
						' midpoint iCenter and the arc through P1 to P0 then round off the peak.
						Call LocatePtArc(LapelPt, dpP1, dpRollBot, LegLength / 2, P1)
						
						Call LocatePtArc(LapelPt, dpP1, dpRollBot, (LegLength / 2) + 0.25, P0)
						
						Call AddLineBP(NotchPt, iCenter)
						
						Call AddArcBP(iCenter, P1, P0)
						
						' The middle point is recomputed from P0, so the remaining front curve
						' starts where the rounded peak ends.
						If udtStyle.UClosure = 2 Then
							dpP1.X = dpRollBot.X
							dpP1.Y = dpRollBot.Y + 0.5
						Else
							dpP1.X = P0.X + 0.03
							dpP1.Y = P0.Y - 0.5
						End If
						
						Call AddArcBP(P0, dpP1, dpRollBot)
					Case Else 'Point Lapel
						
						' The corner at LapelPt is cut back 2 along both the top edge and the
						' front edge. P1, at 1.75, is the middle of the rounding arc.
						dRad = 2
						
						Call Locate(LapelPt, gdpRollLineTop, dRad, P0)
						
						Call Locate(LapelPt, gdpRollLineTop, dRad - 0.25, P1)
						
						If udtStyle.UClosure = 2 Then
							dpP1.X = dpRollBot.X
							dpP1.Y = dpRollBot.Y + 0.5
						Else
							dpP1.X = LapelPt.X + 0.03
							dpP1.Y = LapelPt.Y - 0.5
						End If
						
						Call Locate(LapelPt, dpRollBot, dRad, P4)
						
						Call AddArcBP(P0, P1, P4)
						
						Call AddLineBP(gdpRollLineTop, P0)
						
						Call AddLineBP(P4, dpRollBot)
				End Select
			Case Else 'Normal collar
				
				Select Case udtStyle.LapelStyle
					Case 2 'Straight peaked lapel
						LapelPt.Y = NotchPt.Y + udtSetting.PeakDepth
						
						Call AddLineBP(gdpRollLineTop, NotchPt)
						
						Call AddLineBP(LapelPt, NotchPt)
					Case Else
						Call AddLineBP(LapelPt, gdpRollLineTop)
				End Select
				
				' Both branches draw the same front curve; only its middle point differs.
				If udtStyle.UClosure = 2 Then
					dpP1.X = dpRollBot.X
					dpP1.Y = dpRollBot.Y + 0.5
					Call AddArcBP(LapelPt, dpP1, dpRollBot)
				Else
					dpP1.X = LapelPt.X + 0.03
					dpP1.Y = LapelPt.Y - 0.5
					Call AddArcBP(LapelPt, dpP1, dpRollBot)
				End If
		End Select
	End Sub
	''' <summary>
	''' Draws the notched-lapel front facing on layer 129. It repeats LapelNeckline's roll-line,
	''' notch and lapel construction, without the raglan shift. It then adds the center-front
	''' extension, the shoulder edge, the inner edge or combo armhole facing, and the hem, and
	''' labels and seams the piece. Unless the piece is a muslin component, it chains to
	''' NotchedUpperCollar; it then calls BackNecklineFacings. BustAdj here is the module field.
	''' </summary>
	Friend Sub LapelNecklineFacing()
		
		Dim iCenter As Point2d
		
		Dim C1 As Point2d
		
		Dim dRad As Double
		Dim dUAngle As Double
		Dim lEHandle As Long
		
		lEHandle = 0
		
		gActiveCAD.SetLayer(-1, 129)
		
		gActiveCAD.SetColor(-1, colFacingFront)
		
		' The layer and color are already set when control passes to SquareLapelNecklineFacing,
		' which draws that whole facing and its collar chain.
		If udtStyle.LapelStyle = 3 Then 'Held over from older versions
			Call SquareLapelNecklineFacing()
			Exit Sub
		End If
		
		' Without front darts the bust adjustment is zero. The value chosen here also feeds
		' NotchedUpperCollar below.
		If udtStyle.FDarts = 0 Then
			BustAdj = 0
		Else
			Call BustCupAdjustment(BustAdj)
		End If
		
		
		' Blazers (type 5) with closure 1, 2 or 15 use -FinLength, and other closures use
		' FacingWidth. Other garments follow the same closure rule, except that the Cropped, Crop
		' Top and Box styles use -Blousing whatever the closure.
		Select Case giGarmentType
			Case 5 'Blazer Jacket
				Select Case udtStyle.UClosure
					Case 1, 2, 15
						FrontFinLength = 0 - udtSetting.FinLength
					Case Else
						FrontFinLength = udtSetting.FacingWidth
				End Select
			Case Else
				Select Case udtStyleText.UStyle
					Case "Cropped", "Crop Top", "Box"
						FrontFinLength = -udtSetting.Blousing
					Case Else
						Select Case udtStyle.UClosure
							Case 1, 2, 15
								FrontFinLength = 0 - udtSetting.FinLength
							Case Else
								FrontFinLength = udtSetting.FacingWidth
						End Select
				End Select
		End Select
		
		
		If udtStyle.HemShape = 3 Then
			FrontFinLength = FrontFinLength
		End If
		
		Call GetExtensions(FExtension, BExtension)
		
		Call GetHip(FHip, BHip)
		
		dpRollBot.X = FExtension
		dpRollBot.Y = udtMeas.Cf - udtSetting.FNeckDepth + BustAdj * 2
		
		FNeckPt.X = gdpFNeckPt.X
		FNeckPt.Y = gdpFNeckPt.Y
		
		dUAngle = gdRAngle
		
		LegLength = LINELENGTH(FNeckPt, gdpFShldPt)
		
		dRad = (udtSetting.CollarWidth / 2) - 0.25
		
		Call Locate(gdpFShldPt, FNeckPt, LegLength + dRad, C1)
		
		Call Locate(FNeckPt, gdpFShldPt, 0.25, dpMidNeck)
		
		Call LinePt(FNeckPt, dpMidNeck, 0.25, dUAngle, dpMidNeck)
		
		dpP0.X = 0
		dpP0.Y = udtMeas.Cf
		
		dpP1.X = -0.25
		dpP1.Y = udtMeas.Cf
		
		Call FindArcInt(dpRollBot, C1, dpP0, dpP1, FNeckPt, gdpRollLineTop, dpP0, lEHandle)
		
		Call Locate(gdpRollLineTop, dpRollBot, udtSetting.NotchDepth, gdpRollLineTop)
		
		' The neck arc is drawn here, before the lapel points are found, whereas LapelNeckline
		' draws it after them.
		Call AddArcBP(FNeckPt, dpMidNeck, gdpRollLineTop)
		
		dpP1.X = 0
		dpP1.Y = gdpRollLineTop.Y
		
		LegLength = LINELENGTH(gdpRollLineTop, dpP1)
		
		Call Locate(gdpRollLineTop, dpP1, LegLength + udtSetting.LapelWidth, LapelPt)
		
		dAngle = DEG2RAD(udtSetting.LapelAngle)
		
		LegLength = LINELENGTH(FNeckPt, gdpFShldPt)
		
		Call LinePt(FNeckPt, gdpFShldPt, LegLength, -dUAngle, P4)
		
		Call FindInt(LapelPt, gdpRollLineTop, FNeckPt, P4, NotchPt)
		
		LegLength = LINELENGTH(NotchPt, LapelPt)
		
		Call LinePt(NotchPt, LapelPt, LegLength, dAngle, LapelPt)
		
		Call DrawMarkings(gdpRollLineTop, dpRollBot)
		
		Call CircleMarking(gdpRollLineTop)
		
		' Draws a line down the front extension from the roll bottom to y = 0. CfNeckPt keeps the
		' roll bottom for the inner edge, label and hem.
		dpP0.X = FExtension
		dpP0.Y = 0
		
		Call AddLineBP(dpRollBot, dpP0)
		
		CfNeckPt.X = dpRollBot.X
		CfNeckPt.Y = dpRollBot.Y
		
		Call Locate(gdpRollLineTop, LapelPt, udtSetting.NotchWidth, NotchPt)
		
		Call DrawTriangleMarking(NotchPt)
		
		Select Case udtStyle.LapelShape
			Case 2 'Small Shawl collar
				Select Case udtStyle.LapelStyle
					Case 2 'Straight peaked lapel
						LapelPt.Y = NotchPt.Y + udtSetting.PeakDepth
						
						Call AddLineBP(gdpRollLineTop, NotchPt)
						
						If udtStyle.UClosure = 2 Then
							dpP1.X = dpRollBot.X
							dpP1.Y = dpRollBot.Y + 0.5
						Else
							dpP1.X = LapelPt.X + 0.03
							dpP1.Y = LapelPt.Y - 0.5
						End If
						
						LegLength = LINELENGTH(NotchPt, LapelPt)
						
						Call LocateMid(NotchPt, LapelPt, iCenter)
						
						Call LocatePtArc(LapelPt, dpP1, dpRollBot, LegLength / 2, P1)
						
						Call LocatePtArc(LapelPt, dpP1, dpRollBot, (LegLength / 2) + 0.25, P0)
						
						Call AddLineBP(NotchPt, iCenter)
						
						Call AddArcBP(iCenter, P1, P0)
						
						If udtStyle.UClosure = 2 Then
							dpP1.X = dpRollBot.X
							dpP1.Y = dpRollBot.Y + 0.5
						Else
							dpP1.X = P0.X + 0.03
							dpP1.Y = P0.Y - 0.5
						End If
						
						Call AddArcBP(P0, dpP1, dpRollBot)
					Case Else 'Point lapel
						
						dRad = 2
						
						Call Locate(LapelPt, gdpRollLineTop, dRad, P0)
						
						Call Locate(LapelPt, gdpRollLineTop, dRad - 0.25, P1)
						
						If udtStyle.UClosure = 2 Then
							dpP1.X = dpRollBot.X
							dpP1.Y = dpRollBot.Y + 0.5
						Else
							dpP1.X = LapelPt.X + 0.03
							dpP1.Y = LapelPt.Y - 0.5
						End If
						
						Call Locate(LapelPt, dpRollBot, dRad, P4)
						
						Call AddArcBP(P0, P1, P4)
						
						Call AddLineBP(gdpRollLineTop, P0)
						
						Call AddLineBP(P4, dpRollBot)
				End Select
			Case Else 'Normal collar
				
				Select Case udtStyle.LapelStyle
					Case 2 'Straight peaked lapel
						LapelPt.Y = NotchPt.Y + udtSetting.PeakDepth
						
						Call AddLineBP(gdpRollLineTop, NotchPt)
						
						Call AddLineBP(LapelPt, NotchPt)
					Case Else
						Call AddLineBP(LapelPt, gdpRollLineTop)
				End Select
				
				If udtStyle.UClosure = 2 Then
					dpP1.X = dpRollBot.X
					dpP1.Y = dpRollBot.Y + 0.5
					Call AddArcBP(LapelPt, dpP1, dpRollBot)
				Else
					dpP1.X = LapelPt.X + 0.03
					dpP1.Y = LapelPt.Y - 0.5
					Call AddArcBP(LapelPt, dpP1, dpRollBot)
				End If
		End Select
		
		' The shoulder edge runs the full gdFShLth for a combo facing, or FacingWidth otherwise.
		' P0 is its end.
		If gbComboFacing Then
			Call Locate(gdpFNeckPt, gdpFShldPt, gdFShLth, P0)
		Else
			Call Locate(gdpFNeckPt, gdpFShldPt, udtSetting.FacingWidth, P0)
		End If
		Call AddLineBP(gdpFNeckPt, P0)

		'To draw facing on shoulder.
		If gbComboFacing Then
			Select Case udtStyle.ArmholeType
				Case 10 'Sheath Square
					Call ComboSheathSquareArmholeFacingFront(129, colFacingFront)
				Case 11 'Halter Armhole
					Call ComboHalterArmholeFacingFront(129, colFacingFront)
				Case Else 'Sheath Armhole
					Call ComboSheathArmholeFacingFront(129, colFacingFront)
			End Select
		Else
			dpP1.X = -udtSetting.FacingWidth
			dpP1.Y = CfNeckPt.Y
			Call AddLineBP(dpP1, P0)
		End If
		
		Call DrawFrontFacingHemline(CfNeckPt, FrontFinLength)

		' The label sits 0.5 in from the inner edge and 1 above the roll bottom.
		dpP0.X = -udtSetting.FacingWidth + 0.5
		dpP0.Y = CfNeckPt.Y + 1
		
		gsPieceName = "Notched Collar Facing"
		
		Call DrawText(dpP0, 129)
		
		' Seams are added only for a positive SeamAll, after every facing outline above is drawn.
		If udtSetting.SeamAll > 0 Then
			Call AddSeams(129, colFacingFront, True)
		End If
		
		' Component flag 3 skips the collar; the back neckline facings are still drawn.
		If giComponentFlag = 3 Then 'Muslin components dont add in lapel fold
			
		Else
			Call NotchedUpperCollar(BustAdj)
		End If
		
		Call BackNecklineFacings()
		
		' For a combo facing, layer 139 is shifted by (-3, 0) to separate the front and back
		' facings.
		If gbComboFacing Then 'Separate Front and Back Facings
			dpP0.X = -3
			dpP0.Y = 0
			
			Call SeparatePieces(139, dpP0)
		End If
	End Sub
	''' <summary>
	''' Drafts the upper collar on layer 116 from the same roll line the lapel uses. The neck edge
	''' runs from a shoulder mark toward a point offset from the extended roll line by half the
	''' collar width plus the roll amount. The center back is squared off at CollarWidth, and the
	''' outer edge runs to a notch shaped by NotchShape. The piece is then aligned, labelled and
	''' moved, and NotchedUnderCollar follows unless BClosure is 4.
	''' </summary>
	Friend Sub NotchedUpperCollar(ByVal BustAdj As Double)
		
		Dim dpMark1 As Point2d
		Dim dpMark2 As Point2d
		
		Dim C1 As Point2d
		Dim C9 As Point2d
		Dim C10 As Point2d
		
		Dim dRad As Double
		
		
		Dim NotchAngle As Double
		
		Dim dUAngle As Double
		Dim LapelAngle As Double
		Dim lEHandle As Long
		
		gActiveCAD.SetLayer(-1, 116)
		gActiveCAD.SetColor(-1, colUCollar)
		
		lEHandle = 0
		
		Call GetExtensions(FExtension, BExtension)
		
		' The roll amounts here must match NotchedUnderCollar's table.
		Select Case udtStyle.CollarRollType
			Case 1 'Minimum Roll
				dRollAmount = 0.5
			Case 2 'Small Roll
				dRollAmount = 1
			Case 3 'Medium Roll
				dRollAmount = 1.5
			Case 4 'Large Roll
				dRollAmount = 2
		End Select
		
		' BustAdj is ByVal, so zeroing it here leaves the caller's value alone.
		If udtStyle.FDarts = 0 Then
			BustAdj = 0
		End If
		
		NotchAngle = DEG2RAD(udtSetting.NotchAngle)
		
		LapelAngle = DEG2RAD(udtSetting.LapelAngle)
		
		dpRollBot.X = FExtension
		dpRollBot.Y = udtMeas.Cf - udtSetting.FNeckDepth + BustAdj * 2
		
		FNeckPt.X = gdpFNeckPt.X
		FNeckPt.Y = gdpFNeckPt.Y
		
		dUAngle = gdRAngle
		
		LegLength = LINELENGTH(FNeckPt, gdpFShldPt)
		
		dRad = (udtSetting.CollarWidth / 2) - 0.25
		
		Call Locate(gdpFShldPt, FNeckPt, LegLength + dRad, C1)
		
		LegLength = LINELENGTH(dpRollBot, C1)
		
		' C9 lies gdBNeckLength past C1, on the line from the roll bottom through C1; this is the
		' roll line extended by the back neck length.
		Call Locate(dpRollBot, C1, LegLength + gdBNeckLength, C9)
		
		dpP0.X = 0
		dpP0.Y = udtMeas.Cf
		
		dpP1.X = -0.25
		dpP1.Y = udtMeas.Cf
		
		Call FindArcInt(dpRollBot, C1, dpP0, dpP1, FNeckPt, gdpRollLineTop, dpP0, lEHandle)
		
		Call Locate(gdpRollLineTop, dpRollBot, udtSetting.NotchDepth, gdpRollLineTop)
		
		Call Locate(C9, C1, dRad + dRollAmount, C10)
		
		' C10 is dRad + dRollAmount from C9 toward C1, turned by -gdRAngle about C9, so it stands
		' off the extended roll line by that distance. CollarWidth 3 with Small Roll gives 1.25 +
		' 1 = 2.25.
		Call LinePt(C9, C10, dRad + dRollAmount, -gdRAngle, C10)
		
		' dpMark1 is 0.5 from the neck point toward the shoulder. The collar neck edge starts
		' here, and the filled rectangle below marks it.
		Call Locate(FNeckPt, gdpFShldPt, 0.5, dpMark1)
		
		' CbStylePt lies gdBNeckLength from dpMark1 toward C10, so the straight neck edge equals
		' the back neck length.
		Call Locate(dpMark1, C10, gdBNeckLength, CbStylePt)
		
		Call AddLineBP(dpMark1, CbStylePt)
		
		Call Locate(CbStylePt, dpMark1, udtSetting.CollarWidth, CbNeckPt)
		
		' CbNeckPt is squared off the neck edge at CbStylePt, making the center-back edge exactly
		' CollarWidth long.
		Call LinePt(CbStylePt, CbNeckPt, udtSetting.CollarWidth, gdRAngle, CbNeckPt)
		
		' Closures 3 and 4 add a BExtension strip beyond center back. The two ends are squared off
		' with opposite rotations because their base directions run opposite, so both land on the
		' same side. The outer strip line is tagged for 3 copies.
		Select Case udtStyle.BClosure
			Case 4, 3
				
				Call DrawCB(CbStylePt, CbNeckPt)
				
				Call Locate(CbNeckPt, CbStylePt, BExtension, dpP0)
				
				Call LinePt(CbNeckPt, dpP0, BExtension, -gdRAngle, dpP0)
				
				Call Locate(CbStylePt, CbNeckPt, BExtension, dpP1)
				
				Call LinePt(CbStylePt, dpP1, BExtension, gdRAngle, dpP1)
				
				Call AddLineBP(dpP0, dpP1)
				'-----------------------------------------------------------
				bReturnVal = gActiveCAD.Last(glEHandle0)
				If bReturnVal Then Call SetNumCopiesXData(glEHandle0, 3)
				
				Call AddLineBP(CbStylePt, dpP1)
				
				Call AddLineBP(CbNeckPt, dpP0)
			Case 1, 2
				
				Call AddLineBP(CbStylePt, CbNeckPt)
				
				bReturnVal = gActiveCAD.Last(glEHandle0)
				If bReturnVal Then Call SetNumCopiesXData(glEHandle0, 3)
			' For any other closure, center back is a mirror (fold) line. With seams, short lines
			' extend it SeamAll past each end, which is why the distances are negative.
			Case Else
				
				Call DrawCB(CbStylePt, CbNeckPt)
				
				bReturnVal = gActiveCAD.Last(glEHandle0)
				If bReturnVal Then Call SetMirrorLineXData(glEHandle0)
				
				If udtSetting.SeamAll > 0 Then
					Call Locate(CbNeckPt, CbStylePt, -udtSetting.SeamAll, dpP0)
					
					Call Locate(CbStylePt, CbNeckPt, -udtSetting.SeamAll, dpP1)
					
					Call DrawCB(CbNeckPt, dpP0)
					
					Call DrawCB(CbStylePt, dpP1)
				End If
		End Select
		
		' dpMark2 is the roll-line end on center back, dRad from CbStylePt.
		Call Locate(CbStylePt, CbNeckPt, dRad, dpMark2)
		
		' The negative distance puts dpMidNeck 0.25 from dpMark1 on the side away from CbStylePt.
		' It is the middle point of the arc from the shoulder mark to the roll-line top.
		Call Locate(dpMark1, CbStylePt, -0.25, dpMidNeck)
		
		Call AddArcBP(dpMark1, dpMidNeck, gdpRollLineTop)
		
		Call Locate(CbNeckPt, CbStylePt, gdBNeckLength, LapelPt)

		Call LinePt(CbNeckPt, LapelPt, gdBNeckLength, gdRAngle, LapelPt)
		
		' The bodice's lapel construction is repeated so LapelPt matches the neckline. P0 stands
		' in for the bodice break point.
		dpP1.X = 0
		dpP1.Y = gdpRollLineTop.Y
		
		LegLength = LINELENGTH(gdpRollLineTop, dpP1)
		
		Call Locate(gdpRollLineTop, dpP1, LegLength + udtSetting.LapelWidth, LapelPt)
		
		dAngle = DEG2RAD(udtSetting.LapelAngle)
		
		LegLength = LINELENGTH(FNeckPt, gdpFShldPt)
		
		Call LinePt(FNeckPt, gdpFShldPt, LegLength, -dUAngle, P4)
		
		Call FindInt(LapelPt, gdpRollLineTop, FNeckPt, P4, P0)
		
		LegLength = LINELENGTH(P0, LapelPt)
		
		Call LinePt(P0, LapelPt, LegLength, dAngle, LapelPt)
		
		' The line from the roll-line top to NotchPt is the collar's part of the gorge, NotchWidth
		' long.
		Call Locate(gdpRollLineTop, LapelPt, udtSetting.NotchWidth, NotchPt)
		
		Call AddLineBP(gdpRollLineTop, NotchPt)
		
		Call FilledRectangleMarking(dpMark1)
		
		Call DrawMarkings(gdpRollLineTop, dpMark1)
		
		Call DrawMarkings(dpMark1, dpMark2)
		Call CircleMarking(gdpRollLineTop)
		
		' TopNotch starts NotchPoint in +X from NotchPt. It is turned about NotchPt only for a
		' positive NotchAngle; zero or negative leaves it horizontal.
		Select Case udtStyle.NotchShape
			Case 2
				TopNotch.X = NotchPt.X + udtSetting.NotchPoint
				TopNotch.Y = NotchPt.Y
				If NotchAngle > 0 Then
					
					Call LinePt(NotchPt, TopNotch, udtSetting.NotchPoint, NotchAngle, TopNotch)
				End If
				
				' For the curved notch, C10 is reused as the halfway point back from TopNotch.
				' Only that half of the notch edge is straight.
				Call Locate(TopNotch, NotchPt, udtSetting.NotchPoint / 2, C10)
				
				Call AddLineBP(C10, NotchPt)
				
				Call DrawTriangleMarking(NotchPt)
				
				' P0 is a third of gdBNeckLength from LapelPt toward CbNeckPt, and P1 is 0.25
				' nearer LapelPt. P2 is a third of the way from LapelPt to TopNotch. The arc
				' P0–P1–P2 rounds the collar point; gdBNeckLength 3.6 puts P0 at 1.2 and P1 at
				' 0.95.
				Call Locate(LapelPt, CbNeckPt, gdBNeckLength / 3, P0)
				
				Call Locate(LapelPt, CbNeckPt, (gdBNeckLength / 3) - 0.25, P1)

				LegLength = LINELENGTH(LapelPt, TopNotch) / 3
				
				Call Locate(LapelPt, TopNotch, LegLength, P2)
				
				Call AddArcBP(P0, P1, P2)
				
				Call AddLineBP(CbNeckPt, P0)
				
				LegLength = LINELENGTH(TopNotch, P2)
				
				' dpMark2 is the midpoint of TopNotch–P2, and dpMark1 is 0.25 past it toward
				' TopNotch. Reusing the marks is harmless because the markings were already drawn.
				' The line and arc join P2 to C10 in a curve.
				Call Locate(TopNotch, P2, LegLength / 2, dpMark2)
				
				Call Locate(P2, TopNotch, (LegLength / 2) + 0.25, dpMark1)
				
				Call AddLineBP(P2, dpMark2)
				
				Call AddArcBP(dpMark2, dpMark1, C10)
			Case Else
				TopNotch.X = NotchPt.X + udtSetting.NotchPoint
				TopNotch.Y = NotchPt.Y
				If NotchAngle > 0 Then
					
					Call LinePt(NotchPt, TopNotch, udtSetting.NotchPoint, NotchAngle, TopNotch)
				End If
				
				Call AddLineBP(TopNotch, NotchPt)
				
				Call DrawTriangleMarking(NotchPt)
				
				Call Locate(LapelPt, CbNeckPt, gdBNeckLength / 3, P0)
				
				Call Locate(LapelPt, CbNeckPt, (gdBNeckLength / 3) - 0.25, P1)
				
				LegLength = LINELENGTH(LapelPt, TopNotch) / 3
				
				Call Locate(LapelPt, TopNotch, LegLength, P2)
				
				Call AddArcBP(P0, P1, P2)
				
				Call AddLineBP(CbNeckPt, P0)
				
				Call AddLineBP(P2, TopNotch)
		End Select
		
		' Seams are added before alignment, so they move with the piece.
		If udtSetting.SeamAll > 0 Then
			Call AddSeams(116, colUCollar, True)
		End If
		
		'Align Canvas for placement of pieces

		dpP0.X = CbStylePt.X
		dpP0.Y = CbStylePt.Y + udtSetting.CollarWidth
		
		
		' AlignPieces receives the center-back edge CbStylePt–CbNeckPt and, as the line to align
		' to, a vertical segment of CollarWidth up from CbStylePt (set just above).
		Call AlignPieces(116, CbStylePt, CbNeckPt, CbStylePt, dpP0)
		
		dpP0.X = CbNeckPt.X + 3
		dpP0.Y = CbNeckPt.Y + udtSetting.CollarWidth / 2
		
		gsPieceName = "Notched Upper Collar"
		
		Call DrawText(dpP0, 116)
		
		dpP0.X = CbStylePt.X + 0.25
		dpP0.Y = CbStylePt.Y + udtSetting.CollarWidth / 2
		
		Call DrawPlaceOnFoldText(dpP0, gdRAngle)
		
		' Moves the collar layer by -3 × CollarWidth in X and 1 in Y.
		dpP0.X = -(udtSetting.CollarWidth * 3)
		dpP0.Y = 1
		
		Call SeparatePieces(116, dpP0)
		
		' BClosure 4 gets no under collar.
		If udtStyle.BClosure <> 4 Then 'No Under Collar Facing
			Call NotchedUnderCollar(BustAdj)
		End If
	End Sub
	''' <summary>
	''' Drafts the under collar on layer 117. Its neck edge, roll marks, lapel and notch are built
	''' exactly as in NotchedUpperCollar, so the two must change together. The differences are
	''' these: the neck edge is tagged for 3 copies, center back is a plain line rather than a fold,
	''' a bias grainline is added, center-back text replaces the fold text, and the piece is moved
	''' the other way.
	''' </summary>
	Friend Sub NotchedUnderCollar(ByVal BustAdj As Double)
		
		Dim dpMark1 As Point2d
		Dim dpMark2 As Point2d
		
		Dim C1 As Point2d
		Dim C9 As Point2d
		Dim C10 As Point2d
		
		Dim dRad As Double
		Dim dUAngle As Double
		Dim NotchAngle As Double
		Dim LapelAngle As Double
		
		Dim lEHandle As Long
		
		gActiveCAD.SetLayer(-1, 117)
		gActiveCAD.SetColor(-1, colUCollar)
		
		lEHandle = 0
		
		
		Call GetExtensions(FExtension, BExtension)
		
		Select Case udtStyle.CollarRollType
			Case 1 'Minimum Roll
				dRollAmount = 0.5
			Case 2 'Small Roll
				dRollAmount = 1
			Case 3 'Medium Roll
				dRollAmount = 1.5
			Case 4 'Large Roll
				dRollAmount = 2
		End Select
		
		If udtStyle.FDarts = 0 Then
			BustAdj = 0
		End If
		
		NotchAngle = DEG2RAD(udtSetting.NotchAngle)
		
		LapelAngle = DEG2RAD(udtSetting.LapelAngle)
		
		dpRollBot.X = FExtension
		dpRollBot.Y = udtMeas.Cf - udtSetting.FNeckDepth + BustAdj * 2
		
		FNeckPt.X = gdpFNeckPt.X
		FNeckPt.Y = gdpFNeckPt.Y
		
		dUAngle = gdRAngle
		
		LegLength = LINELENGTH(FNeckPt, gdpFShldPt)
		
		dRad = (udtSetting.CollarWidth / 2) - 0.25
		
		Call Locate(gdpFShldPt, FNeckPt, LegLength + dRad, C1)
		
		LegLength = LINELENGTH(dpRollBot, C1)
		
		Call Locate(dpRollBot, C1, LegLength + gdBNeckLength, C9)
		
		dpP0.X = 0
		dpP0.Y = udtMeas.Cf
		
		dpP1.X = -0.25
		dpP1.Y = udtMeas.Cf
		
		Call FindArcInt(dpRollBot, C1, dpP0, dpP1, FNeckPt, gdpRollLineTop, dpP0, lEHandle)
		
		Call Locate(gdpRollLineTop, dpRollBot, udtSetting.NotchDepth, gdpRollLineTop)
		
		Call Locate(C9, C1, dRad + dRollAmount, C10)
		
		Call LinePt(C9, C10, dRad + dRollAmount, -gdRAngle, C10)
		
		Call Locate(FNeckPt, gdpFShldPt, 0.5, dpMark1)
		
		Call Locate(dpMark1, C10, gdBNeckLength, CbStylePt)
		
		Call AddLineBP(dpMark1, CbStylePt)
		
		' Here the neck edge, not the center back, carries the 3-copies tag.
		bReturnVal = gActiveCAD.Last(glEHandle0)
		If bReturnVal Then Call SetNumCopiesXData(glEHandle0, 3)
		
		Call Locate(CbStylePt, dpMark1, udtSetting.CollarWidth, CbNeckPt)
		
		Call LinePt(CbStylePt, CbNeckPt, udtSetting.CollarWidth, gdRAngle, CbNeckPt)
		
		' Closures 1 and 2 and all other closures draw the same center-back line; only 3 and 4 add
		' the extension strip.
		Select Case udtStyle.BClosure
			Case 4, 3
				Call AddLineBP(CbStylePt, CbNeckPt)
				Call Locate(CbNeckPt, CbStylePt, BExtension, dpP0)
				
				Call LinePt(CbNeckPt, dpP0, BExtension, -gdRAngle, dpP0)
				
				Call Locate(CbStylePt, CbNeckPt, BExtension, dpP1)
				
				Call LinePt(CbStylePt, dpP1, BExtension, gdRAngle, dpP1)
				
				Call AddLineBP(dpP0, dpP1)
				
				Call AddLineBP(CbStylePt, dpP1)
				
				Call AddLineBP(CbNeckPt, dpP0)
			Case 1, 2
				
				Call AddLineBP(CbStylePt, CbNeckPt)
			Case Else
				Call AddLineBP(CbStylePt, CbNeckPt)
		End Select
		
		Call Locate(CbStylePt, CbNeckPt, dRad, dpMark2)
		
		Call Locate(dpMark1, CbStylePt, -0.25, dpMidNeck)
		
		Call AddArcBP(dpMark1, dpMidNeck, gdpRollLineTop)
		
		Call Locate(CbNeckPt, CbStylePt, gdBNeckLength, LapelPt)

		Call LinePt(CbNeckPt, LapelPt, gdBNeckLength, gdRAngle, LapelPt)
		
		dpP1.X = 0
		dpP1.Y = gdpRollLineTop.Y
		
		LegLength = LINELENGTH(gdpRollLineTop, dpP1)
		
		Call Locate(gdpRollLineTop, dpP1, LegLength + udtSetting.LapelWidth, LapelPt)
		
		dAngle = DEG2RAD(udtSetting.LapelAngle)
		
		LegLength = LINELENGTH(FNeckPt, gdpFShldPt)
		
		Call LinePt(FNeckPt, gdpFShldPt, LegLength, -dUAngle, P4)
		
		Call FindInt(LapelPt, gdpRollLineTop, FNeckPt, P4, P0)
		
		LegLength = LINELENGTH(P0, LapelPt)
		
		Call LinePt(P0, LapelPt, LegLength, dAngle, LapelPt)
		
		Call Locate(gdpRollLineTop, LapelPt, udtSetting.NotchWidth, NotchPt)
		
		Call AddLineBP(gdpRollLineTop, NotchPt)
		
		Call FilledRectangleMarking(dpMark1)
		
		Call DrawMarkings(gdpRollLineTop, dpMark1)
		
		Call DrawMarkings(dpMark1, dpMark2)
		Call CircleMarking(gdpRollLineTop)
		
		Call Locate(dpMark1, dpMark2, 0.25, P0)
		
		Call Locate(dpMark2, dpMark1, 0.25, P1)
		
		' P0 and P1 start 0.25 inside each roll mark along the roll line and are then turned 0.25
		' off it to the same side. Each is then pulled 1 toward the other to shorten the
		' grainline, which is drawn at -gd45Angle.
		Call LinePt(dpMark1, P0, 0.25, gdRAngle, P0)
		
		Call LinePt(dpMark2, P1, 0.25, -gdRAngle, P1)
		
		Call Locate(P0, P1, 1, P0)
		
		Call Locate(P1, P0, 1, P1)
		
		Call DrawBiasGrainline(P0, P1, -gd45Angle)
		
		Select Case udtStyle.NotchShape
			Case 2
				TopNotch.X = NotchPt.X + udtSetting.NotchPoint
				TopNotch.Y = NotchPt.Y

				If NotchAngle > 0 Then Call LinePt(NotchPt, TopNotch, udtSetting.NotchPoint, NotchAngle, TopNotch)
				
				' dpP0 plays the role C10 has in the upper collar: the halfway point of the notch
				' edge, and the end of the arc below.
				Call Locate(TopNotch, NotchPt, udtSetting.NotchPoint / 2, dpP0)
				
				Call AddLineBP(dpP0, NotchPt)
				
				Call DrawTriangleMarking(NotchPt)
				
				Call Locate(LapelPt, CbNeckPt, gdBNeckLength / 3, P0)
				
				Call Locate(LapelPt, CbNeckPt, (gdBNeckLength / 3) - 0.25, P1)
				
				LegLength = LINELENGTH(LapelPt, TopNotch) / 3

				Call Locate(LapelPt, TopNotch, LegLength, P2)
				
				Call AddArcBP(P0, P1, P2)
				
				Call AddLineBP(CbNeckPt, P0)
				
				LegLength = LINELENGTH(TopNotch, P2)
				
				Call Locate(TopNotch, P2, LegLength / 2, dpMark2)
				
				Call Locate(P2, TopNotch, (LegLength / 2) + 0.25, dpMark1)
				
				Call AddLineBP(P2, dpMark2)
				
				Call AddArcBP(dpMark2, dpMark1, dpP0)
			Case Else
				TopNotch.X = NotchPt.X + udtSetting.NotchPoint
				TopNotch.Y = NotchPt.Y

				If NotchAngle > 0 Then Call LinePt(NotchPt, TopNotch, udtSetting.NotchPoint, NotchAngle, TopNotch)
				
				Call AddLineBP(TopNotch, NotchPt)
				
				Call DrawTriangleMarking(NotchPt)
				
				Call Locate(LapelPt, CbNeckPt, gdBNeckLength / 3, P0)
				
				Call Locate(LapelPt, CbNeckPt, (gdBNeckLength / 3) - 0.25, P1)
				
				LegLength = LINELENGTH(LapelPt, TopNotch) / 3

				Call Locate(LapelPt, TopNotch, LegLength, P2)
				
				Call AddArcBP(P0, P1, P2)
				
				Call AddLineBP(CbNeckPt, P0)
				
				Call AddLineBP(P2, TopNotch)
		End Select
		
		If udtSetting.SeamAll > 0 Then
			Call AddSeams(117, colUCollar, True)
		End If
		'Align Canvas for placement of pieces
		
		dpP0.X = CbStylePt.X
		dpP0.Y = CbStylePt.Y + udtSetting.CollarWidth
		
		
		Call AlignPieces(117, CbStylePt, CbNeckPt, CbStylePt, dpP0)
		
		dpP0.X = CbNeckPt.X + 3
		dpP0.Y = CbNeckPt.Y + udtSetting.CollarWidth / 2
		
		gsPieceName = "Notched Under Collar"
		
		Call DrawText(dpP0, 117)
		
		dpP0.X = CbStylePt.X + 0.25
		dpP0.Y = CbStylePt.Y + udtSetting.CollarWidth / 2
		
		Call DrawCBText(dpP0)
		
		' Moves the piece by CollarWidth + 4 in X and 1 in Y, the opposite X direction from the
		' upper collar.
		dpP0.X = udtSetting.CollarWidth + 4
		dpP0.Y = 1
		
		Call SeparatePieces(117, dpP0)
	End Sub
	''' <summary>
	''' Draws the square-lapel front neckline on the caller's layer. The break level is where the
	''' line from the origin through a point 1 past the neck point crosses the horizontal at Cf -
	''' NotchDepth. The neck edge runs straight to the break point NotchPt, and the lapel edge is
	''' turned by LapelAngle and rounded for LapelShape 2. The routine leaves gdpRollLineTop set 1
	''' along the top edge for later readers.
	''' </summary>
	Friend Sub SquareLapelNeckline(ByVal BustAdj As Double, ByVal iLayerNum As Integer, ByVal LayerColor As Color)

		gActiveCAD.SetLayer(-1, iLayerNum)
		
		gActiveCAD.SetColor(-1, LayerColor)
		
		Call GetExtensions(FExtension, BExtension)
		
		dpRollBot.X = FExtension
		dpRollBot.Y = udtMeas.Cf - udtSetting.FNeckDepth + BustAdj * 2
		
		FNeckPt.X = gdpFNeckPt.X
		FNeckPt.Y = gdpFNeckPt.Y
		
		' The raglan swap happens before any point uses FNeckPt, so the whole construction starts
		' from the raglan mid-neck point.
		If udtStyleText.UStyle = "Raglan" Then
			'Draw Tangent on raglan line
			FNeckPt.X = gdpRaglanFMidNeck.X
			FNeckPt.Y = gdpRaglanFMidNeck.Y
		End If
		
		LegLength = LINELENGTH(FNeckPt, gdpFShldPt)
		
		' P1 is 1 past the neck point, on the shoulder line extended.
		Call Locate(gdpFShldPt, FNeckPt, LegLength + 1, P1)
		
		dpP0.X = 0
		dpP0.Y = 0
		
		dpP1.X = 0
		dpP1.Y = udtMeas.Cf - udtSetting.NotchDepth
		
		dpP2.X = -2
		dpP2.Y = udtMeas.Cf - udtSetting.NotchDepth
		
		' dpP1–dpP2 is a horizontal at Cf - NotchDepth running from x 0 to -2. P2 is where the
		' line from P1 to the origin crosses that level.
		Call FindInt(P1, dpP0, dpP1, dpP2, P2)
		
		dpP1.X = 0
		dpP1.Y = udtMeas.Cf - udtSetting.NotchDepth
		
		LegLength = LINELENGTH(P2, dpP1)
		
		' TopNotch lands LapelWidth past x = 0, level with P2.
		Call Locate(P2, dpP1, LegLength + udtSetting.LapelWidth, TopNotch)
		
		dAngle = DEG2RAD(udtSetting.LapelAngle)
		
		LegLength = LINELENGTH(FNeckPt, gdpFShldPt)
		
		Call LinePt(FNeckPt, gdpFShldPt, LegLength, -gdRAngle, P4)
		
		' NotchPt is where that horizontal meets the line squared off the shoulder at the neck
		' point.
		Call FindInt(TopNotch, P2, FNeckPt, P4, NotchPt)
		
		Call AddLineBP(FNeckPt, NotchPt)
		
		LegLength = LINELENGTH(NotchPt, TopNotch)
		
		Call LinePt(NotchPt, TopNotch, LegLength, dAngle, TopNotch)
		
		' The LapelShape 0 to 1 conversion writes back into udtStyle, so later routines see 1. Any
		' value other than 2 draws the normal shape.
		If udtStyle.LapelShape = 0 Then
			'conversion code
			udtStyle.LapelShape = 1
		End If
		
		Select Case udtStyle.LapelShape
			Case 2 'Small Shawl collar
				' The corner is cut 0.5 back from TopNotch along the top edge and 0.5 along the
				' front curve. P1, at 0.25, is the middle of the rounding arc.
				Call Locate(TopNotch, NotchPt, 0.5, P0)
				
				Call Locate(TopNotch, NotchPt, 0.25, P1)
				
				If udtStyle.UClosure = 2 Then
					dpP1.X = dpRollBot.X
					dpP1.Y = dpRollBot.Y + 0.5
				Else
					dpP1.X = TopNotch.X + 0.03
					dpP1.Y = TopNotch.Y - 0.5
				End If
				
				Call LocatePtArc(TopNotch, dpP1, dpRollBot, 0.5, P4)
				
				Call AddArcBP(P0, P1, P4)
				
				Call AddLineBP(NotchPt, P0)
				
				Call AddLineBP(P4, dpRollBot)
				
				LegLength = LINELENGTH(NotchPt, TopNotch)
				
				' The notch marker sits NotchWidth from the break point along the top edge.
				Call Locate(NotchPt, TopNotch, udtSetting.NotchWidth, P10)
				
				Call DrawTriangleMarking(P10)
			Case Else 'Normal collar
				
				Call AddLineBP(TopNotch, NotchPt)
				
				If udtStyle.UClosure = 2 Then
					dpP1.X = dpRollBot.X
					dpP1.Y = dpRollBot.Y + 0.5
					Call AddArcBP(TopNotch, dpP1, dpRollBot)
				Else
					dpP1.X = TopNotch.X + 0.03
					dpP1.Y = TopNotch.Y - 0.5
					Call AddArcBP(TopNotch, dpP1, dpRollBot)
				End If
				
				LegLength = LINELENGTH(NotchPt, TopNotch)
				
				Call Locate(NotchPt, TopNotch, udtSetting.NotchWidth, P10)
				
				Call DrawTriangleMarking(P10)
		End Select
		
		'draw a 1 inch margin on both sides
		
		Call Locate(NotchPt, TopNotch, 1, gdpRollLineTop)
		
		' gdpRollLineTop was just set 1 from NotchPt toward TopNotch, so the roll line is marked
		' from there to the roll bottom.
		Call DrawMarkings(gdpRollLineTop, dpRollBot)
		
		Call CircleMarking(NotchPt)
	End Sub
	''' <summary>
	''' Drafts a one-piece squared notched collar on layer 116. The break point is found as in the
	''' square lapel, using NotchWidth in place of LapelWidth. The neck edge is swung about the
	''' break point by an angle derived from the roll amount. The center back is squared off at
	''' CollarWidth, and a straight or curved notch closes the outer edge. FExtension and
	''' gdpRollLineTop are read as left by earlier routines.
	''' </summary>
	Friend Sub SquaredNotchedCollar(ByVal BustAdj As Double)

		Dim dRad As Double
		Dim dUAngle As Double
		Dim C1 As Point2d
		Dim P3 As Point2d

		gActiveCAD.SetLayer(-1, 116)
		
		gActiveCAD.SetColor(-1, colUCollar)
		
		
		' These roll amounts are double those in the notched collars. Any other type keeps the
		' previous value.
		Select Case udtStyle.CollarRollType
			Case 1 'Minimum Roll
				dRollAmount = 1
			Case 2 'Small Roll
				dRollAmount = 2
			Case 3 'Medium Roll
				dRollAmount = 3
			Case 4 'Large Roll
				dRollAmount = 4
		End Select
		
		If udtStyle.FDarts = 0 Then
			BustAdj = 0
		End If
		Dim NotchAngle As Double
		NotchAngle = DEG2RAD(udtSetting.NotchAngle)
		Dim LapelAngle As Double
		LapelAngle = DEG2RAD(udtSetting.LapelAngle)
		
		' FExtension is not refreshed here, so an earlier GetExtensions call must have set it.
		dpRollBot.X = FExtension
		dpRollBot.Y = udtMeas.Cf - udtSetting.FNeckDepth + BustAdj * 2
		
		FNeckPt.X = gdpFNeckPt.X
		FNeckPt.Y = gdpFNeckPt.Y
		
		dUAngle = gdRAngle
		
		LegLength = LINELENGTH(FNeckPt, gdpFShldPt)
		
		dRad = (udtSetting.CollarWidth / 2) - 0.25
		Call Locate(gdpFShldPt, FNeckPt, LegLength + dRad, C1)
		
		dpP0.X = 0
		dpP0.Y = 0
		
		dpP1.X = 0
		dpP1.Y = udtMeas.Cf - udtSetting.NotchDepth
		
		dpP2.X = -2
		dpP2.Y = udtMeas.Cf - udtSetting.NotchDepth
		
		' P2 is where the line from C1 to the origin crosses the horizontal at Cf - NotchDepth.
		Call FindInt(C1, dpP0, dpP1, dpP2, P2)
		
		dpP1.X = 0
		dpP1.Y = udtMeas.Cf - udtSetting.NotchDepth
		
		LegLength = LINELENGTH(P2, dpP1)
		
		' NotchWidth sets TopNotch here, where the square-lapel routines use LapelWidth.
		Call Locate(P2, dpP1, LegLength + udtSetting.NotchWidth, TopNotch)
		
		LegLength = LINELENGTH(FNeckPt, gdpFShldPt)
		
		Call LinePt(FNeckPt, gdpFShldPt, LegLength, -gdRAngle, P4)
		
		Call FindInt(TopNotch, P2, FNeckPt, P4, NotchPt)
		
		Call AddLineBP(FNeckPt, NotchPt)
		
		LegLength = LINELENGTH(NotchPt, TopNotch)
		
		Call LinePt(NotchPt, TopNotch, LegLength, LapelAngle, TopNotch)

		Call CircleMarking(NotchPt)
		
		LegLength = LINELENGTH(FNeckPt, NotchPt)
		
		' P0 lies gdBNeckLength + 0.125 past the neck point, on the line from NotchPt through
		' FNeckPt.
		Call Locate(NotchPt, FNeckPt, LegLength + gdBNeckLength + 0.125, P0)
		
		LegLength = gdBNeckLength + 0.125
		
		dAngle = INCHtoRAD(NotchPt, P0, dRollAmount)
		
		' INCHtoRAD turns the roll amount into dAngle for this line. LinePt then puts P0 at
		' gdBNeckLength + 0.125 from NotchPt, turned by that angle.
		Call LinePt(NotchPt, P0, LegLength, dAngle, P0)
		
		' The collar neck edge runs gdBNeckLength from the neck point toward the swung P0 and ends
		' at center back.
		Call Locate(FNeckPt, P0, gdBNeckLength, CbNeckPt)
		
		Call AddLineBP(FNeckPt, CbNeckPt)
		Call FilledRectangleMarking(FNeckPt)
		
		LegLength = udtSetting.CollarWidth
		
		' CbStylePt is squared off at CbNeckPt, CollarWidth long.
		Call LinePt(CbNeckPt, FNeckPt, LegLength, gdRAngle, CbStylePt)

		Call Locate(CbNeckPt, CbStylePt, udtSetting.CollarWidth, CbStylePt)
		
		Call DrawCB(CbStylePt, CbNeckPt)
		bReturnVal = gActiveCAD.Last(glEHandle0)
		If bReturnVal Then Call SetMirrorLineXData(glEHandle0)
		
		' With seams, the fold line is extended SeamAll past both ends.
		If udtSetting.SeamAll > 0 Then
			Call Locate(CbStylePt, CbNeckPt, -udtSetting.SeamAll, P0)
			
			Call Locate(CbNeckPt, CbStylePt, -udtSetting.SeamAll, P1)
			
			Call DrawCB(CbStylePt, P0)
			
			Call DrawCB(CbNeckPt, P1)
		End If
		
		Call Locate(CbNeckPt, CbStylePt, dRad, P3)
		
		' The roll line is marked from the global gdpRollLineTop through C1 to P3, which is dRad
		' up center back.
		Call DrawMarkings(gdpRollLineTop, C1)
		
		Call DrawMarkings(C1, P3)
		
		' P9 is the outer corner, squared off CbStylePt at the back neck length; CbStylePt–P9 is
		' the outer edge.
		Call LinePt(CbStylePt, CbNeckPt, gdBNeckLength, gdRAngle, P9)

		Call Locate(CbStylePt, P9, gdBNeckLength, P9)
		Call AddLineBP(CbStylePt, P9)

		' The NotchShape 0 to 1 conversion persists in udtStyle. Values other than 1 and 2 draw no
		' notch and no line closing the outer edge.
		If udtStyle.NotchShape = 0 Then 'Conversion code
			udtStyle.NotchShape = 1
		End If
		
		Select Case udtStyle.NotchShape
			Case 1
				
				Call Locate(NotchPt, TopNotch, udtSetting.NotchWidth, P10)
				
				Call AddLineBP(NotchPt, P10)
				
				' P0 starts NotchPoint in +X from the notch marker P10. It is turned by NotchAngle
				' only when that angle is positive.
				P0.X = P10.X + udtSetting.NotchPoint
				P0.Y = P10.Y
				
				If NotchAngle > 0 Then Call LinePt(P10, P0, udtSetting.NotchPoint, NotchAngle, P0)
				
				Call AddLineBP(P10, P0)
				
				Call DrawTriangleMarking(P10)
				
				Call AddLineBP(P9, P0)
			Case 2
				
				Call Locate(NotchPt, TopNotch, udtSetting.NotchWidth, P10)
				
				Call AddLineBP(NotchPt, P10)
				
				P0.X = P10.X + udtSetting.NotchPoint
				P0.Y = P10.Y
				
				If NotchAngle > 0 Then Call LinePt(P10, P0, udtSetting.NotchPoint, NotchAngle, P0)
				
				' P1 is NotchPoint - 0.25 from P0 toward P9, and P0 then moves NotchPoint toward
				' P9. The arc P10–P1–P0 gives a curved notch.
				Call Locate(P0, P9, udtSetting.NotchPoint - 0.25, P1)
				
				Call Locate(P0, P9, udtSetting.NotchPoint, P0)
				
				Call AddArcBP(P10, P1, P0)
				
				Call DrawTriangleMarking(P10)
				
				Call AddLineBP(P9, P0)
		End Select
		
		If udtSetting.SeamAll > 0 Then
			Call AddSeams(116, colUCollar, True)
		End If
		
		dpP0.X = CbNeckPt.X
		dpP0.Y = CbNeckPt.Y + udtSetting.CollarWidth
		
		' The roles of the center-back ends are swapped compared with NotchedUpperCollar: CbNeckPt
		' is the origin, and the target runs CollarWidth up from it.
		Call AlignPieces(116, CbNeckPt, CbStylePt, CbNeckPt, dpP0)
		
		dpP0.X = CbStylePt.X + 1
		dpP0.Y = CbStylePt.Y - 0.25
		
		gsPieceName = "Notched Collar"
		
		Call DrawText(dpP0, 116)
		
		dpP0.X = CbNeckPt.X + 0.25
		dpP0.Y = CbNeckPt.Y + udtSetting.CollarWidth / 2
		
		Call DrawPlaceOnFoldText(dpP0, gdRAngle)
		
		' Moves the finished collar by (4, 3).
		dpP0.X = 4
		dpP0.Y = 3
		
		Call SeparatePieces(116, dpP0)
	End Sub
	''' <summary>
	''' Draws the facing for the square lapel. It repeats SquareLapelNeckline's geometry with
	''' CfNeckPt in place of dpRollBot, so the two must change together. CfNeckPt is the roll-line
	''' bottom here, as in the other facing routines, which read it for the inner edge and hem.
	''' </summary>
	Friend Sub SquareLapelNecklineFacing()
		
		
		gActiveCAD.SetLayer(-1, 129)
		
		gActiveCAD.SetColor(-1, colFacingFront)
		
		' BustAdj is the module field. It is set here and passed on to NotchedUpperCollar.
		If udtStyle.FDarts = 0 Then
			BustAdj = 0
		Else
			Call BustCupAdjustment(BustAdj)
		End If
		
		' FinLength follows the same rules as in LapelNecklineFacing.
		Select Case giGarmentType
			Case 5 'Blazer Jacket
				Select Case udtStyle.UClosure
					Case 1, 2, 15
						FrontFinLength = 0 - udtSetting.FinLength
					Case Else
						FrontFinLength = udtSetting.FacingWidth
				End Select
			Case Else
				Select Case udtStyleText.UStyle
					Case "Cropped", "Crop Top", "Box"
						FrontFinLength = -udtSetting.Blousing
					Case Else
						Select Case udtStyle.UClosure
							Case 1, 2, 15
								FrontFinLength = 0 - udtSetting.FinLength
							Case Else
								FrontFinLength = udtSetting.FacingWidth
						End Select
				End Select
		End Select
		
		
		Call GetExtensions(FExtension, BExtension)
		
		Call GetHip(FHip, BHip)
		
		' CfNeckPt is computed directly with the same formula as dpRollBot in the other routines.
		CfNeckPt.X = FExtension
		CfNeckPt.Y = udtMeas.Cf - udtSetting.FNeckDepth + BustAdj * 2
		
		FNeckPt.X = gdpFNeckPt.X
		FNeckPt.Y = gdpFNeckPt.Y
		
		LegLength = LINELENGTH(FNeckPt, gdpFShldPt)
		
		' Unlike SquareLapelNeckline, no raglan swap is made before this point.
		Call Locate(gdpFShldPt, FNeckPt, LegLength + 1, P1)
		
		dpP0.X = 0
		dpP0.Y = 0
		
		dpP1.X = 0
		dpP1.Y = udtMeas.Cf - udtSetting.NotchDepth
		
		dpP2.X = -2
		dpP2.Y = udtMeas.Cf - udtSetting.NotchDepth
		
		Call FindInt(P1, dpP0, dpP1, dpP2, P2)
		
		dpP1.X = 0
		dpP1.Y = udtMeas.Cf - udtSetting.NotchDepth
		
		LegLength = LINELENGTH(P2, dpP1)
		
		Call Locate(P2, dpP1, LegLength + udtSetting.LapelWidth, TopNotch)
		
		dAngle = DEG2RAD(udtSetting.LapelAngle)
		
		LegLength = LINELENGTH(FNeckPt, gdpFShldPt)
		
		Call LinePt(FNeckPt, gdpFShldPt, LegLength, -gdRAngle, P4)
		
		Call FindInt(TopNotch, P2, FNeckPt, P4, NotchPt)
		
		Call AddLineBP(FNeckPt, NotchPt)
		
		LegLength = LINELENGTH(NotchPt, TopNotch)
		
		Call LinePt(NotchPt, TopNotch, LegLength, dAngle, TopNotch)
		
		Select Case udtStyle.LapelShape
			Case 2 'Small Shawl collar
				Call Locate(TopNotch, NotchPt, 0.5, P0)
				
				Call Locate(TopNotch, NotchPt, 0.25, P1)
				
				If udtStyle.UClosure = 2 Then
					dpP1.X = CfNeckPt.X
					dpP1.Y = CfNeckPt.Y + 0.5
				Else
					dpP1.X = TopNotch.X + 0.03
					dpP1.Y = TopNotch.Y - 0.5
				End If
				
				Call LocatePtArc(TopNotch, dpP1, CfNeckPt, 0.5, P4)
				
				Call AddArcBP(P0, P1, P4)
				
				Call AddLineBP(NotchPt, P0)
				
				Call AddLineBP(P4, CfNeckPt)
				
				LegLength = LINELENGTH(NotchPt, TopNotch)
				
				Call Locate(NotchPt, TopNotch, udtSetting.NotchWidth, P10)
				
				Call DrawTriangleMarking(P10)
			Case Else 'Normal collar
				
				Call AddLineBP(TopNotch, NotchPt)
				
				If udtStyle.UClosure = 2 Then
					dpP1.X = CfNeckPt.X
					dpP1.Y = CfNeckPt.Y + 0.5
					Call AddArcBP(TopNotch, dpP1, CfNeckPt)
				Else
					dpP1.X = TopNotch.X + 0.03
					dpP1.Y = TopNotch.Y - 0.5
					Call AddArcBP(TopNotch, dpP1, CfNeckPt)
				End If
				
				LegLength = LINELENGTH(NotchPt, TopNotch)
				
				Call Locate(NotchPt, TopNotch, udtSetting.NotchWidth, P10)
				
				Call DrawTriangleMarking(P10)
		End Select
		
		'draw a 1 inch margin on both sides
		
		Call Locate(NotchPt, TopNotch, 1, gdpRollLineTop)
		
		' gdpRollLineTop is again 1 from NotchPt toward TopNotch, matching the neckline.
		Call DrawMarkings(gdpRollLineTop, CfNeckPt)
		
		Call CircleMarking(NotchPt)
		
		
		' The shoulder edge, inner edge, hem, label and seams repeat LapelNecklineFacing's steps.
		If gbComboFacing Then
			Call Locate(gdpFNeckPt, gdpFShldPt, gdFShLth, P0)
		Else
			Call Locate(gdpFNeckPt, gdpFShldPt, udtSetting.FacingWidth, P0)
		End If
			
		Call AddLineBP(gdpFNeckPt, P0)

		'To draw facing on shoulder.
		If gbComboFacing Then
			Select Case udtStyle.ArmholeType
				Case 10 'Sheath Square
					Call ComboSheathSquareArmholeFacingFront(129, colFacingFront)
				Case 11 'Halter Armhole
					Call ComboHalterArmholeFacingFront(129, colFacingFront)
				Case Else 'Sheath Armhole
					Call ComboSheathArmholeFacingFront(129, colFacingFront)
			End Select
		Else
			dpP1.X = -udtSetting.FacingWidth
			dpP1.Y = CfNeckPt.Y
			Call AddLineBP(dpP1, P0)
		End If

		Call DrawFrontFacingHemline(CfNeckPt, FrontFinLength)

		dpP0.X = -udtSetting.FacingWidth + 0.5
		dpP0.Y = CfNeckPt.Y + 1
		
		gsPieceName = "Notched Collar Facing"
		
		Call DrawText(dpP0, 129)
		
		If udtSetting.SeamAll > 0 Then
			Call AddSeams(129, colFacingFront, True)
		End If
		
		' Component flag 3 skips the collar.
		If giComponentFlag = 3 Then 'Muslin components dont add facing
			
		Else
			Call NotchedUpperCollar(BustAdj)
		End If
		
		Call BackNecklineFacings()
		
		If gbComboFacing Then 'Separate Front and Back Facings
			dpP0.X = -3
			dpP0.Y = 0
			
			Call SeparatePieces(139, dpP0)
		End If
	End Sub
	''' <summary>
	''' Draws a revere neckline with no roll-line construction. The lapel point starts LapelWidth
	''' past the front extension, level with the neck point, and is turned about the neck point by
	''' LapelAngle. The roll line is marked straight from the neck point to the roll bottom. NotchPt
	''' is used only to place a peak or its line, and no notch marker is drawn.
	''' </summary>
	Friend Sub RevereNeckline(ByVal BustAdj As Double, ByVal iLayerNum As Integer, ByVal LayerColor As Color)

		Dim iCenter As Point2d
		
		' ntchSpace is how far the corner is cut back along both lapel edges for the shawl point
		' lapel.
		Const ntchSpace As Double = 2
		
		gActiveCAD.SetLayer(-1, iLayerNum)
		
		gActiveCAD.SetColor(-1, LayerColor)
		
		Call GetExtensions(FExtension, BExtension)
		
		dpRollBot.X = FExtension
		dpRollBot.Y = udtMeas.Cf - udtSetting.FNeckDepth + BustAdj * 2
		
		FNeckPt.X = gdpFNeckPt.X
		FNeckPt.Y = gdpFNeckPt.Y
		
		dAngle = DEG2RAD(udtSetting.LapelAngle)
		
		LapelPt.X = FExtension + udtSetting.LapelWidth
		LapelPt.Y = FNeckPt.Y
		
		LegLength = LINELENGTH(FNeckPt, LapelPt)
		
		Call LinePt(FNeckPt, LapelPt, LegLength, dAngle, LapelPt)
		
		Call DrawMarkings(FNeckPt, dpRollBot)
		
		' NotchPt is NotchWidth from the neck point toward the lapel point.
		Call Locate(FNeckPt, LapelPt, udtSetting.NotchWidth, NotchPt)
		
		Select Case udtStyle.LapelShape
			Case 2 'Small Shawl collar
				Select Case udtStyle.LapelStyle
					Case 2 'Straight peaked lapel
						' The peaked lapel with a shawl collar rounds the peak as LapelNeckline
						' does, but from the neck point instead of the roll-line top.
						LapelPt.Y = NotchPt.Y + udtSetting.PeakDepth
						
						Call AddLineBP(FNeckPt, NotchPt)
						If udtStyle.UClosure = 2 Then
							dpP1.X = dpRollBot.X
							dpP1.Y = dpRollBot.Y + 0.5
						Else
							dpP1.X = LapelPt.X + 0.03
							dpP1.Y = LapelPt.Y - 0.5
						End If
						
						LegLength = LINELENGTH(NotchPt, LapelPt)
						
						Call LocateMid(NotchPt, LapelPt, iCenter)
						
						Call LocatePtArc(LapelPt, dpP1, dpRollBot, LegLength / 2, P1)
						
						Call LocatePtArc(LapelPt, dpP1, dpRollBot, (LegLength / 2) + 0.25, P0)
						
						Call AddLineBP(NotchPt, iCenter)
						
						Call AddArcBP(iCenter, P1, P0)
						
						If udtStyle.UClosure = 2 Then
							dpP1.X = dpRollBot.X
							dpP1.Y = dpRollBot.Y + 0.5
						Else
							dpP1.X = P0.X + 0.03
							dpP1.Y = P0.Y - 0.5
						End If
						
						Call AddArcBP(P0, dpP1, dpRollBot)
					Case Else 'Point Lapel
						
						' P0 and P4 sit ntchSpace back from LapelPt along each edge, and P1 is
						' 0.25 nearer LapelPt; the arc rounds the corner.
						Call Locate(LapelPt, FNeckPt, ntchSpace, P0)
						
						Call Locate(LapelPt, FNeckPt, ntchSpace - 0.25, P1)
						
						If udtStyle.UClosure = 2 Then
							dpP1.X = dpRollBot.X
							dpP1.Y = dpRollBot.Y + 0.5
						Else
							dpP1.X = LapelPt.X + 0.03
							dpP1.Y = LapelPt.Y - 0.5
						End If
						
						Call Locate(LapelPt, dpRollBot, ntchSpace, P4)
						
						Call AddArcBP(P0, P1, P4)
						
						Call AddLineBP(FNeckPt, P0)
						
						Call AddLineBP(P4, dpRollBot)
				End Select
			Case Else 'Normal collar
				
				Select Case udtStyle.LapelStyle
					Case 2 'Straight peaked lapel
						LapelPt.Y = NotchPt.Y + udtSetting.PeakDepth
						
						Call AddLineBP(FNeckPt, NotchPt)
						
						Call AddLineBP(LapelPt, NotchPt)
					Case Else
						Call AddLineBP(FNeckPt, LapelPt)
				End Select
				
				If udtStyle.UClosure = 2 Then
					dpP1.X = dpRollBot.X
					dpP1.Y = dpRollBot.Y + 0.5
					Call AddArcBP(LapelPt, dpP1, dpRollBot)
				Else
					dpP1.X = LapelPt.X + 0.03
					dpP1.Y = LapelPt.Y - 0.5
					Call AddArcBP(LapelPt, dpP1, dpRollBot)
				End If
		End Select
	End Sub
	''' <summary>
	''' Draws the revere front facing on layer 129. It repeats RevereNeckline's outline and adds the
	''' same facing edges, hem, label and seams as LapelNecklineFacing. It labels the piece "Revere
	''' Collar Facing" and calls no collar routine.
	''' </summary>
	Friend Sub RevereNecklineFacing()
		Dim iCenter As Point2d
		
		Const ntchSpace As Double = 2
		
		gActiveCAD.SetLayer(-1, 129)
		
		gActiveCAD.SetColor(-1, colFacingFront)
		
		' BustAdj is the module field here.
		If udtStyle.FDarts = 0 Then
			
			BustAdj = 0
		Else
			Call BustCupAdjustment(BustAdj)
		End If
		
		Select Case giGarmentType
			Case 5 'Blazer Jacket
				Select Case udtStyle.UClosure
					Case 1, 2, 15
						FrontFinLength = 0 - udtSetting.FinLength
					Case Else
						FrontFinLength = udtSetting.FacingWidth
				End Select
			Case Else
				Select Case udtStyleText.UStyle
					Case "Cropped", "Crop Top", "Box"
						FrontFinLength = -udtSetting.Blousing
					Case Else
						Select Case udtStyle.UClosure
							Case 1, 2, 15
								FrontFinLength = 0 - udtSetting.FinLength
							Case Else
								FrontFinLength = udtSetting.FacingWidth
						End Select
				End Select
		End Select
		
		
		Call GetExtensions(FExtension, BExtension)
		
		Call GetHip(FHip, BHip)
		
		dpRollBot.X = FExtension
		dpRollBot.Y = udtMeas.Cf - udtSetting.FNeckDepth + BustAdj * 2
		
		FNeckPt.X = gdpFNeckPt.X
		FNeckPt.Y = gdpFNeckPt.Y
		
		dAngle = DEG2RAD(udtSetting.LapelAngle)
		
		LapelPt.X = FExtension + udtSetting.LapelWidth
		LapelPt.Y = FNeckPt.Y
		
		LegLength = LINELENGTH(FNeckPt, LapelPt)
		
		Call LinePt(FNeckPt, LapelPt, LegLength, dAngle, LapelPt)
		
		Call DrawMarkings(FNeckPt, dpRollBot)
		
		Call Locate(FNeckPt, LapelPt, udtSetting.NotchWidth, NotchPt)
		
		' CfNeckPt copies the roll bottom for the inner edge, label and hem below.
		CfNeckPt.X = dpRollBot.X
		CfNeckPt.Y = dpRollBot.Y
		
		Select Case udtStyle.LapelShape
			Case 2 'Small Shawl collar
				Select Case udtStyle.LapelStyle
					Case 2 'Straight peaked lapel
						LapelPt.Y = NotchPt.Y + udtSetting.PeakDepth
						
						Call AddLineBP(FNeckPt, NotchPt)
						If udtStyle.UClosure = 2 Then
							dpP1.X = dpRollBot.X
							dpP1.Y = dpRollBot.Y + 0.5
						Else
							dpP1.X = LapelPt.X + 0.03
							dpP1.Y = LapelPt.Y - 0.5
						End If
						
						LegLength = LINELENGTH(NotchPt, LapelPt)
						
						Call LocateMid(NotchPt, LapelPt, iCenter)
						
						Call LocatePtArc(LapelPt, dpP1, dpRollBot, LegLength / 2, P1)
						
						Call LocatePtArc(LapelPt, dpP1, dpRollBot, (LegLength / 2) + 0.25, P0)
						
						Call AddLineBP(NotchPt, iCenter)
						
						Call AddArcBP(iCenter, P1, P0)
						
						If udtStyle.UClosure = 2 Then
							dpP1.X = dpRollBot.X
							dpP1.Y = dpRollBot.Y + 0.5
						Else
							dpP1.X = P0.X + 0.03
							dpP1.Y = P0.Y - 0.5
						End If
						
						Call AddArcBP(P0, dpP1, dpRollBot)
					Case Else 'Point Lapel
						
						Call Locate(LapelPt, FNeckPt, ntchSpace, P0)
						
						Call Locate(LapelPt, FNeckPt, ntchSpace - 0.25, P1)
						
						If udtStyle.UClosure = 2 Then
							dpP1.X = dpRollBot.X
							dpP1.Y = dpRollBot.Y + 0.5
						Else
							dpP1.X = LapelPt.X + 0.03
							dpP1.Y = LapelPt.Y - 0.5
						End If
						
						Call Locate(LapelPt, dpRollBot, ntchSpace, P4)
						
						Call AddArcBP(P0, P1, P4)
						
						Call AddLineBP(FNeckPt, P0)
						
						Call AddLineBP(P4, dpRollBot)
				End Select
			Case Else 'Normal collar
				
				Select Case udtStyle.LapelStyle
					Case 2 'Straight peaked lapel
						LapelPt.Y = NotchPt.Y + udtSetting.PeakDepth
						
						Call AddLineBP(FNeckPt, NotchPt)
						
						Call AddLineBP(LapelPt, NotchPt)
					Case Else
						Call AddLineBP(FNeckPt, LapelPt)
				End Select
				
				If udtStyle.UClosure = 2 Then
					dpP1.X = dpRollBot.X
					dpP1.Y = dpRollBot.Y + 0.5
					Call AddArcBP(LapelPt, dpP1, dpRollBot)
				Else
					dpP1.X = LapelPt.X + 0.03
					dpP1.Y = LapelPt.Y - 0.5
					Call AddArcBP(LapelPt, dpP1, dpRollBot)
				End If
		End Select
		
		' Shoulder and inner edges follow the same rules as in LapelNecklineFacing.
		If gbComboFacing Then
			Call Locate(gdpFNeckPt, gdpFShldPt, gdFShLth, P0)
		Else
			Call Locate(gdpFNeckPt, gdpFShldPt, udtSetting.FacingWidth, P0)
		End If
			
		Call AddLineBP(gdpFNeckPt, P0)
		
		'To draw facing on shoulder.
		If gbComboFacing Then
			Select Case udtStyle.ArmholeType
				Case 10 'Sheath Square
					Call ComboSheathSquareArmholeFacingFront(129, colFacingFront)
				Case 11 ' Halter Armhole
					Call ComboHalterArmholeFacingFront(129, colFacingFront)
				Case Else 'Sheath Armhole
					Call ComboSheathArmholeFacingFront(129, colFacingFront)
			End Select
		Else
			dpP1.X = -udtSetting.FacingWidth
			dpP1.Y = CfNeckPt.Y
			Call AddLineBP(dpP1, P0)
		End If


		Call DrawFrontFacingHemline(CfNeckPt, FrontFinLength)

		dpP0.X = -udtSetting.FacingWidth + 0.5
		dpP0.Y = CfNeckPt.Y + 1
		
		gsPieceName = "Revere Collar Facing"
		
		Call DrawText(dpP0, 129)
		
		If udtSetting.SeamAll > 0 Then
			Call AddSeams(129, colFacingFront, True)
		End If
		' The back neckline facings come after the front facing's seams.
		Call BackNecklineFacings()
		
		If gbComboFacing Then 'Separate Front and Back Facings
			dpP0.X = -3
			dpP0.Y = 0
			
			Call SeparatePieces(139, dpP0)
		End If
		
	End Sub
	''' <summary>
	''' Draws a vest neckline with a separate lapel piece. The roll line and break point are built
	''' as in LapelNeckline, without bust adjustment. The front layer 100 gets the roll line and
	''' neck arc. The collar layer 116 gets the same roll line again plus the lapel outline, and is
	''' then labelled, seamed and moved.
	''' </summary>
	Friend Sub LapelVestNeckline()

		Dim C1 As Point2d

		Dim dRad As Double
		Dim dUAngle As Double
		Dim lEHandle As Long
		
		
		lEHandle = 0
		
		gActiveCAD.SetLayer(-1, 100)
		
		gActiveCAD.SetColor(-1, colUFront)
		
		Call GetExtensions(FExtension, BExtension)
		
		dpRollBot.X = FExtension
		' The vest uses no bust adjustment, so the roll bottom is Cf - FNeckDepth.
		dpRollBot.Y = udtMeas.Cf - udtSetting.FNeckDepth
		
		FNeckPt.X = gdpFNeckPt.X
		FNeckPt.Y = gdpFNeckPt.Y
		
		dUAngle = gdRAngle
		
		LegLength = LINELENGTH(FNeckPt, gdpFShldPt)
		
		dRad = (udtSetting.CollarWidth / 2) - 0.25
		
		Call Locate(gdpFShldPt, FNeckPt, LegLength + dRad, C1)
		
		Call Locate(FNeckPt, gdpFShldPt, 0.25, dpMidNeck)
		
		Call LinePt(FNeckPt, dpMidNeck, 0.25, dUAngle, dpMidNeck)
		
		dpP0.X = 0
		dpP0.Y = udtMeas.Cf
		
		dpP1.X = -0.25
		dpP1.Y = udtMeas.Cf
		
		Call FindArcInt(dpRollBot, C1, dpP0, dpP1, FNeckPt, gdpRollLineTop, dpP0, lEHandle)
		
		Call Locate(gdpRollLineTop, dpRollBot, udtSetting.NotchDepth, gdpRollLineTop)
		
		dpP1.X = 0
		dpP1.Y = gdpRollLineTop.Y
		
		LegLength = LINELENGTH(gdpRollLineTop, dpP1)
		
		Call Locate(gdpRollLineTop, dpP1, LegLength + udtSetting.LapelWidth, LapelPt)
		
		dAngle = DEG2RAD(udtSetting.LapelAngle)
		
		LegLength = LINELENGTH(FNeckPt, gdpFShldPt)
		
		Call LinePt(FNeckPt, gdpFShldPt, LegLength, -dUAngle, P4)
		
		Call FindInt(LapelPt, gdpRollLineTop, FNeckPt, P4, NotchPt)
		
		LegLength = LINELENGTH(NotchPt, LapelPt)
		
		Call LinePt(NotchPt, LapelPt, LegLength, dAngle, LapelPt)
		
		' This segment is drawn on the front layer and again on layer 116 after the switch below,
		' so each piece has the roll line as an edge.
		Call AddLineBP(gdpRollLineTop, dpRollBot)
		
		Call AddArcBP(FNeckPt, dpMidNeck, gdpRollLineTop)
		
		gActiveCAD.SetLayer(-1, 116)
		
		gActiveCAD.SetColor(-1, colUCollar)
		
		Call AddLineBP(gdpRollLineTop, dpRollBot)
		
		Select Case udtStyle.LapelShape
			' The corner is cut a fixed 2 back along both edges and rounded through a middle point
			' at 1.75.
			Case 2 'Small Shawl collar
				
				Call Locate(LapelPt, gdpRollLineTop, 2, P0)
				
				Call Locate(LapelPt, gdpRollLineTop, 2 - 0.25, P1)
				
				If udtStyle.UClosure = 2 Then
					dpP1.X = dpRollBot.X
					dpP1.Y = dpRollBot.Y + 0.5
				Else
					dpP1.X = LapelPt.X + 0.03
					dpP1.Y = LapelPt.Y - 0.5
				End If
				
				Call Locate(LapelPt, dpRollBot, 2, P4)
				
				Call AddArcBP(P0, P1, P4)
				
				Call AddLineBP(gdpRollLineTop, P0)
				
				Call AddLineBP(P4, dpRollBot)
			Case Else 'Point Lapel
				Call AddLineBP(LapelPt, gdpRollLineTop)
				
				If udtStyle.UClosure = 2 Then
					dpP1.X = dpRollBot.X
					dpP1.Y = dpRollBot.Y + 0.5
					Call AddArcBP(LapelPt, dpP1, dpRollBot)
				Else
					dpP1.X = LapelPt.X + 0.03
					dpP1.Y = LapelPt.Y - 0.5
					Call AddArcBP(LapelPt, dpP1, dpRollBot)
				End If
		End Select
		
		' The label sits 1 across and 2 below the roll-line top.
		dpP0.X = gdpRollLineTop.X + 1
		dpP0.Y = gdpRollLineTop.Y - 2
		
		gsPieceName = "Collar"
		
		Call DrawText(dpP0, 116)
		
		If udtSetting.SeamAll > 0 Then
			Call AddSeams(116, colUCollar, True)
		End If
		
		' Moves the collar piece by (5, 0).
		dpP0.X = 5
		dpP0.Y = 0
		
		Call SeparatePieces(116, dpP0)
	End Sub
	''' <summary>
	''' Draws a vest revere neckline. The lapel point is placed as in RevereNeckline. The line from
	''' the neck point to the roll bottom goes on both the front layer and the collar layer 116. The
	''' lapel outline goes on layer 116 only, and that layer is then labelled, seamed and moved.
	''' </summary>
	Friend Sub RevereVestNeckline()

		gActiveCAD.SetLayer(-1, 100)
		
		gActiveCAD.SetColor(-1, colUFront)
		
		Call GetExtensions(FExtension, BExtension)
		
		dpRollBot.X = FExtension
		dpRollBot.Y = udtMeas.Cf - udtSetting.FNeckDepth
		
		FNeckPt.X = gdpFNeckPt.X
		FNeckPt.Y = gdpFNeckPt.Y
		
		dAngle = DEG2RAD(udtSetting.LapelAngle)
		
		LapelPt.X = FExtension + udtSetting.LapelWidth
		LapelPt.Y = FNeckPt.Y
		LegLength = LINELENGTH(FNeckPt, LapelPt)
		
		Call LinePt(FNeckPt, LapelPt, LegLength, dAngle, LapelPt)
		
		' The same segment is drawn once per layer, so both pieces share it as an edge.
		Call AddLineBP(FNeckPt, dpRollBot)
		
		gActiveCAD.SetLayer(-1, 116)
		
		gActiveCAD.SetColor(-1, colUCollar)
		
		Call AddLineBP(FNeckPt, dpRollBot)
		
		Select Case udtStyle.LapelShape
			Case 2 'Small Shawl collar
				
				' The corner is cut a fixed 2 back along both edges, with the arc's middle point
				' at 1.75.
				Call Locate(LapelPt, FNeckPt, 2, P0)
				
				Call Locate(LapelPt, FNeckPt, 2 - 0.25, P1)
				
				If udtStyle.UClosure = 2 Then
					dpP1.X = dpRollBot.X
					dpP1.Y = dpRollBot.Y + 0.5
				Else
					dpP1.X = LapelPt.X + 0.03
					dpP1.Y = LapelPt.Y - 0.5
				End If
				
				Call Locate(LapelPt, dpRollBot, 2, P4)
				
				Call AddArcBP(P0, P1, P4)
				
				Call AddLineBP(FNeckPt, P0)
				
				Call AddLineBP(P4, dpRollBot)
			Case Else 'Point Lapel
				Call AddLineBP(FNeckPt, LapelPt)
				
				If udtStyle.UClosure = 2 Then
					dpP1.X = dpRollBot.X
					dpP1.Y = dpRollBot.Y + 0.5
					Call AddArcBP(LapelPt, dpP1, dpRollBot)
				Else
					dpP1.X = LapelPt.X + 0.03
					dpP1.Y = LapelPt.Y - 0.5
					Call AddArcBP(LapelPt, dpP1, dpRollBot)
				End If
		End Select
		
		' The label position uses gdpRollLineTop, which this routine does not set, so it depends
		' on the last routine that wrote it.
		dpP0.X = gdpRollLineTop.X + 1
		dpP0.Y = gdpRollLineTop.Y - 2
		
		gsPieceName = "Collar"
		
		Call DrawText(dpP0, 116)
		
		If udtSetting.SeamAll > 0 Then
			Call AddSeams(116, colUCollar, True)
		End If
		
		' Moves the collar piece by (5, 0).
		dpP0.X = 5
		dpP0.Y = 0
		
		Call SeparatePieces(116, dpP0)
	End Sub
End Module
