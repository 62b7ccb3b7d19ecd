' Checks LENGTHOFARC, the length of the arc from the first point through the second to the third.
' The middle point picks which way round the circle the arc runs, and three points in a line give
' the straight distance between the ends.
Imports Xunit

Public Class ArcLengthTests

    <Fact>
    Public Sub QuarterCircle()
        ' Radius 5 from (5, 0) through (3, 4) to (0, 5): a quarter of 10 pi.
        Assert.Equal(2.5 * Math.PI, modCalculations.LENGTHOFARC(Pt(5, 0), Pt(3, 4), Pt(0, 5)), 10)
    End Sub

    <Fact>
    Public Sub HalfCircleEitherWay()
        Assert.Equal(5 * Math.PI, modCalculations.LENGTHOFARC(Pt(-5, 0), Pt(3, 4), Pt(5, 0)), 10)
        Assert.Equal(5 * Math.PI, modCalculations.LENGTHOFARC(Pt(5, 0), Pt(3, 4), Pt(-5, 0)), 10)
        ' A middle point below the axis takes the lower half instead, which has the same length.
        Assert.Equal(5 * Math.PI, modCalculations.LENGTHOFARC(Pt(5, 0), Pt(3, -4), Pt(-5, 0)), 10)
    End Sub

    <Fact>
    Public Sub MiddlePointChoosesTheLongWay()
        ' (5, 0) to (0, 5) through (-5, 0) is three quarters of the circle.
        Assert.Equal(7.5 * Math.PI, modCalculations.LENGTHOFARC(Pt(5, 0), Pt(-5, 0), Pt(0, 5)), 10)
    End Sub

    <Fact>
    Public Sub ArcAwayFromTheOrigin()
        ' The quarter circle moved to centre (100, -40).
        Assert.Equal(2.5 * Math.PI, modCalculations.LENGTHOFARC(Pt(105, -40), Pt(103, -36), Pt(100, -35)), 8)
    End Sub

    <Fact>
    Public Sub PointsInLineGiveTheStraightLength()
        Assert.Equal(2 * Math.Sqrt(2), modCalculations.LENGTHOFARC(Pt(0, 0), Pt(1, 1), Pt(2, 2)), 10)
    End Sub

End Class
