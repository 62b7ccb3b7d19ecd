' Measures distances: the X and Y gaps between gdpP0 and gdpP1, and the summed length of all
' selected entities. Results are scaled by udtGlobal.dUnits when iUnits is 1.
Option Strict Off
Option Explicit On

Module modMeasureTools

    Friend Sub MeasureXYDistance()
        Select Case udtGlobal.iUnits
            Case 0
                Math.Abs(gdpP0.X - gdpP1.X)
                Math.Abs(gdpP0.Y - gdpP1.Y)
            Case 1
                Math.Abs((gdpP0.X - gdpP1.X) * udtGlobal.dUnits)
                Math.Abs((gdpP0.Y - gdpP1.Y) * udtGlobal.dUnits)
        End Select
    End Sub

    Friend Function GetEntityLength() As Double
        Try
            Dim lEHandle As Long = -1
            Dim dLength As Double
            ' Although Static, the total is reset to 0 on every call, so sums never carry over
            ' between calls.
            Static dTotalLength As Double
            Dim bRet As Boolean

            dTotalLength = 0
            bRet = gActiveCAD.First(lEHandle)
            ' The loop visits each selected entity through FirstSelected and NextSelected until no
            ' more remain.
            bRet = gActiveCAD.FirstSelected(lEHandle)
            Do Until (bRet = False)
                gActiveCAD.EntityLength(lEHandle, dLength)
                dTotalLength = dTotalLength + dLength
                bRet = gActiveCAD.NextSelected(lEHandle)
            Loop
            ' For an iUnits value other than 0 or 1, the function falls through and returns 0.
            Select Case udtGlobal.iUnits
                Case 0
                    Return CDbl(dTotalLength)
                Case 1
                    Return CDbl(dTotalLength * udtGlobal.dUnits)
            End Select
        Catch ex As Exception
            Dim currentMethod = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(currentMethod, ex)
        End Try

    End Function


End Module
