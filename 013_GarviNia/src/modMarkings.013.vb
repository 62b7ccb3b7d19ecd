' 013 draws the centre seam marks with the usual increment of 1 (005's modMarkings: "iIncrement is
' usually 1 unless seam allowances are square to legs") and leaves it out.
' A call that names no direction (modCollectionsCollars, modDecoSkirts.2: the upper mark of each pair) draws upward.
Partial Module modMarkings

    Friend Sub DrawVerticalCenterSeams(ByVal dpP0 As modStructures.Point2d, ByVal dSeamAll As Double, Optional ByVal bAdd As Boolean = True)
        DrawVerticalCenterSeams(dpP0, dSeamAll, bAdd, 1)
    End Sub

    Friend Sub DrawHorzCenterSeams(ByVal dpP0 As modStructures.Point2d, ByVal dSeamAll As Double, ByVal bAdd As Boolean)
        DrawHorzCenterSeams(dpP0, dSeamAll, bAdd, 1)
    End Sub

End Module
