' Builds two-column label/value summary tables at the end of the rich-edit document held in doc,
' with one routine per garment or section, each reading the shared style records (udtStyle,
' udtStyleText, udtSetting, udtAccess, udtGlobal, udtMeas). Every routine follows the same
' sequence: note the current table count, create a one-cell table at the document end, append a
' second cell, fetch the table back by that index, then grow it one row at a time with InsertAfter
' followed by AddTableCells. Which rows appear, and in what order, comes from style codes and
' style text tested in sequence. The row index intI always names the last filled row, and the
' module-level sLabel and sData carry each row's text into AddTableCells. Once all rows exist,
' each routine formats every cell inside BeginUpdate/EndUpdate and sends any exception to
' GeneralError under its own method name.
Imports DevExpress.XtraRichEdit.API.Native

''' <summary>
''' The routines do not call one another, so the order in which tables appear in the document is
''' decided entirely by the callers. Each call appends exactly one new table after everything
''' already in doc.
''' </summary>
Friend Module modPMCSummaryTables

    ''' <summary>
    ''' Shared scratch strings for the row being written. Their values persist between rows and
    ''' between calls, so every row must set both before calling AddTableCells, or it picks up
    ''' whatever text the previous row left behind.
    ''' </summary>
    Dim sLabel As String, sData As String

    'Start Overview Tables----------------------------------------------------

    Friend Sub CreateSummaryHeaderTable()

        ' Everything that touches the document sits inside this Try. A failure part way through
        ' leaves the rows already added in the document and is reported through GeneralError
        ' instead of reaching the caller.
        Try

            '******************************************************
            '*Introduction of table for Chart Name, Program Name, *
            '*Date Created, Units                                 *
            '******************************************************

            Dim intI As Integer, intTtlRows As Integer
            ' intTtlColumns holds the highest column index, not a count: 1 means cells 0 and 1,
            ' which matches the two cells every row carries once the first cell is appended below.
            Dim intJ As Integer, intTtlColumns As Integer = 1

            ' The count is read before Create. Tables are indexed from zero, so with three tables
            ' already in the document the new one becomes doc.Tables(3).
            Dim iPos As Integer = doc.Tables.Count
            ' The table is created at the very end of the document range, with one row and one
            ' column. That is why the index taken just above points at it.
            Dim tblTable As Table = doc.Tables.Create(doc.Range.End, 1, 1)
            Dim tcCell As TableCell = Nothing

            'Add first cell which is always present
            tblTable.Rows(0).Cells.Append()

            ' The working reference is re-read from the document's table collection using the
            ' index captured before creation, and every later call works through this re-read
            ' table.
            tblTable = doc.Tables(iPos)

            ' The column width is set while the table still has a single row, before any
            ' label/value rows are added.
            Call SetColumnWidth(tblTable, 4.0)

            'End
            '***************************************

            sLabel = "Chart:"
            ' The chart name comes from the measurement record, while the other rows in this table
            ' come from udtGlobal and udtStyle.
            sData = udtMeas.ChartName

            ' intI is still at its default of 0, so this first row fills the row that Create
            ' produced. No InsertAfter is needed for it.
            Call AddTableCells(tblTable, intI, "StepLabel", "TableBodyStyle", sLabel, sData)

            ' Every row after the first uses the same two steps: insert a row after the current
            ' last row, then advance intI so it names the new row. Filling without the increment
            ' would overwrite the previous row, and inserting without filling would leave a blank
            ' row.
            Dim trRow As TableRow = tblTable.Rows.InsertAfter(intI)
            intI = intI + 1
            sLabel = "Program:"
            sData = udtGlobal.ProgramShortName

            Call AddTableCells(tblTable, intI, "StepLabel", "TableBodyStyle", sLabel, sData)

            trRow = tblTable.Rows.InsertAfter(intI)
            intI = intI + 1
            ' An empty saved date is replaced with today's short date. This is written back into
            ' the shared udtStyle record, not kept as a local value, so later readers of
            ' DateEntered see the same date.
            If udtStyle.DateEntered = String.Empty Then
                udtStyle.DateEntered = Today.ToShortDateString
            End If
            sLabel = "Date Saved:"
            sData = udtStyle.DateEntered

            Call AddTableCells(tblTable, intI, "StepLabel", "TableBodyStyle", sLabel, sData)

            trRow = tblTable.Rows.InsertAfter(intI)
            intI = intI + 1
            sLabel = "Last Update:"
            sData = udtGlobal.LastUpdate

            '#################################################
            ' Add a record for styling
            '#################################################

            sLabel = "Units:"

            '   18 Aug 2010
            Select Case udtGlobal.iUnits
                ' A units code of 1 shows "Centimeters". Any other value, including 0, falls to
                ' Case Else and shows "Inches".
                Case 1
                    sData = "Centimeters"
                Case Else
                    sData = "Inches"
            End Select

            ' Trace of this table: Chart in row 0, Program in row 1, Date Saved in row 2, and
            ' Units in row 3. intI therefore ends at 3 and the table has four rows.
            Call AddTableCells(tblTable, intI, "StepLabel", "TableBodyStyle", sLabel, sData)

            '#################################################
            ' Get number of rows and columns to be formatted.
            '#################################################
            tblTable.BeginUpdate()
            ' intTtlRows takes the index of the last row, not the number of rows. With four rows
            ' it is 3, which suits the inclusive For loop below.
            intTtlRows = intI

            ' Both loops include their upper bounds, so with intTtlRows = 3 and intTtlColumns = 1
            ' the loop visits 4 × 2 = 8 cells, every cell in the table.
            For intI = 0 To intTtlRows
                For intJ = 0 To intTtlColumns
                    tcCell = tblTable.Rows(intI).Cells(intJ)
                    ' 0.3! is a Single literal. Every cell of every summary table in this module
                    ' is passed the same value and Color.White.
                    Call SetTableCells(tcCell, 0.3!, Color.White)
                    Call ChangeCellLineStyle(tcCell, 0)
                Next intJ
            Next intI
            ' BeginUpdate and EndUpdate bracket the cell-by-cell changes so that the table is
            ' updated as one batch. An EndUpdate must follow each BeginUpdate.
            tblTable.EndUpdate()

            '#################################################
            ' End of routine
            '#################################################
