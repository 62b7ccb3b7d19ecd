' Enums and constants the 013 code uses and no part declares (values worked out from their use:
' layer numbers from the AddSeams(<layer>, col<piece>) pairs, measurement slots from the txtMeasure
' array, units 0 = inches and 1 = centimetres as udtGlobal.iUnits; enum members
' indexing option-button arrays take the slot of the button whose caption names them (enumvalues.py),
' other members are numbered in order of first use from the first slot of the arrays they index).

Friend Enum enumGarmentType
    PMB05 = 0
    PMB07 = 1
    MISCCOSTUME = 2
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
End Enum
Friend Enum eGarmentType
    Dress = 3
    Vest = 1
    Draping = 2
    Coat = 3
    ActiveWear = 4
    BoatNeck = 5
    Jumpsuit = 5
    INFANT_BBS = 7
    INFANTS = 13
    TODDLERS = 14
    BasicBlock = 20
    HipBlock1 = 21
    HipBlock2 = 22
    Top = 23
    Skirt = 8
    TrumpetSkirt = 24
End Enum
Friend Enum eFNeckline
    Midriff = 0
    OffSet = 1
    ElasticYoke = 2
    Surplice = 3
    VictBodice = 4
    PushUp = 5
    TwoInOne = 6
    RectTab = 7
    StraightAcross = 8
    SortOfScallop = 9
    Infinity = 10
    SquareBoat = 11
    VictSquare = 12
    Spiked = 13
    DipSemiRound = 14
    Slope = 15
    Trapezoid = 16
    Bateau = 17
    BoatNeck = 18
    PeakedRound = 19
    Narrow = 20
    CutandSewStrapless = 21
    VNeck = 22
    CutAndSewSatinFacing = 23
    V = 24
    SquaredUShaped = 25
    Jewel = 26
    Oval = 27
    Boat = 28
    Cowl = 29
    Scoop = 30
    Keyhole = 31
    Square = 32
    WideSquared = 33
    WideScoop = 34
    UShaped = 35
    SquaredKeyhole = 36
    Halter = 37
    OvalUShaped = 38
    ScoopedV = 39
    WideScoopedV = 40
    WideSquaredV = 41
    MockTurtleneck = 42
    Sweetheart = 43
    Off = 44
    OffSquared = 45
    Strapless = 46
    ShapedV = 47
End Enum
Friend Enum eCollarStyle
    None = 0
    Chinese = 1
    OpenSplit = 2
    Sailor = 3
    C10 = 4
    T33 = 5
    T3 = 6
    T9 = 7
    T11 = 8
    T20 = 9
    T40 = 10
    NO_COLLAR = 0
End Enum
Friend Enum eNeckline
    VneckC = 0
    CowlC = 1
    VneckB = 2
    CowlB = 3
    HalterNeck = 4
    PeterPan = 5
End Enum
' Compared with giGarmentType: Dress and Skirt are the numbers the Dresses (3) and Skirts (8) screens set
' (the skirt modules fetch their waist and hip points by them).
Friend Enum GarmentType
    Shirtdress = 0
    DARTEDSKIRT = 1
    WesternWedding = 2
    BustleUnderskirt = 3
    Jacket = 4
    Sheath = 5
    Skirt = 8
    Pant = 7
    Shorts = 8
    Toddler = 9
    Dress = 3
    SEPARATES = 11
    OUTERWEAR = 12
End Enum
' GetLayer's piece numbers (PATTERN_FRONT_PIECE 1, PATTERN_BACK_PIECE 2, PATTERN_YOKE_FRONT 9,
' PATTERN_FACING_FRONT 13, PATTERN_FACING_BACK 15): the formal sheaths draw each piece on the layer
' GetLayer gives for them (100, 104, 131, 129, 139), as their seams and labels are.
Friend Enum Layers
    UBack = 2
    Lining = 1
    UFront = 1
    YFront = 9
    UFacing = 13
    BFacing = 15
    UCenter = 6
    UUnder = 7
    LightCollar = 8
End Enum
Friend Enum eBNeckline
    SquareCut = 0
    Scoop = 1
    Jewel = 2
    Keyhole = 3
    Halter = 4
    Oval7 = 5
    HalterOval = 6
    Square = 7
    SquareKeyhole = 8
End Enum
Friend Enum LayerConstants
    FrontNeckLayer = 0
    FrontNeckFacingLayer = 1
    BackNeckCutAndSewLayer = 2
    BackNeckFacingLayer = 3
    FrontLayer = 4
    SSFrontLayer = 5
    SFrontLayer = 6
    UCBackLayer = 7
    UBackLayer = 8
    USBackLayer = 9
    SBackLayer = 10
    SFrontFacingLayer = 11
    SBackFacingLayer = 12
    FrontUSkirtLayer = 13
    cUFront = 14
    cUBack = 15
    cFacingFront = 16
    cFacingSideFront = 17
    cFacingBack = 18
    cFacingSideBack = 19
    cUCBack = 20
End Enum
Friend Enum eHemlineSweep
    Flared = 0
    SwapeBack = 1
    Swept = 2
End Enum
Friend Enum eHemShape
    CurvedFront = 0
    eStraight = 1
    Straight = 1
    StairHalf = 3
    VCenter = 4
    Pointed = 5
    Flared = 6
    EightPoint = 7
    QuarterCircle = 8
End Enum
Friend Enum Darts
    NoDarts = 0
    SingleArmscye = 1
    DoubleArmscye = 2
    FrenchArmscye = 3
    TwoPleat2Cb = 4
    [Double] = 5
    Hypar = 6
End Enum
Friend Enum Closure
    DoubleBreast = 0
    None = 0
End Enum
Friend Enum eHemlineTreatment
    eNoTreatment = 0
    None = 0
    Drawstring = 2
    Facing = 3
End Enum
Friend Enum eSleeveStyle
    eNoSleeve = 0
    Peasant = 24
    Dolman = 22
    Raglan = 21
    Kimono = 23
    NO_SLEEVE = 5
End Enum
Friend Enum eSleeveCuff
    eNoCuff = 0
    scNone = 1
    scRolled = 2
End Enum
Friend Enum EnumWaistFit
    Semifitted = 3
    Unfitted = 2
    Fitted = 1
End Enum
Friend Enum PantLegs
    RollCuff = 0
    BootCut = 1
    TaperLeg = 2
    CuffedParachute = 3
    Tapered_Leg = 4
    Straight_Leg = 5
    Straight_Slim_Leg = 6
End Enum
Friend Enum BackClosures
    bcNone = 0
    bcFasteners = 1
    bcBack = 2
    bcSideZip = 3
    bcZip = 4
End Enum
Friend Enum CollarStyles
    csShirt = 0
    csConvertible = 1
    csDressShirt = 2
    csFlat = 3
    csPeterPan = 4
    csPennyCollar = 5
    csWingTip = 6
    csMandarin = 7
    csNehru = 8
    csMaoCollar = 9
    csOff = 10
    csYoke = 11
    csItalian = 12
    csPleated = 13
    csBandedCape = 14
    csHalter = 15
    csVYoke = 16
    csSquareYoke = 17
    csYokeBand = 18
    csDecoCape = 19
    csBand = 20
    csHenley = 21
    csTurtleNeck = 22
    csScallop = 23
    csMockCollar = 24
    csTulipCollar = 25
    csMilitary = 26
    csOnePieceShawlCollar = 27
    csOnePieceLapelCollar = 28
    csTwoPieceLapel = 29
    csBorderPrint = 30
    csSweater = 31
    csShawl = 32
    csMockturtleneck = 33
    csLapel = 34
    csShawlCollar = 35
    csShawlLapel = 36
    csNoCollar = 37
    csClassicMale = 38
    csTieTop = 39
    csCollarless = 40
    csColonial = 41
    csBinding = 42
    csRuffle = 43
    csNes1 = 44
    csFlounce = 45
    csBowTie = 46
    csInsetYoke = 47
    csTwist = 48
    csWrappedTie = 49
End Enum
Friend Enum CollarStyle
    csClosed = 1
    csOpen = 2
    csOnBand = 3
End Enum
Friend Enum FrontClosures
    ufZip = 0
    ufDoubleButtons = 1
    ufTripleButtons = 2
    ufShoulder = 3
    ufNone = 4
    ufSide = 5
    ufCenterHalf = 6
    ufFasteners = 7
    ufOffCenter = 8
End Enum
Friend Enum LiningStyles
    lsFacings = 1
    lsBlouse = 2
End Enum
' udtStyle.BNeckline as GetBackNeckTag and 013's literals store it: the 14 open backs of LoadCollarsListBox are the "Open Back
' Necklines" of EnableCollectionsCollarsTab (2, 3, 5 ... 43), the 17 others its closed ones (1, 7, 14 ... 46); Scoop 2.
Friend Enum BackNecklines
    bnInsetCowl = 18
    bnSweetHeart = 28
    bnOpenBack = 31
    bnVee = 3
    bnButterfly = 33
    bnTrapezius = 34
    bnTwistOpen = 37
    bnButtonBack = 38
    bnPeterPan = 5
    bnBandedVee = 41
    bnBandedCowl = 42
    bnPointed = 43
    bnScoop = 2
    bnBowl = 6
    bnTieTop = 22
    bnTwistCollar = 23
    bnStrapless = 24
    bnYoke = 25
    bnOff = 26
    bnSharktooth = 27
    bnWrapped = 29
    bnOffShoulder = 30
    bnDirndl = 32
    bnSqaureYoke = 35
    bnOneShoulder = 36
    bnLowBack = 1
    bnLeafYoke = 40
    bnBackRuffle = 45
    bnShark = 46
    bnSurplice = 7
    bnHalter = 14
End Enum
' udtStyle.FNeckline: Lapel 11 and Shawl 12 (SetCollarStyles' captions), Jewel 1 the front open backs take collars with.
Friend Enum FrontNecklines
    frLapel = 11
    frShawl = 12
    frOpen = 1
