' Reads and writes spec-sheet, style and size-range records in SQL Server Compact databases,
' moving them between the tables and the shared globals udtSpecSheet, udtSpecTemplate and
' udtStyle, or into the tvStyles tree and the cboSizeRange list. Spec-sheet rows are always keyed
' by table name plus the current udtGlobal.BodyType and udtSpecSheet.Type, so those globals must
' be set before any lookup or update. LoadSpecStylesListBox filters style rows by the udtShow
' settings and passes each match to SetSpecStyleTree, which builds one tree branch per style.
' GetSizeRangeName writes udtStyle.SizeRange, which is the key GetSizeCount then reads. Every
' method reports exceptions through GeneralError and does not rethrow, so callers see default or
' partly filled globals instead of an error.
Imports System.Data.SqlServerCe
Imports Cameo8.PFAM

Module modSpecTablesDBRecords

#Region "Declarations"

    ''' <summary>
    ''' Scratch node for the child entries SetSpecStyleTree adds; it is overwritten for each child
    ''' and each style, so it holds only the last node created.
    ''' </summary>
    Private Nodx As TreeNode = Nothing
    ''' <summary>
    ''' Top-level node for the style SetSpecStyleTree is building; its children are added before the
    ''' next call replaces it.
    ''' </summary>
    Private RootNode As TreeNode = Nothing

#End Region


