Imports CADEngine.NET

Module modRotatePattern

    ''' <summary>
    ''' Rotates the selected pattern by the angle between its grade line and grain line, about the
    ''' centre of the selected tools. Errors go to GeneralError and are not rethrown.
    ''' </summary>
    Friend Sub RotatePatternPointGrade(ByVal iRotateDirection As Integer, ByRef GradeP0 As Point2d, ByRef GradeP1 As Point2d, ByRef GrainP0 As Point2d, ByRef GrainP1 As Point2d)

        'iRotateDirection,  1 = Rotate clockwise
        '                   0 - Rotate counterclockwise
        Dim dGradeAngle As Double, dGrainAngle As Double
        Dim p1 As Point2d, p2 As Point2d, vCenterPoint As Point2d

        Try

            'Get angle of the grain line
            dGrainAngle = CADControl.ComputeLineAngle(GrainP0.X, GrainP0.Y, GrainP1.X, GrainP1.Y)

            ' Folding angles above 180 gives a line the same angle whichever end it was drawn
            ' from, so 270 degrees becomes 90.
            dGrainAngle = RAD2DEG(dGrainAngle)

            'Make sure the angle is between 0 - 180 degrees
            If dGrainAngle > 180 Then dGrainAngle -= 180.0#

            'Get angle of the Grade line
            dGradeAngle = CADControl.ComputeLineAngle(GradeP0.X, GradeP0.Y, GradeP1.X, GradeP1.Y)

            dGradeAngle = RAD2DEG(dGradeAngle)

            'Make sure the angle is between 0 - 180 degrees
            If dGradeAngle > 180 Then dGradeAngle -= 180.0#

            'Get the angle we will rotate the pattern
            dGradeAngle = Math.Abs(DEG2RAD(dGradeAngle - dGrainAngle))
            ' Only 1 makes the angle negative (clockwise). Any other value rotates
            ' counterclockwise by the same amount. A grade line at 100 and a grain line at 90 give
            ' 10 degrees, passed on in radians.
            If iRotateDirection = 1 Then dGradeAngle = -dGradeAngle

            'Zoom to the selected tool
            gActiveCAD.ZoomSelectedTool()

            'Get the extents of the selected tool
            gActiveCAD.GetCurrentZoom(p1.X, p1.Y, p2.X, p2.Y)

            'Get the centerpoint of the selected tool
            vCenterPoint.X = (p2.X - p1.X) / 2 + p1.X
            ' The centre is the midpoint of the view extents that ZoomSelectedTool sets, so that
            ' zoom must stay before GetCurrentZoom. Extents (0,0)-(10,4) give (5,2).
            vCenterPoint.Y = (p2.Y - p1.Y) / 2 + p1.Y

            'Rotate the selected tool(s)
            Call RotateSelectedBP(vCenterPoint, dGradeAngle)

            'Zoom to the all tools
            gActiveCAD.ZoomAllTool()

        Catch ex As Exception

            Dim st As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(st, ex)

        End Try

    End Sub

    ''' <summary>
    ''' Returns the end points of the first selected line that has tag 2 in XData 5 or lies on the
    ''' "Grade Line" layer. If none is found, or on error, it returns False and leaves the points
    ''' unchanged.
    ''' </summary>
    Friend Function CheckForGradeLine(ByRef GradeP0 As Point2d, ByRef GradeP1 As Point2d) As Boolean

        Dim SelectEntity As Boolean = True, tEntityKind As Long, tEHandle As Long = 0
        Dim bRetVal As Boolean = False, sLayerName As String, lTagNumber As Long

        Try

            'Find grade line in selection
            gActiveCAD.First(tEHandle)
            SelectEntity = gActiveCAD.FirstSelected(tEHandle)

            Do While SelectEntity

                tEntityKind = gActiveCAD.GetKind(tEHandle)

                If tEntityKind = 1 Then 'Line

                    'Get the layer name
                    sLayerName = GetLayerName(tEHandle)

                    'Lets get the tag number from the XDATA (if any)
                    lTagNumber = gActiveCAD.GetXData(tEHandle, 5) 'Extended data id

                    'Is this a grade line?
                    If lTagNumber = 2 Or sLayerName = "Grade Line" Then

                        'Get the grade line points
                        Call GetPointBP(tEHandle, 0, GradeP0)
                        Call GetPointBP(tEHandle, 1, GradeP1)

                        'We found a grade line, no need to look anymore
                        bRetVal = True
                        Exit Do

                    End If

                End If

                'Get the next entity
                SelectEntity = gActiveCAD.NextSelected(tEHandle)

            Loop

            Return bRetVal

        Catch ex As Exception

            Dim st As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(st, ex)

        End Try

    End Function

    ''' <summary>
    ''' Same search as CheckForGradeLine, matching tag 3 or the "Grainline" layer.
    ''' </summary>
    Friend Function CheckForGrainLine(ByRef GrainP0 As Point2d, ByRef GrainP1 As Point2d) As Boolean

        Dim SelectEntity As Boolean = True, tEntityKind As Long
        Dim tEHandle As Long = -1, bRetVal As Boolean = False, sLayerName As String, lTagNumber As Long

        Try

            'Find grain line in selection
            gActiveCAD.First(tEHandle)
            SelectEntity = gActiveCAD.FirstSelected(tEHandle)

            Do While SelectEntity

                tEntityKind = gActiveCAD.GetKind(tEHandle)

                If tEntityKind = 1 Then 'Line

                    'Get the layer name
                    sLayerName = GetLayerName(tEHandle)

                    'Lets get the tag number from the XDATA (if any)
                    lTagNumber = gActiveCAD.GetXData(tEHandle, 5) 'Extended data id

                    'Is this a grain line?
                    If lTagNumber = 3 Or sLayerName = "Grainline" Then

                        'Get the grain line points
                        Call GetPointBP(tEHandle, 0, GrainP0)
                        Call GetPointBP(tEHandle, 1, GrainP1)

                        'We found a grainline, no need to look anymore
                        bRetVal = True
                        Exit Do

                    End If

                End If

                'Get the next entity
                SelectEntity = gActiveCAD.NextSelected(tEHandle)

            Loop

            Return bRetVal

        Catch ex As Exception

            Dim st As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(st, ex)

        End Try

    End Function

    ''' <summary>
    ''' The grade and grain line searches match these names, so renaming "Grade Line" or "Grainline"
    ''' stops them finding those lines. Layers not listed return Nothing, the same as the listed
    ''' empty ones.
    ''' </summary>
    Friend Function GetLayerName(ByVal EHandle As Long) As String

        Select Case gActiveCAD.GetLayer(EHandle)

            Case Is = 2, 3, 6, 9, 10, 12

                Return vbNullString
            Case Is = 1

                Return "Cut Line"
            Case Is = 14

                Return "Sew Line"
            Case Is = 8

                Return "Internal Line"
            Case Is = 11

                Return "Cut Out"
            Case Is = 40

                Return "Dart Leg"
            Case Is = 7

                Return "Grainline"
            Case Is = 49

                Return "Foldline"
            Case Is = 5

                Return "Grade Line"
            Case Is = 4

                Return "Notch"
            Case Is = 13

                Return "Drill Hole" 'patternLayer_DRILL
            Case Is = 16

                Return "Symbol"
            Case Is = 15

                Return "Text"
        End Select

    End Function

    ''' <summary>
    ''' Returns dDistance divided by the length from dpP0 to dpP1. Points (0,0)-(3,4) with distance
    ''' 6 give 1.2. Coincident points give Infinity or NaN rather than an error.
    ''' </summary>
    Friend Function CalcRotationAngle(ByVal dpP0 As Point2d, ByVal dpP1 As Point2d, ByVal dDistance As Double) As Double

        Try

            Dim dVectorLength As Double = Math.Sqrt((dpP1.X - dpP0.X) ^ 2 + (dpP1.Y - dpP0.Y) ^ 2)
            Dim dMidVectorLength As Double = dDistance / 2
            Dim dRatio As Double = CDbl(dMidVectorLength / dVectorLength)
            Dim dHoldValue As Double = dRatio * 2

            Return dHoldValue

        Catch ex As Exception

            Dim st As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            Call GeneralError(st, ex)

        End Try

    End Function

End Module
