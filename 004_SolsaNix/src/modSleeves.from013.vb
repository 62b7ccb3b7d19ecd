' modSleeves fields that the 013 routines linked into 004 use and its own modSleeves does not declare.
Partial Module modSleeves
    Dim XOffset As Double
    Dim TopCap As Point2d
    Dim P6 As Point2d

End Module
