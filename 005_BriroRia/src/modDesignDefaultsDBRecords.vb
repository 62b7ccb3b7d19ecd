' Reads, writes and deletes rows of the Defaults table in the SQL Server Compact database named by
' gsLibStylesData, moving values between those rows and the shared udtDefault structure. A row is
' keyed by ChartName, GarmentType and ProgramFlag. Chart rows use udtMeas.ChartName and a garment
' type; one fixed row per ProgramFlag, named 'Temp Defaults' with GarmentType 0, holds working
' defaults. Loading is layered: LoadFactoryDefaultSettings, then the temp row, then the chart row,
' each layer overwriting only fields whose columns are non-null. Saving is a pair of calls: an
' INSERT of the key columns, then an UPDATE that writes every value column under the same key. The
' database work in each method sits in a Try whose Catch passes the exception and the method's
' name to GeneralError.
Option Strict Off
Option Explicit On

Imports System.Data.SqlServerCe
Imports System.Globalization

''' <summary>
''' Option Strict Off lets the loaders assign DBRow.Item, typed Object, directly to typed udtDefault
''' fields, with the conversion done at run time. A column whose value cannot convert to its field's
''' type therefore throws at that assignment. The Catch then hands it to GeneralError, and every
''' later assignment in that row is skipped.
''' </summary>
Module modDesignDefaultsDBRecords

    'Checks for a DesignDefaults record that matches
    'the current chart name
    Friend Function CheckforDesignDefaultsRecord() As Boolean

        ' The connection is only handed to the data adapter. Fill opens a closed connection itself
        ' and closes it again when it finishes, so this method needs no explicit Open or Close.
        Dim DBCnn As New SqlCeConnection(gsLibStylesData)
        Dim sSQL As String
        ' The table lives only for this call and is disposed in Finally; only its row count is
        ' used.
        Dim DBds As New DataTable

        ' Starting from False means the function also returns False when the query throws, because
        ' the Catch never sets the result. A caller therefore sees "no row" and "query failed" the
        ' same way.
        CheckforDesignDefaultsRecord = False

        Try
            ' The chart name goes in as a parameter, while GarmentType from udtDefault and
            ' ProgramFlag from udtGlobal are concatenated as numbers. UpdateDesignDefaultsRecord
            ' and DeleteDesignDefaultsRecord build the same three-part key, so a row found here is
            ' the one they rewrite or delete. LoadDesignDefaultsRecord uses its iGarmentType
            ' argument instead and finds the same row only when that argument equals
            ' udtDefault.GarmentType.
            sSQL = "SELECT * FROM Defaults WHERE ChartName = @ChartName AND GarmentType = " & udtDefault.GarmentType & " AND ProgramFlag = " & udtGlobal.ProgramFlag

            'create a new data adapter based on the select string
            Dim DBda As SqlCeDataAdapter = New SqlCeDataAdapter(sSQL, DBCnn)
            ' If(..., String.Empty) replaces a Nothing chart name with an empty string, so the
            ' parameter always carries a string value.
            DBda.SelectCommand.Parameters.AddWithValue("@ChartName", If(udtMeas.ChartName, String.Empty))

            'populate the dataset  
            DBda.Fill(DBds)

            'This part checks whether there is 
            'a record of the chart in the DESIGNDEFAULTS table
            If DBds.Rows.Count = 0 Then
                ' Any count of one or more counts as found; rows sharing the same key are not told
                ' apart here.
                CheckforDesignDefaultsRecord = False
            Else
                CheckforDesignDefaultsRecord = True
            End If


        Catch ex As Exception
            ' GetCurrentMethod.Name gives this function's own name, which goes to GeneralError
            ' together with the exception.
            Dim st As String = Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(st, ex)
        Finally
            ' Disposing in Finally runs whether Fill succeeded or threw; the result was set before
            ' this point and does not depend on the table.
            DBds.Dispose()
        End Try

    End Function

    'Checks for the temporary DesignDefaults record
    Friend Function CheckforTempDesignDefaultsRecord() As Boolean

        ' Works the same way as CheckforDesignDefaultsRecord: Fill opens and closes the
        ' connection, and the result stays False on error.
        Dim DBCnn As New SqlCeConnection(gsLibStylesData)
        Dim sSQL As String
        Dim DBds As New DataTable

        CheckforTempDesignDefaultsRecord = False

        Try
            ' The temp row is identified by the literal chart name 'Temp Defaults' and GarmentType
            ' 0, so there is one such key per ProgramFlag. It shares the Defaults table with chart
            ' rows, so a chart given that exact name with garment type 0 would share its key.
            ' LoadTempDesignDefaultsRecord, UpdateTempDesignDefaults and
            ' DeleteTempDesignDefaultsRecord use the same key.
            sSQL = "SELECT * FROM Defaults WHERE ChartName = 'Temp Defaults' AND GarmentType = 0 AND ProgramFlag = " & udtGlobal.ProgramFlag

            'create a new data adapter based on the select string
            Dim DBda As SqlCeDataAdapter = New SqlCeDataAdapter(sSQL, DBCnn)

            'populate the dataset  
            DBda.Fill(DBds)

            'This part checks whether there is 
            'a record of the chart in the DESIGNDEFAULTS table
            If DBds.Rows.Count = 0 Then
                ' No temp row yet; SaveTempDesignDefaults is the method that creates one.
                CheckforTempDesignDefaultsRecord = False
            Else
                CheckforTempDesignDefaultsRecord = True
            End If

        Catch ex As Exception
            Dim st As String = Reflection.MethodBase.GetCurrentMethod.Name
            ' The exception is reported and the function returns False, the value set before the
            ' Try.
            GeneralError(st, ex)
        Finally
            DBds.Dispose()
        End Try

    End Function

    ''' <summary>
    ''' Fills udtDefault for the current chart and the given garment type. When gbLoadStyle is
    ''' False, factory settings and the temp row are laid down first, and the chart row found here
    ''' then overrides only the fields whose columns are non-null. When gbLoadStyle is True, neither
    ''' earlier step runs, so fields absent from the chart row keep whatever udtDefault held before
    ''' the call. The neck point split at the end runs in every case, even when no row matched.
    ''' </summary>
    Friend Sub LoadDesignDefaultsRecord(iGarmentType As Integer)

        'If a new style settings is not being loaded the load factory defaults
        'use the most recent factory defaults for the Waist area contour
        If gbLoadStyle = False Then
            ' Order matters: factory defaults first, then the temp row, so any non-null temp
            ' column overrides the factory value. LoadTempDesignDefaultsRecord also calls
            ' SetNewGlobals under the same gbLoadStyle test, so on this path SetNewGlobals runs
            ' twice: once inside that call and once after the chart row below.
            LoadFactoryDefaultSettings()
            LoadTempDesignDefaultsRecord()
        End If

        ' As in the check functions, the adapter's Fill opens and closes this connection.
        Dim DBCnn As New SqlCeConnection(gsLibStylesData)
        Dim sSQL As String
        Dim DBds As New DataTable

        Try
            ' The garment type comes from the iGarmentType argument, not udtDefault.GarmentType.
            ' For example, with udtDefault.GarmentType 2 and iGarmentType 3,
            ' CheckforDesignDefaultsRecord and this load look at different rows.
            sSQL = "SELECT * FROM Defaults WHERE ChartName = @ChartName AND GarmentType = " & iGarmentType & " AND ProgramFlag = " & udtGlobal.ProgramFlag

            'create a new data adapter based on the select string
            Dim DBda As SqlCeDataAdapter = New SqlCeDataAdapter(sSQL, DBCnn)
            ' Nothing becomes an empty string so the parameter always has a string value, matching
            ' the check, update and delete methods.
            DBda.SelectCommand.Parameters.AddWithValue("@ChartName", If(udtMeas.ChartName, String.Empty))

            'populate the dataset  
            DBda.Fill(DBds)

            ' When no row matches, nothing is overwritten, and control falls through to
            ' SetNewGlobals and the neck point step with the values left by the earlier layers.
            If DBds.Rows.Count <> 0 Then

                ' Only the first row is read. The query has no ORDER BY, so if several rows share
                ' the key, which one comes first is not fixed by this code.
                Dim DBRow As DataRow
                DBRow = DBds.Rows(0)

                ' must check for dbnull values before trying to assign these values 
                ' to the record structure, otherwise they will cause an error

                If (DBNull.Value.Equals(DBRow.Item("Seams")) = False) Then udtDefault.SeamAll = DBRow.Item("Seams")
                ' Like the Seams line above, each column is copied only when non-null, so a null
                ' keeps the value from an earlier layer instead of resetting it. Some column and
                ' field names differ (Seams to SeamAll, Facing to FacingWidth, PktBag to BagDepth,
                ' SheathLengthOption to SheathLenOption, PantsAnkle to PantAnkleLen). The UPDATE
                ' builders use the same pairs, and a new column must be added to all four places
                ' for a save and reload to round-trip.
                If (DBNull.Value.Equals(DBRow.Item("Facing")) = False) Then udtDefault.FacingWidth = DBRow.Item("Facing")
                If (DBNull.Value.Equals(DBRow.Item("Hem")) = False) Then udtDefault.HemWidth = DBRow.Item("Hem")
                If (DBNull.Value.Equals(DBRow.Item("SleeveHemWidth")) = False) Then udtDefault.SleeveHemWidth = DBRow.Item("SleeveHemWidth")
                If (DBNull.Value.Equals(DBRow.Item("SleeveElbowDepth")) = False) Then udtDefault.SleeveElbowDepth = DBRow.Item("SleeveElbowDepth")
                If (DBNull.Value.Equals(DBRow.Item("SleeveElbowCir")) = False) Then udtDefault.SleeveElbowCir = DBRow.Item("SleeveElbowCir")
                If (DBNull.Value.Equals(DBRow.Item("SleeveFlare")) = False) Then udtDefault.SleeveFlare = DBRow.Item("SleeveFlare")
                If (DBNull.Value.Equals(DBRow.Item("SleeveCuffWidth")) = False) Then udtDefault.SleeveCuffWidth = DBRow.Item("SleeveCuffWidth")
                If (DBNull.Value.Equals(DBRow.Item("SleeveCuffLength")) = False) Then udtDefault.SleeveCuffLength = DBRow.Item("SleeveCuffLength")
                If (DBNull.Value.Equals(DBRow.Item("SleeveCapHeight")) = False) Then udtDefault.SleeveCapHeight = DBRow.Item("SleeveCapHeight")
                If (DBNull.Value.Equals(DBRow.Item("SleeveGathers")) = False) Then udtDefault.SleeveGathers = DBRow.Item("SleeveGathers")
                If (DBNull.Value.Equals(DBRow.Item("CollarWidth")) = False) Then udtDefault.CollarWidth = DBRow.Item("CollarWidth")
                If (DBNull.Value.Equals(DBRow.Item("WaistFit")) = False) Then udtDefault.WaistFit = DBRow.Item("WaistFit")
                If (DBNull.Value.Equals(DBRow.Item("HemFlare")) = False) Then udtDefault.HemFlare = DBRow.Item("HemFlare")
                If (DBNull.Value.Equals(DBRow.Item("FlareDepth")) = False) Then udtDefault.FlareDepth = DBRow.Item("FlareDepth")
                If (DBNull.Value.Equals(DBRow.Item("CfExtension")) = False) Then udtDefault.CfExtension = DBRow.Item("CfExtension")
                If (DBNull.Value.Equals(DBRow.Item("CbExtension")) = False) Then udtDefault.CbExtension = DBRow.Item("CbExtension")
                If (DBNull.Value.Equals(DBRow.Item("WaistbandWidth")) = False) Then udtDefault.WaistbandWidth = DBRow.Item("WaistbandWidth")
                ' CInt rounds half to even, so a stored 20.5 becomes 20 and 21.5 becomes 22.
                ' PantHemCir and the Pants…Hem columns below go through the same conversion in
                ' this method.
                If (DBNull.Value.Equals(DBRow.Item("KneeDepth")) = False) Then udtDefault.KneeDepth = CInt(DBRow.Item("KneeDepth"))
                If (DBNull.Value.Equals(DBRow.Item("KneeWidth")) = False) Then udtDefault.KneeWidth = DBRow.Item("KneeWidth")
                If (DBNull.Value.Equals(DBRow.Item("PantFlare")) = False) Then udtDefault.PantFlare = DBRow.Item("PantFlare")
                If (DBNull.Value.Equals(DBRow.Item("PantHemCir")) = False) Then udtDefault.PantHemCir = CInt(DBRow.Item("PantHemCir"))
                If (DBNull.Value.Equals(DBRow.Item("PantCrotchCut")) = False) Then udtDefault.PantCrotchCut = DBRow.Item("PantCrotchCut")
                If (DBNull.Value.Equals(DBRow.Item("PktOpen")) = False) Then udtDefault.PktOpen = DBRow.Item("PktOpen")
                If (DBNull.Value.Equals(DBRow.Item("PktDepth")) = False) Then udtDefault.PktDepth = DBRow.Item("PktDepth")
                If (DBNull.Value.Equals(DBRow.Item("PktBag")) = False) Then udtDefault.BagDepth = DBRow.Item("PktBag")
                If (DBNull.Value.Equals(DBRow.Item("SleeveShortLen")) = False) Then udtDefault.SleeveShortLen = DBRow.Item("SleeveShortLen")
                If (DBNull.Value.Equals(DBRow.Item("SleeveShortHem")) = False) Then udtDefault.SleeveShortHem = DBRow.Item("SleeveShortHem")
                If (DBNull.Value.Equals(DBRow.Item("SleeveElbowLen")) = False) Then udtDefault.SleeveElbowLen = DBRow.Item("SleeveElbowLen")
                If (DBNull.Value.Equals(DBRow.Item("SleeveElbowHem")) = False) Then udtDefault.SleeveElbowHem = DBRow.Item("SleeveElbowHem")
                If (DBNull.Value.Equals(DBRow.Item("SleeveThreeQtrLen")) = False) Then udtDefault.SleeveThreeQtrLen = DBRow.Item("SleeveThreeQtrLen")
                If (DBNull.Value.Equals(DBRow.Item("SleeveThreeQtrHem")) = False) Then udtDefault.SleeveThreeQtrHem = DBRow.Item("SleeveThreeQtrHem")
                If (DBNull.Value.Equals(DBRow.Item("SleeveWristLen")) = False) Then udtDefault.SleeveWristLen = DBRow.Item("SleeveWristLen")
                If (DBNull.Value.Equals(DBRow.Item("SleeveWristHem")) = False) Then udtDefault.SleeveWristHem = DBRow.Item("SleeveWristHem")
                If (DBNull.Value.Equals(DBRow.Item("SleeveLengthOption")) = False) Then udtDefault.SleeveLengthOption = DBRow.Item("SleeveLengthOption")
                If (DBNull.Value.Equals(DBRow.Item("SheathShortLen")) = False) Then udtDefault.SheathShortLen = DBRow.Item("SheathShortLen")
                If (DBNull.Value.Equals(DBRow.Item("SheathMiniLen")) = False) Then udtDefault.SheathMiniLen = DBRow.Item("SheathMiniLen")
                If (DBNull.Value.Equals(DBRow.Item("SheathKneeLen")) = False) Then udtDefault.SheathKneeLen = DBRow.Item("SheathKneeLen")
                If (DBNull.Value.Equals(DBRow.Item("SheathMidiLen")) = False) Then udtDefault.SheathMidiLen = DBRow.Item("SheathMidiLen")
                If (DBNull.Value.Equals(DBRow.Item("SheathMaxiLen")) = False) Then udtDefault.SheathMaxiLen = DBRow.Item("SheathMaxiLen")
                If (DBNull.Value.Equals(DBRow.Item("SheathFloorLen")) = False) Then udtDefault.SheathFloorLen = DBRow.Item("SheathFloorLen")
                If (DBNull.Value.Equals(DBRow.Item("SheathLengthOption")) = False) Then udtDefault.SheathLenOption = DBRow.Item("SheathLengthOption")
                If (DBNull.Value.Equals(DBRow.Item("SkirtMiniLen")) = False) Then udtDefault.SkirtMiniLen = DBRow.Item("SkirtMiniLen")
                If (DBNull.Value.Equals(DBRow.Item("SkirtKneeLen")) = False) Then udtDefault.SkirtKneeLen = DBRow.Item("SkirtKneeLen")
                If (DBNull.Value.Equals(DBRow.Item("SkirtMidiLen")) = False) Then udtDefault.SkirtMidiLen = DBRow.Item("SkirtMidiLen")
                If (DBNull.Value.Equals(DBRow.Item("SkirtMaxiLen")) = False) Then udtDefault.SkirtMaxiLen = DBRow.Item("SkirtMaxiLen")
                If (DBNull.Value.Equals(DBRow.Item("SkirtFloorLen")) = False) Then udtDefault.SkirtFloorLen = DBRow.Item("SkirtFloorLen")
                If (DBNull.Value.Equals(DBRow.Item("SkirtLengthOption")) = False) Then udtDefault.SkirtLenOption = DBRow.Item("SkirtLengthOption")
                If (DBNull.Value.Equals(DBRow.Item("PantsAnkle")) = False) Then udtDefault.PantAnkleLen = DBRow.Item("PantsAnkle")
                ' The hem columns are converted with CInt here, but LoadTempDesignDefaultsRecord
                ' assigns its matching hem columns without CInt and relies on implicit conversion.
                If (DBNull.Value.Equals(DBRow.Item("PantsAnkleHem")) = False) Then udtDefault.PantAnkleHem = CInt(DBRow.Item("PantsAnkleHem"))
                If (DBNull.Value.Equals(DBRow.Item("PantsBermuda")) = False) Then udtDefault.PantBermudaLen = DBRow.Item("PantsBermuda")
                If (DBNull.Value.Equals(DBRow.Item("PantsBermudaHem")) = False) Then udtDefault.PantBermudaHem = CInt(DBRow.Item("PantsBermudaHem"))
                If (DBNull.Value.Equals(DBRow.Item("PantsCapri")) = False) Then udtDefault.PantCapriLen = DBRow.Item("PantsCapri")
                If (DBNull.Value.Equals(DBRow.Item("PantsCapriHem")) = False) Then udtDefault.PantCapriHem = CInt(DBRow.Item("PantsCapriHem"))
                If (DBNull.Value.Equals(DBRow.Item("PantsKnee")) = False) Then udtDefault.PantKneeLen = DBRow.Item("PantsKnee")
                If (DBNull.Value.Equals(DBRow.Item("PantsKneeHem")) = False) Then udtDefault.PantKneeHem = CInt(DBRow.Item("PantsKneeHem"))
                If (DBNull.Value.Equals(DBRow.Item("PantsShorts")) = False) Then udtDefault.PantShortsLen = DBRow.Item("PantsShorts")
                If (DBNull.Value.Equals(DBRow.Item("PantsShortsHem")) = False) Then udtDefault.PantShortsHem = CInt(DBRow.Item("PantsShortsHem"))
                If (DBNull.Value.Equals(DBRow.Item("PantLengthOption")) = False) Then udtDefault.PantLengthOption = DBRow.Item("PantLengthOption")
                ' Notes is read only by this loader; the temp loader never reads the column, so
                ' the temp layer contributes no Notes value.
                If (DBNull.Value.Equals(DBRow.Item("Notes")) = False) Then udtDefault.Notes = DBRow.Item("Notes")

            End If
            'Set the global values to the values in the DESIGNDEFAULTS table
            If gbLoadStyle = False Then SetNewGlobals()
            'set the correct values for the neck point since the DESIGNDEFAULTS table
            'stores the correct value for SF only which can be negative and the actual 
            'values for the SB and QF
            If udtDefault.NeckPoint = 0 Then
                ' NeckPoint is not read from the Defaults row in this method, so the split uses
                ' whatever udtDefault.NeckPoint holds at this point, after SetNewGlobals when that
                ' ran. In all three branches FNeckPoint ends as the negation of NeckPoint and
                ' BNeckPoint as NeckPoint itself; 0 gives 0 and 0.
                udtDefault.FNeckPoint = 0
                udtDefault.BNeckPoint = 0
            ElseIf udtDefault.NeckPoint > 0 Then
                ' Example: NeckPoint 0.5 gives FNeckPoint -0.5 and BNeckPoint 0.5.
                udtDefault.FNeckPoint = -udtDefault.NeckPoint
                udtDefault.BNeckPoint = udtDefault.NeckPoint
            ElseIf udtDefault.NeckPoint < 0 Then
                ' Math.Abs of a negative value is its negation. Example: NeckPoint -0.25 gives
                ' FNeckPoint 0.25 and BNeckPoint -0.25.
                udtDefault.FNeckPoint = Math.Abs(udtDefault.NeckPoint)
                udtDefault.BNeckPoint = udtDefault.NeckPoint
            End If

        Catch ex As Exception
            Dim st As String = Reflection.MethodBase.GetCurrentMethod.Name
            ' An exception partway through the field copies leaves udtDefault holding a mix of row
            ' values and earlier values. It also skips SetNewGlobals and the neck point step.
            GeneralError(st, ex)
        Finally
            DBds.Dispose()
        End Try

    End Sub

    ''' <summary>
    ''' Creates the current chart's row in two steps. The INSERT here sets only the three key
    ''' columns, and UpdateDesignDefaultsRecord then writes every value column under the same key.
    ''' </summary>
    Friend Sub SaveDesignDefaultsRecord()

        Dim DBCnn As New SqlCeConnection(gsLibStylesData)
        Dim DBCmd As New SqlCeCommand

        Try
            DBCmd.Connection = DBCnn
            ' Commands, unlike the adapter's Fill, need the connection opened explicitly before
            ' ExecuteNonQuery.
            DBCnn.Open()

            Dim sSQL As String
            ' The insert supplies no value columns; they stay as the table gives them until the
            ' update below runs. GarmentType is taken from udtDefault, which is the same source
            ' the update's WHERE clause uses, so the two statements address the same key.
            sSQL = "INSERT INTO Defaults(ChartName, GarmentType, ProgramFlag) VALUES (@ChartName, " & udtDefault.GarmentType & ", " & udtGlobal.ProgramFlag & ")"

            DBCmd.CommandText = sSQL
            ' The same Nothing-to-empty substitution as the other chart-keyed statements, so the
            ' inserted name matches what the update looks for.
            DBCmd.Parameters.AddWithValue("@ChartName", If(udtMeas.ChartName, String.Empty))
            DBCmd.ExecuteNonQuery()

        Catch ex As Exception
            Dim st As String = Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(st, ex)
        Finally
            ' Closing in Finally releases this connection whether the insert succeeded or not,
            ' before the update opens its own.
            DBCnn.Close()
        End Try

        ' This call sits after the Try, so it runs even when the insert threw and GeneralError was
        ' called; with no matching row, the update then changes nothing. Its WHERE clause covers
        ' every row with the key, so if the key already existed, all such rows receive the same
        ' values.
        UpdateDesignDefaultsRecord()

    End Sub

    ''' <summary>
    ''' Writes every value field of udtDefault into the current chart's row, rounded to
    ''' udtGlobal.RoundUnits decimal places. When no row has the key it changes nothing, so for a
    ''' new chart SaveDesignDefaultsRecord's insert must come first.
    ''' </summary>
    Friend Sub UpdateDesignDefaultsRecord()

        Dim DBCnn As New SqlCeConnection(gsLibStylesData)
        Dim DBCmd As New SqlCeCommand

        Try
            DBCmd.Connection = DBCnn
            DBCnn.Open()

            Dim sSQL As String
            ' Each value is formatted with InvariantCulture so the decimal separator in the SQL
            ' text is always a period. Under a culture whose separator is a comma, 1.25 would read
            ' as 1,25 and split one value into two items of the SET list. Example: SeamAll 0.6257
            ' with RoundUnits 2 is written as 0.63. Math.Round rounds midpoints to even, so 0.125
            ' becomes 0.12. Fields wrapped in CDec go through the Decimal overload.
            sSQL = "UPDATE Defaults SET Seams = " & Math.Round(udtDefault.SeamAll, udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture) &
                ", Facing = " & Math.Round(udtDefault.FacingWidth, udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture) &
                ", Hem = " & Math.Round(udtDefault.HemWidth, udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture) &
            ", SleeveHemWidth = " & Math.Round(udtDefault.SleeveHemWidth, udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture) &
                ", SleeveElbowDepth = " & Math.Round(udtDefault.SleeveElbowDepth, udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture) &
                ", SleeveElbowCir = " & Math.Round(udtDefault.SleeveElbowCir, udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture) &
                ", SleeveFlare = " & Math.Round(CDec(udtDefault.SleeveFlare), udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture) &
                ", SleeveCuffWidth = " & Math.Round(udtDefault.SleeveCuffWidth, udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture) &
                ", SleeveCuffLength = " & Math.Round(udtDefault.SleeveCuffLength, udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture) &
                ", SleeveCapHeight = " & Math.Round(udtDefault.SleeveCapHeight, udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture) &
                 ", SleeveGathers = " & Math.Round(udtDefault.SleeveGathers, udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture) &
                ", CollarWidth = " & Math.Round(udtDefault.CollarWidth, udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture) &
                ", WaistFit = " & udtStyle.WaistFit &
                ", WaistbandWidth = " & Math.Round(udtDefault.WaistbandWidth, udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture) &
                ", KneeDepth = " & Math.Round(udtDefault.KneeDepth, udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture) &
                ", KneeWidth = " & Math.Round(udtDefault.KneeWidth, udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture) &
                ", PantFlare = " & Math.Round(CDec(udtDefault.PantFlare), udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture) &
                ", PantLengthOption = " & Math.Round(CDec(udtDefault.PantLengthOption), udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture) &
                ", PantHemCir = " & Math.Round(udtDefault.PantHemCir, udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture) &
                    ", PantCrotchCut = " & Math.Round(CDec(udtDefault.PantCrotchCut), udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture) &
                    ", HemFlare = " & Math.Round(CDec(udtDefault.HemFlare), udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture) &
                    ", FlareDepth = " & Math.Round(CDec(udtDefault.FlareDepth), udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture) &
                     ", CfExtension = " & Math.Round(udtDefault.CfExtension, udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture) &
                     ", CbExtension = " & Math.Round(udtDefault.CbExtension, udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture) &
                    ", PktOpen = " & Math.Round(udtDefault.PktOpen, udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture) &
                     ", PktDepth = " & Math.Round(udtDefault.PktDepth, udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture) &
                    ", PktBag = " & Math.Round(udtDefault.BagDepth, udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture) &
                ", SleeveShortLen = " & Math.Round(udtDefault.SleeveShortLen, udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture) &
                ", SleeveShortHem = " & Math.Round(udtDefault.SleeveShortHem, udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture) &
                 ", SleeveElbowLen = " & Math.Round(udtDefault.SleeveElbowLen, udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture) &
                    ", SleeveElbowHem = " & Math.Round(udtDefault.SleeveElbowHem, udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture) &
                    ", SleeveThreeQtrLen = " & Math.Round(udtDefault.SleeveThreeQtrLen, udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture) &
                    ", SleeveThreeQtrHem = " & Math.Round(udtDefault.SleeveThreeQtrHem, udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture) &
                 ", SleeveWristLen = " & Math.Round(udtDefault.SleeveWristLen, udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture) &
                   ", SleeveWristHem = " & Math.Round(udtDefault.SleeveWristHem, udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture) &
                 ", SleeveLengthOption = " & Math.Round(CDec(udtDefault.SleeveLengthOption), udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture) &
                  ", SheathShortLen = " & Math.Round(CDec(udtDefault.SheathShortLen), udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture) &
                     ", SheathMiniLen = " & Math.Round(CDec(udtDefault.SheathMiniLen), udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture) &
                     ", SheathKneeLen = " & Math.Round(CDec(udtDefault.SheathKneeLen), udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture) &
                     ", SheathMidiLen = " & Math.Round(CDec(udtDefault.SheathMidiLen), udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture) &
                 ", SheathMaxiLen = " & Math.Round(CDec(udtDefault.SheathMaxiLen), udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture) &
                 ", SheathFloorLen = " & Math.Round(CDec(udtDefault.SheathFloorLen), udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture) &
                ", SheathLengthOption = " & Math.Round(CDec(udtDefault.SheathLenOption), udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture) &
                ", SkirtMiniLen = " & Math.Round(CDec(udtDefault.SkirtMiniLen), udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture) &
                     ", SkirtKneeLen = " & Math.Round(CDec(udtDefault.SkirtKneeLen), udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture) &
                     ", SkirtMidiLen = " & Math.Round(CDec(udtDefault.SkirtMidiLen), udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture) &
                     ", SkirtMaxiLen = " & Math.Round(CDec(udtDefault.SkirtMaxiLen), udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture) &
                ", SkirtFloorLen = " & Math.Round(CDec(udtDefault.SkirtFloorLen), udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture) &
                ", SkirtLengthOption = " & Math.Round(CDec(udtDefault.SkirtLenOption), udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture) &
                ", PantsAnkle = " & Math.Round(CDec(udtDefault.PantAnkleLen), udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture) &
                    ", PantsAnkleHem = " & Math.Round(udtDefault.PantAnkleHem, udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture) &
                    ", PantsBermuda = " & Math.Round(CDec(udtDefault.PantBermudaLen), udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture) &
                    ", PantsBermudaHem = " & Math.Round(udtDefault.PantBermudaHem, udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture) &
                ", PantsCapri = " & Math.Round(CDec(udtDefault.PantCapriLen), udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture) &
                    ", PantsCapriHem = " & Math.Round(udtDefault.PantCapriHem, udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture) &
                    ", PantsKnee = " & Math.Round(CDec(udtDefault.PantKneeLen), udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture) &
                    ", PantsKneeHem = " & Math.Round(udtDefault.PantKneeHem, udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture) &
                    ", PantsShorts = " & Math.Round(CDec(udtDefault.PantShortsLen), udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture) &
                    ", PantsShortsHem = " & Math.Round(udtDefault.PantShortsHem, udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture) &
                    ", Notes = @Notes WHERE ChartName = @ChartName AND GarmentType = " & udtDefault.GarmentType & " AND ProgramFlag = " & udtGlobal.ProgramFlag

            ' In the text just built, WaistFit is taken from udtStyle.WaistFit rather than
            ' udtDefault, and is concatenated without rounding or invariant formatting. The
            ' loaders read that column back into udtDefault.WaistFit.
            DBCmd.CommandText = sSQL
            ' Notes is passed as a parameter, so its text, quotes included, travels as a value
            ' rather than as SQL; Nothing becomes an empty string.
            DBCmd.Parameters.AddWithValue("@Notes", If(udtDefault.Notes, String.Empty))
            DBCmd.Parameters.AddWithValue("@ChartName", If(udtMeas.ChartName, String.Empty))
            ' ExecuteNonQuery's count of affected rows is discarded, so an update that matched no
            ' row ends without any sign.
            DBCmd.ExecuteNonQuery()

        Catch ex As Exception
            Dim st As String = Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(st, ex)
        Finally
            ' Closing in Finally releases the connection on both success and error.
            DBCnn.Close()
        End Try


    End Sub

    ''' <summary>
    ''' Overlays the 'Temp Defaults' row for the current ProgramFlag onto udtDefault, using the same
    ''' null-skipping rule as the chart loader. It then always derives KneeDepth, PantsFinLength,
    ''' PantAnkleLen and LowWaist from the body measurements, whether or not a row was found.
    ''' LoadDesignDefaultsRecord calls it between the factory defaults and the chart row.
    ''' </summary>
    Friend Sub LoadTempDesignDefaultsRecord()

        Dim DBCnn As New SqlCeConnection(gsLibStylesData)
        Dim sSQL As String
        Dim DBds As New DataTable

        Try
            ' Same fixed key as the temp check, update and delete methods; only ProgramFlag
            ' varies.
            sSQL = "SELECT * FROM Defaults WHERE ChartName = 'Temp Defaults' AND GarmentType = 0 AND ProgramFlag = " & udtGlobal.ProgramFlag

            'create a new data adapter based on the select string
            Dim DBda As SqlCeDataAdapter = New SqlCeDataAdapter(sSQL, DBCnn)

            'populate the dataset  
            DBda.Fill(DBds)

            ' With no temp row, the fields keep their current values, and the derived values below
            ' are still computed.
            If DBds.Rows.Count <> 0 Then

                Dim DBRow As DataRow
                ' Only the first row is used, as in the chart loader.
                DBRow = DBds.Rows(0)

                ' must check for dbnull values before trying to assign these values 
                ' to the record structure, otherwise they will cause an error

                If (DBNull.Value.Equals(DBRow.Item("Seams")) = False) Then udtDefault.SeamAll = DBRow.Item("Seams")
                ' This reader has no Notes line and uses CInt only for PantHemCir; the other
                ' assignments rely on Option Strict Off for conversion.
                If (DBNull.Value.Equals(DBRow.Item("Facing")) = False) Then udtDefault.FacingWidth = DBRow.Item("Facing")
                If (DBNull.Value.Equals(DBRow.Item("Hem")) = False) Then udtDefault.HemWidth = DBRow.Item("Hem")
                If (DBNull.Value.Equals(DBRow.Item("SleeveHemWidth")) = False) Then udtDefault.SleeveHemWidth = DBRow.Item("SleeveHemWidth")
                If (DBNull.Value.Equals(DBRow.Item("SleeveElbowDepth")) = False) Then udtDefault.SleeveElbowDepth = DBRow.Item("SleeveElbowDepth")
                If (DBNull.Value.Equals(DBRow.Item("SleeveElbowCir")) = False) Then udtDefault.SleeveElbowCir = DBRow.Item("SleeveElbowCir")
                If (DBNull.Value.Equals(DBRow.Item("SleeveFlare")) = False) Then udtDefault.SleeveFlare = DBRow.Item("SleeveFlare")
                If (DBNull.Value.Equals(DBRow.Item("SleeveCuffWidth")) = False) Then udtDefault.SleeveCuffWidth = DBRow.Item("SleeveCuffWidth")
                If (DBNull.Value.Equals(DBRow.Item("SleeveCuffLength")) = False) Then udtDefault.SleeveCuffLength = DBRow.Item("SleeveCuffLength")
                If (DBNull.Value.Equals(DBRow.Item("SleeveCapHeight")) = False) Then udtDefault.SleeveCapHeight = DBRow.Item("SleeveCapHeight")
                If (DBNull.Value.Equals(DBRow.Item("SleeveGathers")) = False) Then udtDefault.SleeveGathers = DBRow.Item("SleeveGathers")
                If (DBNull.Value.Equals(DBRow.Item("CollarWidth")) = False) Then udtDefault.CollarWidth = DBRow.Item("CollarWidth")
                If (DBNull.Value.Equals(DBRow.Item("WaistFit")) = False) Then udtDefault.WaistFit = DBRow.Item("WaistFit")
                If (DBNull.Value.Equals(DBRow.Item("HemFlare")) = False) Then udtDefault.HemFlare = DBRow.Item("HemFlare")
                If (DBNull.Value.Equals(DBRow.Item("FlareDepth")) = False) Then udtDefault.FlareDepth = DBRow.Item("FlareDepth")
                If (DBNull.Value.Equals(DBRow.Item("CfExtension")) = False) Then udtDefault.CfExtension = DBRow.Item("CfExtension")
                If (DBNull.Value.Equals(DBRow.Item("CbExtension")) = False) Then udtDefault.CbExtension = DBRow.Item("CbExtension")
                If (DBNull.Value.Equals(DBRow.Item("WaistbandWidth")) = False) Then udtDefault.WaistbandWidth = DBRow.Item("WaistbandWidth")
                ' The KneeDepth read here and the PantsAnkle value read below are both overwritten
                ' by computed values after the If block, so the stored temp values for those two
                ' never survive this method.
                If (DBNull.Value.Equals(DBRow.Item("KneeDepth")) = False) Then udtDefault.KneeDepth = DBRow.Item("KneeDepth")
                If (DBNull.Value.Equals(DBRow.Item("KneeWidth")) = False) Then udtDefault.KneeWidth = DBRow.Item("KneeWidth")
                If (DBNull.Value.Equals(DBRow.Item("PantFlare")) = False) Then udtDefault.PantFlare = DBRow.Item("PantFlare")
                If (DBNull.Value.Equals(DBRow.Item("PantHemCir")) = False) Then udtDefault.PantHemCir = CInt(DBRow.Item("PantHemCir"))
                If (DBNull.Value.Equals(DBRow.Item("PantCrotchCut")) = False) Then udtDefault.PantCrotchCut = DBRow.Item("PantCrotchCut")
                If (DBNull.Value.Equals(DBRow.Item("PktOpen")) = False) Then udtDefault.PktOpen = DBRow.Item("PktOpen")
                If (DBNull.Value.Equals(DBRow.Item("PktDepth")) = False) Then udtDefault.PktDepth = DBRow.Item("PktDepth")
                If (DBNull.Value.Equals(DBRow.Item("PktBag")) = False) Then udtDefault.BagDepth = DBRow.Item("PktBag")
                If (DBNull.Value.Equals(DBRow.Item("PantLengthOption")) = False) Then udtDefault.PantLengthOption = DBRow.Item("PantLengthOption")
                If (DBNull.Value.Equals(DBRow.Item("SkirtLengthOption")) = False) Then udtDefault.SkirtLenOption = DBRow.Item("SkirtLengthOption")
                If (DBNull.Value.Equals(DBRow.Item("SleeveLengthOption")) = False) Then udtDefault.SleeveLengthOption = DBRow.Item("SleeveLengthOption")
                If (DBNull.Value.Equals(DBRow.Item("SheathLengthOption")) = False) Then udtDefault.SheathLenOption = DBRow.Item("SheathLengthOption")
                If (DBNull.Value.Equals(DBRow.Item("SleeveShortHem")) = False) Then udtDefault.SleeveShortHem = DBRow.Item("SleeveShortHem")
                If (DBNull.Value.Equals(DBRow.Item("SleeveElbowHem")) = False) Then udtDefault.SleeveElbowHem = DBRow.Item("SleeveElbowHem")
                If (DBNull.Value.Equals(DBRow.Item("SleeveThreeQtrHem")) = False) Then udtDefault.SleeveThreeQtrHem = DBRow.Item("SleeveThreeQtrHem")
                If (DBNull.Value.Equals(DBRow.Item("SleeveWristHem")) = False) Then udtDefault.SleeveWristHem = DBRow.Item("SleeveWristHem")
                If (DBNull.Value.Equals(DBRow.Item("SleeveShortLen")) = False) Then udtDefault.SleeveShortLen = DBRow.Item("SleeveShortLen")
                If (DBNull.Value.Equals(DBRow.Item("SleeveElbowLen")) = False) Then udtDefault.SleeveElbowLen = DBRow.Item("SleeveElbowLen")
                If (DBNull.Value.Equals(DBRow.Item("SleeveThreeQtrLen")) = False) Then udtDefault.SleeveThreeQtrLen = DBRow.Item("SleeveThreeQtrLen")
                If (DBNull.Value.Equals(DBRow.Item("SleeveWristLen")) = False) Then udtDefault.SleeveWristLen = DBRow.Item("SleeveWristLen")
                If (DBNull.Value.Equals(DBRow.Item("SheathShortLen")) = False) Then udtDefault.SheathShortLen = DBRow.Item("SheathShortLen")
                If (DBNull.Value.Equals(DBRow.Item("SheathMiniLen")) = False) Then udtDefault.SheathMiniLen = DBRow.Item("SheathMiniLen")
                If (DBNull.Value.Equals(DBRow.Item("SheathKneeLen")) = False) Then udtDefault.SheathKneeLen = DBRow.Item("SheathKneeLen")
                If (DBNull.Value.Equals(DBRow.Item("SheathMidiLen")) = False) Then udtDefault.SheathMidiLen = DBRow.Item("SheathMidiLen")
                If (DBNull.Value.Equals(DBRow.Item("SheathMaxiLen")) = False) Then udtDefault.SheathMaxiLen = DBRow.Item("SheathMaxiLen")
                If (DBNull.Value.Equals(DBRow.Item("SheathFloorLen")) = False) Then udtDefault.SheathFloorLen = DBRow.Item("SheathFloorLen")
                If (DBNull.Value.Equals(DBRow.Item("SkirtMiniLen")) = False) Then udtDefault.SkirtMiniLen = DBRow.Item("SkirtMiniLen")
                If (DBNull.Value.Equals(DBRow.Item("SkirtKneeLen")) = False) Then udtDefault.SkirtKneeLen = DBRow.Item("SkirtKneeLen")
                If (DBNull.Value.Equals(DBRow.Item("SkirtMidiLen")) = False) Then udtDefault.SkirtMidiLen = DBRow.Item("SkirtMidiLen")
                If (DBNull.Value.Equals(DBRow.Item("SkirtMaxiLen")) = False) Then udtDefault.SkirtMaxiLen = DBRow.Item("SkirtMaxiLen")
                If (DBNull.Value.Equals(DBRow.Item("SkirtFloorLen")) = False) Then udtDefault.SkirtFloorLen = DBRow.Item("SkirtFloorLen")
                If (DBNull.Value.Equals(DBRow.Item("PantsAnkle")) = False) Then udtDefault.PantAnkleLen = DBRow.Item("PantsAnkle")
                If (DBNull.Value.Equals(DBRow.Item("PantsAnkleHem")) = False) Then udtDefault.PantAnkleHem = DBRow.Item("PantsAnkleHem")
                If (DBNull.Value.Equals(DBRow.Item("PantsBermuda")) = False) Then udtDefault.PantBermudaLen = DBRow.Item("PantsBermuda")
                If (DBNull.Value.Equals(DBRow.Item("PantsBermudaHem")) = False) Then udtDefault.PantBermudaHem = DBRow.Item("PantsBermudaHem")
                If (DBNull.Value.Equals(DBRow.Item("PantsCapri")) = False) Then udtDefault.PantCapriLen = DBRow.Item("PantsCapri")
                If (DBNull.Value.Equals(DBRow.Item("PantsCapriHem")) = False) Then udtDefault.PantCapriHem = DBRow.Item("PantsCapriHem")
                If (DBNull.Value.Equals(DBRow.Item("PantsKnee")) = False) Then udtDefault.PantKneeLen = DBRow.Item("PantsKnee")
                If (DBNull.Value.Equals(DBRow.Item("PantsKneeHem")) = False) Then udtDefault.PantKneeHem = DBRow.Item("PantsKneeHem")
                If (DBNull.Value.Equals(DBRow.Item("PantsShorts")) = False) Then udtDefault.PantShortsLen = DBRow.Item("PantsShorts")
                If (DBNull.Value.Equals(DBRow.Item("PantsShortsHem")) = False) Then udtDefault.PantShortsHem = DBRow.Item("PantsShortsHem")

            End If

            ' KneeDepth is half of gdSideseam, converted by CInt, which rounds half to even.
            ' gdSideseam 40 gives 20, 41 gives 20 (from 20.5) and 43 gives 22 (from 21.5).
            udtDefault.KneeDepth = CInt(gdSideseam * 0.5)
            ' PantsFinLength is the side seam less the crotch depth less 2. For example,
            ' gdSideseam 40 and gdCrotchDepth 10 give 28, and with both measurements at 0 the
            ' result is -2. PantAnkleLen then copies it, so when this method completes the ankle
            ' length always equals the derived finished length.
            udtDefault.PantsFinLength = (gdSideseam - gdCrotchDepth - 2)
            udtDefault.PantAnkleLen = udtDefault.PantsFinLength

            ' LowWaist takes udtMeas.WaistCir unchanged.
            udtDefault.LowWaist = udtMeas.WaistCir

            ' SetNewGlobals runs only after the row values and the derived values are in place.
            If gbLoadStyle = False Then SetNewGlobals()


        Catch ex As Exception
            Dim st As String = Reflection.MethodBase.GetCurrentMethod.Name
            ' An error during the field copies also skips the derived values and SetNewGlobals,
            ' leaving them as they were before the call.
            GeneralError(st, ex)
        Finally
            DBds.Dispose()
        End Try

    End Sub

    ''' <summary>
    ''' Creates the temp row for the current ProgramFlag, in the same insert-then-update pattern as
    ''' SaveDesignDefaultsRecord. No parameters are needed, because the chart name and garment type
    ''' are literals and ProgramFlag is numeric.
    ''' </summary>
    Friend Sub SaveTempDesignDefaults()

        Dim DBCnn As New SqlCeConnection(gsLibStylesData)
        Dim DBCmd As New SqlCeCommand

        Try

            DBCmd.Connection = DBCnn
            DBCnn.Open()

            Dim sSQL As String
            ' Only the key columns are set; UpdateTempDesignDefaults supplies the values.
            sSQL = "INSERT INTO Defaults(ChartName, GarmentType, ProgramFlag) VALUES ('Temp Defaults', 0, " & udtGlobal.ProgramFlag & ")"
            DBCmd.CommandText = sSQL
            DBCmd.ExecuteNonQuery()

        Catch ex As Exception
            Dim st As String = Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(st, ex)
        Finally
            ' The connection is closed before UpdateTempDesignDefaults opens its own.
            DBCnn.Close()
        End Try

        ' Outside the Try, so it runs even if the insert failed. If no temp row exists at that
        ' point, the update matches nothing.
        UpdateTempDesignDefaults()

    End Sub

    ''' <summary>
    ''' Writes udtDefault to the temp row. The SET list matches UpdateDesignDefaultsRecord's column
    ''' for column, and only the WHERE clause differs. A column added to one list must be added to
    ''' the other and to both loaders.
    ''' </summary>
    Friend Sub UpdateTempDesignDefaults()

        Dim DBCnn As New SqlCeConnection(gsLibStylesData)
        Dim DBCmd As New SqlCeCommand

        Try
            DBCmd.Connection = DBCnn
            DBCnn.Open()

            Dim sSQL As String
            ' Rounding to RoundUnits, CDec use, invariant formatting and the udtStyle.WaistFit
            ' source are all the same as in UpdateDesignDefaultsRecord.
            sSQL = "UPDATE Defaults SET Seams = " & Math.Round(udtDefault.SeamAll, udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture) &
                ", Facing = " & Math.Round(udtDefault.FacingWidth, udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture) &
                ", Hem = " & Math.Round(udtDefault.HemWidth, udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture) &
            ", SleeveHemWidth = " & Math.Round(udtDefault.SleeveHemWidth, udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture) &
                ", SleeveElbowDepth = " & Math.Round(udtDefault.SleeveElbowDepth, udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture) &
                ", SleeveElbowCir = " & Math.Round(udtDefault.SleeveElbowCir, udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture) &
            ", SleeveFlare = " & Math.Round(CDec(udtDefault.SleeveFlare), udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture) &
                ", SleeveCuffWidth = " & Math.Round(udtDefault.SleeveCuffWidth, udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture) &
                ", SleeveCuffLength = " & Math.Round(udtDefault.SleeveCuffLength, udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture) &
                ", SleeveCapHeight = " & Math.Round(udtDefault.SleeveCapHeight, udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture) &
                 ", SleeveGathers = " & Math.Round(udtDefault.SleeveGathers, udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture) &
                ", CollarWidth = " & Math.Round(udtDefault.CollarWidth, udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture) &
                ", WaistFit = " & udtStyle.WaistFit &
                ", WaistbandWidth = " & Math.Round(udtDefault.WaistbandWidth, udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture) &
                ", KneeDepth = " & Math.Round(udtDefault.KneeDepth, udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture) &
                ", KneeWidth = " & Math.Round(udtDefault.KneeWidth, udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture) &
                ", PantFlare = " & Math.Round(CDec(udtDefault.PantFlare), udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture) &
                ", PantLengthOption = " & Math.Round(CDec(udtDefault.PantLengthOption), udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture) &
                ", PantHemCir = " & Math.Round(udtDefault.PantHemCir, udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture) &
                     ", PantCrotchCut = " & Math.Round(CDec(udtDefault.PantCrotchCut), udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture) &
                    ", HemFlare = " & Math.Round(CDec(udtDefault.HemFlare), udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture) &
                    ", FlareDepth = " & Math.Round(CDec(udtDefault.FlareDepth), udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture) &
                     ", CfExtension = " & Math.Round(udtDefault.CfExtension, udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture) &
                     ", CbExtension = " & Math.Round(udtDefault.CbExtension, udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture) &
                    ", PktOpen = " & Math.Round(udtDefault.PktOpen, udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture) &
                     ", PktDepth = " & Math.Round(udtDefault.PktDepth, udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture) &
                    ", PktBag = " & Math.Round(udtDefault.BagDepth, udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture) &
                ", SleeveShortLen = " & Math.Round(udtDefault.SleeveShortLen, udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture) &
                 ", SleeveShortHem = " & Math.Round(udtDefault.SleeveShortHem, udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture) &
                 ", SleeveElbowLen = " & Math.Round(udtDefault.SleeveElbowLen, udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture) &
                    ", SleeveElbowHem = " & Math.Round(udtDefault.SleeveElbowHem, udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture) &
                    ", SleeveThreeQtrLen = " & Math.Round(udtDefault.SleeveThreeQtrLen, udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture) &
                    ", SleeveThreeQtrHem = " & Math.Round(udtDefault.SleeveThreeQtrHem, udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture) &
                ", SleeveWristLen = " & Math.Round(udtDefault.SleeveWristLen, udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture) &
                  ", SleeveWristHem = " & Math.Round(udtDefault.SleeveWristHem, udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture) &
                  ", SleeveLengthOption = " & Math.Round(CDec(udtDefault.SleeveLengthOption), udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture) &
                  ", SheathShortLen = " & Math.Round(CDec(udtDefault.SheathShortLen), udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture) &
                     ", SheathMiniLen = " & Math.Round(CDec(udtDefault.SheathMiniLen), udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture) &
                     ", SheathKneeLen = " & Math.Round(CDec(udtDefault.SheathKneeLen), udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture) &
                     ", SheathMidiLen = " & Math.Round(CDec(udtDefault.SheathMidiLen), udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture) &
                 ", SheathMaxiLen = " & Math.Round(CDec(udtDefault.SheathMaxiLen), udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture) &
                 ", SheathFloorLen = " & Math.Round(CDec(udtDefault.SheathFloorLen), udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture) &
                ", SheathLengthOption = " & Math.Round(CDec(udtDefault.SheathLenOption), udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture) &
                ", SkirtMiniLen = " & Math.Round(CDec(udtDefault.SkirtMiniLen), udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture) &
                     ", SkirtKneeLen = " & Math.Round(CDec(udtDefault.SkirtKneeLen), udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture) &
                     ", SkirtMidiLen = " & Math.Round(CDec(udtDefault.SkirtMidiLen), udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture) &
                    ", SkirtMaxiLen = " & Math.Round(CDec(udtDefault.SkirtMaxiLen), udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture) &
                    ", SkirtFloorLen = " & Math.Round(CDec(udtDefault.SkirtFloorLen), udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture) &
                    ", SkirtLengthOption = " & Math.Round(CDec(udtDefault.SkirtLenOption), udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture) &
                ", PantsAnkle = " & Math.Round(CDec(udtDefault.PantAnkleLen), udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture) &
                    ", PantsAnkleHem = " & Math.Round(udtDefault.PantAnkleHem, udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture) &
                    ", PantsBermuda = " & Math.Round(CDec(udtDefault.PantBermudaLen), udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture) &
                    ", PantsBermudaHem = " & Math.Round(udtDefault.PantBermudaHem, udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture) &
                ", PantsCapri = " & Math.Round(CDec(udtDefault.PantCapriLen), udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture) &
                    ", PantsCapriHem = " & Math.Round(udtDefault.PantCapriHem, udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture) &
                    ", PantsKnee = " & Math.Round(CDec(udtDefault.PantKneeLen), udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture) &
                    ", PantsKneeHem = " & Math.Round(udtDefault.PantKneeHem, udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture) &
                    ", PantsShorts = " & Math.Round(CDec(udtDefault.PantShortsLen), udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture) &
                    ", PantsShortsHem = " & Math.Round(udtDefault.PantShortsHem, udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture) &
                    ", Notes = @Notes " & "WHERE ChartName = 'Temp Defaults' AND GarmentType = 0 AND ProgramFlag = " & udtGlobal.ProgramFlag
            DBCmd.CommandText = sSQL
            ' Only @Notes is bound, since the chart name is a literal in the text. Notes is stored
            ' in the temp row, but LoadTempDesignDefaultsRecord never reads it back.
            DBCmd.Parameters.AddWithValue("@Notes", If(udtDefault.Notes, String.Empty))
            ' The affected-row count is discarded; with no temp row, nothing changes.
            DBCmd.ExecuteNonQuery()

        Catch ex As Exception
            Dim st As String = Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(st, ex)
        Finally
            DBCnn.Close()
        End Try

    End Sub

    'this is just called by mnuMasterDBRecord Delete Record
    'and is just listed for completentess
    Friend Sub DeleteDesignDefaultsRecord()

        ' Opened explicitly below because this is a command, not an adapter fill.
        Dim DBCnn As New SqlCeConnection(gsLibStylesData)
        Dim DBCmd As New SqlCeCommand

        Try
            DBCmd.Connection = DBCnn
            DBCnn.Open()

            Dim sSQL As String
            ' The DELETE removes every row with the key, duplicates included. GarmentType comes
            ' from udtDefault, as in the check, save and update methods.
            sSQL = "DELETE FROM Defaults WHERE ChartName = @ChartName AND GarmentType = " & udtDefault.GarmentType & " AND ProgramFlag = " & udtGlobal.ProgramFlag

            DBCmd.CommandText = sSQL
            ' Same Nothing-to-empty substitution, so the key matches what SaveDesignDefaultsRecord
            ' inserted.
            DBCmd.Parameters.AddWithValue("@ChartName", If(udtMeas.ChartName, String.Empty))
            DBCmd.ExecuteNonQuery()

        Catch ex As Exception
            Dim st As String = Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(st, ex)
        Finally
            DBCnn.Close()
        End Try


    End Sub

    ''' <summary>
    ''' Removes the temp row for the current ProgramFlag only; temp rows under other ProgramFlag
    ''' values remain. Afterwards CheckforTempDesignDefaultsRecord returns False, and
    ''' LoadTempDesignDefaultsRecord keeps the prior field values but still computes its derived
    ''' ones.
    ''' </summary>
    Friend Sub DeleteTempDesignDefaultsRecord()

        Dim DBCnn As New SqlCeConnection(gsLibStylesData)
        Dim DBCmd As New SqlCeCommand

        Try
            DBCmd.Connection = DBCnn
            DBCnn.Open()

            Dim sSQL As String
            ' Fixed key, as in every temp method; no parameters are needed.
            sSQL = "DELETE FROM Defaults WHERE ChartName = 'Temp Defaults' AND GarmentType = 0 AND ProgramFlag = " & udtGlobal.ProgramFlag

            DBCmd.CommandText = sSQL
            ' Deleting when no temp row exists affects nothing and raises no error from this code.
            DBCmd.ExecuteNonQuery()

        Catch ex As Exception
            Dim st As String = Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(st, ex)
        Finally
            ' Closing in Finally releases the connection whether or not the delete succeeded.
            DBCnn.Close()
        End Try

    End Sub

End Module
