''' <summary>
''' Builds two-column label/value tables at the end of the shared rich-edit document doc, reporting
''' sloper settings held in udtSetting. Each routine follows the same sequence: note the current
''' table count, create a 1x1 table at the document end, append a second cell, fetch the table back
''' by the noted index, set its column width, fill rows, then restyle every cell between BeginUpdate
''' and EndUpdate. Rows are added by inserting after the current last row, advancing rowIndex, and
''' passing the module fields sLabel and sData to AddTableCells. Dart settings are scaled by
''' udtGlobal.dUnits and passed through RoundNum, while arm, neck and crotch settings are printed as
''' signed click counts.
''' </summary>
Module modPMBSloperTables

    ''' <summary>
    ''' Label text for the row being written. It is module-level and shared by all four routines, so
    ''' each routine overwrites it just before every AddTableCells call instead of relying on an
    ''' earlier value.
    ''' </summary>
    Private sLabel As String
    ''' <summary>
    ''' Value text for the row being written, paired with sLabel. It is likewise overwritten before
    ''' each AddTableCells call in every routine of this module.
    ''' </summary>
    Private sData As String

    ''' <summary>
    ''' Writes the dart settings for the current garment style, chosen by udtStyleText.UStyle, as
    ''' label/value rows. Unlike the three shape tables, the first value goes straight into row 0,
    ''' and only later rows are inserted. The row count therefore depends on the style and on the
    ''' divider option.
    ''' </summary>
    Friend Sub SloperDartsSettingsTable()

        ' create a table to accept the formated taxt
        Dim TableIndex As Integer
        Dim rowIndex As Integer
        Dim columnIndex As Integer

        Dim oNewRow As DevExpress.XtraRichEdit.API.Native.TableRow

        Dim newTable As DevExpress.XtraRichEdit.API.Native.Table
        Dim tableRowCount As Integer
        ' Used as an inclusive upper bound in the styling loop, so columns 0 and 1 are visited.
        ' This matches the one cell from Create plus the one appended below.
        Dim tableColCount As Integer = 1

        Try

            ' The count is read before the table is created, so it equals the index the new table
            ' should have in doc.Tables once it is added at the end of the document.
            TableIndex = doc.Tables.Count

            ' Inserted at the end of the document's range, so it should be the last table in
            ' doc.Tables. That is what makes the index lookup below land on it.
            newTable = doc.Tables.Create(doc.Range.End, 1, 1)

            Dim newTableCell As DevExpress.XtraRichEdit.API.Native.TableCell = Nothing

            ' create the cells for the 1X1 table
            newTable.Rows(0).Cells.Append()

            ' Get the new Table 
            newTable = doc.Tables(TableIndex)
            ' The lookup by TableIndex just above replaces the reference returned by Create, so
            ' everything that follows, including SetColumnWidth, works on the table as it sits in
            ' doc.Tables, which now has two cells in row 0.
            SetColumnWidth(newTable, 4)

            ' Only the listed style names produce rows. For any other style nothing is written,
            ' rowIndex stays 0, and the styling loop still formats the single empty two-cell row.
            Select Case udtStyleText.UStyle

                ' Fills rows 0 through 8, which makes 9 rows, or 10 rows when the divider row is
                ' included after the back dart position.
                Case "Fitting Dress"

                    sLabel = "Dart Pt Vertical:"
                    ' Each measurement is multiplied by udtGlobal.dUnits before rounding. For
                    ' example, a DartPtVert of 1.5 with dUnits of 2 passes 3.0 to RoundNum, and
                    ' that result's ToString becomes the value cell.
                    sData = RoundNum(udtSetting.DartPtVert * udtGlobal.dUnits).ToString
                    AddTableCells(newTable, rowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                    ' InsertAfter(rowIndex) adds a row below the current last row, and the
                    ' increment then makes rowIndex point at that new row. rowIndex therefore
                    ' always equals the index of the last row, which the styling loop relies on.
                    oNewRow = newTable.Rows.InsertAfter(rowIndex)
                    rowIndex += 1
                    sLabel = "Dart Pt Horizontal:"
                    sData = RoundNum(udtSetting.DartPtHorz * udtGlobal.dUnits).ToString
                    AddTableCells(newTable, rowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                    oNewRow = newTable.Rows.InsertAfter(rowIndex)
                    rowIndex += 1
                    sLabel = "Dart Override:"
                    sData = RoundNum(udtSetting.DartOverride * udtGlobal.dUnits).ToString
                    AddTableCells(newTable, rowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                    oNewRow = newTable.Rows.InsertAfter(rowIndex)
                    rowIndex += 1
                    sLabel = "First Back Dart Position:"
                    sData = RoundNum(udtSetting.BTorsoDartPosition * udtGlobal.dUnits).ToString
                    AddTableCells(newTable, rowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                    ' The optional divider row uses TableCellDividerStyle for both cells and
                    ' carries dash text instead of a measurement. It shifts every later row down
                    ' by one.
                    If udtGuideText.IncludeImageDividers Then
                        oNewRow = newTable.Rows.InsertAfter(rowIndex)
                        rowIndex += 1
                        sLabel = "-----"
                        sData = "------"
                        ' Both style names are the same here, so the label and value cells of the
                        ' divider look alike.
                        AddTableCells(newTable, rowIndex, "TableCellDividerStyle", "TableCellDividerStyle", sLabel, sData)
                    End If

                    oNewRow = newTable.Rows.InsertAfter(rowIndex)
                    rowIndex += 1
                    sLabel = "Upper Front Dart Length:"
                    sData = RoundNum(udtSetting.UFDartLength * udtGlobal.dUnits).ToString
                    AddTableCells(newTable, rowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                    oNewRow = newTable.Rows.InsertAfter(rowIndex)
                    rowIndex += 1
                    sLabel = "Lower Front Dart Length:"
                    sData = RoundNum(udtSetting.LFDartLength * udtGlobal.dUnits).ToString
                    AddTableCells(newTable, rowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                    oNewRow = newTable.Rows.InsertAfter(rowIndex)
                    rowIndex += 1
                    sLabel = "Upper Back Dart Length:"
                    sData = RoundNum(udtSetting.UBDartLength * udtGlobal.dUnits).ToString
                    AddTableCells(newTable, rowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                    oNewRow = newTable.Rows.InsertAfter(rowIndex)
                    rowIndex += 1
                    sLabel = "Lower Back Dart Length:"
                    sData = RoundNum(udtSetting.LBDartLength * udtGlobal.dUnits).ToString
                    AddTableCells(newTable, rowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                    oNewRow = newTable.Rows.InsertAfter(rowIndex)
                    rowIndex += 1
                    sLabel = "Back Shoulder Dart Length:"
                    sData = RoundNum(udtSetting.BShoulderDartLength * udtGlobal.dUnits).ToString
                    AddTableCells(newTable, rowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                ' A shorter list than Fitting Dress with the same first row handling. It gives
                ' rows 0 through 4, or 0 through 5 with the divider, so 5 or 6 rows.
                Case "Strapless Fitting Dress"
                    sLabel = "Dart Pt Vertical:"
                    sData = RoundNum(udtSetting.DartPtVert * udtGlobal.dUnits).ToString
                    AddTableCells(newTable, rowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                    oNewRow = newTable.Rows.InsertAfter(rowIndex)
                    rowIndex += 1
                    sLabel = "Dart Pt Horizontal:"
                    sData = RoundNum(udtSetting.DartPtHorz * udtGlobal.dUnits).ToString
                    AddTableCells(newTable, rowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                    oNewRow = newTable.Rows.InsertAfter(rowIndex)
                    rowIndex += 1
                    sLabel = "First Back Dart Position:"
                    sData = RoundNum(udtSetting.BTorsoDartPosition * udtGlobal.dUnits).ToString
                    AddTableCells(newTable, rowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                    If udtGuideText.IncludeImageDividers Then
                        oNewRow = newTable.Rows.InsertAfter(rowIndex)
                        rowIndex += 1
                        sLabel = "-----"
                        sData = "------"
                        AddTableCells(newTable, rowIndex, "TableCellDividerStyle", "TableCellDividerStyle", sLabel, sData)
                    End If

                    oNewRow = newTable.Rows.InsertAfter(rowIndex)
                    rowIndex += 1
                    sLabel = "Lower Front Dart Length:"
                    sData = RoundNum(udtSetting.LFDartLength * udtGlobal.dUnits).ToString
                    AddTableCells(newTable, rowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                    oNewRow = newTable.Rows.InsertAfter(rowIndex)
                    rowIndex += 1
                    sLabel = "Lower Back Dart Length:"
                    sData = RoundNum(udtSetting.LBDartLength * udtGlobal.dUnits).ToString
                    AddTableCells(newTable, rowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                ' Both styles share one branch of four rows (0 through 3). The front and back dart
                ' lengths are read from LFDartLength and LBDartLength, the same fields the dress
                ' branches label as lower front and lower back lengths.
                Case "Fitting Skirt", "Fitting Pants"

                    sLabel = "Front Dart Position:"
                    sData = RoundNum(udtSetting.FDartPosition * udtGlobal.dUnits).ToString
                    AddTableCells(newTable, rowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                    oNewRow = newTable.Rows.InsertAfter(rowIndex)
                    rowIndex += 1
                    sLabel = "Back Dart Position:"
                    sData = RoundNum(udtSetting.BDartPosition * udtGlobal.dUnits).ToString
                    AddTableCells(newTable, rowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                    oNewRow = newTable.Rows.InsertAfter(rowIndex)
                    rowIndex += 1
                    sLabel = "Front Dart Length:"
                    sData = RoundNum(udtSetting.LFDartLength * udtGlobal.dUnits).ToString
                    AddTableCells(newTable, rowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                    oNewRow = newTable.Rows.InsertAfter(rowIndex)
                    rowIndex += 1
                    sLabel = "Back Dart Length:"
                    sData = RoundNum(udtSetting.LBDartLength * udtGlobal.dUnits).ToString
                    AddTableCells(newTable, rowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

            End Select

            ' Formatting every cell between BeginUpdate and EndUpdate lets the table apply the
            ' changes as one batch instead of after each cell.
            newTable.BeginUpdate()

            ' rowIndex is the index of the last row, so looping from 0 to it inclusive covers
            ' every row. For example, a Fitting Dress without dividers ends with rowIndex 8 and
            ' styles rows 0 through 8, each with columns 0 and 1.
            tableRowCount = rowIndex
            For tableRow As Integer = 0 To tableRowCount
                For columnIndex = 0 To tableColCount
                    newTableCell = newTable.Rows(tableRow).Cells(columnIndex)
                    ' Each cell gets the same arguments, 0.3 and white, followed by
                    ' ChangeCellLineStyle with 0, so every row in the table is formatted the same
                    ' way.
                    SetTableCells(newTableCell, 0.3F, Color.White)
                    ChangeCellLineStyle(newTableCell, 0)
                Next
            Next

            newTable.EndUpdate()

        Catch ex As Exception
            ' The method name is taken by reflection and passed to GeneralError with the
            ' exception. A table created before the failure is not removed, so a partly filled
            ' table can remain in doc.
            Dim sAction As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(sAction, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Reports four front and back armhole adjustments as click counts. Each is a signed number
    ''' whose sign picks the direction word in the label and whose zero value gets a combined
    ''' Up/Down or Left/Right label.
    ''' </summary>
    Friend Sub ArmShapeTable()

        ' create a table to accept the formated taxt
        Dim TableIndex As Integer
        Dim rowIndex As Integer
        Dim columnIndex As Integer

        Dim oNewRow As DevExpress.XtraRichEdit.API.Native.TableRow

        Dim newTable As DevExpress.XtraRichEdit.API.Native.Table
        Dim tableRowCount As Integer
        Dim tableColCount As Integer = 1

        Try

            TableIndex = doc.Tables.Count

            newTable = doc.Tables.Create(doc.Range.End, 1, 1)

            Dim newTableCell As DevExpress.XtraRichEdit.API.Native.TableCell = Nothing

            ' create the cells for the 1X1 table
            newTable.Rows(0).Cells.Append()

            ' Get the new Table 
            newTable = doc.Tables(TableIndex)
            ' Uses the same create, append, fetch-by-index and width sequence as the dart table,
            ' so it relies on the same index assumption.
            SetColumnWidth(newTable, 4)

            ' Three-way choice on the sign. A positive value uses the Up label, a negative one the
            ' Down label, and zero the Up/Down label with a fixed "0 clicks".
            If udtSetting.FChestLevel <> 0 Then

                If udtSetting.FChestLevel > 0 Then
                    ' In this table the first step is an insert, so row 0 gets no text, and the
                    ' four settings land in rows 1 through 4. rowIndex ends at 4 whichever
                    ' branches run.
                    oNewRow = newTable.Rows.InsertAfter(rowIndex)
                    rowIndex += 1
                    sLabel = "Front Armhole Up:"
                    ' The raw setting is concatenated without unit scaling or RoundNum, and its
                    ' sign is kept. For example, -3 would produce "Front Armhole Down:" with "-3
                    ' clicks".
                    sData = udtSetting.FChestLevel & " clicks"
                    AddTableCells(newTable, rowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
                Else
                    oNewRow = newTable.Rows.InsertAfter(rowIndex)
                    rowIndex += 1
                    sLabel = "Front Armhole Down:"
                    sData = udtSetting.FChestLevel & " clicks"
                    AddTableCells(newTable, rowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
                End If
            Else
                oNewRow = newTable.Rows.InsertAfter(rowIndex)
                rowIndex += 1
                sLabel = "Front Armhole Up/Down:"
                sData = "0 clicks"
                AddTableCells(newTable, rowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            ' For the front width, a positive value is labelled Left and a negative value Right.
            If udtSetting.FChestWidth <> 0 Then
                If udtSetting.FChestWidth > 0 Then
                    oNewRow = newTable.Rows.InsertAfter(rowIndex)
                    rowIndex += 1
                    sLabel = "Front Armhole Left:"
                    sData = udtSetting.FChestWidth & " clicks"
                    AddTableCells(newTable, rowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
                Else
                    oNewRow = newTable.Rows.InsertAfter(rowIndex)
                    rowIndex += 1
                    sLabel = "Front Armhole Right:"
                    sData = udtSetting.FChestWidth & " clicks"
                    AddTableCells(newTable, rowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
                End If
            Else
                oNewRow = newTable.Rows.InsertAfter(rowIndex)
                rowIndex += 1
                sLabel = "Front Armhole Left/Right:"
                sData = "0 clicks"
                AddTableCells(newTable, rowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            If udtSetting.BChestLevel <> 0 Then
                If udtSetting.BChestLevel > 0 Then
                    oNewRow = newTable.Rows.InsertAfter(rowIndex)
                    rowIndex += 1
                    sLabel = "Back Armhole Up:"
                    sData = udtSetting.BChestLevel & " clicks"
                    AddTableCells(newTable, rowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
                Else
                    oNewRow = newTable.Rows.InsertAfter(rowIndex)
                    rowIndex += 1
                    sLabel = "Back Armhole Down:"
                    sData = udtSetting.BChestLevel & " clicks"
                    AddTableCells(newTable, rowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
                End If
            Else
                oNewRow = newTable.Rows.InsertAfter(rowIndex)
                rowIndex += 1
                sLabel = "Back Armhole Up/Down:"
                sData = "0 clicks"
                AddTableCells(newTable, rowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            ' For the back width the mapping is the reverse of the front: a positive value is
            ' labelled Right and a negative value Left.
            If udtSetting.BChestWidth <> 0 Then
                If udtSetting.BChestWidth > 0 Then
                    oNewRow = newTable.Rows.InsertAfter(rowIndex)
                    rowIndex += 1
                    sLabel = "Back Armhole Right:"
                    sData = udtSetting.BChestWidth & " clicks"
                    AddTableCells(newTable, rowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
                Else
                    oNewRow = newTable.Rows.InsertAfter(rowIndex)
                    rowIndex += 1
                    sLabel = "Back Armhole Left:"
                    sData = udtSetting.BChestWidth & " clicks"
                    AddTableCells(newTable, rowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
                End If
            Else
                oNewRow = newTable.Rows.InsertAfter(rowIndex)
                rowIndex += 1
                sLabel = "Back Armhole Left/Right "
                sData = "0 clicks"
                AddTableCells(newTable, rowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            newTable.BeginUpdate()

            ' rowIndex is always 4 here, so rows 0 through 4 are styled, including the row 0 that
            ' holds no text, each across columns 0 and 1.
            tableRowCount = rowIndex
            For tableRow As Integer = 0 To tableRowCount
                For columnIndex = 0 To tableColCount
                    newTableCell = newTable.Rows(tableRow).Cells(columnIndex)
                    SetTableCells(newTableCell, 0.3F, Color.White)
                    ChangeCellLineStyle(newTableCell, 0)
                Next
            Next

            newTable.EndUpdate()

        Catch ex As Exception
            ' As in the dart table, the error is reported with this method's name, and a table
            ' that was already created stays in the document.
            Dim sAction As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(sAction, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Same layout as the armhole table, but for front and back neck height and width. The result
    ''' is always an empty row 0 followed by four signed click-count rows.
    ''' </summary>
    Friend Sub NeckShapeTable()

        ' create a table to accept the formated taxt
        Dim TableIndex As Integer
        Dim rowIndex As Integer
        Dim columnIndex As Integer

        Dim oNewRow As DevExpress.XtraRichEdit.API.Native.TableRow

        Dim newTable As DevExpress.XtraRichEdit.API.Native.Table
        Dim tableRowCount As Integer
        Dim tableColCount As Integer = 1

        Try

            TableIndex = doc.Tables.Count

            newTable = doc.Tables.Create(doc.Range.End, 1, 1)

            Dim newTableCell As DevExpress.XtraRichEdit.API.Native.TableCell = Nothing

            ' create the cells for the 1X1 table
            newTable.Rows(0).Cells.Append()

            ' Get the new Table 
            newTable = doc.Tables(TableIndex)
            SetColumnWidth(newTable, 4)

            ' For example, an FNeckHeight of 2 gives "Front Neck Up:" with "2 clicks", -2 gives
            ' "Front Neck Down:" with "-2 clicks", and 0 gives "Front Neck Up/Down:" with "0
            ' clicks".
            If udtSetting.FNeckHeight <> 0 Then
                If udtSetting.FNeckHeight > 0 Then
                    oNewRow = newTable.Rows.InsertAfter(rowIndex)
                    rowIndex += 1
                    sLabel = "Front Neck Up:"
                    sData = udtSetting.FNeckHeight & " clicks"
                    AddTableCells(newTable, rowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
                Else
                    oNewRow = newTable.Rows.InsertAfter(rowIndex)
                    rowIndex += 1
                    sLabel = "Front Neck Down:"
                    sData = udtSetting.FNeckHeight & " clicks"
                    AddTableCells(newTable, rowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
                End If
            Else
                oNewRow = newTable.Rows.InsertAfter(rowIndex)
                rowIndex += 1
                sLabel = "Front Neck Up/Down:"
                sData = "0 clicks"
                AddTableCells(newTable, rowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            ' Front neck width follows the front armhole rule: a positive value is Left and a
            ' negative value Right.
            If udtSetting.FNeckWidth <> 0 Then
                If udtSetting.FNeckWidth > 0 Then
                    oNewRow = newTable.Rows.InsertAfter(rowIndex)
                    rowIndex += 1
                    sLabel = "Front Neck Left:"
                    sData = udtSetting.FNeckWidth & " clicks"
                    AddTableCells(newTable, rowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
                Else
                    oNewRow = newTable.Rows.InsertAfter(rowIndex)
                    rowIndex += 1
                    sLabel = "Front Neck Right:"
                    sData = udtSetting.FNeckWidth & " clicks"
                    AddTableCells(newTable, rowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
                End If
            Else
                oNewRow = newTable.Rows.InsertAfter(rowIndex)
                rowIndex += 1
                sLabel = "Front Neck Left/Right:"
                sData = "0 clicks"
                AddTableCells(newTable, rowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            If udtSetting.BNeckHeight <> 0 Then
                If udtSetting.BNeckHeight > 0 Then
                    oNewRow = newTable.Rows.InsertAfter(rowIndex)
                    rowIndex += 1
                    sLabel = "Back Neck Up:"
                    sData = udtSetting.BNeckHeight & " clicks"
                    AddTableCells(newTable, rowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
                Else
                    oNewRow = newTable.Rows.InsertAfter(rowIndex)
                    rowIndex += 1
                    sLabel = "Back Neck Down:"
                    sData = udtSetting.BNeckHeight & " clicks"
                    AddTableCells(newTable, rowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
                End If
            Else
                oNewRow = newTable.Rows.InsertAfter(rowIndex)
                rowIndex += 1
                sLabel = "Back Neck Up/Down:"
                sData = "0 clicks"
                AddTableCells(newTable, rowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            ' Back neck width uses the reversed mapping: a positive value is Right and a negative
            ' value Left, matching the back armhole rows.
            If udtSetting.BNeckWidth <> 0 Then
                If udtSetting.BNeckWidth > 0 Then
                    oNewRow = newTable.Rows.InsertAfter(rowIndex)
                    rowIndex += 1
                    sLabel = "Back Neck Right:"
                    sData = udtSetting.BNeckWidth & " clicks"
                    AddTableCells(newTable, rowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
                Else
                    oNewRow = newTable.Rows.InsertAfter(rowIndex)
                    rowIndex += 1
                    sLabel = "Back Neck Left:"
                    sData = udtSetting.BNeckWidth & " clicks"
                    AddTableCells(newTable, rowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
                End If
            Else
                oNewRow = newTable.Rows.InsertAfter(rowIndex)
                rowIndex += 1
                sLabel = "Back Neck Left/Right "
                sData = "0 clicks"
                AddTableCells(newTable, rowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            newTable.BeginUpdate()

            ' Styles rows 0 through 4, the fixed size this routine always produces.
            tableRowCount = rowIndex
            For tableRow As Integer = 0 To tableRowCount
                For columnIndex = 0 To tableColCount
                    newTableCell = newTable.Rows(tableRow).Cells(columnIndex)
                    SetTableCells(newTableCell, 0.3F, Color.White)
                    ChangeCellLineStyle(newTableCell, 0)
                Next
            Next

            newTable.EndUpdate()

        Catch ex As Exception
            ' Reports the failure under this method's name. Rows already inserted stay in the
            ' partial table.
            Dim sAction As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(sAction, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Same layout again, for front and back crotch height and width. It produces an empty row 0,
    ''' four click-count rows, and the same sign-to-direction rules as the neck and armhole tables.
    ''' </summary>
    Friend Sub CrotchShapeTable()

        ' create a table to accept the formated taxt
        Dim TableIndex As Integer
        Dim rowIndex As Integer
        Dim columnIndex As Integer

        Dim oNewRow As DevExpress.XtraRichEdit.API.Native.TableRow

        Dim newTable As DevExpress.XtraRichEdit.API.Native.Table
        Dim tableRowCount As Integer
        Dim tableColCount As Integer = 1

        Try

            TableIndex = doc.Tables.Count

            newTable = doc.Tables.Create(doc.Range.End, 1, 1)

            Dim newTableCell As DevExpress.XtraRichEdit.API.Native.TableCell = Nothing

            ' create the cells for the 1X1 table
            newTable.Rows(0).Cells.Append()

            ' Get the new Table 
            newTable = doc.Tables(TableIndex)
            SetColumnWidth(newTable, 4)

            ' A value greater than zero selects Up and any other non-zero value Down. The number
            ' is printed as stored, so a downward value shows a minus sign.
            If udtSetting.FCrotchHeight <> 0 Then
                If udtSetting.FCrotchHeight > 0 Then
                    oNewRow = newTable.Rows.InsertAfter(rowIndex)
                    rowIndex += 1
                    sLabel = "Front Crotch Up:"
                    sData = udtSetting.FCrotchHeight & " clicks"
                    AddTableCells(newTable, rowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
                Else
                    oNewRow = newTable.Rows.InsertAfter(rowIndex)
                    rowIndex += 1
                    sLabel = "Front Crotch Down:"
                    sData = udtSetting.FCrotchHeight & " clicks"
                    AddTableCells(newTable, rowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
                End If
            Else
                oNewRow = newTable.Rows.InsertAfter(rowIndex)
                rowIndex += 1
                sLabel = "Front Crotch Up/Down:"
                sData = "0 clicks"
                AddTableCells(newTable, rowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            ' Front crotch width: a positive value is Left and a negative value Right.
            If udtSetting.FCrotchWidth <> 0 Then
                If udtSetting.FCrotchWidth > 0 Then
                    oNewRow = newTable.Rows.InsertAfter(rowIndex)
                    rowIndex += 1
                    sLabel = "Front Crotch Left:"
                    sData = udtSetting.FCrotchWidth & " clicks"
                    AddTableCells(newTable, rowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
                Else
                    oNewRow = newTable.Rows.InsertAfter(rowIndex)
                    rowIndex += 1
                    sLabel = "Front Crotch Right:"
                    sData = udtSetting.FCrotchWidth & " clicks"
                    AddTableCells(newTable, rowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
                End If
            Else
                oNewRow = newTable.Rows.InsertAfter(rowIndex)
                rowIndex += 1
                sLabel = "Front Crotch Left/Right:"
                sData = "0 clicks"
                AddTableCells(newTable, rowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            If udtSetting.BCrotchHeight <> 0 Then
                If udtSetting.BCrotchHeight > 0 Then
                    oNewRow = newTable.Rows.InsertAfter(rowIndex)
                    rowIndex += 1
                    sLabel = "Back Crotch Up:"
                    sData = udtSetting.BCrotchHeight & " clicks"
                    AddTableCells(newTable, rowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
                Else
                    oNewRow = newTable.Rows.InsertAfter(rowIndex)
                    rowIndex += 1
                    sLabel = "Back Crotch Down:"
                    sData = udtSetting.BCrotchHeight & " clicks"
                    AddTableCells(newTable, rowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
                End If
            Else
                oNewRow = newTable.Rows.InsertAfter(rowIndex)
                rowIndex += 1
                sLabel = "Back Crotch Up/Down:"
                sData = "0 clicks"
                AddTableCells(newTable, rowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            ' Back crotch width mirrors the front: a positive value is Right and a negative value
            ' Left.
            If udtSetting.BCrotchWidth <> 0 Then
                If udtSetting.BCrotchWidth > 0 Then
                    oNewRow = newTable.Rows.InsertAfter(rowIndex)
                    rowIndex += 1
                    sLabel = "Back Crotch Right:"
                    sData = udtSetting.BCrotchWidth & " clicks"
                    AddTableCells(newTable, rowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
                Else
                    oNewRow = newTable.Rows.InsertAfter(rowIndex)
                    rowIndex += 1
                    sLabel = "Back Crotch Left:"
                    sData = udtSetting.BCrotchWidth & " clicks"
                    AddTableCells(newTable, rowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
                End If
            Else
                oNewRow = newTable.Rows.InsertAfter(rowIndex)
                rowIndex += 1
                sLabel = "Back Crotch Left/Right "
                sData = "0 clicks"
                AddTableCells(newTable, rowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            newTable.BeginUpdate()

            ' rowIndex is 4 after the four settings, so five rows by two columns are styled.
            tableRowCount = rowIndex
            For tableRow As Integer = 0 To tableRowCount
                For columnIndex = 0 To tableColCount
                    newTableCell = newTable.Rows(tableRow).Cells(columnIndex)
                    SetTableCells(newTableCell, 0.3F, Color.White)
                    ChangeCellLineStyle(newTableCell, 0)
                Next
            Next

            newTable.EndUpdate()

        Catch ex As Exception
            ' Errors go to GeneralError with this method's name. The document keeps whatever table
            ' was built before the exception.
            Dim sAction As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(sAction, ex)
        End Try

    End Sub

End Module
