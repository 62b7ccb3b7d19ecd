' Builds a Word (OpenXml) yardage report for the current layout in a DevExpress
' RichEditDocumentServer, using the shared layout, material and global settings. YardageTable sets
' the layout and body type text, points the shared doc at the server's document and registers
' styles. It then appends sections in a fixed order: layout summary, styles summary, marker
' details, materials summary, optional notes, material swatch and layout image, each optionally
' preceded by a divider. Every table routine follows one pattern: create a one-row table at the
' document end, widen it to two cells, fetch it again by index, add label/data rows, then format
' every cell. The module fields sLabel and sData are scratch values reused for each row, and
' sLayoutType must be set by YardageTable before StyleSummaryTable reads it.
#Region " Imports "
Imports System.Math

Imports DevExpress.XtraEditors
Imports DevExpress.XtraRichEdit
Imports DevExpress.XtraRichEdit.API.Native

Imports CADEngineCameo.CADGeometryNET
Imports CADEngineCameo.CADLayoutNET
Imports CADEngineCameo.CADMarkerNET

#End Region ' Imports 

''' <summary>
''' Yardage Map Table Sample.
''' </summary>

Module modYardageTables

#Region " Declarations "

    ''' <summary>
    ''' Indent passed to every InsertSectionDivider call; it is always 0.
    ''' </summary>
    Private ReadOnly iIndent As Integer = 0
    ''' <summary>
    ''' Scratch label for the row being added; each table routine overwrites it before every
    ''' AddTableCells call.
    ''' </summary>
    Private sLabel As String
    ''' <summary>
    ''' Scratch value for the row being added, paired with sLabel.
    ''' </summary>
    Private sData As String
    ''' <summary>
    ''' Set by YardageTable from udtLayout.LayoutType and compared with "Graded" and "Client" in
    ''' StyleSummaryTable; while it stays "" neither branch adds rows.
    ''' </summary>
    Private sLayoutType As String = ""
    ''' <summary>
    ''' Body type text shown in the layout table; any BodyType other than 1 or 2 shows as "Women".
    ''' </summary>
    Private sBodyType As String

#End Region ' Declarations

