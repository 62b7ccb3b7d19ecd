' Loads the descriptive text of the current style from the StyleText table into the global
' udtStyleText record. Rows are chosen by the style name in udtStyle and by the global garment
' type, program flag and body type, and only the first matching row is read. Each column is copied
' only when it is not DBNull, so fields for null columns keep their earlier values, as do all
' fields when no row matches. For garment type 1, a few sloper upper-style names are then renamed,
' and errors are reported through GeneralError rather than raised. Option Strict Off is what lets
' the Object values read from the row be assigned straight to the typed fields.
Option Strict Off
Option Explicit On

Imports System.Data.SqlServerCe
Imports System.Reflection

Partial Module modStylesDBRecords

    '=========================================================================================================
    '   Module    : modStylesDBRecords
    '   Purpose   : Routines used to load and/or save table records for Style databases
    '   Date      : 11/02/20005
    '=========================================================================================================
    Friend Sub LoadStyleText()

        'declare local variables
        Dim dbSQL As String
        Dim daSQL As SqlCeDataAdapter
        ' Holds one DataRow, the first result row, despite the data-set style name.
        Dim dsSQL As DataRow
        Dim tblSQL As DataTable
        Dim dbConn As SqlCeConnection

        ' Built from the styles database connection string and never opened here, because Fill
        ' opens and closes a closed connection by itself.
        dbConn = New SqlCeConnection(gsLibStylesData)

        ' Created before the Try so the Finally block can dispose it on every path through the
        ' Try.
        tblSQL = New DataTable
        Try
            'Load Style Text Records 
            dbSQL = "SELECT * FROM StyleText WHERE StyleName = @StyleName " &
                    "AND GarmentType = " & CStr(giGarmentType) & " AND ProgramFlag = " & CStr(udtGlobal.ProgramFlag) & " AND BodyType = " & CStr(udtGlobal.BodyType)
            ' Only the style name goes in as a parameter; the three numeric keys are turned into
            ' text with CStr and joined into the SQL, giving a WHERE clause of the form
            ' "GarmentType = 1 AND ProgramFlag = ... AND BodyType = ...".
            daSQL = New SqlCeDataAdapter(dbSQL, dbConn)
            ' A Nothing style name is replaced by an empty string so the parameter always holds a
            ' string value; the query then matches only rows whose StyleName is empty.
            daSQL.SelectCommand.Parameters.AddWithValue("@StyleName", If(udtStyle.StyleName, String.Empty))
            ' Adds every matching row to tblSQL; the connection is left closed afterwards, as it
            ' was before the call.
            daSQL.Fill(tblSQL)
            ' The row count is used as a Boolean, so any nonzero count is True; with zero rows
            ' every assignment below is skipped and udtStyleText is left untouched.
            If tblSQL.Rows.Count Then
                ' Only the first row is used; the query has no ORDER BY, so if several rows share
                ' the same keys, which one comes first depends on the order the database returns
                ' them.
                dsSQL = tblSQL.Rows(0)

                ' DBNull.Value.Equals is True only for a database null, so a null column never
                ' overwrites the field. A column name missing from the table raises an exception
                ' that jumps to Catch, so fields after that point are not loaded and the record is
                ' left partly filled.
                If Not System.DBNull.Value.Equals(dsSQL("UStyle")) Then udtStyleText.UStyle = dsSQL("UStyle")
                If Not System.DBNull.Value.Equals(dsSQL("LStyle")) Then udtStyleText.LStyle = dsSQL("LStyle")
                If Not System.DBNull.Value.Equals(dsSQL("FNeckline")) Then udtStyleText.FNeckline = dsSQL("FNeckline")
                If Not System.DBNull.Value.Equals(dsSQL("BNeckline")) Then udtStyleText.BNeckline = dsSQL("BNeckline")
                If Not System.DBNull.Value.Equals(dsSQL("UClosure")) Then udtStyleText.UClosure = dsSQL("UClosure")
                If Not System.DBNull.Value.Equals(dsSQL("BClosure")) Then udtStyleText.BClosure = dsSQL("BClosure")
                If Not System.DBNull.Value.Equals(dsSQL("LClosure")) Then udtStyleText.LClosure = dsSQL("LClosure")
                ' Column and field names differ from here on in several places, for example
                ' FrontDarts fills FDarts and BackDarts fills BDarts; keep both sides in step when
                ' renaming.
                If Not System.DBNull.Value.Equals(dsSQL("FrontDarts")) Then udtStyleText.FDarts = dsSQL("FrontDarts")
                If Not System.DBNull.Value.Equals(dsSQL("BackDarts")) Then udtStyleText.BDarts = dsSQL("BackDarts")
                'NOTE: LWaistline changed to udtStyleText.LWaistline in order to save & load correctly
                If Not System.DBNull.Value.Equals(dsSQL("LWaistline")) Then udtStyleText.LWaistline = dsSQL("LWaistline")
                If Not System.DBNull.Value.Equals(dsSQL("LDarts")) Then udtStyleText.LDarts = dsSQL("LDarts")
                If Not System.DBNull.Value.Equals(dsSQL("DartStyle")) Then udtStyleText.DartStyle = dsSQL("DartStyle")
                If Not System.DBNull.Value.Equals(dsSQL("FDartShape")) Then udtStyleText.FDartShape = dsSQL("FDartShape")
                If Not System.DBNull.Value.Equals(dsSQL("BDartShape")) Then udtStyleText.BDartShape = dsSQL("BDartShape")
                If Not System.DBNull.Value.Equals(dsSQL("LPocket")) Then udtStyleText.LPocket = dsSQL("LPocket")
                If Not System.DBNull.Value.Equals(dsSQL("Pocket1")) Then udtStyleText.Pocket1 = dsSQL("Pocket1")
                If Not System.DBNull.Value.Equals(dsSQL("Pocket2")) Then udtStyleText.Pocket2 = dsSQL("Pocket2")
                If Not System.DBNull.Value.Equals(dsSQL("Pocket3")) Then udtStyleText.Pocket3 = dsSQL("Pocket3")
                If Not System.DBNull.Value.Equals(dsSQL("Pocket4")) Then udtStyleText.Pocket4 = dsSQL("Pocket4")
                If Not System.DBNull.Value.Equals(dsSQL("Pocket5")) Then udtStyleText.Pocket5 = dsSQL("Pocket5")
                If Not System.DBNull.Value.Equals(dsSQL("Pocket6")) Then udtStyleText.Pocket6 = dsSQL("Pocket6")
                If Not System.DBNull.Value.Equals(dsSQL("Pocket7")) Then udtStyleText.Pocket7 = dsSQL("Pocket7")
                If Not System.DBNull.Value.Equals(dsSQL("Pocket8")) Then udtStyleText.Pocket8 = dsSQL("Pocket8")
                If Not System.DBNull.Value.Equals(dsSQL("LapelStyle")) Then udtStyleText.LapelStyle = dsSQL("LapelStyle")
                If Not System.DBNull.Value.Equals(dsSQL("LapelShape")) Then udtStyleText.LapelShape = dsSQL("LapelShape")
                ' The Collar column fills CollarStyle.
                If Not System.DBNull.Value.Equals(dsSQL("Collar")) Then udtStyleText.CollarStyle = dsSQL("Collar")
                If Not System.DBNull.Value.Equals(dsSQL("CollarRollType")) Then udtStyleText.CollarRollType = dsSQL("CollarRollType")
                ' The test uses "CollarStyleline" and the read uses "CollarStyleLine"; both reach
                ' the same column because DataTable column lookup by name falls back to
                ' case-insensitive matching.
                If Not System.DBNull.Value.Equals(dsSQL("CollarStyleline")) Then udtStyleText.CollarStyleLine = dsSQL("CollarStyleLine")
                ' CollarNotchType fills NotchShape and CollarShawl fills ShawlType.
                If Not System.DBNull.Value.Equals(dsSQL("CollarNotchType")) Then udtStyleText.NotchShape = dsSQL("CollarNotchType")
                If Not System.DBNull.Value.Equals(dsSQL("CollarShawl")) Then udtStyleText.ShawlType = dsSQL("CollarShawl")
                If Not System.DBNull.Value.Equals(dsSQL("ULength")) Then udtStyleText.ULength = dsSQL("ULength")
                ' The three length columns fill the matching LenOption fields, for example
                ' SkirtLength fills SkirtLenOption.
                If Not System.DBNull.Value.Equals(dsSQL("SkirtLength")) Then udtStyleText.SkirtLenOption = dsSQL("SkirtLength")
                If Not System.DBNull.Value.Equals(dsSQL("SheathLength")) Then udtStyleText.SheathLenOption = dsSQL("SheathLength")
                If Not System.DBNull.Value.Equals(dsSQL("PantLength")) Then udtStyleText.PantLenOption = dsSQL("PantLength")
                ' Only the front hem shape is read, and it is stored in the general HemShape
                ' field.
                If Not System.DBNull.Value.Equals(dsSQL("FrontHemShape")) Then udtStyleText.HemShape = dsSQL("FrontHemShape")
                If Not System.DBNull.Value.Equals(dsSQL("HemlineTreatment")) Then udtStyleText.HemlineTreatment = dsSQL("HemlineTreatment")
                If Not System.DBNull.Value.Equals(dsSQL("HemlineSweep")) Then udtStyleText.HemlineSweep = dsSQL("HemlineSweep")
                If Not System.DBNull.Value.Equals(dsSQL("GodetStyle")) Then udtStyleText.GodetStyle = dsSQL("GodetStyle")
                If Not System.DBNull.Value.Equals(dsSQL("InsetPleats")) Then udtStyleText.InsetPleats = dsSQL("InsetPleats")
                ' PantLegCut fills PantLegStyle, and the waist shape columns below fill
                ' FWaistStyle and BWaistStyle.
                If Not System.DBNull.Value.Equals(dsSQL("PantLegCut")) Then udtStyleText.PantLegStyle = dsSQL("PantLegCut")
                If Not System.DBNull.Value.Equals(dsSQL("FWaistShape")) Then udtStyleText.FWaistStyle = dsSQL("FWaistShape")
                If Not System.DBNull.Value.Equals(dsSQL("BWaistShape")) Then udtStyleText.BWaistStyle = dsSQL("BWaistShape")
                If Not System.DBNull.Value.Equals(dsSQL("UYoke")) Then udtStyleText.UYoke = dsSQL("UYoke")
                If Not System.DBNull.Value.Equals(dsSQL("LYoke")) Then udtStyleText.LYoke = dsSQL("LYoke")
                If Not System.DBNull.Value.Equals(dsSQL("YokeStyle")) Then udtStyleText.YokeStyle = dsSQL("YokeStyle")
                If Not System.DBNull.Value.Equals(dsSQL("YokeSeam")) Then udtStyleText.YokeSeam = dsSQL("YokeSeam")
                If Not System.DBNull.Value.Equals(dsSQL("SleeveStyle")) Then udtStyleText.SleeveStyle = dsSQL("SleeveStyle")
                If Not System.DBNull.Value.Equals(dsSQL("SleeveCuff")) Then udtStyleText.SleeveCuff = dsSQL("SleeveCuff")
                ' SleeveLength fills SleeveLenOption, in the same way as the other length columns.
                If Not System.DBNull.Value.Equals(dsSQL("SleeveLength")) Then udtStyleText.SleeveLenOption = dsSQL("SleeveLength")
                If Not System.DBNull.Value.Equals(dsSQL("SleeveGodetStyle")) Then udtStyleText.SleeveGodetStyle = dsSQL("SleeveGodetStyle")
                If Not System.DBNull.Value.Equals(dsSQL("SleevePlacket")) Then udtStyleText.SleevePlacket = dsSQL("SleevePlacket")
                If Not System.DBNull.Value.Equals(dsSQL("SleeveSeam")) Then udtStyleText.SleeveSeam = dsSQL("SleeveSeam")
                If Not System.DBNull.Value.Equals(dsSQL("SleevePleat")) Then udtStyleText.SleevePleat = dsSQL("SleevePleat")
                If Not System.DBNull.Value.Equals(dsSQL("SleeveHemShape")) Then udtStyleText.SleeveHemShape = dsSQL("SleeveHemShape")
                ' SleeveRaglanStyle fills RaglanStyle, without the Sleeve prefix.
                If Not System.DBNull.Value.Equals(dsSQL("SleeveRaglanStyle")) Then udtStyleText.RaglanStyle = dsSQL("SleeveRaglanStyle")
                If Not System.DBNull.Value.Equals(dsSQL("NumTiers")) Then udtStyleText.NumTiers = dsSQL("NumTiers")
                If Not System.DBNull.Value.Equals(dsSQL("NumGores")) Then udtStyleText.NumGores = dsSQL("NumGores")
                If Not System.DBNull.Value.Equals(dsSQL("SkirtWrapShape")) Then udtStyleText.SkirtWrapShape = dsSQL("SkirtWrapShape")
                If Not System.DBNull.Value.Equals(dsSQL("SkirtFlounce")) Then udtStyleText.SkirtFlounce = dsSQL("SkirtFlounce")
                If Not System.DBNull.Value.Equals(dsSQL("CircleType")) Then udtStyleText.CircleType = dsSQL("CircleType")
                If Not System.DBNull.Value.Equals(dsSQL("CrotchCut")) Then udtStyleText.CrotchCut = dsSQL("CrotchCut")
                If Not System.DBNull.Value.Equals(dsSQL("PantsHemline")) Then udtStyleText.PantsHemline = dsSQL("PantsHemline")
                If Not System.DBNull.Value.Equals(dsSQL("CbBackStyle")) Then udtStyleText.CbBackStyle = dsSQL("CbBackStyle")
                If Not System.DBNull.Value.Equals(dsSQL("PeplumStyle")) Then udtStyleText.PeplumStyle = dsSQL("PeplumStyle")
                If Not System.DBNull.Value.Equals(dsSQL("Lining")) Then udtStyleText.Lining = dsSQL("Lining")
                If Not System.DBNull.Value.Equals(dsSQL("MidriffStyle")) Then udtStyleText.MidriffStyle = dsSQL("MidriffStyle")
                If Not System.DBNull.Value.Equals(dsSQL("KimonoStyle")) Then udtStyleText.KimonoStyle = dsSQL("KimonoStyle")
                If Not System.DBNull.Value.Equals(dsSQL("WaistFit")) Then udtStyleText.WaistFit = dsSQL("WaistFit")
                If Not System.DBNull.Value.Equals(dsSQL("LeotardLegStyle")) Then udtStyleText.LeotardLegStyle = dsSQL("LeotardLegStyle")
                If Not System.DBNull.Value.Equals(dsSQL("Silhouette")) Then udtStyleText.Silhouette = dsSQL("Silhouette")
                If Not System.DBNull.Value.Equals(dsSQL("TrainStyle")) Then udtStyleText.TrainStyle = dsSQL("TrainStyle")
                If Not System.DBNull.Value.Equals(dsSQL("TrainWaist")) Then udtStyleText.TrainWaist = dsSQL("TrainWaist")
                If Not System.DBNull.Value.Equals(dsSQL("TrainHemline")) Then udtStyleText.TrainHemline = dsSQL("TrainHemline")
                If Not System.DBNull.Value.Equals(dsSQL("PanelStyle")) Then udtStyleText.PanelStyle = dsSQL("PanelStyle")
                If Not System.DBNull.Value.Equals(dsSQL("InsetPanel")) Then udtStyleText.InsetPanel = dsSQL("InsetPanel")
                If Not System.DBNull.Value.Equals(dsSQL("Styleline")) Then udtStyleText.Styleline = dsSQL("Styleline")
                If Not System.DBNull.Value.Equals(dsSQL("CorsetTabs")) Then udtStyleText.CorsetTabs = dsSQL("CorsetTabs")
                ' The Stretch column fills StretchFactor.
                If Not System.DBNull.Value.Equals(dsSQL("Stretch")) Then udtStyleText.StretchFactor = dsSQL("Stretch")
                If Not System.DBNull.Value.Equals(dsSQL("StrapStyle")) Then udtStyleText.StrapStyle = dsSQL("StrapStyle")
                'udtStyleText.StrapStyleline changed to udtStyleText.StrapStyle
                If Not System.DBNull.Value.Equals(dsSQL("BraCupCut")) Then udtStyleText.BraCupCut = dsSQL("BraCupCut")
                ' The bra columns are stored with a Bra prefix, for example NumCupSeams fills
                ' BraNumCupSeams and UCupStyle fills BraUpperCupStyle.
                If Not System.DBNull.Value.Equals(dsSQL("NumCupSeams")) Then udtStyleText.BraNumCupSeams = dsSQL("NumCupSeams")
                If Not System.DBNull.Value.Equals(dsSQL("LowerBraBand")) Then udtStyleText.BraLowerBand = dsSQL("LowerBraBand")
                If Not System.DBNull.Value.Equals(dsSQL("BraClosure")) Then udtStyleText.BraClosure = dsSQL("BraClosure")
                If Not System.DBNull.Value.Equals(dsSQL("BraCupShape")) Then udtStyleText.BraCupShape = dsSQL("BraCupShape")
                If Not System.DBNull.Value.Equals(dsSQL("UCupStyle")) Then udtStyleText.BraUpperCupStyle = dsSQL("UCupStyle")
                If Not System.DBNull.Value.Equals(dsSQL("BraBackStyle")) Then udtStyleText.BraBackStyle = dsSQL("BraBackStyle")
                If Not System.DBNull.Value.Equals(dsSQL("PantyStyle")) Then udtStyleText.PantyStyle = dsSQL("PantyStyle")
                If Not System.DBNull.Value.Equals(dsSQL("PantyStretch")) Then udtStyleText.PantyStretch = dsSQL("PantyStretch")
                If Not System.DBNull.Value.Equals(dsSQL("LeotardStyle")) Then udtStyleText.LeotardStyle = dsSQL("LeotardStyle")
                ' The five BraStretch0 to BraStretch4 columns are copied one to one into fields of
                ' the same names.
                If Not System.DBNull.Value.Equals(dsSQL("BraStretch0")) Then udtStyleText.BraStretch0 = dsSQL("BraStretch0")
                If Not System.DBNull.Value.Equals(dsSQL("BraStretch1")) Then udtStyleText.BraStretch1 = dsSQL("BraStretch1")
                If Not System.DBNull.Value.Equals(dsSQL("BraStretch2")) Then udtStyleText.BraStretch2 = dsSQL("BraStretch2")
                If Not System.DBNull.Value.Equals(dsSQL("BraStretch3")) Then udtStyleText.BraStretch3 = dsSQL("BraStretch3")
                If Not System.DBNull.Value.Equals(dsSQL("BraStretch4")) Then udtStyleText.BraStretch4 = dsSQL("BraStretch4")

            End If

            'change style text for PTS for Fitting Garment Types
            If giGarmentType = 1 _
            Then
                ' Runs whether or not a row was found, so it also renames a UStyle value left from
                ' an earlier load. At most one rename happens, because no new name equals a name
                ' tested later; for example "Skirt Sloper" becomes "Fitting Skirt" and the
                ' remaining tests then fail.
                If udtStyleText.UStyle = "Dress Sloper" Then udtStyleText.UStyle = "Fitting Dress"
                If udtStyleText.UStyle = "Pants Sloper" Then udtStyleText.UStyle = "Fitting Pants"
                If udtStyleText.UStyle = "Skirt Sloper" Then udtStyleText.UStyle = "Fitting Skirt"
                ' "Strapless Dress" becomes "Strapless Fitting Dress"; any other UStyle value
                ' passes through unchanged.
                If udtStyleText.UStyle = "Strapless Dress" Then udtStyleText.UStyle = "Strapless Fitting Dress"
            End If

        Catch exErr As Exception
            ' Takes the method name at run time, so GeneralError receives "LoadStyleText" and the
            ' report stays correct if this block is copied into another routine.
            Dim sFunctionName As String = MethodBase.GetCurrentMethod.Name
            ' The error is reported and not raised again, so callers cannot tell that the load
            ' failed and must accept udtStyleText as it stands, possibly partly filled.
            GeneralError(sFunctionName, exErr)
        Finally
            ' Runs on success and on failure, releasing the rows read by Fill.
            tblSQL.Dispose()
            ' Releases the connection in every case; Fill has already closed it on a normal run.
            dbConn.Dispose()
        End Try

    End Sub

End Module
