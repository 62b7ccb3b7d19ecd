Partial Module modLayerConstants
    ' layer numbers the knit facing code names that the shared modLayerConstants lacks: the
    ' facing layers the drafting code pairs with colFacingFront (129), colFacingBack (139) and
    ' colFacingSideFront (177)
    Friend Const NECKLINE_FRONT_LAYER As Integer = 129
    Friend Const NECKLINE_BACK_LAYER As Integer = 139
    Friend Const LINING_SIDEFRONT_LAYER As Integer = 177
End Module
