''' <summary>
''' Plane geometry shared by every drafting program. Points are the program's own
''' modStructures.Point2d, with Y up. Angles are radians and turn counter-clockwise when positive
''' (clockwise negative), as the arcs of the drawing do. Input points are passed ByVal, so a caller
''' may hand the same variable in as an input and as the returned point.
''' The programs also reach this module as modCalc (a project Import alias).
''' </summary>
Module modCalculations

    ''' <summary>
    ''' Straight distance between two points.
    ''' </summary>
    Friend Function LINELENGTH(ByVal dpP0 As Point2d, ByVal dpP1 As Point2d) As Double

        LINELENGTH = Math.Sqrt((dpP1.X - dpP0.X) * (dpP1.X - dpP0.X) + (dpP1.Y - dpP0.Y) * (dpP1.Y - dpP0.Y))

    End Function

    ''' <summary>
    ''' The point on the line from dpP0 through dpP1 that lies dDistance from dpP0, toward dpP1. A
    ''' negative distance goes the other way, and a distance longer than the line goes past dpP1.
    ''' A line of no length has no direction, so ReturnPt is then dpP0.
    ''' </summary>
    Friend Sub Locate(ByVal dpP0 As Point2d, ByVal dpP1 As Point2d, ByVal dDistance As Double, ByRef ReturnPt As Point2d)
        Dim dLength As Double

        dLength = LINELENGTH(dpP0, dpP1)
        If dLength = 0 Then
            ReturnPt = dpP0
            Exit Sub
        End If
        ReturnPt.X = dpP0.X + (dpP1.X - dpP0.X) * dDistance / dLength
        ReturnPt.Y = dpP0.Y + (dpP1.Y - dpP0.Y) * dDistance / dLength

    End Sub

    ''' <summary>
    ''' dpP1 turned about dpP0 by dAngle: the point keeps its distance from dpP0. dDistance is the
    ''' caller's length of that line (the drafts locate dpP1 that far along an edge, then turn it
    ''' square off the edge) and the turn does not read it. With a right angle the point is square
    ''' to the line (positive to the left of dpP0 toward dpP1). A line of no length leaves dpP0.
    ''' </summary>
    Friend Sub LinePt(ByVal dpP0 As Point2d, ByVal dpP1 As Point2d, ByVal dDistance As Double, ByVal dAngle As Double, ByRef ReturnPt As Point2d)
        Dim dLength As Double
        Dim dX As Double, dY As Double

        dLength = LINELENGTH(dpP0, dpP1)
        If dLength = 0 Then
            ReturnPt = dpP0
            Exit Sub
        End If
        dX = (dpP1.X - dpP0.X) / dLength
        dY = (dpP1.Y - dpP0.Y) / dLength
        ReturnPt.X = dpP0.X + dLength * (dX * Math.Cos(dAngle) - dY * Math.Sin(dAngle))
        ReturnPt.Y = dpP0.Y + dLength * (dX * Math.Sin(dAngle) + dY * Math.Cos(dAngle))

    End Sub

    ''' <summary>
    ''' Midpoint of the line dpP0 to dpP1, returned in MidPt.
    ''' </summary>
    Friend Sub LocateMid(ByVal dpP0 As Point2d, ByVal dpP1 As Point2d, ByRef MidPt As Point2d)

        MidPt.X = (dpP0.X + dpP1.X) / 2
        MidPt.Y = (dpP0.Y + dpP1.Y) / 2

    End Sub

    ''' <summary>
    ''' Midpoint of the line dpP0 to dpP1, as the function's value.
    ''' </summary>
    Friend Function LocateMid1(ByVal dpP0 As Point2d, ByVal dpP1 As Point2d) As Point2d

        LocateMid1.X = (dpP0.X + dpP1.X) / 2
        LocateMid1.Y = (dpP0.Y + dpP1.Y) / 2

    End Function

    ''' <summary>
    ''' Signed angle at dpVertex from the line to dpP1 to the line to dpP2, between -pi and pi:
    ''' positive when dpP2 lies counter-clockwise of dpP1. LinePt(dpVertex, dpP1, d, angle, P)
    ''' therefore puts P on the line from dpVertex to dpP2, and twice the angle mirrors dpP1 about
    ''' that line.
    ''' </summary>
    Friend Function CalcAngle(ByVal dpVertex As Point2d, ByVal dpP1 As Point2d, ByVal dpP2 As Point2d) As Double
        Dim dX1 As Double, dY1 As Double
        Dim dX2 As Double, dY2 As Double

        dX1 = dpP1.X - dpVertex.X : dY1 = dpP1.Y - dpVertex.Y
        dX2 = dpP2.X - dpVertex.X : dY2 = dpP2.Y - dpVertex.Y
        CalcAngle = Math.Atan2(dX1 * dY2 - dY1 * dX2, dX1 * dX2 + dY1 * dY2)

    End Function

    ''' <summary>
    ''' The angle, in radians, that an arc of length dDistance takes up at the radius dpP0 to dpP1:
    ''' turning dpP1 about dpP0 by this angle moves it dDistance along its circle.
    ''' </summary>
    Friend Function INCHtoRAD(ByVal dpP0 As Point2d, ByVal dpP1 As Point2d, ByVal dDistance As Double) As Double

        INCHtoRAD = dDistance / LINELENGTH(dpP0, dpP1)

    End Function

    Friend Function DEG2RAD(ByVal dDegrees As Double) As Double

        DEG2RAD = dDegrees * Math.PI / 180

    End Function

    Friend Function RAD2DEG(ByVal dRadians As Double) As Double

        RAD2DEG = dRadians * 180 / Math.PI

    End Function

    ''' <summary>
    ''' Where the line through dpL1P0 and dpL1P1 crosses the line through dpL2P0 and dpL2P1. Both
    ''' lines run on past their points. Parallel lines never cross, and IntPt is then left as it
    ''' was.
    ''' </summary>
    Friend Sub FindInt(ByVal dpL1P0 As Point2d, ByVal dpL1P1 As Point2d, ByVal dpL2P0 As Point2d, ByVal dpL2P1 As Point2d, ByRef IntPt As Point2d)
        Dim dX1 As Double, dY1 As Double
        Dim dX2 As Double, dY2 As Double
        Dim dCross As Double
        Dim dT As Double

        dX1 = dpL1P1.X - dpL1P0.X : dY1 = dpL1P1.Y - dpL1P0.Y
        dX2 = dpL2P1.X - dpL2P0.X : dY2 = dpL2P1.Y - dpL2P0.Y
        dCross = dX1 * dY2 - dY1 * dX2
        If dCross = 0 Then Exit Sub
        dT = ((dpL2P0.X - dpL1P0.X) * dY2 - (dpL2P0.Y - dpL1P0.Y) * dX2) / dCross
        IntPt.X = dpL1P0.X + dT * dX1
        IntPt.Y = dpL1P0.Y + dT * dY1

    End Sub

    ''' <summary>
    ''' Centre, radius, start angle and signed sweep of the arc that runs from dpP0 through dpP1
    ''' to dpP2, as AddArcBP draws it. Returns False when the three points are in line.
    ''' </summary>
    Private Function ArcThrough(ByVal dpP0 As Point2d, ByVal dpP1 As Point2d, ByVal dpP2 As Point2d, ByRef dpCenter As Point2d, ByRef dRadius As Double, ByRef dStartAngle As Double, ByRef dSweep As Double) As Boolean
        Dim dD As Double
        Dim dX1 As Double, dY1 As Double, dS1 As Double
        Dim dX2 As Double, dY2 As Double, dS2 As Double

        ' Worked from dpP0, so points far from the origin keep their precision.
        dX1 = dpP1.X - dpP0.X : dY1 = dpP1.Y - dpP0.Y : dS1 = dX1 * dX1 + dY1 * dY1
        dX2 = dpP2.X - dpP0.X : dY2 = dpP2.Y - dpP0.Y : dS2 = dX2 * dX2 + dY2 * dY2
        dD = 2 * (dX1 * dY2 - dY1 * dX2)
        If dD = 0 Then Return False

        dpCenter.X = dpP0.X + (dY2 * dS1 - dY1 * dS2) / dD
        dpCenter.Y = dpP0.Y + (dX1 * dS2 - dX2 * dS1) / dD
        dRadius = LINELENGTH(dpCenter, dpP0)

        ' The points run counter-clockwise round the circle when dD is positive.
        dStartAngle = Math.Atan2(dpP0.Y - dpCenter.Y, dpP0.X - dpCenter.X)
        dSweep = Math.Atan2(dpP2.Y - dpCenter.Y, dpP2.X - dpCenter.X) - dStartAngle
        If dD > 0 Then
            If dSweep <= 0 Then dSweep = dSweep + 2 * Math.PI
        Else
            If dSweep >= 0 Then dSweep = dSweep - 2 * Math.PI
        End If
        Return True

    End Function

    ''' <summary>
    ''' Length of the arc from dpP0 through dpP1 to dpP2. Points in line give the straight length
    ''' dpP0 to dpP2.
    ''' </summary>
    Friend Function LENGTHOFARC(ByVal dpP0 As Point2d, ByVal dpP1 As Point2d, ByVal dpP2 As Point2d) As Double
        Dim dpCenter As Point2d
        Dim dRadius As Double, dStartAngle As Double, dSweep As Double

        If ArcThrough(dpP0, dpP1, dpP2, dpCenter, dRadius, dStartAngle, dSweep) Then
            LENGTHOFARC = dRadius * Math.Abs(dSweep)
        Else
            LENGTHOFARC = LINELENGTH(dpP0, dpP2)
        End If

    End Function

    ''' <summary>
    ''' The point halfway along the arc from dpP0 through dpP1 to dpP2, returned in MidPt. Points
    ''' in line give the midpoint of dpP0 to dpP2.
    ''' </summary>
    Friend Sub LocateMidArc(ByVal dpP0 As Point2d, ByVal dpP1 As Point2d, ByVal dpP2 As Point2d, ByRef MidPt As Point2d)
        Dim dpCenter As Point2d
        Dim dRadius As Double, dStartAngle As Double, dSweep As Double

        If ArcThrough(dpP0, dpP1, dpP2, dpCenter, dRadius, dStartAngle, dSweep) Then
            MidPt.X = dpCenter.X + dRadius * Math.Cos(dStartAngle + dSweep / 2)
            MidPt.Y = dpCenter.Y + dRadius * Math.Sin(dStartAngle + dSweep / 2)
        Else
            LocateMid(dpP0, dpP2, MidPt)
        End If

    End Sub

End Module
