''' <summary>
''' Names the Line for Line code uses and no part defines: module numbers, editor tool ids (the
''' engine's command ids, see lorrira.Defines), entity kinds (the engine's KIND_* numbers), dialog
''' styles and returns, body and garment numbers. Standalone, so a program that borrows frmHelp,
''' frmDialog or the editor modules can link it too.
''' </summary>
Module modLFLConstants

    ' Help and start-up module numbers (udtGlobal.CameoModule)
    Friend Const modClassDesign As Integer = 0
    Friend Const modPDSDesign As Integer = 1
    Friend Const modMadetoFit As Integer = 2
    Friend Const modGradingModifying As Integer = 3
    Friend Const modLinebyLine As Integer = 9
    Friend Const modMarkerLayout As Integer = 10

    ''' <summary>
    ''' Program modules by the library each one drafts: DGA women (VELROVEX), PMF men (CYVERA),
    ''' PMC children (VELSANIA), PMM body wear (BLB), PMT knits (FENTEVEX), LFL Line for Line.
    ''' </summary>
    Friend Enum ProdModule
        DGA = 4
        PMF = 5
        PMC = 6
        PMM = 7
        PMT = 8
        LFL = 9
    End Enum

    Friend Enum sys_MODULE_TYPE
        WOMENS_SPT = 4
        MENS = 5
        CHILDRENS = 6
    End Enum

    ' Body types (udtGlobal.BodyType, the Tag of the welcome screen's body buttons)
    Friend Enum BodyTypes
        Women = 0
        Men = 1
        Child = 2
        ' 011's names for the same numbers (pattern body parts, figure sizes)
        Bodice = 0
        Skirt = 1
        Pant = 2
        Standard = 0
        Petite = 1
        Children = 2
    End Enum

    Friend Enum BodyGroup
        bgWoman = 0
        bgMan = 1
        bgTeenGirlAging = 2
    End Enum

    ' Garment numbers (giGarmentType), as modStartUp names them
    Friend Const gnBLOUSE As Integer = 2
    Friend Const gnSHIRT As Integer = 2
    Friend Const gnDRESS As Integer = 3
    Friend Const gnJACKET As Integer = 4
    Friend Const gnJUMPSUIT As Integer = 5
    Friend Const gnPANTS As Integer = 6
    Friend Const gnSHEATH As Integer = 7
    Friend Const gnSKIRT As Integer = 8
    Friend Const gnACCESSORY As Integer = 9
    Friend Const gnFOUNDATION As Integer = 10
    Friend Const gnACTIVEWEAR As Integer = 11
    Friend Const gnSWIMWEAR As Integer = 12
    Friend Const gnINFANTS As Integer = 13
    Friend Const gnHISTORIC As Integer = 14
    Friend Const gnTODDLERS As Integer = 15

    ' CustomBox button sets and the button a user pressed (frmDialog's btn0..btn3 Tags)
    Friend Enum CustomBoxStyle
        ButtonsOK = 1
        csError = 1
        ButtonsYesNo = 2
        ButtonsYesNoCancel = 3
        ' 011's names
        OK = 1
        YesNo = 2
    End Enum

    Friend Enum CustomBoxReturns
        OK = 0
        No = 1
        Yes = 2
        Cancel = 3
    End Enum

    ' Units (udtGlobal.iUnits: 0 inches, 1 centimetres)
    Friend Enum eUnits
        US = 0
        SI = 1
    End Enum
    Friend Const CADUnitsUs As Integer = 0
    Friend Const CADUnitsMetric As Integer = 1
    Friend Const IN_TO_CM As Double = 2.54

    ' Docker tool states
    Friend Const ToolNull As Integer = 0
    Friend Const LocatePointZero As Integer = 0
    Friend Const LocatePointOne As Integer = 1

    ''' <summary>0 = counter clockwise, 1 = clockwise (RotateByAngleEvent, RotateByUnitsEvent).</summary>
    Friend Enum EnumRotateDirection
        CounterClockwise = 0
        Clockwise = 1
    End Enum

    ''' <summary>The docker's Shrink (Tag 1) and Grow (Tag 2) options.</summary>
    Friend Enum EnumScaleDirection
        Up = 1
        Down = 2
    End Enum

    ' Layers: seam allowances go on sew lines; changed text goes on the text layer
    Friend Const LayerBuildPatterns As Integer = 14
    Friend Const LayerCustomText As Integer = 15

    ''' <summary>
    ''' Entity kinds: the engine's KIND_* numbers (lorrira.Entity).
    ''' </summary>
    Friend Enum EntityType
        egLINE = 1
        egPOINT = 2
        egCIRCLE = 3
        egTEXT = 7
        egARC = 8
        egSYMBOL = 14
    End Enum

    Friend Enum CKinds
        knGroup = 14
    End Enum

    Friend Class gp
        Friend Const EntityKindText As Integer = 7
        Friend Const EntityKindNestedSymbol As Integer = 14
    End Class

    ''' <summary>
    ''' Editor tools by the engine command id (lorrira.Defines, CommandMgr) that starts them; the
    ''' docker frame each one opens carries the same two letters as the command (LP, OF, SK ...).
    ''' Tools the Line for Line editor never starts have ids above the engine's range.
    ''' </summary>
    Friend Enum CTypes
        cmAlignEntity = 2001
        cmChangeProps = 2032
        cmChamfer = 2032
        cmCopyCameoToCAD = 2035
        cmReduceCircle = 2041
        cmExtend = 2072
        cmFlip = 2083
        cmIntersection = 2110
        cmLocateSetPoint = 2121
        cmMidPoint = 2124
        cmAngle = 2130
        cmMirror3ptLine = 2133
        cmMeasurement = 2136
        cmOffset = 2160
        cmObjectInfo = 2161
        cmProject = 2164
        cmScrollCAD = 2180
        cmSetPoint = 2181
        cmReduceArc = 2190
        cmRectangle = 2192
        cmRotate = 2194
        cmFillet = 2195
        cmRoundCorner = 2198
        cmScaleByFactor = 2214
        cmScaleToLength = 2215
        cmSketchEntity = 2218
        cmStretch = 2224
        cmSymmetrical = 2229
        cmSquareCorner = 2230
        cmMicroSelect = 2241
        cmTrim = 2247
        cmZoomRectangle = 2273
        cmZoomWindow = 2273
        cmTextEditor = 1048
        cmBestFit = 4004
        cmAlignPoint = 5001
        cmAttributes = 5002
        cmConnectDots = 5003
        cmCopyParallel = 5004
        cmDiagonalLineParallel = 5005
        cmDrawArrow = 5006
        cmEndPoint = 5007
        cmFreehand = 5008
        cmLineForLine = 5009
        cmReduceEntity = 5011
        cmSymmetricalSelect = 5012
    End Enum

    ''' <summary>
    ''' Line styles by the engine's line type number (0 solid, then the line type table).
    ''' </summary>
    Friend Class VBRUN
        Friend Const vbLineSolid As Integer = 0
        Friend Const vbLineDot As Integer = 1
        Friend Const vbLineDashDot As Integer = 2
        Friend Const vbLineStyleDashDotDot As Integer = 3
        Friend Const vbLineStyleMediumDash As Integer = 4
        Friend Const vbLineStyleMediumDashDot As Integer = 5
        Friend Const vbLineDarkSolid As Integer = 6
        Friend Const vbLineLightSolid As Integer = 7
    End Class

    Friend Class bwStructures
        Friend Enum bwBodyType
            bwWomen = 0
            bwMen = 1
            bwChildren = 2
        End Enum
    End Class

End Module

Namespace Global.CADEngine.NET
    ''' <summary>
    ''' Entity kinds as frmObjectInfo names them: the engine's KIND_* numbers (lorrira.Entity).
    ''' </summary>
    Public Enum eEntityKinds
        kLine = 1
        kPoint = 2
        kCircle = 3
        kText = 7
        kArc = 8
        kSymbol = 14
        kRasterImage = 125
    End Enum
End Namespace
