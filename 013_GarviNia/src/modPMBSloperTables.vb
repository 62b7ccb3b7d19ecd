Module modPMBSloperTables

    ''' <summary>
    ''' sLabel and sData are shared scratch values for every table builder in this module. Each is
    ''' set just before its AddTableCells call, so no row depends on a value left by an earlier row
    ''' or method.
    ''' </summary>
    Private sLabel As String
    Private sData As String

    ''' <summary>
    ''' Appends a two-column table to the end of doc. It lists the garment type, the chosen style,
    ''' and that style's closure and dart details. It reads udtStyleText and udtStyle and changes
    ''' neither.
    ''' </summary>
    Friend Sub SloperStyleTable()

        ' create a table to accept the formated taxt
        Dim TableIndex As Integer
        Dim rowIndex As Integer
        Dim columnIndex As Integer


        Dim newTable As DevExpress.XtraRichEdit.API.Native.Table
        Dim tableRowCount As Integer
        ' tableColCount is the last column index, not the number of columns. The value 1 makes the
        ' cell loops visit columns 0 and 1.
        Dim tableColCount As Integer = 1

        Try

            ' The new table is appended at the end of the document, so its index is the table
            ' count taken before Create. This count must be read first; read after Create, it
            ' would point past the last table.
            TableIndex = doc.Tables.Count

            ' The table starts as one row with one cell. The Append below gives row 0 its second
            ' cell, so each row holds a label in cell 0 and a value in cell 1.
            newTable = doc.Tables.Create(doc.Range.End, 1, 1)

            Dim newTableCell As DevExpress.XtraRichEdit.API.Native.TableCell = Nothing

            ' create the cells for the 1X1 table
            newTable.Rows(0).Cells.Append()

            ' Get the new Table 
            newTable = doc.Tables(TableIndex)
            SetColumnWidth(newTable, 4)

            sLabel = "Garment Type:"
            sData = "Fit Garment"
            ' Rows 0 and 1 are filled for every style, so a style not matched below still gives a
            ' two-row table.
            AddTableCells(newTable, rowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

            ' InsertAfter adds a row after the last filled one, and rowIndex then moves onto it.
            ' The increment must come after the insert so that AddTableCells writes into the new
            ' row.
            Dim oNewRow As DevExpress.XtraRichEdit.API.Native.TableRow = newTable.Rows.InsertAfter(rowIndex)
            rowIndex += 1
            sLabel = "Style:"
            sData = udtStyleText.UStyle
            AddTableCells(newTable, rowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

            ' Only these four exact style names add detail rows. Any other UStyle leaves only
            ' Garment Type and Style.
            Select Case udtStyleText.UStyle

                ' The closure is the fixed text "Back Zipper". Dart counts come from udtStyle, and
                ' the upper back dart text comes from udtStyleText. This case ends at rowIndex 5.
                Case "Fitting Dress"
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

                    oNewRow = newTable.Rows.InsertAfter(rowIndex)
                    rowIndex += 1
                    sLabel = "Upper Back Dart:"
                    sData = udtStyleText.BDarts
                    AddTableCells(newTable, rowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                ' This is the fitting dress list without the Upper Back Dart row, so it ends at
                ' rowIndex 4.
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

                ' Skirt and pants list waist darts rather than torso darts. The skirt table ends
                ' at rowIndex 4.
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

                    ' The Wild Cut row appears only for pants and only when WildCut is set.
                    ' Otherwise the table ends at Back Waist Darts, rowIndex 4.
                    If udtStyle.WildCut Then
                        oNewRow = newTable.Rows.InsertAfter(rowIndex)
                        rowIndex += 1
                        sLabel = "Back Crotch:"
                        sData = "Wild Cut"
                        AddTableCells(newTable, rowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
                    End If

            End Select

            ' The cell formatting is wrapped in BeginUpdate and EndUpdate so it applies as one
            ' update. The two calls must stay paired.
            newTable.BeginUpdate()

            tableRowCount = rowIndex
            ' rowIndex holds the index of the last filled row, not a count, so the inclusive loop
            ' 0 To rowIndex reaches every row. For example, "Fitting Pants" with WildCut set fills
            ' rows 0 to 5, so 6 rows of 2 cells are formatted here.
            For tableRow As Integer = 0 To tableRowCount
                For columnIndex = 0 To tableColCount
                    ' Every row read here needs two cells. Rows added by InsertAfter are expected
                    ' to match row 0, which got its second cell from the Append above.
                    newTableCell = newTable.Rows(tableRow).Cells(columnIndex)
                    SetTableCells(newTableCell, 0.3F, Color.White)
                    ChangeCellLineStyle(newTableCell, 0)
                Next
            Next

            newTable.EndUpdate()

        Catch ex As Exception
            ' Errors are reported through GeneralError under this method's name. Rows added before
            ' the failure stay in the document.
            Dim sAction As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(sAction, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Appends a two-column table of the measurement settings for the current style. Every value is
    ''' multiplied by udtGlobal.dUnits and passed through RoundNum for display only; the stored
    ''' settings are not changed.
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

            ' A style not listed here adds no rows. rowIndex stays 0, and the table keeps only its
            ' empty first row.
            Select Case udtStyleText.UStyle

                Case "Fitting Dress"
                    sLabel = "Side/Arm Point:"
                    ' The first value goes straight into row 0 with no insert, so rowIndex always
                    ' names the last filled row. Each value is scaled by udtGlobal.dUnits before
                    ' RoundNum. A stored 1.25 with dUnits of 2 is shown as the text of
                    ' RoundNum(2.5).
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

                    ' Divider rows are optional and use the divider style in both cells. Without
                    ' dividers and tummy row, the dress table ends at rowIndex 12; with dividers
                    ' it ends at 15.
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

                    ' Tummy Adjustment is listed only when it is positive. Zero or negative values
                    ' add no row, and the table then ends at Hip Depth.
                    If udtSetting.TummyAdj > 0 Then
                        oNewRow = newTable.Rows.InsertAfter(rowIndex)
                        rowIndex += 1
                        sLabel = "Tummy Adjustment:"
                        sData = RoundNum(udtSetting.TummyAdj * udtGlobal.dUnits).ToString
                        AddTableCells(newTable, rowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
                    End If

                ' The strapless dress lists only side and hip settings, with no dividers. It fills
                ' three rows, so rowIndex ends at 2.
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

                ' The skirt fills six rows, ending at rowIndex 5. LowWaist is labelled Skirt Waist
                ' Circumference here and Pant Waist Circumference in the pants case.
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
                    sData = RoundNum(udtSetting.LowWaist * udtGlobal.dUnits).ToString
                    AddTableCells(newTable, rowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                    oNewRow = newTable.Rows.InsertAfter(rowIndex)
                    rowIndex += 1
                    sLabel = "Hip Depth:"
                    sData = RoundNum(udtSetting.HipDepth * udtGlobal.dUnits).ToString
                    AddTableCells(newTable, rowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                ' The pants table fills ten rows, ending at rowIndex 9, and has no divider rows.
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
                    sData = RoundNum(udtSetting.HipShape * udtGlobal.dUnits).ToString
                    AddTableCells(newTable, rowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                    oNewRow = newTable.Rows.InsertAfter(rowIndex)
                    rowIndex += 1
                    sLabel = "Hip Depth:"
                    sData = RoundNum(udtSetting.HipDepth * udtGlobal.dUnits).ToString
                    AddTableCells(newTable, rowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

            End Select

            newTable.BeginUpdate()

            ' The last index filled decides how many rows get formatted. Any row added after this
            ' point would be left unformatted.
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
            Dim sAction As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(sAction, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Appends a two-column table of dart settings for the current style. Values are scaled by
    ''' udtGlobal.dUnits and rounded the same way as in the settings table.
    ''' </summary>
    Friend Sub SloperDartsSettingsTable()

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

            Select Case udtStyleText.UStyle

                ' The fitting dress fills rows 0 to 8, or 0 to 9 when the divider is included.
                Case "Fitting Dress"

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
                    sLabel = "Dart Override:"
                    sData = RoundNum(udtSetting.DartOverride * udtGlobal.dUnits).ToString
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

                ' The strapless dress has no override, upper dart lengths or shoulder dart. It
                ' fills rows 0 to 4, or 0 to 5 with the divider.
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

                ' Skirt and pants share one layout of four rows, ending at rowIndex 3. Front and
                ' back dart lengths read LFDartLength and LBDartLength, the same fields the dress
                ' cases label as lower dart lengths.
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

            newTable.BeginUpdate()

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
            Dim sAction As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(sAction, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Appends a table of the four armhole adjustments in clicks. These values are shown as stored,
    ''' with no dUnits scaling or rounding. Each setting always adds exactly one row.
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
            SetColumnWidth(newTable, 4)

            ' The sign of the value picks the label, and the value is printed as stored with its
            ' minus sign. FChestLevel = -3 gives "Front Armhole Down:" with "-3 clicks". Zero gets
            ' the combined Up/Down label and a fixed "0 clicks".
            If udtSetting.FChestLevel <> 0 Then

                If udtSetting.FChestLevel > 0 Then
                    ' In the shape tables every row is inserted before it is filled, including the
                    ' first. Row 0 from Create gets no text, and the four settings land in rows 1
                    ' to 4. The formatting loop still starts at row 0.
                    oNewRow = newTable.Rows.InsertAfter(rowIndex)
                    rowIndex += 1
                    sLabel = "Front Armhole Up:"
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

            ' A positive front width is labelled Left, but a positive back width further down is
            ' labelled Right. The front and back blocks are mirrored, so a change to one does not
            ' carry over to the other.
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

            ' BChestWidth follows the mirrored rule: positive is Right and negative is Left.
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

            ' After the four settings rowIndex is always 4, so rows 0 to 4 and both columns are
            ' formatted.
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
            Dim sAction As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(sAction, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Builds the same layout as the armhole table from FNeckHeight, FNeckWidth, BNeckHeight and
    ''' BNeckWidth, in clicks and unscaled. rowIndex always ends at 4.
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

            ' FNeckHeight = 2 gives "Front Neck Up:" with "2 clicks". A negative value uses the
            ' Down label and keeps its minus sign.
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

            ' A positive BNeckWidth is labelled Right and a negative one Left, the reverse of the
            ' front width block.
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
            Dim sAction As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(sAction, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Builds the same layout as the armhole table from the four crotch settings, in clicks and
    ''' unscaled. rowIndex always ends at 4.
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

            ' A positive FCrotchWidth is labelled Left and a negative one Right.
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

            ' Back crotch width mirrors the front: a positive value is labelled Right and a
            ' negative one Left.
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
            Dim sAction As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(sAction, ex)
        End Try

    End Sub

End Module
