''' <summary>
''' The loaders the upgrade calls: each reads a table of the old (v6/v7) database named by its
''' connection string and writes the rows into the v8 database. Styles, their patterns, darts and
''' schedules go through modSaveStyles/modSaveDates; the other tables are copied column by column
''' (the columns both versions have), an old row replacing the v8 row with the same key.
''' </summary>
Module modLoadOldData

#Region "Settings"

    Friend Sub LoadCompanyInfo(ByVal sSource As String)
        ' CopyOldRows keeps only the keys that are also shared columns. Here an old row replaces
        ' the v8 row with the same ID.
        Call CopyOldRows(sSource, "CompanyInfo", gsStylesData, {"ID"})
    End Sub

    Friend Sub LoadGarmentTypes(ByVal sSource As String)
        ' Garment types are keyed by name and body type together, so the same name under women and
        ' under men stays as two rows.
        Call CopyOldRows(sSource, "GarmentType", gsStylesData, {"GarmentType", "BodyType"})
    End Sub

    Friend Sub LoadSeasons(ByVal sSource As String)
        Call CopyOldRows(sSource, "Seasons", gsStylesData, {"Season"})
    End Sub

    Friend Sub LoadOldMeasureSettings(ByVal sSource As String)
        Call CopyOldRows(sSource, "MeasureSettings", gsStylesData, {"ID"})
    End Sub

    ' Made to Fit kept its client rules in its own database (CameoMTF); v8 keeps them in CameoStyles.
    Friend Sub LoadMTFSettings()
        ' The source is built here from the backup copy instead of being passed in. A client rule
        ' is replaced only when its Name, Rules and XY all match.
        Call CopyOldRows(OldDataSource("CameoMTF"), "MTFClients", gsStylesData, {"Name", "Rules", "XY"})
    End Sub

    Friend Sub LoadPDSSettings()
        ' This, the report data settings and the layout settings all come from the old CameoStyles
        ' database in the backup copy.
        Call CopyOldRows(OldDataSource("CameoStyles"), "PDSSettings", gsStylesData, {"ID"})
    End Sub

    Friend Sub LoadReportDataSettings()
        Call CopyOldRows(OldDataSource("CameoStyles"), "ReportData", gsStylesData, {"ID"})
    End Sub

    Friend Sub LoadLayoutSettings()
        Call CopyOldRows(OldDataSource("CameoStyles"), "LayoutSettings", gsStylesData, {"ID"})
    End Sub

#End Region

