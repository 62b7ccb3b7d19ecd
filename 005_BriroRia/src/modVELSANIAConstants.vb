' Enums and constants the 005 code uses and no part declares (values worked out from their use:
' layer numbers from the AddSeams(<layer>, col<piece>) pairs, measurement slots from the txtMeasure
' array, units 0 = inches and 1 = centimetres as udtGlobal.iUnits; enum members
' indexing option-button arrays take the slot of the button whose caption names them (enumvalues.py),
' other members are numbered in order of first use from the first slot of the arrays they index).

Friend Enum DialogTypeNum
    Open = 0
End Enum
Friend Enum eUnits
    eCount = 1
    eTime = 3
End Enum
Friend Enum BodyTypes
    Standard = 0
    Petite = 1
    Children = 2
    Child = 3
    Men = 4
    MultiSize = 5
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
Friend Enum UClosureType
    NoClosure = 0
    SingleButton = 1
    DoubleButton = 2
    Shawl = 3
End Enum
Friend Enum SleeveType
    SeparateSleeve = 0
End Enum
Friend Enum DartType
    UnfittedFlared = 0
End Enum
Friend Enum HemlineType
    NoHemlineTreatment = 0
End Enum
Friend Enum PocketType
    NoPocket = 0
End Enum
Friend Enum COLLAR_TYPE
    CLASSIC_BACK = 0
    CLASSIC_COWL = 1
    CLASSIC_SAILOR = 2
    CASUAL_LAPEL = 3
    CLASSIC_LAPEL = 4
End Enum
Friend Enum SKIRT_LENGTH
    SHORT_SHORT = 0
End Enum
Friend Enum PANEL_SHAPE
    GATHERS = 0
    PLEATS = 1
End Enum
Friend Enum SLEEVE_TYPE
    OPEN_KIMONO_SLEEVE = 0
    OVERSIZED_KIMONO_SLEEVE = 1
    TRUMPET_FLARE_QUARTER_LENGTH_SLEEVE = 2
    REGULAR_KIMONO_THREE_QUARTER_SLEEVE = 3
    NO_SLEEVE = 4
    MED_BELL_SLEEVE = 5
    SHORT_DROP_SHOULDER_SLEEVE = 6
End Enum
Friend Enum NECKLINE_TYPE
    COWL_NECK = 0
    COWL_U_NECK = 1
End Enum
' udtStyle.SleeveSeam and SleeveHemShape: the Underarm Seam buttons (Tapered 1, Straight 2, Curved 3, Wrist Dart 4,
' Elbow Dart 5, Flared 6) and the Hemline buttons (Straight 1). 004's and 013's LoadSleeveCuffsListBox write the same
' rules in numbers: the short list for seams 4 and 5, Casing for seam 2 with hem 1, Roll Up for seams 1 to 3.
Friend Enum eSleeveSeam
    InSeam = 1
    DiskSeam = 2
    Armscye = 3
    Raglan = 4
    PrincessSeam = 5
End Enum
Friend Enum eSleeveHemShape
    Straight = 1
End Enum
Friend Enum eULengths
    Waist = 1
    BelowWaist = 2
    Thigh = 3
    Knee = 4
End Enum
Friend Enum eFitTypes
    BodyFit = 2
End Enum
Friend Enum eArmholeTypes
    Halter = 0
    StrapsSingle = 1
    Strapless = 2
End Enum
Friend Enum eUclosures
    NoClosure = 0
    Sewn = 5
    Tiers = 3
End Enum
Friend Enum eMainGarmentMenus
    SpecialEvent = 0
    Menswear = 1
    Swimwear = 2
    Wedding = 3
End Enum
Friend Enum Darts
    [Double] = 0
    Hypar = 1
End Enum
' A Peter Pan front neckline has no number in 005's neckline table (GetFrontNeckTag; Peter Pan is collar 14):
' a number no neckline takes, not Jewel's 1.
Friend Enum eNeckline
    HalterNeck = 0
    PeterPan = -1
End Enum
Friend Enum eLineNames
    PrincessLine = 0
    IndicatorLine = 1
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
' udtStyle.SleeveStyle: the numbers GetSleeveTag gives the sleeve list's names (Oversized 41, Peasant 33, Dolman 31,
' Raglan 30, Kimono 32, Cut On Cap 16, Fit/Flare 24, Flared Gored 26, Ruffle 25, Flared 5); the names no sleeve of
' the lists takes are -1, which no setter gives.
Friend Enum eSleeveStyles
    None = 0
    Palazzo = -1
    CasualPoncho = 41
    PeasantFullCap = 33
    DeepArmhole = 31
    Raglan = 30
    Kimono = 32
    CutOnCap = 16
    SlitCap = -1
    FitFlare = 24
    Peasant = 33
    FlaredGored = 26
    Ruffle = 25
    RuffledFlare = -1
    Flare = 5
    CaplessTunic = -1
    Apron = -1
    Bodysuit = -1
    ButterflyTop = -1
    Caplet = -1
    HammockApron = -1
    MeditationTunic = -1
    SwingTop = -1
    TankDress = -1
    ShortFlare = -1
End Enum
Friend Enum GarmentTypes
    Sleeve_Full = 0
    Sleeve_Three_Quarter = 1
    ' Dress, Bodice and Jacket are compared with giGarmentType: the dresses (3), tops (2) and
    ' jackets (4) screens' types.
    Dress = 3
    ' The leotard garment type (enumGarmentType.Leotard); no Children's screen sets it.
    Leotard = 11
    Bodice = 2
    Jacket = 4
    Cloak = 6
    Bra = 7
    Bustier = 8
    Petticoat = 9
    BallGown = 10
    ' The pants that go on from a bodice (their waist is the bodice's): the jumpsuits screen's type.
    gtPantNormal = 5
    gtSource = 12
    gtNoSource = 13
    gtLining = 14
    Trouser = 15
    SkirtCWD = 16
End Enum
Friend Enum YokeStyles
    Straight = 1
    Sloped = 2
    Curved = 2
    AngledStraight = 4
End Enum
Friend Enum YokeTypes
    Armscye = 1
    Chest = 3
    Waistline = 3
    Princess = 4
    Free = 5
End Enum
Friend Enum RightDartOptions
    NoDarts = 0
End Enum
Friend Enum LeftClosures
    Pullover = 0
    RelaxedFit = 1
    RightLap = 2
    LeftLap = 3
    RawEdge = 4
    DoubleBreasted = 5
End Enum
Friend Enum BackNecklineStyles
    WindsorNeckline = 1
    NewportNeckline = 2
End Enum
Friend Enum DressLengths
    CropTop = 0
    [Short] = 1
    Medium = 2
    [Long] = 3
    HipLength = 4
    NoWaistline = 5
End Enum
Friend Enum LeftDressDartOptions
    NoDarts = 0
