' Builds three small two-column tables at the end of the shared document, each listing four signed
' adjustment values from udtSetting as a direction label and a click count, for the armhole, neck
' and crotch points. Every sub runs the same sequence: create a one-row table at the document end,
' widen it to two cells, fetch it back by index, insert one row per setting below the blank first
' row, then format every cell inside a BeginUpdate/EndUpdate batch. The sign of each value chooses
' the direction word, and zero gets a combined label. The module-level sLabel and sData hold the
' current row's text and are overwritten for every row, so overlapping calls would clobber each
' other's text. Exceptions are handed to GeneralError with the sub's name instead of propagating.
Imports DevExpress.XtraRichEdit.API.Native
Imports System.Reflection.MethodBase
Imports BriroRia.modStructures
Imports BriroRia.modWordGlobals
Imports BriroRia.modUtilties
Imports BriroRia.modErrorCodes
Imports BriroRia.modWordTables
Module modPMCSloperTables
    ''' <summary>
    ''' Scratch text for the row being written. All three subs share it and reassign it before each
    ''' AddTableCells call, so its value means nothing between rows.
    ''' </summary>
    Dim sLabel, sData As String

    ''' <summary>
    ''' Appends the armhole table. It has one blank first row, then four data rows in a fixed order:
    ''' front level, front width, back level and back width. nRow starts at 0, so the first
    ''' InsertAfter targets the table's initial row.
    ''' </summary>
    Friend Sub ArmShapeTable()
        Dim nRow As Integer, nTotalRows As Integer
        Dim nTotalColumns As Integer = 1
        Dim nColumn As Integer
        Dim oCell As TableCell = Nothing

        Try
            '--- Add table after end of document.
            Dim nCount As Integer = doc.Tables.Count
            ' The table is created with one row and one cell at the document's end position.
            ' nCount, read just before creation, is the index the new table will have when it is
            ' appended last.
            Dim oTable As Table = doc.Tables.Create(doc.Range.End, 1, 1)
            ' Appending a cell to row 0 gives the two columns, label and value, that AddTableCells
            ' fills and that the formatting loop walks. nTotalColumns = 1 is the index of that
            ' second cell.
            oTable.Rows(0).Cells.Append()
            ' Re-reads the table through the document's collection using the pre-creation count.
            ' For example, with 2 tables already present, the new one is doc.Tables(2).
            oTable = doc.Tables(nCount)
            SetColumnWidth(oTable, 4.0!)
            Dim oRow As TableRow

            '---------------------------------------------------
            'Settings ArmPoint
            '---------------------------------------------------
            If udtSetting.FChestLevel <> 0D Then
                ' Positive reads as Up and negative as Down. The signed number itself is printed,
                ' so -3 gives "Front Armhole Down:" with "-3 clicks", not "3 clicks".
                If udtSetting.FChestLevel > 0 Then
                    ' Each row is inserted after the current last row, then nRow moves onto it, so
                    ' AddTableCells always writes the row just created. After the four settings,
                    ' nRow is 4.
                    oRow = oTable.Rows.InsertAfter(nRow)
                    nRow += 1
                    sLabel = "Front Armhole Up:"
                    ' The & operator turns the numeric setting into text with the current
                    ' culture's formatting. A fractional value such as 2.5 therefore prints as
                    ' "2.5 clicks", or with a comma decimal separator in some cultures.
                    sData = udtSetting.FChestLevel & " clicks"
                    AddTableCells(oTable, nRow, "StepLabel", "TableBodyStyle", sLabel, sData)
                Else
                    oRow = oTable.Rows.InsertAfter(nRow)
                    nRow += 1
                    sLabel = "Front Armhole Down:"
                    sData = udtSetting.FChestLevel & " clicks"
                    AddTableCells(oTable, nRow, "StepLabel", "TableBodyStyle", sLabel, sData)
                End If
            Else
                ' A zero value still adds a row, so every table gets exactly four data rows
                ' whatever the settings are.
                oRow = oTable.Rows.InsertAfter(nRow)
                nRow += 1
                sLabel = "Front Armhole Up/Down:"
                sData = "0 clicks"
                AddTableCells(oTable, nRow, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            If udtSetting.FChestWidth <> 0D Then
                ' For front width, positive maps to Left and negative to Right.
                If udtSetting.FChestWidth > 0 Then
                    oRow = oTable.Rows.InsertAfter(nRow)
                    nRow += 1
                    sLabel = "Front Armhole Left:"
                    sData = udtSetting.FChestWidth & " clicks"
                    AddTableCells(oTable, nRow, "StepLabel", "TableBodyStyle", sLabel, sData)
                Else
                    oRow = oTable.Rows.InsertAfter(nRow)
                    nRow += 1
                    sLabel = "Front Armhole Right:"
                    sData = udtSetting.FChestWidth & " clicks"
                    AddTableCells(oTable, nRow, "StepLabel", "TableBodyStyle", sLabel, sData)
                End If
            Else
                oRow = oTable.Rows.InsertAfter(nRow)
                nRow += 1
                sLabel = "Front Armhole Left/Right:"
                sData = "0 clicks"
                AddTableCells(oTable, nRow, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            If udtSetting.BChestLevel <> 0D Then
                ' Back level uses the same Up/Down mapping and signed output as front level.
                If udtSetting.BChestLevel > 0 Then
                    oRow = oTable.Rows.InsertAfter(nRow)
                    nRow += 1
                    sLabel = "Back Armhole Up:"
                    sData = udtSetting.BChestLevel & " clicks"
                    AddTableCells(oTable, nRow, "StepLabel", "TableBodyStyle", sLabel, sData)
                Else
                    oRow = oTable.Rows.InsertAfter(nRow)
                    nRow += 1
                    sLabel = "Back Armhole Down:"
                    sData = udtSetting.BChestLevel & " clicks"
                    AddTableCells(oTable, nRow, "StepLabel", "TableBodyStyle", sLabel, sData)
                End If
            Else
                oRow = oTable.Rows.InsertAfter(nRow)
                nRow += 1
                sLabel = "Back Armhole Up/Down:"
                sData = "0 clicks"
                AddTableCells(oTable, nRow, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            If udtSetting.BChestWidth <> 0D Then
                ' For back width, positive maps to Right and negative to Left, the opposite
                ' wording from front width for the same sign.
                If udtSetting.BChestWidth > 0 Then
                    oRow = oTable.Rows.InsertAfter(nRow)
                    nRow += 1
                    sLabel = "Back Armhole Right:"
                    sData = udtSetting.BChestWidth & " clicks"
                    AddTableCells(oTable, nRow, "StepLabel", "TableBodyStyle", sLabel, sData)
                Else
                    oRow = oTable.Rows.InsertAfter(nRow)
                    nRow += 1
                    sLabel = "Back Armhole Left:"
                    sData = udtSetting.BChestWidth & " clicks"
                    AddTableCells(oTable, nRow, "StepLabel", "TableBodyStyle", sLabel, sData)
                End If
            Else
                oRow = oTable.Rows.InsertAfter(nRow)
                nRow += 1
                sLabel = "Back Armhole Left/Right "
                sData = "0 clicks"
                AddTableCells(oTable, nRow, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            '--- Set formatting for the table
            oTable.BeginUpdate()
            ' nRow now holds the index of the last data row (4), so the loop covers rows 0 through
            ' 4 inclusive, including the blank first row.
            nTotalRows = nRow
            For nRow = 0 To nTotalRows
                For nColumn = 0 To nTotalColumns
                    'Add cell properties
                    oCell = oTable.Rows(nRow).Cells(nColumn)
                    ' Every cell, including those in the empty first row, gets the same 0.3 value
                    ' and white colour through SetTableCells, then ChangeCellLineStyle with 0.
                    ' These calls are made after the rows exist, so they cover the inserted rows
                    ' too.
                    SetTableCells(oCell, 0.3!, Drawing.Color.White)
                    ChangeCellLineStyle(oCell, 0)
                Next
            Next
            oTable.EndUpdate()

        Catch ex As Exception
            ' Reflection supplies this sub's name for the error report. The table and any rows
            ' added before the failure stay in the document.
            Dim st As String = GetCurrentMethod.Name
            GeneralError(st, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Appends the neck table with the same steps, fed from front neck height, front neck width,
    ''' back neck height and back neck width, in that order.
    ''' </summary>
    Friend Sub NeckShapeTable()
        Dim nRow As Integer, nTotalRows As Integer
        Dim nTotalColumns As Integer = 1
        Dim nColumn As Integer
        Dim oCell As TableCell = Nothing

        Try
            '--- Add table after end of document.
            Dim nCount As Integer = doc.Tables.Count
            ' The new table goes at the document end, and its index equals the table count taken
            ' just before it was created.
            Dim oTable As Table = doc.Tables.Create(doc.Range.End, 1, 1)
            oTable.Rows(0).Cells.Append()
            oTable = doc.Tables(nCount)
            SetColumnWidth(oTable, 4.0!)
            Dim oRow As TableRow

            '---------------------------------------------------
            'Settings NeckPoint
            '---------------------------------------------------
            If udtSetting.FNeckHeight <> 0D Then
                ' Positive neck height reads as Up and negative as Down, with the signed click
                ' count shown as is.
                If udtSetting.FNeckHeight > 0 Then
                    oRow = oTable.Rows.InsertAfter(nRow)
                    nRow += 1
                    sLabel = "Front Neck Up:"
                    sData = udtSetting.FNeckHeight & " clicks"
                    AddTableCells(oTable, nRow, "StepLabel", "TableBodyStyle", sLabel, sData)
                Else
                    oRow = oTable.Rows.InsertAfter(nRow)
                    nRow += 1
                    sLabel = "Front Neck Down:"
                    sData = udtSetting.FNeckHeight & " clicks"
                    AddTableCells(oTable, nRow, "StepLabel", "TableBodyStyle", sLabel, sData)
                End If
            Else
                oRow = oTable.Rows.InsertAfter(nRow)
                nRow += 1
                sLabel = "Front Neck Up/Down:"
                sData = "0 clicks"
                AddTableCells(oTable, nRow, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            If udtSetting.FNeckWidth <> 0D Then
                ' Front neck width maps positive to Left and negative to Right.
                If udtSetting.FNeckWidth > 0 Then
                    oRow = oTable.Rows.InsertAfter(nRow)
                    nRow += 1
                    sLabel = "Front Neck Left:"
                    sData = udtSetting.FNeckWidth & " clicks"
                    AddTableCells(oTable, nRow, "StepLabel", "TableBodyStyle", sLabel, sData)
                Else
                    oRow = oTable.Rows.InsertAfter(nRow)
                    nRow += 1
                    sLabel = "Front Neck Right:"
                    sData = udtSetting.FNeckWidth & " clicks"
                    AddTableCells(oTable, nRow, "StepLabel", "TableBodyStyle", sLabel, sData)
                End If
            Else
                oRow = oTable.Rows.InsertAfter(nRow)
                nRow += 1
                sLabel = "Front Neck Left/Right:"
                sData = "0 clicks"
                AddTableCells(oTable, nRow, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            If udtSetting.BNeckHeight <> 0D Then
                ' Back neck height follows the same Up/Down mapping as the front.
                If udtSetting.BNeckHeight > 0 Then
                    oRow = oTable.Rows.InsertAfter(nRow)
                    nRow += 1
                    sLabel = "Back Neck Up:"
                    sData = udtSetting.BNeckHeight & " clicks"
                    AddTableCells(oTable, nRow, "StepLabel", "TableBodyStyle", sLabel, sData)
                Else
                    oRow = oTable.Rows.InsertAfter(nRow)
                    nRow += 1
                    sLabel = "Back Neck Down:"
                    sData = udtSetting.BNeckHeight & " clicks"
                    AddTableCells(oTable, nRow, "StepLabel", "TableBodyStyle", sLabel, sData)
                End If
            Else
                oRow = oTable.Rows.InsertAfter(nRow)
                nRow += 1
                sLabel = "Back Neck Up/Down:"
                sData = "0 clicks"
                AddTableCells(oTable, nRow, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            If udtSetting.BNeckWidth <> 0D Then
                ' Back neck width maps positive to Right and negative to Left, reversed relative
                ' to the front neck width.
                If udtSetting.BNeckWidth > 0 Then
                    oRow = oTable.Rows.InsertAfter(nRow)
                    nRow += 1
                    sLabel = "Back Neck Right:"
                    sData = udtSetting.BNeckWidth & " clicks"
                    AddTableCells(oTable, nRow, "StepLabel", "TableBodyStyle", sLabel, sData)
                Else
                    oRow = oTable.Rows.InsertAfter(nRow)
                    nRow += 1
                    sLabel = "Back Neck Left:"
                    sData = udtSetting.BNeckWidth & " clicks"
                    AddTableCells(oTable, nRow, "StepLabel", "TableBodyStyle", sLabel, sData)
                End If
            Else
                ' A zero back width still adds a fourth data row, which keeps the row count at
                ' five for the formatting loop.
                oRow = oTable.Rows.InsertAfter(nRow)
                nRow += 1
                sLabel = "Back Neck Left/Right "
                sData = "0 clicks"
                AddTableCells(oTable, nRow, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            '--- Set formatting for the table
            oTable.BeginUpdate()
            ' The total is always 4 here: the untouched row 0 plus four data rows, indexed 0 to 4.
            nTotalRows = nRow
            For nRow = 0 To nTotalRows
                For nColumn = 0 To nTotalColumns
                    'Add cell properties
                    oCell = oTable.Rows(nRow).Cells(nColumn)
                    SetTableCells(oCell, 0.3!, Drawing.Color.White)
                    ChangeCellLineStyle(oCell, 0)
                Next
            Next
            oTable.EndUpdate()

        Catch ex As Exception
            Dim st As String = GetCurrentMethod.Name
            ' The name reported is "NeckShapeTable", so the log shows which of the three tables
            ' failed. The partly built table is left in place.
            GeneralError(st, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Appends the crotch table using the same construction, from front crotch height, front crotch
    ''' width, back crotch height and back crotch width.
    ''' </summary>
    Friend Sub CrotchShapeTable()
        Dim nRow As Integer, nTotalRows As Integer
        Dim nTotalColumns As Integer = 1
        Dim nColumn As Integer
        Dim oCell As TableCell = Nothing

        Try
            '--- Add table after end of document.
            Dim nCount As Integer = doc.Tables.Count
            Dim oTable As Table = doc.Tables.Create(doc.Range.End, 1, 1)
            oTable.Rows(0).Cells.Append()
            ' Takes the new table by its index in doc.Tables, which is the count read before
            ' Create.
            oTable = doc.Tables(nCount)
            SetColumnWidth(oTable, 4.0!)
            Dim oRow As TableRow

            '---------------------------------------------------
            'Settings CrotchPoint
            '---------------------------------------------------
            If udtSetting.FCrotchHeight <> 0D Then
                ' Positive crotch height reads as Up and negative as Down. For example, -1 yields
                ' "Front Crotch Down:" and "-1 clicks".
                If udtSetting.FCrotchHeight > 0 Then
                    oRow = oTable.Rows.InsertAfter(nRow)
                    nRow += 1
                    sLabel = "Front Crotch Up:"
                    sData = udtSetting.FCrotchHeight & " clicks"
                    AddTableCells(oTable, nRow, "StepLabel", "TableBodyStyle", sLabel, sData)
                Else
                    oRow = oTable.Rows.InsertAfter(nRow)
                    nRow += 1
                    sLabel = "Front Crotch Down:"
                    sData = udtSetting.FCrotchHeight & " clicks"
                    AddTableCells(oTable, nRow, "StepLabel", "TableBodyStyle", sLabel, sData)
                End If
            Else
                oRow = oTable.Rows.InsertAfter(nRow)
                nRow += 1
                sLabel = "Front Crotch Up/Down:"
                sData = "0 clicks"
                AddTableCells(oTable, nRow, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            If udtSetting.FCrotchWidth <> 0D Then
                ' Front crotch width maps positive to Left and negative to Right.
                If udtSetting.FCrotchWidth > 0 Then
                    oRow = oTable.Rows.InsertAfter(nRow)
                    nRow += 1
                    sLabel = "Front Crotch Left:"
                    sData = udtSetting.FCrotchWidth & " clicks"
                    AddTableCells(oTable, nRow, "StepLabel", "TableBodyStyle", sLabel, sData)
                Else
                    oRow = oTable.Rows.InsertAfter(nRow)
                    nRow += 1
                    sLabel = "Front Crotch Right:"
                    sData = udtSetting.FCrotchWidth & " clicks"
                    AddTableCells(oTable, nRow, "StepLabel", "TableBodyStyle", sLabel, sData)
                End If
            Else
                oRow = oTable.Rows.InsertAfter(nRow)
                nRow += 1
                sLabel = "Front Crotch Left/Right:"
                sData = "0 clicks"
                AddTableCells(oTable, nRow, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            If udtSetting.BCrotchHeight <> 0D Then
                ' Back crotch height uses the same sign-to-word mapping as the front.
                If udtSetting.BCrotchHeight > 0 Then
                    oRow = oTable.Rows.InsertAfter(nRow)
                    nRow += 1
                    sLabel = "Back Crotch Up:"
                    sData = udtSetting.BCrotchHeight & " clicks"
                    AddTableCells(oTable, nRow, "StepLabel", "TableBodyStyle", sLabel, sData)
                Else
                    oRow = oTable.Rows.InsertAfter(nRow)
                    nRow += 1
                    sLabel = "Back Crotch Down:"
                    sData = udtSetting.BCrotchHeight & " clicks"
                    AddTableCells(oTable, nRow, "StepLabel", "TableBodyStyle", sLabel, sData)
                End If
            Else
                oRow = oTable.Rows.InsertAfter(nRow)
                nRow += 1
                sLabel = "Back Crotch Up/Down:"
                sData = "0 clicks"
                AddTableCells(oTable, nRow, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            If udtSetting.BCrotchWidth <> 0D Then
                ' Back crotch width maps positive to Right and negative to Left, reversed from the
                ' front crotch width.
                If udtSetting.BCrotchWidth > 0 Then
                    oRow = oTable.Rows.InsertAfter(nRow)
                    nRow += 1
                    sLabel = "Back Crotch Right:"
                    sData = udtSetting.BCrotchWidth & " clicks"
                    AddTableCells(oTable, nRow, "StepLabel", "TableBodyStyle", sLabel, sData)
                Else
                    oRow = oTable.Rows.InsertAfter(nRow)
                    nRow += 1
                    sLabel = "Back Crotch Left:"
                    sData = udtSetting.BCrotchWidth & " clicks"
                    AddTableCells(oTable, nRow, "StepLabel", "TableBodyStyle", sLabel, sData)
                End If
            Else
                oRow = oTable.Rows.InsertAfter(nRow)
                nRow += 1
                sLabel = "Back Crotch Left/Right "
                sData = "0 clicks"
                AddTableCells(oTable, nRow, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            '--- Set formatting for the table
            oTable.BeginUpdate()
            ' As in the other two subs, rows 0 to 4 and columns 0 to 1 are formatted, which is ten
            ' cells in all.
            nTotalRows = nRow
            For nRow = 0 To nTotalRows
                For nColumn = 0 To nTotalColumns
                    'Add cell properties
                    oCell = oTable.Rows(nRow).Cells(nColumn)
                    SetTableCells(oCell, 0.3!, Drawing.Color.White)
                    ChangeCellLineStyle(oCell, 0)
                Next
            Next
            oTable.EndUpdate()

        Catch ex As Exception
            Dim st As String = GetCurrentMethod.Name
            ' Errors are logged under "CrotchShapeTable" and swallowed, so the caller continues
            ' even if this table is incomplete.
            GeneralError(st, ex)
        End Try
    End Sub


End Module
