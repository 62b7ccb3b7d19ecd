' Writes pattern annotation text into the active CAD drawing through gActiveCAD, mostly via
' AddTextBP. The title-block routines stack lines downward from a start point, lowering Y by one
' and a half text heights per line. The rotated-label routines set a temporary angle and a 0.125
' height, then restore angle 0 and the configured height so later text is unaffected. All routines
' except DrawSingleText and AddText do nothing unless udtText.PrintText is set.
Option Strict Off
Option Explicit On

Module modText
	''' <summary>
	''' Half the configured text height, read once when the module is first used, so later changes
	''' to udtText.TextHeight do not reach it; with TextHeight 0.25 each line step is 0.25 + 0.125 =
	''' 0.375.
	''' </summary>
	Private ReadOnly dTextHeight As Double = udtText.TextHeight / 2
	'Place text on variables
	Friend Sub DrawStyleText(ByVal dpP0 As Point2d, ByVal lLayerNum As Long)
		If udtText.PrintText Then
			gActiveCAD.SetLayer(-1, lLayerNum)
			gActiveCAD.SetColor(-1, colText)
			gActiveCAD.SetTextFont(-1, udtText.FontName)
			gActiveCAD.SetTextHeight(-1, udtText.TextHeight)
			Dim sText As String
			sText = "Pattern: " & gsPieceName
			AddTextBP(dpP0, sText)
			' Fetches the handle of the pattern-name text just added, so the pattern-name and
			' body-side extended data attach to that entity; giBodySideXData is then set to 207
			' for later callers.
			Dim bOK As Boolean = gActiveCAD.Last(glEHandle0)
			SetPatternNameXData(glEHandle0)
			SetBodySideXData(glEHandle0, giBodySideXData)
			giBodySideXData = 207
			' The chart line is skipped for garment type 9, so the lines below move up to fill the
			' gap.
			If giGarmentType <> 9 Then
				sText = "Chart: " & udtMeas.ChartName
				dpP0.Y -= udtText.TextHeight + dTextHeight
				AddTextBP(dpP0, sText)
			End If
			' The style line appears only when a style name is set.
			If Not udtStyle.StyleName = vbNullString Then
				dpP0.Y -= udtText.TextHeight + dTextHeight
				sText = "Style: " & udtStyle.StyleName
				AddTextBP(dpP0, sText)
			End If
			sText = "Date: " & CStr(Today)
			dpP0.Y -= udtText.TextHeight + dTextHeight
			AddTextBP(dpP0, sText)
			sText = "Program: " & udtGlobal.Program
			dpP0.Y -= udtText.TextHeight + dTextHeight
			AddTextBP(dpP0, sText)
			dpP0.Y -= 0.5
			DrawCopyrightText(dpP0, lLayerNum)
		End If
	End Sub
	Friend Sub DrawText(ByVal dpP0 As Point2d, ByVal lLayerNum As Long)
		If udtText.PrintText Then
			gActiveCAD.SetLayer(-1, lLayerNum)
			gActiveCAD.SetColor(-1, colText)

			Dim sText As String
			sText = "Pattern: " & gsPieceName
			AddTextBP(dpP0, sText)
			Dim bOK As Boolean = gActiveCAD.Last(glEHandle0)
			If bOK Then SetPatternNameXData(glEHandle0)
			SetBodySideXData(glEHandle0, giBodySideXData)
			giBodySideXData = 207
			If giGarmentType <> 9 Then
				sText = "Chart: " & udtMeas.ChartName
				dpP0.Y -= udtText.TextHeight + dTextHeight
				AddTextBP(dpP0, sText)
			End If
			If Not udtStyle.StyleName = vbNullString Then
				dpP0.Y -= udtText.TextHeight + dTextHeight
				sText = "Style: " & udtStyle.StyleName
				AddTextBP(dpP0, sText)
			End If
			sText = "Date: " & CStr(Today)
			dpP0.Y -= udtText.TextHeight + dTextHeight
			AddTextBP(dpP0, sText)
		End If
	End Sub
	Friend Sub DrawPlaceOnFoldText(ByVal dpP0 As Point2d)
		If udtText.PrintText Then
			' A 90 degree angle, converted to radians, makes the label read vertically.
			gActiveCAD.SetTextAngle(-1, DEG2RAD(90))
			gActiveCAD.SetTextHeight(-1, 0.125)
			Dim sText As String
			sText = "Place On Fold"
			AddTextBP(dpP0, sText)
			gActiveCAD.SetTextAngle(-1, 0)
			gActiveCAD.SetTextHeight(-1, udtText.TextHeight)
		End If
	End Sub
	Friend Sub DrawFoldlineText(ByVal dpP0 As Point2d)
		If udtText.PrintText Then
			'angle Of text baseline. Angle Is given In radians
			gActiveCAD.SetTextAngle(-1, gdRAngle)
			gActiveCAD.SetTextHeight(-1, 0.125)
			Dim sText As String
			sText = "Foldline"
			AddTextBP(dpP0, sText)
			gActiveCAD.SetTextAngle(-1, 0)
			gActiveCAD.SetTextHeight(-1, udtText.TextHeight)
		End If
	End Sub
	Friend Sub DrawFoldlineTextWithNumbers(ByVal dpP0 As Point2d, ByVal PieceText As String, ByVal dAngle As Double)
		If udtText.PrintText Then
			'angle Of text baseline. Angle Is given In radians
			gActiveCAD.SetTextAngle(-1, dAngle)
			gActiveCAD.SetTextHeight(-1, 0.125)
			AddTextBP(dpP0, PieceText)
			gActiveCAD.SetTextAngle(-1, 0)
			gActiveCAD.SetTextHeight(-1, udtText.TextHeight)
		End If
	End Sub
	Friend Sub DrawTextToAngle(ByVal dpP0 As Point2d, ByVal dAngle As Double)
		If udtText.PrintText Then
			'angle Of text baseline. Angle Is given In radians
			gActiveCAD.SetTextAngle(-1, dAngle)
			gActiveCAD.SetTextHeight(-1, 0.125)
			AddTextBP(dpP0, gsPieceName)
			gActiveCAD.SetTextAngle(-1, 0)
			gActiveCAD.SetTextHeight(-1, udtText.TextHeight)
		End If
	End Sub
	Friend Sub DrawCFText(ByVal dpP0 As Point2d)
		Dim sText As String = vbNullString
		If udtText.PrintText Then
			'angle Of text baseline. Angle Is given In radians
			gActiveCAD.SetTextAngle(-1, gdRAngle)
			gActiveCAD.SetTextHeight(-1, 0.125)
			' For garment types 6 and 8 the label follows the closure; an unlisted closure leaves
			' sText empty, and it is still passed to AddTextBP.
			Select Case giGarmentType
				Case 6, 8
					' CF or SS text added
					Select Case udtStyleText.LClosure
						Case "Front Zipper", "Zipper Fly", "Button Fly"
							sText = "Center Front"
						Case "Side Zipper", "Side Gusset"
							sText = "Sideseam"
					End Select
				Case Else
					sText = "Center Front"
			End Select
			AddTextBP(dpP0, sText)
			gActiveCAD.SetTextAngle(-1, 0)
			gActiveCAD.SetTextHeight(-1, udtText.TextHeight)
		End If
	End Sub
	Friend Sub DrawCBText(ByVal dpP0 As Point2d)
		If udtText.PrintText Then
			'angle Of text baseline. Angle Is given In radians
			gActiveCAD.SetTextAngle(-1, -gdRAngle)
			gActiveCAD.SetTextHeight(-1, 0.125)
			Dim sText As String
			sText = "Center Back"
			AddTextBP(dpP0, sText)
			gActiveCAD.SetTextAngle(-1, 0)
			gActiveCAD.SetTextHeight(-1, udtText.TextHeight)
		End If
	End Sub
	Friend Sub DrawCopyrightText(ByVal dpP0 As Point2d, ByVal lLayerNum As Long)
		If udtText.PrintText Then
			gActiveCAD.SetLayer(-1, lLayerNum)
			gActiveCAD.SetColor(-1, colText)
			gActiveCAD.SetTextHeight(-1, 0.125)

			Dim sText As String
			sText = "Example Patterns, Inc."
			' The lines are spaced 0.125 apart, equal to their height, so there is no gap between
			' them.
			dpP0.Y -= 0.5
			AddTextBP(dpP0, sText)
			sText = "Copyright 1995-Present"
			dpP0.Y -= 0.125
			AddTextBP(dpP0, sText)
			gActiveCAD.SetTextHeight(-1, udtText.TextHeight)
		End If
	End Sub
	''' <summary>
	''' Does not check PrintText; the color is applied to the new entity only after it is found, so
	''' the active color is left as it was.
	''' </summary>
	Friend Sub DrawSingleText(ByRef dpP0 As Point2d, ByVal lLayerNum As Integer)
		Dim iHandle As Long = -1
		gActiveCAD.SetLayer(-1, lLayerNum)
		AddText(dpP0, gsPieceName, 0, udtText.TextHeight)
		Dim bOK As Boolean = gActiveCAD.Last(iHandle)
		If bOK Then
			gActiveCAD.SetCurrentEntity(iHandle)
			gActiveCAD.SetColor(iHandle, colText)
		End If
	End Sub
	''' <summary>
	''' Takes the angle in degrees and resets it to 0 afterwards, but leaves the active text height
	''' at dHeight.
	''' </summary>
	Friend Sub AddText(ByVal dpP0 As Point2d, ByVal sText As String, ByVal dAngle As Double, ByVal dHeight As Double)
		gActiveCAD.SetTextAngle(-1, DEG2RAD(dAngle))
		gActiveCAD.SetTextHeight(-1, dHeight)
		AddTextBP(dpP0, sText)
		gActiveCAD.SetTextAngle(-1, 0)
	End Sub
End Module
