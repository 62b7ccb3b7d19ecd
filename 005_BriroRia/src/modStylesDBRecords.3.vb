' Loads one saved style from the SQL Server Compact style library into the shared udtStyle
' structure and then starts the loaders that depend on it. The lookup is keyed by the style name
' already held in udtStyle, together with the current garment type, program flag and body type
' taken from globals. Only the first matching row is copied. Each non-null column overwrites its
' udtStyle field, while a null column leaves the field as it was. After the database step,
' settings, text and sometimes photos are loaded whether or not a row was found or an error was
' handled, so callers must set udtStyle.StyleName before calling.
Imports System.Data.SqlServerCe


Partial Module modStylesDBRecords

#Region "QUERIES"
    ''' <summary>
    ''' Fills udtStyle from the first matching StyleOptions row, applies lower bounds to three
    ''' fields, may update gsCollection, and then calls LoadStyleSettings, LoadStyleText and
    ''' possibly LoadStylePhotos. Nothing is returned; every result is left in module-level state.
    ''' </summary>
    Friend Sub LoadStyleRecord()
        ' PURPOSE:  Queries the Styles-QTBL database for a record of a find operation.
        ' Notes:    Be sure to update flow chart found in Doc folder

        Dim sSQL As String
        ' Holds the single row that gets copied; it is only assigned when the query returns at
        ' least one row.
        Dim SDR As DataRow
        Dim SDT As New DataTable

        ' The connection is never opened here. The adapter's Fill opens a closed connection for
        ' the query and closes it again afterwards, so the Finally block only has to dispose it.
        Dim Conn As SqlCeConnection = New SqlCeConnection(gsLibStylesData)

        Try
            ' Only the style name is sent as a bound parameter. The three numeric filters are
            ' concatenated as text, so with giGarmentType 3, ProgramFlag 1 and BodyType 2 the text
            ' becomes "SELECT * FROM StyleOptions WHERE StyleName = @StyleName AND GarmentType = 3
            ' AND ProgramFlag = 1 AND BodyType = 2".
            sSQL = "SELECT * FROM StyleOptions WHERE StyleName = @StyleName" & " AND " &
                    "GarmentType = " & giGarmentType & " AND ProgramFlag = " & udtGlobal.ProgramFlag & " AND" &
                    " BodyType = " & udtGlobal.BodyType

            Dim Adapter As New SqlCeDataAdapter(sSQL, Conn)
            ' A StyleName of Nothing is sent as an empty string, so the parameter always carries a
            ' string value instead of a null.
            Adapter.SelectCommand.Parameters.AddWithValue("@StyleName", If(udtStyle.StyleName, String.Empty))
            ' Loads every matching row into SDT. The query has no ORDER BY, so when several rows
            ' match, which one lands at index 0 is not fixed by this code.
            Adapter.Fill(SDT)

            ' When no row matches, the whole copy block is skipped. udtStyle then keeps every
            ' value it held before the call, and only the clamps below change it.
            If SDT.Rows.Count <> 0 Then

                SDR = SDT.Rows(0)

                ' Every line in this block follows the same pattern: a DBNull column is skipped
                ' and its field keeps its earlier value, which can carry over from a previously
                ' loaded style. Otherwise the Object value is converted at run time to the field's
                ' type. A failed conversion throws, and the Catch then ends the copy at that
                ' column, leaving every later field unassigned.
                If Not DBNull.Value.Equals(SDR.Item("DateEntered")) Then udtStyle.DateEntered = SDR.Item("DateEntered")
                If Not DBNull.Value.Equals(SDR.Item("WildStyle")) Then udtStyle.WildStyle = SDR.Item("WildStyle")
                If Not DBNull.Value.Equals(SDR.Item("Active")) Then udtStyle.StyleActive = SDR.Item("Active")
                If Not DBNull.Value.Equals(SDR.Item("IsCollectionStyle")) Then udtStyle.IsCollectionStyle = SDR.Item("IsCollectionStyle")
                If Not DBNull.Value.Equals(SDR.Item("CollectionName")) Then udtStyle.CollectionName = SDR.Item("CollectionName")
                If Not DBNull.Value.Equals(SDR.Item("CollectionDescription")) Then udtStyle.CollectionDescription = SDR.Item("CollectionDescription")
                If Not DBNull.Value.Equals(SDR.Item("FrontView")) Then udtStyle.FrontView = SDR.Item("FrontView")
                If Not DBNull.Value.Equals(SDR.Item("BackView")) Then udtStyle.BackView = SDR.Item("BackView")
                If Not DBNull.Value.Equals(SDR.Item("SideView")) Then udtStyle.SideView = SDR.Item("SideView")
                If Not DBNull.Value.Equals(SDR.Item("Notes")) Then udtStyle.Notes = SDR.Item("Notes")
                If Not DBNull.Value.Equals(SDR.Item("Description")) Then udtStyle.Description = SDR.Item("Description")
                ' UStyle and LStyle are read as separate columns here, next to the combined
                ' Description text read just above.
                If Not DBNull.Value.Equals(SDR.Item("UStyle")) Then udtStyle.UStyle = SDR.Item("UStyle")
                If Not DBNull.Value.Equals(SDR.Item("LStyle")) Then udtStyle.LStyle = SDR.Item("LStyle")
                If Not DBNull.Value.Equals(SDR.Item("ULength")) Then udtStyle.ULength = SDR.Item("ULength")
                If Not DBNull.Value.Equals(SDR.Item("LWaist")) Then udtStyle.LWaist = SDR.Item("LWaist")
                If Not DBNull.Value.Equals(SDR.Item("FNeckline")) Then udtStyle.FNeckline = SDR.Item("FNeckline")
                If Not DBNull.Value.Equals(SDR.Item("BNeckline")) Then udtStyle.BNeckline = SDR.Item("BNeckline")
                If Not DBNull.Value.Equals(SDR.Item("UClosure")) Then udtStyle.UClosure = SDR.Item("UClosure")
                If Not DBNull.Value.Equals(SDR.Item("BClosure")) Then udtStyle.BClosure = SDR.Item("BClosure")
                If Not DBNull.Value.Equals(SDR.Item("LClosure")) Then udtStyle.LClosure = SDR.Item("LClosure")
                If Not DBNull.Value.Equals(SDR.Item("UYoke")) Then udtStyle.UYoke = SDR.Item("UYoke")
                If Not DBNull.Value.Equals(SDR.Item("LYoke")) Then udtStyle.LYoke = SDR.Item("LYoke")
                If Not DBNull.Value.Equals(SDR.Item("FYoke")) Then udtStyle.FYoke = SDR.Item("FYoke")
                If Not DBNull.Value.Equals(SDR.Item("BYoke")) Then udtStyle.BYoke = SDR.Item("BYoke")
                If Not DBNull.Value.Equals(SDR.Item("YokeStyle")) Then udtStyle.YokeStyle = SDR.Item("YokeStyle")
                If Not DBNull.Value.Equals(SDR.Item("YokeSeam")) Then udtStyle.YokeSeam = SDR.Item("YokeSeam")
                If Not DBNull.Value.Equals(SDR.Item("WaistFit")) Then udtStyle.WaistFit = SDR.Item("WaistFit")
                If Not DBNull.Value.Equals(SDR.Item("NumFWaistDarts")) Then udtStyle.NumFWaistDarts = SDR.Item("NumFWaistDarts")
                If Not DBNull.Value.Equals(SDR.Item("NumBWaistDarts")) Then udtStyle.NumBWaistDarts = SDR.Item("NumBWaistDarts")
                If Not DBNull.Value.Equals(SDR.Item("NumFTorsoDarts")) Then udtStyle.NumFTorsoDarts = SDR.Item("NumFTorsoDarts")
                If Not DBNull.Value.Equals(SDR.Item("NumBTorsoDarts")) Then udtStyle.NumBTorsoDarts = SDR.Item("NumBTorsoDarts")
                If Not DBNull.Value.Equals(SDR.Item("FWaistPleats")) Then udtStyle.FWaistPleats = SDR.Item("FWaistPleats")
                If Not DBNull.Value.Equals(SDR.Item("BWaistPleats")) Then udtStyle.BWaistPleats = SDR.Item("BWaistPleats")
                ' Column and field names stop matching one-to-one from here on. For example,
                ' FrontDarts goes to FDarts, BackDarts to BDarts, SFBoxPleat to SsBoxPleat, and
                ' the waist shape columns go to the FWaistStyle and BWaistStyle fields. Check both
                ' names when adding or renaming a column.
                If Not DBNull.Value.Equals(SDR.Item("FrontDarts")) Then udtStyle.FDarts = SDR.Item("FrontDarts")
                If Not DBNull.Value.Equals(SDR.Item("BackDarts")) Then udtStyle.BDarts = SDR.Item("BackDarts")
                If Not DBNull.Value.Equals(SDR.Item("LDarts")) Then udtStyle.LDarts = SDR.Item("LDarts")
                If Not DBNull.Value.Equals(SDR.Item("SFBoxPleat")) Then udtStyle.SsBoxPleat = SDR.Item("SFBoxPleat")
                ' The null test and the read spell the column with different case. DataRow lookup
                ' by name falls back to a case-insensitive match, so both resolve to the same
                ' column.
                If Not DBNull.Value.Equals(SDR.Item("CfBoxPleat")) Then udtStyle.CFBoxPleat = SDR.Item("CFBoxPleat")
                If Not DBNull.Value.Equals(SDR.Item("CbBoxPleat")) Then udtStyle.CbBoxPleat = SDR.Item("CbBoxPleat")
                If Not DBNull.Value.Equals(SDR.Item("FWaistShape")) Then udtStyle.FWaistStyle = SDR.Item("FWaistShape")
                If Not DBNull.Value.Equals(SDR.Item("BWaistShape")) Then udtStyle.BWaistStyle = SDR.Item("BWaistShape")
                If Not DBNull.Value.Equals(SDR.Item("CrotchCut")) Then udtStyle.CrotchCut = SDR.Item("CrotchCut")
                If Not DBNull.Value.Equals(SDR.Item("SkortPanel")) Then udtStyle.SkortPanel = SDR.Item("SkortPanel")
                If Not DBNull.Value.Equals(SDR.Item("LapelStyle")) Then udtStyle.LapelStyle = SDR.Item("LapelStyle")
                If Not DBNull.Value.Equals(SDR.Item("LapelShape")) Then udtStyle.LapelShape = SDR.Item("LapelShape")
                If Not DBNull.Value.Equals(SDR.Item("CollarStyle")) Then udtStyle.CollarStyle = SDR.Item("CollarStyle")
                If Not DBNull.Value.Equals(SDR.Item("CollarStyleline")) Then udtStyle.CollarStyleLine = SDR.Item("CollarStyleLine")
                ' The collar type columns map to differently named fields: CollarShawlType goes to
                ' ShawlType and CollarNotchType goes to NotchShape.
                If Not DBNull.Value.Equals(SDR.Item("CollarShawlType")) Then udtStyle.ShawlType = SDR.Item("CollarShawlType")
                If Not DBNull.Value.Equals(SDR.Item("CollarNotchType")) Then udtStyle.NotchShape = SDR.Item("CollarNotchType")
                If Not DBNull.Value.Equals(SDR.Item("CollarRollType")) Then udtStyle.CollarRollType = SDR.Item("CollarRollType")
                If Not DBNull.Value.Equals(SDR.Item("CollarBand")) Then udtStyle.CollarBand = SDR.Item("CollarBand")
                If Not DBNull.Value.Equals(SDR.Item("SleeveStyle")) Then udtStyle.SleeveStyle = SDR.Item("SleeveStyle")
                If Not DBNull.Value.Equals(SDR.Item("SleeveCuff")) Then udtStyle.SleeveCuff = SDR.Item("SleeveCuff")
                If Not DBNull.Value.Equals(SDR.Item("SleevePlacket")) Then udtStyle.SleevePlacket = SDR.Item("SleevePlacket")
                If Not DBNull.Value.Equals(SDR.Item("SleeveHemShape")) Then udtStyle.SleeveHemShape = SDR.Item("SleeveHemShape")
                If Not DBNull.Value.Equals(SDR.Item("SleeveGodetStyle")) Then udtStyle.SleeveGodetStyle = SDR.Item("SleeveGodetStyle")
                If Not DBNull.Value.Equals(SDR.Item("SleevePleat")) Then udtStyle.SleevePleat = SDR.Item("SleevePleat")
                If Not DBNull.Value.Equals(SDR.Item("SleeveSeam")) Then udtStyle.SleeveSeam = SDR.Item("SleeveSeam")
                ' SleeveRaglanStyle is stored in RaglanStyle, and the four length option columns
                ' below go to fields shortened to LenOption.
                If Not DBNull.Value.Equals(SDR.Item("SleeveRaglanStyle")) Then udtStyle.RaglanStyle = SDR.Item("SleeveRaglanStyle")
                If Not DBNull.Value.Equals(SDR.Item("SleeveDetachable")) Then udtStyle.SleeveDetachable = SDR.Item("SleeveDetachable")
                If Not DBNull.Value.Equals(SDR.Item("NumTiers")) Then udtStyle.NumTiers = SDR.Item("NumTiers")
                If Not DBNull.Value.Equals(SDR.Item("NumGores")) Then udtStyle.NumGores = SDR.Item("NumGores")
                If Not DBNull.Value.Equals(SDR.Item("SkirtWrapShape")) Then udtStyle.SkirtWrapShape = SDR.Item("SkirtWrapShape")
                If Not DBNull.Value.Equals(SDR.Item("SkirtFlounce")) Then udtStyle.SkirtFlounce = SDR.Item("SkirtFlounce")
                If Not DBNull.Value.Equals(SDR.Item("CircleType")) Then udtStyle.CircleType = SDR.Item("CircleType")
                If Not DBNull.Value.Equals(SDR.Item("SleeveLengthOption")) Then udtStyle.SleeveLenOption = SDR.Item("SleeveLengthOption")
                If Not DBNull.Value.Equals(SDR.Item("SkirtLengthOption")) Then udtStyle.SkirtLenOption = SDR.Item("SkirtLengthOption")
                If Not DBNull.Value.Equals(SDR.Item("SheathLengthOption")) Then udtStyle.SheathLenOption = SDR.Item("SheathLengthOption")
                If Not DBNull.Value.Equals(SDR.Item("PantLengthOption")) Then udtStyle.PantLenOption = SDR.Item("PantLengthOption")
                If Not DBNull.Value.Equals(SDR.Item("PeplumStyle")) Then udtStyle.PeplumStyle = SDR.Item("PeplumStyle")
                ' The belt columns drop the "ed": BeltFront goes to BeltedFront and BeltBack goes
                ' to BeltedBack.
                If Not DBNull.Value.Equals(SDR.Item("BeltFront")) Then udtStyle.BeltedFront = SDR.Item("BeltFront")
                If Not DBNull.Value.Equals(SDR.Item("BeltBack")) Then udtStyle.BeltedBack = SDR.Item("BeltBack")
                If Not DBNull.Value.Equals(SDR.Item("DartStyle")) Then udtStyle.DartStyle = SDR.Item("DartStyle")
                If Not DBNull.Value.Equals(SDR.Item("ArmholeType")) Then udtStyle.ArmholeType = SDR.Item("ArmholeType")
                If Not DBNull.Value.Equals(SDR.Item("Styleline")) Then udtStyle.Styleline = SDR.Item("Styleline")
                If Not DBNull.Value.Equals(SDR.Item("CbBackStyle")) Then udtStyle.CbBackStyle = SDR.Item("CbBackStyle")
                If Not DBNull.Value.Equals(SDR.Item("InsetPleats")) Then udtStyle.InsetPleats = SDR.Item("InsetPleats")
                If Not DBNull.Value.Equals(SDR.Item("NumPleats")) Then udtStyle.NumPleats = SDR.Item("NumPleats")
                If Not DBNull.Value.Equals(SDR.Item("Lining")) Then udtStyle.Lining = SDR.Item("Lining")
                If Not DBNull.Value.Equals(SDR.Item("MidriffStyle")) Then udtStyle.MidriffStyle = SDR.Item("MidriffStyle")
                If Not DBNull.Value.Equals(SDR.Item("BeltLoops")) Then udtStyle.BeltLoops = SDR.Item("BeltLoops")
                If Not DBNull.Value.Equals(SDR.Item("KimonoStyle")) Then udtStyle.KimonoStyle = SDR.Item("KimonoStyle")
                If Not DBNull.Value.Equals(SDR.Item("LPocket")) Then udtStyle.LPocket = SDR.Item("LPocket")
                If Not DBNull.Value.Equals(SDR.Item("Pocket1")) Then udtStyle.Pocket1 = SDR.Item("Pocket1")
                If Not DBNull.Value.Equals(SDR.Item("Pocket2")) Then udtStyle.Pocket2 = SDR.Item("Pocket2")
                If Not DBNull.Value.Equals(SDR.Item("Pocket3")) Then udtStyle.Pocket3 = SDR.Item("Pocket3")
                If Not DBNull.Value.Equals(SDR.Item("Pocket4")) Then udtStyle.Pocket4 = SDR.Item("Pocket4")
                If Not DBNull.Value.Equals(SDR.Item("Pocket5")) Then udtStyle.Pocket5 = SDR.Item("Pocket5")
                If Not DBNull.Value.Equals(SDR.Item("Pocket6")) Then udtStyle.Pocket6 = SDR.Item("Pocket6")
                If Not DBNull.Value.Equals(SDR.Item("Pocket7")) Then udtStyle.Pocket7 = SDR.Item("Pocket7")
                If Not DBNull.Value.Equals(SDR.Item("Pocket8")) Then udtStyle.Pocket8 = SDR.Item("Pocket8")
                If Not DBNull.Value.Equals(SDR.Item("HemlineSweep")) Then udtStyle.HemlineSweep = SDR.Item("HemlineSweep")
                If Not DBNull.Value.Equals(SDR.Item("HemlineTreatment")) Then udtStyle.HemlineTreatment = SDR.Item("HemlineTreatment")
                If Not DBNull.Value.Equals(SDR.Item("Silhouette")) Then udtStyle.Silhouette = SDR.Item("Silhouette")
                If Not DBNull.Value.Equals(SDR.Item("LeotardLegStyle")) Then udtStyle.LeotardLegStyle = SDR.Item("LeotardLegStyle")
                If Not DBNull.Value.Equals(SDR.Item("FKickPleat")) Then udtStyle.FKickPleat = SDR.Item("FKickPleat")
                If Not DBNull.Value.Equals(SDR.Item("BKickPleat")) Then udtStyle.BKickPleat = SDR.Item("BKickPleat")
                ' FrontHemShape fills the general HemShape field, and LegCut, two lines below,
                ' fills PantLegStyle.
                If Not DBNull.Value.Equals(SDR.Item("FrontHemShape")) Then udtStyle.HemShape = SDR.Item("FrontHemShape")
                If Not DBNull.Value.Equals(SDR.Item("GodetStyle")) Then udtStyle.GodetStyle = SDR.Item("GodetStyle")
                If Not DBNull.Value.Equals(SDR.Item("LegCut")) Then udtStyle.PantLegStyle = SDR.Item("LegCut")
                If Not DBNull.Value.Equals(SDR.Item("WildCut")) Then udtStyle.WildCut = SDR.Item("WildCut")
                If Not DBNull.Value.Equals(SDR.Item("PantsHemline")) Then udtStyle.PantsHemline = SDR.Item("PantsHemline")
                If Not DBNull.Value.Equals(SDR.Item("TrainStyle")) Then udtStyle.TrainStyle = SDR.Item("TrainStyle")
                If Not DBNull.Value.Equals(SDR.Item("TrainWaist")) Then udtStyle.TrainWaist = SDR.Item("TrainWaist")
                If Not DBNull.Value.Equals(SDR.Item("TrainHemline")) Then udtStyle.TrainHemline = SDR.Item("TrainHemline")
                If Not DBNull.Value.Equals(SDR.Item("LacingAdj")) Then udtStyle.LacingAdj = SDR.Item("LacingAdj")
                If Not DBNull.Value.Equals(SDR.Item("DolmanSleeveStyle")) Then udtStyle.DolmanSleeveStyle = SDR.Item("DolmanSleeveStyle")
                If Not DBNull.Value.Equals(SDR.Item("GloveStyle")) Then udtStyle.GloveStyle = SDR.Item("GloveStyle")
                If Not DBNull.Value.Equals(SDR.Item("CorsetTabs")) Then udtStyle.CorsetTabs = SDR.Item("CorsetTabs")
                If Not DBNull.Value.Equals(SDR.Item("NursingStyle")) Then udtStyle.NursingStyle = SDR.Item("NursingStyle")
                If Not DBNull.Value.Equals(SDR.Item("BraCupCut")) Then udtStyle.BraCupCut = SDR.Item("BraCupCut")
                ' The bra columns are renamed on the field side: NumCupSeams goes to
                ' BraNumCupSeams, LowerBraBand to BraLowerBand and UCupStyle to BraUpperCupStyle.
                If Not DBNull.Value.Equals(SDR.Item("NumCupSeams")) Then udtStyle.BraNumCupSeams = SDR.Item("NumCupSeams")
                If Not DBNull.Value.Equals(SDR.Item("LowerBraBand")) Then udtStyle.BraLowerBand = SDR.Item("LowerBraBand")
                If Not DBNull.Value.Equals(SDR.Item("Mastectomy")) Then udtStyle.Mastectomy = SDR.Item("Mastectomy")
                If Not DBNull.Value.Equals(SDR.Item("BraClosure")) Then udtStyle.BraClosure = SDR.Item("BraClosure")
                If Not DBNull.Value.Equals(SDR.Item("BraCupShape")) Then udtStyle.BraCupShape = SDR.Item("BraCupShape")
                If Not DBNull.Value.Equals(SDR.Item("UCupStyle")) Then udtStyle.BraUpperCupStyle = SDR.Item("UCupStyle")
                If Not DBNull.Value.Equals(SDR.Item("BraBackStyle")) Then udtStyle.BraBackStyle = SDR.Item("BraBackStyle")
                If Not DBNull.Value.Equals(SDR.Item("StrapStyle")) Then udtStyle.StrapStyle = SDR.Item("StrapStyle")
                If Not DBNull.Value.Equals(SDR.Item("PantyStyle")) Then udtStyle.PantyStyle = SDR.Item("PantyStyle")
                If Not DBNull.Value.Equals(SDR.Item("CrotchPanel")) Then udtStyle.CrotchPanel = SDR.Item("CrotchPanel")
                If Not DBNull.Value.Equals(SDR.Item("Casing")) Then udtStyle.Casing = SDR.Item("Casing")
                If Not DBNull.Value.Equals(SDR.Item("LeotardStyle")) Then udtStyle.LeotardStyle = SDR.Item("LeotardStyle")
                If Not DBNull.Value.Equals(SDR.Item("InsetPanel")) Then udtStyle.InsetPanel = SDR.Item("InsetPanel")
                If Not DBNull.Value.Equals(SDR.Item("PanelStyle")) Then udtStyle.PanelStyle = SDR.Item("PanelStyle")
                If Not DBNull.Value.Equals(SDR.Item("Ruching")) Then udtStyle.Ruching = SDR.Item("Ruching")
                If Not DBNull.Value.Equals(SDR.Item("KneePleat")) Then udtStyle.KneePleat = SDR.Item("KneePleat")
                If Not DBNull.Value.Equals(SDR.Item("PantGusset")) Then udtStyle.PantGusset = SDR.Item("PantGusset")
                If Not DBNull.Value.Equals(SDR.Item("SleeveGusset")) Then udtStyle.SleeveGusset = SDR.Item("SleeveGusset")
                If Not DBNull.Value.Equals(SDR.Item("ShoulderPlacket")) Then udtStyle.ShoulderPlacket = SDR.Item("ShoulderPlacket")
                If Not DBNull.Value.Equals(SDR.Item("LappedShoulder")) Then udtStyle.LappedShoulder = SDR.Item("LappedShoulder")
                If Not DBNull.Value.Equals(SDR.Item("Footies")) Then udtStyle.Footies = SDR.Item("Footies")
                If Not DBNull.Value.Equals(SDR.Item("SnapCrotch")) Then udtStyle.SnapCrotch = SDR.Item("SnapCrotch")
                If Not DBNull.Value.Equals(SDR.Item("CasingStyle")) Then udtStyle.CasingStyle = SDR.Item("CasingStyle")
                If Not DBNull.Value.Equals(SDR.Item("FDartShape")) Then udtStyle.FDartShape = SDR.Item("FDartShape")
                If Not DBNull.Value.Equals(SDR.Item("BDartShape")) Then udtStyle.BDartShape = SDR.Item("BDartShape")
                If Not DBNull.Value.Equals(SDR.Item("ShortDesc")) Then udtStyle.ShortDesc = SDR.Item("ShortDesc")
                ' LayoutSaved is the last column copied. Any column added to StyleOptions needs
                ' its own line here, or it is ignored on load.
                If Not DBNull.Value.Equals(SDR.Item("LayoutSaved")) Then udtStyle.LayoutSaved = SDR.Item("LayoutSaved")

            End If

            ' These lower bounds run even when no row was found, so they also correct values left
            ' from before the call. A stored YokeStyle of -1 becomes 1, and YokeSeam is treated
            ' the same way.
            If udtStyle.YokeStyle < 0 Then udtStyle.YokeStyle = 1

            If udtStyle.YokeSeam < 0 Then udtStyle.YokeSeam = 1

            ' A negative SleeveStyle is reset to 0, not to 1 as the two yoke fields are, so each
            ' field has its own fallback value.
            If udtStyle.SleeveStyle < 0 Then udtStyle.SleeveStyle = 0

            ' gsCollection is only replaced for a collection style with a non-empty name. In every
            ' other case it keeps whatever collection was set earlier.
            If udtStyle.IsCollectionStyle Then
                If udtStyle.CollectionName <> String.Empty Then gsCollection = udtStyle.CollectionName
            End If

        Catch ex As Exception
            ' The name of the current method, LoadStyleRecord, is passed with the exception so
            ' GeneralError can report where the failure happened. The exception is not rethrown.
            Dim sProcName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(sProcName, ex)
        Finally
            ' Runs on success and on a handled exception alike, so the table and connection are
            ' released before the follow-on loaders run.
            SDT.Dispose()
            Conn.Dispose()
        End Try

        ' These calls sit outside the Try block, so they run after a successful load, after an
        ' empty result and after a handled exception. In each case they see whatever udtStyle
        ' holds at that point.
        Call LoadStyleSettings()
        Call LoadStyleText()

        ' And binds tighter than Or, so the test reads as (catalog form and FrontView set) or
        ' BackView set or SideView set. With gsFormFlag "frmMain", FrontView "a.jpg" and empty
        ' back and side views, no photos load. With BackView "b.jpg", photos load on any form. All
        ' operands are evaluated, and VB compares a Nothing string as equal to "", so an unset
        ' view counts as empty.
        If ((gsFormFlag = "frmCatalog") And (udtStyle.FrontView <> "")) Or (udtStyle.BackView <> "") _
                Or (udtStyle.SideView <> "") Then Call LoadStylePhotos()

    End Sub
#End Region

End Module
