' Enums and constants the 004 code uses and no part declares (values worked out from their use:
' layer numbers from the AddSeams(<layer>, col<piece>) pairs, measurement slots from the txtMeasure
' array, units 0 = inches and 1 = centimetres as udtGlobal.iUnits; enum members
' indexing option-button arrays take the slot of the button whose caption names them (enumvalues.py),
' other members are numbered in order of first use from the first slot of the arrays they index).

Friend Enum ModuleName
    ' 7 = the Women's Bodywear Library: GetDataSources' BLB branch (Drawings\BLB8\, CameoBLBDesigner.sdf)
    Library = 7
End Enum
Friend Enum StrapChoices
    scLOOP = 0
    scSTRAP = 1
End Enum
' layers of the SetLayer/SetColor pairs (100 colUFront, 131 colYFront, 104 colUBack)
Friend Enum eCameoLayer
    UFRONT = 100
    YFRONT = 131
    UBACK = 104
End Enum
Friend Enum BraClosureStyles
    bcsSNP = 0
    bcsZipper = 1
    bcsZipperNotch = 2
End Enum
Friend Enum StrapStyles
    ssFlat = 0
    ssShaped = 1
End Enum
Friend Enum UClosure
    Wrap = 0
    Pullover = 1
    Open = 2
    Crossover = 3
    Snapcrotch = 4
    MetalZipper = 5
    CFSeam = 6
    CFPlacket = 7
    FButtons = 8
    FZipper = 9
End Enum
Friend Enum CbBackStyle
    SPLIT_SYM = 0
End Enum
Friend Enum HemShape
    SQUARE = 0
    PRINCESS = 1
End Enum
' entity kinds as the engine's GetKind returns them (Entity.KIND_LINE, KIND_PARABOLA of AddParabolaBP, KIND_ARC)
Friend Enum ObjectType
    Line = 1
    Eplus_Spline = 102
    Arc = 8
End Enum
Friend Enum FBodySide
    NOSIDEVENT = 0
End Enum
Friend Enum HemlineTreatment
    NONE = 0
End Enum
Friend Enum BBodySide
    RIGHT = 0
End Enum
Friend Enum FitType
    CLOSE = 0
End Enum
Friend Enum PatternType
    FRONT = 0
    BACK = 1
    UPPERSIDESHELLFRONT = 2
    UPPERSIDESHELLBACK = 3
    UPPERCOLLARSHELLFRONT = 4
    UPPERCOLLARSHELLBACK = 5
    LOWERBACK = 6
    LOWERSKIRT = 7
    YOKE_FRONT = 8
    YOKE_BACK = 9
    YOKE_SIDE_FRONT = 10
    YOKE_SIDE_BACK = 11
    FACING_FRONT = 12
    FACING_BACK = 13
    FACING_SIDE_FRONT = 14
    FACING_SIDE_BACK = 15
End Enum
Friend Enum LYoke
    STRAIGHT = 0
End Enum
Friend Enum HemlineSweep
    TOSIDE = 0
    SIDETO = 1
    NONE = 0
End Enum
' udtStyle.ULength as the bodice length buttons' Tags give it (No Waistline 0, Waist 1, Empire 2)
Friend Enum UpperLengthConstants
    gconWaistLength = 1
    gconMidriff = 2
End Enum
' udtStyle.WaistFit as the waist fit buttons' Tags give it (Fitted 1, Semi-Fitted 2, Unfitted 3)
Friend Enum FitAllowanceConstants
    gconRelaxed = 3
End Enum
' garment types (giGarmentType): the bodysuit branch is swimwear's (Maillot, Bikini, Tankini), pants 6
Friend Enum ProductConstants
    gconBodysuit = 12
    gconPants = 6
End Enum
Friend Enum UpperComponentConstants
    gconFrontPanel = 0
    gconBackPanel = 1
End Enum
Friend Enum Components
    constFull = 0
End Enum
Friend Enum BikiniComponentConstants
    gconAllDesigns = 0
End Enum


