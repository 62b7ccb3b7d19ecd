' Adds the BustDepth and BustPoint columns to the FitDefaults table of the library database when
' they are missing. FieldUpdate calls AddNewFitDefaultsFields, which fills a DataTable from the
' table to learn its columns. It then sends one ALTER TABLE per missing column through
' ExecuteSQLStmt. Both use the one module-level connection, and errors are logged without a dialog
' instead of being passed on.
Imports Cameo8.modErrorCodes
Imports System.Data.SqlServerCe

Module modFieldUpdate
    ''' <summary>
    ''' Built from gsLibStylesData when the module is first used; ExecuteSQLStmt reloads the string
    ''' before each statement.
    ''' </summary>
    Private ReadOnly Conn As SqlCeConnection = New SqlCeConnection(gsLibStylesData)
    Private cmd As New SqlCeCommand

    Friend Sub FieldUpdate()
        Try
            AddNewFitDefaultsFields()
            Exit Sub

        Catch ex As Exception
            Dim sCurrProc As String = System.Reflection.MethodInfo.GetCurrentMethod().Name
            GeneralErrorNoDialog(sCurrProc, ex)
            Exit Sub
        End Try
    End Sub

    Private Sub AddNewFitDefaultsFields()
        Dim sql As String
        Dim dt As DataTable = New DataTable

        Try
            sql = "SELECT * FROM FitDefaults"
            Using fitAdapter As SqlCeDataAdapter = New SqlCeDataAdapter(sql, Conn)
                Using fitAdapter.SelectCommand
                    fitAdapter.Fill(dt)
                End Using
            End Using

            ' A name lookup on Columns returns Nothing when the column is absent; Fill supplies
            ' the columns even when the table has no rows.
            If dt.Columns("BustDepth") Is Nothing Then
                sql = "ALTER TABLE FitDefaults ADD BustDepth FLOAT NULL"
                ExecuteSQLStmt(sql)
            End If
            If dt.Columns("BustPoint") Is Nothing Then
                sql = "ALTER TABLE FitDefaults ADD BustPoint FLOAT NULL"
                ExecuteSQLStmt(sql)
            End If

        Catch ex As Exception
            Dim sCurrProc As String = System.Reflection.MethodInfo.GetCurrentMethod().Name
            GeneralErrorNoDialog(sCurrProc, ex)

        Finally
            dt.Dispose()
        End Try
    End Sub

    Private Sub ExecuteSQLStmt(ByVal sql As String)
        ' Closes the connection if it is already open, so that the connection string may be
        ' reassigned and Open called again.
        If Conn.State = ConnectionState.Open Then Conn.Close()
        Conn.ConnectionString = gsLibStylesData
        Conn.Open()

        cmd = New SqlCeCommand(sql, Conn)

        Try
            ' Only SqlCeException is caught here; any other exception, or a failure in Open above,
            ' reaches the handler in AddNewFitDefaultsFields.
            cmd.ExecuteNonQuery()
        Catch sqlEx As SqlCeException
            Dim sCurrProc As String = System.Reflection.MethodInfo.GetCurrentMethod().Name
            GeneralErrorNoDialog(sCurrProc, sqlEx)
        Finally
            Conn.Close()
            cmd.Dispose()
        End Try
    End Sub
End Module
