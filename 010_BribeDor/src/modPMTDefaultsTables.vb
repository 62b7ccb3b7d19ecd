' Builds a "Defaults Summary" word-processing document from the shared default, measurement and
' setting records and saves it to the path in gsDefaultsRTF. DefaultsSummaries owns the
' RichEditDocumentServer and points the shared doc variable at its document. It then calls the
' table builders in a fixed order, and each one appends a two-column label/value table at the end
' of doc. Every builder follows the same row protocol: fill row idx, insert a row after it,
' increment idx. A final pass then formats rows 0 through idx. The module fields sLabel and sData
' carry each label/value pair into AddTableCells. The helpers at the bottom turn numeric option
' codes into the display names used in those tables.
Option Explicit On
Imports DevExpress.XtraRichEdit
Imports DevExpress.XtraRichEdit.API.Native
Imports DevExpress.Office.Utils
Imports System.IO

Module modPMTDefaultsTables
    ''' <summary>
    ''' Scratch label/value pair shared by every builder in the module. Each call site assigns both
    ''' fields immediately before AddTableCells, so a row never shows a value left over from an
    ''' earlier row or method.
    ''' </summary>
    Dim sLabel As String
    Dim sData As String

    ''' <summary>
    ''' Entry point for the whole summary. Sections are emitted in the order shown, each as a
    ''' StepLabel heading, a line feed and one table, with an optional divider between sections.
    ''' Each table builder catches its own exceptions, so a failing section leaves whatever rows it
    ''' had already added, and the rest of the document is still built and saved. An exception
    ''' raised directly in this method, or one escaping a builder outside its own Try, lands in the
    ''' Catch below, which skips the save.
    ''' </summary>
    Friend Sub DefaultsSummaries()

        Try
            Using server As New RichEditDocumentServer()
            ' The table builders and modWordProcessor calls in this module work through doc rather
            ' than through server. That is why doc must be assigned here before any of them run,
            ' and why they are only meaningful while this Using block keeps the server alive.
            doc = server.Document
            ' While the unit is Inch, measurement values passed to the DevExpress document API are
            ' read as inches. Examples are the column and cell sizes the builders pass to their
            ' formatting helpers.
            doc.Unit = DevExpress.Office.DocumentUnit.Inch

            ' Paragraph and character styles are registered first because the headings and table
            ' cells below refer to styles by name, such as "SectionTitle", "StepLabel",
            ' "TableBodyStyle" and "TableCellDividerStyle".
            modWordStyles.AddParagraphStyles()
            modWordStyles.AddCharacterStyles()
            modWordProcessor.InsertHeader("SectionTitle", 1, 0, "", "Defaults Summary")
            ' Dividers are controlled only by udtGuideText.IncludeSectionDividers. When it is
            ' False, the sections follow each other with only their headings and line feeds
            ' between them.
            If udtGuideText.IncludeSectionDividers = True Then modWordProcessor.InsertSectionDivider(4, 25)

            ' The header table (chart name and garment type) has no StepLabel heading of its own
            ' and sits directly under the section title.
            CreateDefaultsHeaderTable()
            If udtGuideText.IncludeSectionDividers = True Then modWordProcessor.InsertSectionDivider(4, 25)

            modWordProcessor.InsertHeader("StepLabel", 1, 0, "", "General")
            ' A line feed is appended after each heading and before its table. Every builder
            ' creates its table at doc.Range.End, so this places the table on a fresh paragraph
            ' after the heading text.
            modWordProcessor.AppendLineFeedText(1)
            GeneralDefaultsTable()
            If udtGuideText.IncludeSectionDividers = True Then modWordProcessor.InsertSectionDivider(4, 25)

            modWordProcessor.InsertHeader("StepLabel", 1, 0, "", "Sleeves")
            modWordProcessor.AppendLineFeedText(1)
            SleevesDefaultsTable()
            If udtGuideText.IncludeSectionDividers = True Then modWordProcessor.InsertSectionDivider(4, 25)

            modWordProcessor.InsertHeader("StepLabel", 1, 0, "", "Pockets")
            modWordProcessor.AppendLineFeedText(1)
            PocketsDefaultsTable()
            If udtGuideText.IncludeSectionDividers = True Then modWordProcessor.InsertSectionDivider(4, 25)

            modWordProcessor.InsertHeader("StepLabel", 1, 0, "", "Darts")
            modWordProcessor.AppendLineFeedText(1)
            DartsDefaultsTable()
            If udtGuideText.IncludeSectionDividers = True Then modWordProcessor.InsertSectionDivider(4, 25)

            modWordProcessor.InsertHeader("StepLabel", 1, 0, "", "Pants")
            modWordProcessor.AppendLineFeedText(1)
            PantsSkirtsDefaultsTable()
            If udtGuideText.IncludeSectionDividers = True Then modWordProcessor.InsertSectionDivider(4, 25)

            modWordProcessor.InsertHeader("StepLabel", 1, 0, "", "Hems/Lengths")
            modWordProcessor.AppendLineFeedText(1)
            HemLengthsDefaultsTable()
            If udtGuideText.IncludeSectionDividers = True Then modWordProcessor.InsertSectionDivider(4, 25)

            modWordProcessor.InsertHeader("StepLabel", 1, 0, "", "Overlay Settings")
            modWordProcessor.AppendLineFeedText(1)
            ' Overlay Settings is the last fixed section, and no divider follows it unless a Notes
            ' section is added.
            OverlayDefaultsTable()

            ' The Notes heading, and the divider before it, are emitted only when FitNotes is
            ' non-empty. With no notes, the document ends after the overlay table and the trailing
            ' line feed below.
            If udtDefault.FitNotes <> String.Empty Then
                If udtGuideText.IncludeSectionDividers = True Then modWordProcessor.InsertSectionDivider(4, 25)
                modWordProcessor.InsertHeader("StepLabel", 1, 0, "", "Notes")
                ' The notes text is written as one indented paragraph rather than as a table.
                modWordProcessor.AppendIndentedParagraphText(udtDefault.FitNotes, False)
            End If

            modWordProcessor.AppendLineFeedText(1)

            ' The unit is restored to Document before saving, so the inch setting applies only
            ' while the content is being built.
            doc.Unit = DevExpress.Office.DocumentUnit.Document
            ' The file is written in OpenXml format to the path held in gsDefaultsRTF, and any
            ' existing file at that path is replaced by the save.
            server.SaveDocument(gsDefaultsRTF, DevExpress.XtraRichEdit.DocumentFormat.OpenXml)
            End Using
        Catch ex As Exception
            ' The procedure name is read through reflection so that GeneralError can report which
            ' routine failed without a hard-coded string.
            Dim sProcName As String = System.Reflection.MethodInfo.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Builds the two-row header table: "Chart:" with udtMeas.ChartName, and "Garment Type:" with
    ''' the text for udtDefault.GarmentType. Like every builder here, it appends its table at the
    ''' current end of doc, so it must run after the heading it belongs under.
    ''' </summary>
    Friend Sub CreateDefaultsHeaderTable()
        Dim i As Integer
        Dim j As Integer = 1
        Dim l As Integer
        Dim idx As Integer = 0

        Try
            ' GetGarmentType is called before any table exists, so if it throws, the Catch reports
            ' the error and no table is added.
            Dim sGarmentType As String = GetGarmentType(udtDefault.GarmentType)
            ' The table count is captured before Create. The new table is appended after every
            ' existing table, so it will occupy this index in doc.Tables.
            Dim iTableIndex As Integer = doc.Tables.Count
            ' A single-cell table is created at the end of the document; the second column comes
            ' from the append below.
            Dim t As Table = doc.Tables.Create(doc.Range.End, 1, 1)
            Dim tCell As TableCell = Nothing
            ' Appending a cell to row 0 makes the table two cells wide. Rows inserted later with
            ' InsertAfter take this two-cell shape, which is why the formatting loop can use j = 1
            ' as the last cell index on every row.
            t.Rows(0).Cells.Append()
            ' The new table is fetched again from doc.Tables at the index captured before Create,
            ' and later calls use that reference.
            t = doc.Tables(iTableIndex)

            ' The column width argument is 4 here and in every builder except the darts table,
            ' which passes 5.
            SetColumnWidth(t, 4)
            sLabel = "Chart:"
            sData = udtMeas.ChartName
            ' Row 0 already exists from Create, so the first pair is written without inserting a
            ' row.
            AddTableCells(t, idx, "StepLabel", "TableBodyStyle", sLabel, sData)
            ' A row is inserted after row 0 so that row 1 exists before idx moves to 1 and the
            ' garment type is written into it.
            Dim newRowD As TableRow = t.Rows.InsertAfter(0)

            idx += 1
            sLabel = "Garment Type:"
            sData = sGarmentType
            AddTableCells(t, idx, "StepLabel", "TableBodyStyle", sLabel, sData)
            ' BeginUpdate and EndUpdate bracket only the formatting pass. Rows and text are added
            ' before BeginUpdate.
            t.BeginUpdate()

            ' idx is now the last row index (1 here) and j is 1. The loop therefore visits 2 rows
            ' × 2 cells = 4 cells, giving each the same SetTableCells and ChangeCellLineStyle
            ' treatment.
            For i = 0 To idx
                For l = 0 To j
                    tCell = t.Rows(i).Cells(l)
                    SetTableCells(tCell, 0.3, Color.White)
                    ChangeCellLineStyle(tCell, 0)
                Next l
            Next i

            t.EndUpdate()
        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodInfo.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Builds the General table: allowances, eases, neckline, shoulder and armhole/side values.
    ''' Each measurement is multiplied by udtGlobal.dUnits and passed through RoundNum before
    ''' display. Every block after the first begins with InsertAfter(idx) followed by idx += 1, so
    ''' each block ends on a filled row and no empty row is left at the bottom. For example, a
    ''' GarmentType other than 1, with no dividers and ZeroEase False, gives 3 + 4 + 6 + 2 + 3 = 18
    ''' rows and a final idx of 17.
    ''' </summary>
    Friend Sub GeneralDefaultsTable()
        Dim idx As Integer
        Dim i As Integer
        Dim j As Integer = 1
        Dim l As Integer

        Try
            Dim iTableIndex As Integer = doc.Tables.Count
            Dim t As Table = doc.Tables.Create(doc.Range.End, 1, 1)
            Dim tCell As TableCell = Nothing
            t.Rows(0).Cells.Append()
            t = doc.Tables(iTableIndex)

            SetColumnWidth(t, 4)
            ' GarmentType 1 shows only the seam allowance. Every other value also shows hem
            ' allowance and facing width, so the table is two rows longer.
            Select Case udtDefault.GarmentType
                Case 1
                    sLabel = "Seam Allowance:"
                    ' The seam allowance text comes from GetSeamsByUnits rather than from the
                    ' RoundNum × dUnits pattern used for the other rows.
                    sData = GetSeamsByUnits()
                    AddTableCells(t, idx, "StepLabel", "TableBodyStyle", sLabel, sData)

                Case Else
                    sLabel = "Seam Allowance:"
                    sData = GetSeamsByUnits()
                    AddTableCells(t, idx, "StepLabel", "TableBodyStyle", sLabel, sData)
                    ' The hem and facing rows are added only in this branch. The
                    ' insert-then-increment happens here so that after the Select, idx is 0 for
                    ' GarmentType 1 and 2 otherwise, always pointing at the last filled row.
                    Dim newRow As TableRow = t.Rows.InsertAfter(idx)

                    idx += 1
                    sLabel = "Hem Allowance:"
                    ' Hem and facing widths are read from udtSetting, whereas every other row in
                    ' this table reads udtDefault.
                    sData = RoundNum(udtSetting.HemWidth * udtGlobal.dUnits).ToString
                    AddTableCells(t, idx, "StepLabel", "TableBodyStyle", sLabel, sData)
                    newRow = t.Rows.InsertAfter(idx)

                    idx += 1
                    sLabel = "Facing Width:"
                    sData = RoundNum(udtSetting.FacingWidth * udtGlobal.dUnits).ToString
                    AddTableCells(t, idx, "StepLabel", "TableBodyStyle", sLabel, sData)
            End Select

            ' A divider row is only a label/value row whose text is dashes, with both cells in
            ' "TableCellDividerStyle". It takes part in the same insert/increment protocol and is
            ' included in the formatting pass like any other row.
            If udtGuideText.IncludeImageDividers = True Then
                Dim newRow As TableRow = t.Rows.InsertAfter(idx)

                idx += 1
                sLabel = "-----"
                sData = "------"
                AddTableCells(t, idx, "TableCellDividerStyle", "TableCellDividerStyle", sLabel, sData)
            End If

            ' This InsertAfter starts the ease block. Because it runs after the optional divider,
            ' the ease rows follow either the divider or the last allowance row, whichever is
            ' last.
            Dim newRowA As TableRow = t.Rows.InsertAfter(idx)

            idx += 1
            sLabel = "Chest Ease:"
            sData = RoundNum(udtDefault.ChestEase * udtGlobal.dUnits).ToString
            AddTableCells(t, idx, "StepLabel", "TableBodyStyle", sLabel, sData)
            Dim newRowB As TableRow = t.Rows.InsertAfter(idx)

            idx += 1
            sLabel = "Waist Ease:"
            sData = RoundNum(udtDefault.WaistEase * udtGlobal.dUnits).ToString
            AddTableCells(t, idx, "StepLabel", "TableBodyStyle", sLabel, sData)
            Dim newRowC As TableRow = t.Rows.InsertAfter(idx)

            idx += 1
            sLabel = "Hip Ease:"
            sData = RoundNum(udtDefault.HipEase * udtGlobal.dUnits).ToString
            AddTableCells(t, idx, "StepLabel", "TableBodyStyle", sLabel, sData)
            Dim newRowD As TableRow = t.Rows.InsertAfter(idx)

            idx += 1
            sLabel = "Crotch Ease:"
            sData = RoundNum(udtDefault.CrotchEase * udtGlobal.dUnits).ToString
            AddTableCells(t, idx, "StepLabel", "TableBodyStyle", sLabel, sData)

            ' The Zero Ease row is shown only when ZeroEase is True. There is no "No" row, so its
            ' absence means the flag is off.
            If udtDefault.ZeroEase = True Then
                Dim newRowE As TableRow = t.Rows.InsertAfter(idx)

                idx += 1
                sLabel = "Zero Ease:"
                sData = "Yes"
                AddTableCells(t, idx, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            If udtGuideText.IncludeImageDividers = True Then
                Dim newRow As TableRow = t.Rows.InsertAfter(idx)

                idx += 1
                sLabel = "-----"
                sData = "------"
                AddTableCells(t, idx, "TableCellDividerStyle", "TableCellDividerStyle", sLabel, sData)
            End If

            ' Neckline block; it follows the same pattern of inserting a row after idx,
            ' incrementing, then filling the row.
            Dim newRowaA As TableRow = t.Rows.InsertAfter(idx)

            idx += 1
            sLabel = "Front Neck Depth:"
            sData = RoundNum(udtDefault.FNeckDepth * udtGlobal.dUnits).ToString
            AddTableCells(t, idx, "StepLabel", "TableBodyStyle", sLabel, sData)
            Dim newRowaB As TableRow = t.Rows.InsertAfter(idx)

            idx += 1
            sLabel = "Back Neck Depth:"
            sData = RoundNum(udtDefault.BNeckDepth * udtGlobal.dUnits).ToString
            AddTableCells(t, idx, "StepLabel", "TableBodyStyle", sLabel, sData)
            Dim newRowaC As TableRow = t.Rows.InsertAfter(idx)

            idx += 1
            sLabel = "Neckline Split:"
            sData = RoundNum(udtDefault.NeckSplit * udtGlobal.dUnits).ToString
            AddTableCells(t, idx, "StepLabel", "TableBodyStyle", sLabel, sData)
            Dim newRowaD As TableRow = t.Rows.InsertAfter(idx)

            idx += 1
            sLabel = "Neck Width:"
            sData = RoundNum(udtDefault.NeckWidth * udtGlobal.dUnits).ToString
            AddTableCells(t, idx, "StepLabel", "TableBodyStyle", sLabel, sData)
            Dim newRowaE As TableRow = t.Rows.InsertAfter(idx)

            idx += 1
            sLabel = "Neck Point:"
            sData = RoundNum(udtDefault.NeckPoint * udtGlobal.dUnits).ToString
            AddTableCells(t, idx, "StepLabel", "TableBodyStyle", sLabel, sData)
            Dim newRowaF As TableRow = t.Rows.InsertAfter(idx)

            idx += 1
            sLabel = "Collar Width:"
            sData = RoundNum(udtDefault.CollarWidth * udtGlobal.dUnits).ToString
            AddTableCells(t, idx, "StepLabel", "TableBodyStyle", sLabel, sData)

            If udtGuideText.IncludeImageDividers = True Then
                Dim newRow As TableRow = t.Rows.InsertAfter(idx)

                idx += 1
                sLabel = "-----"
                sData = "------"
                AddTableCells(t, idx, "TableCellDividerStyle", "TableCellDividerStyle", sLabel, sData)
            End If

            ' Shoulder block; it always adds exactly two rows.
            Dim newRowag As TableRow = t.Rows.InsertAfter(idx)

            idx += 1
            sLabel = "Shoulder Height:"
            sData = RoundNum(udtDefault.ShoulderHeight * udtGlobal.dUnits).ToString
            AddTableCells(t, idx, "StepLabel", "TableBodyStyle", sLabel, sData)
            Dim newRowah As TableRow = t.Rows.InsertAfter(idx)

            idx += 1
            sLabel = "Shoulder Point:"
            sData = RoundNum(udtDefault.ShoulderPoint * udtGlobal.dUnits).ToString
            AddTableCells(t, idx, "StepLabel", "TableBodyStyle", sLabel, sData)

            If udtGuideText.IncludeImageDividers = True Then
                Dim newRow As TableRow = t.Rows.InsertAfter(idx)

                idx += 1
                sLabel = "-----"
                sData = "------"
                AddTableCells(t, idx, "TableCellDividerStyle", "TableCellDividerStyle", sLabel, sData)
            End If

            ' The armhole, tummy and side-movement rows end the table. The last one is filled
            ' without a following InsertAfter, so idx equals the final row index when formatting
            ' begins.
            Dim newRowj As TableRow = t.Rows.InsertAfter(idx)

            idx += 1
            sLabel = "Armhole Depth:"
            sData = RoundNum(udtDefault.ArmDrop * udtGlobal.dUnits).ToString
            AddTableCells(t, idx, "StepLabel", "TableBodyStyle", sLabel, sData)
            Dim newRowaj As TableRow = t.Rows.InsertAfter(idx)

            idx += 1
            sLabel = "Tummy Adjustment:"
            sData = RoundNum(udtDefault.TummyAdj * udtGlobal.dUnits).ToString
            AddTableCells(t, idx, "StepLabel", "TableBodyStyle", sLabel, sData)
            Dim newRowak As TableRow = t.Rows.InsertAfter(idx)

            idx += 1
            sLabel = "Sideseam Movement:"
            sData = RoundNum(udtDefault.SideArmPoint * udtGlobal.dUnits).ToString
            AddTableCells(t, idx, "StepLabel", "TableBodyStyle", sLabel, sData)

            t.BeginUpdate()

            ' Every row from 0 to idx is formatted. With all four dividers and ZeroEase on, for a
            ' GarmentType other than 1, that is 18 + 4 + 1 = 23 rows (idx 22), or 46 cells.
            For i = 0 To idx
                For l = 0 To j
                    tCell = t.Rows(i).Cells(l)
                    SetTableCells(tCell, 0.3, Color.White)
                    ChangeCellLineStyle(tCell, 0)
                Next l
            Next i

            t.EndUpdate()
        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodInfo.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Builds the Sleeves table: six fixed measurement rows, an optional divider, then four
    ''' direction rows for the front and back arm. Each direction block adds exactly one row
    ''' whichever branch runs. The table therefore has 10 rows (idx 9) without the divider and 11
    ''' with it.
    ''' </summary>
    Friend Sub SleevesDefaultsTable()
        Dim idx As Integer
        Dim i As Integer
        Dim j As Integer = 1
        Dim l As Integer

        Try
            Dim iTableIndex As Integer = doc.Tables.Count
            Dim t As Table = doc.Tables.Create(doc.Range.End, 1, 1)
            Dim tCell As TableCell = Nothing
            t.Rows(0).Cells.Append()
            t = doc.Tables(iTableIndex)

            ' The six fixed rows use the same RoundNum(value × dUnits) conversion as the General
            ' table.
            SetColumnWidth(t, 4)
            sLabel = "Sleeve Hem Allowance:"
            sData = RoundNum(udtDefault.SleeveHemWidth * udtGlobal.dUnits).ToString
            AddTableCells(t, idx, "StepLabel", "TableBodyStyle", sLabel, sData)
            Dim newRow As TableRow = t.Rows.InsertAfter(idx)

            idx += 1
            sLabel = "Elbow Depth:"
            sData = RoundNum(udtDefault.SleeveElbowDepth * udtGlobal.dUnits).ToString
            AddTableCells(t, idx, "StepLabel", "TableBodyStyle", sLabel, sData)
            Dim newRowa As TableRow = t.Rows.InsertAfter(idx)

            idx += 1
            sLabel = "Elbow Circumference:"
            sData = RoundNum(udtDefault.SleeveElbowCir * udtGlobal.dUnits).ToString
            AddTableCells(t, idx, "StepLabel", "TableBodyStyle", sLabel, sData)
            Dim newRowb As TableRow = t.Rows.InsertAfter(idx)

            idx += 1
            sLabel = "Sleeve Cap Height:"
            sData = RoundNum(udtDefault.SleeveCapHeight * udtGlobal.dUnits).ToString
            AddTableCells(t, idx, "StepLabel", "TableBodyStyle", sLabel, sData)
            Dim newRowbb As TableRow = t.Rows.InsertAfter(idx)

            idx += 1
            sLabel = "Sleeve Cuff Width:"
            sData = RoundNum(udtDefault.SleeveCuffWidth * udtGlobal.dUnits).ToString
            AddTableCells(t, idx, "StepLabel", "TableBodyStyle", sLabel, sData)
            Dim newRowc As TableRow = t.Rows.InsertAfter(idx)

            idx += 1
            sLabel = "Sleeve Cuff Length:"
            sData = RoundNum(udtDefault.SleeveCuffLength * udtGlobal.dUnits).ToString
            AddTableCells(t, idx, "StepLabel", "TableBodyStyle", sLabel, sData)

            If udtGuideText.IncludeImageDividers = True Then
                Dim newRow1 As TableRow = t.Rows.InsertAfter(idx)

                idx += 1
                sLabel = "-----"
                sData = "------"
                AddTableCells(t, idx, "TableCellDividerStyle", "TableCellDividerStyle", sLabel, sData)
            End If

            ' The sign of FChestLevel chooses the label. Positive gives "Front Arm Up:", negative
            ' gives "Front Arm Down:", and zero gives "Front Arm Up/Down:" with the literal "0
            ' clicks".
            If udtDefault.FChestLevel <> 0 Then
                If udtDefault.FChestLevel > 0 Then
                    Dim newRow2 As TableRow = t.Rows.InsertAfter(idx)

                    idx += 1
                    sLabel = "Front Arm Up:"
                    ' The value is joined to " clicks" as-is: it is not multiplied by dUnits or
                    ' rounded, and a negative value keeps its minus sign. For example, -2 shows as
                    ' "-2 clicks" next to "Front Arm Down:".
                    sData = udtDefault.FChestLevel & " clicks"
                    AddTableCells(t, idx, "StepLabel", "TableBodyStyle", sLabel, sData)
                Else
                    Dim newRow4 As TableRow = t.Rows.InsertAfter(idx)

                    idx += 1
                    sLabel = "Front Arm Down:"
                    sData = udtDefault.FChestLevel & " clicks"
                    AddTableCells(t, idx, "StepLabel", "TableBodyStyle", sLabel, sData)
                End If
            Else
                Dim newRow3 As TableRow = t.Rows.InsertAfter(idx)

                idx += 1
                sLabel = "Front Arm Up/Down:"
                sData = "0 clicks"
                AddTableCells(t, idx, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            ' For FChestWidth, a positive value is labelled "Left" and a negative value "Right".
            ' Zero shows "Front Arm Left/Right:" with "0 clicks".
            If udtDefault.FChestWidth <> 0 Then
                If udtDefault.FChestWidth > 0 Then
                    Dim newRow2 As TableRow = t.Rows.InsertAfter(idx)

                    idx += 1
                    sLabel = "Front Arm Left:"
                    sData = udtDefault.FChestWidth & " clicks"
                    AddTableCells(t, idx, "StepLabel", "TableBodyStyle", sLabel, sData)
                Else
                    Dim newRow4 As TableRow = t.Rows.InsertAfter(idx)

                    idx += 1
                    sLabel = "Front Arm Right:"
                    sData = udtDefault.FChestWidth & " clicks"
                    AddTableCells(t, idx, "StepLabel", "TableBodyStyle", sLabel, sData)
                End If
            Else
                Dim newRow3 As TableRow = t.Rows.InsertAfter(idx)

                idx += 1
                sLabel = "Front Arm Left/Right:"
                sData = "0 clicks"
                AddTableCells(t, idx, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            ' BChestLevel follows the same Up/Down rule as the front: positive is Up, negative is
            ' Down, zero is Up/Down.
            If udtDefault.BChestLevel <> 0 Then
                If udtDefault.BChestLevel > 0 Then
                    Dim newRow2 As TableRow = t.Rows.InsertAfter(idx)

                    idx += 1
                    sLabel = "Back Arm Up:"
                    sData = udtDefault.BChestLevel & " clicks"
                    AddTableCells(t, idx, "StepLabel", "TableBodyStyle", sLabel, sData)
                Else
                    Dim newRow4 As TableRow = t.Rows.InsertAfter(idx)

                    idx += 1
                    sLabel = "Back Arm Down:"
                    sData = udtDefault.BChestLevel & " clicks"
                    AddTableCells(t, idx, "StepLabel", "TableBodyStyle", sLabel, sData)
                End If
            Else
                Dim newRow3 As TableRow = t.Rows.InsertAfter(idx)

                idx += 1
                sLabel = "Back Arm Up/Down:"
                sData = "0 clicks"
                AddTableCells(t, idx, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            ' For BChestWidth, the sign-to-label mapping is the reverse of the front one. A
            ' positive value is labelled "Right" and a negative value "Left", so a maintainer
            ' aligning the two blocks must keep this difference deliberate.
            If udtDefault.BChestWidth <> 0 Then
                If udtDefault.BChestWidth > 0 Then
                    Dim newRow2 As TableRow = t.Rows.InsertAfter(idx)

                    idx += 1
                    sLabel = "Back Arm Right:"
                    sData = udtDefault.BChestWidth & " clicks"
                    AddTableCells(t, idx, "StepLabel", "TableBodyStyle", sLabel, sData)
                Else
                    Dim newRow4 As TableRow = t.Rows.InsertAfter(idx)

                    idx += 1
                    sLabel = "Back Arm Left:"
                    sData = udtDefault.BChestWidth & " clicks"
                    AddTableCells(t, idx, "StepLabel", "TableBodyStyle", sLabel, sData)
                End If
            Else
                Dim newRow3 As TableRow = t.Rows.InsertAfter(idx)

                idx += 1
                sLabel = "Back Arm Left/Right:"
                sData = "0 clicks"
                AddTableCells(t, idx, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            t.BeginUpdate()

            ' idx ends at 9 or 10 depending on the divider. The loop covers both columns of each
            ' of those rows.
            For i = 0 To idx
                For l = 0 To j
                    tCell = t.Rows(i).Cells(l)
                    SetTableCells(tCell, 0.3, Color.White)
                    ChangeCellLineStyle(tCell, 0)
                Next l
            Next i

            t.EndUpdate()
        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodInfo.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Builds the Pockets table with three fixed rows (opening, depth, bag), each a RoundNum(value
    ''' × dUnits) figure. There are no optional rows.
    ''' </summary>
    Friend Sub PocketsDefaultsTable()
        Dim idx As Integer
        Dim i As Integer
        Dim j As Integer = 1
        Dim l As Integer

        Try
            Dim iTableIndex As Integer = doc.Tables.Count
            Dim t As Table = doc.Tables.Create(doc.Range.End, 1, 1)
            Dim tCell As TableCell = Nothing
            t.Rows(0).Cells.Append()
            t = doc.Tables(iTableIndex)

            SetColumnWidth(t, 4)
            sLabel = "Pocket Opening:"
            sData = RoundNum(udtDefault.PktOpen * udtGlobal.dUnits).ToString
            AddTableCells(t, idx, "StepLabel", "TableBodyStyle", sLabel, sData)
            ' The insert-after then increment sequence keeps row idx present before each
            ' AddTableCells call. If that order is changed, AddTableCells would be handed an index
            ' past the last row.
            Dim newRow As TableRow = t.Rows.InsertAfter(idx)

            idx += 1
            sLabel = "Pocket Depth:"
            sData = RoundNum(udtDefault.PktDepth * udtGlobal.dUnits).ToString
            AddTableCells(t, idx, "StepLabel", "TableBodyStyle", sLabel, sData)
            Dim newRowa As TableRow = t.Rows.InsertAfter(idx)

            idx += 1
            sLabel = "Pocket Bag:"
            sData = RoundNum(udtDefault.BagDepth * udtGlobal.dUnits).ToString
            AddTableCells(t, idx, "StepLabel", "TableBodyStyle", sLabel, sData)

            t.BeginUpdate()

            ' idx is 2 here, so the loop formats 3 rows × 2 cells = 6 cells.
            For i = 0 To idx
                For l = 0 To j
                    tCell = t.Rows(i).Cells(l)
                    SetTableCells(tCell, 0.3, Color.White)
                    ChangeCellLineStyle(tCell, 0)
                Next l
            Next i

            t.EndUpdate()
        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodInfo.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Builds the Darts table: six length/width rows, three position rows, four dart counts and the
    ''' upper back dart name, with optional dividers between the groups. Without dividers it has 14
    ''' rows (idx 13), and with both dividers 16 rows.
    ''' </summary>
    Friend Sub DartsDefaultsTable()
        Dim idx As Integer
        Dim i As Integer
        Dim j As Integer = 1
        Dim l As Integer

        Try
            ' Before the table is built, the name chosen by udtDefault.BDarts is written back into
            ' udtDefault.BackShoulderDartName. This changes shared state that other code reading
            ' that field will see, and it must happen before the last row below reads the field.
            udtDefault.BackShoulderDartName = GetDefaultBackShoulderDartName()
            Dim iTableIndex As Integer = doc.Tables.Count
            Dim t As Table = doc.Tables.Create(doc.Range.End, 1, 1)
            Dim tCell As TableCell = Nothing
            t.Rows(0).Cells.Append()
            t = doc.Tables(iTableIndex)

            ' This table passes 5 to SetColumnWidth where the other builders pass 4.
            SetColumnWidth(t, 5)
            sLabel = "Upper Front Dart Length:"
            sData = RoundNum(udtDefault.UFDartLength * udtGlobal.dUnits).ToString
            AddTableCells(t, idx, "StepLabel", "TableBodyStyle", sLabel, sData)
            Dim newRowa As TableRow = t.Rows.InsertAfter(idx)

            idx += 1
            sLabel = "Lower Front Dart Length:"
            sData = RoundNum(udtDefault.LFDartLength * udtGlobal.dUnits).ToString
            AddTableCells(t, idx, "StepLabel", "TableBodyStyle", sLabel, sData)
            Dim newRowb As TableRow = t.Rows.InsertAfter(idx)

            idx += 1
            sLabel = "Upper Back Dart Length:"
            sData = RoundNum(udtDefault.UBDartLength * udtGlobal.dUnits).ToString
            AddTableCells(t, idx, "StepLabel", "TableBodyStyle", sLabel, sData)
            Dim newRowc As TableRow = t.Rows.InsertAfter(idx)

            idx += 1
            sLabel = "Lower Back Dart Length:"
            sData = RoundNum(udtDefault.LBDartLength * udtGlobal.dUnits).ToString
            AddTableCells(t, idx, "StepLabel", "TableBodyStyle", sLabel, sData)
            Dim newRowd As TableRow = t.Rows.InsertAfter(idx)

            idx += 1
            sLabel = "Back Shoulder Dart Length:"
            sData = RoundNum(udtDefault.BShoulderDartLength * udtGlobal.dUnits).ToString
            AddTableCells(t, idx, "StepLabel", "TableBodyStyle", sLabel, sData)
            Dim newRowdd As TableRow = t.Rows.InsertAfter(idx)

            idx += 1
            sLabel = "Dart Width:"
            sData = RoundNum(udtDefault.DartWidth * udtGlobal.dUnits).ToString
            AddTableCells(t, idx, "StepLabel", "TableBodyStyle", sLabel, sData)

            If udtGuideText.IncludeImageDividers = True Then
                Dim newRow As TableRow = t.Rows.InsertAfter(idx)

                idx += 1
                sLabel = "-----"
                sData = "------"
                AddTableCells(t, idx, "TableCellDividerStyle", "TableCellDividerStyle", sLabel, sData)
            End If

            Dim newRowe As TableRow = t.Rows.InsertAfter(idx)

            idx += 1
            sLabel = "Back Torso Dart Position:"
            sData = RoundNum(udtDefault.BTorsoDartPosition * udtGlobal.dUnits).ToString
            AddTableCells(t, idx, "StepLabel", "TableBodyStyle", sLabel, sData)
            Dim newRowf As TableRow = t.Rows.InsertAfter(idx)

            idx += 1
            sLabel = "Front Dart Position:"
            sData = RoundNum(udtDefault.FDartPosition * udtGlobal.dUnits).ToString
            AddTableCells(t, idx, "StepLabel", "TableBodyStyle", sLabel, sData)
            Dim newRowg As TableRow = t.Rows.InsertAfter(idx)

            idx += 1
            sLabel = "Back Dart Position:"
            sData = RoundNum(udtDefault.BDartPosition * udtGlobal.dUnits).ToString
            AddTableCells(t, idx, "StepLabel", "TableBodyStyle", sLabel, sData)

            If udtGuideText.IncludeImageDividers = True Then
                Dim newRow As TableRow = t.Rows.InsertAfter(idx)

                idx += 1
                sLabel = "-----"
                sData = "------"
                AddTableCells(t, idx, "TableCellDividerStyle", "TableCellDividerStyle", sLabel, sData)
            End If

            Dim newRowh As TableRow = t.Rows.InsertAfter(idx)

            idx += 1
            sLabel = "Num Front Torso Darts:"
            ' The dart counts are shown with ToString directly. They are not scaled by dUnits or
            ' passed through RoundNum, because they are counts rather than measurements.
            sData = udtDefault.NumFTorsoDarts.ToString
            AddTableCells(t, idx, "StepLabel", "TableBodyStyle", sLabel, sData)
            Dim newRowL As TableRow = t.Rows.InsertAfter(idx)

            idx += 1
            sLabel = "Num Back Torso Darts:"
            sData = udtDefault.NumBTorsoDarts.ToString
            AddTableCells(t, idx, "StepLabel", "TableBodyStyle", sLabel, sData)
            Dim newRowm As TableRow = t.Rows.InsertAfter(idx)

            idx += 1
            sLabel = "Num Lower Front Darts:"
            sData = udtDefault.NumFWaistDarts.ToString
            AddTableCells(t, idx, "StepLabel", "TableBodyStyle", sLabel, sData)
            Dim newRown As TableRow = t.Rows.InsertAfter(idx)

            idx += 1
            sLabel = "Num Lower Back Darts:"
            sData = udtDefault.NumBWaistDarts.ToString
            AddTableCells(t, idx, "StepLabel", "TableBodyStyle", sLabel, sData)
            Dim newRowo As TableRow = t.Rows.InsertAfter(idx)

            idx += 1
            sLabel = "Upper Back Dart:"
            ' This reads the name assigned at the top of the method. For example, BDarts = 2 gives
            ' "Neckline", and any BDarts value above 4 or below 0 gives "Shoulder".
            sData = udtDefault.BackShoulderDartName
            AddTableCells(t, idx, "StepLabel", "TableBodyStyle", sLabel, sData)

            t.BeginUpdate()

            ' The formatting pass covers every row up to idx, including any divider rows.
            For i = 0 To idx
                For l = 0 To j
                    tCell = t.Rows(i).Cells(l)
                    SetTableCells(tCell, 0.3, Color.White)
                    ChangeCellLineStyle(tCell, 0)
                Next l
            Next i

            t.EndUpdate()
        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodInfo.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Builds the Pants table: seven movement/drop/extension rows, an optional Wild Cut row, the
    ''' crotch cut name, an optional divider, eleven shape rows, another optional divider, then four
    ''' signed crotch direction rows. With no options set it has 7 + 1 + 11 + 4 = 23 rows (idx 22).
    ''' </summary>
    Friend Sub PantsSkirtsDefaultsTable()
        Dim idx As Integer
        Dim i As Integer
        Dim j As Integer = 1
        Dim l As Integer

        Try
            Dim iTableIndex As Integer = doc.Tables.Count
            Dim t As Table = doc.Tables.Create(doc.Range.End, 1, 1)
            Dim tCell As TableCell = Nothing
            t.Rows(0).Cells.Append()
            t = doc.Tables(iTableIndex)

            SetColumnWidth(t, 4)
            sLabel = "Sideseam Movement:"
            sData = RoundNum(udtDefault.SSMove * udtGlobal.dUnits).ToString
            AddTableCells(t, idx, "StepLabel", "TableBodyStyle", sLabel, sData)
            Dim newRowe As TableRow = t.Rows.InsertAfter(idx)

            idx += 1
            sLabel = "Hemline Movement:"
            sData = RoundNum(udtDefault.PantHemMove * udtGlobal.dUnits).ToString
            AddTableCells(t, idx, "StepLabel", "TableBodyStyle", sLabel, sData)
            Dim newRowf As TableRow = t.Rows.InsertAfter(idx)

            idx += 1
            sLabel = "Center Front Drop:"
            sData = RoundNum(udtDefault.CfDrop * udtGlobal.dUnits).ToString
            AddTableCells(t, idx, "StepLabel", "TableBodyStyle", sLabel, sData)
            Dim newRowg As TableRow = t.Rows.InsertAfter(idx)

            idx += 1
            sLabel = "Center Back Drop:"
            sData = RoundNum(udtDefault.CbDrop * udtGlobal.dUnits).ToString
            AddTableCells(t, idx, "StepLabel", "TableBodyStyle", sLabel, sData)
            Dim newRowh As TableRow = t.Rows.InsertAfter(idx)

            idx += 1
            sLabel = "Sideseam Drop:"
            sData = RoundNum(udtDefault.SsDrop * udtGlobal.dUnits).ToString
            AddTableCells(t, idx, "StepLabel", "TableBodyStyle", sLabel, sData)
            Dim newRowi As TableRow = t.Rows.InsertAfter(idx)

            idx += 1
            sLabel = "Front Crotch Extension:"
            sData = RoundNum(udtDefault.FCrotchExt * udtGlobal.dUnits).ToString
            AddTableCells(t, idx, "StepLabel", "TableBodyStyle", sLabel, sData)
            Dim newRowj As TableRow = t.Rows.InsertAfter(idx)

            idx += 1
            sLabel = "Back Crotch Extension:"
            sData = RoundNum(udtDefault.BCrotchExt * udtGlobal.dUnits).ToString
            AddTableCells(t, idx, "StepLabel", "TableBodyStyle", sLabel, sData)

            ' The Wild Cut row depends on udtStyle.WildCut, not on a udtDefault field. It appears
            ' directly under the back crotch extension row only when the flag is True.
            If udtStyle.WildCut = True Then
                Dim newRowja As TableRow = t.Rows.InsertAfter(idx)

                idx += 1
                sLabel = "Back Crotch:"
                sData = "Wild Cut"
                AddTableCells(t, idx, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            Dim newRowk As TableRow = t.Rows.InsertAfter(idx)

            idx += 1
            sLabel = "Crotch Cut:"
            ' The crotch cut is shown as a name from GetCrotchCut. Any PantCrotchCut value other
            ' than 2, 3 or 4 is shown as "Slack Cut".
            sData = GetCrotchCut()
            AddTableCells(t, idx, "StepLabel", "TableBodyStyle", sLabel, sData)

            If udtGuideText.IncludeImageDividers = True Then
                Dim newRow As TableRow = t.Rows.InsertAfter(idx)

                idx += 1
                sLabel = "-----"
                sData = "------"
                AddTableCells(t, idx, "TableCellDividerStyle", "TableCellDividerStyle", sLabel, sData)
            End If

            ' Each of the eleven shape rows uses RoundNum(value × dUnits), and each is preceded by
            ' an InsertAfter so that idx ends on the Center Back Extension row.
            Dim newRowl As TableRow = t.Rows.InsertAfter(idx)

            idx += 1
            sLabel = "Waist Circumference:"
            sData = RoundNum(udtDefault.LowWaist * udtGlobal.dUnits).ToString
            AddTableCells(t, idx, "StepLabel", "TableBodyStyle", sLabel, sData)
            Dim newRowm As TableRow = t.Rows.InsertAfter(idx)

            idx += 1
            sLabel = "Hip Shape:"
            sData = RoundNum(udtDefault.HipShape * udtGlobal.dUnits).ToString
            AddTableCells(t, idx, "StepLabel", "TableBodyStyle", sLabel, sData)
            Dim newRown As TableRow = t.Rows.InsertAfter(idx)

            idx += 1
            sLabel = "Hip Depth:"
            sData = RoundNum(udtDefault.HipDepth * udtGlobal.dUnits).ToString
            AddTableCells(t, idx, "StepLabel", "TableBodyStyle", sLabel, sData)
            Dim newRowo As TableRow = t.Rows.InsertAfter(idx)

            idx += 1
            sLabel = "Waistline Width:"
            sData = RoundNum(udtDefault.WaistbandWidth * udtGlobal.dUnits).ToString
            AddTableCells(t, idx, "StepLabel", "TableBodyStyle", sLabel, sData)
            Dim newRowp As TableRow = t.Rows.InsertAfter(idx)

            idx += 1
            sLabel = "Knee Depth:"
            sData = RoundNum(udtDefault.KneeDepth * udtGlobal.dUnits).ToString
            AddTableCells(t, idx, "StepLabel", "TableBodyStyle", sLabel, sData)
            Dim newRowq As TableRow = t.Rows.InsertAfter(idx)

            idx += 1
            sLabel = "Knee Width:"
            sData = RoundNum(udtDefault.KneeWidth * udtGlobal.dUnits).ToString
            AddTableCells(t, idx, "StepLabel", "TableBodyStyle", sLabel, sData)
            Dim newRowr As TableRow = t.Rows.InsertAfter(idx)

            idx += 1
            sLabel = "Pants Flare:"
            sData = RoundNum(udtDefault.PantFlare * udtGlobal.dUnits).ToString
            AddTableCells(t, idx, "StepLabel", "TableBodyStyle", sLabel, sData)
            Dim newRows As TableRow = t.Rows.InsertAfter(idx)

            idx += 1
            sLabel = "Flare:"
            sData = RoundNum(udtDefault.HemFlare * udtGlobal.dUnits).ToString
            AddTableCells(t, idx, "StepLabel", "TableBodyStyle", sLabel, sData)
            Dim newRowt As TableRow = t.Rows.InsertAfter(idx)

            idx += 1
            sLabel = "Center Front Extension:"
            sData = RoundNum(udtDefault.CfExtension * udtGlobal.dUnits).ToString
            AddTableCells(t, idx, "StepLabel", "TableBodyStyle", sLabel, sData)
            Dim newRowu As TableRow = t.Rows.InsertAfter(idx)

            idx += 1
            sLabel = "Center Back Extension:"
            sData = RoundNum(udtDefault.CbExtension * udtGlobal.dUnits).ToString
            AddTableCells(t, idx, "StepLabel", "TableBodyStyle", sLabel, sData)

            If udtGuideText.IncludeImageDividers = True Then
                Dim newRow As TableRow = t.Rows.InsertAfter(idx)

                idx += 1
                sLabel = "-----"
                sData = "------"
                AddTableCells(t, idx, "TableCellDividerStyle", "TableCellDividerStyle", sLabel, sData)
            End If

            ' Front crotch height follows the sign rule used in the sleeve table. Positive is "Up"
            ' and negative is "Down", the raw value is joined with " clicks", and zero shows "0
            ' clicks" under an "Up/Down" label.
            If udtDefault.FCrotchHeight <> 0 Then
                If udtDefault.FCrotchHeight > 0 Then
                    Dim newRowaa As TableRow = t.Rows.InsertAfter(idx)

                    idx += 1
                    sLabel = "Front Crotch Up:"
                    sData = udtDefault.FCrotchHeight & " clicks"
                    AddTableCells(t, idx, "StepLabel", "TableBodyStyle", sLabel, sData)
                Else
                    Dim newRowab As TableRow = t.Rows.InsertAfter(idx)

                    idx += 1
                    sLabel = "Front Crotch Down:"
                    sData = udtDefault.FCrotchHeight & " clicks"
                    AddTableCells(t, idx, "StepLabel", "TableBodyStyle", sLabel, sData)
                End If
            Else
                Dim newRowac As TableRow = t.Rows.InsertAfter(idx)

                idx += 1
                sLabel = "Front Crotch Up/Down:"
                sData = "0 clicks"
                AddTableCells(t, idx, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            ' For FCrotchWidth, a positive value is labelled "Left" and a negative value "Right",
            ' matching the front arm rows.
            If udtDefault.FCrotchWidth <> 0 Then
                If udtDefault.FCrotchWidth > 0 Then
                    Dim newRowaa As TableRow = t.Rows.InsertAfter(idx)

                    idx += 1
                    sLabel = "Front Crotch Left:"
                    sData = udtDefault.FCrotchWidth & " clicks"
                    AddTableCells(t, idx, "StepLabel", "TableBodyStyle", sLabel, sData)
                Else
                    Dim newRowab As TableRow = t.Rows.InsertAfter(idx)

                    idx += 1
                    sLabel = "Front Crotch Right:"
                    sData = udtDefault.FCrotchWidth & " clicks"
                    AddTableCells(t, idx, "StepLabel", "TableBodyStyle", sLabel, sData)
                End If
            Else
                Dim newRowac As TableRow = t.Rows.InsertAfter(idx)

                idx += 1
                sLabel = "Front Crotch Left/Right:"
                sData = "0 clicks"
                AddTableCells(t, idx, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            ' Back crotch height uses the same Up/Down sign rule as the front.
            If udtDefault.BCrotchHeight <> 0 Then
                If udtDefault.BCrotchHeight > 0 Then
                    Dim newRowaa As TableRow = t.Rows.InsertAfter(idx)

                    idx += 1
                    sLabel = "Back Crotch Up:"
                    sData = udtDefault.BCrotchHeight & " clicks"
                    AddTableCells(t, idx, "StepLabel", "TableBodyStyle", sLabel, sData)
                Else
                    Dim newRowab As TableRow = t.Rows.InsertAfter(idx)

                    idx += 1
                    sLabel = "Back Crotch Down:"
                    sData = udtDefault.BCrotchHeight & " clicks"
                    AddTableCells(t, idx, "StepLabel", "TableBodyStyle", sLabel, sData)
                End If
            Else
                Dim newRowac As TableRow = t.Rows.InsertAfter(idx)

                idx += 1
                sLabel = "Back Crotch Up/Down:"
                sData = "0 clicks"
                AddTableCells(t, idx, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            ' For BCrotchWidth, a positive value is labelled "Right" and a negative value "Left",
            ' the reverse of the front width mapping, as in the sleeve table.
            If udtDefault.BCrotchWidth <> 0 Then
                If udtDefault.BCrotchWidth > 0 Then
                    Dim newRowaa As TableRow = t.Rows.InsertAfter(idx)

                    idx += 1
                    sLabel = "Back Crotch Right:"
                    sData = udtDefault.BCrotchWidth & " clicks"
                    AddTableCells(t, idx, "StepLabel", "TableBodyStyle", sLabel, sData)
                Else
                    Dim newRowab As TableRow = t.Rows.InsertAfter(idx)

                    idx += 1
                    sLabel = "Back Crotch Left:"
                    sData = udtDefault.BCrotchWidth & " clicks"
                    AddTableCells(t, idx, "StepLabel", "TableBodyStyle", sLabel, sData)
                End If
            Else
                Dim newRowac As TableRow = t.Rows.InsertAfter(idx)

                idx += 1
                sLabel = "Back Crotch Left/Right "
                sData = "0 clicks"
                AddTableCells(t, idx, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            t.BeginUpdate()

            ' Each of the four direction blocks adds exactly one row. With both dividers and Wild
            ' Cut on, idx is therefore 25 here, and the loop formats 26 rows.
            For i = 0 To idx
                For l = 0 To j
                    tCell = t.Rows(i).Cells(l)
                    SetTableCells(tCell, 0.3, Color.White)
                    ChangeCellLineStyle(tCell, 0)
                Next l
            Next i

            t.EndUpdate()
        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodInfo.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Builds the Hems/Lengths table. It shows the chosen sleeve and pant length names followed by
    ''' the measurements for every sleeve length and every pant length. Without dividers it has 3 +
    ''' 8 + 3 + 10 = 24 rows (idx 23), and each of the three optional dividers adds one row.
    ''' </summary>
    Friend Sub HemLengthsDefaultsTable()
        Dim idx As Integer
        Dim i As Integer
        Dim j As Integer = 1
        Dim l As Integer
        Dim sGarmentType As String = GetGarmentType(udtDefault.GarmentType)
        ' These calls run before the Try, so an exception from any of them is not handled here. It
        ' reaches the Catch in DefaultsSummaries, which skips this section, every later section
        ' and the save.
        GetDefaultPantLength()
        GetDefaultSleeveLength()
        ' SetDefaultLengths must run after the two GetDefault calls and before the table is built,
        ' because it fills SleeveLengthName and PantLengthName, which the "Sleeve Length:" and
        ' "Pant Length:" rows display.
        SetDefaultLengths()

        Try
            Dim iTableIndex As Integer = doc.Tables.Count
            Dim t As Table = doc.Tables.Create(doc.Range.End, 1, 1)
            Dim tCell As TableCell = Nothing
            t.Rows(0).Cells.Append()
            t = doc.Tables(iTableIndex)

            SetColumnWidth(t, 4)
            sLabel = "Sleeve Length:"
            ' If SleeveLengthOption is outside 1–4, SetDefaultLengths leaves this name unchanged,
            ' so the row shows whatever value the field already held.
            sData = udtDefault.SleeveLengthName
            AddTableCells(t, idx, "StepLabel", "TableBodyStyle", sLabel, sData)
            Dim newRow As TableRow = t.Rows.InsertAfter(idx)

            idx += 1
            sLabel = "Sleeve Underarm Length:"
            sData = RoundNum(udtDefault.SleeveUnderarmLength * udtGlobal.dUnits).ToString
            AddTableCells(t, idx, "StepLabel", "TableBodyStyle", sLabel, sData)
            ' Unlike the other builders, this method declares one newRow variable and reassigns it
            ' for every insert. The row protocol is unchanged: insert after idx, then increment.
            newRow = t.Rows.InsertAfter(idx)

            idx += 1
            sLabel = "Sleeve Hem Circumference:"
            sData = RoundNum(udtDefault.SleeveHemCir * udtGlobal.dUnits).ToString
            AddTableCells(t, idx, "StepLabel", "TableBodyStyle", sLabel, sData)

            If udtGuideText.IncludeImageDividers = True Then
                newRow = t.Rows.InsertAfter(idx)

                idx += 1
                sLabel = "-----"
                sData = "------"
                AddTableCells(t, idx, "TableCellDividerStyle", "TableCellDividerStyle", sLabel, sData)
            End If

            newRow = t.Rows.InsertAfter(idx)

            idx += 1
            sLabel = "Short Sleeve Length:"
            ' The four sleeve length/hem pairs (short, elbow, three-quarter, wrist) are always
            ' listed, whichever sleeve length is selected above.
            sData = RoundNum(udtDefault.SleeveShortLen * udtGlobal.dUnits).ToString
            AddTableCells(t, idx, "StepLabel", "TableBodyStyle", sLabel, sData)
            newRow = t.Rows.InsertAfter(idx)

            idx += 1
            sLabel = "Short Sleeve Hem Circ:"
            sData = RoundNum(udtDefault.SleeveShortHem * udtGlobal.dUnits).ToString
            AddTableCells(t, idx, "StepLabel", "TableBodyStyle", sLabel, sData)
            newRow = t.Rows.InsertAfter(idx)

            idx += 1
            sLabel = "Elbow Sleeve Length:"
            sData = RoundNum(udtDefault.SleeveElbowLen * udtGlobal.dUnits).ToString
            AddTableCells(t, idx, "StepLabel", "TableBodyStyle", sLabel, sData)
            newRow = t.Rows.InsertAfter(idx)

            idx += 1
            sLabel = "Elbow Sleeve Hem Circ:"
            sData = RoundNum(udtDefault.SleeveElbowHem * udtGlobal.dUnits).ToString
            AddTableCells(t, idx, "StepLabel", "TableBodyStyle", sLabel, sData)
            newRow = t.Rows.InsertAfter(idx)

            idx += 1
            sLabel = "Three Qtr Sleeve Length:"
            sData = RoundNum(udtDefault.SleeveThreeQtrLen * udtGlobal.dUnits).ToString
            AddTableCells(t, idx, "StepLabel", "TableBodyStyle", sLabel, sData)
            newRow = t.Rows.InsertAfter(idx)

            idx += 1
            sLabel = "Three Qtr Sleeve Hem Circ:"
            sData = RoundNum(udtDefault.SleeveThreeQtrHem * udtGlobal.dUnits).ToString
            AddTableCells(t, idx, "StepLabel", "TableBodyStyle", sLabel, sData)
            newRow = t.Rows.InsertAfter(idx)

            idx += 1
            sLabel = "Wrist Sleeve Length:"
            sData = RoundNum(udtDefault.SleeveWristLen * udtGlobal.dUnits).ToString
            AddTableCells(t, idx, "StepLabel", "TableBodyStyle", sLabel, sData)
            newRow = t.Rows.InsertAfter(idx)

            idx += 1
            sLabel = "Wrist Sleeve Hem Circ:"
            sData = RoundNum(udtDefault.SleeveWristHem * udtGlobal.dUnits).ToString
            AddTableCells(t, idx, "StepLabel", "TableBodyStyle", sLabel, sData)

            If udtGuideText.IncludeImageDividers = True Then
                newRow = t.Rows.InsertAfter(idx)

                idx += 1
                sLabel = "-----"
                sData = "------"
                AddTableCells(t, idx, "TableCellDividerStyle", "TableCellDividerStyle", sLabel, sData)
            End If

            newRow = t.Rows.InsertAfter(idx)

            idx += 1
            sLabel = "Pant Length:"
            ' If PantLengthOption is outside 1–5, this keeps whatever PantLengthName already held.
            sData = udtDefault.PantLengthName
            AddTableCells(t, idx, "StepLabel", "TableBodyStyle", sLabel, sData)
            newRow = t.Rows.InsertAfter(idx)

            idx += 1
            sLabel = "Inseam Length:"
            ' The pant rows use CInt rather than RoundNum, so they are shown as whole numbers.
            ' CInt rounds to the nearest integer and sends exact halves to the even neighbour: a
            ' product of 30.5 shows as 30 and 31.5 shows as 32.
            sData = CInt(udtDefault.PantsFinLength * udtGlobal.dUnits).ToString
            AddTableCells(t, idx, "StepLabel", "TableBodyStyle", sLabel, sData)
            newRow = t.Rows.InsertAfter(idx)

            idx += 1
            sLabel = "Pant Hem Circumference:"
            sData = CInt(udtDefault.PantHemCir * udtGlobal.dUnits).ToString
            AddTableCells(t, idx, "StepLabel", "TableBodyStyle", sLabel, sData)

            If udtGuideText.IncludeImageDividers = True Then
                newRow = t.Rows.InsertAfter(idx)

                idx += 1
                sLabel = "-----"
                sData = "------"
                AddTableCells(t, idx, "TableCellDividerStyle", "TableCellDividerStyle", sLabel, sData)
            End If

            ' The five pant styles (shorts, Bermuda, knee, capri, ankle) each contribute an inseam
            ' row and a hem row, all converted with CInt.
            newRow = t.Rows.InsertAfter(idx)

            idx += 1
            sLabel = "Shorts Inseam Length:"
            sData = CInt(udtDefault.PantShortsLen * udtGlobal.dUnits).ToString
            AddTableCells(t, idx, "StepLabel", "TableBodyStyle", sLabel, sData)
            newRow = t.Rows.InsertAfter(idx)

            idx += 1
            sLabel = "Shorts Hem Circumference:"
            sData = CInt(udtDefault.PantShortsHem * udtGlobal.dUnits).ToString
            AddTableCells(t, idx, "StepLabel", "TableBodyStyle", sLabel, sData)
            newRow = t.Rows.InsertAfter(idx)

            idx += 1
            sLabel = "Bermuda Inseam Length:"
            sData = CInt(udtDefault.PantBermudaLen * udtGlobal.dUnits).ToString
            AddTableCells(t, idx, "StepLabel", "TableBodyStyle", sLabel, sData)
            newRow = t.Rows.InsertAfter(idx)

            idx += 1
            sLabel = "Bermuda Hem Circumference:"
            sData = CInt(udtDefault.PantBermudaHem * udtGlobal.dUnits).ToString
            AddTableCells(t, idx, "StepLabel", "TableBodyStyle", sLabel, sData)
            newRow = t.Rows.InsertAfter(idx)

            idx += 1
            sLabel = "Knee Inseam Length:"
            sData = CInt(udtDefault.PantKneeLen * udtGlobal.dUnits).ToString
            AddTableCells(t, idx, "StepLabel", "TableBodyStyle", sLabel, sData)
            newRow = t.Rows.InsertAfter(idx)

            idx += 1
            sLabel = "Knee Hem Circumference:"
            sData = CInt(udtDefault.PantKneeHem * udtGlobal.dUnits).ToString
            AddTableCells(t, idx, "StepLabel", "TableBodyStyle", sLabel, sData)
            newRow = t.Rows.InsertAfter(idx)

            idx += 1
            sLabel = "Capri Inseam Length:"
            sData = CInt(udtDefault.PantCapriLen * udtGlobal.dUnits).ToString
            AddTableCells(t, idx, "StepLabel", "TableBodyStyle", sLabel, sData)
            newRow = t.Rows.InsertAfter(idx)

            idx += 1
            sLabel = "Capri Hem Circumference:"
            sData = CInt(udtDefault.PantCapriHem * udtGlobal.dUnits).ToString
            AddTableCells(t, idx, "StepLabel", "TableBodyStyle", sLabel, sData)
            newRow = t.Rows.InsertAfter(idx)

            idx += 1
            sLabel = "Ankle Inseam Length:"
            sData = CInt(udtDefault.PantAnkleLen * udtGlobal.dUnits).ToString
            AddTableCells(t, idx, "StepLabel", "TableBodyStyle", sLabel, sData)
            newRow = t.Rows.InsertAfter(idx)

            idx += 1
            sLabel = "Ankle Hem Circumference:"
            sData = CInt(udtDefault.PantAnkleHem * udtGlobal.dUnits).ToString
            AddTableCells(t, idx, "StepLabel", "TableBodyStyle", sLabel, sData)

            t.BeginUpdate()

            ' The loop bound is the final idx, 23 without dividers, so all 24 rows × 2 cells are
            ' formatted.
            For i = 0 To idx
                For l = 0 To j
                    tCell = t.Rows(i).Cells(l)
                    SetTableCells(tCell, 0.3, Color.White)
                    ChangeCellLineStyle(tCell, 0)
                Next l
            Next i

            t.EndUpdate()
        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodInfo.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Builds the Overlay Settings table with seven fixed rows (idx ends at 6) from the Shell
    ''' fields of udtDefault. The length and pant rows are shown as whole numbers via CInt, while
    ''' the sleeve and knee rows use RoundNum.
    ''' </summary>
    Friend Sub OverlayDefaultsTable()
        Dim idx As Integer
        Dim i As Integer
        Dim j As Integer = 1
        Dim l As Integer

        Try
            Dim iTableIndex As Integer = doc.Tables.Count
            Dim t As Table = doc.Tables.Create(doc.Range.End, 1, 1)
            Dim tCell As TableCell = Nothing
            t.Rows(0).Cells.Append()
            t = doc.Tables(iTableIndex)

            SetColumnWidth(t, 4)
            sLabel = "Cb/Hem Length:"
            ' udtMeas.Cb is added to ShellFinLength before the sum is multiplied by dUnits and
            ' rounded with CInt. For example, a sum of 25.4 with dUnits = 1 shows as 25.
            sData = CInt((udtDefault.ShellFinLength + udtMeas.Cb) * udtGlobal.dUnits).ToString
            AddTableCells(t, idx, "StepLabel", "TableBodyStyle", sLabel, sData)
            Dim newRow As TableRow = t.Rows.InsertAfter(idx)

            idx += 1
            sLabel = "Sleeve Underarm Length:"
            sData = RoundNum(udtDefault.ShellSleeveLength * udtGlobal.dUnits).ToString
            AddTableCells(t, idx, "StepLabel", "TableBodyStyle", sLabel, sData)
            Dim newRow1 As TableRow = t.Rows.InsertAfter(idx)

            idx += 1
            sLabel = "Sleeve Hem Circumference:"
            sData = RoundNum(udtDefault.ShellSleeveHemCir * udtGlobal.dUnits).ToString
            AddTableCells(t, idx, "StepLabel", "TableBodyStyle", sLabel, sData)
            Dim newRow3 As TableRow = t.Rows.InsertAfter(idx)

            idx += 1
            sLabel = "Knee Depth:"
            sData = RoundNum(udtDefault.ShellKneeDepth * udtGlobal.dUnits).ToString
            AddTableCells(t, idx, "StepLabel", "TableBodyStyle", sLabel, sData)
            Dim newRow4 As TableRow = t.Rows.InsertAfter(idx)

            idx += 1
            sLabel = "Knee Width:"
            sData = RoundNum(udtDefault.ShellKneeWidth * udtGlobal.dUnits).ToString
            AddTableCells(t, idx, "StepLabel", "TableBodyStyle", sLabel, sData)
            Dim newRow5 As TableRow = t.Rows.InsertAfter(idx)

            idx += 1
            sLabel = "Pant Length:"
            ' Pant length and pant hem circumference use CInt like the pant rows in the
            ' Hems/Lengths table.
            sData = CInt(udtDefault.ShellPantLength * udtGlobal.dUnits).ToString
            AddTableCells(t, idx, "StepLabel", "TableBodyStyle", sLabel, sData)
            Dim newRow8 As TableRow = t.Rows.InsertAfter(idx)

            idx += 1
            sLabel = "Pant Hem Circumference:"
            sData = CInt(udtDefault.ShellPantHemCir * udtGlobal.dUnits).ToString
            AddTableCells(t, idx, "StepLabel", "TableBodyStyle", sLabel, sData)

            t.BeginUpdate()

            For i = 0 To idx
                For l = 0 To j
                    tCell = t.Rows(i).Cells(l)
                    SetTableCells(tCell, 0.3, Color.White)
                    ChangeCellLineStyle(tCell, 0)
                Next l
            Next i

            t.EndUpdate()
        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodInfo.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Converts the numeric sleeve and pant length options into the names shown in the Hems/Lengths
    ''' table. The result is written into udtDefault rather than returned. Option values without a
    ''' Case leave the existing name untouched, because neither Select has a Case Else.
    ''' </summary>
    Private Sub SetDefaultLengths()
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

        ' Pant options run from 1 to 5, one more than the sleeve options, and 5 maps to the full
        ' "Pant" length.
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
    ''' Maps udtDefault.BDarts to the back dart name shown in the Darts table. Values 0–4 each have
    ''' a name, and any other value falls through to "Shoulder", the same text as code 1. The result
    ''' is returned; DartsDefaultsTable stores it into udtDefault.BackShoulderDartName.
    ''' </summary>
    Friend Function GetDefaultBackShoulderDartName() As String
        Select Case udtDefault.BDarts
            Case Is = 0
                Return "No Darts"

            Case Is = 1
                Return "Shoulder"

            Case Is = 2
                Return "Neckline"

            Case Is = 3
                Return "Armscye"

            Case Is = 4
                Return "Center Back"

            ' The fallback means an unknown or out-of-range code shows as "Shoulder" rather than
            ' as blank text.
            Case Else
                Return "Shoulder"
        End Select
    End Function

    ''' <summary>
    ''' Maps udtDefault.PantCrotchCut to a display name. Codes 2, 3 and 4 have their own names, and
    ''' every other value, including 0, 1 and negatives, returns "Slack Cut".
    ''' </summary>
    Private Function GetCrotchCut() As String
        Select Case udtDefault.PantCrotchCut
            Case Is = 2
                Return "Trouser Cut"

            Case Is = 3
                Return "Jeans Cut"

            Case Is = 4
                Return "Culotte Cut"

            Case Else
                Return "Slack Cut"
        End Select
    End Function

End Module
