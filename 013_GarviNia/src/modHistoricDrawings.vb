''' <summary>
''' The technical drawings of the historic designer (CAD2 front, CAD3 back), called after the
''' pattern by UpdateHistoricStyle and CreateCollectionsPatternFiles, as GetPMB05Drawing to
''' GetPMB08Drawing serve the other collections. The historic symbol libraries (Drawings\...\Historic\
''' Top, Foundation, Sleeve, Skirt, Hemline and Accessories symbols) hold one symbol per style, named
''' by the style without its spaces ("14th Cotehardie" -> 14thCotehardie), the back view with "Back"
''' added, and one per sleeve style. The accessories library is loaded into the front view only.
''' </summary>
Module modHistoricDrawings

    Private dpP0 As Point2d

    Friend Sub GetPMB01Drawing()
        GetHistoricDrawing(True)
    End Sub

    Friend Sub GetPMB02Drawing()
        GetHistoricDrawing(True)
    End Sub

    Friend Sub GetPMB03Drawing()
        GetHistoricDrawing(False)
    End Sub

    Friend Sub GetPMB04Drawing()
        Dim SymbolName As String = udtStyleText.UStyle.Replace(" ", "")

        gsDrawFrontCAD.Visible = False
        gsDrawFrontCAD.ClearDrawing()
        PlaceDrawingSymbolBP(SymbolName, dpP0)
        gsDrawFrontCAD.DeSelectAll()
        gsDrawFrontCAD.Visible = True
        gsDrawFrontCAD.ZoomAllTool()

        gsDrawBackCAD.Visible = False
        gsDrawBackCAD.ClearDrawing()
        gsDrawBackCAD.Visible = True
    End Sub

    ' Gowns (bWithSleeve) add the sleeve symbol of the chosen sleeve to both views.
    Private Sub GetHistoricDrawing(ByVal bWithSleeve As Boolean)
        Dim SymbolName As String = udtStyleText.UStyle.Replace(" ", "")
        Dim SleeveName As String = String.Empty

        If bWithSleeve And udtStyle.SleeveStyle > 0 And Not String.IsNullOrEmpty(udtStyleText.SleeveStyle) Then
            SleeveName = udtStyleText.SleeveStyle.Replace(" ", "") & "Sleeve"
        End If

        gsDrawFrontCAD.Visible = False
        gsDrawFrontCAD.ClearDrawing()
        PlaceDrawingSymbolBP(SymbolName, dpP0)
        If SleeveName <> String.Empty Then PlaceDrawingSymbolBP(SleeveName, dpP0)
        gsDrawFrontCAD.DeSelectAll()
        gsDrawFrontCAD.Visible = True
        gsDrawFrontCAD.ZoomAllTool()

        gsDrawBackCAD.Visible = False
        gsDrawBackCAD.ClearDrawing()
        PlaceBackDrawingSymbolBP(SymbolName & "Back", dpP0)
        If SleeveName <> String.Empty Then PlaceBackDrawingSymbolBP(SleeveName & "Back", dpP0)
        gsDrawBackCAD.DeSelectAll()
        gsDrawBackCAD.Visible = True
        gsDrawBackCAD.ZoomAllTool()
    End Sub

End Module
