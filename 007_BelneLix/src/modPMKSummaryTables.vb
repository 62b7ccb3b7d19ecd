' Builds the two-column label and value summary tables for a garment summary document. There is a
' header table, one style table per garment family, and detail tables for hems, pleats, sleeves,
' collars, darts, yokes and accessories. Each routine appends a new table at the end of the shared
' document doc and reads the current selections from shared structures such as udtStyle,
' udtStyleText, udtSetting, udtAccess and udtGlobal. It adds one row for each field that applies,
' growing the table with Rows.InsertAfter while keeping a running row index in step. A final pass
' then styles every cell inside BeginUpdate and EndUpdate, and any exception goes to GeneralError
' with the routine's name.
Imports DevExpress.XtraRichEdit.API.Native

Module modPMKSummaryTables

    ''' <summary>
    ''' Scratch holder for the label of the row about to be written. Every routine sets it right
    ''' before each AddTableCells call, so after a routine returns it holds only the last label
    ''' written.
    ''' </summary>
    Private sLabel As String
    ''' <summary>
    ''' Scratch holder for the value paired with sLabel. Numeric settings are turned into strings
    ''' before they land here, so AddTableCells only ever receives text.
    ''' </summary>
    Private sData As String

    '########################################################################################
    'PMK GARMENT HEADER TABLE
    '########################################################################################
    Friend Sub CreateSummaryHeaderTable()

        ' Writes the header rows for chart, program, save date and units into a new table.
        ' iNumCols is the highest column index, not a count, so the formatting loop visits columns
        ' 0 and 1, matching the two cells each row is given below.
        Const iNumCols As Integer = 1
        Dim iRows As Integer
        Dim iCols As Integer
        ' iRow always holds the index of the last row written. It rises by one right after each
        ' InsertAfter, so the next AddTableCells targets the row just added.
        Dim iRow As Integer = 0

        Try

            ' The count is taken before Create, so it equals the index the new table will have
            ' once it is appended at the document's end. With two tables already present, the new
            ' one is doc.Tables(2).
            Dim iElementCount As Integer = doc.Tables.Count
            'This initiates the table formulation; it must be one row and 2 columns wide.
            Dim oTable As Table = doc.Tables.Create(doc.Range.End, 1, 1)

            Dim oTableCell As TableCell = Nothing

            ' Create makes a 1 x 1 table, and appending a cell to row 0 gives it the second
            ' column. The formatting loop reads Cells(1) on every row, so each inserted row is
            ' expected to carry two cells as well.
            oTable.Rows(0).Cells.Append()

            ' Re-reads the new table from the document's table collection at the index captured
            ' before Create. The rest of the routine then works on the table as the collection
            ' exposes it after the cell was appended.
            oTable = doc.Tables(iElementCount)

            SetColumnWidth(oTable, 4) 'set col width relative to font height
            sLabel = "Chart:"
            sData = udtMeas.ChartName
            ' Row 0 already exists from Create, so the first pair is written without an
            ' InsertAfter.
            AddTableCells(oTable, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

            ' Every later row follows the same pairing: InsertAfter(iRow) adds a row directly
            ' below the current last row, then iRow moves to it. Keeping the two steps together is
            ' what lets the formatting loop use iRow as the last valid row index.
            Dim otempTableRow As TableRow = oTable.Rows.InsertAfter(iRow)
            iRow += 1
            sLabel = "Program:"
            sData = udtGlobal.ProgramShortName
            AddTableCells(oTable, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

            otempTableRow = oTable.Rows.InsertAfter(iRow)
            iRow += 1
            ' When no save date is recorded, today's date in the current culture's short format is
            ' stored back into udtStyle.DateEntered. Any later reader of that field then sees the
            ' same date shown here, not an empty string.
            If udtStyle.DateEntered = String.Empty Then
                udtStyle.DateEntered = Microsoft.VisualBasic.Today.ToShortDateString
            End If
            sLabel = "Date Saved:"
            sData = udtStyle.DateEntered
            AddTableCells(oTable, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

            otempTableRow = oTable.Rows.InsertAfter(iRow)
            iRow += 1
            sLabel = "Last Update:"
            sData = udtGlobal.LastUpdate


            ' A udtGlobal.iUnits value of 1 maps to Centimeters. Any other value, such as 0 or 2,
            ' falls to Case Else and is shown as Inches.
            sLabel = "Units:"
            Select Case udtGlobal.iUnits
                Case Is = 1
                    sData = "Centimeters"
                Case Else
                    sData = "Inches"
            End Select
            ' This write lands on the row inserted just above, which is row 3. The header table
            ' therefore ends with four rows, Chart, Program, Date Saved and Units, and iRow is 3
            ' when formatting starts.
            AddTableCells(oTable, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

            ' Wrapping the formatting in BeginUpdate and EndUpdate applies the per-cell changes as
            ' one batch instead of updating the table after each cell.
            oTable.BeginUpdate()
            'This formats the table element within the document
            For iRows = 0 To iRow
                For iCols = 0 To iNumCols
                    ' Rows 0 through iRow are visited, and that matches the real row count because
                    ' each InsertAfter was paired with exactly one increment. Each cell in both
                    ' columns gets the same SetTableCells and ChangeCellLineStyle call.
                    oTableCell = oTable.Rows(iRows).Cells(iCols)
                    SetTableCells(oTableCell, 0.3F, Color.White)
                    ChangeCellLineStyle(oTableCell, 0)
                Next
            Next
            oTable.EndUpdate()
        Catch ex As Exception

            Const sProcName As String = NameOf(CreateSummaryHeaderTable)
            ' The error is reported under the routine's name and not rethrown, so the caller
            ' carries on. Any rows added before the failure stay in the document.
            GeneralError(sProcName, ex)

        End Try

    End Sub

    ''' <summary>
    ''' Builds the tops and jackets style table: garment type, style, necklines, closures, waist
    ''' fit, hemline sweep, panel style and center back shape. Optional rows cover kimono or dolman
    ''' styles, inset panels and ruching. With no optional rows the table holds 10 rows, so iRow
    ''' ends at 9. A Kimono style with a nonzero panel code whose text is Inset reaches 13 rows.
    ''' </summary>
    Friend Sub BlousesStyleTable()

        Const iNumCols As Integer = 1
        Dim iRows As Integer
        Dim iCols As Integer
        ' Declared without an initializer, iRow still starts at 0 like any Integer local, so row 0
        ' is the first target here just as in the other routines.
        Dim iRow As Integer
        ' Held at True so the ruching Select below can match its True case through a variable.
        Dim blnData As Boolean = True

        Try

            ' Same two-cell setup as the header table: the count before Create becomes the new
            ' table's index.
            Dim iElementCount As Integer = doc.Tables.Count
            'This initiates the table formulation; it must be one row and 2 columns wide.
            Dim oTable As Table = doc.Tables.Create(doc.Range.End, 1, 1)

            Dim oTableCell As TableCell = Nothing

            oTable.Rows(0).Cells.Append()

            oTable = doc.Tables(iElementCount)

            SetColumnWidth(oTable, 4) 'set col width relative to font height
            sLabel = "Garment Type:"
            sData = "Tops/Jackets"
            AddTableCells(oTable, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

            Dim otempTableRow As TableRow = oTable.Rows.InsertAfter(iRow)
            iRow += 1
            sLabel = "Style:"
            sData = udtStyleText.UStyle
            AddTableCells(oTable, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

            otempTableRow = oTable.Rows.InsertAfter(iRow)
            iRow += 1
            sLabel = "Front Neckline:"
            sData = udtStyleText.FNeckline
            AddTableCells(oTable, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

            otempTableRow = oTable.Rows.InsertAfter(iRow)
            iRow += 1
            sLabel = "Back Neckline:"
            sData = udtStyleText.BNeckline
            AddTableCells(oTable, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

            otempTableRow = oTable.Rows.InsertAfter(iRow)
            iRow += 1
            sLabel = "Front Closure:"
            sData = udtStyleText.UClosure
            AddTableCells(oTable, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

            otempTableRow = oTable.Rows.InsertAfter(iRow)
            iRow += 1
            sLabel = "Back Closure:"
            sData = udtStyleText.BClosure
            AddTableCells(oTable, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)


            otempTableRow = oTable.Rows.InsertAfter(iRow)
            iRow += 1
            sLabel = "Waist Fit:"
            sData = udtStyleText.WaistFit
            AddTableCells(oTable, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

            ' The Kimono/Dolman detail row is added only when the style text equals one of these
            ' two names. For any other style the next row goes straight to Hemline Sweep, so the
            ' later rows shift up by one.
            If udtStyleText.UStyle = "Kimono" Or udtStyleText.UStyle = "Dolman" Then

                otempTableRow = oTable.Rows.InsertAfter(iRow)
                iRow += 1
                sLabel = "Kimono/Dolman Style:"
                sData = udtStyleText.KimonoStyle
                AddTableCells(oTable, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

            End If

            otempTableRow = oTable.Rows.InsertAfter(iRow)
            iRow += 1
            sLabel = "Hemline Sweep:"
            sData = udtStyleText.HemlineSweep
            AddTableCells(oTable, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

            otempTableRow = oTable.Rows.InsertAfter(iRow)
            iRow += 1
            sLabel = "Panel Style:"
            sData = udtStyleText.PanelStyle
            AddTableCells(oTable, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

            ' The inset panel branch tests the numeric code udtStyle.PanelStyle, while the nested
            ' ruching test reads the display text udtStyleText.PanelStyle. A ruching row therefore
            ' needs both a code above 0 and the text Inset.
            If udtStyle.PanelStyle > 0 Then

                otempTableRow = oTable.Rows.InsertAfter(iRow)
                iRow += 1
                sLabel = "Inset Panel:"
                sData = udtStyleText.InsetPanel
                AddTableCells(oTable, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

                If udtStyleText.PanelStyle = "Inset" Then

                    otempTableRow = oTable.Rows.InsertAfter(iRow)
                    iRow += 1
                    sLabel = "Ruching:"
                    ' False shows No, and True matches blnData and shows Yes, so the ruching row
                    ' gets one of the two strings whenever it is written.
                    Select Case udtStyle.Ruching
                        Case False
                            sData = "No"
                        Case = blnData
                            sData = "Yes"
                    End Select
                    AddTableCells(oTable, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)
                End If
            End If

            otempTableRow = oTable.Rows.InsertAfter(iRow)
            iRow += 1
            sLabel = "Center Back Shape:"
            ' Center Back Shape is written last in every branch, so it is the row at index iRow
            ' when the formatting loop starts.
            sData = udtStyleText.CbBackStyle
            AddTableCells(oTable, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

            ' The formatting loop runs over however many rows the optional branches produced, 10
            ' to 13 here.
            oTable.BeginUpdate()
            'This formats the table element within the document
            For iRows = 0 To iRow
                For iCols = 0 To iNumCols
                    oTableCell = oTable.Rows(iRows).Cells(iCols)
                    SetTableCells(oTableCell, 0.3F, Color.White)
                    ChangeCellLineStyle(oTableCell, 0)
                Next
            Next
            oTable.EndUpdate()
        Catch ex As Exception

            Const sProcName As String = NameOf(BlousesStyleTable)
            ' As in every routine here, a failure partway leaves the rows added so far in the
            ' document and is handed to GeneralError.
            GeneralError(sProcName, ex)

        End Try

    End Sub

    ''' <summary>
    ''' Builds the dress bodice table: garment type, style, bodice length, waist fit, necklines,
    ''' closures, front and back waist styles. There are optional midriff and kimono or dolman rows.
    ''' The base count is 10 rows; a bodice length code of 2 and a Kimono or Dolman style each add
    ''' one, for at most 12.
    ''' </summary>
    Friend Sub DressesStyleTable()

        Const iNumCols As Integer = 1
        Dim iRows As Integer
        Dim iCols As Integer
        Dim iRow As Integer = 0

        Try

            ' Index the new table will take once it is appended after the existing tables.
            Dim iElementCount As Integer = doc.Tables.Count
            'This initiates the table formulation; it must be one row and 2 columns wide.
            Dim oTable As Table = doc.Tables.Create(doc.Range.End, 1, 1)

            Dim oTableCell As TableCell = Nothing

            ' Gives row 0 its second cell, so the label and value pair has two cells to fill.
            oTable.Rows(0).Cells.Append()

            oTable = doc.Tables(iElementCount)

            SetColumnWidth(oTable, 4) 'set col width relative to font height

            sLabel = "Garment Type:"
            sData = "Dress"
            ' The garment type is a fixed literal here; the remaining rows read the current
            ' selections from udtStyleText.
            AddTableCells(oTable, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

            Dim otempTableRow As TableRow = oTable.Rows.InsertAfter(iRow)
            iRow += 1
            sLabel = "Style:"
            sData = udtStyleText.UStyle
            AddTableCells(oTable, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

            otempTableRow = oTable.Rows.InsertAfter(iRow)
            iRow += 1
            sLabel = "Bodice Length:"
            sData = udtStyleText.ULength
            AddTableCells(oTable, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

            otempTableRow = oTable.Rows.InsertAfter(iRow)
            iRow += 1
            sLabel = "Waist Fit:"
            sData = udtStyleText.WaistFit
            AddTableCells(oTable, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

            otempTableRow = oTable.Rows.InsertAfter(iRow)
            iRow += 1
            sLabel = "Front Neckline:"
            sData = udtStyleText.FNeckline
            AddTableCells(oTable, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

            otempTableRow = oTable.Rows.InsertAfter(iRow)
            iRow += 1
            sLabel = "Back Neckline:"
            sData = udtStyleText.BNeckline
            AddTableCells(oTable, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

            otempTableRow = oTable.Rows.InsertAfter(iRow)
            iRow += 1
            sLabel = "Front Closure:"
            sData = udtStyleText.UClosure
            AddTableCells(oTable, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

            otempTableRow = oTable.Rows.InsertAfter(iRow)
            iRow += 1
            sLabel = "Back Closure:"
            sData = udtStyleText.BClosure
            AddTableCells(oTable, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

            ' The Midriff Style row is added only when the numeric bodice length udtStyle.ULength
            ' equals 2. The Bodice Length row above shows the matching display text from
            ' udtStyleText.ULength.
            If udtStyle.ULength = 2 Then
                otempTableRow = oTable.Rows.InsertAfter(iRow)
                iRow += 1
                sLabel = "Midriff Style:"
                sData = udtStyleText.MidriffStyle
                AddTableCells(oTable, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            ' The waist style rows come after the optional midriff row, so with ULength 2 Front
            ' Waist Style sits at row 9 instead of row 8.
            otempTableRow = oTable.Rows.InsertAfter(iRow)
            iRow += 1
            sLabel = "Front Waist Style:"
            sData = udtStyleText.FWaistStyle
            AddTableCells(oTable, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

            otempTableRow = oTable.Rows.InsertAfter(iRow)
            iRow += 1
            sLabel = "Back Waist Style:"
            sData = udtStyleText.BWaistStyle
            AddTableCells(oTable, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

            ' Kimono or Dolman style text adds one last row, which raises iRow by one before
            ' formatting.
            If udtStyleText.UStyle = "Kimono" Or udtStyleText.UStyle = "Dolman" Then

                otempTableRow = oTable.Rows.InsertAfter(iRow)
                iRow += 1
                sLabel = "Kimono/Dolman Style:"
                sData = udtStyleText.KimonoStyle
                AddTableCells(oTable, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            ' The formatting pass covers every row produced above, from 10 to 12 depending on the
            ' two optional rows.
            oTable.BeginUpdate()
            'This formats the table element within the document
            For iRows = 0 To iRow
                For iCols = 0 To iNumCols
                    oTableCell = oTable.Rows(iRows).Cells(iCols)
                    SetTableCells(oTableCell, 0.3F, Color.White)
                    ChangeCellLineStyle(oTableCell, 0)
                Next
            Next
            oTable.EndUpdate()
        Catch ex As Exception

            Const sProcName As String = NameOf(DressesStyleTable)
            GeneralError(sProcName, ex)

        End Try

    End Sub

    ''' <summary>
    ''' Builds the skirt table used with dresses. It writes skirt style, length and hemline sweep,
    ''' then adds rows chosen by the skirt style name and the lower closure code. Style names are
    ''' compared as whole strings, so each test matches only one exact name.
    ''' </summary>
    Friend Sub DressSkirtsStyleTable()

        Const iNumCols As Integer = 1
        Dim iRows As Integer
        Dim iCols As Integer
        Dim iRow As Integer = 0

        GetSkirtLengthOptionText()

        Try

            ' Index the new table will take once it is appended.
            Dim iElementCount As Integer = doc.Tables.Count
            'This initiates the table formulation; it must be one row and 2 columns wide.
            Dim oTable As Table = doc.Tables.Create(doc.Range.End, 1, 1)

            Dim oTableCell As TableCell = Nothing

            oTable.Rows(0).Cells.Append()

            oTable = doc.Tables(iElementCount)

            SetColumnWidth(oTable, 4) 'set col width relative to font height
            sLabel = "Skirt Style:"
            sData = udtStyleText.LStyle
            AddTableCells(oTable, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

            Dim otempTableRow As TableRow = oTable.Rows.InsertAfter(iRow)
            iRow += 1
            sLabel = "Skirt Length:"
            ' The length text comes from GetSkirtLengthOptionText, not from a udtStyleText field
            ' like the other rows.
            sData = GetSkirtLengthOptionText()
            AddTableCells(oTable, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

            otempTableRow = oTable.Rows.InsertAfter(iRow)
            iRow += 1
            sLabel = "Hemline Sweep:"
            sData = udtStyleText.HemlineSweep
            AddTableCells(oTable, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

            ' The style text Inset Hem shows udtStyleText.InsetPleats under the label Inset Panel
            ' Style.
            If udtStyleText.LStyle = "Inset Hem" Then
                otempTableRow = oTable.Rows.InsertAfter(iRow)
                iRow += 1
                sLabel = "Inset Panel Style:"
                sData = udtStyleText.InsetPleats
                AddTableCells(oTable, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If
            ' Any of the three gored style names lists a gore count. A Yoked skirt whose yoke text
            ' is Gored gets the same row through the next test. Because LStyle can equal only one
            ' name, at most one Number of Gores row is written.
            If udtStyleText.LStyle = "Gored" Or udtStyleText.LStyle = "Straight Gored" Or udtStyleText.LStyle = "Flared Gored" Then
                otempTableRow = oTable.Rows.InsertAfter(iRow)
                iRow += 1
                sLabel = "Number of Gores:"
                sData = udtStyleText.NumGores
                AddTableCells(oTable, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If
            If udtStyleText.LStyle = "Yoked" Then
                If udtStyleText.LYoke = "Gored" Then
                    otempTableRow = oTable.Rows.InsertAfter(iRow)
                    iRow += 1
                    sLabel = "Number of Gores:"
                    sData = udtStyleText.NumGores
                    AddTableCells(oTable, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)
                End If
            End If
            ' Tiered, Flounced and Chevron list a tier count. Trace for Flounced: Skirt Style 0,
            ' Skirt Length 1, Hemline Sweep 2, Number of Tiers 3, Flounce Style 4, plus Skirt Wrap
            ' Shape 5 when LClosure is 4.
            If udtStyleText.LStyle = "Tiered" Or udtStyleText.LStyle = "Flounced" Or udtStyleText.LStyle = "Chevron" Then
                otempTableRow = oTable.Rows.InsertAfter(iRow)
                iRow += 1
                sLabel = "Number of Tiers:"
                sData = udtStyleText.NumTiers
                AddTableCells(oTable, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            ' For Yoked, the yoke style row comes after any Number of Gores row written above. A
            ' gored yoke therefore reads gores first, then yoke style.
            If udtStyleText.LStyle = "Yoked" Then
                otempTableRow = oTable.Rows.InsertAfter(iRow)
                iRow += 1
                sLabel = "Yoked Skirt Style:"
                sData = udtStyleText.LYoke
                AddTableCells(oTable, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            If udtStyleText.LStyle = "Flounced" Then
                otempTableRow = oTable.Rows.InsertAfter(iRow)
                iRow += 1
                sLabel = "Flounce Style:"
                sData = udtStyleText.SkirtFlounce
                AddTableCells(oTable, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            ' Closure code 4 is the only value that adds the wrap shape row, and it is checked for
            ' every skirt style.
            If udtStyle.LClosure = 4 Then
                otempTableRow = oTable.Rows.InsertAfter(iRow)
                iRow += 1
                sLabel = "Skirt Wrap Shape:"
                sData = udtStyleText.SkirtWrapShape
                AddTableCells(oTable, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            ' Formatting covers from 3 rows, for a style with no extras, up to the last
            ' conditional row written.
            oTable.BeginUpdate()
            'This formats the table element within the document
            For iRows = 0 To iRow
                For iCols = 0 To iNumCols
                    oTableCell = oTable.Rows(iRows).Cells(iCols)
                    SetTableCells(oTableCell, 0.3F, Color.White)
                    ChangeCellLineStyle(oTableCell, 0)
                Next
            Next
            oTable.EndUpdate()
        Catch ex As Exception

            Const sProcName As String = NameOf(DressSkirtsStyleTable)
            GeneralError(sProcName, ex)

        End Try

    End Sub

    ''' <summary>
    ''' Builds the dress details table. It lists hemline shape and treatment with their
    ''' measurements, box pleat flags with one shared pleat width, and a shoulder placket flag. When
    ''' a train is chosen it adds an optional divider followed by four train rows. Every measured
    ''' value is multiplied by udtGlobal.dUnits before it is shown.
    ''' </summary>
    Friend Sub DetailsDressesTable()

        Const iNumCols As Integer = 1
        Dim iRows As Integer
        Dim iCols As Integer
        Dim iRow As Integer = 0

        Try

            ' Index the new table will take once it is appended.
            Dim iElementCount As Integer = doc.Tables.Count
            'This initiates the table formulation; it must be one row and 2 columns wide.
            Dim oTable As Table = doc.Tables.Create(doc.Range.End, 1, 1)

            Dim oTableCell As TableCell = Nothing

            ' Row 0 gets its second cell here, before any rows are inserted.
            oTable.Rows(0).Cells.Append()

            oTable = doc.Tables(iElementCount)

            SetColumnWidth(oTable, 4) 'set col width relative to font height
            sLabel = "Hemline Shape:"
            sData = udtStyleText.HemShape
            AddTableCells(oTable, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

            ' Hem shape codes 3, 4, 5, 6, 7 and 9 carry a depth row. Codes 0, 1, 2, 8 and anything
            ' above 9 show only the shape name. The depth is udtSetting.FrontHemDepth scaled by
            ' udtGlobal.dUnits, passed through RoundNum and then turned into text.
            Select Case udtStyle.HemShape
                Case 3, 4, 5, 6, 7, 9
                    Dim otempTableRow As TableRow = oTable.Rows.InsertAfter(iRow)
                    iRow += 1
                    sLabel = "Hemline Shape Depth:"
                    sData = RoundNum(udtSetting.FrontHemDepth * udtGlobal.dUnits).ToString
                    AddTableCells(oTable, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

            End Select

            ' The treatment row follows the optional depth row, so it lands on row 1 or row 2.
            Dim otempTableRowA As TableRow = oTable.Rows.InsertAfter(iRow)
            iRow += 1
            sLabel = "Hemline Treatment:"
            sData = udtStyleText.HemlineTreatment
            AddTableCells(oTable, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

            ' Treatment 6 puts Godet Style directly after the treatment name, and the Select below
            ' then adds godet height and width. Treatment 6 therefore yields three extra rows in
            ' all.
            If udtStyle.HemlineTreatment = 6 Then
                otempTableRowA = oTable.Rows.InsertAfter(iRow)
                iRow += 1
                sLabel = "Godet Style:"
                sData = udtStyleText.GodetStyle
                AddTableCells(oTable, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            ' Treatment 0 adds nothing here. Code 1 adds width and gathers; 2, 4, 5, 7, 8 and 10
            ' add width only; 6 adds godet height and width. Codes 3, 9 and values above 10 match
            ' no Case and add no measured row.
            If udtStyle.HemlineTreatment > 0 Then
                Select Case udtStyle.HemlineTreatment
                    Case 1

                        otempTableRowA = oTable.Rows.InsertAfter(iRow)
                        iRow += 1
                        sLabel = "Hemline Width"
                        ' Ruffle width and gathers are scaled by udtGlobal.dUnits and rounded with
                        ' RoundNum, the same conversion used by every RoundNum row in this module.
                        sData = RoundNum(udtSetting.RuffleWidth * udtGlobal.dUnits).ToString
                        AddTableCells(oTable, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

                        otempTableRowA = oTable.Rows.InsertAfter(iRow)
                        iRow += 1
                        sLabel = "Hemline Gathers"
                        sData = RoundNum(udtSetting.RuffleGathers * udtGlobal.dUnits).ToString
                        AddTableCells(oTable, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

                    Case 2, 4, 5, 7, 8, 10

                        otempTableRowA = oTable.Rows.InsertAfter(iRow)
                        iRow += 1
                        sLabel = "Hemline Width"
                        sData = RoundNum(udtSetting.RuffleWidth * udtGlobal.dUnits).ToString
                        AddTableCells(oTable, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

                    Case 6

                        otempTableRowA = oTable.Rows.InsertAfter(iRow)
                        iRow += 1
                        sLabel = "Godet Height"
                        ' Godet height and width are scaled and rounded the same way, each on its
                        ' own row.
                        sData = RoundNum(udtSetting.GodetHeight * udtGlobal.dUnits).ToString
                        AddTableCells(oTable, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

                        otempTableRowA = oTable.Rows.InsertAfter(iRow)
                        iRow += 1
                        sLabel = "Godet Width"
                        sData = RoundNum(udtSetting.GodetWidth * udtGlobal.dUnits).ToString
                        AddTableCells(oTable, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

                End Select

            End If

            ' Each box pleat flag adds its own Yes row, in the order center front, sideseam,
            ' center back.
            If udtStyle.CFBoxPleat Then
                otempTableRowA = oTable.Rows.InsertAfter(iRow)
                iRow += 1
                sLabel = "Center Front Box Pleat:"
                sData = "Yes"
                AddTableCells(oTable, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If
            If udtStyle.SsBoxPleat Then
                otempTableRowA = oTable.Rows.InsertAfter(iRow)
                iRow += 1
                sLabel = "Sideseam Box Pleat:"
                sData = "Yes"
                AddTableCells(oTable, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If
            If udtStyle.CbBoxPleat Then
                otempTableRowA = oTable.Rows.InsertAfter(iRow)
                iRow += 1
                sLabel = "Center Back Box Pleat:"
                sData = "Yes"
                AddTableCells(oTable, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If
            ' One Pleat Width row serves all three pleat flags and is written once, after the
            ' flags, however many are set. With center front and center back set, the rows run CF
            ' pleat, CB pleat, Pleat Width.
            If udtStyle.CFBoxPleat Or udtStyle.CbBoxPleat Or udtStyle.SsBoxPleat Then
                otempTableRowA = oTable.Rows.InsertAfter(iRow)
                iRow += 1
                sLabel = "Pleat Width:"
                sData = RoundNum(udtSetting.PleatWidth * udtGlobal.dUnits).ToString
                AddTableCells(oTable, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            ' The shoulder placket appears only as a Yes row; there is no No row when the flag is
            ' False.
            If udtStyle.ShoulderPlacket Then
                otempTableRowA = oTable.Rows.InsertAfter(iRow)
                iRow += 1
                sLabel = "Shoulder Placket:"
                sData = "Yes"
                AddTableCells(oTable, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            ' Any TrainStyle above 0 adds the train block. A value of 0 or below skips it
            ' entirely, including the divider.
            If udtStyle.TrainStyle > 0 Then

                ' The divider row uses TableCellDividerStyle for both cells in place of the usual
                ' label and body styles. It appears only when the guide text settings ask for
                ' image dividers.
                If udtGuideText.IncludeImageDividers = True Then
                    otempTableRowA = oTable.Rows.InsertAfter(iRow)
                    iRow += 1
                    sLabel = "-----"
                    sData = "------"
                    AddTableCells(oTable, iRow, "TableCellDividerStyle", "TableCellDividerStyle", sLabel, sData)
                End If

                otempTableRowA = oTable.Rows.InsertAfter(iRow)
                iRow += 1
                sLabel = "Train Style:"
                sData = udtStyleText.TrainStyle
                AddTableCells(oTable, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

                otempTableRowA = oTable.Rows.InsertAfter(iRow)
                iRow += 1
                sLabel = "Train Waist:"
                sData = udtStyleText.TrainWaist
                AddTableCells(oTable, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

                otempTableRowA = oTable.Rows.InsertAfter(iRow)
                iRow += 1
                sLabel = "Train Hem:"
                sData = udtStyleText.TrainHemline
                AddTableCells(oTable, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

                otempTableRowA = oTable.Rows.InsertAfter(iRow)
                iRow += 1
                sLabel = "Train Length:"
                ' CInt rounds half to even, so a scaled train length of 12.5 shows 12 and 13.5
                ' shows 14, while the other measured rows go through RoundNum. A scaled value
                ' outside the Integer range raises OverflowException, which the Catch reports.
                sData = CInt(udtSetting.TrainLength * udtGlobal.dUnits).ToString

                AddTableCells(oTable, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            ' Formatting spans every row the hem, pleat and train branches produced.
            oTable.BeginUpdate()
            'This formats the table element within the document
            For iRows = 0 To iRow
                For iCols = 0 To iNumCols
                    oTableCell = oTable.Rows(iRows).Cells(iCols)
                    SetTableCells(oTableCell, 0.3F, Color.White)
                    ChangeCellLineStyle(oTableCell, 0)
                Next
            Next
            oTable.EndUpdate()

        Catch ex As Exception

            Const sProcName As String = NameOf(DetailsDressesTable)
            GeneralError(sProcName, ex)

        End Try

    End Sub

    ''' <summary>
    ''' Builds the jacket style table: garment type, style, center back shape, necklines, closures,
    ''' jacket length, waist fit and hemline sweep. An optional kimono or dolman row goes just
    ''' before the sweep. That gives 10 rows, so iRow ends at 9, or 11 rows with the kimono row.
    ''' </summary>
    Friend Sub JacketsStyleTable()

        Const iNumCols As Integer = 1
        Dim iRows As Integer
        Dim iCols As Integer
        Dim iRow As Integer = 0

        Try

            ' Index the new table will take once it is appended.
            Dim iElementCount As Integer = doc.Tables.Count
            'This initiates the table formulation; it must be one row and 2 columns wide.
            Dim oTable As Table = doc.Tables.Create(doc.Range.End, 1, 1)

            Dim oTableCell As TableCell = Nothing

            oTable.Rows(0).Cells.Append()

            oTable = doc.Tables(iElementCount)

            SetColumnWidth(oTable, 4) 'set col width relative to font height
            sLabel = "Garment Type:"
            sData = "Jacket"
            AddTableCells(oTable, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

            Dim otempTableRow As TableRow = oTable.Rows.InsertAfter(iRow)
            iRow += 1
            sLabel = "Style:"
            sData = udtStyleText.UStyle
            AddTableCells(oTable, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

            otempTableRow = oTable.Rows.InsertAfter(iRow)
            iRow += 1
            ' Unlike the tops table, center back shape comes third here, right after style.
            sLabel = "Center Back Shape:"
            sData = udtStyleText.CbBackStyle
            AddTableCells(oTable, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

            otempTableRow = oTable.Rows.InsertAfter(iRow)
            iRow += 1
            sLabel = "Front Neckline:"
            sData = udtStyleText.FNeckline
            AddTableCells(oTable, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

            otempTableRow = oTable.Rows.InsertAfter(iRow)
            iRow += 1
            sLabel = "Back Neckline:"
            sData = udtStyleText.BNeckline
            AddTableCells(oTable, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

            otempTableRow = oTable.Rows.InsertAfter(iRow)
            iRow += 1
            sLabel = "Front Closure:"
            sData = udtStyleText.UClosure
            AddTableCells(oTable, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

            otempTableRow = oTable.Rows.InsertAfter(iRow)
            iRow += 1
            sLabel = "Back Closure:"
            sData = udtStyleText.BClosure
            AddTableCells(oTable, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

            otempTableRow = oTable.Rows.InsertAfter(iRow)
            iRow += 1
            sLabel = "Jacket Length:"
            ' Jacket length reuses GetSheathLengthOptionText, the same text source as the sheath
            ' table's length row.
            sData = GetSheathLengthOptionText()
            AddTableCells(oTable, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

            otempTableRow = oTable.Rows.InsertAfter(iRow)
            iRow += 1
            sLabel = "Waist Fit:"
            sData = udtStyleText.WaistFit
            AddTableCells(oTable, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

            ' A Kimono or Dolman style puts its row between Waist Fit and Hemline Sweep, so the
            ' sweep moves from row 9 to row 10.
            If udtStyleText.UStyle = "Kimono" Or udtStyleText.UStyle = "Dolman" Then

                otempTableRow = oTable.Rows.InsertAfter(iRow)
                iRow += 1
                sLabel = "Kimono/Dolman Style:"
                sData = udtStyleText.KimonoStyle
                AddTableCells(oTable, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            otempTableRow = oTable.Rows.InsertAfter(iRow)
            iRow += 1
            sLabel = "Hemline Sweep:"
            sData = udtStyleText.HemlineSweep
            AddTableCells(oTable, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

            ' The formatting pass covers 10 or 11 rows.
            oTable.BeginUpdate()
            'This formats the table element within the document
            For iRows = 0 To iRow
                For iCols = 0 To iNumCols
                    oTableCell = oTable.Rows(iRows).Cells(iCols)
                    SetTableCells(oTableCell, 0.3F, Color.White)
                    ChangeCellLineStyle(oTableCell, 0)
                Next
            Next
            oTable.EndUpdate()
        Catch ex As Exception

            Const sProcName As String = NameOf(JacketsStyleTable)
            GeneralError(sProcName, ex)

        End Try

    End Sub

    ''' <summary>
    ''' Builds the jumpsuit bodice table. It follows the dress bodice table but has no waist fit or
    ''' waist style rows. The base is 7 rows, so iRow ends at 6; the midriff and kimono rows can
    ''' raise this to 9.
    ''' </summary>
    Friend Sub JumpsuitsStyleTable()

        Const iNumCols As Integer = 1
        Dim iRows As Integer
        Dim iCols As Integer
        Dim iRow As Integer = 0

        Try

            ' Index the new table will take once it is appended.
            Dim iElementCount As Integer = doc.Tables.Count
            'This initiates the table formulation; it must be one row and 2 columns wide.
            Dim oTable As Table = doc.Tables.Create(doc.Range.End, 1, 1)

            Dim oTableCell As TableCell = Nothing

            oTable.Rows(0).Cells.Append()

            oTable = doc.Tables(iElementCount)

            SetColumnWidth(oTable, 4) 'set col width relative to font height
            sLabel = "Garment Type:"
            sData = "Jumpsuit"
            AddTableCells(oTable, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

            Dim otempTableRow As TableRow = oTable.Rows.InsertAfter(iRow)
            iRow += 1
            sLabel = "Style:"
            sData = udtStyleText.UStyle
            AddTableCells(oTable, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

            otempTableRow = oTable.Rows.InsertAfter(iRow)
            iRow += 1
            sLabel = "Bodice Length:"
            ' The bodice length text shown here pairs with the numeric ULength code tested below.
            sData = udtStyleText.ULength
            AddTableCells(oTable, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

            otempTableRow = oTable.Rows.InsertAfter(iRow)
            iRow += 1
            sLabel = "Front Neckline:"
            sData = udtStyleText.FNeckline
            AddTableCells(oTable, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

            otempTableRow = oTable.Rows.InsertAfter(iRow)
            iRow += 1
            sLabel = "Back Neckline:"
            sData = udtStyleText.BNeckline
            AddTableCells(oTable, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

            otempTableRow = oTable.Rows.InsertAfter(iRow)
            iRow += 1
            sLabel = "Front Closure:"
            sData = udtStyleText.UClosure
            AddTableCells(oTable, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

            otempTableRow = oTable.Rows.InsertAfter(iRow)
            iRow += 1
            sLabel = "Back Closure:"
            sData = udtStyleText.BClosure
            AddTableCells(oTable, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

            ' As in the dress table, only a ULength code of 2 triggers the Midriff Style row.
            If udtStyle.ULength = 2 Then
                otempTableRow = oTable.Rows.InsertAfter(iRow)
                iRow += 1
                sLabel = "Midriff Style:"
                sData = udtStyleText.MidriffStyle
                AddTableCells(oTable, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            ' The kimono or dolman row is the last possible row, so it sets the final iRow
            ' whenever it is present.
            If udtStyleText.UStyle = "Kimono" Or udtStyleText.UStyle = "Dolman" Then

                otempTableRow = oTable.Rows.InsertAfter(iRow)
                iRow += 1
                sLabel = "Kimono/Dolman Style:"
                sData = udtStyleText.KimonoStyle
                AddTableCells(oTable, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            ' Formatting covers the 7 to 9 rows built above.
            oTable.BeginUpdate()
            'This formats the table element within the document
            For iRows = 0 To iRow
                For iCols = 0 To iNumCols
                    oTableCell = oTable.Rows(iRows).Cells(iCols)
                    SetTableCells(oTableCell, 0.3F, Color.White)
                    ChangeCellLineStyle(oTableCell, 0)
                Next
            Next
            oTable.EndUpdate()
        Catch ex As Exception

            Const sProcName As String = NameOf(JumpsuitsStyleTable)
            GeneralError(sProcName, ex)

        End Try

    End Sub

    ''' <summary>
    ''' Builds the lower-half table for a jumpsuit: pant style, crotch cut, leg style, pant length
    ''' and hemline. An optional gusset row goes after the crotch cut and an optional godet style
    ''' row goes last. That makes 5 to 7 rows.
    ''' </summary>
    Friend Sub JumpsuitPantsStyleTable()

        Const iNumCols As Integer = 1
        Dim iRows As Integer
        Dim iCols As Integer
        Dim iRow As Integer = 0

        Try

            ' Index the new table will take once it is appended.
            Dim iElementCount As Integer = doc.Tables.Count
            'This initiates the table formulation; it must be one row and 2 columns wide.
            Dim oTable As Table = doc.Tables.Create(doc.Range.End, 1, 1)

            Dim oTableCell As TableCell = Nothing

            oTable.Rows(0).Cells.Append()

            oTable = doc.Tables(iElementCount)

            SetColumnWidth(oTable, 4) 'set col width relative to font height
            sLabel = "Pant Style:"
            sData = udtStyleText.LStyle
            AddTableCells(oTable, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

            Dim otempTableRow As TableRow = oTable.Rows.InsertAfter(iRow)
            iRow += 1
            sLabel = "Crotch Cut:"
            sData = udtStyleText.CrotchCut
            AddTableCells(oTable, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

            ' Only True adds the gusset row; when it is False no row is written at all.
            If udtStyle.PantGusset = True Then

                otempTableRow = oTable.Rows.InsertAfter(iRow)
                iRow += 1
                sLabel = "Crotch Gusset:"
                sData = "Yes"
                AddTableCells(oTable, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            otempTableRow = oTable.Rows.InsertAfter(iRow)
            iRow += 1
            sLabel = "Leg Style:"
            sData = udtStyleText.PantLegStyle
            AddTableCells(oTable, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

            otempTableRow = oTable.Rows.InsertAfter(iRow)
            iRow += 1
            sLabel = "Pant Length:"
            ' Length text comes from GetPantLengthOptionText, shared with the pants table.
            sData = GetPantLengthOptionText()
            AddTableCells(oTable, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)


            otempTableRow = oTable.Rows.InsertAfter(iRow)
            iRow += 1
            sLabel = "Hemline:"
            sData = udtStyleText.PantsHemline
            AddTableCells(oTable, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

            ' Godet style depends on the hemline display text equalling Godets. The details tables
            ' instead test a numeric treatment code of 6.
            If udtStyleText.PantsHemline = "Godets" Then

                otempTableRow = oTable.Rows.InsertAfter(iRow)
                iRow += 1
                sLabel = "Godet Style:"
                sData = udtStyleText.GodetStyle
                AddTableCells(oTable, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            ' Formatting covers 5 to 7 rows depending on the gusset and godet branches.
            oTable.BeginUpdate()
            'This formats the table element within the document
            For iRows = 0 To iRow
                For iCols = 0 To iNumCols
                    oTableCell = oTable.Rows(iRows).Cells(iCols)
                    SetTableCells(oTableCell, 0.3F, Color.White)
                    ChangeCellLineStyle(oTableCell, 0)
                Next
            Next
            oTable.EndUpdate()
        Catch ex As Exception

            Const sProcName As String = NameOf(JumpsuitPantsStyleTable)
            GeneralError(sProcName, ex)

        End Try

    End Sub

    ''' <summary>
    ''' Builds the pants style table. The fixed rows are garment type, style, closure, crotch cut,
    ''' leg style, waistline, pant length and hemline, which makes 8 rows. Belt loops, wild cut,
    ''' gusset, a two-row skort panel and a Godets hemline can add up to 6 more, so the table spans
    ''' 8 to 14 rows.
    ''' </summary>
    Friend Sub PantsStyleTable()

        Const iNumCols As Integer = 1
        Dim iRows As Integer
        Dim iCols As Integer
        Dim iRow As Integer = 0

        Try

            ' Index the new table will take once it is appended.
            Dim iElementCount As Integer = doc.Tables.Count
            'This initiates the table formulation; it must be one row and 2 columns wide.
            Dim oTable As Table = doc.Tables.Create(doc.Range.End, 1, 1)
            Dim oTableCell As TableCell = Nothing

            oTable.Rows(0).Cells.Append()

            oTable = doc.Tables(iElementCount)

            SetColumnWidth(oTable, 4) 'set col width relative to font height
            sLabel = "Garment Type:"
            sData = "Pants"
            AddTableCells(oTable, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

            Dim otempTableRow As TableRow = oTable.Rows.InsertAfter(iRow)
            iRow += 1
            sLabel = "Style:"
            sData = udtStyleText.LStyle
            AddTableCells(oTable, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

            otempTableRow = oTable.Rows.InsertAfter(iRow)
            iRow += 1
            sLabel = "Closure:"
            sData = udtStyleText.LClosure
            AddTableCells(oTable, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

            ' Belt loops sit between Closure and Crotch Cut when present, which pushes every later
            ' row down by one.
            If udtStyle.BeltLoops Then
                otempTableRow = oTable.Rows.InsertAfter(iRow)
                iRow += 1
                sLabel = "Belt Loops:"
                sData = "Yes"
                AddTableCells(oTable, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            otempTableRow = oTable.Rows.InsertAfter(iRow)
            iRow += 1
            sLabel = "Crotch Cut:"
            sData = udtStyleText.CrotchCut
            AddTableCells(oTable, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

            otempTableRow = oTable.Rows.InsertAfter(iRow)
            iRow += 1
            sLabel = "Pant Leg Style:"
            sData = udtStyleText.PantLegStyle
            AddTableCells(oTable, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

            otempTableRow = oTable.Rows.InsertAfter(iRow)
            iRow += 1
            sLabel = "Waistline:"
            sData = udtStyleText.LWaistline
            AddTableCells(oTable, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

            ' WildCut adds a Back Crotch row with the fixed value Wild Cut instead of a Yes flag.
            If udtStyle.WildCut Then
                otempTableRow = oTable.Rows.InsertAfter(iRow)
                iRow += 1
                sLabel = "Back Crotch:"
                sData = "Wild Cut"
                AddTableCells(oTable, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            ' The gusset row comes after the waistline and any wild cut row. The jumpsuit pants
            ' table places it right after the crotch cut instead.
            If udtStyle.PantGusset Then

                otempTableRow = oTable.Rows.InsertAfter(iRow)
                iRow += 1
                sLabel = "Crotch Gusset:"
                sData = "Yes"
                AddTableCells(oTable, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            otempTableRow = oTable.Rows.InsertAfter(iRow)
            iRow += 1
            sLabel = "Pant Length:"
            sData = GetPantLengthOptionText()
            AddTableCells(oTable, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

            ' A skort panel adds two rows. Its shape reuses udtStyleText.SkirtWrapShape, the same
            ' field the skirt tables show for closure code 4.
            If udtStyle.SkortPanel Then

                otempTableRow = oTable.Rows.InsertAfter(iRow)
                iRow += 1
                sLabel = "Skort Panel:"
                sData = "Yes"
                AddTableCells(oTable, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

                otempTableRow = oTable.Rows.InsertAfter(iRow)
                iRow += 1
                sLabel = "Skort Shape:"
                sData = udtStyleText.SkirtWrapShape
                AddTableCells(oTable, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

            End If

            otempTableRow = oTable.Rows.InsertAfter(iRow)
            iRow += 1
            sLabel = "Hemline:"
            sData = udtStyleText.PantsHemline
            AddTableCells(oTable, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

            ' As in the jumpsuit pants table, godet style is driven by the hemline text Godets.
            If udtStyleText.PantsHemline = "Godets" Then

                otempTableRow = oTable.Rows.InsertAfter(iRow)
                iRow += 1
                sLabel = "Godet Style:"
                sData = udtStyleText.GodetStyle
                AddTableCells(oTable, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            ' Formatting covers all 8 to 14 rows.
            oTable.BeginUpdate()
            'This formats the table element within the document
            For iRows = 0 To iRow
                For iCols = 0 To iNumCols
                    oTableCell = oTable.Rows(iRows).Cells(iCols)
                    SetTableCells(oTableCell, 0.3F, Color.White)
                    ChangeCellLineStyle(oTableCell, 0)
                Next
            Next
            oTable.EndUpdate()
        Catch ex As Exception

            Const sProcName As String = NameOf(PantsStyleTable)
            GeneralError(sProcName, ex)

        End Try

    End Sub

    ''' <summary>
    ''' Builds the sheath style table: garment type, style, necklines, closures, waist fit, hemline
    ''' sweep and sheath length. An optional kimono or dolman row goes after waist fit. That makes 9
    ''' rows, so iRow ends at 8, or 10 with the kimono row.
    ''' </summary>
    Friend Sub SheathsStyleTable()

        Const iNumCols As Integer = 1
        Dim iRows As Integer
        Dim iCols As Integer
        Dim iRow As Integer = 0

        Try

            ' Index the new table will take once it is appended.
            Dim iElementCount As Integer = doc.Tables.Count
            'This initiates the table formulation; it must be one row and 2 columns wide.
            Dim oTable As Table = doc.Tables.Create(doc.Range.End, 1, 1)

            Dim oTableCell As TableCell = Nothing

            oTable.Rows(0).Cells.Append()

            oTable = doc.Tables(iElementCount)


            SetColumnWidth(oTable, 4) 'set col width relative to font height
            sLabel = "Garment Type:"
            sData = "Sheath"
            AddTableCells(oTable, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

            Dim otempTableRow As TableRow = oTable.Rows.InsertAfter(iRow)
            iRow += 1
            sLabel = "Style:"
            sData = udtStyleText.UStyle
            AddTableCells(oTable, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

            otempTableRow = oTable.Rows.InsertAfter(iRow)
            iRow += 1
            sLabel = "Front Neckline:"
            sData = udtStyleText.FNeckline
            AddTableCells(oTable, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

            otempTableRow = oTable.Rows.InsertAfter(iRow)
            iRow += 1
            sLabel = "Back Neckline:"
            sData = udtStyleText.BNeckline
            AddTableCells(oTable, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

            otempTableRow = oTable.Rows.InsertAfter(iRow)
            iRow += 1
            sLabel = "Front Closure:"
            sData = udtStyleText.UClosure
            AddTableCells(oTable, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

            otempTableRow = oTable.Rows.InsertAfter(iRow)
            iRow += 1
            sLabel = "Back Closure:"
            sData = udtStyleText.BClosure
            AddTableCells(oTable, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

            otempTableRow = oTable.Rows.InsertAfter(iRow)
            iRow += 1
            sLabel = "Waist Fit:"
            sData = udtStyleText.WaistFit
            AddTableCells(oTable, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

            ' The kimono or dolman row sits before Hemline Sweep, so when present it moves the
            ' last two rows down by one.
            If udtStyleText.UStyle = "Kimono" Or udtStyleText.UStyle = "Dolman" Then

                otempTableRow = oTable.Rows.InsertAfter(iRow)
                iRow += 1
                sLabel = "Kimono/Dolman Style:"
                sData = udtStyleText.KimonoStyle
                AddTableCells(oTable, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

            End If

            otempTableRow = oTable.Rows.InsertAfter(iRow)
            iRow += 1
            sLabel = "Hemline Sweep:"
            sData = udtStyleText.HemlineSweep
            AddTableCells(oTable, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

            otempTableRow = oTable.Rows.InsertAfter(iRow)
            iRow += 1
            sLabel = "Sheath Length:"
            ' Sheath length text comes from GetSheathLengthOptionText, which the jacket table also
            ' uses.
            sData = GetSheathLengthOptionText()

            AddTableCells(oTable, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)


            ' Formatting covers 9 or 10 rows.
            oTable.BeginUpdate()
            'This formats the table element within the document
            For iRows = 0 To iRow
                For iCols = 0 To iNumCols
                    oTableCell = oTable.Rows(iRows).Cells(iCols)
                    SetTableCells(oTableCell, 0.3F, Color.White)
                    ChangeCellLineStyle(oTableCell, 0)
                Next
            Next
            oTable.EndUpdate()
        Catch ex As Exception

            Const sProcName As String = NameOf(SheathsStyleTable)
            GeneralError(sProcName, ex)

        End Try

    End Sub

    ''' <summary>
    ''' Builds the standalone skirt table. The fixed rows are garment type, style, waistline,
    ''' closure, hemline sweep and skirt length, which makes 6. Style-specific rows go between
    ''' closure and hemline sweep. Trace for Yoked with a Gored yoke and no belt loops: Garment 0,
    ''' Style 1, Waistline 2, Closure 3, Yoke Style 4, Yoke Depth 5, Number of Gores 6, Hemline
    ''' Sweep 7, Skirt Length 8.
    ''' </summary>
    Friend Sub SkirtStylesTable()

        Const iNumCols As Integer = 1
        Dim iRows As Integer
        Dim iCols As Integer
        Dim iRow As Integer = 0

        Try

            ' Index the new table will take once it is appended.
            Dim iElementCount As Integer = doc.Tables.Count
            'This initiates the table formulation; it must be one row and 2 columns wide.
            Dim oTable As Table = doc.Tables.Create(doc.Range.End, 1, 1)

            Dim oTableCell As TableCell = Nothing

            oTable.Rows(0).Cells.Append()

            oTable = doc.Tables(iElementCount)

            SetColumnWidth(oTable, 4) 'set col width relative to font height


            sLabel = "Garment Type:"
            sData = "Skirt"
            AddTableCells(oTable, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

            Dim otempTableRow As TableRow = oTable.Rows.InsertAfter(iRow)
            iRow += 1
            sLabel = "Style:"
            sData = udtStyleText.LStyle
            AddTableCells(oTable, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

            otempTableRow = oTable.Rows.InsertAfter(iRow)
            iRow += 1
            sLabel = "Waistline:"
            sData = udtStyleText.LWaistline
            AddTableCells(oTable, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

            otempTableRow = oTable.Rows.InsertAfter(iRow)
            iRow += 1
            sLabel = "Closure:"
            sData = udtStyleText.LClosure
            AddTableCells(oTable, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

            ' Closure code 4 adds the wrap shape right after the closure row.
            If udtStyle.LClosure = 4 Then
                otempTableRow = oTable.Rows.InsertAfter(iRow)
                iRow += 1
                sLabel = "Skirt Wrap Shape:"
                sData = udtStyleText.SkirtWrapShape
                AddTableCells(oTable, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            ' A yoked skirt adds both the yoke style and a yoke depth. The depth is
            ' udtSetting.FYokeDepth scaled by dUnits and rounded with RoundNum.
            If udtStyleText.LStyle = "Yoked" Then
                otempTableRow = oTable.Rows.InsertAfter(iRow)
                iRow += 1
                sLabel = "Yoke Style:"
                sData = udtStyleText.LYoke
                AddTableCells(oTable, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

                otempTableRow = oTable.Rows.InsertAfter(iRow)
                iRow += 1
                sLabel = "Yoke Depth:"
                sData = RoundNum(udtSetting.FYokeDepth * udtGlobal.dUnits).ToString
                AddTableCells(oTable, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

            End If
            ' Flounced adds its flounce style here and also matches the tier test below, so it
            ' always gets two extra rows.
            If udtStyleText.LStyle = "Flounced" Then
                otempTableRow = oTable.Rows.InsertAfter(iRow)
                iRow += 1
                sLabel = "Flounce Style:"
                sData = udtStyleText.SkirtFlounce
                AddTableCells(oTable, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            If udtStyle.BeltLoops Then
                otempTableRow = oTable.Rows.InsertAfter(iRow)
                iRow += 1
                sLabel = "Belt Loops:"
                sData = "Yes"
                AddTableCells(oTable, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            ' Tiered, Flounced and Chevron list a tier count after any flounce and belt loop rows.
            If udtStyleText.LStyle = "Tiered" Or udtStyleText.LStyle = "Flounced" Or udtStyleText.LStyle = "Chevron" Then

                otempTableRow = oTable.Rows.InsertAfter(iRow)
                iRow += 1
                sLabel = "Number of Tiers:"
                sData = udtStyleText.NumTiers
                AddTableCells(oTable, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

            End If
            ' Only the plain Gored name lists gores here. The straight and flared gored names
            ' checked in the dress skirt table get no gores row in this table.
            If udtStyleText.LStyle = "Gored" Then
                otempTableRow = oTable.Rows.InsertAfter(iRow)
                iRow += 1
                sLabel = "Number of Gores:"
                sData = udtStyleText.NumGores
                AddTableCells(oTable, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If
            ' A Gored yoke lists gores after the yoke style and depth rows. LStyle Yoked cannot
            ' also equal Gored, so the gore count appears at most once.
            If udtStyleText.LStyle = "Yoked" Then
                If udtStyleText.LYoke = "Gored" Then
                    otempTableRow = oTable.Rows.InsertAfter(iRow)
                    iRow += 1
                    sLabel = "Number of Gores:"
                    sData = udtStyleText.NumGores
                    AddTableCells(oTable, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)
                End If
            End If
            ' The style text Inset Panel shows udtStyleText.InsetPleats. The dress skirt table
            ' shows the same field for the style text Inset Hem.
            If udtStyleText.LStyle = "Inset Panel" Then
                otempTableRow = oTable.Rows.InsertAfter(iRow)
                iRow += 1
                sLabel = "Inset Panel:"
                sData = udtStyleText.InsetPleats
                AddTableCells(oTable, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If
            otempTableRow = oTable.Rows.InsertAfter(iRow)
            iRow += 1
            sLabel = "Hemline Sweep:"
            sData = udtStyleText.HemlineSweep
            AddTableCells(oTable, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

            otempTableRow = oTable.Rows.InsertAfter(iRow)
            iRow += 1
            sLabel = "Skirt Length:"
            ' Skirt length is always the final row, so its index equals iRow at formatting time.
            sData = GetSkirtLengthOptionText()
            AddTableCells(oTable, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

            ' Formatting covers the 6 fixed rows plus any style-specific rows.
            oTable.BeginUpdate()
            'This formats the table element within the document
            For iRows = 0 To iRow
                For iCols = 0 To iNumCols
                    oTableCell = oTable.Rows(iRows).Cells(iCols)
                    SetTableCells(oTableCell, 0.3F, Color.White)
                    ChangeCellLineStyle(oTableCell, 0)
                Next
            Next
            oTable.EndUpdate()
        Catch ex As Exception

            Const sProcName As String = NameOf(SkirtStylesTable)
            GeneralError(sProcName, ex)

        End Try

    End Sub

    ''' <summary>
    ''' Builds the skirt details table. It lists hemline shape and treatment with their
    ''' measurements, individual box and kick pleat flags, and the optional train block. Unlike the
    ''' dress details table, it writes no shared pleat width row.
    ''' </summary>
    Friend Sub SkirtDetailsTable()

        Const iNumCols As Integer = 1
        Dim iRows As Integer
        Dim iCols As Integer
        Dim iRow As Integer = 0

        Try

            ' Index the new table will take once it is appended.
            Dim iElementCount As Integer = doc.Tables.Count
            'This initiates the table formulation; it must be one row and 2 columns wide.
            Dim oTable As Table = doc.Tables.Create(doc.Range.End, 1, 1)

            Dim oTableCell As TableCell = Nothing

            oTable.Rows(0).Cells.Append()

            oTable = doc.Tables(iElementCount)

            SetColumnWidth(oTable, 4) 'set col width relative to font height
            sLabel = "Hemline Shape:"
            sData = udtStyleText.HemShape
            AddTableCells(oTable, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

            ' The same hem shape codes as the dress details table, 3, 4, 5, 6, 7 and 9, add a
            ' scaled and rounded depth row.
            Select Case udtStyle.HemShape
                Case 3, 4, 5, 6, 7, 9
                    Dim otempTableRow As TableRow = oTable.Rows.InsertAfter(iRow)
                    iRow += 1
                    sLabel = "Hemline Shape Depth:"
                    sData = RoundNum(udtSetting.FrontHemDepth * udtGlobal.dUnits).ToString
                    AddTableCells(oTable, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

            End Select

            Dim otempTableRowA As TableRow = oTable.Rows.InsertAfter(iRow)
            iRow += 1
            sLabel = "Hemline Treatment:"
            sData = udtStyleText.HemlineTreatment
            AddTableCells(oTable, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

            ' Treatment 6 places Godet Style before its height and width rows, as in the dress
            ' details table.
            If udtStyle.HemlineTreatment = 6 Then
                otempTableRowA = oTable.Rows.InsertAfter(iRow)
                iRow += 1
                sLabel = "Godet Style:"
                sData = udtStyleText.GodetStyle
                AddTableCells(oTable, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If
            If udtStyle.HemlineTreatment > 0 Then
                ' Unlike DetailsDressesTable, treatments 3 and 9 fall in the width-only group
                ' here. Every treatment from 1 to 10 therefore adds at least one measured row, and
                ' values above 10 add none.
                Select Case udtStyle.HemlineTreatment
                    Case 1

                        otempTableRowA = oTable.Rows.InsertAfter(iRow)
                        iRow += 1
                        sLabel = "Hemline Width"
                        sData = RoundNum(udtSetting.RuffleWidth * udtGlobal.dUnits).ToString
                        AddTableCells(oTable, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

                        otempTableRowA = oTable.Rows.InsertAfter(iRow)
                        iRow += 1
                        sLabel = "Hemline Gathers"
                        sData = RoundNum(udtSetting.RuffleGathers * udtGlobal.dUnits).ToString
                        AddTableCells(oTable, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

                    Case 2, 3, 4, 5, 7, 8, 9, 10

                        otempTableRowA = oTable.Rows.InsertAfter(iRow)
                        iRow += 1
                        sLabel = "Hemline Width"
                        sData = RoundNum(udtSetting.RuffleWidth * udtGlobal.dUnits).ToString
                        AddTableCells(oTable, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

                    Case 6

                        otempTableRowA = oTable.Rows.InsertAfter(iRow)
                        iRow += 1
                        sLabel = "Godet Height"
                        sData = RoundNum(udtSetting.GodetHeight * udtGlobal.dUnits).ToString
                        AddTableCells(oTable, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

                        otempTableRowA = oTable.Rows.InsertAfter(iRow)
                        iRow += 1
                        sLabel = "Godet Width"
                        sData = RoundNum(udtSetting.GodetWidth * udtGlobal.dUnits).ToString
                        AddTableCells(oTable, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

                End Select

            End If

            If udtStyle.CFBoxPleat Then
                otempTableRowA = oTable.Rows.InsertAfter(iRow)
                iRow += 1
                sLabel = "Center Front Box Pleat:"
                sData = "Yes"
                AddTableCells(oTable, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            ' This table labels the sideseam flag Side Box Pleat. The box pleat rows are not
            ' followed by a width row.
            If udtStyle.SsBoxPleat Then
                otempTableRowA = oTable.Rows.InsertAfter(iRow)
                iRow += 1
                sLabel = "Side Box Pleat:"
                sData = "Yes"
                AddTableCells(oTable, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If
            If udtStyle.CbBoxPleat Then
                otempTableRowA = oTable.Rows.InsertAfter(iRow)
                iRow += 1
                sLabel = "Center Back Box Pleat:"
                sData = "Yes"
                AddTableCells(oTable, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            ' Front and back kick pleats each add their own Yes row, with no height row in this
            ' table.
            If udtStyle.FKickPleat Then
                otempTableRowA = oTable.Rows.InsertAfter(iRow)
                iRow += 1
                sLabel = "Front Kick Pleat:"
                sData = "Yes"
                AddTableCells(oTable, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If
            If udtStyle.BKickPleat Then
                otempTableRowA = oTable.Rows.InsertAfter(iRow)
                iRow += 1
                sLabel = "Back Kick Pleat:"
                sData = "Yes"
                AddTableCells(oTable, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            ' The train block matches the dress details table: an optional divider, then style,
            ' waist, hem and length. The length is shown through CInt, not RoundNum.
            If udtStyle.TrainStyle > 0 Then

                If udtGuideText.IncludeImageDividers = True Then
                    otempTableRowA = oTable.Rows.InsertAfter(iRow)
                    iRow += 1
                    sLabel = "-----"
                    sData = "------"
                    AddTableCells(oTable, iRow, "TableCellDividerStyle", "TableCellDividerStyle", sLabel, sData)
                End If

                otempTableRowA = oTable.Rows.InsertAfter(iRow)
                iRow += 1
                sLabel = "Train Style:"
                sData = udtStyleText.TrainStyle
                AddTableCells(oTable, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

                otempTableRowA = oTable.Rows.InsertAfter(iRow)
                iRow += 1
                sLabel = "Train Waist:"
                sData = udtStyleText.TrainWaist
                AddTableCells(oTable, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

                otempTableRowA = oTable.Rows.InsertAfter(iRow)
                iRow += 1
                sLabel = "Train Hem:"
                sData = udtStyleText.TrainHemline
                AddTableCells(oTable, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

                otempTableRowA = oTable.Rows.InsertAfter(iRow)
                iRow += 1
                sLabel = "Train Length:"
                sData = CInt(udtSetting.TrainLength * udtGlobal.dUnits).ToString
                AddTableCells(oTable, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            ' Formatting covers every row the hem, pleat and train branches produced.
            oTable.BeginUpdate()
            'This formats the table element within the document
            For iRows = 0 To iRow
                For iCols = 0 To iNumCols
                    oTableCell = oTable.Rows(iRows).Cells(iCols)
                    SetTableCells(oTableCell, 0.3F, Color.White)
                    ChangeCellLineStyle(oTableCell, 0)
                Next
            Next
            oTable.EndUpdate()

        Catch ex As Exception

            Const sProcName As String = NameOf(SkirtDetailsTable)
            GeneralError(sProcName, ex)

        End Try

    End Sub

    ''' <summary>
    ''' Builds the accessory table: style and seam allowance, then one row for each measurement
    ''' whose flag in udtAccess is set. Pocket and flap settings follow. Pocket1 and Pocket5 each
    ''' add three rows, so the table ranges from 2 rows up to 16 when all eight measurement flags
    ''' and both pockets are set.
    ''' </summary>
    Friend Sub AccessoriesStyleTable()

        Const iNumCols As Integer = 1
        Dim iRows As Integer
        Dim iCols As Integer
        Dim iRow As Integer = 0

        Try

            ' Index the new table will take once it is appended.
            Dim iElementCount As Integer = doc.Tables.Count
            'This initiates the table formulation; it must be one row and 2 columns wide.
            Dim oTable As Table = doc.Tables.Create(doc.Range.End, 1, 1)

            Dim oTableCell As TableCell = Nothing

            oTable.Rows(0).Cells.Append()

            oTable = doc.Tables(iElementCount)

            SetColumnWidth(oTable, 4) 'Set col width relative to font height
            sLabel = "Style:"
            sData = udtStyleText.UStyle
            AddTableCells(oTable, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

            Dim otempTableRow As TableRow = oTable.Rows.InsertAfter(iRow)
            iRow += 1
            sLabel = "Seam Allowance:"
            ' Seam allowance text comes straight from GetSeamsByUnits, not from a dUnits product
            ' like the measurement rows.
            sData = GetSeamsByUnits()
            AddTableCells(oTable, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

            ' Each measurement is shown only when its flag is True, and the flag alone decides;
            ' the value itself is not tested. Shown values are scaled by udtGlobal.dUnits and
            ' rounded with RoundNum.
            If udtAccess.bLength Then
                otempTableRow = oTable.Rows.InsertAfter(iRow)
                iRow += 1
                sLabel = "Length:"
                sData = RoundNum(udtAccess.Length * udtGlobal.dUnits).ToString
                AddTableCells(oTable, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            If udtAccess.bWidth Then
                otempTableRow = oTable.Rows.InsertAfter(iRow)
                iRow += 1
                sLabel = "Width:"
                sData = RoundNum(udtAccess.Width * udtGlobal.dUnits).ToString
                AddTableCells(oTable, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            If udtAccess.bDepth Then
                otempTableRow = oTable.Rows.InsertAfter(iRow)
                iRow += 1
                sLabel = "Depth:"
                sData = RoundNum(udtAccess.Depth * udtGlobal.dUnits).ToString
                AddTableCells(oTable, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            If udtAccess.bHeight Then
                otempTableRow = oTable.Rows.InsertAfter(iRow)
                iRow += 1
                sLabel = "Height:"
                sData = RoundNum(udtAccess.Height * udtGlobal.dUnits).ToString
                AddTableCells(oTable, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            If udtAccess.bDiameter Then
                otempTableRow = oTable.Rows.InsertAfter(iRow)
                iRow += 1
                sLabel = "Diameter:"
                sData = RoundNum(udtAccess.Diameter * udtGlobal.dUnits).ToString
                AddTableCells(oTable, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            ' The flag order fixes the row order: length, width, depth, height, diameter,
            ' circumference, opening height, opening width.
            If udtAccess.bCircum Then
                otempTableRow = oTable.Rows.InsertAfter(iRow)
                iRow += 1
                sLabel = "Circumference:"
                sData = RoundNum(udtAccess.Circum * udtGlobal.dUnits).ToString
                AddTableCells(oTable, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            If udtAccess.bOpenHeight Then
                otempTableRow = oTable.Rows.InsertAfter(iRow)
                iRow += 1
                sLabel = "Opening Height:"
                sData = RoundNum(udtAccess.OpenHeight * udtGlobal.dUnits).ToString
                AddTableCells(oTable, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            If udtAccess.bOpenWidth Then
                otempTableRow = oTable.Rows.InsertAfter(iRow)
                iRow += 1
                sLabel = "Opening Width:"
                sData = RoundNum(udtAccess.OpenWidth * udtGlobal.dUnits).ToString
                AddTableCells(oTable, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            ' Pocket height and width use CInt, not RoundNum, so they show whole numbers with
            ' half-to-even rounding: a scaled height of 2.5 shows 2 and 3.5 shows 4.
            If udtStyle.Pocket1 > 0 Then
                otempTableRow = oTable.Rows.InsertAfter(iRow)
                iRow += 1
                sLabel = "Pocket Style:"
                sData = udtStyleText.Pocket1
                AddTableCells(oTable, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

                otempTableRow = oTable.Rows.InsertAfter(iRow)
                iRow += 1
                sLabel = "Pocket Height:"
                sData = CInt(udtSetting.PktHeight1 * udtGlobal.dUnits).ToString
                AddTableCells(oTable, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

                otempTableRow = oTable.Rows.InsertAfter(iRow)
                iRow += 1
                sLabel = "Pocket Width:"
                sData = CInt(udtSetting.PktWidth1 * udtGlobal.dUnits).ToString
                AddTableCells(oTable, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

            End If

            ' Pocket5 appears under Flap labels; its style, height and width come from Pocket5,
            ' PktHeight5 and PktWidth5 and use the same CInt rounding.
            If udtStyle.Pocket5 > 0 Then

                otempTableRow = oTable.Rows.InsertAfter(iRow)
                iRow += 1
                sLabel = "Flap Style:"
                sData = udtStyleText.Pocket5
                AddTableCells(oTable, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

                otempTableRow = oTable.Rows.InsertAfter(iRow)
                iRow += 1
                sLabel = "Flap Height:"
                sData = CInt(udtSetting.PktHeight5 * udtGlobal.dUnits).ToString
                AddTableCells(oTable, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

                otempTableRow = oTable.Rows.InsertAfter(iRow)
                iRow += 1
                sLabel = "Flap Width:"
                sData = CInt(udtSetting.PktWidth5 * udtGlobal.dUnits).ToString
                AddTableCells(oTable, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

            End If

            ' Formatting covers 2 to 16 rows.
            oTable.BeginUpdate()
            'This formats the table element within the document
            For iRows = 0 To iRow
                For iCols = 0 To iNumCols
                    oTableCell = oTable.Rows(iRows).Cells(iCols)
                    SetTableCells(oTableCell, 0.3F, Color.White)
                    ChangeCellLineStyle(oTableCell, 0)
                Next
            Next
            oTable.EndUpdate()

        Catch ex As Exception

            Const sProcName As String = NameOf(AccessoriesStyleTable)
            GeneralError(sProcName, ex)

        End Try

    End Sub

    ''' <summary>
    ''' Builds the sleeve table from the numeric sleeve style code, using four Select blocks and two
    ''' simple tests. Each block appends at most one row, and the blocks run in a fixed order. So
    ''' the seam, hem shape, raglan, length, placket and cuff rows appear in that order whenever
    ''' they apply.
    ''' </summary>
    Friend Sub SleevesStyleTable()

        Const iNumCols As Integer = 1
        Dim iRows As Integer
        Dim iCols As Integer
        Dim iRow As Integer = 0

        Try

            ' Index the new table will take once it is appended.
            Dim iElementCount As Integer = doc.Tables.Count
            'This initiates the table formulation; it must be one row and 2 columns wide.
            Dim oTable As Table = doc.Tables.Create(doc.Range.End, 1, 1)

            Dim oTableCell As TableCell = Nothing

            oTable.Rows(0).Cells.Append()

            oTable = doc.Tables(iElementCount)

            SetColumnWidth(oTable, 4) 'set col width relative to font height

            sLabel = "Sleeve Style:"
            sData = udtStyleText.SleeveStyle
            AddTableCells(oTable, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

            ' Style codes 2, 3, 10, 11, 17, 20, 21 and 24 show the underarm seam.
            Select Case udtStyle.SleeveStyle
                Case 2, 3, 10, 11, 17, 20, 21, 24

                    Dim otempTableRow As TableRow = oTable.Rows.InsertAfter(iRow)
                    iRow += 1
                    sLabel = "Underarm Seam:"
                    sData = udtStyleText.SleeveSeam
                    AddTableCells(oTable, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

            End Select

            ' The hem shape uses the same code list without 17, so style 17 gets a seam row but no
            ' hemline shape row.
            Select Case udtStyle.SleeveStyle
                Case 2, 3, 10, 11, 20, 21, 24

                    Dim otempTableRowA As TableRow = oTable.Rows.InsertAfter(iRow)
                    iRow += 1
                    sLabel = "Hemline Shape:"
                    sData = udtStyleText.SleeveHemShape
                    AddTableCells(oTable, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)
            End Select

            ' Worked trace for style 21: Sleeve Style 0, Underarm Seam 1, Hemline Shape 2, Raglan
            ' Style 3, Length 4, Placket 5, and Cuff 6 when SleeveCuff is above 0.
            If udtStyle.SleeveStyle = 21 Then
                Dim otempTableRowA As TableRow = oTable.Rows.InsertAfter(iRow)
                iRow += 1
                sLabel = "Raglan Style:"
                sData = udtStyleText.RaglanStyle
                AddTableCells(oTable, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            ' Codes 1, 4, 7, 25, 27, 31, 37, 43 and 48 skip both the length row and the placket
            ' row below. Every other code, including 0, gets both.
            Select Case udtStyle.SleeveStyle
                Case 1, 4, 7, 25, 27, 31, 37, 43, 48
                    'no length field
                Case Else
                    Dim otempTableRowA As TableRow = oTable.Rows.InsertAfter(iRow)
                    iRow += 1
                    sLabel = "Length:"
                    ' Length text comes from GetSleeveLengthOptionText, not a udtStyleText field.
                    sData = GetSleeveLengthOptionText()
                    AddTableCells(oTable, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)
            End Select

            Select Case udtStyle.SleeveStyle
                Case 1, 4, 7, 25, 27, 31, 37, 43, 48
                    'no placket field
                Case Else
                    Dim otempTableRowA As TableRow = oTable.Rows.InsertAfter(iRow)
                    iRow += 1
                    sLabel = "Placket:"
                    sData = udtStyleText.SleevePlacket
                    AddTableCells(oTable, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)
            End Select

            ' The cuff row needs a cuff code above 0; 0 or below leaves it out.
            If udtStyle.SleeveCuff > 0 Then
                Dim otempTableRowA As TableRow = oTable.Rows.InsertAfter(iRow)
                iRow += 1
                sLabel = "Cuff:"
                sData = udtStyleText.SleeveCuff
                AddTableCells(oTable, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            ' Formatting covers from 1 row, for a skipped style with no cuff, up to 7 rows.
            oTable.BeginUpdate()
            'This formats the table element within the document
            For iRows = 0 To iRow
                For iCols = 0 To iNumCols
                    oTableCell = oTable.Rows(iRows).Cells(iCols)
                    SetTableCells(oTableCell, 0.3F, Color.White)
                    ChangeCellLineStyle(oTableCell, 0)
                Next
            Next
            oTable.EndUpdate()
        Catch ex As Exception

            Const sProcName As String = NameOf(SleevesStyleTable)
            GeneralError(sProcName, ex)

        End Try

    End Sub

    ''' <summary>
    ''' Builds the collar table from the numeric collar style code, the collar band flag and the
    ''' current garment type. Code 26 adds rows at both the start and the end of the table. Trace
    ''' for code 26 on a jacket with a band: Collar Style 0, Lapel Style 1, Lapel Shape 2, Collar
    ''' Band 3, Jacket Lining 4, Notched Collar Type 5, Collar Roll Type 6.
    ''' </summary>
    Friend Sub CollarStyleTable()

        Const iNumCols As Integer = 1
        Dim iRows As Integer
        Dim iCols As Integer
        Dim iRow As Integer = 0
        Dim blnData As Boolean = True
        Try

            ' Index the new table will take once it is appended.
            Dim iElementCount As Integer = doc.Tables.Count
            'This initiates the table formulation; it must be one row and 2 columns wide.
            Dim oTable As Table = doc.Tables.Create(doc.Range.End, 1, 1)

            Dim oTableCell As TableCell = Nothing

            oTable.Rows(0).Cells.Append()

            oTable = doc.Tables(iElementCount)

            SetColumnWidth(oTable, 4) 'set col width relative to font height

            sLabel = "Collar Style:"
            sData = udtStyleText.CollarStyle
            AddTableCells(oTable, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

            ' Code 26 adds lapel style and shape right after the collar name. The same code adds
            ' notch and roll type rows at the end.
            If udtStyle.CollarStyle = 26 Then 'lapel

                Dim otempTableRowA As TableRow = oTable.Rows.InsertAfter(iRow)
                iRow += 1
                sLabel = "Lapel Style:"
                sData = udtStyleText.LapelStyle
                AddTableCells(oTable, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

                otempTableRowA = oTable.Rows.InsertAfter(iRow)
                iRow += 1
                sLabel = "Lapel Shape:"
                sData = udtStyleText.LapelShape
                AddTableCells(oTable, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

            End If

            ' Codes 1 and 50 here, and code 2 in the next block, each add one Collar Styleline row
            ' from the same text field. No code matches both blocks, so at most one styleline row
            ' appears.
            Select Case udtStyle.CollarStyle
                Case 1, 50 'False Front Collar Styleline
                    Dim otempTableRowA As TableRow = oTable.Rows.InsertAfter(iRow)
                    iRow += 1
                    sLabel = "Collar Styleline:"
                    sData = udtStyleText.CollarStyleLine
                    AddTableCells(oTable, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)
            End Select

            Select Case udtStyle.CollarStyle
                Case 2 'False Back Collar Styleline
                    Dim otempTableRowA As TableRow = oTable.Rows.InsertAfter(iRow)
                    iRow += 1
                    sLabel = "Collar Styleline:"
                    sData = udtStyleText.CollarStyleLine
                    AddTableCells(oTable, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)
            End Select

            ' This block runs only when CollarBand is True, so the inner Select takes the blnData
            ' case and writes Yes.
            If udtStyle.CollarBand Then
                Dim otempTableRowB As TableRow = oTable.Rows.InsertAfter(iRow)
                iRow += 1
                sLabel = "Collar Band:"
                Select Case udtStyle.CollarBand
                    Case False
                        sData = "No"
                    Case = blnData
                        sData = "Yes"
                End Select
                AddTableCells(oTable, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If


            ' The jacket lining row is added for every jacket, whatever the collar code.
            If giGarmentType = eGarmentType.Jackets Then
                Dim otempTableRowA As TableRow = oTable.Rows.InsertAfter(iRow)
                iRow += 1
                sLabel = "Jacket Lining:"
                sData = udtStyleText.Lining
                AddTableCells(oTable, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            ' Code 27 lists the shawl type. When that text is Notched it also lists the notch
            ' shape, taken from the same NotchShape field that code 26 uses.
            If udtStyle.CollarStyle = 27 Then
                Dim otempTableRowA As TableRow = oTable.Rows.InsertAfter(iRow)
                iRow += 1
                sLabel = "Shawl Collar Type:"
                sData = udtStyleText.ShawlType
                AddTableCells(oTable, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

                If udtStyleText.ShawlType = "Notched" Then
                    otempTableRowA = oTable.Rows.InsertAfter(iRow)
                    iRow += 1
                    sLabel = "Shawl Notch Type:"
                    sData = udtStyleText.NotchShape
                    AddTableCells(oTable, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)
                End If
            End If

            If udtStyle.CollarStyle = 26 Then
                Dim otempTableRowA As TableRow = oTable.Rows.InsertAfter(iRow)
                iRow += 1
                sLabel = "Notched Collar Type:"
                sData = udtStyleText.NotchShape
                AddTableCells(oTable, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

                otempTableRowA = oTable.Rows.InsertAfter(iRow)
                iRow += 1
                sLabel = "Collar Roll Type:"
                sData = udtStyleText.CollarRollType
                AddTableCells(oTable, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            ' Formatting covers every row the collar code, band and garment type produced.
            oTable.BeginUpdate()
            'This formats the table element within the document
            For iRows = 0 To iRow
                For iCols = 0 To iNumCols
                    oTableCell = oTable.Rows(iRows).Cells(iCols)
                    SetTableCells(oTableCell, 0.3F, Color.White)
                    ChangeCellLineStyle(oTableCell, 0)
                Next
            Next
            oTable.EndUpdate()
        Catch ex As Exception

            Const sProcName As String = NameOf(CollarStyleTable)
            GeneralError(sProcName, ex)

        End Try

    End Sub

    ''' <summary>
    ''' Builds the darts table: front and back dart text, a style row for each side that has torso
    ''' darts, then the front and back torso counts. That gives 4 to 6 rows.
    ''' </summary>
    Friend Sub DartsSummaryTable()

        Const iNumCols As Integer = 1
        Dim iRows As Integer
        Dim iCols As Integer
        Dim iRow As Integer = 0

        Try

            ' Index the new table will take once it is appended.
            Dim iElementCount As Integer = doc.Tables.Count
            'This initiates the table formulation; it must be one row and 2 columns wide.
            Dim oTable As Table = doc.Tables.Create(doc.Range.End, 1, 1)

            Dim oTableCell As TableCell = Nothing

            oTable.Rows(0).Cells.Append()

            oTable = doc.Tables(iElementCount)

            SetColumnWidth(oTable, 4) 'set col width relative to font height
            sLabel = "Front Darts:"
            sData = udtStyleText.FDarts
            AddTableCells(oTable, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

            Dim otempTableRow As TableRow = oTable.Rows.InsertAfter(iRow)
            iRow += 1
            sLabel = "Back Darts:"
            sData = udtStyleText.BDarts
            AddTableCells(oTable, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

            ' A dart style row is shown only when that side has at least one torso dart; a count
            ' of 0 or below skips it.
            If udtStyle.NumFTorsoDarts > 0 Then
                otempTableRow = oTable.Rows.InsertAfter(iRow)
                iRow += 1
                sLabel = "Front Dart Style:"
                sData = udtStyleText.FDartShape
                AddTableCells(oTable, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            If udtStyle.NumBTorsoDarts > 0 Then
                otempTableRow = oTable.Rows.InsertAfter(iRow)
                iRow += 1
                sLabel = "Back Dart Style:"
                sData = udtStyleText.BDartShape
                AddTableCells(oTable, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            otempTableRow = oTable.Rows.InsertAfter(iRow)
            iRow += 1
            ' The label switches between Pleats and Darts while the number stays NumFTorsoDarts.
            ' With FWaistPleats set and a count of 3, the row reads Front Torso Pleats: 3.
            If udtStyle.FWaistPleats Then
                sLabel = "Front Torso Pleats:"
            Else
                sLabel = "Front Torso Darts:"
            End If
            sData = udtStyle.NumFTorsoDarts.ToString
            AddTableCells(oTable, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

            otempTableRow = oTable.Rows.InsertAfter(iRow)
            iRow += 1
            If udtStyle.BWaistPleats Then
                sLabel = "Back Torso Pleats:"
            Else
                sLabel = "Back Torso Darts:"
            End If
            ' The back count row follows the same rule using BWaistPleats and NumBTorsoDarts, and
            ' it is always the last row.
            sData = udtStyle.NumBTorsoDarts.ToString
            AddTableCells(oTable, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

            ' Formatting covers 4 to 6 rows.
            oTable.BeginUpdate()
            'This formats the table element within the document
            For iRows = 0 To iRow
                For iCols = 0 To iNumCols
                    oTableCell = oTable.Rows(iRows).Cells(iCols)
                    SetTableCells(oTableCell, 0.3F, Color.White)
                    ChangeCellLineStyle(oTableCell, 0)
                Next
            Next
            oTable.EndUpdate()
        Catch ex As Exception

            Const sProcName As String = NameOf(DartsSummaryTable)
            GeneralError(sProcName, ex)

        End Try

    End Sub

    ''' <summary>
    ''' Builds the general details table. It lists hemline shape and treatment, peplum and belt
    ''' options, casing, box and kick pleats with shared width and height rows, a shoulder placket
    ''' and the train block. For jackets, some pleat rows are relabelled as vents.
    ''' </summary>
    Friend Sub DetailsTable()

        Const iNumCols As Integer = 1
        Dim iRows As Integer
        Dim iCols As Integer
        Dim iRow As Integer = 0

        Try

            ' Index the new table will take once it is appended.
            Dim iElementCount As Integer = doc.Tables.Count
            'This initiates the table formulation; it must be one row and 2 columns wide.
            Dim oTable As Table = doc.Tables.Create(doc.Range.End, 1, 1)
            Dim oTableCell As TableCell = Nothing

            oTable.Rows(0).Cells.Append()

            oTable = doc.Tables(iElementCount)

            SetColumnWidth(oTable, 4) 'set col width relative to font height
            sLabel = "Hemline Shape:"
            sData = udtStyleText.HemShape
            AddTableCells(oTable, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

            ' Hem shape codes 3, 4, 5, 6, 7 and 9 add the scaled and rounded front hem depth.
            Select Case udtStyle.HemShape
                Case 3, 4, 5, 6, 7, 9
                    Dim otempTableRow As TableRow = oTable.Rows.InsertAfter(iRow)
                    iRow += 1
                    sLabel = "Hemline Shape Depth:"
                    sData = RoundNum(udtSetting.FrontHemDepth * udtGlobal.dUnits).ToString
                    AddTableCells(oTable, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)
            End Select

            Dim otempTableRowA As TableRow = oTable.Rows.InsertAfter(iRow)
            iRow += 1
            sLabel = "Hemline Treatment:"
            sData = udtStyleText.HemlineTreatment
            AddTableCells(oTable, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

            If udtStyle.HemlineTreatment = 6 Then
                otempTableRowA = oTable.Rows.InsertAfter(iRow)
                iRow += 1
                sLabel = "Godet Style:"
                sData = udtStyleText.GodetStyle
                AddTableCells(oTable, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If
            If udtStyle.HemlineTreatment > 0 Then
                ' Treatment grouping matches the skirt details table: 1 adds width and gathers, 2
                ' to 10 except 6 add width, and 6 adds godet height and width.
                Select Case udtStyle.HemlineTreatment
                    Case 1

                        otempTableRowA = oTable.Rows.InsertAfter(iRow)
                        iRow += 1
                        sLabel = "Hemline Width"
                        sData = RoundNum(udtSetting.RuffleWidth * udtGlobal.dUnits).ToString
                        AddTableCells(oTable, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

                        otempTableRowA = oTable.Rows.InsertAfter(iRow)
                        iRow += 1
                        sLabel = "Hemline Gathers"
                        sData = RoundNum(udtSetting.RuffleGathers * udtGlobal.dUnits).ToString
                        AddTableCells(oTable, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

                    Case 2, 3, 4, 5, 7, 8, 9, 10

                        otempTableRowA = oTable.Rows.InsertAfter(iRow)
                        iRow += 1
                        sLabel = "Hemline Width"
                        sData = RoundNum(udtSetting.RuffleWidth * udtGlobal.dUnits).ToString
                        AddTableCells(oTable, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

                    Case 6

                        otempTableRowA = oTable.Rows.InsertAfter(iRow)
                        iRow += 1
                        sLabel = "Godet Height"
                        sData = RoundNum(udtSetting.GodetHeight * udtGlobal.dUnits).ToString
                        AddTableCells(oTable, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

                        otempTableRowA = oTable.Rows.InsertAfter(iRow)
                        iRow += 1
                        sLabel = "Godet Width"
                        sData = RoundNum(udtSetting.GodetWidth * udtGlobal.dUnits).ToString
                        AddTableCells(oTable, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

                End Select

            End If

            ' The peplum section appears only for the style text Peplum. Each belt flag adds a Yes
            ' row, and either flag then adds belt style, taken from the MidriffStyle text, and
            ' belt width. A peplum with both belts adds five rows.
            If udtStyleText.UStyle = "Peplum" Then
                otempTableRowA = oTable.Rows.InsertAfter(iRow)
                iRow += 1
                sLabel = "Peplum Style:"
                sData = udtStyleText.PeplumStyle
                AddTableCells(oTable, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

                If udtStyle.BeltedFront Then
                    otempTableRowA = oTable.Rows.InsertAfter(iRow)
                    iRow += 1
                    sLabel = "Belted Front:"
                    sData = "Yes"
                    AddTableCells(oTable, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)
                End If
                If udtStyle.BeltedBack Then
                    otempTableRowA = oTable.Rows.InsertAfter(iRow)
                    iRow += 1
                    sLabel = "Belted Back:"
                    sData = "Yes"
                    AddTableCells(oTable, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)
                End If

                If udtStyle.BeltedFront Or udtStyle.BeltedBack Then
                    otempTableRowA = oTable.Rows.InsertAfter(iRow)
                    iRow += 1
                    sLabel = "Belt Style:"
                    sData = udtStyleText.MidriffStyle
                    AddTableCells(oTable, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

                    otempTableRowA = oTable.Rows.InsertAfter(iRow)
                    iRow += 1
                    sLabel = "Belt Width:"
                    sData = RoundNum(udtSetting.BeltWidth * udtGlobal.dUnits).ToString
                    AddTableCells(oTable, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)
                End If

            End If

            ' Casing adds a Yes row and a width row, scaled by dUnits and rounded with RoundNum.
            If udtStyle.Casing Then

                otempTableRowA = oTable.Rows.InsertAfter(iRow)
                iRow += 1
                sLabel = "Casing:"
                sData = "Yes"
                AddTableCells(oTable, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

                otempTableRowA = oTable.Rows.InsertAfter(iRow)
                iRow += 1
                sLabel = "Casing Width:"
                sData = RoundNum(udtSetting.CasingWidth * udtGlobal.dUnits).ToString
                AddTableCells(oTable, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If


            If udtStyle.CFBoxPleat Then
                otempTableRowA = oTable.Rows.InsertAfter(iRow)
                iRow += 1
                sLabel = "Center Front Box Pleat:"
                sData = "Yes"
                AddTableCells(oTable, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If
            If udtStyle.SsBoxPleat Then
                otempTableRowA = oTable.Rows.InsertAfter(iRow)
                iRow += 1

                ' Jackets relabel the side box pleat as Side Vent; every other garment type shows
                ' Side Box Pleat.
                Select Case giGarmentType

                    Case eGarmentType.Jackets
                        sLabel = "Side Vent:"
                    Case Else
                        sLabel = "Side Box Pleat:"
                End Select

                sData = "Yes"
                AddTableCells(oTable, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            If udtStyle.CbBoxPleat Then
                otempTableRowA = oTable.Rows.InsertAfter(iRow)
                iRow += 1
                sLabel = "Center Back Box Pleat:"
                sData = "Yes"
                AddTableCells(oTable, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            ' One Pleat Width row covers all three box pleat flags, written once after them.
            If udtStyle.CFBoxPleat Or udtStyle.CbBoxPleat Or udtStyle.SsBoxPleat Then
                otempTableRowA = oTable.Rows.InsertAfter(iRow)
                iRow += 1
                sLabel = "Pleat Width:"
                sData = RoundNum(udtSetting.PleatWidth * udtGlobal.dUnits).ToString
                AddTableCells(oTable, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            If udtStyle.ShoulderPlacket Then
                otempTableRowA = oTable.Rows.InsertAfter(iRow)
                iRow += 1
                sLabel = "Shoulder Placket:"
                sData = "Yes"
                AddTableCells(oTable, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If
            If udtStyle.FKickPleat Then
                otempTableRowA = oTable.Rows.InsertAfter(iRow)
                iRow += 1
                sLabel = "Front Kick Pleat:"
                sData = "Yes"
                AddTableCells(oTable, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If
            If udtStyle.BKickPleat Then
                otempTableRowA = oTable.Rows.InsertAfter(iRow)
                iRow += 1
                ' For jackets the back kick pleat reads Back Vent; other garments show Kick Pleat.
                Select Case giGarmentType

                    Case eGarmentType.Jackets
                        sLabel = "Back Vent:"
                    Case Else
                        sLabel = "Kick Pleat:"
                End Select

                sData = "Yes"
                AddTableCells(oTable, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If
            ' One height row covers both kick pleat flags, and its label depends only on
            ' giGarmentType: Back Vent Height for jackets, Kick Pleat Height otherwise.
            If udtStyle.FKickPleat Or udtStyle.BKickPleat Then
                otempTableRowA = oTable.Rows.InsertAfter(iRow)
                iRow += 1
                Select Case giGarmentType

                    Case eGarmentType.Jackets
                        sLabel = "Back Vent Height:"
                    Case Else

                        sLabel = "Kick Pleat Height:"
                End Select

                ' The height is udtSetting.KickPleatHeight scaled by dUnits and passed through
                ' RoundNum.
                sData = RoundNum(udtSetting.KickPleatHeight * udtGlobal.dUnits).ToString
                AddTableCells(oTable, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            ' The train block matches the other details tables: an optional divider row, then
            ' style, waist, hem and a CInt-rounded length.
            If udtStyle.TrainStyle > 0 Then

                If udtGuideText.IncludeImageDividers = True Then
                    otempTableRowA = oTable.Rows.InsertAfter(iRow)
                    iRow += 1
                    sLabel = "-----"
                    sData = "------"
                    AddTableCells(oTable, iRow, "TableCellDividerStyle", "TableCellDividerStyle", sLabel, sData)
                End If

                otempTableRowA = oTable.Rows.InsertAfter(iRow)
                iRow += 1
                sLabel = "Train Style:"
                sData = udtStyleText.TrainStyle
                AddTableCells(oTable, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

                otempTableRowA = oTable.Rows.InsertAfter(iRow)
                iRow += 1
                sLabel = "Train Waist:"
                sData = udtStyleText.TrainWaist
                AddTableCells(oTable, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

                otempTableRowA = oTable.Rows.InsertAfter(iRow)
                iRow += 1
                sLabel = "Train Hem:"
                sData = udtStyleText.TrainHemline
                AddTableCells(oTable, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

                otempTableRowA = oTable.Rows.InsertAfter(iRow)
                iRow += 1
                sLabel = "Train Length:"
                sData = CInt(udtSetting.TrainLength * udtGlobal.dUnits).ToString
                AddTableCells(oTable, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            ' Formatting covers every row the many optional branches produced.
            oTable.BeginUpdate()
            'This formats the table element within the document
            For iRows = 0 To iRow
                For iCols = 0 To iNumCols
                    oTableCell = oTable.Rows(iRows).Cells(iCols)
                    SetTableCells(oTableCell, 0.3F, Color.White)
                    ChangeCellLineStyle(oTableCell, 0)
                Next
            Next
            oTable.EndUpdate()
        Catch ex As Exception

            Const sProcName As String = NameOf(DetailsTable)
            GeneralError(sProcName, ex)

        End Try

    End Sub

    ''' <summary>
    ''' Builds the yoke table: front and back yoke flags first, then the yoke seam and yoke style
    ''' rows, which are always written. The table has 3 rows when one or neither flag is set and 4
    ''' when both are.
    ''' </summary>
    Friend Sub YokeStylesTable()

        Const iNumCols As Integer = 1
        Dim iRows As Integer
        Dim iCols As Integer
        Dim iRow As Integer = 0

        Try

            ' Index the new table will take once it is appended.
            Dim iElementCount As Integer = doc.Tables.Count
            'This initiates the table formulation; it must be one row and 2 columns wide.
            Dim oTable As Table = doc.Tables.Create(doc.Range.End, 1, 1)

            Dim oTableCell As TableCell = Nothing

            oTable.Rows(0).Cells.Append()

            oTable = doc.Tables(iElementCount)

            SetColumnWidth(oTable, 4) 'set col width relative to font height
            ' When FYoke is set, Front Yoke fills row 0. Otherwise Back Yoke can take row 0.
            If udtStyle.FYoke Then
                sLabel = "Front Yoke:"
                sData = "Yes"
                AddTableCells(oTable, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If
            If udtStyle.BYoke Then
                ' An extra row is inserted for Back Yoke only when Front Yoke has already used row
                ' 0. With only BYoke set, Back Yoke writes to row 0. With neither set, row 0 gets
                ' no label from this routine and the seam row follows at row 1.
                If udtStyle.FYoke Then
                    Dim otempTableRow As TableRow = oTable.Rows.InsertAfter(iRow)
                    iRow += 1
                End If
                sLabel = "Back Yoke:"
                sData = "Yes"
                AddTableCells(oTable, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            ' The seam row is always inserted after the current last row, so it lands on row 1, or
            ' on row 2 when both yoke flags are set.
            Dim otempTableRowA As TableRow = oTable.Rows.InsertAfter(iRow)
            iRow += 1
            sLabel = "Yoke Seam:"
            sData = udtStyleText.YokeSeam
            AddTableCells(oTable, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

            otempTableRowA = oTable.Rows.InsertAfter(iRow)
            iRow += 1
            sLabel = "Yoke Style:"
            sData = udtStyleText.YokeStyle
            AddTableCells(oTable, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

            ' Formatting covers 3 or 4 rows depending on the yoke flags.
            oTable.BeginUpdate()
            'This formats the table element within the document
            For iRows = 0 To iRow
                For iCols = 0 To iNumCols
                    oTableCell = oTable.Rows(iRows).Cells(iCols)
                    SetTableCells(oTableCell, 0.3F, Color.White)
                    ChangeCellLineStyle(oTableCell, 0)
                Next
            Next
            oTable.EndUpdate()
        Catch ex As Exception

            Const sProcName As String = NameOf(YokeStylesTable)
            GeneralError(sProcName, ex)

        End Try

    End Sub

End Module
