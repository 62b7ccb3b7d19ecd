' Builds garment line drawings by placing named drawing symbols one after another, each at the
' shared origin dpP0 through PlaceDrawingSymbolBP. Each symbol name is put together from style
' text fields (udtStyleText), numeric style codes (udtStyle) and the length suffix sLength, which
' GetDrawingLength is called with first. Both procedures write to the module-level SymbolName
' before every placement, so the name in it always belongs to the most recent call.
' GetPMB06Drawing hides and clears the front CAD pane, adds its layers in a fixed order, and then
' shows and zooms the pane before moving on to GetPMB06BackDrawing. GetPMB05NoWaistSkirtDrawing
' does not hide, clear or show the pane itself.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports CADEngineCameo.NET
Imports System.Windows.Forms
Imports System.Data.SqlServerCe
Imports System.Math

Partial Module modDrawings

    '**************************************************************************************************************************

    Friend Sub GetPMB05NoWaistSkirtDrawing()

        ' Runs before any name is built, because most symbol names below end with sLength, so it
        ' has to hold the current length suffix by then.
        GetDrawingLength(iLength, sLength, sPantLeg, sClosure, sBClosure)

        ' Only a WaistFit code of 1 gives "Fitted". Every other value, including 0, gives
        ' "Unfitted"; for example, a code of 2 makes the next name "UnfittedUpperSide".
        If udtStyle.WaistFit = 1 Then
            sWaistFit = "Fitted"
        Else
            sWaistFit = "Unfitted"
        End If

        'PLACE UPPER SIDE
        SymbolName = sWaistFit & "UpperSide"
        ' Every placement in this module uses the same origin, dpP0, so where a part appears is
        ' set by the geometry of its own symbol.
        Call PlaceDrawingSymbolBP(SymbolName, dpP0)

        'PLACE LOWER SIDE
        SymbolName = sWaistFit & "LowerSide"
        Call PlaceDrawingSymbolBP(SymbolName, dpP0)

        'CODE TO STYLE
        '#2
        Select Case udtStyleText.LStyle
            Case "Chevron"
                ' Addition binds tighter than the & operator, so the tier count is computed before
                ' it is joined to the text. With NumTiers = 3 and a fitted waist, the name starts
                ' "Chevron5Fitted" and ends with sLength.
                SymbolName = "Chevron" & udtStyle.NumTiers + 2 &
                  sWaistFit & sLength
                Call PlaceDrawingSymbolBP(SymbolName, dpP0)
            Case "Eight Panel"
                ' The name here is always the pointed-godet one; PanelStyle is not checked, unlike
                ' "Yoked Eight Panel" in GetPMB06Drawing.
                SymbolName = "YokedPointedGodets" & sLength
                Call PlaceDrawingSymbolBP(SymbolName, dpP0)
            Case "Flared Hip Yoke"
                SymbolName = "HipYoke" & sWaistFit
                Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                SymbolName = "FlaredHipYoke" & sLength
                Call PlaceDrawingSymbolBP(SymbolName, dpP0)
            Case "Front Inset Panel"
                ' The side shape is drawn before the panel symbol. An LStyle that matches no case
                ' places only the two side symbols above.
                Call GetSideShapeDrawing()
                SymbolName = "FrontInsetPanel" & sLength
                Call PlaceDrawingSymbolBP(SymbolName, dpP0)
            Case "Gathered Side"
                SymbolName = "GatheredSide" & sLength
                Call PlaceDrawingSymbolBP(SymbolName, dpP0)
            Case "Godet Insert"
                ' PanelStyle is spliced into the middle of the name. For example, "Scalloped"
                ' gives "DecoScallopedGodet" followed by sLength.
                SymbolName = "Deco" & udtStyleText.PanelStyle & "Godet" &
                  sLength
                Call PlaceDrawingSymbolBP(SymbolName, dpP0)
            Case "Side Drape"
                SymbolName = "SideDrape" & sLength
                Call PlaceDrawingSymbolBP(SymbolName, dpP0)
            Case "Side Inset Panel"
                SymbolName = "SideInsetPanel" & sLength
                Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                ' Two symbols: the inset itself and a side panel whose name depends on PanelStyle.
                SymbolName = "SidePanel" & udtStyleText.PanelStyle &
                  sLength
                Call PlaceDrawingSymbolBP(SymbolName, dpP0)
            Case "Stepped Yoke"
                Call GetSideShapeDrawing()
                ' Stepped Yoke draws both the side and hem shapes and then a yoke keyed by waist
                ' fit only, with no length suffix.
                Call GetHemShapeDrawing()
                SymbolName = "SteppedYoke" & sWaistFit
                Call PlaceDrawingSymbolBP(SymbolName, dpP0)
            Case "Side Pleats"
                SymbolName = "YokedSidePleats" & sLength
                Call PlaceDrawingSymbolBP(SymbolName, dpP0)
            Case "Side Train"
                SymbolName = "YokedSideTrain" & sLength
                Call PlaceDrawingSymbolBP(SymbolName, dpP0)
            Case "W Overlay"
                SymbolName = "WYoke" & sLength
                Call PlaceDrawingSymbolBP(SymbolName, dpP0)
            Case "Zig Zag Yoke"
                ' For example, PanelStyle "Pointed" gives "DecoDblPointedYoke" followed by
                ' sLength.
                SymbolName = "DecoDbl" & udtStyleText.PanelStyle &
                  "Yoke" & sLength
                Call PlaceDrawingSymbolBP(SymbolName, dpP0)
        End Select

    End Sub 'GetPMB05NoWaistSkirtDrawing()

    ''' <summary>
    ''' Draws the front view of a skirt by stacking layers in this order: hem/body, lower side,
    ''' style detail, darts, closure, waist and pockets. It then starts the back drawing.
    ''' </summary>
    Friend Sub GetPMB06Drawing()

        'FOR ALL STYLES

        GetDrawingLength(iLength, sLength, sPantLeg, sClosure, sBClosure)

        'DISPLAY DRAW PANE
        gsDrawFrontCAD.Visible = False
        ' Clearing keeps symbols from a previous call from piling up. The pane stays hidden from
        ' here until every layer has been placed.
        gsDrawFrontCAD.ClearDrawing()

        'FOR ALL STYLES
        'PLACE RIGHT SIDE PANEL
        If (udtStyleText.LStyle = "Stained Glass Two") Or
          (udtStyleText.LStyle = "Stepped Yoke") Or
          (udtStyleText.LStyle = "Steeple") Or
          (udtStyleText.LStyle = "Sunburst") Or
          (udtStyleText.LStyle = "U Yoke with Pleat") Then

            ' The HemlineSweep text is used as the prefix, so one symbol gives the skirt body and
            ' a second one, with "Hem" added, gives its hem line.
            SymbolName = udtStyleText.HemlineSweep & sLength
            Call PlaceDrawingSymbolBP(SymbolName, dpP0)

            SymbolName = udtStyleText.HemlineSweep & "Hem" & sLength
            Call PlaceDrawingSymbolBP(SymbolName, dpP0)

        ElseIf udtStyleText.LStyle = "Inverted Yoke" Or
          udtStyleText.LStyle = "Stepped Panel" Then

            ' These two styles always use the "Flared" body and hem, whatever HemlineSweep is.
            SymbolName = "Flared" & sLength
            Call PlaceDrawingSymbolBP(SymbolName, dpP0)

            SymbolName = "FlaredHem" & sLength
            Call PlaceDrawingSymbolBP(SymbolName, dpP0)

        ElseIf udtStyleText.LStyle = "Front Inset Panel" Then

            ' Front Inset Panel gets a body symbol but no separate hem symbol.
            SymbolName = udtStyleText.HemlineSweep & sLength
            Call PlaceDrawingSymbolBP(SymbolName, dpP0)

        End If

        ' Every listed style gets the fitted lower side. "Stained Glass One" is not listed, so it
        ' is drawn without one.
        Select Case udtStyleText.LStyle
            Case "Double U Yoke", "X Yoke", "Zig Zag Yoke",
             "Flared Hip Yoke", "Front Inset Panel",
             "Gathered Side", "Godet Insert", "Inverted Yoke",
             "Side Drape", "Side Inset Panel",
             "Stained Glass Two", "Steeple", "Stepped Panel",
             "Stepped Yoke", "Sunburst", "U Yoke with Pleat",
             "Yoked Eight Panel", "Yoked with Side Pleats",
             "Yoked with Side Train", "Yoked Wrap Around"

                SymbolName = "FittedLowerSide"
                Call PlaceDrawingSymbolBP(SymbolName, dpP0)

        End Select

        Select Case udtStyleText.LStyle
            Case "Double U Yoke"
                ' "Squared" picks the squared yoke. Any other PanelStyle value falls back to the U
                ' shape.
                Select Case udtStyleText.PanelStyle
                    Case "Squared"
                        SymbolName = "DblSquaredYoke" & sLength
                        Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case Else
                        SymbolName = "DblUYoke" & sLength
                        Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                End Select
            Case "Zig Zag Yoke"
                ' Only "Pointed" and "Scalloped" are handled. Any other PanelStyle places no yoke
                ' for this style.
                Select Case udtStyleText.PanelStyle
                    Case "Pointed"
                        SymbolName = "DecoDblPointedYoke" & sLength
                        Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case "Scalloped"
                        SymbolName = "DecoDblScallopedYoke" & sLength
                        Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                End Select
            Case "Flared Hip Yoke"
                ' The hemline sweep text leads this name, so the hip yoke changes with the sweep
                ' as well as the length.
                SymbolName = udtStyleText.HemlineSweep & "HipYoke" & sLength
                Call PlaceDrawingSymbolBP(SymbolName, dpP0)
            Case "Front Inset Panel"
                SymbolName = "FrontInsetPanel" & sLength
                Call PlaceDrawingSymbolBP(SymbolName, dpP0)
            Case "Gathered Side"
                SymbolName = "GatheredSide" & sLength
                Call PlaceDrawingSymbolBP(SymbolName, dpP0)
            Case "Godet Insert"
                Select Case udtStyleText.PanelStyle
                    Case "Scalloped"
                        SymbolName = "DecoScallopedGodet" & sLength
                        Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case Else
                        SymbolName = "DecoPointedGodet" & sLength
                        Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                End Select
            Case "Inverted Yoke"
                ' No length suffix, so a single symbol serves every length.
                SymbolName = "InvertedYoke"
                Call PlaceDrawingSymbolBP(SymbolName, dpP0)
            Case "Side Drape"
                SymbolName = "SideDrape" & sLength
                Call PlaceDrawingSymbolBP(SymbolName, dpP0)
            Case "Side Inset Panel"
                SymbolName = "SideInsetPanel" & sLength
                Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                SymbolName = "SidePanel" & udtStyleText.PanelStyle &
                  sLength
                Call PlaceDrawingSymbolBP(SymbolName, dpP0)
            Case "Stained Glass One"
                SymbolName = "PuzzleSkirtFitted" & sLength
                Call PlaceDrawingSymbolBP(SymbolName, dpP0)
            Case "Stained Glass Two"
                SymbolName = "StainedGlassTwo" & sLength
                Call PlaceDrawingSymbolBP(SymbolName, dpP0)
            Case "Steeple"
                SymbolName = "DecoSteeple" & sLength
                Call PlaceDrawingSymbolBP(SymbolName, dpP0)
            Case "Stepped Panel"
                Select Case udtStyleText.PanelStyle
                    Case "Squared"
                        SymbolName = "SteppedPanelSquared" & sLength
                        Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case Else
                        SymbolName = "SteppedPanelScalloped" & sLength
                        Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                End Select
            Case "Stepped Yoke"
                SymbolName = "SteppedYoke"
                Call PlaceDrawingSymbolBP(SymbolName, dpP0)
            Case "Sunburst"
                SymbolName = "Sunburst" & sLength
                Call PlaceDrawingSymbolBP(SymbolName, dpP0)
            Case "U Yoke with Pleat"
                SymbolName = "UYoke" & sLength
                Call PlaceDrawingSymbolBP(SymbolName, dpP0)
            Case "Yoked Eight Panel"
                Select Case udtStyleText.PanelStyle
                    Case "Scalloped"
                        SymbolName = "YokedScallopedGodets" & sLength
                        Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case Else
                        SymbolName = "YokedPointedGodets" & sLength
                        Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                End Select
            Case "Yoked with Side Pleats"
                SymbolName = "YokedSidePleats" & sLength
                Call PlaceDrawingSymbolBP(SymbolName, dpP0)
            Case "Yoked with Side Train"
                SymbolName = "YokedSideTrain" & sLength
                Call PlaceDrawingSymbolBP(SymbolName, dpP0)
            Case "Yoked Wrap Around"
                ' The straight short hem is placed whatever the length, and the wrap-around
                ' overlay that follows does depend on length.
                SymbolName = "StraightHemShort"
                Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                SymbolName = "WrapAround" & sLength
                Call PlaceDrawingSymbolBP(SymbolName, dpP0)
            Case "X Yoke"
                SymbolName = "XYoke" & sLength
                Call PlaceDrawingSymbolBP(SymbolName, dpP0)
        End Select

        ' Darts are added only for these styles, and only when the numeric HemlineSweep code is
        ' not 2.
        Select Case udtStyleText.LStyle
            Case "Front Inset Panel", "Godet Insert", "Inverted Yoke",
           "Side Drape", "Side Inset Panel", "Stepped Yoke", "U Yoke with Pleat",
           "Yoked Eight Panel", "Yoked Wrap Around", "Zig Zag Yoke"

                'DART DETAILS DRAWING
                If udtStyle.HemlineSweep <> 2 Then
                    Call GetFrontTorsoDartsDrawing(False, True)
                End If

        End Select
        'FOR ALL STYLES

        Select Case udtStyle.LClosure
            ' Only closure code 5 adds a drawn side zipper. Other codes add nothing at this step.
            Case 5
                SymbolName = "SideZipper"
                Call PlaceDrawingSymbolBP(SymbolName, dpP0)
        End Select

        Select Case udtStyle.LWaist
            ' Codes 1, 4 and 6 share the plain waistband. Codes with no case here draw no waist
            ' finish.
            Case 1, 4, 6
                SymbolName = "Waistband"
                Call PlaceDrawingSymbolBP(SymbolName, dpP0)
            Case 3
                SymbolName = "ElasticWaist"
                Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                ' The gathers symbol is keyed by the WaistFit text, so it matches the fit chosen
                ' for the style.
                SymbolName = udtStyleText.WaistFit & "Gathers"
                Call PlaceDrawingSymbolBP(SymbolName, dpP0)
            Case 2
                SymbolName = "FacingWaist"
                Call PlaceDrawingSymbolBP(SymbolName, dpP0)
        End Select

        'PLACE POCKETS
        Call GetPantsPocketDrawing()

        'DISPLAY DRAW PANE
        gsDrawFrontCAD.DeSelectAll()
        ' The pane is shown only after all placements, and ZoomAllTool then fits the view to
        ' everything that was drawn.
        gsDrawFrontCAD.Visible = True
        gsDrawFrontCAD.ZoomAllTool()

        ' The back view is built after the front pane is finished and visible.
        Call GetPMB06BackDrawing()

    End Sub

End Module
