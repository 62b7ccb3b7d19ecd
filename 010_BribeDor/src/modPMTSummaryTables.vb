' Builds two-column label/value summary tables in the shared rich-edit document `doc` for a
' pattern's header, garment style, seams and ease, darts, collar, details, yoke, sleeves and
' accessories. Every procedure follows the same sequence: create a one-cell table at the document
' end, append a second cell to row 0, re-read the table from the collection, add rows while `x`
' tracks the last row index, then format cells 0 to `x`. Values come from the shared structures
' `udtStyle`, `udtStyleText`, `udtSetting`, `udtGlobal`, `udtAccess` and `udtMeas`. Each call
' appends one table, so the caller's call order sets the order of the tables.
Imports System.Math
Imports System.Reflection
Imports DevExpress.XtraRichEdit.API.Native

''' <summary>
''' All procedures are Friend Subs with no return value. Their only output is the table each one
''' appends to `doc`, plus the module-level label and value strings they leave set.
''' </summary>
Module modPMTSummaryTables
    ''' <summary>
    ''' Scratch label for the row being written, shared by every procedure in the module. Each row
    ''' assigns both `sLabel` and `sData` before calling AddTableCells, so the two always travel as
    ''' a pair. After a procedure returns they still hold its last row's values.
    ''' </summary>
    Dim sLabel As String
    Dim sData As String

    ''' <summary>
    ''' Writes the chart, program, date-saved and units rows. Without errors `x` ends at 3, so the
    ''' formatting loop covers four rows of two cells each.
    ''' </summary>
    Friend Sub CreateSummaryHeaderTable()
        Dim x As Integer
        Dim y As Integer
        ' `iColCount` is the highest cell index, not a count. Create(...,1,1) gives row 0 one cell
        ' and the Append below adds a second, so `z` runs over 0 and 1.
        Dim iColCount As Integer = 1

        Try

            ' The table count is taken before Create so that it can serve as the new table's index
            ' afterwards.
            Dim iTableCount As Integer = doc.Tables.Count
            Dim NewTable As Table = doc.Tables.Create(doc.Range.End, 1, 1)
            Dim thisCell As TableCell = Nothing
            ' Row 0 gets its second cell here, before any row is inserted. The formatting loop
            ' later reads Cells(1) on every row, so each inserted row must also carry two cells.
            NewTable.Rows(0).Cells.Append()

            ' Because Create placed the table at `doc.Range.End`, the count taken before creation
            ' equals the new table's zero-based index. This re-reads that same table from the
            ' collection after the cell append.
            NewTable = doc.Tables(iTableCount)

            SetColumnWidth(NewTable, 4)

            sLabel = "Chart:"
            sData = udtMeas.ChartName
            ' `x` is still its Integer default of 0, so the first pair lands in row 0, which
            ' Create already made, and no InsertAfter is needed.
            AddTableCells(NewTable, x, "StepLabel", "TableBodyStyle", sLabel, sData)

            ' Standard step used throughout: InsertAfter(x) adds a row after the current last row,
            ' `x += 1` moves to it, and AddTableCells writes there. `x` therefore always equals
            ' the last row's index, which the formatting loop relies on as its upper bound.
            Dim newRow As TableRow = NewTable.Rows.InsertAfter(x)
            x += 1
            sLabel = "Program:"
            sData = udtGlobal.ProgramShortName
            AddTableCells(NewTable, x, "StepLabel", "TableBodyStyle", sLabel, sData)

            newRow = NewTable.Rows.InsertAfter(x)
            x += 1
            ' An empty DateEntered is replaced with today's date in the current culture's short
            ' format and written back into `udtStyle`. Later readers of that field therefore see
            ' the same date shown here.
            If (udtStyle.DateEntered = String.Empty) Then udtStyle.DateEntered = Today.ToShortDateString
            sLabel = "Date Saved:"
            sData = udtStyle.DateEntered
            AddTableCells(NewTable, x, "StepLabel", "TableBodyStyle", sLabel, sData)

            newRow = NewTable.Rows.InsertAfter(x)
            x += 1
            sLabel = "Last Update:"
            sData = udtGlobal.LastUpdate

            sLabel = "Units:"
            ' Only `eUnits.Centimeter` shows "Centimeters"; every other value of `iUnits` shows
            ' "Inches".
            Select Case udtGlobal.iUnits
                Case eUnits.Centimeter
                    sData = "Centimeters"
                Case Else
                    sData = "Inches"
            End Select
            ' This is the fourth pair, written to row 3, the last row of this table.
            AddTableCells(NewTable, x, "StepLabel", "TableBodyStyle", sLabel, sData)

            ' The cell formatting is bracketed by BeginUpdate and EndUpdate so the document
            ' applies the changes as one batch rather than cell by cell.
            NewTable.BeginUpdate()
            ' Visits rows 0 to `x` and cells 0 to `iColCount`. Here that is 4 rows × 2 cells = 8
            ' cells, each passed to SetTableCells with 0.3 and white, and to ChangeCellLineStyle
            ' with 0.
            For y = 0 To x
                For z = 0 To iColCount
                    thisCell = NewTable.Rows(y).Cells(z)
                    SetTableCells(thisCell, 0.3, Color.White)
                    ChangeCellLineStyle(thisCell, 0)
                Next
            Next
            NewTable.EndUpdate()

        Catch ex As Exception
            ' The procedure name comes from reflection so GeneralError can report where the
            ' failure happened. Nothing is undone, so the document keeps any rows added before the
            ' exception.
            Dim sProcName As String = MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Writes a fixed "Fit Garment" row and a Style row, then extra rows chosen by the exact style
    ''' text. Style text other than the three fitting names leaves only the first two rows, with `x`
    ''' = 1.
    ''' </summary>
    Friend Sub PMTSloperStyleTable()
        Dim x As Integer
        Dim y As Integer
        Dim iColCount As Integer = 1

        Try
            Dim iTableCount As Integer = doc.Tables.Count
            Dim NewTable As Table = doc.Tables.Create(doc.Range.End, 1, 1)
            Dim thisCell As TableCell = Nothing
            NewTable.Rows(0).Cells.Append()

            NewTable = doc.Tables(iTableCount)

            SetColumnWidth(NewTable, 4)

            sLabel = "Garment Type:"
            sData = "Fit Garment"
            ' Row 0 holds the fixed garment type; the style text from `udtStyleText.UStyle`
            ' follows in row 1.
            AddTableCells(NewTable, x, "StepLabel", "TableBodyStyle", sLabel, sData)

            Dim newRow As TableRow = NewTable.Rows.InsertAfter(x)
            x += 1
            sLabel = "Style:"
            sData = udtStyleText.UStyle
            AddTableCells(NewTable, x, "StepLabel", "TableBodyStyle", sLabel, sData)

            ' The match is on literal style text. "Fitting Shirt" adds four rows (final `x` = 5).
            ' "Fitting Pants" adds three rows, plus one when WildCut is set (`x` = 4 or 5).
            ' "Fitting Leotard" adds one closure row (`x` = 2).
            Select Case udtStyleText.UStyle
                Case "Fitting Shirt"
                    newRow = NewTable.Rows.InsertAfter(x)
                    x += 1
                    sLabel = "Closure:"
                    sData = "Front Zipper"
                    AddTableCells(NewTable, x, "StepLabel", "TableBodyStyle", sLabel, sData)

                    newRow = NewTable.Rows.InsertAfter(x)
                    x += 1
                    sLabel = "Front Torso Darts:"
                    ' Dart counts are numeric fields turned into text with ToString; a count of 0
                    ' still produces a row reading "0".
                    sData = udtStyle.NumFTorsoDarts.ToString
                    AddTableCells(NewTable, x, "StepLabel", "TableBodyStyle", sLabel, sData)

                    newRow = NewTable.Rows.InsertAfter(x)
                    x += 1
                    sLabel = "Back Torso Darts:"
                    sData = udtStyle.NumBTorsoDarts.ToString
                    AddTableCells(NewTable, x, "StepLabel", "TableBodyStyle", sLabel, sData)

                    newRow = NewTable.Rows.InsertAfter(x)
                    x += 1
                    sLabel = "Back Darts:"
                    ' The back-darts value is read from the text structure, not from a count as in
                    ' the two rows above.
                    sData = udtStyleText.BDarts
                    AddTableCells(NewTable, x, "StepLabel", "TableBodyStyle", sLabel, sData)
                Case "Fitting Pants"
                    newRow = NewTable.Rows.InsertAfter(x)
                    x += 1
                    sLabel = "Closure:"
                    sData = "Back Zipper"
                    AddTableCells(NewTable, x, "StepLabel", "TableBodyStyle", sLabel, sData)

                    newRow = NewTable.Rows.InsertAfter(x)
                    x += 1
                    sLabel = "Front Waist Darts:"
                    sData = udtStyle.NumFWaistDarts.ToString
                    AddTableCells(NewTable, x, "StepLabel", "TableBodyStyle", sLabel, sData)

                    newRow = NewTable.Rows.InsertAfter(x)
                    x += 1
                    sLabel = "Back Waist Darts:"
                    sData = udtStyle.NumBWaistDarts.ToString
                    AddTableCells(NewTable, x, "StepLabel", "TableBodyStyle", sLabel, sData)

                    ' The Wild Cut row is added for Fitting Pants only when the WildCut flag is
                    ' set, so it is the last row in that case.
                    If udtStyle.WildCut Then
                        newRow = NewTable.Rows.InsertAfter(x)
                        x += 1
                        sLabel = "Back Crotch:"
                        sData = "Wild Cut"
                        AddTableCells(NewTable, x, "StepLabel", "TableBodyStyle", sLabel, sData)
                    End If

                Case "Fitting Leotard"
                    newRow = NewTable.Rows.InsertAfter(x)
                    x += 1
                    sLabel = "Closure:"
                    sData = "Front Zipper"
                    AddTableCells(NewTable, x, "StepLabel", "TableBodyStyle", sLabel, sData)


            End Select

            ' The loop bound `x` already includes any rows the Select Case added, so every row the
            ' branch inserted gets formatted.
            NewTable.BeginUpdate()
            For y = 0 To x
                For z = 0 To iColCount
                    thisCell = NewTable.Rows(y).Cells(z)
                    SetTableCells(thisCell, 0.3, Color.White)
                    ChangeCellLineStyle(thisCell, 0)
                Next
            Next
            NewTable.EndUpdate()

        Catch ex As Exception
            Dim sProcName As String = MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Shirt summary with eight fixed rows from `udtStyleText` and one optional Kimono/Dolman row.
    ''' Final `x` is 8 without that row and 9 with it.
    ''' </summary>
    Friend Sub PMTShirtStyleTable()
        Dim x, y As Integer
        Dim iColCount As Integer = 1

        Try
            Dim iTableCount As Integer = doc.Tables.Count
            Dim NewTable As Table = doc.Tables.Create(doc.Range.End, 1, 1)
            Dim thisCell As TableCell = Nothing
            NewTable.Rows(0).Cells.Append()

            NewTable = doc.Tables(iTableCount)

            SetColumnWidth(NewTable, 4)

            sLabel = "Garment Type:"
            sData = "Shirt"
            ' Garment type is the literal "Shirt", not read from any structure.
            AddTableCells(NewTable, x, "StepLabel", "TableBodyStyle", sLabel, sData)

            Dim newRow As TableRow = NewTable.Rows.InsertAfter(x)
            x += 1
            sLabel = "Style:"
            sData = udtStyleText.UStyle
            AddTableCells(NewTable, x, "StepLabel", "TableBodyStyle", sLabel, sData)

            newRow = NewTable.Rows.InsertAfter(x)
            x += 1
            sLabel = "Hemline:"
            sData = udtStyleText.HemlineTreatment
            AddTableCells(NewTable, x, "StepLabel", "TableBodyStyle", sLabel, sData)

            newRow = NewTable.Rows.InsertAfter(x)
            x += 1
            sLabel = "Front Neckline:"
            sData = udtStyleText.FNeckline
            AddTableCells(NewTable, x, "StepLabel", "TableBodyStyle", sLabel, sData)

            newRow = NewTable.Rows.InsertAfter(x)
            x += 1
            sLabel = "Back Neckline:"
            sData = udtStyleText.BNeckline
            AddTableCells(NewTable, x, "StepLabel", "TableBodyStyle", sLabel, sData)

            newRow = NewTable.Rows.InsertAfter(x)
            x += 1
            sLabel = "Front Closure:"
            sData = udtStyleText.UClosure
            AddTableCells(NewTable, x, "StepLabel", "TableBodyStyle", sLabel, sData)

            newRow = NewTable.Rows.InsertAfter(x)
            x += 1
            sLabel = "Back Closure:"
            sData = udtStyleText.BClosure
            AddTableCells(NewTable, x, "StepLabel", "TableBodyStyle", sLabel, sData)

            newRow = NewTable.Rows.InsertAfter(x)
            x += 1
            sLabel = "Waist Fit:"
            sData = udtStyleText.WaistFit
            AddTableCells(NewTable, x, "StepLabel", "TableBodyStyle", sLabel, sData)

            ' `Or` evaluates both comparisons; the result is true only when the style text is
            ' exactly "Kimono" or "Dolman". The row falls between Waist Fit and Hemline Sweep, so
            ' Hemline Sweep stays the last row either way.
            If udtStyleText.UStyle = "Kimono" Or udtStyleText.UStyle = "Dolman" Then
                newRow = NewTable.Rows.InsertAfter(x)
                x += 1
                sLabel = "Kimono/Dolman Style:"
                sData = udtStyleText.KimonoStyle
                AddTableCells(NewTable, x, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            ' Hemline Sweep is written last in every case, so its row index equals the final `x`.
            newRow = NewTable.Rows.InsertAfter(x)
            x += 1
            sLabel = "Hemline Sweep:"
            sData = udtStyleText.HemlineSweep
            AddTableCells(NewTable, x, "StepLabel", "TableBodyStyle", sLabel, sData)

            ' Rows 0 to `x` are formatted, which is 9 or 10 rows depending on the Kimono/Dolman
            ' row.
            NewTable.BeginUpdate()
            For y = 0 To x
                For z = 0 To iColCount
                    thisCell = NewTable.Rows(y).Cells(z)
                    SetTableCells(thisCell, 0.3, Color.White)
                    ChangeCellLineStyle(thisCell, 0)
                Next
            Next
            NewTable.EndUpdate()

        Catch ex As Exception
            Dim sProcName As String = MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Jacket summary with the shirt's neckline and closure rows, optional pleat, casing and
    ''' Kimono/Dolman rows, and a jacket-length row. With no optional rows `x` ends at 8; with all
    ''' three it ends at 11.
    ''' </summary>
    Friend Sub PMTJacketsStyleTable()
        Dim x, y As Integer
        Dim iColCount As Integer = 1

        Try
            Dim iTableCount As Integer = doc.Tables.Count
            Dim NewTable As Table = doc.Tables.Create(doc.Range.End, 1, 1)
            Dim thisCell As TableCell = Nothing
            NewTable.Rows(0).Cells.Append()

            NewTable = doc.Tables(iTableCount)

            SetColumnWidth(NewTable, 4)

            sLabel = "Garment Type:"
            sData = "Jacket"
            ' Row 0 gets the literal "Jacket"; the style text goes to row 1.
            AddTableCells(NewTable, x, "StepLabel", "TableBodyStyle", sLabel, sData)

            Dim newRow As TableRow = NewTable.Rows.InsertAfter(x)
            x += 1
            sLabel = "Style:"
            sData = udtStyleText.UStyle
            AddTableCells(NewTable, x, "StepLabel", "TableBodyStyle", sLabel, sData)

            newRow = NewTable.Rows.InsertAfter(x)
            x += 1
            sLabel = "Front Neckline:"
            sData = udtStyleText.FNeckline
            AddTableCells(NewTable, x, "StepLabel", "TableBodyStyle", sLabel, sData)

            newRow = NewTable.Rows.InsertAfter(x)
            x += 1
            sLabel = "Back Neckline:"
            sData = udtStyleText.BNeckline
            AddTableCells(NewTable, x, "StepLabel", "TableBodyStyle", sLabel, sData)

            newRow = NewTable.Rows.InsertAfter(x)
            x += 1
            sLabel = "Front Closure:"
            sData = udtStyleText.UClosure
            AddTableCells(NewTable, x, "StepLabel", "TableBodyStyle", sLabel, sData)

            newRow = NewTable.Rows.InsertAfter(x)
            x += 1
            sLabel = "Back Closure:"
            sData = udtStyleText.BClosure
            AddTableCells(NewTable, x, "StepLabel", "TableBodyStyle", sLabel, sData)

            sLabel = "Center Back Shape:"
            sData = udtStyleText.CbBackStyle
            ' The box-pleat row is added only when the CbBoxPleat flag is set, directly after Back
            ' Closure.
            If udtStyle.CbBoxPleat Then
                newRow = NewTable.Rows.InsertAfter(x)
                x += 1
                sLabel = "Center Back Box Pleat:"
                sData = "Yes"
                AddTableCells(NewTable, x, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            ' The Casing row depends only on the flag and always reads "Yes".
            If udtStyle.Casing Then
                newRow = NewTable.Rows.InsertAfter(x)
                x += 1
                sLabel = "Casing:"
                sData = "Yes"
                AddTableCells(NewTable, x, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            newRow = NewTable.Rows.InsertAfter(x)
            x += 1
            sLabel = "Waist Fit:"
            sData = udtStyleText.WaistFit
            AddTableCells(NewTable, x, "StepLabel", "TableBodyStyle", sLabel, sData)

            ' Same exact-text test as in the shirt table: the row appears only for "Kimono" or
            ' "Dolman" style text.
            If udtStyleText.UStyle = "Kimono" Or udtStyleText.UStyle = "Dolman" Then
                newRow = NewTable.Rows.InsertAfter(x)
                x += 1
                sLabel = "Kimono/Dolman Style:"
                sData = udtStyleText.KimonoStyle
                AddTableCells(NewTable, x, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            newRow = NewTable.Rows.InsertAfter(x)
            x += 1
            sLabel = "Hemline Sweep:"
            sData = udtStyleText.HemlineSweep
            AddTableCells(NewTable, x, "StepLabel", "TableBodyStyle", sLabel, sData)

            newRow = NewTable.Rows.InsertAfter(x)
            x += 1
            sLabel = "Jacket Length:"
            ' The length text comes from GetSheathLengthOptionText, and this row is always the
            ' last one.
            sData = GetSheathLengthOptionText()
            AddTableCells(NewTable, x, "StepLabel", "TableBodyStyle", sLabel, sData)

            ' Formats rows 0 to `x`, where `x` has counted every optional row inserted above.
            NewTable.BeginUpdate()
            For y = 0 To x
                For z = 0 To iColCount
                    thisCell = NewTable.Rows(y).Cells(z)
                    SetTableCells(thisCell, 0.3, Color.White)
                    ChangeCellLineStyle(thisCell, 0)
                Next
            Next
            NewTable.EndUpdate()

        Catch ex As Exception
            Dim sProcName As String = MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Jumpsuit summary. It shares the jacket's first six rows and optional box-pleat, casing and
    ''' Kimono/Dolman rows, then adds a Leotard Leg row for "Leotard" style text. It has no
    ''' hemline-sweep or length row. With no optional rows `x` ends at 6.
    ''' </summary>
    Friend Sub PMTJumpsuitsStyleTable()
        Dim x, y As Integer
        Dim iColCount As Integer = 1

        Try
            Dim iTableCount As Integer = doc.Tables.Count
            Dim NewTable As Table = doc.Tables.Create(doc.Range.End, 1, 1)
            Dim thisCell As TableCell = Nothing
            NewTable.Rows(0).Cells.Append()

            NewTable = doc.Tables(iTableCount)

            SetColumnWidth(NewTable, 4)

            sLabel = "Garment Type:"
            sData = "Jumpsuit"
            ' Row 0 gets the literal "Jumpsuit".
            AddTableCells(NewTable, x, "StepLabel", "TableBodyStyle", sLabel, sData)

            Dim newRow As TableRow = NewTable.Rows.InsertAfter(x)
            x += 1
            sLabel = "Style:"
            sData = udtStyleText.UStyle
            AddTableCells(NewTable, x, "StepLabel", "TableBodyStyle", sLabel, sData)

            newRow = NewTable.Rows.InsertAfter(x)
            x += 1
            sLabel = "Front Neckline:"
            sData = udtStyleText.FNeckline
            AddTableCells(NewTable, x, "StepLabel", "TableBodyStyle", sLabel, sData)

            newRow = NewTable.Rows.InsertAfter(x)
            x += 1
            sLabel = "Back Neckline:"
            sData = udtStyleText.BNeckline
            AddTableCells(NewTable, x, "StepLabel", "TableBodyStyle", sLabel, sData)

            newRow = NewTable.Rows.InsertAfter(x)
            x += 1
            sLabel = "Front Closure:"
            sData = udtStyleText.UClosure
            AddTableCells(NewTable, x, "StepLabel", "TableBodyStyle", sLabel, sData)

            newRow = NewTable.Rows.InsertAfter(x)
            x += 1
            sLabel = "Back Closure:"
            sData = udtStyleText.BClosure
            AddTableCells(NewTable, x, "StepLabel", "TableBodyStyle", sLabel, sData)

            sLabel = "Center Back Shape:"
            sData = udtStyleText.CbBackStyle
            If udtStyle.CbBoxPleat Then
                newRow = NewTable.Rows.InsertAfter(x)
                x += 1
                sLabel = "Center Back Box Pleat:"
                sData = "Yes"
                AddTableCells(NewTable, x, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            If udtStyle.Casing Then
                newRow = NewTable.Rows.InsertAfter(x)
                x += 1
                sLabel = "Casing:"
                sData = "Yes"
                AddTableCells(NewTable, x, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            ' Waist Fit is always present, so it is the last row when none of the style-dependent
            ' rows that follow apply.
            newRow = NewTable.Rows.InsertAfter(x)
            x += 1
            sLabel = "Waist Fit:"
            sData = udtStyleText.WaistFit
            AddTableCells(NewTable, x, "StepLabel", "TableBodyStyle", sLabel, sData)

            If udtStyleText.UStyle = "Kimono" Or udtStyleText.UStyle = "Dolman" Then
                newRow = NewTable.Rows.InsertAfter(x)
                x += 1
                sLabel = "Kimono/Dolman Style:"
                sData = udtStyleText.KimonoStyle
                AddTableCells(NewTable, x, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            ' The style text cannot equal both "Leotard" and "Kimono"/"Dolman", so at most one of
            ' the last two optional rows is added.
            If udtStyleText.UStyle = "Leotard" Then
                newRow = NewTable.Rows.InsertAfter(x)
                x += 1
                sLabel = "Leotard Leg:"
                sData = udtStyleText.LeotardLegStyle
                AddTableCells(NewTable, x, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            ' Formats every row counted in `x`, including any optional ones.
            NewTable.BeginUpdate()
            For y = 0 To x
                For z = 0 To iColCount
                    thisCell = NewTable.Rows(y).Cells(z)
                    SetTableCells(thisCell, 0.3, Color.White)
                    ChangeCellLineStyle(thisCell, 0)
                Next
            Next
            NewTable.EndUpdate()

        Catch ex As Exception
            Dim sProcName As String = MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Lower-body summary read from `udtStyleText` fields (LStyle, CrotchCut, PantLegStyle,
    ''' PantsHemline) plus a length text from GetPantLengthOptionText. Final `x` is 4, or 5 when
    ''' PantGusset is set.
    ''' </summary>
    Friend Sub JumpsuitPantsStyleTable()
        Dim x, y As Integer
        Dim iColCount As Integer = 1

        Try
            Dim iTableCount As Integer = doc.Tables.Count
            Dim NewTable As Table = doc.Tables.Create(doc.Range.End, 1, 1)
            Dim thisCell As TableCell = Nothing
            NewTable.Rows(0).Cells.Append()

            NewTable = doc.Tables(iTableCount)

            SetColumnWidth(NewTable, 4)

            sLabel = "Pant Style:"
            sData = udtStyleText.LStyle
            ' Pant style text fills row 0, so this table has no empty first row whatever the
            ' style.
            AddTableCells(NewTable, x, "StepLabel", "TableBodyStyle", sLabel, sData)

            Dim newRow As TableRow = NewTable.Rows.InsertAfter(x)
            x += 1
            sLabel = "Crotch Cut:"
            sData = udtStyleText.CrotchCut
            AddTableCells(NewTable, x, "StepLabel", "TableBodyStyle", sLabel, sData)

            ' The gusset row sits between Crotch Cut and Leg Style, so setting the flag shifts the
            ' remaining rows down by one.
            If udtStyle.PantGusset Then
                newRow = NewTable.Rows.InsertAfter(x)
                x += 1
                sLabel = "Crotch Gusset:"
                sData = "Yes"
                AddTableCells(NewTable, x, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            newRow = NewTable.Rows.InsertAfter(x)
            x += 1
            sLabel = "Leg Style:"
            sData = udtStyleText.PantLegStyle
            AddTableCells(NewTable, x, "StepLabel", "TableBodyStyle", sLabel, sData)

            newRow = NewTable.Rows.InsertAfter(x)
            x += 1
            sLabel = "Pant Length:"
            ' The length text comes from the helper rather than a stored field.
            sData = GetPantLengthOptionText()
            AddTableCells(NewTable, x, "StepLabel", "TableBodyStyle", sLabel, sData)

            newRow = NewTable.Rows.InsertAfter(x)
            x += 1
            sLabel = "Hemline:"
            sData = udtStyleText.PantsHemline
            AddTableCells(NewTable, x, "StepLabel", "TableBodyStyle", sLabel, sData)

            ' Rows 0 to `x` are formatted.
            NewTable.BeginUpdate()
            For y = 0 To x
                For z = 0 To iColCount
                    thisCell = NewTable.Rows(y).Cells(z)
                    SetTableCells(thisCell, 0.3, Color.White)
                    ChangeCellLineStyle(thisCell, 0)
                Next
            Next
            NewTable.EndUpdate()

        Catch ex As Exception
            Dim sProcName As String = MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Pants summary in which each row group is guarded by its own Select Case, each with a
    ''' different list of excluded style texts. Which rows appear therefore depends on the exact
    ''' LStyle text. A style named in none of the lists gets ten rows, Closure through Hemline (`x`
    ''' = 9), plus optional Wild Cut, Belt Loops and Gusset rows.
    ''' </summary>
    Friend Sub PMTPantsStyleTable()
        Dim x As Integer
        Dim y As Integer
        Dim iColCount As Integer = 1

        Try
            Dim iTableCount As Integer = doc.Tables.Count
            Dim NewTable As Table = doc.Tables.Create(doc.Range.End, 1, 1)
            Dim thisCell As TableCell = Nothing
            NewTable.Rows(0).Cells.Append()

            NewTable = doc.Tables(iTableCount)

            SetColumnWidth(NewTable, 4)

            ' Closure is the only step that writes row 0 without an InsertAfter. For the four
            ' styles listed here, row 0 stays unfilled and the first later row is inserted after
            ' it. This list must stay identical to the one checked before formatting, which
            ' removes that row.
            Select Case udtStyleText.LStyle
                Case "Tights", "Bikini Briefs", "Running Shorts", "Boxers"
                Case Else
                    sLabel = "Closure:"
                    sData = udtStyleText.LClosure
                    AddTableCells(NewTable, x, "StepLabel", "TableBodyStyle", sLabel, sData)
            End Select

            ' "Briefs" is excluded here but not in the Closure list, so Briefs keep a Closure row
            ' but skip the darts rows.
            Select Case udtStyleText.LStyle
                Case "Tights", "Briefs", "Bikini Briefs", "Running Shorts", "Boxers"
                Case Else
                    Dim newRow As TableRow = NewTable.Rows.InsertAfter(x)
                    x += 1
                    sLabel = "Darts:"
                    sData = udtStyleText.LDarts
                    AddTableCells(NewTable, x, "StepLabel", "TableBodyStyle", sLabel, sData)
            End Select

            ' Both waist-dart counts are written inside one guard, so they are always added or
            ' skipped together.
            Select Case udtStyleText.LStyle
                Case "Tights", "Briefs", "Bikini Briefs", "Running Shorts", "Boxers"
                Case Else
                    Dim newRow As TableRow
                    newRow = NewTable.Rows.InsertAfter(x)
                    x += 1
                    sLabel = "Front Waist Darts:"
                    sData = udtStyle.NumFWaistDarts.ToString
                    AddTableCells(NewTable, x, "StepLabel", "TableBodyStyle", sLabel, sData)

                    newRow = NewTable.Rows.InsertAfter(x)
                    x += 1
                    sLabel = "Back Waist Darts:"
                    sData = udtStyle.NumBWaistDarts.ToString
                    AddTableCells(NewTable, x, "StepLabel", "TableBodyStyle", sLabel, sData)
            End Select

            ' The Crotch Cut row uses the same five-style exclusion list as the darts rows.
            Select Case udtStyleText.LStyle
                Case "Tights", "Briefs", "Bikini Briefs", "Running Shorts", "Boxers"
                Case Else

                    Dim newRow As TableRow = NewTable.Rows.InsertAfter(x)
                    x += 1
                    sLabel = "Crotch Cut:"
                    sData = udtStyleText.CrotchCut
                    AddTableCells(NewTable, x, "StepLabel", "TableBodyStyle", sLabel, sData)
            End Select

            ' The leg-style row also uses the five-style exclusion list.
            Select Case udtStyleText.LStyle
                Case "Tights", "Briefs", "Bikini Briefs", "Running Shorts", "Boxers"
                Case Else

                    Dim newRow As TableRow = NewTable.Rows.InsertAfter(x)
                    x += 1
                    sLabel = "Pant Leg Style:"
                    sData = udtStyleText.PantLegStyle
                    AddTableCells(NewTable, x, "StepLabel", "TableBodyStyle", sLabel, sData)
            End Select

            ' Only Tights and Boxers are excluded here, so Briefs, Bikini Briefs and Running
            ' Shorts all get a Waistline row.
            Select Case udtStyleText.LStyle
                Case "Tights", "Boxers"
                Case Else
                    Dim newRow As TableRow = NewTable.Rows.InsertAfter(x)
                    x += 1
                    sLabel = "Waistline:"
                    sData = udtStyleText.LWaistline
                    AddTableCells(NewTable, x, "StepLabel", "TableBodyStyle", sLabel, sData)
            End Select

            ' Wild Cut uses the Waistline exclusion list and additionally requires the WildCut
            ' flag.
            Select Case udtStyleText.LStyle
                Case "Tights", "Boxers"
                Case Else
                    If udtStyle.WildCut Then
                        Dim newRow As TableRow = NewTable.Rows.InsertAfter(x)
                        x += 1
                        sLabel = "Back Crotch:"
                        sData = "Wild Cut"
                        AddTableCells(NewTable, x, "StepLabel", "TableBodyStyle", sLabel, sData)
                    End If
            End Select

            ' Waist Fit excludes Bikini Briefs but not Briefs or Running Shorts.
            Select Case udtStyleText.LStyle
                Case "Tights", "Bikini Briefs", "Boxers"
                Case Else
                    Dim newRow As TableRow
                    newRow = NewTable.Rows.InsertAfter(x)
                    x += 1
                    sLabel = "Waist Fit:"
                    sData = udtStyleText.WaistFit
                    AddTableCells(NewTable, x, "StepLabel", "TableBodyStyle", sLabel, sData)
            End Select

            ' Length and hemline exclude the brief and shorts styles but not Tights. Tights
            ' therefore get only Pant Length (`x` = 1) and Hemline (`x` = 2) here, on top of the
            ' empty row 0.
            Select Case udtStyleText.LStyle
                Case "Briefs", "Bikini Briefs", "Running Shorts", "Boxers"
                Case Else

                    Dim newRow As TableRow = NewTable.Rows.InsertAfter(x)
                    x += 1
                    sLabel = "Pant Length:"
                    sData = GetPantLengthOptionText()
                    AddTableCells(NewTable, x, "StepLabel", "TableBodyStyle", sLabel, sData)

                    newRow = NewTable.Rows.InsertAfter(x)
                    x += 1
                    sLabel = "Hemline:"
                    sData = udtStyleText.PantsHemline
                    AddTableCells(NewTable, x, "StepLabel", "TableBodyStyle", sLabel, sData)
            End Select

            ' The bikini style value is read from the LeotardLegStyle text field.
            If udtStyleText.LStyle = "Bikini Briefs" Then
                Dim newRow As TableRow = NewTable.Rows.InsertAfter(x)
                x += 1
                sLabel = "Bikini Style:"
                sData = udtStyleText.LeotardLegStyle
                AddTableCells(NewTable, x, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            ' Belt Loops and Crotch Gusset are not filtered by style; any style with the flag set
            ' gets the row.
            If udtStyle.BeltLoops Then
                Dim newRow As TableRow
                newRow = NewTable.Rows.InsertAfter(x)
                x += 1
                sLabel = "Belt Loops:"
                sData = "Yes"
                AddTableCells(NewTable, x, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            If udtStyle.PantGusset Then
                Dim newRow As TableRow
                newRow = NewTable.Rows.InsertAfter(x)
                x += 1
                sLabel = "Crotch Gusset:"
                sData = "Yes"
                AddTableCells(NewTable, x, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            ' Styles without a Closure row leave row 0 unfilled, so it is removed when later rows
            ' were added.
            Select Case udtStyleText.LStyle
                ' Trace for Running Shorts: Waistline goes to row 1 and Waist Fit to row 2, so `x`
                ' = 2. Deleting row 0 leaves two rows, and `x` drops to 1 to match. For Boxers
                ' with no belt loops or gusset, `x` stays 0 and the deletion is skipped.
                Case "Tights", "Bikini Briefs", "Running Shorts", "Boxers"
                    If x > 0 Then
                        NewTable.Rows(0).Delete()
                        x -= 1
                    End If
            End Select

            ' The loop runs after the deletion and uses the reduced `x`, so it never indexes past
            ' the last remaining row.
            NewTable.BeginUpdate()
            For y = 0 To x
                For z = 0 To iColCount
                    thisCell = NewTable.Rows(y).Cells(z)
                    SetTableCells(thisCell, 0.3, Color.White)
                    ChangeCellLineStyle(thisCell, 0)
                Next
            Next
            NewTable.EndUpdate()

        Catch ex As Exception
            Dim sProcName As String = MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Seam, hem, facing and ease rows chosen by `giGarmentType` and the style text. A Fit garment
    ''' gets only the seam row (`x` = 0). A "Fitting Shirt" gets seam, chest, waist and hip rows
    ''' (`x` = 3). A Pants garment gets seam, hem, facing, optional divider, waist, hip and crotch
    ''' rows (`x` = 5 or 6).
    ''' </summary>
    Friend Sub PMTSeamsAndEaseTable()
        Dim x, y As Integer
        Dim iColCount As Integer = 1

        Try
            Dim iTableCount As Integer = doc.Tables.Count
            Dim NewTable As Table = doc.Tables.Create(doc.Range.End, 1, 1)
            Dim thisCell As TableCell = Nothing
            NewTable.Rows(0).Cells.Append()

            NewTable = doc.Tables(iTableCount)

            SetColumnWidth(NewTable, 4)

            sLabel = "Seam Allowance:"
            ' The seam allowance text comes from GetSeamsByUnits and always fills row 0.
            sData = GetSeamsByUnits()
            AddTableCells(NewTable, x, "StepLabel", "TableBodyStyle", sLabel, sData)

            ' Hem and facing rows apply to every garment type except Fit and Shirt.
            If (giGarmentType <> eGarment.Fit) And (giGarmentType <> eGarment.Shirt) Then
                Dim newRow As TableRow = NewTable.Rows.InsertAfter(x)
                x += 1
                sLabel = "Hem Allowance:"
                ' Each measured value here is the stored setting multiplied by `udtGlobal.dUnits`,
                ' passed through RoundNum and then turned into text. For example, a HemWidth of
                ' 1.25 with dUnits of 1 passes 1.25 to RoundNum.
                sData = RoundNum(udtSetting.HemWidth * udtGlobal.dUnits).ToString
                AddTableCells(NewTable, x, "StepLabel", "TableBodyStyle", sLabel, sData)

                newRow = NewTable.Rows.InsertAfter(x)
                x += 1
                sLabel = "Facing Width:"
                sData = RoundNum(udtSetting.FacingWidth * udtGlobal.dUnits).ToString
                AddTableCells(NewTable, x, "StepLabel", "TableBodyStyle", sLabel, sData)

                ' The divider row uses "TableCellDividerStyle" for both cells and dash text. It
                ' counts toward `x`, so it is formatted with the other rows and shifts the ease
                ' rows down.
                If udtGuideText.IncludeImageDividers Then
                    newRow = NewTable.Rows.InsertAfter(x)
                    x += 1
                    sLabel = "-----"
                    sData = "------"
                    AddTableCells(NewTable, x, "TableCellDividerStyle", "TableCellDividerStyle", sLabel, sData)
                End If

            End If

            ' The outer test excludes Fit, so every ease row below applies only to other garment
            ' types.
            If giGarmentType <> eGarment.Fit Then
                Select Case giGarmentType
                    ' Shirts get Chest Ease only for the two fitting style texts. Coat, Jacket and
                    ' Jumpsuit always get it, and other types such as Pants get none.
                    Case eGarment.Shirt
                        If udtStyleText.UStyle = "Fitting Shirt" Or udtStyleText.UStyle = "Fitting Leotard" Then

                            Dim newRow As TableRow = NewTable.Rows.InsertAfter(x)
                            x += 1
                            sLabel = "Chest Ease:"
                            sData = RoundNum(udtSetting.ChestEase * udtGlobal.dUnits).ToString
                            AddTableCells(NewTable, x, "StepLabel", "TableBodyStyle", sLabel, sData)
                        End If
                    Case eGarment.Coat, eGarment.Jacket, eGarment.Jumpsuit

                        Dim newRow As TableRow = NewTable.Rows.InsertAfter(x)
                        x += 1
                        sLabel = "Chest Ease:"
                        sData = RoundNum(udtSetting.ChestEase * udtGlobal.dUnits).ToString
                        AddTableCells(NewTable, x, "StepLabel", "TableBodyStyle", sLabel, sData)
                End Select

                ' Both leotard style texts skip waist and hip ease. A "Fitting Leotard" shirt
                ' therefore ends with seam and chest rows only (`x` = 1).
                If udtStyleText.UStyle <> "Fitting Leotard" And udtStyleText.UStyle <> "Leotard" Then
                    Dim newRow As TableRow = NewTable.Rows.InsertAfter(x)
                    x += 1
                    sLabel = "Waist Ease:"
                    sData = RoundNum(udtSetting.WaistEase * udtGlobal.dUnits).ToString
                    AddTableCells(NewTable, x, "StepLabel", "TableBodyStyle", sLabel, sData)

                    newRow = NewTable.Rows.InsertAfter(x)
                    x += 1
                    sLabel = "Hip Ease:"
                    sData = RoundNum(udtSetting.HipEase * udtGlobal.dUnits).ToString
                    AddTableCells(NewTable, x, "StepLabel", "TableBodyStyle", sLabel, sData)
                End If

                ' Crotch ease applies to Jumpsuit and Pants garment types, and to any garment
                ' whose style text is "Fitting Pants".
                If giGarmentType = eGarment.Jumpsuit Or giGarmentType = eGarment.Pants Or udtStyleText.UStyle = "Fitting Pants" Then
                    Dim newRow As TableRow = NewTable.Rows.InsertAfter(x)
                    x += 1
                    sLabel = "Crotch Ease:"
                    sData = RoundNum(udtSetting.CrotchEase * udtGlobal.dUnits).ToString
                    AddTableCells(NewTable, x, "StepLabel", "TableBodyStyle", sLabel, sData)
                End If

            End If

            ' Rows 0 to `x` are formatted, including the divider row when present.
            NewTable.BeginUpdate()
            For y = 0 To x
                For z = 0 To iColCount
                    thisCell = NewTable.Rows(y).Cells(z)
                    SetTableCells(thisCell, 0.3, Color.White)
                    ChangeCellLineStyle(thisCell, 0)
                Next
            Next
            NewTable.EndUpdate()

        Catch ex As Exception
            Dim sProcName As String = MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Always writes four rows (`x` = 3): front and back dart texts, then front and back torso
    ''' counts.
    ''' </summary>
    Friend Sub DartsSummaryTable()
        Dim x, y As Integer
        Dim iColCount As Integer = 1

        Try
            Dim iTableCount As Integer = doc.Tables.Count
            Dim NewTable As Table = doc.Tables.Create(doc.Range.End, 1, 1)
            Dim thisCell As TableCell = Nothing
            NewTable.Rows(0).Cells.Append()

            NewTable = doc.Tables(iTableCount)

            SetColumnWidth(NewTable, 4)

            sLabel = "Front Darts:"
            sData = udtStyleText.FDarts
            AddTableCells(NewTable, x, "StepLabel", "TableBodyStyle", sLabel, sData)

            Dim newRow As TableRow = NewTable.Rows.InsertAfter(x)
            x += 1
            sLabel = "Back Darts:"
            sData = udtStyleText.BDarts
            AddTableCells(NewTable, x, "StepLabel", "TableBodyStyle", sLabel, sData)

            newRow = NewTable.Rows.InsertAfter(x)
            x += 1
            ' FWaistPleats changes only the label, from Darts to Pleats; the value is still
            ' NumFTorsoDarts.
            If udtStyle.FWaistPleats Then
                sLabel = "Front Torso Pleats:"
            Else
                sLabel = "Front Torso Darts:"
            End If
            sData = udtStyle.NumFTorsoDarts.ToString
            AddTableCells(NewTable, x, "StepLabel", "TableBodyStyle", sLabel, sData)

            newRow = NewTable.Rows.InsertAfter(x)
            x += 1
            ' BWaistPleats likewise switches only the back label; the value is still
            ' NumBTorsoDarts.
            If udtStyle.BWaistPleats Then
                sLabel = "Back Torso Pleats:"
            Else
                sLabel = "Back Torso Darts:"
            End If
            sData = udtStyle.NumBTorsoDarts.ToString
            AddTableCells(NewTable, x, "StepLabel", "TableBodyStyle", sLabel, sData)

            ' Formats the four rows, indices 0 to 3.
            NewTable.BeginUpdate()
            For y = 0 To x
                For z = 0 To iColCount
                    thisCell = NewTable.Rows(y).Cells(z)
                    SetTableCells(thisCell, 0.3, Color.White)
                    ChangeCellLineStyle(thisCell, 0)
                Next
            Next
            NewTable.EndUpdate()

        Catch ex As Exception
            Dim sProcName As String = MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Collar summary. The numeric `udtStyle.CollarStyle` code picks extra rows, while the
    ''' displayed values come from `udtStyleText`. Code 18 on a jacket with a collar band gives
    ''' Collar Style, Lapel Style, Lapel Shape, Collar Band, Jacket Lining, Notched Collar Type and
    ''' Collar Roll Type, so `x` = 6.
    ''' </summary>
    Friend Sub CollarStyleTable()
        Dim x, y As Integer
        Dim iColCount As Integer = 1

        Try
            Dim iTableCount As Integer = doc.Tables.Count
            Dim NewTable As Table = doc.Tables.Create(doc.Range.End, 1, 1)
            Dim thisCell As TableCell = Nothing
            NewTable.Rows(0).Cells.Append()

            NewTable = doc.Tables(iTableCount)

            SetColumnWidth(NewTable, 4)

            sLabel = "Collar Style:"
            sData = udtStyleText.CollarStyle
            AddTableCells(NewTable, x, "StepLabel", "TableBodyStyle", sLabel, sData)

            ' Code 18 adds its rows in two places, lapel rows here and notch/roll rows near the
            ' end, so other rows can fall between them.
            If udtStyle.CollarStyle = 18 Then
                Dim newRow As TableRow = NewTable.Rows.InsertAfter(x)
                x += 1
                sLabel = "Lapel Style:"
                sData = udtStyleText.LapelStyle
                AddTableCells(NewTable, x, "StepLabel", "TableBodyStyle", sLabel, sData)

                newRow = NewTable.Rows.InsertAfter(x)
                x += 1
                sLabel = "Lapel Shape:"
                sData = udtStyleText.LapelShape
                AddTableCells(NewTable, x, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            ' Codes 1, 26 and 2 add the same Styleline row through two separate Selects. A single
            ' code matches at most one of them, so at most one Styleline row is added.
            Select Case udtStyle.CollarStyle
                Case 1, 26
                    Dim newRow As TableRow = NewTable.Rows.InsertAfter(x)
                    x += 1
                    sLabel = "Collar Styleline:"
                    sData = udtStyleText.CollarStyleLine
                    AddTableCells(NewTable, x, "StepLabel", "TableBodyStyle", sLabel, sData)
            End Select

            Select Case udtStyle.CollarStyle
                Case 2
                    Dim newRow As TableRow = NewTable.Rows.InsertAfter(x)
                    x += 1
                    sLabel = "Collar Styleline:"
                    sData = udtStyleText.CollarStyleLine
                    AddTableCells(NewTable, x, "StepLabel", "TableBodyStyle", sLabel, sData)
            End Select

            ' The band row is added only when CollarBand is True.
            If udtStyle.CollarBand Then
                Dim bandRow As TableRow = NewTable.Rows.InsertAfter(x)
                x += 1
                sLabel = "Collar Band:"
                Select Case udtStyle.CollarBand
                    Case False
                        sData = "No"
                    Case True
                        sData = "Yes"
                End Select
                AddTableCells(NewTable, x, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If



            ' The lining row depends on the garment type alone, not on the collar code.
            If giGarmentType = eGarment.Jacket Then
                Dim newRow As TableRow = NewTable.Rows.InsertAfter(x)
                x += 1
                sLabel = "Jacket Lining:"
                sData = udtStyleText.Lining
                AddTableCells(NewTable, x, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            ' Code 20 adds the shawl type. The notch row follows only when the shawl type text is
            ' exactly "Notched", and it reads the same NotchShape field as code 18's notch row.
            If udtStyle.CollarStyle = 20 Then
                Dim newRow As TableRow = NewTable.Rows.InsertAfter(x)
                x += 1
                sLabel = "Shawl Collar Type:"
                sData = udtStyleText.ShawlType
                AddTableCells(NewTable, x, "StepLabel", "TableBodyStyle", sLabel, sData)

                If udtStyleText.ShawlType = "Notched" Then
                    newRow = NewTable.Rows.InsertAfter(x)
                    x += 1
                    sLabel = "Shawl Notch Type:"
                    sData = udtStyleText.NotchShape
                    AddTableCells(NewTable, x, "StepLabel", "TableBodyStyle", sLabel, sData)
                End If
            End If

            ' These are the second group of code-18 rows, always the last two rows when present.
            If udtStyle.CollarStyle = 18 Then
                Dim newRow As TableRow = NewTable.Rows.InsertAfter(x)
                x += 1
                sLabel = "Notched Collar Type:"
                sData = udtStyleText.NotchShape
                AddTableCells(NewTable, x, "StepLabel", "TableBodyStyle", sLabel, sData)

                newRow = NewTable.Rows.InsertAfter(x)
                x += 1
                sLabel = "Collar Roll Type:"
                sData = udtStyleText.CollarRollType
                AddTableCells(NewTable, x, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            ' Formats rows 0 to `x`; for code 18 with band and lining that is seven rows.
            NewTable.BeginUpdate()
            For y = 0 To x
                For z = 0 To iColCount
                    thisCell = NewTable.Rows(y).Cells(z)
                    SetTableCells(thisCell, 0.3, Color.White)
                    ChangeCellLineStyle(thisCell, 0)
                Next
            Next
            NewTable.EndUpdate()

        Catch ex As Exception
            Dim sProcName As String = MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Details summary with rows in a fixed order: hem shape and depth, hem treatment and ruffle
    ''' sizes, peplum and belt rows, casing, the three box pleats and their shared width, shoulder
    ''' placket, and kick pleats or vents with their shared height. Each flag or enum value adds its
    ''' rows only when set.
    ''' </summary>
    Friend Sub DetailsTable()
        Dim x, y As Integer
        Dim iColCount As Integer = 1

        Try
            Dim iTableCount As Integer = doc.Tables.Count
            Dim NewTable As Table = doc.Tables.Create(doc.Range.End, 1, 1)
            Dim thisCell As TableCell = Nothing
            NewTable.Rows(0).Cells.Append()

            NewTable = doc.Tables(iTableCount)

            SetColumnWidth(NewTable, 4)

            sLabel = "Hemline Shape:"
            sData = udtStyleText.HemShape
            AddTableCells(NewTable, x, "StepLabel", "TableBodyStyle", sLabel, sData)

            ' Both Raised and CustomShape show a depth row, and the depth is read from
            ' FrontHemDepth.
            Select Case udtStyle.HemShape
                Case eHemStyle.Raised, eHemStyle.CustomShape
                    Dim newRow As TableRow = NewTable.Rows.InsertAfter(x)
                    x += 1
                    sLabel = "Hemline Shape Depth:"
                    sData = RoundNum(udtSetting.FrontHemDepth * udtGlobal.dUnits).ToString
                    AddTableCells(NewTable, x, "StepLabel", "TableBodyStyle", sLabel, sData)
            End Select

            ' Hemline Treatment is always written, so every row after it is inserted below this
            ' one.
            Dim newRow2 As TableRow = NewTable.Rows.InsertAfter(x)
            x += 1
            sLabel = "Hemline Treatment:"
            sData = udtStyleText.HemlineTreatment
            AddTableCells(NewTable, x, "StepLabel", "TableBodyStyle", sLabel, sData)

            ' Ruffle adds width and gathers. Flounce and Strata add width only. Any other
            ' treatment adds no size rows. Gathers are multiplied by dUnits in the same way as the
            ' width.
            Select Case udtStyle.HemlineTreatment
                Case eRuffleType.Ruffle
                    newRow2 = NewTable.Rows.InsertAfter(x)
                    x += 1
                    sLabel = "Hemline Width:"
                    sData = RoundNum(udtSetting.RuffleWidth * udtGlobal.dUnits).ToString
                    AddTableCells(NewTable, x, "StepLabel", "TableBodyStyle", sLabel, sData)

                    newRow2 = NewTable.Rows.InsertAfter(x)
                    x += 1
                    sLabel = "Hemline Gathers:"
                    sData = RoundNum(udtSetting.RuffleGathers * udtGlobal.dUnits).ToString
                    AddTableCells(NewTable, x, "StepLabel", "TableBodyStyle", sLabel, sData)
                Case eRuffleType.Flounce, eRuffleType.Strata
                    newRow2 = NewTable.Rows.InsertAfter(x)
                    x += 1
                    sLabel = "Hemline Width:"
                    sData = RoundNum(udtSetting.RuffleWidth * udtGlobal.dUnits).ToString
                    AddTableCells(NewTable, x, "StepLabel", "TableBodyStyle", sLabel, sData)

            End Select

            ' Belt rows sit inside the Peplum test, so the belted flags add nothing here unless
            ' the style text is exactly "Peplum".
            If udtStyleText.UStyle = "Peplum" Then
                newRow2 = NewTable.Rows.InsertAfter(x)
                x += 1
                sLabel = "Peplum Style:"
                sData = udtStyleText.PeplumStyle
                AddTableCells(NewTable, x, "StepLabel", "TableBodyStyle", sLabel, sData)

                If udtStyle.BeltedFront Then
                    newRow2 = NewTable.Rows.InsertAfter(x)
                    x += 1
                    sLabel = "Belted Front:"
                    sData = "Yes"
                    AddTableCells(NewTable, x, "StepLabel", "TableBodyStyle", sLabel, sData)

                End If

                If udtStyle.BeltedBack Then
                    newRow2 = NewTable.Rows.InsertAfter(x)
                    x += 1
                    sLabel = "Belted Back:"
                    sData = "Yes"
                    AddTableCells(NewTable, x, "StepLabel", "TableBodyStyle", sLabel, sData)

                End If

                ' Belt style and width are written once when either side is belted. For example,
                ' with both sides belted the peplum block adds five rows: Peplum Style, Belted
                ' Front, Belted Back, Belt Style and Belt Width. The style value is read from
                ' MidriffStyle.
                If udtStyle.BeltedFront Or udtStyle.BeltedBack Then
                    newRow2 = NewTable.Rows.InsertAfter(x)
                    x += 1
                    sLabel = "Belt Style:"
                    sData = udtStyleText.MidriffStyle
                    AddTableCells(NewTable, x, "StepLabel", "TableBodyStyle", sLabel, sData)

                    newRow2 = NewTable.Rows.InsertAfter(x)
                    x += 1
                    sLabel = "Belt Width:"
                    sData = RoundNum(udtSetting.BeltWidth * udtGlobal.dUnits).ToString
                    AddTableCells(NewTable, x, "StepLabel", "TableBodyStyle", sLabel, sData)
                End If

            End If

            ' Casing adds a pair of rows: the "Yes" flag row and the scaled casing width.
            If udtStyle.Casing Then
                Dim newRow3 As TableRow = NewTable.Rows.InsertAfter(x)
                x += 1
                sLabel = "Casing:"
                sData = "Yes"
                AddTableCells(NewTable, x, "StepLabel", "TableBodyStyle", sLabel, sData)

                newRow3 = NewTable.Rows.InsertAfter(x)
                x += 1
                sLabel = "Casing Width:"
                sData = RoundNum(udtSetting.CasingWidth * udtGlobal.dUnits).ToString
                AddTableCells(NewTable, x, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            If udtStyle.CFBoxPleat Then
                Dim newRow3 As TableRow = NewTable.Rows.InsertAfter(x)
                x += 1
                sLabel = "Center Front Box Pleat:"
                sData = "Yes"
                AddTableCells(NewTable, x, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            ' For jackets the side pleat is labelled "Side Vent"; every other garment type uses
            ' "Side Box Pleat".
            If udtStyle.SsBoxPleat Then
                Dim newRow3 As TableRow = NewTable.Rows.InsertAfter(x)
                x += 1
                Select Case giGarmentType
                    Case eGarment.Jacket
                        sLabel = "Side Vent:"
                    Case Else
                        sLabel = "Side Box Pleat:"
                End Select
                sData = "Yes"
                AddTableCells(NewTable, x, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            If udtStyle.CbBoxPleat Then
                Dim newRow3 As TableRow = NewTable.Rows.InsertAfter(x)
                x += 1
                sLabel = "Center Back Box Pleat:"
                sData = "Yes"
                AddTableCells(NewTable, x, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If


            ' One Pleat Width row follows however many pleat flags are set. For example, CF and CB
            ' together give three rows: two "Yes" rows and one width row.
            If udtStyle.CFBoxPleat Or udtStyle.CbBoxPleat Or udtStyle.SsBoxPleat Then
                Dim newRow3 As TableRow = NewTable.Rows.InsertAfter(x)
                x += 1
                sLabel = "Pleat Width:"
                sData = RoundNum(udtSetting.PleatWidth * udtGlobal.dUnits).ToString
                AddTableCells(NewTable, x, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            If udtStyle.ShoulderPlacket Then
                Dim newRow3 As TableRow = NewTable.Rows.InsertAfter(x)
                x += 1
                sLabel = "Shoulder Placket:"
                sData = "Yes"
                AddTableCells(NewTable, x, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            If udtStyle.FKickPleat Then
                Dim newRow4 As TableRow = NewTable.Rows.InsertAfter(x)
                x += 1
                sLabel = "Front Kick Pleat:"
                sData = "Yes"
                AddTableCells(NewTable, x, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            ' For jackets the back kick pleat is labelled "Back Vent"; other garment types use
            ' "Kick Pleat".
            If udtStyle.BKickPleat Then
                Dim newRow4 As TableRow = NewTable.Rows.InsertAfter(x)
                x += 1
                Select Case giGarmentType
                    Case eGarment.Jacket
                        sLabel = "Back Vent:"
                    Case Else
                        sLabel = "Kick Pleat:"
                End Select
                sData = "Yes"
                AddTableCells(NewTable, x, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            ' The height label is chosen by garment type alone, not by which kick flag is set. A
            ' jacket with only FKickPleat therefore shows "Front Kick Pleat" followed by "Back
            ' Vent Height".
            If udtStyle.FKickPleat Or udtStyle.BKickPleat Then
                Dim newRow4 As TableRow = NewTable.Rows.InsertAfter(x)
                x += 1
                Select Case giGarmentType
                    Case eGarment.Jacket
                        sLabel = "Back Vent Height:"
                    Case Else
                        sLabel = "Kick Pleat Height:"
                End Select
                sData = RoundNum(udtSetting.KickPleatHeight * udtGlobal.dUnits).ToString
                AddTableCells(NewTable, x, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            ' Formats every row counted in `x`, which can range from 1 to many depending on the
            ' flags.
            NewTable.BeginUpdate()
            For y = 0 To x
                For z = 0 To iColCount
                    thisCell = NewTable.Rows(y).Cells(z)
                    SetTableCells(thisCell, 0.3, Color.White)
                    ChangeCellLineStyle(thisCell, 0)
                Next
            Next
            NewTable.EndUpdate()

        Catch ex As Exception
            Dim sProcName As String = MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Yoke summary. Row 0 takes Front Yoke when FYoke is set, or otherwise Back Yoke. A new row is
    ''' inserted for Back Yoke only when Front Yoke already used row 0. Yoke Seam and Yoke Style
    ''' rows always follow.
    ''' </summary>
    Friend Sub YokeStylesTable()
        Dim x, y As Integer
        Dim iColCount As Integer = 1

        Try
            Dim iTableCount As Integer = doc.Tables.Count
            Dim NewTable As Table = doc.Tables.Create(doc.Range.End, 1, 1)
            Dim thisCell As TableCell = Nothing
            NewTable.Rows(0).Cells.Append()

            NewTable = doc.Tables(iTableCount)

            SetColumnWidth(NewTable, 4)

            If udtStyle.FYoke Then
                sLabel = "Front Yoke:"
                sData = "Yes"
                AddTableCells(NewTable, x, "StepLabel", "TableBodyStyle", sLabel, sData)

            End If


            If udtStyle.BYoke Then
                ' With both flags set: Front in row 0, Back in row 1, Seam in row 2, Style in row
                ' 3 (`x` = 3). With back only: Back in row 0, Seam in row 1, Style in row 2 (`x` =
                ' 2).
                If udtStyle.FYoke Then
                    Dim newRow12 As TableRow = NewTable.Rows.InsertAfter(x)
                    x += 1
                End If
                sLabel = "Back Yoke:"
                sData = "Yes"
                AddTableCells(NewTable, x, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            ' The seam and style rows are inserted after whatever row `x` points to at this point.
            Dim newRow13 As TableRow = NewTable.Rows.InsertAfter(x)
            x += 1
            sLabel = "Yoke Seam:"
            sData = udtStyleText.YokeSeam
            AddTableCells(NewTable, x, "StepLabel", "TableBodyStyle", sLabel, sData)

            newRow13 = NewTable.Rows.InsertAfter(x)
            x += 1
            sLabel = "Yoke Style:"
            sData = udtStyleText.YokeStyle
            AddTableCells(NewTable, x, "StepLabel", "TableBodyStyle", sLabel, sData)

            ' Rows 0 to `x` are formatted, three or four rows when either yoke flag is set.
            NewTable.BeginUpdate()
            For y = 0 To x
                For z = 0 To iColCount
                    thisCell = NewTable.Rows(y).Cells(z)
                    SetTableCells(thisCell, 0.3, Color.White)
                    ChangeCellLineStyle(thisCell, 0)
                Next
            Next
            NewTable.EndUpdate()

        Catch ex As Exception
            Dim sProcName As String = MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Sleeve summary driven by the `eSleeve` value. The underarm-seam and hem-shape lists overlap,
    ''' and length and placket share one exclusion list. A Raglan sleeve with a cuff gives Style,
    ''' Underarm Seam, Hemline Shape, Raglan Style, Length, Placket and Cuff (`x` = 6).
    ''' </summary>
    Friend Sub SleevesStyleTable()
        Dim x, y As Integer
        Dim iColCount As Integer = 1

        Try
            Dim iTableCount As Integer = doc.Tables.Count
            Dim NewTable As Table = doc.Tables.Create(doc.Range.End, 1, 1)
            Dim thisCell As TableCell = Nothing
            NewTable.Rows(0).Cells.Append()

            NewTable = doc.Tables(iTableCount)

            SetColumnWidth(NewTable, 4)

            sLabel = "Sleeve Style:"
            sData = udtStyleText.SleeveStyle
            AddTableCells(NewTable, x, "StepLabel", "TableBodyStyle", sLabel, sData)

            Select Case udtStyle.SleeveStyle
                ' The Underarm Seam list includes Bishop and NoSleeve.
                Case eSleeve.OnePart, eSleeve.TwoPartAngled, eSleeve.TwoPartVert, eSleeve.Bishop, eSleeve.Raglan, eSleeve.NoSleeve
                    Dim newRow As TableRow = NewTable.Rows.InsertAfter(x)
                    x += 1
                    sLabel = "Underarm Seam:"
                    sData = udtStyleText.SleeveSeam
                    AddTableCells(NewTable, x, "StepLabel", "TableBodyStyle", sLabel, sData)
            End Select

            Select Case udtStyle.SleeveStyle
                ' The Hemline Shape list is the underarm list without Bishop, so a Bishop sleeve
                ' shows a seam row but no hem shape row.
                Case eSleeve.OnePart, eSleeve.TwoPartAngled, eSleeve.TwoPartVert, eSleeve.Raglan, eSleeve.NoSleeve
                    Dim newRow As TableRow = NewTable.Rows.InsertAfter(x)
                    x += 1
                    sLabel = "Hemline Shape:"
                    sData = udtStyleText.SleeveHemShape
                    AddTableCells(NewTable, x, "StepLabel", "TableBodyStyle", sLabel, sData)
            End Select

            If udtStyle.SleeveStyle = eSleeve.Raglan Then
                Dim newRow As TableRow = NewTable.Rows.InsertAfter(x)
                x += 1
                sLabel = "Raglan Style:"
                sData = udtStyleText.RaglanStyle
                AddTableCells(NewTable, x, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            ' NoSleeve is in the underarm and hem lists but also in this exclusion list, so it
            ' gets seam and hem shape rows but no length or placket rows.
            Select Case udtStyle.SleeveStyle
                Case eSleeve.Sleeveless, eSleeve.Halter, eSleeve.Cutout, eSleeve.HalfSleeve, eSleeve.NoSleeve
                Case Else
                    Dim newRow As TableRow = NewTable.Rows.InsertAfter(x)
                    x += 1
                    sLabel = "Length:"
                    sData = GetSleeveLengthOptionText()
                    AddTableCells(NewTable, x, "StepLabel", "TableBodyStyle", sLabel, sData)
            End Select

            ' Placket uses the same exclusion list as Length, so the two rows are always added or
            ' skipped together.
            Select Case udtStyle.SleeveStyle
                Case eSleeve.Sleeveless, eSleeve.Halter, eSleeve.Cutout, eSleeve.HalfSleeve, eSleeve.NoSleeve
                Case Else
                    Dim newRow As TableRow = NewTable.Rows.InsertAfter(x)
                    x += 1
                    sLabel = "Placket:"
                    sData = udtStyleText.SleevePlacket
                    AddTableCells(NewTable, x, "StepLabel", "TableBodyStyle", sLabel, sData)
            End Select

            ' The cuff code is numeric and a row is added only for values above 0. The displayed
            ' text comes from `udtStyleText.SleeveCuff`.
            If udtStyle.SleeveCuff > 0 Then
                Dim newRow As TableRow = NewTable.Rows.InsertAfter(x)
                x += 1
                sLabel = "Cuff:"
                sData = udtStyleText.SleeveCuff
                AddTableCells(NewTable, x, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            ' The loop bound includes the cuff row when it was added.
            NewTable.BeginUpdate()
            For y = 0 To x
                For z = 0 To iColCount
                    thisCell = NewTable.Rows(y).Cells(z)
                    SetTableCells(thisCell, 0.3, Color.White)
                    ChangeCellLineStyle(thisCell, 0)
                Next
            Next
            NewTable.EndUpdate()

        Catch ex As Exception
            Dim sProcName As String = MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Accessory summary. Style and Seam Allowance are always written (rows 0 and 1). Each
    ''' `udtAccess` measurement is written only when its matching boolean is set, followed by pocket
    ''' and flap rows when their codes are above 0.
    ''' </summary>
    Friend Sub AccessoriesStyleTable()
        Dim x, y As Integer
        Dim iColCount As Integer = 1

        Try
            Dim iTableCount As Integer = doc.Tables.Count
            Dim NewTable As Table = doc.Tables.Create(doc.Range.End, 1, 1)
            Dim thisCell As TableCell = Nothing
            NewTable.Rows(0).Cells.Append()

            NewTable = doc.Tables(iTableCount)

            SetColumnWidth(NewTable, 4)

            sLabel = "Style:"
            sData = udtStyleText.UStyle
            AddTableCells(NewTable, x, "StepLabel", "TableBodyStyle", sLabel, sData)

            Dim newRow As TableRow = NewTable.Rows.InsertAfter(x)
            x += 1
            sLabel = "Seam Allowance:"
            sData = GetSeamsByUnits()
            AddTableCells(NewTable, x, "StepLabel", "TableBodyStyle", sLabel, sData)

            ' Each measurement row follows the same rule: its boolean gates the row, and the value
            ' is multiplied by dUnits, passed through RoundNum and turned into text. The rows keep
            ' a fixed order regardless of which flags are set.
            If udtAccess.bLength Then
                newRow = NewTable.Rows.InsertAfter(x)
                x += 1
                sLabel = "Length:"
                sData = RoundNum(udtAccess.Length * udtGlobal.dUnits).ToString
                AddTableCells(NewTable, x, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If


            If udtAccess.bWidth Then
                newRow = NewTable.Rows.InsertAfter(x)
                x += 1
                sLabel = "Width:"
                sData = RoundNum(udtAccess.Width * udtGlobal.dUnits).ToString
                AddTableCells(NewTable, x, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If


            If udtAccess.bDepth Then
                newRow = NewTable.Rows.InsertAfter(x)
                x += 1
                sLabel = "Depth:"
                sData = RoundNum(udtAccess.Depth * udtGlobal.dUnits).ToString
                AddTableCells(NewTable, x, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If


            If udtAccess.bHeight Then
                newRow = NewTable.Rows.InsertAfter(x)
                x += 1
                sLabel = "Height:"
                sData = RoundNum(udtAccess.Height * udtGlobal.dUnits).ToString
                AddTableCells(NewTable, x, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            ' Diameter and Circumference are independent flags, so both rows can appear together.
            If udtAccess.bDiameter Then
                newRow = NewTable.Rows.InsertAfter(x)
                x += 1
                sLabel = "Diameter:"
                sData = RoundNum(udtAccess.Diameter * udtGlobal.dUnits).ToString
                AddTableCells(NewTable, x, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            If udtAccess.bCircum Then
                newRow = NewTable.Rows.InsertAfter(x)
                x += 1
                sLabel = "Circumference:"
                sData = RoundNum(udtAccess.Circum * udtGlobal.dUnits).ToString
                AddTableCells(NewTable, x, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            If udtAccess.bOpenHeight Then
                newRow = NewTable.Rows.InsertAfter(x)
                x += 1
                sLabel = "Opening Height:"
                sData = RoundNum(udtAccess.OpenHeight * udtGlobal.dUnits).ToString
                AddTableCells(NewTable, x, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            If udtAccess.bOpenWidth Then
                newRow = NewTable.Rows.InsertAfter(x)
                x += 1
                sLabel = "Opening Width:"
                sData = RoundNum(udtAccess.OpenWidth * udtGlobal.dUnits).ToString
                AddTableCells(NewTable, x, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            ' A Pocket1 code above 0 adds three rows: style text, height and width.
            If udtStyle.Pocket1 > 0 Then
                newRow = NewTable.Rows.InsertAfter(x)
                x += 1
                sLabel = "Pocket Style:"
                sData = udtStyleText.Pocket1
                AddTableCells(NewTable, x, "StepLabel", "TableBodyStyle", sLabel, sData)

                newRow = NewTable.Rows.InsertAfter(x)
                x += 1
                sLabel = "Pocket Height:"
                ' Pocket sizes use CInt rather than RoundNum. CInt rounds halves to even, so 2.5
                ' becomes "2" and 3.5 becomes "4". A product outside the Integer range raises an
                ' OverflowException, which the Catch reports.
                sData = CInt(udtSetting.PktHeight1 * udtGlobal.dUnits).ToString
                AddTableCells(NewTable, x, "StepLabel", "TableBodyStyle", sLabel, sData)

                newRow = NewTable.Rows.InsertAfter(x)
                x += 1
                sLabel = "Pocket Width:"
                sData = CInt(udtSetting.PktWidth1 * udtGlobal.dUnits).ToString
                AddTableCells(NewTable, x, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            ' A Pocket5 code above 0 adds the flap rows from PktHeight5 and PktWidth5, converted
            ' with CInt in the same way as the pocket sizes.
            If udtStyle.Pocket5 > 0 Then
                newRow = NewTable.Rows.InsertAfter(x)
                x += 1
                sLabel = "Flap Style:"
                sData = udtStyleText.Pocket5
                AddTableCells(NewTable, x, "StepLabel", "TableBodyStyle", sLabel, sData)

                newRow = NewTable.Rows.InsertAfter(x)
                x += 1
                sLabel = "Flap Height:"
                sData = CInt(udtSetting.PktHeight5 * udtGlobal.dUnits).ToString
                AddTableCells(NewTable, x, "StepLabel", "TableBodyStyle", sLabel, sData)

                newRow = NewTable.Rows.InsertAfter(x)
                x += 1
                sLabel = "Flap Width:"
                sData = CInt(udtSetting.PktWidth5 * udtGlobal.dUnits).ToString
                AddTableCells(NewTable, x, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If


            ' Formats rows 0 to `x`. With every measurement flag and both pocket codes set, `x`
            ' reaches 15.
            NewTable.BeginUpdate()
            For y = 0 To x
                For z = 0 To iColCount
                    thisCell = NewTable.Rows(y).Cells(z)
                    SetTableCells(thisCell, 0.3, Color.White)
                    ChangeCellLineStyle(thisCell, 0)
                Next
            Next
            NewTable.EndUpdate()

        Catch ex As Exception
            ' As in the other procedures, the reflected name is passed to GeneralError and any
            ' rows already added remain in the document.
            Dim sProcName As String = MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try
    End Sub

End Module
