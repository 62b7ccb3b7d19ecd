' Moves layout records between the global udtLayout and the Layouts table, and reads Styles and
' SizeRanges rows into udtStyle, udtPatterns and udtSizeRange for the layout screens. Each routine
' opens its own SqlCe connection from gsStylesData, except the size range read, which uses
' gsGradingData. Callers set the key first: udtLayout.Name, udtStyle.StyleNum, or
' udtStyle.SizeRange, which LoadStyleRecord fills, so it must run before LoadSizeRangeRecord.
' Exceptions are passed to GeneralError rather than rethrown. WriteLayoutRecord writes list
' columns comma-terminated, and LoadLayoutRecord and SplitList split them back.
Imports System.Data.SqlServerCe

''' <summary>
''' Records of the Marker Layout program: its layouts (table Layouts of the styles database) and
''' the style, piece and size range records the layout screens read. Lists are stored
''' comma-terminated ("A,B,").
''' </summary>
Module modLayoutDBRecords

    ''' <summary>Loads udtLayout for udtLayout.Name. With no matching row udtLayout is left as it was.</summary>
    Friend Sub LoadLayoutRecord()
        ' Fill opens and closes the connection itself, so no Open call is needed here. The table
        ' is disposed in Finally whether or not the query succeeds.
        Dim dt As New DataTable
        Try
            Using cnx As New SqlCeConnection(gsStylesData)
                Dim cmd As New SqlCeCommand("SELECT * FROM Layouts WHERE Name = @Name", cnx)
                cmd.Parameters.AddWithValue("@Name", If(udtLayout.Name, String.Empty))
                Dim da As New SqlCeDataAdapter(cmd)
                da.Fill(dt)
            End Using
            ' Only the first matching row is read. With no row, every udtLayout field keeps its
            ' previous value, the lists included.
            If dt.Rows.Count <> 0 Then
                Dim dr As DataRow = dt.Rows(0)
                udtLayout.LayoutType = CInt(NzNum(dr("LayoutType")))
                ' A NULL flag reads as False instead of reaching CBool.
                udtLayout.LayoutActive = Not DBNull.Value.Equals(dr("LayoutActive")) AndAlso CBool(dr("LayoutActive"))
                udtLayout.BodyType = CInt(NzNum(dr("BodyType")))
                udtLayout.FWidth = NzNum(dr("FWidth"))
                ' FWidth is scaled by udtGlobal.dUnits and rounded to two places, so FWidth 58.5
                ' with dUnits 2.54 gives 148.59.
                udtLayout.DisplayWidth = Math.Round(udtLayout.FWidth * udtGlobal.dUnits, 2)
                udtLayout.FLength = NzNum(dr("FLength"))
                udtLayout.TopSelvage = NzNum(dr("TopSelvage"))
                udtLayout.BottomSelvage = NzNum(dr("BottomSelvage"))
                udtLayout.SpreadType = NzStr(dr("SpreadType"))
                udtLayout.MaterialName = NzStr(dr("MaterialName"))
                udtLayout.MaterialGroup = NzStr(dr("MaterialGroup"))
                udtLayout.StripePlaid = NzStr(dr("StripePlaid"))
                udtLayout.Direction = NzStr(dr("Direction"))
                udtLayout.TotalPieceCount = CInt(NzNum(dr("TotalPieceCount")))
                udtLayout.TotalPlaced = CInt(NzNum(dr("TotalPlaced")))
                udtLayout.StyleCount = CInt(NzNum(dr("StyleCount")))
                udtLayout.DateSaved = NzStr(dr("DateSaved"))
                udtLayout.Notes = NzStr(dr("Notes"))
                udtLayout.Efficiency = NzNum(dr("Efficiency"))
                udtLayout.Upgraded = Not DBNull.Value.Equals(dr("Upgraded")) AndAlso CBool(dr("Upgraded"))
                ' ReDim(100) gives 101 slots (0 to 100) and drops the old contents. For this
                ' reason the loop below stops at 101 entries however large StyleCount is.
                ReDim udtLayout.StylesList(100)
                ReDim udtLayout.ModuleList(100)
                ReDim udtLayout.SizesList(100)
                ' Stored lists end in a comma, so "S1,S2," splits into S1, S2 and an empty tail.
                ' The loop reads only the first StyleCount parts, so the tail is ignored when
                ' StyleCount matches.
                Dim sStyles() As String = NzStr(dr("StylesList")).Split(","c)
                Dim sModules() As String = NzStr(dr("ModuleList")).Split(","c)
                Dim sSizes() As String = NzStr(dr("SizesList")).Split(","c)
                For i As Integer = 0 To Math.Min(udtLayout.StyleCount, 101) - 1
                    If i < sStyles.Length Then udtLayout.StylesList(i) = sStyles(i)
                    ' An empty or non-numeric module entry is skipped, and that slot keeps the
                    ' default value ReDim gave it.
                    If i < sModules.Length AndAlso IsNumeric(sModules(i)) Then udtLayout.ModuleList(i) = CInt(sModules(i))
                    If i < sSizes.Length Then udtLayout.SizesList(i) = sSizes(i)
                Next
            End If
        Catch ex As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        Finally
            dt.Dispose()
        End Try
    End Sub

    ''' <summary>True when a layout named udtLayout.Name is on record.</summary>
    Friend Function CheckForLayoutRecord() As Boolean
        ' ExecuteScalar needs an open connection, unlike the adapter fills elsewhere in this
        ' module.
        Try
            Using cnx As New SqlCeConnection(gsStylesData)
                cnx.Open()
                Dim cmd As New SqlCeCommand("SELECT COUNT(*) FROM Layouts WHERE Name = @Name", cnx)
                cmd.Parameters.AddWithValue("@Name", If(udtLayout.Name, String.Empty))
                ' Leaving the Using block through Return still disposes the connection.
                Return CInt(cmd.ExecuteScalar()) > 0
            End Using
        Catch ex As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
            ' A query error returns False, which is the same answer as a name not on record.
            Return False
        End Try
    End Function

    ''' <summary>Adds udtLayout as a new record, saved today and active.</summary>
    Friend Sub SaveLayoutRecord()
        ' WriteLayoutRecord binds one parameter set for both this INSERT and the UPDATE below, so
        ' a column added to either statement needs its parameter added there too.
        WriteLayoutRecord("INSERT INTO Layouts (Name, LayoutType, LayoutActive, BodyType, FWidth, FLength, TopSelvage, BottomSelvage, SpreadType, MaterialName, MaterialGroup, StripePlaid, Direction, TotalPieceCount, TotalPlaced, StyleCount, StylesList, ModuleList, SizesList, DateSaved, Notes, Efficiency) " &
                          "VALUES (@Name, @LayoutType, @LayoutActive, @BodyType, @FWidth, @FLength, @TopSelvage, @BottomSelvage, @SpreadType, @MaterialName, @MaterialGroup, @StripePlaid, @Direction, @TotalPieceCount, @TotalPlaced, @StyleCount, @StylesList, @ModuleList, @SizesList, @DateSaved, @Notes, @Efficiency)", True)
    End Sub

    ''' <summary>Rewrites the record of udtLayout.Name from udtLayout, saved today.</summary>
    Friend Sub UpdateLayoutRecord()
        ' Name appears only in the WHERE clause. If no row has that name, the statement changes
        ' nothing and raises no error.
        WriteLayoutRecord("UPDATE Layouts SET LayoutType = @LayoutType, LayoutActive = @LayoutActive, BodyType = @BodyType, FWidth = @FWidth, FLength = @FLength, TopSelvage = @TopSelvage, BottomSelvage = @BottomSelvage, SpreadType = @SpreadType, MaterialName = @MaterialName, MaterialGroup = @MaterialGroup, StripePlaid = @StripePlaid, Direction = @Direction, TotalPieceCount = @TotalPieceCount, TotalPlaced = @TotalPlaced, StyleCount = @StyleCount, StylesList = @StylesList, ModuleList = @ModuleList, SizesList = @SizesList, DateSaved = @DateSaved, Notes = @Notes, Efficiency = @Efficiency WHERE Name = @Name", False)
    End Sub

    Private Sub WriteLayoutRecord(ByVal sSQL As String, ByVal bNew As Boolean)
        Try
            Dim sStyles As String = ""
            Dim sModules As String = ""
            Dim sSizes As String = ""
            ' Joins the first StyleCount entries of each list, each followed by a comma.
            ' StyleCount 2 with styles S1, S2 and modules 4, 5 gives "S1,S2," and "4,5,". A list
            ' that is Nothing or shorter than StyleCount yields a shorter string.
            For i As Integer = 0 To udtLayout.StyleCount - 1
                If udtLayout.StylesList IsNot Nothing AndAlso i < udtLayout.StylesList.Length Then sStyles &= udtLayout.StylesList(i) & ","
                If udtLayout.ModuleList IsNot Nothing AndAlso i < udtLayout.ModuleList.Length Then sModules &= udtLayout.ModuleList(i) & ","
                If udtLayout.SizesList IsNot Nothing AndAlso i < udtLayout.SizesList.Length Then sSizes &= udtLayout.SizesList(i) & ","
            Next
            ' The stamp goes into udtLayout as well as the row, so the caller holds the saved
            ' date. LoadLayoutsListBox later parses this text with Date.TryParse for its date
            ' view.
            udtLayout.DateSaved = Format(Now, "MM/dd/yyyy")
            ' Only a new record is forced active; an update stores LayoutActive as udtLayout holds
            ' it.
            If bNew Then udtLayout.LayoutActive = True
            Using cnx As New SqlCeConnection(gsStylesData)
                cnx.Open()
                Dim cmd As New SqlCeCommand(sSQL, cnx)
                With cmd.Parameters
                    .AddWithValue("@Name", If(udtLayout.Name, String.Empty))
                    .AddWithValue("@LayoutType", udtLayout.LayoutType)
                    .AddWithValue("@LayoutActive", udtLayout.LayoutActive)
                    ' Stored from udtGlobal.BodyType, the same value LoadLayoutsListBox filters
                    ' on, so the layout lists under the current body type.
                    .AddWithValue("@BodyType", udtGlobal.BodyType)
                    .AddWithValue("@FWidth", udtLayout.FWidth)
                    .AddWithValue("@FLength", udtLayout.FLength)
                    .AddWithValue("@TopSelvage", udtLayout.TopSelvage)
                    .AddWithValue("@BottomSelvage", udtLayout.BottomSelvage)
                    ' String fields that are Nothing are stored as empty text.
                    .AddWithValue("@SpreadType", If(udtLayout.SpreadType, String.Empty))
                    .AddWithValue("@MaterialName", If(udtLayout.MaterialName, String.Empty))
                    .AddWithValue("@MaterialGroup", If(udtLayout.MaterialGroup, String.Empty))
                    .AddWithValue("@StripePlaid", If(udtLayout.StripePlaid, String.Empty))
                    .AddWithValue("@Direction", If(udtLayout.Direction, String.Empty))
                    .AddWithValue("@TotalPieceCount", udtLayout.TotalPieceCount)
                    .AddWithValue("@TotalPlaced", udtLayout.TotalPlaced)
                    .AddWithValue("@StyleCount", udtLayout.StyleCount)
                    .AddWithValue("@StylesList", sStyles)
                    .AddWithValue("@ModuleList", sModules)
                    .AddWithValue("@SizesList", sSizes)
                    .AddWithValue("@DateSaved", udtLayout.DateSaved)
                    .AddWithValue("@Notes", If(udtLayout.Notes, String.Empty))
                    .AddWithValue("@Efficiency", udtLayout.Efficiency)
                End With
                cmd.ExecuteNonQuery()
            End Using
        Catch ex As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try
    End Sub

    ''' <summary>Stores udtLayout.LayoutActive and Notes for udtLayout.Name.</summary>
    Friend Sub UpdateLayoutActiveRecord()
        ExecuteLayoutCommand("UPDATE Layouts SET LayoutActive = @LayoutActive, Notes = @Notes WHERE Name = @Name", udtLayout.LayoutActive)
    End Sub

    ''' <summary>Removes the record of udtLayout.Name.</summary>
    Friend Sub DeleteLayoutRecord()
        ' Passing Nothing makes ExecuteLayoutCommand add no @LayoutActive parameter, which the
        ' DELETE does not use.
        ExecuteLayoutCommand("DELETE FROM Layouts WHERE Name = @Name", Nothing)
    End Sub

    Private Sub ExecuteLayoutCommand(ByVal sSQL As String, ByVal oActive As Object)
        Try
            Using cnx As New SqlCeConnection(gsStylesData)
                cnx.Open()
                Dim cmd As New SqlCeCommand(sSQL, cnx)
                ' Parameters are added only when the statement uses them: @LayoutActive when a
                ' value is passed and @Notes when the text names it. @Name is bound every time.
                If oActive IsNot Nothing Then cmd.Parameters.AddWithValue("@LayoutActive", CBool(oActive))
                If sSQL.Contains("@Notes") Then cmd.Parameters.AddWithValue("@Notes", If(udtLayout.Notes, String.Empty))
                cmd.Parameters.AddWithValue("@Name", If(udtLayout.Name, String.Empty))
                cmd.ExecuteNonQuery()
            End Using
        Catch ex As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Marks each style of udtLayout.StylesList as having a saved layout (LayoutSaved) while any
    ''' layout on record still lists it, and clears the mark otherwise.
    ''' </summary>
    Friend Sub UpdateStyleLayoutSaved()
        Try
            If udtLayout.StylesList Is Nothing Then Exit Sub
            Using cnx As New SqlCeConnection(gsStylesData)
                cnx.Open()
                For i As Integer = 0 To udtLayout.StyleCount - 1
                    ' Stops when StyleCount exceeds the list length instead of indexing past the
                    ' end.
                    If i >= udtLayout.StylesList.Length Then Exit For
                    Dim sStyle As String = udtLayout.StylesList(i)
                    ' Empty slots and the "Deleted" marker are not style numbers, so they are
                    ' skipped.
                    If String.IsNullOrEmpty(sStyle) OrElse sStyle = "Deleted" Then Continue For
                    Dim cmdCount As New SqlCeCommand("SELECT COUNT(*) FROM Layouts WHERE StylesList LIKE @Pattern", cnx)
                    ' Matches the comma-terminated StylesList text, so style S1 searches for
                    ' "%S1,%", which finds a row holding "S0,S1,". The count reads the Layouts
                    ' table as it stands, so a layout just deleted no longer counts.
                    cmdCount.Parameters.AddWithValue("@Pattern", "%" & sStyle & ",%")
                    Dim bSaved As Boolean = CInt(cmdCount.ExecuteScalar()) > 0
                    ' The flag is written for each listed style whether or not it changed.
                    Dim cmd As New SqlCeCommand("UPDATE Styles SET LayoutSaved = @LayoutSaved WHERE StyleNum = @StyleNum", cnx)
                    cmd.Parameters.AddWithValue("@LayoutSaved", bSaved)
                    cmd.Parameters.AddWithValue("@StyleNum", sStyle)
                    cmd.ExecuteNonQuery()
                Next
            End Using
        Catch ex As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Fills frmLayoutEdit.tvLayouts with the layouts of the current body type, one node per
    ''' material, each layout's Tag its name. The All view shows every layout, the Active view the
    ''' active ones, the date view those saved within udtShow.ShowFrom..ShowTo.
    ''' </summary>
    Friend Sub LoadLayoutsListBox()
        Dim dt As New DataTable
        Try
            ' The tree is cleared first, so each call rebuilds it from the table.
            Dim tv As TreeView = frmLayoutEdit.tvLayouts
            tv.Nodes.Clear()
            Using cnx As New SqlCeConnection(gsStylesData)
                ' Rows arrive sorted by name, so layouts appear in name order within each material
                ' node. Material nodes appear in the order their first layout is met.
                Dim cmd As New SqlCeCommand("SELECT * FROM Layouts WHERE BodyType = @BodyType ORDER BY Name", cnx)
                cmd.Parameters.AddWithValue("@BodyType", udtGlobal.BodyType)
                Dim da As New SqlCeDataAdapter(cmd)
                da.Fill(dt)
            End Using
            For Each dr As DataRow In dt.Rows
                ' In the date view, rows whose DateSaved text does not parse are skipped, and so
                ' are rows outside ShowFrom..ShowTo by calendar day. Times are dropped, so a
                ' layout saved on the ShowTo day is kept.
                If udtShow.ShowView = EnumShowView.ShowView_Date Then
                    Dim dSaved As Date
                    If Not Date.TryParse(NzStr(dr("DateSaved")), dSaved) Then Continue For
                    If dSaved.Date < udtShow.ShowFrom.Date OrElse dSaved.Date > udtShow.ShowTo.Date Then Continue For
                ElseIf udtShow.ShowView = EnumShowView.ShowView_Active AndAlso Not DBNull.Value.Equals(dr("LayoutActive")) AndAlso Not CBool(dr("LayoutActive")) Then
                    Continue For
                End If
                Dim sGroup As String = NzStr(dr("MaterialName"))
                If sGroup = "" Then sGroup = "Other"
                ' The material text is both key and label, so layouts with the same material share
                ' one node, and a blank material goes under Other.
                Dim nGroup As TreeNode = If(tv.Nodes.ContainsKey(sGroup), tv.Nodes(sGroup), tv.Nodes.Add(sGroup, sGroup))
                ' An empty Tag marks a material node, while layout nodes carry the layout name in
                ' Tag.
                nGroup.Tag = ""
                Dim nLayout As TreeNode = nGroup.Nodes.Add(CStr(dr("Name")), CStr(dr("Name")))
                nLayout.Tag = CStr(dr("Name"))
            Next
        Catch ex As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        Finally
            dt.Dispose()
        End Try
    End Sub

    ''' <summary>Fills frmLayoutSetup.tvStyles with the styles that have pieces (Base layouts).</summary>
    Friend Sub LoadLayoutSetupListbox()
        FillLayoutSetupTree(String.Empty)
    End Sub

    ''' <summary>As LoadLayoutSetupListbox, listing only styles made to fit (client files).</summary>
    Friend Sub LoadLayoutSetupClientListbox()
        FillLayoutSetupTree("MTFDone")
    End Sub

    ''' <summary>As LoadLayoutSetupListbox, listing only graded styles.</summary>
    Friend Sub LoadLayoutSetupGradedListbox()
        FillLayoutSetupTree("Graded")
    End Sub

    ''' <summary>
    ''' sKind chooses the extra test in StylePasses. An empty value adds none, while "MTFDone" and
    ''' "Graded" keep only client and graded styles.
    ''' </summary>
    Private Sub FillLayoutSetupTree(ByVal sKind As String)
        Dim dt As New DataTable
        Try
            Dim tv As TreeView = frmLayoutSetup.tvStyles
            tv.Nodes.Clear()
            Using cnx As New SqlCeConnection(gsStylesData)
                Dim cmd As New SqlCeCommand("SELECT * FROM Styles WHERE BodyType = @BodyType ORDER BY StyleNum", cnx)
                ' Filters on udtShow.ShowBodyType, unlike LoadLayoutsListBox, which uses
                ' udtGlobal.BodyType.
                cmd.Parameters.AddWithValue("@BodyType", udtShow.ShowBodyType)
                Dim da As New SqlCeDataAdapter(cmd)
                da.Fill(dt)
            End Using
            For Each dr As DataRow In dt.Rows
                If Not StylePasses(dr, sKind) Then Continue For
                Dim sGarment As String = NzStr(dr("GarmentType"))
                If sGarment = "" Then sGarment = "Other"
                ' The garment text is key and label, so styles of one garment type share a node,
                ' and a blank type goes under Other.
                Dim nGarment As TreeNode = If(tv.Nodes.ContainsKey(sGarment), tv.Nodes(sGarment), tv.Nodes.Add(sGarment, sGarment))
                nGarment.Tag = ""
                Dim sStyleNum As String = CStr(dr("StyleNum"))
                Dim nStyle As TreeNode = nGarment.Nodes.Add(sStyleNum, sStyleNum)
                nStyle.Tag = sStyleNum
            Next
            ' The expand state follows udtShow.StylesExpand on every rebuild.
            If udtShow.StylesExpand Then tv.ExpandAll() Else tv.CollapseAll()
        Catch ex As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        Finally
            dt.Dispose()
        End Try
    End Sub

    ' garment, season, view (active / date created) and kind filters; "All" passes everything
    Friend Function StylePasses(ByVal dr As DataRow, ByVal sKind As String) As Boolean
        ' Styles with no pieces are never listed, whatever the filters.
        If CInt(NzNum(dr("NumPieces"))) <= 0 Then Return False
        ' An empty or "All" garment or season filter lets every row through; otherwise the text
        ' must match exactly.
        If udtShow.ShowGarmentType <> "" AndAlso udtShow.ShowGarmentType <> "All" AndAlso NzStr(dr("GarmentType")) <> udtShow.ShowGarmentType Then Return False
        If udtShow.ShowSeason <> "" AndAlso udtShow.ShowSeason <> "All" AndAlso NzStr(dr("Season")) <> udtShow.ShowSeason Then Return False
        ' The date view tests DateCreated by calendar day and skips the active test. Every other
        ' view, SHOW_BY_ALL included, drops styles flagged inactive, while a NULL flag passes.
        If udtShow.ShowView = SHOW_BY_DATE Then
            Dim dCreated As Date
            If Not Date.TryParse(NzStr(dr("DateCreated")), dCreated) Then Return False
            If dCreated.Date < udtShow.ShowFrom.Date OrElse dCreated.Date > udtShow.ShowTo.Date Then Return False
        ElseIf Not DBNull.Value.Equals(dr("StyleActive")) AndAlso Not CBool(dr("StyleActive")) Then
            Return False
        End If
        ' Any other sKind, including empty, returns True once the filters above pass. A graded
        ' style passes when either grading flag is set, and a NULL flag counts as not done.
        Select Case sKind
            Case "MTFDone"
                Return Not DBNull.Value.Equals(dr("MTFDone")) AndAlso CBool(dr("MTFDone"))
            Case "Graded"
                Return (Not DBNull.Value.Equals(dr("CGRGradingDone")) AndAlso CBool(dr("CGRGradingDone"))) OrElse
                       (Not DBNull.Value.Equals(dr("MGRGradingDone")) AndAlso CBool(dr("MGRGradingDone")))
        End Select
        Return True
    End Function

    ''' <summary>Loads udtStyle for udtStyle.StyleNum and the current body type.</summary>
    Friend Sub LoadStyleRecord()
        Dim dt As New DataTable
        Try
            Using cnx As New SqlCeConnection(gsStylesData)
                ' StyleNum and body type must both match. With no row, udtStyle keeps its previous
                ' values.
                Dim cmd As New SqlCeCommand("SELECT * FROM Styles WHERE StyleNum = @StyleNum AND BodyType = @BodyType", cnx)
                cmd.Parameters.AddWithValue("@StyleNum", If(udtStyle.StyleNum, String.Empty))
                cmd.Parameters.AddWithValue("@BodyType", udtGlobal.BodyType)
                Dim da As New SqlCeDataAdapter(cmd)
                da.Fill(dt)
            End Using
            If dt.Rows.Count <> 0 Then
                Dim dr As DataRow = dt.Rows(0)
                udtStyle.StyleName = NzStr(dr("StyleName"))
                udtStyle.Season = NzStr(dr("Season"))
                udtStyle.sGarmentType = NzStr(dr("GarmentType"))
                ' Trimmed so that padding in the stored text does not reach the screens.
                udtStyle.DateCreated = NzStr(dr("DateCreated")).Trim
                udtStyle.StyleActive = Not DBNull.Value.Equals(dr("StyleActive")) AndAlso CBool(dr("StyleActive"))
                udtStyle.SizeRange = NzStr(dr("SizeRange"))
                udtStyle.MTFDone = Not DBNull.Value.Equals(dr("MTFDone")) AndAlso CBool(dr("MTFDone"))
                udtStyle.LayoutSaved = Not DBNull.Value.Equals(dr("LayoutSaved")) AndAlso CBool(dr("LayoutSaved"))
                udtStyle.Description = NzStr(dr("Description"))
                udtStyle.StyleType = CInt(NzNum(dr("StyleType")))
            End If
        Catch ex As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        Finally
            dt.Dispose()
        End Try
    End Sub

    ''' <summary>Loads udtPatterns (pieces, their types and sides) for udtStyle.StyleNum.</summary>
    Friend Sub LoadPatternRecord()
        Dim dt As New DataTable
        Try
            udtPatterns.StyleNum = udtStyle.StyleNum
            ' NumPieces is reset before the query, so a missing style leaves it 0. The piece
            ' arrays keep their previous contents in that case.
            udtPatterns.NumPieces = 0
            Using cnx As New SqlCeConnection(gsStylesData)
                Dim cmd As New SqlCeCommand("SELECT * FROM Styles WHERE StyleNum = @StyleNum AND BodyType = @BodyType", cnx)
                cmd.Parameters.AddWithValue("@StyleNum", If(udtStyle.StyleNum, String.Empty))
                cmd.Parameters.AddWithValue("@BodyType", udtGlobal.BodyType)
                Dim da As New SqlCeDataAdapter(cmd)
                da.Fill(dt)
            End Using
            If dt.Rows.Count <> 0 Then
                Dim dr As DataRow = dt.Rows(0)
                udtPatterns.NumPieces = CInt(NzNum(dr("NumPieces")))
                udtPatterns.TagsDone = CInt(NzNum(dr("TagsDone")))
                ' SplitList sizes each array to NumPieces, with at least one slot, so the three
                ' arrays stay aligned by piece index.
                udtPatterns.PieceNames = SplitList(dr("PieceNames"), udtPatterns.NumPieces)
                udtPatterns.PieceTypes = SplitList(dr("PieceTypes"), udtPatterns.NumPieces)
                udtPatterns.BodySide = SplitList(dr("BodySide"), udtPatterns.NumPieces)
            End If
        Catch ex As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        Finally
            dt.Dispose()
        End Try
    End Sub

    ''' <summary>Loads udtSizeRange for udtStyle.SizeRange. An unknown name leaves SizeCount 0.</summary>
    Friend Sub LoadSizeRangeRecord()
        Dim dt As New DataTable
        Try
            udtSizeRange.SizeRangeName = udtStyle.SizeRange
            ' SizeCount is zeroed first and set only after all sizes are read, so a failed or
            ' empty lookup leaves it 0.
            udtSizeRange.SizeCount = 0
            ' Size ranges are read from the grading database, not the styles database.
            Using cnx As New SqlCeConnection(gsGradingData)
                Dim cmd As New SqlCeCommand("SELECT * FROM SizeRanges WHERE SizeRangeName = @SizeRangeName", cnx)
                cmd.Parameters.AddWithValue("@SizeRangeName", If(udtSizeRange.SizeRangeName, String.Empty))
                Dim da As New SqlCeDataAdapter(cmd)
                da.Fill(dt)
            End Using
            If dt.Rows.Count <> 0 Then
                Dim dr As DataRow = dt.Rows(0)
                Dim iCount As Integer = CInt(NzNum(dr("SizeCount")))
                ' At least one slot is allocated, so Sizes(0) exists even for a count of 0. The
                ' number of sizes comes from SizeCount, not from the array length.
                ReDim udtSizeRange.Sizes(Math.Max(iCount, 1) - 1)
                For i As Integer = 0 To iCount - 1
                    ' Sizes are stored in columns Size1, Size2 and so on, so with SizeCount 3,
                    ' Size1..Size3 fill Sizes(0)..Sizes(2).
                    udtSizeRange.Sizes(i) = NzStr(dr("Size" & CStr(i + 1)))
                Next
                udtSizeRange.SizeCount = iCount
                ' Read only when the table has a BaseSize column; otherwise BaseSizeName keeps its
                ' old value.
                If dt.Columns.Contains("BaseSize") Then udtSizeRange.BaseSizeName = NzStr(dr("BaseSize"))
            End If
        Catch ex As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        Finally
            dt.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Returns exactly max(iCount, 1) items, padding with empty strings or dropping extra parts.
    ''' "Front,Back," with iCount 3 gives Front, Back and an empty item, and with iCount 1 gives
    ''' Front.
    ''' </summary>
    Private Function SplitList(ByVal oValue As Object, ByVal iCount As Integer) As String()
        Dim sItems(Math.Max(iCount, 1) - 1) As String
        Dim sParts() As String = NzStr(oValue).Split(","c)
        For i As Integer = 0 To sItems.Length - 1
            If i < sParts.Length Then sItems(i) = sParts(i) Else sItems(i) = String.Empty
        Next
        Return sItems
    End Function

    ''' <summary>
    ''' NULL or Nothing becomes an empty string, so callers can compare and split the result without
    ''' checks.
    ''' </summary>
    Private Function NzStr(ByVal oValue As Object) As String
        If oValue Is Nothing OrElse DBNull.Value.Equals(oValue) Then Return ""
        Return CStr(oValue)
    End Function

    ''' <summary>
    ''' NULL or Nothing becomes 0. Text that is not numeric still makes CDbl throw, and the calling
    ''' routine's handler reports it.
    ''' </summary>
    Private Function NzNum(ByVal oValue As Object) As Double
        If oValue Is Nothing OrElse DBNull.Value.Equals(oValue) Then Return 0
        Return CDbl(oValue)
    End Function

End Module
