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
Friend Enum UpperLengthConstants
    gconWaistLength = 0
    gconMidriff = 1
End Enum
Friend Enum FitAllowanceConstants
    gconRelaxed = 0
End Enum
Friend Enum ProductConstants
    gconBodysuit = 0
    gconPants = 1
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
    Friend Const ccYoke As Integer = 8
    Friend Const ccYFront As Integer = 9
    Friend Const ccUFront As Integer = 10
    Friend Const ccYSBack As Integer = 11
    Friend Const ccUSBack As Integer = 12
    Friend Const ccYBack As Integer = 13
    Friend Const ccUBack As Integer = 14
    Friend Const gc1PieceBodysuit As Integer = 15
    Friend Const gcMaillot As Integer = 16
    Friend Const gc2PieceBodysuit As Integer = 17
    Friend Const ccYSFront As Integer = 18
    Friend Const ccUSFront As Integer = 19
    Friend Const gcSwimSuit As Integer = 20
    Friend Const ccUCBack As Integer = 21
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
    Friend Const gciJEWEL As Integer = 29
    Friend Const gciClassic As Integer = 30
    Friend Const gciDesigner As Integer = 31
    Friend Const gciFRONT_OPENING As Integer = 32
    Friend Const gciZIP_BUTTON As Integer = 33
    Friend Const gciNO_UCL As Integer = 34
    Friend Const gciSINGLE_BREASTED As Integer = 35
    Friend Const gciZIP_CENTER_BACK As Integer = 36
    Friend Const gciNO_CENTER_BACK As Integer = 37
    Friend Const gciNO_COLLAR As Integer = 38
    Friend Const giNO_SLEEVE As Integer = 39
    Friend Const gciSCOOP As Integer = 40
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