End Enum
Friend Enum CollarRolls
    crPointRoll = 1
    crSpreadRoll = 2
    crHighRoll = 3
    crStandardRoll = 4
End Enum
Friend Enum Shawls
    shCurved = 0
    shModern = 1
End Enum
Friend Enum HemShapes
    hsStraight = 0
    hsSlitSide = 1
End Enum
Friend Enum FrontDarts
    fdVertical = 0
    fdHorizontal = 1
    fdModestyPleats = 2
End Enum
Friend Enum BodyType
    Adult = 0
End Enum
Friend Enum e_InterfaceFormat
    Standard = 0
End Enum
Friend Enum e_Pocket
    None = 0
    One = 2
    Five = 3
End Enum
Friend Enum e_Garment
    Bag = 9
End Enum
Friend Enum e_ComponentFlag
    Pocket = 0
    All = 1
End Enum
Friend Enum ReminderType
    eltSetFitDefaults = 0
End Enum
Friend Enum RemindersFlagType
    eltContinueMsg = 0
End Enum
' giComponentFlag as UpdateCollectionsStyle reads it and frmEDresses' tab handler sets it: 1 style, 3 sleeve, 2 collar, 4 pocket.
Friend Enum CADComponent
    cadcStyle = 1
    cadcSleeve = 3
    cadcDetail = 2
    cadcPocket = 4
End Enum
Friend Enum GarmentID
    eldfStyleImage = 0
    ' The Ethnic Styles collection's garment type (ePMB08), as the collections page opens it.
    eldtEthnic = 20
End Enum
' The historic designer's own literals: "Back Lacing" is BClosure 16, "Cut on Fold" UClosure 0.
Friend Enum eBClosure
    ZipperBK = 0
    ZipperLK = 1
    None = 0
    Tie = 3
    Placket = 4
    BackLacing = 16
    CenterBackSeam = 6
    CenterBackButtoned = 7
    NoOpening = 8
    Overlap = 9
End Enum
Friend Enum eUClosure
    Zipper = 0
    CenterZipper = 1
    DoubleBreasted = 2
    ButtonPlacket = 8
    Button = 8
    None = 0
    SingleBreasted = 1
    ModestyPanel = 7
    Surplice = 8
    OffSet = 9
    ElasticYoke = 10
    Keyhole = 11
    CutOnFold = 0
    SpecialCF = 13
    ZipperYoke = 15
    CenterSeam = 16
    Decorative = 17
    XLargeExt = 18
    NoOpening = 19
    Overlap = 20
    CenterFrontInvisibleZip = 21
    CenterFrontZipped = 22
    CenterFrontButtoned = 23
End Enum
Friend Enum eFDarts
    ElasticYoke = 0
End Enum
Friend Enum eTrainStyle
    TrainBack = 0
End Enum
Friend Enum mpButtonStyleConstants
    mpVariableStyle = 0
    mpSlitOpening = 1
    mpButtonClosure = 2
    mpButtonHole = 3
    mpCenterFrontLine = 4
End Enum
Friend Enum mpCollarStyleConstants
    mpVeeStandCollar = 0
End Enum
Friend Enum Layer
    UCollar = 0
    LCollar = 1
End Enum
Friend Enum ePocket
    None = 0
End Enum
Friend Enum eComponent
    Collar = 0
    Torso = 1
    Lower = 2
End Enum
' Compared with giGarmentType (CreateCollectionsPatternFiles, the drawing-symbol loads): the garment
' types GetCollectionDescription and frmCollections.GetStyleName give each collection (historic
' PMB01-04 = 14, PMB05 = 16, PMB06 = 18, PMB07 = 19, PMB08 = 20), the sloper sketches 1, accessories 9;
' the PMB04 family, which is not the "PMB04" collection, takes a type 013 does not use.
Friend Enum eFamilyType
    PMB06 = 18
    PMB07 = 19
    PMB08 = 20
    Collections = 14
    SketchStyle = 1
    PMB05 = 16
    PMB04 = 17
    Accessory = 9
End Enum
Friend Enum eSleeve
    None = 0
    Cap = 1
End Enum
Friend Enum eCollar
    Style0 = 0
End Enum
Friend Enum eArmhole
    Cap = 0
    Narrow = 1
End Enum
Friend Enum eBodiceDarts
    None = 0
    [Single] = 1
    [Double] = 2
    Shaped = 3
    Side = 4
    French = 5
End Enum
Friend Enum LSS
    ZipflyClosure = 0
    ButtonClosure = 1
    StraightWaist = 2
    PlainWaist = 3
    PleatedWaist = 4
    SepEaseClScallop = 5
    TuckWaist = 6
    DartWaist = 7
    BandWaist = 8
    DrawstringWaist = 9
    ElasticWaist = 10
End Enum
Friend Enum OpenClosure
    FoldLine = 0
    Overlap = 1
End Enum
Friend Enum ComponentFlag
    GarmentNoSeams = 0
    Garment = 1
    Yoke = 2
End Enum
Friend Enum Enum_WaistStyle
    FacedWaist = 0
    ElasticCasingOutside = 1
    SewInCasingClosed = 2
    SewInCasingOpenEdges = 3
    MockFlySewInCasing = 4
    ElasticStandard = 5
End Enum
Friend Enum ObjectKindType
    Text = 0
End Enum
' GetLayer's piece numbers of the pieces whose hem allowances modDrawHemAllowances draws (the numbers the princess
' and panel drafts pass GetLayer for the same pieces: centre 1/2, side 7/8, side panel 5/6).
Friend Enum stylLayer
    CF = 1
    FSideSeam = 7
    CB = 2
    BSideSeam = 8
    FPanelSide = 5
    BPanel = 6
End Enum
Friend Enum eULength
    Peplum = 0
    MiniLength = 1
    FloorLength = 2
    WaistLength = 3
End Enum
Friend Enum eStyleType
    Princess = 0
    PrincessOffshoulder = 1
End Enum
Friend Enum eColorList
    Red = 0
End Enum
Friend Enum enuGarment
    gtSloper = 0
    gtTop = 1
    gtDress = 2
    gtJacket = 3
    gtJumpsuit = 4
    gtPant = 5
    gtShellSheath = 6
    gtShellUpper = 7
    gtShellLower = 8
    gtShellJumpsuit = 9
    gtSkirt = 10
    gtHipHipSkirt = 11
    gtHistoricCostume = 12
    gtCurrentFromGarmType = 13
End Enum
Friend Enum neckline
    octagon_button = 0
End Enum
Friend Enum eFDart
    BCSeamDarts = 0
End Enum
Friend Enum LMC
    FIRST_SLEEVE = 0
    SECOND_SLEEVE = 1
    EPAULETTE_LEFTSLEEVE = 2
    SLEEVE_CUFF_FACING = 3
End Enum
Friend Enum eBottomment
    RolledCuff = 0
End Enum
' eBackZipper and eWaistband/eFullElastic index LClosureBtns and WaistBtns (frmESkirts: optClosure4
' "Back Zipper"; optWaist1 "Waistband", optWaist3 "Full Elastic").
Friend Enum eLClosure
    ButtonOutLayer = 0
    eBackZipper = 4
End Enum
Friend Enum CurvedStyles
    C_Straight = 0
End Enum
Friend Enum BasicNeckline
    Collar = 0
    ShawlCollar = 1
End Enum
Friend Enum eWhatGarment
    OffShoulderGarment = 0
    SkirtOnly = 1
    DressorGown = 2
    StraplessBodice = 3
End Enum
Friend Enum eWaistStyle
    Scooped = 0
End Enum
' udtStyle.BClosure as DrawYokeBackNeckline groups it (005's same routine: Case 1, 2 / Case 3, 4 / Case 0).
Friend Enum closureSide
    Left = 1
    Right = 2
    Far = 3
    Near = 4
    None = 0
End Enum
Friend Enum BackClosure
    BackZipper = 0
End Enum
Friend Enum HemlineSweep
    Straight = 1
    Flared = 2
End Enum
Friend Enum eGodetShape
    eTriangle = 0
End Enum
' Option-button indexes (the designers' opt<Name><n> captions): optTrim1 "Fringe", optPanelStyle1 "Pointed",
' optInsetPanel1 "Flared", optBodiceStyle1 "Classic", optYokeStyle1 "Straight" / 2 "Curved".
Friend Enum eTrimType
    eFringe = 1
End Enum
Friend Enum eLPocket
    eNoPocket = 0
End Enum
' Compared with giGarmentType (modResetCollections). eKaftan is the Ethnic Styles collection (ePMB08),
' whose styles (Kaftan 1 ... Yoked Harem Pants) its cases name; the others are designers 013 has no
' screen for, kept clear of 013's own garment types (1-9, 14, 16, 18-20).
Friend Enum eGarment
    eDolmanSleeve = 100
    eKaftan = 20
    eSleeve = 102
    ePants = 103
    eRaglanSleeve = 104
    eKimonoSleeve = 105
End Enum
Friend Enum eLWaist
    eWaistband = 1
    eFullElastic = 3
End Enum
Friend Enum ePanelStyle
    ePointed = 1
End Enum
Friend Enum eDartShape
    eStraight = 0
End Enum
Friend Enum eSkirtStyle
    eClassic = 0
End Enum
Friend Enum eInsetPleats
    eFlared = 1
