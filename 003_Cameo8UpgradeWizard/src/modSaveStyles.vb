' Reads and writes rows of the Styles table in the database named by gsStylesData, keyed by the
' current udtStyle.StyleNum together with udtGlobal.BodyType. A new style is written in two steps:
' SaveStyleRecord inserts the row with fixed starting values, then calls UpdateStyleRecord to fill
' in the descriptive columns. The pattern and dart routines later overwrite single columns from
' udtPatterns. Every value is bound through AddTextParameter, and the multi-statement routines
' reuse one command by resetting its parameters with SetStyleKey before each statement. Errors are
' caught inside each routine and passed to GeneralError or GeneralErrorNoDialog rather than
' rethrown.
Imports System.Data.SqlServerCe
Module modSaveStyles

#Region "Style Record"

    ''' <summary>
    ''' Reports whether a Styles row exists for the current style number and body type. It returns
    ''' False both when no row matches and when the query throws, so the result alone cannot tell
    ''' the two apart.
    ''' </summary>
    Friend Function CheckForStyleRecord() As Boolean

        Dim cn As New SqlCeConnection(gsStylesData)
        Dim sSQL As String
        Dim dt As New DataTable

        ' ReDim without Preserve resizes each schedule array to 13 slots (indexes 0 to 12) and
        ' clears it. This happens on every call, before the query runs, whatever the result.
        ReDim udtStyleSchedule.Target(12)
        ReDim udtStyleSchedule.Actual(12)
        ReDim udtStyleSchedule.By(12)
        ReDim udtStyleSchedule.Milestone(12)
        ReDim udtStyleSchedule.UseDate(12)

        CheckForStyleRecord = False
        Try

            ' BodyType is joined into the SQL text as a number, while StyleNum travels as a
            ' parameter. The adapter opens and closes the connection itself during Fill.
            sSQL = "SELECT * FROM Styles WHERE StyleNum = @StyleNum AND BodyType = " & udtGlobal.BodyType
            Dim da As New SqlCeDataAdapter(sSQL, cn)
            Call AddTextParameter(da.SelectCommand, "@StyleNum", udtStyle.StyleNum)
            da.Fill(dt)
            If dt.Rows.Count = 0 Then
                CheckForStyleRecord = False
            Else
                CheckForStyleRecord = True
            End If
        Catch ex As System.Exception
            Dim sProcName As String
            sProcName = Reflection.MethodInfo.GetCurrentMethod.Name
            Call GeneralError(sProcName, ex)
        Finally
            dt.Dispose()
        End Try

    End Function

    ''' <summary>
    ''' Creates the Styles row for udtStyle and then completes it. The INSERT sets the key, type,
    ''' grading and creation columns, and UpdateStyleRecord then writes the descriptive and document
    ''' columns the INSERT leaves out.
    ''' </summary>
    Friend Sub SaveStyleRecord()

        Dim cn As New SqlCeConnection(gsStylesData)
        Dim cm As New SqlCeCommand
        Dim sSQL As String = Nothing

        Try

            cm.Connection = cn
            cn.Open()

            ' Columns not taken from udtStyle start at fixed values: TagsDone and RulesDone -1,
            ' NumPieces and NumDarts 0, the piece and dart text columns empty, and Upgraded and
            ' LayoutSaved the text 'False'. UpdatePatternRecords and UpdateDartTypesRecord later
            ' overwrite the piece and dart columns.
            sSQL = "INSERT INTO Styles(StyleNum, BodyType, StyleType, StyleName, Season, StyleActive, GarmentType, DateCreated, SizeRange, CGRTableName, MGRTableName, TagsDone, RulesDone, NumPieces, NumDarts, PieceNames, PieceTypes, BodySide, " &
                "CenterDart, NeckDart, ArmscyeDart, ShoulderDart, SideDart, AboveWaistDart, BelowWaistDart, CGRGradingDone, MGRGradingDone, MTFDone, CGRGradeMethod, MGRGradeMethod, Upgraded, LayoutSaved) " &
                "VALUES (@StyleNum, " & udtGlobal.BodyType & ", " & udtStyle.StyleType & ", @StyleName, @Season, " &
                "@StyleActive, @GarmentType, @DateCreated, @SizeRange, @CGRTableName, @MGRTableName, -1, -1, 0, " &
                "0, '', '', '', '', '', '', '', '', '', '', @CGRGradingDone, @MGRGradingDone, @MTFDone, @CGRGradeMethod, @MGRGradeMethod, 'False', 'False')"

            cm.CommandText = sSQL
            Call AddTextParameter(cm, "@StyleNum", udtStyle.StyleNum)
            Call AddTextParameter(cm, "@StyleName", udtStyle.StyleName)
            Call AddTextParameter(cm, "@Season", udtStyle.Season)
            ' Non-string fields are converted with CStr, so a Boolean True arrives as the text
            ' 'True'.
            Call AddTextParameter(cm, "@StyleActive", CStr(udtStyle.StyleActive))
            Call AddTextParameter(cm, "@GarmentType", udtStyle.sGarmentType)
            Call AddTextParameter(cm, "@DateCreated", udtStyle.DateCreated)
            Call AddTextParameter(cm, "@SizeRange", udtStyle.SizeRange)
            Call AddTextParameter(cm, "@CGRTableName", udtStyle.CGRTableName)
            Call AddTextParameter(cm, "@MGRTableName", udtStyle.MGRTableName)
            Call AddTextParameter(cm, "@CGRGradingDone", CStr(udtStyle.CGRGradingDone))
            Call AddTextParameter(cm, "@MGRGradingDone", CStr(udtStyle.MGRGradingDone))
            Call AddTextParameter(cm, "@MTFDone", CStr(udtStyle.MTFDone))
            Call AddTextParameter(cm, "@CGRGradeMethod", CStr(udtStyle.CGRGradeMethod))
            Call AddTextParameter(cm, "@MGRGradeMethod", CStr(udtStyle.MGRGradeMethod))
            cm.ExecuteNonQuery()

            ' Reached only if the INSERT did not throw; otherwise control jumps to the Catch and
            ' the update is skipped. It opens its own connection, and its WHERE clause matches the
            ' row just inserted because both use the same StyleNum and BodyType.
            Call UpdateStyleRecord()

        Catch ex As System.Exception
            Dim sProcName As String
            sProcName = Reflection.MethodInfo.GetCurrentMethod.Name
            Call GeneralError(sProcName, ex)
        Finally
            cn.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Overwrites the descriptive, document and color columns of every Styles row matching the
    ''' current style number and body type. If no row matches, the UPDATE changes nothing and raises
    ''' no error.
    ''' </summary>
    Friend Sub UpdateStyleRecord()

        Dim cn As New SqlCeConnection(gsStylesData)
        Dim cm As New SqlCeCommand
        Dim sSQL As String = Nothing

        Try
            cm.Connection = cn
            cn.Open()

            ' StyleType, DateCreated and the grading columns are not touched here, so they keep
            ' the values SaveStyleRecord inserted.
            sSQL = "UPDATE Styles SET StyleName = @StyleName, Season = @Season, StyleActive = @StyleActive, GarmentType = @GarmentType, Description = @Description, Sketch = @Sketch" &
                ", TechDrawing = @TechDrawing, PatternSheet = @PatternSheet, SpecSheet = @SpecSheet, SewingSpecSheet = @SewingSpecSheet" &
                ", CostSheet = @CostSheet, Schedule = @Schedule, SizeRange = @SizeRange, Colors = @Colors, ColorPalette = @ColorPalette " &
                "WHERE StyleNum = @StyleNum AND BodyType = " & udtGlobal.BodyType

            cm.CommandText = sSQL
            Call AddTextParameter(cm, "@StyleName", udtStyle.StyleName)
            Call AddTextParameter(cm, "@Season", udtStyle.Season)
            Call AddTextParameter(cm, "@StyleActive", CStr(udtStyle.StyleActive))
            Call AddTextParameter(cm, "@GarmentType", udtStyle.sGarmentType)
            Call AddTextParameter(cm, "@Description", udtStyle.Description)
            Call AddTextParameter(cm, "@Sketch", udtStyle.Sketch)
            Call AddTextParameter(cm, "@TechDrawing", udtStyle.TechDrawing)
            Call AddTextParameter(cm, "@PatternSheet", CStr(udtStyle.PatternSheet))
            Call AddTextParameter(cm, "@SpecSheet", CStr(udtStyle.SpecSheet))
            Call AddTextParameter(cm, "@SewingSpecSheet", CStr(udtStyle.SewingSpecSheet))
            Call AddTextParameter(cm, "@CostSheet", CStr(udtStyle.CostSheet))
            Call AddTextParameter(cm, "@Schedule", CStr(udtStyle.Schedule))
            Call AddTextParameter(cm, "@SizeRange", udtStyle.SizeRange)
            Call AddTextParameter(cm, "@Colors", udtStyle.Colors)
            Call AddTextParameter(cm, "@ColorPalette", udtStyle.ColorPaletteName)
            ' The key parameter is added last, after the SET values, matching its position at the
            ' end of the SQL text.
            Call AddTextParameter(cm, "@StyleNum", udtStyle.StyleNum)
            cm.ExecuteNonQuery()

        Catch ex As System.Exception
            Dim sProcName As String
            sProcName = Reflection.MethodInfo.GetCurrentMethod.Name
            Call GeneralError(sProcName, ex)
        Finally
            cn.Close()
        End Try

    End Sub

#End Region

#Region "Pattern Records"

    ''' <summary>
    ''' Runs the same lookup as CheckForStyleRecord but leaves the schedule arrays alone. The Exit
    ''' Function inside Try still passes through Finally, so the table is disposed on the True path
    ''' too.
    ''' </summary>
    Friend Function CheckForPatternRecord() As Boolean

        Dim cn As New SqlCeConnection(gsStylesData)
        Dim sSQL As String
        Dim dt As New DataTable

        ' Stays False when no row matches or when the query throws.
        CheckForPatternRecord = False

        Try
            sSQL = "SELECT * FROM Styles WHERE StyleNum = @StyleNum AND BodyType = " & udtGlobal.BodyType
            Dim da As New SqlCeDataAdapter(sSQL, cn)
            Call AddTextParameter(da.SelectCommand, "@StyleNum", udtStyle.StyleNum)
            da.Fill(dt)
            If dt.Rows.Count <> 0 Then
                CheckForPatternRecord = True
                Exit Function
            End If
        Catch ex As System.Exception
            Dim sProcName As String
            sProcName = Reflection.MethodInfo.GetCurrentMethod.Name
            Call GeneralError(sProcName, ex)
        Finally
            dt.Dispose()
        End Try

    End Function

    ''' <summary>
    ''' Writes the piece count, the tag and rule counts, and three piece description strings from
    ''' udtPatterns as six separate UPDATEs on one open connection. With no transaction, a failure
    ''' partway leaves the earlier columns written and the later ones unchanged. Failures are logged
    ''' through GeneralErrorNoDialog rather than shown in a dialog.
    ''' </summary>
    Friend Sub UpdatePatternRecords()

        Dim cn As New SqlCeConnection(gsStylesData)
        Dim cm As New SqlCeCommand
        Dim sSQL As String = Nothing

        Try
            cm.Connection = cn
            cn.Open()

            sSQL = "UPDATE Styles SET NumPieces = " & udtPatterns.NumPieces & "WHERE StyleNum = @StyleNum AND BodyType = " & udtGlobal.BodyType
            cm.CommandText = sSQL
            ' SetStyleKey clears the command's parameters before re-adding @StyleNum, so each
            ' reuse of cm starts from exactly one key parameter.
            Call SetStyleKey(cm)
            cm.ExecuteNonQuery()

            ' TagsDone is normalized in udtPatterns itself before saving: 0, or any count above
            ' NumPieces, becomes -1. With NumPieces = 4, a TagsDone of 6 is stored as -1 and 3 is
            ' stored as 3. -1 is also the value SaveStyleRecord inserts.
            If udtPatterns.TagsDone = 0 Then udtPatterns.TagsDone = -1
            If udtPatterns.TagsDone > udtPatterns.NumPieces Then udtPatterns.TagsDone = -1
            sSQL = "UPDATE Styles SET TagsDone = " & udtPatterns.TagsDone & "WHERE StyleNum = @StyleNum AND BodyType = " & udtGlobal.BodyType
            cm.CommandText = sSQL
            Call SetStyleKey(cm)
            cm.ExecuteNonQuery()

            ' RulesDone follows the same rule as TagsDone, and is also changed in memory.
            If udtPatterns.RulesDone = 0 Then udtPatterns.RulesDone = -1
            If udtPatterns.RulesDone > udtPatterns.NumPieces Then udtPatterns.RulesDone = -1
            sSQL = "UPDATE Styles SET RulesDone = " & udtPatterns.RulesDone & "WHERE StyleNum = @StyleNum AND BodyType = " & udtGlobal.BodyType
            cm.CommandText = sSQL
            Call SetStyleKey(cm)
            cm.ExecuteNonQuery()

            sSQL = "UPDATE Styles SET PieceNames = @Value WHERE StyleNum = @StyleNum AND BodyType = " & udtGlobal.BodyType
            cm.CommandText = sSQL
            ' The key must be set before @Value is added, because SetStyleKey clears all
            ' parameters; reversing the two calls would drop @Value.
            Call SetStyleKey(cm)
            Call AddTextParameter(cm, "@Value", udtPatterns.sPieceNames)
            cm.ExecuteNonQuery()

            sSQL = "UPDATE Styles SET BodySide = @Value WHERE StyleNum = @StyleNum AND BodyType = " & udtGlobal.BodyType
            cm.CommandText = sSQL
            Call SetStyleKey(cm)
            Call AddTextParameter(cm, "@Value", udtPatterns.sBodySide)
            cm.ExecuteNonQuery()

            sSQL = "UPDATE Styles SET PieceTypes = @Value WHERE StyleNum = @StyleNum AND BodyType = " & udtGlobal.BodyType
            cm.CommandText = sSQL
            Call SetStyleKey(cm)
            Call AddTextParameter(cm, "@Value", udtPatterns.sPieceTypes)
            cm.ExecuteNonQuery()

        Catch ex As System.Exception
            Dim sProcName As String
            sProcName = Reflection.MethodInfo.GetCurrentMethod.Name
            Call GeneralErrorNoDialog(sProcName, ex)
        Finally
            cn.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Writes the seven dart description strings and the dart count from udtPatterns into the
    ''' current style's row. It runs one UPDATE per column on a shared connection, using the same
    ''' clear-then-add parameter pattern as UpdatePatternRecords, but reports errors through
    ''' GeneralError.
    ''' </summary>
    Friend Sub UpdateDartTypesRecord()

        Dim cn As New SqlCeConnection(gsStylesData)
        Dim cm As New SqlCeCommand
        Dim sSQL As String = Nothing

        Try

            cm.Connection = cn
            cn.Open()

            sSQL = "UPDATE Styles SET CenterDart = @Value WHERE StyleNum = @StyleNum AND BodyType = " & udtGlobal.BodyType
            cm.CommandText = sSQL
            Call SetStyleKey(cm)
            Call AddTextParameter(cm, "@Value", udtPatterns.sCenterDart)
            cm.ExecuteNonQuery()

            sSQL = "UPDATE Styles SET NeckDart = @Value WHERE StyleNum = @StyleNum AND BodyType = " & udtGlobal.BodyType
            cm.CommandText = sSQL
            Call SetStyleKey(cm)
            Call AddTextParameter(cm, "@Value", udtPatterns.sNeckDart)
            cm.ExecuteNonQuery()

            sSQL = "UPDATE Styles SET ShoulderDart = @Value WHERE StyleNum = @StyleNum AND BodyType = " & udtGlobal.BodyType
            cm.CommandText = sSQL
            Call SetStyleKey(cm)
            Call AddTextParameter(cm, "@Value", udtPatterns.sShoulderDart)
            cm.ExecuteNonQuery()

            sSQL = "UPDATE Styles SET ArmscyeDart = @Value WHERE StyleNum = @StyleNum AND BodyType = " & udtGlobal.BodyType
            cm.CommandText = sSQL
            Call SetStyleKey(cm)
            Call AddTextParameter(cm, "@Value", udtPatterns.sArmscyeDart)
            cm.ExecuteNonQuery()

            sSQL = "UPDATE Styles SET SideDart = @Value WHERE StyleNum = @StyleNum AND BodyType = " & udtGlobal.BodyType
            cm.CommandText = sSQL
            Call SetStyleKey(cm)
            Call AddTextParameter(cm, "@Value", udtPatterns.sSideDart)
            cm.ExecuteNonQuery()

            sSQL = "UPDATE Styles SET AboveWaistDart = @Value WHERE StyleNum = @StyleNum AND BodyType = " & udtGlobal.BodyType
            cm.CommandText = sSQL
            Call SetStyleKey(cm)
            Call AddTextParameter(cm, "@Value", udtPatterns.sAboveWaistDart)
            cm.ExecuteNonQuery()

            sSQL = "UPDATE Styles SET BelowWaistDart = @Value WHERE StyleNum = @StyleNum AND BodyType = " & udtGlobal.BodyType
            cm.CommandText = sSQL
            Call SetStyleKey(cm)
            Call AddTextParameter(cm, "@Value", udtPatterns.sBelowWaistDart)
            cm.ExecuteNonQuery()

            ' NumDarts is taken from the string field sNumDarts and bound as text, like the other
            ' columns.
            sSQL = "UPDATE Styles SET NumDarts = @Value WHERE StyleNum = @StyleNum AND BodyType = " & udtGlobal.BodyType
            cm.CommandText = sSQL
            Call SetStyleKey(cm)
            Call AddTextParameter(cm, "@Value", udtPatterns.sNumDarts)
            cm.ExecuteNonQuery()

        Catch ex As System.Exception
            Dim sProcName As String
            sProcName = Reflection.MethodInfo.GetCurrentMethod.Name
            Call GeneralError(sProcName, ex)
        Finally
            cn.Close()
        End Try

    End Sub


#End Region

#Region "Parameters"

    Private Sub SetStyleKey(ByVal cm As SqlCeCommand)

        cm.Parameters.Clear()
        Call AddTextParameter(cm, "@StyleNum", udtStyle.StyleNum)

    End Sub

    ''' <summary>
    ''' Binds every value as a string parameter, replacing Nothing with an empty string so that a
    ''' missing field is stored as '' rather than left without a value.
    ''' </summary>
    Private Sub AddTextParameter(ByVal cm As SqlCeCommand, ByVal sName As String, ByVal sValue As String)

        cm.Parameters.AddWithValue(sName, If(sValue, ""))

    End Sub

#End Region

End Module
