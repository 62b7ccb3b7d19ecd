' modDefaultsStructures fields that the 005 routines linked into 004 use and its own modDefaultsStructures does not declare.
Partial Module modDefaultsStructures
    Partial Structure Defaults
        Dim FlareDepth As Integer
        Dim UFDartLength As Double
        Dim UBDartLength As Double
        Dim LFDartLength As Double
        Dim LBDartLength As Double
        Dim BShoulderDartLength As Double
        Dim FDartPosition As Double
        Dim BDartPosition As Double
        Dim BTorsoDartPosition As Double
        Dim NumFTorsoDarts As Integer
        Dim NumBTorsoDarts As Integer
        Dim NumFWaistDarts As Integer
        Dim NumBWaistDarts As Integer
        Dim StretchType As Integer
        Dim FTorsoDartPosition As Double
        Dim SleeveLength As Double
        Dim SktFinLength As Double
    End Structure
    Partial Structure Shell
        Dim UFDartLength As Double
        Dim UBDartLength As Double
        Dim LFDartLength As Double
        Dim LBDartLength As Double
        Dim BTorsoDartPosition As Double
        Dim FDartPosition As Double
        Dim BDartPosition As Double
        Dim NumFTorsoDarts As Integer
        Dim NumBTorsoDarts As Integer
        Dim NumFWaistDarts As Integer
        Dim NumBWaistDarts As Integer
        Dim FTorsoDartPosition As Double
    End Structure

End Module
