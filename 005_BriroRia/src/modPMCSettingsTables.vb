' Builds the two-column label and value settings tables of a generated rich-text document, one per
' garment area, each appended at the end of the shared document held in doc. Every table method
' creates a one-row table and widens it to two cells. It then fills row 0, inserts a row after the
' current last row for each further pair, and finally formats every cell inside one
' BeginUpdate/EndUpdate block. Numeric settings are multiplied by udtGlobal.dUnits before display.
' Module-level scratch fields carry the label, the value and the finished length, and the closing
' functions map length-option codes to text and compute the finished skirt length.
Imports XRC = DevExpress.XtraRichEdit.API.Native

''' <summary>
''' The table methods take no arguments and read every input from globals: doc, udtStyle,
''' udtStyleText, udtSetting, udtGlobal, udtGuideText, udtMeas, gdCapDiff and giGarmentType. Calling
''' one appends one more table at the current end of doc, so the order of calls sets the order of
''' tables in the document.
''' </summary>
Module modPMCSettingsTables
    ''' <summary>
    ''' These scratch values are shared by every table method. sLabel and sData hold the text of the
    ''' next row just before it is passed to AddTableCells, and iFinLength receives the result of
    ''' GetSkirtSummaryFinishedLength right before the CB length rows use it. Each one is assigned
    ''' immediately before it is read, so a value left by an earlier call never reaches a later row,
    ''' even though nothing resets the fields between calls.
    ''' </summary>
    Private sLabel As String, sData As String, iFinLength As Integer
    ''' <summary>
    ''' Writes the sleeve table. Each step tests udtStyle.SleeveStyle, SleeveCuff, SleeveSeam,
    ''' SleeveHemShape or a flag and, when it matches, writes one or two rows. bHasPart records
    ''' whether row 0 already holds an entry: the first step that matches writes into row 0, and
    ''' later ones insert a row first. Example: style 2, no cuff, SleeveSeam not 6, SleeveCapHeight
    ''' 0 and no flags gives Underarm Length, Hem Circumference, Hem Allowance, the two Elbow rows
    ''' and Cap Ease, with iRowIndex ending at 5 when SeamAll is above 0 and at 4 otherwise.
    ''' </summary>
    Friend Sub SleeveSettingsTable()
        ' Everything, including table creation, runs inside this Try. An exception stops any
        ' further rows and is passed to GeneralError in the Catch below. Because the table is
        ' added to doc before any row is written, a failure part-way leaves the partly filled
        ' table in the document.
        Try
            ' iColCount is 1 because the table has columns 0 and 1 once a second cell is appended.
            ' iRowIndex starts at 0 and always equals the index of the last row written, so it is
            ' both the target of AddTableCells and the insertion point for InsertAfter.
            Dim iColIndex As Integer, iRowIndex As Integer, iRowCount As Integer, iColCount As Integer = 1
            ' The table is created at the end of the document, so it comes last in doc.Tables, and
            ' the count read before creation equals its index. That index is used a few lines down
            ' to fetch the table back.
            Dim iTableIndex As Integer = doc.Tables.Count()
            ' Creates one row with one column at the end of the document range; the second column
            ' comes from the Append call that follows.
            Dim newTable As XRC.Table = doc.Tables.Create(doc.Range.End, 1, 1)
            Dim tCell As XRC.TableCell = Nothing
            ' The second cell in row 0 gives the table its label column and value column. The
            ' formatting loop at the end reads Cells(0) and Cells(1) of every row, so each row
            ' must keep these two cells.
            Call newTable.Rows(0).Cells.Append()
            ' Replaces the reference returned by Create with the table fetched from doc.Tables by
            ' index, so all later row and cell work goes through the collection entry of the new
            ' table.
            newTable = doc.Tables(iTableIndex)
            ' The column width is set once, with 4.0, while the table still has a single row; rows
            ' inserted later are not passed to SetColumnWidth again.
            SetColumnWidth(newTable, 4.0F)
            Dim NewRow As XRC.TableRow
            ' False until the first entry is written. It decides whether the next entry can use
            ' the still-empty row 0 or must first insert a new row after iRowIndex.
            Dim bHasPart As Boolean

            'Add the 'Underarm Length' step
            Select Case udtStyle.SleeveStyle
                ' Underarm Length is the first step, so it writes row 0 without any insert. The
                ' range 29 To 33 matches 29, 30, 31, 32 and 33. Styles outside this list leave row
                ' 0 free for the next step that matches.
                Case 2, 3, 5, 6, 8, 11, 13, 17, 24, 26, 29 To 33, 40, 41, 45, 48, 100
                    sLabel = "Underarm Length:"
                    ' The display pattern used by most rows: the stored setting is multiplied by
                    ' udtGlobal.dUnits, passed to RoundNum, and the result is turned into text.
                    ' For example, SleeveLength 22 with a factor of 2 reaches RoundNum as 44.
                    sData = RoundNum(udtSetting.SleeveLength * udtGlobal.dUnits).ToString()
                    ' Each row is written by AddTableCells with the row index, the style names
                    ' StepLabel and TableBodyStyle, and the label and value texts. The row at
                    ' iRowIndex must already exist, which is why every later step inserts a row
                    ' before calling it.
                    AddTableCells(newTable, iRowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
                    ' Marks row 0 as used, so the next matching step inserts a new row instead of
                    ' overwriting Underarm Length.
                    bHasPart = True
            End Select
            'Add the 'Hem Circumference' step
            If udtStyle.SleeveCuff = 0 Then
                ' Hem Circumference is shown only for uncuffed sleeves; a cuffed sleeve gets Cuff
                ' Width and Cuff Length at the end of the table instead.
                Select Case udtStyle.SleeveStyle
                    Case 2, 3, 6, 8, 10, 11, 14, 17, 18, 29 To 33, 40, 42 To 45, 48, 100
                        ' This is the append idiom used throughout the module.
                        ' InsertAfter(iRowIndex) adds a row below the current last row, and
                        ' iRowIndex += 1 moves to it, so iRowIndex keeps pointing at the last row.
                        ' Without the increment, the next AddTableCells would overwrite the
                        ' previous entry.
                        If bHasPart Then
                            NewRow = newTable.Rows.InsertAfter(iRowIndex)
                            iRowIndex += 1
                        End If
                        sLabel = "Hem Circumference:"
                        sData = RoundNum(udtSetting.SleeveHemCir * udtGlobal.dUnits).ToString()
                        AddTableCells(newTable, iRowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
                        bHasPart = True
                End Select
            End If
            'Add the 'Hem Allowance' step
            Select Case udtStyle.SleeveStyle
                ' Styles 1, 4, 7, 15, 16, 21, 25 and 27 get neither Hem Allowance nor the Elbow
                ' rows. Every other style reaches the Case Else, including styles that matched
                ' neither of the two earlier lists.
                Case 1, 4, 7, 15, 16, 21, 25, 27
                    'Do Nothing
                Case Else
                    ' Hem Allowance needs both an uncuffed sleeve and a SeamAll above 0, so a
                    ' SeamAll of 0 or less leaves the row out even for an uncuffed style. The
                    ' value shown is SleeveHemWidth, not SeamAll.
                    If udtStyle.SleeveCuff = 0 And udtSetting.SeamAll > 0 Then
                        If bHasPart Then
                            NewRow = newTable.Rows.InsertAfter(iRowIndex)
                            iRowIndex += 1
                        End If
                        sLabel = "Hem Allowance:"
                        sData = RoundNum(udtSetting.SleeveHemWidth * udtGlobal.dUnits).ToString()
                        AddTableCells(newTable, iRowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
                        bHasPart = True
                    End If
            End Select
            'Add the 'Elbow' steps
            Select Case udtStyle.SleeveStyle
                Case 1, 4, 7, 15, 16, 21, 25, 27
                    'Do Nothing
                Case Else
                    ' The Elbow rows use the same exclusion list as Hem Allowance but have no cuff
                    ' or seam condition, so every style outside the list gets both Elbow Depth and
                    ' Elbow Circum.
                    If bHasPart Then
                        NewRow = newTable.Rows.InsertAfter(iRowIndex)
                        iRowIndex += 1
                    End If
                    sLabel = "Elbow Depth:"
                    sData = RoundNum(udtSetting.SleeveElbowDepth * udtGlobal.dUnits).ToString()
                    AddTableCells(newTable, iRowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
                    ' The second Elbow row inserts without testing bHasPart, because Elbow Depth
                    ' has just been written to the row at iRowIndex.
                    NewRow = newTable.Rows.InsertAfter(iRowIndex)
                    iRowIndex += 1
                    sLabel = "Elbow Circum.:"
                    sData = RoundNum(udtSetting.SleeveElbowCir * udtGlobal.dUnits).ToString()
                    AddTableCells(newTable, iRowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
                    bHasPart = True
            End Select
            'Add the 'Flare' step
            If udtStyle.SleeveSeam = 6 Then
                ' Flare depends on SleeveSeam 6 rather than on the style code, so it can appear
                ' with any style, including excluded styles that have written nothing so far; the
                ' bHasPart test lets it take row 0 in that case.
                If bHasPart Then
                    NewRow = newTable.Rows.InsertAfter(iRowIndex)
                    iRowIndex += 1
                End If
                sLabel = "Flare:"
                sData = RoundNum(udtSetting.SleeveFlare * udtGlobal.dUnits).ToString()
                AddTableCells(newTable, iRowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
                bHasPart = True
            End If
            'Add the 'Pleat Width' step (if appropriate)
            If udtStyle.SleeveStyle = 11 Then
                ' Pleat Width inserts without checking bHasPart because style 11 is in the
                ' Underarm Length list, so row 0 is already filled when this runs. The row is
                ' inserted below whatever is at iRowIndex, so any change to the earlier lists
                ' should keep style 11 among the entries that fill row 0.
                NewRow = newTable.Rows.InsertAfter(iRowIndex)
                iRowIndex += 1
                sLabel = "Pleat Width:"
                sData = RoundNum(udtSetting.SleevePleatWidth * udtGlobal.dUnits).ToString()
                AddTableCells(newTable, iRowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If
            'Add the 'Cap Ease' step (if appropriate)
            Select Case udtStyle.SleeveStyle
                ' Cap Ease is skipped for styles 1, 15, 16, 25, 27 and 30 to 32. Styles 30 to 32
                ' still have their Underarm Length row, so for them the table does not depend on
                ' later steps to fill row 0.
                Case 1, 15, 16, 25, 27, 30 To 32
                    'Do Nothing
                Case Else
                    If bHasPart Then
                        NewRow = newTable.Rows.InsertAfter(iRowIndex)
                        iRowIndex += 1
                    End If
                    sLabel = "Cap Ease:"
                    sData = RoundNum(gdCapDiff).ToString()
                    AddTableCells(newTable, iRowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
                    bHasPart = True
            End Select
            'Add the 'Cap Height Adjust' step (if appropriate)
            If udtSetting.SleeveCapHeight <> 0 Then
                ' Cap Height Adj appears for any nonzero setting, negative ones included; only a
                ' value of exactly 0 hides it.
                If bHasPart Then
                    NewRow = newTable.Rows.InsertAfter(iRowIndex)
                    iRowIndex += 1
                End If
                sLabel = "Cap Height Adj:"
                sData = RoundNum(udtSetting.SleeveCapHeight * udtGlobal.dUnits).ToString()
                AddTableCells(newTable, iRowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
                bHasPart = True
            End If
            'Add the 'Gathers' step (if appropriate)
            If udtStyle.SleeveStyle = 8 Then
                ' Gathers inserts unconditionally for the same reason as Pleat Width: style 8 is
                ' in the Underarm Length list, so row 0 is already filled.
                NewRow = newTable.Rows.InsertAfter(iRowIndex)
                iRowIndex += 1
                sLabel = "Gathers:"
                sData = RoundNum(udtSetting.SleeveGathers * udtGlobal.dUnits).ToString()
                AddTableCells(newTable, iRowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If
            'Add the 'Godet' step (if appropriate)
            If udtStyle.SleeveHemShape = 7 Then
                ' Hem shape 7 shows the godet style name taken from udtStyleText rather than a
                ' measurement, so this value is neither scaled nor rounded.
                If bHasPart Then
                    NewRow = newTable.Rows.InsertAfter(iRowIndex)
                    iRowIndex += 1
                End If
                sLabel = "Godet Style:"
                sData = udtStyleText.SleeveGodetStyle
                AddTableCells(newTable, iRowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
                bHasPart = True
            End If
            If udtStyle.SleeveDetachable = True Then
                ' The Convertible Sleeve row shows the fixed text Yes; when the flag is False no
                ' row is written, so the table never carries a No row for it.
                If bHasPart Then
                    NewRow = newTable.Rows.InsertAfter(iRowIndex)
                    iRowIndex += 1
                End If
                sLabel = "Convertible Sleeve:"
                sData = "Yes"
                AddTableCells(newTable, iRowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
                bHasPart = True
            End If
            If udtStyle.SleeveGusset = True Then
                ' Style 1 shows how a table can still be empty at this point. It is outside the
                ' Underarm and Hem Circumference lists and is excluded from Hem Allowance, Elbow
                ' and Cap Ease. Only Flare, Cap Height Adj, Godet, Convertible, Gusset and Cuff
                ' rows can appear for it, and with none of them row 0 stays blank.
                If bHasPart Then
                    NewRow = newTable.Rows.InsertAfter(iRowIndex)
                    iRowIndex += 1
                End If
                sLabel = "Gusset:"
                sData = "Yes"
                AddTableCells(newTable, iRowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
                bHasPart = True
            End If
            'Add the 'Cuff' steps (if appropriate)
            If udtStyle.SleeveCuff > 0 Then
                ' Any SleeveCuff above 0 adds Cuff Width and Cuff Length as two consecutive rows;
                ' these are the counterpart of the uncuffed Hem Circumference and Hem Allowance
                ' steps above.
                If bHasPart Then
                    NewRow = newTable.Rows.InsertAfter(iRowIndex)
                    iRowIndex += 1
                End If
                sLabel = "Cuff Width:"
                sData = RoundNum(udtSetting.SleeveCuffWidth * udtGlobal.dUnits).ToString()
                AddTableCells(newTable, iRowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
                ' Cuff Length inserts without a bHasPart test because Cuff Width has just filled
                ' the row at iRowIndex.
                NewRow = newTable.Rows.InsertAfter(iRowIndex)
                iRowIndex += 1
                sLabel = "Cuff Length:"
                sData = RoundNum(udtSetting.SleeveCuffLength * udtGlobal.dUnits).ToString()
                AddTableCells(newTable, iRowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If
            'Set the cell spacing and border settings
            Call newTable.BeginUpdate()
            ' After the last step, iRowIndex is the index of the last row, so it is copied into
            ' iRowCount and reused as the loop variable. The loops run inclusively, so a table
            ' with three rows gives iRowCount 2 and visits rows 0, 1 and 2.
            iRowCount = iRowIndex
            ' When no step matched, iRowCount stays 0 and the loop still formats the empty row 0,
            ' so an empty sleeve section becomes one blank, formatted row.
            For iRowIndex = 0 To iRowCount
                For iColIndex = 0 To iColCount
                    ' Both cells of each row are addressed by index, which depends on every row
                    ' keeping the two cells set up when the table was created.
                    tCell = newTable.Rows(iRowIndex).Cells(iColIndex)
                    ' Every cell gets the same SetTableCells arguments, 0.3 and white, followed by
                    ' ChangeCellLineStyle with 0. Doing this only after all rows exist gives the
                    ' inserted rows the same formatting as row 0.
                    Call SetTableCells(tCell, 0.3F, Color.White)
                    Call ChangeCellLineStyle(tCell, 0)
                Next
            Next
            ' EndUpdate closes the BeginUpdate above. It is reached only when nothing in between
            ' throws; a failure jumps straight to the Catch.
            Call newTable.EndUpdate()
        Catch exError As Exception
            ' The name of the running method is taken by reflection, so GeneralError can report
            ' which table failed without a hard-coded string.
            Dim strMsg As String = Reflection.MethodBase.GetCurrentMethod().Name
            Call GeneralError(strMsg, exError)
        End Try
    End Sub
    ''' <summary>
    ''' Writes the collar table from udtStyle.CollarStyle and the CollarBand flag, using the same
    ''' row-0 and bHasPart scheme as the sleeve table. Most styles get a Collar Width row, and 38
    ''' gets Binding Width instead. Styles 1 and 42 add point width and spread, 2 adds point width
    ''' only, and 26 adds seven notch and lapel rows. Example: style 2 without a band gives Collar
    ''' Width at row 0 and Collar Point Width at row 1.
    ''' </summary>
    Friend Sub CollarSettingsTable()
        Try
            Dim iColIndex As Integer, iRowIndex As Integer, iRowCount As Integer, iColCount As Integer = 1
            Dim iTableIndex As Integer = doc.Tables.Count()
            Dim newTable As XRC.Table = doc.Tables.Create(doc.Range.End, 1, 1)
            Dim tCell As XRC.TableCell = Nothing
            Call newTable.Rows(0).Cells.Append()
            newTable = doc.Tables(iTableIndex)
            SetColumnWidth(newTable, 4.0F)
            Dim NewRow As XRC.TableRow
            Dim bHasPart As Boolean

            'Add the 'Collar width' step (if appropriate)
            Select Case udtStyle.CollarStyle
                ' These ten styles write no width row, so row 0 stays free for the next step that
                ' matches; every other style except 38 falls into the Case Else.
                Case 16, 17, 28, 31, 33, 34, 39, 52, 53, 54
                    'Do Nothing
                Case 38
                    sLabel = "Binding Width:"
                    ' Binding Width is a fixed 1 multiplied by the unit factor, not a stored
                    ' setting, so it changes only with udtGlobal.dUnits.
                    sData = RoundNum(1 * udtGlobal.dUnits).ToString()
                    AddTableCells(newTable, iRowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
                    bHasPart = True
                Case Else
                    sLabel = "Collar Width:"
                    sData = RoundNum(udtSetting.CollarWidth * udtGlobal.dUnits).ToString()
                    AddTableCells(newTable, iRowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
                    bHasPart = True
            End Select
            'Add the 'Collar Point Width' > 'Collar Point Spread' steps
            Select Case udtStyle.CollarStyle
                Case 1, 42
                    ' Styles 1 and 42 are outside the no-width list and are not 38, so Collar
                    ' Width has already filled row 0 and this insert always runs for them.
                    If bHasPart Then
                        NewRow = newTable.Rows.InsertAfter(iRowIndex)
                        iRowIndex += 1
                    End If
                    sLabel = "Collar Point Width:"
                    sData = RoundNum(udtSetting.CollarPoint * udtGlobal.dUnits).ToString()
                    AddTableCells(newTable, iRowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
                    NewRow = newTable.Rows.InsertAfter(iRowIndex)
                    iRowIndex += 1
                    sLabel = "Collar Point Spread:"
                    sData = RoundNum(udtSetting.CollarSpread * udtGlobal.dUnits).ToString()
                    AddTableCells(newTable, iRowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
                    bHasPart = True
            End Select
            'Add the 'Collar Point Width' step
            Select Case udtStyle.CollarStyle
                Case 2
                    ' Style 2 uses the same CollarPoint setting as styles 1 and 42 but has no
                    ' spread row.
                    If bHasPart Then
                        NewRow = newTable.Rows.InsertAfter(iRowIndex)
                        iRowIndex += 1
                    End If
                    sLabel = "Collar Point Width:"
                    sData = RoundNum(udtSetting.CollarPoint * udtGlobal.dUnits).ToString()
                    AddTableCells(newTable, iRowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
                    bHasPart = True
            End Select
            'Add the 'Collar Band' steps
            If udtStyle.CollarBand = True Then
                ' The band rows depend only on the CollarBand flag. They can follow any style,
                ' including a no-width style whose table is still empty here, in which case Collar
                ' Band Width takes row 0.
                If bHasPart Then
                    NewRow = newTable.Rows.InsertAfter(iRowIndex)
                    iRowIndex += 1
                End If
                sLabel = "Collar Band Width:"
                sData = RoundNum(udtSetting.CollarBandWidth * udtGlobal.dUnits).ToString()
                AddTableCells(newTable, iRowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
                ' Collar Band Height inserts without testing bHasPart, because Collar Band Width
                ' has just filled the current row.
                NewRow = newTable.Rows.InsertAfter(iRowIndex)
                iRowIndex += 1
                sLabel = "Collar Band Height:"
                sData = RoundNum(udtSetting.CollarBandHeight * udtGlobal.dUnits).ToString()
                AddTableCells(newTable, iRowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
                bHasPart = True
            End If
            'Add the 'Width at Center Back' and 'Height at Center Front' steps
            Select Case udtStyle.CollarStyle
                ' For styles 16 and 39, the band width and band height settings are shown as Width
                ' at Center Back and Height at Center Front; style 17 shows the width only. These
                ' rows follow the band rows when a band was added; otherwise they take row 0,
                ' because the width step above added nothing for these styles.
                Case 16, 39
                    If bHasPart Then
                        NewRow = newTable.Rows.InsertAfter(iRowIndex)
                        iRowIndex += 1
                    End If
                    sLabel = "Width at Center Back:"
                    sData = RoundNum(udtSetting.CollarBandWidth * udtGlobal.dUnits).ToString()
                    AddTableCells(newTable, iRowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
                    ' The center-front row inserts directly because the center-back row has just
                    ' filled the current row.
                    NewRow = newTable.Rows.InsertAfter(iRowIndex)
                    iRowIndex += 1
                    sLabel = "Height at Center Front:"
                    sData = RoundNum(udtSetting.CollarBandHeight * udtGlobal.dUnits).ToString()
                    AddTableCells(newTable, iRowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
                Case 17
                    ' Style 17 writes only the width row. Neither this branch nor the one above
                    ' sets bHasPart. The only step left is the notch block for style 26, which
                    ' cannot run for styles 16, 17 or 39, so nothing later reads the flag for
                    ' them.
                    If bHasPart Then
                        NewRow = newTable.Rows.InsertAfter(iRowIndex)
                        iRowIndex += 1
                    End If
                    sLabel = "Width at Center Back:"
                    sData = RoundNum(udtSetting.CollarBandWidth * udtGlobal.dUnits).ToString()
                    AddTableCells(newTable, iRowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
            End Select
            'Add the Notch Collar Variables if they exist
            If udtStyle.CollarStyle = 26 Then
                ' The notch block adds seven consecutive rows. Style 26 falls into the Case Else
                ' of the width step, so Collar Width already holds row 0 and the first insert
                ' always happens. With no band, rows run 0 to 7 and iRowCount becomes 7.
                If bHasPart Then
                    NewRow = newTable.Rows.InsertAfter(iRowIndex)
                    iRowIndex += 1
                End If
                sLabel = "Notch Width:"
                sData = RoundNum(udtSetting.NotchWidth * udtGlobal.dUnits).ToString()
                AddTableCells(newTable, iRowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
                NewRow = newTable.Rows.InsertAfter(iRowIndex)
                iRowIndex += 1
                sLabel = "Notch Depth:"
                sData = RoundNum(udtSetting.NotchDepth * udtGlobal.dUnits).ToString()
                AddTableCells(newTable, iRowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
                NewRow = newTable.Rows.InsertAfter(iRowIndex)
                iRowIndex += 1
                sLabel = "Notch Angle:"
                ' Notch Angle, and Lapel Angle below, are passed to RoundNum without
                ' udtGlobal.dUnits, while every width, depth and point value in this block is
                ' multiplied by it.
                sData = RoundNum(udtSetting.NotchAngle).ToString()
                AddTableCells(newTable, iRowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
                NewRow = newTable.Rows.InsertAfter(iRowIndex)
                iRowIndex += 1
                sLabel = "Lapel Width:"
                sData = RoundNum(udtSetting.LapelWidth * udtGlobal.dUnits).ToString()
                AddTableCells(newTable, iRowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
                NewRow = newTable.Rows.InsertAfter(iRowIndex)
                iRowIndex += 1
                sLabel = "Lapel Angle:"
                sData = RoundNum(udtSetting.LapelAngle).ToString()
                AddTableCells(newTable, iRowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
                NewRow = newTable.Rows.InsertAfter(iRowIndex)
                iRowIndex += 1
                sLabel = "Collar Point:"
                sData = RoundNum(udtSetting.NotchPoint * udtGlobal.dUnits).ToString()
                AddTableCells(newTable, iRowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
                NewRow = newTable.Rows.InsertAfter(iRowIndex)
                iRowIndex += 1
                sLabel = "Notch Peak Depth:"
                sData = RoundNum(udtSetting.PeakDepth * udtGlobal.dUnits).ToString()
                AddTableCells(newTable, iRowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If
            'Set the cell spacing and border settings
            Call newTable.BeginUpdate()
            ' Same inclusive row walk as the other tables. Example: style 1 with a band gives
            ' Collar Width 0, point width and spread 1 and 2, band rows 3 and 4, so rows 0 to 4
            ' are formatted.
            iRowCount = iRowIndex
            For iRowIndex = 0 To iRowCount
                For iColIndex = 0 To iColCount
                    tCell = newTable.Rows(iRowIndex).Cells(iColIndex)
                    Call SetTableCells(tCell, 0.3F, Color.White)
                    Call ChangeCellLineStyle(tCell, 0)
                Next
            Next
            Call newTable.EndUpdate()
        Catch exError As Exception
            Dim strMsg As String = Reflection.MethodBase.GetCurrentMethod().Name
            Call GeneralError(strMsg, exError)
        End Try
    End Sub
    ''' <summary>
    ''' Writes the pocket table: eight numbered slots, each shown when its udtStyle.PocketN code is
    ''' above 0, followed by an optional integrated pocket. Each slot adds three rows, the style
    ''' text from udtStyleText plus a height and a width, so k active slots give 3k rows before the
    ''' integrated pocket. Slots 1 to 4 are labelled Pocket and slots 5 to 8 Flap, but every slot
    ''' reads its own PktHeightN and PktWidthN settings.
    ''' </summary>
    Friend Sub PocketSettingsTable()
        Try
            Dim iColIndex As Integer, iRowIndex As Integer, iRowCount As Integer, iColCount As Integer = 1
            Dim iTableIndex As Integer = doc.Tables.Count()
            Dim newTable As XRC.Table = doc.Tables.Create(doc.Range.End, 1, 1)
            Dim tCell As XRC.TableCell = Nothing
            Call newTable.Rows(0).Cells.Append()
            newTable = doc.Tables(iTableIndex)
            SetColumnWidth(newTable, 4.0F)
            Dim NewRow As XRC.TableRow
            Dim bHasPart As Boolean

            ' Slot 1 is the first possible entry, so it writes row 0 directly and needs none of
            ' the bHasPart test used by slots 2 to 8.
            If udtStyle.Pocket1 > 0 Then
                sLabel = "Pocket 1:"
                sData = udtStyleText.Pocket1
                AddTableCells(newTable, iRowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
                ' The height and width rows insert unconditionally because the slot's style row
                ' has just filled the current row.
                NewRow = newTable.Rows.InsertAfter(iRowIndex)
                iRowIndex += 1
                sLabel = "Pocket Height:"
                sData = RoundNum(udtSetting.PktHeight1 * udtGlobal.dUnits).ToString()
                AddTableCells(newTable, iRowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
                NewRow = newTable.Rows.InsertAfter(iRowIndex)
                iRowIndex += 1
                sLabel = "Pocket Width:"
                sData = RoundNum(udtSetting.PktWidth1 * udtGlobal.dUnits).ToString()
                AddTableCells(newTable, iRowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
                bHasPart = True
            End If
            If udtStyle.Pocket2 > 0 Then
                ' A later slot inserts only if an earlier slot wrote something. With slot 1 empty
                ' and slot 2 set, slot 2 starts at row 0. Example: slots 2 and 5 active give rows
                ' 0 to 2 for slot 2 and rows 3 to 5 for slot 5.
                If bHasPart Then
                    NewRow = newTable.Rows.InsertAfter(iRowIndex)
                    iRowIndex += 1
                End If
                sLabel = "Pocket 2:"
                sData = udtStyleText.Pocket2
                AddTableCells(newTable, iRowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
                NewRow = newTable.Rows.InsertAfter(iRowIndex)
                iRowIndex += 1
                sLabel = "Pocket Height:"
                sData = RoundNum(udtSetting.PktHeight2 * udtGlobal.dUnits).ToString()
                AddTableCells(newTable, iRowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
                NewRow = newTable.Rows.InsertAfter(iRowIndex)
                iRowIndex += 1
                sLabel = "Pocket Width:"
                sData = RoundNum(udtSetting.PktWidth2 * udtGlobal.dUnits).ToString()
                AddTableCells(newTable, iRowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
                bHasPart = True
            End If
            If udtStyle.Pocket3 > 0 Then
                If bHasPart Then
                    NewRow = newTable.Rows.InsertAfter(iRowIndex)
                    iRowIndex += 1
                End If
                sLabel = "Pocket 3:"
                sData = udtStyleText.Pocket3
                AddTableCells(newTable, iRowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
                NewRow = newTable.Rows.InsertAfter(iRowIndex)
                iRowIndex += 1
                sLabel = "Pocket Height:"
                sData = RoundNum(udtSetting.PktHeight3 * udtGlobal.dUnits).ToString()
                AddTableCells(newTable, iRowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
                NewRow = newTable.Rows.InsertAfter(iRowIndex)
                iRowIndex += 1
                sLabel = "Pocket Width:"
                sData = RoundNum(udtSetting.PktWidth3 * udtGlobal.dUnits).ToString()
                AddTableCells(newTable, iRowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
                bHasPart = True
            End If
            If udtStyle.Pocket4 > 0 Then
                If bHasPart Then
                    NewRow = newTable.Rows.InsertAfter(iRowIndex)
                    iRowIndex += 1
                End If
                sLabel = "Pocket 4:"
                sData = udtStyleText.Pocket4
                AddTableCells(newTable, iRowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
                NewRow = newTable.Rows.InsertAfter(iRowIndex)
                iRowIndex += 1
                sLabel = "Pocket Height:"
                sData = RoundNum(udtSetting.PktHeight4 * udtGlobal.dUnits).ToString()
                AddTableCells(newTable, iRowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
                NewRow = newTable.Rows.InsertAfter(iRowIndex)
                iRowIndex += 1
                sLabel = "Pocket Width:"
                sData = RoundNum(udtSetting.PktWidth4 * udtGlobal.dUnits).ToString()
                AddTableCells(newTable, iRowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
                bHasPart = True
            End If
            If udtStyle.Pocket5 > 0 Then
                If bHasPart Then
                    NewRow = newTable.Rows.InsertAfter(iRowIndex)
                    iRowIndex += 1
                End If
                ' From slot 5 on, the labels read Flap instead of Pocket, while the data still
                ' comes from the Pocket5 text and the PktHeight5 and PktWidth5 settings.
                sLabel = "Flap 5:"
                sData = udtStyleText.Pocket5
                AddTableCells(newTable, iRowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
                NewRow = newTable.Rows.InsertAfter(iRowIndex)
                iRowIndex += 1
                sLabel = "Flap Height:"
                sData = RoundNum(udtSetting.PktHeight5 * udtGlobal.dUnits).ToString()
                AddTableCells(newTable, iRowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
                NewRow = newTable.Rows.InsertAfter(iRowIndex)
                iRowIndex += 1
                sLabel = "Flap Width:"
                sData = RoundNum(udtSetting.PktWidth5 * udtGlobal.dUnits).ToString()
                AddTableCells(newTable, iRowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
                bHasPart = True
            End If
            If udtStyle.Pocket6 > 0 Then
                If bHasPart Then
                    NewRow = newTable.Rows.InsertAfter(iRowIndex)
                    iRowIndex += 1
                End If
                sLabel = "Flap 6:"
                sData = udtStyleText.Pocket6
                AddTableCells(newTable, iRowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
                NewRow = newTable.Rows.InsertAfter(iRowIndex)
                iRowIndex += 1
                sLabel = "Flap Height:"
                sData = RoundNum(udtSetting.PktHeight6 * udtGlobal.dUnits).ToString()
                AddTableCells(newTable, iRowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
                NewRow = newTable.Rows.InsertAfter(iRowIndex)
                iRowIndex += 1
                sLabel = "Flap Width:"
                sData = RoundNum(udtSetting.PktWidth6 * udtGlobal.dUnits).ToString()
                AddTableCells(newTable, iRowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
                bHasPart = True
            End If
            If udtStyle.Pocket7 > 0 Then
                If bHasPart Then
                    NewRow = newTable.Rows.InsertAfter(iRowIndex)
                    iRowIndex += 1
                End If
                sLabel = "Flap 7:"
                sData = udtStyleText.Pocket7
                AddTableCells(newTable, iRowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
                NewRow = newTable.Rows.InsertAfter(iRowIndex)
                iRowIndex += 1
                sLabel = "Flap Height:"
                sData = RoundNum(udtSetting.PktHeight7 * udtGlobal.dUnits).ToString()
                AddTableCells(newTable, iRowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
                NewRow = newTable.Rows.InsertAfter(iRowIndex)
                iRowIndex += 1
                sLabel = "Flap Width:"
                sData = RoundNum(udtSetting.PktWidth7 * udtGlobal.dUnits).ToString()
                AddTableCells(newTable, iRowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
                bHasPart = True
            End If
            If udtStyle.Pocket8 > 0 Then
                If bHasPart Then
                    NewRow = newTable.Rows.InsertAfter(iRowIndex)
                    iRowIndex += 1
                End If
                sLabel = "Flap 8:"
                sData = udtStyleText.Pocket8
                AddTableCells(newTable, iRowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
                NewRow = newTable.Rows.InsertAfter(iRowIndex)
                iRowIndex += 1
                sLabel = "Flap Height:"
                sData = RoundNum(udtSetting.PktHeight8 * udtGlobal.dUnits).ToString()
                AddTableCells(newTable, iRowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
                NewRow = newTable.Rows.InsertAfter(iRowIndex)
                iRowIndex += 1
                sLabel = "Flap Width:"
                sData = RoundNum(udtSetting.PktWidth8 * udtGlobal.dUnits).ToString()
                AddTableCells(newTable, iRowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
                bHasPart = True
            End If
            'Add the 'Integrated Pocket' step (if appropriate)
            If udtStyle.LPocket > 0 Then
                ' The integrated pocket comes after the slots. When slot rows exist and dividers
                ' are enabled, a dashed divider row styled TableCellDividerStyle in both cells
                ' goes first, then a fresh row for the style. With no slot rows, no divider is
                ' added and the style takes row 0.
                If bHasPart Then
                    If udtGuideText.IncludeImageDividers Then
                        NewRow = newTable.Rows.InsertAfter(iRowIndex)
                        iRowIndex += 1
                        sLabel = "-----"
                        sData = "------"
                        AddTableCells(newTable, iRowIndex, "TableCellDividerStyle", "TableCellDividerStyle", sLabel, sData)
                    End If
                    NewRow = newTable.Rows.InsertAfter(iRowIndex)
                    iRowIndex += 1
                End If
                sLabel = "Integrated Pocket Style:"
                sData = udtStyleText.LPocket
                ' The style row shows the integrated pocket text itself; the measurement rows
                ' below are chosen by matching that same text.
                AddTableCells(newTable, iRowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
                ' The text must match exactly. Welt or Slash add height, opening and bag depth;
                ' Zip Pouch adds opening and bag depth; Inseam adds bag depth; Trouser, Scoop,
                ' Jeans and Western add opening, depth and bag depth. Any other text leaves only
                ' the style row.
                Select Case udtStyleText.LPocket
                    Case "Welt", "Slash"
                        NewRow = newTable.Rows.InsertAfter(iRowIndex)
                        iRowIndex += 1
                        sLabel = "Pocket Height:"
                        sData = RoundNum(udtSetting.LPocketHeight * udtGlobal.dUnits).ToString()
                        AddTableCells(newTable, iRowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
                        NewRow = newTable.Rows.InsertAfter(iRowIndex)
                        iRowIndex += 1
                        sLabel = "Pocket Opening:"
                        sData = RoundNum(udtSetting.PktOpen * udtGlobal.dUnits).ToString()
                        AddTableCells(newTable, iRowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
                        NewRow = newTable.Rows.InsertAfter(iRowIndex)
                        iRowIndex += 1
                        sLabel = "Pocket Bag Depth:"
                        sData = RoundNum(udtSetting.BagDepth * udtGlobal.dUnits).ToString()
                        AddTableCells(newTable, iRowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
                    Case "Zip Pouch"
                        NewRow = newTable.Rows.InsertAfter(iRowIndex)
                        iRowIndex += 1
                        sLabel = "Pocket Opening:"
                        sData = RoundNum(udtSetting.PktOpen * udtGlobal.dUnits).ToString()
                        AddTableCells(newTable, iRowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
                        NewRow = newTable.Rows.InsertAfter(iRowIndex)
                        iRowIndex += 1
                        sLabel = "Pocket Bag Depth:"
                        sData = RoundNum(udtSetting.BagDepth * udtGlobal.dUnits).ToString()
                        AddTableCells(newTable, iRowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
                    Case "Inseam"
                        NewRow = newTable.Rows.InsertAfter(iRowIndex)
                        iRowIndex += 1
                        sLabel = "Pocket Bag Depth:"
                        sData = RoundNum(udtSetting.BagDepth * udtGlobal.dUnits).ToString()
                        AddTableCells(newTable, iRowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
                    Case "Trouser", "Scoop", "Jeans", "Western"
                        NewRow = newTable.Rows.InsertAfter(iRowIndex)
                        iRowIndex += 1
                        sLabel = "Pocket Opening:"
                        sData = RoundNum(udtSetting.PktOpen * udtGlobal.dUnits).ToString()
                        AddTableCells(newTable, iRowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
                        NewRow = newTable.Rows.InsertAfter(iRowIndex)
                        iRowIndex += 1
                        sLabel = "Pocket Depth:"
                        sData = RoundNum(udtSetting.PktDepth * udtGlobal.dUnits).ToString()
                        AddTableCells(newTable, iRowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
                        NewRow = newTable.Rows.InsertAfter(iRowIndex)
                        iRowIndex += 1
                        sLabel = "Pocket Bag Depth:"
                        sData = RoundNum(udtSetting.BagDepth * udtGlobal.dUnits).ToString()
                        AddTableCells(newTable, iRowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
                End Select
            End If
            'Set the cell spacing and border settings
            Call newTable.BeginUpdate()
            ' Example: slots 1 and 3 active, an Inseam integrated pocket and dividers on give rows
            ' 0 to 2 and 3 to 5, a divider at 6, the style at 7 and the bag depth at 8. iRowCount
            ' is then 8, and nine rows are formatted.
            iRowCount = iRowIndex
            For iRowIndex = 0 To iRowCount
                For iColIndex = 0 To iColCount
                    tCell = newTable.Rows(iRowIndex).Cells(iColIndex)
                    Call SetTableCells(tCell, 0.3F, Color.White)
                    Call ChangeCellLineStyle(tCell, 0)
                Next
            Next
            Call newTable.EndUpdate()
        Catch exError As Exception
            Dim strMsg As String = Reflection.MethodBase.GetCurrentMethod().Name
            Call GeneralError(strMsg, exError)
        End Try
    End Sub
    ''' <summary>
    ''' Writes the upper-body table. The neckline depth rows depend on the FNeckline and BNeckline
    ''' codes. Neckline Width is always written, so every step after it inserts unconditionally,
    ''' with rows gated by giGarmentType, closure codes and style text. Up to three divider rows
    ''' separate the neckline, side-point, armhole and shoulder groups when IncludeImageDividers is
    ''' True, and Stretch Type is always the last row.
    ''' </summary>
    Friend Sub UpperSettingsTable()
        Try
            Dim iColIndex As Integer, iRowIndex As Integer, iRowCount As Integer, iColCount As Integer = 1
            Dim iTableIndex As Integer = doc.Tables.Count()
            Dim newTable As XRC.Table = doc.Tables.Create(doc.Range.End, 1, 1)
            Dim tCell As XRC.TableCell = Nothing
            Call newTable.Rows(0).Cells.Append()
            newTable = doc.Tables(iTableIndex)
            SetColumnWidth(newTable, 4.0F)
            Dim NewRow As XRC.TableRow
            Dim bHasPart As Boolean

            'Add the 'Front Neckline Depth' step (if appropriate)
            Select Case udtStyle.FNeckline
                ' The range 9 To 12 covers 9, 10, 11 and 12; these codes put Front Neckline Depth
                ' in row 0.
                Case 1, 2, 3, 5, 6, 9 To 12, 14, 16, 17, 24, 28
                    sLabel = "Front Neckline Depth:"
                    sData = RoundNum(udtSetting.FNeckDepth * udtGlobal.dUnits).ToString()
                    AddTableCells(newTable, iRowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
                    bHasPart = True
            End Select
            'Add the 'Back Neckline Depth' step (if appropriate)
            Select Case udtStyle.BNeckline
                Case 1, 2, 3, 5, 6
                    ' The back depth has its own code list and inserts only if the front depth row
                    ' was written; otherwise it takes row 0.
                    If bHasPart Then
                        NewRow = newTable.Rows.InsertAfter(iRowIndex)
                        iRowIndex += 1
                    End If
                    sLabel = "Back Neckline Depth:"
                    sData = RoundNum(udtSetting.BNeckDepth * udtGlobal.dUnits).ToString()
                    AddTableCells(newTable, iRowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
                    bHasPart = True
            End Select
            'Add the 'Neckline Width' step
            If bHasPart Then
                ' Neckline Width takes row 0 when neither depth row was added, and otherwise the
                ' next row. From here on every step inserts without testing bHasPart, which is why
                ' the flag is not updated again in this method.
                NewRow = newTable.Rows.InsertAfter(iRowIndex)
                iRowIndex += 1
            End If
            sLabel = "Neckline Width:"
            sData = RoundNum(udtSetting.NeckWidth * udtGlobal.dUnits).ToString()
            AddTableCells(newTable, iRowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
            'Add the 'Neckline Point' step
            NewRow = newTable.Rows.InsertAfter(iRowIndex)
            ' Neckline Point always directly follows Neckline Width.
            iRowIndex += 1
            sLabel = "Neckline Point:"
            sData = RoundNum(udtSetting.NeckPoint * udtGlobal.dUnits).ToString()
            AddTableCells(newTable, iRowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
            'Add the 'Side/Arm Point' step
            If udtGuideText.IncludeImageDividers = True Then
                ' A divider row is added only when the guide text asks for image dividers. It uses
                ' the dashed strings in both cells and counts as an ordinary row for the
                ' formatting loop.
                NewRow = newTable.Rows.InsertAfter(iRowIndex)
                iRowIndex += 1
                sLabel = "-----"
                sData = "------"
                AddTableCells(newTable, iRowIndex, "TableCellDividerStyle", "TableCellDividerStyle", sLabel, sData)
            End If
            ' Side/Arm, Side/Waist and Side/Hip points are always written as a group of three
            ' consecutive rows.
            NewRow = newTable.Rows.InsertAfter(iRowIndex)
            iRowIndex += 1
            sLabel = "Side/Arm Point:"
            sData = RoundNum(udtSetting.SideArmPoint * udtGlobal.dUnits).ToString()
            AddTableCells(newTable, iRowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
            'Add the 'Side/Waist Point' step
            NewRow = newTable.Rows.InsertAfter(iRowIndex)
            iRowIndex += 1
            sLabel = "Side/Waist Point:"
            sData = RoundNum(udtSetting.SideWaistPoint * udtGlobal.dUnits).ToString()
            AddTableCells(newTable, iRowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
            'Add the 'Side/Hip Point' step
            NewRow = newTable.Rows.InsertAfter(iRowIndex)
            iRowIndex += 1
            sLabel = "Side/Hip Point:"
            sData = RoundNum(udtSetting.SideHipPoint * udtGlobal.dUnits).ToString()
            AddTableCells(newTable, iRowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
            'Add the 'Armhole Depth' step
            If udtGuideText.IncludeImageDividers = True Then
                NewRow = newTable.Rows.InsertAfter(iRowIndex)
                iRowIndex += 1
                sLabel = "-----"
                sData = "------"
                AddTableCells(newTable, iRowIndex, "TableCellDividerStyle", "TableCellDividerStyle", sLabel, sData)
            End If
            ' Armhole Depth shows ArmDropSetting and is always written, after the second divider
            ' when dividers are on.
            NewRow = newTable.Rows.InsertAfter(iRowIndex)
            iRowIndex += 1
            sLabel = "Armhole Depth:"
            sData = RoundNum(udtSetting.ArmDropSetting * udtGlobal.dUnits).ToString()
            AddTableCells(newTable, iRowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
            'Add the 'Raise Waistline' step (if appropriate)
            Select Case giGarmentType
                ' Case Is = 4 matches only garment type 4, and only the Peplum upper style adds
                ' Raise Waistline there; other type-4 styles add nothing in this step.
                Case Is = 4
                    If udtStyleText.UStyle = "Peplum" Then
                        NewRow = newTable.Rows.InsertAfter(iRowIndex)
                        iRowIndex += 1
                        sLabel = "Raise Waistline:"
                        sData = RoundNum(udtSetting.RaiseWaist * udtGlobal.dUnits).ToString()
                        AddTableCells(newTable, iRowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
                    End If
                Case Is = 3, 5
                    ' Case Is = 3, 5 matches garment types 3 and 5. ULength 2, 3 or 4 shows Raise
                    ' Waistline, and any other length, 0 and 1 included, shows Blousing instead,
                    ' so exactly one of the two rows appears for these types.
                    If udtStyle.ULength = 2 Or udtStyle.ULength = 3 Or udtStyle.ULength = 4 Then
                        NewRow = newTable.Rows.InsertAfter(iRowIndex)
                        iRowIndex += 1
                        sLabel = "Raise Waistline:"
                        sData = RoundNum(udtSetting.RaiseWaist * udtGlobal.dUnits).ToString()
                        AddTableCells(newTable, iRowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
                    Else
                        NewRow = newTable.Rows.InsertAfter(iRowIndex)
                        iRowIndex += 1
                        sLabel = "Blousing:"
                        ' Blousing is converted with CInt rather than RoundNum, so it shows as a
                        ' whole number. CInt rounds halves to the nearest even integer, so 2.5
                        ' shows as 2 and 3.5 as 4.
                        sData = CInt(udtSetting.Blousing * udtGlobal.dUnits).ToString()
                        AddTableCells(newTable, iRowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
                    End If
            End Select
            'Add the 'Hip Depth' step (if appropriate)
            Select Case giGarmentType
                ' Hip Depth appears only for garment types 2, 4 and 7, after the Raise Waistline
                ' or Blousing row when one was written.
                Case 2, 4, 7
                    NewRow = newTable.Rows.InsertAfter(iRowIndex)
                    iRowIndex += 1
                    sLabel = "Hip Depth:"
                    sData = RoundNum(udtSetting.HipDepth * udtGlobal.dUnits).ToString()
                    AddTableCells(newTable, iRowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
            End Select
            If udtGuideText.IncludeImageDividers = True Then
                NewRow = newTable.Rows.InsertAfter(iRowIndex)
                iRowIndex += 1
                sLabel = "-----"
                sData = "------"
                AddTableCells(newTable, iRowIndex, "TableCellDividerStyle", "TableCellDividerStyle", sLabel, sData)
            End If
            'Add the 'Shoulder Height' step
            NewRow = newTable.Rows.InsertAfter(iRowIndex)
            iRowIndex += 1
            sLabel = "Shoulder Height:"
            sData = RoundNum(udtSetting.ShoulderHeight * udtGlobal.dUnits).ToString()
            AddTableCells(newTable, iRowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
            'Add the 'Shoulder Length' step
            NewRow = newTable.Rows.InsertAfter(iRowIndex)
            iRowIndex += 1
            sLabel = "Shoulder Length:"
            sData = RoundNum(udtSetting.ShoulderLength * udtGlobal.dUnits).ToString()
            AddTableCells(newTable, iRowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
            'Add the 'Cf Extension' and 'Cb Extension' steps (if appropriate)
            Select Case giGarmentType
                ' Garment types 3 and 5 skip both extension rows; every other type gets
                ' Cf/Extension and Cb/Extension together.
                Case 3, 5
                    'Do Nothing
                Case Else
                    NewRow = newTable.Rows.InsertAfter(iRowIndex)
                    iRowIndex += 1
                    sLabel = "Cf/Extension:"
                    sData = RoundNum(udtSetting.CfExtension * udtGlobal.dUnits).ToString()
                    AddTableCells(newTable, iRowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
                    NewRow = newTable.Rows.InsertAfter(iRowIndex)
                    iRowIndex += 1
                    sLabel = "Cb/Extension"
                    sData = RoundNum(udtSetting.CbExtension * udtGlobal.dUnits).ToString()
                    AddTableCells(newTable, iRowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
            End Select
            'Add the 'Button Size' step (if appropriate)
            Select Case udtStyle.UClosure
                ' At most one Button Size row is written: UClosure 1, 2 or 7 adds it, and
                ' otherwise a BClosure of 3 adds it.
                Case 1, 2, 7
                    NewRow = newTable.Rows.InsertAfter(iRowIndex)
                    iRowIndex += 1
                    sLabel = "Button Size:"
                    sData = RoundNum(udtSetting.ButtonWidth * udtGlobal.dUnits).ToString()
                    AddTableCells(newTable, iRowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
                Case Else
                    Select Case udtStyle.BClosure
                        Case 3
                            NewRow = newTable.Rows.InsertAfter(iRowIndex)
                            iRowIndex += 1
                            sLabel = "Button Size:"
                            sData = RoundNum(udtSetting.ButtonWidth * udtGlobal.dUnits).ToString()
                            AddTableCells(newTable, iRowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
                    End Select
            End Select
            'Add the 'Zipper Type' step (if appropriate)
            If udtStyle.UClosure = 3 Or udtStyle.UClosure = 5 Or udtStyle.BClosure = 1 Then
                ' Zipper Type is tested separately from Button Size, so UClosure 1 together with
                ' BClosure 1 shows both a button row and a zipper row. The text comes from
                ' GetZipperType rather than from a setting.
                NewRow = newTable.Rows.InsertAfter(iRowIndex)
                iRowIndex += 1
                sLabel = "Zipper Type:"
                sData = GetZipperType()
                AddTableCells(newTable, iRowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If
            'Add the 'Waist Depth' steps
            If giGarmentType = 3 Then
                ' The waist depth rows appear only for garment type 3, each one independently when
                ' its waist-style code is above 1; codes 0 and 1 show nothing.
                If udtStyle.FWaistStyle > 1 Then
                    NewRow = newTable.Rows.InsertAfter(iRowIndex)
                    iRowIndex += 1
                    sLabel = "Cf/Waist Depth:"
                    sData = RoundNum(udtSetting.CfWaistDepth * udtGlobal.dUnits).ToString()
                    AddTableCells(newTable, iRowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
                End If
                If udtStyle.BWaistStyle > 1 Then
                    NewRow = newTable.Rows.InsertAfter(iRowIndex)
                    iRowIndex += 1
                    sLabel = "Cb/Waist Depth:"
                    sData = RoundNum(udtSetting.CbWaistDepth * udtGlobal.dUnits).ToString()
                    AddTableCells(newTable, iRowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
                End If
            End If
            'Add the 'CB Neck to Hem Length' step (if appropriate)
            Select Case giGarmentType
                Case 3, 5
                    'Do Nothing
                Case Else
                    ' iFinLength is refreshed here from GetSkirtSummaryFinishedLength, and the
                    ' shown length adds the udtMeas.Cb measurement before scaling and CInt.
                    ' Example: FinLength 25 with no hemline treatment, Cb 16 and a factor of 1
                    ' give 41.
                    iFinLength = GetSkirtSummaryFinishedLength()
                    NewRow = newTable.Rows.InsertAfter(iRowIndex)
                    iRowIndex += 1
                    sLabel = "CB Neck to Hem Length:"
                    sData = CInt((iFinLength + udtMeas.Cb) * udtGlobal.dUnits).ToString()
                    AddTableCells(newTable, iRowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
            End Select
            'Add the 'Hemline Flare' and 'Hemline Flare Depth' steps (if appropriate)
            If udtStyle.HemlineSweep = 2 Then
                ' HemlineSweep 2 adds the flare and flare depth rows together; any other sweep
                ' code adds neither.
                NewRow = newTable.Rows.InsertAfter(iRowIndex)
                iRowIndex += 1
                sLabel = "Hemline Flare:"
                sData = RoundNum(udtSetting.HemFlare * udtGlobal.dUnits).ToString()
                AddTableCells(newTable, iRowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
                NewRow = newTable.Rows.InsertAfter(iRowIndex)
                iRowIndex += 1
                sLabel = "Hemline Flare Depth:"
                sData = RoundNum(udtSetting.FlareDepth * udtGlobal.dUnits).ToString()
                AddTableCells(newTable, iRowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If
            'Add the 'Crotch Width' step (if appropriate)
            Select Case udtStyleText.UStyle
                ' Crotch Width is added only for the two leotard style names, matched exactly.
                Case "Leotard", "Skirted Leotard"
                    NewRow = newTable.Rows.InsertAfter(iRowIndex)
                    iRowIndex += 1
                    sLabel = "Crotch Width:"
                    sData = RoundNum(udtSetting.CrotchWidth * udtGlobal.dUnits).ToString()
                    AddTableCells(newTable, iRowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
            End Select
            'Add the stretch type
            NewRow = newTable.Rows.InsertAfter(iRowIndex)
            ' Stretch Type is unconditional and always last; its value is the StretchFactor text,
            ' shown without scaling.
            iRowIndex += 1
            sLabel = "Stretch Type:"
            sData = udtStyleText.StretchFactor
            AddTableCells(newTable, iRowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
            'Set the cell spacing and border settings
            Call newTable.BeginUpdate()
            ' Example: garment type 5 with ULength 1 and all three dividers on, no neck depths and
            ' no other options gives Neckline Width 0 and Point 1, divider 2, side points 3 to 5,
            ' divider 6, Armhole 7, Blousing 8, divider 9, shoulders 10 and 11, and Stretch Type
            ' 12.
            iRowCount = iRowIndex
            For iRowIndex = 0 To iRowCount
                For iColIndex = 0 To iColCount
                    tCell = newTable.Rows(iRowIndex).Cells(iColIndex)
                    Call SetTableCells(tCell, 0.3F, Color.White)
                    Call ChangeCellLineStyle(tCell, 0)
                Next
            Next
            Call newTable.EndUpdate()
        Catch exError As Exception
            Dim strMsg As String = Reflection.MethodBase.GetCurrentMethod().Name
            Call GeneralError(strMsg, exError)
        End Try
    End Sub
    ''' <summary>
    ''' Writes the pants table. Thirteen rows, Sideseam Movement to Back Dart Position, are always
    ''' written at rows 0 to 12, so no bHasPart flag is needed. Later rows come from closure, leg
    ''' style, dart, waist, gusset and hemline tests. Inseam Length, Knee Width, Knee Depth and
    ''' Waistline Width are always present, so with no optional row the table ends at Waistline
    ''' Width with iRowIndex 16.
    ''' </summary>
    Friend Sub PantsSettingsTable()
        Try
            Dim iColIndex As Integer, iRowIndex As Integer, iRowCount As Integer, iColCount As Integer = 1
            Dim iTableIndex As Integer = doc.Tables.Count()
            Dim newTable As XRC.Table = doc.Tables.Create(doc.Range.End, 1, 1)
            Dim tCell As XRC.TableCell = Nothing
            Call newTable.Rows(0).Cells.Append()
            newTable = doc.Tables(iTableIndex)
            SetColumnWidth(newTable, 4.0F)
            Dim NewRow As XRC.TableRow

            'Add the 'Side Seam Movement' step
            sLabel = "Sideseam Movement:"
            sData = RoundNum(udtSetting.SSMove * udtGlobal.dUnits).ToString()
            ' Sideseam Movement always fills row 0, so every later step in this method inserts
            ' before writing.
            AddTableCells(newTable, iRowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
            'Add the 'Cf Waist Drop' step
            NewRow = newTable.Rows.InsertAfter(iRowIndex)
            iRowIndex += 1
            sLabel = "Center Front Waist Drop:"
            sData = RoundNum(udtSetting.CfDrop * udtGlobal.dUnits).ToString()
            AddTableCells(newTable, iRowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
            'Add the 'CB Waist Drop' step
            NewRow = newTable.Rows.InsertAfter(iRowIndex)
            iRowIndex += 1
            sLabel = "Center Back Waist Drop:"
            sData = RoundNum(udtSetting.CbDrop * udtGlobal.dUnits).ToString()
            AddTableCells(newTable, iRowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
            'Add the 'Ss Waist Drop' step
            NewRow = newTable.Rows.InsertAfter(iRowIndex)
            iRowIndex += 1
            sLabel = "Sideseam Waist Drop:"
            sData = RoundNum(udtSetting.SsDrop * udtGlobal.dUnits).ToString()
            AddTableCells(newTable, iRowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
            'Add the 'Fcrotch Extension' step
            NewRow = newTable.Rows.InsertAfter(iRowIndex)
            iRowIndex += 1
            sLabel = "Front Crotch Extension:"
            ' Both crotch extensions are always shown, front first; the jumpsuit table opens with
            ' the same two rows.
            sData = RoundNum(udtSetting.FCrotchExt * udtGlobal.dUnits).ToString()
            AddTableCells(newTable, iRowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
            'Add the 'BCrotch Extension' step
            NewRow = newTable.Rows.InsertAfter(iRowIndex)
            iRowIndex += 1
            sLabel = "Back Crotch Extension:"
            sData = RoundNum(udtSetting.BCrotchExt * udtGlobal.dUnits).ToString()
            AddTableCells(newTable, iRowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
            'Add the 'Low Waist' step
            NewRow = newTable.Rows.InsertAfter(iRowIndex)
            iRowIndex += 1
            sLabel = "Pant Waist Circumference:"
            sData = RoundNum(udtSetting.LowWaist * udtGlobal.dUnits).ToString()
            AddTableCells(newTable, iRowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
            'Add the 'Hip Shape' step
            NewRow = newTable.Rows.InsertAfter(iRowIndex)
            iRowIndex += 1
            sLabel = "Hip Shape:"
            sData = RoundNum(udtSetting.HipShape * udtGlobal.dUnits).ToString()
            AddTableCells(newTable, iRowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
            'Add the 'Hip Depth' step
            NewRow = newTable.Rows.InsertAfter(iRowIndex)
            iRowIndex += 1
            sLabel = "Hip Depth:"
            sData = RoundNum(udtSetting.HipDepth * udtGlobal.dUnits).ToString()
            AddTableCells(newTable, iRowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
            'Add the 'Front Dart Length' step
            NewRow = newTable.Rows.InsertAfter(iRowIndex)
            iRowIndex += 1
            sLabel = "Front Dart Length:"
            sData = RoundNum(udtSetting.LFDartLength * udtGlobal.dUnits).ToString()
            AddTableCells(newTable, iRowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
            'Add the 'Back Dart Length' step
            NewRow = newTable.Rows.InsertAfter(iRowIndex)
            iRowIndex += 1
            sLabel = "Back Dart Length:"
            sData = RoundNum(udtSetting.LBDartLength * udtGlobal.dUnits).ToString()
            AddTableCells(newTable, iRowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
            'Add the 'Front Dart Position' step
            NewRow = newTable.Rows.InsertAfter(iRowIndex)
            iRowIndex += 1
            sLabel = "Front Dart Position:"
            sData = RoundNum(udtSetting.FDartPosition * udtGlobal.dUnits).ToString()
            AddTableCells(newTable, iRowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
            'Add the 'Back Dart Position' step
            NewRow = newTable.Rows.InsertAfter(iRowIndex)
            iRowIndex += 1
            sLabel = "Back Dart Position:"
            sData = RoundNum(udtSetting.BDartPosition * udtGlobal.dUnits).ToString()
            AddTableCells(newTable, iRowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
            'Add the 'Zipper Type' step (if appropriate)
            If udtStyle.LClosure = 3 Or udtStyle.LClosure = 5 Or udtStyle.LClosure = 4 Then
                ' LClosure 3, 4 or 5 adds Zipper Type, whose text comes from GetZipperType.
                NewRow = newTable.Rows.InsertAfter(iRowIndex)
                iRowIndex += 1
                sLabel = "Zipper Type:"
                sData = GetZipperType()
                AddTableCells(newTable, iRowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If
            'Add the 'Inseam Length' step
            NewRow = newTable.Rows.InsertAfter(iRowIndex)
            iRowIndex += 1
            sLabel = "Inseam Length:"
            ' Inseam Length uses CInt, so it shows as a whole number rounded half to even: 30.5
            ' shows as 30 and 31.5 as 32.
            sData = CInt(udtSetting.PantsFinLength * udtGlobal.dUnits).ToString()
            AddTableCells(newTable, iRowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
            'Add the 'Hem Circumference' step (if appropriate)
            If udtStyle.PantLegStyle = 2 Or udtStyle.PantLegStyle = 1 Then
                ' Leg styles 1 and 2 show Hem Circumference, and 3 and 5 show Hemline Flare below;
                ' any other style, 4 included, shows neither.
                NewRow = newTable.Rows.InsertAfter(iRowIndex)
                iRowIndex += 1
                sLabel = "Hem Circumference:"
                sData = RoundNum(udtSetting.PantHemCir * udtGlobal.dUnits).ToString()
                AddTableCells(newTable, iRowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If
            'Add the 'Pant Flare' step (if appropriate)
            If udtStyle.PantLegStyle = 3 Or udtStyle.PantLegStyle = 5 Then
                NewRow = newTable.Rows.InsertAfter(iRowIndex)
                iRowIndex += 1
                sLabel = "Hemline Flare:"
                ' Pant flare is converted with CInt, so it is a whole number like the inseam.
                sData = CInt(udtSetting.PantFlare * udtGlobal.dUnits).ToString()
                AddTableCells(newTable, iRowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If
            'Add the 'Knee Width' step
            NewRow = newTable.Rows.InsertAfter(iRowIndex)
            ' The Knee Width label shows the KneeCir setting; the knee rows are always written,
            ' after any hem or flare row.
            iRowIndex += 1
            sLabel = "Knee Width:"
            sData = RoundNum(udtSetting.KneeCir * udtGlobal.dUnits).ToString()
            AddTableCells(newTable, iRowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
            'Add the 'Knee Depth' step
            NewRow = newTable.Rows.InsertAfter(iRowIndex)
            iRowIndex += 1
            sLabel = "Knee Depth:"
            sData = RoundNum(udtSetting.KneeDepth * udtGlobal.dUnits).ToString()
            AddTableCells(newTable, iRowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
            'Add the 'Panel Width' step (if appropriate)
            Select Case udtStyleText.LStyle
                ' Panel Width appears only for the exact LStyle text Side Panel and is converted
                ' with CInt.
                Case "Side Panel"
                    NewRow = newTable.Rows.InsertAfter(iRowIndex)
                    iRowIndex += 1
                    sLabel = "Panel Width:"
                    sData = CInt(udtSetting.PantPanelWidth * udtGlobal.dUnits).ToString()
                    AddTableCells(newTable, iRowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
            End Select
            'Add the 'Pleat Width' step (if appropriate)
            If udtStyle.LDarts = 2 Or udtStyle.LDarts = 3 Then
                ' LDarts 2 or 3 adds Pleat Width from the same PleatWidth setting the skirt tables
                ' show.
                NewRow = newTable.Rows.InsertAfter(iRowIndex)
                iRowIndex += 1
                sLabel = "Pleat Width:"
                sData = RoundNum(udtSetting.PleatWidth * udtGlobal.dUnits).ToString()
                AddTableCells(newTable, iRowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If
            'Add the 'Waistband Width' step
            NewRow = newTable.Rows.InsertAfter(iRowIndex)
            iRowIndex += 1
            ' The row is labelled Waistline Width but shows WaistbandWidth, and it is always
            ' written.
            sLabel = "Waistline Width:"
            sData = RoundNum(udtSetting.WaistbandWidth * udtGlobal.dUnits).ToString()
            AddTableCells(newTable, iRowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
            'Add the 'YokeDepth' step (if appropriate)
            If udtStyle.LWaist = 9 Then
                ' LWaist 9 adds Yoke Depth from the front yoke setting FYokeDepth.
                NewRow = newTable.Rows.InsertAfter(iRowIndex)
                iRowIndex += 1
                sLabel = "Yoke Depth:"
                sData = RoundNum(udtSetting.FYokeDepth * udtGlobal.dUnits).ToString()
                AddTableCells(newTable, iRowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If
            'Add the 'Crotch Gusset' step (if appropriate)
            If udtStyle.PantGusset = True Then
                NewRow = newTable.Rows.InsertAfter(iRowIndex)
                iRowIndex += 1
                sLabel = "Crotch Gusset:"
                sData = "Yes"
                AddTableCells(newTable, iRowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If
            'Add the 'Pant Cuff Width' step (if appropriate)
            If udtStyleText.PantsHemline = "Cuffs" Then
                ' The three hemline text tests compare udtStyleText.PantsHemline with different
                ' words, so at most one of the Cuffs, Ruffles and Godets blocks runs.
                NewRow = newTable.Rows.InsertAfter(iRowIndex)
                iRowIndex += 1
                sLabel = "Pant Cuff Width:"
                sData = RoundNum(udtSetting.PantCuffWidth * udtGlobal.dUnits).ToString()
                AddTableCells(newTable, iRowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If
            'Add the 'Hemline Width' and 'Ruffle Gathers' steps (if appropriate)
            If udtStyleText.PantsHemline = "Ruffles" Then
                NewRow = newTable.Rows.InsertAfter(iRowIndex)
                iRowIndex += 1
                sLabel = "Hemline Width:"
                sData = RoundNum(udtSetting.RuffleWidth * udtGlobal.dUnits).ToString()
                AddTableCells(newTable, iRowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
                NewRow = newTable.Rows.InsertAfter(iRowIndex)
                iRowIndex += 1
                sLabel = "Ruffle Gathers:"
                sData = RoundNum(udtSetting.RuffleGathers * udtGlobal.dUnits).ToString()
                AddTableCells(newTable, iRowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If
            'Add the 'Godets' steps
            If udtStyleText.PantsHemline = "Godets" Then
                NewRow = newTable.Rows.InsertAfter(iRowIndex)
                iRowIndex += 1
                sLabel = "Godet Height:"
                sData = RoundNum(udtSetting.GodetHeight * udtGlobal.dUnits).ToString()
                AddTableCells(newTable, iRowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
                NewRow = newTable.Rows.InsertAfter(iRowIndex)
                iRowIndex += 1
                sLabel = "Godet Width:"
                sData = RoundNum(udtSetting.GodetWidth * udtGlobal.dUnits).ToString()
                AddTableCells(newTable, iRowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If
            'Add the 'Hemline Width' step
            Select Case udtStyle.PantsHemline
                Case 2, 4, 7, 8, 9, 10, 11
                    ' This test reads the numeric udtStyle.PantsHemline code rather than the text.
                    ' It adds a Hemline Width row from RuffleWidth for codes 2, 4 and 7 to 11,
                    ' without consulting the text tests above.
                    NewRow = newTable.Rows.InsertAfter(iRowIndex)
                    iRowIndex += 1
                    sLabel = "Hemline Width:"
                    sData = RoundNum(udtSetting.RuffleWidth * udtGlobal.dUnits).ToString()
                    AddTableCells(newTable, iRowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
            End Select
            'Set the cell spacing and border settings
            Call newTable.BeginUpdate()
            ' Example: a zipper closure, leg style 3, Cuffs and a numeric hemline code outside the
            ' list give Zipper 13, Inseam 14, Flare 15, Knee rows 16 and 17, Waistline 18 and Cuff
            ' 19, so iRowCount is 19.
            iRowCount = iRowIndex
            For iRowIndex = 0 To iRowCount
                For iColIndex = 0 To iColCount
                    tCell = newTable.Rows(iRowIndex).Cells(iColIndex)
                    Call SetTableCells(tCell, 0.3F, Color.White)
                    Call ChangeCellLineStyle(tCell, 0)
                Next
            Next
            Call newTable.EndUpdate()
        Catch exError As Exception
            Dim strMsg As String = Reflection.MethodBase.GetCurrentMethod().Name
            Call GeneralError(strMsg, exError)
        End Try
    End Sub
    ''' <summary>
    ''' Writes the pants part of a jumpsuit table. The fixed list is shorter than in
    ''' PantsSettingsTable: the two crotch extensions at rows 0 and 1, then Hip Shape, Hip Depth,
    ''' Inseam Length and the knee rows, with no waist drop, dart, waistline or closure rows. Leg
    ''' style 5 shows Hem Circumference here, only style 3 shows Hemline Flare, and the flare row
    ''' comes after the knee rows instead of before them.
    ''' </summary>
    Friend Sub JumpsuitPantsSettingsTable()
        Try
            Dim iColIndex As Integer, iRowIndex As Integer, iRowCount As Integer, iColCount As Integer = 1
            Dim iTableIndex As Integer = doc.Tables.Count()
            Dim newTable As XRC.Table = doc.Tables.Create(doc.Range.End, 1, 1)
            Dim tCell As XRC.TableCell = Nothing
            Call newTable.Rows(0).Cells.Append()
            newTable = doc.Tables(iTableIndex)
            SetColumnWidth(newTable, 4.0F)
            Dim NewRow As XRC.TableRow

            'Add the 'Fcrotch Extension' step
            sLabel = "Front Crotch Extension:"
            sData = RoundNum(udtSetting.FCrotchExt * udtGlobal.dUnits).ToString()
            ' Front Crotch Extension always takes row 0, so every later step inserts first.
            AddTableCells(newTable, iRowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
            'Add the 'BCrotch Extension' step
            NewRow = newTable.Rows.InsertAfter(iRowIndex)
            iRowIndex += 1
            sLabel = "Back Crotch Extension:"
            sData = RoundNum(udtSetting.BCrotchExt * udtGlobal.dUnits).ToString()
            AddTableCells(newTable, iRowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
            'Add the 'Hip Shape' step
            NewRow = newTable.Rows.InsertAfter(iRowIndex)
            iRowIndex += 1
            sLabel = "Hip Shape:"
            sData = RoundNum(udtSetting.HipShape * udtGlobal.dUnits).ToString()
            AddTableCells(newTable, iRowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
            'Add the 'Hip Depth' step
            NewRow = newTable.Rows.InsertAfter(iRowIndex)
            iRowIndex += 1
            sLabel = "Hip Depth:"
            sData = RoundNum(udtSetting.HipDepth * udtGlobal.dUnits).ToString()
            AddTableCells(newTable, iRowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
            'Add the 'Inseam Length' step
            NewRow = newTable.Rows.InsertAfter(iRowIndex)
            iRowIndex += 1
            sLabel = "Inseam Length:"
            ' Inseam is converted with CInt and shows as a whole number, as in the pants table.
            sData = CInt(udtSetting.PantsFinLength * udtGlobal.dUnits).ToString()
            AddTableCells(newTable, iRowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
            'Add the 'Hem Circumference' step (if appropriate)
            If udtStyle.PantLegStyle = 2 Or udtStyle.PantLegStyle = 1 Or udtStyle.PantLegStyle = 5 Then
                ' Leg styles 1, 2 and 5 show Hem Circumference, style 3 shows Hemline Flare after
                ' the knee rows, and style 4 shows neither.
                NewRow = newTable.Rows.InsertAfter(iRowIndex)
                iRowIndex += 1
                sLabel = "Hem Circumference:"
                sData = RoundNum(udtSetting.PantHemCir * udtGlobal.dUnits).ToString()
                AddTableCells(newTable, iRowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If
            'Add the 'Knee Width' step
            NewRow = newTable.Rows.InsertAfter(iRowIndex)
            iRowIndex += 1
            sLabel = "Knee Width:"
            sData = RoundNum(udtSetting.KneeCir * udtGlobal.dUnits).ToString()
            AddTableCells(newTable, iRowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
            'Add the 'Knee Depth' step
            NewRow = newTable.Rows.InsertAfter(iRowIndex)
            iRowIndex += 1
            sLabel = "Knee Depth:"
            sData = RoundNum(udtSetting.KneeDepth * udtGlobal.dUnits).ToString()
            AddTableCells(newTable, iRowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
            'Add the 'Pant Flare' step (if appropriate)
            If udtStyle.PantLegStyle = 3 Then
                NewRow = newTable.Rows.InsertAfter(iRowIndex)
                iRowIndex += 1
                sLabel = "Hemline Flare:"
                sData = CInt(udtSetting.PantFlare * udtGlobal.dUnits).ToString()
                AddTableCells(newTable, iRowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            'Add the 'Pant Cuff Width' step (if appropriate)
            If udtStyleText.PantsHemline = "Cuffs" Then
                ' The Cuffs, Ruffles and Godets blocks test the same text against different words,
                ' so at most one of them runs.
                NewRow = newTable.Rows.InsertAfter(iRowIndex)
                iRowIndex += 1
                sLabel = "Pant Cuff Width:"
                sData = RoundNum(udtSetting.PantCuffWidth * udtGlobal.dUnits).ToString()
                AddTableCells(newTable, iRowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If
            'Add the 'Hemline Width' and 'Ruffle Gathers' steps (if appropriate)
            If udtStyleText.PantsHemline = "Ruffles" Then
                NewRow = newTable.Rows.InsertAfter(iRowIndex)
                iRowIndex += 1
                sLabel = "Hemline Width:"
                sData = RoundNum(udtSetting.RuffleWidth * udtGlobal.dUnits).ToString()
                AddTableCells(newTable, iRowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
                NewRow = newTable.Rows.InsertAfter(iRowIndex)
                iRowIndex += 1
                sLabel = "Ruffle Gathers:"
                sData = RoundNum(udtSetting.RuffleGathers * udtGlobal.dUnits).ToString()
                AddTableCells(newTable, iRowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If
            'Add the 'Godets' steps
            If udtStyleText.PantsHemline = "Godets" Then
                NewRow = newTable.Rows.InsertAfter(iRowIndex)
                iRowIndex += 1
                sLabel = "Godet Height:"
                sData = RoundNum(udtSetting.GodetHeight * udtGlobal.dUnits).ToString()
                AddTableCells(newTable, iRowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
                NewRow = newTable.Rows.InsertAfter(iRowIndex)
                iRowIndex += 1
                sLabel = "Godet Width:"
                sData = RoundNum(udtSetting.GodetWidth * udtGlobal.dUnits).ToString()
                AddTableCells(newTable, iRowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If
            'Add the 'Hemline Width' step
            Select Case udtStyle.PantsHemline
                Case 2, 4, 7, 8, 9, 10, 11
                    ' This is the same numeric hemline test as in the pants table, read from
                    ' udtStyle.PantsHemline independently of the text tests.
                    NewRow = newTable.Rows.InsertAfter(iRowIndex)
                    iRowIndex += 1
                    sLabel = "Hemline Width:"
                    sData = RoundNum(udtSetting.RuffleWidth * udtGlobal.dUnits).ToString()
                    AddTableCells(newTable, iRowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
            End Select
            'Set the cell spacing and border settings
            Call newTable.BeginUpdate()
            ' Example: leg style 5 and no hemline options give the fixed rows 0 to 4, Hem
            ' Circumference at 5 and the knee rows at 6 and 7, so iRowCount is 7.
            iRowCount = iRowIndex
            For iRowIndex = 0 To iRowCount
                For iColIndex = 0 To iColCount
                    tCell = newTable.Rows(iRowIndex).Cells(iColIndex)
                    Call SetTableCells(tCell, 0.3F, Color.White)
                    Call ChangeCellLineStyle(tCell, 0)
                Next
            Next
            Call newTable.EndUpdate()
        Catch exError As Exception
            Dim strMsg As String = Reflection.MethodBase.GetCurrentMethod().Name
            Call GeneralError(strMsg, exError)
        End Try
    End Sub
    ''' <summary>
    ''' Writes the skirt table. Dart rows come first and depend on the LWaist code, followed by a
    ''' divider when dividers are enabled. Waistline Width then takes row 0 or the next row, and
    ''' everything after it inserts unconditionally. The fixed rows cover waist circumference, hip
    ''' depth, CB waist-to-hem length, the two extensions, sideseam movement and the waist drops,
    ''' with flare, gathers, yoke, pleat and closure rows in between.
    ''' </summary>
    Friend Sub SkirtSettingsTable()
        Try
            Dim iColIndex As Integer, iRowIndex As Integer, iRowCount As Integer, iColCount As Integer = 1
            Dim iTableIndex As Integer = doc.Tables.Count()
            Dim newTable As XRC.Table = doc.Tables.Create(doc.Range.End, 1, 1)
            Dim tCell As XRC.TableCell = Nothing
            Call newTable.Rows(0).Cells.Append()
            newTable = doc.Tables(iTableIndex)
            SetColumnWidth(newTable, 4.0F)
            Dim NewRow As XRC.TableRow
            Dim bHasPart As Boolean

            'Add the dart length and dart position steps (if appropriate)
            Select Case udtStyle.LWaist
                ' LWaist 1, 2, 5, 6, 8 and 11 show all four dart rows, 4 only the front pair and 7
                ' only the back pair. Other codes show none and leave row 0 for Waistline Width.
                Case 1, 2, 5, 6, 8, 11
                    sLabel = "Front Dart Length:"
                    sData = RoundNum(udtSetting.LFDartLength * udtGlobal.dUnits).ToString()
                    AddTableCells(newTable, iRowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
                    NewRow = newTable.Rows.InsertAfter(iRowIndex)
                    iRowIndex += 1
                    sLabel = "Back Dart Length:"
                    sData = RoundNum(udtSetting.LBDartLength * udtGlobal.dUnits).ToString()
                    AddTableCells(newTable, iRowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
                    NewRow = newTable.Rows.InsertAfter(iRowIndex)
                    iRowIndex += 1
                    sLabel = "Front Dart Position:"
                    sData = RoundNum(udtSetting.FDartPosition * udtGlobal.dUnits).ToString()
                    AddTableCells(newTable, iRowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
                    NewRow = newTable.Rows.InsertAfter(iRowIndex)
                    iRowIndex += 1
                    sLabel = "Back Dart Position:"
                    sData = RoundNum(udtSetting.BDartPosition * udtGlobal.dUnits).ToString()
                    AddTableCells(newTable, iRowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
                    ' The divider that closes the dart group belongs to each dart branch, so it
                    ' appears only when dart rows exist and dividers are enabled.
                    If udtGuideText.IncludeImageDividers = True Then
                        NewRow = newTable.Rows.InsertAfter(iRowIndex)
                        iRowIndex += 1
                        sLabel = "-----"
                        sData = "------"
                        AddTableCells(newTable, iRowIndex, "TableCellDividerStyle", "TableCellDividerStyle", sLabel, sData)
                    End If
                    bHasPart = True
                Case 4
                    sLabel = "Front Dart Length:"
                    sData = RoundNum(udtSetting.LFDartLength * udtGlobal.dUnits).ToString()
                    AddTableCells(newTable, iRowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
                    NewRow = newTable.Rows.InsertAfter(iRowIndex)
                    iRowIndex += 1
                    sLabel = "Front Dart Position:"
                    sData = RoundNum(udtSetting.FDartPosition * udtGlobal.dUnits).ToString()
                    AddTableCells(newTable, iRowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
                    If udtGuideText.IncludeImageDividers = True Then
                        NewRow = newTable.Rows.InsertAfter(iRowIndex)
                        iRowIndex += 1
                        sLabel = "-----"
                        sData = "------"
                        AddTableCells(newTable, iRowIndex, "TableCellDividerStyle", "TableCellDividerStyle", sLabel, sData)
                    End If
                    bHasPart = True
                Case 7
                    sLabel = "Back Dart Length:"
                    sData = RoundNum(udtSetting.LBDartLength * udtGlobal.dUnits).ToString()
                    AddTableCells(newTable, iRowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
                    NewRow = newTable.Rows.InsertAfter(iRowIndex)
                    iRowIndex += 1
                    sLabel = "Back Dart Position:"
                    sData = RoundNum(udtSetting.BDartPosition * udtGlobal.dUnits).ToString()
                    AddTableCells(newTable, iRowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
                    If udtGuideText.IncludeImageDividers = True Then
                        NewRow = newTable.Rows.InsertAfter(iRowIndex)
                        iRowIndex += 1
                        sLabel = "-----"
                        sData = "------"
                        AddTableCells(newTable, iRowIndex, "TableCellDividerStyle", "TableCellDividerStyle", sLabel, sData)
                    End If
                    bHasPart = True
            End Select
            'Add the 'Waistline Width' step
            If bHasPart Then
                ' Waistline Width writes row 0 when no dart branch ran; after this, every row
                ' inserts first, so bHasPart is no longer consulted.
                NewRow = newTable.Rows.InsertAfter(iRowIndex)
                iRowIndex += 1
            End If
            sLabel = "Waistline Width:"
            sData = RoundNum(udtSetting.WaistbandWidth * udtGlobal.dUnits).ToString()
            AddTableCells(newTable, iRowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
            'Add the 'Low Waist' step
            NewRow = newTable.Rows.InsertAfter(iRowIndex)
            iRowIndex += 1
            ' The row labelled Waist Circumference shows the LowWaist setting; the pants table
            ' shows the same setting as Pant Waist Circumference.
            sLabel = "Waist Circumference:"
            sData = RoundNum(udtSetting.LowWaist * udtGlobal.dUnits).ToString()
            AddTableCells(newTable, iRowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
            'Add the 'Hip Depth' step
            NewRow = newTable.Rows.InsertAfter(iRowIndex)
            iRowIndex += 1
            sLabel = "Hip Depth:"
            sData = RoundNum(udtSetting.HipDepth * udtGlobal.dUnits).ToString()
            AddTableCells(newTable, iRowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
            'Add the 'Hemline Flare' and 'Flare Depth' steps (if appropriate)
            If udtStyle.HemlineSweep = 2 Then
                NewRow = newTable.Rows.InsertAfter(iRowIndex)
                iRowIndex += 1
                sLabel = "Hemline Flare:"
                ' The skirt flare rows use CInt and show whole numbers rounded half to even, while
                ' the upper and dress-skirt tables pass the same settings to RoundNum.
                sData = CInt(udtSetting.HemFlare * udtGlobal.dUnits).ToString()
                AddTableCells(newTable, iRowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
                NewRow = newTable.Rows.InsertAfter(iRowIndex)
                iRowIndex += 1
                sLabel = "Flare Depth:"
                sData = CInt(udtSetting.FlareDepth * udtGlobal.dUnits).ToString()
                AddTableCells(newTable, iRowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If
            'Add the 'Skirt Gathers' step (if appropriate)
            Select Case udtStyleText.LStyle
                Case "Gathered"
                    NewRow = newTable.Rows.InsertAfter(iRowIndex)
                    iRowIndex += 1
                    sLabel = "Skirt Gathers:"
                    sData = RoundNum(udtSetting.SkirtGathers * udtGlobal.dUnits).ToString()
                    AddTableCells(newTable, iRowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
                Case "Yoked"
                    ' A Yoked skirt adds Skirt Gathers only when its yoke text is exactly
                    ' Gathered; the dress-skirt table makes the same choice from the numeric LYoke
                    ' code 2.
                    If udtStyleText.LYoke = "Gathered" Then
                        NewRow = newTable.Rows.InsertAfter(iRowIndex)
                        iRowIndex += 1
                        sLabel = "Skirt Gathers:"
                        sData = RoundNum(udtSetting.SkirtGathers * udtGlobal.dUnits).ToString()
                        AddTableCells(newTable, iRowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
                    End If
            End Select
            'Add the 'Yoke Depth' step (if appropriate)
            If udtStyle.LWaist = 9 Then
                ' LWaist 9 adds Yoke Depth from FYokeDepth, the same code and setting the pants
                ' table uses.
                NewRow = newTable.Rows.InsertAfter(iRowIndex)
                iRowIndex += 1
                sLabel = "Yoke Depth:"
                sData = RoundNum(udtSetting.FYokeDepth * udtGlobal.dUnits).ToString()
                AddTableCells(newTable, iRowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If
            'Add the 'Pleat Width' step (if appropriate)
            Select Case udtStyleText.LStyle
                ' Pleated shows one Pleat Width converted with CInt. Knife Pleats shows the
                ' NumPleats count as plain text, then a Pleat Width passed to RoundNum.
                Case "Pleated"
                    NewRow = newTable.Rows.InsertAfter(iRowIndex)
                    iRowIndex += 1
                    sLabel = "Pleat Width:"
                    sData = CInt(udtSetting.PleatWidth * udtGlobal.dUnits).ToString()
                    AddTableCells(newTable, iRowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
                Case "Knife Pleats"
                    NewRow = newTable.Rows.InsertAfter(iRowIndex)
                    iRowIndex += 1
                    sLabel = "Number of Pleats:"
                    sData = udtStyle.NumPleats.ToString()
                    AddTableCells(newTable, iRowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
                    NewRow = newTable.Rows.InsertAfter(iRowIndex)
                    iRowIndex += 1
                    sLabel = "Pleat Width:"
                    sData = RoundNum(udtSetting.PleatWidth * udtGlobal.dUnits).ToString()
                    AddTableCells(newTable, iRowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
            End Select
            ' The box-pleat test does not look at LStyle. Or joins the three flags, so any single
            ' box pleat adds a Pleat Width row of its own.
            If udtStyle.CFBoxPleat Or udtStyle.CbBoxPleat Or udtStyle.SsBoxPleat Then
                NewRow = newTable.Rows.InsertAfter(iRowIndex)
                iRowIndex += 1
                sLabel = "Pleat Width:"
                sData = RoundNum(udtSetting.PleatWidth * udtGlobal.dUnits).ToString()
                AddTableCells(newTable, iRowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If
            'Add the 'Kick Pleat Height' step (if appropriate)
            If udtStyle.FKickPleat Or udtStyle.BKickPleat Then
                ' Either kick pleat flag, front or back, adds one Kick Pleat Height row.
                NewRow = newTable.Rows.InsertAfter(iRowIndex)
                iRowIndex += 1
                sLabel = "Kick Pleat Height:"
                sData = RoundNum(udtSetting.KickPleatHeight * udtGlobal.dUnits).ToString()
                AddTableCells(newTable, iRowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If
            'Add the 'Button Size' step
            If udtStyle.LClosure = 1 Then
                ' LClosure 1 adds Button Size, and 3, 4 or 5 add Zipper Type, so a skirt shows at
                ' most one closure row.
                NewRow = newTable.Rows.InsertAfter(iRowIndex)
                iRowIndex += 1
                sLabel = "Button Size:"
                sData = RoundNum(udtSetting.ButtonWidth * udtGlobal.dUnits).ToString()
                AddTableCells(newTable, iRowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If
            'Add the Zipper Type' step (if appropriate)
            If udtStyle.LClosure = 3 Or udtStyle.LClosure = 5 Or udtStyle.LClosure = 4 Then
                NewRow = newTable.Rows.InsertAfter(iRowIndex)
                iRowIndex += 1
                sLabel = "Zipper Type:"
                sData = GetZipperType()
                AddTableCells(newTable, iRowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If
            'Add the 'Hem Length' step
            iFinLength = GetSkirtSummaryFinishedLength()
            ' The skirt length is measured from the CB waist, so unlike the upper and dress-skirt
            ' tables it does not add udtMeas.Cb. Example: FinLength 24, a ruffle treatment with
            ' RuffleWidth 3 and a factor of 1 give iFinLength 27 and a shown length of 27.
            NewRow = newTable.Rows.InsertAfter(iRowIndex)
            iRowIndex += 1
            sLabel = "CB Waist to Hem Length:"
            sData = CInt(iFinLength * udtGlobal.dUnits).ToString()
            AddTableCells(newTable, iRowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
            'Add the 'Center Front Extension' and 'Center Back Extension' steps
            If udtGuideText.IncludeImageDividers = True Then
                ' A divider goes above the extension pair and another below it, each only when
                ' IncludeImageDividers is True.
                NewRow = newTable.Rows.InsertAfter(iRowIndex)
                iRowIndex += 1
                sLabel = "-----"
                sData = "------"
                AddTableCells(newTable, iRowIndex, "TableCellDividerStyle", "TableCellDividerStyle", sLabel, sData)
            End If
            ' Both extension rows are always written here, zero values included;
            ' DressSkirtSettingsTable writes each one only when it is above 0.
            NewRow = newTable.Rows.InsertAfter(iRowIndex)
            iRowIndex += 1
            sLabel = "Center Front Extension:"
            sData = RoundNum(udtSetting.CfExtension * udtGlobal.dUnits).ToString()
            AddTableCells(newTable, iRowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
            NewRow = newTable.Rows.InsertAfter(iRowIndex)
            iRowIndex += 1
            sLabel = "Center Back Extension:"
            sData = RoundNum(udtSetting.CbExtension * udtGlobal.dUnits).ToString()
            AddTableCells(newTable, iRowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
            If udtGuideText.IncludeImageDividers = True Then
                NewRow = newTable.Rows.InsertAfter(iRowIndex)
                iRowIndex += 1
                sLabel = "-----"
                sData = "------"
                AddTableCells(newTable, iRowIndex, "TableCellDividerStyle", "TableCellDividerStyle", sLabel, sData)
            End If
            'Add the 'Sideseam Movement' step
            NewRow = newTable.Rows.InsertAfter(iRowIndex)
            ' The last four rows, sideseam movement and the three waist drops, are always written;
            ' the same four open the pants table.
            iRowIndex += 1
            sLabel = "Sideseam Movement:"
            sData = RoundNum(udtSetting.SSMove * udtGlobal.dUnits).ToString()
            AddTableCells(newTable, iRowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
            'Add the 'Cf Waist Drop' step
            NewRow = newTable.Rows.InsertAfter(iRowIndex)
            iRowIndex += 1
            sLabel = "Center Front Waist Drop:"
            sData = RoundNum(udtSetting.CfDrop * udtGlobal.dUnits).ToString()
            AddTableCells(newTable, iRowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
            'Add the 'CB Waist Drop' step
            NewRow = newTable.Rows.InsertAfter(iRowIndex)
            iRowIndex += 1
            sLabel = "Center Back Waist Drop:"
            sData = RoundNum(udtSetting.CbDrop * udtGlobal.dUnits).ToString()
            AddTableCells(newTable, iRowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
            'Add the 'SS Waist Drop' step
            NewRow = newTable.Rows.InsertAfter(iRowIndex)
            iRowIndex += 1
            sLabel = "Sideseam Waist Drop:"
            sData = RoundNum(udtSetting.SsDrop * udtGlobal.dUnits).ToString()
            AddTableCells(newTable, iRowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
            'Set the cell spacing and border settings
            Call newTable.BeginUpdate()
            ' Example: LWaist 4 with dividers on and no optional rows gives front dart rows 0 and
            ' 1, divider 2, Waistline 3, Waist 4, Hip 5, length 6, divider 7, extensions 8 and 9,
            ' divider 10, and the last four rows at 11 to 14, so iRowCount is 14.
            iRowCount = iRowIndex
            For iRowIndex = 0 To iRowCount
                For iColIndex = 0 To iColCount
                    tCell = newTable.Rows(iRowIndex).Cells(iColIndex)
                    Call SetTableCells(tCell, 0.3F, Color.White)
                    Call ChangeCellLineStyle(tCell, 0)
                Next
            Next
            Call newTable.EndUpdate()
        Catch exError As Exception
            Dim strMsg As String = Reflection.MethodBase.GetCurrentMethod().Name
            Call GeneralError(strMsg, exError)
        End Try
    End Sub
    ''' <summary>
    ''' Writes the skirt part of a dress table. Hip Depth always fills row 0 and CB Neck to Hem
    ''' Length fills row 1, so every later step inserts directly without a bHasPart flag. The
    ''' optional rows follow from the LStyle text and code, the LYoke code, the hemline sweep, the
    ''' kick pleat flags and positive extension settings.
    ''' </summary>
    Friend Sub DressSkirtSettingsTable()
        Try
            Dim iColIndex As Integer, iRowIndex As Integer, iRowCount As Integer, iColCount As Integer = 1
            Dim iTableIndex As Integer = doc.Tables.Count()
            Dim newTable As XRC.Table = doc.Tables.Create(doc.Range.End, 1, 1)
            Dim tCell As XRC.TableCell = Nothing
            Call newTable.Rows(0).Cells.Append()
            newTable = doc.Tables(iTableIndex)
            SetColumnWidth(newTable, 4.0F)
            Dim NewRow As XRC.TableRow

            'Add the 'Hip Depth' step
            sLabel = "Hip Depth:"
            sData = RoundNum(udtSetting.HipDepth * udtGlobal.dUnits).ToString()
            ' Hip Depth is written to row 0 without an insert, as the first entry of the table.
            AddTableCells(newTable, iRowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
            'Add the 'Hem Length' step
            iFinLength = GetSkirtSummaryFinishedLength()
            ' This finished length adds the udtMeas.Cb measurement, as in the upper table;
            ' iFinLength 27 with Cb 16 and a factor of 1 shows 43.
            NewRow = newTable.Rows.InsertAfter(iRowIndex)
            iRowIndex += 1
            sLabel = "CB Neck to Hem Length:"
            sData = CInt((iFinLength + udtMeas.Cb) * udtGlobal.dUnits).ToString()
            AddTableCells(newTable, iRowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
            'Add the 'Skirt Gathers' step (if appropriate)
            Select Case udtStyleText.LStyle
                ' Only the Gathered style text adds Skirt Gathers at this point; a gathered yoke
                ' is handled after the flare rows.
                Case "Gathered"
                    NewRow = newTable.Rows.InsertAfter(iRowIndex)
                    iRowIndex += 1
                    sLabel = "Skirt Gathers:"
                    sData = RoundNum(udtSetting.SkirtGathers * udtGlobal.dUnits).ToString()
                    AddTableCells(newTable, iRowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
            End Select
            'Add the 'Hemline Flare' and 'Hemline Flare Depth' steps (if appropriate)
            If udtStyle.HemlineSweep = 2 Then
                NewRow = newTable.Rows.InsertAfter(iRowIndex)
                iRowIndex += 1
                sLabel = "Hemline Flare:"
                sData = RoundNum(udtSetting.HemFlare * udtGlobal.dUnits).ToString()
                AddTableCells(newTable, iRowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
                NewRow = newTable.Rows.InsertAfter(iRowIndex)
                iRowIndex += 1
                sLabel = "Hemline Flare Depth:"
                sData = RoundNum(udtSetting.FlareDepth * udtGlobal.dUnits).ToString()
                AddTableCells(newTable, iRowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If
            'Add the 'Skirt Gathers' step for gathered yokes (if appropriate)
            Select Case udtStyleText.LStyle
                Case "Yoked"
                    ' For a Yoked style, LYoke code 2 adds Skirt Gathers and other codes add
                    ' nothing here. The Skirt Yoke Depth row further down is added for every Yoked
                    ' style.
                    If udtStyle.LYoke = 2 Then
                        NewRow = newTable.Rows.InsertAfter(iRowIndex)
                        iRowIndex += 1
                        sLabel = "Skirt Gathers:"
                        sData = RoundNum(udtSetting.SkirtGathers * udtGlobal.dUnits).ToString()
                        AddTableCells(newTable, iRowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
                    End If
            End Select
            'Add the 'Number Of Pleats' step (if appropriate)
            If udtStyle.LStyle = 7 Then
                ' LStyle code 7 shows the pleat count and the pleat width, and codes 2 and 19 show
                ' only the width. These steps test the numeric LStyle code, while the gathers and
                ' yoke steps test the LStyle text.
                NewRow = newTable.Rows.InsertAfter(iRowIndex)
                iRowIndex += 1
                sLabel = "Number of Pleats:"
                sData = udtStyle.NumPleats.ToString()
                AddTableCells(newTable, iRowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
                NewRow = newTable.Rows.InsertAfter(iRowIndex)
                iRowIndex += 1
                sLabel = "Pleat Width:"
                sData = RoundNum(udtSetting.PleatWidth * udtGlobal.dUnits).ToString()
                AddTableCells(newTable, iRowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If
            'Add the 'Pleat Width' step (if appropriate)
            If udtStyle.LStyle = 2 Or udtStyle.LStyle = 19 Then
                NewRow = newTable.Rows.InsertAfter(iRowIndex)
                iRowIndex += 1
                sLabel = "Pleat Width:"
                sData = RoundNum(udtSetting.PleatWidth * udtGlobal.dUnits).ToString()
                AddTableCells(newTable, iRowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If
            'Add the 'Kick Pleat Height' step (if appropriate)
            If udtStyle.FKickPleat Or udtStyle.BKickPleat Then
                ' Either kick pleat flag adds a single Kick Pleat Height row, as in the skirt
                ' table.
                NewRow = newTable.Rows.InsertAfter(iRowIndex)
                iRowIndex += 1
                sLabel = "Kick Pleat Height:"
                sData = RoundNum(udtSetting.KickPleatHeight * udtGlobal.dUnits).ToString()
                AddTableCells(newTable, iRowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If
            'Add the 'Skirt Yoke Depth' step (if appropriate)
            Select Case udtStyleText.LStyle
                Case "Yoked"
                    ' Every Yoked style gets Skirt Yoke Depth from LYokeDepth, whatever its LYoke
                    ' code.
                    NewRow = newTable.Rows.InsertAfter(iRowIndex)
                    iRowIndex += 1
                    sLabel = "Skirt Yoke Depth:"
                    sData = RoundNum(udtSetting.LYokeDepth * udtGlobal.dUnits).ToString()
                    AddTableCells(newTable, iRowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
            End Select
            'Add the 'Center Front extension' and 'Center Back Extension' steps'
            If udtSetting.CfExtension > 0 Then
                ' Each extension row appears only when its setting is above 0, so zero or negative
                ' extensions are left out of the table.
                NewRow = newTable.Rows.InsertAfter(iRowIndex)
                iRowIndex += 1
                sLabel = "Center Front Extension:"
                sData = RoundNum(udtSetting.CfExtension * udtGlobal.dUnits).ToString()
                AddTableCells(newTable, iRowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If
            If udtSetting.CbExtension > 0 Then
                NewRow = newTable.Rows.InsertAfter(iRowIndex)
                iRowIndex += 1
                sLabel = "Center Back Extension:"
                sData = RoundNum(udtSetting.CbExtension * udtGlobal.dUnits).ToString()
                AddTableCells(newTable, iRowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If
            'Set the cell spacing and border settings
            Call newTable.BeginUpdate()
            ' Example: a Yoked style with LYoke 2 and no flare, pleats, kick pleats or extensions
            ' gives Hip Depth 0, length 1, Skirt Gathers 2 and Skirt Yoke Depth 3, so iRowCount is
            ' 3.
            iRowCount = iRowIndex
            For iRowIndex = 0 To iRowCount
                For iColIndex = 0 To iColCount
                    tCell = newTable.Rows(iRowIndex).Cells(iColIndex)
                    Call SetTableCells(tCell, 0.3F, Color.White)
                    Call ChangeCellLineStyle(tCell, 0)
                Next
            Next
            Call newTable.EndUpdate()
        Catch exError As Exception
            Dim strMsg As String = Reflection.MethodBase.GetCurrentMethod().Name
            Call GeneralError(strMsg, exError)
        End Try
    End Sub
    ''' <summary>
    ''' Writes the darts table from the FDarts code, the front and back torso dart counts and, for
    ''' garment types 3 and 5 with ULength 1 or 2, the waist dart counts. Any step may be skipped,
    ''' so each step that writes a row checks bHasPart first. When none applies, row 0 stays empty
    ''' and is still formatted.
    ''' </summary>
    Friend Sub DartsSettingsTable()
        Try
            Dim iColIndex As Integer, iRowIndex As Integer, iRowCount As Integer, iColCount As Integer = 1
            Dim iTableIndex As Integer = doc.Tables.Count()
            Dim newTable As XRC.Table = doc.Tables.Create(doc.Range.End, 1, 1)
            Dim tCell As XRC.TableCell = Nothing
            Call newTable.Rows(0).Cells.Append()
            newTable = doc.Tables(iTableIndex)
            SetColumnWidth(newTable, 4.0F)
            Dim NewRow As XRC.TableRow
            Dim bHasPart As Boolean

            'Add the 'Shoulder Dart Position' step
            Select Case udtStyle.FDarts
                ' FDarts 1 or 100 puts Shoulder Dart Position in row 0.
                Case 1, 100
                    sLabel = "Shoulder Dart Position:"
                    sData = RoundNum(udtSetting.ShoulderDartPos * udtGlobal.dUnits).ToString()
                    AddTableCells(newTable, iRowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
                    bHasPart = True
            End Select
            'Add the 'Upper Front Dart Length' and 'Lower Front Dart Length' steps (if appropriate)
            If udtStyle.NumFTorsoDarts > 0 Then
                ' Any positive front torso dart count adds the upper and lower front lengths; the
                ' count itself is not shown.
                If bHasPart Then
                    NewRow = newTable.Rows.InsertAfter(iRowIndex)
                    iRowIndex += 1
                End If
                sLabel = "Upper Front Dart Length:"
                sData = RoundNum(udtSetting.UFDartLength * udtGlobal.dUnits).ToString()
                AddTableCells(newTable, iRowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
                NewRow = newTable.Rows.InsertAfter(iRowIndex)
                iRowIndex += 1
                sLabel = "Lower Front Dart Length:"
                sData = RoundNum(udtSetting.LFDartLength * udtGlobal.dUnits).ToString()
                AddTableCells(newTable, iRowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
                bHasPart = True
            End If
            'Add the back dart length and position steps (if appropriate)
            If udtStyle.NumBTorsoDarts > 0 Then
                ' Back torso darts add three rows: the upper and lower lengths and the first back
                ' dart position.
                If bHasPart Then
                    NewRow = newTable.Rows.InsertAfter(iRowIndex)
                    iRowIndex += 1
                End If
                sLabel = "Upper Back Dart Length:"
                sData = RoundNum(udtSetting.UBDartLength * udtGlobal.dUnits).ToString()
                AddTableCells(newTable, iRowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
                NewRow = newTable.Rows.InsertAfter(iRowIndex)
                iRowIndex += 1
                sLabel = "Lower Back Dart Length:"
                sData = RoundNum(udtSetting.LBDartLength * udtGlobal.dUnits).ToString()
                AddTableCells(newTable, iRowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
                NewRow = newTable.Rows.InsertAfter(iRowIndex)
                iRowIndex += 1
                sLabel = "First Back Dart Position:"
                sData = RoundNum(udtSetting.BTorsoDartPosition * udtGlobal.dUnits).ToString()
                AddTableCells(newTable, iRowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
                bHasPart = True
            End If
            'Add the 'Front Dart Position' and 'Back Dart Position' steps
            Select Case giGarmentType
                ' The waist dart positions appear only for garment types 3 and 5 with ULength 1 or
                ' 2, each one when its waist dart count is positive.
                Case 3, 5
                    Select Case udtStyle.ULength
                        Case 1, 2
                            If udtStyle.NumFWaistDarts > 0 Then
                                If bHasPart Then
                                    NewRow = newTable.Rows.InsertAfter(iRowIndex)
                                    iRowIndex += 1
                                End If
                                sLabel = "Front Dart Position:"
                                sData = RoundNum(udtSetting.FDartPosition * udtGlobal.dUnits).ToString()
                                AddTableCells(newTable, iRowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
                                bHasPart = True
                            End If
                            If udtStyle.NumBWaistDarts > 0 Then
                                ' Back Dart Position leaves bHasPart unchanged because it is the
                                ' last step that can write a row.
                                If bHasPart Then
                                    NewRow = newTable.Rows.InsertAfter(iRowIndex)
                                    iRowIndex += 1
                                End If
                                sLabel = "Back Dart Position:"
                                sData = RoundNum(udtSetting.BDartPosition * udtGlobal.dUnits).ToString()
                                AddTableCells(newTable, iRowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
                            End If
                    End Select
            End Select
            'Set the cell spacing and border settings
            Call newTable.BeginUpdate()
            ' Example: FDarts 1 and a positive back torso count with no front torso darts give
            ' Shoulder Dart Position at 0 and the back rows at 1 to 3, so iRowCount is 3.
            iRowCount = iRowIndex
            For iRowIndex = 0 To iRowCount
                For iColIndex = 0 To iColCount
                    tCell = newTable.Rows(iRowIndex).Cells(iColIndex)
                    Call SetTableCells(tCell, 0.3F, Color.White)
                    Call ChangeCellLineStyle(tCell, 0)
                Next
            Next
            Call newTable.EndUpdate()
        Catch exError As Exception
            Dim strMsg As String = Reflection.MethodBase.GetCurrentMethod().Name
            Call GeneralError(strMsg, exError)
        End Try
    End Sub
    ''' <summary>
    ''' Writes the swimwear table. Seam Allowance is always row 0, and Hip Depth, Crotch Width and
    ''' Stretch Type are always present. The other rows depend on the exact BodiceStyle and UStyle
    ''' texts.
    ''' </summary>
    Friend Sub PMCSwimwearSettingsTable()
        Try
            Dim iColIndex As Integer, iRowIndex As Integer, iRowCount As Integer, iColCount As Integer = 1
            Dim iTableIndex As Integer = doc.Tables.Count()
            Dim newTable As XRC.Table = doc.Tables.Create(doc.Range.End, 1, 1)
            Dim tCell As XRC.TableCell = Nothing
            Call newTable.Rows(0).Cells.Append()
            newTable = doc.Tables(iTableIndex)
            SetColumnWidth(newTable, 4.0F)
            Dim NewRow As XRC.TableRow

            'Add the 'Seam Allowance' step
            sLabel = "Seam Allowance:"
            ' GetSeamsByUnits supplies the cell text directly, so this row does not go through
            ' RoundNum or the unit factor here.
            sData = GetSeamsByUnits()
            AddTableCells(newTable, iRowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
            'Add the 'Front and Back Neck Depth' steps (if appropriate)
            Select Case udtStyleText.BodiceStyle
                ' Tank, Halter and Flounced bodices show both neck depths. Halter is not in the
                ' shoulder list below, so it gets neck rows but no shoulder rows.
                Case "Tank", "Halter", "Flounced"
                    NewRow = newTable.Rows.InsertAfter(iRowIndex)
                    iRowIndex += 1
                    sLabel = "Front Neck Depth:"
                    sData = RoundNum(udtSetting.FNeckDepth * udtGlobal.dUnits).ToString()
                    AddTableCells(newTable, iRowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
                    NewRow = newTable.Rows.InsertAfter(iRowIndex)
                    iRowIndex += 1
                    sLabel = "Back Neck Depth:"
                    sData = RoundNum(udtSetting.BNeckDepth * udtGlobal.dUnits).ToString()
                    AddTableCells(newTable, iRowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
            End Select
            'Add the 'Shoulder Length' and 'Shoulder Height' steps (if appropriate)
            Select Case udtStyleText.BodiceStyle
                Case "Tank", "Flounced"
                    NewRow = newTable.Rows.InsertAfter(iRowIndex)
                    iRowIndex += 1
                    sLabel = "Shoulder Length:"
                    sData = RoundNum(udtSetting.ShoulderLength * udtGlobal.dUnits).ToString()
                    AddTableCells(newTable, iRowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
                    NewRow = newTable.Rows.InsertAfter(iRowIndex)
                    iRowIndex += 1
                    sLabel = "Shoulder Height:"
                    sData = RoundNum(udtSetting.ShoulderHeight * udtGlobal.dUnits).ToString()
                    AddTableCells(newTable, iRowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
            End Select
            'Add the 'Hip Depth' and 'Crotch Width' steps
            NewRow = newTable.Rows.InsertAfter(iRowIndex)
            iRowIndex += 1
            sLabel = "Hip Depth:"
            sData = RoundNum(udtSetting.HipDepth * udtGlobal.dUnits).ToString()
            AddTableCells(newTable, iRowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
            NewRow = newTable.Rows.InsertAfter(iRowIndex)
            iRowIndex += 1
            sLabel = "Crotch Width:"
            sData = RoundNum(udtSetting.CrotchWidth * udtGlobal.dUnits).ToString()
            AddTableCells(newTable, iRowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
            'Add the 'Strap Width' step (if appropriate)
            Select Case udtStyleText.BodiceStyle
                ' Strap Width appears only for the Bandeau bodice text, after Crotch Width.
                Case "Bandeau"
                    NewRow = newTable.Rows.InsertAfter(iRowIndex)
                    iRowIndex += 1
                    sLabel = "Strap Width:"
                    sData = RoundNum(udtSetting.StrapWidth * udtGlobal.dUnits).ToString()
                    AddTableCells(newTable, iRowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
            End Select
            'Add the 'Stretch Type' step
            NewRow = newTable.Rows.InsertAfter(iRowIndex)
            iRowIndex += 1
            sLabel = "Stretch Type:"
            sData = udtStyleText.StretchFactor
            AddTableCells(newTable, iRowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
            'Add the 'Panty Stretch' step (if appropriate)
            Select Case udtStyleText.UStyle
                ' The Panty Stretch text appears only for the Bikini and Tankini upper styles and
                ' always follows Stretch Type.
                Case "Bikini", "Tankini"
                    NewRow = newTable.Rows.InsertAfter(iRowIndex)
                    iRowIndex += 1
                    sLabel = "Panty Stretch:"
                    sData = udtStyleText.PantyStretch
                    AddTableCells(newTable, iRowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
            End Select
            'Set the cell spacing and border settings
            Call newTable.BeginUpdate()
            ' Example: a Halter bodice with the Bikini style gives Seam Allowance 0, neck depths 1
            ' and 2, Hip Depth 3, Crotch Width 4, Stretch Type 5 and Panty Stretch 6, so iRowCount
            ' is 6.
            iRowCount = iRowIndex
            For iRowIndex = 0 To iRowCount
                For iColIndex = 0 To iColCount
                    tCell = newTable.Rows(iRowIndex).Cells(iColIndex)
                    Call SetTableCells(tCell, 0.3F, Color.White)
                    Call ChangeCellLineStyle(tCell, 0)
                Next
            Next
            Call newTable.EndUpdate()
        Catch exError As Exception
            Dim strMsg As String = Reflection.MethodBase.GetCurrentMethod().Name
            Call GeneralError(strMsg, exError)
        End Try
    End Sub
    ''' <summary>
    ''' Writes the seams and ease table from giGarmentType and the UStyle text. Seam Allowance
    ''' always fills row 0. Types other than 1 and 12 add hem, facing and an optional divider, and
    ''' types other than 9 and 12 add the ease rows, so garment type 12 gets only the seam row.
    ''' </summary>
    Friend Sub SeamsAndEaseTable()
        Try
            Dim iColIndex As Integer, iRowIndex As Integer, iRowCount As Integer, iColCount As Integer = 1
            Dim iTableIndex As Integer = doc.Tables.Count()
            Dim newTable As XRC.Table = doc.Tables.Create(doc.Range.End, 1, 1)
            Dim tCell As XRC.TableCell = Nothing
            Call newTable.Rows(0).Cells.Append()
            newTable = doc.Tables(iTableIndex)
            SetColumnWidth(newTable, 4.0F)
            Dim NewRow As XRC.TableRow

            'Add the 'Seam Allowance' and general step
            Select Case giGarmentType
                ' Both branches write the same Seam Allowance row to row 0; only the Case Else
                ' goes on to the hem, facing and divider rows.
                Case 1, 12
                    sLabel = "Seam Allowance:"
                    sData = GetSeamsByUnits()
                    AddTableCells(newTable, iRowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
                Case Else
                    sLabel = "Seam Allowance:"
                    sData = GetSeamsByUnits()
                    AddTableCells(newTable, iRowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
                    'Add the 'Hem Allowance' step
                    NewRow = newTable.Rows.InsertAfter(iRowIndex)
                    iRowIndex += 1
                    sLabel = "Hem Allowance:"
                    sData = RoundNum(udtSetting.HemWidth * udtGlobal.dUnits).ToString()
                    AddTableCells(newTable, iRowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
                    'Add the 'Facing Width' step
                    NewRow = newTable.Rows.InsertAfter(iRowIndex)
                    iRowIndex += 1
                    sLabel = "Facing Width:"
                    sData = RoundNum(udtSetting.FacingWidth * udtGlobal.dUnits).ToString()
                    AddTableCells(newTable, iRowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
                    If udtGuideText.IncludeImageDividers = True Then
                        NewRow = newTable.Rows.InsertAfter(iRowIndex)
                        iRowIndex += 1
                        sLabel = "-----"
                        sData = "------"
                        AddTableCells(newTable, iRowIndex, "TableCellDividerStyle", "TableCellDividerStyle", sLabel, sData)
                    End If
            End Select
            'Add the 'Chest/Bust Ease' step (if appropriate)
            If Not giGarmentType = 9 And Not giGarmentType = 12 Then
                ' Not binds more loosely than =, so the test reads as a type other than 9 and a
                ' type other than 12; types 9 and 12 get no ease rows at all.
                Select Case giGarmentType
                    ' The range 2 To 5 gives Chest Ease to garment types 2, 3, 4 and 5.
                    Case 2 To 5
                        NewRow = newTable.Rows.InsertAfter(iRowIndex)
                        iRowIndex += 1
                        sLabel = "Chest Ease:"
                        sData = RoundNum(udtSetting.ChestEase * udtGlobal.dUnits).ToString()
                        AddTableCells(newTable, iRowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
                End Select
                ' The fitting upper styles add Chest Ease by their style text, tested separately
                ' from the type list above. This lets types outside 2 to 5 show it.
                If udtStyleText.UStyle = "Fitting Top" Or udtStyleText.UStyle = "Fitting Leotard" Then
                    NewRow = newTable.Rows.InsertAfter(iRowIndex)
                    iRowIndex += 1
                    sLabel = "Chest Ease:"
                    sData = RoundNum(udtSetting.ChestEase * udtGlobal.dUnits).ToString()
                    AddTableCells(newTable, iRowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
                End If
                'Add the 'Waist Ease' and 'Hip Ease' steps
                NewRow = newTable.Rows.InsertAfter(iRowIndex)
                ' Waist Ease and Hip Ease are written for every type that reaches this block.
                iRowIndex += 1
                sLabel = "Waist Ease:"
                sData = RoundNum(udtSetting.WaistEase * udtGlobal.dUnits).ToString()
                AddTableCells(newTable, iRowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
                NewRow = newTable.Rows.InsertAfter(iRowIndex)
                iRowIndex += 1
                sLabel = "Hip Ease:"
                sData = RoundNum(udtSetting.HipEase * udtGlobal.dUnits).ToString()
                AddTableCells(newTable, iRowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
                'Add the 'Crotch Ease' step
                If giGarmentType = 5 Or giGarmentType = 6 Then
                    ' Crotch Ease is written for garment types 5 and 6, and for type 1 only with
                    ' the Fitting Pants style.
                    NewRow = newTable.Rows.InsertAfter(iRowIndex)
                    iRowIndex += 1
                    sLabel = "Crotch Ease:"
                    sData = RoundNum(udtSetting.CrotchEase * udtGlobal.dUnits).ToString()
                    AddTableCells(newTable, iRowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
                End If
                If (giGarmentType = 1) Then
                    If (udtStyleText.UStyle = "Fitting Pants") Then
                        NewRow = newTable.Rows.InsertAfter(iRowIndex)
                        iRowIndex += 1
                        sLabel = "Crotch Ease:"
                        sData = RoundNum(udtSetting.CrotchEase * udtGlobal.dUnits).ToString()
                        AddTableCells(newTable, iRowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
                    End If
                End If
            End If
            'Set the cell spacing and border settings
            Call newTable.BeginUpdate()
            ' Example: garment type 4 with dividers off and no fitting style gives Seam 0, Hem 1,
            ' Facing 2, Chest 3, Waist 4 and Hip 5, so iRowCount is 5; type 12 gives only row 0.
            iRowCount = iRowIndex
            For iRowIndex = 0 To iRowCount
                For iColIndex = 0 To iColCount
                    tCell = newTable.Rows(iRowIndex).Cells(iColIndex)
                    Call SetTableCells(tCell, 0.3F, Color.White)
                    Call ChangeCellLineStyle(tCell, 0)
                Next
            Next
            Call newTable.EndUpdate()
        Catch exError As Exception
            Dim strMsg As String = Reflection.MethodBase.GetCurrentMethod().Name
            Call GeneralError(strMsg, exError)
        End Try
    End Sub
    ''' <summary>
    ''' Writes the yoke table: optional front and back yoke depths, followed by Yoke Gathers, which
    ''' is always written and takes row 0 when neither depth appears.
    ''' </summary>
    Friend Sub YokeSettingsTable()
        Try
            Dim iColIndex As Integer, iRowIndex As Integer, iRowCount As Integer, iColCount As Integer = 1
            Dim iTableIndex As Integer = doc.Tables.Count()
            Dim newTable As XRC.Table = doc.Tables.Create(doc.Range.End, 1, 1)
            Dim tCell As XRC.TableCell = Nothing
            Call newTable.Rows(0).Cells.Append()
            newTable = doc.Tables(iTableIndex)
            SetColumnWidth(newTable, 4.0F)
            Dim NewRow As XRC.TableRow
            Dim bHasPart As Boolean

            'Add the 'Front Yoke Depth' step
            If udtStyle.FYoke = True Then
                ' With YokeSeam 1 the front depth row also needs FDarts 0; with any other YokeSeam
                ' it appears whenever FYoke is True.
                If udtStyle.YokeSeam = 1 Then
                    If udtStyle.FDarts = 0 Then
                        sLabel = "Front Yoke Depth:"
                        sData = RoundNum(udtSetting.FYokeDepth * udtGlobal.dUnits).ToString()
                        AddTableCells(newTable, iRowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
                        bHasPart = True
                    End If
                Else
                    sLabel = "Front Yoke Depth:"
                    sData = RoundNum(udtSetting.FYokeDepth * udtGlobal.dUnits).ToString()
                    AddTableCells(newTable, iRowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
                    bHasPart = True
                End If
            End If
            'Add the 'Back Yoke Depth' step
            If udtStyle.BYoke = True Then
                ' Back Yoke Depth takes row 0 when the front row was skipped, and otherwise
                ' inserts below it.
                If bHasPart Then
                    NewRow = newTable.Rows.InsertAfter(iRowIndex)
                    iRowIndex += 1
                End If
                sLabel = "Back Yoke Depth:"
                sData = RoundNum(udtSetting.BYokeDepth * udtGlobal.dUnits).ToString()
                AddTableCells(newTable, iRowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
                bHasPart = True
            End If
            'Add the 'Yoke Gathers' step
            If bHasPart Then
                ' Yoke Gathers is unconditional, so the yoke table always has at least one filled
                ' row. Example: BYoke alone gives Back Yoke Depth at 0 and Yoke Gathers at 1.
                NewRow = newTable.Rows.InsertAfter(iRowIndex)
                iRowIndex += 1
            End If
            sLabel = "Yoke Gathers:"
            sData = RoundNum(udtSetting.YokeGathers * udtGlobal.dUnits).ToString()
            AddTableCells(newTable, iRowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
            'Set the cell spacing and border settings
            Call newTable.BeginUpdate()
            iRowCount = iRowIndex
            For iRowIndex = 0 To iRowCount
                For iColIndex = 0 To iColCount
                    tCell = newTable.Rows(iRowIndex).Cells(iColIndex)
                    Call SetTableCells(tCell, 0.3F, Color.White)
                    Call ChangeCellLineStyle(tCell, 0)
                Next
            Next
            Call newTable.EndUpdate()
        Catch exError As Exception
            Dim strMsg As String = Reflection.MethodBase.GetCurrentMethod().Name
            Call GeneralError(strMsg, exError)
        End Try
    End Sub
    ''' <summary>
    ''' Maps sheath length codes 1 to 6 to their labels. Assigning to the function name sets the
    ''' return value, and any other code, 0 included, returns an empty string.
    ''' </summary>
    Friend Function GetSheathLengthOptionText() As String
        Select Case udtStyle.SheathLenOption
            Case 1
                GetSheathLengthOptionText = "Short"
            Case 2
                GetSheathLengthOptionText = "Mini"
            Case 3
                GetSheathLengthOptionText = "Knee"
            Case 4
                GetSheathLengthOptionText = "Midi"
            Case 5
                GetSheathLengthOptionText = "Maxi"
            Case 6
                GetSheathLengthOptionText = "Floor"
            Case Else
                GetSheathLengthOptionText = ""
        End Select
    End Function
    ''' <summary>
    ''' Skirt codes run 1 to 5 and start at Mini, so the same word has different codes across these
    ''' functions: Knee is 3 for sheath and pants but 2 here. Codes outside 1 to 5 return an empty
    ''' string.
    ''' </summary>
    Friend Function GetSkirtLengthOptionText() As String
        Select Case udtStyle.SkirtLenOption
            Case 1
                GetSkirtLengthOptionText = "Mini"
            Case 2
                GetSkirtLengthOptionText = "Knee"
            Case 3
                GetSkirtLengthOptionText = "Midi"
            Case 4
                GetSkirtLengthOptionText = "Maxi"
            Case 5
                GetSkirtLengthOptionText = "Floor"
            Case Else
                GetSkirtLengthOptionText = ""
        End Select
    End Function
    ''' <summary>
    ''' Sleeve length codes 1 to 4 map to Short, Elbow, Three Qtr and Wrist; any other value returns
    ''' an empty string.
    ''' </summary>
    Friend Function GetSleeveLengthOptionText() As String
        Select Case udtStyle.SleeveLenOption
            Case 1
                GetSleeveLengthOptionText = "Short"
            Case 2
                GetSleeveLengthOptionText = "Elbow"
            Case 3
                GetSleeveLengthOptionText = "Three Qtr"
            Case 4
                GetSleeveLengthOptionText = "Wrist"
            Case Else
                GetSleeveLengthOptionText = ""
        End Select
    End Function
    ''' <summary>
    ''' Pant length codes 1 to 5 run from Shorts to Pant; any other value returns an empty string.
    ''' </summary>
    Friend Function GetPantLengthOptionText() As String
        Select Case udtStyle.PantLenOption
            Case 1
                GetPantLengthOptionText = "Shorts"
            Case 2
                GetPantLengthOptionText = "Bermuda"
            Case 3
                GetPantLengthOptionText = "Knee"
            Case 4
                GetPantLengthOptionText = "Capri"
            Case 5
                GetPantLengthOptionText = "Pant"
            Case Else
                GetPantLengthOptionText = ""
        End Select
    End Function
    ''' <summary>
    ''' Returns the finished length that the CB length rows in this module display. When a hemline
    ''' treatment is set and its text is not Godets, the ruffle width is added and the sum is
    ''' converted with CInt; otherwise FinLength alone is returned. Example: FinLength 24.6 with
    ''' RuffleWidth 3 gives CInt(27.6), which is 28.
    ''' </summary>
    Friend Function GetSkirtSummaryFinishedLength() As Integer
        ' Both conditions are needed: a treatment code of 0 returns FinLength whatever the text,
        ' and a Godets treatment never adds RuffleWidth.
        If udtStyle.HemlineTreatment > 0 And udtStyleText.HemlineTreatment <> "Godets" Then
            GetSkirtSummaryFinishedLength = CInt(udtSetting.FinLength + udtSetting.RuffleWidth)
        Else
            GetSkirtSummaryFinishedLength = udtSetting.FinLength
        End If
    End Function
End Module
