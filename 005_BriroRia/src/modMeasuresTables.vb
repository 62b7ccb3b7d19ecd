' Builds three two-column label/value tables at the end of the rich-edit document doc: a chart
' header with name, date, units and seated flag, the core body measurements, and the optional
' measurements. Each method takes the same path: it notes the table count, creates a table at
' doc.Range.End, adds a second cell, fetches the new table by that count, sets widths, fills rows
' top to bottom while inserting rows as needed, and styles every cell inside a
' BeginUpdate/EndUpdate batch. Numeric values are multiplied by udtGlobal.dUnits and passed
' through RoundNum. Passing bBlankTable leaves value cells empty to give a fill-in form. Each
' table is appended at the document end, so the order of calls sets the order of the tables.
Option Explicit On
Module modMeasuresTables
    ''' <summary>
    ''' Label text for the current row, shared by CreateMeasurementsTable and
    ''' CreateOptionalMeasurementsTable and overwritten on every row; CreateMeasurementsHeaderTable
    ''' declares a local sLabel that hides this field.
    ''' </summary>
    Private Dim sLabel as String
    ''' <summary>
    ''' Holds the range returned by the latest InsertSingleLineText, so the styling calls that
    ''' follow format exactly the text just inserted; every insert in every method overwrites it.
    ''' </summary>
    Private range As DevExpress.XtraRichEdit.API.Native.DocumentRange = Nothing

    ''' <summary>
    ''' Writes the chart header table: the Chart Name, Date Created and Units rows, plus a Seated
    ''' Figure row when udtMeas.SeatedFigure is set, with labels in column 0 and values in column 1.
    ''' </summary>
    Friend Sub CreateMeasurementsHeaderTable(ByVal bBlankTable As Boolean)
        Dim intRow As Integer
        Dim intColumn As Integer
        Dim intTables As Integer
        ' Holds the last row index, not the row count: the table is created with intNumRows + 1 =
        ' 3 rows (indices 0 to 2), and the formatting loop later runs 0 To intNumRows.
        Dim intNumRows As Integer = 2
        Dim intNumColumns As Integer = 1
        Dim sLabel As String

        Try
            ' The count is read before Create, so it equals the zero-based index the new table
            ' gets when it is added last in doc.Tables.
            intTables = doc.Tables.Count

            ' Creating the table at doc.Range.End places it after everything already in the
            ' document, which is what makes the saved count index point at it.
            Dim table As DevExpress.XtraRichEdit.API.Native.Table = doc.Tables.Create(doc.Range.End, intNumRows + 1, intNumColumns, DevExpress.XtraRichEdit.API.Native.AutoFitBehaviorType.FixedColumnWidth)
            Dim cell As DevExpress.XtraRichEdit.API.Native.TableCell = Nothing
            Dim row As DevExpress.XtraRichEdit.API.Native.TableRow = table.Rows(0)

            ' Adds the value cell to row 0; the value writes and the formatting loop read Cells(1)
            ' in every row, so each row must have a second cell by then.
            row.Cells.Append()

            table = doc.Tables(intTables) ' Make the pointer 'table' reference the new table just added to doc.Tables collection
            SetColumnWidth(table, 4)

            ' The bound is raised here, before the row is actually inserted further down, so the
            ' final loop reaches the extra row: 2 becomes 3, covering rows 0 to 3. Both places
            ' test the same flag and must stay in step.
            If udtMeas.SeatedFigure = True Then
                intNumRows = intNumRows + 1
            End If

            ' Now add the data and format it.
            sLabel = "Chart Name:"
            ' intRow is still 0 from its Integer default, so the first label goes into the top
            ' row's left cell.
            range = doc.InsertSingleLineText(table.Rows(intRow).Cells(0).Range.Start, sLabel)
            SetCharacterStyles(range, "StepLabel")
            ParagraphAlignmentStyle(range, 1, 0)

            sLabel = ""
            ' In a blank table an empty string is still inserted, so the value cell receives the
            ' same character and paragraph styling as a filled one.
            If bBlankTable = False Then
                sLabel = udtMeas.ChartName
            End If
            range = doc.InsertSingleLineText(table.Rows(intRow).Cells(1).Range.Start, sLabel)
            SetCharacterStyles(range, "TableBodyStyle")
            ParagraphAlignmentStyle(range, 1, 0)


            ' Rows 1 and 2 already exist from the three created rows, so only the index advances
            ' here; no row is inserted.
            intRow = intRow + 1

            sLabel = "Date Created:"
            range = doc.InsertSingleLineText(table.Rows(intRow).Cells(0).Range.Start, sLabel)
            SetCharacterStyles(range, "StepLabel")
            ParagraphAlignmentStyle(range, 1, 0)

            sLabel = ""
            If bBlankTable = False Then
                ' DateEntered is placed in the cell as it is stored, with no formatting applied
                ' here.
                sLabel = udtMeas.DateEntered
            End If
            range = doc.InsertSingleLineText(table.Rows(intRow).Cells(1).Range.Start, sLabel)
            SetCharacterStyles(range, "TableBodyStyle")
            ParagraphAlignmentStyle(range, 1, 0)


            intRow = intRow + 1

            sLabel = "Units:"
            range = doc.InsertSingleLineText(table.Rows(intRow).Cells(0).Range.Start, sLabel)
            SetCharacterStyles(range, "StepLabel")
            ParagraphAlignmentStyle(range, 1, 0)

            sLabel = ""
            ' A value of 1 yields Centimeters; every other value, including 0, yields Inches. A
            ' blank table leaves the cell empty in either case.
            Select Case udtGlobal.iUnits
                Case 1 ' Centimeters
                    If bBlankTable = False Then
                        sLabel = "Centimeters"
                    End If
                Case Else
                    If bBlankTable = False Then
                        sLabel = "Inches"
                    End If
            End Select

            range = doc.InsertSingleLineText(table.Rows(intRow).Cells(1).Range.Start, sLabel)
            SetCharacterStyles(range, "TableBodyStyle")
            ParagraphAlignmentStyle(range, 1, 0)

            If udtMeas.SeatedFigure = True Then
                ' With intRow at 2, this inserts row 3 below Units, and the increment then points
                ' intRow at it.
                row = table.Rows.InsertAfter(intRow)
                intRow = intRow + 1

                sLabel = "Seated Figure"
                range = doc.InsertSingleLineText(table.Rows(intRow).Cells(0).Range.Start, sLabel)
                SetCharacterStyles(range, "StepLabel")
                ParagraphAlignmentStyle(range, 1, 0)

                ' Only SeatedFigure is tested for this row, so Yes is written whether or not
                ' bBlankTable is set.
                sLabel = "Yes"
                range = doc.InsertSingleLineText(table.Rows(intRow).Cells(1).Range.Start, sLabel)
                SetCharacterStyles(range, "TableBodyStyle")
                ParagraphAlignmentStyle(range, 1, 0)
            End If

            ' BeginUpdate and EndUpdate wrap the per-cell styling so the table changes are applied
            ' as one batch instead of cell by cell.
            table.BeginUpdate()
            ' Visits every row 0 To intNumRows and both columns 0 To 1, giving each cell the same
            ' SetTableCells and ChangeCellLineStyle settings.
            For intRow = 0 To intNumRows
                For intColumn = 0 To intNumColumns
                    cell = table.Rows(intRow).Cells(intColumn)
                    SetTableCells(cell, 0.3, Color.White)
                    ChangeCellLineStyle(cell, 0)
                Next intColumn
            Next intRow

            table.EndUpdate()

        Catch ex As Exception
            ' On any failure the method name is read through reflection and passed to GeneralError
            ' with the exception; a table already added to doc stays there partly filled, because
            ' nothing here removes it.
            Dim sProcName As String = System.Reflection.MethodInfo.GetCurrentMethod().Name
            modErrorCodes.GeneralError(sProcName, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Writes the core measurement table, with eleven rows always and extra rows chosen by
    ''' udtGlobal.CameoModule, filling each row through AddTableCells.
    ''' </summary>
    Friend Sub CreateMeasurementsTable(bBlankTable As Boolean)
        Dim sData As String = ""
        Dim intColumns As Integer = 1
        Dim intTables As Integer
        Dim intNumRows As Integer
        Dim intRow As Integer
        Dim cell As DevExpress.XtraRichEdit.API.Native.TableCell = Nothing
        Dim row As DevExpress.XtraRichEdit.API.Native.TableRow

        Try
            intTables = doc.Tables.Count

            ' Starts with a single row and a single column; every later row is inserted one at a
            ' time as its data is written. Unlike the other two tables, no autofit behavior is
            ' passed.
            Dim table As DevExpress.XtraRichEdit.API.Native.Table = doc.Tables.Create(doc.Range.End, 1, 1)
            ' intRow is 0 here, so this is the first and only row at this point.
            row = table.Rows(intRow)

            row.Cells.Append()

            table = doc.Tables(intTables) ' Make the pointer 'table' reference the new table just added to doc.Tables collection
            SetColumnWidth(table, 4)

            ' Now add the data and format it.
            sLabel = "Chest Circumference:"
            If bBlankTable = False Then
                ' The stored value is scaled by dUnits before rounding: with ChestCir 36 and
                ' dUnits 1, RoundNum receives 36; with dUnits 2 it receives 72. Its result is
                ' converted to text for the cell.
                sData = (RoundNum(udtMeas.ChestCir * udtGlobal.dUnits).ToString)
            End If
            ' AddTableCells receives the row index, the label and value style names, and the
            ' label/value pair; these are the same style names the header table applies directly.
            AddTableCells(table, intRow, "StepLabel", "TableBodyStyle", sLabel, sData)

            ' Each row after the first follows the same pattern: insert below the current last
            ' row, then advance intRow, so intRow always indexes the newest row and rows appear in
            ' the order written.
            row = table.Rows.InsertAfter(intRow)
            intRow = intRow + 1
            sLabel = "Center Back Length:"
            ' sData is cleared before every row, so a blank table never shows the value left over
            ' from the previous row.
            sData = ""
            If bBlankTable = False Then
                sData = (RoundNum(udtMeas.Cb * udtGlobal.dUnits).ToString)
            End If
            AddTableCells(table, intRow, "StepLabel", "TableBodyStyle", sLabel, sData)

            row = table.Rows.InsertAfter(intRow)
            intRow = intRow + 1
            sLabel = "Back Shoulder Width:"
            sData = ""
            If bBlankTable = False Then
                sData = (RoundNum(udtMeas.BWidth * udtGlobal.dUnits).ToString)
            End If
            AddTableCells(table, intRow, "StepLabel", "TableBodyStyle", sLabel, sData)

            row = table.Rows.InsertAfter(intRow)
            intRow = intRow + 1
            sLabel = "Back Shoulder Slope:"
            sData = ""
            If bBlankTable = False Then
                sData = (RoundNum(udtMeas.BSlope * udtGlobal.dUnits).ToString)
            End If
            AddTableCells(table, intRow, "StepLabel", "TableBodyStyle", sLabel, sData)

            row = table.Rows.InsertAfter(intRow)
            intRow = intRow + 1
            sLabel = "Neck Circumference:"
            sData = ""
            If bBlankTable = False Then
                sData = (RoundNum(udtMeas.NeckCir * udtGlobal.dUnits).ToString)
            End If
            AddTableCells(table, intRow, "StepLabel", "TableBodyStyle", sLabel, sData)

            row = table.Rows.InsertAfter(intRow)
            intRow = intRow + 1
            sLabel = "Waist Circumference:"
            sData = ""
            If bBlankTable = False Then
                sData = (RoundNum(udtMeas.WaistCir * udtGlobal.dUnits).ToString)
            End If
            AddTableCells(table, intRow, "StepLabel", "TableBodyStyle", sLabel, sData)

            row = table.Rows.InsertAfter(intRow)
            intRow = intRow + 1
            sLabel = "Hip Circumference:"
            sData = ""
            If bBlankTable = False Then
                sData = (RoundNum(udtMeas.HipCir * udtGlobal.dUnits).ToString)
            End If
            AddTableCells(table, intRow, "StepLabel", "TableBodyStyle", sLabel, sData)

            row = table.Rows.InsertAfter(intRow)
            intRow = intRow + 1
            sLabel = "Crotch Length:"
            sData = ""
            If bBlankTable = False Then
                sData = (RoundNum(udtMeas.CrotchLength * udtGlobal.dUnits).ToString)
            End If
            AddTableCells(table, intRow, "StepLabel", "TableBodyStyle", sLabel, sData)

            row = table.Rows.InsertAfter(intRow)
            intRow = intRow + 1
            sLabel = "Shoulder to Wrist:"
            sData = ""
            If bBlankTable = False Then
                sData = (RoundNum(udtMeas.ShWrist * udtGlobal.dUnits).ToString)
            End If
            AddTableCells(table, intRow, "StepLabel", "TableBodyStyle", sLabel, sData)

            row = table.Rows.InsertAfter(intRow)
            intRow = intRow + 1
            sLabel = "Bicep Circumference:"
            sData = ""
            If bBlankTable = False Then
                sData = (RoundNum(udtMeas.Bicep * udtGlobal.dUnits).ToString)
            End If
            AddTableCells(table, intRow, "StepLabel", "TableBodyStyle", sLabel, sData)

            row = table.Rows.InsertAfter(intRow)
            intRow = intRow + 1
            sLabel = "Height:"
            sData = ""
            If bBlankTable = False Then
                sData = (RoundNum(udtMeas.Height * udtGlobal.dUnits).ToString)
            End If
            ' Height is the eleventh fixed row, so intRow is 10 here before any module-specific
            ' rows.
            AddTableCells(table, intRow, "StepLabel", "TableBodyStyle", sLabel, sData)

            ' Module 6 adds one row, Child's Age, whose value is copied as stored with no dUnits
            ' scaling or rounding.
            If udtGlobal.CameoModule = 6 Then
                row = table.Rows.InsertAfter(intRow)
                intRow = intRow + 1
                sLabel = "Child's Age:"
                sData = ""
                If bBlankTable = False Then
                    sData = udtMeas.Age
                End If
                AddTableCells(table, intRow, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            ' Modules 4, 7 and 8 add three bust rows. Bust Depth and Bust Point are scaled and
            ' rounded, while Bra Cup Size is copied as stored.
            If udtGlobal.CameoModule = 4 OrElse udtGlobal.CameoModule = 7 OrElse udtGlobal.CameoModule = 8 Then
                row = table.Rows.InsertAfter(intRow)
                intRow = intRow + 1
                sLabel = "Bust Depth:"
                sData = ""
                If bBlankTable = False Then
                    sData = (RoundNum(udtMeas.BustDepth * udtGlobal.dUnits).ToString)
                End If
                AddTableCells(table, intRow, "StepLabel", "TableBodyStyle", sLabel, sData)

                row = table.Rows.InsertAfter(intRow)
                intRow = intRow + 1
                sLabel = "Bust Point:"
                sData = ""
                If bBlankTable = False Then
                    sData = (RoundNum(udtMeas.BustPoint * udtGlobal.dUnits).ToString)
                End If
                AddTableCells(table, intRow, "StepLabel", "TableBodyStyle", sLabel, sData)

                row = table.Rows.InsertAfter(intRow)
                intRow = intRow + 1
                sLabel = "Bra Cup Size:"
                sData = ""
                If bBlankTable = False Then
                    sData = udtMeas.BraCupSize
                End If
                AddTableCells(table, intRow, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            ' Module 7 passes both this test and the previous one, so its five extra rows follow
            ' the three bust rows: 11 + 3 + 5 = 19 rows, with intRow ending at 18.
            If udtGlobal.CameoModule = 7 Then
                row = table.Rows.InsertAfter(intRow)
                intRow = intRow + 1
                sLabel = "Bra Bust Circumference:"
                sData = ""
                If bBlankTable = False Then
                    sData = (RoundNum(udtMeas.BraBustCir * udtGlobal.dUnits).ToString)
                End If
                AddTableCells(table, intRow, "StepLabel", "TableBodyStyle", sLabel, sData)

                row = table.Rows.InsertAfter(intRow)
                intRow = intRow + 1
                sLabel = "Bra Bust Point:"
                sData = ""
                If bBlankTable = False Then
                    sData = (RoundNum(udtMeas.BraBustPt * udtGlobal.dUnits).ToString)
                End If
                AddTableCells(table, intRow, "StepLabel", "TableBodyStyle", sLabel, sData)

                row = table.Rows.InsertAfter(intRow)
                intRow = intRow + 1
                sLabel = "Bust Mound:"
                sData = ""
                If bBlankTable = False Then
                    sData = (RoundNum(udtMeas.BustMound * udtGlobal.dUnits).ToString)
                End If
                AddTableCells(table, intRow, "StepLabel", "TableBodyStyle", sLabel, sData)

                row = table.Rows.InsertAfter(intRow)
                intRow = intRow + 1
                sLabel = "Bust Curve:"
                sData = ""
                If bBlankTable = False Then
                    sData = (RoundNum(udtMeas.BustCurve * udtGlobal.dUnits).ToString)
                End If
                AddTableCells(table, intRow, "StepLabel", "TableBodyStyle", sLabel, sData)

                row = table.Rows.InsertAfter(intRow)
                intRow = intRow + 1
                sLabel = "Bust Radius:"
                sData = ""
                If bBlankTable = False Then
                    sData = (RoundNum(udtMeas.BustRadius * udtGlobal.dUnits).ToString)
                End If
                AddTableCells(table, intRow, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            table.BeginUpdate()
            ' The loop bound is taken from intRow, so it matches however many conditional rows
            ' were added: 10 for 11 rows, 11 under module 6, and 18 under module 7.
            intNumRows = intRow

            For intRow = 0 To intNumRows
                For intColumn = 0 To intColumns
                    cell = table.Rows(intRow).Cells(intColumn)
                    SetTableCells(cell, 0.3, Color.White)
                    ChangeCellLineStyle(cell, 0)
                Next intColumn
            Next intRow
            table.EndUpdate()

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodInfo.GetCurrentMethod().Name
            ' Errors are reported, not rethrown, so the caller carries on after a failed table.
            modErrorCodes.GeneralError(sProcName, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Writes the optional measurement table. Each fixed measurement gets a row when it is nonzero
    ''' or when a blank form is asked for, and each custom measurement gets a row when its label
    ''' text is set.
    ''' </summary>
    Friend Sub CreateOptionalMeasurementsTable(bBlankTable As Boolean)
        Dim intRow As Integer
        Dim intColumn As Integer
        Dim intTables As Integer
        Dim intNumRows As Integer
        Dim intNumColumns As Integer = 1
        Dim sData As String

        Try
            intTables = doc.Tables.Count

            ' intNumRows is still 0 here, so the table is created with one row; the final row
            ' count is known only after the conditional rows are added.
            Dim table As DevExpress.XtraRichEdit.API.Native.Table = doc.Tables.Create(doc.Range.End, intNumRows + 1, intNumColumns, DevExpress.XtraRichEdit.API.Native.AutoFitBehaviorType.FixedColumnWidth)
            Dim cell As DevExpress.XtraRichEdit.API.Native.TableCell = Nothing
            Dim row As DevExpress.XtraRichEdit.API.Native.TableRow
            row = table.Rows(intRow)

            row.Cells.Append()
            ' As in the other tables, the count taken before Create indexes the newly appended
            ' table.
            table = doc.Tables(intTables) ' Make the pointer 'table' reference the new table just added to doc.Tables collection
            SetColumnWidth(table, 4)

            ' Add the data and format it.
            If udtOptionalChart.ShortLength <> 0 Or bBlankTable = True Then
                ' This first item writes into the row created with the table, so no row is
                ' inserted for it; every later item inserts its row before writing.
                sLabel = "Center Back/Top Length:"
                sData = ""
                If bBlankTable = False Then
                    sData = (RoundNum(udtOptionalChart.ShortLength * udtGlobal.dUnits).ToString)
                End If
                AddTableCells(table, intRow, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            ' In a blank table every fixed measurement gets a row, so the form lists all fields.
            ' Otherwise a value of 0 leaves its row out.
            If udtOptionalChart.KneeLength <> 0 Or bBlankTable = True Then
                row = table.Rows.InsertAfter(intRow)
                intRow = intRow + 1
                sLabel = "Center Back/Knee Length:"
                sData = ""
                If bBlankTable = False Then
                    sData = (RoundNum(udtOptionalChart.KneeLength * udtGlobal.dUnits).ToString)
                End If
                AddTableCells(table, intRow, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            If udtOptionalChart.FloorLength <> 0 Or bBlankTable = True Then
                row = table.Rows.InsertAfter(intRow)
                intRow = intRow + 1
                sLabel = "Center Back/Floor Length:"
                sData = ""
                If bBlankTable = False Then
                    sData = (RoundNum(udtOptionalChart.FloorLength * udtGlobal.dUnits).ToString)
                End If
                AddTableCells(table, intRow, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            If udtOptionalChart.InseamLength <> 0 Or bBlankTable = True Then
                row = table.Rows.InsertAfter(intRow)
                intRow = intRow + 1
                sLabel = "Pant Inseam Length:"
                sData = ""
                If bBlankTable = False Then
                    sData = (RoundNum(udtOptionalChart.InseamLength * udtGlobal.dUnits).ToString)
                End If
                AddTableCells(table, intRow, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            If udtOptionalChart.KneeDepth <> 0 Or bBlankTable = True Then
                row = table.Rows.InsertAfter(intRow)
                intRow = intRow + 1
                sLabel = "Knee Depth:"
                sData = ""
                If bBlankTable = False Then
                    sData = (RoundNum(udtOptionalChart.KneeDepth * udtGlobal.dUnits).ToString)
                End If
                AddTableCells(table, intRow, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            If udtOptionalChart.SideseamFloor <> 0 Or bBlankTable = True Then
                row = table.Rows.InsertAfter(intRow)
                intRow = intRow + 1
                sLabel = "Sideseam to Floor:"
                sData = ""
                If bBlankTable = False Then
                    sData = (RoundNum(udtOptionalChart.SideseamFloor * udtGlobal.dUnits).ToString)
                End If
                AddTableCells(table, intRow, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            ' And binds tighter than Or, so this reads (giBodyType = 0 And UnderBust <> 0) Or
            ' bBlankTable; a blank table therefore shows the Underbust row whatever giBodyType is.
            If giBodyType = 0 And udtOptionalChart.UnderBust <> 0 Or bBlankTable = True Then
                row = table.Rows.InsertAfter(intRow)
                intRow = intRow + 1
                sLabel = "Underbust Circumference:"
                sData = ""
                If bBlankTable = False Then
                    sData = (RoundNum(udtOptionalChart.UnderBust * udtGlobal.dUnits).ToString)
                End If
                AddTableCells(table, intRow, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            If udtOptionalChart.HighHipCir <> 0 Or bBlankTable = True Then
                row = table.Rows.InsertAfter(intRow)
                intRow = intRow + 1
                ' The row labelled Low Waist Circumference displays udtOptionalChart.HighHipCir.
                sLabel = "Low Waist Circumference:"
                sData = ""
                If bBlankTable = False Then
                    sData = (RoundNum(udtOptionalChart.HighHipCir * udtGlobal.dUnits).ToString)
                End If
                AddTableCells(table, intRow, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            If udtOptionalChart.ElbowLength <> 0 Or bBlankTable = True Then
                row = table.Rows.InsertAfter(intRow)
                intRow = intRow + 1
                sLabel = "Underarm to Elbow:"
                sData = ""
                If bBlankTable = False Then
                    sData = (RoundNum(udtOptionalChart.ElbowLength * udtGlobal.dUnits).ToString)
                End If
                AddTableCells(table, intRow, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            If udtOptionalChart.WristLength <> 0 Or bBlankTable = True Then
                row = table.Rows.InsertAfter(intRow)
                intRow = intRow + 1
                sLabel = "Underarm to Wrist:"
                sData = ""
                If bBlankTable = False Then
                    sData = (RoundNum(udtOptionalChart.WristLength * udtGlobal.dUnits).ToString)
                End If
                AddTableCells(table, intRow, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            ' The ten custom rows depend only on their label text being non-empty, not on
            ' bBlankTable. The user's text becomes the label, and the paired MeasN value fills
            ' column 1 unless the form is blank.
            If udtOptionalChart.MeasText1 <> "" Then
                row = table.Rows.InsertAfter(intRow)
                intRow = intRow + 1
                sLabel = udtOptionalChart.MeasText1
                sData = ""
                If bBlankTable = False Then
                    ' Custom values are scaled by dUnits and rounded the same way as the fixed
                    ' measurements.
                    sData = (RoundNum(udtOptionalChart.Meas1 * udtGlobal.dUnits).ToString)
                End If
                AddTableCells(table, intRow, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            If udtOptionalChart.MeasText2 <> "" Then
                row = table.Rows.InsertAfter(intRow)
                intRow = intRow + 1
                sLabel = udtOptionalChart.MeasText2
                sData = ""
                If bBlankTable = False Then
                    sData = (RoundNum(udtOptionalChart.Meas2 * udtGlobal.dUnits).ToString)
                End If
                AddTableCells(table, intRow, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            If udtOptionalChart.MeasText3 <> "" Then
                row = table.Rows.InsertAfter(intRow)
                intRow = intRow + 1
                sLabel = udtOptionalChart.MeasText3
                sData = ""
                If bBlankTable = False Then
                    sData = (RoundNum(udtOptionalChart.Meas3 * udtGlobal.dUnits).ToString)
                End If
                AddTableCells(table, intRow, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            If udtOptionalChart.MeasText4 <> "" Then
                row = table.Rows.InsertAfter(intRow)
                intRow = intRow + 1
                sLabel = udtOptionalChart.MeasText4
                sData = ""
                If bBlankTable = False Then
                    sData = (RoundNum(udtOptionalChart.Meas4 * udtGlobal.dUnits).ToString)
                End If
                AddTableCells(table, intRow, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            If udtOptionalChart.MeasText5 <> "" Then
                row = table.Rows.InsertAfter(intRow)
                intRow = intRow + 1
                sLabel = udtOptionalChart.MeasText5
                sData = ""
                If bBlankTable = False Then
                    sData = (RoundNum(udtOptionalChart.Meas5 * udtGlobal.dUnits).ToString)
                End If
                AddTableCells(table, intRow, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            If udtOptionalChart.MeasText6 <> "" Then
                row = table.Rows.InsertAfter(intRow)
                intRow = intRow + 1
                sLabel = udtOptionalChart.MeasText6
                sData = ""
                If bBlankTable = False Then
                    sData = (RoundNum(udtOptionalChart.Meas6 * udtGlobal.dUnits).ToString)
                End If
                AddTableCells(table, intRow, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            If udtOptionalChart.MeasText7 <> "" Then
                row = table.Rows.InsertAfter(intRow)
                intRow = intRow + 1
                sLabel = udtOptionalChart.MeasText7
                sData = ""
                If bBlankTable = False Then
                    sData = (RoundNum(udtOptionalChart.Meas7 * udtGlobal.dUnits).ToString)
                End If
                AddTableCells(table, intRow, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            If udtOptionalChart.MeasText8 <> "" Then
                row = table.Rows.InsertAfter(intRow)
                intRow = intRow + 1
                sLabel = udtOptionalChart.MeasText8
                sData = ""
                If bBlankTable = False Then
                    sData = (RoundNum(udtOptionalChart.Meas8 * udtGlobal.dUnits).ToString)
                End If
                AddTableCells(table, intRow, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            If udtOptionalChart.MeasText9 <> "" Then
                row = table.Rows.InsertAfter(intRow)
                intRow = intRow + 1
                sLabel = udtOptionalChart.MeasText9
                sData = ""
                If bBlankTable = False Then
                    sData = (RoundNum(udtOptionalChart.Meas9 * udtGlobal.dUnits).ToString)
                End If
                AddTableCells(table, intRow, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            If udtOptionalChart.MeasText10 <> "" Then
                row = table.Rows.InsertAfter(intRow)
                intRow = intRow + 1
                sLabel = udtOptionalChart.MeasText10
                sData = ""
                If bBlankTable = False Then
                    sData = (RoundNum(udtOptionalChart.Meas10 * udtGlobal.dUnits).ToString)
                End If
                AddTableCells(table, intRow, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            ' Cell styling for the whole table is batched inside a single update.
            table.BeginUpdate()

            ' Example: a blank form with no custom labels gives 10 fixed rows, so intRow ends at 9
            ' and the loop covers rows 0 to 9; each non-empty MeasText adds one row.
            intNumRows = intRow

            For intRow = 0 To intNumRows
                ' intNumColumns is 1, so both the label cell and the value cell of each row are
                ' styled.
                For intColumn = 0 To intNumColumns
                    cell = table.Rows(intRow).Cells(intColumn)
                    SetTableCells(cell, 0.3, Color.White)
                    ChangeCellLineStyle(cell, 0)
                Next
            Next
            table.EndUpdate()

        Catch ex As Exception
            ' As in the other tables, the failure goes to GeneralError under this method's name,
            ' and any rows already written remain in doc.
            Dim sProcName As String = System.Reflection.MethodInfo.GetCurrentMethod().Name
            modErrorCodes.GeneralError(sProcName, ex)
        End Try
    End Sub

End Module
