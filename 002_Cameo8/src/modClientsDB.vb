' Reads and writes rows of the Clients table in the SQL Server Compact database named by
' gsStylesData. It moves data between that table, the shared udtClient structure and
' frmClients.lstClients. Every lookup, update and delete is keyed on the FirstName and LastName
' pair in udtClient, so callers set those two fields first. SaveClientRecord inserts only the name
' pair and then relies on UpdateClientRecord to write the remaining columns, after which the list
' is reloaded. Each method creates its own connection, and errors are reported through
' GeneralError instead of reaching the caller.
Imports System.Data.SqlServerCe

Module modClientsDB
    Private Sub AddTextParameter(cmd As SqlCeCommand, sName As String, sValue As String)
        cmd.Parameters.AddWithValue(sName, If(sValue, ""))
    End Sub

    ''' <summary>
    ''' Rebuilds frmClients.lstClients from every Clients row, showing each as last name, a space,
    ''' then first name. A NULL name part becomes empty, so a row with only a last name shows with a
    ''' trailing space. The second Add argument is 1 when ChartActive is true and 0 otherwise, with
    ''' NULL counting as false.
    ''' </summary>
    Friend Sub LoadClientsListBox()
        Dim dbcStylesData As New SqlCeConnection(gsStylesData)
        Dim sQuery As String
        Dim dt As New DataTable
        Dim dr As DataRow
        Dim iRow As Integer
        Dim bIsChartActive As Boolean
        Dim sLastName As String
        Dim sFirstName As String
        Dim ada As SqlCeDataAdapter

        Try

            ' The connection is never opened here; the adapter's Fill opens it and closes it again
            ' itself.
            sQuery = "SELECT * FROM Clients"
            ada = New SqlCeDataAdapter(sQuery, dbcStylesData)

            ada.Fill(dt)

            frmClients.lstClients.Items.Clear()

            For Each dr In dt.Rows
                dr = dt.Rows(iRow)


                If IsDBNull(dr("ChartActive")) Then
                    bIsChartActive = False
                Else
                    bIsChartActive = CBool((dr("ChartActive")))
                End If

                If IsDBNull(dr("FirstName")) Then
                    sFirstName = ""
                Else
                    sFirstName = CStr(dr("FirstName"))
                End If

                If IsDBNull(dr("LastName")) Then
                    sLastName = ""
                Else
                    sLastName = CStr(dr("LastName"))
                End If

                ' With ShowAllClients False, every row is added, marked 1 or 0 by ChartActive.
                ' With it True, only rows whose ChartActive is true are added, all marked 1.
                If udtShow.ShowAllClients = False Then
                    If bIsChartActive Then
                        frmClients.lstClients.Items.Add(sLastName & " " & sFirstName, 1)
                    Else
                        frmClients.lstClients.Items.Add(sLastName & " " & sFirstName, 0)
                    End If
                Else
                    If bIsChartActive Then
                        frmClients.lstClients.Items.Add(sLastName & " " & sFirstName, 1)
                    End If

                End If

                iRow = iRow + 1

            Next

        Catch ex As Exception

            Dim st As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(st, ex)
        Finally
            dt.Dispose()
        End Try

    End Sub

    ''' <summary>
    ''' Returns True when at least one row has exactly udtClient's first and last name, and False
    ''' when none does. The result is set to False before the query, so an exception also returns
    ''' False after GeneralError reports it. A caller cannot tell an error from a missing client.
    ''' </summary>
    Friend Function CheckForClientRecord() As Boolean
        Dim dbcStylesData As New SqlCeConnection(gsStylesData)
        Dim sQuery As String
        Dim dt As New DataTable
        Dim ada As SqlCeDataAdapter

        CheckForClientRecord = False

        Try

            sQuery = "SELECT * FROM Clients WHERE FirstName = @FirstName AND LastName = @LastName"
            ada = New SqlCeDataAdapter(sQuery, dbcStylesData)
            AddTextParameter(ada.SelectCommand, "@FirstName", udtClient.FirstName)
            AddTextParameter(ada.SelectCommand, "@LastName", udtClient.LastName)

            ada.Fill(dt)

            If dt.Rows.Count = 0 Then
                CheckForClientRecord = False
            Else
                CheckForClientRecord = True
            End If

        Catch ex As Exception

            Dim st As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(st, ex)
        Finally
            dt.Dispose()
        End Try

    End Function

    ''' <summary>
    ''' Inserts a row holding only the name pair, then calls UpdateClientRecord to fill the other
    ''' columns through a second connection, then reloads the list. Nothing here checks for
    ''' duplicates: an existing pair gets a second row, and the following update then writes to
    ''' every row with that pair. CheckForClientRecord is the routine that tests for an existing
    ''' pair.
    ''' </summary>
    Friend Sub SaveClientRecord()
        Dim dbcStylesData As New SqlCeConnection(gsStylesData)
        Dim dbcCommand As New SqlCeCommand
        Dim sQuery As String

        Try
            dbcCommand.Connection = dbcStylesData

            dbcStylesData.Open()

            sQuery = "INSERT INTO Clients(FirstName, LastName) VALUES (@FirstName, @LastName)"

            dbcCommand.CommandText = sQuery
            AddTextParameter(dbcCommand, "@FirstName", udtClient.FirstName)
            AddTextParameter(dbcCommand, "@LastName", udtClient.LastName)
            dbcCommand.ExecuteNonQuery()

            ' Runs only if the insert succeeded; an insert failure jumps to the Catch and skips
            ' both the update and the list reload.
            UpdateClientRecord()
            LoadClientsListBox()

        Catch ex As Exception

            Dim st As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(st, ex)
        Finally
            dbcStylesData.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Writes every non-name column of udtClient onto all rows matching its first and last name. If
    ''' none match, nothing changes and no error is raised. Because the names act as the key, this
    ''' routine cannot rename a client.
    ''' </summary>
    Friend Sub UpdateClientRecord()
        Dim dbcStylesData As New SqlCeConnection(gsStylesData)
        Dim dbcCommand As New SqlCeCommand
        Dim sQuery As String

        Try
            dbcCommand.Connection = dbcStylesData

            dbcStylesData.Open()

            sQuery = "UPDATE Clients SET DateEntered = @DateEntered, " &
                 "Address1 = @Address1, " &
                 "Address2 = @Address2, " &
                 "City = @City, " &
                 "State = @State, " &
                 "Zip = @Zip, " &
                 "Country = @Country, " &
                 "Title = @Title, " &
                 "Company = @Company, " &
                 "Email = @Email, " &
                 "URL = @URL, " &
                 "Phone = @Phone, " &
                 "Fax = @Fax, " &
                 "ChartActive = @ChartActive, " &
                 "Photo = @Photo, " &
                 "Notes = @Notes " &
                 "WHERE FirstName = @FirstName AND LastName = @LastName"

            dbcCommand.CommandText = sQuery
            AddTextParameter(dbcCommand, "@DateEntered", udtClient.DateEntered)
            AddTextParameter(dbcCommand, "@Address1", udtClient.Address1)
            AddTextParameter(dbcCommand, "@Address2", udtClient.Address2)
            AddTextParameter(dbcCommand, "@City", udtClient.City)
            AddTextParameter(dbcCommand, "@State", udtClient.State)
            AddTextParameter(dbcCommand, "@Zip", udtClient.Zip)
            AddTextParameter(dbcCommand, "@Country", udtClient.Country)
            AddTextParameter(dbcCommand, "@Title", udtClient.Title)
            AddTextParameter(dbcCommand, "@Company", udtClient.CompanyName)
            AddTextParameter(dbcCommand, "@Email", udtClient.Email)
            AddTextParameter(dbcCommand, "@URL", udtClient.URL)
            AddTextParameter(dbcCommand, "@Phone", udtClient.Telephone)
            AddTextParameter(dbcCommand, "@Fax", udtClient.Fax)
            ' CStr of a Boolean gives "True" or "False", which the column receives as text;
            ' LoadClientRecord reads it back with CBool.
            AddTextParameter(dbcCommand, "@ChartActive", CStr(udtClient.ChartActive))
            AddTextParameter(dbcCommand, "@Photo", udtClient.Photo)
            AddTextParameter(dbcCommand, "@Notes", udtClient.Notes)
            AddTextParameter(dbcCommand, "@FirstName", udtClient.FirstName)
            AddTextParameter(dbcCommand, "@LastName", udtClient.LastName)
            dbcCommand.ExecuteNonQuery()

        Catch ex As Exception

            Dim st As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(st, ex)
        Finally
            dbcStylesData.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Copies the first matching row into udtClient; when there are duplicates, only Rows(0) is
    ''' used. A NULL column leaves the matching udtClient field as it was, so values from a
    ''' previously loaded client can remain. No match exits early with udtClient untouched, and
    ''' Finally still disposes the table.
    ''' </summary>
    Friend Sub LoadClientRecord()
        Dim dbcStylesData As New SqlCeConnection(gsStylesData)
        Dim sQuery As String
        Dim dt As New DataTable
        Dim dr As DataRow
        Dim ada As SqlCeDataAdapter

        Try

            sQuery = "SELECT * FROM Clients WHERE FirstName = @FirstName AND LastName = @LastName"
            ada = New SqlCeDataAdapter(sQuery, dbcStylesData)
            AddTextParameter(ada.SelectCommand, "@FirstName", udtClient.FirstName)
            AddTextParameter(ada.SelectCommand, "@LastName", udtClient.LastName)

            ada.Fill(dt)
            If dt.Rows.Count = 0 Then Exit Sub
            dr = dt.Rows(0)

            If Not IsDBNull(dr("LastName")) Then _
                udtClient.LastName = CStr(dr("LastName"))

            If Not IsDBNull(dr("FirstName")) Then _
                udtClient.FirstName = CStr(dr("FirstName"))

            If Not IsDBNull(dr("Company")) Then _
                udtClient.CompanyName = CStr(dr("Company"))

            If Not IsDBNull(dr("Address1")) Then _
                udtClient.Address1 = CStr(dr("Address1"))

            If Not IsDBNull(dr("Address2")) Then _
                udtClient.Address2 = CStr(dr("Address2"))

            If Not IsDBNull(dr("City")) Then _
                udtClient.City = CStr(dr("City"))

            If Not IsDBNull(dr("State")) Then _
                udtClient.State = CStr(dr("State"))

            If Not IsDBNull(dr("Zip")) Then _
                udtClient.Zip = CStr(dr("Zip"))

            If Not IsDBNull(dr("Country")) Then _
                udtClient.Country = CStr(dr("Country"))

            If Not IsDBNull(dr("Email")) Then _
                udtClient.Email = CStr(dr("Email"))

            If Not IsDBNull(dr("Title")) Then _
                udtClient.Title = CStr(dr("Title"))

            If Not IsDBNull(dr("Phone")) Then _
                udtClient.Telephone = CStr(dr("Phone"))

            If Not IsDBNull(dr("Fax")) Then _
                udtClient.Fax = CStr(dr("Fax"))

            If Not IsDBNull(dr("URL")) Then _
                udtClient.URL = CStr(dr("URL"))

            ' Unlike the other text columns, DateEntered is trimmed, so any padding stored around
            ' the date is dropped.
            If Not IsDBNull(dr("DateEntered")) Then _
                udtClient.DateEntered = Trim(CStr(dr("DateEntered")))

            If Not IsDBNull(dr("ChartActive")) Then _
                udtClient.ChartActive = CBool(dr("ChartActive"))

            If Not IsDBNull(dr("Notes")) Then _
                udtClient.Notes = CStr(dr("Notes"))

            If Not IsDBNull(dr("Photo")) Then _
                udtClient.Photo = CStr(dr("Photo"))


        Catch ex As Exception

            Dim st As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(st, ex)
        Finally
            dt.Dispose()
        End Try

    End Sub

    ''' <summary>
    ''' Deletes every row whose first and last name equal udtClient's, then reloads the list. The
    ''' reload sits after the Try block, so it runs even when the delete failed and was reported.
    ''' </summary>
    Friend Sub DeleteClientRecord()
        Dim dbcStylesData As New SqlCeConnection(gsStylesData)
        Dim dbcCommand As New SqlCeCommand
        Dim sQuery As String

        Try
            dbcCommand.Connection = dbcStylesData

            dbcStylesData.Open()

            sQuery = "DELETE FROM Clients WHERE FirstName = @FirstName AND LastName = @LastName"
            dbcCommand.CommandText = sQuery
            AddTextParameter(dbcCommand, "@FirstName", udtClient.FirstName)
            AddTextParameter(dbcCommand, "@LastName", udtClient.LastName)
            dbcCommand.ExecuteNonQuery()

        Catch ex As Exception

            Dim st As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(st, ex)
        Finally
            dbcStylesData.Close()
        End Try

        LoadClientsListBox()

    End Sub

End Module
