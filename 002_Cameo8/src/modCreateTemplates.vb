' Manages spec templates in the templates database. The master table SpecTemplates holds one row
' per template name and body type, and each template has its own table of Description rows.
' AddNewSpecTemplateToMasterTable inserts the master row and chains CreateNewSpecTemplate, then
' AddNewSpecTemplateRow, to write udtSpecTemplate.SpecDesc. LoadSpecTemplatesListBox fills
' lstTemplates for the current body type. LoadSpecTemplateDescriptionArray reads the descriptions
' of the templates named in udtSpecTemplate.Templates back into SpecDesc, sized by
' GetTemplateRecordCount. The module-level strSQL, Conn and cmd are shared by those two methods
' and ExecuteSQLStmt, while the other methods use locals.
Imports System.Data.SqlServerCe
Module modCreateTemplates


    Private strSQL As String
    Private ReadOnly Conn As New SqlCeConnection(gsSpecTemplatesData)
    Private cmd As New SqlCeCommand

    '########################################################################################################################

    Friend Function CheckForSpecTemplateName() As Boolean

        ' A template counts as existing when any master row matches both name and body type. A
        ' nonzero row count converts to True, and no match or an error leaves the default False.
        Dim Conn As New SqlCeConnection(gsSpecTemplatesData)
        Dim strSQL As String
        Dim dt As New DataTable

        Try
            strSQL = "SELECT * FROM SpecTemplates WHERE TemplateName = @TemplateName AND Type = " & udtGlobal.BodyType
            Dim da = New SqlCeDataAdapter(strSQL, Conn)
            da.SelectCommand.Parameters.AddWithValue("@TemplateName", If(udtSpecTemplate.Name, ""))
            da.Fill(dt)
            If dt.Rows.Count Then
                Return True
            End If
        Catch ex As Exception
            Dim sProcName As String = Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(sProcName, ex)
        Finally
            dt.Dispose()
        End Try

    End Function

    Friend Sub AddNewSpecTemplateToMasterTable()

        Dim Conn As New SqlCeConnection(gsSpecTemplatesData)
        Dim cmd As New SqlCeCommand
        Dim strSQL As String

        'Add the new Template to the Template Master Table
        Try
            cmd.Connection = Conn
            Conn.Open()

            ' The Type column holds the body type. Table creation is called inside the same Try,
            ' so if the INSERT fails, no template table is made.
            strSQL = "INSERT INTO SpecTemplates(TemplateName, Type)" &
                " VALUES (@TemplateName, " & CStr(udtGlobal.BodyType) & ")"
            cmd.CommandText = strSQL
            cmd.Parameters.AddWithValue("@TemplateName", If(udtSpecTemplate.Name, ""))
            cmd.ExecuteNonQuery()

            CreateNewSpecTemplate()

        Catch ex As Exception
            Dim sProcName As String = Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(sProcName, ex)
        Finally
            Conn.Close()
        End Try

    End Sub

    Friend Sub CreateNewSpecTemplate()

        Dim Conn As New SqlCeConnection(gsSpecTemplatesData)
        Dim cmd As New SqlCeCommand

        'Create the new Template's own table
        Try
            cmd.Connection = Conn
            Conn.Open()
            ' Template descriptions allow up to 500 characters, more than the 100 allowed in spec
            ' sheet tables.
            cmd.CommandText = "CREATE TABLE [" & udtSpecTemplate.Name & "]([ID] [INT] IDENTITY(1,1) PRIMARY KEY, [Description] [nvarchar](500))"
            cmd.ExecuteNonQuery()

        Catch ex As SqlCeException
            ' An existing table is tolerated by matching this exact message text. Descriptions are
            ' then appended to the rows already in it.
            If ex.Message.Contains("The specified table already exists.") Then
                Conn.Close()
            Else
                Dim sProcName As String = Reflection.MethodInfo.GetCurrentMethod.Name
                GeneralError(sProcName, ex)
            End If
        Finally
            Conn.Close()
        End Try

        ' Rows are added after the Finally, so this runs whether or not CREATE TABLE succeeded.
        AddNewSpecTemplateRow()

    End Sub

    Friend Sub AddNewSpecTemplateRow()

        Dim Conn As New SqlCeConnection(gsSpecTemplatesData)
        Dim cmd As New SqlCeCommand

        'Add the Template's descriptions to its table
        Try
            cmd.Connection = Conn
            Conn.Open()
            ' One INSERT runs per entry up to SpecDescCount, with Nothing stored as an empty
            ' string. Only SqlCeException is caught here; other exceptions travel up to the
            ' caller's handler.
            For i As Integer = 0 To udtSpecTemplate.SpecDescCount - 1
                cmd.CommandText = "INSERT INTO [" & udtSpecTemplate.Name & "](Description) VALUES (@Description)"
                cmd.Parameters.Clear()
                cmd.Parameters.AddWithValue("@Description", If(udtSpecTemplate.SpecDesc(i), ""))
                cmd.ExecuteNonQuery()
            Next

        Catch ex As SqlCeException
            Dim sProcName As String = Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(sProcName, ex)
        Finally
            Conn.Close()
        End Try

    End Sub

    Friend Sub DeleteSpecTemplateInMasterTable()

        Dim Conn As New SqlCeConnection(gsSpecTemplatesData)
        Dim cmd As New SqlCeCommand
        Dim strSQL As String

        'Remove the Template from the Template Master Table
        Try
            cmd.Connection = Conn
            Conn.Open()

            ' This matches on name and body type. The list box is reloaded inside the same Try, so
            ' it is refreshed only when the DELETE succeeds.
            strSQL = "DELETE FROM SpecTemplates WHERE TemplateName = @TemplateName AND Type = " & CStr(udtGlobal.BodyType)
            cmd.CommandText = strSQL
            cmd.Parameters.AddWithValue("@TemplateName", If(udtSpecTemplate.Name, ""))
            cmd.ExecuteNonQuery()
            LoadSpecTemplatesListBox()
        Catch ex As Exception
            Dim sProcName As String = Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(sProcName, ex)
        Finally
            Conn.Close()
            Conn.Dispose()
        End Try

    End Sub
    Friend Sub LoadSpecTemplatesListBox()

        Dim ConSpecTemplateNames As New SqlCeConnection(gsSpecTemplatesData)
        Dim strSQL As String
        Dim dsTemplateNames As New DataTable
        Dim drTemplateNames As DataRow
        Dim n As Integer
        Dim daTemplateNames As SqlCeDataAdapter

        Try
            'Pick up all of the spec template names from the SpecTemplates table
            strSQL = "SELECT * FROM SpecTemplates"

            daTemplateNames = New SqlCeDataAdapter(strSQL, ConSpecTemplateNames)
            daTemplateNames.Fill(dsTemplateNames)
            ' The list is cleared before refilling so repeated calls do not duplicate names.
            lstTemplates.Items.Clear()

            For Each drTemplateNames In dsTemplateNames.Rows
                drTemplateNames = dsTemplateNames.Rows(n)
                ' Only master rows whose Type equals the current body type, which the insert
                ' writes there, are listed. All rows are read and filtered here.
                If CInt(drTemplateNames.Item("Type")) = udtGlobal.BodyType Then
                    lstTemplates.Items.Add(CStr(drTemplateNames.Item("TemplateName")))
                End If
                n += 1
            Next

        Catch ex As Exception
            Dim sProcName As String = Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(sProcName, ex)
        Finally
            dsTemplateNames.Dispose()
        End Try

    End Sub

    Friend Sub LoadSpecTemplateDescriptionArray()

        Dim ds As New DataTable

        ' The count sets the array size before any rows are read. ReDim makes SpecDescCount + 1
        ' slots.
        udtSpecTemplate.SpecDescCount = GetTemplateRecordCount()
        ReDim udtSpecTemplate.SpecDesc(udtSpecTemplate.SpecDescCount)

        Dim dr As DataRow
        Dim n As Integer

        Try
            If udtSpecTemplate.SpecDescCount > 0 Then
                For i As Integer = 0 To udtSpecTemplate.Count - 1
                    strSQL = "SELECT * FROM [" & udtSpecTemplate.Templates(i) & "]"
                    ' The module-level Conn is used here, and the adapter opens and closes it
                    ' itself.
                    Dim da As New SqlCeDataAdapter(strSQL, Conn)
                    da.Fill(ds)
                Next

                For Each dr In ds.Rows
                    dr = ds.Rows(n)
                    ' A DBNull description leaves its slot as Nothing, but n still advances so
                    ' slots stay aligned with rows.
                    If Not DBNull.Value.Equals(dr("Description")) Then
                        udtSpecTemplate.SpecDesc(n) = dr("Description").ToString
                    End If
                    n += 1
                    If n = udtSpecTemplate.SpecDescCount Then Exit For
                Next
            Else
                ' With no rows, a single " " placeholder is stored so callers still have one
                ' description.
                udtSpecTemplate.SpecDescCount = 1
                ReDim udtSpecTemplate.SpecDesc(udtSpecTemplate.SpecDescCount)
                udtSpecTemplate.SpecDesc(0) = " "
            End If

        Catch ex As Exception
            Dim sProcName As String = Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(sProcName, ex)
        Finally
            ds.Dispose()
        End Try

    End Sub

    Friend Function GetTemplateRecordCount() As Integer

        Dim ds As New DataTable
        Dim TotalCount As Integer

        Try
            For i As Integer = 0 To udtSpecTemplate.Count - 1
                strSQL = "SELECT * FROM [" & udtSpecTemplate.Templates(i) & "]"
                Dim da As New SqlCeDataAdapter(strSQL, Conn)
                da.Fill(ds)
                ' TotalCount is overwritten on each pass, and the value after the last template is
                ' returned. On an exception the function falls through to the default 0.
                TotalCount = ds.Rows.Count
                ds.Dispose()
                da.Dispose()
            Next
            Return TotalCount
        Catch ex As Exception
            Dim sProcName As String = Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(sProcName, ex)
        Finally
            ds.Dispose()
        End Try

    End Function


    '**************************************************************************************************************

    Friend Sub DeleteSpecTemplate()

        'Delete the spec template table from the database
        Dim strSQL As String
        ' An empty name skips the DROP.
        If udtSpecTemplate.Name <> "" Then
            strSQL = "DROP TABLE [" & udtSpecTemplate.Name & "]"
            ExecuteSQLStmt(strSQL)
        End If

    End Sub

    ''' <summary>
    ''' This reuses the shared connection, closing it if open and resetting it to the templates
    ''' database. Unlike the specs module's version, a SqlCeException is reported through
    ''' GeneralError.
    ''' </summary>
    Private Sub ExecuteSQLStmt(ByVal sql As String)

        If Conn.State = ConnectionState.Open Then
            Conn.Close()
        End If

        Conn.ConnectionString = gsSpecTemplatesData
        Conn.Open()
        cmd = New SqlCeCommand(sql, Conn)

        Try
            cmd.ExecuteNonQuery()
        Catch ex As SqlCeException
            Dim sProcName As String = Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(sProcName, ex)
        Finally
            Conn.Close()
        End Try

    End Sub


End Module
