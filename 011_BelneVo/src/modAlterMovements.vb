Imports System.Data.SqlServerCe

''' <summary>
''' How far each tagged point moves for the client being altered: every point of a tagged pattern
''' carries a rule number (XData 1 to 3) and the client's MTFClients rows give that rule's move,
''' X or Y, in the chart's units. AlterPattern reads the moves as XCoor(rule) and YCoor(rule).
''' </summary>
Module modAlterMovements

    Friend Sub LoadAlterMovements()
        Dim dbConnection As New SqlCeConnection(gsStylesData)
        Dim dt As New DataTable
        Try
            Dim Adapter As New SqlCeDataAdapter("SELECT * FROM MTFClients WHERE Name = @Name", dbConnection)
            Adapter.SelectCommand.Parameters.AddWithValue("@Name", If(gsClientNames(giClientCounter), ""))
            Adapter.Fill(dt)

            Dim iMaxRule As Integer = 20
            For Each row As DataRow In dt.Rows
                If Not IsDBNull(row("Rules")) Then iMaxRule = Math.Max(iMaxRule, CInt(row("Rules")))
            Next
            ReDim XCoor(iMaxRule)
            ReDim YCoor(iMaxRule)

            For Each row As DataRow In dt.Rows
                If IsDBNull(row("Rules")) OrElse IsDBNull(row("XY")) OrElse IsDBNull(row("Coordinate")) Then Continue For
                Select Case CStr(row("XY"))
                    Case "X"
                        XCoor(CInt(row("Rules"))) = CDbl(row("Coordinate")) / udtGlobal.dUnits
                    Case "Y"
                        YCoor(CInt(row("Rules"))) = CDbl(row("Coordinate")) / udtGlobal.dUnits
                End Select
            Next
        Catch ex As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        Finally
            dt.Dispose()
            dbConnection.Dispose()
        End Try
    End Sub

End Module