#Region "Clients and Charts"

    Friend Sub LoadClients(ByVal sSource As String)
        ' Clients are keyed by first and last name, so when two old clients share both names, only
        ' the one read last remains.
        Call CopyOldRows(sSource, "Clients", gsStylesData, {"FirstName", "LastName"})
    End Sub

    Friend Sub LoadMeasurementCharts(ByVal sSource As String)
        ' Charts are keyed by chart name and body type, the same pair ChartsPhotosUpdate matches
        ' on.
        Call CopyOldRows(sSource, "Charts", gsStylesData, {"ChartName", "BodyType"})
    End Sub

    Friend Sub LoadOptionalMeasurementChart(ByVal sSource As String)
        Call CopyOldRows(sSource, "ChartsOptional", gsStylesData, {"ChartName"})
    End Sub

    ''' <summary>
    ''' v6 kept each chart photo as a full path into its own installation; v8 keeps the file name.
    ''' </summary>
    Friend Sub ChartsPhotosUpdate(ByVal sSource As String)

        ' Only charts already in v8 with the same name and body type are changed; an old chart
        ' with no match updates nothing.
        Dim dtOld As DataTable = ReadOldTable(sSource, "Charts")
        Dim cn As New SqlCeConnection(gsStylesData)
        Dim cm As New SqlCeCommand

        Try
            cm.Connection = cn
            cn.Open()
            cm.CommandText = "UPDATE Charts SET Photo1 = @Photo1, Photo2 = @Photo2, Photo3 = @Photo3 WHERE ChartName = @ChartName AND BodyType = @BodyType"
            For Each dr As DataRow In dtOld.Rows
                ' The one command is reused for every row, so its parameters are cleared each
                ' time.
                cm.Parameters.Clear()
                ' Only the file name is kept, for example "Photos\front.jpg" becomes "front.jpg";
                ' an empty photo stays empty.
                cm.Parameters.AddWithValue("@Photo1", PhotoFileName(OldText(dr, "Photo1")))
                cm.Parameters.AddWithValue("@Photo2", PhotoFileName(OldText(dr, "Photo2")))
                cm.Parameters.AddWithValue("@Photo3", PhotoFileName(OldText(dr, "Photo3")))
                cm.Parameters.AddWithValue("@ChartName", OldText(dr, "ChartName"))
                cm.Parameters.AddWithValue("@BodyType", OldInt(dr, "BodyType"))
                cm.ExecuteNonQuery()
            Next
        Catch ex As System.Exception
            Call GeneralErrorNoDialog(Reflection.MethodInfo.GetCurrentMethod.Name, ex)
        Finally
            cn.Close()
            dtOld.Dispose()
        End Try

    End Sub

#End Region

#Region "Styles"

    Friend Sub LoadStyles(ByVal sSource As String)

        Dim dtOld As DataTable = ReadOldTable(sSource, "Styles")
        ' udtGlobal.BodyType is switched to each row's body type while that row is saved. The
        ' caller's value is restored in Finally, even after an error.
        Dim iBodyType As Integer = udtGlobal.BodyType

        Try
            For Each dr As DataRow In dtOld.Rows
                udtGlobal.BodyType = OldInt(dr, "BodyType")
                With udtStyle
                    .StyleNum = OldText(dr, "StyleNum")
                    .StyleName = OldText(dr, "StyleName")
                    .StyleType = OldInt(dr, "StyleType")
                    .Season = OldText(dr, "Season")
                    .sGarmentType = OldText(dr, "GarmentType")
                    .SizeRange = OldText(dr, "SizeRange")
                    .Description = OldText(dr, "Description")
                    .DateCreated = OldText(dr, "DateCreated")
                    .StyleActive = OldBool(dr, "StyleActive")
                    .CGRGradeMethod = OldBool(dr, "CGRGradeMethod")
                    .MGRGradeMethod = OldBool(dr, "MGRGradeMethod")
                    .CGRGradingDone = OldBool(dr, "CGRGradingDone")
                    .MGRGradingDone = OldBool(dr, "MGRGradingDone")
                    .CGRTableName = OldText(dr, "CGRTableName")
                    .MGRTableName = OldText(dr, "MGRTableName")
                    .MTFDone = OldBool(dr, "MTFDone")
                    .PatternSheet = OldBool(dr, "PatternSheet")
                    .SpecSheet = OldBool(dr, "SpecSheet")
                    .SewingSpecSheet = OldBool(dr, "SewingSpecSheet")
                    .CostSheet = OldBool(dr, "CostSheet")
                    .Schedule = OldBool(dr, "Schedule")
                    .Sketch = OldText(dr, "Sketch")
                    .TechDrawing = OldText(dr, "TechDrawing")
                    .Colors = OldText(dr, "Colors")
                    .ColorPaletteName = OldText(dr, "ColorPalette")
                End With

                ' A style that CheckForStyleRecord reports as present is updated in place; any
                ' other is saved as a new record.
                If CheckForStyleRecord() Then
                    Call UpdateStyleRecord()
                Else
                    Call SaveStyleRecord()
                End If
            Next
        Catch ex As System.Exception
            Call GeneralErrorNoDialog(Reflection.MethodInfo.GetCurrentMethod.Name, ex)
        Finally
            udtGlobal.BodyType = iBodyType
            dtOld.Dispose()
        End Try

    End Sub

    Friend Sub LoadStylesPatterns(ByVal sSource As String)

        ' The pattern details are read from the piece columns of the old Styles table, not from a
        ' separate table.
        Dim dtOld As DataTable = ReadOldTable(sSource, "Styles")
        Dim iBodyType As Integer = udtGlobal.BodyType

        Try
            For Each dr As DataRow In dtOld.Rows
                udtGlobal.BodyType = OldInt(dr, "BodyType")
                udtStyle.StyleNum = OldText(dr, "StyleNum")
                With udtPatterns
                    .StyleNum = udtStyle.StyleNum
                    .NumPieces = OldInt(dr, "NumPieces")
                    .TagsDone = OldInt(dr, "TagsDone")
                    .RulesDone = OldInt(dr, "RulesDone")
                    .sPieceNames = OldText(dr, "PieceNames")
                    .sPieceTypes = OldText(dr, "PieceTypes")
                    .sBodySide = OldText(dr, "BodySide")
                End With
                ' Only existing pattern records are updated; no pattern record is created here.
                If CheckForPatternRecord() Then Call UpdatePatternRecords()
            Next
        Catch ex As System.Exception
            Call GeneralErrorNoDialog(Reflection.MethodInfo.GetCurrentMethod.Name, ex)
        Finally
            udtGlobal.BodyType = iBodyType
            dtOld.Dispose()
        End Try

    End Sub

    Friend Sub LoadStylesDarts(ByVal sSource As String)

        Dim dtOld As DataTable = ReadOldTable(sSource, "Styles")
        Dim iBodyType As Integer = udtGlobal.BodyType

        Try
            For Each dr As DataRow In dtOld.Rows
                udtGlobal.BodyType = OldInt(dr, "BodyType")
                ' Only udtStyle.StyleNum is set before the check, unlike LoadStylesPatterns, which
                ' also copies it into udtPatterns.
                udtStyle.StyleNum = OldText(dr, "StyleNum")
                With udtPatterns
                    .sNumDarts = OldText(dr, "NumDarts")
                    .sCenterDart = OldText(dr, "CenterDart")
                    .sNeckDart = OldText(dr, "NeckDart")
                    .sShoulderDart = OldText(dr, "ShoulderDart")
                    .sArmscyeDart = OldText(dr, "ArmscyeDart")
                    .sSideDart = OldText(dr, "SideDart")
                    .sAboveWaistDart = OldText(dr, "AboveWaistDart")
                    .sBelowWaistDart = OldText(dr, "BelowWaistDart")
                End With
                ' As with the pieces, dart types are written only where a pattern record already
                ' exists.
                If CheckForPatternRecord() Then Call UpdateDartTypesRecord()
            Next
        Catch ex As System.Exception
            Call GeneralErrorNoDialog(Reflection.MethodInfo.GetCurrentMethod.Name, ex)
        Finally
            udtGlobal.BodyType = iBodyType
            dtOld.Dispose()
        End Try

    End Sub

    Friend Sub LoadDates(ByVal sSource As String)

        Dim dtOld As DataTable = ReadOldTable(sSource, "StyleSchedules")
        Dim iBodyType As Integer = udtGlobal.BodyType

        Try
            For Each dr As DataRow In dtOld.Rows
                udtGlobal.BodyType = OldInt(dr, "BodyType")
                udtStyle.StyleNum = OldText(dr, "StyleNum")
                ' ReDim without Preserve gives fresh arrays of 13 slots (0 to 12) for each row, so
                ' no value carries over from the previous style; the loop fills slots 0 to 11.
                ReDim udtStyleSchedule.Target(12)
                ReDim udtStyleSchedule.Actual(12)
                ReDim udtStyleSchedule.By(12)
                ReDim udtStyleSchedule.Milestone(12)
                ReDim udtStyleSchedule.UseDate(12)
                For i As Integer = 0 To 11
                    ' The column names are built from the index; i = 3, for example, reads
                    ' Milestone3, Target3, Actual3, By3 and UseDate3. Missing columns give "" or
                    ' False.
                    udtStyleSchedule.Milestone(i) = OldText(dr, "Milestone" & i)
                    udtStyleSchedule.Target(i) = OldText(dr, "Target" & i)
                    udtStyleSchedule.Actual(i) = OldText(dr, "Actual" & i)
                    udtStyleSchedule.By(i) = OldText(dr, "By" & i)
                    udtStyleSchedule.UseDate(i) = OldBool(dr, "UseDate" & i)
                Next
                If CheckForStyleScheduleRecord() Then
                    Call UpdateStyleScheduleRecord()
                Else
                    Call SaveStyleScheduleRecord()
                End If
            Next
        Catch ex As System.Exception
            Call GeneralErrorNoDialog(Reflection.MethodInfo.GetCurrentMethod.Name, ex)
        Finally
            udtGlobal.BodyType = iBodyType
            dtOld.Dispose()
        End Try

    End Sub

    ''' <summary>
    ''' Carries the old installation's marker layouts, marked Upgraded, and marks the v8 styles whose
    ''' layout it had saved.
    ''' </summary>
    Friend Sub LoadLayouts(ByVal sSource As String)

        ' The layout rows are copied first, so the Upgraded update below finds them in v8.
        Call CopyOldRows(sSource, "Layouts", gsStylesData, {"Name"})

        Dim dtOld As DataTable = ReadOldTable(sSource, "Styles")
        Dim dtLayouts As DataTable = ReadOldTable(sSource, "Layouts")
        Dim cn As New SqlCeConnection(gsStylesData)
        Dim cm As New SqlCeCommand

        Try
            cm.Connection = cn
            cn.Open()
            cm.CommandText = "UPDATE Layouts SET Upgraded = @Upgraded WHERE Name = @Name"
            For Each dr As DataRow In dtLayouts.Rows
                cm.Parameters.Clear()
                ' Both flags are written as the text "True".
                cm.Parameters.AddWithValue("@Upgraded", "True")
                cm.Parameters.AddWithValue("@Name", OldText(dr, "Name"))
                cm.ExecuteNonQuery()
            Next
            cm.CommandText = "UPDATE Styles SET LayoutSaved = @LayoutSaved WHERE StyleNum = @StyleNum AND BodyType = @BodyType"
            For Each dr As DataRow In dtOld.Rows
                ' Only styles flagged in the old database are changed; the other v8 styles keep
                ' their LayoutSaved value.
                If OldBool(dr, "LayoutSaved") Then
                    cm.Parameters.Clear()
                    cm.Parameters.AddWithValue("@LayoutSaved", "True")
                    cm.Parameters.AddWithValue("@StyleNum", OldText(dr, "StyleNum"))
                    cm.Parameters.AddWithValue("@BodyType", OldInt(dr, "BodyType"))
                    cm.ExecuteNonQuery()
                End If
            Next
        Catch ex As System.Exception
            Call GeneralErrorNoDialog(Reflection.MethodInfo.GetCurrentMethod.Name, ex)
        Finally
            cn.Close()
            dtOld.Dispose()
            dtLayouts.Dispose()
        End Try

    End Sub

    ' v6 kept the style photos in CameoStyles; v8 keeps them in CameoPhotos.
    Friend Sub StylePhotosUpdate(ByVal sSource As String)
        ' The photos go to the photos database, keyed by style name, garment type and program.
        Call CopyOldRows(sSource, "StylePhotos", gsPhotosData, {"StyleName", "GarmentType", "Program"})
    End Sub

#End Region

#Region "Library Styles"

    Friend Sub LoadV6StyleRecord(ByVal sSource As String)
        ' The library-style tables go to the library database, keyed by style name and body type.
        Call CopyOldRows(sSource, "StyleOptions", gsLibStylesData, {"StyleName", "BodyType"})
    End Sub

    Friend Sub LoadV6LibStyleSettings(ByVal sSource As String)
        Call CopyOldRows(sSource, "StyleSettings", gsLibStylesData, {"StyleName", "BodyType"})
    End Sub

    Friend Sub LoadV6LibStyleSettings2(ByVal sSource As String)
        Call CopyOldRows(sSource, "StyleSettings2", gsLibStylesData, {"StyleName", "BodyType"})
    End Sub

    Friend Sub LoadV6LibStyleText(ByVal sSource As String)
        Call CopyOldRows(sSource, "StyleText", gsLibStylesData, {"StyleName", "BodyType"})
    End Sub

    Friend Sub LoadFitDefaultsRecord(ByVal sSource As String)
        ' Fit and design defaults are keyed by chart name and garment type.
        Call CopyOldRows(sSource, "FitDefaults", gsLibStylesData, {"ChartName", "GarmentType"})
    End Sub

    Friend Sub LoadDesignDefaultsRecord(ByVal sSource As String)
        Call CopyOldRows(sSource, "Defaults", gsLibStylesData, {"ChartName", "GarmentType"})
    End Sub

#End Region

#Region "Old Tables"

    ''' <summary>
    ''' The connection string of an old database in the backup copy (gsNewDBPath\Databases), with
    ''' the password of the old version as BeginUpgrade fetches it.
    ''' </summary>
    Private Function OldDataSource(ByVal sDatabase As String) As String

        ' If neither version flag is set, the password stays empty.
        Dim sPassword As String = ""
        Dim iTriggerCode As Integer = 0

        ' Both flags are checked in turn, so if both were set, the v6 codes fetched last would be
        ' used.
        If gbCameo7 = True Then Call GetV7Codes(sPassword, iTriggerCode)
        If gbCameo6 = True Then Call GetV6Codes(sPassword, iTriggerCode)

        ' For "CameoMTF" this gives a Data Source of gsNewDBPath\Databases\CameoMTF.sdf, followed
        ' by the password.
        OldDataSource = "Data Source=" & gsNewDBPath & "\Databases\" & sDatabase & ".sdf;" & "Password=" & sPassword & ";"

    End Function

    ''' <summary>
    ''' All rows of an old table; an empty table when the old database or table is not there.
    ''' </summary>
    Private Function ReadOldTable(ByVal sSource As String, ByVal sTable As String) As DataTable

        Dim dt As New DataTable
        Dim cn As New SqlCeConnection(sSource)

        Try
            ' The adapter opens and closes the connection itself during Fill.
            Dim da As New SqlCeDataAdapter("SELECT * FROM [" & sTable & "]", cn)
            da.Fill(dt)
        Catch ex As System.Exception
            ' On failure the error is logged with the table name, and the empty table is returned,
            ' so the callers' loops simply do nothing.
            Call GeneralErrorNoDialog(sTable & " " & Reflection.MethodInfo.GetCurrentMethod.Name, ex)
        End Try

        ReadOldTable = dt

    End Function

    ''' <summary>
    ''' Copies every row of an old table into the v8 table of the same name, in the columns both
    ''' have. A v8 row with the same key values as an old row is replaced. Returns the rows written.
    ''' </summary>
    Friend Function CopyOldRows(ByVal sSource As String, ByVal sTable As String, ByVal sDestData As String, ByVal sKeys() As String) As Integer

        Dim dtOld As DataTable = ReadOldTable(sSource, sTable)
        Dim dtNew As New DataTable
        Dim cn As New SqlCeConnection(sDestData)
        Dim cmDelete As New SqlCeCommand
        Dim cmInsert As New SqlCeCommand
        Dim sCols As New List(Of String)
        Dim sKeyCols As New List(Of String)

        CopyOldRows = 0

        Try
            ' With no old rows, 0 is returned without touching the v8 database.
            If dtOld.Rows.Count = 0 Then Exit Function

            ' WHERE 1 = 0 returns no rows, only the v8 table's columns, which decide what can be
            ' copied.
            Dim da As New SqlCeDataAdapter("SELECT * FROM [" & sTable & "] WHERE 1 = 0", cn)
            da.Fill(dtNew)
            For Each col As DataColumn In dtOld.Columns
                ' Old columns that v8 lacks are dropped, and v8 columns the old table lacks are
                ' left out of the insert.
                If dtNew.Columns.Contains(col.ColumnName) Then sCols.Add(col.ColumnName)
            Next
            If sCols.Count = 0 Then Exit Function
            For Each sKey As String In sKeys
                ' A key the shared columns lack is skipped; for keys ChartName and BodyType with
                ' no BodyType column, rows are replaced by ChartName alone.
                If sCols.Contains(sKey) Then sKeyCols.Add(sKey)
            Next

            Dim sNames As New List(Of String)
            Dim sValues As New List(Of String)
            For i As Integer = 0 To sCols.Count - 1
                sNames.Add("[" & sCols(i) & "]")
                ' Parameters follow column order; for the columns Name and Rules the insert reads
                ' ([Name], [Rules]) VALUES (@p0, @p1).
                sValues.Add("@p" & i)
            Next
            cmInsert.CommandText = "INSERT INTO [" & sTable & "] (" & String.Join(", ", sNames) & ") VALUES (" & String.Join(", ", sValues) & ")"

            Dim sWhere As New List(Of String)
            For i As Integer = 0 To sKeyCols.Count - 1
                sWhere.Add("[" & sKeyCols(i) & "] = @k" & i)
            Next
            ' With no usable key there is no delete, and every old row is only inserted.
            If sWhere.Count <> 0 Then cmDelete.CommandText = "DELETE FROM [" & sTable & "] WHERE " & String.Join(" AND ", sWhere)

            cmInsert.Connection = cn
            cmDelete.Connection = cn
            cn.Open()

            For Each dr As DataRow In dtOld.Rows
                ' Each row's delete runs just before its insert, so a later old row with the same
                ' keys replaces an earlier one.
                If sWhere.Count <> 0 Then
                    cmDelete.Parameters.Clear()
                    For i As Integer = 0 To sKeyCols.Count - 1
                        cmDelete.Parameters.AddWithValue("@k" & i, dr.Item(sKeyCols(i)))
                    Next
                    cmDelete.ExecuteNonQuery()
                End If

                cmInsert.Parameters.Clear()
                For i As Integer = 0 To sCols.Count - 1
                    cmInsert.Parameters.AddWithValue("@p" & i, dr.Item(sCols(i)))
                Next
                cmInsert.ExecuteNonQuery()
                ' The count only rises after an insert succeeds, so after an error the result is
                ' the number of rows written before it.
                CopyOldRows += 1
            Next

        Catch ex As System.Exception
            Call GeneralErrorNoDialog(sTable & " " & Reflection.MethodInfo.GetCurrentMethod.Name, ex)
        Finally
            cn.Close()
            dtOld.Dispose()
            dtNew.Dispose()
        End Try

    End Function

    Private Function OldText(ByVal dr As DataRow, ByVal sColumn As String) As String
        ' A missing column or a DBNull gives an empty string.
        If Not dr.Table.Columns.Contains(sColumn) OrElse IsDBNull(dr.Item(sColumn)) Then Return ""
        Return CStr(dr.Item(sColumn))
    End Function

    Private Function OldInt(ByVal dr As DataRow, ByVal sColumn As String) As Integer
        If Not dr.Table.Columns.Contains(sColumn) OrElse IsDBNull(dr.Item(sColumn)) Then Return 0
        ' Val reads the leading number, so "abc" gives 0. CInt then rounds to even, so "1.5" gives
        ' 2 and "2.5" also gives 2.
        Return CInt(Val(CStr(dr.Item(sColumn))))
    End Function

    ' Booleans were kept as bits or as the text True/False.
    Private Function OldBool(ByVal dr As DataRow, ByVal sColumn As String) As Boolean
        If Not dr.Table.Columns.Contains(sColumn) OrElse IsDBNull(dr.Item(sColumn)) Then Return False
        Dim s As String = CStr(dr.Item(sColumn)).Trim
        If s.Equals("True", StringComparison.OrdinalIgnoreCase) Then Return True
        If s.Equals("False", StringComparison.OrdinalIgnoreCase) OrElse s = "" Then Return False
        ' Any other text counts as a number: "1" or "-1" gives True, "0" gives False.
        Return Val(s) <> 0
    End Function

    Private Function PhotoFileName(ByVal sPhoto As String) As String
        If sPhoto = "" Then Return ""
        ' With no separator, LastIndexOfAny gives -1, so the substring starts at 0 and the whole
        ' name is kept.
        Return sPhoto.Substring(sPhoto.LastIndexOfAny({"\"c, "/"c}) + 1)
    End Function

#End Region

End Module
