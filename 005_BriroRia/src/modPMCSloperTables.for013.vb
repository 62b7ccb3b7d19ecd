' modPMCSloperTables routines of modPMCSloperTables.vb that 013 also compile (linked).
Imports DevExpress.XtraRichEdit.API.Native
Imports System.Reflection.MethodBase
Imports BriroRia.modStructures
Imports BriroRia.modWordGlobals
Imports BriroRia.modUtilties
Imports BriroRia.modErrorCodes
Imports BriroRia.modWordTables

Partial Module modPMCSloperTables

    ''' <summary>
    ''' Adds a two-column label/value table at the end of the document. The first two rows always
    ''' list the garment type and the style name. Later rows depend on the exact text in
    ''' udtStyleText.UStyle. A style that matches no case gets only those first two rows.
    ''' </summary>
    Friend Sub PMCSloperStyleTable()
        Dim nRow As Integer
        Dim nTotalRows As Integer
        Dim nTotalColumns As Integer = 1
        Dim nColumn As Integer
        Dim oCell As TableCell = Nothing

        Try
            '--- Add table after end of document.
            Dim nCount As Integer = doc.Tables.Count
            ' Creates a one-row, one-column table at the end of the document body. AddTableCells
            ' then fills the row 0 that this creates.
            Dim oTable As Table = doc.Tables.Create(doc.Range.End, 1, 1)
            ' Appends a second cell to the first row so the table has two columns, column 0 for
            ' the label and column 1 for the value. The formatting loop below depends on this,
            ' because it reaches column 1 of every row.
            oTable.Rows(0).Cells.Append()
            ' Fetches the new table again by index. Because it was created at the end of the
            ' document, it comes after the nCount tables that existed before. For example, with
            ' two earlier tables nCount is 2, and the new table is doc.Tables(2).
            oTable = doc.Tables(nCount)
            ' Applies the same 4.0 width setting used by the settings table, so both tables line
            ' up when printed one after the other.
            SetColumnWidth(oTable, 4.0!)

            ' sLabel and sData are not declared here. They are shared variables that each row
            ' reuses: each pair is overwritten just before AddTableCells writes it into row nRow.
            sLabel = "Garment Type:"
            sData = "Fit Garment"
            nRow = 0
            ' Row 0 already exists from Tables.Create, so the first pair is written without
            ' inserting a row.
            AddTableCells(oTable, nRow, "StepLabel", "TableBodyStyle", sLabel, sData)

            ' Each new row follows the same pattern: insert a row after nRow, then increment nRow
            ' so it points at that new row. As a result nRow always holds the index of the last
            ' row, and the formatting loop depends on that.
            Dim oRow As TableRow = oTable.Rows.InsertAfter(nRow)
            nRow += 1
            sLabel = "Style:"
            sData = udtStyleText.UStyle
            AddTableCells(oTable, nRow, "StepLabel", "TableBodyStyle", sLabel, sData)

            ' The match is on exact, case-sensitive text. A style outside these four names leaves
            ' the table at two rows.
            Select Case udtStyleText.UStyle
                ' Tops and leotards add only the closure row, giving three rows (indexes 0 to 2).
                Case "Fitting Top", "Fitting Leotard"
                    oRow = oTable.Rows.InsertAfter(nRow)
                    nRow += 1
                    sLabel = "Closure:"
                    sData = "Back Zipper"
                    AddTableCells(oTable, nRow, "StepLabel", "TableBodyStyle", sLabel, sData)
                ' Skirts add a closure row plus the front and back waist dart counts. The counts
                ' are written as plain integers with no unit scaling, giving five rows (indexes 0
                ' to 4).
                Case "Fitting Skirt"
                    oRow = oTable.Rows.InsertAfter(nRow)
                    nRow += 1
                    sLabel = "Closure:"
                    sData = "Back Zipper"
                    AddTableCells(oTable, nRow, "StepLabel", "TableBodyStyle", sLabel, sData)
                    oRow = oTable.Rows.InsertAfter(nRow)
                    nRow += 1
                    sLabel = "Front Waist Darts:"
                    sData = udtStyle.NumFWaistDarts.ToString
                    AddTableCells(oTable, nRow, "StepLabel", "TableBodyStyle", sLabel, sData)
                    oRow = oTable.Rows.InsertAfter(nRow)
                    nRow += 1
                    sLabel = "Back Waist Darts:"
                    sData = udtStyle.NumBWaistDarts.ToString
                    AddTableCells(oTable, nRow, "StepLabel", "TableBodyStyle", sLabel, sData)
                ' Pants add the same three rows as skirts, plus a back crotch row when
                ' udtStyle.WildCut is set.
                Case "Fitting Pants"
                    oRow = oTable.Rows.InsertAfter(nRow)
                    nRow += 1
                    sLabel = "Closure:"
                    sData = "Back Zipper"
                    AddTableCells(oTable, nRow, "StepLabel", "TableBodyStyle", sLabel, sData)
                    oRow = oTable.Rows.InsertAfter(nRow)
                    nRow += 1
                    sLabel = "Front Waist Darts:"
                    sData = udtStyle.NumFWaistDarts.ToString
                    AddTableCells(oTable, nRow, "StepLabel", "TableBodyStyle", sLabel, sData)
                    oRow = oTable.Rows.InsertAfter(nRow)
                    nRow += 1
                    sLabel = "Back Waist Darts:"
                    sData = udtStyle.NumBWaistDarts.ToString
                    AddTableCells(oTable, nRow, "StepLabel", "TableBodyStyle", sLabel, sData)
                    ' This row is added only when WildCut is True. Otherwise the pants table ends
                    ' at five rows, the same as the skirt table.
                    If udtStyle.WildCut = True Then
                        oRow = oTable.Rows.InsertAfter(nRow)
                        nRow += 1
                        sLabel = "Back Crotch:"
                        sData = "Wild Cut"
                        AddTableCells(oTable, nRow, "StepLabel", "TableBodyStyle", sLabel, sData)
                    End If
            End Select

            '--- Set formatting for the table
            oTable.BeginUpdate()
            ' nTotalRows is the index of the last row, not a count. The loop below is inclusive.
            ' For Fitting Skirt, nRow ends at 4, so rows 0 to 4 and columns 0 to 1 are formatted:
            ' ten cells in all.
            nTotalRows = nRow
            For nRow = 0 To nTotalRows
                For nColumn = 0 To nTotalColumns
                    'Add cell properties
                    oCell = oTable.Rows(nRow).Cells(nColumn)
                    ' The same 0.3 setting and white colour are applied to every label and value
                    ' cell, so all cells are formatted the same whatever their paragraph style.
                    SetTableCells(oCell, 0.3!, Drawing.Color.White)
                    ' Line style 0 is applied to every cell, so every cell gets the same borders.
                    ChangeCellLineStyle(oCell, 0)
                Next
            Next
            ' Closes the BeginUpdate above, so the cell changes are applied as one batch. If an
            ' exception occurs inside the loop, EndUpdate is skipped.
            oTable.EndUpdate()

        Catch ex As Exception
            ' The exception is reported under this method's name and then swallowed. The caller
            ' carries on, and any rows already added stay in the document.
            Dim st As String = GetCurrentMethod.Name
            ' Nothing is rethrown, so code that builds tables after this one still runs after a
            ' failure here.
            GeneralError(st, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Adds a second two-column table at the end of the document, listing the numeric settings for
    ''' the current style. Each value is multiplied by udtGlobal.dUnits, passed through RoundNum and
    ''' shown as text. Divider rows and a stretch row are added depending on flags.
    ''' </summary>
    Friend Sub PMCSloperSettingsTable()
        ' nRow is not initialized, so it starts at 0 as the VB default. Each case therefore writes
        ' its first pair into the existing row 0 and only inserts rows after that.
        Dim nRow As Integer
        Dim nTotalRows As Integer
        Dim nTotalColumns As Integer = 1
        Dim nColumn As Integer
        Dim oCell As TableCell = Nothing

        Try
            '--- Add table after end of document.
            Dim nCount As Integer = doc.Tables.Count
            ' Uses the same create, add a column and fetch by index steps as PMCSloperStyleTable.
            ' The new table ends up at index nCount.
            Dim oTable As Table = doc.Tables.Create(doc.Range.End, 1, 1)
            oTable.Rows(0).Cells.Append()
            oTable = doc.Tables(nCount)
            SetColumnWidth(oTable, 4.0!)
            ' oRow only receives the return value of InsertAfter. Rows are always reached again
            ' through oTable.Rows(index), never through oRow.
            Dim oRow As TableRow

            '---------------------------------------------------
            'Settings
            '---------------------------------------------------
            Select Case udtStyleText.UStyle
                ' The top layout is four neckline rows, an optional divider, then sideseam,
                ' armhole, two shoulder rows and hip depth. Here Sideseam Movement shows
                ' SideArmPoint, whereas skirts and pants show SSMove under the same label.
                Case "Fitting Top"
                    sLabel = "Front Neckline Depth:"
                    ' The stored setting is scaled by udtGlobal.dUnits before rounding, so the
                    ' shown value follows the current unit factor. RoundNum's result is then
                    ' turned into text for the value column.
                    sData = RoundNum(udtSetting.FNeckDepth * udtGlobal.dUnits).ToString
                    AddTableCells(oTable, nRow, "StepLabel", "TableBodyStyle", sLabel, sData)

                    oRow = oTable.Rows.InsertAfter(nRow)
                    nRow += 1
                    sLabel = "Back Neckline Depth:"
                    sData = RoundNum(udtSetting.BNeckDepth * udtGlobal.dUnits).ToString
                    AddTableCells(oTable, nRow, "StepLabel", "TableBodyStyle", sLabel, sData)

                    oRow = oTable.Rows.InsertAfter(nRow)
                    nRow += 1
                    sLabel = "Neckline Point:"
                    sData = RoundNum(udtSetting.NeckPoint * udtGlobal.dUnits).ToString
                    AddTableCells(oTable, nRow, "StepLabel", "TableBodyStyle", sLabel, sData)

                    oRow = oTable.Rows.InsertAfter(nRow)
                    nRow += 1
                    sLabel = "Neckline Width:"
                    sData = RoundNum(udtSetting.NeckWidth * udtGlobal.dUnits).ToString
                    AddTableCells(oTable, nRow, "StepLabel", "TableBodyStyle", sLabel, sData)

                    ' The divider row is added only when udtGuideText.IncludeImageDividers is
                    ' True. It uses TableCellDividerStyle for both cells and holds dash text
                    ' instead of a value.
                    If udtGuideText.IncludeImageDividers = True Then
                        oRow = oTable.Rows.InsertAfter(nRow)
                        nRow += 1
                        sLabel = "-----"
                        sData = "------"
                        AddTableCells(oTable, nRow, "TableCellDividerStyle", "TableCellDividerStyle", sLabel, sData)
                    End If

                    oRow = oTable.Rows.InsertAfter(nRow)
                    nRow += 1
                    sLabel = "Sideseam Movement:"
                    sData = RoundNum(udtSetting.SideArmPoint * udtGlobal.dUnits).ToString
                    AddTableCells(oTable, nRow, "StepLabel", "TableBodyStyle", sLabel, sData)

                    oRow = oTable.Rows.InsertAfter(nRow)
                    nRow += 1
                    sLabel = "Armhole Depth:"
                    sData = RoundNum(udtSetting.ArmDropSetting * udtGlobal.dUnits).ToString
                    AddTableCells(oTable, nRow, "StepLabel", "TableBodyStyle", sLabel, sData)

                    oRow = oTable.Rows.InsertAfter(nRow)
                    nRow += 1
                    sLabel = "Shoulder Height:"
                    sData = RoundNum(udtSetting.ShoulderHeight * udtGlobal.dUnits).ToString
                    AddTableCells(oTable, nRow, "StepLabel", "TableBodyStyle", sLabel, sData)

                    oRow = oTable.Rows.InsertAfter(nRow)
                    nRow += 1
                    sLabel = "Shoulder Length:"
                    sData = RoundNum(udtSetting.ShoulderLength * udtGlobal.dUnits).ToString
                    AddTableCells(oTable, nRow, "StepLabel", "TableBodyStyle", sLabel, sData)

                    oRow = oTable.Rows.InsertAfter(nRow)
                    nRow += 1
                    sLabel = "Hip Depth:"
                    sData = RoundNum(udtSetting.HipDepth * udtGlobal.dUnits).ToString
                    AddTableCells(oTable, nRow, "StepLabel", "TableBodyStyle", sLabel, sData)
                ' The leotard layout has the same neckline rows as the top but no sideseam row. It
                ' can have two dividers, one after the neckline and one before hip depth, and it
                ' ends with crotch width.
                Case "Fitting Leotard"
                    sLabel = "Front Neckline Depth:"
                    sData = RoundNum(udtSetting.FNeckDepth * udtGlobal.dUnits).ToString
                    AddTableCells(oTable, nRow, "StepLabel", "TableBodyStyle", sLabel, sData)

                    oRow = oTable.Rows.InsertAfter(nRow)
                    nRow += 1
                    sLabel = "Back Neckline Depth:"
                    sData = RoundNum(udtSetting.BNeckDepth * udtGlobal.dUnits).ToString
                    AddTableCells(oTable, nRow, "StepLabel", "TableBodyStyle", sLabel, sData)

                    oRow = oTable.Rows.InsertAfter(nRow)
                    nRow += 1
                    sLabel = "Neckline Point:"
                    sData = RoundNum(udtSetting.NeckPoint * udtGlobal.dUnits).ToString
                    AddTableCells(oTable, nRow, "StepLabel", "TableBodyStyle", sLabel, sData)

                    oRow = oTable.Rows.InsertAfter(nRow)
                    nRow += 1
                    sLabel = "Neckline Width:"
                    sData = RoundNum(udtSetting.NeckWidth * udtGlobal.dUnits).ToString
                    AddTableCells(oTable, nRow, "StepLabel", "TableBodyStyle", sLabel, sData)

                    ' The first divider separates the four neckline rows from the armhole and
                    ' shoulder rows.
                    If udtGuideText.IncludeImageDividers = True Then
                        oRow = oTable.Rows.InsertAfter(nRow)
                        nRow += 1
                        sLabel = "-----"
                        sData = "------"
                        AddTableCells(oTable, nRow, "TableCellDividerStyle", "TableCellDividerStyle", sLabel, sData)
                    End If

                    oRow = oTable.Rows.InsertAfter(nRow)
                    nRow += 1
                    sLabel = "Armhole Depth:"
                    sData = RoundNum(udtSetting.ArmDropSetting * udtGlobal.dUnits).ToString
                    AddTableCells(oTable, nRow, "StepLabel", "TableBodyStyle", sLabel, sData)

                    oRow = oTable.Rows.InsertAfter(nRow)
                    nRow += 1
                    sLabel = "Shoulder Height:"
                    sData = RoundNum(udtSetting.ShoulderHeight * udtGlobal.dUnits).ToString
                    AddTableCells(oTable, nRow, "StepLabel", "TableBodyStyle", sLabel, sData)

                    oRow = oTable.Rows.InsertAfter(nRow)
                    nRow += 1
                    sLabel = "Shoulder Length:"
                    sData = RoundNum(udtSetting.ShoulderLength * udtGlobal.dUnits).ToString
                    AddTableCells(oTable, nRow, "StepLabel", "TableBodyStyle", sLabel, sData)

                    ' The second divider uses the same IncludeImageDividers flag, so it appears or
                    ' disappears together with the first one. With dividers off, the leotard rows
                    ' run from 0 to 8.
                    If udtGuideText.IncludeImageDividers = True Then
                        oRow = oTable.Rows.InsertAfter(nRow)
                        nRow += 1
                        sLabel = "-----"
                        sData = "------"
                        AddTableCells(oTable, nRow, "TableCellDividerStyle", "TableCellDividerStyle", sLabel, sData)
                    End If

                    oRow = oTable.Rows.InsertAfter(nRow)
                    nRow += 1
                    sLabel = "Hip Depth:"
                    sData = RoundNum(udtSetting.HipDepth * udtGlobal.dUnits).ToString
                    AddTableCells(oTable, nRow, "StepLabel", "TableBodyStyle", sLabel, sData)

                    ' Crotch width is the last leotard row, and it is scaled and rounded like the
                    ' other values.
                    oRow = oTable.Rows.InsertAfter(nRow)
                    nRow += 1
                    sLabel = "Crotch Width:"
                    sData = RoundNum(udtSetting.CrotchWidth * udtGlobal.dUnits).ToString
                    AddTableCells(oTable, nRow, "StepLabel", "TableBodyStyle", sLabel, sData)
                ' The skirt layout is dart position and length for front and back, an optional
                ' divider, three waist-drop rows around the sideseam move, then waist
                ' circumference and hip depth.
                Case "Fitting Skirt"
                    sLabel = "Front Dart Position:"
                    sData = RoundNum(udtSetting.FDartPosition * udtGlobal.dUnits).ToString
                    AddTableCells(oTable, nRow, "StepLabel", "TableBodyStyle", sLabel, sData)

                    oRow = oTable.Rows.InsertAfter(nRow)
                    nRow += 1
                    sLabel = "Back Dart Position:"
                    sData = RoundNum(udtSetting.BDartPosition * udtGlobal.dUnits).ToString
                    AddTableCells(oTable, nRow, "StepLabel", "TableBodyStyle", sLabel, sData)

                    oRow = oTable.Rows.InsertAfter(nRow)
                    nRow += 1
                    sLabel = "Front Dart Length:"
                    sData = RoundNum(udtSetting.LFDartLength * udtGlobal.dUnits).ToString
                    AddTableCells(oTable, nRow, "StepLabel", "TableBodyStyle", sLabel, sData)

                    oRow = oTable.Rows.InsertAfter(nRow)
                    nRow += 1
                    sLabel = "Back Dart Length:"
                    sData = RoundNum(udtSetting.LBDartLength * udtGlobal.dUnits).ToString
                    AddTableCells(oTable, nRow, "StepLabel", "TableBodyStyle", sLabel, sData)

                    ' For skirts and pants there is a single divider, which separates the four
                    ' dart rows from the sideseam and waist rows.
                    If udtGuideText.IncludeImageDividers = True Then
                        oRow = oTable.Rows.InsertAfter(nRow)
                        nRow += 1
                        sLabel = "-----"
                        sData = "------"
                        AddTableCells(oTable, nRow, "TableCellDividerStyle", "TableCellDividerStyle", sLabel, sData)
                    End If

                    oRow = oTable.Rows.InsertAfter(nRow)
                    nRow += 1
                    sLabel = "Sideseam Movement:"
                    ' Skirts and pants read SSMove here, while the top case reads SideArmPoint
                    ' under the same label.
                    sData = RoundNum(udtSetting.SSMove * udtGlobal.dUnits).ToString
                    AddTableCells(oTable, nRow, "StepLabel", "TableBodyStyle", sLabel, sData)

                    oRow = oTable.Rows.InsertAfter(nRow)
                    nRow += 1
                    sLabel = "Center Front Waist Drop:"
                    sData = RoundNum(udtSetting.CfDrop * udtGlobal.dUnits).ToString
                    AddTableCells(oTable, nRow, "StepLabel", "TableBodyStyle", sLabel, sData)

                    oRow = oTable.Rows.InsertAfter(nRow)
                    nRow += 1
                    sLabel = "Center Back Waist Drop:"
                    sData = RoundNum(udtSetting.CbDrop * udtGlobal.dUnits).ToString
                    AddTableCells(oTable, nRow, "StepLabel", "TableBodyStyle", sLabel, sData)

                    oRow = oTable.Rows.InsertAfter(nRow)
                    nRow += 1
                    sLabel = "Sideseam Waist Drop:"
                    sData = RoundNum(udtSetting.SsDrop * udtGlobal.dUnits).ToString
                    AddTableCells(oTable, nRow, "StepLabel", "TableBodyStyle", sLabel, sData)

                    oRow = oTable.Rows.InsertAfter(nRow)
                    nRow += 1
                    sLabel = "Skirt Waist Circumference:"
                    ' The skirt waist circumference comes from udtSetting.LowWaist. The pants case
                    ' reads the same field under a different label.
                    sData = RoundNum(udtSetting.LowWaist * udtGlobal.dUnits).ToString
                    AddTableCells(oTable, nRow, "StepLabel", "TableBodyStyle", sLabel, sData)

                    oRow = oTable.Rows.InsertAfter(nRow)
                    nRow += 1
                    sLabel = "Hip Depth:"
                    sData = RoundNum(udtSetting.HipDepth * udtGlobal.dUnits).ToString
                    AddTableCells(oTable, nRow, "StepLabel", "TableBodyStyle", sLabel, sData)
                ' The pants layout repeats the skirt's first nine rows in the same order. It then
                ' adds front and back crotch extensions, waist circumference, hip shape and hip
                ' depth.
                Case "Fitting Pants"
                    sLabel = "Front Dart Position:"
                    sData = RoundNum(udtSetting.FDartPosition * udtGlobal.dUnits).ToString
                    AddTableCells(oTable, nRow, "StepLabel", "TableBodyStyle", sLabel, sData)

                    oRow = oTable.Rows.InsertAfter(nRow)
                    nRow += 1
                    sLabel = "Back Dart Position:"
                    sData = RoundNum(udtSetting.BDartPosition * udtGlobal.dUnits).ToString
                    AddTableCells(oTable, nRow, "StepLabel", "TableBodyStyle", sLabel, sData)

                    oRow = oTable.Rows.InsertAfter(nRow)
                    nRow += 1
                    sLabel = "Front Dart Length:"
                    sData = RoundNum(udtSetting.LFDartLength * udtGlobal.dUnits).ToString
                    AddTableCells(oTable, nRow, "StepLabel", "TableBodyStyle", sLabel, sData)

                    oRow = oTable.Rows.InsertAfter(nRow)
                    nRow += 1
                    sLabel = "Back Dart Length:"
                    sData = RoundNum(udtSetting.LBDartLength * udtGlobal.dUnits).ToString
                    AddTableCells(oTable, nRow, "StepLabel", "TableBodyStyle", sLabel, sData)

                    If udtGuideText.IncludeImageDividers = True Then
                        oRow = oTable.Rows.InsertAfter(nRow)
                        nRow += 1
                        sLabel = "-----"
                        sData = "------"
                        AddTableCells(oTable, nRow, "TableCellDividerStyle", "TableCellDividerStyle", sLabel, sData)
                    End If

                    oRow = oTable.Rows.InsertAfter(nRow)
                    nRow += 1
                    sLabel = "Sideseam Movement:"
                    sData = RoundNum(udtSetting.SSMove * udtGlobal.dUnits).ToString
                    AddTableCells(oTable, nRow, "StepLabel", "TableBodyStyle", sLabel, sData)

                    oRow = oTable.Rows.InsertAfter(nRow)
                    nRow += 1
                    sLabel = "Center Front Waist Drop:"
                    sData = RoundNum(udtSetting.CfDrop * udtGlobal.dUnits).ToString
                    AddTableCells(oTable, nRow, "StepLabel", "TableBodyStyle", sLabel, sData)

                    oRow = oTable.Rows.InsertAfter(nRow)
                    nRow += 1
                    sLabel = "Center Back Waist Drop:"
                    sData = RoundNum(udtSetting.CbDrop * udtGlobal.dUnits).ToString
                    AddTableCells(oTable, nRow, "StepLabel", "TableBodyStyle", sLabel, sData)

                    oRow = oTable.Rows.InsertAfter(nRow)
                    nRow += 1
                    sLabel = "Sideseam Waist Drop:"
                    sData = RoundNum(udtSetting.SsDrop * udtGlobal.dUnits).ToString
                    AddTableCells(oTable, nRow, "StepLabel", "TableBodyStyle", sLabel, sData)

                    oRow = oTable.Rows.InsertAfter(nRow)
                    nRow += 1
                    sLabel = "Front Crotch Extension:"
                    sData = RoundNum(udtSetting.FCrotchExt * udtGlobal.dUnits).ToString
                    AddTableCells(oTable, nRow, "StepLabel", "TableBodyStyle", sLabel, sData)

                    oRow = oTable.Rows.InsertAfter(nRow)
                    nRow += 1
                    sLabel = "Back Crotch Extension:"
                    sData = RoundNum(udtSetting.BCrotchExt * udtGlobal.dUnits).ToString
                    AddTableCells(oTable, nRow, "StepLabel", "TableBodyStyle", sLabel, sData)

                    oRow = oTable.Rows.InsertAfter(nRow)
                    nRow += 1
                    sLabel = "Pant Waist Circumference:"
                    ' The same LowWaist field as in the skirt case, shown with a pants label.
                    sData = RoundNum(udtSetting.LowWaist * udtGlobal.dUnits).ToString
                    AddTableCells(oTable, nRow, "StepLabel", "TableBodyStyle", sLabel, sData)

                    oRow = oTable.Rows.InsertAfter(nRow)
                    nRow += 1
                    sLabel = "Hip Shape:"
                    ' Hip shape is scaled by udtGlobal.dUnits and rounded in the same way as the
                    ' length settings.
                    sData = RoundNum(udtSetting.HipShape * udtGlobal.dUnits).ToString
                    AddTableCells(oTable, nRow, "StepLabel", "TableBodyStyle", sLabel, sData)

                    oRow = oTable.Rows.InsertAfter(nRow)
                    nRow += 1
                    sLabel = "Hip Depth:"
                    sData = RoundNum(udtSetting.HipDepth * udtGlobal.dUnits).ToString
                    AddTableCells(oTable, nRow, "StepLabel", "TableBodyStyle", sLabel, sData)
            End Select
            ' This runs after the Select, whatever the style. It appends one more row only when
            ' StretchType is above zero. The value is the StretchFactor text from udtStyleText,
            ' used as it is, not scaled or rounded.
            If udtSetting.StretchType > 0 Then
                oRow = oTable.Rows.InsertAfter(nRow)
                nRow += 1
                sLabel = "Stretch Type:"
                sData = udtStyleText.StretchFactor
                AddTableCells(oTable, nRow, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            '--- Set formatting for the table
            oTable.BeginUpdate()
            ' Example: a Fitting Top with dividers on and StretchType above zero. That gives four
            ' neckline rows (0 to 3), the divider (4), five setting rows (5 to 9) and stretch
            ' (10), so nTotalRows is 10 and 22 cells are formatted.
            nTotalRows = nRow
            For nRow = 0 To nTotalRows
                For nColumn = 0 To nTotalColumns
                    'Add cell properties
                    oCell = oTable.Rows(nRow).Cells(nColumn)
                    ' This uses the same cell settings as the style table, so both tables look the
                    ' same.
                    SetTableCells(oCell, 0.3!, Drawing.Color.White)
                    ChangeCellLineStyle(oCell, 0)
                Next
            Next
            ' Closes the update batch opened before the loop. As in the style table, an exception
            ' in the loop skips this call.
            oTable.EndUpdate()

        Catch ex As Exception
            ' Failures are reported under this method's name and not rethrown. A partly built
            ' settings table can stay at the end of the document.
            Dim st As String = GetCurrentMethod.Name
            GeneralError(st, ex)
        End Try
    End Sub

End Module
