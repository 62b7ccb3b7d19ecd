' Builds two-column label and value tables at the end of a DevExpress rich-edit document, one
' table per call, listing a draft's garment settings, arm and crotch shape offsets, and seam and
' ease amounts. Every routine takes the same path: note the table count, create a one-cell table
' at the document end, append a second cell, fetch the table back by the old count, then grow it a
' row at a time while nIndex tracks the last row. Text reaches AddTableCells through the two
' shared module strings. Each routine ends by formatting every cell in one batch and reports any
' exception through GeneralError.
Imports DevExpress.XtraRichEdit
Imports DevExpress.XtraRichEdit.API.Native
Imports System.Reflection
Imports DrameTo.modWordFonts
Imports DrameTo.modWordTables
Imports DrameTo.modUtilties

''' <summary>
''' The module keeps no state besides the two scratch strings below. Each Friend routine is
''' self-contained and appends a fresh table after whatever the document currently ends with, so the
''' order in which callers invoke these routines is the order in which the tables appear in the
''' document.
''' </summary>
Module modFGSloperTables

    ''' <summary>
    ''' Scratch text for the left-hand cell of the row about to be written. Every routine in the
    ''' module shares it and overwrites it before each AddTableCells call, so its value between
    ''' calls means nothing and no routine reads what another left behind.
    ''' </summary>
    Dim sLabel As String
    ''' <summary>
    ''' Scratch text for the right-hand cell. Numeric settings are turned into strings, either with
    ''' ToString or by concatenation, before they are stored here, so AddTableCells is always handed
    ''' text rather than numbers.
    ''' </summary>
    Dim sData As String

