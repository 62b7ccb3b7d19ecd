' Derives drafting values from body measurements and opens the sloper form that matches the body
' type. CreateStyle runs the women's, men's or children's derivation unless the print form is
' current, then points the shared CAD references at that form's three drawing controls and shows
' it inside frmMain. Each Draw routine may reload measurements, clamps the back slope to a band
' above Cb, fills derived fields of udtMeas and module globals, and ends by setting the wild cut
' angle from hip circumference. UpdateStyle resets per-draft globals, recomputes width and ease,
' drafts the body type's slopers and redraws the active CAD view.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Module modDraw
	
	Friend Sub CreateStyle()
		
        ' BodyType 0 runs the women's routines, 1 the men's and 2 the children's; any other value
        ' derives nothing here and shows no form below, though forms may still be unloaded.
        Select Case modStructures.udtGlobal.BodyType
            Case 0
				If gsFormFlag <> "frmPrint" Then
					DrawWomen()
				End If
            Case 1
				If gsFormFlag <> "frmPrint" Then
					DrawMen()
				End If
            Case 2
				If gsFormFlag <> "frmPrint" Then
					DrawChild()
				End If
        End Select
		
		' From the print form, derivation is skipped and that form is disposed before a sloper
		' form is shown.
		If gsFormFlag = "frmPrint" Then
			frmPrint.Dispose()
		End If
		
		' Open forms are unloaded only when no previous form flag is recorded.
		If gsPrevFormLoadedFlag = "" Then
			UnloadForms()
		End If
        Select Case modStructures.udtGlobal.BodyType
            Case 0
                ' CAD1 becomes gActiveCAD, which UpdateStyle redraws; setting gsFormFlag to the
                ' sloper form means later Draw calls no longer re-read measurements, since they
                ' check for "frmMeasure".
                gActiveCAD = frmWSlopers.CAD1
				gsDrawFrontCAD = frmWSlopers.CAD2
				gsDrawBackCAD = frmWSlopers.CAD3
				gsFormFlag = "frmWSlopers"
				giGarmentType = 1
                frmWSlopers.MdiParent = frmMain
				frmWSlopers.Show()
            Case 1
                gActiveCAD = frmMSlopers.CAD1
				gsDrawFrontCAD = frmMSlopers.CAD2
				gsDrawBackCAD = frmMSlopers.CAD3
				gsFormFlag = "frmMSlopers"
				giGarmentType = 1
                frmMSlopers.MdiParent = frmMain
				frmMSlopers.Show()
            Case 2
                gActiveCAD = frmCSlopers.CAD1
				gsDrawFrontCAD = frmCSlopers.CAD2
				gsDrawBackCAD = frmCSlopers.CAD3
				gsFormFlag = "frmCSlopers"
				giGarmentType = 1
                frmCSlopers.MdiParent = frmMain
				frmCSlopers.Show()
        End Select
		
	End Sub
	
	''' <summary>
	''' Unlike CreateStyle, an unknown BodyType falls through to the women's values, and the print
	''' form is not checked.
	''' </summary>
	Friend Sub SetInitialMeasurements()
		
        Select Case modStructures.udtGlobal.BodyType
            Case 2
				DrawChild()
            Case 1
				DrawMen()
            Case Else
				DrawWomen()
        End Select
	End Sub
	
	Friend Sub DrawWomen()
		
		' Measurements are re-read only while the measurement form is current; otherwise the
		' values already in udtMeas are used.
		If gsFormFlag = "frmMeasure" Then
			modMeasures.GetMeasures()
		End If
		
		' With Height 64 and Cb 16 the side seam is 40; CrotchLength 26 and HipCir 40 give (26 -
		' 5) / 1.95 = 10.77 crotch depth, leaving 29.23 for the inseam.
		gdSideseam = modStructures.udtMeas.Height - modStructures.udtMeas.Cb - 8
		gdCrotchDepth = System.Math.Round((modStructures.udtMeas.CrotchLength - (modStructures.udtMeas.HipCir * 0.125)) / 1.95, 2)
		giInseam = gdSideseam - gdCrotchDepth
		
		udtMeas.UnderBust = modMeasures.GetUnderbustMeasurement()
		' Zero marks an unset radius; ChestCir 36 and UnderBust 30 give 3.5 + 0.75 = 4.25.
		If udtMeas.BustRadius = 0 Then
			udtMeas.BustRadius = 3.5 + ((udtMeas.ChestCir - udtMeas.UnderBust) * 0.125)
		End If
		
		' Keeps BSlope between Cb + 0.5 and Cb + 2, so Cb 16 allows 16.5 to 18.
		If udtMeas.BSlope < udtMeas.Cb + 0.5 Then
			udtMeas.BSlope = udtMeas.Cb + 0.5
		End If
		
		If udtMeas.BSlope > udtMeas.Cb + 2 Then
			udtMeas.BSlope = udtMeas.Cb + 2
		End If
		
		' Shoulder length is half of front width less the neck diameter, minus 0.625: FWidth 14
		' and NeckCir 14 give (14 - 4.456) / 2 - 0.625 = 4.15.
		udtMeas.Cf = udtMeas.Cb - 1.5
		udtMeas.FSlope = udtMeas.Cf + 3
		udtMeas.FWidth = udtMeas.BWidth - 0.5
		udtMeas.ShLth = System.Math.Round((udtMeas.FWidth - (udtMeas.NeckCir / 3.14159265358979)) / 2 - 0.625, 2)
		
		gdThighCir = udtMeas.HipCir * 0.6
		gdWristCir = 7
		
		gdFCrotch = 0.25
		gdBCrotch = 0.5
		
		' Body width is half of chest plus ease, so ChestCir 36 with ease 4 gives 20.
		gdFSlope = modStructures.udtMeas.FSlope + modStructures.udtSetting.ShoulderHeight
        gdBSlope = modStructures.udtMeas.BSlope + modStructures.udtSetting.ShoulderHeight
        gdBodyWidth = (modStructures.udtMeas.ChestCir + modStructures.udtSetting.ChestEase) / 2
        gdSloperBodyWidth = (modStructures.udtMeas.ChestCir + modStructures.udtSetting.ChestEase) / 2
		
		' Angles are kept in radians for later geometry.
		gdRAngle = DEG2RAD(90)
		gd45Angle = DEG2RAD(45)
		
		GetWildCut()
		
	End Sub
	
	Friend Sub DrawMen()
		
		If gsFormFlag = "frmMeasure" Then
			modMeasures.GetMeasures()
		End If
		
		gdSideseam = modStructures.udtMeas.Height - modStructures.udtMeas.Cb - 8
		gdCrotchDepth = System.Math.Round((modStructures.udtMeas.CrotchLength - (modStructures.udtMeas.HipCir * 0.125)) / 1.95, 2)
		giInseam = gdSideseam - gdCrotchDepth
		
        ' The men's front is 2 shorter than the back, FSlope copies the clamped BSlope, and ShLth
        ' is left unrounded.
        modStructures.udtMeas.Cf = modStructures.udtMeas.Cb - 2
		
		If modStructures.udtMeas.BSlope < modStructures.udtMeas.Cb + 0.5 Then
			modStructures.udtMeas.BSlope = modStructures.udtMeas.Cb + 0.5
		End If
		
		If modStructures.udtMeas.BSlope > modStructures.udtMeas.Cb + 2 Then
            modStructures.udtMeas.BSlope = modStructures.udtMeas.Cb + 2
		End If

        modStructures.udtMeas.FSlope = modStructures.udtMeas.BSlope
        modStructures.udtMeas.FWidth = modStructures.udtMeas.BWidth - 1

        modStructures.udtMeas.ShLth = ((modStructures.udtMeas.FWidth - (modStructures.udtMeas.NeckCir / 3.14159265358979)) / 2) - 0.625

        gdThighCir = modStructures.udtMeas.HipCir * 0.6
		gdWristCir = 8

        gdFSlope = modStructures.udtMeas.FSlope + modStructures.udtSetting.ShoulderHeight
        gdBSlope = modStructures.udtMeas.BSlope + modStructures.udtSetting.ShoulderHeight
        gdBodyWidth = (modStructures.udtMeas.ChestCir + modStructures.udtSetting.ChestEase) / 2
        gdSloperBodyWidth = (modStructures.udtMeas.ChestCir + modStructures.udtSetting.ChestEase) / 2

		gdRAngle = DEG2RAD(90)
		
		GetWildCut()
		
	End Sub
	
	Friend Sub DrawChild()
		
		If gsFormFlag = "frmMeasure" Then
			modMeasures.GetMeasures()
		End If
		
		gdSideseam = modStructures.udtMeas.Height - modStructures.udtMeas.Cb - 8
		gdWristCir = 6
		' Children use a quarter of hip circumference here, where adults use an eighth.
		gdCrotchDepth = System.Math.Round((modStructures.udtMeas.CrotchLength - (modStructures.udtMeas.HipCir * 0.25)) / 1.95, 2)
		giInseam = gdSideseam - gdCrotchDepth
		
		' Bust values are always overwritten with fixed proportions, ignoring any entered bust
		' radius.
		udtMeas.Cf = udtMeas.Cb - 1.5
		udtMeas.FWidth = udtMeas.BWidth - 0.5
		udtMeas.ShLth = ((udtMeas.FWidth - (udtMeas.NeckCir / 3.14159265358979)) / 2) - 0.5
		udtMeas.UnderBust = udtMeas.ChestCir - 5
		udtMeas.BustDepth = udtMeas.Cf / 3
		udtMeas.BustPoint = udtMeas.ChestCir / 6
		udtMeas.BustRadius = 4
		
		If udtMeas.BSlope < udtMeas.Cb + 0.5 Then
			udtMeas.BSlope = udtMeas.Cb + 0.5
		End If
		
		' Children's back slope is capped lower, at Cb + 1.5.
		If udtMeas.BSlope > udtMeas.Cb + 1.5 Then
			udtMeas.BSlope = udtMeas.Cb + 1.5
		End If
		
		udtMeas.FSlope = udtMeas.Cf + 3
		gdThighCir = udtMeas.HipCir * 0.6
		gdWristCir = 5
		
		gdFSlope = udtMeas.FSlope + udtSetting.ShoulderHeight
		gdBSlope = udtMeas.BSlope + udtSetting.ShoulderHeight
        gdBodyWidth = (udtMeas.ChestCir + udtSetting.ChestEase) / 2
        gdSloperBodyWidth = (udtMeas.ChestCir + udtSetting.ChestEase) / 2
		
		gdRAngle = DEG2RAD(90)
		
		GetWildCut()
		
	End Sub
	
	Friend Sub UpdateStyle()
		
		Dim sSummaryFile As String = gsSystemPath & "\Contents\HTML\Summary.htm"
		
		Try
			
			' Per-draft accumulators start from zero so values from an earlier draft do not carry
			' over.
			gdBicepArmDrop = 0
			gdCapIncrement = 0
			giFBodySide = 0
			giBBodySide = 0
            gdBodyWidth = (udtMeas.ChestCir + udtSetting.ChestEase) / 2
            gdSloperBodyWidth = (udtMeas.ChestCir + udtSetting.ChestEase) / 2
			
			' Only ease beyond 3 counts as design ease, spread over 8: ChestEase 5 gives 0.25.
			If udtSetting.ChestEase > 3 Then
				gdDesignEase = (udtSetting.ChestEase - 3)/8
			Else
				gdDesignEase = 0
			End If
			
			' An empty style name falls back to the text set's style label.
			If udtStyle.StyleName = "" Then
				udtStyle.StyleName = udtStyleText.UStyle
			End If
			
            Select Case udtGlobal.BodyType
                Case 0
                    DrawWomenSlopers()
					GetWomenSloperDrawing()
                Case 1
                    DrawMenSlopers()
					GetMenSloperDrawing()
                Case 2
                    DrawChildrenSlopers()
					GetChildrenSloperDrawing()
            End Select
			
			' Tool flags are cleared after drafting and before the redraw.
			gbCrotchToolFlag = False
			gbArmholeFlag = False
			
			gActiveCAD.RedrawTool()
			
			DisplaySummaries(1)
			
		Catch ex As Exception
			Dim sProcName As String = Reflection.MethodBase.GetCurrentMethod().Name
			GeneralError(sProcName, ex)
			
		End Try
		
	End Sub
	
	Friend Sub GetWildCut()
		
        ' Every finite HipCir falls into one band: below 35 gives 4, each further 5 inches adds 1,
        ' and 50 or more gives 8.25; HipCir 42 gives 6.
        If modStructures.udtMeas.HipCir < 35 Then
            modLIBGlobals.gdWildCutAngle = 4
        ElseIf modStructures.udtMeas.HipCir >= 35 And modStructures.udtMeas.HipCir < 40 Then
            modLIBGlobals.gdWildCutAngle = 5
        ElseIf modStructures.udtMeas.HipCir >= 40 And modStructures.udtMeas.HipCir < 45 Then
            modLIBGlobals.gdWildCutAngle = 6
        ElseIf modStructures.udtMeas.HipCir >= 45 And modStructures.udtMeas.HipCir < 50 Then
            modLIBGlobals.gdWildCutAngle = 7
        ElseIf modStructures.udtMeas.HipCir >= 50 Then
            modLIBGlobals.gdWildCutAngle = 8.25
        End If
		
	End Sub
	
	''' <summary>
	''' Always returns True, so callers treat every style as having a sleeve.
	''' </summary>
	Friend Function CheckForSleeve() As Boolean
		
		Return True
	End Function
	
	Friend Sub SetStyleOptions(ByVal sStyleGroup As String)
		
		Select Case sStyleGroup
			Case "Style"

		End Select
		
	End Sub
End Module
