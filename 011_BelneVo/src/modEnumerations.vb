''' <summary>
''' The enumerations the Made to Fit files name (modEnumerations below holds the ones they name as
''' modEnumerations.X). Values follow the callers: layer numbers follow
''' modConstants' ly* constants, entity kinds the engine's KIND_* numbers, option values the Tag of
''' the docker option that sets them, and dialog values CustomBox (1 OK, 2 Yes/No; answers 1 No, 2 Yes).
''' </summary>
Module modCameoEnumerations

    Friend Enum TheCameoModule
        cameo = 0
    End Enum

    ' Modules whose measurement summaries carry the bust rows (bra-fit modules 0, 2, 3 and 7)
    Friend Enum MEASMODULE
        MY_BODY = 0
        MY_DRESS = 2
        LEGACY_DRESS = 3
        LEGACY_BODY = 7
    End Enum

    ' CustomBoxStyle (OK 1, YesNo 2) and BodyTypes (Bodice/Standard 0, Skirt/Petite 1, Pant/Children 2)
    ' come with 008's modLFLConstants, which the linked help code needs.

    Friend Enum CustomBoxResults
        No = 1
        Yes = 2
    End Enum

    Friend Enum enumCustomBox
        OKOnly = 1
    End Enum

    ' Entity kinds as the engine numbers them (GetKind)
    Friend Enum eKind
        LINE_CAMEO = 1
        POINT_CAMEO = 2
        CIRCLE_CAMEO = 3
        TEXT_CAMEO = 7
        ARC_CAMEO = 8
        SYMBOL_CAMEO = 14
    End Enum

    Friend Enum EntityTypes
        DTLine = 1
        DTPoint = 2
        DTCircle = 3
        DTText = 7
        DTArc = 8
        DTSymbol = 14
    End Enum

    Friend Enum CCADEntityTypes
        eSymbol = 14
    End Enum

    Friend Enum ConstantsKind
        AiKND_SYMBOL = 14
    End Enum

    Friend Const g_lKindSym As Integer = 14

    ' A handle of -1 makes the engine set the current (default) value
    Friend Enum CADEntities
        All = -1
    End Enum

    Friend Enum CAMUserTool
        Nothing_Renamed = 0
    End Enum

    ' Pattern layers (modConstants' ly* numbers)
    Friend Enum Layers
        Boundary = 1
        Notches = 4
        GradeLine = 5
        MirrorLine = 6
        GrainLine = 7
        InternalLines = 8
        StripeLine = 9
        PlaidLine = 10
        InternalCutOut = 11
        DrillHole = 13
        SewLines = 14
        Text = 15
        Symbols = 16
        BiasLine = 17
        DartLeg = 40
        FoldLine = 49
        Glue = 50
        Distance = 51
        Temp = 100
    End Enum

    Friend Enum CCADLayer
        eLayerDrillHole = 13
        eLayerSymbols = 16
    End Enum

    ' The Cameo layers of the cut-file and text tools
    Friend Enum CameoLayers
        Default_Renamed = 0
        Symbols = 16
        StyleText = 21
        RuleText = 47
        FoldLine = 49
        GlueLine = 60
        Windows = 61
        FlapDesign = 62
        ClearArea = 63
        LaserLine = 64
        VFoldLine = 65
        HemFoldLine = 66
        HemCutLine = 67
        CrimpLine = 68
        ScoreLine = 69
        ModifyLine = 70
        Marks = 71
        Redefined = 72
        ExtendLine = 73
        LastEntry = 74
    End Enum

    ' XData slots of pattern entities: 0 the piece and layer (piece + 10 followed by the layer),
    ' 1 to 3 the rules of the entity's points (as modGradeCGRStyles reads them), 5 the pattern's own
    ' data (a notch, symbol or reference line's kind), which AlterPattern carries to the altered copy
    Friend Enum EXtendedData
        XDataLayer = 0
        PointNumber1 = 1
        PointNumber2 = 2
        PointNumber3 = 3
        XDataBlockStart = 5
    End Enum

    Friend Enum CCADXDataID
        eCCADXDataYahtType = 35
    End Enum

    ' Text justification as the engine keeps it: "L", "C" or "R"
    Friend Enum CAMJust
        Left_Renamed = 76
        Center_Renamed = 67
        Right_Renamed = 82
    End Enum

    ' Tags of the notch options optNT0 to optNT4
    Friend Enum NotchType
        Slit = 0
        TNotch = 1
        UNotch = 2
        VNotch = 3
        Castle = 4
    End Enum

    ' Tags of the rotate options optRA0 to optRA6 (45, 90, 135, 180, -135, -90, -45 degrees)
    Friend Enum RotateDirection
        Cnt45 = 0
        Cnt90 = 1
        Cnt135 = 2
        Cnt180 = 3
        Cnt225 = 4
        Cnt270 = 5
        Cnt315 = 6
    End Enum

    ' Tags of the scale options optScale1 (Shrink) and optScale2 (Grow)
    Friend Enum Display
        SmallerX = 1
        GrowX = 2
    End Enum

    Friend Enum RefLine
        Mirror = 5
        DoNotCopy = 6
        Bias = 7
    End Enum

    ' udtGlobal.iUnits
    Friend Enum DrawingUnits
        Inches = 0
        Centimeters = 1
    End Enum

    Friend Enum BatchType
        SingleClient = 0
    End Enum

    ' udtGlobal.PatternType in frmAlter: the tagged pattern it alters (PatternTypeNum.Tags) and the
    ' altered one it saves, among the clients' patterns as StartAlterations saves them (MTf)
    Friend Enum enumPatternTypes
        ptShow = 5
        ptChange = 2
    End Enum

    ' udtStyle.StyleType (modConstants: styCustom 0, styMTF 1, styGraded 2)
    Friend Enum enumStyleTypes
        styAlter = 1
    End Enum

    ' udtMeas.ChartType (modConstants: mtfClients 1, mtfBase 2)
    Friend Enum MeasureChartType
        Client = 1
        Grade = 2
    End Enum

    ' frmMeasure opens on the client chart (cmbChartType: Client 1, Base 2)
    Friend Enum enumChartType
        MeasChart = 1
    End Enum

    ' frmMeasure.cmbBodyType: Women, Men, Children
    Friend Enum enumBodyType
        CHILD_MISSY = 2
    End Enum

    ' frmMeasure's units (udtGlobal.iUnits)
    Friend Enum MEASUNITS
        INCHES = 0
        CENTIMETERS = 1
    End Enum

    ' frmMeasure.cmbBodyType: Women, Men, Children
    Friend Enum BODYTYPE
        FEMALE = 0
        MALE = 1
        CHILD = 2
        bWomen = 0
        bMen = 1
        bChildren = 2
    End Enum

    Friend Enum CADObjectKinds
        Text_Kind = 7
    End Enum

    ' Docker tools (the command ids ShowDocker opens fraNT and fraNameGroup for)
    Friend Const g_Tool_USER_NOTCH As Integer = 2150
    Friend Const g_Tool_USER_PATTERN_MODIFIY As Integer = 1056

    ' Sew lines and cut lines (edges)
    Friend Const g_iLayer_SEWLN As Integer = 14
    Friend Const g_iLayer_CUTLN As Integer = 1

    ' Line types, as the LineStyle constants of modConstants number them
    Friend Const g_iTYPE_DASHED As Integer = 18
    Friend Const g_iTYPE_OVERSEW As Integer = 37
    Friend Const g_iTYPE_Dot_Dash2 As Integer = 38
    Friend Const g_iTYPE_DASHED_2X2 As Integer = 41
    Friend Const g_iTYPE_DASHED_4X4 As Integer = 44
    Friend Const g_iTYPE_Dash_Dot As Integer = 47

    ' 009's GetPatternFilePath/GetReportsFilePath: udtGlobal.BodyType and udtGlobal.PatternType
    ' (modConstants: modBasePatterns 1, modTags 2, modRules 3, modNested 4, modClients 5, modLayouts 7)
    Friend Enum BodyTypeNum
        Women = 0
        Men = 1
        Children = 2
    End Enum

    ' The report dialogs (009's GetReportCurrentFilePath)
    Friend Enum DialogTypeNum
        Open = 0
        Save = 1
    End Enum

    Friend Enum PatternTypeNum
        Base = 1
        Tags = 2
        Rules = 3
        Nests = 4
        MTf = 5
        Layout = 7
    End Enum