''' <summary>
''' Appends the fit-garment table for a women's draft. The Garment Type and Style rows are always
''' written; everything after them depends on which Case list udtStyleText.UStyle matches, so a
''' style name found in no list, or spelled differently, gives a two-row table. Divider rows between
''' groups of settings appear only when udtGuideText.IncludeImageDividers is set, and several other
''' rows depend on flags such as WildCut, CrotchPanel, Mastectomy or a nonzero DartOverride, so the
''' final row count varies with the data.
''' </summary>
Friend Sub WomenSloperStyleTable()
'******************************************************************
'Print Women Drafts Section
'******************************************************************

    Dim nIndex As Integer
    Dim nRows As Integer        'row index for table
    Dim nCol As Integer         'column index for table
    ' This is the highest column index, not the column count. The formatting loop runs 0 To
    ' nTblCols inclusive, so the value 1 reaches both the cell made by Tables.Create and the cell
    ' appended to row 0.
    Dim nTblCols As Integer = 1 'number of table columns
    Dim nTblRows As Integer     'number of table rows
    ' The new table is appended after every existing table, so the count read before creation
    ' equals its zero-based index in doc.Tables. For example, with 3 tables already in the
    ' document, the new one is doc.Tables(3).
    Dim nCulCount As Integer    'current table count before building current table
    Dim tblFG As Table          'garment instructions table
    Dim cell As TableCell


    ' Table creation is inside the Try as well. If a step fails part-way, the rows already added
    ' stay in the document and the failure is only reported, so callers can end up with a partly
    ' built table.
    Try

    'get current table count before creating current table
    nCulCount = doc.Tables.Count
    'create the table
    tblFG = doc.Tables.Create(doc.Range.End, 1, 1)
    ' cell is used only by the formatting loop at the end of the routine, where it is assigned
    ' once for each row and column.
    cell = Nothing
    ' Tables.Create makes a single row with one cell, and appending a cell here gives row 0 its
    ' label and value columns. The code relies on every row added later by InsertAfter having the
    ' same two cells, because the final loop reads Cells(1) of every row. After this, the table is
    ' read back from doc.Tables by the earlier count instead of keeping the reference returned by
    ' Create.
    tblFG.Rows(0).Cells.Append()

    'get the table object
    tblFG = doc.Tables(nCulCount)
    'set the column widths
    SetColumnWidth(tblFG, 4)

    '******************************************************************
    '   disply setting data for table
    '******************************************************************
        sLabel = "Garment Type:"
    ' Row 0 already exists from Tables.Create, so the first pair is written straight into it while
    ' nIndex still holds its default of 0. No InsertAfter is needed before this first row.
    sData = "Fit Garment"
    ' AddTableCells takes the target row index, a style name for the label cell, a style name for
    ' the value cell, and the two texts. Ordinary rows pass StepLabel and TableBodyStyle; divider
    ' rows pass TableCellDividerStyle for both cells.
    AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

    Dim row As TableRow
    ' Every later row uses the same three steps: insert a row after the current last row, advance
    ' nIndex so it names the new row, then fill it. The increment has to come after InsertAfter.
    ' If the order were reversed, InsertAfter would be given an index for a row that does not
    ' exist yet, and the text would go to the wrong place.
    row = tblFG.Rows.InsertAfter(nIndex)
    nIndex = nIndex + 1
        sLabel = "Style:"
        ' The style name is shown exactly as stored. The Select Case below tests the same string,
        ' so this row always names the branch whose rows follow it.
        sData = udtStyleText.UStyle
    AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

        ' Each Case lists the rows for one style family. A style that matches no Case, such as
        ' Shirt in this routine, adds nothing further, so nIndex stays at 1 and the table has only
        ' the Garment Type and Style rows.
        Select Case udtStyleText.UStyle
            ' Sheath, Princess Sheath, Dress and Knit Sheath share this branch, so all four
            ' produce identical rows. It is the longest list in the routine: closure and dart
            ' counts, then the side, armhole, shoulder, neckline, hip and length settings, then
            ' the dart override, dart point and dart length settings.
            Case "Sheath", "Princess Sheath", "Dress", "Knit Sheath"
                row = tblFG.Rows.InsertAfter(nIndex)
                nIndex = nIndex + 1
                sLabel = "Closure:"
                ' The closure text is a literal written in each branch, not a value read from the
                ' style data, so changing which closure a style shows means editing this string.
                sData = "Back Zipper"
                AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                row = tblFG.Rows.InsertAfter(nIndex)
                nIndex = nIndex + 1
                sLabel = "Front Torso Darts:"
                ' Dart counts are printed as plain numbers. Unlike the measurement rows further
                ' down, they are not multiplied by udtGlobal.dUnits and do not go through
                ' RoundNum.
                sData = udtStyle.NumFTorsoDarts.ToString
                AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                row = tblFG.Rows.InsertAfter(nIndex)
                nIndex = nIndex + 1
                sLabel = "Back Torso Darts:"
                sData = udtStyle.NumBTorsoDarts.ToString
                AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                row = tblFG.Rows.InsertAfter(nIndex)
                nIndex = nIndex + 1
                sLabel = "Upper Back Dart:"
                ' The Upper Back Dart value comes from the text structure udtStyleText, so
                ' whatever wording BDarts holds is shown unchanged.
                sData = udtStyleText.BDarts
                AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                ' Divider rows only separate groups of settings visually, but they use the same
                ' insert-and-advance steps as data rows. With dividers on, every later row sits
                ' one index further down, and each divider raises the final nIndex by one.
                If udtGuideText.IncludeImageDividers Then
                    row = tblFG.Rows.InsertAfter(nIndex)
                    nIndex = nIndex + 1
                    sLabel = "-----"
                    sData = "------"
                    AddTableCells(tblFG, nIndex, "TableCellDividerStyle", "TableCellDividerStyle", sLabel, sData)
                End If

                row = tblFG.Rows.InsertAfter(nIndex)
                nIndex = nIndex + 1
                sLabel = "Side/Arm Point:"
                ' Measurement rows multiply the stored setting by udtGlobal.dUnits first and round
                ' the product with RoundNum afterwards. For example, a SideArmPoint of 1.5 with
                ' dUnits 2 is passed to RoundNum as 3.0, and the result's ToString becomes the
                ' cell text.
                sData = RoundNum((udtSetting.SideArmPoint * udtGlobal.dUnits)).ToString
                AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                row = tblFG.Rows.InsertAfter(nIndex)
                nIndex = nIndex + 1
                sLabel = "Side/Waist Point:"
                ' The three side-point rows use the same scale-then-round pattern, each with its
                ' own udtSetting field. Changing dUnits therefore rescales all of them together.
                sData = RoundNum((udtSetting.SideWaistPoint * udtGlobal.dUnits)).ToString
                AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                row = tblFG.Rows.InsertAfter(nIndex)
                nIndex = nIndex + 1
                sLabel = "Side/Hip Point:"
                sData = RoundNum((udtSetting.SideHipPoint * udtGlobal.dUnits)).ToString
                AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                row = tblFG.Rows.InsertAfter(nIndex)
                nIndex = nIndex + 1
                sLabel = "Armhole Depth:"
                ' The Armhole Depth label reads the field ArmDropSetting. The label and the field
                ' name differ, so search for ArmDropSetting when tracing where this value is set.
                ' All three routines that show Armhole Depth read this same field.
                sData = RoundNum((udtSetting.ArmDropSetting * udtGlobal.dUnits)).ToString
                AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                If udtGuideText.IncludeImageDividers Then
                    row = tblFG.Rows.InsertAfter(nIndex)
                    nIndex = nIndex + 1
                    sLabel = "-----"
                    sData = "------"
                    AddTableCells(tblFG, nIndex, "TableCellDividerStyle", "TableCellDividerStyle", sLabel, sData)
                End If

                row = tblFG.Rows.InsertAfter(nIndex)
                nIndex = nIndex + 1
                sLabel = "Shoulder Height:"
                ' In this branch the shoulder rows come in the order Height, Length, Point. The
                ' Leotard and Bodysuit branches list Length before Height, so the same fields
                ' appear in a different order depending on the style.
                sData = RoundNum((udtSetting.ShoulderHeight * udtGlobal.dUnits)).ToString
                AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                row = tblFG.Rows.InsertAfter(nIndex)
                nIndex = nIndex + 1
                sLabel = "Shoulder Length:"
                sData = RoundNum((udtSetting.ShoulderLength * udtGlobal.dUnits)).ToString
                AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                row = tblFG.Rows.InsertAfter(nIndex)
                nIndex = nIndex + 1
                sLabel = "Shoulder Point:"
                sData = RoundNum((udtSetting.ShoulderPoint * udtGlobal.dUnits)).ToString
                AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                If udtGuideText.IncludeImageDividers Then
                    row = tblFG.Rows.InsertAfter(nIndex)
                    nIndex = nIndex + 1
                    sLabel = "-----"
                    sData = "------"
                    AddTableCells(tblFG, nIndex, "TableCellDividerStyle", "TableCellDividerStyle", sLabel, sData)
                End If

                row = tblFG.Rows.InsertAfter(nIndex)
                nIndex = nIndex + 1
                sLabel = "Front Neckline Depth:"
                ' Here the neckline rows list Neckline Point before Neckline Width. The Leotard
                ' and Bodysuit branches show Width before Point, so keep that difference in mind
                ' when matching rows across styles.
                sData = RoundNum((udtSetting.FNeckDepth * udtGlobal.dUnits)).ToString
                AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                row = tblFG.Rows.InsertAfter(nIndex)
                nIndex = nIndex + 1
                sLabel = "Back Neckline Depth:"
                sData = RoundNum((udtSetting.BNeckDepth * udtGlobal.dUnits)).ToString
                AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                row = tblFG.Rows.InsertAfter(nIndex)
                nIndex = nIndex + 1
                sLabel = "Neckline Point:"
                sData = RoundNum((udtSetting.NeckPoint * udtGlobal.dUnits)).ToString
                AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                row = tblFG.Rows.InsertAfter(nIndex)
                nIndex = nIndex + 1
                sLabel = "Neckline Width:"
                sData = RoundNum((udtSetting.NeckWidth * udtGlobal.dUnits)).ToString
                AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                If udtGuideText.IncludeImageDividers Then
                    row = tblFG.Rows.InsertAfter(nIndex)
                    nIndex = nIndex + 1
                    sLabel = "-----"
                    sData = "------"
                    AddTableCells(tblFG, nIndex, "TableCellDividerStyle", "TableCellDividerStyle", sLabel, sData)
                End If

                row = tblFG.Rows.InsertAfter(nIndex)
                nIndex = nIndex + 1
                sLabel = "Hip Depth:"
                ' Hip Depth comes before Length in this branch. The Strapless Sheath branch lists
                ' Length first, so the relative order of these two rows depends on the style.
                sData = RoundNum((udtSetting.HipDepth * udtGlobal.dUnits)).ToString
                AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                row = tblFG.Rows.InsertAfter(nIndex)
                nIndex = nIndex + 1
                sLabel = "Length:"
                ' Length adds udtMeas.Cb to the finished length and scales the sum by dUnits. The
                ' result then goes through CInt instead of RoundNum, so it is always a whole
                ' number, and an exact half rounds to the even neighbour. For example, FinLength
                ' 20 plus Cb 16.5 with dUnits 1 gives 36.5, which prints as 36, while 37.5 would
                ' print as 38.
                sData = CInt((udtSetting.FinLength + udtMeas.Cb) * udtGlobal.dUnits).ToString
                AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                ' This divider closes the hip and length group. It is separate from the one before
                ' the dart rows, so turning dividers on adds a row on both sides of the optional
                ' Dart Override row.
                If udtGuideText.IncludeImageDividers Then
                    row = tblFG.Rows.InsertAfter(nIndex)
                    nIndex = nIndex + 1
                    sLabel = "-----"
                    sData = "------"
                    AddTableCells(tblFG, nIndex, "TableCellDividerStyle", "TableCellDividerStyle", sLabel, sData)
                End If

                ' The Dart Override row is added only when the override is not exactly zero, so a
                ' zero value adds no row and every row after it moves up one index. The comparison
                ' is made on the raw stored value, so a very small nonzero override still produces
                ' a row, even if RoundNum prints it as 0.
                If udtSetting.DartOverride <> 0 Then
                    'Sheath, Dress & Princess Sheath
                    row = tblFG.Rows.InsertAfter(nIndex)
                    nIndex = nIndex + 1
                    sLabel = "Dart Override:"
                    ' The override is scaled by dUnits and rounded in the same way as the other
                    ' measurements, and its sign is kept, so a negative override prints as a
                    ' negative number.
                    sData = RoundNum(udtSetting.DartOverride * udtGlobal.dUnits).ToString
                    AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
                End If

                row = tblFG.Rows.InsertAfter(nIndex)
                nIndex = nIndex + 1
                sLabel = "Dart Pt Vertical:"
                ' These rows call ToString() with parentheses while others call ToString without
                ' them. In Visual Basic both forms are the same call, so the two spellings give
                ' identical text.
                sData = RoundNum((udtSetting.DartPtVert * udtGlobal.dUnits)).ToString()
                AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                row = tblFG.Rows.InsertAfter(nIndex)
                nIndex = nIndex + 1
                sLabel = "Dart Pt Horizontal:"
                sData = RoundNum((udtSetting.DartPtHorz * udtGlobal.dUnits)).ToString()
                AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                row = tblFG.Rows.InsertAfter(nIndex)
                nIndex = nIndex + 1
                sLabel = "Upper Front Dart Length:"
                ' Five dart-length rows follow in a fixed order: upper front, lower front, upper
                ' back, lower back, then back shoulder. None of them is conditional, so they are
                ' shown even when the dart counts near the top of the branch are zero.
                sData = RoundNum((udtSetting.UFDartLength * udtGlobal.dUnits)).ToString()
                AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                row = tblFG.Rows.InsertAfter(nIndex)
                nIndex = nIndex + 1
                sLabel = "Lower Front Dart Length:"
                sData = RoundNum((udtSetting.LFDartLength * udtGlobal.dUnits)).ToString()
                AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                row = tblFG.Rows.InsertAfter(nIndex)
                nIndex = nIndex + 1
                sLabel = "Upper Back Dart Length:"
                sData = RoundNum((udtSetting.UBDartLength * udtGlobal.dUnits)).ToString()
                AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                row = tblFG.Rows.InsertAfter(nIndex)
                nIndex = nIndex + 1
                sLabel = "Lower Back Dart Length:"
                sData = RoundNum((udtSetting.LBDartLength * udtGlobal.dUnits)).ToString()
                AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                row = tblFG.Rows.InsertAfter(nIndex)
                nIndex = nIndex + 1
                sLabel = "Back Shoulder Dart Length:"
                sData = RoundNum((udtSetting.BShoulderDartLength * udtGlobal.dUnits)).ToString()
                AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

            ' Strapless Sheath gets a reduced bodice list. It has no Upper Back Dart, armhole,
            ' shoulder or neckline rows, no dart point rows, and only the lower front and lower
            ' back dart lengths. Like the full sheath branch, its Length still adds udtMeas.Cb.
            Case "Strapless Sheath"
                row = tblFG.Rows.InsertAfter(nIndex)
                nIndex = nIndex + 1
                sLabel = "Closure:"
                sData = "Back Zipper"
                AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                row = tblFG.Rows.InsertAfter(nIndex)
                nIndex = nIndex + 1
                sLabel = "Front Torso Darts:"
                sData = udtStyle.NumFTorsoDarts.ToString
                AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                row = tblFG.Rows.InsertAfter(nIndex)
                nIndex = nIndex + 1
                sLabel = "Back Torso Darts:"
                sData = udtStyle.NumBTorsoDarts.ToString
                AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                If udtGuideText.IncludeImageDividers Then
                    row = tblFG.Rows.InsertAfter(nIndex)
                    nIndex = nIndex + 1
                    sLabel = "-----"
                    sData = "------"
                    AddTableCells(tblFG, nIndex, "TableCellDividerStyle", "TableCellDividerStyle", sLabel, sData)
                End If

                row = tblFG.Rows.InsertAfter(nIndex)
                nIndex = nIndex + 1
                sLabel = "Side/Arm Point:"
                sData = RoundNum((udtSetting.SideArmPoint * udtGlobal.dUnits)).ToString
                AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                row = tblFG.Rows.InsertAfter(nIndex)
                nIndex = nIndex + 1
                sLabel = "Side/Waist Point:"
                sData = RoundNum((udtSetting.SideWaistPoint * udtGlobal.dUnits)).ToString
                AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                row = tblFG.Rows.InsertAfter(nIndex)
                nIndex = nIndex + 1
                sLabel = "Side/Hip Point:"
                sData = RoundNum((udtSetting.SideHipPoint * udtGlobal.dUnits)).ToString
                AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                If udtGuideText.IncludeImageDividers Then
                    row = tblFG.Rows.InsertAfter(nIndex)
                    nIndex = nIndex + 1
                    sLabel = "-----"
                    sData = "------"
                    AddTableCells(tblFG, nIndex, "TableCellDividerStyle", "TableCellDividerStyle", sLabel, sData)
                End If

                row = tblFG.Rows.InsertAfter(nIndex)
                nIndex = nIndex + 1
                sLabel = "Length:"
                ' This is the same Length formula as the sheath branch: finished length plus Cb,
                ' scaled by dUnits and converted with CInt. Here it is placed before Hip Depth
                ' rather than after it.
                sData = CInt((udtSetting.FinLength + udtMeas.Cb) * udtGlobal.dUnits).ToString
                AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                row = tblFG.Rows.InsertAfter(nIndex)
                nIndex = nIndex + 1
                sLabel = "Hip Depth:"
                sData = RoundNum((udtSetting.HipDepth * udtGlobal.dUnits)).ToString
                AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                If udtGuideText.IncludeImageDividers Then
                    row = tblFG.Rows.InsertAfter(nIndex)
                    nIndex = nIndex + 1
                    sLabel = "-----"
                    sData = "------"
                    AddTableCells(tblFG, nIndex, "TableCellDividerStyle", "TableCellDividerStyle", sLabel, sData)
                End If

                row = tblFG.Rows.InsertAfter(nIndex)
                nIndex = nIndex + 1
                sLabel = "Lower Front Dart Length:"
                sData = RoundNum((udtSetting.LFDartLength * udtGlobal.dUnits)).ToString()
                AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                row = tblFG.Rows.InsertAfter(nIndex)
                nIndex = nIndex + 1
                sLabel = "Lower Back Dart Length:"
                sData = RoundNum((udtSetting.LBDartLength * udtGlobal.dUnits)).ToString()
                AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

            ' Skirt shows waist dart counts instead of torso dart counts, and its Length uses
            ' FinLength alone. With dividers off, it adds 14 rows after Style, so nIndex ends at
            ' 15 and the table has 16 rows. With dividers on, three divider rows raise the final
            ' nIndex to 18.
            Case "Skirt"
                row = tblFG.Rows.InsertAfter(nIndex)
                nIndex = nIndex + 1
                sLabel = "Closure:"
                sData = "Back Zipper"
                AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                row = tblFG.Rows.InsertAfter(nIndex)
                nIndex = nIndex + 1
                sLabel = "Front Waist Darts:"
                sData = udtStyle.NumFWaistDarts.ToString
                AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                row = tblFG.Rows.InsertAfter(nIndex)
                nIndex = nIndex + 1
                sLabel = "Back Waist Darts:"
                sData = udtStyle.NumBWaistDarts.ToString
                AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                If udtGuideText.IncludeImageDividers Then
                    row = tblFG.Rows.InsertAfter(nIndex)
                    nIndex = nIndex + 1
                    sLabel = "-----"
                    sData = "------"
                    AddTableCells(tblFG, nIndex, "TableCellDividerStyle", "TableCellDividerStyle", sLabel, sData)
                End If

                row = tblFG.Rows.InsertAfter(nIndex)
                nIndex = nIndex + 1
                sLabel = "Sideseam Movement:"
                ' Sideseam Movement in the skirt and pant branches reads SSMove. Some bodice-style
                ' branches in the other routines use the same label for SideArmPoint, so the label
                ' alone does not tell you which field a row holds.
                sData = RoundNum((udtSetting.SSMove * udtGlobal.dUnits)).ToString
                AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                row = tblFG.Rows.InsertAfter(nIndex)
                nIndex = nIndex + 1
                sLabel = "Center Front Waist Drop:"
                sData = RoundNum((udtSetting.CfDrop * udtGlobal.dUnits)).ToString
                AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                row = tblFG.Rows.InsertAfter(nIndex)
                nIndex = nIndex + 1
                sLabel = "Center Back Waist Drop:"
                sData = RoundNum((udtSetting.CbDrop * udtGlobal.dUnits)).ToString
                AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                row = tblFG.Rows.InsertAfter(nIndex)
                nIndex = nIndex + 1
                sLabel = "Sideseam Waist Drop:"
                sData = RoundNum((udtSetting.SsDrop * udtGlobal.dUnits)).ToString
                AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                If udtGuideText.IncludeImageDividers Then
                    row = tblFG.Rows.InsertAfter(nIndex)
                    nIndex = nIndex + 1
                    sLabel = "-----"
                    sData = "------"
                    AddTableCells(tblFG, nIndex, "TableCellDividerStyle", "TableCellDividerStyle", sLabel, sData)
                End If

                row = tblFG.Rows.InsertAfter(nIndex)
                nIndex = nIndex + 1
                sLabel = "Length:"
                ' Skirt length is FinLength multiplied by dUnits, with nothing added. For example,
                ' FinLength 24 with dUnits 1 prints 24, whereas the bodice branches would first
                ' add udtMeas.Cb. The value goes through CInt, so it is always a whole number.
                sData = CInt((udtSetting.FinLength * udtGlobal.dUnits)).ToString
                AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                row = tblFG.Rows.InsertAfter(nIndex)
                nIndex = nIndex + 1
                sLabel = "Skirt/Pant Circumference:"
                ' The circumference row reads LowWaist, so the label and the field name differ.
                ' Every skirt and pant branch in the module fills its circumference row from this
                ' field.
                sData = RoundNum((udtSetting.LowWaist * udtGlobal.dUnits)).ToString
                AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                row = tblFG.Rows.InsertAfter(nIndex)
                nIndex = nIndex + 1
                sLabel = "Hip Depth:"
                sData = RoundNum((udtSetting.HipDepth * udtGlobal.dUnits)).ToString
                AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                If udtGuideText.IncludeImageDividers Then
                    row = tblFG.Rows.InsertAfter(nIndex)
                    nIndex = nIndex + 1
                    sLabel = "-----"
                    sData = "------"
                    AddTableCells(tblFG, nIndex, "TableCellDividerStyle", "TableCellDividerStyle", sLabel, sData)
                End If

                row = tblFG.Rows.InsertAfter(nIndex)
                nIndex = nIndex + 1
                sLabel = "Front Dart Position:"
                sData = RoundNum((udtSetting.FDartPosition * udtGlobal.dUnits)).ToString()
                AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                row = tblFG.Rows.InsertAfter(nIndex)
                nIndex = nIndex + 1
                sLabel = "Back Dart Position:"
                sData = RoundNum((udtSetting.BDartPosition * udtGlobal.dUnits)).ToString()
                AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                row = tblFG.Rows.InsertAfter(nIndex)
                nIndex = nIndex + 1
                sLabel = "Front Dart Length:"
                ' The skirt's Front and Back Dart Length rows reuse LFDartLength and LBDartLength,
                ' the same fields the sheath branch labels Lower Front and Lower Back Dart Length,
                ' so editing either field changes both labels' values.
                sData = RoundNum((udtSetting.LFDartLength * udtGlobal.dUnits)).ToString()
                AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                row = tblFG.Rows.InsertAfter(nIndex)
                nIndex = nIndex + 1
                sLabel = "Back Dart Length:"
                sData = RoundNum((udtSetting.LBDartLength * udtGlobal.dUnits)).ToString()
                AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

            ' Knit Skirt is the Skirt list without dart counts, dart positions or dart lengths,
            ' and it has only one divider, placed between the waist-drop group and the length
            ' group. Its remaining rows use the same fields and formulas as Skirt.
            Case "Knit Skirt"
                row = tblFG.Rows.InsertAfter(nIndex)
                nIndex = nIndex + 1
                sLabel = "Closure:"
                sData = "Back Zipper"
                AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                row = tblFG.Rows.InsertAfter(nIndex)
                nIndex = nIndex + 1
                sLabel = "Sideseam Movement:"
                sData = RoundNum((udtSetting.SSMove * udtGlobal.dUnits)).ToString
                AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                row = tblFG.Rows.InsertAfter(nIndex)
                nIndex = nIndex + 1
                sLabel = "Center Front Waist Drop:"
                sData = RoundNum((udtSetting.CfDrop * udtGlobal.dUnits)).ToString
                AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                row = tblFG.Rows.InsertAfter(nIndex)
                nIndex = nIndex + 1
                sLabel = "Center Back Waist Drop:"
                sData = RoundNum((udtSetting.CbDrop * udtGlobal.dUnits)).ToString
                AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                row = tblFG.Rows.InsertAfter(nIndex)
                nIndex = nIndex + 1
                sLabel = "Sideseam Waist Drop:"
                sData = RoundNum((udtSetting.SsDrop * udtGlobal.dUnits)).ToString
                AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                If udtGuideText.IncludeImageDividers Then
                    row = tblFG.Rows.InsertAfter(nIndex)
                    nIndex = nIndex + 1
                    sLabel = "-----"
                    sData = "------"
                    AddTableCells(tblFG, nIndex, "TableCellDividerStyle", "TableCellDividerStyle", sLabel, sData)
                End If

                row = tblFG.Rows.InsertAfter(nIndex)
                nIndex = nIndex + 1
                sLabel = "Length:"
                sData = CInt((udtSetting.FinLength * udtGlobal.dUnits)).ToString
                AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                row = tblFG.Rows.InsertAfter(nIndex)
                nIndex = nIndex + 1
                sLabel = "Skirt/Pant Circumference:"
                sData = RoundNum((udtSetting.LowWaist * udtGlobal.dUnits)).ToString
                AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                row = tblFG.Rows.InsertAfter(nIndex)
                nIndex = nIndex + 1
                sLabel = "Hip Depth:"
                sData = RoundNum((udtSetting.HipDepth * udtGlobal.dUnits)).ToString
                AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

            ' Slacks shows the same waist dart counts as Skirt, then adds pant-specific rows: hem
            ' movement, crotch extensions, inseam length and hip shape. Its length row is Inseam
            ' Length, taken from PantsFinLength instead of FinLength.
            Case "Slacks"
                row = tblFG.Rows.InsertAfter(nIndex)
                nIndex = nIndex + 1
                sLabel = "Closure:"
                sData = "Back Zipper"
                AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                row = tblFG.Rows.InsertAfter(nIndex)
                nIndex = nIndex + 1
                sLabel = "Front Waist Darts:"
                sData = udtStyle.NumFWaistDarts.ToString
                AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                row = tblFG.Rows.InsertAfter(nIndex)
                nIndex = nIndex + 1
                sLabel = "Back Waist Darts:"
                sData = udtStyle.NumBWaistDarts.ToString
                AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                ' The Back Crotch row appears only when udtStyle.WildCut is true. When it is
                ' shown, the divider and every later row move down one index, and the final nIndex
                ' is one higher.
                If udtStyle.WildCut Then
                    row = tblFG.Rows.InsertAfter(nIndex)
                    nIndex = nIndex + 1
                    sLabel = "Back Crotch:"
                    sData = "Wild Cut"
                    AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
                End If

                If udtGuideText.IncludeImageDividers Then
                    row = tblFG.Rows.InsertAfter(nIndex)
                    nIndex = nIndex + 1
                    sLabel = "-----"
                    sData = "------"
                    AddTableCells(tblFG, nIndex, "TableCellDividerStyle", "TableCellDividerStyle", sLabel, sData)
                End If

                row = tblFG.Rows.InsertAfter(nIndex)
                nIndex = nIndex + 1
                sLabel = "Sideseam Movement:"
                sData = RoundNum((udtSetting.SSMove * udtGlobal.dUnits)).ToString
                AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                row = tblFG.Rows.InsertAfter(nIndex)
                nIndex = nIndex + 1
                sLabel = "Pant Hem Movement:"
                ' Pant Hem Movement is scaled and rounded like the other measurements. It appears
                ' only in the pant-type branches: Slacks, Knit Pants and, in the men's routine,
                ' Jumpsuit.
                sData = RoundNum((udtSetting.PantHemMove * udtGlobal.dUnits)).ToString
                AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                If udtGuideText.IncludeImageDividers Then
                    row = tblFG.Rows.InsertAfter(nIndex)
                    nIndex = nIndex + 1
                    sLabel = "-----"
                    sData = "------"
                    AddTableCells(tblFG, nIndex, "TableCellDividerStyle", "TableCellDividerStyle", sLabel, sData)
                End If

                row = tblFG.Rows.InsertAfter(nIndex)
                nIndex = nIndex + 1
                sLabel = "Center Front Waist Drop:"
                sData = RoundNum((udtSetting.CfDrop * udtGlobal.dUnits)).ToString
                AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                row = tblFG.Rows.InsertAfter(nIndex)
                nIndex = nIndex + 1
                sLabel = "Center Back Waist Drop:"
                sData = RoundNum((udtSetting.CbDrop * udtGlobal.dUnits)).ToString
                AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                row = tblFG.Rows.InsertAfter(nIndex)
                nIndex = nIndex + 1
                sLabel = "Sideseam Waist Drop:"
                sData = RoundNum((udtSetting.SsDrop * udtGlobal.dUnits)).ToString
                AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                If udtGuideText.IncludeImageDividers Then
                    row = tblFG.Rows.InsertAfter(nIndex)
                    nIndex = nIndex + 1
                    sLabel = "-----"
                    sData = "------"
                    AddTableCells(tblFG, nIndex, "TableCellDividerStyle", "TableCellDividerStyle", sLabel, sData)
                End If

                row = tblFG.Rows.InsertAfter(nIndex)
                nIndex = nIndex + 1
                sLabel = "Front Crotch Extension:"
                ' Front and back crotch extensions are listed together and followed by a divider.
                ' In this branch that divider separates them from the inseam, circumference and
                ' hip group.
                sData = RoundNum((udtSetting.FCrotchExt * udtGlobal.dUnits)).ToString
                AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                row = tblFG.Rows.InsertAfter(nIndex)
                nIndex = nIndex + 1
                sLabel = "Back Crotch Extension:"
                sData = RoundNum((udtSetting.BCrotchExt * udtGlobal.dUnits)).ToString
                AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                If udtGuideText.IncludeImageDividers Then
                    row = tblFG.Rows.InsertAfter(nIndex)
                    nIndex = nIndex + 1
                    sLabel = "-----"
                    sData = "------"
                    AddTableCells(tblFG, nIndex, "TableCellDividerStyle", "TableCellDividerStyle", sLabel, sData)
                End If

                row = tblFG.Rows.InsertAfter(nIndex)
                nIndex = nIndex + 1
                sLabel = "Inseam Length:"
                ' Inseam Length uses the same pattern as the skirt length but reads
                ' PantsFinLength, and it also goes through CInt. It therefore prints as a whole
                ' number, while the neighbouring rows go through RoundNum.
                sData = CInt((udtSetting.PantsFinLength * udtGlobal.dUnits)).ToString
                AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                row = tblFG.Rows.InsertAfter(nIndex)
                nIndex = nIndex + 1
                sLabel = "Skirt/Pant Circumference:"
                sData = RoundNum((udtSetting.LowWaist * udtGlobal.dUnits)).ToString
                AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                row = tblFG.Rows.InsertAfter(nIndex)
                nIndex = nIndex + 1
                sLabel = "Hip Shape:"
                ' Hip Shape is scaled by dUnits and rounded like the other measurements. It
                ' appears only in the pant-type branches and the men's Jumpsuit.
                sData = RoundNum((udtSetting.HipShape * udtGlobal.dUnits)).ToString
                AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                row = tblFG.Rows.InsertAfter(nIndex)
                nIndex = nIndex + 1
                sLabel = "Hip Depth:"
                sData = RoundNum((udtSetting.HipDepth * udtGlobal.dUnits)).ToString
                AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                If udtGuideText.IncludeImageDividers Then
                    row = tblFG.Rows.InsertAfter(nIndex)
                    nIndex = nIndex + 1
                    sLabel = "-----"
                    sData = "------"
                    AddTableCells(tblFG, nIndex, "TableCellDividerStyle", "TableCellDividerStyle", sLabel, sData)
                End If

                row = tblFG.Rows.InsertAfter(nIndex)
                nIndex = nIndex + 1
                sLabel = "Front Dart Position:"
                sData = RoundNum((udtSetting.FDartPosition * udtGlobal.dUnits)).ToString()
                AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                row = tblFG.Rows.InsertAfter(nIndex)
                nIndex = nIndex + 1
                sLabel = "Back Dart Position:"
                sData = RoundNum((udtSetting.BDartPosition * udtGlobal.dUnits)).ToString()
                AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                row = tblFG.Rows.InsertAfter(nIndex)
                nIndex = nIndex + 1
                sLabel = "Front Dart Length:"
                sData = RoundNum((udtSetting.LFDartLength * udtGlobal.dUnits)).ToString()
                AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                row = tblFG.Rows.InsertAfter(nIndex)
                nIndex = nIndex + 1
                sLabel = "Back Dart Length:"
                sData = RoundNum((udtSetting.LBDartLength * udtGlobal.dUnits)).ToString()
                AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                row = tblFG.Rows.InsertAfter(nIndex)
                nIndex = nIndex + 1

            ' Knit Pants keeps the slacks measurement rows but drops the waist dart counts and
            ' every dart position and dart length row. Its optional Wild Cut row comes directly
            ' after the closure, before any divider.
            Case "Knit Pants"
                row = tblFG.Rows.InsertAfter(nIndex)
                nIndex = nIndex + 1
                sLabel = "Closure:"
                sData = "Back Zipper"
                AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                If udtStyle.WildCut Then
                    row = tblFG.Rows.InsertAfter(nIndex)
                    nIndex = nIndex + 1
                    sLabel = "Back Crotch:"
                    sData = "Wild Cut"
                    AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
                End If

                row = tblFG.Rows.InsertAfter(nIndex)
                nIndex = nIndex + 1
                sLabel = "Sideseam Movement:"
                sData = RoundNum((udtSetting.SSMove * udtGlobal.dUnits)).ToString
                AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                row = tblFG.Rows.InsertAfter(nIndex)
                nIndex = nIndex + 1
                sLabel = "Pant Hem Movement:"
                sData = RoundNum((udtSetting.PantHemMove * udtGlobal.dUnits)).ToString
                AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                If udtGuideText.IncludeImageDividers Then
                    row = tblFG.Rows.InsertAfter(nIndex)
                    nIndex = nIndex + 1
                    sLabel = "-----"
                    sData = "------"
                    AddTableCells(tblFG, nIndex, "TableCellDividerStyle", "TableCellDividerStyle", sLabel, sData)
                End If

                row = tblFG.Rows.InsertAfter(nIndex)
                nIndex = nIndex + 1
                sLabel = "Center Front Waist Drop:"
                sData = RoundNum((udtSetting.CfDrop * udtGlobal.dUnits)).ToString
                AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                row = tblFG.Rows.InsertAfter(nIndex)
                nIndex = nIndex + 1
                sLabel = "Center Back Waist Drop:"
                sData = RoundNum((udtSetting.CbDrop * udtGlobal.dUnits)).ToString
                AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                row = tblFG.Rows.InsertAfter(nIndex)
                nIndex = nIndex + 1
                sLabel = "Sideseam Waist Drop:"
                sData = RoundNum((udtSetting.SsDrop * udtGlobal.dUnits)).ToString
                AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                If udtGuideText.IncludeImageDividers Then
                    row = tblFG.Rows.InsertAfter(nIndex)
                    nIndex = nIndex + 1
                    sLabel = "-----"
                    sData = "------"
                    AddTableCells(tblFG, nIndex, "TableCellDividerStyle", "TableCellDividerStyle", sLabel, sData)
                End If

                row = tblFG.Rows.InsertAfter(nIndex)
                nIndex = nIndex + 1
                sLabel = "Front Crotch Extension:"
                sData = RoundNum((udtSetting.FCrotchExt * udtGlobal.dUnits)).ToString
                AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                row = tblFG.Rows.InsertAfter(nIndex)
                nIndex = nIndex + 1
                sLabel = "Back Crotch Extension:"
                sData = RoundNum((udtSetting.BCrotchExt * udtGlobal.dUnits)).ToString
                AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                If udtGuideText.IncludeImageDividers Then
                    row = tblFG.Rows.InsertAfter(nIndex)
                    nIndex = nIndex + 1
                    sLabel = "-----"
                    sData = "------"
                    AddTableCells(tblFG, nIndex, "TableCellDividerStyle", "TableCellDividerStyle", sLabel, sData)
                End If

                row = tblFG.Rows.InsertAfter(nIndex)
                nIndex = nIndex + 1
                sLabel = "Inseam Length:"
                sData = CInt((udtSetting.PantsFinLength * udtGlobal.dUnits)).ToString
                AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                row = tblFG.Rows.InsertAfter(nIndex)
                nIndex = nIndex + 1
                sLabel = "Skirt/Pant Circumference:"
                sData = RoundNum((udtSetting.LowWaist * udtGlobal.dUnits)).ToString
                AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                row = tblFG.Rows.InsertAfter(nIndex)
                nIndex = nIndex + 1
                sLabel = "Hip Shape:"
                sData = RoundNum((udtSetting.HipShape * udtGlobal.dUnits)).ToString
                AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                row = tblFG.Rows.InsertAfter(nIndex)
                nIndex = nIndex + 1
                sLabel = "Hip Depth:"
                sData = RoundNum((udtSetting.HipDepth * udtGlobal.dUnits)).ToString
                AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

            ' Leotard shares the side, armhole, shoulder and neckline measurements with the sheath
            ' branch. It adds Crotch Width and Stretch Type, and it has no dart rows, no Hip Depth
            ' and no Length.
            Case "Leotard"
                row = tblFG.Rows.InsertAfter(nIndex)
                nIndex = nIndex + 1
                sLabel = "Closure:"
                sData = "Back Zipper"
                AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                row = tblFG.Rows.InsertAfter(nIndex)
                nIndex = nIndex + 1
                ' Only one row is inserted for both leg style and crotch panel. When
                ' udtStyle.CrotchPanel is true, the label and value are replaced before
                ' AddTableCells is called, so the leg style is not shown at all in that case. The
                ' men's and children's Leotard branches instead add Crotch Panel as a separate
                ' row.
                sLabel = "Leotard Leg:"
                sData = udtStyleText.LeotardLegStyle
                If udtStyle.CrotchPanel Then
                    sLabel = "Crotch Panel:"
                    sData = "Yes"
                End If
                AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                row = tblFG.Rows.InsertAfter(nIndex)
                nIndex = nIndex + 1
                sLabel = "Side/Arm Point:"
                sData = RoundNum((udtSetting.SideArmPoint * udtGlobal.dUnits)).ToString
                AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                row = tblFG.Rows.InsertAfter(nIndex)
                nIndex = nIndex + 1
                sLabel = "Side/Waist Point:"
                sData = RoundNum((udtSetting.SideWaistPoint * udtGlobal.dUnits)).ToString
                AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                row = tblFG.Rows.InsertAfter(nIndex)
                nIndex = nIndex + 1
                sLabel = "Side/Hip Point:"
                sData = RoundNum((udtSetting.SideHipPoint * udtGlobal.dUnits)).ToString
                AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                If udtGuideText.IncludeImageDividers Then
                    row = tblFG.Rows.InsertAfter(nIndex)
                    nIndex = nIndex + 1
                    sLabel = "-----"
                    sData = "------"
                    AddTableCells(tblFG, nIndex, "TableCellDividerStyle", "TableCellDividerStyle", sLabel, sData)
                End If

                row = tblFG.Rows.InsertAfter(nIndex)
                nIndex = nIndex + 1
                sLabel = "Armhole Depth:"
                sData = RoundNum((udtSetting.ArmDropSetting * udtGlobal.dUnits)).ToString
                AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                row = tblFG.Rows.InsertAfter(nIndex)
                nIndex = nIndex + 1
                sLabel = "Shoulder Length:"
                sData = RoundNum((udtSetting.ShoulderLength * udtGlobal.dUnits)).ToString
                AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                row = tblFG.Rows.InsertAfter(nIndex)
                nIndex = nIndex + 1
                sLabel = "Shoulder Height:"
                sData = RoundNum((udtSetting.ShoulderHeight * udtGlobal.dUnits)).ToString
                AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                row = tblFG.Rows.InsertAfter(nIndex)
                nIndex = nIndex + 1
                sLabel = "Shoulder Point:"
                sData = RoundNum((udtSetting.ShoulderPoint * udtGlobal.dUnits)).ToString
                AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                If udtGuideText.IncludeImageDividers Then
                    row = tblFG.Rows.InsertAfter(nIndex)
                    nIndex = nIndex + 1
                    sLabel = "-----"
                    sData = "------"
                    AddTableCells(tblFG, nIndex, "TableCellDividerStyle", "TableCellDividerStyle", sLabel, sData)
                End If

                row = tblFG.Rows.InsertAfter(nIndex)
                nIndex = nIndex + 1
                sLabel = "Crotch Width:"
                ' Crotch Width is scaled and rounded like the other measurements. It appears only
                ' in the Leotard branches of the three garment routines.
                sData = RoundNum((udtSetting.CrotchWidth * udtGlobal.dUnits)).ToString
                AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                row = tblFG.Rows.InsertAfter(nIndex)
                nIndex = nIndex + 1
                sLabel = "Stretch Type:"
                ' Stretch Type shows whatever text udtStyleText.StretchFactor holds. It is a
                ' descriptive row, so it is neither scaled nor rounded.
                sData = udtStyleText.StretchFactor
                AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                If udtGuideText.IncludeImageDividers Then
                    row = tblFG.Rows.InsertAfter(nIndex)
                    nIndex = nIndex + 1
                    sLabel = "-----"
                    sData = "------"
                    AddTableCells(tblFG, nIndex, "TableCellDividerStyle", "TableCellDividerStyle", sLabel, sData)
                End If

                row = tblFG.Rows.InsertAfter(nIndex)
                nIndex = nIndex + 1
                sLabel = "Front Neckline Depth:"
                sData = RoundNum((udtSetting.FNeckDepth * udtGlobal.dUnits)).ToString
                AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                row = tblFG.Rows.InsertAfter(nIndex)
                nIndex = nIndex + 1
                sLabel = "Back Neckline Depth:"
                sData = RoundNum((udtSetting.BNeckDepth * udtGlobal.dUnits)).ToString
                AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                row = tblFG.Rows.InsertAfter(nIndex)
                nIndex = nIndex + 1
                sLabel = "Neckline Width:"
                sData = RoundNum((udtSetting.NeckWidth * udtGlobal.dUnits)).ToString
                AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                row = tblFG.Rows.InsertAfter(nIndex)
                nIndex = nIndex + 1
                sLabel = "Neckline Point:"
                sData = RoundNum((udtSetting.NeckPoint * udtGlobal.dUnits)).ToString
                AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

            ' Bodysuit puts Waist Fit and Stretch Type near the top, then lists the same side,
            ' armhole, shoulder and neckline measurements as Leotard, without Crotch Width or any
            ' crotch panel row.
            Case "Bodysuit"
                row = tblFG.Rows.InsertAfter(nIndex)
                nIndex = nIndex + 1
                sLabel = "Closure:"
                sData = "Back Zipper"
                AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                row = tblFG.Rows.InsertAfter(nIndex)
                nIndex = nIndex + 1
                sLabel = "Waist Fit:"
                ' Waist Fit comes from the text structure and is shown unchanged. It appears only
                ' in the Bodysuit branches and the men's Jumpsuit.
                sData = udtStyleText.WaistFit
                AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                row = tblFG.Rows.InsertAfter(nIndex)
                nIndex = nIndex + 1
                sLabel = "Stretch Type:"
                sData = udtStyleText.StretchFactor
                AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                If udtGuideText.IncludeImageDividers Then
                    row = tblFG.Rows.InsertAfter(nIndex)
                    nIndex = nIndex + 1
                    sLabel = "-----"
                    sData = "------"
                    AddTableCells(tblFG, nIndex, "TableCellDividerStyle", "TableCellDividerStyle", sLabel, sData)
                End If

                row = tblFG.Rows.InsertAfter(nIndex)
                nIndex = nIndex + 1
                sLabel = "Side/Arm Point:"
                sData = RoundNum((udtSetting.SideArmPoint * udtGlobal.dUnits)).ToString
                AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                row = tblFG.Rows.InsertAfter(nIndex)
                nIndex = nIndex + 1
                sLabel = "Side/Waist Point:"
                sData = RoundNum((udtSetting.SideWaistPoint * udtGlobal.dUnits)).ToString
                AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                row = tblFG.Rows.InsertAfter(nIndex)
                nIndex = nIndex + 1
                sLabel = "Side/Hip Point:"
                sData = RoundNum((udtSetting.SideHipPoint * udtGlobal.dUnits)).ToString
                AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                If udtGuideText.IncludeImageDividers Then
                    row = tblFG.Rows.InsertAfter(nIndex)
                    nIndex = nIndex + 1
                    sLabel = "-----"
                    sData = "------"
                    AddTableCells(tblFG, nIndex, "TableCellDividerStyle", "TableCellDividerStyle", sLabel, sData)
                End If

                row = tblFG.Rows.InsertAfter(nIndex)
                nIndex = nIndex + 1
                sLabel = "Armhole Depth:"
                sData = RoundNum((udtSetting.ArmDropSetting * udtGlobal.dUnits)).ToString
                AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                row = tblFG.Rows.InsertAfter(nIndex)
                nIndex = nIndex + 1
                sLabel = "Shoulder Length:"
                sData = RoundNum((udtSetting.ShoulderLength * udtGlobal.dUnits)).ToString
                AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                row = tblFG.Rows.InsertAfter(nIndex)
                nIndex = nIndex + 1
                sLabel = "Shoulder Height:"
                sData = RoundNum((udtSetting.ShoulderHeight * udtGlobal.dUnits)).ToString
                AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                row = tblFG.Rows.InsertAfter(nIndex)
                nIndex = nIndex + 1
                sLabel = "Shoulder Point:"
                sData = RoundNum((udtSetting.ShoulderPoint * udtGlobal.dUnits)).ToString
                AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                If udtGuideText.IncludeImageDividers Then
                    row = tblFG.Rows.InsertAfter(nIndex)
                    nIndex = nIndex + 1
                    sLabel = "-----"
                    sData = "------"
                    AddTableCells(tblFG, nIndex, "TableCellDividerStyle", "TableCellDividerStyle", sLabel, sData)
                End If

                row = tblFG.Rows.InsertAfter(nIndex)
                nIndex = nIndex + 1
                sLabel = "Front Neckline Depth:"
                sData = RoundNum((udtSetting.FNeckDepth * udtGlobal.dUnits)).ToString
                AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                row = tblFG.Rows.InsertAfter(nIndex)
                nIndex = nIndex + 1
                sLabel = "Back Neckline Depth:"
                sData = RoundNum((udtSetting.BNeckDepth * udtGlobal.dUnits)).ToString
                AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                row = tblFG.Rows.InsertAfter(nIndex)
                nIndex = nIndex + 1
                sLabel = "Neckline Width:"
                sData = RoundNum((udtSetting.NeckWidth * udtGlobal.dUnits)).ToString
                AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                row = tblFG.Rows.InsertAfter(nIndex)
                nIndex = nIndex + 1
                sLabel = "Neckline Point:"
                sData = RoundNum((udtSetting.NeckPoint * udtGlobal.dUnits)).ToString
                AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

            ' Bra has no closure row and no divider rows, so IncludeImageDividers has no effect on
            ' this branch. The optional mastectomy row and the optional dart override row sit
            ' between the cup shape and the dart point rows.
            Case "Bra"
                row = tblFG.Rows.InsertAfter(nIndex)
                nIndex = nIndex + 1
                sLabel = "Bra Cup Shape:"
                sData = udtStyleText.BraCupShape
                AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                ' The mastectomy row shows the fixed text Yes and appears only when the flag is
                ' set. Nothing is written when the flag is false.
                If udtStyle.Mastectomy Then
                    row = tblFG.Rows.InsertAfter(nIndex)
                    nIndex = nIndex + 1
                    sLabel = "Mastectomy Style:"
                    sData = "Yes"
                    AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
                End If

                ' This uses the same nonzero test as the sheath branch, so a Bra whose stored
                ' override is exactly zero gets no Dart Override row.
                If udtSetting.DartOverride <> 0 Then
                    row = tblFG.Rows.InsertAfter(nIndex)
                    nIndex = nIndex + 1
                    sLabel = "Dart Override:"
                    sData = RoundNum(udtSetting.DartOverride * udtGlobal.dUnits).ToString
                    AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
                End If

                row = tblFG.Rows.InsertAfter(nIndex)
                nIndex = nIndex + 1
                sLabel = "Dart Pt Vertical:"
                ' The dart point rows are not conditional here. They use the same scale-then-round
                ' pattern as in the sheath branch and are followed by Stretch Type, which closes
                ' the Bra list.
                sData = RoundNum((udtSetting.DartPtVert * udtGlobal.dUnits)).ToString()
                AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                row = tblFG.Rows.InsertAfter(nIndex)
                nIndex = nIndex + 1
                sLabel = "Dart Pt Horizontal:"
                sData = RoundNum((udtSetting.DartPtHorz * udtGlobal.dUnits)).ToString()
                AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                row = tblFG.Rows.InsertAfter(nIndex)
                nIndex = nIndex + 1
                sLabel = "Stretch Type:"
                sData = udtStyleText.StretchFactor
                AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

        End Select

        ' Formatting runs once, after all rows exist, inside BeginUpdate and EndUpdate so the
        ' control applies the changes as one batch. nTblRows holds the last row index, not a
        ' count, which is why the loop bound is inclusive. For example, a skirt with dividers off
        ' ends at nIndex 15, so rows 0 to 15 are formatted, 32 cells in all.
        tblFG.BeginUpdate()
        nTblRows = nIndex
        For nRows = 0 To nTblRows
            For nCol = 0 To nTblCols
                cell = tblFG.Rows(nRows).Cells(nCol)
                ' Each cell, divider rows included, is passed the same values: 0.3 and Color.White
                ' to SetTableCells and 0 to ChangeCellLineStyle. No row gets formatting of its own
                ' here.
                SetTableCells(cell, 0.3, Color.White)
                ChangeCellLineStyle(cell, 0)
            Next
        Next
        ' EndUpdate follows the loops inside the Try. If an exception is thrown while formatting,
        ' EndUpdate is skipped and control goes straight to the Catch.
        tblFG.EndUpdate()

    Catch ex As Exception
        ' The current method's name is read by reflection, so GeneralError is told which table
        ' routine failed without a hard-coded string, and the report stays correct if the routine
        ' is renamed.
        Dim m As String = MethodBase.GetCurrentMethod.Name
        GeneralError(m, ex)
    End Try

