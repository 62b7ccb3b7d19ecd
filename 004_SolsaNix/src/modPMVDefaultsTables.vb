''' <summary>
''' Builds the defaults summary as a word-processing document with the DevExpress
''' RichEditDocumentServer and saves it to gsDefaultsRTF in OpenXml format. DefaultsSummaries owns
''' the server and points the shared doc at its document. It then calls the section table builders
''' in a fixed order, each preceded by a header and, when enabled, a section divider. Every builder
''' appends a two-cell-wide table at the end of doc, fills it one row at a time from udtDefault and
''' related settings, and then formats all of its cells. The builders depend on DefaultsSummaries
''' setting doc first, and they share the sLabel and sData fields as scratch text for each row.
''' </summary>
Module modPMVDefaultsTables
    ''' <summary>
    ''' Scratch label text for the row being added. Every table builder overwrites it just before
    ''' each AddTableCells call, so its value carries no meaning between rows or between methods.
    ''' </summary>
    Dim sLabel As String
    ''' <summary>
    ''' Scratch value text paired with sLabel for the current row. Numeric defaults are converted to
    ''' display strings before they are stored here. Divider rows bypass both fields and pass
    ''' literal dash strings instead.
    ''' </summary>
    Dim sData As String

    ''' <summary>
    ''' Entry point for the whole summary. It creates the document and adds the title, the header
    ''' table and seven section tables in a fixed order, then an optional notes section, and finally
    ''' saves. Each table builder handles its own exceptions, so a failure inside one section leaves
    ''' that table partly filled while later sections are still written and the file is still saved.
    ''' An exception that reaches this method's own handler skips everything after it, and nothing
    ''' is saved. That includes an exception from the save or from the calls HemLengthsDefaultsTable
    ''' makes before its Try.
    ''' </summary>
    Friend Sub DefaultsSummaries()
        Try
            ' The server exists only inside this Using block and is disposed at End Using. Every
            ' table builder is therefore called from inside the block, while doc still refers to a
            ' live document.
            Using server As New DevExpress.XtraRichEdit.RichEditDocumentServer()

            ' doc is the shared document reference that every table builder in this module reads.
            ' It has to be assigned here before any builder runs; otherwise they would work on
            ' whatever reference doc held before.
            doc = server.Document
            ' While the unit is inches, numeric lengths given to the DevExpress API during
            ' building are read as inches rather than document units. The unit is switched back
            ' just before saving.
            doc.Unit = DevExpress.Office.DocumentUnit.Inch
            ' Styles are added to the fresh document before any header or table, because every
            ' later insertion refers to its style only by name. Examples are "SectionTitle",
            ' "StepLabel", "TableBodyStyle" and "TableCellDividerStyle".
            modWordStyles.AddParagraphStyles()
            modWordStyles.AddCharacterStyles()

            ' The title is the first content in the document. Every table after it is created at
            ' doc.Range.End, so the sections appear in exactly the order of the calls below.
            InsertHeader("SectionTitle", 1, 0, "", "Defaults Summary")

            ' One flag controls the section dividers. A divider is placed before each section
            ' table, including the header table, and before the notes section when it appears,
            ' with the same arguments at every call.
            If udtGuideText.IncludeSectionDividers = True Then
                modWordProcessor.InsertSectionDivider(1, 25)
            End If

            'Create List Table
            CreateDefaultsHeaderTable()

            ' Same divider rule, here separating the header table from the General section.
            If udtGuideText.IncludeSectionDividers = True Then
                modWordProcessor.InsertSectionDivider(1, 25)
            End If

            ' Each section follows the same pattern: a "StepLabel" header, one line feed, then the
            ' builder, which creates its table at doc.Range.End, right after this line feed.
            InsertHeader("StepLabel", 1, 0, "", "General")
            AppendLineFeedText(1)
            ' General builder. Its row set depends on udtDefault.GarmentType and on the
            ' image-divider flag.
            GeneralDefaultsTable()

            If udtGuideText.IncludeSectionDividers = True Then
                modWordProcessor.InsertSectionDivider(1, 25)
            End If

            InsertHeader("StepLabel", 1, 0, "", "Sleeves")
            AppendLineFeedText(1)
            ' Sleeves builder. It always ends with four click-adjustment rows whose labels are
            ' chosen by the sign of each stored value.
            SleevesDefaultsTable()

            If udtGuideText.IncludeSectionDividers = True Then
                modWordProcessor.InsertSectionDivider(1, 25)
            End If

            InsertHeader("StepLabel", 1, 0, "", "Pockets")
            AppendLineFeedText(1)
            ' Pockets builder, the shortest section, with three fixed rows.
            PocketsDefaultsTable()

            If udtGuideText.IncludeSectionDividers = True Then
                modWordProcessor.InsertSectionDivider(1, 25)
            End If

            InsertHeader("StepLabel", 1, 0, "", "Pants/Skirts")
            AppendLineFeedText(1)
            ' Pants/skirts builder. Like the sleeves table it ends with four signed click rows,
            ' and it adds a "Wild Cut" row only when udtStyle.WildCut is set.
            PantsSkirtsDefaultsTable()

            If udtGuideText.IncludeSectionDividers = True Then
                modWordProcessor.InsertSectionDivider(1, 25)
            End If

            InsertHeader("StepLabel", 1, 0, "", "Hems/Lengths")
            AppendLineFeedText(1)
            ' Hem/lengths builder. Unlike the others it first calls GetDefaultPantLength,
            ' GetDefaultSleeveLength and SetDefaultLengths, and the last of these rewrites the
            ' four length-name fields of udtDefault, so calling this builder changes udtDefault.
            HemLengthsDefaultsTable()

            If udtGuideText.IncludeSectionDividers = True Then
                modWordProcessor.InsertSectionDivider(1, 25)
            End If

            InsertHeader("StepLabel", 1, 0, "", "Bras")
            AppendLineFeedText(1)
            ' Bras builder, with two optional divider rows.
            BrasDefaultsTable()

            If udtGuideText.IncludeSectionDividers = True Then
                modWordProcessor.InsertSectionDivider(1, 25)
            End If

            InsertHeader("StepLabel", 1, 0, "", "Overlay Settings")
            AppendLineFeedText(1)
            ' Overlay builder, which produces the last table in the document.
            OverlayDefaultsTable()

            ' The notes section and its divider exist only when FitNotes holds text. With an empty
            ' FitNotes, the document ends after the overlay table plus the final line feed.
            If udtDefault.FitNotes <> String.Empty Then
                If udtGuideText.IncludeSectionDividers = True Then
                    modWordProcessor.InsertSectionDivider(1, 25)
                End If

                InsertHeader("StepLabel", 1, 0, "", "Notes")
                ' Notes are written as an indented paragraph rather than a table, and the FitNotes
                ' text is passed unchanged.
                AppendIndentedParagraphText(udtDefault.FitNotes, False)
            End If

            ' Trailing line feed after the final section, whether or not notes were written.
            AppendLineFeedText(1)

            'Set doc units back to document units
            doc.Unit = DevExpress.Office.DocumentUnit.Document
            ' The unit was switched back on the line above, after all inch-based building is done.
            ' The file is then written in OpenXml format to the path held in gsDefaultsRTF.
            server.SaveDocument(gsDefaultsRTF, DevExpress.XtraRichEdit.DocumentFormat.OpenXml)

            End Using
        Catch ex As Exception
            ' The procedure name is taken by reflection so GeneralError can report where the
            ' failure happened. Every method in this module that has a handler uses the same
            ' pattern.
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name

            ' After reporting, the method returns normally, so a caller cannot tell from the call
            ' itself whether the file was written.
            GeneralError(sProcName, ex)

        End Try
    End Sub

    ''' <summary>
    ''' Builds the first table: two rows of label/value pairs giving the chart name from udtMeas and
    ''' the garment type text from GetGarmentType. Every other builder repeats its pattern. Create a
    ''' one-row table at the document end and widen it to two cells, then fill row 0. For each
    ''' further row, insert after the current last row, advance the index and fill it. Finally,
    ''' format every cell.
    ''' </summary>
    Friend Sub CreateDefaultsHeaderTable()
        Dim AddedRow As DevExpress.XtraRichEdit.API.Native.TableRow

        Dim r As Integer
        Dim i As Integer
        ' Despite its name, this is the highest cell index in a row, 1, so the formatting loop
        ' visits cells 0 and 1 of each row.
        Dim iRowCount As Integer = 1
        ' Holds the index of the row most recently written. It is left at the Integer default of 0
        ' so the first AddTableCells fills the row the table is created with.
        Dim iColCount As Integer

        Dim sGarmentType As String

        Try
            ' Computed before the table is built so the text is ready for the second row.
            sGarmentType = GetGarmentType(udtDefault.GarmentType)

            ' The count is taken before the table is created. Because the new table is placed at
            ' the end of the document, its zero-based index afterwards equals this count. Example:
            ' if the document already holds 3 tables, the new one is read back as doc.Tables(3).
            Dim iNumTables As Integer = doc.Tables.Count

            ' Created with one row and one column at the end of the document's range.
            Dim table As DevExpress.XtraRichEdit.API.Native.Table = doc.Tables.Create(doc.Range.End, 1, 1)
            Dim tblCell As DevExpress.XtraRichEdit.API.Native.TableCell = Nothing
            ' Appending a cell to row 0 gives the row its two cells, the label in cell 0 and the
            ' value in cell 1. The formatting loop later reads Cells(1) of every row, so it relies
            ' on each inserted row having this same two-cell shape.
            table.Rows(0).Cells.Append()
            ' Reads the table back from the document's collection by the index computed above. All
            ' row and cell work below goes through this reference.
            table = doc.Tables(iNumTables)

            ' Column widths are set through the shared helper with the same argument, 4, that
            ' every builder in this module passes.
            SetColumnWidth(table, 4)

            sLabel = "Chart:"
            sData = udtMeas.ChartName

            ' Row 0 is filled directly, with no insert, because the table was created with that
            ' row. The call passes the row index, two style names and the label/value pair.
            AddTableCells(table, iColCount, "StepLabel", "TableBodyStyle", sLabel, sData)

            'Insert Second Row
            AddedRow = table.Rows.InsertAfter(iColCount)
            ' Every row after the first depends on this insert-then-increment pair.
            ' InsertAfter(iColCount) adds a row just below the last one, and the increment makes
            ' iColCount point at it before it is filled. Dropping the increment would overwrite
            ' the previous row and leave an empty one. Incrementing without inserting would make a
            ' later Rows(r) lookup fail and send control to the handler.
            iColCount = iColCount + 1

            sLabel = "Garment Type:"
            sData = sGarmentType

            AddTableCells(table, iColCount, "StepLabel", "TableBodyStyle", sLabel, sData)

            table.BeginUpdate()
            ' Formats every cell once all rows exist. iColCount is now the last row index, so here
            ' r runs from 0 to 1 and i from 0 to 1, four cells in all. Each cell gets the same
            ' SetTableCells arguments and line style 0, and BeginUpdate and EndUpdate bracket the
            ' whole batch of cell changes.
            For r = 0 To iColCount
                For i = 0 To iRowCount
                    tblCell = table.Rows(r).Cells(i)
                    SetTableCells(tblCell, 0.3, Color.White)
                    ChangeCellLineStyle(tblCell, 0)
                Next
            Next
            table.EndUpdate()

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name

            GeneralError(sProcName, ex)

        End Try
    End Sub

    ''' <summary>
    ''' Builds the General table: allowances, then ease values, then neck, shoulder and body-point
    ''' measurements. When IncludeImageDividers is set, each group is followed by a dashed divider
    ''' row. Numeric values are stored figures multiplied by udtGlobal.dUnits and passed through
    ''' RoundNum before conversion to text.
    ''' </summary>
    Friend Sub GeneralDefaultsTable()
        Dim iColCount As Integer
        Dim AddedRow As DevExpress.XtraRichEdit.API.Native.TableRow

        Dim r As Integer
        Dim i As Integer
        Dim iRowCount As Integer = 1

        Try
            Dim iNumTables As Integer = doc.Tables.Count

            'Insert Second Table
            Dim table As DevExpress.XtraRichEdit.API.Native.Table = doc.Tables.Create(doc.Range.End, 1, 1)
            Dim tblCell As DevExpress.XtraRichEdit.API.Native.TableCell = Nothing
            table.Rows(0).Cells.Append()
            table = doc.Tables(iNumTables)

            SetColumnWidth(table, 4)

            ' Garment type 1 gets only the seam allowance row. Every other value, including 0 or
            ' an unrecognised code, also gets hem allowance and facing width rows.
            Select Case udtDefault.GarmentType
                Case 1
                    sLabel = "Seam Allowance:"
                    ' GetSeamsByUnits supplies the text directly, so this row is not scaled here
                    ' by dUnits like the others.
                    sData = GetSeamsByUnits()

                    AddTableCells(table, iColCount, "StepLabel", "TableBodyStyle", sLabel, sData)
                Case Else
                    sLabel = "Seam Allowance:"
                    sData = GetSeamsByUnits()
                    AddTableCells(table, iColCount, "StepLabel", "TableBodyStyle", sLabel, sData)

                    'Insert Third Row
                    AddedRow = table.Rows.InsertAfter(iColCount)
                    iColCount = iColCount + 1

                    sLabel = "Hem Allowance:"
                    ' Hem allowance comes from udtSetting rather than udtDefault, unlike the rest
                    ' of this table. Example: a HemWidth of 1.25 with dUnits 2 gives RoundNum(2.5)
                    ' as text.
                    sData = RoundNum((udtSetting.HemWidth) * udtGlobal.dUnits).ToString
                    AddTableCells(table, iColCount, "StepLabel", "TableBodyStyle", sLabel, sData)

                    'Insert Fourth Row
                    AddedRow = table.Rows.InsertAfter(iColCount)
                    iColCount = iColCount + 1

                    sLabel = "Facing Width:"
                    ' Facing width also comes from udtSetting and follows the same
                    ' scale-then-round rule.
                    sData = RoundNum((udtSetting.FacingWidth) * udtGlobal.dUnits).ToString
                    AddTableCells(table, iColCount, "StepLabel", "TableBodyStyle", sLabel, sData)
            End Select


            'Insert Third Row
            If udtGuideText.IncludeImageDividers = True Then
                ' Divider rows use the same insert-and-increment step as data rows, so they count
                ' toward iColCount and the final loop formats them like any other row. Both cells
                ' get the divider style and dash text instead of sLabel and sData.
                AddedRow = table.Rows.InsertAfter(iColCount)
                iColCount = iColCount + 1

                AddTableCells(table, iColCount, "TableCellDividerStyle", "TableCellDividerStyle", "-----", "------")
            End If
            'Insert Second Row
            AddedRow = table.Rows.InsertAfter(iColCount)
            iColCount = iColCount + 1

            sLabel = "Chest Ease:"
            ' All the numeric rows in this table use the same conversion: the stored value times
            ' dUnits, rounded by RoundNum, then ToString. Example: a ChestEase of 3 with dUnits
            ' 2.5 becomes the text of RoundNum(7.5).
            sData = RoundNum(udtDefault.ChestEase * udtGlobal.dUnits).ToString
            AddTableCells(table, iColCount, "StepLabel", "TableBodyStyle", sLabel, sData)

            'Insert third row
            AddedRow = table.Rows.InsertAfter(iColCount)
            iColCount = iColCount + 1

            sLabel = "Waist Ease:"
            sData = RoundNum(udtDefault.WaistEase * udtGlobal.dUnits).ToString
            AddTableCells(table, iColCount, "StepLabel", "TableBodyStyle", sLabel, sData)

            'Insert Fourth row
            AddedRow = table.Rows.InsertAfter(iColCount)
            iColCount = iColCount + 1

            sLabel = "Hip Ease:"
            sData = RoundNum(udtDefault.HipEase * udtGlobal.dUnits).ToString
            AddTableCells(table, iColCount, "StepLabel", "TableBodyStyle", sLabel, sData)

            'Insert Fifth Row
            AddedRow = table.Rows.InsertAfter(iColCount)
            iColCount = iColCount + 1

            sLabel = "Crotch Ease:"
            sData = RoundNum(udtDefault.CrotchEase * udtGlobal.dUnits).ToString
            AddTableCells(table, iColCount, "StepLabel", "TableBodyStyle", sLabel, sData)

            ' The Zero Ease row appears only when the flag is True, and then it always reads
            ' "Yes". When the flag is False no row is written at all, so every later row moves up
            ' by one index.
            If udtDefault.ZeroEase = True Then
                'Insert Fifth Row
                AddedRow = table.Rows.InsertAfter(iColCount)
                iColCount = iColCount + 1

                sLabel = "Zero Ease:"
                sData = "Yes"
                AddTableCells(table, iColCount, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            'Insert Third Row
            If udtGuideText.IncludeImageDividers = True Then
                AddedRow = table.Rows.InsertAfter(iColCount)
                iColCount = iColCount + 1

                AddTableCells(table, iColCount, "TableCellDividerStyle", "TableCellDividerStyle", "-----", "------")
            End If

            'Insert Second Row
            AddedRow = table.Rows.InsertAfter(iColCount)
            iColCount = iColCount + 1

            ' Start of the neck group: front and back neck depth, neck width, neck point and
            ' collar width, five rows that are always present.
            sLabel = "Front Neck Depth:"
            sData = RoundNum(udtDefault.FNeckDepth * udtGlobal.dUnits).ToString
            AddTableCells(table, iColCount, "StepLabel", "TableBodyStyle", sLabel, sData)

            'Insert Third Row
            AddedRow = table.Rows.InsertAfter(iColCount)
            iColCount = iColCount + 1

            sLabel = "Back Neck Depth:"
            sData = RoundNum(udtDefault.BNeckDepth * udtGlobal.dUnits).ToString
            AddTableCells(table, iColCount, "StepLabel", "TableBodyStyle", sLabel, sData)

            'Insert Fourth Row
            AddedRow = table.Rows.InsertAfter(iColCount)
            iColCount = iColCount + 1

            sLabel = "Neck Width:"
            sData = RoundNum(udtDefault.NeckWidth * udtGlobal.dUnits).ToString
            AddTableCells(table, iColCount, "StepLabel", "TableBodyStyle", sLabel, sData)

            'Insert Fifth Row
            AddedRow = table.Rows.InsertAfter(iColCount)
            iColCount = iColCount + 1

            sLabel = "Neck Point:"
            sData = RoundNum(udtDefault.NeckPoint * udtGlobal.dUnits).ToString
            AddTableCells(table, iColCount, "StepLabel", "TableBodyStyle", sLabel, sData)

            'Insert 6th row
            AddedRow = table.Rows.InsertAfter(iColCount)
            iColCount = iColCount + 1

            sLabel = "Collar Width:"
            sData = RoundNum(udtDefault.CollarWidth * udtGlobal.dUnits).ToString
            AddTableCells(table, iColCount, "StepLabel", "TableBodyStyle", sLabel, sData)

            'Insert Third Row
            If udtGuideText.IncludeImageDividers = True Then
                AddedRow = table.Rows.InsertAfter(iColCount)
                iColCount = iColCount + 1

                AddTableCells(table, iColCount, "TableCellDividerStyle", "TableCellDividerStyle", "-----", "------")
            End If

            'Insert Second Row
            AddedRow = table.Rows.InsertAfter(iColCount)
            iColCount = iColCount + 1

            ' Shoulder group of two rows, followed by an optional divider.
            sLabel = "Shoulder Height:"
            sData = RoundNum(udtDefault.ShoulderHeight * udtGlobal.dUnits).ToString
            AddTableCells(table, iColCount, "StepLabel", "TableBodyStyle", sLabel, sData)

            'Insert Third Row
            AddedRow = table.Rows.InsertAfter(iColCount)
            iColCount = iColCount + 1

            sLabel = "Shoulder Point:"
            sData = RoundNum(udtDefault.ShoulderPoint * udtGlobal.dUnits).ToString
            AddTableCells(table, iColCount, "StepLabel", "TableBodyStyle", sLabel, sData)

            'Insert Third Row
            If udtGuideText.IncludeImageDividers = True Then
                AddedRow = table.Rows.InsertAfter(iColCount)
                iColCount = iColCount + 1

                AddTableCells(table, iColCount, "TableCellDividerStyle", "TableCellDividerStyle", "-----", "------")
            End If

            'Insert Fifth Row
            AddedRow = table.Rows.InsertAfter(iColCount)
            iColCount = iColCount + 1

            ' Body-point group: armhole depth (read from ArmDrop), crotch width and the three side
            ' points. These five rows always close the table.
            sLabel = "Armhole Depth:"
            sData = RoundNum(udtDefault.ArmDrop * udtGlobal.dUnits).ToString
            AddTableCells(table, iColCount, "StepLabel", "TableBodyStyle", sLabel, sData)

            'Insert Sixth Row
            AddedRow = table.Rows.InsertAfter(iColCount)
            iColCount = iColCount + 1

            sLabel = "Crotch Width:"
            sData = RoundNum(udtDefault.CrotchWidth * udtGlobal.dUnits).ToString
            AddTableCells(table, iColCount, "StepLabel", "TableBodyStyle", sLabel, sData)

            'Insert 7th Row
            AddedRow = table.Rows.InsertAfter(iColCount)
            iColCount = iColCount + 1

            sLabel = "Side Arm Point:"
            sData = RoundNum(udtDefault.SideArmPoint * udtGlobal.dUnits).ToString
            AddTableCells(table, iColCount, "StepLabel", "TableBodyStyle", sLabel, sData)

            'Insert 8th Row
            AddedRow = table.Rows.InsertAfter(iColCount)
            iColCount = iColCount + 1

            sLabel = "Side Waist Point:"
            sData = RoundNum(udtDefault.SideWaistPoint * udtGlobal.dUnits).ToString
            AddTableCells(table, iColCount, "StepLabel", "TableBodyStyle", sLabel, sData)

            'Insert 9th Row
            AddedRow = table.Rows.InsertAfter(iColCount)
            iColCount = iColCount + 1

            sLabel = "Side Hip Point:"
            sData = RoundNum(udtDefault.SideHipPoint * udtGlobal.dUnits).ToString
            AddTableCells(table, iColCount, "StepLabel", "TableBodyStyle", sLabel, sData)

            ' The final row index depends on the branches taken. Example: garment type 1 with no
            ' dividers and ZeroEase False gives 1 + 4 + 5 + 2 + 5 = 17 rows, so r runs from 0 to
            ' 16. Any other garment type with dividers on and ZeroEase True gives 3 + 1 + 4 + 1 +
            ' 1 + 5 + 1 + 2 + 1 + 5 = 24 rows, so r runs from 0 to 23.
            table.BeginUpdate()
            For r = 0 To iColCount
                For i = 0 To iRowCount
                    tblCell = table.Rows(r).Cells(i)
                    SetTableCells(tblCell, 0.3, Color.White)
                    ChangeCellLineStyle(tblCell, 0)
                Next
            Next
            table.EndUpdate()

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name

            GeneralError(sProcName, ex)

        End Try
    End Sub

    ''' <summary>
    ''' Builds the Sleeves table: six fixed scaled measurements, an optional divider, then four rows
    ''' for the front and back arm adjustments. Each adjustment row is always present, and only its
    ''' label changes with the sign of the stored value. Its value is shown as the raw number
    ''' followed by " clicks", with no dUnits scaling.
    ''' </summary>
    Friend Sub SleevesDefaultsTable()
        Dim iColCount As Integer
        Dim AddedRow As DevExpress.XtraRichEdit.API.Native.TableRow

        Dim r As Integer
        Dim i As Integer
        Dim iRowCount As Integer = 1

        Try
            Dim iNumTables As Integer = doc.Tables.Count

            'Insert Sixth Table
            Dim table As DevExpress.XtraRichEdit.API.Native.Table = doc.Tables.Create(doc.Range.End, 1, 1)
            Dim tblCell As DevExpress.XtraRichEdit.API.Native.TableCell = Nothing
            table.Rows(0).Cells.Append()
            table = doc.Tables(iNumTables)

            SetColumnWidth(table, 4)

            ' The first row goes into row 0, which was created with the table. The stored value is
            ' scaled by dUnits and rounded, as in the General table.
            sLabel = "Sleeve Hem Allowance:"
            sData = RoundNum(udtDefault.SleeveHemWidth * udtGlobal.dUnits).ToString
            AddTableCells(table, iColCount, "StepLabel", "TableBodyStyle", sLabel, sData)

            'Insert Second Row
            AddedRow = table.Rows.InsertAfter(iColCount)
            iColCount = iColCount + 1

            sLabel = "Elbow Depth:"
            sData = RoundNum(udtDefault.SleeveElbowDepth * udtGlobal.dUnits).ToString
            AddTableCells(table, iColCount, "StepLabel", "TableBodyStyle", sLabel, sData)

            'Insert 18th Row
            AddedRow = table.Rows.InsertAfter(iColCount)
            iColCount = iColCount + 1

            sLabel = "Elbow Circumference:"
            sData = RoundNum(udtDefault.SleeveElbowCir * udtGlobal.dUnits).ToString
            AddTableCells(table, iColCount, "StepLabel", "TableBodyStyle", sLabel, sData)

            'Insert 21st Row
            AddedRow = table.Rows.InsertAfter(iColCount)
            iColCount = iColCount + 1

            sLabel = "Sleeve Cap Height:"
            sData = RoundNum(udtDefault.SleeveCapHeight * udtGlobal.dUnits).ToString
            AddTableCells(table, iColCount, "StepLabel", "TableBodyStyle", sLabel, sData)

            'Insert 19th Row
            AddedRow = table.Rows.InsertAfter(iColCount)
            iColCount = iColCount + 1

            sLabel = "Sleeve Cuff Width:"
            sData = RoundNum(udtDefault.SleeveCuffWidth * udtGlobal.dUnits).ToString
            AddTableCells(table, iColCount, "StepLabel", "TableBodyStyle", sLabel, sData)

            'Insert 20th Row
            AddedRow = table.Rows.InsertAfter(iColCount)
            iColCount = iColCount + 1

            sLabel = "Sleeve Cuff Length:"
            sData = RoundNum(udtDefault.SleeveCuffLength * udtGlobal.dUnits).ToString
            AddTableCells(table, iColCount, "StepLabel", "TableBodyStyle", sLabel, sData)

            'Insert Third Row
            If udtGuideText.IncludeImageDividers = True Then
                AddedRow = table.Rows.InsertAfter(iColCount)
                iColCount = iColCount + 1

                AddTableCells(table, iColCount, "TableCellDividerStyle", "TableCellDividerStyle", "-----", "------")
            End If

            ' Three-way choice on the sign. A positive value gives "Front Arm Up", a negative one
            ' gives "Front Arm Down", and zero gives "Front Arm Up/Down" with the literal "0
            ' clicks". Exactly one row is added whichever branch runs.
            If udtDefault.FChestLevel <> 0 Then
                If udtDefault.FChestLevel > 0 Then
                    'Insert 17th Row
                    AddedRow = table.Rows.InsertAfter(iColCount)
                    iColCount = iColCount + 1

                    sLabel = "Front Arm Up:"
                    ' The number is joined with & so it appears as stored, sign included. A level
                    ' of -2 shows "-2 clicks" under the Down label, and 3 shows "3 clicks" under
                    ' Up.
                    sData = udtDefault.FChestLevel & " clicks"
                    AddTableCells(table, iColCount, "StepLabel", "TableBodyStyle", sLabel, sData)
                Else
                    'Insert 17th Row
                    AddedRow = table.Rows.InsertAfter(iColCount)
                    iColCount = iColCount + 1

                    sLabel = "Front Arm Down:"
                    sData = udtDefault.FChestLevel & " clicks"
                    AddTableCells(table, iColCount, "StepLabel", "TableBodyStyle", sLabel, sData)
                End If
            Else
                'Insert 17th Row
                AddedRow = table.Rows.InsertAfter(iColCount)
                iColCount = iColCount + 1

                sLabel = "Front Arm Up/Down:"
                sData = "0 clicks"
                AddTableCells(table, iColCount, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            ' For the front width, a positive value is labelled Left and a negative one Right.
            If udtDefault.FChestWidth <> 0 Then
                If udtDefault.FChestWidth > 0 Then
                    'Insert 17th Row
                    AddedRow = table.Rows.InsertAfter(iColCount)
                    iColCount = iColCount + 1

                    sLabel = "Front Arm Left:"
                    sData = udtDefault.FChestWidth & " clicks"
                    AddTableCells(table, iColCount, "StepLabel", "TableBodyStyle", sLabel, sData)
                Else
                    'Insert 17th Row
                    AddedRow = table.Rows.InsertAfter(iColCount)
                    iColCount = iColCount + 1

                    sLabel = "Front Arm Right:"
                    sData = udtDefault.FChestWidth & " clicks"
                    AddTableCells(table, iColCount, "StepLabel", "TableBodyStyle", sLabel, sData)
                End If
            Else
                'Insert 17th Row
                AddedRow = table.Rows.InsertAfter(iColCount)
                iColCount = iColCount + 1

                sLabel = "Front Arm Left/Right:"
                sData = "0 clicks"
                AddTableCells(table, iColCount, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If


            ' The back level follows the same rule as the front: positive is Up, negative is Down,
            ' and zero gives the combined label.
            If udtDefault.BChestLevel <> 0 Then
                If udtDefault.BChestLevel > 0 Then
                    'Insert 17th Row
                    AddedRow = table.Rows.InsertAfter(iColCount)
                    iColCount = iColCount + 1

                    sLabel = "Back Arm Up:"
                    sData = udtDefault.BChestLevel & " clicks"
                    AddTableCells(table, iColCount, "StepLabel", "TableBodyStyle", sLabel, sData)
                Else
                    'Insert 17th Row
                    AddedRow = table.Rows.InsertAfter(iColCount)
                    iColCount = iColCount + 1

                    sLabel = "Back Arm Down:"
                    sData = udtDefault.BChestLevel & " clicks"
                    AddTableCells(table, iColCount, "StepLabel", "TableBodyStyle", sLabel, sData)
                End If
            Else
                'Insert 17th Row
                AddedRow = table.Rows.InsertAfter(iColCount)
                iColCount = iColCount + 1

                sLabel = "Back Arm Up/Down:"
                sData = "0 clicks"
                AddTableCells(table, iColCount, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            ' The back width uses the opposite mapping from the front: positive is labelled Right
            ' and negative Left. Zero still gives the combined Left/Right label.
            If udtDefault.BChestWidth <> 0 Then
                If udtDefault.BChestWidth > 0 Then
                    'Insert 17th Row
                    AddedRow = table.Rows.InsertAfter(iColCount)
                    iColCount = iColCount + 1

                    sLabel = "Back Arm Right:"
                    sData = udtDefault.BChestWidth & " clicks"
                    AddTableCells(table, iColCount, "StepLabel", "TableBodyStyle", sLabel, sData)
                Else
                    'Insert 17th Row
                    AddedRow = table.Rows.InsertAfter(iColCount)
                    iColCount = iColCount + 1

                    sLabel = "Back Arm Left:"
                    sData = udtDefault.BChestWidth & " clicks"
                    AddTableCells(table, iColCount, "StepLabel", "TableBodyStyle", sLabel, sData)
                End If
            Else
                'Insert 17th Row
                AddedRow = table.Rows.InsertAfter(iColCount)
                iColCount = iColCount + 1

                sLabel = "Back Arm Left/Right:"
                sData = "0 clicks"
                AddTableCells(table, iColCount, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If


            ' Six fixed rows plus the four adjustment rows make 10 rows, or 11 with the divider,
            ' so r runs to 9 or 10.
            table.BeginUpdate()
            For r = 0 To iColCount
                For i = 0 To iRowCount
                    tblCell = table.Rows(r).Cells(i)
                    SetTableCells(tblCell, 0.3, Color.White)
                    ChangeCellLineStyle(tblCell, 0)
                Next
            Next
            table.EndUpdate()

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name

            GeneralError(sProcName, ex)

        End Try
    End Sub

    ''' <summary>
    ''' Builds the Pockets table with three fixed rows: opening, depth and bag depth, each scaled by
    ''' dUnits and rounded. It has no divider rows and no conditions.
    ''' </summary>
    Friend Sub PocketsDefaultsTable()
        Dim iColCount As Integer
        Dim AddedRow As DevExpress.XtraRichEdit.API.Native.TableRow

        Dim r As Integer
        Dim i As Integer
        Dim iRowCount As Integer = 1

        Try
            Dim iNumTables As Integer = doc.Tables.Count

            'Insert Third Table
            Dim table As DevExpress.XtraRichEdit.API.Native.Table = doc.Tables.Create(doc.Range.End, 1, 1)
            Dim tblCell As DevExpress.XtraRichEdit.API.Native.TableCell = Nothing
            table.Rows(0).Cells.Append()
            table = doc.Tables(iNumTables)

            SetColumnWidth(table, 4)

            sLabel = "Pocket Opening:"
            sData = RoundNum(udtDefault.PktOpen * udtGlobal.dUnits).ToString
            AddTableCells(table, iColCount, "StepLabel", "TableBodyStyle", sLabel, sData)

            'Insert Second Row
            AddedRow = table.Rows.InsertAfter(iColCount)
            iColCount = iColCount + 1

            sLabel = "Pocket Depth:"
            sData = RoundNum(udtDefault.PktDepth * udtGlobal.dUnits).ToString
            AddTableCells(table, iColCount, "StepLabel", "TableBodyStyle", sLabel, sData)

            'Insert Third Row
            AddedRow = table.Rows.InsertAfter(iColCount)
            iColCount = iColCount + 1

            sLabel = "Pocket Bag:"
            sData = RoundNum(udtDefault.BagDepth * udtGlobal.dUnits).ToString
            AddTableCells(table, iColCount, "StepLabel", "TableBodyStyle", sLabel, sData)

            ' With three rows iColCount is 2, so the loop formats rows 0 to 2, six cells in all.
            table.BeginUpdate()
            For r = 0 To iColCount
                For i = 0 To iRowCount
                    tblCell = table.Rows(r).Cells(i)
                    SetTableCells(tblCell, 0.3, Color.White)
                    ChangeCellLineStyle(tblCell, 0)
                Next
            Next
            table.EndUpdate()

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name

            GeneralError(sProcName, ex)

        End Try
    End Sub

    ''' <summary>
    ''' Builds the Pants/Skirts table. It holds movement, drop and crotch-extension values, the
    ''' optional Wild Cut row and the crotch cut name, then waist and hip measurements, flares and
    ''' extensions. It ends with four signed click rows for front and back crotch height and width,
    ''' and two optional dividers split these groups.
    ''' </summary>
    Friend Sub PantsSkirtsDefaultsTable()
        Dim iColCount As Integer
        Dim AddedRow As DevExpress.XtraRichEdit.API.Native.TableRow

        Dim r As Integer
        Dim i As Integer
        Dim iRowCount As Integer = 1

        Try
            Dim iNumTables As Integer = doc.Tables.Count

            'Insert Seventh Table
            Dim table As DevExpress.XtraRichEdit.API.Native.Table = doc.Tables.Create(doc.Range.End, 1, 1)
            Dim tblCell As DevExpress.XtraRichEdit.API.Native.TableCell = Nothing
            table.Rows(0).Cells.Append()
            table = doc.Tables(iNumTables)

            SetColumnWidth(table, 4)

            sLabel = "Sideseam Movement:"
            sData = RoundNum(udtDefault.SSMove * udtGlobal.dUnits).ToString
            AddTableCells(table, iColCount, "StepLabel", "TableBodyStyle", sLabel, sData)

            'Insert Fifth Row
            AddedRow = table.Rows.InsertAfter(iColCount)
            iColCount = iColCount + 1

            sLabel = "Hemline Movement:"
            sData = RoundNum(udtDefault.PantHemMove * udtGlobal.dUnits).ToString
            AddTableCells(table, iColCount, "StepLabel", "TableBodyStyle", sLabel, sData)

            'Insert Sixth Row
            AddedRow = table.Rows.InsertAfter(iColCount)
            iColCount = iColCount + 1

            sLabel = "Center Front Drop:"
            sData = RoundNum(udtDefault.CfDrop * udtGlobal.dUnits).ToString
            AddTableCells(table, iColCount, "StepLabel", "TableBodyStyle", sLabel, sData)

            'Insert Seventh Row
            AddedRow = table.Rows.InsertAfter(iColCount)
            iColCount = iColCount + 1

            sLabel = "Center Back Drop:"
            sData = RoundNum(udtDefault.CbDrop * udtGlobal.dUnits).ToString
            AddTableCells(table, iColCount, "StepLabel", "TableBodyStyle", sLabel, sData)

            'Insert Eighth Row
            AddedRow = table.Rows.InsertAfter(iColCount)
            iColCount = iColCount + 1

            sLabel = "Sideseam Drop:"
            sData = RoundNum(udtDefault.SsDrop * udtGlobal.dUnits).ToString
            AddTableCells(table, iColCount, "StepLabel", "TableBodyStyle", sLabel, sData)

            'Insert Ninth Row
            AddedRow = table.Rows.InsertAfter(iColCount)
            iColCount = iColCount + 1

            sLabel = "Front Crotch Extension:"
            sData = RoundNum(udtDefault.FCrotchExt * udtGlobal.dUnits).ToString
            AddTableCells(table, iColCount, "StepLabel", "TableBodyStyle", sLabel, sData)

            'Insert Tenth Row
            AddedRow = table.Rows.InsertAfter(iColCount)
            iColCount = iColCount + 1

            sLabel = "Back Crotch Extension:"
            sData = RoundNum(udtDefault.BCrotchExt * udtGlobal.dUnits).ToString
            AddTableCells(table, iColCount, "StepLabel", "TableBodyStyle", sLabel, sData)

            ' WildCut is read from udtStyle rather than udtDefault. When it is set, a fixed "Wild
            ' Cut" row sits between Back Crotch Extension and Crotch Cut.
            If udtStyle.WildCut = True Then
                'Insert Tenth Row
                AddedRow = table.Rows.InsertAfter(iColCount)
                iColCount = iColCount + 1

                sLabel = "Back Crotch:"
                sData = "Wild Cut"
                AddTableCells(table, iColCount, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            'Insert 7th Row
            AddedRow = table.Rows.InsertAfter(iColCount)
            iColCount = iColCount + 1

            sLabel = "Crotch Cut:"
            ' Crotch cut and waist fit are names looked up from codes by the private functions at
            ' the end of this module, not scaled numbers.
            sData = GetCrotchCut()
            AddTableCells(table, iColCount, "StepLabel", "TableBodyStyle", sLabel, sData)

            'Insert Third Row
            If udtGuideText.IncludeImageDividers = True Then
                AddedRow = table.Rows.InsertAfter(iColCount)
                iColCount = iColCount + 1

                AddTableCells(table, iColCount, "TableCellDividerStyle", "TableCellDividerStyle", "-----", "------")
            End If

            'Insert 13th Row
            AddedRow = table.Rows.InsertAfter(iColCount)
            iColCount = iColCount + 1

            sLabel = "Waist Fit:"
            sData = GetWaistFit()
            AddTableCells(table, iColCount, "StepLabel", "TableBodyStyle", sLabel, sData)

            'Insert 14th Row
            AddedRow = table.Rows.InsertAfter(iColCount)
            iColCount = iColCount + 1

            sLabel = "Waist Circumference:"
            sData = RoundNum(udtDefault.LowWaist * udtGlobal.dUnits).ToString
            AddTableCells(table, iColCount, "StepLabel", "TableBodyStyle", sLabel, sData)

            'Insert 15th Row
            AddedRow = table.Rows.InsertAfter(iColCount)
            iColCount = iColCount + 1

            sLabel = "Hip Shape:"
            sData = RoundNum(udtDefault.HipShape * udtGlobal.dUnits).ToString
            AddTableCells(table, iColCount, "StepLabel", "TableBodyStyle", sLabel, sData)

            'Insert 16th Row
            AddedRow = table.Rows.InsertAfter(iColCount)
            iColCount = iColCount + 1

            sLabel = "Hip Depth:"
            sData = RoundNum(udtDefault.HipDepth * udtGlobal.dUnits).ToString
            AddTableCells(table, iColCount, "StepLabel", "TableBodyStyle", sLabel, sData)

            'Insert 17th Row
            AddedRow = table.Rows.InsertAfter(iColCount)
            iColCount = iColCount + 1

            sLabel = "Waistline Width:"
            sData = RoundNum(udtDefault.WaistbandWidth * udtGlobal.dUnits).ToString
            AddTableCells(table, iColCount, "StepLabel", "TableBodyStyle", sLabel, sData)

            'Insert 18th Row
            AddedRow = table.Rows.InsertAfter(iColCount)
            iColCount = iColCount + 1

            sLabel = "Knee Depth:"
            sData = RoundNum(udtDefault.KneeDepth * udtGlobal.dUnits).ToString
            AddTableCells(table, iColCount, "StepLabel", "TableBodyStyle", sLabel, sData)

            'Insert 19th Row
            AddedRow = table.Rows.InsertAfter(iColCount)
            iColCount = iColCount + 1

            sLabel = "Knee Width:"
            sData = RoundNum(udtDefault.KneeWidth * udtGlobal.dUnits).ToString
            AddTableCells(table, iColCount, "StepLabel", "TableBodyStyle", sLabel, sData)

            'Insert 20th Row
            AddedRow = table.Rows.InsertAfter(iColCount)
            iColCount = iColCount + 1

            sLabel = "Pants Flare:"
            sData = RoundNum(udtDefault.PantFlare * udtGlobal.dUnits).ToString
            AddTableCells(table, iColCount, "StepLabel", "TableBodyStyle", sLabel, sData)

            'Insert 24th Row
            AddedRow = table.Rows.InsertAfter(iColCount)
            iColCount = iColCount + 1

            sLabel = "Flare:"
            sData = RoundNum(udtDefault.HemFlare * udtGlobal.dUnits).ToString
            AddTableCells(table, iColCount, "StepLabel", "TableBodyStyle", sLabel, sData)

            'Insert 22nd Row
            AddedRow = table.Rows.InsertAfter(iColCount)
            iColCount = iColCount + 1

            sLabel = "Center Front Extension:"
            sData = RoundNum(udtDefault.CfExtension * udtGlobal.dUnits).ToString
            AddTableCells(table, iColCount, "StepLabel", "TableBodyStyle", sLabel, sData)

            'Insert 23rd Row
            AddedRow = table.Rows.InsertAfter(iColCount)
            iColCount = iColCount + 1

            sLabel = "Center Back Extension:"
            sData = RoundNum(udtDefault.CbExtension * udtGlobal.dUnits).ToString
            AddTableCells(table, iColCount, "StepLabel", "TableBodyStyle", sLabel, sData)

            'Insert Third Row
            If udtGuideText.IncludeImageDividers = True Then
                AddedRow = table.Rows.InsertAfter(iColCount)
                iColCount = iColCount + 1

                AddTableCells(table, iColCount, "TableCellDividerStyle", "TableCellDividerStyle", "-----", "------")
            End If

            ' Same sign rule as the arm rows: a positive height is Up, a negative one Down, and
            ' zero gives the combined label with "0 clicks". The value is shown unscaled.
            If udtDefault.FCrotchHeight <> 0 Then
                If udtDefault.FCrotchHeight > 0 Then
                    'Insert 17th Row
                    AddedRow = table.Rows.InsertAfter(iColCount)
                    iColCount = iColCount + 1

                    sLabel = "Front Crotch Up:"
                    sData = udtDefault.FCrotchHeight & " clicks"
                    AddTableCells(table, iColCount, "StepLabel", "TableBodyStyle", sLabel, sData)
                Else
                    'Insert 17th Row
                    AddedRow = table.Rows.InsertAfter(iColCount)
                    iColCount = iColCount + 1

                    sLabel = "Front Crotch Down:"
                    sData = udtDefault.FCrotchHeight & " clicks"
                    AddTableCells(table, iColCount, "StepLabel", "TableBodyStyle", sLabel, sData)
                End If
            Else
                'Insert 17th Row
                AddedRow = table.Rows.InsertAfter(iColCount)
                iColCount = iColCount + 1

                sLabel = "Front Crotch Up/Down:"
                sData = "0 clicks"
                AddTableCells(table, iColCount, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            ' For the front crotch width, positive is Left and negative is Right.
            If udtDefault.FCrotchWidth <> 0 Then
                If udtDefault.FCrotchWidth > 0 Then
                    'Insert 17th Row
                    AddedRow = table.Rows.InsertAfter(iColCount)
                    iColCount = iColCount + 1

                    sLabel = "Front Crotch Left:"
                    sData = udtDefault.FCrotchWidth & " clicks"
                    AddTableCells(table, iColCount, "StepLabel", "TableBodyStyle", sLabel, sData)
                Else
                    'Insert 17th Row
                    AddedRow = table.Rows.InsertAfter(iColCount)
                    iColCount = iColCount + 1

                    sLabel = "Front Crotch Right:"
                    sData = udtDefault.FCrotchWidth & " clicks"
                    AddTableCells(table, iColCount, "StepLabel", "TableBodyStyle", sLabel, sData)
                End If
            Else
                'Insert 17th Row
                AddedRow = table.Rows.InsertAfter(iColCount)
                iColCount = iColCount + 1

                sLabel = "Front Crotch Left/Right:"
                sData = "0 clicks"
                AddTableCells(table, iColCount, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If


            If udtDefault.BCrotchHeight <> 0 Then
                If udtDefault.BCrotchHeight > 0 Then
                    'Insert 17th Row
                    AddedRow = table.Rows.InsertAfter(iColCount)
                    iColCount = iColCount + 1

                    sLabel = "Back Crotch Up:"
                    sData = udtDefault.BCrotchHeight & " clicks"
                    AddTableCells(table, iColCount, "StepLabel", "TableBodyStyle", sLabel, sData)
                Else
                    'Insert 17th Row
                    AddedRow = table.Rows.InsertAfter(iColCount)
                    iColCount = iColCount + 1

                    sLabel = "Back Crotch Down:"
                    sData = udtDefault.BCrotchHeight & " clicks"
                    AddTableCells(table, iColCount, "StepLabel", "TableBodyStyle", sLabel, sData)
                End If
            Else
                'Insert 17th Row
                AddedRow = table.Rows.InsertAfter(iColCount)
                iColCount = iColCount + 1

                sLabel = "Back Crotch Up/Down:"
                sData = "0 clicks"
                AddTableCells(table, iColCount, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            ' The back crotch width mirrors the front: positive is Right and negative is Left.
            If udtDefault.BCrotchWidth <> 0 Then
                If udtDefault.BCrotchWidth > 0 Then
                    'Insert 17th Row
                    AddedRow = table.Rows.InsertAfter(iColCount)
                    iColCount = iColCount + 1

                    sLabel = "Back Crotch Right:"
                    sData = udtDefault.BCrotchWidth & " clicks"
                    AddTableCells(table, iColCount, "StepLabel", "TableBodyStyle", sLabel, sData)
                Else
                    'Insert 17th Row
                    AddedRow = table.Rows.InsertAfter(iColCount)
                    iColCount = iColCount + 1

                    sLabel = "Back Crotch Left:"
                    sData = udtDefault.BCrotchWidth & " clicks"
                    AddTableCells(table, iColCount, "StepLabel", "TableBodyStyle", sLabel, sData)
                End If
            Else
                'Insert 17th Row
                AddedRow = table.Rows.InsertAfter(iColCount)
                iColCount = iColCount + 1

                sLabel = "Back Crotch Left/Right "
                sData = "0 clicks"
                AddTableCells(table, iColCount, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            ' The table has 8 rows through Crotch Cut (9 with Wild Cut), 11 rows from Waist Fit to
            ' Center Back Extension, and 4 click rows, plus up to 2 dividers. Example: no Wild Cut
            ' and no dividers gives 23 rows, so r runs from 0 to 22.
            table.BeginUpdate()
            For r = 0 To iColCount
                For i = 0 To iRowCount
                    tblCell = table.Rows(r).Cells(i)
                    SetTableCells(tblCell, 0.3, Color.White)
                    ChangeCellLineStyle(tblCell, 0)
                Next
            Next
            table.EndUpdate()

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name

            GeneralError(sProcName, ex)

        End Try
    End Sub

    ''' <summary>
    ''' Builds the Hems/Lengths table. It starts with the sleeve length name and the sleeve
    ''' measurements for each length. Unless udtGlobal.ProgramFlag is 3, the skirt and sheath
    ''' lengths follow. It ends with the pant length name and the inseam and hem values for each
    ''' pant length. Several rows use CInt instead of RoundNum, so those values appear as whole
    ''' numbers.
    ''' </summary>
    Friend Sub HemLengthsDefaultsTable()
        Dim iColCount As Integer
        Dim AddedRow As DevExpress.XtraRichEdit.API.Native.TableRow

        Dim r As Integer
        Dim i As Integer
        Dim iRowCount As Integer = 1

        Dim sGarmentType As String
        Dim sSleeveLenName As String
        Dim sPantLenName As String

        ' This line and the three calls below run before the Try. An exception here is not handled
        ' by this method; it reaches DefaultsSummaries' handler, which then skips the remaining
        ' sections and the save.
        sGarmentType = GetGarmentType(udtDefault.GarmentType)

        Call GetDefaultPantLength()
        Call GetDefaultSleeveLength()
        ' Must run before the table is built. It sets SleeveLengthName, SkirtLengthName,
        ' SheathLengthName and PantLengthName, which the name rows below print as they are.
        SetDefaultLengths()

        Try
            Dim iNumTables As Integer = doc.Tables.Count

            'Insert Eighth Table
            Dim table As DevExpress.XtraRichEdit.API.Native.Table = doc.Tables.Create(doc.Range.End, 1, 1)
            Dim tblCell As DevExpress.XtraRichEdit.API.Native.TableCell = Nothing
            table.Rows(0).Cells.Append()
            table = doc.Tables(iNumTables)

            SetColumnWidth(table, 4)

            ' Printed as text, not scaled. If SleeveLengthOption is outside 1 to 4, this shows
            ' whatever name the field held before.
            sLabel = "Sleeve Length:"
            sData = udtDefault.SleeveLengthName
            AddTableCells(table, iColCount, "StepLabel", "TableBodyStyle", sLabel, sData)

            'Insert 2nd Row
            AddedRow = table.Rows.InsertAfter(iColCount)
            iColCount = iColCount + 1

            sLabel = "Sleeve Underarm Length:"
            sData = RoundNum(udtDefault.SleeveUnderarmLength * udtGlobal.dUnits).ToString
            AddTableCells(table, iColCount, "StepLabel", "TableBodyStyle", sLabel, sData)

            'Insert 3rd Row
            AddedRow = table.Rows.InsertAfter(iColCount)
            iColCount = iColCount + 1

            sLabel = "Sleeve Hem Circumference:"
            sData = RoundNum(udtDefault.SleeveHemCir * udtGlobal.dUnits).ToString
            AddTableCells(table, iColCount, "StepLabel", "TableBodyStyle", sLabel, sData)

            'Insert Third Row
            If udtGuideText.IncludeImageDividers = True Then
                AddedRow = table.Rows.InsertAfter(iColCount)
                iColCount = iColCount + 1

                AddTableCells(table, iColCount, "TableCellDividerStyle", "TableCellDividerStyle", "-----", "------")
            End If

            'Insert 5th Row
            AddedRow = table.Rows.InsertAfter(iColCount)
            iColCount = iColCount + 1

            sLabel = "Short Sleeve Length:"
            sData = RoundNum(udtDefault.SleeveShortLen * udtGlobal.dUnits).ToString
            AddTableCells(table, iColCount, "StepLabel", "TableBodyStyle", sLabel, sData)

            'Insert 6th Row
            AddedRow = table.Rows.InsertAfter(iColCount)
            iColCount = iColCount + 1

            sLabel = "Short Sleeve Hem Circ:"
            sData = RoundNum(udtDefault.SleeveShortHem * udtGlobal.dUnits).ToString
            AddTableCells(table, iColCount, "StepLabel", "TableBodyStyle", sLabel, sData)

            'Insert 7th Row
            AddedRow = table.Rows.InsertAfter(iColCount)
            iColCount = iColCount + 1

            sLabel = "Elbow Sleeve Length:"
            sData = RoundNum(udtDefault.SleeveElbowLen * udtGlobal.dUnits).ToString
            AddTableCells(table, iColCount, "StepLabel", "TableBodyStyle", sLabel, sData)

            'Insert 8th Row
            AddedRow = table.Rows.InsertAfter(iColCount)
            iColCount = iColCount + 1

            sLabel = "Elbow Sleeve Hem Circ:"
            sData = RoundNum(udtDefault.SleeveElbowHem * udtGlobal.dUnits).ToString
            AddTableCells(table, iColCount, "StepLabel", "TableBodyStyle", sLabel, sData)

            'Insert 9th Row
            AddedRow = table.Rows.InsertAfter(iColCount)
            iColCount = iColCount + 1

            sLabel = "Three Qtr Sleeve Length:"
            sData = RoundNum(udtDefault.SleeveThreeQtrLen * udtGlobal.dUnits).ToString
            AddTableCells(table, iColCount, "StepLabel", "TableBodyStyle", sLabel, sData)

            'Insert 10th Row
            AddedRow = table.Rows.InsertAfter(iColCount)
            iColCount = iColCount + 1

            sLabel = "Three Qtr Sleeve Hem Circ:"
            sData = RoundNum(udtDefault.SleeveThreeQtrHem * udtGlobal.dUnits).ToString
            AddTableCells(table, iColCount, "StepLabel", "TableBodyStyle", sLabel, sData)

            'Insert 11th Row
            AddedRow = table.Rows.InsertAfter(iColCount)
            iColCount = iColCount + 1

            sLabel = "Wrist Sleeve Length:"
            sData = RoundNum(udtDefault.SleeveWristLen * udtGlobal.dUnits).ToString
            AddTableCells(table, iColCount, "StepLabel", "TableBodyStyle", sLabel, sData)

            'Insert 12th Row
            AddedRow = table.Rows.InsertAfter(iColCount)
            iColCount = iColCount + 1

            sLabel = "Wrist Sleeve Hem Circ:"
            sData = RoundNum(udtDefault.SleeveWristHem * udtGlobal.dUnits).ToString
            AddTableCells(table, iColCount, "StepLabel", "TableBodyStyle", sLabel, sData)

            'Insert Third Row
            If udtGuideText.IncludeImageDividers = True Then
                AddedRow = table.Rows.InsertAfter(iColCount)
                iColCount = iColCount + 1

                AddTableCells(table, iColCount, "TableCellDividerStyle", "TableCellDividerStyle", "-----", "------")
            End If

            ' When ProgramFlag is 3, the whole skirt and sheath block is skipped, including its
            ' three dividers, so the pant rows follow the sleeve divider directly.
            If udtGlobal.ProgramFlag <> 3 Then
                'Insert 13th Row
                AddedRow = table.Rows.InsertAfter(iColCount)
                iColCount = iColCount + 1

                sLabel = "Skirt Length:"
                sData = udtDefault.SkirtLengthName
                AddTableCells(table, iColCount, "StepLabel", "TableBodyStyle", sLabel, sData)

                'Insert 14th Row
                AddedRow = table.Rows.InsertAfter(iColCount)
                iColCount = iColCount + 1

                sLabel = "Skirt Hem Length:"
                ' CInt rounds to the nearest whole number, with ties going to the even number. A
                ' FinLength of 20.5 with dUnits 1 gives "20", while 21.5 gives "22". The
                ' skirt-length rows after this use RoundNum instead.
                sData = CInt(udtDefault.FinLength * udtGlobal.dUnits).ToString
                AddTableCells(table, iColCount, "StepLabel", "TableBodyStyle", sLabel, sData)

                'Insert 15th Row
                AddedRow = table.Rows.InsertAfter(iColCount)
                iColCount = iColCount + 1

                sLabel = "Mini Skirt Length:"
                sData = RoundNum(udtDefault.SkirtMiniLen * udtGlobal.dUnits).ToString
                AddTableCells(table, iColCount, "StepLabel", "TableBodyStyle", sLabel, sData)

                'Insert 16th Row
                AddedRow = table.Rows.InsertAfter(iColCount)
                iColCount = iColCount + 1

                sLabel = "Knee Skirt Length:"
                sData = RoundNum(udtDefault.SkirtKneeLen * udtGlobal.dUnits).ToString
                AddTableCells(table, iColCount, "StepLabel", "TableBodyStyle", sLabel, sData)

                'Insert 17th Row
                AddedRow = table.Rows.InsertAfter(iColCount)
                iColCount = iColCount + 1

                sLabel = "Midi Skirt Length:"
                sData = RoundNum(udtDefault.SkirtMidiLen * udtGlobal.dUnits).ToString
                AddTableCells(table, iColCount, "StepLabel", "TableBodyStyle", sLabel, sData)

                'Insert 18th Row
                AddedRow = table.Rows.InsertAfter(iColCount)
                iColCount = iColCount + 1

                sLabel = "Maxi Skirt Length:"
                sData = RoundNum(udtDefault.SkirtMaxiLen * udtGlobal.dUnits).ToString
                AddTableCells(table, iColCount, "StepLabel", "TableBodyStyle", sLabel, sData)

                'Insert 19th Row
                AddedRow = table.Rows.InsertAfter(iColCount)
                iColCount = iColCount + 1

                sLabel = "Floor Skirt Length:"
                sData = RoundNum(udtDefault.SkirtFloorLen * udtGlobal.dUnits).ToString
                AddTableCells(table, iColCount, "StepLabel", "TableBodyStyle", sLabel, sData)

                'Insert Third Row
                If udtGuideText.IncludeImageDividers = True Then
                    AddedRow = table.Rows.InsertAfter(iColCount)
                    iColCount = iColCount + 1

                    AddTableCells(table, iColCount, "TableCellDividerStyle", "TableCellDividerStyle", "-----", "------")
                End If

                'Insert 22nd Row
                AddedRow = table.Rows.InsertAfter(iColCount)
                iColCount = iColCount + 1

                sLabel = "Sheath Length:"
                sData = udtDefault.SheathLengthName
                AddTableCells(table, iColCount, "StepLabel", "TableBodyStyle", sLabel, sData)

                'Insert 22nd Row
                AddedRow = table.Rows.InsertAfter(iColCount)
                iColCount = iColCount + 1

                sLabel = "Cb/Finished Hem Length:"
                ' Sheath lengths are reported with udtMeas.Cb added before scaling. Example: a
                ' SheathFinLength of 30 and a Cb of 15 with dUnits 1 gives CInt(45), "45".
                sData = CInt((udtDefault.SheathFinLength + udtMeas.Cb) * udtGlobal.dUnits).ToString
                AddTableCells(table, iColCount, "StepLabel", "TableBodyStyle", sLabel, sData)

                'Insert Third Row
                If udtGuideText.IncludeImageDividers = True Then
                    AddedRow = table.Rows.InsertAfter(iColCount)
                    iColCount = iColCount + 1

                    AddTableCells(table, iColCount, "TableCellDividerStyle", "TableCellDividerStyle", "-----", "------")
                End If

                'Insert 21st Row
                AddedRow = table.Rows.InsertAfter(iColCount)
                iColCount = iColCount + 1

                sLabel = "Short Sheath Length:"
                ' Here the sum is converted with CInt before scaling and again after. Example: a
                ' SheathShortLen of 10.3 plus a Cb of 5.4 is 15.7, which rounds to 16; times
                ' dUnits 2.5 that is 40, so the text is "40". Scaling first, as the Maxi and Floor
                ' rows do, would give CInt(39.25), "39".
                sData = CInt(CInt(udtDefault.SheathShortLen + udtMeas.Cb) * udtGlobal.dUnits).ToString
                AddTableCells(table, iColCount, "StepLabel", "TableBodyStyle", sLabel, sData)

                'Insert 22nd Row
                AddedRow = table.Rows.InsertAfter(iColCount)
                iColCount = iColCount + 1

                sLabel = "Mini Sheath Length:"
                sData = CInt(CInt(udtDefault.SheathMiniLen + udtMeas.Cb) * udtGlobal.dUnits).ToString
                AddTableCells(table, iColCount, "StepLabel", "TableBodyStyle", sLabel, sData)

                'Insert 23rd Row
                AddedRow = table.Rows.InsertAfter(iColCount)
                iColCount = iColCount + 1

                sLabel = "Knee Sheath Length:"
                sData = CInt(CInt(udtDefault.SheathKneeLen + udtMeas.Cb) * udtGlobal.dUnits).ToString
                AddTableCells(table, iColCount, "StepLabel", "TableBodyStyle", sLabel, sData)

                'Insert 24th Row
                AddedRow = table.Rows.InsertAfter(iColCount)
                iColCount = iColCount + 1

                sLabel = "Midi Sheath Length:"
                sData = CInt(CInt(udtDefault.SheathMidiLen + udtMeas.Cb) * udtGlobal.dUnits).ToString
                AddTableCells(table, iColCount, "StepLabel", "TableBodyStyle", sLabel, sData)


                'Insert 25th Row
                AddedRow = table.Rows.InsertAfter(iColCount)
                iColCount = iColCount + 1

                sLabel = "Maxi Sheath Length:"
                ' The Maxi and Floor rows scale the sum first and round once, at the end.
                sData = CInt((udtDefault.SheathMaxiLen + udtMeas.Cb) * udtGlobal.dUnits).ToString
                AddTableCells(table, iColCount, "StepLabel", "TableBodyStyle", sLabel, sData)


                'Insert 26th Row
                AddedRow = table.Rows.InsertAfter(iColCount)
                iColCount = iColCount + 1

                sLabel = "Floor Sheath Length:"
                sData = CInt((udtDefault.SheathFloorLen + udtMeas.Cb) * udtGlobal.dUnits).ToString
                AddTableCells(table, iColCount, "StepLabel", "TableBodyStyle", sLabel, sData)

                ' The last divider of the skirt/sheath block sits inside the ProgramFlag test, so
                ' it disappears along with the block.
                If udtGuideText.IncludeImageDividers = True Then
                    AddedRow = table.Rows.InsertAfter(iColCount)
                    iColCount = iColCount + 1

                    AddTableCells(table, iColCount, "TableCellDividerStyle", "TableCellDividerStyle", "-----", "------")
                End If
            End If
            'Insert 21st Row
            AddedRow = table.Rows.InsertAfter(iColCount)
            iColCount = iColCount + 1

            ' The pant section is always written, whatever ProgramFlag holds.
            sLabel = "Pant Length:"
            sData = udtDefault.PantLengthName
            AddTableCells(table, iColCount, "StepLabel", "TableBodyStyle", sLabel, sData)

            'Insert 22nd Row
            AddedRow = table.Rows.InsertAfter(iColCount)
            iColCount = iColCount + 1

            sLabel = "Inseam Length:"
            ' Every inseam and hem value from here to the end of the table is a whole number,
            ' produced by CInt of the scaled value.
            sData = CInt(udtDefault.PantsFinLength * udtGlobal.dUnits).ToString
            AddTableCells(table, iColCount, "StepLabel", "TableBodyStyle", sLabel, sData)

            'Insert 23rd Row
            AddedRow = table.Rows.InsertAfter(iColCount)
            iColCount = iColCount + 1

            sLabel = "Pant Hem Circumference:"
            sData = CInt(udtDefault.PantHemCir * udtGlobal.dUnits).ToString
            AddTableCells(table, iColCount, "StepLabel", "TableBodyStyle", sLabel, sData)

            'Insert Third Row
            If udtGuideText.IncludeImageDividers = True Then
                AddedRow = table.Rows.InsertAfter(iColCount)
                iColCount = iColCount + 1

                AddTableCells(table, iColCount, "TableCellDividerStyle", "TableCellDividerStyle", "-----", "------")
            End If

            'Insert 23rd Row
            AddedRow = table.Rows.InsertAfter(iColCount)
            iColCount = iColCount + 1

            sLabel = "Shorts Inseam Length:"
            sData = CInt(udtDefault.PantShortsLen * udtGlobal.dUnits).ToString
            AddTableCells(table, iColCount, "StepLabel", "TableBodyStyle", sLabel, sData)

            'Insert 24th Row
            AddedRow = table.Rows.InsertAfter(iColCount)
            iColCount = iColCount + 1

            sLabel = "Shorts Hem Circumference:"
            sData = CInt(udtDefault.PantShortsHem * udtGlobal.dUnits).ToString
            AddTableCells(table, iColCount, "StepLabel", "TableBodyStyle", sLabel, sData)

            'Insert 25th Row
            AddedRow = table.Rows.InsertAfter(iColCount)
            iColCount = iColCount + 1

            sLabel = "Bermuda Inseam Length:"
            sData = CInt(udtDefault.PantBermudaLen * udtGlobal.dUnits).ToString
            AddTableCells(table, iColCount, "StepLabel", "TableBodyStyle", sLabel, sData)

            'Insert 26th Row
            AddedRow = table.Rows.InsertAfter(iColCount)
            iColCount = iColCount + 1

            sLabel = "Bermuda Hem Circumference:"
            sData = CInt(udtDefault.PantBermudaHem * udtGlobal.dUnits).ToString
            AddTableCells(table, iColCount, "StepLabel", "TableBodyStyle", sLabel, sData)

            'Insert 27th Row
            AddedRow = table.Rows.InsertAfter(iColCount)
            iColCount = iColCount + 1

            sLabel = "Knee Inseam Length:"
            sData = CInt(udtDefault.PantKneeLen * udtGlobal.dUnits).ToString
            AddTableCells(table, iColCount, "StepLabel", "TableBodyStyle", sLabel, sData)

            'Insert 28th Row
            AddedRow = table.Rows.InsertAfter(iColCount)
            iColCount = iColCount + 1

            sLabel = "Knee Hem Circumference:"
            sData = CInt(udtDefault.PantKneeHem * udtGlobal.dUnits).ToString
            AddTableCells(table, iColCount, "StepLabel", "TableBodyStyle", sLabel, sData)

            'Insert 29th Row
            AddedRow = table.Rows.InsertAfter(iColCount)
            iColCount = iColCount + 1

            sLabel = "Capri Inseam Length:"
            sData = CInt(udtDefault.PantCapriLen * udtGlobal.dUnits).ToString
            AddTableCells(table, iColCount, "StepLabel", "TableBodyStyle", sLabel, sData)

            'Insert 30th Row
            AddedRow = table.Rows.InsertAfter(iColCount)
            iColCount = iColCount + 1

            sLabel = "Capri Hem Circumference:"
            sData = CInt(udtDefault.PantCapriHem * udtGlobal.dUnits).ToString
            AddTableCells(table, iColCount, "StepLabel", "TableBodyStyle", sLabel, sData)

            'Insert 31st Row
            AddedRow = table.Rows.InsertAfter(iColCount)
            iColCount = iColCount + 1

            sLabel = "Ankle Inseam Length:"
            sData = CInt(udtDefault.PantAnkleLen * udtGlobal.dUnits).ToString
            AddTableCells(table, iColCount, "StepLabel", "TableBodyStyle", sLabel, sData)

            'Insert Thirty-second Row
            AddedRow = table.Rows.InsertAfter(iColCount)
            iColCount = iColCount + 1

            sLabel = "Ankle Hem Circumference:"
            sData = CInt(udtDefault.PantAnkleHem * udtGlobal.dUnits).ToString
            AddTableCells(table, iColCount, "StepLabel", "TableBodyStyle", sLabel, sData)

            ' Row count: 3 sleeve rows, a divider, 8 sleeve-length rows and a divider. Then, when
            ' ProgramFlag is not 3, 15 skirt and sheath rows with 3 dividers. Then 3 pant rows, a
            ' divider and 10 pant-length rows. Example: ProgramFlag 3 with dividers off gives 3 +
            ' 8 + 3 + 10 = 24 rows, so r runs from 0 to 23.
            table.BeginUpdate()
            For r = 0 To iColCount
                For i = 0 To iRowCount
                    tblCell = table.Rows(r).Cells(i)
                    SetTableCells(tblCell, 0.3, Color.White)
                    ChangeCellLineStyle(tblCell, 0)
                Next
            Next
            table.EndUpdate()

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name

            GeneralError(sProcName, ex)

        End Try
    End Sub

    ''' <summary>
    ''' Builds the Bras table: the cup shape name, then height, center-piece, center-back, band,
    ''' strap and strap-offset measurements scaled by dUnits and rounded, with two optional
    ''' dividers.
    ''' </summary>
    Friend Sub BrasDefaultsTable()
        Dim iColCount As Integer
        Dim AddedRow As DevExpress.XtraRichEdit.API.Native.TableRow

        Dim r As Integer
        Dim i As Integer
        Dim iRowCount As Integer = 1

        Try
            Dim iNumTables As Integer = doc.Tables.Count

            'Insert Fourth Table
            Dim table As DevExpress.XtraRichEdit.API.Native.Table = doc.Tables.Create(doc.Range.End, 1, 1)
            Dim tblCell As DevExpress.XtraRichEdit.API.Native.TableCell = Nothing
            table.Rows(0).Cells.Append()
            table = doc.Tables(iNumTables)

            SetColumnWidth(table, 4)

            sLabel = "Bra Cup Shape:"
            ' Cup shape comes from a code lookup. An unrecognised code gives an empty value cell,
            ' but the row is still written.
            sData = GetDefaultBraCupShape()
            AddTableCells(table, iColCount, "StepLabel", "TableBodyStyle", sLabel, sData)

            'Insert Second Row
            AddedRow = table.Rows.InsertAfter(iColCount)
            iColCount = iColCount + 1

            sLabel = "Upper Bra Cup Height:"
            sData = RoundNum(udtDefault.BraHeight * udtGlobal.dUnits).ToString
            AddTableCells(table, iColCount, "StepLabel", "TableBodyStyle", sLabel, sData)

            'Insert Third Row
            AddedRow = table.Rows.InsertAfter(iColCount)
            iColCount = iColCount + 1

            sLabel = "Bra Underarm Height:"
            sData = RoundNum(udtDefault.BraUnderarmHeight * udtGlobal.dUnits).ToString
            AddTableCells(table, iColCount, "StepLabel", "TableBodyStyle", sLabel, sData)

            'Insert Third Row
            If udtGuideText.IncludeImageDividers = True Then
                AddedRow = table.Rows.InsertAfter(iColCount)
                iColCount = iColCount + 1

                AddTableCells(table, iColCount, "TableCellDividerStyle", "TableCellDividerStyle", "-----", "------")
            End If

            'Insert Fourth Row
            AddedRow = table.Rows.InsertAfter(iColCount)
            iColCount = iColCount + 1

            sLabel = "Bra Center Piece Height:"
            sData = RoundNum(udtDefault.BraCfHeight * udtGlobal.dUnits).ToString
            AddTableCells(table, iColCount, "StepLabel", "TableBodyStyle", sLabel, sData)

            'Insert Fifth Row
            AddedRow = table.Rows.InsertAfter(iColCount)
            iColCount = iColCount + 1

            sLabel = "Bra Center Piece Width:"
            sData = RoundNum(udtDefault.BraCfWidth * udtGlobal.dUnits).ToString
            AddTableCells(table, iColCount, "StepLabel", "TableBodyStyle", sLabel, sData)

            'Insert Sixth Row
            AddedRow = table.Rows.InsertAfter(iColCount)
            iColCount = iColCount + 1

            sLabel = "Bra Center Back Height:"
            sData = RoundNum(udtDefault.BraCbHeight * udtGlobal.dUnits).ToString
            AddTableCells(table, iColCount, "StepLabel", "TableBodyStyle", sLabel, sData)

            'Insert Seventh Row
            AddedRow = table.Rows.InsertAfter(iColCount)
            iColCount = iColCount + 1

            sLabel = "Lower Bra Band Width:"
            sData = RoundNum(udtDefault.BraBand * udtGlobal.dUnits).ToString
            AddTableCells(table, iColCount, "StepLabel", "TableBodyStyle", sLabel, sData)

            If udtGuideText.IncludeImageDividers = True Then
                'Add Another Row
                AddedRow = table.Rows.InsertAfter(iColCount)
                iColCount = iColCount + 1

                AddTableCells(table, iColCount, "TableCellDividerStyle", "TableCellDividerStyle", "-----", "------")
            End If

            'Insert Eighth Row
            AddedRow = table.Rows.InsertAfter(iColCount)
            iColCount = iColCount + 1

            sLabel = "Bra Strap Width:"
            sData = RoundNum(udtDefault.StrapWidth * udtGlobal.dUnits).ToString
            AddTableCells(table, iColCount, "StepLabel", "TableBodyStyle", sLabel, sData)

            'Insert Nineth Row
            AddedRow = table.Rows.InsertAfter(iColCount)
            iColCount = iColCount + 1

            sLabel = "Front Strap Offset:"
            sData = RoundNum((udtDefault.FStrapOffset) * udtGlobal.dUnits).ToString
            AddTableCells(table, iColCount, "StepLabel", "TableBodyStyle", sLabel, sData)

            'Insert Tenth Row
            AddedRow = table.Rows.InsertAfter(iColCount)
            iColCount = iColCount + 1

            sLabel = "Back Strap Offset:"
            sData = RoundNum(udtDefault.BStrapOffset * udtGlobal.dUnits).ToString
            AddTableCells(table, iColCount, "StepLabel", "TableBodyStyle", sLabel, sData)

            ' There are ten data rows, and both dividers depend on the same flag, so the table has
            ' 10 or 12 rows and r runs to 9 or 11.
            table.BeginUpdate()
            For r = 0 To iColCount
                For i = 0 To iRowCount
                    tblCell = table.Rows(r).Cells(i)
                    SetTableCells(tblCell, 0.3, Color.White)
                    ChangeCellLineStyle(tblCell, 0)
                Next
            Next
            table.EndUpdate()

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name

            GeneralError(sProcName, ex)

        End Try
    End Sub

    ''' <summary>
    ''' Builds the overlay table from udtDefault's Shell values. It holds one length measured with
    ''' udtMeas.Cb added, sleeve and knee measurements rounded with RoundNum, and pant length and
    ''' hem as whole numbers via CInt. It always has seven rows, with no conditions and no dividers.
    ''' </summary>
    Friend Sub OverlayDefaultsTable()
        Dim iColCount As Integer
        Dim AddedRow As DevExpress.XtraRichEdit.API.Native.TableRow

        Dim r As Integer
        Dim i As Integer
        Dim iRowCount As Integer = 1

        Try
            Dim iNumTables As Integer = doc.Tables.Count

            'Insert Second Table
            Dim table As DevExpress.XtraRichEdit.API.Native.Table = doc.Tables.Create(doc.Range.End, 1, 1)
            Dim tblCell As DevExpress.XtraRichEdit.API.Native.TableCell = Nothing
            table.Rows(0).Cells.Append()
            table = doc.Tables(iNumTables)

            SetColumnWidth(table, 4)

            'Insert First Row
            sLabel = "Cb/Hem Length:"
            ' Same Cb-added length as the sheath rows: ShellFinLength plus Cb, scaled by dUnits,
            ' then CInt.
            sData = CInt((udtDefault.ShellFinLength + udtMeas.Cb) * udtGlobal.dUnits).ToString
            AddTableCells(table, iColCount, "StepLabel", "TableBodyStyle", sLabel, sData)

            'Insert Fifth Row
            AddedRow = table.Rows.InsertAfter(iColCount)
            iColCount = iColCount + 1

            sLabel = "Sleeve Underarm Length:"
            sData = RoundNum(udtDefault.ShellSleeveLength * udtGlobal.dUnits).ToString
            AddTableCells(table, iColCount, "StepLabel", "TableBodyStyle", sLabel, sData)

            'Insert Sixth Row
            AddedRow = table.Rows.InsertAfter(iColCount)
            iColCount = iColCount + 1

            sLabel = "Sleeve Hem Circumference:"
            sData = RoundNum(udtDefault.ShellSleeveHemCir * udtGlobal.dUnits).ToString
            AddTableCells(table, iColCount, "StepLabel", "TableBodyStyle", sLabel, sData)

            'Insert Seventh Row
            AddedRow = table.Rows.InsertAfter(iColCount)
            iColCount = iColCount + 1

            sLabel = "Knee Depth:"
            sData = RoundNum(udtDefault.ShellKneeDepth * udtGlobal.dUnits).ToString
            AddTableCells(table, iColCount, "StepLabel", "TableBodyStyle", sLabel, sData)

            'Insert Eighth Row
            AddedRow = table.Rows.InsertAfter(iColCount)
            iColCount = iColCount + 1

            sLabel = "Knee Width:"
            sData = RoundNum(udtDefault.ShellKneeWidth * udtGlobal.dUnits).ToString
            AddTableCells(table, iColCount, "StepLabel", "TableBodyStyle", sLabel, sData)

            'Insert Ninth Row
            AddedRow = table.Rows.InsertAfter(iColCount)
            iColCount = iColCount + 1

            ' Pant length and hem circumference become whole numbers through CInt, while the
            ' sleeve and knee rows above keep RoundNum.
            sLabel = "Pant Length:"
            sData = CInt(udtDefault.ShellPantLength * udtGlobal.dUnits).ToString
            AddTableCells(table, iColCount, "StepLabel", "TableBodyStyle", sLabel, sData)

            'Insert Tenth Row
            AddedRow = table.Rows.InsertAfter(iColCount)
            iColCount = iColCount + 1

            sLabel = "Pant Hem Circumference:"
            sData = CInt(udtDefault.ShellPantHemCir * udtGlobal.dUnits).ToString
            AddTableCells(table, iColCount, "StepLabel", "TableBodyStyle", sLabel, sData)

            ' With seven rows iColCount is 6, so 14 cells are formatted.
            table.BeginUpdate()
            For r = 0 To iColCount
                For i = 0 To iRowCount
                    tblCell = table.Rows(r).Cells(i)
                    SetTableCells(tblCell, 0.3, Color.White)
                    ChangeCellLineStyle(tblCell, 0)
                Next
            Next
            table.EndUpdate()

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name

            GeneralError(sProcName, ex)

        End Try
    End Sub

    ''' <summary>
    ''' Turns the four numeric length options in udtDefault into display names and stores them back
    ''' in udtDefault, where HemLengthsDefaultsTable prints them. No Case Else assigns a name, so a
    ''' value without a matching Case leaves the existing name unchanged.
    ''' </summary>
    Private Sub SetDefaultLengths()
        'Set Skirt Length Name
        Select Case udtDefault.SkirtLenOption
            ' Skirt options 1 to 5 run from Mini to Floor.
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

        'Set Sheath Length Name
        Select Case udtDefault.SheathLenOption
            ' Sheath options start at 1 with "Short", so the shared names sit one number higher
            ' than for skirts: "Mini" is 2 here but 1 above.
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

        'Set Sleeve Length Name
        Select Case udtDefault.SleeveLengthOption
            ' Sleeve options 1 to 4 run from Short to Wrist.
            Case 1
                udtDefault.SleeveLengthName = "Short"
            Case 2
                udtDefault.SleeveLengthName = "Elbow"
            Case 3
                udtDefault.SleeveLengthName = "Three Qtr"
            Case 4
                udtDefault.SleeveLengthName = "Wrist"
        End Select

        'Set Pant Length Name
        Select Case udtDefault.PantLengthOption
            ' Pant options 1 to 5 run from Shorts to the full "Pant" length.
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
    ''' Maps PantCrotchCut to the name shown in the Pants/Skirts table.
    ''' </summary>
    Private Function GetCrotchCut() As String
        Select Case udtDefault.PantCrotchCut
            Case 2
                GetCrotchCut = "Trouser Cut"
            Case 3
                GetCrotchCut = "Jeans Cut"
            Case 4
                GetCrotchCut = "Culotte Cut"
            ' Any code other than 2, 3 or 4, including 0 and 1, reads as "Slack Cut".
            Case Else
                GetCrotchCut = "Slack Cut"
        End Select
    End Function

    ''' <summary>
    ''' Maps BraCupShape codes 0 to 4 to names, from 0 as "Minimizer" to 4 as "Roundest".
    ''' </summary>
    Private Function GetDefaultBraCupShape() As String
        Select Case udtDefault.BraCupShape
            Case 4
                GetDefaultBraCupShape = "Roundest"
            Case 3
                GetDefaultBraCupShape = "Round"
            Case 2
                GetDefaultBraCupShape = "Oval"
            Case 1
                GetDefaultBraCupShape = "Flat"
            Case 0
                GetDefaultBraCupShape = "Minimizer"
            ' Codes outside 0 to 4, including negatives, return an empty string, which leaves the
            ' value cell blank.
            Case Else
                GetDefaultBraCupShape = ""
        End Select
    End Function

    ''' <summary>
    ''' Maps WaistFit to the name shown in the Pants/Skirts table.
    ''' </summary>
    Private Function GetWaistFit() As String
        Select Case udtDefault.WaistFit
            Case 2
                GetWaistFit = "Semi-Fitted"
            Case 3
                GetWaistFit = "Unfitted"
            ' Any code other than 2 or 3 reads as "Fitted".
            Case Else
                GetWaistFit = "Fitted"
        End Select
    End Function


End Module
