' Writes a style's settings to the styles library database in two steps: an INSERT creates a row
' holding only the key (style name, garment type, program flag), and an UPDATE then fills that
' row's measurement columns. SaveStyleSettings and SaveStyleSettings2 each insert the key row into
' their own table, StyleSettings or StyleSettings2, and then call the matching update routine. A
' caller therefore needs only the Save routine. Key values come from shared module state:
' udtStyle.StyleName, giGarmentType and udtGlobal.ProgramFlag. Column values come from udtSetting,
' udtGlobal and gdCapDiff. Each routine opens its own connection from gsLibStylesData, closes it
' in Finally, and reports errors through GeneralError instead of throwing them.
Imports System.Data.SqlServerCe

Partial Module modStylesDBRecords


    '**************************************************************************************************
    '**************************************************************************************************
    '**************************************************************************************************
    '*
    '*                                BRIRORIA LIBRARY DATABASE
    '*
    '**************************************************************************************************
    '**************************************************************************************************
    '**************************************************************************************************

' STYLESETTINGS TABLE ****************************************************************

    Friend Sub SaveStyleSettings()
        '*******************************************************************************************
        ' This subroutine allows the user to save a settings record to the styledesigns database
        '*******************************************************************************************
        Dim sSQL As String = ""
        ' A new connection is built from the shared connection string gsLibStylesData on every
        ' call, and none is kept open between routines, so the update that follows opens a
        ' connection of its own.
        Dim cnn As New SqlCeConnection(gsLibStylesData)
        Dim cmd As New SqlCeCommand

        ' The Try covers everything from opening the connection to running the insert, so a bad
        ' connection string, a missing table or a rejected row all end in the Catch below instead
        ' of reaching the caller.
        Try

            cmd.Connection = cnn
            ' The command is tied to the connection before it is opened, because ExecuteNonQuery
            ' needs an open connection; the Close in Finally runs no matter which step failed.
            cnn.Open()

            'begin sql statement
            sSQL = "INSERT INTO StyleSettings(StyleName, GarmentType, ProgramFlag) VALUES (" &
                "@StyleName, " & giGarmentType & ", " & udtGlobal.ProgramFlag & ")"
            ' Only the style name goes in as a parameter; garment type and program flag are
            ' written straight into the SQL text. UpdateStyleSettings builds its WHERE clause from
            ' the same three values in the same way, so the row created here is the one it later
            ' finds.
            cmd.CommandText = sSQL
            ' If() turns a Nothing style name into an empty string, so the parameter always
            ' carries a value; a NULL StyleName would never satisfy the equality test in the later
            ' UPDATE. Both routines apply the same substitution, so a nameless style is stored and
            ' found under the empty string.
            cmd.Parameters.AddWithValue("@StyleName", If(udtStyle.StyleName, ""))
            ' Creates a row that holds only the three key columns; every measurement column is
            ' left for UpdateStyleSettings to fill.
            cmd.ExecuteNonQuery()

        Catch ex As Exception

            Dim strProcName As String
            strProcName = System.Reflection.MethodBase.GetCurrentMethod().Name
            ' The exception is logged under the name returned by reflection (here
            ' SaveStyleSettings) and is not rethrown, so the caller cannot tell that the insert
            ' failed.
            GeneralError(strProcName, ex)

        Finally

            ' Runs on success and on failure, so this connection is released before the update
            ' opens another.
            cnn.Close()

        End Try

        ' This call sits outside the Try, so the update runs whether or not the insert succeeded.
        ' When no row matches the key, the UPDATE changes nothing and raises no error.
        Call UpdateStyleSettings()


    End Sub


    ''' <summary>
    ''' Copies the fields of udtSetting, plus gdCapDiff and udtGlobal.BodyType, into the
    ''' StyleSettings row whose style name, garment type and program flag match the current shared
    ''' values. It opens its own connection and can be called alone to resave an existing row, but
    ''' it writes nothing unless a key row already exists.
    ''' </summary>
    Friend Sub UpdateStyleSettings()

        ' sSQL receives a single UPDATE whose column names do not all match the udtSetting fields:
        ' BustPtVert and BustPtHorz take DartPtVert and DartPtHorz, ArmDepth takes ArmDropSetting,
        ' Waistband takes WaistbandWidth, SktFinLength takes SkirtFinLength, and PantyStretch
        ' takes PantyStretchType. Renaming either side means changing its pair here.
        Dim sSQL As String = ""
        Dim cnn As New SqlCeConnection(gsLibStylesData)
        Dim cmd As New SqlCeCommand

        Try

            cmd.Connection = cnn
            ' The connection is opened before the long statement is assembled, so an Open failure
            ' skips building the SQL and goes straight to the Catch.
            cnn.Open()

            'begin sql statement
            sSQL = "UPDATE StyleSettings SET " &
                    "FNeckDepth = " & Math.Round(udtSetting.FNeckDepth, udtGlobal.RoundUnits).ToString(System.Globalization.CultureInfo.InvariantCulture) & ", " &
                    "BNeckDepth = " & Math.Round(udtSetting.BNeckDepth, udtGlobal.RoundUnits).ToString(System.Globalization.CultureInfo.InvariantCulture) & ", " &
                    "NeckWidth = " & Math.Round(udtSetting.NeckWidth, udtGlobal.RoundUnits).ToString(System.Globalization.CultureInfo.InvariantCulture) & ", " &
                    "NeckSplit = " & Math.Round(udtSetting.NeckSplit, udtGlobal.RoundUnits).ToString(System.Globalization.CultureInfo.InvariantCulture) & ", " &
                    "NeckPoint = " & Math.Round(udtSetting.NeckPoint, udtGlobal.RoundUnits).ToString(System.Globalization.CultureInfo.InvariantCulture) & ", " &
                    "FinLength = " & Math.Round(CDec(udtSetting.FinLength), udtGlobal.RoundUnits).ToString(System.Globalization.CultureInfo.InvariantCulture) & ", " &
                    "SheathFinLength = " & Math.Round(CDec(udtSetting.SheathFinLength), udtGlobal.RoundUnits).ToString(System.Globalization.CultureInfo.InvariantCulture) & ", " &
                    "ShirtFinLength = " & Math.Round(CDec(udtSetting.ShirtFinLength), udtGlobal.RoundUnits).ToString(System.Globalization.CultureInfo.InvariantCulture) & ", " &
                    "PantsFinLength = " & Math.Round(CDec(udtSetting.PantsFinLength), udtGlobal.RoundUnits).ToString(System.Globalization.CultureInfo.InvariantCulture) & ", " &
                    "SktFinLength = " & Math.Round(CDec(udtSetting.SkirtFinLength), udtGlobal.RoundUnits).ToString(System.Globalization.CultureInfo.InvariantCulture) & ", " &
                    "ShoulderHeight = " & Math.Round(udtSetting.ShoulderHeight, udtGlobal.RoundUnits).ToString(System.Globalization.CultureInfo.InvariantCulture) & ", " &
                    "ShoulderPoint = " & Math.Round(udtSetting.ShoulderPoint, udtGlobal.RoundUnits).ToString(System.Globalization.CultureInfo.InvariantCulture) & ", " &
                    "ShoulderLength = " & Math.Round(udtSetting.ShoulderLength, udtGlobal.RoundUnits).ToString(System.Globalization.CultureInfo.InvariantCulture) & ", " &
                    "CollarPoint = " & Math.Round(udtSetting.CollarPoint, udtGlobal.RoundUnits).ToString(System.Globalization.CultureInfo.InvariantCulture) & ", " &
                    "CollarSpread = " & Math.Round(udtSetting.CollarSpread, udtGlobal.RoundUnits).ToString(System.Globalization.CultureInfo.InvariantCulture) & ", " &
                    "CollarWidth = " & Math.Round(udtSetting.CollarWidth, udtGlobal.RoundUnits).ToString(System.Globalization.CultureInfo.InvariantCulture) & ", " &
                    "CollarBandWidth = " & Math.Round(udtSetting.CollarBandWidth, udtGlobal.RoundUnits).ToString(System.Globalization.CultureInfo.InvariantCulture) & ", " &
                    "CollarBandHeight = " & Math.Round(udtSetting.CollarBandHeight, udtGlobal.RoundUnits).ToString(System.Globalization.CultureInfo.InvariantCulture) & ", " &
                    "NotchWidth = " & Math.Round(udtSetting.NotchWidth, udtGlobal.RoundUnits).ToString(System.Globalization.CultureInfo.InvariantCulture) & ", " &
                    "NotchDepth = " & Math.Round(udtSetting.NotchDepth, udtGlobal.RoundUnits).ToString(System.Globalization.CultureInfo.InvariantCulture) & ", " &
                    "NotchAngle = " & Math.Round(udtSetting.NotchAngle, udtGlobal.RoundUnits).ToString(System.Globalization.CultureInfo.InvariantCulture) & ", " &
                    "PeakDepth = " & Math.Round(udtSetting.PeakDepth, udtGlobal.RoundUnits).ToString(System.Globalization.CultureInfo.InvariantCulture) & ", " &
                    "LapelWidth = " & Math.Round(udtSetting.LapelWidth, udtGlobal.RoundUnits).ToString(System.Globalization.CultureInfo.InvariantCulture) & ", " &
                    "LapelAngle = " & Math.Round(udtSetting.LapelAngle, udtGlobal.RoundUnits).ToString(System.Globalization.CultureInfo.InvariantCulture) & ", " &
                    "NotchPoint = " & Math.Round(udtSetting.NotchPoint, udtGlobal.RoundUnits).ToString(System.Globalization.CultureInfo.InvariantCulture) & ", " &
                    "SleeveGathers = " & Math.Round(udtSetting.SleeveGathers, udtGlobal.RoundUnits).ToString(System.Globalization.CultureInfo.InvariantCulture) & ", " &
                    "SleeveHemCir = " & Math.Round(udtSetting.SleeveHemCir, udtGlobal.RoundUnits).ToString(System.Globalization.CultureInfo.InvariantCulture) & ", " &
                    "SleeveLength = " & Math.Round(udtSetting.SleeveLength, udtGlobal.RoundUnits).ToString(System.Globalization.CultureInfo.InvariantCulture) & ", " &
                    "SleeveCapHeight = " & Math.Round(udtSetting.SleeveCapHeight, udtGlobal.RoundUnits).ToString(System.Globalization.CultureInfo.InvariantCulture) & ", " &
                    "SleeveHemWidth = " & Math.Round(udtSetting.SleeveHemWidth, udtGlobal.RoundUnits).ToString(System.Globalization.CultureInfo.InvariantCulture) & ", " &
                    "SleeveElbowDepth = " & Math.Round(udtSetting.SleeveElbowDepth, udtGlobal.RoundUnits).ToString(System.Globalization.CultureInfo.InvariantCulture) & ", " &
                    "SleeveElbowCir = " & Math.Round(udtSetting.SleeveElbowCir, udtGlobal.RoundUnits).ToString(System.Globalization.CultureInfo.InvariantCulture) & ", " &
                    "SleevePleatWidth = " & Math.Round(udtSetting.SleevePleatWidth, udtGlobal.RoundUnits).ToString(System.Globalization.CultureInfo.InvariantCulture) & ", " &
                    "SleeveCapEase = " & Math.Round(udtSetting.SleeveCapEase, udtGlobal.RoundUnits).ToString(System.Globalization.CultureInfo.InvariantCulture) & ", " &
                    "SleeveFlare = " & Math.Round(CDec(udtSetting.SleeveFlare), udtGlobal.RoundUnits).ToString(System.Globalization.CultureInfo.InvariantCulture) & ", " &
                    "SleeveCuffWidth = " & Math.Round(udtSetting.SleeveCuffWidth, udtGlobal.RoundUnits).ToString(System.Globalization.CultureInfo.InvariantCulture) & ", " &
                    "SleeveCuffLength = " & Math.Round(udtSetting.SleeveCuffLength, udtGlobal.RoundUnits).ToString(System.Globalization.CultureInfo.InvariantCulture) & ", " &
                    "CapDiff = " & gdCapDiff.ToString(System.Globalization.CultureInfo.InvariantCulture) & ", " &
                    "FDartPosition = " & Math.Round(udtSetting.FDartPosition, udtGlobal.RoundUnits).ToString(System.Globalization.CultureInfo.InvariantCulture) & ", " &
                    "BDartPosition = " & Math.Round(udtSetting.BDartPosition, udtGlobal.RoundUnits).ToString(System.Globalization.CultureInfo.InvariantCulture) & ", " &
                    "FTorsoDartPosition = " & Math.Round(udtSetting.FTorsoDartPosition, udtGlobal.RoundUnits).ToString(System.Globalization.CultureInfo.InvariantCulture) & ", " &
                    "BTorsoDartPosition = " & Math.Round(udtSetting.BTorsoDartPosition, udtGlobal.RoundUnits).ToString(System.Globalization.CultureInfo.InvariantCulture) & ", " &
                    "LFDartLength = " & Math.Round(udtSetting.LFDartLength, udtGlobal.RoundUnits).ToString(System.Globalization.CultureInfo.InvariantCulture) & ", " &
                    "LBDartLength = " & Math.Round(udtSetting.LBDartLength, udtGlobal.RoundUnits).ToString(System.Globalization.CultureInfo.InvariantCulture) & ", " &
                    "UFDartLength = " & Math.Round(udtSetting.UFDartLength, udtGlobal.RoundUnits).ToString(System.Globalization.CultureInfo.InvariantCulture) & ", " &
                    "UBDartLength = " & Math.Round(udtSetting.UBDartLength, udtGlobal.RoundUnits).ToString(System.Globalization.CultureInfo.InvariantCulture) & ", " &
                    "BShoulderDartLength = " & Math.Round(udtSetting.BShoulderDartLength, udtGlobal.RoundUnits).ToString(System.Globalization.CultureInfo.InvariantCulture) & ", " &
                    "ShoulderDartPos = " & Math.Round(udtSetting.ShoulderDartPos, udtGlobal.RoundUnits).ToString(System.Globalization.CultureInfo.InvariantCulture) & ", " &
                    "DartOverride = " & Math.Round(udtSetting.DartOverride, udtGlobal.RoundUnits).ToString(System.Globalization.CultureInfo.InvariantCulture) & ", " &
                    "BustCupAdj = " & Math.Round(udtSetting.BustCupAdj, udtGlobal.RoundUnits).ToString(System.Globalization.CultureInfo.InvariantCulture) & ", " &
                    "SideArmPoint = " & Math.Round(udtSetting.SideArmPoint, udtGlobal.RoundUnits).ToString(System.Globalization.CultureInfo.InvariantCulture) & ", " &
                    "BustPtVert = " & Math.Round(udtSetting.DartPtVert, udtGlobal.RoundUnits).ToString(System.Globalization.CultureInfo.InvariantCulture) & ", " &
                    "BustPtHorz = " & Math.Round(udtSetting.DartPtHorz, udtGlobal.RoundUnits).ToString(System.Globalization.CultureInfo.InvariantCulture) & ", " &
                    "SideWaistPoint = " & Math.Round(udtSetting.SideWaistPoint, udtGlobal.RoundUnits).ToString(System.Globalization.CultureInfo.InvariantCulture) & ", " &
                    "SideHipPoint = " & Math.Round(udtSetting.SideHipPoint, udtGlobal.RoundUnits).ToString(System.Globalization.CultureInfo.InvariantCulture) & ", " &
                    "ArmDepth = " & Math.Round(udtSetting.ArmDropSetting, udtGlobal.RoundUnits).ToString(System.Globalization.CultureInfo.InvariantCulture) & ", " &
                    "TummyAdj = " & Math.Round(udtSetting.TummyAdj, udtGlobal.RoundUnits).ToString(System.Globalization.CultureInfo.InvariantCulture) & ", " &
                    "RaiseWaist = " & Math.Round(udtSetting.RaiseWaist, udtGlobal.RoundUnits).ToString(System.Globalization.CultureInfo.InvariantCulture) & ", " &
                    "Blousing = " & Math.Round(CDec(udtSetting.Blousing), udtGlobal.RoundUnits).ToString(System.Globalization.CultureInfo.InvariantCulture) & ", " &
                    "ButtonWidth = " & Math.Round(udtSetting.ButtonWidth, udtGlobal.RoundUnits).ToString(System.Globalization.CultureInfo.InvariantCulture) & ", " &
                    "SSMove = " & Math.Round(udtSetting.SSMove, udtGlobal.RoundUnits).ToString(System.Globalization.CultureInfo.InvariantCulture) & ", " &
                    "PantHemMove = " & Math.Round(udtSetting.PantHemMove, udtGlobal.RoundUnits).ToString(System.Globalization.CultureInfo.InvariantCulture) & ", " &
                    "CfDrop = " & Math.Round(udtSetting.CfDrop, udtGlobal.RoundUnits).ToString(System.Globalization.CultureInfo.InvariantCulture) & ", " &
                    "CbDrop = " & Math.Round(udtSetting.CbDrop, udtGlobal.RoundUnits).ToString(System.Globalization.CultureInfo.InvariantCulture) & ", " &
                    "SsDrop = " & Math.Round(udtSetting.SsDrop, udtGlobal.RoundUnits).ToString(System.Globalization.CultureInfo.InvariantCulture) & ", " &
                    "PantCuffWidth = " & Math.Round(udtSetting.PantCuffWidth, udtGlobal.RoundUnits).ToString(System.Globalization.CultureInfo.InvariantCulture) & ", " &
                    "KneeCir = " & Math.Round(udtSetting.KneeCir, udtGlobal.RoundUnits).ToString(System.Globalization.CultureInfo.InvariantCulture) & ", " &
                    "PantPanelWidth = " & Math.Round(CDec(udtSetting.PantPanelWidth), udtGlobal.RoundUnits).ToString(System.Globalization.CultureInfo.InvariantCulture) & ", " &
                    "PantFlare = " & Math.Round(CDec(udtSetting.PantFlare), udtGlobal.RoundUnits).ToString(System.Globalization.CultureInfo.InvariantCulture) & ", " &
                    "PantHemCir = " & Math.Round(CDec(udtSetting.PantHemCir), udtGlobal.RoundUnits).ToString(System.Globalization.CultureInfo.InvariantCulture) & ", " &
                    "KneeDepth = " & Math.Round(udtSetting.KneeDepth, udtGlobal.RoundUnits).ToString(System.Globalization.CultureInfo.InvariantCulture) & ", " &
                    "ShortsInseamLength = " & Math.Round(udtSetting.ShortsInseamLength, udtGlobal.RoundUnits).ToString(System.Globalization.CultureInfo.InvariantCulture) & ", " &
                    "SkirtGathers = " & Math.Round(udtSetting.SkirtGathers, udtGlobal.RoundUnits).ToString(System.Globalization.CultureInfo.InvariantCulture) & ", " &
                    "HemFlare = " & Math.Round(CDec(udtSetting.HemFlare), udtGlobal.RoundUnits).ToString(System.Globalization.CultureInfo.InvariantCulture) & ", " &
                    "Waistband = " & Math.Round(udtSetting.WaistbandWidth, udtGlobal.RoundUnits).ToString(System.Globalization.CultureInfo.InvariantCulture) & ", " &
                    "PleatWidth = " & Math.Round(udtSetting.PleatWidth, udtGlobal.RoundUnits).ToString(System.Globalization.CultureInfo.InvariantCulture) & ", " &
                    "KickPleatHeight = " & Math.Round(udtSetting.KickPleatHeight, udtGlobal.RoundUnits).ToString(System.Globalization.CultureInfo.InvariantCulture) & ", " &
                    "BeltWidth = " & Math.Round(udtSetting.BeltWidth, udtGlobal.RoundUnits).ToString(System.Globalization.CultureInfo.InvariantCulture) & ", " &
                    "LowWaist = " & Math.Round(udtSetting.LowWaist, udtGlobal.RoundUnits).ToString(System.Globalization.CultureInfo.InvariantCulture) & ", " &
                    "HipShape = " & Math.Round(udtSetting.HipShape, udtGlobal.RoundUnits).ToString(System.Globalization.CultureInfo.InvariantCulture) & ", " &
                    "HipDepth = " & Math.Round(udtSetting.HipDepth, udtGlobal.RoundUnits).ToString(System.Globalization.CultureInfo.InvariantCulture) & ", " &
                    "FlareDepth = " & Math.Round(CDec(udtSetting.FlareDepth), udtGlobal.RoundUnits).ToString(System.Globalization.CultureInfo.InvariantCulture) & ", " &
                    "StrapWidth = " & Math.Round(udtSetting.StrapWidth, udtGlobal.RoundUnits).ToString(System.Globalization.CultureInfo.InvariantCulture) & ", " &
                    "GodetHeight = " & Math.Round(udtSetting.GodetHeight, udtGlobal.RoundUnits).ToString(System.Globalization.CultureInfo.InvariantCulture) & ", " &
                    "GodetWidth = " & Math.Round(udtSetting.GodetWidth, udtGlobal.RoundUnits).ToString(System.Globalization.CultureInfo.InvariantCulture) & ", " &
                    "RuffleWidth = " & Math.Round(udtSetting.RuffleWidth, udtGlobal.RoundUnits).ToString(System.Globalization.CultureInfo.InvariantCulture) & ", " &
                    "RuffleGathers = " & Math.Round(udtSetting.RuffleGathers, udtGlobal.RoundUnits).ToString(System.Globalization.CultureInfo.InvariantCulture) & ", " &
                    "CrotchWidth = " & Math.Round(udtSetting.CrotchWidth, udtGlobal.RoundUnits).ToString(System.Globalization.CultureInfo.InvariantCulture) & ", " &
                    "FrontHemDepth = " & Math.Round(CDec(udtSetting.FrontHemDepth), udtGlobal.RoundUnits).ToString(System.Globalization.CultureInfo.InvariantCulture) & ", " &
                    "CfExtension = " & Math.Round(udtSetting.CfExtension, udtGlobal.RoundUnits).ToString(System.Globalization.CultureInfo.InvariantCulture) & ", " &
                    "CbExtension = " & Math.Round(udtSetting.CbExtension, udtGlobal.RoundUnits).ToString(System.Globalization.CultureInfo.InvariantCulture) & ", " &
                    "ChestEase = " & Math.Round(udtSetting.ChestEase, udtGlobal.RoundUnits).ToString(System.Globalization.CultureInfo.InvariantCulture) & ", " &
                    "WaistEase = " & Math.Round(udtSetting.WaistEase, udtGlobal.RoundUnits).ToString(System.Globalization.CultureInfo.InvariantCulture) & ", " &
                    "HipEase = " & Math.Round(udtSetting.HipEase, udtGlobal.RoundUnits).ToString(System.Globalization.CultureInfo.InvariantCulture) & ", " &
                    "CrotchEase = " & Math.Round(udtSetting.CrotchEase, udtGlobal.RoundUnits).ToString(System.Globalization.CultureInfo.InvariantCulture) & ", " &
                    "SeamAll = " & Math.Round(udtSetting.SeamAll, udtGlobal.RoundUnits).ToString(System.Globalization.CultureInfo.InvariantCulture) & ", " &
                    "HemWidth = " & Math.Round(udtSetting.HemWidth, udtGlobal.RoundUnits).ToString(System.Globalization.CultureInfo.InvariantCulture) & ", " &
                    "FacingWidth = " & Math.Round(udtSetting.FacingWidth, udtGlobal.RoundUnits).ToString(System.Globalization.CultureInfo.InvariantCulture) & ", " &
                    "CfWaistDepth = " & Math.Round(udtSetting.CfWaistDepth, udtGlobal.RoundUnits).ToString(System.Globalization.CultureInfo.InvariantCulture) & ", " &
                    "CbWaistDepth = " & Math.Round(udtSetting.CbWaistDepth, udtGlobal.RoundUnits).ToString(System.Globalization.CultureInfo.InvariantCulture) & ", " &
                    "FYokeDepth = " & Math.Round(udtSetting.FYokeDepth, udtGlobal.RoundUnits).ToString(System.Globalization.CultureInfo.InvariantCulture) & ", " &
                    "BYokeDepth = " & Math.Round(udtSetting.BYokeDepth, udtGlobal.RoundUnits).ToString(System.Globalization.CultureInfo.InvariantCulture) & ", " &
                    "YokeGathers = " & Math.Round(udtSetting.YokeGathers, udtGlobal.RoundUnits).ToString(System.Globalization.CultureInfo.InvariantCulture) & ", " &
                    "LYokeDepth = " & Math.Round(udtSetting.LYokeDepth, udtGlobal.RoundUnits).ToString(System.Globalization.CultureInfo.InvariantCulture) & ", " &
                    "TrainLength = " & Math.Round(CDec(udtSetting.TrainLength), udtGlobal.RoundUnits).ToString(System.Globalization.CultureInfo.InvariantCulture) & ", " &
                    "StretchType = " & Math.Round(CDec(udtSetting.StretchType), udtGlobal.RoundUnits).ToString(System.Globalization.CultureInfo.InvariantCulture) & ", " &
                    "PantyStretch = " & Math.Round(CDec(udtSetting.PantyStretchType), udtGlobal.RoundUnits).ToString(System.Globalization.CultureInfo.InvariantCulture) & ", " &
                    "FootLength = " & Math.Round(udtSetting.FootLength, udtGlobal.RoundUnits).ToString(System.Globalization.CultureInfo.InvariantCulture) & ", " &
                    "CfLength = " & Math.Round(udtSetting.CfLength, udtGlobal.RoundUnits).ToString(System.Globalization.CultureInfo.InvariantCulture) & ", " &
                    "DartWidth = " & Math.Round(udtSetting.DartWidth, udtGlobal.RoundUnits).ToString(System.Globalization.CultureInfo.InvariantCulture) & ", " &
                    "BodyType = " & udtGlobal.BodyType &
                    " WHERE StyleName = @StyleName" &
                    " AND GarmentType = " & giGarmentType &
                    " AND ProgramFlag = " & udtGlobal.ProgramFlag

            ' The statement above writes each value as literal text. Each value is rounded by
            ' Math.Round to udtGlobal.RoundUnits decimal places, then formatted with
            ' InvariantCulture so the decimal separator is always a period whatever the regional
            ' settings; a comma would split one value into two SQL items. Math.Round with a digit
            ' count rounds halves to even: with RoundUnits = 2, a FinLength of 1.235 is stored as
            ' 1.24 but 1.225 as 1.22. Fields wrapped in CDec are converted to Decimal before
            ' rounding. CapDiff is written from gdCapDiff without rounding, and BodyType is
            ' appended as it stands.
            cmd.CommandText = sSQL
            ' This is the same empty-string substitution as the insert, so the WHERE clause finds
            ' a row that was created under a Nothing name.
            cmd.Parameters.AddWithValue("@StyleName", If(udtStyle.StyleName, ""))
            ' Updates every row that matches all three keys. If several rows share the key they
            ' all receive the same values; if none match, nothing is written.
            cmd.ExecuteNonQuery()

        Catch ex As Exception

            Dim strProcName As String
            strProcName = System.Reflection.MethodBase.GetCurrentMethod().Name
            ' The error is reported under the name UpdateStyleSettings and swallowed, so
            ' SaveStyleSettings finishes normally even when the values were not saved.
            GeneralError(strProcName, ex)

        Finally

            ' Closes the connection whether the update succeeded or failed, keeping each routine's
            ' connection local to that routine.
            cnn.Close()

        End Try

    End Sub


    ''' <summary>
    ''' Follows the same two-step pattern as SaveStyleSettings but targets the StyleSettings2 table:
    ''' it inserts the key row, then hands off to UpdateStyleSettings2 to fill that table's
    ''' remaining columns.
    ''' </summary>
    Friend Sub SaveStyleSettings2()

        Dim sSQL As String = ""
        ' This is a separate connection from the one SaveStyleSettings used, so the two tables are
        ' written through independent connections, with no shared transaction between them.
        Dim cnn As New SqlCeConnection(gsLibStylesData)
        Dim cmd As New SqlCeCommand

        Try

            cmd.Connection = cnn
            ' Opening inside the Try means a database that cannot be reached is reported through
            ' GeneralError, not raised to the caller.
            cnn.Open()

            'begin sql statement
            sSQL = "INSERT INTO StyleSettings2(StyleName, GarmentType, ProgramFlag) VALUES (" &
                "@StyleName, " & giGarmentType & ", " & udtGlobal.ProgramFlag & ")"
            ' The key values are built exactly as in SaveStyleSettings, so a style's rows in
            ' StyleSettings and StyleSettings2 carry the same name, garment type and program flag.
            cmd.CommandText = sSQL
            ' Nothing becomes an empty string here too, matching the first table's key for the
            ' same style.
            cmd.Parameters.AddWithValue("@StyleName", If(udtStyle.StyleName, ""))
            ' As with the first table, the new row holds only its keys until UpdateStyleSettings2
            ' runs.
            cmd.ExecuteNonQuery()

        Catch ex As Exception

            Dim strProcName As String
            strProcName = System.Reflection.MethodBase.GetCurrentMethod().Name
            ' The error is logged as SaveStyleSettings2 and not rethrown, so the follow-up call
            ' below still happens.
            GeneralError(strProcName, ex)

        Finally

            ' Releases this connection before UpdateStyleSettings2 runs.
            cnn.Close()

        End Try

        ' This call is placed after the Finally, so it runs whether or not the insert succeeded,
        ' just as in SaveStyleSettings.
        Call UpdateStyleSettings2()


    End Sub


End Module