End Module

''' <summary>
''' The enumerations the files name as modEnumerations.X. A class, so its Measurements does not
''' meet the help's Measurements article by name; EntityTypes and EXtendedData are also named bare,
''' so modCameoEnumerations has them too, with the same values.
''' </summary>
Friend NotInheritable Class modEnumerations

    Friend Enum MessageBoxOptions
        btnOKOnly = 1
    End Enum

    Friend Enum BatchTypes
        BatchAlter = 1
    End Enum

    ' udtGlobal.PatternType
    Friend Enum PatternTypes
        Base = 2
        Altered = 5
    End Enum

    ' Slots of the client and base measurement arrays (modConstants' m* numbers)
    Friend Enum Measurements
        OChest = 1
        CenterBack = 2
        BackWidth = 3
        OmNeckCir = 5
        OWaistCir = 6
        OHipCir = 7
        CrotchLength = 8
        ShWrist = 9
        BicepCir = 10
        Height = 11
        BustDepth = 12
        BustPt = 13
    End Enum

    Friend Enum EntityTypes
        DTLine = 1
        DTPoint = 2
        DTCircle = 3
        DTText = 7
        DTArc = 8
        DTSymbol = 14
    End Enum

    Friend Enum EXtendedData
        XDataLayer = 0
        PointNumber1 = 1
        PointNumber2 = 2
        PointNumber3 = 3
        XDataBlockStart = 5
    End Enum

End Class
