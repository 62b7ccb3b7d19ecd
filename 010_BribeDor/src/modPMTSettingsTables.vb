' Builds the settings tables of the document, one table per call, each appended after all existing
' content of the shared doc object. Every table Sub creates a one-row table, appends a second cell
' so each row carries a label and a value, then fills rows from the global style and setting
' records through AddTableCells before passing every cell to SetTableCells and
' ChangeCellLineStyle. The index iRow always points at the last row. The first entry goes into the
' row Create made, and each later entry first inserts a row after it; a bUsed flag settles which
' case applies when the first entry is optional. Lengths are scaled by udtGlobal.dUnits and passed
' through RoundNum or CInt, while text choices and click counts are shown as stored. The functions
' at the end turn numeric length options into words and supply the finished length that
' UpperSettingsTable adds to udtMeas.Cb.
Option Strict Off
Option Explicit On

Imports System.Math
Imports DevExpress.Office
Imports DevExpress.XtraRichEdit
Imports DevExpress.XtraRichEdit.API.Native
Imports BribeDor.modWordTables

''' <summary>
''' As a Module, its Subs and Functions are called without an instance, and its two private fields
''' exist once for the whole program, shared by every table Sub in turn.
''' </summary>
Module modPMTSettingsTables
   ''' <summary>
   ''' Scratch text for the label column. Every AddTableCells call in this module is preceded by
   ''' fresh assignments to both sLabel and sData, so nothing written for one row or one table
   ''' carries over into the next.
   ''' </summary>
   Private sLabel As String
   ''' <summary>
   ''' Scratch text for the value column. Numeric settings arrive here already multiplied by dUnits
   ''' and rounded, text settings unchanged, and divider rows put dashes here.
   ''' </summary>
   Private sData As String

   '**********************************************************************************
   'SUB NAME:        PMTSloperSettingsTable
   'PURPOSE:         Inserts a table of slope settings
   'REQUIRES:        Caliper settings and Slopes overlaid on a frame
   '**********************************************************************************
   Friend Sub PMTSloperSettingsTable()
      ' Lists the fitting-pattern settings for the garment named in udtStyleText.UStyle: a fixed
      ' sequence per style whose only optional rows are dividers. iRow counts from zero and ends
      ' as the index of the last row. iColumns is 1, so the formatting loop reaches cell indices 0
      ' and 1. With dividers off, a Fitting Shirt yields 21 rows (iRow 20), Fitting Pants 13 and
      ' Fitting Leotard 11. Each style has two divider points, giving 23, 15 and 13 rows with
      ' dividers on.
      Dim iRow As Integer, iCol As Integer, iRows As Integer
      Dim iColumns As Integer = 1
      Try
         ' Count is read before Create so that it equals the zero-based index the new table will
         ' take once it is added at the document end. With three tables already present, the new
         ' one becomes doc.Tables(3).
         Dim tableIndex As Integer = doc.Tables.Count

         Dim tableWord As API.Native.Table
         ' Creates a one-row, one-column table at the end of the document range. Its row 0
         ' receives the first entry directly, which is why no InsertAfter precedes that first
         ' AddTableCells call.
         tableWord = doc.Tables.Create(doc.Range.End, 1, 1)
         Dim cellWord As API.Native.TableCell = Nothing
         ' Appending a cell to row 0 gives the table its second cell. The formatting loop below
         ' reads Cells(1) of every row from 0 to iRow, so every row must end up with two cells.
         tableWord.Rows(0).Cells.Append()
         ' Looks the new table up again by the index read before Create. This relies on the new
         ' table being the last entry of doc.Tables.
         tableWord = doc.Tables(tableIndex)
         'add column widths
         SetColumnWidth(tableWord, 4.0)

         ' Picks the row sequence by the exact style text. Any text other than the three Cases
         ' adds nothing, leaving the single blank row from Create. The formatting loop then runs
         ' once with iRow at 0 and styles just that row.
         Select Case udtStyleText.UStyle
            Case "Fitting Shirt"
               sLabel = "Front Neckline Depth:"
               ' Each length is multiplied by the global dUnits factor before RoundNum formats it.
               ' For example, FNeckDepth 2 with dUnits 1.5 reaches RoundNum as 3.
               sData = RoundNum(udtSetting.FNeckDepth * udtGlobal.dUnits).ToString
               ' Row 0 already exists, so the first shirt entry is written straight into it. Every
               ' later entry in this Case is preceded by an InsertAfter and an increment.
               AddTableCells(tableWord, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

               ' InsertAfter(iRow) adds a row directly below the current last row, and the
               ' increment keeps iRow equal to that new row's index. AddTableCells is then told to
               ' write into that index.
               Dim tableRow As API.Native.TableRow = tableWord.Rows.InsertAfter(iRow)
               iRow += 1
               sLabel = "Back Neckline Depth:"
               sData = RoundNum(udtSetting.BNeckDepth * udtGlobal.dUnits).ToString
               AddTableCells(tableWord, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

               tableRow = tableWord.Rows.InsertAfter(iRow)
               iRow += 1
               sLabel = "Neckline Width:"
               sData = RoundNum(udtSetting.NeckWidth * udtGlobal.dUnits).ToString
               AddTableCells(tableWord, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

               tableRow = tableWord.Rows.InsertAfter(iRow)
               iRow += 1
               sLabel = "Neckline Split:"
               sData = RoundNum(udtSetting.NeckSplit * udtGlobal.dUnits).ToString
               AddTableCells(tableWord, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

               tableRow = tableWord.Rows.InsertAfter(iRow)
               iRow += 1
               sLabel = "Neckline Point:"
               sData = RoundNum(udtSetting.NeckPoint * udtGlobal.dUnits).ToString
               AddTableCells(tableWord, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

               ' The divider is optional. With IncludeImageDividers off, no row is inserted and
               ' the sideseam row follows straight after the neckline group. With it on, dashes go
               ' into both cells with TableCellDividerStyle for both the label and the value
               ' style.
               If udtGuideText.IncludeImageDividers = True Then
                  tableRow = tableWord.Rows.InsertAfter(iRow)
                  iRow += 1
                  sLabel = "-----"
                  sData = "------"
                  AddTableCells(tableWord, iRow, "TableCellDividerStyle", "TableCellDividerStyle", sLabel, sData)
               End If

               tableRow = tableWord.Rows.InsertAfter(iRow)
               iRow += 1
               sLabel = "Sideseam Movement:"
               ' This row shows SideArmPoint under the Sideseam Movement label; the leotard Case
               ' does the same, while the pants Case uses SSMove.
               sData = RoundNum(udtSetting.SideArmPoint * udtGlobal.dUnits).ToString
               AddTableCells(tableWord, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

               tableRow = tableWord.Rows.InsertAfter(iRow)
               iRow += 1
               sLabel = "Armhole Depth:"
               sData = RoundNum(udtSetting.ArmDropSetting * udtGlobal.dUnits).ToString
               AddTableCells(tableWord, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

               tableRow = tableWord.Rows.InsertAfter(iRow)
               iRow += 1
               sLabel = "Shoulder Length:"
               sData = RoundNum(udtSetting.ShoulderLength * udtGlobal.dUnits).ToString
               AddTableCells(tableWord, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

               tableRow = tableWord.Rows.InsertAfter(iRow)
               iRow += 1
               sLabel = "Shoulder Height:"
               sData = RoundNum(udtSetting.ShoulderHeight * udtGlobal.dUnits).ToString
               AddTableCells(tableWord, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

               tableRow = tableWord.Rows.InsertAfter(iRow)
               iRow += 1
               sLabel = "Shoulder Point:"
               sData = RoundNum(udtSetting.ShoulderPoint * udtGlobal.dUnits).ToString
               AddTableCells(tableWord, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

               tableRow = tableWord.Rows.InsertAfter(iRow)
               iRow += 1
               sLabel = "Center Front Extension:"
               ' CfExtension is shown for every shirt, whereas UpperSettingsTable leaves it out
               ' for garment type 5.
               sData = RoundNum(udtSetting.CfExtension * udtGlobal.dUnits).ToString
               AddTableCells(tableWord, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

               tableRow = tableWord.Rows.InsertAfter(iRow)
               iRow += 1
               sLabel = "Tummy Adjustment:"
               ' Tummy Adjustment is always listed here, even when it is zero or negative;
               ' UpperSettingsTable shows it only when it is positive.
               sData = RoundNum(udtSetting.TummyAdj * udtGlobal.dUnits).ToString
               AddTableCells(tableWord, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

               tableRow = tableWord.Rows.InsertAfter(iRow)
               iRow += 1
               sLabel = "Stretch Type:"
               ' Stretch Type is text taken from udtStyleText and is shown as stored, with no
               ' dUnits scaling or rounding.
               sData = udtStyleText.StretchFactor
               AddTableCells(tableWord, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

               ' The second divider separates the body rows from the eight dart rows that follow,
               ' which always appear for a shirt whatever the dart style codes are.
               If udtGuideText.IncludeImageDividers = True Then
                  tableRow = tableWord.Rows.InsertAfter(iRow)
                  iRow += 1
                  sLabel = "-----"
                  sData = "------"
                  AddTableCells(tableWord, iRow, "TableCellDividerStyle", "TableCellDividerStyle", sLabel, sData)
               End If

               tableRow = tableWord.Rows.InsertAfter(iRow)
               iRow += 1
               sLabel = "Upper Front Dart Length:"
               ' The dart group lists all four dart lengths, the back shoulder dart, the dart
               ' width and both torso dart positions unconditionally, unlike DartsSettingsTable,
               ' which filters by dart codes and counts.
               sData = RoundNum(udtSetting.UFDartLength * udtGlobal.dUnits).ToString
               AddTableCells(tableWord, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

               tableRow = tableWord.Rows.InsertAfter(iRow)
               iRow += 1
               sLabel = "Lower Front Dart Length:"
               sData = RoundNum(udtSetting.LFDartLength * udtGlobal.dUnits).ToString
               AddTableCells(tableWord, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

               tableRow = tableWord.Rows.InsertAfter(iRow)
               iRow += 1
               sLabel = "Upper Back Dart Length:"
               sData = RoundNum(udtSetting.UBDartLength * udtGlobal.dUnits).ToString
               AddTableCells(tableWord, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

               tableRow = tableWord.Rows.InsertAfter(iRow)
               iRow += 1
               sLabel = "Lower Back Dart Length:"
               sData = RoundNum(udtSetting.LBDartLength * udtGlobal.dUnits).ToString
               AddTableCells(tableWord, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

               tableRow = tableWord.Rows.InsertAfter(iRow)
               iRow += 1
               sLabel = "Back Shoulder Dart Length:"
               sData = RoundNum(udtSetting.BShoulderDartLength * udtGlobal.dUnits).ToString
               AddTableCells(tableWord, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

               tableRow = tableWord.Rows.InsertAfter(iRow)
               iRow += 1
               sLabel = "Dart Width:"
               sData = RoundNum(udtSetting.DartWidth * udtGlobal.dUnits).ToString
               AddTableCells(tableWord, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

               tableRow = tableWord.Rows.InsertAfter(iRow)
               iRow += 1
               sLabel = "First Front Torso Dart Position:"
               sData = RoundNum(udtSetting.FTorsoDartPosition * udtGlobal.dUnits).ToString
               AddTableCells(tableWord, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

               tableRow = tableWord.Rows.InsertAfter(iRow)
               iRow += 1
               sLabel = "First Back Torso Dart Position:"
               sData = RoundNum(udtSetting.BTorsoDartPosition * udtGlobal.dUnits).ToString
               AddTableCells(tableWord, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

            ' Only one Case runs, so iRow is still 0 here and the pants sequence starts again in
            ' row 0 of the fresh table.
            Case "Fitting Pants"
               sLabel = "Sideseam Movement:"
               ' The pants sideseam row reads SSMove, not the SideArmPoint field used by the shirt
               ' and leotard Cases under the same label.
               sData = RoundNum(udtSetting.SSMove * udtGlobal.dUnits).ToString
               AddTableCells(tableWord, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

               Dim tableRow As API.Native.TableRow = tableWord.Rows.InsertAfter(iRow)
               iRow += 1
               sLabel = "Pant Hem Movement:"
               sData = RoundNum(udtSetting.PantHemMove * udtGlobal.dUnits).ToString
               AddTableCells(tableWord, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

               tableRow = tableWord.Rows.InsertAfter(iRow)
               iRow += 1
               sLabel = "Center Front Waist Drop:"
               sData = RoundNum(udtSetting.CfDrop * udtGlobal.dUnits).ToString
               AddTableCells(tableWord, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

               tableRow = tableWord.Rows.InsertAfter(iRow)
               iRow += 1
               sLabel = "Center Back Waist Drop:"
               sData = RoundNum(udtSetting.CbDrop * udtGlobal.dUnits).ToString
               AddTableCells(tableWord, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

               tableRow = tableWord.Rows.InsertAfter(iRow)
               iRow += 1
               sLabel = "Sideseam Waist Drop:"
               sData = RoundNum(udtSetting.SsDrop * udtGlobal.dUnits).ToString
               AddTableCells(tableWord, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

               ' First divider of the pants Case; it separates the five waist and hem movement
               ' rows from the two crotch extension rows.
               If udtGuideText.IncludeImageDividers = True Then
                  tableRow = tableWord.Rows.InsertAfter(iRow)
                  iRow += 1
                  sLabel = "-----"
                  sData = "------"
                  AddTableCells(tableWord, iRow, "TableCellDividerStyle", "TableCellDividerStyle", sLabel, sData)
               End If

               tableRow = tableWord.Rows.InsertAfter(iRow)
               iRow += 1
               sLabel = "Front Crotch Extension:"
               sData = RoundNum(udtSetting.FCrotchExt * udtGlobal.dUnits).ToString
               AddTableCells(tableWord, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

               tableRow = tableWord.Rows.InsertAfter(iRow)
               iRow += 1
               sLabel = "Back Crotch Extension:"
               sData = RoundNum(udtSetting.BCrotchExt * udtGlobal.dUnits).ToString
               AddTableCells(tableWord, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

               ' Second divider; it separates the crotch rows from the waist, hip and dart rows.
               If udtGuideText.IncludeImageDividers = True Then
                  tableRow = tableWord.Rows.InsertAfter(iRow)
                  iRow += 1
                  sLabel = "-----"
                  sData = "------"
                  AddTableCells(tableWord, iRow, "TableCellDividerStyle", "TableCellDividerStyle", sLabel, sData)
               End If

               tableRow = tableWord.Rows.InsertAfter(iRow)
               iRow += 1
               sLabel = "Pant Waist Circumference:"
               ' The waist circumference row reads LowWaist, the same field PantsSettingsTable
               ' shows under this label.
               sData = RoundNum(udtSetting.LowWaist * udtGlobal.dUnits).ToString
               AddTableCells(tableWord, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

               tableRow = tableWord.Rows.InsertAfter(iRow)
               iRow += 1
               sLabel = "Hip Shape:"
               sData = RoundNum(udtSetting.HipShape * udtGlobal.dUnits).ToString
               AddTableCells(tableWord, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

               tableRow = tableWord.Rows.InsertAfter(iRow)
               iRow += 1
               sLabel = "Hip Depth:"
               sData = RoundNum(udtSetting.HipDepth * udtGlobal.dUnits).ToString
               AddTableCells(tableWord, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

               tableRow = tableWord.Rows.InsertAfter(iRow)
               iRow += 1
               sLabel = "Front Dart Position:"
               sData = RoundNum(udtSetting.FDartPosition * udtGlobal.dUnits).ToString
               AddTableCells(tableWord, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

               tableRow = tableWord.Rows.InsertAfter(iRow)
               iRow += 1
               sLabel = "Back Dart Position:"
               sData = RoundNum(udtSetting.BDartPosition * udtGlobal.dUnits).ToString
               AddTableCells(tableWord, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

               tableRow = tableWord.Rows.InsertAfter(iRow)
               iRow += 1
               sLabel = "Stretch Type:"
               ' Stretch Type closes the pants Case as text, so the table's last row, at iRow 12
               ' without dividers, is never rounded.
               sData = udtStyleText.StretchFactor
               AddTableCells(tableWord, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

            ' The leotard Case follows the shirt neckline and shoulder groups but omits Neckline
            ' Split, the extension, tummy and dart rows, and ends with Crotch Width and Stretch
            ' Type.
            Case "Fitting Leotard"
               sLabel = "Front Neckline Depth:"
               sData = RoundNum(udtSetting.FNeckDepth * udtGlobal.dUnits).ToString
               AddTableCells(tableWord, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

               Dim tableRow As API.Native.TableRow = tableWord.Rows.InsertAfter(iRow)
               iRow += 1
               sLabel = "Back Neckline Depth:"
               sData = RoundNum(udtSetting.BNeckDepth * udtGlobal.dUnits).ToString
               AddTableCells(tableWord, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

               tableRow = tableWord.Rows.InsertAfter(iRow)
               iRow += 1
               sLabel = "Neckline Width:"
               sData = RoundNum(udtSetting.NeckWidth * udtGlobal.dUnits).ToString
               AddTableCells(tableWord, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

               tableRow = tableWord.Rows.InsertAfter(iRow)
               iRow += 1
               sLabel = "Neckline Point:"
               sData = RoundNum(udtSetting.NeckPoint * udtGlobal.dUnits).ToString
               AddTableCells(tableWord, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

               ' Leotard divider after the four neckline rows; like the others, it is added only
               ' when IncludeImageDividers is True.
               If udtGuideText.IncludeImageDividers = True Then
                  tableRow = tableWord.Rows.InsertAfter(iRow)
                  iRow += 1
                  sLabel = "-----"
                  sData = "------"
                  AddTableCells(tableWord, iRow, "TableCellDividerStyle", "TableCellDividerStyle", sLabel, sData)
               End If

               tableRow = tableWord.Rows.InsertAfter(iRow)
               iRow += 1
               sLabel = "Sideseam Movement:"
               sData = RoundNum(udtSetting.SideArmPoint * udtGlobal.dUnits).ToString
               AddTableCells(tableWord, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

               tableRow = tableWord.Rows.InsertAfter(iRow)
               iRow += 1
               sLabel = "Armhole Depth:"
               sData = RoundNum(udtSetting.ArmDropSetting * udtGlobal.dUnits).ToString
               AddTableCells(tableWord, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

               tableRow = tableWord.Rows.InsertAfter(iRow)
               iRow += 1
               sLabel = "Shoulder Length:"
               sData = RoundNum(udtSetting.ShoulderLength * udtGlobal.dUnits).ToString
               AddTableCells(tableWord, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

               tableRow = tableWord.Rows.InsertAfter(iRow)
               iRow += 1
               sLabel = "Shoulder Height:"
               sData = RoundNum(udtSetting.ShoulderHeight * udtGlobal.dUnits).ToString
               AddTableCells(tableWord, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

               tableRow = tableWord.Rows.InsertAfter(iRow)
               iRow += 1
               sLabel = "Shoulder Point:"
               sData = RoundNum(udtSetting.ShoulderPoint * udtGlobal.dUnits).ToString
               AddTableCells(tableWord, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

               If udtGuideText.IncludeImageDividers = True Then
                  tableRow = tableWord.Rows.InsertAfter(iRow)
                  iRow += 1
                  sLabel = "-----"
                  sData = "------"
                  AddTableCells(tableWord, iRow, "TableCellDividerStyle", "TableCellDividerStyle", sLabel, sData)
               End If

               tableRow = tableWord.Rows.InsertAfter(iRow)
               iRow += 1
               sLabel = "Crotch Width:"
               ' Crotch Width is scaled and rounded like the other lengths; PantsSettingsTable
               ' shows the same field through CInt instead.
               sData = RoundNum(udtSetting.CrotchWidth * udtGlobal.dUnits).ToString
               AddTableCells(tableWord, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

               tableRow = tableWord.Rows.InsertAfter(iRow)
               iRow += 1
               sLabel = "Stretch Type:"
               sData = udtStyleText.StretchFactor
               AddTableCells(tableWord, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)
         End Select

         'Set Cell Width, Color and Borders
         tableWord.BeginUpdate()
         ' Runs over rows 0 to iRow inclusive and cells 0 to iColumns, so every row written above
         ' is styled in both cells. When no Case matched, the blank first row is styled instead. A
         ' 21-row shirt table makes 42 passes.
         For iRows = 0 To iRow
            For iCol = 0 To iColumns
               cellWord = tableWord.Rows(iRows).Cells(iCol)
               ' Every cell gets the same 0.3F and white arguments, so the label and value columns
               ' are treated alike. The per-row styles were already chosen by the style names
               ' passed to AddTableCells.
               Call SetTableCells(cellWord, 0.3F, System.Drawing.Color.White)
               Call ChangeCellLineStyle(cellWord, 0)
            Next
         Next
         ' Closes the update batch opened before the loop, so all cell formatting for the table
         ' happens between the two calls.
         tableWord.EndUpdate()

      Catch ex As Exception
         'Update error log and display message
         Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
         ' An error ends the Sub here. The method name from reflection is passed with the
         ' exception to GeneralError, nothing is rethrown to the caller, and any rows already
         ' inserted stay in the document.
         GeneralError(sProcName, ex)
      End Try
   End Sub

   '**********************************************************************************
   'SUB NAME:        SleeveSetingsTable
   'PURPOSE:         Inserts a table of sleeve settings
   'ACCESSED FROM:   Sleeve Width Box
   '**********************************************************************************
   Friend Sub SleeveSettingsTable()
      ' Lists sleeve settings chosen by udtStyle.SleeveStyle, SleeveCuff, SleeveSeam,
      ' SleeveHemShape and two flags. bUsed starts False and becomes True once an entry has filled
      ' row 0. From then on, each optional entry inserts a new row first, so whichever entry comes
      ' first lands in row 0 and no blank row is left between entries.
      Dim iRow As Integer, iCol As Integer, iRows As Integer
      Dim iColumns As Integer = 1
      Dim bUsed As Boolean
      Try
         ' Index of the table about to be created, read before Create so it matches the new
         ' table's position in doc.Tables.
         Dim tableIndex As Integer = doc.Tables.Count

         Dim tableWord As API.Native.Table
         tableWord = doc.Tables.Create(doc.Range.End, 1, 1)
         Dim cellWord As API.Native.TableCell = Nothing
         ' Adds the second cell to the only row. Rows inserted later must also have two cells,
         ' because the formatting loop reads Cells(1) of each one.
         tableWord.Rows(0).Cells.Append()
         ' Re-reads the new table by its index; later calls therefore address the last table in
         ' the document.
         tableWord = doc.Tables(tableIndex)
         'add column widths
         SetColumnWidth(tableWord, 4.0)

         ' Only the listed styles get Underarm Length. Styles 4, 6, 7, 14, 15 and 17 have empty
         ' Cases, and unlisted codes such as 1 also fall through, so for them row 0 is filled by a
         ' later block, if any.
         Select Case udtStyle.SleeveStyle
            Case 2, 3, 5, 8, 9, 10, 11, 12, 13, 16, 18, 100
               sLabel = "Underarm Length:"
               sData = RoundNum(udtSetting.SleeveLength * udtGlobal.dUnits).ToString
               AddTableCells(tableWord, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)
               bUsed = True
            Case 4
            Case 6, 7, 14, 15, 17
         End Select

         ' Hem Circumference appears only for the listed styles and only when SleeveCuff is 0.
         ' When a cuff is chosen, the Cuff Width and Cuff Length rows at the end are written
         ' instead.
         Select Case udtStyle.SleeveStyle
            Case 2, 5, 8, 9, 10, 12, 13, 16, 18, 100
               If udtStyle.SleeveCuff = 0 Then
                  ' For every style listed in this Case, the first block has already written
                  ' Underarm Length, so this check always finds bUsed True and inserts a row.
                  If bUsed Then
                     Dim tableRow As API.Native.TableRow = tableWord.Rows.InsertAfter(iRow)
                     iRow += 1
                  End If

                  sLabel = "Hem Circumference:"
                  sData = RoundNum(udtSetting.SleeveHemCir * udtGlobal.dUnits).ToString
                  AddTableCells(tableWord, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)
                  bUsed = True
               End If

            ' These styles have empty Cases, as do unlisted codes, so they add no hem
            ' circumference row.
            Case 3
            Case 4
            Case 6, 7
            Case 14
            Case 11
            Case 15, 17
         End Select

         ' Hem Allowance needs three things at once: a style outside 1, 6, 7, 15 and 100, no cuff,
         ' and a positive SeamAll. VB's And evaluates both comparisons before combining them.
         Select Case udtStyle.SleeveStyle
            Case 1, 6, 7, 15, 100
            Case Else
               If udtStyle.SleeveCuff = 0 And udtSetting.SeamAll > 0.0# Then
                  If bUsed Then
                     Dim tableRow As API.Native.TableRow = tableWord.Rows.InsertAfter(iRow)
                     iRow += 1
                  End If

                  sLabel = "Hem Allowance:"
                  ' The allowance reads SleeveHemWidth, scaled by dUnits; a SeamAll of exactly 0
                  ' suppresses the row even when SleeveHemWidth is set.
                  sData = RoundNum(udtSetting.SleeveHemWidth * udtGlobal.dUnits).ToString
                  AddTableCells(tableWord, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)
                  bUsed = True
               End If
         End Select

         ' Elbow rows go to every style except 1, 6, 7, 15 and 100. Only the first elbow row
         ' checks bUsed.
         Select Case udtStyle.SleeveStyle
            Case 1, 6, 7, 15, 100
            Case Else


               If bUsed Then
                  Dim tableRow As API.Native.TableRow = tableWord.Rows.InsertAfter(iRow)
                  iRow += 1
               End If
               sLabel = "Elbow Depth:"
               sData = RoundNum(udtSetting.SleeveElbowDepth * udtGlobal.dUnits).ToString
               AddTableCells(tableWord, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

               ' Elbow Circum. inserts unconditionally, because Elbow Depth has just taken a row,
               ' so row 0 is already filled.
               Dim tableRow2 As API.Native.TableRow = tableWord.Rows.InsertAfter(iRow)
               iRow += 1
               sLabel = "Elbow Circum.:"
               sData = RoundNum(udtSetting.SleeveElbowCir * udtGlobal.dUnits).ToString
               AddTableCells(tableWord, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)
               bUsed = True
         End Select

         ' Flare is chosen by SleeveSeam, not by SleeveStyle, so any sleeve style can show it when
         ' the seam code is 4.
         If udtStyle.SleeveSeam = 4 Then
            If bUsed Then
               Dim tableRow As API.Native.TableRow = tableWord.Rows.InsertAfter(iRow)
               iRow += 1
            End If
            sLabel = "Flare:"
            sData = RoundNum(udtSetting.SleeveFlare * udtGlobal.dUnits).ToString
            AddTableCells(tableWord, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)
            bUsed = True
         End If


         ' Style 8 always wrote Underarm Length into row 0 in the first block, so Pleat Width
         ' inserts its row without checking bUsed. It also leaves bUsed unchanged.
         If udtStyle.SleeveStyle = 8 Then
            Dim tableRow As API.Native.TableRow = tableWord.Rows.InsertAfter(iRow)
            iRow += 1
            sLabel = "Pleat Width:"
            sData = RoundNum(udtSetting.SleevePleatWidth * udtGlobal.dUnits).ToString
            AddTableCells(tableWord, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)
         End If

         ' Cap Ease appears for every style except 1, 15 and 100, so styles 6 and 7, which skip
         ' the elbow rows, still show it. Its value is gdCapDiff passed to RoundNum without the
         ' dUnits factor.
         Select Case udtStyle.SleeveStyle
            Case 1, 15, 100
            Case Else
               If bUsed Then
                  Dim tableRow As API.Native.TableRow = tableWord.Rows.InsertAfter(iRow)
                  iRow += 1
               End If
               sLabel = "Cap Ease:"
               sData = RoundNum(gdCapDiff).ToString
               AddTableCells(tableWord, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)
               bUsed = True
         End Select

         ' Cap Height Adj appears only for a nonzero adjustment; a negative value is listed with
         ' its sign.
         If udtSetting.SleeveCapHeight <> 0 Then
            If bUsed Then
               Dim tableRow As API.Native.TableRow = tableWord.Rows.InsertAfter(iRow)
               iRow += 1
            End If
            sLabel = "Cap Height Adj:"
            sData = RoundNum(udtSetting.SleeveCapHeight * udtGlobal.dUnits).ToString
            AddTableCells(tableWord, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)
            bUsed = True
         End If

         ' Style 100 wrote Underarm Length in the first block, so Gathers can insert without a
         ' bUsed check.
         If udtStyle.SleeveStyle = 100 Then
            Dim tableRow As API.Native.TableRow = tableWord.Rows.InsertAfter(iRow)
            iRow += 1
            sLabel = "Gathers:"
            sData = RoundNum(udtSetting.SleeveGathers * udtGlobal.dUnits).ToString
            AddTableCells(tableWord, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)
         End If

         ' Godet Style is text from udtStyleText.SleeveGodetStyle and appears only when
         ' SleeveHemShape is 100.
         If udtStyle.SleeveHemShape = 100 Then
            If bUsed Then
               Dim tableRow As API.Native.TableRow = tableWord.Rows.InsertAfter(iRow)
               iRow += 1
            End If
            sLabel = "Godet Style:"
            sData = udtStyleText.SleeveGodetStyle
            AddTableCells(tableWord, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)
            bUsed = True
         End If

         ' The convertible and gusset rows show a fixed Yes. When the flag is False, no row is
         ' written, rather than a No.
         If udtStyle.SleeveDetachable = True Then
            If bUsed Then
               Dim tableRow As API.Native.TableRow = tableWord.Rows.InsertAfter(iRow)
               iRow += 1
            End If
            sLabel = "Convertible Sleeve:"
            sData = "Yes"
            AddTableCells(tableWord, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)
            bUsed = True
         End If

         If udtStyle.SleeveGusset = True Then
            If bUsed Then
               Dim tableRow As API.Native.TableRow = tableWord.Rows.InsertAfter(iRow)
               iRow += 1
            End If
            sLabel = "Gusset:"
            sData = "Yes"
            AddTableCells(tableWord, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)
            bUsed = True
         End If


         ' Any cuff value above 0 adds two rows. The first checks bUsed; Cuff Length then inserts
         ' unconditionally because Cuff Width has taken a row.
         If udtStyle.SleeveCuff > 0 Then
            If bUsed Then
               Dim tableRow As API.Native.TableRow = tableWord.Rows.InsertAfter(iRow)
               iRow += 1
            End If

            sLabel = "Cuff Width:"
            sData = RoundNum(udtSetting.SleeveCuffWidth * udtGlobal.dUnits).ToString
            AddTableCells(tableWord, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

            Dim tableRow3 As API.Native.TableRow = tableWord.Rows.InsertAfter(iRow)
            iRow += 1
            sLabel = "Cuff Length:"
            sData = RoundNum(udtSetting.SleeveCuffLength * udtGlobal.dUnits).ToString
            AddTableCells(tableWord, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)
         End If

         'Set Cell Width, Color and Borders
         tableWord.BeginUpdate()
         ' Take style 2 with no cuff, SeamAll above 0, SleeveSeam other than 4, zero cap height
         ' and no flags. The rows are Underarm Length, Hem Circumference, Hem Allowance, Elbow
         ' Depth, Elbow Circum. and Cap Ease, so iRow ends at 5 and six rows are styled. Style 1
         ' with none of the optional settings writes nothing, and only the blank first row is
         ' styled.
         For iRows = 0 To iRow
            For iCol = 0 To iColumns
               cellWord = tableWord.Rows(iRows).Cells(iCol)
               Call SetTableCells(cellWord, 0.3F, System.Drawing.Color.White)
               Call ChangeCellLineStyle(cellWord, 0)
            Next
         Next
         tableWord.EndUpdate()

      Catch ex As Exception
         'Update error log and display message
         Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
         ' Failures are reported through GeneralError with this method's name; the partly filled
         ' sleeve table remains in the document.
         GeneralError(sProcName, ex)
      End Try
   End Sub

   '**********************************************************************************
   'SUB NAME:        CollarSetingsTable
   'PURPOSE:         Inserts a table of collar settings
   'REQUIRES:        Collar Width Box
   '**********************************************************************************
   Friend Sub CollarSettingsTable()
      ' Lists collar settings driven by udtStyle.CollarStyle and the CollarBand flag, with bUsed
      ' telling each optional block whether row 0 is already taken.
      Dim iRow As Integer, iCol As Integer, iRows As Integer
      Dim iColumns As Integer = 1
      Dim bUsed As Boolean
      Try
         ' Captured before Create; equals the new table's index because the table is added after
         ' all existing content.
         Dim tableIndex As Integer = doc.Tables.Count
         Dim tableWord As API.Native.Table
         tableWord = doc.Tables.Create(doc.Range.End, 1, 1)
         Dim cellWord As API.Native.TableCell = Nothing
         tableWord.Rows(0).Cells.Append()
         ' Switches tableWord to the collection entry at the saved index, which is the table just
         ' created.
         tableWord = doc.Tables(tableIndex)
         'add column widths
         SetColumnWidth(tableWord, 4.0)

         ' Styles 12, 19, 22, 27 and 100 start with no width row. Style 23 shows a Binding Width
         ' from the fixed number 1.0 scaled by dUnits rather than from a stored setting. Every
         ' other style shows CollarWidth.
         Select Case udtStyle.CollarStyle
            Case 12, 19, 22, 27, 100
            Case 23
               sLabel = "Binding Width:"
               sData = RoundNum(1.0# * udtGlobal.dUnits).ToString
               AddTableCells(tableWord, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)
               bUsed = True
            Case Else
               sLabel = "Collar Width:"
               sData = RoundNum(udtSetting.CollarWidth * udtGlobal.dUnits).ToString
               AddTableCells(tableWord, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)
               bUsed = True
         End Select

         Select Case udtStyle.CollarStyle
            ' Styles 1 and 26 add point width and spread; style 2 adds point width only. For all
            ' three the first block wrote Collar Width, so the bUsed check always inserts here.
            Case 1, 26
               If bUsed Then
                  Dim tableRow As API.Native.TableRow = tableWord.Rows.InsertAfter(iRow)
                  iRow += 1
               End If
               sLabel = "Collar Point Width:"
               sData = RoundNum(udtSetting.CollarPoint * udtGlobal.dUnits).ToString
               AddTableCells(tableWord, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

               ' The Spread row follows its width row directly, so it inserts without checking
               ' bUsed.
               Dim tableRow2 As API.Native.TableRow = tableWord.Rows.InsertAfter(iRow)
               iRow += 1
               sLabel = "Collar Point Spread:"
               sData = RoundNum(udtSetting.CollarSpread * udtGlobal.dUnits).ToString
               AddTableCells(tableWord, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)
               bUsed = True

            Case 2
               If bUsed Then
                  Dim tableRow As API.Native.TableRow = tableWord.Rows.InsertAfter(iRow)
                  iRow += 1
               End If
               sLabel = "Collar Point Width:"
               sData = RoundNum(udtSetting.CollarPoint * udtGlobal.dUnits).ToString
               AddTableCells(tableWord, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)
               bUsed = True
         End Select

         ' A collar band adds two rows whatever the collar style. When the style skipped the width
         ' row, band width may be the entry that fills row 0.
         If udtStyle.CollarBand = True Then

            If bUsed Then
               Dim tableRow2 As API.Native.TableRow = tableWord.Rows.InsertAfter(iRow)
               iRow += 1
            End If
            sLabel = "Collar Band Width:"
            sData = RoundNum(udtSetting.CollarBandWidth * udtGlobal.dUnits).ToString
            AddTableCells(tableWord, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

            ' Band height always follows band width, so this insert needs no check.
            Dim tableRow10 As API.Native.TableRow = tableWord.Rows.InsertAfter(iRow)
            iRow += 1
            sLabel = "Collar Band Height:"
            sData = RoundNum(udtSetting.CollarBandHeight * udtGlobal.dUnits).ToString
            AddTableCells(tableWord, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)
            bUsed = True
         End If

         Select Case udtStyle.CollarStyle
            ' Styles 12 and 27 show CollarBandWidth and CollarBandHeight again under centre-back
            ' and centre-front labels; style 100 shows only the width. These branches leave bUsed
            ' unchanged, and the only block after them, for style 18, cannot run for these styles.
            Case 12, 27
               If bUsed Then
                  Dim tableRow As API.Native.TableRow = tableWord.Rows.InsertAfter(iRow)
                  iRow += 1
               End If
               sLabel = "Width at Center Back:"
               sData = RoundNum(udtSetting.CollarBandWidth * udtGlobal.dUnits).ToString
               AddTableCells(tableWord, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)
               Dim tableRow10 As API.Native.TableRow = tableWord.Rows.InsertAfter(iRow)
               iRow += 1
               sLabel = "Height at Center Front:"
               sData = RoundNum(udtSetting.CollarBandHeight * udtGlobal.dUnits).ToString
               AddTableCells(tableWord, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)
            Case 100

               If bUsed Then
                  Dim tableRow As API.Native.TableRow = tableWord.Rows.InsertAfter(iRow)
                  iRow += 1
               End If
               sLabel = "Width at Center Back:"
               sData = RoundNum(udtSetting.CollarBandWidth * udtGlobal.dUnits).ToString
               AddTableCells(tableWord, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)
         End Select

         ' Style 18 adds seven rows. Notch Angle and Lapel Angle go through RoundNum without the
         ' dUnits factor, so they stay in their stored unit while the lengths around them are
         ' scaled.
         If udtStyle.CollarStyle = 18 Then
            If bUsed Then
               Dim tableRow As API.Native.TableRow = tableWord.Rows.InsertAfter(iRow)
               iRow += 1
            End If
            sLabel = "Notch Width:"
            sData = RoundNum(udtSetting.NotchWidth * udtGlobal.dUnits).ToString
            AddTableCells(tableWord, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

            Dim tableRow2 As API.Native.TableRow = tableWord.Rows.InsertAfter(iRow)
            iRow += 1
            sLabel = "Notch Depth:"
            sData = RoundNum(udtSetting.NotchDepth * udtGlobal.dUnits).ToString
            AddTableCells(tableWord, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

            tableRow2 = tableWord.Rows.InsertAfter(iRow)
            iRow += 1
            sLabel = "Notch Angle:"
            sData = RoundNum(udtSetting.NotchAngle).ToString
            AddTableCells(tableWord, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

            tableRow2 = tableWord.Rows.InsertAfter(iRow)
            iRow += 1
            sLabel = "Lapel Width:"
            sData = RoundNum(udtSetting.LapelWidth * udtGlobal.dUnits).ToString
            AddTableCells(tableWord, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

            tableRow2 = tableWord.Rows.InsertAfter(iRow)
            iRow += 1
            sLabel = "Lapel Angle:"
            sData = RoundNum(udtSetting.LapelAngle).ToString
            AddTableCells(tableWord, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

            tableRow2 = tableWord.Rows.InsertAfter(iRow)
            iRow += 1
            sLabel = "Collar Point:"
            ' The Collar Point row of style 18 reads NotchPoint, not the CollarPoint field used
            ' for styles 1, 2 and 26.
            sData = RoundNum(udtSetting.NotchPoint * udtGlobal.dUnits).ToString
            AddTableCells(tableWord, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

            tableRow2 = tableWord.Rows.InsertAfter(iRow)
            iRow += 1
            sLabel = "Notch Peak Depth:"
            sData = RoundNum(udtSetting.PeakDepth * udtGlobal.dUnits).ToString
            AddTableCells(tableWord, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)
         End If

         'Set Cell Width, Color and Borders
         tableWord.BeginUpdate()
         ' Style 1 with no band gives Collar Width, Collar Point Width and Collar Point Spread,
         ' ending with iRow 2. Style 19 with no band writes nothing, so only the blank first row
         ' is styled.
         For iRows = 0 To iRow
            For iCol = 0 To iColumns
               cellWord = tableWord.Rows(iRows).Cells(iCol)
               Call SetTableCells(cellWord, 0.3F, System.Drawing.Color.White)
               Call ChangeCellLineStyle(cellWord, 0)
            Next
         Next
         tableWord.EndUpdate()

      Catch ex As Exception
         'Update error log and display message
         Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
         ' Errors go to GeneralError with the method name; nothing is rethrown, so the caller
         ' carries on after a partial table.
         GeneralError(sProcName, ex)
      End Try
   End Sub

   '**********************************************************************************
   'SUB NAME:        PocketSetingsTable
   'PURPOSE:         Inserts a table of pocket and flap settings
   'REQUIRES:        Pocket tab, Lower Garment shape tab and Lower Garment Pocket tab
   '**********************************************************************************
   Friend Sub PocketSettingsTable()
      ' Lists up to eight pocket or flap slots and then the integrated lower-garment pocket. Each
      ' used slot adds three rows: its name from udtStyleText, a height and a width. bUsed makes
      ' the first used slot, whichever it is, start in row 0.
      Dim iRow As Integer, iCol As Integer, iRows As Integer
      Dim iColumns As Integer = 1
      Dim bUsed As Boolean
      Try
         ' Number of tables before this one is added, and therefore the new table's zero-based
         ' index.
         Dim tableIndex As Integer = doc.Tables.Count

         Dim tableWord As API.Native.Table
         tableWord = doc.Tables.Create(doc.Range.End, 1, 1)
         Dim cellWord As API.Native.TableCell = Nothing
         ' Second cell for the first row; the formatting loop reads cell 1 of every row, so this
         ' must happen before any rows are formatted.
         tableWord.Rows(0).Cells.Append()
         tableWord = doc.Tables(tableIndex)
         'add column widths
         SetColumnWidth(tableWord, 4.0)

         ' Slot 1 needs no bUsed check because nothing precedes it. A slot counts as used only
         ' when its udtStyle code is above 0, so 0 or a negative code skips it.
         If udtStyle.Pocket1 > 0 Then
            sLabel = "Pocket 1:"
            sData = udtStyleText.Pocket1
            AddTableCells(tableWord, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

            ' Height and width follow the name row directly, so their inserts are unconditional.
            Dim tableRow As API.Native.TableRow = tableWord.Rows.InsertAfter(iRow)
            iRow += 1
            sLabel = "Pocket Height:"
            sData = RoundNum(udtSetting.PktHeight1 * udtGlobal.dUnits).ToString
            AddTableCells(tableWord, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

            tableRow = tableWord.Rows.InsertAfter(iRow)
            iRow += 1
            sLabel = "Pocket Width:"
            sData = RoundNum(udtSetting.PktWidth1 * udtGlobal.dUnits).ToString
            AddTableCells(tableWord, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)
            bUsed = True
         End If

         ' From slot 2 on, a new row is inserted only if an earlier slot already filled row 0. For
         ' example, with slot 1 unused, slot 2's name goes into row 0.
         If udtStyle.Pocket2 > 0 Then
            If bUsed Then
               Dim tableRow As API.Native.TableRow = tableWord.Rows.InsertAfter(iRow)
               iRow += 1
            End If
            sLabel = "Pocket 2:"
            sData = udtStyleText.Pocket2
            AddTableCells(tableWord, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

            Dim tableRow2 As API.Native.TableRow = tableWord.Rows.InsertAfter(iRow)
            iRow += 1
            sLabel = "Pocket Height:"
            sData = RoundNum(udtSetting.PktHeight2 * udtGlobal.dUnits).ToString
            AddTableCells(tableWord, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

            tableRow2 = tableWord.Rows.InsertAfter(iRow)
            iRow += 1
            sLabel = "Pocket Width:"
            sData = RoundNum(udtSetting.PktWidth2 * udtGlobal.dUnits).ToString
            AddTableCells(tableWord, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)
            bUsed = True
         End If

         If udtStyle.Pocket3 > 0 Then
            If bUsed Then
               Dim tableRow As API.Native.TableRow = tableWord.Rows.InsertAfter(iRow)
               iRow += 1
            End If
            sLabel = "Pocket 3:"
            sData = udtStyleText.Pocket3
            AddTableCells(tableWord, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

            Dim tableRow3 As API.Native.TableRow = tableWord.Rows.InsertAfter(iRow)
            iRow += 1
            sLabel = "Pocket Height:"
            sData = RoundNum(udtSetting.PktHeight3 * udtGlobal.dUnits).ToString
            AddTableCells(tableWord, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

            tableRow3 = tableWord.Rows.InsertAfter(iRow)
            iRow += 1
            sLabel = "Pocket Width:"
            sData = RoundNum(udtSetting.PktWidth3 * udtGlobal.dUnits).ToString
            AddTableCells(tableWord, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)
            bUsed = True
         End If

         If udtStyle.Pocket4 > 0 Then
            If bUsed Then
               Dim tableRow As API.Native.TableRow = tableWord.Rows.InsertAfter(iRow)
               iRow += 1
            End If
            sLabel = "Pocket 4:"
            sData = udtStyleText.Pocket4
            AddTableCells(tableWord, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

            Dim tableRow4 As API.Native.TableRow = tableWord.Rows.InsertAfter(iRow)
            iRow += 1
            sLabel = "Pocket Height:"
            sData = RoundNum(udtSetting.PktHeight4 * udtGlobal.dUnits).ToString
            AddTableCells(tableWord, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

            tableRow4 = tableWord.Rows.InsertAfter(iRow)
            iRow += 1
            sLabel = "Pocket Width:"
            sData = RoundNum(udtSetting.PktWidth4 * udtGlobal.dUnits).ToString
            AddTableCells(tableWord, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)
            bUsed = True
         End If

         If udtStyle.Pocket5 > 0 Then
            If bUsed Then
               Dim tableRow As API.Native.TableRow = tableWord.Rows.InsertAfter(iRow)
               iRow += 1
            End If
            ' Slots 5 to 8 carry Flap labels but follow the same three-row pattern and read
            ' PktHeight5 to PktHeight8 and PktWidth5 to PktWidth8.
            sLabel = "Flap 5:"
            sData = udtStyleText.Pocket5
            AddTableCells(tableWord, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

            Dim tableRow5 As API.Native.TableRow = tableWord.Rows.InsertAfter(iRow)
            iRow += 1
            sLabel = "Flap Height:"
            sData = RoundNum(udtSetting.PktHeight5 * udtGlobal.dUnits).ToString
            AddTableCells(tableWord, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

            tableRow5 = tableWord.Rows.InsertAfter(iRow)
            iRow += 1
            sLabel = "Flap Width:"
            sData = RoundNum(udtSetting.PktWidth5 * udtGlobal.dUnits).ToString
            AddTableCells(tableWord, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)
            bUsed = True
         End If

         If udtStyle.Pocket6 > 0 Then
            If bUsed Then
               Dim tableRow As API.Native.TableRow = tableWord.Rows.InsertAfter(iRow)
               iRow += 1
            End If
            sLabel = "Flap 6:"
            sData = udtStyleText.Pocket6
            AddTableCells(tableWord, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

            Dim tableRow6 As API.Native.TableRow = tableWord.Rows.InsertAfter(iRow)
            iRow += 1
            sLabel = "Flap Height:"
            sData = RoundNum(udtSetting.PktHeight6 * udtGlobal.dUnits).ToString
            AddTableCells(tableWord, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

            tableRow6 = tableWord.Rows.InsertAfter(iRow)
            iRow += 1
            sLabel = "Flap Width:"
            sData = RoundNum(udtSetting.PktWidth6 * udtGlobal.dUnits).ToString
            AddTableCells(tableWord, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)
            bUsed = True
         End If

         If udtStyle.Pocket7 > 0 Then
            If bUsed Then
               Dim tableRow As API.Native.TableRow = tableWord.Rows.InsertAfter(iRow)
               iRow += 1
            End If
            sLabel = "Flap 7:"
            sData = udtStyleText.Pocket7
            AddTableCells(tableWord, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

            Dim tableRow7 As API.Native.TableRow = tableWord.Rows.InsertAfter(iRow)
            iRow += 1
            sLabel = "Flap Height:"
            sData = RoundNum(udtSetting.PktHeight7 * udtGlobal.dUnits).ToString
            AddTableCells(tableWord, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

            tableRow7 = tableWord.Rows.InsertAfter(iRow)
            iRow += 1
            sLabel = "Flap Width:"
            sData = RoundNum(udtSetting.PktWidth7 * udtGlobal.dUnits).ToString
            AddTableCells(tableWord, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)
            bUsed = True
         End If

         If udtStyle.Pocket8 > 0 Then
            If bUsed Then
               Dim tableRow As API.Native.TableRow = tableWord.Rows.InsertAfter(iRow)
               iRow += 1
            End If
            sLabel = "Flap 8:"
            sData = udtStyleText.Pocket8
            AddTableCells(tableWord, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

            Dim tableRow8 As API.Native.TableRow = tableWord.Rows.InsertAfter(iRow)
            iRow += 1
            sLabel = "Flap Height:"
            sData = RoundNum(udtSetting.PktHeight8 * udtGlobal.dUnits).ToString
            AddTableCells(tableWord, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

            tableRow8 = tableWord.Rows.InsertAfter(iRow)
            iRow += 1
            sLabel = "Flap Width:"
            sData = RoundNum(udtSetting.PktWidth8 * udtGlobal.dUnits).ToString
            AddTableCells(tableWord, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)
            bUsed = True
         End If

         ' The integrated pocket block is gated on the numeric udtStyle.LPocket but picks its
         ' extra rows by the text in udtStyleText.LPocket. When earlier slots were listed, an
         ' optional divider goes in first, followed by a fresh row for the style name. With no
         ' earlier slot, the name goes into row 0 and no divider is drawn.
         If udtStyle.LPocket > 0 Then
            If bUsed Then
               If udtGuideText.IncludeImageDividers = True Then
                  Dim tableRow As API.Native.TableRow = tableWord.Rows.InsertAfter(iRow)
                  iRow += 1
                  sLabel = "-----"
                  sData = "------"
                  AddTableCells(tableWord, iRow, "TableCellDividerStyle", "TableCellDividerStyle", sLabel, sData)
               End If
               ' This insert belongs to the style-name row and happens whether or not the divider
               ' was added, so the name never overwrites the divider or the last slot's width.
               Dim tableRow2 As API.Native.TableRow = tableWord.Rows.InsertAfter(iRow)
               iRow += 1
            End If
            sLabel = "Integrated Pocket Style:"
            sData = udtStyleText.LPocket
            AddTableCells(tableWord, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

            ' Names outside these Cases add only the style row. The Cases differ in which of
            ' height, opening, depth and bag depth they show: Welt and Slash give 3 rows, Zip
            ' Pouch 2, Inseam 1, and Trouser, Scoop, Jeans and Western 3.
            Select Case udtStyleText.LPocket

               Case "Welt", "Slash"
                  Dim tableRow As API.Native.TableRow = tableWord.Rows.InsertAfter(iRow)
                  iRow += 1
                  sLabel = "Pocket Height:"
                  sData = RoundNum(udtSetting.LPocketHeight * udtGlobal.dUnits).ToString
                  AddTableCells(tableWord, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

                  tableRow = tableWord.Rows.InsertAfter(iRow)
                  iRow += 1
                  sLabel = "Pocket Opening:"
                  sData = RoundNum(udtSetting.PktOpen * udtGlobal.dUnits).ToString
                  AddTableCells(tableWord, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

                  tableRow = tableWord.Rows.InsertAfter(iRow)
                  iRow += 1
                  sLabel = "Pocket Bag Depth:"
                  sData = RoundNum(udtSetting.BagDepth * udtGlobal.dUnits).ToString
                  AddTableCells(tableWord, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

               Case "Zip Pouch"
                  Dim tableRow As API.Native.TableRow = tableWord.Rows.InsertAfter(iRow)
                  iRow += 1
                  sLabel = "Pocket Opening:"
                  sData = RoundNum(udtSetting.PktOpen * udtGlobal.dUnits).ToString
                  AddTableCells(tableWord, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

                  tableRow = tableWord.Rows.InsertAfter(iRow)
                  iRow += 1
                  sLabel = "Pocket Bag Depth:"
                  sData = RoundNum(udtSetting.BagDepth * udtGlobal.dUnits).ToString
                  AddTableCells(tableWord, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

               Case "Inseam"
                  Dim tableRow As API.Native.TableRow = tableWord.Rows.InsertAfter(iRow)
                  iRow += 1
                  sLabel = "Pocket Bag Depth:"
                  sData = RoundNum(udtSetting.BagDepth * udtGlobal.dUnits).ToString
                  AddTableCells(tableWord, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

               Case "Trouser", "Scoop", "Jeans", "Western"
                  Dim tableRow As API.Native.TableRow = tableWord.Rows.InsertAfter(iRow)
                  iRow += 1
                  sLabel = "Pocket Opening:"
                  sData = RoundNum(udtSetting.PktOpen * udtGlobal.dUnits).ToString
                  AddTableCells(tableWord, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)
                  tableRow = tableWord.Rows.InsertAfter(iRow)
                  iRow += 1
                  sLabel = "Pocket Depth:"
                  sData = RoundNum(udtSetting.PktDepth * udtGlobal.dUnits).ToString
                  AddTableCells(tableWord, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

                  tableRow = tableWord.Rows.InsertAfter(iRow)
                  iRow += 1
                  sLabel = "Pocket Bag Depth:"
                  sData = RoundNum(udtSetting.BagDepth * udtGlobal.dUnits).ToString
                  AddTableCells(tableWord, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)
            End Select

         End If
         'Set Cell Width, Color and Borders
         tableWord.BeginUpdate()
         ' With dividers on, slots 1 and 5 used and an Inseam integrated pocket, rows 0 to 2 hold
         ' pocket 1 and rows 3 to 5 flap 5. Row 6 is the divider, row 7 the style name and row 8
         ' the bag depth, so iRow is 8 and nine rows are styled.
         For iRows = 0 To iRow
            For iCol = 0 To iColumns
               cellWord = tableWord.Rows(iRows).Cells(iCol)
               Call SetTableCells(cellWord, 0.3F, System.Drawing.Color.White)
               Call ChangeCellLineStyle(cellWord, 0)
            Next
         Next
         tableWord.EndUpdate()

      Catch ex As Exception
         'Update error log and display message
         Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
         ' The reflected method name identifies this table builder in the GeneralError report.
         GeneralError(sProcName, ex)
      End Try
   End Sub

   '**********************************************************************************
   'SUB NAME:        UpperSetingsTable
   'PURPOSE:         Inserts a table of upper settings
   'REQUIRES:        Garment Shape tab
   '**********************************************************************************
   Friend Sub UpperSettingsTable()
      ' Lists upper-garment settings. Optional neckline depths come first, then a fixed core of
      ' neckline, side, armhole, shoulder and stretch rows. Rows chosen by giGarmentType, length,
      ' sweep and closure codes are woven between them.
      Dim iRow As Integer, iCol As Integer, iRows As Integer
      Dim iColumns As Integer = 1
      Dim bUsed As Boolean
      Try
         ' Zero-based index the new table will have, read while it does not yet exist.
         Dim tableIndex As Integer = doc.Tables.Count

         Dim tableWord As API.Native.Table
         tableWord = doc.Tables.Create(doc.Range.End, 1, 1)
         Dim cellWord As API.Native.TableCell = Nothing
         tableWord.Rows(0).Cells.Append()
         ' Re-reads the last table, the one created above, through the saved index.
         tableWord = doc.Tables(tableIndex)
         'add column widths
         SetColumnWidth(tableWord, 4.0)

         ' Only the listed front neckline codes show a depth. Codes 3, 7 and 12 have an empty
         ' Case, and unlisted codes fall through the same way.
         Select Case udtStyle.FNeckline
            Case 1, 2, 4, 5, 6, 8, 9, 10, 11, 13, 100
               sLabel = "Front Neckline Depth:"
               sData = RoundNum(udtSetting.FNeckDepth * udtGlobal.dUnits).ToString
               AddTableCells(tableWord, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)
               bUsed = True
            Case 3, 7, 12
         End Select


         ' Back depth appears for back neckline codes 1 to 5; it inserts a row only when the front
         ' depth already took row 0.
         Select Case udtStyle.BNeckline
            Case 1, 2, 3, 4, 5
               If bUsed Then
                  Dim tableRow As API.Native.TableRow = tableWord.Rows.InsertAfter(iRow)
                  iRow += 1
               End If
               sLabel = "Back Neckline Depth:"
               sData = RoundNum(udtSetting.BNeckDepth * udtGlobal.dUnits).ToString
               AddTableCells(tableWord, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)
               bUsed = True
         End Select

         ' Neckline Width is written for every garment, so after this point row 0 is always
         ' filled. That is why every later row in this Sub inserts without consulting bUsed.
         If bUsed Then
            Dim tableRow As API.Native.TableRow = tableWord.Rows.InsertAfter(iRow)
            iRow += 1
         End If
         sLabel = "Neckline Width:"
         sData = RoundNum(udtSetting.NeckWidth * udtGlobal.dUnits).ToString
         AddTableCells(tableWord, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

         Dim tRow As API.Native.TableRow = tableWord.Rows.InsertAfter(iRow)
         iRow += 1
         sLabel = "Neckline Point:"
         sData = RoundNum(udtSetting.NeckPoint * udtGlobal.dUnits).ToString
         AddTableCells(tableWord, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

         tRow = tableWord.Rows.InsertAfter(iRow)
         iRow += 1
         sLabel = "Neckline Split:"
         sData = RoundNum(udtSetting.NeckSplit * udtGlobal.dUnits).ToString
         AddTableCells(tableWord, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

         ' First optional divider, after the three neckline rows that every upper table has.
         If udtGuideText.IncludeImageDividers = True Then
            tRow = tableWord.Rows.InsertAfter(iRow)
            iRow += 1
            sLabel = "-----"
            sData = "------"
            AddTableCells(tableWord, iRow, "TableCellDividerStyle", "TableCellDividerStyle", sLabel, sData)
         End If

         tRow = tableWord.Rows.InsertAfter(iRow)
         iRow += 1
         sLabel = "Side/Arm Point:"
         sData = RoundNum(udtSetting.SideArmPoint * udtGlobal.dUnits).ToString
         AddTableCells(tableWord, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

         tRow = tableWord.Rows.InsertAfter(iRow)
         iRow += 1
         sLabel = "Side/Waist Point:"
         sData = RoundNum(udtSetting.SideWaistPoint * udtGlobal.dUnits).ToString
         AddTableCells(tableWord, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

         tRow = tableWord.Rows.InsertAfter(iRow)
         iRow += 1
         sLabel = "Side/Hip Point:"
         sData = RoundNum(udtSetting.SideHipPoint * udtGlobal.dUnits).ToString
         AddTableCells(tableWord, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

         If udtGuideText.IncludeImageDividers = True Then
            tRow = tableWord.Rows.InsertAfter(iRow)
            iRow += 1
            sLabel = "-----"
            sData = "------"
            AddTableCells(tableWord, iRow, "TableCellDividerStyle", "TableCellDividerStyle", sLabel, sData)
         End If

         ' Garment type 5 skips the length row. Every other type adds the Integer from
         ' GetSkirtSummaryFinishedLength to udtMeas.Cb before scaling. For example, a total of 20
         ' and a Cb of 16 with dUnits 1 show as 36.
         Select Case giGarmentType
            Case 5
            Case Else
               Dim total As Integer = GetSkirtSummaryFinishedLength()
               tRow = tableWord.Rows.InsertAfter(iRow)
               iRow += 1
               sLabel = "CB Neck to Hem Length:"
               ' CInt rounds halves to the nearest even number, so a scaled sum of 36.5 shows as
               ' 36 and 37.5 as 38; RoundNum is not used for this row.
               sData = CInt((total + udtMeas.Cb) * udtGlobal.dUnits).ToString
               AddTableCells(tableWord, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

         End Select

         ' HemlineSweep 2 adds Hemline Flare and Hemline Flare Depth; other sweep codes add
         ' neither.
         If udtStyle.HemlineSweep = 2 Then
            Dim tableRow As API.Native.TableRow = tableWord.Rows.InsertAfter(iRow)
            iRow += 1
            sLabel = "Hemline Flare:"
            sData = RoundNum(udtSetting.HemFlare * udtGlobal.dUnits).ToString
            AddTableCells(tableWord, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

            tableRow = tableWord.Rows.InsertAfter(iRow)
            iRow += 1
            sLabel = "Hemline Flare Depth:"
            sData = RoundNum(udtSetting.FlareDepth * udtGlobal.dUnits).ToString
            AddTableCells(tableWord, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)
         End If

         ' Armhole Depth is always present and follows either the side rows, the length row or the
         ' flare rows.
         Dim tableRow2 As API.Native.TableRow = tableWord.Rows.InsertAfter(iRow)
         iRow += 1
         sLabel = "Armhole Depth:"
         sData = RoundNum(udtSetting.ArmDropSetting * udtGlobal.dUnits).ToString
         AddTableCells(tableWord, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

         ' Both conditions are evaluated by And. The row only appears for giGarmentType 4, so it
         ' cannot duplicate the Raise Waistline row written for types 3 and 5 below.
         If udtStyleText.UStyle = "Peplum" And giGarmentType = 4 Then
            tableRow2 = tableWord.Rows.InsertAfter(iRow)
            iRow += 1
            sLabel = "Raise Waistline:"
            sData = RoundNum(udtSetting.RaiseWaist * udtGlobal.dUnits).ToString
            AddTableCells(tableWord, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)
         End If

         Select Case giGarmentType
            Case 3, 5
               ' For types 3 and 5 exactly one of Raise Waistline and Blousing is added. ULength
               ' 2, 3 or 4 gives Raise Waistline; any other length gives Blousing, which is
               ' rounded with CInt rather than RoundNum.
               If udtStyle.ULength = 3 Or udtStyle.ULength = 2 Or udtStyle.ULength = 4 Then
                  tableRow2 = tableWord.Rows.InsertAfter(iRow)
                  iRow += 1
                  sLabel = "Raise Waistline:"
                  sData = RoundNum(udtSetting.RaiseWaist * udtGlobal.dUnits).ToString
                  AddTableCells(tableWord, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)
               Else
                  tableRow2 = tableWord.Rows.InsertAfter(iRow)
                  iRow += 1
                  sLabel = "Blousing:"
                  sData = CInt(udtSetting.Blousing * udtGlobal.dUnits).ToString
                  AddTableCells(tableWord, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)
               End If
         End Select

         ' Hip Depth is shown only for garment types 2, 4 and 7.
         Select Case giGarmentType
            Case 2, 4, 7
               tableRow2 = tableWord.Rows.InsertAfter(iRow)
               iRow += 1
               sLabel = "Hip Depth:"
               sData = RoundNum(udtSetting.HipDepth * udtGlobal.dUnits).ToString
               AddTableCells(tableWord, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)
         End Select

         ' Tummy Adjustment appears only when positive; zero and negative adjustments are left
         ' out.
         If udtSetting.TummyAdj > 0.0# Then
            tableRow2 = tableWord.Rows.InsertAfter(iRow)
            iRow += 1
            sLabel = "Tummy Adjustment:"
            sData = RoundNum(udtSetting.TummyAdj * udtGlobal.dUnits).ToString
            AddTableCells(tableWord, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)
         End If

         If udtGuideText.IncludeImageDividers = True Then
            tableRow2 = tableWord.Rows.InsertAfter(iRow)
            iRow += 1
            sLabel = "-----"
            sData = "------"
            AddTableCells(tableWord, iRow, "TableCellDividerStyle", "TableCellDividerStyle", sLabel, sData)
         End If

         tableRow2 = tableWord.Rows.InsertAfter(iRow)
         iRow += 1
         sLabel = "Shoulder Height:"
         sData = RoundNum(udtSetting.ShoulderHeight * udtGlobal.dUnits).ToString
         AddTableCells(tableWord, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

         tableRow2 = tableWord.Rows.InsertAfter(iRow)
         iRow += 1
         sLabel = "Shoulder Length:"
         sData = RoundNum(udtSetting.ShoulderLength * udtGlobal.dUnits).ToString
         AddTableCells(tableWord, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

         tableRow2 = tableWord.Rows.InsertAfter(iRow)
         iRow += 1
         sLabel = "Shoulder Point:"
         sData = RoundNum(udtSetting.ShoulderPoint * udtGlobal.dUnits).ToString
         AddTableCells(tableWord, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

         If udtGuideText.IncludeImageDividers = True Then
            tableRow2 = tableWord.Rows.InsertAfter(iRow)
            iRow += 1
            sLabel = "-----"
            sData = "------"
            AddTableCells(tableWord, iRow, "TableCellDividerStyle", "TableCellDividerStyle", sLabel, sData)
         End If

         ' Front and back extensions are skipped for garment type 5, the same type that skips the
         ' neck-to-hem length.
         Select Case giGarmentType
            Case 5
            Case Else
               tableRow2 = tableWord.Rows.InsertAfter(iRow)
               iRow += 1
               sLabel = "Cf/Extension:"
               sData = RoundNum(udtSetting.CfExtension * udtGlobal.dUnits).ToString
               AddTableCells(tableWord, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

               tableRow2 = tableWord.Rows.InsertAfter(iRow)
               iRow += 1
               sLabel = "Cb/Extension"
               sData = RoundNum(udtSetting.CbExtension * udtGlobal.dUnits).ToString
               AddTableCells(tableWord, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)
         End Select

         ' Button Size is shown once at most. UClosure 1, 2 or 5 shows it directly; for any other
         ' upper closure, BClosure 3 shows it.
         Select Case udtStyle.UClosure
            Case 2, 1, 5
               tableRow2 = tableWord.Rows.InsertAfter(iRow)
               iRow += 1
               sLabel = "Button Size:"
               sData = RoundNum(udtSetting.ButtonWidth * udtGlobal.dUnits).ToString
               AddTableCells(tableWord, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)
            Case Else
               Select Case udtStyle.BClosure
                  Case 3
                     tableRow2 = tableWord.Rows.InsertAfter(iRow)
                     iRow += 1
                     sLabel = "Button Size:"
                     sData = RoundNum(udtSetting.ButtonWidth * udtGlobal.dUnits).ToString
                     AddTableCells(tableWord, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)
               End Select
         End Select

         ' The zipper check is separate from the button check, so a garment with UClosure 1 and
         ' BClosure 1 gets both a Button Size and a Zipper Type row. GetZipperType supplies the
         ' text.
         If udtStyle.UClosure = 3 Or udtStyle.UClosure = 7 Or udtStyle.BClosure = 1 Then
            tableRow2 = tableWord.Rows.InsertAfter(iRow)
            iRow += 1
            sLabel = "Zipper Type:"
            sData = GetZipperType()
            AddTableCells(tableWord, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)
         End If

         ' Stretch Type always closes the upper table.
         tableRow2 = tableWord.Rows.InsertAfter(iRow)
         iRow += 1
         sLabel = "Stretch Type:"
         sData = udtStyleText.StretchFactor
         AddTableCells(tableWord, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

         'Set Cell Width, Color and Borders
         tableWord.BeginUpdate()
         ' Take garment type 5 with no neckline depths, no sweep, ULength outside 2 to 4, no tummy
         ' adjustment, closures matching neither check and dividers off. The rows are the three
         ' neckline rows, the three side rows, Armhole Depth, Blousing, the three shoulder rows
         ' and Stretch Type: 12 rows, with iRow 11.
         For iRows = 0 To iRow
            For iCol = 0 To iColumns
               cellWord = tableWord.Rows(iRows).Cells(iCol)
               Call SetTableCells(cellWord, 0.3F, System.Drawing.Color.White)
               Call ChangeCellLineStyle(cellWord, 0)
            Next
         Next
         tableWord.EndUpdate()

      Catch ex As Exception
         'Update error log and display message
         Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
         ' On failure the rows built so far remain, and GeneralError receives the exception with
         ' this method's name.
         GeneralError(sProcName, ex)
      End Try
   End Sub

   '**********************************************************************************
   'SUB NAME:        PantsSetingsTable
   'PURPOSE:         Inserts a table of pants settings
   'REQUIRES:        Garment Shape tab
   '**********************************************************************************
   Friend Sub PantsSettingsTable()
      ' Lists pant settings, with whole groups switched on or off by the style text in
      ' udtStyleText.LStyle compared against the names in each Case list. bUsed only matters for
      ' the waist circumference row, the first row every style gets.
      Dim iRow As Integer, iCol As Integer, iRows As Integer
      Dim iColumns As Integer = 1
      Dim bUsed As Boolean
      Try
         ' Read before Create; the new table will sit at this index in doc.Tables.
         Dim tableIndex As Integer = doc.Tables.Count

         Dim tableWord As API.Native.Table
         tableWord = doc.Tables.Create(doc.Range.End, 1, 1)
         Dim cellWord As API.Native.TableCell = Nothing
         tableWord.Rows(0).Cells.Append()
         ' Points tableWord at the newly added table through the saved index.
         tableWord = doc.Tables(tableIndex)
         'add column widths
         SetColumnWidth(tableWord, 4.0)
         Dim tableRow As API.Native.TableRow

         ' Boxers skip the five sideseam and waist-drop rows. Every other style starts with them,
         ' filling row 0, and sets bUsed.
         Select Case udtStyleText.LStyle
            Case "Boxers"
            Case Else
               sLabel = "Sideseam Movement:"
               sData = RoundNum(udtSetting.SSMove * udtGlobal.dUnits).ToString
               AddTableCells(tableWord, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

               Dim tableRow2 As API.Native.TableRow = tableWord.Rows.InsertAfter(iRow)
               iRow += 1
               sLabel = "Pant Hem Movement:"
               sData = RoundNum(udtSetting.PantHemMove * udtGlobal.dUnits).ToString
               AddTableCells(tableWord, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

               tableRow2 = tableWord.Rows.InsertAfter(iRow)
               iRow += 1
               sLabel = "Center Front Waist Drop:"
               sData = RoundNum(udtSetting.CfDrop * udtGlobal.dUnits).ToString
               AddTableCells(tableWord, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

               tableRow2 = tableWord.Rows.InsertAfter(iRow)
               iRow += 1
               sLabel = "Center Back Waist Drop:"
               sData = RoundNum(udtSetting.CbDrop * udtGlobal.dUnits).ToString
               AddTableCells(tableWord, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

               tableRow2 = tableWord.Rows.InsertAfter(iRow)
               iRow += 1
               sLabel = "Sideseam Waist Drop:"
               sData = RoundNum(udtSetting.SsDrop * udtGlobal.dUnits).ToString
               AddTableCells(tableWord, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

               If udtGuideText.IncludeImageDividers = True Then
                  tableRow2 = tableWord.Rows.InsertAfter(iRow)
                  iRow += 1
                  sLabel = "-----"
                  sData = "------"
                  AddTableCells(tableWord, iRow, "TableCellDividerStyle", "TableCellDividerStyle", sLabel, sData)
               End If

               bUsed = True
         End Select

         ' Crotch extensions are skipped for the five listed style names. Every style reaching
         ' this Case Else also passed the block above, so row 0 is already filled and the first
         ' insert here is always needed.
         Select Case udtStyleText.LStyle
            Case "Tights", "Briefs", "Bikini Briefs", "Running Shorts", "Boxers"
            Case Else
               tableRow = tableWord.Rows.InsertAfter(iRow)
               iRow += 1
               sLabel = "Front Crotch Extension:"
               sData = RoundNum(udtSetting.FCrotchExt * udtGlobal.dUnits).ToString
               AddTableCells(tableWord, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

               tableRow = tableWord.Rows.InsertAfter(iRow)
               iRow += 1
               sLabel = "Back Crotch Extension:"
               sData = RoundNum(udtSetting.BCrotchExt * udtGlobal.dUnits).ToString
               AddTableCells(tableWord, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

               If udtGuideText.IncludeImageDividers = True Then
                  tableRow = tableWord.Rows.InsertAfter(iRow)
                  iRow += 1
                  sLabel = "-----"
                  sData = "------"
                  AddTableCells(tableWord, iRow, "TableCellDividerStyle", "TableCellDividerStyle", sLabel, sData)
               End If

               bUsed = True
         End Select
         ' Pant Waist Circumference is written for every style, and bUsed decides whether it needs
         ' a new row. Boxers skip both groups above, so for them it lands in row 0.
         If bUsed Then
            tableRow = tableWord.Rows.InsertAfter(iRow)
            iRow += 1
         End If
         sLabel = "Pant Waist Circumference:"
         sData = RoundNum(udtSetting.LowWaist * udtGlobal.dUnits).ToString
         AddTableCells(tableWord, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

         ' Hip Shape uses the same five-name exclusion list as the crotch rows.
         Select Case udtStyleText.LStyle
            Case "Tights", "Briefs", "Bikini Briefs", "Running Shorts", "Boxers"
            Case Else
               Dim tableRow2 As API.Native.TableRow = tableWord.Rows.InsertAfter(iRow)
               iRow += 1
               sLabel = "Hip Shape:"
               sData = RoundNum(udtSetting.HipShape * udtGlobal.dUnits).ToString
               AddTableCells(tableWord, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)
         End Select

         ' Hip Depth is skipped only for Tights and Boxers, so Briefs, Bikini Briefs and Running
         ' Shorts keep it and its divider.
         Select Case udtStyleText.LStyle
            Case "Tights", "Boxers"
            Case Else
               tableRow = tableWord.Rows.InsertAfter(iRow)
               iRow += 1
               sLabel = "Hip Depth:"
               sData = RoundNum(udtSetting.HipDepth * udtGlobal.dUnits).ToString
               AddTableCells(tableWord, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

               If udtGuideText.IncludeImageDividers = True Then
                  tableRow = tableWord.Rows.InsertAfter(iRow)
                  iRow += 1
                  sLabel = "-----"
                  sData = "------"
                  AddTableCells(tableWord, iRow, "TableCellDividerStyle", "TableCellDividerStyle", sLabel, sData)
               End If
         End Select

         ' The dart group shows LFDartLength and LBDartLength under Front and Back Dart Length,
         ' together with the two dart positions.
         Select Case udtStyleText.LStyle
            Case "Tights", "Briefs", "Bikini Briefs", "Running Shorts", "Boxers"
            Case Else
               tableRow = tableWord.Rows.InsertAfter(iRow)
               iRow += 1
               sLabel = "Front Dart Length:"
               sData = RoundNum(udtSetting.LFDartLength * udtGlobal.dUnits).ToString
               AddTableCells(tableWord, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

               tableRow = tableWord.Rows.InsertAfter(iRow)
               iRow += 1
               sLabel = "Back Dart Length:"
               sData = RoundNum(udtSetting.LBDartLength * udtGlobal.dUnits).ToString
               AddTableCells(tableWord, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

               tableRow = tableWord.Rows.InsertAfter(iRow)
               iRow += 1
               sLabel = "Front Dart Position:"
               sData = RoundNum(udtSetting.FDartPosition * udtGlobal.dUnits).ToString
               AddTableCells(tableWord, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

               tableRow = tableWord.Rows.InsertAfter(iRow)
               iRow += 1
               sLabel = "Back Dart Position:"
               sData = RoundNum(udtSetting.BDartPosition * udtGlobal.dUnits).ToString
               AddTableCells(tableWord, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

               If udtGuideText.IncludeImageDividers = True Then
                  tableRow = tableWord.Rows.InsertAfter(iRow)
                  iRow += 1
                  sLabel = "-----"
                  sData = "------"
                  AddTableCells(tableWord, iRow, "TableCellDividerStyle", "TableCellDividerStyle", sLabel, sData)
               End If
         End Select

         ' Inseam Length uses CInt, so it shows as a whole number, while most other lengths go
         ' through RoundNum. Tights and Boxers keep this row.
         Select Case udtStyleText.LStyle
            Case "Briefs", "Bikini Briefs", "Running Shorts"
            Case Else
               tableRow = tableWord.Rows.InsertAfter(iRow)
               iRow += 1
               sLabel = "Inseam Length:"
               sData = CInt(udtSetting.PantsFinLength * udtGlobal.dUnits).ToString
               AddTableCells(tableWord, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)
         End Select

         Select Case udtStyleText.LStyle
            Case "Briefs", "Bikini Briefs", "Running Shorts", "Boxers"
            Case Else
               ' Hem Circumference needs both a style outside the four listed and PantLegStyle 1
               ' or 2.
               If udtStyle.PantLegStyle = 2 Or udtStyle.PantLegStyle = 1 Then
                  tableRow = tableWord.Rows.InsertAfter(iRow)
                  iRow += 1
                  sLabel = "Hem Circumference:"
                  sData = RoundNum(udtSetting.PantHemCir * udtGlobal.dUnits).ToString
                  AddTableCells(tableWord, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)
               End If
         End Select

         ' Knee Width and Knee Depth share the five-name exclusion list and always appear
         ' together.
         Select Case udtStyleText.LStyle
            Case "Tights", "Briefs", "Bikini Briefs", "Running Shorts", "Boxers"
            Case Else
               tableRow = tableWord.Rows.InsertAfter(iRow)
               iRow += 1
               sLabel = "Knee Width:"
               sData = RoundNum(udtSetting.KneeCir * udtGlobal.dUnits).ToString
               AddTableCells(tableWord, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)
         End Select

         Select Case udtStyleText.LStyle
            Case "Tights", "Briefs", "Bikini Briefs", "Running Shorts", "Boxers"
            Case Else
               tableRow = tableWord.Rows.InsertAfter(iRow)
               iRow += 1
               sLabel = "Knee Depth:"
               sData = RoundNum(udtSetting.KneeDepth * udtGlobal.dUnits).ToString
               AddTableCells(tableWord, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)
         End Select

         ' From here the rows depend on independent checks and can combine freely. The exception
         ' is the two hemline blocks at the end, which test the same PantsHemline text and so
         ' cannot both fire.
         If udtStyleText.LStyle = "Panel" Then
            tableRow = tableWord.Rows.InsertAfter(iRow)
            iRow += 1
            sLabel = "Panel Width:"
            sData = CInt(udtSetting.PantPanelWidth * udtGlobal.dUnits).ToString
            AddTableCells(tableWord, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)
         End If

         If udtStyleText.LDarts = "Pleats" Or udtStyleText.LDarts = "Box Pleats" Then
            tableRow = tableWord.Rows.InsertAfter(iRow)
            iRow += 1
            sLabel = "Pleat Width:"
            sData = RoundNum(udtSetting.PleatWidth * udtGlobal.dUnits).ToString
            AddTableCells(tableWord, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)
         End If

         ' LWaist 1 and 6 show WaistbandWidth as Waistline Width, while 3 to 5 show the same field
         ' as Elastic Width. Other codes add no waist row.
         Select Case udtStyle.LWaist
            Case 1, 6
               tableRow = tableWord.Rows.InsertAfter(iRow)
               iRow += 1
               sLabel = "Waistline Width:"
               sData = RoundNum(udtSetting.WaistbandWidth * udtGlobal.dUnits).ToString
               AddTableCells(tableWord, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)
            Case 3, 4, 5
               tableRow = tableWord.Rows.InsertAfter(iRow)
               iRow += 1
               sLabel = "Elastic Width:"
               sData = RoundNum(udtSetting.WaistbandWidth * udtGlobal.dUnits).ToString
               AddTableCells(tableWord, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)
         End Select

         ' Yoke Depth reads FYokeDepth through CInt and appears only for the Stretch Yoke style.
         If udtStyleText.LStyle = "Stretch Yoke" Then
            tableRow = tableWord.Rows.InsertAfter(iRow)
            iRow += 1
            sLabel = "Yoke Depth:"
            sData = CInt(udtSetting.FYokeDepth * udtGlobal.dUnits).ToString
            AddTableCells(tableWord, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)
         End If

         If udtStyleText.LStyle = "Bikini Briefs" Then
            tableRow = tableWord.Rows.InsertAfter(iRow)
            iRow += 1
            sLabel = "Crotch Width:"
            sData = CInt(udtSetting.CrotchWidth * udtGlobal.dUnits).ToString
            AddTableCells(tableWord, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)
         End If


         ' Flare appears for PantLegStyle 3 or 5 and is rounded with CInt.
         If udtStyle.PantLegStyle = 3 Or udtStyle.PantLegStyle = 5 Then
            tableRow = tableWord.Rows.InsertAfter(iRow)
            iRow += 1
            sLabel = "Hemline Flare:"
            sData = CInt(udtSetting.PantFlare * udtGlobal.dUnits).ToString
            AddTableCells(tableWord, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)
         End If

         ' Zipper Type appears for lower closure codes 3, 6 and 7, with its text from
         ' GetZipperType.
         If udtStyle.LClosure = 3 Or udtStyle.LClosure = 7 Or udtStyle.LClosure = 6 Then
            tableRow = tableWord.Rows.InsertAfter(iRow)
            iRow += 1
            sLabel = "Zipper Type:"
            sData = GetZipperType()
            AddTableCells(tableWord, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)
         End If

         tableRow = tableWord.Rows.InsertAfter(iRow)
         iRow += 1
         sLabel = "Stretch Type:"
         sData = udtStyleText.StretchFactor
         AddTableCells(tableWord, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

         ' Cuffs add a Pant Cuff Width row after Stretch Type, so for these pants Stretch Type is
         ' not the last row.
         If udtStyleText.PantsHemline = "Cuffs" Then
            tableRow = tableWord.Rows.InsertAfter(iRow)
            iRow += 1
            sLabel = "Pant Cuff Width:"
            sData = RoundNum(udtSetting.PantCuffWidth * udtGlobal.dUnits).ToString
            AddTableCells(tableWord, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

         End If

         ' Casing, Ribbing and Band show RuffleWidth as Hemline Width.
         Select Case udtStyleText.PantsHemline
            Case "Casing", "Ribbing", "Band"
               tableRow = tableWord.Rows.InsertAfter(iRow)
               iRow += 1
               sLabel = "Hemline Width:"
               sData = RoundNum(udtSetting.RuffleWidth * udtGlobal.dUnits).ToString
               AddTableCells(tableWord, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)
         End Select

         'Set Cell Width, Color and Borders
         tableWord.BeginUpdate()
         ' Take Boxers with dividers off, LDarts not a pleat type, LWaist outside 1 and 3 to 6,
         ' PantLegStyle not 3 or 5, no zipper closure and no hemline match. The rows are Pant
         ' Waist Circumference, Inseam Length and Stretch Type, so iRow ends at 2.
         For iRows = 0 To iRow
            For iCol = 0 To iColumns
               cellWord = tableWord.Rows(iRows).Cells(iCol)
               Call SetTableCells(cellWord, 0.3F, System.Drawing.Color.White)
               Call ChangeCellLineStyle(cellWord, 0)
            Next
         Next
         tableWord.EndUpdate()

      Catch ex As Exception
         'Update error log and display message
         Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
         ' Errors are logged through GeneralError and not rethrown, so the pant table may end
         ' early.
         GeneralError(sProcName, ex)
      End Try
   End Sub

   '**********************************************************************************
   'SUB NAME:        JumpsuitPantsSetingsTable
   'PURPOSE:         Inserts a table of leotard and catsuit settings
   'REQUIRES:        Garment Shape tab
   '**********************************************************************************
   Friend Sub JumpsuitPantsSettingsTable()
      ' Lists leg settings without the style-name filtering that PantsSettingsTable applies. Seven
      ' rows are always present: the two crotch extensions, hip shape, hip depth, inseam, knee
      ' width and knee depth. Optional hem, flare, cuff and hemline rows are added around them.
      ' The first row is unconditional, so every later row inserts without a bUsed flag.
      Dim iRow As Integer, iCol As Integer, iRows As Integer
      Dim iColumns As Integer = 1
      Try
         ' Index the table will take once appended at the end of the document.
         Dim tableIndex As Integer = doc.Tables.Count

         Dim tableWord As API.Native.Table
         tableWord = doc.Tables.Create(doc.Range.End, 1, 1)
         Dim cellWord As API.Native.TableCell = Nothing
         tableWord.Rows(0).Cells.Append()
         ' Re-reads the just-created table by the saved index.
         tableWord = doc.Tables(tableIndex)
         'add column widths
         SetColumnWidth(tableWord, 4.0)

         sLabel = "Front Crotch Extension:"
         sData = RoundNum(udtSetting.FCrotchExt * udtGlobal.dUnits).ToString
         AddTableCells(tableWord, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

         Dim tableRow2 As API.Native.TableRow = tableWord.Rows.InsertAfter(iRow)
         iRow += 1
         sLabel = "Back Crotch Extension:"
         sData = RoundNum(udtSetting.BCrotchExt * udtGlobal.dUnits).ToString
         AddTableCells(tableWord, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

         tableRow2 = tableWord.Rows.InsertAfter(iRow)
         iRow += 1
         sLabel = "Hip Shape:"
         sData = RoundNum(udtSetting.HipShape * udtGlobal.dUnits).ToString
         AddTableCells(tableWord, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

         tableRow2 = tableWord.Rows.InsertAfter(iRow)
         iRow += 1
         sLabel = "Hip Depth:"
         sData = RoundNum(udtSetting.HipDepth * udtGlobal.dUnits).ToString
         AddTableCells(tableWord, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

         tableRow2 = tableWord.Rows.InsertAfter(iRow)
         iRow += 1
         sLabel = "Inseam Length:"
         ' Inseam Length is rounded with CInt, as in PantsSettingsTable.
         sData = CInt(udtSetting.PantsFinLength * udtGlobal.dUnits).ToString
         AddTableCells(tableWord, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)


         ' Here PantLegStyle 5 gets Hem Circumference, and because the flare check below tests
         ' only 3, it gets no flare row. PantsSettingsTable does the opposite for 5.
         If udtStyle.PantLegStyle = 1 Or udtStyle.PantLegStyle = 2 Or udtStyle.PantLegStyle = 5 Then
            tableRow2 = tableWord.Rows.InsertAfter(iRow)
            iRow += 1
            sLabel = "Hem Circumference:"
            sData = RoundNum(udtSetting.PantHemCir * udtGlobal.dUnits).ToString
            AddTableCells(tableWord, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)
         End If

         tableRow2 = tableWord.Rows.InsertAfter(iRow)
         iRow += 1
         sLabel = "Knee Width:"
         sData = RoundNum(udtSetting.KneeCir * udtGlobal.dUnits).ToString
         AddTableCells(tableWord, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

         tableRow2 = tableWord.Rows.InsertAfter(iRow)
         iRow += 1
         sLabel = "Knee Depth:"
         sData = RoundNum(udtSetting.KneeDepth * udtGlobal.dUnits).ToString
         AddTableCells(tableWord, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

         If udtStyle.PantLegStyle = 3 Then
            tableRow2 = tableWord.Rows.InsertAfter(iRow)
            iRow += 1
            sLabel = "Hemline Flare:"
            sData = CInt(udtSetting.PantFlare * udtGlobal.dUnits).ToString
            AddTableCells(tableWord, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)
         End If

         ' Cuffs and the Casing, Ribbing and Band group test the same PantsHemline text, so at
         ' most one of the two final rows is added.
         If udtStyleText.PantsHemline = "Cuffs" Then
            tableRow2 = tableWord.Rows.InsertAfter(iRow)
            iRow += 1
            sLabel = "Pant Cuff Width:"
            sData = RoundNum(udtSetting.PantCuffWidth * udtGlobal.dUnits).ToString
            AddTableCells(tableWord, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)
         End If

         Select Case udtStyleText.PantsHemline
            Case "Casing", "Ribbing", "Band"
               tableRow2 = tableWord.Rows.InsertAfter(iRow)
               iRow += 1
               sLabel = "Hemline Width:"
               sData = RoundNum(udtSetting.RuffleWidth * udtGlobal.dUnits).ToString
               AddTableCells(tableWord, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)
         End Select

         'Set Cell Width, Color and Borders
         tableWord.BeginUpdate()
         ' The table has at least seven rows, so iRow is at least 6. With leg style 1 and a Cuffs
         ' hemline, it has nine rows and iRow 8.
         For iRows = 0 To iRow
            For iCol = 0 To iColumns
               cellWord = tableWord.Rows(iRows).Cells(iCol)
               Call SetTableCells(cellWord, 0.3F, System.Drawing.Color.White)
               Call ChangeCellLineStyle(cellWord, 0)
            Next
         Next
         tableWord.EndUpdate()

      Catch ex As Exception
         'Update error log and display message
         Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
         ' GeneralError receives the exception together with this method's name; the Sub then
         ' returns normally.
         GeneralError(sProcName, ex)
      End Try
   End Sub
   '**********************************************************************************
   'SUB NAME:        DartsSetingsTable
   'PURPOSE:         Inserts a table of dart settings
   '**********************************************************************************
   Friend Sub DartsSettingsTable()
      ' Lists dart settings chosen by the back and front dart codes and the torso dart counts.
      ' bUsed lets whichever block runs first take row 0.
      Dim iRow As Integer, iCol As Integer, iRows As Integer
      Dim iColumns As Integer = 1
      Dim bUsed As Boolean
      Try
         ' Current table count, which becomes the new table's index.
         Dim tableIndex As Integer = doc.Tables.Count

         Dim tableWord As API.Native.Table
         tableWord = doc.Tables.Create(doc.Range.End, 1, 1)
         Dim cellWord As API.Native.TableCell = Nothing
         tableWord.Rows(0).Cells.Append()
         ' Re-reads the new, last table by the saved index.
         tableWord = doc.Tables(tableIndex)
         'add column widths
         SetColumnWidth(tableWord, 4.0)

         ' BDarts 1 to 4 show the back shoulder dart. Code 0 has an empty Case, and other codes
         ' add nothing either.
         Select Case udtStyle.BDarts
            Case 0
            Case 1, 2, 3, 4
               sLabel = "Back Shoulder Dart Length:"
               sData = RoundNum(udtSetting.BShoulderDartLength * udtGlobal.dUnits).ToString
               AddTableCells(tableWord, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)
               bUsed = True
         End Select

         ' Only FDarts 100 shows Shoulder Dart Position; it inserts a row only if the back
         ' shoulder dart took row 0.
         Select Case udtStyle.FDarts
            Case 100
               If bUsed Then
                  Dim tableRow As API.Native.TableRow = tableWord.Rows.InsertAfter(iRow)
                  iRow += 1
               End If
               sLabel = "Shoulder Dart Position:"
               sData = RoundNum(udtSetting.ShoulderDartPos * udtGlobal.dUnits).ToString
               AddTableCells(tableWord, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)
               bUsed = True
         End Select

         ' NumFTorsoDarts above 0 adds three rows whatever the count. The two rows after the first
         ' insert unconditionally.
         If udtStyle.NumFTorsoDarts > 0 Then
            If bUsed Then
               Dim tableRow As API.Native.TableRow = tableWord.Rows.InsertAfter(iRow)
               iRow += 1
            End If
            sLabel = "Upper Front Dart Length:"
            sData = RoundNum(udtSetting.UFDartLength * udtGlobal.dUnits).ToString
            AddTableCells(tableWord, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

            Dim tableRow2 As API.Native.TableRow = tableWord.Rows.InsertAfter(iRow)
            iRow += 1
            sLabel = "Lower Front Dart Length:"
            sData = RoundNum(udtSetting.LFDartLength * udtGlobal.dUnits).ToString
            AddTableCells(tableWord, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

            tableRow2 = tableWord.Rows.InsertAfter(iRow)
            iRow += 1
            sLabel = "First Front Dart Position:"
            sData = RoundNum(udtSetting.FTorsoDartPosition * udtGlobal.dUnits).ToString
            AddTableCells(tableWord, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)
            bUsed = True

         End If

         ' The back torso rows mirror the front ones, using the UB and LB lengths and
         ' BTorsoDartPosition.
         If udtStyle.NumBTorsoDarts > 0 Then
            If bUsed Then
               Dim tableRow As API.Native.TableRow = tableWord.Rows.InsertAfter(iRow)
               iRow += 1
            End If
            sLabel = "Upper Back Dart Length:"
            sData = RoundNum(udtSetting.UBDartLength * udtGlobal.dUnits).ToString
            AddTableCells(tableWord, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

            Dim tableRow8 As API.Native.TableRow = tableWord.Rows.InsertAfter(iRow)
            iRow += 1
            sLabel = "Lower Back Dart Length:"
            sData = RoundNum(udtSetting.LBDartLength * udtGlobal.dUnits).ToString
            AddTableCells(tableWord, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

            tableRow8 = tableWord.Rows.InsertAfter(iRow)
            iRow += 1
            sLabel = "First Back Dart Position:"
            sData = RoundNum(udtSetting.BTorsoDartPosition * udtGlobal.dUnits).ToString
            AddTableCells(tableWord, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)
         End If
         'Set Cell Width, Color and Borders
         tableWord.BeginUpdate()
         ' BDarts 2, FDarts 0, one front torso dart and none at the back give four rows, ending
         ' with iRow 3. With every code at 0, nothing is written, and only the blank first row is
         ' styled.
         For iRows = 0 To iRow
            For iCol = 0 To iColumns
               cellWord = tableWord.Rows(iRows).Cells(iCol)
               Call SetTableCells(cellWord, 0.3F, System.Drawing.Color.White)
               Call ChangeCellLineStyle(cellWord, 0)
            Next
         Next
         tableWord.EndUpdate()

      Catch ex As Exception
         'Update error log and display message
         Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
         ' On error, the reflected method name and the exception go to GeneralError and the Sub
         ' ends.
         GeneralError(sProcName, ex)
      End Try
   End Sub

   '**********************************************************************************
   'SUB NAME:        YokeSetingsTable
   'PURPOSE:         Inserts a table of yoke gather settings
   'REQUIRES:        Garment Shape tab
   '**********************************************************************************
   Friend Sub YokeSettingsTable()
      ' Lists yoke depths and yoke gathers. Front and back depths are optional; Yoke Gathers is
      ' always last.
      Dim iRow As Integer, iCol As Integer, iRows As Integer
      Dim iColumns As Integer = 1
      Dim bUsed As Boolean
      Try
         ' Index for the table about to be appended at the document end.
         Dim tableIndex As Integer = doc.Tables.Count

         Dim tableWord As API.Native.Table
         tableWord = doc.Tables.Create(doc.Range.End, 1, 1)
         Dim cellWord As API.Native.TableCell = Nothing
         tableWord.Rows(0).Cells.Append()
         ' Re-reads the new table by the saved index.
         tableWord = doc.Tables(tableIndex)
         'add column widths
         SetColumnWidth(tableWord, 4.0)


         ' A front yoke with seam code 3 shows its depth only when FDarts is 0. Any other seam
         ' code shows the depth without looking at FDarts.
         If udtStyle.FYoke = True Then
            If udtStyle.YokeSeam = 3 Then 'Gathers
               If udtStyle.FDarts = 0 Then
                  If bUsed Then
                     Dim tableRow2 As API.Native.TableRow = tableWord.Rows.InsertAfter(iRow)
                     iRow += 1
                  End If
                  sLabel = "Front Yoke Depth:"
                  sData = RoundNum(udtSetting.FYokeDepth * udtGlobal.dUnits).ToString
                  AddTableCells(tableWord, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)
                  bUsed = True
               End If
            Else
               If bUsed Then
                  Dim tableRow2 As API.Native.TableRow = tableWord.Rows.InsertAfter(iRow)
                  iRow += 1
               End If
               sLabel = "Front Yoke Depth:"
               sData = RoundNum(udtSetting.FYokeDepth * udtGlobal.dUnits).ToString
               AddTableCells(tableWord, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)
               bUsed = True
            End If
         End If


         ' Back Yoke Depth depends only on the BYoke flag and takes row 0 when no front depth was
         ' written.
         If udtStyle.BYoke = True Then
            If bUsed Then
               Dim tableRow8 As API.Native.TableRow = tableWord.Rows.InsertAfter(iRow)
               iRow += 1
            End If
            sLabel = "Back Yoke Depth:"
            sData = RoundNum(udtSetting.BYokeDepth * udtGlobal.dUnits).ToString
            AddTableCells(tableWord, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)
            bUsed = True
         End If

         ' Yoke Gathers is always written, so the table has one to three rows; with neither yoke
         ' flag set, it lands in row 0.
         If bUsed Then
            Dim tableRow3 As API.Native.TableRow = tableWord.Rows.InsertAfter(iRow)
            iRow += 1
         End If
         sLabel = "Yoke Gathers:"
         sData = RoundNum(udtSetting.YokeGathers * udtGlobal.dUnits).ToString
         AddTableCells(tableWord, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

         'Set Cell Width, Color and Borders
         tableWord.BeginUpdate()
         ' FYoke True with seam code 3 and FDarts 1, plus BYoke True, gives Back Yoke Depth and
         ' then Yoke Gathers, ending with iRow 1.
         For iRows = 0 To iRow
            For iCol = 0 To iColumns
               cellWord = tableWord.Rows(iRows).Cells(iCol)
               Call SetTableCells(cellWord, 0.3F, System.Drawing.Color.White)
               Call ChangeCellLineStyle(cellWord, 0)
            Next
         Next
         tableWord.EndUpdate()

      Catch ex As Exception
         'Update error log and display message
         Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
         ' Errors are passed to GeneralError and are not rethrown.
         GeneralError(sProcName, ex)
      End Try
   End Sub

   '**********************************************************************************
   'SUB NAME:        ArmShapeTable
   'PURPOSE:         Inserts a table of armhole adjustments
   'REQUIRES:        Armhole Shape tab
   '**********************************************************************************
   Friend Sub ArmShapeTable()
      ' Lists four armhole adjustments as click counts: front level, front width, back level and
      ' back width, in that order. Unlike the settings tables, each block, including the first,
      ' inserts a row before writing. Row 0 from Create therefore gets no entry, and the table
      ' always has five rows, with iRow ending at 4.
      Dim iRow As Integer, iCol As Integer, iRows As Integer
      Dim iColumns As Integer = 1
      Try
         ' Index the new table will occupy, read before it is created.
         Dim tableIndex As Integer = doc.Tables.Count

         Dim tableWord As API.Native.Table
         tableWord = doc.Tables.Create(doc.Range.End, 1, 1)
         Dim cellWord As API.Native.TableCell = Nothing
         tableWord.Rows(0).Cells.Append()
         ' Re-reads the new table through the saved index.
         tableWord = doc.Tables(tableIndex)
         'add column widths
         SetColumnWidth(tableWord, 4.0)

         ' The sign picks the label: positive FChestLevel reads Up, negative reads Down, and zero
         ' gives Up/Down with a fixed 0 clicks text. The value keeps its sign, so -2 shows as -2
         ' clicks under Front Armhole Down.
         If udtSetting.FChestLevel <> 0.0# Then
            If udtSetting.FChestLevel > 0.0# Then
               Dim tableRow As API.Native.TableRow = tableWord.Rows.InsertAfter(iRow)
               iRow += 1
               sLabel = "Front Armhole Up:"
               ' The & operator converts the number to text with CStr rules, which follow the
               ' current culture; no dUnits scaling or rounding is applied to click counts.
               sData = udtSetting.FChestLevel & " clicks"
               AddTableCells(tableWord, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)
            Else
               Dim tableRow2 As API.Native.TableRow = tableWord.Rows.InsertAfter(iRow)
               iRow += 1
               sLabel = "Front Armhole Down:"
               sData = udtSetting.FChestLevel & " clicks"
               AddTableCells(tableWord, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If
         Else
            Dim tableRow3 As API.Native.TableRow = tableWord.Rows.InsertAfter(iRow)
            iRow += 1
            sLabel = "Front Armhole Up/Down:"
            sData = "0 clicks"
            AddTableCells(tableWord, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)
         End If


         ' For front width, a positive value reads Left and a negative one Right.
         If udtSetting.FChestWidth <> 0.0# Then
            If udtSetting.FChestWidth > 0.0# Then
               Dim tableRow As API.Native.TableRow = tableWord.Rows.InsertAfter(iRow)
               iRow += 1
               sLabel = "Front Armhole Left:"
               sData = udtSetting.FChestWidth & " clicks"
               AddTableCells(tableWord, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)
            Else
               Dim tableRow2 As API.Native.TableRow = tableWord.Rows.InsertAfter(iRow)
               iRow += 1
               sLabel = "Front Armhole Right:"
               sData = udtSetting.FChestWidth & " clicks"
               AddTableCells(tableWord, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If
         Else
            Dim tableRow3 As API.Native.TableRow = tableWord.Rows.InsertAfter(iRow)
            iRow += 1
            sLabel = "Front Armhole Left/Right:"
            sData = "0 clicks"
            AddTableCells(tableWord, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)
         End If

         ' Back level follows the same Up, Down and zero rule as the front level.
         If udtSetting.BChestLevel <> 0.0# Then
            If udtSetting.BChestLevel > 0.0# Then
               Dim tableRow As API.Native.TableRow = tableWord.Rows.InsertAfter(iRow)
               iRow += 1
               sLabel = "Back Armhole Up:"
               sData = udtSetting.BChestLevel & " clicks"
               AddTableCells(tableWord, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)
            Else
               Dim tableRow2 As API.Native.TableRow = tableWord.Rows.InsertAfter(iRow)
               iRow += 1
               sLabel = "Back Armhole Down:"
               sData = udtSetting.BChestLevel & " clicks"
               AddTableCells(tableWord, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If
         Else
            Dim tableRow3 As API.Native.TableRow = tableWord.Rows.InsertAfter(iRow)
            iRow += 1
            sLabel = "Back Armhole Up/Down:"
            sData = "0 clicks"
            AddTableCells(tableWord, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)
         End If


         ' Back width uses the opposite wording to front width: positive reads Right, negative
         ' reads Left.
         If udtSetting.BChestWidth <> 0.0# Then
            If udtSetting.BChestWidth > 0.0# Then
               Dim tableRow As API.Native.TableRow = tableWord.Rows.InsertAfter(iRow)
               iRow += 1
               sLabel = "Back Armhole Right:"
               sData = udtSetting.BChestWidth & " clicks"
               AddTableCells(tableWord, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)
            Else
               Dim tableRow2 As API.Native.TableRow = tableWord.Rows.InsertAfter(iRow)
               iRow += 1
               sLabel = "Back Armhole Left:"
               sData = udtSetting.BChestWidth & " clicks"
               AddTableCells(tableWord, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If
         Else
            Dim tableRow3 As API.Native.TableRow = tableWord.Rows.InsertAfter(iRow)
            iRow += 1
            sLabel = "Back Armhole Left/Right "
            sData = "0 clicks"
            AddTableCells(tableWord, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)
         End If

         'Set Cell Width, Color and Borders
         tableWord.BeginUpdate()
         ' The loop starts at row 0, so the entry-less first row is styled along with the four
         ' adjustment rows, ten cells in all.
         For iRows = 0 To iRow
            For iCol = 0 To iColumns
               cellWord = tableWord.Rows(iRows).Cells(iCol)
               Call SetTableCells(cellWord, 0.3F, System.Drawing.Color.White)
               Call ChangeCellLineStyle(cellWord, 0)
            Next
         Next
         tableWord.EndUpdate()

      Catch ex As Exception
         'Update error log and display message
         Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
         ' Failures go to GeneralError with this method's name and are not rethrown.
         GeneralError(sProcName, ex)
      End Try
   End Sub

   '**********************************************************************************
   'SUB NAME:        NeckShapeTable
   'PURPOSE:         Inserts a table of neckline adjustments
   'REQUIRES:        Neck Shape tab
   '**********************************************************************************
   Friend Sub NeckShapeTable()
      ' Lists the four neckline adjustments as click counts in the same five-row layout as
      ' ArmShapeTable. Row 0 gets no entry, and front height, front width, back height and back
      ' width take rows 1 to 4.
      Dim iRow As Integer, iCol As Integer, iRows As Integer
      Dim iColumns As Integer = 1
      Try
         ' New table's future index, captured before Create.
         Dim tableIndex As Integer = doc.Tables.Count

         Dim tableWord As API.Native.Table
         tableWord = doc.Tables.Create(doc.Range.End, 1, 1)
         Dim cellWord As API.Native.TableCell = Nothing
         tableWord.Rows(0).Cells.Append()
         ' Re-reads the table just added.
         tableWord = doc.Tables(tableIndex)
         'add column widths
         SetColumnWidth(tableWord, 4.0)

         ' Positive FNeckHeight reads Up, negative reads Down, and zero shows Up/Down with 0
         ' clicks; nonzero values keep their sign in the text.
         If udtSetting.FNeckHeight <> 0.0# Then
            If udtSetting.FNeckHeight > 0.0# Then
               Dim tableRow As API.Native.TableRow = tableWord.Rows.InsertAfter(iRow)
               iRow += 1
               sLabel = "Front Neck Up:"
               sData = udtSetting.FNeckHeight & " clicks"
               AddTableCells(tableWord, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)
            Else
               Dim tableRow2 As API.Native.TableRow = tableWord.Rows.InsertAfter(iRow)
               iRow += 1
               sLabel = "Front Neck Down:"
               sData = udtSetting.FNeckHeight & " clicks"
               AddTableCells(tableWord, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If
         Else
            Dim tableRow3 As API.Native.TableRow = tableWord.Rows.InsertAfter(iRow)
            iRow += 1
            sLabel = "Front Neck Up/Down:"
            sData = "0 clicks"
            AddTableCells(tableWord, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)
         End If


         ' Front neck width: positive reads Left, negative Right.
         If udtSetting.FNeckWidth <> 0.0# Then
            If udtSetting.FNeckWidth > 0.0# Then
               Dim tableRow As API.Native.TableRow = tableWord.Rows.InsertAfter(iRow)
               iRow += 1
               sLabel = "Front Neck Left:"
               sData = udtSetting.FNeckWidth & " clicks"
               AddTableCells(tableWord, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)
            Else
               Dim tableRow2 As API.Native.TableRow = tableWord.Rows.InsertAfter(iRow)
               iRow += 1
               sLabel = "Front Neck Right:"
               sData = udtSetting.FNeckWidth & " clicks"
               AddTableCells(tableWord, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If
         Else
            Dim tableRow3 As API.Native.TableRow = tableWord.Rows.InsertAfter(iRow)
            iRow += 1
            sLabel = "Front Neck Left/Right:"
            sData = "0 clicks"
            AddTableCells(tableWord, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)
         End If


         ' Back neck height follows the front height rule.
         If udtSetting.BNeckHeight <> 0.0# Then
            If udtSetting.BNeckHeight > 0.0# Then
               Dim tableRow As API.Native.TableRow = tableWord.Rows.InsertAfter(iRow)
               iRow += 1
               sLabel = "Back Neck Up:"
               sData = udtSetting.BNeckHeight & " clicks"
               AddTableCells(tableWord, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)
            Else
               Dim tableRow2 As API.Native.TableRow = tableWord.Rows.InsertAfter(iRow)
               iRow += 1
               sLabel = "Back Neck Down:"
               sData = udtSetting.BNeckHeight & " clicks"
               AddTableCells(tableWord, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If
         Else
            Dim tableRow3 As API.Native.TableRow = tableWord.Rows.InsertAfter(iRow)
            iRow += 1
            sLabel = "Back Neck Up/Down:"
            sData = "0 clicks"
            AddTableCells(tableWord, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)
         End If


         ' Back neck width is worded the other way round from the front: positive reads Right,
         ' negative Left.
         If udtSetting.BNeckWidth <> 0.0# Then
            If udtSetting.BNeckWidth > 0.0# Then
               Dim tableRow As API.Native.TableRow = tableWord.Rows.InsertAfter(iRow)
               iRow += 1
               sLabel = "Back Neck Right:"
               sData = udtSetting.BNeckWidth & " clicks"
               AddTableCells(tableWord, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)
            Else
               Dim tableRow2 As API.Native.TableRow = tableWord.Rows.InsertAfter(iRow)
               iRow += 1
               sLabel = "Back Neck Left:"
               sData = udtSetting.BNeckWidth & " clicks"
               AddTableCells(tableWord, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If
         Else
            Dim tableRow3 As API.Native.TableRow = tableWord.Rows.InsertAfter(iRow)
            iRow += 1
            sLabel = "Back Neck Left/Right "
            sData = "0 clicks"
            AddTableCells(tableWord, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)
         End If
         'Set Cell Width, Color and Borders
         tableWord.BeginUpdate()
         ' Styles rows 0 to 4, including the first row that received no entry.
         For iRows = 0 To iRow
            For iCol = 0 To iColumns
               cellWord = tableWord.Rows(iRows).Cells(iCol)
               Call SetTableCells(cellWord, 0.3F, System.Drawing.Color.White)
               Call ChangeCellLineStyle(cellWord, 0)
            Next
         Next
         tableWord.EndUpdate()

      Catch ex As Exception
         'Update error log and display message
         Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
         ' The exception and method name go to GeneralError; rows already inserted stay in place.
         GeneralError(sProcName, ex)
      End Try
   End Sub

   '**********************************************************************************
   'SUB NAME:        CrotchShapeTable
   'PURPOSE:         Inserts a table of crotch curve adjustments
   'REQUIRES:        Crotch Shape tab
   '**********************************************************************************
   Friend Sub CrotchShapeTable()
      ' Lists the four crotch curve adjustments as click counts in the same five-row layout as
      ' ArmShapeTable, leaving row 0 without an entry.
      Dim iRow As Integer, iCol As Integer, iRows As Integer
      Dim iColumns As Integer = 1
      Try
         ' Index the table will have once appended.
         Dim tableIndex As Integer = doc.Tables.Count

         Dim tableWord As API.Native.Table
         tableWord = doc.Tables.Create(doc.Range.End, 1, 1)
         Dim cellWord As API.Native.TableCell = Nothing
         tableWord.Rows(0).Cells.Append()
         ' Re-reads the newly added table by that index.
         tableWord = doc.Tables(tableIndex)
         'add column widths
         SetColumnWidth(tableWord, 4.0)

         ' Positive FCrotchHeight reads Up, negative reads Down, and zero shows Up/Down with 0
         ' clicks.
         If udtSetting.FCrotchHeight <> 0.0# Then
            If udtSetting.FCrotchHeight > 0.0# Then
               Dim tableRow As API.Native.TableRow = tableWord.Rows.InsertAfter(iRow)
               iRow += 1
               sLabel = "Front Crotch Up:"
               sData = udtSetting.FCrotchHeight & " clicks"
               AddTableCells(tableWord, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)
            Else
               Dim tableRow2 As API.Native.TableRow = tableWord.Rows.InsertAfter(iRow)
               iRow += 1
               sLabel = "Front Crotch Down:"
               sData = udtSetting.FCrotchHeight & " clicks"
               AddTableCells(tableWord, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If
         Else
            Dim tableRow3 As API.Native.TableRow = tableWord.Rows.InsertAfter(iRow)
            iRow += 1
            sLabel = "Front Crotch Up/Down:"
            sData = "0 clicks"
            AddTableCells(tableWord, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)
         End If


         ' Front crotch width: positive reads Left, negative Right.
         If udtSetting.FCrotchWidth <> 0.0# Then
            If udtSetting.FCrotchWidth > 0.0# Then
               Dim tableRow As API.Native.TableRow = tableWord.Rows.InsertAfter(iRow)
               iRow += 1
               sLabel = "Front Crotch Left:"
               sData = udtSetting.FCrotchWidth & " clicks"
               AddTableCells(tableWord, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)
            Else
               Dim tableRow2 As API.Native.TableRow = tableWord.Rows.InsertAfter(iRow)
               iRow += 1
               sLabel = "Front Crotch Right:"
               sData = udtSetting.FCrotchWidth & " clicks"
               AddTableCells(tableWord, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If
         Else
            Dim tableRow3 As API.Native.TableRow = tableWord.Rows.InsertAfter(iRow)
            iRow += 1
            sLabel = "Front Crotch Left/Right:"
            sData = "0 clicks"
            AddTableCells(tableWord, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)
         End If


         ' Back crotch height uses the same Up and Down rule as the front.
         If udtSetting.BCrotchHeight <> 0.0# Then
            If udtSetting.BCrotchHeight > 0.0# Then
               Dim tableRow As API.Native.TableRow = tableWord.Rows.InsertAfter(iRow)
               iRow += 1
               sLabel = "Back Crotch Up:"
               sData = udtSetting.BCrotchHeight & " clicks"
               AddTableCells(tableWord, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)
            Else
               Dim tableRow2 As API.Native.TableRow = tableWord.Rows.InsertAfter(iRow)
               iRow += 1
               sLabel = "Back Crotch Down:"
               sData = udtSetting.BCrotchHeight & " clicks"
               AddTableCells(tableWord, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If
         Else
            Dim tableRow3 As API.Native.TableRow = tableWord.Rows.InsertAfter(iRow)
            iRow += 1
            sLabel = "Back Crotch Up/Down:"
            sData = "0 clicks"
            AddTableCells(tableWord, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)
         End If


         ' Back crotch width is worded the other way round from the front: positive reads Right,
         ' negative Left.
         If udtSetting.BCrotchWidth <> 0.0# Then
            If udtSetting.BCrotchWidth > 0.0# Then
               Dim tableRow As API.Native.TableRow = tableWord.Rows.InsertAfter(iRow)
               iRow += 1
               sLabel = "Back Crotch Right:"
               sData = udtSetting.BCrotchWidth & " clicks"
               AddTableCells(tableWord, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)
            Else
               Dim tableRow2 As API.Native.TableRow = tableWord.Rows.InsertAfter(iRow)
               iRow += 1
               sLabel = "Back Crotch Left:"
               sData = udtSetting.BCrotchWidth & " clicks"
               AddTableCells(tableWord, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If
         Else
            Dim tableRow3 As API.Native.TableRow = tableWord.Rows.InsertAfter(iRow)
            iRow += 1
            sLabel = "Back Crotch Left/Right "
            sData = "0 clicks"
            AddTableCells(tableWord, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)
         End If
         'Set Cell Width, Color and Borders
         tableWord.BeginUpdate()
         ' Five rows are always styled, because every block adds exactly one row.
         For iRows = 0 To iRow
            For iCol = 0 To iColumns
               cellWord = tableWord.Rows(iRows).Cells(iCol)
               Call SetTableCells(cellWord, 0.3F, System.Drawing.Color.White)
               Call ChangeCellLineStyle(cellWord, 0)
            Next
         Next
         tableWord.EndUpdate()

      Catch ex As Exception
         'Update error log and display message
         Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
         ' GeneralError receives the failure; the caller is not told.
         GeneralError(sProcName, ex)
      End Try
   End Sub

   '**********************************************************************************
   'FUNCTION NAME:   GetSheathLengthOptionText
   'PURPOSE:         Returns Text string corresponding to Sheath Length option
   '**********************************************************************************
   Friend Function GetSheathLengthOptionText() As String
      ' Sheath codes 1 to 6 map to names. Code 0, or any code outside that range, returns an empty
      ' string, which the caller receives as an ordinary value rather than an error.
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
         Case Else
            Return ""
      End Select
   End Function
   '**********************************************************************************
   'FUNCTION NAME:   GetSkirtLengthOptionText
   'PURPOSE:         Returns Text string corresponding to Skirt Length option
   '**********************************************************************************
   Friend Function GetSkirtLengthOptionText() As String
      ' Skirt codes are offset from the sheath ones: here 1 is Mini, while
      ' GetSheathLengthOptionText uses 1 for Short and 2 for Mini, so the same number means
      ' different lengths in the two functions.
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
         Case Else
            Return ""
      End Select
   End Function

   '**********************************************************************************
   'FUNCTION NAME:   GetSleeveLengthOptionText
   'PURPOSE:         Returns Text string corresponding to Sleeve Length option
   'REQUIRES:        Sleeve Length Option box
   '**********************************************************************************
   Friend Function GetSleeveLengthOptionText() As String
      ' Sleeve codes 1 to 4 map to names; anything else, including 0, returns an empty string.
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

   '**********************************************************************************
   'FUNCTION NAME:   GetPantLengthOptionText
   'PURPOSE:         Returns Text string corresponding to Pant Length option
   'REQUIRES:        Pant Length Option box
   '**********************************************************************************
   Friend Function GetPantLengthOptionText() As String
      ' Pant codes 1 to 5 map to names; anything else returns an empty string.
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
   '**********************************************************************************
   'FUNCTION NAME:   GetSkirtSummaryFinishedLength
   'PURPOSE:         Determines whether a hem fold is associated with the hemline type,
   '                 adds hemline lengths accordingly.
   'Forms requiring:   Settings table, report form
   'PARAMETERS:      None
   '**********************************************************************************
   Friend Function GetSkirtSummaryFinishedLength() As Integer
      ' A hem treatment adds RuffleWidth to FinLength unless its text is Godets, and And evaluates
      ' both conditions. For example, FinLength 20 with RuffleWidth 3 and HemlineTreatment 2 under
      ' any name but Godets returns 23. HemlineTreatment 0, or the Godets treatment, returns 20.
      If udtStyle.HemlineTreatment > 0 And udtStyleText.HemlineTreatment <> "Godets" Then
         Return CInt(udtSetting.FinLength + udtSetting.RuffleWidth)
      Else
         ' The Integer return type converts FinLength on return, so any fractional length is
         ' rounded the same way CInt rounds the other branch before UpperSettingsTable adds
         ' udtMeas.Cb.
         Return udtSetting.FinLength
      End If
   End Function


End Module
