' Creates and removes spec sheets in the specs database. Each sheet is a row in the master table
' SpecTables plus its own table, with one FLOAT column per chosen size.
' AddNewSpecTableToMasterTable writes the master row from the shared udtSpecSheet, udtSpecTemplate
' and udtGlobal state, then hands off to CreateNewSewingSpecSheet or CreateNewSpecSheet.
' CreateNewSpecSheet builds the table and calls AddNewSpecRow to seed one row per template
' description. Those descriptions come from LoadSpecSheetDescriptionArray, which must have filled
' udtSpecTemplate.SpecDesc and SpecDescCount beforehand. Deleting a sheet is two separate calls,
' one for the master row and one to drop the table.
Imports System.Data.SqlServerCe

Module modCreateSpecTables

    ''' <summary>
    ''' This module-level connection and command are used only by ExecuteSQLStmt. Every other method
    ''' declares locals with the same names that shadow them.
    ''' </summary>
    Private ReadOnly Conn As New SqlCeConnection(gsSpecsData)
    Private cmd As New SqlCeCommand

    Friend Sub AddNewSpecTableToMasterTable()

        Dim Conn As New SqlCeConnection(gsSpecsData)
        Dim cmd As New SqlCeCommand
        Dim strSQL As String

        ' The template names are joined with a comma after each one, so {"A","B"} gives "A,B," and
        ' no templates gives an empty string.
        Dim tstr As String = ""
        For i As Integer = 0 To udtSpecTemplate.Count - 1
            tstr &= udtSpecTemplate.Templates(i)
            tstr &= ","
        Next

        'Add the Spec Sheet to the Master Specs table
        Try
            cmd.Connection = Conn
            Conn.Open()

            ' TableName and Templates are passed as parameters. Body type, spec type and template
            ' count are concatenated as numeric literals, and DateCreated is concatenated as a
            ' quoted string.
            strSQL = "INSERT INTO SpecTables(TableName, BodyType, SpecType, DateCreated, TemplateCount, Templates)" &
                " VALUES (@TableName, " & CStr(udtGlobal.BodyType) & ", " & CStr(udtSpecSheet.Type) & ", '" & CStr(udtSpecSheet.DateCreated) & "', " & udtSpecTemplate.Count & ", @Templates)"
            cmd.CommandText = strSQL
            cmd.Parameters.Clear()
            cmd.Parameters.AddWithValue("@TableName", If(udtSpecSheet.Name, ""))
            cmd.Parameters.AddWithValue("@Templates", tstr)
            cmd.ExecuteNonQuery()
            ' Only spec types 0 and 3 also store a base size, a size count and one column per
            ' size. Each is a separate UPDATE keyed on name, body type and spec type, so the row
            ' inserted just above must already exist.
            If udtSpecSheet.Type = 0 Or udtSpecSheet.Type = 3 Then
                strSQL = "UPDATE SpecTables SET BaseSize = @BaseSize, SizeCount = " & CStr(udtSpecSheet.SizeCount) & ", iBaseSize = " & CStr(udtSpecSheet.iBaseSize) &
                           "WHERE TableName = @TableName AND BodyType = " & udtGlobal.BodyType & " AND SpecType = " & udtSpecSheet.Type
                cmd.CommandText = strSQL
                cmd.Parameters.Clear()
                cmd.Parameters.AddWithValue("@BaseSize", If(udtSpecSheet.BaseSize, ""))
                cmd.Parameters.AddWithValue("@TableName", If(udtSpecSheet.Name, ""))
                cmd.ExecuteNonQuery()

                For i As Integer = 0 To udtSpecSheet.SizeCount - 1
                    ' The target column name comes from the loop index, so i = 2 writes Size2.
                    ' SpecTables therefore needs columns Size0 up to SizeCount-1.
                    strSQL = "UPDATE SpecTables SET Size" & i & " = @Size" &
                           " WHERE TableName = @TableName AND BodyType = " & udtGlobal.BodyType & " AND SpecType = " & udtSpecSheet.Type
                    cmd.CommandText = strSQL
                    cmd.Parameters.Clear()
                    cmd.Parameters.AddWithValue("@Size", If(udtSpecSheet.Sizes(i), ""))
                    cmd.Parameters.AddWithValue("@TableName", If(udtSpecSheet.Name, ""))
                    cmd.ExecuteNonQuery()
                Next
            End If
        Catch ex As Exception
            ' A failure here is reported but not rethrown. The sheet table is still created below,
            ' because the Select Case sits outside the Try.
            Dim sProcName As String = Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(sProcName, ex)
        Finally
            Conn.Close()
        End Try

        'Add the selected template's rows to the spec sheet
        Select Case udtSpecSheet.Type
            Case eDevSpecsType.Sewing
                CreateNewSewingSpecSheet()
            Case Else
                CreateNewSpecSheet()
        End Select

    End Sub

    '**************************************************************************************
    'To add the Template's rows to the newly created Specsheet (as it has been created with
    'the selected default sizes from the Spec Master Table
    ' CreateNewSpecSheet also calls AddNewSpecRow
    '**************************************************************************************
    Friend Sub CreateNewSpecSheet()

        Dim Conn As New SqlCeConnection(gsSpecsData)
        Dim cmd As New SqlCeCommand
        ' The column list starts with Tolerance and adds one FLOAT column per size, named Size_
        ' plus the size text. For example, sizes {"S","M"} give "[Tolerance] [FLOAT], [Size_S]
        ' [FLOAT], [Size_M] [FLOAT])", with the closing parenthesis ending the CREATE TABLE
        ' started below.
        Dim strSQL As String = "[Tolerance] [FLOAT], "

        For i As Integer = 0 To udtSpecSheet.SizeCount - 1
            strSQL &= "[Size_" & udtSpecSheet.Sizes(i) & "] [FLOAT]"
            If i <> udtSpecSheet.SizeCount - 1 Then
                strSQL &= ", "
            End If
        Next
        strSQL &= ")"

        Try
            cmd.Connection = Conn
            Conn.Open()

            ' The sheet name becomes the table name. The square brackets let it hold spaces.
            cmd.CommandText = "CREATE TABLE [" & udtSpecSheet.Name & "]([ID] [INT] IDENTITY(1,1) PRIMARY KEY, [Description] [nvarchar](100), " & strSQL
            cmd.ExecuteNonQuery()

        Catch ex As Exception
            Dim sProcName As String = Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(sProcName, ex)
        Finally
            Conn.Close()
        End Try

        ' Seeding runs after the Finally, so it is attempted even when CREATE TABLE failed.
        AddNewSpecRow()

    End Sub

    '******************************************************************************************
    'This is to add the selected template's descriptions to the spec table,
    'created with the selected default sizes. Rows are added with a tolerance and
    'a value for each size added.
    '******************************************************************************************
    Friend Sub AddNewSpecRow()

        Dim Conn As New SqlCeConnection(gsSpecsData)
        Dim cmd As New SqlCeCommand
        Dim strSQL As String = ""
        Dim strSQL2 As String = ""

        Try
            cmd.Connection = Conn
            Conn.Open()

            'To insert the Sizes column names for this spec table
            For i As Integer = 0 To udtSpecSheet.SizeCount - 1
                ' These column names must match, in name and order, the Size_ columns built by
                ' CreateNewSpecSheet.
                strSQL &= "Size_" & udtSpecSheet.Sizes(i)
                If i <> udtSpecSheet.SizeCount - 1 Then
                    strSQL &= ", "
                End If
            Next

            '***The '0' in 1 row
            For i As Integer = 0 To udtSpecSheet.SizeCount - 1
                If i <> udtSpecSheet.SizeCount - 1 Then
                    strSQL2 &= "0, "
                End If
            Next
            strSQL2 &= "0"

            ' One INSERT runs per template description. Every size value starts at zero, Tolerance
            ' receives the literal ' ', and a Nothing description is stored as an empty string.
            For i As Integer = 0 To udtSpecTemplate.SpecDescCount - 1
                cmd.CommandText = "INSERT INTO [" & udtSpecSheet.Name & "](Description, Tolerance, " & strSQL & ")" &
                " VALUES (@Description, ' ', " & strSQL2 & ")"
                cmd.Parameters.Clear()
                cmd.Parameters.AddWithValue("@Description", If(udtSpecTemplate.SpecDesc(i), ""))
                cmd.ExecuteNonQuery()
            Next
        Catch ex As Exception
            Dim sProcName As String = Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(sProcName, ex)
        Finally
            Conn.Close()
        End Try

    End Sub

    '**********************************************************************
    'To load in the generated spec cell's description for the new spec table
    '**********************************************************************
    Friend Sub LoadSpecSheetDescriptionArray()

        ' Descriptions are read from the templates database, not the specs database.
        Dim conTemplates As New SqlCeConnection(gsSpecTemplatesData)
        Dim dsDesc As New DataTable

        'First load the Spec Template descriptions into an array
        udtSpecTemplate.SpecDescCount = GetSpecTemplateRecordCount()
        ' ReDim takes an upper bound, so the array holds SpecDescCount + 1 slots.
        ReDim udtSpecTemplate.SpecDesc(udtSpecTemplate.SpecDescCount)

        Dim drDesc As DataRow
        Dim n As Integer
        Dim strSQLTemplate As String
        Dim daTemplate As SqlCeDataAdapter

        Try
            If udtSpecTemplate.SpecDescCount > 0 Then
                ' Every selected template table is filled into the same DataTable, so their rows
                ' follow one another in template order.
                For j As Integer = 0 To udtSpecTemplate.Count - 1
                    strSQLTemplate = "SELECT * FROM [" & udtSpecTemplate.Templates(j) & "]"
                    daTemplate = New SqlCeDataAdapter(strSQLTemplate, conTemplates)
                    daTemplate.Fill(dsDesc)
                Next

                ' Rows are copied by position n, and copying stops once SpecDescCount entries are
                ' filled. Any rows beyond the count from GetSpecTemplateRecordCount are ignored.
                For Each drDesc In dsDesc.Rows
                    drDesc = dsDesc.Rows(n)
                    udtSpecTemplate.SpecDesc(n) = drDesc.Item("Description")
                    n += 1
                    If n = udtSpecTemplate.SpecDescCount Then Exit For
                Next
            Else
                ' When the count is zero, a single " " description is stored so the new sheet
                ' still gets one row.
                udtSpecTemplate.SpecDescCount = 1
                ReDim udtSpecTemplate.SpecDesc(udtSpecTemplate.SpecDescCount)
                udtSpecTemplate.SpecDesc(0) = " "
            End If

        Catch ex As Exception
            Dim sProcName As String = Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(sProcName, ex)
        Finally
            dsDesc.Dispose()
        End Try

    End Sub

    ''' <summary>
    ''' Each pass overwrites TempRecCount with dsDesc.Rows.Count, and the value left after the last
    ''' template is returned. On an exception the error is reported and the function falls through
    ''' to the default 0.
    ''' </summary>
    Friend Function GetSpecTemplateRecordCount() As Integer

        Dim conTemplates As New SqlCeConnection(gsSpecTemplatesData)
        Dim dsDesc As New DataTable
        Dim strSQLTemplate As String
        Dim daTemplate As SqlCeDataAdapter
        Dim TempRecCount As Integer

        Try
            For j As Integer = 0 To udtSpecTemplate.Count - 1
                strSQLTemplate = "SELECT * FROM [" & udtSpecTemplate.Templates(j) & "]"
                daTemplate = New SqlCeDataAdapter(strSQLTemplate, conTemplates)
                daTemplate.Fill(dsDesc)
                TempRecCount = dsDesc.Rows.Count
                dsDesc.Dispose()
                daTemplate.Dispose()
            Next
            Return TempRecCount
        Catch ex As Exception
            Dim sProcName As String = Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(sProcName, ex)
        Finally
            dsDesc.Dispose()
        End Try

    End Function


    '**************************************************************************************************************

    Friend Sub DeleteSpecTableInMasterTable()

        Dim Conn As New SqlCeConnection(gsSpecsData)
        Dim cmd As New SqlCeCommand
        Dim strSQL As String

        'Remove the Spec Sheet from the Master Specs table
        Try
            cmd.Connection = Conn
            Conn.Open()

            ' This matches on name and body type only, not spec type, so every master row with
            ' that name for the current body type is removed.
            strSQL = "DELETE FROM SpecTables WHERE TableName = @TableName AND BodyType = " & CStr(udtGlobal.BodyType)
            cmd.CommandText = strSQL
            cmd.Parameters.AddWithValue("@TableName", If(udtSpecSheet.Name, ""))
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            Dim sProcName As String = Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(sProcName, ex)
        Finally
            Conn.Close()
        End Try

    End Sub


    Friend Sub DeleteSpecTable()

        Dim strSQL As String
        ' An empty name skips the DROP. Otherwise it runs on the module-level connection through
        ' ExecuteSQLStmt.
        If udtSpecSheet.Name <> "" Then
            strSQL = "DROP TABLE [" & udtSpecSheet.Name & "]"
            ExecuteSQLStmt(strSQL)
        End If

    End Sub

    ''' <summary>
    ''' The shared connection is closed if open, pointed at the specs database and reopened. A
    ''' SqlCeException from the statement is caught without GeneralError, so a failed DROP returns
    ''' quietly. Other exception types, and any failure in Open, reach the caller.
    ''' </summary>
    Private Sub ExecuteSQLStmt(ByVal sql As String)

        If Conn.State = ConnectionState.Open Then
            Conn.Close()
        End If

        Conn.ConnectionString = gsSpecsData
        Conn.Open()
        cmd = New SqlCeCommand(sql, Conn)

        Try
            cmd.ExecuteNonQuery()
        Catch ex As SqlCeException
            Dim sProcName As String = Reflection.MethodInfo.GetCurrentMethod.Name
        Finally
            Conn.Close()
        End Try

    End Sub

End Module
