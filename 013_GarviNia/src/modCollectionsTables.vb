' Builds two-column label and value tables at the end of the shared rich-edit document doc, one
' procedure per pattern block and table kind: summaries of chosen style options and tables of
' numeric pattern settings. Every procedure follows the same path: create a one-row table, add a
' second cell, fill row 0, then for each further entry insert a row after the current last row,
' advance the row counter and fill it. The last step restyles every cell inside one BeginUpdate
' and EndUpdate pair. Which rows appear depends on the global records udtStyle, udtStyleText,
' udtSumDetails and giGarmentType, and labels and values reach AddTableCells through the module
' fields sLabel and sData.
Imports System.Math
Imports DevExpress.Office.Utils
Imports DevExpress.XtraRichEdit
Imports DevExpress.XtraRichEdit.API
Imports DevExpress.XtraRichEdit.API.Native
Imports CameoCore
Imports CameoMeasurements
Imports CameoGarments
Imports CameoCustomers
Imports CameoPMBSettings
Imports CameoPMB05
Imports CameoPMB06
Imports CameoPMB08
Imports CameoWordTables.modWordTables
Imports CameoWordTables.modWordStyles
Imports PLUSManaged
Imports System.Drawing.Color
Imports System.Reflection

Module modCollectionsTables
    ''' <summary>
    ''' Label text for the row being written. Every procedure sets it just before each AddTableCells
    ''' call, so it only holds the most recent row's label, and that label is still there after the
    ''' procedure returns.
    ''' </summary>
    Dim sLabel As String
    ''' <summary>
    ''' Value text paired with sLabel for the same AddTableCells call. It is always a string: a
    ''' udtStyleText field, a helper result, the fixed text Yes, or a number turned into text with
    ''' ToString.
    ''' </summary>
    Dim sData As String

    Friend Sub PMB05SummaryTable()
        Dim TableCell As DevExpress.XtraRichEdit.API.Native.TableCell = Nothing
        Dim tbl As DevExpress.XtraRichEdit.API.Native.Table

        ' Highest column index, not a column count. The format loop runs j from 0 to this value
        ' inclusive, which covers the label cell and the value cell that each row has once the
        ' second cell is appended.
        Dim iTtlColumns As Integer = 1
        Dim iTtlRows As Integer
        Dim I As Integer
        Dim j As Integer
        Try

            With doc
                ' Read before Create. The new table is placed at the end of the document, so it
                ' becomes entry tableInx of the zero-based Tables collection, and the table is
                ' fetched through that index below.
                Dim tableInx As Integer = .Tables.Count
                ' Create makes a one-row, one-cell table at the end of the document range. Every
                ' later row is added by InsertAfter, so this first row is the only one not created
                ' by an insert.
                tbl = .Tables.Create(.Range.End, 1, 1)

                ' Appending a cell to row 0 gives the table its label and value columns. The
                ' format loop reads Cells(1) of every row, so each row added later by InsertAfter
                ' is expected to keep this two-cell layout.
                tbl.Rows(0).Cells.Append()
                tbl = .Tables(tableInx)

                ' Column widths are set once, while the table still has only its first row.
                SetColumnWidth(tbl, 4)

                sLabel = "Collection:"
                sData = udtStyle.CollectionDescription
                AddTableCells(tbl, I, "StepLabel", "TableBodyStyle", sLabel, sData)

                Dim row5 As TableRow = tbl.Rows.InsertAfter(I)
                I = I + 1

                sLabel = "Style:"
                sData = udtStyleText.UStyle
                AddTableCells(tbl, I, "StepLabel", "TableBodyStyle", sLabel, sData)

                row5 = tbl.Rows.InsertAfter(I)
                I = I + 1

                sLabel = "Skirt Style:"
                sData = udtStyleText.LStyle
                AddTableCells(tbl, I, "StepLabel", "TableBodyStyle", sLabel, sData)

                row5 = tbl.Rows.InsertAfter(I)
                I = I + 1

                sLabel = "Front Neckline:"
                sData = udtStyleText.FNeckline
                AddTableCells(tbl, I, "StepLabel", "TableBodyStyle", sLabel, sData)

                row5 = tbl.Rows.InsertAfter(I)
                I = I + 1

                sLabel = "Back Neckline:"
                sData = udtStyleText.BNeckline
                AddTableCells(tbl, I, "StepLabel", "TableBodyStyle", sLabel, sData)

                row5 = tbl.Rows.InsertAfter(I)
                I = I + 1

                sLabel = "Front Closure:"
                sData = udtStyleText.UClosure
                AddTableCells(tbl, I, "StepLabel", "TableBodyStyle", sLabel, sData)

                row5 = tbl.Rows.InsertAfter(I)
                I = I + 1

                sLabel = "Back Closure:"
                sData = udtStyleText.BClosure
                AddTableCells(tbl, I, "StepLabel", "TableBodyStyle", sLabel, sData)

                row5 = tbl.Rows.InsertAfter(I)
                I = I + 1

                sLabel = "Front Darts:"
                sData = udtStyleText.FDarts
                AddTableCells(tbl, I, "StepLabel", "TableBodyStyle", sLabel, sData)

                row5 = tbl.Rows.InsertAfter(I)
                I = I + 1

                sLabel = "Back Darts:"
                sData = udtStyleText.BDarts
                AddTableCells(tbl, I, "StepLabel", "TableBodyStyle", sLabel, sData)

                ' Garment type 16 gets two extra rows, Armscye Style and Bodice Length, between
                ' Back Darts and Waist Fit. Any other value skips them. For type 16 every row
                ' below therefore sits two indices lower, and the plain case above ends at I = 13
                ' instead of 11.
                Select Case giGarmentType

                    Case 16

                        row5 = tbl.Rows.InsertAfter(I)
                        I = I + 1

                        sLabel = "Armscye Style:"
                        ' The armscye row takes its text from the Silhouette field of
                        ' udtStyleText.
                        sData = udtStyleText.Silhouette
                        AddTableCells(tbl, I, "StepLabel", "TableBodyStyle", sLabel, sData)

                        row5 = tbl.Rows.InsertAfter(I)
                        I = I + 1

                        sLabel = "Bodice Length:"
                        sData = udtStyleText.ULength
                        AddTableCells(tbl, I, "StepLabel", "TableBodyStyle", sLabel, sData)

                End Select


                row5 = tbl.Rows.InsertAfter(I)
                I = I + 1

                sLabel = "Waist Fit:"
                sData = udtStyleText.WaistFit
                AddTableCells(tbl, I, "StepLabel", "TableBodyStyle", sLabel, sData)

                row5 = tbl.Rows.InsertAfter(I)
                I = I + 1

                sLabel = "Hem Sweep:"
                sData = udtStyleText.HemlineSweep
                AddTableCells(tbl, I, "StepLabel", "TableBodyStyle", sLabel, sData)

                row5 = tbl.Rows.InsertAfter(I)
                I = I + 1

                sLabel = "Dress Length:"
                ' The dress length text comes from GetSheathLengthOptionText rather than from a
                ' udtStyleText field.
                sData = GetSheathLengthOptionText()
                AddTableCells(tbl, I, "StepLabel", "TableBodyStyle", sLabel, sData)

                ' Panel Style is added only for these two skirt styles. The Select compares the
                ' whole string exactly, so any other spelling or casing of LStyle adds no row.
                Select Case udtStyleText.LStyle
                    Case "Godet Insert", "Eight Panel"

                        row5 = tbl.Rows.InsertAfter(I)
                        I = I + 1

                        sLabel = "Panel Style:"
                        sData = udtStyleText.PanelStyle
                        AddTableCells(tbl, I, "StepLabel", "TableBodyStyle", sLabel, sData)

                End Select

                ' The Inset Panel row depends on a single skirt style. It is a separate Select, so
                ' a style can also trigger any of the other LStyle checks further down.
                Select Case udtStyleText.LStyle
                    Case "Princess with Inset Panel"

                        row5 = tbl.Rows.InsertAfter(I)
                        I = I + 1

                        sLabel = "Inset Panel:"
                        sData = udtStyleText.InsetPanel
                        AddTableCells(tbl, I, "StepLabel", "TableBodyStyle", sLabel, sData)

                End Select

                ' This test reads the bodice style UStyle, unlike the neighbouring skirt-style
                ' checks. Only the shirred yoke style adds a Yoke Style row.
                Select Case udtStyleText.UStyle
                    Case "Yoked with Shirring"

                        row5 = tbl.Rows.InsertAfter(I)
                        I = I + 1

                        sLabel = "Yoke Style:"
                        sData = udtStyleText.YokeStyle
                        AddTableCells(tbl, I, "StepLabel", "TableBodyStyle", sLabel, sData)

                End Select

                ' Any positive HemlineTreatment code adds the treatment text, and 0 or a negative
                ' code adds nothing. The label text comes from udtStyleText, while the test uses
                ' the numeric code in udtStyle.
                If udtStyle.HemlineTreatment > 0 Then
                    row5 = tbl.Rows.InsertAfter(I)
                    I = I + 1

                    sLabel = "Hemline Treatment:"
                    sData = udtStyleText.HemlineTreatment
                    AddTableCells(tbl, I, "StepLabel", "TableBodyStyle", sLabel, sData)

                End If

                ' Code 6 also passes the positive test above. It therefore produces the Hemline
                ' Treatment row and then this Godet Style row, two rows in that order.
                Select Case udtStyle.HemlineTreatment
                    Case 6

                        row5 = tbl.Rows.InsertAfter(I)
                        I = I + 1

                        sLabel = "Godet Style:"
                        sData = udtStyleText.GodetStyle
                        AddTableCells(tbl, I, "StepLabel", "TableBodyStyle", sLabel, sData)

                End Select

                ' A flounced skirt adds its flounce style here, and then also matches the next
                ' Select.
                Select Case udtStyleText.LStyle
                    Case "Flounced"

                        row5 = tbl.Rows.InsertAfter(I)
                        I = I + 1

                        sLabel = "Flounce Style:"
                        sData = udtStyleText.SkirtFlounce
                        AddTableCells(tbl, I, "StepLabel", "TableBodyStyle", sLabel, sData)

                End Select
                ' Flounced appears in both this Select and the one above, so a flounced skirt gets
                ' Flounce Style followed by Num Tiers, two rows. Chevron gets only Num Tiers.
                Select Case udtStyleText.LStyle
                    Case "Chevron", "Flounced"

                        row5 = tbl.Rows.InsertAfter(I)
                        I = I + 1

                        sLabel = "Num Tiers:"
                        sData = udtStyleText.NumTiers
                        AddTableCells(tbl, I, "StepLabel", "TableBodyStyle", sLabel, sData)

                End Select

                ' Cell styling is batched between BeginUpdate and EndUpdate, so the document is
                ' refreshed once rather than after each cell.
                With tbl
                    .BeginUpdate()
                    iTtlRows = I
                    For I = 0 To iTtlRows
                        For j = 0 To iTtlColumns
                            TableCell = tbl.Rows(I).Cells(j)
                            ' Every cell gets the same two calls with the arguments 0.3 and White
                            ' and line style 0, so all rows look alike whichever branch added
                            ' them.
                            SetTableCells(TableCell, 0.3, White)
                            ChangeCellLineStyle(TableCell, 0)
                        Next
                    Next
                    .EndUpdate()
                End With
            End With
        Catch ex As Exception
            ' Any failure while building or styling goes to GeneralError, with this procedure's
            ' name taken through reflection. No rollback happens, so rows added before the failure
            ' stay in the document.
            Dim str As String = MethodBase.GetCurrentMethod().Name
            GeneralError(str, ex)
        End Try
    End Sub
    Friend Sub PMB06SummaryTable()
        Dim TableCell As DevExpress.XtraRichEdit.API.Native.TableCell = Nothing
        Dim tbl As DevExpress.XtraRichEdit.API.Native.Table

        Dim iTtlColumns As Integer = 1
        Dim iTtlRows As Integer
        Dim I As Integer
        Dim j As Integer
        Try

            With doc
                ' Taken before the new table exists. Because the table is appended at the document
                ' end, this count is its zero-based index in Tables.
                Dim tableInx As Integer = .Tables.Count
                tbl = .Tables.Create(.Range.End, 1, 1)

                ' Appending the second cell to the only row gives the label and value layout that
                ' the format loop reads at Cells(0) and Cells(1) of each row.
                tbl.Rows(0).Cells.Append()
                tbl = .Tables(tableInx)

                SetColumnWidth(tbl, 4)
                Dim SkirtText As String = GetSkirtLengthOptionText()

                sLabel = "Collection:"
                sData = udtStyle.CollectionDescription
                AddTableCells(tbl, I, "StepLabel", "TableBodyStyle", sLabel, sData)

                Dim row5 As TableRow = tbl.Rows.InsertAfter(I)
                I = I + 1

                sLabel = "Style:"
                ' This block has no bodice, so the Style row shows the skirt style LStyle rather
                ' than UStyle.
                sData = udtStyleText.LStyle
                AddTableCells(tbl, I, "StepLabel", "TableBodyStyle", sLabel, sData)
                ' NumFWaistDarts is a flag in udtSumDetails but a count in udtStyle. The flag
                ' decides whether the row appears, and the count becomes the value, so a count of
                ' 2 shows as 2 with no unit scaling.
                If udtSumDetails.NumFWaistDarts = True Then
                    row5 = tbl.Rows.InsertAfter(I)
                    I = I + 1

                    sLabel = "Front Waist Darts:"
                    sData = udtStyle.NumFWaistDarts.ToString
                    AddTableCells(tbl, I, "StepLabel", "TableBodyStyle", sLabel, sData)
                End If
                ' The back-dart row works the same way as the front one. When both flags are set,
                ' the Closure row below lands at index 4 instead of 2.
                If udtSumDetails.NumBWaistDarts = True Then
                    row5 = tbl.Rows.InsertAfter(I)
                    I = I + 1

                    sLabel = "Back Waist Darts:"
                    sData = udtStyle.NumBWaistDarts.ToString
                    AddTableCells(tbl, I, "StepLabel", "TableBodyStyle", sLabel, sData)

                End If

                row5 = tbl.Rows.InsertAfter(I)
                I = I + 1

                sLabel = "Closure:"
                sData = udtStyleText.LClosure
                AddTableCells(tbl, I, "StepLabel", "TableBodyStyle", sLabel, sData)

                row5 = tbl.Rows.InsertAfter(I)
                I = I + 1

                sLabel = "Hem Sweep:"
                sData = udtStyleText.HemlineSweep
                AddTableCells(tbl, I, "StepLabel", "TableBodyStyle", sLabel, sData)

                row5 = tbl.Rows.InsertAfter(I)
                I = I + 1

                sLabel = "Waistline:"
                sData = udtStyleText.LWaistline
                AddTableCells(tbl, I, "StepLabel", "TableBodyStyle", sLabel, sData)


                row5 = tbl.Rows.InsertAfter(I)
                I = I + 1


                sLabel = "Skirt Length:"
                ' The skirt length text comes from GetSkirtLengthOptionText, not from a stored
                ' setting or a udtStyleText field.
                sData = GetSkirtLengthOptionText()
                AddTableCells(tbl, I, "StepLabel", "TableBodyStyle", sLabel, sData)

                Select Case udtStyleText.LStyle
                    ' These five skirt styles add a Panel Style row. The comparison is an exact
                    ' string match against LStyle, so any other style ends the table at the Skirt
                    ' Length row.
                    Case "Double U Yoke", "Stepped Panel", "Zig Zag Yoke", "Godet Insert", "Yoked Eight Panel"

                        row5 = tbl.Rows.InsertAfter(I)
                        I = I + 1

                        sLabel = "Panel Style:"
                        sData = udtStyleText.PanelStyle
                        AddTableCells(tbl, I, "StepLabel", "TableBodyStyle", sLabel, sData)

                End Select

                ' All styling runs inside a single BeginUpdate and EndUpdate pair once the rows
                ' are in place.
                With tbl
                    .BeginUpdate()
                    iTtlRows = I
                    For I = 0 To iTtlRows
                        For j = 0 To iTtlColumns
                            TableCell = tbl.Rows(I).Cells(j)
                            ' Each cell gets the same settings, so the dart and panel rows that
                            ' were added conditionally match the fixed ones.
                            SetTableCells(TableCell, 0.3, White)
                            ChangeCellLineStyle(TableCell, 0)
                        Next
                    Next
                    .EndUpdate()
                End With
            End With
        Catch ex As Exception
            Dim str As String = MethodBase.GetCurrentMethod().Name
            ' Errors are passed to GeneralError together with the reflected procedure name. Rows
            ' added before the error stay in doc.
            GeneralError(str, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Appends the pants summary. Collection, style, waistline, hemline and seam allowance always
    ''' appear, so the smallest table ends at i = 4. Ease, inseam, hem circumference, knee depth and
    ''' waistband rows are each gated by their udtSumDetails flag. A zipper row depends on the
    ''' closure code, and further rows depend on the hemline. Unlike the other summaries, this one
    ''' mixes option text with numeric settings scaled by udtGlobal.dUnits. Here the lowercase i is
    ''' the last-row index.
    ''' </summary>
    Friend Sub PMB08PantsSummaryTable()
        Dim TableCell As DevExpress.XtraRichEdit.API.Native.TableCell = Nothing
        Dim tbl As DevExpress.XtraRichEdit.API.Native.Table

        Dim iTtlColumns As Integer = 1
        Dim iTtlRows As Integer
        Dim i As Integer
        Dim j As Integer
        Try
            With doc
                ' Taken before Create. The table is appended last, so this index picks it out of
                ' the zero-based Tables collection below.
                Dim tableInx As Integer = .Tables.Count
                tbl = .Tables.Create(.Range.End, 1, 1)

                ' The second cell is added while the table has a single row, giving the two-column
                ' layout that the format loop reads on every row.
                tbl.Rows(0).Cells.Append()
                tbl = .Tables(tableInx)

                SetColumnWidth(tbl, 4)

                sLabel = "Collection:"
                sData = udtStyle.CollectionDescription
                ' Row 0 already exists from Create, so it is filled without an insert. Every later
                ' entry first calls InsertAfter and then advances i.
                AddTableCells(tbl, i, "StepLabel", "TableBodyStyle", sLabel, sData)

                Dim row5 As TableRow = tbl.Rows.InsertAfter(i)
                i = i + 1

                sLabel = "Style:"
                sData = udtStyleText.LStyle
                AddTableCells(tbl, i, "StepLabel", "TableBodyStyle", sLabel, sData)

                row5 = tbl.Rows.InsertAfter(i)
                i = i + 1

                sLabel = "Waistline:"
                sData = udtStyleText.LWaistline
                AddTableCells(tbl, i, "StepLabel", "TableBodyStyle", sLabel, sData)

                row5 = tbl.Rows.InsertAfter(i)
                i = i + 1

                sLabel = "Hemline:"
                sData = udtStyleText.PantsHemline
                AddTableCells(tbl, i, "StepLabel", "TableBodyStyle", sLabel, sData)

                row5 = tbl.Rows.InsertAfter(i)
                i = i + 1

                sLabel = "Seam Allowance:"
                ' The seam allowance text comes ready-made from GetSeamsByUnits. Unlike the ease
                ' rows below, it is not scaled in this procedure.
                sData = GetSeamsByUnits()
                AddTableCells(tbl, i, "StepLabel", "TableBodyStyle", sLabel, sData)
                ' Each numeric row multiplies the stored setting by udtGlobal.dUnits before
                ' RoundNum. For example, a WaistEase of 1.5 with dUnits 2 passes 3 to RoundNum.
                If udtSumDetails.WaistEase = True Then
                    row5 = tbl.Rows.InsertAfter(i)
                    i = i + 1

                    sLabel = "Waist Ease:"
                    sData = RoundNum(udtSetting.WaistEase * udtGlobal.dUnits).ToString
                    AddTableCells(tbl, i, "StepLabel", "TableBodyStyle", sLabel, sData)

                End If


                ' Each ease row has its own flag, so any combination of waist, hip and crotch ease
                ' can appear, always in this order.
                If udtSumDetails.HipEase = True Then
                    row5 = tbl.Rows.InsertAfter(i)
                    i = i + 1

                    sLabel = "Hip Ease:"
                    sData = RoundNum(udtSetting.HipEase * udtGlobal.dUnits).ToString
                    AddTableCells(tbl, i, "StepLabel", "TableBodyStyle", sLabel, sData)

                End If

                If udtSumDetails.CrotchEase = True Then
                    row5 = tbl.Rows.InsertAfter(i)
                    i = i + 1

                    sLabel = "Crotch Ease:"
                    sData = RoundNum(udtSetting.CrotchEase * udtGlobal.dUnits).ToString
                    AddTableCells(tbl, i, "StepLabel", "TableBodyStyle", sLabel, sData)

                End If

                ' The inseam length uses CInt instead of RoundNum, so it always shows a whole
                ' number. CInt rounds halves to the even neighbour, so 30.5 gives 30 and 31.5
                ' gives 32.
                If udtSumDetails.PantLength = True Then
                    row5 = tbl.Rows.InsertAfter(i)
                    i = i + 1

                    sLabel = "Inseam Length:"
                    sData = CInt(udtSetting.PantsFinLength * udtGlobal.dUnits).ToString
                    AddTableCells(tbl, i, "StepLabel", "TableBodyStyle", sLabel, sData)

                End If

                ' The hem circumference, knee depth and waistband rows follow the same pattern: a
                ' flag check, then the udtSetting value times dUnits, passed through RoundNum.
                If udtSumDetails.PantHemCir = True Then
                    row5 = tbl.Rows.InsertAfter(i)
                    i = i + 1

                    sLabel = "Hem Circumference:"
                    sData = RoundNum(udtSetting.PantHemCir * udtGlobal.dUnits).ToString
                    AddTableCells(tbl, i, "StepLabel", "TableBodyStyle", sLabel, sData)

                End If


                If udtSumDetails.KneeDepth = True Then
                    row5 = tbl.Rows.InsertAfter(i)
                    i = i + 1

                    sLabel = "Knee Depth:"
                    sData = RoundNum(udtSetting.KneeDepth * udtGlobal.dUnits).ToString
                    AddTableCells(tbl, i, "StepLabel", "TableBodyStyle", sLabel, sData)

                End If

                If udtSumDetails.Waistband = True Then
                    row5 = tbl.Rows.InsertAfter(i)
                    i = i + 1

                    ' The waistband width setting is labelled Waistline Width in the table.
                    sLabel = "Waistline Width:"
                    sData = RoundNum(udtSetting.WaistbandWidth * udtGlobal.dUnits).ToString
                    AddTableCells(tbl, i, "StepLabel", "TableBodyStyle", sLabel, sData)

                End If

                ' Closure codes 3, 4 and 5 add the Zipper Type row, and a match on any one of them
                ' is enough. The zipper text comes from GetZipperType.
                If udtStyle.LClosure = 3 Or udtStyle.LClosure = 5 Or udtStyle.LClosure = 4 Then

                    row5 = tbl.Rows.InsertAfter(i)
                    i = i + 1

                    sLabel = "Zipper Type:"
                    sData = GetZipperType()
                    AddTableCells(tbl, i, "StepLabel", "TableBodyStyle", sLabel, sData)

                End If
                ' The hemline rows in this group are chosen by the hemline text. Cuffs adds one
                ' row, Ruffles two and Godets two, and each match is an exact, case-sensitive
                ' comparison.
                If udtStyleText.PantsHemline = "Cuffs" Then
                    row5 = tbl.Rows.InsertAfter(i)
                    i = i + 1

                    sLabel = "Pant Cuff Width:"
                    sData = RoundNum(udtSetting.PantCuffWidth * udtGlobal.dUnits).ToString
                    AddTableCells(tbl, i, "StepLabel", "TableBodyStyle", sLabel, sData)
                End If
                If udtStyleText.PantsHemline = "Ruffles" Then
                    row5 = tbl.Rows.InsertAfter(i)
                    i = i + 1

                    ' For a ruffled hemline the width comes from RuffleWidth and the gathers from
                    ' RuffleGathers. Both are scaled by dUnits like the other lengths.
                    sLabel = "Hemline Width:"
                    sData = RoundNum(udtSetting.RuffleWidth * udtGlobal.dUnits).ToString
                    AddTableCells(tbl, i, "StepLabel", "TableBodyStyle", sLabel, sData)

                    row5 = tbl.Rows.InsertAfter(i)
                    i = i + 1
                    sLabel = "Ruffle Gathers:"
                    sData = RoundNum(udtSetting.RuffleGathers * udtGlobal.dUnits).ToString
                    AddTableCells(tbl, i, "StepLabel", "TableBodyStyle", sLabel, sData)

                End If
                ' The Godet hemline adds height and width rows. i moves on by two, just as in the
                ' Ruffles branch.
                If udtStyleText.PantsHemline = "Godets" Then
                    row5 = tbl.Rows.InsertAfter(i)
                    i = i + 1

                    sLabel = "Godet Height:"
                    sData = RoundNum(udtSetting.GodetHeight * udtGlobal.dUnits).ToString
                    AddTableCells(tbl, i, "StepLabel", "TableBodyStyle", sLabel, sData)

                    row5 = tbl.Rows.InsertAfter(i)
                    i = i + 1

                    sLabel = "Godet Width:"
                    sData = RoundNum(udtSetting.GodetWidth * udtGlobal.dUnits).ToString
                    AddTableCells(tbl, i, "StepLabel", "TableBodyStyle", sLabel, sData)

                End If
                ' This check reads the numeric PantsHemline code in udtStyle, not the text. Codes
                ' 2, 4, 7, 8, 9, 10 and 11 add a Hemline Width row from RuffleWidth, whatever the
                ' text checks above decided.
                Select Case udtStyle.PantsHemline


                    Case 2, 4, 7, 8, 9, 10, 11

                        row5 = tbl.Rows.InsertAfter(i)
                        i = i + 1

                        sLabel = "Hemline Width:"
                        sData = RoundNum(udtSetting.RuffleWidth * udtGlobal.dUnits).ToString
                        AddTableCells(tbl, i, "StepLabel", "TableBodyStyle", sLabel, sData)
                End Select


                ' Styling is grouped into one update batch once every conditional row has been
                ' inserted.
                With tbl
                    .BeginUpdate()
                    ' i holds the last-row index at this point. With only the five fixed rows, i
                    ' is 4 and the loop styles ten cells.
                    iTtlRows = i
                    For i = 0 To iTtlRows
                        For j = 0 To iTtlColumns
                            TableCell = tbl.Rows(i).Cells(j)
                            ' Every cell gets the same settings, so rows from any branch look the
                            ' same.
                            SetTableCells(TableCell, 0.3, White)
                            ChangeCellLineStyle(TableCell, 0)
                        Next
                    Next
                    .EndUpdate()
                End With
            End With
        Catch ex As Exception
            Dim str As String = MethodBase.GetCurrentMethod().Name
            ' A failure while building or styling is reported by procedure name through
            ' GeneralError. Rows added before it stay in the document.
            GeneralError(str, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Appends the style summary for the PMB08 block. The fixed bodice rows run from collection
    ''' through waist fit and end at I = 8. After them come length rows chosen by the bodice style,
    ''' waist-style rows for the listed sari and katori blouses, Yes rows for two boolean style
    ''' options, and the hemline treatment. A kaftan style with no other options ends at I = 10, and
    ''' Lehenga Skirt ends at 11.
    ''' </summary>
    Friend Sub PMB08SummaryTable()
        Dim TableCell As DevExpress.XtraRichEdit.API.Native.TableCell = Nothing
        Dim tbl As DevExpress.XtraRichEdit.API.Native.Table

        Dim iTtlColumns As Integer = 1
        Dim iTtlRows As Integer
        Dim I As Integer
        Dim j As Integer
        Try
            With doc
                ' Read before the table is created. The table is appended at the end, so this
                ' value is its index in the zero-based Tables collection.
                Dim tableInx As Integer = .Tables.Count
                tbl = .Tables.Create(.Range.End, 1, 1)

                ' The second cell in row 0 sets up the label and value columns that every row
                ' needs for the format loop's Cells(1) access.
                tbl.Rows(0).Cells.Append()
                tbl = .Tables(tableInx)

                SetColumnWidth(tbl, 4)

                Dim row5 As TableRow
                Dim strZipperType As String = GetZipperType()
                Dim SheathText As String = GetSheathLengthOptionText()

                sLabel = "Collection:"
                sData = udtStyle.CollectionDescription
                AddTableCells(tbl, I, "StepLabel", "TableBodyStyle", sLabel, sData)

                row5 = tbl.Rows.InsertAfter(I)
                I = I + 1
                sLabel = "Style:"
                sData = udtStyleText.UStyle
                AddTableCells(tbl, I, "StepLabel", "TableBodyStyle", sLabel, sData)


                row5 = tbl.Rows.InsertAfter(I)
                I = I + 1

                sLabel = "Front Neckline:"
                sData = udtStyleText.FNeckline
                AddTableCells(tbl, I, "StepLabel", "TableBodyStyle", sLabel, sData)

                row5 = tbl.Rows.InsertAfter(I)
                I = I + 1

                sLabel = "Back Neckline:"
                sData = udtStyleText.BNeckline
                AddTableCells(tbl, I, "StepLabel", "TableBodyStyle", sLabel, sData)

                row5 = tbl.Rows.InsertAfter(I)
                I = I + 1


                sLabel = "Front Closure:"
                sData = udtStyleText.UClosure
                AddTableCells(tbl, I, "StepLabel", "TableBodyStyle", sLabel, sData)


                row5 = tbl.Rows.InsertAfter(I)
                I = I + 1

                sLabel = "Back Closure:"
                sData = udtStyleText.BClosure
                AddTableCells(tbl, I, "StepLabel", "TableBodyStyle", sLabel, sData)


                row5 = tbl.Rows.InsertAfter(I)
                I = I + 1

                sLabel = "Front Darts:"
                sData = udtStyleText.FDarts
                AddTableCells(tbl, I, "StepLabel", "TableBodyStyle", sLabel, sData)


                row5 = tbl.Rows.InsertAfter(I)
                I = I + 1

                sLabel = "Back Darts:"
                sData = udtStyleText.BDarts
                AddTableCells(tbl, I, "StepLabel", "TableBodyStyle", sLabel, sData)


                row5 = tbl.Rows.InsertAfter(I)
                I = I + 1

                sLabel = "Waist Fit:"
                sData = udtStyleText.WaistFit
                AddTableCells(tbl, I, "StepLabel", "TableBodyStyle", sLabel, sData)

                Select Case udtStyleText.UStyle
                    Case "Kaftan 1", "Kaftan 2", "Kaftan Asymmetrical", "Kaftan One Shoulder", "Kameez Tunic"
                        row5 = tbl.Rows.InsertAfter(I)
                        I = I + 1

                        sLabel = "Hem Sweep:"
                        sData = udtStyleText.HemlineSweep
                        AddTableCells(tbl, I, "StepLabel", "TableBodyStyle", sLabel, sData)


                        row5 = tbl.Rows.InsertAfter(I)
                        I = I + 1

                        sLabel = "Dress Length:"
                        ' The dress length text comes from GetSheathLengthOptionText, the same
                        ' helper the PMB05 summary uses.
                        sData = GetSheathLengthOptionText()
                        AddTableCells(tbl, I, "StepLabel", "TableBodyStyle", sLabel, sData)

                    Case "Anarkali"
                        row5 = tbl.Rows.InsertAfter(I)
                        I = I + 1

                        sLabel = "Hem Sweep:"
                        sData = udtStyleText.HemlineSweep
                        AddTableCells(tbl, I, "StepLabel", "TableBodyStyle", sLabel, sData)

                        row5 = tbl.Rows.InsertAfter(I)
                        I = I + 1

                        sLabel = "Dress Length:"
                        sData = GetSheathLengthOptionText()
                        AddTableCells(tbl, I, "StepLabel", "TableBodyStyle", sLabel, sData)

                    Case "Lehenga Skirt"
                        row5 = tbl.Rows.InsertAfter(I)
                        I = I + 1

                        sLabel = "Waistline:"
                        sData = udtStyleText.LWaistline
                        AddTableCells(tbl, I, "StepLabel", "TableBodyStyle", sLabel, sData)

                        row5 = tbl.Rows.InsertAfter(I)
                        I = I + 1

                        sLabel = "Hem Sweep:"
                        sData = udtStyleText.HemlineSweep
                        AddTableCells(tbl, I, "StepLabel", "TableBodyStyle", sLabel, sData)

                        row5 = tbl.Rows.InsertAfter(I)
                        I = I + 1

                        ' The lehenga row is labelled Skirt Length, but its value still comes from
                        ' the sheath length helper, like the dress rows above.
                        sLabel = "Skirt Length:"

                        sData = GetSheathLengthOptionText()
                        AddTableCells(tbl, I, "StepLabel", "TableBodyStyle", sLabel, sData)
                End Select

                Select Case udtStyleText.UStyle
                    ' Only these nine blouse styles add the front and back waist style rows. The
                    ' match is exact, so a style is listed either here or in the length Select
                    ' above, but never matches both Selects.
                    Case "Sari Blouse Classic", "Sari Blouse Halter", "Sari Blouse Off Shoulder", "Sari Blouse One Shoulder", "Sari Blouse Strapless", "Sari Blouse Sundress", "Katori Blouse Single", "Katori Blouse Double", "Katori Blouse Center"

                        row5 = tbl.Rows.InsertAfter(I)
                        I = I + 1

                        sLabel = "Front Waist Style:"
                        sData = udtStyleText.FWaistStyle
                        AddTableCells(tbl, I, "StepLabel", "TableBodyStyle", sLabel, sData)

                        row5 = tbl.Rows.InsertAfter(I)
                        I = I + 1

                        sLabel = "Back Waist Style:"
                        sData = udtStyleText.BWaistStyle
                        AddTableCells(tbl, I, "StepLabel", "TableBodyStyle", sLabel, sData)
                End Select
                ' BeltedFront and SsBoxPleat are booleans, shown only when True and always with
                ' the fixed value Yes. In this table they appear as Sari Waist Yoke and Sideseam
                ' Slits.
                If udtStyle.BeltedFront = True Then
                    row5 = tbl.Rows.InsertAfter(I)
                    I = I + 1

                    sLabel = "Sari Waist Yoke:"
                    sData = "Yes"
                    AddTableCells(tbl, I, "StepLabel", "TableBodyStyle", sLabel, sData)
                End If

                If udtStyle.SsBoxPleat = True Then
                    row5 = tbl.Rows.InsertAfter(I)
                    I = I + 1

                    sLabel = "Sideseam Slits:"
                    sData = "Yes"
                    AddTableCells(tbl, I, "StepLabel", "TableBodyStyle", sLabel, sData)
                End If

                ' Any positive treatment code adds the treatment text. Unlike the PMB05 summary,
                ' no extra godet row follows here.
                If udtStyle.HemlineTreatment > 0 Then
                    row5 = tbl.Rows.InsertAfter(I)
                    I = I + 1

                    sLabel = "Hemline Treatment:"
                    sData = udtStyleText.HemlineTreatment
                    AddTableCells(tbl, I, "StepLabel", "TableBodyStyle", sLabel, sData)

                End If

                ' One update batch covers the styling of all rows, after the last conditional row
                ' is in.
                With tbl
                    .BeginUpdate()
                    ' The saved last-row index bounds the loop. With I = 10, rows 0 to 10 are
                    ' styled, which is 22 cells.
                    iTtlRows = I
                    For I = 0 To iTtlRows
                        For j = 0 To iTtlColumns
                            TableCell = tbl.Rows(I).Cells(j)
                            ' All cells get the same settings, so the conditional rows look like
                            ' the fixed ones.
                            SetTableCells(TableCell, 0.3, White)
                            ChangeCellLineStyle(TableCell, 0)
                        Next
                    Next
                    .EndUpdate()
                End With
            End With
        Catch ex As Exception
            Dim str As String = MethodBase.GetCurrentMethod().Name
            ' Errors are logged under this procedure's reflected name, and any rows added before
            ' the error stay in doc.
            GeneralError(str, ex)
        End Try
    End Sub
    Friend Sub PMB05SettingsTable()
        Dim TableCell As DevExpress.XtraRichEdit.API.Native.TableCell = Nothing
        Dim tbl As DevExpress.XtraRichEdit.API.Native.Table

        Dim iTtlColumns As Integer = 1
        Dim iTtlRows As Integer
        Dim I As Integer
        Dim j As Integer
        Try

            With doc
                ' Taken before Create. The new table is appended last, so this value is its
                ' zero-based position in Tables.
                Dim tableInx As Integer = .Tables.Count
                tbl = .Tables.Create(.Range.End, 1, 1)

                ' The second cell gives row 0 the label and value layout, which the format loop
                ' reads as columns 0 and 1 of every row.
                tbl.Rows(0).Cells.Append()
                tbl = .Tables(tableInx)

                SetColumnWidth(tbl, 4)

                sLabel = "Seam Allowance:"
                sData = GetSeamsByUnits()
                ' Seam Allowance always fills row 0, so the table is never empty, even when no
                ' flag is set.
                AddTableCells(tbl, I, "StepLabel", "TableBodyStyle", sLabel, sData)

                Dim row5 As TableRow
                ' Every row from here on follows the same pattern: check a flag, insert after row
                ' I, advance I, then fill the new row. For example, a FacingWidth of 2 with dUnits
                ' 2.5 passes 5 to RoundNum.
                If udtSumDetails.Facings = True Then
                    row5 = tbl.Rows.InsertAfter(I)
                    I = I + 1

                    sLabel = "Facing Width:"
                    sData = RoundNum(udtSetting.FacingWidth * udtGlobal.dUnits).ToString
                    AddTableCells(tbl, I, "StepLabel", "TableBodyStyle", sLabel, sData)
                End If

                If udtSumDetails.HemWidth = True Then
                    row5 = tbl.Rows.InsertAfter(I)
                    I = I + 1

                    sLabel = "Hem Width:"
                    sData = RoundNum(udtSetting.HemWidth * udtGlobal.dUnits).ToString
                    AddTableCells(tbl, I, "StepLabel", "TableBodyStyle", sLabel, sData)

                End If

                If udtSumDetails.ChestEase = True Then
                    row5 = tbl.Rows.InsertAfter(I)
                    I = I + 1

                    sLabel = "Chest Ease:"
                    sData = RoundNum(udtSetting.ChestEase * udtGlobal.dUnits).ToString
                    AddTableCells(tbl, I, "StepLabel", "TableBodyStyle", sLabel, sData)

                End If


                If udtSumDetails.WaistEase = True Then
                    row5 = tbl.Rows.InsertAfter(I)
                    I = I + 1

                    sLabel = "Waist Ease:"
                    sData = RoundNum(udtSetting.WaistEase * udtGlobal.dUnits).ToString
                    AddTableCells(tbl, I, "StepLabel", "TableBodyStyle", sLabel, sData)

                End If


                If udtSumDetails.HipEase = True Then
                    row5 = tbl.Rows.InsertAfter(I)
                    I = I + 1

                    sLabel = "Hip Ease:"
                    sData = RoundNum(udtSetting.HipEase * udtGlobal.dUnits).ToString
                    AddTableCells(tbl, I, "StepLabel", "TableBodyStyle", sLabel, sData)

                End If


                ' The neckline rows for front depth, back depth, point, width and split are
                ' independent. Each is listed only when its own flag is set.
                If udtSumDetails.FNeckDepth = True Then
                    row5 = tbl.Rows.InsertAfter(I)
                    I = I + 1

                    sLabel = "Front Neckline Depth:"
                    sData = RoundNum(udtSetting.FNeckDepth * udtGlobal.dUnits).ToString
                    AddTableCells(tbl, I, "StepLabel", "TableBodyStyle", sLabel, sData)

                End If

                If udtSumDetails.BNeckDepth = True Then
                    row5 = tbl.Rows.InsertAfter(I)
                    I = I + 1

                    sLabel = "Back Neckline Depth:"
                    sData = RoundNum(udtSetting.BNeckDepth * udtGlobal.dUnits).ToString
                    AddTableCells(tbl, I, "StepLabel", "TableBodyStyle", sLabel, sData)

                End If

                If udtSumDetails.NeckPoint = True Then
                    row5 = tbl.Rows.InsertAfter(I)
                    I = I + 1

                    sLabel = "Neckline Point:"
                    sData = RoundNum(udtSetting.NeckPoint * udtGlobal.dUnits).ToString
                    AddTableCells(tbl, I, "StepLabel", "TableBodyStyle", sLabel, sData)

                End If

                If udtSumDetails.NeckWidth = True Then
                    row5 = tbl.Rows.InsertAfter(I)
                    I = I + 1

                    sLabel = "Neckline Width:"
                    sData = RoundNum(udtSetting.NeckWidth * udtGlobal.dUnits).ToString
                    AddTableCells(tbl, I, "StepLabel", "TableBodyStyle", sLabel, sData)

                End If

                If udtSumDetails.NeckSplit = True Then
                    row5 = tbl.Rows.InsertAfter(I)
                    I = I + 1

                    sLabel = "Neckline Split:"
                    sData = RoundNum(udtSetting.NeckSplit * udtGlobal.dUnits).ToString
                    AddTableCells(tbl, I, "StepLabel", "TableBodyStyle", sLabel, sData)

                End If

                If udtSumDetails.SideArmPoint = True Then
                    row5 = tbl.Rows.InsertAfter(I)
                    I = I + 1

                    sLabel = "Side/Arm Point:"
                    sData = RoundNum(udtSetting.SideArmPoint * udtGlobal.dUnits).ToString
                    AddTableCells(tbl, I, "StepLabel", "TableBodyStyle", sLabel, sData)

                End If

                If udtSumDetails.SideWaistPoint = True Then
                    row5 = tbl.Rows.InsertAfter(I)
                    I = I + 1

                    sLabel = "Side/Waist Point:"
                    sData = RoundNum(udtSetting.SideWaistPoint * udtGlobal.dUnits).ToString
                    AddTableCells(tbl, I, "StepLabel", "TableBodyStyle", sLabel, sData)

                End If

                If udtSumDetails.SideHipPoint = True Then
                    row5 = tbl.Rows.InsertAfter(I)
                    I = I + 1

                    sLabel = "Side/Hip Point:"
                    sData = RoundNum(udtSetting.SideHipPoint * udtGlobal.dUnits).ToString
                    AddTableCells(tbl, I, "StepLabel", "TableBodyStyle", sLabel, sData)

                End If

                ' The Armhole Depth row reads the ArmDropSetting field, even though the flag is
                ' named Armhole.
                If udtSumDetails.Armhole = True Then
                    row5 = tbl.Rows.InsertAfter(I)
                    I = I + 1

                    sLabel = "Armhole Depth:"
                    sData = RoundNum(udtSetting.ArmDropSetting * udtGlobal.dUnits).ToString
                    AddTableCells(tbl, I, "StepLabel", "TableBodyStyle", sLabel, sData)

                End If

                If udtSumDetails.ShoulderHeight = True Then
                    row5 = tbl.Rows.InsertAfter(I)
                    I = I + 1

                    sLabel = "Shoulder Height:"
                    sData = RoundNum(udtSetting.ShoulderHeight * udtGlobal.dUnits).ToString
                    AddTableCells(tbl, I, "StepLabel", "TableBodyStyle", sLabel, sData)

                End If

                If udtSumDetails.ShoulderLength = True Then

                    row5 = tbl.Rows.InsertAfter(I)
                    I = I + 1

                    sLabel = "Shoulder Length:"
                    sData = RoundNum(udtSetting.ShoulderLength * udtGlobal.dUnits).ToString
                    AddTableCells(tbl, I, "StepLabel", "TableBodyStyle", sLabel, sData)

                End If

                If udtSumDetails.ShoulderPoint = True Then
                    row5 = tbl.Rows.InsertAfter(I)
                    I = I + 1

                    sLabel = "Shoulder Point:"
                    sData = RoundNum(udtSetting.ShoulderPoint * udtGlobal.dUnits).ToString
                    AddTableCells(tbl, I, "StepLabel", "TableBodyStyle", sLabel, sData)

                End If


                ' The Raise Waistline row shows the RaiseWaist setting scaled by dUnits like the
                ' other lengths.
                If udtSumDetails.RaiseWaist = True Then
                    row5 = tbl.Rows.InsertAfter(I)
                    I = I + 1

                    sLabel = "Raise Waistline:"
                    sData = RoundNum(udtSetting.RaiseWaist * udtGlobal.dUnits).ToString
                    AddTableCells(tbl, I, "StepLabel", "TableBodyStyle", sLabel, sData)

                End If

                If udtSumDetails.Button = True Then
                    row5 = tbl.Rows.InsertAfter(I)
                    I = I + 1

                    sLabel = "Button Size:"
                    sData = RoundNum(udtSetting.ButtonWidth * udtGlobal.dUnits).ToString
                    AddTableCells(tbl, I, "StepLabel", "TableBodyStyle", sLabel, sData)

                End If

                ' No flag is involved here. The Zipper Type row appears for front closure code 3
                ' or 5, or back closure code 1, and its text comes from GetZipperType.
                If udtStyle.UClosure = 3 Or udtStyle.UClosure = 5 Or udtStyle.BClosure = 1 Then

                    row5 = tbl.Rows.InsertAfter(I)
                    I = I + 1

                    sLabel = "Zipper Type:"
                    sData = GetZipperType()
                    AddTableCells(tbl, I, "StepLabel", "TableBodyStyle", sLabel, sData)

                End If

                If udtSumDetails.StrapWidth = True Then
                    row5 = tbl.Rows.InsertAfter(I)
                    I = I + 1

                    sLabel = "Strap Width:"
                    sData = RoundNum(udtSetting.StrapWidth * udtGlobal.dUnits).ToString
                    AddTableCells(tbl, I, "StepLabel", "TableBodyStyle", sLabel, sData)

                End If

                ' The dart override, cup adjustment and dart point rows each use their own flag
                ' and field, and they always appear in this order.
                If udtSumDetails.DartOverride = True Then
                    row5 = tbl.Rows.InsertAfter(I)
                    I = I + 1

                    sLabel = "Dart Override:"
                    sData = RoundNum(udtSetting.DartOverride * udtGlobal.dUnits).ToString
                    AddTableCells(tbl, I, "StepLabel", "TableBodyStyle", sLabel, sData)

                End If

                If udtSumDetails.BustCupAdj = True Then
                    row5 = tbl.Rows.InsertAfter(I)
                    I = I + 1

                    sLabel = "Bust Cup Adjustment:"
                    sData = RoundNum(udtSetting.BustCupAdj * udtGlobal.dUnits).ToString
                    AddTableCells(tbl, I, "StepLabel", "TableBodyStyle", sLabel, sData)

                End If

                If udtSumDetails.DartPtVert = True Then
                    row5 = tbl.Rows.InsertAfter(I)
                    I = I + 1

                    sLabel = "Dart Pt Vertical:"
                    sData = RoundNum(udtSetting.DartPtVert * udtGlobal.dUnits).ToString
                    AddTableCells(tbl, I, "StepLabel", "TableBodyStyle", sLabel, sData)

                End If

                If udtSumDetails.DartPtHorz = True Then
                    row5 = tbl.Rows.InsertAfter(I)
                    I = I + 1

                    sLabel = "Dart Pt Horizontal:"
                    sData = RoundNum(udtSetting.DartPtHorz * udtGlobal.dUnits).ToString
                    AddTableCells(tbl, I, "StepLabel", "TableBodyStyle", sLabel, sData)

                End If


                ' The flag is named FUDartLength but the value comes from UFDartLength. These are
                ' two separate members of two different records.
                If udtSumDetails.FUDartLength = True Then
                    row5 = tbl.Rows.InsertAfter(I)
                    I = I + 1

                    sLabel = "Front Dart Length:"
                    sData = RoundNum(udtSetting.UFDartLength * udtGlobal.dUnits).ToString
                    AddTableCells(tbl, I, "StepLabel", "TableBodyStyle", sLabel, sData)

                End If


                If udtSumDetails.BShoulderDartLen = True Then
                    row5 = tbl.Rows.InsertAfter(I)
                    I = I + 1

                    sLabel = "Back Dart Length:"
                    sData = RoundNum(udtSetting.BShoulderDartLength * udtGlobal.dUnits).ToString
                    AddTableCells(tbl, I, "StepLabel", "TableBodyStyle", sLabel, sData)

                End If


                ' For garment type 20, the Length row appears only for the listed tunic and kaftan
                ' styles, and only when SkirtLength is set. Any other garment type shows it
                ' whenever the SkirtLength flag is set.
                Select Case giGarmentType
                    Case 20
                        Select Case udtStyleText.UStyle
                            Case "Kaftan 1", "Kaftan 2", "Kaftan Asymmetrical", "Kaftan One Shoulder", "Kameez Tunic", "Kurti"

                                If udtSumDetails.SkirtLength = True Then
                                    row5 = tbl.Rows.InsertAfter(I)
                                    I = I + 1

                                    sLabel = "Length:"
                                    ' Length adds the Cb measurement to FinLength before scaling,
                                    ' and CInt makes it whole. For example, Cb 16 and FinLength 20
                                    ' with dUnits 1 give 36.
                                    sData = CInt((udtMeas.Cb + udtSetting.FinLength) * udtGlobal.dUnits).ToString
                                    AddTableCells(tbl, I, "StepLabel", "TableBodyStyle", sLabel, sData)

                                End If
                        End Select

                    ' Every garment type except 20 takes this branch, and the row is the same as
                    ' the one in the type-20 case.
                    Case Else
                        If udtSumDetails.SkirtLength = True Then
                            row5 = tbl.Rows.InsertAfter(I)
                            I = I + 1

                            sLabel = "Length:"
                            sData = CInt((udtMeas.Cb + udtSetting.FinLength) * udtGlobal.dUnits).ToString
                            AddTableCells(tbl, I, "StepLabel", "TableBodyStyle", sLabel, sData)

                        End If
                End Select

                If udtSumDetails.SkirtGathers = True Then
                    row5 = tbl.Rows.InsertAfter(I)
                    I = I + 1

                    sLabel = "Skirt Gathers:"
                    sData = RoundNum(udtSetting.SkirtGathers * udtGlobal.dUnits).ToString
                    AddTableCells(tbl, I, "StepLabel", "TableBodyStyle", sLabel, sData)

                End If

                If udtSumDetails.Flare = True Then
                    row5 = tbl.Rows.InsertAfter(I)
                    I = I + 1

                    ' Hemline Flare uses CInt, so it shows a whole number, with halves rounded to
                    ' even. A HemFlare of 2.5 with dUnits 1 gives 2.
                    sLabel = "Hemline Flare:"
                    sData = CInt(udtSetting.HemFlare * udtGlobal.dUnits).ToString
                    AddTableCells(tbl, I, "StepLabel", "TableBodyStyle", sLabel, sData)

                End If

                If udtSumDetails.HipDepth = True Then
                    row5 = tbl.Rows.InsertAfter(I)
                    I = I + 1

                    sLabel = "Hip Depth:"
                    sData = RoundNum(udtSetting.HipDepth * udtGlobal.dUnits).ToString
                    AddTableCells(tbl, I, "StepLabel", "TableBodyStyle", sLabel, sData)

                End If

                If udtSumDetails.LYokeDepth = True Then
                    row5 = tbl.Rows.InsertAfter(I)
                    I = I + 1

                    sLabel = "Skirt Yoke Depth:"
                    sData = RoundNum(udtSetting.LYokeDepth * udtGlobal.dUnits).ToString
                    AddTableCells(tbl, I, "StepLabel", "TableBodyStyle", sLabel, sData)

                End If

                If udtSumDetails.PleatWidth = True Then

                    row5 = tbl.Rows.InsertAfter(I)
                    I = I + 1

                    sLabel = "Pleat Width:"
                    sData = RoundNum(udtSetting.PleatWidth * udtGlobal.dUnits).ToString
                    AddTableCells(tbl, I, "StepLabel", "TableBodyStyle", sLabel, sData)

                End If

                If udtSumDetails.RuffleGathers = True Then

                    row5 = tbl.Rows.InsertAfter(I)
                    I = I + 1

                    sLabel = "Ruffle Gathers:"
                    sData = RoundNum(udtSetting.RuffleGathers * udtGlobal.dUnits).ToString
                    AddTableCells(tbl, I, "StepLabel", "TableBodyStyle", sLabel, sData)

                End If


                If udtSumDetails.RuffleWidth = True Then

                    row5 = tbl.Rows.InsertAfter(I)
                    I = I + 1

                    sLabel = "Ruffle Width:"
                    sData = RoundNum(udtSetting.RuffleWidth * udtGlobal.dUnits).ToString
                    AddTableCells(tbl, I, "StepLabel", "TableBodyStyle", sLabel, sData)

                End If

                ' The godet height and width rows are gated separately, so either one can appear
                ' alone.
                If udtSumDetails.GodetHeight = True Then
                    row5 = tbl.Rows.InsertAfter(I)
                    I = I + 1

                    sLabel = "Godet Height"
                    sData = RoundNum(udtSetting.GodetHeight * udtGlobal.dUnits).ToString
                    AddTableCells(tbl, I, "StepLabel", "TableBodyStyle", sLabel, sData)

                End If

                If udtSumDetails.GodetWidth = True Then

                    row5 = tbl.Rows.InsertAfter(I)
                    I = I + 1

                    sLabel = "Godet Width"
                    sData = RoundNum(udtSetting.GodetWidth * udtGlobal.dUnits).ToString
                    AddTableCells(tbl, I, "StepLabel", "TableBodyStyle", sLabel, sData)

                End If

                If udtSumDetails.TrainLength = True Then

                    row5 = tbl.Rows.InsertAfter(I)
                    I = I + 1

                    ' Train Length is made whole with CInt, like Length and Hemline Flare, rather
                    ' than going through RoundNum.
                    sLabel = "Train Length:"
                    sData = CInt(udtSetting.TrainLength * udtGlobal.dUnits).ToString
                    AddTableCells(tbl, I, "StepLabel", "TableBodyStyle", sLabel, sData)

                End If

                ' Once every optional row is inserted, the whole table is styled in one update
                ' batch.
                With tbl
                    .BeginUpdate()
                    iTtlRows = I
                    For I = 0 To iTtlRows
                        For j = 0 To iTtlColumns
                            TableCell = tbl.Rows(I).Cells(j)
                            ' Every cell gets the same settings, however many optional rows were
                            ' added.
                            SetTableCells(TableCell, 0.3, White)
                            ChangeCellLineStyle(TableCell, 0)
                        Next
                    Next
                    .EndUpdate()
                End With
            End With
        Catch ex As Exception
            Dim str As String = MethodBase.GetCurrentMethod().Name
            ' A failure is reported through GeneralError with this procedure's name. The partly
            ' filled table stays in the document.
            GeneralError(str, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Appends the numeric settings table for the PMB06 skirt block. Seam Allowance is always row
    ''' 0. Each further row depends on its own udtSumDetails flag, except Zipper Type, which depends
    ''' on closure codes. The flagged rows cover facings and hem, ease, buttons, gathers, length,
    ''' flare, godets, skirt darts and their positions, waistband, pleats, yoke, train, waist drops,
    ''' side seam movement, waist circumference, hip depth and ruffles. Most values are a udtSetting
    ''' field times udtGlobal.dUnits passed through RoundNum. Length, flare and train use CInt
    ''' instead, and the pleat count is shown as it is.
    ''' </summary>
    Friend Sub PMB06SettingsTable()
        Dim TableCell As DevExpress.XtraRichEdit.API.Native.TableCell = Nothing
        Dim tbl As DevExpress.XtraRichEdit.API.Native.Table

        Dim iTtlColumns As Integer = 1
        Dim iTtlRows As Integer
        Dim I As Integer
        Dim j As Integer
        Try

            With doc
                ' Read before Create. The table is appended at the document end, so this count is
                ' its index in the zero-based Tables collection.
                Dim tableInx As Integer = .Tables.Count
                tbl = .Tables.Create(.Range.End, 1, 1)

                ' Adding the second cell while there is one row gives the two-column layout that
                ' the format loop relies on for every row.
                tbl.Rows(0).Cells.Append()
                tbl = .Tables(tableInx)

                SetColumnWidth(tbl, 4)

                sLabel = "Seam Allowance:"
                sData = GetSeamsByUnits()
                AddTableCells(tbl, I, "StepLabel", "TableBodyStyle", sLabel, sData)

                Dim row5 As TableRow
                If udtSumDetails.Facings = True Then
                    row5 = tbl.Rows.InsertAfter(I)
                    I = I + 1

                    sLabel = "Facing Width:"
                    sData = RoundNum(udtSetting.FacingWidth * udtGlobal.dUnits).ToString
                    AddTableCells(tbl, I, "StepLabel", "TableBodyStyle", sLabel, sData)
                End If

                If udtSumDetails.HemWidth = True Then
                    row5 = tbl.Rows.InsertAfter(I)
                    I = I + 1

                    sLabel = "Hem Width:"
                    sData = RoundNum(udtSetting.HemWidth * udtGlobal.dUnits).ToString
                    AddTableCells(tbl, I, "StepLabel", "TableBodyStyle", sLabel, sData)

                End If


                If udtSumDetails.WaistEase = True Then
                    row5 = tbl.Rows.InsertAfter(I)
                    I = I + 1

                    sLabel = "Waist Ease:"
                    sData = RoundNum(udtSetting.WaistEase * udtGlobal.dUnits).ToString
                    AddTableCells(tbl, I, "StepLabel", "TableBodyStyle", sLabel, sData)

                End If


                If udtSumDetails.HipEase = True Then
                    row5 = tbl.Rows.InsertAfter(I)
                    I = I + 1

                    sLabel = "Hip Ease:"
                    sData = RoundNum(udtSetting.HipEase * udtGlobal.dUnits).ToString
                    AddTableCells(tbl, I, "StepLabel", "TableBodyStyle", sLabel, sData)

                End If

                If udtSumDetails.Button = True Then
                    row5 = tbl.Rows.InsertAfter(I)
                    I = I + 1

                    sLabel = "Button Size:"
                    sData = RoundNum(udtSetting.ButtonWidth * udtGlobal.dUnits).ToString
                    AddTableCells(tbl, I, "StepLabel", "TableBodyStyle", sLabel, sData)

                End If

                ' The Zipper Type row tests the upper closure code for 3 or 5 and the back closure
                ' code for 1. This is the same test the PMB05 settings table uses, even in this
                ' skirt table.
                If udtStyle.UClosure = 3 Or udtStyle.UClosure = 5 Or udtStyle.BClosure = 1 Then

                    row5 = tbl.Rows.InsertAfter(I)
                    I = I + 1

                    sLabel = "Zipper Type:"
                    sData = GetZipperType()
                    AddTableCells(tbl, I, "StepLabel", "TableBodyStyle", sLabel, sData)

                End If

                If udtSumDetails.SkirtGathers = True Then
                    row5 = tbl.Rows.InsertAfter(I)
                    I = I + 1

                    sLabel = "Skirt Gathers:"
                    sData = RoundNum(udtSetting.SkirtGathers * udtGlobal.dUnits).ToString
                    AddTableCells(tbl, I, "StepLabel", "TableBodyStyle", sLabel, sData)

                End If

                If udtSumDetails.SkirtLength = True Then
                    row5 = tbl.Rows.InsertAfter(I)
                    I = I + 1

                    sLabel = "Length:"
                    ' Length here is FinLength alone, with no Cb measurement added as in the PMB05
                    ' settings. FinLength 25 with dUnits 1 gives 25.
                    sData = CInt(udtSetting.FinLength * udtGlobal.dUnits).ToString
                    AddTableCells(tbl, I, "StepLabel", "TableBodyStyle", sLabel, sData)

                End If

                If udtSumDetails.Flare = True Then
                    row5 = tbl.Rows.InsertAfter(I)
                    I = I + 1

                    sLabel = "Hemline Flare:"
                    sData = CInt(udtSetting.HemFlare * udtGlobal.dUnits).ToString
                    AddTableCells(tbl, I, "StepLabel", "TableBodyStyle", sLabel, sData)

                End If

                If udtSumDetails.GodetHeight = True Then
                    row5 = tbl.Rows.InsertAfter(I)
                    I = I + 1

                    sLabel = "Godet Height"
                    sData = RoundNum(udtSetting.GodetHeight * udtGlobal.dUnits).ToString
                    AddTableCells(tbl, I, "StepLabel", "TableBodyStyle", sLabel, sData)

                End If

                If udtSumDetails.GodetWidth = True Then

                    row5 = tbl.Rows.InsertAfter(I)
                    I = I + 1

                    sLabel = "Godet Width"
                    sData = RoundNum(udtSetting.GodetWidth * udtGlobal.dUnits).ToString
                    AddTableCells(tbl, I, "StepLabel", "TableBodyStyle", sLabel, sData)

                End If

                ' The front and back dart length rows read the skirt dart settings LFDartLength
                ' and LBDartLength, not the bodice dart fields.
                If udtSumDetails.FLDartLength = True Then

                    row5 = tbl.Rows.InsertAfter(I)
                    I = I + 1

                    sLabel = "Front Dart Length:"
                    sData = RoundNum(udtSetting.LFDartLength * udtGlobal.dUnits).ToString
                    AddTableCells(tbl, I, "StepLabel", "TableBodyStyle", sLabel, sData)

                End If

                If udtSumDetails.BLDartLength = True Then

                    row5 = tbl.Rows.InsertAfter(I)
                    I = I + 1

                    sLabel = "Back Dart Length:"
                    sData = RoundNum(udtSetting.LBDartLength * udtGlobal.dUnits).ToString
                    AddTableCells(tbl, I, "StepLabel", "TableBodyStyle", sLabel, sData)

                End If

                ' The dart position rows follow the same flag and dUnits pattern, front first and
                ' then back.
                If udtSumDetails.FDartPosition = True Then

                    row5 = tbl.Rows.InsertAfter(I)
                    I = I + 1

                    sLabel = "Front Dart Position:"
                    sData = RoundNum(udtSetting.FDartPosition * udtGlobal.dUnits).ToString
                    AddTableCells(tbl, I, "StepLabel", "TableBodyStyle", sLabel, sData)

                End If


                If udtSumDetails.BDartPosition = True Then

                    row5 = tbl.Rows.InsertAfter(I)
                    I = I + 1

                    sLabel = "Back Dart Position:"
                    sData = RoundNum(udtSetting.BDartPosition * udtGlobal.dUnits).ToString
                    AddTableCells(tbl, I, "StepLabel", "TableBodyStyle", sLabel, sData)

                End If

                If udtSumDetails.Waistband = True Then
                    row5 = tbl.Rows.InsertAfter(I)
                    I = I + 1

                    sLabel = "Waistline Width:"
                    sData = RoundNum(udtSetting.WaistbandWidth * udtGlobal.dUnits).ToString
                    AddTableCells(tbl, I, "StepLabel", "TableBodyStyle", sLabel, sData)

                End If

                If udtSumDetails.PleatWidth = True Then
                    row5 = tbl.Rows.InsertAfter(I)
                    I = I + 1

                    sLabel = "Pleat Width:"
                    sData = RoundNum(udtSetting.PleatWidth * udtGlobal.dUnits).ToString
                    AddTableCells(tbl, I, "StepLabel", "TableBodyStyle", sLabel, sData)
                End If

                If udtSumDetails.NumPleats = True Then
                    row5 = tbl.Rows.InsertAfter(I)
                    I = I + 1

                    sLabel = "Number of Pleats:"
                    ' The pleat count comes from udtStyle and is shown without dUnits scaling or
                    ' rounding, so 6 shows as 6.
                    sData = udtStyle.NumPleats.ToString
                    AddTableCells(tbl, I, "StepLabel", "TableBodyStyle", sLabel, sData)
                End If

                If udtSumDetails.LYokeDepth = True Then
                    row5 = tbl.Rows.InsertAfter(I)
                    I = I + 1

                    sLabel = "Skirt Yoke Depth:"
                    sData = RoundNum(udtSetting.LYokeDepth * udtGlobal.dUnits).ToString
                    AddTableCells(tbl, I, "StepLabel", "TableBodyStyle", sLabel, sData)

                End If

                If udtSumDetails.TrainLength = True Then

                    row5 = tbl.Rows.InsertAfter(I)
                    I = I + 1

                    sLabel = "Train Length:"
                    sData = CInt(udtSetting.TrainLength * udtGlobal.dUnits).ToString
                    AddTableCells(tbl, I, "StepLabel", "TableBodyStyle", sLabel, sData)

                End If

                ' The centre front, centre back and side seam waist drops each have their own
                ' flag. When all three are set, they appear in that order.
                If udtSumDetails.CfDrop = True Then

                    row5 = tbl.Rows.InsertAfter(I)
                    I = I + 1

                    sLabel = "Cf Waist Drop:"
                    sData = RoundNum(udtSetting.CfDrop * udtGlobal.dUnits).ToString
                    AddTableCells(tbl, I, "StepLabel", "TableBodyStyle", sLabel, sData)

                End If

                If udtSumDetails.CbDrop = True Then

                    row5 = tbl.Rows.InsertAfter(I)
                    I = I + 1

                    sLabel = "Cb Waist Drop:"
                    sData = RoundNum(udtSetting.CbDrop * udtGlobal.dUnits).ToString
                    AddTableCells(tbl, I, "StepLabel", "TableBodyStyle", sLabel, sData)

                End If

                If udtSumDetails.SsDrop = True Then

                    row5 = tbl.Rows.InsertAfter(I)
                    I = I + 1

                    sLabel = "Sideseam Waist Drop:"
                    sData = RoundNum(udtSetting.SsDrop * udtGlobal.dUnits).ToString
                    AddTableCells(tbl, I, "StepLabel", "TableBodyStyle", sLabel, sData)

                End If

                If udtSumDetails.SsMove = True Then

                    row5 = tbl.Rows.InsertAfter(I)
                    I = I + 1

                    sLabel = "Sideseam Movement:"
                    ' The Sideseam Movement row reads udtSetting.SSMove, while the flag that gates
                    ' it is udtSumDetails.SsMove.
                    sData = RoundNum(udtSetting.SSMove * udtGlobal.dUnits).ToString
                    AddTableCells(tbl, I, "StepLabel", "TableBodyStyle", sLabel, sData)

                End If

                If udtSumDetails.LowWaist = True Then

                    row5 = tbl.Rows.InsertAfter(I)
                    I = I + 1

                    ' The Waist Circumference label shows the LowWaist setting.
                    sLabel = "Waist Circumference:"
                    sData = RoundNum(udtSetting.LowWaist * udtGlobal.dUnits).ToString
                    AddTableCells(tbl, I, "StepLabel", "TableBodyStyle", sLabel, sData)

                End If

                If udtSumDetails.HipDepth = True Then
                    row5 = tbl.Rows.InsertAfter(I)
                    I = I + 1

                    sLabel = "Hip Depth:"
                    sData = RoundNum(udtSetting.HipDepth * udtGlobal.dUnits).ToString
                    AddTableCells(tbl, I, "StepLabel", "TableBodyStyle", sLabel, sData)

                End If

                If udtSumDetails.RuffleGathers = True Then

                    row5 = tbl.Rows.InsertAfter(I)
                    I = I + 1

                    sLabel = "Ruffle Gathers:"
                    sData = RoundNum(udtSetting.RuffleGathers * udtGlobal.dUnits).ToString
                    AddTableCells(tbl, I, "StepLabel", "TableBodyStyle", sLabel, sData)

                End If


                If udtSumDetails.RuffleWidth = True Then

                    row5 = tbl.Rows.InsertAfter(I)
                    I = I + 1

                    sLabel = "Ruffle Width:"
                    sData = RoundNum(udtSetting.RuffleWidth * udtGlobal.dUnits).ToString
                    AddTableCells(tbl, I, "StepLabel", "TableBodyStyle", sLabel, sData)

                End If


                ' Once all rows are in, the table is styled in a single update batch.
                With tbl
                    .BeginUpdate()
                    ' The loop bound is the last-row index, so a table of Seam Allowance plus
                    ' three flagged rows ends at I = 3 and has eight cells styled.
                    iTtlRows = I
                    For I = 0 To iTtlRows
                        For j = 0 To iTtlColumns
                            TableCell = tbl.Rows(I).Cells(j)
                            ' Every cell is given the same settings, whatever flags decided the
                            ' rows.
                            SetTableCells(TableCell, 0.3, White)
                            ChangeCellLineStyle(TableCell, 0)
                        Next
                    Next
                    .EndUpdate()
                End With
            End With
        Catch ex As Exception
            Dim str As String = MethodBase.GetCurrentMethod().Name
            ' Errors go to GeneralError with the reflected procedure name, and the rows already
            ' added stay in doc.
            GeneralError(str, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Appends the numeric settings table for the PMB08 block. It combines bodice settings (ease
    ''' including crotch, neckline, side points, armhole, shoulder, buttons, zipper, waist yoke,
    ''' straps and darts) with skirt settings (length, gathers, flare and flare depth, hip depth,
    ''' waistband and hemline ruffles). Seam Allowance is always row 0. Every other row except
    ''' Zipper Type is gated by its udtSumDetails flag. For the listed kaftan and tunic styles, a
    ''' Length row that includes the Cb measurement comes before the plain Skirt Length row.
    ''' </summary>
    Friend Sub PMB08SettingsTable()
        Dim TableCell As DevExpress.XtraRichEdit.API.Native.TableCell = Nothing
        Dim tbl As DevExpress.XtraRichEdit.API.Native.Table

        Dim iTtlColumns As Integer = 1
        Dim iTtlRows As Integer
        Dim I As Integer
        Dim j As Integer
        Try

            With doc
                ' Read before Create. The new table is appended last, so this is its index in
                ' Tables.
                Dim tableInx As Integer = .Tables.Count
                tbl = .Tables.Create(.Range.End, 1, 1)

                ' The second cell added to row 0 sets up the two columns that the format loop
                ' reads on every row.
                tbl.Rows(0).Cells.Append()
                tbl = .Tables(tableInx)

                SetColumnWidth(tbl, 4)

                sLabel = "Seam Allowance:"
                sData = GetSeamsByUnits()
                ' Seam Allowance is written into the row Create made, with no insert, so the table
                ' always has at least this one row.
                AddTableCells(tbl, I, "StepLabel", "TableBodyStyle", sLabel, sData)

                Dim row5 As TableRow

                If udtSumDetails.Facings = True Then
                    row5 = tbl.Rows.InsertAfter(I)
                    I = I + 1

                    sLabel = "Facing Width:"
                    sData = RoundNum(udtSetting.FacingWidth * udtGlobal.dUnits).ToString
                    AddTableCells(tbl, I, "StepLabel", "TableBodyStyle", sLabel, sData)
                End If

                If udtSumDetails.HemWidth = True Then
                    row5 = tbl.Rows.InsertAfter(I)
                    I = I + 1

                    sLabel = "Hem Width:"
                    sData = RoundNum(udtSetting.HemWidth * udtGlobal.dUnits).ToString
                    AddTableCells(tbl, I, "StepLabel", "TableBodyStyle", sLabel, sData)

                End If

                If udtSumDetails.ChestEase = True Then
                    row5 = tbl.Rows.InsertAfter(I)
                    I = I + 1

                    sLabel = "Chest Ease:"
                    sData = RoundNum(udtSetting.ChestEase * udtGlobal.dUnits).ToString
                    AddTableCells(tbl, I, "StepLabel", "TableBodyStyle", sLabel, sData)

                End If

                If udtSumDetails.WaistEase = True Then
                    row5 = tbl.Rows.InsertAfter(I)
                    I = I + 1

                    sLabel = "Waist Ease:"
                    sData = RoundNum(udtSetting.WaistEase * udtGlobal.dUnits).ToString
                    AddTableCells(tbl, I, "StepLabel", "TableBodyStyle", sLabel, sData)

                End If
                If udtSumDetails.HipEase = True Then
                    row5 = tbl.Rows.InsertAfter(I)
                    I = I + 1

                    sLabel = "Hip Ease:"
                    sData = RoundNum(udtSetting.HipEase * udtGlobal.dUnits).ToString
                    AddTableCells(tbl, I, "StepLabel", "TableBodyStyle", sLabel, sData)

                End If
                ' This block includes a crotch ease row, which the PMB05 settings table does not
                ' have.
                If udtSumDetails.CrotchEase = True Then
                    row5 = tbl.Rows.InsertAfter(I)
                    I = I + 1

                    sLabel = "Crotch Ease:"
                    sData = RoundNum(udtSetting.CrotchEase * udtGlobal.dUnits).ToString
                    AddTableCells(tbl, I, "StepLabel", "TableBodyStyle", sLabel, sData)

                End If

                If udtSumDetails.FNeckDepth = True Then
                    row5 = tbl.Rows.InsertAfter(I)
                    I = I + 1

                    sLabel = "Front Neckline Depth:"
                    sData = RoundNum(udtSetting.FNeckDepth * udtGlobal.dUnits).ToString
                    AddTableCells(tbl, I, "StepLabel", "TableBodyStyle", sLabel, sData)

                End If

                If udtSumDetails.BNeckDepth = True Then
                    row5 = tbl.Rows.InsertAfter(I)
                    I = I + 1

                    sLabel = "Back Neckline Depth:"
                    sData = RoundNum(udtSetting.BNeckDepth * udtGlobal.dUnits).ToString
                    AddTableCells(tbl, I, "StepLabel", "TableBodyStyle", sLabel, sData)

                End If

                If udtSumDetails.NeckPoint = True Then
                    row5 = tbl.Rows.InsertAfter(I)
                    I = I + 1

                    sLabel = "Neckline Point:"
                    sData = RoundNum(udtSetting.NeckPoint * udtGlobal.dUnits).ToString
                    AddTableCells(tbl, I, "StepLabel", "TableBodyStyle", sLabel, sData)

                End If

                If udtSumDetails.NeckWidth = True Then
                    row5 = tbl.Rows.InsertAfter(I)
                    I = I + 1

                    sLabel = "Neckline Width:"
                    sData = RoundNum(udtSetting.NeckWidth * udtGlobal.dUnits).ToString
                    AddTableCells(tbl, I, "StepLabel", "TableBodyStyle", sLabel, sData)

                End If

                If udtSumDetails.NeckSplit = True Then
                    row5 = tbl.Rows.InsertAfter(I)
                    I = I + 1

                    sLabel = "Neckline Split:"
                    sData = RoundNum(udtSetting.NeckSplit * udtGlobal.dUnits).ToString
                    AddTableCells(tbl, I, "StepLabel", "TableBodyStyle", sLabel, sData)

                End If

                If udtSumDetails.SideArmPoint = True Then
                    row5 = tbl.Rows.InsertAfter(I)
                    I = I + 1

                    sLabel = "Side/Arm Point:"
                    sData = RoundNum(udtSetting.SideArmPoint * udtGlobal.dUnits).ToString
                    AddTableCells(tbl, I, "StepLabel", "TableBodyStyle", sLabel, sData)

                End If

                If udtSumDetails.SideWaistPoint = True Then
                    row5 = tbl.Rows.InsertAfter(I)
                    I = I + 1

                    sLabel = "Side/Waist Point:"
                    sData = RoundNum(udtSetting.SideWaistPoint * udtGlobal.dUnits).ToString
                    AddTableCells(tbl, I, "StepLabel", "TableBodyStyle", sLabel, sData)

                End If

                If udtSumDetails.SideHipPoint = True Then
                    row5 = tbl.Rows.InsertAfter(I)
                    I = I + 1

                    sLabel = "Side/Hip Point:"
                    sData = RoundNum(udtSetting.SideHipPoint * udtGlobal.dUnits).ToString
                    AddTableCells(tbl, I, "StepLabel", "TableBodyStyle", sLabel, sData)

                End If

                If udtSumDetails.Armhole = True Then
                    row5 = tbl.Rows.InsertAfter(I)
                    I = I + 1

                    ' As in the PMB05 settings table, the Armhole Depth row reads ArmDropSetting.
                    sLabel = "Armhole Depth:"
                    sData = RoundNum(udtSetting.ArmDropSetting * udtGlobal.dUnits).ToString
                    AddTableCells(tbl, I, "StepLabel", "TableBodyStyle", sLabel, sData)
                End If

                If udtSumDetails.RaiseWaist = True Then
                    row5 = tbl.Rows.InsertAfter(I)
                    I = I + 1

                    sLabel = "Raise Waistline:"
                    sData = RoundNum(udtSetting.RaiseWaist * udtGlobal.dUnits).ToString
                    AddTableCells(tbl, I, "StepLabel", "TableBodyStyle", sLabel, sData)

                End If

                If udtSumDetails.ShoulderHeight = True Then
                    row5 = tbl.Rows.InsertAfter(I)
                    I = I + 1

                    sLabel = "Shoulder Height:"
                    sData = RoundNum(udtSetting.ShoulderHeight * udtGlobal.dUnits).ToString
                    AddTableCells(tbl, I, "StepLabel", "TableBodyStyle", sLabel, sData)

                End If

                If udtSumDetails.ShoulderLength = True Then

                    row5 = tbl.Rows.InsertAfter(I)
                    I = I + 1

                    sLabel = "Shoulder Length:"
                    sData = RoundNum(udtSetting.ShoulderLength * udtGlobal.dUnits).ToString
                    AddTableCells(tbl, I, "StepLabel", "TableBodyStyle", sLabel, sData)

                End If

                If udtSumDetails.ShoulderPoint = True Then
                    row5 = tbl.Rows.InsertAfter(I)
                    I = I + 1

                    sLabel = "Shoulder Point:"
                    sData = RoundNum(udtSetting.ShoulderPoint * udtGlobal.dUnits).ToString
                    AddTableCells(tbl, I, "StepLabel", "TableBodyStyle", sLabel, sData)

                End If

                If udtSumDetails.Button = True Then
                    row5 = tbl.Rows.InsertAfter(I)
                    I = I + 1

                    sLabel = "Button Size:"
                    sData = RoundNum(udtSetting.ButtonWidth * udtGlobal.dUnits).ToString
                    AddTableCells(tbl, I, "StepLabel", "TableBodyStyle", sLabel, sData)

                End If

                ' The Zipper Type row appears for upper closure code 3 or 5, or back closure code
                ' 1, and does not depend on any flag.
                If udtStyle.UClosure = 3 Or udtStyle.UClosure = 5 Or udtStyle.BClosure = 1 Then

                    row5 = tbl.Rows.InsertAfter(I)
                    I = I + 1

                    sLabel = "Zipper Type:"
                    sData = GetZipperType()
                    AddTableCells(tbl, I, "StepLabel", "TableBodyStyle", sLabel, sData)

                End If

                If udtSumDetails.BeltWidth = True Then
                    row5 = tbl.Rows.InsertAfter(I)
                    I = I + 1

                    ' The BeltWidth setting is shown under the label Waist Yoke Width.
                    sLabel = "Waist Yoke Width:"
                    sData = RoundNum(udtSetting.BeltWidth * udtGlobal.dUnits).ToString
                    AddTableCells(tbl, I, "StepLabel", "TableBodyStyle", sLabel, sData)

                End If

                If udtSumDetails.StrapWidth = True Then
                    row5 = tbl.Rows.InsertAfter(I)
                    I = I + 1

                    sLabel = "Strap Width:"
                    sData = RoundNum(udtSetting.StrapWidth * udtGlobal.dUnits).ToString
                    AddTableCells(tbl, I, "StepLabel", "TableBodyStyle", sLabel, sData)

                End If

                If udtSumDetails.DartOverride = True Then
                    row5 = tbl.Rows.InsertAfter(I)
                    I = I + 1

                    sLabel = "Dart Override:"
                    sData = RoundNum(udtSetting.DartOverride * udtGlobal.dUnits).ToString
                    AddTableCells(tbl, I, "StepLabel", "TableBodyStyle", sLabel, sData)

                End If

                If udtSumDetails.BustCupAdj = True Then
                    row5 = tbl.Rows.InsertAfter(I)
                    I = I + 1

                    sLabel = "Bust Cup Adjustment:"
                    sData = RoundNum(udtSetting.BustCupAdj * udtGlobal.dUnits).ToString
                    AddTableCells(tbl, I, "StepLabel", "TableBodyStyle", sLabel, sData)

                End If

                If udtSumDetails.DartPtVert = True Then
                    row5 = tbl.Rows.InsertAfter(I)
                    I = I + 1

                    sLabel = "Dart Pt Vertical:"
                    sData = RoundNum(udtSetting.DartPtVert * udtGlobal.dUnits).ToString
                    AddTableCells(tbl, I, "StepLabel", "TableBodyStyle", sLabel, sData)

                End If

                If udtSumDetails.DartPtHorz = True Then
                    row5 = tbl.Rows.InsertAfter(I)
                    I = I + 1

                    sLabel = "Dart Pt Horizontal:"
                    sData = RoundNum(udtSetting.DartPtHorz * udtGlobal.dUnits).ToString
                    AddTableCells(tbl, I, "StepLabel", "TableBodyStyle", sLabel, sData)

                End If


                If udtSumDetails.FUDartLength = True Then
                    row5 = tbl.Rows.InsertAfter(I)
                    I = I + 1

                    sLabel = "Front Dart Length:"
                    ' The front dart length reads UFDartLength under the FUDartLength flag, and
                    ' the back dart length reads BShoulderDartLength.
                    sData = RoundNum(udtSetting.UFDartLength * udtGlobal.dUnits).ToString
                    AddTableCells(tbl, I, "StepLabel", "TableBodyStyle", sLabel, sData)

                End If


                If udtSumDetails.BShoulderDartLen = True Then
                    row5 = tbl.Rows.InsertAfter(I)
                    I = I + 1

                    sLabel = "Back Dart Length:"
                    sData = RoundNum(udtSetting.BShoulderDartLength * udtGlobal.dUnits).ToString
                    AddTableCells(tbl, I, "StepLabel", "TableBodyStyle", sLabel, sData)

                End If


                ' Unlike the PMB05 settings table, this Select does not check giGarmentType. The
                ' listed styles get a Length row made of Cb plus FinLength, made whole by CInt.
                Select Case udtStyleText.UStyle
                    Case "Kaftan 1", "Kaftan 2", "Kaftan Asymmetrical", "Kaftan One Shoulder", "Kameez Tunic", "Kurti"

                        If udtSumDetails.SkirtLength = True Then
                            row5 = tbl.Rows.InsertAfter(I)
                            I = I + 1

                            sLabel = "Length:"
                            sData = CInt((udtMeas.Cb + udtSetting.FinLength) * udtGlobal.dUnits).ToString
                            AddTableCells(tbl, I, "StepLabel", "TableBodyStyle", sLabel, sData)

                        End If
                End Select

                ' This check ignores the style. For the listed styles with SkirtLength set, the
                ' table gets Length and then Skirt Length. With Cb 16, FinLength 20 and dUnits 1,
                ' those two rows read 36 and then 20.
                If udtSumDetails.SkirtLength = True Then
                    row5 = tbl.Rows.InsertAfter(I)
                    I = I + 1

                    sLabel = "Skirt Length:"
                    sData = CInt(udtSetting.FinLength * udtGlobal.dUnits).ToString
                    AddTableCells(tbl, I, "StepLabel", "TableBodyStyle", sLabel, sData)

                End If

                If udtSumDetails.SkirtGathers = True Then
                    row5 = tbl.Rows.InsertAfter(I)
                    I = I + 1

                    sLabel = "Skirt Gathers:"
                    sData = RoundNum(udtSetting.SkirtGathers * udtGlobal.dUnits).ToString
                    AddTableCells(tbl, I, "StepLabel", "TableBodyStyle", sLabel, sData)

                End If

                If udtSumDetails.Flare = True Then
                    row5 = tbl.Rows.InsertAfter(I)
                    I = I + 1

                    sLabel = "Hemline Flare:"
                    ' Hemline Flare uses CInt, so a HemFlare of 3.5 with dUnits 1 shows as 4,
                    ' because halves round to even.
                    sData = CInt(udtSetting.HemFlare * udtGlobal.dUnits).ToString
                    AddTableCells(tbl, I, "StepLabel", "TableBodyStyle", sLabel, sData)

                End If

                ' Flare Depth is a separate flag, so it can appear without the Hemline Flare row.
                If udtSumDetails.FlareDepth = True Then
                    row5 = tbl.Rows.InsertAfter(I)
                    I = I + 1

                    sLabel = "Flare Depth:"
                    sData = RoundNum(udtSetting.FlareDepth * udtGlobal.dUnits).ToString
                    AddTableCells(tbl, I, "StepLabel", "TableBodyStyle", sLabel, sData)

                End If
                If udtSumDetails.HipDepth = True Then
                    row5 = tbl.Rows.InsertAfter(I)
                    I = I + 1

                    sLabel = "Hip Depth:"
                    sData = RoundNum(udtSetting.HipDepth * udtGlobal.dUnits).ToString
                    AddTableCells(tbl, I, "StepLabel", "TableBodyStyle", sLabel, sData)

                End If

                If udtSumDetails.Waistband = True Then
                    row5 = tbl.Rows.InsertAfter(I)
                    I = I + 1

                    sLabel = "Waistline Width:"
                    sData = RoundNum(udtSetting.WaistbandWidth * udtGlobal.dUnits).ToString
                    AddTableCells(tbl, I, "StepLabel", "TableBodyStyle", sLabel, sData)

                End If

                If udtSumDetails.RuffleGathers = True Then

                    row5 = tbl.Rows.InsertAfter(I)
                    I = I + 1

                    ' In this block the ruffle gathers and ruffle width settings are labelled
                    ' Hemline Gathers and Hemline Width.
                    sLabel = "Hemline Gathers:"
                    sData = RoundNum(udtSetting.RuffleGathers * udtGlobal.dUnits).ToString
                    AddTableCells(tbl, I, "StepLabel", "TableBodyStyle", sLabel, sData)

                End If


                If udtSumDetails.RuffleWidth = True Then

                    row5 = tbl.Rows.InsertAfter(I)
                    I = I + 1

                    sLabel = "Hemline Width:"
                    sData = RoundNum(udtSetting.RuffleWidth * udtGlobal.dUnits).ToString
                    AddTableCells(tbl, I, "StepLabel", "TableBodyStyle", sLabel, sData)

                End If

                ' Styling for every row happens inside one BeginUpdate and EndUpdate pair, after
                ' the last row has been inserted.
                With tbl
                    .BeginUpdate()
                    iTtlRows = I
                    For I = 0 To iTtlRows
                        For j = 0 To iTtlColumns
                            TableCell = tbl.Rows(I).Cells(j)
                            ' Every cell gets the same settings, so all rows look alike.
                            SetTableCells(TableCell, 0.3, White)
                            ChangeCellLineStyle(TableCell, 0)
                        Next
                    Next
                    .EndUpdate()
                End With
            End With
        Catch ex As Exception
            Dim str As String = MethodBase.GetCurrentMethod().Name
            ' A failure is reported by procedure name through GeneralError. Rows added before the
            ' failure stay in the document.
            GeneralError(str, ex)
        End Try
    End Sub
End Module
