' Builds the two-column label and value summary tables for the historic patterns kit, each
' appended at the end of the rich-edit document held in doc. Every table builder follows the same
' sequence: it creates a one-cell table at the document end, appends a second cell, and writes the
' first pair into row 0. For each further entry it inserts a row after the current one and
' advances the row counter, then restyles every cell inside BeginUpdate and EndUpdate. Which rows
' appear depends on the global udtStyle, udtStyleText, udtAccess, udtSetting, udtSumDetails and
' udtMeas structures, and numeric values are scaled by udtGlobal.dUnits. The module-level sLabel
' and sData carry the current row's text to AddTableCells or AddSettingRow, so both must be
' assigned just before each row is added. Failures are passed to modErrorCodes.GeneralError with
' the method name instead of being raised to the caller.
Imports DevExpress.XtraRichEdit.API.Native

Module modHistoricTables
    ''' <summary>
    ''' Label text for the row being written, shared by every builder in this module. AddSettingRow
    ''' reads it directly instead of taking it as a parameter, so it always holds whatever was
    ''' assigned last.
    ''' </summary>
    Dim sLabel As String = vbNullString
    ''' <summary>
    ''' Value text for the row being written, paired with sLabel. A builder that skipped this
    ''' assignment would write the previous row's value again.
    ''' </summary>
    Dim sData As String = vbNullString

#Region "HISTORIC FASHION PATTERNS KIT"

    'Adds the Patterns table at the end of the document and populates it
    'with the values stored in corresponding structure members. 
    Friend Sub HistoricPMB01SummaryTable()
        ' Any exception inside the Try goes to GeneralError, and the method then returns normally.
        ' Rows added before the failure stay in the document.
        Try
            Dim nCol, nRow, nIndex, nTotalColumns, nTables As Integer
            Dim nNumColumns As Integer = 1
            ' The count is taken before Create. Because the new table is added at the very end of
            ' the document, its zero-based index in doc.Tables equals this old count, and the
            ' re-fetch below relies on that.
            nTables = doc.Tables.Count
            ' The table starts as one row with one cell at the end of the document range; the
            ' second column comes from the Append call that follows.
            Dim stablePMB01 As Table = doc.Tables.Create(doc.Range.End, 1, 1)
            Dim cell As TableCell = Nothing
            ' Appending to row 0 gives the label and value cells. The styling loop reads Cells(0)
            ' and Cells(1) on every row, so each row needs both of them.
            stablePMB01.Rows(0).Cells.Append()
            ' Re-reads the new table through the document's collection at the index recorded
            ' before creation, so the rest of the method works on that entry.
            stablePMB01 = doc.Tables(nTables)
            'Set the width of Column 1 relative to page width
            SetColumnWidth(stablePMB01, 4)

            sLabel = "Collection:" : sData = udtStyle.CollectionDescription
            ' Row 0 already exists, so the first pair is written without inserting. nRow is still
            ' 0 here because Integer locals start at zero.
            AddTableCells(stablePMB01, nRow, "StepLabel", "TableBodyStyle", sLabel, sData)

            ' Each further entry takes two steps: insert a row after the last filled index, then
            ' advance nRow to that new row before writing it. This keeps nRow equal to the index
            ' of the last filled row.
            Dim r1 As TableRow = stablePMB01.Rows.InsertAfter(nRow)
            nRow += 1
            sLabel = "Style:" : sData = udtStyleText.UStyle
            AddTableCells(stablePMB01, nRow, "StepLabel", "TableBodyStyle", sLabel, sData)

            r1 = stablePMB01.Rows.InsertAfter(nRow)
            nRow += 1
            sLabel = "Center Front Seams:" : sData = udtStyleText.UClosure
            AddTableCells(stablePMB01, nRow, "StepLabel", "TableBodyStyle", sLabel, sData)

            r1 = stablePMB01.Rows.InsertAfter(nRow)
            nRow += 1
            sLabel = "Center Back Seams:" : sData = udtStyleText.BClosure
            AddTableCells(stablePMB01, nRow, "StepLabel", "TableBodyStyle", sLabel, sData)

            r1 = stablePMB01.Rows.InsertAfter(nRow)
            nRow += 1
            sLabel = "Hem Sweep:" : sData = udtStyleText.HemlineSweep
            AddTableCells(stablePMB01, nRow, "StepLabel", "TableBodyStyle", sLabel, sData)

            ' The per-cell styling is bracketed by BeginUpdate and EndUpdate so the table changes
            ' are applied as one batch.
            stablePMB01.BeginUpdate()
            ' Despite its name, this holds the last row index. With the five fixed rows here nRow
            ' is 4, so the loop visits rows 0 to 4 inclusive.
            nTotalColumns = nRow
            'Change back ground colors 
            For nIndex = 0 To nTotalColumns
                ' nNumColumns is 1 and VB For bounds are inclusive, so column indexes 0 and 1 are
                ' both styled. Five rows times two cells gives 10 cells for this table.
                For nCol = 0 To nNumColumns
                    cell = stablePMB01.Rows(nIndex).Cells(nCol)
                    ' Every cell receives the same SetTableCells arguments (0.3F and white) and
                    ' ChangeCellLineStyle with 0, so all rows look alike.
                    SetTableCells(cell, 0.3F, Color.White)
                    ChangeCellLineStyle(cell, 0)
                Next nCol
            Next nIndex
            stablePMB01.EndUpdate()

        Catch ex As Exception
            ' GetCurrentMethod supplies this method's own name, so the error report identifies
            ' which table builder failed.
            Dim StrProc As String = Reflection.MethodBase.GetCurrentMethod().Name
            modErrorCodes.GeneralError(StrProc, ex)
        End Try
    End Sub

    'Adds the Patterns table at the end of the document and populates it
    'with the values stored in corresponding structure members. 
    Friend Sub HistoricPMB02SummaryTable()
        Try
            Dim nCol, nRow, nIndex, nTotalColumns, nTables As Integer
            Dim nNumColumns As Integer = 1
            ' The construction is the same as the PMB01 table: the count is taken before Create,
            ' so doc.Tables(nTables) returns the table just added at the end.
            nTables = doc.Tables.Count
            Dim stablePMB02 As Table = doc.Tables.Create(doc.Range.End, 1, 1)
            Dim cell As TableCell = Nothing
            stablePMB02.Rows(0).Cells.Append()
            stablePMB02 = doc.Tables(nTables)
            'Set the width of Column 1 relative to page width
            SetColumnWidth(stablePMB02, 4)

            sLabel = "Collection:" : sData = udtStyle.CollectionDescription
            ' This writes the same five fixed rows in the same order as the PMB01 table:
            ' Collection, Style, both seam rows and Hem Sweep.
            AddTableCells(stablePMB02, nRow, "StepLabel", "TableBodyStyle", sLabel, sData)

            Dim r1 As TableRow = stablePMB02.Rows.InsertAfter(nRow)
            nRow += 1
            sLabel = "Style:" : sData = udtStyleText.UStyle
            AddTableCells(stablePMB02, nRow, "StepLabel", "TableBodyStyle", sLabel, sData)

            r1 = stablePMB02.Rows.InsertAfter(nRow)
            nRow += 1
            sLabel = "Center Front Seams:" : sData = udtStyleText.UClosure
            AddTableCells(stablePMB02, nRow, "StepLabel", "TableBodyStyle", sLabel, sData)

            r1 = stablePMB02.Rows.InsertAfter(nRow)
            nRow += 1
            sLabel = "Center Back Seams:" : sData = udtStyleText.BClosure
            AddTableCells(stablePMB02, nRow, "StepLabel", "TableBodyStyle", sLabel, sData)

            r1 = stablePMB02.Rows.InsertAfter(nRow)
            nRow += 1
            sLabel = "Hem Sweep:" : sData = udtStyleText.HemlineSweep
            AddTableCells(stablePMB02, nRow, "StepLabel", "TableBodyStyle", sLabel, sData)

            stablePMB02.BeginUpdate()
            ' With five fixed rows nRow is 4, so the styling loop covers rows 0 to 4 and 10 cells.
            nTotalColumns = nRow
            'Change back ground colors 
            For nIndex = 0 To nTotalColumns
                For nCol = 0 To nNumColumns
                    cell = stablePMB02.Rows(nIndex).Cells(nCol)
                    SetTableCells(cell, 0.3F, Color.White)
                    ChangeCellLineStyle(cell, 0)
                Next nCol
            Next nIndex
            stablePMB02.EndUpdate()

        Catch ex As Exception
            Dim StrProc As String = Reflection.MethodBase.GetCurrentMethod().Name
            ' The failure is reported under this method's name, and the partly built table is left
            ' in place.
            modErrorCodes.GeneralError(StrProc, ex)
        End Try
    End Sub


    'Adds the Patterns table at the end of the document and populates it
    'with the values stored in corresponding structure members. 
    Friend Sub HistoricPMB03SummaryTable()
        Try
            Dim nCol, nRow, nIndex, nTotalColumns, nTables As Integer
            Dim nNumColumns As Integer = 1
            ' This is taken before Create so that doc.Tables(nTables) resolves to the newly
            ' appended table.
            nTables = doc.Tables.Count
            Dim stablePMB03 As Table = doc.Tables.Create(doc.Range.End, 1, 1)
            Dim cell As TableCell = Nothing
            stablePMB03.Rows(0).Cells.Append()
            stablePMB03 = doc.Tables(nTables)
            'Set the width of Column 1 relative to page width
            SetColumnWidth(stablePMB03, 4)

            sLabel = "Collection:" : sData = udtStyle.CollectionDescription
            ' Collection and Style are the only rows written for every style. The three Select
            ' blocks that follow add rows depending on the style text.
            AddTableCells(stablePMB03, nRow, "StepLabel", "TableBodyStyle", sLabel, sData)

            Dim r1 As TableRow = stablePMB03.Rows.InsertAfter(nRow)
            nRow += 1
            sLabel = "Style:" : sData = udtStyleText.UStyle
            AddTableCells(stablePMB03, nRow, "StepLabel", "TableBodyStyle", sLabel, sData)

            ' Each Case compares the style text to every literal in its list, so a value that is
            ' not listed exactly falls through and adds nothing. Only these styles get the two
            ' seam rows.
            Select Case udtStyleText.UStyle
                Case "Classic Chemise", "Dolman Chemise", "Yoked Chemise", "Raglan Chemise", "Shift", "Chemisette", "Partlet", "Sleeveless Partlet", "Gathered Partlet", "Combination"
                    r1 = stablePMB03.Rows.InsertAfter(nRow)
                    nRow += 1
                    sLabel = "Center Front Seams:" : sData = udtStyleText.UClosure
                    AddTableCells(stablePMB03, nRow, "StepLabel", "TableBodyStyle", sLabel, sData)

                    r1 = stablePMB03.Rows.InsertAfter(nRow)
                    nRow += 1
                    sLabel = "Center Back Seams:" : sData = udtStyleText.BClosure
                    AddTableCells(stablePMB03, nRow, "StepLabel", "TableBodyStyle", sLabel, sData)
            End Select

            ' Hem Sweep is limited to a subset of the styles above. For example, "Shift" ends with
            ' five rows (nRow 4), while "Partlet" stops at four rows (nRow 3).
            Select Case udtStyleText.UStyle
                Case "Classic Chemise", "Dolman Chemise", "Yoked Chemise", "Raglan Chemise", "Shift"
                    r1 = stablePMB03.Rows.InsertAfter(nRow)
                    nRow += 1
                    sLabel = "Hem Sweep:" : sData = udtStyleText.HemlineSweep
                    AddTableCells(stablePMB03, nRow, "StepLabel", "TableBodyStyle", sLabel, sData)
            End Select

            ' "Renaissance Stay" matches neither earlier list, so its rows follow Style directly:
            ' Corset Tabs at index 2 and, when LacingAdj is True, Lacing Adjustment at index 3.
            Select Case udtStyleText.UStyle
                Case "Renaissance Stay"

                    r1 = stablePMB03.Rows.InsertAfter(nRow)
                    nRow += 1
                    sLabel = "Corset Tabs:" : sData = udtStyleText.CorsetTabs
                    AddTableCells(stablePMB03, nRow, "StepLabel", "TableBodyStyle", sLabel, sData)

                    ' The lacing row carries the fixed text Yes. When LacingAdj is False no row is
                    ' added at all, rather than a row reading No.
                    If udtStyle.LacingAdj = True Then
                        r1 = stablePMB03.Rows.InsertAfter(nRow)
                        nRow += 1
                        sLabel = "Lacing Adjustment:" : sData = "Yes"
                        AddTableCells(stablePMB03, nRow, "StepLabel", "TableBodyStyle", sLabel, sData)
                    End If
            End Select

            stablePMB03.BeginUpdate()
            ' nRow reflects whichever branches ran, so the loop stops at the last inserted row. A
            ' style that appears in none of the lists leaves nRow at 1, and four cells are styled.
            nTotalColumns = nRow
            'Change back ground colors
            For nIndex = 0 To nTotalColumns
                For nCol = 0 To nNumColumns
                    cell = stablePMB03.Rows(nIndex).Cells(nCol)
                    SetTableCells(cell, 0.3F, Color.White)
                    ChangeCellLineStyle(cell, 0)
                Next nCol
            Next nIndex
            stablePMB03.EndUpdate()

        Catch ex As Exception
            Dim StrProc As String = Reflection.MethodBase.GetCurrentMethod().Name
            modErrorCodes.GeneralError(StrProc, ex)
        End Try
    End Sub


    'Adds the Patterns table at the end of the document and populates it
    'with the values stored in corresponding structure members. 
    Friend Sub HistoricPMB04SummaryTable()
        Try
            Dim nCol, nRow, nIndex, nTotalColumns, nTables As Integer
            Dim nNumColumns As Integer = 1
            ' This uses the same count-before-Create step as the other builders to locate the new
            ' last table.
            nTables = doc.Tables.Count
            Dim stablePMB04 As Table = doc.Tables.Create(doc.Range.End, 1, 1)
            Dim cell As TableCell = Nothing
            stablePMB04.Rows(0).Cells.Append()
            stablePMB04 = doc.Tables(nTables)
            'Set the width of Column 1 relative to page width
            SetColumnWidth(stablePMB04, 4)

            sLabel = "Collection:" : sData = udtStyle.CollectionDescription
            AddTableCells(stablePMB04, nRow, "StepLabel", "TableBodyStyle", sLabel, sData)

            Dim r1 As TableRow = stablePMB04.Rows.InsertAfter(nRow)
            nRow += 1
            ' GetSeamsByUnits returns the seam allowance as ready-made text. In this table it sits
            ' in row 1, ahead of Style.
            sLabel = "Seam Allowance:" : sData = GetSeamsByUnits()
            AddTableCells(stablePMB04, nRow, "StepLabel", "TableBodyStyle", sLabel, sData)

            r1 = stablePMB04.Rows.InsertAfter(nRow)
            nRow += 1
            sLabel = "Style:" : sData = udtStyleText.UStyle
            AddTableCells(stablePMB04, nRow, "StepLabel", "TableBodyStyle", sLabel, sData)

            ' Each accessory dimension appears only when its flag is True. Rows are appended in
            ' the fixed order Length, Width, Depth, Height, Circumference, so missing dimensions
            ' leave no gaps.
            If udtAccess.bLength = True Then
                r1 = stablePMB04.Rows.InsertAfter(nRow)
                nRow += 1
                ' The stored value is multiplied by udtGlobal.dUnits before RoundNum formats it.
                ' For example, a Length of 10 with a dUnits of 2 passes 20 to RoundNum.
                sLabel = "Length:" : sData = modUtilties.RoundNum(udtAccess.Length * udtGlobal.dUnits).ToString()
                AddTableCells(stablePMB04, nRow, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            If udtAccess.bWidth = True Then
                r1 = stablePMB04.Rows.InsertAfter(nRow)
                nRow += 1
                sLabel = "Width:" : sData = modUtilties.RoundNum(udtAccess.Width * udtGlobal.dUnits).ToString()
                AddTableCells(stablePMB04, nRow, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            If udtAccess.bDepth = True Then
                r1 = stablePMB04.Rows.InsertAfter(nRow)
                nRow += 1
                sLabel = "Depth:" : sData = modUtilties.RoundNum(udtAccess.Depth * udtGlobal.dUnits).ToString()
                AddTableCells(stablePMB04, nRow, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            If udtAccess.bHeight = True Then
                r1 = stablePMB04.Rows.InsertAfter(nRow)
                nRow += 1
                sLabel = "Height:" : sData = modUtilties.RoundNum(udtAccess.Height * udtGlobal.dUnits).ToString()
                AddTableCells(stablePMB04, nRow, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            If udtAccess.bCircum = True Then
                r1 = stablePMB04.Rows.InsertAfter(nRow)
                nRow += 1
                sLabel = "Circumference:" : sData = modUtilties.RoundNum(udtAccess.Circum * udtGlobal.dUnits).ToString()
                AddTableCells(stablePMB04, nRow, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            stablePMB04.BeginUpdate()
            ' The three fixed rows give nRow 2 at minimum. With all five dimension flags set, nRow
            ' reaches 7 and the loop styles 16 cells.
            nTotalColumns = nRow
            'Change back ground colors
            For nIndex = 0 To nTotalColumns
                For nCol = 0 To nNumColumns
                    cell = stablePMB04.Rows(nIndex).Cells(nCol)
                    SetTableCells(cell, 0.3F, Color.White)
                    ChangeCellLineStyle(cell, 0)
                Next nCol
            Next nIndex
            stablePMB04.EndUpdate()

        Catch ex As Exception
            Dim StrProc As String = Reflection.MethodBase.GetCurrentMethod().Name
            ' The failure is reported under this method's name, and the partly built table is left
            ' in place.
            modErrorCodes.GeneralError(StrProc, ex)
        End Try
    End Sub


    'Adds the Settings table at the end of the document and populates it
    'with the values stored in corresponding structure members. 
    Friend Sub HistoricSettingsTable()
        Try
            ' ndartlen holds the chosen skirt length for the Skirt Length row. Being an Integer,
            ' it stores only a whole number.
            Dim nCol, nRow, nIndex, nTotalColumns, nTables, ndartlen As Integer
            Dim nNumColumns As Integer = 1
            nTables = doc.Tables.Count
            Dim stableSET As Table = doc.Tables.Create(doc.Range.End, 1, 1)
            Dim cell As TableCell = Nothing
            stableSET.Rows(0).Cells.Append()
            ' The new table is re-fetched at the index it occupies as the last table, the same as
            ' in the other builders.
            stableSET = doc.Tables(nTables)
            'Set the width of Column 1 relative to page width
            SetColumnWidth(stableSET, 4)

            ' nRow is advanced by AddSettingRow for each selected setting, so the formatting loop
            ' below covers every filled row.
            sLabel = "Seam Allowance:" : sData = modUtilties.GetSeamsByUnits()
            ' Seam Allowance always occupies row 0 and is written directly. Every optional setting
            ' after it goes through AddSettingRow.
            AddTableCells(stableSET, nRow, "StepLabel", "TableBodyStyle", sLabel, sData)

            ' Each udtSumDetails flag decides whether its setting appears at all. sLabel and sData
            ' must be assigned before AddSettingRow, because it reads those module fields rather
            ' than parameters.
            If udtSumDetails.ChestEase = True Then
                ' Most settings are scaled by dUnits and formatted by RoundNum. The length-type
                ' rows further down use CInt instead.
                sLabel = "Chest Ease:" : sData = modUtilties.RoundNum(udtSetting.ChestEase * udtGlobal.dUnits).ToString()
                AddSettingRow(stableSET, nRow)
            End If

            If udtSumDetails.WaistEase = True Then
                sLabel = "Waist Ease:" : sData = modUtilties.RoundNum(udtSetting.WaistEase * udtGlobal.dUnits).ToString()
                AddSettingRow(stableSET, nRow)
            End If

            If udtSumDetails.HipEase = True Then
                sLabel = "Hip Ease:" : sData = modUtilties.RoundNum(udtSetting.HipEase * udtGlobal.dUnits).ToString()
                AddSettingRow(stableSET, nRow)
            End If

            If udtSumDetails.CrotchEase = True Then
                sLabel = "Crotch Ease:" : sData = modUtilties.RoundNum(udtSetting.CrotchEase * udtGlobal.dUnits).ToString()
                AddSettingRow(stableSET, nRow)
            End If

            If udtSumDetails.FNeckDepth = True Then
                sLabel = "Front Neckline Depth:" : sData = modUtilties.RoundNum(udtSetting.FNeckDepth * udtGlobal.dUnits).ToString()
                AddSettingRow(stableSET, nRow)
            End If

            If udtSumDetails.BNeckDepth = True Then
                sLabel = "Back Neckline Depth:" : sData = modUtilties.RoundNum(udtSetting.BNeckDepth * udtGlobal.dUnits).ToString()
                AddSettingRow(stableSET, nRow)
            End If

            If udtSumDetails.NeckWidth = True Then
                sLabel = "Neckline Width:" : sData = modUtilties.RoundNum(udtSetting.NeckWidth * udtGlobal.dUnits).ToString()
                AddSettingRow(stableSET, nRow)
            End If

            If udtSumDetails.CollarWidth = True Then
                sLabel = "Collar Width:" : sData = modUtilties.RoundNum(udtSetting.CollarWidth * udtGlobal.dUnits).ToString()
                AddSettingRow(stableSET, nRow)
            End If

            If udtSumDetails.ShoulderHeight = True Then
                sLabel = "Shoulder Height:" : sData = modUtilties.RoundNum(udtSetting.ShoulderHeight * udtGlobal.dUnits).ToString()
                AddSettingRow(stableSET, nRow)
            End If

            If udtSumDetails.ShoulderLength = True Then
                sLabel = "Shoulder Length:" : sData = modUtilties.RoundNum(udtSetting.ShoulderLength * udtGlobal.dUnits).ToString()
                AddSettingRow(stableSET, nRow)
            End If

            If udtSumDetails.ShoulderPoint = True Then
                sLabel = "Shoulder Point:" : sData = modUtilties.RoundNum(udtSetting.ShoulderPoint * udtGlobal.dUnits).ToString()
                AddSettingRow(stableSET, nRow)
            End If

            If udtSumDetails.Armhole = True Then
                sLabel = "Armhole Depth:" : sData = modUtilties.RoundNum(udtSetting.ArmDropSetting * udtGlobal.dUnits).ToString()
                AddSettingRow(stableSET, nRow)
            End If

            If udtSumDetails.RaiseWaistline = True Then
                sLabel = "Raise Waistline:" : sData = modUtilties.RoundNum(udtSetting.RaiseWaist * udtGlobal.dUnits).ToString()
                AddSettingRow(stableSET, nRow)
            End If

            If udtSumDetails.Button = True Then
                sLabel = "Button Size:" : sData = modUtilties.RoundNum(udtSetting.ButtonWidth * udtGlobal.dUnits).ToString()
                AddSettingRow(stableSET, nRow)
            End If

            ' The zipper row depends on closure codes in udtStyle rather than a udtSumDetails
            ' flag. Or evaluates all three comparisons, and the row is added if any one is True.
            If udtStyle.UClosure = 3 Or udtStyle.UClosure = 5 Or udtStyle.BClosure = 1 Then
                sLabel = "Zipper Type:" : sData = modUtilties.GetZipperType()
                AddSettingRow(stableSET, nRow)
            End If

            If udtSumDetails.BodiceGathers = True Then
                sLabel = "Bodice Gathers:" : sData = modUtilties.RoundNum(udtSetting.BodiceGathers * udtGlobal.dUnits).ToString()
                AddSettingRow(stableSET, nRow)
            End If

            If udtSumDetails.SkirtGathers = True Then
                sLabel = "Skirt Gathers:" : sData = modUtilties.RoundNum(udtSetting.SkirtGathers * udtGlobal.dUnits).ToString()
                AddSettingRow(stableSET, nRow)
            End If

            If udtSumDetails.BodiceLength = True Then
                ' The bodice length adds udtMeas.Cb to FinLength before scaling. When the product
                ' has a fraction, CInt rounds to the nearest whole number, with halves going to
                ' the even neighbour: 12.5 gives 12 and 13.5 gives 14.
                sLabel = "Length:" : sData = CInt((udtSetting.FinLength + udtMeas.Cb) * udtGlobal.dUnits).ToString
                AddSettingRow(stableSET, nRow)
            End If

            If udtSumDetails.CfLength = True Then
                ' Like the other length rows, this uses CInt rounding, so it shows no decimal
                ' places even where a RoundNum row might.
                sLabel = "Center Front Length:" : sData = CInt(udtSetting.CfLength * udtGlobal.dUnits).ToString
                AddSettingRow(stableSET, nRow)
            End If

            If udtSumDetails.SkirtLength = True Then
                ' A HemlineTreatment above 0 makes the skirt length FinLength plus RuffleWidth;
                ' otherwise SkirtFinLength is used as it is. In both cases the value is held as an
                ' Integer before scaling.
                If udtStyle.HemlineTreatment > 0 Then
                    ndartlen = udtSetting.FinLength + udtSetting.RuffleWidth
                Else : ndartlen = udtSetting.SkirtFinLength
                End If

                ' "Combination" and "Drawers" are labelled Pant Length and take PantsFinLength, so
                ' ndartlen does not reach the table for those styles.
                Select Case udtStyleText.UStyle
                    Case "Combination", "Drawers"
                        sLabel = "Pant Length:" : sData = CInt(udtSetting.PantsFinLength * udtGlobal.dUnits).ToString
                    Case Else
                        sLabel = "Skirt Length:" : sData = CInt(ndartlen * udtGlobal.dUnits).ToString
                End Select
                ' A single AddSettingRow call serves both branches, since the Select has already
                ' set the label and value.
                AddSettingRow(stableSET, nRow)
            End If

            If udtSumDetails.TrainLength = True Then
                ' Train length and the hemline flare below are also rounded with CInt after
                ' scaling.
                sLabel = "Train Length:" : sData = CInt(udtSetting.TrainLength * udtGlobal.dUnits).ToString
                AddSettingRow(stableSET, nRow)
            End If

            If udtSumDetails.Flare = True Then
                sLabel = "Hemline Flare:" : sData = CInt(udtSetting.HemFlare * udtGlobal.dUnits).ToString
                AddSettingRow(stableSET, nRow)
            End If

            If udtSumDetails.GodetHeight = True Then
                sLabel = "Godet Height:" : sData = modUtilties.RoundNum(udtSetting.GodetHeight * udtGlobal.dUnits).ToString()
                AddSettingRow(stableSET, nRow)
            End If

            If udtSumDetails.GodetWidth = True Then
                sLabel = "Godet Width:" : sData = modUtilties.RoundNum(udtSetting.GodetWidth * udtGlobal.dUnits).ToString()
                AddSettingRow(stableSET, nRow)
            End If

            If udtSumDetails.CfWaistDepth = True Then
                sLabel = "Cf/Waist Depth:" : sData = modUtilties.RoundNum(udtSetting.CfWaistDepth * udtGlobal.dUnits).ToString()
                AddSettingRow(stableSET, nRow)
            End If

            If udtSumDetails.CbWaistDepth = True Then
                sLabel = "Cb/Waist Depth:" : sData = modUtilties.RoundNum(udtSetting.CbWaistDepth * udtGlobal.dUnits).ToString()
                AddSettingRow(stableSET, nRow)
            End If

            If udtSumDetails.FUDartLength = True Then
                sLabel = "Upper Front Dart Length:" : sData = modUtilties.RoundNum(udtSetting.UFDartLength * udtGlobal.dUnits).ToString()
                AddSettingRow(stableSET, nRow)
            End If

            If udtSumDetails.FLDartLength = True Then
                sLabel = "Lower Front Dart Length:" : sData = modUtilties.RoundNum(udtSetting.LFDartLength * udtGlobal.dUnits).ToString()
                AddSettingRow(stableSET, nRow)
            End If

            If udtSumDetails.BUDartLength = True Then
                sLabel = "Upper Back Dart Length:" : sData = modUtilties.RoundNum(udtSetting.UBDartLength * udtGlobal.dUnits).ToString()
                AddSettingRow(stableSET, nRow)
            End If

            If udtSumDetails.BLDartLength = True Then
                sLabel = "Lower Back Dart Length:" : sData = modUtilties.RoundNum(udtSetting.LBDartLength * udtGlobal.dUnits).ToString()
                AddSettingRow(stableSET, nRow)
            End If

            If udtSumDetails.DartPtVert = True Then
                sLabel = "Dart Point Vertical:" : sData = modUtilties.RoundNum(udtSetting.DartPtVert * udtGlobal.dUnits).ToString()
                AddSettingRow(stableSET, nRow)
            End If

            If udtSumDetails.DartPtHorz = True Then
                sLabel = "Dart Point Horizontal:" : sData = modUtilties.RoundNum(udtSetting.DartPtHorz * udtGlobal.dUnits).ToString()
                AddSettingRow(stableSET, nRow)
            End If

            If udtSumDetails.SleeveHemCir = True Then
                sLabel = "Sleeve Hem Circumference:" : sData = modUtilties.RoundNum(udtSetting.SleeveHemCir * udtGlobal.dUnits).ToString()
                AddSettingRow(stableSET, nRow)
            End If

            If udtSumDetails.SleeveLength = True Then
                sLabel = "Sleeve Length:" : sData = modUtilties.RoundNum(udtSetting.SleeveLength * udtGlobal.dUnits).ToString()
                AddSettingRow(stableSET, nRow)
            End If

            If udtSumDetails.SleeveCuffWidth = True Then
                sLabel = "Sleeve Cuff Width:" : sData = modUtilties.RoundNum(udtSetting.SleeveCuffWidth * udtGlobal.dUnits).ToString()
                AddSettingRow(stableSET, nRow)
            End If

            If udtSumDetails.SleeveCuffLength = True Then
                sLabel = "Sleeve Cuff Length:" : sData = modUtilties.RoundNum(udtSetting.SleeveCuffLength * udtGlobal.dUnits).ToString()
                AddSettingRow(stableSET, nRow)
            End If

            If udtSumDetails.SleeveCapHeight = True Then
                sLabel = "Sleeve Cap Height Adj:" : sData = modUtilties.RoundNum(udtSetting.SleeveCapHeight * udtGlobal.dUnits).ToString()
                AddSettingRow(stableSET, nRow)
            End If

            If udtSumDetails.SleeveGathers = True Then
                sLabel = "Sleeve Gathers:" : sData = modUtilties.RoundNum(udtSetting.SleeveGathers * udtGlobal.dUnits).ToString()
                AddSettingRow(stableSET, nRow)
            End If

            If udtSumDetails.SleeveFlare = True Then
                sLabel = "Sleeve Flare:" : sData = modUtilties.RoundNum(udtSetting.SleeveFlare * udtGlobal.dUnits).ToString()
                AddSettingRow(stableSET, nRow)
            End If

            If udtSumDetails.SleeveElbowCir = True Then
                sLabel = "Sleeve Elbow Circum.:" : sData = modUtilties.RoundNum(udtSetting.SleeveElbowCir * udtGlobal.dUnits).ToString()
                AddSettingRow(stableSET, nRow)
            End If

            If udtSumDetails.SleeveElbowDepth = True Then
                sLabel = "Sleeve Elbow Depth:" : sData = modUtilties.RoundNum(udtSetting.SleeveElbowDepth * udtGlobal.dUnits).ToString()
                AddSettingRow(stableSET, nRow)
            End If

            If udtSumDetails.RuffleGathers = True Then
                sLabel = "Ruffle Gathers:" : sData = modUtilties.RoundNum(udtSetting.RuffleGathers * udtGlobal.dUnits).ToString()
                AddSettingRow(stableSET, nRow)
            End If

            If udtSumDetails.RuffleWidth = True Then
                sLabel = "Ruffle Width:" : sData = modUtilties.RoundNum(udtSetting.RuffleWidth * udtGlobal.dUnits).ToString()
                AddSettingRow(stableSET, nRow)
            End If

            ' Accessory dimensions are repeated here only for the listed farthingale, pad and
            ' stomacher styles, using the same flags, order and scaling as the PMB04 table.
            Select Case udtStyleText.UStyle
                Case "Wheel Farthingale", "Triangle Stomacher", "Square Stomacher", "Shaped Stomacher", "Tabbed Stomacher",
                        "Arrow Stomacher", "Butterfly Stomacher", "Pad 1", "Pad 2", "Pad 3", "Pad 4", "Pad 5", "Pad 6", "Roll Pad"

                    ' Each flag adds at most one row. With all five set, nRow grows by five beyond
                    ' whatever the settings above produced.
                    If udtAccess.bLength = True Then
                        sLabel = "Length:" : sData = modUtilties.RoundNum(udtAccess.Length * udtGlobal.dUnits).ToString()
                        AddSettingRow(stableSET, nRow)
                    End If

                    If udtAccess.bWidth = True Then
                        sLabel = "Width:" : sData = modUtilties.RoundNum(udtAccess.Width * udtGlobal.dUnits).ToString()
                        AddSettingRow(stableSET, nRow)
                    End If

                    If udtAccess.bDepth = True Then
                        sLabel = "Depth:" : sData = modUtilties.RoundNum(udtAccess.Depth * udtGlobal.dUnits).ToString()
                        AddSettingRow(stableSET, nRow)
                    End If

                    If udtAccess.bHeight = True Then
                        sLabel = "Height:" : sData = modUtilties.RoundNum(udtAccess.Height * udtGlobal.dUnits).ToString()
                        AddSettingRow(stableSET, nRow)
                    End If

                    If udtAccess.bCircum = True Then
                        sLabel = "Circumference:" : sData = modUtilties.RoundNum(udtAccess.Circum * udtGlobal.dUnits).ToString()
                        AddSettingRow(stableSET, nRow)
                    End If

            End Select

            stableSET.BeginUpdate()
            ' nRow is 0 if only Seam Allowance was written and grows by one for each AddSettingRow
            ' call. For example, Seam Allowance plus three ease rows gives nRow 3, and eight cells
            ' are styled.
            nTotalColumns = nRow
            'Change back ground colors
            For nIndex = 0 To nTotalColumns
                For nCol = 0 To nNumColumns
                    cell = stableSET.Rows(nIndex).Cells(nCol)
                    SetTableCells(cell, 0.3F, Color.White)
                    ChangeCellLineStyle(cell, 0)
                Next nCol
            Next nIndex
            stableSET.EndUpdate()

        Catch ex As Exception
            Dim StrProc As String = Reflection.MethodBase.GetCurrentMethod().Name
            ' The failure is reported under this method's name. Settings rows written before the
            ' error remain in the table.
            modErrorCodes.GeneralError(StrProc, ex)
        End Try
    End Sub

    'Inserts a row after nRow in tbl, advances nRow to it and fills it
    'with the current sLabel and sData.
    Private Sub AddSettingRow(tbl As Table, ByRef nRow As Integer)
        ' Inserting after nRow places the new row directly below the last filled one, so rows keep
        ' the order of the calls.
        tbl.Rows.InsertAfter(nRow)
        ' nRow is passed ByRef, so this increment moves the caller's counter too. The caller's
        ' styling loop depends on this to reach every row.
        nRow += 1
        ' This writes whatever sLabel and sData the caller last assigned; the caller must set both
        ' before each call.
        AddTableCells(tbl, nRow, "StepLabel", "TableBodyStyle", sLabel, sData)
    End Sub

    'Adds the Neck table at the end of the document and populates it
    'with the values stored in corresponding structure members. 
    Friend Sub HistoricNeckSettingsTable()
        Try
            Dim nCol, nRow, nIndex, nTotalColumns, nTables As Integer
            Dim nNumColumns As Integer = 1
            ' The same count-before-Create step locates the new table as the document's last one.
            nTables = doc.Tables.Count
            Dim stableFNck As Table = doc.Tables.Create(doc.Range.End, 1, 1)
            Dim cell As TableCell = Nothing
            stableFNck.Rows(0).Cells.Append()
            stableFNck = doc.Tables(nTables)
            'Set the width of Column 1 relative to page width
            SetColumnWidth(stableFNck, 4)

            Dim r1 As TableRow

            ' For the listed styles the Case has no statements, so the table keeps its single
            ' blank two-cell row and nRow stays 0.
            Select Case udtStyleText.UStyle
                Case "Drawers", "Wheel Farthingale", "Panier", "Pocket Hoop", "Hoop Skirt", "Petticoat Bustle", "Ruffled Bustle", "Ruched Bustle",
                    "Waist Cincher", "Bliaut Corset", "Renaissance Stay",
                    "Pad 1", "Pad 2", "Pad 3", "Pad 4", "Pad 5", "Pad 6", "Roll Pad",
                    "Triangle Stomacher", "Square Stomacher", "Shaped Stomacher", "Tabbed Stomacher", "Arrow Stomacher", "Butterfly Stomacher"

                Case Else

                    ' Row 0 takes the first pair directly, as in the other builders. The two
                    ' inserted rows that follow bring nRow to 2.
                    sLabel = "Neck Style:" : sData = udtStyleText.FNeckline
                    AddTableCells(stableFNck, nRow, "StepLabel", "TableBodyStyle", sLabel, sData)

                    r1 = stableFNck.Rows.InsertAfter(nRow)
                    nRow += 1
                    sLabel = "Neckline Finish:" : sData = udtStyleText.NeckFinish
                    AddTableCells(stableFNck, nRow, "StepLabel", "TableBodyStyle", sLabel, sData)

                    r1 = stableFNck.Rows.InsertAfter(nRow)
                    nRow += 1
                    sLabel = "Collar Style:" : sData = udtStyleText.CollarStyle
                    AddTableCells(stableFNck, nRow, "StepLabel", "TableBodyStyle", sLabel, sData)
            End Select

            stableFNck.BeginUpdate()
            ' nRow is either 0 or 2 at this point, so the loop styles one row or three rows, with
            ' two cells each.
            nTotalColumns = nRow
            'Change back ground colors
            For nIndex = 0 To nTotalColumns
                For nCol = 0 To nNumColumns
                    cell = stableFNck.Rows(nIndex).Cells(nCol)
                    SetTableCells(cell, 0.3F, Color.White)
                    ChangeCellLineStyle(cell, 0)
                Next nCol
            Next nIndex

            stableFNck.EndUpdate()

        Catch ex As Exception
            Dim StrProc As String = Reflection.MethodBase.GetCurrentMethod().Name
            ' The failure is reported under this method's name, and the partly built table is left
            ' in place.
            modErrorCodes.GeneralError(StrProc, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Adds the Sleeve table at the end of the document and fills it with three rows from
    ''' udtStyleText, unless the style is in the exclusion list; excluded styles get an empty
    ''' single-row table.
    ''' </summary>
    Friend Sub HistoricSleeveSettingsTable()
        Try
            Dim nCol, nRow, nIndex, nTotalColumns, nTables As Integer
            Dim nNumColumns As Integer = 1
            ' This is taken before Create so that doc.Tables(nTables) returns the table just
            ' appended.
            nTables = doc.Tables.Count
            Dim stableFSleeve As Table = doc.Tables.Create(doc.Range.End, 1, 1)
            Dim cell As TableCell = Nothing
            stableFSleeve.Rows(0).Cells.Append()
            stableFSleeve = doc.Tables(nTables)
            'Set the width of Column 1 relative to page width
            SetColumnWidth(stableFSleeve, 4)

            Dim r1 As TableRow
            ' The exclusion list holds every style excluded from the Neck table, plus further ones
            ' such as "Cloak", "Chemisette" and the listed gowns.
            Select Case udtStyleText.UStyle
                Case "Mantle 1", "Mantle 2", "Kalasiris", "Cloak", "12th Bliaut Corsage", "Sleeveless Partlet", "Gathered Partlet",
                    "Chemisette", "Cyclas", "14th Side Lace Gown", "14th Sideless Gown 1", "14th Sideless Gown 2",
                    "Drawers", "Wheel Farthingale", "Panier", "Pocket Hoop", "Hoop Skirt", "Petticoat Bustle", "Ruffled Bustle", "Ruched Bustle",
                    "Waist Cincher", "Bliaut Corset", "Renaissance Stay",
                    "Pad 1", "Pad 2", "Pad 3", "Pad 4", "Pad 5", "Pad 6", "Roll Pad",
                    "Triangle Stomacher", "Square Stomacher", "Shaped Stomacher", "Tabbed Stomacher", "Arrow Stomacher", "Butterfly Stomacher"
                Case Else

                    sLabel = "Sleeve Style:" : sData = udtStyleText.SleeveStyle
                    ' Row 0 receives Sleeve Style without an insert, and the two rows after it are
                    ' inserted below.
                    AddTableCells(stableFSleeve, nRow, "StepLabel", "TableBodyStyle", sLabel, sData)

                    r1 = stableFSleeve.Rows.InsertAfter(nRow)
                    nRow += 1
                    sLabel = "Sleeve Seam:" : sData = udtStyleText.SleeveSeam
                    AddTableCells(stableFSleeve, nRow, "StepLabel", "TableBodyStyle", sLabel, sData)


                    r1 = stableFSleeve.Rows.InsertAfter(nRow)
                    nRow += 1
                    ' The Hem Finish label is filled from the SleeveCuff text, not from a field
                    ' with a matching name.
                    sLabel = "Sleeve Hem Finish:" : sData = udtStyleText.SleeveCuff
                    AddTableCells(stableFSleeve, nRow, "StepLabel", "TableBodyStyle", sLabel, sData)
            End Select

            stableFSleeve.BeginUpdate()
            ' nRow is 0 for excluded styles and 2 otherwise, which bounds the styling loop.
            nTotalColumns = nRow
            'Change back ground colors
            For nIndex = 0 To nTotalColumns
                For nCol = 0 To nNumColumns
                    cell = stableFSleeve.Rows(nIndex).Cells(nCol)
                    SetTableCells(cell, 0.3F, Color.White)
                    ChangeCellLineStyle(cell, 0)
                Next nCol
            Next nIndex
            stableFSleeve.EndUpdate()

        Catch ex As Exception
            Dim StrProc As String = Reflection.MethodBase.GetCurrentMethod().Name
            ' The failure is reported under this method's name, and any sleeve rows already
            ' written remain.
            modErrorCodes.GeneralError(StrProc, ex)
        End Try
    End Sub

#End Region

End Module
