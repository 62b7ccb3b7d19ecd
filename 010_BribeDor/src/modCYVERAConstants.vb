' Enums and constants the 010 code uses and no part declares (values worked out from their use:
' layer numbers from the AddSeams(<layer>, col<piece>) pairs, measurement slots from the txtMeasure
' array, units 0 = inches and 1 = centimetres as udtGlobal.iUnits; enum members
' indexing option-button arrays take the slot of the button whose caption names them (enumvalues.py),
' other members are numbered in order of first use from the first slot of the arrays they index).
' The length constants (SLEEVE_LEN_*, PANT_LEN_*, PANT_HEM_*), FRONT_*_DARTS and LenOpt take their button's slot too,
' DRESS_LEN_* the codes of GetSheathLengthOptionText, LIB_* the numbers of GetGarmentTypeFromName;
' SLEEVE_SEAM_CORD (no men's Cord seam) the Curved underarm seam, the one shaped to a full sleeve.
' PANT_LEG_CLASSIC_JEANS and PANT_LEG_HIPHUGGERS (no men's buttons of those names; always tested together) the
' Flared and Boot Cut legs, the leg cuts modsetGarmentLengths keeps from the short lengths.
' The style defaults ResetStyles and ResetSloperStyles write (enumClosures, enumPantsLegs, enumWaistStyles, enumSeams,
' enumHemShape ...) take the tag of the option button their text names or the code modContantsTables gives that text;
' Layers and the u*/LS* layer constants the layers their colours pair with in AddSeams; the GarmentTypes members
' compared with giGarmentType the men's garment type they name (Sleeve_Full 13 and Sleeve_Three_Quarter 14, as
' modSleeves.3 notes them, are none of the men's).

Friend Enum DialogBoxType
    YesNo = 0
End Enum
Friend Enum GarmentCodes
    GarmentTypeDress = 0
    GarmentTypeSkirt = 1
End Enum
Friend Enum eWaistType
    StraightSkirtWaist = 0
    ElasticWaist = 1
    DressCenterFrontDartHighWaist = 2
    DressCenterBackDartFacedWaist = 3
End Enum
Friend Enum eGarmentFit
    BodyFit = 0
    LooseFit = 1
End Enum
Friend Enum eUpperTorsoLength
    ShortTorso = 0
End Enum
Friend Enum ClosureEnum
    lcXXXtra = 0
    lcReinforcement0 = 1
    lcEncasedZipper = 2
    lcFauxPlacket = 3
    ucStrapOptionA = 4
    ucStrapOptionB = 5
    lcSkirt = 6
    lcStrap = 7
    ucStrap = 8
End Enum
Friend Enum ShapeEnum
    shpCurved = 0
    shpSteps = 1
    shpStraight = 2
End Enum
Friend Enum LineEnum
    Curved = 0
    Straight = 1
    Rounded = 2
    Scalloped = 3
    Diagonal = 4
    Petal = 5
End Enum
Friend Enum GarmentEnum
    gtBodice = 0
    gtCoatDress = 1
    gtWrapSkirt = 2
    gtSkirt = 3
End Enum
Friend Enum StyleEnum
    lsSkirt = 0
End Enum
Friend Enum ebtBodyTypes
    Vest = 0
    Shirt = 1
End Enum
Friend Enum CurrentModule
    SysMgr = 0
    MTF = 1
    GRD = 2
    MLYT = 3
    LFL = 4
    PDS = 5
    APP = 6
    OrderEntry = 7
End Enum
Friend Enum BodyTypes
    Standard = 0
    Petite = 1
    Children = 2
    Child = 3
    Men = 4
End Enum
Friend Enum CameoModules
    CameoFit = 11
    BriroRia = 6
    CAMEO = 1
    VELSANIA = 6
    CameoW = 4
End Enum
Friend Enum ePhotoNumber
    Photo1 = 0
    Photo2 = 1
    Photo3 = 2
End Enum
' The engine's command ids (CommandMgr: LI 2120, AL 2001 ...): CADAll.NewCommand hands a typed command's id to
' ProcessCommands, which the toolbar buttons' Commands values must meet in SLCAD.eBPCommandID.
Friend Enum Commands
    tbErase = 2070
    tbMA = 2130
    tbLI = 2120
    tbAR = 2004
    tbAL = 2001
    tbIN = 2110
    tbMP = 2135
    tbMS = 2136
    tbMR = 2133
    tbGP = 2100
    tbGX = 2101
    tbCP = 2034
    tbaDefault = 0