End Enum
Friend Enum ePromod
    eNoCollar = 0
End Enum
Friend Enum eSleeveTreatment
    eNoTreatment = 0
End Enum
' Index SheathLengthBtns (optSheathLength3 "Knee") and SleeveLengthBtns (optSlvLength4 "Wrist").
Friend Enum eLenOption
    eKnee = 3
    eWrist = 4
End Enum
Friend Enum ePantLenOption
    eAnkle = 0
End Enum
Friend Enum eZipperType
    eCenter = 0
End Enum
' Indexes FWaistDartBtns/BWaistDartBtns (frmESkirts optFWaistDarts1 "1 Dart").
Friend Enum eDartNum
    eOne = 1
End Enum
Friend Enum ePantPieceType
    eUpperLeg = 0
End Enum
Friend Enum eSleevePlacket
    eNoPlacket = 0
End Enum
Friend Enum eKimonoStyle
    eRounded = 1
End Enum
Friend Enum eWrapShape
    eStraight = 0
End Enum
Friend Enum eMidriffStyle
    eStraight = 0
End Enum
Friend Enum eCbBackStyle
    eStraight = 0
End Enum
Friend Enum eSkirtFlounce
    eFlounce = 0
End Enum
' The front dart choices (udtStyle.FDarts) whose side seam DrawSheathFrontSideseam draws in two parts around
' the side bust dart: Side (1), as the side seam lengths pair 1 and 2; French (2) has its own case there.
Friend Enum enumDartShape
    TripleBoxPleatInBack = 1
    PleatInBack = 1
End Enum
' Body sides: 0 drafts the piece at -x ("front left skirt block", as 005's BodySideLeft), 1 mirrors it to +x,
' 2 drafts at -x as the crossover's right front ("Case Is = 0, 2").
Friend Enum enumSide
    RIGHT_SIDE = 1
    LEFT_SIDE = 0
End Enum
Friend Enum enumCPVSide
    FRONT_CPV_LEFT = 2
End Enum
Friend Enum Leotard
    Tunic = 0
    Bikini = 1
    [Short] = 2
End Enum
Friend Enum BellyDancer
    Bikini = 0
End Enum
Friend Enum Formal
    Natural = 0
End Enum
Friend Enum PantHemline
    Straight = 0
End Enum
Friend Enum WaistStyle
    FullWidth = 0
End Enum
Friend Enum WaistLineStyle
    ToHipItem = 0
    MidHipItem = 1
End Enum
Friend Enum CuffOptions
    CuffOmit = 0
End Enum
Friend Enum ArmholeStyleEnum
    LinedArmhole = 0
    FittedArmhole = 1
End Enum
Friend Enum Cuffs
    None = 0
    Roll_Up = 1
    Separate = 2
End Enum
Friend Enum Garment_Type
    Outerwear = 0
End Enum
Friend Enum eArmType
    Asymmetrical = 0
End Enum
Friend Enum enumGarmentTypes
    Esquivel = 6
    DressSkirt = 8
    SundressBohoDress = 18
    Tunic = 5
    LehengaSkirt = 20
    WaistLengthDress = 3
    Skirt = 16
End Enum
Friend Enum enumLLengthsText
    Mini = 0
    Calf = 1
    Ankle = 2
End Enum
Friend Enum WaistStyleConstants
    Yoke = 0
    Contoured = 1
    Dirndl = 2
    Flat = 3
    Unéfini = 4
End Enum
Friend Enum ClosureConstants
    RightBackExtension = 0
    HiddenZipper = 1
    StraightZipper = 2
    CentreBackCoatZipper = 3
    LeftFrontExtension = 4
    CentreFrontSeamPocket = 5
End Enum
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
Friend Enum eSleeveSeam
    DiskSeam = 0
    Raglan = 1
    PrincessSeam = 2
    InSeam = 3
    Armscye = 4
End Enum
Friend Enum eSleeveHemShape
    Straight = 0
End Enum
Friend Enum eULengths
    Waist = 0
    BelowWaist = 1
    Thigh = 2
    Knee = 3
End Enum
Friend Enum eFitTypes
    BodyFit = 0
End Enum
Friend Enum eArmholeTypes
    Halter = 0
    StrapsSingle = 1
    Strapless = 2
End Enum
Friend Enum eUclosures
    NoClosure = 0
    Sewn = 1
    Tiers = 2
End Enum
Friend Enum eMainGarmentMenus
    SpecialEvent = 0
    Menswear = 1
    Swimwear = 2
    Wedding = 3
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
Friend Enum eSleeveStyles
    None = 0
    Palazzo = 1
    CasualPoncho = 2
    PeasantFullCap = 3
    DeepArmhole = 4
    Raglan = 5
    Kimono = 6
    CutOnCap = 7
    SlitCap = 8
    FitFlare = 9
    Peasant = 10
    FlaredGored = 11
    Ruffle = 12
    RuffledFlare = 13
    Flare = 14
    CaplessTunic = 15
    Apron = 16
    Bodysuit = 17
    ButterflyTop = 18
    Caplet = 19
    HammockApron = 20
    MeditationTunic = 21
    SwingTop = 22
    TankDress = 23
    ShortFlare = 24
End Enum
Friend Enum YokeStyles
    Straight = 0
    Sloped = 1
    Curved = 2
    AngledStraight = 3
End Enum
Friend Enum YokeTypes
    Armscye = 0
    Chest = 1
    Waistline = 2
    Princess = 3
    Free = 4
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
    WindsorNeckline = 0
    NewportNeckline = 1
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
    Straight = 0
    Curved = 1
    Front = 2
    Back = 3
End Enum
Friend Enum LeotardLegCutStyles
    HipCut = 0
    ThighCut = 1
    KneeCut = 2
    ThreeQuarterCut = 3
    CalfCut = 4
    AnkleCut = 5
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
    Straight = 0
    Soft = 1
    Full = 2
End Enum
Friend Enum CbBackStyles
    Straight = 0
    Shaped = 1
End Enum
Friend Enum PeplumStyles
    HalfCircle = 0
    Circular = 1
    Basque = 2
    BubblePeplum = 3
    HighLow = 4
    Bell = 5
    BellHigh = 6
    Flare = 7
    FlareHigh = 8
    PleatBack = 9
End Enum
Friend Enum ZipperTypes
    SeparatingZipper = 0
    RegularZipper = 1
End Enum
Friend Enum HemShapeStyles
    LeftClip = 0
    VeeFrontSlit = 1
    VeeBackSlit = 2
    SplitTear = 3
    TShaped = 4
    WaistlineStyle = 5
    ElbowShape = 6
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
    Half = 0
    Whole = 1
    Circular = 2
End Enum
Friend Enum WaistFits
    Fitted = 0
    Unfitted = 1
    SemiFitted = 2
End Enum
Friend Enum SkirtYokeStyles
    Straight = 0
    Godets = 1
    Sloped = 2
    HighLow = 3
    Circular = 4
    Curved = 5
    AngledStraight = 6
End Enum
Friend Enum WrapShapeStyles
    Straight = 0
    Shaped = 1
    Shaped1 = 2
    Shaped2 = 3
    Shaped3 = 4
    Shaped4 = 5
End Enum
Friend Enum WaishshapeStyles
    Straight = 0
    Angled = 1
    Curved = 2
End Enum
Friend Enum PantyStyles
    Briefs = 0
    Bloomer = 1
    Bikini = 2
    Camisole = 3
    Shorts = 4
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
Friend Enum ebtBodyTypes
    Vest = 0
    Shirt = 1
End Enum
Friend Enum GarmentCodes
    GarmentTypeDress = 0
    GarmentTypeSkirt = 1
End Enum
Friend Enum eGarmentFit
    BodyFit = 0
    LooseFit = 1
End Enum
Friend Enum eWaistType
    StraightSkirtWaist = 0
    ElasticWaist = 1
    DressCenterFrontDartHighWaist = 2
    DressCenterBackDartFacedWaist = 3
End Enum
Friend Enum eUpperTorsoLength
    ShortTorso = 0
End Enum
Friend Enum Notes
    HAlign = 0
End Enum
Friend Enum enumBack
    WideSinglePlacket = 0
    WideContained = 1
    MidButtons = 2
    Slit = 3
    Plain = 4
End Enum
Friend Enum enumCollars
    B = 0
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
Friend Enum ePantsHemline
    Facing = 0
    Applique = 1
    None = 0
End Enum
' udtStyle.ArmholeType as the drafts read it (DrawFrontArmhole, CalcArmhole, the sleeve caps, the shoulder
' length rule SetComboShoulderLength and the sleeve lists): 1 standard, 2 dropped (set-in) shoulder,
' 3 shirt, 4 sleeveless (cut in), 5 open (oversized), 6 raglan, 7 dolman, 8 kimono; the peasant's is
' a number of its own (the sleeve list's CutOnFlared). The values 005's copy of this enum takes.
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
Friend Enum eSweepType
    Flared = 2
    StairWalk = 3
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
' The Dresses' and Jumpsuits' bodice length buttons (optBodLength Tag): 0 No Waistline, 1 Waist Length,
' 4 Drop Waist (at the hip); 2 is the Midriff Waist, which drafts midriff pieces.
Friend Enum ePantsULength
    NoWaistLength = 0
    HipLength = 4
    WaistLength = 1
End Enum
' EnableWaistFitByStyle locks these styles' waist fit to a WaistFitBtns slot: optWaistFit2 "Unfitted"
' (Tag 2) for the straight ones, optWaistFit1 "Fitted" (Tag 1) for the closed-dart ones.
Friend Enum WaistFit
    Straight = 2
    ClosedDart = 1
End Enum
Friend Enum PieceType
    FRONT = 0
