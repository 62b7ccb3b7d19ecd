' Keeps one style schedule of twelve milestone slots in step across three places: a SQL Server
' Compact table keyed by style number and body type, the shared udtStyleSchedule structure, and
' the form's indexed control arrays. The database routines take their key from udtStyle.StyleNum
' and udtGlobal.BodyType, and each opens its own connection from gsStylesData. The control
' routines copy values between udtStyleSchedule and chkUse, txtMilestone, dtTarget, dtActual and
' txtBy. SaveStyleScheduleRecord writes from the structure, so SaveStyleSchedule must run before
' it for control edits to reach the table. Likewise LoadStyleScheduleRecord fills the structure
' that LoadStyleScheduleSheetControls then shows.
Imports System.Data.SqlServerCe
Imports System.Windows.Forms
Imports System.Reflection

Module modStyleSchedulesDBRecords
    ''' <summary>
    ''' Returns True when at least one row matches the current key. If an exception is reported, the
    ''' function ends without a Return and so gives the default False. Fill opens and closes the
    ''' closed connection itself.
    ''' </summary>
    Friend Function CheckForStyleScheduleRecord() As Boolean
        Dim sConnection As String = gsStylesData
        Dim oConnection As New SqlCeConnection(sConnection)
        Dim sql As String
        Dim oDT As New DataTable
        Try

            sql = "SELECT * FROM StyleSchedules" & _
                        " WHERE StyleNum = @StyleNum" & _
                        " AND BodyType = @BodyType"
            Dim oDA As New SqlCeDataAdapter(sql, oConnection)
            ' A Nothing style number is sent as an empty string, the same substitution the insert,
            ' update and delete use, so all four address the same row.
            oDA.SelectCommand.Parameters.AddWithValue("@StyleNum", If(udtStyle.StyleNum, ""))
            oDA.SelectCommand.Parameters.AddWithValue("@BodyType", udtGlobal.BodyType)
            oDA.Fill(oDT)
            If oDT.Rows.Count = 0 Then
                Return False
            End If
            Return True
        Catch ex As Exception
            Dim sProcName As String = MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        Finally
            oDT.Dispose()
        End Try
    End Function
    ''' <summary>
    ''' Inserts a row holding only the key, then fills its twelve slots through
    ''' UpdateStyleScheduleRecord. An insert error is reported without a dialog, and the update
    ''' still runs against any row that already exists.
    ''' </summary>
    Friend Sub SaveStyleScheduleRecord()
        Dim sConnection As String = gsStylesData
        Dim oConnection As New SqlCeConnection(sConnection)
        Dim oCommand As New SqlCeCommand
        Dim sql As String
        Try
            oCommand.Connection = oConnection
            oConnection.Open()

            sql = "INSERT INTO StyleSchedules(StyleNum, BodyType) " & _
                    "VALUES (@StyleNum, @BodyType)"

            oCommand.CommandText = sql
            oCommand.Parameters.AddWithValue("@StyleNum", If(udtStyle.StyleNum, ""))
            oCommand.Parameters.AddWithValue("@BodyType", udtGlobal.BodyType)
            oCommand.ExecuteNonQuery()

        Catch ex As Exception
            Dim sProcName As String = MethodBase.GetCurrentMethod().Name
            GeneralErrorNoDialog(sProcName, ex)
        Finally
            oConnection.Close()
        End Try
        ' Sits outside the Try block, so the update runs whether the insert succeeded or threw.
        Call UpdateStyleScheduleRecord()
    End Sub
    ''' <summary>
    ''' Issues twelve UPDATE statements, one per slot. Each builds its column names by appending the
    ''' slot index, so i = 3 sets Milestone3, Target3, Actual3, By3 and UseDate3. If no row matches
    ''' the key, each statement changes nothing.
    ''' </summary>
    Friend Sub UpdateStyleScheduleRecord()
        Dim sConnection As String = gsStylesData
        Dim oConnection As New SqlCeConnection(sConnection)
        Dim oCommand As New SqlCeCommand
        Dim sql As String
        Try
            oCommand.Connection = oConnection
            oConnection.Open()
            Dim i As Integer
            For i = 0 To 11
                sql = "UPDATE StyleSchedules " & _
                            "SET Milestone" & i & " = @Milestone, " & _
                            "Target" & i & " = @Target, " & _
                            "Actual" & i & " = @Actual, " & _
                            "By" & i & " = @By, " & _
                            "UseDate" & i & " = @UseDate " & _
                        "WHERE StyleNum = @StyleNum" & _
                            " AND BodyType = @BodyType"

                oCommand.CommandText = sql
                ' The same command object is reused each pass, so the previous pass's parameters
                ' must be removed before the same names are added again.
                oCommand.Parameters.Clear()
                oCommand.Parameters.AddWithValue("@Milestone", If(udtStyleSchedule.Milestone(i), ""))
                oCommand.Parameters.AddWithValue("@Target", If(udtStyleSchedule.Target(i), ""))
                oCommand.Parameters.AddWithValue("@Actual", If(udtStyleSchedule.Actual(i), ""))
                oCommand.Parameters.AddWithValue("@By", If(udtStyleSchedule.By(i), ""))
                ' The Boolean is stored as text, so True is written as "True".
                ' LoadStyleScheduleRecord converts it back.
                oCommand.Parameters.AddWithValue("@UseDate", CStr(udtStyleSchedule.UseDate(i)))
                oCommand.Parameters.AddWithValue("@StyleNum", If(udtStyle.StyleNum, ""))
                oCommand.Parameters.AddWithValue("@BodyType", udtGlobal.BodyType)
                ' Each slot is committed separately. An exception partway through leaves the
                ' earlier slots written and skips the rest.
                oCommand.ExecuteNonQuery()
            Next
        Catch ex As Exception
            Dim sProcName As String = MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        Finally
            oConnection.Close()
        End Try

    End Sub
    ''' <summary>
    ''' Copies the first matching row into udtStyleSchedule. A column holding DBNull leaves that
    ''' entry with whatever value it held before. When no row matches, the structure is not changed
    ''' at all.
    ''' </summary>
    Friend Sub LoadStyleScheduleRecord()
        Dim sConnection As String = gsStylesData
        Dim oConnection As New SqlCeConnection(sConnection)
        Dim sql As String
        Dim oDT As New DataTable
        Try

            sql = "SELECT * FROM StyleSchedules" & _
                        " WHERE StyleNum = @StyleNum" & _
                        " AND BodyType = @BodyType"
            Dim oDA As New SqlCeDataAdapter(sql, oConnection)
            oDA.SelectCommand.Parameters.AddWithValue("@StyleNum", If(udtStyle.StyleNum, ""))
            oDA.SelectCommand.Parameters.AddWithValue("@BodyType", udtGlobal.BodyType)
            oDA.Fill(oDT)
            If oDT.Rows.Count > 0 Then
                Dim DR As DataRow
                DR = oDT.Rows(0)
                Dim i As Integer

                For i = 0 To 11
                    If Not DBNull.Value.Equals(DR("Milestone" & i)) Then
                        udtStyleSchedule.Milestone(i) = DR("Milestone" & i)
                    End If
                Next
                For i = 0 To 11
                    If Not DBNull.Value.Equals(DR("Target" & i)) Then
                        udtStyleSchedule.Target(i) = DR("Target" & i)
                    End If
                Next
                For i = 0 To 11
                    If Not DBNull.Value.Equals(DR("Actual" & i)) Then
                        udtStyleSchedule.Actual(i) = DR("Actual" & i)
                    End If
                Next
                For i = 0 To 11
                    If Not DBNull.Value.Equals(DR("By" & i)) Then
                        udtStyleSchedule.By(i) = DR("By" & i)
                    End If
                Next
                For i = 0 To 11
                    If Not DBNull.Value.Equals(DR("UseDate" & i)) Then
                        ' Text such as "True" from the UseDate column is converted implicitly to
                        ' the Boolean entry.
                        udtStyleSchedule.UseDate(i) = DR("UseDate" & i)
                    End If
                Next

            End If
        Catch ex As Exception
            Dim sProcName As String = MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        Finally
            oDT.Dispose()
        End Try
    End Sub
    ''' <summary>
    ''' Blanks every slot in both the structure and the controls, and disables the date and By
    ''' controls so they match the cleared check boxes. The default milestone names go only into
    ''' txtMilestone. The structure's Milestone entries take them on the next SaveStyleSchedule.
    ''' </summary>
    Friend Sub ClearStyleSchedule()

        Dim i As Integer
        For i = 0 To 11
            udtStyleSchedule.UseDate(i) = False
            chkUse(i).Checked = False
            dtTarget(i).Enabled = False
            dtTarget(i).Text = ""
            dtActual(i).Enabled = False
            dtActual(i).Text = ""
            txtBy(i).Text = ""
            txtBy(i).Enabled = False
            udtStyleSchedule.Target(i) = ""
            udtStyleSchedule.Actual(i) = ""
            udtStyleSchedule.By(i) = ""
        Next
        txtMilestone(0).Text = "Style Initiated"
        txtMilestone(1).Text = "Patterns"
        txtMilestone(2).Text = "Materials"
        txtMilestone(3).Text = "Sample Garment"
        txtMilestone(4).Text = "Sample Marker"
        txtMilestone(5).Text = "Costing"
        txtMilestone(6).Text = "Grading"
        txtMilestone(7).Text = "Production Marker"
        txtMilestone(8).Text = "Specifications"
        txtMilestone(9).Text = "Cutting"
        txtMilestone(10).Text = "Production"
        txtMilestone(11).Text = "Ship Date"
    End Sub
    ''' <summary>
    ''' Pulls the current control state into udtStyleSchedule. The dates are taken as the controls'
    ''' display text, not as date values.
    ''' </summary>
    Friend Sub SaveStyleSchedule()
        Dim i As Integer
        For i = 0 To 11
            udtStyleSchedule.UseDate(i) = chkUse(i).Checked
            udtStyleSchedule.Milestone(i) = txtMilestone(i).Text
            udtStyleSchedule.Target(i) = dtTarget(i).Text
            udtStyleSchedule.Actual(i) = dtActual(i).Text
            udtStyleSchedule.By(i) = txtBy(i).Text
        Next
    End Sub
    ''' <summary>
    ''' Pushes udtStyleSchedule into the controls. Each row's date and By controls are enabled only
    ''' when its UseDate flag is set. txtMilestone is left as it is.
    ''' </summary>
    Friend Sub LoadStyleScheduleSheetControls()
        Dim i As Integer
        For i = 0 To 11
            chkUse(i).Checked = udtStyleSchedule.UseDate(i)
            dtTarget(i).Enabled = udtStyleSchedule.UseDate(i)
            dtActual(i).Enabled = udtStyleSchedule.UseDate(i)
            txtBy(i).Enabled = udtStyleSchedule.UseDate(i)
            dtTarget(i).Text = udtStyleSchedule.Target(i)
            dtActual(i).Text = udtStyleSchedule.Actual(i)
            txtBy(i).Text = udtStyleSchedule.By(i)
        Next
    End Sub
    ''' <summary>
    ''' Removes every row matching the current key. When no row matches, the statement simply
    ''' affects nothing.
    ''' </summary>
    Friend Sub DeleteStyleSchedule()
        Dim sConnection As String = gsStylesData
        Dim oConnection As New SqlCeConnection(sConnection)
        Dim oCommand As New SqlCeCommand
        Dim sql As String
        Try

            oCommand.Connection = oConnection
            oConnection.Open()

            sql = "DELETE FROM StyleSchedules" & _
                        " WHERE StyleNum = @StyleNum" & _
                        " AND BodyType = @BodyType"
            oCommand.CommandText = sql
            oCommand.Parameters.AddWithValue("@StyleNum", If(udtStyle.StyleNum, ""))
            oCommand.Parameters.AddWithValue("@BodyType", udtGlobal.BodyType)
            oCommand.ExecuteNonQuery()

        Catch ex As Exception
            Dim sProcName As String = MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        Finally
            oConnection.Close()
        End Try
    End Sub
End Module
