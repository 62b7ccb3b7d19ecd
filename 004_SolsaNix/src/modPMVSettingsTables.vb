' Builds two-column label and value tables of pattern settings at the end of a DevExpress
' rich-edit document, with one method per garment area: foundations, sleeves, collars, pockets,
' upper bodies, pants, panties, activewear, skirts, seams and ease, swimwear and corsets. Each
' table that gets built follows the same sequence. The method records the table count, creates a
' one-row table at the document end, adds a second cell, reads the new table back by that count,
' then writes into the current row and inserts a row after it before the next write. Values come
' from shared style and setting structures, are multiplied by udtGlobal.dUnits and rounded, and
' reach AddTableCells through the module-level sLabel and sData. After filling, every cell is
' styled inside BeginUpdate and EndUpdate, and any exception goes to GeneralError instead of the
' caller. The closing functions turn length option codes into display text and compute the
' finished length that the upper and skirt tables show.
Imports DevExpress.XtraRichEdit.API.Native
Imports System.Reflection
Imports SolsaNix.modLIBGlobals
Imports SolsaNix.modUtilties
Imports SolsaNix.modWordGlobals
Imports SolsaNix.modWordTables
Imports SolsaNix.modStructures
Imports SolsaNix.modErrorCodes

''' <summary>
''' The module keeps no state of its own apart from the three fields below. Every method reads doc
''' and the udtStyle, udtStyleText, udtSetting, udtGlobal, udtMeas and udtGuideText structures,
''' which are declared outside this module. Those structures and the document must already be filled
''' before any table method is called, because each value is read at the moment its row is written.
''' </summary>
Module modPMVSettingsTables
#Region "Declarations"
    ''' <summary>
    ''' sLabel and sData are scratch values shared by every method. Each label and value pair is
    ''' assigned just before AddTableCells and overwritten by the next row, so they carry nothing
    ''' meaningful from one row or one call to the next.
    ''' </summary>
    Dim sLabel As String
    Dim sData As String
    ''' <summary>
    ''' iFinLength is assigned from GetSkirtSummaryFinishedLength in the upper and skirt tables just
    ''' before its row is written. It keeps that value afterwards, but both readers reassign it
    ''' before using it.
    ''' </summary>
    Dim iFinLength As Integer
