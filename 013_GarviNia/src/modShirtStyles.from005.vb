' modShirtStyles fields that the 005 routines linked into 013 use and its own modShirtStyles does not declare.
Partial Module modShirtStyles
    Dim Cb As Double
    Dim HemAllowance As Double
    Dim FNeckPt As Point2d
    Dim FShoulderPt As Point2d
    Dim Fb As Double
    Dim Bsw As Double
    Dim Neck As Double
    Dim BladeLevel As Double
    Dim BShHt As Double
    Dim FShHt As Double
    Dim Ff As Double
    Dim FSw As Double
    Dim Chest As Double
    Dim RiseA As Double
    Dim RiseB As Double
    Dim FShRise As Double
    Dim MidChest As Point2d
    Dim CbBotPt As Point2d
    Dim CbTopPt As Point2d
    Dim CfTopPt As Point2d
    Dim CfBotPt As Point2d

End Module
