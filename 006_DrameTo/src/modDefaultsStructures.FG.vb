Partial Module modDefaultsStructures
    ' members Fit Garments' defaults read and write that 013's and 005's modDefaultsStructures lack
    Partial Structure Defaults
        Dim DartPtHorz As Double
        Dim DartPtVert As Double
    End Structure
End Module
