' Builds two-column label and value tables of pattern settings at the end of the shared document
' doc, with one method for each garment area: sleeve, collar, pockets, upper body, pants, jumpsuit
' pants, skirt, dress skirt, darts, seams and ease, and yoke. Each table method creates a one-row,
' two-cell table and writes its first pair into row 0. For every later pair it inserts a row after
' index iIndA and increments iIndA, so rows 0..iIndA always exist, and then it walks those rows
' and both cells to apply cell attributes inside BeginUpdate/EndUpdate. Values come from the
' global udtStyle, udtStyleText, udtSetting, udtMeas and udtGuideText records, are usually
' multiplied by udtGlobal.dUnits, and are turned into text through RoundNum or CInt. The module
' fields sLabel, sData and iFinLength are scratch state shared by every method here, so each pair
' is set and written before the next one replaces it.
Imports System.Math
Imports DevExpress.XtraRichEdit.API.Native

''' <summary>
''' Every table method in this module appends a new table at the end of doc and never removes one,
''' so calling the same method twice leaves two tables in the document.
''' </summary>
Module modPMKSettingsTables
    
    ''' <summary>
    ''' Scratch label and value text for the pair about to be written. Each is reassigned right
    ''' before each AddTableCells call, and within this module they are only ever passed straight
    ''' into that call, so values left over from an earlier call have no effect.
    ''' </summary>
    Private sLabel As String, sData As String
    ''' <summary>
    ''' Whole-number finished length from GetSkirtSummaryFinishedLength. UpperSettingsTable,
    ''' SkirtSettingsTable and DressSkirtSettingsTable each refresh it just before using it, so none
    ''' of them relies on a value left by another method.
    ''' </summary>
    Private iFinLength As Integer
    
    ''' <summary>
    ''' Builds the sleeve table. Which rows appear depends on SleeveStyle, SleeveCuff, SleeveSeam,
    ''' SleeveHemShape and the detachable and gusset flags, and the rows come out in the fixed order
    ''' of the blocks below. bAddRow stays False until some block fills row 0; after that, each
    ''' block that tests it inserts a fresh row first so it does not overwrite the previous pair.
    ''' </summary>
    Friend Sub SleeveSettingsTable()

        ' iIndA is the index of the last row written; the loops use iIndB for rows and iIndC for
        ' cells; iTableCnt = 1 is the index of the last cell, because every row has a label cell
        ' and a value cell.
        Dim iIndA As Integer, iIndB As Integer, iTableCnt As Integer = 1, iIndC As Integer
        Dim bAddRow As Boolean

        Try

            ' Read before Create. Tables are indexed from zero, so the old count is the index the
            ' new table gets when it is appended after all existing tables at the end of the
            ' range.
            Dim iTable As Integer = doc.Tables.Count
            ' Creates one row with one cell at the document end. This single row is the row 0 that
            ' the first pair is written into.
            Dim tTable As Table = doc.Tables.Create(doc.Range.End, 1, 1)
            Dim tCell As TableCell = Nothing
            ' Adds the second cell to row 0. The formatting loop reads Cells(1) on every row, so
            ' rows later inserted with InsertAfter are expected to have the same two cells as this
            ' one.
            tTable.Rows(0).Cells.Append()
            ' Re-reads the table from the Tables collection at the index saved before Create. All
            ' later row and cell work goes through this reference.
            tTable = doc.Tables(iTable)
            ' The width is passed as a Single (the ! suffix). Every table method in this module
            ' passes the same 4.0 value.
            SetColumnWidth(tTable, 4.0!)
            ' Underarm length is shown only for the sleeve styles listed here. For any other style
            ' nothing is written yet, bAddRow stays False, and row 0 is left for the first later
            ' block that applies.
            Select Case udtStyle.SleeveStyle

                Case 2, 3, 5, 6, 8, 11, 12, 13, 15, 16, _
                    17, 20, 21, 22, 23, 24, 29, 30, 34, 41, 47, _
                    100
                    sLabel = "Underarm Length:"

                    ' The stored value is scaled by udtGlobal.dUnits before RoundNum. For example,
                    ' a SleeveLength of 10 with dUnits 2.54 reaches RoundNum as 25.4, and the text
                    ' written is RoundNum's result converted with ToString.
                    sData = RoundNum(udtSetting.SleeveLength * udtGlobal.dUnits).ToString
                    ' iIndA is still 0 here, so this pair fills the row created with the table
                    ' rather than a new one.
                    AddTableCells(tTable, iIndA, "StepLabel", "TableBodyStyle", sLabel, sData)
                    ' Marks the current row as filled, so the next block that checks the flag
                    ' inserts a row before writing its pair.
                    bAddRow = True

            End Select

            Dim tRow As TableRow

            ' Hem circumference only appears when SleeveCuff is 0 and the style is in this second
            ' list. Cuffed sleeves report cuff width and length near the end of the method
            ' instead.
            If udtStyle.SleeveCuff = 0 Then
                Select Case udtStyle.SleeveStyle

                    Case 2, 3, 6, 8, 10, 11, 14, 15, 16, _
                        17, 18, 21, 22, 23, 24, 29, 32, 33, _
                        35, 41, 47, 100

                        ' The row is inserted only when row iIndA already holds a pair. If the
                        ' underarm length was skipped, the hem circumference goes into the empty
                        ' row 0.
                        If bAddRow Then
                            tRow = tTable.Rows.InsertAfter(iIndA)
                            iIndA += 1
                        End If


                        sLabel = "Hem Circumference:"

                        sData = RoundNum(udtSetting.SleeveHemCir * udtGlobal.dUnits).ToString
                        AddTableCells(tTable, iIndA, "StepLabel", "TableBodyStyle", sLabel, sData)
                        bAddRow = True

                End Select
            End If

            ' The empty first Case gives styles 1, 4, 7, 25, 27, 31, 37 and 43 no hem allowance
            ' row; every other style falls into Case Else.
            Select Case udtStyle.SleeveStyle
                Case 1, 4, 7, 25, 27, 31, 37, 43

                Case Else
                    ' VB's And evaluates both comparisons, which is harmless here because neither
                    ' has side effects. The row needs no cuff and a positive SeamAll, but the
                    ' value shown is SleeveHemWidth rather than SeamAll.
                    If udtStyle.SleeveCuff = 0 And udtSetting.SeamAll > 0 Then
                        If bAddRow Then
                            tRow = tTable.Rows.InsertAfter(iIndA)
                            iIndA += 1
                        End If


                        sLabel = "Hem Allowance:"

                        sData = RoundNum(udtSetting.SleeveHemWidth * udtGlobal.dUnits).ToString
                        AddTableCells(tTable, iIndA, "StepLabel", "TableBodyStyle", sLabel, sData)
                        bAddRow = True
                    End If
            End Select

            ' Uses the same excluded style list as the hem allowance block. Every other style gets
            ' the elbow depth and elbow circumference pair, in that order.
            Select Case udtStyle.SleeveStyle

                Case 1, 4, 7, 25, 27, 31, 37, 43

                Case Else

                    If bAddRow Then
                        tRow = tTable.Rows.InsertAfter(iIndA)
                        iIndA += 1
                    End If


                    sLabel = "Elbow Depth:"

                    sData = RoundNum(udtSetting.SleeveElbowDepth * udtGlobal.dUnits).ToString
                    AddTableCells(tTable, iIndA, "StepLabel", "TableBodyStyle", sLabel, sData)
                    ' The elbow circumference row is inserted without checking bAddRow, because
                    ' the elbow depth has just filled row iIndA.
                    tRow = tTable.Rows.InsertAfter(iIndA)
                    iIndA += 1


                    sLabel = "Elbow Circum.:"

                    sData = RoundNum(udtSetting.SleeveElbowCir * udtGlobal.dUnits).ToString
                    AddTableCells(tTable, iIndA, "StepLabel", "TableBodyStyle", sLabel, sData)
                    bAddRow = True

            End Select

            ' The flare row depends only on SleeveSeam being 6 and does not depend on SleeveStyle.
            If udtStyle.SleeveSeam = 6 Then
                If bAddRow Then
                    tRow = tTable.Rows.InsertAfter(iIndA)
                    iIndA += 1
                End If


                sLabel = "Flare:"

                sData = RoundNum(udtSetting.SleeveFlare * udtGlobal.dUnits).ToString
                AddTableCells(tTable, iIndA, "StepLabel", "TableBodyStyle", sLabel, sData)
                bAddRow = True
            End If

            ' Style 11 is also in the underarm-length list, so row 0 is already filled when this
            ' runs and inserting without checking bAddRow adds a new row after it. This block
            ' leaves bAddRow unchanged.
            If udtStyle.SleeveStyle = 11 Then
                tRow = tTable.Rows.InsertAfter(iIndA)
                iIndA += 1


                sLabel = "Pleat Width:"

                sData = RoundNum(udtSetting.SleevePleatWidth * udtGlobal.dUnits).ToString
                AddTableCells(tTable, iIndA, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            ' Cap ease excludes a shorter list (1, 25, 27, 37, 43) than the elbow block. Styles 4,
            ' 7 and 31 therefore get a cap ease row even though they have no elbow rows.
            Select Case udtStyle.SleeveStyle

                Case 1, 25, 27, 37, 43

                Case Else
                    If bAddRow Then
                        tRow = tTable.Rows.InsertAfter(iIndA)
                        iIndA += 1
                    End If


                    sLabel = "Cap Ease:"

                    ' gdCapDiff is only rounded. It is not multiplied by udtGlobal.dUnits, unlike
                    ' the udtSetting lengths in this method.
                    sData = RoundNum(gdCapDiff).ToString
                    AddTableCells(tTable, iIndA, "StepLabel", "TableBodyStyle", sLabel, sData)
                    bAddRow = True

            End Select

            ' The adjustment row appears for any nonzero value, including negative ones, and is
            ' left out only when the value is exactly 0.
            If udtSetting.SleeveCapHeight <> 0 Then
                If bAddRow Then
                    tRow = tTable.Rows.InsertAfter(iIndA)
                    iIndA += 1
                End If


                sLabel = "Cap Height Adj:"

                sData = RoundNum(udtSetting.SleeveCapHeight * udtGlobal.dUnits).ToString
                AddTableCells(tTable, iIndA, "StepLabel", "TableBodyStyle", sLabel, sData)
                bAddRow = True
            End If


            ' Style 8 is in the underarm-length list too, so by this point row 0 already holds a
            ' pair and this unconditional insert adds a new row after the existing ones.
            If udtStyle.SleeveStyle = 8 Then
                tRow = tTable.Rows.InsertAfter(iIndA)
                iIndA += 1


                sLabel = "Gathers:"

                sData = RoundNum(udtSetting.SleeveGathers * udtGlobal.dUnits).ToString
                AddTableCells(tTable, iIndA, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            ' Hem shape 7 adds the godet style as text from udtStyleText. It is written as stored,
            ' with no unit scaling or rounding.
            If udtStyle.SleeveHemShape = 7 Then
                If bAddRow Then
                    tRow = tTable.Rows.InsertAfter(iIndA)
                    iIndA += 1
                End If


                sLabel = "Godet Style:"

                sData = udtStyleText.SleeveGodetStyle
                AddTableCells(tTable, iIndA, "StepLabel", "TableBodyStyle", sLabel, sData)
                bAddRow = True
            End If

            ' Detachable and gusset each add a fixed "Yes" row when set. When a flag is False
            ' nothing is written, so the table never shows "No".
            If udtStyle.SleeveDetachable = True Then
                If bAddRow Then
                    tRow = tTable.Rows.InsertAfter(iIndA)
                    iIndA += 1
                End If


                sLabel = "Convertible Sleeve:"

                sData = "Yes"
                AddTableCells(tTable, iIndA, "StepLabel", "TableBodyStyle", sLabel, sData)
                bAddRow = True
            End If

            If udtStyle.SleeveGusset = True Then
                If bAddRow Then
                    tRow = tTable.Rows.InsertAfter(iIndA)
                    iIndA += 1
                End If


                sLabel = "Gusset:"

                sData = "Yes"
                AddTableCells(tTable, iIndA, "StepLabel", "TableBodyStyle", sLabel, sData)
                bAddRow = True
            End If

            ' A positive SleeveCuff has already excluded both hem rows, which require SleeveCuff =
            ' 0, so a sleeve lists either hem data or cuff data but not both.
            If udtStyle.SleeveCuff > 0 Then
                If bAddRow Then
                    tRow = tTable.Rows.InsertAfter(iIndA)
                    iIndA += 1
                End If


                sLabel = "Cuff Width:"

                sData = RoundNum(udtSetting.SleeveCuffWidth * udtGlobal.dUnits).ToString
                AddTableCells(tTable, iIndA, "StepLabel", "TableBodyStyle", sLabel, sData)
                ' Cuff length always follows cuff width, so its row is inserted unconditionally
                ' after the width row.
                tRow = tTable.Rows.InsertAfter(iIndA)
                iIndA += 1


                sLabel = "Cuff Length:"

                sData = RoundNum(udtSetting.SleeveCuffLength * udtGlobal.dUnits).ToString
                AddTableCells(tTable, iIndA, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            'Set cell attributes
            tTable.BeginUpdate()
            ' Formats every row 0..iIndA and both cells 0..iTableCnt between BeginUpdate and
            ' EndUpdate. For example, four pairs leave iIndA at 3, so eight cells are formatted.
            ' If no block wrote anything, iIndA stays 0 and the single empty row is still
            ' formatted.
            For iIndB = 0 To iIndA
                For iIndC = 0 To iTableCnt
                    tCell = tTable.Rows(iIndB).Cells(iIndC)
                    ' Each cell gets the same two calls, a width-like value of 0.3! with white,
                    ' then line style 0, so label and value cells look the same.
                    SetTableCells(tCell, 0.3!, Drawing.Color.White)

                    ChangeCellLineStyle(tCell, 0)

                Next
            Next
            ' Closes the update block opened before the loop.
            tTable.EndUpdate()

        Catch ex As Exception
            ' On any exception the current method's name is read through reflection and passed
            ' with the exception to GeneralError. Any table rows already written stay in the
            ' document.
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(sProcName, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Builds the collar table from CollarStyle and the CollarBand flag. The first Select may fill
    ''' row 0, and every later block uses bAddRow to decide whether to insert a row before writing.
    ''' </summary>
    Friend Sub CollarSettingsTable()
        'Collar_addl_notes
        Dim iIndA As Integer, iIndB As Integer, iTableCnt As Integer = 1, iIndC As Integer
        ' bAddRow is False until a pair has been written into row 0.
        Dim bAddRow As Boolean

        Try
            Dim iTable As Integer = doc.Tables.Count
            Dim tTable As Table = doc.Tables.Create(doc.Range.End, 1, 1)
            Dim tCell As TableCell = Nothing
            tTable.Rows(0).Cells.Append()
            tTable = doc.Tables(iTable)
            SetColumnWidth(tTable, 4.0!)
            ' Styles 10, 16, 17, 28, 31, 33, 34, 52, 53 and 54 write no opening row. For 10, 16
            ' and 17 the center back and center front rows later in the method show band values
            ' instead.
            Select Case udtStyle.CollarStyle
                Case 10, 16, 17, 28, 31, 33, 34, 52, 53, 54
                'Note: if there's no other info, leave this Select Case block blank for now
                Case 23
                    sLabel = "Binding Width:"

                    ' Binding width is a fixed 1 scaled by dUnits, not a stored setting. For
                    ' example, with dUnits 2.54 RoundNum receives 2.54.
                    sData = RoundNum(1 * udtGlobal.dUnits).ToString
                    AddTableCells(tTable, iIndA, "StepLabel", "TableBodyStyle", sLabel, sData)
                    bAddRow = True

                Case Else

                    ' Case Else covers every style not listed above, including 1, 2, 26 and 50, so
                    ' all of them open with the collar width in row 0.
                    sLabel = "Collar Width:"

                    sData = RoundNum(udtSetting.CollarWidth * udtGlobal.dUnits).ToString
                    AddTableCells(tTable, iIndA, "StepLabel", "TableBodyStyle", sLabel, sData)
                    bAddRow = True

            End Select

            Dim tRow As TableRow

            Select Case udtStyle.CollarStyle

                ' Styles 1 and 50 list both point width and point spread; style 2 lists only point
                ' width.
                Case 1, 50
                    If bAddRow Then
                        tRow = tTable.Rows.InsertAfter(iIndA)
                        iIndA += 1
                    End If


                    sLabel = "Collar Point Width:"

                    sData = RoundNum(udtSetting.CollarPoint * udtGlobal.dUnits).ToString
                    AddTableCells(tTable, iIndA, "StepLabel", "TableBodyStyle", sLabel, sData)
                    ' The spread row is inserted unconditionally because the point width has just
                    ' filled row iIndA.
                    tRow = tTable.Rows.InsertAfter(iIndA)
                    iIndA += 1


                    sLabel = "Collar Point Spread:"

                    sData = RoundNum(udtSetting.CollarSpread * udtGlobal.dUnits).ToString
                    AddTableCells(tTable, iIndA, "StepLabel", "TableBodyStyle", sLabel, sData)
                    bAddRow = True

                Case 2
                    If bAddRow Then
                        tRow = tTable.Rows.InsertAfter(iIndA)
                        iIndA += 1
                    End If


                    sLabel = "Collar Point Width:"

                    sData = RoundNum(udtSetting.CollarPoint * udtGlobal.dUnits).ToString
                    AddTableCells(tTable, iIndA, "StepLabel", "TableBodyStyle", sLabel, sData)
                    bAddRow = True
            End Select

            ' A set CollarBand adds band width and band height. The height row is inserted without
            ' checking bAddRow, because the width has just filled the current row.
            If udtStyle.CollarBand Then
                If bAddRow Then
                    tRow = tTable.Rows.InsertAfter(iIndA)
                    iIndA += 1
                End If


                sLabel = "Collar Band Width:"

                sData = RoundNum(udtSetting.CollarBandWidth * udtGlobal.dUnits).ToString
                AddTableCells(tTable, iIndA, "StepLabel", "TableBodyStyle", sLabel, sData)
                tRow = tTable.Rows.InsertAfter(iIndA)
                iIndA += 1


                sLabel = "Collar Band Height:"

                sData = RoundNum(udtSetting.CollarBandHeight * udtGlobal.dUnits).ToString
                AddTableCells(tTable, iIndA, "StepLabel", "TableBodyStyle", sLabel, sData)
                bAddRow = True
            End If

            Select Case udtStyle.CollarStyle

                ' Styles 10 and 16 relabel CollarBandWidth and CollarBandHeight as center back
                ' width and center front height. These are the same settings the band rows above
                ' show.
                Case 10, 16
                    If bAddRow Then
                        tRow = tTable.Rows.InsertAfter(iIndA)
                        iIndA += 1
                    End If
                    sLabel = "Width at Center Back:"

                    sData = RoundNum(udtSetting.CollarBandWidth * udtGlobal.dUnits).ToString
                    AddTableCells(tTable, iIndA, "StepLabel", "TableBodyStyle", sLabel, sData)
                    ' The second row of this pair always follows the first, so it inserts without
                    ' checking the flag.
                    tRow = tTable.Rows.InsertAfter(iIndA)
                    iIndA += 1


                    sLabel = "Height at Center Front:"

                    sData = RoundNum(udtSetting.CollarBandHeight * udtGlobal.dUnits).ToString
                    ' bAddRow is not changed here. The only later block is for style 26, which
                    ' never reaches this Case, so the flag's value no longer matters.
                    AddTableCells(tTable, iIndA, "StepLabel", "TableBodyStyle", sLabel, sData)

                ' Style 17 shows only the center back width taken from CollarBandWidth.
                Case 17
                    If bAddRow Then
                        tRow = tTable.Rows.InsertAfter(iIndA)
                        iIndA += 1
                    End If
                    sLabel = "Width at Center Back:"

                    sData = RoundNum(udtSetting.CollarBandWidth * udtGlobal.dUnits).ToString
                    AddTableCells(tTable, iIndA, "StepLabel", "TableBodyStyle", sLabel, sData)
            End Select

            ' Style 26 always gets the Collar Width row in row 0 from Case Else, so all seven
            ' notch and lapel rows below are inserted one after another.
            If udtStyle.CollarStyle = 26 Then
                If bAddRow Then
                    tRow = tTable.Rows.InsertAfter(iIndA)
                    iIndA += 1
                End If


                sLabel = "Notch Width:"

                sData = RoundNum(udtSetting.NotchWidth * udtGlobal.dUnits).ToString
                AddTableCells(tTable, iIndA, "StepLabel", "TableBodyStyle", sLabel, sData)
                tRow = tTable.Rows.InsertAfter(iIndA)
                iIndA += 1


                sLabel = "Notch Depth:"

                sData = RoundNum(udtSetting.NotchDepth * udtGlobal.dUnits).ToString
                AddTableCells(tTable, iIndA, "StepLabel", "TableBodyStyle", sLabel, sData)
                tRow = tTable.Rows.InsertAfter(iIndA)
                iIndA += 1


                sLabel = "Notch Angle:"

                ' Angles are only rounded, not multiplied by dUnits. The two angle rows are the
                ' only values in this method not scaled by dUnits.
                sData = RoundNum(udtSetting.NotchAngle).ToString
                AddTableCells(tTable, iIndA, "StepLabel", "TableBodyStyle", sLabel, sData)
                tRow = tTable.Rows.InsertAfter(iIndA)
                iIndA += 1


                sLabel = "Lapel Width:"

                sData = RoundNum(udtSetting.LapelWidth * udtGlobal.dUnits).ToString
                AddTableCells(tTable, iIndA, "StepLabel", "TableBodyStyle", sLabel, sData)
                tRow = tTable.Rows.InsertAfter(iIndA)
                iIndA += 1


                sLabel = "Lapel Angle:"

                sData = RoundNum(udtSetting.LapelAngle).ToString
                AddTableCells(tTable, iIndA, "StepLabel", "TableBodyStyle", sLabel, sData)
                tRow = tTable.Rows.InsertAfter(iIndA)
                iIndA += 1


                sLabel = "Collar Point:"

                ' The row labelled Collar Point reads NotchPoint, not CollarPoint, so for style 26
                ' it is a separate value from the point width shown for styles 1, 2 and 50.
                sData = RoundNum(udtSetting.NotchPoint * udtGlobal.dUnits).ToString
                AddTableCells(tTable, iIndA, "StepLabel", "TableBodyStyle", sLabel, sData)
                tRow = tTable.Rows.InsertAfter(iIndA)
                iIndA += 1


                sLabel = "Notch Peak Depth:"

                sData = RoundNum(udtSetting.PeakDepth * udtGlobal.dUnits).ToString
                AddTableCells(tTable, iIndA, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            'Set cell attributes
            tTable.BeginUpdate()
            ' Same formatting pass as the other tables: rows 0..iIndA, cells 0 and 1, all inside
            ' the update block.
            For iIndB = 0 To iIndA
                For iIndC = 0 To iTableCnt
                    tCell = tTable.Rows(iIndB).Cells(iIndC)
                    SetTableCells(tCell, 0.3!, Drawing.Color.White)

                    ChangeCellLineStyle(tCell, 0)

                Next
            Next
            tTable.EndUpdate()

        Catch ex As Exception
            ' Reports any exception together with this method's name; the partly built table is
            ' left in the document.
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(sProcName, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Builds the pocket table. Each of Pocket1..Pocket8 with a positive code adds a three-row
    ''' group of name, height and width, and the integrated pocket (LPocket) adds a style row plus
    ''' rows chosen by its text. Groups 5 to 8 are labelled Flap but read their PktHeightN and
    ''' PktWidthN settings in the same way.
    ''' </summary>
    Friend Sub PocketSettingsTable()
        'Pocket_addl_notes
        Dim iIndA As Integer, bAddRow As Boolean
        ' iTableCnt = 1 is the last cell index, used by the formatting loop at the end.
        Dim iIndB As Integer, iTableCnt As Integer = 1

        Try
            Dim iIndC As Integer
            ' Saved before Create so the new table can be fetched back by its zero-based index,
            ' which equals the old count.
            Dim iTable As Integer = doc.Tables.Count
            Dim tTable As Table = doc.Tables.Create(doc.Range.End, 1, 1)
            Dim tCell As TableCell = Nothing
            ' Gives row 0 its second cell, so the name and value columns exist before anything is
            ' written.
            tTable.Rows(0).Cells.Append()
            tTable = doc.Tables(iTable)
            SetColumnWidth(tTable, 4.0!)

            Dim tRow As TableRow


            ' Pocket 1 is the first possible content, so it writes into row 0 directly and does
            ' not test bAddRow.
            If udtStyle.Pocket1 > 0 Then
                sLabel = "Pocket 1:"

                ' The name cell shows the pocket's text from udtStyleText, not the numeric code
                ' tested in the If.
                sData = udtStyleText.Pocket1
                AddTableCells(tTable, iIndA, "StepLabel", "TableBodyStyle", sLabel, sData)
                ' Height and width always follow the name, so their rows are inserted
                ' unconditionally.
                tRow = tTable.Rows.InsertAfter(iIndA)
                iIndA += 1


                sLabel = "Pocket Height:"

                sData = RoundNum(udtSetting.PktHeight1 * udtGlobal.dUnits).ToString
                AddTableCells(tTable, iIndA, "StepLabel", "TableBodyStyle", sLabel, sData)
                tRow = tTable.Rows.InsertAfter(iIndA)
                iIndA += 1


                sLabel = "Pocket Width:"

                sData = RoundNum(udtSetting.PktWidth1 * udtGlobal.dUnits).ToString
                AddTableCells(tTable, iIndA, "StepLabel", "TableBodyStyle", sLabel, sData)
                bAddRow = True
            End If

            ' From pocket 2 onward bAddRow decides whether to insert first. For example, with
            ' Pocket1 = 0 and Pocket2 > 0, pocket 2's name lands in row 0.
            If udtStyle.Pocket2 > 0 Then
                If bAddRow Then
                    tRow = tTable.Rows.InsertAfter(iIndA)
                    iIndA += 1
                End If


                ' Each group's label names its slot number, while the value comes from the
                ' matching udtStyleText field.
                sLabel = "Pocket 2:"

                sData = udtStyleText.Pocket2
                AddTableCells(tTable, iIndA, "StepLabel", "TableBodyStyle", sLabel, sData)
                tRow = tTable.Rows.InsertAfter(iIndA)
                iIndA += 1


                sLabel = "Pocket Height:"

                sData = RoundNum(udtSetting.PktHeight2 * udtGlobal.dUnits).ToString
                AddTableCells(tTable, iIndA, "StepLabel", "TableBodyStyle", sLabel, sData)
                tRow = tTable.Rows.InsertAfter(iIndA)
                iIndA += 1


                sLabel = "Pocket Width:"
                sData = RoundNum(udtSetting.PktWidth2 * udtGlobal.dUnits).ToString
                AddTableCells(tTable, iIndA, "StepLabel", "TableBodyStyle", sLabel, sData)
                bAddRow = True
            End If

            If udtStyle.Pocket3 > 0 Then
                If bAddRow Then
                    tRow = tTable.Rows.InsertAfter(iIndA)
                    iIndA += 1
                End If


                sLabel = "Pocket 3:"

                sData = udtStyleText.Pocket3
                AddTableCells(tTable, iIndA, "StepLabel", "TableBodyStyle", sLabel, sData)
                tRow = tTable.Rows.InsertAfter(iIndA)
                iIndA += 1


                sLabel = "Pocket Height:"

                sData = RoundNum(udtSetting.PktHeight3 * udtGlobal.dUnits).ToString
                AddTableCells(tTable, iIndA, "StepLabel", "TableBodyStyle", sLabel, sData)
                tRow = tTable.Rows.InsertAfter(iIndA)
                iIndA += 1


                sLabel = "Pocket Width:"

                sData = RoundNum(udtSetting.PktWidth3 * udtGlobal.dUnits).ToString
                AddTableCells(tTable, iIndA, "StepLabel", "TableBodyStyle", sLabel, sData)
                bAddRow = True
            End If

            If udtStyle.Pocket4 > 0 Then
                If bAddRow Then
                    tRow = tTable.Rows.InsertAfter(iIndA)
                    iIndA += 1
                End If


                sLabel = "Pocket 4:"

                sData = udtStyleText.Pocket4
                AddTableCells(tTable, iIndA, "StepLabel", "TableBodyStyle", sLabel, sData)
                tRow = tTable.Rows.InsertAfter(iIndA)
                iIndA += 1


                sLabel = "Pocket Height:"

                sData = RoundNum(udtSetting.PktHeight4 * udtGlobal.dUnits).ToString
                AddTableCells(tTable, iIndA, "StepLabel", "TableBodyStyle", sLabel, sData)
                tRow = tTable.Rows.InsertAfter(iIndA)
                iIndA += 1


                sLabel = "Pocket Width:"

                sData = RoundNum(udtSetting.PktWidth4 * udtGlobal.dUnits).ToString
                AddTableCells(tTable, iIndA, "StepLabel", "TableBodyStyle", sLabel, sData)
                bAddRow = True
            End If

            If udtStyle.Pocket5 > 0 Then
                If bAddRow Then
                    tRow = tTable.Rows.InsertAfter(iIndA)
                    iIndA += 1
                End If


                ' Slots 5 to 8 are labelled Flap, with Flap Height and Flap Width rows, but
                ' otherwise work exactly like slots 1 to 4.
                sLabel = "Flap 5:"

                sData = udtStyleText.Pocket5
                AddTableCells(tTable, iIndA, "StepLabel", "TableBodyStyle", sLabel, sData)
                tRow = tTable.Rows.InsertAfter(iIndA)
                iIndA += 1


                sLabel = "Flap Height:"

                sData = RoundNum(udtSetting.PktHeight5 * udtGlobal.dUnits).ToString
                AddTableCells(tTable, iIndA, "StepLabel", "TableBodyStyle", sLabel, sData)
                tRow = tTable.Rows.InsertAfter(iIndA)
                iIndA += 1


                sLabel = "Flap Width:"

                sData = RoundNum(udtSetting.PktWidth5 * udtGlobal.dUnits).ToString
                AddTableCells(tTable, iIndA, "StepLabel", "TableBodyStyle", sLabel, sData)
                bAddRow = True
            End If

            If udtStyle.Pocket6 > 0 Then
                If bAddRow Then
                    tRow = tTable.Rows.InsertAfter(iIndA)
                    iIndA += 1
                End If


                sLabel = "Flap 6:"

                sData = udtStyleText.Pocket6
                AddTableCells(tTable, iIndA, "StepLabel", "TableBodyStyle", sLabel, sData)
                tRow = tTable.Rows.InsertAfter(iIndA)
                iIndA += 1


                sLabel = "Flap Height:"

                sData = RoundNum(udtSetting.PktHeight6 * udtGlobal.dUnits).ToString
                AddTableCells(tTable, iIndA, "StepLabel", "TableBodyStyle", sLabel, sData)
                tRow = tTable.Rows.InsertAfter(iIndA)
                iIndA += 1


                sLabel = "Flap Width:"

                sData = RoundNum(udtSetting.PktWidth6 * udtGlobal.dUnits).ToString
                AddTableCells(tTable, iIndA, "StepLabel", "TableBodyStyle", sLabel, sData)
                bAddRow = True
            End If

            If udtStyle.Pocket7 > 0 Then
                If bAddRow Then
                    tRow = tTable.Rows.InsertAfter(iIndA)
                    iIndA += 1
                End If


                sLabel = "Flap 7:"

                sData = udtStyleText.Pocket7
                AddTableCells(tTable, iIndA, "StepLabel", "TableBodyStyle", sLabel, sData)
                tRow = tTable.Rows.InsertAfter(iIndA)
                iIndA += 1


                sLabel = "Flap Height:"

                sData = RoundNum(udtSetting.PktHeight7 * udtGlobal.dUnits).ToString
                AddTableCells(tTable, iIndA, "StepLabel", "TableBodyStyle", sLabel, sData)
                tRow = tTable.Rows.InsertAfter(iIndA)
                iIndA += 1


                sLabel = "Flap Width:"

                sData = RoundNum(udtSetting.PktWidth7 * udtGlobal.dUnits).ToString
                AddTableCells(tTable, iIndA, "StepLabel", "TableBodyStyle", sLabel, sData)
                bAddRow = True
            End If

            If udtStyle.Pocket8 > 0 Then
                If bAddRow Then
                    tRow = tTable.Rows.InsertAfter(iIndA)
                    iIndA += 1
                End If


                sLabel = "Flap 8:"

                sData = udtStyleText.Pocket8
                AddTableCells(tTable, iIndA, "StepLabel", "TableBodyStyle", sLabel, sData)
                tRow = tTable.Rows.InsertAfter(iIndA)
                iIndA += 1


                sLabel = "Flap Height:"

                sData = RoundNum(udtSetting.PktHeight8 * udtGlobal.dUnits).ToString
                AddTableCells(tTable, iIndA, "StepLabel", "TableBodyStyle", sLabel, sData)
                tRow = tTable.Rows.InsertAfter(iIndA)
                iIndA += 1


                sLabel = "Flap Width:"

                sData = RoundNum(udtSetting.PktWidth8 * udtGlobal.dUnits).ToString
                AddTableCells(tTable, iIndA, "StepLabel", "TableBodyStyle", sLabel, sData)
                bAddRow = True
            End If

            ' The integrated pocket follows any numbered pockets. When earlier rows exist and
            ' image dividers are on, a divider row goes in before the pocket style row.
            If udtStyle.LPocket > 0 Then
                If bAddRow Then
                    ' The divider is added only when something precedes it, so a table holding
                    ' only the integrated pocket never opens with a divider.
                    If udtGuideText.IncludeImageDividers Then
                        tRow = tTable.Rows.InsertAfter(iIndA)
                        iIndA += 1
                        'insert a spacer row for the divider panel
                        sLabel = "-----"

                        sData = "------"
                        ' Divider rows use TableCellDividerStyle in both cells with dashes as
                        ' text, and the formatting loop treats them like any other row.
                        AddTableCells(tTable, iIndA, "TableCellDividerStyle", "TableCellDividerStyle", sLabel, sData)
                    End If

                    ' This row is inserted whether or not a divider was added, and it receives the
                    ' integrated pocket style pair.
                    tRow = tTable.Rows.InsertAfter(iIndA)
                    iIndA += 1

                End If


                ' If no numbered pocket was written, bAddRow is False and this style row fills row
                ' 0.
                sLabel = "Integrated Pocket Style:"

                sData = udtStyleText.LPocket
                AddTableCells(tTable, iIndA, "StepLabel", "TableBodyStyle", sLabel, sData)

                ' The extra rows depend on the pocket style text. Any text not listed here leaves
                ' just the style row.
                Select Case udtStyleText.LPocket
                    ' Welt and Slash add height, opening and bag depth. For example, pockets 1 and
                    ' 2 plus a Welt pocket with dividers off give 3 + 3 + 4 = 10 rows, with iIndA
                    ' ending at 9.
                    Case "Welt", "Slash"

                        tRow = tTable.Rows.InsertAfter(iIndA)
                        iIndA += 1


                        sLabel = "Pocket Height:"

                        sData = RoundNum(udtSetting.LPocketHeight * udtGlobal.dUnits).ToString
                        AddTableCells(tTable, iIndA, "StepLabel", "TableBodyStyle", sLabel, sData)
                        tRow = tTable.Rows.InsertAfter(iIndA)
                        iIndA += 1


                        sLabel = "Pocket Opening:"

                        sData = RoundNum(udtSetting.PktOpen * udtGlobal.dUnits).ToString
                        AddTableCells(tTable, iIndA, "StepLabel", "TableBodyStyle", sLabel, sData)
                        tRow = tTable.Rows.InsertAfter(iIndA)
                        iIndA += 1


                        sLabel = "Pocket Bag Depth:"

                        sData = RoundNum(udtSetting.BagDepth * udtGlobal.dUnits).ToString
                        AddTableCells(tTable, iIndA, "StepLabel", "TableBodyStyle", sLabel, sData)

                    ' Zip Pouch adds opening and bag depth but no height.
                    Case "Zip Pouch"

                        tRow = tTable.Rows.InsertAfter(iIndA)
                        iIndA += 1


                        sLabel = "Pocket Opening:"

                        sData = RoundNum(udtSetting.PktOpen * udtGlobal.dUnits).ToString
                        AddTableCells(tTable, iIndA, "StepLabel", "TableBodyStyle", sLabel, sData)
                        tRow = tTable.Rows.InsertAfter(iIndA)
                        iIndA += 1


                        sLabel = "Pocket Bag Depth:"

                        sData = RoundNum(udtSetting.BagDepth * udtGlobal.dUnits).ToString
                        AddTableCells(tTable, iIndA, "StepLabel", "TableBodyStyle", sLabel, sData)

                    ' Inseam pockets list only the bag depth.
                    Case "Inseam"

                        tRow = tTable.Rows.InsertAfter(iIndA)
                        iIndA += 1


                        sLabel = "Pocket Bag Depth:"

                        sData = RoundNum(udtSetting.BagDepth * udtGlobal.dUnits).ToString
                        AddTableCells(tTable, iIndA, "StepLabel", "TableBodyStyle", sLabel, sData)

                    ' These four styles add opening, pocket depth and bag depth. Pocket depth
                    ' reads PktDepth, a different setting from the numbered pockets' heights.
                    Case "Trouser", "Scoop", "Jeans", "Western"
                        tRow = tTable.Rows.InsertAfter(iIndA)
                        iIndA += 1


                        sLabel = "Pocket Opening:"

                        sData = RoundNum(udtSetting.PktOpen * udtGlobal.dUnits).ToString
                        AddTableCells(tTable, iIndA, "StepLabel", "TableBodyStyle", sLabel, sData)
                        tRow = tTable.Rows.InsertAfter(iIndA)
                        iIndA += 1


                        sLabel = "Pocket Depth:"

                        sData = RoundNum(udtSetting.PktDepth * udtGlobal.dUnits).ToString
                        AddTableCells(tTable, iIndA, "StepLabel", "TableBodyStyle", sLabel, sData)
                        tRow = tTable.Rows.InsertAfter(iIndA)
                        iIndA += 1


                        sLabel = "Pocket Bag Depth:"

                        sData = RoundNum(udtSetting.BagDepth * udtGlobal.dUnits).ToString
                        AddTableCells(tTable, iIndA, "StepLabel", "TableBodyStyle", sLabel, sData)
                End Select
            End If

            'Set cell attributes
            tTable.BeginUpdate()
            ' Formats both cells of every row written, divider rows included. If no pocket
            ' applied, this formats the single empty row 0.
            For iIndB = 0 To iIndA
                For iIndC = 0 To iTableCnt
                    tCell = tTable.Rows(iIndB).Cells(iIndC)
                    SetTableCells(tCell, 0.3!, Drawing.Color.White)

                    ChangeCellLineStyle(tCell, 0)

                Next
            Next
            tTable.EndUpdate()

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(sProcName, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Builds the upper-body table: neckline depths, neckline width and point, side points,
    ''' armhole, waist or blousing, hip, shoulder, extensions, closures, waist depths, finished
    ''' length, flare and stretch type. From the neckline width onward most rows are written
    ''' unconditionally, so this table always has content.
    ''' </summary>
    Friend Sub UpperSettingsTable()
        ' Last cell index used by the formatting loop; every row has two cells.
        Dim iTableCnt As Integer = 1

        ' bAddRow only matters for the two neckline depth blocks and the neckline width. After
        ' that point every row inserts unconditionally.
        Dim bAddRow As Boolean, iIndA As Integer, iIndB As Integer, iIndC As Integer

        Try
            ' Assigned by Create and then replaced by the table at index iTable.
            Dim tTable As Table = Nothing

            ' The count before Create becomes the new table's zero-based index.
            Dim iTable As Integer = doc.Tables.Count

            ' The new table goes at the document end; its one row becomes row 0.
            tTable = doc.Tables.Create(doc.Range.End, 1, 1)
            Dim tCell As TableCell = Nothing
            tTable.Rows(0).Cells.Append()
            ' Later code works only through this re-read reference to the table.
            tTable = doc.Tables(iTable)

            SetColumnWidth(tTable, 4.0!)

            ' Only the front neckline codes listed in the first Case show a depth. The other Case
            ' labels (4, 7, 8, 13, 15, 18 to 23) add nothing, just like any code not listed.
            Select Case udtStyle.FNeckline

                Case 1, 2, 3, 5, 6, 9, 10, 11, 12, 14, 16, _
                    17, 24, 28
                    sLabel = "Front Neckline Depth:"

                    sData = RoundNum(udtSetting.FNeckDepth * udtGlobal.dUnits).ToString
                    AddTableCells(tTable, iIndA, "StepLabel", "TableBodyStyle", sLabel, sData)
                    bAddRow = True

                Case 4
                    '2 Piece
                Case 7
                Case 8
                    'Strapless, Front close
                Case 13
                    'Asymmetrical
                Case 15
                Case 18
                Case 19
                Case 20
                Case 21
                    'Boatneck
                Case 22
                Case 23
            End Select

            Dim tRow As TableRow

            ' Back neckline codes 1, 2, 3, 5 and 6 add a depth. This block inserts first only if
            ' the front depth filled row 0.
            Select Case udtStyle.BNeckline

                Case 1, 2, 3, 5, 6
                    If bAddRow Then
                        tRow = tTable.Rows.InsertAfter(iIndA)
                        iIndA += 1
                    End If

                    sLabel = "Back Neckline Depth:"

                    sData = RoundNum(udtSetting.BNeckDepth * udtGlobal.dUnits).ToString
                    AddTableCells(tTable, iIndA, "StepLabel", "TableBodyStyle", sLabel, sData)
                    bAddRow = True
            End Select

            ' The neckline width is always written. It goes into row 0 when neither neckline depth
            ' was added, and into a new row otherwise.
            If bAddRow Then
                tRow = tTable.Rows.InsertAfter(iIndA)
                iIndA += 1
            End If

            ' The neckline point row after this one is inserted unconditionally, since the width
            ' has just filled the current row.
            sLabel = "Neckline Width:"

            sData = RoundNum(udtSetting.NeckWidth * udtGlobal.dUnits).ToString
            AddTableCells(tTable, iIndA, "StepLabel", "TableBodyStyle", sLabel, sData)
            tRow = tTable.Rows.InsertAfter(iIndA)
            iIndA += 1

            sLabel = "Neckline Point:"

            sData = RoundNum(udtSetting.NeckPoint * udtGlobal.dUnits).ToString
            AddTableCells(tTable, iIndA, "StepLabel", "TableBodyStyle", sLabel, sData)

            ' With dividers on, a dashed row separates the neckline group from the side points.
            ' With dividers off these rows are simply missing and the other rows keep their order.
            If udtGuideText.IncludeImageDividers Then
                tRow = tTable.Rows.InsertAfter(iIndA)
                iIndA += 1
                'insert a spacer row for the divider panel
                sLabel = "-----"

                sData = "------"
                AddTableCells(tTable, iIndA, "TableCellDividerStyle", "TableCellDividerStyle", sLabel, sData)
            End If

            ' Inserted unconditionally: the current row holds either the neckline point or a
            ' divider.
            tRow = tTable.Rows.InsertAfter(iIndA)
            iIndA += 1

            sLabel = "Side/Arm Point:"

            sData = RoundNum(udtSetting.SideArmPoint * udtGlobal.dUnits).ToString
            AddTableCells(tTable, iIndA, "StepLabel", "TableBodyStyle", sLabel, sData)
            tRow = tTable.Rows.InsertAfter(iIndA)
            iIndA += 1

            sLabel = "Side/Waist Point:"

            sData = RoundNum(udtSetting.SideWaistPoint * udtGlobal.dUnits).ToString
            AddTableCells(tTable, iIndA, "StepLabel", "TableBodyStyle", sLabel, sData)
            tRow = tTable.Rows.InsertAfter(iIndA)
            iIndA += 1

            sLabel = "Side/Hip Point:"

            sData = RoundNum(udtSetting.SideHipPoint * udtGlobal.dUnits).ToString
            AddTableCells(tTable, iIndA, "StepLabel", "TableBodyStyle", sLabel, sData)

            ' Second divider, between the side points and the armhole depth.
            If udtGuideText.IncludeImageDividers Then
                tRow = tTable.Rows.InsertAfter(iIndA)
                iIndA += 1
                'insert a spacer row for the divider panel
                sLabel = "-----"

                sData = "------"
                AddTableCells(tTable, iIndA, "TableCellDividerStyle", "TableCellDividerStyle", sLabel, sData)
            End If

            ' The armhole depth row always follows the side group or its divider.
            tRow = tTable.Rows.InsertAfter(iIndA)
            iIndA += 1

            sLabel = "Armhole Depth:"

            ' Shows ArmDropSetting scaled by dUnits under the Armhole Depth label.
            sData = RoundNum(udtSetting.ArmDropSetting * udtGlobal.dUnits).ToString
            AddTableCells(tTable, iIndA, "StepLabel", "TableBodyStyle", sLabel, sData)

            ' A peplum adds raise waistline only on garment type 4. Types 3 and 5 get their own
            ' raise waistline or blousing row in the next block, whatever the upper style.
            If udtStyleText.UStyle = "Peplum" Then
                If giGarmentType = 4 Then
                    'Append raise waistline here if the peplum is on a blouse
                    tRow = tTable.Rows.InsertAfter(iIndA)
                    iIndA += 1

                    sLabel = "Raise Waistline:"

                    sData = RoundNum(udtSetting.RaiseWaist * udtGlobal.dUnits).ToString
                    AddTableCells(tTable, iIndA, "StepLabel", "TableBodyStyle", sLabel, sData)
                End If
            End If


            Select Case giGarmentType

                '5/16/2018 - IF the garment is a blouse or dress then check for blousing
                Case 3, 5
                    ' Garment types 3 and 5 choose by ULength: lengths 2, 3 and 4 list raise
                    ' waistline, and any other length lists blousing.
                    Select Case udtStyle.ULength

                        Case 2, 3, 4
                            tRow = tTable.Rows.InsertAfter(iIndA)
                            iIndA += 1

                            sLabel = "Raise Waistline:"

                            sData = RoundNum(udtSetting.RaiseWaist * udtGlobal.dUnits).ToString
                            AddTableCells(tTable, iIndA, "StepLabel", "TableBodyStyle", sLabel, sData)

                        Case Else
                            tRow = tTable.Rows.InsertAfter(iIndA)
                            iIndA += 1

                            sLabel = "Blousing:"

                            ' Blousing uses CInt instead of RoundNum, so it shows as a whole
                            ' number with banker's rounding. For example, 1.5 becomes 2 but 2.5
                            ' also becomes 2.
                            sData = CInt(udtSetting.Blousing * udtGlobal.dUnits).ToString
                            AddTableCells(tTable, iIndA, "StepLabel", "TableBodyStyle", sLabel, sData)
                    End Select
            End Select

            ' Hip depth is listed only for garment types 2, 4 and 7.
            Select Case giGarmentType
                Case 2, 4, 7
                    tRow = tTable.Rows.InsertAfter(iIndA)
                    iIndA += 1

                    sLabel = "Hip Depth:"

                    sData = RoundNum(udtSetting.HipDepth * udtGlobal.dUnits).ToString
                    AddTableCells(tTable, iIndA, "StepLabel", "TableBodyStyle", sLabel, sData)
            End Select

            ' Third divider, before the shoulder group.
            If udtGuideText.IncludeImageDividers Then
                tRow = tTable.Rows.InsertAfter(iIndA)
                iIndA += 1
                'insert a spacer row for the divider panel
                sLabel = "-----"

                sData = "------"
                AddTableCells(tTable, iIndA, "TableCellDividerStyle", "TableCellDividerStyle", sLabel, sData)
            End If

            ' Shoulder height, length and point are always written, one row each, in this order.
            tRow = tTable.Rows.InsertAfter(iIndA)
            iIndA += 1

            sLabel = "Shoulder Height:"

            sData = RoundNum(udtSetting.ShoulderHeight * udtGlobal.dUnits).ToString
            AddTableCells(tTable, iIndA, "StepLabel", "TableBodyStyle", sLabel, sData)

            tRow = tTable.Rows.InsertAfter(iIndA)
            iIndA += 1

            sLabel = "Shoulder Length:"

            sData = RoundNum(udtSetting.ShoulderLength * udtGlobal.dUnits).ToString
            AddTableCells(tTable, iIndA, "StepLabel", "TableBodyStyle", sLabel, sData)

            tRow = tTable.Rows.InsertAfter(iIndA)
            iIndA += 1

            sLabel = "Shoulder Point:"

            sData = RoundNum(udtSetting.ShoulderPoint * udtGlobal.dUnits).ToString
            AddTableCells(tTable, iIndA, "StepLabel", "TableBodyStyle", sLabel, sData)

            ' Types 3 and 5 skip both extension rows. Every other type gets center front and
            ' center back extension.
            Select Case giGarmentType

                Case 3, 5

                Case Else
                    tRow = tTable.Rows.InsertAfter(iIndA)
                    iIndA += 1

                    sLabel = "Cf/Extension:"

                    sData = RoundNum(udtSetting.CfExtension * udtGlobal.dUnits).ToString
                    AddTableCells(tTable, iIndA, "StepLabel", "TableBodyStyle", sLabel, sData)
                    tRow = tTable.Rows.InsertAfter(iIndA)
                    iIndA += 1

                    sLabel = "Cb/Extension"

                    sData = RoundNum(udtSetting.CbExtension * udtGlobal.dUnits).ToString
                    AddTableCells(tTable, iIndA, "StepLabel", "TableBodyStyle", sLabel, sData)
            End Select

            ' Button size appears at most once: either the upper closure is 3, 4 or 8, or, only if
            ' it is not, the back closure is 3.
            Select Case udtStyle.UClosure
                Case 3, 4, 8
                    tRow = tTable.Rows.InsertAfter(iIndA)
                    iIndA += 1

                    sLabel = "Button Size:"

                    sData = RoundNum(udtSetting.ButtonWidth * udtGlobal.dUnits).ToString
                    AddTableCells(tTable, iIndA, "StepLabel", "TableBodyStyle", sLabel, sData)

                Case Else
                    Select Case udtStyle.BClosure
                        Case 3
                            tRow = tTable.Rows.InsertAfter(iIndA)
                            iIndA += 1

                            sLabel = "Button Size:"

                            sData = RoundNum(udtSetting.ButtonWidth * udtGlobal.dUnits).ToString
                            AddTableCells(tTable, iIndA, "StepLabel", "TableBodyStyle", sLabel, sData)
                    End Select
            End Select

            ' The zipper row is checked separately from the buttons, so both rows can appear. For
            ' example, UClosure 3 with BClosure 1 lists button size and zipper type.
            If udtStyle.UClosure = 2 Or udtStyle.UClosure = 6 Or udtStyle.BClosure = 1 Then
                tRow = tTable.Rows.InsertAfter(iIndA)
                iIndA += 1

                sLabel = "Zipper Type:"

                ' The zipper text comes from GetZipperType and is written as returned.
                sData = GetZipperType()
                AddTableCells(tTable, iIndA, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            ' The waist depth rows exist only for garment type 3, and each needs its own waist
            ' style code above 1.
            If giGarmentType = 3 Then
                If udtStyle.FWaistStyle > 1 Then
                    tRow = tTable.Rows.InsertAfter(iIndA)
                    iIndA += 1

                    sLabel = "Cf/Waist Depth:"

                    sData = RoundNum(udtSetting.CfWaistDepth * udtGlobal.dUnits).ToString
                    AddTableCells(tTable, iIndA, "StepLabel", "TableBodyStyle", sLabel, sData)
                End If
                If udtStyle.BWaistStyle > 1 Then
                    tRow = tTable.Rows.InsertAfter(iIndA)
                    iIndA += 1

                    sLabel = "Cb/Waist Depth:"

                    sData = RoundNum(udtSetting.CbWaistDepth * udtGlobal.dUnits).ToString
                    AddTableCells(tTable, iIndA, "StepLabel", "TableBodyStyle", sLabel, sData)
                End If
            End If

            ' Fourth divider, before the length and hem rows.
            If udtGuideText.IncludeImageDividers Then
                tRow = tTable.Rows.InsertAfter(iIndA)
                iIndA += 1
                'insert a spacer row for the divider panel
                sLabel = "-----"

                sData = "------"
                AddTableCells(tTable, iIndA, "TableCellDividerStyle", "TableCellDividerStyle", sLabel, sData)
            End If

            ' Types 3 and 5 skip the length row. Every other type stores the finished length in
            ' iFinLength before using it.
            Select Case giGarmentType
                Case 3, 5

                Case Else
                    iFinLength = GetSkirtSummaryFinishedLength()

                    tRow = tTable.Rows.InsertAfter(iIndA)
                    iIndA += 1

                    sLabel = "CB Neck to Hem Length:"

                    ' The neck-to-hem value adds udtMeas.Cb to the finished length before scaling.
                    ' For example, iFinLength 27 plus Cb 16 with dUnits 1 gives CInt(43), which is
                    ' written as "43".
                    sData = CInt((iFinLength + udtMeas.Cb) * udtGlobal.dUnits).ToString
                    AddTableCells(tTable, iIndA, "StepLabel", "TableBodyStyle", sLabel, sData)
            End Select

            ' HemlineSweep 2 adds flare and flare depth, both rounded with RoundNum here, whereas
            ' SkirtSettingsTable uses CInt for them.
            If udtStyle.HemlineSweep = 2 Then
                tRow = tTable.Rows.InsertAfter(iIndA)
                iIndA += 1

                sLabel = "Hemline Flare:"

                sData = RoundNum(udtSetting.HemFlare * udtGlobal.dUnits).ToString
                AddTableCells(tTable, iIndA, "StepLabel", "TableBodyStyle", sLabel, sData)
                tRow = tTable.Rows.InsertAfter(iIndA)
                iIndA += 1

                sLabel = "Hemline Flare Depth:"

                sData = RoundNum(udtSetting.FlareDepth * udtGlobal.dUnits).ToString
                AddTableCells(tTable, iIndA, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            ' The stretch type is always the last row, written as text from udtStyleText.
            tRow = tTable.Rows.InsertAfter(iIndA)
            iIndA += 1

            sLabel = "Stretch Type:"

            sData = udtStyleText.StretchFactor
            AddTableCells(tTable, iIndA, "StepLabel", "TableBodyStyle", sLabel, sData)

            tTable.BeginUpdate()
            ' Formats both cells of rows 0..iIndA, which include every optional row and divider
            ' added above.
            For iIndB = 0 To iIndA
                For iIndC = 0 To iTableCnt
                    tCell = tTable.Rows(iIndB).Cells(iIndC)
                    SetTableCells(tCell, 0.3!, Drawing.Color.White)

                    ChangeCellLineStyle(tCell, 0)

                Next
            Next
            tTable.EndUpdate()

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(sProcName, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Builds the pants table. The first eight rows are always written, and the rest depend on the
    ''' LStyle text (briefs and some shorts drop rows), leg style, closure, waist, gusset and
    ''' hemline.
    ''' </summary>
    Friend Sub PantsSettingsTable()
        'Pants_addl_notes
        Dim iIndA As Integer, iIndB As Integer, iTableCnt As Integer = 1

        ' Any exception goes to the Catch at the end, leaving the rows written so far in the
        ' document.
        Try
            Dim iIndC As Integer

            Dim iTable As Integer = doc.Tables.Count
            Dim tTable As Table = doc.Tables.Create(doc.Range.End, 1, 1)
            Dim tCell As TableCell = Nothing

            tTable.Rows(0).Cells.Append()
            tTable = doc.Tables(iTable)
            SetColumnWidth(tTable, 4.0!)


            ' Side seam movement always fills row 0, so this method needs no bAddRow flag.
            sLabel = "Sideseam Movement:"

            sData = RoundNum(udtSetting.SSMove * udtGlobal.dUnits).ToString
            AddTableCells(tTable, iIndA, "StepLabel", "TableBodyStyle", sLabel, sData)

            Dim tRow As TableRow

            ' Because row 0 is always filled, every later pair is preceded by an insert.
            tRow = tTable.Rows.InsertAfter(iIndA)
            iIndA += 1

            sLabel = "Pant Hem Movement:"

            sData = RoundNum(udtSetting.PantHemMove * udtGlobal.dUnits).ToString
            AddTableCells(tTable, iIndA, "StepLabel", "TableBodyStyle", sLabel, sData)

            tRow = tTable.Rows.InsertAfter(iIndA)
            iIndA += 1

            sLabel = "Center Front Waist Drop:"

            sData = RoundNum(udtSetting.CfDrop * udtGlobal.dUnits).ToString
            AddTableCells(tTable, iIndA, "StepLabel", "TableBodyStyle", sLabel, sData)

            tRow = tTable.Rows.InsertAfter(iIndA)
            iIndA += 1

            sLabel = "Center Back Waist Drop:"

            sData = RoundNum(udtSetting.CbDrop * udtGlobal.dUnits).ToString
            AddTableCells(tTable, iIndA, "StepLabel", "TableBodyStyle", sLabel, sData)

            tRow = tTable.Rows.InsertAfter(iIndA)
            iIndA += 1

            sLabel = "Sideseam Waist Drop:"

            sData = RoundNum(udtSetting.SsDrop * udtGlobal.dUnits).ToString
            AddTableCells(tTable, iIndA, "StepLabel", "TableBodyStyle", sLabel, sData)

            tRow = tTable.Rows.InsertAfter(iIndA)
            iIndA += 1

            sLabel = "Front Crotch Extension:"

            sData = RoundNum(udtSetting.FCrotchExt * udtGlobal.dUnits).ToString
            AddTableCells(tTable, iIndA, "StepLabel", "TableBodyStyle", sLabel, sData)

            tRow = tTable.Rows.InsertAfter(iIndA)
            iIndA += 1

            sLabel = "Back Crotch Extension:"

            sData = RoundNum(udtSetting.BCrotchExt * udtGlobal.dUnits).ToString
            AddTableCells(tTable, iIndA, "StepLabel", "TableBodyStyle", sLabel, sData)

            tRow = tTable.Rows.InsertAfter(iIndA)
            iIndA += 1

            sLabel = "Waistline Width:"

            sData = RoundNum(udtSetting.WaistbandWidth * udtGlobal.dUnits).ToString
            AddTableCells(tTable, iIndA, "StepLabel", "TableBodyStyle", sLabel, sData)

            '4/21/2016
            Select Case udtStyleText.LStyle

                ' Tap, booty and running shorts skip the pant waist circumference. Briefs still
                ' get it, unlike in the two LStyle blocks below.
                Case "Tap Shorts", "Booty Shorts", "Running Shorts"

                Case Else

                    tRow = tTable.Rows.InsertAfter(iIndA)
                    iIndA += 1

                    sLabel = "Pant Waist Circumference:"

                    sData = RoundNum(udtSetting.LowWaist * udtGlobal.dUnits).ToString
                    AddTableCells(tTable, iIndA, "StepLabel", "TableBodyStyle", sLabel, sData)

            End Select
            '4/21/2016
            Select Case udtStyleText.LStyle

                ' Briefs and the three shorts styles skip hip shape, hip depth, inseam and the hem
                ' circumference or flare rows.
                Case "Briefs", "Tap Shorts", "Booty Shorts", "Running Shorts"

                Case Else

                    tRow = tTable.Rows.InsertAfter(iIndA)
                    iIndA += 1

                    sLabel = "Hip Shape:"

                    sData = RoundNum(udtSetting.HipShape * udtGlobal.dUnits).ToString
                    AddTableCells(tTable, iIndA, "StepLabel", "TableBodyStyle", sLabel, sData)

                    tRow = tTable.Rows.InsertAfter(iIndA)
                    iIndA += 1

                    sLabel = "Hip Depth:"

                    sData = RoundNum(udtSetting.HipDepth * udtGlobal.dUnits).ToString
                    AddTableCells(tTable, iIndA, "StepLabel", "TableBodyStyle", sLabel, sData)

                    tRow = tTable.Rows.InsertAfter(iIndA)
                    iIndA += 1

                    sLabel = "Inseam Length:"

                    ' Inseam uses CInt rather than RoundNum, so it is always shown as a whole
                    ' number.
                    sData = CInt(udtSetting.PantsFinLength * udtGlobal.dUnits).ToString
                    AddTableCells(tTable, iIndA, "StepLabel", "TableBodyStyle", sLabel, sData)

                    ' Leg styles 1 and 2 show hem circumference, 3 and 5 show flare, and 4 or any
                    ' other code shows neither.
                    If udtStyle.PantLegStyle = 2 Or udtStyle.PantLegStyle = 1 Then
                        tRow = tTable.Rows.InsertAfter(iIndA)
                        iIndA += 1

                        sLabel = "Hem Circumference:"

                        sData = RoundNum(udtSetting.PantHemCir * udtGlobal.dUnits).ToString
                        AddTableCells(tTable, iIndA, "StepLabel", "TableBodyStyle", sLabel, sData)
                    End If

                    If udtStyle.PantLegStyle = 3 Or udtStyle.PantLegStyle = 5 Then
                        tRow = tTable.Rows.InsertAfter(iIndA)
                        iIndA += 1


                        sLabel = "Hemline Flare:"

                        ' Flare is also converted with CInt, so a fractional scaled value such as
                        ' 2.5 is shown as 2.
                        sData = CInt(udtSetting.PantFlare * udtGlobal.dUnits).ToString
                        AddTableCells(tTable, iIndA, "StepLabel", "TableBodyStyle", sLabel, sData)
                    End If
            End Select

            '4/21/2016
            Select Case udtStyleText.LStyle

                Case "Briefs", "Tap Shorts", "Booty Shorts", "Running Shorts"

                Case Else

                    tRow = tTable.Rows.InsertAfter(iIndA)
                    iIndA += 1

                    sLabel = "Knee Width:"

                    sData = RoundNum(udtSetting.KneeCir * udtGlobal.dUnits).ToString
                    AddTableCells(tTable, iIndA, "StepLabel", "TableBodyStyle", sLabel, sData)


                    tRow = tTable.Rows.InsertAfter(iIndA)
                    iIndA += 1

                    sLabel = "Knee Depth:"

                    sData = RoundNum(udtSetting.KneeDepth * udtGlobal.dUnits).ToString
                    AddTableCells(tTable, iIndA, "StepLabel", "TableBodyStyle", sLabel, sData)
            End Select

            ' Zipper type is listed for leg closure codes 1, 2 and 6. VB's Or evaluates all three
            ' comparisons, which has no side effects here.
            If udtStyle.LClosure = 2 Or udtStyle.LClosure = 6 Or udtStyle.LClosure = 1 Then
                tRow = tTable.Rows.InsertAfter(iIndA)
                iIndA += 1

                sLabel = "Zipper Type:"

                sData = GetZipperType()
                AddTableCells(tTable, iIndA, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            ' The panel width row appears only for the exact LStyle text "Side Panel", and its
            ' value is converted with CInt.
            If udtStyleText.LStyle = "Side Panel" Then
                tRow = tTable.Rows.InsertAfter(iIndA)
                iIndA += 1

                sLabel = "Panel Width:"

                sData = CInt(udtSetting.PantPanelWidth * udtGlobal.dUnits).ToString
                AddTableCells(tTable, iIndA, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            ' LWaist 4 adds a yoke depth row read from FYokeDepth.
            If udtStyle.LWaist = 4 Then
                tRow = tTable.Rows.InsertAfter(iIndA)
                iIndA += 1

                sLabel = "Yoke Depth:"

                sData = RoundNum(udtSetting.FYokeDepth * udtGlobal.dUnits).ToString
                AddTableCells(tTable, iIndA, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            ' A set gusset flag adds a fixed "Yes" row; otherwise no row is written.
            If udtStyle.PantGusset = True Then
                tRow = tTable.Rows.InsertAfter(iIndA)
                iIndA += 1

                sLabel = "Crotch Gusset:"

                sData = "Yes"
                AddTableCells(tTable, iIndA, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            ' These three checks read the hemline as text from udtStyleText, and the Select
            ' further down reads the numeric code from udtStyle. The two are separate fields and
            ' both tests always run.
            If udtStyleText.PantsHemline = "Cuffs" Then
                tRow = tTable.Rows.InsertAfter(iIndA)
                iIndA += 1

                sLabel = "Pant Cuff Width:"

                sData = RoundNum(udtSetting.PantCuffWidth * udtGlobal.dUnits).ToString
                AddTableCells(tTable, iIndA, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            ' Ruffles add the hemline width and the ruffle gathers, in that order.
            If udtStyleText.PantsHemline = "Ruffles" Then
                tRow = tTable.Rows.InsertAfter(iIndA)
                iIndA += 1

                sLabel = "Hemline Width:"

                sData = RoundNum(udtSetting.RuffleWidth * udtGlobal.dUnits).ToString
                AddTableCells(tTable, iIndA, "StepLabel", "TableBodyStyle", sLabel, sData)

                tRow = tTable.Rows.InsertAfter(iIndA)
                iIndA += 1

                sLabel = "Ruffle Gathers:"

                sData = RoundNum(udtSetting.RuffleGathers * udtGlobal.dUnits).ToString
                AddTableCells(tTable, iIndA, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            ' Godets add godet height and godet width.
            If udtStyleText.PantsHemline = "Godets" Then
                tRow = tTable.Rows.InsertAfter(iIndA)
                iIndA += 1

                sLabel = "Godet Height:"

                sData = RoundNum(udtSetting.GodetHeight * udtGlobal.dUnits).ToString
                AddTableCells(tTable, iIndA, "StepLabel", "TableBodyStyle", sLabel, sData)

                tRow = tTable.Rows.InsertAfter(iIndA)
                iIndA += 1

                sLabel = "Godet Width:"

                sData = RoundNum(udtSetting.GodetWidth * udtGlobal.dUnits).ToString
                AddTableCells(tTable, iIndA, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            Select Case udtStyle.PantsHemline

                ' Hemline codes 2, 4, 7, 8 and 100 add a hemline width from RuffleWidth. Codes 3,
                ' 5, 6 and any unlisted code add nothing.
                Case 2, 4, 7, 8, 100
                    tRow = tTable.Rows.InsertAfter(iIndA)
                    iIndA += 1

                    sLabel = "Hemline Width:"

                    sData = RoundNum(udtSetting.RuffleWidth * udtGlobal.dUnits).ToString
                    AddTableCells(tTable, iIndA, "StepLabel", "TableBodyStyle", sLabel, sData)

                Case 3
                Case 5
                Case 6
            End Select


            'Set cell attributes
            tTable.BeginUpdate()
            ' Formats rows 0..iIndA. With no optional rows, the eight fixed rows give iIndA = 7.
            For iIndB = 0 To iIndA
                For iIndC = 0 To iTableCnt
                    tCell = tTable.Rows(iIndB).Cells(iIndC)
                    SetTableCells(tCell, 0.3!, Drawing.Color.White)

                    ChangeCellLineStyle(tCell, 0)

                Next
            Next
            tTable.EndUpdate()

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(sProcName, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Builds the shorter pants table used for jumpsuits. It has no side seam movement, waist drop,
    ''' waistline, closure, gusset or yoke rows, and the knee rows are always present. Leg style 5
    ''' shows hem circumference here and only style 3 shows flare, which differs from
    ''' PantsSettingsTable.
    ''' </summary>
    Friend Sub JumpsuitPantsSettingsTable()
        'Pants_addl_notes
        Dim iIndA As Integer, iIndB As Integer, iTableCnt As Integer = 1

        Try
            Dim iIndC As Integer

            Dim iTable As Integer = doc.Tables.Count
            Dim tTable As Table = doc.Tables.Create(doc.Range.End, 1, 1)
            Dim tCell As TableCell = Nothing

            tTable.Rows(0).Cells.Append()
            tTable = doc.Tables(iTable)
            SetColumnWidth(tTable, 4.0!)

            ' The front crotch extension always fills row 0; every later row inserts
            ' unconditionally.
            sLabel = "Front Crotch Extension:"

            sData = RoundNum(udtSetting.FCrotchExt * udtGlobal.dUnits).ToString
            AddTableCells(tTable, iIndA, "StepLabel", "TableBodyStyle", sLabel, sData)

            Dim tRow As TableRow
            ' The first insert after the opening pair. From here each pair adds exactly one row.
            tRow = tTable.Rows.InsertAfter(iIndA)
            iIndA += 1

            sLabel = "Back Crotch Extension:"

            sData = RoundNum(udtSetting.BCrotchExt * udtGlobal.dUnits).ToString
            AddTableCells(tTable, iIndA, "StepLabel", "TableBodyStyle", sLabel, sData)

            tRow = tTable.Rows.InsertAfter(iIndA)
            iIndA += 1

            sLabel = "Hip Shape:"

            sData = RoundNum(udtSetting.HipShape * udtGlobal.dUnits).ToString
            AddTableCells(tTable, iIndA, "StepLabel", "TableBodyStyle", sLabel, sData)

            tRow = tTable.Rows.InsertAfter(iIndA)
            iIndA += 1

            sLabel = "Hip Depth:"

            sData = RoundNum(udtSetting.HipDepth * udtGlobal.dUnits).ToString
            AddTableCells(tTable, iIndA, "StepLabel", "TableBodyStyle", sLabel, sData)

            tRow = tTable.Rows.InsertAfter(iIndA)
            iIndA += 1

            sLabel = "Inseam Length:"

            ' Inseam is converted with CInt, so it appears as a whole number.
            sData = CInt(udtSetting.PantsFinLength * udtGlobal.dUnits).ToString
            AddTableCells(tTable, iIndA, "StepLabel", "TableBodyStyle", sLabel, sData)


            ' Leg styles 1, 2 and 5 add hem circumference; no other style gets this row.
            If udtStyle.PantLegStyle = 1 Or udtStyle.PantLegStyle = 2 Or udtStyle.PantLegStyle = 5 Then
                tRow = tTable.Rows.InsertAfter(iIndA)
                iIndA += 1

                sLabel = "Hem Circumference:"

                sData = RoundNum(udtSetting.PantHemCir * udtGlobal.dUnits).ToString
                AddTableCells(tTable, iIndA, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            ' Knee width and depth are not filtered by LStyle here, unlike in PantsSettingsTable.
            tRow = tTable.Rows.InsertAfter(iIndA)
            iIndA += 1

            sLabel = "Knee Width:"

            sData = RoundNum(udtSetting.KneeCir * udtGlobal.dUnits).ToString
            AddTableCells(tTable, iIndA, "StepLabel", "TableBodyStyle", sLabel, sData)


            tRow = tTable.Rows.InsertAfter(iIndA)
            iIndA += 1

            sLabel = "Knee Depth:"

            sData = RoundNum(udtSetting.KneeDepth * udtGlobal.dUnits).ToString
            AddTableCells(tTable, iIndA, "StepLabel", "TableBodyStyle", sLabel, sData)

            ' Only leg style 3 adds flare in this table, converted with CInt.
            If udtStyle.PantLegStyle = 3 Then
                tRow = tTable.Rows.InsertAfter(iIndA)
                iIndA += 1

                sLabel = "Hemline Flare:"

                sData = CInt(udtSetting.PantFlare * udtGlobal.dUnits).ToString
                AddTableCells(tTable, iIndA, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If


            ' The hemline text checks work the same way as in PantsSettingsTable: cuffs, ruffles
            ' or godets each add their own rows.
            If udtStyleText.PantsHemline = "Cuffs" Then
                tRow = tTable.Rows.InsertAfter(iIndA)
                iIndA += 1

                sLabel = "Pant Cuff Width:"

                sData = RoundNum(udtSetting.PantCuffWidth * udtGlobal.dUnits).ToString
                AddTableCells(tTable, iIndA, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            If udtStyleText.PantsHemline = "Ruffles" Then
                tRow = tTable.Rows.InsertAfter(iIndA)
                iIndA += 1

                sLabel = "Hemline Width:"

                sData = RoundNum(udtSetting.RuffleWidth * udtGlobal.dUnits).ToString
                AddTableCells(tTable, iIndA, "StepLabel", "TableBodyStyle", sLabel, sData)

                tRow = tTable.Rows.InsertAfter(iIndA)
                iIndA += 1

                sLabel = "Ruffle Gathers:"

                sData = RoundNum(udtSetting.RuffleGathers * udtGlobal.dUnits).ToString
                AddTableCells(tTable, iIndA, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            If udtStyleText.PantsHemline = "Godets" Then
                tRow = tTable.Rows.InsertAfter(iIndA)
                iIndA += 1

                sLabel = "Godet Height:"

                sData = RoundNum(udtSetting.GodetHeight * udtGlobal.dUnits).ToString
                AddTableCells(tTable, iIndA, "StepLabel", "TableBodyStyle", sLabel, sData)

                tRow = tTable.Rows.InsertAfter(iIndA)
                iIndA += 1

                sLabel = "Godet Width:"

                sData = RoundNum(udtSetting.GodetWidth * udtGlobal.dUnits).ToString
                AddTableCells(tTable, iIndA, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            ' The numeric hemline code adds a hemline width for 2, 4, 7, 8 and 100, independently
            ' of the text checks above.
            Select Case udtStyle.PantsHemline

                Case 2, 4, 7, 8, 100
                    tRow = tTable.Rows.InsertAfter(iIndA)
                    iIndA += 1

                    sLabel = "Hemline Width:"

                    sData = RoundNum(udtSetting.RuffleWidth * udtGlobal.dUnits).ToString
                    AddTableCells(tTable, iIndA, "StepLabel", "TableBodyStyle", sLabel, sData)

                Case 3
                Case 5
                Case 6
            End Select


            'Set cell attributes
            tTable.BeginUpdate()
            ' Formats every row written. The seven fixed rows alone give iIndA = 6.
            For iIndB = 0 To iIndA
                For iIndC = 0 To iTableCnt
                    tCell = tTable.Rows(iIndB).Cells(iIndC)
                    SetTableCells(tCell, 0.3!, Drawing.Color.White)

                    ChangeCellLineStyle(tCell, 0)

                Next
            Next
            tTable.EndUpdate()

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(sProcName, ex)
        End Try
    End Sub
    
    ''' <summary>
    ''' Builds the skirt table: optional dart rows chosen by LWaist, then waistline, waist and hip,
    ''' style-dependent rows, closures, finished length, extensions, side seam movement and the
    ''' three waist drops. Each dart group can end with a divider row and sets bAddRow, so the
    ''' waistline width goes onto a new row after it.
    ''' </summary>
    Friend Sub SkirtSettingsTable()
        'Skirt_addl_notes
        Dim iIndA As Integer, iIndB As Integer, iTableCnt As Integer = 1, iIndC As Integer
        ' Set only by the dart groups. Everything after the waistline width inserts without
        ' checking it.
        Dim bAddRow As Boolean

        Try
            Dim iTable As Integer = doc.Tables.Count
            Dim tTable As Table = doc.Tables.Create(doc.Range.End, 1, 1)
            Dim tCell As TableCell = Nothing

            tTable.Rows(0).Cells.Append()
            tTable = doc.Tables(iTable)
            SetColumnWidth(tTable, 4.0!)

            Dim tRow As TableRow
            ' LWaist 2, 5, 7, 11, 13 and 15 show front and back darts, 10 shows front only, and 12
            ' shows back only. Any other code skips straight to the waistline width in row 0.
            Select Case udtStyle.LWaist
                ' Four rows in front length, back length, front position, back position order, the
                ' first one written into row 0.
                Case 2, 5, 7, 11, 13, 15

                    sLabel = "Front Dart Length:"

                    sData = RoundNum(udtSetting.LFDartLength * udtGlobal.dUnits).ToString
                    AddTableCells(tTable, iIndA, "StepLabel", "TableBodyStyle", sLabel, sData)
                    tRow = tTable.Rows.InsertAfter(iIndA)
                    iIndA += 1


                    sLabel = "Back Dart Length:"

                    sData = RoundNum(udtSetting.LBDartLength * udtGlobal.dUnits).ToString
                    AddTableCells(tTable, iIndA, "StepLabel", "TableBodyStyle", sLabel, sData)
                    tRow = tTable.Rows.InsertAfter(iIndA)
                    iIndA += 1


                    sLabel = "Front Dart Position:"

                    sData = RoundNum(udtSetting.FDartPosition * udtGlobal.dUnits).ToString
                    AddTableCells(tTable, iIndA, "StepLabel", "TableBodyStyle", sLabel, sData)
                    tRow = tTable.Rows.InsertAfter(iIndA)
                    iIndA += 1


                    sLabel = "Back Dart Position:"

                    sData = RoundNum(udtSetting.BDartPosition * udtGlobal.dUnits).ToString
                    AddTableCells(tTable, iIndA, "StepLabel", "TableBodyStyle", sLabel, sData)

                    ' A divider closes the dart group when enabled. The waistline width is then
                    ' inserted after the divider rather than after the last dart row.
                    If udtGuideText.IncludeImageDividers Then
                        tRow = tTable.Rows.InsertAfter(iIndA)
                        iIndA += 1
                        'insert a spacer row for the divider panel
                        sLabel = "-----"

                        sData = "------"
                        AddTableCells(tTable, iIndA, "TableCellDividerStyle", "TableCellDividerStyle", sLabel, sData)
                    End If
                    bAddRow = True

                ' Front-only darts: length and position, followed by the optional divider.
                Case 10
                    sLabel = "Front Dart Length:"

                    sData = RoundNum(udtSetting.LFDartLength * udtGlobal.dUnits).ToString
                    AddTableCells(tTable, iIndA, "StepLabel", "TableBodyStyle", sLabel, sData)
                    tRow = tTable.Rows.InsertAfter(iIndA)
                    iIndA += 1


                    sLabel = "Front Dart Position:"

                    sData = RoundNum(udtSetting.FDartPosition * udtGlobal.dUnits).ToString
                    AddTableCells(tTable, iIndA, "StepLabel", "TableBodyStyle", sLabel, sData)
                    If udtGuideText.IncludeImageDividers Then
                        tRow = tTable.Rows.InsertAfter(iIndA)
                        iIndA += 1
                        'insert a spacer row for the divider panel
                        sLabel = "-----"

                        sData = "------"
                        AddTableCells(tTable, iIndA, "TableCellDividerStyle", "TableCellDividerStyle", sLabel, sData)
                    End If
                    bAddRow = True

                ' Back-only darts: length and position, followed by the optional divider.
                Case 12
                    sLabel = "Back Dart Length:"
                    sData = RoundNum(udtSetting.LBDartLength * udtGlobal.dUnits).ToString
                    AddTableCells(tTable, iIndA, "StepLabel", "TableBodyStyle", sLabel, sData)
                    tRow = tTable.Rows.InsertAfter(iIndA)
                    iIndA += 1


                    sLabel = "Back Dart Position:"

                    sData = RoundNum(udtSetting.BDartPosition * udtGlobal.dUnits).ToString
                    AddTableCells(tTable, iIndA, "StepLabel", "TableBodyStyle", sLabel, sData)

                    If udtGuideText.IncludeImageDividers Then
                        tRow = tTable.Rows.InsertAfter(iIndA)
                        iIndA += 1
                        'insert a spacer row for the divider panel
                        sLabel = "-----"

                        sData = "------"
                        AddTableCells(tTable, iIndA, "TableCellDividerStyle", "TableCellDividerStyle", sLabel, sData)
                    End If

                    bAddRow = True

            End Select

            ' With no dart group the waistline width fills row 0. Otherwise it is inserted after
            ' the last dart or divider row.
            If bAddRow Then
                tRow = tTable.Rows.InsertAfter(iIndA)
                iIndA += 1
            End If

            ' The waist circumference and hip depth that follow are always written, one new row
            ' each.
            sLabel = "Waistline Width:"

            sData = RoundNum(udtSetting.WaistbandWidth * udtGlobal.dUnits).ToString
            AddTableCells(tTable, iIndA, "StepLabel", "TableBodyStyle", sLabel, sData)
            tRow = tTable.Rows.InsertAfter(iIndA)
            iIndA += 1


            sLabel = "Waist Circumference:"

            ' Shows LowWaist scaled by dUnits under the Waist Circumference label.
            sData = RoundNum(udtSetting.LowWaist * udtGlobal.dUnits).ToString
            AddTableCells(tTable, iIndA, "StepLabel", "TableBodyStyle", sLabel, sData)
            tRow = tTable.Rows.InsertAfter(iIndA)
            iIndA += 1


            sLabel = "Hip Depth:"

            sData = RoundNum(udtSetting.HipDepth * udtGlobal.dUnits).ToString
            AddTableCells(tTable, iIndA, "StepLabel", "TableBodyStyle", sLabel, sData)

            ' HemlineSweep 2 adds flare and flare depth.
            If udtStyle.HemlineSweep = 2 Then
                tRow = tTable.Rows.InsertAfter(iIndA)
                iIndA += 1


                sLabel = "Hemline Flare:"

                ' Uses CInt, unlike the RoundNum used for the same HemFlare in UpperSettingsTable
                ' and DressSkirtSettingsTable, so the value is a whole number here.
                sData = CInt(udtSetting.HemFlare * udtGlobal.dUnits).ToString
                AddTableCells(tTable, iIndA, "StepLabel", "TableBodyStyle", sLabel, sData)
                tRow = tTable.Rows.InsertAfter(iIndA)
                iIndA += 1


                sLabel = "Flare Depth:"

                sData = CInt(udtSetting.FlareDepth * udtGlobal.dUnits).ToString
                AddTableCells(tTable, iIndA, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            ' A "Gathered" LStyle adds skirt gathers.
            If udtStyleText.LStyle = "Gathered" Then
                tRow = tTable.Rows.InsertAfter(iIndA)
                iIndA += 1


                sLabel = "Skirt Gathers:"

                sData = RoundNum(udtSetting.SkirtGathers * udtGlobal.dUnits).ToString
                AddTableCells(tTable, iIndA, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            ' A "Yoked" style with a gathered yoke also adds skirt gathers. This test reads the
            ' yoke as text, whereas DressSkirtSettingsTable tests the numeric LYoke code.
            If udtStyleText.LStyle = "Yoked" Then
                If udtStyleText.LYoke = "Gathered" Then
                    tRow = tTable.Rows.InsertAfter(iIndA)
                    iIndA += 1


                    sLabel = "Skirt Gathers:"

                    sData = RoundNum(udtSetting.SkirtGathers * udtGlobal.dUnits).ToString
                    AddTableCells(tTable, iIndA, "StepLabel", "TableBodyStyle", sLabel, sData)
                End If
            End If

            ' LWaist 4 adds a yoke depth from FYokeDepth. Code 4 is not one of the dart group
            ' codes, so this never appears together with the dart rows.
            If udtStyle.LWaist = 4 Then
                tRow = tTable.Rows.InsertAfter(iIndA)
                iIndA += 1

                sLabel = "Yoke Depth:"

                sData = RoundNum(udtSetting.FYokeDepth * udtGlobal.dUnits).ToString
                AddTableCells(tTable, iIndA, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            ' "Pleated" adds a pleat width converted with CInt. The knife pleat and box pleat
            ' blocks use RoundNum for the same PleatWidth.
            If udtStyleText.LStyle = "Pleated" Then
                tRow = tTable.Rows.InsertAfter(iIndA)
                iIndA += 1


                sLabel = "Pleat Width:"

                ' CInt rounds to the nearest whole number, with halves going to the even
                ' neighbour, so 3.5 becomes 4.
                sData = CInt(udtSetting.PleatWidth * udtGlobal.dUnits).ToString
                AddTableCells(tTable, iIndA, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            ' "Knife Pleats" adds the pleat count followed by a pleat width.
            If udtStyleText.LStyle = "Knife Pleats" Then
                tRow = tTable.Rows.InsertAfter(iIndA)
                iIndA += 1


                sLabel = "Number of Pleats:"

                ' NumPleats is shown as a plain count, with no unit scaling or rounding.
                sData = udtStyle.NumPleats.ToString
                AddTableCells(tTable, iIndA, "StepLabel", "TableBodyStyle", sLabel, sData)
                tRow = tTable.Rows.InsertAfter(iIndA)
                iIndA += 1


                sLabel = "Pleat Width:"

                sData = RoundNum(udtSetting.PleatWidth * udtGlobal.dUnits).ToString
                AddTableCells(tTable, iIndA, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            ' The Or on the three flags means any one of them being set adds a single Pleat Width
            ' row, not one per flag.
            If udtStyle.CFBoxPleat Or udtStyle.CbBoxPleat Or udtStyle.SsBoxPleat Then
                tRow = tTable.Rows.InsertAfter(iIndA)
                iIndA += 1

                sLabel = "Pleat Width:"

                sData = RoundNum(udtSetting.PleatWidth * udtGlobal.dUnits).ToString
                AddTableCells(tTable, iIndA, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            ' Front or back kick pleats add one shared kick pleat height row.
            If udtStyle.FKickPleat Or udtStyle.BKickPleat Then
                tRow = tTable.Rows.InsertAfter(iIndA)
                iIndA += 1

                sLabel = "Kick Pleat Height:"

                sData = RoundNum(udtSetting.KickPleatHeight * udtGlobal.dUnits).ToString
                AddTableCells(tTable, iIndA, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            ' Leg closure 3 adds button size.
            If udtStyle.LClosure = 3 Then
                tRow = tTable.Rows.InsertAfter(iIndA)
                iIndA += 1

                sLabel = "Button Size:"

                sData = RoundNum(udtSetting.ButtonWidth * udtGlobal.dUnits).ToString
                AddTableCells(tTable, iIndA, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            ' Leg closure codes 1, 2 and 6 add zipper type.
            If udtStyle.LClosure = 2 Or udtStyle.LClosure = 6 Or udtStyle.LClosure = 1 Then
                tRow = tTable.Rows.InsertAfter(iIndA)
                iIndA += 1

                sLabel = "Zipper Type:"

                sData = GetZipperType()
                AddTableCells(tTable, iIndA, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            ' Unlike the upper and dress tables, udtMeas.Cb is not added here, so the row reports
            ' a waist-to-hem length. For example, FinLength 24 with a non-godet treatment and
            ' RuffleWidth 3 gives 27.
            iFinLength = GetSkirtSummaryFinishedLength()

            tRow = tTable.Rows.InsertAfter(iIndA)
            iIndA += 1

            sLabel = "CB Waist to Hem Length:"

            ' Scaled and then converted with CInt. Because iFinLength is already an Integer, only
            ' the dUnits product can carry a fraction here.
            sData = CInt(iFinLength * udtGlobal.dUnits).ToString
            AddTableCells(tTable, iIndA, "StepLabel", "TableBodyStyle", sLabel, sData)

            ' A divider before the extension pair, when enabled.
            If udtGuideText.IncludeImageDividers Then
                tRow = tTable.Rows.InsertAfter(iIndA)
                iIndA += 1
                'insert a spacer row for the divider panel
                sLabel = "-----"

                sData = "------"
                AddTableCells(tTable, iIndA, "TableCellDividerStyle", "TableCellDividerStyle", sLabel, sData)
            End If

            ' Both extension rows are always written in this table, including zero values.
            ' DressSkirtSettingsTable lists them only when positive.
            tRow = tTable.Rows.InsertAfter(iIndA)
            iIndA += 1

            sLabel = "Center Front Extension:"

            sData = RoundNum(udtSetting.CfExtension * udtGlobal.dUnits).ToString
            AddTableCells(tTable, iIndA, "StepLabel", "TableBodyStyle", sLabel, sData)
            tRow = tTable.Rows.InsertAfter(iIndA)
            iIndA += 1

            sLabel = "Center Back Extension:"
            sData = RoundNum(udtSetting.CbExtension * udtGlobal.dUnits).ToString
            AddTableCells(tTable, iIndA, "StepLabel", "TableBodyStyle", sLabel, sData)

            'insert a spacer row for the divider panel
            If udtGuideText.IncludeImageDividers Then
                ' A divider before the side seam and waist drop group, when enabled.
                tRow = tTable.Rows.InsertAfter(iIndA)
                iIndA += 1
                sLabel = "-----"

                sData = "------"
                AddTableCells(tTable, iIndA, "TableCellDividerStyle", "TableCellDividerStyle", sLabel, sData)
            End If

            ' The last four rows are always written: side seam movement and the center front,
            ' center back and side seam waist drops.
            tRow = tTable.Rows.InsertAfter(iIndA)
            iIndA += 1


            sLabel = "Sideseam Movement:"

            sData = RoundNum(udtSetting.SSMove * udtGlobal.dUnits).ToString
            AddTableCells(tTable, iIndA, "StepLabel", "TableBodyStyle", sLabel, sData)
            tRow = tTable.Rows.InsertAfter(iIndA)
            iIndA += 1


            sLabel = "Center Front Waist Drop:"

            sData = RoundNum(udtSetting.CfDrop * udtGlobal.dUnits).ToString
            AddTableCells(tTable, iIndA, "StepLabel", "TableBodyStyle", sLabel, sData)
            tRow = tTable.Rows.InsertAfter(iIndA)
            iIndA += 1


            sLabel = "Center Back Waist Drop:"

            sData = RoundNum(udtSetting.CbDrop * udtGlobal.dUnits).ToString
            AddTableCells(tTable, iIndA, "StepLabel", "TableBodyStyle", sLabel, sData)
            tRow = tTable.Rows.InsertAfter(iIndA)
            iIndA += 1


            sLabel = "Sideseam Waist Drop:"

            sData = RoundNum(udtSetting.SsDrop * udtGlobal.dUnits).ToString
            AddTableCells(tTable, iIndA, "StepLabel", "TableBodyStyle", sLabel, sData)

            'Set cell attributes
            tTable.BeginUpdate()
            ' Formats every row written, including any dividers, for both cells.
            For iIndB = 0 To iIndA
                For iIndC = 0 To iTableCnt
                    tCell = tTable.Rows(iIndB).Cells(iIndC)
                    SetTableCells(tCell, 0.3!, Drawing.Color.White)

                    ChangeCellLineStyle(tCell, 0)

                Next
            Next
            tTable.EndUpdate()

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(sProcName, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Builds the skirt part of a dress: hip depth in row 0, then the neck-to-hem length, then
    ''' optional gathers, flare, yoke, kick pleat and extension rows. There are no dart or divider
    ''' rows, and every row after the first is inserted unconditionally.
    ''' </summary>
    Friend Sub DressSkirtSettingsTable()
        'Skirt_addl_notes
        Dim iIndA As Integer, iIndB As Integer, iTableCnt As Integer = 1

        Try
            Dim iIndC As Integer
            Dim iTable As Integer = doc.Tables.Count
            Dim tTable As Table = doc.Tables.Create(doc.Range.End, 1, 1)
            Dim tCell As TableCell = Nothing

            tTable.Rows(0).Cells.Append()
            tTable = doc.Tables(iTable)
            SetColumnWidth(tTable, 4.0!)

            ' Hip depth always fills row 0, so no bAddRow flag is needed.
            sLabel = "Hip Depth:"

            sData = RoundNum(udtSetting.HipDepth * udtGlobal.dUnits).ToString
            AddTableCells(tTable, iIndA, "StepLabel", "TableBodyStyle", sLabel, sData)

            ' Refreshed here so the length below does not depend on an earlier table method.
            iFinLength = GetSkirtSummaryFinishedLength()

            Dim tRow As TableRow
            ' The first insert; every later pair inserts the same way.
            tRow = tTable.Rows.InsertAfter(iIndA)
            iIndA += 1


            sLabel = "CB Neck to Hem Length:"

            ' Adds udtMeas.Cb to the finished length before scaling, the same as
            ' UpperSettingsTable. For example, iFinLength 30 and Cb 15 with dUnits 1 give "45".
            sData = CInt((iFinLength + udtMeas.Cb) * udtGlobal.dUnits).ToString
            AddTableCells(tTable, iIndA, "StepLabel", "TableBodyStyle", sLabel, sData)

            ' Only the exact LStyle text "Gathered" adds the gathers row.
            If udtStyleText.LStyle = "Gathered" Then
                tRow = tTable.Rows.InsertAfter(iIndA)
                iIndA += 1


                sLabel = "Skirt Gathers:"

                sData = RoundNum(udtSetting.SkirtGathers * udtGlobal.dUnits).ToString
                AddTableCells(tTable, iIndA, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If


            ' HemlineSweep 2 adds flare and flare depth, both rounded with RoundNum.
            If udtStyle.HemlineSweep = 2 Then
                tRow = tTable.Rows.InsertAfter(iIndA)
                iIndA += 1

                sLabel = "Hemline Flare:"

                sData = RoundNum(udtSetting.HemFlare * udtGlobal.dUnits).ToString
                AddTableCells(tTable, iIndA, "StepLabel", "TableBodyStyle", sLabel, sData)

                tRow = tTable.Rows.InsertAfter(iIndA)
                iIndA += 1

                sLabel = "Hemline Flare Depth:"

                sData = RoundNum(udtSetting.FlareDepth * udtGlobal.dUnits).ToString
                AddTableCells(tTable, iIndA, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            ' For a yoked skirt, yoke code 2 adds gathers. This is a numeric test, unlike
            ' SkirtSettingsTable's text test for "Gathered".
            If udtStyleText.LStyle = "Yoked" Then
                ' Any yoke code other than 2 adds no gathers row.
                Select Case udtStyle.LYoke
                    Case 2
                        tRow = tTable.Rows.InsertAfter(iIndA)
                        iIndA += 1

                        sLabel = "Skirt Gathers:"

                        sData = RoundNum(udtSetting.SkirtGathers * udtGlobal.dUnits).ToString
                        AddTableCells(tTable, iIndA, "StepLabel", "TableBodyStyle", sLabel, sData)
                End Select
            End If

            ' Front or back kick pleats add one kick pleat height row.
            If udtStyle.FKickPleat Or udtStyle.BKickPleat Then
                tRow = tTable.Rows.InsertAfter(iIndA)
                iIndA += 1

                sLabel = "Kick Pleat Height:"

                sData = RoundNum(udtSetting.KickPleatHeight * udtGlobal.dUnits).ToString
                AddTableCells(tTable, iIndA, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            ' Every yoked style also gets the yoke depth row, read from LYokeDepth, after any
            ' gathers and kick pleat rows. SkirtSettingsTable reads FYokeDepth for its yoke row
            ' instead.
            If udtStyleText.LStyle = "Yoked" Then
                tRow = tTable.Rows.InsertAfter(iIndA)
                iIndA += 1

                sLabel = "Skirt Yoke Depth:"

                sData = RoundNum(udtSetting.LYokeDepth * udtGlobal.dUnits).ToString
                AddTableCells(tTable, iIndA, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            ' The extension rows appear only when the value is positive; zero or negative values
            ' add no row.
            If udtSetting.CfExtension > 0 Then
                tRow = tTable.Rows.InsertAfter(iIndA)
                iIndA += 1

                sLabel = "Center Front Extension:"

                sData = RoundNum(udtSetting.CfExtension * udtGlobal.dUnits).ToString
                AddTableCells(tTable, iIndA, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            ' Checked independently of the front extension, so either, both or neither row may
            ' appear.
            If udtSetting.CbExtension > 0 Then
                tRow = tTable.Rows.InsertAfter(iIndA)
                iIndA += 1

                sLabel = "Center Back Extension:"

                sData = RoundNum(udtSetting.CbExtension * udtGlobal.dUnits).ToString
                AddTableCells(tTable, iIndA, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            'Set cell attributes
            tTable.BeginUpdate()
            ' Formats the rows written. Hip depth and length alone give iIndA = 1.
            For iIndB = 0 To iIndA
                For iIndC = 0 To iTableCnt
                    tCell = tTable.Rows(iIndB).Cells(iIndC)
                    SetTableCells(tCell, 0.3!, Drawing.Color.White)

                    ChangeCellLineStyle(tCell, 0)

                Next
            Next
            tTable.EndUpdate()

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(sProcName, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Builds the darts table: bust dart point with optional override and cup adjustment, back
    ''' shoulder dart, shoulder dart position, torso darts, and for garment types 3 and 5 with
    ''' ULength 1 or 2 the waist dart positions. bAddRow records whether row 0 is taken. If no
    ''' condition matches, the table keeps its single empty row, which is still formatted.
    ''' </summary>
    Friend Sub DartsSettingsTable()
        'Darts_addl_notes
        Dim iIndA As Integer, bAddRow As Boolean
        Dim iIndB As Integer, iTableCnt As Integer = 1

        Try
            Dim iIndC As Integer
            Dim iTable As Integer = doc.Tables.Count
            Dim tTable As Table = doc.Tables.Create(doc.Range.End, 1, 1)
            Dim tCell As TableCell = Nothing
            tTable.Rows(0).Cells.Append()
            tTable = doc.Tables(iTable)
            SetColumnWidth(tTable, 4.0!)

            Dim tRow As TableRow

            ' FDarts 0 and 11 add nothing. Every other front dart code fills row 0 with the dart
            ' point rows.
            Select Case udtStyle.FDarts

                ' These two codes leave row 0 free for the back shoulder dart or torso dart rows.
                Case 0, 11
                    'Don't add anything
                Case Else

                    ' The vertical and horizontal dart point rows are always written as a pair.
                    sLabel = "Dart Point Vertical:"

                    sData = RoundNum(udtSetting.DartPtVert * udtGlobal.dUnits).ToString
                    AddTableCells(tTable, iIndA, "StepLabel", "TableBodyStyle", sLabel, sData)
                    tRow = tTable.Rows.InsertAfter(iIndA)
                    iIndA += 1


                    sLabel = "Dart Point Horizontal:"

                    sData = RoundNum(udtSetting.DartPtHorz * udtGlobal.dUnits).ToString
                    AddTableCells(tTable, iIndA, "StepLabel", "TableBodyStyle", sLabel, sData)

                    ' The override row appears only for a positive override.
                    If udtSetting.DartOverride > 0 Then
                        tRow = tTable.Rows.InsertAfter(iIndA)
                        iIndA += 1


                        sLabel = "Dart Override:"

                        sData = RoundNum(udtSetting.DartOverride * udtGlobal.dUnits).ToString
                        AddTableCells(tTable, iIndA, "StepLabel", "TableBodyStyle", sLabel, sData)
                    End If

                    '4/5/2019
                    If udtSetting.BustCupAdj > 0 Then

                        ' The cup adjustment row appears only when BustCupAdj is positive, and its
                        ' row is inserted after the override row if there is one.
                        tRow = tTable.Rows.InsertAfter(iIndA)
                        iIndA += 1

                        sLabel = "Bust Cup Adjustment:"

                        sData = RoundNum(udtSetting.BustCupAdj * udtGlobal.dUnits).ToString
                        AddTableCells(tTable, iIndA, "StepLabel", "TableBodyStyle", sLabel, sData)

                    End If

                    ' Set after the whole front dart group, because row iIndA now holds its last
                    ' row.
                    bAddRow = True
            End Select

         
            ' BDarts 1 to 4 add nothing here. Only codes 5 to 8 list a back shoulder dart length.
            Select Case udtStyle.BDarts

                Case 0
                    'Don't add anything
                Case 1, 2, 3, 4
                ' Inserts first only if the front dart group has already filled row 0.
                Case 5, 6, 7, 8
                    If bAddRow Then
                        tRow = tTable.Rows.InsertAfter(iIndA)
                        iIndA += 1
                    End If


                    sLabel = "Back Shoulder Dart Length:"

                    sData = RoundNum(udtSetting.BShoulderDartLength * udtGlobal.dUnits).ToString
                    AddTableCells(tTable, iIndA, "StepLabel", "TableBodyStyle", sLabel, sData)
                    bAddRow = True
            End Select

            Select Case udtStyle.FDarts

                ' FDarts 4, 8 and 13 are outside 0 and 11, so the dart point rows have already
                ' filled row 0 and this insert needs no check.
                Case 4, 8, 13
                    tRow = tTable.Rows.InsertAfter(iIndA)
                    iIndA += 1


                    sLabel = "Shoulder Dart Position:"

                    sData = RoundNum(udtSetting.ShoulderDartPos * udtGlobal.dUnits).ToString
                    AddTableCells(tTable, iIndA, "StepLabel", "TableBodyStyle", sLabel, sData)
                    bAddRow = True

            End Select

            ' A positive front torso dart count adds upper and lower front dart lengths. The lower
            ' length reads LFDartLength, the same setting the skirt table shows as Front Dart
            ' Length.
            If udtStyle.NumFTorsoDarts > 0 Then
                If bAddRow Then
                    tRow = tTable.Rows.InsertAfter(iIndA)
                    iIndA += 1
                End If


                sLabel = "Upper Front Dart Length:"

                sData = RoundNum(udtSetting.UFDartLength * udtGlobal.dUnits).ToString
                AddTableCells(tTable, iIndA, "StepLabel", "TableBodyStyle", sLabel, sData)
                tRow = tTable.Rows.InsertAfter(iIndA)
                iIndA += 1


                sLabel = "Lower Front Dart Length:"

                sData = RoundNum(udtSetting.LFDartLength * udtGlobal.dUnits).ToString
                AddTableCells(tTable, iIndA, "StepLabel", "TableBodyStyle", sLabel, sData)
                bAddRow = True

            End If

            ' A positive back torso dart count adds upper and lower lengths plus the first back
            ' dart position, three rows in all.
            If udtStyle.NumBTorsoDarts > 0 Then
                If bAddRow Then
                    tRow = tTable.Rows.InsertAfter(iIndA)
                    iIndA += 1
                End If


                sLabel = "Upper Back Dart Length:"

                sData = RoundNum(udtSetting.UBDartLength * udtGlobal.dUnits).ToString
                AddTableCells(tTable, iIndA, "StepLabel", "TableBodyStyle", sLabel, sData)
                tRow = tTable.Rows.InsertAfter(iIndA)
                iIndA += 1


                sLabel = "Lower Back Dart Length:"

                sData = RoundNum(udtSetting.LBDartLength * udtGlobal.dUnits).ToString
                AddTableCells(tTable, iIndA, "StepLabel", "TableBodyStyle", sLabel, sData)
                tRow = tTable.Rows.InsertAfter(iIndA)
                iIndA += 1


                ' Shows BTorsoDartPosition scaled by dUnits under the First Back Dart Position
                ' label.
                sLabel = "First Back Dart Position:"

                sData = RoundNum(udtSetting.BTorsoDartPosition * udtGlobal.dUnits).ToString
                AddTableCells(tTable, iIndA, "StepLabel", "TableBodyStyle", sLabel, sData)
                bAddRow = True

            End If

            ' Waist dart positions are considered only for garment types 3 and 5.
            Select Case giGarmentType

                Case 3, 5
                    ' Only ULength 1 or 2 lists waist dart positions; other lengths add nothing.
                    Select Case udtStyle.ULength

                        Case 1, 2
                            ' Front and back waist darts are checked separately; each adds one
                            ' position row when its count is positive.
                            If udtStyle.NumFWaistDarts > 0 Then
                                If bAddRow Then
                                    tRow = tTable.Rows.InsertAfter(iIndA)
                                    iIndA += 1
                                End If

                                'Front/Back Waist Darts

                                sLabel = "Front Dart Position:"

                                sData = RoundNum(udtSetting.FDartPosition * udtGlobal.dUnits).ToString
                                AddTableCells(tTable, iIndA, "StepLabel", "TableBodyStyle", sLabel, sData)
                                bAddRow = True
                            End If
                            ' This is the last block that can write, so nothing after it reads
                            ' bAddRow.
                            If udtStyle.NumBWaistDarts > 0 Then
                                If bAddRow Then
                                    tRow = tTable.Rows.InsertAfter(iIndA)
                                    iIndA += 1
                                End If


                                sLabel = "Back Dart Position:"

                                sData = RoundNum(udtSetting.BDartPosition * udtGlobal.dUnits).ToString
                                AddTableCells(tTable, iIndA, "StepLabel", "TableBodyStyle", sLabel, sData)
                            End If
                    End Select
            End Select

            'Set cell attributes
            tTable.BeginUpdate()
            ' Formats every row written; row 0 is formatted even when it is still empty.
            For iIndB = 0 To iIndA
                For iIndC = 0 To iTableCnt
                    tCell = tTable.Rows(iIndB).Cells(iIndC)
                    SetTableCells(tCell, 0.3!, Drawing.Color.White)

                    ChangeCellLineStyle(tCell, 0)

                Next
            Next
            tTable.EndUpdate()

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(sProcName, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Builds the seams and ease table. The seam allowance always fills row 0. Hem allowance and
    ''' facing width follow for every garment type except 1, unless the style is one of the listed
    ''' corset and bustier names. Ease rows follow for every type except 9, with chest and crotch
    ''' ease chosen by garment type or by the fitting style name.
    ''' </summary>
    Friend Sub SeamsAndEaseTable()
        'Seams_addl_notes
        Dim iIndA As Integer, iIndB As Integer, iTableCnt As Integer = 1

        Try
            Dim iIndC As Integer
            Dim iTable As Integer = doc.Tables.Count
            Dim tTable As Table = doc.Tables.Create(doc.Range.End, 1, 1)
            Dim tCell As TableCell = Nothing

            tTable.Rows(0).Cells.Append()
            tTable = doc.Tables(iTable)
            SetColumnWidth(tTable, 4.0!)

            ' Both branches write the same label and the same GetSeamsByUnits text, so the garment
            ' type does not change this row.
            Select Case giGarmentType

                Case 1
                    sLabel = "Seam Allowance:"

                    ' The seam allowance text comes from GetSeamsByUnits as a ready-made string,
                    ' not from a dUnits product.
                    sData = GetSeamsByUnits()
                    AddTableCells(tTable, iIndA, "StepLabel", "TableBodyStyle", sLabel, sData)

                Case Else

                    sLabel = "Seam Allowance:"

                    'add the proper units here as the seam allowance can vary 3/8" and 1 cm depending on style
                    sData = GetSeamsByUnits()
                    AddTableCells(tTable, iIndA, "StepLabel", "TableBodyStyle", sLabel, sData)

            End Select

            ' Garment type 1 skips hem and facing entirely.
            Select Case giGarmentType

                Case 1
                Case Else
                    ' Style names are matched exactly; any other text falls to Case Else and gets
                    ' hem and facing rows.
                    Select Case udtStyleText.UStyle
                        ' For the corset and bustier styles the hem and facing rows are left out,
                        ' as the existing comment says.
                        Case "16th Early Corset 1", "16th Early Corset 2", "16th Late Corset", "17th Corset 1",
                            "17th Corset 2", "18th Corset", "Bustier"
                            'add nothing as the hem and facing will be added in the instructions

                        Case Else
                            ' This tRow is local to Case Else. The ease section declares its own
                            ' tRow further down.
                            Dim tRow As TableRow = tTable.Rows.InsertAfter(iIndA)
                            iIndA += 1

                            sLabel = "Hem Allowance:"

                            ' Shows HemWidth scaled by dUnits under the Hem Allowance label.
                            sData = RoundNum(udtSetting.HemWidth * udtGlobal.dUnits).ToString
                            AddTableCells(tTable, iIndA, "StepLabel", "TableBodyStyle", sLabel, sData)

                            tRow = tTable.Rows.InsertAfter(iIndA)
                            iIndA += 1

                            sLabel = "Facing Width:"

                            ' The facing width row always follows the hem allowance row.
                            sData = RoundNum(udtSetting.FacingWidth * udtGlobal.dUnits).ToString
                            AddTableCells(tTable, iIndA, "StepLabel", "TableBodyStyle", sLabel, sData)

                            'insert a spacer row for the divider panel
                            If udtGuideText.IncludeImageDividers Then
                                ' The divider here appears only after the hem and facing rows, so
                                ' types and styles without them get no divider.
                                tRow = tTable.Rows.InsertAfter(iIndA)
                                iIndA += 1

                                sLabel = "-----"

                                sData = "------"
                                AddTableCells(tTable, iIndA, "TableCellDividerStyle", "TableCellDividerStyle", sLabel, sData)
                            End If
                    End Select
            End Select

            ' Garment type 9 gets no ease rows at all; the empty Then branch does the skipping.
            If giGarmentType = 9 Then

            Else
                'Remove bust ease from swimwear 1/18/2021
                Dim tRow As TableRow
                ' Chest ease goes to garment types 2, 3, 4, 5 and 7.
                Select Case giGarmentType

                    ' For example, type 3 with a non-corset style and dividers on gives seam, hem,
                    ' facing, divider, chest, waist and hip: 7 rows, with iIndA ending at 6.
                    Case 2, 3, 4, 5, 7
                        tRow = tTable.Rows.InsertAfter(iIndA)
                        iIndA += 1

                        sLabel = "Chest Ease:"

                        sData = RoundNum(udtSetting.ChestEase * udtGlobal.dUnits).ToString
                        AddTableCells(tTable, iIndA, "StepLabel", "TableBodyStyle", sLabel, sData)

                End Select

                ' Type 1 shows chest ease only for the style text "Fitting Top".
                If giGarmentType = 1 Then
                    If udtStyleText.UStyle = "Fitting Top" Then
                        'add chest ease3/1/2023
                        tRow = tTable.Rows.InsertAfter(iIndA)
                        iIndA += 1

                        sLabel = "Chest Ease:"

                        sData = RoundNum(udtSetting.ChestEase * udtGlobal.dUnits).ToString
                        AddTableCells(tTable, iIndA, "StepLabel", "TableBodyStyle", sLabel, sData)
                    End If
                End If

                ' Waist ease and hip ease are written for every type that reaches this branch.
                tRow = tTable.Rows.InsertAfter(iIndA)
                iIndA += 1

                sLabel = "Waist Ease:"

                sData = RoundNum(udtSetting.WaistEase * udtGlobal.dUnits).ToString
                AddTableCells(tTable, iIndA, "StepLabel", "TableBodyStyle", sLabel, sData)

                tRow = tTable.Rows.InsertAfter(iIndA)
                iIndA += 1

                sLabel = "Hip Ease:"

                sData = RoundNum(udtSetting.HipEase * udtGlobal.dUnits).ToString
                AddTableCells(tTable, iIndA, "StepLabel", "TableBodyStyle", sLabel, sData)


                ' Crotch ease goes to garment types 5 and 6.
                If giGarmentType = 5 Or giGarmentType = 6 Then
                    tRow = tTable.Rows.InsertAfter(iIndA)
                    iIndA += 1

                    sLabel = "Crotch Ease:"

                    sData = RoundNum(udtSetting.CrotchEase * udtGlobal.dUnits).ToString
                    AddTableCells(tTable, iIndA, "StepLabel", "TableBodyStyle", sLabel, sData)

                End If

                ' Type 1 shows crotch ease only for the style text "Fitting Pants".
                If giGarmentType = 1 Then
                    If udtStyleText.UStyle = "Fitting Pants" Then
                        'add crotch ease 3/1/2023
                        tRow = tTable.Rows.InsertAfter(iIndA)
                        iIndA += 1

                        sLabel = "Crotch Ease:"

                        sData = RoundNum(udtSetting.CrotchEase * udtGlobal.dUnits).ToString
                        AddTableCells(tTable, iIndA, "StepLabel", "TableBodyStyle", sLabel, sData)
                    End If
                End If
            End If

            'Set cell attributes
            tTable.BeginUpdate()
            ' Formats every row written. For type 1 and type 9 the seam allowance row alone can be
            ' the whole table.
            For iIndB = 0 To iIndA
                For iIndC = 0 To iTableCnt
                    tCell = tTable.Rows(iIndB).Cells(iIndC)
                    SetTableCells(tCell, 0.3!, Drawing.Color.White)

                    ChangeCellLineStyle(tCell, 0)

                Next
            Next
            tTable.EndUpdate()

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(sProcName, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Builds the yoke table: front yoke depth when FYoke is set (for YokeSeam 3 only when FDarts
    ''' is 0), back yoke depth when BYoke is set, and yoke gathers always last.
    ''' </summary>
    Friend Sub YokeSettingsTable()
        'Yoke_addl_notes
        Dim iIndA As Integer, iIndB As Integer, iTableCnt As Integer = 1

        Try
            Dim iIndC As Integer
            Dim iTable As Integer = doc.Tables.Count
            Dim tTable As Table = doc.Tables.Create(doc.Range.End, 1, 1)
            Dim tCell As TableCell = Nothing

            tTable.Rows(0).Cells.Append()
            tTable = doc.Tables(iTable)
            SetColumnWidth(tTable, 4.0!)

            ' Declared here rather than with the other locals; it holds each new row from
            ' InsertAfter.
            Dim tRow As TableRow
            ' Starts False, because nothing has been written before the front yoke block.
            Dim bAddRow As Boolean
            ' The front yoke depth is considered only when FYoke is set.
            If udtStyle.FYoke Then
                ' YokeSeam 3 shows the front depth only without front darts; every other seam
                ' shows it.
                Select Case udtStyle.YokeSeam


                    ' With FDarts other than 0, a YokeSeam 3 yoke adds no front row and row 0
                    ' stays free for the back yoke or the gathers.
                    Case 3
                        '--1 Piece bodice yoke
                        If udtStyle.FDarts = 0 Then
                            ' bAddRow is always False at this point, so this check never inserts
                            ' and the front depth goes into row 0.
                            If bAddRow Then
                                tRow = tTable.Rows.InsertAfter(iIndA)
                                iIndA += 1
                            End If


                            sLabel = "Front Yoke Depth:"

                            sData = RoundNum(udtSetting.FYokeDepth * udtGlobal.dUnits).ToString
                            AddTableCells(tTable, iIndA, "StepLabel", "TableBodyStyle", sLabel, sData)
                            bAddRow = True
                        End If

                    ' As in the Case above, bAddRow is still False here, so the front depth fills
                    ' row 0.
                    Case Else
                        If bAddRow Then
                            tRow = tTable.Rows.InsertAfter(iIndA)
                            iIndA += 1
                        End If


                        sLabel = "Front Yoke Depth:"

                        sData = RoundNum(udtSetting.FYokeDepth * udtGlobal.dUnits).ToString
                        AddTableCells(tTable, iIndA, "StepLabel", "TableBodyStyle", sLabel, sData)
                        bAddRow = True
                End Select
            End If

            ' The back yoke depth goes into row 0 if no front depth was written, or into a new row
            ' otherwise.
            If udtStyle.BYoke Then
                If bAddRow Then
                    tRow = tTable.Rows.InsertAfter(iIndA)
                    iIndA += 1
                End If


                sLabel = "Back Yoke Depth:"

                sData = RoundNum(udtSetting.BYokeDepth * udtGlobal.dUnits).ToString
                AddTableCells(tTable, iIndA, "StepLabel", "TableBodyStyle", sLabel, sData)
                bAddRow = True
            End If

            ' Yoke gathers are always written. With both yoke flags off they land in row 0, giving
            ' a one-row table.
            If bAddRow Then
                tRow = tTable.Rows.InsertAfter(iIndA)
                iIndA += 1
            End If


            sLabel = "Yoke Gathers:"

            ' Shows YokeGathers scaled by dUnits under the Yoke Gathers label.
            sData = RoundNum(udtSetting.YokeGathers * udtGlobal.dUnits).ToString
            AddTableCells(tTable, iIndA, "StepLabel", "TableBodyStyle", sLabel, sData)

            'Set cell attributes
            tTable.BeginUpdate()
            ' Formats rows 0..iIndA; this table ends with at most three rows.
            For iIndB = 0 To iIndA
                For iIndC = 0 To iTableCnt
                    tCell = tTable.Rows(iIndB).Cells(iIndC)
                    SetTableCells(tCell, 0.3!, Drawing.Color.White)

                    ChangeCellLineStyle(tCell, 0)

                Next
            Next
            tTable.EndUpdate()

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(sProcName, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Returns the finished length used by the summary length rows: FinLength plus RuffleWidth when
    ''' a positive hemline treatment is anything other than godets, and FinLength alone otherwise.
    ''' The Integer return type makes the result a whole number. For example, FinLength 24.4 with
    ''' RuffleWidth 3 gives CInt(27.4) = 27.
    ''' </summary>
    Friend Function GetSkirtSummaryFinishedLength() As Integer
        ' Only a positive HemlineTreatment code can add the ruffle width; zero or negative returns
        ' the finished length alone.
        If udtStyle.HemlineTreatment > 0 Then
            ' Compared with the text "Godets"; any other treatment text adds RuffleWidth to the
            ' length.
            If udtStyleText.HemlineTreatment <> "Godets" Then
                'skirts without godets count the full ruffle width as the hemline length
                Return CInt(udtSetting.FinLength + udtSetting.RuffleWidth)
            Else
                'else if godets use the flat finished length
                Return udtSetting.FinLength
            End If
        Else
            'else use the finished length.
            Return udtSetting.FinLength
        End If
    End Function

    ''' <summary>
    ''' Turns SheathLenOption 1 to 6 into a display word; any other code, including 0, returns an
    ''' empty string.
    ''' </summary>
    Friend Function GetSheathLengthOptionText() As String
        Select Case udtStyle.SheathLenOption

            Case 1
                Return "Short"
            Case 2
                Return "Mini"
            Case 3
                Return "Knee"
            Case 4
                Return "Midi"
            Case 5
                Return "Maxi"
            Case 6
                Return "Floor"
            ' Unlisted codes return an empty string.
            Case Else
                Return ""

        End Select

    End Function
    ''' <summary>
    ''' Turns SkirtLenOption 1 to 5 into a word. These codes do not match the sheath codes: here 1
    ''' is Mini, while in GetSheathLengthOptionText 1 is Short and 2 is Mini.
    ''' </summary>
    Friend Function GetSkirtLengthOptionText() As String
        Select Case udtStyle.SkirtLenOption

            Case 1
                Return "Mini"
            Case 2
                Return "Knee"
            Case 3
                Return "Midi"
            Case 4
                Return "Maxi"
            Case 5
                Return "Floor"
            ' Codes outside 1 to 5 return an empty string.
            Case Else
                Return ""

        End Select

    End Function
    ''' <summary>
    ''' Turns SleeveLenOption 1 to 4 into a word; any other code returns an empty string.
    ''' </summary>
    Friend Function GetSleeveLengthOptionText() As String
        Select Case udtStyle.SleeveLenOption

            Case 1
                Return "Short"
            Case 2
                Return "Elbow"
            Case 3
                Return "Three Qtr"
            Case 4
                Return "Wrist"
            Case Else
                Return ""

        End Select

    End Function

    ''' <summary>
    ''' Turns PantLenOption 1 to 5 into a word; 0 or any code outside the range returns an empty
    ''' string.
    ''' </summary>
    Friend Function GetPantLengthOptionText() As String
        Select Case udtStyle.PantLenOption

            Case 1
                Return "Shorts"
            Case 2
                Return "Bermuda"
            Case 3
                Return "Knee"
            Case 4
                Return "Capri"
            Case 5
                Return "Pant"
            Case Else
                Return ""

        End Select

    End Function

End Module
