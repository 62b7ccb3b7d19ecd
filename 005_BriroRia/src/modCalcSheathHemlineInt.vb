' Fills the shared globals gdpRightDartInt1 and gdpLeftDartInt1 by calling FindInt on each waist
' dart point with FLDartPoint, CfHem and FSideHem, after CalcFrontSideHemInt.
Option Strict Off
Option Explicit On

Module modCalcSheathHemlineInt
    Friend Sub CalcFrontDartHemInt(ByVal CfHem As Point2d, ByVal FSideWaist As Point2d, _
    ByVal FSideHip As Point2d, ByVal FSideHem As Point2d, ByVal WaistRightDart As _
    Point2d, ByVal WaistLeftDart As Point2d, ByVal FLDartPoint As Point2d)

        CalcFrontSideHemInt(FSideWaist, FSideHip, FSideHem)
        Select Case udtStyle.FWaistStyle
            Case 2, 3
                FindInt(WaistRightDart, FLDartPoint, CfHem, FSideHem, gdpRightDartInt1)
                FindInt(WaistLeftDart, FLDartPoint, CfHem, FSideHem, gdpLeftDartInt1)
                ' For styles 2 and 3, the left point copies the right point's Y, so the right
                ' point must be computed first.
                gdpLeftDartInt1.Y = gdpRightDartInt1.Y
            Case Else
                ' For other styles, both globals stay untouched unless gbFDartHemInt is set.
                If gbFDartHemInt Then
                    FindInt(WaistRightDart, FLDartPoint, CfHem, FSideHem, gdpRightDartInt1)
                    FindInt(WaistLeftDart, FLDartPoint, CfHem, FSideHem, gdpLeftDartInt1)
                    ' Both Y values are replaced with CfHem.Y rather than keeping what FindInt
                    ' returned.
                    gdpRightDartInt1.Y = CfHem.Y
                    gdpLeftDartInt1.Y = CfHem.Y
                End If
        End Select
    End Sub
End Module
