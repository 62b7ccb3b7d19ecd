' Reads one style's tuning values from the library styles database into the shared udtSetting
' structure and the global gdCapDiff, then hands off to LoadStyleSettings2. The row is chosen by
' four keys from shared state: udtStyle.StyleName, giGarmentType, udtGlobal.ProgramFlag and
' udtGlobal.BodyType, so those must be set before the call. Each column is copied only when it
' holds a value, so a null column or a missing row leaves the existing field untouched, and the
' result is a merge over whatever udtSetting held before. Errors go to GeneralError instead of
' being thrown to the caller, and the database objects are released before LoadStyleSettings2
' runs.
Imports System.Data.SqlServerCe
Imports System.Reflection

Partial Module modStylesDBRecords

  ''' <summary>
  ''' Takes no parameters and returns nothing: all inputs come from module or global state, and the
  ''' result is written straight into udtSetting and gdCapDiff.
  ''' </summary>
  Private Sub LoadStyleSettings()
    ' DTAdapter is left unassigned here, which is why the Finally block tests it for Nothing: it
    ' stays Nothing if the adapter constructor throws.
    Dim SQL As String, dSet As DataTable, DTAdapter As SqlCeDataAdapter, dRows As DataRow
    Dim srcLibConnect As SqlCeConnection

    ' Created outside the Try, so anything this constructor throws is not caught below and the
    ' Finally block does not run for it.
    srcLibConnect = New SqlCeConnection(gsLibStylesData)

    ' The table is created before the Try so the Finally block can dispose it without a Nothing
    ' check.
    dSet = New DataTable

    Try
      ' Parameters keep the four key values out of the SQL text. If more than one row matches,
      ' only the first row returned is used below, and with no ORDER BY the query does not fix
      ' which row that is.
      SQL = "SELECT * FROM StyleSettings WHERE StyleName = @StyleName AND GarmentType = @GarmentType AND " &
            "ProgramFlag = @ProgramFlag AND BodyType = @BodyType"

      ' The adapter builds its SelectCommand from this SQL text and connection, and the parameters
      ' below are added to that command.
      DTAdapter = New SqlCeDataAdapter(SQL, srcLibConnect)
      ' A Nothing style name becomes an empty string so the parameter always carries a value. It
      ' then matches only rows whose StyleName is empty and never NULL ones, because = NULL is not
      ' true in SQL.
      DTAdapter.SelectCommand.Parameters.AddWithValue("@StyleName", If(udtStyle.StyleName, String.Empty))
      DTAdapter.SelectCommand.Parameters.AddWithValue("@GarmentType", giGarmentType)
      DTAdapter.SelectCommand.Parameters.AddWithValue("@ProgramFlag", udtGlobal.ProgramFlag)
      DTAdapter.SelectCommand.Parameters.AddWithValue("@BodyType", udtGlobal.BodyType)
      ' Fill opens the closed connection for the query and closes it again, so no explicit Open or
      ' Close is needed.
      DTAdapter.Fill(dSet)
      ' Rows.Count is an Integer used as a Boolean: 0 is False and any other count is True. With
      ' no matching row nothing is copied, and udtSetting keeps every value it had before the
      ' call.
      If dSet.Rows.Count Then
        dRows = dSet.Rows(0)
        ' Each line copies one column only when it is not DBNull, and a null column leaves that
        ' field as it was. For example, FNeckDepth = NULL with BNeckDepth = 1.5 leaves FNeckDepth
        ' unchanged and sets BNeckDepth to 1.5. The assignment converts the column's Object value
        ' implicitly to the field's type. A value that cannot convert throws and jumps to Catch:
        ' fields after that line stay unloaded, while those before it keep their new values.
        If Not (DBNull.Value.Equals(dRows("FNeckDepth"))) Then udtSetting.FNeckDepth = dRows("FNeckDepth")
        If Not (DBNull.Value.Equals(dRows("BNeckDepth"))) Then udtSetting.BNeckDepth = dRows("BNeckDepth")
        If Not (DBNull.Value.Equals(dRows("NeckWidth"))) Then udtSetting.NeckWidth = dRows("NeckWidth")
        If Not (DBNull.Value.Equals(dRows("NeckSplit"))) Then udtSetting.NeckSplit = dRows("NeckSplit")
        If Not (DBNull.Value.Equals(dRows("NeckPoint"))) Then udtSetting.NeckPoint = dRows("NeckPoint")
        If Not (DBNull.Value.Equals(dRows("FinLength"))) Then udtSetting.FinLength = dRows("FinLength")
        ' Column and field names do not always match. SktFinLength feeds SkirtFinLength here, and
        ' ArmDepth, Waistband and PantyStretch do the same further down, so renaming either side
        ' means checking both.
        If Not (DBNull.Value.Equals(dRows("SktFinLength"))) Then udtSetting.SkirtFinLength = dRows("SktFinLength")
        If Not (DBNull.Value.Equals(dRows("PantsFinLength"))) Then udtSetting.PantsFinLength = dRows("PantsFinLength")
        If Not (DBNull.Value.Equals(dRows("SheathFinLength"))) Then udtSetting.SheathFinLength = dRows("SheathFinLength")
        If Not (DBNull.Value.Equals(dRows("ShirtFinLength"))) Then udtSetting.ShirtFinLength = dRows("ShirtFinLength")
        If Not (DBNull.Value.Equals(dRows("ShoulderHeight"))) Then udtSetting.ShoulderHeight = dRows("ShoulderHeight")
        If Not (DBNull.Value.Equals(dRows("ShoulderLength"))) Then udtSetting.ShoulderLength = dRows("ShoulderLength")
        If Not (DBNull.Value.Equals(dRows("ShoulderPoint"))) Then udtSetting.ShoulderPoint = dRows("ShoulderPoint")
        If Not (DBNull.Value.Equals(dRows("FYokeDepth"))) Then udtSetting.FYokeDepth = dRows("FYokeDepth")
        If Not (DBNull.Value.Equals(dRows("BYokeDepth"))) Then udtSetting.BYokeDepth = dRows("BYokeDepth")
        If Not (DBNull.Value.Equals(dRows("LYokeDepth"))) Then udtSetting.LYokeDepth = dRows("LYokeDepth")
        If Not (DBNull.Value.Equals(dRows("ButtonWidth"))) Then udtSetting.ButtonWidth = dRows("ButtonWidth")

        ' If a column named here is not in the StyleSettings table, the row indexer throws an
        ' ArgumentException, which also ends the copy at that line and goes to Catch.
        If Not (DBNull.Value.Equals(dRows("CollarBandWidth"))) Then udtSetting.CollarBandWidth = dRows("CollarBandWidth")
        If Not (DBNull.Value.Equals(dRows("CollarBandHeight"))) Then udtSetting.CollarBandHeight = dRows("CollarBandHeight")
        If Not (DBNull.Value.Equals(dRows("CollarSpread"))) Then udtSetting.CollarSpread = dRows("CollarSpread")
        If Not (DBNull.Value.Equals(dRows("CollarPoint"))) Then udtSetting.CollarPoint = dRows("CollarPoint")
        If Not (DBNull.Value.Equals(dRows("CollarWidth"))) Then udtSetting.CollarWidth = dRows("CollarWidth")

        If Not (DBNull.Value.Equals(dRows("NotchDepth"))) Then udtSetting.NotchDepth = dRows("NotchDepth")
        If Not (DBNull.Value.Equals(dRows("NotchAngle"))) Then udtSetting.NotchAngle = dRows("NotchAngle")
        If Not (DBNull.Value.Equals(dRows("NotchWidth"))) Then udtSetting.NotchWidth = dRows("NotchWidth")
        If Not (DBNull.Value.Equals(dRows("PeakDepth"))) Then udtSetting.PeakDepth = dRows("PeakDepth")
        If Not (DBNull.Value.Equals(dRows("LapelWidth"))) Then udtSetting.LapelWidth = dRows("LapelWidth")
        If Not (DBNull.Value.Equals(dRows("LapelAngle"))) Then udtSetting.LapelAngle = dRows("LapelAngle")
        If Not (DBNull.Value.Equals(dRows("NotchPoint"))) Then udtSetting.NotchPoint = dRows("NotchPoint")

        ' The ArmDepth column is stored in the field ArmDropSetting.
        If Not (DBNull.Value.Equals(dRows("ArmDepth"))) Then udtSetting.ArmDropSetting = dRows("ArmDepth")
        If Not (DBNull.Value.Equals(dRows("TummyAdj"))) Then udtSetting.TummyAdj = dRows("TummyAdj")
        If Not (DBNull.Value.Equals(dRows("SleeveGathers"))) Then udtSetting.SleeveGathers = dRows("SleeveGathers")

        If Not (DBNull.Value.Equals(dRows("SleeveHemCir"))) Then udtSetting.SleeveHemCir = dRows("SleeveHemCir")
        If Not (DBNull.Value.Equals(dRows("SleeveLength"))) Then udtSetting.SleeveLength = dRows("SleeveLength")
        If Not (DBNull.Value.Equals(dRows("SleeveCapHeight"))) Then udtSetting.SleeveCapHeight = dRows("SleeveCapHeight")
        If Not (DBNull.Value.Equals(dRows("SleeveHemWidth"))) Then udtSetting.SleeveHemWidth = dRows("SleeveHemWidth")
        If Not (DBNull.Value.Equals(dRows("SleeveElbowDepth"))) Then udtSetting.SleeveElbowDepth = dRows("SleeveElbowDepth")
        If Not (DBNull.Value.Equals(dRows("SleeveElbowCir"))) Then udtSetting.SleeveElbowCir = dRows("SleeveElbowCir")
        If Not (DBNull.Value.Equals(dRows("SleeveFlare"))) Then udtSetting.SleeveFlare = dRows("SleeveFlare")
        If Not (DBNull.Value.Equals(dRows("SleeveCuffWidth"))) Then udtSetting.SleeveCuffWidth = dRows("SleeveCuffWidth")
        If Not (DBNull.Value.Equals(dRows("SleeveCuffLength"))) Then udtSetting.SleeveCuffLength = dRows("SleeveCuffLength")
        If Not (DBNull.Value.Equals(dRows("SleevePleatWidth"))) Then udtSetting.SleevePleatWidth = dRows("SleevePleatWidth")
        If Not (DBNull.Value.Equals(dRows("SleeveCapEase"))) Then udtSetting.SleeveCapEase = dRows("SleeveCapEase")
        ' CapDiff is the one column copied to the global gdCapDiff rather than into udtSetting.
        If Not (DBNull.Value.Equals(dRows("CapDiff"))) Then gdCapDiff = dRows("CapDiff")

        If Not (DBNull.Value.Equals(dRows("CfExtension"))) Then udtSetting.CfExtension = dRows("CfExtension")
        If Not (DBNull.Value.Equals(dRows("CbExtension"))) Then udtSetting.CbExtension = dRows("CbExtension")

        If Not (DBNull.Value.Equals(dRows("FDartPosition"))) Then udtSetting.FDartPosition = dRows("FDartPosition")
        If Not (DBNull.Value.Equals(dRows("BDartPosition"))) Then udtSetting.BDartPosition = dRows("BDartPosition")
        If Not (DBNull.Value.Equals(dRows("FTorsoDartPosition"))) Then udtSetting.FTorsoDartPosition = dRows("FTorsoDartPosition")
        If Not (DBNull.Value.Equals(dRows("BTorsoDartPosition"))) Then udtSetting.BTorsoDartPosition = dRows("BTorsoDartPosition")
        If Not (DBNull.Value.Equals(dRows("LFDartLength"))) Then udtSetting.LFDartLength = dRows("LFDartLength")
        If Not (DBNull.Value.Equals(dRows("LBDartLength"))) Then udtSetting.LBDartLength = dRows("LBDartLength")
        If Not (DBNull.Value.Equals(dRows("UFDartLength"))) Then udtSetting.UFDartLength = dRows("UFDartLength")
        If Not (DBNull.Value.Equals(dRows("UBDartLength"))) Then udtSetting.UBDartLength = dRows("UBDartLength")
        If Not (DBNull.Value.Equals(dRows("BShoulderDartLength"))) Then udtSetting.BShoulderDartLength = dRows("BShoulderDartLength")
        If Not (DBNull.Value.Equals(dRows("ShoulderDartPos"))) Then udtSetting.ShoulderDartPos = dRows("ShoulderDartPos")
        If Not (DBNull.Value.Equals(dRows("DartOverride"))) Then udtSetting.DartOverride = dRows("DartOverride")

        If Not (DBNull.Value.Equals(dRows("BustCupAdj"))) Then udtSetting.BustCupAdj = dRows("BustCupAdj")
        If Not (DBNull.Value.Equals(dRows("SideArmPoint"))) Then udtSetting.SideArmPoint = dRows("SideArmPoint")
        If Not (DBNull.Value.Equals(dRows("SideWaistPoint"))) Then udtSetting.SideWaistPoint = dRows("SideWaistPoint")
        If Not (DBNull.Value.Equals(dRows("SideHipPoint"))) Then udtSetting.SideHipPoint = dRows("SideHipPoint")

        ' The null test reads SsMove and the assignment reads SSMove. DataTable column lookup by
        ' name ignores case as long as no two columns differ only in case, so both refer to the
        ' same column.
        If Not (DBNull.Value.Equals(dRows("SsMove"))) Then udtSetting.SSMove = dRows("SSMove")
        If Not (DBNull.Value.Equals(dRows("PantHemMove"))) Then udtSetting.PantHemMove = dRows("PantHemMove")

        If Not (DBNull.Value.Equals(dRows("CfDrop"))) Then udtSetting.CfDrop = dRows("CfDrop")
        If Not (DBNull.Value.Equals(dRows("CbDrop"))) Then udtSetting.CbDrop = dRows("CbDrop")
        If Not (DBNull.Value.Equals(dRows("SsDrop"))) Then udtSetting.SsDrop = dRows("SsDrop")

        If Not (DBNull.Value.Equals(dRows("PantCuffWidth"))) Then udtSetting.PantCuffWidth = dRows("PantCuffWidth")

        If Not (DBNull.Value.Equals(dRows("PantHemCir"))) Then udtSetting.PantHemCir = dRows("PantHemCir")
        If Not (DBNull.Value.Equals(dRows("KneeCir"))) Then udtSetting.KneeCir = dRows("KneeCir")
        If Not (DBNull.Value.Equals(dRows("KneeDepth"))) Then udtSetting.KneeDepth = dRows("KneeDepth")
        If Not (DBNull.Value.Equals(dRows("PantPanelWidth"))) Then udtSetting.PantPanelWidth = dRows("PantPanelWidth")
        If Not (DBNull.Value.Equals(dRows("PantFlare"))) Then udtSetting.PantFlare = dRows("PantFlare")

        If Not (DBNull.Value.Equals(dRows("ShortsInseamLength"))) Then udtSetting.ShortsInseamLength = dRows("ShortsInseamLength")

        If Not (DBNull.Value.Equals(dRows("SkirtGathers"))) Then udtSetting.SkirtGathers = dRows("SkirtGathers")
        If Not (DBNull.Value.Equals(dRows("HemFlare"))) Then udtSetting.HemFlare = dRows("HemFlare")

        ' The Waistband column feeds the WaistbandWidth field.
        If Not (DBNull.Value.Equals(dRows("Waistband"))) Then udtSetting.WaistbandWidth = dRows("Waistband")

        If Not (DBNull.Value.Equals(dRows("PleatWidth"))) Then udtSetting.PleatWidth = dRows("PleatWidth")
        If Not (DBNull.Value.Equals(dRows("KickPleatHeight"))) Then udtSetting.KickPleatHeight = dRows("KickPleatHeight")

        If Not (DBNull.Value.Equals(dRows("BeltWidth"))) Then udtSetting.BeltWidth = dRows("BeltWidth")
        If Not (DBNull.Value.Equals(dRows("HipShape"))) Then udtSetting.HipShape = dRows("HipShape")
        If Not (DBNull.Value.Equals(dRows("LowWaist"))) Then udtSetting.LowWaist = dRows("LowWaist")
        If Not (DBNull.Value.Equals(dRows("HipDepth"))) Then udtSetting.HipDepth = dRows("HipDepth")
        If Not (DBNull.Value.Equals(dRows("FlareDepth"))) Then udtSetting.FlareDepth = dRows("FlareDepth")

        If Not (DBNull.Value.Equals(dRows("StrapWidth"))) Then udtSetting.StrapWidth = dRows("StrapWidth")
        If Not (DBNull.Value.Equals(dRows("GodetHeight"))) Then udtSetting.GodetHeight = dRows("GodetHeight")
        If Not (DBNull.Value.Equals(dRows("GodetWidth"))) Then udtSetting.GodetWidth = dRows("GodetWidth")
        If Not (DBNull.Value.Equals(dRows("RuffleWidth"))) Then udtSetting.RuffleWidth = dRows("RuffleWidth")
        If Not (DBNull.Value.Equals(dRows("RuffleGathers"))) Then udtSetting.RuffleGathers = dRows("RuffleGathers")
        If Not (DBNull.Value.Equals(dRows("FrontHemDepth"))) Then udtSetting.FrontHemDepth = dRows("FrontHemDepth")
        If Not (DBNull.Value.Equals(dRows("RaiseWaist"))) Then udtSetting.RaiseWaist = dRows("RaiseWaist")

        If Not (DBNull.Value.Equals(dRows("Blousing"))) Then udtSetting.Blousing = dRows("Blousing")
        If Not (DBNull.Value.Equals(dRows("ChestEase"))) Then udtSetting.ChestEase = dRows("ChestEase")
        If Not (DBNull.Value.Equals(dRows("WaistEase"))) Then udtSetting.WaistEase = dRows("WaistEase")
        If Not (DBNull.Value.Equals(dRows("HipEase"))) Then udtSetting.HipEase = dRows("HipEase")
        If Not (DBNull.Value.Equals(dRows("CrotchEase"))) Then udtSetting.CrotchEase = dRows("CrotchEase")

        If Not (DBNull.Value.Equals(dRows("SeamAll"))) Then udtSetting.SeamAll = dRows("SeamAll")
        If Not (DBNull.Value.Equals(dRows("HemWidth"))) Then udtSetting.HemWidth = dRows("HemWidth")
        If Not (DBNull.Value.Equals(dRows("FacingWidth"))) Then udtSetting.FacingWidth = dRows("FacingWidth")

        If Not (DBNull.Value.Equals(dRows("CfWaistDepth"))) Then udtSetting.CfWaistDepth = dRows("CfWaistDepth")
        If Not (DBNull.Value.Equals(dRows("CbWaistDepth"))) Then udtSetting.CbWaistDepth = dRows("CbWaistDepth")

        If Not (DBNull.Value.Equals(dRows("YokeGathers"))) Then udtSetting.YokeGathers = dRows("YokeGathers")

        If Not (DBNull.Value.Equals(dRows("TrainLength"))) Then udtSetting.TrainLength = dRows("TrainLength")

        If Not (DBNull.Value.Equals(dRows("DartWidth"))) Then udtSetting.DartWidth = dRows("DartWidth")

        If Not (DBNull.Value.Equals(dRows("CfLength"))) Then udtSetting.CfLength = dRows("CfLength")

        If Not (DBNull.Value.Equals(dRows("CrotchWidth"))) Then udtSetting.CrotchWidth = dRows("CrotchWidth")

        If Not (DBNull.Value.Equals(dRows("StretchType"))) Then udtSetting.StretchType = dRows("StretchType")
        ' The PantyStretch column is stored in PantyStretchType.
        If Not (DBNull.Value.Equals(dRows("PantyStretch"))) Then udtSetting.PantyStretchType = dRows("PantyStretch")
        If Not (DBNull.Value.Equals(dRows("FootLength"))) Then udtSetting.FootLength = dRows("FootLength")

      End If
    Catch ex As Exception
      ' The exception is reported with this method's name, found through reflection, and is not
      ' rethrown, so the caller carries on with a partly or wholly unchanged udtSetting.
      GeneralError(MethodBase.GetCurrentMethod().Name, ex)

    Finally
      ' Finally runs whether the query succeeded, found nothing or threw inside the Try. It
      ' releases the table, the command, the adapter and the connection in that order.
      dSet.Dispose()
      ' The SelectCommand is disposed on its own before the adapter itself is disposed.
      If DTAdapter IsNot Nothing Then
        If DTAdapter.SelectCommand IsNot Nothing Then DTAdapter.SelectCommand.Dispose()
        DTAdapter.Dispose()
      End If
      ' Disposing the connection also closes it if it is still open.
      srcLibConnect.Dispose()
    End Try

    ' Called after the Try block, so it runs even when no row matched or when the load above
    ' failed and was reported.
    Call LoadStyleSettings2()   'additional fields were  added to the style data after the original was written

  End Sub

End Module
