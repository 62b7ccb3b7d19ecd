' Declares the integer codes shared across the program for start actions, info frames, dialog
' options, drawing objects and line patterns, garment parts and styles, along with HTML divider
' strings. Each group is its own number space, and values restart in each group. The same number
' therefore means different things in different groups, and only the names tell them apart.
' Constants without an As clause take the type of their literal, Integer for whole numbers and
' Double for PI. Within a group most values are distinct, but a few share a number.
Option Explicit On

Module modConstants
    'IStart constants to start Wizards, specific actions (any app)
    Friend Const conPrintPatterns As Integer = 1
    Friend Const conSavePatterns As Integer = 2
    Friend Const conSaveSummary As Integer = 3
    Friend Const conPrintSummary As Integer = 4

    'Codes for info frames (summary, defaults, dimensions)
    Friend Const iSummary = 1
    Friend Const iDefaults = 2
    Friend Const iDimensions = 3
    'comm dialog box constants
    Friend Const msgFullScreen = 1
    Friend Const msgTouchMode = 2
    Friend Const msgSketches = 3
    Friend Const msgShowMe = 4
    'new line patterns

    Friend Const LineDotted = 9
    Friend Const LineDashed = 18
    Friend Const LineDotDash = 41
    Friend Const LineDashed3 = 26
    Friend Const LineSolidDashed = 13

    'Contants for Measurement Array Indices
    Friend Const XIndex0 = 0
    Friend Const XIndex1 = 1
    Friend Const XIndex2 = 2
    Friend Const XIndex3 = 3
    Friend Const XIndex4 = 4
    Friend Const XIndex5 = 5
    'Constants for Garment Types
    Friend Const gtSloper = 1
    Friend Const gtTop = 2
    Friend Const gtDress = 3
    Friend Const gtJacket = 4
    Friend Const gtJumpsuit = 5
    Friend Const gtPants = 6
    Friend Const gtSheath = 7
    Friend Const gtSkirt = 8
    Friend Const gtAccessories = 9
    Friend Const gtFoundation = 10
    Friend Const gtActivewear = 11
    Friend Const gtSwimwear = 12
    Friend Const gtInfants = 13
    Friend Const gtHistoric = 14
    Friend Const gtCollections = 15
    'Constants for File Types
    Friend Const FG8      As Integer = 0
	Friend Const VELROVEX8     As Integer = 1
	Friend Const VELSANIA8     As Integer = 2
	Friend Const CYVERA8     As Integer = 3
	Friend Const BLB8     As Integer = 4
	Friend Const FENTEVEX8     As Integer = 5
    'Constants for Remember commbox
    Friend Const remCheckUpdates = 1
    Friend Const remBackUp = 2
    Friend Const remTakeMeas = 3
    Friend Const remSeams = 4
    Friend Const remPrintMarks = 5
    Friend Const remPrintPDF = 6
    'Constants for Stretch Settings
    Friend Const stNoStretch = 0
    Friend Const stWoven = 1
    Friend Const stStable = 2
    Friend Const stModerate = 3
    Friend Const stStretchy = 4
    Friend Const stSuper = 5
    Friend Const stTwoWay = 6
    Friend Const stFourWay = 7
    Friend Const stRib = 8
    'Constants for ShowWindow Command
    Friend Const sw_Minimized = 1
    Friend Const sw_Normal = 0
    Friend Const sw_Maximized = 2
    Friend Const SW_SHOWDEFAULT = 10
    'numeric Constants
    Friend Const PI = 3.14159265358979
    Friend Const Epsilon = 0.005
    'API MsgBox Constants
    Friend Const MsgBoxOk = 1
    Friend Const MsgBoxYesNo = 2
    Friend Const MsgBoxYesNoCancel = 3

    ''' <summary>
    ''' Dialog result codes. MsgNo is 1 and MsgYes is 2, the reverse of the order in the button set
    ''' names, so results should be compared by name rather than by an assumed order.
    ''' </summary>
    Friend Const MsgOk = 0
    Friend Const MsgYes = 2
    Friend Const MsgNo = 1
    Friend Const MsgCancel = 3
    'LibCD Constants for Object Types
    Friend Const objArcs = 8
    Friend Const objCircles = 3
    Friend Const objCurve = 102
    Friend Const objLines = 1
    Friend Const objPoints = 2
    Friend Const objRectangles = 4
    Friend Const objText = 7
    Friend Const objSymbols = 14
    Friend Const objSpecs = 103
    'Constants for Figure types
    Friend Const figWomen = 0
    Friend Const figMen = 1
    Friend Const figChildren = 2
    'Constants for measurement variables
    Friend Const mChest = 1
    Friend Const mCb = 2
    Friend Const mBWidth = 3
    Friend Const mBSlope = 4
    Friend Const mNeck = 5
    Friend Const mWaist = 6
    Friend Const mHip = 7
    Friend Const mCrotchLength = 8
    Friend Const mShWrist = 9
    Friend Const mBicep = 10
    Friend Const mHeight = 11
    Friend Const mBustDepth = 12
    Friend Const mBustPt = 13
    Friend Const mBraBust = 14
    Friend Const mBraBustPt = 15
    Friend Const mBustMound = 16
    Friend Const mBustCurve = 17
    Friend Const mBustRadius = 18
    Friend Const mBraSize = 19
    Friend Const mSeated = 20
    Friend Const mAge = 21

    ''' <summary>
    ''' These four names all equal 100, outside the 1 to 21 run, so a test against any one of them
    ''' also matches the other three.
    ''' </summary>
    Friend Const mCf = 100
    Friend Const mFWidth = 100
    Friend Const mFSlope = 100
    Friend Const mWeight = 100

    'constants for PDS settings forms
    Friend Const TORSOFLAG = 1
    Friend Const COLLARFLAG = 2
    Friend Const SLEEVEFLAG = 3
    Friend Const POCKETFLAG = 4
    Friend Const LOWERFLAG = 5
    Friend Const DEFAULTSFLAG = 6

    'Constants for Lower Section
    'cut Constants
    Friend Const SlackCut = 1
    Friend Const TrousersCut = 2
    Friend Const JeansCut = 3
    Friend Const CulotteCut = 4
    'waist Constants
    Friend Const NoWaistline = 0
    Friend Const WaistLength = 1
    Friend Const MidriffLength = 2
    Friend Const EmpireLength = 3
    Friend Const DropLength = 4
    Friend Const StraightRaised = 5
    'Constants for Upper Dart Types
    Friend Const USideWaistDart = 1
    Friend Const UFrenchDart = 2
    Friend Const UWaistDart = 3
    Friend Const UShoulderDart = 4
    Friend Const UArmscyeDart = 5
    Friend Const UNecklineDart = 6
    Friend Const UCenterDart = 7
    Friend Const UShoulderPrincess = 8
    Friend Const UArmPrincess = 9
    Friend Const UPanelStyleline = 10
    Friend Const UGathers = 11
    Friend Const UNeckPrincess = 12
    Friend Const UPrincessPanel = 13
    Friend Const UAsymmetric = 14
    Friend Const UIntersecting = 15
    'Constants for Bust Styles
    Friend Const BNoDart = 0
    Friend Const BShoulderDart = 1
    Friend Const BNeckDart = 2
    Friend Const BArmscyeDart = 3
    Friend Const BCenterDart = 4
    Friend Const BShoulderPrincess = 5
    Friend Const BArmPrincess = 6
    Friend Const BNeckPrincess = 7
    Friend Const BPrincessPanel = 8
    Friend Const BArmscyeUnsewn = 9
    'Constants for Arm Styles
    Friend Const ClassicArm = 1
    Friend Const CasualArm = 2
    Friend Const TShirtArm = 3
    Friend Const SleevelessArm = 4
    Friend Const StraightArm = 5
    Friend Const RaglanArm = 6
    Friend Const DolmanArm = 7
    Friend Const KimonoArm = 8
    Friend Const PeasantArm = 9
    Friend Const NoClosure = 0
    Friend Const SingleBreasted = 1
    Friend Const DoubleBreasted = 2
    Friend Const FrontZipper = 3
    Friend Const BackZipper = 4
    Friend Const SideZipper = 5
    Friend Const BackButton = 6
    Friend Const HiddenPlacket = 7
    Friend Const ButtonPlacket = 8
    Friend Const ZipperFly = 9
    Friend Const ButtonFly = 10
    Friend Const VeeFront = 10
    Friend Const Diagonal = 11
    Friend Const Surplice = 12
    Friend Const WrapClosure = 13
    'Constants for Neck Styles
    Friend Const JewelNeck = 1
    Friend Const ScoopNeck = 2
    Friend Const VNeck = 3
    Friend Const BoatNeck = 4
    Friend Const SweetheartNeck = 5
    Friend Const SquareNeck = 6
    Friend Const FunnelNeck = 7
    Friend Const DrapedNeck = 8
    Friend Const TriangleNeck = 9
    Friend Const KeyholeNeck = 10
    Friend Const LapelNeck = 11
    Friend Const ShawlNeck = 12
    Friend Const SurpliceNeck = 13
    Friend Const BandNeck = 14
    Friend Const BuiltUpNeck = 15
    Friend Const CurvedVeeNeck = 16
    Friend Const VeeBoatNeck = 17
    Friend Const DiamondNeck = 18
    Friend Const HorseshoeNeck = 19
    Friend Const CowlNeck = 20
    Friend Const PleatedCowlNeck = 21
    Friend Const StraightNeck = 22
    Friend Const SabrinaNeck = 23
    Friend Const PleatedNeck = 24
    Friend Const ShirredNeck = 25
    Friend Const SteppedNeck = 26
    Friend Const TajNeck = 27
    Friend Const JeweledVeeNeck = 28
    Friend Const VeeFrontNeck = 29
    Friend Const DiagonalNeck = 30
    Friend Const CrewNeck = 33
    Friend Const VictorianNeck = 31
    Friend Const AsianNeck = 32
    'Constants for Back Neck Styles
    Friend Const BJewelNeck = 1
    Friend Const BScoopNeck = 2
    Friend Const BVNeck = 3
    Friend Const BBoatNeck = 4
    Friend Const BCurvedVeeNeck = 5
    Friend Const BSquareNeck = 6
    Friend Const BDiamondNeck = 7
    Friend Const BCowlNeck = 8
    Friend Const BPleatedCowlNeck = 9
    Friend Const BFunnelNeck = 10
    Friend Const BBuiltUpNeck = 11
    Friend Const BVictorianNeck = 12
    Friend Const BSabrinaNeck = 13
    Friend Const BKeyHoleNeck = 14
    Friend Const RacerBack = 15
    Friend Const BStraightNeck = 16
    'Constants for Sleeve Types
    Friend Const ArmFacing = 1
    Friend Const SetInSlv = 2
    Friend Const DartedCapSlv = 3
    Friend Const PetalSlv = 4
    Friend Const BellSlv = 5
    Friend Const SplitSlv = 6
    Friend Const CapSlv = 7
    Friend Const PuffSlv = 8
    Friend Const DartedSplitSlv = 9
    Friend Const CowlSlv = 10
    Friend Const PleatedSlv = 11
    Friend Const CircularSlv = 12
    Friend Const OffsetCircleSlv = 13
    Friend Const JulietSlv = 14
    Friend Const ShirredSlv = 15
    Friend Const TwoPieceSlv = 16
    Friend Const OverarmSeamSlv = 17
    Friend Const LegOMuttonSlv = 18
    Friend Const LanternSlv = 19
    Friend Const OversizedSlv = 20
    Friend Const RaglanSlv = 21
    'Constants for Arm types
    Friend Const DolmanSlv = 22
    Friend Const KimonoSlv = 23
    Friend Const PeasantSlv = 24
    Friend Const RuffleSlv = 25
    Friend Const BishopSlv = 26
    Friend Const CutOnCapSlv = 27
    Friend Const HalfCircleSlv = 28
    Friend Const FlangeSlv = 29
    Friend Const FitFlareSlv = 30
    Friend Const ShortCapSlv = 31
    Friend Const TwoPcCurvedSlv = 32
    Friend Const ThreePcCurvedSlv = 33
    Friend Const FlaredGoredSlv = 34
    Friend Const JulietPointedSlv = 35
    Friend Const SlitSlv = 36
    Friend Const ShortFlangeSlv = 37
    'Constants for Cuffs
    Friend Const BarrelCuffs = 1
    Friend Const FrenchCuffs = 2
    Friend Const KnitCuffs = 3
    Friend Const WesternCuffs = 4
    Friend Const FlounceCuffs = 5
    Friend Const OffsetFlounceCuffs = 6
    Friend Const RollUpCuffs = 7
    Friend Const RibCuffs = 8
    Friend Const WingCuffs = 9
    Friend Const HandkerchiefCuffs = 10
    Friend Const StandOutCuffs = 11
    Friend Const AngledCuffs = 12
    Friend Const TabCuffs = 13
    Friend Const MockFrenchCuffs = 14
    Friend Const PetalCuffs = 15
    Friend Const RuffleCuffs = 16
    Friend Const TieCuffs = 17
    Friend Const PleatedCuffs = 18
    Friend Const ShirtCuffs = 19
    'Constants for Collar Types
    Friend Const ConvertibleCol = 1
    Friend Const ShirtCol = 2
    Friend Const DressShirtCol = 3
    Friend Const MandarinCol = 4
    Friend Const BandCol = 5
    Friend Const NehruCol = 6
    Friend Const WingTipCol = 7
    Friend Const KnitBandCol = 8
    Friend Const TurtleNeckCol = 9
    Friend Const TieCol = 10
    Friend Const TabCol = 11
    Friend Const RuffleCol = 12
    Friend Const FlatCol = 13
    Friend Const PeterPanCol = 14
    Friend Const SquareCol = 15
    Friend Const FittedHoodCol = 16
    Friend Const DrapedHoodCol = 17
    Friend Const VNeckCol = 18
    Friend Const SailorCol = 19
    Friend Const SailorInsetCol = 20
    Friend Const ItalianCol = 21
    Friend Const FlounceCol = 22
    Friend Const BellCol = 23
    Friend Const ScoopNeckCol = 24
    Friend Const SquareNeckCol = 25
    Friend Const NotchedCol = 26
    Friend Const ShawlCol = 27
    Friend Const RevereCol = 28
    Friend Const RibbingCol = 29
    Friend Const DartedCol = 30
    Friend Const InsetCowlCol = 31
    Friend Const WrappedTieCol = 32
    Friend Const DrapedCol = 33
    Friend Const BoatNeckCol = 34
    Friend Const GatheredCol = 35
    Friend Const StandFallCol = 36
    Friend Const SportCol = 37
    Friend Const PleatedDrapeCol = 39
    Friend Const FlaredCol = 38
    Friend Const OffShoulderCol = 40
    'Constants for Hoods
    Friend Const Collarless = 0
    'Constants for Pants Fit
    Friend Const SlimCut = 1
    Friend Const TaperedCut = 2
    Friend Const FlaredCut = 3
    Friend Const StraightCut = 4
    Friend Const BootCut = 5
    'Constants for Waist Fit Types
    Friend Const Waistband = 1
    Friend Const WaistFacing = 2
    Friend Const WaistElastic = 3
    Friend Const WaistElasticBack = 4
    Friend Const WaistHighWaist = 5
    Friend Const WaistContoured = 6
    Friend Const WaistElasticFront = 7
    Friend Const WaistDartsElastic = 8
    Friend Const WaistYoked = 9
    Friend Const WaistCurved = 10
    Friend Const WaistFacedElastic = 11
    'constants for child waists
    Friend Const WaistFitted = 1
    Friend Const WaistSemiFitted = 2
    Friend Const WaistUnfitted = 3

    'Bra Constants
    Friend Const braMinimizer = 0
    Friend Const braFlat = 1
    Friend Const braOval = 2
    Friend Const braRound = 3
    Friend Const braRoundest = 4
    'constants for addins
    Friend Const modBasePatterns = 1
    Friend Const modTags = 2
    Friend Const modRules = 3
    Friend Const modNested = 4
    Friend Const modClients = 5
    Friend Const modLayouts = 6
    Friend Const modTechDrawing = 7
    'zipper positions
    Friend Const ZipTypeCentered = 0
    Friend Const ZipTypeLapped = 1
    Friend Const ZipTypeInvisible = 2
    Friend Const ZipTypeSeparating = 3
    Friend Const ZipTypeExposed = 4

    ''' <summary>
    ''' Divider markup strings, each a div with a CSS class and a run of equals signs. They are
    ''' Friend fields rather than constants, so any code in the assembly can reassign them. The gold
    ''' dividers use the orange class.
    ''' </summary>
    Friend gsBlueDivider As String = "<div class=""style-blue-dashed"">==================================================</div>"
    Friend gsGreenDivider As String = "<div class=""style-green-dashed"">==================================================</div>"
    Friend gsRedDivider As String = "<div class=""style-red-dashed"">==================================================</div>"
    Friend gsGoldDivider As String = "<div class=""style-orange-dashed"">==================================================</div>"
    Friend gsGrayDivider As String = "<div class=""style-dk-gray-dashed"">==================================================</div>"
    ''' <summary>
    ''' Shorter versions of the same five dividers, with the same class names.
    ''' </summary>
    Friend gsBlueDividerSM As String = "<div class=""style-blue-dashed"">===================================</div>"
    Friend gsGreenDividerSM As String = "<div class=""style-green-dashed"">===================================</div>"
    Friend gsRedDividerSM As String = "<div class=""style-red-dashed"">===================================</div>"
    Friend gsGoldDividerSM As String = "<div class=""style-orange-dashed"">===================================</div>"
    Friend gsGrayDividerSM As String = "<div class=""style-dk-gray-dashed"">===================================</div>"

    ''' <summary>
    ''' An even shorter blue divider.
    ''' </summary>
    Friend gsBlueDividerMeas As String = "<div class=""style-blue-dashed"">=====================</div>"

End Module
