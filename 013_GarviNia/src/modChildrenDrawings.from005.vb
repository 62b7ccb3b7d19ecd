' Members of 005's modChildrenDrawings that the code compiled into 013 calls and 013's own modules lack
' (013 leaves 005's modChildrenDrawings out: its other routines are other versions of 013's): copied as they stand.
Partial Module modChildrenDrawings

    Private dpP0 As New modStructures.Point2d

    ''' <summary>The bodice darts of the dress sketch: when the style has darts (udtStyle.FDarts / BDarts).</summary>
    Friend Sub GetDressFrontDartsDrawing()
        If udtStyle.FDarts Then PlaceDrawingSymbolBP("FrontDarts", dpP0)
    End Sub

    Friend Sub GetDressBackDartsDrawing()
        If udtStyle.BDarts Then PlaceBackDrawingSymbolBP("BackDarts", dpP0)
    End Sub

End Module