End Enum
Friend Enum MidriffStyles
    Straight = 1
    Curved = 2
    Front = 3
    Back = 4
End Enum
' LeotardLegCutBtns by the Leg Style buttons' tags (Hip Cut 1, High Hip Cut 2, High Cut 3, Thigh Cut 4, Little Boy 5,
' Flounced 6): EnableLeotardLegStyle enables one button a name, and greys 5 and 6 (CalfCut, AnkleCut) for the Skirted Leotard.
Friend Enum LeotardLegCutStyles
    HipCut = 1
    ThighCut = 4
    KneeCut = 3
    ThreeQuarterCut = 2
    CalfCut = 5
    AnkleCut = 6
End Enum
Friend Enum FrontNecklineStyles
    CrewNeckline = 0
    VeeNeckline_Holster = 1
    BoatNeckline = 2
    CustomNeckline = 3
    StraightSquaredNeckline = 4
    CobaltNeckline = 5
    ScoopedNeckline = 6
    SquaredNeckline = 7
    ChinookNeckline = 8
    RounceauNeckline = 9
    EurekaNeckline = 10
    WindsorNeckline_Raised = 11
    ChevronNeckline = 12
    GranbyNeckline_Raised = 13
    GranbyNeckline = 14
    Henley = 15
    WindsorNeckline = 16
    ChevronNeckline_Raised = 17
End Enum
Friend Enum FinishedLengths
    Waist = 0
    KneeLength = 1
End Enum
Friend Enum Fullness
    Straight = 1
    Soft = 2
    Full = 3
End Enum
Friend Enum CbBackStyles
    Straight = 1
    Shaped = 2
End Enum
Friend Enum PeplumStyles
    HalfCircle = 1
    Circular = 2
    Basque = 3
    BubblePeplum = 4
    HighLow = 5
    Bell = 6
    BellHigh = 7
    Flare = 8
    FlareHigh = 9
    PleatBack = 10
End Enum
Friend Enum ZipperTypes
    SeparatingZipper = 0
    RegularZipper = 1
End Enum
Friend Enum HemShapeStyles
    LeftClip = 1
    VeeFrontSlit = 2
    VeeBackSlit = 3
    SplitTear = 4
    TShaped = 5
    WaistlineStyle = 6
    ElbowShape = 7
End Enum
Friend Enum HemLineTreatments
    None = 0
    Godet = 1
    Ruffle = 2
    RuffleSingle = 3
    BiasSingle = 4
    BiasDouble = 5
    RuffleDart = 6
    PinTuck = 7
    RuffleDouble = 8
End Enum
Friend Enum GodetStyles
    Half = 1
    Whole = 2
    Circular = 3
End Enum
Friend Enum WaistFits
    Fitted = 1
    Unfitted = 3
    SemiFitted = 2
End Enum
Friend Enum SkirtYokeStyles
    Straight = 1
    Godets = 2
    Sloped = 3
    HighLow = 4
    Circular = 5
    Curved = 6
    AngledStraight = 7
End Enum
Friend Enum WrapShapeStyles
    Straight = 1
    Shaped = 2
    Shaped1 = 3
    Shaped2 = 4
    Shaped3 = 5
    Shaped4 = 6
End Enum
Friend Enum WaishshapeStyles
    Straight = 1
    Angled = 2
    Curved = 3
End Enum
Friend Enum PantyStyles
    Briefs = 1
    Bloomer = 2
    Bikini = 3
    Camisole = 4
    Shorts = 5
End Enum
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
Friend Enum DialogBoxType
    YesNo = 0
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
    classicskirts = 8
    Blouses = 2
    Dresses = 3
    Jackets = 4
    Jumpsuits = 5
    Pants = 6
    Swimwear = 12
    Skirts = 8
    Accessories = 9
    Infants = 13
    Toddlers = 14
    Slopers = 1
    Blouse = 2
    Sheaths = 7
    MinimumSloper = 1
    Foundation = 10
    Activewear = 11
    Leotard = 11
End Enum
Friend Enum ebtBodyTypes
    Vest = 0
    Shirt = 1
End Enum
' Compared with giGarmentType: the dresses' (3) and skirts' (8) screen types.
Friend Enum GarmentCodes
    GarmentTypeDress = 3
    GarmentTypeSkirt = 8
End Enum
Friend Enum eGarmentFit
    BodyFit = 0
    LooseFit = 1
End Enum
' udtStyle.LWaist as modConstants numbers the waists: the elastic casing 3, the high waist 5, the faced elastic
' waist 11 (the numbers 013's twin skirt dart routines compare).
Friend Enum eWaistType
    StraightSkirtWaist = 0
    ElasticWaist = 3
    DressCenterFrontDartHighWaist = 5
    DressCenterBackDartFacedWaist = 11
End Enum
Friend Enum eUpperTorsoLength
    ShortTorso = 0
End Enum
' modCollars.3's hoods and collars: the layers their twins (013's modCollars.3) draw them on, the
' under collar 116 (colUCollar), the center 117 (colLCollar), the brim 177 (colLtCollar), so CreateBlocks makes pieces of them.
Friend Enum Layers
    UCenter = 117
    UUnder = 116
    LightCollar = 177
End Enum
Friend Enum Closure
    None = 0
End Enum
Friend Enum Notes
    HAlign = 0
End Enum
' The collars' centre back by the back closure buttons' numbers (optBClosure Tag; DrawCollarCB): 0 No Closure cuts
' the collar on the fold, 1 Back Zipper and 2 Back Gusset give a plain centre-back edge, 3 Back Placket and
' 4 Back Overlap the placket's extension past it, 004's 5 Back Opening a plain edge.
Friend Enum enumBack
    WideSinglePlacket = 3
    WideContained = 4
    MidButtons = 5
    Slit = 2
    Plain = 1
End Enum
' The collar drafted with its stand below the neck seam (GetCollarTag's 36, Stand/Fall): DrawCollarCB draws its
' centre back across both halves.
Friend Enum enumCollars
    B = 36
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
Friend Enum eDrawingType
    eText = 0
End Enum
Friend Enum Garment
    Outerwear = 0
    Blouse = 1
    Vest = 2
    Pants = 3
    SingleBreasted = 4
    DoubleBreasted = 5
    Skirt = 6
End Enum
Friend Enum GarmentType
    WesternWedding = 0
    BustleUnderskirt = 1
    ' Compared with giGarmentType: the numbers the screens set (jackets 4, sheaths 7, skirts 8, pants 6,
    ' toddlers 14, dresses 3). Shorts goes with Pant and Toddler, as the screens whose pant length
    ' buttons are bound: the jumpsuits (5).
    Jacket = 4
    Sheath = 7
    Skirt = 8
    Pant = 6
    Shorts = 5
    Toddler = 14
    Dress = 3
    SEPARATES = 9
    OUTERWEAR = 10
    Leotard = 11
    Lingerie = 6
