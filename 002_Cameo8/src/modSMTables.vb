Imports System.Data.SqlServerCe
Imports DevExpress.XtraRichEdit
Imports DevExpress.XtraRichEdit.API.Native

Module modSMTables

    '*****************************************************************************
    'Table utilities to create the Tables
    '*****************************************************************************
    Dim sLabel As String
    ''' <summary>
    ''' sLabel and sData hold the label text and value text for the next AddTableCells call in the
    ''' label/value tables; both are overwritten before each use, and CreateLaborCostTable and
    ''' CreateCostSummaryTable declare a local sLabel that hides the shared one.
    ''' </summary>
    Dim sData As String
    ''' <summary>
    ''' range receives the span returned by each InsertSingleLineText call, so the
    ''' SetCharacterStyles and ParagraphAlignmentStyle calls that follow act only on the text just
    ''' inserted; every sub reassigns it, so after a sub returns it holds only the last cell
    ''' written.
    ''' </summary>
    Dim range As DocumentRange = Nothing

    ''' <summary>
    ''' Writes a two-column label/value table of pattern-sheet progress with five fixed rows: piece
    ''' count, then tags, made-to-fit, grading and layout status, read from udtPatterns and
    ''' udtStyle.
    ''' </summary>
    Friend Sub CreatePatternSheetRecordTable()

        ' Used only as the inclusive upper bound of the cell loop, so the value 1 covers cell
        ' indexes 0 and 1: the cell made by Create and the one added by Cells.Append.
        Const ciNumCols As Integer = 1 'Number of columns in my table

        Dim cntRow As Integer
        Dim cntCol As Integer
        Dim iNumRows As Integer
        Dim iInc As Integer
        Dim iLoop As Integer
        Dim sBodyType As String = GetBodyType()

        Try

            ' The new table is created at the end of the document, so its index in doc.Tables
            ' equals the count taken here; with two tables already present, for example, the new
            ' one is doc.Tables(2), which is how it is fetched again just below.
            Dim iCount As Integer = doc.Tables.Count
            ' Only a single cell is created here; the second column comes from the Append below
            ' and every further row from InsertAfter, so the final size is set by the rows added,
            ' not by this call.
            Dim docTable As Table = doc.Tables.Create(doc.Range.End, 1, 1)
            Dim docTableCell As TableCell = Nothing
            ' Gives row 0 a second cell so it holds a label and a value; rows made later by
            ' InsertAfter(cntRow) follow this row, and the formatting loop reads Cells(1) on every
            ' row, relying on them taking this two-cell layout.
            docTable.Rows(0).Cells.Append()

            'Use the table
            docTable = doc.Tables(iCount)

            SetColumnWidth(docTable, 4) 'Set width to 4 inches

            cntRow = 0
            sLabel = "Number of Patterns:"
            ' NumPieces is written with ToString; the same value is the yardstick for the Tags
            ' Done test below.
            sData = udtPatterns.NumPieces.ToString
            AddTableCells(docTable, cntRow, "StepLabel", "TableBodyStyle", sLabel, sData)

            ' Each InsertAfter adds a row after the current last row and cntRow is then moved onto
            ' it, so cntRow always indexes the row being written next.
            Dim newRow As TableRow = docTable.Rows.InsertAfter(cntRow)
            cntRow = cntRow + 1

            sLabel = "Tags Done:"
            ' Yes only when the tag count equals the piece count exactly: 3 tags of 5 pieces shows
            ' No, and a style with 0 pieces and 0 tags also shows Yes.
            If udtPatterns.TagsDone = udtPatterns.NumPieces Then
                sData = "Yes"
            Else
                sData = "No"
            End If
            AddTableCells(docTable, cntRow, "StepLabel", "TableBodyStyle", sLabel, sData)

            newRow = docTable.Rows.InsertAfter(cntRow)
            cntRow = cntRow + 1

            sLabel = "Made to Fit Done:"
            ' GetYesNo turns the Boolean flag into the displayed text; Layout Saved below goes
            ' through the same helper.
            sData = GetYesNo(udtStyle.MTFDone)
            AddTableCells(docTable, cntRow, "StepLabel", "TableBodyStyle", sLabel, sData)

            newRow = docTable.Rows.InsertAfter(cntRow)
            cntRow = cntRow + 1

            sLabel = "Grading Done:"
            ' Either grading flag being set is enough for Yes; the row reads No only when both
            ' CGRGradingDone and MGRGradingDone are False.
            If udtStyle.CGRGradingDone = False And udtStyle.MGRGradingDone = False Then
                sData = "No"
            Else
                sData = "Yes"
            End If
            AddTableCells(docTable, cntRow, "StepLabel", "TableBodyStyle", sLabel, sData)

            newRow = docTable.Rows.InsertAfter(cntRow)
            cntRow = cntRow + 1

            sLabel = "Layout Saved:"
            sData = GetYesNo(udtStyle.LayoutSaved)
            AddTableCells(docTable, cntRow, "StepLabel", "TableBodyStyle", sLabel, sData)

            ' The update block begins only after all rows exist, so the row inserts above run with
            ' updates active and only the cell formatting is batched.
            docTable.BeginUpdate() 'Disable automatic recalculation

            ' cntRow now indexes the last row, one less than the row count: with the five rows
            ' written here it is 4, and the loop below runs 0 To 4 inclusive.
            iNumRows = cntRow

            For iLoop = 0 To iNumRows Step 1
                For iInc = 0 To ciNumCols Step 1

                    ' Every cell of every row gets the same treatment, label and value alike:
                    ' SetTableCells with 0.3 and white, then ChangeCellLineStyle with 0.
                    docTableCell = docTable.Rows(iLoop).Cells(iInc)
                    SetTableCells(docTableCell, 0.3, Color.White)
                    ChangeCellLineStyle(docTableCell, 0)

                Next iInc

            Next iLoop

            'Re-enable automatic recalculation
            docTable.EndUpdate()

        Catch ex As Exception
            ' GetCurrentMethod returns the running sub, so GeneralError receives the name
            ' CreatePatternSheetRecordTable together with the exception; every sub in this module
            ' ends with the same two lines.
            Dim sProcName As String = Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Writes a grid of the pattern pieces from udtPatternSpecSheet: a heading row plus one row per
    ''' pattern, eight columns running from the piece number through comments.
    ''' </summary>
    Friend Sub CreatePatternsListTable()

        ' Create gets 7 columns and Cells.Append adds an eighth to the heading row, so cell
        ' indexes run 0 to 7 and the loops below use this value as an inclusive upper bound.
        Const ciNumCols As Integer = 7 'Number of columns in my table

        Dim sHeader As String
        Dim cntRow As Integer
        Dim cntCol As Integer
        Dim iNumRows As Integer
        Dim iInc As Integer
        Dim iLoop As Integer

        Try
            ' PatternCount drives both the table size and the fill loops; with 0 patterns the
            ' table holds only the heading row and both data loops are skipped.
            iNumRows = udtPatternSpecSheet.PatternCount

            Dim iCount As Integer = doc.Tables.Count
            ' One extra row is created for the headings, so pattern i (zero-based) lands in row i
            ' + 1; AutoFitToWindow fits the table to the available width.
            Dim docTable As Table = doc.Tables.Create(doc.Range.End, iNumRows + 1, ciNumCols, AutoFitBehaviorType.AutoFitToWindow)
            Dim docTableCell As TableCell = Nothing
            docTable.Rows(0).Cells.Append()

            'Use the table
            docTable = doc.Tables(iCount)

            'Column headings
            cntCol = 0
            ' InsertSingleLineText puts the heading at the start of the empty cell and returns the
            ' inserted span, so the StepLabel style and the alignment touch only that text; each
            ' heading repeats this three-call pattern with its own column index.
            range = doc.InsertSingleLineText(docTable.Rows(0).Cells(cntCol).Range.Start, "Pc")
            SetCharacterStyles(range, "StepLabel")
            ParagraphAlignmentStyle(range, 2, 0)

            cntCol = 1
            range = doc.InsertSingleLineText(docTable.Rows(0).Cells(cntCol).Range.Start, "Pattern")
            SetCharacterStyles(range, "StepLabel")
            ParagraphAlignmentStyle(range, 2, 0)

            cntCol = 2
            range = doc.InsertSingleLineText(docTable.Rows(0).Cells(cntCol).Range.Start, "Qty")
            SetCharacterStyles(range, "StepLabel")
            ParagraphAlignmentStyle(range, 2, 0)

            cntCol = 3
            range = doc.InsertSingleLineText(docTable.Rows(0).Cells(cntCol).Range.Start, "Group")
            SetCharacterStyles(range, "StepLabel")
            ParagraphAlignmentStyle(range, 2, 0)

            cntCol = 4
            range = doc.InsertSingleLineText(docTable.Rows(0).Cells(cntCol).Range.Start, "Fabric")
            SetCharacterStyles(range, "StepLabel")
            ParagraphAlignmentStyle(range, 2, 0)

            cntCol = 5
            range = doc.InsertSingleLineText(docTable.Rows(0).Cells(cntCol).Range.Start, "Cut")
            SetCharacterStyles(range, "StepLabel")
            ParagraphAlignmentStyle(range, 2, 0)

            cntCol = 6
            range = doc.InsertSingleLineText(docTable.Rows(0).Cells(cntCol).Range.Start, "Fuse")
            SetCharacterStyles(range, "StepLabel")
            ParagraphAlignmentStyle(range, 2, 0)

            cntCol = 7
            range = doc.InsertSingleLineText(docTable.Rows(0).Cells(cntCol).Range.Start, "Comments")
            SetCharacterStyles(range, "StepLabel")
            ParagraphAlignmentStyle(range, 2, 0)

            ' The headings are written before this point; only the data rows and the cell
            ' formatting run inside the update block.
            docTable.BeginUpdate() 'Disable automatic recalculation

            ' cntRow indexes the udtPatternSpecSheet arrays from 0, while the table row is cntRow
            ' + 1 to step over the heading row.
            For cntRow = 0 To udtPatternSpecSheet.PatternCount - 1
                ' The Pc column is a running number, not a stored value: array entry 0 shows as 1
                ' and entry 4 as 5.
                sHeader = (cntRow + 1).ToString
                range = doc.InsertSingleLineText(docTable.Rows(cntRow + 1).Cells(0).Range.Start, sHeader)
                SetCharacterStyles(range, "BodyStyle")
                ParagraphAlignmentStyle(range, 2, 0)

                ' The other seven cells take the array entry at the same index, so each array read
                ' in this loop needs at least PatternCount entries.
                sHeader = udtPatternSpecSheet.PieceNames(cntRow)
                range = doc.InsertSingleLineText(docTable.Rows(cntRow + 1).Cells(1).Range.Start, sHeader)
                SetCharacterStyles(range, "BodyStyle")
                ParagraphAlignmentStyle(range, 2, 0)

                sHeader = udtPatternSpecSheet.PatternQty(cntRow)
                range = doc.InsertSingleLineText(docTable.Rows(cntRow + 1).Cells(2).Range.Start, sHeader)
                SetCharacterStyles(range, "BodyStyle")
                ParagraphAlignmentStyle(range, 2, 0)

                sHeader = udtPatternSpecSheet.MaterialGroup(cntRow)
                range = doc.InsertSingleLineText(docTable.Rows(cntRow + 1).Cells(3).Range.Start, sHeader)
                SetCharacterStyles(range, "BodyStyle")
                ParagraphAlignmentStyle(range, 2, 0)

                sHeader = udtPatternSpecSheet.MaterialName(cntRow)
                range = doc.InsertSingleLineText(docTable.Rows(cntRow + 1).Cells(4).Range.Start, sHeader)
                SetCharacterStyles(range, "BodyStyle")
                ParagraphAlignmentStyle(range, 2, 0)

                sHeader = udtPatternSpecSheet.PatternCut(cntRow)
                range = doc.InsertSingleLineText(docTable.Rows(cntRow + 1).Cells(5).Range.Start, sHeader)
                SetCharacterStyles(range, "BodyStyle")
                ParagraphAlignmentStyle(range, 2, 0)

                sHeader = udtPatternSpecSheet.PatternFuse(cntRow)
                range = doc.InsertSingleLineText(docTable.Rows(cntRow + 1).Cells(6).Range.Start, sHeader)
                SetCharacterStyles(range, "BodyStyle")
                ParagraphAlignmentStyle(range, 2, 0)

                sHeader = udtPatternSpecSheet.PatternComments(cntRow)
                range = doc.InsertSingleLineText(docTable.Rows(cntRow + 1).Cells(7).Range.Start, sHeader)
                SetCharacterStyles(range, "BodyStyle")
                ParagraphAlignmentStyle(range, 2, 0)

            Next cntRow

            ' The heading row is formatted cell by cell from 0 to ciNumCols, covering all eight
            ' headings, with SetTableHeaderRow and 0.375.
            For iInc = 0 To ciNumCols Step 1
                docTableCell = docTable.Rows(0).Cells(iInc)
                SetTableHeaderRow(docTableCell, 0.375)
            Next iInc

            ' Data rows are 1 through PatternCount, the rows filled above; each of their eight
            ' cells gets SetTableCells with 0.3 and white.
            For iLoop = 1 To udtPatternSpecSheet.PatternCount Step 1
                For iInc = 0 To ciNumCols Step 1

                    docTableCell = docTable.Rows(iLoop).Cells(iInc)
                    SetTableCells(docTableCell, 0.3, Color.White)

                Next iInc

            Next iLoop

            'Re-enable automatic recalculation
            docTable.EndUpdate()

        Catch ex As Exception
            Dim sProcName As String = Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Writes the trims grid from udtPatternSpecSheet: a heading row and one row per trim with
    ''' name, quantity, size and comments.
    ''' </summary>
    Friend Sub CreateTrimsListTable()

        ' Create receives 4 columns and Cells.Append adds one more to the heading row, so the
        ' formatting loops touch cell indexes 0 to 4, one more than the four headings written
        ' below.
        Const ciNumCols As Integer = 4 'Number of columns in my table

        Dim sHeader As String
        Dim cntRow As Integer
        Dim cntCol As Integer
        Dim iNumRows As Integer
        Dim iInc As Integer
        Dim iLoop As Integer

        Try
            ' TrimCount sizes the table; with 0 trims only the heading row is built and the fill
            ' and body-format loops do not run.
            iNumRows = udtPatternSpecSheet.TrimCount

            Dim iCount As Integer = doc.Tables.Count
            Dim docTable As Table = doc.Tables.Create(doc.Range.End, iNumRows + 1, ciNumCols, AutoFitBehaviorType.AutoFitToWindow)
            Dim docTableCell As TableCell = Nothing
            docTable.Rows(0).Cells.Append()

            'Use the table
            docTable = doc.Tables(iCount)

            'Column headings
            cntCol = 0
            range = doc.InsertSingleLineText(docTable.Rows(0).Cells(cntCol).Range.Start, "Trim")
            SetCharacterStyles(range, "StepLabel")
            ParagraphAlignmentStyle(range, 2, 0)

            cntCol = 1
            range = doc.InsertSingleLineText(docTable.Rows(0).Cells(cntCol).Range.Start, "Qty")
            SetCharacterStyles(range, "StepLabel")
            ParagraphAlignmentStyle(range, 2, 0)

            cntCol = 2
            range = doc.InsertSingleLineText(docTable.Rows(0).Cells(cntCol).Range.Start, "Size/Width")
            SetCharacterStyles(range, "StepLabel")
            ParagraphAlignmentStyle(range, 2, 0)

            cntCol = 3
            range = doc.InsertSingleLineText(docTable.Rows(0).Cells(cntCol).Range.Start, "Comments")
            SetCharacterStyles(range, "StepLabel")
            ParagraphAlignmentStyle(range, 2, 0)

            docTable.BeginUpdate() 'Disable automatic recalculation

            For cntRow = 0 To udtPatternSpecSheet.TrimCount - 1
                ' Trim arrays are read by the zero-based cntRow, so TrimName, TrimQty, TrimUnits,
                ' TrimSize, TrimSizeUnits and TrimComments each need TrimCount entries.
                sHeader = udtPatternSpecSheet.TrimName(cntRow)
                range = doc.InsertSingleLineText(docTable.Rows(cntRow + 1).Cells(0).Range.Start, sHeader)
                SetCharacterStyles(range, "BodyStyle")
                ParagraphAlignmentStyle(range, 2, 0)

                ' Quantity and units share one cell, joined with a single space: a quantity of 12
                ' with units pcs reads 12 pcs, and empty units leave a trailing space.
                sHeader = udtPatternSpecSheet.TrimQty(cntRow) & " " & udtPatternSpecSheet.TrimUnits(cntRow)
                range = doc.InsertSingleLineText(docTable.Rows(cntRow + 1).Cells(1).Range.Start, sHeader)
                SetCharacterStyles(range, "BodyStyle")
                ParagraphAlignmentStyle(range, 2, 0)

                ' Size and its units are joined the same way, so 1.5 and in give 1.5 in.
                sHeader = udtPatternSpecSheet.TrimSize(cntRow) & " " & udtPatternSpecSheet.TrimSizeUnits(cntRow)
                range = doc.InsertSingleLineText(docTable.Rows(cntRow + 1).Cells(2).Range.Start, sHeader)
                SetCharacterStyles(range, "BodyStyle")
                ParagraphAlignmentStyle(range, 2, 0)

                sHeader = udtPatternSpecSheet.TrimComments(cntRow)
                range = doc.InsertSingleLineText(docTable.Rows(cntRow + 1).Cells(3).Range.Start, sHeader)
                SetCharacterStyles(range, "BodyStyle")
                ParagraphAlignmentStyle(range, 2, 0)

            Next cntRow

            ' Heading cells 0 through ciNumCols get SetTableHeaderRow with 0.375.
            For iInc = 0 To ciNumCols Step 1
                docTableCell = docTable.Rows(0).Cells(iInc)
                SetTableHeaderRow(docTableCell, 0.375)
            Next iInc

            ' Body formatting spans rows 1 to TrimCount, the rows filled above, over the same five
            ' cell indexes as the heading row.
            For iLoop = 1 To udtPatternSpecSheet.TrimCount Step 1
                For iInc = 0 To ciNumCols Step 1

                    docTableCell = docTable.Rows(iLoop).Cells(iInc)
                    SetTableCells(docTableCell, 0.3, Color.White)

                Next iInc

            Next iLoop

            'Re-enable automatic recalculation
            docTable.EndUpdate()

        Catch ex As Exception
            Dim sProcName As String = Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Writes the spec sheet's label/value header: style number, optional style name, body type,
    ''' garment type, season and creation date, then a four-row size block when the style has a size
    ''' range; sSizeNames is written as given.
    ''' </summary>
    Friend Sub CreateSpecSheetHeaderTable(ByVal sSizeNames As String)

        Const ciNumCols As Integer = 1 'Number of columns in my table  

        Dim cntRow As Integer
        Dim cntCol As Integer
        Dim iNumRows As Integer
        Dim iInc As Integer
        Dim iLoop As Integer
        ' GetBodyType is called once up front, and its text goes into the Body Type row.
        Dim sBodyType As String = GetBodyType()

        Try

            Dim iCount As Integer = doc.Tables.Count
            ' Starts as one cell, becomes two columns through the Append below and grows row by
            ' row, ending with 5 to 10 rows depending on the optional fields.
            Dim docTable As Table = doc.Tables.Create(doc.Range.End, 1, 1)
            Dim docTableCell As TableCell = Nothing
            docTable.Rows(0).Cells.Append()

            'Use the table
            docTable = doc.Tables(iCount)

            SetColumnWidth(docTable, 4) 'Set width to 4 inches

            cntRow = 0
            sLabel = "Style Number:"
            ' Row 0 is always the style number; every later row is added with InsertAfter on the
            ' current last row.
            sData = udtStyle.StyleNum
            AddTableCells(docTable, cntRow, "StepLabel", "TableBodyStyle", sLabel, sData)

            Dim newRow As TableRow
            ' The Style Name row exists only for a non-empty name, so a blank name moves later
            ' rows up by one; using cntRow rather than fixed indexes keeps each row in place.
            If udtStyle.StyleName <> "" Then
                newRow = docTable.Rows.InsertAfter(cntRow)
                cntRow = cntRow + 1

                sLabel = "Style Name:"
                sData = udtStyle.StyleName
                AddTableCells(docTable, cntRow, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            ' Body Type, Garment Type, Season and Date Created are always added, each as a new
            ' last row.
            newRow = docTable.Rows.InsertAfter(cntRow)
            cntRow = cntRow + 1

            sLabel = "Body Type:"
            sData = sBodyType
            AddTableCells(docTable, cntRow, "StepLabel", "TableBodyStyle", sLabel, sData)

            newRow = docTable.Rows.InsertAfter(cntRow)
            cntRow = cntRow + 1

            sLabel = "Garment Type:"
            sData = udtStyle.sGarmentType
            AddTableCells(docTable, cntRow, "StepLabel", "TableBodyStyle", sLabel, sData)

            newRow = docTable.Rows.InsertAfter(cntRow)
            cntRow = cntRow + 1

            sLabel = "Season:"
            sData = udtStyle.Season
            AddTableCells(docTable, cntRow, "StepLabel", "TableBodyStyle", sLabel, sData)

            newRow = docTable.Rows.InsertAfter(cntRow)
            cntRow = cntRow + 1

            sLabel = "Date Created:"
            ' The creation date comes from udtSpecSheet here, while
            ' CreateSewingSpecSheetHeaderTable receives it as a parameter.
            sData = udtSpecSheet.DateCreated
            AddTableCells(docTable, cntRow, "StepLabel", "TableBodyStyle", sLabel, sData)

            ' An empty SizeRange drops all four size rows, so the size count, base size and the
            ' passed sSizeNames are not shown even when they have values.
            If udtStyle.SizeRange <> "" Then
                newRow = docTable.Rows.InsertAfter(cntRow)
                cntRow = cntRow + 1

                sLabel = "Size Range:"
                sData = udtStyle.SizeRange
                AddTableCells(docTable, cntRow, "StepLabel", "TableBodyStyle", sLabel, sData)

                newRow = docTable.Rows.InsertAfter(cntRow)
                cntRow = cntRow + 1

                sLabel = "Size Count:"
                sData = udtSpecSheet.SizeCount.ToString
                AddTableCells(docTable, cntRow, "StepLabel", "TableBodyStyle", sLabel, sData)

                newRow = docTable.Rows.InsertAfter(cntRow)
                cntRow = cntRow + 1

                sLabel = "Base Size:"
                sData = udtSpecSheet.BaseSize
                AddTableCells(docTable, cntRow, "StepLabel", "TableBodyStyle", sLabel, sData)

                newRow = docTable.Rows.InsertAfter(cntRow)
                cntRow = cntRow + 1

                sLabel = "Size Names:"
                sData = sSizeNames
                AddTableCells(docTable, cntRow, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            docTable.BeginUpdate() 'Disable automatic recalculation

            ' With both optional parts present the rows are 0 through 9 and cntRow is 9; with
            ' neither, the rows run 0 through 4.
            iNumRows = cntRow

            For iLoop = 0 To iNumRows Step 1
                For iInc = 0 To ciNumCols Step 1

                    docTableCell = docTable.Rows(iLoop).Cells(iInc)
                    SetTableCells(docTableCell, 0.3, Color.White)
                    ChangeCellLineStyle(docTableCell, 0)

                Next iInc

            Next iLoop

            'Re-enable automatic recalculation
            docTable.EndUpdate()

        Catch ex As Exception
            Dim sProcName As String = Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Writes the sewing spec sheet header, the same label/value layout as
    ''' CreateSpecSheetHeaderTable without the size rows, taking the creation date from sDate.
    ''' </summary>
    Friend Sub CreateSewingSpecSheetHeaderTable(ByVal sDate As String)

        Const ciNumCols As Integer = 1 'Number of columns in my table  

        Dim cntRow As Integer
        Dim cntCol As Integer
        Dim iNumRows As Integer
        Dim iInc As Integer
        Dim iLoop As Integer
        ' The body type text is fetched once, before the table is built.
        Dim sBodyType As String = GetBodyType()

        Try

            Dim iCount As Integer = doc.Tables.Count
            Dim docTable As Table = doc.Tables.Create(doc.Range.End, 1, 1)
            Dim docTableCell As TableCell = Nothing
            docTable.Rows(0).Cells.Append()

            'Use the table
            docTable = doc.Tables(iCount)

            SetColumnWidth(docTable, 4) 'Set width to 4 inches

            cntRow = 0
            sLabel = "Style Number:"
            sData = udtStyle.StyleNum
            AddTableCells(docTable, cntRow, "StepLabel", "TableBodyStyle", sLabel, sData)

            Dim newRow As TableRow
            ' The style name row is skipped when the name is empty, which leaves five rows instead
            ' of six.
            If udtStyle.StyleName <> "" Then
                newRow = docTable.Rows.InsertAfter(cntRow)
                cntRow = cntRow + 1

                sLabel = "Style Name:"
                sData = udtStyle.StyleName
                AddTableCells(docTable, cntRow, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            newRow = docTable.Rows.InsertAfter(cntRow)
            cntRow = cntRow + 1

            sLabel = "Body Type:"
            sData = sBodyType
            AddTableCells(docTable, cntRow, "StepLabel", "TableBodyStyle", sLabel, sData)

            newRow = docTable.Rows.InsertAfter(cntRow)
            cntRow = cntRow + 1

            sLabel = "Garment Type:"
            sData = udtStyle.sGarmentType
            AddTableCells(docTable, cntRow, "StepLabel", "TableBodyStyle", sLabel, sData)

            newRow = docTable.Rows.InsertAfter(cntRow)
            cntRow = cntRow + 1

            sLabel = "Season:"
            sData = udtStyle.Season
            AddTableCells(docTable, cntRow, "StepLabel", "TableBodyStyle", sLabel, sData)

            newRow = docTable.Rows.InsertAfter(cntRow)
            cntRow = cntRow + 1

            sLabel = "Date Created:"
            ' sDate is written as passed, with no date parsing or formatting here.
            sData = sDate
            AddTableCells(docTable, cntRow, "StepLabel", "TableBodyStyle", sLabel, sData)

            docTable.BeginUpdate() 'Disable automatic recalculation

            ' cntRow ends at 4 or 5, the index of the Date Created row, and the loop below formats
            ' rows 0 through that index.
            iNumRows = cntRow

            For iLoop = 0 To iNumRows Step 1
                For iInc = 0 To ciNumCols Step 1

                    docTableCell = docTable.Rows(iLoop).Cells(iInc)
                    SetTableCells(docTableCell, 0.3, Color.White)
                    ChangeCellLineStyle(docTableCell, 0)

                Next iInc

            Next iLoop

            'Re-enable automatic recalculation
            docTable.EndUpdate()

        Catch ex As Exception
            Dim sProcName As String = Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Writes the sewing steps grid: a heading row of Step, Description and Seam Class, then one
    ''' row per step, with each step's text fetched from LoadSewingSpecGrid by its 1-based number.
    ''' </summary>
    Friend Sub CreateSewingSpecSheetTable()

        Const ciNumCols As Integer = 2 'Number of columns in my table
        ' Preferred width for the Step and Seam Class cells, applied to both the heading and every
        ' body cell of those two columns; the Description column gets no preferred width.
        Dim sNumber As Single = 0.25
        ' The step count is read before the Try, so a failure inside GetSpecDescriptionCount is
        ' not caught by this sub's handler.
        Dim iNumRows As Integer = GetSpecDescriptionCount(udtSpecSheet.Name)
        Dim sHeader As String
        Dim sDescription As String
        Dim sSeamClass As String

        Try
            Dim iCount As Integer = doc.Tables.Count
            ' One row per step plus the heading row; the 2 columns here and the Append below give
            ' three cells in the heading row.
            Dim docTable As Table = doc.Tables.Create(doc.Range.End, iNumRows + 1, ciNumCols, AutoFitBehaviorType.AutoFitToWindow)
            Dim docTableCell As TableCell = Nothing

            Dim cntRow As Integer
            Dim cntCol As Integer

            docTable.Rows(0).Cells.Append()

            'Use the table
            docTable = doc.Tables(iCount)

            'Column headings
            cntCol = 0
            ' The Step heading, and the Seam Class heading below, get the 0.25 width right after
            ' their text; the Description heading gets none.
            range = doc.InsertSingleLineText(docTable.Rows(0).Cells(cntCol).Range.Start, "Step")
            docTableCell = docTable.Rows(0).Cells(cntCol)
            docTableCell.PreferredWidth = sNumber
            SetCharacterStyles(range, "StepLabel")
            ParagraphAlignmentStyle(range, 2, 0)

            cntCol = 1
            range = doc.InsertSingleLineText(docTable.Rows(0).Cells(cntCol).Range.Start, "Description")
            SetCharacterStyles(range, "StepLabel")
            ParagraphAlignmentStyle(range, 2, 0)

            cntCol = 2
            range = doc.InsertSingleLineText(docTable.Rows(0).Cells(cntCol).Range.Start, "Seam Class")
            docTableCell = docTable.Rows(0).Cells(cntCol)
            docTableCell.PreferredWidth = sNumber
            SetCharacterStyles(range, "StepLabel")
            ParagraphAlignmentStyle(range, 2, 0)

            ' Body rows are built inside this update block, and the heading formatting runs in a
            ' second block after it.
            docTable.BeginUpdate() 'Disable automatic recalculation

            ' cntRow starts at 1, so it is both the table row and the step number passed to
            ' LoadSewingSpecGrid; with 3 steps, rows 1, 2 and 3 are written.
            For cntRow = 1 To iNumRows Step 1
                ' Both strings are cleared before each LoadSewingSpecGrid call so text from the
                ' previous step cannot carry into this row when the call sets nothing.
                sDescription = ""
                sSeamClass = ""
                LoadSewingSpecGrid(cntRow, sDescription, sSeamClass)
                sHeader = cntRow.ToString
                range = doc.InsertSingleLineText(docTable.Rows(cntRow).Cells(0).Range.Start, sHeader)
                SetCharacterStyles(range, "BodyStyle")
                ParagraphAlignmentStyle(range, 2, 0)

                docTableCell = docTable.Rows(cntRow).Cells(0)
                docTableCell.PreferredWidth = sNumber
                SetTableCells(docTableCell, 0.3, Color.White)

                ' The description is styled but does not get the alignment call that the step
                ' number and seam class get, so it keeps the paragraph's default alignment.
                range = doc.InsertSingleLineText(docTable.Rows(cntRow).Cells(1).Range.Start, sDescription)
                SetCharacterStyles(range, "BodyStyle")

                docTableCell = docTable.Rows(cntRow).Cells(1)
                SetTableCells(docTableCell, 0.3, Color.White)

                range = doc.InsertSingleLineText(docTable.Rows(cntRow).Cells(2).Range.Start, sSeamClass)
                SetCharacterStyles(range, "BodyStyle")
                ParagraphAlignmentStyle(range, 2, 0)

                docTableCell = docTable.Rows(cntRow).Cells(2)
                docTableCell.PreferredWidth = sNumber
                SetTableCells(docTableCell, 0.3, Color.White)
            Next cntRow

            'Re-enable automatic recalculation
            docTable.EndUpdate()

            ' Heading formatting runs in its own update block after the body; columns 0 to 2 are
            ' the three headings.
            docTable.BeginUpdate() 'Disable automatic recalculation

            'Table Header Row
            For cntCol = 0 To 2 Step 1
                docTableCell = docTable.Rows(0).Cells(cntCol)
                SetTableHeaderRow(docTableCell, 0.375)
            Next cntCol

            'Re-enable automatic recalculation
            docTable.EndUpdate()

        Catch ex As Exception
            Dim sProcName As String = Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Writes the size measurement grid: Num, Description and Tol columns followed by one column
    ''' per size for the run of sizes starting at iInc, so calls with different iInc values show
    ''' different sizes.
    ''' </summary>
    Friend Sub CreateSpecSheetTable(ByVal iNumSizes As Integer, ByVal iNumEnd As Integer, ByVal iInc As Integer)

        ' Two fixed columns plus one per size are created, and Cells.Append adds the third fixed
        ' one, so the heading row has iNumSizes + 3 cells: with 5 sizes, indexes 0 to 7.
        Dim iNumCols As Integer = 2 + iNumSizes 'Number of columns in my table
        Dim iNumRows As Integer
        Dim iValue As Integer
        Dim sCntSize As String
        Dim cntRow As Integer
        Dim cntCol As Integer
        Dim sDescription As String
        Dim dTolerance As Double = 0
        ' The description count is read before the Try, so a failure there bypasses this sub's
        ' error handling; it sets how many body rows are filled.
        Dim iCount As Integer = GetSpecDescriptionCount(udtSpecSheet.Name)

        Try
            ' Table rows come from GetSpecTableRowCount while filling stops at iCount, so iCount
            ' must not exceed that row count; any rows past iCount receive no text.
            iNumRows = GetSpecTableRowCount()
            Dim tableCount As Integer = doc.Tables.Count
            Dim docTable As Table = doc.Tables.Create(doc.Range.End, iNumRows + 1, iNumCols, AutoFitBehaviorType.AutoFitToWindow)
            Dim docTableCell As TableCell = Nothing

            docTable.Rows(0).Cells.Append()

            'Use the table
            docTable = doc.Tables(tableCount)

            'Column headings
            cntCol = 0
            range = doc.InsertSingleLineText(docTable.Rows(0).Cells(cntCol).Range.Start, "Num")
            SetCharacterStyles(range, "StepLabel")
            ParagraphAlignmentStyle(range, 2, 0)

            ' cntRow has not been assigned yet and is still 0, so this addresses the heading row;
            ' the three fixed heading cells are formatted here by hand instead of through
            ' SetTableHeaderRow.
            docTableCell = docTable.Rows(cntRow).Cells(cntCol)
            docTableCell.PreferredWidthType = WidthType.Fixed
            ' Num is fixed at 0.3 wide; Description below gets a fixed width type but no width
            ' value.
            docTableCell.PreferredWidth = 0.3
            docTableCell.Height = 0.3
            docTableCell.VerticalAlignment = TableCellVerticalAlignment.Center
            docTableCell.BackgroundColor = Color.WhiteSmoke

            cntCol = 1
            range = doc.InsertSingleLineText(docTable.Rows(0).Cells(cntCol).Range.Start, "Description")
            SetCharacterStyles(range, "StepLabel")
            ParagraphAlignmentStyle(range, 2, 0)

            docTableCell = docTable.Rows(cntRow).Cells(cntCol)
            docTableCell.PreferredWidthType = WidthType.Fixed
            docTableCell.Height = 0.3
            docTableCell.VerticalAlignment = TableCellVerticalAlignment.Center
            docTableCell.BackgroundColor = Color.WhiteSmoke

            cntCol = 2
            range = doc.InsertSingleLineText(docTable.Rows(0).Cells(cntCol).Range.Start, "Tol")
            SetCharacterStyles(range, "StepLabel")
            ParagraphAlignmentStyle(range, 2, 0)

            docTableCell = docTable.Rows(cntRow).Cells(cntCol)
            docTableCell.PreferredWidthType = WidthType.Fixed
            docTableCell.PreferredWidth = 0.3
            docTableCell.Height = 0.3
            docTableCell.VerticalAlignment = TableCellVerticalAlignment.Center
            docTableCell.BackgroundColor = Color.WhiteSmoke

            ' Only the size headings fall inside this first update block; the fixed headings above
            ' were written and formatted before it.
            docTable.BeginUpdate() 'Disable automatic recalculation

            ' Column cntCol shows size cntCol - 3 + iInc: with iInc 5 and iNumEnd 4, columns 3 to
            ' 7 show Sizes(5) to Sizes(9). The highest column, iNumEnd + 3, must exist, so iNumEnd
            ' can be at most iNumSizes - 1.
            For cntCol = 3 To (iNumEnd + 3) Step 1
                range = doc.InsertSingleLineText(docTable.Rows(0).Cells(cntCol).Range.Start, udtSpecSheet.Sizes(cntCol - 3 + iInc))
                SetCharacterStyles(range, "StepLabel")
                ParagraphAlignmentStyle(range, 2, 0)

                docTableCell = docTable.Rows(cntRow).Cells(cntCol)
                docTableCell.PreferredWidthType = WidthType.Fixed
                ' Size heading cells take a fixed 0.1 width, the same value their body cells get
                ' below.
                docTableCell.PreferredWidth = 0.1
                docTableCell.Height = 0.3
                docTableCell.VerticalAlignment = TableCellVerticalAlignment.Center
                docTableCell.BackgroundColor = Color.WhiteSmoke

            Next cntCol

            'Re-enable automatic recalculation
            docTable.EndUpdate()

            docTable.BeginUpdate() 'Disable automatic recalculation

            ' Body rows run from 1, and cntRow is both the table row and the row number passed to
            ' LoadSpecGrid.
            For cntRow = 1 To iCount Step 1
                sDescription = ""
                ' Description and tolerance are reset before each LoadSpecGrid call, so a row for
                ' which the call sets nothing shows an empty description and a tolerance of 0.
                dTolerance = 0
                LoadSpecGrid(cntRow, sDescription, dTolerance)
                ' The Num cell shows the 1-based row number itself, not a stored value.
                range = doc.InsertSingleLineText(docTable.Rows(cntRow).Cells(0).Range.Start, cntRow.ToString)
                SetCharacterStyles(range, "TableBodyStyle")
                ParagraphAlignmentStyle(range, 2, 0)

                docTableCell = docTable.Rows(cntRow).Cells(0)
                docTableCell.PreferredWidthType = WidthType.Fixed
                docTableCell.PreferredWidth = 0.3
                docTableCell.Height = 0.3
                docTableCell.VerticalAlignment = TableCellVerticalAlignment.Center

                range = doc.InsertSingleLineText(docTable.Rows(cntRow).Cells(1).Range.Start, sDescription)
                SetCharacterStyles(range, "TableBodyStyle")

                docTableCell = docTable.Rows(cntRow).Cells(1)
                docTableCell.PreferredWidthType = WidthType.Fixed
                docTableCell.Height = 0.3
                docTableCell.VerticalAlignment = TableCellVerticalAlignment.Center

                ' Tolerance is written with Double.ToString, which uses the current culture's
                ' number format with no fixed decimals, so 1 shows as 1 rather than 1.00.
                range = doc.InsertSingleLineText(docTable.Rows(cntRow).Cells(2).Range.Start, dTolerance.ToString)
                SetCharacterStyles(range, "TableBodyStyle")
                ParagraphAlignmentStyle(range, 2, 0)

                docTableCell = docTable.Rows(cntRow).Cells(2)
                docTableCell.PreferredWidthType = WidthType.Fixed
                docTableCell.PreferredWidth = 0.3
                docTableCell.Height = 0.3
                docTableCell.VerticalAlignment = TableCellVerticalAlignment.Center

                ' Body size values start at gdSpecSizeArray(iInc) and fill cells 3 to iNumEnd + 3,
                ' matching the size headings above. The array is read right after LoadSpecGrid
                ' for the same row.
                For cntCol = 0 To iNumEnd Step 1
                    sCntSize = gdSpecSizeArray(cntCol + iInc).ToString
                    range = doc.InsertSingleLineText(docTable.Rows(cntRow).Cells(cntCol + 3).Range.Start, sCntSize)
                    SetCharacterStyles(range, "TableBodyStyle")
                    ParagraphAlignmentStyle(range, 2, 0)

                    docTableCell = docTable.Rows(cntRow).Cells(cntCol + 3)
                    SetTableCells(docTableCell, 0.3, Color.White)

                    ' The preferred width is set after SetTableCells, giving body size cells the
                    ' same 0.1 width as their headings.
                    docTableCell.PreferredWidth = 0.1
                Next cntCol

            Next cntRow

            'Re-enable automatic recalculation
            docTable.EndUpdate()

        Catch ex As Exception
            Dim sProcName As String = Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Writes a two-row color palette: the top row labels each color with its code and name, and
    ''' the bottom row is a swatch cell filled with that color, for colors iInc through iInc +
    ''' iNumEnd of udtColor.
    ''' </summary>
    Friend Sub CreateColorPaletteTable(ByVal iNumColors As Integer, ByVal iNumEnd As Integer, ByVal iInc As Integer)

        Try
            Dim iNumCols As Integer = iNumColors 'Number of columns in my table
            Dim tableCount As Integer = doc.Tables.Count
            ' A line feed is appended only when exactly four tables already exist, putting a
            ' paragraph break before the new table; appending text adds no table, so tableCount
            ' still gives the new table's index.
            If tableCount = 4 Then doc.AppendText(ControlChars.Lf)
            ' Created with iNumCols - 1 columns; the Append below brings the label row to
            ' iNumColors cells.
            Dim docTable As Table = doc.Tables.Create(doc.Range.End, 2, iNumCols - 1, AutoFitBehaviorType.AutoFitToWindow)
            Dim docTableCell As TableCell = Nothing

            docTable.Rows(0).Cells.Append()

            'Use the table
            docTable = doc.Tables(tableCount)

            docTable.BeginUpdate() 'Disable automatic recalculation


            ' cntCol is the column and cntCol + iInc the color: with iInc 6 and iNumEnd 2, columns
            ' 0 to 2 show colors 6, 7 and 8. iNumEnd must stay below iNumColors for the label cell
            ' to exist.
            For cntCol As Integer = 0 To iNumEnd Step 1
                range = doc.InsertSingleLineText(docTable.Rows(0).Cells(cntCol).Range.Start, udtColor.ColorCode(cntCol + iInc) & " " & udtColor.ColorName(cntCol + iInc))
                SetCharacterStyles(range, "BodyStyle")
                ParagraphAlignmentStyle(range, 2, 0)
                docTableCell = docTable.Rows(1).Cells(cntCol)
                ' The swatch cell's background is the color itself, passed where the other tables
                ' pass Color.White; the swatch row gets no text.
                SetTableCells(docTableCell, 0.3, udtColor.Color(cntCol + iInc))
            Next cntCol

            'Re-enable automatic recalculation
            docTable.EndUpdate()

        Catch ex As Exception
            Dim sProcName As String = Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Writes the costing materials grid from udtCosting: group, name, quantity with units, unit
    ''' price and line subtotal, one row per material.
    ''' </summary>
    Friend Sub CreateMaterialsListTable()

        ' 4 columns plus the appended cell give five headings, indexes 0 to 4, which the
        ' formatting loops below name directly.
        Const ciNumCols As Integer = 4 'Number of columns in my table
        ' ChrW(8364) is the euro sign, placed after the amount when gbEuroCurrency is True.
        Const csEuroSign As String = ChrW(8364)

        Dim iNumRows As Integer
        Dim sHeader As String
        Dim cntRow As Integer
        Dim cntCol As Integer

        Try
            ' MaterialCount sizes the table and bounds both fill loops; 0 materials leaves only
            ' the heading row.
            iNumRows = udtCosting.MaterialCount
            Dim iCount As Integer = doc.Tables.Count
            Dim docTable As Table = doc.Tables.Create(doc.Range.End, iNumRows + 1, ciNumCols, AutoFitBehaviorType.AutoFitToWindow)
            Dim docTableCell As TableCell = Nothing
            docTable.Rows(0).Cells.Append()

            'Use the table
            docTable = doc.Tables(iCount)

            'Column headings
            cntCol = 0
            range = doc.InsertSingleLineText(docTable.Rows(0).Cells(cntCol).Range.Start, "Group")
            SetCharacterStyles(range, "StepLabel")
            ParagraphAlignmentStyle(range, 2, 0)

            cntCol = 1
            range = doc.InsertSingleLineText(docTable.Rows(0).Cells(cntCol).Range.Start, "Name")
            SetCharacterStyles(range, "StepLabel")
            ParagraphAlignmentStyle(range, 2, 0)

            cntCol = 2
            range = doc.InsertSingleLineText(docTable.Rows(0).Cells(cntCol).Range.Start, "Qty/Units")
            SetCharacterStyles(range, "StepLabel")
            ParagraphAlignmentStyle(range, 2, 0)

            cntCol = 3
            range = doc.InsertSingleLineText(docTable.Rows(0).Cells(cntCol).Range.Start, "Price")
            SetCharacterStyles(range, "StepLabel")
            ParagraphAlignmentStyle(range, 2, 0)

            cntCol = 4
            range = doc.InsertSingleLineText(docTable.Rows(0).Cells(cntCol).Range.Start, "Sub Total")
            SetCharacterStyles(range, "StepLabel")
            ParagraphAlignmentStyle(range, 2, 0)

            docTable.BeginUpdate() 'Disable automatic recalculation

            For cntRow = 0 To udtCosting.MaterialCount - 1
                sHeader = udtCosting.MaterialGroup(cntRow)
                range = doc.InsertSingleLineText(docTable.Rows(cntRow + 1).Cells(0).Range.Start, sHeader)
                SetCharacterStyles(range, "BodyStyle")
                ParagraphAlignmentStyle(range, 2, 0)

                sHeader = udtCosting.MaterialName(cntRow)
                range = doc.InsertSingleLineText(docTable.Rows(cntRow + 1).Cells(1).Range.Start, sHeader)
                SetCharacterStyles(range, "BodyStyle")
                ParagraphAlignmentStyle(range, 2, 0)

                ' Quantity and units are joined with a space, so 2.5 and m give 2.5 m.
                sHeader = udtCosting.MaterialQuantity(cntRow) & " " & udtCosting.MaterialUnits(cntRow)
                range = doc.InsertSingleLineText(docTable.Rows(cntRow + 1).Cells(2).Range.Start, sHeader)
                SetCharacterStyles(range, "BodyStyle")
                ParagraphAlignmentStyle(range, 2, 0)

                ' Without the euro flag, FormatCurrency applies the current culture's currency
                ' format; with it, the raw value is concatenated with the euro sign and no
                ' rounding or padding, so 12.5 shows as 12.5€.
                If gbEuroCurrency = False Then
                    sHeader = FormatCurrency(udtCosting.MaterialPrice(cntRow))
                Else
                    sHeader = udtCosting.MaterialPrice(cntRow) & csEuroSign
                End If
                range = doc.InsertSingleLineText(docTable.Rows(cntRow + 1).Cells(3).Range.Start, sHeader)
                SetCharacterStyles(range, "BodyStyle")
                ParagraphAlignmentStyle(range, 2, 0)

                sHeader = udtCosting.MaterialSubTotal(cntRow)
                If gbEuroCurrency = False Then
                    sHeader = FormatCurrency(udtCosting.MaterialSubTotal(cntRow))
                Else
                    sHeader = udtCosting.MaterialSubTotal(cntRow) & csEuroSign
                End If
                range = doc.InsertSingleLineText(docTable.Rows(cntRow + 1).Cells(4).Range.Start, sHeader)
                SetCharacterStyles(range, "BodyStyle")
                ParagraphAlignmentStyle(range, 2, 0)

            Next cntRow

            ' Headings 0 to 4 get SetTableHeaderRow, then body rows 1 to MaterialCount get
            ' SetTableCells on the same five cells.
            For cntCol = 0 To 4 Step 1
                docTableCell = docTable.Rows(0).Cells(cntCol)
                SetTableHeaderRow(docTableCell, 0.375)
            Next cntCol

            For cntRow = 1 To udtCosting.MaterialCount Step 1
                For cntCol = 0 To 4 Step 1

                    docTableCell = docTable.Rows(cntRow).Cells(cntCol)
                    SetTableCells(docTableCell, 0.3, Color.White)

                Next cntCol
            Next cntRow

            'Re-enable automatic recalculation
            docTable.EndUpdate()

        Catch ex As Exception
            Dim sProcName As String = Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Writes the labor cost table: eight fixed processes, each row showing hours, price per hour
    ''' and their product, read from paired udtCosting fields whose names end in 0 (the Num Hours
    ''' column) and 1 (the Price/Hour column).
    ''' </summary>
    Friend Sub CreateLaborCostTable()

        Const ciNumCols As Integer = 3 'Number of columns in my table
        Const csEuroSign As String = ChrW(8364)

        ' This local sLabel hides the module-level one, so the shared field is left untouched by
        ' this sub.
        Dim sLabel As String
        Dim cntRow As Integer
        Dim cntCol As Integer

        Try
            Dim iCount As Integer = doc.Tables.Count
            ' Nine rows: the heading row plus eight processes at fixed rows 1 to 8; 3 columns plus
            ' the appended cell give four.
            Dim docTable As Table = doc.Tables.Create(doc.Range.End, 9, ciNumCols, AutoFitBehaviorType.AutoFitToWindow)
            Dim docTableCell As TableCell = Nothing

            docTable.Rows(0).Cells.Append()

            'Use the table
            docTable = doc.Tables(iCount)

            'Column headings
            cntCol = 0
            range = doc.InsertSingleLineText(docTable.Rows(0).Cells(cntCol).Range.Start, "Process")
            SetCharacterStyles(range, "StepLabel")
            ParagraphAlignmentStyle(range, 2, 0)

            cntCol = 1
            range = doc.InsertSingleLineText(docTable.Rows(0).Cells(cntCol).Range.Start, "Num Hours")
            SetCharacterStyles(range, "StepLabel")
            ParagraphAlignmentStyle(range, 2, 0)

            cntCol = 2
            range = doc.InsertSingleLineText(docTable.Rows(0).Cells(cntCol).Range.Start, "Price/Hour")
            SetCharacterStyles(range, "StepLabel")
            ParagraphAlignmentStyle(range, 2, 0)

            cntCol = 3
            range = doc.InsertSingleLineText(docTable.Rows(0).Cells(cntCol).Range.Start, "Sub Total")
            SetCharacterStyles(range, "StepLabel")
            ParagraphAlignmentStyle(range, 2, 0)

            docTable.BeginUpdate() 'Disable automatic recalculation

            cntRow = 1
            sLabel = "Pattern Making"
            range = doc.InsertSingleLineText(docTable.Rows(cntRow).Cells(0).Range.Start, sLabel)
            SetCharacterStyles(range, "BodyStyle")
            ParagraphAlignmentStyle(range, 2, 0)

            ' Hours are written with ToString and no currency formatting.
            sLabel = udtCosting.Patterns0.ToString
            range = doc.InsertSingleLineText(docTable.Rows(cntRow).Cells(1).Range.Start, sLabel)
            SetCharacterStyles(range, "BodyStyle")
            ParagraphAlignmentStyle(range, 2, 0)

            If gbEuroCurrency = False Then
                sLabel = FormatCurrency(udtCosting.Patterns1)
            Else
                sLabel = udtCosting.Patterns1 & csEuroSign
            End If
            range = doc.InsertSingleLineText(docTable.Rows(cntRow).Cells(2).Range.Start, sLabel)
            SetCharacterStyles(range, "BodyStyle")
            ParagraphAlignmentStyle(range, 2, 0)

            ' The subtotal is computed here, not read from udtCosting: 2.5 hours at 40 per hour
            ' gives 100, shown through FormatCurrency or as 100€.
            If gbEuroCurrency = False Then
                sLabel = FormatCurrency(udtCosting.Patterns0 * udtCosting.Patterns1)
            Else
                sLabel = (udtCosting.Patterns0 * udtCosting.Patterns1) & csEuroSign
            End If
            range = doc.InsertSingleLineText(docTable.Rows(cntRow).Cells(3).Range.Start, sLabel)
            SetCharacterStyles(range, "BodyStyle")
            ParagraphAlignmentStyle(range, 2, 0)


            cntRow = 2
            sLabel = "Fitting"
            range = doc.InsertSingleLineText(docTable.Rows(cntRow).Cells(0).Range.Start, sLabel)
            SetCharacterStyles(range, "BodyStyle")
            ParagraphAlignmentStyle(range, 2, 0)

            sLabel = udtCosting.Fitting0.ToString
            range = doc.InsertSingleLineText(docTable.Rows(cntRow).Cells(1).Range.Start, sLabel)
            SetCharacterStyles(range, "BodyStyle")
            ParagraphAlignmentStyle(range, 2, 0)

            If gbEuroCurrency = False Then
                sLabel = FormatCurrency(udtCosting.Fitting1)
            Else
                sLabel = udtCosting.Fitting1 & csEuroSign
            End If
            range = doc.InsertSingleLineText(docTable.Rows(cntRow).Cells(2).Range.Start, sLabel)
            SetCharacterStyles(range, "BodyStyle")
            ParagraphAlignmentStyle(range, 2, 0)

            If gbEuroCurrency = False Then
                sLabel = FormatCurrency(udtCosting.Fitting0 * udtCosting.Fitting1)
            Else
                sLabel = (udtCosting.Fitting0 * udtCosting.Fitting1) & csEuroSign
            End If
            range = doc.InsertSingleLineText(docTable.Rows(cntRow).Cells(3).Range.Start, sLabel)
            SetCharacterStyles(range, "BodyStyle")
            ParagraphAlignmentStyle(range, 2, 0)

            cntRow = 3
            sLabel = "Sample Making"
            range = doc.InsertSingleLineText(docTable.Rows(cntRow).Cells(0).Range.Start, sLabel)
            SetCharacterStyles(range, "BodyStyle")
            ParagraphAlignmentStyle(range, 2, 0)

            sLabel = udtCosting.Sample0.ToString
            range = doc.InsertSingleLineText(docTable.Rows(cntRow).Cells(1).Range.Start, sLabel)
            SetCharacterStyles(range, "BodyStyle")
            ParagraphAlignmentStyle(range, 2, 0)

            If gbEuroCurrency = False Then
                sLabel = FormatCurrency(udtCosting.Sample1)
            Else
                sLabel = udtCosting.Sample1 & csEuroSign
            End If
            range = doc.InsertSingleLineText(docTable.Rows(cntRow).Cells(2).Range.Start, sLabel)
            SetCharacterStyles(range, "BodyStyle")
            ParagraphAlignmentStyle(range, 2, 0)

            If gbEuroCurrency = False Then
                sLabel = FormatCurrency(udtCosting.Sample0 * udtCosting.Sample1)
            Else
                sLabel = (udtCosting.Sample0 * udtCosting.Sample1) & csEuroSign
            End If
            range = doc.InsertSingleLineText(docTable.Rows(cntRow).Cells(3).Range.Start, sLabel)
            SetCharacterStyles(range, "BodyStyle")
            ParagraphAlignmentStyle(range, 2, 0)

            cntRow = 4
            sLabel = "Fabric Preparation"
            range = doc.InsertSingleLineText(docTable.Rows(cntRow).Cells(0).Range.Start, sLabel)
            SetCharacterStyles(range, "BodyStyle")
            ParagraphAlignmentStyle(range, 2, 0)

            sLabel = udtCosting.Fabric0.ToString
            range = doc.InsertSingleLineText(docTable.Rows(cntRow).Cells(1).Range.Start, sLabel)
            SetCharacterStyles(range, "BodyStyle")
            ParagraphAlignmentStyle(range, 2, 0)

            If gbEuroCurrency = False Then
                sLabel = FormatCurrency(udtCosting.Fabric1)
            Else
                sLabel = udtCosting.Fabric1 & csEuroSign
            End If
            range = doc.InsertSingleLineText(docTable.Rows(cntRow).Cells(2).Range.Start, sLabel)
            SetCharacterStyles(range, "BodyStyle")
            ParagraphAlignmentStyle(range, 2, 0)

            If gbEuroCurrency = False Then
                sLabel = FormatCurrency(udtCosting.Fabric0 * udtCosting.Fabric1)
            Else
                sLabel = (udtCosting.Fabric0 * udtCosting.Fabric1) & csEuroSign
            End If
            range = doc.InsertSingleLineText(docTable.Rows(cntRow).Cells(3).Range.Start, sLabel)
            SetCharacterStyles(range, "BodyStyle")
            ParagraphAlignmentStyle(range, 2, 0)

            cntRow = 5
            sLabel = "Fabric Layout"
            range = doc.InsertSingleLineText(docTable.Rows(cntRow).Cells(0).Range.Start, sLabel)
            SetCharacterStyles(range, "BodyStyle")
            ParagraphAlignmentStyle(range, 2, 0)

            sLabel = udtCosting.Layout0.ToString
            range = doc.InsertSingleLineText(docTable.Rows(cntRow).Cells(1).Range.Start, sLabel)
            SetCharacterStyles(range, "BodyStyle")
            ParagraphAlignmentStyle(range, 2, 0)

            If gbEuroCurrency = False Then
                sLabel = FormatCurrency(udtCosting.Layout1)
            Else
                sLabel = udtCosting.Layout1 & csEuroSign
            End If
            range = doc.InsertSingleLineText(docTable.Rows(cntRow).Cells(2).Range.Start, sLabel)
            SetCharacterStyles(range, "BodyStyle")
            ParagraphAlignmentStyle(range, 2, 0)

            If gbEuroCurrency = False Then
                sLabel = FormatCurrency(udtCosting.Layout0 * udtCosting.Layout1)
            Else
                sLabel = (udtCosting.Layout0 * udtCosting.Layout1) & csEuroSign
            End If
            range = doc.InsertSingleLineText(docTable.Rows(cntRow).Cells(3).Range.Start, sLabel)
            SetCharacterStyles(range, "BodyStyle")
            ParagraphAlignmentStyle(range, 2, 0)

            cntRow = 6
            sLabel = "Fabric Cutting"
            range = doc.InsertSingleLineText(docTable.Rows(cntRow).Cells(0).Range.Start, sLabel)
            SetCharacterStyles(range, "BodyStyle")
            ParagraphAlignmentStyle(range, 2, 0)

            sLabel = udtCosting.Cutting0.ToString
            range = doc.InsertSingleLineText(docTable.Rows(cntRow).Cells(1).Range.Start, sLabel)
            SetCharacterStyles(range, "BodyStyle")
            ParagraphAlignmentStyle(range, 2, 0)

            If gbEuroCurrency = False Then
                sLabel = FormatCurrency(udtCosting.Cutting1)
            Else
                sLabel = udtCosting.Cutting1 & csEuroSign
            End If
            range = doc.InsertSingleLineText(docTable.Rows(cntRow).Cells(2).Range.Start, sLabel)
            SetCharacterStyles(range, "BodyStyle")
            ParagraphAlignmentStyle(range, 2, 0)

            If gbEuroCurrency = False Then
                sLabel = FormatCurrency(udtCosting.Cutting0 * udtCosting.Cutting1)
            Else
                sLabel = (udtCosting.Cutting0 * udtCosting.Cutting1) & csEuroSign
            End If
            range = doc.InsertSingleLineText(docTable.Rows(cntRow).Cells(3).Range.Start, sLabel)
            SetCharacterStyles(range, "BodyStyle")
            ParagraphAlignmentStyle(range, 2, 0)

            cntRow = 7
            sLabel = "Garment Assembly"
            range = doc.InsertSingleLineText(docTable.Rows(cntRow).Cells(0).Range.Start, sLabel)
            SetCharacterStyles(range, "BodyStyle")
            ParagraphAlignmentStyle(range, 2, 0)

            sLabel = udtCosting.Sewing0.ToString
            range = doc.InsertSingleLineText(docTable.Rows(cntRow).Cells(1).Range.Start, sLabel)
            SetCharacterStyles(range, "BodyStyle")
            ParagraphAlignmentStyle(range, 2, 0)

            If gbEuroCurrency = False Then
                sLabel = FormatCurrency(udtCosting.Sewing1)
            Else
                sLabel = udtCosting.Sewing1 & csEuroSign
            End If
            range = doc.InsertSingleLineText(docTable.Rows(cntRow).Cells(2).Range.Start, sLabel)
            SetCharacterStyles(range, "BodyStyle")
            ParagraphAlignmentStyle(range, 2, 0)

            If gbEuroCurrency = False Then
                sLabel = FormatCurrency(udtCosting.Sewing0 * udtCosting.Sewing1)
            Else
                sLabel = (udtCosting.Sewing0 * udtCosting.Sewing1) & csEuroSign
            End If
            range = doc.InsertSingleLineText(docTable.Rows(cntRow).Cells(3).Range.Start, sLabel)
            SetCharacterStyles(range, "BodyStyle")
            ParagraphAlignmentStyle(range, 2, 0)

            cntRow = 8
            sLabel = "Finishing"
            range = doc.InsertSingleLineText(docTable.Rows(cntRow).Cells(0).Range.Start, sLabel)
            SetCharacterStyles(range, "BodyStyle")
            ParagraphAlignmentStyle(range, 2, 0)

            sLabel = udtCosting.Finishing0.ToString
            range = doc.InsertSingleLineText(docTable.Rows(cntRow).Cells(1).Range.Start, sLabel)
            SetCharacterStyles(range, "BodyStyle")
            ParagraphAlignmentStyle(range, 2, 0)

            If gbEuroCurrency = False Then
                sLabel = FormatCurrency(udtCosting.Finishing1)
            Else
                sLabel = udtCosting.Finishing1 & csEuroSign
            End If
            range = doc.InsertSingleLineText(docTable.Rows(cntRow).Cells(2).Range.Start, sLabel)
            SetCharacterStyles(range, "BodyStyle")
            ParagraphAlignmentStyle(range, 2, 0)

            If gbEuroCurrency = False Then
                sLabel = FormatCurrency(udtCosting.Finishing0 * udtCosting.Finishing1)
            Else
                sLabel = (udtCosting.Finishing0 * udtCosting.Finishing1) & csEuroSign
            End If
            range = doc.InsertSingleLineText(docTable.Rows(cntRow).Cells(3).Range.Start, sLabel)
            SetCharacterStyles(range, "BodyStyle")
            ParagraphAlignmentStyle(range, 2, 0)

            ' The heading row is formatted inline instead of through SetTableHeaderRow: fixed
            ' width type, 0.375 height, vertically centered, WhiteSmoke background.
            For cntCol = 0 To 3 Step 1
                docTableCell = docTable.Rows(0).Cells(cntCol)
                docTableCell.PreferredWidthType = WidthType.Fixed
                docTableCell.Height = 0.375
                docTableCell.VerticalAlignment = TableCellVerticalAlignment.Center
                docTableCell.BackgroundColor = Color.WhiteSmoke
            Next

            ' Body rows 1 to 8 and cells 0 to 3 match the fixed layout, so changing the number of
            ' processes means changing the Create row count and these bounds together.
            For cntRow = 1 To 8 Step 1
                For cntCol = 0 To 3 Step 1

                    docTableCell = docTable.Rows(cntRow).Cells(cntCol)
                    SetTableCells(docTableCell, 0.3, Color.White)

                Next cntCol
            Next cntRow

            'Re-enable automatic recalculation
            docTable.EndUpdate()

        Catch ex As Exception
            Dim sProcName As String = Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Writes the cost summary: materials, direct labor, derived indirect labor and indirect costs,
    ''' total manufacturing cost, gross margin and wholesale price, with the rate shown beside each
    ''' derived row.
    ''' </summary>
    Friend Sub CreateCostSummaryTable()

        Const ciNumCols As Integer = 2 'Number of columns in my table
        Const csEuroSign As String = ChrW(8364)

        Dim sLabel As String
        Dim cntRow As Integer
        Dim cntCol As Integer

        Try

            Dim iCount As Integer = doc.Tables.Count
            ' Eight rows: the heading plus seven categories at fixed rows 1 to 7; 2 columns and
            ' the appended cell give Category, Total and Percentage.
            Dim docTable As Table = doc.Tables.Create(doc.Range.End, 8, ciNumCols, AutoFitBehaviorType.AutoFitToWindow)
            Dim docTableCell As TableCell = Nothing
            docTable.Rows(0).Cells.Append()

            'Use the table
            docTable = doc.Tables(iCount)

            'Column headings
            cntCol = 0
            range = doc.InsertSingleLineText(docTable.Rows(0).Cells(cntCol).Range.Start, "Category")
            SetCharacterStyles(range, "StepLabel")
            ParagraphAlignmentStyle(range, 2, 0)

            cntCol = 1
            range = doc.InsertSingleLineText(docTable.Rows(0).Cells(cntCol).Range.Start, "Total")
            SetCharacterStyles(range, "StepLabel")
            ParagraphAlignmentStyle(range, 2, 0)

            cntCol = 2
            range = doc.InsertSingleLineText(docTable.Rows(0).Cells(cntCol).Range.Start, "Percentage")
            SetCharacterStyles(range, "StepLabel")
            ParagraphAlignmentStyle(range, 2, 0)

            docTable.BeginUpdate() 'Disable automatic recalculation

            cntRow = 1
            sLabel = "Materials Total"
            range = doc.InsertSingleLineText(docTable.Rows(cntRow).Cells(0).Range.Start, sLabel)
            SetCharacterStyles(range, "BodyStyle")
            ParagraphAlignmentStyle(range, 2, 0)

            ' MaterialsCost is shown as stored; with the euro flag it is written with ToString
            ' followed by the euro sign.
            If gbEuroCurrency = False Then
                sLabel = FormatCurrency(udtCosting.MaterialsCost)
            Else
                sLabel = udtCosting.MaterialsCost.ToString & csEuroSign
            End If
            range = doc.InsertSingleLineText(docTable.Rows(cntRow).Cells(1).Range.Start, sLabel)
            SetCharacterStyles(range, "BodyStyle")
            ParagraphAlignmentStyle(range, 2, 0)

            cntRow = 2
            sLabel = "Direct Labor"
            range = doc.InsertSingleLineText(docTable.Rows(cntRow).Cells(0).Range.Start, sLabel)
            SetCharacterStyles(range, "BodyStyle")
            ParagraphAlignmentStyle(range, 2, 0)

            If gbEuroCurrency = False Then
                sLabel = FormatCurrency(udtCosting.DLabor)
            Else
                sLabel = udtCosting.DLabor.ToString & csEuroSign
            End If
            range = doc.InsertSingleLineText(docTable.Rows(cntRow).Cells(1).Range.Start, sLabel)
            SetCharacterStyles(range, "BodyStyle")
            ParagraphAlignmentStyle(range, 2, 0)

            cntRow = 3
            sLabel = "Indirect Labor"
            range = doc.InsertSingleLineText(docTable.Rows(cntRow).Cells(0).Range.Start, sLabel)
            SetCharacterStyles(range, "BodyStyle")
            ParagraphAlignmentStyle(range, 2, 0)

            If gbEuroCurrency = False Then
                ' Indirect labor is DLabor times ILabor percent, rounded to 2 places: DLabor 200
                ' with ILabor 15 gives 30. Math.Round without a mode rounds a midpoint to even, so
                ' 0.125 becomes 0.12.
                sLabel = FormatCurrency(Math.Round(udtCosting.DLabor * (udtCosting.ILabor / 100), 2))
            Else
                sLabel = Math.Round(udtCosting.DLabor * (udtCosting.ILabor / 100), 2) & csEuroSign
            End If
            range = doc.InsertSingleLineText(docTable.Rows(cntRow).Cells(1).Range.Start, sLabel)
            SetCharacterStyles(range, "BodyStyle")
            ParagraphAlignmentStyle(range, 2, 0)

            ' The Percentage column shows the rate as entered, such as 15%, and is filled only on
            ' the three rows whose totals are derived from a rate.
            sLabel = udtCosting.ILabor & "%"
            range = doc.InsertSingleLineText(docTable.Rows(cntRow).Cells(2).Range.Start, sLabel)
            SetCharacterStyles(range, "BodyStyle")
            ParagraphAlignmentStyle(range, 2, 0)

            cntRow = 4
            sLabel = "Indirect Costs"
            range = doc.InsertSingleLineText(docTable.Rows(cntRow).Cells(0).Range.Start, sLabel)
            SetCharacterStyles(range, "BodyStyle")
            ParagraphAlignmentStyle(range, 2, 0)

            If gbEuroCurrency = False Then
                ' Indirect costs apply ICosts percent to materials plus direct labor: 150 and 200
                ' at 10% give 35.
                sLabel = FormatCurrency(Math.Round((udtCosting.MaterialsCost + udtCosting.DLabor) * (udtCosting.ICosts / 100), 2))
            Else
                sLabel = Math.Round((udtCosting.MaterialsCost + udtCosting.DLabor) * (udtCosting.ICosts / 100), 2) & csEuroSign
            End If
            range = doc.InsertSingleLineText(docTable.Rows(cntRow).Cells(1).Range.Start, sLabel)
            SetCharacterStyles(range, "BodyStyle")
            ParagraphAlignmentStyle(range, 2, 0)

            sLabel = udtCosting.ICosts & "%"
            range = doc.InsertSingleLineText(docTable.Rows(cntRow).Cells(2).Range.Start, sLabel)
            SetCharacterStyles(range, "BodyStyle")
            ParagraphAlignmentStyle(range, 2, 0)

            cntRow = 5
            sLabel = "Total Mfg. Cost"
            range = doc.InsertSingleLineText(docTable.Rows(cntRow).Cells(0).Range.Start, sLabel)
            ParagraphAlignmentStyle(range, 2, 0)

            If gbEuroCurrency = False Then
                ' TotalMfgCost is read from udtCosting, not summed from the rows above, so the
                ' table shows whatever total was stored.
                sLabel = FormatCurrency(udtCosting.TotalMfgCost)
            Else
                sLabel = udtCosting.TotalMfgCost & csEuroSign
            End If
            range = doc.InsertSingleLineText(docTable.Rows(cntRow).Cells(1).Range.Start, sLabel)
            SetCharacterStyles(range, "BodyStyle")
            ParagraphAlignmentStyle(range, 2, 0)

            cntRow = 6
            sLabel = "Gross Margin"
            range = doc.InsertSingleLineText(docTable.Rows(cntRow).Cells(0).Range.Start, sLabel)
            SetCharacterStyles(range, "BodyStyle")
            ParagraphAlignmentStyle(range, 2, 0)

            If gbEuroCurrency = False Then
                ' Gross margin is Margin percent of TotalMfgCost, rounded to 2 places: 415 at 50%
                ' gives 207.5.
                sLabel = FormatCurrency(Math.Round(udtCosting.TotalMfgCost * (udtCosting.Margin / 100), 2))
            Else
                sLabel = Math.Round(udtCosting.TotalMfgCost * (udtCosting.Margin / 100), 2) & csEuroSign
            End If
            range = doc.InsertSingleLineText(docTable.Rows(cntRow).Cells(1).Range.Start, sLabel)
            SetCharacterStyles(range, "BodyStyle")
            ParagraphAlignmentStyle(range, 2, 0)

            sLabel = udtCosting.Margin.ToString & "%"
            range = doc.InsertSingleLineText(docTable.Rows(cntRow).Cells(2).Range.Start, sLabel)
            SetCharacterStyles(range, "BodyStyle")
            ParagraphAlignmentStyle(range, 2, 0)

            cntRow = 7
            sLabel = "Wholesale Price"
            range = doc.InsertSingleLineText(docTable.Rows(cntRow).Cells(0).Range.Start, sLabel)
            ' The wholesale row alone uses BodyStyleBold for both its label and its amount; its
            ' Percentage cell stays empty.
            SetCharacterStyles(range, "BodyStyleBold")
            ParagraphAlignmentStyle(range, 2, 0)

            If gbEuroCurrency = False Then
                sLabel = FormatCurrency(udtCosting.WholesalePrice)
            Else
                sLabel = udtCosting.WholesalePrice & csEuroSign
            End If
            range = doc.InsertSingleLineText(docTable.Rows(cntRow).Cells(1).Range.Start, sLabel)
            SetCharacterStyles(range, "BodyStyleBold")
            ParagraphAlignmentStyle(range, 2, 0)

            For cntCol = 0 To 2 Step 1
                docTableCell = docTable.Rows(0).Cells(cntCol)
                SetTableHeaderRow(docTableCell, 0.375)
            Next

            ' All seven body rows and their three cells get SetTableCells; the headings were
            ' formatted just before with SetTableHeaderRow.
            For cntRow = 1 To 7 Step 1
                For cntCol = 0 To 2 Step 1

                    docTableCell = docTable.Rows(cntRow).Cells(cntCol)
                    SetTableCells(docTableCell, 0.3, Color.White)

                Next cntCol
            Next cntRow
            'Re-enable automatic recalculation
            docTable.EndUpdate()

        Catch ex As Exception
            Dim sProcName As String = Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Writes the style schedule grid of milestone, target date, completion date and who completed
    ''' it, with one body row for each UseDate flag that is set.
    ''' </summary>
    Friend Sub CreateScheduleTableRTF()

        Const ciNumCols As Integer = 3 'Number of columns in my table
        ' Row height applied to the Milestone, Target and Completion Date body cells; the
        ' Completed By cells go through SetTableCells with the same 0.3.
        Const cMaxHeight As Single = 0.3
        Dim iNumRows As Integer 'Number of rows in my table 
        Dim sLabel As String
        Dim cntRow As Integer
        Dim cntCol As Integer

        Try
            ' Counts the set flags among UseDate(0) to UseDate(11); iNumRows starts at its default
            ' 0, so with no flags set the table has only the heading row.
            For cntCol = 0 To 11 Step 1
                If udtStyleSchedule.UseDate(cntCol) = True Then
                    iNumRows = iNumRows + 1
                End If
            Next
            ' cntRow is reused to carry the column count 3 into Create; with the appended cell the
            ' heading row has four cells.
            cntRow = 3
            iNumRows = iNumRows

            Dim iCount As Integer = doc.Tables.Count
            Dim docTable As Table = doc.Tables.Create(doc.Range.End, iNumRows + 1, cntRow, AutoFitBehaviorType.AutoFitToWindow)
            Dim docTableCell As TableCell = Nothing
            docTable.Rows(0).Cells.Append()

            'Use the table
            docTable = doc.Tables(iCount)

            'Column headings
            cntCol = 0
            range = doc.InsertSingleLineText(docTable.Rows(0).Cells(cntCol).Range.Start, "Milestone")
            docTableCell = docTable.Rows(0).Cells(cntCol)
            SetCharacterStyles(range, "StepLabel")
            ParagraphAlignmentStyle(range, 2, 0)

            ' Each column is filled in its own update block, with its heading written just before
            ' the block opens.
            docTable.BeginUpdate() 'Disable automatic recalculation
            cntCol = 0
            ' Body row n shows entry n - 1 of each schedule array, whatever the positions of the
            ' set flags: with UseDate 0, 3 and 7 set, iNumRows is 3 and rows 1 to 3 show
            ' Milestone(0), Milestone(1) and Milestone(2).
            For cntRow = 0 To iNumRows - 1 Step 1

                range = doc.InsertSingleLineText(docTable.Rows(cntRow + 1).Cells(cntCol).Range.Start, udtStyleSchedule.Milestone(cntRow))
                SetCharacterStyles(range, "BodyStyle")
                ParagraphAlignmentStyle(range, 2, 0)

                docTableCell = docTable.Rows(cntRow + 1).Cells(cntCol)
                With docTableCell
                    .PreferredWidthType = WidthType.Fixed
                    .Height = cMaxHeight
                    .VerticalAlignment = TableCellVerticalAlignment.Center
                End With

            Next cntRow
            'Re-enable automatic recalculation
            docTable.EndUpdate()

            cntCol = 1
            range = doc.InsertSingleLineText(docTable.Rows(0).Cells(cntCol).Range.Start, "Target")
            SetCharacterStyles(range, "StepLabel")
            ParagraphAlignmentStyle(range, 2, 0)

            docTable.BeginUpdate() 'Disable automatic recalculation
            cntCol = 1
            For cntRow = 0 To iNumRows - 1 Step 1
                range = doc.InsertSingleLineText(docTable.Rows(cntRow + 1).Cells(cntCol).Range.Start, udtStyleSchedule.Target(cntRow))
                SetCharacterStyles(range, "BodyStyle")
                ParagraphAlignmentStyle(range, 2, 0)

                docTableCell = docTable.Rows(cntRow + 1).Cells(cntCol)
                With docTableCell
                    .PreferredWidthType = WidthType.Fixed
                    .Height = cMaxHeight
                    .VerticalAlignment = TableCellVerticalAlignment.Center
                End With

            Next cntRow
            'Re-enable automatic recalculation
            docTable.EndUpdate()

            cntCol = 2
            range = doc.InsertSingleLineText(docTable.Rows(0).Cells(cntCol).Range.Start, "Completion Date")
            SetCharacterStyles(range, "StepLabel")
            ParagraphAlignmentStyle(range, 2, 0)

            docTable.BeginUpdate() 'Disable automatic recalculation
            cntCol = 2
            For cntRow = 0 To iNumRows - 1 Step 1
                ' Completion Date cells take Actual(cntRow), under the same row-index rule as
                ' Milestone and Target.
                range = doc.InsertSingleLineText(docTable.Rows(cntRow + 1).Cells(cntCol).Range.Start, udtStyleSchedule.Actual(cntRow))
                SetCharacterStyles(range, "BodyStyle")
                ParagraphAlignmentStyle(range, 2, 0)
                docTableCell = docTable.Rows(cntRow + 1).Cells(cntCol)
                With docTableCell
                    .PreferredWidthType = WidthType.Fixed
                    .Height = cMaxHeight
                    .VerticalAlignment = TableCellVerticalAlignment.Center
                End With
            Next cntRow
            'Re-enable automatic recalculation
            docTable.EndUpdate()

            cntCol = 3
            range = doc.InsertSingleLineText(docTable.Rows(0).Cells(cntCol).Range.Start, "Completed By")
            SetCharacterStyles(range, "StepLabel")
            ParagraphAlignmentStyle(range, 2, 0)

            ' This last block is closed only after the heading formatting, so column 3 and the
            ' headings share it.
            docTable.BeginUpdate() 'Disable automatic recalculation
            cntCol = 3
            For cntRow = 0 To iNumRows - 1 Step 1
                range = doc.InsertSingleLineText(docTable.Rows(cntRow + 1).Cells(cntCol).Range.Start, udtStyleSchedule.By(cntRow))
                SetCharacterStyles(range, "BodyStyle")
                ParagraphAlignmentStyle(range, 2, 0)
                docTableCell = docTable.Rows(cntRow + 1).Cells(cntCol)
                ' Column 3 cells are formatted with SetTableCells instead of the inline settings
                ' used for the other three columns.
                SetTableCells(docTableCell, 0.3, Color.White)
            Next cntRow

            'table header rows
            For cntCol = 0 To 3 Step 1
                ' The four heading cells are formatted last, after every column's text is in
                ' place.
                docTableCell = docTable.Rows(0).Cells(cntCol)
                SetTableHeaderRow(docTableCell, 0.375)
            Next cntCol

            'Re-enable automatic recalculation
            docTable.EndUpdate()


        Catch ex As Exception
            Dim sProcName As String = Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try

    End Sub


    ''' <summary>
    ''' Writes a label/value table for the vendor in udtVendor: account, name and creation date
    ''' always, then each contact, address and business field only when it is non-empty, and an
    ''' Active row last.
    ''' </summary>
    Friend Sub CreateVendorTable()

        Const ciNumCols As Integer = 1 'Number of columns in my table  
        Dim cntRow As Integer
        Dim cntCol As Integer
        Dim iNumRows As Integer
        Dim iInc As Integer
        Dim iLoop As Integer

        Try

            Dim iCount As Integer = doc.Tables.Count
            Dim docTable As Table = doc.Tables.Create(doc.Range.End, 1, 1)
            Dim docTableCell As TableCell = Nothing
            docTable.Rows(0).Cells.Append()

            'Use the table
            docTable = doc.Tables(iCount)

            SetColumnWidth(docTable, 4) 'Set width to 4 inches

            ' Row 0 is the account number; each later field becomes a new last row.
            cntRow = 0
            sLabel = "Account:"
            sData = udtVendor.AccountNum
            AddTableCells(docTable, cntRow, "StepLabel", "TableBodyStyle", sLabel, sData)

            Dim newRow As TableRow = docTable.Rows.InsertAfter(cntRow)
            cntRow = cntRow + 1

            sLabel = "Name:"
            sData = udtVendor.VendorName
            AddTableCells(docTable, cntRow, "StepLabel", "TableBodyStyle", sLabel, sData)

            newRow = docTable.Rows.InsertAfter(cntRow)
            cntRow = cntRow + 1

            sLabel = "Date Created:"
            sData = udtVendor.DateEntered
            AddTableCells(docTable, cntRow, "StepLabel", "TableBodyStyle", sLabel, sData)

            ' Each optional field uses the same guard: an empty string adds no row, so blank
            ' fields leave no gap, and the thirteen optional fields make the table anywhere from 4
            ' to 17 rows.
            If udtVendor.ContactName <> "" Then
                newRow = docTable.Rows.InsertAfter(cntRow)
                cntRow = cntRow + 1

                sLabel = "Contact:"
                sData = udtVendor.ContactName
                AddTableCells(docTable, cntRow, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            If udtVendor.Address1 <> "" Then
                newRow = docTable.Rows.InsertAfter(cntRow)
                cntRow = cntRow + 1

                sLabel = "Address:"
                sData = udtVendor.Address1
                AddTableCells(docTable, cntRow, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            If udtVendor.Address2 <> "" Then
                newRow = docTable.Rows.InsertAfter(cntRow)
                cntRow = cntRow + 1

                sLabel = "Address"
                sData = udtVendor.Address2
                AddTableCells(docTable, cntRow, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            If udtVendor.City <> "" Then
                newRow = docTable.Rows.InsertAfter(cntRow)
                cntRow = cntRow + 1

                sLabel = "City:"
                sData = udtVendor.City
                AddTableCells(docTable, cntRow, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            If udtVendor.State <> "" Then
                newRow = docTable.Rows.InsertAfter(cntRow)
                cntRow = cntRow + 1

                sLabel = "State/Province:"
                sData = udtVendor.State
                AddTableCells(docTable, cntRow, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            If udtVendor.Zip <> "" Then
                newRow = docTable.Rows.InsertAfter(cntRow)
                cntRow = cntRow + 1

                sLabel = "Zip/Postal Code:"
                sData = udtVendor.Zip
                AddTableCells(docTable, cntRow, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            If udtVendor.Country <> "" Then
                newRow = docTable.Rows.InsertAfter(cntRow)
                cntRow = cntRow + 1

                sLabel = "Country:"
                sData = udtVendor.Country
                AddTableCells(docTable, cntRow, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            If udtVendor.Telephone <> "" Then
                newRow = docTable.Rows.InsertAfter(cntRow)
                cntRow = cntRow + 1

                sLabel = "Telephone:"
                sData = udtVendor.Telephone
                AddTableCells(docTable, cntRow, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            If udtVendor.Fax <> "" Then
                newRow = docTable.Rows.InsertAfter(cntRow)
                cntRow = cntRow + 1

                sLabel = "Fax:"
                sData = udtVendor.Fax
                AddTableCells(docTable, cntRow, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            If udtVendor.Email <> "" Then
                newRow = docTable.Rows.InsertAfter(cntRow)
                cntRow = cntRow + 1

                sLabel = "eMail:"
                sData = udtVendor.Email
                AddTableCells(docTable, cntRow, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            If udtVendor.URL <> "" Then
                newRow = docTable.Rows.InsertAfter(cntRow)
                cntRow = cntRow + 1

                sLabel = "Website:"
                sData = udtVendor.URL
                AddTableCells(docTable, cntRow, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            If udtVendor.TaxID <> "" Then
                newRow = docTable.Rows.InsertAfter(cntRow)
                cntRow = cntRow + 1

                sLabel = "Tax ID:"
                sData = udtVendor.TaxID
                AddTableCells(docTable, cntRow, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            If udtVendor.Terms <> "" Then
                newRow = docTable.Rows.InsertAfter(cntRow)
                cntRow = cntRow + 1

                sLabel = "Terms:"
                sData = udtVendor.Terms
                AddTableCells(docTable, cntRow, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            ' Active is always added as the final row, whatever optional rows came before it.
            newRow = docTable.Rows.InsertAfter(cntRow)
            cntRow = cntRow + 1

            sLabel = "Active"
            sData = GetYesNo(udtVendor.VendorActive)
            AddTableCells(docTable, cntRow, "StepLabel", "TableBodyStyle", sLabel, sData)

            docTable.BeginUpdate() 'Disable automatic recalculation

            ' cntRow is the last row index, from 3 with no optional fields to 16 with all of them.
            iNumRows = cntRow

            For iLoop = 0 To iNumRows Step 1
                For iInc = 0 To ciNumCols Step 1

                    docTableCell = docTable.Rows(iLoop).Cells(iInc)
                    SetTableCells(docTableCell, 0.3, Color.White)
                    ChangeCellLineStyle(docTableCell, 0)

                Next iInc

            Next iLoop

            'Re-enable automatic recalculation
            docTable.EndUpdate()

        Catch ex As Exception
            Dim sProcName As String = Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Writes a label/value table for the material in udtMaterial: type, code, group, spread type
    ''' and active always, construction and direction when non-empty, and the numeric measurements
    ''' when non-zero.
    ''' </summary>
    Friend Sub CreateMaterialsSummaryTable()

        Const ciNumCols As Integer = 1 'Number of columns in my table  
        Dim cntRow As Integer
        Dim cntCol As Integer
        Dim iNumRows As Integer
        Dim iInc As Integer
        Dim iLoop As Integer
        Dim sBodyType As String = GetBodyType()

        Try

            Dim iCount As Integer = doc.Tables.Count
            Dim docTable As Table = doc.Tables.Create(doc.Range.End, 1, 1)
            Dim docTableCell As TableCell = Nothing
            docTable.Rows(0).Cells.Append()

            'Use the table
            docTable = doc.Tables(iCount)

            SetColumnWidth(docTable, 4) 'Set width to 4 inches

            cntRow = 0
            sLabel = "Type:"
            sData = udtMaterial.Type
            AddTableCells(docTable, cntRow, "StepLabel", "TableBodyStyle", sLabel, sData)

            Dim newRow As TableRow = docTable.Rows.InsertAfter(cntRow)
            cntRow = cntRow + 1

            sLabel = "Code:"
            sData = udtMaterial.Code
            AddTableCells(docTable, cntRow, "StepLabel", "TableBodyStyle", sLabel, sData)

            newRow = docTable.Rows.InsertAfter(cntRow)
            cntRow = cntRow + 1

            sLabel = "Group:"
            sData = udtMaterial.Group
            AddTableCells(docTable, cntRow, "StepLabel", "TableBodyStyle", sLabel, sData)

            ' Text fields are skipped when empty, and the numeric fields below are skipped when
            ' zero.
            If udtMaterial.Construction <> "" Then
                newRow = docTable.Rows.InsertAfter(cntRow)
                cntRow = cntRow + 1

                sLabel = "Construction:"
                sData = udtMaterial.Construction
                AddTableCells(docTable, cntRow, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            If udtMaterial.Direction <> "" Then
                newRow = docTable.Rows.InsertAfter(cntRow)
                cntRow = cntRow + 1

                sLabel = "Direction:"
                sData = udtMaterial.Direction
                AddTableCells(docTable, cntRow, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            newRow = docTable.Rows.InsertAfter(cntRow)
            cntRow = cntRow + 1

            sLabel = "Spread Type:"
            sData = udtMaterial.SpreadType
            AddTableCells(docTable, cntRow, "StepLabel", "TableBodyStyle", sLabel, sData)

            ' A Width of 0 omits the row, so a measurement that is really zero looks the same as
            ' one never entered; Weight, TopSelvage, BottomSelvage and Size follow the same rule.
            If udtMaterial.Width <> 0 Then
                newRow = docTable.Rows.InsertAfter(cntRow)
                cntRow = cntRow + 1

                sLabel = "Width:"
                sData = udtMaterial.Width.ToString
                AddTableCells(docTable, cntRow, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            If udtMaterial.Weight <> 0 Then
                newRow = docTable.Rows.InsertAfter(cntRow)
                cntRow = cntRow + 1

                sLabel = "Weight:"
                sData = udtMaterial.Weight.ToString
                AddTableCells(docTable, cntRow, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            If udtMaterial.TopSelvage <> 0 Then
                newRow = docTable.Rows.InsertAfter(cntRow)
                cntRow = cntRow + 1

                sLabel = "Top Selvage:"
                sData = udtMaterial.TopSelvage.ToString
                AddTableCells(docTable, cntRow, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            If udtMaterial.BottomSelvage <> 0 Then
                newRow = docTable.Rows.InsertAfter(cntRow)
                cntRow = cntRow + 1

                sLabel = "Bottom Selvage:"
                sData = udtMaterial.BottomSelvage.ToString
                AddTableCells(docTable, cntRow, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            If udtMaterial.Size <> 0 Then
                newRow = docTable.Rows.InsertAfter(cntRow)
                cntRow = cntRow + 1

                sLabel = "Size:"
                sData = udtMaterial.Size.ToString
                AddTableCells(docTable, cntRow, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            newRow = docTable.Rows.InsertAfter(cntRow)
            cntRow = cntRow + 1

            sLabel = "Active:"
            sData = GetYesNo(udtMaterial.Active)
            AddTableCells(docTable, cntRow, "StepLabel", "TableBodyStyle", sLabel, sData)

            docTable.BeginUpdate() 'Disable automatic recalculation

            ' With five fixed rows and seven optional ones, cntRow ends between 4 and 11.
            iNumRows = cntRow

            For iLoop = 0 To iNumRows Step 1
                For iInc = 0 To ciNumCols Step 1

                    docTableCell = docTable.Rows(iLoop).Cells(iInc)
                    SetTableCells(docTableCell, 0.3, Color.White)
                    ChangeCellLineStyle(docTableCell, 0)

                Next iInc

            Next iLoop

            'Re-enable automatic recalculation
            docTable.EndUpdate()

        Catch ex As Exception
            Dim sProcName As String = Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Writes a short vendor table for a material: the vendor name, then location and telephone
    ''' only when present, giving one to three rows.
    ''' </summary>
    Friend Sub CreateMaterialVendorTable()

        Const ciNumCols As Integer = 1 'Number of columns in my table  
        Dim cntRow As Integer
        Dim cntCol As Integer
        Dim iNumRows As Integer
        Dim iInc As Integer
        Dim iLoop As Integer

        Try

            Dim iCount As Integer = doc.Tables.Count
            Dim docTable As Table = doc.Tables.Create(doc.Range.End, 1, 1)
            Dim docTableCell As TableCell = Nothing
            docTable.Rows(0).Cells.Append()

            'Use the table
            docTable = doc.Tables(iCount)

            SetColumnWidth(docTable, 4) 'Set width to 4 inches

            cntRow = 0
            sLabel = "Name:"
            sData = udtVendor.VendorName
            AddTableCells(docTable, cntRow, "StepLabel", "TableBodyStyle", sLabel, sData)

            Dim newRow As TableRow
            ' Location is shown whenever City is non-empty and joins City and State with a comma
            ' and a space, so a City of Lyon with an empty State reads as Lyon followed by a comma
            ' and a space.
            If udtVendor.City <> "" Then
                newRow = docTable.Rows.InsertAfter(cntRow)
                cntRow = cntRow + 1

                sLabel = "Location:"
                sData = udtVendor.City & ", " & udtVendor.State
                AddTableCells(docTable, cntRow, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            If udtVendor.Telephone <> "" Then
                newRow = docTable.Rows.InsertAfter(cntRow)
                cntRow = cntRow + 1

                sLabel = "Telephone:"
                sData = udtVendor.Telephone
                AddTableCells(docTable, cntRow, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            docTable.BeginUpdate() 'Disable automatic recalculation

            ' cntRow is 0, 1 or 2 here, so the loop formats one to three rows.
            iNumRows = cntRow

            For iLoop = 0 To iNumRows Step 1
                For iInc = 0 To ciNumCols Step 1

                    docTableCell = docTable.Rows(iLoop).Cells(iInc)
                    SetTableCells(docTableCell, 0.3, Color.White)
                    ChangeCellLineStyle(docTableCell, 0)

                Next iInc

            Next iLoop

            'Re-enable automatic recalculation
            docTable.EndUpdate()

        Catch ex As Exception
            Dim sProcName As String = Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Writes the purchase details of udtMaterial in five fixed label/value rows: quantity,
    ''' quantity left, price, telephone and purchase date.
    ''' </summary>
    Friend Sub CreateMaterialPurchaseTable()

        Const ciNumCols As Integer = 1 'Number of columns in my table  
        Const csEuroSign As String = ChrW(8364)
        Dim cntRow As Integer
        Dim cntCol As Integer
        Dim iNumRows As Integer
        Dim iInc As Integer
        Dim iLoop As Integer

        Try

            Dim iCount As Integer = doc.Tables.Count
            Dim docTable As Table = doc.Tables.Create(doc.Range.End, 1, 1)
            Dim docTableCell As TableCell = Nothing
            docTable.Rows(0).Cells.Append()

            'Use the table
            docTable = doc.Tables(iCount)

            SetColumnWidth(docTable, 4) 'Set width to 4 inches

            cntRow = 0
            sLabel = "Quantity:"
            ' Quantity and quantity left both carry the material's Units, joined with a space.
            sData = udtMaterial.Quantity & " " & udtMaterial.Units
            AddTableCells(docTable, cntRow, "StepLabel", "TableBodyStyle", sLabel, sData)

            Dim newRow As TableRow = docTable.Rows.InsertAfter(cntRow)
            cntRow = cntRow + 1

            sLabel = "Quantity Left:"
            sData = udtMaterial.QuantityLeft.ToString & " " & udtMaterial.Units
            AddTableCells(docTable, cntRow, "StepLabel", "TableBodyStyle", sLabel, sData)

            newRow = docTable.Rows.InsertAfter(cntRow)
            cntRow = cntRow + 1

            sLabel = "Price:"
            ' Price follows the same currency rule as the costing tables: FormatCurrency normally,
            ' the value's ToString with the euro sign when gbEuroCurrency is True.
            If gbEuroCurrency = False Then
                sData = FormatCurrency(udtMaterial.Price)
            Else
                sData = udtMaterial.Price.ToString & csEuroSign
            End If
            AddTableCells(docTable, cntRow, "StepLabel", "TableBodyStyle", sLabel, sData)

            newRow = docTable.Rows.InsertAfter(cntRow)
            cntRow = cntRow + 1

            sLabel = "Telephone"
            ' The telephone comes from udtVendor, not udtMaterial, so it shows whichever vendor is
            ' currently loaded in udtVendor.
            sData = udtVendor.Telephone
            AddTableCells(docTable, cntRow, "StepLabel", "TableBodyStyle", sLabel, sData)

            newRow = docTable.Rows.InsertAfter(cntRow)
            cntRow = cntRow + 1

            sLabel = "Date Purchased:"
            sData = udtMaterial.DatePurchased
            AddTableCells(docTable, cntRow, "StepLabel", "TableBodyStyle", sLabel, sData)

            docTable.BeginUpdate() 'Disable automatic recalculation

            ' Five fixed rows leave cntRow at 4.
            iNumRows = cntRow

            For iLoop = 0 To iNumRows Step 1
                For iInc = 0 To ciNumCols Step 1

                    docTableCell = docTable.Rows(iLoop).Cells(iInc)
                    SetTableCells(docTableCell, 0.3, Color.White)
                    ChangeCellLineStyle(docTableCell, 0)

                Next iInc

            Next iLoop

            'Re-enable automatic recalculation
            docTable.EndUpdate()

        Catch ex As Exception
            Dim sProcName As String = Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Reads every row of the Styles table, ordered by StyleNum, and writes one grid row per style
    ''' with its number, body type, garment type, season and a Yes/No column for each stage of work.
    ''' </summary>
    Friend Sub CreateViewerTable()

        ' 15 columns plus the appended cell; the fifteen headings fill indexes 0 to 14 and the
        ' formatting loops run 0 to 15.
        Const ciNumCols As Integer = 15 'Number of columns in my table
        Dim sDataValue As String
        Dim cntRow As Integer
        Dim cntCol As Integer
        Dim iNumRows As Integer
        Dim sSQL As String
        ' The connection uses gsStylesData and is disposed in Finally together with the adapter
        ' and the DataTable.
        Dim conStyles As New SqlCeConnection(gsStylesData)
        Dim dTable As New DataTable
        Dim dItem As DataRow
        Dim dAdapter As SqlCeDataAdapter = Nothing
        Dim iCount As Integer
        Dim docTable As Table
        Dim docTableCell As TableCell

        Try
            sSQL = "SELECT * FROM Styles ORDER BY StyleNum"
            dAdapter = New SqlCeDataAdapter(sSQL, conStyles)
            ' Fill opens the closed connection for the query and closes it again, so no explicit
            ' Open is needed; all rows are in memory before the table is built.
            dAdapter.Fill(dTable)

            ' The row count fixes the table size up front; an empty Styles table produces only the
            ' heading row.
            iNumRows = dTable.Rows.Count

            iCount = doc.Tables.Count

            docTable = doc.Tables.Create(doc.Range.End, iNumRows + 1, ciNumCols, AutoFitBehaviorType.AutoFitToWindow)
            docTableCell = Nothing
            docTable.Rows(0).Cells.Append()

            'Use the table
            docTable = doc.Tables(iCount)

            'Column headings
            cntCol = 0
            ' Each heading advances cntCol by one from 0, so the order of these blocks is the
            ' column order of the data written below.
            range = doc.InsertSingleLineText(docTable.Rows(0).Cells(cntCol).Range.Start, "Style Number")
            SetCharacterStyles(range, "StepLabel")
            ParagraphAlignmentStyle(range, 2, 0)

            cntCol = cntCol + 1
            range = doc.InsertSingleLineText(docTable.Rows(0).Cells(cntCol).Range.Start, "Body Type")
            SetCharacterStyles(range, "StepLabel")
            ParagraphAlignmentStyle(range, 2, 0)

            cntCol = cntCol + 1
            range = doc.InsertSingleLineText(docTable.Rows(0).Cells(cntCol).Range.Start, "Garment Type")
            SetCharacterStyles(range, "StepLabel")
            ParagraphAlignmentStyle(range, 2, 0)

            cntCol = cntCol + 1
            range = doc.InsertSingleLineText(docTable.Rows(0).Cells(cntCol).Range.Start, "Season")
            SetCharacterStyles(range, "StepLabel")
            ParagraphAlignmentStyle(range, 2, 0)

            cntCol = cntCol + 1
            range = doc.InsertSingleLineText(docTable.Rows(0).Cells(cntCol).Range.Start, "Schedule")
            SetCharacterStyles(range, "StepLabel")
            ParagraphAlignmentStyle(range, 2, 0)

            cntCol = cntCol + 1
            range = doc.InsertSingleLineText(docTable.Rows(0).Cells(cntCol).Range.Start, "Patterns")
            SetCharacterStyles(range, "StepLabel")
            ParagraphAlignmentStyle(range, 2, 0)

            cntCol = cntCol + 1
            range = doc.InsertSingleLineText(docTable.Rows(0).Cells(cntCol).Range.Start, "Tags")
            SetCharacterStyles(range, "StepLabel")
            ParagraphAlignmentStyle(range, 2, 0)

            cntCol = cntCol + 1
            range = doc.InsertSingleLineText(docTable.Rows(0).Cells(cntCol).Range.Start, "Rules")
            SetCharacterStyles(range, "StepLabel")
            ParagraphAlignmentStyle(range, 2, 0)

            cntCol = cntCol + 1
            range = doc.InsertSingleLineText(docTable.Rows(0).Cells(cntCol).Range.Start, "Graded")
            SetCharacterStyles(range, "StepLabel")
            ParagraphAlignmentStyle(range, 2, 0)

            cntCol = cntCol + 1
            range = doc.InsertSingleLineText(docTable.Rows(0).Cells(cntCol).Range.Start, "Layout")
            SetCharacterStyles(range, "StepLabel")
            ParagraphAlignmentStyle(range, 2, 0)

            cntCol = cntCol + 1
            range = doc.InsertSingleLineText(docTable.Rows(0).Cells(cntCol).Range.Start, "Specs")
            SetCharacterStyles(range, "StepLabel")
            ParagraphAlignmentStyle(range, 2, 0)

            cntCol = cntCol + 1
            range = doc.InsertSingleLineText(docTable.Rows(0).Cells(cntCol).Range.Start, "Sewing")
            SetCharacterStyles(range, "StepLabel")
            ParagraphAlignmentStyle(range, 2, 0)

            cntCol = cntCol + 1
            range = doc.InsertSingleLineText(docTable.Rows(0).Cells(cntCol).Range.Start, "Pattern Specs")
            SetCharacterStyles(range, "StepLabel")
            ParagraphAlignmentStyle(range, 2, 0)

            cntCol = cntCol + 1
            range = doc.InsertSingleLineText(docTable.Rows(0).Cells(cntCol).Range.Start, "Costing")
            SetCharacterStyles(range, "StepLabel")
            ParagraphAlignmentStyle(range, 2, 0)

            cntCol = cntCol + 1
            range = doc.InsertSingleLineText(docTable.Rows(0).Cells(cntCol).Range.Start, "Active")
            SetCharacterStyles(range, "StepLabel")
            ParagraphAlignmentStyle(range, 2, 0)

            ' Everything from the first data row through both formatting loops runs in one update
            ' block.
            docTable.BeginUpdate() 'Disable automatic recalculation

            ' cntRow starts at its default 0 and rises by one per pass, so the row fetched by
            ' index inside the loop is the same row For Each supplies, and cntRow + 1 is its table
            ' row.
            For Each dItem In dTable.Rows
                'Create new row
                dItem = dTable.Rows(cntRow)

                ' cntCol restarts at 0 for each style and is advanced before each later cell, in
                ' heading order. StyleNum, GarmentType and Season are assigned to a String with no
                ' DBNull check, so a null in any of them ends the loop in the Catch.
                cntCol = 0

                'Write the stylenumber
                sDataValue = dItem("StyleNum")
                range = doc.InsertSingleLineText(docTable.Rows(cntRow + 1).Cells(cntCol).Range.Start, sDataValue)
                SetCharacterStyles(range, "BodyStyle")
                ParagraphAlignmentStyle(range, 2, 0)

                'Write the body type
                cntCol = cntCol + 1
                ' GetBodyType takes no argument; the row's BodyType is stored in
                ' udtGlobal.BodyType just before the call, and that global is left holding the
                ' last style's value after the loop.
                udtGlobal.BodyType = CType(dItem("BodyType"), Integer)
                sDataValue = GetBodyType()

                range = doc.InsertSingleLineText(docTable.Rows(cntRow + 1).Cells(cntCol).Range.Start, sDataValue)
                SetCharacterStyles(range, "BodyStyle")
                ParagraphAlignmentStyle(range, 2, 0)

                'Garment Type
                cntCol = cntCol + 1
                sDataValue = dItem("GarmentType")

                range = doc.InsertSingleLineText(docTable.Rows(cntRow + 1).Cells(cntCol).Range.Start, sDataValue)
                SetCharacterStyles(range, "BodyStyle")
                ParagraphAlignmentStyle(range, 2, 0)

                'Season
                cntCol = cntCol + 1
                sDataValue = dItem("Season")

                range = doc.InsertSingleLineText(docTable.Rows(cntRow + 1).Cells(cntCol).Range.Start, sDataValue)
                SetCharacterStyles(range, "BodyStyle")
                ParagraphAlignmentStyle(range, 2, 0)

                'Schedule    
                cntCol = cntCol + 1
                sDataValue = ""
                ' A nullable flag shows an empty cell for DBNull and Yes or No otherwise;
                ' Schedule, PatternSheet, LayoutSaved, SpecSheet, SewingSpecSheet,
                ' PatternSpecSheet, CostSheet and StyleActive all use this pattern.
                If Not DBNull.Value.Equals(dItem("Schedule")) Then
                    sDataValue = GetYesNo(CType(dItem("Schedule"), Boolean))

                End If
                range = doc.InsertSingleLineText(docTable.Rows(cntRow + 1).Cells(cntCol).Range.Start, sDataValue)
                SetCharacterStyles(range, "BodyStyle")
                ParagraphAlignmentStyle(range, 2, 0)

                'Pattern Sheet
                cntCol = cntCol + 1
                sDataValue = ""
                If Not DBNull.Value.Equals(dItem("PatternSheet")) Then
                    sDataValue = GetYesNo(CType(dItem("PatternSheet"), Boolean))

                End If
                range = doc.InsertSingleLineText(docTable.Rows(cntRow + 1).Cells(cntCol).Range.Start, sDataValue)
                SetCharacterStyles(range, "BodyStyle")
                ParagraphAlignmentStyle(range, 2, 0)

                'Tags Done
                cntCol = cntCol + 1
                ' Tags reads Yes when TagsDone equals NumPieces; both are converted with CType to
                ' Integer without a null check.
                If CType(dItem("TagsDone"), Integer) = CType(dItem("NumPieces"), Integer) Then
                    sDataValue = "Yes"
                Else
                    sDataValue = "No"
                End If
                range = doc.InsertSingleLineText(docTable.Rows(cntRow + 1).Cells(cntCol).Range.Start, sDataValue)
                SetCharacterStyles(range, "BodyStyle")
                ParagraphAlignmentStyle(range, 2, 0)

                'Made to Fit Done
                cntCol = cntCol + 1
                ' The Rules column compares RulesDone with NumPieces the same way.
                If CType(dItem("RulesDone"), Integer) = CType(dItem("NumPieces"), Integer) Then
                    sDataValue = "Yes"
                Else
                    sDataValue = "No"
                End If
                range = doc.InsertSingleLineText(docTable.Rows(cntRow + 1).Cells(cntCol).Range.Start, sDataValue)
                SetCharacterStyles(range, "BodyStyle")
                ParagraphAlignmentStyle(range, 2, 0)

                'Grading Done
                cntCol = cntCol + 1
                ' Graded is Yes when either grading column is non-null and True; AndAlso skips the
                ' Boolean conversion on a null value, and nulls in both columns read No.
                If (Not DBNull.Value.Equals(dItem("CGRGradingDone")) AndAlso CType(dItem("CGRGradingDone"), Boolean) = True) Or (Not DBNull.Value.Equals(dItem("MGRGradingDone")) AndAlso CType(dItem("MGRGradingDone"), Boolean) = True) Then
                    sDataValue = "Yes"
                Else
                    sDataValue = "No"
                End If
                range = doc.InsertSingleLineText(docTable.Rows(cntRow + 1).Cells(cntCol).Range.Start, sDataValue)
                SetCharacterStyles(range, "BodyStyle")
                ParagraphAlignmentStyle(range, 2, 0)

                'Layout Saved
                cntCol = cntCol + 1
                sDataValue = ""
                If Not DBNull.Value.Equals(dItem("LayoutSaved")) Then
                    sDataValue = GetYesNo(CType(dItem("LayoutSaved"), Boolean))
                End If
                range = doc.InsertSingleLineText(docTable.Rows(cntRow + 1).Cells(cntCol).Range.Start, sDataValue)
                SetCharacterStyles(range, "BodyStyle")
                ParagraphAlignmentStyle(range, 2, 0)

                'Specs   
                cntCol = cntCol + 1
                sDataValue = ""
                If Not DBNull.Value.Equals(dItem("SpecSheet")) Then
                    sDataValue = GetYesNo(CType(dItem("SpecSheet"), Boolean))
                End If
                range = doc.InsertSingleLineText(docTable.Rows(cntRow + 1).Cells(cntCol).Range.Start, sDataValue)
                SetCharacterStyles(range, "BodyStyle")
                ParagraphAlignmentStyle(range, 2, 0)

                'Sewing
                cntCol = cntCol + 1
                sDataValue = ""
                If Not DBNull.Value.Equals(dItem("SewingSpecSheet")) Then
                    sDataValue = GetYesNo(CType(dItem("SewingSpecSheet"), Boolean))
                End If
                range = doc.InsertSingleLineText(docTable.Rows(cntRow + 1).Cells(cntCol).Range.Start, sDataValue)
                SetCharacterStyles(range, "BodyStyle")
                ParagraphAlignmentStyle(range, 2, 0)

                'Pattern Specs    
                cntCol = cntCol + 1
                sDataValue = ""
                If Not DBNull.Value.Equals(dItem("PatternSpecSheet")) Then
                    sDataValue = GetYesNo(CType(dItem("PatternSpecSheet"), Boolean))
                End If
                range = doc.InsertSingleLineText(docTable.Rows(cntRow + 1).Cells(cntCol).Range.Start, sDataValue)
                SetCharacterStyles(range, "BodyStyle")
                ParagraphAlignmentStyle(range, 2, 0)

                'Costing
                cntCol = cntCol + 1
                sDataValue = ""
                If Not DBNull.Value.Equals(dItem("CostSheet")) Then
                    sDataValue = GetYesNo(CType(dItem("CostSheet"), Boolean))
                End If
                range = doc.InsertSingleLineText(docTable.Rows(cntRow + 1).Cells(cntCol).Range.Start, sDataValue)
                SetCharacterStyles(range, "BodyStyle")
                ParagraphAlignmentStyle(range, 2, 0)

                'Style Active
                cntCol = cntCol + 1
                sDataValue = ""
                If Not DBNull.Value.Equals(dItem("StyleActive")) Then
                    sDataValue = GetYesNo(CType(dItem("StyleActive"), Boolean))
                End If
                range = doc.InsertSingleLineText(docTable.Rows(cntRow + 1).Cells(cntCol).Range.Start, sDataValue)
                SetCharacterStyles(range, "BodyStyle")
                ParagraphAlignmentStyle(range, 2, 0)

                ' cntRow is advanced at the end of the pass so the next style lands one table row
                ' lower.
                cntRow = cntRow + 1
            Next

            ' Heading cells 0 to 15 get SetTableHeaderRow, and body rows 1 to iNumRows then get
            ' SetTableCells across the same range.
            For cntCol = 0 To ciNumCols Step 1
                docTableCell = docTable.Rows(0).Cells(cntCol)
                SetTableHeaderRow(docTableCell, 0.375)
            Next cntCol

            For cntRow = 1 To iNumRows Step 1
                For cntCol = 0 To ciNumCols Step 1

                    docTableCell = docTable.Rows(cntRow).Cells(cntCol)
                    SetTableCells(docTableCell, 0.3, Color.White)

                Next cntCol
            Next cntRow

            'Re-enable automatic recalculation
            docTable.EndUpdate()

        Catch ex As Exception
            ' The error is reported by name here, before Finally releases the database objects.
            Dim sProcName As String = Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        Finally
            ' Finally runs on success and failure alike, disposing the DataTable, the adapter when
            ' it was created, and the connection.
            dTable.Dispose()
            If dAdapter IsNot Nothing Then dAdapter.Dispose()
            conStyles.Dispose()
        End Try

    End Sub
End Module
