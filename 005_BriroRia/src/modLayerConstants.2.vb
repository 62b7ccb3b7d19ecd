Partial Module modLayerConstants
    ' layer numbers and colours the 005 code names that 006's modLayerConstants lacks
    Friend Const lyrFShape As Integer = 100
    Friend Const lyrFSideShape As Integer = 102
    Friend Const lyrBShape As Integer = 104
    Friend Const lyrBSideShape As Integer = 105
    Friend colLtCollar As Color = System.Drawing.Color.DarkBlue
    Friend Const UCollar As Integer = 116
    Friend Const LCollar As Integer = 117
    Friend Const LAY_FACING_BACK As Integer = 139
    Friend Const LAY_FACING_SIDE_BACK As Integer = 178
    Friend Const LAY_FACING_SIDE_FRONT As Integer = 177
    Friend colFacingSideFront As Color = System.Drawing.Color.DarkGreen
    Friend colFacingSideBack As Color = System.Drawing.Color.DarkRed
    Friend Const LAY_FACING_FRONT As Integer = 129
    ' The pant seams' layers are their pieces' (modPantLengths.6 pairs each with its piece's colour): side back 113, back 112,
    ' front 108, side front 109, as modPantLengths.5 writes them.
    Friend Const BSSeamline As Integer = 113
    Friend Const BInseam As Integer = 112
    Friend Const FInseam As Integer = 108
    Friend Const FSSeamline As Integer = 109
    Friend colSleeveShort As Color = System.Drawing.Color.DarkOrchid
    Friend colSleeveShortBack As Color = System.Drawing.Color.DarkGoldenrod
    Friend Const layWaistband As Integer = 135
    Friend Const layFlyFrontU As Integer = 305
    Friend Const layFlyFront As Integer = 306
    Friend Const layFrontU As Integer = 307
    Friend Const layBWaistband As Integer = 308
    Friend Const layStraps As Integer = 143
    Friend colFacingLowerFront As Color = System.Drawing.Color.CornflowerBlue
    Friend colFacingLowerBack As Color = System.Drawing.Color.DarkBlue
    Friend colBlock1 As Color = System.Drawing.Color.DarkGreen
    Friend colBlock2 As Color = System.Drawing.Color.DarkRed
    Friend colPocket4A As Color = System.Drawing.Color.DarkOrchid
    Friend colPocket5 As Color = System.Drawing.Color.DarkGoldenrod
    Friend colPocket5A As Color = System.Drawing.Color.CornflowerBlue
    Friend colPocket6 As Color = System.Drawing.Color.DarkBlue
    Friend colPocket6A As Color = System.Drawing.Color.DarkGreen
    Friend colPocket7 As Color = System.Drawing.Color.DarkRed
    Friend colPocket7A As Color = System.Drawing.Color.DarkOrchid
    Friend colPocket8 As Color = System.Drawing.Color.DarkGoldenrod
    Friend colPocket8A As Color = System.Drawing.Color.CornflowerBlue
    Friend colPocket1 As Color = System.Drawing.Color.DarkBlue
    Friend colPocket1A As Color = System.Drawing.Color.DarkGreen
    Friend colPocket2 As Color = System.Drawing.Color.DarkRed
    Friend colPocket2A As Color = System.Drawing.Color.DarkOrchid
    Friend colPocket3 As Color = System.Drawing.Color.DarkGoldenrod
    Friend colPocket3A As Color = System.Drawing.Color.CornflowerBlue
    Friend colPocket4 As Color = System.Drawing.Color.DarkBlue
    Friend colFlap5 As Color = System.Drawing.Color.DarkGreen
    Friend colFlap6 As Color = System.Drawing.Color.DarkRed
    Friend colFlap7 As Color = System.Drawing.Color.DarkOrchid
    Friend colFlap8 As Color = System.Drawing.Color.DarkGoldenrod
    Friend colPocketBag2 As Color = System.Drawing.Color.CornflowerBlue
    Friend colSleeveGusset As Color = System.Drawing.Color.DarkBlue
End Module
