' Reads and writes cost sheet rows in the CostTables table of the database named by gsSpecsData.
' Each row is keyed by the pair udtCosting.Name and udtGlobal.BodyType. All methods work on the
' shared udtCosting structure: the update copies its fields out, the load copies a matching row
' back in, and the check and delete use only its key. A new sheet is saved by inserting the bare
' key row and then running the update, because the update alone never creates a row. Each
' per-material array is stored as one text column in which every element is followed by a
' separator chosen from gbCommaSep, and the loader splits it by the same rule.
Imports System.Data.SqlServerCe
Imports DevExpress.XtraEditors
Imports CADEngineCameo.NET

Module modCostDBRecords
    ''' <summary>
    ''' Doubles every single quote so the value can sit inside a quoted SQL literal; for example
    ''' it's becomes it''s. Every text value in this module's SQL goes through here, while BodyType
    ''' is concatenated unquoted.
    ''' </summary>
    Private Function SqlText(ByVal value As String) As String
        Return Replace(value, "'", "''")
    End Function

    ''' <summary>
    ''' Returns True only when at least one CostTables row matches the current name and body type.
    ''' It returns False when no row is found and also when an exception is caught, so a database
    ''' error looks the same as a missing sheet.
    ''' </summary>
    Friend Function CheckForCostSheetName() As Boolean
        Dim sbSQL As String
        Dim cn As New SqlCeConnection(gsSpecsData)
        Dim sda As SqlCeDataAdapter
        Dim dtbl As New DataTable

        Try
            sbSQL = "SELECT * FROM CostTables WHERE " &
                    "TableName = " & "'" & SqlText(udtCosting.Name) & "'" & " AND BodyType = " & udtGlobal.BodyType
            ' The data adapter opens and closes the connection itself during Fill, so cn is never
            ' opened explicitly here.
            sda = New SqlCeDataAdapter(sbSQL, cn)
            sda.Fill(dtbl)
            If dtbl.Rows.Count = 0 Then
                ' Exit Function returns the Boolean default, False.
                Exit Function
            End If
            Return True
        Catch ex As Exception
            ' Each Catch in this module passes its own method name and the exception to
            ' GeneralError instead of rethrowing, so callers get no signal of failure beyond what
            ' GeneralError does.
            Dim sThisProcedure As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sThisProcedure, ex)
        Finally
            dtbl.Dispose()
        End Try
    End Function
    '***** this gets invoked only when we know the datarecord is missing
    Friend Sub SaveCostSheetRecord()
        ' Enter to save the new record
        Dim cn As New SqlCeConnection(gsSpecsData)
        Dim cm As New SqlCeCommand

        Try
            cm.Connection = cn
            cn.Open()
            ' Only the key columns are written here; all other columns stay empty until
            ' UpdateCostSheetRecord fills them.
            Dim sbSQL = "INSERT INTO CostTables(TableName, BodyType) VALUES (" & "'" & SqlText(udtCosting.[Name]) & "'" & ", " & udtGlobal.BodyType & ")"
            cm.CommandText = sbSQL
            cm.ExecuteNonQuery()
            ' This runs inside the Try, so if the insert throws, the update is skipped. The update
            ' opens its own connection, separate from cn.
            UpdateCostSheetRecord()
        Catch ex As Exception
            Dim sThisProcedure As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sThisProcedure, ex)
        Finally
            cn.Close()
        End Try
    End Sub
    '***** this records does not have to be there, but its important to update it
    Friend Sub UpdateCostSheetRecord()
        Dim cn As New SqlCeConnection(gsSpecsData)
        Dim cm As New SqlCeCommand
        Dim sbSQL, sbMtlString As String
        Dim sSep As String

        ' When gbCommaSep is True the pipe is used, presumably so commas inside values do not
        ' split them. The same choice is made in LoadCostSheetRecord, and the two must stay in
        ' step or saved lists will not split back correctly.
        If gbCommaSep = True Then
            sSep = "|"
        Else
            sSep = ","
        End If

        Try
            cm.Connection = cn
            cn.Open()

            ' Numbers are formatted with InvariantCulture so the decimal mark is always a point
            ' whatever the user's locale; a comma there would break the SQL. If no row matches the
            ' key, every UPDATE here affects zero rows and raises no error.
            sbSQL = "UPDATE CostTables SET " &
                    "Patterns0 = " & udtCosting.Patterns0.ToString(System.Globalization.CultureInfo.InvariantCulture) & ", " &
                    "Patterns1 = " & udtCosting.Patterns1.ToString(System.Globalization.CultureInfo.InvariantCulture) & ", " &
                    "Fitting0 = " & udtCosting.Fitting0.ToString(System.Globalization.CultureInfo.InvariantCulture) & ", " &
                    "Fitting1 = " & udtCosting.Fitting1.ToString(System.Globalization.CultureInfo.InvariantCulture) & ", " &
                    "Sample0 = " & udtCosting.Sample0.ToString(System.Globalization.CultureInfo.InvariantCulture) & ", " &
                    "Sample1 = " & udtCosting.Sample1.ToString(System.Globalization.CultureInfo.InvariantCulture) & ", " &
                    "Fabric0 = " & udtCosting.Fabric0.ToString(System.Globalization.CultureInfo.InvariantCulture) & ", " &
                    "Fabric1 = " & udtCosting.Fabric1.ToString(System.Globalization.CultureInfo.InvariantCulture) & ", " &
                    "Layout0 = " & udtCosting.Layout0.ToString(System.Globalization.CultureInfo.InvariantCulture) & ", " &
                    "Layout1 = " & udtCosting.Layout1.ToString(System.Globalization.CultureInfo.InvariantCulture) & ", " &
                    "Cutting0 = " & udtCosting.Cutting0.ToString(System.Globalization.CultureInfo.InvariantCulture) & ", " &
                    "Cutting1 = " & udtCosting.Cutting1.ToString(System.Globalization.CultureInfo.InvariantCulture) & ", " &
                    "Sewing0 = " & udtCosting.Sewing0.ToString(System.Globalization.CultureInfo.InvariantCulture) & ", " &
                    "Sewing1 = " & udtCosting.Sewing1.ToString(System.Globalization.CultureInfo.InvariantCulture) & ", " &
                    "Finishing0 = " & udtCosting.Finishing0.ToString(System.Globalization.CultureInfo.InvariantCulture) & ", " &
                    "Finishing1 = " & udtCosting.Finishing1.ToString(System.Globalization.CultureInfo.InvariantCulture) & ", " &
                    "MaterialsCost = " & udtCosting.MaterialsCost.ToString(System.Globalization.CultureInfo.InvariantCulture) & ", " &
                    "ILabor = " & udtCosting.ILabor.ToString(System.Globalization.CultureInfo.InvariantCulture) & ", " &
                    "DLabor = " & udtCosting.DLabor.ToString(System.Globalization.CultureInfo.InvariantCulture) & ", " &
                    "ICosts = " & udtCosting.ICosts.ToString(System.Globalization.CultureInfo.InvariantCulture) & ", " &
                    "MfgCost = " & udtCosting.TotalMfgCost.ToString(System.Globalization.CultureInfo.InvariantCulture) & ", " &
                    "Margin = " & udtCosting.Margin.ToString(System.Globalization.CultureInfo.InvariantCulture) & ", " &
                    "WholesalePrice = " & udtCosting.WholesalePrice.ToString(System.Globalization.CultureInfo.InvariantCulture) & ", " &
                    "MaterialCount = " & udtCosting.MaterialCount.ToString(System.Globalization.CultureInfo.InvariantCulture) & ", " &
                    "DateCreated = " & "'" & SqlText(udtCosting.DateCreated) & "'" &
                    "WHERE TableName = " & "'" & SqlText(udtCosting.Name) & "'" &
                    " AND BodyType = " & udtGlobal.BodyType
            cm.CommandText = sbSQL
            cm.ExecuteNonQuery()

            ' Each loop below joins one material array into a single string and puts a separator
            ' after every element, including the last. For example, names A and B with a comma
            ' give "A,B,". The loader depends on that trailing separator to find the end of the
            ' final element.
            Dim n As Integer
            sbMtlString = ""
            ' Only indexes 0 to MaterialCount - 1 are written, so MaterialCount must match the
            ' filled part of the arrays. When it is 0, an empty string is stored.
            For n = 0 To udtCosting.MaterialCount - 1
                sbMtlString = sbMtlString & udtCosting.MaterialGroup(n)
                sbMtlString = sbMtlString & sSep
            Next
            sbSQL = "UPDATE CostTables SET " & "MaterialGroup" & " = '" & SqlText(sbMtlString) & "'WHERE TableName = " & "'" & SqlText(udtCosting.Name) & "'" &
                    " AND BodyType = " & udtGlobal.BodyType
            cm.CommandText = sbSQL
            cm.ExecuteNonQuery()

            sbMtlString = ""
            For n = 0 To udtCosting.MaterialCount - 1
                sbMtlString = sbMtlString & udtCosting.MaterialName(n)
                sbMtlString = sbMtlString & sSep
            Next
            sbSQL = "UPDATE CostTables SET " & "MaterialName" & " = '" & SqlText(sbMtlString) & "'WHERE TableName = " & "'" & SqlText(udtCosting.Name) & "'" &
                    " AND BodyType = " & udtGlobal.BodyType
            cm.CommandText = sbSQL
            cm.ExecuteNonQuery()

            sbMtlString = ""
            For n = 0 To udtCosting.MaterialCount - 1
                sbMtlString = sbMtlString & udtCosting.MaterialQuantity(n)
                sbMtlString = sbMtlString & sSep
            Next
            sbSQL = "UPDATE CostTables SET " & "MaterialQty" & " = '" & SqlText(sbMtlString) & "'WHERE TableName = " & "'" & SqlText(udtCosting.Name) & "'" &
                    " AND BodyType = " & udtGlobal.BodyType
            cm.CommandText = sbSQL
            cm.ExecuteNonQuery()

            sbMtlString = ""
            For n = 0 To udtCosting.MaterialCount - 1
                sbMtlString = sbMtlString & udtCosting.MaterialUnits(n)
                sbMtlString = sbMtlString & sSep
            Next
            sbSQL = "UPDATE CostTables SET " & "MaterialUnits" & " = '" & SqlText(sbMtlString) & "'WHERE TableName = " & "'" & SqlText(udtCosting.Name) & "'" &
                    " AND BodyType = " & udtGlobal.BodyType
            cm.CommandText = sbSQL
            cm.ExecuteNonQuery()

            sbMtlString = ""
            For n = 0 To udtCosting.MaterialCount - 1
                sbMtlString = sbMtlString & udtCosting.MaterialPrice(n)
                sbMtlString = sbMtlString & sSep
            Next
            sbSQL = "UPDATE CostTables SET " & "MaterialPrice" & " = '" & SqlText(sbMtlString) & "'WHERE TableName = " & "'" & SqlText(udtCosting.Name) & "'" &
                    " AND BodyType = " & udtGlobal.BodyType
            cm.CommandText = sbSQL
            cm.ExecuteNonQuery()

            sbMtlString = ""
            For n = 0 To udtCosting.MaterialCount - 1
                sbMtlString = sbMtlString & udtCosting.MaterialSubTotal(n)
                sbMtlString = sbMtlString & sSep
            Next
            sbSQL = "UPDATE CostTables SET " & "MaterialSubTotal" & " = '" & SqlText(sbMtlString) & "'WHERE TableName = " & "'" & SqlText(udtCosting.Name) & "'" &
                    " AND BodyType = " & udtGlobal.BodyType
            cm.CommandText = sbSQL
            cm.ExecuteNonQuery()

            ' Comments is written as a single value, not as a separated list.
            sbSQL = "UPDATE CostTables SET " & "Comments" & " = '" & SqlText(udtCosting.Comments) & "'WHERE TableName = " & "'" & SqlText(udtCosting.Name) & "'" &
                           " AND BodyType = " & udtGlobal.BodyType
            cm.CommandText = sbSQL
            cm.ExecuteNonQuery()

        Catch ex As Exception
            Dim sThisProcedure As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sThisProcedure, ex)
        Finally
            cn.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Fills udtCosting from the row matching its current name and body type. If no row matches,
    ''' the sub returns and udtCosting keeps its existing values. A column holding DBNull likewise
    ''' leaves the matching field unchanged.
    ''' </summary>
    Friend Sub LoadCostSheetRecord()
        Dim cn As New SqlCeConnection(gsSpecsData)
        Dim sda As SqlCeDataAdapter
        Dim dtbl As New DataTable
        Dim sbSQL, str, strResult As String, xdr As DataRow
        Dim n, x, start As Integer
        Dim sSep As String
        str = ""
        strResult = ""
        If gbCommaSep = True Then
            sSep = "|"
        Else
            sSep = ","
        End If

        Try
            sbSQL = "SELECT * FROM CostTables WHERE " &
                    "TableName = " & "'" & SqlText(udtCosting.Name) & "'" & " AND BodyType = " & udtGlobal.BodyType
            sda = New SqlCeDataAdapter(sbSQL, cn)
            sda.Fill(dtbl)
            If dtbl.Rows.Count = 0 Then
                Exit Sub
            End If
            xdr = dtbl.Rows(0)

            If Not DBNull.Value.Equals(xdr.Item("DateCreated")) Then udtCosting.DateCreated = CType(xdr.Item("DateCreated"), String)
            If Not DBNull.Value.Equals(xdr.Item("Patterns0")) Then udtCosting.Patterns0 = CType(xdr.Item("Patterns0"), Double)
            If Not DBNull.Value.Equals(xdr.Item("Patterns1")) Then udtCosting.Patterns1 = CType(xdr.Item("Patterns1"), Double)
            If Not DBNull.Value.Equals(xdr.Item("Fitting0")) Then udtCosting.Fitting0 = CType(xdr.Item("Fitting0"), Double)
            If Not DBNull.Value.Equals(xdr.Item("Fitting1")) Then udtCosting.Fitting1 = CType(xdr.Item("Fitting1"), Double)
            If Not DBNull.Value.Equals(xdr.Item("Sample0")) Then udtCosting.Sample0 = CType(xdr.Item("Sample0"), Double)
            If Not DBNull.Value.Equals(xdr.Item("Sample1")) Then udtCosting.Sample1 = CType(xdr.Item("Sample1"), Double)
            If Not DBNull.Value.Equals(xdr.Item("Fabric0")) Then udtCosting.Fabric0 = CType(xdr.Item("Fabric0"), Double)
            If Not DBNull.Value.Equals(xdr.Item("Fabric1")) Then udtCosting.Fabric1 = CType(xdr.Item("Fabric1"), Double)
            If Not DBNull.Value.Equals(xdr.Item("Layout0")) Then udtCosting.Layout0 = CType(xdr.Item("Layout0"), Double)
            If Not DBNull.Value.Equals(xdr.Item("Layout1")) Then udtCosting.Layout1 = CType(xdr.Item("Layout1"), Double)
            If Not DBNull.Value.Equals(xdr.Item("Cutting0")) Then udtCosting.Cutting0 = CType(xdr.Item("Cutting0"), Double)
            If Not DBNull.Value.Equals(xdr.Item("Cutting1")) Then udtCosting.Cutting1 = CType(xdr.Item("Cutting1"), Double)
            If Not DBNull.Value.Equals(xdr.Item("Sewing0")) Then udtCosting.Sewing0 = CType(xdr.Item("Sewing0"), Double)
            If Not DBNull.Value.Equals(xdr.Item("Sewing1")) Then udtCosting.Sewing1 = CType(xdr.Item("Sewing1"), Double)
            If Not DBNull.Value.Equals(xdr.Item("Finishing0")) Then udtCosting.Finishing0 = CType(xdr.Item("Finishing0"), Double)
            If Not DBNull.Value.Equals(xdr.Item("Finishing1")) Then udtCosting.Finishing1 = CType(xdr.Item("Finishing1"), Double)
            If Not DBNull.Value.Equals(xdr.Item("MaterialsCost")) Then udtCosting.MaterialsCost = CType(xdr.Item("MaterialsCost"), Double)
            If Not DBNull.Value.Equals(xdr.Item("ILabor")) Then udtCosting.ILabor = CType(xdr.Item("ILabor"), Double)
            If Not DBNull.Value.Equals(xdr.Item("ICosts")) Then udtCosting.ICosts = CType(xdr.Item("ICosts"), Double)
            If Not DBNull.Value.Equals(xdr.Item("DLabor")) Then udtCosting.DLabor = CType(xdr.Item("DLabor"), Double)
            ' The stored MfgCost column maps to TotalMfgCost, mirroring the update.
            If Not DBNull.Value.Equals(xdr.Item("MfgCost")) Then udtCosting.TotalMfgCost = CType(xdr.Item("MfgCost"), Double)
            If Not DBNull.Value.Equals(xdr.Item("Margin")) Then udtCosting.Margin = CType(xdr.Item("Margin"), Double)
            If Not DBNull.Value.Equals(xdr.Item("WholesalePrice")) Then udtCosting.WholesalePrice = CType(xdr.Item("WholesalePrice"), Double)
            If Not DBNull.Value.Equals(xdr.Item("Comments")) Then udtCosting.Comments = CType(xdr.Item("Comments"), String)
            ' MaterialCount must be read before the ReDims below, because it sets both the array
            ' sizes and the loop counts. If the column is null, the count already held in
            ' udtCosting is used.
            If Not DBNull.Value.Equals(xdr.Item("MaterialCount")) Then udtCosting.MaterialCount = CType(xdr.Item("MaterialCount"), Integer)

            ' VB ReDim takes the upper bound, so each array gets MaterialCount + 1 slots. The loop
            ' fills only the first MaterialCount slots.
            ReDim udtCosting.MaterialGroup(udtCosting.MaterialCount)
            If Not DBNull.Value.Equals(xdr.Item("MaterialGroup")) Then str = xdr.Item("MaterialGroup").ToString
            ' Walks the joined string one separator at a time. For "A,B,": start 1 finds x = 2,
            ' giving Mid(str, 1, 1) = "A"; then start 3 finds x = 4, giving "B". When InStr finds
            ' nothing, x becomes 0 and strResult keeps its earlier value, so that value is
            ' assigned again.
            For n = 0 To udtCosting.MaterialCount - 1
                If start = 0 Then
                    start = 1
                Else
                    start = x + 1
                End If

                x = InStr(start, str, sSep, CompareMethod.Binary)
                If x > 0 Then
                    strResult = Mid$(str, start, x - start)
                End If
                udtCosting.MaterialGroup(n) = strResult
            Next
            ' All four values are reset before the next column. The start = 0 test is what
            ' restarts the scan at position 1, and a null column must leave str empty, which makes
            ' every element an empty string.
            str = ""
            strResult = ""
            start = 0
            x = 0

            ReDim udtCosting.MaterialName(udtCosting.MaterialCount)
            If Not DBNull.Value.Equals(xdr.Item("MaterialName")) Then str = CStr(xdr.Item("MaterialName"))
            For n = 0 To udtCosting.MaterialCount - 1
                If start = 0 Then
                    start = 1
                Else
                    start = x + 1
                End If

                x = InStr(start, str, sSep, CompareMethod.Binary)
                If x > 0 Then
                    strResult = Mid$(str, start, x - start)
                End If
                udtCosting.MaterialName(n) = strResult
            Next
            str = ""
            strResult = ""
            start = 0
            x = 0

            ReDim udtCosting.MaterialQuantity(udtCosting.MaterialCount)
            If Not DBNull.Value.Equals(xdr.Item("MaterialQty")) Then str = CStr(xdr.Item("MaterialQty"))
            For n = 0 To udtCosting.MaterialCount - 1
                If start = 0 Then
                    start = 1
                Else
                    start = x + 1
                End If

                x = InStr(start, str, sSep, CompareMethod.Binary)
                If x > 0 Then
                    strResult = Mid$(str, start, x - start)
                End If
                udtCosting.MaterialQuantity(n) = strResult
            Next
            str = ""
            strResult = ""
            start = 0
            x = 0

            ReDim udtCosting.MaterialUnits(udtCosting.MaterialCount)
            If Not DBNull.Value.Equals(xdr.Item("MaterialUnits")) Then str = CStr(xdr.Item("MaterialUnits"))
            For n = 0 To udtCosting.MaterialCount - 1
                If start = 0 Then
                    start = 1
                Else
                    start = x + 1
                End If

                x = InStr(start, str, sSep, CompareMethod.Binary)
                If x > 0 Then
                    strResult = Mid$(str, start, x - start)
                End If
                udtCosting.MaterialUnits(n) = strResult
            Next
            str = ""
            strResult = ""
            start = 0
            x = 0

            ReDim udtCosting.MaterialPrice(udtCosting.MaterialCount)
            If Not DBNull.Value.Equals(xdr.Item("MaterialPrice")) Then str = CStr(xdr.Item("MaterialPrice"))
            For n = 0 To udtCosting.MaterialCount - 1
                If start = 0 Then
                    start = 1
                Else
                    start = x + 1
                End If

                x = InStr(start, str, sSep, CompareMethod.Binary)
                If x > 0 Then
                    strResult = Mid$(str, start, x - start)
                End If
                udtCosting.MaterialPrice(n) = strResult
            Next
            str = ""
            strResult = ""
            start = 0
            x = 0

            ReDim udtCosting.MaterialSubTotal(udtCosting.MaterialCount)
            If Not DBNull.Value.Equals(xdr.Item("MaterialSubTotal")) Then str = xdr.Item("MaterialSubTotal").ToString
            For n = 0 To udtCosting.MaterialCount - 1
                If start = 0 Then
                    start = 1
                Else
                    start = x + 1
                End If

                x = InStr(start, str, sSep, CompareMethod.Binary)
                If x > 0 Then
                    strResult = Mid$(str, start, x - start)
                End If
                udtCosting.MaterialSubTotal(n) = strResult
            Next

        Catch ex As Exception
            Dim sThisProcedure As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sThisProcedure, ex)
        Finally
            dtbl.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Removes every CostTables row matching the current name and body type. When nothing matches,
    ''' the statement succeeds and changes nothing.
    ''' </summary>
    Friend Sub DeleteCostSheet()
        Dim cn As New SqlCeConnection(gsSpecsData)
        Dim cm As New SqlCeCommand
        Dim sbSQL As String
        Try
            cm.Connection = cn
            cn.Open()
            sbSQL = "DELETE FROM CostTables WHERE TableName = " & "'" & SqlText(udtCosting.Name) & "'" & " AND BodyType = " & udtGlobal.BodyType
            cm.CommandText = sbSQL
            cm.ExecuteNonQuery()

        Catch ex As Exception
            Dim sThisProcedure As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sThisProcedure, ex)
        Finally
            cn.Close()
        End Try
    End Sub
End Module
