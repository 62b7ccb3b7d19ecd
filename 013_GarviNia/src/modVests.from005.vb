' modVests fields that the 005 routines linked into 013 use and its own modVests does not declare.
Partial Module modVests
    Dim HemAllowance As Double
    Dim FrontFinLength As Double
    Dim LegLength As Double
    Dim dAngle As Double
    Dim bReturnVal As Boolean
    Dim CbNeckPt As Point2d

End Module
