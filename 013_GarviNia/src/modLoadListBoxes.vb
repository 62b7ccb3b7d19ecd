Partial Module modLoadListBoxes

    ''' <summary>
    ''' sColumn is both the sort column and the column whose values are listed.
    ''' </summary>
    Friend Sub LoadMainStylesListBox(ByVal sColumn As String)
        'Loads Styles listbox
        'Styles are database specific - meaning if user chooses to create a database by sequins then
        'they get a list of all the sequin garments in the database and so on.

        Dim cn As New SqlServerCe.SqlCeConnection(gsDesignerData) 'local variable for the database field names
        Dim sql As String
        Dim dt As New DataTable
        Dim dr As DataRow
        Dim iTagNumber As Integer 'assigned to custom field designating off the field from the database
        Dim iImageNumber As Integer = 1
        Dim iCount As Integer 'total number of items in the database (the listbox)
        Dim da As SqlServerCe.SqlCeDataAdapter
        Try
            lstMainStyles.Items.Clear() 'need to clear it all the time 

            ' Without sorting, rows come in whatever order the database returns.
            If gbSortAlphabet = True Then
                sql = "SELECT * FROM Styles ORDER BY " & sColumn
            Else
                sql = "SELECT * FROM Styles"
            End If

            da = New SqlServerCe.SqlCeDataAdapter(sql, cn)
            da.Fill(dt)

            iCount = dt.Rows.Count

            For Each dr In dt.Rows
                'this fills the listbox with all the items from the database
                'then we loop through the entire listbox and we assign badge tags to each item

                dr = dt.Rows(iTagNumber) 'need to loop through each record in the dataset table
                ' Null values are skipped, so the list can hold fewer items than iCount.
                If Not DBNull.Value.Equals(dr.Item(sColumn)) Then
                    'don't add emtpy values to the listbox
                    lstMainStyles.Items.Add(dr.Item(sColumn).ToString, iImageNumber)
                End If
                iTagNumber += 1

            Next dr

        Catch ex As Exception
            'String to declare current function name.
            Dim errorString As String
            errorString = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(errorString, ex)
        Finally
            dt.Dispose()
            cn.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' iTag is changed only when a matching row has a non-null tag. With no match, a null tag or an
    ''' error, the caller's value stays. Only the first matching row is used.
    ''' </summary>
    Friend Sub GetMainStyleTag(ByVal sStyleName As String, ByRef iTag As Integer)
        Dim cn As New SqlServerCe.SqlCeConnection(gsDesignerData)
        Dim sql As String
        Dim dt As New DataTable
        Dim dr As DataRow

        Try
            sql = "SELECT * FROM Styles WHERE " & udtStyle.sGarmentType & " = @StyleName"
            Dim da As New SqlServerCe.SqlCeDataAdapter(sql, cn)
            ' A Nothing style name is sent as an empty string.
            da.SelectCommand.Parameters.AddWithValue("@StyleName", If(sStyleName, String.Empty))
            da.Fill(dt)
            If dt.Rows.Count = 0 Then Exit Sub
            dr = dt.Rows(0)
            ' The tag column is the garment type column name with "Tags" appended.
            If Not DBNull.Value.Equals(dr.Item(udtStyle.sGarmentType & "Tags")) Then
                iTag = CInt(dr.Item(udtStyle.sGarmentType & "Tags"))

            End If
        Catch ex As Exception
            'String to declare current function name.
            Dim errorString As String
            errorString = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(errorString, ex)
        Finally
            dt.Dispose()
            cn.Dispose()
        End Try
    End Sub

End Module
