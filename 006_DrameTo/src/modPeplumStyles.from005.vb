' modPeplumStyles fields that the 005 routines linked into 006 use and its own modPeplumStyles does not declare.
Partial Module modPeplumStyles
    Dim bReturnVal As Boolean
    Dim FCwd As Double
    Dim BCwd As Double
    Dim FDart As Double
    Dim BDart As Double
    Dim CfWaistPt As modStructures.Point2d
    Dim CbWaistPt As modStructures.Point2d
    Dim FSideHip As modStructures.Point2d
    Dim BSideHip As modStructures.Point2d
    Dim BChest As Double
    Dim BSideWaist As modStructures.Point2d
    Dim dpP0 As modStructures.Point2d
    Dim dpP1 As modStructures.Point2d
    Dim FChest As Double
    Dim FWaist As Double
    Dim FSideWaist As modStructures.Point2d
    Dim FHip As Double
    Dim BHip As Double
    Dim BWaist As Double
    Dim FExtension As Double
    Dim BExtension As Double

End Module
