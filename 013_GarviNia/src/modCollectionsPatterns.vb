''' <summary>
''' The pattern dispatchers of the collections designers (frmEDresses, frmESkirts, frmEthnic):
''' UpdateCollectionsStyle (modCollectionsDraw) and CreateCollectionsPatternFiles
''' (modCollectionsShowAllPatterns) call them by collection, as 005's modPatterns dispatchers serve
''' the classic screens. The collection's style (udtStyleText.UStyle, LStyle for the deco skirts),
''' named as the collection's style lists load them (modLoadPMB05/06/07/08ListBoxes), picks the
''' drafting routines of the collection's modules; the front dart choice (udtStyleText.FDarts) picks
''' the variant where a module drafts several. Components the collections share with the classic
''' screens fall back to 004's DrawSleeve, DrawCollar and DrawPocket (004's modPatterns.components.vb)
''' and 005's DrawFacing.
''' </summary>
Module modCollectionsPatterns

    ''' <summary>
    ''' Every DrawPMB dispatcher calls this first. It hides the CAD view and empties the drawing, so
    ''' each pattern is drawn from a blank sheet.
    ''' </summary>
    Private Sub BeginPattern()
        gActiveCAD.Visible = False
        gActiveCAD.ClearDrawing()
    End Sub

    Private Sub EndPattern()
        ' The drawing is shown again only in the ICAD interface or outside release mode; otherwise
        ' it stays hidden after drafting.
        If (udtGlobal.InterfaceStyle = icOptionICAD) Or (gbReleaseMode = False) Then gActiveCAD.Visible = True
    End Sub

    ''' <summary>Deco tops, dresses and jackets.</summary>
    Friend Sub DrawPMB05()
        ' UStyle picks the front and back drafting pair. Many fronts share SheathDecoBack, and
        ' FDarts picks the variant only where a style has several.
        BeginPattern()
        Select Case udtStyleText.UStyle
            Case "Camisole"
                Call SheathDecoCamisoleFront()
                Call SheathDecoCamisoleBack()
            Case "Chevron"
                Call SheathChevronFront()
                Call SheathDecoBack()
            Case "Curved Yokes"
                Call SheathCurvedYokesFront()
                Call SheathCurvedYokesBack()
            Case "Deep Plunge"
                Call SheathDeepPlungeFront()
                Call SheathDeepPlungeBack()
            Case "Deep Vee"
                If udtStyleText.FDarts = "No Darts" Then Call SheathDeepVeeNoDartsFront() Else Call SheathDeepVeeFront()
                Call SheathDecoBack()
            Case "Diamond Chemise"
                Call SheathDiamondChemiseFront()
                Call SheathDiamondChemiseBack()
            ' These four styles share one path. With Silhouette 2, all four draw the same dolman
            ' pair, and only a "Shoulder Princess" dart choice changes it.
            Case "Flapper", "Gathered Side", "Diamond Insets", "Teardrop Insets"
                If udtStyle.Silhouette = 2 Then
                    ' Silhouette 2 forces the dolman sleeve (EnablePMB05ArmShapeByStyle).
                    If udtStyleText.FDarts = "Shoulder Princess" Then
                        Call DecoDolmanShoulderPrincessFront()
                        Call DecoDolmanShoulderPrincessBack()
                    Else
                        Call DecoDolmanFront()
                        Call DecoDolmanBack()
                    End If
                Else
                    ' Without the dolman, the style is tested again. Example: "Gathered Side" with
                    ' Silhouette 1 and FDarts "Armscye Princess" reaches the flapper Case Else and
                    ' draws SheathFlapperArmscyePrincessFront and Back.
                    Select Case udtStyleText.UStyle
                        Case "Teardrop Insets"
                            Call SheathTeardropInsetsFront()
                            Call SheathTeardropInsetsBack()
                        Case "Diamond Insets"
                            Call SheathDecoFront()
                            Call SheathDecoBack()
                        Case Else
                            Select Case udtStyleText.FDarts
                                Case "No Darts"
                                    Call SheathFlapperNoDartsFront()
                                    Call SheathFlapperBack()
                                Case "Shoulder Princess"
                                    Call SheathFlapperShoulderPrincessFront()
                                    Call SheathFlapperShoulderPrincessBack()
                                Case "Armscye Princess"
                                    Call SheathFlapperArmscyePrincessFront()
                                    Call SheathFlapperArmscyePrincessBack()
                                ' Any other dart choice, including an empty one, takes the darted
                                ' flapper pair.
                                Case Else
                                    Call SheathFlapperFront()
                                    Call SheathFlapperBack()
                            End Select
                    End Select
                End If
            Case "Kimono Yoke with Pleats"
                Call SheathKimonoYokeFront()
                Call SheathDecoBack()
            Case "Oversized Kimono"
                Call SheathOversizedKimonoFront()
                Call SheathDecoBack()
            Case "Pie Wedge Top"
                Call SheathDecoPieWedgeFront()
                Call SheathDecoBack()
            Case "Pleated Crossover"
                ' The crossover front is drafted as two pieces, the left front and a right front,
                ' each in a darted or a dartless variant. The back is shared.
                If udtStyleText.FDarts = "No Darts" Then
                    Call SheathPleatedCrossoverNoDartsFront()
                    Call SheathPleatedCrossoverNoDartsRightFront()
                Else
                    Call SheathPleatedCrossoverFront()
                    Call SheathPleatedCrossoverRightFront()
                End If
                Call SheathDecoBack()
            Case "Princess Pleats"
                Call SheathPrincessPleatsFront()
                Call SheathDecoBack()
            Case "Princess with Inset Panel"
                Call SheathInsetPanelFront()
                Call SheathInsetPanelBack()
            Case "Scoop and Swoop"
                Call SheathSwoopScoopFront()
                Call SheathSwoopScoopBack()
            Case "Square Hemline Top"
                Call SheathSquaredHemlineFront()
                Call SheathDecoBack()
            Case "X Yoke"
                Call SheathXYokeFront()
                Call SheathDecoBack()
            Case "Yoked with Shirring"
                Call SheathShirredNightDressFront()
                Call SheathDecoBack()
            ' Any style not listed, including an empty one, falls back to the basic deco sheath.
            ' FDarts picks whether the front is darted.
            Case Else
                If udtStyleText.FDarts = "No Darts" Then Call SheathDecoNoDartsFront() Else Call SheathDecoFront()
                Call SheathDecoBack()
        End Select
        ' Every branch above ends here, so the view is restored whatever style was drawn.
        EndPattern()
    End Sub

    ''' <summary>Deco skirts (frmESkirts lists them as its main styles).</summary>
    Friend Sub DrawPMB06()
        ' Deco skirts are chosen by the lower style, LStyle, not by UStyle.
        BeginPattern()
        Select Case udtStyleText.LStyle
            Case "Double U Yoke"
                Call DecoDoubleUYokeSkirtFront()
                Call DecoSkirtBack()
            Case "Flared Hip Yoke"
                Call DecoFlaredHipYokeFront()
                Call DecoFlaredHipYokeBack()
            Case "Front Inset Panel"
                Call DecoFrontInsetPanelSkirtFront()
                Call DecoSkirtBack()
            Case "Gathered Side"
                Call DecoGatheredSideSkirtFront()
                Call DecoGatheredSideSkirtBack()
            Case "Godet Insert"
                Call DecoGodetInsertStraightSkirtFront()
                Call DecoGodetInsertStraightSkirtBack()
            Case "Inverted Yoke"
                Call DecoInvertedVYokeSkirtFront()
                Call DecoInvertedVYokeSkirtBack()
            Case "Side Drape"
                Call DecoFlapperSkirtFront()
                Call DecoFlapperSkirtBack()
            Case "Side Inset Panel"
                Call DecoSideInsertSkirtFront()
                Call DecoSideInsertSkirtBack()
            Case "Stained Glass One"
                Call DecoStainedGlassOneSkirtFront()
                Call DecoSkirtBack()
            Case "Stained Glass Two"
                Call DecoStainedGlassTwoSkirtFront()
                Call DecoSkirtBack()
            Case "Steeple"
                Call DecoSteepleSkirtFront()
                Call DecoSkirtBack()
            Case "Stepped Panel"
                Call DecoSteppedPanelSkirtFront()
                Call DecoSteppedPanelSkirtBack()
            Case "Stepped Yoke"
                Call DecoSteppedSkirtYokeFront()
                Call DecoSteppedSkirtYokeBack()
            Case "Sunburst"
                Call DecoSunburstSkirtFront()
                Call DecoSkirtBack()
            Case "U Yoke with Pleat"
                Call DecoUYokeSkirtFront()
                Call DecoSkirtBack()
            Case "X Yoke"
                Call DecoXYokeSkirtFront()
                Call DecoSkirtBack()
            Case "Yoked Eight Panel"
                Call DecoGodetSkirtFront()
                Call DecoGodetSkirtBack()
            Case "Yoked with Side Pleats"
                Call DecoYokedSidePleatsSkirtFront()
                Call DecoYokedSidePleatsSkirtBack()
            Case "Yoked with Side Train"
                Call DecoYokedSideTrainSkirtFront()
                Call DecoYokedSideTrainSkirtBack()
            Case "Yoked Wrap Around"
                Call DecoWYokeSkirtFront()
                Call DecoWYokeSkirtBack()
            Case "Zig Zag Yoke"
                Call DecoDoubleYokeSkirtFront()
                Call DecoDoubleYokeSkirtBack()
            Case Else
                ' Unlisted skirts follow the hemline sweep: FLARE takes the flared darted front,
                ' and any other sweep takes the straight one.
                If udtStyle.HemlineSweep = FLARE Then Call DecoFlaredDartedSkirtFront() Else Call DecoStraightDartedSkirtFront()
                Call DecoSkirtBack()
        End Select
        EndPattern()
    End Sub

    ' The deco skirts drafted on the front only take the darted back of their sweep.
    Private Sub DecoSkirtBack()
        If udtStyle.HemlineSweep = FLARE Then Call DecoFlaredDartedSkirtBack() Else Call DecoStraightDartedSkirtBack()
    End Sub

    ''' <summary>Asymmetry and wearable art (the colour-block styles).</summary>
    Friend Sub DrawPMB07()
        ' The colour-block styles mostly pair their own front with ColorBlocksBothSidesBack. Only
        ' some have a back of their own.
        BeginPattern()
        Select Case udtStyleText.UStyle
            Case "Arcs 1"
                Call Arcs1StraightFront()
                Call Arcs1StraightBack()
            Case "Asymmetry 1"
                Call Asymmetry1Front()
                Call Asymmetry1Back()
            Case "Asymmetry 2"
                Call Asymmetry2Front()
                Call ColorBlocksBothSidesBack()
            Case "Asymmetry 3"
                Call Asymmetry3Front()
                Call Asymmetry3Back()
            Case "Asymmetry 5"
                Call Asymmetry5Front()
                Call ColorBlocksBothSidesBack()
            Case "Circles 1"
                Call Circles1Front()
                Call ColorBlocksBothSidesBack()
            Case "Crossover 1"
                Call Crossover1Front()
                Call ColorBlocksBothSidesBack()
            Case "Crossover 2"
                Call Crossover2Front()
                Call ColorBlocksBothSidesBack()
            Case "Diamonds 1"
                Call Diamonds1Front()
                Call ColorBlocksBothSidesBack()
            Case "Flower Power 1"
                Call FlowerPower1Front()
                Call FlowerPower1Back()
            Case "Flower Power 2"
                Call FlowerPower2Front()
                Call ColorBlocksBothSidesBack()
            Case "Flower Power 3"
                Call FlowerPower3Front()
                Call ColorBlocksBothSidesBack()
            Case "Lightning"
                Call LightningFront()
                Call ColorBlocksBothSidesBack()
            Case "Mondrian 1"
                ' The Mondrian styles follow the hemline sweep. Mondrian 2 reuses the Mondrian 1
                ' backs for its sweep.
                If udtStyle.HemlineSweep = FLARE Then
                    Call Mondrian1FlaredFront()
                    Call Mondrian1FlaredBack()
                Else
                    Call Mondrian1StraightFront()
                    Call Mondrian1StraightBack()
                End If
            Case "Mondrian 2"
                If udtStyle.HemlineSweep = FLARE Then
                    Call Mondrian2FlaredFront()
                    Call Mondrian1FlaredBack()
                Else
                    Call Mondrian2StraightFront()
                    Call Mondrian1StraightBack()
                End If
            Case "Rectangles 1"
                Call Rectangles1Front()
                Call Rectangles1Back()
            Case "Rectangles 2"
                Call Rectangles2Front()
                Call ColorBlocksBothSidesBack()
            Case "Squared Away"
                Call SquaredAwayFront()
                Call ColorBlocksBothSidesBack()
            Case "Swoosh"
                Call SwooshFront()
                Call ColorBlocksBothSidesBack()
            Case "Triangles 1"
                Call Triangles1Front()
                Call ColorBlocksBothSidesBack()
            Case "Tulip Leaves"
                Call TulipLeavesFront()
                Call ColorBlocksBothSidesBack()
            ' An unlisted style draws colour blocks on both the front and the back.
            Case Else
                Call ColorBlocksBothSidesFront()
                Call ColorBlocksBothSidesBack()
        End Select
        EndPattern()
    End Sub

    ''' <summary>Ethnic styles: sari and katori blouses, kaftans and tunics, lehenga skirt, pants.</summary>
    Friend Sub DrawPMB08()
        ' Ethnic styles are chosen by UStyle. The lehenga also reads LStyle, and the sari and
        ' katori blouses read FDarts.
        BeginPattern()
        Select Case udtStyleText.UStyle
            Case "Sari Blouse Classic"
                ' Example: "Sari Blouse Classic" with FDarts "Four Darts" draws
                ' SariMultipleDartsFront with the plain SariBack. Unlisted dart choices take
                ' SariFront and SariBack.
                Select Case udtStyleText.FDarts
                    Case "Shoulder Princess"
                        Call SariShoulderPrincessFront()
                        Call SariShoulderPrincessBack()
                    Case "Armscye Princess"
                        Call SariArmscyePrincessFront()
                        Call SariArmscyePrincessBack()
                    Case "Waist"
                        Call SariWaistDartsFront()
                        Call SariWaistDartsBack()
                    Case "Four Darts"
                        Call SariMultipleDartsFront()
                        Call SariBack()
                    Case Else
                        Call SariFront()
                        Call SariBack()
                End Select
            Case "Sari Blouse Halter"
                If udtStyleText.FDarts = "Armscye Princess" Then
                    Call SariHalterArmscyePrincessFront()
                    Call SariHalterArmscyePrincessBack()
                Else
                    Call SariHalterFront()
                    Call SariHalterBack()
                End If
            Case "Sari Blouse Off Shoulder"
                If udtStyleText.FDarts = "Armscye Princess" Then
                    Call SariOffShoulderArmscyePrincessFront()
                    Call SariOffShoulderArmscyePrincessBack()
                Else
                    Call SariOffShoulderFront()
                    Call SariOffShoulderBack()
                End If
            Case "Sari Blouse One Shoulder"
                Call SariOneShoulderFront()
                Call SariOneShoulderBack()
            Case "Sari Blouse Overlapped"
                Call SariOverlappedFront()
                Call SariBack()
            Case "Sari Blouse Strapless"
                Call SariStraplessFront()
                Call SariStraplessBack()
            Case "Sari Blouse Sundress"
                Call SariSundressFront()
                Call SariSundressBack()
            Case "Katori Blouse Single"
                Call KatoriSingleFront()
                Call SariBack()
            Case "Katori Blouse Double"
                Call KatoriDoubleFront()
                Call SariBack()
            Case "Katori Blouse Center"
                ' Only a "Center Princess" dart choice changes the centre katori front. The back
                ' is always SariBack.
                If udtStyleText.FDarts = "Center Princess" Then Call KatoriDoubleCenterPrincessFront() Else Call KatoriCenterFront()
                Call SariBack()
            Case "Kaftan 1"
                Call Kaftan1Front()
                Call Kaftan1Back()
            Case "Kaftan 2"
                Call Kaftan2Front()
                Call Kaftan2Back()
            Case "Kaftan Asymmetrical"
                Call KaftanAsymmetricalFront()
                Call KaftanAsymmetricalBack()
            Case "Kaftan One Shoulder"
                Call KaftanOneShoulderFront()
                Call KaftanOneShoulderBack()
            Case "Kameez Tunic", "Kurti", "Anarkali"
                Call KameezFront()
                Call KameezBack()
            Case "Lehenga Skirt"
                ' The lehenga's skirt shape comes from LStyle. Gathered and Circle are each drawn
                ' by one routine, and an unlisted shape takes the flared darted pair.
                Select Case udtStyleText.LStyle
                    Case "Gored"
                        Call modSkirtsFlared.FlaredGoredSkirtFront()
                        Call modSkirtsFlared.FlaredGoredSkirtBack()
                    Case "Gathered"
                        Call FlaredGatheredSkirt()
                    Case "Circle"
                        Call GatheredCircleSkirt()
                    Case Else
                        Call FlaredDartedSkirtFront()
                        Call FlaredDartedSkirtBack()
                End Select
            ' Each pants style is drafted by a single routine that draws all of its pieces.
            Case "Afghan Pants" : Call AfghanPants()
            Case "Churidaar Pants", "Leggings"
                Call ChuridaarPantFront()
                Call ChuridaarPantBack()
            Case "Dhoti Pants" : Call DhotiPants()
            Case "Harem Pants" : Call HaremPants()
            Case "Patiala Pants" : Call PatialaPants()
            Case "Pegged Harem Pants" : Call PeggedHaremPants()
            Case "Salwaar Pants" : Call PatiyalaSalwaarPants()
            Case "Slim Harem Pants" : Call SlimHaremPants()
            Case "Tulip Pants" : Call TulipPants()
            Case "Wrap Over Pants" : Call WrapOverPants()
            Case "Yoked Harem Pants" : Call YokedHaremPants()
            ' An unlisted ethnic style falls back to the plain sari blouse.
            Case Else
                Call SariFront()
                Call SariBack()
        End Select
        EndPattern()
    End Sub

    ''' <summary>
    ''' Collection sleeves are matched by name, and any other sleeve goes to DrawSleeve. Like the
    ''' other component routines here, it neither clears nor hides the drawing.
    ''' </summary>
    Friend Sub CollectionsDrawSleeve()
        Select Case udtStyleText.SleeveStyle
            Case "Crescent" : Call CrescentSleeve()
            Case "Darted Split" : Call DartedSplitSleeve()
            Case "Short Flange" : Call ShortFlangeSleeve()
            Case "Shoulder Capelet" : Call CapeletSleeve()
            Case "Flange" : Call FlangeSleeve()
            Case "Draped" : Call DrapedSleeve()
            Case "Slit" : Call SlitSleeve()
            Case "Center Placket" : Call CenterPlacketSleeve()
            Case "Mondrian" : Call MondrianSleeve()
            Case Else : Call DrawSleeve()
        End Select
    End Sub

    ''' <summary>
    ''' Collection collars are matched by name, with "Capelet" and "Cape" sharing CapeCollar. Any
    ''' other collar goes to DrawCollar.
    ''' </summary>
    Friend Sub CollectionsDrawCollar()
        Select Case udtStyleText.CollarStyle
            Case "Flat with Jabot" : Call FlatJabotCollar()
            Case "Flat with Ties" : Call FlatTieCollar()
            Case "Vee with Jabot" : Call VeeJabotCollar()
            Case "Vee with Ties" : Call VeeTiesCollar()
            Case "Side Drape" : Call SideDrapeCollar()
            Case "Capelet", "Cape" : Call CapeCollar()
            Case "Bertha" : Call BerthaCollar()
            Case "Shoulder Ties" : Call ShoulderTiesCollar()
            Case Else : Call DrawCollar()
        End Select
    End Sub

    ''' <summary>
    ''' The collections have no pocket variants, so every pocket is drawn by DrawPocket.
    ''' </summary>
    Friend Sub CollectionsDrawPocket()
        Call DrawPocket()
    End Sub

    ''' <summary>
    ''' The facing is chosen by the main style, not by a facing list. The crossover styles draw both
    ''' a left and a right front facing, and any other style uses DrawFacing.
    ''' </summary>
    Friend Sub CollectionsDrawFacing()
        Select Case udtStyleText.UStyle
            Case "Pleated Crossover" : Call SheathPleatedCrossoverFacingFront()
            Case "Crossover 1", "Crossover 2"
                Call SheathCrossoverFacingFront()
                Call SheathCrossoverFacingRightFront()
            Case "Kaftan One Shoulder" : Call KaftanOneShoulderFacingFront()
            Case Else : Call DrawFacing()
        End Select
    End Sub

End Module
