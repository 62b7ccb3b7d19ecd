' Reads and writes StyleSchedules rows in the styles database, keyed by the current style number
' from udtStyle and the body type from udtGlobal, so both must be set before any call.
' CheckForStyleScheduleRecord reports whether a matching row exists. SaveStyleScheduleRecord
' inserts a row holding only those two keys and then calls UpdateStyleScheduleRecord, which fills
' twelve milestone slots in the matching rows from udtStyleSchedule.
Imports System.Data.SqlServerCe

Module modSaveDates

    ' This routine checks for a record from the Style Schedule Table
    Friend Function CheckForStyleScheduleRecord() As Boolean

        Dim scnStyleSource As New SqlCeConnection(gsStylesData)
        Dim s As String
        Dim d As New DataTable

        ' Stays False when no row matches and also when the query throws, because the handler only
        ' logs.
        CheckForStyleScheduleRecord = False

        Try
            s = "SELECT * FROM StyleSchedules WHERE StyleNum = @StyleNum AND BodyType = @BodyType"
            Dim da As New SqlCeDataAdapter(s, scnStyleSource)
            da.SelectCommand.Parameters.AddWithValue("@StyleNum", If(udtStyle.StyleNum, ""))
            da.SelectCommand.Parameters.AddWithValue("@BodyType", udtGlobal.BodyType)
            ' Fill opens and closes the connection by itself, so no explicit Open is needed here.
            da.Fill(d)
            If d.Rows.Count <> 0 Then
                CheckForStyleScheduleRecord = True
                ' Leaving early still runs the Finally block, which disposes the table.
                Exit Function
            End If

        Catch ex As Exception
            Call GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        Finally
            d.Dispose()
        End Try

    End Function


    ' Save Style Schedule Record
    Friend Sub SaveStyleScheduleRecord()
        Dim scnLibSource As New SqlCeConnection(gsStylesData)
        Dim cmdSource As New SqlCeCommand()
        Dim s As String = Nothing


        Try
            cmdSource.Connection = scnLibSource
            scnLibSource.Open()

            ' add a blank record to Style Schedules table and update it with the current values
            s = "INSERT INTO StyleSchedules(StyleNum, BodyType) " &
            "VALUES (@StyleNum, @BodyType)"
            cmdSource.CommandText = s
            cmdSource.Parameters.AddWithValue("@StyleNum", If(udtStyle.StyleNum, ""))
            cmdSource.Parameters.AddWithValue("@BodyType", udtGlobal.BodyType)
            cmdSource.ExecuteNonQuery()

        Catch ex As Exception
            Call GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        Finally
            scnLibSource.Close()
        End Try

        ' This runs after the Finally, so the field update is attempted even when the insert
        ' failed; the UPDATE then changes whatever rows match the keys, possibly none.
        Call UpdateStyleScheduleRecord()

    End Sub

    Friend Sub UpdateStyleScheduleRecord()

        Dim scnSource As New SqlCeConnection(gsStylesData)
        Dim cmdSource As New SqlCeCommand()
        Dim s As String = Nothing

        Try
            cmdSource.Connection = scnSource
            scnSource.Open()

            ' There are 12 possible milestones
            For lCounter As Integer = 0 To 11
                ' Column names come from the counter while the values stay parameters; for
                ' lCounter = 3 the text reads SET Milestone3 = @Milestone, Target3 = @Target, By3
                ' = @By, UseDate3 = @UseDate.
                s = "UPDATE StyleSchedules SET Milestone" & lCounter & " = @Milestone" &
                ", Target" & lCounter & " = @Target" &
                ", Actual" & lCounter & " = @Actual" &
                ", By" & lCounter & " = @By" &
                ", UseDate" & lCounter & " = @UseDate" &
                     " WHERE StyleNum = @StyleNum AND BodyType = @BodyType"

                cmdSource.CommandText = s
                ' The same command object is reused on every pass, so the previous pass's
                ' parameters are cleared before the same names are added again.
                cmdSource.Parameters.Clear()
                cmdSource.Parameters.AddWithValue("@Milestone", If(udtStyleSchedule.Milestone(lCounter), ""))
                cmdSource.Parameters.AddWithValue("@Target", If(udtStyleSchedule.Target(lCounter), ""))
                cmdSource.Parameters.AddWithValue("@Actual", If(udtStyleSchedule.Actual(lCounter), ""))
                cmdSource.Parameters.AddWithValue("@By", If(udtStyleSchedule.By(lCounter), ""))
                ' UseDate is turned into a string first; a Nothing entry in any slot is written as
                ' an empty string.
                cmdSource.Parameters.AddWithValue("@UseDate", If(CStr(udtStyleSchedule.UseDate(lCounter)), ""))
                cmdSource.Parameters.AddWithValue("@StyleNum", If(udtStyle.StyleNum, ""))
                cmdSource.Parameters.AddWithValue("@BodyType", udtGlobal.BodyType)
                cmdSource.ExecuteNonQuery()

            Next lCounter

        Catch ex As Exception
            ' The handler sits outside the loop, so a failure on one slot skips all later slots.
            Call GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        Finally
            scnSource.Close()
        End Try

    End Sub

End Module
