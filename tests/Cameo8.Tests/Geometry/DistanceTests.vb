Imports Xunit

Public Class DistanceTests

    <Fact>
    Public Sub LineLengthIsTheStraightDistance()
        ' 3 across and 4 up make 5.
        Assert.Equal(5.0, modCalculations.LINELENGTH(Pt(0, 0), Pt(3, 4)), 10)
        ' 3 across and 4 down, away from the origin, also make 5.
        Assert.Equal(5.0, modCalculations.LINELENGTH(Pt(-1, 2), Pt(2, -2)), 10)
    End Sub

    <Fact>
    Public Sub LineLengthIsTheSameBothWays()
        Assert.Equal(modCalculations.LINELENGTH(Pt(2, 7), Pt(-4, 1)), modCalculations.LINELENGTH(Pt(-4, 1), Pt(2, 7)))
    End Sub

    <Fact>
    Public Sub PointToItselfIsZero()
        Assert.Equal(0.0, modCalculations.LINELENGTH(Pt(1.5, -2.5), Pt(1.5, -2.5)))
    End Sub

End Class
