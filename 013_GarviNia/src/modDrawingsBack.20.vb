' Builds the back view of a garment on the gsDrawBackCAD canvas by stacking named drawing symbols,
' each placed at dpP0, for whichever combination of style options is currently selected. Both
' routines share one pattern: they call GetDrawingLength to refresh the length suffix, hide and
' clear the canvas, add symbols section by section, then deselect everything, show the canvas and
' zoom to fit. Most symbol names are formed by joining style text from udtStyleText with the
' sLength suffix. The choices come from the shared udtStyle and udtStyleText values, so these must
' be set before either routine runs.
Imports DevExpress
Imports System.Math
Imports CADEngineCameo
Imports GarviNia.modDrawingsBackNecklines
Imports GarviNia.modFunctionCalls

Partial Module modDrawingsBack

  ''' <summary>
  ''' Draws the back for lower-body styles keyed by udtStyleText.LStyle. An LStyle that matches no
  ''' Case in a section adds nothing to that section.
  ''' </summary>
  Friend Sub GetPMB06BackDrawing()

    ' Must run first, because every later name that ends in sLength depends on the suffix it
    ' provides.
    GetDrawingLength(iLength, sLength, sPantLeg, sClosure, sBClosure)
    ' The canvas is hidden while it is cleared and rebuilt, and is shown again only after the last
    ' symbol is placed.
    gsDrawBackCAD.Visible = False
    gsDrawBackCAD.ClearDrawing()

    '--------------------------------------
    'Hemline Sweep
    '--------------------------------------
    Select Case udtStyleText.LStyle
      ' These styles take their sweep from the style text, so a sweep text X with suffix L places
      ' X+L and then X+"Hem"+L.
      Case "Double U Yoke", "Front Inset Panel", "Stained Glass Two", "Stepped Yoke", "Steeple", "Sunburst",
           "U Yoke with Pleat", "Yoked with Side Pleats", "Yoked Wrap Around", "X Yoke"
        SymbolName = udtStyleText.HemlineSweep & sLength
        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
        SymbolName = udtStyleText.HemlineSweep & "Hem" & sLength
        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
      ' These two styles always use the Flared sweep and hem, whatever HemlineSweep text is
      ' selected.
      Case "Inverted Yoke", "Stepped Panel"
        SymbolName = "Flared" & sLength
        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
        SymbolName = "FlaredHem" & sLength
        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
    End Select

    '--------------------------------------
    'Lower Side Body
    '--------------------------------------
    Select Case udtStyleText.LStyle
      ' Lists the styles that share one fitted lower side. Stained Glass One is not listed, so it
      ' gets no side piece.
      Case "Double U Yoke", "Zig Zag Yoke", "Flared Hip Yoke", "Front Inset Panel", "Gathered Side",
           "Godet Insert", "Inverted Yoke", "Side Drape", "Side Inset Panel", "Stained Glass Two", "Steeple",
           "Stepped Panel", "Stepped Yoke", "Sunburst", "U Yoke with Pleat", "Yoked Eight Panel",
           "Yoked with Side Pleats", "Yoked with Side Train", "Yoked Wrap Around", "X Yoke"
        SymbolName = "FittedLowerSide"
        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
    End Select

    '--------------------------------------
    'Lower Style Detail
    '--------------------------------------
    Select Case udtStyleText.LStyle
      ' For Zig Zag Yoke only Pointed and Scalloped panels are handled, and any other PanelStyle
      ' draws no yoke detail.
      Case "Zig Zag Yoke"
        Select Case udtStyleText.PanelStyle
          Case "Pointed"
            SymbolName = "DecoDblPointedYoke" & sLength
            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
          Case "Scalloped"
            SymbolName = "DecoDblScallopedYoke" & sLength
            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
        End Select
      Case "Flared Hip Yoke"
        SymbolName = udtStyleText.HemlineSweep & "HipYokeBack" & sLength
        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
      Case "Gathered Side"
        SymbolName = "GatheredSide" & sLength
        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
      ' Scalloped is the only special case here, and every other PanelStyle, including an empty
      ' one, falls back to the pointed godet.
      Case "Godet Insert"
        Select Case udtStyleText.PanelStyle
          Case "Scalloped"
            SymbolName = "DecoScallopedGodet" & sLength
            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
          Case Else
            SymbolName = "DecoPointedGodet" & sLength
            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
        End Select
      Case "Inverted Yoke"
        SymbolName = "InvertedYoke"
        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
      Case "Side Drape"
        SymbolName = "SideDrape" & sLength
        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
      Case "Side Inset Panel"
        SymbolName = "SideInsetPanel" & sLength
        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
        ' The panel symbol name includes the PanelStyle text, so a new panel style needs a
        ' matching symbol for each length.
        SymbolName = "SidePanel" & udtStyleText.PanelStyle & sLength
        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
      Case "Stained Glass One"
        SymbolName = "PuzzleSkirtFittedBack" & sLength
        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
      Case "Stepped Panel"
        Select Case udtStyleText.PanelStyle
          Case "Squared"
            SymbolName = "SteppedPanelSquared" & sLength
            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
          Case Else
            SymbolName = "SteppedPanelScalloped" & sLength
            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
        End Select
      Case "Stepped Yoke"
        SymbolName = "SteppedYoke"
        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
      Case "Yoked Eight Panel"
        Select Case udtStyleText.PanelStyle
          Case "Scalloped"
            SymbolName = "YokedScallopedGodets" & sLength
            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
          Case Else
            SymbolName = "YokedPointedGodets" & sLength
            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
        End Select
      ' Both styles place a fixed symbol that carries no length suffix.
      Case "Yoked with Side Pleats", "Yoked Wrap Around"
        SymbolName = "StraightHemShort"
        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
      Case "Yoked with Side Train"
        SymbolName = "YokedSideTrain" & sLength
        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
    End Select

    '--------------------------------------
    'Darts
    '--------------------------------------
    Select Case udtStyleText.LStyle
      Case "Zig Zag Yoke", "Front Inset Panel", "Godet Insert", "Inverted Yoke", "Side Drape", "Side Inset Panel",
           "Stained Glass Two", "Steeple", "Stepped Yoke", "Sunburst", "U Yoke with Pleat", "Yoked Eight Panel",
           "Yoked Wrap Around"
        ' Darts are drawn for these styles unless the numeric HemlineSweep is 2.
        If udtStyle.HemlineSweep <> 2 Then GetBackTorsoDartsDrawing(False, True)
    End Select

    '--------------------------------------
    'Closure
    '--------------------------------------
    Select Case udtStyle.LClosure
      ' For LClosure 4 the zipper is always placed, with its name taken from the length. A button
      ' is added only for the waist types listed below.
      Case 4
        'Single Button
        Select Case udtStyle.LWaist
          Case 1, 6, 7, 8
            SymbolName = "SngButton"
            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
        End Select
        'Zipper
        SymbolName = "Zip" & sLength
        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
      ' For LClosure 5 the side-zipper button is drawn only for waist types 1, 6, 7 and 8. No
      ' zipper symbol is placed in this branch.
      Case 5
        'Single Button
        Select Case udtStyle.LWaist
          Case 1, 6, 7, 8
            SymbolName = "SideZipperButton"
            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
        End Select
    End Select
    '--------------------------------------
    'Waistline
    '--------------------------------------
    Select Case udtStyle.LWaist
      ' Waist types 7 and 8 are not handled here, so they can get a closure button but no
      ' waistline symbol.
      Case 1, 6
        SymbolName = "Waistband"
        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
      Case 2
        SymbolName = "FacingWaist"
        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
      Case 3, 4
        'Elastic
        SymbolName = "ElasticWaist"
        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
        ' The gathers symbol name comes from the WaistFit text, so each fit value needs its own
        ' symbol.
        SymbolName = udtStyleText.WaistFit & "Gathers"
        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
    End Select

    ' Selection is cleared before the canvas is shown, and ZoomAllTool then fits the view to
    ' everything drawn.
    gsDrawBackCAD.DeSelectAll()
    gsDrawBackCAD.Visible = True
    gsDrawBackCAD.ZoomAllTool()

  End Sub

  ''' <summary>
  ''' Draws the back for upper-body styles keyed by udtStyleText.UStyle, and hands most of the
  ''' sections to helper routines.
  ''' </summary>
  Friend Sub GetPMB07BackDrawing()

    GetDrawingLength(iLength, sLength, sPantLeg, sClosure, sBClosure)
    gsDrawBackCAD.Visible = False
    gsDrawBackCAD.ClearDrawing()
    ' The armhole is drawn right after the canvas is cleared, before the silhouette and dart
    ' sections.
    GetArmholeStyleBackDrawing()

    '--------------------------------------------------------------
    'Upper Body
    '--------------------------------------------------------------
    Select Case udtStyle.Silhouette
      ' Silhouette 2 places both the Kimono and the Dolman symbols, one after the other.
      Case 2
        SymbolName = "Kimono"
        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
        SymbolName = "Dolman"
        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
    End Select

    '--------------------------------------------------------------
    'Upper Darts
    '--------------------------------------------------------------
    GetBackDartsDrawing()

    '--------------------------------------------------------------
    'Arcs, Asymmetry, Flower Power, Rectangles, Mondrian
    '--------------------------------------------------------------
    Select Case udtStyleText.UStyle
      ' Only these named styles get a style-specific symbol. Some names also carry the WaistFit,
      ' the HemlineSweep or the length, for example "Rectangles1Back" followed by the fit text and
      ' then sLength.
      Case "Arcs 1"
        SymbolName = "Arcs1Back"
        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
      Case "Asymmetry 1"
        SymbolName = "Asymmetry1Back"
        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
      Case "Asymmetry 3"
        SymbolName = "Asymmetry3Back"
        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
      Case "Flower Power 1"
        SymbolName = "FlowerPower1Back" & udtStyleText.WaistFit
        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
      Case "Rectangles 1"
        SymbolName = "Rectangles1Back" & udtStyleText.WaistFit & sLength
        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
      Case "Mondrian 1", "Mondrian 2"
        SymbolName = "MondrianBack" & udtStyleText.HemlineSweep & sLength
        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
    End Select

    '--------------------------------------------------------------
    'Side Shape - not for Asymmetry 3
    '--------------------------------------------------------------
    Select Case udtStyleText.UStyle
      ' The empty Case arm skips the side shape for Asymmetry 3 only. The same pattern skips the
      ' hem shape and the neckline below.
      Case "Asymmetry 3"
      Case Else
        GetSideShapeBackDrawing()
    End Select

    '--------------------------------------------------------------
    'Center Hem Shape - not for Asymmetry 3
    '--------------------------------------------------------------
    Select Case udtStyleText.UStyle
      Case "Asymmetry 3"
      Case Else
        GetHemShapeBackDrawing()
    End Select

    '--------------------------------------------------------------
    'Neckline - not for Asymmetry 3
    '--------------------------------------------------------------
    Select Case udtStyleText.UStyle
      Case "Asymmetry 3"
      Case Else
        GetNecklineBackDrawing()
    End Select

    '--------------------------------------------------------------
    'Sleeve
    '--------------------------------------------------------------
    Select Case udtStyleText.UStyle
      ' An empty UStyle never gets a sleeve. Any other style gets one only when SleeveStyle is
      ' greater than zero.
      Case ""
      Case Else
        If udtStyle.SleeveStyle > 0 Then GetSleeveBackDrawing()
    End Select

    '--------------------------------------------------------------
    'Hemline Treatment
    '--------------------------------------------------------------
    If udtStyle.HemlineTreatment > 0 Then GetHemlineTreatmentBackDrawing()

    ' Ends the same way as the lower-body routine, so the canvas is shown and zoomed only once all
    ' sections are drawn.
    gsDrawBackCAD.DeSelectAll()
    gsDrawBackCAD.Visible = True
    gsDrawBackCAD.ZoomAllTool()

  End Sub

End Module
