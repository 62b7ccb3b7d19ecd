''' <summary>
''' Turns the currently selected toddler style into CAD drawings on the shared gActiveCAD canvas.
''' Each entry point hides the canvas, usually clears it, and picks drawing routines from the global
''' style records: numeric codes in udtStyle, names in udtStyleText and sizes in udtSetting. Each
''' then shows the canvas only when the interface style is icOptionICAD or release mode is off.
''' DrawToddlers draws the main garment, then waistbands, hem treatments and sloper overlays, in
''' that order. DrawToddlerCollar can fall through to DrawToddlerFacings, and DrawToddlerSleeve
''' chains into DrawToddlerSleeveCuffs when a cuff is selected.
''' </summary>
Module modToddlerPatterns
    '**************************************************************************
    '   GetToddlerPattern
    '   Purpose:  User has selected a toddler pattern on the workspace. Draw the 
    '                 appopriate components.
    '   Inputs:       None.
    '   Returns:    Nothing.
    '**************************************************************************
    Friend Sub DrawToddlers()
        Dim sStyle As String

        ' The canvas is hidden while shapes are built so partial drawings are not shown. Only the
        ' reveal test at the end makes it visible again, so in release mode with any other
        ' interface style it stays hidden.
        gActiveCAD.Visible = False

        ' Starts from an empty canvas, so every piece below is drawn fresh rather than stacked on
        ' top of the previously selected pattern.
        gActiveCAD.ClearDrawing()

        sStyle = udtStyleText.UStyle
        ' Picks the main pattern pieces from the upper style name. A name that matches no case
        ' draws no main pieces, but the waistband, hem and sloper stages below still run.
        Select Case sStyle

            ' All four top styles share the same blouse front and back pieces.
            Case "Shirt", "Tee Shirt", "Tank", "Sweatshirt"
                Call ToddlerBlouseFront()
                Call ToddlerBlouseBack()

            Case "Casual Shirt"
                Call CasualShirtFront()

            Case "Raglan"
                Call ToddlerRaglanFront()

            Case "Kimono"
                Call SheathDolmanFront()
                Call SheathDolmanBack()

            Case "Tie Top"
                Call TieTopSheathFront()

            Case "Vest"
                Call ClassicVestFront()

            Case "Dress Shirt"
                Call DressShirtFront()

            Case "Cape"
                Call InfantCape()

            Case "Shrug"
                Call ShrugFront()

            Case "Capelet"
                Call Capelet()

            Case "Bolero"
                Call BoleroJacketFront()

            Case "One Piece Dress", "Jumper"
                ' ULength picks top or dress pieces: 0, 4 or 5 draws the blouse front and back,
                ' and 1 draws the dress front and back. Any other value draws nothing for these
                ' two styles.
                Select Case udtStyle.ULength
                    Case 0, 4, 5 ' Top-pattern
                        Call ToddlerBlouseFront()
                        Call ToddlerBlouseBack()

                    Case 1
                        Call ToddlerDressFront()
                        Call ToddlerDressBack()

                End Select

            ' The bodice is drawn first, then a skirt chosen by the lower style name. If the name
            ' matches no case, the dress has a bodice only.
            Case "Two Piece Dress", "Empire Waist Dress", "Drop Waist Dress"
                Call ToddlerDressFront()
                Call ToddlerDressBack()

                ' Draw the skirt, too
                Select Case udtStyleText.LStyle
                    Case "Straight" 'toddler dress skirt front
                        ' Only a straight or flared sweep draws a skirt here. Any other sweep code
                        ' leaves the straight dress without skirt pieces.
                        Select Case udtStyle.HemlineSweep
                            Case cHSweepStraight
                                Call ToddlerDressSkirtStraightFront()
                            Case cHSweepFlared
                                Call ToddlerFlaredSkirtFront()
                        End Select

                    Case "Gathered"
                        Call ToddlerGatheredSkirtFront()

                    Case "Handkerchief"
                        Call ToddlerHandkerchiefSkirt()

                    Case "Circle"
                        Call ToddlerCircleSkirt()

                    Case "Gored"
                        ' Every sweep except flared, straight included, gets the plain gored
                        ' front.
                        Select Case udtStyle.HemlineSweep
                            Case cHSweepFlared
                                Call ToddlerSkirtFlaredGoredFront()

                            Case Else
                                Call ToddlerSkirtGoredFront()

                        End Select

                End Select

            Case "Princess"
                Select Case udtStyle.ULength
                    Case 0, 4, 5 ' Top-pattern
                        Call ToddlerBlouseShoulderPrincessFront()
                        Call ToddlerBlouseShoulderPrincessBack()

                    Case 1
                        Call ToddlerDressShoulderPrincessFront()
                        Call ToddlerDressShoulderPrincessBack()

                End Select

            Case "Yoked Dress"
                Call ToddlerArmscyeYokeFront()
                Call ToddlerArmscyeYokeBack()

            Case "Sundress" ' Pillow case dress front
                Call PillowCaseDressFront()
                Call PillowCaseDressBack()

            Case "Skirt"
                Select Case udtStyleText.LStyle
                    Case "Straight"
                        ' Sweep code 3 is drawn exactly like cHSweepStraight.
                        Select Case udtStyle.HemlineSweep
                            Case cHSweepStraight, 3
                                ' Waist codes 3 and 10 get casing skirts. Neither code is handled
                                ' by the waistband pass further down, so no separate waistband is
                                ' added for them.
                                Select Case udtStyle.LWaist
                                    Case 3, 10
                                        Call StraightCasingSkirtFront()
                                        Call StraightCasingSkirtBack()
                                    Case Else 'toddler straight skirt front
                                        Call ToddlerStraightSkirtFront()
                                        Call ToddlerStraightSkirtBack()
                                End Select
                            Case cHSweepFlared
                                ' A flared sweep skips the waist check and uses the flared front
                                ' and back for every waist code.
                                Call FlaredSkirtFront()
                                Call FlaredSkirtBack()
                        End Select

                    Case "Gathered"
                        Call StraightGatheredSkirtFront()
                        Call StraightGatheredSkirtBack()

                    Case "Gored"
                        Select Case udtStyle.HemlineSweep
                            Case cHSweepStraight, 3
                                Call ToddlerStraightCasingGoredSkirtFront()
                                Call ToddlerStraightCasingGoredSkirtBack()
                            Case cHSweepFlared
                                Call ToddlerFlaredGoredSkirtFront()
                                Call ToddlerFlaredGoredSkirtBack()
                        End Select

                    Case "Circle"
                        Call ToddlerCircleSkirt()

                    Case "Handkerchief"
                        Call ToddlerHandkerchiefSkirt()

                    ' The yoke front is always drawn. The lower part comes from LYoke, and any
                    ' other LYoke value leaves the yoke as the only piece.
                    Case "Yoked"
                        ' Yoke Pieces
                        Call ToddlerSkirtYokeFront()

                        Select Case udtStyleText.LYoke
                            Case "Gathered" ' toddler gathered skirt front
                                Call ToddlerGatheredSkirtFront()
                            Case "Handkerchief"
                                Call ToddlerHandkerchiefSkirt()
                            Case "Circle"
                                Call ToddlerCircleSkirt()
                        End Select

                    Case "Flounced"
                        Call FlouncedSkirtFront()

                End Select

            Case "Classic Pants"
                Call ToddlerSlacksFront()
                Call ToddlerSlacksBack()

            Case "Jeans"
                Call ToddlerYokeJeans()
                Call ToddlerYokeJeansBack()
                Call FlyFront()

            Case "Panel Pants"
                Call InfantPanelPants()

            Case "Briefs"
                Call BriefsFront()
                Call BriefsBack()

            Case "Bloomers"
                Call Bloomers()

            Case "Tights"
                Call TightsFront()

            Case "Culottes"
                ' The waist code picks the culotte pieces. For example, 3 draws elastic front and
                ' back, 4 draws a darted front with the elastic back, and 1 draws darted front and
                ' back.
                Select Case udtStyle.LWaist
                    Case 3
                        Call ElasticCulottesFront()
                        Call ElasticCulottesBack()

                    Case 4
                        Call ToddlerDartedCulottes()
                        Call ElasticCulottesBack()

                    Case Else
                        Call ToddlerDartedCulottes()
                        Call ToddlerDartedCulottesBack()

                End Select

            Case "Sweat Pants"
                Call InfantSweatPants()

            Case "Skort"
                ' Both branches draw the darted front and the skort front panel. Only the back
                ' differs: waist code 4 uses the pull-on back.
                Select Case udtStyle.LWaist
                    Case 4
                        Call DartedSlacksFront()
                        Call PullOnPantsBack()
                        Call SkortFrontPanel()

                    Case Else
                        Call DartedSlacksFront()
                        Call DartedSlacksBack()
                        Call SkortFrontPanel()

                End Select

            ' A jumpsuit is built from the toddler blouse pieces plus the jumpsuit slacks front
            ' and back.
            Case "Jumpsuit"
                Call ToddlerBlouseFront()
                Call ToddlerBlouseBack()
                Call JumpsuitSlacks()
                Call JumpsuitSlacksBack()

            Case "Playsuit"
                Call InfantPlaysuitFront()
                Call InfantCoverallSlacks()
                Call InfantCoverallSlacksBack()

            Case "Overalls"
                ' Overalls and Playsuit share the coverall slacks front and back and differ only
                ' in their upper piece.
                Call InfantOverall()
                Call InfantCoverallSlacks()
                Call InfantCoverallSlacksBack()

            Case "Bib Top"
                Call DressBibTopFront()

            Case "Sleeper"  ' fitted sleeper
                ' The fitted sleeper reuses the raglan front for its upper body with the coverall
                ' slacks below.
                Call ToddlerRaglanFront()
                Call InfantCoverallSlacks()
                Call InfantCoverallSlacksBack()

            Case "Leotard"
                Call LeotardFront()
                Call LeotardBack()

        End Select
        ' This second pass adds a separate waistband for these bottoms only. LWaist 1, 12 and 4
        ' give pant, ribbing and elastic bands, and any other code adds none. For example,
        ' Culottes with LWaist 4 gets ElasticCulottesBack above and ElasticWaistband here.
        Select Case udtStyleText.UStyle
            Case "Classic Pants", "Jeans", "Skirt", "Skort", "Culottes"
                Select Case udtStyle.LWaist
                    Case 1
                        Call PantWaistband()
                    Case 12
                        Call RibbingWaistband()
                    Case 4
                        Call ElasticWaistband()
                End Select
        End Select


        ' Footies depend only on the hem treatment, not on the garment style. This runs before the
        ' hem block, so a ribbing treatment draws footies and then a ribbing hem as well.
        If udtStyle.HemlineTreatment = cHTRibbing Then Call FootiesFront()

        ' Find out any if there are special, additional shapes to the style
        ' For example draw notched lapels and a button in 3-piece suits
        ' All ribbing is now type 12, elasticized hem is type 4
        If udtStyle.HemlineTreatment > 0 Then

            ' The ruffle length is the sum of the front and back hemline globals and is set before
            ' any ruffle routine is called. With gdFHemline 20 and gdBHemline 22 it becomes 42.
            gdRuffleLength = gdFHemline + gdBHemline

            ' The numeric code decides whether this block runs, but the text name picks the
            ' treatment. A positive code whose name is not listed here draws nothing more.
            Select Case udtStyleText.HemlineTreatment
                Case "Ruffle"
                    Call StraightRuffles(udtSetting.RuffleWidth)
                Case "Flounce"
                    Call CircularRuffles(udtSetting.RuffleWidth)
                Case "Ribbing"
                    ' Pant-like and one-piece styles get the pant ribbing hem, and every other
                    ' style gets the general ribbing hem.
                    Select Case udtStyleText.UStyle
                        Case "Classic Pants", "Jeans", "Panel Pants", "Overalls", "Playsuit", "Sleeper", "Tights", "Bib Top"
                            Call PantRibbingHem()
                        Case Else
                            Call RibbingHem()
                    End Select
            End Select

        End If

        ' Sloper overlays are drawn only when ShowSloper is set. Tops get the arm drop, one-piece
        ' garments get the arm drop and the pants sloper, and bottoms get the pants sloper.
        Select Case udtStyleText.UStyle

            Case "Shirt", "Tee Shirt", "Tank", "Pinafore", "Jumper",
            "Raglan", "Kimono", "Tie Top", "Sweatshirt", "Vest", "Dress Shirt",
             "Cape", "Shrug", "Capelet", "Bolero",
                "One Piece Dress", "Two Piece Dress", "Sundress", "Princess", "Yoked Dress",
                "Empire Waist Dress", "Drop Waist Dress"

                If udtGlobal.ShowSloper Then Call GetSloperArmDrop()

            Case "Playsuit", "Overalls", "Bib Top", "Sleeper"

                If udtGlobal.ShowSloper Then Call GetSloperArmDrop()
                If udtGlobal.ShowSloper Then Call ToddlerPantsSloperFront()

            Case "Leotard"

                If udtGlobal.ShowSloper Then Call SloperLeotardFront()

            Case "Skirt"
                ' Only these four skirt styles get the skirt sloper. Circle, Handkerchief and
                ' Flounced skirts show none.
                Select Case udtStyleText.LStyle
                    Case "Straight", "Gathered", "Gored", "Yoked"
                        If udtGlobal.ShowSloper Then Call ToddlerSkirtSloperFront()
                End Select


            Case "Classic Pants", "Jeans", "Panel Pants", "Briefs", "Bloomers", "Tights", "Culottes", "Dojo Pants", "Sweat Pants", "Skort"
                If udtGlobal.ShowSloper Then Call ToddlerPantsSloperFront()

        End Select

        ' ******* Reveal *******
        If (udtGlobal.InterfaceStyle = icOptionICAD) Or (gbReleaseMode = False) Then gActiveCAD.Visible = True
    End Sub


    ''' <summary>
    ''' Draws the collar pieces for udtStyle.CollarStyle on a freshly cleared canvas. Notched and
    ''' reverse collars also depend on the garment name, and cCNone falls back to facings.
    ''' </summary>
    Friend Sub DrawToddlerCollar()

        ' This needs to know if the top is a one piece dress or jumper
        gActiveCAD.Visible = False
        ' Load the collar regardless of the error....
        gActiveCAD.ClearDrawing()
        Select Case udtStyle.CollarStyle

            Case cCSpecial
                Call BindingCollar()

            Case cCShirt
                Call ShirtCollar()

            Case cCCollarStand
                Call CollarStand()

            Case cCKnitBand
                Call KnitBand()

            Case cCGathered
                Call GatheredCollar()

            Case cCTurtleNeck
                Call TurtleNeckCollar()

            Case cCRibbingCollar
                Call RibbingCollar()

            Case cCRuffle
                Call RuffleCollar()

            Case cCFlounce
                Call FlounceCollar()

            Case cCFlat
                Call FlatCollar()

            Case cCPeterPan
                Call PeterPanCollar()

            Case cCSquare
                Call SquareCollar()

            Case cCHood
                Call InfantFittedHood()

            Case cCSailor
                Call SailorCollar()

            Case cCNotched
                ' Tie Front and Vest pair their own front facing or lining with the notched upper
                ' collar. Every other garment gets only the lapel neckline facing.
                Select Case udtStyleText.UStyle
                    Case "Tie Front"
                        Call TieBlouseFrontFacing()
                        Call NotchedUpperCollar()

                    Case "Vest"
                        Call ClassicVestLiningFront()
                        Call NotchedUpperCollar()

                    Case Else
                        Call LapelNecklineFacing()
                End Select

            Case cCReverse
                ' A vest draws its lining front here instead of the revere neckline facing used by
                ' all other garments.
                Select Case udtStyleText.UStyle
                    Case "Vest"
                        Call ClassicVestLiningFront()

                    Case Else
                        Call RevereNecklineFacing()

                End Select

            Case cCNone
                ' Style may call for facings instead
                Select Case udtStyle.FNeckline
                    ' When FNeckline is 21, nothing is drawn for a garment without a collar.
                    Case 21

                    Case Else
                        Select Case udtStyleText.UStyle
                            Case "Vest"
                                Call ClassicVestLiningFront()

                            Case "Tie Top"
                                Call TieTopFacingFront()

                            Case "Shirt", "Tee Shirt", "Cape", "Capelet", "Sweatshirt", "Princess", "Raglan",
                                "Kimono", "One Piece Dress", "Two Piece Dress",
                                "Empire Waist Dress", "Drop Waist Dress", "Sleeper", "Yoked Dress", "Jumper", "Jumpsuit", "Leotard"
                                ' DrawToddlerFacings clears the canvas again before drawing.
                                ' Nothing is lost, because this branch has drawn nothing since the
                                ' clear above.
                                Call DrawToddlerFacings()
                        End Select
                End Select

        End Select

        ' ******* Reveal *******
        If (udtGlobal.InterfaceStyle = icOptionICAD) Or (gbReleaseMode = False) Then gActiveCAD.Visible = True

    End Sub

    ''' <summary>
    ''' Draws neckline facings unless the collar style already finishes the neckline itself. Any
    ''' error is logged without a dialog and is not passed on to DrawToddlerCollar or any other
    ''' caller.
    ''' </summary>
    Friend Sub DrawToddlerFacings()
        Try

            ' This routine is called by GetToddlerCollar and from the sleeve dialog box
            ' But don't draw these facings if the top has a special collar or neckline treatment not drawn by collar routines
            Select Case udtStyle.CollarStyle
                ' These collar codes return before the canvas is hidden or cleared, so the canvas
                ' is left exactly as the caller had it.
                Case cCTurtleNeck, 11, 24, cCNotched, 27, cCReverse, cCRibbingCollar, cCSpecial, 40
                    Exit Sub
                Case Else
                    gActiveCAD.Visible = False
                    gActiveCAD.ClearDrawing()
                    ' Closure code 8 skips the facing, but by this point the canvas has already
                    ' been cleared, so it ends up empty.
                    If udtStyle.UClosure <> 8 Then Call InfantNecklineFacings()
            End Select

        Catch ex As Exception
            GeneralErrorNoDialog(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Draws the sleeve or armhole pieces for udtStyle.SleeveStyle on a cleared canvas, then hands
    ''' off to the cuff routine when a cuff code is set.
    ''' </summary>
    Friend Sub DrawToddlerSleeve()

        ' draw components based on SleeveStyle
        gActiveCAD.Visible = False
        gActiveCAD.ClearDrawing()

        Select Case udtStyle.SleeveStyle
            Case cSBinding
                Call BoundArmholeFacing()

            Case cSFitted
                Call FittedSleeve()

            Case cSPetal
                Call PetalSleeve()

            Case cSCap
                Call CapSleeve()

            Case cSPuff
                Call PuffSleeve()

            Case cSOffsetCircle
                Call OffsetCircleSleeve()

            Case cSHalfCircle
                ' Same as flutter sleeve
                Call HalfCircleSleeve()

            Case cSFitFlare
                Call FitFlareSleeve()

            Case cSOversized
                Call OversizedSleeve()

            ' A set sleeve redraws the raglan front, and a sleeper also gets the coverall slacks
            ' front and back.
            Case cSSet
                Call ToddlerRaglanFront()
                Select Case udtStyleText.UStyle
                    Case "Sleeper"
                        Call InfantCoverallSlacks()
                        Call InfantCoverallSlacksBack()
                End Select

            ' Only Shrug and Kimono draw anything for a dolman sleeve. Other garment names leave
            ' the canvas empty.
            Case cSDolman
                Select Case udtStyleText.UStyle
                    Case "Shrug"
                        Call InfantShrugFront()
                    Case "Kimono"
                        Call SheathDolmanFront()
                        Call SheathDolmanBack()
                End Select


            Case cSRuffle
                Call RuffleSleeve()

            Case cSPuffed
                Call PuffedCapSleeve()

            Case cSBell
                Call BellSleeve()

            ' Raglan sleeves get armhole facings: a bound facing for the listed tops and the
            ' sheath facing for the rest. Pinafore gets no facing.
            Case cSRaglan
                Select Case udtStyleText.UStyle
                    Case "Tee Shirt", "Jumper", "Tank", "Dress Shirt", "Tie Front"
                        Call BoundArmholeFacing()
                    Case Else
                        If udtStyleText.UStyle <> "Pinafore" Then Call SheathArmholeFacingFront()
                End Select

        End Select

        ' ******* Reveal *******
        If (udtGlobal.InterfaceStyle = icOptionICAD) Or (gbReleaseMode = False) Then gActiveCAD.Visible = True

        ' Now go get the sleeve cuff if present
        If udtStyle.SleeveCuff > 0 Then Call DrawToddlerSleeveCuffs()

    End Sub


    ''' <summary>
    ''' This routine does not clear the canvas, so cuff pieces are added to whatever the sleeve step
    ''' drew. When DrawToddlerSleeve calls it, the canvas has just been shown, is hidden again here,
    ''' and reappears only through this routine's own reveal test.
    ''' </summary>
    Friend Sub DrawToddlerSleeveCuffs()
        ' Remove old stuff
        gActiveCAD.Visible = False

        ' Any SleeveCuff code not listed here draws nothing.
        Select Case udtStyle.SleeveCuff
            ' Cuff is an extension of the pattern, no cuff component
            ' Cuffs that use the facing outline (already drawn), return false
            Case cCuBinding
                Call SleeveHemBinding()

            Case cCuHem
                ' This is the only cuff routine that takes arguments. It gets the current sleeve
                ' length setting and 0.
                Call DrawSleeveHemFacing(udtSetting.SleeveLength, 0)

            Case cCuFoldBack
                Call FoldBackCuff()

            Case cCuBarrel
                Call BarrelCuff()

            Case cCuKnit
                Call KnitCuff()

            Case cCuFlounce
                Call FlounceCuff()

            Case cCuHandkerchief
                Call HandkerchiefCuff()

            Case cCuRibbing
                Call RibbingCuff()

            Case cCuMittens
                Call Mittens()

            Case cCuRuffle
                Call RuffleCuff()

            Case cCuCuff
                Call ShirtCuff()

            Case cCuFrench
                ' French cuff is basically a double cuff
                Call MockFrenchCuff()

        End Select

        ' ******* Reveal *******
        If (udtGlobal.InterfaceStyle = icOptionICAD) Or (gbReleaseMode = False) Then gActiveCAD.Visible = True
    End Sub

End Module
