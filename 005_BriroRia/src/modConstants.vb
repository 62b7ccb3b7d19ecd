''' <summary>
''' Defines the shared vocabulary of the program: Integer codes for garment types, body
''' measurements, design options and screen choices, plus a few HTML snippets for dividers and
''' coloured stars. Because it is a Module, every member is shared and reachable without
''' qualification from any code in the same assembly, and Friend keeps all of it inside that
''' assembly. The codes are plain Integers rather than Enum members, so the compiler will not stop a
''' value from one group being passed where another group is expected. Many groups reuse the same
''' small numbers, and many placeholders share 100 or 50, so a value only means something together
''' with the group it was read for. The string fields are the only members that can change at run
''' time; nothing here depends on call order.
''' </summary>
Module modConstants
    ' line type of pleat centre lines (DrawPleatCenter): 1, the dashed type the sloper overlay uses
    Friend Const ltPleatCenter As Integer = 1

    ' --------- Currently Used Global Constants --------------------
    Friend gsBlueDivider As String = "<div class=""style-blue-dashed"">==================================================</div>"
    Friend gsGreenDivider As String = "<div class=""style-green-dashed"">==================================================</div>"
    Friend gsRedDivider As String = "<div class=""style-red-dashed"">==================================================</div>"
    ''' <summary>
    ''' The gold divider uses the style-orange-dashed class, and gsOrangeStar further down uses
    ''' orange-star. Gold appears only in the field name, so a stylesheet edit must target the
    ''' orange class name.
    ''' </summary>
    Friend gsGoldDivider As String = "<div class=""style-orange-dashed"">==================================================</div>"
    ''' <summary>
    ''' The gray divider uses the style-dk-gray-dashed class, while gsGrayStar uses gray-star. The
    ''' two gray snippets do not follow one naming pattern, so restyling gray means changing both
    ''' classes.
    ''' </summary>
    Friend gsGrayDivider As String = "<div class=""style-dk-gray-dashed"">==================================================</div>"

    ''' <summary>
    ''' The SM dividers reuse the same five CSS classes as the full-width set, and only the run of
    ''' equals signs is shorter. A class change in the stylesheet therefore reaches both sizes
    ''' together.
    ''' </summary>
    Friend gsBlueDividerSM As String = "<div class=""style-blue-dashed"">========================================</div>"
    Friend gsGreenDividerSM As String = "<div class=""style-green-dashed"">========================================</div>"
    Friend gsRedDividerSM As String = "<div class=""style-red-dashed"">========================================</div>"
    Friend gsGoldDividerSM As String = "<div class=""style-orange-dashed"">========================================</div>"
    Friend gsGrayDividerSM As String = "<div class=""style-dk-gray-dashed"">========================================</div>"

    ''' <summary>
    ''' The measurement divider exists only in blue and carries the shortest run of equals signs of
    ''' the three blue dividers.
    ''' </summary>
    Friend gsBlueDividerMeas As String = "<div class=""style-blue-dashed"">===================</div>"
    ''' <summary>
    ''' Each star wraps a single asterisk in an inline span rather than a div, so it can sit inside
    ''' a line of text beside a label without breaking it. The star classes, such as blue-star, are
    ''' a separate set from the divider classes.
    ''' </summary>
    Friend gsBlueStar As String = "<span class=""blue-star"">*</span>"
    Friend gsRedStar As String = "<span class=""red-star"">*</span>"
    Friend gsGreenStar As String = "<span class=""green-star"">*</span>"
    Friend gsOrangeStar As String = "<span class=""orange-star"">*</span>"
    Friend gsGrayStar As String = "<span class=""gray-star"">*</span>"

    ''' <summary>
    ''' Three consecutive codes, 1 to 3, distinct only within this group.
    ''' </summary>
    Friend Const iSummary As Integer = 1
    Friend Const iDefaults As Integer = 2
    Friend Const iDimensions As Integer = 3

    ''' <summary>
    ''' Five consecutive codes, 1 to 5, so a range test of 1 To 5 matches exactly these five names.
    ''' </summary>
    Friend Const VELROVEX8 As Integer = 1
    Friend Const VELSANIA8 As Integer = 2
    Friend Const CYVERA8 As Integer = 3
    Friend Const BLB8 As Integer = 4
    Friend Const FENTEVEX8 As Integer = 5

    'Torso Types
    Friend Const gtPMB05 As Integer = 16
    ''' <summary>
    ''' The torso-type codes run 16, then 18 to 22; 17 is not used. All of them lie above 14, the
    ''' highest value in the garment-type group that follows, so the two groups never share a
    ''' number.
    ''' </summary>
    Friend Const gtPMB06 As Integer = 18
    Friend Const gtPMB07 As Integer = 19
    Friend Const gtPMB08 As Integer = 20
    Friend Const gtPMB09 As Integer = 21
    Friend Const gtPMB10 As Integer = 22

    'Remaining to be strucuted
    Friend Const gtSloper As Integer = 1
    ''' <summary>
    ''' Garment types run 1 to 14 without gaps, so a loop from gtSloper to gtToddlers visits each of
    ''' them once.
    ''' </summary>
    Friend Const gtTop As Integer = 2
    Friend Const gtDress As Integer = 3
    Friend Const gtJacket As Integer = 4
    Friend Const gtJumpsuit As Integer = 5
    Friend Const gtPants As Integer = 6
    Friend Const gtSheath As Integer = 7
    Friend Const gtSkirt As Integer = 8
    Friend Const gtAccessories As Integer = 9
    Friend Const gtFoundation As Integer = 10
    Friend Const gtActivewear As Integer = 11
    Friend Const gtSwimwear As Integer = 12
    Friend Const gtInfants As Integer = 13
    Friend Const gtToddlers As Integer = 14

    ''' <summary>
    ''' gtHistoric and gtCollections are both 100. Any equality test against one is true for the
    ''' other, and in a Select Case with each in its own Case clause only the first clause is ever
    ''' reached for 100.
    ''' </summary>
    Friend Const gtHistoric As Integer = 100
    Friend Const gtCollections As Integer = 100

    ''' <summary>
    ''' Seven consecutive codes, 1 to 7.
    ''' </summary>
    Friend Const remCheckUpdates As Integer = 1
    Friend Const remBackUp As Integer = 2
    Friend Const remTakeMeas As Integer = 3
    Friend Const remSeams As Integer = 4
    Friend Const remPrintMarks As Integer = 5
    Friend Const remPrintPDF As Integer = 6
    Friend Const remSetFitDefaults As Integer = 7

    ''' <summary>
    ''' Four consecutive codes, 1 to 4.
    ''' </summary>
    Friend Const msgFullScreen As Integer = 1
    Friend Const msgTouchMode As Integer = 2
    Friend Const msgSketches As Integer = 3
    Friend Const msgShowMe As Integer = 4

    ''' <summary>
    ''' Five consecutive codes, 1 to 5.
    ''' </summary>
    Friend Const smWelcome As Integer = 1
    Friend Const smTechSupport As Integer = 2
    Friend Const smMeasure As Integer = 3
    Friend Const smMeasSupport As Integer = 4
    Friend Const smTroubleshooting As Integer = 5

    ''' <summary>
    ''' These line-style codes are neither consecutive nor in numeric order (9, 18, 41, 26, 13), so
    ''' they cannot be walked with a loop or range test and must be named one by one. None of them
    ''' equals 1, the value of ltPleatCenter.
    ''' </summary>
    Friend Const LineDotted As Integer = 9
    Friend Const LineDashed As Integer = 18
    Friend Const LineDotDash As Integer = 41
    Friend Const LineDashed3 As Integer = 26
    Friend Const LineSolidDashed As Integer = 13

    Friend Const welMeasure As Integer = 1
    Friend Const welSE As Integer = 2
    Friend Const welOpenEdit As Integer = 3
    Friend Const welWildStyles As Integer = 4
    Friend Const welPE As Integer = 5
    Friend Const welYC As Integer = 6

    ''' <summary>
    ''' A zero-based pair: an Integer that was never assigned reads 0 in VB and so means
    ''' BodySideLeft. bodRight below has the same value, 1, as BodySideRight.
    ''' </summary>
    Friend Const BodySideLeft As Integer = 0
    Friend Const BodySideRight As Integer = 1

    ''' <summary>
    ''' Four consecutive codes, 1 to 4.
    ''' </summary>
    Friend Const conPrintPatterns As Integer = 1
    Friend Const conSavePatterns As Integer = 2
    Friend Const conSaveSummary As Integer = 3
    Friend Const conPrintSummary As Integer = 4

    ''' <summary>
    ''' The stretch codes run 0 to 8 without gaps. Because 0 is stNoStretch, an Integer field that
    ''' was never set reads as no stretch rather than as an invalid code.
    ''' </summary>
    Friend Const stNoStretch As Integer = 0
    Friend Const stWoven As Integer = 1
    Friend Const stStable As Integer = 2
    Friend Const stModerate As Integer = 3
    Friend Const stStretchy As Integer = 4
    Friend Const stSuper As Integer = 5
    Friend Const stTwoWay As Integer = 6
    Friend Const stFourWay As Integer = 7
    Friend Const stRib As Integer = 8

    ''' <summary>
    ''' Front is 1 and back is 2, the same numbers that patFront and patBack use further down.
    ''' </summary>
    Friend Const giFront As Integer = 1
    Friend Const giBack As Integer = 2

    Friend Const bodRight As Integer = 1

    ''' <summary>
    ''' These hold Normal 0, Minimized 1 and Maximized 2, which are numerically equal to the Normal,
    ''' Minimized and Maximized members of the framework's FormWindowState, although they are listed
    ''' in a different order.
    ''' </summary>
    Friend Const sw_Minimized As Integer = 1
    Friend Const sw_Normal As Integer = 0
    Friend Const sw_Maximized As Integer = 2

    'ShowWindowAsync Comands
    Friend Const SW_SHOWDEFAULT As Integer = 10

    ''' <summary>
    ''' The literal carries 15 significant digits and differs from Math.PI by less than 1e-14.
    ''' Results computed with one and compared against results computed with the other can disagree
    ''' in the last digits.
    ''' </summary>
    Friend Const PI As Double = 3.14159265358979
    ''' <summary>
    ''' A Double tolerance of 0.005. As a Const it is substituted directly at each place it is used.
    ''' </summary>
    Friend Const Epsilon As Double = 0.005

    'MsgBox Constants
    Friend Const MsgBoxOk As Integer = 1
    ''' <summary>
    ''' The button-set codes run 1 to 3 and are independent of the answer codes that follow, where 1
    ''' means No.
    ''' </summary>
    Friend Const MsgBoxYesNo As Integer = 2
    Friend Const MsgBoxYesNoCancel As Integer = 3

    ''' <summary>
    ''' The answer codes put No (1) below Yes (2), and Ok is 0. They are not the values of the
    ''' framework's MsgBoxResult, where Ok is 1, Cancel 2, Yes 6 and No 7, so a result returned by
    ''' MsgBox cannot be compared against these directly.
    ''' </summary>
    Friend Const MsgOk As Integer = 0
    Friend Const MsgYes As Integer = 2
    Friend Const MsgNo As Integer = 1
    Friend Const MsgCancel As Integer = 3

    ''' <summary>
    ''' The drawing-object codes are sparse (1, 2, 3, 4, 7, 8, 14, 102, 103) and listed out of
    ''' numeric order. A range test cannot stand in for naming each kind.
    ''' </summary>
    Friend Const objArcs As Integer = 8
    Friend Const objCircles As Integer = 3
    Friend Const objCurve As Integer = 102
    Friend Const objLines As Integer = 1
    Friend Const objPoints As Integer = 2
    Friend Const objRectangles As Integer = 4
    Friend Const objText As Integer = 7
    Friend Const objSymbols As Integer = 14
    Friend Const objSpecs As Integer = 103

    ''' <summary>
    ''' Each XIndexN equals N, so XIndex3 is simply 3; the names only label positions from 0 through
    ''' 5.
    ''' </summary>
    Friend Const XIndex0 As Integer = 0
    Friend Const XIndex1 As Integer = 1
    Friend Const XIndex2 As Integer = 2
    Friend Const XIndex3 As Integer = 3
    Friend Const XIndex4 As Integer = 4
    Friend Const XIndex5 As Integer = 5

    ''' <summary>
    ''' Zero-based: an unassigned Integer reads 0 and so means figWomen.
    ''' </summary>
    Friend Const figWomen As Integer = 0
    Friend Const figMen As Integer = 1
    Friend Const figChildren As Integer = 2

    ''' <summary>
    ''' The measurement codes run 1 to 21 without gaps. The calculated codes below sit at 100,
    ''' outside this range.
    ''' </summary>
    Friend Const mChest As Integer = 1
    Friend Const mCb As Integer = 2
    Friend Const mBWidth As Integer = 3
    Friend Const mBSlope As Integer = 4
    Friend Const mNeck As Integer = 5
    Friend Const mWaist As Integer = 6
    Friend Const mHip As Integer = 7
    Friend Const mCrotchLength As Integer = 8
    Friend Const mShWrist As Integer = 9
    Friend Const mBicep As Integer = 10
    Friend Const mHeight As Integer = 11
    Friend Const mBustDepth As Integer = 12
    Friend Const mBustPt As Integer = 13
    Friend Const mBraBust As Integer = 14
    Friend Const mBraBustPt As Integer = 15
    Friend Const mBustMound As Integer = 16
    Friend Const mBustCurve As Integer = 17
    Friend Const mBustRadius As Integer = 18
    Friend Const mBraSize As Integer = 19
    Friend Const mSeated As Integer = 20
    Friend Const mAge As Integer = 21

    'Girth values take into account backing tissue - should not be added to chart as they need to be calculated values.
    Friend Const mCf As Integer = 100 'Not in girth chart - Calculated -- needs to account for back tissue
    Friend Const mFWidth As Integer = 100 'Not in girth chart - calculated -- needs to account for front tissue
    Friend Const mFSlope As Integer = 100 'Not in girth chart - Calculated - needs to 90 - Bslope 

    ''' <summary>
    ''' mWeight is 100 like the three calculated codes above it, although it is not under their
    ''' comment. A lookup by code therefore cannot tell weight from those three, and all four lie
    ''' outside the 1 to 21 run.
    ''' </summary>
    Friend Const mWeight As Integer = 100

    ''' <summary>
    ''' Seven consecutive codes, 1 to 7.
    ''' </summary>
    Friend Const modBasePatterns As Integer = 1
    Friend Const modTags As Integer = 2
    Friend Const modRules As Integer = 3
    Friend Const modNested As Integer = 4
    Friend Const modClients As Integer = 5
    Friend Const modLayouts As Integer = 6
    Friend Const modTechDrawing As Integer = 7


    ''' <summary>
    ''' Despite the FLAG suffix these are consecutive integers, not powers of two, so they cannot be
    ''' combined with Or. For example, TORSOFLAG Or COLLARFLAG is 1 Or 2, which gives 3, the same
    ''' value as SLEEVEFLAG.
    ''' </summary>
    Friend Const TORSOFLAG As Integer = 1
    Friend Const COLLARFLAG As Integer = 2
    Friend Const SLEEVEFLAG As Integer = 3
    Friend Const POCKETFLAG As Integer = 4
    Friend Const LOWERFLAG As Integer = 5
    Friend Const DEFAULTSFLAG As Integer = 6
    Friend Const YOKEFLAG As Integer = 7

    ''' <summary>
    ''' Three consecutive codes, 1 to 3.
    ''' </summary>
    Friend Const SlackCut As Integer = 1
    Friend Const TrousersCut As Integer = 2
    Friend Const JeansCut As Integer = 3

    ''' <summary>
    ''' DressLength is 0, the same as NoWaistline, so the two are indistinguishable by value.
    ''' TopLength, at 5, continues after DropLength's 4.
    ''' </summary>
    Friend Const NoWaistline As Integer = 0
    Friend Const WaistLength As Integer = 1
    Friend Const MidriffLength As Integer = 2
    Friend Const EmpireLength As Integer = 3
    Friend Const DropLength As Integer = 4
    Friend Const DressLength As Integer = 0
    Friend Const TopLength As Integer = 5

    ''' <summary>
    ''' The front dart codes (U prefix) and back dart codes (B prefix) both start at 0 for no dart
    ''' and both use 1 and 2 for shoulder and armhole princess lines. The number alone does not say
    ''' which side it belongs to, so callers must know whether they hold a front or a back value.
    ''' </summary>
    Friend Const FNoDart As Integer = 0
    Friend Const UShoulderPrincess As Integer = 1
    Friend Const UArmPrincess As Integer = 2
    Friend Const UNecklineDart As Integer = 3
    Friend Const UCenterDart As Integer = 4
    Friend Const BNoDart As Integer = 0
    Friend Const BShoulderPrincess As Integer = 1
    Friend Const BArmPrincess As Integer = 2
    ''' <summary>
    ''' BActionPleat is 3, the same as UNecklineDart in the front group, so 3 means a neckline dart
    ''' only when read as a front code.
    ''' </summary>
    Friend Const BActionPleat As Integer = 3

    ''' <summary>
    ''' Nine consecutive arm styles, 1 to 9.
    ''' </summary>
    Friend Const ClassicArm As Integer = 1
    Friend Const CasualArm As Integer = 2
    Friend Const TShirtArm As Integer = 3
    Friend Const SleevelessArm As Integer = 4
    Friend Const StraightArm As Integer = 5
    Friend Const RaglanArm As Integer = 6
    Friend Const DolmanArm As Integer = 7
    Friend Const KimonoArm As Integer = 8
    Friend Const PeasantArm As Integer = 9

    ''' <summary>
    ''' Front closures run 0 to 17 without gaps. 0 is NoClosure, so an unset Integer reads as no
    ''' closure.
    ''' </summary>
    Friend Const NoClosure As Integer = 0
    Friend Const SingleBreasted As Integer = 1
    Friend Const DoubleBreasted As Integer = 2
    Friend Const FrontZipper As Integer = 3
    Friend Const LBackZipper As Integer = 4
    Friend Const SideZipper As Integer = 5
    Friend Const LBackButton As Integer = 6
    Friend Const HiddenPlacket As Integer = 7
    Friend Const ButtonPlacket As Integer = 8
    Friend Const ZipperFly As Integer = 9
    Friend Const ButtonFly As Integer = 10
    Friend Const VeeFront As Integer = 11
    Friend Const DiagonalClosure As Integer = 12
    Friend Const SurpliceClosure As Integer = 13
    Friend Const BandClosure As Integer = 14
    Friend Const SideButton As Integer = 15
    Friend Const SideGusset As Integer = 16
    Friend Const FrontOpening As Integer = 17


    ''' <summary>
    ''' Back closures run 1 to 6, with BackButton (6) following BackOpening (5). BackHooks is 100
    ''' and sits outside that run even though it is listed between them.
    ''' </summary>
    Friend Const BBackZipper As Integer = 1
    Friend Const BGusset As Integer = 2
    Friend Const BPlacket As Integer = 3
    Friend Const BOverlap As Integer = 4
    Friend Const BackOpening As Integer = 5
    Friend Const BackHooks As Integer = 100
    Friend Const BackButton As Integer = 6

    ''' <summary>
    ''' The front necklines run 1 to 30, skip 31 and resume at 32. The block further down continues
    ''' the same numbering from 38, while CurvedShelleyNeck is set apart at 100.
    ''' </summary>
    Friend Const JewelNeck As Integer = 1
    Friend Const ScoopNeck As Integer = 2
    Friend Const VNeck As Integer = 3
    Friend Const BoatNeck As Integer = 4
    Friend Const SweetheartNeck As Integer = 5
    Friend Const SquareNeck As Integer = 6
    Friend Const FunnelNeck As Integer = 7
    Friend Const DrapedNeck As Integer = 8
    Friend Const TriangleNeck As Integer = 9
    Friend Const KeyholeNeck As Integer = 10
    Friend Const LapelNeck As Integer = 11
    Friend Const ShawlNeck As Integer = 12
    Friend Const SurpliceNeck As Integer = 13
    Friend Const BandNeck As Integer = 14
    Friend Const BuiltUpNeck As Integer = 15
    Friend Const CurvedVeeNeck As Integer = 16
    Friend Const VeeBoatNeck As Integer = 17
    Friend Const DiamondNeck As Integer = 18
    Friend Const HorseshoeNeck As Integer = 19
    Friend Const CowlNeck As Integer = 20
    Friend Const CrewNeck As Integer = 21
    Friend Const StraightNeck As Integer = 22
    Friend Const SabrinaNeck As Integer = 23
    Friend Const PleatedNeck As Integer = 24
    Friend Const ShirredNeck As Integer = 25
    Friend Const SteppedNeck As Integer = 26
    Friend Const TajNeck As Integer = 27
    Friend Const JeweledVeeNeck As Integer = 28
    Friend Const VeeFrontNeck As Integer = 29
    Friend Const DiagonalNeck As Integer = 30
    Friend Const VictorianNeck As Integer = 32
    Friend Const AsianNeck As Integer = 33
    Friend Const ShelleyNeck As Integer = 34
    Friend Const SallyNeck As Integer = 35
    Friend Const GatheredNeck As Integer = 36
    Friend Const TunicNeck As Integer = 37
    Friend Const CurvedShelleyNeck As Integer = 100


    ''' <summary>
    ''' Back necklines use their own numbering starting at 1, so BJewelNeck and JewelNeck are both 1
    ''' and the group a value was read for decides its meaning.
    ''' </summary>
    Friend Const BJewelNeck As Integer = 1
    Friend Const BScoopNeck As Integer = 2
    Friend Const BVNeck As Integer = 3
    Friend Const BBoatNeck As Integer = 4
    Friend Const BCurvedVeeNeck As Integer = 5
    Friend Const BSquareNeck As Integer = 6
    Friend Const BDiamondNeck As Integer = 7
    Friend Const BCowlNeck As Integer = 8
    Friend Const BPleatedCowlNeck As Integer = 9
    Friend Const BFunnelNeck As Integer = 10
    Friend Const BBuiltUpNeck As Integer = 11
    Friend Const BVictorianNeck As Integer = 12
    Friend Const BSabrinaNeck As Integer = 13
    Friend Const BKeyHoleNeck As Integer = 14
    Friend Const RacerBack As Integer = 15
    Friend Const BStraightNeck As Integer = 16
    Friend Const BCrewNeck As Integer = 17
    Friend Const BTunicNeck As Integer = 18

    ''' <summary>
    ''' Sleeve styles run 1 to 35, then 40 to 48 below; 36 to 39 are not used.
    ''' </summary>
    Friend Const FacingSlv As Integer = 1
    Friend Const SetInSlv As Integer = 2
    Friend Const DartedCapSlv As Integer = 3
    Friend Const PetalSlv As Integer = 4
    Friend Const BellSlv As Integer = 5
    Friend Const SplitSlv As Integer = 6
    Friend Const CapSlv As Integer = 7
    Friend Const PuffSlv As Integer = 8
    Friend Const DartedSplitSlv As Integer = 9
    Friend Const CowlSlv As Integer = 10
    Friend Const PleatedSlv As Integer = 11
    Friend Const BishopSlv As Integer = 12
    Friend Const OffsetCircleSlv As Integer = 13
    Friend Const JulietSlv As Integer = 14
    Friend Const BindingSlv As Integer = 15
    Friend Const CutOnCapSlv As Integer = 16
    Friend Const OverarmSeamSlv As Integer = 17
    Friend Const LegOMuttonSlv As Integer = 18
    Friend Const LanternSlv As Integer = 19
    Friend Const CutOnFlaredSlv As Integer = 20
    Friend Const ShortCapSlv As Integer = 21
    Friend Const SlitSlv As Integer = 22
    Friend Const RuchedSlv As Integer = 23
    Friend Const FitFlareSlv As Integer = 24
    Friend Const RuffleSlv As Integer = 25
    Friend Const FlaredGoredSlv As Integer = 26
    Friend Const ShortFlangeSlv As Integer = 27
    Friend Const HalfCircleSlv As Integer = 28
    Friend Const FlangeSlv As Integer = 29
    Friend Const RaglanSlv As Integer = 30
    Friend Const DolmanSlv As Integer = 31
    Friend Const KimonoSlv As Integer = 32
    Friend Const PeasantSlv As Integer = 33
    Friend Const PuffedCapSlv As Integer = 34
    Friend Const CenterPlacketSlv As Integer = 35

    Friend Const TwoPieceSlv As Integer = 40
    Friend Const OversizedSlv As Integer = 41
    Friend Const TwoPcCurvedSlv As Integer = 42
    Friend Const ThreePcCurvedSlv As Integer = 43
    Friend Const JulietPointedSlv As Integer = 44
    Friend Const ShirredSlv As Integer = 45
    Friend Const CrescentSlv As Integer = 46
    Friend Const CapeletSlv As Integer = 47
    Friend Const MockTwoPcSlv As Integer = 48


    ''' <summary>
    ''' All seven of these sleeves share 100, so any test against one of them also matches the
    ''' others.
    ''' </summary>
    Friend Const OffShoulderSlv As Integer = 100
    Friend Const DrapedSlv As Integer = 100
    Friend Const FullOffShoulderSlv As Integer = 100
    Friend Const CapeSlv As Integer = 100
    Friend Const ShapedTwoPcSlv As Integer = 100
    Friend Const CaftanSlv As Integer = 100
    Friend Const CircularSlv As Integer = 100

    ''' <summary>
    ''' The cuff codes run 1 to 25. BindingCuffs (22) is listed before FacingCuffs (21), so the
    ''' listing order is not the numeric order.
    ''' </summary>
    Friend Const BarrelCuffs As Integer = 1
    Friend Const FrenchCuffs As Integer = 2
    Friend Const BandCuffs As Integer = 3
    Friend Const WesternCuffs As Integer = 4
    Friend Const FlounceCuffs As Integer = 5
    Friend Const OffsetFlounceCuffs As Integer = 6
    Friend Const RollUpCuffs As Integer = 7
    Friend Const RibCuffs As Integer = 8
    Friend Const WingCuffs As Integer = 9
    Friend Const HandkerchiefCuffs As Integer = 10
    Friend Const StandOutCuffs As Integer = 11
    Friend Const AngledCuffs As Integer = 12
    Friend Const TabCuffs As Integer = 13
    Friend Const MockFrenchCuffs As Integer = 14
    Friend Const PetalCuffs As Integer = 15
    Friend Const RuffleCuffs As Integer = 16
    Friend Const TieCuffs As Integer = 17
    Friend Const PleatedCuffs As Integer = 18
    Friend Const ShirtCuffs As Integer = 19
    Friend Const MittenCuffs As Integer = 20
    Friend Const BindingCuffs As Integer = 22
    Friend Const FacingCuffs As Integer = 21
    Friend Const FoldBackCuffs As Integer = 23
    Friend Const FacedZipperCuffs As Integer = 24
    Friend Const CasingCuffs As Integer = 25

    ''' <summary>
    ''' Collars run 0 to 63, and Collarless 0 is the default of an unset Integer. DressShirtCol (42)
    ''' is listed after CutOnBandCol (48) and fills the gap between 41 and 43.
    ''' </summary>
    Friend Const Collarless As Integer = 0
    Friend Const ConvertibleCol As Integer = 1
    Friend Const ShirtCol As Integer = 2
    Friend Const CrossoverCol As Integer = 3
    Friend Const MandarinCol As Integer = 4
    Friend Const BandCol As Integer = 5
    Friend Const NehruCol As Integer = 6
    Friend Const WingTipCol As Integer = 7
    Friend Const KnitBandCol As Integer = 8
    Friend Const TurtleNeckCol As Integer = 9
    Friend Const BowTieCol As Integer = 10
    Friend Const TabCol As Integer = 11
    Friend Const RuffleCol As Integer = 12
    Friend Const FlatCol As Integer = 13
    Friend Const PeterPanCol As Integer = 14
    Friend Const SquareCol As Integer = 15
    Friend Const FittedHoodCol As Integer = 16
    Friend Const LooseHoodCol As Integer = 17
    Friend Const VNeckCol As Integer = 18
    Friend Const SailorCol As Integer = 19
    Friend Const SailorInsetCol As Integer = 20
    Friend Const ItalianCol As Integer = 21
    Friend Const FlounceCol As Integer = 22
    Friend Const VeeRibbingCol As Integer = 23
    Friend Const ScoopNeckCol As Integer = 24
    Friend Const SquareNeckCol As Integer = 25
    Friend Const NotchedCol As Integer = 26
    Friend Const ShawlCol As Integer = 27
    Friend Const RevereCol As Integer = 28
    Friend Const RibbingCol As Integer = 29
    Friend Const DartedCol As Integer = 30
    Friend Const InsetCowlCol As Integer = 31
    Friend Const WrappedTieCol As Integer = 32
    Friend Const DrapedCol As Integer = 33
    Friend Const BoatNeckCol As Integer = 34
    Friend Const GatheredCol As Integer = 35
    Friend Const StandFallCol As Integer = 36
    Friend Const SportCol As Integer = 37
    Friend Const BindingCol As Integer = 38
    Friend Const SportHoodCol As Integer = 39
    Friend Const HenleyCol As Integer = 40
    Friend Const MockTurtleneckCol As Integer = 41
    Friend Const PleatedCol As Integer = 43
    Friend Const VeeNotchedCol As Integer = 44
    Friend Const VeeStarCol As Integer = 45
    Friend Const VeeWingCol As Integer = 46
    Friend Const VeeCloverCol As Integer = 47
    Friend Const CutOnBandCol As Integer = 48
    Friend Const DressShirtCol As Integer = 42
    Friend Const OffShoulderCol As Integer = 49
    Friend Const CowlCol As Integer = 50
    Friend Const ShapedHoodCol As Integer = 51
    Friend Const CapeCol As Integer = 52
    Friend Const BerthaCol As Integer = 53
    Friend Const SideDrapeCol As Integer = 54
    Friend Const WrappedConvertibleCol As Integer = 55
    Friend Const WrappedVeeCol As Integer = 56
    Friend Const WrappedFlatCol As Integer = 57
    Friend Const FlatJabotCol As Integer = 58
    Friend Const VeeJabotCol As Integer = 59
    Friend Const VeeTieCol As Integer = 60
    Friend Const FlatTieCol As Integer = 61
    Friend Const ShoulderTiesCol As Integer = 62
    Friend Const BackTieCol As Integer = 63

    ''' <summary>
    ''' SquaredLapel (3) is listed before PeakedLapel (2); the values, not the listing order, decide
    ''' any comparison.
    ''' </summary>
    Friend Const TraditionalLapel As Integer = 1
    Friend Const SquaredLapel As Integer = 3
    Friend Const PeakedLapel As Integer = 2

    ''' <summary>
    ''' Notch shapes use 1 and 2; the shawl-notch codes below reuse 1 to 3 with their own meanings.
    ''' </summary>
    Friend Const StraightNotch As Integer = 1
    Friend Const CloverNotch As Integer = 2

    Friend Const ShawlVNotch As Integer = 1
    Friend Const ShawlSquareNotch As Integer = 2
    Friend Const ShawlRoundNotch As Integer = 3

    ''' <summary>
    ''' The leg cuts run 1 to 4, and BootCut continues the same run at 5.
    ''' </summary>
    Friend Const SlimCut As Integer = 1
    Friend Const TaperedCut As Integer = 2
    Friend Const FlaredCut As Integer = 3
    Friend Const StraightCut As Integer = 4


    Friend Const BootCut As Integer = 5

    ''' <summary>
    ''' Twelve consecutive waist finishes, 1 to 12. WaistCurved and WaistPlacketTie further down
    ''' take 10 and 15.
    ''' </summary>
    Friend Const Waistband As Integer = 1
    Friend Const WaistFacing As Integer = 2
    Friend Const WaistCasing As Integer = 3
    Friend Const WaistElasticBack As Integer = 4
    Friend Const WaistHighWaist As Integer = 5
    Friend Const WaistContoured As Integer = 6
    Friend Const WaistElasticFront As Integer = 7
    Friend Const WaistDartsElastic As Integer = 8
    Friend Const WaistYoked As Integer = 9
    Friend Const WaistDrawstring As Integer = 10
    Friend Const WaistFacedElastic As Integer = 11
    Friend Const WaistRibbing As Integer = 12

    ''' <summary>
    ''' Three consecutive fit codes, 1 to 3.
    ''' </summary>
    Friend Const WaistFitted As Integer = 1
    Friend Const WaistSemiFitted As Integer = 2
    Friend Const WaistUnFitted As Integer = 3

    ''' <summary>
    ''' HemFlared and HemTapered equal HemShirtTail (2) and HemVFront (3), so a hem value of 2 or 3
    ''' means different things depending on which set the caller reads it as. HemGores and
    ''' HemElastic further down continue this group at 11 and 12.
    ''' </summary>
    Friend Const HemFlared As Integer = 2
    Friend Const HemTapered As Integer = 3
    Friend Const HemStraight As Integer = 1
    Friend Const HemShirtTail As Integer = 2
    Friend Const HemVFront As Integer = 3
    Friend Const HemWeskit As Integer = 4
    Friend Const HemVSide As Integer = 5
    Friend Const HemRoundFront As Integer = 6
    Friend Const HemVBack As Integer = 7
    Friend Const HemVFrontBack As Integer = 8
    Friend Const HemHighLow As Integer = 9

    ''' <summary>
    ''' Fourteen consecutive pant-hem codes, 1 to 14.
    ''' </summary>
    Friend Const PantHemStirrups As Integer = 1
    Friend Const PantHemBand As Integer = 2
    Friend Const PantHemGodets As Integer = 3
    Friend Const PantHemFlounce As Integer = 4
    Friend Const PantHemCuffs As Integer = 5
    Friend Const PantHemRuffles As Integer = 6
    Friend Const PantHemScallops As Integer = 7
    Friend Const PantHemPoints As Integer = 8
    Friend Const PantHemHandkerchief As Integer = 9
    Friend Const PantHemRibbing As Integer = 10
    Friend Const PantHemPleats As Integer = 11
    Friend Const PantHemFooties As Integer = 12
    Friend Const PantHemCurved As Integer = 13
    Friend Const PantHemCasing As Integer = 14

    ''' <summary>
    ''' The pocket codes cover 1 to 10, but Scoop (7) is listed before Western (6) and Jeans (9)
    ''' before Slash (8).
    ''' </summary>
    Friend Const pktZipPouch As Integer = 1
    Friend Const pktWelt As Integer = 2
    Friend Const pktInseam As Integer = 3
    Friend Const pktControl As Integer = 4
    Friend Const pktTrouser As Integer = 5
    Friend Const pktScoop As Integer = 7
    Friend Const pktWestern As Integer = 6
    Friend Const pktJeans As Integer = 9
    Friend Const pktSlash As Integer = 8
    Friend Const pktFrontHip As Integer = 10

    ''' <summary>
    ''' Yoke seam placements run 1 to 5, and the yoke styles that follow run 1 to 4.
    ''' </summary>
    Friend Const YokeSeamArmscye As Integer = 1
    Friend Const YokeSeamShoulder As Integer = 2
    Friend Const YokeSeamChest As Integer = 3
    Friend Const YokeSeamNeck As Integer = 4
    Friend Const YokeSeamTuxedo As Integer = 5

    Friend Const YokeStyleStraight As Integer = 1
    Friend Const YokeStyleCurved As Integer = 2
    Friend Const YokeStyleVee As Integer = 3
    Friend Const YokeStyleTieFront As Integer = 4

    ''' <summary>
    ''' Skirt hems run 0 to 10, and 0 is SkirtHemNone, the value an unset Integer holds.
    ''' </summary>
    Friend Const SkirtHemNone As Integer = 0
    Friend Const SkirtHemRuffles As Integer = 1
    Friend Const SkirtHemFlounce As Integer = 2
    Friend Const SkirtHemGraduated As Integer = 3
    Friend Const SkirtHemScallops As Integer = 4
    Friend Const SkirtHemPoints As Integer = 5
    Friend Const SkirtHemGodets As Integer = 6
    Friend Const SkirtHemHandkerchief As Integer = 7
    Friend Const SkirtHemRibbing As Integer = 8
    Friend Const SkirtHemPleats As Integer = 9
    Friend Const SkirtHemBand As Integer = 10

    ''' <summary>
    ''' Twenty consecutive skirt styles, 1 to 20.
    ''' </summary>
    Friend Const sktClassic As Integer = 1
    Friend Const sktPleated As Integer = 2
    Friend Const sktCircle As Integer = 3
    Friend Const sktGathered As Integer = 4
    Friend Const sktGored As Integer = 5
    Friend Const sktYoked As Integer = 6
    Friend Const sktKnife As Integer = 7
    Friend Const sktSlinky As Integer = 8
    Friend Const sktALine As Integer = 9
    Friend Const sktInsetHem As Integer = 10
    Friend Const sktHandkerchief As Integer = 11
    Friend Const sktTiered As Integer = 12
    Friend Const sktChevron As Integer = 13
    Friend Const sktAsymmetrical As Integer = 14
    Friend Const sktEightPanel As Integer = 15
    Friend Const sktFlounced As Integer = 16
    Friend Const sktDraped As Integer = 17
    Friend Const sktWrap As Integer = 18
    Friend Const sktBoxPleats As Integer = 19
    Friend Const sktScarfHem As Integer = 20

    ''' <summary>
    ''' Seven consecutive skirt-yoke codes, 1 to 7.
    ''' </summary>
    Friend Const sktYokeStraight As Integer = 1
    Friend Const sktYokeGathers As Integer = 2
    Friend Const sktYokeGored As Integer = 3
    Friend Const sktYokePleated As Integer = 4
    Friend Const sktYokeHandkerchief As Integer = 5
    Friend Const sktYokeDraped As Integer = 6
    Friend Const sktYokeCircle As Integer = 7

    ''' <summary>
    ''' Five consecutive pant lengths, 1 to 5.
    ''' </summary>
    Friend Const PantLenShorts As Integer = 1
    Friend Const PantLenBermuda As Integer = 2
    Friend Const PantLenKnee As Integer = 3
    Friend Const PantLenCapri As Integer = 4
    Friend Const PantLenAnkle As Integer = 5

    ''' <summary>
    ''' Five consecutive pleat positions, 1 to 5.
    ''' </summary>
    Friend Const CfPleat As Integer = 1
    Friend Const CbPleat As Integer = 2
    Friend Const SsPleat As Integer = 3
    Friend Const FKickPleat As Integer = 4
    Friend Const BKickPleat As Integer = 5

    ''' <summary>
    ''' Four consecutive dart-type codes, 1 to 4.
    ''' </summary>
    Friend Const dtDarts As Integer = 1
    Friend Const dtTrouserPleats As Integer = 2
    Friend Const dtBoxPleats As Integer = 3
    Friend Const dtPrincess As Integer = 4

    ''' <summary>
    ''' Four consecutive sleeve lengths, 1 to 4.
    ''' </summary>
    Friend Const SlvLenShort As Integer = 1
    Friend Const SlvLenElbow As Integer = 2
    Friend Const SlvLenThreeQtr As Integer = 3
    Friend Const SlvLenWrist As Integer = 4

    ''' <summary>
    ''' Sleeve seams run 1 to 6, and slvSeamCutOn through slvSeamPinnedOn further down continue the
    ''' same numbering at 7 to 9.
    ''' </summary>
    Friend Const slvSeamTapered As Integer = 1
    Friend Const slvSeamStraight As Integer = 2
    Friend Const slvSeamCurved As Integer = 3
    Friend Const slvSeamWristDart As Integer = 4
    Friend Const slvSeamElbowDart As Integer = 5
    Friend Const slvSeamFlared As Integer = 6

    ''' <summary>
    ''' Sleeve hems run 1 to 8, with WingTip (8) listed before Godet (7).
    ''' </summary>
    Friend Const slvHemStraight As Integer = 1
    Friend Const slvHemCurved As Integer = 2
    Friend Const slvHemGathered As Integer = 3
    Friend Const slvHemPleated As Integer = 4
    Friend Const slvHemNotched As Integer = 5
    Friend Const slvHemPointed As Integer = 6
    Friend Const slvHemWingTip As Integer = 8
    Friend Const slvHemGodet As Integer = 7

    ''' <summary>
    ''' Six consecutive wrap shapes, 1 to 6.
    ''' </summary>
    Friend Const sktWrapStraight As Integer = 1
    Friend Const sktWrapDiagonal As Integer = 2
    Friend Const sktWrapRounded As Integer = 3
    Friend Const sktWrapCurved As Integer = 4
    Friend Const sktWrapScalloped As Integer = 5
    Friend Const sktWrapPetal As Integer = 6

    ''' <summary>
    ''' These are choice codes, not counts: Gores8 is 1 and Gores10 is 2. Using the value as a
    ''' number of gores would give 1 or 2 instead of 8 or 10.
    ''' </summary>
    Friend Const Gores8 As Integer = 1
    Friend Const Gores10 As Integer = 2

    ''' <summary>
    ''' Three consecutive silhouette codes, 1 to 3.
    ''' </summary>
    Friend Const silMailot As Integer = 1
    Friend Const silBikini As Integer = 2
    Friend Const silTankini As Integer = 3

    ''' <summary>
    ''' Six consecutive leotard cuts, 1 to 6.
    ''' </summary>
    Friend Const leoHipCut As Integer = 1
    Friend Const leoHighHipCut As Integer = 2
    Friend Const leoHighCut As Integer = 3
    Friend Const leoThighCut As Integer = 4
    Friend Const leoLittleBoy As Integer = 5
    Friend Const leoFlounced As Integer = 6

    ''' <summary>
    ''' Unlike SkirtHemNone or NoClosure, the none choice here is 1, not 0. An Integer that was
    ''' never assigned therefore matches no styleline code at all.
    ''' </summary>
    Friend Const stylelineNone As Integer = 1
    Friend Const stylelinePrincess As Integer = 2
    Friend Const stylelineEmpire As Integer = 3

    ''' <summary>
    ''' Four consecutive swim tops, 1 to 4.
    ''' </summary>
    Friend Const swimTank As Integer = 1
    Friend Const swimBandeau As Integer = 2
    Friend Const swimHalter As Integer = 3
    Friend Const swimFlounced As Integer = 4

    ''' <summary>
    ''' Four consecutive jumpsuit styles, 1 to 4.
    ''' </summary>
    Friend Const jmpClassic As Integer = 1
    Friend Const jmpPrincess As Integer = 2
    Friend Const jmpGathered As Integer = 3
    Friend Const jmpCulottes As Integer = 4

    ''' <summary>
    ''' The sheath lengths run 1 to 6 and start with Short. The skirt lengths below run 1 to 5 and
    ''' start with Mini, so the same name has a different number in each set: sheathLenMini is 2
    ''' while skirtLenMini is 1. The two sets cannot be swapped.
    ''' </summary>
    Friend Const sheathLenShort As Integer = 1
    Friend Const sheathLenMini As Integer = 2
    Friend Const sheathLenKnee As Integer = 3
    Friend Const sheathLenMidi As Integer = 4
    Friend Const sheathLenMaxi As Integer = 5
    Friend Const sheathLenFloor As Integer = 6

    Friend Const skirtLenMini As Integer = 1
    Friend Const skirtLenKnee As Integer = 2
    Friend Const skirtLenMidi As Integer = 3
    Friend Const skirtLenMaxi As Integer = 4
    Friend Const skirtLenFloor As Integer = 5

    ''' <summary>
    ''' Three consecutive waist shapes, 1 to 3.
    ''' </summary>
    Friend Const waistStraight As Integer = 1
    Friend Const waistPointedUp As Integer = 2
    Friend Const waistPointedDown As Integer = 3

    ''' <summary>
    ''' Zip types run 0 to 4, and 0 is ZipTypeCentered, so an unset Integer reads as a centred zip.
    ''' </summary>
    Friend Const ZipTypeCentered As Integer = 0
    Friend Const ZipTypeLapped As Integer = 1
    Friend Const ZipTypeInvisible As Integer = 2
    Friend Const ZipTypeSeparating As Integer = 3
    Friend Const ZipTypeExposed As Integer = 4

    ''' <summary>
    ''' TrainCutOn is 100, the same value as the placeholder codes below, so it cannot be told apart
    ''' from them by value.
    ''' </summary>
    Friend Const TrainCutOn As Integer = 100

    'Not developed yet
    Friend Const TrainDetached As Integer = 100
    ''' <summary>
    ''' Every code from here to FrontClasp is 100. Each of them equals all the others and also
    ''' equals gtHistoric, mWeight and the other 100 codes elsewhere in this module.
    ''' </summary>
    Friend Const UCenterPrincess As Integer = 100
    Friend Const UGathers As Integer = 100
    Friend Const PleatedCowlNeck As Integer = 100
    Friend Const panelCrossed As Integer = 100
    Friend Const panelInset As Integer = 100
    Friend Const HemRoundSide As Integer = 100
    Friend Const UPanelStyleline As Integer = 100
    Friend Const UNeckPrincess As Integer = 100
    Friend Const UPrincessPanel As Integer = 100
    Friend Const HemFishTail As Integer = 100
    Friend Const FLaceClosure As Integer = 100
    Friend Const FrontHooks As Integer = 100
    Friend Const BLaceClosure As Integer = 100
    Friend Const FrontClasp As Integer = 100

    Friend Const patFront As Integer = 1
    Friend Const patBack As Integer = 2
    Friend Const patCFront As Integer = 3
    Friend Const patCBack As Integer = 4
    Friend Const patSSFront As Integer = 5
    Friend Const patSSBack As Integer = 6
    Friend Const patSFront As Integer = 7
    Friend Const patSBack As Integer = 8
    Friend Const patYFront As Integer = 9
    Friend Const patYBack As Integer = 10
    Friend Const patYSFront As Integer = 11
    Friend Const patYSBack As Integer = 12
    Friend Const patFacingFront As Integer = 13
    Friend Const patSFacingFront As Integer = 14
    Friend Const patFacingBack As Integer = 15
    Friend Const patSFacingBack As Integer = 16

    ''' <summary>
    ''' SEWGEN (7) and WTD6 (6) fall outside the 1 to 5 run of VELROVEX8 through FENTEVEX8, and CV7 is 1, the
    ''' same as VELROVEX8.
    ''' </summary>
    Friend Const WTD6 As Integer = 6
    Friend Const CV7 As Integer = 1
    Friend Const SEWGEN As Integer = 7

    ''' <summary>
    ''' These front dart variants all share 100. They lie outside 0 to 4, the range the front dart
    ''' codes near the top of the module use.
    ''' </summary>
    Friend Const USideDart As Integer = 100
    Friend Const UFrenchDart As Integer = 100
    Friend Const UWaistDart As Integer = 100
    Friend Const UShoulderDart As Integer = 100
    Friend Const UArmscyeDart As Integer = 100
    Friend Const USideWaistDart As Integer = 100
    Friend Const UAsymmetric As Integer = 100
    Friend Const UIntersecting As Integer = 100

    ''' <summary>
    ''' The gored variants share 50, a value distinct from the 100 placeholders but the same for all
    ''' four front codes and the two back codes below.
    ''' </summary>
    Friend Const UShoulderGored As Integer = 50
    Friend Const UArmGored As Integer = 50
    Friend Const UNeckGored As Integer = 50
    Friend Const UCenterGored As Integer = 50

    Friend Const BShoulderGored As Integer = 50
    Friend Const BArmGored As Integer = 50
    ''' <summary>
    ''' The remaining back dart, neckline, panel and vent variants all share 100.
    ''' </summary>
    Friend Const BShoulderDart As Integer = 100
    Friend Const BNeckDart As Integer = 100
    Friend Const BArmscyeDart As Integer = 100
    Friend Const BCenterDart As Integer = 100
    Friend Const BNeckPrincess As Integer = 100
    Friend Const BPrincessPanel As Integer = 100
    Friend Const BBackVent As Integer = 100

    'Necklines
    Friend Const BellNeck As Integer = 40
    ''' <summary>
    ''' The front neckline codes continue here: 38 is PlungeNeck, and the rest run 40 to 55, then 58
    ''' to 61. 39, 56 and 57 are not used.
    ''' </summary>
    Friend Const DoublePointedNeck As Integer = 41
    Friend Const InvertedTriangleNeck As Integer = 42
    Friend Const HeartNeck As Integer = 43
    Friend Const NotchedSquareNeck As Integer = 44
    Friend Const NotchedVeeNeck As Integer = 45
    Friend Const OvalNeck As Integer = 46
    Friend Const OpenSquareNeck As Integer = 47
    Friend Const PetalNeck As Integer = 48
    Friend Const PlungeNeck As Integer = 38
    Friend Const PointedNeck As Integer = 49
    Friend Const PointedSweetheartNeck As Integer = 50

    Friend Const PointedUpVeeNeck As Integer = 51
    Friend Const RoundedSquareNeck As Integer = 52
    Friend Const ScallopedNeck As Integer = 53
    Friend Const StarNeck As Integer = 54
    Friend Const TeardropNeck As Integer = 55
    Friend Const NotchedScoopNeck As Integer = 58
    Friend Const DiagonalKeyholeNeck As Integer = 59
    Friend Const BraTopNeck As Integer = 60

    Friend Const ElasticNeck As Integer = 61
    ''' <summary>
    ''' The back neckline codes continue from 18 upward, but not in listing order; 38 to 46 are
    ''' spread through the block. 20 and 21 are not assigned.
    ''' </summary>
    Friend Const BPlungeNeck As Integer = 18
    Friend Const BCutOnStandNeck As Integer = 19
    Friend Const BBellNeck As Integer = 41
    Friend Const BDoubleDiamondNeck As Integer = 22
    Friend Const BDoubleKeyholeNeck As Integer = 23
    Friend Const BDoublePointedNeck As Integer = 43

    Friend Const BDoubleTriangleNeck As Integer = 24
    Friend Const BHeartNeck As Integer = 30
    Friend Const BHorseshoeNeck As Integer = 26
    Friend Const BHexagonNeck As Integer = 25
    Friend Const BInvertedTriangleNeck As Integer = 27
    Friend Const BKnottedNeck As Integer = 44
    Friend Const BLacedNeck As Integer = 28
    Friend Const BOpenCowlNeck As Integer = 45
    Friend Const BOpenScallopNeck As Integer = 46

    Friend Const BOpenSquareNeck As Integer = 29
    Friend Const BOvalNeck As Integer = 40
    Friend Const BPetalNeck As Integer = 39
    Friend Const BPointedNeck As Integer = 31
    Friend Const BRoundedSquareNeck As Integer = 32
    Friend Const BScallopedNeck As Integer = 33
    Friend Const BStarNeck As Integer = 42
    Friend Const BSweetheartNeck As Integer = 34
    Friend Const BTeardropNeck As Integer = 35

    Friend Const BTriangleNeck As Integer = 36
    Friend Const BWideDiamondNeck As Integer = 37
    Friend Const BWideVeeNeck As Integer = 38
    ''' <summary>
    ''' MondrianSlv (52) is a sleeve code placed among the back necklines. 52 lies above the 40 to
    ''' 48 sleeve run, so it matches no other sleeve code.
    ''' </summary>
    Friend Const MondrianSlv As Integer = 52

    ''' <summary>
    ''' Neck finishes run 0 to 3, and 0 is NoNeckFacing, the default of an unset Integer.
    ''' </summary>
    Friend Const NoNeckFacing As Integer = 0
    Friend Const NeckFacing As Integer = 1
    Friend Const NeckFacingSlit As Integer = 2
    Friend Const NeckBinding As Integer = 3

    ''' <summary>
    ''' WaistCurved shares 10 with WaistDrawstring, so a waist value of 10 must be read against the
    ''' group the caller expects.
    ''' </summary>
    Friend Const WaistCurved As Integer = 10
    Friend Const WaistPlacketTie As Integer = 15

    Friend Const HemGores As Integer = 11
    Friend Const HemElastic As Integer = 12

    ''' <summary>
    ''' Zero-based dart shapes: an unset Integer reads as DartShapeStraight.
    ''' </summary>
    Friend Const DartShapeStraight As Integer = 0
    Friend Const DartShapeCurved As Integer = 1
    Friend Const DartShapeGathers As Integer = 2

    Friend Const slvSeamCutOn As Integer = 7
    Friend Const slvSeamSewnOn As Integer = 8
    Friend Const slvSeamPinnedOn As Integer = 9

    ''' <summary>
    ''' These sleeve codes reuse numbers already used by the main sleeve run; LappetSlv and
    ''' DartedCapSlv are both 3, for example. Code reading a sleeve value must know which of the two
    ''' sets produced it.
    ''' </summary>
    Friend Const LappetSlv As Integer = 3
    Friend Const HouppelandeSlv As Integer = 4
    Friend Const KirtleSlv As Integer = 5
    Friend Const ShapedSlv As Integer = 6
    Friend Const CutOutSlv As Integer = 8
    Friend Const TwoPcHouppelandeSlv As Integer = 9

    ''' <summary>
    ''' Panel edge shapes run 1 to 3. The fullness codes below reuse the same 1 to 3 with other
    ''' meanings.
    ''' </summary>
    Friend Const pnlPointed As Integer = 1
    Friend Const pnlScalloped As Integer = 2
    Friend Const pnlSquared As Integer = 3

    Friend Const pnlFlared As Integer = 1
    Friend Const pnlGathered As Integer = 2
    Friend Const pnlPleated As Integer = 3

    ''' <summary>
    ''' Four consecutive bodice codes, 1 to 4.
    ''' </summary>
    Friend Const bodClassic As Integer = 1
    Friend Const bodDolman As Integer = 2
    Friend Const bodHalter As Integer = 3
    Friend Const bodSquare As Integer = 4

    ''' <summary>
    ''' The bra closures have real values, 1 to 6. They are separate from FrontHooks, FrontClasp,
    ''' BackHooks and the lace closures earlier in the module, which are all 100.
    ''' </summary>
    Friend Const braClosureBackHooks As Integer = 1
    Friend Const braClosureFrontHooks As Integer = 2
    Friend Const braClosureFrontClasp As Integer = 3
    Friend Const braClosureVelcro As Integer = 4
    Friend Const braClosureBackLacing As Integer = 5
    Friend Const braClosureFrontLacing As Integer = 6

End Module