End Enum
Friend Enum ePantsHemline
    Facing = 0
    Applique = 1
    None = 0
End Enum
' udtStyle.ArmholeType as the drafts read it (DrawFrontArmhole, CalcArmhole, the sleeve caps, the shoulder
' length rule SetComboShoulderLength and the sleeve lists): 1 standard, 2 dropped (set-in) shoulder,
' 3 shirt, 4 sleeveless (cut in), 5 open (oversized), 6 raglan, 7 dolman, 8 kimono; the peasant's is
' a number of its own (the sleeve list's CutOnFlared).
Friend Enum eArmholeType
    Sleeveless = 4
    Butterfly = 3
    Open = 5
    Peasant = 9
    Dolman = 7
    None = 0
    Raglan = 6
    Kimono = 8
    Standard = 1
    SetIn = 2
    atShirt = 3
End Enum
Friend Enum eHemlineTreatment
    None = 0
    Drawstring = 1
    Facing = 2
End Enum
Friend Enum eFNeckline
    V = 0
    SquaredUShaped = 1
    Jewel = 2
    Oval = 3
    Boat = 4
    Cowl = 5
    Scoop = 6
    Keyhole = 7
    Square = 8
    WideSquared = 9
    WideScoop = 10
    UShaped = 11
    SquaredKeyhole = 12
    Halter = 13
    OvalUShaped = 14
    ScoopedV = 15
    WideScoopedV = 16
    WideSquaredV = 17
    MockTurtleneck = 18
    Sweetheart = 19
    Off = 20
    OffSquared = 21
    Strapless = 22
    ShapedV = 23
    eScoop = 6
    eJewel = 2
End Enum
Friend Enum eHemShape
    Straight = 1
    StairHalf = 2
    VCenter = 4
    Pointed = 4
    Flared = 5
    EightPoint = 6
    QuarterCircle = 7
End Enum
Friend Enum eClosure
    CfFly = 0
    Separating = 1
    Elastic = 2
    None = 0
    CfButtons = 4
    ExcludeNeckline = 5
    Zipper = 6
    CfDrawstrings = 7
    CbDrawstring = 8
End Enum
Friend Enum eBNeckline
    Jewel = 0
    Keyhole = 1
    Halter = 2
    Oval7 = 3
    HalterOval = 4
    Square = 5
    SquareKeyhole = 6
End Enum
Friend Enum eCollarStyle
    Chinese = 0
    OpenSplit = 1
    Sailor = 2
    C10 = 3
    T33 = 4
    T3 = 5
    T9 = 6
    T11 = 7
    T20 = 8
    T40 = 9
    NO_COLLAR = 0
End Enum
' udtStyle.HemlineSweep: the hem sweep buttons' Tags (Straight 1, Flared 2).
Friend Enum eSweepType
    Flared = 2
    StairWalk = 2
    Straight = 1
End Enum
Friend Enum eBodyStyle
    PullOn = 0
    Tight = 1
    Sheath = 2
    Cummerbund = 3
    EmpireWaist = 4
    DecoTube = 5
    NoSideSeam = 6
    BikerTube = 7
    MermaidGore = 8
    A_Line = 9
    Circle = 10
    DrapedTube = 11
    GoreTube = 12
    StairHalf = 13
    Trumpet = 14
End Enum
' udtStyle.SleeveStyle as GetSleeveTag numbers the sleeves: No Sleeve 0, Raglan 30, Dolman 31, Kimono 32, Peasant 33.
Friend Enum eSleeveStyle
    Peasant = 33
    Dolman = 31
    Raglan = 30
    Kimono = 32
    NO_SLEEVE = 0
End Enum
' The Dresses' and Jumpsuits' bodice length buttons (optBodLength Tag): 0 Dress Length / No Waistline,
' 1 Waist Length, 4 Drop Length (at the hip); 2 is the hidden Midriff Waist, which drafts midriff pieces.
Friend Enum ePantsULength
    NoWaistLength = 0
    HipLength = 4
    WaistLength = 1
End Enum
Friend Enum WaistFit
    Straight = 0
    ClosedDart = 1
End Enum
Friend Enum PieceType
    FRONT = 0
End Enum
Friend Enum PantsLegStyle
    SlimCut = 1
End Enum
Friend Enum PantsHemline
    None = 0
End Enum
Friend Enum InterfaceStyles
    Fraction = 0
    Decimal1 = 1
    FASHION = 2
End Enum
Friend Enum SleeveSeam
    Bound = 1
    SelfSeam = 2
    FrenchSeam = 3
    Taper = 4
End Enum
Friend Enum DartSweep
    Flared = 0
End Enum
Friend Enum enuModule
    CameoT = 6
    CameoEPantsT = 8
    CameoS = 5
    CameoB = 4
End Enum
Friend Enum enuBodyType
    Men = 3
    Children = 2
    Women = 1
End Enum
Friend Enum CameoModules
    CameoFit = 11
    BriroRia = 6
    CAMEO = 1
    VELSANIA = 6
    CameoW = 4
End Enum
Friend Enum ePhotoNumber
    Photo1 = 1
    Photo2 = 2
    Photo3 = 3
End Enum
Friend Enum eZClosure
    ClosureNone = 0
    Elastic = 1
    Back_Lace = 2
    Back_Split = 3
End Enum
Friend Enum eLayerNames
    FacingFrontLayer = 0
    FacingBackLayer = 1
End Enum
Friend Enum eHemlineSweep
    SwapeBack = 0
    Swept = 3
End Enum
Friend Enum eWaistFit
    NoFit = 0
    Semi = 1
End Enum
Friend Enum SectionID
    Blouses = 2
    Dresses = 3
    Jackets = 4
    PMCJumpsuits = 5
    Accessories = 9
    Pants = 6
    Skirts = 8
    Infants = 13
    Toddler = 14
    Slopers = 1
    PMCSwimwear = 12
End Enum
Friend Enum eBodiceLengths
    EmpireWaist = 0
End Enum
Friend Enum eGarmentType
    Jumpsuit = 5
    INFANT_BBS = 1
    INFANTS = 13
    TODDLERS = 14
    ' The fitting garments' (1: "Fitting Skirt", "Fitting Top"), tops' (2), dresses' (3: ULength, skirt pieces),
    ' sheaths' (7) and skirts' (8) screen types, as 007's hemlines read them.
    BasicBlock = 1
    HipBlock1 = 7
    HipBlock2 = 3
    Top = 2
    Skirt = 8
    TrumpetSkirt = 7
    Jackets = 4
End Enum
Friend Enum eSkirtClosures
    Wrap = 0
