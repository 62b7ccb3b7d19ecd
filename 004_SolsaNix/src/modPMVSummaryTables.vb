''' <summary>
''' Builds the two-column summary tables of a garment report in the shared rich-edit document doc,
''' with one method per table: a header table, one style table per garment category, and tables for
''' darts, sleeves, collars, details, yokes and accessories. Each method follows the same sequence.
''' It appends a one-row table at the document end, adds a second cell, then writes label/value rows
''' one at a time while a local counter i tracks the last row index. Rows are chosen from numeric
''' codes and flags in udtStyle, while the display text comes from udtStyleText. A final pass over
''' rows 0 to i formats both cells of every row inside BeginUpdate/EndUpdate, and any exception goes
''' to GeneralError with the method name instead of being rethrown.
''' </summary>
Module modPMVSummaryTables
    ''' <summary>
    ''' Label text for the row being written. It is module-level, so every table method in this
    ''' module sets it just before each AddTableCells call, which reads it together with sData.
    ''' </summary>
    Private sLabel As String
    ''' <summary>
    ''' Value text paired with sLabel. It keeps only the last value assigned, so each row sets both
    ''' fields again before calling AddTableCells; otherwise the previous row's value would be
    ''' passed a second time.
    ''' </summary>
    Private sData As String

    ' ****************************************************************************************
    '   PROCEDURE:      CreateSummaryHeaderTable
    '   PURPOSE:        Create garment summary information table
    ' ****************************************************************************************

   Friend Sub CreateSummaryHeaderTable()
        ' Writes the chart name, program name, save date and units. i starts at 0, the default for
        ' Integer, which is the one row the new table is created with, so the first pair goes into
        ' row 0 without inserting anything.
        Dim i As Integer
        Dim X As Integer
        Dim y As Integer = 1
        Dim rw As Global.DevExpress.XtraRichEdit.API.Native.TableRow
        Dim tbl As Global.DevExpress.XtraRichEdit.API.Native.Table
        Dim cell As Global.DevExpress.XtraRichEdit.API.Native.TableCell = Nothing

        Try
            ' Worked example: with two tables already in the document, Count returns 2, and the
            ' table created on the next line is reached as doc.Tables(2).
            Dim lastTableIndex As Integer = doc.Tables.Count() ' we are going to add another table this line will be the new index

            ' Creating at doc.Range.End places this table after everything already written, so
            ' successive calls to methods in this module stack their tables in call order.
            tbl = doc.Tables.Create(doc.Range.End, 1, 1)
            ' Appending a cell to row 0 gives the table two columns, label and value. The
            ' formatting loop at the end reads Cells(0) and Cells(1) on every row, so each row
            ' must carry both cells.
            tbl.Rows(0).Cells.Append()
            ' From here on, tbl is the table fetched from doc.Tables at the index counted before
            ' creation, and every following call works on that reference.
            tbl = doc.Tables(lastTableIndex)
            ' Set table formatting - column width
            SetColumnWidth(tbl, 4)

            sLabel = "Chart:"
            sData = udtMeas.ChartName
            ' AddTableCells receives the row index, the style name for the label cell, the style
            ' name for the value cell, and the two texts. Row 0 already exists, so no InsertAfter
            ' precedes this first pair.
            AddTableCells(tbl, i, "StepLabel", "TableBodyStyle", sLabel, sData)

            ' This pair of steps repeats for every further row. It inserts a row after row i, then
            ' advances i so that i again names the last row. The table therefore always holds i +
            ' 1 rows, and AddTableCells writes into the row just added.
            rw = tbl.Rows.InsertAfter(i)
            i += 1
            sLabel = "Program:"
            sData = udtGlobal.ProgramShortName
            AddTableCells(tbl, i, "StepLabel", "TableBodyStyle", sLabel, sData)

            rw = tbl.Rows.InsertAfter(i)
            i += 1
            ' An empty save date is replaced with today's short date and written back into
            ' udtStyle.DateEntered. The stored style keeps that date after this call, not just the
            ' table.
            If udtStyle.DateEntered = String.Empty Then udtStyle.DateEntered = Today.ToShortDateString
            sLabel = "Date Saved:"
            sData = udtStyle.DateEntered
            AddTableCells(tbl, i, "StepLabel", "TableBodyStyle", sLabel, sData)

            rw = tbl.Rows.InsertAfter(i)
            i += 1
            sLabel = "Last Update:"
            sData = udtGlobal.LastUpdate

            sLabel = "Units:"
            ' Only an iUnits value of exactly 1 is shown as Centimeters. Any other value,
            ' including 0, is reported as Inches.
            Select Case udtGlobal.iUnits
                Case 1 : sData = "Centimeters"
                Case Else : sData = "Inches"
            End Select
            AddTableCells(tbl, i, "StepLabel", "TableBodyStyle", sLabel, sData)

            ' Formatting all cells between BeginUpdate and EndUpdate groups the changes into one
            ' document update rather than one update per cell.
            tbl.BeginUpdate()

            ' i is the last row index, so 0 To i visits every row. Here rows 0 to 3 times two
            ' cells gives eight formatted cells.
            For X = 0 To i
                For y = 0 To 1
                    cell = tbl.Rows(X).Cells(y)
                    ' Every cell gets the same SetTableCells arguments and line style 0, so all
                    ' tables built in this module share identical cell formatting regardless of
                    ' which rows were added.
                    SetTableCells(cell, 0.3, Color.White)
                    ChangeCellLineStyle(cell, 0)
                Next y
            Next X
            tbl.EndUpdate()

        Catch ex As Exception
            ' Reflection supplies this procedure's name for the error report. The exception is not
            ' rethrown, and nothing here removes the partly built table, so rows written before
            ' the failure remain in the document.
            Dim msg As String = Reflection.MethodInfo.GetCurrentMethod().Name
            GeneralError(msg, ex)
        End Try
    End Sub

    ' ****************************************************************************************
    '   PROCEDURE:      PMVFoundationStylesTable
    '   PURPOSE:        Creates foundations style table
    ' ****************************************************************************************

    Friend Sub PMVFoundationStylesTable()
        ' Writes garment type Foundation and the style text, then the detail rows chosen by the
        ' style text in udtStyleText.UStyle. A style text equal to none of the listed values gets
        ' only those first two rows.
        Dim i As Integer
        Dim X As Integer
        Dim y As Integer = 1
        Dim rw As Global.DevExpress.XtraRichEdit.API.Native.TableRow
        Dim tbl As Global.DevExpress.XtraRichEdit.API.Native.Table
        Dim cell As Global.DevExpress.XtraRichEdit.API.Native.TableCell = Nothing

        Try
            Dim lastTableIndex As Integer = doc.Tables.Count() ' we are going to add another table this line will be the new index

            tbl = doc.Tables.Create(doc.Range.End, 1, 1)
            tbl.Rows(0).Cells.Append()
            tbl = doc.Tables(lastTableIndex)
            ' Set table formatting - column width
            SetColumnWidth(tbl, 4)

            sLabel = "Garment Type:"
            sData = "Foundation"
            AddTableCells(tbl, i, "StepLabel", "TableBodyStyle", sLabel, sData)

            rw = tbl.Rows.InsertAfter(i)
            i += 1
            sLabel = "Style:"
            sData = udtStyleText.UStyle
            AddTableCells(tbl, i, "StepLabel", "TableBodyStyle", sLabel, sData)

            ' Cases are matched by comparing the style text with the listed strings. Each case
            ' adds its rows in the order written, and every row it adds increases i by one.
            Select Case udtStyleText.UStyle
                ' Both listed bra styles show the full detail set: upper cup, seam count,
                ' seamline, closure, band, back, strap, the optional mastectomy and nursing rows,
                ' and cup shape last. With both flags false, rows 0 to 9 are filled and i ends at
                ' 9; with both flags true, i ends at 11.
                Case "Underwire Bra", "Unwired Bra"
                    rw = tbl.Rows.InsertAfter(i)
                    i += 1
                    sLabel = "Upper Cup Styleline:"
                    sData = udtStyleText.BraUpperCupStyle
                    AddTableCells(tbl, i, "StepLabel", "TableBodyStyle", sLabel, sData)

                    rw = tbl.Rows.InsertAfter(i)
                    i += 1
                    sLabel = "Number of Cup Seams:"
                    sData = udtStyleText.BraNumCupSeams
                    AddTableCells(tbl, i, "StepLabel", "TableBodyStyle", sLabel, sData)

                    rw = tbl.Rows.InsertAfter(i)
                    i += 1
                    sLabel = "Bra Cup Seamline:"
                    sData = udtStyleText.BraCupSeam
                    AddTableCells(tbl, i, "StepLabel", "TableBodyStyle", sLabel, sData)

                    rw = tbl.Rows.InsertAfter(i)
                    i += 1
                    sLabel = "Bra Closure:"
                    sData = udtStyleText.BraClosure
                    AddTableCells(tbl, i, "StepLabel", "TableBodyStyle", sLabel, sData)

                    rw = tbl.Rows.InsertAfter(i)
                    i += 1
                    sLabel = "Lower Bra Band:"
                    sData = udtStyleText.BraLowerBand
                    AddTableCells(tbl, i, "StepLabel", "TableBodyStyle", sLabel, sData)

                    rw = tbl.Rows.InsertAfter(i)
                    i += 1
                    sLabel = "Bra Back Style:"
                    sData = udtStyleText.BraBackStyle
                    AddTableCells(tbl, i, "StepLabel", "TableBodyStyle", sLabel, sData)

                    rw = tbl.Rows.InsertAfter(i)
                    i += 1
                    sLabel = "Strap Style:"
                    sData = udtStyleText.StrapStyle
                    AddTableCells(tbl, i, "StepLabel", "TableBodyStyle", sLabel, sData)

                    ' An optional row is inserted only when its flag is set, so i advances only
                    ' then, and the cup shape row that follows moves down by one place.
                    If udtStyle.Mastectomy = True Then
                        rw = tbl.Rows.InsertAfter(i)
                        i += 1
                        sLabel = "Mastectomy Style:"
                        sData = "Yes"
                        AddTableCells(tbl, i, "StepLabel", "TableBodyStyle", sLabel, sData)
                    End If

                    If udtStyle.NursingStyle = True Then
                        rw = tbl.Rows.InsertAfter(i)
                        i += 1
                        sLabel = "Nursing Style:"
                        sData = "Yes"
                        AddTableCells(tbl, i, "StepLabel", "TableBodyStyle", sLabel, sData)
                    End If

                    rw = tbl.Rows.InsertAfter(i)
                    i += 1
                    sLabel = "Bra Cup Shape:"
                    sData = udtStyleText.BraCupShape
                    AddTableCells(tbl, i, "StepLabel", "TableBodyStyle", sLabel, sData)

                ' Full coverage writes fixed text for cup seams, band and back style instead of
                ' reading udtStyleText. It has a mastectomy row but no nursing row.
                Case "Full Coverage Bra"
                    rw = tbl.Rows.InsertAfter(i)
                    i += 1
                    sLabel = "Num. Cup Seams:"
                    sData = "3 Piece Cup"
                    AddTableCells(tbl, i, "StepLabel", "TableBodyStyle", sLabel, sData)

                    rw = tbl.Rows.InsertAfter(i)
                    i += 1
                    sLabel = "Bra Closure:"
                    sData = udtStyleText.BraClosure
                    AddTableCells(tbl, i, "StepLabel", "TableBodyStyle", sLabel, sData)

                    rw = tbl.Rows.InsertAfter(i)
                    i += 1
                    sLabel = "Lower Bra Band:"
                    sData = "Full Band"
                    AddTableCells(tbl, i, "StepLabel", "TableBodyStyle", sLabel, sData)

                    rw = tbl.Rows.InsertAfter(i)
                    i += 1
                    sLabel = "Bra Back Style:"
                    sData = "Straight"
                    AddTableCells(tbl, i, "StepLabel", "TableBodyStyle", sLabel, sData)

                    rw = tbl.Rows.InsertAfter(i)
                    i += 1
                    sLabel = "Strap Style:"
                    sData = udtStyleText.StrapStyle
                    AddTableCells(tbl, i, "StepLabel", "TableBodyStyle", sLabel, sData)

                    If udtStyle.Mastectomy = True Then
                        rw = tbl.Rows.InsertAfter(i)
                        i += 1
                        sLabel = "Mastectomy Style:"
                        sData = "Yes"
                        AddTableCells(tbl, i, "StepLabel", "TableBodyStyle", sLabel, sData)
                    End If

                    rw = tbl.Rows.InsertAfter(i)
                    i += 1
                    sLabel = "Bra Cup Shape:"
                    sData = udtStyleText.BraCupShape
                    AddTableCells(tbl, i, "StepLabel", "TableBodyStyle", sLabel, sData)

                ' For the longline style, cup seams and closure are fixed text, and only the strap
                ' style is read from the stored style.
                Case "Longline Bra"
                    rw = tbl.Rows.InsertAfter(i)
                    i += 1
                    sLabel = "Num. Cup Seams:"
                    sData = "3 Piece Cup"
                    AddTableCells(tbl, i, "StepLabel", "TableBodyStyle", sLabel, sData)

                    rw = tbl.Rows.InsertAfter(i)
                    i += 1
                    sLabel = "Bra Closure:"
                    sData = "Back Hooks"
                    AddTableCells(tbl, i, "StepLabel", "TableBodyStyle", sLabel, sData)

                    rw = tbl.Rows.InsertAfter(i)
                    i += 1
                    sLabel = "Strap Style:"
                    sData = udtStyleText.StrapStyle
                    AddTableCells(tbl, i, "StepLabel", "TableBodyStyle", sLabel, sData)

                ' This case, and the Pasties/Decollete case below it, add only a strap style row,
                ' so the table has three rows and i ends at 2.
                Case "Seamless Bra"
                    rw = tbl.Rows.InsertAfter(i)
                    i += 1
                    sLabel = "Strap Style:"
                    sData = udtStyleText.StrapStyle
                    AddTableCells(tbl, i, "StepLabel", "TableBodyStyle", sLabel, sData)

                Case "Pasties", "Decollete"
                    rw = tbl.Rows.InsertAfter(i)
                    i += 1
                    sLabel = "Strap Style:"
                    sData = udtStyleText.StrapStyle
                    AddTableCells(tbl, i, "StepLabel", "TableBodyStyle", sLabel, sData)

                Case "Teddy"
                    rw = tbl.Rows.InsertAfter(i)
                    i += 1
                    sLabel = "Styleline:"
                    sData = udtStyleText.Styleline
                    AddTableCells(tbl, i, "StepLabel", "TableBodyStyle", sLabel, sData)

                    rw = tbl.Rows.InsertAfter(i)
                    i += 1
                    sLabel = "Strap Style:"
                    sData = udtStyleText.StrapStyle
                    AddTableCells(tbl, i, "StepLabel", "TableBodyStyle", sLabel, sData)

                Case "Body Shaper"
                    rw = tbl.Rows.InsertAfter(i)
                    i += 1
                    sLabel = "Styleline:"
                    sData = udtStyleText.Styleline
                    AddTableCells(tbl, i, "StepLabel", "TableBodyStyle", sLabel, sData)

                    rw = tbl.Rows.InsertAfter(i)
                    i += 1
                    sLabel = "Leg Style:"
                    sData = udtStyleText.LeotardLegStyle
                    AddTableCells(tbl, i, "StepLabel", "TableBodyStyle", sLabel, sData)

                ' The bustier group and the historical corset group below each add one Closure
                ' row. That row is read from the same BraClosure text used for the bras.
                Case "Bustier", "Bra Top Corset", "Waist Cincher"
                    rw = tbl.Rows.InsertAfter(i)
                    i += 1
                    sLabel = "Closure:"
                    sData = udtStyleText.BraClosure
                    AddTableCells(tbl, i, "StepLabel", "TableBodyStyle", sLabel, sData)

                Case "16th Early Corset 1", "16th Early Corset 2", "16th Late Corset", "17th Corset 1", "17th Corset 2", "18th Corset", "Corset Stay 1"
                    rw = tbl.Rows.InsertAfter(i)
                    i += 1
                    sLabel = "Closure:"
                    sData = udtStyleText.BraClosure
                    AddTableCells(tbl, i, "StepLabel", "TableBodyStyle", sLabel, sData)

            End Select

            ' The crotch panel row is added after the Select, so for Body Shaper it follows the
            ' styleline and leg style rows. It shows Yes or No rather than being left out when the
            ' flag is false.
            If udtStyleText.UStyle = "Body Shaper" Then
                rw = tbl.Rows.InsertAfter(i)
                i += 1
                sLabel = "Crotch Panel:"
                If udtStyle.CrotchPanel = True Then
                    sData = "Yes"
                Else
                    sData = "No"
                End If
                AddTableCells(tbl, i, "StepLabel", "TableBodyStyle", sLabel, sData)

            End If

            tbl.BeginUpdate()

            ' Worked example for Body Shaper: rows 0 to 4 hold type, style, styleline, leg style
            ' and crotch panel, so i is 4 and ten cells are formatted.
            For X = 0 To i
                For y = 0 To 1
                    cell = tbl.Rows(X).Cells(y)
                    SetTableCells(cell, 0.3, Color.White)
                    ChangeCellLineStyle(cell, 0)
                Next y
            Next X
            tbl.EndUpdate()

        Catch ex As Exception
            Dim msg As String = Reflection.MethodInfo.GetCurrentMethod().Name
            GeneralError(msg, ex)
        End Try
    End Sub

    ' ****************************************************************************************
    '   PROCEDURE:      PMVActivewearSummaryTable
    '   PURPOSE:        Creates activewear style table
    ' ****************************************************************************************

    Friend Sub PMVActivewearSummaryTable()
        ' Writes the activewear table. Neckline and closure rows appear for every style, and the
        ' remaining rows depend on the style text and on numeric codes and flags in udtStyle.
        Dim i As Integer
        Dim X As Integer
        Dim y As Integer = 1
        Dim rw As Global.DevExpress.XtraRichEdit.API.Native.TableRow
        Dim tbl As Global.DevExpress.XtraRichEdit.API.Native.Table
        Dim cell As Global.DevExpress.XtraRichEdit.API.Native.TableCell = Nothing

        Try
            Dim lastTableIndex As Integer = doc.Tables.Count() ' we are going to add another table this line will be the new index

            tbl = doc.Tables.Create(doc.Range.End, 1, 1)
            tbl.Rows(0).Cells.Append()
            tbl = doc.Tables(lastTableIndex)
            ' Set table formatting - column width
            SetColumnWidth(tbl, 4)

            sLabel = "Garment Type:"
            sData = "Activewear"
            AddTableCells(tbl, i, "StepLabel", "TableBodyStyle", sLabel, sData)

            rw = tbl.Rows.InsertAfter(i)
            i += 1
            sLabel = "Style:"
            sData = udtStyleText.UStyle
            AddTableCells(tbl, i, "StepLabel", "TableBodyStyle", sLabel, sData)

            ' Only Classic, Leotard and Bodysuit get a bodice style row. Every other style goes
            ' straight to the neckline rows.
            Select Case udtStyleText.UStyle
                Case "Classic", "Leotard", "Bodysuit"
                    rw = tbl.Rows.InsertAfter(i)
                    i += 1
                    sLabel = "Bodice Style:"
                    sData = udtStyleText.BodiceStyle
                    AddTableCells(tbl, i, "StepLabel", "TableBodyStyle", sLabel, sData)

            End Select

            rw = tbl.Rows.InsertAfter(i)
            i += 1
            sLabel = "Front Neckline:"
            sData = udtStyleText.FNeckline
            AddTableCells(tbl, i, "StepLabel", "TableBodyStyle", sLabel, sData)

            rw = tbl.Rows.InsertAfter(i)
            i += 1
            sLabel = "Back Neckline:"
            sData = udtStyleText.BNeckline
            AddTableCells(tbl, i, "StepLabel", "TableBodyStyle", sLabel, sData)

            rw = tbl.Rows.InsertAfter(i)
            i += 1
            sLabel = "Front Closure:"
            sData = udtStyleText.UClosure
            AddTableCells(tbl, i, "StepLabel", "TableBodyStyle", sLabel, sData)

            rw = tbl.Rows.InsertAfter(i)
            i += 1
            sLabel = "Back Closure:"
            sData = udtStyleText.BClosure
            AddTableCells(tbl, i, "StepLabel", "TableBodyStyle", sLabel, sData)

            ' The divider row appears only when image dividers are enabled and uses
            ' TableCellDividerStyle for both cells. It is counted in i like any other row, so the
            ' formatting loop covers it too.
            If udtGuideText.IncludeImageDividers = True Then
                rw = tbl.Rows.InsertAfter(i)
                i += 1
                sLabel = "-----"
                sData = "------"
                AddTableCells(tbl, i, "TableCellDividerStyle", "TableCellDividerStyle", sLabel, sData)
            End If

            rw = tbl.Rows.InsertAfter(i)
            i += 1
            sLabel = "Center Back Shape:"
            sData = udtStyleText.CbBackStyle
            AddTableCells(tbl, i, "StepLabel", "TableBodyStyle", sLabel, sData)

            rw = tbl.Rows.InsertAfter(i)
            i += 1
            sLabel = "Waist Fit:"
            sData = udtStyleText.WaistFit
            AddTableCells(tbl, i, "StepLabel", "TableBodyStyle", sLabel, sData)

            rw = tbl.Rows.InsertAfter(i)
            i += 1
            sLabel = "Waist Style:"
            ' Waist Style shows the text udtStyleText.ULength. The next condition tests the
            ' numeric udtStyle.ULength, so the text structure supplies display values while the
            ' udtStyle fields drive which rows appear.
            sData = udtStyleText.ULength
            AddTableCells(tbl, i, "StepLabel", "TableBodyStyle", sLabel, sData)

            ' Skirt Style needs both conditions: a style other than Bodysuit and a length code
            ' above 0.
            If udtStyleText.UStyle <> "Bodysuit" And udtStyle.ULength > 0 Then
                rw = tbl.Rows.InsertAfter(i)
                i += 1
                sLabel = "Skirt Style:"
                sData = udtStyleText.LStyle
                AddTableCells(tbl, i, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            ' The waistline casing row is written only when Casing is true. There is no row
            ' showing No.
            If udtStyle.Casing = True Then
                rw = tbl.Rows.InsertAfter(i)
                i += 1
                sLabel = "Waistline Casing:"
                sData = "Yes"
                AddTableCells(tbl, i, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            ' Hemline Sweep is limited to the four listed styles and comes before the hemline
            ' rows.
            Select Case udtStyleText.UStyle
                Case "Classic", "Tee Shirt", "Tank", "Dolman"
                    rw = tbl.Rows.InsertAfter(i)
                    i += 1
                    sLabel = "Hemline Sweep:"
                    sData = udtStyleText.HemlineSweep
                    AddTableCells(tbl, i, "StepLabel", "TableBodyStyle", sLabel, sData)

            End Select

            ' Leotard's empty Case adds no hemline rows. Bodysuit gets Hemline and, for Godets,
            ' Godet Style. Every other style also gets Hem Shape after those two rows.
            Select Case udtStyleText.UStyle
                Case "Leotard"

                Case "Bodysuit"
                    rw = tbl.Rows.InsertAfter(i)
                    i += 1
                    sLabel = "Hemline:"
                    sData = udtStyleText.HemlineTreatment
                    AddTableCells(tbl, i, "StepLabel", "TableBodyStyle", sLabel, sData)

                    ' The godet row depends on the hemline text equalling "Godets". The skirt and
                    ' details tables test the numeric code 6 instead.
                    If udtStyleText.HemlineTreatment = "Godets" Then
                        rw = tbl.Rows.InsertAfter(i)
                        i += 1
                        sLabel = "Godet Style:"
                        sData = udtStyleText.GodetStyle
                        AddTableCells(tbl, i, "StepLabel", "TableBodyStyle", sLabel, sData)
                    End If

                Case Else
                    rw = tbl.Rows.InsertAfter(i)
                    i += 1
                    sLabel = "Hemline:"
                    sData = udtStyleText.HemlineTreatment
                    AddTableCells(tbl, i, "StepLabel", "TableBodyStyle", sLabel, sData)

                    If udtStyleText.HemlineTreatment = "Godets" Then
                        rw = tbl.Rows.InsertAfter(i)
                        i += 1
                        sLabel = "Godet Style:"
                        sData = udtStyleText.GodetStyle
                        AddTableCells(tbl, i, "StepLabel", "TableBodyStyle", sLabel, sData)
                    End If

                    rw = tbl.Rows.InsertAfter(i)
                    i += 1
                    sLabel = "Hem Shape:"
                    sData = udtStyleText.HemShape
                    AddTableCells(tbl, i, "StepLabel", "TableBodyStyle", sLabel, sData)
            End Select

            Select Case udtStyleText.UStyle
                Case "Leotard"
                    rw = tbl.Rows.InsertAfter(i)
                    i += 1
                    sLabel = "Leotard Leg Style:"
                    sData = udtStyleText.LeotardLegStyle
                    AddTableCells(tbl, i, "StepLabel", "TableBodyStyle", sLabel, sData)

                    ' Panty Styleline is added only for Leotard and only when the numeric length
                    ' code is above 0. Its value comes from the LDarts text.
                    If udtStyle.ULength > 0 Then
                        rw = tbl.Rows.InsertAfter(i)
                        i += 1
                        sLabel = "Panty Styleline:"
                        sData = udtStyleText.LDarts
                        AddTableCells(tbl, i, "StepLabel", "TableBodyStyle", sLabel, sData)
                    End If

            End Select

            ' The crotch panel row appears for any nonzero PantyStyle code, or for Leotard even
            ' when PantyStyle is 0. It shows No when the flag is false.
            If udtStyle.PantyStyle > 0 Or udtStyleText.UStyle = "Leotard" Then
                rw = tbl.Rows.InsertAfter(i)
                i += 1
                sLabel = "Crotch Panel:"
                If udtStyle.CrotchPanel = True Then
                    sData = "Yes"
                Else
                    sData = "No"
                End If
                AddTableCells(tbl, i, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            ' Bodysuit ends with Pant Style. Briefs and Booty Shorts fall into the empty Case, so
            ' they skip the Pant Leg Style row that every other pant style gets.
            If udtStyleText.UStyle = "Bodysuit" Then
                rw = tbl.Rows.InsertAfter(i)
                i += 1
                sLabel = "Pant Style:"
                sData = udtStyleText.LStyle
                AddTableCells(tbl, i, "StepLabel", "TableBodyStyle", sLabel, sData)

                Select Case udtStyleText.LStyle
                    Case "Briefs", "Booty Shorts"
                    Case Else
                        rw = tbl.Rows.InsertAfter(i)
                        i += 1
                        sLabel = "Pant Leg Style:"
                        sData = udtStyleText.PantLegStyle
                        AddTableCells(tbl, i, "StepLabel", "TableBodyStyle", sLabel, sData)

                End Select

            End If

            tbl.BeginUpdate()

            ' Worked example for a Tee Shirt with no dividers, casing off, ULength 0, non-godet
            ' hemline and PantyStyle 0. The rows are type, style, two necklines, two closures,
            ' center back, waist fit, waist style, sweep, hemline and hem shape, so i ends at 11.
            For X = 0 To i
                For y = 0 To 1
                    cell = tbl.Rows(X).Cells(y)
                    SetTableCells(cell, 0.3, Color.White)
                    ChangeCellLineStyle(cell, 0)
                Next y
            Next X
            tbl.EndUpdate()

        Catch ex As Exception
            Dim msg As String = Reflection.MethodInfo.GetCurrentMethod().Name
            GeneralError(msg, ex)
        End Try
    End Sub

    ' ****************************************************************************************
    '   PROCEDURE:      PMVPantsStyleTable
    '   PURPOSE:        Creates pants style table
    ' ****************************************************************************************

    Friend Sub PMVPantsStyleTable()
        ' This is the entry point for pants summaries. The outer Select decides between the panty
        ' table and the full pants table before anything is written to the document.
        Dim i As Integer
        Dim X As Integer
        Dim y As Integer = 1
        Dim rw As Global.DevExpress.XtraRichEdit.API.Native.TableRow
        Dim tbl As Global.DevExpress.XtraRichEdit.API.Native.Table
        Dim cell As Global.DevExpress.XtraRichEdit.API.Native.TableCell = Nothing

        ' The listed lower styles are handed to PMVPantiesSummaryTable, which builds and formats
        ' its own table. This method creates nothing in that branch, and its Try covers only the
        ' Else branch.
        Select Case udtStyleText.LStyle
            Case "Briefs", "Hip Huggers", "Bikinis", "Thong", "String Bikini", "Waist Brief", "Bloomers", "Tap Pants"
                Call PMVPantiesSummaryTable()

            Case Else
                Try
                    Dim lastTableIndex As Integer = doc.Tables.Count() ' we are going to add another table this line will be the new index

                    tbl = doc.Tables.Create(doc.Range.End, 1, 1)
                    tbl.Rows(0).Cells.Append()
                    tbl = doc.Tables(lastTableIndex)
                    ' Set table formatting - column width
                    SetColumnWidth(tbl, 4)

                    ' Garment Type reads Pants here just as in the panty table, so both branches
                    ' show the same garment type.
                    sLabel = "Garment Type:"
                    sData = "Pants"
                    AddTableCells(tbl, i, "StepLabel", "TableBodyStyle", sLabel, sData)

                    rw = tbl.Rows.InsertAfter(i)
                    i += 1
                    sLabel = "Style:"
                    sData = udtStyleText.LStyle
                    AddTableCells(tbl, i, "StepLabel", "TableBodyStyle", sLabel, sData)

                    rw = tbl.Rows.InsertAfter(i)
                    i += 1
                    sLabel = "Waist Fit:"
                    sData = udtStyleText.WaistFit
                    AddTableCells(tbl, i, "StepLabel", "TableBodyStyle", sLabel, sData)

                    rw = tbl.Rows.InsertAfter(i)
                    i += 1
                    sLabel = "Waistline:"
                    sData = udtStyleText.LWaistline
                    AddTableCells(tbl, i, "StepLabel", "TableBodyStyle", sLabel, sData)

                    ' Running Shorts, Booty Shorts and Boxers skip Pant Length through the empty
                    ' Case. The same three styles are skipped by the closure, leg style and
                    ' hemline Selects below.
                    Select Case udtStyleText.LStyle
                        Case "Running Shorts", "Booty Shorts", "Boxers"
                        Case Else
                            rw = tbl.Rows.InsertAfter(i)
                            i += 1
                            sLabel = "Pant Length:"
                            ' The length text comes from GetPantLengthOptionText rather than from
                            ' a stored text field.
                            sData = GetPantLengthOptionText()
                            AddTableCells(tbl, i, "StepLabel", "TableBodyStyle", sLabel, sData)
                    End Select

                    ' A skort panel adds two rows: the Yes flag, then the skort shape taken from
                    ' udtStyleText.SkirtWrapShape.
                    If udtStyle.SkortPanel = True Then
                        rw = tbl.Rows.InsertAfter(i)
                        i += 1
                        sLabel = "Skort Panel:"
                        sData = "Yes"
                        AddTableCells(tbl, i, "StepLabel", "TableBodyStyle", sLabel, sData)

                        rw = tbl.Rows.InsertAfter(i)
                        i += 1
                        sLabel = "Skort Shape:"
                        sData = udtStyleText.SkirtWrapShape
                        AddTableCells(tbl, i, "StepLabel", "TableBodyStyle", sLabel, sData)
                    End If

                    Select Case udtStyleText.LStyle
                        Case "Boxers"
                            ' The Wild Cut row requires both the Boxers style and the WildCut
                            ' flag.
                            If udtStyle.WildCut = True Then
                                rw = tbl.Rows.InsertAfter(i)
                                i += 1
                                sLabel = "Back Crotch:"
                                sData = "Wild Cut"
                                AddTableCells(tbl, i, "StepLabel", "TableBodyStyle", sLabel, sData)
                            End If

                    End Select

                    Select Case udtStyleText.LStyle
                        Case "Running Shorts", "Booty Shorts", "Boxers"
                        Case Else
                            rw = tbl.Rows.InsertAfter(i)
                            i += 1
                            sLabel = "Closure:"
                            sData = udtStyleText.LClosure
                            AddTableCells(tbl, i, "StepLabel", "TableBodyStyle", sLabel, sData)

                    End Select

                    Select Case udtStyleText.LStyle
                        Case "Running Shorts", "Booty Shorts", "Boxers"
                        Case Else
                            rw = tbl.Rows.InsertAfter(i)
                            i += 1
                            sLabel = "Pant Leg Style:"
                            sData = udtStyleText.PantLegStyle
                            AddTableCells(tbl, i, "StepLabel", "TableBodyStyle", sLabel, sData)
                    End Select

                    Select Case udtStyleText.LStyle
                        Case "Running Shorts", "Booty Shorts", "Boxers"
                        Case Else
                            rw = tbl.Rows.InsertAfter(i)
                            i += 1
                            sLabel = "Hemline:"
                            sData = udtStyleText.HemlineTreatment
                            AddTableCells(tbl, i, "StepLabel", "TableBodyStyle", sLabel, sData)
                    End Select

                    ' The godet row tests the hemline text on its own, outside the Selects above.
                    ' It is added whenever that text is Godets, including for the three styles
                    ' that have no Hemline row.
                    If udtStyleText.HemlineTreatment = "Godets" Then
                        rw = tbl.Rows.InsertAfter(i)
                        i += 1
                        sLabel = "Godet Style:"
                        sData = udtStyleText.GodetStyle
                        AddTableCells(tbl, i, "StepLabel", "TableBodyStyle", sLabel, sData)
                    End If

                    ' The crotch gusset row is the last optional row and is written only when
                    ' PantGusset is true.
                    If udtStyle.PantGusset = True Then
                        rw = tbl.Rows.InsertAfter(i)
                        i += 1
                        sLabel = "Crotch Gusset:"
                        sData = "Yes"
                        AddTableCells(tbl, i, "StepLabel", "TableBodyStyle", sLabel, sData)

                    End If

                    tbl.BeginUpdate()

                    ' Worked example for Boxers with no skort, wild cut, godet or gusset: type,
                    ' style, waist fit and waistline give i = 3, so eight cells are formatted.
                    For X = 0 To i
                        For y = 0 To 1
                            cell = tbl.Rows(X).Cells(y)
                            SetTableCells(cell, 0.3, Color.White)
                            ChangeCellLineStyle(cell, 0)
                        Next y
                    Next X
                    tbl.EndUpdate()

                Catch ex As Exception
                    Dim msg As String = Reflection.MethodInfo.GetCurrentMethod().Name
                    GeneralError(msg, ex)
                End Try

        End Select

    End Sub

    ' ****************************************************************************************
    '   PROCEDURE:      PMVPantiesSummaryTable
    '   PURPOSE:        Creates panties style table
    ' ****************************************************************************************

    Friend Sub PMVPantiesSummaryTable()
        ' Writes the short panty table: type, style, leg style from LeotardLegStyle, styleline
        ' from LDarts, and a crotch panel row. It runs either directly or through
        ' PMVPantsStyleTable for the listed brief styles.
        Dim i As Integer
        Dim X As Integer
        Dim y As Integer = 1
        Dim rw As Global.DevExpress.XtraRichEdit.API.Native.TableRow
        Dim tbl As Global.DevExpress.XtraRichEdit.API.Native.Table
        Dim cell As Global.DevExpress.XtraRichEdit.API.Native.TableCell = Nothing

        Try
            Dim lastTableIndex As Integer = doc.Tables.Count() ' we are going to add another table this line will be the new index

            tbl = doc.Tables.Create(doc.Range.End, 1, 1)
            tbl.Rows(0).Cells.Append()
            tbl = doc.Tables(lastTableIndex)
            ' Set table formatting - column width
            SetColumnWidth(tbl, 4)

            sLabel = "Garment Type:"
            sData = "Pants"
            AddTableCells(tbl, i, "StepLabel", "TableBodyStyle", sLabel, sData)

            rw = tbl.Rows.InsertAfter(i)
            i += 1
            sLabel = "Style:"
            sData = udtStyleText.LStyle
            AddTableCells(tbl, i, "StepLabel", "TableBodyStyle", sLabel, sData)

            rw = tbl.Rows.InsertAfter(i)
            i += 1
            sLabel = "Panty Leg Style:"
            sData = udtStyleText.LeotardLegStyle
            AddTableCells(tbl, i, "StepLabel", "TableBodyStyle", sLabel, sData)

            rw = tbl.Rows.InsertAfter(i)
            i += 1
            sLabel = "Panty Styleline:"
            sData = udtStyleText.LDarts
            AddTableCells(tbl, i, "StepLabel", "TableBodyStyle", sLabel, sData)

            ' Unlike the activewear and swimwear tables, a false crotch panel flag adds no row
            ' here rather than a No row.
            If udtStyle.CrotchPanel = True Then
                rw = tbl.Rows.InsertAfter(i)
                i += 1
                sLabel = "Crotch Panel:"
                sData = "Yes"
                AddTableCells(tbl, i, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            tbl.BeginUpdate()

            ' Rows run from 0 to 3, or 0 to 4 with a crotch panel, so the loop formats eight or
            ' ten cells.
            For X = 0 To i
                For y = 0 To 1
                    cell = tbl.Rows(X).Cells(y)
                    SetTableCells(cell, 0.3, Color.White)
                    ChangeCellLineStyle(cell, 0)
                Next y
            Next X
            tbl.EndUpdate()

        Catch ex As Exception
            Dim msg As String = Reflection.MethodInfo.GetCurrentMethod().Name
            GeneralError(msg, ex)
        End Try
    End Sub

    ' ****************************************************************************************
    '   PROCEDURE:      PMVSwimwearSummaryTable
    '   PURPOSE:        Creates swimwear style table
    ' ****************************************************************************************

    Friend Sub PMVSwimwearSummaryTable()
        ' Writes the swimwear table. It has fixed rows for type, style, bodice, styleline,
        ' necklines, leg style and crotch panel, plus extra rows keyed on the style texts Maillot,
        ' Tankini and Bikini and on numeric codes.
        Dim i As Integer
        Dim X As Integer
        Dim y As Integer = 1
        Dim rw As Global.DevExpress.XtraRichEdit.API.Native.TableRow
        Dim tbl As Global.DevExpress.XtraRichEdit.API.Native.Table
        Dim cell As Global.DevExpress.XtraRichEdit.API.Native.TableCell = Nothing

        Try
            Dim lastTableIndex As Integer = doc.Tables.Count() ' we are going to add another table this line will be the new index

            tbl = doc.Tables.Create(doc.Range.End, 1, 1)
            tbl.Rows(0).Cells.Append()
            tbl = doc.Tables(lastTableIndex)
            ' Set table formatting - column width
            SetColumnWidth(tbl, 4)

            sLabel = "Garment Type:"
            sData = "Swimwear"
            AddTableCells(tbl, i, "StepLabel", "TableBodyStyle", sLabel, sData)

            rw = tbl.Rows.InsertAfter(i)
            i += 1
            sLabel = "Style:"
            sData = udtStyleText.UStyle
            AddTableCells(tbl, i, "StepLabel", "TableBodyStyle", sLabel, sData)

            rw = tbl.Rows.InsertAfter(i)
            i += 1
            sLabel = "Bodice Style:"
            sData = udtStyleText.BodiceStyle
            AddTableCells(tbl, i, "StepLabel", "TableBodyStyle", sLabel, sData)

            ' The shelf bra row sits between the bodice and styleline rows and appears only when
            ' ShelfBra is true.
            If udtStyle.ShelfBra = True Then
                rw = tbl.Rows.InsertAfter(i)
                i += 1
                sLabel = "Shelf Bra:"
                sData = "Yes"
                AddTableCells(tbl, i, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            ' Styleline is read from the FDarts text, and the Back Style row further down reads
            ' the BNeckline text.
            rw = tbl.Rows.InsertAfter(i)
            i += 1
            sLabel = "Styleline:"
            sData = udtStyleText.FDarts
            AddTableCells(tbl, i, "StepLabel", "TableBodyStyle", sLabel, sData)

            rw = tbl.Rows.InsertAfter(i)
            i += 1
            sLabel = "Front Neck:"
            sData = udtStyleText.FNeckline
            AddTableCells(tbl, i, "StepLabel", "TableBodyStyle", sLabel, sData)

            rw = tbl.Rows.InsertAfter(i)
            i += 1
            sLabel = "Back Style:"
            sData = udtStyleText.BNeckline
            AddTableCells(tbl, i, "StepLabel", "TableBodyStyle", sLabel, sData)

            ' Maillot and Tankini get a Waistline row from the ULength text. Tankini alone then
            ' adds Waist Fit directly after it.
            If udtStyleText.UStyle = "Maillot" Or udtStyleText.UStyle = "Tankini" Then
                rw = tbl.Rows.InsertAfter(i)
                i += 1
                sLabel = "Waistline:"
                sData = udtStyleText.ULength
                AddTableCells(tbl, i, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            If udtStyleText.UStyle = "Tankini" Then
                rw = tbl.Rows.InsertAfter(i)
                i += 1
                sLabel = "Waist Fit:"
                sData = udtStyleText.WaistFit
                AddTableCells(tbl, i, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            rw = tbl.Rows.InsertAfter(i)
            i += 1
            sLabel = "Leg Style:"
            sData = udtStyleText.LeotardLegStyle
            AddTableCells(tbl, i, "StepLabel", "TableBodyStyle", sLabel, sData)

            rw = tbl.Rows.InsertAfter(i)
            i += 1
            sLabel = "Crotch Panel:"
            If udtStyle.CrotchPanel = True Then
                sData = "Yes"
            Else
                sData = "No"
            End If
            AddTableCells(tbl, i, "StepLabel", "TableBodyStyle", sLabel, sData)

            ' Bikini and Tankini both add Panty Style and Panty Styleline after the crotch panel
            ' row.
            If udtStyleText.UStyle = "Bikini" Or udtStyleText.UStyle = "Tankini" Then
                rw = tbl.Rows.InsertAfter(i)
                i += 1
                sLabel = "Panty Style:"
                sData = udtStyleText.PantyStyle
                AddTableCells(tbl, i, "StepLabel", "TableBodyStyle", sLabel, sData)

                rw = tbl.Rows.InsertAfter(i)
                i += 1
                sLabel = "Panty Styleline:"
                sData = udtStyleText.LDarts
                AddTableCells(tbl, i, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            ' The skirt row depends on the numeric udtStyle.LStyle code being above 0, independent
            ' of the upper style text.
            If udtStyle.LStyle > 0 Then
                rw = tbl.Rows.InsertAfter(i)
                i += 1
                sLabel = "Skirt Style:"
                sData = udtStyleText.LStyle
                AddTableCells(tbl, i, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            tbl.BeginUpdate()

            ' Worked example for a Tankini with no shelf bra and LStyle 0: twelve rows from type
            ' through panty styleline, so i ends at 11.
            For X = 0 To i
                For y = 0 To 1
                    cell = tbl.Rows(X).Cells(y)
                    SetTableCells(cell, 0.3, Color.White)
                    ChangeCellLineStyle(cell, 0)
                Next y
            Next X
            tbl.EndUpdate()

        Catch ex As Exception
            Dim msg As String = Reflection.MethodInfo.GetCurrentMethod().Name
            GeneralError(msg, ex)
        End Try
    End Sub

    ' ****************************************************************************************
    '   PROCEDURE:      PMVDartsSummaryTable
    '   PURPOSE:        Creates torso darts style table
    ' ****************************************************************************************

    Friend Sub PMVDartsSummaryTable()
        ' Writes the torso dart table. The front and back styleline texts always appear, followed
        ' by measured dart settings when the numeric FDarts or BDarts code is above 0.
        Dim i As Integer
        Dim X As Integer
        Dim y As Integer = 1
        Dim rw As Global.DevExpress.XtraRichEdit.API.Native.TableRow
        Dim tbl As Global.DevExpress.XtraRichEdit.API.Native.Table
        Dim cell As Global.DevExpress.XtraRichEdit.API.Native.TableCell = Nothing

        Try
            Dim lastTableIndex As Integer = doc.Tables.Count() ' we are going to add another table this line will be the new index

            tbl = doc.Tables.Create(doc.Range.End, 1, 1)
            tbl.Rows(0).Cells.Append()
            tbl = doc.Tables(lastTableIndex)
            ' Set table formatting - column width
            SetColumnWidth(tbl, 4)

            sLabel = "Front Styleline:"
            sData = udtStyleText.FDarts
            AddTableCells(tbl, i, "StepLabel", "TableBodyStyle", sLabel, sData)

            rw = tbl.Rows.InsertAfter(i)
            i += 1
            sLabel = "Back Styleline:"
            sData = udtStyleText.BDarts
            AddTableCells(tbl, i, "StepLabel", "TableBodyStyle", sLabel, sData)

            ' Each front setting is multiplied by udtGlobal.dUnits, passed through RoundNum, then
            ' turned into text. For example, with dUnits 2, a stored length of 3.5 becomes 7
            ' before rounding.
            If udtStyle.FDarts > 0 Then
                rw = tbl.Rows.InsertAfter(i)
                i += 1
                sLabel = "Upper Front Dart Length:"
                sData = RoundNum(udtSetting.UFDartLength * udtGlobal.dUnits).ToString
                AddTableCells(tbl, i, "StepLabel", "TableBodyStyle", sLabel, sData)

                rw = tbl.Rows.InsertAfter(i)
                i += 1
                sLabel = "Lower Front Dart Length:"
                sData = RoundNum(udtSetting.LFDartLength * udtGlobal.dUnits).ToString
                AddTableCells(tbl, i, "StepLabel", "TableBodyStyle", sLabel, sData)

                rw = tbl.Rows.InsertAfter(i)
                i += 1
                sLabel = "Dart Override:"
                sData = RoundNum(udtSetting.DartOverride * udtGlobal.dUnits).ToString
                AddTableCells(tbl, i, "StepLabel", "TableBodyStyle", sLabel, sData)

            End If

            ' The back dart block repeats the same scale-and-round pattern for three back
            ' settings, including the first back dart position.
            If udtStyle.BDarts > 0 Then
                rw = tbl.Rows.InsertAfter(i)
                i += 1
                sLabel = "Upper Back Dart Length:"
                sData = RoundNum(udtSetting.UBDartLength * udtGlobal.dUnits).ToString
                AddTableCells(tbl, i, "StepLabel", "TableBodyStyle", sLabel, sData)

                rw = tbl.Rows.InsertAfter(i)
                i += 1
                sLabel = "Lower Back Dart Length:"
                sData = RoundNum(udtSetting.LBDartLength * udtGlobal.dUnits).ToString
                AddTableCells(tbl, i, "StepLabel", "TableBodyStyle", sLabel, sData)

                rw = tbl.Rows.InsertAfter(i)
                i += 1
                sLabel = "First Back Dart Position:"
                sData = RoundNum(udtSetting.BTorsoDartPosition * udtGlobal.dUnits).ToString
                AddTableCells(tbl, i, "StepLabel", "TableBodyStyle", sLabel, sData)

            End If

            ' The shoulder dart row needs FDarts to equal exactly 1. It comes after the back dart
            ' rows even though it depends on the front code.
            Select Case udtStyle.FDarts
                Case 1
                    rw = tbl.Rows.InsertAfter(i)
                    i += 1
                    sLabel = "Shoulder Dart Position:"
                    sData = RoundNum(udtSetting.ShoulderDartPos * udtGlobal.dUnits).ToString
                    AddTableCells(tbl, i, "StepLabel", "TableBodyStyle", sLabel, sData)

            End Select

            tbl.BeginUpdate()

            ' Worked example with FDarts 1 and BDarts 0: two styleline rows, three front rows and
            ' the shoulder row give i = 5.
            For X = 0 To i
                For y = 0 To 1
                    cell = tbl.Rows(X).Cells(y)
                    SetTableCells(cell, 0.3, Color.White)
                    ChangeCellLineStyle(cell, 0)
                Next y
            Next X
            tbl.EndUpdate()

        Catch ex As Exception
            Dim msg As String = Reflection.MethodInfo.GetCurrentMethod().Name
            GeneralError(msg, ex)
        End Try
    End Sub

    ' ****************************************************************************************
    '   PROCEDURE:      SkirtStyleTable
    '   PURPOSE:        Creates skirt style table
    ' ****************************************************************************************

    Friend Sub SkirtStyleTable()
        ' Writes the skirt table: type, style, waist fit, waistline, closure, hemline treatment,
        ' an optional godet row, and skirt length last.
        Dim i As Integer
        Dim X As Integer
        Dim y As Integer = 1
        Dim rw As Global.DevExpress.XtraRichEdit.API.Native.TableRow
        Dim tbl As Global.DevExpress.XtraRichEdit.API.Native.Table
        Dim cell As Global.DevExpress.XtraRichEdit.API.Native.TableCell = Nothing

        Try
            Dim lastTableIndex As Integer = doc.Tables.Count() ' we are going to add another table this line will be the new index

            tbl = doc.Tables.Create(doc.Range.End, 1, 1)
            tbl.Rows(0).Cells.Append()
            tbl = doc.Tables(lastTableIndex)
            ' Set table formatting - column width
            SetColumnWidth(tbl, 4)

            sLabel = "Garment Type:"
            sData = "Skirt"
            AddTableCells(tbl, i, "StepLabel", "TableBodyStyle", sLabel, sData)

            rw = tbl.Rows.InsertAfter(i)
            i += 1
            sLabel = "Style:"
            sData = udtStyleText.LStyle
            AddTableCells(tbl, i, "StepLabel", "TableBodyStyle", sLabel, sData)

            rw = tbl.Rows.InsertAfter(i)
            i += 1
            sLabel = "Waist Fit:"
            sData = udtStyleText.WaistFit
            AddTableCells(tbl, i, "StepLabel", "TableBodyStyle", sLabel, sData)

            rw = tbl.Rows.InsertAfter(i)
            i += 1
            sLabel = "Waistline:"
            sData = udtStyleText.LWaistline
            AddTableCells(tbl, i, "StepLabel", "TableBodyStyle", sLabel, sData)

            rw = tbl.Rows.InsertAfter(i)
            i += 1
            sLabel = "Closure:"
            sData = udtStyleText.LClosure
            AddTableCells(tbl, i, "StepLabel", "TableBodyStyle", sLabel, sData)

            rw = tbl.Rows.InsertAfter(i)
            i += 1
            sLabel = "Hemline Treatment:"
            sData = udtStyleText.HemlineTreatment
            AddTableCells(tbl, i, "StepLabel", "TableBodyStyle", sLabel, sData)

            ' The godet row here is keyed on the numeric treatment code 6, not on the hemline
            ' text.
            If udtStyle.HemlineTreatment = 6 Then
                rw = tbl.Rows.InsertAfter(i)
                i += 1
                sLabel = "Godet Style:"
                sData = udtStyleText.GodetStyle
                AddTableCells(tbl, i, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            rw = tbl.Rows.InsertAfter(i)
            i += 1
            sLabel = "Skirt Length:"
            ' GetSkirtLengthOptionText supplies the length text. It is always the last row, so i
            ' ends at 6 without a godet row and at 7 with one.
            sData = GetSkirtLengthOptionText()
            AddTableCells(tbl, i, "StepLabel", "TableBodyStyle", sLabel, sData)

            tbl.BeginUpdate()

            For X = 0 To i
                For y = 0 To 1
                    cell = tbl.Rows(X).Cells(y)
                    SetTableCells(cell, 0.3, Color.White)
                    ChangeCellLineStyle(cell, 0)
                Next y
            Next X
            tbl.EndUpdate()

        Catch ex As Exception
            Dim msg As String = Reflection.MethodInfo.GetCurrentMethod().Name
            GeneralError(msg, ex)
        End Try
    End Sub

    ' ****************************************************************************************
    '   PROCEDURE:      AccessoriesStyleTable
    '   PURPOSE:        Creates accessories style table
    ' ****************************************************************************************

    Friend Sub AccessoriesStyleTable()
        ' Writes the accessories table. Style and seam allowance always appear, then one row per
        ' dimension whose b-prefixed flag in udtAccess is set, then pocket and flap rows when
        ' their codes are nonzero.
        Dim i As Integer
        Dim X As Integer
        Dim y As Integer = 1
        Dim rw As Global.DevExpress.XtraRichEdit.API.Native.TableRow
        Dim tbl As Global.DevExpress.XtraRichEdit.API.Native.Table
        Dim cell As Global.DevExpress.XtraRichEdit.API.Native.TableCell = Nothing

        Try
            Dim lastTableIndex As Integer = doc.Tables.Count() ' we are going to add another table this line will be the new index

            tbl = doc.Tables.Create(doc.Range.End, 1, 1)
            tbl.Rows(0).Cells.Append()
            tbl = doc.Tables(lastTableIndex)
            ' Set table formatting - column width
            SetColumnWidth(tbl, 4)

            sLabel = "Style:"
            sData = udtStyleText.UStyle
            AddTableCells(tbl, i, "StepLabel", "TableBodyStyle", sLabel, sData)

            rw = tbl.Rows.InsertAfter(i)
            i += 1
            sLabel = "Seam Allowance:"
            ' GetSeamsByUnits returns the seam allowance already as text, so no scaling is done
            ' here.
            sData = GetSeamsByUnits()
            AddTableCells(tbl, i, "StepLabel", "TableBodyStyle", sLabel, sData)

            ' The dimension flags are independent, so any subset of the eight dimensions can
            ' appear, always in this fixed order. Each value is scaled by dUnits and rounded with
            ' RoundNum.
            If udtAccess.bLength Then
                rw = tbl.Rows.InsertAfter(i)
                i += 1
                sLabel = "Length:"
                sData = RoundNum(udtAccess.Length * udtGlobal.dUnits).ToString
                AddTableCells(tbl, i, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            If udtAccess.bWidth Then
                rw = tbl.Rows.InsertAfter(i)
                i += 1
                sLabel = "Width:"
                sData = RoundNum(udtAccess.Width * udtGlobal.dUnits).ToString
                AddTableCells(tbl, i, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            If udtAccess.bDepth Then
                rw = tbl.Rows.InsertAfter(i)
                i += 1
                sLabel = "Depth:"
                sData = RoundNum(udtAccess.Depth * udtGlobal.dUnits).ToString
                AddTableCells(tbl, i, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            If udtAccess.bHeight Then
                rw = tbl.Rows.InsertAfter(i)
                i += 1
                sLabel = "Height:"
                sData = RoundNum(udtAccess.Height * udtGlobal.dUnits).ToString
                AddTableCells(tbl, i, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            If udtAccess.bDiameter Then
                rw = tbl.Rows.InsertAfter(i)
                i += 1
                sLabel = "Diameter:"
                sData = RoundNum(udtAccess.Diameter * udtGlobal.dUnits).ToString
                AddTableCells(tbl, i, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            If udtAccess.bCircum Then
                rw = tbl.Rows.InsertAfter(i)
                i += 1
                sLabel = "Circumference:"
                sData = RoundNum(udtAccess.Circum * udtGlobal.dUnits).ToString
                AddTableCells(tbl, i, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            If udtAccess.bOpenHeight Then
                rw = tbl.Rows.InsertAfter(i)
                i += 1
                sLabel = "Opening Height:"
                sData = RoundNum(udtAccess.OpenHeight * udtGlobal.dUnits).ToString
                AddTableCells(tbl, i, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            If udtAccess.bOpenWidth Then
                rw = tbl.Rows.InsertAfter(i)
                i += 1
                sLabel = "Opening Width:"
                sData = RoundNum(udtAccess.OpenWidth * udtGlobal.dUnits).ToString
                AddTableCells(tbl, i, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            ' The pocket group adds three rows together: style text, then height and width from
            ' the first pocket settings.
            If udtStyle.Pocket1 > 0 Then
                rw = tbl.Rows.InsertAfter(i)
                i += 1
                sLabel = "Pocket Style:"
                sData = udtStyleText.Pocket1
                AddTableCells(tbl, i, "StepLabel", "TableBodyStyle", sLabel, sData)

                rw = tbl.Rows.InsertAfter(i)
                i += 1
                sLabel = "Pocket Height:"
                ' Pocket sizes go through CInt instead of RoundNum. CInt rounds to a whole number
                ' with ties going to the even value, so 2.5 shows as 2 and 3.5 as 4.
                sData = CInt(udtSetting.PktHeight1 * udtGlobal.dUnits).ToString
                AddTableCells(tbl, i, "StepLabel", "TableBodyStyle", sLabel, sData)

                rw = tbl.Rows.InsertAfter(i)
                i += 1
                sLabel = "Pocket Width:"
                sData = CInt(udtSetting.PktWidth1 * udtGlobal.dUnits).ToString
                AddTableCells(tbl, i, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            ' The Pocket5 code drives the flap rows, which follow the same three-row pattern using
            ' the fifth pocket settings.
            If udtStyle.Pocket5 > 0 Then
                rw = tbl.Rows.InsertAfter(i)
                i += 1
                sLabel = "Flap Style:"
                sData = udtStyleText.Pocket5
                AddTableCells(tbl, i, "StepLabel", "TableBodyStyle", sLabel, sData)

                rw = tbl.Rows.InsertAfter(i)
                i += 1
                sLabel = "Flap Height:"
                sData = CInt(udtSetting.PktHeight5 * udtGlobal.dUnits).ToString
                AddTableCells(tbl, i, "StepLabel", "TableBodyStyle", sLabel, sData)

                rw = tbl.Rows.InsertAfter(i)
                i += 1
                sLabel = "Flap Width:"
                sData = CInt(udtSetting.PktWidth5 * udtGlobal.dUnits).ToString
                AddTableCells(tbl, i, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            tbl.BeginUpdate()

            ' Worked example with only length and width flagged and no pockets: style, seam
            ' allowance, length and width give i = 3.
            For X = 0 To i
                For y = 0 To 1
                    cell = tbl.Rows(X).Cells(y)
                    SetTableCells(cell, 0.3, Color.White)
                    ChangeCellLineStyle(cell, 0)
                Next y
            Next X
            tbl.EndUpdate()

        Catch ex As Exception
            Dim msg As String = Reflection.MethodInfo.GetCurrentMethod().Name
            GeneralError(msg, ex)
        End Try
    End Sub

    ' ****************************************************************************************
    '   PROCEDURE:      SleevesStyleTable
    '   PURPOSE:        Creates sleeves style table
    ' ****************************************************************************************

    Friend Sub SleevesStyleTable()
        ' Writes the sleeve table, keyed on the numeric udtStyle.SleeveStyle. Separate code lists
        ' decide each optional row, and a code can fall into several lists.
        Dim i As Integer
        Dim X As Integer
        Dim y As Integer = 1
        Dim rw As Global.DevExpress.XtraRichEdit.API.Native.TableRow
        Dim tbl As Global.DevExpress.XtraRichEdit.API.Native.Table
        Dim cell As Global.DevExpress.XtraRichEdit.API.Native.TableCell = Nothing

        Try
            Dim lastTableIndex As Integer = doc.Tables.Count() ' we are going to add another table this line will be the new index

            tbl = doc.Tables.Create(doc.Range.End, 1, 1)
            tbl.Rows(0).Cells.Append()
            tbl = doc.Tables(lastTableIndex)
            ' Set table formatting - column width
            SetColumnWidth(tbl, 4)

            sLabel = "Sleeve Style:"
            sData = udtStyleText.SleeveStyle
            AddTableCells(tbl, i, "StepLabel", "TableBodyStyle", sLabel, sData)

            ' This seam list includes 39, which the hemline list below does not, so code 39 shows
            ' an underarm seam but no hemline shape.
            Select Case udtStyle.SleeveStyle
                Case 2, 3, 10, 11, 29, 32, 39, 100
                    rw = tbl.Rows.InsertAfter(i)
                    i += 1
                    sLabel = "Underarm Seam:"
                    sData = udtStyleText.SleeveSeam
                    AddTableCells(tbl, i, "StepLabel", "TableBodyStyle", sLabel, sData)

            End Select

            ' The treatment row is added for any treatment code above 0, regardless of the sleeve
            ' style.
            If udtStyle.SleeveTreatment > 0 Then
                rw = tbl.Rows.InsertAfter(i)
                i += 1
                sLabel = "Treatment:"
                sData = udtStyleText.SleeveTreatment
                AddTableCells(tbl, i, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            Select Case udtStyle.SleeveStyle
                Case 2, 3, 10, 11, 29, 32, 100
                    rw = tbl.Rows.InsertAfter(i)
                    i += 1
                    sLabel = "Hemline Shape:"
                    sData = udtStyleText.SleeveHemShape
                    AddTableCells(tbl, i, "StepLabel", "TableBodyStyle", sLabel, sData)

            End Select

            ' Code 32 is in both the seam and hemline lists and also gets a raglan row after the
            ' hemline shape.
            If udtStyle.SleeveStyle = 32 Then
                rw = tbl.Rows.InsertAfter(i)
                i += 1
                sLabel = "Raglan Style:"
                sData = udtStyleText.RaglanStyle
                AddTableCells(tbl, i, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            ' The listed codes skip both length and placket, and every other code gets both. Code
            ' 100 is in this skip list as well as the seam and hemline lists, so it shows a seam
            ' and a hemline shape but no length or placket.
            Select Case udtStyle.SleeveStyle
                Case 1, 4, 7, 16, 21, 25, 27, 42, 100
                Case Else
                    rw = tbl.Rows.InsertAfter(i)
                    i += 1
                    sLabel = "Length:"
                    ' The sleeve length text comes from GetSleeveLengthOptionText.
                    sData = GetSleeveLengthOptionText()
                    AddTableCells(tbl, i, "StepLabel", "TableBodyStyle", sLabel, sData)

            End Select

            Select Case udtStyle.SleeveStyle
                Case 1, 4, 7, 16, 21, 25, 27, 42, 100
                Case Else
                    rw = tbl.Rows.InsertAfter(i)
                    i += 1
                    sLabel = "Placket:"
                    sData = udtStyleText.SleevePlacket
                    AddTableCells(tbl, i, "StepLabel", "TableBodyStyle", sLabel, sData)

            End Select

            ' The cuff row is last and is added for any cuff code above 0.
            If udtStyle.SleeveCuff > 0 Then
                rw = tbl.Rows.InsertAfter(i)
                i += 1
                sLabel = "Cuff:"
                sData = udtStyleText.SleeveCuff
                AddTableCells(tbl, i, "StepLabel", "TableBodyStyle", sLabel, sData)

            End If

            tbl.BeginUpdate()

            ' Worked example for code 32 with no treatment and no cuff: style, seam, hemline
            ' shape, raglan, length and placket give i = 5.
            For X = 0 To i
                For y = 0 To 1
                    cell = tbl.Rows(X).Cells(y)
                    SetTableCells(cell, 0.3, Color.White)
                    ChangeCellLineStyle(cell, 0)
                Next y
            Next X
            tbl.EndUpdate()

        Catch ex As Exception
            Dim msg As String = Reflection.MethodInfo.GetCurrentMethod().Name
            GeneralError(msg, ex)
        End Try
    End Sub

    ' ****************************************************************************************
    '   PROCEDURE:      CollarStyleTable
    '   PURPOSE:        Creates collar style table
    ' ****************************************************************************************

    Friend Sub CollarStyleTable()
        ' Writes the collar table, keyed on the numeric udtStyle.CollarStyle. Codes 26 and 27 add
        ' the most rows, and code 26 adds rows both right after the style row and at the end.
        Dim i As Integer
        Dim X As Integer
        Dim y As Integer = 1
        Dim rw As Global.DevExpress.XtraRichEdit.API.Native.TableRow
        Dim tbl As Global.DevExpress.XtraRichEdit.API.Native.Table
        Dim cell As Global.DevExpress.XtraRichEdit.API.Native.TableCell = Nothing

        Try
            Dim lastTableIndex As Integer = doc.Tables.Count() ' we are going to add another table this line will be the new index

            tbl = doc.Tables.Create(doc.Range.End, 1, 1)
            tbl.Rows(0).Cells.Append()
            tbl = doc.Tables(lastTableIndex)
            ' Set table formatting - column width
            SetColumnWidth(tbl, 4)

            sLabel = "Collar Style:"
            sData = udtStyleText.CollarStyle
            AddTableCells(tbl, i, "StepLabel", "TableBodyStyle", sLabel, sData)

            ' For code 26, the lapel style and shape rows sit directly after the collar style row.
            ' Its notch and roll rows come in the last block.
            If udtStyle.CollarStyle = 26 Then
                rw = tbl.Rows.InsertAfter(i)
                i += 1
                sLabel = "Lapel Style:"
                sData = udtStyleText.LapelStyle
                AddTableCells(tbl, i, "StepLabel", "TableBodyStyle", sLabel, sData)

                rw = tbl.Rows.InsertAfter(i)
                i += 1
                sLabel = "Lapel Shape:"
                sData = udtStyleText.LapelShape
                AddTableCells(tbl, i, "StepLabel", "TableBodyStyle", sLabel, sData)

            End If

            ' Codes 1 and 42 here, and code 2 in the next Select, each add the same Collar
            ' Styleline row. A code matches only one of them, so at most one styleline row
            ' appears.
            Select Case udtStyle.CollarStyle
                Case 1, 42
                    rw = tbl.Rows.InsertAfter(i)
                    i += 1
                    sLabel = "Collar Styleline:"
                    sData = udtStyleText.CollarStyleLine
                    AddTableCells(tbl, i, "StepLabel", "TableBodyStyle", sLabel, sData)

            End Select

            Select Case udtStyle.CollarStyle
                Case 2
                    rw = tbl.Rows.InsertAfter(i)
                    i += 1
                    sLabel = "Collar Styleline:"
                    sData = udtStyleText.CollarStyleLine
                    AddTableCells(tbl, i, "StepLabel", "TableBodyStyle", sLabel, sData)

            End Select

            ' This block adds the Collar Band row only when the flag is set.
            If udtStyle.CollarBand = True Then
                rw = tbl.Rows.InsertAfter(i)
                i += 1
                sLabel = "Collar Band:"
                ' This Select is reached only inside the CollarBand = True block, so the value
                ' written is Yes.
                Select Case udtStyle.CollarBand
                    Case False
                        sData = "No"
                    Case True
                        sData = "Yes"
                End Select
                AddTableCells(tbl, i, "StepLabel", "TableBodyStyle", sLabel, sData)

            End If

            ' Code 27 adds the shawl type. When that text is Notched, it also adds the notch shape
            ' from the same NotchShape text that code 26 shows.
            If udtStyle.CollarStyle = 27 Then
                rw = tbl.Rows.InsertAfter(i)
                i += 1
                sLabel = "Shawl Collar Type:"
                sData = udtStyleText.ShawlType
                AddTableCells(tbl, i, "StepLabel", "TableBodyStyle", sLabel, sData)

                If udtStyleText.ShawlType = "Notched" Then
                    rw = tbl.Rows.InsertAfter(i)
                    i += 1
                    sLabel = "Shawl Notch Type:"
                    sData = udtStyleText.NotchShape
                    AddTableCells(tbl, i, "StepLabel", "TableBodyStyle", sLabel, sData)
                End If

            End If

            ' Code 26 closes the table with the notched collar type and the collar roll type.
            If udtStyle.CollarStyle = 26 Then
                rw = tbl.Rows.InsertAfter(i)
                i += 1
                sLabel = "Notched Collar Type:"
                sData = udtStyleText.NotchShape
                AddTableCells(tbl, i, "StepLabel", "TableBodyStyle", sLabel, sData)

                rw = tbl.Rows.InsertAfter(i)
                i += 1
                sLabel = "Collar Roll Type:"
                sData = udtStyleText.CollarRollType
                AddTableCells(tbl, i, "StepLabel", "TableBodyStyle", sLabel, sData)

            End If

            tbl.BeginUpdate()

            ' Worked example for code 26 without a collar band: style, lapel style, lapel shape,
            ' notched type and roll type give i = 4.
            For X = 0 To i
                For y = 0 To 1
                    cell = tbl.Rows(X).Cells(y)
                    SetTableCells(cell, 0.3, Color.White)
                    ChangeCellLineStyle(cell, 0)
                Next y
            Next X
            tbl.EndUpdate()

        Catch ex As Exception
            Dim msg As String = Reflection.MethodInfo.GetCurrentMethod().Name
            GeneralError(msg, ex)
        End Try
    End Sub

    ' ****************************************************************************************
    '   PROCEDURE:      DartsSummaryTable
    '   PURPOSE:        Creates darts summary table
    ' ****************************************************************************************

    Friend Sub DartsSummaryTable()
        ' Writes the dart summary: front and back dart texts, optional dart shape rows, and two
        ' count rows whose labels switch between pleats and darts.
        Dim i As Integer
        Dim X As Integer
        Dim y As Integer = 1
        Dim rw As Global.DevExpress.XtraRichEdit.API.Native.TableRow
        Dim tbl As Global.DevExpress.XtraRichEdit.API.Native.Table
        Dim cell As Global.DevExpress.XtraRichEdit.API.Native.TableCell = Nothing

        Try
            Dim lastTableIndex As Integer = doc.Tables.Count() ' we are going to add another table this line will be the new index

            tbl = doc.Tables.Create(doc.Range.End, 1, 1)
            tbl.Rows(0).Cells.Append()
            tbl = doc.Tables(lastTableIndex)
            ' Set table formatting - column width
            SetColumnWidth(tbl, 4)

            sLabel = "Front Darts:"
            sData = udtStyleText.FDarts
            AddTableCells(tbl, i, "StepLabel", "TableBodyStyle", sLabel, sData)

            rw = tbl.Rows.InsertAfter(i)
            i += 1
            sLabel = "Back Darts:"
            sData = udtStyleText.BDarts
            AddTableCells(tbl, i, "StepLabel", "TableBodyStyle", sLabel, sData)

            ' The shape rows depend on the counts being above 0, while the count rows below are
            ' written every time.
            If udtStyle.NumFTorsoDarts > 0 Then
                rw = tbl.Rows.InsertAfter(i)
                i += 1
                sLabel = "Front Dart Style:"
                sData = udtStyleText.FDartShape
                AddTableCells(tbl, i, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            If udtStyle.NumBTorsoDarts > 0 Then
                rw = tbl.Rows.InsertAfter(i)
                i += 1
                sLabel = "Back Dart Style:"
                sData = udtStyleText.BDartShape
                AddTableCells(tbl, i, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            rw = tbl.Rows.InsertAfter(i)
            i += 1
            ' The pleat flag changes only the label. The value is the same front torso count
            ' either way.
            If udtStyle.FWaistPleats = True Then
                sLabel = "Front Torso Pleats:"
            Else
                sLabel = "Front Torso Darts:"
            End If
            ' The count is written with ToString, so zero darts shows as "0" rather than the row
            ' being dropped.
            sData = udtStyle.NumFTorsoDarts.ToString
            AddTableCells(tbl, i, "StepLabel", "TableBodyStyle", sLabel, sData)

            rw = tbl.Rows.InsertAfter(i)
            i += 1
            If udtStyle.BWaistPleats = True Then
                sLabel = "Back Torso Pleats:"
            Else
                sLabel = "Back Torso Darts:"
            End If
            sData = udtStyle.NumBTorsoDarts.ToString
            AddTableCells(tbl, i, "StepLabel", "TableBodyStyle", sLabel, sData)

            tbl.BeginUpdate()

            ' Worked example with two front darts and no back darts: front text, back text, front
            ' shape, front count and back count give i = 4.
            For X = 0 To i
                For y = 0 To 1
                    cell = tbl.Rows(X).Cells(y)
                    SetTableCells(cell, 0.3, Color.White)
                    ChangeCellLineStyle(cell, 0)
                Next y
            Next X
            tbl.EndUpdate()

        Catch ex As Exception
            Dim msg As String = Reflection.MethodInfo.GetCurrentMethod().Name
            GeneralError(msg, ex)
        End Try
    End Sub

    ' ****************************************************************************************
    '   PROCEDURE:      DetailsTable
    '   PURPOSE:        Creates garment details table
    ' ****************************************************************************************

    Friend Sub DetailsTable()
        ' Writes the details table. Hemline shape and treatment always appear, followed by
        ' optional rows for hemline extras, peplum belts, casing, box and kick pleats, shoulder
        ' placket and train.
        Dim i As Integer
        Dim X As Integer
        Dim y As Integer = 1
        Dim rw As Global.DevExpress.XtraRichEdit.API.Native.TableRow
        Dim tbl As Global.DevExpress.XtraRichEdit.API.Native.Table
        Dim cell As Global.DevExpress.XtraRichEdit.API.Native.TableCell = Nothing

        Try
            Dim lastTableIndex As Integer = doc.Tables.Count() ' we are going to add another table this line will be the new index

            tbl = doc.Tables.Create(doc.Range.End, 1, 1)
            tbl.Rows(0).Cells.Append()
            tbl = doc.Tables(lastTableIndex)
            ' Set table formatting - column width
            SetColumnWidth(tbl, 4)

            sLabel = "Hemline Shape:"
            sData = udtStyleText.HemShape
            AddTableCells(tbl, i, "StepLabel", "TableBodyStyle", sLabel, sData)

            ' Only hem shape code 100 adds a depth row, taken from FrontHemDepth scaled by dUnits.
            Select Case udtStyle.HemShape
                Case 100
                    rw = tbl.Rows.InsertAfter(i)
                    i += 1
                    sLabel = "Hemline Shape Depth:"
                    sData = RoundNum(udtSetting.FrontHemDepth * udtGlobal.dUnits).ToString
                    AddTableCells(tbl, i, "StepLabel", "TableBodyStyle", sLabel, sData)

            End Select

            rw = tbl.Rows.InsertAfter(i)
            i += 1
            sLabel = "Hemline Treatment:"
            sData = udtStyleText.HemlineTreatment
            AddTableCells(tbl, i, "StepLabel", "TableBodyStyle", sLabel, sData)

            ' Treatment 6 adds Godet Style right after the treatment row. The Select below adds
            ' godet height and width for the same code, so code 6 gets three extra rows in total.
            If udtStyle.HemlineTreatment = 6 Then
                rw = tbl.Rows.InsertAfter(i)
                i += 1
                sLabel = "Godet Style:"
                sData = udtStyleText.GodetStyle
                AddTableCells(tbl, i, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            ' Treatment codes other than 3, 4, 6, 7 and 8 add nothing in this block. Code 3 adds
            ' width and gathers, and codes 4, 7 and 8 add width only.
            If udtStyle.HemlineTreatment > 0 Then
                Select Case udtStyle.HemlineTreatment
                    Case Is = 3
                        rw = tbl.Rows.InsertAfter(i)
                        i += 1
                        sLabel = "Hemline Width"
                        sData = RoundNum(udtSetting.RuffleWidth * udtGlobal.dUnits).ToString
                        AddTableCells(tbl, i, "StepLabel", "TableBodyStyle", sLabel, sData)

                        rw = tbl.Rows.InsertAfter(i)
                        i += 1
                        sLabel = "Hemline Gathers"
                        ' The gathers setting is scaled by dUnits and rounded the same way as the
                        ' length settings.
                        sData = RoundNum(udtSetting.RuffleGathers * udtGlobal.dUnits).ToString
                        AddTableCells(tbl, i, "StepLabel", "TableBodyStyle", sLabel, sData)

                    ' This Case matches a treatment code of 4, 7 or 8.
                    Case Is = 4, 7, 8
                        rw = tbl.Rows.InsertAfter(i)
                        i += 1
                        sLabel = "Hemline Width"
                        sData = RoundNum(udtSetting.RuffleWidth * udtGlobal.dUnits).ToString
                        AddTableCells(tbl, i, "StepLabel", "TableBodyStyle", sLabel, sData)

                    Case Is = 6
                        rw = tbl.Rows.InsertAfter(i)
                        i += 1
                        sLabel = "Godet Height"
                        sData = RoundNum(udtSetting.GodetHeight * udtGlobal.dUnits).ToString
                        AddTableCells(tbl, i, "StepLabel", "TableBodyStyle", sLabel, sData)

                        rw = tbl.Rows.InsertAfter(i)
                        i += 1
                        sLabel = "Godet Width"
                        sData = RoundNum(udtSetting.GodetWidth * udtGlobal.dUnits).ToString
                        AddTableCells(tbl, i, "StepLabel", "TableBodyStyle", sLabel, sData)

                End Select

            End If

            ' The peplum rows apply only when the style text is Peplum. Belt style, read from
            ' MidriffStyle, and belt width follow once if either belted flag is set.
            If udtStyleText.UStyle = "Peplum" Then
                rw = tbl.Rows.InsertAfter(i)
                i += 1
                sLabel = "Peplum Style:"
                sData = udtStyleText.PeplumStyle
                AddTableCells(tbl, i, "StepLabel", "TableBodyStyle", sLabel, sData)

                If udtStyle.BeltedFront = True Then
                    rw = tbl.Rows.InsertAfter(i)
                    i += 1
                    sLabel = "Belted Front:"
                    sData = "Yes"
                    AddTableCells(tbl, i, "StepLabel", "TableBodyStyle", sLabel, sData)
                End If

                If udtStyle.BeltedBack = True Then
                    rw = tbl.Rows.InsertAfter(i)
                    i += 1
                    sLabel = "Belted Back:"
                    sData = "Yes"
                    AddTableCells(tbl, i, "StepLabel", "TableBodyStyle", sLabel, sData)
                End If

                If udtStyle.BeltedFront = True Or udtStyle.BeltedBack = True Then
                    rw = tbl.Rows.InsertAfter(i)
                    i += 1
                    sLabel = "Belt Style:"
                    sData = udtStyleText.MidriffStyle
                    AddTableCells(tbl, i, "StepLabel", "TableBodyStyle", sLabel, sData)

                    rw = tbl.Rows.InsertAfter(i)
                    i += 1
                    sLabel = "Belt Width:"
                    sData = RoundNum(udtSetting.BeltWidth * udtGlobal.dUnits).ToString
                    AddTableCells(tbl, i, "StepLabel", "TableBodyStyle", sLabel, sData)
                End If

            End If

            ' A casing adds two rows: the Yes flag and the casing width scaled by dUnits.
            If udtStyle.Casing = True Then
                rw = tbl.Rows.InsertAfter(i)
                i += 1
                sLabel = "Casing:"
                sData = "Yes"
                AddTableCells(tbl, i, "StepLabel", "TableBodyStyle", sLabel, sData)

                rw = tbl.Rows.InsertAfter(i)
                i += 1
                sLabel = "Casing Width:"
                sData = RoundNum(udtSetting.CasingWidth * udtGlobal.dUnits).ToString
                AddTableCells(tbl, i, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            If udtStyle.CFBoxPleat = True Then
                rw = tbl.Rows.InsertAfter(i)
                i += 1
                sLabel = "Center Front Box Pleat:"
                sData = "Yes"
                AddTableCells(tbl, i, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            If udtStyle.SsBoxPleat = True Then
                rw = tbl.Rows.InsertAfter(i)
                i += 1
                ' A giGarmentType of 4 changes only the label text. The value written is Yes in
                ' both cases.
                Select Case giGarmentType
                    Case 4 : sLabel = "Side Vent:"
                    Case Else : sLabel = "Side Box Pleat:"
                End Select
                sData = "Yes"
                AddTableCells(tbl, i, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            If udtStyle.CbBoxPleat = True Then
                rw = tbl.Rows.InsertAfter(i)
                i += 1
                sLabel = "Center Back Box Pleat:"
                sData = "Yes"
                AddTableCells(tbl, i, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            ' One shared Pleat Width row follows whenever any of the three box pleat flags is set,
            ' after all the individual pleat rows.
            If udtStyle.CFBoxPleat = True Or udtStyle.CbBoxPleat = True Or udtStyle.SsBoxPleat = True Then
                rw = tbl.Rows.InsertAfter(i)
                i += 1
                sLabel = "Pleat Width:"
                sData = RoundNum(udtSetting.PleatWidth * udtGlobal.dUnits).ToString
                AddTableCells(tbl, i, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            If udtStyle.ShoulderPlacket = True Then
                rw = tbl.Rows.InsertAfter(i)
                i += 1
                sLabel = "Shoulder Placket:"
                sData = "Yes"
                AddTableCells(tbl, i, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            If udtStyle.FKickPleat = True Then
                rw = tbl.Rows.InsertAfter(i)
                i += 1
                sLabel = "Front Kick Pleat:"
                sData = "Yes"
                AddTableCells(tbl, i, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            If udtStyle.BKickPleat = True Then
                rw = tbl.Rows.InsertAfter(i)
                i += 1
                ' As with the side pleat, garment type 4 changes only the label of the back kick
                ' pleat row.
                Select Case giGarmentType
                    Case 4 : sLabel = "Back Vent:"
                    Case Else : sLabel = "Kick Pleat:"
                End Select
                sData = "Yes"
                AddTableCells(tbl, i, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            ' A single height row serves either kick pleat, and garment type 4 labels it as the
            ' vent height.
            If udtStyle.FKickPleat = True Or udtStyle.BKickPleat = True Then
                rw = tbl.Rows.InsertAfter(i)
                i += 1
                Select Case giGarmentType
                    Case 4 : sLabel = "Back Vent Height:"
                    Case Else : sLabel = "Kick Pleat Height:"
                End Select
                sData = RoundNum(udtSetting.KickPleatHeight * udtGlobal.dUnits).ToString
                AddTableCells(tbl, i, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            ' The train block starts with an optional divider row when image dividers are enabled,
            ' then always adds four train rows.
            If udtStyle.TrainStyle > 0 Then

                If udtGuideText.IncludeImageDividers = True Then
                    rw = tbl.Rows.InsertAfter(i)
                    i += 1
                    sLabel = "-----"
                    sData = "------"
                    AddTableCells(tbl, i, "TableCellDividerStyle", "TableCellDividerStyle", sLabel, sData)
                End If

                rw = tbl.Rows.InsertAfter(i)
                i += 1
                sLabel = "Train Style:"
                sData = udtStyleText.TrainStyle
                AddTableCells(tbl, i, "StepLabel", "TableBodyStyle", sLabel, sData)

                rw = tbl.Rows.InsertAfter(i)
                i += 1
                sLabel = "Train Waist:"
                sData = udtStyleText.TrainWaist
                AddTableCells(tbl, i, "StepLabel", "TableBodyStyle", sLabel, sData)

                rw = tbl.Rows.InsertAfter(i)
                i += 1
                sLabel = "Train Hem:"
                sData = udtStyleText.TrainHemline
                AddTableCells(tbl, i, "StepLabel", "TableBodyStyle", sLabel, sData)

                rw = tbl.Rows.InsertAfter(i)
                i += 1
                sLabel = "Train Length:"
                ' The train length goes through CInt, so it shows as a whole number with ties
                ' rounded to even, rather than through RoundNum.
                sData = CInt(udtSetting.TrainLength * udtGlobal.dUnits).ToString
                AddTableCells(tbl, i, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            tbl.BeginUpdate()

            ' Worked example with hem shape not 100, treatment 3 and no other flags: shape,
            ' treatment, width and gathers give i = 3.
            For X = 0 To i
                For y = 0 To 1
                    cell = tbl.Rows(X).Cells(y)
                    SetTableCells(cell, 0.3, Color.White)
                    ChangeCellLineStyle(cell, 0)
                Next y
            Next X
            tbl.EndUpdate()

        Catch ex As Exception
            Dim msg As String = Reflection.MethodInfo.GetCurrentMethod().Name
            GeneralError(msg, ex)
        End Try
    End Sub

    ' ****************************************************************************************
    '   PROCEDURE:      YokeStylesTable
    '   PURPOSE:        Creates yoke style table
    ' ****************************************************************************************

    Friend Sub YokeStylesTable()
        ' Writes the yoke table. The front and back yoke flags share the first rows, and the seam
        ' and style rows always follow.
        Dim i As Integer
        Dim X As Integer
        Dim y As Integer = 1
        Dim rw As Global.DevExpress.XtraRichEdit.API.Native.TableRow
        Dim tbl As Global.DevExpress.XtraRichEdit.API.Native.Table
        Dim cell As Global.DevExpress.XtraRichEdit.API.Native.TableCell = Nothing

        Try
            Dim lastTableIndex As Integer = doc.Tables.Count() ' we are going to add another table this line will be the new index

            tbl = doc.Tables.Create(doc.Range.End, 1, 1)
            tbl.Rows(0).Cells.Append()
            tbl = doc.Tables(lastTableIndex)
            ' Set table formatting - column width
            SetColumnWidth(tbl, 4)

            ' When a front yoke is set, it takes row 0, the row the table was created with.
            If udtStyle.FYoke = True Then
                sLabel = "Front Yoke:"
                sData = "Yes"
                AddTableCells(tbl, i, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            If udtStyle.BYoke Then
                ' A row is inserted only when row 0 already holds the front yoke; with a back yoke
                ' alone, the text goes into row 0. With neither flag set, row 0 gets no text and
                ' Yoke Seam lands in row 1.
                If udtStyle.FYoke = True Then
                    rw = tbl.Rows.InsertAfter(i)
                    i += 1
                End If
                sLabel = "Back Yoke:"
                sData = "Yes"
                AddTableCells(tbl, i, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            rw = tbl.Rows.InsertAfter(i)
            i += 1
            sLabel = "Yoke Seam:"
            sData = udtStyleText.YokeSeam
            AddTableCells(tbl, i, "StepLabel", "TableBodyStyle", sLabel, sData)

            rw = tbl.Rows.InsertAfter(i)
            i += 1
            sLabel = "Yoke Style:"
            sData = udtStyleText.YokeStyle
            AddTableCells(tbl, i, "StepLabel", "TableBodyStyle", sLabel, sData)

            tbl.BeginUpdate()

            ' Worked example: with both yokes, rows 0 to 3 give i = 3; with one yoke, i ends at 2.
            For X = 0 To i
                For y = 0 To 1
                    cell = tbl.Rows(X).Cells(y)
                    SetTableCells(cell, 0.3, Color.White)
                    ChangeCellLineStyle(cell, 0)
                Next y
            Next X
            tbl.EndUpdate()

        Catch ex As Exception
            Dim msg As String = Reflection.MethodInfo.GetCurrentMethod().Name
            GeneralError(msg, ex)
        End Try
    End Sub

End Module
