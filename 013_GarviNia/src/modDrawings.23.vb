' Builds the front view of a garment drawing on the front CAD canvas by placing named symbols at
' one origin point, dpP0. The canvas is hidden and cleared, then these are placed in order:
' armhole, silhouette, darts, neckline, seam-style symbols, side shape, hem, sleeves, hemline
' treatment and pockets. Many symbol names are built by joining style text fields with the length
' string, so the selected options decide which symbol is looked up. Settings come from shared
' module values such as udtStyle and udtStyleText, and the routine ends by building the back
' drawing.
Imports CADEngineCameo
Imports FocusedTextBox
Imports DevExpress.XtraEditors
Imports System.Windows.Forms
Imports System.Data.SqlServerCe

Partial Module modDrawings
	Friend Sub GetPMB07Drawing()

		' Called first so that iLength and sLength hold the current length before any symbol name
		' below appends them.
		Call GetDrawingLength(iLength, sLength, sPantLeg, sClosure, sBClosure)
		' The canvas stays hidden until every symbol has been placed, and is shown again only
		' after that.
		gsDrawFrontCAD.Visible = False
		gsDrawFrontCAD.ClearDrawing
        '----- Check Armhole Style
		Call GetArmholeStyleDrawing
        '----- Check Silhouette Style
        Select Case udtStyle.Silhouette
			' A silhouette value of 2 places both the Kimono and the Dolman symbols at the same
			' origin, and every other value adds nothing.
			Case 2
                SymbolName = "Kimono"
                Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                SymbolName = "Dolman"
                Call PlaceDrawingSymbolBP(SymbolName, dpP0)
            Case Else
        End Select
        '----- Check Seam Style
		If udtStyleText.UStyle = String.Empty Then
		Else
			' Front darts are drawn only when a seam style is selected.
			Call GetFrontDartsDrawing
		End If
        Select Case udtStyleText.UStyle
			' These crossover seam styles skip the standard neckline, and every other style,
			' including an empty one, gets it.
			Case = "Asymmetry 3", "Crossover 1", "Crossover 2"  'Crossover seam style
            Case Else
				Call GetNecklineDrawing
        End Select
		Select Case udtStyleText.UStyle
			Case "Arcs 1"
				SymbolName = "Arcs1Front"
				Call PlaceDrawingSymbolBP(SymbolName, dpP0)
			Case "Asymmetry 1"
				' The name is the style prefix, then the hemline sweep text, then the length text,
				' so a sweep of "X" and a length of "Y" give "Asymmetry1XY".
				SymbolName = "Asymmetry1" & udtStyleText.HemlineSweep & sLength
				Call PlaceDrawingSymbolBP(SymbolName, dpP0)
			Case "Asymmetry 2"
				SymbolName = "Asymmetry2" & sLength
				Call PlaceDrawingSymbolBP(SymbolName, dpP0)
			Case "Asymmetry 3"
				SymbolName = "Asymmetry3"
				Call PlaceDrawingSymbolBP(SymbolName, dpP0)
			Case "Circles 1"
				SymbolName = "Circles1" & udtStyleText.HemlineSweep & sLength
				Call PlaceDrawingSymbolBP(SymbolName, dpP0)
			Case "Crossover 1"
				SymbolName = "Crossover1"
				Call PlaceDrawingSymbolBP(SymbolName, dpP0)

				' A waist fit of 2 uses its own text as the prefix for the side symbols, and any
				' other value falls back to the Fitted side symbols.
				Select Case udtStyle.WaistFit
					Case 2
						SymbolName = udtStyleText.WaistFit & "UpperSide"
						Call PlaceDrawingSymbolBP(SymbolName, dpP0)
						SymbolName = udtStyleText.WaistFit & "LowerSide"
						Call PlaceDrawingSymbolBP(SymbolName, dpP0)
					Case Else
						SymbolName = "FittedUpperSide"
						Call PlaceDrawingSymbolBP(SymbolName, dpP0)
						SymbolName = "FittedLowerSide"
						Call PlaceDrawingSymbolBP(SymbolName, dpP0)
				End Select
				SymbolName = "Flared" & sLength
				Call PlaceDrawingSymbolBP(SymbolName, dpP0)
				SymbolName = "FlaredHem" & sLength
				Call PlaceDrawingSymbolBP(SymbolName, dpP0)
				' A length code of 3 adds one more length-specific Crossover1 symbol on top of the
				' flared pieces.
				If iLength = 3 Then
					SymbolName = "Crossover1" & sLength
					Call PlaceDrawingSymbolBP(SymbolName, dpP0)
				End If
			Case "Crossover 2"
				SymbolName = "Crossover2" & udtStyleText.HemlineSweep & sLength
				Call PlaceDrawingSymbolBP(SymbolName, dpP0)
			Case "Diamonds 1"
				SymbolName = "Diamonds1"
				Call PlaceDrawingSymbolBP(SymbolName, dpP0)
			Case "Flower Power 1"
				SymbolName = "FlowerPower1" & udtStyleText.WaistFit
				Call PlaceDrawingSymbolBP(SymbolName, dpP0)
			Case "Flower Power 2"
				SymbolName = "FlowerPower2" & udtStyleText.HemlineSweep
				Call PlaceDrawingSymbolBP(SymbolName, dpP0)
			Case "Flower Power 3"
				SymbolName = "FlowerPower3"
				Call PlaceDrawingSymbolBP(SymbolName, dpP0)
			Case "Lightning"
				SymbolName = "Lightning" & udtStyleText.HemlineSweep & sLength
				Call PlaceDrawingSymbolBP(SymbolName, dpP0)
			Case "Mondrian 1"
				SymbolName = "Mondrian1" & udtStyleText.HemlineSweep & sLength
				Call PlaceDrawingSymbolBP(SymbolName, dpP0)
			Case "Mondrian 2"
				SymbolName = "Mondrian2" & udtStyleText.HemlineSweep & sLength
				Call PlaceDrawingSymbolBP(SymbolName, dpP0)
			Case "Rectangles 1"
				SymbolName = "Rectangles1" & udtStyleText.WaistFit & sLength
				Call PlaceDrawingSymbolBP(SymbolName, dpP0)
			Case "Rectangles 2"
				SymbolName = "Rectangles2" & udtStyleText.WaistFit & udtStyleText.HemlineSweep & sLength
				Call PlaceDrawingSymbolBP(SymbolName, dpP0)
			Case "Squared Away"
				SymbolName = "Squared" & udtStyleText.WaistFit & udtStyleText.HemlineSweep & sLength
				Call PlaceDrawingSymbolBP(SymbolName, dpP0)
			Case "Stepped Inset Panel"
				SymbolName = ""
				Call PlaceDrawingSymbolBP(SymbolName, dpP0)
			Case "Triangles 1"
				SymbolName = "Triangles1"
				Call PlaceDrawingSymbolBP(SymbolName, dpP0)
			Case Else
		End Select
        '----- Draw Side Shape
		Select Case udtStyleText.UStyle
			' The styles that skip the side shape here differ from the ones that skip the hem
			' below, where Asymmetry 1 is also skipped.
			Case = "Asymmetry 3", "Crossover 1"	'Crossover seam style
            Case Else
				Call GetSideShapeDrawing
        End Select
        ' ----- Draw Hem Shape
		Select Case udtStyleText.UStyle
			Case = "Asymmetry 1", "Asymmetry 3", "Crossover 1"
            Case Else
				Call GetHemShapeDrawing
        End Select
        ' ----- Draw Sleeve Style
		If udtStyleText.UStyle = String.Empty Then
		Else
			' Sleeves need both a seam style and a positive sleeve style, so an empty seam style
			' never draws sleeves.
			If udtStyle.SleeveStyle > 0 Then Call GetSleeveDrawing
		End If
		If udtStyle.HemlineTreatment > 0 Then Call GetHemlineTreatment
        '----- Draw Pocket Style
		If udtStyle.Pocket1 > 0 Or udtStyle.Pocket2 > 0 Or udtStyle.Pocket3 > 0 Or udtStyle.Pocket4 > 0 Or udtStyle.Pocket5 > 0 Or udtStyle.Pocket6 > 0 Or udtStyle.Pocket7 > 0 Or udtStyle.Pocket8 > 0 Then Call GetUpperPocketDrawing
		If udtStyle.LPocket > 0 Then Call GetLowerPocketDrawing
        '-----
		gsDrawFrontCAD.DeSelectAll
		gsDrawFrontCAD.Visible = True
		gsDrawFrontCAD.ZoomAllTool
		' The back drawing is built only after the front view has been finished, shown and zoomed
		' to fit.
		Call GetPMB07BackDrawing()
	End Sub
End Module
