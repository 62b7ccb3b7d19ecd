' Builds report documents with the DevExpress rich-text server: piece constraints, patterns placed
' in the active drawing, and marker setup. Each report entry creates its own server and points the
' shared doc at that server's Document. It then adds styles, a header and sections through the
' insert helpers, and saves as OpenXml only when a file name is given. The module-level sLabel and
' sData carry each label and value pair from its assignment into the insert call that follows it.
' CreatePieceConstraintsTable makes no server of its own and appends to whatever doc currently
' refers to, so a document must already be set up.
Option Strict Off
Option Explicit On

Module modLayoutInfo
	
	''' <summary>
	''' Scratch pair shared by every routine here; both are String, and each is overwritten before
	''' every insert call, so no value carries over meaningfully between sections.
	''' </summary>
	Dim sLabel, sData As String
	
	''' <summary>
	''' Builds the document inside the Using block, so the server is disposed after the optional
	''' save whether or not a file was written.
	''' </summary>
	Friend Sub PrintPieceConstraints(sFileName As String) 'Prints report containing piece constraint
		
		Try
			
			Using server As New DevExpress.XtraRichEdit.RichEditDocumentServer()
			' The helper routines write through the shared doc, so it must be pointed at this
			' server's document before any insert call.
			doc = server.Document
			doc.Unit = DevExpress.Office.DocumentUnit.Inch
			
			' Styles are registered before any text is inserted.
			modWordStyles.AddParagraphStyles()
			modWordStyles.AddCharacterStyles()
			
			InsertInfoHeader("H1Title", 1, 10, "Piece Constraints", "") 'inserts a report header - Utility Function
			
			InsertInfoSectionDivider(1, 0)
			
			AppendLineFeedText(1)
			PieceConstraints() 'prints piece constraints
			
			' VB string comparison treats Nothing and "" as equal, so either one skips saving and
			' the built document is discarded with the server.
			If sFileName = vbNullString Then
				'do nothing
			Else
				server.SaveDocument(sFileName, DevExpress.XtraRichEdit.DocumentFormat.OpenXml)
			End If
			End Using

		Catch ex As Exception
			
            Dim sProc As String = Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(sProc, ex)
			
		End Try
		
	End Sub
	
	''' <summary>
	''' Writes the sections in a fixed order: copy, flip, rotate, scale, tilt, move. Dividers
	''' separate them, and the detail lines of each section appear only when its Allow flag is True.
	''' </summary>
	Private Sub PieceConstraints() 'this is a helper function that prints the piece constraints

		sLabel = "Allow Copy: "
		sData = GetYesNo(udtConstraint.AllowCopy)
		InsertTextWithLabel(sLabel, sData, 3)
		InsertInfoSectionDivider(1, 0)
		
		AppendLineFeedText(1)
		sLabel = "Allow Flip: "
		sData = GetYesNo(udtConstraint.AllowFlip)
		InsertTextWithLabel(sLabel, sData, 3)
		AppendLineFeedText(1)
		
		If (udtConstraint.AllowFlip) Then
			
			sLabel = vbTab & "Horizontal:"
			
			sData = GetYesNo(udtConstraint.AllowHFlip)
			InsertTextWithLabel(sLabel, sData, 2)
			AppendLineFeedText(1)
			
			sLabel = vbTab & "Vertical:"
			sData = GetYesNo(udtConstraint.AllowVFlip)
			InsertTextWithLabel(sLabel, sData, 2)
			
		End If
		
		InsertInfoSectionDivider(1, 0)
		
		AppendLineFeedText(1)
		sLabel = "Allow Rotate: "
		sData = GetYesNo(udtConstraint.AllowRotate)
		InsertTextWithLabel(sLabel, sData, 2)
		AppendLineFeedText(1)
		
		
		If udtConstraint.AllowRotate Then
			
			sLabel = vbTab & "Angle: "
			
			' RotateAngle 1 gives "90 deg" and 2 gives "180 deg"; any other value, 0 included,
			' falls to Case Else and prints "45 deg".
			Select Case udtConstraint.RotateAngle
				Case 1
					sData = "90 deg"
				Case 2
					sData = "180 deg"
				Case Else
					sData = "45 deg"
			End Select
			InsertTextWithLabel(sLabel, sData, 2)
			
		End If
		
		
		InsertInfoSectionDivider(1, 0)
		
		AppendLineFeedText(1)
		sLabel = "Allow Scale: "
		sData = GetYesNo(udtConstraint.AllowScale)
		InsertTextWithLabel(sLabel, sData, 2)
		AppendLineFeedText(1)
		
		If udtConstraint.AllowScale Then
			
			sLabel = vbTab & "Horizontal:"
			' The number is concatenated as text, e.g. HorzScale 100 becomes "100 %".
			sData = udtConstraint.HorzScale & " %"
			InsertTextWithLabel(sLabel, sData, 2)
			AppendLineFeedText(1)
			sLabel = vbTab & "Vertical:"
			sData = udtConstraint.VertScale & " %"
			InsertTextWithLabel(sLabel, sData, 2)
			
		End If
		
		InsertInfoSectionDivider(1, 0)
		
		AppendLineFeedText(1)
		sLabel = "Allow Tilt:"
		sData = GetYesNo(udtConstraint.AllowTilt)
		InsertTextWithLabel(sLabel, sData, 3)
		AppendLineFeedText(1)
		
		If udtConstraint.AllowTilt Then
			
			sLabel = vbTab & "Max Tilt:"
			sData = udtConstraint.MaxTilt & " deg"
			InsertTextWithLabel(sLabel, sData, 2)
			
		End If
		
		InsertInfoSectionDivider(1, 0)
		
		AppendLineFeedText(1)
		sLabel = "Allow Move:"
		sData = GetYesNo(udtConstraint.AllowMove)
		InsertTextWithLabel(sLabel, sData, 3)
		AppendLineFeedText(1)
		
		Dim sHolder1 As String
		sHolder1 = ""
		
		' iUnits 0 gives "in" and 1 gives "cm"; any other value leaves the suffix empty, so
		' MoveIncrement 0.25 prints as "0.25 " with a bare trailing space.
		Select Case udtGlobal.iUnits
			
			Case 0
				sHolder1 = "in"
			Case 1
				sHolder1 = "cm"
				
		End Select
		
		If udtConstraint.AllowMove Then
			
			sLabel = vbTab & "Move Inc:"
			sData = udtConstraint.MoveIncrement & " " & sHolder1
			InsertTextWithLabel(sLabel, sData, 2)
			
		End If
		
		
	End Sub
	
	''' <summary>
	''' Appends a two-column table at the end of doc, one row per constraint line. iCol always holds
	''' the index of the row being filled: InsertAfter(iCol) adds a row below it, then iCol moves
	''' onto the new row.
	''' </summary>
	Friend Sub CreatePieceConstraintsTable()

		Dim iMaxRows As Integer
		Dim iRow As Integer = 1
		Dim j, iCol As Integer
		
		Dim currentColumnIndex As Integer
		
		Try
			
			' The new table is created at the document end, so its index in doc.Tables equals the
			' count taken before creation.
			currentColumnIndex = doc.Tables.Count
				
			Dim t As DevExpress.XtraRichEdit.API.Native.Table = doc.Tables.Create(doc.Range.End, 1, 1)
			Dim cell As DevExpress.XtraRichEdit.API.Native.TableCell = Nothing
			' The table starts as 1x1; appending a cell to row 0 gives the label and value
			' columns, and rows inserted later copy this layout.
			t.Rows(0).Cells.Append()
			
			' Re-fetches the table by the index captured above, so the same table is used for all
			' further row operations.
			t = doc.Tables(currentColumnIndex)
			
			SetColumnWidth(t, 3)
			
			
			sLabel = "Allow Copy"
			sData = GetYesNo(udtConstraint.AllowCopy)
			
			AddTableCells(t, iCol, "StepLabel", "TableBodyStyle", sLabel, sData)
			
			Dim row1 As DevExpress.XtraRichEdit.API.Native.TableRow = t.Rows.InsertAfter(iCol)
			iCol = iCol + 1
			
			sLabel = "Allow Flip: "
			sData = GetYesNo(udtConstraint.AllowFlip)
			AddTableCells(t, iCol, "StepLabel", "TableBodyStyle", sLabel, sData)
			
			If udtConstraint.AllowFlip Then
				
				row1 = t.Rows.InsertAfter(iCol)
				iCol = iCol + 1
				
				sLabel = vbTab & "Horizontal:"
				sData = GetYesNo(udtConstraint.AllowHFlip)
				AddTableCells(t, iCol, "IndentedLabel", "TableBodyStyle", sLabel, sData)
				
				row1 = t.Rows.InsertAfter(iCol)
				iCol = iCol + 1
				
				sLabel = vbTab & "Vertical:"
				sData = GetYesNo(udtConstraint.AllowVFlip)
				AddTableCells(t, iCol, "IndentedLabel", "TableBodyStyle", sLabel, sData)
				
			End If
			
			row1 = t.Rows.InsertAfter(iCol)
			iCol = iCol + 1
			
			sLabel = "Allow Rotate: "
			sData = GetYesNo(udtConstraint.AllowRotate)
			AddTableCells(t, iCol, "StepLabel", "TableBodyStyle", sLabel, sData)
			
			If udtConstraint.AllowRotate Then
				
				row1 = t.Rows.InsertAfter(iCol)
				iCol = iCol + 1
				
				sLabel = vbTab & "Angle: "
				
				' Values 0, 1 and 2 map to 45, 90 and 180 degrees.
				Select Case udtConstraint.RotateAngle
					Case 0
						sData = "45 deg"
					Case 1
						sData = "90 deg"
					Case 2
						sData = "180 deg"
				End Select
				AddTableCells(t, iCol, "StepLabel", "TableBodyStyle", sLabel, sData)
				
			End If
			
			
			row1 = t.Rows.InsertAfter(iCol)
			iCol = iCol + 1
			
			sLabel = "Allow Scale: "
			sData = GetYesNo(udtConstraint.AllowScale)
			AddTableCells(t, iCol, "StepLabel", "TableBodyStyle", sLabel, sData)
			
			
			If udtConstraint.AllowScale Then
				
				row1 = t.Rows.InsertAfter(iCol)
				iCol = iCol + 1
				
				sLabel = vbTab & "Horizontal:"
				sData = udtConstraint.HorzScale & " %"
				AddTableCells(t, iCol, "StepLabel", "TableBodyStyle", sLabel, sData)
				
				row1 = t.Rows.InsertAfter(iCol)
				iCol = iCol + 1
				
				sLabel = vbTab & "Vertical:"
				sData = udtConstraint.VertScale & " %"
				AddTableCells(t, iCol, "StepLabel", "TableBodyStyle", sLabel, sData)
				
			End If
			
			row1 = t.Rows.InsertAfter(iCol)
			iCol = iCol + 1
			
			sLabel = "Allow Tilt: "
			sData = GetYesNo(udtConstraint.AllowTilt)
			AddTableCells(t, iCol, "StepLabel", "TableBodyStyle", sLabel, sData)
			
			If udtConstraint.AllowTilt Then
				
				row1 = t.Rows.InsertAfter(iCol)
				iCol = iCol + 1
				
				sLabel = vbTab & "Max Tilt:"
				sData = udtConstraint.MaxTilt & " deg"
				AddTableCells(t, iCol, "StepLabel", "TableBodyStyle", sLabel, sData)
				
			End If
			
			row1 = t.Rows.InsertAfter(iCol)
			iCol = iCol + 1
			
			sLabel = "Allow Move: "
			sData = GetYesNo(udtConstraint.AllowMove)
			AddTableCells(t, iCol, "StepLabel", "TableBodyStyle", sLabel, sData)
			
			Dim sHolder1 As String
			sHolder1 = ""
			
			Select Case udtGlobal.iUnits
				
				Case 0
					sHolder1 = "in"
				Case 1
					sHolder1 = "cm"
					
			End Select

			
			If udtConstraint.AllowMove Then
				
				row1 = t.Rows.InsertAfter(iCol)
				iCol = iCol + 1
				
				sLabel = vbTab & "Move Inc:"
				sData = udtConstraint.MoveIncrement & " " & sHolder1
				
				AddTableCells(t, iCol, "StepLabel", "TableBodyStyle", sLabel, sData)
				
			End If
				' BeginUpdate and EndUpdate batch the per-cell formatting changes into one update.
				t.BeginUpdate()
				
					' iCol is now the last row index. With every Allow flag False the rows are
					' copy, flip, rotate, scale, tilt, move at indices 0 to 5, so iCol is 5 and
					' the inclusive loop covers all six rows.
					iMaxRows = iCol
					
					For i As Integer = 0 To iMaxRows
						
						' iRow is fixed at 1, so j visits both columns, 0 and 1.
						For j = 0 To iRow
							
							cell = t.Rows(i).Cells(j)
							
							SetTableCells(cell, 0.3, Color.White)
							ChangeCellLineStyle(cell, DevExpress.XtraRichEdit.API.Native.BorderLineStyle.None)
							
						Next j
					Next i
				t.EndUpdate()

		Catch ex As Exception
			
            Dim sProc As String = Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(sProc, ex)
			
		End Try
		
	End Sub

    ''' <summary>
    ''' Selects everything in the active CAD drawing and walks the selection by index. Each item
    ''' whose kind code is 14 is counted and listed by symbol name, then the expected and counted
    ''' totals are printed.
    ''' </summary>
    Friend Sub GenerateObjectInfo(sFileName As String) 'this calculates the number of patterns placed

        Dim dMaxDef, dMaxSel, iPatternRefCount As Long
		Dim iPatternCount As Integer = 0
		Dim lKind As Long
		Dim bReturn As Boolean
		Dim sSymDefName As String
		
		Try
			
			Using server As New DevExpress.XtraRichEdit.RichEditDocumentServer()
			doc = server.Document
			doc.Unit = DevExpress.Office.DocumentUnit.Inch
			
			modWordStyles.AddParagraphStyles()
			modWordStyles.AddCharacterStyles()
			
			InsertInfoHeader("H1Title", 1, 10, "Patterns Placed", "") 'INFO report
			
			InsertInfoSectionDivider(1, 0)
			AppendLineFeedText(1)
			
			dMaxDef = frmYardage.CADPatterns.GetSymbolDefinitionCount()
			
			bReturn = gActiveCAD.SelectAll()
			
			' If SelectAll fails, dMaxSel stays 0, the loop below runs zero times and the report
			' shows 0 placed.
			If bReturn Then
				
				dMaxSel = gActiveCAD.GetSelectionCount()
				
			End If
			
			For i = 0 To dMaxSel - 1
				
				lKind = gActiveCAD.GetKind(i)
				
				If lKind = 14 Then
					
					iPatternCount = iPatternCount + 1
					
					sSymDefName = gActiveCAD.GetSymbolName(i)
					iPatternRefCount = gActiveCAD.GetSymbolPlacementCount(sSymDefName)
					
					
					' Numbering starts at #1 because the count is incremented before it is used.
					sLabel = "#" & iPatternCount
					sData = sSymDefName
					InsertTextWithLabel(sLabel, sData, 1)
					
				End If
				
			Next
			
			' GetKind and GetSymbolName take an index into the selection, so the selection is
			' cleared only after the loop. The filter is reset and the view redrawn so the drawing
			' is not left selected.
			bReturn = gActiveCAD.DeSelectAll
			bReturn = gActiveCAD.SetSelectionFilter(-1, -1, -1, -1, -1)
			gActiveCAD.SetSelectionFilterActive(False)
			gActiveCAD.RedrawTool()
			
			InsertInfoSectionDivider(1, 0)
			
			sLabel = "Total Patterns to Place"
			sData = udtLayout.TotalPieceCount.ToString
			InsertTextWithLabel(sLabel, sData, 1)
			
			
			sLabel = "Total Patterns Placed"
			sData = iPatternCount.ToString
			InsertTextWithLabel(sLabel, sData, 1)
			
			If sFileName = vbNullString Then
				'do nothing
			Else
				
				server.SaveDocument(sFileName, DevExpress.XtraRichEdit.DocumentFormat.OpenXml)
				
			End If
			End Using


		Catch ex As Exception
			
            Dim sProc As String = Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(sProc, ex)
			
		End Try
		
	End Sub
	
	''' <summary>
	''' Writes marker details, layout dimensions, styles and then per-style size ranges or clients,
	''' choosing which by each style's ModuleList value.
	''' </summary>
	Friend Sub GenerateMarkerCriteria(sFileName As String) 'INFO report that prints marker setup info

		Dim i As Integer
		Dim dHolder As Double
		
		Try
			
			' Folded and Center Selvage spreads report double the stored width, e.g. FWidth 30
			' gives 60; any other spread type prints FWidth unchanged.
			Select Case udtLayout.SpreadType
				
				Case "Folded", "Center Selvage" 'double width
					
					dHolder = udtLayout.FWidth * 2
					
				Case Else
					
					dHolder = udtLayout.FWidth
					
			End Select
			
			Using server As New DevExpress.XtraRichEdit.RichEditDocumentServer()
			doc = server.Document
			doc.Unit = DevExpress.Office.DocumentUnit.Inch
			
			modWordStyles.AddParagraphStyles()
			modWordStyles.AddCharacterStyles()
			
			InsertInfoHeader("H1Title", 1, 10, "Marker Setup", "")
			
			InsertInfoSectionDivider(1, 0)
			AppendLineFeedText(1)
			
			sLabel = "Marker Name:"
			sData = udtLayout.Name
			InsertTextWithLabel(sLabel, sData, 1)
			
			sLabel = "Material Name:"
			sData = udtLayout.MaterialName
			InsertTextWithLabel(sLabel, sData, 1)
			
			sLabel = "Material Group:"
			sData = udtLayout.MaterialGroup
			InsertTextWithLabel(sLabel, sData, 1)
			
			InsertInfoSectionDivider(1, 0)
			AppendLineFeedText(1)
			
			sLabel = "Layout Width:"
			' Rounded to udtGlobal.RoundUnits decimal places, e.g. 60.127 with RoundUnits 2 gives
			' "60.13".
			sData = Math.Round(dHolder, udtGlobal.RoundUnits).ToString()
			InsertTextWithLabel(sLabel, sData, 1)
			
			sLabel = "Layout Length:"
			sData = Math.Round(udtLayout.FLength, udtGlobal.RoundUnits).ToString()
			InsertTextWithLabel(sLabel, sData, 1)
			
			sLabel = "Top Selvage:"
			sData = Math.Round(udtLayout.TopSelvage, udtGlobal.RoundUnits).ToString()
			InsertTextWithLabel(sLabel, sData, 1)
			
			sLabel = "Bottom Selvage:"
			sData = Math.Round(udtLayout.BottomSelvage, udtGlobal.RoundUnits).ToString()
			InsertTextWithLabel(sLabel, sData, 1)
			
			sLabel = "Spread Type:"
			sData = udtLayout.SpreadType
			InsertTextWithLabel(sLabel, sData, 1)
			
			sLabel = "Total Patterns to Place:"
			sData = udtLayout.TotalPieceCount.ToString
			InsertTextWithLabel(sLabel, sData, 1)
			
			'generate style info
			
			InsertInfoSectionDivider(1, 0)
			AppendLineFeedText(1)
			
			For i = 0 To udtLayout.StyleCount - 1
				
				' Styles are shown 1-based, so index 0 prints as "Style 1:".
				sLabel = "Style " & (i + 1) & ":"
				
				sData = udtLayout.StylesList(i)
				InsertTextWithLabel(sLabel, sData, 1)
				
			Next i
			
			' Only styles whose ModuleList entry is 4 add a size-range line; the loop for entry 5
			' below adds client lines instead.
			For i = 0 To udtLayout.StyleCount - 1
				
				'generate size range info
				If udtLayout.ModuleList(i) = 4 Then
					
					sLabel = "Size Ranges:"
					sData = udtLayout.SizesList(i)
					
					InsertTextWithLabel(sLabel, sData, 1)
					
				End If
				
			Next i
			
			For i = 0 To udtLayout.StyleCount - 1
				
				If udtLayout.ModuleList(i) = 5 Then
					
					'generate client info
					
					For j As Integer = 0 To giClientCount(i, i) - 1
						
						sLabel = "Clients:"
						' Client names come from row i of gsClientList, one line per entry up to
						' the count read from giClientCount.
						sData = gsClientList(i, j)
						InsertTextWithLabel(sLabel, sData, 1)
						
					Next j
					
				End If
				
			Next i
			
			If sFileName = vbNullString Then
				'do nothing
			Else
				
				server.SaveDocument(sFileName, DevExpress.XtraRichEdit.DocumentFormat.OpenXml)
				
			End If
			End Using

		Catch ex As Exception
			
            Dim sProc As String = Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(sProc, ex)
			
		End Try
		
	End Sub
	
End Module
