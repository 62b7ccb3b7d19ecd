''' <summary>
''' Builds the garment dimensions document: a title, then a two-column table of label and value rows
''' for upper garments, pants, or both.
''' </summary>
Module modPMTDimensionsTables
    ''' <summary>
    ''' Scratch label and value for the current row. Both table routines share them and overwrite
    ''' them before every AddTableCells call.
    ''' </summary>
    Dim sLabel As String
    Dim sData As String

    ''' <summary>
    ''' Builds the document in memory, fills it with the tables for the current garment, and saves
    ''' it to gsDimensionsRTF.
    ''' </summary>
    Friend Sub GarmentDimensionsRTF()

        ' summary ' creates the hardcopy of the garment  dimensions

        Try
            Using rtf As New DevExpress.XtraRichEdit.RichEditDocumentServer

            ' doc is shared by this module's table routines, so it must point at this server's
            ' document before any of them run. Each call makes a new server, so an earlier
            ' document is not reused.
            doc = rtf.Document
            ' While Unit is Inch, sizes passed to the helpers below, such as cell margins, are
            ' read as inches.
            doc.Unit = DevExpress.Office.DocumentUnit.Inch

            AddParagraphStyles()
            AddCharacterStyles()

            'header
            InsertHeader("SectionTitle", 1, 0, "", "Garment Dimensions")

            ' add divider
            If udtGuideText.IncludeSectionDividers = True Then
                InsertSectionDivider(4, 25)
            End If

            ' When the catalog, print or save form is active, no table is built. The saved
            ' document then holds only the title, the optional divider and a blank line.
            If gsFormFlag <> "frmCatalog" And gsFormFlag <> "frmPrint" And gsFormFlag <> "frmSave" Then
                ' A cape gets both tables, garment first, separated by one line feed. Pants get
                ' only the pants table, and so does the "Fitting Pants" upper style of any other
                ' garment type.
                Select Case giGarmentType
                    Case GarmentType.Cape
                        GarmentDimensionsTable()
                        AppendLineFeedText(1)
                        PantsDimensionsTable()
                    Case GarmentType.Pants
                        PantsDimensionsTable()
                    Case Else
                        Select Case udtStyleText.UStyle
                            Case "Fitting Pants"
                                PantsDimensionsTable()
                            Case Else
                                GarmentDimensionsTable()
                        End Select
                End Select
            End If

            'output blank line
            AppendLineFeedText(1)

            ' The unit is set back to Document once building is done, before the save. The file at
            ' gsDimensionsRTF is written in OpenXml format.
            doc.Unit = DevExpress.Office.DocumentUnit.Document

            'save document 
            rtf.SaveDocument(gsDimensionsRTF, DevExpress.XtraRichEdit.DocumentFormat.OpenXml)

            End Using
        Catch ex As Exception
            Dim strProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            ' The error is reported under this method's name and not rethrown. A failure before
            ' the save means no file is written.
            GeneralError(strProcName, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Adds the upper-body table. Which rows appear depends on the upper style, the sleeve and
    ''' armhole settings, and the garment type.
    ''' </summary>
    Friend Sub GarmentDimensionsTable()

        ' summary        To print the garment dimensions table
        ' called from -  RTF-GarmentDimensions

        Dim Index As Integer                     ' our current index
        Dim Count As Integer                     ' the current count of tables
        Dim ColumnIndex As Integer               ' our current table column count
        Dim dFHem As Double                      ' our hemwidth
        Dim dBHem As Double
        Dim TableX As DevExpress.XtraRichEdit.API.Native.Table
        Dim CellX As DevExpress.XtraRichEdit.API.Native.TableCell
        Dim iFinishedLength As Integer
        Dim iLength As Integer


        ColumnIndex = 1
        ' The new table is added at the end of the document, so it sits at position Count in
        ' doc.Tables and is fetched again by that position. Create makes one cell and Append adds
        ' a second, which gives the label and value columns that ColumnIndex = 1 refers to. For
        ' capes this routine runs first, and the pants table then lands at the next position.
        Try
            ' GetFinishedHemWidth returns hem widths that are already converted, doubled and
            ' rounded, so the hem rows print them unchanged.
            GetFinishedHemWidth(dFHem, dBHem)

            ' intialize our table count
            Count = doc.Tables.Count

            ' create our table
            TableX = doc.Tables.Create(doc.Range.End, 1, 1)

            ' initialize our cell object
            CellX = Nothing

            ' set our manual data entry cell to the left
            TableX.Rows(Index).Cells.Append()

            ' redefine our table
            TableX = doc.Tables(Count)


            ' set our column width for the first and fourth column
            SetColumnWidth(TableX, 4)


            ' DIMENSION TRACKER---------------------------------------------------------------------------------
            '-----------------------------------------------------------------------------------------------------------------

            ' NECK MEASUREMENTS=========================================================================================================================================================
            ' set the front neck length cells in the row
            sLabel = "Front Neck Length:"
            ' Neck, chest, waist, hip and leg opening widths are multiplied by 2 to give the whole
            ' garment. For example, gdFNeckLength 3.5 with dUnits 1 prints 7. Shoulder, armhole,
            ' sleeve and bicep rows are not doubled.
            sData = RoundNum(gdFNeckLength * udtGlobal.dUnits * 2).ToString
            AddTableCells(TableX, Index, "StepLabel", "TableBodyStyle", sLabel, sData)

            ' add a new row
            Dim row5 As DevExpress.XtraRichEdit.API.Native.TableRow = TableX.Rows.InsertAfter(Index)
            ' Index is never assigned, so it starts at 0 and the first row filled is the one
            ' Create made. Every later row is inserted after Index, and Index is then advanced, so
            ' Index always names the last row. The formatting loop at the end depends on this.
            Index = Index + 1

            'back neck length cells in the row
            sLabel = "Back Neck Length:"
            sData = RoundNum(gdBNeckLength * udtGlobal.dUnits * 2).ToString
            AddTableCells(TableX, Index, "StepLabel", "TableBodyStyle", sLabel, sData)

            ' add a new row
            row5 = TableX.Rows.InsertAfter(Index)
            Index = Index + 1

            sLabel = "Total Neck Length:"
            ' The total adds the two rounded figures shown above rather than rounding the raw sum,
            ' so it always equals front plus back as printed. Chest, armhole, waist, hip and
            ' crotch totals follow the same pattern.
            sData = (RoundNum(gdFNeckLength * udtGlobal.dUnits * 2) + RoundNum(gdBNeckLength * udtGlobal.dUnits * 2)).ToString
            AddTableCells(TableX, Index, "StepLabel", "TableBodyStyle", sLabel, sData)

            ' Divider rows are inserted and counted in Index like any other row, and appear only
            ' when IncludeImageDividers is set.
            If udtGuideText.IncludeImageDividers = True Then
                ' add a row
                row5 = TableX.Rows.InsertAfter(Index)
                Index = Index + 1

                ' set the front neck length cells in the row
                sLabel = "-----"
                sData = "------"
                AddTableCells(TableX, Index, "TableCellDividerStyle", "TableCellDividerStyle", sLabel, sData)
            End If

            'BUST MEASUREMENTS===================================================================================================================================================
            ' insert a new row AFTER the current row.
            row5 = TableX.Rows.InsertAfter(Index)
            Index = Index + 1

            ' set the front neck length and cells in the row
            sLabel = "Front Chest Width:"
            sData = RoundNum(gdFrontChest * 2 * udtGlobal.dUnits).ToString
            AddTableCells(TableX, Index, "StepLabel", "TableBodyStyle", sLabel, sData)

            ' insert a new row AFTER the current row.
            row5 = TableX.Rows.InsertAfter(Index)
            Index = Index + 1

            ' set the back neck length and cells in the row
            sLabel = "Back Chest Width:"
            sData = RoundNum(gdBackChest * 2 * udtGlobal.dUnits).ToString
            AddTableCells(TableX, Index, "StepLabel", "TableBodyStyle", sLabel, sData)

            ' insert a new row AFTER the current row.
            row5 = TableX.Rows.InsertAfter(Index)
            Index = Index + 1

            ' set the back neck length and cells in the row
            sLabel = "Total Chest Width:"
            sData = (RoundNum(gdFrontChest * udtGlobal.dUnits * 2) + RoundNum(gdBackChest * udtGlobal.dUnits * 2)).ToString
            AddTableCells(TableX, Index, "StepLabel", "TableBodyStyle", sLabel, sData)

            If udtGuideText.IncludeImageDividers = True Then
                ' add a row
                row5 = TableX.Rows.InsertAfter(Index)
                Index = Index + 1

                ' set the front neck length cells in the row
                sLabel = "------------------------------"
                sData = "------"
                AddTableCells(TableX, Index, "TableCellDividerStyle", "TableCellDividerStyle", sLabel, sData)
            End If

            'SHOULDER LENGTH MEASUREMENTS=========================================================================================================================================================
            Select Case udtStyleText.UStyle

                ' For these styles the empty case leaves out the shoulder and armhole rows and
                ' their dividers.
                Case "Sleeveless", "Strapless", "Shoulder Drape", "Bandeau",
                     "Cape", "Crossover Wrap", "Hooded Wrap", "Poncho", "Layered Cape", "Deco Cape", "Pleated Capelet", "Petal Capelet", "Capelet", "Evening Cloak", "Hoodie"


                Case Else
                    row5 = TableX.Rows.InsertAfter(Index)
                    Index = Index + 1

                    ' set the front length and cells in the row
                    sLabel = "Shoulder Length:"
                    ' Shoulder length is a single row, neither split into front and back nor
                    ' doubled.
                    sData = RoundNum(gdFShLth * udtGlobal.dUnits).ToString
                    AddTableCells(TableX, Index, "StepLabel", "TableBodyStyle", sLabel, sData)

                    If udtGuideText.IncludeImageDividers = True Then
                        ' add a row
                        row5 = TableX.Rows.InsertAfter(Index)
                        Index = Index + 1

                        ' set the front neck length cells in the row
                        sLabel = "------------------------------"
                        sData = "------"
                        AddTableCells(TableX, Index, "TableCellDividerStyle", "TableCellDividerStyle", sLabel, sData)
                    End If

                    ' ARMHOLE LENGTH MEASUREMENTS=========================================================================================================================================================
                    row5 = TableX.Rows.InsertAfter(Index)
                    Index = Index + 1

                    ' set the front armhole and cells in the row
                    sLabel = "Front Armhole Length:"
                    sData = RoundNum(gdFArmLength * udtGlobal.dUnits).ToString
                    AddTableCells(TableX, Index, "StepLabel", "TableBodyStyle", sLabel, sData)

                    ' insert a new row AFTER the current row.
                    row5 = TableX.Rows.InsertAfter(Index)
                    Index = Index + 1

                    ' set the back armhole and cells in the row
                    sLabel = "Back Armhole Length:"
                    sData = RoundNum(gdBArmLength * udtGlobal.dUnits).ToString
                    AddTableCells(TableX, Index, "StepLabel", "TableBodyStyle", sLabel, sData)
                    ' insert a new row AFTER the current row.
                    row5 = TableX.Rows.InsertAfter(Index)
                    Index = Index + 1

                    ' set the total armhole and cells in the row
                    sLabel = "Total Armhole Length:"
                    sData = (RoundNum(gdFArmLength * udtGlobal.dUnits) + RoundNum(gdBArmLength * udtGlobal.dUnits)).ToString
                    AddTableCells(TableX, Index, "StepLabel", "TableBodyStyle", sLabel, sData)

                    If udtGuideText.IncludeImageDividers = True Then
                        ' add a row
                        row5 = TableX.Rows.InsertAfter(Index)
                        Index = Index + 1

                        ' set the front neck length cells in the row
                        sLabel = "------------------------------"
                        sData = "------"
                        AddTableCells(TableX, Index, "TableCellDividerStyle", "TableCellDividerStyle", sLabel, sData)

                    End If

            End Select


            ' SLEEVE MEASUREMENTS=========================================================================================================================================================
            If udtStyle.SleeveStyle > SleeveStyle.None Then

                ' Standard and Roped armholes get front, back and total cap rows. Raglan gets one
                ' row, taken from the front cap value. Any other armhole type gets no cap row,
                ' though the overarm and bicep rows still follow.
                Select Case udtStyle.ArmholeType
                    Case ArmholeType.Standard, ArmholeType.Roped
                        ' insert a new row AFTER the current row.
                        row5 = TableX.Rows.InsertAfter(Index)
                        Index = Index + 1

                        ' set the front armhole and cells in the row
                        sLabel = "Front Sleeve Cap Length:"
                        sData = RoundNum(gdFCapLength * udtGlobal.dUnits).ToString
                        AddTableCells(TableX, Index, "StepLabel", "TableBodyStyle", sLabel, sData)

                        ' insert a new row AFTER the current row.
                        row5 = TableX.Rows.InsertAfter(Index)
                        Index = Index + 1

                        ' set the back armhole and cells in the row
                        sLabel = "Back Sleeve Cap Length:"
                        sData = RoundNum(gdBCapLength * udtGlobal.dUnits).ToString
                        AddTableCells(TableX, Index, "StepLabel", "TableBodyStyle", sLabel, sData)

                        ' insert a new row AFTER the current row.
                        row5 = TableX.Rows.InsertAfter(Index)
                        Index = Index + 1

                        ' set the total armhole and cells in the row
                        sLabel = "Total Sleeve Cap Length:"
                        sData = RoundNum(gdFCapLength * udtGlobal.dUnits + RoundNum(gdBCapLength * udtGlobal.dUnits)).ToString
                        AddTableCells(TableX, Index, "StepLabel", "TableBodyStyle", sLabel, sData)

                    Case ArmholeType.Raglan
                        ' insert a new row AFTER the current row.
                        row5 = TableX.Rows.InsertAfter(Index)
                        Index = Index + 1

                        ' set the front length and cells in the row
                        sLabel = "Sleeve Cap Length:"
                        sData = RoundNum(gdFCapLength * udtGlobal.dUnits).ToString
                        AddTableCells(TableX, Index, "StepLabel", "TableBodyStyle", sLabel, sData)


                End Select

                Select Case udtStyle.SleeveStyle
                    ' Only these sleeve style values get an overarm row.
                    Case 2, 3, 5, 8, 9, 10, 11, 12, 13, 16, 18, 100
                        ' insert a new row AFTER the current row.
                        row5 = TableX.Rows.InsertAfter(Index)
                        Index = Index + 1

                        ' set the front armhole and cells in the row
                        sLabel = "Sleeve Overarm Length:"
                        sData = RoundNum(gdSleeveOverarmLength * udtGlobal.dUnits).ToString
                        AddTableCells(TableX, Index, "StepLabel", "TableBodyStyle", sLabel, sData)
                End Select


                ' insert a new row AFTER the current row.
                row5 = TableX.Rows.InsertAfter(Index)
                Index = Index + 1

                ' set the front armhole and cells in the row
                sLabel = "Across Bicep Width:"
                sData = RoundNum(gdBicepWidth * udtGlobal.dUnits).ToString
                AddTableCells(TableX, Index, "StepLabel", "TableBodyStyle", sLabel, sData)

                If udtGuideText.IncludeImageDividers = True Then
                    ' add a row
                    row5 = TableX.Rows.InsertAfter(Index)
                    Index = Index + 1

                    ' set the front neck length cells in the row
                    sLabel = "------------------------------"
                    sData = "------"
                    AddTableCells(TableX, Index, "TableCellDividerStyle", "TableCellDividerStyle", sLabel, sData)

                End If
            End If


            ' Capes stop after the sleeve rows, with no waist, hip, leg opening, hem or length
            ' rows here. Their lower measurements come from the pants table that follows.
            If giGarmentType <> GarmentType.Cape Then
                'WAIST MEASUREMENTS=========================================================================================================================================================
                Select Case udtStyleText.UStyle
                    ' These styles skip the waist and hip rows and their dividers. The hem rows
                    ' further down still appear.
                    Case "Blazer", "Box", "Casual", "Bolero", "Classic Vest", "Oversized Shirt", "Wrap Shirt", "Casual Shirt", "Panel Shirt",
                         "Bolero Vest", "Jeans", "Caftan", "Hoodie", "Hooded Wrap", "Cape", "Poncho", "Panel", "Bike Shirt", "Oversized"


                    Case Else
                        ' insert a new row AFTER the current row.
                        row5 = TableX.Rows.InsertAfter(Index)
                        Index = Index + 1

                        ' GIRTH MEASUREMENTS=========================================================================================================================================================

                        ' set the front armhole and cells in the row
                        sLabel = "Front Waist Width:"
                        sData = RoundNum(gdFrontWaist * udtGlobal.dUnits * 2).ToString
                        AddTableCells(TableX, Index, "StepLabel", "TableBodyStyle", sLabel, sData)

                        ' insert a new row AFTER the current row.
                        row5 = TableX.Rows.InsertAfter(Index)
                        Index = Index + 1

                        ' set the back armhole and cells in the row
                        sLabel = "Back Waist Width:"
                        sData = RoundNum(gdBackWaist * udtGlobal.dUnits * 2).ToString
                        AddTableCells(TableX, Index, "StepLabel", "TableBodyStyle", sLabel, sData)

                        ' insert a new row AFTER the current row.
                        row5 = TableX.Rows.InsertAfter(Index)
                        Index = Index + 1

                        ' set the total armhole and cells in the row
                        sLabel = "Total Waist Width:"
                        sData = (RoundNum(gdFrontWaist * udtGlobal.dUnits * 2) + RoundNum(gdBackWaist * udtGlobal.dUnits * 2)).ToString
                        AddTableCells(TableX, Index, "StepLabel", "TableBodyStyle", sLabel, sData)

                        If udtGuideText.IncludeImageDividers = True Then
                            ' add a row
                            row5 = TableX.Rows.InsertAfter(Index)
                            Index = Index + 1

                            ' set the front neck length cells in the row
                            sLabel = "------------------------------"
                            sData = "------"
                            AddTableCells(TableX, Index, "TableCellDividerStyle", "TableCellDividerStyle", sLabel, sData)
                        End If

                        ' insert a new row AFTER the current row.
                        row5 = TableX.Rows.InsertAfter(Index)
                        Index = Index + 1

                        ' set the front armhole and cells in the row
                        sLabel = "Front Hip Width:"
                        sData = RoundNum(gdFrontHip * udtGlobal.dUnits * 2).ToString
                        AddTableCells(TableX, Index, "StepLabel", "TableBodyStyle", sLabel, sData)

                        ' insert a new row AFTER the current row.
                        row5 = TableX.Rows.InsertAfter(Index)
                        Index = Index + 1

                        ' set the back armhole and cells in the row
                        sLabel = "Back Hip Width:"
                        sData = RoundNum(gdBackHip * udtGlobal.dUnits * 2).ToString
                        AddTableCells(TableX, Index, "StepLabel", "TableBodyStyle", sLabel, sData)

                        ' insert a new row AFTER the current row.
                        row5 = TableX.Rows.InsertAfter(Index)
                        Index = Index + 1

                        ' set the total armhole and cells in the row
                        sLabel = "Total Hip Width:"
                        sData = (RoundNum(gdFrontHip * udtGlobal.dUnits * 2) + RoundNum(gdBackHip * udtGlobal.dUnits * 2)).ToString
                        AddTableCells(TableX, Index, "StepLabel", "TableBodyStyle", sLabel, sData)

                        If udtGuideText.IncludeImageDividers = True Then
                            ' add a row
                            row5 = TableX.Rows.InsertAfter(Index)
                            Index = Index + 1

                            ' set the front neck length cells in the row
                            sLabel = "------------------------------"
                            sData = "------"
                            AddTableCells(TableX, Index, "TableCellDividerStyle", "TableCellDividerStyle", sLabel, sData)
                        End If
                End Select

                Select Case udtStyleText.UStyle

                    ' Leg openings are listed only for this style.
                    Case "Fitting Leotard"
                        ' FIT PLATE LEG OPENING MEASUREMENTS=========================================================================================================================================================
                        ' insert a new row AFTER the current row.
                        row5 = TableX.Rows.InsertAfter(Index)
                        Index = Index + 1

                        ' set the front armhole and cells in the row
                        sLabel = "Front Leg Opening:"
                        sData = RoundNum(gdFLegLength * udtGlobal.dUnits * 2).ToString
                        AddTableCells(TableX, Index, "StepLabel", "TableBodyStyle", sLabel, sData)

                        ' insert a new row AFTER the current row.
                        row5 = TableX.Rows.InsertAfter(Index)
                        Index = Index + 1

                        ' set the back armhole and cells in the row
                        sLabel = "Back Leg Opening:"
                        sData = RoundNum(gdBLegLength * udtGlobal.dUnits * 2).ToString
                        AddTableCells(TableX, Index, "StepLabel", "TableBodyStyle", sLabel, sData)

                        ' insert a new row AFTER the current row.
                        row5 = TableX.Rows.InsertAfter(Index)
                        Index = Index + 1

                        ' set the total armhole and cells in the row
                        sLabel = "Total Leg Opening:"
                        sData = RoundNum((gdFLegLength + gdBLegLength) * udtGlobal.dUnits * 2).ToString
                        AddTableCells(TableX, Index, "StepLabel", "TableBodyStyle", sLabel, sData)
                End Select

                ' Both leotard styles leave out the hem and length rows, so "Fitting Leotard" ends
                ' with its leg openings.
                If udtStyleText.UStyle <> "Leotard" And udtStyleText.UStyle <> "Fitting Leotard" Then
                    ' insert a new row AFTER the current row.
                    row5 = TableX.Rows.InsertAfter(Index)
                    Index = Index + 1
                    ' set the front armhole and cells in the row
                    sLabel = "Front Hem Width:"
                    ' dFHem needs no further scaling. The total below adds the two already rounded
                    ' values.
                    sData = dFHem.ToString
                    AddTableCells(TableX, Index, "StepLabel", "TableBodyStyle", sLabel, sData)

                    ' insert a new row AFTER the current row.
                    row5 = TableX.Rows.InsertAfter(Index)
                    Index = Index + 1

                    ' set the back armhole and cells in the row
                    sLabel = "Back Hem Width:"
                    sData = dBHem.ToString
                    AddTableCells(TableX, Index, "StepLabel", "TableBodyStyle", sLabel, sData)

                    row5 = TableX.Rows.InsertAfter(Index)
                    Index = Index + 1

                    ' set the total armhole and cells in the row
                    sLabel = "Total Hem Width:"
                    sData = (dFHem + dBHem).ToString
                    AddTableCells(TableX, Index, "StepLabel", "TableBodyStyle", sLabel, sData)

                    ' When giGarmentType is 1, the table ends with the hem total and has no
                    ' divider or length row.
                    If giGarmentType <> 1 Then

                        If udtGuideText.IncludeImageDividers = True Then
                            ' add a row
                            row5 = TableX.Rows.InsertAfter(Index)
                            Index = Index + 1
                            sLabel = "------------------------------"
                            sData = "------"
                            AddTableCells(TableX, Index, "TableCellDividerStyle", "TableCellDividerStyle", sLabel, sData)
                        End If

                        iFinishedLength = GetSkirtSummaryFinishedLength()
                        row5 = TableX.Rows.InsertAfter(Index)
                        Index = Index + 1
                        ' CInt rounds to the nearest whole number and takes .5 to the even
                        ' neighbour, so the length shows no fraction. Example: a finished length
                        ' of 40 plus a Cb of 15 with dUnits 1 gives 55.
                        iLength = CInt((iFinishedLength + udtMeas.Cb) * udtGlobal.dUnits)
                        ' set the front armhole and cells in the row
                        sLabel = "CB Neck to Hem Length:"
                        sData = iLength.ToString
                        AddTableCells(TableX, Index, "StepLabel", "TableBodyStyle", sLabel, sData)

                    End If


                End If

            End If

            ' Because Index is the last row, 0 To Index reaches every row, dividers included, and
            ' 0 To ColumnIndex reaches both cells. A row added without advancing Index would be
            ' left unformatted. When called from GarmentDimensionsRTF, doc.Unit is still Inch, so
            ' the 0.3F margin is read as inches.
            TableX.BeginUpdate()

            ' loop through our rows to apply our format to all except the row           
            For r = 0 To Index

                ' loop through our columns to apply our format to each cell
                For c = 0 To ColumnIndex

                    ' add our current cell
                    CellX = TableX.Rows(r).Cells(c)

                    ' set our cell margins
                    SetTableCells(CellX, 0.3F, System.Drawing.Color.White)


                    ' set our alignment
                    ChangeCellLineStyle(CellX, 0)

                Next

            Next

            ' end our XtraRichEdits update
            TableX.EndUpdate()

        Catch ex As Exception
            Dim strProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            ' The exception is not rethrown. Once GeneralError returns, GarmentDimensionsRTF goes
            ' on, runs the pants table for capes, and saves whatever rows were added before the
            ' failure.
            GeneralError(strProcName, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Adds the pants table. Waist and hip rows always appear, followed by crotch, knee, hem and
    ''' inseam rows unless the lower style is one of those listed below.
    ''' </summary>
    Friend Sub PantsDimensionsTable()

        ' summary        To set up the garment dimensions table
        ' called from  RTF-GarmentDimensions

        Dim Index As Integer                     ' our current index

        Dim Count As Integer                     ' the current count of tables

        Dim ColumnIndex As Integer               ' our current table column count
        Dim TableX As DevExpress.XtraRichEdit.API.Native.Table
        Dim CellX As DevExpress.XtraRichEdit.API.Native.TableCell

        ColumnIndex = 1


        ' Same setup as the garment table. The new table is the last one in the document and is
        ' found again at position Count. A second cell is appended so that ColumnIndex = 1 covers
        ' both label and value.
        Try
            ' our current table count
            Count = doc.Tables.Count

            ' create our table
            TableX = doc.Tables.Create(doc.Range.End, 1, 1)

            ' initialize our cell object
            CellX = Nothing

            ' set our manual data entry cell to the left
            TableX.Rows(Index).Cells.Append()

            ' redefine our table
            TableX = doc.Tables(Count)

            ' set our column width for the first and fourth column
            SetColumnWidth(TableX, 4)

            'Waist and hip measurements the same for pants
            gdFrontWaist = gdFWaistLength
            ' Together with the line above, this replaces the shared gdFrontWaist and gdBackWaist
            ' with the pants waist lengths. The change outlasts this routine, so any later reader
            ' of those globals sees the pants values.
            gdBackWaist = gdBWaistLength

            ' FULL WAIST MEASUREMENTS=========================================================================================================================================================

            ' set the front neck length cells in the row
            sLabel = "Front Waist Width:"
            sData = RoundNum(gdFrontWaist * udtGlobal.dUnits * 2).ToString
            AddTableCells(TableX, Index, "StepLabel", "TableBodyStyle", sLabel, sData)

            ' add a new row
            Dim row5 As DevExpress.XtraRichEdit.API.Native.TableRow = TableX.Rows.InsertAfter(Index)
            Index = Index + 1
            ' set the back neck length cells in the row
            sLabel = "Back Waist Width:"
            sData = RoundNum(gdBackWaist * udtGlobal.dUnits * 2).ToString
            AddTableCells(TableX, Index, "StepLabel", "TableBodyStyle", sLabel, sData)

            ' insert a new row AFTER the current row.
            row5 = TableX.Rows.InsertAfter(Index)
            Index = Index + 1

            ' set the total armhole and cells in the row
            sLabel = "Total Waist Width:"
            sData = (RoundNum(gdFrontWaist * udtGlobal.dUnits * 2) + RoundNum(gdBackWaist * udtGlobal.dUnits * 2)).ToString
            AddTableCells(TableX, Index, "StepLabel", "TableBodyStyle", sLabel, sData)

            If udtGuideText.IncludeImageDividers = True Then
                ' add a row
                row5 = TableX.Rows.InsertAfter(Index)
                Index = Index + 1

                ' set the front neck length cells in the row
                sLabel = "------------------------------"
                sData = "------"
                AddTableCells(TableX, Index, "TableCellDividerStyle", "TableCellDividerStyle", sLabel, sData)
            End If

            'FULL HIP MEASUREMENTS=========================================================================================================================================================
            ' insert a new row AFTER the current row.
            row5 = TableX.Rows.InsertAfter(Index)
            Index = Index + 1

            ' set the front armhole and cells in the row
            sLabel = "Front Hip Width:"
            sData = RoundNum(gdFrontHip * udtGlobal.dUnits * 2).ToString
            AddTableCells(TableX, Index, "StepLabel", "TableBodyStyle", sLabel, sData)

            ' insert a new row AFTER the current row.
            row5 = TableX.Rows.InsertAfter(Index)
            Index = Index + 1

            ' set the back armhole and cells in the row
            sLabel = "Back Hip Width:"
            sData = RoundNum(gdBackHip * udtGlobal.dUnits * 2).ToString
            AddTableCells(TableX, Index, "StepLabel", "TableBodyStyle", sLabel, sData)

            ' insert a new row AFTER the current row.
            row5 = TableX.Rows.InsertAfter(Index)
            Index = Index + 1

            ' set the total armhole and cells in the row
            sLabel = "Total Hip Width:"
            sData = (RoundNum(gdFrontHip * udtGlobal.dUnits * 2) + RoundNum(gdBackHip * udtGlobal.dUnits * 2)).ToString
            AddTableCells(TableX, Index, "StepLabel", "TableBodyStyle", sLabel, sData)

            If udtGuideText.IncludeImageDividers = True Then
                ' add a row
                row5 = TableX.Rows.InsertAfter(Index)
                Index = Index + 1

                ' set the front neck length cells in the row
                sLabel = "------------------------------"
                sData = "------"
                AddTableCells(TableX, Index, "TableCellDividerStyle", "TableCellDividerStyle", sLabel, sData)
            End If

            ' These lower styles end after the hip rows, with no crotch, knee, hem or inseam rows.
            Select Case udtStyleText.LStyle

                Case "Boxers", "Briefs", "Bikini Briefs", "Running Shorts"

                Case Else
                    ' CROTCH LENGTH MEASUREMENTS=========================================================================================================================================================
                    ' insert a new row AFTER the current row.
                    row5 = TableX.Rows.InsertAfter(Index)
                    Index = Index + 1

                    ' set the front armhole and cells in the row
                    sLabel = "Front Crotch Length:"
                    ' Crotch and knee rows are not doubled, unlike the waist and hip rows above.
                    sData = RoundNum(gdFCrotchLength * udtGlobal.dUnits).ToString
                    AddTableCells(TableX, Index, "StepLabel", "TableBodyStyle", sLabel, sData)

                    ' insert a new row AFTER the current row.
                    row5 = TableX.Rows.InsertAfter(Index)
                    Index = Index + 1

                    ' set the back armhole and cells in the row
                    sLabel = "Back Crotch Length:"
                    sData = RoundNum(gdBCrotchLength * udtGlobal.dUnits).ToString
                    AddTableCells(TableX, Index, "StepLabel", "TableBodyStyle", sLabel, sData)

                    ' insert a new row AFTER the current row.
                    row5 = TableX.Rows.InsertAfter(Index)
                    Index = Index + 1

                    ' set the total armhole and cells in the row
                    sLabel = "Total Crotch Length:"
                    sData = (RoundNum(gdFCrotchLength * udtGlobal.dUnits) + RoundNum(gdBCrotchLength * udtGlobal.dUnits)).ToString
                    AddTableCells(TableX, Index, "StepLabel", "TableBodyStyle", sLabel, sData)

                    If udtGuideText.IncludeImageDividers = True Then
                        ' add a row
                        row5 = TableX.Rows.InsertAfter(Index)
                        Index = Index + 1

                        ' set the front neck length cells in the row
                        sLabel = "------------------------------"
                        sData = "------"
                        AddTableCells(TableX, Index, "TableCellDividerStyle", "TableCellDividerStyle", sLabel, sData)
                    End If

                    'KNEE WIDTH MEASUREMENTS=========================================================================================================================================================

                    ' insert a new row AFTER the current row.
                    row5 = TableX.Rows.InsertAfter(Index)
                    Index = Index + 1

                    ' set the front armhole and cells in the row
                    sLabel = "Front Knee Width:"
                    sData = RoundNum(gdFKneeWidth * udtGlobal.dUnits).ToString
                    AddTableCells(TableX, Index, "StepLabel", "TableBodyStyle", sLabel, sData)

                    ' insert a new row AFTER the current row.
                    row5 = TableX.Rows.InsertAfter(Index)
                    Index = Index + 1

                    ' set the back armhole and cells in the row
                    sLabel = "Back Knee Width:"
                    sData = RoundNum(gdBKneeWidth * udtGlobal.dUnits).ToString
                    AddTableCells(TableX, Index, "StepLabel", "TableBodyStyle", sLabel, sData)

                    ' insert a new row AFTER the current row.
                    row5 = TableX.Rows.InsertAfter(Index)
                    Index = Index + 1

                    ' set the total armhole and cells in the row
                    sLabel = "Total Knee Width:"
                    sData = RoundNum(gdFKneeWidth * udtGlobal.dUnits + RoundNum(gdBKneeWidth * udtGlobal.dUnits)).ToString
                    AddTableCells(TableX, Index, "StepLabel", "TableBodyStyle", sLabel, sData)

                    If udtGuideText.IncludeImageDividers = True Then
                        ' add a row
                        row5 = TableX.Rows.InsertAfter(Index)
                        Index = Index + 1

                        ' set the front neck length cells in the row
                        sLabel = "------------------------------"
                        sData = "------"
                        AddTableCells(TableX, Index, "TableCellDividerStyle", "TableCellDividerStyle", sLabel, sData)
                    End If

                    'Hemline WIDTH MEASUREMENTS=========================================================================================================================================================

                    ' insert a new row AFTER the current row.
                    row5 = TableX.Rows.InsertAfter(Index)
                    Index = Index + 1

                    ' set the front armhole and cells in the row
                    sLabel = "Front Hem Width:"
                    ' Pants hem rows use gdFHemline directly. No ruffle or valance is subtracted,
                    ' and unlike the garment table the value is not doubled.
                    sData = RoundNum(gdFHemline * udtGlobal.dUnits).ToString
                    AddTableCells(TableX, Index, "StepLabel", "TableBodyStyle", sLabel, sData)

                    ' insert a new row AFTER the current row.
                    row5 = TableX.Rows.InsertAfter(Index)
                    Index = Index + 1

                    ' set the back armhole and cells in the row
                    sLabel = "Back Hem Width:"
                    sData = RoundNum(gdBHemline * udtGlobal.dUnits).ToString
                    AddTableCells(TableX, Index, "StepLabel", "TableBodyStyle", sLabel, sData)

                    ' insert a new row AFTER the current row.
                    row5 = TableX.Rows.InsertAfter(Index)
                    Index = Index + 1

                    ' set the total armhole and cells in the row
                    sLabel = "Total Hem Width:"
                    sData = RoundNum(gdFHemline * udtGlobal.dUnits + RoundNum(gdBHemline * udtGlobal.dUnits)).ToString
                    AddTableCells(TableX, Index, "StepLabel", "TableBodyStyle", sLabel, sData)

                    ' When giGarmentType is 1, the table ends at the hem total with no inseam row.
                    If giGarmentType <> 1 Then

                        If udtGuideText.IncludeImageDividers = True Then
                            ' add a row
                            row5 = TableX.Rows.InsertAfter(Index)
                            Index = Index + 1
                            sLabel = "------------------------------"
                            sData = "------"
                            AddTableCells(TableX, Index, "TableCellDividerStyle", "TableCellDividerStyle", sLabel, sData)
                        End If

                        If udtStyle.PantsHemline > PantsHemline.None Then
                            row5 = TableX.Rows.InsertAfter(Index)
                            Index = Index + 1
                            sLabel = "Inseam Length:"
                            ' With a pants hemline, the rounded ruffle width is added to the
                            ' finished length. Example: PantsFinLength 30 and RuffleWidth 2 with
                            ' dUnits 1 give 32. The length part goes through CInt, so .5 rounds to
                            ' even.
                            sData = (CInt(udtSetting.PantsFinLength * udtGlobal.dUnits) + RoundNum(udtSetting.RuffleWidth * udtGlobal.dUnits)).ToString
                            AddTableCells(TableX, Index, "StepLabel", "TableBodyStyle", sLabel, sData)
                        Else
                            row5 = TableX.Rows.InsertAfter(Index)
                            Index = Index + 1
                            sLabel = "Inseam Length:"
                            ' Without a pants hemline, the inseam is the finished length alone,
                            ' rounded by CInt.
                            sData = CInt(udtSetting.PantsFinLength * udtGlobal.dUnits).ToString
                            AddTableCells(TableX, Index, "StepLabel", "TableBodyStyle", sLabel, sData)
                        End If

                    End If ' garment type
            End Select

            ' As in the garment table, the loop relies on Index being the last row.
            TableX.BeginUpdate()

            ' loop through our rows to apply our format to all except the row           
            For r = 0 To Index

                ' loop through our columns to apply our format to each cell
                For c = 0 To ColumnIndex

                    ' add our current cell
                    CellX = TableX.Rows(r).Cells(c)

                    ' set our cell margins
                    SetTableCells(CellX, 0.3F, System.Drawing.Color.White)


                    ' set our alignment
                    ChangeCellLineStyle(CellX, 0)

                Next

            Next

            ' end our XtraRichEdits update
            TableX.EndUpdate()
        Catch ex As Exception
            Dim strProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            ' The exception is not rethrown, so a partial table is still saved by the caller once
            ' GeneralError returns.
            GeneralError(strProcName, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Fills both arguments with finished hem widths, converted with dUnits, doubled and rounded.
    ''' Front closures 1, 2, 4 and 5 subtract the ruffle from the front, and back closures 3 and 4
    ''' subtract the valance from the back.
    ''' </summary>
    Friend Sub GetFinishedHemWidth(ByRef dFHemLine As Double, ByRef dBHemline As Double)

        Dim dRuffle As Double
        Dim dValance As Double

        ' dRuffle and dValance start at 0. Whatever GetExtensions leaves in them is subtracted in
        ' the same units as the hemline, before conversion.
        GetExtensions(dRuffle, dValance)

        Select Case udtStyle.UClosure
            Case 1, 2, 4, 5
                ' The ruffle comes off before doubling, so the full width loses it twice. Example:
                ' gdFHemline 25, dRuffle 3 and dUnits 1 give (25 - 3) * 2 = 44.
                dFHemLine = RoundNum(((gdFHemline - dRuffle) * udtGlobal.dUnits * 2))
            Case Else
                dFHemLine = RoundNum(gdFHemline * udtGlobal.dUnits * 2)
        End Select

        Select Case udtStyle.BClosure
            Case 3, 4
                ' The valance is taken off the back the same way. Example: gdBHemline 20, dValance
                ' 2 and dUnits 1 give 36.
                dBHemline = RoundNum(((gdBHemline - dValance) * udtGlobal.dUnits * 2))
            Case Else
                dBHemline = RoundNum(gdBHemline * udtGlobal.dUnits * 2)
        End Select

    End Sub

End Module
