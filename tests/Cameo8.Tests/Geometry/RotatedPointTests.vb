Imports Xunit

''' <summary>
''' LinePt: the second point turned about the first by an angle (radians, counter-clockwise
''' positive); the distance passed is the caller's length of that line.
''' </summary>
Public Class RotatedPointTests

    <Fact>
    Public Sub TheTurnedPointKeepsItsDistanceFromThePivot()
        ' The pockets' helper line: a point located 1.25 down an edge 10 long, turned square off it
        ' with the edge's length passed, lies 1.25 off the edge.
        Dim dpReturn As Point2d
        modCalculations.LinePt(Pt(0, 10), Pt(0, 8.75), 10, -Math.PI / 2, dpReturn)
        AssertPoint(-1.25, 10, dpReturn)
    End Sub

    <Fact>
    Public Sub RightAngleIsSquareToTheLineOnTheLeft()
        Dim dpReturn As Point2d
        modCalculations.LinePt(Pt(0, 0), Pt(2, 0), 2, Math.PI / 2, dpReturn)
        AssertPoint(0, 2, dpReturn)
        ' Along (3, 4) the left square is (-4, 3).
        modCalculations.LinePt(Pt(1, 1), Pt(4, 5), 5, Math.PI / 2, dpReturn)
        AssertPoint(-3, 4, dpReturn)
    End Sub

    <Fact>
    Public Sub NegativeRightAngleIsSquareToTheLineOnTheRight()
        Dim dpReturn As Point2d
        modCalculations.LinePt(Pt(0, 0), Pt(2, 0), 2, -Math.PI / 2, dpReturn)
        AssertPoint(0, -2, dpReturn)
        ' A sleeve's wrist line: a point located 8 from the top wrist point back toward the neck
        ' (+X), turned by minus a right angle, is the bottom wrist point.
        modCalculations.LinePt(Pt(-31, 10), Pt(-23, 10), 8, -Math.PI / 2, dpReturn)
        AssertPoint(-31, 2, dpReturn)
    End Sub

    <Fact>
    Public Sub FortyFiveDegrees()
        Dim dpReturn As Point2d
        modCalculations.LinePt(Pt(0, 0), Pt(Math.Sqrt(2), 0), Math.Sqrt(2), Math.PI / 4, dpReturn)
        AssertPoint(1, 1, dpReturn)
    End Sub

    <Fact>
    Public Sub HalfTurnPointsBackward()
        Dim dpReturn As Point2d
        modCalculations.LinePt(Pt(1, 1), Pt(4, 5), 5, Math.PI, dpReturn)
        AssertPoint(-2, -3, dpReturn)
    End Sub

    <Fact>
    Public Sub TurningAHemPointAboutTheKneeKeepsTheLegLength()
        ' The side seam from the knee (0, 0) down to the hem (0, -10) flared by 1: the hem point
        ' swings out to +X and stays 10 from the knee.
        Dim dpKnee As Point2d = Pt(0, 0)
        Dim dpHem As Point2d = Pt(0, -10)
        Dim dAngle As Double = modCalculations.INCHtoRAD(dpKnee, dpHem, 1)
        modCalculations.LinePt(dpKnee, dpHem, modCalculations.LINELENGTH(dpKnee, dpHem), dAngle, dpHem)
        AssertPoint(10 * Math.Sin(0.1), -10 * Math.Cos(0.1), dpHem)
        Assert.Equal(10.0, modCalculations.LINELENGTH(dpKnee, dpHem), 10)
    End Sub

    <Fact>
    Public Sub StepsRoundAnArcFromItsCentre()
        ' Stepping a quarter turn from the start point of a circle of radius 2 about (1, 1).
        Dim dpReturn As Point2d
        modCalculations.LinePt(Pt(1, 1), Pt(3, 1), 2, Math.PI / 2, dpReturn)
        AssertPoint(1, 3, dpReturn)
    End Sub

End Class
