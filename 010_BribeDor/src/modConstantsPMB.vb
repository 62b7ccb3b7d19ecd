''' <summary>
''' Adds more style codes to the scales begun in modConstants, covering darts, closures, necklines,
''' sleeves, cuffs, collars, waistlines, hems, skirt details, body styles and bra closures. Every
''' declaration is 100 except DressLength (0) and the body-style codes bodClassic to bodSquare (1 to
''' 4). The 100-valued names therefore compare equal to one another and to the names set to 100 in
''' modConstants, and a Select Case on 100 runs the first arm that lists any of them. SEWGEN and
''' gtPMB05 to gtPMB10 are Friend fields rather than constants, so their shared values can be
''' reassigned at run time and cannot appear in a Const declaration.
''' </summary>
Module modConstantsPMB

    ''' <summary>
    ''' The seventeen front torso dart names from USideDart to UPanelStyleline share one value, so
    ''' none of them matches the front yoke dart codes FNoDart to UCenterGored (0 to 4) in
    ''' modConstants.
    ''' </summary>
    Friend Const USideDart As Integer = 100                 'Begin Front Torso Dart Index
    Friend Const UFrenchDart As Integer = 100
    Friend Const UWaistDart As Integer = 100
    Friend Const UShoulderDart As Integer = 100
    Friend Const UArmscyeDart As Integer = 100
    Friend Const UNecklineDart As Integer = 100
    Friend Const UCenterDart As Integer = 100
    Friend Const USideWaistDart As Integer = 100
    Friend Const UShoulderPrincess As Integer = 100
    Friend Const UArmPrincess As Integer = 100
    Friend Const UNeckPrincess As Integer = 100
    Friend Const UPrincessPanel As Integer = 100
    Friend Const UCenterPrincess As Integer = 100
    Friend Const UGathers As Integer = 100
    Friend Const UAsymmetric As Integer = 100
    Friend Const UIntersecting As Integer = 100
    Friend Const UPanelStyleline As Integer = 100           'End Front Torso Dart Index
    ''' <summary>
    ''' The four back princess names share 100 and sit outside the back yoke codes BNoDart to
    ''' BActionPleat (0 to 9).
    ''' </summary>
    Friend Const BShoulderPrincess As Integer = 100         'Begin Back Torso Dart Index
    Friend Const BArmPrincess As Integer = 100
    Friend Const BNeckPrincess As Integer = 100
    Friend Const BPrincessPanel As Integer = 100            'End Back Torso Dart Index
    ''' <summary>
    ''' HemTapered joins HemHighLow and HemVSide at 100.
    ''' </summary>
    Friend Const HemTapered As Integer = 100
    ''' <summary>
    ''' DressLength is 0, the value of an Integer before any assignment, unlike the jacket lengths
    ''' ShortLength to LongLength at 1 to 3.
    ''' </summary>
    Friend Const DressLength As Integer = 0                 'Begin Common to Torso and Collar
    ''' <summary>
    ''' These four front closures and BackButton share 100 with LBackButton, so any of them compares
    ''' equal to it.
    ''' </summary>
    Friend Const VeeFront As Integer = 100                  'Begin Front Torso Closure
    Friend Const FLaceClosure As Integer = 100
    Friend Const FrontHooks As Integer = 100
    Friend Const FrontClasp As Integer = 100
    Friend Const BackButton As Integer = 100                'Begin Back Torso Closure
    ''' <summary>
    ''' The front neckline names from SweetheartNeck to ElasticNeck hold 100, the same as
    ''' VeeFrontNeck and SallyNeck, so they lie outside the 1 to 17 run of JewelNeck to TajNeck.
    ''' </summary>
    Friend Const SweetheartNeck As Integer = 100            'Begin Front Torso Necklines
    Friend Const DrapedNeck As Integer = 100
    Friend Const TriangleNeck As Integer = 100
    Friend Const KeyholeNeck As Integer = 100
    Friend Const BuiltUpNeck As Integer = 100
    Friend Const DiamondNeck As Integer = 100
    Friend Const CowlNeck As Integer = 100
    Friend Const PleatedCowlNeck As Integer = 100
    Friend Const StraightNeck As Integer = 100
    Friend Const SabrinaNeck As Integer = 100
    Friend Const PleatedNeck As Integer = 100
    Friend Const ShirredNeck As Integer = 100
    Friend Const BellNeck As Integer = 100
    Friend Const DoublePointedNeck As Integer = 100
    Friend Const InvertedTriangleNeck As Integer = 100
    Friend Const HeartNeck As Integer = 100
    Friend Const NotchedSquareNeck As Integer = 100
    Friend Const NotchedVeeNeck As Integer = 100
    Friend Const OvalNeck As Integer = 100
    Friend Const OpenSquareNeck As Integer = 100
    Friend Const PetalNeck As Integer = 100
    Friend Const PlungeNeck As Integer = 100
    Friend Const PointedNeck As Integer = 100
    Friend Const PointedSweetheartNeck As Integer = 100
    Friend Const PointedUpVeeNeck As Integer = 100
    Friend Const RoundedSquareNeck As Integer = 100
    Friend Const ScallopedNeck As Integer = 100
    Friend Const StarNeck As Integer = 100
    Friend Const TeardropNeck As Integer = 100
    Friend Const TunicNeck As Integer = 100
    Friend Const NotchedScoopNeck As Integer = 100
    Friend Const DiagonalKeyholeNeck As Integer = 100
    Friend Const BraTopNeck As Integer = 100
    Friend Const ElasticNeck As Integer = 100               'End Front Torso Necklines
    ''' <summary>
    ''' The back neckline names here all hold 100, beyond the 1 to 7 range of BJewelNeck to
    ''' BCrewNeck; RacerBack sits among them with the same value.
    ''' </summary>
    Friend Const BDiamondNeck As Integer = 100              'Begin Back Torso Necklines
    Friend Const BCowlNeck As Integer = 100
    Friend Const BPleatedCowlNeck As Integer = 100
    Friend Const BFunnelNeck As Integer = 100
    Friend Const BBuiltUpNeck As Integer = 100
    Friend Const BVictorianNeck As Integer = 100
    Friend Const BSabrinaNeck As Integer = 100
    Friend Const BKeyHoleNeck As Integer = 100
    Friend Const RacerBack As Integer = 100
    Friend Const BStraightNeck As Integer = 100
    Friend Const BPlungeNeck As Integer = 100
    Friend Const BCutOnStandNeck As Integer = 100
    Friend Const BBellNeck As Integer = 100
    Friend Const BDoubleDiamondNeck As Integer = 100
    Friend Const BDoubleKeyholeNeck As Integer = 100
    Friend Const BDoublePointedNeck As Integer = 100
    Friend Const BDoubleTriangleNeck As Integer = 100
    Friend Const BHeartNeck As Integer = 100
    Friend Const BHorseshoeNeck As Integer = 100
    Friend Const BHexagonNeck As Integer = 100
    Friend Const BInvertedTriangleNeck As Integer = 100
    Friend Const BKnottedNeck As Integer = 100
    Friend Const BLacedNeck As Integer = 100
    Friend Const BOpenCowlNeck As Integer = 100
    Friend Const BOpenScallopNeck As Integer = 100
    Friend Const BOpenSquareNeck As Integer = 100
    Friend Const BOvalNeck As Integer = 100
    Friend Const BPetalNeck As Integer = 100
    Friend Const BPointedNeck As Integer = 100
    Friend Const BRoundedSquareNeck As Integer = 100
    Friend Const BScallopedNeck As Integer = 100
    Friend Const BStarNeck As Integer = 100
    Friend Const BSweetheartNeck As Integer = 100
    Friend Const BTeardropNeck As Integer = 100
    Friend Const BTunicNeck As Integer = 100
    Friend Const BTriangleNeck As Integer = 100
    Friend Const BWideDiamondNeck As Integer = 100
    Friend Const BWideVeeNeck As Integer = 100              'End Back Torso Necklines
    ''' <summary>
    ''' These seven sleeve names extend the sleeve list whose numbered run ends at MockTwoPcSlv
    ''' (18); each is 100.
    ''' </summary>
    Friend Const PeasantSlv As Integer = 100                'Begin Common to Torso and Collar Style
    Friend Const CutOnFlaredSlv As Integer = 100
    Friend Const CrescentSlv As Integer = 100
    Friend Const CapeletSlv As Integer = 100
    Friend Const MondrianSlv As Integer = 100
    Friend Const ColorBlockSlv As Integer = 100
    Friend Const ShirtSlv As Integer = 100                  'End Common to Torso & Collar
    ''' <summary>
    ''' FoldBackCuffs and MittenCuffs hold 100, as TieCuffs and StandOutCuffs do.
    ''' </summary>
    Friend Const FoldBackCuffs As Integer = 100
    Friend Const MittenCuffs As Integer = 100
    ''' <summary>
    ''' HemVFrontBack is 100, like HemVBack and HemVFront further down.
    ''' </summary>
    Friend Const HemVFrontBack As Integer = 100             'Begin Lower Style Hemtypes
    ''' <summary>
    ''' Every collar name from BowTieCol to BackTieCol is 100, above ShapedHoodCol (36), the last
    ''' numbered collar.
    ''' </summary>
    Friend Const BowTieCol As Integer = 100                 'Begin Collar Styles
    Friend Const RuffleCol As Integer = 100
    Friend Const PeterPanCol As Integer = 100
    Friend Const SquareCol As Integer = 100
    Friend Const LooseHoodCol As Integer = 100
    Friend Const FlounceCol As Integer = 100
    Friend Const SquareNeckCol As Integer = 100
    Friend Const DartedCol As Integer = 100
    Friend Const InsetCowlCol As Integer = 100
    Friend Const WrappedTieCol As Integer = 100
    Friend Const DrapedCol As Integer = 100
    Friend Const GatheredCol As Integer = 100
    Friend Const PleatedCol As Integer = 100
    Friend Const CowlCol As Integer = 100
    Friend Const CapeCol As Integer = 100
    Friend Const BerthaCol As Integer = 100
    Friend Const SideDrapeCol As Integer = 100
    Friend Const WrappedConvertibleCol As Integer = 100
    Friend Const WrappedVeeCol As Integer = 100
    Friend Const WrappedFlatCol As Integer = 100
    Friend Const FlatJabotCol As Integer = 100
    Friend Const VeeJabotCol As Integer = 100
    Friend Const VeeTieCol As Integer = 100
    Friend Const FlatTieCol As Integer = 100
    Friend Const ShoulderTiesCol As Integer = 100
    Friend Const BackTieCol As Integer = 100                'End Collar Styles
    ''' <summary>
    ''' WaistHighWaist is 100, outside NoWaistline to DropLength (0 to 4).
    ''' </summary>
    Friend Const WaistHighWaist As Integer = 100            'Begin Waistline Styles
    ''' <summary>
    ''' These facing names come after WaistCurved (9) in meaning but all share 100.
    ''' </summary>
    Friend Const WaistDartsElastic As Integer = 100         'Begin Waistline Facing Styles
    Friend Const WaistYoked As Integer = 100
    Friend Const WaistFacedElastic As Integer = 100
    Friend Const WaistPlacketTie As Integer = 100           'End Waistline Facing Styles
    Friend Const YokeStyleTieFront As Integer = 100
    ''' <summary>
    ''' HemFishTail and HemElastic are both 100.
    ''' </summary>
    Friend Const HemFishTail As Integer = 100               'Begin Common to Upper, Lower & Collar Style Hemtypes
    Friend Const HemElastic As Integer = 100                'End Common to Torso, Collar, Waistline Hemtypes
    ''' <summary>
    ''' These pant hem names are 100, past PantHemCasing (5).
    ''' </summary>
    Friend Const PantHemGodets As Integer = 100             'Begin Lower Pant Style Hemtypes
    Friend Const PantHemFlounce As Integer = 100
    Friend Const PantHemRuffles As Integer = 100
    Friend Const PantHemScallops As Integer = 100
    Friend Const PantHemPoints As Integer = 100
    Friend Const PantHemHandkerchief As Integer = 100
    Friend Const PantHemPleats As Integer = 100
    Friend Const PantHemFooties As Integer = 100
    Friend Const PantHemCurved As Integer = 100             'End Lower Pant Style Hemtypes
    ''' <summary>
    ''' These skirt hem names are 100, beyond the 0 to 4 range of the skirt hem codes.
    ''' </summary>
    Friend Const SkirtHemRuffles As Integer = 100           'Begin Skirt Style Hemtypes
    Friend Const SkirtHemFlounce As Integer = 100
    Friend Const SkirtHemGraduated As Integer = 100
    Friend Const SkirtHemScallops As Integer = 100
    Friend Const SkirtHemPoints As Integer = 100
    Friend Const SkirtHemGodets As Integer = 100
    Friend Const SkirtHemHandkerchief As Integer = 100
    Friend Const SkirtHemPleats As Integer = 100
    ''' <summary>
    ''' The three dart shapes share 100, so a dart shape cannot be read back from its value.
    ''' </summary>
    Friend Const DartShapeStraight As Integer = 100         'Begin Dart Shape
    Friend Const DartShapeCurved As Integer = 100
    Friend Const DartShapeGathers As Integer = 100
    Friend Const dtPrincess As Integer = 100                'Begin Dart Type
    ''' <summary>
    ''' slvSeamWristDart and slvSeamElbowDart fall outside the sleeve seam codes, which stop at
    ''' slvSeamPinnedOn (9), and slvHemGodet likewise lies beyond slvHemWingTip (7).
    ''' </summary>
    Friend Const slvSeamWristDart As Integer = 100          'Begin Sleeve Seam Styles
    Friend Const slvSeamElbowDart As Integer = 100
    Friend Const slvHemGodet As Integer = 100
    ''' <summary>
    ''' The skirt yoke, wrap, gore and panel names from sktYokeCircle through pnlPleated each hold
    ''' 100.
    ''' </summary>
    Friend Const sktYokeCircle As Integer = 100             'Begin Skirt Yoke Styles
    Friend Const sktYokeHandkerchief As Integer = 100
    Friend Const sktWrapStraight As Integer = 100           'Begin Skirt Wrap Types
    Friend Const sktWrapDiagonal As Integer = 100
    Friend Const sktWrapRounded As Integer = 100
    Friend Const sktWrapCurved As Integer = 100
    Friend Const sktWrapScalloped As Integer = 100
    Friend Const sktWrapPetal As Integer = 100
    Friend Const Gores8 As Integer = 100                    'Begin Gore Style
    Friend Const Gores10 As Integer = 100
    Friend Const pnlPointed As Integer = 100                'Begin Panel Style
    Friend Const pnlScalloped As Integer = 100
    Friend Const pnlSquared As Integer = 100
    Friend Const pnlFlared As Integer = 100
    Friend Const pnlGathered As Integer = 100
    Friend Const pnlPleated As Integer = 100
    ''' <summary>
    ''' The body style codes form the only numbered run in this module, 1 to 4, and bodClassic
    ''' shares its 1 with ClassicArm although the scales are separate.
    ''' </summary>
    Friend Const bodClassic As Integer = 1                  'Begin Body Style
    Friend Const bodDolman As Integer = 2
    Friend Const bodHalter As Integer = 3
    Friend Const bodSquare As Integer = 4
    ''' <summary>
    ''' Each of the six bra closure names is 100.
    ''' </summary>
    Friend Const braClosureBackHooks As Integer = 100       'Begin Bra Closure
    Friend Const braClosureFrontHooks As Integer = 100
    Friend Const braClosureFrontClasp As Integer = 100
    Friend Const braClosureVelcro As Integer = 100
    Friend Const braClosureBackLacing As Integer = 100
    Friend Const braClosureFrontLacing As Integer = 100
    ''' <summary>
    ''' HemVBack and HemVFront are 100, as is HemVFrontBack.
    ''' </summary>
    Friend Const HemVBack As Integer = 100                  'Begin Upper Style Hemtypes
    Friend Const HemVFront As Integer = 100
    ''' <summary>
    ''' CurvedShelleyVNeck is 100, the same as CurvedShelleyNeck in modConstants.
    ''' </summary>
    Friend Const CurvedShelleyVNeck As Integer = 100        'Front Torso Neckline
    ''' <summary>
    ''' SEWGEN and the gtPMB fields are variables, so 100 is only their starting value, and any
    ''' assignment to them changes the value every reader sees.
    ''' </summary>
    Friend SEWGEN As Integer = 100                          'SewGen design tools
    ''' <summary>
    ''' gtPMB05 to gtPMB10 start at 100, outside the gtSloper to gtCollections run of 1 to 16.
    ''' </summary>
    Friend gtPMB05 As Integer = 100
    Friend gtPMB06 As Integer = 100
    Friend gtPMB07 As Integer = 100
    Friend gtPMB08 As Integer = 100
    Friend gtPMB09 As Integer = 100
    Friend gtPMB10 As Integer = 100

End Module
