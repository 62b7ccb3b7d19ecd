' Rewrites the GarmentType value 16 to 14 in four tables of the styles database: StyleOptions
' first, then StyleSettings, StyleSettings2 and StyleText. FixStylesGarmentType is the entry point
' and calls the other three after its own Try block ends, so a failure in one table is reported
' through GeneralError and the rest are still processed. Each method opens its own connection from
' gsLibStylesData, reads the whole table into a DataTable, and sends a table-wide UPDATE when it
' meets a matching row. In LoadCatalogStylesNavBar a GarmentType of 16 lands under Collections and
' 14 under Historic, so this moves such styles between those groups.
Imports System.Data.SqlServerCe
Imports System.Reflection

Module modFieldUpdate
    Friend Sub FixStylesGarmentType()
        Dim conTemp As New SqlCeConnection(gsLibStylesData)
        Dim cmdTemp As New SqlCeCommand
        Dim sSQL As String
        Dim dt As New DataTable
        Dim dr As DataRow
        Dim i As Integer
        ' Old and New1 are fixed here, and each of the four methods repeats the same pair, so
        ' changing the mapping means editing all four.
        Dim Old As Integer = 16
        Dim New1 As Integer = 14

        Try

            '****************************************************************************
            'FIX STYLE OPTIONS
            sSQL = "SELECT * FROM StyleOptions"

            Dim da As New SqlCeDataAdapter(sSQL, conTemp)
            ' Fill opens and closes the connection on its own, so the explicit Open below is there
            ' for the UPDATE command.
            da.Fill(dt)
            cmdTemp.Connection = conTemp
            conTemp.Open()
            For Each dr In dt.Rows
                ' i counts rows in step with the For Each, so this reassignment yields the same
                ' row the loop already holds.
                dr = dt.Rows(i)
                ' A DBNull GarmentType makes CInt throw, which ends the scan and goes to the
                ' Catch; rows after it are left unchecked unless an earlier match already
                ' converted them.
                If CInt(dr.Item("GarmentType")) = Old Then
                    ' The WHERE clause covers every row still holding Old, so the first matching
                    ' row converts them all; later matches in the already-filled DataTable run the
                    ' same statement, which then changes nothing.
                    sSQL = "UPDATE StyleOptions SET GarmentType = " & New1 & " WHERE GarmentType = " & Old
                    cmdTemp.CommandText = sSQL
                    cmdTemp.ExecuteNonQuery()
                End If
                i += 1
            Next
        Catch ex As Exception
            Dim sProc As String = MethodBase.GetCurrentMethod.Name
            GeneralError(sProc, ex)
        Finally
            ' Dispose also closes the connection opened above, on success or failure.
            dt.Dispose()
            conTemp.Dispose()
        End Try

        '********************************************************************************
        FixSettingsGarmentType()
        ' Along with the call above, these sit outside the Try, so they run even when the
        ' StyleOptions pass failed, and each reports its own errors.
        FixSettings2GarmentType()
        FixStylesTextGarmentType()

    End Sub
    Friend Sub FixSettingsGarmentType()
        Dim conTemp As New SqlCeConnection(gsLibStylesData)
        Dim cmdTemp As New SqlCeCommand
        Dim sSQL As String
        Dim dt As New DataTable
        Dim dr As DataRow
        Dim i As Integer
        Dim Old As Integer = 16
        Dim New1 As Integer = 14

        Try

            '****************************************************************************
            'FIX STYLE SETTINGS
            sSQL = "SELECT * FROM StyleSettings"

            Dim da As New SqlCeDataAdapter(sSQL, conTemp)
            da.Fill(dt)
            cmdTemp.Connection = conTemp
            conTemp.Open()
            For Each dr In dt.Rows
                dr = dt.Rows(i)
                If CInt(dr.Item("GarmentType")) = Old Then
                    sSQL = "UPDATE StyleSettings SET GarmentType = " & New1 & " WHERE GarmentType = " & Old
                    cmdTemp.CommandText = sSQL
                    cmdTemp.ExecuteNonQuery()
                End If
                i += 1
            Next
        Catch ex As Exception
            Dim sProc As String = MethodBase.GetCurrentMethod.Name
            GeneralError(sProc, ex)
        Finally
            dt.Dispose()
            conTemp.Dispose()
        End Try
    End Sub
    Friend Sub FixSettings2GarmentType()
        Dim conTemp As New SqlCeConnection(gsLibStylesData)
        Dim cmdTemp As New SqlCeCommand
        Dim sSQL As String
        Dim dt As New DataTable
        Dim dr As DataRow
        Dim i As Integer
        Dim Old As Integer = 16
        Dim New1 As Integer = 14

        Try

            '****************************************************************************
            'FIX STYLE SETTINGS2
            sSQL = "SELECT * FROM StyleSettings2"

            Dim da As New SqlCeDataAdapter(sSQL, conTemp)
            da.Fill(dt)
            cmdTemp.Connection = conTemp
            conTemp.Open()
            For Each dr In dt.Rows
                dr = dt.Rows(i)
                If CInt(dr.Item("GarmentType")) = Old Then
                    sSQL = "UPDATE StyleSettings2 SET GarmentType = " & New1 & " WHERE GarmentType = " & Old
                    cmdTemp.CommandText = sSQL
                    cmdTemp.ExecuteNonQuery()
                End If
                i += 1
            Next
        Catch ex As Exception
            Dim sProc As String = MethodBase.GetCurrentMethod.Name
            GeneralError(sProc, ex)
        Finally
            dt.Dispose()
            conTemp.Dispose()
        End Try
    End Sub
    Friend Sub FixStylesTextGarmentType()
        Dim conTemp As New SqlCeConnection(gsLibStylesData)
        Dim cmdTemp As New SqlCeCommand
        Dim sSQL As String
        Dim dt As New DataTable
        Dim dr As DataRow
        Dim i As Integer
        Dim Old As Integer = 16
        Dim New1 As Integer = 14

        Try

            '****************************************************************************
            'FIX StyleText
            sSQL = "SELECT * FROM StyleText"

            Dim da As New SqlCeDataAdapter(sSQL, conTemp)
            da.Fill(dt)
            cmdTemp.Connection = conTemp
            conTemp.Open()
            For Each dr In dt.Rows
                dr = dt.Rows(i)
                If CInt(dr.Item("GarmentType")) = Old Then
                    sSQL = "UPDATE StyleText SET GarmentType = " & New1 & " WHERE GarmentType = " & Old
                    cmdTemp.CommandText = sSQL
                    cmdTemp.ExecuteNonQuery()
                End If
                i += 1
            Next
        Catch ex As Exception
            Dim sProc As String = MethodBase.GetCurrentMethod.Name
            GeneralError(sProc, ex)
        Finally
            dt.Dispose()
            conTemp.Dispose()
        End Try
    End Sub

End Module
