' Reads, writes and deletes rows of the FitDefaults table in the SQL Server Compact database named
' by gsLibStylesData, copying values between those rows and the shared udtDefault and udtShell
' structures. A row is found by chart name, garment type and udtGlobal.ProgramFlag. A scratch row
' under the fixed chart name 'Temp Defaults' with garment type 0 holds a temporary set. Loading
' stacks layers: unless a style is being loaded, factory settings come first, then the temp row,
' then the chart's own row, and each layer overwrites only columns that are not NULL. Saving
' inserts a row holding only its key columns and then runs an update that writes every setting.
' Each method opens its own connection and hands exceptions to GeneralError without rethrowing
' them.
Imports System.Data.SqlServerCe
Imports System.Globalization

''' <summary>
''' The module has no fields of its own; every method reads and writes the globals udtDefault,
''' udtShell, udtMeas, udtGlobal, udtSetting and udtStyle, so callers must set udtMeas.ChartName and
''' udtDefault.GarmentType before calling the methods that use them.
''' </summary>
Module modFitDefaultsDBRecords

    ''' <summary>
    ''' Returns True when at least one row matches udtMeas.ChartName, udtDefault.GarmentType and
    ''' udtGlobal.ProgramFlag. Callers can use the result to choose between SaveFitDefaultsRecord,
    ''' which inserts a row and then updates it, and UpdateFitDefaultsRecord, which only changes an
    ''' existing row.
    ''' </summary>
    Friend Function CheckforFitDefaultsRecord() As Boolean

        Dim DBConnection As New SqlCeConnection(gsLibStylesData)
        Dim sSQL As String
        Dim dt As New DataTable

        ' The result starts as False, so an exception returns False just as an empty result does,
        ' and a caller cannot tell "no row" from "query failed".
        CheckforFitDefaultsRecord = False

        Try

            ' Only the chart name is passed as a parameter; the garment type and program flag are
            ' written into the SQL text as numbers.
            sSQL = "SELECT * FROM FitDefaults WHERE ChartName = @ChartName AND GarmentType = " & udtDefault.GarmentType & " AND ProgramFlag = " & udtGlobal.ProgramFlag
            Dim da As New SqlCeDataAdapter(sSQL, DBConnection)
            ' If() turns a chart name of Nothing into an empty string, so the query matches rows
            ' stored with an empty name instead of comparing against NULL, which would match no
            ' row.
            da.SelectCommand.Parameters.AddWithValue("@ChartName", If(udtMeas.ChartName, String.Empty))
            ' Fill opens the closed connection itself and closes it when it finishes, so this
            ' query needs no explicit Open. Only the row count is used afterwards.
            da.Fill(dt)

            ' No Defaults
            If dt.Rows.Count = 0 Then
                CheckforFitDefaultsRecord = False
            Else
                CheckforFitDefaultsRecord = True
            End If

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        Finally
            dt.Dispose()
        End Try

    End Function

    ''' <summary>
    ''' Looks only for the scratch row: its key is the literal chart name 'Temp Defaults' with
    ''' garment type 0 and the current program flag, so udtMeas.ChartName and udtDefault.GarmentType
    ''' play no part here.
    ''' </summary>
    Friend Function CheckforTempFitDefaultsRecord() As Boolean

        Dim DBConnection As New SqlCeConnection(gsLibStylesData)
        Dim sSQL As String
        Dim dt As New DataTable

        CheckforTempFitDefaultsRecord = False

        Try
            sSQL = "SELECT * FROM FitDefaults WHERE ChartName = 'Temp Defaults' AND GarmentType = 0  AND ProgramFlag = " & udtGlobal.ProgramFlag
            Dim da As New SqlCeDataAdapter(sSQL, DBConnection)
            da.Fill(dt)

            ' No Defaults
            If dt.Rows.Count = 0 Then
                CheckforTempFitDefaultsRecord = False
            Else
                CheckforTempFitDefaultsRecord = True
            End If

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        Finally
            dt.Dispose()
        End Try

    End Function
    ''' <summary>
    ''' Fills udtDefault for the current chart and the given garment type, then applies the
    ''' garment-specific overrides and splits the neck point. Unless gbLoadStyle is set, the values
    ''' are built in layers. For example, factory ChestEase 2, a temp row with ChestEase 3 and a
    ''' chart row whose ChestEase is NULL end at 3. A non-null chart value of 4 would end at 4.
    ''' </summary>
    Friend Sub LoadFitDefaultsRecord(ByVal iGarmentType As Integer)
        ' iGarmentType 0 = Pattern Base GarmentType
        ' ============   1 = Shell Base GarmentType

        If Not gbLoadStyle Then
            LoadFactoryFitDefaultSettings()
            ' The order matters: the temp row has to overlay the factory values, and the chart row
            ' below has to overlay both.
            LoadTempFitDefaultsRecord()
        End If

        Dim DBConnection As New SqlCeConnection(gsLibStylesData)
        Dim sSQL As String
        Dim DR As DataRow
        Dim dt As New DataTable

        Try
            ' Unlike the check, save, update and delete methods, this query takes its garment type
            ' from the iGarmentType parameter rather than from udtDefault.GarmentType.
            sSQL = "SELECT * FROM FitDefaults WHERE ChartName = @ChartName AND GarmentType = " & iGarmentType & " AND ProgramFlag = " & udtGlobal.ProgramFlag
            Dim da As New SqlCeDataAdapter(sSQL, DBConnection)
            da.SelectCommand.Parameters.AddWithValue("@ChartName", If(udtMeas.ChartName, String.Empty))
            da.Fill(dt)

            ' With no row, udtDefault keeps its earlier layers. The garment overrides and the neck
            ' split still run, because they sit outside this If.
            If Not dt.Rows.Count = 0 Then
                ' Get Defaults
                DR = dt.Rows(0)

                ' Every assignment in this block follows one pattern: a NULL column is skipped, so
                ' the earlier layer's value survives. A non-null value is converted implicitly to
                ' the field's type. If one conversion throws, control jumps to the Catch, so
                ' fields above keep their new values and fields below keep their old ones.
                If Not System.DBNull.Value.Equals(DR("ChestEase")) Then udtDefault.ChestEase = DR("ChestEase")
                If Not System.DBNull.Value.Equals(DR("WaistEase")) Then udtDefault.WaistEase = DR("WaistEase")
                If Not System.DBNull.Value.Equals(DR("HipEase")) Then udtDefault.HipEase = DR("HipEase")
                If Not System.DBNull.Value.Equals(DR("CrotchEase")) Then udtDefault.CrotchEase = DR("CrotchEase")
                If Not System.DBNull.Value.Equals(DR("ZeroEase")) Then udtDefault.ZeroEase = DR("ZeroEase")
                If Not System.DBNull.Value.Equals(DR("SideArmPoint")) Then udtDefault.SideArmPoint = DR("SideArmPoint")
                ' Column and field names differ in several places. ArmHoleDepth feeds ArmDrop, the
                ' FLDart/BLDart/FUDart/BUDart columns feed
                ' LFDartLength/LBDartLength/UFDartLength/UBDartLength, and the torso and waist
                ' dart columns feed the Num-prefixed count fields.
                If Not System.DBNull.Value.Equals(DR("ArmHoleDepth")) Then udtDefault.ArmDrop = DR("ArmholeDepth")
                If Not System.DBNull.Value.Equals(DR("ShoulderHeight")) Then udtDefault.ShoulderHeight = DR("ShoulderHeight")
                If Not System.DBNull.Value.Equals(DR("FNeckDepth")) Then udtDefault.FNeckDepth = DR("FNeckDepth")
                If Not System.DBNull.Value.Equals(DR("BNeckDepth")) Then udtDefault.BNeckDepth = DR("BNeckDepth")
                If Not System.DBNull.Value.Equals(DR("NeckPoint")) Then udtDefault.NeckPoint = DR("NeckPoint")
                If Not System.DBNull.Value.Equals(DR("NeckWidth")) Then udtDefault.NeckWidth = DR("NeckWidth")
                If Not System.DBNull.Value.Equals(DR("FLDart")) Then udtDefault.LFDartLength = DR("FLDart")
                If Not System.DBNull.Value.Equals(DR("BLDart")) Then udtDefault.LBDartLength = DR("BLDart")
                If Not System.DBNull.Value.Equals(DR("FUDart")) Then udtDefault.UFDartLength = DR("FUDart")
                If Not System.DBNull.Value.Equals(DR("BUDart")) Then udtDefault.UBDartLength = DR("BUDart")
                If Not System.DBNull.Value.Equals(DR("FTorsoDarts")) Then udtDefault.NumFTorsoDarts = DR("FTorsoDarts")
                If Not System.DBNull.Value.Equals(DR("BTorsoDarts")) Then udtDefault.NumBTorsoDarts = DR("BTorsoDarts")
                If Not System.DBNull.Value.Equals(DR("FWaistDarts")) Then udtDefault.NumFWaistDarts = DR("FWaistDarts")
                If Not System.DBNull.Value.Equals(DR("BWaistDarts")) Then udtDefault.NumBWaistDarts = DR("BWaistDarts")
                If Not System.DBNull.Value.Equals(DR("FDartPosition")) Then udtDefault.FDartPosition = DR("FDartPosition")
                If Not System.DBNull.Value.Equals(DR("BDartPosition")) Then udtDefault.BDartPosition = DR("BDartPosition")
                If Not System.DBNull.Value.Equals(DR("FTorsoDartPosition")) Then udtDefault.FTorsoDartPosition = DR("FTorsoDartPosition")
                If Not System.DBNull.Value.Equals(DR("BTorsoDartPosition")) Then udtDefault.BTorsoDartPosition = DR("BTorsoDartPosition")
                If Not System.DBNull.Value.Equals(DR("SSMove")) Then udtDefault.SSMove = DR("SsMove")
                If Not System.DBNull.Value.Equals(DR("CfDrop")) Then udtDefault.CfDrop = DR("CfDrop")
                If Not System.DBNull.Value.Equals(DR("CbDrop")) Then udtDefault.CbDrop = DR("CbDrop")
                If Not System.DBNull.Value.Equals(DR("SsDrop")) Then udtDefault.SsDrop = DR("SsDrop")
                If Not System.DBNull.Value.Equals(DR("FCrotchExt")) Then udtDefault.FCrotchExt = DR("FCrotchExt")
                If Not System.DBNull.Value.Equals(DR("BCrotchExt")) Then udtDefault.BCrotchExt = DR("BCrotchExt")
                If Not System.DBNull.Value.Equals(DR("WildCut")) Then udtDefault.WildCut = DR("WildCut")
                If Not System.DBNull.Value.Equals(DR("LowWaist")) Then udtDefault.LowWaist = DR("LowWaist")
                If Not System.DBNull.Value.Equals(DR("HipShape")) Then udtDefault.HipShape = DR("HipShape")
                If Not System.DBNull.Value.Equals(DR("HipDepth")) Then udtDefault.HipDepth = DR("HipDepth")
                If Not System.DBNull.Value.Equals(DR("FChestLevel")) Then udtDefault.FChestLevel = DR("FChestLevel")
                If Not System.DBNull.Value.Equals(DR("FChestWidth")) Then udtDefault.FChestWidth = DR("FChestWidth")
                If Not System.DBNull.Value.Equals(DR("BChestLevel")) Then udtDefault.BChestLevel = DR("BChestLevel")
                If Not System.DBNull.Value.Equals(DR("BChestWidth")) Then udtDefault.BChestWidth = DR("BChestWidth")
                If Not System.DBNull.Value.Equals(DR("FCrotchHeight")) Then udtDefault.FCrotchHeight = DR("FCrotchHeight")
                If Not System.DBNull.Value.Equals(DR("BCrotchHeight")) Then udtDefault.BCrotchHeight = DR("BCrotchHeight")
                If Not System.DBNull.Value.Equals(DR("FCrotchWidth")) Then udtDefault.FCrotchWidth = DR("FCrotchWidth")
                If Not System.DBNull.Value.Equals(DR("BCrotchWidth")) Then udtDefault.BCrotchWidth = DR("BCrotchWidth")
                ' The Shell-prefixed fields of udtDefault come from the unprefixed columns
                ' FinLength, SleeveLength, SleeveHemCir, KneeDepth, KneeWidth, PantLength and
                ' PantHemCir. The update methods write them back to those same columns.
                If Not System.DBNull.Value.Equals(DR("FinLength")) Then udtDefault.ShellFinLength = DR("FinLength")
                If Not System.DBNull.Value.Equals(DR("SleeveLength")) Then udtDefault.ShellSleeveLength = DR("SleeveLength")
                If Not System.DBNull.Value.Equals(DR("SleeveHemCir")) Then udtDefault.ShellSleeveHemCir = DR("SleeveHemCir")
                If Not System.DBNull.Value.Equals(DR("KneeDepth")) Then udtDefault.ShellKneeDepth = DR("KneeDepth")
                If Not System.DBNull.Value.Equals(DR("KneeWidth")) Then udtDefault.ShellKneeWidth = DR("KneeWidth")
                If Not System.DBNull.Value.Equals(DR("PantLength")) Then udtDefault.ShellPantLength = DR("PantLength")
                ' CInt rounds to the nearest whole number and sends halves to the even neighbour,
                ' so a stored 40.5 loads as 40 and 41.5 loads as 42. Any fraction saved for this
                ' column is lost on reload.
                If Not System.DBNull.Value.Equals(DR("PantHemCir")) Then udtDefault.ShellPantHemCir = CInt(DR("PantHemCir"))

                ' With a NULL Notes column, FitNotes keeps its earlier value, which may be the
                ' temp row's note.
                If Not System.DBNull.Value.Equals(DR("Notes")) Then udtDefault.FitNotes = DR("Notes")
            End If

            ' This override tests the global giGarmentType, not the iGarmentType parameter. It
            ' runs whether or not a row was found, so it beats any stored value. It clears the
            ' same settings in udtDefault and udtSetting, and WildCut in udtStyle as well, so
            ' those copies cannot disagree. Any garment type other than 13 or 14 is left as
            ' loaded.
            Select Case giGarmentType
                Case 13

                    udtDefault.SideArmPoint = 0
                    udtSetting.SideArmPoint = 0

                    udtDefault.ShoulderHeight = 0
                    udtSetting.ShoulderHeight = 0

                    udtDefault.ShoulderLength = 0
                    udtSetting.ShoulderLength = 0

                    udtDefault.WildCut = False
                    udtStyle.WildCut = False

                ' Clears the same values as type 13 except ShoulderLength, which keeps whatever it
                ' held.
                Case 14
                    ' No Sleeve info

                    udtDefault.SideArmPoint = 0
                    udtSetting.SideArmPoint = 0

                    udtDefault.ShoulderHeight = 0
                    udtSetting.ShoulderHeight = 0

                    udtDefault.WildCut = False
                    udtStyle.WildCut = False

            End Select

            ' SetNewFitDefaultsGlobals runs after the garment overrides, so it sees the zeroed
            ' values for types 13 and 14. It runs before the neck split below, so FNeckPoint and
            ' BNeckPoint still hold their values from before this split when it is called.
            If Not gbLoadStyle Then SetNewFitDefaultsGlobals()
            ' All three branches give the same result: BNeckPoint equals NeckPoint and FNeckPoint
            ' has the opposite sign. For example, NeckPoint 0.5 gives FNeckPoint -0.5 and
            ' BNeckPoint 0.5, while NeckPoint -0.5 gives FNeckPoint 0.5 and BNeckPoint -0.5.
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

        Catch ex As Exception
            ' On an exception the remaining steps are skipped, including the overrides,
            ' SetNewFitDefaultsGlobals and the neck split, and the caller gets no sign of the
            ' failure beyond GeneralError's handling.
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        Finally
            dt.Dispose()
        End Try

    End Sub

    ''' <summary>
    ''' Fills udtShell, not udtDefault, from the chart's row for garment type 1. There is no factory
    ''' or temp layering here: NULL columns simply leave the existing udtShell values.
    ''' LoadShellDefaultSettings supplies the values only when no row exists.
    ''' </summary>
    Friend Sub LoadShellDefaultsRecord()
        Dim DBConnection As New SqlCeConnection(gsLibStylesData)
        Dim sSQL As String
        Dim DR As DataRow
        Dim dt As New DataTable

        Try
            sSQL = "SELECT * FROM FitDefaults WHERE ChartName = @ChartName AND GarmentType = 1 AND ProgramFlag = " & udtGlobal.ProgramFlag
            Dim da As New SqlCeDataAdapter(sSQL, DBConnection)
            da.SelectCommand.Parameters.AddWithValue("@ChartName", If(udtMeas.ChartName, String.Empty))
            da.Fill(dt)

            If Not dt.Rows.Count = 0 Then
                ' Get Defaults
                DR = dt.Rows(0)

                ' The field names here differ from the udtDefault loads. ArmHoleDepth feeds
                ' ArmDropSetting, SleeveHemCir feeds SleeveHem, PantLength feeds PantsFinLength,
                ' PantHemCir feeds PantsHemCir and FinLength feeds FinLength. ShoulderHeight,
                ' HipShape and Notes are not read into udtShell.
                If Not System.DBNull.Value.Equals(DR("ChestEase")) Then udtShell.ChestEase = DR("ChestEase")
                If Not System.DBNull.Value.Equals(DR("WaistEase")) Then udtShell.WaistEase = DR("WaistEase")
                If Not System.DBNull.Value.Equals(DR("HipEase")) Then udtShell.HipEase = DR("HipEase")
                If Not System.DBNull.Value.Equals(DR("CrotchEase")) Then udtShell.CrotchEase = DR("CrotchEase")
                If Not System.DBNull.Value.Equals(DR("ZeroEase")) Then udtShell.ZeroEase = DR("ZeroEase")
                If Not System.DBNull.Value.Equals(DR("SideArmPoint")) Then udtShell.SideArmPoint = DR("SideArmPoint")
                If Not System.DBNull.Value.Equals(DR("ArmHoleDepth")) Then udtShell.ArmDropSetting = DR("ArmholeDepth")
                If Not System.DBNull.Value.Equals(DR("SleeveLength")) Then udtShell.SleeveLength = DR("SleeveLength")
                If Not System.DBNull.Value.Equals(DR("SleeveHemCir")) Then udtShell.SleeveHem = DR("SleeveHemCir")
                If Not System.DBNull.Value.Equals(DR("FNeckDepth")) Then udtShell.FNeckDepth = DR("FNeckDepth")
                If Not System.DBNull.Value.Equals(DR("BNeckDepth")) Then udtShell.BNeckDepth = DR("BNeckDepth")
                If Not System.DBNull.Value.Equals(DR("NeckPoint")) Then udtShell.NeckPoint = DR("NeckPoint")
                If Not System.DBNull.Value.Equals(DR("NeckWidth")) Then udtShell.NeckWidth = DR("NeckWidth")
                If Not System.DBNull.Value.Equals(DR("FLDart")) Then udtShell.LFDartLength = DR("FLDart")
                If Not System.DBNull.Value.Equals(DR("BLDart")) Then udtShell.LBDartLength = DR("BLDart")
                If Not System.DBNull.Value.Equals(DR("FUDart")) Then udtShell.UFDartLength = DR("FUDart")
                If Not System.DBNull.Value.Equals(DR("BUDart")) Then udtShell.UBDartLength = DR("BUDart")
                If Not System.DBNull.Value.Equals(DR("FTorsoDarts")) Then udtShell.NumFTorsoDarts = DR("FTorsoDarts")
                If Not System.DBNull.Value.Equals(DR("BTorsoDarts")) Then udtShell.NumBTorsoDarts = DR("BTorsoDarts")
                If Not System.DBNull.Value.Equals(DR("FWaistDarts")) Then udtShell.NumFWaistDarts = DR("FWaistDarts")
                If Not System.DBNull.Value.Equals(DR("BWaistDarts")) Then udtShell.NumBWaistDarts = DR("BWaistDarts")
                If Not System.DBNull.Value.Equals(DR("FDartPosition")) Then udtShell.FDartPosition = DR("FDartPosition")
                If Not System.DBNull.Value.Equals(DR("BDartPosition")) Then udtShell.BDartPosition = DR("BDartPosition")
                If Not System.DBNull.Value.Equals(DR("FTorsoDartPosition")) Then udtShell.FTorsoDartPosition = DR("FTorsoDartPosition")
                If Not System.DBNull.Value.Equals(DR("BTorsoDartPosition")) Then udtShell.BTorsoDartPosition = DR("BTorsoDartPosition")
                If Not System.DBNull.Value.Equals(DR("FChestLevel")) Then udtShell.FChestLevel = DR("FChestLevel")
                If Not System.DBNull.Value.Equals(DR("FChestWidth")) Then udtShell.FChestWidth = DR("FChestWidth")
                If Not System.DBNull.Value.Equals(DR("BChestLevel")) Then udtShell.BChestLevel = DR("BChestLevel")
                If Not System.DBNull.Value.Equals(DR("BChestWidth")) Then udtShell.BChestWidth = DR("BChestWidth")
                If Not System.DBNull.Value.Equals((DR("SSMove"))) Then udtShell.SsMove = DR("SsMove")
                If Not System.DBNull.Value.Equals((DR("CfDrop"))) Then udtShell.CfDrop = DR("CfDrop")
                If Not System.DBNull.Value.Equals((DR("CbDrop"))) Then udtShell.CbDrop = DR("CbDrop")
                If Not System.DBNull.Value.Equals((DR("SsDrop"))) Then udtShell.SsDrop = DR("SsDrop")
                If Not System.DBNull.Value.Equals((DR("FCrotchExt"))) Then udtShell.FCrotchExt = DR("FCrotchExt")
                If Not System.DBNull.Value.Equals((DR("BCrotchExt"))) Then udtShell.BCrotchExt = DR("BCrotchExt")
                If Not System.DBNull.Value.Equals((DR("WildCut"))) Then udtShell.WildCut = DR("WildCut")
                If Not System.DBNull.Value.Equals((DR("LowWaist"))) Then udtShell.LowWaist = DR("LowWaist")
                If Not System.DBNull.Value.Equals((DR("HipDepth"))) Then udtShell.HipDepth = DR("HipDepth")
                If Not System.DBNull.Value.Equals(DR("KneeDepth")) Then udtShell.KneeDepth = DR("KneeDepth")
                If Not System.DBNull.Value.Equals(DR("KneeWidth")) Then udtShell.KneeWidth = DR("KneeWidth")
                If Not System.DBNull.Value.Equals((DR("PantLength"))) Then udtShell.PantsFinLength = DR("PantLength")
                ' No CInt here, unlike the udtDefault loads, so the value is converted to whatever
                ' type PantsHemCir has and is not forced to a whole number.
                If Not System.DBNull.Value.Equals((DR("PantHemCir"))) Then udtShell.PantsHemCir = DR("PantHemCir")
                If Not System.DBNull.Value.Equals((DR("FinLength"))) Then udtShell.FinLength = DR("FinLength")
                If Not System.DBNull.Value.Equals((DR("FCrotchHeight"))) Then udtShell.FCrotchHeight = DR("FCrotchHeight")
                If Not System.DBNull.Value.Equals((DR("BCrotchHeight"))) Then udtShell.BCrotchHeight = DR("BCrotchHeight")
                If Not System.DBNull.Value.Equals((DR("FCrotchWidth"))) Then udtShell.FCrotchWidth = DR("FCrotchWidth")
                If Not System.DBNull.Value.Equals((DR("BCrotchWidth"))) Then udtShell.BCrotchWidth = DR("BCrotchWidth")

                ' The neck split happens only when a row was found. Without a row, the neck values
                ' come from LoadShellDefaultSettings. As an example, NeckPoint -0.25 gives
                ' FNeckPoint 0.25 and BNeckPoint -0.25.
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

            Else
                ' Reached only when the query returns no row. If the query throws, neither the row
                ' nor these settings are loaded.
                LoadShellDefaultSettings()
            End If

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        Finally
            dt.Dispose()
        End Try

    End Sub

    ''' <summary>
    ''' Creates the row for the current chart, udtDefault.GarmentType and program flag, then fills
    ''' it. The insert sets only the three key columns, and every other column gets its values from
    ''' UpdateFitDefaultsRecord. Use it when CheckforFitDefaultsRecord returns False; otherwise the
    ''' insert adds another row with the same key if the table accepts it.
    ''' </summary>
    Friend Sub SaveFitDefaultsRecord()
        Dim DBConnection As New SqlCeConnection(gsLibStylesData)
        Dim cmdSql As New SqlCeCommand
        Dim sSQL As String

        Try
            cmdSql.Connection = DBConnection
            ' A command, unlike a data adapter's Fill, needs the connection already open before
            ' ExecuteNonQuery.
            DBConnection.Open()

            ' Insert a New Record
            sSQL = "INSERT INTO FitDefaults(ChartName, GarmentType, ProgramFlag) " &
                    "VALUES (@ChartName, " & udtDefault.GarmentType & ", " & udtGlobal.ProgramFlag & ")"
            cmdSql.CommandText = sSQL
            ' The chart name is bound the same way as in UpdateFitDefaultsRecord, including the
            ' Nothing-to-empty mapping, so the update's WHERE clause finds the row inserted here.
            cmdSql.Parameters.AddWithValue("@ChartName", If(udtMeas.ChartName, String.Empty))
            cmdSql.ExecuteNonQuery()

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        Finally
            ' Closing here releases this connection before UpdateFitDefaultsRecord opens its own.
            DBConnection.Close()
        End Try

        ' This call sits outside the Try, so the update runs even when the insert failed. In that
        ' case it changes whatever rows already match the key, or none.
        UpdateFitDefaultsRecord()

    End Sub

    ''' <summary>
    ''' Writes every setting in udtDefault to each row matching udtMeas.ChartName,
    ''' udtDefault.GarmentType and the program flag. If no row matches, nothing changes and no error
    ''' is raised. The column list must match the load methods so that a saved value is read back
    ''' into the same field.
    ''' </summary>
    Friend Sub UpdateFitDefaultsRecord()
        Dim DBConnection As New SqlCeConnection(gsLibStylesData)
        Dim cmdSql As New SqlCeCommand
        Dim sSql As String

        Try
            cmdSql.Connection = DBConnection
            DBConnection.Open()

            ' Each number is rounded to udtGlobal.RoundUnits digits with Math.Round's default
            ' rounding of halves to even, so with 2 digits 2.125 is saved as 2.12 and 2.375 as
            ' 2.38. Invariant formatting keeps a period as the decimal mark; a comma would split
            ' the SET list. ZeroEase and WildCut are written inside quotes as their string form,
            ' True or False for a Boolean.
            sSql = "UPDATE FitDefaults" &
                   " SET ChestEase = " & Math.Round(udtDefault.ChestEase, udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture) &
                   ", WaistEase = " & Math.Round(udtDefault.WaistEase, udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture) &
                   ", HipEase = " & Math.Round(udtDefault.HipEase, udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture) &
                   ", CrotchEase = " & Math.Round(udtDefault.CrotchEase, udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture) &
                   ", ZeroEase = '" & udtDefault.ZeroEase &
                   "', SideArmPoint = " & Math.Round(udtDefault.SideArmPoint, udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture) &
                   ", ArmHoleDepth = " & Math.Round(udtDefault.ArmDrop, udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture) &
                   ", ShoulderHeight = " & Math.Round(udtDefault.ShoulderHeight, udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture) &
                   ", FNeckDepth = " & Math.Round(udtDefault.FNeckDepth, udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture) &
                   ", BNeckDepth = " & Math.Round(udtDefault.BNeckDepth, udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture) &
                   ", NeckPoint = " & Math.Round(udtDefault.NeckPoint, udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture) &
                   ", NeckWidth = " & Math.Round(udtDefault.NeckWidth, udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture) &
                   ", FLDart = " & Math.Round(udtDefault.LFDartLength, udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture) &
                   ", BLDart = " & Math.Round(udtDefault.LBDartLength, udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture) &
                   ", FUDart = " & Math.Round(udtDefault.UFDartLength, udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture) &
                   ", BUDart = " & Math.Round(udtDefault.UBDartLength, udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture) &
                   ", FTorsoDarts = " & Math.Round(udtDefault.NumFTorsoDarts, udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture) &
                   ", BTorsoDarts = " & Math.Round(udtDefault.NumBTorsoDarts, udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture) &
                   ", FWaistDarts = " & Math.Round(udtDefault.NumFWaistDarts, udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture) &
                   ", BWaistDarts = " & Math.Round(udtDefault.NumBWaistDarts, udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture) &
                   ", FDartPosition = " & Math.Round(udtDefault.FDartPosition, udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture) &
                   ", BDartPosition = " & Math.Round(udtDefault.BDartPosition, udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture) &
                   ", FTorsoDartPosition = " & Math.Round(udtDefault.FTorsoDartPosition, udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture) &
                   ", BTorsoDartPosition = " & Math.Round(udtDefault.BTorsoDartPosition, udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture) &
                   ", SSMove = " & Math.Round(udtDefault.SSMove, udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture) &
                   ", CfDrop = " & Math.Round(udtDefault.CfDrop, udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture) &
                   ", CbDrop = " & Math.Round(udtDefault.CbDrop, udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture) &
                   ", SsDrop = " & Math.Round(udtDefault.SsDrop, udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture) &
                   ", FCrotchExt = " & Math.Round(udtDefault.FCrotchExt, udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture) &
                   ", BCrotchExt = " & Math.Round(udtDefault.BCrotchExt, udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture) &
                   ", WildCut = '" & udtDefault.WildCut &
                   "', HipShape = " & Math.Round(udtDefault.HipShape, udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture) &
                   ", LowWaist = " & Math.Round(udtDefault.LowWaist, udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture) &
                   ", HipDepth = " & (Math.Round(udtDefault.HipDepth, udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture)) &
                   ", FChestLevel = " & Math.Round(udtDefault.FChestLevel, udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture) &
                   ", FChestWidth = " & Math.Round(udtDefault.FChestWidth, udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture) &
                   ", BChestLevel = " & Math.Round(udtDefault.BChestLevel, udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture) &
                   ", BChestWidth = " & Math.Round(udtDefault.BChestWidth, udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture) &
                   ", FCrotchHeight = " & Math.Round(udtDefault.FCrotchHeight, udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture) &
                   ", BCrotchHeight = " & Math.Round(udtDefault.BCrotchHeight, udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture) &
                   ", FCrotchWidth = " & Math.Round(udtDefault.FCrotchWidth, udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture) &
                   ", BCrotchWidth = " & Math.Round(udtDefault.BCrotchWidth, udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture) &
                   ", FinLength = " & Math.Round(udtDefault.ShellFinLength, udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture) &
                   ", KneeDepth = " & Math.Round(udtDefault.ShellKneeDepth, udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture) &
                   ", KneeWidth = " & Math.Round(udtDefault.ShellKneeWidth, udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture) &
                   ", PantLength = " & Math.Round(udtDefault.ShellPantLength, udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture) &
                   ", PantHemCir = " & Math.Round(udtDefault.ShellPantHemCir, udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture) &
                   ", SleeveLength = " & Math.Round(udtDefault.ShellSleeveLength, udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture) &
                   ", SleeveHemCir = " & Math.Round(udtDefault.ShellSleeveHemCir, udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture) &
                   ", Notes = @Notes" &
                   " WHERE ChartName = @ChartName AND GarmentType = " & udtDefault.GarmentType &
                   " AND ProgramFlag = " & udtGlobal.ProgramFlag

            cmdSql.CommandText = sSql
            ' Notes is passed as a parameter, so any text, apostrophes included, goes into the
            ' column unchanged. A FitNotes of Nothing is stored as an empty string.
            cmdSql.Parameters.AddWithValue("@Notes", If(udtDefault.FitNotes, String.Empty))
            cmdSql.Parameters.AddWithValue("@ChartName", If(udtMeas.ChartName, String.Empty))
            ' The affected-row count is ignored, so an update that matches no row goes unnoticed.
            cmdSql.ExecuteNonQuery()

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        Finally
            DBConnection.Close()
        End Try

    End Sub

#Region "Temp Fit Defaults"
    ''' <summary>
    ''' Overlays the scratch row onto udtDefault, skipping NULL columns. LoadFitDefaultsRecord calls
    ''' it between the factory settings and the chart row. The garment overrides and neck split of
    ''' LoadFitDefaultsRecord are not done here.
    ''' </summary>
    Friend Sub LoadTempFitDefaultsRecord()

        Dim DBConnection As New SqlCeConnection(gsLibStylesData)
        Dim sSQL As String
        Dim DR As DataRow
        Dim dt As New DataTable

        Try
            ' The key is fixed at 'Temp Defaults', garment type 0 and the current program flag,
            ' regardless of the chart or garment being edited.
            sSQL = "SELECT * FROM FitDefaults WHERE ChartName = 'Temp Defaults' AND GarmentType = 0 AND ProgramFlag = " & udtGlobal.ProgramFlag
            Dim da As New SqlCeDataAdapter(sSQL, DBConnection)
            da.Fill(dt)

            ' Without a row, udtDefault is left as it was, apart from LowWaist and the globals
            ' step below.
            If Not dt.Rows.Count = 0 Then
                ' Get Defaults
                DR = dt.Rows(0)

                If Not System.DBNull.Value.Equals(DR("ChestEase")) Then udtDefault.ChestEase = DR("ChestEase")
                If Not System.DBNull.Value.Equals(DR("WaistEase")) Then udtDefault.WaistEase = DR("WaistEase")
                If Not System.DBNull.Value.Equals(DR("HipEase")) Then udtDefault.HipEase = DR("HipEase")
                If Not System.DBNull.Value.Equals(DR("CrotchEase")) Then udtDefault.CrotchEase = DR("CrotchEase")
                If Not System.DBNull.Value.Equals(DR("ZeroEase")) Then udtDefault.ZeroEase = DR("ZeroEase")
                If Not System.DBNull.Value.Equals(DR("SideArmPoint")) Then udtDefault.SideArmPoint = DR("SideArmPoint")
                If Not System.DBNull.Value.Equals(DR("ArmHoleDepth")) Then udtDefault.ArmDrop = DR("ArmholeDepth")
                If Not System.DBNull.Value.Equals(DR("ShoulderHeight")) Then udtDefault.ShoulderHeight = DR("ShoulderHeight")
                If Not System.DBNull.Value.Equals(DR("FNeckDepth")) Then udtDefault.FNeckDepth = DR("FNeckDepth")
                If Not System.DBNull.Value.Equals(DR("BNeckDepth")) Then udtDefault.BNeckDepth = DR("BNeckDepth")
                If Not System.DBNull.Value.Equals(DR("NeckPoint")) Then udtDefault.NeckPoint = DR("NeckPoint")
                If Not System.DBNull.Value.Equals(DR("NeckWidth")) Then udtDefault.NeckWidth = DR("NeckWidth")
                If Not System.DBNull.Value.Equals(DR("FLDart")) Then udtDefault.LFDartLength = DR("FLDart")
                If Not System.DBNull.Value.Equals(DR("BLDart")) Then udtDefault.LBDartLength = DR("BLDart")
                If Not System.DBNull.Value.Equals(DR("FUDart")) Then udtDefault.UFDartLength = DR("FUDart")
                If Not System.DBNull.Value.Equals(DR("BUDart")) Then udtDefault.UBDartLength = DR("BUDart")
                If Not System.DBNull.Value.Equals(DR("FTorsoDarts")) Then udtDefault.NumFTorsoDarts = DR("FTorsoDarts")
                If Not System.DBNull.Value.Equals(DR("BTorsoDarts")) Then udtDefault.NumBTorsoDarts = DR("BTorsoDarts")
                If Not System.DBNull.Value.Equals(DR("FWaistDarts")) Then udtDefault.NumFWaistDarts = DR("FWaistDarts")
                If Not System.DBNull.Value.Equals(DR("BWaistDarts")) Then udtDefault.NumBWaistDarts = DR("BWaistDarts")
                If Not System.DBNull.Value.Equals(DR("FDartPosition")) Then udtDefault.FDartPosition = DR("FDartPosition")
                If Not System.DBNull.Value.Equals(DR("BDartPosition")) Then udtDefault.BDartPosition = DR("BDartPosition")
                If Not System.DBNull.Value.Equals(DR("FTorsoDartPosition")) Then udtDefault.FTorsoDartPosition = DR("FTorsoDartPosition")
                If Not System.DBNull.Value.Equals(DR("BTorsoDartPosition")) Then udtDefault.BTorsoDartPosition = DR("BTorsoDartPosition")
                If Not System.DBNull.Value.Equals(DR("FChestLevel")) Then udtDefault.FChestLevel = DR("FChestLevel")
                If Not System.DBNull.Value.Equals(DR("FChestWidth")) Then udtDefault.FChestWidth = DR("FChestWidth")
                If Not System.DBNull.Value.Equals(DR("BChestLevel")) Then udtDefault.BChestLevel = DR("BChestLevel")
                If Not System.DBNull.Value.Equals(DR("BChestWidth")) Then udtDefault.BChestWidth = DR("BChestWidth")
                If Not System.DBNull.Value.Equals(DR("SSMove")) Then udtDefault.SSMove = DR("SsMove")
                If Not System.DBNull.Value.Equals(DR("CfDrop")) Then udtDefault.CfDrop = DR("CfDrop")
                If Not System.DBNull.Value.Equals(DR("CbDrop")) Then udtDefault.CbDrop = DR("CbDrop")
                If Not System.DBNull.Value.Equals(DR("SsDrop")) Then udtDefault.SsDrop = DR("SsDrop")
                If Not System.DBNull.Value.Equals(DR("FCrotchExt")) Then udtDefault.FCrotchExt = DR("FCrotchExt")
                If Not System.DBNull.Value.Equals(DR("BCrotchExt")) Then udtDefault.BCrotchExt = DR("BCrotchExt")
                If Not System.DBNull.Value.Equals(DR("WildCut")) Then udtDefault.WildCut = DR("WildCut")
                If Not System.DBNull.Value.Equals(DR("LowWaist")) Then udtDefault.LowWaist = DR("LowWaist")
                If Not System.DBNull.Value.Equals(DR("HipShape")) Then udtDefault.HipShape = DR("HipShape")
                If Not System.DBNull.Value.Equals(DR("HipDepth")) Then udtDefault.HipDepth = DR("HipDepth")
                If Not System.DBNull.Value.Equals(DR("FCrotchHeight")) Then udtDefault.FCrotchHeight = DR("FCrotchHeight")
                If Not System.DBNull.Value.Equals(DR("BCrotchHeight")) Then udtDefault.BCrotchHeight = DR("BCrotchHeight")
                If Not System.DBNull.Value.Equals(DR("FCrotchWidth")) Then udtDefault.FCrotchWidth = DR("FCrotchWidth")
                If Not System.DBNull.Value.Equals(DR("BCrotchWidth")) Then udtDefault.BCrotchWidth = DR("BCrotchWidth")
                If Not System.DBNull.Value.Equals(DR("FinLength")) Then udtDefault.ShellFinLength = DR("FinLength")
                If Not System.DBNull.Value.Equals(DR("SleeveLength")) Then udtDefault.ShellSleeveLength = DR("SleeveLength")
                If Not System.DBNull.Value.Equals(DR("SleeveHemCir")) Then udtDefault.ShellSleeveHemCir = DR("SleeveHemCir")
                If Not System.DBNull.Value.Equals(DR("KneeDepth")) Then udtDefault.ShellKneeDepth = DR("KneeDepth")
                If Not System.DBNull.Value.Equals(DR("KneeWidth")) Then udtDefault.ShellKneeWidth = DR("KneeWidth")
                If Not System.DBNull.Value.Equals(DR("PantLength")) Then udtDefault.ShellPantLength = DR("PantLength")
                ' Same rounding as the chart load: CInt sends halves to the even whole number, so
                ' 40.5 becomes 40.
                If Not System.DBNull.Value.Equals(DR("PantHemCir")) Then udtDefault.ShellPantHemCir = CInt(DR("PantHemCir"))

                If Not System.DBNull.Value.Equals(DR("Notes")) Then udtDefault.FitNotes = DR("Notes")

            End If

            ' LowWaist is replaced by the measured waist circumference after the row is read, even
            ' when no row exists, so the temp row's LowWaist never survives. For example, a stored
            ' 30 with WaistCir 28 leaves 28. Inside LoadFitDefaultsRecord, a non-null LowWaist in
            ' the chart row overwrites it again.
            udtDefault.LowWaist = udtMeas.WaistCir

            ' When LoadFitDefaultsRecord calls this with gbLoadStyle False,
            ' SetNewFitDefaultsGlobals runs twice: once here with the temp values and again after
            ' the chart row is applied.
            If Not gbLoadStyle Then SetNewFitDefaultsGlobals()

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        Finally
            dt.Dispose()
        End Try

    End Sub

    ''' <summary>
    ''' Creates the scratch row, keyed by 'Temp Defaults', garment type 0 and the program flag, then
    ''' fills it from udtDefault with UpdateTempFitDefaults. Like SaveFitDefaultsRecord, the insert
    ''' writes only the key columns.
    ''' </summary>
    Friend Sub SaveTempFitDefaults()
        Dim DBConnection As New SqlCeConnection(gsLibStylesData)
        Dim cmdSql As New SqlCeCommand
        Dim sSQL As String

        Try
            cmdSql.Connection = DBConnection
            DBConnection.Open()

            ' Insert a New Record
            sSQL = "INSERT INTO FitDefaults(ChartName, GarmentType, ProgramFlag) " &
                    "VALUES ('Temp Defaults', 0, " & udtGlobal.ProgramFlag & ")"
            ' No parameters are needed because every key value is a literal or a number written
            ' into the SQL text.
            cmdSql.CommandText = sSQL
            cmdSql.ExecuteNonQuery()

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        Finally
            DBConnection.Close()
        End Try

        ' Outside the Try, so the update runs even if the insert failed and then writes to any
        ' existing scratch row.
        UpdateTempFitDefaults()

    End Sub

    ''' <summary>
    ''' Writes the same columns as UpdateFitDefaultsRecord, with the same rounding and invariant
    ''' formatting, but only to the scratch row. A field added to one update list needs adding to
    ''' the other and to the load methods.
    ''' </summary>
    Friend Sub UpdateTempFitDefaults()
        Dim DBConnection As New SqlCeConnection(gsLibStylesData)
        Dim cmdSql As New SqlCeCommand
        Dim sSql As String

        Try
            cmdSql.Connection = DBConnection
            DBConnection.Open()
            ' Rounding works as in UpdateFitDefaultsRecord: halves go to the even digit, so with
            ' RoundUnits 1 the value 0.25 is saved as 0.2. The invariant culture keeps the period
            ' separator that the comma-separated SET list depends on.
            sSql = "UPDATE FitDefaults" &
                   " SET ChestEase = " & Math.Round(udtDefault.ChestEase, udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture) &
                   ", WaistEase = " & Math.Round(udtDefault.WaistEase, udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture) &
                   ", HipEase = " & Math.Round(udtDefault.HipEase, udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture) &
                   ", CrotchEase = " & Math.Round(udtDefault.CrotchEase, udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture) &
                   ", ZeroEase = '" & udtDefault.ZeroEase &
                   "', SideArmPoint = " & Math.Round(udtDefault.SideArmPoint, udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture) &
                   ", ArmHoleDepth = " & Math.Round(udtDefault.ArmDrop, udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture) &
                   ", ShoulderHeight = " & Math.Round(udtDefault.ShoulderHeight, udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture) &
                   ", FNeckDepth = " & Math.Round(udtDefault.FNeckDepth, udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture) &
                   ", BNeckDepth = " & Math.Round(udtDefault.BNeckDepth, udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture) &
                   ", NeckPoint = " & Math.Round(udtDefault.NeckPoint, udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture) &
                   ", NeckWidth = " & Math.Round(udtDefault.NeckWidth, udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture) &
                   ", FLDart = " & Math.Round(udtDefault.LFDartLength, udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture) &
                   ", BLDart = " & Math.Round(udtDefault.LBDartLength, udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture) &
                   ", FUDart = " & Math.Round(udtDefault.UFDartLength, udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture) &
                   ", BUDart = " & Math.Round(udtDefault.UBDartLength, udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture) &
                   ", FTorsoDarts = " & Math.Round(udtDefault.NumFTorsoDarts, udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture) &
                   ", BTorsoDarts = " & Math.Round(udtDefault.NumBTorsoDarts, udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture) &
                   ", FWaistDarts = " & Math.Round(udtDefault.NumFWaistDarts, udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture) &
                   ", BWaistDarts = " & Math.Round(udtDefault.NumBWaistDarts, udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture) &
                   ", FDartPosition = " & Math.Round(udtDefault.FDartPosition, udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture) &
                   ", BDartPosition = " & Math.Round(udtDefault.BDartPosition, udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture) &
                   ", FTorsoDartPosition = " & Math.Round(udtDefault.FTorsoDartPosition, udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture) &
                   ", BTorsoDartPosition = " & Math.Round(udtDefault.BTorsoDartPosition, udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture) &
                   ", SSMove = " & Math.Round(udtDefault.SSMove, udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture) &
                   ", CfDrop = " & Math.Round(udtDefault.CfDrop, udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture) &
                   ", CbDrop = " & Math.Round(udtDefault.CbDrop, udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture) &
                   ", SsDrop = " & Math.Round(udtDefault.SsDrop, udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture) &
                   ", FCrotchExt = " & Math.Round(udtDefault.FCrotchExt, udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture) &
                   ", BCrotchExt = " & Math.Round(udtDefault.BCrotchExt, udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture) &
                   ", WildCut = '" & udtDefault.WildCut &
                   "', HipShape = " & Math.Round(udtDefault.HipShape, udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture) &
                   ", LowWaist = " & Math.Round(udtDefault.LowWaist, udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture) &
                   ", HipDepth = " & Math.Round(udtDefault.HipDepth, udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture) &
                   ", FChestLevel = " & Math.Round(udtDefault.FChestLevel, udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture) &
                   ", FChestWidth = " & Math.Round(udtDefault.FChestWidth, udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture) &
                   ", BChestLevel = " & Math.Round(udtDefault.BChestLevel, udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture) &
                   ", BChestWidth = " & Math.Round(udtDefault.BChestWidth, udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture) &
                   ", FCrotchHeight = " & Math.Round(udtDefault.FCrotchHeight, udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture) &
                   ", BCrotchHeight = " & Math.Round(udtDefault.BCrotchHeight, udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture) &
                   ", FCrotchWidth = " & Math.Round(udtDefault.FCrotchWidth, udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture) &
                   ", BCrotchWidth = " & Math.Round(udtDefault.BCrotchWidth, udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture) &
                   ", FinLength = " & Math.Round(udtDefault.ShellFinLength, udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture) &
                   ", KneeDepth = " & Math.Round(udtDefault.ShellKneeDepth, udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture) &
                   ", KneeWidth = " & Math.Round(udtDefault.ShellKneeWidth, udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture) &
                   ", PantLength = " & Math.Round(udtDefault.ShellPantLength, udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture) &
                   ", PantHemCir = " & Math.Round(udtDefault.ShellPantHemCir, udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture) &
                   ", SleeveLength = " & Math.Round(udtDefault.ShellSleeveLength, udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture) &
                   ", SleeveHemCir = " & Math.Round(udtDefault.ShellSleeveHemCir, udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture) &
                   ", Notes = @Notes" &
                   " WHERE ChartName = 'Temp Defaults' AND GarmentType = 0 AND ProgramFlag = " & udtGlobal.ProgramFlag

            cmdSql.CommandText = sSql
            ' Only @Notes is bound. The WHERE clause uses literals, so udtMeas.ChartName does not
            ' affect which row is written.
            cmdSql.Parameters.AddWithValue("@Notes", If(udtDefault.FitNotes, String.Empty))
            ' Affects zero rows when the scratch row does not exist, so SaveTempFitDefaults, not
            ' this method, has to be used to create it.
            cmdSql.ExecuteNonQuery()

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        Finally
            DBConnection.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Removes every row matching udtMeas.ChartName, udtDefault.GarmentType and the program flag,
    ''' so both must already be set for the chart and garment to be deleted. Afterwards
    ''' CheckforFitDefaultsRecord returns False for that key, and LoadFitDefaultsRecord falls back
    ''' to the earlier layers.
    ''' </summary>
    Friend Sub DeleteFitDefaultsRecord()
        Dim DBConnection As New SqlCeConnection(gsLibStylesData)
        Dim cmdSql As New SqlCeCommand
        Dim sSQL As String

        Try
            cmdSql.Connection = DBConnection
            DBConnection.Open()
            sSQL = "DELETE FROM FitDefaults WHERE ChartName = @ChartName AND GarmentType = " & udtDefault.GarmentType & " AND ProgramFlag = " & udtGlobal.ProgramFlag

            With cmdSql
                .CommandText = sSQL
                ' The chart name is bound the same way as in the insert and update, so a Nothing
                ' name deletes the rows stored with an empty name.
                .Parameters.AddWithValue("@ChartName", If(udtMeas.ChartName, String.Empty))
                .ExecuteNonQuery()
            End With

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        Finally
            DBConnection.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Removes the scratch row for the current program flag. Afterwards
    ''' CheckforTempFitDefaultsRecord returns False, and LoadTempFitDefaultsRecord changes only
    ''' LowWaist and the globals step.
    ''' </summary>
    Friend Sub DeleteTempFitDefaultsRecord()
        Dim DBConnection As New SqlCeConnection(gsLibStylesData)
        Dim cmdSql As New SqlCeCommand
        Dim sSQL As String

        Try
            cmdSql.Connection = DBConnection
            DBConnection.Open()
            sSQL = "DELETE FROM FitDefaults WHERE ChartName = 'Temp Defaults' AND GarmentType = 0 AND ProgramFlag = " & udtGlobal.ProgramFlag

            With cmdSql
                .CommandText = sSQL
                .ExecuteNonQuery()
            End With

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        Finally
            ' Runs on both the success path and the error path, so the database connection is
            ' released even when the delete throws.
            DBConnection.Close()
        End Try

    End Sub


#End Region

End Module
