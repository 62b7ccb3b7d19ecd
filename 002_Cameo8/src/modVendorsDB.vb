' Reads and writes rows of the Vendors table in the SQL Server Compact database named by
' gsMaterialsData, moving data between that table, the shared udtVendor record and the vendor
' lists on two forms. Each routine creates its own connection, matches vendor rows by VendorName,
' and sends any exception to GeneralError with its own method name instead of rethrowing it.
' Saving takes two steps: an insert of the account number and name, then UpdateVendorRecord, which
' fills the remaining columns of the row with that name. Update and delete both end by rebuilding
' the vendor list box, so udtVendor.VendorName must be set before checking, loading, saving or
' deleting.
Imports System.Data.SqlServerCe

Module modVendorsDB
    ''***************************************************************************************
    ''Date: Oct 5, 2005
    ''Purpose: Load the Vendors to the List Box
    ''***************************************************************************************
    Friend Sub LoadVendorsListBox()

        ' The connection is never opened here because SqlCeDataAdapter.Fill opens a closed
        ' connection itself and closes it again when it finishes.
        Dim cn As New SqlCeConnection(gsMaterialsData)
        Dim strSQL As String
        Dim dt As New DataTable

        ''Make sure listbox is empty
        frmVendors.lstVendors.Items.Clear()

        ' The list box was already cleared before the Try, so a failed query leaves it empty
        ' rather than showing stale vendors.
        Try
            strSQL = "SELECT * FROM Vendors"
            Dim da As New SqlCeDataAdapter(strSQL, cn)
            da.Fill(dt)

            Dim row As DataRow
            Dim count As Integer
            For Each row In dt.Rows
                ' count starts at zero and goes up by one on each pass, so this indexed row is the
                ' same row that For Each has already supplied.
                row = dt.Rows(count)

                ' With ShowAllVendors set, inactive vendors are listed as well, and the second
                ' argument tells them apart: 1 for an active vendor and 0 for an inactive one.
                If udtShow.ShowAllVendors = True Then
                    If Not DBNull.Value.Equals(row.Item("Active")) Then
                        If CBool(row.Item("Active")) = True Then
                            frmVendors.lstVendors.Items.Add(CStr(row.Item("VendorName")), 1)
                        Else
                            frmVendors.lstVendors.Items.Add(CStr(row.Item("VendorName")), 0)
                        End If
                    Else
                        ' A null Active is treated as active, but the row is added only if it has
                        ' a non-empty name. A null VendorName makes CStr throw, which ends the
                        ' loop in the Catch and keeps the items added so far.
                        If CStr(row.Item("VendorName")) <> "" Then
                            frmVendors.lstVendors.Items.Add(CStr(row.Item("VendorName")), 1)
                        End If
                    End If
                Else
                    ' Without ShowAllVendors, rows whose Active is False are skipped. Rows whose
                    ' Active is True are added without the empty-name check that null-Active rows
                    ' get.
                    If Not DBNull.Value.Equals(row.Item("Active")) Then
                        If CBool(row.Item("Active")) = True Then
                            frmVendors.lstVendors.Items.Add(CStr(row.Item("VendorName")), 1)
                        End If
                    Else
                        If CStr(row.Item("VendorName")) <> "" Then
                            frmVendors.lstVendors.Items.Add(CStr(row.Item("VendorName")), 1)
                        End If
                    End If
                End If

                count += 1
            Next row
        Catch ex As Exception
            ' Gives GeneralError the name of this routine, "LoadVendorsListBox", to identify where
            ' the error happened.
            Dim cMethod As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(cMethod, ex)
        Finally
            dt.Dispose()
        End Try
    End Sub

    ''***************************************************************************************
    ''Date: Oct 5, 2005
    ''Purpose: Load the Vendors ComboBox
    ''***************************************************************************************
    Friend Sub LoadVendorsComboBox()

        Dim cn As New SqlCeConnection(gsMaterialsData)
        Dim strSQL As String
        Dim dt As New DataTable

        Dim row As DataRow
        Dim count As Integer

        Try
            strSQL = "SELECT * FROM Vendors"
            Dim DataAdapter As New SqlCeDataAdapter(strSQL, cn)
            ' The combo box is cleared only after Fill succeeds, so if the query fails the combo
            ' box keeps its previous items.
            DataAdapter.Fill(dt)

            ''Make sure combobox is empty
            frmMaterials.cboVendors.Properties.Items.Clear()

            For Each row In dt.Rows
                row = dt.Rows(count)
                ' Unlike the list box, the combo box has no show-all option. It takes vendors
                ' whose Active is True or null, and only those with a non-empty name.
                If Not DBNull.Value.Equals(row.Item("Active")) Then
                    If CBool(row.Item("Active")) = True Then
                        If CStr(row.Item("VendorName")) <> "" Then
                            frmMaterials.cboVendors.Properties.Items.Add(CStr(row.Item("VendorName")))
                        End If
                    End If
                Else
                    If CStr(row.Item("VendorName")) <> "" Then
                        frmMaterials.cboVendors.Properties.Items.Add(CStr(row.Item("VendorName")))
                    End If
                End If
                count += 1
            Next row

        Catch ex As Exception
            Dim cMethod As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(cMethod, ex)
        Finally
            dt.Dispose()
        End Try
    End Sub

    ''***************************************************************************************
    ''Date: Oct 5, 2005
    ''Purpose: determine if the vendor record is already in the database
    ''***************************************************************************************
    Friend Function CheckForVendorRecord() As Boolean

        Dim cn As New SqlCeConnection(gsMaterialsData)
        Dim strSQL As String
        Dim dt As New DataTable

        ' Setting False first means both a query error and an empty result return False.
        CheckForVendorRecord = False

        Try
            strSQL = "SELECT * FROM Vendors WHERE VendorName = @VendorName"
            Dim DataAdapter As New SqlCeDataAdapter(strSQL, cn)
            ' A Nothing VendorName is sent as an empty string, so the query looks for a row whose
            ' name is empty instead of failing on a null parameter.
            DataAdapter.SelectCommand.Parameters.AddWithValue("@VendorName", If(udtVendor.VendorName, ""))
            DataAdapter.Fill(dt)

            ' One or more matching rows give True, so a name stored twice still counts as present.
            If dt.Rows.Count <> 0 Then CheckForVendorRecord = True

        Catch ex As Exception
            Dim cMethod As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(cMethod, ex)
        Finally
            dt.Dispose()
        End Try

    End Function

    ''***************************************************************************************
    ''Date: Oct 5, 2005
    ''Purpose: Save Vendor record
    ''***************************************************************************************
    Friend Sub SaveVendorRecord()

        Dim cn As New SqlCeConnection(gsMaterialsData)
        Dim cmd As New SqlCeCommand
        Dim strSQL As String

        Try
            cmd.Connection = cn
            cn.Open()

            ' Only AccountNum and VendorName are inserted here. Every other column is written by
            ' the UpdateVendorRecord call below, which finds the new row by its name.
            strSQL = "INSERT INTO Vendors(" & _
                "AccountNum, VendorName) " & _
                "VALUES (@AccountNum, @VendorName)"

            cmd.CommandText = strSQL
            cmd.Parameters.AddWithValue("@AccountNum", If(udtVendor.AccountNum, ""))
            cmd.Parameters.AddWithValue("@VendorName", If(udtVendor.VendorName, ""))
            ' If the insert throws, control jumps to the Catch and UpdateVendorRecord never runs,
            ' so no other columns are written.
            cmd.ExecuteNonQuery()

            'Update the vendor information in the database
            UpdateVendorRecord()
        Catch ex As Exception
            Dim cMethod As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(cMethod, ex)
        Finally
            ' This connection stays open while UpdateVendorRecord opens its own, and it is closed
            ' only after that call and its list box refresh have finished.
            cn.Close()
        End Try
    End Sub

    ''***************************************************************************************
    ''Date: Oct 5, 2005
    'Purpose: Update Vendor record
    ''***************************************************************************************
    Friend Sub UpdateVendorRecord()

        Dim cn As New SqlCeConnection(gsMaterialsData)
        Dim cmd As New SqlCeCommand
        Dim strSQL As String

        Try
            cmd.Connection = cn
            cn.Open()

            strSQL = "UPDATE Vendors SET " & _
                "DateEntered = @DateEntered, " & _
                "Contact = @Contact, " & _
                "Address1 = @Address1, " & _
                "Address2 = @Address2, " & _
                "City = @City, " & _
                "State = @State, " & _
                "ZipCode = @ZipCode, " & _
                "Country = @Country, " & _
                "Email = @Email, " & _
                "Website = @Website, " & _
                "Telephone = @Telephone, " & _
                "Fax = @Fax, " & _
                "Active = @Active, " & _
                "Notes = @Notes, " & _
                "TaxID = @TaxID, " & _
                "Terms = @Terms " & _
                "WHERE VendorName = @VendorName"

            cmd.CommandText = strSQL
            ' DateEntered is sent as text formatted with the invariant culture, and a Nothing
            ' value becomes an empty string.
            cmd.Parameters.AddWithValue("@DateEntered", If(udtVendor.DateEntered, "").ToString(System.Globalization.CultureInfo.InvariantCulture))
            cmd.Parameters.AddWithValue("@Contact", If(udtVendor.ContactName, ""))
            cmd.Parameters.AddWithValue("@Address1", If(udtVendor.Address1, ""))
            cmd.Parameters.AddWithValue("@Address2", If(udtVendor.Address2, ""))
            cmd.Parameters.AddWithValue("@City", If(udtVendor.City, ""))
            cmd.Parameters.AddWithValue("@State", If(udtVendor.State, ""))
            cmd.Parameters.AddWithValue("@ZipCode", If(udtVendor.Zip, ""))
            cmd.Parameters.AddWithValue("@Country", If(udtVendor.Country, ""))
            cmd.Parameters.AddWithValue("@Email", If(udtVendor.Email, ""))
            cmd.Parameters.AddWithValue("@Website", If(udtVendor.URL, ""))
            cmd.Parameters.AddWithValue("@Telephone", If(udtVendor.Telephone, ""))
            cmd.Parameters.AddWithValue("@Fax", If(udtVendor.Fax, ""))
            ' VendorActive is passed through CStr, so the Active column gets a string parameter,
            ' for example "True" or "False" when the value is a Boolean.
            cmd.Parameters.AddWithValue("@Active", CStr(udtVendor.VendorActive))
            cmd.Parameters.AddWithValue("@Notes", If(udtVendor.Notes, ""))
            cmd.Parameters.AddWithValue("@TaxID", If(udtVendor.TaxID, ""))
            cmd.Parameters.AddWithValue("@Terms", If(udtVendor.Terms, ""))
            ' Every row with this name gets the same values. If no row matches, the statement
            ' changes nothing and raises no error.
            cmd.Parameters.AddWithValue("@VendorName", If(udtVendor.VendorName, ""))
            cmd.ExecuteNonQuery()

        Catch ex As Exception
            Dim cMethod As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(cMethod, ex)
        Finally
            cn.Close()
        End Try

        ' The refresh sits outside the Try, so the list box is rebuilt even when the update
        ' failed.
        LoadVendorsListBox()
    End Sub


    ''***************************************************************************************
    ''Date: Oct 5, 2005
    'Purpose: Load Vendor record
    ''***************************************************************************************
    Friend Sub LoadVendorRecord()

        Dim cn As New SqlCeConnection(gsMaterialsData)
        Dim strSQL As String
        Dim dt As New DataTable

        Try
            strSQL = "SELECT * FROM Vendors WHERE VendorName = @VendorName"
            Dim da As New SqlCeDataAdapter(strSQL, cn)
            da.SelectCommand.Parameters.AddWithValue("@VendorName", If(udtVendor.VendorName, ""))
            da.Fill(dt)

            ' When no row matches, udtVendor is left exactly as the caller set it.
            If dt.Rows.Count <> 0 Then

                Dim row As DataRow
                ' Only the first matching row is read, so any other rows with the same name are
                ' ignored.
                row = dt.Rows(0)

                ' A null column skips its assignment, so that udtVendor field keeps whatever value
                ' it held before, which may come from a vendor loaded earlier.
                If Not DBNull.Value.Equals(row.Item("AccountNum")) Then udtVendor.AccountNum = CStr(row.Item("AccountNum"))
                If Not DBNull.Value.Equals(row.Item("Contact")) Then udtVendor.ContactName = CStr(row.Item("Contact"))
                If Not DBNull.Value.Equals(row.Item("Address1")) Then udtVendor.Address1 = CStr(row.Item("Address1"))
                If Not DBNull.Value.Equals(row.Item("Address2")) Then udtVendor.Address2 = CStr(row.Item("Address2"))
                If Not DBNull.Value.Equals(row.Item("City")) Then udtVendor.City = CStr(row.Item("City"))
                If Not DBNull.Value.Equals(row.Item("State")) Then udtVendor.State = CStr(row.Item("State"))
                If Not DBNull.Value.Equals(row.Item("ZipCode")) Then udtVendor.Zip = CStr(row.Item("ZipCode"))
                If Not DBNull.Value.Equals(row.Item("Country")) Then udtVendor.Country = CStr(row.Item("Country"))
                If Not DBNull.Value.Equals(row.Item("Email")) Then udtVendor.Email = CStr(row.Item("Email"))
                If Not DBNull.Value.Equals(row.Item("Telephone")) Then udtVendor.Telephone = CStr(row.Item("Telephone"))
                If Not DBNull.Value.Equals(row.Item("Fax")) Then udtVendor.Fax = CStr(row.Item("Fax"))
                If Not DBNull.Value.Equals(row.Item("Website")) Then udtVendor.URL = CStr(row.Item("Website"))
                ' DateEntered is trimmed of leading and trailing spaces before it is stored, while
                ' the other text columns are copied unchanged.
                If Not DBNull.Value.Equals(row.Item("DateEntered")) Then udtVendor.DateEntered = Trim(CStr(row.Item("DateEntered")))
                ' CBool converts the stored Active value back to a Boolean, the reverse of the
                ' CStr used when it was saved.
                If Not DBNull.Value.Equals(row.Item("Active")) Then udtVendor.VendorActive = CBool(row.Item("Active"))
                If Not DBNull.Value.Equals(row.Item("Notes")) Then udtVendor.Notes = CStr(row.Item("Notes"))
                If Not DBNull.Value.Equals(row.Item("TaxID")) Then udtVendor.TaxID = CStr(row.Item("TaxID"))
                If Not DBNull.Value.Equals(row.Item("Terms")) Then udtVendor.Terms = CStr(row.Item("Terms"))
            End If

        Catch ex As Exception
            Dim cMethod As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(cMethod, ex)
        Finally
            dt.Dispose()
        End Try
    End Sub

    ''***************************************************************************************
    ''Date: Oct 5, 2005
    ''Purpose: Delete Vendor record
    ''***************************************************************************************
    Friend Sub DeleteVendorRecord()

        Dim cn As New SqlCeConnection(gsMaterialsData)
        Dim cmd As New SqlCeCommand
        Dim strSQL As String

        Try
            cmd.Connection = cn
            cn.Open()

            strSQL = "DELETE FROM Vendors" & _
                " WHERE VendorName = @VendorName"

            cmd.CommandText = strSQL
            ' The delete matches on name alone, so every row with that name is removed. If no row
            ' matches, nothing is removed and no error is raised.
            cmd.Parameters.AddWithValue("@VendorName", If(udtVendor.VendorName, ""))
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            Dim cMethod As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(cMethod, ex)
        Finally
            cn.Close()
        End Try

        ' As with the update, the list box is rebuilt outside the Try, whether or not the delete
        ' succeeded.
        LoadVendorsListBox()
    End Sub

End Module
