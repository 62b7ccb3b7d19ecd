' Builds two-column label/value tables at the end of the shared rich-edit document `doc` for
' printed measurement and client reports. The data comes from the shared structures udtMeas,
' udtOptionalChart, udtClient and udtGlobal. Each method first records the table count and creates
' a one-cell table at the document end. It then appends a second cell and fetches the new table
' again by index. It fills rows one by one through AddTableCells, inserting a row after the
' current last row and advancing a counter, so the counter always holds the last row index. A
' final pass inside BeginUpdate/EndUpdate visits every row and both columns to apply SetTableCells
' and remove cell borders. Any exception is passed to GeneralError with the method name.
Imports DevExpress.XtraRichEdit.API.Native

Module modSYSMeasuresTables
    ''' <summary>
    ''' Scratch label text, overwritten before every row the measurement methods write.
    ''' CreateClientsTable declares a local of the same name, which hides this field there.
    ''' </summary>
    Dim sLabel As String
    ''' <summary>
    ''' Scratch value text used by the header and client tables. The two measurement-value tables
    ''' use their local BodyData instead.
    ''' </summary>
    Dim sData As String

    ''' <summary>
    ''' Writes Chart Name, Date Created and Units rows, plus a Seated Figure row only when that flag
    ''' is set, so the table ends with 3 or 4 rows. bBlankTable blanks only the chart name; date and
    ''' units are still printed.
    ''' </summary>
    Friend Sub CreateMeasurementsHeaderTable(ByVal bBlankTable As Boolean)
        'Called when printing Measurements to Word Document
        ' bBlankTable - boolean variable determining whether to print a blank report sheet
        Dim N As Integer
        Dim lRow As Integer
        Dim i As Integer
        Dim iStartCol As Integer = 1
        Dim iEndRow As Integer
        Try
            ' Counting before the Create call means this count equals the zero-based index the new
            ' table gets when it is added after all existing tables.
            Dim iTable As Integer = doc.Tables.Count
            ' One row and one column at the end of the document; the Append below turns row 0 into
            ' the label cell (column 0) and the value cell (column 1).
            Dim tbl As Table = doc.Tables.Create(doc.Range.End, 1, 1)
            Dim cel As TableCell = Nothing
            tbl.Rows(0).Cells.Append()
            ' The working reference is replaced by the table found at the recorded index, so every
            ' later step acts on the table at position iTable.
            tbl = doc.Tables(iTable) 'set the table reference

            SetColumnWidth(tbl, 4)

            sLabel = "Chart Name:"
            sData = ""
            ' On a blank sheet the chart name cell stays empty so it can be filled in by hand.
            If bBlankTable = False Then
                sData = udtMeas.ChartName
            End If
            ' Row 0 already exists from Create, so the first pair is written without inserting;
            ' lRow is still 0 here.
            AddTableCells(tbl, lRow, "StepLabel", "TableBodyStyle", sLabel, sData)
            ' Insert after the last row, then increment, so lRow always names the newest row.
            ' Skipping the increment would overwrite the previous row's cells.
            Dim row As TableRow = tbl.Rows.InsertAfter(lRow) 'add a row
            lRow += 1

            ' VB string comparison treats Nothing and "" as equal, so both get today's short date.
            ' The default is stored back into udtMeas and stays there after this printout.
            If udtMeas.DateEntered = vbNullString Then
                udtMeas.DateEntered = Today.ToShortDateString
            End If
            sLabel = "Date Created:"
            sData = udtMeas.DateEntered
            AddTableCells(tbl, lRow, "StepLabel", "TableBodyStyle", sLabel, sData)
            row = tbl.Rows.InsertAfter(lRow) 'add a row
            lRow += 1

            'Set Measurement Table Units
            sLabel = "Units:"
            ' Only the CENTIMETERS value prints "Centimeters"; every other unit setting falls to
            ' "Inches".
            Select Case udtGlobal.iUnits
                Case MEASUNITS.CENTIMETERS
                    sData = "Centimeters"
                Case Else
                    sData = "Inches"
            End Select
            AddTableCells(tbl, lRow, "StepLabel", "TableBodyStyle", sLabel, sData)

            ' The row and its insert are added only for True, so when the flag is off the table
            ' stays at three rows.
            If udtMeas.SeatedFigure Then
                'Ignore seated figure if not True
                row = tbl.Rows.InsertAfter(lRow) 'add a row
                lRow += 1
                sLabel = "Seated Figure:"
                sData = "Yes"
                AddTableCells(tbl, lRow, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            'Format the table
            tbl.BeginUpdate()
            ' lRow is the last row index, so the inclusive loop covers every row: 2 without the
            ' seated row, 3 with it.
            iEndRow = lRow
            For N = 0 To iEndRow
                ' iStartCol is 1 and is used as the last column index, so the inner loop visits
                ' both the label and value columns.
                For i = 0 To iStartCol
                    cel = tbl.Rows(N).Cells(i)
                    SetTableCells(cel, 0.3F, Color.White)
                    ChangeCellLineStyle(cel, CellBorderLineStyle.None)
                Next i
            Next N
            tbl.EndUpdate()

        Catch ex As Exception
            ' The method name for the error report is read through reflection. Any rows already
            ' inserted stay in the document.
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Writes the core body measurements as label/value rows. Each numeric value is multiplied by
    ''' udtGlobal.dUnits and rounded to udtGlobal.RoundUnits decimals. Extra bust rows depend on
    ''' udtGlobal.CameoModule.
    ''' </summary>
    Friend Sub CreateMeasurementsTable(ByVal bBlankTable As Boolean)
        ' Called when printing Measurements to Word Document
        ' Uses the current document settings for digits to print measurements
        ' bBlankTable - boolean variable determining whether to print a blank report sheet
        Dim N As Integer
        Dim iStartCol As Integer = 1
        Dim lRow As Integer
        Dim i As Integer
        Dim iEndRow As Integer
        Dim BodyData As String = ""
        Try

            Dim iTable As Integer = doc.Tables.Count
            Dim tbl As Table = doc.Tables.Create(doc.Range.End, 1, 1)
            Dim cel As TableCell = Nothing
            tbl.Rows(lRow).Cells.Append()
            tbl = doc.Tables(iTable) 'set the table reference

            SetColumnWidth(tbl, 4)

            sLabel = "Chest Circumference:"
            If bBlankTable = False Then
                ' For example, ChestCir 36 with dUnits 2.54 and RoundUnits 1 gives 91.44, printed
                ' as "91.4". Math.Round rounds midpoints to even, and ToString follows the current
                ' culture's decimal separator.
                BodyData = Math.Round((udtMeas.ChestCir * udtGlobal.dUnits), udtGlobal.RoundUnits).ToString
            End If
            ' Row 0 already exists, so the first measurement is written before any insert, the
            ' same as in the header table.
            AddTableCells(tbl, lRow, "StepLabel", "TableBodyStyle", sLabel, BodyData)

            Dim row As TableRow = tbl.Rows.InsertAfter(lRow) 'add a row
            lRow += 1
            sLabel = "Center Back Length:"
            ' BodyData is cleared before each row so a blank sheet never carries over the previous
            ' row's value.
            BodyData = ""
            If bBlankTable = False Then
                BodyData = Math.Round((udtMeas.Cb * udtGlobal.dUnits), udtGlobal.RoundUnits).ToString
            End If
            AddTableCells(tbl, lRow, "StepLabel", "TableBodyStyle", sLabel, BodyData)

            row = tbl.Rows.InsertAfter(lRow) 'add a row
            lRow += 1
            sLabel = "Back Shoulder Width:"
            BodyData = ""
            If bBlankTable = False Then
                BodyData = Math.Round(udtMeas.BWidth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
            End If
            AddTableCells(tbl, lRow, "StepLabel", "TableBodyStyle", sLabel, BodyData)

            row = tbl.Rows.InsertAfter(lRow) 'add a row
            lRow += 1
            sLabel = "Back Shoulder Slope:"
            BodyData = ""
            If bBlankTable = False Then
                BodyData = Math.Round(udtMeas.BSlope * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
            End If
            AddTableCells(tbl, lRow, "StepLabel", "TableBodyStyle", sLabel, BodyData)

            row = tbl.Rows.InsertAfter(lRow) 'add a row
            lRow += 1
            sLabel = "Neck Circumference:"
            BodyData = ""
            If bBlankTable = False Then
                BodyData = Math.Round(udtMeas.NeckCir * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
            End If
            AddTableCells(tbl, lRow, "StepLabel", "TableBodyStyle", sLabel, BodyData)

            row = tbl.Rows.InsertAfter(lRow) 'add a row
            lRow += 1
            sLabel = "Waist Circumference:"
            BodyData = ""
            If bBlankTable = False Then
                BodyData = Math.Round(udtMeas.WaistCir * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
            End If
            AddTableCells(tbl, lRow, "StepLabel", "TableBodyStyle", sLabel, BodyData)

            row = tbl.Rows.InsertAfter(lRow) 'add a row
            lRow += 1
            sLabel = "Hip Circumference:"
            BodyData = ""
            If bBlankTable = False Then
                BodyData = Math.Round(udtMeas.HipCir * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
            End If
            AddTableCells(tbl, lRow, "StepLabel", "TableBodyStyle", sLabel, BodyData)

            row = tbl.Rows.InsertAfter(lRow) 'add a row
            lRow += 1
            sLabel = "Crotch Length:"
            BodyData = ""
            If bBlankTable = False Then
                BodyData = Math.Round(udtMeas.CrotchLength * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
            End If
            AddTableCells(tbl, lRow, "StepLabel", "TableBodyStyle", sLabel, BodyData)

            row = tbl.Rows.InsertAfter(lRow) 'add a row
            lRow += 1
            sLabel = "Shoulder to Wrist:"
            BodyData = ""
            If bBlankTable = False Then
                BodyData = Math.Round(udtMeas.ShWrist * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
            End If
            AddTableCells(tbl, lRow, "StepLabel", "TableBodyStyle", sLabel, BodyData)

            row = tbl.Rows.InsertAfter(lRow) 'add a row
            lRow += 1
            sLabel = "Bicep Circumference:"
            BodyData = ""
            If bBlankTable = False Then
                BodyData = Math.Round(udtMeas.Bicep * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
            End If
            AddTableCells(tbl, lRow, "StepLabel", "TableBodyStyle", sLabel, BodyData)

            row = tbl.Rows.InsertAfter(lRow) 'add a row
            lRow += 1
            sLabel = "Height:"
            BodyData = ""
            If bBlankTable = False Then
                BodyData = Math.Round(udtMeas.Height * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
            End If
            AddTableCells(tbl, lRow, "StepLabel", "TableBodyStyle", sLabel, BodyData)

            ' The two body modules and the two dress modules go on to the bust depth, bust point
            ' and cup size rows; every other module skips them.
            Select Case udtGlobal.CameoModule
                Case MEASMODULE.LEGACY_BODY, MEASMODULE.LEGACY_DRESS, MEASMODULE.MY_BODY, MEASMODULE.MY_DRESS
                    'Do nothing
                Case Else
                    ' Jumps past the three bust rows. The MEAS3D check below then adds nothing for
                    ' these modules, because it admits only body modules.
                    GoTo MEAS3D
            End Select

            'Bust depth measurement
            row = tbl.Rows.InsertAfter(lRow) 'add a row
            lRow += 1
            sLabel = "Bust Depth:"
            BodyData = ""
            If bBlankTable = False Then
                BodyData = Math.Round(udtMeas.BustDepth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
            End If
            AddTableCells(tbl, lRow, "StepLabel", "TableBodyStyle", sLabel, BodyData)

            row = tbl.Rows.InsertAfter(lRow) 'add a row
            lRow += 1
            sLabel = "Bust Point:"
            BodyData = ""
            If bBlankTable = False Then
                BodyData = Math.Round(udtMeas.BustPoint * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
            End If
            AddTableCells(tbl, lRow, "StepLabel", "TableBodyStyle", sLabel, BodyData)

            row = tbl.Rows.InsertAfter(lRow) 'add a row
            lRow += 1
            sLabel = "Bra Cup Size:"
            BodyData = ""
            If bBlankTable = False Then
                ' Cup size is printed as stored, with no unit scaling or rounding.
                BodyData = udtMeas.BraCupSize
            End If
            AddTableCells(tbl, lRow, "StepLabel", "TableBodyStyle", sLabel, BodyData)

MEAS3D: 'Add modules which deal with bust measurements
            ' Only the two body modules reach this block. So body modules end with 19 rows (lRow
            ' 18), dress modules with 14 (lRow 13), and all others with the 11 base rows (lRow
            ' 10).
            If udtGlobal.CameoModule = MEASMODULE.MY_BODY Or udtGlobal.CameoModule = MEASMODULE.LEGACY_BODY Then
                row = tbl.Rows.InsertAfter(lRow) 'add a row
                lRow += 1
                sLabel = "Bra Bust Circumference:"
                BodyData = ""
                If bBlankTable = False Then
                    BodyData = Math.Round(udtMeas.BraBustCir * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                End If
                AddTableCells(tbl, lRow, "StepLabel", "TableBodyStyle", sLabel, BodyData)

                row = tbl.Rows.InsertAfter(lRow) 'add a row
                lRow += 1
                sLabel = "Bra Bust Point:"
                BodyData = ""
                If bBlankTable = False Then
                    BodyData = Math.Round(udtMeas.BraBustPt * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                End If
                AddTableCells(tbl, lRow, "StepLabel", "TableBodyStyle", sLabel, BodyData)

                row = tbl.Rows.InsertAfter(lRow) 'add a row
                lRow += 1
                sLabel = "Bust Mound:"
                BodyData = ""
                If bBlankTable = False Then
                    BodyData = Math.Round(udtMeas.BustMound * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                End If
                AddTableCells(tbl, lRow, "StepLabel", "TableBodyStyle", sLabel, BodyData)

                row = tbl.Rows.InsertAfter(lRow) 'add a row
                lRow += 1
                sLabel = "Bust Curve:"
                BodyData = ""
                If bBlankTable = False Then
                    BodyData = Math.Round(udtMeas.BustCurve * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                End If
                AddTableCells(tbl, lRow, "StepLabel", "TableBodyStyle", sLabel, BodyData)

                row = tbl.Rows.InsertAfter(lRow) 'add a row
                lRow += 1
                sLabel = "Bust Radius:"
                BodyData = ""
                If bBlankTable = False Then
                    BodyData = Math.Round(udtMeas.BustRadius * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                End If
                AddTableCells(tbl, lRow, "StepLabel", "TableBodyStyle", sLabel, BodyData)
            End If

            'Format the table
            tbl.BeginUpdate()
            ' The formatting loop uses the final lRow, so it covers exactly the rows added along
            ' whichever module path was taken.
            iEndRow = lRow
            For N = 0 To iEndRow
                For i = 0 To iStartCol
                    cel = tbl.Rows(N).Cells(i)
                    SetTableCells(cel, 0.3F, Color.White)
                    ChangeCellLineStyle(cel, CellBorderLineStyle.None)
                Next i
            Next N
            tbl.EndUpdate()

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Lists optional chart measurements. A fixed measurement row appears when its value is nonzero
    ''' or a blank sheet is requested. Each of the ten custom rows appears when its label text is
    ''' non-empty, and on a blank sheet it prints with an empty value.
    ''' </summary>
    Friend Sub CreateOptionalMeasurementsTable(ByVal bBlankTable As Boolean)
        ' Called when printing Measurements to Word Document
        ' bBlankTable - boolean variable determining whether to print a blank report sheet
        'optional cells for listing options chart picks along with their data
        Dim N As Integer
        Dim lRow As Integer
        Dim iNumCells As Integer = 1
        Dim iDigits As Integer
        Dim iTotalRows As Integer
        Try

            'Set up table to print out selected Optional Measurements
            Dim BodyData As String = ""
            Dim iTable As Integer = doc.Tables.Count
            ' iTotalRows is still 0 here, so the table starts with one row, and iNumCells 1 gives
            ' one column before the Append adds the second.
            Dim tbl As Table = doc.Tables.Create(
                doc.Range.End, iTotalRows + 1, iNumCells, AutoFitBehaviorType.AutoFitToWindow)
            Dim cel As TableCell = Nothing
            tbl.Rows(lRow).Cells.Append()
            tbl = doc.Tables(iTable) 'set the table reference
            SetColumnWidth(tbl, 4)

            'measurements other than the default ones
            If udtOptionalChart.ShortLength <> Nothing Or bBlankTable = True Then
                sLabel = "Center Back/Top Length:"
                BodyData = ""
                If bBlankTable = False Then
                    BodyData = Math.Round(udtOptionalChart.ShortLength * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                End If
                ' Only this first optional row writes into the existing row 0 without inserting.
                ' Every later row inserts after lRow.
                AddTableCells(tbl, lRow, "StepLabel", "TableBodyStyle", sLabel, BodyData)
            End If

            ' If the top length was skipped, row 0 is still empty and this inserts the knee row at
            ' index 1, leaving the gap removed near the end.
            If udtOptionalChart.KneeLength <> Nothing Or bBlankTable = True Then
                Dim row As TableRow = tbl.Rows.InsertAfter(lRow) 'add a row
                lRow += 1
                sLabel = "Center Back/Knee Length:"
                BodyData = ""
                If bBlankTable = False Then
                    BodyData = Math.Round(udtOptionalChart.KneeLength * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                End If
                AddTableCells(tbl, lRow, "StepLabel", "TableBodyStyle", sLabel, BodyData)
            End If

            If udtOptionalChart.FloorLength <> Nothing Or bBlankTable = True Then
                Dim row As TableRow = tbl.Rows.InsertAfter(lRow) 'add a row
                lRow += 1
                sLabel = "Center Back/Floor Length:"
                BodyData = ""
                If bBlankTable = False Then
                    BodyData = Math.Round(udtOptionalChart.FloorLength * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                End If
                AddTableCells(tbl, lRow, "StepLabel", "TableBodyStyle", sLabel, BodyData)
            End If

            If udtOptionalChart.InseamLength <> Nothing Or bBlankTable = True Then
                Dim row As TableRow = tbl.Rows.InsertAfter(lRow) 'add a row
                lRow += 1
                sLabel = "Pant Inseam Length:"
                BodyData = ""
                If bBlankTable = False Then
                    BodyData = Math.Round(udtOptionalChart.InseamLength * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                End If
                AddTableCells(tbl, lRow, "StepLabel", "TableBodyStyle", sLabel, BodyData)
            End If

            If udtOptionalChart.KneeDepth <> Nothing Or bBlankTable = True Then
                Dim row As TableRow = tbl.Rows.InsertAfter(lRow) 'add a row
                lRow += 1
                sLabel = "Knee Depth:"
                BodyData = ""
                If bBlankTable = False Then
                    BodyData = Math.Round(udtOptionalChart.KneeDepth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                End If
                AddTableCells(tbl, lRow, "StepLabel", "TableBodyStyle", sLabel, BodyData)
            End If

            If udtOptionalChart.SideseamFloor <> Nothing Or bBlankTable = True Then
                Dim row As TableRow = tbl.Rows.InsertAfter(lRow) 'add a row
                lRow += 1
                sLabel = "Sideseam to Floor:"
                BodyData = ""
                If bBlankTable = False Then
                    BodyData = Math.Round(udtOptionalChart.SideseamFloor * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                End If
                AddTableCells(tbl, lRow, "StepLabel", "TableBodyStyle", sLabel, BodyData)
            End If

            ' And binds tighter than Or, so this is (female and underbust nonzero) or blank. A
            ' blank sheet therefore includes the underbust row for every body type.
            If udtGlobal.BodyType = BODYTYPE.FEMALE And udtOptionalChart.UnderBust <> Nothing Or bBlankTable = True Then
                'Under Bust visible only for Women's body type and if dimension selected.
                Dim row As TableRow = tbl.Rows.InsertAfter(lRow) 'add a row
                lRow += 1
                sLabel = "Underbust Circumference:"
                BodyData = ""
                If bBlankTable = False Then
                    BodyData = Math.Round(udtOptionalChart.UnderBust * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                End If
                AddTableCells(tbl, lRow, "StepLabel", "TableBodyStyle", sLabel, BodyData)
            End If

            If udtOptionalChart.HighHipCir <> Nothing Or bBlankTable = True Then
                Dim row As TableRow = tbl.Rows.InsertAfter(lRow) 'add a row
                lRow += 1
                sLabel = "Low Waist Circumference:"
                BodyData = ""
                If bBlankTable = False Then
                    ' HighHipCir supplies the value for the row labelled as the low waist.
                    BodyData = Math.Round(udtOptionalChart.HighHipCir * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                End If
                AddTableCells(tbl, lRow, "StepLabel", "TableBodyStyle", sLabel, BodyData)
            End If

            If udtOptionalChart.ElbowLength <> Nothing Or bBlankTable = True Then
                Dim row As TableRow = tbl.Rows.InsertAfter(lRow) 'add a row
                lRow += 1
                sLabel = "Underarm to Elbow:"
                BodyData = ""
                If bBlankTable = False Then
                    BodyData = Math.Round(udtOptionalChart.ElbowLength * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                End If
                AddTableCells(tbl, lRow, "StepLabel", "TableBodyStyle", sLabel, BodyData)
            End If

            If udtOptionalChart.WristLength <> Nothing Or bBlankTable = True Then
                Dim row As TableRow = tbl.Rows.InsertAfter(lRow) 'add a row
                lRow += 1
                sLabel = "Underarm to Wrist:"
                BodyData = ""
                If bBlankTable = False Then
                    BodyData = Math.Round(udtOptionalChart.WristLength * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                End If
                AddTableCells(tbl, lRow, "StepLabel", "TableBodyStyle", sLabel, BodyData)
            End If

            ' Custom rows use their stored label text as the label. They are not forced onto a
            ' blank sheet: an empty label hides the row even when bBlankTable is True.
            If udtOptionalChart.MeasText1 <> "" Then
                Dim row As TableRow = tbl.Rows.InsertAfter(lRow) 'add a row
                lRow += 1
                sLabel = udtOptionalChart.MeasText1
                BodyData = ""
                If bBlankTable = False Then
                    ' Meas1 through Meas10 go through the same unit scaling and rounding as the
                    ' fixed rows.
                    BodyData = Math.Round(udtOptionalChart.Meas1 * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                End If
                AddTableCells(tbl, lRow, "StepLabel", "TableBodyStyle", sLabel, BodyData)
            End If

            If udtOptionalChart.MeasText2 <> "" Then
                Dim row As TableRow = tbl.Rows.InsertAfter(lRow) 'add a row
                lRow += 1
                sLabel = udtOptionalChart.MeasText2
                BodyData = ""
                If bBlankTable = False Then
                    BodyData = Math.Round(udtOptionalChart.Meas2 * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                End If
                AddTableCells(tbl, lRow, "StepLabel", "TableBodyStyle", sLabel, BodyData)
            End If

            If udtOptionalChart.MeasText3 <> "" Then
                Dim row As TableRow = tbl.Rows.InsertAfter(lRow) 'add a row
                lRow += 1
                sLabel = udtOptionalChart.MeasText3
                BodyData = ""
                If bBlankTable = False Then
                    BodyData = Math.Round(udtOptionalChart.Meas3 * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                End If
                AddTableCells(tbl, lRow, "StepLabel", "TableBodyStyle", sLabel, BodyData)
            End If

            If udtOptionalChart.MeasText4 <> "" Then
                Dim row As TableRow = tbl.Rows.InsertAfter(lRow) 'add a row
                lRow += 1
                sLabel = udtOptionalChart.MeasText4
                BodyData = ""
                If bBlankTable = False Then
                    BodyData = Math.Round(udtOptionalChart.Meas4 * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                End If
                AddTableCells(tbl, lRow, "StepLabel", "TableBodyStyle", sLabel, BodyData)
            End If

            If udtOptionalChart.MeasText5 <> "" Then
                Dim row As TableRow = tbl.Rows.InsertAfter(lRow) 'add a row
                lRow += 1
                sLabel = udtOptionalChart.MeasText5
                BodyData = ""
                If bBlankTable = False Then
                    BodyData = Math.Round(udtOptionalChart.Meas5 * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                End If
                AddTableCells(tbl, lRow, "StepLabel", "TableBodyStyle", sLabel, BodyData)
            End If

            If udtOptionalChart.MeasText6 <> "" Then
                Dim row As TableRow = tbl.Rows.InsertAfter(lRow) 'add a row
                lRow += 1
                sLabel = udtOptionalChart.MeasText6
                BodyData = ""
                If bBlankTable = False Then
                    BodyData = Math.Round(udtOptionalChart.Meas6 * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                End If
                AddTableCells(tbl, lRow, "StepLabel", "TableBodyStyle", sLabel, BodyData)
            End If

            If udtOptionalChart.MeasText7 <> "" Then
                Dim row As TableRow = tbl.Rows.InsertAfter(lRow) 'add a row
                lRow += 1
                sLabel = udtOptionalChart.MeasText7
                BodyData = ""
                If bBlankTable = False Then
                    BodyData = Math.Round(udtOptionalChart.Meas7 * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                End If
                AddTableCells(tbl, lRow, "StepLabel", "TableBodyStyle", sLabel, BodyData)
            End If

            If udtOptionalChart.MeasText8 <> "" Then
                Dim row As TableRow = tbl.Rows.InsertAfter(lRow) 'add a row
                lRow += 1
                sLabel = udtOptionalChart.MeasText8
                BodyData = ""
                If bBlankTable = False Then
                    BodyData = Math.Round(udtOptionalChart.Meas8 * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                End If
                AddTableCells(tbl, lRow, "StepLabel", "TableBodyStyle", sLabel, BodyData)
            End If

            If udtOptionalChart.MeasText9 <> "" Then
                Dim row As TableRow = tbl.Rows.InsertAfter(lRow) 'add a row
                lRow += 1
                sLabel = udtOptionalChart.MeasText9
                BodyData = ""
                If bBlankTable = False Then
                    BodyData = Math.Round(udtOptionalChart.Meas9 * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                End If
                AddTableCells(tbl, lRow, "StepLabel", "TableBodyStyle", sLabel, BodyData)
            End If

            If udtOptionalChart.MeasText10 <> "" Then
                Dim row As TableRow = tbl.Rows.InsertAfter(lRow) 'add a row
                lRow += 1
                sLabel = udtOptionalChart.MeasText10
                BodyData = ""
                If bBlankTable = False Then
                    BodyData = Math.Round(udtOptionalChart.Meas10 * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                End If
                AddTableCells(tbl, lRow, "StepLabel", "TableBodyStyle", sLabel, BodyData)
            End If

            ' Row 0 is filled only by the top length row. When it was skipped and later rows exist,
            ' remove the unused first row.
            If Not (udtOptionalChart.ShortLength <> Nothing Or bBlankTable = True) And lRow > 0 Then
                ' Example: top length 0, knee and floor set gives empty row 0, knee at 1 and floor
                ' at 2 (lRow 2). After the delete, knee is 0, floor is 1 and lRow is 1. If nothing
                ' was selected, lRow stays 0 and the empty row remains.
                tbl.Rows(0).Delete()
                ' Keeps lRow equal to the last row index so the formatting loop does not run past
                ' the table.
                lRow -= 1
            End If

            'Format the table
            tbl.BeginUpdate()
            ' iTotalRows is reused here as the final row index after any deletion.
            iTotalRows = lRow
            For N = 0 To iTotalRows
                ' iDigits serves only as the column index, running 0 to 1 because iNumCells is 1.
                For iDigits = 0 To iNumCells
                    cel = tbl.Rows(N).Cells(iDigits)
                    SetTableCells(cel, 0.3F, Color.White)
                    ChangeCellLineStyle(cel, CellBorderLineStyle.None)
                Next iDigits
            Next N
            tbl.EndUpdate()

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Prints client details as label/value rows. Name, date created and the closing Active row
    ''' always appear; every other field appears only when non-empty. It reads udtClient only and
    ''' takes no blank-sheet flag.
    ''' </summary>
    Friend Sub CreateClientsTable()
        'Create the client table printout information
        Dim i As Integer
        Dim j As Integer
        Dim lRow As Integer
        Dim iEndRow As Integer
        Dim iStartCol As Integer = 1

        Dim sLabel As String
        Try

            Dim iTable As Integer = doc.Tables.Count
            ' iEndRow is 0 and iStartCol is 1 at this point, so this creates a single cell, and
            ' the Append below makes the second column.
            Dim tbl As Table = doc.Tables.Create(doc.Range.End, iEndRow + 1, iStartCol, AutoFitBehaviorType.AutoFitToWindow)
            Dim cel As TableCell = Nothing
            tbl.Rows(0).Cells.Append()
            tbl = doc.Tables(iTable) 'set the table reference

            ' Unlike the measurement tables, this one sets a fixed preferred width on the whole
            ' table instead of calling SetColumnWidth.
            tbl.SetPreferredWidth(5, WidthType.Fixed)

            sLabel = "Client Name:"
            sData = ""
            ' First and last name are joined with one space, so two empty names print as a single
            ' space.
            sData = udtClient.FirstName & " " & udtClient.LastName
            AddTableCells(tbl, lRow, "StepLabel", "TableBodyStyle", sLabel, sData)

            Dim row As TableRow = tbl.Rows.InsertAfter(lRow) 'add a row
            lRow += 1
            sLabel = "Date Created:"
            ' The date is printed as stored; unlike the header table, an empty date is not
            ' replaced with today's date.
            sData = udtClient.DateEntered
            AddTableCells(tbl, lRow, "StepLabel", "TableBodyStyle", sLabel, sData)

            ' Because VB compares Nothing as equal to "", unset fields are skipped the same way as
            ' empty ones.
            If udtClient.CompanyName <> "" Then
                row = tbl.Rows.InsertAfter(lRow) 'add a row
                lRow += 1
                sLabel = "Company:"
                sData = udtClient.CompanyName
                AddTableCells(tbl, lRow, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            If udtClient.Title <> "" Then
                row = tbl.Rows.InsertAfter(lRow) 'add a row
                lRow += 1
                sLabel = "Title:"
                sData = udtClient.Title
                AddTableCells(tbl, lRow, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            If udtClient.Address1 <> "" Then
                row = tbl.Rows.InsertAfter(lRow) 'add a row
                lRow += 1
                sLabel = "Address:"
                sData = udtClient.Address1
                AddTableCells(tbl, lRow, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            If udtClient.Address2 <> "" Then
                row = tbl.Rows.InsertAfter(lRow) 'add a row
                lRow += 1
                sLabel = "Address"
                sData = udtClient.Address2
                AddTableCells(tbl, lRow, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            If udtClient.City <> "" Then
                row = tbl.Rows.InsertAfter(lRow) 'add a row
                lRow += 1
                sLabel = "City:"
                sData = udtClient.City
                AddTableCells(tbl, lRow, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            If udtClient.State <> "" Then
                row = tbl.Rows.InsertAfter(lRow) 'add a row
                lRow += 1
                sLabel = "State/Province:"
                sData = udtClient.State
                AddTableCells(tbl, lRow, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            If udtClient.Zip <> "" Then
                row = tbl.Rows.InsertAfter(lRow) 'add a row
                lRow += 1
                sLabel = "Zip/Postal Code:"
                sData = udtClient.Zip
                AddTableCells(tbl, lRow, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            If udtClient.Country <> "" Then
                row = tbl.Rows.InsertAfter(lRow) 'add a row
                lRow += 1
                sLabel = "Country:"
                sData = udtClient.Country
                AddTableCells(tbl, lRow, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            If udtClient.Telephone <> "" Then
                row = tbl.Rows.InsertAfter(lRow) 'add a row
                lRow += 1
                sLabel = "Telephone:"
                sData = udtClient.Telephone
                AddTableCells(tbl, lRow, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            If udtClient.Fax <> "" Then
                row = tbl.Rows.InsertAfter(lRow) 'add a row
                lRow += 1
                sLabel = "Fax:"
                sData = udtClient.Fax
                AddTableCells(tbl, lRow, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            If udtClient.Email <> "" Then
                row = tbl.Rows.InsertAfter(lRow) 'add a row
                lRow += 1
                sLabel = "eMail:"
                sData = udtClient.Email
                AddTableCells(tbl, lRow, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            If udtClient.URL <> "" Then
                row = tbl.Rows.InsertAfter(lRow) 'add a row
                lRow += 1
                sLabel = "Website:"
                sData = udtClient.URL
                AddTableCells(tbl, lRow, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            ' The Active row is always added last, so the table never ends on an optional field.
            row = tbl.Rows.InsertAfter(lRow) 'add a row
            lRow += 1
            sLabel = "Active"
            ' GetYesNo supplies the text shown for the ChartActive flag.
            sData = GetYesNo(udtClient.ChartActive)
            AddTableCells(tbl, lRow, "StepLabel", "TableBodyStyle", sLabel, sData)

            'Format the table
            tbl.BeginUpdate()
            ' iEndRow now becomes the last row index. Its earlier value of 0 was used only to size
            ' the initial table.
            iEndRow = lRow
            For i = 0 To iEndRow
                For j = 0 To iStartCol
                    cel = tbl.Rows(i).Cells(j)
                    SetTableCells(cel, 0.3F, Color.White)
                    ChangeCellLineStyle(cel, CellBorderLineStyle.None)
                Next j
            Next i
            tbl.EndUpdate()
        Catch ex As Exception
            ' As in the other methods, the failure goes to GeneralError by method name, and a
            ' partly filled client table stays in the document.
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try
    End Sub

End Module
