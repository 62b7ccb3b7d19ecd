' Moves garment style data between global structures and a SQL Server Compact style library whose
' connection string is gsLibStylesData. LoadStyleSettings2 reads one StyleSettings2 row into
' udtSetting and udtAccess. SaveStyleText inserts a StyleText row holding only the key columns and
' the upper and lower style names, then calls UpdateStyleText to write every other StyleText
' column from udtStyleText. All three methods take their key from the same globals
' (udtStyle.StyleName, giGarmentType, udtGlobal.ProgramFlag and udtGlobal.BodyType), so those must
' be set before any call. Each method opens and releases its own connection, and errors go to
' GeneralError instead of reaching the caller.
Imports System.Data.SqlClient
Imports DevExpress.Utils
Imports DevExpress.XtraEditors

Imports System.Data.SqlServerCe
Imports CADEngineCameo.NET

Partial Module modStylesDBRecords
    ''' <summary>
    ''' Reads record for StyleSettings2 DB into structure
    ''' 
    ''' Called by:
    '''     (frmStyleSpecsPlus)         .cmdSave_Click()
    '''     (mdiCAMEO)                  .CmdBlockDat_ItemClick()
    '''     (modStyleMenus)             .ApplyStyleA_Mnu_ItemClick()
    '''     (modStylesDBRecords)        .SaveStyleSettings2()
    ''' </summary>
    Friend Sub LoadStyleSettings2()
        Dim dbCon As SqlCeConnection
        Dim drDB As DataRow
        Dim psSQL As String
        Dim rsSQL As DataTable
        Dim adpt As SqlCeDataAdapter = Nothing

        ' Set Connection to DataBase
        dbCon = New SqlCeConnection(gsLibStylesData)

        ' Setup Communication link
        rsSQL = New DataTable

        ' The connection and the DataTable are created before the Try, so the Finally block can
        ' dispose both without checking for Nothing. Only the adapter needs a guard.
        Try
            ' Select records based on GarmentID, Style & Progflag
            psSQL = "SELECT * FROM StyleSettings2 WHERE StyleName = @StyleName AND GarmentType = @GarmentType AND ProgramFlag = @ProgramFlag AND BodyType = @BodyType"

            ' Fill Tables from database
            adpt = New SqlCeDataAdapter(psSQL, dbCon)
            ' The style name passes through DbText, so a Nothing name searches for the empty
            ' string. Garment type, program flag and body type go straight from the globals. All
            ' four must match for a row to qualify.
            adpt.SelectCommand.Parameters.AddWithValue("@StyleName", DbText(udtStyle.StyleName))
            adpt.SelectCommand.Parameters.AddWithValue("@GarmentType", giGarmentType)
            adpt.SelectCommand.Parameters.AddWithValue("@ProgramFlag", udtGlobal.ProgramFlag)
            adpt.SelectCommand.Parameters.AddWithValue("@BodyType", udtGlobal.BodyType)
            ' Fill opens the closed connection itself and closes it again, so no explicit Open is
            ' needed. When no row matches, the Exit Sub that follows leaves every structure field
            ' unchanged, and the Finally block still runs. When several rows match, only the first
            ' returned row is read.
            adpt.Fill(rsSQL)

            ' No Record Found
            If rsSQL.Rows.Count = 0 Then Exit Sub

            ' Read Recordset into Structure
            drDB = rsSQL.Rows.Item(0)

            ' Read Record into Structure
            If Not DBNull.Value.Equals(drDB("FChestLevel")) Then udtSetting.FChestLevel = CDbl(drDB("FChestLevel"))
            ' Each column is copied only when it is not DBNull, so a NULL column keeps whatever
            ' the field held before, such as a value from a previously loaded style. A value that
            ' CDbl cannot convert throws into the Catch block, and every field assigned before it
            ' stays assigned.
            If Not DBNull.Value.Equals(drDB("FChestWidth")) Then udtSetting.FChestWidth = CDbl(drDB("FChestWidth"))

            ' Back chest settings follow the same front/back pairing as the chest and neck columns
            ' around them: level or height, then width.
            If Not DBNull.Value.Equals(drDB("BChestLevel")) Then udtSetting.BChestLevel = CDbl(drDB("BChestLevel"))
            If Not DBNull.Value.Equals(drDB("BChestWidth")) Then udtSetting.BChestWidth = CDbl(drDB("BChestWidth"))

            If Not DBNull.Value.Equals(drDB("FNeckHeight")) Then udtSetting.FNeckHeight = CDbl(drDB("FNeckHeight"))
            If Not DBNull.Value.Equals(drDB("FNeckWidth")) Then udtSetting.FNeckWidth = CDbl(drDB("FNeckWidth"))

            If Not DBNull.Value.Equals(drDB("BNeckHeight")) Then udtSetting.BNeckHeight = CDbl(drDB("BNeckHeight"))
            If Not DBNull.Value.Equals(drDB("BNeckWidth")) Then udtSetting.BNeckWidth = CDbl(drDB("BNeckWidth"))

            ' Crotch extension, height and width are each stored once for the front and once for
            ' the back.
            If Not DBNull.Value.Equals(drDB("FCrotchExt")) Then udtSetting.FCrotchExt = CDbl(drDB("FCrotchExt"))
            If Not DBNull.Value.Equals(drDB("BCrotchExt")) Then udtSetting.BCrotchExt = CDbl(drDB("BCrotchExt"))

            If Not DBNull.Value.Equals(drDB("FCrotchHeight")) Then udtSetting.FCrotchHeight = CDbl(drDB("FCrotchHeight"))
            If Not DBNull.Value.Equals(drDB("BCrotchHeight")) Then udtSetting.BCrotchHeight = CDbl(drDB("BCrotchHeight"))

            If Not DBNull.Value.Equals(drDB("FCrotchWidth")) Then udtSetting.FCrotchWidth = CDbl(drDB("FCrotchWidth"))
            If Not DBNull.Value.Equals(drDB("BCrotchWidth")) Then udtSetting.BCrotchWidth = CDbl(drDB("BCrotchWidth"))

            If Not DBNull.Value.Equals(drDB("LPocketHeight")) Then udtSetting.LPocketHeight = CDbl(drDB("LPocketHeight"))
            If Not DBNull.Value.Equals(drDB("LPocketWidth")) Then udtSetting.LPocketWidth = CDbl(drDB("LPocketWidth"))

            ' Eight numbered pocket positions, each with a height and a width column, follow the
            ' single LPocket pair above.
            If Not DBNull.Value.Equals(drDB("PktHeight1")) Then udtSetting.PktHeight1 = CDbl(drDB("PktHeight1"))
            If Not DBNull.Value.Equals(drDB("PktWidth1")) Then udtSetting.PktWidth1 = CDbl(drDB("PktWidth1"))

            If Not DBNull.Value.Equals(drDB("PktHeight2")) Then udtSetting.PktHeight2 = CDbl(drDB("PktHeight2"))
            If Not DBNull.Value.Equals(drDB("PktWidth2")) Then udtSetting.PktWidth2 = CDbl(drDB("PktWidth2"))

            If Not DBNull.Value.Equals(drDB("PktHeight3")) Then udtSetting.PktHeight3 = CDbl(drDB("PktHeight3"))
            If Not DBNull.Value.Equals(drDB("PktWidth3")) Then udtSetting.PktWidth3 = CDbl(drDB("PktWidth3"))

            If Not DBNull.Value.Equals(drDB("PktHeight4")) Then udtSetting.PktHeight4 = CDbl(drDB("PktHeight4"))
            If Not DBNull.Value.Equals(drDB("PktWidth4")) Then udtSetting.PktWidth4 = CDbl(drDB("PktWidth4"))

            If Not DBNull.Value.Equals(drDB("PktHeight5")) Then udtSetting.PktHeight5 = CDbl(drDB("PktHeight5"))
            If Not DBNull.Value.Equals(drDB("PktWidth5")) Then udtSetting.PktWidth5 = CDbl(drDB("PktWidth5"))

            If Not DBNull.Value.Equals(drDB("PktHeight6")) Then udtSetting.PktHeight6 = CDbl(drDB("PktHeight6"))
            If Not DBNull.Value.Equals(drDB("PktWidth6")) Then udtSetting.PktWidth6 = CDbl(drDB("PktWidth6"))

            If Not DBNull.Value.Equals(drDB("PktHeight7")) Then udtSetting.PktHeight7 = CDbl(drDB("PktHeight7"))
            If Not DBNull.Value.Equals(drDB("PktWidth7")) Then udtSetting.PktWidth7 = CDbl(drDB("PktWidth7"))

            If Not DBNull.Value.Equals(drDB("PktHeight8")) Then udtSetting.PktHeight8 = CDbl(drDB("PktHeight8"))
            If Not DBNull.Value.Equals(drDB("PktWidth8")) Then udtSetting.PktWidth8 = CDbl(drDB("PktWidth8"))

            ' Pocket opening and depth go to same-named fields.
            If Not DBNull.Value.Equals(drDB("PktOpen")) Then udtSetting.PktOpen = CDbl(drDB("PktOpen"))
            If Not DBNull.Value.Equals(drDB("PktDepth")) Then udtSetting.PktDepth = CDbl(drDB("PktDepth"))
            ' The PktBag column is stored in the BagDepth field, so renaming either side means
            ' editing this line by hand.
            If Not DBNull.Value.Equals(drDB("PktBag")) Then udtSetting.BagDepth = CDbl(drDB("PktBag"))

            ' The five BraStretchType columns are converted with CInt, unlike the surrounding
            ' measurements, which use CDbl. The structure fields therefore hold whole numbers.
            If Not DBNull.Value.Equals(drDB("BraStretchType0")) Then udtSetting.BraStretchType0 = CInt(drDB("BraStretchType0"))
            If Not DBNull.Value.Equals(drDB("BraStretchType1")) Then udtSetting.BraStretchType1 = CInt(drDB("BraStretchType1"))
            If Not DBNull.Value.Equals(drDB("BraStretchType2")) Then udtSetting.BraStretchType2 = CInt(drDB("BraStretchType2"))
            If Not DBNull.Value.Equals(drDB("BraStretchType3")) Then udtSetting.BraStretchType3 = CInt(drDB("BraStretchType3"))
            If Not DBNull.Value.Equals(drDB("BraStretchType4")) Then udtSetting.BraStretchType4 = CInt(drDB("BraStretchType4"))

            ' Bra dimensions go to udtSetting as doubles. These are measurements, separate from
            ' the textual bra choices that UpdateStyleText writes to StyleText.
            If Not DBNull.Value.Equals(drDB("BraHeight")) Then udtSetting.BraHeight = CDbl(drDB("BraHeight"))
            If Not DBNull.Value.Equals(drDB("BraCfWidth")) Then udtSetting.BraCfWidth = CDbl(drDB("BraCfWidth"))
            If Not DBNull.Value.Equals(drDB("BraCfHeight")) Then udtSetting.BraCfHeight = CDbl(drDB("BraCfHeight"))
            If Not DBNull.Value.Equals(drDB("BraCbHeight")) Then udtSetting.BraCbHeight = CDbl(drDB("BraCbHeight"))
            If Not DBNull.Value.Equals(drDB("BraBand")) Then udtSetting.BraBand = CDbl(drDB("BraBand"))
            If Not DBNull.Value.Equals(drDB("BraUnderarmHeight")) Then udtSetting.BraUnderarmHeight = CDbl(drDB("BraUnderarmHeight"))

            ' Strap offsets and lengths are kept per side, front and back, like the chest and neck
            ' values.
            If Not DBNull.Value.Equals(drDB("FStrapOffset")) Then udtSetting.FStrapOffset = CDbl(drDB("FStrapOffset"))
            If Not DBNull.Value.Equals(drDB("BStrapOffset")) Then udtSetting.BStrapOffset = CDbl(drDB("BStrapOffset"))
            If Not DBNull.Value.Equals(drDB("FStrapLength")) Then udtSetting.FStrapLength = CDbl(drDB("FStrapLength"))
            If Not DBNull.Value.Equals(drDB("BStrapLength")) Then udtSetting.BStrapLength = CDbl(drDB("BStrapLength"))

            ' Columns with the A prefix fill a different structure, udtAccess, whose field names
            ' drop the prefix (ADepth becomes Depth). A row can therefore update both udtSetting
            ' and udtAccess in one call.
            If Not DBNull.Value.Equals(drDB("ADepth")) Then udtAccess.Depth = CDbl(drDB("ADepth"))
            If Not DBNull.Value.Equals(drDB("AHeight")) Then udtAccess.Height = CDbl(drDB("AHeight"))
            If Not DBNull.Value.Equals(drDB("ADiameter")) Then udtAccess.Diameter = CDbl(drDB("ADiameter"))
            If Not DBNull.Value.Equals(drDB("ALength")) Then udtAccess.Length = CDbl(drDB("ALength"))
            If Not DBNull.Value.Equals(drDB("AWidth")) Then udtAccess.Width = CDbl(drDB("AWidth"))
            If Not DBNull.Value.Equals(drDB("ACircum")) Then udtAccess.Circum = CDbl(drDB("ACircum"))
            If Not DBNull.Value.Equals(drDB("AOpenWidth")) Then udtAccess.OpenWidth = CDbl(drDB("AOpenWidth"))
            If Not DBNull.Value.Equals(drDB("AOpenHeight")) Then udtAccess.OpenHeight = CDbl(drDB("AOpenHeight"))

        Catch ex As Exception
            ' The exception is reported with this method's name and is not rethrown. A caller
            ' cannot tell a failed read from a missing row, and after a failure the structures may
            ' be partly updated.
            GeneralError(Reflection.MethodBase.GetCurrentMethod.Name, ex)
        Finally
            ' The Finally block runs on normal completion, on the no-row Exit Sub and after an
            ' exception. Disposing the table releases the rows that were read.
            rsSQL.Dispose()
            ' adpt is still Nothing only when the adapter constructor itself threw, so the guard
            ' avoids a null reference inside Finally.
            If adpt IsNot Nothing Then
                ' The select command is disposed explicitly before the adapter that owns it.
                adpt.SelectCommand.Dispose()
                adpt.Dispose()
            End If
            ' The connection was already closed by Fill, so disposing it here only releases the
            ' object.
            dbCon.Dispose()

        End Try
    End Sub

    ''' <summary>
    ''' Saves new record to StyleText in DB from structure
    ''' 
    ''' Called by:
    '''     (frmStyleSpecsPlus)     .cmdSave_Click()
    '''     (mdiCAMEO)              .CmdBlockDat_ItemClick()
    ''' </summary>
    Friend Sub SaveStyleText()
        Dim dbCon As SqlCeConnection
        Dim cmd As SqlCeCommand
        Dim psSQL As String

        ' Set Connection to DataBase
        dbCon = New SqlCeConnection(gsLibStylesData)

        ' Setup Communication link
        cmd = New SqlCeCommand

        ' The Try covers opening the connection, building the command and executing it. Any
        ' failure in these steps is routed to GeneralError.
        Try
            ' The command is bound to the connection before Open, and a single parameter set is
            ' attached for one execution.
            cmd.Connection = dbCon

            ' Open connection & define record set
            dbCon.Open()

            ' Insert record based on StyleName, GarmentType into DB 
            psSQL = "INSERT INTO StyleText(StyleName, GarmentType, UStyle, LStyle, ProgramFlag) " &
            "VALUES (@StyleName, @GarmentType, @UStyle, @LStyle, @ProgramFlag)"
            ' Only the key columns and UStyle/LStyle are inserted. Every other StyleText column is
            ' filled afterwards by UpdateStyleText, and BodyType is first written there too.
            cmd.CommandText = psSQL
            cmd.Parameters.AddWithValue("@StyleName", DbText(udtStyle.StyleName))
            cmd.Parameters.AddWithValue("@GarmentType", giGarmentType)
            cmd.Parameters.AddWithValue("@UStyle", DbText(udtStyleText.UStyle))
            cmd.Parameters.AddWithValue("@LStyle", DbText(udtStyleText.LStyle))
            ' The key values come from the same globals that UpdateStyleText uses in its WHERE
            ' clause, so the update that follows targets the row just inserted.
            cmd.Parameters.AddWithValue("@ProgramFlag", udtGlobal.ProgramFlag)
            ' The row count is not checked. An insert that throws is reported through GeneralError
            ' and not rethrown.
            cmd.ExecuteNonQuery()

        Catch ex As Exception
            GeneralError(Reflection.MethodBase.GetCurrentMethod.Name, ex)
        Finally
            ' Close in Finally releases the connection on every path, and closing a connection
            ' that never opened has no effect.
            dbCon.Close()

        End Try

        ' The call sits after End Try, so UpdateStyleText runs even when the insert failed. An
        ' already-existing row with the same key still gets all its text columns refreshed. The
        ' update opens its own connection because this one is closed.
        UpdateStyleText()
    End Sub

    ''' <summary>
    ''' Updates DB record in StyleText with contents of structure
    ''' 
    ''' Called by:
    '''     (frmStyleSpecsPlus)              .cmdSave_Click()
    '''     (modStylesDBRecords)        .SaveStyleText()
    '''     (mdiCAMEO)                  .CmdBlockDat_ItemClick()
    ''' </summary>
    Friend Sub UpdateStyleText()
        Dim dbCon As SqlCeConnection
        Dim cmd As SqlCeCommand
        Dim psSQL As String

        ' Set Connection to DataBase
        dbCon = New SqlCeConnection(gsLibStylesData)

        ' Setup Communication link
        cmd = New SqlCeCommand

        ' The same open, execute and close pattern as SaveStyleText applies, with errors reported
        ' rather than thrown.
        Try
            ' A fresh connection is bound here because each method manages its own connection
            ' lifetime.
            cmd.Connection = dbCon

            ' Open connection & define record set
            dbCon.Open()

            ' Update record based on StyleName, GarmentType in DB 
            psSQL = "UPDATE StyleText SET UStyle = @UStyle, LStyle = @LStyle, FNeckline = @FNeckline, BNeckline = @BNeckline, UClosure = @UClosure, BClosure = @BClosure, LClosure = @LClosure, FrontDarts = @FrontDarts, BackDarts = @BackDarts, LWaistline = @LWaistline, LDarts = @LDarts, DartStyle = @DartStyle, FDartShape = @FDartShape, BDartShape = @BDartShape, FWaistShape = @FWaistShape, BWaistShape = @BWaistShape, " &
                "LPocket = @LPocket, Pocket1 = @Pocket1, Pocket2 = @Pocket2, Pocket3 = @Pocket3, Pocket4 = @Pocket4, Pocket5 = @Pocket5, Pocket6 = @Pocket6, Pocket7 = @Pocket7, Pocket8 = @Pocket8, LapelStyle = @LapelStyle, LapelShape = @LapelShape, Collar = @Collar, CollarRollType = @CollarRollType, CollarStyleLine = @CollarStyleLine, CollarNotchType = @CollarNotchType, CollarShawl = @CollarShawl, " &
                "ULength = @ULength, SkirtLength = @SkirtLength, SheathLength = @SheathLength, PantLength = @PantLength, HemlineTreatment = @HemlineTreatment, HemlineSweep = @HemlineSweep, FrontHemShape = @FrontHemShape, GodetStyle = @GodetStyle, InsetPleats = @InsetPleats, PantLegCut = @PantLegCut, UYoke = @UYoke, LYoke = @LYoke, YokeStyle = @YokeStyle, YokeSeam = @YokeSeam, " &
                "SleeveStyle = @SleeveStyle, SleeveCuff = @SleeveCuff, SleeveLength = @SleeveLength, SleeveGodetStyle = @SleeveGodetStyle, SleevePlacket = @SleevePlacket, SleeveRaglanStyle = @SleeveRaglanStyle, SleeveSeam = @SleeveSeam, SleevePleat = @SleevePleat, SleeveHemShape = @SleeveHemShape, NumTiers = @NumTiers, NumGores = @NumGores, SkirtWrapShape = @SkirtWrapShape, SkirtFlounce = @SkirtFlounce, " &
                "CbBackStyle = @CbBackStyle, PeplumStyle = @PeplumStyle, Lining = @Lining, MidriffStyle = @MidriffStyle, KimonoStyle = @KimonoStyle, CrotchCut = @CrotchCut, PantsHemline = @PantsHemline, LeotardLegStyle = @LeotardLegStyle, WaistFit = @WaistFit, TrainStyle = @TrainStyle, TrainWaist = @TrainWaist, TrainHemline = @TrainHemline, Stretch = @Stretch, " &
                "BraCupCut = @BraCupCut, NumCupSeams = @NumCupSeams, LowerBraBand = @LowerBraBand, BraClosure = @BraClosure, BraCupShape = @BraCupShape, UCupStyle = @UCupStyle, BraBackStyle = @BraBackStyle, StrapStyle = @StrapStyle, LeotardStyle = @LeotardStyle, PanelStyle = @PanelStyle, InsetPanel = @InsetPanel, PantyStretch = @PantyStretch, PantyStyle = @PantyStyle, CorsetTabs = @CorsetTabs, " &
                "Styleline = @Styleline, CircleType = @CircleType, BraStretch0 = @BraStretch0, BraStretch1 = @BraStretch1, BraStretch2 = @BraStretch2, BraStretch3 = @BraStretch3, BraStretch4 = @BraStretch4, BodyType = @BodyType WHERE StyleName = @StyleName AND GarmentType = @GarmentType AND ProgramFlag = @ProgramFlag"

            ' The WHERE clause matches on StyleName, GarmentType and ProgramFlag only, so every
            ' row sharing those three values is overwritten. BodyType is in the SET list and is
            ' written, not matched. When no row matches, zero rows change, no error is raised, and
            ' the result is ignored.
            cmd.CommandText = psSQL
            ' Parameter names follow the column names, but several structure fields are named
            ' differently. To change a mapping, edit the parameter line, not the SQL text.
            cmd.Parameters.AddWithValue("@UStyle", DbText(udtStyleText.UStyle))
            cmd.Parameters.AddWithValue("@LStyle", DbText(udtStyleText.LStyle))
            cmd.Parameters.AddWithValue("@FNeckline", DbText(udtStyleText.FNeckline))
            cmd.Parameters.AddWithValue("@BNeckline", DbText(udtStyleText.BNeckline))
            cmd.Parameters.AddWithValue("@UClosure", DbText(udtStyleText.UClosure))
            cmd.Parameters.AddWithValue("@BClosure", DbText(udtStyleText.BClosure))
            cmd.Parameters.AddWithValue("@LClosure", DbText(udtStyleText.LClosure))
            ' FrontDarts and BackDarts are filled from FDarts and BDarts. FWaistShape and
            ' BWaistShape below come from the WaistStyle fields.
            cmd.Parameters.AddWithValue("@FrontDarts", DbText(udtStyleText.FDarts))
            cmd.Parameters.AddWithValue("@BackDarts", DbText(udtStyleText.BDarts))
            cmd.Parameters.AddWithValue("@LWaistline", DbText(udtStyleText.LWaistline))
            cmd.Parameters.AddWithValue("@LDarts", DbText(udtStyleText.LDarts))
            cmd.Parameters.AddWithValue("@DartStyle", DbText(udtStyleText.DartStyle))
            cmd.Parameters.AddWithValue("@FDartShape", DbText(udtStyleText.FDartShape))
            cmd.Parameters.AddWithValue("@BDartShape", DbText(udtStyleText.BDartShape))
            cmd.Parameters.AddWithValue("@FWaistShape", DbText(udtStyleText.FWaistStyle))
            cmd.Parameters.AddWithValue("@BWaistShape", DbText(udtStyleText.BWaistStyle))
            cmd.Parameters.AddWithValue("@LPocket", DbText(udtStyleText.LPocket))
            cmd.Parameters.AddWithValue("@Pocket1", DbText(udtStyleText.Pocket1))
            cmd.Parameters.AddWithValue("@Pocket2", DbText(udtStyleText.Pocket2))
            cmd.Parameters.AddWithValue("@Pocket3", DbText(udtStyleText.Pocket3))
            cmd.Parameters.AddWithValue("@Pocket4", DbText(udtStyleText.Pocket4))
            cmd.Parameters.AddWithValue("@Pocket5", DbText(udtStyleText.Pocket5))
            cmd.Parameters.AddWithValue("@Pocket6", DbText(udtStyleText.Pocket6))
            cmd.Parameters.AddWithValue("@Pocket7", DbText(udtStyleText.Pocket7))
            cmd.Parameters.AddWithValue("@Pocket8", DbText(udtStyleText.Pocket8))
            cmd.Parameters.AddWithValue("@LapelStyle", DbText(udtStyleText.LapelStyle))
            cmd.Parameters.AddWithValue("@LapelShape", DbText(udtStyleText.LapelShape))
            ' The Collar column takes CollarStyle. The notch and shawl columns take NotchShape and
            ' ShawlType.
            cmd.Parameters.AddWithValue("@Collar", DbText(udtStyleText.CollarStyle))
            cmd.Parameters.AddWithValue("@CollarRollType", DbText(udtStyleText.CollarRollType))
            cmd.Parameters.AddWithValue("@CollarStyleLine", DbText(udtStyleText.CollarStyleLine))
            cmd.Parameters.AddWithValue("@CollarNotchType", DbText(udtStyleText.NotchShape))
            cmd.Parameters.AddWithValue("@CollarShawl", DbText(udtStyleText.ShawlType))
            cmd.Parameters.AddWithValue("@ULength", DbText(udtStyleText.ULength))
            ' The length columns for skirt, sheath and pant are fed from the LenOption fields, not
            ' from fields with matching names.
            cmd.Parameters.AddWithValue("@SkirtLength", DbText(udtStyleText.SkirtLenOption))
            cmd.Parameters.AddWithValue("@SheathLength", DbText(udtStyleText.SheathLenOption))
            cmd.Parameters.AddWithValue("@PantLength", DbText(udtStyleText.PantLenOption))
            cmd.Parameters.AddWithValue("@HemlineTreatment", DbText(udtStyleText.HemlineTreatment))
            cmd.Parameters.AddWithValue("@HemlineSweep", DbText(udtStyleText.HemlineSweep))
            cmd.Parameters.AddWithValue("@FrontHemShape", DbText(udtStyleText.HemShape))
            cmd.Parameters.AddWithValue("@GodetStyle", DbText(udtStyleText.GodetStyle))
            cmd.Parameters.AddWithValue("@InsetPleats", DbText(udtStyleText.InsetPleats))
            ' PantLegCut takes PantLegStyle, and FrontHemShape above takes HemShape.
            cmd.Parameters.AddWithValue("@PantLegCut", DbText(udtStyleText.PantLegStyle))
            cmd.Parameters.AddWithValue("@UYoke", DbText(udtStyleText.UYoke))
            cmd.Parameters.AddWithValue("@LYoke", DbText(udtStyleText.LYoke))
            cmd.Parameters.AddWithValue("@YokeStyle", DbText(udtStyleText.YokeStyle))
            cmd.Parameters.AddWithValue("@YokeSeam", DbText(udtStyleText.YokeSeam))
            cmd.Parameters.AddWithValue("@SleeveStyle", DbText(udtStyleText.SleeveStyle))
            cmd.Parameters.AddWithValue("@SleeveCuff", DbText(udtStyleText.SleeveCuff))
            cmd.Parameters.AddWithValue("@SleeveLength", DbText(udtStyleText.SleeveLenOption))
            cmd.Parameters.AddWithValue("@SleeveGodetStyle", DbText(udtStyleText.SleeveGodetStyle))
            cmd.Parameters.AddWithValue("@SleevePlacket", DbText(udtStyleText.SleevePlacket))
            ' SleeveRaglanStyle takes RaglanStyle, and SleeveLength above takes SleeveLenOption.
            cmd.Parameters.AddWithValue("@SleeveRaglanStyle", DbText(udtStyleText.RaglanStyle))
            cmd.Parameters.AddWithValue("@SleeveSeam", DbText(udtStyleText.SleeveSeam))
            cmd.Parameters.AddWithValue("@SleevePleat", DbText(udtStyleText.SleevePleat))
            cmd.Parameters.AddWithValue("@SleeveHemShape", DbText(udtStyleText.SleeveHemShape))
            ' NumTiers and NumGores pass through DbText like every other field here, so they are
            ' written as text, with "" standing in for a missing value.
            cmd.Parameters.AddWithValue("@NumTiers", DbText(udtStyleText.NumTiers))
            cmd.Parameters.AddWithValue("@NumGores", DbText(udtStyleText.NumGores))
            cmd.Parameters.AddWithValue("@SkirtWrapShape", DbText(udtStyleText.SkirtWrapShape))
            cmd.Parameters.AddWithValue("@SkirtFlounce", DbText(udtStyleText.SkirtFlounce))
            cmd.Parameters.AddWithValue("@CbBackStyle", DbText(udtStyleText.CbBackStyle))
            cmd.Parameters.AddWithValue("@PeplumStyle", DbText(udtStyleText.PeplumStyle))
            cmd.Parameters.AddWithValue("@Lining", DbText(udtStyleText.Lining))
            cmd.Parameters.AddWithValue("@MidriffStyle", DbText(udtStyleText.MidriffStyle))
            cmd.Parameters.AddWithValue("@KimonoStyle", DbText(udtStyleText.KimonoStyle))
            cmd.Parameters.AddWithValue("@CrotchCut", DbText(udtStyleText.CrotchCut))
            cmd.Parameters.AddWithValue("@PantsHemline", DbText(udtStyleText.PantsHemline))
            cmd.Parameters.AddWithValue("@LeotardLegStyle", DbText(udtStyleText.LeotardLegStyle))
            cmd.Parameters.AddWithValue("@WaistFit", DbText(udtStyleText.WaistFit))
            cmd.Parameters.AddWithValue("@TrainStyle", DbText(udtStyleText.TrainStyle))
            cmd.Parameters.AddWithValue("@TrainWaist", DbText(udtStyleText.TrainWaist))
            cmd.Parameters.AddWithValue("@TrainHemline", DbText(udtStyleText.TrainHemline))
            ' The Stretch column takes StretchFactor. The bra columns that follow take fields
            ' prefixed with Bra or with different names, for example UCupStyle from
            ' BraUpperCupStyle.
            cmd.Parameters.AddWithValue("@Stretch", DbText(udtStyleText.StretchFactor))
            cmd.Parameters.AddWithValue("@BraCupCut", DbText(udtStyleText.BraCupCut))
            cmd.Parameters.AddWithValue("@NumCupSeams", DbText(udtStyleText.BraNumCupSeams))
            cmd.Parameters.AddWithValue("@LowerBraBand", DbText(udtStyleText.BraLowerBand))
            cmd.Parameters.AddWithValue("@BraClosure", DbText(udtStyleText.BraClosure))
            cmd.Parameters.AddWithValue("@BraCupShape", DbText(udtStyleText.BraCupShape))
            cmd.Parameters.AddWithValue("@UCupStyle", DbText(udtStyleText.BraUpperCupStyle))
            cmd.Parameters.AddWithValue("@BraBackStyle", DbText(udtStyleText.BraBackStyle))
            cmd.Parameters.AddWithValue("@StrapStyle", DbText(udtStyleText.StrapStyle))
            cmd.Parameters.AddWithValue("@LeotardStyle", DbText(udtStyleText.LeotardStyle))
            cmd.Parameters.AddWithValue("@PanelStyle", DbText(udtStyleText.PanelStyle))
            cmd.Parameters.AddWithValue("@InsetPanel", DbText(udtStyleText.InsetPanel))
            cmd.Parameters.AddWithValue("@PantyStretch", DbText(udtStyleText.PantyStretch))
            cmd.Parameters.AddWithValue("@PantyStyle", DbText(udtStyleText.PantyStyle))
            cmd.Parameters.AddWithValue("@CorsetTabs", DbText(udtStyleText.CorsetTabs))
            cmd.Parameters.AddWithValue("@Styleline", DbText(udtStyleText.Styleline))
            cmd.Parameters.AddWithValue("@CircleType", DbText(udtStyleText.CircleType))
            ' These BraStretch text columns belong to StyleText. They are distinct from the
            ' integer BraStretchType columns that LoadStyleSettings2 reads from StyleSettings2.
            cmd.Parameters.AddWithValue("@BraStretch0", DbText(udtStyleText.BraStretch0))
            cmd.Parameters.AddWithValue("@BraStretch1", DbText(udtStyleText.BraStretch1))
            cmd.Parameters.AddWithValue("@BraStretch2", DbText(udtStyleText.BraStretch2))
            cmd.Parameters.AddWithValue("@BraStretch3", DbText(udtStyleText.BraStretch3))
            cmd.Parameters.AddWithValue("@BraStretch4", DbText(udtStyleText.BraStretch4))
            ' BodyType is the only value in the SET list passed without DbText, taken directly
            ' from the global.
            cmd.Parameters.AddWithValue("@BodyType", udtGlobal.BodyType)
            ' The three key parameters are added last, after all SET values, and carry the same
            ' values that SaveStyleText inserted.
            cmd.Parameters.AddWithValue("@StyleName", DbText(udtStyle.StyleName))
            cmd.Parameters.AddWithValue("@GarmentType", giGarmentType)
            cmd.Parameters.AddWithValue("@ProgramFlag", udtGlobal.ProgramFlag)
            ' A failed execution leaves the row unchanged and reaches the Catch below.
            cmd.ExecuteNonQuery()

        Catch ex As Exception
            ' Errors are reported with this method's name. SaveStyleText has already returned from
            ' its own Try by the time this runs, so it never sees them.
            GeneralError(Reflection.MethodBase.GetCurrentMethod.Name, ex)
        Finally
            ' Close runs on success and failure alike, so the next call can open the same database
            ' again.
            dbCon.Close()

        End Try
    End Sub

    ''' <summary>
    ''' Returns an empty string for a missing text value, as a text column expects
    ''' </summary>
    Private Function DbText(value As String) As String
        ' A Nothing string becomes "", and any other string is returned unchanged. For example,
        ' Nothing gives "" and "Princess" gives "Princess", so a text column is written as an
        ' empty string instead of receiving a missing value.
        Return If(value, "")
    End Function

End Module