#Region "CheckFor..."
    ''' <summary>
    ''' Returns True when SpecTables holds at least one row whose TableName matches
    ''' udtSpecSheet.Name (Nothing is sent as an empty string) for the current body type and sheet
    ''' type. It returns False both when no row matches and when the query fails, because the error
    ''' is only reported.
    ''' </summary>
    Friend Function CheckForSpecTableName() As Boolean

        Dim SpecsCnx As New SqlCeConnection(gsSpecsData)
        Dim Sql As String
        Dim SpecsDta As New DataTable

        CheckForSpecTableName = False

        Try

            ' Body type and sheet type are concatenated into the SQL as numbers, while the name
            ' goes in as a parameter; the three together identify one spec table entry.
            Sql = "SELECT * FROM SpecTables WHERE TableName = @TableName" & _
                  " AND BodyType = " & udtGlobal.BodyType & _
                  " AND SpecType = " & udtSpecSheet.Type

            ' The connection is not opened here; the adapter's Fill opens and closes it itself
            ' when it finds it closed.
            Dim SpecDBCmd As New SqlCeDataAdapter(Sql, SpecsCnx)
            SpecDBCmd.SelectCommand.Parameters.AddWithValue("@TableName", If(udtSpecSheet.Name, ""))
            SpecDBCmd.Fill(SpecsDta)

            If SpecsDta.Rows.Count = 0 Then
                'INFO:  No records in Database.

            Else
                CheckForSpecTableName = True
            End If

        Catch excpt As Exception
            Dim sMod As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sMod, excpt)
        Finally
            SpecsDta.Dispose()
        End Try

    End Function


    ''' <summary>
    ''' Same check as CheckForSpecTableName, but for the companion sewing entry, whose table name is
    ''' the spec sheet name plus "_Sewing". For example, a sheet named ABC123 is looked up as
    ''' ABC123_Sewing.
    ''' </summary>
    Friend Function CheckForSewingSpecTableName() As Boolean

        Dim SpecsCnx As New SqlCeConnection(gsSpecsData)
        Dim Sql As String
        Dim SpecsDta As New DataTable


        CheckForSewingSpecTableName = False

        Try

            Sql = "SELECT * FROM SpecTables WHERE TableName = @TableName" & _
                  " AND BodyType = " & udtGlobal.BodyType & _
                  " AND SpecType = " & udtSpecSheet.Type

            Dim SpecDBCmd As New SqlCeDataAdapter(Sql, SpecsCnx)
            ' VB's & treats a Nothing name as an empty string, so a missing name searches for
            ' "_Sewing" alone rather than failing.
            SpecDBCmd.SelectCommand.Parameters.AddWithValue("@TableName", udtSpecSheet.Name & "_Sewing")
            SpecDBCmd.Fill(SpecsDta)

            If SpecsDta.Rows.Count = 0 Then
                'This table does not exist...
            Else
                CheckForSewingSpecTableName = True
            End If

        Catch excpt As Exception
            Dim sMod As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sMod, excpt)
        Finally
            SpecsDta.Dispose()
        End Try

    End Function

#End Region

#Region "LoadListBox..."
    ''' <summary>
    ''' Rebuilds the tvStyles tree from every row of Styles in StyleNum order and adds each row that
    ''' passes the udtShow filters through SetSpecStyleTree. ShowView chooses the extra filter: All
    ''' requires StyleActive to be true, DateRange requires DateCreated to fall within
    ''' ShowFrom..ShowTo inclusive, and any other view applies neither. In every view the body type
    ''' must equal ShowBodyType, and season and garment type must each match or their filter must be
    ''' "All".
    ''' </summary>
    Friend Sub LoadSpecStylesListBox()

        Dim SpecsCnx As New SqlCeConnection(gsStylesData)
        Dim Sql As String
        Dim SpecsDta As New DataTable
        Dim SpecsRow As DataRow

        Try

            ' Clearing first keeps the tree from accumulating duplicate styles across repeated
            ' loads.
            tvStyles.Nodes.Clear()

            Sql = "SELECT * FROM Styles ORDER BY StyleNum"
            Dim DBCmd As New SqlCeDataAdapter(Sql, SpecsCnx)
            DBCmd.Fill(SpecsDta)

            Dim Ndx As Integer
            For Each SpecsRow In SpecsDta.Rows
                ' Ndx counts rows alongside the For Each, so this reassignment fetches the same
                ' row the loop already supplied.
                SpecsRow = SpecsDta.Rows(Ndx)

                If udtShow.ShowView = enuShowView.All Then
                    ' Each DBNull check runs before its conversion through AndAlso, so a null
                    ' column fails the filter instead of throwing.
                    If Not DBNull.Value.Equals(SpecsRow("StyleActive")) AndAlso CBool(SpecsRow("StyleActive")) Then
                        If Not DBNull.Value.Equals(SpecsRow("BodyType")) AndAlso CInt(SpecsRow("BodyType")) = udtShow.ShowBodyType Then
                            ' Or does not short-circuit, but its left side is already
                            ' null-guarded, so the "All" wildcard lets any season through,
                            ' including a null one.
                            If (Not DBNull.Value.Equals(SpecsRow("Season")) AndAlso CStr(SpecsRow("Season")) = udtShow.ShowSeason) Or _
                                udtShow.ShowSeason = "All" Then
                                If (Not DBNull.Value.Equals(SpecsRow("GarmentType")) AndAlso CStr(SpecsRow("GarmentType")) = udtShow.ShowGarmentType) Or _
                                    udtShow.ShowGarmentType = "All" Then
                                    ' Passes the four sheet-present flags that decide which child
                                    ' nodes get a check icon.
                                    SetSpecStyleTree(CStr(SpecsRow("StyleNum")), CStr(SpecsRow("GarmentType")), CBool(SpecsRow("SpecSheet")), CBool(SpecsRow("SewingSpecSheet")), CBool(SpecsRow("CostSheet")), CBool(SpecsRow("PatternSpecSheet")))
                                End If
                            End If
                        End If
                    End If

                ElseIf udtShow.ShowView = enuShowView.DateRange Then
                    ' Both bounds are inclusive, and And evaluates both comparisons. Unlike the
                    ' All view, this view does not exclude inactive styles.
                    If CDate(SpecsRow("DateCreated")) >= udtShow.ShowFrom And CDate(SpecsRow("DateCreated")) <= udtShow.ShowTo Then
                        If Not DBNull.Value.Equals(SpecsRow("BodyType")) AndAlso CInt(SpecsRow("BodyType")) = udtShow.ShowBodyType Then
                            If (Not DBNull.Value.Equals(SpecsRow("Season")) AndAlso CStr(SpecsRow("Season")) = udtShow.ShowSeason) Or _
                                udtShow.ShowSeason = "All" Then
                                If (Not DBNull.Value.Equals(SpecsRow("GarmentType")) AndAlso CStr(SpecsRow("GarmentType")) = udtShow.ShowGarmentType) Or _
                                    udtShow.ShowGarmentType = "All" Then
                                    SetSpecStyleTree(CStr(SpecsRow("StyleNum")), CStr(SpecsRow("GarmentType")), CBool(SpecsRow("SpecSheet")), CBool(SpecsRow("SewingSpecSheet")), CBool(SpecsRow("CostSheet")), CBool(SpecsRow("PatternSpecSheet")))
                                End If
                            End If
                        End If
                    End If

                Else
                    ' The fallback view checks neither StyleActive nor DateCreated, only body
                    ' type, season and garment type.
                    If Not DBNull.Value.Equals(SpecsRow("BodyType")) AndAlso CInt(SpecsRow("BodyType")) = udtShow.ShowBodyType Then
                        If (Not DBNull.Value.Equals(SpecsRow("Season")) AndAlso CStr(SpecsRow("Season")) = udtShow.ShowSeason) Or _
                            udtShow.ShowSeason = "All" Then
                            If (Not DBNull.Value.Equals(SpecsRow("GarmentType")) AndAlso CStr(SpecsRow("GarmentType")) = udtShow.ShowGarmentType) Or _
                                udtShow.ShowGarmentType = "All" Then
                                SetSpecStyleTree(CStr(SpecsRow("StyleNum")), CStr(SpecsRow("GarmentType")), CBool(SpecsRow("SpecSheet")), CBool(SpecsRow("SewingSpecSheet")), CBool(SpecsRow("CostSheet")), CBool(SpecsRow("PatternSpecSheet")))
                            End If
                        End If
                    End If
                End If
                ' Advances the row index used by the reassignment at the top of the loop.
                Ndx += 1
            Next
        Catch excpt As Exception
            Dim sMod As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sMod, excpt)
        Finally
            SpecsDta.Dispose()
        End Try

    End Sub

#End Region

#Region "LoadRecord..."
    ''' <summary>
    ''' Loads the first SpecTables row for the current name, body type and sheet type into
    ''' udtSpecSheet, and its template list into udtSpecTemplate. Columns holding DBNull are
    ''' skipped, so the matching global keeps its earlier value. When no row matches, neither global
    ''' changes.
    ''' </summary>
    Friend Sub LoadSpecSheetRecord()

        Dim SpecsCnx As New SqlCeConnection(gsSpecsData)
        Dim Sql As String
        Dim SpecsDta As New DataTable


        Try

            Sql = "SELECT * FROM SpecTables WHERE TableName = @TableName" & _
                  " AND BodyType = " & udtGlobal.BodyType & _
                  " AND SpecType = " & udtSpecSheet.Type

            Dim SpecDBCmd As New SqlCeDataAdapter(Sql, SpecsCnx)
            SpecDBCmd.SelectCommand.Parameters.AddWithValue("@TableName", If(udtSpecSheet.Name, ""))
            SpecDBCmd.Fill(SpecsDta)

            If SpecsDta.Rows.Count <> 0 Then
                Dim SpecRow As DataRow = SpecsDta.Rows(0)

                If Not DBNull.Value.Equals(SpecRow("Image1")) Then udtSpecSheet.Image1 = SpecRow("Image1")
                If Not DBNull.Value.Equals(SpecRow("Image2")) Then udtSpecSheet.Image2 = SpecRow("Image2")
                If Not DBNull.Value.Equals(SpecRow("Image3")) Then udtSpecSheet.Image3 = SpecRow("Image3")
                If Not DBNull.Value.Equals(SpecRow("Comments")) Then udtSpecSheet.Comments = SpecRow("Comments")
                If Not DBNull.Value.Equals(SpecRow("DateCreated")) Then udtSpecSheet.DateCreated = SpecRow("DateCreated")

                'Only for Specs Sheets...
                If udtSpecSheet.Type = enuSheetSpecType.Spec Then
                    ' Size data is read only for spec-type sheets; other sheet types leave
                    ' BaseSize, iBaseSize, SizeCount and Sizes as they were.
                    If Not DBNull.Value.Equals(SpecRow("BaseSize")) Then udtSpecSheet.BaseSize = SpecRow("BaseSize")
                    If Not DBNull.Value.Equals(SpecRow("iBaseSize")) Then udtSpecSheet.iBaseSize = SpecRow("iBaseSize")
                    If Not DBNull.Value.Equals(SpecRow("SizeCount")) Then udtSpecSheet.SizeCount = SpecRow("SizeCount")

                    ' ReDim takes an upper index, so Sizes gets SizeCount + 1 slots. The loop
                    ' fills only the first SizeCount of them, and the last slot stays at its
                    ' default.
                    ReDim udtSpecSheet.Sizes(udtSpecSheet.SizeCount)
                    Dim iSizeItem As Integer
                    For iSizeItem = 0 To udtSpecSheet.SizeCount - 1
                        ' Size names are read by column position, not by name, starting at ordinal
                        ' 8 of SELECT *. With SizeCount = 5, ordinals 8 through 12 fill Sizes(0)
                        ' to Sizes(4), so the table's column order must keep the sizes there.
                        If Not DBNull.Value.Equals(SpecRow(iSizeItem + 8)) Then udtSpecSheet.Sizes(iSizeItem) = SpecRow(iSizeItem + 8)
                    Next
                End If

                Dim TemplateStr As String = Nothing
                Dim TemplateName As String = Nothing
                Dim TPos1 As Integer
                Dim TPos2 As Integer

                ' A null TemplateCount keeps the previous udtSpecTemplate.Count, and the array is
                ' resized from that value.
                If Not DBNull.Value.Equals(SpecRow("TemplateCount")) Then udtSpecTemplate.Count = SpecRow("TemplateCount")
                ReDim udtSpecTemplate.Templates(udtSpecTemplate.Count)
                ' Templates holds names that are each followed by a comma, for example
                ' "Base,Trim,".
                If Not DBNull.Value.Equals(SpecRow("Templates")) Then TemplateStr = SpecRow("Templates").ToString

                ' Walks the string with 1-based positions: TPos1 starts at 1, then moves to one
                ' past the last comma. For "Base,Trim," with Count 2, the first pass finds the
                ' comma at 5 and takes Mid(1, 4) = "Base". The second pass starts at 6, finds the
                ' comma at 10 and takes Mid(6, 4) = "Trim".
                For Ndx As Integer = 0 To udtSpecTemplate.Count - 1
                    ' TPos1 is 0 only before the first pass, which marks the start of the string.
                    If TPos1 = 0 Then
                        TPos1 = 1
                    Else
                        TPos1 = TPos2 + 1
                    End If
                    TPos2 = InStr(TPos1, TemplateStr, ",")
                    ' When no further comma is found, TemplateName is not updated, so that slot
                    ' receives the previous name, or Nothing on the first pass. The next pass then
                    ' starts again at position 1.
                    If TPos2 > 0 Then
                        TemplateName = Mid(TemplateStr, TPos1, TPos2 - TPos1)
                    End If
                    udtSpecTemplate.Templates(Ndx) = TemplateName
                Next
            End If

        Catch excpt As Exception
            Dim sMod As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sMod, excpt)
        Finally
            SpecsDta.Dispose()
        End Try

    End Sub

#End Region

#Region "UpdateRecord..."
    ''' <summary>
    ''' Writes the three images, the comments and the creation date from udtSpecSheet back to the
    ''' SpecTables row with the same name, body type and sheet type. Nothing values are sent as
    ''' empty strings. Sizes and templates are not written here. If no row matches, the update
    ''' changes nothing and raises no error.
    ''' </summary>
    Friend Sub UpdateSpecSheetInMasterTable()

        Dim SpecsCnx As New SqlCeConnection(gsSpecsData)
        Dim SpecsCmd As New SqlCeCommand

        Try

            SpecsCmd.Connection = SpecsCnx
            ' Unlike the adapter-based reads, ExecuteNonQuery needs an open connection. It is
            ' opened here and closed in Finally even when the update fails.
            SpecsCnx.Open()

            Dim Sql As String

            Sql = "UPDATE SpecTables SET Image1 = @Image1, " & _
                                      "Image2 = @Image2, " & _
                                      "Image3 = @Image3, " & _
                                      "Comments = @Comments, " & _
                                      "DateCreated = @DateCreated" & _
                  " WHERE TableName = @TableName" & _
                  " AND BodyType = " & udtGlobal.BodyType & _
                  " AND SpecType = " & udtSpecSheet.Type
            SpecsCmd.CommandText = Sql
            SpecsCmd.Parameters.AddWithValue("@Image1", If(udtSpecSheet.Image1, ""))
            SpecsCmd.Parameters.AddWithValue("@Image2", If(udtSpecSheet.Image2, ""))
            SpecsCmd.Parameters.AddWithValue("@Image3", If(udtSpecSheet.Image3, ""))
            SpecsCmd.Parameters.AddWithValue("@Comments", If(udtSpecSheet.Comments, ""))
            SpecsCmd.Parameters.AddWithValue("@DateCreated", If(udtSpecSheet.DateCreated, ""))
            SpecsCmd.Parameters.AddWithValue("@TableName", If(udtSpecSheet.Name, ""))
            SpecsCmd.ExecuteNonQuery()

        Catch excpt As Exception
            Dim sMod As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sMod, excpt)
        Finally
            SpecsCnx.Close()
        End Try

    End Sub

#End Region

#Region "Get SizeRange Info"
    ''' <summary>
    ''' Copies the base size, its index, the size count and the size names from the SizeRanges row
    ''' named by udtStyle.SizeRange, for the current body type, into udtSpecSheet. GetSizeRangeName
    ''' sets udtStyle.SizeRange, so calling it first makes this lookup follow the style's grade rule
    ''' table. Null columns and a missing row leave the existing values in place.
    ''' </summary>
    Friend Sub GetSizeCount()

        Dim SizesCnx As New SqlCeConnection(gsGradingData)

        Dim Sql As String
        Dim SizesDta As New DataTable

        Try

            Sql = "SELECT * FROM SizeRanges" & _
                  " WHERE SizeRangeName = @SizeRangeName" & _
                  " AND BodyType = " & udtGlobal.BodyType
            Dim SDBCmd As New SqlCeDataAdapter(Sql, SizesCnx)
            SDBCmd.SelectCommand.Parameters.AddWithValue("@SizeRangeName", If(udtStyle.SizeRange, ""))
            SDBCmd.Fill(SizesDta)

            If SizesDta.Rows.Count <> 0 Then
                Dim SizesRow As DataRow = SizesDta.Rows(0)
                If Not DBNull.Value.Equals(SizesRow("BaseSize")) Then udtSpecSheet.BaseSize = SizesRow("BaseSize")
                If Not DBNull.Value.Equals(SizesRow("iBaseSize")) Then udtSpecSheet.iBaseSize = SizesRow("iBaseSize")
                If Not DBNull.Value.Equals(SizesRow("SizeCount")) Then udtSpecSheet.SizeCount = SizesRow("SizeCount")
                ' As in LoadSpecSheetRecord, the array gets SizeCount + 1 slots and only the first
                ' SizeCount are filled.
                ReDim udtSpecSheet.Sizes(udtSpecSheet.SizeCount)

                Dim iSize As Integer
                For iSize = 0 To udtSpecSheet.SizeCount - 1
                    ' Size names start at column ordinal 3 here. With SizeCount = 4, ordinals 3 to
                    ' 6 fill Sizes(0) to Sizes(3), so the positions depend on the SizeRanges
                    ' column order.
                    If Not DBNull.Value.Equals(SizesRow(iSize + 3)) Then udtSpecSheet.Sizes(iSize) = SizesRow(iSize + 3)
                Next
            End If

        Catch excpt As Exception
            Dim sMod As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sMod, excpt)
        Finally
            SizesDta.Dispose()
        End Try

    End Sub

    ''' <summary>
    ''' Fills cboSizeRange with the names of all size ranges for the current body type, in the order
    ''' the table returns them. The body-type filter runs in code after every row is loaded, not in
    ''' the SQL.
    ''' </summary>
    Friend Sub LoadSizeRangesComboBox()

        Dim SizeRangeCnx As New SqlCeConnection(gsGradingData)
        Dim Sql As String
        Dim SizeRangeDta As New DataTable
        Dim SizeRangeRow As DataRow

        Try

            ' Clearing first lets the list be reloaded after the body type changes without keeping
            ' old names.
            cboSizeRange.Properties.Items.Clear()

            Sql = "SELECT * FROM SizeRanges"
            Dim DBCmd As New SqlCeDataAdapter(Sql, SizeRangeCnx)
            DBCmd.Fill(SizeRangeDta)

            Dim iSizeRange As Integer
            For Each SizeRangeRow In SizeRangeDta.Rows
                ' Same index-tracking pattern as in LoadSpecStylesListBox; it reloads the current
                ' row.
                SizeRangeRow = SizeRangeDta.Rows(iSizeRange)

                If CInt(SizeRangeRow("BodyType")) = udtGlobal.BodyType Then
                    cboSizeRange.Properties.Items.Add(CStr(SizeRangeRow("SizeRangeName")))
                End If
                iSizeRange += 1
            Next

        Catch excpt As Exception
            Dim sMod As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sMod, excpt)
        Finally
            SizeRangeDta.Dispose()
        End Try

    End Sub

    ''' <summary>
    ''' Sets udtStyle.SizeRange from the rule table linked to the style. Grade method 1 looks up
    ''' udtStyle.MGRTableName and method 2 looks up udtStyle.CGRTableName, each in RuleTables for
    ''' the current body type and that grade method. Any other method value, no matching row or a
    ''' null SizeRangeName leaves udtStyle.SizeRange unchanged.
    ''' </summary>
    Friend Sub GetSizeRangeName(ByVal iGradeMethod As Integer)

        Dim RulesCnx As New SqlCeConnection(gsGradingData)
        Dim Sql As String
        Dim RulesDta As New DataTable


        Try

            Select Case iGradeMethod
                Case 1
                    ' The grade method is part of the filter, so the same table name stored under
                    ' both methods is told apart by this value.
                    Sql = "SELECT * FROM RuleTables WHERE TableName = @TableName" & _
                          " AND BodyType = " & udtGlobal.BodyType & _
                          " AND GradeMethod = " & iGradeMethod

                    Dim SpecDBCmd As New SqlCeDataAdapter(Sql, RulesCnx)
                    SpecDBCmd.SelectCommand.Parameters.AddWithValue("@TableName", If(udtStyle.MGRTableName, ""))
                    SpecDBCmd.Fill(RulesDta)

                    If RulesDta.Rows.Count <> 0 Then
                        Dim RulesRow As DataRow = RulesDta.Rows(0)

                        If Not DBNull.Value.Equals(RulesRow("SizeRangeName")) Then udtStyle.SizeRange = RulesRow("SizeRangeName")
                    End If

                Case 2
                    Sql = "SELECT * FROM RuleTables WHERE TableName = @TableName" & _
                          " AND BodyType = " & udtGlobal.BodyType & _
                          " AND GradeMethod = " & iGradeMethod

                    Dim SpecDBCmd As New SqlCeDataAdapter(Sql, RulesCnx)
                    SpecDBCmd.SelectCommand.Parameters.AddWithValue("@TableName", If(udtStyle.CGRTableName, ""))
                    SpecDBCmd.Fill(RulesDta)

                    If RulesDta.Rows.Count <> 0 Then
                        Dim RulesRow As DataRow = RulesDta.Rows(0)

                        If Not DBNull.Value.Equals(RulesRow("SizeRangeName")) Then udtStyle.SizeRange = RulesRow("SizeRangeName")
                    End If
            End Select
        Catch excpt As Exception
            Dim sMod As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sMod, excpt)
        Finally
            RulesDta.Dispose()
        End Try

    End Sub

