Partial Module modDefaultsStructures
    ' members the knit fit and design defaults read and write that the shared modDefaultsStructures
    ' (013's, with 005's additions) lacks
    Partial Structure Defaults
        Dim FrontDartName As String
        Dim FDarts As Integer
        Dim BackDarts As Integer
        Dim DartPtVert As Double
        Dim DartPtHorz As Double
    End Structure
    Partial Structure Shell
        Dim FDarts As Integer
        Dim WaistFit As Integer
        Dim ShldBust As Double
        Dim BustApex As Double
    End Structure
End Module
