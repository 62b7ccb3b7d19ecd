''' <summary>
''' The numbers 005's measurement modules read as Globals.*: slots of the txtMeasure and
''' picMeasPhoto control arrays (the same as modConstants' m* numbers), body types (the order of
''' frmMeasure.cmbBodyType), stretch types (udtSetting.StretchType) and module numbers.
''' </summary>
Module Globals

    ' cmbBodyType: Women, Men, Children
    Friend Const FEMALE As Integer = 0
    Friend Const CHILD As Integer = 2

    ' txtMeasure slots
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
    Friend Const iBUST_DEPTH As Integer = 12
    Friend Const iBUST_POINT As Integer = 13
    Friend Const iBRA_BUST_CIR As Integer = 14
    Friend Const iBRA_BUST_PT As Integer = 15
    Friend Const iBUST_MOUND As Integer = 16
    Friend Const iBUST_CURVE As Integer = 17
    Friend Const iBUST_RADIUS As Integer = 18

    ' picMeasPhoto slots
    Friend Const iPHOTO_1 As Integer = 1
    Friend Const iPHOTO_2 As Integer = 2
    Friend Const iPHOTO_3 As Integer = 3

    ' Stretch types, as the comments of the stretch routines number them
    Friend Const iNOSTRETCH As Integer = 0
    Friend Const i5PCT As Integer = 1
    Friend Const i8PCT As Integer = 2
    Friend Const i12PCT As Integer = 3
    Friend Const i15PCT As Integer = 4
    Friend Const i30PCT As Integer = 5
    Friend Const i50PCT As Integer = 6
    Friend Const i4WAYSTRETCH As Integer = 7
    Friend Const i3WAYSTRETCH As Integer = 8

    ' Library garment types that get their own ease
    Friend Const iINNERDRESS As Integer = 30
    Friend Const iBABYBLANKETS As Integer = 31
    Friend Const iPATTCHART As Integer = 32

    ' Library modules that need the derived bust measurements (VELSANIA sets CameoModule 6)
    Friend Const VELSANIA As Integer = 6
    Friend Const rVELSANIA As Integer = 12
    Friend Const IHP As Integer = 13
    Friend Const ICO As Integer = 14

End Module
