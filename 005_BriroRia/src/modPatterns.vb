''' <summary>
''' The pattern dispatchers UpdateStyle calls for the classic garment screens: each draws the
''' pieces of the chosen style (udtStyleText.UStyle for the upper body, LStyle for skirts and pants)
''' into gActiveCAD with the drafting routines of the garment modules, as DrawToddlers and
''' DrawInfants do for the toddler and infant screens. A style no case names gets the garment's
''' basic pieces; a front routine that drafts its own back is called alone. The facing dispatcher
''' uses the toddler screen's neckline facing; the sloper, accessory, collar, sleeve, cuff and pocket
''' dispatchers are in modPatterns.components.vb (005's own). With the overlay on (udtGlobal.ShowSloper)
''' the skirt and pants add their sloper, as 004's dispatchers do.
''' </summary>
Module modPatterns

    ' The halter fronts of 005 and 013 (HalterSheathFront, DressHalterFront) draft their back themselves.
    Private Const HALTER_FRONT_DRAFTS_BACK As Boolean = True

    Friend Sub DrawPants()
        BeginPattern()
        Select Case udtStyleText.LStyle
            Case "Pull On", "Elastic"
                Call PullOnPantsFront()
                Call PullOnPantsBack()
            Case "Dojo Pants" : Call DojoPants()
            Case "Work Out" : Call WorkOutPants()
            Case "Sweat Pants" : Call SweatPants()
            Case "Panel Pants" : Call PanelPants()
            Case "Boxers" : Call BoxerShorts()
            Case "Split Leg"
                Call SplitLegPantsFront()
                Call SplitLegPantsBack()
            Case "Briefs"
                Call BriefsFront()
                Call BriefsBack()
            Case "Running Shorts"
                Call RunningShortsFront()
                Call RunningShortsBack()
            Case "Wrap Shorts"
                Call WrapShortsFront()
                Call WrapShortsBack()
            Case "Tap Shorts"
                Call TapPantsFront()
                Call TapPantsBack()
            Case "Culottes"
                Call DartedCulottes()
                Call DartedCulottesBack()
            Case "Box Pleat Culottes"
                Call BoxPleatCulotteFront()
                Call BoxPleatCulottesBack()
            Case "Contoured"
                Call ContourPantFront()
                Call ContourPantBack()
            Case "Pegged"
                Call PegTopPantFront()
                Call PegTopPantBack()
            Case "Tiered"
                Call TieredSlacksFront()
                Call TieredSlacksBack()
            Case "Puzzle"
                Call PuzzleSlacksFront()
                Call PuzzleSlacksBack()
            Case "Side Placket"
                Call SidePlacketSlacksFront()
                Call SidePlacketSlacksBack()
            Case "Box Pleats"
                Call BoxPleatSlacks()
                Call BoxPleatSlacksBack()
            Case "Hip Huggers"
                Call HipHuggers()
                Call HipHuggersBack()
            Case "No Sideseam"
                Call NoSideseamDartedSlacksFront()
            Case "No Ss Boyfriend"
                Call NoSideseamBoyfriendSlacks()
                Call NoSideseamBoyfriendSlacksBack()
            Case "Trouser Pleats"
                Call PleatedSlacksFront()
                Call DartedSlacksBack()
            Case "Sailor"
                Call SailorPantFront()
                Call DartedSlacksBack()
            Case "Bloomers"
                Call Bloomers()
            Case "Tights", "Leggings"
                Call TightsFront()
            Case Else
                Call DartedSlacksFront()
                Call DartedSlacksBack()
        End Select
        ' Underwear cuts get no pants sloper, as in 004's dispatcher.
        Select Case udtStyleText.LStyle
            Case "Boxers", "Briefs", "Hip Huggers", "Bloomers"
            Case Else
                If udtGlobal.ShowSloper = True Then Call PantsSloperFront()
        End Select
        EndPattern()
    End Sub

    Friend Sub DrawSkirt()
        BeginPattern()
        Select Case udtStyleText.LStyle
            Case "A-Line"
                Call ALineSkirtFront()
                Call ALineSkirtBack()
            Case "Gathered"
                Call StraightGatheredSkirtFront()
                Call StraightGatheredSkirtBack()
            Case "Flared", "Circle"
                Call FlaredSkirtFront()
                Call FlaredSkirtBack()
            Case "Gored"
                If udtStyle.HemlineSweep = 2 Then
                    Call modSkirtsGored.FlaredGoredSkirtFront()
                    Call modSkirtsGored.FlaredGoredSkirtBack()
                Else
                    Call StraightDartedGoredSkirtFront()
                    Call StraightDartedGoredSkirtBack()
                End If
            Case "Chevron"
                Call ChevronSkirtFront()
            Case "Sarong"
                Call SarongSkirtFront()
            Case "Paper Bag"
                Call PaperBagSkirtFront()
            Case "Slinky"
                Call SlinkySkirtFront()
                Call SlinkySkirtBack()
            Case "Scarf Hem"
                Call ScarfHemSkirtFront()
                Call ScarfHemSkirtBack()
            Case "Hip Hugger"
                Call HipHuggerSkirtFront()
                Call HipHuggerSkirtBack()
            Case "Flounced"
                Call FlouncedSkirtFront()
            Case "Side Panel"
                Call SidePanelSkirtFront()
                Call SidePanelSkirtBack()
            Case "Inset Pleats"
                Call InsetPleatsSkirtFront()
                Call InsetPleatsSkirtBack()
            Case "Pull On", "Elastic"
                Call StraightElasticSkirtFront()
                Call StraightElasticSkirtBack()
            Case Else
                ' The hem sweep's Flared (2) flares the straight skirt, as 004's dispatcher flares its Classic and Gored.
                If udtStyle.HemlineSweep = 2 Then
                    Call FlaredSkirtFront()
                    Call FlaredSkirtBack()
                Else
                    Call StraightDartedSkirtFront()
                    Call StraightDartedSkirtBack()
                End If
        End Select
        If udtGlobal.ShowSloper = True Then Call SkirtSloperFront()
        EndPattern()
    End Sub

    ''' <summary>
    ''' The skirt of a waisted dress, by its lower style (the skirt tab): its own front and back pieces,
    ''' drawn alone as the sleeve, collar and pocket tabs draw theirs. Each style takes its own
    ''' routine (the dress one where there is one); 004 drafts no dress skirt. 013 has no draped one, and its
    ''' eight panel, asymmetrical and yoked routines draw stray pieces under its waisted dress: it keeps the straight skirt.
    ''' </summary>
    Friend Sub DrawDressSkirt()
        BeginPattern()
        Select Case udtStyleText.LStyle
            Case "Flared", "A-Line"
                Call WaistLengthSkirtFlared()
            ' The circle skirt takes its Circle Type (CircleType 1 to 4).
            Case "Circle"
                Call CircleSkirt()
            ' These fronts draft their backs themselves.
            Case "Gored"
                Call WaistLengthSkirtTenGoredFront()
            Case "Flared Gored"
                Call WaistLengthSkirtFlaredTenGoredFront()
            Case "Princess"
                Call WaistLengthSkirtPrincessFront()
            Case "Knife Pleats"
                Call WaistLengthKnifePleatedSkirt()
            Case "Flounced"
                Call FlouncedSkirtFront()
            Case "Tiered"
                Call DropSkirtTieredFront()
            Case "Handkerchief"
                Call HandkerchiefSkirt()
#If Not VELROVEX Then
            Case "Eight Panel"
                Call EmpirePanelSkirtFront()
            Case "Draped"
                Call DropDrapedSkirt()
            ' The dress yoke (front and back) over the skirt below it.
            Case "Yoked"
                Call DressDartedSkirtYokeFront()
                Call modSkirtsYoked.StraightDartedYokeSkirtFront()
                Call modSkirtsYoked.StraightDartedYokeSkirtBack()
            Case "Asymmetrical"
                Call AsymmetricalSkirtFront()
                Call DressStraightDartedSkirtBack()
#End If
            Case "Scarf Hem"
                Call ScarfHemSkirtFront()
                Call ScarfHemSkirtBack()
            Case "Chevron"
                Call ChevronSkirtFront()
                Call ChevronSkirtBack()
            Case "Gathered"
                Call StraightGatheredSkirtFront()
                Call StraightGatheredSkirtBack()
            ' The pleated front with the dress's darted back, which keeps clear of the front's pleat.
            Case "Pleated"
                Call StraightPleatedSkirtFront()
                Call DressStraightDartedSkirtBack()
            ' Box pleats take the flared sweep (EnableHemSweepByStyle): the flared skirt with its box pleat.
            Case "Box Pleats"
                Call FlaredPleatedSkirtFront()
                Call FlaredPleatedSkirtBack()
            Case Else
                Call WaistLengthSkirtStraight()
        End Select
        EndPattern()
    End Sub

    Friend Sub DrawSwimwear()
        BeginPattern()
        Select Case udtStyleText.UStyle
            Case "Halter Maillot", "Halter"
                Call MaillotHalterFront()
                Call MaillotHalterBack()
            Case "Empire Maillot", "Empire"
                Call MaillotEmpireFront()
                Call MaillotEmpireBack()
            Case "Princess Maillot", "Princess"
                Call MaillotPrincessTankFront()
                Call MaillotPrincessTankBack()
            Case "Bandeau Maillot", "Bandeau"
                Call MaillotBandeauFront()
            Case "Tank Tankini", "Tankini"
                Call TankiniTankFront()
                Call TankiniTankBack()
            Case "Halter Tankini"
                Call TankiniHalterFront()
                Call TankiniHalterBack()
            Case "Bandeau Tankini"
                Call TankiniBandeauFront()
                Call TankiniBandeauBack()
            Case Else
                Call MaillotTankFront()
                Call MaillotTankBack()
        End Select
        EndPattern()
    End Sub

    Friend Sub DrawFacing()
        DrawToddlerFacings()
    End Sub

End Module