Module modBLBConstants
    ' the default values modFitDefaultSettings and the drafting code name (D = default): numbers and flags
    Friend Const DZERO As Double = 0
    Friend Const DTRUE As Boolean = True
    Friend Const DONE As Double = 1
    Friend Const DTWO As Double = 2
    Friend Const DHALF As Double = 0.5
    Friend Const DQUARTER As Double = 0.25
    Friend Const DFALSE As Boolean = False
    ' giComponentFlag of the piece being drawn: 5 for the lower pieces (the panties, drawn on the yoke
    ' layers 131 to 134), as modPatterns sets it
    Friend Const ccYoke As Integer = 5
    ' layers of the pieces, as the drafting code pairs them with their colours (SetLayer(-1, 131) with
    ' colYFront ...): upper front 100, side front 102, back 104, side back 105, crotch (centre back) 107,
    ' yoke front 131, back 132, side front 133, side back 134
    Friend Const ccYFront As Integer = 131
    Friend Const ccUFront As Integer = 100
    Friend Const ccYSBack As Integer = 134
    Friend Const ccUSBack As Integer = 105
    Friend Const ccYBack As Integer = 132
    Friend Const ccUBack As Integer = 104
    ' garment types (giGarmentType) of the leg cuts: the one-piece bodysuits and leotards are activewear,
    ' the two-piece ones (Maillot, Bikini, Tankini with their bodice styles) swimwear, and the branch that
    ' names the Body Shaper foundation
    Friend Const gc1PieceBodysuit As Integer = 11
    Friend Const gcMaillot As Integer = 10
    Friend Const gc2PieceBodysuit As Integer = 12
    Friend Const ccYSFront As Integer = 133
    Friend Const ccUSFront As Integer = 102
    Friend Const gcSwimSuit As Integer = 20
    Friend Const ccUCBack As Integer = 107
    Friend Const sMsgCaption As String = "Cameo v8 Women's Bodywear Library"
    ' garment types as giGarmentType holds them (006's gt* numbers; pants 6, accessories 9, swimwear 12
    ' and sloper 1 are 005's constants of the same names)
    Friend Const FOUNDATIONS As Integer = 10
    Friend Const ACTIVEWEAR As Integer = 11
    Friend Const SKIRTS As Integer = 8
    Friend Const COSTUMES As Integer = 14
    ' DisplaySummaries' document: the tab index of Style Summary, Defaults, Dimensions (UpdateStyle passes 1 and 3)
    Friend Const SUMMARY_FLAG As Integer = 1
    Friend Const DEFAULTS_FLAG As Integer = 2
    Friend Const DIMENSIONS_FLAG As Integer = 3
    ' the codes the style tables give (modContantsTables: front neckline Jewel 1, Scoop 3; collar and
    ' sleeve None 0) and the closure buttons' Tags (front: No Closure 0, Single Breasted 1, Front Zipper 2,
    ' Front Opening 7; back: No Closure 0, Back Zipper 1); the interface style (udtGlobal.InterfaceStyle) the
    ' screens set: 0 classic, 1 designer
    Friend Const gciJEWEL As Integer = 1
    Friend Const gciClassic As Integer = 0
    Friend Const gciDesigner As Integer = 1
    Friend Const gciFRONT_OPENING As Integer = 7
    Friend Const gciZIP_BUTTON As Integer = 2
    Friend Const gciNO_UCL As Integer = 0
    Friend Const gciSINGLE_BREASTED As Integer = 1
    Friend Const gciZIP_CENTER_BACK As Integer = 1
    Friend Const gciNO_CENTER_BACK As Integer = 0
    Friend Const gciNO_COLLAR As Integer = 0
    Friend Const giNO_SLEEVE As Integer = 0
    Friend Const gciSCOOP As Integer = 3
    Friend Const nlRoundedHalter As Integer = 41
    ' layers as the SetLayer/SetColor pairs of the drafting code number them (100 colUFront, 102 colUSFront,
    ' 104 colUBack, 105 colUSBack, 106 colUSSBack; 108 colLFront, 109 colLSFront, 112 colLBack, 113 colLSBack)
    Friend Const LayerBackStyle As Integer = 104
    Friend Const LayerFrontStyle As Integer = 100
    Friend Const LayerFrontSideStyle As Integer = 102
    Friend Const LayerBackSideStyle As Integer = 105
    Friend Const LayerBackSideSideStyle As Integer = 106
    Friend Const SkirtFrontSeamAllLayer As Integer = 108
    Friend Const SkirtSideFrontSeamAllLayer As Integer = 109
    Friend Const SkirtSideBackSeamAllLayer As Integer = 113
    Friend Const SkirtBackSeamAllLayer As Integer = 112
End Module
