''' <summary>
''' The front and back sketches (gsDrawFrontCAD / gsDrawBackCAD) of the children's screens the
''' women's modDrawings does not cover (toddlers, infants, swimwear), and the dress details its
''' dress sketch asks for. Each sketch places the style's symbol from the loaded drawing libraries
''' (symbol name: screen prefix + style name without spaces, "Back" added for the back view), then
''' the neckline and collar symbols of modDrawingsNecklines / modDrawingsBackNecklines.
''' </summary>
Module modChildrenDrawings

    Private dpP0 As New modStructures.Point2d

    ''' <summary>Symbol name of a style's sketch: prefix & style text without spaces or hyphens.</summary>
    Friend Function SketchSymbolName(ByVal sPrefix As String, ByVal sStyle As String) As String
        Return sPrefix & If(sStyle, "").Replace(" ", "").Replace("-", "")
    End Function

    Friend Sub GetToddlersDrawing()
        DrawStyleSketch("Toddler")
    End Sub

    Friend Sub GetInfantsDrawing()
        DrawStyleSketch("Infant")
    End Sub

    Friend Sub GetSwimwearDrawing()
        DrawStyleSketch("Swimwear")
    End Sub

    Private Sub DrawStyleSketch(ByVal sPrefix As String)
        Dim sSymbol As String = SketchSymbolName(sPrefix, udtStyleText.UStyle)

        gsDrawFrontCAD.Visible = False
        gsDrawFrontCAD.ClearDrawing()
        PlaceDrawingSymbolBP(sSymbol, dpP0)
        GetNecklineDrawing()
        gsDrawFrontCAD.DeSelectAll()
        gsDrawFrontCAD.Visible = True
        gsDrawFrontCAD.ZoomAllTool()

        gsDrawBackCAD.Visible = False
        gsDrawBackCAD.ClearDrawing()
        PlaceBackDrawingSymbolBP(sSymbol & "Back", dpP0)
        GetNecklineBackDrawing()
        gsDrawBackCAD.DeSelectAll()
        gsDrawBackCAD.Visible = True
        gsDrawBackCAD.ZoomAllTool()
    End Sub

    ''' <summary>The straight top edge of a strapless bodice in the front sketch.</summary>
    Friend Sub GetStraplessNecklineDrawing()
        PlaceDrawingSymbolBP("StraplessNeckline", dpP0)
    End Sub

End Module
