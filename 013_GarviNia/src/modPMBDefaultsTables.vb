' Builds the defaults summary document and saves it to the path in gsDefaultsRTF.
' DefaultsSummaries creates a document server, inserts a title, then appends a series of
' two-column label/value tables, one per group of default settings, each preceded by an optional
' divider and a heading. Every table builder writes through the shared doc reference, so it
' expects doc to point at the document DefaultsSummaries assigned. Each builder creates a one-row
' table at the document end, adds a second column, grows it one row at a time with lCell as the
' newest row index, and formats all cells in one batched pass. Values come from the shared
' udtDefault, udtMeas, udtSetting and udtStyle records, scaled by udtGlobal.dUnits, and each
' builder reports its own exceptions through GeneralError so the summary goes on to the next
' section.
Imports DevExpress.XtraRichEdit
Imports DevExpress.XtraRichEdit.API.Native

Module modPMBDefaultsTables
    ''' <summary>
    ''' Label text for the row being added. Every row assigns it just before AddTableCells, so a
    ''' value left over from an earlier row or table never reaches a later one.
    ''' </summary>
    Private sLabel As String
    ''' <summary>
    ''' Value text paired with sLabel, already scaled and turned into a string. Numeric rows hold
    ''' RoundNum or CInt output, while name and click rows hold plain text.
    ''' </summary>
    Private sData As String

    ''' <summary>
    ''' Builds the whole summary in a fresh document server and saves it. The Using block disposes
    ''' the server even when a helper or the save throws, and the Catch then reports the failure
    ''' through GeneralError under this method's name.
    ''' </summary>
    Friend Sub DefaultsSummaries()

        Try

            Using server As New RichEditDocumentServer
            ' doc is module-level state held outside this file. Assigning the server's document to
            ' it here is what lets every table builder below write into this same document, so it
            ' must happen before any of them runs.
            doc = server.Document
            ' While the unit is Inch, lengths set through the document API are read as inches. The
            ' unit is switched back to Document units just before the save.
            doc.Unit = DevExpress.Office.DocumentUnit.Inch

            ' Both style helpers run on the new document before the title or any table is
            ' inserted.
            Call modWordStyles.AddParagraphStyles()
            Call modWordStyles.AddCharacterStyles()

            ' Title heading. It passes a different style name and level from the section headings
            ' below, which all pass "StepLabel" with level 1.
            Call modWordProcessor.InsertHeader("SectionTitle", 2, 0, "", "Defaults Summary")

            ' The same flag governs every divider in this method, so either every section gets a
            ' divider with the same arguments (4, 25) or none does. The optional Notes section
            ' follows the same rule.
            If udtGuideText.IncludeSectionDividers Then
                Call modWordProcessor.InsertSectionDivider(4, 25)
            End If

            ' The header table with chart and garment type comes straight after the title and its
            ' optional divider, with no heading of its own.
            Call CreateDefaultsHeaderTable()

            If udtGuideText.IncludeSectionDividers Then
                Call modWordProcessor.InsertSectionDivider(4, 25)
            End If
            ' Every section follows one order: optional divider, StepLabel heading, one line feed,
            ' then the table. The builder creates its table at doc.Range.End, so the table lands
            ' after the line feed.
            Call modWordProcessor.InsertHeader("StepLabel", 1, 0, "", "General")
            Call modWordProcessor.AppendLineFeedText(1)
            ' When GeneralDefaultsTable throws, its own Catch reports the error and control comes
            ' back here, so the later sections are still written and the document is still saved.
            Call GeneralDefaultsTable()

            If udtGuideText.IncludeSectionDividers Then
                Call modWordProcessor.InsertSectionDivider(4, 25)
            End If
            Call modWordProcessor.InsertHeader("StepLabel", 1, 0, "", "Sleeves")
            Call modWordProcessor.AppendLineFeedText(1)
            ' SleevesDefaultsTable reads udtDefault, udtGlobal and udtGuideText and changes none
            ' of them, so moving it within this sequence does not alter its output.
            Call SleevesDefaultsTable()

            If udtGuideText.IncludeSectionDividers Then
                Call modWordProcessor.InsertSectionDivider(4, 25)
            End If
            Call modWordProcessor.InsertHeader("StepLabel", 1, 0, "", "Pockets")
            Call modWordProcessor.AppendLineFeedText(1)
            Call PocketsDefaultsTable()

            If udtGuideText.IncludeSectionDividers Then
                Call modWordProcessor.InsertSectionDivider(4, 25)
            End If
            Call modWordProcessor.InsertHeader("StepLabel", 1, 0, "", "Darts")
            Call modWordProcessor.AppendLineFeedText(1)
            ' DartsDefaultsTable stores a name on udtDefault.BackShoulderDartName before building
            ' its table, so any code that runs after this call sees the updated name.
            Call DartsDefaultsTable()

            If udtGuideText.IncludeSectionDividers Then
                Call modWordProcessor.InsertSectionDivider(4, 25)
            End If
            Call modWordProcessor.InsertHeader("StepLabel", 1, 0, "", "Pants/Skirts")
            Call modWordProcessor.AppendLineFeedText(1)
            ' PantsSkirtsDefaultsTable is the only builder in this module that reads udtStyle, for
            ' its optional Wild Cut row.
            Call PantsSkirtsDefaultsTable()

            If udtGuideText.IncludeSectionDividers Then
                Call modWordProcessor.InsertSectionDivider(4, 25)
            End If
            Call modWordProcessor.InsertHeader("StepLabel", 1, 0, "", "Hems/Lengths")
            Call modWordProcessor.AppendLineFeedText(1)
            ' HemLengthsDefaultsTable also writes the skirt, sheath, sleeve and pant length names
            ' onto udtDefault through SetDefaultLengths before it builds its table.
            Call HemLengthsDefaultsTable()

            If udtGuideText.IncludeSectionDividers Then
                Call modWordProcessor.InsertSectionDivider(4, 25)
            End If
            Call modWordProcessor.InsertHeader("StepLabel", 1, 0, "", "Overlay Settings")
            Call modWordProcessor.AppendLineFeedText(1)
            Call OverlayDefaultsTable()

            ' VB string comparison treats Nothing and an empty string as equal. As a result, notes
            ' that are either Nothing or "" skip the whole Notes section, including its divider.
            If udtDefault.FitNotes <> vbNullString Then
                If udtGuideText.IncludeSectionDividers Then
                    Call modWordProcessor.InsertSectionDivider(4, 25)
                End If
                Call modWordProcessor.InsertHeader("StepLabel", 1, 0, "", "Notes")
                ' The notes go in as an indented paragraph and not as a table, so none of the
                ' table formatting applies to them.
                Call modWordProcessor.AppendIndentedParagraphText(udtDefault.FitNotes, False)
            End If

            ' One trailing line feed closes the document, whether the last section written is
            ' Overlay or Notes.
            Call modWordProcessor.AppendLineFeedText(1)
            ' Restores the document's own unit before saving, undoing the Inch setting made at the
            ' start.
            doc.Unit = DevExpress.Office.DocumentUnit.Document
            ' Writes the document in OpenXml format to the path held in gsDefaultsRTF. The server
            ' is disposed when the Using block ends straight after.
            server.SaveDocument(gsDefaultsRTF, DocumentFormat.OpenXml)

            End Using
        Catch Ex As Exception
            ' The current method's name is read by reflection so the error report names where the
            ' failure happened. The same two lines close every builder in this module.
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, Ex)
        End Try
    End Sub

    ''' <summary>
    ''' Builds the two-row header table with the chart name and the garment type text. Like every
    ''' builder here, it creates a one-row, one-column table, appends a second column, adds rows
    ''' with InsertAfter while lCell tracks the newest row, and formats every cell at the end. Here
    ''' lCell ends at 1, so rows 0 and 1 in columns 0 and 1 are formatted.
    ''' </summary>
    Friend Sub CreateDefaultsHeaderTable()

        ' Index of the newest row filled so far. It ends up as the highest row index the
        ' formatting loop visits.
        Dim lCell As Integer
        Dim lMaxCell As Integer
        ' Highest column index. Each table has two columns, label and value, so the inner loop
        ' runs 0 to 1.
        Dim lCol As Integer = 1

        Try

            ' The garment type code is turned into display text before the table is created, so a
            ' failure there leaves no partial table behind.
            Dim sGarType As String = GetGarmentType(udtDefault.GarmentType)
            Dim tableIndex As Integer

            ' Recorded before Create. The new table goes after all existing content and so becomes
            ' the collection entry at this count; for example, with two tables already present the
            ' count is 2 and the new table is doc.Tables(2).
            tableIndex = doc.Tables.Count

            ' Created with one row and one column at doc.Range.End, that is, after everything
            ' inserted so far.
            Dim table As Table = doc.Tables.Create(doc.Range.End, 1, 1)
            Dim Cell As TableCell = Nothing

            ' Appending a cell to the only row gives the table its second column, which the
            ' label/value pairs and the column loop bound of 1 both depend on.
            table.Rows(0).Cells.Append()

            ' Reads the table back from the collection at the recorded index. This lands on the
            ' table just created only because that table was inserted after every existing one.
            table = doc.Tables(tableIndex)

            ' Every builder passes the same value 4 here, so all summary tables share this
            ' setting.
            SetColumnWidth(table, 4)

            lCell = 0

            sLabel = "Chart:"
            sData = udtMeas.ChartName
            ' Row 0 already exists from Create, so the first pair is written into it without
            ' inserting a row.
            AddTableCells(table, lCell, "StepLabel", "TableBodyStyle", sLabel, sData)

            ' InsertAfter(lCell) adds a row below the newest one, and lCell is then advanced to
            ' point at it. The next AddTableCells must use the advanced index, or it would
            ' overwrite the row just filled.
            Dim Row As TableRow = table.Rows.InsertAfter(lCell)
            lCell += 1

            sLabel = "Garment Type:"
            sData = sGarType
            AddTableCells(table, lCell, "StepLabel", "TableBodyStyle", sLabel, sData)

            ' BeginUpdate and EndUpdate bracket the formatting pass so the per-cell changes are
            ' applied as one batch and not as one layout update per cell.
            table.BeginUpdate()

            ' The row count no longer changes after this point, so lMaxCell is fixed: rows run
            ' from 0 to lCell, one more row than lCell's value.
            lMaxCell = lCell
            For i As Integer = 0 To lMaxCell
                For ii As Integer = 0 To lCol
                    Cell = table.Rows(i).Cells(ii)
                    ' Every cell, label and value alike, receives the same 0.3 and Color.White
                    ' arguments and line style 0. A change here changes every row of the table.
                    Call SetTableCells(Cell, 0.3, Color.White)
                    Call ChangeCellLineStyle(Cell, 0)
                Next ii
            Next i

            table.EndUpdate()

        Catch Ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, Ex)
        End Try
    End Sub

    ''' <summary>
    ''' Builds the general table: allowances, then ease, neckline, shoulder and side-point values,
    ''' with an optional dashed divider row between groups. The row count depends on garment type,
    ''' ZeroEase and IncludeImageDividers. For example, garment type 1 with ZeroEase off and no
    ''' dividers gives 1 + 4 + 6 + 2 + 4 = 17 rows, so lCell ends at 16 and the formatting loop
    ''' covers rows 0 to 16.
    ''' </summary>
    Friend Sub GeneralDefaultsTable()

        Dim lCell As Integer
        Dim lMaxCell As Integer
        Dim lCol As Integer = 1

        Try

            Dim tableIndex As Integer

            tableIndex = doc.Tables.Count

            ' Same construction as the header table: one row and one column at the document end,
            ' then a second column appended and the table read back by its recorded index.
            Dim table As Table = doc.Tables.Create(doc.Range.End, 1, 1)
            Dim Cell As TableCell = Nothing

            table.Rows(0).Cells.Append()

            table = doc.Tables(tableIndex)

            SetColumnWidth(table, 4)

            lCell = 0

            ' Garment type 1 shows only the seam allowance. Any other code also adds the hem
            ' allowance and facing width rows, so those two rows appear for every type except 1.
            Select Case udtDefault.GarmentType

                Case 1
                    sLabel = "Seam Allowance:"
                    ' Both branches take the seam text from GetSeamsByUnits instead of scaling a
                    ' field here, so this row may differ in format from the RoundNum rows.
                    sData = GetSeamsByUnits()
                    Call AddTableCells(table, lCell, "StepLabel", "TableBodyStyle", sLabel, sData)

                Case Else
                    sLabel = "Seam Allowance:"
                    sData = GetSeamsByUnits()
                    Call AddTableCells(table, lCell, "StepLabel", "TableBodyStyle", sLabel, sData)

                    Dim Row As TableRow = table.Rows.InsertAfter(lCell)
                    lCell += 1

                    sLabel = "Hem Allowance:"
                    ' Hem and facing come from udtSetting and not udtDefault, but use the same
                    ' dUnits factor. A stored 1.5 with dUnits 2 is passed to RoundNum as 3.
                    sData = RoundNum(udtSetting.HemWidth * udtGlobal.dUnits).ToString
                    Call AddTableCells(table, lCell, "StepLabel", "TableBodyStyle", sLabel, sData)

                    Row = table.Rows.InsertAfter(lCell)
                    lCell += 1

                    sLabel = "Facing Width:"
                    sData = RoundNum(udtSetting.FacingWidth * udtGlobal.dUnits).ToString
                    Call AddTableCells(table, lCell, "StepLabel", "TableBodyStyle", sLabel, sData)

            End Select

            ' Divider rows are real table rows. They advance lCell like data rows, so the
            ' formatting loop reaches them too; both cells use TableCellDividerStyle and hold
            ' dashes in place of a label and a value.
            If udtGuideText.IncludeImageDividers Then
                Dim Row As TableRow = table.Rows.InsertAfter(lCell)
                lCell += 1
                sLabel = "-----"
                sData = "------"
                Call AddTableCells(table, lCell, "TableCellDividerStyle", "TableCellDividerStyle", sLabel, sData)
            End If

            Dim Row2 As TableRow = table.Rows.InsertAfter(lCell)
            lCell += 1

            sLabel = "Chest Ease:"
            ' Each ease row multiplies its stored value by dUnits, rounds the result with RoundNum
            ' and shows it as text.
            sData = RoundNum(udtDefault.ChestEase * udtGlobal.dUnits).ToString
            Call AddTableCells(table, lCell, "StepLabel", "TableBodyStyle", sLabel, sData)

            Dim Row3 As TableRow = table.Rows.InsertAfter(lCell)
            lCell += 1

            sLabel = "Waist Ease:"
            sData = RoundNum(udtDefault.WaistEase * udtGlobal.dUnits).ToString
            Call AddTableCells(table, lCell, "StepLabel", "TableBodyStyle", sLabel, sData)

            Dim Row4 As TableRow = table.Rows.InsertAfter(lCell)
            lCell += 1

            sLabel = "Hip Ease:"
            sData = RoundNum(udtDefault.HipEase * udtGlobal.dUnits).ToString
            Call AddTableCells(table, lCell, "StepLabel", "TableBodyStyle", sLabel, sData)

            Dim Row5 As TableRow = table.Rows.InsertAfter(lCell)
            lCell += 1

            sLabel = "Crotch Ease:"
            sData = RoundNum(udtDefault.CrotchEase * udtGlobal.dUnits).ToString
            Call AddTableCells(table, lCell, "StepLabel", "TableBodyStyle", sLabel, sData)

            ' The Zero Ease row appears only when the flag is set, and then it always reads Yes.
            ' When the flag is off, no row is added; there is no No row.
            If udtDefault.ZeroEase Then
                Dim Row6 As TableRow = table.Rows.InsertAfter(lCell)
                lCell += 1

                sLabel = "Zero Ease:"
                sData = "Yes"
                Call AddTableCells(table, lCell, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            If udtGuideText.IncludeImageDividers Then
                Dim Row As TableRow = table.Rows.InsertAfter(lCell)
                lCell += 1
                sLabel = "-----"
                sData = "------"
                Call AddTableCells(table, lCell, "TableCellDividerStyle", "TableCellDividerStyle", sLabel, sData)
            End If

            Dim Row7 As TableRow = table.Rows.InsertAfter(lCell)
            lCell += 1

            sLabel = "Front Neck Depth:"
            ' The neckline group has six rows, each a udtDefault field scaled and rounded the same
            ' way as the ease rows.
            sData = RoundNum(udtDefault.FNeckDepth * udtGlobal.dUnits).ToString
            Call AddTableCells(table, lCell, "StepLabel", "TableBodyStyle", sLabel, sData)

            Dim Row8 As TableRow = table.Rows.InsertAfter(lCell)
            lCell += 1

            sLabel = "Back Neck Depth:"
            sData = RoundNum(udtDefault.BNeckDepth * udtGlobal.dUnits).ToString
            Call AddTableCells(table, lCell, "StepLabel", "TableBodyStyle", sLabel, sData)

            Dim Row9 As TableRow = table.Rows.InsertAfter(lCell)
            lCell += 1

            sLabel = "Neckline Split:"
            sData = RoundNum(udtDefault.NeckSplit * udtGlobal.dUnits).ToString
            Call AddTableCells(table, lCell, "StepLabel", "TableBodyStyle", sLabel, sData)

            Dim Row10 As TableRow = table.Rows.InsertAfter(lCell)
            lCell += 1

            sLabel = "Neck Width:"
            sData = RoundNum(udtDefault.NeckWidth * udtGlobal.dUnits).ToString
            Call AddTableCells(table, lCell, "StepLabel", "TableBodyStyle", sLabel, sData)

            Dim Row11 As TableRow = table.Rows.InsertAfter(lCell)
            lCell += 1

            sLabel = "Neck Point:"
            sData = RoundNum(udtDefault.NeckPoint * udtGlobal.dUnits).ToString
            Call AddTableCells(table, lCell, "StepLabel", "TableBodyStyle", sLabel, sData)

            Dim Row12 As TableRow = table.Rows.InsertAfter(lCell)
            lCell += 1

            sLabel = "Collar Width:"
            sData = RoundNum(udtDefault.CollarWidth * udtGlobal.dUnits).ToString
            Call AddTableCells(table, lCell, "StepLabel", "TableBodyStyle", sLabel, sData)

            If udtGuideText.IncludeImageDividers Then
                Dim Row As TableRow = table.Rows.InsertAfter(lCell)
                lCell += 1
                sLabel = "-----"
                sData = "------"
                Call AddTableCells(table, lCell, "TableCellDividerStyle", "TableCellDividerStyle", sLabel, sData)
            End If

            Dim Row13 As TableRow = table.Rows.InsertAfter(lCell)
            lCell += 1

            sLabel = "Shoulder Height:"
            sData = RoundNum(udtDefault.ShoulderHeight * udtGlobal.dUnits).ToString
            Call AddTableCells(table, lCell, "StepLabel", "TableBodyStyle", sLabel, sData)

            Dim Row14 As TableRow = table.Rows.InsertAfter(lCell)
            lCell += 1

            sLabel = "Shoulder Point:"
            sData = RoundNum(udtDefault.ShoulderPoint * udtGlobal.dUnits).ToString
            Call AddTableCells(table, lCell, "StepLabel", "TableBodyStyle", sLabel, sData)

            If udtGuideText.IncludeImageDividers Then
                Dim Row As TableRow = table.Rows.InsertAfter(lCell)
                lCell += 1
                sLabel = "-----"
                sData = "------"
                Call AddTableCells(table, lCell, "TableCellDividerStyle", "TableCellDividerStyle", sLabel, sData)
            End If

            Dim Row15 As TableRow = table.Rows.InsertAfter(lCell)
            lCell += 1

            sLabel = "Armhole Depth:"
            ' The Armhole Depth label shows the ArmDrop field.
            sData = RoundNum(udtDefault.ArmDrop * udtGlobal.dUnits).ToString
            Call AddTableCells(table, lCell, "StepLabel", "TableBodyStyle", sLabel, sData)

            Dim Row16 As TableRow = table.Rows.InsertAfter(lCell)
            lCell += 1

            sLabel = "Side Arm Point:"
            sData = RoundNum(udtDefault.SideArmPoint * udtGlobal.dUnits).ToString
            Call AddTableCells(table, lCell, "StepLabel", "TableBodyStyle", sLabel, sData)

            Dim Row17 As TableRow = table.Rows.InsertAfter(lCell)
            lCell += 1

            sLabel = "Side Waist Point:"
            sData = RoundNum(udtDefault.SideWaistPoint * udtGlobal.dUnits).ToString
            Call AddTableCells(table, lCell, "StepLabel", "TableBodyStyle", sLabel, sData)

            Dim Row18 As TableRow = table.Rows.InsertAfter(lCell)
            lCell += 1

            sLabel = "Side Hip Point:"
            sData = RoundNum(udtDefault.SideHipPoint * udtGlobal.dUnits).ToString
            Call AddTableCells(table, lCell, "StepLabel", "TableBodyStyle", sLabel, sData)

            table.BeginUpdate()

            ' With dividers on and ZeroEase on for a type other than 1, the rows are 3 + 1 + 5 + 1
            ' + 6 + 1 + 2 + 1 + 4 = 24. lCell is then 23, and the loop visits 24 rows in 2
            ' columns.
            lMaxCell = lCell
            For i As Integer = 0 To lMaxCell
                For ii As Integer = 0 To lCol
                    Cell = table.Rows(i).Cells(ii)
                    Call SetTableCells(Cell, 0.3, Color.White)
                    Call ChangeCellLineStyle(Cell, 0)
                Next ii
            Next i

            table.EndUpdate()

        Catch Ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, Ex)
        End Try
    End Sub

    ''' <summary>
    ''' Builds the sleeve table: six scaled measurement rows, an optional divider, then four rows
    ''' for the front and back arm offsets in clicks. Each offset always adds exactly one row, with
    ''' its label chosen from the value's sign. Without a divider the table has 10 rows (lCell 9);
    ''' with one it has 11.
    ''' </summary>
    Friend Sub SleevesDefaultsTable()

        Dim lCell As Integer
        Dim lMaxCell As Integer
        Dim lCol As Integer = 1

        Try

            Dim tableIndex As Integer

            tableIndex = doc.Tables.Count

            Dim table As Table = doc.Tables.Create(doc.Range.End, 1, 1)
            Dim Cell As TableCell = Nothing

            table.Rows(0).Cells.Append()

            table = doc.Tables(tableIndex)

            SetColumnWidth(table, 4)

            lCell = 0

            sLabel = "Sleeve Hem Allowance:"
            ' The sleeve hem row and the five rows after it are udtDefault fields multiplied by
            ' dUnits and rounded with RoundNum.
            sData = RoundNum(udtDefault.SleeveHemWidth * udtGlobal.dUnits).ToString
            Call AddTableCells(table, lCell, "StepLabel", "TableBodyStyle", sLabel, sData)

            Dim Row As TableRow = table.Rows.InsertAfter(lCell)
            lCell += 1

            sLabel = "Elbow Depth:"
            sData = RoundNum(udtDefault.SleeveElbowDepth * udtGlobal.dUnits).ToString
            Call AddTableCells(table, lCell, "StepLabel", "TableBodyStyle", sLabel, sData)

            Row = table.Rows.InsertAfter(lCell)
            lCell += 1

            sLabel = "Elbow Circumference:"
            sData = RoundNum(udtDefault.SleeveElbowCir * udtGlobal.dUnits).ToString
            Call AddTableCells(table, lCell, "StepLabel", "TableBodyStyle", sLabel, sData)

            Row = table.Rows.InsertAfter(lCell)
            lCell += 1

            sLabel = "Sleeve Cap Height:"
            sData = RoundNum(udtDefault.SleeveCapHeight * udtGlobal.dUnits).ToString
            Call AddTableCells(table, lCell, "StepLabel", "TableBodyStyle", sLabel, sData)

            Row = table.Rows.InsertAfter(lCell)
            lCell += 1

            sLabel = "Sleeve Cuff Width:"
            sData = RoundNum(udtDefault.SleeveCuffWidth * udtGlobal.dUnits).ToString
            Call AddTableCells(table, lCell, "StepLabel", "TableBodyStyle", sLabel, sData)

            Row = table.Rows.InsertAfter(lCell)
            lCell += 1

            sLabel = "Sleeve Cuff Length:"
            sData = RoundNum(udtDefault.SleeveCuffLength * udtGlobal.dUnits).ToString
            Call AddTableCells(table, lCell, "StepLabel", "TableBodyStyle", sLabel, sData)

            If udtGuideText.IncludeImageDividers Then
                Dim Row18 As TableRow = table.Rows.InsertAfter(lCell)
                lCell += 1
                sLabel = "-----"
                sData = "------"
                Call AddTableCells(table, lCell, "TableCellDividerStyle", "TableCellDividerStyle", sLabel, sData)
            End If

            ' Zero, positive and negative each pick a different label for the single row. A
            ' positive FChestLevel reads Front Arm Up, a negative one Front Arm Down, and zero
            ' reads Front Arm Up/Down with a fixed "0 clicks".
            If udtDefault.FChestLevel <> 0 Then
                If (udtDefault.FChestLevel > 0) Then
                    Row = table.Rows.InsertAfter(lCell)
                    lCell += 1

                    sLabel = "Front Arm Up:"
                    ' The raw value is concatenated without scaling or rounding, and a negative
                    ' value keeps its sign: -3 shows as "-3 clicks" under the Down label.
                    sData = udtDefault.FChestLevel & " clicks"
                    Call AddTableCells(table, lCell, "StepLabel", "TableBodyStyle", sLabel, sData)

                Else
                    Row = table.Rows.InsertAfter(lCell)
                    lCell += 1

                    sLabel = "Front Arm Down:"
                    sData = udtDefault.FChestLevel & " clicks"
                    Call AddTableCells(table, lCell, "StepLabel", "TableBodyStyle", sLabel, sData)
                End If
            Else
                Row = table.Rows.InsertAfter(lCell)
                lCell += 1

                sLabel = "Front Arm Up/Down:"
                sData = "0 clicks"
                Call AddTableCells(table, lCell, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            ' For the front width, a positive value is labelled Left and a negative one Right.
            If udtDefault.FChestWidth <> 0 Then
                If (udtDefault.FChestWidth > 0) Then
                    Row = table.Rows.InsertAfter(lCell)
                    lCell += 1

                    sLabel = "Front Arm Left:"
                    sData = udtDefault.FChestWidth & " clicks"
                    Call AddTableCells(table, lCell, "StepLabel", "TableBodyStyle", sLabel, sData)
                Else
                    Row = table.Rows.InsertAfter(lCell)
                    lCell += 1

                    sLabel = "Front Arm Right:"
                    sData = udtDefault.FChestWidth & " clicks"
                    Call AddTableCells(table, lCell, "StepLabel", "TableBodyStyle", sLabel, sData)
                End If
            Else
                Row = table.Rows.InsertAfter(lCell)
                lCell += 1

                sLabel = "Front Arm Left/Right:"
                sData = "0 clicks"
                Call AddTableCells(table, lCell, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            ' The back level follows the same sign rule as the front level: positive is Up,
            ' negative is Down, zero is Up/Down.
            If udtDefault.BChestLevel <> 0 Then
                If (udtDefault.BChestLevel > 0) Then
                    Row = table.Rows.InsertAfter(lCell)
                    lCell += 1

                    sLabel = "Back Arm Up:"
                    sData = udtDefault.BChestLevel & " clicks"
                    Call AddTableCells(table, lCell, "StepLabel", "TableBodyStyle", sLabel, sData)

                Else
                    Row = table.Rows.InsertAfter(lCell)
                    lCell += 1

                    sLabel = "Back Arm Down:"
                    sData = udtDefault.BChestLevel & " clicks"
                    Call AddTableCells(table, lCell, "StepLabel", "TableBodyStyle", sLabel, sData)
                End If
            Else
                Row = table.Rows.InsertAfter(lCell)
                lCell += 1

                sLabel = "Back Arm Up/Down:"
                sData = "0 clicks"
                Call AddTableCells(table, lCell, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            ' For the back width the mapping runs the other way from the front: a positive
            ' BChestWidth is labelled Right and a negative one Left.
            If udtDefault.BChestWidth <> 0 Then
                If (udtDefault.BChestWidth > 0) Then
                    Row = table.Rows.InsertAfter(lCell)
                    lCell += 1

                    sLabel = "Back Arm Right:"
                    sData = udtDefault.BChestWidth & " clicks"
                    Call AddTableCells(table, lCell, "StepLabel", "TableBodyStyle", sLabel, sData)

                Else
                    Row = table.Rows.InsertAfter(lCell)
                    lCell += 1

                    sLabel = "Back Arm Left:"
                    sData = udtDefault.BChestWidth & " clicks"
                    Call AddTableCells(table, lCell, "StepLabel", "TableBodyStyle", sLabel, sData)
                End If
            Else
                Row = table.Rows.InsertAfter(lCell)
                lCell += 1

                sLabel = "Back Arm Left/Right:"
                sData = "0 clicks"
                Call AddTableCells(table, lCell, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            table.BeginUpdate()

            ' lCell is 9 without a divider and 10 with one, because the four offset rows are
            ' always added.
            lMaxCell = lCell
            For i As Integer = 0 To lMaxCell
                For ii As Integer = 0 To lCol
                    Cell = table.Rows(i).Cells(ii)
                    Call SetTableCells(Cell, 0.3, Color.White)
                    Call ChangeCellLineStyle(Cell, 0)
                Next ii
            Next i

            table.EndUpdate()

        Catch Ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, Ex)
        End Try
    End Sub

    ''' <summary>
    ''' Builds the fixed three-row pocket table. lCell ends at 2, so the formatting loop covers rows
    ''' 0 to 2 in both columns.
    ''' </summary>
    Friend Sub PocketsDefaultsTable()

        Dim lCell As Integer
        Dim lMaxCell As Integer
        Dim lCol As Integer = 1

        Try

            Dim tableIndex As Integer

            tableIndex = doc.Tables.Count

            Dim table As Table = doc.Tables.Create(doc.Range.End, 1, 1)
            Dim Cell As TableCell = Nothing

            table.Rows(0).Cells.Append()

            table = doc.Tables(tableIndex)

            SetColumnWidth(table, 4)

            lCell = 0

            sLabel = "Pocket Opening:"
            sData = RoundNum(udtDefault.PktOpen * udtGlobal.dUnits).ToString
            Call AddTableCells(table, lCell, "StepLabel", "TableBodyStyle", sLabel, sData)

            Dim Row As TableRow = table.Rows.InsertAfter(lCell)
            lCell += 1

            sLabel = "Pocket Depth:"
            sData = RoundNum(udtDefault.PktDepth * udtGlobal.dUnits).ToString
            Call AddTableCells(table, lCell, "StepLabel", "TableBodyStyle", sLabel, sData)

            Row = table.Rows.InsertAfter(lCell)
            lCell += 1

            sLabel = "Pocket Bag:"
            ' The Pocket Bag row shows the BagDepth field.
            sData = RoundNum(udtDefault.BagDepth * udtGlobal.dUnits).ToString
            Call AddTableCells(table, lCell, "StepLabel", "TableBodyStyle", sLabel, sData)

            table.BeginUpdate()

            lMaxCell = lCell
            For i As Integer = 0 To lMaxCell
                For ii As Integer = 0 To lCol
                    Cell = table.Rows(i).Cells(ii)
                    Call SetTableCells(Cell, 0.3, Color.White)
                    Call ChangeCellLineStyle(Cell, 0)
                Next ii
            Next i

            table.EndUpdate()

        Catch Ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, Ex)
        End Try
    End Sub

    ''' <summary>
    ''' Builds the dart table: five dart lengths, the override and dart point rows, three dart
    ''' positions, four dart counts and the back shoulder dart name, with an optional divider
    ''' between groups. Without dividers it has 16 rows (lCell 15); with all three dividers it has
    ''' 19.
    ''' </summary>
    Friend Sub DartsDefaultsTable()

        Dim lCell As Integer
        Dim lMaxCell As Integer
        Dim lCol As Integer = 1

        Try

            ' The name is stored on the shared udtDefault before the table is built. The last row
            ' then reads it back from there, and the record keeps the current name after this
            ' call.
            udtDefault.BackShoulderDartName = GetDefaultBackShoulderDartName()

            Dim tableIndex As Integer

            tableIndex = doc.Tables.Count

            Dim table As Table = doc.Tables.Create(doc.Range.End, 1, 1)
            Dim Cell As TableCell = Nothing

            table.Rows(0).Cells.Append()

            table = doc.Tables(tableIndex)

            SetColumnWidth(table, 4)

            lCell = 0

            sLabel = "Upper Front Dart Length:"
            sData = RoundNum(udtDefault.UFDartLength * udtGlobal.dUnits).ToString
            Call AddTableCells(table, lCell, "StepLabel", "TableBodyStyle", sLabel, sData)

            Dim Row As TableRow = table.Rows.InsertAfter(lCell)
            lCell += 1

            sLabel = "Lower Front Dart Length:"
            sData = RoundNum(udtDefault.LFDartLength * udtGlobal.dUnits).ToString
            Call AddTableCells(table, lCell, "StepLabel", "TableBodyStyle", sLabel, sData)

            Row = table.Rows.InsertAfter(lCell)
            lCell += 1

            sLabel = "Upper Back Dart Length:"
            sData = RoundNum(udtDefault.UBDartLength * udtGlobal.dUnits).ToString
            Call AddTableCells(table, lCell, "StepLabel", "TableBodyStyle", sLabel, sData)

            Row = table.Rows.InsertAfter(lCell)
            lCell += 1

            sLabel = "Lower Back Dart Length:"
            sData = RoundNum(udtDefault.LBDartLength * udtGlobal.dUnits).ToString
            Call AddTableCells(table, lCell, "StepLabel", "TableBodyStyle", sLabel, sData)

            Row = table.Rows.InsertAfter(lCell)
            lCell += 1

            sLabel = "Back Shoulder Dart Length:"
            sData = RoundNum(udtDefault.BShoulderDartLength * udtGlobal.dUnits).ToString
            Call AddTableCells(table, lCell, "StepLabel", "TableBodyStyle", sLabel, sData)

            If udtGuideText.IncludeImageDividers Then
                Dim row18 As TableRow = table.Rows.InsertAfter(lCell)
                lCell += 1
                sLabel = "-----"
                sData = "------"
                Call AddTableCells(table, lCell, "TableCellDividerStyle", "TableCellDividerStyle", sLabel, sData)
            End If

            Row = table.Rows.InsertAfter(lCell)
            lCell += 1

            sLabel = "Dart Override:"
            sData = RoundNum(udtDefault.DartOverride * udtGlobal.dUnits).ToString
            Call AddTableCells(table, lCell, "StepLabel", "TableBodyStyle", sLabel, sData)

            Row = table.Rows.InsertAfter(lCell)
            lCell += 1

            sLabel = "Dart Point Vertical:"
            ' The Dart Point Vertical and Horizontal rows show the BustDepth and BustPoint fields.
            sData = RoundNum(udtDefault.BustDepth * udtGlobal.dUnits).ToString
            Call AddTableCells(table, lCell, "StepLabel", "TableBodyStyle", sLabel, sData)

            Row = table.Rows.InsertAfter(lCell)
            lCell += 1

            sLabel = "Dart Point Horizontal:"
            sData = RoundNum(udtDefault.BustPoint * udtGlobal.dUnits).ToString
            Call AddTableCells(table, lCell, "StepLabel", "TableBodyStyle", sLabel, sData)

            If udtGuideText.IncludeImageDividers Then
                Dim row18 As TableRow = table.Rows.InsertAfter(lCell)
                lCell += 1
                sLabel = "-----"
                sData = "------"
                Call AddTableCells(table, lCell, "TableCellDividerStyle", "TableCellDividerStyle", sLabel, sData)
            End If

            Row = table.Rows.InsertAfter(lCell)
            lCell += 1

            sLabel = "Back Torso Dart Position:"
            sData = RoundNum(udtDefault.BTorsoDartPosition * udtGlobal.dUnits).ToString
            Call AddTableCells(table, lCell, "StepLabel", "TableBodyStyle", sLabel, sData)

            Row = table.Rows.InsertAfter(lCell)
            lCell += 1

            sLabel = "Front Dart Position:"
            sData = RoundNum(udtDefault.FDartPosition * udtGlobal.dUnits).ToString
            Call AddTableCells(table, lCell, "StepLabel", "TableBodyStyle", sLabel, sData)

            Row = table.Rows.InsertAfter(lCell)
            lCell += 1

            sLabel = "Back Dart Position:"
            sData = RoundNum(udtDefault.BDartPosition * udtGlobal.dUnits).ToString
            Call AddTableCells(table, lCell, "StepLabel", "TableBodyStyle", sLabel, sData)

            If udtGuideText.IncludeImageDividers Then
                Dim row18 As TableRow = table.Rows.InsertAfter(lCell)
                lCell += 1
                sLabel = "-----"
                sData = "------"
                Call AddTableCells(table, lCell, "TableCellDividerStyle", "TableCellDividerStyle", sLabel, sData)
            End If

            Row = table.Rows.InsertAfter(lCell)
            lCell += 1

            sLabel = "Num Front Torso Darts:"
            ' The dart counts are shown unscaled through ToString, with no dUnits factor and no
            ' rounding.
            sData = udtDefault.NumFTorsoDarts.ToString
            Call AddTableCells(table, lCell, "StepLabel", "TableBodyStyle", sLabel, sData)

            Row = table.Rows.InsertAfter(lCell)
            lCell += 1

            sLabel = "Num Back Torso Darts:"
            sData = udtDefault.NumBTorsoDarts.ToString
            Call AddTableCells(table, lCell, "StepLabel", "TableBodyStyle", sLabel, sData)

            Row = table.Rows.InsertAfter(lCell)
            lCell += 1

            sLabel = "Num Lower Front Darts:"
            ' The Lower Front and Lower Back rows read the NumFWaistDarts and NumBWaistDarts
            ' fields.
            sData = udtDefault.NumFWaistDarts.ToString
            Call AddTableCells(table, lCell, "StepLabel", "TableBodyStyle", sLabel, sData)

            Row = table.Rows.InsertAfter(lCell)
            lCell += 1

            sLabel = "Num Lower Back Darts:"
            sData = udtDefault.NumBWaistDarts.ToString
            Call AddTableCells(table, lCell, "StepLabel", "TableBodyStyle", sLabel, sData)

            Row = table.Rows.InsertAfter(lCell)
            lCell += 1

            sLabel = "Upper Back Dart:"
            ' The last row shows the name GetDefaultBackShoulderDartName produced at the start of
            ' this method.
            sData = udtDefault.BackShoulderDartName
            Call AddTableCells(table, lCell, "StepLabel", "TableBodyStyle", sLabel, sData)

            table.BeginUpdate()

            lMaxCell = lCell
            For i As Integer = 0 To lMaxCell
                For ii As Integer = 0 To lCol
                    Cell = table.Rows(i).Cells(ii)
                    Call SetTableCells(Cell, 0.3, Color.White)
                    Call ChangeCellLineStyle(Cell, 0)
                Next ii
            Next i

            table.EndUpdate()

        Catch Ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, Ex)
        End Try
    End Sub

    ''' <summary>
    ''' Builds the pants and skirts table: movement, drop and crotch extension rows, an optional
    ''' Wild Cut row, the crotch cut name, waist, hip, knee and flare values, then four crotch
    ''' offset rows in clicks. In the plainest case, with no Wild Cut and no dividers, it has 7 + 1
    ''' + 11 + 4 = 23 rows, so lCell ends at 22.
    ''' </summary>
    Friend Sub PantsSkirtsDefaultsTable()

        Dim lCell As Integer
        Dim lMaxCell As Integer
        Dim lCol As Integer = 1

        Try

            Dim tableIndex As Integer

            tableIndex = doc.Tables.Count

            Dim table As Table = doc.Tables.Create(doc.Range.End, 1, 1)
            Dim Cell As TableCell = Nothing

            table.Rows(0).Cells.Append()

            table = doc.Tables(tableIndex)

            SetColumnWidth(table, 4)

            lCell = 0

            sLabel = "Sideseam Movement:"
            sData = RoundNum(udtDefault.SSMove * udtGlobal.dUnits).ToString
            Call AddTableCells(table, lCell, "StepLabel", "TableBodyStyle", sLabel, sData)

            Dim Row As TableRow = table.Rows.InsertAfter(lCell)
            lCell += 1

            sLabel = "Hemline Movement:"
            sData = RoundNum(udtDefault.PantHemMove * udtGlobal.dUnits).ToString
            Call AddTableCells(table, lCell, "StepLabel", "TableBodyStyle", sLabel, sData)

            Row = table.Rows.InsertAfter(lCell)
            lCell += 1

            sLabel = "Center Front Drop:"
            sData = RoundNum(udtDefault.CfDrop * udtGlobal.dUnits).ToString
            Call AddTableCells(table, lCell, "StepLabel", "TableBodyStyle", sLabel, sData)

            Row = table.Rows.InsertAfter(lCell)
            lCell += 1

            sLabel = "Center Back Drop:"
            sData = RoundNum(udtDefault.CbDrop * udtGlobal.dUnits).ToString
            Call AddTableCells(table, lCell, "StepLabel", "TableBodyStyle", sLabel, sData)

            Row = table.Rows.InsertAfter(lCell)
            lCell += 1

            sLabel = "Sideseam Drop:"
            sData = RoundNum(udtDefault.SsDrop * udtGlobal.dUnits).ToString
            Call AddTableCells(table, lCell, "StepLabel", "TableBodyStyle", sLabel, sData)

            Row = table.Rows.InsertAfter(lCell)
            lCell += 1

            sLabel = "Front Crotch Extension:"
            sData = RoundNum(udtDefault.FCrotchExt * udtGlobal.dUnits).ToString
            Call AddTableCells(table, lCell, "StepLabel", "TableBodyStyle", sLabel, sData)

            Row = table.Rows.InsertAfter(lCell)
            lCell += 1

            sLabel = "Back Crotch Extension:"
            sData = RoundNum(udtDefault.BCrotchExt * udtGlobal.dUnits).ToString
            Call AddTableCells(table, lCell, "StepLabel", "TableBodyStyle", sLabel, sData)

            ' The Wild Cut row depends on udtStyle and not udtDefault. When present, it sits
            ' between the back crotch extension row and the crotch cut row.
            If udtStyle.WildCut Then
                Row = table.Rows.InsertAfter(lCell)
                lCell += 1

                sLabel = "Back Crotch:"
                sData = "Wild Cut"
                Call AddTableCells(table, lCell, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            Row = table.Rows.InsertAfter(lCell)
            lCell += 1

            sLabel = "Crotch Cut:"
            ' GetCrotchCut maps PantCrotchCut to a name, and any code it does not list falls back
            ' to Slack Cut.
            sData = GetCrotchCut()
            Call AddTableCells(table, lCell, "StepLabel", "TableBodyStyle", sLabel, sData)

            If udtGuideText.IncludeImageDividers Then
                Dim Row18 As TableRow = table.Rows.InsertAfter(lCell)
                lCell += 1
                sLabel = "-----"
                sData = "------"
                Call AddTableCells(table, lCell, "TableCellDividerStyle", "TableCellDividerStyle", sLabel, sData)
            End If

            Row = table.Rows.InsertAfter(lCell)
            lCell += 1

            sLabel = "Waist Circumference:"
            ' The Waist Circumference row shows the LowWaist field, and the Waistline Width row
            ' further down shows WaistbandWidth.
            sData = RoundNum(udtDefault.LowWaist * udtGlobal.dUnits).ToString
            Call AddTableCells(table, lCell, "StepLabel", "TableBodyStyle", sLabel, sData)

            Row = table.Rows.InsertAfter(lCell)
            lCell += 1

            sLabel = "Hip Shape:"
            sData = RoundNum(udtDefault.HipShape * udtGlobal.dUnits).ToString
            Call AddTableCells(table, lCell, "StepLabel", "TableBodyStyle", sLabel, sData)

            Row = table.Rows.InsertAfter(lCell)
            lCell += 1

            sLabel = "Hip Depth:"
            sData = RoundNum(udtDefault.HipDepth * udtGlobal.dUnits).ToString
            Call AddTableCells(table, lCell, "StepLabel", "TableBodyStyle", sLabel, sData)

            Row = table.Rows.InsertAfter(lCell)
            lCell += 1

            sLabel = "Waistline Width:"
            sData = RoundNum(udtDefault.WaistbandWidth * udtGlobal.dUnits).ToString
            Call AddTableCells(table, lCell, "StepLabel", "TableBodyStyle", sLabel, sData)

            Row = table.Rows.InsertAfter(lCell)
            lCell += 1

            sLabel = "Knee Depth:"
            sData = RoundNum(udtDefault.PantKneeDepth * udtGlobal.dUnits).ToString
            Call AddTableCells(table, lCell, "StepLabel", "TableBodyStyle", sLabel, sData)

            Row = table.Rows.InsertAfter(lCell)
            lCell += 1

            sLabel = "Knee Width:"
            sData = RoundNum(udtDefault.PantKneeWidth * udtGlobal.dUnits).ToString
            Call AddTableCells(table, lCell, "StepLabel", "TableBodyStyle", sLabel, sData)

            Row = table.Rows.InsertAfter(lCell)
            lCell += 1

            sLabel = "Pants Flare:"
            sData = RoundNum(udtDefault.PantFlare * udtGlobal.dUnits).ToString
            Call AddTableCells(table, lCell, "StepLabel", "TableBodyStyle", sLabel, sData)

            Row = table.Rows.InsertAfter(lCell)
            lCell += 1

            sLabel = "Skirt Flare:"
            sData = RoundNum(udtDefault.HemFlare * udtGlobal.dUnits).ToString
            Call AddTableCells(table, lCell, "StepLabel", "TableBodyStyle", sLabel, sData)

            Row = table.Rows.InsertAfter(lCell)
            lCell += 1

            sLabel = "Flare Depth:"
            sData = RoundNum(udtDefault.FlareDepth * udtGlobal.dUnits).ToString
            Call AddTableCells(table, lCell, "StepLabel", "TableBodyStyle", sLabel, sData)

            Row = table.Rows.InsertAfter(lCell)
            lCell += 1

            sLabel = "Center Front Extension:"
            sData = RoundNum(udtDefault.CfExtension * udtGlobal.dUnits).ToString
            Call AddTableCells(table, lCell, "StepLabel", "TableBodyStyle", sLabel, sData)

            Row = table.Rows.InsertAfter(lCell)
            lCell += 1

            sLabel = "Center Back Extension:"
            sData = RoundNum(udtDefault.CbExtension * udtGlobal.dUnits).ToString
            Call AddTableCells(table, lCell, "StepLabel", "TableBodyStyle", sLabel, sData)

            If udtGuideText.IncludeImageDividers Then
                Dim Row18 As TableRow = table.Rows.InsertAfter(lCell)
                lCell += 1
                sLabel = "-----"
                sData = "------"
                Call AddTableCells(table, lCell, "TableCellDividerStyle", "TableCellDividerStyle", sLabel, sData)
            End If

            ' Crotch offsets use the same three-way choice as the arm offsets: one row each, label
            ' from the sign, and the value shown raw with " clicks". A positive front width is
            ' Left and a positive back width is Right.
            If udtDefault.FCrotchHeight <> 0 Then
                If (udtDefault.FCrotchHeight > 0) Then
                    Row = table.Rows.InsertAfter(lCell)
                    lCell += 1

                    sLabel = "Front Crotch Up:"
                    sData = udtDefault.FCrotchHeight & " clicks"
                    Call AddTableCells(table, lCell, "StepLabel", "TableBodyStyle", sLabel, sData)
                Else
                    Row = table.Rows.InsertAfter(lCell)
                    lCell += 1

                    sLabel = "Front Crotch Down:"
                    sData = udtDefault.FCrotchHeight & " clicks"
                    Call AddTableCells(table, lCell, "StepLabel", "TableBodyStyle", sLabel, sData)
                End If
            Else
                Row = table.Rows.InsertAfter(lCell)
                lCell += 1

                sLabel = "Front Crotch Up/Down:"
                sData = "0 clicks"
                Call AddTableCells(table, lCell, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            If udtDefault.FCrotchWidth <> 0 Then
                If (udtDefault.FCrotchWidth > 0) Then
                    Row = table.Rows.InsertAfter(lCell)
                    lCell += 1

                    sLabel = "Front Crotch Left:"
                    sData = udtDefault.FCrotchWidth & " clicks"
                    Call AddTableCells(table, lCell, "StepLabel", "TableBodyStyle", sLabel, sData)
                Else
                    Row = table.Rows.InsertAfter(lCell)
                    lCell += 1

                    sLabel = "Front Crotch Right:"
                    sData = udtDefault.FCrotchWidth & " clicks"
                    Call AddTableCells(table, lCell, "StepLabel", "TableBodyStyle", sLabel, sData)
                End If
            Else
                Row = table.Rows.InsertAfter(lCell)
                lCell += 1

                sLabel = "Front Crotch Left/Right:"
                sData = "0 clicks"
                Call AddTableCells(table, lCell, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            If udtDefault.BCrotchHeight <> 0 Then
                If (udtDefault.BCrotchHeight > 0) Then
                    Row = table.Rows.InsertAfter(lCell)
                    lCell += 1

                    sLabel = "Back Crotch Up:"
                    sData = udtDefault.BCrotchHeight & " clicks"
                    Call AddTableCells(table, lCell, "StepLabel", "TableBodyStyle", sLabel, sData)
                Else
                    Row = table.Rows.InsertAfter(lCell)
                    lCell += 1

                    sLabel = "Back Crotch Down:"
                    sData = udtDefault.BCrotchHeight & " clicks"
                    Call AddTableCells(table, lCell, "StepLabel", "TableBodyStyle", sLabel, sData)
                End If
            Else
                Row = table.Rows.InsertAfter(lCell)
                lCell += 1

                sLabel = "Back Crotch Up/Down:"
                sData = "0 clicks"
                Call AddTableCells(table, lCell, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            If udtDefault.BCrotchWidth <> 0 Then
                If (udtDefault.BCrotchWidth > 0) Then
                    Row = table.Rows.InsertAfter(lCell)
                    lCell += 1

                    sLabel = "Back Crotch Right:"
                    sData = udtDefault.BCrotchWidth & " clicks"
                    Call AddTableCells(table, lCell, "StepLabel", "TableBodyStyle", sLabel, sData)
                Else
                    Row = table.Rows.InsertAfter(lCell)
                    lCell += 1

                    sLabel = "Back Crotch Left:"
                    sData = udtDefault.BCrotchWidth & " clicks"
                    Call AddTableCells(table, lCell, "StepLabel", "TableBodyStyle", sLabel, sData)
                End If
            Else
                Row = table.Rows.InsertAfter(lCell)
                lCell += 1

                sLabel = "Back Crotch Left/Right "
                sData = "0 clicks"
                Call AddTableCells(table, lCell, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            table.BeginUpdate()

            ' lCell is 22 in the plainest case, 23 with Wild Cut, and 25 with Wild Cut and both
            ' dividers.
            lMaxCell = lCell
            For i As Integer = 0 To lMaxCell
                For ii As Integer = 0 To lCol
                    Cell = table.Rows(i).Cells(ii)
                    Call SetTableCells(Cell, 0.3, Color.White)
                    Call ChangeCellLineStyle(Cell, 0)
                Next ii
            Next i

            table.EndUpdate()

        Catch Ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, Ex)
        End Try
    End Sub

    ''' <summary>
    ''' Builds the lengths table. For each garment kind it shows the chosen sleeve, skirt, sheath or
    ''' pant length name with its measurements, followed by every preset length. Without dividers it
    ''' has 3 + 8 + 7 + 2 + 6 + 3 + 10 = 39 rows (lCell 38); with all six dividers it has 45.
    ''' </summary>
    Friend Sub HemLengthsDefaultsTable()

        Dim lCell As Integer
        Dim lMaxCell As Integer
        Dim lCol As Integer = 1

        Dim sGarType As String = GetGarmentType(udtDefault.GarmentType)

        ' These preparation calls run before the Try, so an exception from them is not reported by
        ' this method's Catch and passes to the caller instead.
        Call GetDefaultPantLength()
        Call GetDefaultSleeveLength()

        ' SetDefaultLengths fills the four length name fields that the name rows below display, so
        ' it must run before the table is built.
        Call SetDefaultLengths()

        Try

            Dim tableIndex As Integer

            tableIndex = doc.Tables.Count

            Dim table As Table = doc.Tables.Create(doc.Range.End, 1, 1)
            Dim Cell As TableCell = Nothing

            table.Rows(0).Cells.Append()

            table = doc.Tables(tableIndex)

            SetColumnWidth(table, 4)

            lCell = 0

            sLabel = "Sleeve Length:"
            ' The first row is the chosen sleeve length name as text, not a number.
            sData = udtDefault.SleeveLengthName
            Call AddTableCells(table, lCell, "StepLabel", "TableBodyStyle", sLabel, sData)

            Dim Row As TableRow = table.Rows.InsertAfter(lCell)
            lCell += 1

            sLabel = "Sleeve Underarm Length:"
            ' The sleeve rows scale their fields by dUnits and round with RoundNum. The skirt hem,
            ' sheath and pant rows further down use CInt instead.
            sData = RoundNum(udtDefault.SleeveUnderarmLength * udtGlobal.dUnits).ToString
            Call AddTableCells(table, lCell, "StepLabel", "TableBodyStyle", sLabel, sData)

            Row = table.Rows.InsertAfter(lCell)
            lCell += 1

            sLabel = "Sleeve Hem Circumference:"
            sData = RoundNum(udtDefault.SleeveHemCir * udtGlobal.dUnits).ToString
            Call AddTableCells(table, lCell, "StepLabel", "TableBodyStyle", sLabel, sData)

            If udtGuideText.IncludeImageDividers Then
                Dim Row18 As TableRow = table.Rows.InsertAfter(lCell)
                lCell += 1
                sLabel = "-----"
                sData = "------"
                Call AddTableCells(table, lCell, "TableCellDividerStyle", "TableCellDividerStyle", sLabel, sData)
            End If

            Row = table.Rows.InsertAfter(lCell)
            lCell += 1

            sLabel = "Short Sleeve Length:"
            ' The sleeve presets come in length and hem circumference pairs: short, elbow, three
            ' quarter and wrist.
            sData = RoundNum(udtDefault.SleeveShortLen * udtGlobal.dUnits).ToString
            Call AddTableCells(table, lCell, "StepLabel", "TableBodyStyle", sLabel, sData)

            Row = table.Rows.InsertAfter(lCell)
            lCell += 1

            sLabel = "Short Sleeve Hem Circ:"
            sData = RoundNum(udtDefault.SleeveShortHem * udtGlobal.dUnits).ToString
            Call AddTableCells(table, lCell, "StepLabel", "TableBodyStyle", sLabel, sData)

            Row = table.Rows.InsertAfter(lCell)
            lCell += 1

            sLabel = "Elbow Sleeve Length:"
            sData = RoundNum(udtDefault.SleeveElbowLen * udtGlobal.dUnits).ToString
            Call AddTableCells(table, lCell, "StepLabel", "TableBodyStyle", sLabel, sData)

            Row = table.Rows.InsertAfter(lCell)
            lCell += 1

            sLabel = "Elbow Sleeve Hem Circ:"
            sData = RoundNum(udtDefault.SleeveElbowHem * udtGlobal.dUnits).ToString
            Call AddTableCells(table, lCell, "StepLabel", "TableBodyStyle", sLabel, sData)

            Row = table.Rows.InsertAfter(lCell)
            lCell += 1

            sLabel = "Three Qtr Sleeve Length:"
            sData = RoundNum(udtDefault.SleeveThreeQtrLen * udtGlobal.dUnits).ToString
            Call AddTableCells(table, lCell, "StepLabel", "TableBodyStyle", sLabel, sData)

            Row = table.Rows.InsertAfter(lCell)
            lCell += 1

            sLabel = "Three Qtr Sleeve Hem Circ:"
            sData = RoundNum(udtDefault.SleeveThreeQtrHem * udtGlobal.dUnits).ToString
            Call AddTableCells(table, lCell, "StepLabel", "TableBodyStyle", sLabel, sData)


            Row = table.Rows.InsertAfter(lCell)
            lCell += 1

            sLabel = "Wrist Sleeve Length:"
            sData = RoundNum(udtDefault.SleeveWristLen * udtGlobal.dUnits).ToString
            Call AddTableCells(table, lCell, "StepLabel", "TableBodyStyle", sLabel, sData)

            Row = table.Rows.InsertAfter(lCell)
            lCell += 1

            sLabel = "Wrist Sleeve Hem Circ:"
            sData = RoundNum(udtDefault.SleeveWristHem * udtGlobal.dUnits).ToString
            Call AddTableCells(table, lCell, "StepLabel", "TableBodyStyle", sLabel, sData)

            If udtGuideText.IncludeImageDividers Then
                Dim Row18 As TableRow = table.Rows.InsertAfter(lCell)
                lCell += 1
                sLabel = "-----"
                sData = "------"
                Call AddTableCells(table, lCell, "TableCellDividerStyle", "TableCellDividerStyle", sLabel, sData)
            End If

            Row = table.Rows.InsertAfter(lCell)
            lCell += 1

            sLabel = "Skirt Length:"
            sData = udtDefault.SkirtLengthName
            Call AddTableCells(table, lCell, "StepLabel", "TableBodyStyle", sLabel, sData)

            Row = table.Rows.InsertAfter(lCell)
            lCell += 1

            sLabel = "Skirt Hem Length:"
            ' CInt rounds to the nearest whole number and sends an exact half to the even
            ' neighbour, so 26.5 shows as 26 and 27.5 as 28. No fractional part ever appears on
            ' CInt rows.
            sData = CInt(udtDefault.FinLength * udtGlobal.dUnits).ToString
            Call AddTableCells(table, lCell, "StepLabel", "TableBodyStyle", sLabel, sData)

            Row = table.Rows.InsertAfter(lCell)
            lCell += 1

            sLabel = "Mini Skirt Length:"
            ' There are five skirt presets, mini to floor, in the same order as the skirt names
            ' SetDefaultLengths gives codes 1 to 5.
            sData = RoundNum(udtDefault.SkirtMiniLen * udtGlobal.dUnits).ToString
            Call AddTableCells(table, lCell, "StepLabel", "TableBodyStyle", sLabel, sData)

            Row = table.Rows.InsertAfter(lCell)
            lCell += 1

            sLabel = "Knee Skirt Length:"
            sData = RoundNum(udtDefault.SkirtKneeLen * udtGlobal.dUnits).ToString
            Call AddTableCells(table, lCell, "StepLabel", "TableBodyStyle", sLabel, sData)

            Row = table.Rows.InsertAfter(lCell)
            lCell += 1

            sLabel = "Midi Skirt Length:"
            sData = RoundNum(udtDefault.SkirtMidiLen * udtGlobal.dUnits).ToString
            Call AddTableCells(table, lCell, "StepLabel", "TableBodyStyle", sLabel, sData)

            Row = table.Rows.InsertAfter(lCell)
            lCell += 1

            sLabel = "Maxi Skirt Length:"
            sData = RoundNum(udtDefault.SkirtMaxiLen * udtGlobal.dUnits).ToString
            Call AddTableCells(table, lCell, "StepLabel", "TableBodyStyle", sLabel, sData)

            Row = table.Rows.InsertAfter(lCell)
            lCell += 1

            sLabel = "Floor Skirt Length:"
            sData = RoundNum(udtDefault.SkirtFloorLen * udtGlobal.dUnits).ToString
            Call AddTableCells(table, lCell, "StepLabel", "TableBodyStyle", sLabel, sData)

            If udtGuideText.IncludeImageDividers Then
                Dim Row18 As TableRow = table.Rows.InsertAfter(lCell)
                lCell += 1
                sLabel = "-----"
                sData = "------"
                Call AddTableCells(table, lCell, "TableCellDividerStyle", "TableCellDividerStyle", sLabel, sData)
            End If

            Row = table.Rows.InsertAfter(lCell)
            lCell += 1

            sLabel = "Sheath Length:"
            ' The sheath name is chosen from six codes, one more than the skirt names, because the
            ' list starts with Short.
            sData = udtDefault.SheathLengthName
            Call AddTableCells(table, lCell, "StepLabel", "TableBodyStyle", sLabel, sData)

            Row = table.Rows.InsertAfter(lCell)
            lCell += 1

            sLabel = "Cb/Finished Hem Length:"
            ' Sheath lengths have the Cb measurement from udtMeas added before scaling, so the
            ' figure shown includes Cb. For example, SheathFinLength 20 and Cb 16 with dUnits 1
            ' show 36.
            sData = CInt(((udtDefault.SheathFinLength + udtMeas.Cb) * udtGlobal.dUnits)).ToString
            Call AddTableCells(table, lCell, "StepLabel", "TableBodyStyle", sLabel, sData)

            If udtGuideText.IncludeImageDividers Then
                Dim Row18 As TableRow = table.Rows.InsertAfter(lCell)
                lCell += 1
                sLabel = "-----"
                sData = "------"
                Call AddTableCells(table, lCell, "TableCellDividerStyle", "TableCellDividerStyle", sLabel, sData)
            End If

            Row = table.Rows.InsertAfter(lCell)
            lCell += 1

            sLabel = "Short Sheath Length:"
            ' The sum is scaled first and then rounded to a whole number by CInt, the same form
            ' used for the finished and maxi rows. For example, 10.4 + 16.3 = 26.7 with dUnits 2
            ' gives CInt(53.4) = 53.
            sData = CInt(((udtDefault.SheathShortLen + udtMeas.Cb) * udtGlobal.dUnits)).ToString
            Call AddTableCells(table, lCell, "StepLabel", "TableBodyStyle", sLabel, sData)

            Row = table.Rows.InsertAfter(lCell)
            lCell += 1

            sLabel = "Mini Sheath Length:"
            sData = CInt(((udtDefault.SheathMiniLen + udtMeas.Cb) * udtGlobal.dUnits)).ToString
            Call AddTableCells(table, lCell, "StepLabel", "TableBodyStyle", sLabel, sData)

            Row = table.Rows.InsertAfter(lCell)
            lCell += 1

            sLabel = "Knee Sheath Length:"
            sData = CInt(((udtDefault.SheathKneeLen + udtMeas.Cb) * udtGlobal.dUnits)).ToString
            Call AddTableCells(table, lCell, "StepLabel", "TableBodyStyle", sLabel, sData)

            Row = table.Rows.InsertAfter(lCell)
            lCell += 1

            sLabel = "Midi Sheath Length:"
            sData = CInt(((udtDefault.SheathMidiLen + udtMeas.Cb) * udtGlobal.dUnits)).ToString
            Call AddTableCells(table, lCell, "StepLabel", "TableBodyStyle", sLabel, sData)

            Row = table.Rows.InsertAfter(lCell)
            lCell += 1

            sLabel = "Maxi Sheath Length:"
            sData = CInt(((udtDefault.SheathMaxiLen + udtMeas.Cb) * udtGlobal.dUnits)).ToString
            Call AddTableCells(table, lCell, "StepLabel", "TableBodyStyle", sLabel, sData)

            Row = table.Rows.InsertAfter(lCell)
            lCell += 1

            sLabel = "Floor Sheath Length:"
            sData = CInt((udtDefault.SheathFloorLen + udtMeas.Cb) * udtGlobal.dUnits).ToString
            Call AddTableCells(table, lCell, "StepLabel", "TableBodyStyle", sLabel, sData)

            If udtGuideText.IncludeImageDividers Then
                Dim Row18 As TableRow = table.Rows.InsertAfter(lCell)
                lCell += 1
                sLabel = "-----"
                sData = "------"
                Call AddTableCells(table, lCell, "TableCellDividerStyle", "TableCellDividerStyle", sLabel, sData)
            End If

            Row = table.Rows.InsertAfter(lCell)
            lCell += 1

            sLabel = "Pant Length:"
            ' PantLengthName comes from PantLengthOption 1 to 5 through SetDefaultLengths.
            sData = udtDefault.PantLengthName
            Call AddTableCells(table, lCell, "StepLabel", "TableBodyStyle", sLabel, sData)

            Row = table.Rows.InsertAfter(lCell)
            lCell += 1

            sLabel = "Inseam Length:"
            ' The Inseam Length row shows PantsFinLength, and the hem row below it shows
            ' PantHemCir, both rounded by CInt.
            sData = CInt(udtDefault.PantsFinLength * udtGlobal.dUnits).ToString
            Call AddTableCells(table, lCell, "StepLabel", "TableBodyStyle", sLabel, sData)

            Row = table.Rows.InsertAfter(lCell)
            lCell += 1

            sLabel = "Pant Hem Circumference:"
            sData = CInt(udtDefault.PantHemCir * udtGlobal.dUnits).ToString
            Call AddTableCells(table, lCell, "StepLabel", "TableBodyStyle", sLabel, sData)

            If udtGuideText.IncludeImageDividers Then
                Dim Row18 As TableRow = table.Rows.InsertAfter(lCell)
                lCell += 1
                sLabel = "-----"
                sData = "------"
                Call AddTableCells(table, lCell, "TableCellDividerStyle", "TableCellDividerStyle", sLabel, sData)
            End If

            Row = table.Rows.InsertAfter(lCell)
            lCell += 1

            sLabel = "Shorts Inseam Length:"
            ' Pant presets come in inseam and hem circumference pairs for shorts, bermuda, knee,
            ' capri and ankle, all whole numbers through CInt.
            sData = CInt(udtDefault.PantShortsLen * udtGlobal.dUnits).ToString
            Call AddTableCells(table, lCell, "StepLabel", "TableBodyStyle", sLabel, sData)

            Row = table.Rows.InsertAfter(lCell)
            lCell += 1

            sLabel = "Shorts Hem Circumference:"
            sData = CInt(udtDefault.PantShortsHem * udtGlobal.dUnits).ToString
            Call AddTableCells(table, lCell, "StepLabel", "TableBodyStyle", sLabel, sData)

            Row = table.Rows.InsertAfter(lCell)
            lCell += 1

            sLabel = "Bermuda Inseam Length:"
            sData = CInt(udtDefault.PantBermudaLen * udtGlobal.dUnits).ToString
            Call AddTableCells(table, lCell, "StepLabel", "TableBodyStyle", sLabel, sData)

            Row = table.Rows.InsertAfter(lCell)
            lCell += 1

            sLabel = "Bermuda Hem Circumference:"
            sData = CInt(udtDefault.PantBermudaHem * udtGlobal.dUnits).ToString
            Call AddTableCells(table, lCell, "StepLabel", "TableBodyStyle", sLabel, sData)

            Row = table.Rows.InsertAfter(lCell)
            lCell += 1
            sLabel = "Knee Inseam Length:"
            sData = CInt(udtDefault.PantKneeLen * udtGlobal.dUnits).ToString
            Call AddTableCells(table, lCell, "StepLabel", "TableBodyStyle", sLabel, sData)

            Row = table.Rows.InsertAfter(lCell)
            lCell += 1

            sLabel = "Knee Hem Circumference:"
            sData = CInt(udtDefault.PantKneeHem * udtGlobal.dUnits).ToString
            Call AddTableCells(table, lCell, "StepLabel", "TableBodyStyle", sLabel, sData)

            Row = table.Rows.InsertAfter(lCell)
            lCell += 1

            sLabel = "Capri Inseam Length:"
            sData = CInt(udtDefault.PantCapriLen * udtGlobal.dUnits).ToString
            Call AddTableCells(table, lCell, "StepLabel", "TableBodyStyle", sLabel, sData)

            Row = table.Rows.InsertAfter(lCell)
            lCell += 1

            sLabel = "Capri Hem Circumference:"
            sData = CInt(udtDefault.PantCapriHem * udtGlobal.dUnits).ToString
            Call AddTableCells(table, lCell, "StepLabel", "TableBodyStyle", sLabel, sData)

            Row = table.Rows.InsertAfter(lCell)
            lCell += 1

            sLabel = "Ankle Inseam Length:"
            sData = CInt(udtDefault.PantAnkleLen * udtGlobal.dUnits).ToString
            Call AddTableCells(table, lCell, "StepLabel", "TableBodyStyle", sLabel, sData)

            Row = table.Rows.InsertAfter(lCell)
            lCell += 1

            sLabel = "Ankle Hem Circumference:"
            sData = CInt(udtDefault.PantAnkleHem * udtGlobal.dUnits).ToString
            Call AddTableCells(table, lCell, "StepLabel", "TableBodyStyle", sLabel, sData)

            table.BeginUpdate()

            ' lCell is 38 without dividers and 44 with all six.
            lMaxCell = lCell
            For i As Integer = 0 To lMaxCell
                For ii As Integer = 0 To lCol
                    Cell = table.Rows(i).Cells(ii)
                    Call SetTableCells(Cell, 0.3, Color.White)
                    Call ChangeCellLineStyle(Cell, 0)
                Next ii
            Next i
            table.EndUpdate()

        Catch Ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, Ex)
        End Try
    End Sub

    ''' <summary>
    ''' Builds the seven-row overlay table from the Shell fields of udtDefault, so lCell ends at 6.
    ''' The Cb/Hem row adds Cb before scaling and uses CInt, like the two pant rows. The sleeve and
    ''' knee rows use RoundNum.
    ''' </summary>
    Friend Sub OverlayDefaultsTable()

        Dim lCell As Integer
        Dim lMaxCell As Integer
        Dim lCol As Integer = 1

        Try
            Dim tableIndex As Integer

            tableIndex = doc.Tables.Count

            Dim table As Table = doc.Tables.Create(doc.Range.End, 1, 1)
            Dim Cell As TableCell = Nothing

            table.Rows(0).Cells.Append()

            table = doc.Tables(tableIndex)

            SetColumnWidth(table, 4)

            lCell = 0

            sLabel = "Cb/Hem Length:"
            ' For example, ShellFinLength 10.25 and Cb 16 with dUnits 1 give CInt(26.25) = 26.
            sData = CInt(((udtDefault.ShellFinLength + udtMeas.Cb) * udtGlobal.dUnits)).ToString
            Call AddTableCells(table, lCell, "StepLabel", "TableBodyStyle", sLabel, sData)

            Dim Row As TableRow = table.Rows.InsertAfter(lCell)
            lCell += 1

            sLabel = "Sleeve Underarm Length:"
            sData = RoundNum(udtDefault.ShellSleeveLength * udtGlobal.dUnits).ToString
            Call AddTableCells(table, lCell, "StepLabel", "TableBodyStyle", sLabel, sData)

            Row = table.Rows.InsertAfter(lCell)
            lCell += 1

            sLabel = "Sleeve Hem Circumference:"
            sData = RoundNum(udtDefault.ShellSleeveHemCir * udtGlobal.dUnits).ToString
            Call AddTableCells(table, lCell, "StepLabel", "TableBodyStyle", sLabel, sData)

            Row = table.Rows.InsertAfter(lCell)
            lCell += 1

            sLabel = "Knee Depth:"
            sData = RoundNum(udtDefault.ShellKneeDepth * udtGlobal.dUnits).ToString
            Call AddTableCells(table, lCell, "StepLabel", "TableBodyStyle", sLabel, sData)

            Row = table.Rows.InsertAfter(lCell)
            lCell += 1

            sLabel = "Knee Width:"
            sData = RoundNum(udtDefault.ShellKneeWidth * udtGlobal.dUnits).ToString
            Call AddTableCells(table, lCell, "StepLabel", "TableBodyStyle", sLabel, sData)

            Row = table.Rows.InsertAfter(lCell)
            lCell += 1

            sLabel = "Pant Length:"
            ' Pant length and hem circumference use CInt here, matching the pant rows in the
            ' lengths table.
            sData = CInt(udtDefault.ShellPantLength * udtGlobal.dUnits).ToString
            Call AddTableCells(table, lCell, "StepLabel", "TableBodyStyle", sLabel, sData)

            Row = table.Rows.InsertAfter(lCell)
            lCell += 1

            sLabel = "Pant Hem Circumference:"
            sData = CInt(udtDefault.ShellPantHemCir * udtGlobal.dUnits).ToString
            Call AddTableCells(table, lCell, "StepLabel", "TableBodyStyle", sLabel, sData)

            table.BeginUpdate()

            lMaxCell = lCell
            For i As Integer = 0 To lMaxCell
                For ii As Integer = 0 To lCol
                    Cell = table.Rows(i).Cells(ii)
                    Call SetTableCells(Cell, 0.3, Color.White)
                    Call ChangeCellLineStyle(Cell, 0)
                Next ii
            Next i

            table.EndUpdate()

        Catch Ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, Ex)
        End Try
    End Sub

    ''' <summary>
    ''' Turns the four length option codes on udtDefault into display names and stores them back on
    ''' the same record. No Select Case here has a Case Else, so a code outside its range, such as 0
    ''' or 6 for skirts, leaves that name as it was before the call.
    ''' </summary>
    Private Sub SetDefaultLengths()

        Select Case udtDefault.SkirtLenOption
            Case 1
                udtDefault.SkirtLengthName = "Mini"
            Case 2
                udtDefault.SkirtLengthName = "Knee"
            Case 3
                udtDefault.SkirtLengthName = "Midi"
            Case 4
                udtDefault.SkirtLengthName = "Maxi"
            Case 5
                udtDefault.SkirtLengthName = "Floor"
        End Select

        ' Sheath codes start with Short, so each name sits one code higher than the matching skirt
        ' name: Mini is 1 for skirts but 2 for sheaths.
        Select Case udtDefault.SheathLenOption
            Case 1
                udtDefault.SheathLengthName = "Short"
            Case 2
                udtDefault.SheathLengthName = "Mini"
            Case 3
                udtDefault.SheathLengthName = "Knee"
            Case 4
                udtDefault.SheathLengthName = "Midi"
            Case 5
                udtDefault.SheathLengthName = "Maxi"
            Case 6
                udtDefault.SheathLengthName = "Floor"
        End Select

        ' Sleeve codes run from 1 to 4, Short to Wrist. Pant codes below run from 1 to 5, Shorts
        ' to Pant.
        Select Case udtDefault.SleeveLengthOption
            Case 1
                udtDefault.SleeveLengthName = "Short"
            Case 2
                udtDefault.SleeveLengthName = "Elbow"
            Case 3
                udtDefault.SleeveLengthName = "Three Qtr"
            Case 4
                udtDefault.SleeveLengthName = "Wrist"
        End Select

        Select Case udtDefault.PantLengthOption
            Case 1
                udtDefault.PantLengthName = "Shorts"
            Case 2
                udtDefault.PantLengthName = "Bermuda"
            Case 3
                udtDefault.PantLengthName = "Knee"
            Case 4
                udtDefault.PantLengthName = "Capri"
            Case 5
                udtDefault.PantLengthName = "Pant"
        End Select

    End Sub

    ''' <summary>
    ''' Maps the BDarts code to a name. Codes 0 to 4 each have their own text, and any other value,
    ''' such as 5 or -1, returns Shoulder, the same as code 1. DartsDefaultsTable stores its result
    ''' on udtDefault.
    ''' </summary>
    Friend Function GetDefaultBackShoulderDartName() As String

        Select Case udtDefault.BDarts
            Case 0
                Return "No Darts"

            Case 1
                Return "Shoulder"

            Case 2
                Return "Neckline"

            Case 3
                Return "Armscye"

            Case 4
                Return "Center Back"

            Case Else
                Return "Shoulder"
        End Select
    End Function

    ''' <summary>
    ''' Codes 2, 3 and 4 name the trouser, jeans and culotte cuts. Every other value, including 0
    ''' and 1, returns Slack Cut.
    ''' </summary>
    Private Function GetCrotchCut() As String

        Select Case udtDefault.PantCrotchCut
            Case 2
                Return "Trouser Cut"

            Case 3
                Return "Jeans Cut"

            Case 4
                Return "Culotte Cut"

            Case Else
                Return "Slack Cut"
        End Select
    End Function

End Module