End Sub
    ''' <summary>
    ''' Appends the fit-garment table for a men's draft, using the same build steps as the women's
    ''' routine. Some branch names overlap with the women's list, such as Slacks, Knit Pants and
    ''' Leotard, but their rows differ; for example, Slacks here adds a fixed Crotch Cut row and a
    ''' Stretch Type row. Shirt, Knit Shirt and Jumpsuit show a Front Zipper closure, and the other
    ''' branches show Back Zipper.
    ''' </summary>
    Friend Sub MenSloperStyleTable()
        '******************************************************************
        'Print Men Garments Section
        '******************************************************************

        Dim nIndex As Integer
        Dim nRows As Integer        'row index for table
        Dim nCol As Integer         'column index for table
        ' The highest column index: the loop's inclusive bound of 1 reaches both the created cell
        ' and the appended one.
        Dim nTblCols As Integer = 1 'number of table columns
        Dim nTblRows As Integer     'number of table rows
        Dim nCulCount As Integer    'current table count before building current table
        Dim tblFG As Table          'garment instructions table
        Dim cell As TableCell


        ' As in the other routines, the Try also wraps table creation, so a failure after
        ' Tables.Create leaves a partly built table in the document.
        Try

        'get current table count before creating current table
        nCulCount = doc.Tables.Count
        'create the table
        tblFG = doc.Tables.Create(doc.Range.End, 1, 1)
        cell = Nothing
        ' Appending this second cell gives the table its two columns. The table is then fetched
        ' again from doc.Tables at index nCulCount, the table count taken before creation.
        tblFG.Rows(0).Cells.Append()

        'get the table object
        tblFG = doc.Tables(nCulCount)
        'set the column widths
        SetColumnWidth(tblFG, 4)

        '******************************************************************
        '   disply setting data for table
        '******************************************************************
        sLabel = "Garment Type:"
        ' The first pair goes straight into the existing row 0 while nIndex is still 0. Every
        ' later row is inserted and then filled.
        sData = "Fit Garment"
        AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

        Dim row As TableRow
        row = tblFG.Rows.InsertAfter(nIndex)
        nIndex = nIndex + 1
        sLabel = "Style:"
        sData = udtStyleText.UStyle
        AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

        ' Men's styles branch here. A style such as Sheath, Skirt, Bodysuit or Bra matches none of
        ' these cases, so only the two header rows are written for it.
        Select Case udtStyleText.UStyle
            ' Shirt is the longest men's branch. On top of the dart counts and dart lengths, it
            ' adds Tummy Adjustment, Dart Width and the first front and back torso dart positions.
            ' With dividers off, it adds 24 rows after Style.
            Case "Shirt"
                row = tblFG.Rows.InsertAfter(nIndex)
                nIndex = nIndex + 1
                sLabel = "Closure:"
                sData = "Front Zipper"
                AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                row = tblFG.Rows.InsertAfter(nIndex)
                nIndex = nIndex + 1
                sLabel = "Front Torso Darts:"
                sData = udtStyle.NumFTorsoDarts.ToString
                AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                row = tblFG.Rows.InsertAfter(nIndex)
                nIndex = nIndex + 1
                sLabel = "Back Torso Darts:"
                sData = udtStyle.NumBTorsoDarts.ToString
                AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                row = tblFG.Rows.InsertAfter(nIndex)
                nIndex = nIndex + 1
                sLabel = "Back Darts:"
                ' The value comes from udtStyleText.BDarts, the same field the women's sheath
                ' branch shows under Upper Back Dart, so both labels display the same stored text.
                sData = udtStyleText.BDarts.ToString
                AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                row = tblFG.Rows.InsertAfter(nIndex)
                nIndex = nIndex + 1
                sLabel = "Stretch Type:"
                sData = udtStyleText.StretchFactor
                AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                row = tblFG.Rows.InsertAfter(nIndex)
                nIndex = nIndex + 1
                sLabel = "Length:"
                ' Like the women's bodice branches, shirt length adds udtMeas.Cb to FinLength
                ' before scaling by dUnits. It is converted with CInt, so it prints as a whole
                ' number.
                sData = CInt((udtSetting.FinLength + udtMeas.Cb) * udtGlobal.dUnits).ToString
                AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                row = tblFG.Rows.InsertAfter(nIndex)
                nIndex = nIndex + 1
                sLabel = "Sideseam Move:"
                ' The Sideseam Move row prints SideArmPoint scaled by dUnits, the field the
                ' women's bodice branches show as Side/Arm Point. No SSMove value is read in this
                ' branch.
                sData = RoundNum((udtSetting.SideArmPoint * udtGlobal.dUnits)).ToString
                AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                If udtGuideText.IncludeImageDividers Then
                    row = tblFG.Rows.InsertAfter(nIndex)
                    nIndex = nIndex + 1
                    sLabel = "-----"
                    sData = "------"
                    AddTableCells(tblFG, nIndex, "TableCellDividerStyle", "TableCellDividerStyle", sLabel, sData)
                End If

                row = tblFG.Rows.InsertAfter(nIndex)
                nIndex = nIndex + 1
                sLabel = "Armhole Depth:"
                sData = RoundNum((udtSetting.ArmDropSetting * udtGlobal.dUnits)).ToString
                AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                row = tblFG.Rows.InsertAfter(nIndex)
                nIndex = nIndex + 1
                sLabel = "Shoulder Length:"
                sData = RoundNum((udtSetting.ShoulderLength * udtGlobal.dUnits)).ToString
                AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                row = tblFG.Rows.InsertAfter(nIndex)
                nIndex = nIndex + 1
                sLabel = "Shoulder Height:"
                sData = RoundNum((udtSetting.ShoulderHeight * udtGlobal.dUnits)).ToString
                AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                row = tblFG.Rows.InsertAfter(nIndex)
                nIndex = nIndex + 1
                sLabel = "Shoulder Point:"
                sData = RoundNum((udtSetting.ShoulderPoint * udtGlobal.dUnits)).ToString
                AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                row = tblFG.Rows.InsertAfter(nIndex)
                nIndex = nIndex + 1
                sLabel = "Tummy Adjustment:"
                ' Tummy Adjustment is scaled and rounded like the other measurements. It appears
                ' only in the men's Shirt and Knit Shirt branches.
                sData = RoundNum((udtSetting.TummyAdj * udtGlobal.dUnits)).ToString
                AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                If udtGuideText.IncludeImageDividers Then
                    row = tblFG.Rows.InsertAfter(nIndex)
                    nIndex = nIndex + 1
                    sLabel = "-----"
                    sData = "------"
                    AddTableCells(tblFG, nIndex, "TableCellDividerStyle", "TableCellDividerStyle", sLabel, sData)
                End If

                row = tblFG.Rows.InsertAfter(nIndex)
                nIndex = nIndex + 1
                sLabel = "Upper Front Dart Length:"
                ' The five dart-length rows use the same fields and order as the women's sheath
                ' branch and are shown whatever the dart counts are.
                sData = RoundNum((udtSetting.UFDartLength * udtGlobal.dUnits)).ToString()
                AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                row = tblFG.Rows.InsertAfter(nIndex)
                nIndex = nIndex + 1
                sLabel = "Lower Front Dart Length:"
                sData = RoundNum((udtSetting.LFDartLength * udtGlobal.dUnits)).ToString()
                AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                row = tblFG.Rows.InsertAfter(nIndex)
                nIndex = nIndex + 1
                sLabel = "Upper Back Dart Length:"
                sData = RoundNum((udtSetting.UBDartLength * udtGlobal.dUnits)).ToString()
                AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                row = tblFG.Rows.InsertAfter(nIndex)
                nIndex = nIndex + 1
                sLabel = "Lower Back Dart Length:"
                sData = RoundNum((udtSetting.LBDartLength * udtGlobal.dUnits)).ToString()
                AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                row = tblFG.Rows.InsertAfter(nIndex)
                nIndex = nIndex + 1
                sLabel = "Back Shoulder Dart Length:"
                sData = RoundNum((udtSetting.BShoulderDartLength * udtGlobal.dUnits)).ToString()
                AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                row = tblFG.Rows.InsertAfter(nIndex)
                nIndex = nIndex + 1
                sLabel = "Dart Width:"
                ' Dart Width and the two first torso dart position rows appear only in the men's
                ' Shirt and Jumpsuit branches. Each is scaled by dUnits and rounded.
                sData = RoundNum((udtSetting.DartWidth * udtGlobal.dUnits)).ToString()
                AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                row = tblFG.Rows.InsertAfter(nIndex)
                nIndex = nIndex + 1
                sLabel = "First Front Torso Dart Position:"
                sData = RoundNum((udtSetting.FTorsoDartPosition * udtGlobal.dUnits)).ToString()
                AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                row = tblFG.Rows.InsertAfter(nIndex)
                nIndex = nIndex + 1
                sLabel = "First Back Torso Dart Position:"
                sData = RoundNum((udtSetting.BTorsoDartPosition * udtGlobal.dUnits)).ToString()
                AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                If udtGuideText.IncludeImageDividers Then
                    row = tblFG.Rows.InsertAfter(nIndex)
                    nIndex = nIndex + 1
                    sLabel = "-----"
                    sData = "------"
                    AddTableCells(tblFG, nIndex, "TableCellDividerStyle", "TableCellDividerStyle", sLabel, sData)
                End If

                row = tblFG.Rows.InsertAfter(nIndex)
                nIndex = nIndex + 1
                sLabel = "Front Neckline Depth:"
                sData = RoundNum((udtSetting.FNeckDepth * udtGlobal.dUnits)).ToString
                AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                row = tblFG.Rows.InsertAfter(nIndex)
                nIndex = nIndex + 1
                sLabel = "Back Neckline Depth:"
                sData = RoundNum((udtSetting.BNeckDepth * udtGlobal.dUnits)).ToString
                AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                row = tblFG.Rows.InsertAfter(nIndex)
                nIndex = nIndex + 1
                sLabel = "Neckline Width:"
                sData = RoundNum((udtSetting.NeckWidth * udtGlobal.dUnits)).ToString
                AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                row = tblFG.Rows.InsertAfter(nIndex)
                nIndex = nIndex + 1
                sLabel = "Neckline Point:"
                sData = RoundNum((udtSetting.NeckPoint * udtGlobal.dUnits)).ToString
                AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

            ' Knit Shirt is the Shirt list without dart counts, dart lengths, dart width or dart
            ' positions. It keeps Stretch Type, Length, Tummy Adjustment and the neckline rows,
            ' and it has two divider slots instead of three.
            Case "Knit Shirt"
                row = tblFG.Rows.InsertAfter(nIndex)
                nIndex = nIndex + 1
                sLabel = "Closure:"
                sData = "Front Zipper"
                AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                row = tblFG.Rows.InsertAfter(nIndex)
                nIndex = nIndex + 1
                sLabel = "Stretch Type:"
                sData = udtStyleText.StretchFactor
                AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                row = tblFG.Rows.InsertAfter(nIndex)
                nIndex = nIndex + 1
                sLabel = "Length:"
                sData = CInt((udtSetting.FinLength + udtMeas.Cb) * udtGlobal.dUnits).ToString
                AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                row = tblFG.Rows.InsertAfter(nIndex)
                nIndex = nIndex + 1
                sLabel = "Sideseam Move:"
                ' Again SideArmPoint is shown under a sideseam label, so changing the Side/Arm
                ' Point setting changes this row.
                sData = RoundNum((udtSetting.SideArmPoint * udtGlobal.dUnits)).ToString
                AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                If udtGuideText.IncludeImageDividers Then
                    row = tblFG.Rows.InsertAfter(nIndex)
                    nIndex = nIndex + 1
                    sLabel = "-----"
                    sData = "------"
                    AddTableCells(tblFG, nIndex, "TableCellDividerStyle", "TableCellDividerStyle", sLabel, sData)
                End If

                row = tblFG.Rows.InsertAfter(nIndex)
                nIndex = nIndex + 1
                sLabel = "Armhole Depth:"
                sData = RoundNum((udtSetting.ArmDropSetting * udtGlobal.dUnits)).ToString
                AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                row = tblFG.Rows.InsertAfter(nIndex)
                nIndex = nIndex + 1
                sLabel = "Shoulder Length:"
                sData = RoundNum((udtSetting.ShoulderLength * udtGlobal.dUnits)).ToString
                AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                row = tblFG.Rows.InsertAfter(nIndex)
                nIndex = nIndex + 1
                sLabel = "Shoulder Height:"
                sData = RoundNum((udtSetting.ShoulderHeight * udtGlobal.dUnits)).ToString
                AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                row = tblFG.Rows.InsertAfter(nIndex)
                nIndex = nIndex + 1
                sLabel = "Shoulder Point:"
                sData = RoundNum((udtSetting.ShoulderPoint * udtGlobal.dUnits)).ToString
                AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                row = tblFG.Rows.InsertAfter(nIndex)
                nIndex = nIndex + 1
                sLabel = "Tummy Adjustment:"
                sData = RoundNum((udtSetting.TummyAdj * udtGlobal.dUnits)).ToString
                AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                If udtGuideText.IncludeImageDividers Then
                    row = tblFG.Rows.InsertAfter(nIndex)
                    nIndex = nIndex + 1
                    sLabel = "-----"
                    sData = "------"
                    AddTableCells(tblFG, nIndex, "TableCellDividerStyle", "TableCellDividerStyle", sLabel, sData)
                End If

                row = tblFG.Rows.InsertAfter(nIndex)
                nIndex = nIndex + 1
                sLabel = "Front Neckline Depth:"
                sData = RoundNum((udtSetting.FNeckDepth * udtGlobal.dUnits)).ToString
                AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                row = tblFG.Rows.InsertAfter(nIndex)
                nIndex = nIndex + 1
                sLabel = "Back Neckline Depth:"
                sData = RoundNum((udtSetting.BNeckDepth * udtGlobal.dUnits)).ToString
                AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                row = tblFG.Rows.InsertAfter(nIndex)
                nIndex = nIndex + 1
                sLabel = "Neckline Width:"
                sData = RoundNum((udtSetting.NeckWidth * udtGlobal.dUnits)).ToString
                AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                row = tblFG.Rows.InsertAfter(nIndex)
                nIndex = nIndex + 1
                sLabel = "Neckline Point:"
                sData = RoundNum((udtSetting.NeckPoint * udtGlobal.dUnits)).ToString
                AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

            ' Men's Slacks always adds Crotch Cut and Stretch Type, and adds Wild Cut only when it
            ' is flagged. Here Inseam Length and the dart lengths come before the sideseam,
            ' waist-drop and crotch-extension groups, which is the reverse of the women's order.
            Case "Slacks"
                row = tblFG.Rows.InsertAfter(nIndex)
                nIndex = nIndex + 1
                sLabel = "Closure:"
                sData = "Back Zipper"
                AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                row = tblFG.Rows.InsertAfter(nIndex)
                nIndex = nIndex + 1
                sLabel = "Front Waist Darts:"
                sData = udtStyle.NumFWaistDarts.ToString
                AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                row = tblFG.Rows.InsertAfter(nIndex)
                nIndex = nIndex + 1
                sLabel = "Back Waist Darts:"
                sData = udtStyle.NumBWaistDarts.ToString
                AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                row = tblFG.Rows.InsertAfter(nIndex)
                nIndex = nIndex + 1
                sLabel = "Crotch Cut:"
                ' The Crotch Cut value is a literal, so it always reads Slack Cut, whether or not
                ' the Back Crotch row that follows is present.
                sData = "Slack Cut"
                AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                If udtStyle.WildCut Then
                    row = tblFG.Rows.InsertAfter(nIndex)
                    nIndex = nIndex + 1
                    sLabel = "Back Crotch:"
                    sData = "Wild Cut"
                    AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
                End If

                row = tblFG.Rows.InsertAfter(nIndex)
                nIndex = nIndex + 1
                sLabel = "Stretch Type:"
                sData = udtStyleText.StretchFactor
                AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                If udtGuideText.IncludeImageDividers Then
                    row = tblFG.Rows.InsertAfter(nIndex)
                    nIndex = nIndex + 1
                    sLabel = "-----"
                    sData = "------"
                    AddTableCells(tblFG, nIndex, "TableCellDividerStyle", "TableCellDividerStyle", sLabel, sData)
                End If

                row = tblFG.Rows.InsertAfter(nIndex)
                nIndex = nIndex + 1
                sLabel = "Inseam Length:"
                ' Inseam Length is PantsFinLength times dUnits, converted with CInt. For example,
                ' 30.5 with dUnits 1 prints 30, because an exact half rounds to the even
                ' neighbour.
                sData = CInt((udtSetting.PantsFinLength * udtGlobal.dUnits)).ToString
                AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                row = tblFG.Rows.InsertAfter(nIndex)
                nIndex = nIndex + 1
                sLabel = "Front Dart Length:"
                sData = RoundNum((udtSetting.LFDartLength * udtGlobal.dUnits)).ToString()
                AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                row = tblFG.Rows.InsertAfter(nIndex)
                nIndex = nIndex + 1
                sLabel = "Back Dart Length:"
                sData = RoundNum((udtSetting.LBDartLength * udtGlobal.dUnits)).ToString()
                AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                If udtGuideText.IncludeImageDividers Then
                    row = tblFG.Rows.InsertAfter(nIndex)
                    nIndex = nIndex + 1
                    sLabel = "-----"
                    sData = "------"
                    AddTableCells(tblFG, nIndex, "TableCellDividerStyle", "TableCellDividerStyle", sLabel, sData)
                End If

                row = tblFG.Rows.InsertAfter(nIndex)
                nIndex = nIndex + 1
                sLabel = "Sideseam Movement:"
                sData = RoundNum((udtSetting.SSMove * udtGlobal.dUnits)).ToString
                AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                row = tblFG.Rows.InsertAfter(nIndex)
                nIndex = nIndex + 1
                sLabel = "Pant Hem Movement:"
                sData = RoundNum((udtSetting.PantHemMove * udtGlobal.dUnits)).ToString
                AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                If udtGuideText.IncludeImageDividers Then
                    row = tblFG.Rows.InsertAfter(nIndex)
                    nIndex = nIndex + 1
                    sLabel = "-----"
                    sData = "------"
                    AddTableCells(tblFG, nIndex, "TableCellDividerStyle", "TableCellDividerStyle", sLabel, sData)
                End If

                row = tblFG.Rows.InsertAfter(nIndex)
                nIndex = nIndex + 1
                sLabel = "Center Front Waist Drop:"
                sData = RoundNum((udtSetting.CfDrop * udtGlobal.dUnits)).ToString
                AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                row = tblFG.Rows.InsertAfter(nIndex)
                nIndex = nIndex + 1
                sLabel = "Center Back Waist Drop:"
                sData = RoundNum((udtSetting.CbDrop * udtGlobal.dUnits)).ToString
                AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                row = tblFG.Rows.InsertAfter(nIndex)
                nIndex = nIndex + 1
                sLabel = "Sideseam Waist Drop:"
                sData = RoundNum((udtSetting.SsDrop * udtGlobal.dUnits)).ToString
                AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                If udtGuideText.IncludeImageDividers Then
                    row = tblFG.Rows.InsertAfter(nIndex)
                    nIndex = nIndex + 1
                    sLabel = "-----"
                    sData = "------"
                    AddTableCells(tblFG, nIndex, "TableCellDividerStyle", "TableCellDividerStyle", sLabel, sData)
                End If

                row = tblFG.Rows.InsertAfter(nIndex)
                nIndex = nIndex + 1
                sLabel = "Front Crotch Extension:"
                sData = RoundNum((udtSetting.FCrotchExt * udtGlobal.dUnits)).ToString
                AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                row = tblFG.Rows.InsertAfter(nIndex)
                nIndex = nIndex + 1
                sLabel = "Back Crotch Extension:"
                sData = RoundNum((udtSetting.BCrotchExt * udtGlobal.dUnits)).ToString
                AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                If udtGuideText.IncludeImageDividers Then
                    row = tblFG.Rows.InsertAfter(nIndex)
                    nIndex = nIndex + 1
                    sLabel = "-----"
                    sData = "------"
                    AddTableCells(tblFG, nIndex, "TableCellDividerStyle", "TableCellDividerStyle", sLabel, sData)
                End If

                row = tblFG.Rows.InsertAfter(nIndex)
                nIndex = nIndex + 1
                sLabel = "Pant Circumference:"
                ' In the men's routine the circumference label has no Skirt/ prefix, but it still
                ' reads LowWaist like every other circumference row.
                sData = RoundNum((udtSetting.LowWaist * udtGlobal.dUnits)).ToString()
                AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                row = tblFG.Rows.InsertAfter(nIndex)
                nIndex = nIndex + 1
                sLabel = "Hip Shape:"
                sData = RoundNum((udtSetting.HipShape * udtGlobal.dUnits)).ToString
                AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                row = tblFG.Rows.InsertAfter(nIndex)
                nIndex = nIndex + 1
                sLabel = "Hip Depth:"
                sData = RoundNum((udtSetting.HipDepth * udtGlobal.dUnits)).ToString
                AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                ' Dart positions close the men's Slacks list and come after Hip Depth with no
                ' divider between them.
                row = tblFG.Rows.InsertAfter(nIndex)
                nIndex = nIndex + 1
                sLabel = "Front Dart Position:"
                sData = RoundNum((udtSetting.FDartPosition * udtGlobal.dUnits)).ToString()
                AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                row = tblFG.Rows.InsertAfter(nIndex)
                nIndex = nIndex + 1
                sLabel = "Back Dart Position:"
                sData = RoundNum((udtSetting.BDartPosition * udtGlobal.dUnits)).ToString()
                AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

            ' Men's Knit Pants has no waist dart counts and no dart rows. Inseam Length comes
            ' right after the first divider, before the movement rows, whereas the women's Knit
            ' Pants places it after the crotch extensions.
            Case "Knit Pants"
                row = tblFG.Rows.InsertAfter(nIndex)
                nIndex = nIndex + 1
                sLabel = "Closure:"
                sData = "Back Zipper"
                AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                row = tblFG.Rows.InsertAfter(nIndex)
                nIndex = nIndex + 1
                sLabel = "Crotch Cut:"
                ' The same fixed Slack Cut text as men's Slacks is shown whatever the WildCut flag
                ' is. The Back Crotch row that follows is the part that depends on the flag.
                sData = "Slack Cut"
                AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                If udtStyle.WildCut Then
                    row = tblFG.Rows.InsertAfter(nIndex)
                    nIndex = nIndex + 1
                    sLabel = "Back Crotch:"
                    sData = "Wild Cut"
                    AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
                End If

                row = tblFG.Rows.InsertAfter(nIndex)
                nIndex = nIndex + 1
                sLabel = "Stretch Type:"
                sData = udtStyleText.StretchFactor
                AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                If udtGuideText.IncludeImageDividers Then
                    row = tblFG.Rows.InsertAfter(nIndex)
                    nIndex = nIndex + 1
                    sLabel = "-----"
                    sData = "------"
                    AddTableCells(tblFG, nIndex, "TableCellDividerStyle", "TableCellDividerStyle", sLabel, sData)
                End If

                row = tblFG.Rows.InsertAfter(nIndex)
                nIndex = nIndex + 1
                sLabel = "Inseam Length:"
                sData = CInt((udtSetting.PantsFinLength * udtGlobal.dUnits)).ToString
                AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                row = tblFG.Rows.InsertAfter(nIndex)
                nIndex = nIndex + 1
                sLabel = "Sideseam Movement:"
                sData = RoundNum((udtSetting.SSMove * udtGlobal.dUnits)).ToString
                AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                row = tblFG.Rows.InsertAfter(nIndex)
                nIndex = nIndex + 1
                sLabel = "Pant Hem Movement:"
                sData = RoundNum((udtSetting.PantHemMove * udtGlobal.dUnits)).ToString
                AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)


                If udtGuideText.IncludeImageDividers Then
                    row = tblFG.Rows.InsertAfter(nIndex)
                    nIndex = nIndex + 1
                    sLabel = "-----"
                    sData = "------"
                    AddTableCells(tblFG, nIndex, "TableCellDividerStyle", "TableCellDividerStyle", sLabel, sData)
                End If

                row = tblFG.Rows.InsertAfter(nIndex)
                nIndex = nIndex + 1
                sLabel = "Center Front Waist Drop:"
                sData = RoundNum((udtSetting.CfDrop * udtGlobal.dUnits)).ToString
                AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                row = tblFG.Rows.InsertAfter(nIndex)
                nIndex = nIndex + 1
                sLabel = "Center Back Waist Drop:"
                sData = RoundNum((udtSetting.CbDrop * udtGlobal.dUnits)).ToString
                AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                row = tblFG.Rows.InsertAfter(nIndex)
                nIndex = nIndex + 1
                sLabel = "Sideseam Waist Drop:"
                sData = RoundNum((udtSetting.SsDrop * udtGlobal.dUnits)).ToString
                AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                If udtGuideText.IncludeImageDividers Then
                    row = tblFG.Rows.InsertAfter(nIndex)
                    nIndex = nIndex + 1
                    sLabel = "-----"
                    sData = "------"
                    AddTableCells(tblFG, nIndex, "TableCellDividerStyle", "TableCellDividerStyle", sLabel, sData)
                End If

                row = tblFG.Rows.InsertAfter(nIndex)
                nIndex = nIndex + 1
                sLabel = "Front Crotch Extension:"
                sData = RoundNum((udtSetting.FCrotchExt * udtGlobal.dUnits)).ToString
                AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                row = tblFG.Rows.InsertAfter(nIndex)
                nIndex = nIndex + 1
                sLabel = "Back Crotch Extension:"
                sData = RoundNum((udtSetting.BCrotchExt * udtGlobal.dUnits)).ToString
                AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                If udtGuideText.IncludeImageDividers Then
                    row = tblFG.Rows.InsertAfter(nIndex)
                    nIndex = nIndex + 1
                    sLabel = "-----"
                    sData = "------"
                    AddTableCells(tblFG, nIndex, "TableCellDividerStyle", "TableCellDividerStyle", sLabel, sData)
                End If

                row = tblFG.Rows.InsertAfter(nIndex)
                nIndex = nIndex + 1
                sLabel = "Pant Circumference:"
                sData = RoundNum((udtSetting.LowWaist * udtGlobal.dUnits)).ToString
                AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                row = tblFG.Rows.InsertAfter(nIndex)
                nIndex = nIndex + 1
                sLabel = "Hip Shape:"
                sData = RoundNum((udtSetting.HipShape * udtGlobal.dUnits)).ToString
                AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                row = tblFG.Rows.InsertAfter(nIndex)
                nIndex = nIndex + 1
                sLabel = "Hip Depth:"
                sData = RoundNum((udtSetting.HipDepth * udtGlobal.dUnits)).ToString
                AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

            ' Unlike the women's branch, leg style always gets its own row, and Crotch Panel is
            ' added as an extra row when udtStyle.CrotchPanel is true. A crotch panel therefore
            ' raises the final nIndex by one instead of replacing the leg row.
            Case "Leotard"
                row = tblFG.Rows.InsertAfter(nIndex)
                nIndex = nIndex + 1
                sLabel = "Closure:"
                sData = "Back Zipper"
                AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                row = tblFG.Rows.InsertAfter(nIndex)
                nIndex = nIndex + 1
                sLabel = "Leotard Leg:"
                sData = udtStyleText.LeotardLegStyle
                AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                If udtStyle.CrotchPanel Then
                    row = tblFG.Rows.InsertAfter(nIndex)
                    nIndex = nIndex + 1
                    sLabel = "Crotch Panel:"
                    sData = "Yes"
                    AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
                End If

                row = tblFG.Rows.InsertAfter(nIndex)
                nIndex = nIndex + 1
                sLabel = "Stretch Type:"
                sData = udtStyleText.StretchFactor
                AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                If udtGuideText.IncludeImageDividers Then
                    row = tblFG.Rows.InsertAfter(nIndex)
                    nIndex = nIndex + 1
                    sLabel = "-----"
                    sData = "------"
                    AddTableCells(tblFG, nIndex, "TableCellDividerStyle", "TableCellDividerStyle", sLabel, sData)
                End If

                row = tblFG.Rows.InsertAfter(nIndex)
                nIndex = nIndex + 1
                sLabel = "Sideseam Movement:"
                ' Leotard shows SideArmPoint under the Sideseam Movement label, while the pant
                ' branches use the same label for SSMove, so the field behind this row differs
                ' from a same-named row elsewhere.
                sData = RoundNum((udtSetting.SideArmPoint * udtGlobal.dUnits)).ToString
                AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                row = tblFG.Rows.InsertAfter(nIndex)
                nIndex = nIndex + 1
                sLabel = "Armhole Depth:"
                sData = RoundNum((udtSetting.ArmDropSetting * udtGlobal.dUnits)).ToString
                AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                If udtGuideText.IncludeImageDividers Then
                    row = tblFG.Rows.InsertAfter(nIndex)
                    nIndex = nIndex + 1
                    sLabel = "-----"
                    sData = "------"
                    AddTableCells(tblFG, nIndex, "TableCellDividerStyle", "TableCellDividerStyle", sLabel, sData)
                End If

                row = tblFG.Rows.InsertAfter(nIndex)
                nIndex = nIndex + 1
                sLabel = "Shoulder Length:"
                sData = RoundNum((udtSetting.ShoulderLength * udtGlobal.dUnits)).ToString
                AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                row = tblFG.Rows.InsertAfter(nIndex)
                nIndex = nIndex + 1
                sLabel = "Shoulder Height:"
                sData = RoundNum((udtSetting.ShoulderHeight * udtGlobal.dUnits)).ToString
                AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                row = tblFG.Rows.InsertAfter(nIndex)
                nIndex = nIndex + 1
                sLabel = "Shoulder Point:"
                sData = RoundNum((udtSetting.ShoulderPoint * udtGlobal.dUnits)).ToString
                AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                If udtGuideText.IncludeImageDividers Then
                    row = tblFG.Rows.InsertAfter(nIndex)
                    nIndex = nIndex + 1
                    sLabel = "-----"
                    sData = "------"
                    AddTableCells(tblFG, nIndex, "TableCellDividerStyle", "TableCellDividerStyle", sLabel, sData)
                End If

                row = tblFG.Rows.InsertAfter(nIndex)
                nIndex = nIndex + 1
                sLabel = "Crotch Width:"
                ' Crotch Width is placed in its own group, with dividers on both sides when
                ' dividers are enabled.
                sData = RoundNum((udtSetting.CrotchWidth * udtGlobal.dUnits)).ToString
                AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                If udtGuideText.IncludeImageDividers Then
                    row = tblFG.Rows.InsertAfter(nIndex)
                    nIndex = nIndex + 1
                    sLabel = "-----"
                    sData = "------"
                    AddTableCells(tblFG, nIndex, "TableCellDividerStyle", "TableCellDividerStyle", sLabel, sData)
                End If

                row = tblFG.Rows.InsertAfter(nIndex)
                nIndex = nIndex + 1
                sLabel = "Front Neckline Depth:"
                sData = RoundNum((udtSetting.FNeckDepth * udtGlobal.dUnits)).ToString
                AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                row = tblFG.Rows.InsertAfter(nIndex)
                nIndex = nIndex + 1
                sLabel = "Back Neckline Depth:"
                sData = RoundNum((udtSetting.BNeckDepth * udtGlobal.dUnits)).ToString
                AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                row = tblFG.Rows.InsertAfter(nIndex)
                nIndex = nIndex + 1
                sLabel = "Neckline Width:"
                sData = RoundNum((udtSetting.NeckWidth * udtGlobal.dUnits)).ToString
                AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                row = tblFG.Rows.InsertAfter(nIndex)
                nIndex = nIndex + 1
                sLabel = "Neckline Point:"
                sData = RoundNum((udtSetting.NeckPoint * udtGlobal.dUnits)).ToString
                AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

            ' Jumpsuit combines bodice rows (torso dart counts, shoulder, dart lengths and
            ' positions, neckline) with pant rows (inseam, hem movement, crotch extensions, hip)
            ' and shows a Front Zipper closure. It has no waist-drop, sideseam-movement or
            ' circumference rows, and no Length row beyond the inseam.
            Case "Jumpsuit"
                row = tblFG.Rows.InsertAfter(nIndex)
                nIndex = nIndex + 1
                sLabel = "Closure:"
                sData = "Front Zipper"
                AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                row = tblFG.Rows.InsertAfter(nIndex)
                nIndex = nIndex + 1
                sLabel = "Waist Fit:"
                ' Waist Fit text is shown unchanged, as in the Bodysuit branches.
                sData = udtStyleText.WaistFit
                AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                row = tblFG.Rows.InsertAfter(nIndex)
                nIndex = nIndex + 1
                sLabel = "Front Torso Darts:"
                sData = udtStyle.NumFTorsoDarts.ToString
                AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                row = tblFG.Rows.InsertAfter(nIndex)
                nIndex = nIndex + 1
                sLabel = "Back Torso Darts:"
                sData = udtStyle.NumBTorsoDarts.ToString
                AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                row = tblFG.Rows.InsertAfter(nIndex)
                nIndex = nIndex + 1
                sLabel = "Back Darts:"
                sData = udtStyleText.BDarts.ToString
                AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                row = tblFG.Rows.InsertAfter(nIndex)
                nIndex = nIndex + 1
                sLabel = "Crotch Cut:"
                sData = "Slack Cut"
                AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                row = tblFG.Rows.InsertAfter(nIndex)
                nIndex = nIndex + 1
                sLabel = "Stretch Type:"
                sData = udtStyleText.StretchFactor
                AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                If udtGuideText.IncludeImageDividers Then
                    row = tblFG.Rows.InsertAfter(nIndex)
                    nIndex = nIndex + 1
                    sLabel = "-----"
                    sData = "------"
                    AddTableCells(tblFG, nIndex, "TableCellDividerStyle", "TableCellDividerStyle", sLabel, sData)
                End If

                row = tblFG.Rows.InsertAfter(nIndex)
                nIndex = nIndex + 1
                sLabel = "Inseam Length:"
                ' The jumpsuit's only length row is the inseam. It reads PantsFinLength and is
                ' converted with CInt.
                sData = CInt((udtSetting.PantsFinLength * udtGlobal.dUnits)).ToString
                AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                row = tblFG.Rows.InsertAfter(nIndex)
                nIndex = nIndex + 1
                sLabel = "Armhole Depth:"
                sData = RoundNum((udtSetting.ArmDropSetting * udtGlobal.dUnits)).ToString
                AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                row = tblFG.Rows.InsertAfter(nIndex)
                nIndex = nIndex + 1
                sLabel = "Shoulder Length:"
                sData = RoundNum((udtSetting.ShoulderLength * udtGlobal.dUnits)).ToString
                AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                row = tblFG.Rows.InsertAfter(nIndex)
                nIndex = nIndex + 1
                sLabel = "Shoulder Height:"
                sData = RoundNum((udtSetting.ShoulderHeight * udtGlobal.dUnits)).ToString
                AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                row = tblFG.Rows.InsertAfter(nIndex)
                nIndex = nIndex + 1
                sLabel = "Shoulder Point:"
                sData = RoundNum((udtSetting.ShoulderPoint * udtGlobal.dUnits)).ToString
                AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                If udtGuideText.IncludeImageDividers Then
                    row = tblFG.Rows.InsertAfter(nIndex)
                    nIndex = nIndex + 1
                    sLabel = "-----"
                    sData = "------"
                    AddTableCells(tblFG, nIndex, "TableCellDividerStyle", "TableCellDividerStyle", sLabel, sData)
                End If

                row = tblFG.Rows.InsertAfter(nIndex)
                nIndex = nIndex + 1
                sLabel = "Upper Front Dart Length:"
                sData = RoundNum((udtSetting.UFDartLength * udtGlobal.dUnits)).ToString()
                AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                row = tblFG.Rows.InsertAfter(nIndex)
                nIndex = nIndex + 1
                sLabel = "Lower Front Dart Length:"
                sData = RoundNum((udtSetting.LFDartLength * udtGlobal.dUnits)).ToString()
                AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                row = tblFG.Rows.InsertAfter(nIndex)
                nIndex = nIndex + 1
                sLabel = "Upper Back Dart Length:"
                sData = RoundNum((udtSetting.UBDartLength * udtGlobal.dUnits)).ToString()
                AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                row = tblFG.Rows.InsertAfter(nIndex)
                nIndex = nIndex + 1
                sLabel = "Lower Back Dart Length:"
                sData = RoundNum((udtSetting.LBDartLength * udtGlobal.dUnits)).ToString()
                AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                row = tblFG.Rows.InsertAfter(nIndex)
                nIndex = nIndex + 1
                sLabel = "Back Shoulder Dart Length:"
                sData = RoundNum((udtSetting.BShoulderDartLength * udtGlobal.dUnits)).ToString()
                AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                row = tblFG.Rows.InsertAfter(nIndex)
                nIndex = nIndex + 1
                sLabel = "Dart Width:"
                ' Dart Width and the two first torso dart position rows are shared only with the
                ' men's Shirt branch, and they use the same fields.
                sData = RoundNum((udtSetting.DartWidth * udtGlobal.dUnits)).ToString()
                AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                row = tblFG.Rows.InsertAfter(nIndex)
                nIndex = nIndex + 1
                sLabel = "First Front Torso Dart Position:"
                sData = RoundNum((udtSetting.FTorsoDartPosition * udtGlobal.dUnits)).ToString()
                AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                row = tblFG.Rows.InsertAfter(nIndex)
                nIndex = nIndex + 1
                sLabel = "First Back Torso Dart Position:"
                sData = RoundNum((udtSetting.BTorsoDartPosition * udtGlobal.dUnits)).ToString()
                AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                If udtGuideText.IncludeImageDividers Then
                    row = tblFG.Rows.InsertAfter(nIndex)
                    nIndex = nIndex + 1
                    sLabel = "-----"
                    sData = "------"
                    AddTableCells(tblFG, nIndex, "TableCellDividerStyle", "TableCellDividerStyle", sLabel, sData)
                End If

                row = tblFG.Rows.InsertAfter(nIndex)
                nIndex = nIndex + 1
                sLabel = "Front Neckline Depth:"
                sData = RoundNum((udtSetting.FNeckDepth * udtGlobal.dUnits)).ToString
                AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                row = tblFG.Rows.InsertAfter(nIndex)
                nIndex = nIndex + 1
                sLabel = "Back Neckline Depth:"
                sData = RoundNum((udtSetting.BNeckDepth * udtGlobal.dUnits)).ToString
                AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                row = tblFG.Rows.InsertAfter(nIndex)
                nIndex = nIndex + 1
                sLabel = "Neckline Width:"
                sData = RoundNum((udtSetting.NeckWidth * udtGlobal.dUnits)).ToString
                AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                row = tblFG.Rows.InsertAfter(nIndex)
                nIndex = nIndex + 1
                sLabel = "Neckline Point:"
                sData = RoundNum((udtSetting.NeckPoint * udtGlobal.dUnits)).ToString
                AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)


                ' With dividers on, this adds a divider after the neckline group and before the
                ' pant rows. The jumpsuit has five divider slots, more than any other men's
                ' branch.
                If udtGuideText.IncludeImageDividers Then
                    row = tblFG.Rows.InsertAfter(nIndex)
                    nIndex = nIndex + 1
                    sLabel = "-----"
                    sData = "------"
                    AddTableCells(tblFG, nIndex, "TableCellDividerStyle", "TableCellDividerStyle", sLabel, sData)
                End If

                row = tblFG.Rows.InsertAfter(nIndex)
                nIndex = nIndex + 1
                sLabel = "Pant Hem Movement:"
                ' Pant Hem Movement is listed without Sideseam Movement in this branch, so SSMove
                ' does not appear in a jumpsuit table.
                sData = RoundNum((udtSetting.PantHemMove * udtGlobal.dUnits)).ToString
                AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)


                row = tblFG.Rows.InsertAfter(nIndex)
                nIndex = nIndex + 1
                sLabel = "Front Crotch Extension:"
                sData = RoundNum((udtSetting.FCrotchExt * udtGlobal.dUnits)).ToString
                AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                row = tblFG.Rows.InsertAfter(nIndex)
                nIndex = nIndex + 1
                sLabel = "Back Crotch Extension:"
                sData = RoundNum((udtSetting.BCrotchExt * udtGlobal.dUnits)).ToString
                AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                If udtGuideText.IncludeImageDividers Then
                    row = tblFG.Rows.InsertAfter(nIndex)
                    nIndex = nIndex + 1
                    sLabel = "-----"
                    sData = "------"
                    AddTableCells(tblFG, nIndex, "TableCellDividerStyle", "TableCellDividerStyle", sLabel, sData)
                End If

                row = tblFG.Rows.InsertAfter(nIndex)
                nIndex = nIndex + 1
                sLabel = "Hip Shape:"
                sData = RoundNum((udtSetting.HipShape * udtGlobal.dUnits)).ToString
                AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                row = tblFG.Rows.InsertAfter(nIndex)
                nIndex = nIndex + 1
                sLabel = "Hip Depth:"
                sData = RoundNum((udtSetting.HipDepth * udtGlobal.dUnits)).ToString
                AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)


        End Select

            ' For a men's Shirt with dividers off, nIndex ends at 25 and the loop formats rows 0
            ' to 25, 52 cells. With dividers on, three divider rows raise nIndex to 28.
            tblFG.BeginUpdate()
            nTblRows = nIndex
            For nRows = 0 To nTblRows
                For nCol = 0 To nTblCols
                    cell = tblFG.Rows(nRows).Cells(nCol)
                    SetTableCells(cell, 0.3, Color.White)
                    ChangeCellLineStyle(cell, 0)
                Next
            Next
            ' EndUpdate ends the batch started above, and the formatting loop touches no rows
            ' after this point.
            tblFG.EndUpdate()

        Catch ex As Exception
            ' The method name comes from reflection, so the error report names MenSloperStyleTable
            ' without a literal string.
            Dim m As String = MethodBase.GetCurrentMethod.Name
            GeneralError(m, ex)
        End Try

    End Sub
    ''' <summary>
    ''' Appends the fit-garment table for a children's draft. Top, Dress and Knit Shirt share one
    ''' branch with no dart rows. Skirt, Knit Skirt, Slacks and Knit Pants follow lists close to the
    ''' women's versions. Leotard adds Crotch Panel as a separate row, as the men's routine does,
    ''' and Leotard and Bodysuit show SideArmPoint under a Sideseam Movement label.
    ''' </summary>
    Friend Sub ChildrenSloperStyleTable()
        '******************************************************************
        'Print Children Garments Section
        '******************************************************************

        Dim nIndex As Integer
        Dim nRows As Integer        'row index for table
        Dim nCol As Integer         'column index for table
        ' The highest column index, used as the inclusive bound of the formatting loop, so both
        ' cells of each row are reached.
        Dim nTblCols As Integer = 1 'number of table columns
        Dim nTblRows As Integer     'number of table rows
        Dim nCulCount As Integer    'current table count before building current table
        Dim tblFG As Table          'garment instructions table
        Dim cell As TableCell


        ' As in the other routines, a failure after Tables.Create leaves the rows built so far in
        ' the document.
        Try

        'get current table count before creating current table
        nCulCount = doc.Tables.Count
        'create the table
        tblFG = doc.Tables.Create(doc.Range.End, 1, 1)
        cell = Nothing
        ' This second cell gives the table its two columns. The table is then read back from
        ' doc.Tables by the table count taken before creation.
        tblFG.Rows(0).Cells.Append()

        'get the table object
        tblFG = doc.Tables(nCulCount)
        'set the column widths
        SetColumnWidth(tblFG, 4)

        '******************************************************************
        '   disply setting data for table
        '******************************************************************
        sLabel = "Garment Type:"
        ' The first pair fills the row that Tables.Create made, with nIndex still 0.
        sData = "Fit Garment"
        AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

        Dim row As TableRow
        row = tblFG.Rows.InsertAfter(nIndex)
        nIndex = nIndex + 1
        sLabel = "Style:"
        sData = udtStyleText.UStyle
        AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

        ' Children's styles branch here. Names that appear only in the other routines, such as
        ' Sheath, Shirt, Jumpsuit or Bra, match no case and leave just the two header rows.
        Select Case udtStyleText.UStyle
            ' Top, Dress and Knit Shirt produce identical rows: closure, one side value, armhole,
            ' the three shoulder settings, four neckline settings, Hip Depth and Length. No dart
            ' counts or dart lengths are listed for children's bodices.
            Case "Top", "Dress", "Knit Shirt"
                row = tblFG.Rows.InsertAfter(nIndex)
                nIndex = nIndex + 1
                sLabel = "Closure:"
                sData = "Back Zipper"
                AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                row = tblFG.Rows.InsertAfter(nIndex)
                nIndex = nIndex + 1
                sLabel = "Sideseam Movement:"
                ' This row shows SideArmPoint under the Sideseam Movement label, not SSMove.
                sData = RoundNum((udtSetting.SideArmPoint * udtGlobal.dUnits)).ToString
                AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                row = tblFG.Rows.InsertAfter(nIndex)
                nIndex = nIndex + 1
                sLabel = "Armhole Depth:"
                sData = RoundNum((udtSetting.ArmDropSetting * udtGlobal.dUnits)).ToString
                AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                row = tblFG.Rows.InsertAfter(nIndex)
                nIndex = nIndex + 1
                sLabel = "Shoulder Height:"
                sData = RoundNum((udtSetting.ShoulderHeight * udtGlobal.dUnits)).ToString
                AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                row = tblFG.Rows.InsertAfter(nIndex)
                nIndex = nIndex + 1
                sLabel = "Shoulder Length:"
                sData = RoundNum((udtSetting.ShoulderLength * udtGlobal.dUnits)).ToString
                AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                row = tblFG.Rows.InsertAfter(nIndex)
                nIndex = nIndex + 1
                sLabel = "Shoulder Point:"
                sData = RoundNum((udtSetting.ShoulderPoint * udtGlobal.dUnits)).ToString
                AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                If udtGuideText.IncludeImageDividers Then
                    row = tblFG.Rows.InsertAfter(nIndex)
                    nIndex = nIndex + 1
                    sLabel = "-----"
                    sData = "------"
                    AddTableCells(tblFG, nIndex, "TableCellDividerStyle", "TableCellDividerStyle", sLabel, sData)
                End If

                row = tblFG.Rows.InsertAfter(nIndex)
                nIndex = nIndex + 1
                sLabel = "Front Neckline Depth:"
                sData = RoundNum((udtSetting.FNeckDepth * udtGlobal.dUnits)).ToString
                AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                row = tblFG.Rows.InsertAfter(nIndex)
                nIndex = nIndex + 1
                sLabel = "Back Neckline Depth:"
                sData = RoundNum((udtSetting.BNeckDepth * udtGlobal.dUnits)).ToString
                AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                row = tblFG.Rows.InsertAfter(nIndex)
                nIndex = nIndex + 1
                sLabel = "Neckline Point:"
                sData = RoundNum((udtSetting.NeckPoint * udtGlobal.dUnits)).ToString
                AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                row = tblFG.Rows.InsertAfter(nIndex)
                nIndex = nIndex + 1
                sLabel = "Neckline Width:"
                sData = RoundNum((udtSetting.NeckWidth * udtGlobal.dUnits)).ToString
                AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                If udtGuideText.IncludeImageDividers Then
                    row = tblFG.Rows.InsertAfter(nIndex)
                    nIndex = nIndex + 1
                    sLabel = "-----"
                    sData = "------"
                    AddTableCells(tblFG, nIndex, "TableCellDividerStyle", "TableCellDividerStyle", sLabel, sData)
                End If

                row = tblFG.Rows.InsertAfter(nIndex)
                nIndex = nIndex + 1
                sLabel = "Hip Depth:"
                sData = RoundNum((udtSetting.HipDepth * udtGlobal.dUnits)).ToString
                AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                row = tblFG.Rows.InsertAfter(nIndex)
                nIndex = nIndex + 1
                sLabel = "Length:"
                ' As in the adult bodice branches, Length adds udtMeas.Cb before scaling by dUnits
                ' and is converted with CInt. It is the last row of this branch, after Hip Depth.
                sData = CInt((udtSetting.FinLength + udtMeas.Cb) * udtGlobal.dUnits).ToString
                AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

            ' Children's Skirt writes the same rows in the same order as the women's Skirt branch,
            ' but the two lists are separate code, so a change to one is not picked up by the
            ' other.
            Case "Skirt"
                row = tblFG.Rows.InsertAfter(nIndex)
                nIndex = nIndex + 1
                sLabel = "Closure:"
                sData = "Back Zipper"
                AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                row = tblFG.Rows.InsertAfter(nIndex)
                nIndex = nIndex + 1
                sLabel = "Front Waist Darts:"
                sData = udtStyle.NumFWaistDarts.ToString
                AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                row = tblFG.Rows.InsertAfter(nIndex)
                nIndex = nIndex + 1
                sLabel = "Back Waist Darts:"
                sData = udtStyle.NumBWaistDarts.ToString
                AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                If udtGuideText.IncludeImageDividers Then
                    row = tblFG.Rows.InsertAfter(nIndex)
                    nIndex = nIndex + 1
                    sLabel = "-----"
                    sData = "------"
                    AddTableCells(tblFG, nIndex, "TableCellDividerStyle", "TableCellDividerStyle", sLabel, sData)
                End If

                row = tblFG.Rows.InsertAfter(nIndex)
                nIndex = nIndex + 1
                sLabel = "Sideseam Movement:"
                sData = RoundNum((udtSetting.SSMove * udtGlobal.dUnits)).ToString
                AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                row = tblFG.Rows.InsertAfter(nIndex)
                nIndex = nIndex + 1
                sLabel = "Center Front Waist Drop:"
                sData = RoundNum((udtSetting.CfDrop * udtGlobal.dUnits)).ToString
                AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                row = tblFG.Rows.InsertAfter(nIndex)
                nIndex = nIndex + 1
                sLabel = "Center Back Waist Drop:"
                sData = RoundNum((udtSetting.CbDrop * udtGlobal.dUnits)).ToString
                AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                row = tblFG.Rows.InsertAfter(nIndex)
                nIndex = nIndex + 1
                sLabel = "Sideseam Waist Drop:"
                sData = RoundNum((udtSetting.SsDrop * udtGlobal.dUnits)).ToString
                AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                If udtGuideText.IncludeImageDividers Then
                    row = tblFG.Rows.InsertAfter(nIndex)
                    nIndex = nIndex + 1
                    sLabel = "-----"
                    sData = "------"
                    AddTableCells(tblFG, nIndex, "TableCellDividerStyle", "TableCellDividerStyle", sLabel, sData)
                End If

                row = tblFG.Rows.InsertAfter(nIndex)
                nIndex = nIndex + 1
                sLabel = "Length:"
                ' Skirt length is FinLength alone, with no Cb added, converted with CInt.
                sData = CInt((udtSetting.FinLength * udtGlobal.dUnits)).ToString
                AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                row = tblFG.Rows.InsertAfter(nIndex)
                nIndex = nIndex + 1
                sLabel = "Skirt/Pant Circumference:"
                sData = RoundNum((udtSetting.LowWaist * udtGlobal.dUnits)).ToString
                AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                row = tblFG.Rows.InsertAfter(nIndex)
                nIndex = nIndex + 1
                sLabel = "Hip Depth:"
                sData = RoundNum((udtSetting.HipDepth * udtGlobal.dUnits)).ToString
                AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                If udtGuideText.IncludeImageDividers Then
                    row = tblFG.Rows.InsertAfter(nIndex)
                    nIndex = nIndex + 1
                    sLabel = "-----"
                    sData = "------"
                    AddTableCells(tblFG, nIndex, "TableCellDividerStyle", "TableCellDividerStyle", sLabel, sData)
                End If

                row = tblFG.Rows.InsertAfter(nIndex)
                nIndex = nIndex + 1
                sLabel = "Front Dart Position:"
                sData = RoundNum((udtSetting.FDartPosition * udtGlobal.dUnits)).ToString()
                AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                row = tblFG.Rows.InsertAfter(nIndex)
                nIndex = nIndex + 1
                sLabel = "Back Dart Position:"
                sData = RoundNum((udtSetting.BDartPosition * udtGlobal.dUnits)).ToString()
                AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                row = tblFG.Rows.InsertAfter(nIndex)
                nIndex = nIndex + 1
                sLabel = "Front Dart Length:"
                sData = RoundNum((udtSetting.LFDartLength * udtGlobal.dUnits)).ToString()
                AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                row = tblFG.Rows.InsertAfter(nIndex)
                nIndex = nIndex + 1
                sLabel = "Back Dart Length:"
                sData = RoundNum((udtSetting.LBDartLength * udtGlobal.dUnits)).ToString()
                AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

            ' Children's Knit Skirt matches the women's Knit Skirt: no dart rows and a single
            ' divider before the length group.
            Case "Knit Skirt"
                row = tblFG.Rows.InsertAfter(nIndex)
                nIndex = nIndex + 1
                sLabel = "Closure:"
                sData = "Back Zipper"
                AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                row = tblFG.Rows.InsertAfter(nIndex)
                nIndex = nIndex + 1
                sLabel = "Sideseam Movement:"
                sData = RoundNum((udtSetting.SSMove * udtGlobal.dUnits)).ToString
                AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                row = tblFG.Rows.InsertAfter(nIndex)
                nIndex = nIndex + 1
                sLabel = "Center Front Waist Drop:"
                sData = RoundNum((udtSetting.CfDrop * udtGlobal.dUnits)).ToString
                AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                row = tblFG.Rows.InsertAfter(nIndex)
                nIndex = nIndex + 1
                sLabel = "Center Back Waist Drop:"
                sData = RoundNum((udtSetting.CbDrop * udtGlobal.dUnits)).ToString
                AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                row = tblFG.Rows.InsertAfter(nIndex)
                nIndex = nIndex + 1
                sLabel = "Sideseam Waist Drop:"
                sData = RoundNum((udtSetting.SsDrop * udtGlobal.dUnits)).ToString
                AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                If udtGuideText.IncludeImageDividers Then
                    row = tblFG.Rows.InsertAfter(nIndex)
                    nIndex = nIndex + 1
                    sLabel = "-----"
                    sData = "------"
                    AddTableCells(tblFG, nIndex, "TableCellDividerStyle", "TableCellDividerStyle", sLabel, sData)
                End If

                row = tblFG.Rows.InsertAfter(nIndex)
                nIndex = nIndex + 1
                sLabel = "Length:"
                sData = CInt((udtSetting.FinLength * udtGlobal.dUnits)).ToString
                AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                row = tblFG.Rows.InsertAfter(nIndex)
                nIndex = nIndex + 1
                sLabel = "Skirt/Pant Circumference:"
                sData = RoundNum((udtSetting.LowWaist * udtGlobal.dUnits)).ToString
                AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                row = tblFG.Rows.InsertAfter(nIndex)
                nIndex = nIndex + 1
                sLabel = "Hip Depth:"
                sData = RoundNum((udtSetting.HipDepth * udtGlobal.dUnits)).ToString
                AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

            ' Children's Slacks matches the women's Slacks rows up to the dart lengths, but in
            ' this branch there is no divider between Hip Depth and the dart position rows.
            Case "Slacks"
                row = tblFG.Rows.InsertAfter(nIndex)
                nIndex = nIndex + 1
                sLabel = "Closure:"
                sData = "Back Zipper"
                AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                row = tblFG.Rows.InsertAfter(nIndex)
                nIndex = nIndex + 1
                sLabel = "Front Waist Darts:"
                sData = udtStyle.NumFWaistDarts.ToString
                AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                row = tblFG.Rows.InsertAfter(nIndex)
                nIndex = nIndex + 1
                sLabel = "Back Waist Darts:"
                sData = udtStyle.NumBWaistDarts.ToString
                AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                ' The Back Crotch row depends on udtStyle.WildCut. When it is added, the divider
                ' and all later rows move down one index.
                If udtStyle.WildCut Then
                    row = tblFG.Rows.InsertAfter(nIndex)
                    nIndex = nIndex + 1
                    sLabel = "Back Crotch:"
                    sData = "Wild Cut"
                    AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
                End If

                If udtGuideText.IncludeImageDividers Then
                    row = tblFG.Rows.InsertAfter(nIndex)
                    nIndex = nIndex + 1
                    sLabel = "-----"
                    sData = "------"
                    AddTableCells(tblFG, nIndex, "TableCellDividerStyle", "TableCellDividerStyle", sLabel, sData)
                End If

                row = tblFG.Rows.InsertAfter(nIndex)
                nIndex = nIndex + 1
                sLabel = "Sideseam Movement:"
                sData = RoundNum((udtSetting.SSMove * udtGlobal.dUnits)).ToString
                AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                row = tblFG.Rows.InsertAfter(nIndex)
                nIndex = nIndex + 1
                sLabel = "Pant Hem Movement:"
                sData = RoundNum((udtSetting.PantHemMove * udtGlobal.dUnits)).ToString
                AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                If udtGuideText.IncludeImageDividers Then
                    row = tblFG.Rows.InsertAfter(nIndex)
                    nIndex = nIndex + 1
                    sLabel = "-----"
                    sData = "------"
                    AddTableCells(tblFG, nIndex, "TableCellDividerStyle", "TableCellDividerStyle", sLabel, sData)
                End If

                row = tblFG.Rows.InsertAfter(nIndex)
                nIndex = nIndex + 1
                sLabel = "Center Front Waist Drop:"
                sData = RoundNum((udtSetting.CfDrop * udtGlobal.dUnits)).ToString
                AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                row = tblFG.Rows.InsertAfter(nIndex)
                nIndex = nIndex + 1
                sLabel = "Center Back Waist Drop:"
                sData = RoundNum((udtSetting.CbDrop * udtGlobal.dUnits)).ToString
                AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                row = tblFG.Rows.InsertAfter(nIndex)
                nIndex = nIndex + 1
                sLabel = "Sideseam Waist Drop:"
                sData = RoundNum((udtSetting.SsDrop * udtGlobal.dUnits)).ToString
                AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                If udtGuideText.IncludeImageDividers Then
                    row = tblFG.Rows.InsertAfter(nIndex)
                    nIndex = nIndex + 1
                    sLabel = "-----"
                    sData = "------"
                    AddTableCells(tblFG, nIndex, "TableCellDividerStyle", "TableCellDividerStyle", sLabel, sData)
                End If

                row = tblFG.Rows.InsertAfter(nIndex)
                nIndex = nIndex + 1
                sLabel = "Front Crotch Extension:"
                sData = RoundNum((udtSetting.FCrotchExt * udtGlobal.dUnits)).ToString
                AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                row = tblFG.Rows.InsertAfter(nIndex)
                nIndex = nIndex + 1
                sLabel = "Back Crotch Extension:"
                sData = RoundNum((udtSetting.BCrotchExt * udtGlobal.dUnits)).ToString
                AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                If udtGuideText.IncludeImageDividers Then
                    row = tblFG.Rows.InsertAfter(nIndex)
                    nIndex = nIndex + 1
                    sLabel = "-----"
                    sData = "------"
                    AddTableCells(tblFG, nIndex, "TableCellDividerStyle", "TableCellDividerStyle", sLabel, sData)
                End If

                row = tblFG.Rows.InsertAfter(nIndex)
                nIndex = nIndex + 1
                sLabel = "Inseam Length:"
                ' Inseam Length reads PantsFinLength and is converted with CInt, so it is always a
                ' whole number.
                sData = CInt((udtSetting.PantsFinLength * udtGlobal.dUnits)).ToString
                AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                row = tblFG.Rows.InsertAfter(nIndex)
                nIndex = nIndex + 1
                sLabel = "Skirt/Pant Circumference:"
                sData = RoundNum((udtSetting.LowWaist * udtGlobal.dUnits)).ToString
                AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                row = tblFG.Rows.InsertAfter(nIndex)
                nIndex = nIndex + 1
                sLabel = "Hip Shape:"
                sData = RoundNum((udtSetting.HipShape * udtGlobal.dUnits)).ToString
                AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                row = tblFG.Rows.InsertAfter(nIndex)
                nIndex = nIndex + 1
                sLabel = "Hip Depth:"
                sData = RoundNum((udtSetting.HipDepth * udtGlobal.dUnits)).ToString
                AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                row = tblFG.Rows.InsertAfter(nIndex)
                nIndex = nIndex + 1
                sLabel = "Front Dart Position:"
                sData = RoundNum((udtSetting.FDartPosition * udtGlobal.dUnits)).ToString()
                AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                row = tblFG.Rows.InsertAfter(nIndex)
                nIndex = nIndex + 1
                sLabel = "Back Dart Position:"
                sData = RoundNum((udtSetting.BDartPosition * udtGlobal.dUnits)).ToString()
                AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                row = tblFG.Rows.InsertAfter(nIndex)
                nIndex = nIndex + 1
                sLabel = "Front Dart Length:"
                sData = RoundNum((udtSetting.LFDartLength * udtGlobal.dUnits)).ToString()
                AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                row = tblFG.Rows.InsertAfter(nIndex)
                nIndex = nIndex + 1
                sLabel = "Back Dart Length:"
                sData = RoundNum((udtSetting.LBDartLength * udtGlobal.dUnits)).ToString()
                AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

            ' Here a divider follows the closure and the optional Wild Cut row. With dividers on,
            ' the Wild Cut row is set apart from the measurement rows, which the women's Knit
            ' Pants does not do.
            Case "Knit Pants"
                row = tblFG.Rows.InsertAfter(nIndex)
                nIndex = nIndex + 1
                sLabel = "Closure:"
                sData = "Back Zipper"
                AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                If udtStyle.WildCut Then
                    row = tblFG.Rows.InsertAfter(nIndex)
                    nIndex = nIndex + 1
                    sLabel = "Back Crotch:"
                    sData = "Wild Cut"
                    AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
                End If

                If udtGuideText.IncludeImageDividers Then
                    row = tblFG.Rows.InsertAfter(nIndex)
                    nIndex = nIndex + 1
                    sLabel = "-----"
                    sData = "------"
                    AddTableCells(tblFG, nIndex, "TableCellDividerStyle", "TableCellDividerStyle", sLabel, sData)
                End If

                row = tblFG.Rows.InsertAfter(nIndex)
                nIndex = nIndex + 1
                sLabel = "Sideseam Movement:"
                sData = RoundNum((udtSetting.SSMove * udtGlobal.dUnits)).ToString
                AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                row = tblFG.Rows.InsertAfter(nIndex)
                nIndex = nIndex + 1
                sLabel = "Pant Hem Movement:"
                sData = RoundNum((udtSetting.PantHemMove * udtGlobal.dUnits)).ToString
                AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                If udtGuideText.IncludeImageDividers Then
                    row = tblFG.Rows.InsertAfter(nIndex)
                    nIndex = nIndex + 1
                    sLabel = "-----"
                    sData = "------"
                    AddTableCells(tblFG, nIndex, "TableCellDividerStyle", "TableCellDividerStyle", sLabel, sData)
                End If

                row = tblFG.Rows.InsertAfter(nIndex)
                nIndex = nIndex + 1
                sLabel = "Center Front Waist Drop:"
                sData = RoundNum((udtSetting.CfDrop * udtGlobal.dUnits)).ToString
                AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                row = tblFG.Rows.InsertAfter(nIndex)
                nIndex = nIndex + 1
                sLabel = "Center Back Waist Drop:"
                sData = RoundNum((udtSetting.CbDrop * udtGlobal.dUnits)).ToString
                AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                row = tblFG.Rows.InsertAfter(nIndex)
                nIndex = nIndex + 1
                sLabel = "Sideseam Waist Drop:"
                sData = RoundNum((udtSetting.SsDrop * udtGlobal.dUnits)).ToString
                AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                If udtGuideText.IncludeImageDividers Then
                    row = tblFG.Rows.InsertAfter(nIndex)
                    nIndex = nIndex + 1
                    sLabel = "-----"
                    sData = "------"
                    AddTableCells(tblFG, nIndex, "TableCellDividerStyle", "TableCellDividerStyle", sLabel, sData)
                End If

                row = tblFG.Rows.InsertAfter(nIndex)
                nIndex = nIndex + 1
                sLabel = "Front Crotch Extension:"
                sData = RoundNum((udtSetting.FCrotchExt * udtGlobal.dUnits)).ToString
                AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                row = tblFG.Rows.InsertAfter(nIndex)
                nIndex = nIndex + 1
                sLabel = "Back Crotch Extension:"
                sData = RoundNum((udtSetting.BCrotchExt * udtGlobal.dUnits)).ToString
                AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                If udtGuideText.IncludeImageDividers Then
                    row = tblFG.Rows.InsertAfter(nIndex)
                    nIndex = nIndex + 1
                    sLabel = "-----"
                    sData = "------"
                    AddTableCells(tblFG, nIndex, "TableCellDividerStyle", "TableCellDividerStyle", sLabel, sData)
                End If

                row = tblFG.Rows.InsertAfter(nIndex)
                nIndex = nIndex + 1
                sLabel = "Inseam Length:"
                ' Inseam Length comes after the crotch extensions in this branch, as in the
                ' women's Knit Pants and unlike the men's.
                sData = CInt((udtSetting.PantsFinLength * udtGlobal.dUnits)).ToString
                AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                row = tblFG.Rows.InsertAfter(nIndex)
                nIndex = nIndex + 1
                sLabel = "Skirt/Pant Circumference:"
                sData = RoundNum((udtSetting.LowWaist * udtGlobal.dUnits)).ToString
                AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                row = tblFG.Rows.InsertAfter(nIndex)
                nIndex = nIndex + 1
                sLabel = "Hip Shape:"
                sData = RoundNum((udtSetting.HipShape * udtGlobal.dUnits)).ToString
                AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                row = tblFG.Rows.InsertAfter(nIndex)
                nIndex = nIndex + 1
                sLabel = "Hip Depth:"
                sData = RoundNum((udtSetting.HipDepth * udtGlobal.dUnits)).ToString
                AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

            ' Children's Leotard writes leg style and crotch panel on separate rows, like the
            ' men's branch. A divider follows them, and the side value is shown as Sideseam
            ' Movement.
            Case "Leotard"
                row = tblFG.Rows.InsertAfter(nIndex)
                nIndex = nIndex + 1
                sLabel = "Closure:"
                sData = "Back Zipper"
                AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                row = tblFG.Rows.InsertAfter(nIndex)
                nIndex = nIndex + 1
                sLabel = "Leotard Leg:"
                sData = udtStyleText.LeotardLegStyle
                ' The leg style row is always written. When CrotchPanel is true, the row that
                ' follows adds one to the final nIndex.
                AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                If udtStyle.CrotchPanel Then
                    row = tblFG.Rows.InsertAfter(nIndex)
                    nIndex = nIndex + 1
                    sLabel = "Crotch Panel:"
                    sData = "Yes"
                    AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
                End If

                If udtGuideText.IncludeImageDividers Then
                    row = tblFG.Rows.InsertAfter(nIndex)
                    nIndex = nIndex + 1
                    sLabel = "-----"
                    sData = "------"
                    AddTableCells(tblFG, nIndex, "TableCellDividerStyle", "TableCellDividerStyle", sLabel, sData)
                End If

                row = tblFG.Rows.InsertAfter(nIndex)
                nIndex = nIndex + 1
                sLabel = "Sideseam Movement:"
                ' This is SideArmPoint again under a sideseam label, scaled by dUnits and rounded.
                sData = RoundNum((udtSetting.SideArmPoint * udtGlobal.dUnits)).ToString
                AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                row = tblFG.Rows.InsertAfter(nIndex)
                nIndex = nIndex + 1
                sLabel = "Armhole Depth:"
                sData = RoundNum((udtSetting.ArmDropSetting * udtGlobal.dUnits)).ToString
                AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                row = tblFG.Rows.InsertAfter(nIndex)
                nIndex = nIndex + 1
                sLabel = "Shoulder Length:"
                sData = RoundNum((udtSetting.ShoulderLength * udtGlobal.dUnits)).ToString
                AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                row = tblFG.Rows.InsertAfter(nIndex)
                nIndex = nIndex + 1
                sLabel = "Shoulder Height:"
                sData = RoundNum((udtSetting.ShoulderHeight * udtGlobal.dUnits)).ToString
                AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                row = tblFG.Rows.InsertAfter(nIndex)
                nIndex = nIndex + 1
                sLabel = "Shoulder Point:"
                sData = RoundNum((udtSetting.ShoulderPoint * udtGlobal.dUnits)).ToString
                AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                If udtGuideText.IncludeImageDividers Then
                    row = tblFG.Rows.InsertAfter(nIndex)
                    nIndex = nIndex + 1
                    sLabel = "-----"
                    sData = "------"
                    AddTableCells(tblFG, nIndex, "TableCellDividerStyle", "TableCellDividerStyle", sLabel, sData)
                End If

                row = tblFG.Rows.InsertAfter(nIndex)
                nIndex = nIndex + 1
                sLabel = "Crotch Width:"
                ' Crotch Width and Stretch Type share one group here, followed by the neckline
                ' group.
                sData = RoundNum((udtSetting.CrotchWidth * udtGlobal.dUnits)).ToString
                AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                row = tblFG.Rows.InsertAfter(nIndex)
                nIndex = nIndex + 1
                sLabel = "Stretch Type:"
                sData = udtStyleText.StretchFactor
                AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                If udtGuideText.IncludeImageDividers Then
                    row = tblFG.Rows.InsertAfter(nIndex)
                    nIndex = nIndex + 1
                    sLabel = "-----"
                    sData = "------"
                    AddTableCells(tblFG, nIndex, "TableCellDividerStyle", "TableCellDividerStyle", sLabel, sData)
                End If

                row = tblFG.Rows.InsertAfter(nIndex)
                nIndex = nIndex + 1
                sLabel = "Front Neckline Depth:"
                sData = RoundNum((udtSetting.FNeckDepth * udtGlobal.dUnits)).ToString
                AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                row = tblFG.Rows.InsertAfter(nIndex)
                nIndex = nIndex + 1
                sLabel = "Back Neckline Depth:"
                sData = RoundNum((udtSetting.BNeckDepth * udtGlobal.dUnits)).ToString
                AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                row = tblFG.Rows.InsertAfter(nIndex)
                nIndex = nIndex + 1
                sLabel = "Neckline Width:"
                sData = RoundNum((udtSetting.NeckWidth * udtGlobal.dUnits)).ToString
                AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                row = tblFG.Rows.InsertAfter(nIndex)
                nIndex = nIndex + 1
                sLabel = "Neckline Point:"
                sData = RoundNum((udtSetting.NeckPoint * udtGlobal.dUnits)).ToString
                AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)


            ' Children's Bodysuit follows the women's Bodysuit list but replaces the three
            ' side-point rows with one Sideseam Movement row read from SideArmPoint.
            Case "Bodysuit"
                row = tblFG.Rows.InsertAfter(nIndex)
                nIndex = nIndex + 1
                sLabel = "Closure:"
                sData = "Back Zipper"
                AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                row = tblFG.Rows.InsertAfter(nIndex)
                nIndex = nIndex + 1
                sLabel = "Waist Fit:"
                sData = udtStyleText.WaistFit
                AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                row = tblFG.Rows.InsertAfter(nIndex)
                nIndex = nIndex + 1
                sLabel = "Stretch Type:"
                sData = udtStyleText.StretchFactor
                AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                If udtGuideText.IncludeImageDividers Then
                    row = tblFG.Rows.InsertAfter(nIndex)
                    nIndex = nIndex + 1
                    sLabel = "-----"
                    sData = "------"
                    AddTableCells(tblFG, nIndex, "TableCellDividerStyle", "TableCellDividerStyle", sLabel, sData)
                End If

                row = tblFG.Rows.InsertAfter(nIndex)
                nIndex = nIndex + 1
                sLabel = "Sideseam Movement:"
                sData = RoundNum((udtSetting.SideArmPoint * udtGlobal.dUnits)).ToString
                AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                row = tblFG.Rows.InsertAfter(nIndex)
                nIndex = nIndex + 1
                sLabel = "Armhole Depth:"
                sData = RoundNum((udtSetting.ArmDropSetting * udtGlobal.dUnits)).ToString
                AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                row = tblFG.Rows.InsertAfter(nIndex)
                nIndex = nIndex + 1
                sLabel = "Shoulder Length:"
                sData = RoundNum((udtSetting.ShoulderLength * udtGlobal.dUnits)).ToString
                AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                row = tblFG.Rows.InsertAfter(nIndex)
                nIndex = nIndex + 1
                sLabel = "Shoulder Height:"
                sData = RoundNum((udtSetting.ShoulderHeight * udtGlobal.dUnits)).ToString
                AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                row = tblFG.Rows.InsertAfter(nIndex)
                nIndex = nIndex + 1
                sLabel = "Shoulder Point:"
                sData = RoundNum((udtSetting.ShoulderPoint * udtGlobal.dUnits)).ToString
                AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                If udtGuideText.IncludeImageDividers Then
                    row = tblFG.Rows.InsertAfter(nIndex)
                    nIndex = nIndex + 1
                    sLabel = "-----"
                    sData = "------"
                    AddTableCells(tblFG, nIndex, "TableCellDividerStyle", "TableCellDividerStyle", sLabel, sData)
                End If

                row = tblFG.Rows.InsertAfter(nIndex)
                nIndex = nIndex + 1
                sLabel = "Front Neckline Depth:"
                sData = RoundNum((udtSetting.FNeckDepth * udtGlobal.dUnits)).ToString
                AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                row = tblFG.Rows.InsertAfter(nIndex)
                nIndex = nIndex + 1
                sLabel = "Back Neckline Depth:"
                sData = RoundNum((udtSetting.BNeckDepth * udtGlobal.dUnits)).ToString
                AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                row = tblFG.Rows.InsertAfter(nIndex)
                nIndex = nIndex + 1
                sLabel = "Neckline Width:"
                sData = RoundNum((udtSetting.NeckWidth * udtGlobal.dUnits)).ToString
                AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

                row = tblFG.Rows.InsertAfter(nIndex)
                nIndex = nIndex + 1
                sLabel = "Neckline Point:"
                sData = RoundNum((udtSetting.NeckPoint * udtGlobal.dUnits)).ToString
                AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

        End Select

            ' For the children's Top with dividers off, the branch adds twelve rows after Style,
            ' so nIndex ends at 13 and rows 0 to 13 are formatted. With dividers on, two divider
            ' rows make it 15.
            tblFG.BeginUpdate()
            nTblRows = nIndex
            For nRows = 0 To nTblRows
                For nCol = 0 To nTblCols
                    cell = tblFG.Rows(nRows).Cells(nCol)
                    SetTableCells(cell, 0.3, Color.White)
                    ChangeCellLineStyle(cell, 0)
                Next
            Next
            ' EndUpdate applies the batched cell formatting. If formatting throws, this is skipped
            ' and the Catch runs instead.
            tblFG.EndUpdate()

        Catch ex As Exception
            Dim m As String = MethodBase.GetCurrentMethod.Name
            ' GeneralError is given the reflected method name together with the exception, so the
            ' report identifies ChildrenSloperStyleTable.
            GeneralError(m, ex)
        End Try

    End Sub
    ''' <summary>
    ''' Appends a table of the four armhole shape offsets: front level, front width, back level and
    ''' back width. Each is shown as a signed click count, with a direction word chosen from its
    ''' sign. The first offset is written to row 1 after InsertAfter(0); row 0 from Tables.Create
    ''' receives no text in this routine, only the final formatting. Each offset always produces one
    ''' row, so the table always ends at nIndex 4.
    ''' </summary>
    Friend Sub ArmShapeTable()
        '******************************************************************
        'Print Prints Garments Arm Shapes Section
        '******************************************************************

        Dim nIndex As Integer
        Dim nRows As Integer        'row index for table
        Dim nCol As Integer         'column index for table
        Dim nTblCols As Integer = 1 'number of table columns
        Dim nTblRows As Integer     'number of table rows
        ' The table count taken before creation is later used as the new table's index in
        ' doc.Tables, because the new table is the last one in the document.
        Dim nCulCount As Integer    'current table count before building current table
        Dim tblFG As Table          'garment instructions table
        Dim cell As TableCell


        Try

            'get current table count before creating current table
            nCulCount = doc.Tables.Count
            'create the table
            tblFG = doc.Tables.Create(doc.Range.End, 1, 1)
            cell = Nothing
            ' Appending this cell gives the two-column layout that every inserted row then has,
            ' and the formatting loop reads both cells of each row.
            tblFG.Rows(0).Cells.Append()

            'get the table object
            tblFG = doc.Tables(nCulCount)
            'set the column widths
            SetColumnWidth(tblFG, 4)

            Dim row As TableRow
            ' Each offset yields exactly one row whatever its value, so the row count never
            ' depends on the data. For FChestLevel, a positive value gives Front Armhole Up, a
            ' negative value gives Front Armhole Down, and zero gives a combined Up/Down label
            ' with the fixed text 0 clicks.
            If udtSetting.FChestLevel <> 0 Then
                If udtSetting.FChestLevel > 0 Then
                    row = tblFG.Rows.InsertAfter(nIndex)
                    nIndex = nIndex + 1
                    sLabel = "Front Armhole Up:"
                    ' The raw value is joined to the text with &, so it is neither scaled by
                    ' dUnits nor rounded, and its sign is kept. For example, 3 prints as 3 clicks,
                    ' and in the Down branch a value of -2 prints as -2 clicks.
                    sData = udtSetting.FChestLevel & " clicks"
                    AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
                Else
                    row = tblFG.Rows.InsertAfter(nIndex)
                    nIndex = nIndex + 1
                    sLabel = "Front Armhole Down:"
                    sData = udtSetting.FChestLevel & " clicks"
                    AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
                End If
            Else
                row = tblFG.Rows.InsertAfter(nIndex)
                nIndex = nIndex + 1
                sLabel = "Front Armhole Up/Down:"
                sData = "0 clicks"
                AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            ' For the front width, a positive value is labelled Left and a negative value Right.
            ' The number itself is printed with its sign.
            If udtSetting.FChestWidth <> 0 Then
                If udtSetting.FChestWidth > 0 Then
                    row = tblFG.Rows.InsertAfter(nIndex)
                    nIndex = nIndex + 1
                    sLabel = "Front Armhole Left:"
                    sData = udtSetting.FChestWidth & " clicks"
                    AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
                Else
                    row = tblFG.Rows.InsertAfter(nIndex)
                    nIndex = nIndex + 1
                    sLabel = "Front Armhole Right:"
                    sData = udtSetting.FChestWidth & " clicks"
                    AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
                End If
            Else
                row = tblFG.Rows.InsertAfter(nIndex)
                nIndex = nIndex + 1
                sLabel = "Front Armhole Left/Right:"
                sData = "0 clicks"
                AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            ' The back level uses the same mapping as the front level: positive is Up, negative is
            ' Down, and zero gets the fixed 0 clicks text.
            If udtSetting.BChestLevel <> 0 Then
                If udtSetting.BChestLevel > 0 Then
                    row = tblFG.Rows.InsertAfter(nIndex)
                    nIndex = nIndex + 1
                    sLabel = "Back Armhole Up:"
                    sData = udtSetting.BChestLevel & " clicks"
                    AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
                Else
                    row = tblFG.Rows.InsertAfter(nIndex)
                    nIndex = nIndex + 1
                    sLabel = "Back Armhole Down:"
                    sData = udtSetting.BChestLevel & " clicks"
                    AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
                End If
            Else
                row = tblFG.Rows.InsertAfter(nIndex)
                nIndex = nIndex + 1
                sLabel = "Back Armhole Up/Down:"
                sData = "0 clicks"
                AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            ' The back width mapping is the mirror of the front: a positive BChestWidth is
            ' labelled Right and a negative one Left. A change to either width mapping should be
            ' checked against the other so the pair stays consistent.
            If udtSetting.BChestWidth <> 0 Then
                If udtSetting.BChestWidth > 0 Then
                    row = tblFG.Rows.InsertAfter(nIndex)
                    nIndex = nIndex + 1
                    sLabel = "Back Armhole Right:"
                    sData = udtSetting.BChestWidth & " clicks"
                    AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
                Else
                    row = tblFG.Rows.InsertAfter(nIndex)
                    nIndex = nIndex + 1
                    sLabel = "Back Armhole Left:"
                    sData = udtSetting.BChestWidth & " clicks"
                    AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
                End If
            Else
                row = tblFG.Rows.InsertAfter(nIndex)
                nIndex = nIndex + 1
                sLabel = "Back Armhole Left/Right "
                sData = "0 clicks"
                AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            ' Here nTblRows is always 4, so the loop formats rows 0 to 4, ten cells, including row
            ' 0, which received no text.
            tblFG.BeginUpdate()
            nTblRows = nIndex
            For nRows = 0 To nTblRows
                For nCol = 0 To nTblCols
                    cell = tblFG.Rows(nRows).Cells(nCol)
                    SetTableCells(cell, 0.3, Color.White)
                    ChangeCellLineStyle(cell, 0)
                Next
            Next
            tblFG.EndUpdate()

        Catch ex As Exception
            ' The method name comes from reflection, so the error report names ArmShapeTable.
            Dim m As String = MethodBase.GetCurrentMethod.Name
            GeneralError(m, ex)
        End Try

    End Sub
    ''' <summary>
    ''' Appends a table of the four crotch shape offsets, built the same way as the armhole table.
    ''' There is one row per offset, the direction word depends on the sign, and the raw signed
    ''' click count is printed. Rows start at index 1, so the table always ends at nIndex 4.
    ''' </summary>
    Friend Sub CrotchShapeTable()
        '******************************************************************
        'Print Prints Crotch Shapes Section
        '******************************************************************

        Dim nIndex As Integer
        Dim nRows As Integer        'row index for table
        Dim nCol As Integer         'column index for table
        Dim nTblCols As Integer = 1 'number of table columns
        Dim nTblRows As Integer     'number of table rows
        ' The old table count doubles as the new table's index in doc.Tables once the table has
        ' been created at the document end.
        Dim nCulCount As Integer    'current table count before building current table
        Dim tblFG As Table          'garment instructions table
        Dim cell As TableCell


        Try

            'get current table count before creating current table
            nCulCount = doc.Tables.Count
            'create the table
            tblFG = doc.Tables.Create(doc.Range.End, 1, 1)
            cell = Nothing
            ' This second cell makes the label and value columns that the inserted rows and the
            ' formatting loop rely on.
            tblFG.Rows(0).Cells.Append()

            'get the table object
            tblFG = doc.Tables(nCulCount)
            'set the column widths
            SetColumnWidth(tblFG, 4)

            Dim row As TableRow
            ' For the front crotch height, positive is Up and negative is Down, and exactly zero
            ' gives the combined Up/Down label. The value is the unscaled setting, so 0.5 would
            ' print as 0.5 clicks.
            If udtSetting.FCrotchHeight <> 0 Then
                If udtSetting.FCrotchHeight > 0 Then
                    row = tblFG.Rows.InsertAfter(nIndex)
                    nIndex = nIndex + 1
                    sLabel = "Front Crotch Up:"
                    ' For example, an FCrotchHeight of 3 writes the label Front Crotch Up: with
                    ' the value 3 clicks.
                    sData = udtSetting.FCrotchHeight & " clicks"
                    AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
                Else
                    row = tblFG.Rows.InsertAfter(nIndex)
                    nIndex = nIndex + 1
                    sLabel = "Front Crotch Down:"
                    sData = udtSetting.FCrotchHeight & " clicks"
                    AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
                End If
            Else
                row = tblFG.Rows.InsertAfter(nIndex)
                nIndex = nIndex + 1
                sLabel = "Front Crotch Up/Down:"
                sData = "0 clicks"
                AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            ' For the front crotch width, positive is labelled Left and negative Right, the same
            ' as the front armhole width.
            If udtSetting.FCrotchWidth <> 0 Then
                If udtSetting.FCrotchWidth > 0 Then
                    row = tblFG.Rows.InsertAfter(nIndex)
                    nIndex = nIndex + 1
                    sLabel = "Front Crotch Left:"
                    sData = udtSetting.FCrotchWidth & " clicks"
                    AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
                Else
                    row = tblFG.Rows.InsertAfter(nIndex)
                    nIndex = nIndex + 1
                    sLabel = "Front Crotch Right:"
                    sData = udtSetting.FCrotchWidth & " clicks"
                    AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
                End If
            Else
                row = tblFG.Rows.InsertAfter(nIndex)
                nIndex = nIndex + 1
                sLabel = "Front Crotch Left/Right:"
                sData = "0 clicks"
                AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            ' The back crotch height uses the same Up/Down mapping as the front.
            If udtSetting.BCrotchHeight <> 0 Then
                If udtSetting.BCrotchHeight > 0 Then
                    row = tblFG.Rows.InsertAfter(nIndex)
                    nIndex = nIndex + 1
                    sLabel = "Back Crotch Up:"
                    sData = udtSetting.BCrotchHeight & " clicks"
                    AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
                Else
                    row = tblFG.Rows.InsertAfter(nIndex)
                    nIndex = nIndex + 1
                    sLabel = "Back Crotch Down:"
                    sData = udtSetting.BCrotchHeight & " clicks"
                    AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
                End If
            Else
                row = tblFG.Rows.InsertAfter(nIndex)
                nIndex = nIndex + 1
                sLabel = "Back Crotch Up/Down:"
                sData = "0 clicks"
                AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            ' As with the armhole widths, the back crotch width is mirrored: positive is Right and
            ' negative is Left.
            If udtSetting.BCrotchWidth <> 0 Then
                If udtSetting.BCrotchWidth > 0 Then
                    row = tblFG.Rows.InsertAfter(nIndex)
                    nIndex = nIndex + 1
                    sLabel = "Back Crotch Right:"
                    sData = udtSetting.BCrotchWidth & " clicks"
                    AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
                Else
                    row = tblFG.Rows.InsertAfter(nIndex)
                    nIndex = nIndex + 1
                    sLabel = "Back Crotch Left:"
                    sData = udtSetting.BCrotchWidth & " clicks"
                    AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
                End If
            Else
                row = tblFG.Rows.InsertAfter(nIndex)
                nIndex = nIndex + 1
                sLabel = "Back Crotch Left/Right "
                sData = "0 clicks"
                AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            ' This always formats rows 0 to 4 here, because the four offsets always add exactly
            ' four rows after row 0.
            tblFG.BeginUpdate()
            nTblRows = nIndex
            For nRows = 0 To nTblRows
                For nCol = 0 To nTblCols
                    cell = tblFG.Rows(nRows).Cells(nCol)
                    SetTableCells(cell, 0.3, Color.White)
                    ChangeCellLineStyle(cell, 0)
                Next
            Next
            tblFG.EndUpdate()

        Catch ex As Exception
            ' The method name comes from reflection, so GeneralError reports CrotchShapeTable.
            Dim m As String = MethodBase.GetCurrentMethod.Name
            GeneralError(m, ex)
        End Try

    End Sub
    ''' <summary>
    ''' Appends the seam allowance and ease table. The first row always holds the seam allowance.
    ''' The chest, waist, hip and crotch ease rows are then added according to the style and closure
    ''' strings, each scaled by dUnits and rounded with RoundNum. The last row index ranges from 0,
    ''' seam allowance only, to 5.
    ''' </summary>
    Friend Sub SeamsAndEaseTable()
        '******************************************************************
        'Print Seams & EaseTables Section
        '******************************************************************

        Dim nIndex As Integer
        Dim nRows As Integer        'row index for table
        Dim nCol As Integer         'column index for table
        Dim nTblCols As Integer = 1 'number of table columns
        Dim nTblRows As Integer     'number of table rows
        ' As in the other routines, the count before creation becomes the index used to fetch the
        ' new table.
        Dim nCulCount As Integer    'current table count before building current table
        Dim tblFG As Table          'garment instructions table
        Dim cell As TableCell


        Try

            'get current table count before creating current table
            nCulCount = doc.Tables.Count
            'create the table
            tblFG = doc.Tables.Create(doc.Range.End, 1, 1)
            cell = Nothing
            ' This appended cell gives the seam and ease rows their two columns.
            tblFG.Rows(0).Cells.Append()

            'get the table object
            tblFG = doc.Tables(nCulCount)
            'set the column widths
            SetColumnWidth(tblFG, 4)

            '******************************************************************
            '   disply setting data for table
            '******************************************************************
            sLabel = "Seam Allowance:"
            ' The seam allowance text comes from GetSeamsByUnits and is placed directly in sData,
            ' with no dUnits multiplication or RoundNum here, unlike the ease rows below.
            sData = GetSeamsByUnits()
            AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

            Dim row As TableRow
            ' Only one divider is possible in this table, after the seam allowance. When it is
            ' present, every ease row moves down one index.
            If udtGuideText.IncludeImageDividers Then
                row = tblFG.Rows.InsertAfter(nIndex)
                nIndex = nIndex + 1
                sLabel = "-----"
                sData = "------"
                AddTableCells(tblFG, nIndex, "TableCellDividerStyle", "TableCellDividerStyle", sLabel, sData)
            End If

            Select Case udtStyleText.UStyle
                ' Chest ease is listed for bodice and one-piece styles from all three garment
                ' routines. Skirts, pants, Bra and Strapless Sheath are not in the list, so they
                ' get no chest row.
                Case "Sheath", "Princess Sheath", "Dress", "Knit Sheath", "Leotard", "Bodysuit", "Shirt", "Knit Shirt", "Jumpsuit", "Top"
                    row = tblFG.Rows.InsertAfter(nIndex)
                    nIndex = nIndex + 1
                    sLabel = "Chest Ease:"
                    ' For example, a ChestEase of 2 with dUnits 1 is passed to RoundNum as 2, and
                    ' the result's text fills the value cell.
                    sData = RoundNum(udtSetting.ChestEase * udtGlobal.dUnits).ToString
                    AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
            End Select

            ' This Select tests udtStyleText.UClosure, not UStyle. Only a closure string equal to
            ' Bra skips the waist and hip ease rows; every other closure value adds both.
            Select Case udtStyleText.UClosure
                Case "Bra"
                    'nothing
                Case Else
                    row = tblFG.Rows.InsertAfter(nIndex)
                    nIndex = nIndex + 1
                    sLabel = "Waist Ease:"
                    ' Waist ease is scaled and rounded in the same way as chest ease.
                    sData = RoundNum(udtSetting.WaistEase * udtGlobal.dUnits).ToString
                    AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

            'Always hip ease in case they feed sideseam drop??
                    row = tblFG.Rows.InsertAfter(nIndex)
                    nIndex = nIndex + 1
                    sLabel = "Hip Ease:"
                    sData = RoundNum(udtSetting.HipEase * udtGlobal.dUnits).ToString
                    AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
            End Select

            Select Case udtStyleText.UStyle
                ' Crotch ease is added only for the three pant-type style names. Other styles,
                ' including Leotard, get no crotch row here.
                Case "Slacks", "Knit Pants", "Jumpsuit"
                    row = tblFG.Rows.InsertAfter(nIndex)
                    nIndex = nIndex + 1
                    sLabel = "Crotch Ease:"
                    sData = RoundNum(udtSetting.CrotchEase * udtGlobal.dUnits).ToString
                    AddTableCells(tblFG, nIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
            End Select

            ' nIndex ends between 0 and 5. For example, a Jumpsuit with dividers on and any
            ' closure other than Bra adds a divider plus chest, waist, hip and crotch rows, so
            ' rows 0 to 5 are formatted.
            tblFG.BeginUpdate()
            nTblRows = nIndex
            For nRows = 0 To nTblRows
                For nCol = 0 To nTblCols
                    cell = tblFG.Rows(nRows).Cells(nCol)
                    SetTableCells(cell, 0.3, Color.White)
                    ChangeCellLineStyle(cell, 0)
                Next
            Next
            ' EndUpdate closes the formatting batch. It is skipped if formatting throws, because
            ' the Catch takes over.
            tblFG.EndUpdate()

        Catch ex As Exception
            Dim m As String = MethodBase.GetCurrentMethod.Name
            ' The method name comes from reflection, so the error report names SeamsAndEaseTable.
            GeneralError(m, ex)
        End Try

    End Sub

End Module
