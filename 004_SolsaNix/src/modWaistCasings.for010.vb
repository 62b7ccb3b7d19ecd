' modWaistCasings routines of modWaistCasings.vb that 010 also compile (linked).
Option Strict Off
Option Explicit On
Imports System.Math

Partial Module modWaistCasings

    ''' <summary>
    ''' Draws the top of an Empire side panel on layer 113. A cross line at the RaiseWaist height
    ''' joins the two dart X positions, and two uprights run from Y 0 up to that height.
    ''' </summary>
    Friend Sub EmpireSidePanel(ByVal MovePt As modStructures.Point2d, ByVal RDartPt As modStructures.Point2d, ByVal LDartPt As modStructures.Point2d)

        gActiveCAD.SetLayer(-1, 113)
        gActiveCAD.SetColor(-1, colLSBack)

        Dim dHsSLgth As Double
        dHsSLgth = udtSetting.RaiseWaist

        dpP0.X = LDartPt.X
        dpP0.Y = dHsSLgth
        dpP1.X = RDartPt.X
        dpP1.Y = dHsSLgth

        AddLineBP(dpP0, dpP1)

        dpP0.X = RDartPt.X
        dpP0.Y = 0
        dpP1.X = RDartPt.X
        dpP1.Y = dHsSLgth

        AddLineBP(dpP0, dpP1)

        dpP0.X = LDartPt.X
        dpP0.Y = dHsSLgth
        dpP1.X = LDartPt.X
        dpP1.Y = 0

        AddLineBP(dpP0, dpP1)

        ' Only MovePt.Y reaches SeparatePieces, because X is pinned to 0.
        dpP0.X = 0
        dpP0.Y = MovePt.Y

        Call SeparatePieces(113, dpP0)

    End Sub

End Module
