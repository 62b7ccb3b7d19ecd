' Checks Locate, which puts a point the given distance from the first point along the line toward
' the second. It goes past either end when the distance is longer than the line or negative.
Imports Xunit

Public Class PointAlongLineTests

    <Fact>
    Public Sub LocatedPointLiesTowardTheSecondPoint()
        Dim dpReturn As Point2d
        modCalculations.Locate(Pt(0, 0), Pt(10, 0), 4, dpReturn)
        AssertPoint(4, 0, dpReturn)
        ' The 3-4-5 line from (1, 1) to (4, 5): 2.5 along is half way.
        modCalculations.Locate(Pt(1, 1), Pt(4, 5), 2.5, dpReturn)
        ' A run of (3, 4) over a length of 5 steps (0.6, 0.8) per unit, so 2.5 along is (1 + 1.5,
        ' 1 + 2).
        AssertPoint(2.5, 3, dpReturn)
    End Sub

    <Fact>
    Public Sub DistanceLongerThanTheLineGoesPastTheSecondPoint()
        Dim dpReturn As Point2d
        ' 10 along a line of 5 is twice its run: (1 + 6, 1 + 8).
        modCalculations.Locate(Pt(1, 1), Pt(4, 5), 10, dpReturn)
        AssertPoint(7, 9, dpReturn)
    End Sub

    <Fact>
    Public Sub NegativeDistanceGoesBackPastTheFirstPoint()
        Dim dpReturn As Point2d
        modCalculations.Locate(Pt(0, 0), Pt(0, 10), -2, dpReturn)
        AssertPoint(0, -2, dpReturn)
    End Sub

    <Fact>
    Public Sub VerticalLineKeepsItsX()
        Dim dpReturn As Point2d
        modCalculations.Locate(Pt(-7.3, 30), Pt(-7.3, -20), 6, dpReturn)
        ' X is compared exactly, with no rounding allowed.
        Assert.Equal(-7.3, dpReturn.X)
        Assert.Equal(24.0, dpReturn.Y, 10)
    End Sub

    <Fact>
    Public Sub ReturnedPointMayBeTheSecondPoint()
        ' Callers write Locate(P0, P3, Width, P3) to shorten or stretch a line in place.
        Dim dpP0 As Point2d = Pt(0, 0)
        Dim dpP3 As Point2d = Pt(6, 8)
        modCalculations.Locate(dpP0, dpP3, 5, dpP3)
        AssertPoint(3, 4, dpP3)
    End Sub

    <Fact>
    Public Sub LineOfNoLengthReturnsItsPoint()
        ' Starting the output at (9, 9) shows it is overwritten with the first point, not left as
        ' it was.
        Dim dpReturn As Point2d = Pt(9, 9)
        modCalculations.Locate(Pt(2, 3), Pt(2, 3), 4, dpReturn)
        AssertPoint(2, 3, dpReturn)
    End Sub

End Class