End Enum
Friend Enum PantsLegStyle
    SlimCut = 0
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
    Bound = 0
    SelfSeam = 1
    FrenchSeam = 2
    Taper = 3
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
    Photo1 = 0
    Photo2 = 1
    Photo3 = 2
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
Friend Enum eUpperClosure
    SINGLEBREASTED = 0
    BUTTONPLACKET = 1
    NO_CLOSURE = 2
    FRONT_ZIPPER = 3
    ROUND = 4
    T7 = 5
    T8 = 6
    T2 = 7
    T13 = 8
    T12 = 9
    T11 = 10
    T14 = 11
    T17 = 12
    FRONT_OPEN = 13
    WITH_LAPELS_ON_CLOSURE = 14
End Enum
Friend Enum eFrontNeckLine
    JEWEL = 0
    V = 1
    PLUNGE = 2
    T9 = 3
    T10 = 4
    T18 = 5
    T19 = 6
    T34 = 7
    T3 = 8
    T5 = 9
    T7 = 10
    T15 = 11
    T16 = 12
    T17 = 13
    T26 = 14
    T27 = 15
    T28 = 16
    T8 = 17
    T20 = 18
    T24 = 19
    T25 = 20
    T37 = 21
    T63 = 22
    T4 = 23
    T6 = 24
    T13 = 25
    T14 = 26
    T21 = 27
    T22 = 28
    T23 = 29
    T29 = 30
    T30 = 31
    T31 = 32
    T32 = 33
    T33 = 34
    T35 = 35
    T36 = 36
End Enum
Friend Enum eBackNeckline
    JEWEL = 0
    SCOOP = 1
    TALL_SQUARE = 2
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
Friend Enum eFrontDart
    BUST_CONE = 0
    NO_DART = 1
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
' SkirtFrontSeams' hem shapes (udtStyle.HemShape): shpCurved is the normal hemline, button 1, that takes
' the hem width as SkirtBackSeams' same lines (Case 1) and GetHemAllowance take it; no button is a
' stepped hem.
Friend Enum ShapeEnum
    shpCurved = 1
    shpSteps = 0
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
Friend Enum ModelTypes
    Dress = 0
    Skirt = 1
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
Friend Enum EnumWaistline
    FullElastic = 0
    Waistband = 1
    Curved = 2
    SideElastic = 3
    BackElastic = 4
    DrawString = 5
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
Friend Enum eUSkirtLength
    UMicro = 0
    UMini = 1
    [UShort] = 2
    UMidCalf = 3
End Enum

' enums the 013 code names as members of modStructures
Partial Module modStructures
Friend Enum GarmentTypes
    gtBlouse = 0
    gtDress = 1
    gtTeddy = 2
    gtSuit = 3
    U_FullJumpsuit = 4
    LOWERYOKE = 5
    Sleeve_Full = 6
    Sleeve_Three_Quarter = 7
    Dress = 8
    Leotard = 9
    Bodice = 10
    Jacket = 11
    Cloak = 12
    Bra = 13
    Bustier = 14
    Petticoat = 15
    BallGown = 16
    gtPantNormal = 17
    gtSource = 18
    gtNoSource = 19
    gtLining = 20
    Trouser = 21
    SkirtCWD = 22
    U_Overshirt = 23
    BellyDancer = 24
End Enum
Friend Enum eWaistFit
    Fit = 0
    NegEaseWaist = 1
    PerfectFitWaist = 2
    WithEaseWaist = 3
    Contoured = 4
    RelaxedBody = 2
    ContouredBody = 6
    ' eFitted/eUnfitted index WaistFitBtns: the designers' optWaistFit1 "Shaped" (Tag 1), optWaistFit2 "Unfitted" (Tag 2).
    eFitted = 1
    eUnfitted = 2
    NoFit = 9
    Semi = 10
    cnstWaistFitted = 11
End Enum
Friend Enum eYokeStyle
    eCurved = 1
    eStraight = 2
    eNone = 3
    cnstYokeCurved = 2
    cnstYokePointed = 1
    cnstYokeCut = 3
End Enum
Friend Enum ECategory
    cnstCategoryShorts = 0
End Enum
End Module

Module Modeling
    Friend Enum Enums
        Front_Darts = 0
        Waist_Fit = 1
        Hemline_Shape = 2
        Blousey = 3
        Etched_Waist = 4
        Flared = 5
    End Enum
End Module
Module StyleConstants
    Friend Enum GarmentTypeConstants
        Vest = 0
        Pants = 1
        Skirt = 2
        Pajamas = 3
    End Enum
    Friend Enum NeckLineType
        DeepVNeck = 0
        Square = 1
        DropShoulderBand = 2
        Boatneck = 3
        WrappedNeck = 4
        VNeck = 5
        BoxedSweetheart = 6
        ScoopNeck = 7
        CurvedVeeNeck = 8
        SweetheartNeck = 9
        SquareNeck = 10
        LapelNeck = 11
    End Enum
    Friend Enum YesNo
        Yes = 0
    End Enum
    Friend Enum BodySideConstants
        BSide = 0
        FSide = 1
    End Enum
End Module
Module CommonEnumerations
    ' The same numbers: the 23 collarless fronts are EnableCollectionsCollarsTab's 5, 7, 8 ... 54; the rest as 005's collar list reads them.
    Friend Enum FrontNecklines
        frLapel = 11
        frShawl = 12
        frStarNeck = 18
        frWingNeck = 3
        frHip = 9
        frCircleV = 5
        frCircleVR = 6
        frEyelet = 24
        frEyelet2 = 25
        frCorner = 29
        frCorner2 = 41
        frWave = 9
        frWave2 = 10
        frHeart = 13
        frNotched = 10
        frRounded = 15
        frSwoopNeck = 48
        frButtonShop = 49
        frVYoke = 18
        frDeepVYoke = 19
        frOK = 20
        frScalloped = 21
        frAsymmetric = 54
        frYoke = 8
        frCrosses = 13
        frBoatNeck = 14
        frCenterFront = 15
        frOpenBack = 17
        frOff = 5
        frFacing = 26
        frModestyPleats = 27
        frSquareNeck = 34
        frSquareYoke = 35
        frVoile = 38
        frPanel = 40
        frWrapped = 7
        frRidge = 44
        frStencil = 45
        frLargeV = 50
        frStraps = 51
        frKeyhole = 53
        frOpen = 1
        frCenterBack = 28
        frLeafYoke = 43
        frVSquare = 3
        frPennyround = 16
        frBateau = 2
        frBoat = 4
        frSquare = 6
        frV = 21
        frSweep = 30
    End Enum
    Friend Enum CollarStyles
        csNoCollar = 0
        csShawlLapel = 1
        csLapel = 2
        csShawlCollar = 3
    End Enum
    Friend Enum BackNecklines
        bnBowl = 6
        bnInsetCowl = 18
        bnSweetHeart = 28
        bnOpenBack = 31
        bnPeterPan = 5
        bnVee = 3
        bnButterfly = 33
        bnTrapezius = 34
        bnTwistOpen = 37
        bnButtonBack = 38
        bnBandedVee = 41
        bnBandedCowl = 42
        bnPointed = 43
        bnScoop = 2
        bnTieTop = 22
        bnTwistCollar = 23
        bnStrapless = 24
        bnYoke = 25
        bnSurplice = 7
        bnSharktooth = 27
        bnOffShoulder = 30
        bnOneShoulder = 36
        bnHalter = 14
    End Enum
    Friend Enum FrontClosures
        ufNone = 0
    End Enum
End Module
Module modEnumerations
    Friend Enum enumStyleNeckline
        UnderArmBust = 0
        Halter = 1
        HeartNeckline = 2
        VNeckHalter = 3
        Bateau_Boat = 4
        VW_NECKLINE = 5
        FacingPocket = 6
    End Enum
    Friend Enum enumStyleClosure
        BackZipper = 0
        BackButtons = 1
        FrontZipper = 2
        FrontButtons = 3
    End Enum
