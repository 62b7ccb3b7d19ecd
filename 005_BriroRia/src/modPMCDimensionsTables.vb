' Builds the Garment Dimensions section as a rich-text document and saves it in Open XML format to
' the path held in gsDimensionsRTF. GarmentDimensions creates a document server, exposes its
' document through the shared doc variable, adds styles and the section header, then picks one or
' two table builders from giGarmentType and the upper style text. Each builder appends a
' two-column label/value table at the end of doc, grows it one row at a time and then restyles
' every cell. Values are global measurements scaled by udtGlobal.dUnits, mostly doubled and passed
' through RoundNum, and doc must be set before any builder runs.
Imports BriroRia.modAppGlobals
Imports PLUSManaged.MeasurementsClass

Imports DevExpress.Office.Utils
Imports DevExpress.XtraRichEdit
Imports DevExpress.XtraRichEdit.Layout
Imports DevExpress.XtraRichEdit.API.Native

''' <summary>
''' Apart from sLabel and sData, the members keep no state of their own; they read and in places
''' overwrite shared globals such as gdFrontWaist, so results can depend on which builder ran last.
''' </summary>
Module modPMCDimensionsTables

    ''' <summary>
    ''' Scratch text for the left cell of the row being written. Every entry assigns it right before
    ''' AddTableCells, so a value left over from an earlier row or an earlier builder never reaches
    ''' the table.
    ''' </summary>
    Private sLabel As String
    ''' <summary>
    ''' Scratch text for the right cell, paired with sLabel. Numbers become text through
    ''' Double.ToString or Integer.ToString, which format with the current culture's number format.
    ''' </summary>
    Private sData As String
    '*******************************************************************************************
    'Module:  modPMCDimensionsTables
    'Decription:  Garment Dimensions
    '*******************************************************************************************
    Friend Sub GarmentDimensions()
        ' Declared outside Try so the Finally block can reach it; it starts as Nothing until the
        ' constructor succeeds.
        Dim rds As DevExpress.XtraRichEdit.RichEditDocumentServer = Nothing
        Dim sPath As String

        Try
            'start new rich edit document server
            rds = New DevExpress.XtraRichEdit.RichEditDocumentServer()
            ' The table builders in this module write through the shared doc rather than taking
            ' the document as a parameter, so this assignment must come before any of them is
            ' called.
            doc = rds.Document

            'set unit and add paragraph styles
            doc.Unit = DevExpress.Office.DocumentUnit.Inch
            ' Paragraph and character styles are added while the document is still empty, before
            ' the header or any table is inserted.
            AddParagraphStyles()
            AddCharacterStyles()

            'insert section header
            InsertHeader("SectionTitle", 1, 0, "", "Garment Dimensions")
            'add section divider
            If udtGuideText.IncludeSectionDividers = True Then
                ' The divider appears only when the guide settings ask for section dividers;
                ' otherwise the header is followed directly by the table.
                InsertSectionDivider(4, 25)
            End If

            ' When the form flag is frmCatalog, frmPrint or frmSave, no table is built, but the
            ' header, optional divider and trailing line feed are still written and the file is
            ' still saved. All three comparisons must fail to match for the tables to be built,
            ' because the tests are joined with And.
            If gsFormFlag <> "frmCatalog" And gsFormFlag <> "frmPrint" And gsFormFlag <> "frmSave" Then
                ' Garment type decides the builder. 1 looks further at the upper style text, 5
                ' stacks two tables, 6 uses pants, 8 and 18 use skirt, 13 and 14 use infants and
                ' 12 uses swimwear. Any other value, including 0, falls to the general garment
                ' table.
                Select Case giGarmentType
                    Case 1
                        ' For type 1, only the two exact fitting-style texts get their own tables.
                        ' Every other upper style text, including an empty one, gets the general
                        ' table.
                        Select Case udtStyleText.UStyle
                            Case "Fitting Pants"
                                Call PantsDimensionsTable()
                            Case "Fitting Skirt"
                                Call SkirtDimensionsTable()
                            Case Else
                                Call GarmentDimensionsTable()
                        End Select
                    ' Type 5 gets the general table followed by the pants table.
                    ' GarmentDimensionsTable leaves out its waist, hip and hem rows when
                    ' giGarmentType is 5, so those measurements appear once, in the pants table.
                    Case 5
                        Call GarmentDimensionsTable()
                        'add linefeed
                        Call modWordProcessor.AppendLineFeedText(1)
                        Call PantsDimensionsTable()
                    Case 6
                        Call PantsDimensionsTable()
                    ' Types 8 and 18 share the skirt table. Inside it, the CB waist-to-hem row is
                    ' added for both because neither is 1.
                    Case 8, 18
                        Call SkirtDimensionsTable()
                    Case 13, 14
                        Call InfantsGarmentDimensionsTable()
                    Case 12
                        Call PMCSwimwearDimensionsTable()
                    Case Else
                        ' Any garment type not listed above reaches the general table. Its later
                        ' checks against 1 and 5 then treat that type like any other.
                        Call GarmentDimensionsTable()
                End Select
            End If

            'add linefeed
            Call modWordProcessor.AppendLineFeedText(1)
            'set back to document units
            doc.Unit = DevExpress.Office.DocumentUnit.Document

            'save file
            sPath = gsDimensionsRTF
            ' The format argument, not the extension of the path, decides what is written, which
            ' here is Open XML. The save runs only if no exception escaped the steps above it.
            Call rds.SaveDocument(sPath, DocumentFormat.OpenXml)

            ' Exit Sub inside Try still runs the Finally block, so the server is disposed on the
            ' normal path as well as on the error path.
            Exit Sub
        Catch myException As System.Exception
            ' Exceptions from the header, divider, line feed or save steps land here and skip the
            ' save. Each table builder catches its own exceptions, so a failure inside a table
            ' leaves a partial table, and the file is still saved.
            Call GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, myException)
            Exit Sub
        Finally
            ' The check covers a failure in the constructor itself, where rds was never assigned
            ' and stays Nothing.
            If rds IsNot Nothing Then
                rds.Dispose()
            End If
        End Try
    End Sub
    '*******************************************************************************************
    'Procedure:  GarmentDimensionsTable
    'Decription:  Garment Dimensions
    '*******************************************************************************************
    Friend Sub GarmentDimensionsTable()
        ' Builds the general garment table in fixed groups. The groups are neck, chest, then
        ' shoulder and armhole (skipped for the listed cape and wrap styles), then sleeve rows
        ' when a sleeve style is set. For every type but 5 it adds waist, hip, leg and hem rows,
        ' and CB neck-to-hem comes last for types other than 1. iRow always holds the index of the
        ' table's last row.
        Dim iCol As Integer
        Dim iRow As Integer
        Dim dFHemLine As Double
        Dim dBHemline As Double
        Dim t As DevExpress.XtraRichEdit.API.Native.Table
        Dim cll As DevExpress.XtraRichEdit.API.Native.TableCell = Nothing

        Try
            ' Hem widths are fetched first, already scaled, doubled and rounded by
            ' GetFinishedHemWidth. The hem rows later print them as they are, without applying
            ' dUnits again.
            Call GetFinishedHemWidth(dFHemLine, dBHemline)
            ' The count before creation equals the zero-based index the new table has once it is
            ' added at the document end.
            Dim i As Integer = doc.Tables.Count

            ' Creates a one-row, one-cell table at the document's end. The Append call adds the
            ' second cell, giving the label/value pair that the restyling loop expects through
            ' iLastCol = 1.
            t = doc.Tables.Create(doc.Range.End, 1, 1)
            ' iRow is still 0 here, so the cell is appended to the single first row.
            t.Rows(iRow).Cells.Append()

            ' Takes the new table back from the collection by the index computed before it was
            ' created.
            t = doc.Tables(i)
            ' When reached through GarmentDimensions, this runs while doc.Unit is Inch.
            SetColumnWidth(t, 4)

            'add each body measurement
            sLabel = "Front Neck Length:"
            ' Row 0 already exists, so the first entry is written without inserting a row. The
            ' neck length is scaled and then doubled: with gdFNeckLength 7.5 and dUnits 1,
            ' RoundNum receives 15.
            sData = RoundNum(gdFNeckLength * udtGlobal.dUnits * 2).ToString
            Call AddTableCells(t, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

            ' Each later entry inserts a row after the current last row and moves iRow onto it.
            ' The returned row is kept in tr, but the cells are filled by index through
            ' AddTableCells.
            Dim tr As DevExpress.XtraRichEdit.API.Native.TableRow = t.Rows.InsertAfter(iRow)
            iRow += 1

            sLabel = "Back Neck Length:"
            sData = RoundNum(gdBNeckLength * udtGlobal.dUnits * 2).ToString
            Call AddTableCells(t, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

            tr = t.Rows.InsertAfter(iRow)
            iRow += 1

            sLabel = "Total Neck Length:"
            ' The total adds the two rounded values instead of rounding the raw sum, so it always
            ' equals the two rows printed above it. For example, rounded front 15 and rounded back
            ' 13 print a total of 28.
            sData = (RoundNum(gdFNeckLength * udtGlobal.dUnits * 2) + RoundNum(gdBNeckLength * udtGlobal.dUnits * 2)).ToString
            Call AddTableCells(t, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

            ' Divider rows are optional. When IncludeImageDividers is False, the groups follow
            ' each other with no separator row, and the row count shrinks by one per skipped
            ' divider.
            If udtGuideText.IncludeImageDividers = True Then
                tr = t.Rows.InsertAfter(iRow)
                iRow += 1

                ' This first divider uses a shorter dash string than the later ones. Only the text
                ' differs; both cells use the same divider style name.
                sLabel = "-----"
                sData = "------"
                Call AddTableCells(t, iRow, "TableCellDividerStyle", "TableCellDividerStyle", sLabel, sData)
            End If

            tr = t.Rows.InsertAfter(iRow)
            iRow += 1

            sLabel = "Front Chest Width:"
            ' The multiplication order differs from the neck rows (times 2, then times dUnits),
            ' but the product is the same.
            sData = RoundNum(gdFrontChest * 2 * udtGlobal.dUnits).ToString
            Call AddTableCells(t, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

            tr = t.Rows.InsertAfter(iRow)
            iRow += 1

            sLabel = "Back Chest Width:"
            sData = RoundNum(gdBackChest * 2 * udtGlobal.dUnits).ToString
            Call AddTableCells(t, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

            tr = t.Rows.InsertAfter(iRow)
            iRow += 1

            sLabel = "Total Chest Width:"
            ' Adds the two rounded chest values, so the total matches the rows above.
            sData = (RoundNum(gdFrontChest * udtGlobal.dUnits * 2) + RoundNum(gdBackChest * udtGlobal.dUnits * 2)).ToString
            Call AddTableCells(t, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

            If udtGuideText.IncludeImageDividers = True Then
                tr = t.Rows.InsertAfter(iRow)
                iRow += 1

                sLabel = "------------------------------"
                sData = "------"
                Call AddTableCells(t, iRow, "TableCellDividerStyle", "TableCellDividerStyle", sLabel, sData)
            End If

            ' The listed cape, wrap and hood styles leave out the shoulder group, the armhole
            ' group and both dividers that go with them.
            Select Case udtStyleText.UStyle
                Case "Bandeau", "Capelet", "Cape", "Poncho", "Layered Cape", "Deco Cape",
                     "Pleated Capelet", "Petal Capelet", "Evening Cloak", "Hoodie", "Hooded Wrap",
                     "Crossover Wrap"

                    'do nothing
                Case Else
                    tr = t.Rows.InsertAfter(iRow)
                    iRow += 1

                    sLabel = "Shoulder Length:"
                    ' Shoulder length is scaled but not doubled, so it is one side's value, unlike
                    ' the width rows above.
                    sData = RoundNum(gdFShLth * udtGlobal.dUnits).ToString
                    Call AddTableCells(t, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

                    If udtGuideText.IncludeImageDividers = True Then
                        tr = t.Rows.InsertAfter(iRow)
                        iRow += 1

                        sLabel = "------------------------------"
                        sData = "------"
                        Call AddTableCells(t, iRow, "TableCellDividerStyle", "TableCellDividerStyle", sLabel, sData)
                    End If

                    tr = t.Rows.InsertAfter(iRow)
                    iRow += 1

                    sLabel = "Front Armhole Length:"
                    ' Armhole lengths here are scaled but not doubled. The swimwear table doubles
                    ' the same globals.
                    sData = RoundNum(gdFArmLength * udtGlobal.dUnits).ToString
                    Call AddTableCells(t, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

                    tr = t.Rows.InsertAfter(iRow)
                    iRow += 1

                    sLabel = "Back Armhole Length:"
                    sData = RoundNum(gdBArmLength * udtGlobal.dUnits).ToString
                    Call AddTableCells(t, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

                    tr = t.Rows.InsertAfter(iRow)
                    iRow += 1

                    sLabel = "Total Armhole Length:"
                    ' The total is the sum of the two rounded armhole rows.
                    sData = (RoundNum(gdFArmLength * udtGlobal.dUnits) + RoundNum(gdBArmLength * udtGlobal.dUnits)).ToString
                    Call AddTableCells(t, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

                    If udtGuideText.IncludeImageDividers = True Then
                        tr = t.Rows.InsertAfter(iRow)
                        iRow += 1

                        sLabel = "------------------------------"
                        sData = "------"
                        Call AddTableCells(t, iRow, "TableCellDividerStyle", "TableCellDividerStyle", sLabel, sData)
                    End If
            End Select

            ' Sleeve rows appear only for a positive SleeveStyle, and this group has no divider of
            ' its own. With no sleeve, the table moves straight from the armhole group to the
            ' waist group.
            If udtStyle.SleeveStyle > 0 Then
                ' ArmholeType 1 or 2 gives separate front and back cap rows plus a total. 3 gives
                ' one cap row from the front value alone, and any other type adds no cap row.
                Select Case udtStyle.ArmholeType
                    Case 1, 2
                        tr = t.Rows.InsertAfter(iRow)
                        iRow += 1

                        sLabel = "Front Sleeve Cap Length:"
                        sData = RoundNum(gdFCapLength * udtGlobal.dUnits).ToString
                        Call AddTableCells(t, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

                        tr = t.Rows.InsertAfter(iRow)
                        iRow += 1

                        sLabel = "Back Sleeve Cap Length:"
                        sData = RoundNum(gdBCapLength * udtGlobal.dUnits).ToString
                        Call AddTableCells(t, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

                        tr = t.Rows.InsertAfter(iRow)
                        iRow += 1

                        sLabel = "Total Sleeve Cap Length:"
                        sData = (RoundNum(gdFCapLength * udtGlobal.dUnits) + RoundNum(gdBCapLength * udtGlobal.dUnits)).ToString
                        Call AddTableCells(t, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)
                    Case 3
                        tr = t.Rows.InsertAfter(iRow)
                        iRow += 1

                        sLabel = "Sleeve Cap Length:"
                        sData = RoundNum(gdFCapLength * udtGlobal.dUnits).ToString
                        ' Only the front cap length is used for this armhole type.
                        Call AddTableCells(t, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)
                End Select

                Select Case udtStyle.SleeveStyle
                    ' Overarm length is listed only for these sleeve codes. This list includes
                    ' 100; the infants table's list stops at 45.
                    Case 2, 3, 5, 6, 8, 11, 13, 17, 22, 30, 31, 32, 33, 40, 41, 45, 48, 100
                        tr = t.Rows.InsertAfter(iRow)
                        iRow += 1

                        sLabel = "Sleeve Overarm Length:"
                        sData = RoundNum(gdSleeveOverarmLength * udtGlobal.dUnits).ToString
                        Call AddTableCells(t, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)
                End Select

                tr = t.Rows.InsertAfter(iRow)
                iRow += 1

                sLabel = "Across Bicep Width:"
                ' Bicep width is added for every positive SleeveStyle, whatever the armhole type,
                ' and it is not doubled.
                sData = RoundNum(gdBicepWidth * udtGlobal.dUnits).ToString
                Call AddTableCells(t, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            ' Type 5 skips everything from here to the CB length, because PantsDimensionsTable
            ' supplies those rows in its own table.
            If giGarmentType <> 5 Then
                Select Case udtStyleText.UStyle
                    ' These upper styles skip the waist and hip rows and their dividers. They
                    ' still go through the leotard and hem checks that follow.
                    Case "Panel", "Bike Shirt", "Wrap Shirt", "Panel Shirt", "Blazer", "Cape", "Poncho", "Layered Cape", "Crossover Wrap",
                            "Deco Cape", "Hoodie", "Hooded Wrap", "Pleated Capelet",
                            "Petal Capelet", "Capelet", "Jeans", "Bolero", "Bolero Vest", "Classic Vest", "Pinafore Vest", "Oversized",
                            "Oversized Shirt", "Casual Shirt", "Casual", "Caftan", "Shrug", "Box"

                        'do nothing
                    Case Else
                        If udtGuideText.IncludeImageDividers = True Then
                            tr = t.Rows.InsertAfter(iRow)
                            iRow += 1

                            sLabel = "-----"
                            sData = "------"
                            Call AddTableCells(t, iRow, "TableCellDividerStyle", "TableCellDividerStyle", sLabel, sData)
                        End If

                        tr = t.Rows.InsertAfter(iRow)
                        iRow += 1

                        sLabel = "Front Waist Width:"
                        ' Reads the shared gdFrontWaist and gdBackWaist. PantsDimensionsTable and
                        ' SkirtDimensionsTable overwrite these globals, so the value printed is
                        ' whatever was last assigned to them.
                        sData = RoundNum(gdFrontWaist * udtGlobal.dUnits * 2).ToString
                        Call AddTableCells(t, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

                        tr = t.Rows.InsertAfter(iRow)
                        iRow += 1

                        sLabel = "Back Waist Width:"
                        sData = RoundNum(gdBackWaist * udtGlobal.dUnits * 2).ToString
                        Call AddTableCells(t, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

                        tr = t.Rows.InsertAfter(iRow)
                        iRow += 1

                        sLabel = "Total Waist Width:"
                        ' The waist total is the sum of the two rounded rows, following the same
                        ' pattern as neck and chest.
                        sData = (RoundNum(gdFrontWaist * udtGlobal.dUnits * 2) + RoundNum(gdBackWaist * udtGlobal.dUnits * 2)).ToString
                        Call AddTableCells(t, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

                        If udtGuideText.IncludeImageDividers = True Then
                            tr = t.Rows.InsertAfter(iRow)
                            iRow += 1

                            sLabel = "------------------------------"
                            sData = "------"
                            Call AddTableCells(t, iRow, "TableCellDividerStyle", "TableCellDividerStyle", sLabel, sData)
                        End If

                        tr = t.Rows.InsertAfter(iRow)
                        iRow += 1

                        sLabel = "Front Hip Width:"
                        sData = RoundNum(gdFrontHip * udtGlobal.dUnits * 2).ToString
                        Call AddTableCells(t, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

                        tr = t.Rows.InsertAfter(iRow)
                        iRow += 1

                        sLabel = "Back Hip Width:"
                        sData = RoundNum(gdBackHip * udtGlobal.dUnits * 2).ToString
                        Call AddTableCells(t, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

                        tr = t.Rows.InsertAfter(iRow)
                        iRow += 1

                        sLabel = "Total Hip Width:"
                        ' The hip total is formed the same way, from the two rounded doubled
                        ' values.
                        sData = (RoundNum(gdFrontHip * udtGlobal.dUnits * 2) + RoundNum(gdBackHip * udtGlobal.dUnits * 2)).ToString
                        Call AddTableCells(t, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

                        If udtGuideText.IncludeImageDividers = True Then
                            tr = t.Rows.InsertAfter(iRow)
                            iRow += 1

                            sLabel = "------------------------------"
                            sData = "------"
                            Call AddTableCells(t, iRow, "TableCellDividerStyle", "TableCellDividerStyle", sLabel, sData)
                        End If
                End Select

                Select Case udtStyleText.UStyle
                    ' Only the exact text "Fitting Leotard" gets leg opening rows here. Plain
                    ' "Leotard" gets none, and no divider is placed around this group.
                    Case "Fitting Leotard"
                        tr = t.Rows.InsertAfter(iRow)
                        iRow += 1

                        sLabel = "Front Leg Opening:"
                        sData = RoundNum(gdFLegLength * udtGlobal.dUnits * 2).ToString
                        Call AddTableCells(t, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

                        tr = t.Rows.InsertAfter(iRow)
                        iRow += 1

                        sLabel = "Back Leg Opening:"
                        sData = RoundNum(gdBLegLength * udtGlobal.dUnits * 2).ToString
                        Call AddTableCells(t, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

                        tr = t.Rows.InsertAfter(iRow)
                        iRow += 1

                        sLabel = "Total Leg Opening:"
                        ' This total doubles and rounds the combined front and back lengths once,
                        ' instead of adding the two rounded rows. With front 10.3, back 10.3 and
                        ' dUnits 1, each row rounds 20.6, while the total rounds 41.2.
                        sData = RoundNum((gdFLegLength + gdBLegLength) * udtGlobal.dUnits * 2).ToString
                        Call AddTableCells(t, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)
                End Select

                ' Both leotard styles leave out all hem rows and the CB neck-to-hem row.
                If udtStyleText.UStyle <> "Leotard" And udtStyleText.UStyle <> "Fitting Leotard" Then
                    tr = t.Rows.InsertAfter(iRow)
                    iRow += 1

                    sLabel = "Front Hem Width:"
                    ' Printed exactly as GetFinishedHemWidth returned it, already doubled and
                    ' rounded, with any closure extension removed.
                    sData = dFHemLine.ToString
                    Call AddTableCells(t, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

                    tr = t.Rows.InsertAfter(iRow)
                    iRow += 1

                    sLabel = "Back Hem Width:"
                    sData = dBHemline.ToString
                    Call AddTableCells(t, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

                    tr = t.Rows.InsertAfter(iRow)
                    iRow += 1

                    sLabel = "Total Hem Width:"
                    ' The sum of the two hem values printed above.
                    sData = (dFHemLine + dBHemline).ToString
                    Call AddTableCells(t, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

                    ' Type 1 stops after the hem widths. Other types add a divider and the CB
                    ' neck-to-hem length.
                    If giGarmentType <> 1 Then
                        If udtGuideText.IncludeImageDividers = True Then
                            tr = t.Rows.InsertAfter(iRow)
                            iRow += 1

                            sLabel = "------------------------------"
                            sData = "------"
                            Call AddTableCells(t, iRow, "TableCellDividerStyle", "TableCellDividerStyle", sLabel, sData)
                        End If

                        ' A positive HemlineTreatment other than 6 adds the scaled ruffle width to
                        ' the length. Zero, negative values and 6 use the plain length.
                        If udtStyle.HemlineTreatment > 0 And udtStyle.HemlineTreatment <> 6 Then
                            tr = t.Rows.InsertAfter(iRow)
                            iRow += 1

                            sLabel = "CB Neck to Hem Length:"
                            ' CInt rounds the whole sum, including the already rounded ruffle
                            ' width, using banker's rounding. With FinLength 60, Cb 35.5, dUnits 1
                            ' and a ruffle rounding to 5, the sum is 100.5, and CInt gives 100.
                            sData = CInt((udtSetting.FinLength + udtMeas.Cb) * udtGlobal.dUnits + RoundNum(udtSetting.RuffleWidth * udtGlobal.dUnits)).ToString
                            Call AddTableCells(t, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)
                        Else
                            tr = t.Rows.InsertAfter(iRow)
                            iRow += 1

                            sLabel = "CB Neck to Hem Length:"
                            ' The same length without the ruffle. CInt again sends an exact .5 to
                            ' the nearest even integer, so 95.5 becomes 96.
                            sData = CInt((udtSetting.FinLength + udtMeas.Cb) * udtGlobal.dUnits).ToString
                            Call AddTableCells(t, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)
                        End If
                    End If

                End If

            End If

            'change cell line style
            t.BeginUpdate()

            ' iRow now indexes the last row, so rows 0 through iLastRow are every row in the
            ' table.
            Dim iLastRow As Integer = iRow
            Dim iLastCol As Integer = 1
            ' Content building is over, so iRow is reused as the loop counter. Both columns of
            ' every row, including divider rows, get the same treatment.
            For iRow = 0 To iLastRow
                For iCol = 0 To iLastCol
                    cll = t.Rows.Item(iRow).Cells.Item(iCol)
                    ' These calls run between BeginUpdate and EndUpdate, so the table is updated
                    ' as one batch rather than once per cell.
                    SetTableCells(cll, 0.3, System.Drawing.Color.White)
                    Call ChangeCellLineStyle(cll, 0)
                Next iCol
            Next iRow

            t.EndUpdate()
        Catch myException As System.Exception
            ' The error is reported under this method's name. Rows already added stay in the
            ' document, and GarmentDimensions continues with its next step.
            Call GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, myException)
            Exit Sub
        End Try
    End Sub
    '*******************************************************************************************
    'Procedure:  PantsDimensionsTable
    'Decription:  Pants Dimensions
    '*******************************************************************************************
    Friend Sub PantsDimensionsTable()
        ' Builds the pants table in fixed order: waist, hip, crotch, knee and hem groups, each a
        ' front row, a back row and a total, separated by optional dividers. For types other than
        ' 1, an inseam length follows. The hem rows read the pants hem globals directly instead of
        ' using GetFinishedHemWidth.
        Dim iCol As Integer
        Dim iRow As Integer
        Dim t As DevExpress.XtraRichEdit.API.Native.Table
        Dim cll As DevExpress.XtraRichEdit.API.Native.TableCell = Nothing
        ' The second column's index. Every row has exactly two cells after the Append below.
        Dim iLastCol As Integer = 1
        Dim iLastRow As Integer

        Try
            Dim i As Integer = doc.Tables.Count

            t = doc.Tables.Create(doc.Range.End, 1, 1)
            ' Uses Rows(0) where GarmentDimensionsTable uses Rows(iRow); both mean the first row,
            ' since iRow starts at 0.
            t.Rows(0).Cells.Append()

            t = doc.Tables(i)
            SetColumnWidth(t, 4)

            'add each body measurement
            gdFrontWaist = gdFWaistLength
            ' The pants waist lengths are copied into the shared gdFrontWaist and gdBackWaist
            ' globals before they are used. The globals keep these values after the method
            ' returns, so any later reader sees the pants waist widths.
            gdBackWaist = gdBWaistLength

            sLabel = "Front Waist Width:"
            ' Waist and hip widths are scaled and then doubled, as in the general table.
            sData = RoundNum(gdFrontWaist * udtGlobal.dUnits * 2).ToString
            Call AddTableCells(t, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

            Dim tr As DevExpress.XtraRichEdit.API.Native.TableRow = t.Rows.InsertAfter(iRow)
            iRow += 1

            sLabel = "Back Waist Width:"
            sData = RoundNum(gdBackWaist * udtGlobal.dUnits * 2).ToString
            Call AddTableCells(t, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

            tr = t.Rows.InsertAfter(iRow)
            iRow += 1

            sLabel = "Total Waist Width:"
            sData = (RoundNum(gdFrontWaist * udtGlobal.dUnits * 2) + RoundNum(gdBackWaist * udtGlobal.dUnits * 2)).ToString
            Call AddTableCells(t, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

            If udtGuideText.IncludeImageDividers = True Then
                tr = t.Rows.InsertAfter(iRow)
                iRow += 1

                sLabel = "------------------------------"
                sData = "------"
                Call AddTableCells(t, iRow, "TableCellDividerStyle", "TableCellDividerStyle", sLabel, sData)
            End If

            tr = t.Rows.InsertAfter(iRow)
            iRow += 1

            sLabel = "Front Hip Width:"
            sData = RoundNum(gdFrontHip * udtGlobal.dUnits * 2).ToString
            Call AddTableCells(t, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

            tr = t.Rows.InsertAfter(iRow)
            iRow += 1

            sLabel = "Back Hip Width:"
            sData = RoundNum(gdBackHip * udtGlobal.dUnits * 2).ToString
            Call AddTableCells(t, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

            tr = t.Rows.InsertAfter(iRow)
            iRow += 1

            sLabel = "Total Hip Width:"
            ' The total adds the two rounded hip values, so it matches the rows above.
            sData = (RoundNum(gdFrontHip * udtGlobal.dUnits * 2) + RoundNum(gdBackHip * udtGlobal.dUnits * 2)).ToString
            Call AddTableCells(t, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

            If udtGuideText.IncludeImageDividers = True Then
                tr = t.Rows.InsertAfter(iRow)
                iRow += 1

                sLabel = "------------------------------"
                sData = "------"
                Call AddTableCells(t, iRow, "TableCellDividerStyle", "TableCellDividerStyle", sLabel, sData)
            End If

            tr = t.Rows.InsertAfter(iRow)
            iRow += 1

            sLabel = "Front Crotch Length:"
            ' Crotch lengths are scaled but not doubled.
            sData = RoundNum(gdFCrotchLength * udtGlobal.dUnits).ToString
            Call AddTableCells(t, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

            tr = t.Rows.InsertAfter(iRow)
            iRow += 1

            sLabel = "Back Crotch Length:"
            sData = RoundNum(gdBCrotchLength * udtGlobal.dUnits).ToString
            Call AddTableCells(t, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

            tr = t.Rows.InsertAfter(iRow)
            iRow += 1

            sLabel = "Total Crotch Length:"
            ' The sum of the two rounded crotch rows.
            sData = (RoundNum(gdFCrotchLength * udtGlobal.dUnits) + RoundNum(gdBCrotchLength * udtGlobal.dUnits)).ToString
            Call AddTableCells(t, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

            If udtGuideText.IncludeImageDividers = True Then
                tr = t.Rows.InsertAfter(iRow)
                iRow += 1

                sLabel = "------------------------------"
                sData = "------"
                Call AddTableCells(t, iRow, "TableCellDividerStyle", "TableCellDividerStyle", sLabel, sData)
            End If

            tr = t.Rows.InsertAfter(iRow)
            iRow += 1

            sLabel = "Front Knee Width:"
            ' Knee widths are scaled but not doubled, unlike the waist and hip widths.
            sData = RoundNum(gdFKneeWidth * udtGlobal.dUnits).ToString
            Call AddTableCells(t, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

            tr = t.Rows.InsertAfter(iRow)
            iRow += 1

            sLabel = "Back Knee Width:"
            sData = RoundNum(gdBKneeWidth * udtGlobal.dUnits).ToString
            Call AddTableCells(t, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

            tr = t.Rows.InsertAfter(iRow)
            iRow += 1

            sLabel = "Total Knee Width:"
            sData = (RoundNum(gdFKneeWidth * udtGlobal.dUnits) + RoundNum(gdBKneeWidth * udtGlobal.dUnits)).ToString
            Call AddTableCells(t, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

            If udtGuideText.IncludeImageDividers = True Then
                tr = t.Rows.InsertAfter(iRow)
                iRow += 1

                sLabel = "------------------------------"
                sData = "------"
                Call AddTableCells(t, iRow, "TableCellDividerStyle", "TableCellDividerStyle", sLabel, sData)
            End If

            tr = t.Rows.InsertAfter(iRow)
            iRow += 1

            sLabel = "Front Hem Width:"
            ' Hem widths here come from gdFHemline and gdBHemline, scaled and rounded, with no
            ' doubling and no closure extension adjustment. GetFinishedHemWidth does both.
            sData = RoundNum(gdFHemline * udtGlobal.dUnits).ToString
            Call AddTableCells(t, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

            tr = t.Rows.InsertAfter(iRow)
            iRow += 1

            sLabel = "Back Hem Width:"
            sData = RoundNum((gdBHemline * udtGlobal.dUnits)).ToString
            Call AddTableCells(t, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

            tr = t.Rows.InsertAfter(iRow)
            iRow += 1

            sLabel = "Total Hem Width:"
            ' The sum of the two rounded hem rows.
            sData = (RoundNum(gdFHemline * udtGlobal.dUnits) + RoundNum((gdBHemline * udtGlobal.dUnits))).ToString
            Call AddTableCells(t, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

            ' Type 1 ends the table at the hem widths; other types add a divider and the inseam.
            If giGarmentType <> 1 Then
                If udtGuideText.IncludeImageDividers = True Then
                    tr = t.Rows.InsertAfter(iRow)
                    iRow += 1

                    sLabel = "------------------------------"
                    sData = "------"
                    Call AddTableCells(t, iRow, "TableCellDividerStyle", "TableCellDividerStyle", sLabel, sData)
                End If

                ' PantsHemline 0, negative values and 3 print the plain inseam. Other positive
                ' values add the ruffle width.
                If udtStyle.PantsHemline > 0 And udtStyle.PantsHemline <> 3 Then
                    tr = t.Rows.InsertAfter(iRow)
                    iRow += 1

                    sLabel = "Inseam Length:"
                    ' CInt rounds only the inseam part, and the rounded ruffle width is added
                    ' afterwards. With PantsFinLength 30.5, dUnits 1 and a ruffle rounding to 4,
                    ' CInt(30.5) is 30, and the row shows 34.
                    sData = (CInt(udtSetting.PantsFinLength * udtGlobal.dUnits) + RoundNum(udtSetting.RuffleWidth * udtGlobal.dUnits)).ToString
                    Call AddTableCells(t, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)
                Else
                    tr = t.Rows.InsertAfter(iRow)
                    iRow += 1

                    sLabel = "Inseam Length:"
                    ' The plain inseam. CInt uses banker's rounding, so 31.5 becomes 32 and 30.5
                    ' becomes 30.
                    sData = CInt(udtSetting.PantsFinLength * udtGlobal.dUnits).ToString
                    Call AddTableCells(t, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)
                End If
            End If

            'change cell line style
            t.BeginUpdate()

            ' The last row index, so the loop covers every row added above.
            iLastRow = iRow
            For iRow = 0 To iLastRow
                For iCol = 0 To iLastCol
                    cll = t.Rows.Item(iRow).Cells.Item(iCol)
                    SetTableCells(cll, 0.3, System.Drawing.Color.White)
                    Call ChangeCellLineStyle(cll, 0)
                Next iCol
            Next iRow

            t.EndUpdate()
        Catch myException As System.Exception
            Call GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, myException)
            Exit Sub
        End Try
    End Sub
    '*******************************************************************************************
    'Procedure:  SkirtDimensionsTable
    'Decription:  Garment Dimensions
    '*******************************************************************************************
    Friend Sub SkirtDimensionsTable()
        ' Builds the skirt table. It writes waist rows, then hip and hem rows for lower styles
        ' outside the listed circle and panel group, then a CB waist-to-hem length for types other
        ' than 1. Hem widths come from GetFinishedHemWidth, which ignores closure extensions for
        ' types 1 and 8.
        Dim iCol As Integer
        Dim iRow As Integer
        Dim dFHemLine As Double
        Dim dBHemline As Double
        Dim t As DevExpress.XtraRichEdit.API.Native.Table
        Dim cll As DevExpress.XtraRichEdit.API.Native.TableCell = Nothing
        Dim iLastCol As Integer = 1
        Dim iLastRow As Integer

        Try
            ' Hem widths are computed at the start even when the lower style later skips the hem
            ' rows.
            Call GetFinishedHemWidth(dFHemLine, dBHemline)
            Dim i As Integer = doc.Tables.Count

            t = doc.Tables.Create(doc.Range.End, 1, 1)
            t.Rows(0).Cells.Append()

            t = doc.Tables(i)
            SetColumnWidth(t, 4)

            'add each body measurement
            gdFrontWaist = gdFWaistLength
            ' The same overwrite of the shared waist globals as in the pants table. The values
            ' from gdFWaistLength and gdBWaistLength stay in gdFrontWaist and gdBackWaist after
            ' this method.
            gdBackWaist = gdBWaistLength

            sLabel = "Front Waist Width:"
            sData = RoundNum(gdFrontWaist * udtGlobal.dUnits * 2).ToString
            Call AddTableCells(t, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

            Dim tr As DevExpress.XtraRichEdit.API.Native.TableRow = t.Rows.InsertAfter(iRow)
            iRow += 1

            sLabel = "Back Waist Width:"
            sData = RoundNum(gdBackWaist * udtGlobal.dUnits * 2).ToString
            Call AddTableCells(t, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

            tr = t.Rows.InsertAfter(iRow)
            iRow += 1

            sLabel = "Total Waist Width:"
            ' The sum of the two rounded waist rows.
            sData = (RoundNum(gdFrontWaist * udtGlobal.dUnits * 2) + RoundNum(gdBackWaist * udtGlobal.dUnits * 2)).ToString
            Call AddTableCells(t, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

            ' Here the lower style text decides. Circle, Handkerchief, Slash Waist, Scarf Hem,
            ' Tiered, Eight Panel and Panel skirts show waist rows only, with no divider, hip or
            ' hem rows.
            Select Case udtStyleText.LStyle
                Case "Circle", "Handkerchief", "Slash Waist", "Scarf Hem",
                    "Tiered", "Eight Panel", "Panel"

                    'do nothing
                Case Else
                    If udtGuideText.IncludeImageDividers = True Then
                        tr = t.Rows.InsertAfter(iRow)
                        iRow += 1

                        sLabel = "------------------------------"
                        sData = "------"
                        Call AddTableCells(t, iRow, "TableCellDividerStyle", "TableCellDividerStyle", sLabel, sData)
                    End If

                    tr = t.Rows.InsertAfter(iRow)
                    iRow += 1

                    sLabel = "Front Hip Width:"
                    sData = RoundNum(gdFrontHip * udtGlobal.dUnits * 2).ToString
                    Call AddTableCells(t, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

                    tr = t.Rows.InsertAfter(iRow)
                    iRow += 1

                    sLabel = "Back Hip Width:"
                    sData = RoundNum(gdBackHip * udtGlobal.dUnits * 2).ToString
                    Call AddTableCells(t, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

                    tr = t.Rows.InsertAfter(iRow)
                    iRow += 1

                    sLabel = "Total Hip Width:"
                    ' The sum of the two rounded hip rows.
                    sData = (RoundNum(gdFrontHip * udtGlobal.dUnits * 2) + RoundNum(gdBackHip * udtGlobal.dUnits * 2)).ToString
                    Call AddTableCells(t, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

                    If udtGuideText.IncludeImageDividers = True Then
                        tr = t.Rows.InsertAfter(iRow)
                        iRow += 1

                        sLabel = "------------------------------"
                        sData = "------"
                        Call AddTableCells(t, iRow, "TableCellDividerStyle", "TableCellDividerStyle", sLabel, sData)
                    End If

                    tr = t.Rows.InsertAfter(iRow)
                    iRow += 1

                    sLabel = "Front Hem Width:"
                    ' Printed exactly as GetFinishedHemWidth returned it, already doubled and
                    ' rounded.
                    sData = dFHemLine.ToString
                    Call AddTableCells(t, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

                    tr = t.Rows.InsertAfter(iRow)
                    iRow += 1

                    sLabel = "Back Hem Width:"
                    sData = dBHemline.ToString
                    Call AddTableCells(t, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

                    tr = t.Rows.InsertAfter(iRow)
                    iRow += 1

                    sLabel = "Total Hem Width:"
                    ' The sum of the two hem values printed above.
                    sData = (dFHemLine + dBHemline).ToString
                    Call AddTableCells(t, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)
            End Select

            ' Type 1 ends the table here; types 8, 18 and any others add a divider and the skirt
            ' length.
            If giGarmentType <> 1 Then
                If udtGuideText.IncludeImageDividers = True Then
                    tr = t.Rows.InsertAfter(iRow)
                    iRow += 1

                    sLabel = "------------------------------"
                    sData = "------"
                    Call AddTableCells(t, iRow, "TableCellDividerStyle", "TableCellDividerStyle", sLabel, sData)
                End If

                ' The returned Integer is scaled by dUnits and converted by CInt. For example, 25
                ' with dUnits 1.5 gives 37.5, which banker's rounding turns into 38.
                Dim iSkirtLength As Integer = GetSkirtSummaryFinishedLength()

                tr = t.Rows.InsertAfter(iRow)
                iRow += 1

                sLabel = "CB Waist to Hem Length:"
                sData = CInt(iSkirtLength * udtGlobal.dUnits).ToString
                Call AddTableCells(t, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            'change cell line style
            t.BeginUpdate()

            ' Marks the last row for the restyling loop.
            iLastRow = iRow
            For iRow = 0 To iLastRow
                For iCol = 0 To iLastCol
                    cll = t.Rows.Item(iRow).Cells.Item(iCol)
                    SetTableCells(cll, 0.3, System.Drawing.Color.White)
                    Call ChangeCellLineStyle(cll, 0)
                Next iCol
            Next iRow

            t.EndUpdate()
        Catch myException As System.Exception
            Call GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, myException)
            Exit Sub
        End Try
    End Sub
    '*******************************************************************************************
    'Procedure:  PMCSwimwearDimensionsTable
    'Decription:  Garment Dimensions
    '*******************************************************************************************
    Friend Sub PMCSwimwearDimensionsTable()
        ' Builds the swimwear table. The upper style text picks Maillot, Bikini or Tankini, and
        ' within that the bodice style picks which neck, armhole, strap, leg or top-waist rows are
        ' written. Afterwards, numeric UStyle 2 or 3 with LStyle 1 to 6 appends panty waist and
        ' leg rows. This table has no divider rows.
        Dim iCol As Integer
        Dim iRow As Integer
        Dim iLastCol As Integer = 1
        Dim iLastRow As Integer
        Dim t As DevExpress.XtraRichEdit.API.Native.Table
        Dim cll As DevExpress.XtraRichEdit.API.Native.TableCell = Nothing
        ' Declared at the top because the first insert happens inside one of several branches.
        Dim tr As DevExpress.XtraRichEdit.API.Native.TableRow

        Try
            Dim i As Integer = doc.Tables.Count

            t = doc.Tables.Create(doc.Range.End, 1, 1)
            t.Rows(0).Cells.Append()

            t = doc.Tables(i)
            SetColumnWidth(t, 4)

            ' Each bodice branch writes its first entry into row 0 without inserting. When no
            ' upper or bodice text matches, row 0 stays unwritten.
            Select Case udtStyleText.UStyle
                Case "Maillot"
                    Select Case udtStyleText.BodiceStyle
                        ' Tank and Flounced maillot bodices share one branch: neckline, armhole
                        ' and leg groups.
                        Case "Tank", "Flounced"
                            sLabel = "Front Neckline Length:"
                            sData = RoundNum(gdFNeckLength * udtGlobal.dUnits * 2).ToString
                            Call AddTableCells(t, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

                            tr = t.Rows.InsertAfter(iRow)
                            iRow += 1

                            sLabel = "Back Neckline Length:"
                            sData = RoundNum(gdBNeckLength * udtGlobal.dUnits * 2).ToString
                            Call AddTableCells(t, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

                            tr = t.Rows.InsertAfter(iRow)
                            iRow += 1

                            sLabel = "Total Neckline Length:"
                            sData = (RoundNum(gdFNeckLength * udtGlobal.dUnits * 2) + RoundNum(gdBNeckLength * udtGlobal.dUnits * 2)).ToString
                            Call AddTableCells(t, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

                            tr = t.Rows.InsertAfter(iRow)
                            iRow += 1

                            sLabel = "Front Armhole Length:"
                            ' Unlike the general table, armhole lengths are doubled here.
                            sData = RoundNum(gdFArmLength * udtGlobal.dUnits * 2).ToString
                            Call AddTableCells(t, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

                            tr = t.Rows.InsertAfter(iRow)
                            iRow += 1

                            sLabel = "Back Armhole Length:"
                            sData = RoundNum(gdBArmLength * udtGlobal.dUnits * 2).ToString
                            Call AddTableCells(t, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

                            tr = t.Rows.InsertAfter(iRow)
                            iRow += 1

                            sLabel = "Total Armhole Length:"
                            ' The total doubles and rounds the combined front and back armhole
                            ' once, rather than adding the two rounded rows.
                            sData = RoundNum((gdFArmLength + gdBArmLength) * udtGlobal.dUnits * 2).ToString
                            Call AddTableCells(t, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

                            tr = t.Rows.InsertAfter(iRow)
                            iRow += 1

                            sLabel = "Front Leg Opening:"
                            ' Leg openings are scaled and doubled. The total below rounds the
                            ' combined value once.
                            sData = RoundNum(gdFLegLength * udtGlobal.dUnits * 2).ToString
                            Call AddTableCells(t, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

                            tr = t.Rows.InsertAfter(iRow)
                            iRow += 1

                            sLabel = "Back Leg Opening:"
                            sData = RoundNum(gdBLegLength * udtGlobal.dUnits * 2).ToString
                            Call AddTableCells(t, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

                            tr = t.Rows.InsertAfter(iRow)
                            iRow += 1

                            sLabel = "Total Leg Opening:"
                            sData = RoundNum((gdFLegLength + gdBLegLength) * udtGlobal.dUnits * 2).ToString
                            Call AddTableCells(t, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)
                        ' A Bandeau maillot gets neckline and leg groups but no armhole rows.
                        Case "Bandeau"
                            sLabel = "Front Neckline Length:"
                            sData = RoundNum(gdFNeckLength * udtGlobal.dUnits * 2).ToString
                            Call AddTableCells(t, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

                            tr = t.Rows.InsertAfter(iRow)
                            iRow += 1

                            sLabel = "Back Neckline Length:"
                            sData = RoundNum(gdBNeckLength * udtGlobal.dUnits * 2).ToString
                            Call AddTableCells(t, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

                            tr = t.Rows.InsertAfter(iRow)
                            iRow += 1

                            sLabel = "Total Neckline Length:"
                            sData = (RoundNum(gdFNeckLength * udtGlobal.dUnits * 2) + RoundNum(gdBNeckLength * udtGlobal.dUnits * 2)).ToString
                            Call AddTableCells(t, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

                            tr = t.Rows.InsertAfter(iRow)
                            iRow += 1

                            sLabel = "Front Leg Opening:"
                            sData = RoundNum(gdFLegLength * udtGlobal.dUnits * 2).ToString
                            Call AddTableCells(t, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

                            tr = t.Rows.InsertAfter(iRow)
                            iRow += 1

                            sLabel = "Back Leg Opening:"
                            sData = RoundNum(gdBLegLength * udtGlobal.dUnits * 2).ToString
                            Call AddTableCells(t, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

                            tr = t.Rows.InsertAfter(iRow)
                            iRow += 1

                            sLabel = "Total Leg Opening:"
                            sData = RoundNum((gdFLegLength + gdBLegLength) * udtGlobal.dUnits * 2).ToString
                            Call AddTableCells(t, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)
                        ' A Halter bodice shows only the front neckline, then a strap length in
                        ' place of the back neckline and armhole rows.
                        Case "Halter"
                            sLabel = "Front Neckline Length:"
                            sData = RoundNum(gdFNeckLength * udtGlobal.dUnits * 2).ToString
                            Call AddTableCells(t, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

                            tr = t.Rows.InsertAfter(iRow)
                            iRow += 1

                            sLabel = "Strap Length:"
                            ' The strap adds back neck and front armhole, scales them, adds 20
                            ' scaled by dUnits and doubles the result. With back neck 8, front
                            ' armhole 10 and dUnits 1, RoundNum receives (18 + 20) × 2 = 76.
                            sData = RoundNum(((gdBNeckLength + gdFArmLength) * udtGlobal.dUnits + 20 * udtGlobal.dUnits) * 2).ToString
                            Call AddTableCells(t, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

                            tr = t.Rows.InsertAfter(iRow)
                            iRow += 1

                            sLabel = "Front Leg Opening:"
                            sData = RoundNum(gdFLegLength * udtGlobal.dUnits * 2).ToString
                            Call AddTableCells(t, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

                            tr = t.Rows.InsertAfter(iRow)
                            iRow += 1

                            sLabel = "Back Leg Opening:"
                            sData = RoundNum(gdBLegLength * udtGlobal.dUnits * 2).ToString
                            Call AddTableCells(t, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

                            tr = t.Rows.InsertAfter(iRow)
                            iRow += 1

                            sLabel = "Total Leg Opening:"
                            sData = RoundNum((gdFLegLength + gdBLegLength) * udtGlobal.dUnits * 2).ToString
                            Call AddTableCells(t, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

                    End Select
                ' A Bikini handles Tank and Halter bodices only. Other bodice text adds no upper
                ' rows.
                Case "Bikini"
                    Select Case udtStyleText.BodiceStyle
                        Case "Tank"
                            sLabel = "Front Neckline Length:"
                            sData = RoundNum(gdFNeckLength * udtGlobal.dUnits * 2).ToString
                            Call AddTableCells(t, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

                            tr = t.Rows.InsertAfter(iRow)
                            iRow += 1

                            sLabel = "Back Neckline Length:"
                            sData = RoundNum(gdBNeckLength * udtGlobal.dUnits * 2).ToString
                            Call AddTableCells(t, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

                            tr = t.Rows.InsertAfter(iRow)
                            iRow += 1

                            sLabel = "Total Neckline Length:"
                            sData = (RoundNum(gdFNeckLength * udtGlobal.dUnits * 2) + RoundNum(gdBNeckLength * udtGlobal.dUnits * 2)).ToString
                            Call AddTableCells(t, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

                            tr = t.Rows.InsertAfter(iRow)
                            iRow += 1

                            sLabel = "Front Armhole Length:"
                            sData = RoundNum(gdFArmLength * udtGlobal.dUnits * 2).ToString
                            Call AddTableCells(t, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

                            tr = t.Rows.InsertAfter(iRow)
                            iRow += 1

                            sLabel = "Back Armhole Length:"
                            sData = RoundNum(gdBArmLength * udtGlobal.dUnits * 2).ToString
                            Call AddTableCells(t, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

                            tr = t.Rows.InsertAfter(iRow)
                            iRow += 1

                            sLabel = "Total Armhole Length:"
                            sData = RoundNum((gdFArmLength + gdBArmLength) * udtGlobal.dUnits * 2).ToString
                            Call AddTableCells(t, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

                            tr = t.Rows.InsertAfter(iRow)
                            iRow += 1

                            sLabel = "Front Waistline:"
                            ' Top waistlines come from gdUFWaistLength and gdUBWaistLength. The
                            ' panty rows below use gdFWaistLength and gdBWaistLength instead.
                            sData = RoundNum(gdUFWaistLength * udtGlobal.dUnits * 2).ToString
                            Call AddTableCells(t, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

                            tr = t.Rows.InsertAfter(iRow)
                            iRow += 1

                            sLabel = "Back Waistline:"
                            sData = RoundNum(gdUBWaistLength * udtGlobal.dUnits * 2).ToString
                            Call AddTableCells(t, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

                            tr = t.Rows.InsertAfter(iRow)
                            iRow += 1

                            sLabel = "Total Waistline Length:"
                            ' The total doubles and rounds the combined front and back waistline
                            ' once.
                            sData = RoundNum((gdUFWaistLength + gdUBWaistLength) * udtGlobal.dUnits * 2).ToString
                            Call AddTableCells(t, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)
                        Case "Halter"
                            sLabel = "Front Neckline Length:"
                            sData = RoundNum(gdFNeckLength * udtGlobal.dUnits * 2).ToString
                            Call AddTableCells(t, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

                            tr = t.Rows.InsertAfter(iRow)
                            iRow += 1

                            sLabel = "Strap Length:"
                            ' Uses the same strap formula as the Halter maillot.
                            sData = RoundNum(((gdBNeckLength + gdFArmLength) * udtGlobal.dUnits + 20 * udtGlobal.dUnits) * 2).ToString
                            Call AddTableCells(t, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

                            tr = t.Rows.InsertAfter(iRow)
                            iRow += 1

                            sLabel = "Front Waistline:"
                            sData = RoundNum(gdUFWaistLength * udtGlobal.dUnits * 2).ToString
                            Call AddTableCells(t, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

                            tr = t.Rows.InsertAfter(iRow)
                            iRow += 1

                            sLabel = "Back Waistline:"
                            sData = RoundNum(gdUBWaistLength * udtGlobal.dUnits * 2).ToString
                            Call AddTableCells(t, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

                            tr = t.Rows.InsertAfter(iRow)
                            iRow += 1

                            sLabel = "Total Waistline:"
                            sData = RoundNum((gdUFWaistLength + gdUBWaistLength) * udtGlobal.dUnits * 2).ToString
                            Call AddTableCells(t, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

                    End Select
                ' A Tankini handles Tank, Bandeau and Halter bodices. Its labels say "Top" to keep
                ' them apart from the panty rows added later.
                Case "Tankini"
                    Select Case udtStyleText.BodiceStyle
                        Case "Tank"
                            sLabel = "Front Neckline Length:"
                            sData = RoundNum(gdFNeckLength * udtGlobal.dUnits * 2).ToString
                            Call AddTableCells(t, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

                            tr = t.Rows.InsertAfter(iRow)
                            iRow += 1

                            sLabel = "Back Neckline Length:"
                            sData = RoundNum(gdBNeckLength * udtGlobal.dUnits * 2).ToString
                            Call AddTableCells(t, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

                            tr = t.Rows.InsertAfter(iRow)
                            iRow += 1

                            sLabel = "Total Neckline Length:"
                            sData = (RoundNum(gdFNeckLength * udtGlobal.dUnits * 2) + RoundNum(gdBNeckLength * udtGlobal.dUnits * 2)).ToString
                            Call AddTableCells(t, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

                            tr = t.Rows.InsertAfter(iRow)
                            iRow += 1

                            sLabel = "Front Armhole Length:"
                            sData = RoundNum(gdFArmLength * udtGlobal.dUnits * 2).ToString
                            Call AddTableCells(t, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

                            tr = t.Rows.InsertAfter(iRow)
                            iRow += 1

                            sLabel = "Back Armhole Length:"
                            sData = RoundNum(gdBArmLength * udtGlobal.dUnits * 2).ToString
                            Call AddTableCells(t, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

                            tr = t.Rows.InsertAfter(iRow)
                            iRow += 1

                            sLabel = "Total Armhole Length:"
                            sData = RoundNum((gdFArmLength + gdBArmLength) * udtGlobal.dUnits * 2).ToString
                            Call AddTableCells(t, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

                            tr = t.Rows.InsertAfter(iRow)
                            iRow += 1

                            sLabel = "Top Front Waistline:"
                            sData = RoundNum(gdUFWaistLength * udtGlobal.dUnits * 2).ToString
                            Call AddTableCells(t, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

                            tr = t.Rows.InsertAfter(iRow)
                            iRow += 1

                            sLabel = "Top Back Waistline:"
                            sData = RoundNum(gdUBWaistLength * udtGlobal.dUnits * 2).ToString
                            Call AddTableCells(t, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

                            tr = t.Rows.InsertAfter(iRow)
                            iRow += 1

                            sLabel = "Total Top Waistline:"
                            sData = RoundNum((gdUFWaistLength + gdUBWaistLength) * udtGlobal.dUnits * 2).ToString
                            Call AddTableCells(t, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)
                        ' The Tankini Bandeau has neckline and top-waist groups but no armhole or
                        ' leg rows.
                        Case "Bandeau"
                            sLabel = "Front Neckline Length:"
                            sData = RoundNum(gdFNeckLength * udtGlobal.dUnits * 2).ToString
                            Call AddTableCells(t, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

                            tr = t.Rows.InsertAfter(iRow)
                            iRow += 1

                            sLabel = "Back Neckline Length:"
                            sData = RoundNum(gdBNeckLength * udtGlobal.dUnits * 2).ToString
                            Call AddTableCells(t, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

                            tr = t.Rows.InsertAfter(iRow)
                            iRow += 1

                            sLabel = "Total Neckline Length:"
                            sData = (RoundNum(gdFNeckLength * udtGlobal.dUnits * 2) + RoundNum(gdBNeckLength * udtGlobal.dUnits * 2)).ToString
                            Call AddTableCells(t, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

                            tr = t.Rows.InsertAfter(iRow)
                            iRow += 1

                            sLabel = "Top Front Waistline:"
                            sData = RoundNum(gdUFWaistLength * udtGlobal.dUnits * 2).ToString
                            Call AddTableCells(t, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

                            tr = t.Rows.InsertAfter(iRow)
                            iRow += 1

                            sLabel = "Top Back Waistline:"
                            sData = RoundNum(gdUBWaistLength * udtGlobal.dUnits * 2).ToString
                            Call AddTableCells(t, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

                            tr = t.Rows.InsertAfter(iRow)
                            iRow += 1

                            sLabel = "Total Top Waistline:"
                            sData = RoundNum((gdUFWaistLength + gdUBWaistLength) * udtGlobal.dUnits * 2).ToString
                            Call AddTableCells(t, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)
                        ' The Tankini Halter has the strap row plus the top-waist group.
                        Case "Halter"
                            sLabel = "Front Neckline Length:"
                            sData = RoundNum(gdFNeckLength * udtGlobal.dUnits * 2).ToString
                            Call AddTableCells(t, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

                            tr = t.Rows.InsertAfter(iRow)
                            iRow += 1

                            sLabel = "Strap Length:"
                            sData = RoundNum(((gdBNeckLength + gdFArmLength) * udtGlobal.dUnits + 20 * udtGlobal.dUnits) * 2).ToString
                            Call AddTableCells(t, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

                            tr = t.Rows.InsertAfter(iRow)
                            iRow += 1

                            sLabel = "Top Front Waistline:"
                            sData = RoundNum(gdUFWaistLength * udtGlobal.dUnits * 2).ToString
                            Call AddTableCells(t, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

                            tr = t.Rows.InsertAfter(iRow)
                            iRow += 1

                            sLabel = "Top Back Waistline:"
                            sData = RoundNum(gdUBWaistLength * udtGlobal.dUnits * 2).ToString
                            Call AddTableCells(t, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

                            tr = t.Rows.InsertAfter(iRow)
                            iRow += 1

                            sLabel = "Total Top Waistline:"
                            sData = RoundNum((gdUFWaistLength + gdUBWaistLength) * udtGlobal.dUnits * 2).ToString
                            Call AddTableCells(t, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)
                    End Select
            End Select

            ' These are the numeric codes in udtStyle, not the text fields tested above. Panty
            ' rows are added only for upper code 2 or 3 with lower code 1 through 6, and each one
            ' inserts a new row after whatever the bodice branch wrote.
            If udtStyle.UStyle = 2 Or udtStyle.UStyle = 3 Then
                Select Case udtStyle.LStyle
                    Case 1, 2, 3, 4, 5, 6
                        tr = t.Rows.InsertAfter(iRow)
                        iRow += 1

                        sLabel = "Panties Front Waistline:"
                        sData = RoundNum(gdFWaistLength * udtGlobal.dUnits * 2).ToString
                        Call AddTableCells(t, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

                        tr = t.Rows.InsertAfter(iRow)
                        iRow += 1

                        sLabel = "Panties Back Waistline:"
                        sData = RoundNum(gdBWaistLength * udtGlobal.dUnits * 2).ToString
                        Call AddTableCells(t, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

                        tr = t.Rows.InsertAfter(iRow)
                        iRow += 1

                        sLabel = "Total Panties Waistline:"
                        ' The panty waist total doubles and rounds the combined front and back
                        ' once.
                        sData = RoundNum((gdFWaistLength + gdBWaistLength) * udtGlobal.dUnits * 2).ToString
                        Call AddTableCells(t, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

                        tr = t.Rows.InsertAfter(iRow)
                        iRow += 1

                        sLabel = "Front Leg Opening:"
                        sData = RoundNum(gdFLegLength * udtGlobal.dUnits * 2).ToString
                        Call AddTableCells(t, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

                        tr = t.Rows.InsertAfter(iRow)
                        iRow += 1

                        sLabel = "Back Leg Opening:"
                        sData = RoundNum(gdBLegLength * udtGlobal.dUnits * 2).ToString
                        Call AddTableCells(t, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

                        tr = t.Rows.InsertAfter(iRow)
                        iRow += 1

                        sLabel = "Total Leg Opening:"
                        ' Same single-rounding total as the leg openings in the bodice branches.
                        sData = RoundNum((gdFLegLength + gdBLegLength) * udtGlobal.dUnits * 2).ToString
                        Call AddTableCells(t, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)
                End Select
            End If

            'change cell line style
            t.BeginUpdate()

            ' The last row index, so the loop covers every row added above.
            iLastRow = iRow
            For iRow = 0 To iLastRow
                For iCol = 0 To iLastCol
                    cll = t.Rows.Item(iRow).Cells.Item(iCol)
                    SetTableCells(cll, 0.3, System.Drawing.Color.White)
                    Call ChangeCellLineStyle(cll, 0)
                Next iCol
            Next iRow

            t.EndUpdate()
        Catch myException As System.Exception
            Call GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, myException)
            Exit Sub
        End Try
    End Sub
    '*******************************************************************************************
    'Procedure:  InfantsGarmentDimensionsTable
    'Decription:  Garment Dimensions
    '*******************************************************************************************
    Friend Sub InfantsGarmentDimensionsTable()
        ' Builds the table for types 13 and 14 from a series of separate Select blocks on the
        ' upper style text. The blocks cover neck, then chest, armhole and sleeve, then shrug
        ' overarm, waist and crotch, then leg, hem and length rows. A style can match several
        ' blocks.
        Dim iCol As Integer
        Dim iRow As Integer
        Dim dFHemLine As Double
        Dim dBHemline As Double
        Dim dFExt As Double
        Dim dBExt As Double
        Dim t As DevExpress.XtraRichEdit.API.Native.Table
        Dim cll As DevExpress.XtraRichEdit.API.Native.TableCell = Nothing
        Dim iLastCol As Integer = 1
        Dim iLastRow As Integer
        ' Records whether row 0 has been filled. The first entry written reuses row 0, and every
        ' later one inserts a new row.
        Dim bFlag As Boolean
        Dim tr As DevExpress.XtraRichEdit.API.Native.TableRow

        Try
            'get shoulder extensions
            Call GetExtensions(dFExt, dBExt)

            ' Only UClosure 1 reduces the front hem by the front extension, and only BClosure 3
            ' reduces the back; GetFinishedHemWidth accepts more closure codes. With gdFHemline
            ' 20, extension 1.5, dUnits 1 and UClosure 1, RoundNum receives 18.5 × 2 = 37.
            Select Case udtStyle.UClosure
                Case 1
                    dFHemLine = RoundNum((gdFHemline - dFExt) * udtGlobal.dUnits * 2)
                Case Else
                    dFHemLine = RoundNum(gdFHemline * udtGlobal.dUnits * 2)
            End Select

            ' A BClosure other than 3 uses the full back hemline, scaled and doubled.
            Select Case udtStyle.BClosure
                Case 3
                    dBHemline = RoundNum((gdBHemline - dBExt) * udtGlobal.dUnits * 2)
                Case Else
                    dBHemline = RoundNum(gdBHemline * udtGlobal.dUnits * 2)
            End Select

            ' The count before creation equals the new table's zero-based index.
            Dim i As Integer = doc.Tables.Count

            t = doc.Tables.Create(doc.Range.End, 1, 1)
            t.Rows(0).Cells.Append()

            t = doc.Tables(i)
            SetColumnWidth(t, 4)

            Select Case udtStyleText.UStyle
                ' Neck rows for the listed upper styles. As the first group, it always writes into
                ' row 0 and then sets bFlag.
                Case "Shirt", "Tee Shirt", "Tank", "Raglan", "Kimono", "Shrug",
                    "Sweatshirt", "Tie Top",
                    "Vest", "Dress Shirt", "Capelet", "Bolero", "Leotard", "Bunting", "Cape",
                    "One Piece Dress", "Two Piece Dress", "Yoked Dress", "Drop Waist Dress",
                    "Empire Waist Dress", "Jumper", "Princess", "Jumpsuit", "Sleeper", "Crawler"

                    sLabel = "Front Neck Length:"
                    sData = RoundNum(gdFNeckLength * udtGlobal.dUnits * 2).ToString
                    Call AddTableCells(t, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

                    tr = t.Rows.InsertAfter(iRow)
                    iRow += 1

                    sLabel = "Back Neck Length:"
                    sData = RoundNum(gdBNeckLength * udtGlobal.dUnits * 2).ToString
                    Call AddTableCells(t, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

                    tr = t.Rows.InsertAfter(iRow)
                    iRow += 1

                    sLabel = "Total Neck Length:"
                    sData = (RoundNum(gdFNeckLength * udtGlobal.dUnits * 2) + RoundNum(gdBNeckLength * udtGlobal.dUnits * 2)).ToString
                    Call AddTableCells(t, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

                    bFlag = True
            End Select

            Select Case udtStyleText.UStyle
                ' The chest list differs from the neck list. Sundress and Playsuit have no neck
                ' rows, so bFlag is still False and their chest rows start at row 0. Raglan,
                ' Kimono, Shrug, Tie Top, Capelet and Cape have neck rows but no chest rows.
                Case "Shirt", "Tee Shirt", "Tank", "Sundress", "Playsuit", "Sweatshirt",
                     "Vest", "Dress Shirt", "Bolero", "Leotard", "Bunting",
                    "One Piece Dress", "Two Piece Dress", "Yoked Dress", "Drop Waist Dress",
                    "Empire Waist Dress", "Jumper", "Princess", "Jumpsuit", "Sleeper", "Crawler"

                    If bFlag = True Then
                        tr = t.Rows.InsertAfter(iRow)
                        iRow += 1
                    End If

                    sLabel = "Front Chest Width:"
                    sData = RoundNum(gdFrontChest * udtGlobal.dUnits * 2).ToString
                    Call AddTableCells(t, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

                    tr = t.Rows.InsertAfter(iRow)
                    iRow += 1

                    sLabel = "Back Chest Width:"
                    sData = RoundNum(gdBackChest * udtGlobal.dUnits * 2).ToString
                    Call AddTableCells(t, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

                    tr = t.Rows.InsertAfter(iRow)
                    iRow += 1

                    sLabel = "Total Chest Width:"
                    sData = (RoundNum(gdFrontChest * udtGlobal.dUnits * 2) + RoundNum(gdBackChest * udtGlobal.dUnits * 2)).ToString
                    Call AddTableCells(t, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

                    Select Case udtStyleText.UStyle
                        ' The shoulder row is added only for this sub-list; Sundress, Playsuit,
                        ' Bunting and Crawler skip it.
                        Case "Shirt", "Tee Shirt", "Tank", "Sweatshirt",
                                "Vest", "Dress Shirt", "Bolero",
                                "Jumpsuit", "Sleeper", "Leotard",
                            "One Piece Dress", "Two Piece Dress", "Yoked Dress", "Drop Waist Dress",
                            "Empire Waist Dress", "Jumper", "Princess"

                            tr = t.Rows.InsertAfter(iRow)
                            iRow += 1

                            sLabel = "Shoulder Length:"
                            sData = RoundNum(gdFShLth * udtGlobal.dUnits).ToString
                            Call AddTableCells(t, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)
                    End Select

                    tr = t.Rows.InsertAfter(iRow)
                    iRow += 1

                    sLabel = "Front Armhole Length:"
                    ' Armhole lengths are scaled but not doubled, as in the general table.
                    sData = RoundNum(gdFArmLength * udtGlobal.dUnits).ToString
                    Call AddTableCells(t, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

                    tr = t.Rows.InsertAfter(iRow)
                    iRow += 1

                    sLabel = "Back Armhole Length:"
                    sData = RoundNum(gdBArmLength * udtGlobal.dUnits).ToString
                    Call AddTableCells(t, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

                    tr = t.Rows.InsertAfter(iRow)
                    iRow += 1

                    sLabel = "Total Armhole Length:"
                    sData = (RoundNum(gdFArmLength * udtGlobal.dUnits) + RoundNum(gdBArmLength * udtGlobal.dUnits)).ToString
                    Call AddTableCells(t, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

                    ' Sleeve rows need a positive SleeveStyle other than 15, and only styles that
                    ' reached the chest group get here. Unlike the general table, no bicep row is
                    ' added.
                    If udtStyle.SleeveStyle > 0 And udtStyle.SleeveStyle <> 15 Then
                        ' ArmholeType 1 or 2 gives front, back and total cap rows, 3 gives one
                        ' front-based row, and other types give none.
                        Select Case udtStyle.ArmholeType
                            Case 1, 2
                                tr = t.Rows.InsertAfter(iRow)
                                iRow += 1

                                sLabel = "Front Sleeve Cap Length:"
                                sData = RoundNum(gdFCapLength * udtGlobal.dUnits).ToString
                                Call AddTableCells(t, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

                                tr = t.Rows.InsertAfter(iRow)
                                iRow += 1

                                sLabel = "Back Sleeve Cap Length:"
                                sData = RoundNum(gdBCapLength * udtGlobal.dUnits).ToString
                                Call AddTableCells(t, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

                                tr = t.Rows.InsertAfter(iRow)
                                iRow += 1

                                sLabel = "Total Sleeve Cap Length:"
                                sData = (RoundNum(gdFCapLength * udtGlobal.dUnits) + RoundNum(gdBCapLength * udtGlobal.dUnits)).ToString
                                Call AddTableCells(t, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)
                            Case 3
                                tr = t.Rows.InsertAfter(iRow)
                                iRow += 1

                                sLabel = "Sleeve Cap Length:"
                                sData = RoundNum(gdFCapLength * udtGlobal.dUnits).ToString
                                Call AddTableCells(t, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)
                        End Select

                        Select Case udtStyle.SleeveStyle
                            ' This overarm list matches the general table's but without 100.
                            Case 2, 3, 5, 6, 8, 11, 13, 17, 22, 30, 31, 32, 33, 40, 41, 45
                                tr = t.Rows.InsertAfter(iRow)
                                iRow += 1

                                sLabel = "Sleeve Overarm Length:"
                                sData = RoundNum(gdSleeveOverarmLength * udtGlobal.dUnits).ToString
                                Call AddTableCells(t, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)
                        End Select
                    End If
                Case Else
                    'leave blank
            End Select

            Select Case udtStyleText.UStyle
                ' Shrug is outside the chest group, so its overarm row is added here. Its neck
                ' rows have already set bFlag, so the row is inserted after them.
                Case "Shrug"
                    Select Case udtStyle.SleeveStyle
                        Case 2, 3, 5, 6, 8, 11, 13, 17, 22, 30, 31, 32, 33, 40, 41, 45
                            If bFlag = True Then
                                tr = t.Rows.InsertAfter(iRow)
                                iRow += 1
                            End If

                            sLabel = "Sleeve Overarm Length:"
                            sData = RoundNum(gdSleeveOverarmLength * udtGlobal.dUnits).ToString
                            Call AddTableCells(t, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)
                    End Select
            End Select

            Select Case udtStyleText.UStyle
                ' Tights print one waist value from gdFWaistLength, scaled but not doubled. Each
                ' branch here sets bFlag so later groups insert rather than overwrite.
                Case "Tights"
                    If bFlag = True Then
                        tr = t.Rows.InsertAfter(iRow)
                        iRow += 1
                    End If

                    sLabel = "Waist Width:"
                    sData = RoundNum(gdFWaistLength * udtGlobal.dUnits).ToString
                    Call AddTableCells(t, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)
                    bFlag = True
                Case "Skirt"
                    If bFlag = True Then
                        tr = t.Rows.InsertAfter(iRow)
                        iRow += 1
                    End If

                    sLabel = "Front Waist Width:"
                    ' Skirt waist widths are doubled, like the skirt and pants tables for other
                    ' garment types.
                    sData = RoundNum(gdFrontWaist * udtGlobal.dUnits * 2).ToString
                    Call AddTableCells(t, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

                    tr = t.Rows.InsertAfter(iRow)
                    iRow += 1

                    sLabel = "Back Waist Width:"
                    sData = RoundNum(gdBackWaist * udtGlobal.dUnits * 2).ToString
                    Call AddTableCells(t, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

                    tr = t.Rows.InsertAfter(iRow)
                    iRow += 1

                    sLabel = "Total Waist Width:"
                    sData = (RoundNum(gdFrontWaist * udtGlobal.dUnits * 2) + RoundNum(gdBackWaist * udtGlobal.dUnits * 2)).ToString
                    Call AddTableCells(t, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)
                    bFlag = True
                Case "Classic Pants", "Jeans", "Panel Pants", "Briefs", "Bloomers",
                     "Culottes", "Skort", "Pants", "Sweat Pants"
                    If bFlag = True Then
                        tr = t.Rows.InsertAfter(iRow)
                        iRow += 1
                    End If

                    sLabel = "Front Waist Width:"
                    ' Pants-like styles print the waist globals scaled but not doubled, unlike the
                    ' Skirt branch above.
                    sData = RoundNum(gdFrontWaist * udtGlobal.dUnits).ToString
                    Call AddTableCells(t, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

                    tr = t.Rows.InsertAfter(iRow)
                    iRow += 1

                    sLabel = "Back Waist Width:"
                    sData = RoundNum(gdBackWaist * udtGlobal.dUnits).ToString
                    Call AddTableCells(t, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

                    tr = t.Rows.InsertAfter(iRow)
                    iRow += 1

                    sLabel = "Total Waist Width:"
                    sData = (RoundNum(gdFrontWaist * udtGlobal.dUnits) + RoundNum(gdBackWaist * udtGlobal.dUnits)).ToString
                    Call AddTableCells(t, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)
                    bFlag = True
            End Select

            Select Case udtStyleText.UStyle
                ' The crotch list includes Jumpsuit, Playsuit, Overalls and Sleeper, which have no
                ' waist rows. Bloomers has waist rows but no crotch rows.
                Case "Classic Pants", "Jeans", "Panel Pants", "Briefs", "Tights",
                     "Culottes", "Sweat Pants", "Skort", "Jumpsuit", "Playsuit",
                     "Overalls", "Sleeper", "Pants"

                    If bFlag = True Then
                        tr = t.Rows.InsertAfter(iRow)
                        iRow += 1
                    End If

                    sLabel = "Front Crotch Length:"
                    sData = RoundNum(gdFCrotchLength * udtGlobal.dUnits).ToString
                    Call AddTableCells(t, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

                    tr = t.Rows.InsertAfter(iRow)
                    iRow += 1

                    sLabel = "Back Crotch Length:"
                    sData = RoundNum(gdBCrotchLength * udtGlobal.dUnits).ToString
                    Call AddTableCells(t, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

                    tr = t.Rows.InsertAfter(iRow)
                    iRow += 1

                    sLabel = "Total Crotch Length:"
                    sData = (RoundNum(gdFCrotchLength * udtGlobal.dUnits) + RoundNum(gdBCrotchLength * udtGlobal.dUnits)).ToString
                    Call AddTableCells(t, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)
                    bFlag = True
            End Select

            Select Case udtStyleText.UStyle
                ' Bloomers, Vest and Crawler stop here, with no leg, hem or length rows. Because
                ' only the first matching Case runs, the Case Else below catches every other upper
                ' style, including shirts and dresses.
                Case "Bloomers", "Vest", "Crawler"
                    'do nothing
                Case "Leotard"
                    ' Leotard is in the neck list, so row 0 is already filled when this insert
                    ' runs.
                    tr = t.Rows.InsertAfter(iRow)
                    iRow += 1

                    sLabel = "Front Leg Opening:"
                    sData = RoundNum(gdFLegLength * udtGlobal.dUnits * 2).ToString
                    Call AddTableCells(t, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

                    tr = t.Rows.InsertAfter(iRow)
                    iRow += 1

                    sLabel = "Back Leg Opening:"
                    sData = RoundNum(gdBLegLength * udtGlobal.dUnits * 2).ToString
                    Call AddTableCells(t, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

                    tr = t.Rows.InsertAfter(iRow)
                    iRow += 1

                    sLabel = "Total Leg Opening:"
                    sData = RoundNum((gdFLegLength + gdBLegLength) * udtGlobal.dUnits * 2).ToString
                    Call AddTableCells(t, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

                Case "Tights"
                    If bFlag = True Then
                        tr = t.Rows.InsertAfter(iRow)
                        iRow += 1
                    End If

                    sLabel = "Hem Width:"
                    ' Tights show a single hem value, scaled and rounded without doubling.
                    sData = RoundNum(gdFHemline * udtGlobal.dUnits).ToString
                    Call AddTableCells(t, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

                    tr = t.Rows.InsertAfter(iRow)
                    iRow += 1

                    sLabel = "Finished Inseam Length:"
                    sData = CInt(udtSetting.PantsFinLength * udtGlobal.dUnits).ToString
                    Call AddTableCells(t, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

                    ' For the pants-like branches, HemlineTreatment 0, negative values and 12 add
                    ' no treatment rows. The skirt and dress branches exclude 6 instead.
                    If udtStyle.HemlineTreatment > 0 And udtStyle.HemlineTreatment <> 12 Then
                        tr = t.Rows.InsertAfter(iRow)
                        iRow += 1

                        sLabel = "Hemline Treatment Width:"
                        sData = RoundNum(udtSetting.RuffleWidth * udtGlobal.dUnits).ToString
                        Call AddTableCells(t, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

                        tr = t.Rows.InsertAfter(iRow)
                        iRow += 1

                        sLabel = "Total Finished Inseam Length:"
                        ' The total is the CInt inseam plus the rounded ruffle width, so it equals
                        ' the two rows above added together. With an inseam of 30.5 (CInt gives
                        ' 30) and a ruffle rounding to 4, the total is 34.
                        sData = (CInt(udtSetting.PantsFinLength * udtGlobal.dUnits) + RoundNum(udtSetting.RuffleWidth * udtGlobal.dUnits)).ToString
                        Call AddTableCells(t, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)
                    End If
                Case "Sweat Pants", "Pants", "Panel Pants", "Skort"
                    If bFlag = True Then
                        tr = t.Rows.InsertAfter(iRow)
                        iRow += 1
                    End If

                    ' Sweat Pants, Pants, Panel Pants and Skort show only a total hem width, the
                    ' sum of the two rounded, undoubled sides.
                    sLabel = "Total Hem Width:"
                    sData = (RoundNum(gdFHemline * udtGlobal.dUnits) + RoundNum(gdBHemline * udtGlobal.dUnits)).ToString
                    Call AddTableCells(t, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

                    tr = t.Rows.InsertAfter(iRow)
                    iRow += 1

                    sLabel = "Finished Inseam Length:"
                    sData = CInt(udtSetting.PantsFinLength * udtGlobal.dUnits).ToString
                    Call AddTableCells(t, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

                    If udtStyle.HemlineTreatment > 0 And udtStyle.HemlineTreatment <> 12 Then
                        tr = t.Rows.InsertAfter(iRow)
                        iRow += 1

                        sLabel = "Hemline Treatment Width:"
                        sData = RoundNum(udtSetting.RuffleWidth * udtGlobal.dUnits).ToString
                        Call AddTableCells(t, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

                        tr = t.Rows.InsertAfter(iRow)
                        iRow += 1

                        sLabel = "Total Finished Inseam Length:"
                        sData = (CInt(udtSetting.PantsFinLength * udtGlobal.dUnits) + RoundNum(udtSetting.RuffleWidth * udtGlobal.dUnits)).ToString
                        Call AddTableCells(t, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)
                    End If
                ' These pants-like and one-piece styles show front, back and total hem widths,
                ' then the inseam.
                Case "Classic Pants", "Jeans", "Briefs", "Culottes", "Jumpsuit", "Playsuit", "Overalls", "Sleeper"

                    If bFlag = True Then
                        tr = t.Rows.InsertAfter(iRow)
                        iRow += 1
                    End If

                    sLabel = "Front Hem Width:"
                    sData = RoundNum(gdFHemline * udtGlobal.dUnits).ToString
                    Call AddTableCells(t, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

                    tr = t.Rows.InsertAfter(iRow)
                    iRow += 1

                    sLabel = "Back Hem Width:"
                    sData = RoundNum(gdBHemline * udtGlobal.dUnits).ToString
                    Call AddTableCells(t, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

                    tr = t.Rows.InsertAfter(iRow)
                    iRow += 1

                    sLabel = "Total Hem Width:"
                    sData = (RoundNum(gdFHemline * udtGlobal.dUnits) + RoundNum(gdBHemline * udtGlobal.dUnits)).ToString
                    Call AddTableCells(t, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

                    tr = t.Rows.InsertAfter(iRow)
                    iRow += 1

                    sLabel = "Finished Inseam Length:"
                    sData = CInt(udtSetting.PantsFinLength * udtGlobal.dUnits).ToString
                    Call AddTableCells(t, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

                    If udtStyle.HemlineTreatment > 0 And udtStyle.HemlineTreatment <> 12 Then
                        tr = t.Rows.InsertAfter(iRow)
                        iRow += 1

                        sLabel = "Hemline Treatment Width:"
                        sData = RoundNum(udtSetting.RuffleWidth * udtGlobal.dUnits).ToString
                        Call AddTableCells(t, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

                        tr = t.Rows.InsertAfter(iRow)
                        iRow += 1

                        sLabel = "Total Finished Inseam Length:"
                        sData = (CInt(udtSetting.PantsFinLength * udtGlobal.dUnits) + RoundNum(udtSetting.RuffleWidth * udtGlobal.dUnits)).ToString
                        Call AddTableCells(t, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)
                    End If
                ' A Skirt gets hem and length rows only for Straight, Gored, Gathered or Flounced
                ' lower styles, or for Yoked with a Gathered yoke. Any other lower style adds
                ' nothing here.
                Case "Skirt"
                    Select Case udtStyleText.LStyle
                        Case "Straight", "Gored", "Gathered", "Flounced"
                            If bFlag = True Then
                                tr = t.Rows.InsertAfter(iRow)
                                iRow += 1
                            End If

                            sLabel = "Front Hem Width:"
                            ' The closure-adjusted, doubled front hem computed at the start of
                            ' this method.
                            sData = dFHemLine.ToString
                            Call AddTableCells(t, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

                            tr = t.Rows.InsertAfter(iRow)
                            iRow += 1

                            sLabel = "Back Hem Width:"
                            sData = dBHemline.ToString
                            Call AddTableCells(t, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

                            tr = t.Rows.InsertAfter(iRow)
                            iRow += 1

                            sLabel = "Total Hem Width:"
                            sData = (dFHemLine + dBHemline).ToString
                            Call AddTableCells(t, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

                            tr = t.Rows.InsertAfter(iRow)
                            iRow += 1

                            sLabel = "Finished Waist/Hem Length:"
                            ' Skirt length is FinLength alone. The Case Else branch below adds
                            ' udtMeas.Cb.
                            sData = CInt(udtSetting.FinLength * udtGlobal.dUnits).ToString
                            Call AddTableCells(t, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

                            ' Here HemlineTreatment 0, negative values and 6 leave out the
                            ' treatment and total rows.
                            If udtStyle.HemlineTreatment > 0 And udtStyle.HemlineTreatment <> 6 Then
                                tr = t.Rows.InsertAfter(iRow)
                                iRow += 1

                                sLabel = "Hemline Treatment Width:"
                                sData = RoundNum(udtSetting.RuffleWidth * udtGlobal.dUnits).ToString
                                Call AddTableCells(t, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

                                tr = t.Rows.InsertAfter(iRow)
                                iRow += 1

                                sLabel = "Total Finished Length:"
                                ' The CInt length plus the rounded ruffle, matching the two rows
                                ' above added together.
                                sData = (CInt(udtSetting.FinLength * udtGlobal.dUnits) + RoundNum(udtSetting.RuffleWidth * udtGlobal.dUnits)).ToString
                                Call AddTableCells(t, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)
                            End If
                        Case "Yoked"
                            ' A Yoked skirt adds rows only when its yoke text is Gathered.
                            Select Case udtStyleText.LYoke
                                Case "Gathered"
                                    If bFlag = True Then
                                        tr = t.Rows.InsertAfter(iRow)
                                        iRow += 1
                                    End If

                                    sLabel = "Front Hem Width:"
                                    sData = dFHemLine.ToString
                                    Call AddTableCells(t, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

                                    tr = t.Rows.InsertAfter(iRow)
                                    iRow += 1

                                    sLabel = "Back Hem Width:"
                                    sData = dBHemline.ToString
                                    Call AddTableCells(t, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

                                    tr = t.Rows.InsertAfter(iRow)
                                    iRow += 1

                                    sLabel = "Total Hem Width:"
                                    sData = (dFHemLine + dBHemline).ToString
                                    Call AddTableCells(t, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

                                    tr = t.Rows.InsertAfter(iRow)
                                    iRow += 1

                                    sLabel = "Finished Waist/Hem Length:"
                                    sData = CInt(udtSetting.FinLength * udtGlobal.dUnits).ToString
                                    Call AddTableCells(t, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

                                    If udtStyle.HemlineTreatment > 0 And udtStyle.HemlineTreatment <> 6 Then
                                        tr = t.Rows.InsertAfter(iRow)
                                        iRow += 1

                                        sLabel = "Hemline Treatment Width:"
                                        sData = RoundNum(udtSetting.RuffleWidth * udtGlobal.dUnits).ToString
                                        Call AddTableCells(t, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

                                        tr = t.Rows.InsertAfter(iRow)
                                        iRow += 1

                                        sLabel = "Total Finished Length:"
                                        sData = (CInt(udtSetting.FinLength * udtGlobal.dUnits) + RoundNum(udtSetting.RuffleWidth * udtGlobal.dUnits)).ToString
                                        Call AddTableCells(t, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)
                                    End If
                            End Select
                    End Select
                Case Else
                    Select Case udtStyleText.LStyle
                        ' The remaining upper styles get hem and length rows only when the lower
                        ' style is Straight, Gored, Gathered or Yoked. Unlike the Skirt branch,
                        ' any yoke type qualifies here.
                        Case "Straight", "Gored", "Gathered", "Yoked"
                            If bFlag = True Then
                                tr = t.Rows.InsertAfter(iRow)
                                iRow += 1
                            End If

                            sLabel = "Front Hem Width:"
                            sData = dFHemLine.ToString
                            Call AddTableCells(t, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

                            tr = t.Rows.InsertAfter(iRow)
                            iRow += 1

                            sLabel = "Back Hem Width:"
                            sData = dBHemline.ToString
                            Call AddTableCells(t, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

                            tr = t.Rows.InsertAfter(iRow)
                            iRow += 1

                            sLabel = "Total Hem Width:"
                            sData = (dFHemLine + dBHemline).ToString
                            Call AddTableCells(t, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

                            tr = t.Rows.InsertAfter(iRow)
                            iRow += 1

                            sLabel = "Finished Cb/Hem Length:"
                            ' Length counts FinLength plus Cb, scaled and then converted with
                            ' CInt. With FinLength 40, Cb 22.5 and dUnits 1, CInt(62.5) gives 62.
                            sData = CInt((udtSetting.FinLength + udtMeas.Cb) * udtGlobal.dUnits).ToString
                            Call AddTableCells(t, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

                            If udtStyle.HemlineTreatment > 0 And udtStyle.HemlineTreatment <> 6 Then
                                tr = t.Rows.InsertAfter(iRow)
                                iRow += 1

                                sLabel = "Hemline Treatment Width:"
                                sData = RoundNum(udtSetting.RuffleWidth * udtGlobal.dUnits).ToString
                                Call AddTableCells(t, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

                                tr = t.Rows.InsertAfter(iRow)
                                iRow += 1

                                sLabel = "Total Finished Length:"
                                ' The CInt length plus the rounded ruffle width, so it equals the
                                ' two rows above added together.
                                sData = (CInt((udtSetting.FinLength + udtMeas.Cb) * udtGlobal.dUnits) + RoundNum(udtSetting.RuffleWidth * udtGlobal.dUnits)).ToString
                                Call AddTableCells(t, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)
                            End If

                    End Select

            End Select

            'change cell line style
            t.BeginUpdate()

            ' If no group matched, nothing was written, iRow is 0 and only the empty first row is
            ' restyled.
            iLastRow = iRow
            For iRow = 0 To iLastRow
                For iCol = 0 To iLastCol
                    cll = t.Rows.Item(iRow).Cells.Item(iCol)
                    SetTableCells(cll, 0.3, System.Drawing.Color.White)
                    Call ChangeCellLineStyle(cll, 0)
                Next iCol
            Next iRow

            ' Ends the batch started by BeginUpdate.
            t.EndUpdate()
        Catch myException As System.Exception
            Call GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, myException)
            Exit Sub
        End Try
    End Sub
    '*******************************************************************************************
    'Procedure:  GetFinishedHemWidth
    'Decription:  Add Finished Hem Measurement
    '*******************************************************************************************
    Friend Sub GetFinishedHemWidth(ByRef dFHemLine As Double, ByRef dBHemline As Double)
        ' Returns front and back hem widths through the ByRef parameters, each scaled by dUnits,
        ' doubled and passed through RoundNum. For garment types 1 and 8, the raw hemline globals
        ' are used. Other types first subtract the front or back extension from GetExtensions when
        ' the closure code calls for it.
        Dim dFrontExt As Double
        Dim dBackExt As Double

        'get extension
        Call GetExtensions(dFrontExt, dBackExt)

        'get hem width
        Select Case giGarmentType
            ' Types 1 and 8 use the full hemlines. With gdFHemline 24 and dUnits 1, RoundNum
            ' receives 48.
            Case 1, 8
                dFHemLine = RoundNum(gdFHemline * udtGlobal.dUnits * 2)
                dBHemline = RoundNum(gdBHemline * udtGlobal.dUnits * 2)
            Case Else
                Select Case udtStyle.UClosure
                    ' Front closures 1, 2, 7 and 8 remove the front extension before scaling. With
                    ' gdFHemline 24, extension 2 and dUnits 1, RoundNum receives 22 × 2 = 44; any
                    ' other code uses the full 24 and gives 48.
                    Case 1, 2, 7, 8
                        dFHemLine = RoundNum((gdFHemline - dFrontExt) * udtGlobal.dUnits * 2)
                    Case Else
                        dFHemLine = RoundNum(gdFHemline * udtGlobal.dUnits * 2)
                End Select

                Select Case udtStyle.BClosure
                    ' Back closures 3 and 4 remove the back extension in the same way. Other codes
                    ' keep the full back hemline.
                    Case 3, 4
                        dBHemline = RoundNum((gdBHemline - dBackExt) * udtGlobal.dUnits * 2)
                    Case Else
                        dBHemline = RoundNum(gdBHemline * udtGlobal.dUnits * 2)
                End Select
        End Select
    End Sub

End Module
