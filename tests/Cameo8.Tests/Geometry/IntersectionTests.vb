Imports Xunit

''' <summary>
''' FindInt: where the line through the first two points crosses the line through the next two.
''' </summary>
Public Class IntersectionTests

    <Fact>
    Public Sub PrincessLineMeetsTheHemline()
        ' A vertical princess line through (-7, 30) and a level hemline at Y 24 meet at (-7, 24).
        Dim dpNPI As Point2d
        modCalculations.FindInt(Pt(-7, 30), Pt(-7, -20), Pt(-15, 24), Pt(0, 24), dpNPI)
        AssertPoint(-7, 24, dpNPI)
    End Sub

    <Fact>
    Public Sub LinesRunOnPastTheirPoints()
        Dim dpInt As Point2d
        modCalculations.FindInt(Pt(0, 0), Pt(1, 1), Pt(4, 0), Pt(4, 1), dpInt)
        AssertPoint(4, 4, dpInt)
        ' A short level line at Y 2 and the line from (1, 0) to (3, 2) meet at that line's end.
        modCalculations.FindInt(Pt(0, 2), Pt(0.25, 2), Pt(1, 0), Pt(3, 2), dpInt)
        AssertPoint(3, 2, dpInt)
    End Sub

    <Fact>
    Public Sub SlantedLines()
        ' y = 2x and y = -x + 6 cross at (2, 4).
        Dim dpInt As Point2d
        modCalculations.FindInt(Pt(0, 0), Pt(1, 2), Pt(0, 6), Pt(6, 0), dpInt)
        AssertPoint(2, 4, dpInt)
    End Sub

    <Fact>
    Public Sub ReturnedPointMayBeAnInput()
        Dim dpP0 As Point2d = Pt(0, 6)
        modCalculations.FindInt(Pt(0, 0), Pt(1, 2), dpP0, Pt(6, 0), dpP0)
        AssertPoint(2, 4, dpP0)
    End Sub

End Class
