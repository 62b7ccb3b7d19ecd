' Reads, writes and removes rows of the FitDefaults table in the SQL Server Compact database named
' by gsLibStylesData, moving values between those rows and the shared structures udtDefault and
' udtShell. A row is addressed by ChartName, GarmentType and ProgramFlag: chart rows take their
' name from udtMeas.ChartName, and a fixed 'Temp Defaults' chart with GarmentType 0 holds a
' scratch set. While gbLoadStyle is False, loading stacks factory settings, then the temp row,
' then the chart row, and a null column keeps the value already there. Saving inserts a row
' holding only its key columns and then fills the rest through the matching Update routine. Errors
' are handed to GeneralError instead of propagating.
Imports System.Data.SqlServerCe
Imports System.Globalization
Imports System.Reflection
Imports System.Text

''' <summary>
''' Holds no state of its own. Every routine opens its own connection from gsLibStylesData and works
''' on module-level structures declared elsewhere: udtMeas supplies the chart name and measurements,
''' udtGlobal supplies ProgramFlag and RoundUnits, udtDefault and udtShell receive or supply the
''' values, and the gbLoadStyle flag decides whether defaults are layered and globals refreshed.
''' </summary>
Module modFitDefaultsDBRecords

    ''' <summary>
    ''' Reports whether a FitDefaults row exists for the current chart name, udtDefault.GarmentType
    ''' and udtGlobal.ProgramFlag. It is the existence test for the same key that
    ''' SaveFitDefaultsRecord, UpdateFitDefaultsRecord and DeleteFitDefaultsRecord use, so callers
    ''' can choose between insert and update.
    ''' </summary>
    Friend Function CheckforFitDefaultsRecord() As Boolean

        Dim SQLQuery As String
        Dim LibSQLConnection As New SqlCeConnection(gsLibStylesData)
        Dim LibSQLDataAdapter As SqlCeDataAdapter
        Dim LibQueryData As New DataTable

        ' The result starts as False, so any exception caught below also returns False, the same
        ' answer as "no row". A caller therefore cannot tell a database failure from a missing
        ' record.
        CheckforFitDefaultsRecord = False

        Try
            ' Only ChartName is bound as a parameter. GarmentType and ProgramFlag are written into
            ' the SQL text as numbers, so both must hold numeric values for the statement to
            ' parse.
            SQLQuery = "SELECT * FROM FitDefaults WHERE ChartName = @ChartName AND " _
              & "GarmentType = " & udtDefault.GarmentType & " AND ProgramFlag = " & udtGlobal.ProgramFlag
            LibSQLDataAdapter = New SqlCeDataAdapter(SQLQuery, LibSQLConnection)
            ' Appending "" turns a Nothing chart name into an empty string, so the parameter
            ' always carries a String value.
            LibSQLDataAdapter.SelectCommand.Parameters.AddWithValue("@ChartName", udtMeas.ChartName & "")
            ' Fill opens the closed connection itself and closes it again afterwards, which is why
            ' no explicit Open appears here.
            LibSQLDataAdapter.Fill(LibQueryData)
            ' Any count above zero gives True. Two or more matching rows are not told apart from
            ' exactly one.
            If LibQueryData.Rows.Count = 0 Then
                CheckforFitDefaultsRecord = False
            Else
                CheckforFitDefaultsRecord = True
            End If
        Catch ex As Exception
            ' The failing routine's own name is passed to GeneralError with the exception. The
            ' error is not rethrown, so execution continues in the caller.
            Dim MethodName As String = MethodBase.GetCurrentMethod().Name()
            Call GeneralError(MethodName, ex)
        Finally
            ' The Finally block runs on success, on an exception and on an early exit. The table
            ' and connection are released on every path, and the adapter is left to the garbage
            ' collector.
            LibQueryData.Dispose()
            LibSQLConnection.Dispose()
        End Try

    End Function

    ''' <summary>
    ''' Same existence test as CheckforFitDefaultsRecord, but for the shared scratch row: chart name
    ''' 'Temp Defaults', GarmentType 0 and the current ProgramFlag. It returns False both when the
    ''' row is absent and when the query throws.
    ''' </summary>
    Friend Function CheckforTempFitDefaultsRecord() As Boolean

        Dim SQLQuery As String
        Dim LibSQLConnection As New SqlCeConnection(gsLibStylesData)
        Dim LibSQLDataAdapter As SqlCeDataAdapter
        Dim LibQueryData As New DataTable

        CheckforTempFitDefaultsRecord = False

        Try
            ' The chart name is a fixed literal here, so no parameter is needed. The same three
            ' key values appear in LoadTempFitDefaultsRecord, SaveTempFitDefaults,
            ' UpdateTempFitDefaults and DeleteTempFitDefaultsRecord, and all five must match.
            SQLQuery = "SELECT * FROM FitDefaults WHERE ChartName = 'Temp Defaults' AND " _
              & "GarmentType = 0 " _
              & " AND ProgramFlag = " & udtGlobal.ProgramFlag
            LibSQLDataAdapter = New SqlCeDataAdapter(SQLQuery, LibSQLConnection)
            LibSQLDataAdapter.Fill(LibQueryData)
            If LibQueryData.Rows.Count = 0 Then
                CheckforTempFitDefaultsRecord = False
            Else
                CheckforTempFitDefaultsRecord = True
            End If
        Catch ex As Exception
            Dim MethodName As String = MethodBase.GetCurrentMethod().Name()
            Call GeneralError(MethodName, ex)
        Finally
            LibQueryData.Dispose()
            LibSQLConnection.Dispose()
        End Try

    End Function

    ''' <summary>
    ''' Fills udtDefault from the chart's FitDefaults row for iGarmentType and then derives the
    ''' front and back neck and shoulder offsets. Only columns that are not null overwrite a field,
    ''' so the row acts as an override on top of whatever udtDefault held before the call.
    ''' </summary>
    Friend Sub LoadFitDefaultsRecord(ByVal iGarmentType As Integer)

        ' While no style is being loaded, factory values are applied first and the temp row
        ' second. Any column that is null in the chart row read below then keeps the temp value,
        ' or the factory value when the temp row also lacks it. While gbLoadStyle is True,
        ' udtDefault is left as it was before the chart row is applied.
        If Not gbLoadStyle Then
            Call LoadFactoryFitDefaultSettings()
            Call LoadTempFitDefaultsRecord()
        End If

        Dim SQLQuery As String
        Dim LibSQLConnection As New SqlCeConnection(gsLibStylesData)
        Dim LibSQLDataAdapter As SqlCeDataAdapter
        Dim LibQueryData As New DataTable
        Dim LibDataRow As DataRow

        Try
            ' The garment type comes from the argument, not from udtDefault.GarmentType as in the
            ' Check, Save, Update and Delete routines. Callers must pass the type whose row they
            ' mean to read.
            SQLQuery = "SELECT * FROM FitDefaults WHERE ChartName = @ChartName AND " _
              & "GarmentType = " & iGarmentType _
              & " AND ProgramFlag = " & udtGlobal.ProgramFlag
            LibSQLDataAdapter = New SqlCeDataAdapter(SQLQuery, LibSQLConnection)
            LibSQLDataAdapter.SelectCommand.Parameters.AddWithValue("@ChartName", udtMeas.ChartName & "")
            LibSQLDataAdapter.Fill(LibQueryData)
            ' With no chart row the Sub ends here, after the Finally block has still run. The neck
            ' and shoulder split below is skipped, and SetNewFitDefaultsGlobals is not called from
            ' this point. When gbLoadStyle is False, LoadTempFitDefaultsRecord has already called
            ' it with the factory and temp values.
            If LibQueryData.Rows.Count = 0 Then
                Exit Sub
            End If
            ' Only the first row is used. The query has no ORDER BY, so if duplicates exist, which
            ' one is read is not fixed.
            LibDataRow = LibQueryData.Rows(0)
            ' Each column follows the same pattern: DBNull is tested first, because assigning
            ' DBNull.Value to a numeric field would throw the whole load into the Catch block and
            ' leave the remaining fields unread.
            If Not DBNull.Value.Equals(LibDataRow("ChestEase")) Then
                udtDefault.ChestEase = LibDataRow("ChestEase")
            End If
            If Not DBNull.Value.Equals(LibDataRow("WaistEase")) Then
                udtDefault.WaistEase = LibDataRow("WaistEase")
            End If
            If Not DBNull.Value.Equals(LibDataRow("HipEase")) Then
                udtDefault.HipEase = LibDataRow("HipEase")
            End If
            If Not DBNull.Value.Equals(LibDataRow("CrotchEase")) Then
                udtDefault.CrotchEase = LibDataRow("CrotchEase")
            End If
            If Not DBNull.Value.Equals(LibDataRow("SideArmPoint")) Then
                udtDefault.SideArmPoint = LibDataRow("SideArmPoint")
            End If
            If Not DBNull.Value.Equals(LibDataRow("SideWaistPoint")) Then
                udtDefault.SideWaistPoint = LibDataRow("SideWaistPoint")
            End If
            If Not DBNull.Value.Equals(LibDataRow("SideHipPoint")) Then
                udtDefault.SideHipPoint = LibDataRow("SideHipPoint")
            End If
            ' The null test uses "ArmHoleDepth" and the read uses "ArmholeDepth". A DataRow name
            ' lookup falls back to a case-insensitive match, so both refer to the one column,
            ' which is stored in the field ArmDrop.
            If Not DBNull.Value.Equals(LibDataRow("ArmHoleDepth")) Then
                udtDefault.ArmDrop = LibDataRow("ArmholeDepth")
            End If
            If Not DBNull.Value.Equals(LibDataRow("TummyAdj")) Then
                udtDefault.TummyAdj = LibDataRow("TummyAdj")
            End If
            If Not DBNull.Value.Equals(LibDataRow("ShoulderHeight")) Then
                udtDefault.ShoulderHeight = LibDataRow("ShoulderHeight")
            End If
            If Not DBNull.Value.Equals(LibDataRow("ShoulderPoint")) Then
                udtDefault.ShoulderPoint = LibDataRow("ShoulderPoint")
            End If
            If Not DBNull.Value.Equals(LibDataRow("FNeckDepth")) Then
                udtDefault.FNeckDepth = LibDataRow("FNeckDepth")
            End If
            If Not DBNull.Value.Equals(LibDataRow("BNeckDepth")) Then
                udtDefault.BNeckDepth = LibDataRow("BNeckDepth")
            End If
            If Not DBNull.Value.Equals(LibDataRow("NeckPoint")) Then
                udtDefault.NeckPoint = LibDataRow("NeckPoint")
            End If
            If Not DBNull.Value.Equals(LibDataRow("NeckWidth")) Then
                udtDefault.NeckWidth = LibDataRow("NeckWidth")
            End If
            If Not DBNull.Value.Equals(LibDataRow("NeckSplit")) Then
                udtDefault.NeckSplit = LibDataRow("NeckSplit")
            End If
            ' Column and field names differ for the four dart lengths: FLDart goes to
            ' LFDartLength, BLDart to LBDartLength, FUDart to UFDartLength and BUDart to
            ' UBDartLength. UpdateFitDefaultsRecord writes them back in the same pairs.
            If Not DBNull.Value.Equals(LibDataRow("FLDart")) Then
                udtDefault.LFDartLength = LibDataRow("FLDart")
            End If
            If Not DBNull.Value.Equals(LibDataRow("BLDart")) Then
                udtDefault.LBDartLength = LibDataRow("BLDart")
            End If
            If Not DBNull.Value.Equals(LibDataRow("FUDart")) Then
                udtDefault.UFDartLength = LibDataRow("FUDart")
            End If
            If Not DBNull.Value.Equals(LibDataRow("BUDart")) Then
                udtDefault.UBDartLength = LibDataRow("BUDart")
            End If
            If Not DBNull.Value.Equals(LibDataRow("BShoulderDart")) Then
                udtDefault.BShoulderDartLength = LibDataRow("BShoulderDart")
            End If
            If Not DBNull.Value.Equals(LibDataRow("DartOverride")) Then
                udtDefault.DartOverride = LibDataRow("DartOverride")
            End If
            If Not DBNull.Value.Equals(LibDataRow("ShldBust")) Then
                udtDefault.ShldBust = LibDataRow("ShldBust")
            End If
            If Not DBNull.Value.Equals(LibDataRow("BustApex")) Then
                udtDefault.BustApex = LibDataRow("BustApex")
            End If
            ' The four dart-count columns (FTorsoDarts, BTorsoDarts, FWaistDarts, BWaistDarts) map
            ' to fields with a Num prefix.
            If Not DBNull.Value.Equals(LibDataRow("FTorsoDarts")) Then
                udtDefault.NumFTorsoDarts = LibDataRow("FTorsoDarts")
            End If
            If Not DBNull.Value.Equals(LibDataRow("BTorsoDarts")) Then
                udtDefault.NumBTorsoDarts = LibDataRow("BTorsoDarts")
            End If
            If Not DBNull.Value.Equals(LibDataRow("FWaistDarts")) Then
                udtDefault.NumFWaistDarts = LibDataRow("FWaistDarts")
            End If
            If Not DBNull.Value.Equals(LibDataRow("BWaistDarts")) Then
                udtDefault.NumBWaistDarts = LibDataRow("BWaistDarts")
            End If
            If Not DBNull.Value.Equals(LibDataRow("FDartPosition")) Then
                udtDefault.FDartPosition = LibDataRow("FDartPosition")
            End If
            If Not DBNull.Value.Equals(LibDataRow("BDartPosition")) Then
                udtDefault.BDartPosition = LibDataRow("BDartPosition")
            End If
            If Not DBNull.Value.Equals(LibDataRow("BTorsoDartPosition")) Then
                udtDefault.BTorsoDartPosition = LibDataRow("BTorsoDartPosition")
            End If
            If Not DBNull.Value.Equals(LibDataRow("FChestLevel")) Then
                udtDefault.FChestLevel = LibDataRow("FChestLevel")
            End If
            If Not DBNull.Value.Equals(LibDataRow("FChestWidth")) Then
                udtDefault.FChestWidth = LibDataRow("FChestWidth")
            End If
            If Not DBNull.Value.Equals(LibDataRow("BChestLevel")) Then
                udtDefault.BChestLevel = LibDataRow("BChestLevel")
            End If
            If Not DBNull.Value.Equals(LibDataRow("BChestWidth")) Then
                udtDefault.BChestWidth = LibDataRow("BChestWidth")
            End If
            ' As with ArmHoleDepth, "SSMove" and "SsMove" resolve to the same column through the
            ' case-insensitive name lookup.
            If Not DBNull.Value.Equals(LibDataRow("SSMove")) Then
                udtDefault.SSMove = LibDataRow("SsMove")
            End If
            If Not DBNull.Value.Equals(LibDataRow("PantHemMove")) Then
                udtDefault.PantHemMove = LibDataRow("PantHemMove")
            End If
            If Not DBNull.Value.Equals(LibDataRow("CfDrop")) Then
                udtDefault.CfDrop = LibDataRow("CfDrop")
            End If
            If Not DBNull.Value.Equals(LibDataRow("CbDrop")) Then
                udtDefault.CbDrop = LibDataRow("CbDrop")
            End If
            If Not DBNull.Value.Equals(LibDataRow("SsDrop")) Then
                udtDefault.SsDrop = LibDataRow("SsDrop")
            End If
            If Not DBNull.Value.Equals(LibDataRow("FCrotchExt")) Then
                udtDefault.FCrotchExt = LibDataRow("FCrotchExt")
            End If
            If Not DBNull.Value.Equals(LibDataRow("BCrotchExt")) Then
                udtDefault.BCrotchExt = LibDataRow("BCrotchExt")
            End If
            ' WildCut is copied as stored. UpdateFitDefaultsRecord writes it back as a quoted text
            ' literal, not as a rounded number like the other columns.
            If Not DBNull.Value.Equals(LibDataRow("WildCut")) Then
                udtDefault.WildCut = LibDataRow("WildCut")
            End If
            If Not DBNull.Value.Equals(LibDataRow("HipDepth")) Then
                udtDefault.HipDepth = LibDataRow("HipDepth")
            End If
            If Not DBNull.Value.Equals(LibDataRow("LowWaist")) Then
                udtDefault.LowWaist = LibDataRow("LowWaist")
            End If
            If Not DBNull.Value.Equals(LibDataRow("HipShape")) Then
                udtDefault.HipShape = LibDataRow("HipShape")
            End If
            If Not DBNull.Value.Equals(LibDataRow("FCrotchHeight")) Then
                udtDefault.FCrotchHeight = LibDataRow("FCrotchHeight")
            End If
            If Not DBNull.Value.Equals(LibDataRow("BCrotchHeight")) Then
                udtDefault.BCrotchHeight = LibDataRow("BCrotchHeight")
            End If
            If Not DBNull.Value.Equals(LibDataRow("FCrotchWidth")) Then
                udtDefault.FCrotchWidth = LibDataRow("FCrotchWidth")
            End If
            If Not DBNull.Value.Equals(LibDataRow("BCrotchWidth")) Then
                udtDefault.BCrotchWidth = LibDataRow("BCrotchWidth")
            End If
            ' The length, sleeve, knee and pant columns land in udtDefault fields with a Shell
            ' prefix (FinLength to ShellFinLength and so on). LoadShellDefaultsRecord puts the
            ' same columns into udtShell under other names.
            If Not DBNull.Value.Equals(LibDataRow("FinLength")) Then
                udtDefault.ShellFinLength = LibDataRow("FinLength")
            End If
            If Not DBNull.Value.Equals(LibDataRow("SleeveLength")) Then
                udtDefault.ShellSleeveLength = LibDataRow("SleeveLength")
            End If
            If Not DBNull.Value.Equals(LibDataRow("SleeveHemCir")) Then
                udtDefault.ShellSleeveHemCir = LibDataRow("SleeveHemCir")
            End If
            If Not DBNull.Value.Equals(LibDataRow("KneeDepth")) Then
                udtDefault.ShellKneeDepth = LibDataRow("KneeDepth")
            End If
            If Not DBNull.Value.Equals(LibDataRow("KneeWidth")) Then
                udtDefault.ShellKneeWidth = LibDataRow("KneeWidth")
            End If
            If Not DBNull.Value.Equals(LibDataRow("PantLength")) Then
                udtDefault.ShellPantLength = LibDataRow("PantLength")
            End If
            If Not DBNull.Value.Equals(LibDataRow("PantHemCir")) Then
                udtDefault.ShellPantHemCir = LibDataRow("PantHemCir")
            End If
            ' The Notes column becomes FitNotes. It is the only free-text column this routine
            ' reads besides WildCut.
            If Not DBNull.Value.Equals(LibDataRow("Notes")) Then
                udtDefault.FitNotes = LibDataRow("Notes")
            End If
            ' This is the second call of SetNewFitDefaultsGlobals in a non-style load, after the
            ' one inside LoadTempFitDefaultsRecord, and it now sees the chart values. It runs
            ' before the front and back neck and shoulder offsets below are recomputed.
            If Not gbLoadStyle Then
                Call SetNewFitDefaultsGlobals()
            End If
            ' The three branches all amount to front = -NeckPoint and back = NeckPoint. For
            ' example, 0.5 gives FNeckPoint -0.5 and BNeckPoint 0.5, and -0.25 gives FNeckPoint
            ' 0.25 and BNeckPoint -0.25. Front and back therefore always hold opposite signs.
            If udtDefault.NeckPoint = 0 Then
                udtDefault.FNeckPoint = 0
                udtDefault.BNeckPoint = 0
            ElseIf udtDefault.NeckPoint > 0 Then
                udtDefault.FNeckPoint = -udtDefault.NeckPoint
                udtDefault.BNeckPoint = udtDefault.NeckPoint
            ElseIf udtDefault.NeckPoint < 0 Then
                udtDefault.FNeckPoint = Math.Abs(udtDefault.NeckPoint)
                udtDefault.BNeckPoint = udtDefault.NeckPoint
            End If
            ' ShoulderPoint is split the same way as NeckPoint. For example, 0.375 gives
            ' FShoulderPoint -0.375 and BShoulderPoint 0.375. NeckSplit is stored but not split
            ' into front and back here, unlike in LoadShellDefaultsRecord.
            If udtDefault.ShoulderPoint = 0 Then
                udtDefault.FShoulderPoint = 0
                udtDefault.BShoulderPoint = 0
            ElseIf udtDefault.ShoulderPoint > 0 Then
                udtDefault.FShoulderPoint = -udtDefault.ShoulderPoint
                udtDefault.BShoulderPoint = udtDefault.ShoulderPoint
            ElseIf udtDefault.ShoulderPoint < 0 Then
                udtDefault.FShoulderPoint = Math.Abs(udtDefault.ShoulderPoint)
                udtDefault.BShoulderPoint = udtDefault.ShoulderPoint
            End If

        Catch ex As Exception
            Dim MethodName As String = MethodBase.GetCurrentMethod().Name()
            Call GeneralError(MethodName, ex)
        Finally
            LibQueryData.Dispose()
            LibSQLConnection.Dispose()
        End Try

    End Sub

    ''' <summary>
    ''' Fills udtShell from the chart's FitDefaults row with GarmentType 1, or falls back to
    ''' LoadShellDefaultSettings when there is no such row. It writes only to udtShell and never
    ''' touches udtDefault or the globals refreshed by SetNewFitDefaultsGlobals.
    ''' </summary>
    Friend Sub LoadShellDefaultsRecord()

        Dim SQLQuery As String
        Dim LibSQLConnection As New SqlCeConnection(gsLibStylesData)
        Dim LibSQLDataAdapter As SqlCeDataAdapter
        Dim LibQueryData As New DataTable
        Dim LibDataRow As DataRow

        Try
            ' GarmentType is fixed at 1 here, whatever udtDefault.GarmentType holds. The shell
            ' record is therefore always read from the type-1 row of the current chart and
            ' program.
            SQLQuery = "SELECT * FROM FitDefaults WHERE ChartName = @ChartName AND " _
                & "GarmentType = 1 AND ProgramFlag = " & udtGlobal.ProgramFlag
            LibSQLDataAdapter = New SqlCeDataAdapter(SQLQuery, LibSQLConnection)
            LibSQLDataAdapter.SelectCommand.Parameters.AddWithValue("@ChartName", udtMeas.ChartName & "")
            LibSQLDataAdapter.Fill(LibQueryData)
            ' If a row exists, its non-null columns overwrite udtShell fields and the rest keep
            ' their prior values. If there is none, the Else branch loads the built-in shell
            ' settings instead, so udtShell is populated either way unless the query throws.
            If LibQueryData.Rows.Count <> 0 Then
                LibDataRow = LibQueryData.Rows(0)
                If Not DBNull.Value.Equals(LibDataRow("ChestEase")) Then
                    udtShell.ChestEase = LibDataRow("ChestEase")
                End If
                If Not DBNull.Value.Equals(LibDataRow("WaistEase")) Then
                    udtShell.WaistEase = LibDataRow("WaistEase")
                End If
                If Not DBNull.Value.Equals(LibDataRow("HipEase")) Then
                    udtShell.HipEase = LibDataRow("HipEase")
                End If
                If Not DBNull.Value.Equals(LibDataRow("CrotchEase")) Then
                    udtShell.CrotchEase = LibDataRow("CrotchEase")
                End If
                If Not DBNull.Value.Equals(LibDataRow("SideArmPoint")) Then
                    udtShell.SideArmPoint = LibDataRow("SideArmPoint")
                End If
                If Not DBNull.Value.Equals(LibDataRow("SideWaistPoint")) Then
                    udtShell.SideWaistPoint = LibDataRow("SideWaistPoint")
                End If
                If Not DBNull.Value.Equals(LibDataRow("SideHipPoint")) Then
                    udtShell.SideHipPoint = LibDataRow("SideHipPoint")
                End If
                ' The arm-hole depth column goes to udtShell.ArmDropSetting, not to a field named
                ' ArmDrop as in udtDefault. Both spellings of the column name resolve to the same
                ' column.
                If Not DBNull.Value.Equals(LibDataRow("ArmHoleDepth")) Then
                    udtShell.ArmDropSetting = LibDataRow("ArmholeDepth")
                End If
                If Not DBNull.Value.Equals(LibDataRow("TummyAdj")) Then
                    udtShell.TummyAdj = LibDataRow("TummyAdj")
                End If
                If Not DBNull.Value.Equals(LibDataRow("ShoulderHeight")) Then
                    udtShell.ShoulderHeight = LibDataRow("ShoulderHeight")
                End If
                If Not DBNull.Value.Equals(LibDataRow("ShoulderPoint")) Then
                    udtShell.ShoulderPoint = LibDataRow("ShoulderPoint")
                End If
                If Not DBNull.Value.Equals(LibDataRow("FNeckDepth")) Then
                    udtShell.FNeckDepth = LibDataRow("FNeckDepth")
                End If
                If Not DBNull.Value.Equals(LibDataRow("BNeckDepth")) Then
                    udtShell.BNeckDepth = LibDataRow("BNeckDepth")
                End If
                If Not DBNull.Value.Equals(LibDataRow("NeckPoint")) Then
                    udtShell.NeckPoint = LibDataRow("NeckPoint")
                End If
                If Not DBNull.Value.Equals(LibDataRow("NeckWidth")) Then
                    udtShell.NeckWidth = LibDataRow("NeckWidth")
                End If
                If Not DBNull.Value.Equals(LibDataRow("NeckSplit")) Then
                    udtShell.NeckSplit = LibDataRow("NeckSplit")
                End If
                ' SleeveHemCir maps to udtShell.SleeveHem, while the pant columns below map to
                ' PantsFinLength and PantsHemCir. Shell field names differ from the Shell-prefixed
                ' fields of udtDefault.
                If Not DBNull.Value.Equals(LibDataRow("SleeveLength")) Then
                    udtShell.SleeveLength = LibDataRow("SleeveLength")
                End If
                If Not DBNull.Value.Equals(LibDataRow("SleeveHemCir")) Then
                    udtShell.SleeveHem = LibDataRow("SleeveHemCir")
                End If
                If Not DBNull.Value.Equals(LibDataRow("FLDart")) Then
                    udtShell.LFDartLength = LibDataRow("FLDart")
                End If
                If Not DBNull.Value.Equals(LibDataRow("BLDart")) Then
                    udtShell.LBDartLength = LibDataRow("BLDart")
                End If
                If Not DBNull.Value.Equals(LibDataRow("FUDart")) Then
                    udtShell.UFDartLength = LibDataRow("FUDart")
                End If
                If Not DBNull.Value.Equals(LibDataRow("BUDart")) Then
                    udtShell.UBDartLength = LibDataRow("BUDart")
                End If
                If Not DBNull.Value.Equals(LibDataRow("DartOverride")) Then
                    udtShell.DartOverride = LibDataRow("DartOverride")
                End If
                If Not DBNull.Value.Equals(LibDataRow("ShldBust")) Then
                    udtShell.ShldBust = LibDataRow("ShldBust")
                End If
                If Not DBNull.Value.Equals(LibDataRow("BustApex")) Then
                    udtShell.BustApex = LibDataRow("BustApex")
                End If
                If Not DBNull.Value.Equals(LibDataRow("FTorsoDarts")) Then
                    udtShell.NumFTorsoDarts = LibDataRow("FTorsoDarts")
                End If
                If Not DBNull.Value.Equals(LibDataRow("BTorsoDarts")) Then
                    udtShell.NumBTorsoDarts = LibDataRow("BTorsoDarts")
                End If
                If Not DBNull.Value.Equals(LibDataRow("FWaistDarts")) Then
                    udtShell.NumFWaistDarts = LibDataRow("FWaistDarts")
                End If
                If Not DBNull.Value.Equals(LibDataRow("BWaistDarts")) Then
                    udtShell.NumBWaistDarts = LibDataRow("BWaistDarts")
                End If
                If Not DBNull.Value.Equals(LibDataRow("FDartPosition")) Then
                    udtShell.FDartPosition = LibDataRow("FDartPosition")
                End If
                If Not DBNull.Value.Equals(LibDataRow("BDartPosition")) Then
                    udtShell.BDartPosition = LibDataRow("BDartPosition")
                End If
                If Not DBNull.Value.Equals(LibDataRow("BTorsoDartPosition")) Then
                    udtShell.BTorsoDartPosition = LibDataRow("BTorsoDartPosition")
                End If
                ' HipDepth is read for the shell. The HipShape, BShoulderDart and Notes columns
                ' are not read into udtShell by this routine.
                If Not DBNull.Value.Equals(LibDataRow("HipDepth")) Then
                    udtShell.HipDepth = LibDataRow("HipDepth")
                End If
                If Not DBNull.Value.Equals(LibDataRow("FChestLevel")) Then
                    udtShell.FChestLevel = LibDataRow("FChestLevel")
                End If
                If Not DBNull.Value.Equals(LibDataRow("FChestWidth")) Then
                    udtShell.FChestWidth = LibDataRow("FChestWidth")
                End If
                If Not DBNull.Value.Equals(LibDataRow("BChestLevel")) Then
                    udtShell.BChestLevel = LibDataRow("BChestLevel")
                End If
                If Not DBNull.Value.Equals(LibDataRow("BChestWidth")) Then
                    udtShell.BChestWidth = LibDataRow("BChestWidth")
                End If
                If Not DBNull.Value.Equals(LibDataRow("SSMove")) Then
                    udtShell.SsMove = LibDataRow("SsMove")
                End If
                If Not DBNull.Value.Equals(LibDataRow("PantHemMove")) Then
                    udtShell.PantHemMove = LibDataRow("PantHemMove")
                End If
                If Not DBNull.Value.Equals(LibDataRow("CfDrop")) Then
                    udtShell.CfDrop = LibDataRow("CfDrop")
                End If
                If Not DBNull.Value.Equals(LibDataRow("CbDrop")) Then
                    udtShell.CbDrop = LibDataRow("CbDrop")
                End If
                If Not DBNull.Value.Equals(LibDataRow("SsDrop")) Then
                    udtShell.SsDrop = LibDataRow("SsDrop")
                End If
                If Not DBNull.Value.Equals(LibDataRow("FCrotchExt")) Then
                    udtShell.FCrotchExt = LibDataRow("FCrotchExt")
                End If
                If Not DBNull.Value.Equals(LibDataRow("BCrotchExt")) Then
                    udtShell.BCrotchExt = LibDataRow("BCrotchExt")
                End If
                If Not DBNull.Value.Equals(LibDataRow("WildCut")) Then
                    udtShell.WildCut = LibDataRow("WildCut")
                End If
                If Not DBNull.Value.Equals(LibDataRow("LowWaist")) Then
                    udtShell.LowWaist = LibDataRow("LowWaist")
                End If
                If Not DBNull.Value.Equals(LibDataRow("KneeDepth")) Then
                    udtShell.KneeDepth = LibDataRow("KneeDepth")
                End If
                If Not DBNull.Value.Equals(LibDataRow("KneeWidth")) Then
                    udtShell.KneeWidth = LibDataRow("KneeWidth")
                End If
                ' PantLength is stored as udtShell.PantsFinLength, and the FinLength column a few
                ' lines below is stored as udtShell.FinLength.
                If Not DBNull.Value.Equals(LibDataRow("PantLength")) Then
                    udtShell.PantsFinLength = LibDataRow("PantLength")
                End If
                If Not DBNull.Value.Equals(LibDataRow("PantHemCir")) Then
                    udtShell.PantsHemCir = LibDataRow("PantHemCir")
                End If
                If Not DBNull.Value.Equals(LibDataRow("FinLength")) Then
                    udtShell.FinLength = LibDataRow("FinLength")
                End If
                If Not DBNull.Value.Equals(LibDataRow("FCrotchHeight")) Then
                    udtShell.FCrotchHeight = LibDataRow("FCrotchHeight")
                End If
                If Not DBNull.Value.Equals(LibDataRow("BCrotchHeight")) Then
                    udtShell.BCrotchHeight = LibDataRow("BCrotchHeight")
                End If
                If Not DBNull.Value.Equals(LibDataRow("FCrotchWidth")) Then
                    udtShell.FCrotchWidth = LibDataRow("FCrotchWidth")
                End If
                If Not DBNull.Value.Equals(LibDataRow("BCrotchWidth")) Then
                    udtShell.BCrotchWidth = LibDataRow("BCrotchWidth")
                End If
                ' The front and back neck offsets are derived exactly as in LoadFitDefaultsRecord:
                ' front takes the negated value and back takes it as is. For example, NeckPoint
                ' 0.25 gives FNeckPoint -0.25 and BNeckPoint 0.25.
                If udtShell.NeckPoint = 0 Then
                    udtShell.FNeckPoint = 0
                    udtShell.BNeckPoint = 0
                ElseIf udtShell.NeckPoint > 0 Then
                    udtShell.FNeckPoint = -udtShell.NeckPoint
                    udtShell.BNeckPoint = udtShell.NeckPoint
                ElseIf udtShell.NeckPoint < 0 Then
                    udtShell.FNeckPoint = Math.Abs(udtShell.NeckPoint)
                    udtShell.BNeckPoint = udtShell.NeckPoint
                End If
                ' Only the shell splits NeckSplit into front and back. For example, NeckSplit -0.5
                ' gives FNeckSplit 0.5 and BNeckSplit -0.5, and 0 gives 0 on both sides.
                If udtShell.NeckSplit = 0 Then
                    udtShell.FNeckSplit = 0
                    udtShell.BNeckSplit = 0
                ElseIf udtShell.NeckSplit > 0 Then
                    udtShell.FNeckSplit = -udtShell.NeckSplit
                    udtShell.BNeckSplit = udtShell.NeckSplit
                ElseIf udtShell.NeckSplit < 0 Then
                    udtShell.FNeckSplit = Math.Abs(udtShell.NeckSplit)
                    udtShell.BNeckSplit = udtShell.NeckSplit
                End If
                ' Same split for ShoulderPoint. These three derivations sit inside the found-row
                ' branch, so after the fallback below they are not recomputed here.
                If udtShell.ShoulderPoint = 0 Then
                    udtShell.FShoulderPoint = 0
                    udtShell.BShoulderPoint = 0
                ElseIf udtShell.ShoulderPoint > 0 Then
                    udtShell.FShoulderPoint = -udtShell.ShoulderPoint
                    udtShell.BShoulderPoint = udtShell.ShoulderPoint
                ElseIf udtShell.ShoulderPoint < 0 Then
                    udtShell.FShoulderPoint = Math.Abs(udtShell.ShoulderPoint)
                    udtShell.BShoulderPoint = udtShell.ShoulderPoint
                End If
            Else
                ' With no stored shell row for this chart, udtShell is filled from
                ' LoadShellDefaultSettings instead.
                Call LoadShellDefaultSettings()
            End If
        Catch ex As Exception
            Dim MethodName As String = MethodBase.GetCurrentMethod().Name()
            Call GeneralError(MethodName, ex)
        Finally
            LibQueryData.Dispose()
            LibSQLConnection.Dispose()
        End Try

    End Sub

    ''' <summary>
    ''' Creates the chart's FitDefaults row keyed by chart name, udtDefault.GarmentType and
    ''' ProgramFlag, and then writes all values through UpdateFitDefaultsRecord. Callers can use
    ''' CheckforFitDefaultsRecord first to decide between this routine and a plain update.
    ''' </summary>
    Friend Sub SaveFitDefaultsRecord()

        Dim SQLQuery As String
        Dim LibSQLConnection As New SqlCeConnection(gsLibStylesData)
        Dim SQLCommand As New SqlCeCommand

        Try
            SQLCommand.Connection = LibSQLConnection
            ' Unlike Fill, ExecuteNonQuery needs an already open connection, so it is opened
            ' explicitly before the insert.
            LibSQLConnection.Open()
            ' Only the three key columns are inserted, and every other column gets the table's
            ' default until the update that follows fills it in.
            SQLQuery = "INSERT INTO FitDefaults(ChartName, GarmentType, ProgramFlag) " _
                & "VALUES (@ChartName, " & udtDefault.GarmentType & ", " & udtGlobal.ProgramFlag & ")"
            SQLCommand.CommandText = SQLQuery
            SQLCommand.Parameters.AddWithValue("@ChartName", udtMeas.ChartName & "")
            SQLCommand.ExecuteNonQuery()
        Catch ex As Exception
            Dim MethodName As String = MethodBase.GetCurrentMethod().Name()
            Call GeneralError(MethodName, ex)
        Finally
            ' The connection is closed rather than disposed here, and a fresh connection is
            ' created inside UpdateFitDefaultsRecord.
            LibSQLConnection.Close()
        End Try
        ' This call sits outside the Try block, so the update runs even when the insert failed. If
        ' a row with this key already existed, it is still overwritten with the current udtDefault
        ' values.
        Call UpdateFitDefaultsRecord()

    End Sub

    ''' <summary>
    ''' Writes every udtDefault value into the existing chart row whose key matches
    ''' udtMeas.ChartName, udtDefault.GarmentType and ProgramFlag. If no row matches,
    ''' ExecuteNonQuery simply changes nothing and no error is raised.
    ''' </summary>
    Friend Sub UpdateFitDefaultsRecord()

        Dim SQLQuery As String
        Dim LibSQLConnection As New SqlCeConnection(gsLibStylesData)
        Dim SQLCommand As New SqlCeCommand

        Try
            SQLCommand.Connection = LibSQLConnection
            LibSQLConnection.Open()
            ' The SET list is built as literal SQL text. Numeric values are embedded directly, and
            ' only Notes and ChartName are bound as parameters.
            Dim sb As New StringBuilder("UPDATE FitDefaults SET ChestEase = ")
            ' Each number is rounded to udtGlobal.RoundUnits decimals and formatted with the
            ' invariant culture, so the decimal separator is always a period. For example, with
            ' RoundUnits 2, 1.2368 becomes "1.24". Under a culture that writes "1,24", the comma
            ' would split the SET list and break the statement.
            sb.Append(Math.Round(udtDefault.ChestEase, udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture))
            sb.Append(", WaistEase = ")
            sb.Append(Math.Round(udtDefault.WaistEase, udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture))
            sb.Append(", HipEase = ")
            sb.Append(Math.Round(udtDefault.HipEase, udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture))
            sb.Append(", CrotchEase = ")
            sb.Append(Math.Round(udtDefault.CrotchEase, udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture))
            sb.Append(", SideArmPoint = ")
            sb.Append(Math.Round(udtDefault.SideArmPoint, udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture))
            sb.Append(", SideWaistPoint = ")
            sb.Append(Math.Round(udtDefault.SideWaistPoint, udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture))
            sb.Append(", SideHipPoint = ")
            sb.Append(Math.Round(udtDefault.SideHipPoint, udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture))
            sb.Append(", TummyAdj = ")
            sb.Append(Math.Round(udtDefault.TummyAdj, udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture))
            sb.Append(", ArmHoleDepth = ")
            ' udtDefault.ArmDrop is written back to the ArmHoleDepth column, reversing the mapping
            ' used when loading.
            sb.Append(Math.Round(udtDefault.ArmDrop, udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture))
            sb.Append(", ShoulderHeight = ")
            sb.Append(Math.Round(udtDefault.ShoulderHeight, udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture))
            sb.Append(", ShoulderPoint = ")
            sb.Append(Math.Round(udtDefault.ShoulderPoint, udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture))
            sb.Append(", FNeckDepth = ")
            sb.Append(Math.Round(udtDefault.FNeckDepth, udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture))
            sb.Append(", BNeckDepth = ")
            sb.Append(Math.Round(udtDefault.BNeckDepth, udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture))
            sb.Append(", NeckPoint = ")
            sb.Append(Math.Round(udtDefault.NeckPoint, udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture))
            sb.Append(", NeckWidth = ")
            sb.Append(Math.Round(udtDefault.NeckWidth, udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture))
            sb.Append(", NeckSplit = ")
            sb.Append(Math.Round(udtDefault.NeckSplit, udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture))
            sb.Append(", FLDart = ")
            ' The dart-length fields go back to FLDart, BLDart, FUDart and BUDart in the same
            ' pairs the loaders use.
            sb.Append(Math.Round(udtDefault.LFDartLength, udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture))
            sb.Append(", BLDart = ")
            sb.Append(Math.Round(udtDefault.LBDartLength, udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture))
            sb.Append(", FUDart = ")
            sb.Append(Math.Round(udtDefault.UFDartLength, udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture))
            sb.Append(", BUDart = ")
            sb.Append(Math.Round(udtDefault.UBDartLength, udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture))
            sb.Append(", BShoulderDart = ")
            sb.Append(Math.Round(udtDefault.BShoulderDartLength, udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture))
            sb.Append(", DartOverride = ")
            sb.Append(Math.Round(udtDefault.DartOverride, udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture))
            sb.Append(", ShldBust = ")
            sb.Append(Math.Round(udtDefault.ShldBust, udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture))
            sb.Append(", BustApex = ")
            sb.Append(Math.Round(udtDefault.BustApex, udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture))
            sb.Append(", FTorsoDarts = ")
            ' The dart counts pass through the same rounding as the measurements, so with
            ' RoundUnits 2 a count of 3 is written as "3".
            sb.Append(Math.Round(udtDefault.NumFTorsoDarts, udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture))
            sb.Append(", BTorsoDarts = ")
            sb.Append(Math.Round(udtDefault.NumBTorsoDarts, udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture))
            sb.Append(", FWaistDarts = ")
            sb.Append(Math.Round(udtDefault.NumFWaistDarts, udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture))
            sb.Append(", BWaistDarts = ")
            sb.Append(Math.Round(udtDefault.NumBWaistDarts, udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture))
            sb.Append(", FDartPosition = ")
            sb.Append(Math.Round(udtDefault.FDartPosition, udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture))
            sb.Append(", BDartPosition = ")
            sb.Append(Math.Round(udtDefault.BDartPosition, udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture))
            sb.Append(", BTorsoDartPosition = ")
            sb.Append(Math.Round(udtDefault.BTorsoDartPosition, udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture))
            sb.Append(", HipDepth = ")
            sb.Append(Math.Round(udtDefault.HipDepth, udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture))
            sb.Append(", FChestLevel = ")
            sb.Append(Math.Round(udtDefault.FChestLevel, udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture))
            sb.Append(", FChestWidth = ")
            sb.Append(Math.Round(udtDefault.FChestWidth, udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture))
            sb.Append(", BChestLevel = ")
            sb.Append(Math.Round(udtDefault.BChestLevel, udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture))
            sb.Append(", BChestWidth = ")
            sb.Append(Math.Round(udtDefault.BChestWidth, udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture))
            sb.Append(", SSMove = ")
            ' PantHemMove is written here but not by UpdateTempFitDefaults, so the temp row keeps
            ' whatever PantHemMove it already has.
            sb.Append(Math.Round(udtDefault.SSMove, udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture))
            sb.Append(", PantHemMove = ")
            sb.Append(Math.Round(udtDefault.PantHemMove, udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture))
            sb.Append(", CfDrop = ")
            sb.Append(Math.Round(udtDefault.CfDrop, udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture))
            sb.Append(", CbDrop = ")
            sb.Append(Math.Round(udtDefault.CbDrop, udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture))
            sb.Append(", SsDrop = ")
            sb.Append(Math.Round(udtDefault.SsDrop, udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture))
            sb.Append(", FCrotchExt = ")
            sb.Append(Math.Round(udtDefault.FCrotchExt, udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture))
            sb.Append(", BCrotchExt = ")
            sb.Append(Math.Round(udtDefault.BCrotchExt, udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture))
            ' WildCut is the only SET value wrapped in single quotes and not rounded, so it is
            ' written as text. The closing quote is the first character of the next Append.
            sb.Append(", WildCut = '")
            sb.Append(udtDefault.WildCut)
            sb.Append("', LowWaist = ")
            sb.Append(Math.Round(udtDefault.LowWaist, udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture))
            sb.Append(", HipShape = ")
            sb.Append(Math.Round(udtDefault.HipShape, udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture))
            sb.Append(", FCrotchHeight = ")
            sb.Append(Math.Round(udtDefault.FCrotchHeight, udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture))
            sb.Append(", BCrotchHeight = ")
            sb.Append(Math.Round(udtDefault.BCrotchHeight, udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture))
            sb.Append(", FCrotchWidth = ")
            sb.Append(Math.Round(udtDefault.FCrotchWidth, udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture))
            sb.Append(", BCrotchWidth = ")
            sb.Append(Math.Round(udtDefault.BCrotchWidth, udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture))
            sb.Append(", FinLength = ")
            ' The Shell-prefixed udtDefault fields are written back to the unprefixed FinLength,
            ' KneeDepth, KneeWidth, PantLength, PantHemCir, SleeveLength and SleeveHemCir columns.
            sb.Append(Math.Round(udtDefault.ShellFinLength, udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture))
            sb.Append(", KneeDepth = ")
            sb.Append(Math.Round(udtDefault.ShellKneeDepth, udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture))
            sb.Append(", KneeWidth = ")
            sb.Append(Math.Round(udtDefault.ShellKneeWidth, udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture))
            sb.Append(", PantLength = ")
            sb.Append(Math.Round(udtDefault.ShellPantLength, udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture))
            sb.Append(", PantHemCir = ")
            sb.Append(Math.Round(udtDefault.ShellPantHemCir, udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture))
            sb.Append(", SleeveLength = ")
            sb.Append(Math.Round(udtDefault.ShellSleeveLength, udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture))
            sb.Append(", SleeveHemCir = ")
            sb.Append(Math.Round(udtDefault.ShellSleeveHemCir, udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture))
            ' Notes is bound as a parameter, so any text in FitNotes, including quotes, is passed
            ' as data and does not alter the SQL.
            sb.Append(", Notes = @Notes")
            ' The WHERE clause repeats the key used by CheckforFitDefaultsRecord and the insert,
            ' so the update reaches the row SaveFitDefaultsRecord just created. If duplicates
            ' exist, every matching row is updated.
            sb.Append(" WHERE ChartName = @ChartName")
            sb.Append(" AND GarmentType = ")
            sb.Append(udtDefault.GarmentType)
            sb.Append(" AND ProgramFlag = ")
            sb.Append(udtGlobal.ProgramFlag)
            SQLQuery = sb.ToString
            SQLCommand.CommandText = SQLQuery
            ' Appending "" turns a Nothing FitNotes into an empty string before it is bound.
            SQLCommand.Parameters.AddWithValue("@Notes", udtDefault.FitNotes & "")
            SQLCommand.Parameters.AddWithValue("@ChartName", udtMeas.ChartName & "")
            SQLCommand.ExecuteNonQuery()
        Catch ex As Exception
            Dim MethodName As String = MethodBase.GetCurrentMethod().Name()
            Call GeneralError(MethodName, ex)
        Finally
            LibSQLConnection.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Loads the shared 'Temp Defaults' row into udtDefault and then fills in values that still
    ''' hold zero from the current measurements. It is called by LoadFitDefaultsRecord after the
    ''' factory settings, so its non-null columns override factory values.
    ''' </summary>
    Friend Sub LoadTempFitDefaultsRecord()

        Dim SQLQuery As String
        Dim LibSQLConnection As New SqlCeConnection(gsLibStylesData)
        Dim LibSQLDataAdapter As SqlCeDataAdapter
        Dim LibQueryData As New DataTable
        Dim LibDataRow As DataRow

        Try
            ' The key is fixed: chart 'Temp Defaults', GarmentType 0 and the current ProgramFlag,
            ' matching SaveTempFitDefaults and UpdateTempFitDefaults.
            SQLQuery = "SELECT * FROM FitDefaults WHERE ChartName = 'Temp Defaults' AND " _
              & "GarmentType = 0 AND ProgramFlag = " & udtGlobal.ProgramFlag
            LibSQLDataAdapter = New SqlCeDataAdapter(SQLQuery, LibSQLConnection)
            LibSQLDataAdapter.Fill(LibQueryData)
            ' With no temp row nothing is read, but the zero checks and the LowWaist assignment
            ' after End If still run, so the computed values are applied in both cases.
            If LibQueryData.Rows.Count = 0 Then
            Else
                LibDataRow = LibQueryData.Rows(0)
                ' The same DBNull guard is used as in LoadFitDefaultsRecord. The FWaistDarts,
                ' BWaistDarts, PantHemMove and Notes columns are not read here, so those
                ' udtDefault fields keep their earlier values.
                If Not DBNull.Value.Equals(LibDataRow("ChestEase")) Then
                    udtDefault.ChestEase = LibDataRow("ChestEase")
                End If
                If Not DBNull.Value.Equals(LibDataRow("WaistEase")) Then
                    udtDefault.WaistEase = LibDataRow("WaistEase")
                End If
                If Not DBNull.Value.Equals(LibDataRow("HipEase")) Then
                    udtDefault.HipEase = LibDataRow("HipEase")
                End If
                If Not DBNull.Value.Equals(LibDataRow("CrotchEase")) Then
                    udtDefault.CrotchEase = LibDataRow("CrotchEase")
                End If
                If Not DBNull.Value.Equals(LibDataRow("SideArmPoint")) Then
                    udtDefault.SideArmPoint = LibDataRow("SideArmPoint")
                End If
                If Not DBNull.Value.Equals(LibDataRow("SideWaistPoint")) Then
                    udtDefault.SideWaistPoint = LibDataRow("SideWaistPoint")
                End If
                If Not DBNull.Value.Equals(LibDataRow("SideHipPoint")) Then
                    udtDefault.SideHipPoint = LibDataRow("SideHipPoint")
                End If
                If Not DBNull.Value.Equals(LibDataRow("ArmHoleDepth")) Then
                    udtDefault.ArmDrop = LibDataRow("ArmholeDepth")
                End If
                If Not DBNull.Value.Equals(LibDataRow("TummyAdj")) Then
                    udtDefault.TummyAdj = LibDataRow("TummyAdj")
                End If
                If Not DBNull.Value.Equals(LibDataRow("ShoulderHeight")) Then
                    udtDefault.ShoulderHeight = LibDataRow("ShoulderHeight")
                End If
                If Not DBNull.Value.Equals(LibDataRow("ShoulderPoint")) Then
                    udtDefault.ShoulderPoint = LibDataRow("ShoulderPoint")
                End If
                If Not DBNull.Value.Equals(LibDataRow("FNeckDepth")) Then
                    udtDefault.FNeckDepth = LibDataRow("FNeckDepth")
                End If
                If Not DBNull.Value.Equals(LibDataRow("BNeckDepth")) Then
                    udtDefault.BNeckDepth = LibDataRow("BNeckDepth")
                End If
                ' NeckPoint and ShoulderPoint are loaded but not split into front and back values
                ' here. That derivation happens only after a chart row is read in
                ' LoadFitDefaultsRecord.
                If Not DBNull.Value.Equals(LibDataRow("NeckPoint")) Then
                    udtDefault.NeckPoint = LibDataRow("NeckPoint")
                End If
                If Not DBNull.Value.Equals(LibDataRow("NeckWidth")) Then
                    udtDefault.NeckWidth = LibDataRow("NeckWidth")
                End If
                If Not DBNull.Value.Equals(LibDataRow("NeckSplit")) Then
                    udtDefault.NeckSplit = LibDataRow("NeckSplit")
                End If
                If Not DBNull.Value.Equals(LibDataRow("FLDart")) Then
                    udtDefault.LFDartLength = LibDataRow("FLDart")
                End If
                If Not DBNull.Value.Equals(LibDataRow("BLDart")) Then
                    udtDefault.LBDartLength = LibDataRow("BLDart")
                End If
                If Not DBNull.Value.Equals(LibDataRow("FUDart")) Then
                    udtDefault.UFDartLength = LibDataRow("FUDart")
                End If
                If Not DBNull.Value.Equals(LibDataRow("BUDart")) Then
                    udtDefault.UBDartLength = LibDataRow("BUDart")
                End If
                If Not DBNull.Value.Equals(LibDataRow("BShoulderDart")) Then
                    udtDefault.BShoulderDartLength = LibDataRow("BShoulderDart")
                End If
                If Not DBNull.Value.Equals(LibDataRow("DartOverride")) Then
                    udtDefault.DartOverride = LibDataRow("DartOverride")
                End If
                If Not DBNull.Value.Equals(LibDataRow("ShldBust")) Then
                    udtDefault.ShldBust = LibDataRow("ShldBust")
                End If
                If Not DBNull.Value.Equals(LibDataRow("BustApex")) Then
                    udtDefault.BustApex = LibDataRow("BustApex")
                End If
                If Not DBNull.Value.Equals(LibDataRow("FTorsoDarts")) Then
                    udtDefault.NumFTorsoDarts = LibDataRow("FTorsoDarts")
                End If
                If Not DBNull.Value.Equals(LibDataRow("BTorsoDarts")) Then
                    udtDefault.NumBTorsoDarts = LibDataRow("BTorsoDarts")
                End If
                If Not DBNull.Value.Equals(LibDataRow("FChestLevel")) Then
                    udtDefault.FChestLevel = LibDataRow("FChestLevel")
                End If
                If Not DBNull.Value.Equals(LibDataRow("FChestWidth")) Then
                    udtDefault.FChestWidth = LibDataRow("FChestWidth")
                End If
                If Not DBNull.Value.Equals(LibDataRow("BChestLevel")) Then
                    udtDefault.BChestLevel = LibDataRow("BChestLevel")
                End If
                If Not DBNull.Value.Equals(LibDataRow("BChestWidth")) Then
                    udtDefault.BChestWidth = LibDataRow("BChestWidth")
                End If
                If Not DBNull.Value.Equals(LibDataRow("FDartPosition")) Then
                    udtDefault.FDartPosition = LibDataRow("FDartPosition")
                End If
                If Not DBNull.Value.Equals(LibDataRow("BDartPosition")) Then
                    udtDefault.BDartPosition = LibDataRow("BDartPosition")
                End If
                If Not DBNull.Value.Equals(LibDataRow("BTorsoDartPosition")) Then
                    udtDefault.BTorsoDartPosition = LibDataRow("BTorsoDartPosition")
                End If
                If Not DBNull.Value.Equals(LibDataRow("SSMove")) Then
                    udtDefault.SSMove = LibDataRow("SsMove")
                End If
                If Not DBNull.Value.Equals(LibDataRow("CfDrop")) Then
                    udtDefault.CfDrop = LibDataRow("CfDrop")
                End If
                If Not DBNull.Value.Equals(LibDataRow("CbDrop")) Then
                    udtDefault.CbDrop = LibDataRow("CbDrop")
                End If
                If Not DBNull.Value.Equals(LibDataRow("SsDrop")) Then
                    udtDefault.SsDrop = LibDataRow("SsDrop")
                End If
                If Not DBNull.Value.Equals(LibDataRow("FCrotchExt")) Then
                    udtDefault.FCrotchExt = LibDataRow("FCrotchExt")
                End If
                If Not DBNull.Value.Equals(LibDataRow("BCrotchExt")) Then
                    udtDefault.BCrotchExt = LibDataRow("BCrotchExt")
                End If
                If Not DBNull.Value.Equals(LibDataRow("WildCut")) Then
                    udtDefault.WildCut = LibDataRow("WildCut")
                End If
                ' LowWaist is read from the row, but the statement after End If replaces it with
                ' udtMeas.WaistCir, so the stored value never survives this routine.
                If Not DBNull.Value.Equals(LibDataRow("LowWaist")) Then
                    udtDefault.LowWaist = LibDataRow("LowWaist")
                End If
                If Not DBNull.Value.Equals(LibDataRow("HipShape")) Then
                    udtDefault.HipShape = LibDataRow("HipShape")
                End If
                If Not DBNull.Value.Equals(LibDataRow("HipDepth")) Then
                    udtDefault.HipDepth = LibDataRow("HipDepth")
                End If
                If Not DBNull.Value.Equals(LibDataRow("FCrotchHeight")) Then
                    udtDefault.FCrotchHeight = LibDataRow("FCrotchHeight")
                End If
                If Not DBNull.Value.Equals(LibDataRow("BCrotchHeight")) Then
                    udtDefault.BCrotchHeight = LibDataRow("BCrotchHeight")
                End If
                If Not DBNull.Value.Equals(LibDataRow("FCrotchWidth")) Then
                    udtDefault.FCrotchWidth = LibDataRow("FCrotchWidth")
                End If
                If Not DBNull.Value.Equals(LibDataRow("BCrotchWidth")) Then
                    udtDefault.BCrotchWidth = LibDataRow("BCrotchWidth")
                End If
                If Not DBNull.Value.Equals(LibDataRow("FinLength")) Then
                    udtDefault.ShellFinLength = LibDataRow("FinLength")
                End If
                If Not DBNull.Value.Equals(LibDataRow("SleeveLength")) Then
                    udtDefault.ShellSleeveLength = LibDataRow("SleeveLength")
                End If
                If Not DBNull.Value.Equals(LibDataRow("SleeveHemCir")) Then
                    udtDefault.ShellSleeveHemCir = LibDataRow("SleeveHemCir")
                End If
                If Not DBNull.Value.Equals(LibDataRow("KneeDepth")) Then
                    udtDefault.ShellKneeDepth = LibDataRow("KneeDepth")
                End If
                If Not DBNull.Value.Equals(LibDataRow("KneeWidth")) Then
                    udtDefault.ShellKneeWidth = LibDataRow("KneeWidth")
                End If
                If Not DBNull.Value.Equals(LibDataRow("PantLength")) Then
                    udtDefault.ShellPantLength = LibDataRow("PantLength")
                End If
                If Not DBNull.Value.Equals(LibDataRow("PantHemCir")) Then
                    udtDefault.ShellPantHemCir = LibDataRow("PantHemCir")
                End If
            End If
            ' A zero ShldBust is replaced with two thirds of udtMeas.Cf plus 2, passed through
            ' RoundQtr. For example, Cf 15 gives 15 / 3 * 2 + 2 = 12, so RoundQtr(12) is stored.
            ' Division and multiplication run left to right, giving (Cf / 3) * 2.
            If udtDefault.ShldBust = 0 Then
                udtDefault.ShldBust = RoundQtr((udtMeas.Cf / 3 * 2) + 2)
            End If
            ' A zero BustApex is replaced with a quarter of udtMeas.FWidth, passed through
            ' RoundQtr. For example, FWidth 14 gives 3.5, so RoundQtr(3.5) is stored.
            If udtDefault.BustApex = 0 Then
                udtDefault.BustApex = RoundQtr(udtMeas.FWidth / 4)
            End If
            ' This assignment is unconditional: LowWaist always ends up equal to the measured
            ' waist circumference, whatever the row or the factory settings held.
            udtDefault.LowWaist = udtMeas.WaistCir
            ' Globals are refreshed here with factory, temp and computed values.
            ' LoadFitDefaultsRecord calls SetNewFitDefaultsGlobals again after applying the chart
            ' row, so the later call sees the final values.
            If Not gbLoadStyle Then
                Call SetNewFitDefaultsGlobals()
            End If
        Catch ex As Exception
            Dim MethodName As String = MethodBase.GetCurrentMethod().Name()
            Call GeneralError(MethodName, ex)
        Finally
            LibQueryData.Dispose()
            LibSQLConnection.Dispose()
        End Try

    End Sub

    ''' <summary>
    ''' Creates the 'Temp Defaults' row for the current ProgramFlag and then writes udtDefault into
    ''' it through UpdateTempFitDefaults. CheckforTempFitDefaultsRecord can tell a caller whether
    ''' the row already exists.
    ''' </summary>
    Friend Sub SaveTempFitDefaults()

        Dim SQLQuery As String
        Dim LibSQLConnection As New SqlCeConnection(gsLibStylesData)
        Dim SQLCommand As New SqlCeCommand

        Try
            SQLCommand.Connection = LibSQLConnection
            LibSQLConnection.Open()
            ' All three key values are literals or numbers in the SQL text, so this insert needs
            ' no parameters.
            SQLQuery = "INSERT INTO FitDefaults(ChartName, GarmentType, ProgramFlag) " _
                & "VALUES ('" & "Temp Defaults" & "', 0, " & udtGlobal.ProgramFlag & ")"
            SQLCommand.CommandText = SQLQuery
            SQLCommand.ExecuteNonQuery()
        Catch ex As Exception
            Dim MethodName As String = MethodBase.GetCurrentMethod().Name()
            Call GeneralError(MethodName, ex)
        Finally
            ' The connection is closed before the update, which opens its own.
            LibSQLConnection.Close()
        End Try
        ' As in SaveFitDefaultsRecord, this call sits outside the Try block and runs even if the
        ' insert threw, so an existing temp row is still updated.
        Call UpdateTempFitDefaults()

    End Sub

    ''' <summary>
    ''' Writes udtDefault into the 'Temp Defaults' row for GarmentType 0 and the current
    ''' ProgramFlag. It covers the columns UpdateFitDefaultsRecord writes except PantHemMove, with
    ''' each number rounded to RoundUnits decimals and formatted in the invariant culture.
    ''' </summary>
    Friend Sub UpdateTempFitDefaults()

        Dim SQLQuery As String
        Dim LibSQLConnection As New SqlCeConnection(gsLibStylesData)
        Dim SQLCommand As New SqlCeCommand

        Try
            SQLCommand.Connection = LibSQLConnection
            LibSQLConnection.Open()
            Dim sb As New StringBuilder("UPDATE FitDefaults SET ChestEase = ")
            sb.Append(Math.Round(udtDefault.ChestEase, udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture))
            sb.Append(", WaistEase = ")
            sb.Append(Math.Round(udtDefault.WaistEase, udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture))
            sb.Append(", HipEase = ")
            sb.Append(Math.Round(udtDefault.HipEase, udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture))
            sb.Append(", CrotchEase = ")
            sb.Append(Math.Round(udtDefault.CrotchEase, udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture))
            sb.Append(", SideArmPoint = ")
            sb.Append(Math.Round(udtDefault.SideArmPoint, udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture))
            sb.Append(", SideWaistPoint = ")
            sb.Append(Math.Round(udtDefault.SideWaistPoint, udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture))
            sb.Append(", SideHipPoint = ")
            sb.Append(Math.Round(udtDefault.SideHipPoint, udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture))
            ' The column order differs from UpdateFitDefaultsRecord, for example ArmHoleDepth
            ' before TummyAdj here. Order in a SET list does not affect the result.
            sb.Append(", ArmHoleDepth = ")
            sb.Append(Math.Round(udtDefault.ArmDrop, udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture))
            sb.Append(", TummyAdj = ")
            sb.Append(Math.Round(udtDefault.TummyAdj, udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture))
            sb.Append(", ShoulderHeight = ")
            sb.Append(Math.Round(udtDefault.ShoulderHeight, udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture))
            sb.Append(", ShoulderPoint = ")
            sb.Append(Math.Round(udtDefault.ShoulderPoint, udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture))
            sb.Append(", FNeckDepth = ")
            sb.Append(Math.Round(udtDefault.FNeckDepth, udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture))
            sb.Append(", BNeckDepth = ")
            sb.Append(Math.Round(udtDefault.BNeckDepth, udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture))
            sb.Append(", NeckPoint = ")
            sb.Append(Math.Round(udtDefault.NeckPoint, udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture))
            ' NeckSplit is taken from udtSetting.NeckSplit, while every other numeric column here
            ' comes from udtDefault. Whatever udtSetting holds at call time is what the temp row
            ' stores.
            sb.Append(", NeckSplit = ")
            sb.Append(Math.Round(udtSetting.NeckSplit, udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture))
            sb.Append(", NeckWidth = ")
            sb.Append(Math.Round(udtDefault.NeckWidth, udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture))
            sb.Append(", FLDart = ")
            sb.Append(Math.Round(udtDefault.LFDartLength, udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture))
            sb.Append(", BLDart = ")
            sb.Append(Math.Round(udtDefault.LBDartLength, udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture))
            sb.Append(", FUDart = ")
            sb.Append(Math.Round(udtDefault.UFDartLength, udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture))
            sb.Append(", BUDart = ")
            sb.Append(Math.Round(udtDefault.UBDartLength, udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture))
            sb.Append(", BShoulderDart = ")
            sb.Append(Math.Round(udtDefault.BShoulderDartLength, udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture))
            sb.Append(", DartOverride = ")
            sb.Append(Math.Round(udtDefault.DartOverride, udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture))
            sb.Append(", ShldBust = ")
            sb.Append(Math.Round(udtDefault.ShldBust, udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture))
            sb.Append(", BustApex = ")
            sb.Append(Math.Round(udtDefault.BustApex, udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture))
            sb.Append(", FTorsoDarts = ")
            sb.Append(Math.Round(udtDefault.NumFTorsoDarts, udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture))
            sb.Append(", BTorsoDarts = ")
            sb.Append(Math.Round(udtDefault.NumBTorsoDarts, udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture))
            ' The waist-dart counts are saved here even though LoadTempFitDefaultsRecord does not
            ' read them back.
            sb.Append(", FWaistDarts = ")
            sb.Append(Math.Round(udtDefault.NumFWaistDarts, udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture))
            sb.Append(", BWaistDarts = ")
            sb.Append(Math.Round(udtDefault.NumBWaistDarts, udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture))
            sb.Append(", FDartPosition = ")
            sb.Append(Math.Round(udtDefault.FDartPosition, udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture))
            sb.Append(", BDartPosition = ")
            sb.Append(Math.Round(udtDefault.BDartPosition, udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture))
            sb.Append(", BTorsoDartPosition = ")
            sb.Append(Math.Round(udtDefault.BTorsoDartPosition, udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture))
            sb.Append(", SSMove = ")
            sb.Append(Math.Round(udtDefault.SSMove, udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture))
            sb.Append(", CfDrop = ")
            sb.Append(Math.Round(udtDefault.CfDrop, udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture))
            sb.Append(", CbDrop = ")
            sb.Append(Math.Round(udtDefault.CbDrop, udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture))
            sb.Append(", SsDrop = ")
            sb.Append(Math.Round(udtDefault.SsDrop, udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture))
            sb.Append(", FCrotchExt = ")
            sb.Append(Math.Round(udtDefault.FCrotchExt, udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture))
            sb.Append(", BCrotchExt = ")
            sb.Append(Math.Round(udtDefault.BCrotchExt, udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture))
            ' WildCut is again written as a quoted, unrounded text literal, and the closing quote
            ' begins the next Append.
            sb.Append(", WildCut = '")
            sb.Append(udtDefault.WildCut)
            sb.Append("', HipShape = ")
            sb.Append(Math.Round(udtDefault.HipShape, udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture))
            ' The LowWaist saved here is the udtMeas.WaistCir value that LoadTempFitDefaultsRecord
            ' assigned, unless something changed udtDefault.LowWaist after that load.
            sb.Append(", LowWaist = ")
            sb.Append(Math.Round(udtDefault.LowWaist, udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture))
            sb.Append(", HipDepth = ")
            sb.Append(Math.Round(udtDefault.HipDepth, udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture))
            sb.Append(", FChestLevel = ")
            sb.Append(Math.Round(udtDefault.FChestLevel, udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture))
            sb.Append(", FChestWidth = ")
            sb.Append(Math.Round(udtDefault.FChestWidth, udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture))
            sb.Append(", BChestLevel = ")
            sb.Append(Math.Round(udtDefault.BChestLevel, udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture))
            sb.Append(", BChestWidth = ")
            sb.Append(Math.Round(udtDefault.BChestWidth, udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture))
            sb.Append(", FCrotchHeight = ")
            sb.Append(Math.Round(udtDefault.FCrotchHeight, udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture))
            sb.Append(", BCrotchHeight = ")
            sb.Append(Math.Round(udtDefault.BCrotchHeight, udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture))
            sb.Append(", FCrotchWidth = ")
            sb.Append(Math.Round(udtDefault.FCrotchWidth, udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture))
            sb.Append(", BCrotchWidth = ")
            sb.Append(Math.Round(udtDefault.BCrotchWidth, udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture))
            sb.Append(", FinLength = ")
            sb.Append(Math.Round(udtDefault.ShellFinLength, udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture))
            sb.Append(", KneeDepth = ")
            sb.Append(Math.Round(udtDefault.ShellKneeDepth, udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture))
            sb.Append(", KneeWidth = ")
            sb.Append(Math.Round(udtDefault.ShellKneeWidth, udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture))
            sb.Append(", PantLength = ")
            sb.Append(Math.Round(udtDefault.ShellPantLength, udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture))
            sb.Append(", PantHemCir = ")
            sb.Append(Math.Round(udtDefault.ShellPantHemCir, udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture))
            sb.Append(", SleeveLength = ")
            sb.Append(Math.Round(udtDefault.ShellSleeveLength, udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture))
            sb.Append(", SleeveHemCir = ")
            sb.Append(Math.Round(udtDefault.ShellSleeveHemCir, udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture))
            ' Notes is stored from FitNotes, although LoadTempFitDefaultsRecord does not read the
            ' Notes column back.
            sb.Append(", Notes = @Notes")
            ' The WHERE clause builds the fixed 'Temp Defaults' key as literal text, and only
            ' Notes is a parameter in this statement.
            sb.Append(" WHERE ChartName = '")
            sb.Append("Temp Defaults")
            sb.Append("' AND GarmentType = 0 AND ProgramFlag = ")
            sb.Append(udtGlobal.ProgramFlag)
            SQLQuery = sb.ToString
            SQLCommand.CommandText = SQLQuery
            SQLCommand.Parameters.AddWithValue("@Notes", udtDefault.FitNotes & "")
            SQLCommand.ExecuteNonQuery()
        Catch ex As Exception
            Dim MethodName As String = MethodBase.GetCurrentMethod().Name()
            Call GeneralError(MethodName, ex)
        Finally
            LibSQLConnection.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Removes the chart row keyed by udtMeas.ChartName, udtDefault.GarmentType and ProgramFlag.
    ''' Every matching row is deleted, and none is an error.
    ''' </summary>
    Friend Sub DeleteFitDefaultsRecord()

        Dim SQLQuery As String
        Dim LibSQLConnection As New SqlCeConnection(gsLibStylesData)
        Dim SQLCommand As New SqlCeCommand

        Try
            SQLCommand.Connection = LibSQLConnection
            LibSQLConnection.Open()
            ' The key matches CheckforFitDefaultsRecord and SaveFitDefaultsRecord, so a row
            ' created by Save is the one removed here, provided udtDefault.GarmentType has not
            ' changed in between.
            SQLQuery = "DELETE FROM FitDefaults WHERE ChartName = @ChartName" _
              & " AND GarmentType = " & udtDefault.GarmentType & " AND ProgramFlag = " & udtGlobal.ProgramFlag
            SQLCommand.CommandText = SQLQuery
            SQLCommand.Parameters.AddWithValue("@ChartName", udtMeas.ChartName & "")
            SQLCommand.ExecuteNonQuery()
        Catch ex As Exception
            Dim MethodName As String = MethodBase.GetCurrentMethod().Name()
            Call GeneralError(MethodName, ex)
        Finally
            ' Disposing also closes the connection opened above, whether or not the delete
            ' succeeded.
            LibSQLConnection.Dispose()
        End Try

    End Sub

    ''' <summary>
    ''' Removes the 'Temp Defaults' row for GarmentType 0 and the current ProgramFlag, leaving temp
    ''' rows of other program flags and all chart rows in place.
    ''' </summary>
    Friend Sub DeleteTempFitDefaultsRecord()

        Dim SQLQuery As String
        Dim LibSQLConnection As New SqlCeConnection(gsLibStylesData)
        Dim SQLCommand As New SqlCeCommand

        Try
            SQLCommand.Connection = LibSQLConnection
            LibSQLConnection.Open()
            ' All key values are literals or numbers, so this statement needs no parameters.
            ' ExecuteNonQuery raises no error when nothing matches.
            SQLQuery = "DELETE FROM FitDefaults WHERE ChartName = 'Temp Defaults' AND GarmentType = 0" _
              & " AND ProgramFlag = " & udtGlobal.ProgramFlag
            SQLCommand.CommandText = SQLQuery
            SQLCommand.ExecuteNonQuery()
        Catch ex As Exception
            Dim MethodName As String = MethodBase.GetCurrentMethod().Name()
            Call GeneralError(MethodName, ex)
        Finally
            LibSQLConnection.Dispose()
        End Try

    End Sub

End Module
