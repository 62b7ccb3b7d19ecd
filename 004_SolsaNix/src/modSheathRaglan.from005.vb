' modSheathRaglan fields that the 005 routines linked into 004 use and its own modSheathRaglan does not declare.
Partial Module modSheathRaglan
    ''' <summary>
    ''' Dim at module level is Private, so these fields are seen only by code in modSheathRaglan.
    ''' Any part of the module can see them, and they keep their values between calls. A routine
    ''' that reads one before anything sets it gets 0 or an all-zero point.
    ''' </summary>
    Dim bReturnVal As Boolean
    Dim dSleeveCapHeight As Double
    Dim FLDartPoint As modStructures.Point2d
    ''' <summary>
    ''' FExtension, BExtension and the other fields sharing a name with fields in other modules are
    ''' separate storage per module. A value set in one module is not seen in another.
    ''' </summary>
    Dim FExtension As Double
    Dim BExtension As Double
    Dim FArmDepth As modStructures.Point2d
    Dim NeckPt As modStructures.Point2d
    Dim ShoulderPt As modStructures.Point2d
    Dim TopWristPt As modStructures.Point2d
    Dim BottomWristPt As modStructures.Point2d
    Dim BHip As Double
    Dim HemAllowance As Double
    Dim FrontFinLength As Double
    Dim BackFinLength As Double
    Dim SideFrontFinLength As Double
    Dim SideBackFinLength As Double
    Dim dpP0 As modStructures.Point2d
    Dim dpP1 As modStructures.Point2d
    Dim FChest As Double
    Dim Depth As Double
    Dim FHip As Double
    Dim FWaist As Double
    Dim BWaist As Double
    Dim FSideWaist As modStructures.Point2d
    Dim P0 As modStructures.Point2d
    Dim P1 As modStructures.Point2d
    Dim P2 As modStructures.Point2d
    Dim P3 As modStructures.Point2d
    Dim P4 As modStructures.Point2d
    Dim LegLength As Double
    Dim FUDartPoint As modStructures.Point2d
    Dim FTopWrist As modStructures.Point2d
    Dim BArmDepth As modStructures.Point2d
    Dim BMidNeck As modStructures.Point2d
    Dim BSideWaist As modStructures.Point2d
    Dim BChest As Double

End Module
