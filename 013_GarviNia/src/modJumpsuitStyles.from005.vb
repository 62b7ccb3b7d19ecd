' modJumpsuitStyles fields that the 005 routines linked into 013 use and its own modJumpsuitStyles does not declare.
Partial Module modJumpsuitStyles
    Dim FrontFinLength As Double
    Dim BackFinLength As Double
    Dim CbNeckPt As Point2d
    Dim Chest As Double
    Dim HemAllowance As Double
    Dim Cb As Double
    Dim CfNeckPt As Point2d
    Dim FSw As Double

End Module