End Module
Friend NotInheritable Class modMuslinConstants
    ' The collections' reset (modResetCollections) sets these with the texts the classic reset (modEnableGarmentTypes_1)
    ' pairs with the same numbers: "Jewel", "Straight", "Facings Only" ... are button 1.
    Friend Enum eTrainStyle
        eNoTrain = 0
    End Enum
    Friend Enum eTrainHemline
        eStraight = 1
    End Enum
    Friend Enum eTrainWaist
        eFitted = 1
    End Enum
    Friend Enum ePantLegStyle
        eSlimCut = 1
    End Enum
    Friend Enum ePantHemline
        eNone = 0
    End Enum
    Friend Enum eCrotchCut
        eSlackCut = 1
    End Enum
    Friend Enum ePantDarts
        eDarts = 1
    End Enum
    Friend Enum eLPocket
        eNoPocket = 0
    End Enum
    Friend Enum ePocFlap
        eNoFlap = 0
    End Enum
    Friend Enum eSilhouette
        eClassic = 1
    End Enum
    Friend Enum eInsetPleats
        eFlared = 1
        eSidePanel = 1
    End Enum
    Friend Enum eYokeStyle
        eCurved = 2
        eStraight = 1
    End Enum
    Friend Enum ePanelStyle
        ePointed = 1
    End Enum
    Friend Enum eNeckline
        eJewel = 1
    End Enum
    ' The dart buttons' numbers: the back's 1 Shoulder and the front's 1 Side (2 is the French dart).
    Friend Enum eDarts
        eNoDart = 0
        eShoulderDart = 1
        eSideDart = 1
    End Enum
    Friend Enum eULength
        eNoWaistline = 0
    End Enum
    Friend Enum eUClosure
        eNoClosure = 0
    End Enum
    Friend Enum eBodiceClosure
        eBackZipper = 1
    End Enum
    Friend Enum eArmPieceType
        eArm = 0
    End Enum
    Friend Enum eNeckPieceType
        eNeck = 0
    End Enum
    Friend Enum eLegDarts
        eDarts = 1
    End Enum
    Friend Enum eWaistStyle
        eStraight = 1
    End Enum
    Friend Enum eUYoke
        eNoYoke = 0
    End Enum
    Friend Enum eLYoke
        eStraight = 0
    End Enum
    Friend Enum eYokeSeam
        eArmhole = 1
    End Enum
    Friend Enum eShawlType
        eStandard = 1
    End Enum
    Friend Enum eNotchType
        eStraight = 1
    End Enum
    Friend Enum eLapelStyle
        eTraditional = 1
    End Enum
    Friend Enum eLapelShape
        eStraight = 1
    End Enum
    Friend Enum eLining
        eFacings = 1
    End Enum
    Friend Enum eSleevePleat
        eVertical = 1
    End Enum
    Friend Enum eSleeveSeam
        eTapered = 1
    End Enum
    Friend Enum eRaglanStyle
        eOnePiece = 1
    End Enum
    Friend Enum eArmholeType
        eNoArmhole = 0
    End Enum
    Friend Enum eSkirtNumGores
        e6 = 1
    End Enum
    Friend Enum eSkirtTiers
        e3 = 1
    End Enum
    Friend Enum eStrapStyle
        eStraight = 1
    End Enum
    Friend Enum eCasingStyle
        eCasing = 0
    End Enum
    Friend Enum eWaistFit
        eUnfitted = 0
    End Enum
    Friend Enum eHemSweep
        eStraight = 1
    End Enum
    Friend Enum eHemShape
        eStraight = 1
    End Enum
    Friend Enum eHemlineTreatment
        eNoTreatment = 0
    End Enum
End Class
Module MeasurementModalFrame
    Friend Enum fMethod
        KimonoSleeves = 0
        JapaneseKimonoSleeves = 1
        DolmanSleeves = 2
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
    Friend Const iINNERDRESS As Integer = 8
    Friend Const CHILD As Integer = 2
    Friend Const iBABYBLANKETS As Integer = 9
    Friend Const iPATTCHART As Integer = 10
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
    Friend Const IHP As Integer = 20
    Friend Const ICO As Integer = 21
    Friend Const VELSANIA As Integer = 22
    Friend Const rVELSANIA As Integer = 23
End Module
Friend NotInheritable Class modEnumeratedTypes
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
End Class
Module Constants
    Friend Const SLACK As Integer = 24
    Friend Const WRAP_CLOSURE As Integer = 25
    Friend Const NO_CLOSURE As Integer = 0
    Friend Const BACK_ZIPPER As Integer = 26
    Friend Const ONE_DART As Integer = 27
    Friend Const STRAIGHT_LINE As Integer = 28
    Friend Const WAISTBAND As Integer = 1
    Friend Const SKORTS As Integer = 29
    Friend Const ELASTIC_CLOSURE As Integer = 30
    Friend Const ELASTIC_WAIST As Integer = 31
    Friend Const LOW_ELASTIC_WAIST As Integer = 32
    Friend Const NO_DART As Integer = 0
    Friend Const TWO_DARTS As Integer = 33
    Friend Const KICK_PLEAT As Integer = 34
    ' Waist fit 2 (Unfitted): the side waist drops from the arm depth, as "If udtStyle.WaistFit = 2 Then FSideWaist.X = FArmDepth.X".
    Friend Const STRAIGHT As Integer = 2
    Friend Const FRONT_ZIPPER As Integer = 3
    Friend Const SIDE_ZIPPER As Integer = 5
    Friend Const FULL_CIRCLE As Integer = 36
    Friend Const CAPRIS_SKIRT As Integer = 37
    Friend Const NO_POCKET As Integer = 0
    Friend Const SHIRT As Integer = 2
    Friend Const FITTED As Integer = 1
    Friend Const SKIRT As Integer = 8
    Friend Const YOKED_CONTROL As Integer = 38
    Friend Const YOKED_NOTCH_LINE As Integer = 39
    Friend Const YOKED_GATHERED As Integer = 40
    Friend Const YOKED_BOX_PLEATS As Integer = 41
    Friend Const YOKED_TROUSER_PLEATS As Integer = 42
    Friend Const YOKED_RUCHED As Integer = 43
    Friend Const YOKED_SLACK As Integer = 44
    Friend Const ONE_GORE As Integer = 45
    Friend Const TWO_GORES As Integer = 46
    Friend Const STRAIGHT_WRAP_SHAPE As Integer = 47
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

