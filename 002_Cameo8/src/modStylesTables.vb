''' <summary>
''' Appends label and value tables describing the current udtStyle to the end of the shared
''' rich-edit document doc. Each routine creates a one-cell table, appends a second cell to make two
''' columns, fetches the table again by index and sets the column width. It then fills one row at a
''' time with AddTableCells at iInsertRow, inserting the next row only once a further pair is to be
''' written, so no empty trailing row is left. A final pass between BeginUpdate and EndUpdate
''' formats every cell with SetTableCells and ChangeCellLineStyle. Errors go to GeneralError with
''' the method name.
''' </summary>
Module modStylesTables

    ''' <summary>
    ''' Scratch values shared by both routines; each is overwritten before every AddTableCells call.
    ''' </summary>
    Dim sLabel As String
    Dim sData As String

    Friend Sub CreateStylesHeaderTable()
        Dim iEndRow As Integer
        Dim iEndCol As Integer = 1
        Dim iInsertRow As Integer
        Dim iCol As Integer
        Dim p As DevExpress.XtraRichEdit.API.Native.TableCell = Nothing
        Dim tbl As DevExpress.XtraRichEdit.API.Native.Table
        Dim row As DevExpress.XtraRichEdit.API.Native.TableRow
        Dim tNum As Integer
        ' This call runs before the Try, so an exception from GetBodyType is not handled by this
        ' routine's Catch.
        Dim sBodyType As String = GetBodyType()

        Try
            ' insert empty table at end of document
            tNum = doc.Tables.Count

            tbl = doc.Tables.Create(doc.Range.End, 1, 1)
            ' The appended cell gives the table two columns, label then value, which matches
            ' iEndCol = 1.
            tbl.Rows(0).Cells.Append()
            tbl = doc.Tables(tNum)

            SetColumnWidth(tbl, 5.0)

            ' The style name row appears only when a name exists; otherwise Body Type becomes row
            ' 0.
            If udtStyle.StyleName <> "" Then
                sLabel = "Style Name:"
                sData = udtStyle.StyleName
                AddTableCells(tbl, iInsertRow, "StepLabel", "TableBodyStyle", sLabel, sData)
                ' The next row is inserted before iInsertRow advances, so AddTableCells always
                ' writes into an existing row.
                row = tbl.Rows.InsertAfter(iInsertRow)
                iInsertRow = iInsertRow + 1
            End If

            sLabel = "Body Type:"
            sData = sBodyType
            AddTableCells(tbl, iInsertRow, "StepLabel", "TableBodyStyle", sLabel, sData)
            row = tbl.Rows.InsertAfter(iInsertRow)
            iInsertRow = iInsertRow + 1

            sLabel = "Garment Type:"
            sData = udtStyle.sGarmentType
            AddTableCells(tbl, iInsertRow, "StepLabel", "TableBodyStyle", sLabel, sData)
            row = tbl.Rows.InsertAfter(iInsertRow)
            iInsertRow = iInsertRow + 1

            sLabel = "Season:"
            sData = udtStyle.Season
            AddTableCells(tbl, iInsertRow, "StepLabel", "TableBodyStyle", sLabel, sData)
            row = tbl.Rows.InsertAfter(iInsertRow)
            iInsertRow = iInsertRow + 1

            sLabel = "Date Created:"
            sData = udtStyle.DateCreated
            AddTableCells(tbl, iInsertRow, "StepLabel", "TableBodyStyle", sLabel, sData)

            ' The size range row and the row before it are added only when a size range exists;
            ' otherwise Active follows Date Created directly.
            If udtStyle.SizeRange <> "" Then
                row = tbl.Rows.InsertAfter(iInsertRow)
                iInsertRow = iInsertRow + 1

                sLabel = "Size Range:"
                sData = udtStyle.SizeRange
                AddTableCells(tbl, iInsertRow, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            row = tbl.Rows.InsertAfter(iInsertRow)
            iInsertRow = iInsertRow + 1

            sLabel = "Active:"
            sData = GetYesNo(udtStyle.StyleActive)
            AddTableCells(tbl, iInsertRow, "StepLabel", "TableBodyStyle", sLabel, sData)

            tbl.BeginUpdate()
            ' iInsertRow now indexes the last filled row, so the loop formats every row. Example:
            ' with every field set, the rows are 0 to 6; with no style name and no size range,
            ' they are 0 to 4.
            iEndRow = iInsertRow
            For iRow = 0 To iEndRow
                For iCol = 0 To iEndCol
                    p = tbl.Rows(iRow).Cells(iCol)
                    SetTableCells(p, 0.3, Color.White)
                    ChangeCellLineStyle(p, 0)
                Next iCol
            Next iRow
            tbl.EndUpdate()
        Catch ex As Exception
            Dim st As String = Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(st, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Builds a fixed six-row table with a narrower 4.0 column width, showing Yes or No for each
    ''' sheet or record flag on udtStyle.
    ''' </summary>
    Friend Sub CreateStyleRecordTable()
        Dim iEndRow As Integer
        Dim iEndCol As Integer = 1
        Dim iInsertRow As Integer
        Dim iCol As Integer
        Dim p As DevExpress.XtraRichEdit.API.Native.TableCell = Nothing
        Dim tbl As DevExpress.XtraRichEdit.API.Native.Table
        Dim row As DevExpress.XtraRichEdit.API.Native.TableRow
        Dim tNum As Integer
        Dim sBodyType As String = GetBodyType()

        Try
            ' insert empty table at end of document
            tNum = doc.Tables.Count

            tbl = doc.Tables.Create(doc.Range.End, 1, 1)
            tbl.Rows(0).Cells.Append()
            tbl = doc.Tables(tNum)

            SetColumnWidth(tbl, 4.0)


            ' Unlike the header table, every row here is unconditional, so the row indices are
            ' always 0 to 5.
            sLabel = "Style Schedule:"
            sData = GetYesNo(udtStyle.Schedule)
            AddTableCells(tbl, iInsertRow, "StepLabel", "TableBodyStyle", sLabel, sData)

            row = tbl.Rows.InsertAfter(iInsertRow)
            iInsertRow = iInsertRow + 1

            sLabel = "Pattern Sheet:"
            sData = GetYesNo(udtStyle.PatternSheet)
            AddTableCells(tbl, iInsertRow, "StepLabel", "TableBodyStyle", sLabel, sData)

            row = tbl.Rows.InsertAfter(iInsertRow)
            iInsertRow = iInsertRow + 1

            sLabel = "Specification Sheet:"
            sData = GetYesNo(udtStyle.SpecSheet)
            AddTableCells(tbl, iInsertRow, "StepLabel", "TableBodyStyle", sLabel, sData)

            row = tbl.Rows.InsertAfter(iInsertRow)
            iInsertRow = iInsertRow + 1

            sLabel = "Sewing Specification Sheet:"
            sData = GetYesNo(udtStyle.SewingSpecSheet)
            AddTableCells(tbl, iInsertRow, "StepLabel", "TableBodyStyle", sLabel, sData)

            row = tbl.Rows.InsertAfter(iInsertRow)
            iInsertRow = iInsertRow + 1

            sLabel = "Pattern Specification Sheet:"
            sData = GetYesNo(udtStyle.PatternSpecSheet)
            AddTableCells(tbl, iInsertRow, "StepLabel", "TableBodyStyle", sLabel, sData)

            row = tbl.Rows.InsertAfter(iInsertRow)
            iInsertRow = iInsertRow + 1

            sLabel = "Cost Sheet:"
            sData = GetYesNo(udtStyle.CostSheet)
            AddTableCells(tbl, iInsertRow, "StepLabel", "TableBodyStyle", sLabel, sData)

            tbl.BeginUpdate()
            ' iEndRow is always 5 here, because there are six rows with an insert between each
            ' pair.
            iEndRow = iInsertRow
            For iRow = 0 To iEndRow
                For iCol = 0 To iEndCol
                    p = tbl.Rows(iRow).Cells(iCol)
                    SetTableCells(p, 0.3, Color.White)
                    ChangeCellLineStyle(p, 0)
                Next iCol
            Next iRow
            tbl.EndUpdate()
        Catch ex As Exception
            Dim st As String = Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(st, ex)
        End Try

    End Sub

End Module
