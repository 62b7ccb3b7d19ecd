''' <summary>
''' Counts how many table rows each printed section needs, and reads spec-sheet rows from a SQL
''' Server Compact database whose connection string is gsSpecsData. The row counters read the shared
''' udtMaterial, udtStyle and udtVendor structures, adding rows for filled fields plus a fixed
''' number of label rows, so the caller must fill the matching structure first. The database
''' routines select from a table named by udtSpecSheet.Name or by a passed name and fill a DataTable
''' through a data adapter. They then return the row count or copy column values out through ByRef
''' arguments and gdSpecSizeArray. On failure they pass the method name and exception to
''' GeneralError, and they always dispose the DataTable in Finally.
''' </summary>
Module modSMWordDB

    ' Module Code for SMWord Database Calculations and Value Gathering

    Friend Function GetMaterialsSummaryRowCount() As Integer

        ' The count starts at zero. Each populated field adds one row: string fields count when
        ' not empty and numeric fields count when not zero. Example: if only Construction and
        ' Width are set, the result is 2 + 3 = 5.
        GetMaterialsSummaryRowCount = 0

        If udtMaterial.Construction <> "" Then GetMaterialsSummaryRowCount = GetMaterialsSummaryRowCount + 1
        If udtMaterial.Direction <> "" Then GetMaterialsSummaryRowCount = GetMaterialsSummaryRowCount + 1
        If udtMaterial.SpreadType <> "" Then GetMaterialsSummaryRowCount = GetMaterialsSummaryRowCount + 1
        If udtMaterial.Width <> 0 Then GetMaterialsSummaryRowCount = GetMaterialsSummaryRowCount + 1
        If udtMaterial.Weight <> 0 Then GetMaterialsSummaryRowCount = GetMaterialsSummaryRowCount + 1
        If udtMaterial.TopSelvage <> 0 Then GetMaterialsSummaryRowCount = GetMaterialsSummaryRowCount + 1
        If udtMaterial.BottomSelvage <> 0 Then GetMaterialsSummaryRowCount = GetMaterialsSummaryRowCount + 1
        If udtMaterial.Size <> 0 Then GetMaterialsSummaryRowCount = GetMaterialsSummaryRowCount + 1

        ' Include Three extra rows for Color labels.
        GetMaterialsSummaryRowCount = GetMaterialsSummaryRowCount + 3

    End Function

    Friend Function GetSpecSheetRowCount() As Integer

        GetSpecSheetRowCount = 0

        If udtStyle.StyleName <> "" Then GetSpecSheetRowCount = GetSpecSheetRowCount + 1
        ' A filled size range adds four rows rather than one. Example: with both a style name and
        ' a size range the result is 1 + 4 + 4 = 9, and with neither it is 4.
        If udtStyle.SizeRange <> "" Then GetSpecSheetRowCount = GetSpecSheetRowCount + 4

        ' Four extra lines
        GetSpecSheetRowCount = GetSpecSheetRowCount + 4

    End Function

    Friend Function GetSewingSpecSheetRowCount() As Integer

        GetSewingSpecSheetRowCount = 0

        ' Example: with a style name the result is 5, otherwise 4.
        If udtStyle.StyleName <> "" Then GetSewingSpecSheetRowCount = GetSewingSpecSheetRowCount + 1

        ' Four extra lines for Body Type, Garment Type, Season and DateCreated
        GetSewingSpecSheetRowCount = GetSewingSpecSheetRowCount + 4

    End Function

    Friend Function GetVendorsRowCount() As Integer

        GetVendorsRowCount = 0

        ' Each of the thirteen vendor fields adds one row when it is not empty, so the result runs
        ' from 3 to 16.
        If udtVendor.ContactName <> "" Then GetVendorsRowCount = GetVendorsRowCount + 1
        If udtVendor.Address1 <> "" Then GetVendorsRowCount = GetVendorsRowCount + 1
        If udtVendor.Address2 <> "" Then GetVendorsRowCount = GetVendorsRowCount + 1
        If udtVendor.City <> "" Then GetVendorsRowCount = GetVendorsRowCount + 1
        If udtVendor.State <> "" Then GetVendorsRowCount = GetVendorsRowCount + 1
        If udtVendor.Zip <> "" Then GetVendorsRowCount = GetVendorsRowCount + 1
        If udtVendor.Country <> "" Then GetVendorsRowCount = GetVendorsRowCount + 1
        If udtVendor.Telephone <> "" Then GetVendorsRowCount = GetVendorsRowCount + 1
        If udtVendor.Fax <> "" Then GetVendorsRowCount = GetVendorsRowCount + 1
        If udtVendor.Email <> "" Then GetVendorsRowCount = GetVendorsRowCount + 1
        If udtVendor.URL <> "" Then GetVendorsRowCount = GetVendorsRowCount + 1
        If udtVendor.TaxID <> "" Then GetVendorsRowCount = GetVendorsRowCount + 1
        If udtVendor.Terms <> "" Then GetVendorsRowCount = GetVendorsRowCount + 1

        ' Add three extra lines
        GetVendorsRowCount = GetVendorsRowCount + 3

    End Function

    Friend Function GetSpecTableRowCount() As Integer
        ' The connection is passed to the adapter unopened, and Fill opens and closes it on its
        ' own.
        Dim dbConn As New SqlServerCe.SqlCeConnection(gsSpecsData)
        Dim sSQL As String
        Dim drData As Data.SqlServerCe.SqlCeDataAdapter
        Dim dtData As New DataTable

        ' Because the result is set before the Try, a failed query leaves the result at 0 after
        ' GeneralError runs.
        GetSpecTableRowCount = 0
        Try
            ' Any closing bracket in the table name is doubled, so the whole name stays inside one
            ' bracketed identifier.
            sSQL = "SELECT * FROM [" & udtSpecSheet.Name.Replace("]", "]]") & "]"
            drData = New SqlServerCe.SqlCeDataAdapter(sSQL, dbConn)
            drData.Fill(dtData)
            GetSpecTableRowCount = dtData.Rows.Count
        Catch ex As Exception
            Dim st As String = Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(st, ex)
        Finally
            dtData.Dispose()
        End Try

    End Function

    Friend Function GetSpecDescriptionCount(ByVal sName As String) As Integer
        Dim dbConn As New SqlServerCe.SqlCeConnection(gsSpecsData)
        Dim sSQL As String
        Dim drData As Data.SqlServerCe.SqlCeDataAdapter
        Dim dtData As New DataTable

        Try
            sSQL = "SELECT * FROM [" & sName.Replace("]", "]]") & "]"
            drData = New SqlServerCe.SqlCeDataAdapter(sSQL, dbConn)
            drData.Fill(dtData)
            ' The result is assigned only here, so when the query fails the function returns the
            ' Integer default of 0.
            GetSpecDescriptionCount = dtData.Rows.Count
        Catch ex As Exception
            Dim st As String = Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(st, ex)
        Finally
            dtData.Dispose()
        End Try

    End Function

    ''' <summary>
    ''' Copies values from the row whose ID equals iNum. Description and Tolerance go to the ByRef
    ''' arguments, and each size column goes into gdSpecSizeArray. A null field leaves the caller's
    ''' value or the existing array entry unchanged, and if no row matches, nothing is changed at
    ''' all.
    ''' </summary>
    Friend Sub LoadSpecGrid(ByVal iNum As Integer, ByRef sDesc As String, ByRef dTol As Double)
        Dim dbConn As New SqlServerCe.SqlCeConnection(gsSpecsData)
        Dim sSQL As String
        Dim i, iCount As Integer
        Dim dtData As New DataTable
        Dim drData As DataRow
        Dim daData As SqlServerCe.SqlCeDataAdapter

        Try
            ' iNum is joined as a number, so the filter reads, for example, WHERE ID = 7.
            sSQL = "SELECT * FROM [" & udtSpecSheet.Name.Replace("]", "]]") & "] WHERE ID = " & iNum

            daData = New SqlServerCe.SqlCeDataAdapter(sSQL, dbConn)
            daData.Fill(dtData)

            For Each drData In dtData.Rows
                ' iCount starts at 0 and rises once per pass, so Rows(iCount) is the same row that
                ' For Each just gave. If several rows share the ID, the last one's values are the
                ' ones left in the outputs.
                drData = dtData.Rows(iCount)
                If Not IsDBNull(drData.Item("Description")) Then sDesc = CStr(drData.Item("Description"))
                If Not IsDBNull(drData.Item("Tolerance")) Then dTol = CDbl(drData.Item("Tolerance"))

                For i = 0 To udtSpecSheet.SizeCount - 1
                    ' i indexes Sizes and gdSpecSizeArray in parallel, and the column name is
                    ' built from the size label. Example: with sizes S and M the loop reads Size_S
                    ' into slot 0 and Size_M into slot 1.
                    If Not IsDBNull(drData.Item("Size_" & udtSpecSheet.Sizes(i))) Then gdSpecSizeArray(i) = CDbl(drData.Item("Size_" & udtSpecSheet.Sizes(i)))
                Next

                iCount = iCount + 1
            Next drData
        Catch ex As Exception
            Dim st As String = Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(st, ex)
        Finally
            dtData.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Follows the same lookup as LoadSpecGrid, but copies only Description and Seam_Class and has
    ''' no size columns.
    ''' </summary>
    Friend Sub LoadSewingSpecGrid(ByVal iNum As Integer, ByRef sDesc As String, ByRef sSeamClass As String)
        Dim dbConn As New SqlServerCe.SqlCeConnection(gsSpecsData)
        Dim sSQL As String
        Dim iCount As Integer
        Dim dtData As New DataTable
        Dim drData As DataRow
        Dim daData As SqlServerCe.SqlCeDataAdapter

        Try
            ' The table name comes from the shared udtSpecSheet, so it must be set before this is
            ' called.
            sSQL = "SELECT * FROM [" & udtSpecSheet.Name.Replace("]", "]]") & "] WHERE ID = " & iNum

            daData = New SqlServerCe.SqlCeDataAdapter(sSQL, dbConn)
            daData.Fill(dtData)

            For Each drData In dtData.Rows
                drData = dtData.Rows(iCount)
                If Not IsDBNull(drData.Item("Description")) Then sDesc = CStr(drData.Item("Description"))
                If Not IsDBNull(drData.Item("Seam_Class")) Then sSeamClass = CStr(drData.Item("Seam_Class"))

                iCount = iCount + 1
            Next drData
        Catch ex As Exception
            Dim st As String = Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(st, ex)
        Finally
            dtData.Dispose()
        End Try
    End Sub

End Module
