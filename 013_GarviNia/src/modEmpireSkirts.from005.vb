' modEmpireSkirts fields that the 005 routines linked into 013 use and its own modEmpireSkirts does not declare.
Partial Module modEmpireSkirts
    Dim dPleatWidth As Double
    Dim HemAllowance As Double
    Dim FExtension As Double
    Dim BExtension As Double
    Dim dpP2 As Point2d

End Module