End Enum
Friend Enum eSkirtWaistlines
    CurvedFrontW = 0
    ShapedBackWInterlining = 1
    YokedBackW = 2
    YokedFrontW = 3
    YokedFrontWEase = 4
    YokedFrontBackW = 5
    ShapedFrontBackW = 6
    ElasticZZ = 7
End Enum
Friend Enum eCollarStyles
    Applied = 0
    MandarinStandup = 1
    Cowl = 2
    Band = 3
    Shawl = 4
End Enum
Friend Enum eClosureLineBuilder
    Button = 0
    Zip = 1
End Enum
Friend Enum eGarmentLayerType
    Jumpsuit = 0
    VertJumpsuit = 1
End Enum
' udtStyle.UClosure: the front closure buttons' tags (No Closure 0, Single Breasted 1, Double Breasted 2, Front
' Zipper 3, Hidden Placket 7, Button Placket 8, Front Opening 17), Tn tag n; ROUND, FRONT_OPEN and
' WITH_LAPELS_ON_CLOSURE take the 5, 4 and 6 of 013's ResetFrontClosureOption, which writes the same rules in numbers.
Friend Enum eUpperClosure
    NO_CLOSURE = 0
    SINGLEBREASTED = 1
    T2 = 2
    FRONT_ZIPPER = 3
    FRONT_OPEN = 4
    ROUND = 5
    WITH_LAPELS_ON_CLOSURE = 6
    T7 = 7
    T8 = 8
    BUTTONPLACKET = 8
    T11 = 11
    T12 = 12
    T13 = 13
    T14 = 14
    T17 = 17
End Enum
' udtStyle.FNeckline: the front neckline tags (GetFrontNeckTag): Jewel 1, Tn n; V and PLUNGE the lapel (11)
' and shawl (12) necklines, which take a front closure (modCollarsNavigation sets them).
Friend Enum eFrontNeckLine
    JEWEL = 1
    V = 11
    PLUNGE = 12
    T9 = 9
    T10 = 10
    T18 = 18
    T19 = 19
    T34 = 34
    T3 = 3
    T5 = 5
    T7 = 7
    T15 = 15
    T16 = 16
    T17 = 17
    T26 = 26
    T27 = 27
    T28 = 28
    T8 = 8
    T20 = 20
    T24 = 24
    T25 = 25
    T37 = 37
    T63 = 63
    T4 = 4
    T6 = 6
    T13 = 13
    T14 = 14
    T21 = 21
    T22 = 22
    T23 = 23
    T29 = 29
    T30 = 30
    T31 = 31
    T32 = 32
    T33 = 33
    T35 = 35
    T36 = 36
End Enum
' udtStyle.BNeckline: the back neckline tags (GetBackNeckTag, the back neck buttons' Tags): Jewel 1, Scoop 2, Square 6.
Friend Enum eBackNeckline
    JEWEL = 1
    SCOOP = 2
    TALL_SQUARE = 6
End Enum
Friend Enum eLowerClosure
    NO_CLOSURE = 0
End Enum
Friend Enum eBackClosure
    NO_CLOSURE = 0
    PLACKET_VERTICAL = 1
    PLACKET_HORIZ = 2
    BACK_ZIPPER = 3
End Enum
' udtStyle.FDarts: "No Darts" 0 (GetFrontDartTag).
Friend Enum eFrontDart
    BUST_CONE = 0
    NO_DART = 0
End Enum
Friend Enum eBackDart
    NO_DART = 0
End Enum
Friend Enum enumGarmentSex
    enuMens = 3
    enuChildrens = 2
End Enum
Friend Enum MyLayers
    FrontPattern = 0
    LowerSideFront = 1
    UpperSideFront = 2
    Tab = 3
    BackPattern = 4
    LowerSideBack = 5
    FacingFront = 6
End Enum
Friend Enum HemsweepTypes
    Front = 0
End Enum
Friend Enum WaistFitTypes
    Fitted = 0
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
' The garment types (giGarmentType) the skirt drafts take their dimensions by: the dresses screen's 3 (its skirt hangs
' from the bodice's waist, GetDressSkirtDimensions) and the skirts screen's 8 (GetSkirtDimensions).
Friend Enum ModelTypes
    Dress = 3
    Skirt = 8
End Enum
Friend Enum enumSkirtVentClosure
    zipCenterBack = 0
    ventOnly = 1
End Enum
Friend Enum enumHemSweep
    bcw_Up = 0
End Enum
Friend Enum ClosureType
    SideButton = 0
    Placket = 1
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
Friend Enum EnumRaglanStyle
    Onepiece = 0
End Enum
Friend Enum EnumClosure
    FrontButton = 0
    NoClosure = 0
    Zipper = 2
    BackZipper = 3
    BackButton = 4
End Enum
Friend Enum EnumFullSkirtStyle
    Straight = 0
End Enum
Friend Enum EnumWaistFit
    Unfitted = 0
    Fitted = 1
End Enum
Friend Enum EnumWaistline
    FullElastic = 3
    Waistband = 1
    Curved = 3
    SideElastic = 4
    BackElastic = 5
    DrawString = 6
End Enum
Friend Enum EnumPantStyle
    straight = 0
End Enum
Friend Enum EnumPocket
    NoPocket = 0
End Enum
Friend Enum EnumCollarStyle
    NoCollar = 0
End Enum
Friend Enum EnumSleeveStyle
    NoSleeve = 0
End Enum
Friend Enum eID
    nSLIMLWC = 0
    nNORMAL = 1
End Enum
' udtGlobal.iUnits: 1 is metric (modSettings sets dUnits 2.54 for it), 0 inches.
Friend Enum enumPatternUnitsType
    METRIC = 1
    ENGLISH = 0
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
' cUFront and cUBack are the front and back pattern layers the vests draft on (100 and 104, as every other bodice).
Friend Enum LayerConstants
    cUFront = 100
    cUBack = 104
    cFacingFront = 2
    cFacingSideFront = 3
    cFacingBack = 4
    cFacingSideBack = 5
    cUCBack = 6
    gconFrontPattern = 100
    gconFrontSeam = 102
    gconSideFrontSeam = 103
    gconBackPattern = 104
    gconBackSeam = 105
    gconSideBackSeam = 106
End Enum

