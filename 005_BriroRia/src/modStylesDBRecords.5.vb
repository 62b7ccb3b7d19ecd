' Writes the current style's measurements back to its existing row in the StyleSettings2 table of
' the styles database named by gsLibStylesData. UpdateStyleSettings2 reads the shared structures
' udtSetting, udtAccess, udtGlobal and udtStyle and the global giGarmentType, so callers must fill
' these before calling it. It rounds every measurement, writes it into one UPDATE statement, and
' runs that statement on a connection it opens and closes itself. Any failure goes to GeneralError
' instead of being thrown directly to the caller.
Imports System.Data.SqlServerCe

Partial Module modStylesDBRecords

    ''' <summary>
    ''' This routine updates the entry in StyleSettings2 for the current style.
    ''' </summary>
    ''' <remarks></remarks>
    Friend Sub UpdateStyleSettings2()

        '*** set up the connection and command variables
        Dim conStylesData As New SqlCeConnection(gsLibStylesData)
        ' The command starts with no text or connection. Both are attached inside the Try, so a
        ' failure while setting up or running it is caught by the handler below.
        Dim cmdGeneric As New SqlCeCommand

        ' Open, build and execute all sit inside this block. An unreachable database, a bad
        ' rounding argument or an SQL error therefore reaches GeneralError, and the Finally still
        ' runs.
        Try
            ' The command must be bound to the connection before ExecuteNonQuery, or the call has
            ' nothing to run against.
            cmdGeneric.Connection = conStylesData
            ' The connection is opened only here and closed in the Finally, so it is never left
            ' open after this routine returns.
            conStylesData.Open()

            ' Each numeric column is rounded to udtGlobal.RoundUnits decimal places with
            ' Math.Round on a Decimal, which rounds halves to even. For example, with RoundUnits =
            ' 2, 1.235 becomes 1.24 and 1.225 becomes 1.22. A RoundUnits outside 0 to 28 throws,
            ' and so does a value too large for CDec; both end in GeneralError. Values are
            ' formatted with the invariant culture, so the decimal separator is always a period.
            ' With a locale that uses a comma, such as "1,5", the text would read as two items in
            ' the comma-separated SET list. The PktBag column takes its value from
            ' udtSetting.BagDepth. The A-prefixed columns come from udtAccess rather than
            ' udtSetting. The WHERE clause picks the row by style name, garment type and program
            ' flag together.
            Dim strInsertSQL As String

            '*** update style settings
            strInsertSQL = "UPDATE StyleSettings2" & _
                " SET FChestLevel = " & Math.Round(CDec(udtSetting.FChestLevel), udtGlobal.RoundUnits).ToString(Globalization.CultureInfo.InvariantCulture) & _
                ", FChestWidth = " & Math.Round(CDec(udtSetting.FChestWidth), udtGlobal.RoundUnits).ToString(Globalization.CultureInfo.InvariantCulture) & _
                ", BChestLevel = " & Math.Round(CDec(udtSetting.BChestLevel), udtGlobal.RoundUnits).ToString(Globalization.CultureInfo.InvariantCulture) & _
                ", BChestWidth = " & Math.Round(CDec(udtSetting.BChestWidth), udtGlobal.RoundUnits).ToString(Globalization.CultureInfo.InvariantCulture) & _
                ", FNeckHeight = " & Math.Round(CDec(udtSetting.FNeckHeight), udtGlobal.RoundUnits).ToString(Globalization.CultureInfo.InvariantCulture) & _
                ", FNeckWidth = " & Math.Round(CDec(udtSetting.FNeckWidth), udtGlobal.RoundUnits).ToString(Globalization.CultureInfo.InvariantCulture) & _
                ", BNeckHeight = " & Math.Round(CDec(udtSetting.BNeckHeight), udtGlobal.RoundUnits).ToString(Globalization.CultureInfo.InvariantCulture) & _
                ", BNeckWidth = " & Math.Round(CDec(udtSetting.BNeckWidth), udtGlobal.RoundUnits).ToString(Globalization.CultureInfo.InvariantCulture) & _
                ", FCrotchHeight = " & Math.Round(CDec(udtSetting.FCrotchHeight), udtGlobal.RoundUnits).ToString(Globalization.CultureInfo.InvariantCulture) & _
                ", BCrotchHeight = " & Math.Round(CDec(udtSetting.BCrotchHeight), udtGlobal.RoundUnits).ToString(Globalization.CultureInfo.InvariantCulture) & _
                ", FCrotchWidth = " & Math.Round(CDec(udtSetting.FCrotchWidth), udtGlobal.RoundUnits).ToString(Globalization.CultureInfo.InvariantCulture) & _
                ", BCrotchWidth = " & Math.Round(CDec(udtSetting.BCrotchWidth), udtGlobal.RoundUnits).ToString(Globalization.CultureInfo.InvariantCulture) & _
                ", FCrotchExt = " & Math.Round(CDec(udtSetting.FCrotchExt), udtGlobal.RoundUnits).ToString(Globalization.CultureInfo.InvariantCulture) & _
                ", BCrotchExt = " & Math.Round(CDec(udtSetting.BCrotchExt), udtGlobal.RoundUnits).ToString(Globalization.CultureInfo.InvariantCulture) & _
                ", LPocketHeight = " & Math.Round(CDec(udtSetting.LPocketHeight), udtGlobal.RoundUnits).ToString(Globalization.CultureInfo.InvariantCulture) & _
                ", LPocketWidth = " & Math.Round(CDec(udtSetting.LPocketWidth), udtGlobal.RoundUnits).ToString(Globalization.CultureInfo.InvariantCulture) & _
                ", PktOpen = " & Math.Round(CDec(udtSetting.PktOpen), udtGlobal.RoundUnits).ToString(Globalization.CultureInfo.InvariantCulture) & _
                ", PktDepth = " & Math.Round(CDec(udtSetting.PktDepth), udtGlobal.RoundUnits).ToString(Globalization.CultureInfo.InvariantCulture) & _
                ", PktBag = " & Math.Round(CDec(udtSetting.BagDepth), udtGlobal.RoundUnits).ToString(Globalization.CultureInfo.InvariantCulture) & _
                ", PktHeight1 = " & Math.Round(CDec(udtSetting.PktHeight1), udtGlobal.RoundUnits).ToString(Globalization.CultureInfo.InvariantCulture) & _
                ", PktWidth1 = " & Math.Round(CDec(udtSetting.PktWidth1), udtGlobal.RoundUnits).ToString(Globalization.CultureInfo.InvariantCulture) & _
                ", PktHeight2 = " & Math.Round(CDec(udtSetting.PktHeight2), udtGlobal.RoundUnits).ToString(Globalization.CultureInfo.InvariantCulture) & _
                ", PktWidth2 = " & Math.Round(CDec(udtSetting.PktWidth2), udtGlobal.RoundUnits).ToString(Globalization.CultureInfo.InvariantCulture) & _
                ", PktHeight3 = " & Math.Round(CDec(udtSetting.PktHeight3), udtGlobal.RoundUnits).ToString(Globalization.CultureInfo.InvariantCulture) & _
                ", PktWidth3 = " & Math.Round(CDec(udtSetting.PktWidth3), udtGlobal.RoundUnits).ToString(Globalization.CultureInfo.InvariantCulture) & _
                ", PktHeight4 = " & Math.Round(CDec(udtSetting.PktHeight4), udtGlobal.RoundUnits).ToString(Globalization.CultureInfo.InvariantCulture) & _
                ", PktWidth4 = " & Math.Round(CDec(udtSetting.PktWidth4), udtGlobal.RoundUnits).ToString(Globalization.CultureInfo.InvariantCulture) & _
                ", PktHeight5 = " & Math.Round(CDec(udtSetting.PktHeight5), udtGlobal.RoundUnits).ToString(Globalization.CultureInfo.InvariantCulture) & _
                ", PktWidth5 = " & Math.Round(CDec(udtSetting.PktWidth5), udtGlobal.RoundUnits).ToString(Globalization.CultureInfo.InvariantCulture) & _
                ", PktHeight6 = " & Math.Round(CDec(udtSetting.PktHeight6), udtGlobal.RoundUnits).ToString(Globalization.CultureInfo.InvariantCulture) & _
                ", PktWidth6 = " & Math.Round(CDec(udtSetting.PktWidth6), udtGlobal.RoundUnits).ToString(Globalization.CultureInfo.InvariantCulture) & _
                ", PktHeight7 = " & Math.Round(CDec(udtSetting.PktHeight7), udtGlobal.RoundUnits).ToString(Globalization.CultureInfo.InvariantCulture) & _
                ", PktWidth7 = " & Math.Round(CDec(udtSetting.PktWidth7), udtGlobal.RoundUnits).ToString(Globalization.CultureInfo.InvariantCulture) & _
                ", PktHeight8 = " & Math.Round(CDec(udtSetting.PktHeight8), udtGlobal.RoundUnits).ToString(Globalization.CultureInfo.InvariantCulture) & _
                ", PktWidth8 = " & Math.Round(CDec(udtSetting.PktWidth8), udtGlobal.RoundUnits).ToString(Globalization.CultureInfo.InvariantCulture) & _
                ", AHeight = " & Math.Round(CDec(udtAccess.Height), udtGlobal.RoundUnits).ToString(Globalization.CultureInfo.InvariantCulture) & _
                ", ALength = " & Math.Round(CDec(udtAccess.Length), udtGlobal.RoundUnits).ToString(Globalization.CultureInfo.InvariantCulture) & _
                ", AWidth = " & Math.Round(CDec(udtAccess.Width), udtGlobal.RoundUnits).ToString(Globalization.CultureInfo.InvariantCulture) & _
                ", ADiameter = " & Math.Round(CDec(udtAccess.Diameter), udtGlobal.RoundUnits).ToString(Globalization.CultureInfo.InvariantCulture) & _
                ", ADepth = " & Math.Round(CDec(udtAccess.Depth), udtGlobal.RoundUnits).ToString(Globalization.CultureInfo.InvariantCulture) & _
                ", ACircum = " & Math.Round(CDec(udtAccess.Circum), udtGlobal.RoundUnits).ToString(Globalization.CultureInfo.InvariantCulture) & _
                ", AOpenHeight = " & Math.Round(CDec(udtAccess.OpenHeight), udtGlobal.RoundUnits).ToString(Globalization.CultureInfo.InvariantCulture) & _
                ", AOpenWidth = " & Math.Round(CDec(udtAccess.OpenWidth), udtGlobal.RoundUnits).ToString(Globalization.CultureInfo.InvariantCulture) & _
                ", BraStretchType0 = " & Math.Round(CDec(udtSetting.BraStretchType0), udtGlobal.RoundUnits).ToString(Globalization.CultureInfo.InvariantCulture) & _
                ", BraStretchType1 = " & Math.Round(CDec(udtSetting.BraStretchType1), udtGlobal.RoundUnits).ToString(Globalization.CultureInfo.InvariantCulture) & _
                ", BraStretchType2 = " & Math.Round(CDec(udtSetting.BraStretchType2), udtGlobal.RoundUnits).ToString(Globalization.CultureInfo.InvariantCulture) & _
                ", BraStretchType3 = " & Math.Round(CDec(udtSetting.BraStretchType3), udtGlobal.RoundUnits).ToString(Globalization.CultureInfo.InvariantCulture) & _
                ", BraStretchType4 = " & Math.Round(CDec(udtSetting.BraStretchType4), udtGlobal.RoundUnits).ToString(Globalization.CultureInfo.InvariantCulture) & _
                ", BraHeight = " & Math.Round(CDec(udtSetting.BraHeight), udtGlobal.RoundUnits).ToString(Globalization.CultureInfo.InvariantCulture) & _
                ", BraCfWidth = " & Math.Round(CDec(udtSetting.BraCfWidth), udtGlobal.RoundUnits).ToString(Globalization.CultureInfo.InvariantCulture) & _
                ", BraCfHeight = " & Math.Round(CDec(udtSetting.BraCfHeight), udtGlobal.RoundUnits).ToString(Globalization.CultureInfo.InvariantCulture) & _
                ", BraCbHeight = " & Math.Round(CDec(udtSetting.BraCbHeight), udtGlobal.RoundUnits).ToString(Globalization.CultureInfo.InvariantCulture) & _
                ", BraBand = " & Math.Round(CDec(udtSetting.BraBand), udtGlobal.RoundUnits).ToString(Globalization.CultureInfo.InvariantCulture) & _
                ", BraUnderarmHeight = " & Math.Round(CDec(udtSetting.BraUnderarmHeight), udtGlobal.RoundUnits).ToString(Globalization.CultureInfo.InvariantCulture) & _
                ", FStrapOffset = " & Math.Round(CDec(udtSetting.FStrapOffset), udtGlobal.RoundUnits).ToString(Globalization.CultureInfo.InvariantCulture) & _
                ", BStrapOffset = " & Math.Round(CDec(udtSetting.BStrapOffset), udtGlobal.RoundUnits).ToString(Globalization.CultureInfo.InvariantCulture) & _
                ", FStrapLength = " & Math.Round(CDec(udtSetting.FStrapLength), udtGlobal.RoundUnits).ToString(Globalization.CultureInfo.InvariantCulture) & _
                ", BStrapLength = " & Math.Round(CDec(udtSetting.BStrapLength), udtGlobal.RoundUnits).ToString(Globalization.CultureInfo.InvariantCulture) & _
                ", BodyType = " & udtGlobal.BodyType & _
                " WHERE StyleName = @StyleName" & _
                " AND GarmentType = " & giGarmentType & _
                " AND ProgramFlag = " & udtGlobal.ProgramFlag

            ' Only the style name is sent as a parameter. Garment type, program flag and BodyType
            ' are written straight into the SQL text, so they must already be in a form the
            ' database accepts as literals.
            cmdGeneric.CommandText = strInsertSQL
            ' If udtStyle.StyleName is Nothing, an empty string is used, so the @StyleName
            ' placeholder always gets a value. In that case only rows whose StyleName is empty can
            ' match.
            cmdGeneric.Parameters.AddWithValue("@StyleName", If(udtStyle.StyleName, String.Empty))
            ' The number of affected rows is not checked. If no row matches all three WHERE
            ' conditions, nothing is updated, no row is inserted and no error is raised.
            cmdGeneric.ExecuteNonQuery()

        Catch exp As Exception
            ' The routine's own name is looked up at run time and passed to GeneralError as the
            ' error location, so renaming the method changes what gets reported.
            Dim sErrorLoc As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            ' The exception is handed to GeneralError and is not rethrown here. Whatever happens
            ' next depends on that handler, and the Finally still closes the connection
            ' afterwards.
            Call GeneralError(sErrorLoc, exp)
        Finally
            '*** close the connection
            conStylesData.Close()
        End Try

    End Sub

End Module
