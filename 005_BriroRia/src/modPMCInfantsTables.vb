' Builds two-column label/value tables at the end of the shared rich-edit document `doc`, one new
' table per routine, covering garment type and style, numeric settings, sleeves, collar, and seams
' and ease. Each routine creates a one-row, one-cell table, appends a second cell, and then grows
' it one row at a time: a row is inserted after the last filled row, RCount is advanced, and
' AddTableCells writes the module-level sLabel and sData into that row. Which rows appear depends
' on the global records udtStyleText, udtStyle and udtSetting and on giGarmentType. Numeric
' settings are multiplied by udtGlobal.dUnits before they are rounded. When all rows exist, every
' cell of rows 0 through RCount is formatted inside a BeginUpdate/EndUpdate pair, and any
' exception is passed to GeneralError with the routine's name.
Imports System.Reflection
Imports DevExpress.Utils
Imports DevExpress.Office.Utils
Imports DevExpress.XtraRichEdit
Imports DevExpress.XtraRichEdit.API.Native
Imports DevExpress.XtraRichEdit.Commands

''' <summary>
''' Each Friend routine appends its own table at doc.Range.End, so the tables appear in the document
''' in the order the callers invoke the routines.
''' </summary>
Module modPMCInfantsTables

    ''' <summary>
    ''' Scratch label text shared by every routine here. It is set just before each AddTableCells
    ''' call, so its value between calls means nothing.
    ''' </summary>
    Private sLabel As String
    ''' <summary>
    ''' Scratch value text, shared like sLabel. Because it is a module field, a branch that assigns
    ''' nothing leaves the previous value in place, as happens below when giGarmentType is not
    ''' matched.
    ''' </summary>
    Private sData As String

    ''' <summary>
    ''' Summary table of garment type and style. For the listed upper-body and dress styles it adds
    ''' neckline, closure, hemline and skirt-style rows. The lapped-shoulder and shoulder-placket
    ''' flags each add a "Yes" row. Every value here is text taken from udtStyleText, so nothing is
    ''' unit-scaled.
    ''' </summary>
    Friend Sub InfantsStylesTable()

        Dim X1 As Table, C1 As TableCell, St As TableRow
        Dim RCount As Integer, r As Integer
        Dim TCount As Integer, i As Integer
        ' NCount = 1 is the last cell index in a row. Create makes one cell and Cells.Append adds
        ' the second, so the formatting loop at the end visits cells 0 and 1.
        Dim NCount As Integer = 1, c As Integer

        Try
            'create new table
            TCount = doc.Tables.Count
            ' RCount is the index of the row being filled. It starts at 0 because Create supplies
            ' one row. Every later row is made by InsertAfter(RCount) followed by RCount += 1, so
            ' RCount always ends as the index of the last row.
            RCount = 0
            ' TCount was read before Create. Because the table is created at doc.Range.End, after
            ' every existing table, TCount equals its zero-based index. For example, with 3
            ' existing tables (indexes 0–2) the new one is doc.Tables(3), and that is how X1 is
            ' fetched again just below.
            X1 = doc.Tables.Create(doc.Range.End, 1, 1)
            C1 = Nothing
            ' Adds the second cell to the only row. The formatting loop reads cells 0 and 1 of
            ' every row, so each row needs both cells.
            X1.Rows(0).Cells.Append()

            'set table mailing address to new table
            X1 = doc.Tables(TCount)

            'set column widths
            SetColumnWidth(X1, 4.0!)

            'garment type
            sLabel = "Garment Type:"

            ' Code 13 sets the value to "Infants" and 14 to "Toddlers". For any other value
            ' nothing is assigned, so the row shows whatever sData held from an earlier call.
            Select Case giGarmentType
                Case 13
                    sData = "Infants"
                Case 14
                    sData = "Toddlers"
            End Select

            ' Row 0 is filled directly, with no insert, because Create already supplied it. Each
            ' later row follows the insert-then-advance order, so RCount points at the new row
            ' before it is written.
            AddTableCells(X1, RCount, "StepLabel", "TableBodyStyle", sLabel, sData)
            St = X1.Rows.InsertAfter(RCount)
            RCount += 1

            'add style to table
            sLabel = "Style:"
            sData = udtStyleText.UStyle
            AddTableCells(X1, RCount, "StepLabel", "TableBodyStyle", sLabel, sData)

            ' Only the styles in this list get neckline, closure and hemline rows. Any other style
            ' leaves the table with its two header rows plus the shoulder-flag rows further down.
            Select Case udtStyleText.UStyle

                Case "Shirt", "Tee Shirt", "Tank", "Raglan", "Kimono", "Sweatshirt", "Vest", "Dress Shirt", "Capelet", "Bunting",
                     "Cape", "Sleeper", "Crawler", "One Piece Dress", "Two Piece Dress", "Yoked Dress", "Sundress", "Drop Waist Dress",
                     "Empire Waist Dress", "Jumper", "Princess", "Tie Top", "Jumpsuit", "Leotard"

                    ' A kimono gets neckline and closure rows only when giGarmentType is 14. With
                    ' any other garment type it goes straight to the hemline row. Every other
                    ' listed style always gets both rows.
                    If udtStyleText.UStyle = "Kimono" Then
                        If giGarmentType = 14 Then
                            St = X1.Rows.InsertAfter(RCount)
                            RCount += 1
                            sLabel = "Front Neckline:"
                            sData = udtStyleText.FNeckline
                            AddTableCells(X1, RCount, "StepLabel", "TableBodyStyle", sLabel, sData)

                            St = X1.Rows.InsertAfter(RCount)
                            RCount += 1
                            sLabel = "Closure:"
                            sData = udtStyleText.UClosure
                            AddTableCells(X1, RCount, "StepLabel", "TableBodyStyle", sLabel, sData)
                        End If

                    Else
                        St = X1.Rows.InsertAfter(RCount)
                        RCount += 1
                        sLabel = "Front Neckline:"
                        sData = udtStyleText.FNeckline
                        AddTableCells(X1, RCount, "StepLabel", "TableBodyStyle", sLabel, sData)

                        St = X1.Rows.InsertAfter(RCount)
                        RCount += 1
                        sLabel = "Closure:"
                        sData = udtStyleText.UClosure
                        AddTableCells(X1, RCount, "StepLabel", "TableBodyStyle", sLabel, sData)

                    End If

                    ' The hemline row is added for every style in the outer list, kimono included,
                    ' after any neckline and closure rows.
                    St = X1.Rows.InsertAfter(RCount)
                    RCount += 1
                    sLabel = "Hemline:"
                    sData = udtStyleText.HemlineTreatment
                    AddTableCells(X1, RCount, "StepLabel", "TableBodyStyle", sLabel, sData)

                    Select Case udtStyleText.UStyle

                        ' Only these four dress styles add the skirt-style row, and its text comes
                        ' from LStyle.
                        Case "Two Piece Dress", "Drop Waist Dress", "Empire Waist Dress", "Yoked Dress"

                            St = X1.Rows.InsertAfter(RCount)
                            RCount += 1
                            sLabel = "Skirt Style:"
                            sData = udtStyleText.LStyle
                            AddTableCells(X1, RCount, "StepLabel", "TableBodyStyle", sLabel, sData)

                    End Select

            End Select

            ' The shoulder flags are checked for every style, not only the listed ones, and each
            ' true flag appends a "Yes" row. For example, a "Skirt" with both flags set ends with
            ' the rows Garment Type, Style, Lapped Shoulder and Shoulder Placket, so RCount is 3.
            If udtStyle.LappedShoulder Then
                St = X1.Rows.InsertAfter(RCount)
                RCount += 1
                sLabel = "Lapped Shoulder:"
                sData = "Yes"
                AddTableCells(X1, RCount, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            If udtStyle.ShoulderPlacket Then
                St = X1.Rows.InsertAfter(RCount)
                RCount += 1
                sLabel = "Shoulder Placket:"
                sData = "Yes"
                AddTableCells(X1, RCount, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            ' Groups the per-cell formatting calls below into one update that ends at EndUpdate.
            X1.BeginUpdate()

            'set table cells
            i = RCount

            ' i = RCount, so the loop covers rows 0 through the last filled row. Each row's two
            ' cells, 0 through NCount, get the same SetTableCells and ChangeCellLineStyle
            ' treatment.
            For r = 0 To i
                For c = 0 To NCount
                    C1 = X1.Rows(r).Cells(c)
                    SetTableCells(C1, 0.3!, Color.White)
                    ChangeCellLineStyle(C1, 0)
                Next c
            Next r

            X1.EndUpdate()

        Catch ex As Exception
            ' The routine name comes from reflection, so the error report names this sub. Any rows
            ' already built stay in the document.
            Dim strProcName As String = MethodBase.GetCurrentMethod.Name
            GeneralError(strProcName, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Settings table for infant garments. It shows numeric pattern settings for the chosen style,
    ''' each scaled by udtGlobal.dUnits and passed through RoundNum, in this order: neckline,
    ''' length, armhole, closure, waistband, lower body, hemline and zipper. A stretch-type row
    ''' always comes last.
    ''' </summary>
    Friend Sub InfantsSettingsTable()

        Dim T1 As Table, C1 As TableCell, St As TableRow
        ' NeckCheck records whether the current row already holds data. Before each optional row,
        ' the code inserts a new row only if NeckCheck is True; otherwise it writes into row 0.
        ' This keeps a table whose first candidate rows are skipped from starting with a blank
        ' row. After a row is written, NeckCheck is set to True.
        Dim RCount As Integer, r As Integer, NeckCheck As Boolean
        Dim TCount As Integer, i As Integer
        Dim NCount As Integer = 1, c As Integer

        Try
            'create new table
            TCount = doc.Tables.Count
            RCount = 0
            T1 = doc.Tables.Create(doc.Range.End, 1, 1)
            C1 = Nothing
            T1.Rows(0).Cells.Append()

            'set table mailing address to new table
            T1 = doc.Tables(TCount)

            'set column widths
            SetColumnWidth(T1, 4.0!)

            Select Case udtStyleText.UStyle

                Case "Shirt", "Tee Shirt", "Tank", "Raglan", "Kimono", "Bunting", "Cape", "Sleeper", "Crawler", "One Piece Dress",
                     "Two Piece Dress", "Yoked Dress"

                    ' FNeckline codes 1, 2, 3, 5 and 6 put the front depth row into row 0. For any
                    ' other code, row 0 is still empty and NeckCheck stays False, so the back
                    ' neckline row lands in row 0 instead.
                    Select Case udtStyle.FNeckline

                        Case 1, 2, 3, 5, 6

                            sLabel = "Front Neckline Depth:"
                            ' Example: FNeckDepth 1.5 with dUnits 2 gives 3 before RoundNum. The
                            ' same multiply-then-round pattern is used for every scaled row in
                            ' this module.
                            sData = RoundNum(udtSetting.FNeckDepth * udtGlobal.dUnits).ToString
                            AddTableCells(T1, RCount, "StepLabel", "TableBodyStyle", sLabel, sData)
                            NeckCheck = True

                    End Select

                    ' This conditional insert places the back depth row after the front depth row,
                    ' or in row 0 when there was no front row.
                    If NeckCheck Then
                        St = T1.Rows.InsertAfter(RCount)
                        RCount += 1
                    End If

                    sLabel = "Back Neckline Depth:"
                    sData = RoundNum(udtSetting.BNeckDepth * udtGlobal.dUnits).ToString
                    AddTableCells(T1, RCount, "StepLabel", "TableBodyStyle", sLabel, sData)

                    ' Neckline width always gets a new row, because the back depth row has just
                    ' filled the current one.
                    St = T1.Rows.InsertAfter(RCount)
                    RCount += 1
                    sLabel = "Neckline Width:"
                    sData = RoundNum(udtSetting.NeckWidth * udtGlobal.dUnits).ToString
                    AddTableCells(T1, RCount, "StepLabel", "TableBodyStyle", sLabel, sData)

                    ' From here on NeckCheck is True for every style in this branch, so the
                    ' remaining rows in the branch always insert.
                    NeckCheck = True

                    Select Case udtStyleText.UStyle

                        ' Among this branch's styles, Sleeper and Crawler get no style length row.
                        ' The empty case leaves the table untouched.
                        Case "Jumpsuit", "Sleeper", "Leotard", "Crawler"

                        Case Else

                            If NeckCheck Then

                                St = T1.Rows.InsertAfter(RCount)
                                RCount += 1
                            End If

                            sLabel = "Style Length"
                            ' CInt is used instead of RoundNum, so the value is rounded to a whole
                            ' number, with halves going to the even neighbour. For example,
                            ' FinLength 10.25, Cb 2.25 and dUnits 1 give 12.5, which is shown as
                            ' 12.
                            sData = CInt(((udtSetting.FinLength + udtMeas.Cb) * udtGlobal.dUnits)).ToString
                            AddTableCells(T1, RCount, "StepLabel", "TableBodyStyle", sLabel, sData)
                            NeckCheck = True

                    End Select

                    Select Case udtStyleText.UStyle

                        ' Cape and Yoked Dress skip the armhole depth row. Every other style in
                        ' the branch adds it.
                        Case "Cape", "Yoked Dress", "Sundress"

                        Case Else

                            If NeckCheck Then

                                St = T1.Rows.InsertAfter(RCount)
                                RCount += 1
                            End If

                            sLabel = "Armhole Depth:"
                            sData = RoundNum(udtSetting.ArmDropSetting * udtGlobal.dUnits).ToString
                            AddTableCells(T1, RCount, "StepLabel", "TableBodyStyle", sLabel, sData)
                            NeckCheck = True
                    End Select

                    '******* CLOSURE ************
                    Select Case udtStyle.UClosure

                        ' Closure codes 1 and 6 add the button size row. The insert is
                        ' unconditional because NeckCheck is already True at this point.
                        Case 1, 6

                            St = T1.Rows.InsertAfter(RCount)
                            RCount += 1
                            sLabel = "Button Size:"
                            sData = RoundNum(udtSetting.ButtonWidth * udtGlobal.dUnits).ToString
                            AddTableCells(T1, RCount, "StepLabel", "TableBodyStyle", sLabel, sData)
                    End Select

                    NeckCheck = True 'for upcoming zipper

            End Select

            '******* WAISTBAND ************
            Select Case udtStyleText.UStyle

                ' Gathered skirts on these two dress styles add a skirt-gathers row. Both styles
                ' are in the first list, so a row already exists and the insert needs no NeckCheck
                ' test.
                Case "Two Piece Dress", "Yoked Dress"
                    If udtStyleText.LStyle = "Gathered" Then
                        St = T1.Rows.InsertAfter(RCount)
                        RCount += 1
                        sLabel = "Skirt Gathers:"
                        sData = RoundNum(udtSetting.SkirtGathers * udtGlobal.dUnits).ToString
                        AddTableCells(T1, RCount, "StepLabel", "TableBodyStyle", sLabel, sData)
                    End If

            End Select

            ' Lower-body rows. "Skirt" is not in the first list, so its length goes into row 0
            ' without an insert, followed by the elastic width row. The other cases test NeckCheck
            ' before their first row.
            Select Case udtStyleText.UStyle
                Case "Skirt"
                    sLabel = "Skirt Length:"
                    ' CInt, not RoundNum, so the skirt length is shown as a whole number.
                    sData = CInt(udtSetting.FinLength * udtGlobal.dUnits).ToString
                    AddTableCells(T1, RCount, "StepLabel", "TableBodyStyle", sLabel, sData)

                    St = T1.Rows.InsertAfter(RCount)
                    RCount += 1
                    sLabel = "Elastic Width:"
                    sData = RoundNum(udtSetting.WaistbandWidth * udtGlobal.dUnits).ToString
                    AddTableCells(T1, RCount, "StepLabel", "TableBodyStyle", sLabel, sData)
                    NeckCheck = True

                ' Sleeper is also in the first list, so it arrives here with NeckCheck True and
                ' adds only the pant length row. Overalls and Playsuit can first add a button-size
                ' row for closure codes 1 and 6.
                Case "Sleeper", "Overalls", "Playsuit"

                    If udtStyleText.UStyle <> "Sleeper" Then

                        Select Case udtStyle.UClosure
                            Case 1, 6
                                If NeckCheck Then
                                    St = T1.Rows.InsertAfter(RCount)
                                    RCount += 1
                                End If

                                sLabel = "Button Size:"
                                sData = RoundNum(udtSetting.ButtonWidth * udtGlobal.dUnits).ToString
                                AddTableCells(T1, RCount, "StepLabel", "TableBodyStyle", sLabel, sData)
                                NeckCheck = True

                        End Select
                    End If

                    If NeckCheck Then
                        St = T1.Rows.InsertAfter(RCount)
                        RCount += 1
                    End If

                    sLabel = "Pant Length:"
                    sData = RoundNum(udtSetting.PantsFinLength * udtGlobal.dUnits).ToString
                    AddTableCells(T1, RCount, "StepLabel", "TableBodyStyle", sLabel, sData)
                    NeckCheck = True

                Case "Bloomers"

                    If NeckCheck Then
                        St = T1.Rows.InsertAfter(RCount)
                        RCount += 1
                    End If

                    sLabel = "Elastic Width:"
                    sData = RoundNum(udtSetting.WaistbandWidth * udtGlobal.dUnits).ToString
                    AddTableCells(T1, RCount, "StepLabel", "TableBodyStyle", sLabel, sData)
                    NeckCheck = True

                ' Pants add elastic width, pant length, and front and back crotch extension, in
                ' that order. Only the first of these rows tests NeckCheck, because each later one
                ' follows a row that was just filled.
                Case "Pants", "Panel Pants"
                    If NeckCheck Then
                        St = T1.Rows.InsertAfter(RCount)
                        RCount += 1
                    End If

                    sLabel = "Elastic Width:"
                    sData = RoundNum(udtSetting.WaistbandWidth * udtGlobal.dUnits).ToString
                    AddTableCells(T1, RCount, "StepLabel", "TableBodyStyle", sLabel, sData)

                    St = T1.Rows.InsertAfter(RCount)
                    RCount += 1
                    sLabel = "Pant Length:"
                    sData = RoundNum(udtSetting.PantsFinLength * udtGlobal.dUnits).ToString
                    AddTableCells(T1, RCount, "StepLabel", "TableBodyStyle", sLabel, sData)
                    St = T1.Rows.InsertAfter(RCount)
                    RCount += 1
                    sLabel = "Front Crotch Extension:"
                    sData = RoundNum(udtSetting.FCrotchExt * udtGlobal.dUnits).ToString
                    AddTableCells(T1, RCount, "StepLabel", "TableBodyStyle", sLabel, sData)

                    St = T1.Rows.InsertAfter(RCount)
                    RCount += 1
                    sLabel = "Back Crotch Extension:"
                    sData = RoundNum(udtSetting.BCrotchExt * udtGlobal.dUnits).ToString
                    AddTableCells(T1, RCount, "StepLabel", "TableBodyStyle", sLabel, sData)
                    NeckCheck = True
            End Select

            '******* HEMLINE ************

            If udtStyle.HemlineTreatment > 0 Then
                ' Hemline code 1 adds ruffle width and ruffle gathers. Codes 2 and 8 add a hemline
                ' width, which is read from RuffleWidth. Code 12 adds a foot length. Any other
                ' code adds nothing.
                Select Case udtStyle.HemlineTreatment
                    Case 1
                        If NeckCheck Then
                            St = T1.Rows.InsertAfter(RCount)
                            RCount += 1
                        End If
                        sLabel = "Ruffle Width:"
                        sData = RoundNum(udtSetting.RuffleWidth * udtGlobal.dUnits).ToString
                        AddTableCells(T1, RCount, "StepLabel", "TableBodyStyle", sLabel, sData)

                        If udtStyle.HemlineTreatment = 1 Then
                            St = T1.Rows.InsertAfter(RCount)
                            RCount += 1
                            sLabel = "Ruffle Gathers:"
                            sData = RoundNum(udtSetting.RuffleGathers * udtGlobal.dUnits).ToString
                            AddTableCells(T1, RCount, "StepLabel", "TableBodyStyle", sLabel, sData)
                        End If
                        NeckCheck = True

                    Case 2, 8

                        If NeckCheck Then
                            St = T1.Rows.InsertAfter(RCount)
                            RCount += 1
                        End If
                        sLabel = "Hemline Width:"
                        sData = RoundNum(udtSetting.RuffleWidth * udtGlobal.dUnits).ToString
                        AddTableCells(T1, RCount, "StepLabel", "TableBodyStyle", sLabel, sData)
                        NeckCheck = True

                    Case 12

                        If NeckCheck Then
                            St = T1.Rows.InsertAfter(RCount)
                            RCount += 1
                        End If
                        sLabel = "Foot Length:"
                        sData = RoundNum(udtSetting.FootLength * udtGlobal.dUnits).ToString
                        AddTableCells(T1, RCount, "StepLabel", "TableBodyStyle", sLabel, sData)
                        NeckCheck = True
                End Select
            End If

            '******* ZIPPER ************

            Select Case udtStyleText.UStyle
                ' These styles never get a zipper row. For all other styles, UClosure 3 or 5, or
                ' BClosure 1, adds the row, and its text comes from GetZipperType rather than a
                ' scaled number.
                Case "Bloomers", "Pants", "Panel Pants", "Skirt", "Kimono"

                Case Else

                    If udtStyle.UClosure = 3 Or udtStyle.UClosure = 5 Or udtStyle.BClosure = 1 Then
                        If NeckCheck Then
                            St = T1.Rows.InsertAfter(RCount)
                            RCount += 1
                        End If
                        sLabel = "Zipper Type:"
                        sData = GetZipperType()
                        AddTableCells(T1, RCount, "StepLabel", "TableBodyStyle", sLabel, sData)
                        NeckCheck = True
                    End If

            End Select

            ' Stretch type is the last row for every style. If no earlier row was written,
            ' NeckCheck is False and this row takes row 0, so the table always ends with at least
            ' one filled row.
            If NeckCheck Then
                St = T1.Rows.InsertAfter(RCount)
                RCount += 1
            End If

            sLabel = "Stretch Type:"
            ' StretchFactor is shown as stored text, with no unit scaling.
            sData = udtStyleText.StretchFactor
            AddTableCells(T1, RCount, "StepLabel", "TableBodyStyle", sLabel, sData)

            T1.BeginUpdate()

            'set table cells
            i = RCount

            ' Formats both cells of every row from 0 to RCount, the same way as in the other
            ' tables.
            For r = 0 To i
                For c = 0 To NCount
                    C1 = T1.Rows(r).Cells(c)
                    SetTableCells(C1, 0.3!, Color.White)
                    ChangeCellLineStyle(C1, 0)
                Next c
            Next r

            T1.EndUpdate()

        Catch ex As Exception
            ' Reports the failure under this routine's name. Rows added before the exception
            ' remain in the document.
            Dim strProcName As String = MethodBase.GetCurrentMethod.Name
            GeneralError(strProcName, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Settings table for toddler garments. It uses the same NeckCheck row logic as the infant
    ''' version, with a longer style list, a shoulder-length row, knee and hem rows for pant leg
    ''' styles 1, 2 and 5, separate crotch-extension and crotch-width sections, and a zipper test
    ''' that applies to every style.
    ''' </summary>
    Friend Sub ToddlerSettingsTable()

        Dim T1 As Table, C1 As TableCell, St As TableRow
        Dim RCount As Integer, r As Integer, NeckCheck As Boolean
        Dim TCount As Integer, i As Integer
        Dim NCount As Integer = 1, c As Integer

        Try
            'create new table
            TCount = doc.Tables.Count
            RCount = 0
            T1 = doc.Tables.Create(doc.Range.End, 1, 1)
            C1 = Nothing
            T1.Rows(0).Cells.Append()

            'set table mailing address to new table
            T1 = doc.Tables(TCount)

            'set column widths
            SetColumnWidth(T1, 4.0!)

            Select Case udtStyleText.UStyle

                Case "Shirt", "Tee Shirt", "Tank", "Raglan", "Kimono", "Sweatshirt", "Vest", "Dress Shirt", "Capelet", "Bolero",
                     "Bunting", "Cape", "Sleeper", "Crawler", "One Piece Dress", "Two Piece Dress", "Yoked Dress", "Sundress",
                     "Drop Waist Dress", "Empire Waist Dress", "Jumper", "Princess", "Tie Top", "Jumpsuit", "Leotard"

                    Select Case udtStyleText.UStyle

                        ' Tie Top and Bolero skip all neckline rows, so their style length row
                        ' takes row 0.
                        Case "Tie Top", "Bolero"

                        Case Else

                            ' For the other styles, the front depth row appears only for FNeckline
                            ' codes 1, 2, 3, 5 and 6. Otherwise the back depth row takes row 0.
                            Select Case udtStyle.FNeckline

                                Case 1, 2, 3, 5, 6

                                    sLabel = "Front Neckline Depth:"
                                    sData = RoundNum(udtSetting.FNeckDepth * udtGlobal.dUnits).ToString
                                    AddTableCells(T1, RCount, "StepLabel", "TableBodyStyle", sLabel, sData)
                                    NeckCheck = True
                            End Select

                            If NeckCheck Then

                                St = T1.Rows.InsertAfter(RCount)
                                RCount += 1
                            End If

                            sLabel = "Back Neckline Depth:"
                            sData = RoundNum(udtSetting.BNeckDepth * udtGlobal.dUnits).ToString
                            AddTableCells(T1, RCount, "StepLabel", "TableBodyStyle", sLabel, sData)

                            St = T1.Rows.InsertAfter(RCount)
                            RCount += 1
                            sLabel = "Neckline Width:"
                            sData = RoundNum(udtSetting.NeckWidth * udtGlobal.dUnits).ToString
                            AddTableCells(T1, RCount, "StepLabel", "TableBodyStyle", sLabel, sData)

                            NeckCheck = True
                    End Select

                    Select Case udtStyleText.UStyle

                        ' These one-piece styles get no style length row. They already have
                        ' neckline rows, so NeckCheck stays True.
                        Case "Jumpsuit", "Sleeper", "Leotard"

                        Case Else

                            If NeckCheck Then

                                St = T1.Rows.InsertAfter(RCount)
                                RCount += 1
                            End If

                            sLabel = "Style Length"
                            sData = CInt(((udtSetting.FinLength + udtMeas.Cb) * udtGlobal.dUnits)).ToString
                            AddTableCells(T1, RCount, "StepLabel", "TableBodyStyle", sLabel, sData)
                            NeckCheck = True

                    End Select

                    Select Case udtStyleText.UStyle

                        ' Cape, Capelet, Tie Top, Yoked Dress and Sundress skip the armhole depth
                        ' row.
                        Case "Cape", "Capelet", "Tie Top", "Yoked Dress", "Sundress"

                        Case Else

                            If NeckCheck Then

                                St = T1.Rows.InsertAfter(RCount)
                                RCount += 1
                            End If

                            sLabel = "Armhole Depth:"
                            sData = RoundNum(udtSetting.ArmDropSetting * udtGlobal.dUnits).ToString
                            AddTableCells(T1, RCount, "StepLabel", "TableBodyStyle", sLabel, sData)
                            NeckCheck = True
                    End Select


                    Select Case udtStyleText.UStyle

                        ' Styles in this list skip the shoulder length row. All other upper-body
                        ' styles add it after the armhole row.
                        Case "Raglan", "Sleeper", "Sundress", "Bunting", "Kimono", "Tie Top", "Sweatshirt", "Dress Shirt", "Cape",
                             "Capelet", "Bolero", "Leotard"

                        Case Else

                            If NeckCheck Then

                                St = T1.Rows.InsertAfter(RCount)
                                RCount += 1
                            End If

                            sLabel = "Shoulder Length:"
                            sData = RoundNum(udtSetting.ShoulderLength * udtGlobal.dUnits).ToString
                            AddTableCells(T1, RCount, "StepLabel", "TableBodyStyle", sLabel, sData)
                            NeckCheck = True

                    End Select

                    '******* CLOSURE ************

                    Select Case udtStyle.UClosure

                        ' At this point every listed style has written at least one row: Tie Top
                        ' and Bolero the style length, and the rest the neckline rows. The
                        ' button-size insert therefore needs no NeckCheck test.
                        Case 1, 6

                            St = T1.Rows.InsertAfter(RCount)
                            RCount += 1
                            sLabel = "Button Size:"
                            sData = RoundNum(udtSetting.ButtonWidth * udtGlobal.dUnits).ToString
                            AddTableCells(T1, RCount, "StepLabel", "TableBodyStyle", sLabel, sData)

                    End Select

                    NeckCheck = True 'for upcoming zipper

            End Select
            '******* WAISTBAND ************

            Select Case udtStyleText.UStyle

                ' Gathered skirts on these four dress styles add a skirt-gathers row after the
                ' upper-body rows.
                Case "Two Piece Dress", "Drop Waist Dress", "Empire Waist Dress", "Yoked Dress"

                    If udtStyleText.LStyle = "Gathered" Then

                        St = T1.Rows.InsertAfter(RCount)
                        RCount += 1
                        sLabel = "Skirt Gathers:"
                        sData = RoundNum(udtSetting.SkirtGathers * udtGlobal.dUnits).ToString
                        AddTableCells(T1, RCount, "StepLabel", "TableBodyStyle", sLabel, sData)
                    End If
            End Select

            Select Case udtStyleText.UStyle
                Case "Skirt"

                    ' "Skirt" is outside the first list, so this row goes into row 0 and the
                    ' waistline width row follows it.
                    sLabel = "Finished Skirt Length:"
                    sData = CInt(udtSetting.FinLength * udtGlobal.dUnits).ToString
                    AddTableCells(T1, RCount, "StepLabel", "TableBodyStyle", sLabel, sData)

                    St = T1.Rows.InsertAfter(RCount)
                    RCount += 1
                    sLabel = "Waistline Width:"
                    sData = RoundNum(udtSetting.WaistbandWidth * udtGlobal.dUnits).ToString
                    AddTableCells(T1, RCount, "StepLabel", "TableBodyStyle", sLabel, sData)

                    NeckCheck = True

                ' Overalls and Playsuit may add a button-size row. All four styles then add knee
                ' rows for leg styles 1, 2 or 5, then pant length, then hem circumference for the
                ' same leg styles.
                Case "Overalls", "Playsuit", "Sleeper", "Jumpsuit"

                    'sleeper/jumpsuit does not need button size for closure
                    If udtStyleText.UStyle <> "Jumpsuit" And udtStyleText.UStyle <> "Sleeper" Then

                        Select Case udtStyle.UClosure
                            Case 1, 6

                                If NeckCheck Then
                                    St = T1.Rows.InsertAfter(RCount)
                                    RCount += 1
                                End If

                                sLabel = "Button Size:"
                                sData = RoundNum(udtSetting.ButtonWidth * udtGlobal.dUnits).ToString
                                AddTableCells(T1, RCount, "StepLabel", "TableBodyStyle", sLabel, sData)
                                NeckCheck = True

                        End Select
                    End If

                    ' Example: Overalls with PantLegStyle 2 and no button closure gives Knee
                    ' Width, Knee Depth, Pant Length and Hem Circumference. Leg style 3 gives only
                    ' Pant Length.
                    If udtStyle.PantLegStyle = 2 Or udtStyle.PantLegStyle = 1 Or udtStyle.PantLegStyle = 5 Then

                        If NeckCheck Then
                            St = T1.Rows.InsertAfter(RCount)
                            RCount += 1
                        End If
                        sLabel = "Knee Width:"
                        sData = RoundNum(udtSetting.KneeCir * udtGlobal.dUnits).ToString
                        AddTableCells(T1, RCount, "StepLabel", "TableBodyStyle", sLabel, sData)

                        St = T1.Rows.InsertAfter(RCount)
                        RCount += 1
                        sLabel = "Knee Depth:"
                        sData = RoundNum(udtSetting.KneeDepth * udtGlobal.dUnits).ToString
                        AddTableCells(T1, RCount, "StepLabel", "TableBodyStyle", sLabel, sData)
                        NeckCheck = True

                    End If

                    ' NeckCheck is True here whenever an earlier row exists, so pant length either
                    ' follows those rows or fills row 0.
                    If NeckCheck Then
                        St = T1.Rows.InsertAfter(RCount)
                        RCount += 1
                    End If

                    sLabel = "Pant Length:"
                    sData = RoundNum(udtSetting.PantsFinLength * udtGlobal.dUnits).ToString
                    AddTableCells(T1, RCount, "StepLabel", "TableBodyStyle", sLabel, sData)

                    If udtStyle.PantLegStyle = 2 Or udtStyle.PantLegStyle = 1 Or udtStyle.PantLegStyle = 5 Then

                        St = T1.Rows.InsertAfter(RCount)
                        RCount += 1
                        sLabel = "Hem Circumference:"
                        sData = RoundNum(udtSetting.PantHemCir * udtGlobal.dUnits).ToString
                        AddTableCells(T1, RCount, "StepLabel", "TableBodyStyle", sLabel, sData)

                    End If
                    NeckCheck = True
                ' Order for these styles: knee rows for leg styles 1, 2 or 5, then waistline
                ' width, pant length, and hem circumference for the same leg styles.
                Case "Classic Pants", "Pants", "Jeans", "Panel Pants", "Skort"

                    If udtStyle.PantLegStyle = 2 Or udtStyle.PantLegStyle = 1 Or udtStyle.PantLegStyle = 5 Then

                        If NeckCheck Then
                            St = T1.Rows.InsertAfter(RCount)
                            RCount += 1
                        End If
                        sLabel = "Knee Width:"
                        sData = RoundNum(udtSetting.KneeCir * udtGlobal.dUnits).ToString
                        AddTableCells(T1, RCount, "StepLabel", "TableBodyStyle", sLabel, sData)

                        St = T1.Rows.InsertAfter(RCount)
                        RCount += 1
                        sLabel = "Knee Depth:"
                        sData = RoundNum(udtSetting.KneeDepth * udtGlobal.dUnits).ToString
                        AddTableCells(T1, RCount, "StepLabel", "TableBodyStyle", sLabel, sData)
                        NeckCheck = True
                    End If

                    If NeckCheck Then
                        St = T1.Rows.InsertAfter(RCount)
                        RCount += 1
                    End If

                    sLabel = "Waistline Width:"
                    sData = RoundNum(udtSetting.WaistbandWidth * udtGlobal.dUnits).ToString
                    AddTableCells(T1, RCount, "StepLabel", "TableBodyStyle", sLabel, sData)

                    St = T1.Rows.InsertAfter(RCount)
                    RCount += 1
                    sLabel = "Pant Length:"
                    sData = RoundNum(udtSetting.PantsFinLength * udtGlobal.dUnits).ToString
                    AddTableCells(T1, RCount, "StepLabel", "TableBodyStyle", sLabel, sData)

                    If udtStyle.PantLegStyle = 2 Or udtStyle.PantLegStyle = 1 Or udtStyle.PantLegStyle = 5 Then
                        St = T1.Rows.InsertAfter(RCount)
                        RCount += 1
                        sLabel = "Hem Circumference:"
                        sData = RoundNum(udtSetting.PantHemCir * udtGlobal.dUnits).ToString
                        AddTableCells(T1, RCount, "StepLabel", "TableBodyStyle", sLabel, sData)
                    End If
                    NeckCheck = True

                ' Tights get pant length, plus hem circumference for leg styles 1, 2 or 5, but no
                ' knee rows.
                Case "Tights"

                    If NeckCheck Then
                        St = T1.Rows.InsertAfter(RCount)
                        RCount += 1
                    End If

                    sLabel = "Pant Length:"
                    sData = RoundNum(udtSetting.PantsFinLength * udtGlobal.dUnits).ToString
                    AddTableCells(T1, RCount, "StepLabel", "TableBodyStyle", sLabel, sData)
                    If udtStyle.PantLegStyle = 2 Or udtStyle.PantLegStyle = 1 Or udtStyle.PantLegStyle = 5 Then

                        St = T1.Rows.InsertAfter(RCount)
                        RCount += 1
                        sLabel = "Hem Circumference:"
                        sData = RoundNum(udtSetting.PantHemCir * udtGlobal.dUnits).ToString
                        AddTableCells(T1, RCount, "StepLabel", "TableBodyStyle", sLabel, sData)

                    End If
                    NeckCheck = True

                ' Culottes and Sweat Pants add pant length and then waistline width, whatever the
                ' leg style.
                Case "Culottes", "Sweat Pants"

                    If NeckCheck Then
                        St = T1.Rows.InsertAfter(RCount)
                        RCount += 1
                    End If

                    sLabel = "Pant Length:"
                    sData = RoundNum(udtSetting.PantsFinLength * udtGlobal.dUnits).ToString
                    AddTableCells(T1, RCount, "StepLabel", "TableBodyStyle", sLabel, sData)

                    St = T1.Rows.InsertAfter(RCount)
                    RCount += 1
                    sLabel = "Waistline Width:"
                    sData = RoundNum(udtSetting.WaistbandWidth * udtGlobal.dUnits).ToString
                    AddTableCells(T1, RCount, "StepLabel", "TableBodyStyle", sLabel, sData)
                    NeckCheck = True
            End Select

            Select Case udtStyleText.UStyle

                ' These styles add front and back crotch extension after their length rows.
                ' Sleeper appears in the first list too, so for a sleeper these rows follow the
                ' upper-body rows.
                Case "Classic Pants", "Pants", "Jeans", "Panel Pants", "Skort", "Playsuit", "Overalls", "Sleeper"

                    If NeckCheck Then
                        St = T1.Rows.InsertAfter(RCount)
                        RCount += 1
                    End If

                    sLabel = "Front Crotch Extension:"
                    sData = RoundNum(udtSetting.FCrotchExt * udtGlobal.dUnits).ToString
                    AddTableCells(T1, RCount, "StepLabel", "TableBodyStyle", sLabel, sData)

                    St = T1.Rows.InsertAfter(RCount)
                    RCount += 1
                    sLabel = "Back Crotch Extension:"
                    sData = RoundNum(udtSetting.BCrotchExt * udtGlobal.dUnits).ToString
                    AddTableCells(T1, RCount, "StepLabel", "TableBodyStyle", sLabel, sData)
                    NeckCheck = True
            End Select

            Select Case udtStyleText.UStyle

                ' Crotch width for these three styles. Bloomers match no earlier section here, so
                ' for them this row takes row 0.
                Case "Bloomers", "Leotard", "Crawler"
                    If NeckCheck Then
                        St = T1.Rows.InsertAfter(RCount)
                        RCount += 1
                    End If
                    sLabel = "Crotch  Width:"
                    sData = RoundNum(udtSetting.CrotchWidth * udtGlobal.dUnits).ToString
                    AddTableCells(T1, RCount, "StepLabel", "TableBodyStyle", sLabel, sData)
                    NeckCheck = True
            End Select

            '******* HEMLINE ************

            If udtStyle.HemlineTreatment > 0 Then
                ' These hemline rows always insert a new row without testing NeckCheck, and they
                ' leave NeckCheck unchanged. Code 1 adds ruffle width and ruffle gathers, codes 2
                ' and 8 a hemline width from RuffleWidth, and code 12 a foot length.
                Select Case udtStyle.HemlineTreatment
                    Case 1
                        St = T1.Rows.InsertAfter(RCount)
                        RCount += 1
                        sLabel = "Ruffle Width:"
                        sData = RoundNum(udtSetting.RuffleWidth * udtGlobal.dUnits).ToString
                        AddTableCells(T1, RCount, "StepLabel", "TableBodyStyle", sLabel, sData)

                        If udtStyle.HemlineTreatment = 1 Then
                            St = T1.Rows.InsertAfter(RCount)
                            RCount += 1
                            sLabel = "Ruffle Gathers:"
                            sData = RoundNum(udtSetting.RuffleGathers * udtGlobal.dUnits).ToString
                            AddTableCells(T1, RCount, "StepLabel", "TableBodyStyle", sLabel, sData)
                        End If

                    Case 2, 8

                        St = T1.Rows.InsertAfter(RCount)
                        RCount += 1
                        sLabel = "Hemline Width:"
                        sData = RoundNum(udtSetting.RuffleWidth * udtGlobal.dUnits).ToString
                        AddTableCells(T1, RCount, "StepLabel", "TableBodyStyle", sLabel, sData)

                    Case 12

                        St = T1.Rows.InsertAfter(RCount)
                        RCount += 1
                        sLabel = "Foot Length:"
                        sData = RoundNum(udtSetting.FootLength * udtGlobal.dUnits).ToString
                        AddTableCells(T1, RCount, "StepLabel", "TableBodyStyle", sLabel, sData)
                End Select
            End If

            '******* ZIPPER ************
            If udtStyle.UClosure = 3 Or udtStyle.UClosure = 5 Or udtStyle.BClosure = 1 Then
                ' Unlike the infant table, the zipper test here applies to every style. It is met
                ' by UClosure 3 or 5, or by BClosure 1.
                If NeckCheck Then
                    St = T1.Rows.InsertAfter(RCount)
                    RCount += 1
                End If
                sLabel = "Zipper Type:"
                sData = GetZipperType()
                AddTableCells(T1, RCount, "StepLabel", "TableBodyStyle", sLabel, sData)
                NeckCheck = True
            End If

            ' Stretch type closes the table. It takes row 0 only if nothing else was written.
            If NeckCheck Then
                St = T1.Rows.InsertAfter(RCount)
                RCount += 1
            End If

            sLabel = "Stretch Type:"
            sData = udtStyleText.StretchFactor
            AddTableCells(T1, RCount, "StepLabel", "TableBodyStyle", sLabel, sData)

            T1.BeginUpdate()

            'set table cells
            i = RCount

            ' Formats both cells of rows 0 through RCount.
            For r = 0 To i
                For c = 0 To NCount
                    C1 = T1.Rows(r).Cells(c)
                    SetTableCells(C1, 0.3!, Color.White)
                    ChangeCellLineStyle(C1, 0)
                Next c
            Next r

            T1.EndUpdate()

        Catch ex As Exception
            Dim strProcName As String = MethodBase.GetCurrentMethod.Name
            GeneralError(strProcName, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Sleeves table. It shows the sleeve style text, then optional underarm seam, cap ease,
    ''' length, hem circumference, cap height and cuff rows, each chosen by the numeric SleeveStyle
    ''' code. Row 0 always holds the sleeve style, so every later row inserts unconditionally and no
    ''' NeckCheck flag is needed.
    ''' </summary>
    Friend Sub InfantsSleevesTable()

        Dim X1 As Table, C1 As TableCell, St As TableRow
        Dim RCount As Integer, r As Integer
        Dim TCount As Integer, i As Integer
        Dim NCount As Integer = 1, c As Integer


        Try
            'create new table
            TCount = doc.Tables.Count
            RCount = 0
            X1 = doc.Tables.Create(doc.Range.End, 1, 1)
            C1 = Nothing
            X1.Rows(0).Cells.Append()

            'set table mailing address to new table
            X1 = doc.Tables(TCount)

            'set column widths
            SetColumnWidth(X1, 4.0!)

            sLabel = "Sleeve Style:"
            sData = udtStyleText.SleeveStyle
            AddTableCells(X1, RCount, "StepLabel", "TableBodyStyle", sLabel, sData)

            Select Case udtStyle.SleeveStyle
                ' Only sleeve codes 2, 30 and 41 add the underarm seam row, with its text from
                ' SleeveSeam.
                Case 2, 30, 41
                    St = X1.Rows.InsertAfter(RCount)
                    RCount += 1
                    sLabel = "Sleeve Underarm Seam:"
                    sData = udtStyleText.SleeveSeam
                    AddTableCells(X1, RCount, "StepLabel", "TableBodyStyle", sLabel, sData)

            End Select

            ' Code 0 skips the cap ease and sleeve length rows. The later selects do not list 0
            ' either, so style 0 gets only the sleeve style row, plus the cuff rows when
            ' SleeveCuff > 0.
            If udtStyle.SleeveStyle > 0 Then

                Select Case udtStyle.SleeveStyle

                    ' These positive codes skip cap ease. Every other positive code gets it.
                    Case 1, 15, 16, 25, 27, 30, 31, 32, 41
                        'skip cap ease
                    Case Else
                        St = X1.Rows.InsertAfter(RCount)
                        RCount += 1
                        sLabel = "Cap Ease:"
                        ' gdCapDiff is rounded but not multiplied by dUnits, unlike the other
                        ' numeric rows in this table.
                        sData = RoundNum(gdCapDiff).ToString() 'cap ease
                        AddTableCells(X1, RCount, "StepLabel", "TableBodyStyle", sLabel, sData)
                End Select


                Select Case udtStyle.SleeveStyle

                    ' These codes skip sleeve length, and so do codes that appear in neither list.
                    ' Only 2, 8, 13, 30, 31, 32 and 41 add the row.
                    Case 4, 7, 16, 21, 25, 27

                        'skip sleeve length

                    Case 2, 8, 13, 30, 31, 32, 41

                        St = X1.Rows.InsertAfter(RCount)
                        RCount += 1
                        sLabel = "Sleeve Length:"
                        sData = RoundNum(udtSetting.SleeveLength * udtGlobal.dUnits).ToString
                        AddTableCells(X1, RCount, "StepLabel", "TableBodyStyle", sLabel, sData)

                End Select
            End If

            Select Case udtStyle.SleeveStyle

                ' Sleeve hem circumference is added only for these codes, with or without a cap
                ' ease row before it.
                Case 2, 3, 6, 8, 10, 11, 17, 30, 31, 32, 33, 41

                    St = X1.Rows.InsertAfter(RCount)
                    RCount += 1
                    sLabel = "Sleeve Hem Circumference:"
                    sData = RoundNum(udtSetting.SleeveHemCir * udtGlobal.dUnits).ToString
                    AddTableCells(X1, RCount, "StepLabel", "TableBodyStyle", sLabel, sData)

            End Select


            Select Case udtStyle.SleeveStyle

                ' Cap height is added for these codes. The empty cases 5, 8, 9 and 10 add nothing,
                ' the same as any code that is not listed.
                Case 2, 3, 4, 6, 7, 11, 40, 45

                    St = X1.Rows.InsertAfter(RCount)
                    RCount += 1
                    sLabel = "Sleeve Cap Height:"
                    sData = RoundNum(udtSetting.SleeveCapHeight * udtGlobal.dUnits).ToString
                    AddTableCells(X1, RCount, "StepLabel", "TableBodyStyle", sLabel, sData)

                Case 5

                Case 8

                Case 9

                Case 10

            End Select

            ' Any positive SleeveCuff adds three rows: cuff text, width and length. Example:
            ' sleeve code 2 with a cuff gives Sleeve Style, Underarm Seam, Cap Ease, Sleeve
            ' Length, Hem Circumference, Cap Height and the three cuff rows, so RCount ends at 8.
            If udtStyle.SleeveCuff > 0 Then

                St = X1.Rows.InsertAfter(RCount)
                RCount += 1
                sLabel = "Sleeve Cuff:"
                sData = udtStyleText.SleeveCuff
                AddTableCells(X1, RCount, "StepLabel", "TableBodyStyle", sLabel, sData)

                St = X1.Rows.InsertAfter(RCount)
                RCount += 1
                sLabel = "Sleeve Cuff Width:"
                sData = RoundNum(udtSetting.SleeveCuffWidth * udtGlobal.dUnits).ToString
                AddTableCells(X1, RCount, "StepLabel", "TableBodyStyle", sLabel, sData)

                St = X1.Rows.InsertAfter(RCount)
                RCount += 1
                sLabel = "Sleeve Cuff Length:"
                sData = RoundNum(udtSetting.SleeveCuffLength * udtGlobal.dUnits).ToString
                AddTableCells(X1, RCount, "StepLabel", "TableBodyStyle", sLabel, sData)

            End If

            X1.BeginUpdate()

            'set table cells
            i = RCount

            ' Formats both cells of every row from 0 to RCount.
            For r = 0 To i
                For c = 0 To NCount
                    C1 = X1.Rows(r).Cells(c)
                    SetTableCells(C1, 0.3!, Color.White)
                    ChangeCellLineStyle(C1, 0)
                Next c
            Next r

            X1.EndUpdate()


        Catch ex As Exception
            Dim strProcName As String = MethodBase.GetCurrentMethod.Name
            ' Reports the failure under this routine's name. The partly built table stays in the
            ' document.
            GeneralError(strProcName, ex)
        End Try


    End Sub

    ''' <summary>
    ''' Collar table with exactly two rows: collar style text, and collar width scaled by dUnits.
    ''' RCount therefore always ends at 1 and the loop formats four cells.
    ''' </summary>
    Friend Sub InfantsCollarsTable()

        Dim X1 As Table, C1 As TableCell, St As TableRow
        Dim RCount As Integer, r As Integer
        Dim TCount As Integer, i As Integer
        Dim NCount As Integer = 1, c As Integer


        Try
            'create new table
            TCount = doc.Tables.Count
            RCount = 0
            X1 = doc.Tables.Create(doc.Range.End, 1, 1)
            C1 = Nothing
            X1.Rows(0).Cells.Append()

            'set table mailing address to new table
            X1 = doc.Tables(TCount)

            'set column widths
            SetColumnWidth(X1, 4.0!)

            sLabel = "Collar Style:"
            sData = udtStyleText.CollarStyle
            AddTableCells(X1, RCount, "StepLabel", "TableBodyStyle", sLabel, sData)

            St = X1.Rows.InsertAfter(RCount)
            RCount += 1
            sLabel = "Collar Width:"
            sData = RoundNum(udtSetting.CollarWidth * udtGlobal.dUnits).ToString
            AddTableCells(X1, RCount, "StepLabel", "TableBodyStyle", sLabel, sData)

            X1.BeginUpdate()

            'set table cells
            i = RCount

            ' RCount is 1 here, so rows 0 and 1 are formatted.
            For r = 0 To i
                For c = 0 To NCount
                    C1 = X1.Rows(r).Cells(c)
                    SetTableCells(C1, 0.3!, Color.White)
                    ChangeCellLineStyle(C1, 0)
                Next c
            Next r

            X1.EndUpdate()



        Catch ex As Exception
            Dim strProcName As String = MethodBase.GetCurrentMethod.Name
            GeneralError(strProcName, ex)
        End Try


    End Sub

    ''' <summary>
    ''' Seams-and-ease table. It shows the seam allowance text, the scaled hem allowance, and ease
    ''' from ChestEase, plus a crotch ease row for the listed lower-body styles. RCount ends at 2,
    ''' or at 3 when the crotch row is added.
    ''' </summary>
    Friend Sub InfantsSeamsAndEaseTable()

        Dim X1 As Table, C1 As TableCell, St As TableRow
        Dim RCount As Integer, r As Integer
        Dim TCount As Integer, i As Integer
        Dim NCount As Integer = 1, c As Integer


        Try
            'create new table
            TCount = doc.Tables.Count
            RCount = 0
            X1 = doc.Tables.Create(doc.Range.End, 1, 1)
            C1 = Nothing
            X1.Rows(0).Cells.Append()

            'set table mailing address to new table
            X1 = doc.Tables(TCount)

            'set column widths
            SetColumnWidth(X1, 4.0!)

            sLabel = "Seam Allowance:"
            ' GetSeamsByUnits supplies finished text, so this row is not multiplied by dUnits
            ' here.
            sData = GetSeamsByUnits()
            AddTableCells(X1, RCount, "StepLabel", "TableBodyStyle", sLabel, sData)

            St = X1.Rows.InsertAfter(RCount)
            RCount += 1
            sLabel = "Hem Allowance:"
            sData = RoundNum(udtSetting.HemWidth * udtGlobal.dUnits).ToString
            AddTableCells(X1, RCount, "StepLabel", "TableBodyStyle", sLabel, sData)

            St = X1.Rows.InsertAfter(RCount)
            RCount += 1
            sLabel = "Ease:"
            sData = RoundNum(udtSetting.ChestEase * udtGlobal.dUnits).ToString
            AddTableCells(X1, RCount, "StepLabel", "TableBodyStyle", sLabel, sData)

            Select Case udtStyleText.UStyle

                ' Only these lower-body styles get the crotch ease row, appended after the ease
                ' row.
                Case "Classic Pants", "Pants", "Jeans", "Panel Pants", "Playsuit", "Overalls", "Sleeper", "Jumpsuit", "Skort", "Bloomers"

                    St = X1.Rows.InsertAfter(RCount)
                    RCount += 1
                    sLabel = "Crotch Ease:"
                    sData = RoundNum(udtSetting.CrotchEase * udtGlobal.dUnits).ToString
                    AddTableCells(X1, RCount, "StepLabel", "TableBodyStyle", sLabel, sData)

            End Select

            X1.BeginUpdate()

            'set table cells
            i = RCount

            ' Formats both cells of rows 0 through RCount, three or four rows in this table.
            For r = 0 To i
                For c = 0 To NCount
                    C1 = X1.Rows(r).Cells(c)
                    SetTableCells(C1, 0.3!, Color.White)
                    ChangeCellLineStyle(C1, 0)
                Next c
            Next r

            X1.EndUpdate()


        Catch ex As Exception
            Dim strProcName As String = MethodBase.GetCurrentMethod.Name
            ' Reports the failure under this routine's name through GeneralError.
            GeneralError(strProcName, ex)
        End Try

    End Sub

End Module
