Partial Module modDefaultsStructures
    ' members the 005 code reads and writes that 013's modDefaultsStructures lacks (types as 010's)
    Partial Structure Defaults
        Dim FTorsoDartPosition As Double
        Dim SleeveLength As Double
        Dim SktFinLength As Double
    End Structure
    Partial Structure Shell
        Dim FTorsoDartPosition As Double
        Dim FNeckHeight As Double
        Dim FNeckWidth As Double
        Dim BNeckHeight As Double
        Dim BNeckWidth As Double
        Dim CrotchWidth As Double
        Dim ZeroEase As Boolean
    End Structure
End Module
