Imports Xunit

Public Class MidPointTests

    <Fact>
    Public Sub LocateMidIsHalfWay()
        Dim dpMid As Point2d
        modCalculations.LocateMid(Pt(2, 4), Pt(6, -2), dpMid)
        AssertPoint(4, 1, dpMid)
    End Sub

    <Fact>
    Public Sub LocateMid1ReturnsTheSamePoint()
        AssertPoint(4, 1, modCalculations.LocateMid1(Pt(2, 4), Pt(6, -2)))
        ' A waist dart 1 wide centred on X = -3.
        AssertPoint(-3, 0, modCalculations.LocateMid1(Pt(-2.5, 0), Pt(-3.5, 0)))
    End Sub

    <Fact>
    Public Sub MidOfAnArcIsHalfWayAlongIt()
        Dim dpMid As Point2d
        ' Quarter circle of radius 5 about the origin, from (5, 0) through (4, 3) to (0, 5).
        modCalculations.LocateMidArc(Pt(5, 0), Pt(4, 3), Pt(0, 5), dpMid)
        AssertPoint(5 / Math.Sqrt(2), 5 / Math.Sqrt(2), dpMid)
        ' Half circle over the top from (-5, 0) through (3, 4) to (5, 0).
        modCalculations.LocateMidArc(Pt(-5, 0), Pt(3, 4), Pt(5, 0), dpMid)
        AssertPoint(0, 5, dpMid)
    End Sub

    <Fact>
    Public Sub MidOfAnArcFollowsItsMiddlePoint()
        Dim dpMid As Point2d
        ' From (5, 0) through (-5, 0) to (0, 5) the arc goes the long way, clockwise, so its
        ' middle lies three eighths of a turn from the start, at -135 degrees.
        modCalculations.LocateMidArc(Pt(5, 0), Pt(-5, 0), Pt(0, 5), dpMid)
        AssertPoint(-5 / Math.Sqrt(2), -5 / Math.Sqrt(2), dpMid)
    End Sub

    <Fact>
    Public Sub MidOfASymmetricArcIsItsMiddlePoint()
        ' The purse flap top: (0, 4) through (3.5, 3.75) to (7, 4).
        Dim dpMid As Point2d
        modCalculations.LocateMidArc(Pt(0, 4), Pt(3.5, 3.75), Pt(7, 4), dpMid)
        AssertPoint(3.5, 3.75, dpMid)
    End Sub

    <Fact>
    Public Sub PointsInLineGiveTheMidOfTheEnds()
        Dim dpMid As Point2d
        modCalculations.LocateMidArc(Pt(0, 0), Pt(1, 1), Pt(4, 4), dpMid)
        AssertPoint(2, 2, dpMid)
    End Sub

End Class