#End Region

    '''****************************************************************
    ''' <summary>
    ''' Creates tables of variables used for base patterns and variations
    ''' </summary>
    ''' <remarks>CALLED BY:	modFoundationMeasurementsTable.timer_Tick
    ''' ************************************************************************** 
    ''' Revision History
    ''' Date 		Reason
    ''' 4/22/09			Added bustier and bra top corset settings tables;removed extra rows for zipper info on clothing with shaping,
    '''                 removed extra rows for facings
    ''' </remarks>
    ''' ************************************************************************** 

    Friend Sub PMVFoundationSettingsTable()

        ' Despite its name, col is the row index being written. It starts at 0, so the first
        ' AddTableCells fills the row the table was created with. It ends equal to the last row
        ' index, and the formatting loop below uses it as its upper bound.
        Dim col As Integer
        ' MaxTableCols is the last cell index in a row. Row 0 is created with one cell and one
        ' more is appended, so cell 0 holds the label and cell 1 holds the value.
        Dim MaxTableCols As Integer = 1
        Dim F As Integer
        Dim Cnt As Integer
        Dim T As Integer
        Try

            ' The count is taken before Create. Table indices start at 0 and the new table is
            ' placed after all existing content, so the old count becomes the index of the new
            ' table when it is read back below.
            Cnt = doc.Tables.Count
            ' Creating at doc.Range.End with one row and one column appends the table after
            ' everything already in the document. That keeps it last, so Cnt points at it.
            Dim table = doc.Tables.Create(doc.Range.End, 1, 1)
            Dim tblCell As TableCell = Nothing
            ' Appending a cell to row 0 gives the two-cell layout. The formatting loop reads
            ' Cells(0) and Cells(1) of every row, so the rows added later with InsertAfter are
            ' relied on to carry the same two cells.
            table.Rows(0).Cells.Append()
            ' The table is read back through the document's Tables collection at index Cnt, and
            ' every later call in the method uses this reference.
            table = doc.Tables(Cnt)
            ' SetColumnWidth receives 4 for every table in this module, so all settings tables
            ' share one width setting.
            Call SetColumnWidth(table, 4)
            Dim newTblRow As TableRow
            ' The rows written depend on the style text. A style not named in any case adds
            ' nothing, and the table keeps only its first row, which still goes through the
            ' formatting pass.
            Select Case udtStyleText.UStyle
                ' Underwire and unwired bras list ten settings. The first pair lands in row 0, and
                ' each InsertAfter(col) followed by col += 1 moves to a new row below. After the
                ' Dart Override row, col is 9 and the table holds rows 0 to 9.
                Case "Underwire Bra", "Unwired Bra"
                    'upper bra pattern variables
                    sLabel = "Upper Bra Cup Height:"
                    ' Lengths are multiplied by udtGlobal.dUnits before RoundNum, so the displayed
                    ' figure follows whatever unit factor is set globally. The same pattern of
                    ' scale, round and convert to text repeats for almost every length row in the
                    ' module.
                    sData = RoundNum(udtSetting.BraHeight * udtGlobal.dUnits).ToString
                    Call AddTableCells(table, col, "StepLabel", "TableBodyStyle", sLabel, sData)

                    ' The insert must come before the increment. InsertAfter places a new row
                    ' below the one just written, and col += 1 then points AddTableCells at it.
                    ' Incrementing first would ask to insert after a row that does not exist yet.
                    ' The doubled parentheses pass col as a value.
                    newTblRow = table.Rows.InsertAfter((col))
                    col += 1

                    sLabel = "Bra Center Piece Height:"
                    sData = RoundNum(udtSetting.BraCfHeight * udtGlobal.dUnits).ToString
                    Call AddTableCells(table, col, "StepLabel", "TableBodyStyle", sLabel, sData)

                    newTblRow = table.Rows.InsertAfter((col))
                    col += 1

                    sLabel = "Bra Center Piece Width:"
                    sData = RoundNum(udtSetting.BraCfWidth * udtGlobal.dUnits).ToString
                    Call AddTableCells(table, col, "StepLabel", "TableBodyStyle", sLabel, sData)

                    newTblRow = table.Rows.InsertAfter((col))
                    col += 1

                    sLabel = "Bra Center Back Height:"
                    sData = RoundNum(udtSetting.BraCbHeight * udtGlobal.dUnits).ToString
                    Call AddTableCells(table, col, "StepLabel", "TableBodyStyle", sLabel, sData)

                    newTblRow = table.Rows.InsertAfter((col))
                    col += 1

                    sLabel = "Bra Underarm Height:"
                    sData = RoundNum(udtSetting.BraUnderarmHeight * udtGlobal.dUnits).ToString
                    Call AddTableCells(table, col, "StepLabel", "TableBodyStyle", sLabel, sData)

                    newTblRow = table.Rows.InsertAfter((col))
                    col += 1

                    sLabel = "Lower Bra Band Width:"
                    sData = RoundNum(udtSetting.BraBand * udtGlobal.dUnits).ToString
                    Call AddTableCells(table, col, "StepLabel", "TableBodyStyle", sLabel, sData)

                    newTblRow = table.Rows.InsertAfter((col))
                    col += 1

                    sLabel = "Bra Strap Width:"
                    sData = RoundNum(udtSetting.StrapWidth * udtGlobal.dUnits).ToString
                    Call AddTableCells(table, col, "StepLabel", "TableBodyStyle", sLabel, sData)

                    newTblRow = table.Rows.InsertAfter((col))
                    col += 1

                    sLabel = "Front Strap Offset:"
                    sData = RoundNum(udtSetting.FStrapOffset * udtGlobal.dUnits).ToString
                    Call AddTableCells(table, col, "StepLabel", "TableBodyStyle", sLabel, sData)

                    newTblRow = table.Rows.InsertAfter((col))
                    col += 1

                    sLabel = "Back Strap Offset:"
                    sData = RoundNum(udtSetting.BStrapOffset * udtGlobal.dUnits).ToString
                    Call AddTableCells(table, col, "StepLabel", "TableBodyStyle", sLabel, sData)

                    newTblRow = table.Rows.InsertAfter((col))
                    col += 1

                    ' Dart Override closes this case, so no row is inserted after it. The table
                    ' therefore ends on a filled row, and col equals the last row index when the
                    ' formatting loop runs.
                    sLabel = "Dart Override:"
                    sData = RoundNum(udtSetting.DartOverride * udtGlobal.dUnits).ToString
                    Call AddTableCells(table, col, "StepLabel", "TableBodyStyle", sLabel, sData)

                ' Full coverage bras show seven of the underwire settings. They leave out center
                ' piece height, underarm height and back strap offset, and place strap width
                ' before band width.
                Case "Full Coverage Bra"
                    'cup sleeve variables
                    sLabel = "Upper Bra Cup Height:"
                    sData = RoundNum(udtSetting.BraHeight * udtGlobal.dUnits).ToString
                    Call AddTableCells(table, col, "StepLabel", "TableBodyStyle", sLabel, sData)

                    newTblRow = table.Rows.InsertAfter((col))
                    col += 1

                    sLabel = "Bra Center Piece Width:"
                    sData = RoundNum(udtSetting.BraCfWidth * udtGlobal.dUnits).ToString
                    Call AddTableCells(table, col, "StepLabel", "TableBodyStyle", sLabel, sData)

                    newTblRow = table.Rows.InsertAfter((col))
                    col += 1

                    sLabel = "Bra Center Back Height:"
                    sData = RoundNum(udtSetting.BraCbHeight * udtGlobal.dUnits).ToString
                    Call AddTableCells(table, col, "StepLabel", "TableBodyStyle", sLabel, sData)

                    newTblRow = table.Rows.InsertAfter((col))
                    col += 1

                    sLabel = "Bra Strap Width:"
                    sData = RoundNum(udtSetting.StrapWidth * udtGlobal.dUnits).ToString
                    Call AddTableCells(table, col, "StepLabel", "TableBodyStyle", sLabel, sData)

                    newTblRow = table.Rows.InsertAfter((col))
                    col += 1

                    sLabel = "Lower Bra Band Width:"
                    sData = RoundNum(udtSetting.BraBand * udtGlobal.dUnits).ToString
                    Call AddTableCells(table, col, "StepLabel", "TableBodyStyle", sLabel, sData)

                    newTblRow = table.Rows.InsertAfter((col))
                    col += 1

                    sLabel = "Front Strap Offset:"
                    sData = RoundNum(udtSetting.FStrapOffset * udtGlobal.dUnits).ToString
                    Call AddTableCells(table, col, "StepLabel", "TableBodyStyle", sLabel, sData)

                    newTblRow = table.Rows.InsertAfter((col))
                    col += 1

                    sLabel = "Dart Override:"
                    sData = RoundNum(udtSetting.DartOverride * udtGlobal.dUnits).ToString
                    Call AddTableCells(table, col, "StepLabel", "TableBodyStyle", sLabel, sData)

                ' Longline bras show three rows: strap width, front strap offset and dart
                ' override. After the last row, col is 2.
                Case "Longline Bra"
                    sLabel = "Bra Strap Width:"
                    sData = RoundNum(udtSetting.StrapWidth * udtGlobal.dUnits).ToString
                    Call AddTableCells(table, col, "StepLabel", "TableBodyStyle", sLabel, sData)

                    newTblRow = table.Rows.InsertAfter((col))
                    col += 1

                    sLabel = "Front Strap Offset:"
                    sData = RoundNum(udtSetting.FStrapOffset * udtGlobal.dUnits).ToString
                    Call AddTableCells(table, col, "StepLabel", "TableBodyStyle", sLabel, sData)

                    newTblRow = table.Rows.InsertAfter((col))
                    col += 1

                    sLabel = "Dart Override:"
                    sData = RoundNum(udtSetting.DartOverride * udtGlobal.dUnits).ToString
                    Call AddTableCells(table, col, "StepLabel", "TableBodyStyle", sLabel, sData)

                ' Seamless bras show two rows, strap width and dart override, so col ends at 1.
                Case "Seamless Bra"
                    sLabel = "Bra Strap Width:"
                    sData = RoundNum(udtSetting.StrapWidth * udtGlobal.dUnits).ToString
                    Call AddTableCells(table, col, "StepLabel", "TableBodyStyle", sLabel, sData)

                    newTblRow = table.Rows.InsertAfter((col))
                    col += 1

                    sLabel = "Dart Override:"
                    sData = RoundNum(udtSetting.DartOverride * udtGlobal.dUnits).ToString
                    Call AddTableCells(table, col, "StepLabel", "TableBodyStyle", sLabel, sData)

                ' Decollete and Pasties show strap width and stretch type. No dart override row is
                ' written for these styles.
                Case "Decollete", "Pasties"
                    sLabel = "Bra Strap Width:"
                    sData = RoundNum(udtSetting.StrapWidth * udtGlobal.dUnits).ToString
                    Call AddTableCells(table, col, "StepLabel", "TableBodyStyle", sLabel, sData)

                    newTblRow = table.Rows.InsertAfter((col))
                    col += 1

                    sLabel = "Stretch Type:"
                    ' StretchFactor is taken as text from the style text structure. It is shown as
                    ' stored, with no unit scaling or rounding.
                    sData = udtStyleText.StretchFactor
                    Call AddTableCells(table, col, "StepLabel", "TableBodyStyle", sLabel, sData)


                ' Teddy shows strap width, dart override and stretch type in that order, ending
                ' with col at 2.
                Case "Teddy"
                    sLabel = "Strap Width:"
                    sData = RoundNum(udtSetting.StrapWidth * udtGlobal.dUnits).ToString
                    Call AddTableCells(table, col, "StepLabel", "TableBodyStyle", sLabel, sData)

                    newTblRow = table.Rows.InsertAfter((col))
                    col += 1

                    sLabel = "Dart Override:"
                    sData = RoundNum(udtSetting.DartOverride * udtGlobal.dUnits).ToString
                    Call AddTableCells(table, col, "StepLabel", "TableBodyStyle", sLabel, sData)

                    newTblRow = table.Rows.InsertAfter((col))
                    col += 1

                    sLabel = "Stretch Type:"
                    sData = udtStyleText.StretchFactor
                    Call AddTableCells(table, col, "StepLabel", "TableBodyStyle", sLabel, sData)

                ' Body Shaper shows crotch width, strap width and stretch type, ending with col at
                ' 2.
                Case "Body Shaper"
                    sLabel = "Crotch Width:"
                    sData = RoundNum(udtSetting.CrotchWidth * udtGlobal.dUnits).ToString
                    Call AddTableCells(table, col, "StepLabel", "TableBodyStyle", sLabel, sData)

                    newTblRow = table.Rows.InsertAfter((col))
                    col += 1

                    sLabel = "Strap Width:"
                    sData = RoundNum(udtSetting.StrapWidth * udtGlobal.dUnits).ToString
                    Call AddTableCells(table, col, "StepLabel", "TableBodyStyle", sLabel, sData)

                    newTblRow = table.Rows.InsertAfter((col))
                    col += 1

                    sLabel = "Stretch Type:"
                    sData = udtStyleText.StretchFactor
                    Call AddTableCells(table, col, "StepLabel", "TableBodyStyle", sLabel, sData)

                ' Bustier and Bra Top Corset show five rows: CF length, CF and CB waist depths, an
                ' overall length and stretch type.
                Case "Bustier", "Bra Top Corset"
                    'bustier & corset pattern variables
                    sLabel = "CF Length:"
                    sData = RoundNum(udtSetting.CfLength * udtGlobal.dUnits).ToString
                    Call AddTableCells(table, col, "StepLabel", "TableBodyStyle", sLabel, sData)

                    newTblRow = table.Rows.InsertAfter((col))
                    col += 1

                    sLabel = "CF Waist Depth:"
                    sData = RoundNum(udtSetting.CfWaistDepth * udtGlobal.dUnits).ToString
                    Call AddTableCells(table, col, "StepLabel", "TableBodyStyle", sLabel, sData)

                    newTblRow = table.Rows.InsertAfter((col))
                    col += 1

                    sLabel = "CB Waist Depth:"
                    sData = RoundNum(udtSetting.CbWaistDepth * udtGlobal.dUnits).ToString
                    Call AddTableCells(table, col, "StepLabel", "TableBodyStyle", sLabel, sData)

                    newTblRow = table.Rows.InsertAfter((col))
                    col += 1

                    sLabel = "Length:"
                    ' This row adds udtMeas.Cb to FinLength before scaling. It uses CInt rather
                    ' than RoundNum, so the result is a whole number under round-half-to-even:
                    ' FinLength 20 and Cb 16.5 with dUnits 1 give 36.5, which is shown as 36.
                    sData = CInt((udtSetting.FinLength + udtMeas.Cb) * udtGlobal.dUnits).ToString
                    Call AddTableCells(table, col, "StepLabel", "TableBodyStyle", sLabel, sData)

                    newTblRow = table.Rows.InsertAfter((col))
                    col += 1

                    sLabel = "Stretch Type:"
                    sData = udtStyleText.StretchFactor
                    Call AddTableCells(table, col, "StepLabel", "TableBodyStyle", sLabel, sData)

            End Select

            ' BeginUpdate and EndUpdate bracket the styling pass so the changes are applied as one
            ' batch. An exception inside the loop jumps to the handler without reaching EndUpdate.
            table.BeginUpdate()
            ' T runs over rows 0 to col and F over cells 0 to MaxTableCols. A ten-row bra table
            ' therefore gets 20 calls each to SetTableCells and ChangeCellLineStyle.
            For T = 0 To col
                For F = 0 To MaxTableCols
                    tblCell = table.Rows(T).Cells(F)
                    ' Every cell receives the same 0.3 value and white colour through
                    ' SetTableCells, then ChangeCellLineStyle with 0. The parentheses around
                    ' tblCell pass it as an expression, so even a ByRef parameter cannot replace
                    ' the local variable.
                    SetTableCells((tblCell), 0.3, Color.White)
                    ChangeCellLineStyle(tblCell, 0)
                Next F
            Next T
            table.EndUpdate()

        Catch exExcep As Exception
            ' The method name is read through reflection and passed to GeneralError together with
            ' the exception. Errors are not rethrown, so the caller continues, and any rows
            ' already written stay in the document.
            Dim ThisMethod As String = MethodBase.GetCurrentMethod().Name
            Call GeneralError(ThisMethod, exExcep)

        End Try
    End Sub

    '''****************************************************************
    ''' <summary>
    ''' Ceates tables of variables used for sleeve patterns and variations
    ''' </summary>
    ''' <remarks>CALLED BY:	modFoundationMeasurementsTable.timer_Tick
    ''' ************************************************************************** 
    ''' Revision History
    ''' Date 		Reason
    ''' 03/04/09			Added gusset value
    ''' 04/23/09			Added exclusion of facing measurements from list
    ''' 07/22/11        Modified lines that show cap ease difference to exclude styles that don't have sleeve cap
    '''************************************************************************ 

    Friend Sub SleeveSettingsTable()

        ' The setup repeats the foundation table: col is the row index, and row 0 exists with two
        ' cells before the first write.
        Dim col As Integer
        Dim MaxTableCols As Integer = 1
        Dim F As Integer
        Dim Cnt As Integer
        Dim T As Integer
        ' bChgs becomes True once a row holds data. Every block below that may come first inserts
        ' a new row only when bChgs is set, so whichever block writes first uses row 0.
        Dim bChgs As Boolean

        Try
            Cnt = doc.Tables.Count
            Dim table = doc.Tables.Create(doc.Range.End, 1, 1)
            Dim tblCell As TableCell = Nothing
            table.Rows(0).Cells.Append()
            table = doc.Tables(Cnt)
            Call SetColumnWidth(table, 4)

            'underarm length
            Select Case udtStyle.SleeveStyle
                ' Underarm length is the first possible row, so it writes straight into row 0 and
                ' sets bChgs. 32 To 35 covers every code in that range. The codes with empty cases
                ' below add nothing, exactly as unlisted codes do.
                Case 2, 3, 5, 6, 8, 11, 13, 15, 17, 24, 26, 29, 32 To 35, 37, 39, 41, 100
                    sLabel = "Underarm Length:"
                    sData = RoundNum(udtSetting.SleeveLength * udtGlobal.dUnits).ToString
                    Call AddTableCells(table, col, "StepLabel", "TableBodyStyle", sLabel, sData)
                    bChgs = True
                Case 4
                Case 7
                Case 9
                Case 10
                Case 12
                Case 14
                Case 16
                Case 25
                Case 27
                Case 28
                Case 30
                Case 31
                Case 36
                Case 38
                Case 40
            End Select

            'hem circumference - add only if no cuff
            If udtStyle.SleeveCuff = False Then
                Select Case udtStyle.SleeveStyle
                    ' Hem circumference is shown only when there is no cuff. For example, style 2
                    ' has already written underarm length into row 0, so a row is inserted, col
                    ' becomes 1 and the hem row fills it. Style 10 has no underarm row, so its hem
                    ' row takes row 0.
                    Case 2, 3, 6, 8, 10, 11, 14, 15, 17, 18, 30, 31, 32 To 35, 37, 38, 39, 41, 100
                        If bChgs = True Then
                            Dim newTblRow As TableRow = table.Rows.InsertAfter((col))
                            col += 1
                        End If
                        sLabel = "Hem Circumference:"
                        sData = RoundNum(udtSetting.SleeveHemCir * udtGlobal.dUnits).ToString
                        Call AddTableCells(table, col, "StepLabel", "TableBodyStyle", sLabel, sData)
                        bChgs = True
                    Case 4
                    Case 5
                    Case 7
                    Case 9
                    Case 12
                    Case 13
                    Case 16
                    Case 36
                    Case 40
                End Select
            End If

            'hem width
            Select Case udtStyle.SleeveStyle
                ' These codes skip hem allowance. All other codes need both no cuff and SeamAll
                ' above zero. The condition tests SeamAll, but the value shown is SleeveHemWidth.
                Case 1, 4, 7, 16, 21, 25, 27, 100
                    'do nothing
                Case Else
                    If udtStyle.SleeveCuff = False And udtSetting.SeamAll > 0 Then
                        If bChgs = True Then
                            Dim newTblRow As TableRow = table.Rows.InsertAfter((col))
                            col += 1
                        End If
                        sLabel = "Hem Allowance:"
                        sData = RoundNum(udtSetting.SleeveHemWidth * udtGlobal.dUnits).ToString
                        Call AddTableCells(table, col, "StepLabel", "TableBodyStyle", sLabel, sData)
                        bChgs = True
                    End If
            End Select


            'elbow depth
            Select Case udtStyle.SleeveStyle
                ' Elbow depth and elbow circumference are written as a pair. The insert before the
                ' circumference row is unconditional because the depth row has just filled row
                ' col.
                Case 1, 4, 7, 16, 21, 25, 27, 100
                    'do nothing
                Case Else
                    '    elbow circumference
                    If bChgs = True Then
                        Dim newTblRow As TableRow = table.Rows.InsertAfter((col))
                        col += 1
                    End If
                    sLabel = "Elbow Depth:"
                    sData = RoundNum(udtSetting.SleeveElbowDepth * udtGlobal.dUnits).ToString
                    Call AddTableCells(table, col, "StepLabel", "TableBodyStyle", sLabel, sData)
                    Dim newTblRow2 As TableRow = table.Rows.InsertAfter((col))
                    col += 1
                    sLabel = "Elbow Circum.:"
                    sData = RoundNum(udtSetting.SleeveElbowCir * udtGlobal.dUnits).ToString
                    Call AddTableCells(table, col, "StepLabel", "TableBodyStyle", sLabel, sData)
                    bChgs = True
            End Select

            'flare
            If udtStyle.SleeveSeam = 6 Then
                ' From flare through gusset, each optional row inserts before writing only when
                ' bChgs shows that row col is already filled.
                If bChgs = True Then
                    Dim newTblRow As TableRow = table.Rows.InsertAfter((col))
                    col += 1
                End If
                sLabel = "Flare:"
                sData = RoundNum(udtSetting.SleeveFlare * udtGlobal.dUnits).ToString
                Call AddTableCells(table, col, "StepLabel", "TableBodyStyle", sLabel, sData)
                bChgs = True
            End If

            'pleat width
            If udtStyle.SleeveStyle = 11 Then
                ' Pleat width inserts a row without checking bChgs. That matches the data, because
                ' style 11 is also in the underarm list and has already filled row col. It leaves
                ' bChgs as it was, which is already True.
                Dim newTblRow As TableRow = table.Rows.InsertAfter((col))
                col += 1
                sLabel = "Pleat Width:"
                sData = RoundNum(udtSetting.SleevePleatWidth * udtGlobal.dUnits).ToString
                Call AddTableCells(table, col, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            'cap ease difference
            Select Case udtStyle.SleeveStyle
                ' Cap ease is shown for every sleeve code except these five. It reads the global
                ' gdCapDiff, which has to be current when this table is built, and rounds it
                ' without the dUnits factor used for the lengths around it.
                Case 1, 16, 25, 27, 100
                    'do nothing
                Case Else
                    If bChgs = True Then
                        Dim newTblRow As TableRow = table.Rows.InsertAfter((col))
                        col += 1
                    End If
                    sLabel = "Cap Ease:"
                    sData = RoundNum(gdCapDiff).ToString
                    Call AddTableCells(table, col, "StepLabel", "TableBodyStyle", sLabel, sData)
                    bChgs = True
            End Select

            'cap height
            If udtSetting.SleeveCapHeight <> 0 Then
                If bChgs = True Then
                    Dim newTblRow As TableRow = table.Rows.InsertAfter((col))
                    col += 1
                End If
                sLabel = "Cap Height Adj:"
                sData = RoundNum(udtSetting.SleeveCapHeight * udtGlobal.dUnits).ToString
                Call AddTableCells(table, col, "StepLabel", "TableBodyStyle", sLabel, sData)
                bChgs = True
            End If

            'gathers
            If udtStyle.SleeveStyle = 8 Then
                ' Gathers, like pleat width, insert without checking bChgs. Style 8 is also in the
                ' underarm list, so a row is always filled above it before this insert.
                Dim newTblRow As TableRow = table.Rows.InsertAfter((col))
                col += 1
                sLabel = "Gathers:"
                sData = RoundNum(udtSetting.SleeveGathers * udtGlobal.dUnits).ToString
                Call AddTableCells(table, col, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            'godet style
            If udtStyle.SleeveHemShape = 7 Then
                ' Godet style is shown for hem shape 7 and comes as text from udtStyleText, so it
                ' is not scaled.
                If bChgs = True Then
                    Dim newTblRow As TableRow = table.Rows.InsertAfter((col))
                    col += 1
                End If
                sLabel = "Godet Style:"
                sData = udtStyleText.SleeveGodetStyle
                Call AddTableCells(table, col, "StepLabel", "TableBodyStyle", sLabel, sData)
                bChgs = True
            End If

            'Detachable sleeve
            If udtStyle.SleeveDetachable = True Then
                ' A detachable sleeve shows the fixed text Yes. When the flag is off, no row is
                ' written at all, not a No row.
                If bChgs = True Then
                    Dim newTblRow As TableRow = table.Rows.InsertAfter((col))
                    col += 1
                End If
                sLabel = "Convertible Sleeve:"
                sData = "Yes"
                Call AddTableCells(table, col, "StepLabel", "TableBodyStyle", sLabel, sData)
                bChgs = True

            End If

            'Gusset
            If udtStyle.SleeveGusset = True Then
                ' The gusset row mirrors the detachable row: fixed Yes text when the flag is set,
                ' and nothing otherwise.
                If bChgs = True Then
                    Dim newTblRow As TableRow = table.Rows.InsertAfter((col))
                    col += 1
                End If
                sLabel = "Gusset:"
                sData = "Yes"
                Call AddTableCells(table, col, "StepLabel", "TableBodyStyle", sLabel, sData)
                bChgs = True

            End If

            'cuff width & length
            If udtStyle.SleeveCuff > 0 Then
                ' Cuff width and cuff length are written as a two-row pair, in the same way as the
                ' elbow rows. The second insert does not need bChgs because the width row has just
                ' been written. bChgs is not updated afterwards because nothing follows.
                If bChgs = True Then
                    Dim newTblRow As TableRow = table.Rows.InsertAfter((col))
                    col += 1
                End If
                sLabel = "Cuff Width:"
                sData = RoundNum(udtSetting.SleeveCuffWidth * udtGlobal.dUnits).ToString
                Call AddTableCells(table, col, "StepLabel", "TableBodyStyle", sLabel, sData)
                Dim newTblRow2 As TableRow = table.Rows.InsertAfter((col))
                col += 1
                sLabel = "Cuff Length:"
                sData = RoundNum(udtSetting.SleeveCuffLength * udtGlobal.dUnits).ToString
                Call AddTableCells(table, col, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            table.BeginUpdate()
            ' The loop bound col covers every row written above, whichever of the optional blocks
            ' ran.
            For T = 0 To col
                For F = 0 To MaxTableCols
                    tblCell = table.Rows(T).Cells(F)
                    SetTableCells((tblCell), 0.3, Color.White)
                    ChangeCellLineStyle(tblCell, 0)
                Next F
            Next T
            table.EndUpdate()
        Catch exExcep As Exception
            Dim ThisMethod As String = MethodBase.GetCurrentMethod().Name
            Call GeneralError(ThisMethod, exExcep)

        End Try


    End Sub

    '''****************************************************************
    ''' <summary>
    ''' Creates tables of variables used for collar patterns and variations;
    ''' </summary>
    ''' <remarks>CALLED BY:	modFoundationMeasurementsTable.timer_Tick
    ''' ************************************************************************** 
    ''' Revision History
    ''' Date		Reason
    ''' 03/04/09			Added notched lapel collar setting variables
    ''' 12/24/12        Modified table layout for band collar
    '''************************************************************************ 

    Friend Sub CollarSettingsTable()

        ' The setup matches the other tables. bChgs follows the same fill-then-insert rule as in
        ' the sleeve table.
        Dim col As Integer
        Dim MaxTableCols As Integer = 1
        Dim F As Integer
        Dim Cnt As Integer
        Dim T As Integer
        Dim bChgs As Boolean

        Try
            Cnt = doc.Tables.Count
            Dim table = doc.Tables.Create(doc.Range.End, 1, 1)
            Dim tblCell As TableCell = Nothing
            table.Rows(0).Cells.Append()
            table = doc.Tables(Cnt)
            Call SetColumnWidth(table, 4)

            ' The first block decides what goes into row 0. Codes in the first case write nothing
            ' here. Code 38 shows a binding width, and every other code shows CollarWidth and sets
            ' bChgs.
            Select Case udtStyle.CollarStyle
                Case 16, 17, 28, 31, 33, 34, 39, 52 To 54
                    'for these collars, show collar foot or band width below
                Case 38
                    'interfaced trim/binding
                    sLabel = "Binding Width:"
                    ' The binding width is the constant 1 times dUnits, not a stored setting, so
                    ' it changes only with the unit factor.
                    sData = RoundNum(1 * udtGlobal.dUnits).ToString
                    Call AddTableCells(table, col, "StepLabel", "TableBodyStyle", sLabel, sData)
                    bChgs = True
                Case Else
                    'collar width
                    sLabel = "Collar Width:"
                    sData = RoundNum(udtSetting.CollarWidth * udtGlobal.dUnits).ToString
                    Call AddTableCells(table, col, "StepLabel", "TableBodyStyle", sLabel, sData)
                    bChgs = True
            End Select

            Select Case udtStyle.CollarStyle
                ' Styles 1 and 42 show point width and point spread. The spread row's insert is
                ' unconditional because the width row has just filled row col.
                Case 1, 42
                    'separate collar point variables
                    If bChgs = True Then
                        Dim newTblRow As TableRow = table.Rows.InsertAfter((col))
                        col += 1
                    End If
                    '    collar point width
                    sLabel = "Collar Point Width:"
                    sData = RoundNum(udtSetting.CollarPoint * udtGlobal.dUnits).ToString
                    Call AddTableCells(table, col, "StepLabel", "TableBodyStyle", sLabel, sData)
                    Dim newTblRow2 As TableRow = table.Rows.InsertAfter((col))
                    col += 1
                    sLabel = "Collar Point Spread:"
                    sData = RoundNum(udtSetting.CollarSpread * udtGlobal.dUnits).ToString
                    Call AddTableCells(table, col, "StepLabel", "TableBodyStyle", sLabel, sData)
                    bChgs = True
            End Select

            Select Case udtStyle.CollarStyle
                ' Style 2 shows only the point width, without a spread row.
                Case 2
                    'collar point width
                    If bChgs = True Then
                        Dim newTblRow As TableRow = table.Rows.InsertAfter((col))
                        col += 1
                    End If
                    sLabel = "Collar Point Width:"
                    sData = RoundNum(udtSetting.CollarPoint * udtGlobal.dUnits).ToString
                    Call AddTableCells(table, col, "StepLabel", "TableBodyStyle", sLabel, sData)
                    bChgs = True
            End Select

            'collar band
            If udtStyle.CollarBand = True Then
                ' The band rows take row 0 when nothing is written yet, and set bChgs. Width and
                ' height are always written together as two rows.
                If bChgs = True Then
                    Dim newTblRow As TableRow = table.Rows.InsertAfter((col))
                    col += 1
                End If
                '    collar band width & height
                sLabel = "Collar Band Width:"
                sData = RoundNum(udtSetting.CollarBandWidth * udtGlobal.dUnits).ToString
                Call AddTableCells(table, col, "StepLabel", "TableBodyStyle", sLabel, sData)
                Dim newTblRow3 As TableRow = table.Rows.InsertAfter((col))
                col += 1
                sLabel = "Collar Band Height:"
                sData = RoundNum(udtSetting.CollarBandHeight * udtGlobal.dUnits).ToString
                Call AddTableCells(table, col, "StepLabel", "TableBodyStyle", sLabel, sData)
                bChgs = True

            End If

            'stand variables
            Select Case udtStyle.CollarStyle
                ' Codes 16, 17 and 39 add nothing in the first block, so these cases take row 0
                ' unless the band rows were written. The band width and height fields are reused
                ' under the center back and center front labels.
                Case 16, 39
                    'collar band width & height
                    If bChgs = True Then
                        Dim newTblRow As TableRow = table.Rows.InsertAfter((col))
                        col += 1
                    End If
                    sLabel = "Width at Center Back:"
                    sData = RoundNum(udtSetting.CollarBandWidth * udtGlobal.dUnits).ToString
                    Call AddTableCells(table, col, "StepLabel", "TableBodyStyle", sLabel, sData)
                    Dim newTblRow3 As TableRow = table.Rows.InsertAfter((col))
                    col += 1
                    sLabel = "Height at Center Front:"
                    sData = RoundNum(udtSetting.CollarBandHeight * udtGlobal.dUnits).ToString
                    Call AddTableCells(table, col, "StepLabel", "TableBodyStyle", sLabel, sData)
                ' Code 17 shows only the width row taken from CollarBandWidth and leaves out the
                ' front height row. bChgs is not set afterwards, and no later block depends on it
                ' for this code.
                Case 17
                    If bChgs = True Then
                        Dim newTblRow As TableRow = table.Rows.InsertAfter((col))
                        col += 1
                    End If
                    sLabel = "Width at Center Back:"
                    sData = RoundNum(udtSetting.CollarBandWidth * udtGlobal.dUnits).ToString
                    Call AddTableCells(table, col, "StepLabel", "TableBodyStyle", sLabel, sData)
            End Select

            'notched lapel variables
            If udtStyle.CollarStyle = 26 Then
                'notch width
                If bChgs = True Then
                    ' Notched lapel style 26 writes seven rows. Only the first insert depends on
                    ' bChgs. The next six each follow a row just written, so col grows by six
                    ' inside this block.
                    Dim newTblRow As TableRow = table.Rows.InsertAfter((col))
                    col += 1
                End If
                sLabel = "Notch Width:"
                sData = RoundNum(udtSetting.NotchWidth * udtGlobal.dUnits).ToString
                Call AddTableCells(table, col, "StepLabel", "TableBodyStyle", sLabel, sData)
                Dim newTblRow2 As TableRow = table.Rows.InsertAfter((col))
                col += 1

                '    notch depth
                sLabel = "Notch Depth:"
                sData = RoundNum(udtSetting.NotchDepth * udtGlobal.dUnits).ToString
                Call AddTableCells(table, col, "StepLabel", "TableBodyStyle", sLabel, sData)
                Dim newTblRow3 As TableRow = table.Rows.InsertAfter((col))
                col += 1

                '   notch angle
                sLabel = "Notch Angle:"
                ' Only length values are multiplied by dUnits here. The notch angle and lapel
                ' angle are rounded as stored.
                sData = RoundNum(udtSetting.NotchAngle).ToString
                Call AddTableCells(table, col, "StepLabel", "TableBodyStyle", sLabel, sData)
                Dim newTblRow4 As TableRow = table.Rows.InsertAfter((col))
                col += 1

                '    lapel width
                sLabel = "Lapel Width:"
                sData = RoundNum(udtSetting.LapelWidth * udtGlobal.dUnits).ToString
                Call AddTableCells(table, col, "StepLabel", "TableBodyStyle", sLabel, sData)
                Dim newTblRow5 As TableRow = table.Rows.InsertAfter((col))
                col += 1

                '    lapel angle
                sLabel = "Lapel Angle:"
                sData = RoundNum(udtSetting.LapelAngle).ToString
                Call AddTableCells(table, col, "StepLabel", "TableBodyStyle", sLabel, sData)
                Dim newTblRow6 As TableRow = table.Rows.InsertAfter((col))
                col += 1

                '    collar point
                sLabel = "Collar Point:"
                ' Collar Point reads NotchPoint rather than CollarPoint, which the point-width
                ' rows above use.
                sData = RoundNum(udtSetting.NotchPoint * udtGlobal.dUnits).ToString
                Call AddTableCells(table, col, "StepLabel", "TableBodyStyle", sLabel, sData)
                Dim newTblRow7 As TableRow = table.Rows.InsertAfter((col))
                col += 1

                '   peak depth
                sLabel = "Notch Peak Depth:"
                sData = RoundNum(udtSetting.PeakDepth * udtGlobal.dUnits).ToString
                Call AddTableCells(table, col, "StepLabel", "TableBodyStyle", sLabel, sData)

            End If

            table.BeginUpdate()
            For T = 0 To col
                For F = 0 To MaxTableCols
                    tblCell = table.Rows(T).Cells(F)
                    SetTableCells((tblCell), 0.3, Color.White)
                    ChangeCellLineStyle(tblCell, 0)
                Next F
            Next T
            table.EndUpdate()
        Catch exExcep As Exception
            Dim ThisMethod As String = MethodBase.GetCurrentMethod().Name
            Call GeneralError(ThisMethod, exExcep)

        End Try

    End Sub

    '''****************************************************************
    ''' <summary>
    ''' Creates tables of variables used for pocket patterns and variations
    ''' </summary>
    ''' <remarks>CALLED BY:	modFoundationMeasurementsTable.timer_Tick
    ''' ************************************************************************** 
    ''' ************************************************************************** 
    ''' Revision History
    ''' Date		Reason
    ''' 03/04/09			Added pocket settings table
    ''' 11/23/23        Added Jeans integrated pocket type's settings table
    '''************************************************************************ 
    Friend Sub PocketSettingsTable()

        ' The pocket table uses the same setup. bChgs tracks whether any numbered pocket has
        ' already filled row col.
        Dim col As Integer
        Dim bChgs As Boolean
        Dim MaxTableCols As Integer = 1
        Dim F As Integer
        Dim Cnt As Integer
        Dim T As Integer

        Try
            Cnt = doc.Tables.Count
            Dim table = doc.Tables.Create(doc.Range.End, 1, 1)
            Dim tblCell As TableCell = Nothing
            table.Rows(0).Cells.Append()
            table = doc.Tables(Cnt)
            Call SetColumnWidth(table, 4)

            ' Each numbered pocket with a code above zero adds three rows: name, height and width.
            ' Pocket 1 writes into row 0 directly. Pockets 2 to 8 insert first only if an earlier
            ' pocket set bChgs. For example, with only pockets 2 and 5 set, pocket 2 fills rows 0
            ' to 2, pocket 5 inserts and fills rows 3 to 5, and col ends at 5.
            If udtStyle.Pocket1 > 0 Then
                'pocket on torso or back of pant that has same key as lower pocket
                'pocket1 variables
                sLabel = "Pocket 1:"
                ' The first row shows the pocket's name from udtStyleText, while the height and
                ' width come from the matching numbered fields of udtSetting. Adding another
                ' pocket slot needs both sets of fields and another copy of this block.
                sData = udtStyleText.Pocket1
                Call AddTableCells(table, col, "StepLabel", "TableBodyStyle", sLabel, sData)
                Dim newTblRow As TableRow = table.Rows.InsertAfter((col))
                col += 1
                '    pocket height
                sLabel = "Pocket Height:"
                sData = RoundNum(udtSetting.PktHeight1 * udtGlobal.dUnits).ToString
                Call AddTableCells(table, col, "StepLabel", "TableBodyStyle", sLabel, sData)
                Dim newTblRow2 As TableRow = table.Rows.InsertAfter((col))
                col += 1
                '    pocket width
                sLabel = "Pocket Width:"
                sData = RoundNum(udtSetting.PktWidth1 * udtGlobal.dUnits).ToString
                Call AddTableCells(table, col, "StepLabel", "TableBodyStyle", sLabel, sData)
                bChgs = True
            End If

            If udtStyle.Pocket2 > 0 Then
                'pocket on torso or back of pant that has same key as lower pocket
                'pocket2 variables
                If bChgs = True Then
                    Dim newTblRow As TableRow = table.Rows.InsertAfter((col))
                    col += 1
                End If
                sLabel = "Pocket 2:"
                sData = udtStyleText.Pocket2
                Call AddTableCells(table, col, "StepLabel", "TableBodyStyle", sLabel, sData)
                Dim newTblRow2 As TableRow = table.Rows.InsertAfter((col))
                col += 1
                '    pocket height
                sLabel = "Pocket Height:"
                sData = RoundNum(udtSetting.PktHeight2 * udtGlobal.dUnits).ToString
                Call AddTableCells(table, col, "StepLabel", "TableBodyStyle", sLabel, sData)
                Dim newTblRow3 As TableRow = table.Rows.InsertAfter((col))
                col += 1
                '    pocket width
                sLabel = "Pocket Width:"
                sData = RoundNum(udtSetting.PktWidth2 * udtGlobal.dUnits).ToString
                Call AddTableCells(table, col, "StepLabel", "TableBodyStyle", sLabel, sData)
                bChgs = True
            End If


            If udtStyle.Pocket3 > 0 Then
                'pocket on torso or back of pant that has same key as lower pocket
                'pocket3 variables
                If bChgs = True Then
                    Dim newTblRow As TableRow = table.Rows.InsertAfter((col))
                    col += 1
                End If
                sLabel = "Pocket 3:"
                sData = udtStyleText.Pocket3
                Call AddTableCells(table, col, "StepLabel", "TableBodyStyle", sLabel, sData)
                Dim newTblRow2 As TableRow = table.Rows.InsertAfter((col))
                col += 1
                '    pocket height
                sLabel = "Pocket Height:"
                sData = RoundNum(udtSetting.PktHeight3 * udtGlobal.dUnits).ToString
                Call AddTableCells(table, col, "StepLabel", "TableBodyStyle", sLabel, sData)
                Dim newTblRow3 As TableRow = table.Rows.InsertAfter((col))
                col += 1
                '    pocket width
                sLabel = "Pocket Width:"
                sData = RoundNum(udtSetting.PktWidth3 * udtGlobal.dUnits).ToString
                Call AddTableCells(table, col, "StepLabel", "TableBodyStyle", sLabel, sData)
                bChgs = True
            End If


            If udtStyle.Pocket4 > 0 Then
                'pocket on torso or back of pant that has same key as lower pocket
                'pocket4 variables
                If bChgs = True Then
                    Dim newTblRow As TableRow = table.Rows.InsertAfter((col))
                    col += 1
                End If
                sLabel = "Pocket 4:"
                sData = udtStyleText.Pocket4
                Call AddTableCells(table, col, "StepLabel", "TableBodyStyle", sLabel, sData)
                Dim newTblRow2 As TableRow = table.Rows.InsertAfter((col))
                col += 1
                '    pocket height
                sLabel = "Pocket Height:"
                sData = RoundNum(udtSetting.PktHeight4 * udtGlobal.dUnits).ToString
                Call AddTableCells(table, col, "StepLabel", "TableBodyStyle", sLabel, sData)
                Dim newTblRow3 As TableRow = table.Rows.InsertAfter((col))
                col += 1
                '    pocket width
                sLabel = "Pocket Width:"
                sData = RoundNum(udtSetting.PktWidth4 * udtGlobal.dUnits).ToString
                Call AddTableCells(table, col, "StepLabel", "TableBodyStyle", sLabel, sData)
                bChgs = True
            End If

            'pocket5 variables
            If udtStyle.Pocket5 > 0 Then
                If bChgs = True Then
                    Dim newTblRow As TableRow = table.Rows.InsertAfter((col))
                    col += 1
                End If
                ' Pockets 5 to 8 use Flap labels but read the same kind of numbered PktHeight and
                ' PktWidth fields as pockets 1 to 4.
                sLabel = "Flap 5:"
                sData = udtStyleText.Pocket5
                Call AddTableCells(table, col, "StepLabel", "TableBodyStyle", sLabel, sData)
                Dim newTblRow2 As TableRow = table.Rows.InsertAfter((col))
                col += 1
                '    pocket height
                sLabel = "Flap Height:"
                sData = RoundNum(udtSetting.PktHeight5 * udtGlobal.dUnits).ToString
                Call AddTableCells(table, col, "StepLabel", "TableBodyStyle", sLabel, sData)
                Dim newTblRow3 As TableRow = table.Rows.InsertAfter((col))
                col += 1
                '    pocket width
                sLabel = "Flap Width:"
                sData = RoundNum(udtSetting.PktWidth5 * udtGlobal.dUnits).ToString
                Call AddTableCells(table, col, "StepLabel", "TableBodyStyle", sLabel, sData)
                bChgs = True
            End If

            'pocket6 variables - added for pocket 6
            If udtStyle.Pocket6 > 0 Then
                If bChgs = True Then
                    Dim newTblRow As TableRow = table.Rows.InsertAfter((col))
                    col += 1
                End If
                sLabel = "Flap 6:"
                sData = udtStyleText.Pocket6
                Call AddTableCells(table, col, "StepLabel", "TableBodyStyle", sLabel, sData)
                Dim newTblRow2 As TableRow = table.Rows.InsertAfter((col))
                col += 1
                '    pocket height
                sLabel = "Flap Height:"
                sData = RoundNum(udtSetting.PktHeight6 * udtGlobal.dUnits).ToString
                Call AddTableCells(table, col, "StepLabel", "TableBodyStyle", sLabel, sData)
                Dim newTblRow3 As TableRow = table.Rows.InsertAfter((col))
                col += 1
                '    pocket width
                sLabel = "Flap Width:"
                sData = RoundNum(udtSetting.PktWidth6 * udtGlobal.dUnits).ToString
                Call AddTableCells(table, col, "StepLabel", "TableBodyStyle", sLabel, sData)
                bChgs = True
            End If

            'pocket7 variables - added for pocket 7
            If udtStyle.Pocket7 > 0 Then
                If bChgs = True Then
                    Dim newTblRow As TableRow = table.Rows.InsertAfter((col))
                    col += 1
                End If
                sLabel = "Flap 7:"
                sData = udtStyleText.Pocket7
                Call AddTableCells(table, col, "StepLabel", "TableBodyStyle", sLabel, sData)
                Dim newTblRow2 As TableRow = table.Rows.InsertAfter((col))
                col += 1
                '    pocket height
                sLabel = "Flap Height:"
                sData = RoundNum(udtSetting.PktHeight7 * udtGlobal.dUnits).ToString
                Call AddTableCells(table, col, "StepLabel", "TableBodyStyle", sLabel, sData)
                Dim newTblRow3 As TableRow = table.Rows.InsertAfter((col))
                col += 1
                '    pocket width
                sLabel = "Flap Width:"
                sData = RoundNum(udtSetting.PktWidth7 * udtGlobal.dUnits).ToString
                Call AddTableCells(table, col, "StepLabel", "TableBodyStyle", sLabel, sData)
                bChgs = True
            End If

            'pocket8 variables - added for pocket 8
            If udtStyle.Pocket8 > 0 Then
                If bChgs = True Then
                    Dim newTblRow As TableRow = table.Rows.InsertAfter((col))
                    col += 1
                End If
                sLabel = "Flap 8:"
                sData = udtStyleText.Pocket8
                Call AddTableCells(table, col, "StepLabel", "TableBodyStyle", sLabel, sData)
                Dim newTblRow2 As TableRow = table.Rows.InsertAfter((col))
                col += 1
                '    pocket height
                sLabel = "Flap Height:"
                sData = RoundNum(udtSetting.PktHeight8 * udtGlobal.dUnits).ToString
                Call AddTableCells(table, col, "StepLabel", "TableBodyStyle", sLabel, sData)
                Dim newTblRow3 As TableRow = table.Rows.InsertAfter((col))
                col += 1
                '    pocket width
                sLabel = "Flap Width:"
                sData = RoundNum(udtSetting.PktWidth8 * udtGlobal.dUnits).ToString
                Call AddTableCells(table, col, "StepLabel", "TableBodyStyle", sLabel, sData)
                bChgs = True
            End If

            'pocket variables
            If udtStyle.LPocket > 0 Then
                'pocket variables
                If bChgs = True Then
                    ' When earlier pockets exist and image dividers are on, a dashed divider row
                    ' is inserted before the integrated pocket rows, then another row is inserted
                    ' for the style name. With no earlier pockets, the style row takes row 0 and
                    ' no divider is added, even when dividers are on.
                    If udtGuideText.IncludeImageDividers = True Then
                        Dim newTblRow As TableRow = table.Rows.InsertAfter((col))
                        col += 1
                        sLabel = "-----"
                        sData = "------"
                        ' Divider rows pass TableCellDividerStyle for both cells instead of the
                        ' label and body styles, so they format differently from data rows.
                        Call AddTableCells(table, col, "TableCellDividerStyle", "TableCellDividerStyle", sLabel, sData)
                    End If
                    Dim newTblRow2 As TableRow = table.Rows.InsertAfter((col))
                    col += 1
                End If
                '    pocket style
                sLabel = "Integrated Pocket Style:"
                sData = udtStyleText.LPocket
                Call AddTableCells(table, col, "StepLabel", "TableBodyStyle", sLabel, sData)
                '    pocket height (except for zipper pocket)
                Select Case udtStyleText.LPocket
                    ' The rows after the style row depend on its text. Welt and Slash add height,
                    ' opening and bag depth. Zip Pouch adds opening and bag depth. Inseam adds
                    ' only bag depth. Trouser, Scoop, Jeans and Western add opening, pocket depth
                    ' and bag depth. Any other text leaves only the style row.
                    Case "Welt", "Slash"
                        Dim newTblRow3 As TableRow = table.Rows.InsertAfter((col))
                        col += 1
                        sLabel = "Pocket Height:"
                        sData = RoundNum(udtSetting.LPocketHeight * udtGlobal.dUnits).ToString
                        Call AddTableCells(table, col, "StepLabel", "TableBodyStyle", sLabel, sData)
                        Dim newTblRow4 As TableRow = table.Rows.InsertAfter((col))
                        col += 1
                        '      pocket opening
                        sLabel = "Pocket Opening:"
                        sData = RoundNum(udtSetting.PktOpen * udtGlobal.dUnits).ToString
                        Call AddTableCells(table, col, "StepLabel", "TableBodyStyle", sLabel, sData)
                        Dim newTblRow5 As TableRow = table.Rows.InsertAfter((col))
                        col += 1
                        '      pocket bag depth
                        sLabel = "Pocket Bag Depth:"
                        sData = RoundNum(udtSetting.BagDepth * udtGlobal.dUnits).ToString
                        Call AddTableCells(table, col, "StepLabel", "TableBodyStyle", sLabel, sData)

                    Case "Zip Pouch"
                        Dim newTblRow3 As TableRow = table.Rows.InsertAfter((col))
                        col += 1
                        '      pocket opening
                        sLabel = "Pocket Opening:"
                        sData = RoundNum(udtSetting.PktOpen * udtGlobal.dUnits).ToString
                        Call AddTableCells(table, col, "StepLabel", "TableBodyStyle", sLabel, sData)
                        Dim newTblRow4 As TableRow = table.Rows.InsertAfter((col))
                        col += 1
                        '      pocket bag depth
                        sLabel = "Pocket Bag Depth:"
                        sData = RoundNum(udtSetting.BagDepth * udtGlobal.dUnits).ToString
                        Call AddTableCells(table, col, "StepLabel", "TableBodyStyle", sLabel, sData)

                    Case "Inseam"
                        Dim newTblRow3 As TableRow = table.Rows.InsertAfter((col))
                        col += 1
                        '      pocket bag depth
                        sLabel = "Pocket Bag Depth:"
                        sData = RoundNum(udtSetting.BagDepth * udtGlobal.dUnits).ToString
                        Call AddTableCells(table, col, "StepLabel", "TableBodyStyle", sLabel, sData)

                    Case "Trouser", "Scoop", "Jeans", "Western"
                        Dim newTblRow3 As TableRow = table.Rows.InsertAfter((col))
                        col += 1
                        '      pocket opening
                        sLabel = "Pocket Opening:"
                        sData = RoundNum(udtSetting.PktOpen * udtGlobal.dUnits).ToString
                        Call AddTableCells(table, col, "StepLabel", "TableBodyStyle", sLabel, sData)
                        Dim newTblRow4 As TableRow = table.Rows.InsertAfter((col))
                        col += 1
                        '      pocket depth
                        sLabel = "Pocket Depth:"
                        ' Pocket Depth reads PktDepth, a separate field from the BagDepth shown in
                        ' the next row.
                        sData = RoundNum(udtSetting.PktDepth * udtGlobal.dUnits).ToString
                        Call AddTableCells(table, col, "StepLabel", "TableBodyStyle", sLabel, sData)
                        Dim newTblRow5 As TableRow = table.Rows.InsertAfter((col))
                        col += 1
                        '      pocket bag depth
                        sLabel = "Pocket Bag Depth:"
                        sData = RoundNum(udtSetting.BagDepth * udtGlobal.dUnits).ToString
                        Call AddTableCells(table, col, "StepLabel", "TableBodyStyle", sLabel, sData)

                End Select
            End If


            table.BeginUpdate()
            For T = 0 To col
                For F = 0 To MaxTableCols
                    tblCell = table.Rows(T).Cells(F)
                    SetTableCells((tblCell), 0.3, Color.White)
                    ChangeCellLineStyle(tblCell, 0)
                Next F
            Next T
            table.EndUpdate()

        Catch exExcep As Exception
            Dim ThisMethod As String = MethodBase.GetCurrentMethod().Name
            Call GeneralError(ThisMethod, exExcep)

        End Try

    End Sub

    '''****************************************************************
    ''' <summary>
    ''' Upper settings table used for back garments
    ''' </summary>
    ''' <remarks>CALLED BY:	modFoundationMeasurementsTable.timer_Tick
    ''' ************************************************************************** 
    ''' Revision History
    ''' Date 		Reason
    ''' 1/17/09			Added facing settings
    ''' 1/23/09         Added front neckline, hemline treatment values
    '''************************************************************************ 
    Friend Sub UpperSettingsTable()

        ' The upper table uses the same setup. bChgs matters only for the neckline rows, because
        ' the first unconditional row comes right after them.
        Dim col As Integer
        Dim bChgs As Boolean
        Dim MaxTableCols As Integer = 1
        Dim F As Integer
        Dim Cnt As Integer
        Dim T As Integer

        Try
            Cnt = doc.Tables.Count
            Dim table = doc.Tables.Create(doc.Range.End, 1, 1)
            Dim tblCell As TableCell = Nothing
            table.Rows(0).Cells.Append()
            table = doc.Tables(Cnt)
            Call SetColumnWidth(table, 4)

            'Front Neck
            Select Case udtStyle.FNeckline
                ' Front neckline depth is shown for the listed codes, with 7 To 11 covering that
                ' range. Codes 6 and 12 to 19 have empty cases and add nothing, like unlisted
                ' codes. A written row sets bChgs so that the rows below insert first.
                Case 1, 2, 3, 4, 5, 7 To 11, 20, 25, 100
                    sLabel = "Front Neckline Depth:"
                    sData = RoundNum(udtSetting.FNeckDepth * udtGlobal.dUnits).ToString
                    Call AddTableCells(table, col, "StepLabel", "TableBodyStyle", sLabel, sData)
                    bChgs = True
                Case 6
                Case 12
                Case 13
                Case 14
                Case 15
                Case 16
                Case 17
                Case 18
                Case 19
            End Select

            'Back Neck
            Select Case udtStyle.BNeckline
                ' Back neckline depth is shown for codes 1 to 3, 5 and 6. It inserts a row only if
                ' the front depth already filled row col.
                Case 1 To 3, 5, 6
                    If bChgs = True Then
                        Dim newTblRow As TableRow = table.Rows.InsertAfter((col))
                        col += 1
                    End If
                    'back neck depth
                    sLabel = "Back Neckline Depth:"
                    sData = RoundNum(udtSetting.BNeckDepth * udtGlobal.dUnits).ToString
                    Call AddTableCells(table, col, "StepLabel", "TableBodyStyle", sLabel, sData)
                    bChgs = True
            End Select

            'neck width
            If bChgs = True Then
                ' Neckline width and neckline point are shown for every upper style. The width
                ' takes row 0 only when neither depth row was written. From here on each row
                ' inserts without a bChgs check, because at least this row is filled.
                Dim newTblRow As TableRow = table.Rows.InsertAfter((col))
                col += 1
            End If
            sLabel = "Neckline Width:"
            sData = RoundNum(udtSetting.NeckWidth * udtGlobal.dUnits).ToString
            Call AddTableCells(table, col, "StepLabel", "TableBodyStyle", sLabel, sData)
            Dim newTblRow6 As TableRow = table.Rows.InsertAfter((col))
            col += 1
            sLabel = "Neckline Point:"
            sData = RoundNum(udtSetting.NeckPoint * udtGlobal.dUnits).ToString
            Call AddTableCells(table, col, "StepLabel", "TableBodyStyle", sLabel, sData)

            ' With image dividers enabled, a dashed row separates the neckline group from the side
            ' points.
            If udtGuideText.IncludeImageDividers = True Then
                Dim newTblRow As TableRow = table.Rows.InsertAfter((col))
                col += 1
                sLabel = "-----"
                sData = "------"
                Call AddTableCells(table, col, "TableCellDividerStyle", "TableCellDividerStyle", sLabel, sData)
            End If

            ' side/arm point 
            Dim newTblRow2 As TableRow = table.Rows.InsertAfter((col))
            ' Side/arm, side/waist and side/hip points follow as three rows on every path.
            col += 1
            sLabel = "Side/Arm Point:"
            sData = RoundNum(udtSetting.SideArmPoint * udtGlobal.dUnits).ToString
            Call AddTableCells(table, col, "StepLabel", "TableBodyStyle", sLabel, sData)

            ' side/waist point 
            Dim newTblRow3 As TableRow = table.Rows.InsertAfter((col))
            col += 1
            sLabel = "Side/Waist Point:"
            sData = RoundNum(udtSetting.SideWaistPoint * udtGlobal.dUnits).ToString
            Call AddTableCells(table, col, "StepLabel", "TableBodyStyle", sLabel, sData)

            'Side/Hip Point 
            Dim newTblRow4 As TableRow = table.Rows.InsertAfter((col))
            col += 1
            sLabel = "Side/Hip Point:"
            sData = RoundNum(udtSetting.SideHipPoint * udtGlobal.dUnits).ToString
            Call AddTableCells(table, col, "StepLabel", "TableBodyStyle", sLabel, sData)

            If udtGuideText.IncludeImageDividers = True Then
                Dim newTblRow As TableRow = table.Rows.InsertAfter((col))
                col += 1
                sLabel = "-----"
                sData = "------"
                Call AddTableCells(table, col, "TableCellDividerStyle", "TableCellDividerStyle", sLabel, sData)
            End If
            'all garments
            Dim newTblRow5 As TableRow = table.Rows.InsertAfter((col))
            col += 1
            sLabel = "Armhole Depth:"
            ' Armhole Depth reads ArmDropSetting. The swimwear table reads a different field,
            ' Armdrop, for the same label.
            sData = RoundNum(udtSetting.ArmDropSetting * udtGlobal.dUnits).ToString
            Call AddTableCells(table, col, "StepLabel", "TableBodyStyle", sLabel, sData)

            ' Raise Waistline is added only for ULength 2, 3 or 4. newTblRow5 is reused here only
            ' to receive the inserted row.
            If udtStyle.ULength = 4 Or udtStyle.ULength = 2 Or udtStyle.ULength = 3 Then
                newTblRow5 = table.Rows.InsertAfter((col))
                col += 1
                sLabel = "Raise Waistline:"
                sData = RoundNum(udtSetting.RaiseWaist * udtGlobal.dUnits).ToString
                Call AddTableCells(table, col, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            newTblRow5 = table.Rows.InsertAfter((col))
            col += 1
            sLabel = "Hip Depth:"
            sData = RoundNum(udtSetting.HipDepth * udtGlobal.dUnits).ToString
            Call AddTableCells(table, col, "StepLabel", "TableBodyStyle", sLabel, sData)

            'shoulder strap variables
            If udtGuideText.IncludeImageDividers = True Then
                Dim newTblRow As TableRow = table.Rows.InsertAfter((col))
                col += 1
                sLabel = "-----"
                sData = "------"
                Call AddTableCells(table, col, "TableCellDividerStyle", "TableCellDividerStyle", sLabel, sData)
            End If
            ' The three shoulder rows are skipped for the strap, bandeau, halter and raglan
            ' bodices named here. Every other bodice text adds shoulder height, length and point.
            Select Case udtStyleText.BodiceStyle
                Case "Spaghetti Strap", "Bandeau", "Halter", "Raglan"
                    'do nothing
                Case Else
                    'more shoulder strap variables
                    Dim newTblRow8 As TableRow = table.Rows.InsertAfter((col))
                    col += 1
                    sLabel = "Shoulder Height:"
                    sData = RoundNum(udtSetting.ShoulderHeight * udtGlobal.dUnits).ToString
                    Call AddTableCells(table, col, "StepLabel", "TableBodyStyle", sLabel, sData)

                    Dim newTblRow9 As TableRow = table.Rows.InsertAfter((col))
                    col += 1
                    sLabel = "Shoulder Length:"
                    sData = RoundNum(udtSetting.ShoulderLength * udtGlobal.dUnits).ToString
                    Call AddTableCells(table, col, "StepLabel", "TableBodyStyle", sLabel, sData)

                    Dim newTblRow10 As TableRow = table.Rows.InsertAfter((col))
                    col += 1
                    sLabel = "Shoulder Point:"
                    sData = RoundNum(udtSetting.ShoulderPoint * udtGlobal.dUnits).ToString
                    Call AddTableCells(table, col, "StepLabel", "TableBodyStyle", sLabel, sData)
            End Select


            'Center Front Extension
            Select Case udtStyleText.UStyle
                ' CF and CB extension rows appear only for these upper style texts.
                Case "Classic", "Tee Shirt", "Tank", "Dolman", "Warm Up"
                    'more center front extension variables 
                    Dim newTblRow12 As TableRow = table.Rows.InsertAfter((col))
                    col += 1
                    sLabel = "CF Extension:"
                    sData = RoundNum(udtSetting.CfExtension * udtGlobal.dUnits).ToString
                    Call AddTableCells(table, col, "StepLabel", "TableBodyStyle", sLabel, sData)
                    Dim newTblRow13 As TableRow = table.Rows.InsertAfter((col))
                    col += 1
                    sLabel = "CB Extension"
                    sData = RoundNum(udtSetting.CbExtension * udtGlobal.dUnits).ToString
                    Call AddTableCells(table, col, "StepLabel", "TableBodyStyle", sLabel, sData)
            End Select

            'button size
            Select Case udtStyle.UClosure
                ' Button size appears at most once. UClosure 1, 20 or 22 shows it. Otherwise
                ' BClosure 3 shows it. Both read ButtonWidth.
                Case 1, 20, 22
                    Dim newTblRow14 As TableRow = table.Rows.InsertAfter((col))
                    col += 1
                    sLabel = "Button Size:"
                    sData = RoundNum(udtSetting.ButtonWidth * udtGlobal.dUnits).ToString
                    Call AddTableCells(table, col, "StepLabel", "TableBodyStyle", sLabel, sData)

                Case Else
                    Select Case udtStyle.BClosure
                        Case 3
                            Dim newTblRow14 As TableRow = table.Rows.InsertAfter((col))
                            col += 1
                            sLabel = "Button Size:"
                            sData = RoundNum(udtSetting.ButtonWidth * udtGlobal.dUnits).ToString
                            Call AddTableCells(table, col, "StepLabel", "TableBodyStyle", sLabel, sData)
                    End Select
            End Select

            'zipper variables
            If udtStyle.UClosure = 2 Or udtStyle.UClosure = 4 Or udtStyle.BClosure = 1 Then
                ' Zipper type appears when UClosure is 2 or 4 or BClosure is 1. The text comes
                ' from GetZipperType.
                Dim newTblRow15 As TableRow = table.Rows.InsertAfter((col))
                col += 1
                sLabel = "Zipper Type:"
                sData = GetZipperType()
                Call AddTableCells(table, col, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            'lower pant or skirt length variables
            Select Case udtStyleText.UStyle
                ' Bodysuit adds no length row. Leotard shows crotch width instead. Every other
                ' upper style shows a neck-to-hem length.
                Case "Bodysuit"
                    'do nothing
                Case "Leotard"
                    Dim newTblRow16 As TableRow = table.Rows.InsertAfter((col))
                    col += 1
                    sLabel = "Crotch Width:"
                    sData = RoundNum(udtSetting.CrotchWidth * udtGlobal.dUnits).ToString
                    Call AddTableCells(table, col, "StepLabel", "TableBodyStyle", sLabel, sData)
                Case Else
                    ' This length adds udtMeas.Cb to GetSkirtSummaryFinishedLength. For example,
                    ' FinLength 30 with a ruffle treatment of width 4 gives iFinLength 34. With Cb
                    ' 16 and dUnits 1, the row shows CInt(50), which is 50.
                    iFinLength = GetSkirtSummaryFinishedLength()
                    Dim newTblRow16 As TableRow = table.Rows.InsertAfter((col))
                    col += 1
                    sLabel = "CB Neck to Hem Length:"
                    sData = CInt((iFinLength + udtMeas.Cb) * udtGlobal.dUnits).ToString
                    Call AddTableCells(table, col, "StepLabel", "TableBodyStyle", sLabel, sData)
            End Select

            'hemline flare
            If udtStyle.HemlineSweep = 2 Then
                ' Hemline flare is shown only when HemlineSweep is 2.
                Dim newTblRow17 As TableRow = table.Rows.InsertAfter((col))
                col += 1
                sLabel = "Hemline Flare:"
                sData = RoundNum(udtSetting.HemFlare * udtGlobal.dUnits).ToString
                Call AddTableCells(table, col, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If


            'stretch type
            Dim newTblRow18 As TableRow = table.Rows.InsertAfter((col))
            ' Stretch type is written for every upper style, after the optional length and flare
            ' rows.
            col += 1
            sLabel = "Stretch Type:"
            sData = udtStyleText.StretchFactor
            Call AddTableCells(table, col, "StepLabel", "TableBodyStyle", sLabel, sData)

            'hemline treatment and variables
            If udtStyle.HemlineTreatment > 0 Then
                'skirt and dress lower edge measurements
                If udtGuideText.IncludeImageDividers = True Then
                    ' The divider before the hemline rows appears only when a treatment is set and
                    ' image dividers are enabled.
                    Dim newTblRow As TableRow = table.Rows.InsertAfter((col))
                    col += 1
                    sLabel = "-----"
                    sData = "------"
                    Call AddTableCells(table, col, "TableCellDividerStyle", "TableCellDividerStyle", sLabel, sData)
                End If
                Select Case udtStyle.HemlineTreatment
                    ' Treatment 3 shows ruffle width and gathers. Treatments 2, 4, 7 and 8 show
                    ' ruffle width only. Treatment 6 shows godet height and width. Any other
                    ' positive code gets at most the divider.
                    Case 3
                        'for waist yoke gathers, show yoke width and gathers from yoke to waist
                        newTblRow18 = table.Rows.InsertAfter((col))
                        col += 1
                        sLabel = "Hemline Width"
                        sData = RoundNum(udtSetting.RuffleWidth * udtGlobal.dUnits).ToString
                        Call AddTableCells(table, col, "StepLabel", "TableBodyStyle", sLabel, sData)
                        Dim newTblRow19 As TableRow = table.Rows.InsertAfter((col))
                        col += 1
                        sLabel = "Hemline Gathers"
                        sData = RoundNum(udtSetting.RuffleGathers * udtGlobal.dUnits).ToString
                        Call AddTableCells(table, col, "StepLabel", "TableBodyStyle", sLabel, sData)
                    Case 2, 4, 7, 8
                        newTblRow18 = table.Rows.InsertAfter((col))
                        col += 1
                        sLabel = "Hemline Width"
                        sData = RoundNum(udtSetting.RuffleWidth * udtGlobal.dUnits).ToString
                        Call AddTableCells(table, col, "StepLabel", "TableBodyStyle", sLabel, sData)

                    Case 6
                        ' godet height and width

                        newTblRow18 = table.Rows.InsertAfter((col))
                        col += 1
                        sLabel = "Godet Height"
                        sData = RoundNum(udtSetting.GodetHeight * udtGlobal.dUnits).ToString
                        Call AddTableCells(table, col, "StepLabel", "TableBodyStyle", sLabel, sData)

                        Dim newTblRow19 As TableRow = table.Rows.InsertAfter((col))
                        col += 1
                        sLabel = "Godet Width"
                        sData = RoundNum(udtSetting.GodetWidth * udtGlobal.dUnits).ToString
                        Call AddTableCells(table, col, "StepLabel", "TableBodyStyle", sLabel, sData)

                End Select
            End If
            ' col now counts every row written, whichever optional blocks ran, and the loop styles
            ' each one.
            table.BeginUpdate()
            For T = 0 To col
                For F = 0 To MaxTableCols
                    tblCell = table.Rows(T).Cells(F)
                    SetTableCells((tblCell), 0.3, Color.White)
                    ChangeCellLineStyle(tblCell, 0)
                Next F
            Next T
            table.EndUpdate()
        Catch exExcep As Exception
            Dim ThisMethod As String = MethodBase.GetCurrentMethod().Name
            Call GeneralError(ThisMethod, exExcep)

        End Try
    End Sub

    '''****************************************************************
    ''' <summary>
    ''' Creates tables of variables used for pant patterns and variations
    ''' </summary>
    ''' <remarks>CALLED BY:	modFoundationMeasurementsTable.timer_Tick
    ''' ************************************************************************** 
    ''' Revision History
    ''' Date		Reason
    ''' 1/23/09			Added flat pattern case for waist circum and hip depth
    ''' 9/19/14         Removed legs from crotch width
    '''************************************************************************ 
    Friend Sub PMVPantsSettingsTable()

        ' Panty styles are handed to PMVPantiesSettingsTable, and the method exits before creating
        ' a table of its own, so these styles get the panties table instead of this one.
        Select Case udtStyleText.LStyle
            Case "Briefs", "Hip Huggers", "Bikinis", "Thong", "String Bikini", "Waist Brief", "Bloomers", "Tap Pants"
                'variables table routine
                Call PMVPantiesSettingsTable()
                Exit Sub
        End Select
        Dim col As Integer
        Dim MaxTableCols As Integer = 1
        Dim F As Integer
        Dim Cnt As Integer
        Dim T As Integer

        Try
            Cnt = doc.Tables.Count
            Dim table = doc.Tables.Create(doc.Range.End, 1, 1)
            Dim tblCell As TableCell = Nothing
            table.Rows(0).Cells.Append()
            table = doc.Tables(Cnt)
            Call SetColumnWidth(table, 4)

            'waist width
            sLabel = "Waist Circumference:"
            ' Waist Circumference reads the LowWaist setting. Hip Depth always follows in row 1,
            ' so every later block can insert without a bChgs flag.
            sData = RoundNum(udtSetting.LowWaist * udtGlobal.dUnits).ToString
            Call AddTableCells(table, col, "StepLabel", "TableBodyStyle", sLabel, sData)

            Dim newTblRow As TableRow = table.Rows.InsertAfter((col))
            col += 1
            sLabel = "Hip Depth:"
            sData = RoundNum(udtSetting.HipDepth * udtGlobal.dUnits).ToString
            Call AddTableCells(table, col, "StepLabel", "TableBodyStyle", sLabel, sData)

            Select Case udtStyleText.LStyle
                ' Running shorts, booty shorts and boxers get no hip shape row. All other styles
                ' add it from HipShape.
                Case "Running Shorts", "Booty Shorts", "Boxers"
                    'no hip shape for running shorts, booty shorts & boxers
                Case Else
                    newTblRow = table.Rows.InsertAfter((col))
                    col += 1
                    sLabel = "Hip Shape:"
                    sData = RoundNum(udtSetting.HipShape * udtGlobal.dUnits).ToString
                    Call AddTableCells(table, col, "StepLabel", "TableBodyStyle", sLabel, sData)

            End Select


            Select Case udtStyle.LWaist

                ' Waistline width is added for waist codes 1 to 4 only.
                Case 1 To 4
                    'don't add flat pattern measurements
                    newTblRow = table.Rows.InsertAfter((col))
                    col += 1
                    sLabel = "Waistline Width:"
                    sData = RoundNum(udtSetting.WaistbandWidth * udtGlobal.dUnits).ToString
                    Call AddTableCells(table, col, "StepLabel", "TableBodyStyle", sLabel, sData)

            End Select

            Select Case udtStyleText.LStyle

                ' Sideseam movement and pant hem movement are written as a pair for every style
                ' not listed here.
                Case "Running Shorts", "Booty Shorts", "Boxers", "Tap Pants"
                    'do nothing
                Case Else
                    newTblRow = table.Rows.InsertAfter((col))
                    col += 1
                    sLabel = "Sideseam Movement:"
                    sData = RoundNum(udtSetting.SSMove * udtGlobal.dUnits).ToString
                    Call AddTableCells(table, col, "StepLabel", "TableBodyStyle", sLabel, sData)
                    newTblRow = table.Rows.InsertAfter((col))
                    col += 1
                    sLabel = "Pant Hem Movement:"
                    sData = RoundNum(udtSetting.PantHemMove * udtGlobal.dUnits).ToString
                    Call AddTableCells(table, col, "StepLabel", "TableBodyStyle", sLabel, sData)
            End Select

            'waist drops
            Select Case udtStyleText.LStyle
                ' Every style except Boxers gets three waist drop rows: center front, center back
                ' and sideseam. When image dividers are on, a divider row follows them.
                Case "Boxers"
                    'do nothing
                Case Else
                    newTblRow = table.Rows.InsertAfter((col))
                    col += 1
                    sLabel = "Center Front Waist Drop:"
                    sData = RoundNum(udtSetting.CfDrop * udtGlobal.dUnits).ToString
                    Call AddTableCells(table, col, "StepLabel", "TableBodyStyle", sLabel, sData)
                    newTblRow = table.Rows.InsertAfter((col))
                    col += 1
                    sLabel = "Center Back Waist Drop:"
                    sData = RoundNum(udtSetting.CbDrop * udtGlobal.dUnits).ToString
                    Call AddTableCells(table, col, "StepLabel", "TableBodyStyle", sLabel, sData)
                    newTblRow = table.Rows.InsertAfter((col))
                    col += 1
                    sLabel = "Sideseam Waist Drop:"
                    sData = RoundNum(udtSetting.SsDrop * udtGlobal.dUnits).ToString
                    Call AddTableCells(table, col, "StepLabel", "TableBodyStyle", sLabel, sData)
                    If udtGuideText.IncludeImageDividers = True Then
                        newTblRow = table.Rows.InsertAfter((col))
                        col += 1
                        sLabel = "-----"
                        sData = "------"
                        Call AddTableCells(table, col, "TableCellDividerStyle", "TableCellDividerStyle", sLabel, sData)
                    End If
            End Select

            Select Case udtStyleText.LStyle
                ' Front and back crotch extensions are written as a pair for styles not listed
                ' here.
                Case "Running Shorts", "Booty Shorts", "Boxers", "Tap Pants"
                    'do nothing
                Case Else
                    'more pant variables
                    newTblRow = table.Rows.InsertAfter((col))
                    col += 1
                    sLabel = "Front Crotch Extension:"
                    sData = RoundNum(udtSetting.FCrotchExt * udtGlobal.dUnits).ToString
                    Call AddTableCells(table, col, "StepLabel", "TableBodyStyle", sLabel, sData)
                    newTblRow = table.Rows.InsertAfter((col))
                    col += 1
                    sLabel = "Back Crotch Extension:"
                    sData = RoundNum(udtSetting.BCrotchExt * udtGlobal.dUnits).ToString
                    Call AddTableCells(table, col, "StepLabel", "TableBodyStyle", sLabel, sData)
            End Select

            'new more pant variables
            Select Case udtStyleText.LStyle
                Case "Running Shorts", "Booty Shorts", "Boxers"
                    'do nothing
                Case Else
                    newTblRow = table.Rows.InsertAfter((col))
                    col += 1
                    sLabel = "Inseam Length:"
                    ' Inseam uses CInt, so the length is shown as a whole number under
                    ' round-half-to-even: 30.5 becomes 30 and 31.5 becomes 32.
                    sData = CInt(udtSetting.PantsFinLength * udtGlobal.dUnits).ToString
                    Call AddTableCells(table, col, "StepLabel", "TableBodyStyle", sLabel, sData)
                    ' Hem circumference is included for leg styles 1 and 2 only. Knee width and
                    ' knee depth follow for every style that reaches this branch.
                    If udtStyle.PantLegStyle = 2 Or udtStyle.PantLegStyle = 1 Then
                        newTblRow = table.Rows.InsertAfter((col))
                        col += 1
                        sLabel = "Hem Circumference:"
                        sData = RoundNum(udtSetting.PantHemCir * udtGlobal.dUnits).ToString
                        Call AddTableCells(table, col, "StepLabel", "TableBodyStyle", sLabel, sData)
                    End If
                    newTblRow = table.Rows.InsertAfter((col))
                    col += 1
                    sLabel = "Knee Width:"
                    sData = RoundNum(udtSetting.KneeCir * udtGlobal.dUnits).ToString
                    Call AddTableCells(table, col, "StepLabel", "TableBodyStyle", sLabel, sData)
                    newTblRow = table.Rows.InsertAfter((col))
                    col += 1
                    sLabel = "Knee Depth:"
                    sData = RoundNum(udtSetting.KneeDepth * udtGlobal.dUnits).ToString
                    Call AddTableCells(table, col, "StepLabel", "TableBodyStyle", sLabel, sData)
            End Select

            'side panel pocket variables
            If udtStyleText.LStyle = "Side Panel" Then
                ' Side Panel adds three rows. Panel width is converted with CInt. The front and
                ' back gore positions read the FDartPosition and BDartPosition fields.
                newTblRow = table.Rows.InsertAfter((col))
                col += 1
                sLabel = "Panel Width:"
                sData = CInt(udtSetting.PantPanelWidth * udtGlobal.dUnits).ToString
                Call AddTableCells(table, col, "StepLabel", "TableBodyStyle", sLabel, sData)
                newTblRow = table.Rows.InsertAfter((col))
                col += 1
                sLabel = "Front Gore Position:"
                sData = RoundNum(udtSetting.FDartPosition * udtGlobal.dUnits).ToString
                Call AddTableCells(table, col, "StepLabel", "TableBodyStyle", sLabel, sData)
                newTblRow = table.Rows.InsertAfter((col))
                col += 1
                sLabel = "Back Gore Position:"
                sData = RoundNum(udtSetting.BDartPosition * udtGlobal.dUnits).ToString
                Call AddTableCells(table, col, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            ' Yoke depth is added only when LStyle equals this exact string.
            If udtStyleText.LStyle = " Stretch Yoke Pants" Then
                newTblRow = table.Rows.InsertAfter((col))
                col += 1
                sLabel = "Yoke Depth:"
                sData = RoundNum(udtSetting.FYokeDepth * udtGlobal.dUnits).ToString
                Call AddTableCells(table, col, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            'hemline flare
            If udtStyle.PantLegStyle = 3 Or udtStyle.PantLegStyle = 5 Then
                ' Hemline flare is shown for leg styles 3 and 5 and uses CInt, like the inseam
                ' row.
                newTblRow = table.Rows.InsertAfter((col))
                col += 1
                sLabel = "Hemline Flare:"
                sData = CInt(udtSetting.PantFlare * udtGlobal.dUnits).ToString
                Call AddTableCells(table, col, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            'zipper variables
            If udtStyle.LClosure = 2 Or udtStyle.LClosure = 4 Or udtStyle.LClosure = 3 Then
                ' Zipper type appears for LClosure 2, 3 or 4.
                newTblRow = table.Rows.InsertAfter((col))
                col += 1
                sLabel = "Zipper Type:"
                sData = GetZipperType()
                Call AddTableCells(table, col, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            'stretch type
            newTblRow = table.Rows.InsertAfter((col))
            col += 1
            ' Stretch type is written on every path through this table.
            sLabel = "Stretch Type:"
            sData = udtStyleText.StretchFactor
            Call AddTableCells(table, col, "StepLabel", "TableBodyStyle", sLabel, sData)

            'hemline treatment and variables
            If udtStyle.HemlineTreatment > 0 Then
                'skirt and dress lower edge measurements
                If udtGuideText.IncludeImageDividers = True Then
                    ' A divider separates the hemline rows only when a treatment is set and image
                    ' dividers are on.
                    newTblRow = table.Rows.InsertAfter((col))
                    col += 1
                    sLabel = "-----"
                    sData = "------"
                    Call AddTableCells(table, col, "TableCellDividerStyle", "TableCellDividerStyle", sLabel, sData)
                End If
            End If

            ' The remaining hemline rows come from separate tests on the same HemlineTreatment
            ' value, so at most one group runs. Treatment 5 adds cuff width, 3 adds ruffle width
            ' and gathers, 6 adds godet size, and 2, 4, 7, 8 or 9 add ruffle width alone.
            If udtStyle.HemlineTreatment = 5 Then 'pant cuffs
                'for pants  and shorts cuff height
                newTblRow = table.Rows.InsertAfter((col))
                col += 1
                sLabel = "Pant Cuff Width:"
                sData = RoundNum(udtSetting.PantCuffWidth * udtGlobal.dUnits).ToString
                Call AddTableCells(table, col, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If
            If udtStyle.HemlineTreatment = 3  'waist ruffle
                'for waist yoke gathers, show yoke width and gathers from yoke to waist
                newTblRow = table.Rows.InsertAfter((col))
                col += 1
                sLabel = "Hemline Width:"
                sData = RoundNum(udtSetting.RuffleWidth * udtGlobal.dUnits).ToString
                Call AddTableCells(table, col, "StepLabel", "TableBodyStyle", sLabel, sData)
                newTblRow = table.Rows.InsertAfter((col))
                col += 1
                sLabel = "Ruffle Gathers:"
                sData = RoundNum(udtSetting.RuffleGathers * udtGlobal.dUnits).ToString
                Call AddTableCells(table, col, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            If udtStyle.HemlineTreatment = 6 Then  ' added for godet
                ' godet height and width
                newTblRow = table.Rows.InsertAfter((col))
                col += 1
                sLabel = "Godet Height:"
                sData = RoundNum(udtSetting.GodetHeight * udtGlobal.dUnits).ToString
                Call AddTableCells(table, col, "StepLabel", "TableBodyStyle", sLabel, sData)

                newTblRow = table.Rows.InsertAfter((col))
                col += 1
                sLabel = "Godet Width:"
                sData = RoundNum(udtSetting.GodetWidth * udtGlobal.dUnits).ToString
                Call AddTableCells(table, col, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            Select Case udtStyle.HemlineTreatment

                'for skirts and dresses, show ruffle width
                Case 2, 4, 7, 8, 9

                    newTblRow = table.Rows.InsertAfter((col))
                    col += 1
                    sLabel = "Hemline Width:"
                    sData = RoundNum(udtSetting.RuffleWidth * udtGlobal.dUnits).ToString
                    Call AddTableCells(table, col, "StepLabel", "TableBodyStyle", sLabel, sData)

            End Select
            ' col now covers every row written, including any hemline rows, and the loop styles
            ' each one.
            table.BeginUpdate()
            For T = 0 To col
                For F = 0 To MaxTableCols
                    tblCell = table.Rows(T).Cells(F)
                    SetTableCells((tblCell), 0.3, Color.White)
                    ChangeCellLineStyle(tblCell, 0)
                Next F
            Next T
            table.EndUpdate()

        Catch exExcep As Exception
            Dim ThisMethod As String = MethodBase.GetCurrentMethod().Name
            Call GeneralError(ThisMethod, exExcep)

        End Try

    End Sub

    '''****************************************************************
    ''' <summary>
    ''' Table for settings variables for panties patterns 
    ''' </summary>
    ''' <remarks>CALLED BY:	modFoundationMeasurementsTable.timer_Tick
    ''' </remarks>
    '''************************************************************************ 
    Friend Sub PMVPantiesSettingsTable()

        ' The panties table uses the same setup. Its first two rows are fixed, so no bChgs flag is
        ' needed.
        Dim col As Integer
        Dim MaxTableCols As Integer = 1
        Dim F As Integer
        Dim Cnt As Integer
        Dim T As Integer

        Try
            Cnt = doc.Tables.Count
            Dim table = doc.Tables.Create(doc.Range.End, 1, 1)
            Dim tblCell As TableCell = Nothing
            table.Rows(0).Cells.Append()
            table = doc.Tables(Cnt)
            Call SetColumnWidth(table, 4)


            'crotch width
            sLabel = "Crotch Width:"
            ' Crotch width fills row 0 and CF waist drop fills row 1 for every panty style.
            sData = RoundNum(udtSetting.CrotchWidth * udtGlobal.dUnits).ToString
            Call AddTableCells(table, col, "StepLabel", "TableBodyStyle", sLabel, sData)

            Dim newTblRow As TableRow = table.Rows.InsertAfter((col))
            col += 1
            sLabel = "CF Waist Drop:"
            sData = RoundNum(udtSetting.CfDrop * udtGlobal.dUnits).ToString
            Call AddTableCells(table, col, "StepLabel", "TableBodyStyle", sLabel, sData)

            ' Only Tap Pants adds a waistline width row.
            If udtStyleText.LStyle = "Tap Pants" Then
                newTblRow = table.Rows.InsertAfter((col))
                col += 1
                sLabel = "Waistline Width:"
                sData = RoundNum(udtSetting.WaistbandWidth * udtGlobal.dUnits).ToString
                Call AddTableCells(table, col, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            Select Case udtStyleText.LStyle

                'pant styleline for briefs, hip huggers, bikinis
                Case "Briefs", "Hip Huggers", "Bikinis"
                    ' Briefs, Hip Huggers and Bikinis show the LDarts text as the styleline row.
                    newTblRow = table.Rows.InsertAfter((col))
                    col += 1
                    sLabel = "Panty Styleline:"
                    sData = udtStyleText.LDarts
                    Call AddTableCells(table, col, "StepLabel", "TableBodyStyle", sLabel, sData)

            End Select

            'panty stretch type
            newTblRow = table.Rows.InsertAfter((col))
            col += 1
            sLabel = "Panty Stretch Type:"
            ' The last row reads PantyStretch, a separate text from the StretchFactor used by the
            ' other tables.
            sData = udtStyleText.PantyStretch
            Call AddTableCells(table, col, "StepLabel", "TableBodyStyle", sLabel, sData)

            table.BeginUpdate()
            For T = 0 To col
                For F = 0 To MaxTableCols
                    tblCell = table.Rows(T).Cells(F)
                    SetTableCells((tblCell), 0.3, Color.White)
                    ChangeCellLineStyle(tblCell, 0)
                Next F
            Next T
            table.EndUpdate()

        Catch exExcep As Exception
            Dim ThisMethod As String = MethodBase.GetCurrentMethod().Name
            Call GeneralError(ThisMethod, exExcep)

        End Try
    End Sub

    '''****************************************************************
    ''' <summary>
    ''' Creates tables of variables used for activewear pants patterns and variations
    ''' </summary>
    ''' <remarks>CALLED BY:	modFoundationMeasurementsTable.timer_Tick
    ''' ************************************************************************** 
    ''' Revision History
    ''' Date		Reason
    ''' 03/04/09			Added table 
    ''' </remarks>
    '''************************************************************************ 
    Friend Sub PMVActivewearPantsSettingsTable()
        '*************************************************************
        'PURPOSE:	Creates tables of variables used for activewear pants 
        '           patterns and variations
        'CALLED BY:	FoundationMeasurementsTable()
        'CALLS:     NA
        '*************************************************************
        Dim col As Integer
        ' The activewear table uses the same setup, with newTblRow declared once and reused for
        ' every insert.
        Dim MaxTableCols As Integer = 1
        Dim F As Integer
        Dim Cnt As Integer
        Dim T As Integer

        Try
            Cnt = doc.Tables.Count
            Dim table = doc.Tables.Create(doc.Range.End, 1, 1)
            Dim tblCell As TableCell = Nothing
            table.Rows(0).Cells.Append()
            table = doc.Tables(Cnt)
            Call SetColumnWidth(table, 4)
            Dim newTblRow As TableRow

            ' Briefs and Booty Shorts skip the leg rows. Every other style starts with the
            ' PantLenOption text in row 0, followed by the inseam row.
            Select Case udtStyleText.LStyle
                Case "Briefs", "Booty Shorts"
                    'do nothing
                Case Else
                    sLabel = "Pant Length:"
                    sData = udtStyleText.PantLenOption
                    Call AddTableCells(table, col, "StepLabel", "TableBodyStyle", sLabel, sData)
                    newTblRow = table.Rows.InsertAfter((col))
                    col += 1

                    'shorts - bermuda or knee length
                    sLabel = "Inseam Length:"
                    ' The inseam is converted with CInt, as in the pants table, so half values
                    ' round to the nearest even whole number.
                    sData = CInt(udtSetting.PantsFinLength * udtGlobal.dUnits).ToString
                    Call AddTableCells(table, col, "StepLabel", "TableBodyStyle", sLabel, sData)
                    'pant hem circum
                    If udtStyle.PantLegStyle = 2 Or udtStyle.PantLegStyle = 1 Or udtStyle.PantLegStyle = 5 Then
                        'don't change legstyle to 2 or 1 - for now just active wear has these values
                        newTblRow = table.Rows.InsertAfter((col))
                        ' Here hem circumference is included for leg styles 1, 2 and 5. The pants
                        ' table includes only 1 and 2.
                        col += 1
                        sLabel = "Hem Circumference:"
                        sData = RoundNum(udtSetting.PantHemCir * udtGlobal.dUnits).ToString
                        Call AddTableCells(table, col, "StepLabel", "TableBodyStyle", sLabel, sData)
                    End If
                    newTblRow = table.Rows.InsertAfter((col))
                    col += 1
                    sLabel = "Knee Width:"
                    sData = RoundNum(udtSetting.KneeCir * udtGlobal.dUnits).ToString
                    Call AddTableCells(table, col, "StepLabel", "TableBodyStyle", sLabel, sData)
                    newTblRow = table.Rows.InsertAfter((col))
                    col += 1
                    sLabel = "Knee Depth:"
                    sData = RoundNum(udtSetting.KneeDepth * udtGlobal.dUnits).ToString
                    Call AddTableCells(table, col, "StepLabel", "TableBodyStyle", sLabel, sData)
                    ' Within this table, hemline flare is tied to leg style 3 alone.
                    If udtStyle.PantLegStyle = 3 Then
                        'hemline flare
                        newTblRow = table.Rows.InsertAfter((col))
                        col += 1
                        sLabel = "Hemline Flare:"
                        sData = CInt(udtSetting.PantFlare * udtGlobal.dUnits).ToString
                        Call AddTableCells(table, col, "StepLabel", "TableBodyStyle", sLabel, sData)
                    End If
            End Select

            ' The crotch extension rows come after the optional leg group, each after an inserted
            ' row.
            newTblRow = table.Rows.InsertAfter((col))
            col += 1
            'more pant variables
            sLabel = "Front Crotch Extension:"
            sData = RoundNum(udtSetting.FCrotchExt * udtGlobal.dUnits).ToString
            Call AddTableCells(table, col, "StepLabel", "TableBodyStyle", sLabel, sData)
            newTblRow = table.Rows.InsertAfter((col))
            col += 1
            sLabel = "Back Crotch Extension:"
            sData = RoundNum(udtSetting.BCrotchExt * udtGlobal.dUnits).ToString
            Call AddTableCells(table, col, "StepLabel", "TableBodyStyle", sLabel, sData)

            table.BeginUpdate()
            For T = 0 To col
                For F = 0 To MaxTableCols
                    tblCell = table.Rows(T).Cells(F)
                    SetTableCells((tblCell), 0.3, Color.White)
                    ChangeCellLineStyle(tblCell, 0)
                Next F
            Next T
            table.EndUpdate()

        Catch exExcep As Exception
            Dim ThisMethod As String = MethodBase.GetCurrentMethod().Name
            Call GeneralError(ThisMethod, exExcep)

        End Try
    End Sub

    '''****************************************************************
    ''' <summary>
    ''' Creates tables of variables used for skirt patterns and variations
    ''' </summary>
    ''' <remarks>CALLED BY:	modFoundationMeasurementsTable.timer_Tick
    ''' ************************************************************************** 
    ''' Revision History
    ''' Date 		Reason
    ''' 1/23/09			Added hemline treatment variables
    ''' </remarks>
    '''************************************************************************ 
    Friend Sub PMVSkirtSettingsTable()

        ' The skirt table uses the same setup. Its first three rows are fixed, so no bChgs flag is
        ' needed.
        Dim col As Integer
        Dim MaxTableCols As Integer = 1
        Dim F As Integer
        Dim Cnt As Integer
        Dim T As Integer

        Try
            Cnt = doc.Tables.Count
            Dim table = doc.Tables.Create(doc.Range.End, 1, 1)
            Dim tblCell As TableCell = Nothing
            table.Rows(0).Cells.Append()
            table = doc.Tables(Cnt)
            Call SetColumnWidth(table, 4)

            'waist width
            sLabel = "Waistline Width:"
            ' Waistline width, waist circumference and hip depth fill rows 0 to 2 for every skirt,
            ' so each later row inserts without a check.
            sData = RoundNum(udtSetting.WaistbandWidth * udtGlobal.dUnits).ToString
            Call AddTableCells(table, col, "StepLabel", "TableBodyStyle", sLabel, sData)

            'waist circumference
            Dim newTblRow As TableRow = table.Rows.InsertAfter((col))
            col += 1
            sLabel = "Waist Circumference:"
            sData = RoundNum(udtSetting.LowWaist * udtGlobal.dUnits).ToString
            Call AddTableCells(table, col, "StepLabel", "TableBodyStyle", sLabel, sData)

            'hip depth
            newTblRow = table.Rows.InsertAfter((col))
            col += 1
            sLabel = "Hip Depth:"
            sData = RoundNum(udtSetting.HipDepth * udtGlobal.dUnits).ToString
            Call AddTableCells(table, col, "StepLabel", "TableBodyStyle", sLabel, sData)

            'panel width
            If udtStyleText.LStyle = "Side Panel" Then
                ' Side Panel adds a panel width row converted with CInt. Unlike the pants table,
                ' no gore position rows are added.
                newTblRow = table.Rows.InsertAfter((col))
                col += 1
                sLabel = "Panel Width:"
                sData = CInt(udtSetting.PantPanelWidth * udtGlobal.dUnits).ToString
                Call AddTableCells(table, col, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            ' Yoke depth is added only when LStyle equals this exact string.
            If udtStyleText.LStyle = " Stretch Yoke" Then
                newTblRow = table.Rows.InsertAfter((col))
                col += 1
                sLabel = "Yoke Depth:"
                sData = RoundNum(udtSetting.FYokeDepth * udtGlobal.dUnits).ToString
                Call AddTableCells(table, col, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            'hemline tratment variables
            If udtStyle.HemlineTreatment > 0 Then

                ' Here the hemline rows come before the length row, whereas the upper table places
                ' them after stretch type. Treatment 3 gives width and gathers, 2, 4, 7 and 8 give
                ' width only, and 6 gives godet height and width.
                Select Case udtStyle.HemlineTreatment
                    Case 3
                        'for waist yoke gathers, show yoke width and gathers from yoke to waist
                        newTblRow = table.Rows.InsertAfter((col))
                        col += 1
                        sLabel = "Hemline Width"
                        sData = RoundNum(udtSetting.RuffleWidth * udtGlobal.dUnits).ToString
                        Call AddTableCells(table, col, "StepLabel", "TableBodyStyle", sLabel, sData)
                        newTblRow = table.Rows.InsertAfter((col))
                        col += 1
                        sLabel = "Hemline Gathers"
                        sData = RoundNum(udtSetting.RuffleGathers * udtGlobal.dUnits).ToString
                        Call AddTableCells(table, col, "StepLabel", "TableBodyStyle", sLabel, sData)
                    Case 2, 4, 7, 8    'the width of the ruffle
                        newTblRow = table.Rows.InsertAfter((col))
                        col += 1
                        sLabel = "Hemline Width"
                        sData = RoundNum(udtSetting.RuffleWidth * udtGlobal.dUnits).ToString
                        Call AddTableCells(table, col, "StepLabel", "TableBodyStyle", sLabel, sData)
                    Case 6
                        ' godet height and width
                        newTblRow = table.Rows.InsertAfter((col))
                        col += 1
                        sLabel = "Godet Height"
                        sData = RoundNum(udtSetting.GodetHeight * udtGlobal.dUnits).ToString
                        Call AddTableCells(table, col, "StepLabel", "TableBodyStyle", sLabel, sData)

                        newTblRow = table.Rows.InsertAfter((col))
                        col += 1
                        sLabel = "Godet Width"
                        sData = RoundNum(udtSetting.GodetWidth * udtGlobal.dUnits).ToString
                        Call AddTableCells(table, col, "StepLabel", "TableBodyStyle", sLabel, sData)

                End Select
            End If

            'finished length
            iFinLength = GetSkirtSummaryFinishedLength()
            newTblRow = table.Rows.InsertAfter((col))
            col += 1

            sLabel = "CB Waist to Hem Length:"
            ' Unlike the upper table, udtMeas.Cb is not added, so this length runs from the waist.
            ' For example, FinLength 25 with a ruffle of width 5 gives iFinLength 30, and with
            ' dUnits 1 the row shows CInt(30), which is 30.
            sData = CInt((iFinLength) * udtGlobal.dUnits).ToString
            Call AddTableCells(table, col, "StepLabel", "TableBodyStyle", sLabel, sData)

            ' Zipper type appears for LClosure 2, 3 or 4, as in the pants table.
            If udtStyle.LClosure = 2 Or udtStyle.LClosure = 4 Or udtStyle.LClosure = 3 Then
                'zipper variables
                newTblRow = table.Rows.InsertAfter((col))
                col += 1
                sLabel = "Zipper Type:"
                sData = GetZipperType()
                Call AddTableCells(table, col, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            'stretch type
            newTblRow = table.Rows.InsertAfter((col))
            ' Stretch type is written for every skirt, followed by an optional divider.
            col += 1
            sLabel = "Stretch Type:"
            sData = udtStyleText.StretchFactor
            Call AddTableCells(table, col, "StepLabel", "TableBodyStyle", sLabel, sData)
            'skirt lower edge measurements
            If udtGuideText.IncludeImageDividers = True Then
                newTblRow = table.Rows.InsertAfter((col))
                col += 1
                sLabel = "-----"
                sData = "------"
                Call AddTableCells(table, col, "TableCellDividerStyle", "TableCellDividerStyle", sLabel, sData)
            End If
            'more pant variables
            newTblRow = table.Rows.InsertAfter((col))
            ' Sideseam movement and the three waist drops close the table as four rows on every
            ' path.
            col += 1
            sLabel = "Sideseam Movement:"
            sData = RoundNum(udtSetting.SSMove * udtGlobal.dUnits).ToString
            Call AddTableCells(table, col, "StepLabel", "TableBodyStyle", sLabel, sData)

            newTblRow = table.Rows.InsertAfter((col))
            col += 1
            sLabel = "Center Front Waist Drop:"
            sData = RoundNum(udtSetting.CfDrop * udtGlobal.dUnits).ToString
            Call AddTableCells(table, col, "StepLabel", "TableBodyStyle", sLabel, sData)
            newTblRow = table.Rows.InsertAfter((col))
            col += 1
            sLabel = "Center Back Waist Drop:"
            sData = RoundNum(udtSetting.CbDrop * udtGlobal.dUnits).ToString
            Call AddTableCells(table, col, "StepLabel", "TableBodyStyle", sLabel, sData)
            newTblRow = table.Rows.InsertAfter((col))
            col += 1

            sLabel = "Sideseam Waist Drop:"
            sData = RoundNum(udtSetting.SsDrop * udtGlobal.dUnits).ToString
            Call AddTableCells(table, col, "StepLabel", "TableBodyStyle", sLabel, sData)

            table.BeginUpdate()
            For T = 0 To col
                For F = 0 To MaxTableCols
                    tblCell = table.Rows(T).Cells(F)
                    SetTableCells((tblCell), 0.3, Color.White)
                    ChangeCellLineStyle(tblCell, 0)
                Next F
            Next T
            table.EndUpdate()
        Catch exExcep As Exception
            Dim ThisMethod As String = MethodBase.GetCurrentMethod().Name
            Call GeneralError(ThisMethod, exExcep)

        End Try

    End Sub

    '''****************************************************************
    ''' <summary>
    ''' Table with muslin settings measurements.
    ''' </summary>
    ''' <remarks>CALLED BY:	modFoundationMeasurementsTable.timer_Tick
    ''' ************************************************************************** 
    ''' Revision History
    ''' Date 		Reason
    ''' 4/22/09	        Removed extra rows for facings
    ''' 10/28/2023      Change the way finished length is described on jeans
    ''' </remarks>
    '''************************************************************************ 
    Friend Sub PMVSeamsAndEaseTable()

        ' The seams and ease table uses the same setup.
        Dim col As Integer
        Dim MaxTableCols As Integer = 1
        Dim F As Integer
        Dim Cnt As Integer
        Dim T As Integer

        Try
            Cnt = doc.Tables.Count
            Dim table = doc.Tables.Create(doc.Range.End, 1, 1)
            Dim tblCell As TableCell = Nothing
            table.Rows(0).Cells.Append()
            table = doc.Tables(Cnt)

            Call SetColumnWidth(table, 4)

            sLabel = "Seam Allowance:"
            ' The seam allowance text comes complete from GetSeamsByUnits. The hem allowance is
            ' scaled and rounded here from HemWidth.
            sData = GetSeamsByUnits()
            Call AddTableCells(table, col, "StepLabel", "TableBodyStyle", sLabel, sData)

            Dim newTblRow As TableRow = table.Rows.InsertAfter((col))
            col += 1
            sLabel = "Hem Allowance:"
            sData = RoundNum(udtSetting.HemWidth * udtGlobal.dUnits).ToString
            Call AddTableCells(table, col, "StepLabel", "TableBodyStyle", sLabel, sData)

            'don't show ease for maternity
            If giGarmentType = 9 Then
                'no ease for maternity
                GoTo EndTable
            End If


            ' Garment type 9 has already jumped past this point to EndTable, so it shows only the
            ' two allowance rows and still goes through the formatting pass.
            Select Case giGarmentType
                ' Type 11 gets chest ease here. It also gets waist and hip ease from the later
                ' branch, and crotch ease when the style is Bodysuit. A type 11 bodysuit therefore
                ' has six rows, ending with col at 5.
                Case 11
                    newTblRow = table.Rows.InsertAfter((col))
                    col += 1
                    sLabel = "Chest Ease:"
                    sData = RoundNum(udtSetting.ChestEase * udtGlobal.dUnits).ToString
                    Call AddTableCells(table, col, "StepLabel", "TableBodyStyle", sLabel, sData)

                ' Among type 10 styles, the listed corset styles show chest and waist ease.
                ' Bustier, Waist Cincher and Bra Top Corset add hip ease as well. Any other type
                ' 10 style shows only the allowances, because type 10 is not in the later waist
                ' and hip list.
                Case 10
                    ' chest, waist and hip ease for underwear styles
                    Select Case udtStyleText.UStyle
                        Case "18th Corset", "Corset Stay 1", "16th Early Corset 1", "16th Late Corset",
                             "17th Corset 1", "17th Corset 2"
                            newTblRow = table.Rows.InsertAfter((col))
                            col += 1
                            sLabel = "Chest Ease:"
                            sData = RoundNum(udtSetting.ChestEase * udtGlobal.dUnits).ToString
                            Call AddTableCells(table, col, "StepLabel", "TableBodyStyle", sLabel, sData)

                            'waist
                            newTblRow = table.Rows.InsertAfter((col))
                            col += 1
                            sLabel = "Waist Ease:"
                            sData = RoundNum(udtSetting.WaistEase * udtGlobal.dUnits).ToString
                            Call AddTableCells(table, col, "StepLabel", "TableBodyStyle", sLabel, sData)

                        Case "Bustier", "Waist Cincher", "Bra Top Corset"
                            newTblRow = table.Rows.InsertAfter((col))
                            col += 1
                            sLabel = "Chest Ease:"
                            sData = RoundNum(udtSetting.ChestEase * udtGlobal.dUnits).ToString
                            Call AddTableCells(table, col, "StepLabel", "TableBodyStyle", sLabel, sData)

                            'waist
                            newTblRow = table.Rows.InsertAfter((col))
                            col += 1
                            sLabel = "Waist Ease:"
                            sData = RoundNum(udtSetting.WaistEase * udtGlobal.dUnits).ToString
                            Call AddTableCells(table, col, "StepLabel", "TableBodyStyle", sLabel, sData)

                            'hip
                            newTblRow = table.Rows.InsertAfter((col))
                            col += 1
                            sLabel = "Hip Ease:"
                            sData = RoundNum(udtSetting.HipEase * udtGlobal.dUnits).ToString
                            Call AddTableCells(table, col, "StepLabel", "TableBodyStyle", sLabel, sData)

                    End Select
            End Select

            ' For type 1, Fitting Top and Fitting Leotard get chest ease. Every type 1 style
            ' except Fitting Bra then gets waist and hip ease. So Fitting Bra shows only the
            ' allowances, while Fitting Top shows chest, waist and hip.
            If giGarmentType = 1 Then
                Select Case udtStyleText.UStyle
                    Case "Fitting Top", "Fitting Leotard"
                        'chest
                        newTblRow = table.Rows.InsertAfter((col))
                        col += 1
                        sLabel = "Chest Ease:"
                        sData = RoundNum(udtSetting.ChestEase * udtGlobal.dUnits).ToString
                        Call AddTableCells(table, col, "StepLabel", "TableBodyStyle", sLabel, sData)
                End Select
                'waist and hip ease for fitting garments
                Select Case udtStyleText.UStyle
                    Case "Fitting Bra"
                        'don't show hip and waist ease for fitting bra
                    Case Else
                        newTblRow = table.Rows.InsertAfter((col))
                        col += 1
                        sLabel = "Waist Ease:"
                        sData = RoundNum(udtSetting.WaistEase * udtGlobal.dUnits).ToString
                        Call AddTableCells(table, col, "StepLabel", "TableBodyStyle", sLabel, sData)

                        'hip
                        newTblRow = table.Rows.InsertAfter((col))
                        col += 1
                        sLabel = "Hip Ease:"
                        sData = RoundNum(udtSetting.HipEase * udtGlobal.dUnits).ToString
                        Call AddTableCells(table, col, "StepLabel", "TableBodyStyle", sLabel, sData)
                End Select

            Else
                Select Case giGarmentType
                    ' Types 6, 8 and 11 get waist and hip ease through the Else branch, which is
                    ' reached only when the type is not 1.
                    Case 6, 8, 11


                        'waist
                        newTblRow = table.Rows.InsertAfter((col))
                        col += 1
                        sLabel = "Waist Ease:"
                        sData = RoundNum(udtSetting.WaistEase * udtGlobal.dUnits).ToString
                        Call AddTableCells(table, col, "StepLabel", "TableBodyStyle", sLabel, sData)

                        'hip
                        newTblRow = table.Rows.InsertAfter((col))
                        col += 1
                        sLabel = "Hip Ease:"
                        sData = RoundNum(udtSetting.HipEase * udtGlobal.dUnits).ToString
                        Call AddTableCells(table, col, "StepLabel", "TableBodyStyle", sLabel, sData)
                End Select
            End If

            ' Crotch ease is added under three separate conditions: a type 11 Bodysuit, type 6
            ' with an LStyle code below 13, or the type 1 Fitting Pants style.
            If giGarmentType = 11 And udtStyleText.UStyle = "Bodysuit" Then
                newTblRow = table.Rows.InsertAfter((col))
                col += 1
                sLabel = "Crotch Ease:"
                sData = RoundNum(udtSetting.CrotchEase * udtGlobal.dUnits).ToString
                Call AddTableCells(table, col, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            If giGarmentType = 6 And udtStyle.LStyle < 13 Then
                newTblRow = table.Rows.InsertAfter((col))
                col += 1
                sLabel = "Crotch Ease:"
                sData = RoundNum(udtSetting.CrotchEase * udtGlobal.dUnits).ToString
                Call AddTableCells(table, col, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            If giGarmentType = 1 Then
                If udtStyleText.UStyle = "Fitting Pants" Then
                    newTblRow = table.Rows.InsertAfter((col))
                    col += 1
                    sLabel = "Crotch Ease:"
                    sData = RoundNum(udtSetting.CrotchEase * udtGlobal.dUnits).ToString
                    Call AddTableCells(table, col, "StepLabel", "TableBodyStyle", sLabel, sData)
                End If
            End If

' Both the normal path and the type 9 jump land here, so col holds the index of the last row
' written when formatting starts.
EndTable:

            table.BeginUpdate()
            For T = 0 To col
                For F = 0 To MaxTableCols
                    tblCell = table.Rows(T).Cells(F)
                    SetTableCells((tblCell), 0.3, Color.White)
                    ChangeCellLineStyle(tblCell, 0)
                Next F
            Next T
            table.EndUpdate()

        Catch exExcep As Exception
            Dim ThisMethod As String = MethodBase.GetCurrentMethod().Name
            Call GeneralError(ThisMethod, exExcep)

        End Try

    End Sub

    '''****************************************************************
    ''' <summary>
    ''' The settings table used for the swimwear block.
    ''' </summary>
    ''' <remarks>CALLED BY:	modFoundation.MeasurementsAddDataToTable
    ''' ************************************************************************** 
    ''' Modification history
    ''' Date         Reason
    ''' 4/22/09      Removed facing tables; added ornament, hemline treatment values; fixed crotch to hemline length for tankini
    ''' </remarks>
    '''************************************************************************ 

    Friend Sub PMVSwimwearSettingsTable()

        ' The swimwear table uses the same setup. bChgs records whether the neckline or shoulder
        ' groups have filled row col.
        Dim col As Integer
        Dim bChgs As Boolean
        Dim MaxTableCols As Integer = 1
        Dim F As Integer
        Dim Cnt As Integer
        Dim T As Integer

        Try
            Cnt = doc.Tables.Count
            Dim table = doc.Tables.Create(doc.Range.End, 1, 1)
            Dim tblCell As TableCell = Nothing
            table.Rows(0).Cells.Append()
            table = doc.Tables(Cnt)

            Call SetColumnWidth(table, 4)

            'Neckline (same as bodysuit) 3 variables 
            Select Case udtStyleText.BodiceStyle
                ' These bodices show four neckline rows, plus a divider when image dividers are
                ' on, and set bChgs so that later groups insert first.
                Case "Tank", "Halter", "Cut Out", "Plunge", "Ballerina", "Spaghetti Strap", "One Shoulder"
                    sLabel = "Front Neck Depth:"
                    sData = RoundNum(udtSetting.FNeckDepth * udtGlobal.dUnits).ToString
                    Call AddTableCells(table, col, "StepLabel", "TableBodyStyle", sLabel, sData)

                    Dim newTblRow As TableRow = table.Rows.InsertAfter((col))
                    col += 1
                    sLabel = "Back Neck Depth:"
                    sData = RoundNum(udtSetting.BNeckDepth * udtGlobal.dUnits).ToString
                    Call AddTableCells(table, col, "StepLabel", "TableBodyStyle", sLabel, sData)

                    newTblRow = table.Rows.InsertAfter((col))
                    col += 1
                    sLabel = "Neck Width:"
                    sData = RoundNum(udtSetting.NeckWidth * udtGlobal.dUnits).ToString
                    Call AddTableCells(table, col, "StepLabel", "TableBodyStyle", sLabel, sData)

                    newTblRow = table.Rows.InsertAfter((col))
                    col += 1
                    sLabel = "Neck Point:"
                    sData = RoundNum(udtSetting.NeckPoint * udtGlobal.dUnits).ToString
                    Call AddTableCells(table, col, "StepLabel", "TableBodyStyle", sLabel, sData)
                    If udtGuideText.IncludeImageDividers = True Then
                        newTblRow = table.Rows.InsertAfter((col))
                        col += 1
                        sLabel = "-----"
                        sData = "------"
                        Call AddTableCells(table, col, "TableCellDividerStyle", "TableCellDividerStyle", sLabel, sData)
                    End If
                    bChgs = True
            End Select

            'shoulder variables
            Select Case udtStyleText.BodiceStyle
                ' Shoulder rows come after the neckline group for these bodices. Halter and
                ' Spaghetti Strap have neckline rows but no shoulder rows. Bandeau has neither.
                Case "Tank", "Cut Out", "Plunge", "Ballerina", "One Shoulder"

                    If bChgs = True Then
                        Dim newTblRow As TableRow = table.Rows.InsertAfter((col))
                        col += 1
                    End If
                    sLabel = "Shoulder Length:"
                    sData = RoundNum(udtSetting.ShoulderLength * udtGlobal.dUnits).ToString
                    Call AddTableCells(table, col, "StepLabel", "TableBodyStyle", sLabel, sData)

                    Dim newTblRow6 As TableRow = table.Rows.InsertAfter((col))
                    col += 1
                    sLabel = "Shoulder Height:"
                    sData = RoundNum(udtSetting.ShoulderHeight * udtGlobal.dUnits).ToString
                    Call AddTableCells(table, col, "StepLabel", "TableBodyStyle", sLabel, sData)

                    Dim newTblRow7 As TableRow = table.Rows.InsertAfter((col))
                    col += 1
                    sLabel = "Shoulder Point:"
                    sData = RoundNum(udtSetting.ShoulderPoint * udtGlobal.dUnits).ToString
                    Call AddTableCells(table, col, "StepLabel", "TableBodyStyle", sLabel, sData)

                    If udtGuideText.IncludeImageDividers = True Then
                        Dim newTblRow As TableRow = table.Rows.InsertAfter((col))
                        col += 1
                        sLabel = "-----"
                        sData = "------"
                        Call AddTableCells(table, col, "TableCellDividerStyle", "TableCellDividerStyle", sLabel, sData)
                    End If
                    bChgs = True
            End Select

            If bChgs = True Then
                ' Armhole depth is written for every swimsuit. With a bodice that has no neckline
                ' or shoulder rows, such as Bandeau, it takes row 0. It reads Armdrop rather than
                ' the ArmDropSetting used in the upper table.
                Dim newTblRow42 As TableRow = table.Rows.InsertAfter((col))
                col += 1
            End If
            sLabel = "Armhole Depth:"
            sData = RoundNum(udtSetting.Armdrop * udtGlobal.dUnits).ToString
            Call AddTableCells(table, col, "StepLabel", "TableBodyStyle", sLabel, sData)

            'waist/hem variables
            If udtStyle.ULength = 2 Then
                ' Raise Waistline appears here only for ULength 2, while the upper table accepts
                ' 2, 3 and 4.
                Dim newTblRow As TableRow = table.Rows.InsertAfter((col))
                col += 1
                sLabel = "Raise Waistline:"
                sData = RoundNum(udtSetting.RaiseWaist * udtGlobal.dUnits).ToString
                Call AddTableCells(table, col, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            'waist/hem variables
            If udtStyleText.UStyle = "Bikini" Or udtStyleText.UStyle = "Tankini" Then
                ' Bikini and Tankini add a CF waist drop row.
                Dim newTblRow As TableRow = table.Rows.InsertAfter((col))
                col += 1
                sLabel = "CF Waist Drop:"
                sData = RoundNum(udtSetting.CfDrop * udtGlobal.dUnits).ToString
                Call AddTableCells(table, col, "StepLabel", "TableBodyStyle", sLabel, sData)

            End If

            If udtStyleText.UStyle = "Tankini" Then
                ' Tankini adds hip depth, CF and CB extensions, a waist-to-hem length and an
                ' optional divider. The length reads FinLength directly, without the ruffle
                ' adjustment from GetSkirtSummaryFinishedLength.
                Dim newTblRow As TableRow = table.Rows.InsertAfter((col))
                col += 1
                sLabel = "Hip Depth:"
                sData = RoundNum(udtSetting.HipDepth * udtGlobal.dUnits).ToString
                Call AddTableCells(table, col, "StepLabel", "TableBodyStyle", sLabel, sData)
                newTblRow = table.Rows.InsertAfter((col))
                col += 1
                sLabel = "CF Extension:"
                sData = RoundNum(udtSetting.CfExtension * udtGlobal.dUnits).ToString
                Call AddTableCells(table, col, "StepLabel", "TableBodyStyle", sLabel, sData)
                newTblRow = table.Rows.InsertAfter((col))
                col += 1
                sLabel = "CB Extension:"
                sData = RoundNum(udtSetting.CbExtension * udtGlobal.dUnits).ToString
                Call AddTableCells(table, col, "StepLabel", "TableBodyStyle", sLabel, sData)

                newTblRow = table.Rows.InsertAfter((col))
                col += 1
                sLabel = "Waist/Hem Length:"
                sData = RoundNum(udtSetting.FinLength * udtGlobal.dUnits).ToString
                Call AddTableCells(table, col, "StepLabel", "TableBodyStyle", sLabel, sData)

                If udtGuideText.IncludeImageDividers = True Then
                    newTblRow = table.Rows.InsertAfter((col))
                    col += 1
                    sLabel = "-----"
                    sData = "------"
                    Call AddTableCells(table, col, "TableCellDividerStyle", "TableCellDividerStyle", sLabel, sData)
                End If
            End If

            'skirt length

            If udtStyle.LStyle > 0 Then
                ' Any swimsuit with an LStyle code above zero shows a skirt length, also taken
                ' directly from FinLength and rounded with RoundNum. A Tankini with a skirt code
                ' therefore shows FinLength under two labels.
                Dim newTblRow As TableRow = table.Rows.InsertAfter((col))
                col += 1
                sLabel = "Skirt Length:"
                sData = RoundNum(udtSetting.FinLength * udtGlobal.dUnits).ToString
                Call AddTableCells(table, col, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            ' Crotch width is written for every swimsuit. Only Spaghetti Strap and Bandeau add a
            ' strap width row after it.
            Dim newTblRow8 As TableRow = table.Rows.InsertAfter((col))
            col += 1
            sLabel = "Crotch Width:"
            sData = RoundNum(udtSetting.CrotchWidth * udtGlobal.dUnits).ToString
            Call AddTableCells(table, col, "StepLabel", "TableBodyStyle", sLabel, sData)

            Select Case udtStyleText.BodiceStyle
                Case "Spaghetti Strap", "Bandeau"

                    Dim newTblRow18 As TableRow = table.Rows.InsertAfter((col))
                    col += 1
                    sLabel = "Strap Width:"
                    sData = RoundNum(udtSetting.StrapWidth * udtGlobal.dUnits).ToString
                    Call AddTableCells(table, col, "StepLabel", "TableBodyStyle", sLabel, sData)
            End Select

            ' Stretch type is written for every swimsuit. Bikini and Tankini add a separate panty
            ' stretch row from PantyStretch.
            Dim newTblRow19 As TableRow = table.Rows.InsertAfter((col))
            col += 1
            sLabel = "Stretch Type:"
            sData = udtStyleText.StretchFactor
            Call AddTableCells(table, col, "StepLabel", "TableBodyStyle", sLabel, sData)

            If udtStyleText.UStyle = "Bikini" Or udtStyleText.UStyle = "Tankini" Then
                Dim newTblRow As TableRow = table.Rows.InsertAfter((col))
                col += 1
                sLabel = "Panty Stretch:"
                sData = udtStyleText.PantyStretch
                Call AddTableCells(table, col, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            table.BeginUpdate()
            For T = 0 To col
                For F = 0 To MaxTableCols
                    tblCell = table.Rows(T).Cells(F)
                    SetTableCells((tblCell), 0.3, Color.White)
                    ChangeCellLineStyle(tblCell, 0)
                Next F
            Next T
            table.EndUpdate()

        Catch exExcep As Exception
            Dim ThisMethod As String = MethodBase.GetCurrentMethod().Name
            Call GeneralError(ThisMethod, exExcep)

        End Try


    End Sub

    '''****************************************************************
    ''' <summary>
    ''' Ceates tables of variables used for corset division;
    ''' </summary>
    '''*************************************************************************************************
    Friend Sub PMVCorsetSettingsTable()

        ' The corset table uses the same setup, and its row placement depends on which style text
        ' the first block matched.
        Dim col As Integer
        Dim MaxTableCols As Integer = 1
        Dim F As Integer
        Dim Cnt As Integer
        Dim T As Integer

        Try
            Cnt = doc.Tables.Count
            Dim table = doc.Tables.Create(doc.Range.End, 1, 1)
            Dim tblCell As TableCell = Nothing
            table.Rows(0).Cells.Append()
            table = doc.Tables(Cnt)
            Call SetColumnWidth(table, 4)

            ' The five styles in this case show CF length and CF waist depth. 16th Late Corset
            ' shows only CF waist depth. 18th Corset adds CB waist depth as a third row.
            Select Case udtStyleText.UStyle
                Case "Corset Stay 1", "Corset Stay 2", "16th Early Corset 1", "16th Early Corset 2", "17th Corset 1"
                    sLabel = "CF Length:"
                    sData = RoundNum(udtSetting.CfLength * udtGlobal.dUnits).ToString
                    Call AddTableCells(table, col, "StepLabel", "TableBodyStyle", sLabel, sData)
                    Dim newTblRow As TableRow = table.Rows.InsertAfter((col))
                    col += 1
                    sLabel = "CF Waist Depth:"
                    sData = RoundNum(udtSetting.CfWaistDepth * udtGlobal.dUnits).ToString
                    Call AddTableCells(table, col, "StepLabel", "TableBodyStyle", sLabel, sData)

                Case "16th Late Corset"
                    sLabel = "CF Waist Depth:"
                    sData = RoundNum(udtSetting.CfWaistDepth * udtGlobal.dUnits).ToString
                    Call AddTableCells(table, col, "StepLabel", "TableBodyStyle", sLabel, sData)

                Case "18th Corset"
                    sLabel = "CF Length:"
                    sData = RoundNum(udtSetting.CfLength * udtGlobal.dUnits).ToString
                    Call AddTableCells(table, col, "StepLabel", "TableBodyStyle", sLabel, sData)

                    Dim newTblRow As TableRow = table.Rows.InsertAfter((col))
                    col += 1
                    sLabel = "CF Waist Depth:"
                    sData = RoundNum(udtSetting.CfWaistDepth * udtGlobal.dUnits).ToString
                    Call AddTableCells(table, col, "StepLabel", "TableBodyStyle", sLabel, sData)

                    newTblRow = table.Rows.InsertAfter((col))
                    col += 1
                    sLabel = "CB Waist Depth:"
                    sData = RoundNum(udtSetting.CbWaistDepth * udtGlobal.dUnits).ToString
                    Call AddTableCells(table, col, "StepLabel", "TableBodyStyle", sLabel, sData)
            End Select

            'stretch type
            Select Case udtStyleText.UStyle
                ' Waist Cincher and 17th Corset 2 are not in the first block, so col is still 0
                ' and stretch type writes into row 0 without inserting. Case Else inserts first,
                ' which places stretch type below the rows the first block wrote for its named
                ' styles.
                Case "Waist Cincher", "17th Corset 2"
                    sLabel = "Stretch Type:"
                    sData = udtStyleText.StretchFactor
                    Call AddTableCells(table, col, "StepLabel", "TableBodyStyle", sLabel, sData)
                Case Else
                    Dim newTblRow As TableRow = table.Rows.InsertAfter((col))
                    col += 1
                    sLabel = "Stretch Type:"
                    sData = udtStyleText.StretchFactor
                    Call AddTableCells(table, col, "StepLabel", "TableBodyStyle", sLabel, sData)
            End Select

            table.BeginUpdate()
            For T = 0 To col
                For F = 0 To MaxTableCols
                    tblCell = table.Rows(T).Cells(F)
                    SetTableCells((tblCell), 0.3, Color.White)
                    ChangeCellLineStyle(tblCell, 0)
                Next F
            Next T
            table.EndUpdate()

        Catch exExcep As Exception
            Dim ThisMethod As String = MethodBase.GetCurrentMethod().Name
            Call GeneralError(ThisMethod, exExcep)

        End Try

    End Sub

    '''****************************************************************
    ''' <summary>
    ''' Returns option name to print on guide
    ''' </summary>
    ''' ************************************************************************** 
    Friend Function GetSheathLengthOptionText() As String

        'display name at bottom of form
        Select Case udtStyle.SheathLenOption
            ' Sheath length codes 1 to 6 map to names. Any other value, including 0, returns an
            ' empty string, so the caller gets no text instead of an error.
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
            Case Else
                Return ""

        End Select

    End Function

    '''****************************************************************
    ''' <summary>
    ''' Returns option name to print on guide
    ''' </summary>
    ''' ************************************************************************** 
    Friend Function GetSkirtLengthOptionText() As String

        'display name at bottom of form
        Select Case udtStyle.SkirtLenOption
            ' Skirt codes start at Mini, so the same number names different lengths in the two
            ' lists: 2 is Mini for a sheath but Knee for a skirt. Values outside 1 to 5 return an
            ' empty string.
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
            Case Else
                Return ""

        End Select

    End Function

    '''****************************************************************
    ''' <summary>
    ''' Returns option name to print on guide
    ''' </summary>
    '''****************************************************************
    Friend Function GetSleeveLengthOptionText() As String

        'display name at bottom of form
        Select Case udtStyle.SleeveLenOption
            ' Sleeve codes 1 to 4 run from Short to Wrist. Any other value returns an empty
            ' string.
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

    '''****************************************************************
    ''' <summary>
    ''' Returns option name to print on guide
    ''' </summary>
    '''****************************************************************
    Friend Function GetPantLengthOptionText() As String

        'display name at bottom of form
        Select Case udtStyle.PantLenOption
            ' Pant codes 1 to 5 run from Shorts to Pant. Any other value returns an empty string.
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

    ''' <summary>
    ''' Returns the finished length that the upper and skirt tables show. With a hemline treatment
    ''' whose text is not Godets, RuffleWidth is added and the sum converted with CInt. Otherwise
    ''' FinLength is returned through the Integer result. For example, FinLength 22.5 and
    ''' RuffleWidth 3 give 25.5, which CInt rounds to the even 26, while 24.5 would give 24.
    ''' </summary>
    Friend Function GetSkirtSummaryFinishedLength() As Integer

        ' And evaluates both tests. The treatment code must be positive and its text must differ
        ' from Godets, so a godet treatment falls through to the plain length.
        If udtStyle.HemlineTreatment > 0 And udtStyleText.HemlineTreatment <> "Godets" Then
            Return CInt(udtSetting.FinLength + udtSetting.RuffleWidth)
        End If
        ' With no treatment, or with godets, the ruffle width is not added, and callers get
        ' FinLength alone before they add udtMeas.Cb or scale by dUnits.
        Return udtSetting.FinLength

    End Function

End Module
