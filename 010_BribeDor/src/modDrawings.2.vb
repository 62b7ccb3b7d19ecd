' Builds the front view of a jacket on the gsDrawFrontCAD canvas by picking named symbols from the
' current udtStyle and udtStyleText settings and placing each one at dpP0 through
' PlaceDrawingSymbolBP. The work runs in layers: the garment length is read first, and the canvas
' is hidden and cleared. Next come a base body chosen by sleeve and armhole settings, then extra
' symbols for the style, then the shared routines for side shape, hem shape, darts, neckline,
' hemline treatment, sleeves and pockets. SymbolName, dpP0, iLength and the two style structures
' are module-wide state read or written along the way, so every branch reuses the one SymbolName
' variable. The sub ends by deselecting, zooming, showing the canvas and then building the back
' drawing.
Option Strict Off
Option Explicit On

Partial Module modDrawings

    ''' <summary>
    ''' Takes no arguments and returns nothing; its whole input is the module-level style state, and
    ''' its output is the set of symbols left on gsDrawFrontCAD.
    ''' </summary>
    Friend Sub GetJacketDrawing()

        ' This must come before any branch below, because iLength is passed in here and is later
        ' read to choose cape, panel, hooded wrap and trench coat lengths.
        GetDrawingLength(iLength, sLength, sPantLeg)
        ' The canvas stays hidden while symbols are added and is shown again near the end;
        ' clearing it first stops symbols from an earlier drawing from mixing with this one.
        gsDrawFrontCAD.Visible = False
        gsDrawFrontCAD.ClearDrawing()

        ' Sleeve styles 6 and 7 override the armhole type and always give the Classic base; for
        ' example, SleeveStyle 7 with ArmholeType 4 still places Classic rather than Sleeveless.
        If udtStyle.SleeveStyle = 7 Or udtStyle.SleeveStyle = 6 Then
            SymbolName = "Classic"
            PlaceDrawingSymbolBP(SymbolName, dpP0)
        Else
            ' The armhole type picks the base body symbol; types 3 and 5 share StraightArm, and
            ' any value outside 1 to 5, such as 0, places no base body at all.
            Select Case udtStyle.ArmholeType
                Case 1 'Plain Style
                    SymbolName = "Classic"
                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                Case 2 'Casual Style
                    ' A casual armhole on a Jeans style still uses the Classic base, and the
                    ' jeans-specific symbols are added in the style layer below.
                    Select Case udtStyleText.UStyle
                        Case "Jeans"
                            SymbolName = "Classic"
                        Case Else
                            SymbolName = "Casual"
                    End Select
                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                Case 3
                    SymbolName = "StraightArm"
                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                Case 4
                    SymbolName = "Sleeveless"
                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                Case 5
                    SymbolName = "StraightArm"
                    PlaceDrawingSymbolBP(SymbolName, dpP0)
            End Select
        End If

        ' The style layer adds symbols on top of the base body and does not replace it; the match
        ' is on the exact style text, so a spelling the list does not name falls through to Case
        ' Else and adds nothing.
        Select Case udtStyleText.UStyle
            Case "Cape"
                SymbolName = "CapeArms"
                PlaceDrawingSymbolBP(SymbolName, dpP0)

                'Cape Column
                Select Case iLength
                    ' For capes, iLength 3 gives long and 2 gives knee, and every other value,
                    ' including 0 or 1, gives short; each length places both a cape body and a
                    ' matching flared hem.
                    Case 3  'Long Cape
                        SymbolName = "CapeLong"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                        SymbolName = "FlaredHemLong"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 2  'Knee Cape
                        SymbolName = "CapeKnee"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                        SymbolName = "FlaredHemKnee"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case Else 'Short Cape
                        SymbolName = "CapeShort"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                        SymbolName = "FlaredHemShort"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                End Select
            ' Dolman places both the Dolman and the Kimono symbol, while Kimono places only its
            ' own.
            Case "Dolman"
                SymbolName = "Dolman"
                PlaceDrawingSymbolBP(SymbolName, dpP0)
                SymbolName = "Kimono"
                PlaceDrawingSymbolBP(SymbolName, dpP0)
            Case "Kimono"
                SymbolName = "Kimono"
                PlaceDrawingSymbolBP(SymbolName, dpP0)
            Case "Jeans"
                SymbolName = "JeansJacket"
                PlaceDrawingSymbolBP(SymbolName, dpP0)

                ' Only jeans closures 1 to 3 have a symbol; any other UClosure leaves the jeans
                ' jacket with no closure drawn.
                Select Case udtStyle.UClosure
                    Case 1 'Single Breasted
                        SymbolName = "JeansJacketSng"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 2
                        SymbolName = "JeansJacketDbl"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 3
                        SymbolName = "JeansJacketZip"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                End Select

            Case "Bolero"
                SymbolName = "Bolero"
                PlaceDrawingSymbolBP(SymbolName, dpP0)
            Case "Panel"
                SymbolName = "PanelStyleLine"
                PlaceDrawingSymbolBP(SymbolName, dpP0)

                'Place Panel Column of Symbols
                Select Case udtStyle.HemlineSweep
                    ' Sweeps 1 and 2 pick the same symbols, and any other sweep adds no panel
                    ' column; a length other than 2 or 3 (a short panel) also adds nothing, so a
                    ' short panel keeps only PanelStyleLine.
                    Case 1
                        Select Case iLength
                            Case 2  'Knee Panel
                                SymbolName = "PanelKnee"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case 3  'Long Panel
                                SymbolName = "PanelLong"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                    Case 2
                        Select Case iLength
                            Case 2  'Knee Panel
                                SymbolName = "PanelKnee"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case 3  'Long Panel
                                SymbolName = "PanelLong"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                End Select

                ' This second pass repeats the same conditions to add princess lines, so
                ' HemlineSweep 2 with iLength 3 places PanelLong and then PrincessLong.
                Select Case udtStyle.HemlineSweep
                    Case 1
                        Select Case iLength
                            Case 2  'Knee Panel
                                SymbolName = "PrincessKnee"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case 3  'Long Panel
                                SymbolName = "PrincessLong"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                    Case 2
                        Select Case iLength
                            Case 2  'Knee Panel
                                SymbolName = "PrincessKnee"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case 3  'Long Panel
                                SymbolName = "PrincessLong"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                End Select
            Case "Poncho"
                SymbolName = "Poncho"
                PlaceDrawingSymbolBP(SymbolName, dpP0)
            ' Hooded Wrap has only a length column and no extra style line; an iLength other than
            ' 2 or 3 falls to the short version.
            Case "Hooded Wrap"
                'Hooded Wrap Column
                Select Case iLength
                    Case 2  'Knee Hooded Wrap
                        SymbolName = "HoodedWrapKnee"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 3  'Long Hooded Wrap
                        SymbolName = "HoodedWrapLong"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case Else 'Short Hooded Wrap
                        SymbolName = "HoodedWrapShort"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                End Select
            ' Trench Coat uses the same three-way length rule as the hooded wrap, with short as
            ' the default.
            Case "Trench Coat"
                'Trench Coat Column
                Select Case iLength
                    Case 2  'Knee Trench Coat
                        SymbolName = "TrenchCoatKnee"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 3  'Long Trench Coat
                        SymbolName = "TrenchCoatLong"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case Else 'Short Trench Coat
                        SymbolName = "TrenchCoatShort"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                End Select
            ' WaistFit 1, 2 and 3 map to fitted, semi-fitted and unfitted symbols; any other value
            ' skips the upper side and waistline here and the closure symbol below as well.
            Case "Tail Coat"
                'Tailcoat Column
                Select Case udtStyle.WaistFit
                    Case 1 ' Plain Jacket - Tailcoat Column
                        SymbolName = "FittedUpperSide"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                        SymbolName = "FittedWaistline"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 2 'Casual Jacket - Tailcoat Column
                        SymbolName = "SemiFittedUpperSide"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                        SymbolName = "SemiFittedWaistline"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 3 'Soft Jacket - Tailcoat Column
                        SymbolName = "UnfittedUpperSide"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                        SymbolName = "UnfittedWaistline"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                End Select

                ' Closure codes are grouped: 1, 4 and 5 draw single-breasted, 2 and 10 draw
                ' double, and 3 and 14 draw zip. For example, UClosure 10 with WaistFit 2 places
                ' SemiFittedTailCoatDbl.
                Select Case udtStyle.UClosure
                    Case 1, 4, 5 'Single Breasted
                        Select Case udtStyle.WaistFit
                            Case 1 ' Plain Jacket - Tailcoat Column
                                SymbolName = "FittedTailCoatSng"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case 2 'Casual Jacket - Tailcoat Column
                                SymbolName = "SemiFittedTailCoatSng"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case 3 'Soft Jacket - Tailcoat Column
                                SymbolName = "UnfittedTailCoatSng"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                    Case 2, 10 'Double Breasted
                        Select Case udtStyle.WaistFit
                            Case 1 ' Plain Jacket - Tailcoat Column
                                SymbolName = "FittedTailCoatDbl"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case 2 'Casual Jacket - Tailcoat Column
                                SymbolName = "SemiFittedTailCoatDbl"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case 3 'Soft Jacket - Tailcoat Column
                                SymbolName = "UnfittedTailCoatDbl"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                    Case 3, 14 'Zipper
                        Select Case udtStyle.WaistFit
                            Case 1 ' Plain Jacket - Tailcoat Column
                                SymbolName = "FittedTailCoatZip"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case 2 'Casual Jacket - Tailcoat Column
                                SymbolName = "SemiFittedTailCoatZip"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case 3 'Soft Jacket - Tailcoat Column
                                SymbolName = "UnfittedTailCoatZip"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                    ' Codes 6 to 9 are listed with empty bodies, which has the same effect as an
                    ' unlisted code: no tail coat closure symbol.
                    Case 6    'Knit Closure
                    Case 7    'Button and Toggle Closure
                    Case 8    'Triple Breasted Closure
                    Case 9    'Frog Closure
                End Select

            ' Peplum reuses the same fit-based upper side and waistline symbols as Tail Coat, so
            ' both styles share that fit mapping.
            Case "Peplum"
                Select Case udtStyle.WaistFit
                    Case 1 ' Plain Jacket - Tailcoat Column
                        SymbolName = "FittedUpperSide"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                        SymbolName = "FittedWaistline"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 2 'Casual Jacket - Tailcoat Column
                        SymbolName = "SemiFittedUpperSide"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                        SymbolName = "SemiFittedWaistline"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 3 'Soft Jacket - Tailcoat Column
                        SymbolName = "UnfittedUpperSide"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                        SymbolName = "UnfittedWaistline"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                End Select

                ' The belt is added only when BeltedFront is true, and only for WaistFit 1 to 3.
                If udtStyle.BeltedFront Then
                    Select Case udtStyle.WaistFit
                        Case 1 ' Plain Jacket - Tailcoat Column
                            SymbolName = "FittedPeplumBelt"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                        Case 2 'Casual Jacket - Tailcoat Column
                            SymbolName = "SemiFittedPeplumBelt"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                        Case 3 'Soft Jacket - Tailcoat Column
                            SymbolName = "UnfittedPeplumBelt"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                    End Select
                End If

                ' Only the Split and Waistband peplum styles add symbols here; any other peplum
                ' style instead receives the generic side and hem shapes further down.
                Select Case udtStyleText.PeplumStyle
                    Case "Split"
                        Select Case udtStyle.WaistFit
                            Case 1 ' Plain Jacket - Tailcoat Column
                                SymbolName = "FittedSplitPeplum"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case 2 'Casual Jacket - Tailcoat Column
                                SymbolName = "SemiFittedSplitPeplum"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case 3 'Soft Jacket - Tailcoat Column
                                SymbolName = "UnfittedSplitPeplum"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                    Case "Waistband"
                        ' This closure mapping differs from the tail coat one: 4 and 5 each have
                        ' their own symbol, and 10 has none, so a closure code missing here adds
                        ' no waistband closure.
                        Select Case udtStyle.UClosure
                            Case 1 'Single Breasted Waistband
                                SymbolName = "SngWaistband"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case 2 'Double Breasted Waistband
                                SymbolName = "DblWaistband"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case 5  'Hidden Button
                                SymbolName = "HidWaistband"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case 4  'Button and Loop
                                SymbolName = "BpWaistband"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case 3, 14 'Zip Fly Waistband
                                SymbolName = "ZipWaistband"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                        End Select

                        ' The waistband body depends only on the fit and is placed even when the
                        ' closure code above matched nothing.
                        Select Case udtStyle.WaistFit
                            Case 1 ' Plain Jacket - Tailcoat Column
                                SymbolName = "FittedWaistband"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case 2 'Casual Jacket - Tailcoat Column
                                SymbolName = "SemiFittedWaistband"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case 3 'Soft Jacket - Tailcoat Column
                                SymbolName = "UnfittedWaistband"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                End Select
            ' Styles with no entry above, such as Classic or Box, keep only their base body at
            ' this point.
            Case Else
                'Do Nothing
        End Select

        ' Side and hem shapes are drawn only for the listed styles; Panel, Dolman and Kimono get
        ' them in addition to their own style symbols.
        Select Case udtStyleText.UStyle
            Case "Classic", "Box", "Side Placket", "Blazer", "Cardigan", "Panel", "Raglan", "Warm Up", "Oversized", "Dolman", "Kimono", "Casual"
                GetSideShapeDrawing()
                GetHemShapeDrawing()
            Case "Peplum"
                ' Only a peplum whose style is neither Split nor Waistband gets the generic side
                ' and hem shapes; And evaluates both comparisons, which does not matter for plain
                ' string tests.
                If udtStyleText.PeplumStyle <> "Split" And udtStyleText.PeplumStyle <> "Waistband" Then
                    GetSideShapeDrawing()
                    GetHemShapeDrawing()
                End If
            ' Trench Coat gets a hem shape but no side shape.
            Case "Trench Coat"
                GetHemShapeDrawing()
            Case Else
                'Do Nothing
        End Select

        Select Case udtStyleText.UStyle
            ' Tail Coat gets front darts even though it got no side or hem shapes, while Panel,
            ' which did get them, gets no darts.
            Case "Classic", "Box", "Blazer", "Cardigan", "Peplum", "Raglan", "Dolman", "Kimono", "Tail Coat", "Side Placket"
                'Front Darts
                GetFrontDartsDrawing()
        End Select

        'Neckline selection of Jackets  (Acting)
        Select Case udtStyleText.UStyle
            ' Bolero and Hooded Wrap draw no neckline through the empty case; every other style,
            ' including unlisted ones, does.
            Case "Bolero", "Hooded Wrap"
            Case Else   'Jackets with revers
                GetNecklineDrawing()
        End Select

        ' Each optional feature below is drawn only when its code is greater than zero, so a zero
        ' or negative value skips it.
        If udtStyle.HemlineTreatment > 0 Then GetHemlineTreatment()

        If udtStyle.SleeveStyle > 0 Then
            GetSleeveDrawing()
        End If

        ' GetUpperPocketDrawing is called once whenever any of the nine pocket fields is above
        ' zero, however many of them are set; it receives no argument saying which ones.
        If udtStyle.Pocket1 > 0 Or udtStyle.Pocket2 > 0 Or udtStyle.Pocket3 > 0 Or udtStyle.Pocket4 > 0 Or udtStyle.Pocket5 > 0 Or udtStyle.Pocket6 > 0 Or udtStyle.Pocket7 > 0 Or udtStyle.Pocket8 > 0 Or udtStyle.LPocket > 0 Then
            GetUpperPocketDrawing()
        End If

        ' Deselecting before the zoom leaves the finished drawing with no selection highlight when
        ' the canvas is shown.
        gsDrawFrontCAD.DeSelectAll()
        gsDrawFrontCAD.ZoomAllTool()

        gsDrawFrontCAD.Visible = True

        ' The zoom is run again after the canvas becomes visible, so the fit is applied to the
        ' shown view as well as to the hidden one.
        gsDrawFrontCAD.ZoomAllTool()
        ' The back drawing starts only after the front is complete and visible.
        GetJacketBackDrawing()

    End Sub

End Module
