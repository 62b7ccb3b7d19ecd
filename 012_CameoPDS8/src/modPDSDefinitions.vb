''' <summary>
''' Names 012's code uses that no part declares: layer ids of the drawing header, tool states,
''' object kinds, docker tool ids, dialog types and replies, pattern types and views.
''' Values follow the callers: tool ids are the ones ShowDocker opens each frame for, object
''' kinds are the engine's GetKind values, replies are frmDialog's button tags.
''' </summary>
Module modPDSDefinitions

    ''' <summary>Layers of the drawing header (title block, frame, grid), kept apart from the pattern
    ''' layers (1 to 90) and the two work layers 101 and 102 that SaveNoHeader moves them to.</summary>
    Friend Enum Header
        line = 103
        line1 = 104
        linehi = 105
        linelo = 106
        Text = 107
        text1 = 108
        scale = 109
        style = 110
        width = 111
        vector = 112
        notch = 113
        reference = 114
        construction = 115
        bounding = 116
        attach = 117
        ends = 118
        escape = 119
        handleline = 120
        image = 121
        layout = 122
        layout1 = 123
        grid = 124
        Shrinkage = 125
    End Enum

    ' click states of a drawing tool (lCurrToolState)
    Friend Const TOOL_STATE_0 As Integer = 0
    Friend Const TOOL_STATE_1 As Integer = 1
    Friend Const TOOL_STATE_2 As Integer = 2

    ' engine object kinds (GetKind)
    Friend Const OBJECT_LINE As Integer = objLines
    Friend Const OBJECT_RECT As Integer = objRectangles
    Friend Const OBJECT_SYMBOL As Integer = objSymbols

    ' docker tools (the command ids ShowDocker opens each frame for)
    Friend Const PDS_USERTOOL_CHANGEOBJECTPROPERTIES As Integer = 2032
    Friend Const PDS_USERTOOL_NOTCHESSPECIAL As Integer = 2150
    Friend Const PDS_USERTOOL_OBJECTMANAGER As Integer = 2162
    Friend Const PDS_USERTOOL_PROPERTIES As Integer = 2164
    Friend Const PDS_USERTOOL_PLUS_SYMBOLS As Integer = 2182
    Friend Const PDS_USERTOOL_STYLEFILTER As Integer = 2214
    Friend Const PDS_USERTOOL_UNALIGN As Integer = 2260

    ' selection filter tools: select all like the first selected object by ... (the tool ids of
    ' 011's SelectionFilter: 4004 kind, which BYCOLOR's case matches, 4000 layer, 4001 line type,
    ' 4002 line width; ProcessCommands sends 4001 and 4002 here)
    Friend Const MF_ATTACH_BYCOLOR As Integer = 4004
    Friend Const MF_ATTACH_BYLAYER As Integer = 4000
    Friend Const MF_ATTACH_BYLINEW As Integer = 4002
    Friend Const MF_ATTACH_BYLTYPE As Integer = 4001

    ''' <summary>Program functions kept in glCurrUserTool while a file command runs; KEY_SYMBOL is
    ''' compared with an object kind.</summary>
    Friend Enum gFunctionValue
        KEY_NULL = 0
        KEY_SYMBOL = objSymbols
        KEY_NEW_DRAWING = 9001
        KEY_NEW_CUSTOM_STYLE = 9002
        KEY_NEW_LIBRARY_STYLE = 9003
        KEY_RECENT_FILES = 9004
        KEY_SWITCH_PROGRAM = 9005
    End Enum

    Friend Enum Tools
        eSelect = 0
    End Enum

    ' CustomBox styles and frmDialog replies (button tags)
    Friend Enum MsgType
        OK = MsgBoxOk
        YES_NO = MsgBoxYesNo
        YES_NO_CANCEL = MsgBoxYesNoCancel
        YES = MsgBoxYesNo
    End Enum

    Friend Enum MsgResponse
        ok = 0
        no = MsgNo
        yes = MsgYes
        cancel = MsgCancel
    End Enum

    ' 005's frmOpen asks with CustomBox(sMsg, DialogBoxType.YesNo)
    Friend Enum DialogBoxType
        YesNo = MsgBoxYesNo
    End Enum

    ' frmPatternViewer's file kinds
    Friend Enum ePType
        bPatterns = 0
        bClients = 1
        bGraded = 2
        bBodyCheck = 3
    End Enum

    ' frmPatternViewer's cboShowView items
    Friend Enum StylesView
        ActiveStyles = 0
        DateRange = 1
    End Enum

    Friend Enum CAMLayerType
        DrillHoleLayer = 13
        ArtworkLayer = 19
    End Enum

    ' XData slot of a notch or drill hole type (slots 0-3, 5, 6 hold layer, rules, piece, block)
    Friend Enum CAMXDataID
        NType = 4
    End Enum

    ' udtGlobal.CameoModule of this program
    Friend Enum CameoModule
        Cameo = 1
    End Enum

    ' 011's frmDocker mirror tool draws its mirror line in this colour
    Friend colMirror As System.Drawing.Color = colMirrorLine

    ''' <summary>011's frmTapeMeas saves its settings through this name.</summary>
    Friend Sub UpdateMTFSettings()
        UpdateSettings()
    End Sub

    ''' <summary>
    ''' The angle (radians, as the engine's RotateSelected takes it) that turns gdpP1 about gdpP0 so
    ''' that it moves by the chord dDistance. dDistance beyond the diameter gives a half turn.
    ''' </summary>
    Friend Function CalcRotationAngle(ByVal dDistance As Double) As Double
        Dim dRadius As Double = Math.Sqrt((gdpP1.X - gdpP0.X) ^ 2 + (gdpP1.Y - gdpP0.Y) ^ 2)
        If dRadius = 0 Then Return 0
        Return Math.Sign(dDistance) * 2 * Math.Asin(Math.Min(1.0, Math.Abs(dDistance) / (2 * dRadius)))
    End Function

End Module