#Region " Yardage Table "

    ' Yardage Table.
    Friend Sub YardageTable(sFileName As String)
        ' Reused first for the swatch path and then for the layout image path.
        Dim sBmpPath As String
        ' Passed to GetReportsFilePath and then used as the folder prefix for the layout image.
        Dim sLayoutPath As String = ""
        Dim sMaterialPath As String = ""
        Try

            ' Only 0, 1 and 2 are mapped; with no Case Else, any other value leaves sLayoutType as
            ' it was from the previous report.
            Select Case udtLayout.LayoutType
                Case 0
                    sLayoutType = "Base"
                Case 1
                    sLayoutType = "Client"
                Case 2
                    sLayoutType = "Graded"
            End Select
            Select Case udtLayout.BodyType
                Case 1
                    sBodyType = "Men"
                Case 2
                    sBodyType = "Children"
                Case Else
                    sBodyType = "Women"
            End Select

            ' The Using block disposes the server at its end, so the shared doc, which points at
            ' its Document, must not be used after the report is built or saved.
            Using rtfServerWord As New DevExpress.XtraRichEdit.RichEditDocumentServer
            doc = rtfServerWord.Document
            ' Inches are set before any table is built; each table routine resets doc.Unit to
            ' Document when it finishes, so later sections run in document units.
            doc.Unit = DevExpress.Office.DocumentUnit.Inch
            Call GetReportsFilePath("Layout", udtFilePaths.CurrPath, sLayoutPath)
            Call GetReportsFilePath("Material", "", sMaterialPath)
            ' Styles are registered before any content is inserted, because later calls refer to
            ' them by name, such as SectionTitle, StepLabel and TableBodyStyle.
            Call AddParagraphStyles()
            Call AddCharacterStyles()
            Call Settings.LoadCompanyInfo()

            ' Each section is a title, one line feed, then its table; this order is the order of
            ' the saved report.
            Call InsertHeader("SectionTitle", 1, 0, "", "Layout Summary")
            Call AppendLineFeedText(1)
            Call LayoutsHeaderTable()

            ' A divider goes before a section only when IncludeSectionDividers is set; the first
            ' section never gets one.
            If udtGuideText.IncludeSectionDividers = True Then
                Call InsertSectionDivider(2, iIndent)
            End If
            Call InsertHeader("SectionTitle", 1, 0, "", "Styles Summary")
            Call AppendLineFeedText(1)
            Call StyleSummaryTable()

            If udtGuideText.IncludeSectionDividers = True Then
                Call InsertSectionDivider(2, iIndent)
            End If
            Call InsertHeader("SectionTitle", 1, 0, "", "Marker Details")
            Call AppendLineFeedText(1)
            Call CreateMarkerCriteriaTable()

            If udtGuideText.IncludeSectionDividers = True Then
                Call InsertSectionDivider(2, iIndent)
            End If

            Call InsertHeader("SectionTitle", 1, 0, "", "Materials Summary")
            Call AppendLineFeedText(1)
            Call CreateMaterialDetailsTable()
            ' The extra line feed after the materials table separates it from the notes or images
            ' that may follow.
            Call AppendLineFeedText(1)

            ' The notes block, with its divider, is added only when the layout has notes; empty
            ' notes add nothing.
            If udtLayout.Notes <> "" Then
                If udtGuideText.IncludeSectionDividers = True Then
                    Call InsertSectionDivider(2, iIndent)
                End If
                Call InsertTextWithLabel("Notes:", "", 0)
                Call AppendIndentedParagraphText(udtLayout.Notes, False)
                Call AppendLineFeedText(1)
            End If
            ' The swatch needs a non-empty image name and an existing file under the material
            ' folder; a missing file adds only the divider.
            If udtMaterial.ImageName <> String.Empty Then
                If udtGuideText.IncludeSectionDividers = True Then
                    Call InsertSectionDivider(2, iIndent)
                End If
                sLabel = "Material Swatch"
                sBmpPath = sMaterialPath & udtMaterial.ImageName
                If FileExists(sBmpPath) = True Then
                    Call PlaceImagesOneWithCaptionWORD(rtfEdit, sBmpPath, sLabel, 8.0, 340, 2)
                End If
            End If

            'add the layout image to this document
            sBmpPath = sLayoutPath & udtLayout.Name & "_Layout.png"
            ' The layout image is located as the layout name plus "_Layout.png" in the layout
            ' folder; the divider is added only when that file exists.
            If FileExists(sBmpPath) = True Then
                If udtGuideText.IncludeSectionDividers = True Then
                    Call InsertSectionDivider(2, iIndent)
                End If
                Call PlaceYardageLayoutImages(sBmpPath, udtLayout.Name)
            End If

            ' With an empty file name the document is built but not saved, and it is discarded
            ' when the Using block ends.
            If sFileName <> "" Then
                rtfServerWord.SaveDocument(sFileName, DocumentFormat.OpenXml)
            End If
            End Using

        Catch excError As Exception
            ' Any exception is reported with this method's name and ends the report, so nothing is
            ' saved.
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, excError)
        End Try

    End Sub

    ' Layout Table.
    Friend Sub LayoutsHeaderTable()
        ' iRow starts at 0 and ends as the index of the last row; iColumn is the last cell index,
        ' so each row has two cells.
        Dim i As Integer
        Dim iRow As Integer
        Dim iColumn As Integer = 1
        Try
            Dim j As Integer
            ' The count is taken before Create so that it equals the index the new table takes
            ' once it is added at the end of the document.
            Dim iTableCount As Integer =
                CType((doc), DevExpress.XtraRichEdit.API.Native.SubDocument).Tables.Count

            ' A 1x1 table is created at the end of the document; the second cell is added below.
            Dim tblTemp As Table = CType((doc), DevExpress.XtraRichEdit.API.Native.SubDocument).
                               Tables.Create(CType((doc), DevExpress.XtraRichEdit.API.Native.SubDocument).Range.End, 1, 1)
            Dim cTempCell As TableCell = Nothing
            Dim rRow As TableRow

            ' Appending a cell makes the row two cells wide (label and value); the table is then
            ' fetched again at index iTableCount.
            tblTemp.Rows(0).Cells.Append()

            ' Get the copied table.
            tblTemp = CType(doc, DevExpress.XtraRichEdit.API.Native.SubDocument).Tables(iTableCount)

            ' Set Column Width.
            Call SetColumnWidth(tblTemp, 5)

            ' Create 1st Row.
            sLabel = "Layout Name:"
            sData = udtLayout.Name
            ' Each later row repeats this step: insert a row after iRow, increment iRow, then fill
            ' it. Five rows leave iRow at 4.
            Call AddTableCells(tblTemp, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

            rRow = tblTemp.Rows.InsertAfter(iRow)
            iRow = iRow + 1

            sLabel = "Date Created:"
            sData = udtLayout.DateSaved
            Call AddTableCells(tblTemp, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

            rRow = tblTemp.Rows.InsertAfter(iRow)
            iRow = iRow + 1
            sLabel = "Units:"
            ' A units text is set only for iUnits 0 and 1.
            Select Case udtGlobal.iUnits
                Case 0
                    sData = "Inches/Yards"
                Case 1
                    sData = "Centimeters/Meters"
            End Select

            Call AddTableCells(tblTemp, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

            rRow = tblTemp.Rows.InsertAfter(iRow)
            iRow = iRow + 1
            sLabel = "Layout Type:"

            sData = sLayoutType
            Call AddTableCells(tblTemp, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

            rRow = tblTemp.Rows.InsertAfter(iRow)
            iRow = iRow + 1
            sLabel = "Body Type:"
            sData = sBodyType
            Call AddTableCells(tblTemp, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

            ' Formatting is batched between BeginUpdate and EndUpdate, and every cell in rows
            ' 0..iRow and columns 0..1 gets the same settings.
            tblTemp.BeginUpdate()

            For i = 0 To iRow
                For j = 0 To iColumn
                    cTempCell = tblTemp.Rows(i).Cells(j)
                    Call SetTableCells(cTempCell, 0.3, System.Drawing.Color.White)
                    Call ChangeCellLineStyle(cTempCell, 0)
                Next j
            Next i

            tblTemp.EndUpdate()
            ' Restores document units after the inch-based table work.
            doc.Unit = DevExpress.Office.DocumentUnit.Document
        Catch excError As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, excError)
        End Try

    End Sub

    ''' <summary>
    ''' Builds the styles table: a count row, one row per style, then size ranges for graded layouts
    ''' or client names for client layouts.
    ''' </summary>
    Private Sub StyleSummaryTable()
        Dim i As Integer
        Dim iRow As Integer
        Dim iColumn As Integer = 1
        Try
            Dim j As Integer
            Dim iTableCount As Integer =
                CType((doc), DevExpress.XtraRichEdit.API.Native.SubDocument).Tables.Count

            Dim tblTemp As Table = CType((doc), DevExpress.XtraRichEdit.API.Native.SubDocument).
                               Tables.Create(CType((doc), DevExpress.XtraRichEdit.API.Native.SubDocument).Range.End, 1, 1)
            Dim cTempCell As TableCell = Nothing
            Dim rRow As TableRow

            tblTemp.Rows(0).Cells.Append()

            ' Get the copied table.
            tblTemp = CType(doc, DevExpress.XtraRichEdit.API.Native.SubDocument).Tables(iTableCount)

            ' Set Column Width.
            Call SetColumnWidth(tblTemp, 5)

            ' Create 1st Row.
            sLabel = "Style Count:"
            sData = udtLayout.StyleCount.ToString
            Call AddTableCells(tblTemp, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

            ' A StyleCount of 0 adds no rows here, so the table has only the count row; a count of
            ' 3 adds rows 1 to 3 and leaves iRow at 3.
            For i = 0 To udtLayout.StyleCount - 1
                rRow = tblTemp.Rows.InsertAfter(iRow)
                iRow = iRow + 1
                sLabel = "Style:"
                sData = udtLayout.StylesList(i)
                Call AddTableCells(tblTemp, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)
            Next
            ' Size-range rows are appended after all style rows, not interleaved with them, using
            ' the same index i into SizesList.
            If sLayoutType = "Graded" Then
                For i = 0 To udtLayout.StyleCount - 1
                    rRow = tblTemp.Rows.InsertAfter(iRow)
                    iRow = iRow + 1

                    sLabel = "Size Range:"
                    sData = udtLayout.SizesList(i)
                    Call AddTableCells(tblTemp, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)
                Next i
            End If

            ' Client rows are added only for styles whose ModuleList entry is 5. The count comes
            ' from giClientCount(i, i) and the names from gsClientList(i, j).
            If sLayoutType = "Client" Then
                For i = 0 To udtLayout.StyleCount - 1
                    If udtLayout.ModuleList(i) = 5 Then
                        For j = 0 To giClientCount(i, i) - 1
                            rRow = tblTemp.Rows.InsertAfter(iRow)
                            iRow = iRow + 1
                            sLabel = "Clients:"
                            sData = gsClientList(i, j)
                            Call AddTableCells(tblTemp, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)
                        Next j
                    End If
                Next i

            End If

            tblTemp.BeginUpdate()

            ' iRow has tracked every inserted row, so this loop formats the whole table however
            ' many style, size or client rows were added.
            For i = 0 To iRow
                For j = 0 To iColumn
                    cTempCell = tblTemp.Rows(i).Cells(j)
                    Call SetTableCells(cTempCell, 0.3, System.Drawing.Color.White)
                    Call ChangeCellLineStyle(cTempCell, 0)
                Next j
            Next i

            tblTemp.EndUpdate()
            doc.Unit = DevExpress.Office.DocumentUnit.Document
        Catch excError As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, excError)
        End Try

    End Sub

    ''' <summary>
    ''' Builds a three-row table with piece count, pieces placed and piece area, using the same
    ''' create, fill and format steps as the other tables.
    ''' </summary>
    Private Sub PatternsSummaryTable()
        Dim i As Integer
        Dim iRow As Integer
        Dim iColumn As Integer = 1
        Try
            Dim j As Integer
            Dim iTableCount As Integer =
                CType((doc), DevExpress.XtraRichEdit.API.Native.SubDocument).Tables.Count

            Dim tblTemp As Table = CType((doc), DevExpress.XtraRichEdit.API.Native.SubDocument).
                               Tables.Create(CType((doc), DevExpress.XtraRichEdit.API.Native.SubDocument).Range.End, 1, 1)
            Dim cTempCell As TableCell = Nothing
            Dim rRow As TableRow

            tblTemp.Rows(0).Cells.Append()

            ' Get the copied table.
            tblTemp = CType(doc, DevExpress.XtraRichEdit.API.Native.SubDocument).Tables(iTableCount)

            ' Set Column Width.
            Call SetColumnWidth(tblTemp, 5)

            ' Create 1st Row.
            sLabel = "Total Piece Count:"
            sData = udtLayout.TotalPieceCount.ToString
            Call AddTableCells(tblTemp, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

            rRow = tblTemp.Rows.InsertAfter(iRow)
            iRow = iRow + 1

            sLabel = "Total Pieces Placed:"
            sData = udtLayout.TotalPlaced.ToString
            Call AddTableCells(tblTemp, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

            rRow = tblTemp.Rows.InsertAfter(iRow)
            iRow = iRow + 1

            sLabel = "Total Piece Area:"
            ' The area is written with default ToString formatting; unlike the widths it is not
            ' rounded or scaled by dUnits.
            sData = udtLayout.TotalPieceArea.ToString
            Call AddTableCells(tblTemp, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

            tblTemp.BeginUpdate()

            For i = 0 To iRow
                For j = 0 To iColumn
                    cTempCell = tblTemp.Rows(i).Cells(j)
                    Call SetTableCells(cTempCell, 0.3, System.Drawing.Color.White)
                    Call ChangeCellLineStyle(cTempCell, 0)
                Next j
            Next i

            tblTemp.EndUpdate()
            doc.Unit = DevExpress.Office.DocumentUnit.Document
        Catch excError As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, excError)
        End Try

    End Sub

    ' Marker Attributes - Layout Length, Layout Width and Total Pieces Placed.
    Friend Sub CreateMarkerCriteriaTable()
        Dim i As Integer
        Dim iRow As Integer
        Dim dLayoutWidth As Double
        Dim iColumn As Integer = 1
        Dim sLayoutLength As String

        Try
            Dim j As Integer
            ' Folded and Center Selvage spreads report double the fabric width, so an FWidth of 30
            ' shows as 60 before unit scaling. The match is an exact string comparison.
            Select Case udtLayout.SpreadType
                Case "Folded", "Center Selvage"
                    dLayoutWidth = udtLayout.FWidth * 2.0
                Case Else
                    dLayoutWidth = udtLayout.FWidth
            End Select

            ' Length in the metric setting is FLength * dUnits * 0.01, rounded to 2 places.
            ' Otherwise FLength / 36 converts inches to yards, so 90 becomes 2.5.
            Select Case udtGlobal.iUnits
                Case 1
                    sLayoutLength = Round(udtLayout.FLength * udtGlobal.dUnits * 0.01, 2).ToString
                Case Else
                    sLayoutLength = Round(udtLayout.FLength / 36.0, 2).ToString
            End Select

            ' Create Table.
            Dim iTableCount As Integer =
                CType((doc), DevExpress.XtraRichEdit.API.Native.SubDocument).Tables.Count

            Dim tblTemp As Table = CType((doc), DevExpress.XtraRichEdit.API.Native.SubDocument).
                               Tables.Create(CType((doc), DevExpress.XtraRichEdit.API.Native.SubDocument).Range.End, 1, 1)
            Dim cTempCell As TableCell = Nothing
            Dim rRow As TableRow

            tblTemp.Rows(0).Cells.Append()

            ' Get the copied table.
            tblTemp = CType(doc, DevExpress.XtraRichEdit.API.Native.SubDocument).Tables(iTableCount)

            ' Set Column Width.
            Call SetColumnWidth(tblTemp, 5)

            ' Create 1st Row.
            sLabel = "Layout Width:"
            ' Width is scaled by dUnits and rounded to RoundUnits places, with no unit suffix,
            ' unlike the length row.
            sData = Round(dLayoutWidth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
            Call AddTableCells(tblTemp, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

            rRow = tblTemp.Rows.InsertAfter(iRow)
            iRow = iRow + 1

            sLabel = "Layout Length:"
            ' The length carries the sYdUnits suffix that matches the conversion chosen above.
            sData = sLayoutLength & " " & udtGlobal.sYdUnits
            Call AddTableCells(tblTemp, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

            rRow = tblTemp.Rows.InsertAfter(iRow)
            iRow = iRow + 1

            sLabel = "Total Patterns to Place:"
            ' The "patterns to place" row shows TotalPieceCount, the same value as the piece
            ' count.
            sData = udtLayout.TotalPieceCount.ToString
            Call AddTableCells(tblTemp, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

            tblTemp.BeginUpdate()

            For i = 0 To iRow
                For j = 0 To iColumn
                    cTempCell = tblTemp.Rows(i).Cells(j)
                    Call SetTableCells(cTempCell, 0.3, System.Drawing.Color.White)
                    Call ChangeCellLineStyle(cTempCell, 0)
                Next j
            Next i

            tblTemp.EndUpdate()
            doc.Unit = DevExpress.Office.DocumentUnit.Document
        Catch excError As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, excError)
        End Try

    End Sub

    ' Material Details.
    Private Sub CreateMaterialDetailsTable()
        Dim i As Integer
        Dim iRow As Integer
        Dim iColumn As Integer = 1
        Dim sCutLength As String
        Try
            Dim j As Integer
            Dim iTableCount As Integer =
                CType((doc), DevExpress.XtraRichEdit.API.Native.SubDocument).Tables.Count

            Dim tblTemp As Table = CType((doc), DevExpress.XtraRichEdit.API.Native.SubDocument).
                               Tables.Create(CType((doc), DevExpress.XtraRichEdit.API.Native.SubDocument).Range.End, 1, 1)
            Dim cTempCell As TableCell = Nothing
            Dim rRow As TableRow

            tblTemp.Rows(0).Cells.Append()

            ' Get the copied table.
            tblTemp = CType(doc, DevExpress.XtraRichEdit.API.Native.SubDocument).Tables(iTableCount)

            ' Set Column Width.
            Call SetColumnWidth(tblTemp, 5)

            ' Material name, group, spread type and selvage rows appear only when both length and
            ' width are positive; otherwise row 0 stays blank.
            If udtLayout.FLength > 0.0 And udtLayout.FWidth > 0.0 Then

                Select Case udtGlobal.iUnits
                    Case 1
                        sCutLength = Round(udtLayout.FLength * udtGlobal.dUnits * 0.01, 2).ToString
                    Case Else
                        sCutLength = Round(udtLayout.FLength / 36.0, 2).ToString
                End Select

                ' Create 1st Row.
                sLabel = "Material Name:"
                sData = udtLayout.MaterialName
                Call AddTableCells(tblTemp, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

                rRow = tblTemp.Rows.InsertAfter(iRow)
                iRow = iRow + 1

                sLabel = "Material Group:"
                sData = udtLayout.MaterialGroup
                Call AddTableCells(tblTemp, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

                rRow = tblTemp.Rows.InsertAfter(iRow)
                iRow = iRow + 1

                sLabel = "Spread Type:"
                sData = udtLayout.SpreadType
                Call AddTableCells(tblTemp, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

                ' A selvage row is added only for a positive value, scaled and rounded the same
                ' way as the layout width.
                If udtLayout.TopSelvage > 0.0 Then
                    rRow = tblTemp.Rows.InsertAfter(iRow)
                    iRow = iRow + 1
                    sLabel = "Top Selvage:"
                    sData = Round(udtLayout.TopSelvage * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                    Call AddTableCells(tblTemp, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)
                End If

                If udtLayout.BottomSelvage > 0.0 Then
                    rRow = tblTemp.Rows.InsertAfter(iRow)
                    iRow = iRow + 1
                    sLabel = "Bottom Selvage:"
                    sData = Round(udtLayout.BottomSelvage * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                    Call AddTableCells(tblTemp, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)
                End If

            End If

            ' The stripe/plaid row does not depend on the size check above; it follows whatever
            ' row iRow points to.
            If udtMaterial.StripePlaidName <> String.Empty Then
                rRow = tblTemp.Rows.InsertAfter(iRow)
                iRow = iRow + 1
                sLabel = "Stripe/Plaid:"
                sData = udtMaterial.StripePlaidName
                Call AddTableCells(tblTemp, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            tblTemp.BeginUpdate()

            ' Formatting covers rows 0..iRow, including a blank row 0 when the size check failed.
            For i = 0 To iRow
                For j = 0 To iColumn
                    cTempCell = tblTemp.Rows(i).Cells(j)
                    Call SetTableCells(cTempCell, 0.3, System.Drawing.Color.White)
                    Call ChangeCellLineStyle(cTempCell, 0)
                Next j
            Next i

            tblTemp.EndUpdate()
            ' Restores document units so that later sections are not laid out in inches.
            doc.Unit = DevExpress.Office.DocumentUnit.Document
        Catch excError As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, excError)
        End Try

    End Sub

#End Region ' Yardage Table

End Module
