Imports Xunit

Public Class ParallelLineTests

    <Fact>
    Public Sub ParallelLinesLeaveThePointAsItWas()
        Dim dpInt As Point2d = Pt(9, 9)
        modCalculations.FindInt(Pt(0, 0), Pt(1, 1), Pt(0, 1), Pt(2, 3), dpInt)
        AssertPoint(9, 9, dpInt)
        ' Two verticals.
        modCalculations.FindInt(Pt(1, 0), Pt(1, 5), Pt(3, 0), Pt(3, -5), dpInt)
        AssertPoint(9, 9, dpInt)
        ' One line twice.
        modCalculations.FindInt(Pt(0, 0), Pt(2, 1), Pt(4, 2), Pt(6, 3), dpInt)
        AssertPoint(9, 9, dpInt)
    End Sub

    <Fact>
    Public Sub EdgeSquaredOutAtBothEndsIsParallel()
        ' A seam allowance of 1 to the left of the edge (0, 0) to (4, 3), as the drafts build it: a
        ' point 1 along the edge from each end, turned square off it.
        Dim dpA As Point2d = Pt(0, 0)
        Dim dpB As Point2d = Pt(4, 3)
        Dim dpA1 As Point2d, dpB1 As Point2d
        modCalculations.Locate(dpA, dpB, 1, dpA1) : modCalculations.LinePt(dpA, dpA1, 1, Math.PI / 2, dpA1)
        modCalculations.Locate(dpB, dpA, 1, dpB1) : modCalculations.LinePt(dpB, dpB1, 1, -Math.PI / 2, dpB1)
        AssertPoint(-0.6, 0.8, dpA1)
        AssertPoint(3.4, 3.8, dpB1)
        Assert.Equal(0.0, modCalculations.CalcAngle(dpA, dpB, Pt(dpA.X + dpB1.X - dpA1.X, dpA.Y + dpB1.Y - dpA1.Y)), 10)
    End Sub

End Class
