' Builds the Defaults Summary document and saves it in OpenXml format to the path in
' gsDefaultsRTF. DefaultsSummaries opens a RichEditDocumentServer, points doc at its document,
' adds the styles, then writes a title and a fixed sequence of sections. Each section is a heading
' plus one two-column label/value table made by one of the table methods. Every table method
' appends at the end of doc, so it depends on DefaultsSummaries having set doc, and the calling
' order fixes the section order. The table methods share the module fields sLabel and sData as
' scratch space for the row being written, and read their values from udtDefault, udtMeas,
' udtSetting, udtStyle, udtGlobal and udtGuideText.
Imports DevExpress.XtraRichEdit
Imports DevExpress.XtraRichEdit.API.Native

Module modPMCDefaultsTables
    ''' <summary>
    ''' Scratch label text for the row being added. Every table method sets it right before each
    ''' AddTableCells call, so a value left from an earlier row or table is never written again.
    ''' </summary>
    Private sLabel As String
    ''' <summary>
    ''' Scratch value text paired with sLabel. It holds the formatted number, name or clicks text
    ''' for the same row, and it is likewise overwritten before every use.
    ''' </summary>
    Private sData As String

    ''' <summary>
    ''' Produces the whole summary in one pass. The document is built in memory and written to disk
    ''' only at the end, so a failure caught here before the save means this call writes no file.
    ''' </summary>
    Friend Sub DefaultsSummaries()
        Try
            ' The server lives only for this Using block and is disposed after the save. In the
            ' shown code, the table methods that append to doc are only reached from inside this
            ' block.
            Using rtf As New RichEditDocumentServer
            ' Points doc, which the table methods also use, at this server's document; every later
            ' insertion in this file goes through doc.
            doc = rtf.Document
            ' While the unit is Inch, numeric measurements passed to the DevExpress document API
            ' in the steps below are read as inches.
            doc.Unit = DevExpress.Office.DocumentUnit.Inch
            ' The paragraph and character styles are added before anything is inserted, ahead of
            ' the first heading and table that name styles such as StepLabel and TableBodyStyle.
            modWordStyles.AddParagraphStyles()
            modWordStyles.AddCharacterStyles()
            ' The title goes first, then an optional divider, then the chart and garment header
            ' table. Each later section follows the same pattern: heading, one line feed, then its
            ' table.
            modWordProcessor.InsertHeader("SectionTitle", 2, 0, "", "Defaults Summary")
            ' Every divider between sections depends on the single IncludeSectionDividers flag and
            ' uses the same arguments. When the flag is off, the sections follow one another
            ' directly.
            If udtGuideText.IncludeSectionDividers Then _
                modWordProcessor.InsertSectionDivider(4, 25)
            ' A two-row table with the chart name and garment type, written before any StepLabel
            ' section heading.
            CreateDefaultsHeaderTable()
            If udtGuideText.IncludeSectionDividers Then _
                modWordProcessor.InsertSectionDivider(4, 25)
            ' The order of the calls here is the order in the saved file: General, Sleeves,
            ' Pockets, Darts, Pants/Skirts, Hems/Lengths, Overlay Settings, then optional Notes.
            ' Each table method catches errors raised inside its own Try block, so a failure there
            ' is reported and this method goes on to the next heading.
            modWordProcessor.InsertHeader("StepLabel", 1, 0, "", "General")
            modWordProcessor.AppendLineFeedText(1)
            GeneralDefaultsTable()
            If udtGuideText.IncludeSectionDividers Then _
                modWordProcessor.InsertSectionDivider(4, 25)
            modWordProcessor.InsertHeader("StepLabel", 1, 0, "", "Sleeves")
            modWordProcessor.AppendLineFeedText(1)
            SleevesDefaultsTable()
            If udtGuideText.IncludeSectionDividers Then _
                modWordProcessor.InsertSectionDivider(4, 25)
            modWordProcessor.InsertHeader("StepLabel", 1, 0, "", "Pockets")
            modWordProcessor.AppendLineFeedText(1)
            PocketsDefaultsTable()
            If udtGuideText.IncludeSectionDividers Then _
                modWordProcessor.InsertSectionDivider(4, 25)
            modWordProcessor.InsertHeader("StepLabel", 1, 0, "", "Darts")
            modWordProcessor.AppendLineFeedText(1)
            DartsDefaultsTable()
            If udtGuideText.IncludeSectionDividers Then _
                modWordProcessor.InsertSectionDivider(4, 25)
            modWordProcessor.InsertHeader("StepLabel", 1, 0, "", "Pants/Skirts")
            modWordProcessor.AppendLineFeedText(1)
            PantsSkirtsDefaultsTable()
            If udtGuideText.IncludeSectionDividers Then _
                modWordProcessor.InsertSectionDivider(4, 25)
            modWordProcessor.InsertHeader("StepLabel", 1, 0, "", "Hems/Lengths")
            modWordProcessor.AppendLineFeedText(1)
            ' HemLengthsDefaultsTable makes three setup calls before its Try block. An exception
            ' from those reaches the Catch here instead, which skips the remaining sections and
            ' the save.
            HemLengthsDefaultsTable()
            If udtGuideText.IncludeSectionDividers Then _
                modWordProcessor.InsertSectionDivider(4, 25)
            modWordProcessor.InsertHeader("StepLabel", 1, 0, "", "Overlay Settings")
            modWordProcessor.AppendLineFeedText(1)
            OverlayDefaultsTable()
            ' Notes are optional: when FitNotes equals String.Empty, the divider, heading and
            ' paragraph are all skipped. Visual Basic string comparison treats Nothing as equal to
            ' an empty string, so a FitNotes of Nothing skips them too.
            If udtDefault.FitNotes <> String.Empty Then
                If udtGuideText.IncludeSectionDividers Then _
                    modWordProcessor.InsertSectionDivider(4, 25)
                modWordProcessor.InsertHeader("StepLabel", 1, 0, "", "Notes")
                ' The notes are written as an indented paragraph rather than as a table, unlike
                ' the other StepLabel sections.
                modWordProcessor.AppendIndentedParagraphText(udtDefault.FitNotes, False)
            End If
            ' One trailing line feed ends the document, after either the Overlay table or the
            ' notes.
            modWordProcessor.AppendLineFeedText(1)
            ' The unit goes back to the document's own unit once all content is placed and before
            ' the save, so the Inch setting covers only the building steps.
            doc.Unit = DevExpress.Office.DocumentUnit.Document
            ' The format is given explicitly as OpenXml, so the saved file is in that format
            ' whatever file name gsDefaultsRTF holds.
            rtf.SaveDocument(gsDefaultsRTF, DocumentFormat.OpenXml)
            End Using
        Catch ex As Exception
            ' The method's name, taken through reflection, is passed with the exception to
            ' GeneralError. The exception is not rethrown, so the caller goes on as if the call
            ' had finished.
            Dim st As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(st, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Writes the two-row header table holding the chart name and the garment type name at the
    ''' current end of doc. It follows the same create, fill and format steps as the section table
    ''' methods.
    ''' </summary>
    Friend Sub CreateDefaultsHeaderTable()
        Try
            Dim iRow As Integer = 1
            Dim iCol As Integer
            Dim iCount As Integer
            Dim sGarmentType As String
            Dim iCurRow As Integer
            Dim cell As DevExpress.XtraRichEdit.API.Native.TableCell

            ' GetGarmentType turns the garment type into text before the table is made. It reads
            ' the same udtDefault.GarmentType value that GeneralDefaultsTable branches on.
            sGarmentType = GetGarmentType(udtDefault.GarmentType)
            ' The table count is read before the table is created, so it equals the zero-based
            ' index the new table gets once it is appended at the end. For example, with 3 tables
            ' already in doc, the new one is read back as doc.Tables(3). This relies on the new
            ' table being the last entry in doc.Tables.
            iCount = doc.Tables.Count
            ' Create HeaderTable
            Dim HeaderTable As Table = doc.Tables.Create(doc.Range.End, 1, 1)
            Dim row As TableRow = Nothing
            row = HeaderTable.Rows(0)
            ' Tables.Create made a one-by-one table. Appending a cell to row 0 gives the two
            ' columns, label and value, that every row uses, and the formatting loop below reads
            ' cell 1 of each row.
            row.Cells.Append()
            ' Get newly created table
            HeaderTable = doc.Tables(iCount)
            ' The column width is set on the table taken back by index, with the same width
            ' argument that every table in this file uses.
            modWordTables.SetColumnWidth(HeaderTable, 4)
            sLabel = "Chart:"
            sData = udtMeas.ChartName

            ' Row 0 already exists from Tables.Create, so the first label/value pair is written
            ' there without inserting a row.
            iCurRow = 0
            modWordTables.AddTableCells(HeaderTable, iCurRow, "StepLabel", "TableBodyStyle", sLabel,
                                       sData)
            ' InsertAfter takes the index of the current last row, so it must run before iCurRow
            ' is increased. After the increase, iCurRow again names the last row, which is the one
            ' AddTableCells then fills. Every table method in this file keeps this insert,
            ' increment, fill order.
            row = HeaderTable.Rows.InsertAfter(iCurRow)
            iCurRow = iCurRow + 1
            sLabel = "Garment Type:"
            sData = sGarmentType

            modWordTables.AddTableCells(HeaderTable, iCurRow, "StepLabel", "TableBodyStyle", sLabel,
                                       sData)

            ' All rows are formatted only after the last one is added. BeginUpdate and EndUpdate
            ' bracket the work so the cell changes are applied to the table as one batch.
            HeaderTable.BeginUpdate()
            ' The outer loop runs from 0 to the final iCurRow, which covers exactly the rows
            ' written. Here those are rows 0 and 1, so four cells are formatted.
            For iRow = 0 To iCurRow
                For iCol = 0 To 1
                    cell = HeaderTable.Rows(iRow).Cells(iCol)
                    modWordTables.SetTableCells(cell, 0.3, System.Drawing.Color.White)
                    modWordTables.ChangeCellLineStyle(cell, 0)
                Next
            Next
            HeaderTable.EndUpdate()

        Catch ex As Exception
            Dim st As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(st, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Writes the General table: allowances, ease values, neck and collar, shoulder, and armhole
    ''' settings. Measured values are multiplied by udtGlobal.dUnits and passed through RoundNum.
    ''' Divider rows go between the groups only when IncludeImageDividers is set.
    ''' </summary>
    Friend Sub GeneralDefaultsTable()
        Try
            Dim iRow As Integer = 1
            Dim iCol As Integer
            Dim iCount As Integer
            Dim iCurRow As Integer
            Dim cell As DevExpress.XtraRichEdit.API.Native.TableCell


            ' The count taken before creation is the index the new table will have, as in the
            ' header table.
            iCount = doc.Tables.Count
            ' Create Table
            Dim tHdr As Table = doc.Tables.Create(doc.Range.End, 1, 1)
            Dim row As TableRow = Nothing
            row = tHdr.Rows(0)
            row.Cells.Append()
            ' Get newly created table
            tHdr = doc.Tables(iCount)
            modWordTables.SetColumnWidth(tHdr, 4)
            ' The garment type decides how many allowance rows lead the table. Type 1 gets only
            ' the seam allowance in row 0; any other value also gets hem allowance and facing
            ' width, which leaves iCurRow at 2.
            Select Case udtDefault.GarmentType
                Case 1
                    sLabel = "Seam Allowance:"
                    ' The seam allowance text comes from GetSeamsByUnits, not from a udtDefault
                    ' value scaled here like the rows below.
                    sData = GetSeamsByUnits()

                    iCurRow = 0
                    modWordTables.AddTableCells(tHdr, iCurRow, "StepLabel", "TableBodyStyle", sLabel,
                                           sData)
                Case Else
                    sLabel = "Seam Allowance:"
                    sData = GetSeamsByUnits()

                    iCurRow = 0
                    modWordTables.AddTableCells(tHdr, iCurRow, "StepLabel", "TableBodyStyle", sLabel,
                                           sData)
                    row = tHdr.Rows.InsertAfter(iCurRow)
                    iCurRow = iCurRow + 1
                    sLabel = "Hem Allowance:"
                    ' Hem and facing widths are read from udtSetting, not udtDefault, and are
                    ' multiplied by dUnits before RoundNum.
                    sData = RoundNum(udtSetting.HemWidth * udtGlobal.dUnits).ToString

                    modWordTables.AddTableCells(tHdr, iCurRow, "StepLabel", "TableBodyStyle", sLabel,
                                           sData)
                    row = tHdr.Rows.InsertAfter(iCurRow)
                    iCurRow = iCurRow + 1
                    sLabel = "Facing Width:"
                    sData = RoundNum(udtSetting.FacingWidth * udtGlobal.dUnits).ToString

                    modWordTables.AddTableCells(tHdr, iCurRow, "StepLabel", "TableBodyStyle", sLabel,
                                           sData)
            End Select
            ' A divider row uses TableCellDividerStyle in both cells and dash strings as its text.
            ' With IncludeImageDividers off, the groups follow one another with no row between
            ' them, and each skipped divider moves every later row up by one index.
            If udtGuideText.IncludeImageDividers Then
                row = tHdr.Rows.InsertAfter(iCurRow)
                iCurRow = iCurRow + 1
                sLabel = "-----"
                sData = "------"
                modWordTables.AddTableCells(tHdr, iCurRow, "TableCellDividerStyle", "TableCellDividerStyle",
                     sLabel, sData)
            End If
            ' CHEST EASE
            row = tHdr.Rows.InsertAfter(iCurRow)
            iCurRow = iCurRow + 1
            sLabel = "Chest Ease:"
            ' The ease rows follow the common pattern: the stored value times dUnits, passed to
            ' RoundNum, then shown with ToString.
            sData = RoundNum(udtDefault.ChestEase * udtGlobal.dUnits).ToString
            modWordTables.AddTableCells(tHdr, iCurRow, "StepLabel", "TableBodyStyle", sLabel,
                                       sData)
            ' WAIST EASE
            row = tHdr.Rows.InsertAfter(iCurRow)
            iCurRow = iCurRow + 1
            sLabel = "Waist Ease:"
            sData = RoundNum(udtDefault.WaistEase * udtGlobal.dUnits).ToString
            modWordTables.AddTableCells(tHdr, iCurRow, "StepLabel", "TableBodyStyle", sLabel,
                                       sData)
            ' HIP EASE
            row = tHdr.Rows.InsertAfter(iCurRow)
            iCurRow = iCurRow + 1
            sLabel = "Hip Ease:"
            sData = RoundNum(udtDefault.HipEase * udtGlobal.dUnits).ToString
            modWordTables.AddTableCells(tHdr, iCurRow, "StepLabel", "TableBodyStyle", sLabel,
                                       sData)
            ' CROTCH EASE
            row = tHdr.Rows.InsertAfter(iCurRow)
            iCurRow = iCurRow + 1
            sLabel = "Crotch Ease:"
            sData = RoundNum(udtDefault.CrotchEase * udtGlobal.dUnits).ToString
            modWordTables.AddTableCells(tHdr, iCurRow, "StepLabel", "TableBodyStyle", sLabel,
                                       sData)
            ' The Zero Ease row is added only when ZeroEase is True, and it then always reads Yes.
            ' When ZeroEase is False, no row is written at all.
            If udtDefault.ZeroEase Then
                row = tHdr.Rows.InsertAfter(iCurRow)
                iCurRow = iCurRow + 1
                sLabel = "Zero Ease:"
                sData = "Yes"
                modWordTables.AddTableCells(tHdr, iCurRow, "StepLabel", "TableBodyStyle",
                     sLabel,
                     sData)
            End If
            If udtGuideText.IncludeImageDividers Then
                row = tHdr.Rows.InsertAfter(iCurRow)
                iCurRow = iCurRow + 1
                sLabel = "-----"
                sData = "------"
                modWordTables.AddTableCells(tHdr, iCurRow, "TableCellDividerStyle", "TableCellDividerStyle",
                     sLabel, sData)
            End If
            ' FRONT NECK DEPTH
            row = tHdr.Rows.InsertAfter(iCurRow)
            iCurRow = iCurRow + 1
            sLabel = "Front Neck Depth:"
            sData = RoundNum(udtDefault.FNeckDepth * udtGlobal.dUnits).ToString

            modWordTables.AddTableCells(tHdr, iCurRow, "StepLabel", "TableBodyStyle", sLabel,
                                       sData)
            ' BACK NECK DEPTH
            row = tHdr.Rows.InsertAfter(iCurRow)
            iCurRow = iCurRow + 1
            sLabel = "Back Neck Depth:"
            sData = RoundNum(udtDefault.BNeckDepth * udtGlobal.dUnits).ToString

            modWordTables.AddTableCells(tHdr, iCurRow, "StepLabel", "TableBodyStyle", sLabel,
                                       sData)
            ' NECK WIDTH
            row = tHdr.Rows.InsertAfter(iCurRow)
            iCurRow = iCurRow + 1
            sLabel = "Neck Width:"
            sData = RoundNum(udtDefault.NeckWidth * udtGlobal.dUnits).ToString

            modWordTables.AddTableCells(tHdr, iCurRow, "StepLabel", "TableBodyStyle", sLabel,
                                       sData)
            ' NECK POINT
            row = tHdr.Rows.InsertAfter(iCurRow)
            iCurRow = iCurRow + 1
            sLabel = "Neck Point:"
            sData = RoundNum(udtDefault.NeckPoint * udtGlobal.dUnits).ToString

            modWordTables.AddTableCells(tHdr, iCurRow, "StepLabel", "TableBodyStyle", sLabel, sData)
            ' Here the row is inserted above the COLLAR WIDTH marker, but the insert, increment,
            ' fill order is the same as in every other row.
            row = tHdr.Rows.InsertAfter(iCurRow)
            ' COLLAR WIDTH
            iCurRow = iCurRow + 1
            sLabel = "Collar Width:"
            sData = RoundNum(udtDefault.CollarWidth * udtGlobal.dUnits).ToString

            modWordTables.AddTableCells(tHdr, iCurRow, "StepLabel", "TableBodyStyle", sLabel,
                                       sData)
            If udtGuideText.IncludeImageDividers Then
                row = tHdr.Rows.InsertAfter(iCurRow)
                iCurRow = iCurRow + 1
                sLabel = "-----"
                sData = "------"
                modWordTables.AddTableCells(tHdr, iCurRow, "TableCellDividerStyle", "TableCellDividerStyle",
                     sLabel, sData)
            End If
            ' SHOULDER HEIGHT
            row = tHdr.Rows.InsertAfter(iCurRow)
            iCurRow = iCurRow + 1
            sLabel = "Shoulder Height:"
            sData = RoundNum(udtDefault.ShoulderHeight * udtGlobal.dUnits).ToString

            modWordTables.AddTableCells(tHdr, iCurRow, "StepLabel", "TableBodyStyle", sLabel,
                                       sData)
            ' SHOULDER POINT
            row = tHdr.Rows.InsertAfter(iCurRow)
            iCurRow = iCurRow + 1
            sLabel = "Shoulder Point:"
            sData = RoundNum(udtDefault.ShoulderPoint * udtGlobal.dUnits).ToString

            modWordTables.AddTableCells(tHdr, iCurRow, "StepLabel", "TableBodyStyle", sLabel,
                                       sData)
            If udtGuideText.IncludeImageDividers Then
                row = tHdr.Rows.InsertAfter(iCurRow)
                iCurRow = iCurRow + 1
                sLabel = "-----"
                sData = "------"
                modWordTables.AddTableCells(tHdr, iCurRow, "TableCellDividerStyle", "TableCellDividerStyle",
                     sLabel, sData)
            End If
            ' ARMHOLE DEPTH
            row = tHdr.Rows.InsertAfter(iCurRow)
            iCurRow = iCurRow + 1
            sLabel = "Armhole Depth:"
            ' Armhole Depth is read from ArmDrop, and Sideseam Movement below is read from
            ' SideArmPoint.
            sData = RoundNum(udtDefault.ArmDrop * udtGlobal.dUnits).ToString

            modWordTables.AddTableCells(tHdr, iCurRow, "StepLabel", "TableBodyStyle", sLabel,
                                       sData)
            ' SIdESEAM MOVEMENT
            row = tHdr.Rows.InsertAfter(iCurRow)
            iCurRow = iCurRow + 1
            sLabel = "Sideseam Movement:"
            sData = RoundNum(udtDefault.SideArmPoint * udtGlobal.dUnits).ToString

            modWordTables.AddTableCells(tHdr, iCurRow, "StepLabel", "TableBodyStyle", sLabel,
                                       sData)
            ' The formatting loop walks every row written. Worked count for a garment type other
            ' than 1, with image dividers on and ZeroEase off: 3 allowance rows, 4 dividers, 4
            ' ease rows, 5 neck and collar rows, 2 shoulder rows and 2 armhole rows make 20 rows.
            ' iCurRow therefore ends at 19, and 40 cells are formatted.
            tHdr.BeginUpdate()
            For iRow = 0 To iCurRow
                For iCol = 0 To 1
                    cell = tHdr.Rows(iRow).Cells(iCol)
                    modWordTables.SetTableCells(cell, 0.3, System.Drawing.Color.White)
                    modWordTables.ChangeCellLineStyle(cell, 0)
                Next
            Next

            tHdr.EndUpdate()
        Catch ex As Exception
            Dim st As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(st, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Writes the Sleeves table: six scaled sleeve measurements, an optional divider, then four
    ''' rows of arm position adjustments shown in clicks. Each adjustment always produces exactly
    ''' one row, and the row's label depends on the sign of the value.
    ''' </summary>
    Friend Sub SleevesDefaultsTable()
        Try
            Dim iRow As Integer = 1
            Dim iCol As Integer
            Dim iCount As Integer
            Dim iCurRow As Integer
            Dim cell As DevExpress.XtraRichEdit.API.Native.TableCell

            iCount = doc.Tables.Count
            ' Create Table
            Dim tHdr As Table = doc.Tables.Create(doc.Range.End, 1, 1)
            Dim row As TableRow = Nothing
            row = tHdr.Rows(0)
            row.Cells.Append()
            ' Get newly created table
            tHdr = doc.Tables(iCount)
            modWordTables.SetColumnWidth(tHdr, 4)
            ' iCurRow is not assigned before this first row. A Visual Basic Integer local starts
            ' at 0, so this row is written into row 0, which Tables.Create already made.
            sLabel = "Sleeve Hem Allowance:"
            sData = RoundNum(udtDefault.SleeveHemWidth * udtGlobal.dUnits).ToString

            modWordTables.AddTableCells(tHdr, iCurRow, "StepLabel", "TableBodyStyle", sLabel,
                                       sData)
            ' ELBOW DEPTH
            row = tHdr.Rows.InsertAfter(iCurRow)
            iCurRow = iCurRow + 1
            sLabel = "Elbow Depth:"
            sData = RoundNum(udtDefault.SleeveElbowDepth * udtGlobal.dUnits).ToString

            modWordTables.AddTableCells(tHdr, iCurRow, "StepLabel", "TableBodyStyle", sLabel,
                                       sData)
            ' ELBOW CIRCUMFERENCE
            row = tHdr.Rows.InsertAfter(iCurRow)
            iCurRow = iCurRow + 1
            sLabel = "Elbow Circumference:"
            sData = RoundNum(udtDefault.SleeveElbowCir * udtGlobal.dUnits).ToString

            modWordTables.AddTableCells(tHdr, iCurRow, "StepLabel", "TableBodyStyle", sLabel,
                                       sData)
            ' SLEEVE CAP HEIGHT
            row = tHdr.Rows.InsertAfter(iCurRow)
            iCurRow = iCurRow + 1
            sLabel = "Sleeve Cap Height:"
            sData = RoundNum(udtDefault.SleeveCapHeight * udtGlobal.dUnits).ToString

            modWordTables.AddTableCells(tHdr, iCurRow, "StepLabel", "TableBodyStyle", sLabel,
                                       sData)
            ' SLEEVE CUFF WIDTH
            row = tHdr.Rows.InsertAfter(iCurRow)
            iCurRow = iCurRow + 1
            sLabel = "Sleeve Cuff Width:"
            sData = RoundNum(udtDefault.SleeveCuffWidth * udtGlobal.dUnits).ToString

            modWordTables.AddTableCells(tHdr, iCurRow, "StepLabel", "TableBodyStyle", sLabel,
                                       sData)
            ' SLEEVE CUFF lENGTH
            row = tHdr.Rows.InsertAfter(iCurRow)
            iCurRow = iCurRow + 1
            sLabel = "Sleeve Cuff Length:"
            sData = RoundNum(udtDefault.SleeveCuffLength * udtGlobal.dUnits).ToString

            modWordTables.AddTableCells(tHdr, iCurRow, "StepLabel", "TableBodyStyle", sLabel,
                                       sData)
            If udtGuideText.IncludeImageDividers Then
                row = tHdr.Rows.InsertAfter(iCurRow)
                iCurRow = iCurRow + 1
                sLabel = "-----"
                sData = "------"
                modWordTables.AddTableCells(tHdr, iCurRow, "TableCellDividerStyle", "TableCellDividerStyle",
                    sLabel, sData)
            End If
            ' The sign picks the label: a positive value reads Up, a negative value reads Down,
            ' and zero prints the fixed Up/Down label with 0 clicks. The value is not multiplied
            ' by dUnits.
            If udtDefault.FChestLevel <> 0 Then
                If udtDefault.FChestLevel > 0 Then
                    row = tHdr.Rows.InsertAfter(iCurRow)
                    iCurRow = iCurRow + 1
                    sLabel = "Front Arm Up:"
                    ' The value is joined exactly as stored, sign included. An FChestLevel of -2
                    ' gives the label Front Arm Down with "-2 clicks"; a value of 3 gives Front
                    ' Arm Up with "3 clicks".
                    sData = udtDefault.FChestLevel & " clicks"
                    modWordTables.AddTableCells(tHdr, iCurRow, "StepLabel", "TableBodyStyle", sLabel,
                                           sData)
                Else
                    row = tHdr.Rows.InsertAfter(iCurRow)
                    iCurRow = iCurRow + 1
                    sLabel = "Front Arm Down:"
                    sData = udtDefault.FChestLevel & " clicks"
                    modWordTables.AddTableCells(tHdr, iCurRow, "StepLabel", "TableBodyStyle", sLabel,
                                           sData)
                End If
            Else
                row = tHdr.Rows.InsertAfter(iCurRow)
                iCurRow = iCurRow + 1
                sLabel = "Front Arm Up/Down:"
                sData = "0 clicks"
                modWordTables.AddTableCells(tHdr, iCurRow, "StepLabel", "TableBodyStyle", sLabel,
                                           sData)
            End If
            ' For the front width, a positive value is labelled Left and a negative one Right.
            If udtDefault.FChestWidth <> 0 Then
                If udtDefault.FChestWidth > 0 Then
                    row = tHdr.Rows.InsertAfter(iCurRow)
                    iCurRow = iCurRow + 1
                    sLabel = "Front Arm Left:"
                    sData = udtDefault.FChestWidth & " clicks"
                    modWordTables.AddTableCells(tHdr, iCurRow, "StepLabel", "TableBodyStyle", sLabel,
                                           sData)
                Else
                    row = tHdr.Rows.InsertAfter(iCurRow)
                    iCurRow = iCurRow + 1
                    sLabel = "Front Arm Right:"
                    sData = udtDefault.FChestWidth & " clicks"
                    modWordTables.AddTableCells(tHdr, iCurRow, "StepLabel", "TableBodyStyle", sLabel,
                                           sData)
                End If
            Else
                row = tHdr.Rows.InsertAfter(iCurRow)
                iCurRow = iCurRow + 1
                sLabel = "Front Arm Left/Right:"
                sData = "0 clicks"
                modWordTables.AddTableCells(tHdr, iCurRow, "StepLabel", "TableBodyStyle", sLabel,
                                           sData)
            End If
            ' Back level follows the front rule: positive is Up, negative is Down.
            If udtDefault.BChestLevel <> 0 Then
                If udtDefault.BChestLevel > 0 Then
                    row = tHdr.Rows.InsertAfter(iCurRow)
                    iCurRow = iCurRow + 1
                    sLabel = "Back Arm Up:"
                    sData = udtDefault.BChestLevel & " clicks"
                    modWordTables.AddTableCells(tHdr, iCurRow, "StepLabel", "TableBodyStyle", sLabel,
                                           sData)
                Else
                    row = tHdr.Rows.InsertAfter(iCurRow)
                    iCurRow = iCurRow + 1
                    sLabel = "Back Arm Down:"
                    sData = udtDefault.BChestLevel & " clicks"
                    modWordTables.AddTableCells(tHdr, iCurRow, "StepLabel", "TableBodyStyle", sLabel,
                                           sData)
                End If
            Else
                row = tHdr.Rows.InsertAfter(iCurRow)
                iCurRow = iCurRow + 1
                sLabel = "Back Arm Up/Down:"
                sData = "0 clicks"
                modWordTables.AddTableCells(tHdr, iCurRow, "StepLabel", "TableBodyStyle", sLabel,
                                           sData)
            End If
            ' For the back width, the labels run the other way from the front: a positive value is
            ' labelled Right and a negative one Left. For example, a BChestWidth of 1 prints Back
            ' Arm Right with "1 clicks".
            If udtDefault.BChestWidth <> 0 Then
                If udtDefault.BChestWidth > 0 Then
                    row = tHdr.Rows.InsertAfter(iCurRow)
                    iCurRow = iCurRow + 1
                    sLabel = "Back Arm Right:"
                    sData = udtDefault.BChestWidth & " clicks"
                    modWordTables.AddTableCells(tHdr, iCurRow, "StepLabel", "TableBodyStyle", sLabel,
                                           sData)
                Else
                    row = tHdr.Rows.InsertAfter(iCurRow)
                    iCurRow = iCurRow + 1
                    sLabel = "Back Arm Left:"
                    sData = udtDefault.BChestWidth & " clicks"
                    modWordTables.AddTableCells(tHdr, iCurRow, "StepLabel", "TableBodyStyle", sLabel,
                                           sData)
                End If
            Else
                row = tHdr.Rows.InsertAfter(iCurRow)
                iCurRow = iCurRow + 1
                sLabel = "Back Arm Left/Right:"
                sData = "0 clicks"
                modWordTables.AddTableCells(tHdr, iCurRow, "StepLabel", "TableBodyStyle", sLabel,
                    sData)
            End If

            ' With dividers on, the table has 6 measurement rows, 1 divider and 4 adjustment rows,
            ' so iCurRow ends at 10 and rows 0 to 10 are formatted. With dividers off, iCurRow
            ' ends at 9.
            tHdr.BeginUpdate()
            For iRow = 0 To iCurRow
                For iCol = 0 To 1
                    cell = tHdr.Rows(iRow).Cells(iCol)
                    modWordTables.SetTableCells(cell, 0.3, System.Drawing.Color.White)
                    modWordTables.ChangeCellLineStyle(cell, 0)
                Next
            Next
            tHdr.EndUpdate()

        Catch ex As Exception
            Dim st As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(st, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Writes the Pockets table with three scaled rows: opening, depth and bag depth. It has no
    ''' divider rows, so it always has exactly three rows.
    ''' </summary>
    Friend Sub PocketsDefaultsTable()
        Try
            Dim iRow As Integer = 1
            Dim iCol As Integer
            Dim iCount As Integer
            Dim iCurRow As Integer
            Dim cell As DevExpress.XtraRichEdit.API.Native.TableCell

            iCount = doc.Tables.Count
            ' Create Table
            Dim tHdr As Table = doc.Tables.Create(doc.Range.End, 1, 1)
            Dim row As TableRow = Nothing
            row = tHdr.Rows(0)
            row.Cells.Append()
            ' Get newly created table
            tHdr = doc.Tables(iCount)
            modWordTables.SetColumnWidth(tHdr, 4)
            ' As in the sleeve table, iCurRow starts from its default of 0, so Pocket Opening
            ' fills row 0.
            sLabel = "Pocket Opening:"
            sData = RoundNum(udtDefault.PktOpen * udtGlobal.dUnits).ToString

            modWordTables.AddTableCells(tHdr, iCurRow, "StepLabel", "TableBodyStyle", sLabel,
                                       sData)
            ' POCKET DEPTH
            row = tHdr.Rows.InsertAfter(iCurRow)
            iCurRow = iCurRow + 1
            sLabel = "Pocket Depth:"
            sData = RoundNum(udtDefault.PktDepth * udtGlobal.dUnits).ToString

            modWordTables.AddTableCells(tHdr, iCurRow, "StepLabel", "TableBodyStyle", sLabel,
                                       sData)
            ' POCKET BAG
            row = tHdr.Rows.InsertAfter(iCurRow)
            iCurRow = iCurRow + 1
            sLabel = "Pocket Bag:"
            sData = RoundNum(udtDefault.BagDepth * udtGlobal.dUnits).ToString

            modWordTables.AddTableCells(tHdr, iCurRow, "StepLabel", "TableBodyStyle", sLabel,
                                       sData)


            ' Rows 0 to 2 are formatted, six cells in all.
            tHdr.BeginUpdate()
            For iRow = 0 To iCurRow
                For iCol = 0 To 1
                    cell = tHdr.Rows(iRow).Cells(iCol)
                    modWordTables.SetTableCells(cell, 0.3, System.Drawing.Color.White)
                    modWordTables.ChangeCellLineStyle(cell, 0)
                Next
            Next

            tHdr.EndUpdate()
        Catch ex As Exception
            Dim st As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(st, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Writes the Darts table: four scaled dart lengths, three scaled dart positions and four dart
    ''' counts. Optional divider rows go between the groups.
    ''' </summary>
    Friend Sub DartsDefaultsTable()
        Try
            Dim iRow As Integer = 1
            Dim iCol As Integer
            Dim iCount As Integer
            Dim iCurRow As Integer
            Dim cell As DevExpress.XtraRichEdit.API.Native.TableCell

            iCount = doc.Tables.Count
            ' Create Table
            Dim tHdr As Table = doc.Tables.Create(doc.Range.End, 1, 1)
            Dim row As TableRow = Nothing
            row = tHdr.Rows(0)
            row.Cells.Append()
            ' Get newly created table
            tHdr = doc.Tables(iCount)
            modWordTables.SetColumnWidth(tHdr, 4)
            ' The first length goes into row 0, because iCurRow still holds its default of 0.
            sLabel = "Upper Front Dart Length:"
            sData = RoundNum(udtDefault.UFDartLength * udtGlobal.dUnits).ToString

            modWordTables.AddTableCells(tHdr, iCurRow, "StepLabel", "TableBodyStyle", sLabel,
                                       sData)
            ' lOWER FRONT DART LENGTH
            row = tHdr.Rows.InsertAfter(iCurRow)
            iCurRow = iCurRow + 1
            sLabel = "Lower Front Dart Length:"
            sData = RoundNum(udtDefault.LFDartLength * udtGlobal.dUnits).ToString

            modWordTables.AddTableCells(tHdr, iCurRow, "StepLabel", "TableBodyStyle", sLabel,
                                       sData)
            ' UPPER BACK DART LENGTH
            row = tHdr.Rows.InsertAfter(iCurRow)
            iCurRow = iCurRow + 1
            sLabel = "Upper Back Dart Length:"
            sData = RoundNum(udtDefault.UBDartLength * udtGlobal.dUnits).ToString

            modWordTables.AddTableCells(tHdr, iCurRow, "StepLabel", "TableBodyStyle", sLabel,
                                       sData)
            ' LOWER BACK DART LENGTH
            row = tHdr.Rows.InsertAfter(iCurRow)
            iCurRow = iCurRow + 1
            sLabel = "Lower Back Dart Length:"
            sData = RoundNum(udtDefault.LBDartLength * udtGlobal.dUnits).ToString

            modWordTables.AddTableCells(tHdr, iCurRow, "StepLabel", "TableBodyStyle", sLabel,
                                       sData)
            ' This optional divider separates the lengths from the positions; a second one later
            ' separates the positions from the counts.
            If udtGuideText.IncludeImageDividers Then
                row = tHdr.Rows.InsertAfter(iCurRow)
                iCurRow = iCurRow + 1
                sLabel = "-----"
                sData = "------"
                modWordTables.AddTableCells(tHdr, iCurRow, "TableCellDividerStyle", "TableCellDividerStyle",
                     sLabel, sData)
            End If
            ' BACK TORSO DART POSITION
            row = tHdr.Rows.InsertAfter(iCurRow)
            iCurRow = iCurRow + 1
            sLabel = "Back Torso Dart Position:"
            sData = RoundNum(udtDefault.BTorsoDartPosition * udtGlobal.dUnits).ToString

            modWordTables.AddTableCells(tHdr, iCurRow, "StepLabel", "TableBodyStyle", sLabel,
                                       sData)
            ' FRONT DART POSITION
            row = tHdr.Rows.InsertAfter(iCurRow)
            iCurRow = iCurRow + 1
            sLabel = "Front Dart Position:"
            sData = RoundNum(udtDefault.FDartPosition * udtGlobal.dUnits).ToString

            modWordTables.AddTableCells(tHdr, iCurRow, "StepLabel", "TableBodyStyle", sLabel,
                                       sData)
            ' BACK DART POSITION
            row = tHdr.Rows.InsertAfter(iCurRow)
            iCurRow = iCurRow + 1
            sLabel = "Back Dart Position:"
            sData = RoundNum(udtDefault.BDartPosition * udtGlobal.dUnits).ToString

            modWordTables.AddTableCells(tHdr, iCurRow, "StepLabel", "TableBodyStyle", sLabel,
                                       sData)
            If udtGuideText.IncludeImageDividers Then
                row = tHdr.Rows.InsertAfter(iCurRow)
                iCurRow = iCurRow + 1
                sLabel = "-----"
                sData = "------"
                modWordTables.AddTableCells(tHdr, iCurRow, "TableCellDividerStyle", "TableCellDividerStyle",
                     sLabel, sData)
            End If
            ' # FRONT TORSO DARTS
            row = tHdr.Rows.InsertAfter(iCurRow)
            iCurRow = iCurRow + 1
            sLabel = "Num Front Torso Darts:"
            ' The dart counts are written with ToString straight from udtDefault. They skip the
            ' dUnits multiplier and RoundNum that the measured rows above use.
            sData = udtDefault.NumFTorsoDarts.ToString

            modWordTables.AddTableCells(tHdr, iCurRow, "StepLabel", "TableBodyStyle", sLabel,
                                       sData)
            ' # back TORSO DARTS
            row = tHdr.Rows.InsertAfter(iCurRow)
            iCurRow = iCurRow + 1
            sLabel = "Num Back Torso Darts:"
            sData = udtDefault.NumBTorsoDarts.ToString

            modWordTables.AddTableCells(tHdr, iCurRow, "StepLabel", "TableBodyStyle", sLabel,
                                       sData)
            ' # LOWER FRONT DARTS
            row = tHdr.Rows.InsertAfter(iCurRow)
            iCurRow = iCurRow + 1
            sLabel = "Num Lower Front Darts:"
            sData = udtDefault.NumFWaistDarts.ToString

            modWordTables.AddTableCells(tHdr, iCurRow, "StepLabel", "TableBodyStyle", sLabel,
                                       sData)
            ' # LOWER BACK DARTS
            row = tHdr.Rows.InsertAfter(iCurRow)
            iCurRow = iCurRow + 1
            sLabel = "Num Lower Back Darts:"
            sData = udtDefault.NumBWaistDarts.ToString

            modWordTables.AddTableCells(tHdr, iCurRow, "StepLabel", "TableBodyStyle", sLabel,
                                       sData)
            ' With both dividers, the table has 4 + 1 + 3 + 1 + 4 = 13 rows, so iCurRow is 12.
            ' Without the dividers it has 11 rows, so iCurRow is 10.
            tHdr.BeginUpdate()
            For iRow = 0 To iCurRow
                For iCol = 0 To 1
                    cell = tHdr.Rows(iRow).Cells(iCol)
                    modWordTables.SetTableCells(cell, 0.3, System.Drawing.Color.White)
                    modWordTables.ChangeCellLineStyle(cell, 0)
                Next
            Next
            tHdr.EndUpdate()
        Catch ex As Exception
            Dim st As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(st, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Writes the Pants/Skirts table: scaled drops, extensions and shaping values, an optional Wild
    ''' Cut row, the crotch cut name, and four rows of crotch position adjustments in clicks.
    ''' Optional dividers go between the groups.
    ''' </summary>
    Friend Sub PantsSkirtsDefaultsTable()
        Try
            Dim iRow As Integer = 1
            Dim iCol As Integer
            Dim iCount As Integer
            Dim iCurRow As Integer
            Dim cell As DevExpress.XtraRichEdit.API.Native.TableCell

            iCount = doc.Tables.Count
            ' Create Table
            Dim tHdr As Table = doc.Tables.Create(doc.Range.End, 1, 1)
            Dim row As TableRow = Nothing
            row = tHdr.Rows(0)
            row.Cells.Append()
            ' Get newly created table
            tHdr = doc.Tables(iCount)
            modWordTables.SetColumnWidth(tHdr, 4)
            ' iCurRow is 0 by default, so Sideseam Movement fills row 0.
            sLabel = "Sideseam Movement:"
            sData = RoundNum(udtDefault.SSMove * udtGlobal.dUnits).ToString

            modWordTables.AddTableCells(tHdr, iCurRow, "StepLabel", "TableBodyStyle", sLabel,
                                       sData)
            ' FRONT CENTER DROP
            row = tHdr.Rows.InsertAfter(iCurRow)
            iCurRow = iCurRow + 1
            sLabel = "Center Front Drop:"
            sData = RoundNum(udtDefault.CfDrop * udtGlobal.dUnits).ToString

            modWordTables.AddTableCells(tHdr, iCurRow, "StepLabel", "TableBodyStyle", sLabel,
                                       sData)

            ' Back CENTER DROP
            row = tHdr.Rows.InsertAfter(iCurRow)
            iCurRow = iCurRow + 1
            sLabel = "Center Back Drop:"
            sData = RoundNum(udtDefault.CbDrop * udtGlobal.dUnits).ToString

            modWordTables.AddTableCells(tHdr, iCurRow, "StepLabel", "TableBodyStyle", sLabel,
                                       sData)
            ' SIDESEAM DROP
            row = tHdr.Rows.InsertAfter(iCurRow)
            iCurRow = iCurRow + 1
            sLabel = "Sideseam Drop:"
            sData = RoundNum(udtDefault.SsDrop * udtGlobal.dUnits).ToString

            modWordTables.AddTableCells(tHdr, iCurRow, "StepLabel", "TableBodyStyle", sLabel,
                                       sData)
            ' FRONT CROTCH EXTENSION LENGTH
            row = tHdr.Rows.InsertAfter(iCurRow)
            iCurRow = iCurRow + 1
            sLabel = "Front Crotch Extension:"
            sData = RoundNum(udtDefault.FCrotchExt * udtGlobal.dUnits).ToString

            modWordTables.AddTableCells(tHdr, iCurRow, "StepLabel", "TableBodyStyle", sLabel,
                                       sData)
            ' BACK CROTCH EXTENSION LENGTH
            row = tHdr.Rows.InsertAfter(iCurRow)
            iCurRow = iCurRow + 1
            sLabel = "Back Crotch Extension:"
            sData = RoundNum(udtDefault.BCrotchExt * udtGlobal.dUnits).ToString

            modWordTables.AddTableCells(tHdr, iCurRow, "StepLabel", "TableBodyStyle", sLabel,
                                       sData)
            ' The Wild Cut row depends on udtStyle.WildCut rather than on a udtDefault field. When
            ' WildCut is False, no row is written.
            If udtStyle.WildCut Then
                row = tHdr.Rows.InsertAfter(iCurRow)
                iCurRow = iCurRow + 1
                sLabel = "Back Crotch:"
                sData = "Wild Cut"

                modWordTables.AddTableCells(tHdr, iCurRow, "StepLabel", "TableBodyStyle", sLabel,
                                       sData)
            End If
            ' CROTCH CUT
            row = tHdr.Rows.InsertAfter(iCurRow)
            iCurRow = iCurRow + 1
            sLabel = "Crotch Cut:"
            ' GetCrotchCut turns the numeric PantCrotchCut setting into a name; that function
            ' holds the mapping and its fallback.
            sData = GetCrotchCut()

            modWordTables.AddTableCells(tHdr, iCurRow, "StepLabel", "TableBodyStyle", sLabel,
                                       sData)
            If udtGuideText.IncludeImageDividers Then
                row = tHdr.Rows.InsertAfter(iCurRow)
                iCurRow = iCurRow + 1
                sLabel = "-----"
                sData = "------"
                modWordTables.AddTableCells(tHdr, iCurRow, "TableCellDividerStyle", "TableCellDividerStyle",
                     sLabel, sData)
            End If
            ' low waist
            row = tHdr.Rows.InsertAfter(iCurRow)
            iCurRow = iCurRow + 1
            sLabel = "Waist Circumference:"
            sData = RoundNum(udtDefault.LowWaist * udtGlobal.dUnits).ToString

            modWordTables.AddTableCells(tHdr, iCurRow, "StepLabel", "TableBodyStyle", sLabel,
                                       sData)
            ' HIP SHAPE
            row = tHdr.Rows.InsertAfter(iCurRow)
            iCurRow = iCurRow + 1
            sLabel = "Hip Shape:"
            sData = RoundNum(udtDefault.HipShape * udtGlobal.dUnits).ToString

            modWordTables.AddTableCells(tHdr, iCurRow, "StepLabel", "TableBodyStyle", sLabel,
                                       sData)
            ' HIP DEPTH
            row = tHdr.Rows.InsertAfter(iCurRow)
            iCurRow = iCurRow + 1
            sLabel = "Hip Depth:"
            sData = RoundNum(udtDefault.HipDepth * udtGlobal.dUnits).ToString

            modWordTables.AddTableCells(tHdr, iCurRow, "StepLabel", "TableBodyStyle", sLabel,
                                       sData)
            ' WAISTLINE WIDTH
            row = tHdr.Rows.InsertAfter(iCurRow)
            iCurRow = iCurRow + 1
            sLabel = "Waistline Width:"
            sData = RoundNum(udtDefault.WaistbandWidth * udtGlobal.dUnits).ToString

            modWordTables.AddTableCells(tHdr, iCurRow, "StepLabel", "TableBodyStyle", sLabel,
                                       sData)
            ' KNEE DEPTH
            row = tHdr.Rows.InsertAfter(iCurRow)
            iCurRow = iCurRow + 1
            sLabel = "Knee Depth:"
            sData = RoundNum(udtDefault.KneeDepth * udtGlobal.dUnits).ToString

            modWordTables.AddTableCells(tHdr, iCurRow, "StepLabel", "TableBodyStyle", sLabel,
                                       sData)
            ' KNEE WIDTH
            row = tHdr.Rows.InsertAfter(iCurRow)
            iCurRow = iCurRow + 1
            sLabel = "Knee Width:"
            sData = RoundNum(udtDefault.KneeWidth * udtGlobal.dUnits).ToString

            modWordTables.AddTableCells(tHdr, iCurRow, "StepLabel", "TableBodyStyle", sLabel,
                                       sData)
            ' PANT FLARE
            row = tHdr.Rows.InsertAfter(iCurRow)
            iCurRow = iCurRow + 1
            sLabel = "Pants Flare:"
            sData = RoundNum(udtDefault.PantFlare * udtGlobal.dUnits).ToString

            modWordTables.AddTableCells(tHdr, iCurRow, "StepLabel", "TableBodyStyle", sLabel,
                                       sData)
            ' SKIRT FLARE
            row = tHdr.Rows.InsertAfter(iCurRow)
            iCurRow = iCurRow + 1
            sLabel = "Skirt Flare:"
            sData = RoundNum(udtDefault.HemFlare * udtGlobal.dUnits).ToString

            modWordTables.AddTableCells(tHdr, iCurRow, "StepLabel", "TableBodyStyle", sLabel,
                                       sData)
            ' CF Extension
            row = tHdr.Rows.InsertAfter(iCurRow)
            iCurRow = iCurRow + 1
            sLabel = "Center Front Extension:"
            sData = RoundNum(udtDefault.CfExtension * udtGlobal.dUnits).ToString

            modWordTables.AddTableCells(tHdr, iCurRow, "StepLabel", "TableBodyStyle", sLabel,
                      sData)
            'CB Extension
            row = tHdr.Rows.InsertAfter(iCurRow)
            iCurRow = iCurRow + 1
            sLabel = "Center Back Extension:"
            sData = RoundNum(udtDefault.CbExtension * udtGlobal.dUnits).ToString

            modWordTables.AddTableCells(tHdr, iCurRow, "StepLabel", "TableBodyStyle", sLabel,
                      sData)
            If udtGuideText.IncludeImageDividers Then
                row = tHdr.Rows.InsertAfter(iCurRow)
                iCurRow = iCurRow + 1
                sLabel = "-----"
                sData = "------"
                modWordTables.AddTableCells(tHdr, iCurRow, "TableCellDividerStyle", "TableCellDividerStyle",
                     sLabel, sData)
            End If
            ' The same sign rule as the sleeve adjustments applies. Positive prints Up, negative
            ' prints Down, and zero prints a fixed Up/Down row with 0 clicks. The value is shown
            ' unscaled with its sign, so -1 prints "-1 clicks".
            If udtDefault.FCrotchHeight <> 0 Then
                If udtDefault.FCrotchHeight > 0 Then
                    row = tHdr.Rows.InsertAfter(iCurRow)
                    iCurRow = iCurRow + 1
                    sLabel = "Front Crotch Up:"
                    sData = udtDefault.FCrotchHeight & " clicks"
                    modWordTables.AddTableCells(tHdr, iCurRow, "StepLabel", "TableBodyStyle", sLabel,
                                           sData)
                Else
                    row = tHdr.Rows.InsertAfter(iCurRow)
                    iCurRow = iCurRow + 1
                    sLabel = "Front Crotch Down:"
                    sData = udtDefault.FCrotchHeight & " clicks"
                    modWordTables.AddTableCells(tHdr, iCurRow, "StepLabel", "TableBodyStyle", sLabel,
                                           sData)
                End If
            Else
                row = tHdr.Rows.InsertAfter(iCurRow)
                iCurRow = iCurRow + 1
                sLabel = "Front Crotch Up/Down:"
                sData = "0 clicks"
                modWordTables.AddTableCells(tHdr, iCurRow, "StepLabel", "TableBodyStyle", sLabel,
                                           sData)
            End If
            ' For the front crotch width, a positive value is labelled Left and a negative one
            ' Right.
            If udtDefault.FCrotchWidth <> 0 Then
                If udtDefault.FCrotchWidth > 0 Then
                    row = tHdr.Rows.InsertAfter(iCurRow)
                    iCurRow = iCurRow + 1
                    sLabel = "Front Crotch Left:"
                    sData = udtDefault.FCrotchWidth & " clicks"
                    modWordTables.AddTableCells(tHdr, iCurRow, "StepLabel", "TableBodyStyle", sLabel,
                                           sData)
                Else
                    row = tHdr.Rows.InsertAfter(iCurRow)
                    iCurRow = iCurRow + 1
                    sLabel = "Front Crotch Right:"
                    sData = udtDefault.FCrotchWidth & " clicks"
                    modWordTables.AddTableCells(tHdr, iCurRow, "StepLabel", "TableBodyStyle", sLabel,
                                           sData)
                End If
            Else
                row = tHdr.Rows.InsertAfter(iCurRow)
                iCurRow = iCurRow + 1
                sLabel = "Front Crotch Left/Right:"
                sData = "0 clicks"
                modWordTables.AddTableCells(tHdr, iCurRow, "StepLabel", "TableBodyStyle", sLabel,
                                           sData)
            End If
            If udtDefault.BCrotchHeight <> 0 Then
                If udtDefault.BCrotchHeight > 0 Then
                    row = tHdr.Rows.InsertAfter(iCurRow)
                    iCurRow = iCurRow + 1
                    sLabel = "Back Crotch Up:"
                    sData = udtDefault.BCrotchHeight & " clicks"
                    modWordTables.AddTableCells(tHdr, iCurRow, "StepLabel", "TableBodyStyle", sLabel,
                                           sData)
                Else
                    row = tHdr.Rows.InsertAfter(iCurRow)
                    iCurRow = iCurRow + 1
                    sLabel = "Back Crotch Down:"
                    sData = udtDefault.BCrotchHeight & " clicks"
                    modWordTables.AddTableCells(tHdr, iCurRow, "StepLabel", "TableBodyStyle", sLabel,
                                           sData)
                End If
            Else
                row = tHdr.Rows.InsertAfter(iCurRow)
                iCurRow = iCurRow + 1
                sLabel = "Back Crotch Up/Down:"
                sData = "0 clicks"
                modWordTables.AddTableCells(tHdr, iCurRow, "StepLabel", "TableBodyStyle", sLabel,
                                           sData)
            End If
            ' The back crotch width uses the reversed labels: positive is Right and negative is
            ' Left, matching the back arm rows in the sleeve table.
            If udtDefault.BCrotchWidth <> 0 Then
                If udtDefault.BCrotchWidth > 0 Then
                    row = tHdr.Rows.InsertAfter(iCurRow)
                    iCurRow = iCurRow + 1
                    sLabel = "Back Crotch Right:"
                    sData = udtDefault.BCrotchWidth & " clicks"
                    modWordTables.AddTableCells(tHdr, iCurRow, "StepLabel", "TableBodyStyle", sLabel,
                                           sData)
                Else
                    row = tHdr.Rows.InsertAfter(iCurRow)
                    iCurRow = iCurRow + 1
                    sLabel = "Back Crotch Left:"
                    sData = udtDefault.BCrotchWidth & " clicks"
                    modWordTables.AddTableCells(tHdr, iCurRow, "StepLabel", "TableBodyStyle", sLabel,
                                           sData)
                End If
            Else
                row = tHdr.Rows.InsertAfter(iCurRow)
                iCurRow = iCurRow + 1
                sLabel = "Back Crotch Left/Right "
                sData = "0 clicks"
                modWordTables.AddTableCells(tHdr, iCurRow, "StepLabel", "TableBodyStyle", sLabel,
                                           sData)
            End If
            ' The row count depends on WildCut and the dividers. With both on, 6 + 1 + 1 + 1 + 10
            ' + 1 + 4 = 24 rows, so iCurRow is 23. With both off, there are 21 rows and iCurRow is
            ' 20.
            tHdr.BeginUpdate()
            For iRow = 0 To iCurRow
                For iCol = 0 To 1
                    cell = tHdr.Rows(iRow).Cells(iCol)
                    modWordTables.SetTableCells(cell, 0.3, System.Drawing.Color.White)
                    modWordTables.ChangeCellLineStyle(cell, 0)
                Next
            Next
            tHdr.EndUpdate()

        Catch ex As Exception
            Dim st As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(st, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Writes the Hems/Lengths table covering sleeves, skirts, sheaths and pants. Before the table
    ''' is built, it calls GetDefaultPantLength, GetDefaultSleeveLength and SetDefaultLengths
    ''' outside its Try block. SetDefaultLengths supplies the four length names that the table
    ''' prints.
    ''' </summary>
    Friend Sub HemLengthsDefaultsTable()
        ' pants: shorts, bermuda, knee, capri, ankle
        ' skirts: mini, knee,, midi, maxi, floor
        ' sheath: short, mini, knee, midi, maxi

        Dim iRow As Integer = 1
        Dim iCol As Integer
        Dim iCount As Integer
        Dim iCurRow As Integer
        Dim cell As DevExpress.XtraRichEdit.API.Native.TableCell
        Dim sGarmentType As String

        sGarmentType = GetGarmentType(udtDefault.GarmentType)
        ' pants length table
        GetDefaultPantLength()
        ' sleeve length table
        GetDefaultSleeveLength()

        ' SetDefaultLengths must run before the table is built, because the Sleeve, Skirt, Sheath
        ' and Pant Length rows print the names it sets. For an option outside its cases, a name
        ' keeps whatever it held before.
        SetDefaultLengths()

        Try
            ' The count taken before creation is the new table's index, as in the other table
            ' methods.
            iCount = doc.Tables.Count
            ' Create Table
            Dim tHdr As Table = doc.Tables.Create(doc.Range.End, 1, 1)
            Dim row As TableRow = Nothing
            row = tHdr.Rows(0)
            row.Cells.Append()
            ' Get newly created table
            tHdr = doc.Tables(iCount)
            modWordTables.SetColumnWidth(tHdr, 4)
            ' SLEEVE LENGTH
            sLabel = "Sleeve Length:"
            ' The chosen sleeve length is shown as a name, not a number. The scaled underarm
            ' length and hem circumference follow it.
            sData = udtDefault.SleeveLengthName


            modWordTables.AddTableCells(tHdr, iCurRow, "StepLabel", "TableBodyStyle", sLabel,
                                       sData)
            row = tHdr.Rows.InsertAfter(iCurRow)
            iCurRow = iCurRow + 1
            sLabel = "Sleeve Underarm Length:"
            sData = RoundNum(udtDefault.SleeveUnderarmLength * udtGlobal.dUnits).ToString

            modWordTables.AddTableCells(tHdr, iCurRow, "StepLabel", "TableBodyStyle", sLabel,
                                       sData)
            row = tHdr.Rows.InsertAfter(iCurRow)
            iCurRow = iCurRow + 1
            sLabel = "Sleeve Hem Circumference:"
            sData = RoundNum(udtDefault.SleeveHemCir * udtGlobal.dUnits).ToString

            modWordTables.AddTableCells(tHdr, iCurRow, "StepLabel", "TableBodyStyle", sLabel,
                                       sData)

            If udtGuideText.IncludeImageDividers Then
                row = tHdr.Rows.InsertAfter(iCurRow)
                iCurRow = iCurRow + 1
                sLabel = "-----"
                sData = "------"
                modWordTables.AddTableCells(tHdr, iCurRow, "TableCellDividerStyle", "TableCellDividerStyle",
                     sLabel, sData)
            End If
            ' SHORT SLEEVE LENGTH
            row = tHdr.Rows.InsertAfter(iCurRow)
            iCurRow = iCurRow + 1
            sLabel = "Short Sleeve Length:"
            ' Each preset sleeve length is listed as a pair of rows, length then hem
            ' circumference, for Short, Elbow, Three Qtr and Wrist.
            sData = RoundNum(udtDefault.SleeveShortLen * udtGlobal.dUnits).ToString

            modWordTables.AddTableCells(tHdr, iCurRow, "StepLabel", "TableBodyStyle", sLabel,
                                       sData)
            row = tHdr.Rows.InsertAfter(iCurRow)
            iCurRow = iCurRow + 1
            sLabel = "Short Sleeve Hem Circ:"
            sData = RoundNum(udtDefault.SleeveShortHem * udtGlobal.dUnits).ToString

            modWordTables.AddTableCells(tHdr, iCurRow, "StepLabel", "TableBodyStyle", sLabel,
                                       sData)
            ' ELBOW SLEEVE LENGTH
            row = tHdr.Rows.InsertAfter(iCurRow)
            iCurRow = iCurRow + 1
            sLabel = "Elbow Sleeve Length:"
            sData = RoundNum(udtDefault.SleeveElbowLen * udtGlobal.dUnits).ToString

            modWordTables.AddTableCells(tHdr, iCurRow, "StepLabel", "TableBodyStyle", sLabel,
                                       sData)
            row = tHdr.Rows.InsertAfter(iCurRow)
            iCurRow = iCurRow + 1
            sLabel = "Elbow Sleeve Hem Circ:"
            sData = RoundNum(udtDefault.SleeveElbowHem * udtGlobal.dUnits).ToString

            modWordTables.AddTableCells(tHdr, iCurRow, "StepLabel", "TableBodyStyle", sLabel,
                                       sData)
            ' THREE QTR SLEVE LENTH
            row = tHdr.Rows.InsertAfter(iCurRow)
            iCurRow = iCurRow + 1
            sLabel = "Three Qtr Sleeve Length:"
            sData = RoundNum(udtDefault.SleeveThreeQtrLen * udtGlobal.dUnits).ToString

            modWordTables.AddTableCells(tHdr, iCurRow, "StepLabel", "TableBodyStyle", sLabel,
                                       sData)
            row = tHdr.Rows.InsertAfter(iCurRow)
            iCurRow = iCurRow + 1
            sLabel = "Three Qtr Sleeve Hem Circ:"
            sData = RoundNum(udtDefault.SleeveThreeQtrHem * udtGlobal.dUnits).ToString

            modWordTables.AddTableCells(tHdr, iCurRow, "StepLabel", "TableBodyStyle", sLabel,
                                       sData)
            ' WRIST SLEEVE lENGTH
            row = tHdr.Rows.InsertAfter(iCurRow)
            iCurRow = iCurRow + 1
            sLabel = "Wrist Sleeve Length:"
            sData = RoundNum(udtDefault.SleeveWristLen * udtGlobal.dUnits).ToString

            modWordTables.AddTableCells(tHdr, iCurRow, "StepLabel", "TableBodyStyle", sLabel,
                                       sData)
            row = tHdr.Rows.InsertAfter(iCurRow)
            iCurRow = iCurRow + 1
            sLabel = "Wrist Sleeve Hem Circ:"
            sData = RoundNum(udtDefault.SleeveWristHem * udtGlobal.dUnits).ToString

            modWordTables.AddTableCells(tHdr, iCurRow, "StepLabel", "TableBodyStyle", sLabel,
                                       sData)
            If udtGuideText.IncludeImageDividers Then
                row = tHdr.Rows.InsertAfter(iCurRow)
                iCurRow = iCurRow + 1
                sLabel = "-----"
                sData = "------"
                modWordTables.AddTableCells(tHdr, iCurRow, "TableCellDividerStyle", "TableCellDividerStyle",
                     sLabel, sData)
            End If
            ' SKIRT LENGTH
            row = tHdr.Rows.InsertAfter(iCurRow)
            iCurRow = iCurRow + 1
            sLabel = "Skirt Length:"
            ' The skirt rows start with the chosen length name and the finished length, then list
            ' the five preset lengths.
            sData = udtDefault.SkirtLengthName

            modWordTables.AddTableCells(tHdr, iCurRow, "StepLabel", "TableBodyStyle", sLabel,
                                       sData)
            row = tHdr.Rows.InsertAfter(iCurRow)
            iCurRow = iCurRow + 1
            sLabel = "Skirt Hem Length:"
            ' Unlike the RoundNum rows, this value goes through CInt, which rounds to a whole
            ' number and sends halves to the even neighbour. A product of 24.5 shows as 24, and
            ' 25.5 shows as 26.
            sData = CStr(CInt(udtDefault.FinLength * udtGlobal.dUnits))

            modWordTables.AddTableCells(tHdr, iCurRow, "StepLabel", "TableBodyStyle", sLabel,
                                       sData)
            ' MINI SKIRT
            row = tHdr.Rows.InsertAfter(iCurRow)
            iCurRow = iCurRow + 1
            sLabel = "Mini Skirt Length:"
            sData = RoundNum(udtDefault.SkirtMiniLen * udtGlobal.dUnits).ToString

            modWordTables.AddTableCells(tHdr, iCurRow, "StepLabel", "TableBodyStyle", sLabel,
                                       sData)
            ' KNEE SKIRT
            row = tHdr.Rows.InsertAfter(iCurRow)
            iCurRow = iCurRow + 1
            sLabel = "Knee Skirt Length:"
            sData = RoundNum(udtDefault.SkirtKneeLen * udtGlobal.dUnits).ToString

            modWordTables.AddTableCells(tHdr, iCurRow, "StepLabel", "TableBodyStyle", sLabel,
                                       sData)
            ' MIDI SKIRT
            row = tHdr.Rows.InsertAfter(iCurRow)
            iCurRow = iCurRow + 1
            sLabel = "Midi Skirt Length:"
            sData = RoundNum(udtDefault.SkirtMidiLen * udtGlobal.dUnits).ToString

            modWordTables.AddTableCells(tHdr, iCurRow, "StepLabel", "TableBodyStyle", sLabel,
                                       sData)
            ' MAXI SKIRT
            row = tHdr.Rows.InsertAfter(iCurRow)
            iCurRow = iCurRow + 1
            sLabel = "Maxi Skirt Length:"
            sData = RoundNum(udtDefault.SkirtMaxiLen * udtGlobal.dUnits).ToString

            modWordTables.AddTableCells(tHdr, iCurRow, "StepLabel", "TableBodyStyle", sLabel,
                                       sData)
            ' FLOOR SKIRT
            row = tHdr.Rows.InsertAfter(iCurRow)
            iCurRow = iCurRow + 1
            sLabel = "Floor Skirt Length:"
            sData = RoundNum(udtDefault.SkirtFloorLen * udtGlobal.dUnits).ToString

            modWordTables.AddTableCells(tHdr, iCurRow, "StepLabel", "TableBodyStyle", sLabel,
                                       sData)
            If udtGuideText.IncludeImageDividers Then
                row = tHdr.Rows.InsertAfter(iCurRow)
                iCurRow = iCurRow + 1
                sLabel = "-----"
                sData = "------"
                modWordTables.AddTableCells(tHdr, iCurRow, "TableCellDividerStyle", "TableCellDividerStyle",
                     sLabel, sData)
            End If
            ' SHEATH LENGTH
            row = tHdr.Rows.InsertAfter(iCurRow)
            iCurRow = iCurRow + 1
            sLabel = "Sheath Length:"
            ' The sheath rows show the chosen name first. Every sheath length after it has
            ' udtMeas.Cb added before scaling.
            sData = udtDefault.SheathLengthName

            modWordTables.AddTableCells(tHdr, iCurRow, "StepLabel", "TableBodyStyle", sLabel,
                                       sData)
            row = tHdr.Rows.InsertAfter(iCurRow)
            iCurRow = iCurRow + 1
            sLabel = "Cb/Finished Hem Length:"
            ' Cb is added to SheathFinLength first, and only the sum is multiplied by dUnits. With
            ' SheathFinLength 20, Cb 16 and a multiplier of 1, the row shows 36.
            sData = CStr(CInt((udtDefault.SheathFinLength + udtMeas.Cb) * udtGlobal.dUnits))

            modWordTables.AddTableCells(tHdr, iCurRow, "StepLabel", "TableBodyStyle", sLabel,
                                       sData)
            If udtGuideText.IncludeImageDividers Then
                row = tHdr.Rows.InsertAfter(iCurRow)
                iCurRow = iCurRow + 1
                sLabel = "-----"
                sData = "------"
                modWordTables.AddTableCells(tHdr, iCurRow, "TableCellDividerStyle", "TableCellDividerStyle",
                     sLabel, sData)
            End If
            ' SHORT SHEATH
            row = tHdr.Rows.InsertAfter(iCurRow)
            iCurRow = iCurRow + 1
            sLabel = "Short Sheath Length:"
            ' The sum is scaled by the unit multiplier and then rounded to a whole number. For
            ' example, 20.4 times 2.54 gives 51.816, shown as 52. The Mini, Knee and Midi rows do
            ' the same.
            sData = CStr(CInt((udtDefault.SheathShortLen + udtMeas.Cb) * udtGlobal.dUnits))

            modWordTables.AddTableCells(tHdr, iCurRow, "StepLabel", "TableBodyStyle", sLabel,
                                       sData)
            ' MINI SHEATH
            row = tHdr.Rows.InsertAfter(iCurRow)
            iCurRow = iCurRow + 1
            sLabel = "Mini Sheath Length:"
            sData = CStr(CInt((udtDefault.SheathMiniLen + udtMeas.Cb) * udtGlobal.dUnits))

            modWordTables.AddTableCells(tHdr, iCurRow, "StepLabel", "TableBodyStyle", sLabel,
                                       sData)
            ' KNEE SHEATH
            row = tHdr.Rows.InsertAfter(iCurRow)
            iCurRow = iCurRow + 1
            sLabel = "Knee Sheath Length:"
            sData = CStr(CInt((udtDefault.SheathKneeLen + udtMeas.Cb) * udtGlobal.dUnits))

            modWordTables.AddTableCells(tHdr, iCurRow, "StepLabel", "TableBodyStyle", sLabel,
                                       sData)
            ' MIDI SHEATH
            row = tHdr.Rows.InsertAfter(iCurRow)
            iCurRow = iCurRow + 1
            sLabel = "Midi Sheath Length:"
            sData = CStr(CInt((udtDefault.SheathMidiLen + udtMeas.Cb) * udtGlobal.dUnits))

            modWordTables.AddTableCells(tHdr, iCurRow, "StepLabel", "TableBodyStyle", sLabel,
                                       sData)
            ' MAXI SHEATH
            row = tHdr.Rows.InsertAfter(iCurRow)
            iCurRow = iCurRow + 1
            sLabel = "Maxi Sheath Length:"
            ' The extra parentheses change nothing: the sum is still taken first and then scaled,
            ' as in the rows above.
            sData = CStr(CInt(((udtDefault.SheathMaxiLen + udtMeas.Cb)) * udtGlobal.dUnits))

            modWordTables.AddTableCells(tHdr, iCurRow, "StepLabel", "TableBodyStyle", sLabel,
                                       sData)
            ' FLOOR SHEATH
            row = tHdr.Rows.InsertAfter(iCurRow)
            iCurRow = iCurRow + 1
            sLabel = "Floor Sheath Length:"
            sData = CStr(CInt(((udtDefault.SheathFloorLen + udtMeas.Cb)) * udtGlobal.dUnits))

            modWordTables.AddTableCells(tHdr, iCurRow, "StepLabel", "TableBodyStyle", sLabel,
                                       sData)
            If udtGuideText.IncludeImageDividers Then
                row = tHdr.Rows.InsertAfter(iCurRow)
                iCurRow = iCurRow + 1
                sLabel = "-----"
                sData = "------"
                modWordTables.AddTableCells(tHdr, iCurRow, "TableCellDividerStyle", "TableCellDividerStyle",
                     sLabel, sData)
            End If
            ' PANT LENGTH
            row = tHdr.Rows.InsertAfter(iCurRow)
            iCurRow = iCurRow + 1
            sLabel = "Pant Length:"
            ' The pant rows start with the chosen length name, the finished inseam and the hem
            ' circumference. They then pair inseam and hem for each preset: Shorts, Bermuda, Knee,
            ' Capri and Ankle.
            sData = udtDefault.PantLengthName

            modWordTables.AddTableCells(tHdr, iCurRow, "StepLabel", "TableBodyStyle", sLabel,
                                       sData)
            row = tHdr.Rows.InsertAfter(iCurRow)
            iCurRow = iCurRow + 1
            sLabel = "Inseam Length:"
            ' All the pant rows use CInt, so they show whole numbers, with the same half-to-even
            ' rounding as the skirt hem length.
            sData = CStr(CInt(udtDefault.PantsFinLength * udtGlobal.dUnits))

            modWordTables.AddTableCells(tHdr, iCurRow, "StepLabel", "TableBodyStyle", sLabel,
                                       sData)
            row = tHdr.Rows.InsertAfter(iCurRow)
            iCurRow = iCurRow + 1
            sLabel = "Pant Hem Circumference:"
            sData = CStr(CInt(udtDefault.PantHemCir * udtGlobal.dUnits))

            modWordTables.AddTableCells(tHdr, iCurRow, "StepLabel", "TableBodyStyle", sLabel,
                                       sData)
            If udtGuideText.IncludeImageDividers Then
                row = tHdr.Rows.InsertAfter(iCurRow)
                iCurRow = iCurRow + 1
                sLabel = "-----"
                sData = "------"
                modWordTables.AddTableCells(tHdr, iCurRow, "TableCellDividerStyle", "TableCellDividerStyle",
                     sLabel, sData)
            End If
            ' SHORTS
            row = tHdr.Rows.InsertAfter(iCurRow)
            iCurRow = iCurRow + 1
            sLabel = "Shorts Inseam Length:"
            sData = CStr(CInt(udtDefault.PantShortsLen * udtGlobal.dUnits))

            modWordTables.AddTableCells(tHdr, iCurRow, "StepLabel", "TableBodyStyle", sLabel,
                                       sData)
            row = tHdr.Rows.InsertAfter(iCurRow)
            iCurRow = iCurRow + 1
            sLabel = "Shorts Hem Circumference:"
            sData = CStr(CInt(udtDefault.PantShortsHem * udtGlobal.dUnits))

            modWordTables.AddTableCells(tHdr, iCurRow, "StepLabel", "TableBodyStyle", sLabel,
                                       sData)
            ' BERMUDA
            row = tHdr.Rows.InsertAfter(iCurRow)
            iCurRow = iCurRow + 1
            sLabel = "Bermuda Inseam Length:"
            sData = CStr(CInt(udtDefault.PantBermudaLen * udtGlobal.dUnits))

            modWordTables.AddTableCells(tHdr, iCurRow, "StepLabel", "TableBodyStyle", sLabel,
                                       sData)
            row = tHdr.Rows.InsertAfter(iCurRow)
            iCurRow = iCurRow + 1
            sLabel = "Bermuda Hem Circumference:"
            sData = CStr(CInt(udtDefault.PantBermudaHem * udtGlobal.dUnits))

            modWordTables.AddTableCells(tHdr, iCurRow, "StepLabel", "TableBodyStyle", sLabel,
                                       sData)
            ' KNEE
            row = tHdr.Rows.InsertAfter(iCurRow)
            iCurRow = iCurRow + 1
            sLabel = "Knee Inseam Length:"
            sData = CStr(CInt(udtDefault.PantKneeLen * udtGlobal.dUnits))

            modWordTables.AddTableCells(tHdr, iCurRow, "StepLabel", "TableBodyStyle", sLabel,
                                       sData)
            row = tHdr.Rows.InsertAfter(iCurRow)
            iCurRow = iCurRow + 1
            sLabel = "Knee Hem Circumference:"
            sData = CStr(CInt(udtDefault.PantKneeHem * udtGlobal.dUnits))

            modWordTables.AddTableCells(tHdr, iCurRow, "StepLabel", "TableBodyStyle", sLabel,
                                       sData)
            ' CAPRI
            row = tHdr.Rows.InsertAfter(iCurRow)
            iCurRow = iCurRow + 1
            sLabel = "Capri Inseam Length:"
            sData = CStr(CInt(udtDefault.PantCapriLen * udtGlobal.dUnits))

            modWordTables.AddTableCells(tHdr, iCurRow, "StepLabel", "TableBodyStyle", sLabel,
                                       sData)
            row = tHdr.Rows.InsertAfter(iCurRow)
            iCurRow = iCurRow + 1
            sLabel = "Capri Hem Circumference:"
            sData = CStr(CInt(udtDefault.PantCapriHem * udtGlobal.dUnits))

            modWordTables.AddTableCells(tHdr, iCurRow, "StepLabel", "TableBodyStyle", sLabel,
                                       sData)
            ' ANKLE
            row = tHdr.Rows.InsertAfter(iCurRow)
            iCurRow = iCurRow + 1
            sLabel = "Ankle Inseam Length:"
            sData = CStr(CInt(udtDefault.PantAnkleLen * udtGlobal.dUnits))

            modWordTables.AddTableCells(tHdr, iCurRow, "StepLabel", "TableBodyStyle", sLabel,
                                       sData)
            row = tHdr.Rows.InsertAfter(iCurRow)
            iCurRow = iCurRow + 1
            sLabel = "Ankle Hem Circumference:"
            sData = CStr(CInt(udtDefault.PantAnkleHem * udtGlobal.dUnits))

            modWordTables.AddTableCells(tHdr, iCurRow, "StepLabel", "TableBodyStyle", sLabel,
                                       sData)
            ' With every divider on, the table has 39 value rows plus 6 dividers, 45 in all, so
            ' iCurRow ends at 44. With the dividers off, it ends at 38.
            tHdr.BeginUpdate()
            For iRow = 0 To iCurRow
                For iCol = 0 To 1
                    cell = tHdr.Rows(iRow).Cells(iCol)
                    modWordTables.SetTableCells(cell, 0.3, System.Drawing.Color.White)
                    modWordTables.ChangeCellLineStyle(cell, 0)
                Next
            Next

            tHdr.EndUpdate()
        Catch ex As Exception
            Dim st As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(st, ex)
        End Try

    End Sub
    ''' <summary>
    ''' Writes the Overlay Settings table with seven rows from the Shell fields of udtDefault: a
    ''' length measured with Cb, sleeve length and hem, knee depth and width, and pant length and
    ''' hem. It has no dividers, so iCurRow always ends at 6.
    ''' </summary>
    Friend Sub OverlayDefaultsTable()
        Try
            Dim iRow As Integer = 1
            Dim iCol As Integer
            Dim iCount As Integer
            Dim iCurRow As Integer
            Dim cell As DevExpress.XtraRichEdit.API.Native.TableCell

            iCount = doc.Tables.Count
            ' Create Table
            Dim tHdr As Table = doc.Tables.Create(doc.Range.End, 1, 1)
            Dim row As TableRow = Nothing
            row = tHdr.Rows(0)
            row.Cells.Append()
            ' Get newly created table
            tHdr = doc.Tables(iCount)
            modWordTables.SetColumnWidth(tHdr, 4)
            ' shell length
            sLabel = "Cb/Hem Length:"
            ' As with the sheath rows, Cb is added before scaling, and CInt rounds the result to a
            ' whole number.
            sData = CStr(CInt((udtDefault.ShellFinLength + udtMeas.Cb) * udtGlobal.dUnits))

            modWordTables.AddTableCells(tHdr, iCurRow, "StepLabel", "TableBodyStyle", sLabel,
                                       sData)
            row = tHdr.Rows.InsertAfter(iCurRow)
            iCurRow = iCurRow + 1
            sLabel = "Sleeve Underarm Length:"
            ' The two sleeve rows and the two knee rows go through RoundNum, while the two pant
            ' rows further down use CInt.
            sData = RoundNum(udtDefault.ShellSleeveLength * udtGlobal.dUnits).ToString

            modWordTables.AddTableCells(tHdr, iCurRow, "StepLabel", "TableBodyStyle", sLabel,
                                       sData)
            row = tHdr.Rows.InsertAfter(iCurRow)
            iCurRow = iCurRow + 1
            sLabel = "Sleeve Hem Circumference:"
            sData = RoundNum(udtDefault.ShellSleeveHemCir * udtGlobal.dUnits).ToString

            modWordTables.AddTableCells(tHdr, iCurRow, "StepLabel", "TableBodyStyle", sLabel,
                                       sData)
            row = tHdr.Rows.InsertAfter(iCurRow)
            iCurRow = iCurRow + 1
            sLabel = "Knee Depth:"
            sData = RoundNum(udtDefault.ShellKneeDepth * udtGlobal.dUnits).ToString

            modWordTables.AddTableCells(tHdr, iCurRow, "StepLabel", "TableBodyStyle", sLabel,
                                       sData)
            row = tHdr.Rows.InsertAfter(iCurRow)
            iCurRow = iCurRow + 1
            sLabel = "Knee Width:"
            sData = RoundNum(udtDefault.ShellKneeWidth * udtGlobal.dUnits).ToString

            modWordTables.AddTableCells(tHdr, iCurRow, "StepLabel", "TableBodyStyle", sLabel,
                                       sData)
            row = tHdr.Rows.InsertAfter(iCurRow)
            iCurRow = iCurRow + 1
            sLabel = "Pant Length:"
            sData = CStr(CInt(udtDefault.ShellPantLength * udtGlobal.dUnits))

            modWordTables.AddTableCells(tHdr, iCurRow, "StepLabel", "TableBodyStyle", sLabel,
                                       sData)
            row = tHdr.Rows.InsertAfter(iCurRow)
            iCurRow = iCurRow + 1
            sLabel = "Pant Hem Circumference:"
            sData = CStr(CInt(udtDefault.ShellPantHemCir * udtGlobal.dUnits))

            modWordTables.AddTableCells(tHdr, iCurRow, "StepLabel", "TableBodyStyle", sLabel,
                                       sData)

            ' Rows 0 to 6 are formatted, fourteen cells in all.
            tHdr.BeginUpdate()
            For iRow = 0 To iCurRow
                For iCol = 0 To 1
                    cell = tHdr.Rows(iRow).Cells(iCol)
                    modWordTables.SetTableCells(cell, 0.3, System.Drawing.Color.White)
                    modWordTables.ChangeCellLineStyle(cell, 0)
                Next
            Next

            tHdr.EndUpdate()
        Catch ex As Exception
            Dim st As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(st, ex)
        End Try

    End Sub
    ''' <summary>
    ''' Turns the numeric length options in udtDefault into the display names that
    ''' HemLengthsDefaultsTable prints. No Select here has a Case Else, so an option outside its
    ''' listed numbers leaves the matching name unchanged.
    ''' </summary>
    Private Sub SetDefaultLengths()
        ' Skirt options run from 1 to 5, Mini through Floor; for example, a SkirtLenOption of 3
        ' sets Midi.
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
        ' Sheath options run from 1 to 6 and begin with Short, so the same number gives a
        ' different name than for skirts: 2 is Mini here but Knee for skirts.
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
        ' Sleeve options run only from 1 to 4, so any other value leaves SleeveLengthName as it
        ' was.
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
        ' Pant options run from 1 to 5, and option 5 sets the name Pant.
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
    ''' Maps PantCrotchCut to the crotch cut name shown in the Pants/Skirts table.
    ''' </summary>
    Private Function GetCrotchCut() As String
        Select Case udtDefault.PantCrotchCut
            Case 2
                Return "Trouser Cut"
            Case 3
                Return "Jeans Cut"
            Case 4
                Return "Culotte Cut"
            ' Every value not listed, including 1, 0 and any negative, falls to Slack Cut. The
            ' function therefore always returns one of four names and never an empty string.
            Case Else
                Return "Slack Cut"
        End Select
    End Function

End Module
