' Builds the front view of a jacket on gsDrawFrontCAD by placing named drawing symbols at dpP0
' through PlaceDrawingSymbolBP, then calls GetJacketBackDrawing to build the back view. Symbol
' names are made from fixed prefixes, style text and the length suffix that GetDrawingLength
' supplies, so the length step must run before any name is built. The canvas is hidden and cleared
' first. The armhole, the style body, darts, side and hem shapes, neckline, pleats, yoke, hemline
' treatment, sleeves and pockets are then layered on in that order. SymbolName, iLength, sLength,
' udtStyle and udtStyleText are shared values not declared here, and the helper drawing routines
' read the same style state.
Imports CADEngineCameo.NET
Imports CADEngineCameo.NET.Objects.Drawing
Imports System.Math
Imports GarviNia.modStructures.LengthMeasurement
Imports GarviNia.Measurements

Partial Module modDrawings
    Friend Sub GetJacketDrawing()
        ' Runs first because many later symbol names end in sLength and several branches test
        ' iLength. For example, a length suffix of X turns "Straight" into "StraightX".
        GetDrawingLength(iLength, sLength, sPantLeg, sClosure, sBClosure)

        ' The canvas stays hidden while symbols are placed and is cleared so that a previously
        ' drawn style leaves nothing behind. It is shown again only after every front step has
        ' run.
        gsDrawFrontCAD.Visible = False
        gsDrawFrontCAD.ClearDrawing()
        ' Every jacket style gets its armhole drawn before its style-specific body symbols.
        GetArmholeStyleDrawing()

        ' Styles not listed here, such as "Classic", place no body symbol in this block and get
        ' their shape from the dart, side, hem and neckline steps below.
        Select Case udtStyleText.UStyle

            Case "Scarf Wrap"
                SymbolName = "ScarfWrap" & sLength
                PlaceDrawingSymbolBP(SymbolName, dpP0)

            Case "Box"
                SymbolName = "CropTop"
                PlaceDrawingSymbolBP(SymbolName, dpP0)

                ' The Box style omits its hem symbol when the front neckline is a boxed
                ' sweetheart.
                If Not udtStyle.FNeckline = NecklineType.BoxedSweetheart Then
                    SymbolName = "CropTopHem"
                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                End If
            Case "Belissima Cape"
                SymbolName = "Cape"
                PlaceDrawingSymbolBP(SymbolName, dpP0)

            Case "Yoked Swing"
                SymbolName = "UnfittedFlaredUpperSide"
                PlaceDrawingSymbolBP(SymbolName, dpP0)
                SymbolName = "UnfittedFlaredLowerSide"
                PlaceDrawingSymbolBP(SymbolName, dpP0)
                SymbolName = "UnfittedFlared" & sLength
                PlaceDrawingSymbolBP(SymbolName, dpP0)
                SymbolName = "FlaredHem" & sLength
                PlaceDrawingSymbolBP(SymbolName, dpP0)

            Case "Cape"
                SymbolName = "Cape"
                PlaceDrawingSymbolBP(SymbolName, dpP0)

                SymbolName = "Cape" & sLength
                PlaceDrawingSymbolBP(SymbolName, dpP0)

                SymbolName = "FlaredHem" & sLength
                PlaceDrawingSymbolBP(SymbolName, dpP0)

            Case "Cropped"
                SymbolName = "CropTop"
                PlaceDrawingSymbolBP(SymbolName, dpP0)

                SymbolName = "CropTopHem"
                PlaceDrawingSymbolBP(SymbolName, dpP0)

            Case "Panel"
                SymbolName = "UnfittedUpperSide"
                PlaceDrawingSymbolBP(SymbolName, dpP0)

                SymbolName = "UnfittedLowerSide"
                PlaceDrawingSymbolBP(SymbolName, dpP0)

                SymbolName = "PrincessPanel"
                PlaceDrawingSymbolBP(SymbolName, dpP0)

                SymbolName = "EmpirePrincessPanel"
                PlaceDrawingSymbolBP(SymbolName, dpP0)

                SymbolName = "PrincessPanelShort"
                PlaceDrawingSymbolBP(SymbolName, dpP0)

                ' Panel hems depend on iLength. A value of 1 places only the short hem, 2 or 3
                ' places three length-suffixed symbols, and any other value adds no hem symbol.
                Select Case iLength
                    Case 1 ' short
                        SymbolName = "StraightShortHem"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 2, 3 ' classic
                        SymbolName = "Straight" & sLength
                        PlaceDrawingSymbolBP(SymbolName, dpP0)

                        SymbolName = "PrincessPanel" & sLength
                        PlaceDrawingSymbolBP(SymbolName, dpP0)

                        SymbolName = "Straight" & sLength & "Hem"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                        ' Note: No else condition required for length > 3
                End Select
            Case "Blazer"
                SymbolName = "UnfittedUpperSide"
                PlaceDrawingSymbolBP(SymbolName, dpP0)

                SymbolName = "UnfittedLowerSide"
                PlaceDrawingSymbolBP(SymbolName, dpP0)

                SymbolName = "Straight" & sLength
                PlaceDrawingSymbolBP(SymbolName, dpP0)

                ' The Blazer hem comes from the shared hem-shape routine rather than from a fixed
                ' symbol.
                GetHemShapeDrawing()

            Case "Jeans"
                SymbolName = "JeansJacket"
                PlaceDrawingSymbolBP(SymbolName, dpP0)

                ' The closure-specific overlay, for example "JeansJacket" followed by sClosure, is
                ' added only when a closure is selected.
                If Not udtStyle.UClosure = UClosureType.NoClosure Then
                    SymbolName = "JeansJacket" & sClosure
                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                End If
            Case "Bolero"
                SymbolName = "Bolero"
                PlaceDrawingSymbolBP(SymbolName, dpP0)

            ' Peplum is drawn entirely by its own routine. It later gets peplum darts and is
            ' excluded from the side and hem block.
            Case "Peplum"
                GetPeplumDrawing()

            Case "Dolman"
                SymbolName = "Kimono"
                PlaceDrawingSymbolBP(SymbolName, dpP0)

                SymbolName = "Dolman"
                PlaceDrawingSymbolBP(SymbolName, dpP0)

            Case "Kimono"
                SymbolName = "Kimono"
                PlaceDrawingSymbolBP(SymbolName, dpP0)

            Case "Shrug"
                ' The shrug body symbol is chosen by closure: single button, double button, or
                ' plain for any other closure.
                Select Case udtStyle.UClosure
                    Case UClosureType.SingleButton
                        SymbolName = "SngShrug"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case UClosureType.DoubleButton
                        SymbolName = "DblShrug"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case Else
                        SymbolName = "Shrug"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                End Select
            Case "Trench Coat"
                ' Only lengths 2 and 3 use the full trench body; every other iLength uses the
                ' short one. The hem symbols that follow still append sLength either way.
                Select Case iLength
                    Case 2, 3
                        SymbolName = "TrenchCoat"
                    Case Else
                        SymbolName = "TrenchCoatShort"
                End Select
                PlaceDrawingSymbolBP(SymbolName, dpP0)

                ' The sweep symbol name joins the hemline sweep text with sLength.
                SymbolName = udtStyleText.HemlineSweep & sLength
                PlaceDrawingSymbolBP(SymbolName, dpP0)

                SymbolName = "FlaredHem" & sLength
                PlaceDrawingSymbolBP(SymbolName, dpP0)
                ' The strap is added only when there are sleeves, no cuff, and the sleeve style is
                ' not a separate sleeve. VB's And evaluates all three tests.
                If udtStyle.SleeveStyle > 0 And udtStyle.SleeveCuff = 0 And Not udtStyle.SleeveStyle = SleeveType.SeparateSleeve Then
                    SymbolName = "SleeveStrap"
                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                End If
            Case "Hoodie"
                SymbolName = "Hoodie"
                PlaceDrawingSymbolBP(SymbolName, dpP0)

                ' The Hoodie side shapes come from the waist fit text, so each fit needs matching
                ' "UpperSide" and "LowerSide" symbols.
                SymbolName = udtStyleText.WaistFit & "UpperSide"
                PlaceDrawingSymbolBP(SymbolName, dpP0)

                SymbolName = udtStyleText.WaistFit & "LowerSide"
                PlaceDrawingSymbolBP(SymbolName, dpP0)

                Select Case iLength
                    Case 2, 3
                        SymbolName = "Straight" & sLength
                        PlaceDrawingSymbolBP(SymbolName, dpP0)

                        SymbolName = "StraightHem" & sLength
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case Else
                        SymbolName = "StraightHemShort"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                End Select
            Case "Warm Up"
                ' The Warm Up raglan body is chosen by neckline, with V-neck and boxed sweetheart
                ' sharing one symbol and unmatched necklines falling back to jewel neck. This
                ' style then draws its own neckline and sleeves here, which is why the later
                ' neckline and sleeve steps exclude it.
                Select Case udtStyle.FNeckline
                    Case NecklineType.VNeck, NecklineType.BoxedSweetheart
                        SymbolName = "RaglanVNeck"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case NecklineType.ScoopNeck
                        SymbolName = "RaglanScoopNeck"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case NecklineType.CurvedVeeNeck
                        SymbolName = "RaglanCurvedVeeNeck"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case NecklineType.SweetheartNeck
                        SymbolName = "RaglanSweetheartNeck"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case NecklineType.SquareNeck
                        SymbolName = "RaglanSquareNeck"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case NecklineType.LapelNeck
                        SymbolName = "RaglanLapelNeck"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case Else
                        SymbolName = "RaglanJewelNeck"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                End Select
                GetNecklineDrawing()
                GetSleeveDrawing()
            Case "Hooded Wrap"
                SymbolName = "HoodedRobe" & sLength
                PlaceDrawingSymbolBP(SymbolName, dpP0)

                SymbolName = "Straight" & sLength
                PlaceDrawingSymbolBP(SymbolName, dpP0)

                SymbolName = "StraightHem" & sLength
                PlaceDrawingSymbolBP(SymbolName, dpP0)
                ' Hooded Wrap draws sleeves here, and only when a sleeve style is set. The general
                ' sleeve step below skips this style, so the sleeves are not drawn twice.
                If udtStyle.SleeveStyle > 0 Then
                    GetSleeveDrawing()
                End If

            Case "Swing Cape"
                ' As with the trench, only lengths 2 and 3 use the length-suffixed cape. A shawl
                ' closure suppresses the hem symbol in both branches.
                Select Case iLength
                    Case 2, 3
                        SymbolName = "SwingCape" & sLength
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                        If Not udtStyle.UClosure = UClosureType.Shawl Then
                            SymbolName = "StraightHem" & sLength
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                        End If
                    Case Else
                        SymbolName = "SwingCapeShort"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                        If Not udtStyle.UClosure = UClosureType.Shawl Then
                            SymbolName = "StraightHemShort"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                        End If
                End Select
            Case "Capelet"
                SymbolName = "Capelet"
                PlaceDrawingSymbolBP(SymbolName, dpP0)
            Case "Layered Cape"
                SymbolName = "LayeredCape"
                PlaceDrawingSymbolBP(SymbolName, dpP0)
            Case "Poncho"
                SymbolName = "Poncho" & sLength
                PlaceDrawingSymbolBP(SymbolName, dpP0)
                ' A shawl closure suppresses the poncho's flared hem.
                If Not udtStyle.UClosure = UClosureType.Shawl Then
                    SymbolName = "FlaredHem" & sLength
                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                End If
            Case "Crossover Wrap"
                SymbolName = "CrossoverWrap"
                PlaceDrawingSymbolBP(SymbolName, dpP0)
            Case "Deco Cape"
                SymbolName = "DecoCape"
                PlaceDrawingSymbolBP(SymbolName, dpP0)
            Case "Pleated Capelet"
                SymbolName = "PleatedCape"
                PlaceDrawingSymbolBP(SymbolName, dpP0)
            Case "Petal Capelet"
                SymbolName = "PetalCape"
                PlaceDrawingSymbolBP(SymbolName, dpP0)
            Case "Wench Cape"
                SymbolName = "WenchCape"
                PlaceDrawingSymbolBP(SymbolName, dpP0)
            Case "Evening Cloak"
                SymbolName = "Cloak" & sLength
                PlaceDrawingSymbolBP(SymbolName, dpP0)
        End Select

        ' Darts are a separate pass after the body symbols. Peplum uses its own dart routine, the
        ' listed styles use the standard front darts, and all other styles get none here.
        Select Case udtStyleText.UStyle
            Case "Peplum"
                GetPeplumFrontDarts()
            Case "Classic", "Weskit", "Yoked", "Yoked Swing", "Dolman", "Raglan", "Kimono", "Scarf Wrap", "Side Placket"
                GetFrontDartsDrawing()
        End Select

        'Unfitted Flared Side Shapes require their bottom hem edges to extend flared beyond
        'the normal hemline outline - these shapes were previously drawn together in a single plf
        'file, but to simplify changes to hemline shapes, these symbols are now drawn individually
        'with the flared versions available in sizes less than 14 to show the hem outside of the hip measurement
        'This case statement duplicates the code from the GetSideShapeDrawing and GetHemShapeDrawing functions
        'in order to place only the flared symbols on the Front of the Unfitted Flared Jacket Styles

        If Not udtStyleText.UStyle = "Peplum" Then
            ' A flared dart type places the four flared side and hem symbols directly. Any other
            ' dart type gives side shapes only for the listed styles, and their hem is skipped
            ' when the hemline treatment is godets or the closure is a shawl.
            Select Case udtStyle.FDarts
                Case DartType.UnfittedFlared
                    SymbolName = "UnfittedFlaredUpperSide"
                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                    SymbolName = "UnfittedFlaredLowerSide"
                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                    SymbolName = "UnfittedFlared" & sLength
                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                    SymbolName = "FlaredHem" & sLength
                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                Case Else
                    Select Case udtStyleText.UStyle
                        Case "Classic", "Warm Up", "Weskit", "Yoked", "Oversized", "Dolman", "Raglan", "Kimono", "Scarf Wrap", "Side Placket"
                            GetSideShapeDrawing()
                            If Not udtStyleText.HemlineTreatment = "Godets" And Not udtStyle.UClosure = UClosureType.Shawl Then
                                GetHemShapeDrawing()
                            End If
                    End Select
            End Select
        End If

        ' The listed styles take no neckline from this step. Warm Up already drew its neckline in
        ' the style block.
        Select Case udtStyleText.UStyle
            Case "Bolero", "Shrug", "Hoodie", "Asymmetrical", "Hooded Wrap", "Scarf Wrap", "Layered Cape", "Pleated Capelet", "Petal Capelet", "Deco Cape", "Crossover Wrap", "Warm Up"
            Case Else
                GetNecklineDrawing()
        End Select

        ' One call covers centre-front box pleats, kick pleats and side-seam box pleats whenever
        ' any of the three flags is set.
        If udtStyle.CFBoxPleat = True Or udtStyle.FKickPleat = True Or udtStyle.SsBoxPleat = True Then
            GetFrontBoxPleatDrawing()
        End If

        ' The front yoke is layered on only when the style flag asks for it.
        If udtStyle.FYoke = True Then
            GetYokeFrontDrawing()
        End If

        ' This relies on every real hemline treatment having a higher value than
        ' NoHemlineTreatment.
        If udtStyle.HemlineTreatment > HemlineType.NoHemlineTreatment Then
            GetHemlineTreatment()
        End If

        ' A SleeveStyle of 0 means sleeveless. Poncho is excluded from the sleeve step whatever
        ' SleeveStyle holds; Warm Up and Hooded Wrap drew their sleeves above.
        If udtStyle.SleeveStyle > 0 And Not udtStyleText.UStyle = "Poncho" And udtStyleText.UStyle <> "Warm Up" _
           And udtStyleText.UStyle <> "Hooded Wrap" Then
            GetSleeveDrawing()
        End If

        ' The nine pocket slots are tested with the same ordering rule. A single call draws
        ' pockets when at least one slot is above NoPocket.
        If udtStyle.Pocket1 > PocketType.NoPocket Or _
         udtStyle.Pocket2 > PocketType.NoPocket Or _
         udtStyle.Pocket3 > PocketType.NoPocket Or _
         udtStyle.Pocket4 > PocketType.NoPocket Or _
         udtStyle.Pocket5 > PocketType.NoPocket Or _
         udtStyle.Pocket6 > PocketType.NoPocket Or _
         udtStyle.Pocket7 > PocketType.NoPocket Or _
         udtStyle.Pocket8 > PocketType.NoPocket Or _
         udtStyle.LPocket > PocketType.NoPocket Then
            GetUpperPocketDrawing()
        End If

        ' Placed symbols are deselected and the finished front is shown and zoomed to fit. The
        ' back drawing is built only after this, once the front is complete.
        gsDrawFrontCAD.DeSelectAll()
        gsDrawFrontCAD.Visible = True
        gsDrawFrontCAD.ZoomAllTool()
        GetJacketBackDrawing()
    End Sub
End Module