End Enum
Friend Enum GarmentTypeEnum
    Accessory = 9
    None = 0
    Jacket = 4
End Enum
Friend Enum enumGarmentType
    MISCCOSTUME = 0
    NOGARMENTTYPE = 0
    DRESS = 3
    Jackets = 4
    Shirts = 2
    Jumpsuits = 5
    Pants = 6
    Accessories = 9
    Slopers = 1
End Enum
Friend Enum GarmentTypes
    ' the pants that go on from a bodice (their waist and mid hip are the bodice's): the jumpsuits
    gtPantNormal = enumGarmentType.Jumpsuits
    gtSource = 1
    gtNoSource = 2
    gtLining = 3
    Sleeve_Full = 13
    Sleeve_Three_Quarter = 14
    Leotard = 5
    Pants = 6
End Enum
' modCollars.3's hoods and collars: the layers their first-commit twins (013's modCollars.3) draw them on, the
' under collar 116 (colUCollar), the center 117 (colLCollar), the brim 177 (colLtCollar), so CreateBlocks makes pieces of them.
Friend Enum Layers
    UCenter = 117
    UUnder = 116
    LightCollar = 177
    Front = 100
    Back = 104
    BackSidePleat = 106
    SideBack = 105
    BackCenterPleat = 107
    Y_Back = 132
End Enum
Friend Enum Closure
    None = 0
End Enum
Friend Enum Notes
    HAlign = 0
End Enum
Friend Enum enumBack
    ' the back closure buttons (optBClosure Tag): 0 No Closure cuts a collar on the fold; 1 Back Zipper and
    ' 2 Back Gusset seam it at centre back; 3 Back Placket and 4 Back Overlap extend it past centre back
    WideSinglePlacket = 3
    WideContained = 4
    MidButtons = 1
    Slit = 2
    Plain = 1
End Enum
Friend Enum enumCollars
    ' the Stand/Fall collar (CollarStyle 21), whose stand and fall lie either side of the neck edge
    B = 21
    Jewel = 1
    NoCollar = 0
End Enum
Friend Enum geKind
    kSymbol = 14
    kDiam = 1
    kPolar = 2
    kRadial = 3
    kArc = 8
    kLine = 1
    kCircle = 3
    kEllipse = 7
    kEllipseArc = 8
    kSpline = 9
    kFitPoints = 10
    kDefAttr = 11
    kText = 7
    kDoubleLine = 13
    kPolyLine = 19
End Enum
Friend Enum eClosureLineBuilder
    Button = 0
    Zip = 1
End Enum
Friend Enum eGarmentLayerType
    Jumpsuit = 0
    VertJumpsuit = 1
End Enum
Friend Enum enumGarmentSex
    enuMens = 3
    enuChildrens = 2
End Enum
Friend Enum PantsHem
    Rolled = 0
End Enum
Friend Enum PantLegs
    Tapered_Leg = 0
    Straight_Leg = 1
    Straight_Slim_Leg = 2
End Enum
Friend Enum PantsClosures
    Zipper = 0
    Button = 1
End Enum
Friend Enum StyleWaist
    NoDart = 0
    Dart = 1
End Enum
Friend Enum StyleHemline
    ElasticCasing = 0
End Enum
Friend Enum StyleLeg
    CuffBT = 0
    BootLeg = 1
    Straight = 2
End Enum
Friend Enum StyleClosure
    CFClosure = 0
    ButtonFly = 1
End Enum
Friend Enum eSleeveCuff
    scNone = 0
    scRolled = 1
End Enum
Friend Enum eArmholeType
    atShirt = 0
End Enum
Friend Enum CuffTypes
    Cuff_Round_Convertible_Ply_2 = 0
    Cuff_Round_Convertible_Pointed_Split = 1
    Cuff_Round_Convertible_Square_Corner_Single_Button = 2
    Cuff_Point_Square_Corner_single = 3
    Cuff_Round_Convertible = 4
    Cuff_Round_Convertible_Dec_3 = 5
    Cuff_Round_Tennis = 6
    Cuff_Square_Convertible = 7
End Enum
Friend Enum LayerNumbers
    SleeveLayer = 0
End Enum
Friend Enum enumPatternUnitsType
    ENGLISH = 0
    METRIC = 1
End Enum
Friend Enum enumMsgBoxStyle
    OneButton = 1
    TwoButton = 2
    ThreeButton = 3
End Enum
Friend Enum enumPatternBodyType
    Men = 3
    Children = 2
End Enum
Friend Enum enumZipperType
    Centered = 0
    Exposed = 1
    Invisible = 2
    Lapped = 3
    Separating = 4
End Enum
Friend Enum sys_MODULE_TYPE
    MENS = 0
    CHILDRENS = 1
    WOMENS_SPT = 2
End Enum
Friend Enum ProdModule
    PMC = 0
    PMM = 1
    PMT = 2
    LFL = 3
    DGA = 4
    PMF = 5
End Enum
Friend Enum DialogTypeNum
    Open = 0
End Enum
' gxGarment, eGarment, GarmentType and enumGarmentTypes are giGarmentType: the men's types point
' at enumGarmentType.
Friend Enum gxGarment
    Pants = enumGarmentType.Pants
    Coat = 1
    CropTop = 2
    Shorts = 3
    Accessories = enumGarmentType.Accessories
    Sloper = enumGarmentType.Slopers
End Enum
Friend Enum gxDartStyles
    Princess = 0
    Shoulder = 1
    ConvertedPleat = 2
    Waistline = 3
    Neck = 4
    French = 5
End Enum
Friend Enum gxNecklines
    Rounded = 0
    VShaped = 1
End Enum
' udtClosures: the men's front closure buttons (optClosure0-5, 14: No Closure, Single Breasted, Double
' Breasted, Front Zipper, Button Placket, Hidden Placket, Front Opening) and back ones (optBClosure0-4: No
' Closure, Back Zipper, Back Gusset, Back Placket, Back Overlap) by what each closure does in
' modClosureNavigation; the veeneck closures and InvisibleZipper have no men's button.
Friend Enum udtClosures
    VeeneckSnap = 6
    FCSnap = 2
    BackButton = 3
    NoButton = 0
    Button = 1
    SnapButton = 2
    ButtonHooks = 4
    InvisibleButtons = 5
    Zipper = 3
    InvisibleZipper = 9
    BackZipper = 1
    BackSnap = 4
    PearlButton = 14
    VeeneckButton = 7
    VeeneckButtons = 8
End Enum
Friend Enum udtFrontNecklines
    CowlNeck = 0
    DeepVeeneck = 1
    WideVeeneck = 2
    MockTurtleneck = 3
    Turtleneck = 4
    LowUShape = 5
    VaseRelief = 6
    Stand = 7
    SwimsuitBraNeck = 8
    HighSquareNeck = 9
    BoatNeck = 10
    Mandarin = 11
End Enum
Friend Enum udtBackNecklines
    Keyhole = 0
End Enum
' No men's form has a Pull In hem button: PullIn takes slot 3 (Weskit, V-Front), the hem shaped at
' the front opening, which modClosureNavigation takes away from closures without one.
Friend Enum udtHemShapes
    PullIn = 3
    Straight = 1
End Enum
Friend Enum udtDarts
    FDBottle = 0
    FDDartLine = 1
    FDCrossover = 2
End Enum
Friend Enum udtCollarStyle
    NoCollar = 0
End Enum
Friend Enum udtGarmentTypes
    Western = 0
End Enum
' eGarmentType and enGarmentType are the garment types of the Defaults records (udtDefault.GarmentType, as the
' garment forms set it and 005's gciGT_* name it: 9 the design master record, 0 the fit master record).
Friend Enum eGarmentType
    Top = enumGarmentType.Shirts
    Outer = enumGarmentType.Jackets
    Jumpsuit = enumGarmentType.Jumpsuits
    Pants = enumGarmentType.Pants
    Design = 9
    Sloper = enumGarmentType.Slopers
End Enum
Friend Enum eUnits
    Inches = 0
    Centimeters = 1
    Centimeter = 1
    MetricUnits = 1
End Enum
Friend Enum LenOpt
    Elbow = 2
    [Short] = 1
End Enum
Friend Enum ENUM_GarmentType
    Dress = 0
    Skirt = 1
End Enum
Friend Enum eWaistFit
    ePullon = 1
    eFitted = 3
End Enum
Friend Enum ENUM_Blousing
    None = 0
End Enum
Friend Enum GarmentWomen
    Coats = 0
End Enum
Friend Enum CrotchCutType
    Cargo = 0
End Enum
Friend Enum PantLengthType
    ShortLong = 0
    ShortShort = 1
    [Short] = 2
    Bermuda = 3
End Enum
Friend Enum Hem
    Pleated = 0
End Enum
Friend Enum enumGarmentTypes
    Leotard = 0
    CustomTop = 1
    Accessories = enumGarmentType.Accessories
    Dress = enumGarmentType.Shirts
    Coat = 4
    Sportswear = 5
End Enum
Friend Enum enumFitted
    Fitted = 1
    UnFitted = 3
End Enum
Friend Enum enumFDarts
    NoDarts = 0
    DartsToWaist = 1
End Enum
Friend Enum enumBDarts
    Shoulder = 1
    NoDarts = 0
End Enum
Friend Enum enumSleeves
    SetIn = 2
    NoSleeve = 0
End Enum
Friend Enum enumArmhole
    Classic = 1
    SleeveLess = 3
End Enum
Friend Enum enumClosures
    FrontZipper = 3
    NoClosure = 0
    BackZipper = 6
    SingleBreasted = 1
End Enum
Friend Enum enumUStyles
    Classic = 1
End Enum
Friend Enum enumPantsLenOptions
    Pant = 5
End Enum
Friend Enum enumPantsLegs
    SlimCut = 1
End Enum
Friend Enum enumWaistStyles
    Straight = 1
End Enum
Friend Enum enumSeams
    Tapered = 1
End Enum
Friend Enum enumHemShape
    Straight = 1
End Enum
Friend Enum enumLStyles
    Classic = 1
End Enum
Friend Enum enumPkts
    NoPocket = 0
    NoFlap = 0
    CBFlap = 2
    SSFlap = 3
    FlapPocket4In = 4
End Enum
Friend Enum enumHemOptions
    Ribbing = 4
    None = 0
End Enum
Friend Enum enumPieceType
    SinglePiece = 0
End Enum
Friend Enum enumULength
    WaistLength = 1
End Enum
Friend Enum enumNumDarts
    NoDarts = 0
    WDart1 = 1
End Enum
Friend Enum enumLeotardLeg
    Regular = 1
End Enum
Friend Enum enumUYokes
    NoYoke = 0
End Enum
Friend Enum enumLYokes
    Straight = 0
End Enum
Friend Enum enumYokeSeams
    Armhole = 3
End Enum
Friend Enum enumBustShape
    Straight = 1
End Enum
Friend Enum enumCollarLine
    Straight = 1
End Enum
Friend Enum enumRollType
    Roll = 3
End Enum
Friend Enum enumShawlTypes
    Standard = 1
End Enum
Friend Enum enumLapels
    Straight = 1
End Enum
Friend Enum enumRevers
    Traditional = 1
End Enum
Friend Enum enumFacings
    CollarFacing = 1
End Enum
Friend Enum enumCuffs
    NoCuff = 0
End Enum
Friend Enum enumPlackets
    NoPlacket = 0
End Enum
Friend Enum enumGodets
    Triangle = 1
End Enum
Friend Enum enumSleeveBoxPleat
    Vertical = 1
End Enum
Friend Enum enumRaglans
    OnePiece = 1
End Enum
Friend Enum enumPeplumStyles
    Straight = 1
End Enum
Friend Enum enumKimono
    Rounded = 1
End Enum
Friend Enum enumStylelines
    Princess = 0
End Enum
Friend Enum enumStrapTypes
    Regular = 0
End Enum
Friend Enum enumCrotchCut
    Slack = 1
End Enum
Friend Enum enumStretch
    None = 0
End Enum
Friend Enum enGarmentType
    Slopers = enumGarmentType.Slopers
    Tops = enumGarmentType.Shirts
    Jackets = enumGarmentType.Jackets
    Jumpsuits = enumGarmentType.Jumpsuits
    Pants = enumGarmentType.Pants
    FitDefaults = 0
End Enum
Friend Enum udtHemShape
    ' the hem shape for which the gored jackets (modJacketGoredStyles) stop the front hem 3 short of centre front, where the
    ' closure's rounded corner takes over: the jackets' Round Front (optHemShape4, tag 4), as the Classic jacket front's Case 4
    hmStraight = 4
End Enum
' enumCameoModule is udtGlobal.CameoModule, numbered as 005's enuModule (CameoT 6, CameoEPantsT 8, CameoS 5, CameoB 4).
Friend Enum enumCameoModule
    cmShortSleeveTops = 6
    cmLongSleeveTops = 8
    cmShirts = 5
    cmBlouses = 4
End Enum
Friend Enum LayerList
    FacingSideLayerFront = 0
    FacingFrontLayer = 1
    FacingSideLayerBack = 2
    FacingBackLayer = 3
End Enum
Friend Enum enumComponentSide
    NonClosureSide = 0
End Enum
Friend Enum enumHemlineTreatment
    NoTreatment = 0
End Enum
Friend Enum SleeveStyle
    None = 0
End Enum
Friend Enum ArmholeType
    Standard = 0
    Roped = 1
    Raglan = 2
End Enum
Friend Enum GarmentType
    Cape = 0
    Pants = enumGarmentType.Pants
End Enum
Friend Enum PantsHemline
    None = 0
End Enum
Friend Enum eGarment
    Jacket = enumGarmentType.Jackets
    Fit = enumGarmentType.Slopers
    Shirt = enumGarmentType.Shirts
    Coat = 3
    Jumpsuit = enumGarmentType.Jumpsuits
    Pants = enumGarmentType.Pants
End Enum
Friend Enum eHemStyle
    Raised = 0
    CustomShape = 1
End Enum
Friend Enum eRuffleType
    Ruffle = 0
    Flounce = 1
    Strata = 2
End Enum
Friend Enum eSleeve
    NoSleeve = 0
    OnePart = 1
    TwoPartAngled = 2
    TwoPartVert = 3
    Bishop = 4
    Raglan = 5
    Sleeveless = 6
    Halter = 7
    Cutout = 8
    HalfSleeve = 9
End Enum
Friend Enum CYVERAStyleConstants
    Sleeveless = 0
End Enum
Friend Enum Fit
    StraightFit = 3
End Enum
Friend Enum CameoShapeConstants
    Peaked = 0
End Enum
Friend Enum CameoHemlineSweepConstants
    Straight = 1
    Flared = 2
End Enum
Friend Enum eBodice
    SingleBreasted = 1
    NoClosure = 0
End Enum
Friend Enum eCollar
    NoCollar = 0
End Enum
Friend Enum PatternLayers
    Sloper2 = 0
    Sloper = 1
    Sloper3 = 2
    Sloper4 = 3
End Enum
Friend Enum EntDataNDX
    Text = 0
End Enum
Friend Enum modVELSANIAControlArrays
    LoadJacketControlArrays = 0
    LoadShirtControlArrays = 1
End Enum

Module modPattern
    Friend Enum enumGarmentType
        Jumpsuit = 0
    End Enum
    Friend Enum enumSkirtLength
        Mini_Length = 0
        Knee_Length = 1
        Maxi_Length = 2
    End Enum
End Module
Module Garment
    Friend Enum Bodice
        Collar = 0
        hMandarin = 1
        sMandarin = 2
        ColoredMandarin = 3
        NehruEuro = 4
        SLTC = 5
        RLTC = 6
        TRLIC = 7
        TRC = 8
        BandLgTab = 9
        BandSmTab = 10
        BandRibbing = 11
        MockTurtleNeck = 12
        BandWingTip = 13
        Henley = 14
    End Enum
End Module
Module SLCAD
    Friend Enum eBPCommandID
        CONSTRUCTION_POINTS = 2034
        ZOOM_ALL = 2270
        ZOOM_IN = 2271
        ZOOM_OUT = 2272
        ZOOM_WINDOW = 2273
        ALIGN = 2001
        OPEN = 2086
        SELECT_ALL = 2210
        ARC = 2004
        DELETE = 2070
        LINE = 2120
        TRIM = 2110
        FLIP_HORIZONTAL = 2083
        FLIP_VERTICAL = 2089
        MOVE_POINT = 2135
        MEASURE = 15
        MEASURE_ANGLE = 2130
        TEXT = 2241
        MEASURE_DISTANCE = 2136
        SNAP_POINT = 2221
        SNAP_MIDPOINT = 2220
        REDRAW = 2191
        GROUP = 2100
        EXPLODE = 2101
    End Enum
End Module
Module Globals
    Friend Const iBUST_MOUND As Integer = 16
    Friend Const iBUST_CURVE As Integer = 17
    Friend Const iBUST_RADIUS As Integer = 18
    Friend Const iINNERDRESS As Integer = 5
    Friend Const CHILD As Integer = 2
    Friend Const iBABYBLANKETS As Integer = 6
    Friend Const iPATTCHART As Integer = 7
    Friend Const iNOSTRETCH As Integer = 0
    Friend Const i5PCT As Integer = 1
    Friend Const i8PCT As Integer = 2
    Friend Const i12PCT As Integer = 3
    Friend Const i15PCT As Integer = 4
    Friend Const i30PCT As Integer = 5
    Friend Const i50PCT As Integer = 6
    Friend Const i4WAYSTRETCH As Integer = 7
    Friend Const i3WAYSTRETCH As Integer = 8
    Friend Const iCHEST_CIR As Integer = 1
    Friend Const iCB As Integer = 2
    Friend Const iBWIDTH As Integer = 3
    Friend Const iBSLOPE As Integer = 4
    Friend Const iNECK_CIR As Integer = 5
    Friend Const iWAIST_CIR As Integer = 6
    Friend Const iHIP_CIR As Integer = 7
    Friend Const iCROTCH_LENGTH As Integer = 8
    Friend Const iSH_WRIST As Integer = 9
    Friend Const iBICEP As Integer = 10
    Friend Const iHEIGHT As Integer = 11
    Friend Const FEMALE As Integer = 1
    Friend Const iBUST_DEPTH As Integer = 12
    Friend Const iBUST_POINT As Integer = 13
    Friend Const iBRA_BUST_CIR As Integer = 14
    Friend Const iBRA_BUST_PT As Integer = 15
    Friend Const iPHOTO_1 As Integer = 1
    Friend Const iPHOTO_2 As Integer = 2
    Friend Const iPHOTO_3 As Integer = 3
    Friend Const IHP As Integer = 17
    Friend Const ICO As Integer = 18
    Friend Const VELSANIA As Integer = 19
    Friend Const rVELSANIA As Integer = 20
End Module
Module ParentGarment
    Friend Enum PantLeg
        TaperedLeg = 0
        DbleTapered = 1
    End Enum
End Module
Module modEnumerations
    Friend Enum ELineLengths
        ShortSS = 0
        LongSS = 1
    End Enum
End Module

Module modCYVERAConstants
    Friend Const Symbols As Integer = 21
    Friend Const conSewLayer As Integer = 22
    Friend Const LFRONT As Integer = 108
    Friend Const ELASTICWAIST As Integer = 23
    Friend Const DRAWSTRING As Integer = 10
    Friend Const ELASTICDRAWSTRING As Integer = 24
    Friend Const ZERODART As Integer = 25
    Friend Const FACEDWAIST As Integer = 26
    Friend Const ONEDART As Integer = 27
    Friend Const TWODART As Integer = 28
    Friend Const THREEDART As Integer = 29
    Friend Const STRAIGHTSTYLE As Integer = 30
    Friend Const ZIPPERCLOSURE As Integer = 31
    Friend Const SHORTSGARMENT As Integer = 32
    Friend Const BOYFRIEND As Integer = 33
    Friend Const BELLBOTTOM As Integer = 34
    Friend Const STRAIGHTLEG As Integer = 35
    Friend Const JACKETGARMENT As Integer = 36
    Friend Const LENGTHWAIST As Integer = 37
    Friend Const LENGTHLEGREF As Integer = 38
    Friend Const LBACK As Integer = 112
    Friend Const modPDSDesign As Integer = 39
    Friend Const modMadetoFit As Integer = 40
    Friend Const modGradingModifying As Integer = 41
    Friend Const modMarkerLayout As Integer = 42
    Friend Const modLinebyLine As Integer = 43
    Friend Const modClassDesign As Integer = 44
    ' notUsed fills the engine arguments a call leaves open (SetLayer's handle, SetSelectionFilter's kind,
    ' colour, line type and width): -1, as 002 passes them.
    Friend Const notUsed As Integer = -1
    Friend Const gNoTool As Integer = 46
    Friend Const sp3 As Integer = 47
    Friend Const Vps3 As Integer = 48
    Friend Const bsp3 As Integer = 49
    Friend Const ePText As Integer = 50
    Friend Const MEAS_US As Integer = 0
    Friend Const MEAS_METRIC As Integer = 1
    Friend Const gtPantsNoRise As Integer = 53
    Friend Const FrontFacing As Integer = 129
    Friend Const Uback As Integer = 104
    Friend Const Collar As Integer = 116
    Friend Const DOBBY As Integer = 57
    Friend Const PANT_LEN_SHORTS As Integer = 1
    Friend Const PANT_LEN_SHORT_BERMUDA As Integer = 2
    Friend Const PANT_LEN_KNEE As Integer = 3
    Friend Const LIB_PANTS As Integer = 6
    Friend Const LIB_SHORTS As Integer = 62
    Friend Const PANT_LEG_CLASSIC_JEANS As Integer = 3
    Friend Const PANT_LEG_HIPHUGGERS As Integer = 5
    Friend Const PANT_HEM_BAND As Integer = 2
    Friend Const PANT_HEMLINE_NONE As Integer = 0
    Friend Const PANT_LEN_CAPRI As Integer = 4
    Friend Const PANT_LEN_FULL As Integer = 5
    Friend Const SLEEVE_LEN_SHORT As Integer = 1
    Friend Const SLEEVE_LEN_ELBOW As Integer = 2
    Friend Const SLEEVE_LEN_THREE_QTR As Integer = 3
    Friend Const SLEEVE_SEAM_CORD As Integer = 3
    Friend Const SLEEVE_LEN_WRIST As Integer = 4
    Friend Const DRESS_LEN_SHORTEST As Integer = 1
    Friend Const DRESS_LEN_SHORT As Integer = 2
    Friend Const DRESS_LEN_KNEE As Integer = 3
    Friend Const DRESS_LEN_MIDI As Integer = 4
    Friend Const DRESS_LEN_MAXI As Integer = 5
    Friend Const DRESS_LEN_FLOOR As Integer = 6
    Friend Const LIB_DRESS As Integer = 3
    Friend Const LIB_SKIRT As Integer = 8
    Friend Const FRONT_1_DARTS As Integer = 1
    Friend Const FRONT_2_DARTS As Integer = 2
    Friend Const FRONT_NO_DARTS As Integer = 0
    Friend Const CENTIMETERS As Integer = 1
    Friend Const INCHES As Integer = 0
    Friend Const TOP_FLAG As Integer = 85
    Friend Const fPANTCUFF As Integer = 86
    Friend Const fCROPPEDPANT As Integer = 87
    Friend Const fSTRAIGHTLEG As Integer = 88
    Friend Const fFLAREDPANT As Integer = 89
    Friend Const fDROPPEDSEATPANT As Integer = 90
    Friend Const uLFront As Integer = 108
    Friend Const uLBack As Integer = 112
    Friend Const fCBSEAM As Integer = 91
    ' udtStyle.WaistFit whose jumpsuit pants side runs straight from waist to hip: Unfitted
    Friend Const fREGULARWAIST As Integer = enumFitted.UnFitted
    Friend Const uFront As Integer = 100
    Friend Const fCFSEAM As Integer = 93
    Friend Const fCFZIPPERED As Integer = 94
    Friend Const fCFPLACKET As Integer = 95
    Friend Const fCFSLIT As Integer = 96
    Friend Const fCFPLACKET3 As Integer = 97
    Friend Const fPANTCROTCH As Integer = 98
    Friend Const fPANTWAIST As Integer = 99
    Friend Const uLSFront As Integer = 109
    Friend Const uLSBack As Integer = 113
    Friend Const uSFront As Integer = 102
    Friend Const uSBack As Integer = 105
    Friend Const fELASTIC As Integer = 100
    Friend Const TWO As Integer = 2
    Friend Const ONE As Integer = 1
    Friend Const LSFRONT As Integer = 109
    Friend Const USIDEBACK As Integer = 105
    ' Mitre argument of AddSeams for the skirt pieces of modSkirtStyles (seam corners mitred)
    Friend Const bOpenPGons As Boolean = True
End Module

' udtStyle.LClosure / udtStyle.PantsHemline values modSlackStyles tests; a class, not a module, because
' the names would otherwise clash with the routines FlyFront and RolledCuff.
Friend NotInheritable Class SlackConstants
    Friend Const FLYFRONT As Integer = 9
    Friend Const ROLLEDCUFF As Integer = 2
End Class