Module modVELROVEXConstants
    Friend Const CENTIMETERS As Integer = 1
    Friend Const INCHES As Integer = 0
    Friend Const TOP_FLAG As Integer = 48
    Friend Const gciGT_Tops As Integer = 2
    Friend Const gciGT_Infants As Integer = 10
    Friend Const gciGT_Toddlers As Integer = 11
    Friend Const gciGT_Master As Integer = 9
    Friend Const gciGT_Slopers As Integer = 1
    Friend Const gciIN As Integer = 0
    Friend Const gciGT_Dresses As Integer = 3
    Friend Const gciGT_Jackets As Integer = 4
    Friend Const gciGT_Jumpsuits As Integer = 5
    Friend Const gciGT_Pants As Integer = 6
    Friend Const gciGT_Skirts As Integer = 7
    Friend Const gciGT_Swimsuits As Integer = 8
    Friend Const gciCM As Integer = 1
    Friend Const QTR_INCH As Double = 0.25
    Friend Const EIGHTH_INCH As Double = 0.125
    Friend Const HALF_INCH As Double = 0.5
    Friend Const glLayer100 As Integer = 100
    Friend Const glLayer132 As Integer = 132
    Friend Const glLayer104 As Integer = 104
    Friend Const glLayer113 As Integer = 113
    Friend Const glLayer109 As Integer = 109
    Friend Const fPANTCUFF As Integer = 49
    Friend Const fCROPPEDPANT As Integer = 50
    Friend Const fSTRAIGHTLEG As Integer = 51
    Friend Const fFLAREDPANT As Integer = 52
    Friend Const fDROPPEDSEATPANT As Integer = 53
    Friend Const uLFront As Integer = 108
    Friend Const uLBack As Integer = 112
    Friend Const fCBSEAM As Integer = 54
    Friend Const fREGULARWAIST As Integer = 55
    Friend Const uFront As Integer = 100
    Friend Const fCFSEAM As Integer = 56
    Friend Const fCFZIPPERED As Integer = 57
    Friend Const fCFPLACKET As Integer = 58
    Friend Const fCFSLIT As Integer = 59
    Friend Const fCFPLACKET3 As Integer = 60
    Friend Const fPANTCROTCH As Integer = 61
    Friend Const fPANTWAIST As Integer = 62
    Friend Const uLSFront As Integer = 109
    Friend Const uLSBack As Integer = 113
    Friend Const uBack As Integer = 104
    Friend Const uSFront As Integer = 102
    Friend Const uSBack As Integer = 105
    Friend Const fELASTIC As Integer = 63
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
    Friend Const PLEAT_CENTER_LINETYPE As Integer = 64
    Friend Const DART_FIT As Integer = 65
    Friend Const NONE As Integer = 0
    Friend Const NONE_NUM As Integer = 0
    Friend Const ZIPPER_ETAVE As Integer = 66
    Friend Const LAYER_LFRONT As Integer = 108
    Friend Const PATTERN_FRONT_PIECE As Integer = 1
    Friend Const LAYER_UFRONT As Integer = 100
    Friend Const COMPONENT_BRIDAL As Integer = 68
    Friend Const LAYER_FACINGFRONT As Integer = 129
    Friend Const COMPONENT_CLASSIC As Integer = 1
    Friend Const COMPONENT_ALT_BRIDAL As Integer = 70
    ' GetLayer puts the pieces of this component on the lower (skirt) layers: the dress skirt tab's (giComponentFlag 5).
    Friend Const COMPONENT_SRI_LANKA As Integer = 5
    Friend Const PATTERN_BACK_PIECE As Integer = 2
    Friend Const PATTERN_FRONT_SIDE As Integer = 7
    Friend Const LAYER_USFRONT As Integer = 102
    Friend Const LAYER_FACINGSIDEFRONT As Integer = 177
    Friend Const LAYER_LSFRONT As Integer = 109
    Friend Const PATTERN_BACK_SIDE As Integer = 8
    Friend Const LAYER_USBACK As Integer = 105
    Friend Const LAYER_LSBACK As Integer = 113
    Friend Const PATTERN_FRONT_CENTER As Integer = 3
    Friend Const LAYER_UCFRONT As Integer = 101
    Friend Const LAYER_LCFRONT As Integer = 111
    Friend Const PATTERN_BACK_CENTER As Integer = 4
    Friend Const LAYER_UCBACK As Integer = 107
    Friend Const LAYER_LCBACK As Integer = 115
    Friend Const PATTERN_SIDE_SEAM_FRONT As Integer = 5
    Friend Const LAYER_LSSFRONT As Integer = 110
    Friend Const LAYER_USSFRONT As Integer = 103
    Friend Const PATTERN_SIDE_SEAM_BACK As Integer = 6
    Friend Const LAYER_LSSBACK As Integer = 114
    Friend Const LAYER_USSBACK As Integer = 106
    ' GetLayer's piece numbers after the eight body pieces: 013's code passes them as numbers too
    ' (GetLayer(..., 9) for the front yoke it seams on 131, 10 the back yoke (132), 11 and 12 the lower front and
    ' back yokes, 13 the front facing (129), 15 the back facing (139)); the side facings take 14 and 16.
    Friend Const PATTERN_YOKE_FRONT As Integer = 9
    Friend Const LAYER_YOKE_FRONT As Integer = 131
    Friend Const PATTERN_YOKE_BACK As Integer = 10
    Friend Const LAYER_YOKE_BACK As Integer = 132
    Friend Const PATTERN_YOKE_SIDE_FRONT As Integer = 11
    Friend Const LAYER_YOKE_SIDE_FRONT As Integer = 133
    Friend Const PATTERN_YOKE_SIDE_BACK As Integer = 12
    Friend Const LAYER_YOKE_SIDE_BACK As Integer = 134
    Friend Const PATTERN_FACING_FRONT As Integer = 13
    Friend Const PATTERN_FACING_BACK As Integer = 15
    Friend Const LAYER_FACINGBACK As Integer = 139
    Friend Const PATTERN_FACING_SIDE_FRONT As Integer = 14
    Friend Const PATTERN_FACING_SIDE_BACK As Integer = 16
    Friend Const LAYER_FACINGSIDEBACK As Integer = 178
    Friend Const STRAIGHT_DART As Integer = 87
    Friend Const FRONT_PIECE As Integer = 88
    Friend Const BACK_PIECE As Integer = 89
    Friend Const CURVED_DART As Integer = 90
    Friend Const TWO As Integer = 2
    Friend Const ONE As Integer = 1
    ' ChangeCameoLayers: the symbol kind (KIND_SYMBOL) and layer 14, where the blanket pass leaves the sew lines.
    Friend Const Symbols As Integer = 14
    Friend Const conSewLayer As Integer = 14
    Friend Const UL_HIGH_WAISTLINE As Integer = 93
    Friend Const UL_NATURAL_WAISTLINE As Integer = 94
    Friend Const UL_SMOCKED_WAISTLINE As Integer = 95
    Friend Const DART_ONE As Integer = 1
    Friend Const YOKE_SEAM As Integer = 97
    Friend Const ARMSCYE_YOKE_SEAM As Integer = 98
    Friend Const BASIC_HEM As Integer = 99
    Friend Const RUFFLE_HEM As Integer = 100
    Friend Const CF_SKIRT_OPENING As Integer = 101
    Friend Const NW_SEAM_SKIRT_STYLE As Integer = 102
    Friend Const STRAIGHT_SKIRT_WRAP_SHAPE As Integer = 1
    Friend Const BENT_SKIRT_WRAP As Integer = 104
    Friend Const FITTED_WAIST As Integer = 105
    Friend Const BASIC_SKIRT_STYLE As Integer = 106
    Friend Const WAISTED_BIAS_SKIRT_STYLE As Integer = 107
    Friend Const NARROW_HEM_SHAPE As Integer = 108
    Friend Const NO_DARTS As Integer = 0
    Friend Const HEMLINE_SWEEP_LEAST_FULL As Integer = 2
    Friend Const STRAIGHT_HEM_SHAPE As Integer = 1
    Friend Const BONED_SKIRT_STYLE As Integer = 111
    Friend Const PANNIER_SKIRT_STYLE As Integer = 112
    Friend Const CORSET_SKIRT_STYLE As Integer = 113
    ' Closure button slots: 013's own SetHemShapeOptions leaves front closures 1-3 for hem shape 6 (Rounded)
    ' and back closures 0-2 for hem shape 7 (V-Back), where 005's copy names THREE_PIECE and BUTTONS.
    Friend Const SINGLE_BREASTED_CLOSURE As Integer = 1
    Friend Const DOUBLE_BREASTED_CLOSURE As Integer = 2
    Friend Const THREE_PIECE_CLOSURE As Integer = 3
    Friend Const ZIPPER_CLOSURE As Integer = 1
    Friend Const BUTTONS_CLOSURE As Integer = 0
    Friend Const HEMLINE_SWEEP_SAME_AS_FRONT As Integer = 1
    Friend Const PLAIN_WAIST As Integer = 120
    Friend Const FACING_WAIST As Integer = 121
    Friend Const NO_WAIST As Integer = 0
    Friend Const STANDARD_ARMHOLE As Integer = 122
    Friend Const DELTOID_ARMHOLE As Integer = 123
    Friend Const NO_SLEEVE As Integer = 0
    Friend Const OFF_THE_SHOULDER_ARMHOLE As Integer = 124
    Friend Const BEADS_CLOSURE As Integer = 125
    Friend Const FACING_MIDRIFF As Integer = 126
    Friend Const no_collar As Integer = 0
    Friend Const accessories As Integer = 9
    Friend Const sloper As Integer = 1
    Friend Const blouse As Integer = 2
    Friend Const dress_body As Integer = 3
    Friend Const jacket As Integer = 4
    Friend Const jumpsuit As Integer = 5
    Friend Const FACING_COMPONENT As Integer = 127
    Friend Const pants As Integer = 6
    Friend Const swimwear As Integer = 12
    Friend Const vee_neck As Integer = 128
    Friend Const scoop_neck As Integer = 129
    Friend Const infants_ As Integer = 13
    Friend Const selvage As Integer = 130
    Friend Const toddlers As Integer = 14
    Friend Const Collar As Integer = 131
    Friend Const No_Seams As Integer = 132
    Friend Const PRINT_PATTERN As Integer = 133
    Friend Const SAI_ANSWER_YES As Integer = 134
    Friend Const SCALE_1_TO_1 As Integer = 135
    Friend Const bow_tie As Integer = 136
    Friend Const selvage1 As Integer = 137
    Friend Const TORSO_COMPONENT As Integer = 138
    Friend Const set_in As Integer = 139
    Friend Const kimono As Integer = 140
    Friend Const drop_shoulder As Integer = 141
    Friend Const cuffed_sleeve As Integer = 142
    Friend Const bishop As Integer = 143
    Friend Const LOWER_COMPONENT As Integer = 144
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
    Friend Const STR_A_LINE As String = "A Line"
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
    Friend Const mnuDress As Integer = 145
    Friend Const mnuSkirt As Integer = 146
    Friend Const LStyleBackMarkings As Integer = 147
    Friend Const LStyleFrontMarkings As Integer = 148
    Friend Const LStyleLeftFrontMarkings As Integer = 149
    Friend Const LStyleLeftBackMarkings As Integer = 150
    Friend Const taMarkings As Integer = 151
    Friend Const taFullWithCircBand As Integer = 152
    Friend Const taFullWithCircBand2 As Integer = 153
    Friend Const taFullWithDiffBand As Integer = 154
    Friend Const taFullWithinFitBand As Integer = 155
    Friend Const taCasing As Integer = 156
    Friend Const taCasingZip As Integer = 157
    Friend Const taBias As Integer = 158
    Friend Const taBiasZip As Integer = 159
    Friend Const taZipper As Integer = 160
    Friend Const ELASTICWAIST As Integer = 161
    Friend Const DRAWSTRING As Integer = 12
    Friend Const ELASTICDRAWSTRING As Integer = 162
    Friend Const ZERODART As Integer = 163
    Friend Const FACEDWAIST As Integer = 164
    Friend Const ONEDART As Integer = 165
    Friend Const TWODART As Integer = 166
    Friend Const THREEDART As Integer = 167
    Friend Const STRAIGHTSTYLE As Integer = 168
    Friend Const ZIPPERCLOSURE As Integer = 169
    Friend Const SHORTSGARMENT As Integer = 170
    Friend Const BOYFRIEND As Integer = 171
    Friend Const BELLBOTTOM As Integer = 172
    Friend Const STRAIGHTLEG As Integer = 173
    Friend Const JACKETGARMENT As Integer = 174
    Friend Const LENGTHWAIST As Integer = 175
    Friend Const LENGTHLEGREF As Integer = 176
    Friend Const cHSweepStraight As Integer = 177
    Friend Const cHSweepFlared As Integer = 178
    Friend Const cHTRibbing As Integer = 179
    Friend Const icOptionICAD As Integer = 0
    Friend Const cCSpecial As Integer = 180
    Friend Const cCShirt As Integer = 181
    Friend Const cCCollarStand As Integer = 182
    Friend Const cCKnitBand As Integer = 183
    Friend Const cCGathered As Integer = 184
    Friend Const cCTurtleNeck As Integer = 185
    Friend Const cCRibbingCollar As Integer = 186
    Friend Const cCRuffle As Integer = 187
    Friend Const cCFlounce As Integer = 188
    Friend Const cCFlat As Integer = 189
    Friend Const cCPeterPan As Integer = 190
    Friend Const cCSquare As Integer = 191
    Friend Const cCHood As Integer = 192
    Friend Const cCSailor As Integer = 193
    Friend Const cCNotched As Integer = 194
    Friend Const cCReverse As Integer = 195
    Friend Const cCNone As Integer = 196
    Friend Const cSBinding As Integer = 197
    Friend Const cSFitted As Integer = 198
    Friend Const cSPetal As Integer = 199
    Friend Const cSCap As Integer = 200
    Friend Const cSPuff As Integer = 201
    Friend Const cSOffsetCircle As Integer = 202
    Friend Const cSHalfCircle As Integer = 203
    Friend Const cSFitFlare As Integer = 204
    Friend Const cSOversized As Integer = 205
    Friend Const cSSet As Integer = 206
    Friend Const cSDolman As Integer = 207
    Friend Const cSRuffle As Integer = 208
    Friend Const cSPuffed As Integer = 209
    Friend Const cSBell As Integer = 210
    Friend Const cSRaglan As Integer = 211
    Friend Const cLPZip As Integer = 212
    Friend Const cLPWelt As Integer = 213
    Friend Const cLPSlash As Integer = 214
    Friend Const cLPInseam As Integer = 215
    Friend Const cLPHip As Integer = 216
    Friend Const cCuBinding As Integer = 217
    Friend Const cCuHem As Integer = 218
    Friend Const cCuFoldBack As Integer = 219
    Friend Const cCuBarrel As Integer = 220
    Friend Const cCuKnit As Integer = 221
    Friend Const cCuFlounce As Integer = 222
    Friend Const cCuHandkerchief As Integer = 223
    Friend Const cCuRibbing As Integer = 224
    Friend Const cCuMittens As Integer = 225
    Friend Const cCuRuffle As Integer = 226
    Friend Const cCuCuff As Integer = 227
    Friend Const cCuFrench As Integer = 228
    Friend Const nFLYFRONT As Integer = 229
    Friend Const nLFRONT As Integer = 108
    Friend Const nLBACK As Integer = 112
    Friend Const nYOKE As Integer = 132
    Friend Const nNOTCHED As Integer = 233
    Friend Const nNOTCH_JEANS_WC As Integer = 234
    Friend Const FBlock As Integer = 235
    Friend Const BBlock As Integer = 236
    Friend Const SetIn As Integer = 237
    Friend Const Halter As Integer = 3
    Friend Const Strapless As Integer = 238
    Friend Const Raglan As Integer = 239
    Friend Const DeepArmhole As Integer = 240
    Friend Const NarrowArmhole As Integer = 241
    Friend Const CutOnFlared As Integer = 242
    Friend Const ON_ As Integer = -1
    Friend Const THREE_QTR_LENGTH As Integer = 3
    Friend Const KNEE_LENGTH As Integer = 2
    Friend Const OFF_ As Integer = 0
    Friend Const PRINCESS As Integer = 8
    Friend Const ARMSCYE_PRINCESS As Integer = 9
    Friend Const NECKLINE_PRINCESS As Integer = 12
    Friend Const GORED As Integer = 250
    Friend Const BUTTONS As Integer = 251
    Friend Const BUTTON_SASH As Integer = 252
    Friend Const SNAPS As Integer = 253
    Friend Const DOUBLE_BREASTED As Integer = 2
    Friend Const LARGE_BUST As Integer = 254
    Friend Const HORIZONTAL_BUST As Integer = 255
    Friend Const HIGH_NECK_PLACKET As Integer = 256
    Friend Const HALTER_NECK_2 As Integer = 257
    Friend Const GATHERED As Integer = 258
    Friend Const FRENCH_DART As Integer = 2
    Friend Const NARROW_WAISTLINE As Integer = 260
    Friend Const PEGGED_AT_HEM As Integer = 261
    Friend Const VERTICAL_BUST As Integer = 4
    Friend Const ARMSCYE_DART As Integer = 5
    Friend Const NECKLINE_DART As Integer = 6
    Friend Const PLEATED_NECK As Integer = 265
    Friend Const SHIRRED_NECK As Integer = 266
    Friend Const CENTER_DART As Integer = 7
    Friend Const cNoTrain As Integer = 0
    ' 008's module numbers (modLFLConstants: udtGlobal.CameoModule), read by 008's frmHelp.
    Friend Const modPDSDesign As Integer = 1
    Friend Const modMadetoFit As Integer = 2
    Friend Const modGradingModifying As Integer = 3
    Friend Const modMarkerLayout As Integer = 10
    Friend Const modLinebyLine As Integer = 9
    Friend Const modClassDesign As Integer = 0
    ' Piece layers take the layer of the colour they are drawn and seamed with (AddSeams(<n>, col<piece>)):
    ' colUFront 100, colUCFront 101, colUSFront 102, colUSSFront 103, colUBack 104, colUSBack 105, colUSSBack 106,
    ' colUCBack 107, colLFront 108, colLSFront 109, colLSSFront 110, colLCFront 111, colLBack 112, colLSBack 113,
    ' colLSSBack 114, colLCBack 115, colUCollar 116, colSleeveShort 126, colSleeveShortBack 127, colYFront 131,
    ' colYBack 132, colYSFront 133, colYSBack 134, colStraps 143, colFBelt 144, colBPeplum 145, colBTrain 146.
    Friend Const LYATTNLINE As Integer = 116
    Friend Const LYATTNLines As Integer = 116
    Friend Const miFFacing As Integer = 13
    Friend Const miFFacingRight As Integer = 278
    Friend Const miBBInsert As Integer = 4
    Friend Const miUppCenterBack As Integer = 107
    Friend Const miFFInsert As Integer = 3
    Friend Const miUppCenterFront As Integer = 101
    Friend Const miSSInsert As Integer = 283
    Friend Const miUSFront As Integer = 7
    Friend Const miUppSideFront As Integer = 102
    ' ePMB05-08 are compared with giGarmentType (SetCollectionStyleOptions): the collections' garment types.
    Friend Const ePMB05 As Integer = 16
    Friend Const ePMB07 As Integer = 19
    Friend Const ePMB08 As Integer = 20
    Friend Const ePMB06 As Integer = 18
    Friend Const miFNArmscyeInt As Integer = 290
    Friend Const miFWrap As Integer = 291
    Friend Const miScoop As Integer = 292
    Friend Const miFUnderarmInt As Integer = 293
    Friend Const miMCollar As Integer = 294
    Friend Const miFV As Integer = 295
    Friend Const miFVGap As Integer = 296
    Friend Const miFVOverlap As Integer = 297
    Friend Const miBNArmscyeInt As Integer = 298
    Friend Const CUTON As Integer = 1
    Friend Const DRESS As Integer = 300
    Friend Const DROP As Integer = 301
    Friend Const PEPLUM As Integer = 302
    ' Waist fit 3, as 005's "If udtStyle.WaistFit = 3 Then   '//Sheath".
    Friend Const SHEATH As Integer = 3
    Friend Const BACK As Integer = 104
    Friend Const FISHTAILHEM As Integer = 8
    Friend Const LAYER2 As Integer = 2
    Friend Const MINI As Integer = 307
    Friend Const PLEATED As Integer = 308
    Friend Const LAYER8 As Integer = 8
    Friend Const CORSET As Integer = 310
    Friend Const LAYER7 As Integer = 7
    Friend Const LAYER1 As Integer = 1
    ' Body sides (enumSide): the collections' sheath skirts pair FRONTLEFT with BACKRIGHT as the classic ones pair 0 with 2.
    Friend Const FRONTLEFT As Integer = 0
    Friend Const BACKRIGHT As Integer = 2
    Friend Const FRONTRIGHT As Integer = 1
    Friend Const FLARE As Integer = 2
    Friend Const BOAT As Integer = 317
    Friend Const SkirtFoldover As Integer = 318
    Friend Const GRAIN As Integer = 0
    Friend Const US As Integer = 320
    Friend Const GATHERSAREA As Integer = 321
    ' The 1 of CbWaist = Depth + 1 - Cb / 2 (013's modColorBlocks, 004's and 005's same draft).
    Friend Const BACKLEVELADJUSTMENT As Integer = 1
    Friend Const SQUAREYOKE As Integer = 323
    Friend Const FULLSMALL As Integer = 1
    ' The garment's own component (giComponentFlag 1, under which the designers draft the pattern pieces): the deco kimono
    ' fronts (modDecoSheaths) set the flag back to BRA after their seams drafted as SKIRT.
    Friend Const BRA As Integer = 1
    Friend Const LEVEL As Integer = 326
    Friend Const MEDIUM As Integer = 327
    Friend Const NOTCHED As Integer = 5
    Friend Const MATCHED As Integer = 328
    Friend Const RIGHTSIDE As Integer = 2
    Friend Const NOHEMALLOWANCE As Integer = 1
    Friend Const FOURPLEATS As Integer = 331
    Friend Const GATHEREDINSET As Integer = 332
    Friend Const HALFSM As Integer = 333
    Friend Const NULLVALUE As Integer = -1
    Friend Const ID_BFGRAINLINE As Integer = 108
    Friend Const ID_BBGRAINLINE As Integer = 112
    Friend Const ID_BSFGRAINLINE As Integer = 109
    Friend Const ID_BSBGRAINLINE As Integer = 113
    Friend Const ID_BSSFGRAINLINE As Integer = 110
    Friend Const ID_UCFGRAINLINE As Integer = 101
    Friend Const ID_LCFGRAINLINE As Integer = 111
    Friend Const ID_BSSBGRAINLINE As Integer = 114
    Friend Const ID_UCBGRAINLINE As Integer = 107
    Friend Const ID_LCBGRAINLINE As Integer = 115
    Friend Const SWEEP_FLARED As Integer = 2
    Friend Const FIT_WAIST_EXACT As Integer = 346
    Friend Const LEFT_SIDE As Integer = 0
    Friend Const SLEEVE_MIDHAND As Integer = 348
    Friend Const SLEEVE_WRIST As Integer = 349
    Friend Const RIGHT_SIDE As Integer = 1
    ' Handle argument of SetLayer/SetColor: -1 sets the layer and colour new entities take.
    Friend Const CmOBJ_CurrentDrawing As Integer = -1
    Friend Const UNDERGARMENT As Integer = 352
    Friend Const CAD_DRAW_LAYER As Integer = -1
    Friend Const LAYER_UFSKIRT As Integer = 100
    Friend Const LINING As Integer = 354
    Friend Const LAYER_LFSKIRT As Integer = 108
    Friend Const LAYER_USBSKIRT As Integer = 105
    Friend Const LAYER_LSBSKIRT As Integer = 113
    Friend Const TRAINLENGTH_LONG As Integer = 355
    Friend Const LAYER_UBSKIRT As Integer = 104
    Friend Const LAYER_LBSKIRT As Integer = 112
    Friend Const LAYER_USFSKIRT As Integer = 102
    Friend Const WAIST_FIT_LINE As Integer = 356
    Friend Const SHORTENED_DART_POINT As Integer = 357
    Friend Const LAYER_USSBSKIRT As Integer = 106
    Friend Const WAIST_FIT_FITTED As Integer = 358
    Friend Const BODY_LEFT As Integer = 0
    Friend Const BODY_RIGHT As Integer = 1
    Friend Const SHORTENED_DART_HEIGHT As Integer = 359
    Friend Const ANGLED_DART As Integer = 360
    Friend Const LAYER_LSFSKIRT As Integer = 109
    Friend Const lFL As Integer = 108
    Friend Const lSFL As Integer = 109
    Friend Const lBL As Integer = 112
    Friend Const lCFL As Integer = 111
    Friend Const lCBL As Integer = 115
    Friend Const lSBL As Integer = 113
    Friend Const lUSSL As Integer = 106
    Friend Const lUS As Integer = 105
    Friend Const lU As Integer = 104
    Friend Const LBackLayer As Integer = 112
    Friend Const LFrontLayer As Integer = 108
    Friend Const UFrontLayer As Integer = 100
    Friend Const UBackLayer As Integer = 104
    Friend Const LSFrontLayer As Integer = 109
    Friend Const USFrontLayer As Integer = 102
    Friend Const LSBackLayer As Integer = 113
    Friend Const USBackLayer As Integer = 105
    Friend Const FRONT_SIDE As Integer = 0
    Friend Const BACK_SIDE As Integer = 0
    Friend Const LAYLSSBACK As Integer = 114
    Friend Const UFRONT_LAYER As Integer = 100
    Friend Const USFRONT_LAYER As Integer = 102
    Friend Const CAMEO_LAYER_SET_OBJECT As Integer = -1
    Friend Const UBACK_LAYER As Integer = 104
    Friend Const CAMEO_COLSET_OBJECT As Integer = -1
    Friend Const USBACK_LAYER As Integer = 105
    Friend Const WAIST_SLIP As Integer = 387
    Friend Const FIT_FITTED_SHAPED As Integer = 2
    Friend Const SBODICE_FRONT_LAYER As Integer = 103
    Friend Const SBODICE_BACK_LAYER As Integer = 106
    Friend Const lU104 As Integer = 104
    Friend Const lU100 As Integer = 100
    Friend Const lU131 As Integer = 131
    Friend Const lU132 As Integer = 132
    Friend Const lU108 As Integer = 108
    Friend Const lU144 As Integer = 144
    Friend Const lU145 As Integer = 145
    Friend Const USFLayer As Integer = 102
    Friend Const UFLayer As Integer = 100
    Friend Const UBLayer As Integer = 104
    Friend Const UTBLayer As Integer = 101
    Friend Const UBTBLayer As Integer = 107
    Friend Const giBACK_PC As Integer = 104
    Friend Const giFRONT_PC As Integer = 100
    Friend Const giUSBACK_PC As Integer = 105
    Friend Const giUSLEEVESHORTBACK_PC As Integer = 127
    Friend Const giUSLEEVESHORT_PC As Integer = 126
    Friend Const giUSFRONT_PC As Integer = 102
    Friend Const GT_3_SHEATH As Integer = 409
    Friend Const GT_BLOUSE As Integer = 410
    Friend Const FRONT As Integer = 100
    Friend Const TWFT_STRAIGHT As Integer = 2
    Friend Const ULT_SHORT_EMPIRE As Integer = 413
    Friend Const FDT_0 As Integer = 414
    ' The number-named constants take the number their name says.
    Friend Const cTHREE As Integer = 3
    Friend Const cZERO As Integer = 0
    Friend Const cFOUR As Integer = 4
    Friend Const cTWO_POINT_FIVE As Double = 2.5
    Friend Const cHALF As Double = 0.5
    Friend Const cEIGHTH_INCH As Double = 0.125
    Friend Const cTHREE_QUARTERS As Double = 0.75
    Friend Const cQUARTER_INCH As Double = 0.25
    ' giFBodySide as modSheathWaistDarts reads it: the right side at -x (side 0), the left at +x.
    Friend Const gcRightSide As Integer = 0
    Friend Const gcLeftSide As Integer = 1
    Friend Const gcFPleats As Integer = 425
    Friend Const gcPants As Integer = 426
    Friend Const gcFoot As Integer = 427
    Friend Const gcFWaistBand As Integer = 428
    Friend Const gcFWaistBandYoke As Integer = 429
    Friend Const gcFWaistContour As Integer = 430
    Friend Const gcDDress As Integer = 431
    Friend Const gcFDartGroove As Integer = 432
    Friend Const gcFDartGrooveBacked As Integer = 433
    Friend Const gcFDartContour As Integer = 434
    Friend Const gcFDartInseam As Integer = 435
    Friend Const gcCurveDart As Integer = 436
    Friend Const LegLayer As Integer = 102
    Friend Const gc4FTDarts As Integer = 438
    Friend Const gc5FTDarts As Integer = 439
    Friend Const gc6FTDarts As Integer = 440
    Friend Const gcSheath As Integer = 441
    Friend Const gcVJacket As Integer = 442
    Friend Const gcSkirt As Integer = 443
    Friend Const gcVSkirt As Integer = 444
    Friend Const gcBelt As Integer = 445
    Friend Const gcSkt As Integer = 446
    Friend Const gcSktBalance As Integer = 447
    Friend Const gcVPants As Integer = 448
    Friend Const gcSuit As Integer = 449
    Friend Const gcWaist As Integer = 450
    Friend Const gcHip As Integer = 451
    Friend Const gcLow As Integer = 452
    Friend Const gcDress As Integer = 453
    ' The sheath/blouse front SheathFrontWaistDarts restores (colUFront); modWaistCasings restores it
    ' with colLFront for the lower front (108).
    Friend Const FrontLayer As Integer = 100
    Friend Const gcCoat As Integer = 455
    Friend Const gcWklen As Integer = 456
    Friend Const gcFjkt As Integer = 457
    Friend Const gcTabletop As Integer = 458
    Friend Const gcSktPnt As Integer = 459
    Friend Const gcSktPnt7 As Integer = 460
    Friend Const giBASICSKIRT As Integer = 461
    Friend Const idRule100 As Integer = 100
    Friend Const idRule104 As Integer = 104
    Friend Const FrontSeamLayer As Integer = 1
    Friend Const SIDE_RIGHT As Integer = 1
    Friend Const SIDE_LEFT As Integer = 0
    Friend Const BackSeamLayer As Integer = 2
    Friend Const gbFitClose As Integer = 2
    Friend Const STYLE_KIMONO_BURRITO As Integer = 469
    Friend Const BACK_PLACKET_SLEEVE As Integer = 470
    ' Hem sweep 2 (Flared): the hem stands HemFlare out from the side hip.
    Friend Const gbSweepGreater As Integer = 2
    Friend Const SideSkirtLayer As Integer = 7
    Friend Const SKIRT_FRONT As Integer = 102
    Friend Const BackSkirtLayer As Integer = 8
    Friend Const SKIRT_BACK As Integer = 105
    Friend Const FrontYokeLayer As Integer = 9
    Friend Const GodetLayer As Integer = 5
    Friend Const FRONT_SIDE_UNDER As Integer = 103
    Friend Const FRONT_YOKE_RIGHT As Integer = 131
    Friend Const FRONT_YOKE_LEFT As Integer = 133
    Friend Const gbSewFDarts0 As Integer = 481
    Friend Const CENTERPLACKET As Integer = 482
    ' DrawTrain's train waist (the Train Waist buttons 1 Fitted, 2 Pleated, 3 Gathered) and train hem
    ' (the Train Hem buttons 1 Straight, 2 Oval, 3 Pointed; the angled hems end 8 up the side seam).
    Friend Const BodyStyle As Integer = 1
    Friend Const BoxPleatStyle As Integer = 2
    Friend Const GatherStyle As Integer = 3
    Friend Const TShape As Integer = 1
    Friend Const AShape As Integer = 2
    Friend Const AshapeDisplacement As Integer = 8
    Friend Const VShape As Integer = 3
    Friend Const SEWLAYER As Integer = 146
    Friend Const FITTEDYOKE As Integer = 491
    Friend Const glNullHandle As Integer = -1
    Friend Const FULLTIGHT As Integer = 493
    Friend Const INVISIBLE As Integer = 494
    Friend Const ZERO As Integer = 0
    Friend Const SHADINGLINE As Integer = 496
    Friend Const RULERLINE As Integer = 497
    Friend Const CUTTINGLINE As Integer = 498
    Friend Const YOKE As Integer = 499
    Friend Const AACUTTINGLINE As Integer = 500
    Friend Const gdPI As Integer = 501
    Friend Const BackLayer As Integer = 112
    Friend Const LSSFrontLayer As Integer = 110
    Friend Const LSSBackLayer As Integer = 114
    Friend Const StrapsLayer As Integer = 143
    Friend Const HEMLINE As Integer = -1
End Module

' udtStyle.LClosure / udtStyle.PantsHemline values modSlackStyles tests; a class, not a module, because
' the names would otherwise clash with the routines FlyFront and RolledCuff.
Friend NotInheritable Class SlackConstants
    Friend Const FLYFRONT As Integer = 9
    Friend Const ROLLEDCUFF As Integer = 2
End Class
