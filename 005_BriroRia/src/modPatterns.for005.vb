' DrawAccessories and DrawSlopers of modPatterns.components.vb, which 007 links for its component dispatchers
' while it drafts its own accessories and slopers (007's modPatterns.vb); only 005
' compiles them.

Partial Module modPatterns

    ''' <summary>
    ''' Draws the accessory named by udtStyleText.UStyle. A name no case matches leaves the canvas
    ''' that BeginPattern cleared empty.
    ''' </summary>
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
        ' The canvas that BeginPattern hid is shown again only with the ICAD interface or outside
        ' release mode.
        EndPattern()
    End Sub

    ''' <summary>
    ''' Draws the fitting garment for UStyle. The top and the leotard add the sleeve sloper, and the
    ''' leotard uses the leotard pieces as its bodice. The pants and skirt draw only a front and a
    ''' back.
    ''' </summary>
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

End Module
