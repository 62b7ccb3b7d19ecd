' Builds the style summary as a word-processing file and loads it, or one of two other summaries,
' into the on-screen rich-text controls. CreateSummaries assigns the shared doc, adds styles, then
' appends sections in a fixed order, each one chosen by global style, body, garment-type and form
' settings. It saves the file to gsSummaryRTF. DisplaySummaries checks that the file exists before
' loading it and setting its page style. CreateSummaryHeaderTable adds a two-column label/value
' table to the end of doc, so doc must be set before it is called.
Imports DevExpress.XtraRichEdit
Imports DevExpress.XtraRichEdit.API.Native

''' <summary>
''' Every member reads its inputs from global records (udtStyle, udtGlobal, udtMeas, udtSetting,
''' udtGuideText) rather than from parameters.
''' </summary>
Module modFGSummaries
    ''' <summary>
    ''' Working label and value for the header-table row being built; both are overwritten before
    ''' each AddTableCells call, so they never carry a value from one row to the next.
    ''' </summary>
    Private sLabel As String
    Private sData As String

    Friend Sub CreateSummaries()
        '*******************************************************************
        'PURPOSE:   Create Summaries Format 7-8 and Save as RTF.
        '
        'CALLED BY: DisplaySummaries

        'INPUT PRMS:None
        'RETURNS:   None
        '********************************************************************

        Try
            ' The server and its document live only inside this Using block, so every insertion
            ' and the save must happen before End Using disposes them.
            Using richEdit As New RichEditDocumentServer

            ' doc is assigned before any helper runs; the helpers below take no document argument,
            ' and CreateSummaryHeaderTable reads doc directly to place its table.
            doc = richEdit.Document

            ' Inches stay in effect for the header, sloper, measurement and dimension tables; the
            ' unit is switched to document units before the image sections.
            doc.Unit = DevExpress.Office.DocumentUnit.Inch

            'Add All Styles to Doc
            modWordStyles.AddParagraphStyles()
            ' Styles must exist before the header and tables refer to names such as
            ' "SectionTitle", "StepLabel" and "TableBodyStyle".
            modWordStyles.AddCharacterStyles()

            ' Insert Header
            modWordProcessor.InsertHeader("SectionTitle", 2, 0, "Style Summary: ", udtStyle.StyleName & "")

            If udtGuideText.IncludeSectionDividers Then
                modWordProcessor.InsertSectionDivider(4, 25)
            End If

            'Summary Header
            CreateSummaryHeaderTable()

            If udtGuideText.IncludeSectionDividers Then
                modWordProcessor.InsertSectionDivider(4, 25)
            End If

            'Sloper Data
            modWordProcessor.InsertHeader("SectionTitle", 1, 0, "", "Style")
            modWordProcessor.AppendLineFeedText(1)

            ' BodyType 2 picks the children's table and 1 the men's table; any other value,
            ' including 0, falls through to the women's table.
            Select Case udtGlobal.BodyType
                Case 2    'ChildrensMisses
                    modFGSloperTables.ChildrenSloperStyleTable()
                Case 1    'Men
                    modFGSloperTables.MenSloperStyleTable()
                Case Else
                    modFGSloperTables.WomenSloperStyleTable()
            End Select

            If udtGuideText.IncludeSectionDividers Then
                modWordProcessor.InsertSectionDivider(4, 25)
            End If

            modWordProcessor.InsertHeader("SectionTitle", 1, 0, "", "Seams and Ease")
            modWordProcessor.AppendLineFeedText(1)

            modFGSloperTables.SeamsAndEaseTable()

            ' Arm Shape appears only for these styles, and only if at least one of the four chest
            ' settings is nonzero; with all four at 0 the section and its divider are skipped.
            Select Case udtStyleText.UStyle
                Case "Sheath", "Princess Sheath", "Dress", "Knit Sheath", "Leotard", "Bodysuit", "Shirt", "Knit Shirt", "Jumpsuit", "Top"
                    If udtSetting.FChestLevel <> 0 Or udtSetting.FChestWidth <> 0 Or udtSetting.BChestLevel <> 0 Or udtSetting.BChestWidth <> 0 Then

                        If udtGuideText.IncludeSectionDividers Then
                            modWordProcessor.InsertSectionDivider(4, 25)
                        End If

                        modWordProcessor.InsertHeader("SectionTitle", 1, 0, "", "Arm Shape")
                        modWordProcessor.AppendLineFeedText(1)

                        modFGSloperTables.ArmShapeTable()
                    End If

            End Select

            'Crotch (numbers 7-8)
            Select Case udtStyleText.UStyle
                ' "Jumpsuit" is in both lists, so a jumpsuit with nonzero chest and crotch
                ' settings gets both the Arm Shape and Crotch Shape sections.
                Case "Slacks", "Knit Pants", "Jumpsuit"
                    If udtSetting.FCrotchHeight <> 0 Or udtSetting.FCrotchWidth <> 0 Or udtSetting.BCrotchHeight <> 0 Or udtSetting.BCrotchWidth <> 0 Then

                        If udtGuideText.IncludeSectionDividers Then
                            modWordProcessor.InsertSectionDivider(4, 25)
                        End If

                        modWordProcessor.InsertHeader("SectionTitle", 1, 0, "", "Crotch Shape")
                        modWordProcessor.AppendLineFeedText(1)

                        modFGSloperTables.CrotchShapeTable()
                    End If

            End Select

            'Description
            If udtStyle.Description <> String.Empty Then

                If udtGuideText.IncludeSectionDividers Then
                    modWordProcessor.InsertSectionDivider(4, 25)
                End If
                modWordProcessor.InsertTextWithLabel("Style Description:", "", 0)
                modWordProcessor.AppendIndentedParagraphText(udtStyle.Description, False)

            End If

            'Notes
            If udtStyle.Notes <> String.Empty Then
                If udtGuideText.IncludeSectionDividers Then
                    modWordProcessor.InsertSectionDivider(4, 25)
                End If
                modWordProcessor.InsertTextWithLabel("Notes:", "", 0)
                modWordProcessor.AppendIndentedParagraphText(udtStyle.Notes, False)

            End If

            ' Body measurements appear only when printing or saving, and never for garment type 9.
            Select Case gsFormFlag
                Case "frmPrint", "frmSave"
                    If giGarmentType <> 9 Then 'PtnDrafting

                        'Measures
                        If udtGuideText.IncludeSectionDividers Then
                            modWordProcessor.InsertSectionDivider(4, 25)
                        End If

                        modWordProcessor.InsertHeader("SectionTitle", 1, 0, "", "Body Measurements")
                        modWordProcessor.AppendLineFeedText(1)

                        modMeasuresTables.CreateMeasurementsTable(False)

                        ' The optional chart is loaded before the check below, so it is loaded
                        ' even when the Optional Data section is then left out.
                        modMeasuresOptionalDB.LoadOptionalMeasurementChart()

                        ' Both the global flag and CheckForOptionalData must be true; either one
                        ' false skips the section.
                        If udtGlobal.OptionalDataFlag = True And modOptionalData.CheckForOptionalData = True Then
                            'Optional Data
                            If udtGuideText.IncludeSectionDividers Then
                                modWordProcessor.InsertSectionDivider(4, 25)
                            End If
                            modWordProcessor.InsertHeader("SectionTitle", 1, 0, "", "Optional Data")
                            modMeasuresTables.CreateOptionalMeasurementsTable(False)
                        End If
                    End If
            End Select

            'Garment Dimensions
            Select Case gsFormFlag
                Case "frmPrint", "frmSave"
                    If giGarmentType <> 9 Then 'PtnDrafting

                        If udtGuideText.IncludeSectionDividers Then
                            modWordProcessor.InsertSectionDivider(4, 25)
                        End If
                        modWordProcessor.InsertHeader("SectionTitle", 1, 0, "", "Garment Dimensions")
                        modWordProcessor.AppendLineFeedText(1)

                        Select Case giGarmentType
                            ' For type 1 the table depends on the style name; any style outside
                            ' these four gets the Garment Dimensions heading but no table.
                            Case 1 'CatFit
                                Select Case udtStyleText.UStyle
                                    Case "Fitting Dress", "Strapless Fitting Dress"
                                        modFGDimensionsTables.GarmentDimensionsTable()
                                    Case "Fitting Pants"
                                        modFGDimensionsTables.PantsDimensionsTable()
                                    Case "Fitting Skirt"
                                        modFGDimensionsTables.SkirtDimensionsTable()
                                End Select
                            ' Type 5 gets two tables, separated by one line feed.
                            Case 5 'CamTailor
                                'For Tailored Pair (Garment Type 5) - Garment Dimensions plus the Pant Dimensions for Pant piece
                                modFGDimensionsTables.GarmentDimensionsTable()
                                modWordProcessor.AppendLineFeedText(1)
                                modFGDimensionsTables.PantsDimensionsTable()
                            Case 6 'PtnFlat
                                modFGDimensionsTables.PantsDimensionsTable()
                            Case 8 'PtnRTW
                                modFGDimensionsTables.SkirtDimensionsTable()
                            Case Else
                                modFGDimensionsTables.GarmentDimensionsTable()
                        End Select
                    End If
            End Select

            ' Switched back to document units before the image loaders run.
            doc.Unit = DevExpress.Office.DocumentUnit.Document

            ' Add Tech Drawings and Photos
            Select Case gsFormFlag
                ' Unlike the measurement and dimension sections, the image sections also appear
                ' for frmCatalog. Tech Drawings is always added for these three forms, while each
                ' photo section needs at least one of its three paths to be non-empty.
                Case "frmPrint", "frmSave", "frmCatalog"
                    If udtGuideText.IncludeSectionDividers Then
                        modWordProcessor.InsertSectionDivider(4, 25)
                    End If
                    modWordProcessor.InsertHeader("SectionTitle", 1, 0, "", "Tech Drawings")
                    modWordProcessor.AppendLineFeedText(1)

                    'Tech Drawings
                    modWordImages.LoadTechDrawings(rtfSummary)

                    'StylePics
                    If udtStyle.FrontView <> String.Empty Or udtStyle.BackView <> String.Empty Or udtStyle.SideView <> String.Empty Then
                        If udtGuideText.IncludeSectionDividers Then
                            modWordProcessor.InsertSectionDivider(4, 25)
                        End If
                        modWordProcessor.InsertHeader("SectionTitle", 1, 0, "", "Style Photos")
                        modWordProcessor.AppendLineFeedText(1)

                        modWordImages.LoadStylePics(rtfSummary)
                    End If

                    'MeasPics
                    If udtMeas.Photo1 <> String.Empty Or udtMeas.Photo2 <> String.Empty Or udtMeas.Photo3 <> String.Empty Then
                        If udtGuideText.IncludeSectionDividers Then
                            modWordProcessor.InsertSectionDivider(4, 25)
                        End If
                        modWordProcessor.InsertHeader("SectionTitle", 1, 0, "", "Measurement Photos")
                        modWordProcessor.AppendLineFeedText(1)
                        modWordImages.LoadMeasPics(rtfSummary)
                    End If
            End Select

            If udtGuideText.IncludeSectionDividers Then
                modWordProcessor.InsertSectionDivider(4, 25)
            End If
            modWordProcessor.InsertCopyright()

            'Insert LineFeed Before Page Break at End of Doc
            modWordProcessor.AppendLineFeedText(1)

            ' Written in OpenXml format to the path in gsSummaryRTF, which is where
            ' DisplaySummaries looks for it.
            richEdit.SaveDocument(gsSummaryRTF, DevExpress.XtraRichEdit.DocumentFormat.OpenXml)

            End Using
        Catch ex As Exception
            Dim ssource As String = Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(ssource, ex)
        End Try

    End Sub 'Create Summaries Format 7-8
    ''' <summary>
    ''' Worked example: xindex starts at 0 (Integer default) and the table starts as 1 row × 2
    ''' columns. It fills row 0 with Chart, inserts a row and fills row 1 with Program, then row 2
    ''' with Date Saved and row 3 with Units. xindex ends at 3, so the formatting loop visits rows
    ''' 0–3 and columns 0–1, eight cells in all.
    ''' </summary>
    Friend Sub CreateSummaryHeaderTable()
        '*******************************************************************
        'PURPOSE:   Add the Summary Header information to a small table
        '           at the top of the Summary Page
        'INPUT PRMS:None - Use global variables to create
        'CALLED BY: CreateSummaries

        '*******************************************************************

        Dim xrow As Integer
        Dim xindex As Integer
        Dim xcol As Integer = 1


        Try

            Dim Tbl As DevExpress.XtraRichEdit.API.Native.Table
            Dim Cell As DevExpress.XtraRichEdit.API.Native.TableCell
            Dim RowMax As Integer

            'Create Table at End of Document
            Dim xSubDoc As SubDocument = doc
            ' The count is taken before the new table is created, so it equals the index the new
            ' table will have, since it is inserted at the very end of the document.
            Dim Index As Integer = xSubDoc.Tables.Count

            'Insert Table with 1 Row and 1 column
            Tbl = xSubDoc.Tables.Create(xSubDoc.Range.End, 1, 1)
            Cell = Nothing

            'Add all the Cell properties to this table
            'Append column
            Tbl.Rows(0).Cells.Append()


            'Must set the Tbl Var
            Tbl = xSubDoc.Tables(Index)

            SetColumnWidth(Tbl, 4)

            sLabel = "Chart:"
            sData = udtMeas.ChartName
            AddTableCells(Tbl, xindex, "StepLabel", "TableBodyStyle", sLabel, sData)

            Dim xRow2 As DevExpress.XtraRichEdit.API.Native.TableRow
            ' InsertAfter adds a row below the one just filled; xindex then moves to it, so the
            ' next AddTableCells call writes into the new row.
            xRow2 = Tbl.Rows.InsertAfter(xindex)
            xindex = xindex + 1

            sLabel = "Program:"
            sData = udtGlobal.ProgramShortName
            AddTableCells(Tbl, xindex, "StepLabel", "TableBodyStyle", sLabel, sData)

            xRow2 = Tbl.Rows.InsertAfter(xindex)
            xindex = xindex + 1

            'If date entered is blank - perhaps it's a style created before
            'this was added as a data component -
            If udtStyle.DateEntered = String.Empty Then
                ' A blank date is replaced with today's short date and stored back into udtStyle,
                ' so the value stays set for any later use of that record.
                udtStyle.DateEntered = Today.ToShortDateString
            End If
            sLabel = "Date Saved:"
            sData = udtStyle.DateEntered
            AddTableCells(Tbl, xindex, "StepLabel", "TableBodyStyle", sLabel, sData)

            xRow2 = Tbl.Rows.InsertAfter(xindex)

            xindex = xindex + 1

            sLabel = "Last Update:"
            sData = udtGlobal.LastUpdate

            'Units
            sLabel = "Units:"
            ' iUnits 1 means centimeters; any other value, including 0, shows inches.
            Select Case udtGlobal.iUnits
                Case 1
                    sData = "Centimeters"
                Case Else
                    sData = "Inches"
            End Select

            AddTableCells(Tbl, xindex, "StepLabel", "TableBodyStyle", sLabel, sData)

            ' BeginUpdate and EndUpdate bracket the cell formatting so that all cell changes are
            ' applied as one batch.
            Tbl.BeginUpdate()

            RowMax = xindex
            ' RowMax equals the last filled row index, so the loop covers every row the method
            ' created, including row 0.
            For xrow = 0 To RowMax
                For xcol = 0 To 1
                    Cell = Tbl.Rows(xrow).Cells(xcol)
                    SetTableCells(Cell, 0.3, System.Drawing.Color.White)
                    ChangeCellLineStyle(Cell, 0)
                Next
            Next xrow

            Tbl.EndUpdate()

        Catch ex As Exception
            Dim ssource As String = Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(ssource, ex)
        End Try

    End Sub 'CreateSummaryHeaderTable
    ''' <summary>
    ''' iSummaryType picks which summary to build and load: 1 for style, 2 for defaults, 3 for
    ''' garment dimensions. Any other value does nothing. For each type the file is built first, and
    ''' the rich-text control is updated only if that file exists afterwards.
    ''' </summary>
    Friend Sub DisplaySummaries(ByVal iSummaryType As Integer)
        '*******************************************************************
        'PURPOSE:   Displays Summaries by Class.

        'INPUT PRMS: iSummaryType - Type of Summary: 1-Style, 2-Defaults, 3-Dimensions

        'CALLED BY: Form Pageload (Styles, Customers) and cboTabs when Dimensions Tab is Selected

        '*******************************************************************

        Select Case iSummaryType
            Case 1 'Style Summary
                CreateSummaries()

                ' If CreateSummaries failed before saving, this check keeps the control from
                ' loading a missing file; an older file already at that path would still be
                ' loaded.
                If System.IO.File.Exists(gsSummaryRTF) = True Then
                    RTFLoadDocument(rtfSummary, gsSummaryRTF)
                    '2.	Set Margins
                    SetRTFPageStyle(rtfSummary)

                    'Pagination for Print, Save and Catalog Only
                    Select Case gsFormFlag
                        ' The page-number footer, keyed by the style name, is added only for
                        ' print, save and catalog; other forms show the summary without it.
                        Case "frmPrint", "frmSave", "frmCatalog"
                            RTFAddPaginationFooter(rtfSummary, udtStyleText.UStyle, True)
                    End Select
                End If
            ' Same pattern as the style summary, but with its own builder, file path and control,
            ' and without pagination.
            Case 2 'Defaults
                'Defaults
                modDefaultsTables.DefaultsSummaries()
                If System.IO.File.Exists(gsDefaultsRTF) = True Then
                    RTFLoadDocument(rtfDefaults, gsDefaultsRTF)
                    '2.	Set Margins
                    SetRTFPageStyle(rtfDefaults)
                End If

            ' Dimensions are built into gsDimensionsRTF and loaded into rtfDimensions only if that
            ' file exists afterwards.
            Case 3 'GarmentDimensions
                'Load Dimensions
                modFGDimensionsTables.GarmentDimensions()

                If System.IO.File.Exists(gsDimensionsRTF) = True Then
                    RTFLoadDocument(rtfDimensions, gsDimensionsRTF)
                    '2.	Set Margins
                    SetRTFPageStyle(rtfDimensions)

                End If
        End Select


    End Sub 'DisplaySummaries

End Module 'modFGSummaries