Module StyleConstants
    ' Compared with udtStyle.FNeckline/BNeckline by the shoulder lines: necklines 005's tables (GetFrontNeckTag,
    ' GetBackNeckTag) do not have, and the draped neck point the wrapped and band branches read no 005 code
    ' sets, so they take numbers no neckline takes (Jewel is 1) and every neckline's shoulder seam is drawn.
    Friend Enum NeckLineType
        DeepVNeck = -1
        Square = -2
        DropShoulderBand = -3
        Boatneck = -4
        WrappedNeck = -5
        VNeck = -6
        BoxedSweetheart = -7
        ScoopNeck = -8
        CurvedVeeNeck = -9
        SweetheartNeck = -10
        SquareNeck = -11
        LapelNeck = -12
    End Enum
    Friend Enum GarmentTypeConstants
        Vest = 0
    End Enum
    ' Compared with udtStyle.FDarts/BDarts by the shoulder lines: Yes is the shoulder princess's 1 (GetFrontDartTag), whose
    ' shoulder is drawn in two halves; No Darts is 0.
    Friend Enum YesNo
        Yes = 1
    End Enum
    Friend Enum BodySideConstants
        BSide = 0
        FSide = 1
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
Module modEnumeratedTypes
    Friend Enum KneeShapes
        TULIP = 0
        Slim = 1
        ListonG = 2
        GoreCurved = 3
        Narrow = 4
        Flare = 5
    End Enum
    Friend Enum HemLine
        Straight = 0
    End Enum
End Module
Module Constants
    Friend Const SLACK As Integer = 5
    Friend Const WRAP_CLOSURE As Integer = 2
    Friend Const NO_CLOSURE As Integer = 0
    Friend Const BACK_ZIPPER As Integer = 4
    Friend Const ONE_DART As Integer = 1
    Friend Const STRAIGHT_LINE As Integer = 1
    Friend Const WAISTBAND As Integer = 1
    Friend Const SKORTS As Integer = 27
    Friend Const ELASTIC_CLOSURE As Integer = 15
    Friend Const ELASTIC_WAIST As Integer = 3
    Friend Const LOW_ELASTIC_WAIST As Integer = 10
    Friend Const NO_DART As Integer = 0
    Friend Const TWO_DARTS As Integer = 2
    Friend Const KICK_PLEAT As Integer = 3
    Friend Const STRAIGHT As Integer = 33
    Friend Const FRONT_ZIPPER As Integer = 3
    Friend Const SIDE_ZIPPER As Integer = 5
    Friend Const FULL_CIRCLE As Integer = 1
    Friend Const CAPRIS_SKIRT As Integer = 34
    Friend Const NO_POCKET As Integer = 0
    Friend Const SHIRT As Integer = 2
    Friend Const FITTED As Integer = 1
    Friend Const SKIRT As Integer = 8
    Friend Const YOKED_CONTROL As Integer = 35
    Friend Const YOKED_NOTCH_LINE As Integer = 36
    Friend Const YOKED_GATHERED As Integer = 37
    Friend Const YOKED_BOX_PLEATS As Integer = 38
    Friend Const YOKED_TROUSER_PLEATS As Integer = 39
    Friend Const YOKED_RUCHED As Integer = 40
    Friend Const YOKED_SLACK As Integer = 41
    Friend Const ONE_GORE As Integer = 1
    Friend Const TWO_GORES As Integer = 2
    Friend Const STRAIGHT_WRAP_SHAPE As Integer = 1
End Module
Module modStringConstants
    Friend Enum BodySidePatternPiece
        SkirtFrontBack = 0
    End Enum
End Module
Module modStylePattern
    Friend Enum enumLayerNumber
        BCLOSEDGELayer = 0
        FDart1OdrLn = 1
        FDart2OdrLn = 2
        FCLOSEDGELayer = 3
        BDart1OdrLn = 4
        BDart2OdrLn = 5
    End Enum
End Module
Module modPattern
    Friend Enum enumSkirtLength
        Mini_Length = 0
        Knee_Length = 1
        Maxi_Length = 2
    End Enum
    Friend Enum enumGarmentType
        Pants = 0
        Shorts = 1
        Jumpsuit = 2
    End Enum
End Module

Module modVELSANIAConstants
    Friend Const CENTIMETERS As Integer = 1
    Friend Const INCHES As Integer = 0
    Friend Const TOP_FLAG As Integer = 45
    Friend Const gciGT_Tops As Integer = 2
    Friend Const gciGT_Infants As Integer = 10
    Friend Const gciGT_Toddlers As Integer = 11
    Friend Const gciGT_Master As Integer = 9
    Friend Const gciGT_Slopers As Integer = 1
    ' iUnits compared in SaveDesignDefaultGlobals, whose gciIN branch turns centimetre entries into inches
    ' (ConvertCMIN, / dUnits) and whose gciCM branch stores them as typed: metric 1 and inches 0.
    Friend Const gciIN As Integer = 1
    Friend Const gciGT_Dresses As Integer = 3
    Friend Const gciGT_Jackets As Integer = 4
    Friend Const gciGT_Jumpsuits As Integer = 5
    Friend Const gciGT_Pants As Integer = 6
    Friend Const gciGT_Skirts As Integer = 7
    Friend Const gciGT_Swimsuits As Integer = 8
    Friend Const gciCM As Integer = 0
    Friend Const QTR_INCH As Double = 0.25
    Friend Const EIGHTH_INCH As Double = 0.125
    Friend Const HALF_INCH As Double = 0.5
    Friend Const glLayer100 As Integer = 100
    Friend Const glLayer132 As Integer = 132
    Friend Const glLayer104 As Integer = 104
    Friend Const glLayer113 As Integer = 113
    Friend Const glLayer109 As Integer = 109
    Friend Const fPANTCUFF As Integer = 5
    Friend Const fCROPPEDPANT As Integer = 47
    Friend Const fSTRAIGHTLEG As Integer = 4
    Friend Const fFLAREDPANT As Integer = 3
    Friend Const fDROPPEDSEATPANT As Integer = 50
    Friend Const uLFront As Integer = 108
    Friend Const uLBack As Integer = 112
    Friend Const fCBSEAM As Integer = 51
    ' udtStyle.WaistFit whose pants side runs straight from waist to hip (the jumpsuits' Unfitted button, 3).
    Friend Const fREGULARWAIST As Integer = 3
    Friend Const uFront As Integer = 100
    Friend Const fCFSEAM As Integer = 53
    Friend Const fCFZIPPERED As Integer = 54
    Friend Const fCFPLACKET As Integer = 55
    Friend Const fCFSLIT As Integer = 56
    Friend Const fCFPLACKET3 As Integer = 57
    Friend Const fPANTCROTCH As Integer = 58
    Friend Const fPANTWAIST As Integer = 59
    Friend Const uLSFront As Integer = 109
    Friend Const uLSBack As Integer = 113
    Friend Const uBack As Integer = 104
    Friend Const uSFront As Integer = 102
    Friend Const uSBack As Integer = 105
    Friend Const fELASTIC As Integer = 60
    Friend Const lUFront As Integer = 100
    Friend Const lUBack As Integer = 104
    Friend Const NULL_ENTITY As Integer = 0
    Friend Const ACTIVE As Integer = -1
    Friend Const LAYER_UBACK As Integer = 104
    Friend Const LAYER_LBACK As Integer = 112
    Friend Const KIND_LINE As Integer = 1
    Friend Const KIND_ARC As Integer = 8
    Friend Const KIND_CIRCLE As Integer = 3
    Friend Const METRIC As Integer = 1
    Friend Const KIND_SYMBOL As Integer = 14
    Friend Const ANY As Integer = -1
    Friend Const PLEAT_CENTER_LINETYPE As Integer = 61
    Friend Const DART_FIT As Integer = 62
    Friend Const NONE As Integer = 0
    Friend Const NONE_NUM As Integer = 0
    Friend Const ZIPPER_ETAVE As Integer = 63
    Friend Const LAYER_LFRONT As Integer = 108
    Friend Const PATTERN_FRONT_PIECE As Integer = 64
    Friend Const LAYER_UFRONT As Integer = 100
    Friend Const COMPONENT_BRIDAL As Integer = 65
    Friend Const LAYER_FACINGFRONT As Integer = 129
    Friend Const COMPONENT_CLASSIC As Integer = 66
    Friend Const COMPONENT_ALT_BRIDAL As Integer = 67
    Friend Const COMPONENT_SRI_LANKA As Integer = 68
    Friend Const PATTERN_BACK_PIECE As Integer = 69
    Friend Const PATTERN_FRONT_SIDE As Integer = 70
    Friend Const LAYER_USFRONT As Integer = 102
    Friend Const LAYER_FACINGSIDEFRONT As Integer = 177
    Friend Const LAYER_LSFRONT As Integer = 109
    Friend Const PATTERN_BACK_SIDE As Integer = 71
    Friend Const LAYER_USBACK As Integer = 105
    Friend Const LAYER_LSBACK As Integer = 113
    Friend Const PATTERN_FRONT_CENTER As Integer = 72
    Friend Const LAYER_UCFRONT As Integer = 101
    Friend Const LAYER_LCFRONT As Integer = 111
    Friend Const PATTERN_BACK_CENTER As Integer = 73
    Friend Const LAYER_UCBACK As Integer = 107
    Friend Const LAYER_LCBACK As Integer = 115
    Friend Const PATTERN_SIDE_SEAM_FRONT As Integer = 74
    Friend Const LAYER_LSSFRONT As Integer = 110
    Friend Const LAYER_USSFRONT As Integer = 103
    Friend Const PATTERN_SIDE_SEAM_BACK As Integer = 75
    Friend Const LAYER_LSSBACK As Integer = 114
    Friend Const LAYER_USSBACK As Integer = 106
    Friend Const PATTERN_YOKE_FRONT As Integer = 76
    Friend Const LAYER_YOKE_FRONT As Integer = 309
    Friend Const PATTERN_YOKE_BACK As Integer = 77
    Friend Const LAYER_YOKE_BACK As Integer = 310
    Friend Const PATTERN_YOKE_SIDE_FRONT As Integer = 78
    Friend Const LAYER_YOKE_SIDE_FRONT As Integer = 311
    Friend Const PATTERN_YOKE_SIDE_BACK As Integer = 79
    Friend Const LAYER_YOKE_SIDE_BACK As Integer = 312
    Friend Const PATTERN_FACING_FRONT As Integer = 80
    Friend Const PATTERN_FACING_BACK As Integer = 81
    Friend Const LAYER_FACINGBACK As Integer = 139
    Friend Const PATTERN_FACING_SIDE_FRONT As Integer = 82
    Friend Const PATTERN_FACING_SIDE_BACK As Integer = 83
    Friend Const LAYER_FACINGSIDEBACK As Integer = 178
    Friend Const STRAIGHT_DART As Integer = 84
    Friend Const FRONT_PIECE As Integer = 85
    Friend Const BACK_PIECE As Integer = 86
    Friend Const CURVED_DART As Integer = 87
    Friend Const TWO As Integer = 2
    Friend Const ONE As Integer = 1
    Friend Const Symbols As Integer = 88
    Friend Const conSewLayer As Integer = 89
    Friend Const UL_HIGH_WAISTLINE As Integer = 4
    Friend Const UL_NATURAL_WAISTLINE As Integer = 0
    Friend Const UL_SMOCKED_WAISTLINE As Integer = 1
    Friend Const DART_ONE As Integer = 1
    Friend Const YOKE_SEAM As Integer = 94
    Friend Const ARMSCYE_YOKE_SEAM As Integer = 95
    Friend Const BASIC_HEM As Integer = 0
    Friend Const RUFFLE_HEM As Integer = 97
    Friend Const CF_SKIRT_OPENING As Integer = 98
    Friend Const NW_SEAM_SKIRT_STYLE As Integer = 99
    Friend Const STRAIGHT_SKIRT_WRAP_SHAPE As Integer = 100
    Friend Const BENT_SKIRT_WRAP As Integer = 101
    Friend Const FITTED_WAIST As Integer = 102
    Friend Const BASIC_SKIRT_STYLE As Integer = 1
    Friend Const WAISTED_BIAS_SKIRT_STYLE As Integer = 104
    Friend Const NARROW_HEM_SHAPE As Integer = 2
    Friend Const NO_DARTS As Integer = 0
    Friend Const HEMLINE_SWEEP_LEAST_FULL As Integer = 3
    Friend Const STRAIGHT_HEM_SHAPE As Integer = 1
    Friend Const BONED_SKIRT_STYLE As Integer = 108
    Friend Const PANNIER_SKIRT_STYLE As Integer = 109
    Friend Const CORSET_SKIRT_STYLE As Integer = 110
    Friend Const SINGLE_BREASTED_CLOSURE As Integer = 111
    Friend Const DOUBLE_BREASTED_CLOSURE As Integer = 112
    Friend Const THREE_PIECE_CLOSURE As Integer = 113
    Friend Const ZIPPER_CLOSURE As Integer = 114
    Friend Const BUTTONS_CLOSURE As Integer = 115
    Friend Const HEMLINE_SWEEP_SAME_AS_FRONT As Integer = 1
    Friend Const PLAIN_WAIST As Integer = 1
    Friend Const FACING_WAIST As Integer = 2
    Friend Const NO_WAIST As Integer = 6
    Friend Const STANDARD_ARMHOLE As Integer = eArmholeType.Standard
    Friend Const DELTOID_ARMHOLE As Integer = eArmholeType.SetIn
    Friend Const NO_SLEEVE As Integer = 0
    Friend Const OFF_THE_SHOULDER_ARMHOLE As Integer = eArmholeType.Sleeveless
    Friend Const BEADS_CLOSURE As Integer = 122
    Friend Const FACING_MIDRIFF As Integer = 123
    Friend Const no_collar As Integer = 0
    Friend Const accessories As Integer = 9
    Friend Const sloper As Integer = 1
    Friend Const blouse As Integer = 2
    Friend Const dress_body As Integer = 3
    Friend Const jacket As Integer = 4
    Friend Const jumpsuit As Integer = 5
    Friend Const FACING_COMPONENT As Integer = 124
    Friend Const pants As Integer = 6
    Friend Const swimwear As Integer = 12
    Friend Const vee_neck As Integer = 125
    Friend Const scoop_neck As Integer = 126
    Friend Const infants_ As Integer = 13
    Friend Const selvage As Integer = 127
    Friend Const toddlers As Integer = 14
    Friend Const Collar As Integer = 128
    Friend Const No_Seams As Integer = 129
    Friend Const PRINT_PATTERN As Integer = 130
    Friend Const SAI_ANSWER_YES As Integer = 131
    Friend Const SCALE_1_TO_1 As Integer = 132
    Friend Const bow_tie As Integer = 133
    Friend Const selvage1 As Integer = 134
    Friend Const TORSO_COMPONENT As Integer = 135
    Friend Const set_in As Integer = 136
    Friend Const kimono As Integer = 137
    Friend Const drop_shoulder As Integer = 138
    Friend Const cuffed_sleeve As Integer = 139
    Friend Const bishop As Integer = 140
    Friend Const LOWER_COMPONENT As Integer = 141
    Friend Const LSFRONT As Integer = 109
    Friend Const LBACK As Integer = 112
    Friend Const USIDEBACK As Integer = 105
    Friend Const LSIDEBACK As Integer = 113
    Friend Const LFRONT As Integer = 108
    Friend Const USSFRONT As Integer = 103
    Friend Const LSSFRONT As Integer = 110
    Friend Const USSBACK As Integer = 106
    Friend Const LSSBACK As Integer = 114
    Friend Const STR_GORED As String = "Gored"
    Friend Const STR_BACK_ZIPPER As String = "Back Zipper"
    Friend Const STR_STRAIGHT As String = "Straight"
    Friend Const STR_CLASSIC As String = "Classic"
    Friend Const STR_INSET_PANEL As String = "Inset Panel"
    Friend Const STR_A_LINE As String = "A-Line"
    Friend Const STR_NO_CLOSURE As String = "No Closure"
    Friend Const STR_CHEVRON As String = "Chevron"
    Friend Const STR_PETTICOAT As String = "Petticoat"
    Friend Const STR_CRINOLINE As String = "Crinoline"
    Friend Const STR_HOOP_SKIRT As String = "Hoop Skirt"
    Friend Const STR_DIRNDL As String = "Dirndl"
    Friend Const STR_JEANS As String = "Jeans"
    Friend Const STR_PULL_ON As String = "Pull On"
    Friend Const STR_HIP_HUGGER As String = "Hip Hugger"
    Friend Const STR_YOKED As String = "Yoked"
    Friend Const gs_GORED As String = "Gored"
    Friend Const STR_GATHERED As String = "Gathered"
    Friend Const STR_TROUSER_PLEATS As String = "Trouser Pleats"
    Friend Const STR_SCARF_HEM As String = "Scarf Hem"
    Friend Const STR_ASYMMETRICAL As String = "Asymmetrical"
    Friend Const STR_TIERED As String = "Tiered"
    Friend Const gsSTRETCH_YOKE As String = "Stretch Yoke"
    Friend Const STR_FULL_CIRCLE As String = "Full Circle"
    Friend Const STR_NO_POCKET As String = "No Pocket"
    Friend Const STR_INSET_HEM As String = "Inset Hem"
    Friend Const STR_BOX_PLEATS As String = "Box Pleats"
    Friend Const STR_CIRCLE As String = "Circle"
    Friend Const STR_KNIFE_PLEATS As String = "Knife Pleats"
    Friend Const STR_HANDKERCHIEF As String = "Handkerchief"
    Friend Const STR_PUZZLE As String = "Puzzle"
    Friend Const STR_SIDE_ZIPPER As String = "Side Zipper"
    Friend Const STR_PAPER_BAG As String = "Paper Bag"
    Friend Const STR_EIGHT_PANEL As String = "Eight Panel"
    Friend Const STR_SARONG As String = "Sarong"
    Friend Const STR_FLOUNCED As String = "Flounced"
    Friend Const gs_DIRNDL As String = "Dirndl"
    Friend Const STR_SLINKY As String = "Slinky"
    Friend Const STR_FITTED As String = "Fitted"
    Friend Const STR_FULL_ELASTIC As String = "Full Elastic"
    Friend Const STR_WAISTBAND As String = "Waistband"
    Friend Const gsSTRAIGHT_WRAP_ShAPE As String = "Straight Wrap Shape"
    Friend Const STR_RUCHED As String = "Ruched"
    Friend Const gSWIRL As String = "Swirl"
    Friend Const STR_SIDE_BUTTON As String = "Side Button"
    Friend Const mnuDress As Integer = 142
    Friend Const mnuSkirt As Integer = 143
    Friend Const LStyleBackMarkings As Integer = 144
    Friend Const LStyleFrontMarkings As Integer = 145
    Friend Const LStyleLeftFrontMarkings As Integer = 146
    Friend Const LStyleLeftBackMarkings As Integer = 147
    Friend Const taMarkings As Integer = 148
    Friend Const taFullWithCircBand As Integer = 149
    Friend Const taFullWithCircBand2 As Integer = 150
    Friend Const taFullWithDiffBand As Integer = 151
    Friend Const taFullWithinFitBand As Integer = 152
    Friend Const taCasing As Integer = 153
    Friend Const taCasingZip As Integer = 154
    Friend Const taBias As Integer = 155
    Friend Const taBiasZip As Integer = 156
    Friend Const taZipper As Integer = 157
    ' The darted slacks' waist, dart, fit and closure numbers (modSlackStyles.for004_013): the Pants' buttons' Tags, as
    ' the twin of the same rules (modSlackStyles.9.for013) writes them: Darts/Elastic 8, Full Elastic 3
    ' and Drawstring 10 (casing), Faced/Elastic 11, 0-3 darts, Unfitted 3 (straight side), Side Button 15.
    Friend Const ELASTICWAIST As Integer = 8
    Friend Const DRAWSTRING As Integer = 10
    Friend Const ELASTICDRAWSTRING As Integer = 3
    Friend Const ZERODART As Integer = 0
    Friend Const FACEDWAIST As Integer = 11
    Friend Const ONEDART As Integer = 1
    Friend Const TWODART As Integer = 2
    Friend Const THREEDART As Integer = 3
    Friend Const STRAIGHTSTYLE As Integer = 3
    Friend Const ZIPPERCLOSURE As Integer = 15
    Friend Const SHORTSGARMENT As Integer = 167
    Friend Const BOYFRIEND As Integer = 168
    Friend Const BELLBOTTOM As Integer = 169
    Friend Const STRAIGHTLEG As Integer = 170
    Friend Const JACKETGARMENT As Integer = 171
    Friend Const LENGTHWAIST As Integer = 172
    Friend Const LENGTHLEGREF As Integer = 173
    ' The Toddlers' Hem Sweep buttons (Straight 1, Flared 2; Tapered 3 drafts straight) and Hemline button Footies (12),
    ' for which DrawToddlers drafts the footies.
    Friend Const cHSweepStraight As Integer = 1
    Friend Const cHSweepFlared As Integer = 2
    Friend Const cHTRibbing As Integer = 12
    Friend Const icOptionICAD As Integer = 0
    ' The toddler component dispatchers' numbers (DrawToddlerCollar, DrawToddlerSleeve, DrawToddlerSleeveCuffs,
    ' DrawToddlerPockets): the tags GetCollarTag, GetSleeveTag and GetSleeveCuffTag give the names the lists
    ' offer, and the lower pocket buttons' Tags: the collar stand is the Band collar (5, as 004's collar dispatcher
    ' draws CollarStand for 5), the knit cuff the Band cuff (3, 004's KnitCuff), the set sleeve the Raglan (30) the
    ' Raglan and Sleeper styles set (EnableToddlerSleeveStyles).
    Friend Const cCSpecial As Integer = 38
    Friend Const cCShirt As Integer = 2
    Friend Const cCCollarStand As Integer = 5
    Friend Const cCKnitBand As Integer = 8
    Friend Const cCGathered As Integer = 35
    Friend Const cCTurtleNeck As Integer = 9
    Friend Const cCRibbingCollar As Integer = 29
    Friend Const cCRuffle As Integer = 12
    Friend Const cCFlounce As Integer = 22
    Friend Const cCFlat As Integer = 13
    Friend Const cCPeterPan As Integer = 14
    Friend Const cCSquare As Integer = 15
    Friend Const cCHood As Integer = 16
    Friend Const cCSailor As Integer = 19
    Friend Const cCNotched As Integer = 26
    Friend Const cCReverse As Integer = 28
    Friend Const cCNone As Integer = 0
    Friend Const cSBinding As Integer = 15
    Friend Const cSFitted As Integer = 2
    Friend Const cSPetal As Integer = 4
    Friend Const cSCap As Integer = 7
    Friend Const cSPuff As Integer = 8
    Friend Const cSOffsetCircle As Integer = 13
    Friend Const cSHalfCircle As Integer = 28
    Friend Const cSFitFlare As Integer = 24
    Friend Const cSOversized As Integer = 41
    Friend Const cSSet As Integer = 30
    Friend Const cSDolman As Integer = 31
    Friend Const cSRuffle As Integer = 25
    Friend Const cSPuffed As Integer = 34
    Friend Const cSBell As Integer = 5
    Friend Const cSRaglan As Integer = 30
    Friend Const cLPZip As Integer = 1
    Friend Const cLPWelt As Integer = 2
    Friend Const cLPSlash As Integer = 8
    Friend Const cLPInseam As Integer = 3
    Friend Const cLPHip As Integer = 10
    Friend Const cCuBinding As Integer = 22
    Friend Const cCuHem As Integer = 21
    Friend Const cCuFoldBack As Integer = 23
    Friend Const cCuBarrel As Integer = 1
    Friend Const cCuKnit As Integer = 3
    Friend Const cCuFlounce As Integer = 5
    Friend Const cCuHandkerchief As Integer = 10
    Friend Const cCuRibbing As Integer = 8
    Friend Const cCuMittens As Integer = 20
    Friend Const cCuRuffle As Integer = 16
    Friend Const cCuCuff As Integer = 19
    Friend Const cCuFrench As Integer = 14
    Friend Const nFLYFRONT As Integer = 226
    Friend Const nLFRONT As Integer = 227
    Friend Const nLBACK As Integer = 228
    Friend Const nYOKE As Integer = 229
    Friend Const nNOTCHED As Integer = 230
    Friend Const nNOTCH_JEANS_WC As Integer = 231
    Friend Const FBlock As Integer = 1
    Friend Const BBlock As Integer = 1
    ' The armhole types LoadSleevesListBox lists sleeves for (eArmholeType).
    Friend Const SetIn As Integer = eArmholeType.SetIn
    Friend Const Halter As Integer = eArmholeType.Sleeveless
    Friend Const Strapless As Integer = eArmholeType.Open
    Friend Const Raglan As Integer = eArmholeType.Raglan
    Friend Const DeepArmhole As Integer = eArmholeType.Dolman
    Friend Const NarrowArmhole As Integer = eArmholeType.Kimono
    Friend Const CutOnFlared As Integer = eArmholeType.Peasant
    Friend Const ON_ As Integer = 240
    Friend Const THREE_QTR_LENGTH As Integer = 241
    Friend Const KNEE_LENGTH As Integer = 242
    Friend Const OFF_ As Integer = 243
    Friend Const PRINCESS As Integer = 244
    Friend Const ARMSCYE_PRINCESS As Integer = 2
    Friend Const NECKLINE_PRINCESS As Integer = 245
    Friend Const GORED As Integer = 4
    Friend Const BUTTONS As Integer = 246
    Friend Const BUTTON_SASH As Integer = 247
    Friend Const SNAPS As Integer = 248
    Friend Const DOUBLE_BREASTED As Integer = 2
    Friend Const LARGE_BUST As Integer = 249
    Friend Const HORIZONTAL_BUST As Integer = 250
    Friend Const HIGH_NECK_PLACKET As Integer = 251
    Friend Const HALTER_NECK_2 As Integer = 252
    Friend Const GATHERED As Integer = 253
    Friend Const FRENCH_DART As Integer = 254
    Friend Const NARROW_WAISTLINE As Integer = 255
    Friend Const PEGGED_AT_HEM As Integer = 256
    Friend Const VERTICAL_BUST As Integer = 257
    Friend Const ARMSCYE_DART As Integer = 258
    Friend Const NECKLINE_DART As Integer = 259
    Friend Const PLEATED_NECK As Integer = 260
    Friend Const SHIRRED_NECK As Integer = 261
    Friend Const CENTER_DART As Integer = 262
    Friend Const cNoTrain As Integer = 263
    Friend Const modPDSDesign As Integer = 264
    Friend Const modMadetoFit As Integer = 265
    Friend Const modGradingModifying As Integer = 266
    Friend Const modMarkerLayout As Integer = 267
    Friend Const modLinebyLine As Integer = 268
    Friend Const modClassDesign As Integer = 269
    ' Mitre argument of AddSeams for the skirt pieces of modSkirtStyles (seam corners mitred)
    Friend Const bOpenPGons As Boolean = True
End Module

' udtStyle.LClosure / udtStyle.PantsHemline values modSlackStyles tests; a class, not a module, because
' the names would otherwise clash with the routines FlyFront and RolledCuff.
Friend NotInheritable Class SlackConstants
    Friend Const FLYFRONT As Integer = 9
    Friend Const ROLLEDCUFF As Integer = 2
End Class
