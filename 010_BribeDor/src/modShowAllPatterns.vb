''' <summary>
''' Builds a garment's pattern pieces, lays them out on one sheet and sends them to print.
''' CreatePatternFiles draws each piece the current style needs into its own CAD control and saves
''' it as a .pat file under gsSystemPath\Contents. It sets a gb...File flag for each save that
''' succeeds. OpenStyle reads those flags and merges the saved files side by side into CADAll, so it
''' must run after CreatePatternFiles. LoadDrawingSymbolFiles prepares the preview controls
''' separately, and PrintStyle and RePrintStyle drive printing from frmPrint.CADAll.
''' </summary>
Friend Module modShowAllPatterns

	''' <summary>
	''' Picks the pieces to draw from giGarmentType and the udtStyle fields. Each piece follows the
	''' same sequence: make its control the active one (gActiveCAD), call the Draw routine, call
	''' CreateBlocks, then save. A gb...File flag becomes True only when SaveLAS returns True, so a
	''' failed save leaves that piece out of OpenStyle. An unlisted garment type saves nothing.
	''' </summary>
	Friend Sub CreatePatternFiles()

		Try
			'******************************* Save the patterns to disk ****************************************
			Select Case giGarmentType
				' Accessories get a torso file and, only when Pocket1 or Pocket5 is set, a pocket
				' file. Other pocket fields are ignored here.
				Case 9 'ACSY - Only one Torso component and maybe a Pocket
					' giComponentFlag is set before drawing, so the Draw routines can read it
					' together with gActiveCAD.
					giComponentFlag = 1
					gActiveCAD = CADTorso
					DrawAccessories()
					CreateBlocks(gActiveCAD)
					If CADTorso.SaveLAS(gsSystemPath & "\Contents\Torso.pat") Then gbTorsoFile = True

					' Pocket pieces are saved straight after DrawPocket, with no CreateBlocks
					' call, here and in every other garment case.
					If udtStyle.Pocket1 > 0 Or udtStyle.Pocket5 > 0 Then
						gActiveCAD = CADPocket
						DrawPocket()

						If CADPocket.SaveLAS(gsSystemPath & "\Contents\Pocket.pat") Then gbPocketFile = True
					End If

				' The shell case produces the torso alone. It has no sleeve, collar, pocket or
				' facing branch.
				Case 1 'SHELL - Only one Torso component
					giComponentFlag = 1
					gActiveCAD = CADTorso
					DrawSlopers()
					CreateBlocks(gActiveCAD)
					If CADTorso.SaveLAS(gsSystemPath & "\Contents\Torso.pat") Then gbTorsoFile = True

				Case 2  'Shirts
					'*********************************** Cut the Shirt Torso pattern *****************************
					giComponentFlag = 1
					gActiveCAD = CADTorso
					DrawShirt()
					CreateBlocks(gActiveCAD)
					If CADTorso.SaveLAS(gsSystemPath & "\Contents\Torso.pat") Then gbTorsoFile = True

					'************************************ Cut the Shirt Sleeve Pattern file ************************
					Select Case udtStyle.SleeveStyle
						' Sleeve styles 13 and 16 draw no separate sleeve body. The sleeve control
						' is blocked and saved whether or not a cuff was drawn, so the file can
						' hold just a cuff or an empty drawing.
						Case 13, 16  'Extended Armhole
							gActiveCAD = CADSleeve
							If udtStyle.SleeveCuff > 0 Then DrawSleeveCuff()
							CreateBlocks(gActiveCAD)
							If CADSleeve.SaveLAS(gsSystemPath & "\Contents\Sleeve.pat") Then gbSleeveFile = True
						Case Else
							' Any other sleeve style needs a positive SleeveStyle and
							' gbComboFacing False. With a zero style, or a combined facing, no
							' sleeve file is written and gbSleeveFile keeps its prior value.
							If udtStyle.SleeveStyle > 0 And gbComboFacing = False Then
								gActiveCAD = CADSleeve
								DrawSleeve()
								CreateBlocks(gActiveCAD)
								If CADSleeve.SaveLAS(gsSystemPath & "\Contents\Sleeve.pat") Then gbSleeveFile = True
							End If
					End Select

					'*********************************** Cut the Shirt Collar ************************************
					If udtStyle.CollarStyle <> 0 Then
						gActiveCAD = CADCollar
						DrawCollar()
						CreateBlocks(gActiveCAD)
						If CADCollar.SaveLAS(gsSystemPath & "\Contents\Collar.pat") Then gbCollarFile = True
					End If

					'************************************ Cut the Shirt Pockets ***********************************
					If udtStyle.Pocket1 > 0 Or udtStyle.Pocket2 > 0 Or udtStyle.Pocket3 > 0 Or udtStyle.Pocket4 > 0 Or udtStyle.Pocket5 > 0 Or udtStyle.Pocket6 > 0 Or udtStyle.Pocket7 > 0 Or udtStyle.Pocket8 > 0 Or udtStyle.LPocket > 0 Then
						gActiveCAD = CADPocket
						DrawPocket()
						If CADPocket.SaveLAS(gsSystemPath & "\Contents\Pocket.pat") Then gbPocketFile = True
					End If

					'************************************ Cut the Shirt Facing ************************************
					giComponentFlag = 2
					gActiveCAD = CADFacing
					' Necklines 10 and 11 get no facing file. Neckline 13 always gets a band-neck
					' facing. Any other neckline gets the standard facing unless UClosure is 5.
					Select Case udtStyle.FNeckline
						Case 10, 11  'Shawl or Lapel Collars
							'none
						Case 13  'Band Collar
							BandNeckFacing()
							CreateBlocks(gActiveCAD)
							If CADFacing.SaveLAS(gsSystemPath & "\Contents\Facing.pat") Then gbFacingFile = True
						Case Else
							If udtStyle.UClosure <> 5 Then
								DrawFacing()
								CreateBlocks(gActiveCAD)
								If CADFacing.SaveLAS(gsSystemPath & "\Contents\Facing.pat") Then gbFacingFile = True
							End If
					End Select

					'*********************************** Reset the ODH ********************************************
					giComponentFlag = 1
					gActiveCAD = CADTorso

				Case 4  'Jackets
					'*********************************** Cut the Jacket Torso pattern ****************************
					giComponentFlag = 1
					gActiveCAD = CADTorso
					DrawJacket()
					CreateBlocks(gActiveCAD)
					If CADTorso.SaveLAS(gsSystemPath & "\Contents\Torso.pat") Then gbTorsoFile = True

					'************************************ Cut the Jacket Sleeve Pattern file **********************
					Select Case udtStyle.SleeveStyle
						Case 13, 16 'Extended Armhole
							gActiveCAD = CADSleeve
							If udtStyle.SleeveCuff > 0 Then DrawSleeveCuff()
							CreateBlocks(gActiveCAD)
							If CADSleeve.SaveLAS(gsSystemPath & "\Contents\Sleeve.pat") Then gbSleeveFile = True
						Case Else
							' Jackets branch on the style's text name as well as its numbers. A
							' "Warm Up" jacket takes the cuff-only path, like sleeve styles 13 and
							' 16, even when SleeveStyle is 0.
							Select Case udtStyleText.UStyle
								Case "Warm Up"
									gActiveCAD = CADSleeve
									If udtStyle.SleeveCuff > 0 Then DrawSleeveCuff()
									CreateBlocks(gActiveCAD)
									If CADSleeve.SaveLAS(gsSystemPath & "\Contents\Sleeve.pat") Then gbSleeveFile = True
								Case Else
									'Most all other styles of Jackets do not have a Sleeve
									If udtStyle.SleeveStyle > 0 And gbComboFacing = False Then
										gActiveCAD = CADSleeve
										DrawSleeve()
										CreateBlocks(gActiveCAD)
										If CADSleeve.SaveLAS(gsSystemPath & "\Contents\Sleeve.pat") Then gbSleeveFile = True
									End If
							End Select
					End Select

					'*********************************** Cut the Jacket Collar ************************************
					If udtStyle.CollarStyle <> 0 Then
						gActiveCAD = CADCollar
						DrawCollar()
						CreateBlocks(gActiveCAD)
						If CADCollar.SaveLAS(gsSystemPath & "\Contents\Collar.pat") Then gbCollarFile = True
					End If

					'************************************ Cut the Jacket Pockets ***********************************
					If udtStyle.Pocket1 > 0 Or udtStyle.Pocket2 > 0 Or udtStyle.Pocket3 > 0 Or udtStyle.Pocket4 > 0 Or udtStyle.Pocket5 > 0 Or udtStyle.Pocket6 > 0 Or udtStyle.Pocket7 > 0 Or udtStyle.Pocket8 > 0 Or udtStyle.LPocket > 0 Then
						gActiveCAD = CADPocket
						DrawPocket()
						If CADPocket.SaveLAS(gsSystemPath & "\Contents\Pocket.pat") Then gbPocketFile = True
					End If

					'************************************ Cut the Jacket Facing ************************************
					giComponentFlag = 2
					gActiveCAD = CADFacing
					Select Case udtStyle.FNeckline
						Case 10, 11  'Shawl or Lapel Collars
							'none
						Case 13  'Band Collar
							BandNeckFacing()
							CreateBlocks(gActiveCAD)
							If CADFacing.SaveLAS(gsSystemPath & "\Contents\Facing.pat") Then gbFacingFile = True
						Case Else
							If udtStyle.UClosure <> 5 Then
								DrawFacing()
								CreateBlocks(gActiveCAD)
								If CADFacing.SaveLAS(gsSystemPath & "\Contents\Facing.pat") Then gbFacingFile = True
							End If
					End Select

					'*********************************** Reset the ODH ********************************************
					giComponentFlag = 1
					gActiveCAD = CADTorso

				Case 5  'Jumpsuits
					'*********************************** Cut the Jumpsuit Torso pattern ****************************
					giComponentFlag = 1
					gActiveCAD = CADTorso
					DrawJumpsuit()
					CreateBlocks(gActiveCAD)
					If CADTorso.SaveLAS(gsSystemPath & "\Contents\Torso.pat") Then gbTorsoFile = True

					'************************************ Cut the Jumpsuit Sleeve Pattern file **********************
					Select Case udtStyle.SleeveStyle
						Case 13, 16   'Extended Armhole
							gActiveCAD = CADSleeve
							If udtStyle.SleeveCuff > 0 Then DrawSleeveCuff()
							CreateBlocks(gActiveCAD)
							If CADSleeve.SaveLAS(gsSystemPath & "\Contents\Sleeve.pat") Then gbSleeveFile = True
						Case Else
							If udtStyle.SleeveStyle > 0 And gbComboFacing = False Then
								gActiveCAD = CADSleeve
								DrawSleeve()
								CreateBlocks(gActiveCAD)
								If CADSleeve.SaveLAS(gsSystemPath & "\Contents\Sleeve.pat") Then gbSleeveFile = True
							End If
					End Select

					'*********************************** Cut the Jumpsuit Collar ************************************
					If udtStyle.CollarStyle <> 0 Then
						gActiveCAD = CADCollar
						DrawCollar()
						CreateBlocks(gActiveCAD)
						If CADCollar.SaveLAS(gsSystemPath & "\Contents\Collar.pat") Then gbCollarFile = True
					End If

					'************************************ Cut the Jumpsuit Pockets ***********************************
					If udtStyle.Pocket1 > 0 Or udtStyle.Pocket2 > 0 Or udtStyle.Pocket3 > 0 Or udtStyle.Pocket4 > 0 Or udtStyle.Pocket5 > 0 Or udtStyle.Pocket6 > 0 Or udtStyle.Pocket7 > 0 Or udtStyle.Pocket8 > 0 Or udtStyle.LPocket > 0 Then
						gActiveCAD = CADPocket
						DrawPocket()
						If CADPocket.SaveLAS(gsSystemPath & "\Contents\Pocket.pat") Then gbPocketFile = True
					End If

					' Overalls skip the facing block completely. The flag and active-control reset
					' below still runs for them.
					Select Case udtStyleText.UStyle
						Case "Overalls"
						Case Else
							'************************************ Cut the Jumpsuit Overalls Facing ************************************
							giComponentFlag = 2
							gActiveCAD = CADFacing
							Select Case udtStyle.FNeckline
								Case 10, 11 'Shawl or Lapel Collars
									'none
								Case 13 'Band Collar
									BandNeckFacing()
									CreateBlocks(gActiveCAD)
									If CADFacing.SaveLAS(gsSystemPath & "\Contents\Facing.pat") Then gbFacingFile = True
								Case Else
									If udtStyle.UClosure <> 5 Then
										DrawFacing()
										CreateBlocks(gActiveCAD)
										If CADFacing.SaveLAS(gsSystemPath & "\Contents\Facing.pat") Then gbFacingFile = True
									End If
							End Select
					End Select

					'*********************************** Reset the ODH ********************************************
					giComponentFlag = 1
					gActiveCAD = CADTorso

				Case 6  'Pants
					'**************************** Cut the Pants Lower pattern file *****************************
					giComponentFlag = 5
					gActiveCAD = CADLower
					DrawPants()
					CreateBlocks(gActiveCAD)
					If CADLower.SaveLAS(gsSystemPath & "\Contents\Lower.pat") Then gbLowerFile = True

					If udtStyle.Pocket1 > 0 Or udtStyle.Pocket2 > 0 Or udtStyle.Pocket3 > 0 Or udtStyle.Pocket4 > 0 _
							Or udtStyle.Pocket5 > 0 Or udtStyle.Pocket6 > 0 Or udtStyle.Pocket7 > 0 Or udtStyle.Pocket8 > 0 _
							Or udtStyle.LPocket > 0 Then
						gActiveCAD = CADPocket
						DrawPocket()
						If CADPocket.SaveLAS(gsSystemPath & "\Contents\Pocket.pat") Then gbPocketFile = True
					End If

					'*********************************** Reset the ODH ********************************************
					gActiveCAD = CADLower
			End Select
		Catch excep As Exception
			' Any exception stops the pieces not yet saved. Flags set earlier stay True, so
			' OpenStyle will still merge the files already written. The method name is found by
			' reflection and passed to GeneralError.
			Dim sProcName As String = Reflection.MethodBase.GetCurrentMethod().Name
			GeneralError(sProcName, excep)
		End Try

	End Sub

	''' <summary>
	''' Sets up the three preview controls and loads the symbol definition libraries for the current
	''' garment type, then calls that garment's Get...Drawing routine. Only CAD2 and CAD3 are
	''' cleared and receive definitions. CAD1 only has its display settings applied.
	''' </summary>
	Friend Sub LoadDrawingSymbolFiles()
		Dim sFileName As String
		Try
			'Set For the Drawing Window
			CAD1.SetTextHeight(-1, udtText.TextHeight)
			CAD1.SetConstructionPoint(False)
			CAD1.SetPreviewMode(True)
			CAD1.ShowScrollBars(False)
			CAD1.SetHandlePoint(False)

			'Set For the 2 Pieces Window
			CAD2.ClearDrawing()
			' Clearing, then purging erased items, then unloading unused definitions empties CAD2
			' before new libraries load. Without this, definitions from a previous garment could
			' stay loaded next to the new ones.
			CAD2.PurgeErased()
			CAD2.UnloadUnusedSymbolDefinitions()
			CAD2.SetConstructionPoint(False)

			'Set For the 10 Pieces Window
			CAD3.ClearDrawing()
			CAD3.PurgeErased()
			CAD3.UnloadUnusedSymbolDefinitions()
			CAD3.SetConstructionPoint(False)

			'******************************** DRAWING WINDOW ******************************
			CAD1.SetTextHeight(-1, udtText.TextHeight)
			CAD1.SetConstructionPoint(False)
			CAD1.SetPreviewMode(True)
			CAD1.ShowScrollBars(False)
			CAD1.SetHandlePoint(False)

			'********************************** 2 PIECE WINDOW ****************************
			CAD2.SetTextHeight(-1, udtText.TextHeight)
			CAD2.SetConstructionPoint(False)
			CAD2.SetPreviewMode(True)
			CAD2.ShowScrollBars(False)
			CAD2.SetHandlePoint(False)

			'********************************** 10 PIECE WINDOW *******************************
			CAD3.SetTextHeight(-1, udtText.TextHeight)
			CAD3.SetConstructionPoint(False)
			CAD3.SetPreviewMode(True)
			CAD3.ShowScrollBars(False)
			CAD3.SetHandlePoint(False)

			Select Case giGarmentType
				Case 9  'ACSY
					' File names are appended straight to gsDrawingsPath with no separator, so
					' that path must already end in a backslash. The Contents paths elsewhere add
					' their own "\".
					sFileName = gsDrawingsPath & "MensAccessories.las"
					' Every library is loaded into CAD2 and CAD3 in the same order, so both
					' controls hold the same symbol set before the drawing routine runs.
					CAD2.LoadDXFDefs(sFileName)
					CAD3.LoadDXFDefs(sFileName)
					GetAccessoriesDrawing()
				Case 1  'SHELL
					sFileName = gsDrawingsPath & "SloperSymbols.las"
					CAD2.LoadDXFDefs(sFileName)
					sFileName = gsDrawingsPath & "SloperSymbols.las"
					CAD3.LoadDXFDefs(sFileName)
					GetSloperDrawing()
				Case 2  'Shirts
					'For Shirts, we need the Top and Dart and Facing
					sFileName = gsDrawingsPath & "TopSymbols.las"
					CAD2.LoadDXFDefs(sFileName)
					CAD3.LoadDXFDefs(sFileName)
					sFileName = gsDrawingsPath & "DartSymbols.las"
					CAD2.LoadDXFDefs(sFileName)
					CAD3.LoadDXFDefs(sFileName)
					sFileName = gsDrawingsPath & "NecklineSymbols.las"
					CAD2.LoadDXFDefs(sFileName)
					CAD3.LoadDXFDefs(sFileName)
					sFileName = gsDrawingsPath & "CollarSymbols.las"
					CAD2.LoadDXFDefs(sFileName)
					CAD3.LoadDXFDefs(sFileName)
					sFileName = gsDrawingsPath & "RaglanCollarSymbols.las"
					CAD2.LoadDXFDefs(sFileName)
					CAD3.LoadDXFDefs(sFileName)
					sFileName = gsDrawingsPath & "LapelCollarSymbols.las"
					CAD2.LoadDXFDefs(sFileName)
					CAD3.LoadDXFDefs(sFileName)
					sFileName = gsDrawingsPath & "SleeveSymbols.las"
					CAD2.LoadDXFDefs(sFileName)
					CAD3.LoadDXFDefs(sFileName)
					sFileName = gsDrawingsPath & "SleeveCuffSymbols.las"
					CAD2.LoadDXFDefs(sFileName)
					CAD3.LoadDXFDefs(sFileName)
					sFileName = gsDrawingsPath & "PocketSymbols.las"
					CAD2.LoadDXFDefs(sFileName)
					CAD3.LoadDXFDefs(sFileName)
					sFileName = gsDrawingsPath & "HemlineSymbols.las"
					CAD2.LoadDXFDefs(sFileName)
					CAD3.LoadDXFDefs(sFileName)
					GetShirtDrawing()

				Case 4  'Jackets
					'For Jackets, we need the Top and Dart and Facing
					sFileName = gsDrawingsPath & "TopSymbols.las"
					CAD2.LoadDXFDefs(sFileName)
					CAD3.LoadDXFDefs(sFileName)
					sFileName = gsDrawingsPath & "DartSymbols.las"
					CAD2.LoadDXFDefs(sFileName)
					CAD3.LoadDXFDefs(sFileName)
					sFileName = gsDrawingsPath & "NecklineSymbols.las"
					CAD2.LoadDXFDefs(sFileName)
					CAD3.LoadDXFDefs(sFileName)
					sFileName = gsDrawingsPath & "CollarSymbols.las"
					CAD2.LoadDXFDefs(sFileName)
					CAD3.LoadDXFDefs(sFileName)
					sFileName = gsDrawingsPath & "RaglanCollarSymbols.las"
					CAD2.LoadDXFDefs(sFileName)
					CAD3.LoadDXFDefs(sFileName)
					sFileName = gsDrawingsPath & "LapelCollarSymbols.las"
					CAD2.LoadDXFDefs(sFileName)
					CAD3.LoadDXFDefs(sFileName)
					sFileName = gsDrawingsPath & "SleeveSymbols.las"
					CAD2.LoadDXFDefs(sFileName)
					CAD3.LoadDXFDefs(sFileName)
					sFileName = gsDrawingsPath & "SleeveCuffSymbols.las"
					CAD2.LoadDXFDefs(sFileName)
					CAD3.LoadDXFDefs(sFileName)
					sFileName = gsDrawingsPath & "PocketSymbols.las"
					CAD2.LoadDXFDefs(sFileName)
					CAD3.LoadDXFDefs(sFileName)
					sFileName = gsDrawingsPath & "HemlineSymbols.las"
					CAD2.LoadDXFDefs(sFileName)
					CAD3.LoadDXFDefs(sFileName)
					GetJacketDrawing()

				Case 5  'Jumpsuit
					'For Jumpsuit we need the Top and Dart symbols
					sFileName = gsDrawingsPath & "TopSymbols.las"
					CAD2.LoadDXFDefs(sFileName)
					CAD3.LoadDXFDefs(sFileName)
					sFileName = gsDrawingsPath & "DartSymbols.las"
					CAD2.LoadDXFDefs(sFileName)
					CAD3.LoadDXFDefs(sFileName)
					sFileName = gsDrawingsPath & "PantSymbols.las"
					CAD2.LoadDXFDefs(sFileName)
					CAD3.LoadDXFDefs(sFileName)
					sFileName = gsDrawingsPath & "PantHemlines.las"
					CAD2.LoadDXFDefs(sFileName)
					CAD3.LoadDXFDefs(sFileName)
					sFileName = gsDrawingsPath & "NecklineSymbols.las"
					CAD2.LoadDXFDefs(sFileName)
					CAD3.LoadDXFDefs(sFileName)
					sFileName = gsDrawingsPath & "CollarSymbols.las"
					CAD2.LoadDXFDefs(sFileName)
					CAD3.LoadDXFDefs(sFileName)
					sFileName = gsDrawingsPath & "RaglanCollarSymbols.las"
					CAD2.LoadDXFDefs(sFileName)
					CAD3.LoadDXFDefs(sFileName)
					sFileName = gsDrawingsPath & "LapelCollarSymbols.las"
					CAD2.LoadDXFDefs(sFileName)
					CAD3.LoadDXFDefs(sFileName)
					sFileName = gsDrawingsPath & "SleeveSymbols.las"
					CAD2.LoadDXFDefs(sFileName)
					CAD3.LoadDXFDefs(sFileName)
					sFileName = gsDrawingsPath & "SleeveCuffSymbols.las"
					CAD2.LoadDXFDefs(sFileName)
					CAD3.LoadDXFDefs(sFileName)
					sFileName = gsDrawingsPath & "PocketSymbols.las"
					CAD2.LoadDXFDefs(sFileName)
					CAD3.LoadDXFDefs(sFileName)
					GetJumpsuitDrawing()

				Case 6  'Pants
					'For Pants, we need the Top symbols
					sFileName = gsDrawingsPath & "PantSymbols.las"
					CAD2.LoadDXFDefs(sFileName)
					CAD3.LoadDXFDefs(sFileName)
					sFileName = gsDrawingsPath & "DartSymbols.las"
					CAD2.LoadDXFDefs(sFileName)
					CAD3.LoadDXFDefs(sFileName)
					sFileName = gsDrawingsPath & "PantHemlines.las"
					CAD2.LoadDXFDefs(sFileName)
					CAD3.LoadDXFDefs(sFileName)
					sFileName = gsDrawingsPath & "PocketSymbols.las"
					CAD2.LoadDXFDefs(sFileName)
					CAD3.LoadDXFDefs(sFileName)
					GetPantsDrawing()
			End Select
		Catch excep As Exception
			Dim sProcName As String = Reflection.MethodBase.GetCurrentMethod().Name
			GeneralError(sProcName, excep)
		End Try
	End Sub

	''' <summary>
	''' Lays out the saved pattern files in CADAll one after another, moving left to right. Each
	''' file goes just past the extent of whatever is already drawn. It reads the gb...File flags
	''' set by CreatePatternFiles and never sets them itself.
	''' </summary>
	Friend Sub OpenStyle()
		Dim lSuccess As Boolean
		Dim udtPointA As Point2d	 'Starting Point
		Dim udtPointB As Point2d
		Dim sFile As String
		Dim sngDist As Point2d

		Try
			' CADAll becomes the active control and is emptied first, so a repeat call rebuilds
			' the layout from scratch.
			gActiveCAD = CADAll
			gActiveCAD.ClearDrawing()

			'Pattern Pieces on the Left and Right sides of the Torso
			If giGarmentType = 9 Then	'ACSY
				' The offset is only measured when something is already drawn. For the first
				' piece, sngDist keeps whatever value it already holds.
				If CADAll.IsDrawingEmpty() = False Then
					lSuccess = CADAll.SelectAll()
					CADAll.ZoomSelectedTool()
					' Everything is selected and zoomed, then GetCurrentZoomBP fills the two
					' points from the current view. One unit is added to point A's X to leave a
					' gap. For example, an X of 12.5 places the next file at X 13.5. Y is never
					' changed here.
					GetCurrentZoomBP(udtPointB, udtPointA)
					udtPointA.X = udtPointA.X + 1
					sngDist.X = udtPointA.X
				End If
				sFile = gsSystemPath & "\Contents\Torso.pat"
				' The accessory torso is merged only when its file was saved. The pocket below
				' uses its own flag in the same way.
				If gbTorsoFile Then CADAll.MergeDXFWithPoint(sFile, sngDist.X, sngDist.Y)

				If gbPocketFile = True Then
					If CADAll.IsDrawingEmpty() = False Then
						lSuccess = CADAll.SelectAll()
						CADAll.ZoomSelectedTool()
						GetCurrentZoomBP(udtPointB, udtPointA)
						udtPointA.X = udtPointA.X + 1
						sngDist.X = udtPointA.X
					End If
					sFile = gsSystemPath & "\Contents\Pocket.pat"
					CADAll.MergeDXFWithPoint(sFile, sngDist.X, sngDist.Y)
				End If

			Else  'All other Garments
				' For other garments the merge order is torso, sleeve, collar, lower, pocket,
				' facing. Each later piece is offset from all the pieces before it.
				If gbTorsoFile = True Then
					If CADAll.IsDrawingEmpty() = False Then
						lSuccess = CADAll.SelectAll()
						CADAll.ZoomSelectedTool()
						GetCurrentZoomBP(udtPointB, udtPointA)
						udtPointA.X = udtPointA.X + 1
						sngDist.X = udtPointA.X
					End If
					sFile = gsSystemPath & "\Contents\Torso.pat"
					CADAll.MergeDXFWithPoint(sFile, sngDist.X, sngDist.Y)
				End If

				' Clearing the selection after each merge means the next SelectAll measures the
				' whole drawing again. Stale selection state from the previous merge is not
				' carried forward.
				lSuccess = CADAll.DeSelectAll()

				If gbSleeveFile = True Then
					If CADAll.IsDrawingEmpty() = False Then
						lSuccess = CADAll.SelectAll()
						CADAll.ZoomSelectedTool()
						GetCurrentZoomBP(udtPointB, udtPointA)
						udtPointA.X = udtPointA.X + 1
						sngDist.X = udtPointA.X
					End If
					sFile = gsSystemPath & "\Contents\Sleeve.pat"
					CADAll.MergeDXFWithPoint(sFile, sngDist.X, sngDist.Y)
				End If
				lSuccess = CADAll.DeSelectAll()

				If gbCollarFile = True Then
					If CADAll.IsDrawingEmpty() = False Then
						lSuccess = CADAll.SelectAll()
						CADAll.ZoomSelectedTool()
						GetCurrentZoomBP(udtPointB, udtPointA)
						udtPointA.X = udtPointA.X + 1
						sngDist.X = udtPointA.X
					End If
					sFile = gsSystemPath & "\Contents\Collar.pat"
					CADAll.MergeDXFWithPoint(sFile, sngDist.X, sngDist.Y)
				End If
				lSuccess = CADAll.DeSelectAll()

				If gbLowerFile = True Then
					If CADAll.IsDrawingEmpty() = False Then
						lSuccess = CADAll.SelectAll()
						CADAll.ZoomSelectedTool()
						GetCurrentZoomBP(udtPointB, udtPointA)
						udtPointA.X = udtPointA.X + 1
						sngDist.X = udtPointA.X
					End If
					sFile = gsSystemPath & "\Contents\Lower.pat"
					CADAll.MergeDXFWithPoint(sFile, sngDist.X, sngDist.Y)
				End If
				lSuccess = CADAll.DeSelectAll()

				If gbPocketFile = True Then
					If CADAll.IsDrawingEmpty() = False Then
						lSuccess = CADAll.SelectAll()
						CADAll.ZoomSelectedTool()
						GetCurrentZoomBP(udtPointB, udtPointA)
						udtPointA.X = udtPointA.X + 1
						sngDist.X = udtPointA.X
					End If
					sFile = gsSystemPath & "\Contents\Pocket.pat"
					CADAll.MergeDXFWithPoint(sFile, sngDist.X, sngDist.Y)
				End If
				lSuccess = CADAll.DeSelectAll()

				If gbFacingFile = True Then
					If CADAll.IsDrawingEmpty() = False Then
						lSuccess = CADAll.SelectAll()
						CADAll.ZoomSelectedTool()
						GetCurrentZoomBP(udtPointB, udtPointA)
						udtPointA.X = udtPointA.X + 1
						sngDist.X = udtPointA.X
					End If
					sFile = gsSystemPath & "\Contents\Facing.pat"
					CADAll.MergeDXFWithPoint(sFile, sngDist.X, sngDist.Y)
				End If
			End If

			lSuccess = CADAll.DeSelectAll()
			' After all merges, NonOverlapSymbols rearranges the pieces and ZoomAllTool fits them
			' in view. KillTempFiles runs last, after every .pat file has been read.
			CADAll.NonOverlapSymbols(2)
			CADAll.ZoomAllTool()

			KillTempFiles()

		Catch excep As Exception
			Dim sProcName As String = Reflection.MethodBase.GetCurrentMethod().Name
			GeneralError(sProcName, excep)
		End Try
	End Sub

	''' <summary>
	''' Prints the current frmPrint.CADAll drawing. It first saves the drawing to a temporary file
	''' named after the style, then hands that file to PrintFile. Printing happens only in retail
	''' mode and only when the reminder check returns 2.
	''' </summary>
	Friend Sub PrintStyle()
		Dim sFile As String = ""

		Try
			' The help page is generated first because its path, gsPrintHelpHTML, is passed to the
			' print control below.
			GeneratePrintScreenHelpHTML()

			Dim iResp As Integer
			' The no-seams reminder is only shown when SeamAll is 0 and that reminder is enabled.
			' The user's answer then decides whether to print. In every other case iResp is forced
			' to 2 and printing goes ahead.
			If udtSetting.SeamAll = 0 And udtReminders.PrintNoSeams = True Then
				udtReminders.Reminder = 4
				iResp = Reminders(2)
			Else
				iResp = 2
			End If

			If gbRetailMode Then
				If iResp = 2 Then
					If frmPrint.CADAll.IsDrawingEmpty() = False Then
						' The temporary file is named from StyleName under Contents. If the
						' drawing is empty, sFile stays empty, PrintFile gets an empty name and
						' nothing is deleted afterwards.
						sFile = gsSystemPath & "\Contents\" & udtStyle.StyleName & ".pat"
						frmPrint.CADAll.SaveLAS(sFile)
					Else
						sFile = String.Empty
					End If
					' PrintScale is reset to 0 in udtPrint itself before it is passed on, so any
					' scale set earlier is lost.
					udtPrint.PrintScale = 0
					frmPrint.CADAll.SetPrintHelpFile(gsPrintHelpHTML)
					' Reprint data goes to the Reprints\SE folder, which is also where
					' RePrintStyle points the control.
					frmPrint.CADAll.SetRestorePrintFolder(gsSystemPath & "\Contents\Reprints\SE\")
					frmPrint.CADAll.SetPrintScale(udtPrint.PrintScale)
					frmPrint.CADAll.SetPrintAllToBlack(udtPrint.AllToBlack)
					frmPrint.CADAll.SetPrintLineWidth(udtPrint.LineWidth)
					frmPrint.CADAll.SetPrintSetup(True) 'Bypass the Printer Setup Screen

					frmPrint.CADAll.EnablePrintScale(True)
					frmPrint.CADAll.EnableTileSelect(True)
					frmPrint.CADAll.EnablePieceSelect(True)

					'Print all pieces or tiles
					If udtPrint.PrintMarks Then
						frmPrint.CADAll.SetPrintReferenceMarkStyle(udtPrint.PrintMarkStyle)
					Else
						' Passing -1 turns reference marks off. Otherwise the stored mark style is
						' used.
						frmPrint.CADAll.SetPrintReferenceMarkStyle(-1)
					End If

					frmPrint.CADAll.PrintFile(sFile)
				End If
			End If

			' The temporary style file is deleted after printing, whether or not printing ran. The
			' check on sFile keeps Kill from being called with an empty name.
			If sFile <> String.Empty Then Kill(sFile)

		Catch excep As Exception
			Dim sProcName As String = Reflection.MethodBase.GetCurrentMethod().Name
			GeneralError(sProcName, excep)
		End Try
	End Sub

	''' <summary>
	''' Prints an existing file from the reprint folder. It applies the same print settings as
	''' PrintStyle but with reprint mode on. It does not save the drawing, generate help or show the
	''' reminder, and it does not delete sPrintFileName.
	''' </summary>
	Friend Sub RePrintStyle(ByVal sPrintFileName As String)
		Try
			' The scale is reset to 0 even outside retail mode, where nothing is printed.
			udtPrint.PrintScale = 0
			If gbRetailMode Then

				With frmPrint.CADAll
					frmPrint.CADAll.SetRestorePrintFolder(gsSystemPath & "\Contents\Reprints\SE\")
					frmPrint.CADAll.SetPrintScale(udtPrint.PrintScale)
					frmPrint.CADAll.SetPrintAllToBlack(udtPrint.AllToBlack)
					frmPrint.CADAll.SetPrintLineWidth(udtPrint.LineWidth)
					frmPrint.CADAll.SetPrintSetup(True) 'Bypass the Printer Setup Screen

					frmPrint.CADAll.EnablePrintScale(True)
					frmPrint.CADAll.EnableTileSelect(True)
					frmPrint.CADAll.EnablePieceSelect(True)

					'Print all pieces or tiles
					If udtPrint.PrintMarks Then
						frmPrint.CADAll.SetPrintReferenceMarkStyle(udtPrint.PrintMarkStyle)
					Else
						frmPrint.CADAll.SetPrintReferenceMarkStyle(-1)
					End If

					' Reprint mode is switched on just before the file is printed, after every
					' other setting has been applied.
					frmPrint.CADAll.SetReprint(True)
					frmPrint.CADAll.PrintFile(sPrintFileName)
				End With
			End If

			' Temporary files are cleared whether or not printing ran.
			KillTempFiles()

		Catch excep As Exception
			Dim sProcName As String = Reflection.MethodBase.GetCurrentMethod().Name
			GeneralError(sProcName, excep)
		End Try
	End Sub

End Module