#End Region


#Region "PropertyBox"
    ''' <summary>
    ''' Adds one top-level node for a style, named and tagged with the upper-cased style number,
    ''' with a garment type child and one child per sheet kind. udtSpecSheet.Type chooses which
    ''' sheet child appears, and -1 shows all four. Each sheet child shows a check icon when its
    ''' flag is True and a no-check icon otherwise. Every node carries the same tag, so selecting
    ''' any of them identifies the style.
    ''' </summary>
    Private Sub SetSpecStyleTree(ByVal sStyleName As String, ByVal sGarmentType As String, _
                                 ByVal bSpecSheet As Boolean, ByVal bSewingSpecSheet As Boolean, _
                                 ByVal bCostSheet As Boolean, ByVal bPatternSpecSheet As Boolean)

        Try

            ' Nodes are appended, so the tree keeps the StyleNum order in which
            ' LoadSpecStylesListBox supplies rows.
            RootNode = tvStyles.Nodes.Add(sStyleName.ToUpper)
            RootNode.Tag = sStyleName.ToUpper
            RootNode.ImageIndex = enuStyleImage.styleFolder
            RootNode.SelectedImageIndex = enuStyleImage.styleFolder

            Nodx = RootNode.Nodes.Add("Garment Type: " & sGarmentType)
            Nodx.ImageIndex = enuStyleImage.styleType
            Nodx.SelectedImageIndex = enuStyleImage.styleType
            Nodx.Tag = sStyleName.ToUpper

            ' For example, a Type of Sewing adds only the Sewing Spec Sheet child, while -1 adds
            ' the Garment, Sewing, Cost and Pattern children in that order.
            If udtSpecSheet.Type = enuSheetSpecType.Spec Or udtSpecSheet.Type = -1 Then
                Nodx = RootNode.Nodes.Add("Garment Spec Sheet")
                Select Case bSpecSheet
                    Case True
                        Nodx.ImageIndex = enuStyleImage.styleCheck
                        Nodx.SelectedImageIndex = enuStyleImage.styleCheck
                    Case Else
                        Nodx.ImageIndex = enuStyleImage.styleNoCheck
                        Nodx.SelectedImageIndex = enuStyleImage.styleNoCheck
                End Select
                Nodx.Tag = sStyleName.ToUpper
            End If

            If udtSpecSheet.Type = enuSheetSpecType.Sewing Or udtSpecSheet.Type = -1 Then
                Nodx = RootNode.Nodes.Add("Sewing Spec Sheet")
                Select Case bSewingSpecSheet
                    Case True
                        Nodx.ImageIndex = enuStyleImage.styleCheck
                        Nodx.SelectedImageIndex = enuStyleImage.styleCheck
                    Case Else
                        Nodx.ImageIndex = enuStyleImage.styleNoCheck
                        Nodx.SelectedImageIndex = enuStyleImage.styleNoCheck
                End Select
                Nodx.Tag = sStyleName.ToUpper
            End If

            If udtSpecSheet.Type = enuSheetSpecType.Cost Or udtSpecSheet.Type = -1 Then
                Nodx = RootNode.Nodes.Add("Cost Sheet")
                Select Case bCostSheet
                    Case True
                        Nodx.ImageIndex = enuStyleImage.styleCheck
                        Nodx.SelectedImageIndex = enuStyleImage.styleCheck
                    Case Else
                        Nodx.ImageIndex = enuStyleImage.styleNoCheck
                        Nodx.SelectedImageIndex = enuStyleImage.styleNoCheck
                End Select
                Nodx.Tag = sStyleName.ToUpper
            End If

            If udtSpecSheet.Type = enuSheetSpecType.Pattern Or udtSpecSheet.Type = -1 Then
                Nodx = RootNode.Nodes.Add("Pattern Spec Sheet")
                Select Case bPatternSpecSheet
                    Case True
                        Nodx.ImageIndex = enuStyleImage.styleCheck
                        Nodx.SelectedImageIndex = enuStyleImage.styleCheck
                    Case Else
                        Nodx.ImageIndex = enuStyleImage.styleNoCheck
                        Nodx.SelectedImageIndex = enuStyleImage.styleNoCheck
                End Select
                Nodx.Tag = sStyleName.ToUpper
            End If

            ' Expanding and scrolling happen for each style, so with StylesExpand set, the view
            ' ends on the last style added.
            If udtShow.StylesExpand Then
                RootNode.ExpandAll()
                RootNode.EnsureVisible()
            End If

        Catch excpt As Exception
            ' Errors are caught inside this method, so a failure while building one style's nodes
            ' does not stop LoadSpecStylesListBox from adding the rest.
            Dim sMod As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sMod, excpt)
        End Try

    End Sub

#End Region


End Module
