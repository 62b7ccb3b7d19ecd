' Builds garment sketches by placing named drawing symbols on the gsDrawFrontCAD canvas, every one
' anchored at the shared point dpP0. Each symbol name is assembled from the style selections in
' udtStyleText (text values) and udtStyle (numeric codes), plus length strings filled in by
' GetDrawingLength. GetPMB08PantsDrawing owns the full cycle for PMB08 lower garments: it hides
' and clears the canvas, adds the garment body, then hem, waist and pocket symbols, and finally
' shows and zooms the result. GetSkirtSideShapeDrawing only adds skirt side and hem symbols to
' whatever the canvas already holds.
Imports DevExpress.Utils.Drawing
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraBars
Imports DevExpress.XtraRichEdit.API.Native
Imports System.Drawing.Drawing2D

Partial Module modDrawings

    '           PANTS DRAWINGS FOR PANT SKETCHES
    Friend Sub GetPMB08PantsDrawing()
        GetDrawingLength(iLength, sLength, sPantLeg, sClosure, sBClosure)

        ' Overrides the length word from GetDrawingLength. Length code 4 becomes "Capri"; every
        ' other code, including 3, becomes "Ankle".
        Select Case iLength
            Case 4
                sLength = "Capri"
            Case Else
                sLength = "Ankle"
        End Select

        gsDrawFrontCAD.Visible = False

        gsDrawFrontCAD.ClearDrawing()

        Select Case udtStyleText.UStyle
            Case "Lehenga Skirt"

                ' GetDrawingLength is called again here, so the skirt symbol names below use
                ' whatever sLength holds after this call.
                GetDrawingLength(iLength, sLength, sPantLeg, sClosure, sBClosure)

                Select Case udtStyleText.LStyle
                    Case "Classic"

                        SymbolName = "FittedLowerSide"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)

                        SymbolName = udtStyleText.HemlineSweep & "Knee"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)

                        Select Case iLength
                            Case 3
                                SymbolName = udtStyleText.HemlineSweep & String.Empty & sLength
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                        End Select

                    Case "Gathered"
                        SymbolName = "FittedLowerSide"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                        ' A gathered skirt uses one combined name, sweep + style + length. For
                        ' example, sweep text S with length word L gives "SGatheredL".
                        SymbolName = udtStyleText.HemlineSweep & udtStyleText.LStyle & sLength
                        PlaceDrawingSymbolBP(SymbolName, dpP0)

                    Case "Gored"
                        SymbolName = "FittedLowerSide"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                        SymbolName = udtStyleText.HemlineSweep & "Knee"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)

                        Select Case iLength
                            Case 3
                                SymbolName = udtStyleText.HemlineSweep & String.Empty & sLength
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                        End Select

                        ' The princess seam lines are chosen from the numeric sweep code, not the
                        ' text value. Code 2 uses sweep-prefixed symbols, but only for length
                        ' codes 2 and 3; other lengths get no princess lines.
                        Select Case udtStyle.HemlineSweep
                            Case 2

                                Select Case iLength
                                    Case 2
                                        SymbolName = udtStyleText.HemlineSweep & "PrincessKnee"
                                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                                        SymbolName = udtStyleText.HemlineSweep & "PrincessPanelKnee"
                                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                                    Case 3
                                        SymbolName = udtStyleText.HemlineSweep & "Princess" & sLength
                                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                                        SymbolName = udtStyleText.HemlineSweep & "PrincessPanel" & sLength
                                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                                End Select
                            ' Any other sweep code places the four plain short and knee princess
                            ' and panel symbols. The plain longer-length pair is added only when
                            ' iLength is 3.
                            Case Else

                                SymbolName = "PrincessShort"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                                SymbolName = "PrincessKnee"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                                SymbolName = "PrincessPanelShort"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                                SymbolName = "PrincessPanelKnee"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)

                                Select Case iLength
                                    Case 3
                                        SymbolName = "Princess" & sLength
                                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                                End Select

                                Select Case iLength
                                    Case 3
                                        SymbolName = "PrincessPanel" & sLength
                                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                                End Select

                        End Select

                    ' The name is built from the style text itself. "Circle" with length word L
                    ' gives "CircleSkirtL".
                    Case "Circle"
                        SymbolName = "FittedLowerSide"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)

                        SymbolName = udtStyleText.LStyle & "Skirt" & sLength
                        PlaceDrawingSymbolBP(SymbolName, dpP0)

                    Case "Handkerchief"
                        SymbolName = "FittedLowerSide"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)

                        SymbolName = "Handkerchief" & sLength
                        PlaceDrawingSymbolBP(SymbolName, dpP0)

                    ' Panel is the only lehenga style without a separate FittedLowerSide symbol;
                    ' the panel symbol for the current length stands alone.
                    Case "Panel"
                        SymbolName = "FittedPanel" & sLength
                        PlaceDrawingSymbolBP(SymbolName, dpP0)

                End Select
            Case "Afghan Pants"

                SymbolName = "AfghanPant"
                PlaceDrawingSymbolBP(SymbolName, dpP0)

            Case "Churidaar Pants"

                ' Place front crotch symbol here
                SymbolName = "FrontCrotch"
                PlaceDrawingSymbolBP(SymbolName, dpP0)

                ' Place fitted lower side symbol here
                SymbolName = "FittedLowerSide"
                PlaceDrawingSymbolBP(SymbolName, dpP0)

                ' Place back crotch symbol here
                SymbolName = "PantCrotch"
                PlaceDrawingSymbolBP(SymbolName, dpP0)

                ' Place pant symbol here
                SymbolName = "ChuridaarPant"
                PlaceDrawingSymbolBP(SymbolName, dpP0)

            Case "Dhoti Pants"

                ' Place front crotch symbol here
                SymbolName = "FrontCrotch"
                PlaceDrawingSymbolBP(SymbolName, dpP0)

                'PANTS DRAWINGS
                SymbolName = "DhotiPant"
                PlaceDrawingSymbolBP(SymbolName, dpP0)

            Case "Harem Pants"

                SymbolName = "HaremPant"
                PlaceDrawingSymbolBP(SymbolName, dpP0)

            Case "Leggings"

                SymbolName = "FittedLowerSide"
                PlaceDrawingSymbolBP(SymbolName, dpP0)
                SymbolName = "PantCrotch"
                PlaceDrawingSymbolBP(SymbolName, dpP0)
                SymbolName = "FrontCrotch"
                PlaceDrawingSymbolBP(SymbolName, dpP0)

                Select Case iLength
                    Case 4
                        SymbolName = "SlimCapri"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case Else
                        SymbolName = "SlimAnkle"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                End Select

            Case "Patiala Pants"

                SymbolName = "InduPant"
                PlaceDrawingSymbolBP(SymbolName, dpP0)

                SymbolName = "FrontCrotch"
                PlaceDrawingSymbolBP(SymbolName, dpP0)

                SymbolName = "PantCrotch"
                PlaceDrawingSymbolBP(SymbolName, dpP0)

            Case "Pegged Harem Pants"

                SymbolName = "PeggedHaremPant"
                PlaceDrawingSymbolBP(SymbolName, dpP0)

            Case "Salwaar Pants"

                SymbolName = "SalwaarPant"
                PlaceDrawingSymbolBP(SymbolName, dpP0)

            ' Slim harem always uses the ankle leg, whatever the length code.
            Case "Slim Harem Pants"

                SymbolName = "FittedLowerSide"
                PlaceDrawingSymbolBP(SymbolName, dpP0)

                SymbolName = "FrontCrotch"
                PlaceDrawingSymbolBP(SymbolName, dpP0)
                SymbolName = "PantCrotch"
                PlaceDrawingSymbolBP(SymbolName, dpP0)

                'Place Slim Ankle Symbol Here
                SymbolName = "SlimAnkle"
                PlaceDrawingSymbolBP(SymbolName, dpP0)

                'Place Pant Front Symbol Here
                SymbolName = "SlimHaremFront"
                PlaceDrawingSymbolBP(SymbolName, dpP0)

            Case "Tulip Pants"

                SymbolName = "FrontCrotch"
                PlaceDrawingSymbolBP(SymbolName, dpP0)

                SymbolName = "TulipPant"
                PlaceDrawingSymbolBP(SymbolName, dpP0)

            Case "Wrap Over Pants"

                SymbolName = "WrapOverPant"
                PlaceDrawingSymbolBP(SymbolName, dpP0)

            Case "Yoked Harem Pants"

                SymbolName = "YokedHaremPant"
                PlaceDrawingSymbolBP(SymbolName, dpP0)

        End Select

        ' The second pass adds hem finishing. Circle, Handkerchief and Panel lehengas, Dhoti, Slim
        ' Harem and Tulip pants match no branch here and get no hem symbol.
        Select Case udtStyleText.UStyle
            Case "Lehenga Skirt"
                Select Case udtStyleText.LStyle
                    ' Classic and Gored draw a hem shape first. The optional hemline treatment
                    ' goes after it, only when the treatment code is positive.
                    Case "Classic", "Gored"

                        GetHemShapeDrawing()

                        If udtStyle.HemlineTreatment > 0 Then
                            GetHemlineTreatment()
                        End If

                    Case "Gathered"

                        If udtStyle.HemlineTreatment > 0 Then
                            GetHemlineTreatment()
                        End If
                End Select
            ' Slim-legged styles need separate right and left ankle symbols when a hemline style
            ' is chosen. Code 0 or below falls back to the single plain SlimHemAnkle.
            Case "Churidaar Pants", "Leggings", "Patiala Pants"

                If udtStyle.PantsHemline > 0 Then
                    SymbolName = "Slim" & udtStyleText.PantsHemline & "AnkleR"
                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                    SymbolName = "Slim" & udtStyleText.PantsHemline & "AnkleL"
                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                Else
                    SymbolName = "SlimHemAnkle"
                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                End If

            ' A hemline text H gives "PMB08PantH". A code of 0 or below uses the plain hem symbol
            ' instead.
            Case "Afghan Pants", "Harem Pants", "Pegged Harem Pants", "Salwaar Pants", "Wrap Over Pants", "Yoked Harem Pants"
                If udtStyle.PantsHemline > 0 Then
                    SymbolName = "PMB08Pant" & udtStyleText.PantsHemline
                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                Else
                    SymbolName = "PMB08PantHem"
                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                End If

        End Select

        ' Place waist style as symbol
        Select Case udtStyle.LWaist
            ' The waist is chosen by numeric code. Codes other than 1, 15, 3 and 12 place no waist
            ' symbol.
            Case 1
                SymbolName = "Waistband"
                PlaceDrawingSymbolBP(SymbolName, dpP0)
            Case 15
                SymbolName = "PlacketTie"
                PlaceDrawingSymbolBP(SymbolName, dpP0)
            Case 3
                Select Case udtStyleText.UStyle
                    ' This empty branch means Dhoti pants with an elastic waist get neither the
                    ' elastic waist nor the gathers symbol.
                    Case "Dhoti Pants"
                    Case Else
                        SymbolName = "ElasticWaist"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                        ' The gathers symbol is named after the waist fit text. A fit text F gives
                        ' "FGathers".
                        SymbolName = udtStyleText.WaistFit & "Gathers"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                End Select
            Case 12
                SymbolName = "DrawstringWaist"
                PlaceDrawingSymbolBP(SymbolName, dpP0)
                SymbolName = udtStyleText.WaistFit & "Gathers"
                PlaceDrawingSymbolBP(SymbolName, dpP0)
        End Select

        ' Pockets are placed last, after the body, hem and waist symbols.
        GetPantsPocketDrawing()

        ' The canvas is made visible and zoomed only after selections are cleared, so the final
        ' view frames every placed symbol.
        gsDrawFrontCAD.DeSelectAll()

        gsDrawFrontCAD.Visible = True

        gsDrawFrontCAD.ZoomAllTool()

    End Sub

    ''' <summary>
    ''' Adds the skirt side outline and hem symbols for the current lower style. It does not clear,
    ''' hide or zoom the canvas, so the caller must prepare the canvas and refresh it afterwards.
    ''' </summary>
    Friend Sub GetSkirtSideShapeDrawing()

        GetDrawingLength(iLength, sLength, sPantLeg, sClosure, sBClosure)

        ' Garment type 8 always uses the fitted side outline, whatever waist fit was picked. For
        ' example, an A-Line skirt of type 8 places "FittedLowerSide".
        Select Case giGarmentType
            Case 8
                sWaistFit = "Fitted"
            Case Else
                sWaistFit = udtStyleText.WaistFit
        End Select

        Select Case udtStyleText.LStyle
            Case "A-Line"

                ' A-Line always uses the flared hem for the current length, no matter which sweep
                ' was selected.
                SymbolName = "Flared" & sLength
                PlaceDrawingSymbolBP(SymbolName, dpP0)

                SymbolName = sWaistFit & "LowerSide"
                PlaceDrawingSymbolBP(SymbolName, dpP0)

            Case "Gathered"

                'Place side symbol here
                Select Case udtStyle.HemlineSweep
                    ' Only sweep codes 1 and 3 get a separate side outline. Other sweep codes rely
                    ' on the gathered symbol alone.
                    Case 1, 3
                        SymbolName = sWaistFit & "LowerSide"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                End Select

                SymbolName = udtStyleText.HemlineSweep & "Gathered" & sLength
                PlaceDrawingSymbolBP(SymbolName, dpP0)

            Case Else
                ' Other styles take their hem straight from sweep text + length word. Sweep text S
                ' with length word L gives "SL".
                SymbolName = udtStyleText.HemlineSweep & sLength
                PlaceDrawingSymbolBP(SymbolName, dpP0)

                ' Jeans and Hip Hugger swap the waist-fit side outline for the hip-hugger hip
                ' curve. Each other style in this branch gets the normal side outline.
                If udtStyleText.LStyle = "Jeans" Or _
                    udtStyleText.LStyle = "Hip Hugger" Then

                    SymbolName = "HipHuggerHipCurve"
                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                Else
                    SymbolName = sWaistFit & "LowerSide"
                    PlaceDrawingSymbolBP(SymbolName, dpP0)

                End If

        End Select

    End Sub

End Module
