' modPMKSummaryTables routines of modPMKSummaryTables.vb that 013 also compile (linked).
Imports DevExpress.XtraRichEdit.API.Native

Partial Module modPMKSummaryTables

    ''' <summary>
    ''' Appends a two-column label/value table to the end of the document. The rows that follow
    ''' Garment Type and Style depend on which corset style is set. Each measurement is multiplied
    ''' by udtGlobal.dUnits before it is written.
    ''' </summary>
    Friend Sub PMBCorsetsTable()

        ' This is the last column index, so the formatting loop covers columns 0 and 1.
        Const iNumCols As Integer = 1
        Dim iRows As Integer
        Dim iCols As Integer
        Dim iRow As Integer = 0

        Try

            Dim iElementCount As Integer = doc.Tables.Count
            'This initiates the table formulation; it must be one row and 2 columns wide.
            Dim oTable As Table = doc.Tables.Create(doc.Range.End, 1, 1)

            Dim oTableCell As TableCell = Nothing

            ' Row 0 is created with a single cell, so a second cell is appended to give the label
            ' and value columns.
            oTable.Rows(0).Cells.Append()

            oTable = doc.Tables(iElementCount)

            SetColumnWidth(oTable, 4) 'set col width relative to font height
            sLabel = "Garment Type:"
            sData = "Blouse"
            ' The Garment Type value is always the fixed text "Blouse", whatever the style is.
            AddTableCells(oTable, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

            ' Every row after the first inserts a row after iRow and then increments iRow, so iRow
            ' always indexes the last row.
            Dim otempTableRow As TableRow = oTable.Rows.InsertAfter(iRow)
            iRow += 1
            sLabel = "Style:"
            sData = udtStyleText.UStyle
            AddTableCells(oTable, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

            Select Case udtStyleText.UStyle
                Case "16th Early Corset 1", "16th Early Corset 2", "16th Late Corset", "17th Corset 1", "17th Corset 2", "18th Corset"
                    otempTableRow = oTable.Rows.InsertAfter(iRow)
                    iRow += 1
                    sLabel = "Front Neckline Depth:"
                    ' Stored settings are converted by dUnits before rounding; for example, a
                    ' depth of 2.5 with a dUnits of 2.54 gives 6.35.
                    sData = RoundNum(udtSetting.FNeckDepth * udtGlobal.dUnits).ToString
                    AddTableCells(oTable, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)
            End Select

            Select Case udtStyleText.UStyle
                Case "16th Late Corset", "17th Corset 2"
                    otempTableRow = oTable.Rows.InsertAfter(iRow)
                    iRow += 1
                    sLabel = "Back Neckline Depth:"
                    sData = RoundNum(udtSetting.BNeckDepth * udtGlobal.dUnits).ToString
                    AddTableCells(oTable, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)
            End Select

            Select Case udtStyleText.UStyle
                Case "Corset"
                    otempTableRow = oTable.Rows.InsertAfter(iRow)
                    iRow += 1
                    sLabel = "Neckline Width:"
                    sData = RoundNum(udtSetting.NeckWidth * udtGlobal.dUnits).ToString
                    AddTableCells(oTable, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)
            End Select

            Select Case udtStyleText.UStyle
                Case "16th Early Corset 1", "16th Early Corset 2", "16th Late Corset", "17th Corset 1", "17th Corset 2", "18th Corset", "Bustier"
                    otempTableRow = oTable.Rows.InsertAfter(iRow)
                    iRow += 1
                    sLabel = "Side/Arm Point:"
                    sData = RoundNum(udtSetting.SideArmPoint * udtGlobal.dUnits).ToString
                    AddTableCells(oTable, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

                    otempTableRow = oTable.Rows.InsertAfter(iRow)
                    iRow += 1
                    sLabel = "Side/Waist Point:"
                    sData = RoundNum(udtSetting.SideWaistPoint * udtGlobal.dUnits).ToString
                    AddTableCells(oTable, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)
            End Select

            Select Case udtStyleText.UStyle
                Case "Bustier"
                    otempTableRow = oTable.Rows.InsertAfter(iRow)
                    iRow += 1
                    sLabel = "Side/Hip Point:"
                    sData = RoundNum(udtSetting.SideHipPoint * udtGlobal.dUnits).ToString
                    AddTableCells(oTable, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

                    otempTableRow = oTable.Rows.InsertAfter(iRow)
                    iRow += 1
                    sLabel = "Length:"
                    ' Length is FinLength plus Cb, and CInt rounds it to a whole number with
                    ' banker's rounding: 12.5 becomes 12 and 13.5 becomes 14.
                    sData = CInt((udtSetting.FinLength + udtMeas.Cb) * udtGlobal.dUnits).ToString
                    AddTableCells(oTable, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

            End Select

            Select Case udtStyleText.UStyle
                ' These four styles list only the front waist depth, 18th Corset lists both the
                ' front and back depths, and every other style lists neither.
                Case "16th Early Corset 1", "16th Early Corset 2", "16th Late Corset", "17th Corset 1"
                    otempTableRow = oTable.Rows.InsertAfter(iRow)
                    iRow += 1
                    sLabel = "Cf/Waist Depth:"
                    sData = RoundNum(udtSetting.CfWaistDepth * udtGlobal.dUnits).ToString
                    AddTableCells(oTable, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)
                Case "18th Corset"
                    otempTableRow = oTable.Rows.InsertAfter(iRow)
                    iRow += 1
                    sLabel = "Cf/Waist Depth:"
                    sData = RoundNum(udtSetting.CfWaistDepth * udtGlobal.dUnits).ToString
                    AddTableCells(oTable, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

                    otempTableRow = oTable.Rows.InsertAfter(iRow)
                    iRow += 1
                    sLabel = "Cb/Waist Depth:"
                    sData = RoundNum(udtSetting.CbWaistDepth * udtGlobal.dUnits).ToString
                    AddTableCells(oTable, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)
            End Select

            ' The formatting is wrapped in BeginUpdate and EndUpdate so the table is updated as
            ' one batch.
            oTable.BeginUpdate()
            'This formats the table element within the document
            For iRows = 0 To iRow
                ' Because iRow is the last row index and iNumCols is the last column index, every
                ' cell is given a white 0.3 setting and line style 0.
                For iCols = 0 To iNumCols
                    oTableCell = oTable.Rows(iRows).Cells(iCols)
                    SetTableCells(oTableCell, 0.3F, Color.White)
                    ChangeCellLineStyle(oTableCell, 0)
                Next
            Next
            oTable.EndUpdate()
        Catch ex As Exception

            ' An error is reported by name, and any rows already added stay in the document.
            Const sProcName As String = NameOf(PMBCorsetsTable)
            GeneralError(sProcName, ex)

        End Try

    End Sub

End Module
