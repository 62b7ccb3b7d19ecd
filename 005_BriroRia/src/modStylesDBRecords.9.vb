' Removes a style and its dependent rows from the SQL Server Compact styles database, and writes
' the style catalog out as an HTML page. Every delete opens its own connection from
' gsLibStylesData and matches rows on the same four values read from shared state:
' udtStyle.StyleName, giGarmentType, udtGlobal.ProgramFlag and udtGlobal.BodyType.
' DeleteStyleRecord removes the StyleOptions row first, then calls the other deletes, and clears
' giGarmentType only afterwards, because the later deletes still read it. Failures are passed to
' GeneralError rather than thrown, so a failed step does not stop the steps after it.
Partial Module modStylesDBRecords

    '---------------------------------------------------------------------------------------
    ' Procedure : DeleteStyleRecord
    ' Date      : 6/3/2008
    '---------------------------------------------------------------------------------------
    '
    Friend Sub DeleteStyleRecord()

        ' Each call gets its own connection, so each delete is independent. The Finally block
        ' releases the connection whether or not the command succeeds.
        Dim cnn As SqlServerCe.SqlCeConnection = New SqlServerCe.SqlCeConnection(gsLibStylesData)
        Dim cmd As SqlServerCe.SqlCeCommand = New SqlServerCe.SqlCeCommand()

        Try

            cmd.Connection = cnn
            cnn.Open()

            Dim strSQL1 As String

            ' Rows are matched on all four key columns, so a style with the same name under
            ' another garment type, program flag or body type is left alone. Matching no rows is
            ' not an error.
            strSQL1 = "DELETE FROM StyleOptions WHERE " & _
                "StyleName = @StyleName AND GarmentType = @GarmentType AND " & _
                "ProgramFlag = @ProgramFlag AND BodyType = @BodyType"

            cmd.CommandText = strSQL1
            cmd.Parameters.AddWithValue("@StyleName", udtStyle.StyleName)
            ' The garment type comes from giGarmentType, not udtStyle.GarmentType, so the global
            ' must still hold the deleted style's value when this runs.
            cmd.Parameters.AddWithValue("@GarmentType", giGarmentType)
            cmd.Parameters.AddWithValue("@ProgramFlag", udtGlobal.ProgramFlag)
            cmd.Parameters.AddWithValue("@BodyType", udtGlobal.BodyType)
            cmd.ExecuteNonQuery()

        Catch ex As Exception
            ' The procedure name is looked up at run time so GeneralError can report where the
            ' failure happened. The exception is not rethrown, and the caller carries on with the
            ' dependent deletes.
            Dim strProcName As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(strProcName, ex)
        Finally
            cmd.Dispose()
            cnn.Dispose()
        End Try

        '** Delete associated StyleSettings, StyleSettings2, StyleText and photo records if they exist
        DeleteStyleSettingsRecord()
        ' These calls come after the Try block, so they run even when the StyleOptions delete
        ' failed, each with its own connection and error handling.
        DeleteStyleSettings2Record()
        DeleteStyleTextRecord()
        DeleteStylePhotos()

        '** Reload Navigation Bars
        LoadCatalogStylesNavBar()

        '** Reset Global Style Variables
        giGarmentType = 0
        ' Both garment type values are cleared only after every delete above has used
        ' giGarmentType as a key.
        udtStyle.GarmentType = 0

        '** Reload default settings
        ResetStyleName(True)


    End Sub

    '---------------------------------------------------------------------------------------
    ' Procedure : DeleteStyleSettingsRecord
    ' Date      : 9/25/2008
    '---------------------------------------------------------------------------------------
    '
    Friend Sub DeleteStyleSettingsRecord()

        Dim cnn As SqlServerCe.SqlCeConnection = New SqlServerCe.SqlCeConnection(gsLibStylesData)
        Dim cmd As SqlServerCe.SqlCeCommand = New SqlServerCe.SqlCeCommand()

        Try

            cmd.Connection = cnn
            cnn.Open()

            Dim strSQL1 As String

            ' Uses the same four-column key and global values as DeleteStyleRecord, so it must run
            ' before giGarmentType is reset.
            strSQL1 = "DELETE FROM StyleSettings WHERE " & _
                "StyleName = @StyleName AND GarmentType = @GarmentType AND " & _
                "ProgramFlag = @ProgramFlag AND BodyType = @BodyType"

            cmd.CommandText = strSQL1
            cmd.Parameters.AddWithValue("@StyleName", udtStyle.StyleName)
            cmd.Parameters.AddWithValue("@GarmentType", giGarmentType)
            cmd.Parameters.AddWithValue("@ProgramFlag", udtGlobal.ProgramFlag)
            cmd.Parameters.AddWithValue("@BodyType", udtGlobal.BodyType)
            cmd.ExecuteNonQuery()

        Catch ex As Exception
            Dim strProcName As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            ' Errors are reported and swallowed, so the caller cannot tell whether this delete
            ' succeeded.
            GeneralError(strProcName, ex)
        Finally
            cmd.Dispose()
            cnn.Dispose()
        End Try

    End Sub

    '---------------------------------------------------------------------------------------
    ' Procedure : DeleteStyleSettings2Record
    ' Date      : 12/10/2009
    '---------------------------------------------------------------------------------------
    '
    Friend Sub DeleteStyleSettings2Record()

        Dim cnn As SqlServerCe.SqlCeConnection = New SqlServerCe.SqlCeConnection(gsLibStylesData)
        Dim cmd As SqlServerCe.SqlCeCommand = New SqlServerCe.SqlCeCommand()

        Try

            cmd.Connection = cnn
            cnn.Open()

            Dim strSQL1 As String

            strSQL1 = "DELETE FROM StyleSettings2 WHERE " & _
                "StyleName = @StyleName AND GarmentType = @GarmentType AND " & _
                "ProgramFlag = @ProgramFlag AND BodyType = @BodyType"

            cmd.CommandText = strSQL1
            cmd.Parameters.AddWithValue("@StyleName", udtStyle.StyleName)
            cmd.Parameters.AddWithValue("@GarmentType", giGarmentType)
            cmd.Parameters.AddWithValue("@ProgramFlag", udtGlobal.ProgramFlag)
            cmd.Parameters.AddWithValue("@BodyType", udtGlobal.BodyType)
            cmd.ExecuteNonQuery()

        Catch ex As Exception
            Dim strProcName As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(strProcName, ex)
        Finally
            cmd.Dispose()
            cnn.Dispose()
        End Try

    End Sub

    '---------------------------------------------------------------------------------------
    ' Procedure : DeleteStyleTextRecord
    ' Date      : 6/21/2008
    '---------------------------------------------------------------------------------------
    '
    Friend Sub DeleteStyleTextRecord()

        Dim cnn As SqlServerCe.SqlCeConnection = New SqlServerCe.SqlCeConnection(gsLibStylesData)
        Dim cmd As SqlServerCe.SqlCeCommand = New SqlServerCe.SqlCeCommand()

        Try

            cmd.Connection = cnn
            cnn.Open()

            Dim strSQL1 As String

            strSQL1 = "DELETE FROM StyleText WHERE " & _
                "StyleName = @StyleName AND GarmentType = @GarmentType AND " & _
                "ProgramFlag = @ProgramFlag AND BodyType = @BodyType"

            cmd.CommandText = strSQL1
            cmd.Parameters.AddWithValue("@StyleName", udtStyle.StyleName)
            cmd.Parameters.AddWithValue("@GarmentType", giGarmentType)
            cmd.Parameters.AddWithValue("@ProgramFlag", udtGlobal.ProgramFlag)
            cmd.Parameters.AddWithValue("@BodyType", udtGlobal.BodyType)
            cmd.ExecuteNonQuery()

        Catch ex As Exception
            Dim strProcName As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(strProcName, ex)
        Finally
            cmd.Dispose()
            cnn.Dispose()
        End Try

    End Sub

    '---------------------------------------------------------------------------------------
    ' Procedure : GenerateCatalogHTML
    ' Date      : 4/29/2022
    '---------------------------------------------------------------------------------------
    '
    Friend Sub GenerateCatalogHTML()

        Dim strHTML As String = String.Empty
        ' Relative path to the stylesheet, referenced from the page head.
        Dim strCSSFile As String = "css\catalog.css"
        ' Column span for the table heading row, passed as text.
        Dim strColSpan As String = "4"
        ' The helpers are called in document order on the same strHTML: head, table heading,
        ' catalog rows, table close, then document close.
        InsertHTMLHeadHTML("Style Catalog", strCSSFile, strHTML)
        InsertTableHeadingHTML("Style Catalog", gsBlueDivider, strColSpan, strHTML)
        LoadStyleCatalog(strHTML)
        EndHTMLTableHTML(strHTML)
        EndHTMLDoc(strHTML)

        ' Passing False to StreamWriter overwrites any existing catalog.htm instead of appending
        ' to it. Using closes the file even if the write throws.
        Using sw As New IO.StreamWriter(gsSystemPath & "\Contents\HTML\catalog.htm", False)
            sw.WriteLine(strHTML)
        End Using

    End Sub

End Module
