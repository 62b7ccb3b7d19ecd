' Writes the style currently held in udtStyle back to its StyleOptions row, then runs the
' follow-up save routines. UpdateStyleRecord builds one UPDATE statement by joining strings, using
' udtStyle fields plus udtGlobal.BodyType, and picks the row by StyleName, giGarmentType and
' udtGlobal.ProgramFlag. The statement runs on its own connection, which is closed in Finally.
' After that, UpdateStyleSettings, UpdateStyleSettings2 and UpdateStyleText are always called in
' that order. Photos are saved or updated only when gsFormFlag is "frmCatalog" and at least one
' view name is set.
Imports System.Data.SqlServerCe

Partial Module modStylesDBRecords
    '********************************************************
    '*        Save an updated style to the StyleOptions Table *
    '********************************************************
    Friend Sub UpdateStyleRecord()
        ' gsLibStylesData is used as the connection string. The connection is opened inside the
        ' Try, so a bad path or a locked file is reported through GeneralError instead of escaping
        ' the Sub.
        Dim cnADO3 As New SqlCeConnection(gsLibStylesData)
        Dim cmdADO As New SqlCeCommand

        ' Errors are reported but not rethrown. Because of that, the calls after End Try still run
        ' even when this UPDATE failed or never ran.
        Try
            ' The command must be bound to the connection before ExecuteNonQuery. Opening the
            ' connection afterwards is fine, because nothing runs until ExecuteNonQuery.
            cmdADO.Connection = cnADO3
            cnADO3.Open()

            '   Update the record in the StyleOptions Table in VELSANIA
            Dim adoSQL As String '   Establish  SQL command
            ' Free-text fields such as Description, the view names, Notes, ShortDesc, the
            ' collection fields and StyleName pass through Replace, which doubles each apostrophe:
            ' O'Neil becomes 'O''Neil'. Other quoted columns such as Active, FYoke or BeltLoops
            ' take CStr output unescaped, so their text must never contain an apostrophe. Some
            ' column names differ from their field names, for example SFBoxPleat from SsBoxPleat,
            ' FrontDarts from FDarts, CollarShawlType from ShawlType, LegCut from PantLegStyle and
            ' FrontHemShape from HemShape, so renaming either side needs care. BodyType comes from
            ' udtGlobal and GarmentType from giGarmentType, not from udtStyle.
            adoSQL = "UPDATE StyleOptions SET UStyle = " & CStr(udtStyle.UStyle) & ", LStyle = " &
                CStr(udtStyle.LStyle) & ", BodyType = " & CStr(udtGlobal.BodyType) & ", DateEntered = '" & Replace(udtStyle.DateEntered, "'", "''") & "', " &
                      "Active = '" & CStr(udtStyle.StyleActive) & "', Description = '" & Replace(udtStyle.Description, "'", "''") & "', " &
                      "FrontView = '" & Replace(udtStyle.FrontView, "'", "''") & "', BackView = '" & Replace(udtStyle.BackView, "'", "''") & "', " &
                      "SideView = '" & Replace(udtStyle.SideView, "'", "''") & "', Notes = '" & Replace(udtStyle.Notes, "'", "''") & "', " &
                      "ULength = " & CStr(udtStyle.ULength) & ", LWaist = " & CStr(udtStyle.LWaist) & ", " &
                      "FNeckline = " & CStr(udtStyle.FNeckline) & ", BNeckline = " & CStr(udtStyle.BNeckline) & ", " &
                      "UClosure = " & CStr(udtStyle.UClosure) & ", BClosure = " & CStr(udtStyle.BClosure) & ", " &
                      "LClosure = " & CStr(udtStyle.LClosure) & ", UYoke = " & CStr(udtStyle.UYoke) & ", " &
                      "LYoke = " & CStr(udtStyle.LYoke) & ", FYoke = '" & CStr(udtStyle.FYoke) & "', " &
                      "BYoke = '" & CStr(udtStyle.BYoke) & "', YokeSeam = " & CStr(udtStyle.YokeSeam) & ", " &
                      "YokeStyle = " & CStr(udtStyle.YokeStyle) & ", WaistFit = " & CStr(udtStyle.WaistFit) & ", " &
                      "NumFTorsoDarts = " & CStr(udtStyle.NumFTorsoDarts) & ", " &
                      "NumBTorsoDarts = " & CStr(udtStyle.NumBTorsoDarts) & ", " &
                      "NumFWaistDarts = " & CStr(udtStyle.NumFWaistDarts) & ", " &
                      "NumBWaistDarts = " & CStr(udtStyle.NumBWaistDarts) & ", " &
                      "FWaistPleats = '" & CStr(udtStyle.FWaistPleats) & "', " &
                      "BWaistPleats = '" & CStr(udtStyle.BWaistPleats) & "', " &
                      "FrontDarts = " & CStr(udtStyle.FDarts) & ", " &
                      "BackDarts = " & CStr(udtStyle.BDarts) & ", " &
                      "LDarts = " & CStr(udtStyle.LDarts) & ", " &
                      "CFBoxPleat = '" & CStr(udtStyle.CFBoxPleat) & "', " &
                      "CbBoxPleat = '" & CStr(udtStyle.CbBoxPleat) & "', " &
                      "SFBoxPleat = '" & CStr(udtStyle.SsBoxPleat) & "', " &
                      "FWaistShape = " & CStr(udtStyle.FWaistStyle) & ", " &
                      "BWaistShape = " & CStr(udtStyle.BWaistStyle) & ", " &
                      "NumPleats = " & CStr(udtStyle.NumPleats) & ", " &
                      "CrotchCut = " & CStr(udtStyle.CrotchCut) & ", " &
                      "SkortPanel = '" & CStr(udtStyle.SkortPanel) & "', " &
                      "LapelStyle = " & CStr(udtStyle.LapelStyle) & ", " &
                      "LapelShape = " & CStr(udtStyle.LapelShape) & ", " &
                      "CollarStyle = " & CStr(udtStyle.CollarStyle) & ", " &
                      "CollarStyleLine = " & CStr(udtStyle.CollarStyleLine) & ", " &
                      "CollarRollType = " & CStr(udtStyle.CollarRollType) & ", " &
                      "CollarShawlType = " & CStr(udtStyle.ShawlType) & ", " &
                      "CollarNotchType = " & CStr(udtStyle.NotchShape) & ", " &
                      "CollarBand = '" & CStr(udtStyle.CollarBand) & "', " &
                      "SleeveStyle = " & CStr(udtStyle.SleeveStyle) & ", " &
                      "SleeveCuff = " & CStr(udtStyle.SleeveCuff) & ", " &
                      "SleevePlacket = " & CStr(udtStyle.SleevePlacket) & ", " &
                      "SleeveHemShape = " & CStr(udtStyle.SleeveHemShape) & ", " &
                      "SleeveGodetStyle = " & CStr(udtStyle.SleeveGodetStyle) & ", " &
                      "SleevePleat = " & CStr(udtStyle.SleevePleat) & ", " &
                      "SleeveSeam = " & CStr(udtStyle.SleeveSeam) & ", " &
                      "SleeveRaglanStyle = " & CStr(udtStyle.RaglanStyle) & ", " &
                      "NumTiers = " & CStr(udtStyle.NumTiers) & ", " &
                      "NumGores = " & CStr(udtStyle.NumGores) & ", " &
                      "SkirtWrapShape = " & CStr(udtStyle.SkirtWrapShape) & ", " &
                      "SkirtFlounce = " & CStr(udtStyle.SkirtFlounce) & ", " &
                      "SkirtLengthOption = " & CStr(udtStyle.SkirtLenOption) & ", " &
                      "SleeveLengthOption = " & CStr(udtStyle.SleeveLenOption) & ", " &
                      "PantLengthOption = " & CStr(udtStyle.PantLenOption) & ", " &
                      "SheathLengthOption = " & CStr(udtStyle.SheathLenOption) & ", " &
                      "PeplumStyle = " & CStr(udtStyle.PeplumStyle) & ", " &
                      "BeltFront = '" & CStr(udtStyle.BeltedFront) & "', " &
                      "BeltBack = '" & CStr(udtStyle.BeltedBack) & "', " &
                      "DartStyle = " & CStr(udtStyle.DartStyle) & ", " &
                      "ArmholeType = " & CStr(udtStyle.ArmholeType) & ", " &
                      "StyleLine = " & CStr(udtStyle.Styleline) & ", " &
                      "CbBackStyle = " & CStr(udtStyle.CbBackStyle) & ", " &
                      "InsetPleats = " & CStr(udtStyle.InsetPleats) & ", " &
                      "CircleType = " & CStr(udtStyle.CircleType) & ", " &
                      "Lining = " & CStr(udtStyle.Lining) & ", " &
                      "MidriffStyle = " & CStr(udtStyle.MidriffStyle) & ", " &
                      "BeltLoops = '" & CStr(udtStyle.BeltLoops) & "', " &
                      "KimonoStyle = " & CStr(udtStyle.KimonoStyle) & ", " &
                      "LPocket = " & CStr(udtStyle.LPocket) & ", " &
                      "FrontHemShape = " & CStr(udtStyle.HemShape) & ", " &
                      "HemlineSweep = " & CStr(udtStyle.HemlineSweep) & ", " &
                      "HemlineTreatment = " & CStr(udtStyle.HemlineTreatment) & ", " &
                      "GodetStyle = " & CStr(udtStyle.GodetStyle) & ", " &
                      "LegCut = " & CStr(udtStyle.PantLegStyle) & ", " &
                      "WildCut = '" & CStr(udtStyle.WildCut) & "', " &
                      "PantsHemline = " & CStr(udtStyle.PantsHemline) & ", " &
                      "TrainStyle = " & CStr(udtStyle.TrainStyle) & ", " &
                      "TrainWaist = " & CStr(udtStyle.TrainWaist) & ", " &
                      "TrainHemline = " & CStr(udtStyle.TrainHemline) & ", " &
                      "Silhouette = " & CStr(udtStyle.Silhouette) & ", " &
                      "LeotardLegStyle = " & CStr(udtStyle.LeotardLegStyle) & ", " &
                      "FKickPleat = '" & CStr(udtStyle.FKickPleat) & "', " &
                      "BKickPleat = '" & CStr(udtStyle.BKickPleat) & "', " &
                      "CorsetTabs = " & CStr(udtStyle.CorsetTabs) & ", " &
                      "LayoutSaved = '" & CStr(udtStyle.LayoutSaved) & "', " &
                      "FDartShape = " & CStr(udtStyle.FDartShape) & ", " &
                      "BDartShape = " & CStr(udtStyle.BDartShape) & ", " &
                      "CasingStyle = " & CStr(udtStyle.CasingStyle) & ", " &
                      "LacingAdj = '" & CStr(udtStyle.LacingAdj) & "', " &
                      "DolmanSleeveStyle = " & CStr(udtStyle.DolmanSleeveStyle) & ", " &
                      "GloveStyle = " & CStr(udtStyle.GloveStyle) & ", " &
                      "LeotardStyle = " & CStr(udtStyle.LeotardStyle) & ", " &
                      "ShortDesc = '" & Replace(udtStyle.ShortDesc, "'", "''") & "', " &
                      "Casing = '" & CStr(udtStyle.Casing) & "', " &
                      "LappedShoulder = '" & CStr(udtStyle.LappedShoulder) & "', " &
                      "Footies = '" & CStr(udtStyle.Footies) & "', " &
                      "SnapCrotch = '" & CStr(udtStyle.SnapCrotch) & "', " &
                      "InsetPanel = " & CStr(udtStyle.InsetPanel) & ", " &
                      "PanelStyle = " & CStr(udtStyle.PanelStyle) & ", " &
                      "Ruching = '" & CStr(udtStyle.Ruching) & "', " &
                      "NursingStyle = '" & CStr(udtStyle.NursingStyle) & "', " &
                      "BraCupCut = " & CStr(udtStyle.BraCupCut) & ", " &
                      "NumCupSeams = " & CStr(udtStyle.BraNumCupSeams) & ", " &
                      "LowerBraBand = " & CStr(udtStyle.BraLowerBand) & ", " &
                      "Mastectomy = '" & CStr(udtStyle.Mastectomy) & "', " &
                      "BraClosure = " & CStr(udtStyle.BraClosure) & ", " &
                      "BraCupShape = " & CStr(udtStyle.BraCupShape) & ", " &
                      "UCupStyle = " & CStr(udtStyle.BraUpperCupStyle) & ", " &
                      "BraBackStyle = " & CStr(udtStyle.BraBackStyle) & ", " &
                      "PantyStyle = " & CStr(udtStyle.PantyStyle) & ", " &
                      "CrotchPanel = '" & CStr(udtStyle.CrotchPanel) & "', " &
                      "StrapStyle = " & CStr(udtStyle.StrapStyle) & ", " &
                      "SleeveDetachable = '" & CStr(udtStyle.SleeveDetachable) & "', " &
                      "PantGusset = '" & CStr(udtStyle.PantGusset) & "', " &
                      "SleeveGusset = '" & CStr(udtStyle.SleeveGusset) & "', " &
                      "KneePleat = '" & CStr(udtStyle.KneePleat) & "', " &
                      "ShoulderPlacket = '" & CStr(udtStyle.ShoulderPlacket) & "', " &
                      "IsCollectionStyle = '" & CStr(udtStyle.IsCollectionStyle) & "', " &
                      "CollectionName = '" & Replace(udtStyle.CollectionName, "'", "''") & "', " &
                      "CollectionDescription = '" & Replace(udtStyle.CollectionDescription, "'", "''") & "', " &
                      "Pocket1 = " & CStr(udtStyle.Pocket1) & ", " &
                      "Pocket2 = " & CStr(udtStyle.Pocket2) & ", " &
                      "Pocket3 = " & CStr(udtStyle.Pocket3) & ", " &
                      "Pocket4 = " & CStr(udtStyle.Pocket4) & ", " &
                      "Pocket5 = " & CStr(udtStyle.Pocket5) & ", " &
                      "Pocket6 = " & CStr(udtStyle.Pocket6) & ", " &
                      "Pocket7 = " & CStr(udtStyle.Pocket7) & ", " &
                      "Pocket8 = " & CStr(udtStyle.Pocket8) &
                      " WHERE StyleName = '" & Replace(udtStyle.StyleName, "'", "''") & "' AND " &
                      "GarmentType = " & CStr(giGarmentType) & " AND " &
                      "ProgramFlag = " & CStr(udtGlobal.ProgramFlag)

            ' The full statement is sent as a single command text with no parameters. Every value
            ' is already embedded in the string.
            cmdADO.CommandText = adoSQL
            ' The affected-row count is discarded. If no row matches the StyleName, GarmentType
            ' and ProgramFlag triple, nothing is updated or inserted and no error is raised. If
            ' the style was renamed in udtStyle, the old row is left untouched.
            cmdADO.ExecuteNonQuery()

        Catch adoErr As Exception
            ' The name of the running method, UpdateStyleRecord, is passed to GeneralError as the
            ' label for the failure.
            Dim sMsg As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sMsg, adoErr)
        Finally
            ' Close runs on success and on failure alike. Closing a connection that never opened
            ' does not throw, so a failed Open still ends cleanly here.
            cnADO3.Close()
        End Try

        ' These three calls sit outside the Try and after the connection is closed. They always
        ' run, in this order, whether or not the StyleOptions update succeeded.
        UpdateStyleSettings()
        UpdateStyleSettings2()
        UpdateStyleText()

        ' Photo handling is limited to the case where gsFormFlag holds exactly "frmCatalog". From
        ' any other form, only the record, settings and text routines run.
        If gsFormFlag = "frmCatalog" Then
            ' Or evaluates all three comparisons, which is harmless here. With FrontView = "" and
            ' BackView = "" but SideView = "side.jpg", the test is True. With all three empty, no
            ' photo routine is called.
            If udtStyle.FrontView <> "" Or udtStyle.BackView <> "" Or udtStyle.SideView <> "" Then
                ' The result of CheckForStylePhotos chooses the path. When it returns False,
                ' SaveStylePhotos runs. When it returns True, UpdateStylePhotos runs instead, so
                ' exactly one of them is called per save.
                If Not CheckForStylePhotos() Then
                    Call SaveStylePhotos()
                Else
                    Call UpdateStylePhotos()
                End If
            End If
        End If

    End Sub
End Module
