Imports Xunit

''' <summary>
''' Point checks for the geometry tests: each coordinate to 6 decimal places.
''' </summary>
Friend Module GeometryAssert

    Friend Function Pt(ByVal dX As Double, ByVal dY As Double) As Point2d
        Pt.X = dX
        Pt.Y = dY
    End Function

    Friend Sub AssertPoint(ByVal dX As Double, ByVal dY As Double, ByVal dpActual As Point2d)
        Assert.Equal(dX, dpActual.X, 6)
        Assert.Equal(dY, dpActual.Y, 6)
    End Sub

End Module
