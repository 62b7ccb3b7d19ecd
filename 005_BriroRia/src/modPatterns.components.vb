' modPatterns component dispatchers of modPatterns.vb that 005 and 007 compile (013 links
' modPatterns.vb and drafts its components with 004's). They use the
' same component routines as the toddler screen (DrawCollar, DrawSleeve and DrawSleeveCuff add the classic ones), in the
' numbers of 005's GetSleeveTag, GetSleeveCuffTag and GetCollarTag, which 007 compiles too. 005's DrawSlopers and
' DrawAccessories are in modPatterns.for005.vb (013 drafts its own fitting garments, modPatterns.013.vb, and 004's
' accessories; 007 its own).

Partial Module modPatterns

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
            ' The toddler dispatcher drafts the Band collar's stand (cCCollarStand); with no closure the band is one piece.
            Case 5
                If udtStyle.UClosure = 0 Then
                    gActiveCAD.ClearDrawing()
                    Call BandCollarForNoClosure()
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
            Case 42
                ' The dress shirt collar on its stand, as 010's DrawCollar drafts it.
                Call CollarStand()
                Call DressShirtCollar()
            Case 44 : Call VeeNotchedCollar()
            Case 45 : Call VeeStarCollar()
            Case 46 : Call VeeWingCollar()
            Case 47 : Call VeeCloverCollar()
        End Select
    End Sub

    ''' <summary>
    ''' The classic screens' sleeves, by the numbers GetSleeveTag gives: those the toddler screen's dispatcher has a case
    ''' for are drafted by it, with its cuffs; the others as 004's DrawSleeve drafts them (the sleeves cut on with the
    ''' bodice by drafting the garment again, the facing and the overarm seam as 010's DrawSleeve drafts them), then their cuff.
    ''' </summary>
    Friend Sub DrawSleeve()
        gActiveCAD.Visible = False
        gActiveCAD.ClearDrawing()
        Select Case udtStyle.SleeveStyle
            Case 1 : Call SheathArmholeFacingFront()
            Case 3 : Call DartedCapSleeve()
            Case 6 : Call SplitSleeve()
            Case 9 : Call DartedSplitSleeve()
            Case 10 : Call CowlSleeve()
            Case 11 : Call PleatedSleeve()
            Case 12 : Call BishopSleeve()
            Case 14, 44 : Call JulietSleeve()
            Case 16, 20
                Select Case giGarmentType
                    Case 2 : Call DrawBlouse()
                    Case 3 : Call DrawDressBodice()
                    Case 4 : Call DrawJacket()
                    Case 5 : Call DrawJumpsuit()
                End Select
            Case 17 : Call CoatSleeve()
            Case 18 : Call LegOMuttonSleeve()
            Case 19 : Call LanternSleeve()
            Case 21
                ' 007's Raglan and Warm Up give their raglan sleeve 21 with the text "Raglan" (007's EnableArmShapeByStyle): the
                ' raglan sleeve of the style's Raglan choice, as 010's DrawSleeve picks it, its neck edge on the raglan neck points
                ' 007's bodice sets (gdpRaglanFMidNeck/BMidNeck, as 013's), which these sleeves read as gdpFMidNeck/BMidNeck
                If udtStyleText.SleeveStyle <> "Raglan" Then
                    Call ShortCapSleeve()
                Else
                    gdpFMidNeck = gdpRaglanFMidNeck : gdpBMidNeck = gdpRaglanBMidNeck
                    Call RaglanSleeve()
                End If
            ' 007's Dolman (22) and Kimono (23) armholes (7, 8) cut the sleeve on with the bodice: no piece, as 007's print set
            Case 22 : If udtStyle.ArmholeType <> 7 Then Call SlitSleeve()
            Case 23 : If udtStyle.ArmholeType <> 8 Then Call RuchedSleeve()
            Case 26 : Call FlaredGoredSleeve()
            Case 27 : Call ShortFlangeSleeve()
            Case 29 : Call FlangeSleeve()
            Case 35 : Call CenterPlacketSleeve()
            Case 40 : Call JacketUpperSleeve()
            Case 42 : Call TwoPcCurvedSeamSleeve()
            Case 43 : Call ThreePcCurvedSleeve()
            Case 45 : Call ShirredSleeve()
            Case 48 : Call MockTwoPcSleeve()
            Case Else
                Call DrawToddlerSleeve()
                If udtStyle.SleeveCuff > 0 Then Call DrawClassicSleeveCuff()
                Exit Sub
        End Select
        If (udtGlobal.InterfaceStyle = icOptionICAD) Or (gbReleaseMode = False) Then gActiveCAD.Visible = True
        If udtStyle.SleeveCuff > 0 Then Call DrawSleeveCuff()
    End Sub

    Friend Sub DrawSleeveCuff()
        DrawToddlerSleeveCuffs()
        DrawClassicSleeveCuff()
    End Sub

    ''' <summary>
    ''' The cuffs the toddler screen's cuff dispatcher has no case for, by the numbers GetSleeveCuffTag gives, and the
    ''' sleeve placket, as 004's DrawSleeveCuff drafts them.
    ''' </summary>
    Private Sub DrawClassicSleeveCuff()
        gActiveCAD.Visible = False
        Select Case udtStyle.SleeveCuff
            Case 2
                Call FrenchCuff()
                Call FacingPlacket()
            Case 4 : Call WesternCuff()
            Case 6 : Call OffsetFlounceCuff()
            Case 9 : Call WingCuff()
            Case 11 : Call StandOutCuff()
            Case 12 : Call AngledCuff()
            Case 13 : Call TabbedCuff()
            Case 15 : Call PetalCuff()
            Case 17 : Call TieCuff()
            Case 18 : Call PleatedCuff()
            Case 24
                If udtStyle.SleeveStyle <> 100 Then Call DrawSleeveFacedZipperFacing(0)
        End Select
        If udtStyle.SleeveCuff <> 2 Then
            Select Case udtStyle.SleevePlacket
                Case 1 : Call TailoredPlacket()
                Case 2 : Call BiasPlacket()
                Case 3 : Call FacingPlacket()
            End Select
        End If
        If (udtGlobal.InterfaceStyle = icOptionICAD) Or (gbReleaseMode = False) Then gActiveCAD.Visible = True
    End Sub

    Friend Sub DrawPocket()
        DrawToddlerPockets()
    End Sub

End Module
