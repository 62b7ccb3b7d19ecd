Imports System.Data.SqlServerCe
Imports DevExpress.XtraEditors

Partial Module modLoadListBoxes
    ' ** LoadMainStylesListBox
    Friend Sub LoadMainStylesListBox(ByVal sColumn As String)
        '+++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
        'This routine is called to load the main lstMainStyles listbox.
        '
        'The "sColumn" parameter specifies where the list data is to come from.
        '
        ' Label_Type = 1
        ' Division = 2
        ' Project = 3
        ' Project_Class = 4
        ' Pattern_Maker = 5
        ' Style.
        '
        'To clear the listbox, pass "" in the sColumn parameter.
        '+++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
        Dim iImageIndex As Integer
        Dim sSQL As String
        Dim cnADO As SqlCeConnection
        Dim cmADO As SqlCeDataAdapter
        Dim dt As New DataTable
        Dim dr As DataRow
        Dim iRows As Integer
        Dim n As Integer
        '
        'Set imageIndex. Since there are currently no custom images for the lstMainStyles
        'listbox, use 1 for all items.
        iImageIndex = 1

        cnADO = New SqlCeConnection(gsDesignerData)

        Try

            'Clear the listbox.
            lstMainStyles.Items.Clear()

            If gbSortAlphabet Then
                ' The column name is spliced into the text, so sColumn must name a Styles column;
                ' an empty one fails here.
                sSQL = "SELECT * FROM Styles ORDER BY " & sColumn
            Else
                sSQL = "SELECT * FROM Styles"
            End If

            cmADO = New SqlCeDataAdapter(sSQL, cnADO)

            ' Fill opens the closed connection and closes it again after reading.
            cmADO.Fill(dt)
            iRows = dt.Rows.Count

            n = 0
            For Each dr In dt.Rows
                dr = dt.Rows(n)
                ' Rows with no value in sColumn are skipped, so the list may hold fewer items than
                ' iRows.
                If Not DBNull.Value.Equals(dr(sColumn)) Then
                    lstMainStyles.Items.Add(dr(sColumn).ToString(), iImageIndex)
                End If

                n += 1
            Next
        Catch ex As Exception
            ' Errors are reported here and not rethrown.
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod.Name, ex)
        Finally
            dt.Dispose()
            cnADO.Dispose()
        End Try

    End Sub
    ' ** GetMainStyleTag
    Friend Sub GetMainStyleTag(ByVal sStyleName As String,
                             ByRef iTag As Integer)
        '+++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
        'Get the designer data for the selected Garment Type returned
        'from the Garment Type Listbox control.
        '+++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
        Dim sSQL As String
        Dim cnADO As SqlCeConnection
        Dim cmADO As SqlCeDataAdapter
        Dim dt As New DataTable
        Dim dr As DataRow

        cnADO = New SqlCeConnection(gsDesignerData)

        Try

            ' The tag column is the garment type column plus "Tags", e.g. Division gives
            ' DivisionTags.
            sSQL = "SELECT * FROM Styles" &
                   " WHERE " & udtStyle.sGarmentType & " = @StyleName"

            cmADO = New SqlCeDataAdapter(sSQL, cnADO)
            ' A Nothing name is sent as an empty string.
            cmADO.SelectCommand.Parameters.AddWithValue("@StyleName", If(sStyleName, String.Empty))
            cmADO.Fill(dt)

            ' Only the first match is used; with no match or a null tag, iTag keeps the caller's
            ' value.
            If dt.Rows.Count <> 0 Then
                dr = dt.Rows(0)
                'Get the rest of the User Data.
                If Not DBNull.Value.Equals(dr(udtStyle.sGarmentType & "Tags")) Then
                    iTag = CInt(dr(udtStyle.sGarmentType & "Tags"))
                End If
            End If

        Catch ex As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod.Name, ex)
        Finally
            dt.Dispose()
            cnADO.Dispose()
        End Try

    End Sub
End Module
