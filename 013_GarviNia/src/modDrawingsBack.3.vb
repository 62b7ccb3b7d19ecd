' Builds the back view of a jacket on the gsDrawBackCAD canvas by stacking named drawing symbols,
' each placed at dpP0. The symbols are chosen from the current style, length, dart, neckline and
' sleeve settings. GetJacketBackDrawing works in a fixed order: it derives the length values,
' hides and clears the canvas, and places the armhole. It then adds style-specific body pieces,
' darts, side and hem shapes, the neckline, pleats, yoke and hem treatment, and sleeves, and
' finally deselects, shows and zooms the canvas. Many symbol names are built by joining fixed text
' with sLength, HemlineSweep or WaistFit. The shared module state SymbolName, iLength, sLength,
' udtStyle and udtStyleText carries the choices between steps.
Partial Module modDrawingsBack

    Friend Sub GetJacketBackDrawing()
        ' Runs before any branch reads iLength or sLength, which select the length cases and
        ' supply the name suffixes below.
        Call GetDrawingLength(iLength, sLength, sPantLeg, sClosure, sBClosure)
        ' The canvas stays hidden while it is cleared and every piece is placed; it becomes
        ' visible again only after the final deselect near the end.
        gsDrawBackCAD.Visible = False
        gsDrawBackCAD.ClearDrawing()

        ' The armhole is placed for every style, before any style-specific piece.
        GetArmholeStyleBackDrawing()

        ' Places the body pieces for each named style. A style not listed here, such as "Classic",
        ' "Weskit" or "Raglan", places nothing in this block and gets its darts, sides, hem and
        ' neckline only from the later blocks.
        Select Case udtStyleText.UStyle
            Case "Belissima Cape"
                SymbolName = "CapeShort"
                Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                ' The name is the hemline sweep text followed directly by "HemShort", with no
                ' separator.
                SymbolName = udtStyleText.HemlineSweep & "HemShort"
                Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
            Case "Box"
                ' "Box" and "Cropped" place the same two crop-top symbols.
                SymbolName = "CropTop"
                Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                SymbolName = "CropTopHem"
                Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
            Case "Yoked Swing"
                SymbolName = "UnfittedFlaredUpperSide"
                Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                SymbolName = "UnfittedFlaredLowerSide"
                Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                SymbolName = "UnfittedFlared" & sLength
                Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                SymbolName = "FlaredHem" & sLength
                Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                SymbolName = "BackSwingYoke"
                Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
            Case "Cape"
                SymbolName = "Cape" & sLength
                Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                SymbolName = "FlaredHem" & sLength
                Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
            Case "Cropped"
                SymbolName = "CropTop"
                Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                SymbolName = "CropTopHem"
                Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
            Case "Panel"
                SymbolName = "UnfittedUpperSide"
                Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                SymbolName = "UnfittedLowerSide"
                Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                SymbolName = "PrincessPanel"
                Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                SymbolName = "EmpirePrincessPanel"
                Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                SymbolName = "PrincessPanelShort"
                Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                ' For Panel, iLength 1 adds only the short hem. Values 2 and 3 add the straight
                ' side, a length-specific panel and a hem. Any other value adds no hem piece at
                ' all.
                Select Case iLength
                    Case 1
                        SymbolName = "StraightShortHem"
                        Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case 2, 3
                        SymbolName = "Straight" & sLength
                        Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        SymbolName = "PrincessPanel" & sLength
                        Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        ' Here the length suffix sits in the middle of the name, between
                        ' "Straight" and "Hem", unlike the other names that end with sLength.
                        SymbolName = "Straight" & sLength & "Hem"
                        Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                End Select
            Case "Blazer"
                SymbolName = "PanelStylelineBack"
                Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                SymbolName = "UnfittedUpperSide"
                Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                SymbolName = "UnfittedLowerSide"
                Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                SymbolName = "Straight" & sLength
                Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                ' Blazer is not in the side-shape list further down, so this call is its only hem
                ' shape.
                Call GetHemShapeBackDrawing()
            Case "Side Placket"
                SymbolName = "SsPlacketUpperSide"
                Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                SymbolName = "SsPlacketLowerSide"
                Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                SymbolName = "SsPlacket" & sLength
                Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
            Case "Jeans"
                SymbolName = "JeansJacketBack"
                Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
            Case "Bolero"
                SymbolName = "Bolero"
                Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
            Case "Peplum"
                ' Peplum draws its body through its own routine, gets its own darts later, and is
                ' skipped by the side-shape block.
                Call GetPeplumBackDrawing()
            Case "Dolman"
                SymbolName = "Kimono"
                Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                SymbolName = "Dolman"
                Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
            Case "Kimono"
                SymbolName = "Kimono"
                Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
            Case "Shrug"
                SymbolName = "ShrugBack"
                Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
            Case "Trench Coat"
                ' Only lengths 2 and 3 get the full trench back; 1 and any other value fall to the
                ' short version.
                Select Case iLength
                    Case 2, 3
                        SymbolName = "TrenchCoatBack"
                        Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case Else
                        SymbolName = "TrenchCoatBackShort"
                        Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                End Select
                ' The hemline sweep text is joined with the length suffix, so the symbol varies
                ' with both settings.
                SymbolName = udtStyleText.HemlineSweep & sLength
                Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                SymbolName = "FlaredHem" & sLength
                Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                ' A sleeve strap is added only when a sleeve is chosen, there is no cuff, and the
                ' sleeve style is not 30; all three tests must hold.
                If udtStyle.SleeveStyle > 0 And udtStyle.SleeveCuff = 0 And udtStyle.SleeveStyle <> 30 Then
                    SymbolName = "SleeveStrap"
                    Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                End If
            Case "Hoodie"
                SymbolName = "HoodieBack"
                Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                ' The waist fit text prefixes the upper and lower side symbol names.
                SymbolName = udtStyleText.WaistFit & "UpperSide"
                Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                SymbolName = udtStyleText.WaistFit & "LowerSide"
                Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                Select Case iLength
                    Case 2, 3
                        SymbolName = "Straight" & sLength
                        Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        SymbolName = "StraightHem" & sLength
                        Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case Else
                        SymbolName = "StraightHemShort"
                        Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                End Select
            Case "Warm Up"
                ' FNeckline selects the raglan neckline piece, with 1, 9 and 10 sharing the jewel
                ' neck. Any other value places no raglan neck symbol, but the general neckline
                ' routine below still runs.
                Select Case udtStyle.FNeckline
                    Case 1, 9, 10
                        SymbolName = "RaglanJewelNeck"
                        Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case 3
                        SymbolName = "RaglanVNeck"
                        Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case 2
                        SymbolName = "RaglanScoopNeck"
                        Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case 16
                        SymbolName = "RaglanCurvedVeeNeck"
                        Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case 5
                        SymbolName = "RaglanSweetheartNeck"
                        Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case 6
                        SymbolName = "RaglanSquareNeck"
                        Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case 11
                        SymbolName = "RaglanLapelNeck"
                        Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                End Select
                ' Warm Up gets its neckline and sleeves here because the later neckline and sleeve
                ' steps both skip it.
                Call GetNecklineBackDrawing()
                Call GetSleeveBackDrawing()
            Case "Hooded Wrap"
                ' The hooded robe back, side and hem all take the same length suffix.
                SymbolName = "HoodedRobeBack" & sLength
                Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                SymbolName = "Straight" & sLength
                Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                SymbolName = "StraightHem" & sLength
                Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                ' Hooded Wrap is excluded from the final sleeve call, so sleeves for it come only
                ' from this line and only when a sleeve style is set.
                If udtStyle.SleeveStyle > 0 Then Call GetSleeveBackDrawing()
            Case "Swing Cape"
                ' As with the trench coat, only lengths 2 and 3 get length-specific pieces; every
                ' other length uses the short cape and hem.
                Select Case iLength
                    Case 2, 3
                        SymbolName = "SwingCape" & sLength
                        Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        SymbolName = "StraightHem" & sLength
                        Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case Else
                        SymbolName = "SwingCapeShort"
                        Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        SymbolName = "StraightHemShort"
                        Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                End Select
            Case "Capelet"
                SymbolName = "Capelet"
                Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
            Case "Layered Cape"
                SymbolName = "LayeredCapeBack"
                Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
            Case "Crossover Wrap"
                SymbolName = "CrossoverWrapBack"
                Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
            Case "Poncho"
                SymbolName = "Poncho" & sLength
                Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                SymbolName = "FlaredHem" & sLength
                Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
            Case "Deco Cape"
                SymbolName = "DecoCapeBack"
                Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
            Case "Pleated Capelet"
                SymbolName = "PleatedCapeBack"
                Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
            Case "Petal Capelet"
                SymbolName = "PetalCapeBack"
                Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
            Case "Wench Cape"
                SymbolName = "WenchCapeBack"
                Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
            Case "Evening Cloak"
                ' The cloak places both its length-specific pieces and the fixed extension and
                ' short opening pieces.
                SymbolName = "CloakBack" & sLength
                Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                SymbolName = "Open" & sLength
                Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                SymbolName = "CloakBackExtension"
                Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                SymbolName = "OpenShort"
                Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
        End Select


        'draw side shapes and hemline and continute with neckline and sleeve

        Select Case udtStyleText.UStyle
            ' Peplum has its own dart routine; the listed styles share the general back darts, and
            ' every other style gets no darts.
            Case "Peplum"
                Call GetPeplumBackDartsDrawing()
            Case "Box", "Weskit", "Classic", "Side Placket", "Dolman", "Kimono", "Yoked", _
                 "Yoked Swing", "Scarf Wrap", "Raglan"
                Call GetBackDartsDrawing()
        End Select

        Select Case udtStyleText.UStyle
            Case "Peplum"
                'no side shapes for peplums
            Case Else
                ' Dart style 11 replaces the side and hem shapes with the unfitted flared set.
                ' This applies to every style except Peplum, including styles that already placed
                ' body pieces above.
                Select Case udtStyle.FDarts
                    Case 11
                        SymbolName = "UnfittedFlaredUpperSide"
                        Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        SymbolName = "UnfittedFlaredLowerSide"
                        Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        SymbolName = "UnfittedFlared" & sLength
                        Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        SymbolName = "FlaredHem" & sLength
                        Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case Else
                        Select Case udtStyleText.UStyle
                            ' Without dart style 11, only these styles get generated side and hem
                            ' shapes; the rest rely on the pieces placed earlier.
                            Case "Classic", "Side Placket", "Warm Up", "Weskit", "Yoked", "Oversized", _
                                 "Dolman", "Kimono", "Raglan", "Scarf Wrap"
                                Call GetSideShapeBackDrawing()
                                ' The hem shape follows the side shape for each of these styles.
                                Call GetHemShapeBackDrawing()
                        End Select
                End Select
        End Select

        'draw neckline

        Select Case udtStyleText.UStyle
            ' These styles carry their neckline inside the pieces placed above, so drawing it
            ' again here would add a second neckline.
            Case "Bolero", "Shrug", "Hoodie", "Asymmetrical", "Hooded Wrap", "Layered Cape", _
                 "Pleated Capelet", "Petal Capelet", "Deco Cape", "Crossover Wrap", "Warm Up"
                'created as set piece with neckline
            Case Else
                ' Every other style, including styles with no body pieces above, gets the general
                ' back neckline.
                Call GetNecklineBackDrawing()
        End Select

        'draw boxpleats, yoke and hemline treatments
        If udtStyle.CbBoxPleat Or udtStyle.BKickPleat Or udtStyle.SsBoxPleat Then Call GetBackBoxPleatDrawing()
        ' The yoke and hem treatment are drawn after the neckline, on top of the body pieces.
        If udtStyle.BYoke Then Call GetYokeBackDrawing()
        ' A hem treatment value of zero means none is drawn.
        If udtStyle.HemlineTreatment > 0 Then Call GetHemlineTreatmentBackDrawing()

        'draw sleeve on poncho separately because of overlay for waist band, etc.
        If udtStyle.SleeveStyle > 0 And udtStyleText.UStyle <> "Poncho" And udtStyleText.UStyle <> "Warm Up" _
           And udtStyleText.UStyle <> "Hooded Wrap" Then Call GetSleeveBackDrawing()

        ' Clears any selection left by the placements before the canvas is shown.
        gsDrawBackCAD.DeSelectAll()
        gsDrawBackCAD.Visible = True
        ' Zooms to fit after the canvas is visible so that every placed piece is in view.
        gsDrawBackCAD.ZoomAllTool()
    End Sub

End Module