50:

        Catch ex As Exception

            ' The method name is read through reflection at run time, so the report always names
            ' the routine that failed without a string having to be maintained by hand.
            Call GeneralError(Reflection.MethodBase.GetCurrentMethod.Name, ex)

        End Try

    End Sub

    ' End Overview Tables -----------------------------------------------------

    ' Start of Body Garment Summary Tables -----------------------------------

    Friend Sub BlousesStyleTable()

        Try

            '*************************************************
            '*Introduction of table for the Blouse Style Text*
            '*************************************************

            Dim intI As Integer, intTtlRows As Integer
            Dim intJ As Integer, intTtlColumns As Integer = 1

            Dim iPos As Integer = doc.Tables.Count
            Dim tblTable As Table = doc.Tables.Create(doc.Range.End, 1, 1)
            Dim tcCell As TableCell = Nothing

            'Add first cell which is always present
            tblTable.Rows(0).Cells.Append()

            tblTable = doc.Tables(iPos)

            Call SetColumnWidth(tblTable, 4.0)

            'End
            '***************************************

            sLabel = "Garment Type:"
            ' The garment type is the literal "Top" rather than a value from the style record, so
            ' this row never changes between calls.
            sData = "Top"

            ' Row 0 holds the garment type. The style and closure rows that follow read display
            ' text from udtStyleText, not codes from udtStyle.
            Call AddTableCells(tblTable, intI, "StepLabel", "TableBodyStyle", sLabel, sData)

            Dim trRow As TableRow = tblTable.Rows.InsertAfter(intI)
            intI = intI + 1
            sLabel = "Style:"
            ' The text in udtStyle.UStyle also controls the Kimono/Dolman row further down.
            sData = udtStyleText.UStyle

            Call AddTableCells(tblTable, intI, "StepLabel", "TableBodyStyle", sLabel, sData)

            trRow = tblTable.Rows.InsertAfter(intI)
            intI = intI + 1
            sLabel = "Front Neckline:"
            sData = udtStyleText.FNeckline

            Call AddTableCells(tblTable, intI, "StepLabel", "TableBodyStyle", sLabel, sData)

            trRow = tblTable.Rows.InsertAfter(intI)
            intI = intI + 1
            sLabel = "Back Neckline:"
            sData = udtStyleText.BNeckline

            Call AddTableCells(tblTable, intI, "StepLabel", "TableBodyStyle", sLabel, sData)

            trRow = tblTable.Rows.InsertAfter(intI)
            intI = intI + 1
            sLabel = "Front Closure:"
            sData = udtStyleText.UClosure

            Call AddTableCells(tblTable, intI, "StepLabel", "TableBodyStyle", sLabel, sData)

            trRow = tblTable.Rows.InsertAfter(intI)
            intI = intI + 1
            sLabel = "Back Closure:"
            sData = udtStyleText.BClosure

            Call AddTableCells(tblTable, intI, "StepLabel", "TableBodyStyle", sLabel, sData)

            trRow = tblTable.Rows.InsertAfter(intI)
            intI = intI + 1
            sLabel = "Waist Fit:"
            ' The waist-fit row always comes before the optional Kimono/Dolman row, so inserting
            ' new rows here shifts every index below it by one.
            sData = udtStyleText.WaistFit

            Call AddTableCells(tblTable, intI, "StepLabel", "TableBodyStyle", sLabel, sData)

            ' The extra row appears only when the style text equals exactly "Kimono" or "Dolman".
            ' Any other wording, such as a longer name, skips it.
            If udtStyleText.UStyle = "Kimono" Or udtStyleText.UStyle = "Dolman" Then
                trRow = tblTable.Rows.InsertAfter(intI)
                intI = intI + 1
                sLabel = "Kimono/Dolman Style:"
                sData = udtStyleText.KimonoStyle

                Call AddTableCells(tblTable, intI, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            ' Hemline sweep is always the last row. Its index is 7 without the Kimono/Dolman row
            ' and 8 with it.
            trRow = tblTable.Rows.InsertAfter(intI)
            intI = intI + 1
            sLabel = "Hemline Sweep:"
            sData = udtStyleText.HemlineSweep

            Call AddTableCells(tblTable, intI, "StepLabel", "TableBodyStyle", sLabel, sData)

            '#################################################
            ' Get number of rows and columns to be formatted.
            '#################################################
            tblTable.BeginUpdate()
            ' For a Kimono blouse intI is 8 here, so the loop below formats nine rows. For any
            ' other style it formats eight.
            intTtlRows = intI

            For intI = 0 To intTtlRows
                For intJ = 0 To intTtlColumns
                    tcCell = tblTable.Rows(intI).Cells(intJ)
                    Call SetTableCells(tcCell, 0.3!, Color.White)
                    Call ChangeCellLineStyle(tcCell, 0)
                Next intJ
            Next intI
            tblTable.EndUpdate()

            '#################################################
            ' End of routine
            '#################################################
50:

        Catch ex As Exception

            Call GeneralError(Reflection.MethodBase.GetCurrentMethod.Name, ex)

        End Try

    End Sub

    Friend Sub DressesStyleTable()

        Try

            '*************************************************
            '*Introduction of table for the Dress Style Text *
            '*************************************************

            Dim intI As Integer, intTtlRows As Integer
            Dim intJ As Integer, intTtlColumns As Integer = 1

            Dim iPos As Integer = doc.Tables.Count
            Dim tblTable As Table = doc.Tables.Create(doc.Range.End, 1, 1)
            Dim tcCell As TableCell = Nothing

            'Add first cell which is always present
            tblTable.Rows(0).Cells.Append()

            tblTable = doc.Tables(iPos)

            Call SetColumnWidth(tblTable, 4.0)

            'End
            '***************************************

            sLabel = "Garment Type:"
            ' The garment type here is the fixed text "Dress".
            sData = "Dress"

            Call AddTableCells(tblTable, intI, "StepLabel", "TableBodyStyle", sLabel, sData)

            Dim trRow As TableRow = tblTable.Rows.InsertAfter(intI)
            intI = intI + 1
            sLabel = "Style:"
            sData = udtStyleText.UStyle

            Call AddTableCells(tblTable, intI, "StepLabel", "TableBodyStyle", sLabel, sData)

            trRow = tblTable.Rows.InsertAfter(intI)
            intI = intI + 1
            sLabel = "Bodice Length:"
            ' The bodice length row shows text from udtStyleText.ULength. The Midriff test further
            ' down uses the code in udtStyle.ULength, so the two records must agree for the table
            ' to read consistently.
            sData = udtStyleText.ULength

            Call AddTableCells(tblTable, intI, "StepLabel", "TableBodyStyle", sLabel, sData)

            trRow = tblTable.Rows.InsertAfter(intI)
            intI = intI + 1
            sLabel = "Waist Fit:"
            sData = udtStyleText.WaistFit

            ' The dress table places waist fit before the necklines, which differs from the blouse
            ' and jacket tables. The order here is simply the order of these blocks.
            Call AddTableCells(tblTable, intI, "StepLabel", "TableBodyStyle", sLabel, sData)

            trRow = tblTable.Rows.InsertAfter(intI)
            intI = intI + 1
            sLabel = "Front Neckline:"
            sData = udtStyleText.FNeckline

            Call AddTableCells(tblTable, intI, "StepLabel", "TableBodyStyle", sLabel, sData)

            trRow = tblTable.Rows.InsertAfter(intI)
            intI = intI + 1
            sLabel = "Back Neckline:"
            sData = udtStyleText.BNeckline

            Call AddTableCells(tblTable, intI, "StepLabel", "TableBodyStyle", sLabel, sData)

            trRow = tblTable.Rows.InsertAfter(intI)
            intI = intI + 1
            sLabel = "Front Closure:"
            sData = udtStyleText.UClosure

            Call AddTableCells(tblTable, intI, "StepLabel", "TableBodyStyle", sLabel, sData)

            trRow = tblTable.Rows.InsertAfter(intI)
            intI = intI + 1
            sLabel = "Back Closure:"
            sData = udtStyleText.BClosure

            Call AddTableCells(tblTable, intI, "StepLabel", "TableBodyStyle", sLabel, sData)

            ' The midriff row is added only when the bodice length code equals
            ' eBodiceLengths.EmpireWaist, so it sits between the back closure and the waist-style
            ' rows.
            If udtStyle.ULength = eBodiceLengths.EmpireWaist Then
                trRow = tblTable.Rows.InsertAfter(intI)
                intI = intI + 1
                sLabel = "Midriff Style:"
                sData = udtStyleText.MidriffStyle

                Call AddTableCells(tblTable, intI, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            trRow = tblTable.Rows.InsertAfter(intI)
            intI = intI + 1
            sLabel = "Front Waist Style:"
            ' The front and back waist style rows are always present, whatever the bodice length.
            sData = udtStyleText.FWaistStyle

            Call AddTableCells(tblTable, intI, "StepLabel", "TableBodyStyle", sLabel, sData)

            trRow = tblTable.Rows.InsertAfter(intI)
            intI = intI + 1
            sLabel = "Back Waist Style:"
            sData = udtStyleText.BWaistStyle

            Call AddTableCells(tblTable, intI, "StepLabel", "TableBodyStyle", sLabel, sData)

            ' The Kimono/Dolman row comes last in the dress table, after the waist styles, unlike
            ' the blouse table where it comes before the hemline sweep.
            If udtStyleText.UStyle = "Kimono" Or udtStyleText.UStyle = "Dolman" Then
                trRow = tblTable.Rows.InsertAfter(intI)
                intI = intI + 1
                sLabel = "Kimono/Dolman Style:"
                sData = udtStyleText.KimonoStyle

                Call AddTableCells(tblTable, intI, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            '#################################################
            ' Get number of rows and columns to be formatted.
            '#################################################
            tblTable.BeginUpdate()
            ' The row count ranges from 10 (no midriff, no Kimono/Dolman) to 12 (both), so
            ' intTtlRows here is between 9 and 11.
            intTtlRows = intI

            For intI = 0 To intTtlRows
                For intJ = 0 To intTtlColumns
                    tcCell = tblTable.Rows(intI).Cells(intJ)
                    Call SetTableCells(tcCell, 0.3!, Color.White)
                    Call ChangeCellLineStyle(tcCell, 0)
                Next intJ
            Next intI
            tblTable.EndUpdate()

            '#################################################
            ' End of routine
            '#################################################
50:

        Catch ex As Exception

            Call GeneralError(Reflection.MethodBase.GetCurrentMethod.Name, ex)

        End Try

    End Sub

    Friend Sub DressSkirtsStyleTable()

        Dim sLength As String

        ' This call runs before the Try block, so an exception thrown from it is not passed to
        ' GeneralError here but goes straight to the caller.
        sLength = GetSkirtLengthOptionText()

        Try

            '********************************************************
            '*Introduction of table for the Dress Skirt Style Text  *
            '********************************************************

            Dim intI As Integer, intTtlRows As Integer
            Dim intJ As Integer, intTtlColumns As Integer = 1

            Dim iPos As Integer = doc.Tables.Count
            Dim tblTable As Table = doc.Tables.Create(doc.Range.End, 1, 1)
            Dim tcCell As TableCell = Nothing

            'Add first cell which is always present
            tblTable.Rows(0).Cells.Append()

            tblTable = doc.Tables(iPos)

            Call SetColumnWidth(tblTable, 4.0)

            'End
            '***************************************

            sLabel = "Skirt Style:"
            ' There is no Garment Type row. The skirt style text is the first row, and the same
            ' text also selects the dart, gore, tier, yoke and flounce rows below.
            sData = udtStyleText.LStyle

            Call AddTableCells(tblTable, intI, "StepLabel", "TableBodyStyle", sLabel, sData)

            Dim trRow As TableRow = tblTable.Rows.InsertAfter(intI)
            intI = intI + 1
            sLabel = "Skirt Length:"
            ' The length text is fetched again here for the row.
            sData = GetSkirtLengthOptionText()

            Call AddTableCells(tblTable, intI, "StepLabel", "TableBodyStyle", sLabel, sData)

            ' The length codes 1 and 2 share one rule and 3 and 4 another. Any other code adds no
            ' dart rows at all.
            If udtStyle.ULength = 1 Or udtStyle.ULength = 2 Then
                ' For codes 1 or 2 an "A-Line" skirt always reports one front and one back dart,
                ' whatever the stored counts. Every other style reports the stored counts.
                Select Case udtStyleText.LStyle
                    Case "A-Line"
                        trRow = tblTable.Rows.InsertAfter(intI)
                        intI = intI + 1
                        sLabel = "Front Waist Darts:"
                        ' The value is the literal "1", not a count read from udtStyle.
                        sData = "1"

                        Call AddTableCells(tblTable, intI, "StepLabel", "TableBodyStyle", sLabel, sData)

                        trRow = tblTable.Rows.InsertAfter(intI)
                        intI = intI + 1
                        sLabel = "Back Waist Darts:"
                        sData = "1"

                        Call AddTableCells(tblTable, intI, "StepLabel", "TableBodyStyle", sLabel, sData)
                    Case Else
                        trRow = tblTable.Rows.InsertAfter(intI)
                        intI = intI + 1
                        sLabel = "Front Waist Darts:"
                        ' The integer count is turned into text with ToString, so a count of 0
                        ' shows as "0". This differs from the jumpsuit pants table, which leaves
                        ' out zero-count rows.
                        sData = udtStyle.NumFWaistDarts.ToString

                        Call AddTableCells(tblTable, intI, "StepLabel", "TableBodyStyle", sLabel, sData)

                        trRow = tblTable.Rows.InsertAfter(intI)
                        intI = intI + 1
                        sLabel = "Back Waist Darts:"
                        sData = udtStyle.NumBWaistDarts.ToString

                        Call AddTableCells(tblTable, intI, "StepLabel", "TableBodyStyle", sLabel, sData)
                End Select
            ElseIf udtStyle.ULength = 3 Or udtStyle.ULength = 4 Then
                ' For length codes 3 and 4 the stored dart counts are used for every skirt style,
                ' including A-Line.
                trRow = tblTable.Rows.InsertAfter(intI)
                intI = intI + 1
                sLabel = "Front Waist Darts:"
                sData = udtStyle.NumFWaistDarts.ToString

                Call AddTableCells(tblTable, intI, "StepLabel", "TableBodyStyle", sLabel, sData)

                trRow = tblTable.Rows.InsertAfter(intI)
                intI = intI + 1
                sLabel = "Back Waist Darts:"
                sData = udtStyle.NumBWaistDarts.ToString

                Call AddTableCells(tblTable, intI, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            ' Hemline sweep is always written, after any dart rows.
            trRow = tblTable.Rows.InsertAfter(intI)
            intI = intI + 1
            sLabel = "Hemline Sweep:"
            sData = udtStyleText.HemlineSweep

            Call AddTableCells(tblTable, intI, "StepLabel", "TableBodyStyle", sLabel, sData)

            ' This compares against the exact text "Inset Hem". The separate skirt table tests
            ' "Inset Panel", so each table answers to its own wording.
            If udtStyleText.LStyle = "Inset Hem" Then
                trRow = tblTable.Rows.InsertAfter(intI)
                intI = intI + 1
                sLabel = "Inset Panel Style:"
                sData = udtStyleText.InsetPleats

                Call AddTableCells(tblTable, intI, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            ' Three gored style names share the gore-count row. The count comes from
            ' udtStyleText.NumGores, so it is already display text and needs no conversion.
            If udtStyleText.LStyle = "Gored" Or udtStyleText.LStyle = "Straight Gored" Or udtStyleText.LStyle = "Flared Gored" Then
                trRow = tblTable.Rows.InsertAfter(intI)
                intI = intI + 1
                sLabel = "Number of Gores:"
                sData = udtStyleText.NumGores

                Call AddTableCells(tblTable, intI, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            ' A yoked skirt gets a gore count only when its yoke text is exactly "Gored". Since
            ' these two style tests cannot both be true, at most one "Number of Gores" row is
            ' added.
            If udtStyleText.LStyle = "Yoked" Then
                If udtStyleText.LYoke = "Gored" Then
                    trRow = tblTable.Rows.InsertAfter(intI)
                    intI = intI + 1
                    sLabel = "Number of Gores:"
                    sData = udtStyleText.NumGores

                    Call AddTableCells(tblTable, intI, "StepLabel", "TableBodyStyle", sLabel, sData)
                End If
            End If

            ' Tiered, Flounced and Chevron skirts all report a tier count. A Flounced skirt also
            ' gets the Flounce Style row further down.
            If udtStyleText.LStyle = "Tiered" Or udtStyleText.LStyle = "Flounced" Or udtStyleText.LStyle = "Chevron" Then
                trRow = tblTable.Rows.InsertAfter(intI)
                intI = intI + 1
                sLabel = "Number of Tiers:"
                sData = udtStyleText.NumTiers

                Call AddTableCells(tblTable, intI, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            ' The yoke style row comes after the gore and tier rows, so for a gored yoke the table
            ' reads gores first and then the yoke style.
            If udtStyleText.LStyle = "Yoked" Then
                trRow = tblTable.Rows.InsertAfter(intI)
                intI = intI + 1
                sLabel = "Yoked Skirt Style:"
                sData = udtStyleText.LYoke

                Call AddTableCells(tblTable, intI, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            If udtStyleText.LStyle = "Flounced" Then
                trRow = tblTable.Rows.InsertAfter(intI)
                intI = intI + 1
                sLabel = "Flounce Style:"
                sData = udtStyleText.SkirtFlounce

                Call AddTableCells(tblTable, intI, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            ' The wrap-shape row depends on the closure code, not on the style text.
            If udtStyle.LClosure = eSkirtClosures.Wrap Then
                trRow = tblTable.Rows.InsertAfter(intI)
                intI = intI + 1
                sLabel = "Skirt Wrap Shape:"
                sData = udtStyleText.SkirtWrapShape

                Call AddTableCells(tblTable, intI, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            ' The front and back kick pleat flags each add a "Yes" row on their own. The shared
            ' height row below appears once if either flag is set.
            If udtStyle.FKickPleat Then
                trRow = tblTable.Rows.InsertAfter(intI)
                intI = intI + 1
                sLabel = "Front Kick Pleat:"
                sData = "Yes"

                Call AddTableCells(tblTable, intI, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            ' The back kick pleat row is labelled simply "Kick Pleat:", while the front one says
            ' "Front Kick Pleat:".
            If udtStyle.BKickPleat Then
                trRow = tblTable.Rows.InsertAfter(intI)
                intI = intI + 1
                sLabel = "Kick Pleat:"
                sData = "Yes"

                Call AddTableCells(tblTable, intI, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            ' The height is added once, even when both kick pleats are set, so a skirt with both
            ' gets three rows here.
            If udtStyle.FKickPleat Or udtStyle.BKickPleat Then
                trRow = tblTable.Rows.InsertAfter(intI)
                intI = intI + 1
                sLabel = "Kick Pleat Height:"
                ' The stored height is multiplied by udtGlobal.dUnits before RoundNum. For
                ' example, a stored height of 3 with a dUnits of 2 gives 6 before rounding.
                sData = RoundNum(udtSetting.KickPleatHeight * udtGlobal.dUnits).ToString

                Call AddTableCells(tblTable, intI, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            '#################################################
            ' Get number of rows and columns to be formatted.
            '#################################################
            tblTable.BeginUpdate()
            ' Because every row in this table except the first two is optional, intTtlRows can be
            ' as small as 2 (style, length, sweep) or considerably larger.
            intTtlRows = intI

            For intI = 0 To intTtlRows
                For intJ = 0 To intTtlColumns
                    tcCell = tblTable.Rows(intI).Cells(intJ)
                    Call SetTableCells(tcCell, 0.3!, Color.White)
                    Call ChangeCellLineStyle(tcCell, 0)
                Next intJ
            Next intI
            tblTable.EndUpdate()

            '#################################################
            ' End of routine
            '#################################################

50:
        Catch ex As Exception

            Call GeneralError(Reflection.MethodBase.GetCurrentMethod.Name, ex)

        End Try

    End Sub

    Friend Sub DetailsDressesTable()

        Try

            '*************************************************
            '*Introduction of table for detailing info       *
            '*************************************************

            Dim intI As Integer, intTtlRows As Integer
            Dim intJ As Integer, intTtlColumns As Integer = 1

            Dim iPos As Integer = doc.Tables.Count
            Dim tblTable As Table = doc.Tables.Create(doc.Range.End, 1, 1)
            Dim tcCell As TableCell = Nothing

            'Add first cell which is always present
            tblTable.Rows(0).Cells.Append()

            tblTable = doc.Tables(iPos)

            Call SetColumnWidth(tblTable, 4.0)

            'End
            '***************************************

            sLabel = "Hemline Shape:"
            ' The first row shows the hemline shape text. The numeric code in udtStyle.HemShape
            ' then decides whether a depth row follows.
            sData = udtStyleText.HemShape

            Call AddTableCells(tblTable, intI, "StepLabel", "TableBodyStyle", sLabel, sData)

            ' The row variable is declared without an initial value because the first insert
            ' happens inside a Select branch that may not run.
            Dim trRow As TableRow
            Select Case udtStyle.HemShape
                ' Shape codes 3, 4, 5, 7, 8 and 9 add a depth row. Codes 0 to 2, 6 and anything
                ' above 9 fall to the empty Case Else and add nothing.
                Case 3 To 5, 7 To 9
                    trRow = tblTable.Rows.InsertAfter(intI)
                    intI = intI + 1
                    sLabel = "Hemline Shape Depth:"
                    ' Only the front hem depth setting is used for the depth shown, scaled by
                    ' dUnits and passed through RoundNum.
                    sData = RoundNum(udtSetting.FrontHemDepth * udtGlobal.dUnits).ToString

                    Call AddTableCells(tblTable, intI, "StepLabel", "TableBodyStyle", sLabel, sData)
                Case Else

            End Select

            ' The treatment row is always written, even when the treatment code is 0.
            trRow = tblTable.Rows.InsertAfter(intI)
            intI = intI + 1
            sLabel = "Hemline Treatment:"
            sData = udtStyleText.HemlineTreatment

            Call AddTableCells(tblTable, intI, "StepLabel", "TableBodyStyle", sLabel, sData)

            ' Code 6 first adds the godet style text. The Select below then adds the godet height
            ' and width, so code 6 yields three extra rows in all.
            If udtStyle.HemlineTreatment = 6 Then
                trRow = tblTable.Rows.InsertAfter(intI)
                intI = intI + 1
                sLabel = "Godet Style:"
                sData = udtStyleText.GodetStyle

                Call AddTableCells(tblTable, intI, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            ' The outer test skips the Select for code 0 or negatives. Codes above 10 pass the
            ' test but match no Case, so they add no measurement rows.
            If udtStyle.HemlineTreatment > 0 Then
                ' Code 1 gets both a width and a gathers row. Codes 2 to 5 and 7 to 10 get only a
                ' width row. Code 6 gets a height and a width row.
                Select Case udtStyle.HemlineTreatment
                    Case 1 'Ruffle
                        trRow = tblTable.Rows.InsertAfter(intI)
                        intI = intI + 1
                        sLabel = "Hemline Width"
                        sData = RoundNum(udtSetting.RuffleWidth * udtGlobal.dUnits).ToString

                        Call AddTableCells(tblTable, intI, "StepLabel", "TableBodyStyle", sLabel, sData)

                        trRow = tblTable.Rows.InsertAfter(intI)
                        intI = intI + 1
                        sLabel = "Hemline Gathers"
                        sData = RoundNum(udtSetting.RuffleGathers * udtGlobal.dUnits).ToString

                        Call AddTableCells(tblTable, intI, "StepLabel", "TableBodyStyle", sLabel, sData)
                    ' All these codes show the same RuffleWidth setting as "Hemline Width", so
                    ' changing that setting affects every one of them.
                    Case 2, 3, 4, 5, 7, 8, 9, 10  'Pleats, Flounce, Beaded Fringe, Ruffle Tabs
                        trRow = tblTable.Rows.InsertAfter(intI)
                        intI = intI + 1
                        sLabel = "Hemline Width"
                        sData = RoundNum(udtSetting.RuffleWidth * udtGlobal.dUnits).ToString

                        Call AddTableCells(tblTable, intI, "StepLabel", "TableBodyStyle", sLabel, sData)
                    ' The godet height and width are taken from their own settings, not from the
                    ' ruffle width.
                    Case 6 'Godets
                        trRow = tblTable.Rows.InsertAfter(intI)
                        intI = intI + 1
                        sLabel = "Godet Height"
                        sData = RoundNum(udtSetting.GodetHeight * udtGlobal.dUnits).ToString

                        Call AddTableCells(tblTable, intI, "StepLabel", "TableBodyStyle", sLabel, sData)

                        trRow = tblTable.Rows.InsertAfter(intI)
                        intI = intI + 1
                        sLabel = "Godet Width"
                        sData = RoundNum(udtSetting.GodetWidth * udtGlobal.dUnits).ToString

                        Call AddTableCells(tblTable, intI, "StepLabel", "TableBodyStyle", sLabel, sData)
                End Select
            End If

            ' Each box pleat position has its own "Yes" row, in the order front, side seam, then
            ' back.
            If udtStyle.CFBoxPleat Then
                trRow = tblTable.Rows.InsertAfter(intI)
                intI = intI + 1
                sLabel = "Center Front Box Pleat:"
                sData = "Yes"

                Call AddTableCells(tblTable, intI, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            If udtStyle.SsBoxPleat Then
                trRow = tblTable.Rows.InsertAfter(intI)
                intI = intI + 1
                sLabel = "Sideseam Box Pleat:"
                sData = "Yes"
                '15 Oct 2013
                Call AddTableCells(tblTable, intI, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            If udtStyle.CbBoxPleat Then
                trRow = tblTable.Rows.InsertAfter(intI)
                intI = intI + 1
                sLabel = "Center Back Box Pleat:"
                sData = "Yes"

                Call AddTableCells(tblTable, intI, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            ' The pleat width row is written once if any of the three box pleat flags is set, and
            ' always after all of the position rows.
            If udtStyle.CFBoxPleat Or udtStyle.CbBoxPleat Or udtStyle.SsBoxPleat Then
                trRow = tblTable.Rows.InsertAfter(intI)
                intI = intI + 1
                sLabel = "Pleat Width:"
                sData = RoundNum(udtSetting.PleatWidth * udtGlobal.dUnits).ToString

                Call AddTableCells(tblTable, intI, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            ' The shoulder placket row is independent of the pleat rows and is written only when
            ' its flag is true.
            If udtStyle.ShoulderPlacket Then
                trRow = tblTable.Rows.InsertAfter(intI)
                intI = intI + 1
                sLabel = "Shoulder Placket:"
                sData = "Yes"

                Call AddTableCells(tblTable, intI, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            ' All train rows depend on a train style code greater than 0. Within that block, the
            ' divider row depends on a second flag from udtGuideText.
            If udtStyle.TrainStyle > 0 Then
                ' The divider row uses "TableCellDividerStyle" for both cells instead of the
                ' label/body pair. It still counts as a full row in intI and is formatted by the
                ' loop like any other row.
                If udtGuideText.IncludeImageDividers Then
                    trRow = tblTable.Rows.InsertAfter(intI)
                    intI = intI + 1
                    sLabel = "-----"
                    sData = "------"

                    Call AddTableCells(tblTable, intI, "TableCellDividerStyle", "TableCellDividerStyle", sLabel, sData)
                End If

                trRow = tblTable.Rows.InsertAfter(intI)
                intI = intI + 1
                sLabel = "Train Style:"
                sData = udtStyleText.TrainStyle

                Call AddTableCells(tblTable, intI, "StepLabel", "TableBodyStyle", sLabel, sData)

                trRow = tblTable.Rows.InsertAfter(intI)
                intI = intI + 1
                sLabel = "Train Waist:"
                sData = udtStyleText.TrainWaist

                Call AddTableCells(tblTable, intI, "StepLabel", "TableBodyStyle", sLabel, sData)

                trRow = tblTable.Rows.InsertAfter(intI)
                intI = intI + 1
                sLabel = "Train Hem:"
                sData = udtStyleText.TrainHemline

                Call AddTableCells(tblTable, intI, "StepLabel", "TableBodyStyle", sLabel, sData)

                trRow = tblTable.Rows.InsertAfter(intI)
                intI = intI + 1
                sLabel = "Train Length:"
                ' The train length uses CInt instead of RoundNum. CInt rounds halves to the even
                ' neighbour, so a scaled 12.5 shows as 12 and 13.5 as 14.
                sData = CInt(udtSetting.TrainLength * udtGlobal.dUnits).ToString

                Call AddTableCells(tblTable, intI, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            '#################################################
            ' Get number of rows and columns to be formatted.
            '#################################################
            tblTable.BeginUpdate()
            ' With every option on (a depth row, a godet treatment, three box pleats, a placket
            ' and a train with divider), the rows run from 0 up to an index in the twenties. The
            ' loop still covers them all, because it reads intI rather than a fixed count.
            intTtlRows = intI

            For intI = 0 To intTtlRows
                For intJ = 0 To intTtlColumns
                    tcCell = tblTable.Rows(intI).Cells(intJ)
                    Call SetTableCells(tcCell, 0.3!, Color.White)
                    Call ChangeCellLineStyle(tcCell, 0)
                Next intJ
            Next intI
            tblTable.EndUpdate()

            '#################################################
            ' End of routine
            '#################################################
50:

        Catch ex As Exception

            Call GeneralError(Reflection.MethodBase.GetCurrentMethod.Name, ex)

        End Try

    End Sub

    '   6 Jan 2015
    Friend Sub JacketsStyleTable()

        Try

            '*************************************************
            '*Introduction of table for the Jacket Style Text*
            '*************************************************

            Dim intI As Integer, intTtlRows As Integer
            Dim intJ As Integer, intTtlColumns As Integer = 1

            Dim iPos As Integer = doc.Tables.Count
            Dim tblTable As Table = doc.Tables.Create(doc.Range.End, 1, 1)
            Dim tcCell As TableCell = Nothing

            'Add first cell which is always present
            tblTable.Rows(0).Cells.Append()

            tblTable = doc.Tables(iPos)

            Call SetColumnWidth(tblTable, 4.0)

            'End
            '***************************************

            sLabel = "Garment Type:"
            ' The garment type is the fixed text "Jacket".
            sData = "Jacket"

            Call AddTableCells(tblTable, intI, "StepLabel", "TableBodyStyle", sLabel, sData)

            Dim trRow As TableRow = tblTable.Rows.InsertAfter(intI)
            intI = intI + 1
            sLabel = "Style:"
            sData = udtStyleText.UStyle

            Call AddTableCells(tblTable, intI, "StepLabel", "TableBodyStyle", sLabel, sData)

            trRow = tblTable.Rows.InsertAfter(intI)
            intI = intI + 1
            sLabel = "Center Back Shape:"
            ' The center back shape row is specific to the jacket table and sits between the style
            ' and the necklines.
            sData = udtStyleText.CbBackStyle

            Call AddTableCells(tblTable, intI, "StepLabel", "TableBodyStyle", sLabel, sData)

            trRow = tblTable.Rows.InsertAfter(intI)
            intI = intI + 1
            sLabel = "Front Neckline:"
            sData = udtStyleText.FNeckline

            Call AddTableCells(tblTable, intI, "StepLabel", "TableBodyStyle", sLabel, sData)

            trRow = tblTable.Rows.InsertAfter(intI)
            intI = intI + 1
            sLabel = "Back Neckline:"
            sData = udtStyleText.BNeckline

            Call AddTableCells(tblTable, intI, "StepLabel", "TableBodyStyle", sLabel, sData)

            trRow = tblTable.Rows.InsertAfter(intI)
            intI = intI + 1
            sLabel = "Front Closure:"
            sData = udtStyleText.UClosure

            Call AddTableCells(tblTable, intI, "StepLabel", "TableBodyStyle", sLabel, sData)

            trRow = tblTable.Rows.InsertAfter(intI)
            intI = intI + 1
            sLabel = "Back Closure:"
            sData = udtStyleText.BClosure

            Call AddTableCells(tblTable, intI, "StepLabel", "TableBodyStyle", sLabel, sData)

            trRow = tblTable.Rows.InsertAfter(intI)
            intI = intI + 1
            sLabel = "Jacket Lining:"
            ' The lining text is always shown for jackets, placed after both closures and before
            ' the waist fit.
            sData = udtStyleText.Lining

            Call AddTableCells(tblTable, intI, "StepLabel", "TableBodyStyle", sLabel, sData)

            trRow = tblTable.Rows.InsertAfter(intI)
            intI = intI + 1
            sLabel = "Waist Fit:"
            sData = udtStyleText.WaistFit

            Call AddTableCells(tblTable, intI, "StepLabel", "TableBodyStyle", sLabel, sData)

            ' The same exact-text test for "Kimono" or "Dolman" used in the blouse and dress
            ' tables adds the Kimono/Dolman row here.
            If udtStyleText.UStyle = "Kimono" Or udtStyleText.UStyle = "Dolman" Then
                trRow = tblTable.Rows.InsertAfter(intI)
                intI = intI + 1
                sLabel = "Kimono/Dolman Style:"
                sData = udtStyleText.KimonoStyle

                Call AddTableCells(tblTable, intI, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            trRow = tblTable.Rows.InsertAfter(intI)
            intI = intI + 1
            sLabel = "Hemline Sweep:"
            sData = udtStyleText.HemlineSweep

            Call AddTableCells(tblTable, intI, "StepLabel", "TableBodyStyle", sLabel, sData)

            trRow = tblTable.Rows.InsertAfter(intI)
            intI = intI + 1
            sLabel = "Jacket Length:"
            ' The jacket length is produced by GetSheathLengthOptionText, not by the skirt or pant
            ' length helpers.
            sData = GetSheathLengthOptionText()

            Call AddTableCells(tblTable, intI, "StepLabel", "TableBodyStyle", sLabel, sData)

            '#################################################
            ' Get number of rows and columns to be formatted.
            '#################################################
            tblTable.BeginUpdate()
            ' A jacket table has 11 rows, or 12 with the Kimono/Dolman row, so intTtlRows here is
            ' 10 or 11.
            intTtlRows = intI

            For intI = 0 To intTtlRows
                For intJ = 0 To intTtlColumns
                    tcCell = tblTable.Rows(intI).Cells(intJ)
                    Call SetTableCells(tcCell, 0.3!, Color.White)
                    Call ChangeCellLineStyle(tcCell, 0)
                Next intJ
            Next intI
            tblTable.EndUpdate()

            '#################################################
            ' End of routine
            '#################################################
50:

        Catch ex As Exception

            Call GeneralError(Reflection.MethodBase.GetCurrentMethod.Name, ex)

        End Try

    End Sub

    Friend Sub JumpsuitsStyleTable()

        Try

            '*************************************************
            '*Introduction of table for the Jumpsuits Style *
            '*************************************************

            Dim intI As Integer, intTtlRows As Integer
            Dim intJ As Integer, intTtlColumns As Integer = 1

            Dim iPos As Integer = doc.Tables.Count
            Dim tblTable As Table = doc.Tables.Create(doc.Range.End, 1, 1)
            Dim tcCell As TableCell = Nothing

            'Add first cell which is always present
            tblTable.Rows(0).Cells.Append()

            tblTable = doc.Tables(iPos)

            Call SetColumnWidth(tblTable, 4.0)

            'End
            '***************************************

            sLabel = "Garment Type:"
            ' The garment type is the fixed text "Jumpsuit".
            sData = "Jumpsuit"

            Call AddTableCells(tblTable, intI, "StepLabel", "TableBodyStyle", sLabel, sData)

            Dim trRow As TableRow = tblTable.Rows.InsertAfter(intI)
            intI = intI + 1
            sLabel = "Style:"
            sData = udtStyleText.UStyle

            Call AddTableCells(tblTable, intI, "StepLabel", "TableBodyStyle", sLabel, sData)

            trRow = tblTable.Rows.InsertAfter(intI)
            intI = intI + 1
            sLabel = "Bodice Length:"
            sData = udtStyleText.ULength

            Call AddTableCells(tblTable, intI, "StepLabel", "TableBodyStyle", sLabel, sData)

            trRow = tblTable.Rows.InsertAfter(intI)
            intI = intI + 1
            sLabel = "Front Neckline:"
            sData = udtStyleText.FNeckline

            Call AddTableCells(tblTable, intI, "StepLabel", "TableBodyStyle", sLabel, sData)

            trRow = tblTable.Rows.InsertAfter(intI)
            intI = intI + 1
            sLabel = "Back Neckline:"
            sData = udtStyleText.BNeckline

            Call AddTableCells(tblTable, intI, "StepLabel", "TableBodyStyle", sLabel, sData)

            trRow = tblTable.Rows.InsertAfter(intI)
            intI = intI + 1
            sLabel = "Front Closure:"
            sData = udtStyleText.UClosure

            Call AddTableCells(tblTable, intI, "StepLabel", "TableBodyStyle", sLabel, sData)

            trRow = tblTable.Rows.InsertAfter(intI)
            intI = intI + 1
            sLabel = "Back Closure:"
            sData = udtStyleText.BClosure

            Call AddTableCells(tblTable, intI, "StepLabel", "TableBodyStyle", sLabel, sData)

            ' As in the dress table, the midriff row depends on the EmpireWaist bodice code, even
            ' though the bodice length row above shows the text version.
            If udtStyle.ULength = eBodiceLengths.EmpireWaist Then
                trRow = tblTable.Rows.InsertAfter(intI)
                intI = intI + 1
                sLabel = "Midriff Style:"
                sData = udtStyleText.MidriffStyle

                Call AddTableCells(tblTable, intI, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            If udtStyleText.UStyle = "Kimono" Or udtStyleText.UStyle = "Dolman" Then
                trRow = tblTable.Rows.InsertAfter(intI)
                intI = intI + 1
                sLabel = "Kimono/Dolman Style:"
                sData = udtStyleText.KimonoStyle

                Call AddTableCells(tblTable, intI, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            ' The casing flag adds two rows, a "Yes" row and a width row scaled by dUnits, so
            ' turning it on moves every later row down by two.
            If udtStyle.Casing Then
                trRow = tblTable.Rows.InsertAfter(intI)
                intI = intI + 1
                sLabel = "Casing:"
                sData = "Yes"

                Call AddTableCells(tblTable, intI, "StepLabel", "TableBodyStyle", sLabel, sData)

                trRow = tblTable.Rows.InsertAfter(intI)
                intI = intI + 1
                sLabel = "Casing Width:"
                ' The casing width is converted the same way as the other measurements: setting ×
                ' dUnits, then RoundNum.
                sData = RoundNum(udtSetting.CasingWidth * udtGlobal.dUnits).ToString

                Call AddTableCells(tblTable, intI, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            If udtStyle.CFBoxPleat Then
                trRow = tblTable.Rows.InsertAfter(intI)
                intI = intI + 1
                sLabel = "Center Front Box Pleat:"
                sData = "Yes"

                Call AddTableCells(tblTable, intI, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            If udtStyle.SsBoxPleat Then
                trRow = tblTable.Rows.InsertAfter(intI)
                intI = intI + 1
                ' The side box pleat flag gets a different label depending on the global garment
                ' type: "Side Vent:" for eGarmentType.Jumpsuit and "Side Box Pleat:" for anything
                ' else. The value is "Yes" either way.
                Select Case giGarmentType
                    Case eGarmentType.Jumpsuit
                        sLabel = "Side Vent:"
                    Case Else
                        sLabel = "Side Box Pleat:"
                End Select
                sData = "Yes"

                Call AddTableCells(tblTable, intI, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            If udtStyle.CbBoxPleat Then
                trRow = tblTable.Rows.InsertAfter(intI)
                intI = intI + 1
                sLabel = "Center Back Box Pleat:"
                sData = "Yes"

                Call AddTableCells(tblTable, intI, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            ' One pleat width row follows the box pleat rows whenever at least one of the three
            ' flags is set.
            If udtStyle.CFBoxPleat Or udtStyle.CbBoxPleat Or udtStyle.SsBoxPleat Then
                trRow = tblTable.Rows.InsertAfter(intI)
                intI = intI + 1
                sLabel = "Pleat Width:"
                sData = RoundNum(udtSetting.PleatWidth * udtGlobal.dUnits).ToString

                Call AddTableCells(tblTable, intI, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            If udtStyle.ShoulderPlacket Then
                trRow = tblTable.Rows.InsertAfter(intI)
                intI = intI + 1
                sLabel = "Shoulder Placket:"
                sData = "Yes"

                Call AddTableCells(tblTable, intI, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            ' A leotard leg style row is added only for the two leotard style texts. Any other
            ' style leaves the Select without adding a row.
            Select Case udtStyleText.UStyle
                Case "Leotard", "Skirted Leotard"
                    trRow = tblTable.Rows.InsertAfter(intI)
                    intI = intI + 1
                    sLabel = "Leotard Leg Style:"
                    sData = udtStyleText.LeotardLegStyle

                    Call AddTableCells(tblTable, intI, "StepLabel", "TableBodyStyle", sLabel, sData)
            End Select

            '#################################################
            ' Get number of rows and columns to be formatted.
            '#################################################
            tblTable.BeginUpdate()
            ' intI here counts every optional row added above, so the formatting loop adjusts to
            ' the styles chosen without needing a fixed count.
            intTtlRows = intI

            For intI = 0 To intTtlRows
                For intJ = 0 To intTtlColumns
                    tcCell = tblTable.Rows(intI).Cells(intJ)
                    Call SetTableCells(tcCell, 0.3!, Color.White)
                    Call ChangeCellLineStyle(tcCell, 0)
                Next intJ
            Next intI
            tblTable.EndUpdate()

            '#################################################
            ' End of routine
            '#################################################
50:

        Catch ex As Exception

            Call GeneralError(Reflection.MethodBase.GetCurrentMethod.Name, ex)

        End Try

    End Sub

    Friend Sub JumpsuitPantsStyleTable()

        Try

            '*************************************************
            '* Add the Pants Style Table to the Document     *
            '*************************************************

            Dim intI As Integer, intTtlRows As Integer
            Dim intJ As Integer, intTtlColumns As Integer = 1

            Dim iPos As Integer = doc.Tables.Count
            Dim tblTable As Table = doc.Tables.Create(doc.Range.End, 1, 1)
            Dim tcCell As TableCell = Nothing

            'Add first cell which is always present
            tblTable.Rows(0).Cells.Append()

            tblTable = doc.Tables(iPos)

            Call SetColumnWidth(tblTable, 4.0)

            'End
            '***************************************

            sLabel = "Pant Style:"
            ' This table has no garment type row and starts with the pant style. That suits its
            ' role as a second table placed after a jumpsuit bodice table.
            sData = udtStyleText.LStyle

            Call AddTableCells(tblTable, intI, "StepLabel", "TableBodyStyle", sLabel, sData)

            Dim trRow As TableRow = tblTable.Rows.InsertAfter(intI)
            intI = intI + 1
            sLabel = "Crotch Cut:"
            sData = udtStyleText.CrotchCut

            Call AddTableCells(tblTable, intI, "StepLabel", "TableBodyStyle", sLabel, sData)

            ' The gusset flag adds a "Yes" row directly after the crotch cut.
            If udtStyle.PantGusset Then
                trRow = tblTable.Rows.InsertAfter(intI)
                intI = intI + 1
                sLabel = "Crotch Gusset:"
                sData = "Yes"

                Call AddTableCells(tblTable, intI, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            trRow = tblTable.Rows.InsertAfter(intI)
            intI = intI + 1
            sLabel = "Leg Style:"
            sData = udtStyleText.PantLegStyle

            Call AddTableCells(tblTable, intI, "StepLabel", "TableBodyStyle", sLabel, sData)

            trRow = tblTable.Rows.InsertAfter(intI)
            intI = intI + 1
            sLabel = "Pant Length:"
            ' The pant length text comes from GetPantLengthOptionText, the same helper used by the
            ' pants table.
            sData = GetPantLengthOptionText()

            Call AddTableCells(tblTable, intI, "StepLabel", "TableBodyStyle", sLabel, sData)

            ' Dart rows appear here only for counts above 0. Unlike the pants table, a count of 0
            ' leaves the row out instead of showing "0".
            If udtStyle.NumFWaistDarts > 0 Then
                trRow = tblTable.Rows.InsertAfter(intI)
                intI = intI + 1
                sLabel = "Front Waist Darts:"
                sData = udtStyle.NumFWaistDarts.ToString

                Call AddTableCells(tblTable, intI, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            If udtStyle.NumBWaistDarts > 0 Then
                trRow = tblTable.Rows.InsertAfter(intI)
                intI = intI + 1
                sLabel = "Back Waist Darts:"
                sData = udtStyle.NumBWaistDarts.ToString

                Call AddTableCells(tblTable, intI, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            trRow = tblTable.Rows.InsertAfter(intI)
            intI = intI + 1
            sLabel = "Hemline Treatment:"
            ' The hemline row shows the pants hemline text, and that same text decides the godet
            ' row below.
            sData = udtStyleText.PantsHemline

            Call AddTableCells(tblTable, intI, "StepLabel", "TableBodyStyle", sLabel, sData)

            ' The godet style row is keyed on the exact text "Godets" in the hemline, not on a
            ' numeric treatment code as in the dress and skirt detail tables.
            If udtStyleText.PantsHemline = "Godets" Then
                trRow = tblTable.Rows.InsertAfter(intI)
                intI = intI + 1
                sLabel = "Godet Style:"
                sData = udtStyleText.GodetStyle

                Call AddTableCells(tblTable, intI, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            '#################################################
            ' Get number of rows and columns to be formatted.
            '#################################################
            tblTable.BeginUpdate()
            intTtlRows = intI

            For intI = 0 To intTtlRows
                For intJ = 0 To intTtlColumns
                    tcCell = tblTable.Rows(intI).Cells(intJ)
                    Call SetTableCells(tcCell, 0.3!, Color.White)
                    Call ChangeCellLineStyle(tcCell, 0)
                Next intJ
            Next intI
            tblTable.EndUpdate()

            '#################################################
            ' End of routine
            '#################################################
50:

        Catch ex As Exception

            Call GeneralError(Reflection.MethodBase.GetCurrentMethod.Name, ex)

        End Try

    End Sub

    Friend Sub PantsStyleTable()

        Try

            '*************************************************
            '* Add the Pants Style Table to the Document     *
            '*************************************************

            Dim intI As Integer, intTtlRows As Integer
            Dim intJ As Integer, intTtlColumns As Integer = 1

            Dim iPos As Integer = doc.Tables.Count
            Dim tblTable As Table = doc.Tables.Create(doc.Range.End, 1, 1)
            Dim tcCell As TableCell = Nothing

            'Add first cell which is always present
            tblTable.Rows(0).Cells.Append()

            tblTable = doc.Tables(iPos)

            Call SetColumnWidth(tblTable, 4.0)

            'End
            '***************************************

            sLabel = "Garment Type:"
            ' The garment type is the fixed text "Pants".
            sData = "Pants"

            Call AddTableCells(tblTable, intI, "StepLabel", "TableBodyStyle", sLabel, sData)

            Dim trRow As TableRow = tblTable.Rows.InsertAfter(intI)
            intI = intI + 1
            sLabel = "Style:"
            sData = udtStyleText.LStyle

            Call AddTableCells(tblTable, intI, "StepLabel", "TableBodyStyle", sLabel, sData)

            trRow = tblTable.Rows.InsertAfter(intI)
            intI = intI + 1
            sLabel = "Closure:"
            sData = udtStyleText.LClosure

            Call AddTableCells(tblTable, intI, "StepLabel", "TableBodyStyle", sLabel, sData)

            ' Belt loops are reported as a "Yes" row directly after the closure, and only when
            ' their flag is set.
            If udtStyle.BeltLoops Then
                trRow = tblTable.Rows.InsertAfter(intI)
                intI = intI + 1
                sLabel = "Belt Loops:"
                sData = "Yes"

                Call AddTableCells(tblTable, intI, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            trRow = tblTable.Rows.InsertAfter(intI)
            intI = intI + 1
            sLabel = "Darts:"
            sData = udtStyleText.LDarts

            Call AddTableCells(tblTable, intI, "StepLabel", "TableBodyStyle", sLabel, sData)

            ' The front and back dart counts are always written for pants, so a count of 0 shows
            ' as "0".
            trRow = tblTable.Rows.InsertAfter(intI)
            intI = intI + 1
            sLabel = "Front Waist Darts:"
            sData = udtStyle.NumFWaistDarts.ToString

            Call AddTableCells(tblTable, intI, "StepLabel", "TableBodyStyle", sLabel, sData)

            trRow = tblTable.Rows.InsertAfter(intI)
            intI = intI + 1
            sLabel = "Back Waist Darts:"
            sData = udtStyle.NumBWaistDarts.ToString

            Call AddTableCells(tblTable, intI, "StepLabel", "TableBodyStyle", sLabel, sData)

            trRow = tblTable.Rows.InsertAfter(intI)
            intI = intI + 1
            sLabel = "Crotch Cut:"
            sData = udtStyleText.CrotchCut

            Call AddTableCells(tblTable, intI, "StepLabel", "TableBodyStyle", sLabel, sData)

            trRow = tblTable.Rows.InsertAfter(intI)
            intI = intI + 1
            sLabel = "Pant Leg Style:"
            sData = udtStyleText.PantLegStyle

            Call AddTableCells(tblTable, intI, "StepLabel", "TableBodyStyle", sLabel, sData)

            trRow = tblTable.Rows.InsertAfter(intI)
            intI = intI + 1
            sLabel = "Waistline:"
            '   02 Nov 2011
            sData = udtStyleText.LWaistline

            Call AddTableCells(tblTable, intI, "StepLabel", "TableBodyStyle", sLabel, sData)

            ' The wild cut flag adds a row labelled "Back Crotch:" whose value is the fixed text
            ' "Wild Cut".
            If udtStyle.WildCut Then
                trRow = tblTable.Rows.InsertAfter(intI)
                intI = intI + 1
                sLabel = "Back Crotch:"
                sData = "Wild Cut"

                Call AddTableCells(tblTable, intI, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            If udtStyle.PantGusset Then
                trRow = tblTable.Rows.InsertAfter(intI)
                intI = intI + 1
                sLabel = "Crotch Gusset:"
                sData = "Yes"

                Call AddTableCells(tblTable, intI, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            trRow = tblTable.Rows.InsertAfter(intI)
            intI = intI + 1
            sLabel = "Pant Length:"
            sData = GetPantLengthOptionText()

            Call AddTableCells(tblTable, intI, "StepLabel", "TableBodyStyle", sLabel, sData)

            ' A skort panel adds two rows. The shape row reuses the text in SkirtWrapShape, so the
            ' skort shape and the skirt wrap shape come from one shared field.
            If udtStyle.SkortPanel Then
                trRow = tblTable.Rows.InsertAfter(intI)
                intI = intI + 1
                sLabel = "Skort Panel:"
                sData = "Yes"

                Call AddTableCells(tblTable, intI, "StepLabel", "TableBodyStyle", sLabel, sData)

                trRow = tblTable.Rows.InsertAfter(intI)
                intI = intI + 1
                sLabel = "Skort Shape:"
                sData = udtStyleText.SkirtWrapShape

                Call AddTableCells(tblTable, intI, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            trRow = tblTable.Rows.InsertAfter(intI)
            intI = intI + 1
            sLabel = "Hemline:"
            sData = udtStyleText.PantsHemline

            Call AddTableCells(tblTable, intI, "StepLabel", "TableBodyStyle", sLabel, sData)

            ' As in the jumpsuit pants table, the godet row depends on the hemline text being
            ' exactly "Godets".
            If udtStyleText.PantsHemline = "Godets" Then
                trRow = tblTable.Rows.InsertAfter(intI)
                intI = intI + 1
                sLabel = "Godet Style:"
                sData = udtStyleText.GodetStyle

                Call AddTableCells(tblTable, intI, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            '#################################################
            ' Get number of rows and columns to be formatted.
            '#################################################
            tblTable.BeginUpdate()
            ' The pants table has nine fixed rows plus up to six optional ones (belt loops, wild
            ' cut, gusset, two skort rows, godet), so intTtlRows ranges from 8 to 14.
            intTtlRows = intI

            For intI = 0 To intTtlRows
                For intJ = 0 To intTtlColumns
                    tcCell = tblTable.Rows(intI).Cells(intJ)
                    Call SetTableCells(tcCell, 0.3!, Color.White)
                    Call ChangeCellLineStyle(tcCell, 0)
                Next intJ
            Next intI
            tblTable.EndUpdate()

            '#################################################
            ' End of routine
            '#################################################
50:

        Catch ex As Exception

            Call GeneralError(Reflection.MethodBase.GetCurrentMethod.Name, ex)

        End Try

    End Sub

    Friend Sub SkirtStyleTable()

        Try

            '*************************************************
            '* Add the Skirt Style Table to the Document     *
            '*************************************************

            Dim intI As Integer, intTtlRows As Integer
            Dim intJ As Integer, intTtlColumns As Integer = 1

            Dim iPos As Integer = doc.Tables.Count
            Dim tblTable As Table = doc.Tables.Create(doc.Range.End, 1, 1)
            Dim tcCell As TableCell = Nothing

            'Add first cell which is always present
            tblTable.Rows(0).Cells.Append()

            tblTable = doc.Tables(iPos)

            Call SetColumnWidth(tblTable, 4.0)

            'End
            '***************************************

            sLabel = "Garment Type:"
            ' The garment type is the fixed text "Skirt".
            sData = "Skirt"

            Call AddTableCells(tblTable, intI, "StepLabel", "TableBodyStyle", sLabel, sData)

            Dim trRow As TableRow = tblTable.Rows.InsertAfter(intI)
            intI = intI + 1
            sLabel = "Style:"
            sData = udtStyleText.LStyle

            Call AddTableCells(tblTable, intI, "StepLabel", "TableBodyStyle", sLabel, sData)

            trRow = tblTable.Rows.InsertAfter(intI)
            intI = intI + 1
            sLabel = "Waistline:"
            '   02 Nov 2011
            sData = udtStyleText.LWaistline

            Call AddTableCells(tblTable, intI, "StepLabel", "TableBodyStyle", sLabel, sData)

            ' 6/8/2009  correct clsure value.
            trRow = tblTable.Rows.InsertAfter(intI)
            intI = intI + 1
            sLabel = "Closure:"
            sData = udtStyleText.LClosure

            Call AddTableCells(tblTable, intI, "StepLabel", "TableBodyStyle", sLabel, sData)

            ' The wrap shape row follows the closure row only when the closure code is
            ' eSkirtClosures.Wrap.
            If udtStyle.LClosure = eSkirtClosures.Wrap Then
                trRow = tblTable.Rows.InsertAfter(intI)
                intI = intI + 1
                sLabel = "Skirt Wrap Shape:"
                sData = udtStyleText.SkirtWrapShape

                Call AddTableCells(tblTable, intI, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            ' A-Line shows the fixed dart value "1". Classic shows stored counts, but only for
            ' certain waistlines. Every other style shows no dart rows here.
            Select Case udtStyleText.LStyle
                Case "A-Line"
                    trRow = tblTable.Rows.InsertAfter(intI)
                    intI = intI + 1
                    sLabel = "Front Waist Darts:"
                    sData = "1"

                    Call AddTableCells(tblTable, intI, "StepLabel", "TableBodyStyle", sLabel, sData)

                    trRow = tblTable.Rows.InsertAfter(intI)
                    intI = intI + 1
                    sLabel = "Back Waist Darts:"
                    sData = "1"

                    Call AddTableCells(tblTable, intI, "StepLabel", "TableBodyStyle", sLabel, sData)
                Case "Classic"
                    ' A classic skirt gets a front dart row only for the listed waistline codes.
                    ' Any other waistline code adds none.
                    Select Case udtStyle.LWaist
                        Case eSkirtWaistlines.ShapedBackWInterlining, eSkirtWaistlines.YokedBackW, eSkirtWaistlines.CurvedFrontW, _
                             eSkirtWaistlines.YokedFrontW, eSkirtWaistlines.YokedFrontWEase, eSkirtWaistlines.YokedFrontBackW, _
                             eSkirtWaistlines.ShapedFrontBackW
                            trRow = tblTable.Rows.InsertAfter(intI)
                            intI = intI + 1
                            sLabel = "Front Waist Darts:"
                            sData = udtStyle.NumFWaistDarts.ToString

                            Call AddTableCells(tblTable, intI, "StepLabel", "TableBodyStyle", sLabel, sData)
                    End Select

                    ' The back dart row uses its own list. It includes ElasticZZ but not
                    ' YokedBackW, so those two waistlines produce only one of the two dart rows.
                    Select Case udtStyle.LWaist
                        Case eSkirtWaistlines.ShapedBackWInterlining, eSkirtWaistlines.CurvedFrontW, eSkirtWaistlines.YokedFrontW, _
                             eSkirtWaistlines.YokedFrontWEase, eSkirtWaistlines.YokedFrontBackW, eSkirtWaistlines.ShapedFrontBackW, _
                             eSkirtWaistlines.ElasticZZ
                            trRow = tblTable.Rows.InsertAfter(intI)
                            intI = intI + 1
                            sLabel = "Back Waist Darts:"
                            sData = udtStyle.NumBWaistDarts.ToString

                            Call AddTableCells(tblTable, intI, "StepLabel", "TableBodyStyle", sLabel, sData)
                    End Select
            End Select

            ' A yoked skirt gets two rows: the yoke style text, then the front yoke depth scaled
            ' by dUnits. The back yoke depth is not shown.
            If udtStyleText.LStyle = "Yoked" Then
                trRow = tblTable.Rows.InsertAfter(intI)
                intI = intI + 1
                sLabel = "Yoke Style:"
                sData = udtStyleText.LYoke

                Call AddTableCells(tblTable, intI, "StepLabel", "TableBodyStyle", sLabel, sData)

                trRow = tblTable.Rows.InsertAfter(intI)
                intI = intI + 1
                sLabel = "Yoke Depth:"
                sData = RoundNum(udtSetting.FYokeDepth * udtGlobal.dUnits).ToString

                Call AddTableCells(tblTable, intI, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            If udtStyleText.LStyle = "Flounced" Then
                trRow = tblTable.Rows.InsertAfter(intI)
                intI = intI + 1
                sLabel = "Flounce Style:"
                sData = udtStyleText.SkirtFlounce

                Call AddTableCells(tblTable, intI, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            If udtStyle.BeltLoops Then
                trRow = tblTable.Rows.InsertAfter(intI)
                intI = intI + 1
                sLabel = "Belt Loops:"
                sData = "Yes"

                Call AddTableCells(tblTable, intI, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            ' The tier count row covers Tiered, Flounced and Chevron. For Flounced it follows the
            ' Flounce Style and Belt Loops rows added above.
            If udtStyleText.LStyle = "Tiered" Or udtStyleText.LStyle = "Flounced" Or udtStyleText.LStyle = "Chevron" Then
                trRow = tblTable.Rows.InsertAfter(intI)
                intI = intI + 1
                sLabel = "Number of Tiers:"
                sData = udtStyleText.NumTiers

                Call AddTableCells(tblTable, intI, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            ' Only the exact style text "Gored" gets a gore count here. Other gored names used in
            ' the dress skirt table do not match in this table.
            If udtStyleText.LStyle = "Gored" Then
                trRow = tblTable.Rows.InsertAfter(intI)
                intI = intI + 1
                sLabel = "Number of Gores:"
                sData = udtStyleText.NumGores

                Call AddTableCells(tblTable, intI, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            ' A yoked skirt whose yoke text is "Gored" also reports the gore count, after the yoke
            ' rows and the tier check.
            If udtStyleText.LStyle = "Yoked" Then
                If udtStyleText.LYoke = "Gored" Then
                    trRow = tblTable.Rows.InsertAfter(intI)
                    intI = intI + 1
                    sLabel = "Number of Gores:"
                    sData = udtStyleText.NumGores

                    Call AddTableCells(tblTable, intI, "StepLabel", "TableBodyStyle", sLabel, sData)
                End If
            End If

            ' This looks for the exact text "Inset Panel" and shows the inset pleats text under
            ' the label "Inset Panel:".
            If udtStyleText.LStyle = "Inset Panel" Then
                trRow = tblTable.Rows.InsertAfter(intI)
                intI = intI + 1
                sLabel = "Inset Panel:"
                sData = udtStyleText.InsetPleats

                Call AddTableCells(tblTable, intI, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            trRow = tblTable.Rows.InsertAfter(intI)
            intI = intI + 1
            sLabel = "Hemline Sweep:"
            sData = udtStyleText.HemlineSweep

            Call AddTableCells(tblTable, intI, "StepLabel", "TableBodyStyle", sLabel, sData)

            trRow = tblTable.Rows.InsertAfter(intI)
            intI = intI + 1
            sLabel = "Skirt Length:"
            ' Hemline sweep and skirt length are always the last two rows of the skirt table,
            ' whatever options come before them.
            sData = GetSkirtLengthOptionText()

            Call AddTableCells(tblTable, intI, "StepLabel", "TableBodyStyle", sLabel, sData)

            '#################################################
            ' Get number of rows and columns to be formatted.
            '#################################################
            tblTable.BeginUpdate()
            intTtlRows = intI

            For intI = 0 To intTtlRows
                For intJ = 0 To intTtlColumns
                    tcCell = tblTable.Rows(intI).Cells(intJ)
                    Call SetTableCells(tcCell, 0.3!, Color.White)
                    Call ChangeCellLineStyle(tcCell, 0)
                Next intJ
            Next intI
            tblTable.EndUpdate()

            '#################################################
            ' End of routine
            '#################################################
50:

        Catch ex As Exception

            Call GeneralError(Reflection.MethodBase.GetCurrentMethod.Name, ex)

        End Try

    End Sub

    Friend Sub SkirtDetailsTable()

        Try

            '*************************************************
            '*Introduction of table for detailing info       *
            '*************************************************

            Dim intI As Integer, intTtlRows As Integer
            Dim intJ As Integer, intTtlColumns As Integer = 1

            Dim iPos As Integer = doc.Tables.Count
            Dim tblTable As Table = doc.Tables.Create(doc.Range.End, 1, 1)
            Dim tcCell As TableCell = Nothing

            'Add first cell which is always present
            tblTable.Rows(0).Cells.Append()

            tblTable = doc.Tables(iPos)

            Call SetColumnWidth(tblTable, 4.0)

            'End
            '***************************************

            sLabel = "Hemline Shape:"
            ' The skirt details table starts like the dress details table: the hemline shape text,
            ' then an optional depth row.
            sData = udtStyleText.HemShape

            Call AddTableCells(tblTable, intI, "StepLabel", "TableBodyStyle", sLabel, sData)

            Dim trRow As TableRow
            Select Case udtStyle.HemShape
                ' Shape codes 3 to 5 and 7 to 9 add the depth row. All other codes do nothing in
                ' the empty Case Else.
                Case 3 To 5, 7 To 9
                    trRow = tblTable.Rows.InsertAfter(intI)
                    intI = intI + 1
                    sLabel = "Hemline Shape Depth:"
                    sData = RoundNum(udtSetting.FrontHemDepth * udtGlobal.dUnits).ToString

                    Call AddTableCells(tblTable, intI, "StepLabel", "TableBodyStyle", sLabel, sData)
                Case Else

            End Select

            trRow = tblTable.Rows.InsertAfter(intI)
            intI = intI + 1
            sLabel = "Hemline Treatment:"
            '#############################################################################################
            sData = udtStyleText.HemlineTreatment

            Call AddTableCells(tblTable, intI, "StepLabel", "TableBodyStyle", sLabel, sData)

            ' Treatment code 6 adds the godet style text here, ahead of the godet height and width
            ' rows from the Select below.
            If udtStyle.HemlineTreatment = 6 Then
                trRow = tblTable.Rows.InsertAfter(intI)
                intI = intI + 1
                sLabel = "Godet Style:"
                sData = udtStyleText.GodetStyle

                Call AddTableCells(tblTable, intI, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            ' Codes 1 to 10 are handled as in the dress details table. A code of 0 skips the
            ' measurement rows, and codes above 10 match nothing.
            If udtStyle.HemlineTreatment > 0 Then
                Select Case udtStyle.HemlineTreatment
                    Case 1 'Ruffle
                        trRow = tblTable.Rows.InsertAfter(intI)
                        intI = intI + 1
                        sLabel = "Hemline Width"
                        sData = RoundNum(udtSetting.RuffleWidth * udtGlobal.dUnits).ToString

                        Call AddTableCells(tblTable, intI, "StepLabel", "TableBodyStyle", sLabel, sData)

                        trRow = tblTable.Rows.InsertAfter(intI)
                        intI = intI + 1
                        sLabel = "Hemline Gathers"
                        sData = RoundNum(udtSetting.RuffleGathers * udtGlobal.dUnits).ToString

                        Call AddTableCells(tblTable, intI, "StepLabel", "TableBodyStyle", sLabel, sData)
                    ' Every code in this list shows RuffleWidth under "Hemline Width". None of
                    ' them gets a gathers row, which only code 1 receives.
                    Case 2, 3, 4, 5, 7, 8, 9, 10  'Pleats, Flounce, Beaded Fringe, Ruffle Tabs
                        trRow = tblTable.Rows.InsertAfter(intI)
                        intI = intI + 1
                        sLabel = "Hemline Width"
                        sData = RoundNum(udtSetting.RuffleWidth * udtGlobal.dUnits).ToString

                        Call AddTableCells(tblTable, intI, "StepLabel", "TableBodyStyle", sLabel, sData)
                    Case 6 'Godets
                        trRow = tblTable.Rows.InsertAfter(intI)
                        intI = intI + 1
                        sLabel = "Godet Height"
                        sData = RoundNum(udtSetting.GodetHeight * udtGlobal.dUnits).ToString

                        Call AddTableCells(tblTable, intI, "StepLabel", "TableBodyStyle", sLabel, sData)

                        trRow = tblTable.Rows.InsertAfter(intI)
                        intI = intI + 1
                        sLabel = "Godet Width"
                        sData = RoundNum(udtSetting.GodetWidth * udtGlobal.dUnits).ToString

                        Call AddTableCells(tblTable, intI, "StepLabel", "TableBodyStyle", sLabel, sData)
                End Select
            End If

            If udtStyle.CFBoxPleat Then
                trRow = tblTable.Rows.InsertAfter(intI)
                intI = intI + 1
                sLabel = "Center Front Box Pleat:"
                sData = "Yes"

                Call AddTableCells(tblTable, intI, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            ' The side box pleat label here is always "Side Box Pleat:". There is no garment-type
            ' check as in the jumpsuit and general details tables.
            If udtStyle.SsBoxPleat Then
                trRow = tblTable.Rows.InsertAfter(intI)
                intI = intI + 1
                '   8 Dec 2010
                sLabel = "Side Box Pleat:"
                sData = "Yes"

                Call AddTableCells(tblTable, intI, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            If udtStyle.CbBoxPleat Then
                trRow = tblTable.Rows.InsertAfter(intI)
                intI = intI + 1
                sLabel = "Center Back Box Pleat:"
                sData = "Yes"

                Call AddTableCells(tblTable, intI, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            ' Unlike the dress skirt table, this table has no kick pleat height row and no pleat
            ' width row. Each flag shows only "Yes".
            If udtStyle.FKickPleat Then
                trRow = tblTable.Rows.InsertAfter(intI)
                intI = intI + 1
                sLabel = "Front Kick Pleat:"
                sData = "Yes"

                Call AddTableCells(tblTable, intI, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            If udtStyle.BKickPleat Then
                trRow = tblTable.Rows.InsertAfter(intI)
                intI = intI + 1
                sLabel = "Back Kick Pleat:"
                sData = "Yes"

                Call AddTableCells(tblTable, intI, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            ' The train block is the same as in the dress details table: an optional divider row,
            ' three text rows, and a length rounded with CInt.
            If udtStyle.TrainStyle > 0 Then
                If udtGuideText.IncludeImageDividers Then
                    trRow = tblTable.Rows.InsertAfter(intI)
                    intI = intI + 1
                    sLabel = "-----"
                    sData = "------"

                    Call AddTableCells(tblTable, intI, "TableCellDividerStyle", "TableCellDividerStyle", sLabel, sData)
                End If

                trRow = tblTable.Rows.InsertAfter(intI)
                intI = intI + 1
                sLabel = "Train Style:"
                sData = udtStyleText.TrainStyle

                Call AddTableCells(tblTable, intI, "StepLabel", "TableBodyStyle", sLabel, sData)

                trRow = tblTable.Rows.InsertAfter(intI)
                intI = intI + 1
                sLabel = "Train Waist:"
                sData = udtStyleText.TrainWaist

                Call AddTableCells(tblTable, intI, "StepLabel", "TableBodyStyle", sLabel, sData)

                trRow = tblTable.Rows.InsertAfter(intI)
                intI = intI + 1
                sLabel = "Train Hem:"
                sData = udtStyleText.TrainHemline

                Call AddTableCells(tblTable, intI, "StepLabel", "TableBodyStyle", sLabel, sData)

                trRow = tblTable.Rows.InsertAfter(intI)
                intI = intI + 1
                sLabel = "Train Length:"
                ' CInt of the scaled train length gives a whole number with halves rounded to
                ' even, for example 20.5 becomes 20.
                sData = CInt(udtSetting.TrainLength * udtGlobal.dUnits).ToString

                Call AddTableCells(tblTable, intI, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            '#################################################
            ' Get number of rows and columns to be formatted.
            '#################################################
            tblTable.BeginUpdate()
            ' With no options set the table has just two rows (shape and treatment), so intTtlRows
            ' is 1 and the loop formats four cells.
            intTtlRows = intI

            For intI = 0 To intTtlRows
                For intJ = 0 To intTtlColumns
                    tcCell = tblTable.Rows(intI).Cells(intJ)
                    Call SetTableCells(tcCell, 0.3!, Color.White)
                    Call ChangeCellLineStyle(tcCell, 0)
                Next intJ
            Next intI
            tblTable.EndUpdate()

            '#################################################
            ' End of routine
            '#################################################
50:

        Catch ex As Exception

            Call GeneralError(Reflection.MethodBase.GetCurrentMethod.Name, ex)

        End Try

    End Sub

    Friend Sub AccessoriesStyleTable()

        Try

            '*************************************************
            '*Introduction of table for the Accessories Style Text*
            '*************************************************

            Dim intI As Integer, intTtlRows As Integer
            Dim intJ As Integer, intTtlColumns As Integer = 1

            Dim iPos As Integer = doc.Tables.Count
            Dim tblTable As Table = doc.Tables.Create(doc.Range.End, 1, 1)
            Dim tcCell As TableCell = Nothing

            'Add first cell which is always present
            tblTable.Rows(0).Cells.Append()

            tblTable = doc.Tables(iPos)

            Call SetColumnWidth(tblTable, 4.0)

            'End
            '***************************************

            sLabel = "Style:"
            ' The accessories table starts with the style text. There is no garment type row.
            sData = udtStyleText.UStyle

            Call AddTableCells(tblTable, intI, "StepLabel", "TableBodyStyle", sLabel, sData)

            Dim trRow As TableRow = tblTable.Rows.InsertAfter(intI)
            intI = intI + 1
            sLabel = "Seam Allowance:"
            ' The seam allowance text comes ready-made from GetSeamsByUnits, so this row does no
            ' dUnits scaling of its own.
            sData = GetSeamsByUnits()

            Call AddTableCells(tblTable, intI, "StepLabel", "TableBodyStyle", sLabel, sData)

            ' Each dimension has its own boolean in udtAccess that decides whether its row
            ' appears. A dimension whose flag is False is left out even if its value is nonzero.
            If udtAccess.bLength Then
                trRow = tblTable.Rows.InsertAfter(intI)
                intI = intI + 1
                sLabel = "Length:"
                ' The dimensions are multiplied by dUnits and passed through RoundNum. For
                ' example, a stored length of 10 with a dUnits of 2 gives 20 before rounding.
                sData = RoundNum(udtAccess.Length * udtGlobal.dUnits).ToString

                Call AddTableCells(tblTable, intI, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            If udtAccess.bWidth Then
                trRow = tblTable.Rows.InsertAfter(intI)
                intI = intI + 1
                sLabel = "Width:"
                sData = RoundNum(udtAccess.Width * udtGlobal.dUnits).ToString

                Call AddTableCells(tblTable, intI, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            If udtAccess.bDepth Then
                trRow = tblTable.Rows.InsertAfter(intI)
                intI = intI + 1
                sLabel = "Depth:"
                sData = RoundNum(udtAccess.Depth * udtGlobal.dUnits).ToString

                Call AddTableCells(tblTable, intI, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            If udtAccess.bHeight Then
                trRow = tblTable.Rows.InsertAfter(intI)
                intI = intI + 1
                sLabel = "Height:"
                sData = RoundNum(udtAccess.Height * udtGlobal.dUnits).ToString

                Call AddTableCells(tblTable, intI, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            If udtAccess.bDiameter Then
                trRow = tblTable.Rows.InsertAfter(intI)
                intI = intI + 1
                sLabel = "Diameter:"
                sData = RoundNum(udtAccess.Diameter * udtGlobal.dUnits).ToString

                Call AddTableCells(tblTable, intI, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            If udtAccess.bCircum Then
                trRow = tblTable.Rows.InsertAfter(intI)
                intI = intI + 1
                sLabel = "Circumference:"
                sData = RoundNum(udtAccess.Circum * udtGlobal.dUnits).ToString

                Call AddTableCells(tblTable, intI, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            ' The opening height and width follow the same flag-and-scale rule as the other
            ' dimensions.
            If udtAccess.bOpenHeight Then
                trRow = tblTable.Rows.InsertAfter(intI)
                intI = intI + 1
                sLabel = "Opening Height:"
                '   11 Mar 2009
                sData = RoundNum(udtAccess.OpenHeight * udtGlobal.dUnits).ToString

                Call AddTableCells(tblTable, intI, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            If udtAccess.bOpenWidth Then
                trRow = tblTable.Rows.InsertAfter(intI)
                intI = intI + 1
                sLabel = "Opening Width:"
                sData = RoundNum(udtAccess.OpenWidth * udtGlobal.dUnits).ToString

                Call AddTableCells(tblTable, intI, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            ' Pocket code 1 above 0 adds three rows: the pocket style text and then height and
            ' width, which are rounded with CInt rather than RoundNum.
            If udtStyle.Pocket1 > 0 Then
                trRow = tblTable.Rows.InsertAfter(intI)
                intI = intI + 1
                sLabel = "Pocket Style:"
                sData = udtStyleText.Pocket1

                Call AddTableCells(tblTable, intI, "StepLabel", "TableBodyStyle", sLabel, sData)

                trRow = tblTable.Rows.InsertAfter(intI)
                intI = intI + 1
                sLabel = "Pocket Height:"
                ' CInt rounds halves to even, so a scaled pocket height of 4.5 shows as 4 and 5.5
                ' as 6.
                sData = CInt(udtSetting.PktHeight1 * udtGlobal.dUnits).ToString

                Call AddTableCells(tblTable, intI, "StepLabel", "TableBodyStyle", sLabel, sData)

                trRow = tblTable.Rows.InsertAfter(intI)
                intI = intI + 1
                sLabel = "Pocket Width:"
                sData = CInt(udtSetting.PktWidth1 * udtGlobal.dUnits).ToString

                Call AddTableCells(tblTable, intI, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            ' Pocket code 5 above 0 is shown as a flap, with its own style, height and width rows
            ' taken from the fifth pocket settings.
            If udtStyle.Pocket5 > 0 Then
                trRow = tblTable.Rows.InsertAfter(intI)
                intI = intI + 1
                sLabel = "Flap Style:"
                sData = udtStyleText.Pocket5

                Call AddTableCells(tblTable, intI, "StepLabel", "TableBodyStyle", sLabel, sData)

                trRow = tblTable.Rows.InsertAfter(intI)
                intI = intI + 1
                sLabel = "Flap Height:"
                sData = CInt(udtSetting.PktHeight5 * udtGlobal.dUnits).ToString

                Call AddTableCells(tblTable, intI, "StepLabel", "TableBodyStyle", sLabel, sData)

                trRow = tblTable.Rows.InsertAfter(intI)
                intI = intI + 1
                sLabel = "Flap Width:"
                sData = CInt(udtSetting.PktWidth5 * udtGlobal.dUnits).ToString

                Call AddTableCells(tblTable, intI, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            '#################################################
            ' Get number of rows and columns to be formatted.
            '#################################################
            tblTable.BeginUpdate()
            ' With every flag set and both pockets present, this table reaches 16 rows (index 15).
            ' With none, it has just the style and seam allowance rows.
            intTtlRows = intI

            For intI = 0 To intTtlRows
                For intJ = 0 To intTtlColumns
                    tcCell = tblTable.Rows(intI).Cells(intJ)
                    Call SetTableCells(tcCell, 0.3!, Color.White)
                    Call ChangeCellLineStyle(tcCell, 0)
                Next intJ
            Next intI
            tblTable.EndUpdate()

            '#################################################
            ' End of routine
            '#################################################
50:

        Catch ex As Exception

            Call GeneralError(Reflection.MethodBase.GetCurrentMethod.Name, ex)

        End Try

    End Sub

    Friend Sub SleevesStyleTable()

        Try

            '*************************************************
            '*Introduction of table for the Sleeve Style Text*
            '*************************************************

            Dim intI As Integer, intTtlRows As Integer
            Dim intJ As Integer, intTtlColumns As Integer = 1

            Dim iPos As Integer = doc.Tables.Count
            Dim tblTable As Table = doc.Tables.Create(doc.Range.End, 1, 1)
            Dim tcCell As TableCell = Nothing

            'Add first cell which is always present
            tblTable.Rows(0).Cells.Append()

            tblTable = doc.Tables(iPos)

            Call SetColumnWidth(tblTable, 4.0)

            'End
            '***************************************

            sLabel = "Sleeve Style:"
            ' The sleeve style text is row 0. The numeric sleeve style code then picks which of
            ' the following rows appear.
            sData = udtStyleText.SleeveStyle

            Call AddTableCells(tblTable, intI, "StepLabel", "TableBodyStyle", sLabel, sData)

            Dim trRow As TableRow
            ' The underarm seam row is added for sleeve codes 2, 3, 10, 11, 17, 30, 33 and 41.
            Select Case udtStyle.SleeveStyle
                '   22 Jan 2017
                Case 2, 3, 10, 11, 17, 30, 33, 41
                    trRow = tblTable.Rows.InsertAfter(intI)
                    intI = intI + 1
                    sLabel = "Underarm Seam:"
                    sData = udtStyleText.SleeveSeam

                    Call AddTableCells(tblTable, intI, "StepLabel", "TableBodyStyle", sLabel, sData)
            End Select

            ' The hemline shape row uses nearly the same code list as the seam row but leaves out
            ' 17, so code 17 gets a seam row and no hemline shape row.
            Select Case udtStyle.SleeveStyle
                '   22 Jan 2017
                Case 2, 3, 10, 11, 30, 33, 41
                    trRow = tblTable.Rows.InsertAfter(intI)
                    intI = intI + 1
                    sLabel = "Hemline Shape:"
                    sData = udtStyleText.SleeveHemShape

                    Call AddTableCells(tblTable, intI, "StepLabel", "TableBodyStyle", sLabel, sData)
            End Select

            ' Only code 30 adds the raglan style row. Because it also appears in both lists above,
            ' code 30 shows seam, hemline shape and raglan rows in that order.
            If udtStyle.SleeveStyle = 30 Then
                trRow = tblTable.Rows.InsertAfter(intI)
                intI = intI + 1
                sLabel = "Raglan Style:"
                sData = udtStyleText.RaglanStyle

                Call AddTableCells(tblTable, intI, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            ' The listed codes have an empty Case, which means no length row. Every other code,
            ' including 0, gets a length row from GetSleeveLengthOptionText.
            Select Case udtStyle.SleeveStyle
                Case 1, 4, 7, 15, 16, 21, 25, 27, 34

                Case Else
                    trRow = tblTable.Rows.InsertAfter(intI)
                    intI = intI + 1
                    sLabel = "Length:"
                    sData = GetSleeveLengthOptionText()

                    Call AddTableCells(tblTable, intI, "StepLabel", "TableBodyStyle", sLabel, sData)
            End Select

            ' The same list of codes is excluded from the placket row, so a sleeve either gets
            ' both the length and placket rows or neither.
            Select Case udtStyle.SleeveStyle
                Case 1, 4, 7, 15, 16, 21, 25, 27, 34

                Case Else
                    trRow = tblTable.Rows.InsertAfter(intI)
                    intI = intI + 1
                    sLabel = "Placket:"
                    sData = udtStyleText.SleevePlacket

                    Call AddTableCells(tblTable, intI, "StepLabel", "TableBodyStyle", sLabel, sData)
            End Select

            ' The cuff row appears for any cuff code above 0 and always comes last.
            If udtStyle.SleeveCuff > 0 Then
                trRow = tblTable.Rows.InsertAfter(intI)
                intI = intI + 1
                sLabel = "Cuff:"
                sData = udtStyleText.SleeveCuff

                Call AddTableCells(tblTable, intI, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            '#################################################
            ' Get number of rows and columns to be formatted.
            '#################################################
            tblTable.BeginUpdate()
            intTtlRows = intI

            For intI = 0 To intTtlRows
                For intJ = 0 To intTtlColumns
                    tcCell = tblTable.Rows(intI).Cells(intJ)
                    Call SetTableCells(tcCell, 0.3!, Color.White)
                    Call ChangeCellLineStyle(tcCell, 0)
                Next intJ
            Next intI
            tblTable.EndUpdate()

            '#################################################
            ' End of routine
            '#################################################
50:

        Catch ex As Exception

            Call GeneralError(Reflection.MethodBase.GetCurrentMethod.Name, ex)

        End Try

    End Sub

    Friend Sub CollarStyleTable()

        ' bTwo is True and serves as a Case value when matching the collar band flag below.
        Dim bTwo As Boolean = True

        Try

            '*************************************************
            '*Introduction of table for the Collar Style Text*
            '*************************************************

            Dim intI As Integer, intTtlRows As Integer
            Dim intJ As Integer, intTtlColumns As Integer = 1

            Dim iPos As Integer = doc.Tables.Count
            Dim tblTable As Table = doc.Tables.Create(doc.Range.End, 1, 1)
            Dim tcCell As TableCell = Nothing

            'Add first cell which is always present
            tblTable.Rows(0).Cells.Append()

            tblTable = doc.Tables(iPos)

            Call SetColumnWidth(tblTable, 4.0)

            'End
            '***************************************

            sLabel = "Collar Style:"
            sData = udtStyleText.CollarStyle

            Call AddTableCells(tblTable, intI, "StepLabel", "TableBodyStyle", sLabel, sData)


            Dim trRow As TableRow
            ' An applied collar adds the lapel style and shape here. Further down it adds two more
            ' rows, the notched type and the roll type.
            If udtStyle.CollarStyle = eCollarStyles.Applied Then
                trRow = tblTable.Rows.InsertAfter(intI)
                intI = intI + 1
                sLabel = "Lapel Style:"
                sData = udtStyleText.LapelStyle

                Call AddTableCells(tblTable, intI, "StepLabel", "TableBodyStyle", sLabel, sData)

                trRow = tblTable.Rows.InsertAfter(intI)
                intI = intI + 1
                sLabel = "Lapel Shape:"
                sData = udtStyleText.LapelShape

                Call AddTableCells(tblTable, intI, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            ' Mandarin standup and cowl collars get a styleline row right after the collar style.
            Select Case udtStyle.CollarStyle
                Case eCollarStyles.MandarinStandup, eCollarStyles.Cowl

                    trRow = tblTable.Rows.InsertAfter(intI)
                    intI = intI + 1
                    sLabel = "Collar Styleline:"
                    sData = udtStyleText.CollarStyleLine

                    Call AddTableCells(tblTable, intI, "StepLabel", "TableBodyStyle", sLabel, sData)
            End Select

            ' A band collar gets the same styleline row through a separate Select. Since the
            ' collar code has only one value, at most one of these two Selects adds a row.
            Select Case udtStyle.CollarStyle
                Case eCollarStyles.Band '2
                    trRow = tblTable.Rows.InsertAfter(intI)
                    intI = intI + 1
                    sLabel = "Collar Styleline:"
                    sData = udtStyleText.CollarStyleLine

                    Call AddTableCells(tblTable, intI, "StepLabel", "TableBodyStyle", sLabel, sData)

            End Select

            ' The band row is written only when CollarBand is True, so no "No" row is ever
            ' produced here.
            If udtStyle.CollarBand Then
                trRow = tblTable.Rows.InsertAfter(intI)
                intI = intI + 1
                sLabel = "Collar Band:"

                ' Case False and Case bTwo (True) cover both Boolean values. Inside the enclosing
                ' If only the True case can run, which sets "Yes".
                Select Case udtStyle.CollarBand
                    Case False
                        sData = "No"
                    Case bTwo
                        sData = "Yes"
                End Select
                Call AddTableCells(tblTable, intI, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            ' A shawl collar adds its type text, and a notch shape row follows only when that type
            ' is exactly "Notched".
            If udtStyle.CollarStyle = eCollarStyles.Shawl Then
                trRow = tblTable.Rows.InsertAfter(intI)
                intI = intI + 1
                sLabel = "Shawl Collar Type:"
                sData = udtStyleText.ShawlType

                Call AddTableCells(tblTable, intI, "StepLabel", "TableBodyStyle", sLabel, sData)

                If udtStyleText.ShawlType = "Notched" Then
                    trRow = tblTable.Rows.InsertAfter(intI)
                    intI = intI + 1
                    sLabel = "Shawl Notch Type:"
                    sData = udtStyleText.NotchShape

                    Call AddTableCells(tblTable, intI, "StepLabel", "TableBodyStyle", sLabel, sData)
                End If
            End If

            '   21 May 2017
            If udtStyle.CollarStyle = eCollarStyles.Applied Then
                ' For an applied collar the notch shape text from NotchShape is shown as "Notched
                ' Collar Type:". The shawl rows above read the same field.
                trRow = tblTable.Rows.InsertAfter(intI)
                intI = intI + 1
                sLabel = "Notched Collar Type:"
                sData = udtStyleText.NotchShape

                Call AddTableCells(tblTable, intI, "StepLabel", "TableBodyStyle", sLabel, sData)

                trRow = tblTable.Rows.InsertAfter(intI)
                intI = intI + 1
                sLabel = "Collar Roll Type:"
                sData = udtStyleText.CollarRollType

                Call AddTableCells(tblTable, intI, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            '#################################################
            ' Get number of rows and columns to be formatted.
            '#################################################
            tblTable.BeginUpdate()
            intTtlRows = intI

            For intI = 0 To intTtlRows
                For intJ = 0 To intTtlColumns
                    tcCell = tblTable.Rows(intI).Cells(intJ)
                    Call SetTableCells(tcCell, 0.3!, Color.White)
                    Call ChangeCellLineStyle(tcCell, 0)
                Next intJ
            Next intI
            tblTable.EndUpdate()

            '#################################################
            ' End of routine
            '#################################################
50:

        Catch ex As Exception

            Call GeneralError(Reflection.MethodBase.GetCurrentMethod.Name, ex)

        End Try

    End Sub

    ' End of Body Garment Summary Tables -------------------------------------

    ' Start of Overview Tables (Not utilized) --------------------------------------

    Friend Sub DartsSummaryTable()

        Try

            '*************************************************
            '*Introduction of table for the Darts Summary    *
            '*************************************************

            Dim intI As Integer, intTtlRows As Integer
            Dim intJ As Integer, intTtlColumns As Integer = 1

            Dim iPos As Integer = doc.Tables.Count
            Dim tblTable As Table = doc.Tables.Create(doc.Range.End, 1, 1)
            Dim tcCell As TableCell = Nothing

            'Add first cell which is always present
            tblTable.Rows(0).Cells.Append()

            tblTable = doc.Tables(iPos)

            Call SetColumnWidth(tblTable, 4.0)

            'End
            '***************************************

            sLabel = "Front Darts:"
            ' The front and back dart texts are always the first two rows. The torso rows below
            ' depend on the style.
            sData = udtStyleText.FDarts

            Call AddTableCells(tblTable, intI, "StepLabel", "TableBodyStyle", sLabel, sData)

            Dim trRow As TableRow = tblTable.Rows.InsertAfter(intI)
            intI = intI + 1
            sLabel = "Back Darts:"
            sData = udtStyleText.BDarts

            Call AddTableCells(tblTable, intI, "StepLabel", "TableBodyStyle", sLabel, sData)

            ' Leotard and skirted leotard styles stop after the two dart text rows. All other
            ' styles get a front and a back torso row.
            Select Case udtStyleText.UStyle
                Case "Leotard", "Skirted Leotard"

                Case Else
                    trRow = tblTable.Rows.InsertAfter(intI)
                    intI = intI + 1

                    ' Each pleat flag only changes the label between "Pleats" and "Darts". The
                    ' value shown is the torso dart count either way.
                    If udtStyle.FWaistPleats Then
                        sLabel = "Front Torso Pleats:"
                    Else
                        sLabel = "Front Torso Darts:"
                    End If

                    ' The count is written as text even when it is 0, so a style with no torso
                    ' darts still shows "0".
                    sData = udtStyle.NumFTorsoDarts.ToString

                    Call AddTableCells(tblTable, intI, "StepLabel", "TableBodyStyle", sLabel, sData)

                    trRow = tblTable.Rows.InsertAfter(intI)
                    intI = intI + 1

                    If udtStyle.BWaistPleats Then
                        sLabel = "Back Torso Pleats:"
                    Else
                        sLabel = "Back Torso Darts:"
                    End If

                    sData = udtStyle.NumBTorsoDarts.ToString

                    Call AddTableCells(tblTable, intI, "StepLabel", "TableBodyStyle", sLabel, sData)
            End Select

            '#################################################
            ' Get number of rows and columns to be formatted.
            '#################################################
            tblTable.BeginUpdate()
            intTtlRows = intI

            For intI = 0 To intTtlRows
                For intJ = 0 To intTtlColumns
                    tcCell = tblTable.Rows(intI).Cells(intJ)
                    Call SetTableCells(tcCell, 0.3!, Color.White)
                    Call ChangeCellLineStyle(tcCell, 0)
                Next intJ
            Next intI
            tblTable.EndUpdate()

            '#################################################
            ' End of routine
            '#################################################
50:

        Catch ex As Exception

            Call GeneralError(Reflection.MethodBase.GetCurrentMethod.Name, ex)

        End Try

    End Sub

    Friend Sub DetailsTable()

        Try

            '*************************************************
            '*Introduction of table for detailing info       *
            '*************************************************

            Dim intI As Integer, intTtlRows As Integer
            Dim intJ As Integer, intTtlColumns As Integer = 1

            Dim iPos As Integer = doc.Tables.Count
            Dim tblTable As Table = doc.Tables.Create(doc.Range.End, 1, 1)
            Dim tcCell As TableCell = Nothing

            'Add first cell which is always present
            tblTable.Rows(0).Cells.Append()

            tblTable = doc.Tables(iPos)

            Call SetColumnWidth(tblTable, 4.0)

            'End
            '***************************************

            sLabel = "Hemline Shape:"
            sData = udtStyleText.HemShape

            Call AddTableCells(tblTable, intI, "StepLabel", "TableBodyStyle", sLabel, sData)

            Dim trRow As TableRow
            ' As in the other detail tables, shape codes 3 to 5 and 7 to 9 add a depth row from
            ' the front hem depth setting.
            Select Case udtStyle.HemShape
                Case 3 To 5, 7 To 9
                    trRow = tblTable.Rows.InsertAfter(intI)
                    intI = intI + 1
                    sLabel = "Hemline Shape Depth:"
                    sData = RoundNum(udtSetting.FrontHemDepth * udtGlobal.dUnits).ToString

                    Call AddTableCells(tblTable, intI, "StepLabel", "TableBodyStyle", sLabel, sData)
                Case Else

            End Select

            trRow = tblTable.Rows.InsertAfter(intI)
            intI = intI + 1
            sLabel = "Hemline Treatment:"
            '#############################################################################################
            ' NOTE:  Must check this each time a new hemline treatment type is added. This is used to
            '        set the spacing required for each detail
            '#############################################################################################
            sData = udtStyleText.HemlineTreatment

            Call AddTableCells(tblTable, intI, "StepLabel", "TableBodyStyle", sLabel, sData)

            '   14 Jan 2018
            If udtStyle.HemlineTreatment = 6 Then
                trRow = tblTable.Rows.InsertAfter(intI)
                intI = intI + 1
                sLabel = "Godet Style:"
                sData = udtStyleText.GodetStyle

                Call AddTableCells(tblTable, intI, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            ' This table's treatment list differs from the dress and skirt detail tables. Codes 3,
            ' 9 and 10 match no Case here and add only the treatment text row.
            If udtStyle.HemlineTreatment > 0 Then
                Select Case udtStyle.HemlineTreatment

                    Case 1 'Ruffle
                        trRow = tblTable.Rows.InsertAfter(intI)
                        intI = intI + 1
                        sLabel = "Hemline Width"
                        sData = RoundNum(udtSetting.RuffleWidth * udtGlobal.dUnits).ToString

                        Call AddTableCells(tblTable, intI, "StepLabel", "TableBodyStyle", sLabel, sData)

                        trRow = tblTable.Rows.InsertAfter(intI)
                        intI = intI + 1
                        sLabel = "Hemline Gathers"
                        sData = RoundNum(udtSetting.RuffleGathers * udtGlobal.dUnits).ToString

                        Call AddTableCells(tblTable, intI, "StepLabel", "TableBodyStyle", sLabel, sData)

                    ' Codes 2, 4, 5, 7 and 8 show the ruffle width setting under "Hemline Width".
                    Case 2, 4, 5, 7, 8  'Pleats, Beaded Fringe, Braided Trim, Ruffle Tabs
                        trRow = tblTable.Rows.InsertAfter(intI)
                        intI = intI + 1
                        sLabel = "Hemline Width"
                        sData = RoundNum(udtSetting.RuffleWidth * udtGlobal.dUnits).ToString

                        Call AddTableCells(tblTable, intI, "StepLabel", "TableBodyStyle", sLabel, sData)

                    Case 6 'Godets
                        trRow = tblTable.Rows.InsertAfter(intI)
                        intI = intI + 1
                        sLabel = "Godet Height"
                        sData = RoundNum(udtSetting.GodetHeight * udtGlobal.dUnits).ToString

                        Call AddTableCells(tblTable, intI, "StepLabel", "TableBodyStyle", sLabel, sData)

                        trRow = tblTable.Rows.InsertAfter(intI)
                        intI = intI + 1
                        sLabel = "Godet Width"
                        sData = RoundNum(udtSetting.GodetWidth * udtGlobal.dUnits).ToString

                        Call AddTableCells(tblTable, intI, "StepLabel", "TableBodyStyle", sLabel, sData)
                End Select
            End If

            ' The peplum rows are keyed on the exact style text "Peplum". The belt rows are nested
            ' inside, so belts are reported only for peplum styles.
            If udtStyleText.UStyle = "Peplum" Then
                trRow = tblTable.Rows.InsertAfter(intI)
                intI = intI + 1
                sLabel = "Peplum Style:"
                sData = udtStyleText.PeplumStyle

                Call AddTableCells(tblTable, intI, "StepLabel", "TableBodyStyle", sLabel, sData)

                If udtStyle.BeltedFront Then
                    trRow = tblTable.Rows.InsertAfter(intI)
                    intI = intI + 1
                    sLabel = "Belted Front:"
                    sData = "Yes"

                    Call AddTableCells(tblTable, intI, "StepLabel", "TableBodyStyle", sLabel, sData)
                End If

                If udtStyle.BeltedBack Then
                    trRow = tblTable.Rows.InsertAfter(intI)
                    intI = intI + 1
                    sLabel = "Belted Back:"
                    sData = "Yes"

                    Call AddTableCells(tblTable, intI, "StepLabel", "TableBodyStyle", sLabel, sData)
                End If

                ' If either belt flag is set, one style row and one width row follow. The belt
                ' style shows the text in MidriffStyle, which is shared with the midriff rows in
                ' other tables.
                If udtStyle.BeltedFront Or udtStyle.BeltedBack Then
                    trRow = tblTable.Rows.InsertAfter(intI)
                    intI = intI + 1
                    sLabel = "Belt Style:"
                    sData = udtStyleText.MidriffStyle

                    Call AddTableCells(tblTable, intI, "StepLabel", "TableBodyStyle", sLabel, sData)

                    trRow = tblTable.Rows.InsertAfter(intI)
                    intI = intI + 1
                    sLabel = "Belt Width:"
                    ' The belt width is the belt width setting × dUnits, passed through RoundNum.
                    sData = RoundNum(udtSetting.BeltWidth * udtGlobal.dUnits).ToString

                    Call AddTableCells(tblTable, intI, "StepLabel", "TableBodyStyle", sLabel, sData)
                End If
            End If

            If udtStyle.Casing Then
                trRow = tblTable.Rows.InsertAfter(intI)
                intI = intI + 1
                sLabel = "Casing:"
                sData = "Yes"

                Call AddTableCells(tblTable, intI, "StepLabel", "TableBodyStyle", sLabel, sData)

                trRow = tblTable.Rows.InsertAfter(intI)
                intI = intI + 1
                sLabel = "Casing Width:"
                sData = RoundNum(udtSetting.CasingWidth * udtGlobal.dUnits).ToString

                Call AddTableCells(tblTable, intI, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            If udtStyle.CFBoxPleat Then
                trRow = tblTable.Rows.InsertAfter(intI)
                intI = intI + 1
                sLabel = "Center Front Box Pleat:"
                sData = "Yes"

                Call AddTableCells(tblTable, intI, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            ' A jumpsuit shows the side box pleat as "Side Vent:". Other garment types see "Side
            ' Box Pleat:".
            If udtStyle.SsBoxPleat Then
                trRow = tblTable.Rows.InsertAfter(intI)
                intI = intI + 1
                Select Case giGarmentType
                    Case eGarmentType.Jumpsuit
                        sLabel = "Side Vent:"
                    Case Else
                        sLabel = "Side Box Pleat:"
                End Select
                sData = "Yes"

                Call AddTableCells(tblTable, intI, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            If udtStyle.CbBoxPleat Then
                trRow = tblTable.Rows.InsertAfter(intI)
                intI = intI + 1
                sLabel = "Center Back Box Pleat:"
                sData = "Yes"

                Call AddTableCells(tblTable, intI, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            If udtStyle.CFBoxPleat Or udtStyle.CbBoxPleat Or udtStyle.SsBoxPleat Then
                trRow = tblTable.Rows.InsertAfter(intI)
                intI = intI + 1
                sLabel = "Pleat Width:"
                sData = RoundNum(udtSetting.PleatWidth * udtGlobal.dUnits).ToString

                Call AddTableCells(tblTable, intI, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            If udtStyle.ShoulderPlacket Then
                trRow = tblTable.Rows.InsertAfter(intI)
                intI = intI + 1
                sLabel = "Shoulder Placket:"
                sData = "Yes"

                Call AddTableCells(tblTable, intI, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            If udtStyle.FKickPleat Then
                trRow = tblTable.Rows.InsertAfter(intI)
                intI = intI + 1
                sLabel = "Front Kick Pleat:"
                sData = "Yes"

                Call AddTableCells(tblTable, intI, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            If udtStyle.BKickPleat Then
                trRow = tblTable.Rows.InsertAfter(intI)
                intI = intI + 1
                ' For jumpsuits the back kick pleat is labelled "Back Vent:", while other garments
                ' read "Kick Pleat:".
                Select Case giGarmentType
                    Case eGarmentType.Jumpsuit
                        sLabel = "Back Vent:"
                    Case Else
                        sLabel = "Kick Pleat:"
                End Select
                sData = "Yes"

                Call AddTableCells(tblTable, intI, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            If udtStyle.FKickPleat Or udtStyle.BKickPleat Then
                trRow = tblTable.Rows.InsertAfter(intI)
                intI = intI + 1
                ' The height label follows the same garment-type switch. The value always comes
                ' from the kick pleat height setting, whichever pleat flag triggered the row.
                Select Case giGarmentType
                    Case eGarmentType.Jumpsuit
                        sLabel = "Back Vent Height:"
                    Case Else
                        sLabel = "Kick Pleat Height:"
                End Select
                sData = RoundNum(udtSetting.KickPleatHeight * udtGlobal.dUnits).ToString

                Call AddTableCells(tblTable, intI, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            ' The train block matches the dress and skirt detail tables: an optional divider,
            ' three text rows and a CInt-rounded length.
            If udtStyle.TrainStyle > 0 Then
                If udtGuideText.IncludeImageDividers Then
                    trRow = tblTable.Rows.InsertAfter(intI)
                    intI = intI + 1
                    sLabel = "-----"
                    sData = "------"

                    Call AddTableCells(tblTable, intI, "TableCellDividerStyle", "TableCellDividerStyle", sLabel, sData)
                End If

                trRow = tblTable.Rows.InsertAfter(intI)
                intI = intI + 1
                sLabel = "Train Style:"
                sData = udtStyleText.TrainStyle

                Call AddTableCells(tblTable, intI, "StepLabel", "TableBodyStyle", sLabel, sData)

                trRow = tblTable.Rows.InsertAfter(intI)
                intI = intI + 1
                sLabel = "Train Waist:"
                sData = udtStyleText.TrainWaist

                Call AddTableCells(tblTable, intI, "StepLabel", "TableBodyStyle", sLabel, sData)

                trRow = tblTable.Rows.InsertAfter(intI)
                intI = intI + 1
                sLabel = "Train Hem:"
                sData = udtStyleText.TrainHemline

                Call AddTableCells(tblTable, intI, "StepLabel", "TableBodyStyle", sLabel, sData)

                trRow = tblTable.Rows.InsertAfter(intI)
                intI = intI + 1
                sLabel = "Train Length:"
                sData = CInt(udtSetting.TrainLength * udtGlobal.dUnits).ToString

                Call AddTableCells(tblTable, intI, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            '#################################################
            ' Get number of rows and columns to be formatted.
            '#################################################
            tblTable.BeginUpdate()
            ' This table has the widest spread of optional rows in the module. intTtlRows still
            ' equals intI, so the loop covers every row that was added.
            intTtlRows = intI

            For intI = 0 To intTtlRows
                For intJ = 0 To intTtlColumns
                    tcCell = tblTable.Rows(intI).Cells(intJ)
                    Call SetTableCells(tcCell, 0.3!, Color.White)
                    Call ChangeCellLineStyle(tcCell, 0)
                Next intJ
            Next intI
            tblTable.EndUpdate()

            '#################################################
            ' End of routine
            '#################################################
50:

        Catch ex As Exception

            Call GeneralError(Reflection.MethodBase.GetCurrentMethod.Name, ex)

        End Try

    End Sub

    Friend Sub YokeStylesTable()

        Try

            '*************************************************
            '*Introduction of table for Yoke Style Info      *
            '*************************************************

            Dim intI As Integer, intTtlRows As Integer
            Dim intJ As Integer, intTtlColumns As Integer = 1

            Dim iPos As Integer = doc.Tables.Count
            Dim tblTable As Table = doc.Tables.Create(doc.Range.End, 1, 1)
            Dim tcCell As TableCell = Nothing

            'Add first cell which is always present
            tblTable.Rows(0).Cells.Append()

            tblTable = doc.Tables(iPos)

            Call SetColumnWidth(tblTable, 4.0)

            'End
            '***************************************

            If udtStyle.FYoke Then
                ' When the front yoke flag is set it fills row 0. No InsertAfter is needed because
                ' row 0 already exists.
                sLabel = "Front Yoke:"
                sData = "Yes"

                Call AddTableCells(tblTable, intI, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            ' The back yoke goes into a new row only if the front yoke already took row 0.
            ' Otherwise it writes into row 0 itself.
            If udtStyle.BYoke Then
                ' Without this guard, a back-only yoke would leave row 0 empty and start at row 1.
                If udtStyle.FYoke Then
                    Dim trRow As TableRow = tblTable.Rows.InsertAfter(intI)
                    intI = intI + 1
                End If

                ' Trace: with front only, rows are front 0, seam 1, style 2. With back only, they
                ' are back 0, seam 1, style 2. With both, front 0, back 1, seam 2, style 3.
                sLabel = "Back Yoke:"
                sData = "Yes"

                Call AddTableCells(tblTable, intI, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            ' The seam row is always inserted after the current intI. If neither yoke flag is set,
            ' row 0 gets no AddTableCells call and stays without text, and the seam lands in row
            ' 1.
            Dim trTblRow As TableRow = tblTable.Rows.InsertAfter(intI)
            intI = intI + 1
            sLabel = "Yoke Seam:"
            sData = udtStyleText.YokeSeam

            Call AddTableCells(tblTable, intI, "StepLabel", "TableBodyStyle", sLabel, sData)

            trTblRow = tblTable.Rows.InsertAfter(intI)
            intI = intI + 1
            sLabel = "Yoke Style:"
            sData = udtStyleText.YokeStyle

            Call AddTableCells(tblTable, intI, "StepLabel", "TableBodyStyle", sLabel, sData)

            '#################################################
            ' Get number of rows and columns to be formatted.
            '#################################################
            tblTable.BeginUpdate()
            ' intTtlRows is 2 or 3 depending on whether both yokes were written. The loop also
            ' formats row 0 when it has no text.
            intTtlRows = intI

            For intI = 0 To intTtlRows
                For intJ = 0 To intTtlColumns
                    tcCell = tblTable.Rows(intI).Cells(intJ)
                    Call SetTableCells(tcCell, 0.3!, Color.White)
                    Call ChangeCellLineStyle(tcCell, 0)
                Next intJ
            Next intI
            tblTable.EndUpdate()

            '#################################################
            ' End of routine
            '#################################################
50:

        Catch ex As Exception

            Call GeneralError(Reflection.MethodBase.GetCurrentMethod.Name, ex)

        End Try

    End Sub

    Friend Sub PMCSwimwearStylesTable()

        Try

            '*************************************************
            '* Add the Swimwear Style Table to the Document  *
            '*************************************************

            Dim intI As Integer, intTtlRows As Integer
            Dim intJ As Integer, intTtlColumns As Integer = 1

            Dim iPos As Integer = doc.Tables.Count
            Dim tblTable As Table = doc.Tables.Create(doc.Range.End, 1, 1)
            Dim tcCell As TableCell = Nothing

            'Add first cell which is always present
            tblTable.Rows(0).Cells.Append()

            tblTable = doc.Tables(iPos)

            Call SetColumnWidth(tblTable, 4.0)

            'End
            '***************************************

            sLabel = "Garment Type:"
            ' The garment type is the fixed text "Swimwear".
            sData = "Swimwear"

            Call AddTableCells(tblTable, intI, "StepLabel", "TableBodyStyle", sLabel, sData)

            Dim trRow As TableRow = tblTable.Rows.InsertAfter(intI)
            intI = intI + 1
            sLabel = "Style:"
            sData = udtStyleText.UStyle

            Call AddTableCells(tblTable, intI, "StepLabel", "TableBodyStyle", sLabel, sData)

            trRow = tblTable.Rows.InsertAfter(intI)
            intI = intI + 1
            sLabel = "Bodice Style:"
            sData = udtStyleText.BodiceStyle

            Call AddTableCells(tblTable, intI, "StepLabel", "TableBodyStyle", sLabel, sData)

            trRow = tblTable.Rows.InsertAfter(intI)
            intI = intI + 1
            sLabel = "Leg Style:"
            ' The swimwear leg style reads the same LeotardLegStyle text that the jumpsuit table
            ' shows for leotards.
            sData = udtStyleText.LeotardLegStyle

            Call AddTableCells(tblTable, intI, "StepLabel", "TableBodyStyle", sLabel, sData)

            trRow = tblTable.Rows.InsertAfter(intI)
            intI = intI + 1
            sLabel = "Styleline:"
            sData = udtStyleText.Styleline

            Call AddTableCells(tblTable, intI, "StepLabel", "TableBodyStyle", sLabel, sData)

            ' Only the exact style texts "Bikini" and "Tankini" add a panty row, which shows the
            ' lower style text from LStyle.
            If udtStyleText.UStyle = "Bikini" Or udtStyleText.UStyle = "Tankini" Then
                trRow = tblTable.Rows.InsertAfter(intI)
                intI = intI + 1
                sLabel = "Panty Style:"
                sData = udtStyleText.LStyle

                Call AddTableCells(tblTable, intI, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            '#################################################
            ' Get number of rows and columns to be formatted.
            '#################################################
            tblTable.BeginUpdate()
            ' A swimwear table has five rows, or six with the panty row, so intTtlRows is 4 or 5.
            intTtlRows = intI

            For intI = 0 To intTtlRows
                For intJ = 0 To intTtlColumns
                    tcCell = tblTable.Rows(intI).Cells(intJ)
                    Call SetTableCells(tcCell, 0.3!, Color.White)
                    Call ChangeCellLineStyle(tcCell, 0)
                Next intJ
            Next intI
            tblTable.EndUpdate()

            '#################################################
            ' End of routine
            '#################################################
50:

        Catch ex As Exception

            Call GeneralError(Reflection.MethodBase.GetCurrentMethod.Name, ex)

        End Try

    End Sub

    ' End of Overview Tables ----------------------------------------------------------

End Module
