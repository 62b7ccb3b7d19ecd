''' <summary>
''' Drafts infant garment pattern pieces by turning the current style selections in udtStyleText and
''' udtStyle into calls to separate drafting routines. Each entry routine hides gActiveCAD, usually
''' clears it, and runs the matching routines. It then shows the canvas again only when
''' udtGlobal.InterfaceStyle is 0 or gbReleaseMode is False. DrawInfants draws the body pieces plus
''' any hemline treatment, DrawInfantCollar falls back to DrawInfantFacings when no collar is
''' chosen, and DrawInfantSleeve chains into DrawInfantSleeveCuffs when a cuff is set.
''' </summary>
Module modInfantPatterns
    ''' <summary>
    ''' Draws the body pieces for the selected upper style, then the hemline treatment, on a freshly
    ''' cleared canvas.
    ''' </summary>
    Friend Sub DrawInfants()

        ' The canvas stays hidden for the whole drawing sequence and is shown again at the end
        ' only under the interface and release condition.
        gActiveCAD.Visible = False
        gActiveCAD.ClearDrawing()

        ' UStyle is matched as an exact string, so an unlisted or misspelled style draws no body
        ' piece, but the hemline treatment below still runs.
        Select Case udtStyleText.UStyle
            Case "Shirt", "Tank", "Sweatshirt", "Tee Shirt"
                Call InfantBlouseFront()                    ' Draw Blouse
            Case "Raglan"
                Call InfantRaglanFront()
            Case "Kimono"
                Call InfantDolmanFront()
            Case "One Piece Dress"
                Call InfantBlouseFront()
            ' A two piece dress adds a skirt chosen by LStyle after the bodice; any LStyle other
            ' than Gathered or Circle leaves only the bodice.
            Case "Two Piece Dress"
                Call InfantBlouseFront()
                Select Case udtStyleText.LStyle
                    Case "Gathered"
                        Call InfantGatheredSkirt()
                    Case "Circle"
                        Call InfantCircleSkirt()
                End Select
            Case "Yoked Dress"
                Call InfantBlouseFront()
            Case "Sundress"
                Call InfantSundressFront()
            Case "Skirt"
                Call InfantGatheredSkirt()
            Case "Pants"
                Call InfantSweatPants()
            Case "Bloomers"
                Call InfantPantaloons()
            ' Playsuit, Overalls and Sleeper each draw a top piece followed by the front and then
            ' the back leg pieces from the shared coverall routines.
            Case "Playsuit"
                Call InfantPlaysuitFront()
                Call InfantCoverallSlacks()
                Call InfantCoverallSlacksBack()
            Case "Overalls"
                Call InfantOverall()
                Call InfantCoverallSlacks()
                Call InfantCoverallSlacksBack()
            Case "Panel Pants"
                Call InfantPanelPants()
            Case "Sleeper"
                Call InfantRaglanFront()
                Call InfantCoverallSlacks()
                Call InfantCoverallSlacksBack()
            Case "Bunting"
                Call BuntingFront()
            Case "Cape"
                Call InfantCape()
            Case "Shrug"
                Call InfantShrugFront()
            Case "Crawler"
                Call InfantBlouseFront()
        End Select

        ' Draw Ruffle Hemline Treatment, if Ruffle selected.
        If udtStyle.HemlineTreatment > 0 Then
            ' The combined front and back hemline is stored for every positive treatment,
            ' including ribbing and footies. For example, a front hemline of 10 and a back of 11
            ' gives 21.
            gdRuffleLength = gdFHemline + gdBHemline
            ' Positive codes other than 1, 2, 8 and 12 draw nothing, although the ruffle length
            ' has already been set.
            Select Case udtStyle.HemlineTreatment
                Case 1
                    Call StraightRuffles(udtSetting.RuffleWidth)
                Case 2
                    Call CircularRuffles(udtSetting.RuffleWidth)
                Case 8
                    ' Ribbing code 8 picks the pant version for leg styles; every other style,
                    ' listed in the first Select or not, gets RibbingHem.
                    Select Case udtStyleText.UStyle
                        Case "Playsuit", "Sleeper", "Bib Top", "Overalls", "Jeans", "Pants", "Panel Pants", "Classic Pants", "Tights"
                            Call PantRibbingHem()
                        Case Else
                            Call RibbingHem()
                    End Select
                Case 12
                    Call FootiesFront()
            End Select
        End If

        ' Added to aid 3D simulations...don't want to see changes in line structure.
        If udtGlobal.InterfaceStyle = 0 Or Not gbReleaseMode Then gActiveCAD.Visible = True
    End Sub

    ''' <summary>
    ''' Draws the piece for the selected collar code on a cleared canvas.
    ''' </summary>
    Friend Sub DrawInfantCollar()

        gActiveCAD.Visible = False
        gActiveCAD.ClearDrawing()

        With udtStyle
            ' A collar code not listed here leaves the canvas cleared and empty.
            Select Case .CollarStyle
                Case 38 : Call BindingCollar()
                Case 2 : Call ShirtCollar()
                Case 5 : Call CollarStand()
                Case 8 : Call KnitBand()
                Case 35 : Call GatheredCollar()
                Case 9 : Call TurtleNeckCollar()
                Case 29 : Call RibbingCollar()
                Case 12 : Call RuffleCollar()
                Case 22 : Call FlounceCollar()
                Case 13 : Call FlatCollar()
                Case 14 : Call PeterPanCollar()
                Case 15 : Call SquareCollar()
                Case 16 : Call InfantFittedHood()
                Case 19 : Call SailorCollar()

                ' Code 0 means no collar, so the listed styles get neck facings instead. Other
                ' styles, such as Pants, end with an empty canvas.
                Case 0
                    Select Case udtStyleText.UStyle
                        Case "Tank", "Shirt", "Sweatshirt", "Tee Shirt", "Kimono", "Raglan", "One Piece Dress", "Two Piece Dress", "Yoked Dress", "Sleeper", "Cape", "Bunting", "Crawler"
                            Call DrawInfantFacings()
                    End Select
            End Select
        End With

        ' Added to aid 3D simulations...don't want to see changes in line structure.
        If udtGlobal.InterfaceStyle = 0 Or Not gbReleaseMode Then gActiveCAD.Visible = True

    End Sub

    ''' <summary>
    ''' Draws neckline facings unless the collar code is one that needs none. When reached from
    ''' DrawInfantCollar's code 0 branch, the collar code is 0, so the skip list never applies.
    ''' </summary>
    Friend Sub DrawInfantFacings()

        Try
            Select Case udtStyle.CollarStyle
                ' These collar codes draw nothing and leave the canvas exactly as it was, without
                ' hiding or clearing it.
                Case 9, 11, 24, 26, 27, 28, 29, 38, 40
                Case Else
                    ' The canvas is hidden but not shown again here; when this is called from
                    ' DrawInfantCollar, that routine restores visibility afterwards.
                    gActiveCAD.Visible = False
                    ' Clear Drawing Area
                    gActiveCAD.ClearDrawing()

                    ' Select the appropriate neck facings
                    If udtStyle.UClosure <> 8 Then
                        ' With closure 8 the canvas has already been cleared, so it stays empty.
                        Call InfantNecklineFacings()
                    End If
            End Select
        Catch ex As Exception
            ' Errors are logged with this method's name and are not shown in a dialog, so the
            ' caller carries on.
            Call GeneralErrorNoDialog(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)

        End Try
    End Sub

    ''' <summary>
    ''' Sleeve codes 30 and 31 draw whole body pieces because those sleeves are part of the bodice
    ''' draft.
    ''' </summary>
    Friend Sub DrawInfantSleeve()
        'This procedure is used to draw the selected sleeve.

        gActiveCAD.Visible = False
        ' Clear Drawing Area
        gActiveCAD.ClearDrawing()

        With udtStyle
            Select Case .SleeveStyle
                Case 15
                    Call BoundArmholeFacing()
                Case 2 : Call FittedSleeve()                    ' Fitted Sleeve
                Case 4 : Call PetalSleeve()                     ' Petal Sleeve
                Case 7 : Call CapSleeve()                       ' Cap Sleeve
                Case 8 : Call PuffSleeve()                      ' Puff Sleeve
                Case 13 : Call OffsetCircleSleeve()             ' Circular Sleeve
                Case 28 : Call HalfCircleSleeve()               ' Half-Circle Sleeve
                Case 24 : Call FitFlareSleeve()                 ' Fitted Flare Sleeve
                Case 41 : Call OversizedSleeve()                ' Oversized Sleeve
                Case 30
                    ' The raglan front is redrawn, and a Sleeper also gets its front and back leg
                    ' pieces.
                    Call InfantRaglanFront()
                    Select Case udtStyleText.UStyle
                        Case "Sleeper"
                            Call InfantCoverallSlacks()
                            Call InfantCoverallSlacksBack()
                    End Select
                Case 31
                    ' Code 31 draws only for Shrug or Kimono; any other style leaves the canvas
                    ' empty.
                    Select Case udtStyleText.UStyle
                        Case "Shrug"
                            Call InfantShrugFront()
                        Case "Kimono"
                            Call InfantDolmanFront()
                    End Select
                Case 25 : Call RuffleSleeve()
                ' Code 1 draws nothing, leaving a cleared canvas.
                Case 1
            End Select
        End With

        ' Added to aid 3D simulations...don't want to see changes in line structure.
        If udtGlobal.InterfaceStyle = 0 Or Not gbReleaseMode Then gActiveCAD.Visible = True

        ' The cuff is drawn after visibility has been restored; DrawInfantSleeveCuffs hides the
        ' canvas again and then restores it by the same rule.
        If udtStyle.SleeveCuff > 0 Then
            Call DrawInfantSleeveCuffs()                        ' Call Cuff Style if Selected
        End If

    End Sub

    ''' <summary>
    ''' Does not clear the canvas, so the cuff is drawn alongside whatever sleeve DrawInfantSleeve
    ''' just placed there.
    ''' </summary>
    Friend Sub DrawInfantSleeveCuffs()

        gActiveCAD.Visible = False

        With udtStyle
            Select Case .SleeveCuff
                Case 22 : Call SleeveHemBinding()                   ' Bound Cuff
                ' The hem facing gets the sleeve length from udtSetting and a second argument of
                ' 0.
                Case 21 : Call DrawSleeveHemFacing(udtSetting.SleeveLength, 0)
                Case 23 : Call FoldBackCuff()                       ' Foldback Cuff
                Case 1 : Call BarrelCuff()                          ' Barrel Cuff
                Case 3 : Call KnitCuff()                            ' Knit Cuff
                Case 5 : Call FlounceCuff()                         ' Flounce Cuff
                Case 10 : Call HandkerchiefCuff()                   ' Handkerchief Cuff
                Case 8 : Call RibbingCuff()                         ' Ribbing Cuff
                Case 20 : Call Mittens()                            ' Mittens Cuff
                Case 16 : Call RuffleCuff()                         ' Ruffle Cuff
                Case 19 : Call ShirtCuff()                          ' Shirt Cuff
                Case 14 : Call MockFrenchCuff()                     ' Mock French Cuff
            End Select
        End With
        ' Added to aid 3D simulations...don't want to see changes in line structure.
        If udtGlobal.InterfaceStyle = 0 Or Not gbReleaseMode Then gActiveCAD.Visible = True
    End Sub
End Module
