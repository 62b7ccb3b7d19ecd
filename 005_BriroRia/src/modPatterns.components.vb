' modPatterns component dispatchers of modPatterns.vb that only 005 compiles (013 links
' modPatterns.vb and drafts its components with 004's): moved here as they stand. They use the
' same component routines as the toddler screen (DrawCollar adds the classic collars). DrawSlopers and DrawAccessories likewise (013 drafts
' its own fitting garments, modPatterns.013.vb, and 004's accessories).

Partial Module modPatterns

    Friend Sub DrawAccessories()
        BeginPattern()
        Select Case udtStyleText.UStyle
            Case "Sun Hat" : Call SunHat()
            Case "Thumbed Mitts", "Mittens" : Call ThumbedMitts()
            Case "Tied Bow Tie" : Call TiedBowTie()
            Case "Bow Tie" : Call BowTie()
            Case "Cummerbund" : Call Cummerbund()
            Case "Garment Bag" : Call GarmentBag()
            Case "Bottle Carrier" : Call BottleCarrier()
            Case "Locker Caddy" : Call LockerCaddy()
            Case "Ruffle Tie" : Call RuffleTie()
            Case "Diaper Bag" : Call DiaperBag()
            Case "Tote Bag" : Call ToteBag()
            Case "Gym Bag" : Call GymBag()
            Case "Disposal Cover" : Call DisposalCover()
            Case "Drawstring Bag" : Call DrawstringBag()
            Case "Tiered Scallops Purse" : Call TieredScallopsPurse()
            Case "Lunch Bag" : Call LunchBag()
            Case "Tie Top Bag" : Call TieTopBag()
            Case "Muff Reticule" : Call MuffReticule()
            Case "Camera Case" : Call CameraCase()
            Case "Armband Case" : Call ArmbandCase()
            Case "Diaper" : Call Diaper()
            Case "Diaper Stacker" : Call DiaperStacker()
        End Select
        EndPattern()
    End Sub

    Friend Sub DrawSlopers()
        BeginPattern()
        Select Case udtStyleText.UStyle
            Case "Fitting Top"
                Call BodiceSloperFront()
                Call BodiceSloperBack()
                Call SleeveSloper()
            Case "Fitting Leotard"
                Call LeotardFront()
                Call LeotardBack()
                Call SleeveSloper()
            Case "Fitting Pants"
                Call PantsSloperFront()
                Call PantsSloperBack()
            Case "Fitting Skirt"
                Call SkirtSloperFront()
                Call SkirtSloperBack()
        End Select
        EndPattern()
    End Sub

    ''' <summary>
    ''' The classic screens' collars: the toddler screen's dispatcher drafts those it shares with them
    ''' (same numbers); the classic ones it has no case for are drafted as 004's DrawCollar drafts them.
    ''' </summary>
    Friend Sub DrawCollar()
        DrawToddlerCollar()
        Select Case udtStyle.CollarStyle
            Case 1
                Call ConvertibleCollar()
                If udtStyle.CollarBand = True Then Call CollarStand()
            Case 3 : Call CrossOverCollar()
            Case 4 : Call MandarinCollar()
            Case 7 : Call WingCollar()
            Case 5
                If udtStyle.UClosure = 0 Then
                    Call BandCollarForNoClosure()
                Else
                    Call CollarStand()
                End If
            Case 6 : Call NehruCollar()
            Case 23 : Call VeeRibbingCollar()
            Case 41 : Call MockTurtleNeckCollar()
            Case 37 : Call SportCollar()
            Case 11
                Call TabCollar()
                Call ShirtCollar()
                If udtStyle.CollarBand = True Then Call CollarStand()
            Case 40
                Call TabCollar()
                Call BindingCollar()
            Case 17 : Call DrapedHood()
            Case 39 : Call SportHood()
            Case 18 : Call VNeckCollar()
            Case 20 : Call SailorInsetCollar()
            Case 21 : Call ItalianCollar()
            Case 25 : Call SquareNeckCollar()
            Case 30 : Call DartedCollar()
            Case 43 : Call PleatedCollar()
            Case 10
                If udtStyle.CollarBand = True Then Call CollarStand()
                Call TieCollar()
            Case 32 : Call WrappedTieCollar()
            Case 33 : Call TriangleDrapeCollar()
            Case 31 : Call InsetCowlCollar()
            Case 36 : Call StandFallCollar()
            Case 48 : Call CutOnBandCollar()
            Case 44 : Call VeeNotchedCollar()
            Case 45 : Call VeeStarCollar()
            Case 46 : Call VeeWingCollar()
            Case 47 : Call VeeCloverCollar()
        End Select
    End Sub

    Friend Sub DrawSleeve()
        DrawToddlerSleeve()
    End Sub

    Friend Sub DrawSleeveCuff()
        DrawToddlerSleeveCuffs()
    End Sub

    Friend Sub DrawPocket()
        DrawToddlerPockets()
    End Sub

End Module
