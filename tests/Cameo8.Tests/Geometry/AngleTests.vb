' Pins down the angle helpers. CalcAngle gives the signed turn in radians from the ray vertex to
' second point to the ray vertex to third point, counter-clockwise positive. LinePt turned by that
' angle lands on the second ray. INCHtoRAD divides an arc length by a radius, and DEG2RAD and
' RAD2DEG convert both ways.
Imports Xunit

Public Class AngleTests

    <Fact>
    Public Sub CalcAngleIsSignedCounterClockwise()
        Assert.Equal(Math.PI / 2, modCalculations.CalcAngle(Pt(0, 0), Pt(1, 0), Pt(0, 1)), 10)
        ' Swapping the two rays flips the sign.
        Assert.Equal(-Math.PI / 2, modCalculations.CalcAngle(Pt(0, 0), Pt(0, 1), Pt(1, 0)), 10)
        ' At the vertex (1, 1): from (2, 2) to (1, 3) is 45 degrees counter-clockwise.
        Assert.Equal(Math.PI / 4, modCalculations.CalcAngle(Pt(1, 1), Pt(2, 2), Pt(1, 3)), 10)
        ' Rays pointing opposite ways give +PI, not -PI.
        Assert.Equal(Math.PI, modCalculations.CalcAngle(Pt(0, 0), Pt(1, 0), Pt(-3, 0)), 10)
    End Sub

    <Fact>
    Public Sub TurningByCalcAngleReachesTheSecondLine()
        Dim dpReturn As Point2d
        ' (3, 4) lies at about 53.13 degrees and (-5, 0) at 180, so the turn is about 126.87
        ' degrees. Both points are 5 from the pivot, so the turned point lands on (-5, 0).
        Dim dAngle As Double = modCalculations.CalcAngle(Pt(0, 0), Pt(3, 4), Pt(-5, 0))
        modCalculations.LinePt(Pt(0, 0), Pt(3, 4), 5, dAngle, dpReturn)
        AssertPoint(-5, 0, dpReturn)
    End Sub

    <Fact>
    Public Sub TwiceCalcAngleMirrorsAboutTheReferenceLine()
        ' Folding a dart leg about the level line through its end, as the fold-dart tool does.
        Dim dpReturn As Point2d
        Dim dAngle As Double = modCalculations.CalcAngle(Pt(0, 0), Pt(3, 4), Pt(-5, 0))
        modCalculations.LinePt(Pt(0, 0), Pt(3, 4), 5, dAngle * 2, dpReturn)
        AssertPoint(3, -4, dpReturn)
    End Sub

    <Fact>
    Public Sub InchToRadIsTheArcOverTheRadius()
        Assert.Equal(0.1, modCalculations.INCHtoRAD(Pt(0, 0), Pt(0, -10), 1), 10)
        ' Twice the radius, half the angle.
        Assert.Equal(0.05, modCalculations.INCHtoRAD(Pt(0, 0), Pt(0, -20), 1), 10)
        ' (1, 1) to (4, 5) is 5 long, so 1.25 / 5 is 0.25.
        Assert.Equal(0.25, modCalculations.INCHtoRAD(Pt(1, 1), Pt(4, 5), 1.25), 10)
    End Sub

    <Fact>
    Public Sub DegreesAndRadians()
        Assert.Equal(Math.PI, modCalculations.DEG2RAD(180), 10)
        Assert.Equal(Math.PI / 2, modCalculations.DEG2RAD(90), 10)
        Assert.Equal(-Math.PI / 4, modCalculations.DEG2RAD(-45), 10)
        Assert.Equal(90.0, modCalculations.RAD2DEG(Math.PI / 2), 10)
        Assert.Equal(-180.0, modCalculations.RAD2DEG(-Math.PI), 10)
        Assert.Equal(37.5, modCalculations.RAD2DEG(modCalculations.DEG2RAD(37.5)), 10)
    End Sub

End Class
