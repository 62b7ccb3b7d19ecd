' modPMBSloperTables routines of modPMBSloperTables.vb that 004 also compile (linked).

Partial Module modPMBSloperTables

    ''' <summary>
    ''' Appends a two-column label/value table at the end of doc that describes the fitting garment.
    ''' It has two fixed rows, then rows chosen by style. Rows are added one at a time below the
    ''' last, then every cell gets the same formatting. Any exception is passed to GeneralError.
    ''' </summary>
    Friend Sub SloperStyleTable()

        ' create a table to accept the formated taxt
        Dim TableIndex As Integer
        Dim rowIndex As Integer
        Dim columnIndex As Integer


        Dim newTable As DevExpress.XtraRichEdit.API.Native.Table
        Dim tableRowCount As Integer
        Dim tableColCount As Integer = 1

        Try

            ' The table count before creation becomes the index of the new table, because the
            ' table is created at the document's end.
            TableIndex = doc.Tables.Count

            ' The table is created with one row and one column. The cell appended next makes it
            ' one row by two columns, which matches tableColCount = 1 as the last column index.
            newTable = doc.Tables.Create(doc.Range.End, 1, 1)

            Dim newTableCell As DevExpress.XtraRichEdit.API.Native.TableCell = Nothing

            ' create the cells for the 1X1 table
            newTable.Rows(0).Cells.Append()

            ' Get the new Table
            newTable = doc.Tables(TableIndex)
            SetColumnWidth(newTable, 4)

            ' rowIndex starts at 0, so the first label/value pair fills the row the table was
            ' created with. sLabel and sData are module fields reused for every row.
            sLabel = "Garment Type:"
            sData = "Fit Garment"
            AddTableCells(newTable, rowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

            ' Each later row follows this pattern: insert after the current last row, advance
            ' rowIndex to it, then fill it. As a result rowIndex always names the last row, which
            ' the formatting loop relies on.
            Dim oNewRow As DevExpress.XtraRichEdit.API.Native.TableRow = newTable.Rows.InsertAfter(rowIndex)
            rowIndex += 1
            sLabel = "Style:"
            sData = udtStyleText.UStyle
            AddTableCells(newTable, rowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

            ' Rows by style: Fitting Dress has 6, Strapless Fitting Dress 5, Fitting Skirt 5, and
            ' Fitting Pants 5 or 6. Any other style keeps only the two rows above.
            Select Case udtStyleText.UStyle

                Case "Fitting Dress"
                    oNewRow = newTable.Rows.InsertAfter(rowIndex)
                    rowIndex += 1
                    sLabel = "Closure:"
                    sData = "Back Zipper"
                    AddTableCells(newTable, rowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                    oNewRow = newTable.Rows.InsertAfter(rowIndex)
                    rowIndex += 1
                    sLabel = "Front Torso Darts:"
                    ' Dart counts are written as plain integers, with no unit scaling.
                    sData = udtStyle.NumFTorsoDarts.ToString
                    AddTableCells(newTable, rowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                    oNewRow = newTable.Rows.InsertAfter(rowIndex)
                    rowIndex += 1
                    sLabel = "Back Torso Darts:"
                    sData = udtStyle.NumBTorsoDarts.ToString
                    AddTableCells(newTable, rowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                    oNewRow = newTable.Rows.InsertAfter(rowIndex)
                    rowIndex += 1
                    sLabel = "Upper Back Dart:"
                    ' Only the fitting dress lists the upper back dart, which is taken as text.
                    sData = udtStyleText.BDarts
                    AddTableCells(newTable, rowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                ' Same as the fitting dress, without the upper back dart row.
                Case "Strapless Fitting Dress"
                    oNewRow = newTable.Rows.InsertAfter(rowIndex)
                    rowIndex += 1
                    sLabel = "Closure:"
                    sData = "Back Zipper"
                    AddTableCells(newTable, rowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                    oNewRow = newTable.Rows.InsertAfter(rowIndex)
                    rowIndex += 1
                    sLabel = "Front Torso Darts:"
                    sData = udtStyle.NumFTorsoDarts.ToString
                    AddTableCells(newTable, rowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                    oNewRow = newTable.Rows.InsertAfter(rowIndex)
                    rowIndex += 1
                    sLabel = "Back Torso Darts:"
                    sData = udtStyle.NumBTorsoDarts.ToString
                    AddTableCells(newTable, rowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                ' The skirt and pants list waist darts instead of torso darts.
                Case "Fitting Skirt"
                    oNewRow = newTable.Rows.InsertAfter(rowIndex)
                    rowIndex += 1
                    sLabel = "Closure:"
                    sData = "Back Zipper"
                    AddTableCells(newTable, rowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                    oNewRow = newTable.Rows.InsertAfter(rowIndex)
                    rowIndex += 1
                    sLabel = "Front Waist Darts:"
                    sData = udtStyle.NumFWaistDarts.ToString
                    AddTableCells(newTable, rowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                    oNewRow = newTable.Rows.InsertAfter(rowIndex)
                    rowIndex += 1
                    sLabel = "Back Waist Darts:"
                    sData = udtStyle.NumBWaistDarts.ToString
                    AddTableCells(newTable, rowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                Case "Fitting Pants"
                    oNewRow = newTable.Rows.InsertAfter(rowIndex)
                    rowIndex += 1
                    sLabel = "Closure:"
                    sData = "Back Zipper"
                    AddTableCells(newTable, rowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                    oNewRow = newTable.Rows.InsertAfter(rowIndex)
                    rowIndex += 1
                    sLabel = "Front Waist Darts:"
                    sData = udtStyle.NumFWaistDarts.ToString
                    AddTableCells(newTable, rowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                    oNewRow = newTable.Rows.InsertAfter(rowIndex)
                    rowIndex += 1
                    sLabel = "Back Waist Darts:"
                    sData = udtStyle.NumBWaistDarts.ToString
                    AddTableCells(newTable, rowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                    ' The crotch row appears only for WildCut; without it the pants table ends at
                    ' the back waist darts.
                    If udtStyle.WildCut Then
                        oNewRow = newTable.Rows.InsertAfter(rowIndex)
                        rowIndex += 1
                        sLabel = "Back Crotch:"
                        sData = "Wild Cut"
                        AddTableCells(newTable, rowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
                    End If

            End Select

            ' BeginUpdate and EndUpdate wrap the cell formatting so it is applied as one batch.
            newTable.BeginUpdate()

            ' rowIndex is the last row's index, so 0 To rowIndex visits every row, and with
            ' tableColCount 1 the inner loop visits both columns. A row inserted without advancing
            ' rowIndex would be left unformatted.
            tableRowCount = rowIndex
            For tableRow As Integer = 0 To tableRowCount
                For columnIndex = 0 To tableColCount
                    newTableCell = newTable.Rows(tableRow).Cells(columnIndex)
                    ' Every cell gets the same SetTableCells call with 0.3 and white, plus line
                    ' style 0.
                    SetTableCells(newTableCell, 0.3F, Color.White)
                    ChangeCellLineStyle(newTableCell, 0)
                Next
            Next

            newTable.EndUpdate()

        Catch ex As Exception
            ' The error report names this method through reflection. Rows already added stay in
            ' doc.
            Dim sAction As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(sAction, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Appends a second two-column table that lists the sloper settings of the current fitting
    ''' style. It is built the same way as SloperStyleTable: the index is captured before creation,
    ''' one cell is appended, then rows are inserted after the last and formatted together.
    ''' </summary>
    Friend Sub SloperSettingsTable()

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

            ' Unlike SloperStyleTable, there are no fixed rows. The first setting of each style
            ' fills the initial row at rowIndex 0 without an insert. A style that no case names
            ' leaves that row empty, and the loop formats only it.
            Select Case udtStyleText.UStyle

                Case "Fitting Dress"
                    sLabel = "Side/Arm Point:"
                    ' Each stored setting is scaled by udtGlobal.dUnits and passed through
                    ' RoundNum. For example, a setting of 2 with dUnits 2.5 is shown as
                    ' RoundNum(5).
                    sData = RoundNum(udtSetting.SideArmPoint * udtGlobal.dUnits).ToString
                    AddTableCells(newTable, rowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                    oNewRow = newTable.Rows.InsertAfter(rowIndex)
                    rowIndex += 1
                    sLabel = "Side/Waist Point:"
                    sData = RoundNum(udtSetting.SideWaistPoint * udtGlobal.dUnits).ToString
                    AddTableCells(newTable, rowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                    oNewRow = newTable.Rows.InsertAfter(rowIndex)
                    rowIndex += 1
                    sLabel = "Side/Hip Point:"
                    sData = RoundNum(udtSetting.SideHipPoint * udtGlobal.dUnits).ToString
                    AddTableCells(newTable, rowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                    ' Divider rows appear only when IncludeImageDividers is set, with the divider
                    ' style on both cells. They split the dress settings into side points, armhole
                    ' and shoulder, neckline, and hip groups.
                    If udtGuideText.IncludeImageDividers Then
                        oNewRow = newTable.Rows.InsertAfter(rowIndex)
                        rowIndex += 1
                        sLabel = "-----"
                        sData = "------"
                        AddTableCells(newTable, rowIndex, "TableCellDividerStyle", "TableCellDividerStyle", sLabel, sData)
                    End If

                    oNewRow = newTable.Rows.InsertAfter(rowIndex)
                    rowIndex += 1
                    sLabel = "Armhole Depth:"
                    sData = RoundNum(udtSetting.ArmDropSetting * udtGlobal.dUnits).ToString
                    AddTableCells(newTable, rowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                    oNewRow = newTable.Rows.InsertAfter(rowIndex)
                    rowIndex += 1
                    sLabel = "Shoulder Height:"
                    sData = RoundNum(udtSetting.ShoulderHeight * udtGlobal.dUnits).ToString
                    AddTableCells(newTable, rowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                    oNewRow = newTable.Rows.InsertAfter(rowIndex)
                    rowIndex += 1
                    sLabel = "Shoulder Length:"
                    sData = RoundNum(udtSetting.ShoulderLength * udtGlobal.dUnits).ToString
                    AddTableCells(newTable, rowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                    oNewRow = newTable.Rows.InsertAfter(rowIndex)
                    rowIndex += 1
                    sLabel = "Shoulder Point:"
                    sData = RoundNum(udtSetting.ShoulderPoint * udtGlobal.dUnits).ToString
                    AddTableCells(newTable, rowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                    ' This second divider separates the shoulder settings from the neckline
                    ' settings.
                    If udtGuideText.IncludeImageDividers Then
                        oNewRow = newTable.Rows.InsertAfter(rowIndex)
                        rowIndex += 1
                        sLabel = "-----"
                        sData = "------"
                        AddTableCells(newTable, rowIndex, "TableCellDividerStyle", "TableCellDividerStyle", sLabel, sData)
                    End If

                    oNewRow = newTable.Rows.InsertAfter(rowIndex)
                    rowIndex += 1
                    sLabel = "Front Neckline Depth:"
                    sData = RoundNum(udtSetting.FNeckDepth * udtGlobal.dUnits).ToString
                    AddTableCells(newTable, rowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                    oNewRow = newTable.Rows.InsertAfter(rowIndex)
                    rowIndex += 1
                    sLabel = "Back Neckline Depth:"
                    sData = RoundNum(udtSetting.BNeckDepth * udtGlobal.dUnits).ToString
                    AddTableCells(newTable, rowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                    oNewRow = newTable.Rows.InsertAfter(rowIndex)
                    rowIndex += 1
                    sLabel = "Neckline Point:"
                    sData = RoundNum(udtSetting.NeckPoint * udtGlobal.dUnits).ToString
                    AddTableCells(newTable, rowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                    oNewRow = newTable.Rows.InsertAfter(rowIndex)
                    rowIndex += 1
                    sLabel = "Neckline Split:"
                    sData = RoundNum(udtSetting.NeckSplit * udtGlobal.dUnits).ToString
                    AddTableCells(newTable, rowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                    oNewRow = newTable.Rows.InsertAfter(rowIndex)
                    rowIndex += 1
                    sLabel = "Neckline Width:"
                    sData = RoundNum(udtSetting.NeckWidth * udtGlobal.dUnits).ToString
                    AddTableCells(newTable, rowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                    ' This third divider comes before the hip depth row.
                    If udtGuideText.IncludeImageDividers Then
                        oNewRow = newTable.Rows.InsertAfter(rowIndex)
                        rowIndex += 1
                        sLabel = "-----"
                        sData = "------"
                        AddTableCells(newTable, rowIndex, "TableCellDividerStyle", "TableCellDividerStyle", sLabel, sData)
                    End If

                    oNewRow = newTable.Rows.InsertAfter(rowIndex)
                    rowIndex += 1
                    sLabel = "Hip Depth:"
                    sData = RoundNum(udtSetting.HipDepth * udtGlobal.dUnits).ToString
                    AddTableCells(newTable, rowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                    ' The tummy row appears only for a positive adjustment; zero or a negative
                    ' value leaves it out. The dress table therefore has 13 rows, plus up to 3
                    ' dividers and 1 tummy row, so 17 at most.
                    If udtSetting.TummyAdj > 0 Then
                        oNewRow = newTable.Rows.InsertAfter(rowIndex)
                        rowIndex += 1
                        sLabel = "Tummy Adjustment:"
                        sData = RoundNum(udtSetting.TummyAdj * udtGlobal.dUnits).ToString
                        AddTableCells(newTable, rowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
                    End If

                ' The strapless dress lists only the side arm, side hip and hip depth settings:
                ' three rows, with no dividers.
                Case "Strapless Fitting Dress"
                    sLabel = "Side/Arm Point:"
                    sData = RoundNum(udtSetting.SideArmPoint * udtGlobal.dUnits).ToString
                    AddTableCells(newTable, rowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                    oNewRow = newTable.Rows.InsertAfter(rowIndex)
                    rowIndex += 1
                    sLabel = "Side/Hip Point:"
                    sData = RoundNum(udtSetting.SideHipPoint * udtGlobal.dUnits).ToString
                    AddTableCells(newTable, rowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                    oNewRow = newTable.Rows.InsertAfter(rowIndex)
                    rowIndex += 1
                    sLabel = "Hip Depth:"
                    sData = RoundNum(udtSetting.HipDepth * udtGlobal.dUnits).ToString
                    AddTableCells(newTable, rowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                ' The skirt has six rows, all scaled the same way.
                Case "Fitting Skirt"

                    sLabel = "Sideseam Movement:"
                    sData = RoundNum(udtSetting.SSMove * udtGlobal.dUnits).ToString
                    AddTableCells(newTable, rowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                    oNewRow = newTable.Rows.InsertAfter(rowIndex)
                    rowIndex += 1
                    sLabel = "Center Front Waist Drop:"
                    sData = RoundNum(udtSetting.CfDrop * udtGlobal.dUnits).ToString
                    AddTableCells(newTable, rowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                    oNewRow = newTable.Rows.InsertAfter(rowIndex)
                    rowIndex += 1
                    sLabel = "Center Back Waist Drop:"
                    sData = RoundNum(udtSetting.CbDrop * udtGlobal.dUnits).ToString
                    AddTableCells(newTable, rowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                    oNewRow = newTable.Rows.InsertAfter(rowIndex)
                    rowIndex += 1
                    sLabel = "Sideseam Waist Drop:"
                    sData = RoundNum(udtSetting.SsDrop * udtGlobal.dUnits).ToString
                    AddTableCells(newTable, rowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                    oNewRow = newTable.Rows.InsertAfter(rowIndex)
                    rowIndex += 1
                    sLabel = "Skirt Waist Circumference:"
                    ' This row reads LowWaist, the same field the pants table shows as the pant
                    ' waist circumference.
                    sData = RoundNum(udtSetting.LowWaist * udtGlobal.dUnits).ToString
                    AddTableCells(newTable, rowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                    oNewRow = newTable.Rows.InsertAfter(rowIndex)
                    rowIndex += 1
                    sLabel = "Hip Depth:"
                    sData = RoundNum(udtSetting.HipDepth * udtGlobal.dUnits).ToString
                    AddTableCells(newTable, rowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                ' The pants have ten rows, adding hem movement, the two crotch extensions and hip
                ' shape to the skirt's settings.
                Case "Fitting Pants"
                    sLabel = "Sideseam Movement:"
                    sData = RoundNum(udtSetting.SSMove * udtGlobal.dUnits).ToString
                    AddTableCells(newTable, rowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                    oNewRow = newTable.Rows.InsertAfter(rowIndex)
                    rowIndex += 1
                    sLabel = "Pant Hem Movement:"
                    sData = RoundNum(udtSetting.PantHemMove * udtGlobal.dUnits).ToString
                    AddTableCells(newTable, rowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                    oNewRow = newTable.Rows.InsertAfter(rowIndex)
                    rowIndex += 1
                    sLabel = "Center Front Waist Drop:"
                    sData = RoundNum(udtSetting.CfDrop * udtGlobal.dUnits).ToString
                    AddTableCells(newTable, rowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                    oNewRow = newTable.Rows.InsertAfter(rowIndex)
                    rowIndex += 1
                    sLabel = "Center Back Waist Drop:"
                    sData = RoundNum(udtSetting.CbDrop * udtGlobal.dUnits).ToString
                    AddTableCells(newTable, rowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                    oNewRow = newTable.Rows.InsertAfter(rowIndex)
                    rowIndex += 1
                    sLabel = "Sideseam Waist Drop:"
                    sData = RoundNum(udtSetting.SsDrop * udtGlobal.dUnits).ToString
                    AddTableCells(newTable, rowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                    oNewRow = newTable.Rows.InsertAfter(rowIndex)
                    rowIndex += 1
                    sLabel = "Front Crotch Extension:"
                    sData = RoundNum(udtSetting.FCrotchExt * udtGlobal.dUnits).ToString
                    AddTableCells(newTable, rowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                    oNewRow = newTable.Rows.InsertAfter(rowIndex)
                    rowIndex += 1
                    sLabel = "Back Crotch Extension:"
                    sData = RoundNum(udtSetting.BCrotchExt * udtGlobal.dUnits).ToString
                    AddTableCells(newTable, rowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                    oNewRow = newTable.Rows.InsertAfter(rowIndex)
                    rowIndex += 1
                    sLabel = "Pant Waist Circumference:"
                    sData = RoundNum(udtSetting.LowWaist * udtGlobal.dUnits).ToString
                    AddTableCells(newTable, rowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                    oNewRow = newTable.Rows.InsertAfter(rowIndex)
                    rowIndex += 1
                    sLabel = "Hip Shape:"
                    ' Hip shape is scaled by dUnits like the length settings.
                    sData = RoundNum(udtSetting.HipShape * udtGlobal.dUnits).ToString
                    AddTableCells(newTable, rowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                    oNewRow = newTable.Rows.InsertAfter(rowIndex)
                    rowIndex += 1
                    sLabel = "Hip Depth:"
                    sData = RoundNum(udtSetting.HipDepth * udtGlobal.dUnits).ToString
                    AddTableCells(newTable, rowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

            End Select

            newTable.BeginUpdate()

            ' Same formatting pass as in SloperStyleTable; here too rowIndex names the last row.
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
            ' Errors are reported under this method's name, as in SloperStyleTable; any rows
            ' already added stay in doc.
            Dim sAction As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(sAction, ex)
        End Try

    End Sub

End Module
