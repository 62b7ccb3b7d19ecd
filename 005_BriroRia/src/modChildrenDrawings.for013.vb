' modChildrenDrawings routines of modChildrenDrawings.vb that 013 also compile (linked).

Partial Module modChildrenDrawings

    ''' <summary>The bodice darts of the dress sketch: when the style has darts (udtStyle.FDarts / BDarts).</summary>
    Friend Sub GetDressFrontDartsDrawing()
        If udtStyle.FDarts Then PlaceDrawingSymbolBP("FrontDarts", dpP0)
    End Sub

    Friend Sub GetDressBackDartsDrawing()
        If udtStyle.BDarts Then PlaceBackDrawingSymbolBP("BackDarts", dpP0)
    End Sub

End Module
