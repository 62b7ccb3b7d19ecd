''' <summary>
''' Stores and reads the optional measurement chart for the current chart name in the ChartsOptional
''' table of the gsStylesData database, moving values between that table and the udtOptionalChart
''' structure. Every procedure keys on udtMeas.ChartName, so that name must be set before any call.
''' Saving a new chart is two steps: an insert that creates a row holding only the name, followed by
''' an update that writes all thirty value columns. The update alone changes nothing when no row
''' exists yet. Each procedure opens its own connection and passes failures to GeneralError instead
''' of throwing, so callers never see an exception.
''' </summary>
Module modMeasuresOptionalDB

    ''' <summary>
    ''' Returns True when at least one ChartsOptional row has a ChartName equal to
    ''' udtMeas.ChartName. It returns False when there is none, and also False when the query fails,
    ''' because the result is only changed after Fill succeeds.
    ''' </summary>
    Friend Function CheckForOptionalMeasurementRecord() As Boolean

        ' *********************************************************************************************
        ' * This function will check to see if a Optional Measurement Record
        ' * exists in the database for the specified Chart Name as defined
        ' * in the udtMeas.ChartName string variable.
        ' *
        ' * Returns True if record is found, False if not
        ' *********************************************************************************************

        Dim dbConnection As New SqlServerCe.SqlCeConnection(gsStylesData)
        Dim strSelect As String
        Dim dTable As New DataTable

        ' Preset so that an exception in the Try block leaves the answer at False, which tells the
        ' caller that no row exists.
        CheckForOptionalMeasurementRecord = False

        Try
            ' The chart name is bound as a parameter rather than spliced into the text, so a name
            ' containing an apostrophe still matches exactly as written.
            strSelect = "SELECT * FROM ChartsOptional WHERE ChartName = @ChartName"
            Dim Adapter As New SqlServerCe.SqlCeDataAdapter(strSelect, dbConnection)
            ' A Nothing chart name is sent as an empty string, so the lookup then matches only
            ' rows whose ChartName is empty.
            Adapter.SelectCommand.Parameters.AddWithValue("@ChartName", If(udtMeas.ChartName, ""))
            ' Fill opens the closed connection itself and closes it again afterward, which is why
            ' no explicit Open appears here, unlike in the command-based procedures below.
            Adapter.Fill(dTable)

            ' If the table has 0 records, that means no Optional record was found
            If dTable.Rows.Count = 0 Then
                ' Only zero rows gives False. Two or more rows for the same name still count as
                ' found.
                CheckForOptionalMeasurementRecord = False
            Else
                ' Record found, return True
                CheckForOptionalMeasurementRecord = True
            End If
        Catch ex As System.Exception
            ' GetCurrentMethod().Name yields the enclosing method's name, here
            ' "CheckForOptionalMeasurementRecord", so the error report names its source without a
            ' hard-coded string.
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            ' The exception is handed to GeneralError and not rethrown, so execution continues to
            ' Finally and the function returns False.
            GeneralError(sProcName, ex)

        Finally
            ' Finally runs on both the success path and the error path, releasing the table and
            ' the connection in either case.
            dTable.Dispose()
            dbConnection.Dispose()
        End Try

    End Function

    ''' <summary>
    ''' Copies the first matching ChartsOptional row into udtOptionalChart. When no row matches, the
    ''' structure is left untouched. Any column that is DBNull is skipped, so that field keeps
    ''' whatever value it already held, which may come from a chart loaded earlier.
    ''' </summary>
    Friend Sub LoadOptionalMeasurementChart()

        ' *********************************************************************************************
        ' * This procedure looks up the Optional Measurement Chart Database record corresponding to
        ' * the current Chart Name defined in the udtMeas.ChartName variable and
        ' * copies the Optional Chart fields from the database record into the corresponding
        ' * elements of the udtOptionalChart structure.
        ' * It is assumed that the record exists in the database.
        ' *
        ' *********************************************************************************************

        Dim dbConnection As New SqlServerCe.SqlCeConnection(gsStylesData)
        Dim strSelect As String
        Dim dRow As DataRow
        Dim dTable As New DataTable

        Try

            strSelect = "SELECT * FROM ChartsOptional WHERE ChartName = @ChartName"
            Dim Adapter As New SqlServerCe.SqlCeDataAdapter(strSelect, dbConnection)
            Adapter.SelectCommand.Parameters.AddWithValue("@ChartName", If(udtMeas.ChartName, ""))
            ' As in the check above, Fill opens and closes the connection on its own.
            Adapter.Fill(dTable)

            ' If the table has 0 records, that means no Chart Name Chart was found
            If dTable.Rows.Count <> 0 Then

                ' Only one record will be found, assign each field to a variable

                dRow = dTable.Rows(0)
                ' The six length and depth fields are converted with CInt, which rounds a
                ' fractional stored value to the nearest integer, with ties going to even. For
                ' example, 2.5 becomes 2 and 3.5 becomes 4.
                If Not DBNull.Value.Equals(dRow.Item("ShortLength")) Then udtOptionalChart.ShortLength = CInt(dRow.Item("ShortLength"))
                If Not DBNull.Value.Equals(dRow.Item("KneeLength")) Then udtOptionalChart.KneeLength = CInt(dRow.Item("KneeLength"))
                If Not DBNull.Value.Equals(dRow.Item("FloorLength")) Then udtOptionalChart.FloorLength = CInt(dRow.Item("FloorLength"))
                If Not DBNull.Value.Equals(dRow.Item("InseamLength")) Then udtOptionalChart.InseamLength = CInt(dRow.Item("InseamLength"))
                If Not DBNull.Value.Equals(dRow.Item("KneeDepth")) Then udtOptionalChart.KneeDepth = CInt(dRow.Item("KneeDepth"))
                If Not DBNull.Value.Equals(dRow.Item("SideseamFloor")) Then udtOptionalChart.SideseamFloor = CInt(dRow.Item("SideseamFloor"))
                ' From here on the values are converted with CDbl, so fractions such as 12.75 are
                ' kept unchanged.
                If Not DBNull.Value.Equals(dRow.Item("ElbowLength")) Then udtOptionalChart.ElbowLength = CDbl(dRow.Item("ElbowLength"))
                If Not DBNull.Value.Equals(dRow.Item("WristLength")) Then udtOptionalChart.WristLength = CDbl(dRow.Item("WristLength"))
                If Not DBNull.Value.Equals(dRow.Item("UnderBust")) Then udtOptionalChart.UnderBust = CDbl(dRow.Item("UnderBust"))
                If Not DBNull.Value.Equals(dRow.Item("HighHipCir")) Then udtOptionalChart.HighHipCir = CDbl(dRow.Item("HighHipCir"))

                ' Meas1 through Meas10 are general-purpose numeric slots. Each is paired with a
                ' label in the matching MeasNText column loaded below.
                If Not DBNull.Value.Equals(dRow.Item("Meas1")) Then udtOptionalChart.Meas1 = CDbl(dRow.Item("Meas1"))
                If Not DBNull.Value.Equals(dRow.Item("Meas2")) Then udtOptionalChart.Meas2 = CDbl(dRow.Item("Meas2"))
                If Not DBNull.Value.Equals(dRow.Item("Meas3")) Then udtOptionalChart.Meas3 = CDbl(dRow.Item("Meas3"))
                If Not DBNull.Value.Equals(dRow.Item("Meas4")) Then udtOptionalChart.Meas4 = CDbl(dRow.Item("Meas4"))
                If Not DBNull.Value.Equals(dRow.Item("Meas5")) Then udtOptionalChart.Meas5 = CDbl(dRow.Item("Meas5"))
                If Not DBNull.Value.Equals(dRow.Item("Meas6")) Then udtOptionalChart.Meas6 = CDbl(dRow.Item("Meas6"))
                If Not DBNull.Value.Equals(dRow.Item("Meas7")) Then udtOptionalChart.Meas7 = CDbl(dRow.Item("Meas7"))
                If Not DBNull.Value.Equals(dRow.Item("Meas8")) Then udtOptionalChart.Meas8 = CDbl(dRow.Item("Meas8"))
                If Not DBNull.Value.Equals(dRow.Item("Meas9")) Then udtOptionalChart.Meas9 = CDbl(dRow.Item("Meas9"))
                If Not DBNull.Value.Equals(dRow.Item("Meas10")) Then udtOptionalChart.Meas10 = CDbl(dRow.Item("Meas10"))

                ' Text columns are copied with ToString. A NULL label leaves the previous text in
                ' MeasTextN.
                If Not DBNull.Value.Equals(dRow.Item("Meas1Text")) Then udtOptionalChart.MeasText1 = dRow.Item("Meas1Text").ToString
                If Not DBNull.Value.Equals(dRow.Item("Meas2Text")) Then udtOptionalChart.MeasText2 = dRow.Item("Meas2Text").ToString
                If Not DBNull.Value.Equals(dRow.Item("Meas3Text")) Then udtOptionalChart.MeasText3 = dRow.Item("Meas3Text").ToString
                If Not DBNull.Value.Equals(dRow.Item("Meas4Text")) Then udtOptionalChart.MeasText4 = dRow.Item("Meas4Text").ToString
                If Not DBNull.Value.Equals(dRow.Item("Meas5Text")) Then udtOptionalChart.MeasText5 = dRow.Item("Meas5Text").ToString
                If Not DBNull.Value.Equals(dRow.Item("Meas6Text")) Then udtOptionalChart.MeasText6 = dRow.Item("Meas6Text").ToString
                If Not DBNull.Value.Equals(dRow.Item("Meas7Text")) Then udtOptionalChart.MeasText7 = dRow.Item("Meas7Text").ToString
                If Not DBNull.Value.Equals(dRow.Item("Meas8Text")) Then udtOptionalChart.MeasText8 = dRow.Item("Meas8Text").ToString
                If Not DBNull.Value.Equals(dRow.Item("Meas9Text")) Then udtOptionalChart.MeasText9 = dRow.Item("Meas9Text").ToString
                If Not DBNull.Value.Equals(dRow.Item("Meas10Text")) Then udtOptionalChart.MeasText10 = dRow.Item("Meas10Text").ToString

            End If

        Catch ex As System.Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            ' An error stops the copying partway through. For example, if the cast for Meas3
            ' fails, the fields before it have already been updated while Meas3 and every later
            ' field keep their old values.
            GeneralError(sProcName, ex)

        Finally
            dTable.Dispose()
            dbConnection.Dispose()
        End Try

    End Sub
    ''' <summary>
    ''' Inserts a row carrying only ChartName, then calls UpdateOptionalMeasurementChart to fill in
    ''' the remaining columns from udtOptionalChart.
    ''' </summary>
    Friend Sub SaveOptionalMeasurementChart()

        ' *********************************************************************************************
        ' * This procedure will save an empty recorrd to the database.
        ' *
        ' *********************************************************************************************

        Dim dbConnection As New SqlServerCe.SqlCeConnection(gsStylesData)
        Dim cmdToExecute As New SqlServerCe.SqlCeCommand
        Dim strInsert As String

        Try
            ' Associate the Insert command with the open connection.
            cmdToExecute.Connection = dbConnection

            ' Open the connection.
            dbConnection.Open()

            ' Insert an Empty record
            strInsert = "INSERT INTO ChartsOptional(ChartName) VALUES (@ChartName)"

            ' Execute the Append SQL command.
            cmdToExecute.CommandText = strInsert
            ' A Nothing chart name is inserted as an empty string, matching how every other
            ' procedure here binds the name.
            cmdToExecute.Parameters.AddWithValue("@ChartName", If(udtMeas.ChartName, ""))
            ' Until the update below runs, the new row's other columns hold whatever the table
            ' supplies for columns that are not given.
            cmdToExecute.ExecuteNonQuery()

        Catch ex As System.Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)

        Finally
            ' Closing here releases this connection before UpdateOptionalMeasurementChart opens
            ' its own.
            dbConnection.Close()
        End Try

        ' This must come after the insert, because the UPDATE only changes rows that already
        ' exist. Run first for a new name, it would affect zero rows.
        UpdateOptionalMeasurementChart() ' Update the records

    End Sub
    ''' <summary>
    ''' Overwrites all thirty value columns of every ChartsOptional row whose ChartName matches
    ''' udtMeas.ChartName. With no matching row, ExecuteNonQuery changes nothing and raises no
    ''' error.
    ''' </summary>
    Friend Sub UpdateOptionalMeasurementChart()

        ' *********************************************************************************************
        ' * This procedure will update the database with the current 
        ' * Optional Measurement Chart values in the udtOptionalChart structure.
        ' *
        ' *********************************************************************************************

        Dim dbConnection As New SqlServerCe.SqlCeConnection(gsStylesData)
        Dim cmdToExecute As New SqlServerCe.SqlCeCommand
        Dim strUpdate As String

        Try

            ' Associate the Update command with the open connection.
            cmdToExecute.Connection = dbConnection

            ' Open the connection.
            dbConnection.Open()

            ' Numeric values are written into the SQL text. InvariantCulture forces a period as
            ' the decimal separator, so ElbowLength 12.5 becomes "ElbowLength = 12.5" even where
            ' the current culture would write "12,5", which would break the comma-separated SET
            ' list. Meas1 to Meas10 are placed inside quotes, as in "Meas1 = '3.25'".
            strUpdate = "UPDATE ChartsOptional SET " & _
                        "ShortLength = " & udtOptionalChart.ShortLength & ", " & _
                        "KneeLength = " & udtOptionalChart.KneeLength & ", " & _
                        "FloorLength = " & udtOptionalChart.FloorLength & ", " & _
                        "InseamLength = " & udtOptionalChart.InseamLength & ", " & _
                        "ElbowLength = " & udtOptionalChart.ElbowLength.ToString(System.Globalization.CultureInfo.InvariantCulture) & ", " & _
                        "WristLength = " & udtOptionalChart.WristLength.ToString(System.Globalization.CultureInfo.InvariantCulture) & ", " & _
                        "UnderBust = " & udtOptionalChart.UnderBust.ToString(System.Globalization.CultureInfo.InvariantCulture) & ", " & _
                        "HighHipCir = " & udtOptionalChart.HighHipCir.ToString(System.Globalization.CultureInfo.InvariantCulture) & ", " & _
                        "KneeDepth = " & udtOptionalChart.KneeDepth.ToString(System.Globalization.CultureInfo.InvariantCulture) & ", " & _
                        "SideseamFloor = " & udtOptionalChart.SideseamFloor & ", " & _
                        "Meas1 = '" & udtOptionalChart.Meas1.ToString(System.Globalization.CultureInfo.InvariantCulture) & "', " & _
                        "Meas2 = '" & udtOptionalChart.Meas2.ToString(System.Globalization.CultureInfo.InvariantCulture) & "', " & _
                        "Meas3 = '" & udtOptionalChart.Meas3.ToString(System.Globalization.CultureInfo.InvariantCulture) & "', " & _
                        "Meas4 = '" & udtOptionalChart.Meas4.ToString(System.Globalization.CultureInfo.InvariantCulture) & "', " & _
                        "Meas5 = '" & udtOptionalChart.Meas5.ToString(System.Globalization.CultureInfo.InvariantCulture) & "', " & _
                        "Meas6 = '" & udtOptionalChart.Meas6.ToString(System.Globalization.CultureInfo.InvariantCulture) & "', " & _
                        "Meas7 = '" & udtOptionalChart.Meas7.ToString(System.Globalization.CultureInfo.InvariantCulture) & "', " & _
                        "Meas8 = '" & udtOptionalChart.Meas8.ToString(System.Globalization.CultureInfo.InvariantCulture) & "', " & _
                        "Meas9 = '" & udtOptionalChart.Meas9.ToString(System.Globalization.CultureInfo.InvariantCulture) & "', " & _
                        "Meas10 = '" & udtOptionalChart.Meas10.ToString(System.Globalization.CultureInfo.InvariantCulture) & "', " & _
                        "Meas1Text = @Meas1Text, " & _
                        "Meas2Text = @Meas2Text, " & _
                        "Meas3Text = @Meas3Text, " & _
                        "Meas4Text = @Meas4Text, " & _
                        "Meas5Text = @Meas5Text, " & _
                        "Meas6Text = @Meas6Text, " & _
                        "Meas7Text = @Meas7Text, " & _
                        "Meas8Text = @Meas8Text, " & _
                        "Meas9Text = @Meas9Text, " & _
                        "Meas10Text = @Meas10Text " & _
                        "WHERE ChartName = @ChartName"

            cmdToExecute.CommandText = strUpdate
            ' Each @name in the statement needs a matching parameter added here. A Nothing label
            ' is stored as an empty string rather than NULL, so a later load reads it back as "".
            cmdToExecute.Parameters.AddWithValue("@Meas1Text", If(udtOptionalChart.MeasText1, ""))
            cmdToExecute.Parameters.AddWithValue("@Meas2Text", If(udtOptionalChart.MeasText2, ""))
            cmdToExecute.Parameters.AddWithValue("@Meas3Text", If(udtOptionalChart.MeasText3, ""))
            cmdToExecute.Parameters.AddWithValue("@Meas4Text", If(udtOptionalChart.MeasText4, ""))
            cmdToExecute.Parameters.AddWithValue("@Meas5Text", If(udtOptionalChart.MeasText5, ""))
            cmdToExecute.Parameters.AddWithValue("@Meas6Text", If(udtOptionalChart.MeasText6, ""))
            cmdToExecute.Parameters.AddWithValue("@Meas7Text", If(udtOptionalChart.MeasText7, ""))
            cmdToExecute.Parameters.AddWithValue("@Meas8Text", If(udtOptionalChart.MeasText8, ""))
            cmdToExecute.Parameters.AddWithValue("@Meas9Text", If(udtOptionalChart.MeasText9, ""))
            cmdToExecute.Parameters.AddWithValue("@Meas10Text", If(udtOptionalChart.MeasText10, ""))
            ' The chart name selects which rows are updated. It is bound last, after the ten label
            ' parameters.
            cmdToExecute.Parameters.AddWithValue("@ChartName", If(udtMeas.ChartName, ""))
            ' The returned count of affected rows is not used, so an update that matched no row
            ' goes unnoticed here.
            cmdToExecute.ExecuteNonQuery()

        Catch ex As System.Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)

        Finally
            ' Closing in Finally releases the connection whether or not the update succeeded.
            dbConnection.Close()
        End Try


    End Sub
    ''' <summary>
    ''' Removes every ChartsOptional row whose ChartName matches udtMeas.ChartName. If none match,
    ''' zero rows are affected and no error arises. udtOptionalChart itself is not cleared, so its
    ''' values remain in memory after the delete.
    ''' </summary>
    Friend Sub DeleteOptionalMeasurementRecord()

        ' *********************************************************************************************
        ' * This procedure will delete the Optional Chart record from the database specified in
        ' * the udtMeas.ChartName variable
        ' *
        ' *********************************************************************************************

        Dim dbConnection As New SqlServerCe.SqlCeConnection(gsStylesData)
        Dim cmdToExecute As New SqlServerCe.SqlCeCommand
        Dim strDelete As String

        Try

            ' Associate the Delete command with the open connection.

            cmdToExecute.Connection = dbConnection

            ' Open the connection.
            dbConnection.Open()

            strDelete = "DELETE FROM ChartsOptional WHERE ChartName = @ChartName"

            cmdToExecute.CommandText = strDelete
            ' The chart name is bound the same way as in the check, load, insert and update, so
            ' the delete hits exactly the rows those procedures see.
            cmdToExecute.Parameters.AddWithValue("@ChartName", If(udtMeas.ChartName, ""))
            cmdToExecute.ExecuteNonQuery()

        Catch ex As System.Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            ' The error is reported and swallowed, so the caller cannot tell whether the row was
            ' actually removed.
            GeneralError(sProcName, ex)

        Finally
            ' Close releases the connection on both the success path and the error path.
            dbConnection.Close()
        End Try

    End Sub
End Module
