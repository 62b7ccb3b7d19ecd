''' <summary>
''' Constants and enumerations of the Marker Layout program. Values follow their callers: the tool
''' ids are the ones the frmYardage toolbar handlers store in glCurrUserTool, the entity kinds the
''' engine's GetKind codes, the option codes the item order of the setup combos.
''' </summary>
Module modLYTConstants

    '*** Tool ids (glCurrUserTool / glCurrZoomTool) ***'
    Friend Const LAY_AUTOPAN As Integer = 2005
    Friend Const LAY_CHANGE As Integer = 2020
    Friend Const LAY_COPYPATTERN As Integer = 2035
    Friend Const LAY_COPYPATTERNONE As Integer = 2036
    Friend Const LAY_DXFOUT As Integer = 2080
    Friend Const LAY_FLIPHORIZONTAL As Integer = 2083
    Friend Const LAY_PRINT As Integer = 2087
    Friend Const LAY_SAVE As Integer = 2088
    Friend Const LAY_FLIPVERTICAL As Integer = 2089
    Friend Const LAY_EXIT As Integer = 2090
    Friend Const LAY_MATCHONOFF As Integer = 2120
    Friend Const LAY_MIRRORPATTERN As Integer = 2133
    Friend Const LAY_MOVEPATTERNBYPOINTS As Integer = 2150
    Friend Const LAY_RESET As Integer = 2163
    Friend Const LAY_ROTATE As Integer = 2194
    Friend Const LAY_SELPATTERN As Integer = 1079
    Friend Const LAY_SELECTALL As Integer = 2210
    Friend Const LAY_SCALESYMBOL As Integer = 2229
    Friend Const LAY_TILT As Integer = 2240
    Friend Const LAY_WALK As Integer = 2250
    Friend Const LAY_NONE As Integer = 2260
    Friend Const LAY_ZOOMALL As Integer = 2270
    Friend Const LAY_ZOOMIN As Integer = 2271
    Friend Const LAY_ZOOMOUT As Integer = 2272
    Friend Const LAY_ZOOMWINDOW As Integer = 2273
    Friend Const LAY_ZOOMPREVIOUS As Integer = 2274
    Friend Const LAY_ZOOMREDRAW As Integer = 2275
    Friend Const LAY_ZOOMEXTENTS As Integer = 2276
    Friend Const LAY_ZOOMSELECTED As Integer = 2277
    Friend Const LAY_REVERSESELECTION As Integer = 1066
    Friend Const LAY_TILTDOWN As Integer = 1083
    Friend Const LAY_TILTUP As Integer = 1084

    '*** Entity kinds (gActiveCAD.GetKind) ***'
    Friend Const LINETEXT As Integer = 1
    Friend Const TEXTTEXT As Integer = 7
    Friend Const ARCTEXT As Integer = 8
    Friend Const SYMBOLTEXT As Integer = 14

    ''' <summary>Point index of a text entity's insertion point (GetPointBP).</summary>
    Friend Const lOPT_AVERAGE As Integer = 0
    ''' <summary>udtGlobal.iUnits: 1 is metric, 0 inches.</summary>
    Friend Const lINCHES As Integer = 0

    '*** udtConstraint.RotateAngle codes (modLayoutInfo prints 0 as 45, 1 as 90, 2 as 180 deg) ***'
    Friend Const fourtyfive As Integer = 0
    Friend Const ninety As Integer = 1
    Friend Const onefourty As Integer = 2

    '*** udtLayout.LayoutType: cboLayoutType item order Base, Client, Graded ***'
    Friend Const BASE_OPTION As Integer = 0
    Friend Const CLIENT_OPTION As Integer = 1
    Friend Const GRADED_OPTION As Integer = 2

    '*** udtGlobal.BodyType ***'
    Friend Const MEN_OPTION As Integer = 1
    Friend Const CHILD_OPTION As Integer = 2

    '*** udtShow.ShowView in frmLayoutSetup: its cboShowView item order ***'
    Friend Const SHOW_BY_ALL As Integer = 0
    Friend Const SHOW_BY_DATE As Integer = 1

    '*** udtShow.ShowView in frmLayoutEdit: its cboShowView item order ***'
    Friend Enum EnumShowView
        ShowView_All = 0
        ShowView_Active = 1
        ShowView_Date = 2
    End Enum

    Friend Enum EnumBodyType
        BodyWomen = 0
        BodyMen = 1
        BodyChildren = 2
    End Enum

    Friend Enum EnumLayoutEnvironment
        freeform = 0
    End Enum

    Friend Enum EnumPatternType
        Base = 1
        Layout = 6
    End Enum

    ''' <summary>udtGlobal.PatternType of a layout that mixes base, graded and client pieces.</summary>
    Friend Enum PatternType
        Hybrid = 6
    End Enum

    ''' <summary>Justification codes of CADControl.SetTextJustification (the engine's L/C/R).</summary>
    Friend Enum enumTextJustification As Short
        BottomLeft = 76
        BottomCenter = 67
        BottomRight = 82
    End Enum

    ''' <summary>XData slots: slot 0 holds the piece code (202 marks a mirror line), slot 3 the id.</summary>
    Friend Enum enumXData
        MirrorXData = 0
        AppIDXData = 3
    End Enum

    Friend Enum enumLayer
        lyrGrainLine = 7
        lyrBiasGrain = 17
    End Enum

    Friend Enum enumEntityKind
        ekBLOCKREFENTITY = 14
    End Enum

    ''' <summary>udtLayout.ModuleList codes of the styles placed.</summary>
    Friend Enum enumModules
        gModSizeRange = 4
        gModClientFit = 5
    End Enum

    Friend Enum eLayers
        [DEFAULT] = 0
        GUIDES = 21
    End Enum

    Friend Enum eCustomBox
        AlertStyle = 1
        ConfirmStyleNo = 2
    End Enum

    ''' <summary>frmDialog button tags: btn2 is Yes, btn1 No.</summary>
    Friend Enum eCustomBoxButton
        No = 1
        Yes = 2
    End Enum

    Friend Enum eLayoutSelect
        NewDrawing = 2
        OpenDrawing = 3
    End Enum

    Friend Enum eyeTOOL
        [SELECT] = 0
    End Enum

    Friend Enum eCurrUserTool
        NONE = 0
    End Enum

End Module

''' <summary>
''' Codes shared with the suite's other programs (same values as 002's modSMConstants).
''' </summary>
Module modLYTSharedEnums

    Friend Enum BodyTypeNum
        Women = 0
        Men = 1
        Children = 2
    End Enum

    ' udtGlobal.PatternType: the pattern folder a piece file is read from (6, the layout file, as the
    ' marker editor, modFileTools and PatternType.Hybrid set it)
    Friend Enum PatternTypeNum
        Base = 1
        Tags = 2
        Rules = 3
        Nests = 4
        MTf = 5
        Layout = 6
    End Enum

    Friend Enum ButtonTypeNum
        OK_Only = 1
        Yes_No = 2
    End Enum

    ' The report dialogs (frmOpenReport/frmSaveReport)
    Friend Enum DialogTypeNum
        Open = 0
        Save = 1
    End Enum

End Module
