''' <summary>
''' The user notch of the notched collars: a notch mark at NotchPt, cut along the line towards P1,
''' drawn in the given CAD view.
''' </summary>
Module Notch
    Friend Sub NotchUserNotch(ByVal NotchPt As modStructures.Point2d, ByVal P1 As modStructures.Point2d, ByVal P2 As modStructures.Point2d,
                              ByVal P3 As modStructures.Point2d, ByVal oCAD As CADEngine.NET.CADControl)
        Dim oSaved As CADEngine.NET.CADControl = gActiveCAD
        Dim NotchEnd As modStructures.Point2d
        gActiveCAD = oCAD
        Locate(NotchPt, P1, 0.25, NotchEnd)
        DrawNotch(NotchPt, NotchEnd)
        gActiveCAD = oSaved
    End Sub
End Module
