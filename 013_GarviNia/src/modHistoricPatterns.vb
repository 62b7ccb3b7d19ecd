''' <summary>
''' The pattern dispatchers of the historic designer (frmHistoric): UpdateHistoricStyle
''' (modCollectionsDraw) and CreateCollectionsPatternFiles (modCollectionsShowAllPatterns) call
''' DrawPMB01 to DrawPMB04 by collection (ancient styles to the 15th century, the 16th to 19th
''' century, historic undergarments, historic accessories). The style names are those the historic
''' style settings (modHistoricInitialOptions) know; each picks the drafting routines of its
''' century's module. A name no case knows draws nothing.
''' </summary>
Module modHistoricPatterns

    ''' <summary>
    ''' Hides gActiveCAD and empties it, so the drafting routines below draw into a blank, hidden
    ''' view. Every dispatcher calls this before its Select.
    ''' </summary>
    Private Sub BeginPattern()
        gActiveCAD.Visible = False
        gActiveCAD.ClearDrawing()
    End Sub

    ''' <summary>
    ''' The drawing is shown again only for the ICAD interface or outside release mode. Otherwise
    ''' the finished pattern stays hidden.
    ''' </summary>
    Private Sub EndPattern()
        If (udtGlobal.InterfaceStyle = icOptionICAD) Or (gbReleaseMode = False) Then gActiveCAD.Visible = True
    End Sub

    ''' <summary>Ancient styles to the 15th century.</summary>
    Friend Sub DrawPMB01()
        ' Clearing happens before the style match, so a name that no case lists leaves an empty
        ' drawing rather than the previous pattern.
        BeginPattern()
        ' Matches the whole style text, spaces included, against each case.
        Select Case udtStyleText.UStyle
            ' A style listed with a single call is drafted by one routine. The others call a front
            ' routine and then a back routine, in that order.
            Case "Kalasiris" : Call KalasirisFront()
            Case "Egyptian Sheath"
                Call EgyptianSheathFront()
                Call EgyptianSheathBack()
            Case "Roman Dalmatic"
                Call RomanDalmaticFront()
                Call RomanDalmaticBack()
            Case "Byzantine Stola"
                Call ByzantineStolaFront()
                Call ByzantineStolaBack()
            Case "Romanesque Gown"
                Call RomanesqueGownFront()
                Call RomanesqueGownBack()
            Case "11th Tunic"
                Call ElevenTunicFront()
                Call ElevenTunicBack()
            Case "11th Gown"
                Call ElevenGownFront()
                Call ElevenGownBack()
            Case "Mantle 1" : Call ElevenMantle()
            Case "Mantle 2" : Call TwelveMantle()
            Case "12th Early Gown"
                Call TwelveEarlyGownFront()
                Call TwelveEarlyGownBack()
            Case "12th Bliaut 1"
                Call TwelveMidBliautFront1()
                Call TwelveMidBliautBack1()
                ' Only the first of the three bliaut variants adds the hip girdle piece.
                Call HipGirdle()
            Case "12th Bliaut 2"
                Call TwelveMidBliautFront2()
                Call TwelveMidBliautBack2()
            Case "12th Bliaut 3"
                Call TwelveMidBliautFront3()
                Call TwelveMidBliautBack3()
            Case "12th Bliaut Corsage"
                Call CorsageFront()
                Call CorsageBack()
            Case "12th Late Gown"
                Call TwelveLateGownFront()
                Call TwelveLateGownBack()
            Case "13th Gown"
                Call ThirteenLateGownFront()
                Call ThirteenLateGownBack()
            Case "Cyclas"
                Call CyclasFront()
                Call CyclasBack()
            Case "Surcote 1"
                Call Surcote1Front()
                Call Surcote1Back()
            Case "Surcote 2"
                Call Surcote2Front()
                Call Surcote2Back()
            Case "Pellison 1"
                Call Pellison1Front()
                Call Pellison1Back()
            Case "Pellison 2"
                Call Pellison2Front()
                Call Pellison2Back()
            ' These two style names share one front and back pair, so they draw the same pieces.
            Case "14th Cotehardie", "14th Kirtle"
                Call CotehardieFront()
                Call CotehardieBack()
            Case "14th Side Lace Gown"
                Call FourteenSideLaceGownFront()
                Call FourteenSideLaceGownBack()
                ' Like "12th Bliaut 1", this style adds a third piece after its front and back.
                Call SideLaceGownFacing()
            Case "14th Sideless Gown 1"
                Call FourteenSidelessGownFront()
                Call FourteenSidelessGownBack()
            Case "14th Sideless Gown 2"
                Call FourteenLateSidelessGownFront()
                Call FourteenLateSidelessGownBack()
            Case "15th Gown"
                Call FifteenMidBodiceFront()
                Call FifteenMidBodiceBack()
            Case "15th Kirtle"
                Call FifteenKirtlePrincessFront()
                Call FifteenKirtlePrincessBack()
            Case "15th Houppelande"
                Call HouppelandeFront()
                Call HouppelandeBack()
            Case "15th Late Gown"
                Call FifteenLateGownFront()
                Call FifteenLateGownBack()
        End Select
        ' Runs whether or not a case matched. If a drafting routine raises an exception, nothing
        ' here catches it, so this call is skipped and the view stays hidden.
        EndPattern()
    End Sub

    ''' <summary>The 16th to the 19th century.</summary>
    Friend Sub DrawPMB02()
        ' Uses the same clear, match and show sequence as DrawPMB01, for the later-century names.
        BeginPattern()
        Select Case udtStyleText.UStyle
            Case "16th Early Gown"
                Call SixteenEarlyGownFront()
                Call SixteenEarlyGownBack()
            Case "16th Mid Gown"
                Call SixteenMidBodiceFront()
                Call SixteenMidBodiceBack()
            Case "16th Late Gown"
                Call SixteenKirtlePrincessBodiceFront()
                Call SixteenKirtlePrincessBodiceBack()
            Case "16th Empire Gown"
                Call SixteenEmpireBodiceFront()
                Call SixteenEmpireBodiceBack()
            Case "17th Early Gown 1"
                Call SeventeenEarlyGownFront()
                Call SeventeenEarlyGownBack()
            Case "17th Early Gown 2"
                Call SeventeenMidGownFront1()
                Call SeventeenMidGownBack1()
            Case "17th Mid Gown"
                Call SeventeenMidGownFront()
                Call SeventeenMidGownBack()
            Case "17th Mantua"
                Call SeventeenMantuaFront()
                Call SeventeenMantuaBack()
            Case "18th Early Gown"
                Call EighteenEarlyGownFront()
                Call EighteenEarlyGownBack()
            Case "18th Late Gown"
                Call EighteenLateGownFront()
                Call EighteenLateGownBack()
            Case "18th Chemise Reine" : Call ChemiseReine()
            Case "19th Early Gown"
                Call NineteenEarlyGownFront()
                Call NineteenEarlyGownBack()
            Case "19th Mid Gown 1"
                Call NineteenMidGownBodiceFront1()
                Call NineteenMidGownBodiceBack1()
            Case "19th Mid Gown 2"
                Call NineteenMidGownBodiceFront2()
                Call NineteenMidGownBodiceBack2()
            Case "19th Late Gown"
                Call NineteenLateGownBodiceFront()
                Call NineteenLateGownBodiceBack()
            ' The cloak is drafted by a routine reached through modJacketsVintage, not by a
            ' historic module.
            Case "Cloak" : Call modJacketsVintage.GatheredCloak()
            Case "Surcote 3"
                Call Surcote3Front()
                Call Surcote3Back()
                ' Both surcote variants here draw a lining front after the front and back, with no
                ' separate lining back call.
                Call Surcote3LiningFront()
            Case "Surcote 4"
                Call Surcote4Front()
                Call Surcote4Back()
                Call Surcote4LiningFront()
        End Select
        EndPattern()
    End Sub

    ''' <summary>Historic undergarments.</summary>
    Friend Sub DrawPMB03()
        ' Uses the same sequence again; here many names map onto generic routines.
        BeginPattern()
        Select Case udtStyleText.UStyle
            Case "Bliaut Corset"
                Call BliautCorsetFront()
                Call BliautCorsetBack()
            Case "16th Early Corset 1"
                ' The six corset names use Corset1 to Corset6, in the order listed.
                Call Corset1Front()
                Call Corset1Back()
            Case "16th Early Corset 2"
                Call Corset2Front()
                Call Corset2Back()
            Case "16th Late Corset"
                Call Corset3Front()
                Call Corset3Back()
            Case "17th Corset 1"
                Call Corset4Front()
                Call Corset4Back()
            Case "17th Corset 2"
                Call Corset5Front()
                Call Corset5Back()
            Case "18th Corset"
                Call Corset6Front()
                Call Corset6Back()
            Case "Renaissance Stay" : Call RenaissanceStay()
            Case "Waist Cincher" : Call WaistCincher()
            Case "Classic Chemise"
                Call ClassicChemiseFront()
                Call ClassicChemiseBack()
            Case "Dolman Chemise"
                Call DolmanChemiseFront()
                Call DolmanChemiseBack()
            Case "Raglan Chemise" : Call RaglanChemise()
            Case "Yoked Chemise" : Call YokedChemise()
            Case "Chemisette"
                Call ChemisetteFront()
                Call ChemisetteBack()
            Case "Combination"
                Call CombinationFront()
                Call CombinationBack()
            Case "Shift"
                Call ShiftFront()
                Call ShiftBack()
            Case "Partlet"
                Call PartletFront()
                Call PartletBack()
            Case "Gathered Partlet"
                Call GatheredPartletFront()
                Call GatheredPartletBack()
            Case "Sleeveless Partlet"
                ' Sleeveless Partlet uses the sleeveless chemise routines, not a partlet pair.
                Call SleevelessChemiseFront()
                Call SleevelessChemiseBack()
            Case "Drawers"
                ' DrawersFront drafts the back itself.
                Call DrawersFront()
            Case "Petticoat"
                Call HistoricDartedPetticoatFront()
                Call HistoricDartedPetticoatBack()
            Case "Dirndl" : Call DirndlPetticoat()
            Case "Hoop Skirt" : Call HoopSkirt()
            Case "Crinoline" : Call Crinoline()
            Case "Wheel Farthingale" : Call HistoricFarthingaleSkirtWheel1()
            Case "Panier" : Call HistoricPanier()
            Case "Pocket Hoop" : Call HistoricPocketHoop()
            Case "Petticoat Bustle" : Call HistoricPetticoatBustle()
            Case "Ruffled Bustle" : Call HistoricFrillBustle()
            Case "Ruched Bustle" : Call HistoricRuchedBustle()
            Case "Half Bustle" : Call HistoricHalfBustle()
            ' Pads 1 to 6 each call their numbered routine, and Roll Pad uses HipRoll.
            Case "Pad 1" : Call Pad1()
            Case "Pad 2" : Call Pad2()
            Case "Pad 3" : Call Pad3()
            Case "Pad 4" : Call Pad4()
            Case "Pad 5" : Call Pad5()
            Case "Pad 6" : Call Pad6()
            Case "Roll Pad" : Call HipRoll()
            Case "Triangle Stomacher" : Call TriangleStomacher()
            Case "Square Stomacher" : Call SquareStomacher()
            Case "Shaped Stomacher" : Call ShapedStomacher()
            Case "Arrow Stomacher" : Call ArrowStomacher()
            Case "Tabbed Stomacher" : Call TabbedStomacher()
            Case "Butterfly Stomacher" : Call ButterflyStomacher()
        End Select
        ' Whether any undergarment matched or not, visibility is restored only under the
        ' EndPattern conditions.
        EndPattern()
    End Sub

    ''' <summary>Historic accessories.</summary>
    Friend Sub DrawPMB04()
        ' Every accessory here is a single-routine style.
        BeginPattern()
        Select Case udtStyleText.UStyle
            Case "Barbette" : Call Barbette()
            Case "Coif 1" : Call Coif1()
            Case "Coif 2" : Call Coif2()
            Case "Coif 3" : Call Coif3()
            Case "Coif 4" : Call Coif4()
            Case "Fillet" : Call Fillet()
            Case "Hennin" : Call Hennin()
            Case "Snood 1" : Call Snood1()
            Case "Snood 2" : Call Snood2()
            Case "Tailed Cap" : Call TailedCap()
            ' Liripipe Hood is drafted by TailedHood.
            Case "Liripipe Hood" : Call TailedHood()
            Case "Templers" : Call Templers()
            Case "Bucket Templers" : Call BucketTemplers()
            ' Wimple and Gorget draw the same piece.
            Case "Wimple", "Gorget" : Call Wimple()
        End Select
        ' This ends the same way as the other dispatchers.
        EndPattern()
    End Sub

End Module
