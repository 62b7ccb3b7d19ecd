' modSkirtStyles routines of modSkirtStyles.14.vb that 004, 007, 010 also compile each (linked).
Option Strict Off
Option Explicit On
Imports PLU2007.LIBApplication

Partial Module modSkirtStyles

    '--------------------------------------------------------------------------------------------------------
    Friend Sub DrawSkirtCrotchTuck(ByVal CfWaistPt As modStructures.Point2d, ByVal FSideHip As modStructures.Point2d)
        'The crotch length reference line
        dpP0.X = CfWaistPt.X
        dpP0.Y = FSideHip.Y
        DrawDartCenter(dpP0, FSideHip)
        'Seated figure crotch tuck
        dpP0.X = CfWaistPt.X
        dpP0.Y = FSideHip.Y + 0.5
        dpP1.X = CfWaistPt.X - 0.25
        dpP1.Y = FSideHip.Y + 0.5
        DrawArcMarkings(dpP0, dpP1, FSideHip)
        dpP0.X = CfWaistPt.X
        dpP0.Y = FSideHip.Y - 0.5
        dpP1.X = CfWaistPt.X - 0.25
        dpP1.Y = FSideHip.Y - 0.5
        DrawArcMarkings(dpP0, dpP1, FSideHip)
    End Sub

End Module
