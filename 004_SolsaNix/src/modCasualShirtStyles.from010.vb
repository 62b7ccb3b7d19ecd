' modCasualShirtStyles fields that the 010 routines linked into 004 use and its own modCasualShirtStyles does not declare.
Partial Module modCasualShirtStyles
    Dim FArmDepth As Point2d
    Dim NeckPt As Point2d
    Dim ShoulderPt As Point2d
    Dim FExtension As Double
    Dim BExtension As Double
    Dim dpP0 As Point2d
    Dim dpP1 As Point2d
    Dim dpP2 As Point2d
    Dim Depth As Double
    Dim FChest As Double
    Dim BChest As Double
    Dim FWaist As Double
    Dim BWaist As Double
    Dim FHip As Double
    Dim BHip As Double
    Dim FinLength As Double
    Dim HemAllowance As Double
    Dim BArmDepth As Point2d
    Dim dBackExtension As Double
    Dim P0 As Point2d

End Module
