''' <summary>
''' Records 012's forms read from the Styles and Grading databases: the style and its pieces, size
''' ranges, grade rule tables and the pattern viewer's lists.
''' </summary>
Module modPDSRecords

    ''' <summary>Loads udtStyle for udtStyle.StyleNum and the current body type. With no matching row
    ''' udtStyle is left as it was.</summary>
    Friend Sub LoadStyleRecord()
        Dim dt As New DataTable
        Try
            Using cnx As New SqlCeConnection(gsStylesData)
                Dim cmd As New SqlCeCommand("SELECT * FROM Styles WHERE StyleNum = @StyleNum AND BodyType = @BodyType", cnx)
                ' A null style number is sent as an empty string.
                cmd.Parameters.AddWithValue("@StyleNum", If(udtStyle.StyleNum, String.Empty))
                cmd.Parameters.AddWithValue("@BodyType", udtGlobal.BodyType)
                Dim da As New SqlCeDataAdapter(cmd)
                ' Fill opens the closed connection for the query and closes it again, and Using
                ' then disposes it.
                da.Fill(dt)
            End Using
            ' Only the first matching row is read. Each column is copied only when it is not
            ' DBNull, so a null column keeps whatever udtStyle held before.
            If dt.Rows.Count <> 0 Then
                Dim dr As DataRow = dt.Rows(0)
                If Not DBNull.Value.Equals(dr("StyleName")) Then udtStyle.StyleName = CStr(dr("StyleName"))
                If Not DBNull.Value.Equals(dr("Season")) Then udtStyle.Season = CStr(dr("Season"))
                If Not DBNull.Value.Equals(dr("GarmentType")) Then udtStyle.sGarmentType = CStr(dr("GarmentType"))
                ' DateCreated is kept as text and trimmed, and StylePasses later parses it with
                ' Date.TryParse.
                If Not DBNull.Value.Equals(dr("DateCreated")) Then udtStyle.DateCreated = Trim(CStr(dr("DateCreated")))
                If Not DBNull.Value.Equals(dr("StyleActive")) Then udtStyle.StyleActive = CBool(dr("StyleActive"))
                If Not DBNull.Value.Equals(dr("SizeRange")) Then udtStyle.SizeRange = CStr(dr("SizeRange"))
                If Not DBNull.Value.Equals(dr("CGRGradeMethod")) Then udtStyle.CGRGradeMethod = CBool(dr("CGRGradeMethod"))
                If Not DBNull.Value.Equals(dr("MGRGradeMethod")) Then udtStyle.MGRGradeMethod = CBool(dr("MGRGradeMethod"))
                If Not DBNull.Value.Equals(dr("CGRTableName")) Then udtStyle.CGRTableName = CStr(dr("CGRTableName"))
                If Not DBNull.Value.Equals(dr("MGRTableName")) Then udtStyle.MGRTableName = CStr(dr("MGRTableName"))
                If Not DBNull.Value.Equals(dr("CGRGradingDone")) Then udtStyle.CGRGradingDone = CBool(dr("CGRGradingDone"))
                If Not DBNull.Value.Equals(dr("MGRGradingDone")) Then udtStyle.MGRGradingDone = CBool(dr("MGRGradingDone"))
                If Not DBNull.Value.Equals(dr("MTFDone")) Then udtStyle.MTFDone = CBool(dr("MTFDone"))
                If Not DBNull.Value.Equals(dr("Description")) Then udtStyle.Description = CStr(dr("Description"))
                If Not DBNull.Value.Equals(dr("StyleType")) Then udtStyle.StyleType = CInt(dr("StyleType"))
            End If
        Catch ex As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        Finally
            ' Finally disposes the table whether or not the query or the copying fails.
            dt.Dispose()
        End Try
    End Sub

    ''' <summary>Loads udtPatterns (pieces, their types and sides) for udtStyle.StyleNum. The lists
    ''' are stored comma-terminated ("FRONT,BACK,").</summary>
    Friend Sub LoadPatternRecord()
        Dim dt As New DataTable
        Try
            ' NumPieces is reset before the query, so when no row matches, NumPieces is 0 while
            ' the piece arrays keep their earlier contents.
            udtPatterns.StyleNum = udtStyle.StyleNum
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
                If Not DBNull.Value.Equals(dr("NumPieces")) Then udtPatterns.NumPieces = CInt(dr("NumPieces"))
                If Not DBNull.Value.Equals(dr("TagsDone")) Then udtPatterns.TagsDone = CInt(dr("TagsDone"))
                If Not DBNull.Value.Equals(dr("RulesDone")) Then udtPatterns.RulesDone = CInt(dr("RulesDone"))
                ' NumPieces is read first because it sizes each array. For example, "FRONT,BACK,"
                ' with 2 pieces gives FRONT and BACK, and the empty part after the last comma is
                ' dropped.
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

    ''' <summary>
    ''' Splits a comma-separated column into exactly iCount items, or into one item when iCount is 0
    ''' or less. Missing items become empty strings and extra items are dropped. For example,
    ''' "FRONT," with a count of 3 gives FRONT followed by two empty strings, and "FRONT,BACK," with
    ''' a count of 0 gives FRONT alone.
    ''' </summary>
    Private Function SplitList(ByVal oValue As Object, ByVal iCount As Integer) As String()
        ' At least one slot is kept so callers can always read index 0.
        Dim sItems(Math.Max(iCount, 1) - 1) As String
        ' A null column returns the array with every entry Nothing, not empty strings.
        If DBNull.Value.Equals(oValue) Then Return sItems
        Dim sParts() As String = CStr(oValue).Split(","c)
        For i As Integer = 0 To sItems.Length - 1
            If i < sParts.Length Then sItems(i) = sParts(i) Else sItems(i) = String.Empty
        Next
        Return sItems
    End Function

    ''' <summary>Fills frmDockerOB.cboSizeRange with the size ranges of the current body type.</summary>
    Friend Sub LoadSizeRangesComboBox()
        Dim dt As New DataTable
        Try
            ' Clearing first means each call rebuilds the list instead of appending to it.
            frmDockerOB.cboSizeRange.Properties.Items.Clear()
            Using cnx As New SqlCeConnection(gsGradingData)
                Dim cmd As New SqlCeCommand("SELECT SizeRangeName FROM SizeRanges WHERE BodyType = @BodyType", cnx)
                cmd.Parameters.AddWithValue("@BodyType", udtGlobal.BodyType)
                Dim da As New SqlCeDataAdapter(cmd)
                da.Fill(dt)
            End Using
            For Each dr As DataRow In dt.Rows
                ' Names appear in the order the database returns them, as the query has no ORDER
                ' BY.
                frmDockerOB.cboSizeRange.Properties.Items.Add(CStr(dr("SizeRangeName")))
            Next
        Catch ex As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        Finally
            dt.Dispose()
        End Try
    End Sub

    ''' <summary>Loads udtSizeRange (sizes, base size) for udtSizeRange.SizeRangeName. An unknown
    ''' name leaves SizeCount 0.</summary>
    Friend Sub LoadSizeRangeRecord()
        Dim dt As New DataTable
        Try
            ' The count is reset before the query, so SizeCount is also 0 when the query throws.
            udtSizeRange.SizeCount = 0
            Using cnx As New SqlCeConnection(gsGradingData)
                Dim cmd As New SqlCeCommand("SELECT * FROM SizeRanges WHERE SizeRangeName = @SizeRangeName", cnx)
                cmd.Parameters.AddWithValue("@SizeRangeName", If(udtSizeRange.SizeRangeName, String.Empty))
                Dim da As New SqlCeDataAdapter(cmd)
                da.Fill(dt)
            End Using
            If dt.Rows.Count <> 0 Then
                Dim dr As DataRow = dt.Rows(0)
                ' ReadSizes replaces udtSizeRange.Sizes through its ByRef argument.
                udtSizeRange.SizeCount = ReadSizes(dr, udtSizeRange.Sizes)
                ' A null base size keeps the earlier BaseSizeName and iBaseSize.
                If Not DBNull.Value.Equals(dr("BaseSize")) Then udtSizeRange.BaseSizeName = CStr(dr("BaseSize"))
                If Not DBNull.Value.Equals(dr("iBaseSize")) Then udtSizeRange.iBaseSize = CInt(dr("iBaseSize"))
            End If
        Catch ex As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        Finally
            dt.Dispose()
        End Try
    End Sub

    ' reads Size1 .. SizeN of a SizeRanges row into sSizes and returns N (the row's SizeCount)
    Private Function ReadSizes(ByVal dr As DataRow, ByRef sSizes() As String) As Integer
        Dim iCount As Integer = 0
        If Not DBNull.Value.Equals(dr("SizeCount")) Then iCount = CInt(dr("SizeCount"))
        ' ReDim without Preserve discards the earlier sizes, and at least one slot is kept. For
        ' example, a SizeCount of 3 fills entries 0 to 2 from columns Size1 to Size3.
        ReDim sSizes(Math.Max(iCount, 1) - 1)
        For i As Integer = 0 To iCount - 1
            ' A null SizeK column leaves entry K-1 as Nothing.
            If Not DBNull.Value.Equals(dr("Size" & CStr(i + 1))) Then sSizes(i) = CStr(dr("Size" & CStr(i + 1)))
        Next
        Return iCount
    End Function

    ''' <summary>Loads udtRuleTable for the style's full-grade (CGR) table.</summary>
    Friend Sub LoadCGRRuleTable()
        LoadRuleTable(udtStyle.CGRTableName, GradeCGR)
    End Sub

    ''' <summary>Loads udtRuleTable for the style's partial-grade (MGR) table.</summary>
    Friend Sub LoadMGRRuleTable()
        LoadRuleTable(udtStyle.MGRTableName, GradeMGR)
    End Sub

    ' The rule table names its size range; its sizes come from SizeRanges, and the range becomes
    ' the current udtSizeRange name too.
    Private Sub LoadRuleTable(ByVal sTableName As String, ByVal iGradeMethod As Integer)
        Dim dt As New DataTable
        Dim dtSizes As New DataTable
        Try
            ' Name, method and a zero SizeCount are set first, so a missing table leaves
            ' udtRuleTable naming what was asked for, with no sizes.
            udtRuleTable.TableName = sTableName
            udtRuleTable.GradeMethod = iGradeMethod
            udtRuleTable.SizeCount = 0
            ' Rule tables and size ranges both come from the grading database, while style records
            ' come from the styles database.
            Using cnx As New SqlCeConnection(gsGradingData)
                Dim cmd As New SqlCeCommand("SELECT * FROM RuleTables WHERE TableName = @TableName AND GradeMethod = @GradeMethod", cnx)
                cmd.Parameters.AddWithValue("@TableName", If(sTableName, String.Empty))
                cmd.Parameters.AddWithValue("@GradeMethod", iGradeMethod)
                Dim da As New SqlCeDataAdapter(cmd)
                da.Fill(dt)
                ' Leaving here still disposes the connection through Using and both tables through
                ' Finally.
                If dt.Rows.Count = 0 Then Exit Sub
                udtRuleTable.SizeRangeName = CStr(dt.Rows(0)("SizeRangeName"))
                ' Both queries share one connection, and Fill opens and closes it for each.
                Dim cmdSizes As New SqlCeCommand("SELECT * FROM SizeRanges WHERE SizeRangeName = @SizeRangeName", cnx)
                cmdSizes.Parameters.AddWithValue("@SizeRangeName", udtRuleTable.SizeRangeName)
                Dim daSizes As New SqlCeDataAdapter(cmdSizes)
                daSizes.Fill(dtSizes)
            End Using
            ' Only the name of udtSizeRange changes here, even when no SizeRanges row is found.
            ' The sizes themselves go into udtRuleTable.
            udtSizeRange.SizeRangeName = udtRuleTable.SizeRangeName
            If dtSizes.Rows.Count <> 0 Then
                Dim dr As DataRow = dtSizes.Rows(0)
                udtRuleTable.SizeCount = ReadSizes(dr, udtRuleTable.Sizes)
                ' Base size fields are copied the same way into udtRuleTable and keep their
                ' earlier values when null.
                If Not DBNull.Value.Equals(dr("BaseSize")) Then udtRuleTable.BaseSizeName = CStr(dr("BaseSize"))
                If Not DBNull.Value.Equals(dr("iBaseSize")) Then udtRuleTable.iBaseSize = CInt(dr("iBaseSize"))
            End If
        Catch ex As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        Finally
            dt.Dispose()
            dtSizes.Dispose()
        End Try
    End Sub

    ''' <summary>Fills frmPatternViewer.tvStyles with the styles of the current body type that pass
    ''' the view (active styles, or created within udtShow.ShowFrom..ShowTo), garment and season
    ''' filters ("All" passes everything), one node per garment type, each style's Tag its number.</summary>
    Friend Sub LoadPatternViewerListbox()
        ' An empty kind applies only the view, garment and season filters.
        FillPatternViewerTree(String.Empty)
    End Sub

    ''' <summary>As LoadPatternViewerListbox, listing only styles made to fit (client files).</summary>
    Friend Sub LoadPatternViewerClientListbox()
        FillPatternViewerTree("MTFDone")
    End Sub

    ''' <summary>As LoadPatternViewerListbox, listing only graded styles.</summary>
    Friend Sub LoadPatternViewerGradedListbox()
        FillPatternViewerTree("Graded")
    End Sub

    Private Sub FillPatternViewerTree(ByVal sKind As String)
        Dim dt As New DataTable
        Try
            Dim tv As TreeView = frmPatternViewer.tvStyles
            ' Each call rebuilds the tree from scratch.
            tv.Nodes.Clear()
            Using cnx As New SqlCeConnection(gsStylesData)
                ' Styles come sorted by number, so each garment's styles are in number order, and
                ' garment nodes appear in the order of their first style.
                Dim cmd As New SqlCeCommand("SELECT * FROM Styles WHERE BodyType = @BodyType ORDER BY StyleNum", cnx)
                cmd.Parameters.AddWithValue("@BodyType", udtGlobal.BodyType)
                Dim da As New SqlCeDataAdapter(cmd)
                da.Fill(dt)
            End Using
            For Each dr As DataRow In dt.Rows
                If Not StylePasses(dr, sKind) Then Continue For
                ' A null or empty garment type is grouped under Other.
                Dim sGarment As String = If(DBNull.Value.Equals(dr("GarmentType")), "Other", CStr(dr("GarmentType")))
                If sGarment = String.Empty Then sGarment = "Other"
                Dim nGarment As TreeNode
                ' Garment nodes are keyed by name, and TreeNodeCollection keys ignore case. So
                ' Shirts and SHIRTS share one node, which shows the first spelling met.
                If tv.Nodes.ContainsKey(sGarment) Then
                    nGarment = tv.Nodes(sGarment)
                Else
                    nGarment = tv.Nodes.Add(sGarment, sGarment)
                    ' a garment group opens no style (the viewer reads every clicked node's Tag)
                    nGarment.Tag = String.Empty
                End If
                Dim sStyleNum As String = CStr(dr("StyleNum"))
                Dim sText As String = sStyleNum
                ' For example, number A100 named Blouse shows as A100 - Blouse, and a null or
                ' empty name shows A100 alone.
                If Not DBNull.Value.Equals(dr("StyleName")) AndAlso CStr(dr("StyleName")) <> String.Empty Then sText = sStyleNum & " - " & CStr(dr("StyleName"))
                Dim nStyle As TreeNode = nGarment.Nodes.Add(sStyleNum, sText)
                ' The Tag holds the bare number, so the viewer gets A100 and not the display text.
                nStyle.Tag = sStyleNum
            Next
            ' udtShow.StylesExpand decides whether the rebuilt tree opens fully or shows only the
            ' garment groups.
            If udtShow.StylesExpand Then tv.ExpandAll() Else tv.CollapseAll()
        Catch ex As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        Finally
            dt.Dispose()
        End Try
    End Sub

    Private Function StylePasses(ByVal dr As DataRow, ByVal sKind As String) As Boolean
        ' An empty or All filter passes every row. Any other value must equal the column exactly,
        ' and a null column fails.
        If udtShow.ShowGarmentType <> String.Empty AndAlso udtShow.ShowGarmentType <> "All" Then
            If DBNull.Value.Equals(dr("GarmentType")) OrElse CStr(dr("GarmentType")) <> udtShow.ShowGarmentType Then Return False
        End If
        If udtShow.ShowSeason <> String.Empty AndAlso udtShow.ShowSeason <> "All" Then
            If DBNull.Value.Equals(dr("Season")) OrElse CStr(dr("Season")) <> udtShow.ShowSeason Then Return False
        End If
        ' The date-range view ignores StyleActive. Every other view drops only rows whose
        ' StyleActive is false, so a null passes.
        If udtShow.ShowView = StylesView.DateRange Then
            Dim dCreated As Date
            ' A null or unparsable DateCreated keeps the style out of the date-range view, and
            ' parsing follows the current culture.
            If DBNull.Value.Equals(dr("DateCreated")) OrElse Not Date.TryParse(CStr(dr("DateCreated")), dCreated) Then Return False
            ' Both ends are inclusive in whole days. With a range of 1 Feb to 28 Feb, a style
            ' created on 28 Feb at any hour is listed.
            If dCreated.Date < udtShow.ShowFrom.Date OrElse dCreated.Date > udtShow.ShowTo.Date Then Return False
        ElseIf Not DBNull.Value.Equals(dr("StyleActive")) AndAlso Not CBool(dr("StyleActive")) Then
            Return False
        End If
        ' The kind filter runs last: MTFDone needs that flag true, Graded needs either grading
        ' flag true, and any other kind passes.
        Select Case sKind
            Case "MTFDone"
                Return Not DBNull.Value.Equals(dr("MTFDone")) AndAlso CBool(dr("MTFDone"))
            Case "Graded"
                Return (Not DBNull.Value.Equals(dr("CGRGradingDone")) AndAlso CBool(dr("CGRGradingDone"))) OrElse
                       (Not DBNull.Value.Equals(dr("MGRGradingDone")) AndAlso CBool(dr("MGRGradingDone")))
        End Select
        Return True
    End Function

End Module
