' Builds the garment-dimensions section of a guide as a word-processing document.
' GarmentDimensions creates a rich-edit document server, stores its document in the shared doc,
' adds styles, a section title and an optional divider, then picks one table builder from the
' garment type and style names, and saves the result as OpenXml to gsDimensionsRTF. Every table
' builder appends a two-column table at the document end and fills it row by row, pairing a label
' with a value mostly taken from shared measurement globals, scaled by udtGlobal.dUnits and
' rounded with RoundNum. Builders grow the table with Rows.InsertAfter and a row counter, then run
' a closing pass that formats every written cell. The module fields sLabel and sData carry each
' row's text into AddTableCells, and every builder depends on doc having been assigned by
' GarmentDimensions first.
Imports DevExpress.XtraRichEdit.API.Native

Module modPMVDimensionsHTML
    ''' <summary>
    ''' Text for the label cell of the row being written. Every row sets it immediately before
    ''' AddTableCells, so its value only matters between that assignment and that call; nothing
    ''' reads it afterwards.
    ''' </summary>
    Private sLabel As String
    ''' <summary>
    ''' Text for the value cell of the row being written, already converted to a string (usually a
    ''' RoundNum result). Like sLabel, it is overwritten for every row and only read by the
    ''' AddTableCells call that follows.
    ''' </summary>
    Private sData As String

    ''' <summary>
    ''' Builds the whole dimensions section and writes it to disk. The steps run in a fixed order:
    ''' doc is assigned, styles are added, the title and optional divider are inserted, one table
    ''' builder runs, a line feed is appended, and the document is saved. The Using block disposes
    ''' the server on the way out, including when an exception reaches the Catch.
    ''' </summary>
    Friend Sub GarmentDimensions()

        Try
            Using server As New DevExpress.XtraRichEdit.RichEditDocumentServer()
            ' doc is shared state outside this module's fields; the style helpers, header helpers
            ' and every table builder below write into it, so none of them can run before this
            ' assignment.
            doc = server.Document
            ' Inches are the unit while content is built, so the sizes that the helpers receive,
            ' such as the width given to SetColumnWidth and the 0.3 given to SetTableCells, are
            ' read in inches.
            doc.Unit = DevExpress.Office.DocumentUnit.Inch

            ' Style registration comes before any content, because later calls pass style names
            ' such as SectionTitle, StepLabel, TableBodyStyle and TableCellDividerStyle.
            AddParagraphStyles()
            AddCharacterStyles()

            '  insert section title
            InsertHeader("SectionTitle", 1, 0, "", "Garment Dimensions")

            '  insert section divider graphic
            If udtGuideText.IncludeSectionDividers Then
                ' The divider graphic is inserted only when the guide options ask for section
                ' dividers. The table starts after it either way.
                InsertSectionDivider(1, 25)
            End If
            ' No table is built when the current form flag is frmCatalog, frmPrint or frmSave. In
            ' those cases the saved section holds only the title, the optional divider and the
            ' trailing line feed.
            If gsFormFlag <> "frmCatalog" And gsFormFlag <> "frmPrint" And gsFormFlag <> "frmSave" Then


                ' The garment type picks the builder. For types 1 and 10 the upper-style name
                ' refines the choice: Fitting Pants goes to the pants table, while Fitting Bra and
                ' the six bra style names of type 10 go to BraDimensionsTable, which has a case
                ' for each of them.
                Select Case giGarmentType
                    Case 1 '   foundation
                        Select Case udtStyleText.UStyle
                            Case "Fitting Pants"
                                PMVPantsDimensionsTable()
                            Case "Fitting Bra"
                                BraDimensionsTable()
                            Case Else
                                ' Every other type 1 style, Fitting Leotard included, uses the
                                ' fitting-garment table. That table swaps its hem rows for
                                ' leg-opening rows when the style is Fitting Leotard.
                                FittingGarmentDimensionsTable()
                        End Select
                    Case 6 '   pants set
                        PMVPantsDimensionsTable()
                    Case 8 '   skirt set
                        PMVSkirtDimensionsTable()
                    Case 11 '   activewear
                        PMVActivewearDimensionsTable()
                    Case 10
                        Select Case udtStyleText.UStyle
                            Case "Underwire Bra", "Unwired Bra", "Full Coverage Bra", "Seamless Bra", "Pasties", "Decollete"
                                BraDimensionsTable()
                            Case Else
                                ' Type 10 styles that are not in the bra list use the foundation
                                ' table. Its hip rows and body-shaper rows depend on the exact
                                ' style name.
                                PMVFoundationDimensionsTable()
                        End Select
                    Case 12 ' swimwear
                        PMVSwimwearDimensionsTable()
                    Case 7   '   dress set

                    Case 9 '   jacket set

                End Select

            End If
            ' Runs after the table builder, so whatever it appends lands after the last table row
            ' at the document end.
            AppendLineFeedText(1)

            ' The unit is switched back to the document unit before saving. Inches are only used
            ' while content is being built.
            doc.Unit = DevExpress.Office.DocumentUnit.Document
            ' Writes everything the server holds, from the title to the line feed, in OpenXml
            ' format to the path kept in gsDimensionsRTF.
            server.SaveDocument(gsDimensionsRTF, DevExpress.XtraRichEdit.DocumentFormat.OpenXml)

            End Using
        Catch ex As Exception
            ' The method name is looked up by reflection and passed with the exception to
            ' GeneralError. Every builder in this module closes with the same pattern, so a report
            ' always names the routine that failed.
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Fitting-garment table. Rows run in this order: neck, centre front and back, chest, shoulder,
    ''' armhole, sleeve rows when a sleeve style is set, waist and hip unless WaistFit is 3, and
    ''' then either leotard leg openings or hem widths. The hem figures come from
    ''' GetFinishedHemWidth already scaled, doubled and rounded, so unlike the other rows they are
    ''' written straight with ToString.
    ''' </summary>
    Friend Sub FittingGarmentDimensionsTable()

        Dim i As Integer
        ' j is the highest column index that the closing format loop visits. Once the cell append
        ' below has run, the table has columns 0 and 1.
        Dim j As Integer = 1
        ' Holds the number of tables before this one is created. Because the new table goes at the
        ' document end, that count is also the zero-based index of the new table.
        Dim iTblIndex As Integer
        Dim oTable As Table
        Dim oCell As TableCell
        Dim oRow As TableRow
        Dim dFHemLine As Double, dBHemline As Double

        Try

            ' Called before any rows are built so that both ByRef hem values are ready. They are
            ' only used in the non-leotard branch near the end of the method.
            GetFinishedHemWidth(dFHemLine, dBHemline)

            ' Example: with two tables already in doc, iTblIndex is 2, and after the Create below
            ' doc.Tables(2) is the new table.
            iTblIndex = doc.Tables.Count

            '   table will be added at document end
            oTable = doc.Tables.Create(doc.Range.End, 1, 1)

            oCell = Nothing
            ' i is still 0 here, so this adds a second cell to row 0. The closing loop reads cells
            ' 0 and 1 of every row, so every row inserted later has to carry both cells.
            oTable.Rows(i).Cells.Append()


            ' Fetches the new table again through the document's collection, using the index
            ' recorded before Create. The column width is then set once, before any rows are
            ' added.
            oTable = doc.Tables(iTblIndex)
            SetColumnWidth(oTable, 4)

            ' Row 0 is filled in place. Every later row follows the same pattern: InsertAfter(i),
            ' then i += 1, then fill row i. As a result, i always holds the index of the last row
            ' written.
            sLabel = "Front Neck Length:"
            ' Neck lengths are doubled, then scaled by dUnits and rounded. The centre front and
            ' back lengths below are only scaled, not doubled. Example: gdFNeckLength 3.5 and
            ' dUnits 1 give RoundNum(7).
            sData = RoundNum(gdFNeckLength * udtGlobal.dUnits * 2).ToString
            AddTableCells(oTable, i, "StepLabel", "TableBodyStyle", sLabel, sData)

            oRow = oTable.Rows.InsertAfter(i)
            i += 1

            sLabel = "Back Neck Length:"
            sData = RoundNum(gdBNeckLength * udtGlobal.dUnits * 2).ToString
            AddTableCells(oTable, i, "StepLabel", "TableBodyStyle", sLabel, sData)

            oRow = oTable.Rows.InsertAfter(i)
            i += 1

            sLabel = "Total Neck Length:"
            ' The total adds the two figures after each has been rounded, so it always equals the
            ' sum of the two rows shown above it.
            sData = (RoundNum(gdFNeckLength * udtGlobal.dUnits * 2) + RoundNum(gdBNeckLength * udtGlobal.dUnits * 2)).ToString
            AddTableCells(oTable, i, "StepLabel", "TableBodyStyle", sLabel, sData)


            oRow = oTable.Rows.InsertAfter(i)
            i += 1

            sLabel = "Center Front Length:"
            ' The centre lengths are a single value each, so they are scaled and rounded but not
            ' doubled, and they have no total row.
            sData = RoundNum(gdCFLength * udtGlobal.dUnits).ToString
            AddTableCells(oTable, i, "StepLabel", "TableBodyStyle", sLabel, sData)

            oRow = oTable.Rows.InsertAfter(i)
            i += 1

            sLabel = "Center Back Length:"
            sData = RoundNum(gdCBLength * udtGlobal.dUnits).ToString
            AddTableCells(oTable, i, "StepLabel", "TableBodyStyle", sLabel, sData)

            ' A divider row is added only when IncludeImageDividers is set. Both of its cells use
            ' TableCellDividerStyle with dash text. It advances i like any data row, so the
            ' closing loop formats it too.
            If udtGuideText.IncludeImageDividers Then
                oRow = oTable.Rows.InsertAfter(i)
                i += 1
                sLabel = "-----"
                sData = "------"

                AddTableCells(oTable, i, "TableCellDividerStyle", "TableCellDividerStyle", sLabel, sData)
            End If

            oRow = oTable.Rows.InsertAfter(i)
            i += 1

            sLabel = "Front Chest Width:"
            ' Chest widths are doubled before scaling, just as the waist and hip widths are later.
            ' The multiplication order does not change the product.
            sData = RoundNum(gdFrontChest * 2 * udtGlobal.dUnits).ToString
            AddTableCells(oTable, i, "StepLabel", "TableBodyStyle", sLabel, sData)

            oRow = oTable.Rows.InsertAfter(i)
            i += 1

            sLabel = "Back Chest Width:"
            sData = RoundNum(gdBackChest * 2 * udtGlobal.dUnits).ToString
            AddTableCells(oTable, i, "StepLabel", "TableBodyStyle", sLabel, sData)

            oRow = oTable.Rows.InsertAfter(i)
            i += 1

            sLabel = "Total Chest Width:"
            ' The chest total, like the neck total, is built from the two rounded row values
            ' rather than from the raw measurements.
            sData = (RoundNum(gdFrontChest * udtGlobal.dUnits * 2) + RoundNum(gdBackChest * udtGlobal.dUnits * 2)).ToString
            AddTableCells(oTable, i, "StepLabel", "TableBodyStyle", sLabel, sData)

            If udtGuideText.IncludeImageDividers Then
                oRow = oTable.Rows.InsertAfter(i)
                i += 1
                sLabel = "------------------------------"
                sData = "------"

                AddTableCells(oTable, i, "TableCellDividerStyle", "TableCellDividerStyle", sLabel, sData)
            End If

            oRow = oTable.Rows.InsertAfter(i)
            i += 1

            sLabel = "Shoulder Length:"
            ' Shoulder length is taken from the front value only. It is scaled but not doubled.
            sData = RoundNum(gdFShLth * udtGlobal.dUnits).ToString
            AddTableCells(oTable, i, "StepLabel", "TableBodyStyle", sLabel, sData)

            If udtGuideText.IncludeImageDividers Then
                oRow = oTable.Rows.InsertAfter(i)
                i += 1
                sLabel = "------------------------------"
                sData = "------"

                AddTableCells(oTable, i, "TableCellDividerStyle", "TableCellDividerStyle", sLabel, sData)
            End If

            oRow = oTable.Rows.InsertAfter(i)
            i += 1

            sLabel = "Front Armhole Length:"
            sData = RoundNum(gdFArmLength * udtGlobal.dUnits).ToString
            AddTableCells(oTable, i, "StepLabel", "TableBodyStyle", sLabel, sData)


            oRow = oTable.Rows.InsertAfter(i)
            i += 1

            sLabel = "Back Armhole Length:"
            sData = RoundNum(gdBArmLength * udtGlobal.dUnits).ToString
            AddTableCells(oTable, i, "StepLabel", "TableBodyStyle", sLabel, sData)

            oRow = oTable.Rows.InsertAfter(i)
            i += 1

            sLabel = "Total Armhole Length:"
            ' Armhole lengths are scaled but not doubled. The total is the sum of the two rounded
            ' rows.
            sData = (RoundNum(gdFArmLength * udtGlobal.dUnits) + RoundNum(gdBArmLength * udtGlobal.dUnits)).ToString
            AddTableCells(oTable, i, "StepLabel", "TableBodyStyle", sLabel, sData)

            If udtGuideText.IncludeImageDividers Then
                oRow = oTable.Rows.InsertAfter(i)
                i += 1
                sLabel = "------------------------------"
                sData = "------"

                AddTableCells(oTable, i, "TableCellDividerStyle", "TableCellDividerStyle", sLabel, sData)
            End If

            ' Sleeve rows appear only when SleeveStyle is positive. ArmholeType 1 or 2 adds front,
            ' back and total cap lengths. ArmholeType 3 adds a single cap row built from the front
            ' cap value. Any other armhole type adds no cap row, but the bicep row below is still
            ' written.
            If udtStyle.SleeveStyle > 0 Then

                Select Case udtStyle.ArmholeType

                    Case 1, 2
                        oRow = oTable.Rows.InsertAfter(i)
                        i += 1
                        sLabel = "Front Sleeve Cap Length:"
                        sData = RoundNum(gdFCapLength * udtGlobal.dUnits).ToString
                        AddTableCells(oTable, i, "StepLabel", "TableBodyStyle", sLabel, sData)

                        oRow = oTable.Rows.InsertAfter(i)
                        i += 1
                        sLabel = "Back Sleeve Cap Length:"
                        sData = RoundNum(gdBCapLength * udtGlobal.dUnits).ToString
                        AddTableCells(oTable, i, "StepLabel", "TableBodyStyle", sLabel, sData)

                        oRow = oTable.Rows.InsertAfter(i)
                        i += 1
                        sLabel = "Total Sleeve Cap Length:"
                        sData = (RoundNum(gdFCapLength * udtGlobal.dUnits) + RoundNum(gdBCapLength * udtGlobal.dUnits)).ToString
                        AddTableCells(oTable, i, "StepLabel", "TableBodyStyle", sLabel, sData)

                    Case 3
                        oRow = oTable.Rows.InsertAfter(i)
                        i += 1
                        sLabel = "Sleeve Cap Length:"
                        sData = RoundNum(gdFCapLength * udtGlobal.dUnits).ToString
                        AddTableCells(oTable, i, "StepLabel", "TableBodyStyle", sLabel, sData)

                End Select

                oRow = oTable.Rows.InsertAfter(i)
                i += 1
                sLabel = "Across Bicep Width:"
                ' The bicep width is written for every positive SleeveStyle, whichever armhole
                ' type was matched above.
                sData = RoundNum(gdBicepWidth * udtGlobal.dUnits).ToString
                AddTableCells(oTable, i, "StepLabel", "TableBodyStyle", sLabel, sData)

            End If

            ' When WaistFit is 3, the whole waist and hip block is left out, dividers included,
            ' and the table goes straight from the sleeve or armhole rows to the leotard or hem
            ' rows.
            If udtStyle.WaistFit <> 3 Then

                If udtGuideText.IncludeImageDividers Then
                    oRow = oTable.Rows.InsertAfter(i)
                    i += 1
                    sLabel = "-----"
                    sData = "------"

                    AddTableCells(oTable, i, "TableCellDividerStyle", "TableCellDividerStyle", sLabel, sData)
                End If

                oRow = oTable.Rows.InsertAfter(i)
                i += 1

                sLabel = "Front Waist Width:"
                ' The waist and hip rows double and scale their front and back values. Each total
                ' sums the two rounded rows, so the total row matches what is printed above it.
                sData = RoundNum(gdFrontWaist * udtGlobal.dUnits * 2).ToString
                AddTableCells(oTable, i, "StepLabel", "TableBodyStyle", sLabel, sData)

                oRow = oTable.Rows.InsertAfter(i)
                i += 1

                sLabel = "Back Waist Width:"
                sData = RoundNum(gdBackWaist * udtGlobal.dUnits * 2).ToString
                AddTableCells(oTable, i, "StepLabel", "TableBodyStyle", sLabel, sData)

                oRow = oTable.Rows.InsertAfter(i)
                i += 1

                sLabel = "Total Waist Width:"
                sData = (RoundNum(gdFrontWaist * udtGlobal.dUnits * 2) + RoundNum(gdBackWaist * udtGlobal.dUnits * 2)).ToString
                AddTableCells(oTable, i, "StepLabel", "TableBodyStyle", sLabel, sData)

                If udtGuideText.IncludeImageDividers Then
                    oRow = oTable.Rows.InsertAfter(i)
                    i += 1
                    sLabel = "------------------------------"
                    sData = "------"

                    AddTableCells(oTable, i, "TableCellDividerStyle", "TableCellDividerStyle", sLabel, sData)
                End If

                oRow = oTable.Rows.InsertAfter(i)
                i += 1

                sLabel = "Front Hip Width:"
                sData = RoundNum(gdFrontHip * udtGlobal.dUnits * 2).ToString
                AddTableCells(oTable, i, "StepLabel", "TableBodyStyle", sLabel, sData)

                oRow = oTable.Rows.InsertAfter(i)
                i += 1

                sLabel = "Back Hip Width:"
                sData = RoundNum(gdBackHip * udtGlobal.dUnits * 2).ToString
                AddTableCells(oTable, i, "StepLabel", "TableBodyStyle", sLabel, sData)

                oRow = oTable.Rows.InsertAfter(i)
                i += 1
                sLabel = "Total Hip Width:"
                sData = (RoundNum(gdFrontHip * udtGlobal.dUnits * 2) + RoundNum(gdBackHip * udtGlobal.dUnits * 2)).ToString
                AddTableCells(oTable, i, "StepLabel", "TableBodyStyle", sLabel, sData)

                If udtGuideText.IncludeImageDividers Then
                    oRow = oTable.Rows.InsertAfter(i)
                    i += 1
                    sLabel = "------------------------------"
                    sData = "------"

                    AddTableCells(oTable, i, "TableCellDividerStyle", "TableCellDividerStyle", sLabel, sData)
                End If
            End If
            ' Fitting Leotard gets leg-opening rows in place of hem rows. This Select and the If
            ' that follows it test the same name, so exactly one of the two blocks runs.
            Select Case udtStyleText.UStyle

                Case "Fitting Leotard"

                    oRow = oTable.Rows.InsertAfter(i)
                    i += 1

                    sLabel = "Front Leg Opening:"
                    ' Leg openings in this table are doubled, while the activewear, swimwear and
                    ' panties tables print them without doubling.
                    sData = RoundNum(gdFLegLength * udtGlobal.dUnits * 2).ToString
                    AddTableCells(oTable, i, "StepLabel", "TableBodyStyle", sLabel, sData)


                    oRow = oTable.Rows.InsertAfter(i)
                    i += 1

                    sLabel = "Back Leg Opening:"
                    sData = RoundNum(gdBLegLength * udtGlobal.dUnits * 2).ToString
                    AddTableCells(oTable, i, "StepLabel", "TableBodyStyle", sLabel, sData)

                    oRow = oTable.Rows.InsertAfter(i)
                    i += 1

                    sLabel = "Total Leg Opening:"
                    ' This total doubles and scales the combined front and back length and rounds
                    ' it once, instead of adding the two rounded rows, so it may differ from the
                    ' sum of the printed rows by the rounding.
                    sData = RoundNum((gdFLegLength + gdBLegLength) * udtGlobal.dUnits * 2).ToString
                    AddTableCells(oTable, i, "StepLabel", "TableBodyStyle", sLabel, sData)

                Case Else

            End Select
            ' Every style other than Fitting Leotard ends with hem widths taken from
            ' GetFinishedHemWidth.
            If udtStyleText.UStyle <> "Fitting Leotard" Then

                oRow = oTable.Rows.InsertAfter(i)
                i += 1

                sLabel = "Front Hem Width:"
                ' dFHemLine already holds the scaled, doubled and rounded result from
                ' GetFinishedHemWidth, so it needs no further conversion here.
                sData = dFHemLine.ToString
                AddTableCells(oTable, i, "StepLabel", "TableBodyStyle", sLabel, sData)

                oRow = oTable.Rows.InsertAfter(i)
                i += 1

                sLabel = "Back Hem Width:"
                sData = dBHemline.ToString
                AddTableCells(oTable, i, "StepLabel", "TableBodyStyle", sLabel, sData)

                oRow = oTable.Rows.InsertAfter(i)
                i += 1

                sLabel = "Total Hem Width:"
                ' The total hem width is the sum of the two values that were already rounded, so
                ' it matches the two rows above it.
                sData = (dFHemLine + dBHemline).ToString
                AddTableCells(oTable, i, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If
            ' BeginUpdate and EndUpdate wrap the formatting pass, so the library applies all the
            ' cell changes as a single batch.
            oTable.BeginUpdate()

            ' m runs from 0 to i and n from 0 to j, both inclusive, which covers every row written
            ' and both columns. Example: with 14 rows, i ends at 13 and the loop visits 28 cells,
            ' giving each one the 0.3 and White settings and line style 0.
            For m As Integer = 0 To i
                For n As Integer = 0 To j
                    oCell = oTable.Rows.Item(m).Cells.Item(n)
                    SetTableCells(oCell, 0.3, System.Drawing.Color.White)
                    ChangeCellLineStyle(oCell, 0)

                Next
            Next
            oTable.EndUpdate()
        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Foundation table for type 10 styles that are not bras. Chest and waist rows are always
    ''' written. Hip rows are added for Bustier, Bra Top Corset, Teddy and Longline Bra, and Body
    ''' Shaper adds neckline, bra-shelf band and leg-opening rows. The two Select statements test
    ''' the same style name but list different names, so at most one of them adds rows.
    ''' </summary>
    Friend Sub PMVFoundationDimensionsTable()

        Dim i As Integer
        Dim j As Integer = 1
        Dim iTblIndex As Integer
        Dim oCell As TableCell
        Dim oRow As TableRow

        Try

            ' Records the current table count, which becomes the index of the table created on the
            ' next line, as in the other builders.
            iTblIndex = doc.Tables.Count

            '   table will be added at document end
            Dim oTable As Table = doc.Tables.Create(doc.Range.End, 1, 1)

            oCell = Nothing
            ' The literal 0 here is the same row that other builders reach through i, which is
            ' also 0 at this point.
            oTable.Rows(0).Cells.Append()


            oTable = doc.Tables(iTblIndex)
            SetColumnWidth(oTable, 4)

            sLabel = "Front Chest Width:"
            sData = RoundNum(gdFrontChest * 2 * udtGlobal.dUnits).ToString
            ' Chest rows start at row 0 with no leading divider. As in the other tables, the chest
            ' widths are doubled and scaled before rounding.
            AddTableCells(oTable, i, "StepLabel", "TableBodyStyle", sLabel, sData)
            oRow = oTable.Rows.InsertAfter(i)
            i += 1

            sLabel = "Back Chest Width:"
            sData = RoundNum(gdBackChest * 2 * udtGlobal.dUnits).ToString
            AddTableCells(oTable, i, "StepLabel", "TableBodyStyle", sLabel, sData)
            oRow = oTable.Rows.InsertAfter(i)
            i += 1

            sLabel = "Total Chest Width:"
            sData = (RoundNum(gdFrontChest * udtGlobal.dUnits * 2) + RoundNum(gdBackChest * udtGlobal.dUnits * 2)).ToString
            AddTableCells(oTable, i, "StepLabel", "TableBodyStyle", sLabel, sData)

            ' This divider, like every other divider in the method, is only added when
            ' IncludeImageDividers is set, and it advances i so the closing loop formats it.
            If udtGuideText.IncludeImageDividers Then
                oRow = oTable.Rows.InsertAfter(i)
                i += 1
                sLabel = "-----"
                sData = "------"

                AddTableCells(oTable, i, "TableCellDividerStyle", "TableCellDividerStyle", sLabel, sData)
            End If

            oRow = oTable.Rows.InsertAfter(i)
            i += 1

            sLabel = "Front Waist Width:"
            sData = RoundNum(gdFrontWaist * udtGlobal.dUnits * 2).ToString
            AddTableCells(oTable, i, "StepLabel", "TableBodyStyle", sLabel, sData)

            oRow = oTable.Rows.InsertAfter(i)
            i += 1

            sLabel = "Back Waist Width:"
            sData = RoundNum(gdBackWaist * udtGlobal.dUnits * 2).ToString
            AddTableCells(oTable, i, "StepLabel", "TableBodyStyle", sLabel, sData)

            oRow = oTable.Rows.InsertAfter(i)
            i += 1

            sLabel = "Total Waist Width:"
            sData = (RoundNum(gdFrontWaist * udtGlobal.dUnits * 2) + RoundNum(gdBackWaist * udtGlobal.dUnits * 2)).ToString
            ' The waist total sums the two rounded rows, so it matches the front and back figures
            ' printed above it.
            AddTableCells(oTable, i, "StepLabel", "TableBodyStyle", sLabel, sData)

            Select Case udtStyleText.UStyle
                ' Only these four style names get hip rows. Every other foundation style goes on
                ' to the Body Shaper test with the waist total as its last row.
                Case "Bustier", "Bra Top Corset", "Teddy", "Longline Bra"

                    If udtGuideText.IncludeImageDividers Then
                        oRow = oTable.Rows.InsertAfter(i)
                        i += 1
                        sLabel = "-----"
                        sData = "------"

                        AddTableCells(oTable, i, "TableCellDividerStyle", "TableCellDividerStyle", sLabel, sData)
                    End If

                    oRow = oTable.Rows.InsertAfter(i)
                    i += 1

                    sLabel = "Front Hip Width:"
                    sData = RoundNum(gdFrontHip * udtGlobal.dUnits * 2).ToString
                    AddTableCells(oTable, i, "StepLabel", "TableBodyStyle", sLabel, sData)

                    oRow = oTable.Rows.InsertAfter(i)
                    i += 1

                    sLabel = "Back Hip Width:"
                    sData = RoundNum(gdBackHip * udtGlobal.dUnits * 2).ToString
                    AddTableCells(oTable, i, "StepLabel", "TableBodyStyle", sLabel, sData)

                    oRow = oTable.Rows.InsertAfter(i)
                    i += 1

                    sLabel = "Total Hip Width:"
                    sData = (RoundNum(gdFrontHip * udtGlobal.dUnits * 2) + RoundNum(gdBackHip * udtGlobal.dUnits * 2)).ToString
                    AddTableCells(oTable, i, "StepLabel", "TableBodyStyle", sLabel, sData)

                Case Else

            End Select

            Select Case udtStyleText.UStyle
                ' Body Shaper is not in the hip list above, so for this style its rows follow the
                ' waist total directly, after an optional divider.
                Case "Body Shaper"

                    If udtGuideText.IncludeImageDividers Then
                        oRow = oTable.Rows.InsertAfter(i)
                        i += 1
                        sLabel = "-----"
                        sData = "------"

                        AddTableCells(oTable, i, "TableCellDividerStyle", "TableCellDividerStyle", sLabel, sData)
                    End If

                    oRow = oTable.Rows.InsertAfter(i)
                    i += 1

                    sLabel = "Front Neckline Length:"
                    ' Body Shaper neckline lengths are scaled but not doubled, unlike the neck
                    ' rows in the fitting and activewear tables.
                    sData = RoundNum(gdFNeckLength * udtGlobal.dUnits).ToString
                    AddTableCells(oTable, i, "StepLabel", "TableBodyStyle", sLabel, sData)

                    oRow = oTable.Rows.InsertAfter(i)
                    i += 1

                    sLabel = "Back Neckline Length:"
                    sData = RoundNum(gdBNeckLength * udtGlobal.dUnits).ToString
                    AddTableCells(oTable, i, "StepLabel", "TableBodyStyle", sLabel, sData)

                    oRow = oTable.Rows.InsertAfter(i)
                    i += 1

                    sLabel = "Bra Shelf Lower Band:"
                    ' The bra-shelf lower band is printed from the front waist length alone,
                    ' scaled and rounded.
                    sData = RoundNum(gdFWaistLength * udtGlobal.dUnits).ToString
                    AddTableCells(oTable, i, "StepLabel", "TableBodyStyle", sLabel, sData)

                    If udtGuideText.IncludeImageDividers Then
                        oRow = oTable.Rows.InsertAfter(i)
                        i += 1
                        sLabel = "-----"
                        sData = "------"

                        AddTableCells(oTable, i, "TableCellDividerStyle", "TableCellDividerStyle", sLabel, sData)
                    End If

                    oRow = oTable.Rows.InsertAfter(i)
                    i += 1

                    sLabel = "Front Leg Opening:"
                    ' Body Shaper leg openings are printed as single front and back values, with
                    ' no total row and no doubling.
                    sData = RoundNum(gdFLegLength * udtGlobal.dUnits).ToString
                    AddTableCells(oTable, i, "StepLabel", "TableBodyStyle", sLabel, sData)

                    oRow = oTable.Rows.InsertAfter(i)
                    i += 1

                    sLabel = "Back Leg Opening:"
                    sData = RoundNum(gdBLegLength * udtGlobal.dUnits).ToString
                    AddTableCells(oTable, i, "StepLabel", "TableBodyStyle", sLabel, sData)

                Case Else

            End Select

            oTable.BeginUpdate()

            ' Formats every cell written above, rows 0 through i and columns 0 and 1, the same way
            ' as in the other builders.
            For m As Integer = 0 To i
                For n As Integer = 0 To j
                    oCell = oTable.Rows.Item(m).Cells.Item(n)
                    SetTableCells(oCell, 0.3, System.Drawing.Color.White)
                    ChangeCellLineStyle(oCell, 0)

                Next
            Next
            oTable.EndUpdate()
        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Activewear table (type 11). Rows run in this order: neck, centre lengths, shoulder and
    ''' armhole, sleeve rows when a sleeve style is set, chest, then waist and hip unless WaistFit
    ''' is 3. The table then ends in one of three ways: Bodysuit adds crotch, knee, hem and inseam
    ''' rows; Leotard adds leg openings; every other style adds doubled hem widths and a CB
    ''' neck-to-hem length. Hem values here come straight from gdFHemline and gdBHemline rather than
    ''' from GetFinishedHemWidth, so closure extensions are not subtracted.
    ''' </summary>
    Friend Sub PMVActivewearDimensionsTable()

        Dim i As Integer
        Dim j As Integer = 1
        Dim iTblIndex As Integer
        Dim oCell As TableCell
        Dim oRow As TableRow

        Try

            iTblIndex = doc.Tables.Count

            '   table will be added at document end
            Dim oTable As Table = doc.Tables.Create(doc.Range.End, 1, 1)

            oCell = Nothing
            ' Makes the table two columns wide before any row is inserted, so that rows added by
            ' InsertAfter have both the cells the closing loop reads.
            oTable.Rows(0).Cells.Append()


            oTable = doc.Tables(iTblIndex)
            SetColumnWidth(oTable, 4)

            sLabel = "Front Neck Length:"
            ' Neck lengths are doubled, scaled and rounded, and the total adds the two rounded
            ' rows, the same as in the fitting-garment table.
            sData = RoundNum(gdFNeckLength * udtGlobal.dUnits * 2).ToString

            AddTableCells(oTable, i, "StepLabel", "TableBodyStyle", sLabel, sData)

            oRow = oTable.Rows.InsertAfter(i)
            i += 1

            sLabel = "Back Neck Length:"
            sData = RoundNum(gdBNeckLength * udtGlobal.dUnits * 2).ToString

            AddTableCells(oTable, i, "StepLabel", "TableBodyStyle", sLabel, sData)


            oRow = oTable.Rows.InsertAfter(i)
            i += 1

            sLabel = "Total Neck Length:"
            sData = (RoundNum(gdFNeckLength * udtGlobal.dUnits * 2) + RoundNum(gdBNeckLength * udtGlobal.dUnits * 2)).ToString

            AddTableCells(oTable, i, "StepLabel", "TableBodyStyle", sLabel, sData)


            oRow = oTable.Rows.InsertAfter(i)
            i += 1

            sLabel = "Center Front Length:"
            sData = RoundNum(gdCFLength * udtGlobal.dUnits).ToString

            AddTableCells(oTable, i, "StepLabel", "TableBodyStyle", sLabel, sData)

            oRow = oTable.Rows.InsertAfter(i)
            i += 1

            sLabel = "Center Back Length:"
            sData = RoundNum(gdCBLength * udtGlobal.dUnits).ToString

            AddTableCells(oTable, i, "StepLabel", "TableBodyStyle", sLabel, sData)

            ' Unlike the fitting-garment table, this table has no chest block before the shoulder
            ' row; the chest rows come after the sleeve rows.
            If udtGuideText.IncludeImageDividers Then
                oRow = oTable.Rows.InsertAfter(i)
                i += 1
                sLabel = "------------------------------"
                sData = "------"

                AddTableCells(oTable, i, "TableCellDividerStyle", "TableCellDividerStyle", sLabel, sData)
            End If

            oRow = oTable.Rows.InsertAfter(i)
            i += 1

            sLabel = "Shoulder Length:"
            sData = RoundNum(gdFShLth * udtGlobal.dUnits).ToString

            AddTableCells(oTable, i, "StepLabel", "TableBodyStyle", sLabel, sData)

            oRow = oTable.Rows.InsertAfter(i)
            i += 1

            sLabel = "Front Armhole Length:"
            sData = RoundNum(gdFArmLength * udtGlobal.dUnits).ToString

            AddTableCells(oTable, i, "StepLabel", "TableBodyStyle", sLabel, sData)


            oRow = oTable.Rows.InsertAfter(i)
            i += 1

            sLabel = "Back Armhole Length:"
            sData = RoundNum(gdBArmLength * udtGlobal.dUnits).ToString

            AddTableCells(oTable, i, "StepLabel", "TableBodyStyle", sLabel, sData)


            oRow = oTable.Rows.InsertAfter(i)
            i += 1

            sLabel = "Total Armhole Length:"
            sData = (RoundNum(gdFArmLength * udtGlobal.dUnits) + RoundNum(gdBArmLength * udtGlobal.dUnits)).ToString
            AddTableCells(oTable, i, "StepLabel", "TableBodyStyle", sLabel, sData)

            ' Sleeve rows appear only for a positive SleeveStyle. The cap rows depend on
            ' ArmholeType in the same way as in the fitting-garment table: 1 or 2 gives front,
            ' back and total, 3 gives one row, and any other type gives none.
            If udtStyle.SleeveStyle > 0 Then

                Select Case udtStyle.ArmholeType

                    Case 1, 2
                        oRow = oTable.Rows.InsertAfter(i)
                        i += 1

                        sLabel = "Front Sleeve Cap Length:"
                        sData = RoundNum(gdFCapLength * udtGlobal.dUnits).ToString
                        AddTableCells(oTable, i, "StepLabel", "TableBodyStyle", sLabel, sData)

                        oRow = oTable.Rows.InsertAfter(i)
                        i += 1

                        sLabel = "Back Sleeve Cap Length:"
                        sData = RoundNum(gdBCapLength * udtGlobal.dUnits).ToString
                        AddTableCells(oTable, i, "StepLabel", "TableBodyStyle", sLabel, sData)

                        oRow = oTable.Rows.InsertAfter(i)
                        i += 1

                        sLabel = "Total Sleeve Cap Length:"
                        sData = (RoundNum(gdFCapLength * udtGlobal.dUnits) + RoundNum(gdBCapLength * udtGlobal.dUnits)).ToString
                        AddTableCells(oTable, i, "StepLabel", "TableBodyStyle", sLabel, sData)

                    Case 3
                        oRow = oTable.Rows.InsertAfter(i)
                        i += 1

                        sLabel = "Sleeve Cap Length:"
                        sData = RoundNum(gdFCapLength * udtGlobal.dUnits).ToString
                        AddTableCells(oTable, i, "StepLabel", "TableBodyStyle", sLabel, sData)

                End Select


                ' Only the SleeveStyle values in the first list add an overarm length row. For
                ' every other value, whether it is listed below or not, control goes straight to
                ' the bicep row.
                Select Case udtStyle.SleeveStyle

                    Case 2, 3, 5, 6, 8, 11, 13, 22, 29, 32, 33, 34, 35, 37, 39

                        oRow = oTable.Rows.InsertAfter(i)
                        i += 1

                        sLabel = "Sleeve Overarm Length:"
                        sData = RoundNum(gdSleeveOverarmLength * udtGlobal.dUnits).ToString
                        AddTableCells(oTable, i, "StepLabel", "TableBodyStyle", sLabel, sData)

                    Case 4


                    Case 7


                    Case 9


                    Case 10


                    Case 12


                    Case 30

                    Case 31

                    Case 36

                    Case 38

                End Select

                ' The bicep width row is written for every positive SleeveStyle, after any cap and
                ' overarm rows.
                oRow = oTable.Rows.InsertAfter(i)
                i += 1
                sLabel = "Across Bicep Width:"
                sData = RoundNum(gdBicepWidth * udtGlobal.dUnits).ToString
                AddTableCells(oTable, i, "StepLabel", "TableBodyStyle", sLabel, sData)

            End If

            ' The divider before the chest block depends only on IncludeImageDividers, not on
            ' whether any sleeve rows were written.
            If udtGuideText.IncludeImageDividers Then
                oRow = oTable.Rows.InsertAfter(i)
                i += 1
                sLabel = "------------------------------"

                sData = "------"

                AddTableCells(oTable, i, "TableCellDividerStyle", "TableCellDividerStyle", sLabel, sData)
            End If

            oRow = oTable.Rows.InsertAfter(i)
            i += 1

            sLabel = "Front Chest Width:"
            sData = RoundNum(gdFrontChest * 2 * udtGlobal.dUnits).ToString
            AddTableCells(oTable, i, "StepLabel", "TableBodyStyle", sLabel, sData)

            oRow = oTable.Rows.InsertAfter(i)
            i += 1

            sLabel = "Back Chest Width:"
            sData = RoundNum(gdBackChest * 2 * udtGlobal.dUnits).ToString
            AddTableCells(oTable, i, "StepLabel", "TableBodyStyle", sLabel, sData)

            oRow = oTable.Rows.InsertAfter(i)
            i += 1

            sLabel = "Total Chest Width:"
            sData = (RoundNum(gdFrontChest * udtGlobal.dUnits * 2) + RoundNum(gdBackChest * udtGlobal.dUnits * 2)).ToString
            AddTableCells(oTable, i, "StepLabel", "TableBodyStyle", sLabel, sData)

            ' When WaistFit is 3, the waist and hip rows and their dividers are left out, so the
            ' chest total is followed directly by the style-specific ending.
            If udtStyle.WaistFit <> 3 Then

                If udtGuideText.IncludeImageDividers Then
                    oRow = oTable.Rows.InsertAfter(i)
                    i += 1
                    sLabel = "------------------------------"
                    sData = "------"

                    AddTableCells(oTable, i, "TableCellDividerStyle", "TableCellDividerStyle", sLabel, sData)
                End If

                oRow = oTable.Rows.InsertAfter(i)
                i += 1

                sLabel = "Front Waist Width:"
                sData = RoundNum(gdFrontWaist * udtGlobal.dUnits * 2).ToString
                AddTableCells(oTable, i, "StepLabel", "TableBodyStyle", sLabel, sData)

                oRow = oTable.Rows.InsertAfter(i)
                i += 1

                sLabel = "Back Waist Width:"
                sData = RoundNum(gdBackWaist * udtGlobal.dUnits * 2).ToString
                AddTableCells(oTable, i, "StepLabel", "TableBodyStyle", sLabel, sData)

                oRow = oTable.Rows.InsertAfter(i)
                i += 1

                sLabel = "Total Waist Width:"
                sData = (RoundNum(gdFrontWaist * udtGlobal.dUnits * 2) + RoundNum(gdBackWaist * udtGlobal.dUnits * 2)).ToString
                AddTableCells(oTable, i, "StepLabel", "TableBodyStyle", sLabel, sData)


                If udtGuideText.IncludeImageDividers Then
                    oRow = oTable.Rows.InsertAfter(i)
                    i += 1
                    sLabel = "-----"
                    sData = "------"

                    AddTableCells(oTable, i, "TableCellDividerStyle", "TableCellDividerStyle", sLabel, sData)
                End If


                oRow = oTable.Rows.InsertAfter(i)
                i += 1

                sLabel = "Front Hip Width:"
                sData = RoundNum(gdFrontHip * udtGlobal.dUnits * 2).ToString
                AddTableCells(oTable, i, "StepLabel", "TableBodyStyle", sLabel, sData)

                oRow = oTable.Rows.InsertAfter(i)
                i += 1

                sLabel = "Back Hip Width:"
                sData = RoundNum(gdBackHip * udtGlobal.dUnits * 2).ToString
                AddTableCells(oTable, i, "StepLabel", "TableBodyStyle", sLabel, sData)

                oRow = oTable.Rows.InsertAfter(i)
                i += 1

                sLabel = "Total Hip Width:"
                sData = (RoundNum(gdFrontHip * udtGlobal.dUnits * 2) + RoundNum(gdBackHip * udtGlobal.dUnits * 2)).ToString
                AddTableCells(oTable, i, "StepLabel", "TableBodyStyle", sLabel, sData)

                If udtGuideText.IncludeImageDividers Then
                    oRow = oTable.Rows.InsertAfter(i)
                    i += 1
                    sLabel = "------------------------------"
                    sData = "------"

                    AddTableCells(oTable, i, "TableCellDividerStyle", "TableCellDividerStyle", sLabel, sData)
                End If


            End If

            ' Bodysuit adds crotch, knee and hem rows, each with a total, followed by an inseam
            ' row for every garment type except 1.
            If udtStyleText.UStyle = "Bodysuit" Then
                oRow = oTable.Rows.InsertAfter(i)
                i += 1

                sLabel = "Front Crotch Length:"
                ' Crotch and knee lengths are scaled but not doubled, and each total sums the two
                ' rounded rows.
                sData = RoundNum(gdFCrotchLength * udtGlobal.dUnits).ToString

                AddTableCells(oTable, i, "StepLabel", "TableBodyStyle", sLabel, sData)

                oRow = oTable.Rows.InsertAfter(i)
                i += 1

                sLabel = "Back Crotch Length:"
                sData = RoundNum(gdBCrotchLength * udtGlobal.dUnits).ToString

                AddTableCells(oTable, i, "StepLabel", "TableBodyStyle", sLabel, sData)

                oRow = oTable.Rows.InsertAfter(i)
                i += 1

                sLabel = "Total Crotch Length:"
                sData = (RoundNum(gdFCrotchLength * udtGlobal.dUnits) + RoundNum(gdBCrotchLength * udtGlobal.dUnits)).ToString
                AddTableCells(oTable, i, "StepLabel", "TableBodyStyle", sLabel, sData)

                If udtGuideText.IncludeImageDividers Then
                    oRow = oTable.Rows.InsertAfter(i)
                    i += 1
                    sLabel = "-----"
                    sData = "------"

                    AddTableCells(oTable, i, "TableCellDividerStyle", "TableCellDividerStyle", sLabel, sData)
                End If


                oRow = oTable.Rows.InsertAfter(i)
                i += 1

                sLabel = "Front Knee Width:"
                sData = RoundNum(gdFKneeWidth * udtGlobal.dUnits).ToString
                AddTableCells(oTable, i, "StepLabel", "TableBodyStyle", sLabel, sData)

                oRow = oTable.Rows.InsertAfter(i)
                i += 1

                sLabel = "Back Knee Width:"
                sData = RoundNum(gdBKneeWidth * udtGlobal.dUnits).ToString

                AddTableCells(oTable, i, "StepLabel", "TableBodyStyle", sLabel, sData)

                oRow = oTable.Rows.InsertAfter(i)
                i += 1

                sLabel = "Total Knee Width:"
                sData = (RoundNum(gdFKneeWidth * udtGlobal.dUnits) + RoundNum(gdBKneeWidth * udtGlobal.dUnits)).ToString
                AddTableCells(oTable, i, "StepLabel", "TableBodyStyle", sLabel, sData)

                If udtGuideText.IncludeImageDividers Then
                    oRow = oTable.Rows.InsertAfter(i)
                    i += 1
                    sLabel = "-----"
                    sData = "------"

                    AddTableCells(oTable, i, "TableCellDividerStyle", "TableCellDividerStyle", sLabel, sData)
                End If
                oRow = oTable.Rows.InsertAfter(i)
                i += 1

                sLabel = "Front Hem Width:"
                ' Bodysuit hem widths are scaled but not doubled, while the hem rows for other
                ' styles further down double them.
                sData = RoundNum(gdFHemline * udtGlobal.dUnits).ToString
                AddTableCells(oTable, i, "StepLabel", "TableBodyStyle", sLabel, sData)

                oRow = oTable.Rows.InsertAfter(i)
                i += 1

                sLabel = "Back Hem Width:"
                sData = RoundNum(gdBHemline * udtGlobal.dUnits).ToString
                AddTableCells(oTable, i, "StepLabel", "TableBodyStyle", sLabel, sData)

                oRow = oTable.Rows.InsertAfter(i)
                i += 1

                sLabel = "Total Hem Width:"
                sData = (RoundNum(gdFHemline * udtGlobal.dUnits) + RoundNum(gdBHemline * udtGlobal.dUnits)).ToString
                AddTableCells(oTable, i, "StepLabel", "TableBodyStyle", sLabel, sData)

                If udtGuideText.IncludeImageDividers Then
                    oRow = oTable.Rows.InsertAfter(i)
                    i += 1
                    sLabel = "-----"
                    sData = "------"

                    AddTableCells(oTable, i, "TableCellDividerStyle", "TableCellDividerStyle", sLabel, sData)
                End If

                ' Garment type 1 adds no inseam row. Every other garment type gets exactly one
                ' inseam row from one of the two branches below.
                Select Case giGarmentType
                    Case 1
                    Case Else

                        ' A HemlineTreatment above 0 and other than 6 adds the ruffle width to the
                        ' inseam. The finished length goes through CInt, which rounds halves to
                        ' even, while the ruffle goes through RoundNum. Example: PantsFinLength
                        ' 30.5, RuffleWidth 2 and dUnits 1 give CInt(30.5) = 30 plus RoundNum(2).
                        If udtStyle.HemlineTreatment > 0 And udtStyle.HemlineTreatment <> 6 Then
                            oRow = oTable.Rows.InsertAfter(i)
                            i += 1
                            sLabel = "Inseam Length:"
                            sData = (CInt(udtSetting.PantsFinLength * udtGlobal.dUnits) + RoundNum(udtSetting.RuffleWidth * udtGlobal.dUnits)).ToString
                            AddTableCells(oTable, i, "StepLabel", "TableBodyStyle", sLabel, sData)
                        Else
                            oRow = oTable.Rows.InsertAfter(i)
                            i += 1
                            sLabel = "Inseam Length:"
                            ' Without a qualifying hem treatment, the inseam is just the finished
                            ' pants length, scaled and converted with CInt.
                            sData = CInt(udtSetting.PantsFinLength * udtGlobal.dUnits).ToString
                            AddTableCells(oTable, i, "StepLabel", "TableBodyStyle", sLabel, sData)
                        End If

                End Select
            End If

            ' Leotard and Bodysuit are excluded here because each has its own block, so every
            ' other activewear style ends with these hem and length rows.
            If udtStyleText.UStyle <> "Leotard" And udtStyleText.UStyle <> "Bodysuit" Then

                oRow = oTable.Rows.InsertAfter(i)
                i += 1

                sLabel = "Front Hem Width:"
                ' These hem widths are doubled, then scaled and rounded, and the total sums the
                ' two rounded rows.
                sData = RoundNum(gdFHemline * 2 * udtGlobal.dUnits).ToString
                AddTableCells(oTable, i, "StepLabel", "TableBodyStyle", sLabel, sData)

                oRow = oTable.Rows.InsertAfter(i)
                i += 1

                sLabel = "Back Hem Width:"
                sData = RoundNum(gdBHemline * 2 * udtGlobal.dUnits).ToString
                AddTableCells(oTable, i, "StepLabel", "TableBodyStyle", sLabel, sData)

                oRow = oTable.Rows.InsertAfter(i)
                i += 1

                sLabel = "Total Hem Width:"
                sData = (RoundNum(gdFHemline * udtGlobal.dUnits * 2) + RoundNum(gdBHemline * udtGlobal.dUnits * 2)).ToString
                AddTableCells(oTable, i, "StepLabel", "TableBodyStyle", sLabel, sData)

                ' Garment type 1 stops after the hem rows. Every other type gets an optional
                ' divider and a CB neck-to-hem length row.
                Select Case giGarmentType
                    Case 1
                    Case Else
                        If udtGuideText.IncludeImageDividers Then
                            oRow = oTable.Rows.InsertAfter(i)
                            i += 1
                            sLabel = "------------------------------"
                            sData = "------"

                            AddTableCells(oTable, i, "TableCellDividerStyle", "TableCellDividerStyle", sLabel, sData)
                        End If

                        If udtStyle.HemlineTreatment > 0 And udtStyle.HemlineTreatment <> 6 Then
                            oRow = oTable.Rows.InsertAfter(i)
                            i += 1
                            sLabel = "CB Neck to Hem Length:"
                            sData = CInt((udtSetting.FinLength + udtMeas.Cb) * udtGlobal.dUnits + RoundNum(udtSetting.RuffleWidth * udtGlobal.dUnits)).ToString
                        Else
                            oRow = oTable.Rows.InsertAfter(i)
                            i += 1
                            sLabel = "CB Neck to Hem Length:"
                            ' Without a qualifying hem treatment, the length is (FinLength +
                            ' udtMeas.Cb) scaled by dUnits and converted with CInt. Example:
                            ' FinLength 20, Cb 16 and dUnits 1 give 36.
                            sData = CInt((udtSetting.FinLength + udtMeas.Cb) * udtGlobal.dUnits).ToString
                            AddTableCells(oTable, i, "StepLabel", "TableBodyStyle", sLabel, sData)
                        End If

                End Select
            End If
            ' Leotard ends with leg openings only, and it has no hem or length rows in this table.
            If udtStyleText.UStyle = "Leotard" Then

                oRow = oTable.Rows.InsertAfter(i)
                i += 1

                sLabel = "Front Leg Opening:"
                sData = RoundNum(gdFLegLength * udtGlobal.dUnits).ToString

                AddTableCells(oTable, i, "StepLabel", "TableBodyStyle", sLabel, sData)

                oRow = oTable.Rows.InsertAfter(i)
                i += 1

                sLabel = "Back Leg Opening:"
                sData = RoundNum(gdBLegLength * udtGlobal.dUnits).ToString

                AddTableCells(oTable, i, "StepLabel", "TableBodyStyle", sLabel, sData)

                oRow = oTable.Rows.InsertAfter(i)
                i += 1

                sLabel = "Total Leg Opening:"
                ' The total rounds the combined scaled length once, so it may differ from adding
                ' the two printed rows after rounding.
                sData = RoundNum((gdFLegLength + gdBLegLength) * udtGlobal.dUnits).ToString
                AddTableCells(oTable, i, "StepLabel", "TableBodyStyle", sLabel, sData)

            End If

            oTable.BeginUpdate()

            ' Formats rows 0 through i in both columns. i counts every data and divider row added
            ' by whichever branches ran.
            For m As Integer = 0 To i
                For n As Integer = 0 To j
                    oCell = oTable.Rows.Item(m).Cells.Item(n)
                    SetTableCells(oCell, 0.3, System.Drawing.Color.White)
                    ChangeCellLineStyle(oCell, 0)

                Next
            Next
            oTable.EndUpdate()
        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Swimwear table (type 12). Rows are grouped in this order: by bodice style, then by upper
    ''' style (Maillot, Bikini, Tankini), then panty rows for Bikini and Tankini, then leg openings
    ''' for every style, and finally skirt rows when a lower style is set. bDivideForTop records
    ''' whether any group has written a row yet. While it is False, the next group writes into the
    ''' current row instead of inserting a new one. Once it is True, each new group inserts a row,
    ''' in some groups after an optional divider.
    ''' </summary>
    Friend Sub PMVSwimwearDimensionsTable()

        Dim i As Integer
        Dim j As Integer = 1
        Dim iTblIndex As Integer
        Dim oTable As Table
        Dim oCell As TableCell
        Dim oRow As TableRow

        Try

            iTblIndex = doc.Tables.Count

            '   table will be added at document end
            oTable = doc.Tables.Create(doc.Range.End, 1, 1)

            oCell = Nothing
            oTable.Rows(0).Cells.Append()


            oTable = doc.Tables(iTblIndex)
            SetColumnWidth(oTable, 4)

            ' Starts as False, so the first group that writes anything uses row 0 directly.
            Dim bDivideForTop As Boolean

            Select Case udtStyleText.BodiceStyle

                ' These bodice styles get doubled neckline lengths. One Shoulder and Ballerina, in
                ' the next case, print the front and back values without doubling.
                Case "Tank", "Halter", "Flounced", "Bandeau", "Spaghetti Strap", "Cut Out", "Plunge"

                    sLabel = "Front Neckline Length:"
                    sData = RoundNum(gdFNeckLength * udtGlobal.dUnits * 2).ToString

                    AddTableCells(oTable, i, "StepLabel", "TableBodyStyle", sLabel, sData)

                    oRow = oTable.Rows.InsertAfter(i)
                    i += 1

                    sLabel = "Back Neckline Length:"
                    sData = RoundNum(gdBNeckLength * udtGlobal.dUnits * 2).ToString

                    AddTableCells(oTable, i, "StepLabel", "TableBodyStyle", sLabel, sData)

                    oRow = oTable.Rows.InsertAfter(i)
                    i += 1

                    sLabel = "Total Neckline Length:"
                    sData = (RoundNum(gdFNeckLength * udtGlobal.dUnits * 2) + RoundNum(gdBNeckLength * udtGlobal.dUnits * 2)).ToString

                    AddTableCells(oTable, i, "StepLabel", "TableBodyStyle", sLabel, sData)

                    ' From here on, later groups know that row 0 is taken and must insert before
                    ' writing.
                    bDivideForTop = True

                Case "One Shoulder", "Ballerina"
                    sLabel = "Front Neckline Length:"
                    sData = RoundNum(gdFNeckLength * udtGlobal.dUnits).ToString

                    AddTableCells(oTable, i, "StepLabel", "TableBodyStyle", sLabel, sData)

                    oRow = oTable.Rows.InsertAfter(i)
                    i += 1

                    sLabel = "Back Neckline Length:"
                    sData = RoundNum(gdBNeckLength * udtGlobal.dUnits).ToString

                    AddTableCells(oTable, i, "StepLabel", "TableBodyStyle", sLabel, sData)

                    oRow = oTable.Rows.InsertAfter(i)
                    i += 1

                    sLabel = "Total Neckline Length:"
                    sData = (RoundNum(gdFNeckLength * udtGlobal.dUnits) + RoundNum(gdBNeckLength * udtGlobal.dUnits)).ToString

                    AddTableCells(oTable, i, "StepLabel", "TableBodyStyle", sLabel, sData)

                    bDivideForTop = True

            End Select
            Select Case udtStyleText.BodiceStyle

                ' Every style in this list was also matched by the neckline Select above, so the
                ' flag is already True here and a new row is always inserted. Halter, Bandeau and
                ' Spaghetti Strap get no armhole rows.
                Case "Tank", "Flounced", "One Shoulder", "Ballerina", "Plunge", "Cut Out"

                    If bDivideForTop Then
                        If udtGuideText.IncludeImageDividers Then
                            oRow = oTable.Rows.InsertAfter(i)
                            i += 1
                            sLabel = "------------------------------"
                            sData = "------"

                            AddTableCells(oTable, i, "TableCellDividerStyle", "TableCellDividerStyle", sLabel, sData)
                        End If

                        oRow = oTable.Rows.InsertAfter(i)
                        i += 1
                    End If

                    sLabel = "Front Armhole Length:"
                    sData = RoundNum(gdFArmLength * udtGlobal.dUnits).ToString

                    AddTableCells(oTable, i, "StepLabel", "TableBodyStyle", sLabel, sData)

                    oRow = oTable.Rows.InsertAfter(i)
                    i += 1

                    sLabel = "Back Armhole Length:"
                    sData = RoundNum(gdBArmLength * udtGlobal.dUnits).ToString

                    AddTableCells(oTable, i, "StepLabel", "TableBodyStyle", sLabel, sData)

                    oRow = oTable.Rows.InsertAfter(i)
                    i += 1

                    sLabel = "Total Armhole Length:"
                    ' The armhole total sums the two rounded rows. Armhole lengths are scaled but
                    ' not doubled.
                    sData = (RoundNum(gdFArmLength * udtGlobal.dUnits) + RoundNum(gdBArmLength * udtGlobal.dUnits)).ToString

                    AddTableCells(oTable, i, "StepLabel", "TableBodyStyle", sLabel, sData)

                    bDivideForTop = True

            End Select

            Select Case udtStyleText.UStyle
                Case "Maillot"

                    ' A Maillot with a positive ULength adds a waistline block. It inserts a row
                    ' when something was already written but adds no divider first.
                    If udtStyle.ULength > 0 Then
                        If bDivideForTop Then
                            oRow = oTable.Rows.InsertAfter(i)
                            i += 1
                        End If

                        sLabel = "Top Front Waistline:"
                        ' The front and back waistline rows double and scale the waist lengths
                        ' before rounding.
                        sData = RoundNum(gdFWaistLength * 2 * udtGlobal.dUnits).ToString
                        AddTableCells(oTable, i, "StepLabel", "TableBodyStyle", sLabel, sData)

                        oRow = oTable.Rows.InsertAfter(i)
                        i += 1

                        sLabel = "Top Back Waistline:"
                        sData = RoundNum(gdBWaistLength * 2 * udtGlobal.dUnits).ToString
                        AddTableCells(oTable, i, "StepLabel", "TableBodyStyle", sLabel, sData)


                        oRow = oTable.Rows.InsertAfter(i)
                        i += 1

                        sLabel = "Total Waistline Length:"
                        sData = (RoundNum(gdUFWaistLength * udtGlobal.dUnits * 2) + RoundNum(gdUBWaistLength * udtGlobal.dUnits * 2)).ToString
                        AddTableCells(oTable, i, "StepLabel", "TableBodyStyle", sLabel, sData)
                    End If

                    ' A Cut Out bodice on a Maillot adds upper and lower cutout rows, built from
                    ' the front and back waist lengths scaled without doubling.
                    If udtStyleText.BodiceStyle = "Cut Out" Then
                        If bDivideForTop Then
                            oRow = oTable.Rows.InsertAfter(i)
                            i += 1
                        End If

                        sLabel = "Upper Cutout Length:"
                        sData = RoundNum(gdFWaistLength * udtGlobal.dUnits).ToString
                        AddTableCells(oTable, i, "StepLabel", "TableBodyStyle", sLabel, sData)

                        oRow = oTable.Rows.InsertAfter(i)
                        i += 1

                        sLabel = "Lower Cutout Length:"
                        sData = RoundNum(gdBWaistLength * udtGlobal.dUnits).ToString
                        AddTableCells(oTable, i, "StepLabel", "TableBodyStyle", sLabel, sData)

                    End If
                ' For a Bikini, the bodice style decides which top rows follow. Bodice styles that
                ' are not listed here add nothing at this stage.
                Case "Bikini"
                    Select Case udtStyleText.BodiceStyle
                        Case "Tank", "Halter", "Bandeau", "Spaghetti Strap", "Ballerina", "One Shoulder"

                            If bDivideForTop Then
                                If udtGuideText.IncludeImageDividers Then
                                    oRow = oTable.Rows.InsertAfter(i)
                                    i += 1
                                    sLabel = "------------------------------"
                                    sData = "------"

                                    AddTableCells(oTable, i, "TableCellDividerStyle", "TableCellDividerStyle", sLabel, sData)
                                End If

                                oRow = oTable.Rows.InsertAfter(i)
                                i += 1
                            End If

                            sLabel = "Bikini Front Waistline:"
                            ' Bikini waistlines double and scale the U-prefixed waist lengths, and
                            ' the total sums the two rounded rows.
                            sData = RoundNum(gdUFWaistLength * udtGlobal.dUnits * 2).ToString
                            AddTableCells(oTable, i, "StepLabel", "TableBodyStyle", sLabel, sData)

                            oRow = oTable.Rows.InsertAfter(i)
                            i += 1

                            sLabel = "Bikini Back Waistline:"
                            sData = RoundNum(gdUBWaistLength * udtGlobal.dUnits * 2).ToString
                            AddTableCells(oTable, i, "StepLabel", "TableBodyStyle", sLabel, sData)


                            oRow = oTable.Rows.InsertAfter(i)
                            i += 1

                            sLabel = "Total Bikini Waistline Length:"
                            sData = (RoundNum(gdUFWaistLength * udtGlobal.dUnits * 2) + RoundNum(gdUBWaistLength * udtGlobal.dUnits * 2)).ToString
                            AddTableCells(oTable, i, "StepLabel", "TableBodyStyle", sLabel, sData)

                        Case "String"

                            If bDivideForTop Then
                                oRow = oTable.Rows.InsertAfter(i)
                                i += 1
                            End If

                            ' String bodices print fixed text instead of a measurement, so the
                            ' value cell holds a sentence rather than a number.
                            sLabel = "Straps"
                            sData = "Use Bias Binding or Purchased Strings"

                            AddTableCells(oTable, i, "StepLabel", "TableBodyStyle", sLabel, sData)

                        Case "Gathered Band"

                            If bDivideForTop Then
                                oRow = oTable.Rows.InsertAfter(i)
                                i += 1
                            End If

                            sLabel = "Bra Top Band Length:"
                            ' Top and bottom band lengths are single scaled values with no total
                            ' row.
                            sData = RoundNum(gdBLTopBand * udtGlobal.dUnits).ToString
                            AddTableCells(oTable, i, "StepLabel", "TableBodyStyle", sLabel, sData)

                            oRow = oTable.Rows.InsertAfter(i)
                            i += 1

                            sLabel = "Bra Bottom Band Length:"
                            sData = RoundNum(gdBLBottomBand * udtGlobal.dUnits).ToString
                            AddTableCells(oTable, i, "StepLabel", "TableBodyStyle", sLabel, sData)

                        Case "Horizontal Bra"

                            If bDivideForTop Then
                                oRow = oTable.Rows.InsertAfter(i)
                                i += 1
                            End If

                            sLabel = "Front Top Band:"
                            sData = RoundNum(gdFNeckLength + gdFArmLength + gdBNeckLength * udtGlobal.dUnits).ToString
                            AddTableCells(oTable, i, "StepLabel", "TableBodyStyle", sLabel, sData)

                            oRow = oTable.Rows.InsertAfter(i)
                            i += 1

                            sLabel = "Bottom Band:"
                            sData = RoundNum(gdFRBottomBand + gdFLBottomBand + gdBRBottomBand).ToString
                            AddTableCells(oTable, i, "StepLabel", "TableBodyStyle", sLabel, sData)

                        Case "Seamless"

                            If bDivideForTop Then
                                oRow = oTable.Rows.InsertAfter(i)
                                i += 1
                            End If

                            sLabel = "Bra Top Band Length:"
                            sData = RoundNum(gdFNeckLength * 2 + gdBNeckLength * 2 * udtGlobal.dUnits).ToString
                            AddTableCells(oTable, i, "StepLabel", "TableBodyStyle", sLabel, sData)

                            oRow = oTable.Rows.InsertAfter(i)
                            i += 1

                            sLabel = "Bra Bottom Band Length:"
                            ' The bottom band scales the front and back waist lengths separately,
                            ' adds them, and rounds the sum once.
                            sData = RoundNum(gdFWaistLength * udtGlobal.dUnits + gdBWaistLength * udtGlobal.dUnits).ToString
                            AddTableCells(oTable, i, "StepLabel", "TableBodyStyle", sLabel, sData)

                    End Select
                ' Tankini rows reuse the doubled front and back hip widths as the hem widths of
                ' the tankini top.
                Case "Tankini"

                    If bDivideForTop Then
                        If udtGuideText.IncludeImageDividers Then
                            oRow = oTable.Rows.InsertAfter(i)
                            i += 1
                            sLabel = "------------------------------"
                            sData = "------"

                            AddTableCells(oTable, i, "TableCellDividerStyle", "TableCellDividerStyle", sLabel, sData)
                        End If

                        oRow = oTable.Rows.InsertAfter(i)
                        i += 1
                    End If

                    sLabel = "Tankini Front Hem Width:"
                    sData = RoundNum(gdFrontHip * udtGlobal.dUnits * 2).ToString
                    AddTableCells(oTable, i, "StepLabel", "TableBodyStyle", sLabel, sData)

                    oRow = oTable.Rows.InsertAfter(i)
                    i += 1

                    sLabel = "Tankini Back Hem Width:"
                    sData = RoundNum(gdBackHip * udtGlobal.dUnits * 2).ToString
                    AddTableCells(oTable, i, "StepLabel", "TableBodyStyle", sLabel, sData)

                    oRow = oTable.Rows.InsertAfter(i)
                    i += 1

                    sLabel = "Tankini Total Hem Width:"
                    sData = (RoundNum(gdFrontHip * udtGlobal.dUnits * 2) + RoundNum(gdBackHip * udtGlobal.dUnits * 2)).ToString
                    AddTableCells(oTable, i, "StepLabel", "TableBodyStyle", sLabel, sData)

            End Select

            ' Panty waistline rows are added only for Bikini or Tankini with a PantyStyle from 1
            ' to 6. Any other PantyStyle skips them.
            If udtStyleText.UStyle = "Bikini" Or udtStyleText.UStyle = "Tankini" Then

                Select Case udtStyle.PantyStyle
                    Case 1 To 6
                        If bDivideForTop Then
                            If udtGuideText.IncludeImageDividers Then
                                oRow = oTable.Rows.InsertAfter(i)
                                i += 1
                                sLabel = "------------------------------"
                                sData = "------"

                                AddTableCells(oTable, i, "TableCellDividerStyle", "TableCellDividerStyle", sLabel, sData)
                            End If

                            oRow = oTable.Rows.InsertAfter(i)
                            i += 1
                        End If

                        sLabel = "Panties Front Waistline:"
                        ' The panty waistlines double and scale the front and back waist lengths,
                        ' and the total sums the two rounded rows.
                        sData = RoundNum(gdFWaistLength * udtGlobal.dUnits * 2).ToString
                        AddTableCells(oTable, i, "StepLabel", "TableBodyStyle", sLabel, sData)

                        oRow = oTable.Rows.InsertAfter(i)
                        i += 1

                        sLabel = "Panties Back Waistline:"
                        sData = RoundNum(gdBWaistLength * udtGlobal.dUnits * 2).ToString
                        AddTableCells(oTable, i, "StepLabel", "TableBodyStyle", sLabel, sData)

                        oRow = oTable.Rows.InsertAfter(i)
                        i += 1

                        sLabel = "Total Panties Waistline:"
                        sData = (RoundNum(gdFWaistLength * udtGlobal.dUnits * 2) + RoundNum(gdBWaistLength * udtGlobal.dUnits * 2)).ToString
                        AddTableCells(oTable, i, "StepLabel", "TableBodyStyle", sLabel, sData)

                End Select
            End If

            ' The leg-opening rows are added for every swimwear style. This block inserts a new
            ' row without consulting bDivideForTop.
            If udtGuideText.IncludeImageDividers Then
                oRow = oTable.Rows.InsertAfter(i)
                i += 1
                sLabel = "------------------------------"
                sData = "------"

                AddTableCells(oTable, i, "TableCellDividerStyle", "TableCellDividerStyle", sLabel, sData)
            End If
            oRow = oTable.Rows.InsertAfter(i)
            i += 1

            sLabel = "Front Leg Opening:"
            sData = RoundNum(gdFLegLength * udtGlobal.dUnits).ToString
            AddTableCells(oTable, i, "StepLabel", "TableBodyStyle", sLabel, sData)

            oRow = oTable.Rows.InsertAfter(i)
            i += 1

            sLabel = "Back Leg Opening:"
            sData = RoundNum(gdBLegLength * udtGlobal.dUnits).ToString
            AddTableCells(oTable, i, "StepLabel", "TableBodyStyle", sLabel, sData)

            oRow = oTable.Rows.InsertAfter(i)
            i += 1

            sLabel = "Total Leg Opening:"
            ' The total rounds the combined scaled length once, rather than adding the two printed
            ' rows.
            sData = RoundNum((gdFLegLength + gdBLegLength) * udtGlobal.dUnits).ToString
            AddTableCells(oTable, i, "StepLabel", "TableBodyStyle", sLabel, sData)

            ' Skirt rows appear only when a lower style is set. A Gathered lower style skips the
            ' waist rows; Classic and Gored add hem rows built from the doubled hip widths.
            If udtStyle.LStyle > 0 Then
                If udtStyleText.LStyle <> "Gathered" Then

                    oRow = oTable.Rows.InsertAfter(i)
                    i += 1

                    sLabel = "Skirt Front Waist Width:"
                    sData = RoundNum(gdFrontWaist * udtGlobal.dUnits * 2).ToString
                    AddTableCells(oTable, i, "StepLabel", "TableBodyStyle", sLabel, sData)

                    oRow = oTable.Rows.InsertAfter(i)
                    i += 1

                    sLabel = "Skirt Back Waist Width:"
                    sData = RoundNum(gdBackWaist * udtGlobal.dUnits * 2).ToString
                    AddTableCells(oTable, i, "StepLabel", "TableBodyStyle", sLabel, sData)

                    oRow = oTable.Rows.InsertAfter(i)
                    i += 1

                    sLabel = "Skirt Total Waist Width:"
                    sData = (RoundNum(gdFrontWaist * udtGlobal.dUnits * 2) + RoundNum(gdBackWaist * udtGlobal.dUnits * 2)).ToString
                    AddTableCells(oTable, i, "StepLabel", "TableBodyStyle", sLabel, sData)
                End If

                Select Case udtStyleText.LStyle
                    Case "Classic", "Gored"
                        oRow = oTable.Rows.InsertAfter(i)
                        i += 1

                        sLabel = "Skirt Front Hem Width:"
                        sData = RoundNum(gdFrontHip * udtGlobal.dUnits * 2).ToString
                        AddTableCells(oTable, i, "StepLabel", "TableBodyStyle", sLabel, sData)

                        oRow = oTable.Rows.InsertAfter(i)
                        i += 1

                        sLabel = "Skirt Back Hem Width:"
                        sData = RoundNum(gdBackHip * udtGlobal.dUnits * 2).ToString
                        AddTableCells(oTable, i, "StepLabel", "TableBodyStyle", sLabel, sData)

                        oRow = oTable.Rows.InsertAfter(i)
                        i += 1

                        sLabel = "Skirt Total Hem Width:"
                        sData = (RoundNum(gdFrontHip * udtGlobal.dUnits * 2) + RoundNum(gdBackHip * udtGlobal.dUnits * 2)).ToString
                        AddTableCells(oTable, i, "StepLabel", "TableBodyStyle", sLabel, sData)

                End Select

            End If
            oTable.BeginUpdate()

            ' Formats every row written, whichever groups ran, in both columns.
            For m As Integer = 0 To i
                For n As Integer = 0 To j
                    oCell = oTable.Rows.Item(m).Cells.Item(n)
                    SetTableCells(oCell, 0.3, System.Drawing.Color.White)
                    ChangeCellLineStyle(oCell, 0)

                Next
            Next
            oTable.EndUpdate()
        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Panties table: doubled front, back and total waistline, an optional divider, then undoubled
    ''' front, back and total leg openings. PMVPantsDimensionsTable hands off to this method for
    ''' brief-type lower styles.
    ''' </summary>
    Friend Sub PMVPantiesDimensionsTable()

        Dim i As Integer
        Dim j As Integer = 1
        Dim iTblIndex As Integer
        Dim oCell As TableCell
        Dim oRow As TableRow

        Try

            iTblIndex = doc.Tables.Count

            '   table will be added at document end
            Dim oTable As Table = doc.Tables.Create(doc.Range.End, 1, 1)

            oCell = Nothing
            ' Adds the second column to row 0 before any rows are inserted, as every builder does.
            oTable.Rows(0).Cells.Append()


            oTable = doc.Tables(iTblIndex)
            SetColumnWidth(oTable, 4)

            sLabel = "Panties Front Waistline:"
            sData = RoundNum(gdFWaistLength * udtGlobal.dUnits * 2).ToString
            AddTableCells(oTable, i, "StepLabel", "TableBodyStyle", sLabel, sData)

            oRow = oTable.Rows.InsertAfter(i)
            i += 1

            sLabel = "Panties Back Waistline:"
            sData = RoundNum(gdBWaistLength * udtGlobal.dUnits * 2).ToString
            AddTableCells(oTable, i, "StepLabel", "TableBodyStyle", sLabel, sData)

            oRow = oTable.Rows.InsertAfter(i)
            i += 1

            sLabel = "Total Panties Waistline:"
            ' Unlike most totals in this module, the waistline total doubles, scales and rounds
            ' the combined sum once instead of adding the two rounded rows.
            sData = RoundNum((gdFWaistLength + gdBWaistLength) * udtGlobal.dUnits * 2).ToString
            AddTableCells(oTable, i, "StepLabel", "TableBodyStyle", sLabel, sData)

            If udtGuideText.IncludeImageDividers Then
                oRow = oTable.Rows.InsertAfter(i)
                i += 1
                sLabel = "-----"
                sData = "------"

                AddTableCells(oTable, i, "TableCellDividerStyle", "TableCellDividerStyle", sLabel, sData)
            End If

            oRow = oTable.Rows.InsertAfter(i)
            i += 1

            sLabel = "Front Leg Opening:"
            sData = RoundNum(gdFLegLength * udtGlobal.dUnits).ToString
            AddTableCells(oTable, i, "StepLabel", "TableBodyStyle", sLabel, sData)

            oRow = oTable.Rows.InsertAfter(i)
            i += 1

            sLabel = "Back Leg Opening:"
            sData = RoundNum(gdBLegLength * udtGlobal.dUnits).ToString
            AddTableCells(oTable, i, "StepLabel", "TableBodyStyle", sLabel, sData)

            oRow = oTable.Rows.InsertAfter(i)
            i += 1

            sLabel = "Total Leg Opening:"
            ' The leg-opening total also rounds the combined sum once, and none of the leg values
            ' are doubled.
            sData = RoundNum((gdFLegLength + gdBLegLength) * udtGlobal.dUnits).ToString
            AddTableCells(oTable, i, "StepLabel", "TableBodyStyle", sLabel, sData)

            oTable.BeginUpdate()

            ' Formats the six data rows, plus the divider row when one was added, across both
            ' columns.
            For m As Integer = 0 To i
                For n As Integer = 0 To j
                    oCell = oTable.Rows.Item(m).Cells.Item(n)
                    SetTableCells(oCell, 0.3, System.Drawing.Color.White)
                    ChangeCellLineStyle(oCell, 0)

                Next
            Next
            oTable.EndUpdate()
        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Pants table. Rows run in this order: waist, hip, crotch (except for Boxers), then knee, hem
    ''' and inseam (except for short styles and Boxers). Brief-type lower styles are handed to the
    ''' panties table instead.
    ''' </summary>
    Friend Sub PMVPantsDimensionsTable()

        Dim i As Integer
        Dim j As Integer = 1
        Dim iTblIndex As Integer
        Dim oCell As TableCell
        Dim oRow As TableRow

        ' For the brief-type styles the panties builder makes the only table, and this method
        ' returns before creating its own. The delegation sits outside the Try, so it is not
        ' covered by this method's error handler.
        Select Case udtStyleText.LStyle

            Case "Briefs", "Hip Huggers", "Bikinis", "Thong", "String Bikini", "Waist Brief", "Bloomers"
                PMVPantiesDimensionsTable()
                Exit Sub

        End Select

        Try

            iTblIndex = doc.Tables.Count
            '   table will be added at document end
            Dim oTable As Table = doc.Tables.Create(doc.Range.End, 1, 1)

            oCell = Nothing
            oTable.Rows(i).Cells.Append()


            oTable = doc.Tables(iTblIndex)
            SetColumnWidth(oTable, 4)


            ' Overwrites the shared gdFrontWaist and gdBackWaist with the waist-length values. The
            ' change stays after this method returns, so any later reader of those globals sees
            ' the pants waist lengths.
            gdFrontWaist = gdFWaistLength
            gdBackWaist = gdBWaistLength
            sLabel = "Front Waist Width:"
            sData = RoundNum(gdFrontWaist * udtGlobal.dUnits * 2).ToString
            AddTableCells(oTable, i, "StepLabel", "TableBodyStyle", sLabel, sData)

            oRow = oTable.Rows.InsertAfter(i)
            i += 1

            sLabel = "Back Waist Width:"
            sData = RoundNum(gdBackWaist * udtGlobal.dUnits * 2).ToString
            AddTableCells(oTable, i, "StepLabel", "TableBodyStyle", sLabel, sData)

            oRow = oTable.Rows.InsertAfter(i)
            i += 1

            sLabel = "Total Waist Width:"
            ' The waist total is built from the two rounded rows, so it matches the printed front
            ' and back figures.
            sData = (RoundNum(gdFrontWaist * udtGlobal.dUnits * 2) + RoundNum(gdBackWaist * udtGlobal.dUnits * 2)).ToString
            AddTableCells(oTable, i, "StepLabel", "TableBodyStyle", sLabel, sData)

            If udtGuideText.IncludeImageDividers Then
                oRow = oTable.Rows.InsertAfter(i)
                i += 1
                sLabel = "------------------------------"
                sData = "------"

                AddTableCells(oTable, i, "TableCellDividerStyle", "TableCellDividerStyle", sLabel, sData)
            End If

            oRow = oTable.Rows.InsertAfter(i)
            i += 1

            sLabel = "Front Hip Width:"
            sData = RoundNum(gdFrontHip * udtGlobal.dUnits * 2).ToString

            AddTableCells(oTable, i, "StepLabel", "TableBodyStyle", sLabel, sData)


            oRow = oTable.Rows.InsertAfter(i)
            i += 1

            sLabel = "Back Hip Width:"
            sData = RoundNum(gdBackHip * udtGlobal.dUnits * 2).ToString

            AddTableCells(oTable, i, "StepLabel", "TableBodyStyle", sLabel, sData)

            oRow = oTable.Rows.InsertAfter(i)
            i += 1

            sLabel = "Total Hip Width:"
            sData = (RoundNum(gdFrontHip * udtGlobal.dUnits * 2) + RoundNum(gdBackHip * udtGlobal.dUnits * 2)).ToString
            AddTableCells(oTable, i, "StepLabel", "TableBodyStyle", sLabel, sData)

            If udtGuideText.IncludeImageDividers Then
                oRow = oTable.Rows.InsertAfter(i)
                i += 1
                sLabel = "------------------------------"
                sData = "------"

                AddTableCells(oTable, i, "TableCellDividerStyle", "TableCellDividerStyle", sLabel, sData)
            End If

            ' Boxers skip the crotch rows and their divider. Every other pants style gets front,
            ' back and total crotch lengths, scaled but not doubled.
            Select Case udtStyleText.LStyle
                Case "Boxers"

                Case Else

                    oRow = oTable.Rows.InsertAfter(i)
                    i += 1

                    sLabel = "Front Crotch Length:"
                    sData = RoundNum(gdFCrotchLength * udtGlobal.dUnits).ToString

                    AddTableCells(oTable, i, "StepLabel", "TableBodyStyle", sLabel, sData)

                    oRow = oTable.Rows.InsertAfter(i)
                    i += 1

                    sLabel = "Back Crotch Length:"
                    sData = RoundNum(gdBCrotchLength * udtGlobal.dUnits).ToString

                    AddTableCells(oTable, i, "StepLabel", "TableBodyStyle", sLabel, sData)

                    oRow = oTable.Rows.InsertAfter(i)
                    i += 1

                    sLabel = "Total Crotch Length:"
                    sData = (RoundNum(gdFCrotchLength * udtGlobal.dUnits) + RoundNum(gdBCrotchLength * udtGlobal.dUnits)).ToString
                    AddTableCells(oTable, i, "StepLabel", "TableBodyStyle", sLabel, sData)

                    If udtGuideText.IncludeImageDividers Then
                        oRow = oTable.Rows.InsertAfter(i)
                        i += 1
                        sLabel = "------------------------------"
                        sData = "------"

                        AddTableCells(oTable, i, "TableCellDividerStyle", "TableCellDividerStyle", sLabel, sData)
                    End If

            End Select
            ' Tap Pants, Booty Shorts, Running Shorts and Boxers end after the crotch block. All
            ' other styles continue with knee, hem and inseam rows.
            Select Case udtStyleText.LStyle
                Case "Tap Pants", "Booty Shorts", "Running Shorts", "Boxers"

                Case Else
                    oRow = oTable.Rows.InsertAfter(i)
                    i += 1

                    sLabel = "Front Knee Width:"
                    sData = RoundNum(gdFKneeWidth * udtGlobal.dUnits).ToString
                    AddTableCells(oTable, i, "StepLabel", "TableBodyStyle", sLabel, sData)

                    oRow = oTable.Rows.InsertAfter(i)
                    i += 1

                    sLabel = "Back Knee Width:"
                    sData = RoundNum(gdBKneeWidth * udtGlobal.dUnits).ToString
                    AddTableCells(oTable, i, "StepLabel", "TableBodyStyle", sLabel, sData)


                    oRow = oTable.Rows.InsertAfter(i)
                    i += 1

                    sLabel = "Total Knee Width:"
                    sData = (RoundNum(gdFKneeWidth * udtGlobal.dUnits) + RoundNum(gdBKneeWidth * udtGlobal.dUnits)).ToString
                    AddTableCells(oTable, i, "StepLabel", "TableBodyStyle", sLabel, sData)

                    If udtGuideText.IncludeImageDividers Then
                        oRow = oTable.Rows.InsertAfter(i)
                        i += 1
                        sLabel = "------------------------------"
                        sData = "------"

                        AddTableCells(oTable, i, "TableCellDividerStyle", "TableCellDividerStyle", sLabel, sData)
                    End If

                    oRow = oTable.Rows.InsertAfter(i)
                    i += 1

                    sLabel = "Front Hem Width:"
                    ' Pants hem widths are read directly from the globals, scaled but not doubled,
                    ' and do not go through GetFinishedHemWidth.
                    sData = RoundNum(gdFHemline * udtGlobal.dUnits).ToString
                    AddTableCells(oTable, i, "StepLabel", "TableBodyStyle", sLabel, sData)

                    oRow = oTable.Rows.InsertAfter(i)
                    i += 1

                    sLabel = "Back Hem Width:"
                    sData = RoundNum(gdBHemline * udtGlobal.dUnits).ToString
                    AddTableCells(oTable, i, "StepLabel", "TableBodyStyle", sLabel, sData)


                    oRow = oTable.Rows.InsertAfter(i)
                    i += 1

                    sLabel = "Total Hem Width:"
                    sData = (RoundNum(gdFHemline * udtGlobal.dUnits) + RoundNum(gdBHemline * udtGlobal.dUnits)).ToString
                    AddTableCells(oTable, i, "StepLabel", "TableBodyStyle", sLabel, sData)


                    ' Garment type 1 ends after the hem rows. Other types get an optional divider
                    ' and an inseam row.
                    If giGarmentType <> 1 Then
                        If udtGuideText.IncludeImageDividers Then
                            oRow = oTable.Rows.InsertAfter(i)
                            i += 1
                            sLabel = "------------------------------"
                            sData = "------"

                            AddTableCells(oTable, i, "TableCellDividerStyle", "TableCellDividerStyle", sLabel, sData)
                        End If

                        ' The inseam rule is the same as in the bodysuit table: a HemlineTreatment
                        ' above 0 and other than 6 adds the RoundNum of the scaled ruffle width to
                        ' the CInt of the scaled finished length.
                        If udtStyle.HemlineTreatment > 0 And udtStyle.HemlineTreatment <> 6 Then
                            oRow = oTable.Rows.InsertAfter(i)
                            i += 1
                            sLabel = "Inseam Length:"
                            sData = (CInt(udtSetting.PantsFinLength * udtGlobal.dUnits) + RoundNum(udtSetting.RuffleWidth * udtGlobal.dUnits)).ToString

                            AddTableCells(oTable, i, "StepLabel", "TableBodyStyle", sLabel, sData)
                        Else
                            oRow = oTable.Rows.InsertAfter(i)
                            i += 1
                            sLabel = "Inseam Length:"
                            sData = CInt(udtSetting.PantsFinLength * udtGlobal.dUnits).ToString
                            AddTableCells(oTable, i, "StepLabel", "TableBodyStyle", sLabel, sData)
                        End If
                    End If
            End Select

            oTable.BeginUpdate()

            ' Formats rows 0 through i and both columns. When the method delegates, this loop
            ' never runs, because the method exits before the Try.
            For m As Integer = 0 To i
                For n As Integer = 0 To j
                    oCell = oTable.Rows.Item(m).Cells.Item(n)
                    SetTableCells(oCell, 0.3, System.Drawing.Color.White)
                    ChangeCellLineStyle(oCell, 0)

                Next
            Next
            oTable.EndUpdate()
        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Skirt table. Rows run in this order: waist, then hip and hem unless the lower style is in
    ''' the excluded list, then a CB waist-to-hem length for every garment type except 1. The hem
    ''' widths come from GetFinishedHemWidth; for garment type 8 that routine uses the raw hemlines
    ''' with no closure adjustment.
    ''' </summary>
    Friend Sub PMVSkirtDimensionsTable()

        Dim i As Integer
        Dim j As Integer = 1
        Dim iTblIndex As Integer
        Dim oTable As Table
        Dim oCell As TableCell
        Dim oRow As TableRow
        Dim dFHemLine As Double, dBHemline As Double

        Try

            ' Both hem values are computed before any rows are added, even though the styles in
            ' the excluded list below never print them.
            GetFinishedHemWidth(dFHemLine, dBHemline)

            iTblIndex = doc.Tables.Count

            '   table will be added at document end
            oTable = doc.Tables.Create(doc.Range.End, 1, 1)

            oCell = Nothing
            oTable.Rows(i).Cells.Append()


            oTable = doc.Tables(iTblIndex)
            SetColumnWidth(oTable, 4)


            ' Like the pants table, this overwrites the shared front and back waist globals with
            ' the waist lengths before printing them, and the change persists after the method
            ' returns.
            gdFrontWaist = gdFWaistLength
            gdBackWaist = gdBWaistLength
            sLabel = "Front Waist Width:"
            sData = RoundNum(gdFrontWaist * udtGlobal.dUnits * 2).ToString
            AddTableCells(oTable, i, "StepLabel", "TableBodyStyle", sLabel, sData)

            oRow = oTable.Rows.InsertAfter(i)
            i += 1

            sLabel = "Back Waist Width:"
            sData = RoundNum(gdBackWaist * udtGlobal.dUnits * 2).ToString
            AddTableCells(oTable, i, "StepLabel", "TableBodyStyle", sLabel, sData)

            oRow = oTable.Rows.InsertAfter(i)
            i += 1

            sLabel = "Total Waist Width:"
            sData = (RoundNum(gdFrontWaist * udtGlobal.dUnits * 2) + RoundNum(gdBackWaist * udtGlobal.dUnits * 2)).ToString
            AddTableCells(oTable, i, "StepLabel", "TableBodyStyle", sLabel, sData)


            ' Circle, Handkerchief, Slash Waist, Scarf Hem, Tiered, Eight Panel and Panel skirts
            ' end after the waist rows, with no hip or hem rows.
            Select Case udtStyleText.LStyle
                Case "Circle", "Handkerchief", "Slash Waist", "Scarf Hem", "Tiered", "Eight Panel", "Panel"

                Case Else

                    If udtGuideText.IncludeImageDividers Then
                        oRow = oTable.Rows.InsertAfter(i)
                        i += 1
                        sLabel = "------------------------------"
                        sData = "------"

                        AddTableCells(oTable, i, "TableCellDividerStyle", "TableCellDividerStyle", sLabel, sData)
                    End If

                    oRow = oTable.Rows.InsertAfter(i)
                    i += 1

                    sLabel = "Front Hip Width:"
                    sData = RoundNum(gdFrontHip * udtGlobal.dUnits * 2).ToString
                    AddTableCells(oTable, i, "StepLabel", "TableBodyStyle", sLabel, sData)


                    oRow = oTable.Rows.InsertAfter(i)
                    i += 1

                    sLabel = "Back Hip Width:"
                    sData = RoundNum(gdBackHip * udtGlobal.dUnits * 2).ToString
                    AddTableCells(oTable, i, "StepLabel", "TableBodyStyle", sLabel, sData)

                    oRow = oTable.Rows.InsertAfter(i)
                    i += 1

                    sLabel = "Total Hip Width:"
                    sData = (RoundNum(gdFrontHip * udtGlobal.dUnits * 2) + RoundNum(gdBackHip * udtGlobal.dUnits * 2)).ToString
                    AddTableCells(oTable, i, "StepLabel", "TableBodyStyle", sLabel, sData)

                    If udtGuideText.IncludeImageDividers Then
                        oRow = oTable.Rows.InsertAfter(i)
                        i += 1
                        sLabel = "------------------------------"
                        sData = "------"

                        AddTableCells(oTable, i, "TableCellDividerStyle", "TableCellDividerStyle", sLabel, sData)
                    End If

                    oRow = oTable.Rows.InsertAfter(i)
                    i += 1

                    sLabel = "Front Hem Width:"
                    ' The hem values already come scaled, doubled and rounded from
                    ' GetFinishedHemWidth, so they are printed as they are, and the total sums
                    ' them.
                    sData = dFHemLine.ToString
                    AddTableCells(oTable, i, "StepLabel", "TableBodyStyle", sLabel, sData)

                    oRow = oTable.Rows.InsertAfter(i)
                    i += 1

                    sLabel = "Back Hem Width:"
                    sData = dBHemline.ToString
                    AddTableCells(oTable, i, "StepLabel", "TableBodyStyle", sLabel, sData)

                    oRow = oTable.Rows.InsertAfter(i)
                    i += 1

                    sLabel = "Total Hem Width:"
                    sData = (dFHemLine + dBHemline).ToString
                    AddTableCells(oTable, i, "StepLabel", "TableBodyStyle", sLabel, sData)

            End Select

            ' Garment type 1 gets no length row. Every other type gets an optional divider and the
            ' CB waist-to-hem length.
            If giGarmentType <> 1 Then

                If udtGuideText.IncludeImageDividers Then
                    oRow = oTable.Rows.InsertAfter(i)
                    i += 1
                    sLabel = "------------------------------"
                    sData = "------"

                    AddTableCells(oTable, i, "TableCellDividerStyle", "TableCellDividerStyle", sLabel, sData)
                End If

                Dim iSFinLength As Integer
                ' GetSkirtSummaryFinishedLength returns an Integer. It is scaled by dUnits and the
                ' product is converted with CInt. Example: 24 with dUnits 1.1 gives CInt(26.4) =
                ' 26.
                iSFinLength = GetSkirtSummaryFinishedLength()

                oRow = oTable.Rows.InsertAfter(i)
                i += 1
                sLabel = "CB Waist to Hem Length:"
                sData = CInt(iSFinLength * udtGlobal.dUnits).ToString
                AddTableCells(oTable, i, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            oTable.BeginUpdate()

            ' Formats every row written, rows 0 through i, in both columns.
            For m As Integer = 0 To i
                For n As Integer = 0 To j
                    oCell = oTable.Rows.Item(m).Cells.Item(n)
                    SetTableCells(oCell, 0.3, System.Drawing.Color.White)
                    ChangeCellLineStyle(oCell, 0)

                Next
            Next
            oTable.EndUpdate()
        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Bra table. The upper-style name picks neckline, top-band and bottom-band rows, fixed strap
    ''' text, or a single circumference row. Band lengths are built by scaling each band piece by
    ''' dUnits, adding the pieces, and rounding the sum once.
    ''' </summary>
    Friend Sub BraDimensionsTable()

        Dim i As Integer
        Dim j As Integer = 1
        Dim iTblIndex As Integer
        Dim oTable As Table
        Dim oCell As TableCell
        Dim oRow As TableRow

        Try

            iTblIndex = doc.Tables.Count

            '   table will be added at document end
            oTable = doc.Tables.Create(doc.Range.End, 1, 1)

            oCell = Nothing
            oTable.Rows(i).Cells.Append()


            oTable = doc.Tables(iTblIndex)
            SetColumnWidth(oTable, 4)


            ' Fitting Bra shares the Underwire Bra rows. A style with no case here leaves row 0
            ' empty; i stays 0, so the closing loop formats only that row.
            Select Case udtStyleText.UStyle

                Case "Underwire Bra", "Fitting Bra"

                    sLabel = "Bra Neckline Length:"
                    ' The neckline row reads gdNecklineElastic, scaled and rounded, with no
                    ' doubling.
                    sData = RoundNum(gdNecklineElastic * udtGlobal.dUnits).ToString
                    AddTableCells(oTable, i, "StepLabel", "TableBodyStyle", sLabel, sData)

                    oRow = oTable.Rows.InsertAfter(i)
                    i += 1

                    sLabel = "Bra Top Band Length:"
                    ' The top band adds the scaled front-left and back-right pieces and then
                    ' rounds the sum once.
                    sData = RoundNum(gdFLTopBand * udtGlobal.dUnits + gdBRTopBand * udtGlobal.dUnits).ToString
                    AddTableCells(oTable, i, "StepLabel", "TableBodyStyle", sLabel, sData)

                    If udtStyle.BraLowerBand = 1 Then
                        oRow = oTable.Rows.InsertAfter(i)
                        i += 1

                        sLabel = "Bra Bottom Band Length:"
                        ' The bottom band adds five scaled pieces (front right, front left, back
                        ' right, back middle and back left) and rounds the total once.
                        sData = RoundNum(gdFRBottomBand * udtGlobal.dUnits + gdFLBottomBand * udtGlobal.dUnits +
                                         gdBRBottomBand * udtGlobal.dUnits + gdBMidBottomBand * udtGlobal.dUnits + gdBLBottomBand * udtGlobal.dUnits).ToString
                        AddTableCells(oTable, i, "StepLabel", "TableBodyStyle", sLabel, sData)
                    Else
                        oRow = oTable.Rows.InsertAfter(i)
                        i += 1

                        sLabel = "Bra Bottom Band Length:"
                        sData = RoundNum(gdFRBottomBand * udtGlobal.dUnits + gdFLBottomBand * udtGlobal.dUnits +
                                         gdBRBottomBand * udtGlobal.dUnits + gdBMidBottomBand * udtGlobal.dUnits + gdBLBottomBand * udtGlobal.dUnits).ToString
                        AddTableCells(oTable, i, "StepLabel", "TableBodyStyle", sLabel, sData)

                    End If

                Case "Unwired Bra"
                    sLabel = "Bra Neckline Length:"
                    sData = RoundNum(gdNecklineElastic * udtGlobal.dUnits).ToString
                    AddTableCells(oTable, i, "StepLabel", "TableBodyStyle", sLabel, sData)

                    oRow = oTable.Rows.InsertAfter(i)
                    i += 1

                    sLabel = "Bra Top Band Length:"
                    sData = RoundNum(gdFLTopBand * udtGlobal.dUnits + gdBRTopBand * udtGlobal.dUnits).ToString
                    AddTableCells(oTable, i, "StepLabel", "TableBodyStyle", sLabel, sData)

                    oRow = oTable.Rows.InsertAfter(i)
                    i += 1

                    sLabel = "Bra Bottom Band Length:"
                    sData = RoundNum(gdFRBottomBand * udtGlobal.dUnits + gdFLBottomBand * udtGlobal.dUnits +
                                     gdBRBottomBand * udtGlobal.dUnits + gdBMidBottomBand * udtGlobal.dUnits + gdBLBottomBand * udtGlobal.dUnits).ToString
                    AddTableCells(oTable, i, "StepLabel", "TableBodyStyle", sLabel, sData)

                Case "Full Coverage Bra"

                    sLabel = "Bra Neckline Length:"
                    sData = RoundNum(gdNecklineElastic * udtGlobal.dUnits).ToString
                    AddTableCells(oTable, i, "StepLabel", "TableBodyStyle", sLabel, sData)

                    oRow = oTable.Rows.InsertAfter(i)
                    i += 1

                    sLabel = "Bra Top Band Length:"
                    ' Full Coverage adds the back-left piece to the top band, while its bottom
                    ' band has four pieces and leaves out the back-middle piece.
                    sData = RoundNum(gdFLTopBand * udtGlobal.dUnits + gdBRTopBand * udtGlobal.dUnits + gdBLTopBand * udtGlobal.dUnits).ToString
                    AddTableCells(oTable, i, "StepLabel", "TableBodyStyle", sLabel, sData)


                    oRow = oTable.Rows.InsertAfter(i)
                    i += 1

                    sLabel = "Bra Bottom Band Length:"
                    sData = RoundNum(gdFRBottomBand * udtGlobal.dUnits + gdFLBottomBand * udtGlobal.dUnits +
                                     gdBRBottomBand * udtGlobal.dUnits + gdBLBottomBand * udtGlobal.dUnits).ToString
                    AddTableCells(oTable, i, "StepLabel", "TableBodyStyle", sLabel, sData)

                Case "Seamless Bra"
                    sLabel = "Bra Top Band Length:"
                    ' Seamless Bra bands are built from the neck lengths (top) and the waist
                    ' lengths (bottom), with each pair scaled, added and rounded once.
                    sData = RoundNum(gdFNeckLength * udtGlobal.dUnits + gdBNeckLength * udtGlobal.dUnits).ToString
                    AddTableCells(oTable, i, "StepLabel", "TableBodyStyle", sLabel, sData)

                    oRow = oTable.Rows.InsertAfter(i)
                    i += 1

                    sLabel = "Bra Bottom Band Length:"
                    sData = RoundNum(gdFWaistLength * udtGlobal.dUnits + gdBWaistLength * udtGlobal.dUnits).ToString
                    AddTableCells(oTable, i, "StepLabel", "TableBodyStyle", sLabel, sData)

                Case "Decollete"
                    sLabel = "Straps"
                    ' Decollete prints fixed strap text, so this table has a single row holding a
                    ' sentence rather than a number.
                    sData = "Purchased String or Bias Binding"
                    AddTableCells(oTable, i, "StepLabel", "TableBodyStyle", sLabel, sData)

                Case "Pasties"
                    sLabel = "Bra Circumference:"
                    ' Pasties have a single circumference row taken from the front neck length,
                    ' scaled and rounded.
                    sData = RoundNum(gdFNeckLength * udtGlobal.dUnits).ToString
                    AddTableCells(oTable, i, "StepLabel", "TableBodyStyle", sLabel, sData)

            End Select


            oTable.BeginUpdate()

            ' Formats rows 0 through i in both columns, so a style with a single row formats just
            ' two cells.
            For m As Integer = 0 To i
                For n As Integer = 0 To j
                    oCell = oTable.Rows.Item(m).Cells.Item(n)
                    SetTableCells(oCell, 0.3, System.Drawing.Color.White)
                    ChangeCellLineStyle(oCell, 0)

                Next
            Next
            oTable.EndUpdate()
        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try
    End Sub


    ''' <summary>
    ''' Four-row table of bra stretch settings. The values are copied as text from BraStretch0 to
    ''' BraStretch3 of udtStyleText with no scaling or rounding. Creation, the two-column layout and
    ''' the formatting pass follow the same pattern as the dimension tables.
    ''' </summary>
    Friend Sub PMVFoundationStretchSpecsTable()

        Dim i As Integer
        Dim j As Integer = 1
        Dim iTblIndex As Integer
        Dim oCell As TableCell
        Dim oRow As TableRow

        Try

            iTblIndex = doc.Tables.Count

            '   table will be added at document end
            Dim oTable As Table = doc.Tables.Create(doc.Range.End, 1, 1)

            oCell = Nothing
            oTable.Rows(0).Cells.Append()


            oTable = doc.Tables(iTblIndex)
            SetColumnWidth(oTable, 4)

            sLabel = "Upper Cup Stretch:"
            ' The stretch value is used as a string directly, so whatever text the style record
            ' holds appears in the cell unchanged.
            sData = udtStyleText.BraStretch0
            AddTableCells(oTable, i, "StepLabel", "TableBodyStyle", sLabel, sData)
            oRow = oTable.Rows.InsertAfter(i)
            i += 1

            sLabel = "Lower Cup Stretch:"
            sData = udtStyleText.BraStretch1
            AddTableCells(oTable, i, "StepLabel", "TableBodyStyle", sLabel, sData)
            oRow = oTable.Rows.InsertAfter(i)
            i += 1

            sLabel = "Bra Back Stretch:"
            sData = udtStyleText.BraStretch2
            AddTableCells(oTable, i, "StepLabel", "TableBodyStyle", sLabel, sData)
            oRow = oTable.Rows.InsertAfter(i)
            i += 1

            sLabel = "Bra Band Stretch:"
            sData = udtStyleText.BraStretch3
            AddTableCells(oTable, i, "StepLabel", "TableBodyStyle", sLabel, sData)


            oTable.BeginUpdate()

            ' Row 3 is the last row, so i is 3 here and the loop formats eight cells.
            For m As Integer = 0 To i
                For n As Integer = 0 To j
                    oCell = oTable.Rows.Item(m).Cells.Item(n)
                    SetTableCells(oCell, 0.3, System.Drawing.Color.White)
                    ChangeCellLineStyle(oCell, 0)

                Next
            Next
            oTable.EndUpdate()
        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Returns the finished front and back hem widths through its ByRef arguments, already scaled
    ''' by dUnits, doubled and rounded, so callers print them as they are. Skirt sets (type 8) use
    ''' the raw hemlines. For other types, the closure extension from GetExtensions is subtracted
    ''' first when the front closure is 1, 20, 21 or 22, or when the back closure is 3 or 4.
    ''' Example: gdFHemline 12, front extension 1.5, dUnits 1 and UClosure 20 give RoundNum((12 -
    ''' 1.5) * 1 * 2) = RoundNum(21).
    ''' </summary>
    Friend Sub GetFinishedHemWidth(ByRef dFHemLine As Double, ByRef dBHemline As Double)

        Dim dFExtension As Double
        Dim dBExtension As Double

        ' Both extensions are fetched for every garment type; only the closure cases below
        ' subtract them.
        GetExtensions(dFExtension, dBExtension)

        Select Case giGarmentType

            Case 8
                ' Skirt sets ignore the closures entirely, so both widths are simply the doubled,
                ' scaled and rounded hemlines.
                dFHemLine = RoundNum(gdFHemline * udtGlobal.dUnits * 2)
                dBHemline = RoundNum(gdBHemline * udtGlobal.dUnits * 2)
            Case Else

                ' The front and back closures are tested independently, so either side, both sides
                ' or neither side may be reduced by its extension.
                Select Case udtStyle.UClosure
                    Case 1, 20, 21, 22

                        dFHemLine = RoundNum((gdFHemline - dFExtension) * udtGlobal.dUnits * 2)
                    Case Else
                        dFHemLine = RoundNum(gdFHemline * udtGlobal.dUnits * 2)
                End Select

                Select Case udtStyle.BClosure
                    Case 3, 4
                        ' The back extension is subtracted before doubling, so it reduces the
                        ' printed width by twice its scaled size. Example: an extension of 1 with
                        ' dUnits 1 lowers the result by 2.
                        dBHemline = RoundNum((gdBHemline - dBExtension) * udtGlobal.dUnits * 2)
                    Case Else
                        dBHemline = RoundNum(gdBHemline * udtGlobal.dUnits * 2)
                End Select

        End Select
    End Sub
End Module
