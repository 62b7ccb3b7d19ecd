' Keeps the Materials and MaterialGroups tables of a SQL Server Compact database in step with the
' shared udtMaterial record and the tvMaterials tree and group combo boxes. The record methods key
' on udtMaterial.Name, so callers set it before loading, checking, saving or deleting. Saving
' inserts a row holding only the name and then updates every other column, and each update also
' adds a MaterialGroups row for the group and type pair when none exists. The listing methods read
' udtShow for their filters. Most errors go to GeneralError, while LoadMaterialRecord uses
' GeneralErrorNoDialog.
Imports System.Data.Common
Imports System.Data.SqlServerCe

Friend Module modMaterialsDBRecords
    ''' <summary>
    ''' Scratch reference to the child node SetMaterialsTree added last; it is overwritten for each
    ''' of the three children of every material.
    ''' </summary>
    Private Nodx As TreeNode
    ''' <summary>
    ''' Root node of the material SetMaterialsTree added last; it holds no meaning between calls.
    ''' </summary>
    Private RootNode As TreeNode
    ''' <summary>
    ''' Rebuilds tvMaterials from every Materials row, adding through SetMaterialsTree only the rows
    ''' that pass the udtShow filters. The connection is never opened here because the data adapter
    ''' opens and closes it around Fill.
    ''' </summary>
    Friend Sub LoadMaterialsListBox()
        Dim cn As New SqlCeConnection(gsMaterialsData)

        Using dtMaterialsList As New DataTable

            Try
                Dim strSQL As String = "SELECT * FROM Materials"
                Dim da As New SqlCeDataAdapter(strSQL, cn)
                da.Fill(dtMaterialsList)
                ' The tree is cleared only after Fill succeeds, so a failed query leaves the
                ' previous tree on screen.
                tvMaterials.Nodes.Clear()
                Dim rowCnt As Integer
                For Each row As DataRow In dtMaterialsList.Rows
                    ' rowCnt advances once per pass, so this fetches the same row the For Each
                    ' loop already yielded.
                    row = dtMaterialsList.Rows(rowCnt)
                    'set tree view
                    'Is this a hidden record?
                    If udtShow.ShowView = 1 Then
                        If CBool(row("Active")) Then
                            ' "All" acts as a wildcard for each filter. For example, with type
                            ' "All" and group "Denim", a row of any type is listed if its
                            ' MaterialGroup is "Denim". Or does not short-circuit, so the row's
                            ' Type is converted even when the filter is "All".
                            If CStr(row("Type")) = udtShow.ShowMaterialType Or udtShow.ShowMaterialType = "All" Then
                                If CStr(row("MaterialGroup")) = udtShow.ShowMaterialGroup Or udtShow.ShowMaterialGroup = "All" Then
                                    Call SetMaterialsTree(CStr(row("Name")), CBool(row("Active")), CStr(row("CodeNum")), CStr(row("Type")), CStr(row("MaterialGroup")))
                                End If
                            End If
                        End If
                    Else
                        ' Same type and group filters as above, applied without the Active check.
                        If CStr(row("Type")) = udtShow.ShowMaterialType Or udtShow.ShowMaterialType = "All" Then
                            If CStr(row("MaterialGroup")) = udtShow.ShowMaterialGroup Or udtShow.ShowMaterialGroup = "All" Then
                                Call SetMaterialsTree(CStr(row("Name")), CBool(row("Active")), CStr(row("CodeNum")), CStr(row("Type")), CStr(row("MaterialGroup")))
                            End If
                        End If
                    End If
                    rowCnt += 1
                Next
            Catch ex As Exception
                'Log and display error message
                Dim strProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
                ' Rows added before the failure stay in the tree.
                Call GeneralError(strProcName, ex)

            End Try
        End Using
    End Sub
    ''' <summary>
    ''' Returns True when at least one Materials row has udtMaterial.Name. It returns False both
    ''' when no row matches and when the query fails, because res is only set after a successful
    ''' Fill.
    ''' </summary>
    Friend Function CheckForMaterialsRecord() As Boolean
        Dim cn As New SqlCeConnection(gsMaterialsData)

        Dim res As Boolean = False

        Using dtMaterials As New DataTable
            Try
                Dim strSQL As String = "SELECT * FROM Materials " &
                                       "WHERE Name = @Name"
                Dim da As New SqlCeDataAdapter(strSQL, cn)
                ' A Nothing name is sent as an empty string, so it matches rows whose Name is
                ' empty rather than none.
                da.SelectCommand.Parameters.AddWithValue("@Name", If(udtMaterial.Name, ""))
                da.Fill(dtMaterials)
                If dtMaterials.Rows.Count = 0 Then

                Else
                    res = True
                End If
            Catch ex As Exception

                'Log and display error message
                Dim strProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
                Call GeneralError(strProcName, ex)
            End Try
        End Using
        Return res
    End Function

    ''' <summary>
    ''' Creates a material in two steps. It inserts a row with only Name, then UpdateMaterialsRecord
    ''' fills the other columns by matching that name, so the insert has to come first.
    ''' </summary>
    Friend Sub SaveMaterialsRecord()
        Dim cn As New SqlCeConnection(gsMaterialsData)
        Dim cmd As New SqlCeCommand
        Try
            cmd.Connection = cn
            cn.Open()
            Dim sql As String
            sql = "INSERT INTO Materials(Name) " &
                                     "VALUES (@Name)"
            cmd.CommandText = sql
            cmd.Parameters.AddWithValue("@Name", If(udtMaterial.Name, ""))
            ' If more than one row already has this name, the later update and delete affect all
            ' of them.
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            'Log and display error message
            Dim strProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            Call GeneralError(strProcName, ex)
        Finally
            cn.Close()
        End Try
        ' Runs even when the insert failed, so an existing row with the same name is overwritten
        ' by the current udtMaterial values.
        Call UpdateMaterialsRecord()
        'Save material group
        Dim res As Boolean = CheckForMaterialGroupRecord()
        If res = False Then
            Call SaveMaterialGroups()
        End If
    End Sub
    ''' <summary>
    ''' Writes every udtMaterial field except Name to all Materials rows whose Name matches, then
    ''' adds the material's group to MaterialGroups if it is missing. Nothing is written when no row
    ''' has the name.
    ''' </summary>
    Friend Sub UpdateMaterialsRecord()
        Dim cn As New SqlCeConnection(gsMaterialsData)
        Dim cmd As New SqlCeCommand
        Try
            cmd.Connection = cn
            cn.Open()
            Dim sql As String
            sql = "UPDATE Materials SET DatePurchased = @DatePurchased" &
                                      ", Active = @Active" &
                    ", MaterialGroup = @MaterialGroup" &
                    ", Type = @Type" &
                    ", CodeNum = @CodeNum" &
                  ", SpreadType = @SpreadType" &
                 ", Description = @Description" &
                  ", Colors = @Colors" &
                  ", ColorName = @ColorName" &
                     ", Width = @Width" &
                   ", TSelvage = @TSelvage" &
                   ", BSelvage = @BSelvage" &
                  ", Direction = @Direction" &
             ", MaterialImage = @MaterialImage" &
              ", Construction = @Construction" &
                  ", Fibers = @Fibers" &
                ", StripePlaidName = @StripePlaidName" &
                      ", Size = @Size" &
                    ", Weight = @Weight" &
                    ", Vendor = @Vendor" &
                     ", Price = @Price" &
                  ", Quantity = @Quantity" &
              ", QuantityUnits = @QuantityUnits" &
              ", QuantityLeft = @QuantityLeft" &
              " WHERE Name = @Name"
            cmd.CommandText = sql
            ' String fields that are Nothing are stored as empty strings, never as NULL.
            ' DatePurchased is stored as a string here and read back with CStr.
            cmd.Parameters.AddWithValue("@DatePurchased", If(udtMaterial.DatePurchased, ""))
            cmd.Parameters.AddWithValue("@Active", udtMaterial.Active)
            cmd.Parameters.AddWithValue("@MaterialGroup", If(udtMaterial.Group, ""))
            cmd.Parameters.AddWithValue("@Type", If(udtMaterial.Type, ""))
            cmd.Parameters.AddWithValue("@CodeNum", If(udtMaterial.Code, ""))
            cmd.Parameters.AddWithValue("@SpreadType", If(udtMaterial.SpreadType, ""))
            cmd.Parameters.AddWithValue("@Description", If(udtMaterial.Description, ""))
            cmd.Parameters.AddWithValue("@Colors", If(udtMaterial.Colors, ""))
            cmd.Parameters.AddWithValue("@ColorName", If(udtMaterial.ColorName, ""))
            ' Numeric and Boolean fields are passed as they are, so AddWithValue takes each
            ' parameter's type from the field's value.
            cmd.Parameters.AddWithValue("@Width", udtMaterial.Width)
            cmd.Parameters.AddWithValue("@TSelvage", udtMaterial.TopSelvage)
            cmd.Parameters.AddWithValue("@BSelvage", udtMaterial.BottomSelvage)
            cmd.Parameters.AddWithValue("@Direction", If(udtMaterial.Direction, ""))
            cmd.Parameters.AddWithValue("@MaterialImage", If(udtMaterial.ImageName, ""))
            cmd.Parameters.AddWithValue("@Construction", If(udtMaterial.Construction, ""))
            cmd.Parameters.AddWithValue("@Fibers", If(udtMaterial.Fibers, ""))
            cmd.Parameters.AddWithValue("@StripePlaidName", If(udtMaterial.StripePlaidName, ""))
            cmd.Parameters.AddWithValue("@Size", udtMaterial.Size)
            cmd.Parameters.AddWithValue("@Weight", udtMaterial.Weight)
            cmd.Parameters.AddWithValue("@Vendor", If(udtMaterial.VendorName, ""))
            cmd.Parameters.AddWithValue("@Price", udtMaterial.Price)
            cmd.Parameters.AddWithValue("@Quantity", udtMaterial.Quantity)
            cmd.Parameters.AddWithValue("@QuantityUnits", If(udtMaterial.Units, ""))
            cmd.Parameters.AddWithValue("@QuantityLeft", udtMaterial.QuantityLeft)
            cmd.Parameters.AddWithValue("@Name", If(udtMaterial.Name, ""))
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            'Log and display error message
            Dim strProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            Call GeneralError(strProcName, ex)
        Finally
            cn.Close()
        End Try
        'check for material group record
        Dim res As Boolean = CheckForMaterialGroupRecord()
        If res = False Then
            Call SaveMaterialGroups()
        End If
    End Sub
    ''' <summary>
    ''' Copies the first Materials row with udtMaterial.Name into udtMaterial. Columns that hold
    ''' DBNull leave the field's previous value in place, so values from an earlier material can
    ''' remain.
    ''' </summary>
    Friend Sub LoadMaterialRecord()
        Dim cn As New SqlCeConnection(gsMaterialsData)
        Using dt As New DataTable             'using ensures correct disposal of resources
            Try
                Dim strSQL As String = "SELECT * FROM Materials " &
                                       "WHERE Name = @Name"
                Dim da As New SqlCeDataAdapter(strSQL, cn)
                da.SelectCommand.Parameters.AddWithValue("@Name", If(udtMaterial.Name, ""))
                da.Fill(dt)
                If dt.Rows.Count = 0 Then
                    ' No match returns with udtMaterial unchanged, and the Using block still
                    ' disposes the table.
                    Exit Sub
                Else
                    Dim row As DataRow
                    'If the count is more than 1, there is a dup record.
                    row = dt.Rows(0)
                    ' Every column is checked for DBNull before conversion because CStr, CBool and
                    ' CDbl throw on DBNull.
                    If Not DBNull.Value.Equals(row("Name")) Then udtMaterial.Name = CStr(row("Name"))
                    If Not DBNull.Value.Equals(row("Active")) Then udtMaterial.Active = CBool(row("Active"))
                    If Not DBNull.Value.Equals(row("CodeNum")) Then udtMaterial.Code = CStr(row("CodeNum"))
                    If Not DBNull.Value.Equals(row("MaterialGroup")) Then udtMaterial.Group = CStr(row("MaterialGroup"))
                    If Not DBNull.Value.Equals(row("Description")) Then udtMaterial.Description = CStr(row("Description"))
                    If Not DBNull.Value.Equals(row("Colors")) Then udtMaterial.Colors = CStr(row("Colors"))
                    If Not DBNull.Value.Equals(row("ColorName")) Then udtMaterial.ColorName = CStr(row("ColorName"))
                    If Not DBNull.Value.Equals(row("Width")) Then udtMaterial.Width = CDbl(row("Width"))
                    If Not DBNull.Value.Equals(row("TSelvage")) Then udtMaterial.TopSelvage = CDbl(row("TSelvage"))
                    If Not DBNull.Value.Equals(row("BSelvage")) Then udtMaterial.BottomSelvage = CDbl(row("BSelvage"))
                    If Not DBNull.Value.Equals(row("Direction")) Then udtMaterial.Direction = CStr(row("Direction"))
                    If Not DBNull.Value.Equals(row("Vendor")) Then udtMaterial.VendorName = CStr(row("Vendor"))
                    If Not DBNull.Value.Equals(row("Price")) Then udtMaterial.Price = CDbl(row("Price"))
                    If Not DBNull.Value.Equals(row("Quantity")) Then udtMaterial.Quantity = CDbl(row("Quantity"))
                    If Not DBNull.Value.Equals(row("QuantityUnits")) Then udtMaterial.Units = CStr(row("QuantityUnits"))
                    If Not DBNull.Value.Equals(row("MaterialImage")) Then udtMaterial.ImageName = CStr(row("MaterialImage"))
                    If Not DBNull.Value.Equals(row("Construction")) Then udtMaterial.Construction = CStr(row("Construction"))
                    If Not DBNull.Value.Equals(row("Fibers")) Then udtMaterial.Fibers = CStr(row("Fibers"))
                    If Not DBNull.Value.Equals(row("StripePlaidName")) Then udtMaterial.StripePlaidName = CStr(row("StripePlaidName"))
                    If Not DBNull.Value.Equals(row("SpreadType")) Then udtMaterial.SpreadType = CStr(row("SpreadType"))
                    If Not DBNull.Value.Equals(row("Weight")) Then udtMaterial.Weight = CDbl(row("Weight"))
                    If Not DBNull.Value.Equals(row("Size")) Then udtMaterial.Size = CDbl(row("Size"))
                    If Not DBNull.Value.Equals(row("QuantityLeft")) Then udtMaterial.QuantityLeft = CDbl(row("QuantityLeft"))
                    If Not DBNull.Value.Equals(row("Type")) Then udtMaterial.Type = CStr(row("Type"))
                    If Not DBNull.Value.Equals(row("DatePurchased")) Then udtMaterial.DatePurchased = CStr(row("DatePurchased"))

                End If
            Catch ex As Exception
                'Log and display error message
                Dim strProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
                ' Failures here are logged without a dialog, and any fields already copied keep
                ' their new values.
                Call GeneralErrorNoDialog(strProcName, ex)
            End Try
        End Using
    End Sub
    ''' <summary>
    ''' Deletes every Materials row named udtMaterial.Name, then rebuilds the tree even if the
    ''' delete failed. MaterialGroups rows are left as they are.
    ''' </summary>
    Friend Sub DeleteMaterialsRecord()
        Dim cn As New SqlCeConnection(gsMaterialsData)
        Dim cmd As New SqlCeCommand
        Try
            cmd.Connection = cn
            cn.Open()
            Dim sql As String
            sql = "DELETE FROM Materials WHERE Name = @Name"
            cmd.CommandText = sql
            cmd.Parameters.AddWithValue("@Name", If(udtMaterial.Name, ""))
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            'Log and display error message
            Dim strProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            Call GeneralError(strProcName, ex)
        End Try
        'Reload material list
        Call LoadMaterialsListBox()
    End Sub

    ''' <summary>
    ''' Fills cboMaterialGroup with the names of the groups whose Type equals udtMaterial.Type, in
    ''' table order, and adds no "All" entry.
    ''' </summary>
    Friend Sub LoadMaterialGroups()
        Dim cn As New SqlCeConnection(gsMaterialsData)

        Using dtMaterialGroups As New DataTable
            Try
                Dim strSQL As String = "SELECT * FROM MaterialGroups"
                Dim da As New SqlCeDataAdapter(strSQL, cn)
                da.Fill(dtMaterialGroups)
                ' The list is cleared before rows are added, so calling this again after a type
                ' change replaces the choices.
                cboMaterialGroup.Properties.Items.Clear()
                Dim rowCnt As Integer
                For Each row As DataRow In dtMaterialGroups.Rows
                    row = dtMaterialGroups.Rows(rowCnt)
                    ' VB string equality treats Nothing as equal to "", so an unset
                    ' udtMaterial.Type matches groups stored with an empty Type.
                    If udtMaterial.Type = CStr(row("Type")) Then
                        cboMaterialGroup.Properties.Items.Add(CStr(row("Name")))
                    End If
                    rowCnt += 1
                Next
            Catch ex As Exception
                'Log and display error message
                Dim strProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
                Call GeneralError(strProcName, ex)

            End Try
        End Using
    End Sub
    ''' <summary>
    ''' Returns True when MaterialGroups already has the pair formed by udtMaterial.Group and
    ''' udtMaterial.Type, so the same group name under two types counts as two records. Errors leave
    ''' the result False, which leads callers to attempt an insert.
    ''' </summary>
    Friend Function CheckForMaterialGroupRecord() As Boolean
        Dim cn As New SqlCeConnection(gsMaterialsData)

        Dim res As Boolean = False

        Using dtMaterialGroups As New DataTable
            Try
                Dim strSQL As String = "SELECT * FROM MaterialGroups " &
                                       "WHERE Name = @Name AND Type = @Type"
                Dim da As New SqlCeDataAdapter(strSQL, cn)
                da.SelectCommand.Parameters.AddWithValue("@Name", If(udtMaterial.Group, ""))
                da.SelectCommand.Parameters.AddWithValue("@Type", If(udtMaterial.Type, ""))
                da.Fill(dtMaterialGroups)
                If dtMaterialGroups.Rows.Count = 0 Then

                Else
                    res = True
                End If
            Catch ex As Exception

                'Log and display error message
                Dim strProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
                Call GeneralError(strProcName, ex)
            End Try
        End Using
        Return res
    End Function

    ''' <summary>
    ''' Inserts the group and type pair from udtMaterial. Callers check CheckForMaterialGroupRecord
    ''' first because this method does not check for duplicates itself.
    ''' </summary>
    Friend Sub SaveMaterialGroups()
        Dim cn As New SqlCeConnection(gsMaterialsData)
        Dim cmd As New SqlCeCommand
        Try
            cmd.Connection = cn
            cn.Open()
            Dim sql As String
            sql = "INSERT INTO MaterialGroups(Name, Type) " &
                                     "VALUES (@Name, @Type)"
            cmd.CommandText = sql
            cmd.Parameters.AddWithValue("@Name", If(udtMaterial.Group, ""))
            cmd.Parameters.AddWithValue("@Type", If(udtMaterial.Type, ""))
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            'Log and display error message
            Dim strProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            Call GeneralError(strProcName, ex)
        Finally
            cn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Rebuilds the group filter combo on frmMaterials for the type chosen in
    ''' udtShow.ShowMaterialType.
    ''' </summary>
    Friend Sub LoadShowMaterialGroups()
        Dim cn As New SqlCeConnection(gsMaterialsData)

        Using dtMaterialGroups As New DataTable
            Try
                Dim strSQL As String = "SELECT * FROM MaterialGroups"
                Dim da As New SqlCeDataAdapter(strSQL, cn)
                da.Fill(dtMaterialGroups)
                frmMaterials.cboShowGroup.Properties.Items.Clear()
                ' "All" goes first so the wildcard that LoadMaterialsListBox checks for is always
                ' available.
                frmMaterials.cboShowGroup.Properties.Items.Add("All")
                Dim rowCnt As Integer
                For Each row As DataRow In dtMaterialGroups.Rows
                    row = dtMaterialGroups.Rows(rowCnt)
                    If udtShow.ShowMaterialType = CStr(row("Type")) Then
                        frmMaterials.cboShowGroup.Properties.Items.Add(CStr(row("Name")))
                    End If
                    rowCnt += 1
                Next
                ' Resets the selected filter to "All" after each rebuild, so a group from the
                ' previous type does not stay selected.
                frmMaterials.cboShowGroup.Text = "All"
            Catch ex As Exception
                'Log and display error message
                Dim strProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
                Call GeneralError(strProcName, ex)

            End Try
        End Using

    End Sub

    ''' <summary>
    ''' Appends the fixed construction choices without clearing the combo, so each call adds another
    ''' copy of the list.
    ''' </summary>
    Friend Sub LoadConstruction()
        cboConstruction.Properties.Items.Add("Woven")
        cboConstruction.Properties.Items.Add("Knit")
        cboConstruction.Properties.Items.Add("Non Woven")
        cboConstruction.Properties.Items.Add("Metal")
        cboConstruction.Properties.Items.Add("Plastic")
        cboConstruction.Properties.Items.Add("Other")
    End Sub
    ''' <summary>
    ''' Appends the fixed spread choices without clearing the combo first.
    ''' </summary>
    Friend Sub LoadSpreadTypes()
        cboSpreadType.Properties.Items.Add("Flat")
        cboSpreadType.Properties.Items.Add("Folded")
        cboSpreadType.Properties.Items.Add("Tube")
        cboSpreadType.Properties.Items.Add("Faced")
        cboSpreadType.Properties.Items.Add("Center Selvage")
    End Sub
    ''' <summary>
    ''' Appends the fixed direction choices without clearing the combo first.
    ''' </summary>
    Friend Sub LoadDirectionCombo()
        cboDirection.Properties.Items.Add("Any Way")
        cboDirection.Properties.Items.Add("One Way")
        cboDirection.Properties.Items.Add("Two Way")
    End Sub

    ''' <summary>
    ''' Adds one root node per material, labelled and tagged with the upper-cased name, with three
    ''' children showing code, type and group. Each child also carries the upper-cased name in Tag,
    ''' so any node leads back to its material.
    ''' </summary>
    Private Sub SetMaterialsTree(sMaterialName As String, bActive As Boolean, sCode As String, sMaterialType As String, sGroup As String)
        Const bIsRoot As Boolean = True
        RootNode = tvMaterials.Nodes.Add(sMaterialName.ToUpper)
        RootNode.Tag = sMaterialName.ToUpper
        ' bIsRoot is the constant True, so the second case handles active materials. Inactive
        ' materials use image 0 and active ones use image 1, and images 2 to 4 mark the code, type
        ' and group children.
        Select Case bActive
            Case False
                RootNode.ImageIndex = 0
                RootNode.SelectedImageIndex = 0
            Case bIsRoot
                RootNode.ImageIndex = 1
                RootNode.SelectedImageIndex = 1
        End Select
        ' Children are added in the order code, type, group, and Nodx is reused for each one.
        Nodx = RootNode.Nodes.Add(sCode)
        Nodx.ImageIndex = 2
        Nodx.SelectedImageIndex = 2
        Nodx.Tag = sMaterialName.ToUpper
        Nodx = RootNode.Nodes.Add(sMaterialType)
        Nodx.ImageIndex = 3
        Nodx.SelectedImageIndex = 3
        Nodx.Tag = sMaterialName.ToUpper
        Nodx = RootNode.Nodes.Add(sGroup)
        Nodx.ImageIndex = 4
        Nodx.SelectedImageIndex = 4
        Nodx.Tag = sMaterialName.ToUpper
        ' When StylesExpand is on, each material is expanded and scrolled into view as it is
        ' added, so the view ends on the last material added.
        If udtShow.StylesExpand = True Then
            RootNode.ExpandAll()
            RootNode.EnsureVisible()
        End If

    End Sub

End Module
