''' <summary>
''' Chooses which pattern pieces to draft for each garment category and runs the CAD canvas around
''' them. Each routine reads style choices from udtStyleText and udtStyle, calls the matching
''' drafting routines in order, then adds trims such as waistbands, hem treatments, gussets and
''' straps, and can overlay a sloper. Every routine follows the same frame: hide and clear
''' gActiveCAD, set shared drafting globals such as gdBodyWidth, gdCbIndent and giComponentFlag,
''' draft, zoom to fit, then show the canvas only under one visibility rule. DrawActivewear hands
''' Bodysuit and Leotard to DrawBodysuit and DrawLeotard, which repeat its bodice dispatch but draft
''' their own lower pieces. Most drafting calls take no arguments, so their inputs travel through
''' shared globals; that is why values are assigned before the calls that follow and some are put
''' back afterwards.
''' </summary>
Friend Module modPatterns
    ' 004's HalterSheathFront and DressHalterFront draft no back: DrawBlouse and DrawDressBodice add it.
    Private Const HALTER_FRONT_DRAFTS_BACK As Boolean = False
    ''' <summary>
    ''' Drafts the pieces for the Fitting styles. These are a bra base, a top or leotard built from
    ''' sheath front, sheath back and fitted sleeve, or slacks with an optional waistband. A UStyle
    ''' not listed leaves the canvas empty once it has been cleared.
    ''' </summary>
    Friend Sub DrawSlopers()

        ' Both body-side selectors are zeroed before any piece is drafted, so values left by an
        ' earlier run are replaced.
        giFBodySide = 0
        giBBodySide = 0

        ' The canvas is hidden while pieces are added, and cleared so only this run's pieces
        ' remain.
        gActiveCAD.Visible = False
        gActiveCAD.ClearDrawing()
        ' Half of chest circumference plus ease. For a chest of 36 and ease of 4, gdBodyWidth is
        ' (36 + 4) / 2 = 20.
        gdBodyWidth = (udtMeas.ChestCir + udtSetting.ChestEase) / 2
        ' Starts at 0 for every Fitting style; only Fitting Leotard raises it, and it does so
        ' before its first piece is drafted.
        gdCbIndent = 0
        Select Case udtStyleText.UStyle
            Case "Fitting Bra"
                Call UnderwireBraBase()
            Case "Fitting Leotard"
                ' Fitting Leotard drafts the same three pieces as Fitting Top. The only difference
                ' is this indent of 1.
                gdCbIndent = 1
                Call SheathFront()
                Call SheathBack()
                Call FittedSleeve()
                Dim pt As Point2d
                pt.X = 15 : pt.Y = -5
                ' Called only after the front, back and sleeve exist, with 119 and the point (15,
                ' -5); Fitting Top below passes the same arguments.
                Call SeparatePieces(119, pt)
            Case "Fitting Top"
                Call SheathFront()
                Call SheathBack()
                Call FittedSleeve()
                Dim pt As Point2d
                pt.X = 15 : pt.Y = -5
                Call SeparatePieces(119, pt)
            Case "Fitting Pants"
                Call SlacksFront()
                Call SlacksBack()
                ' The waistband needs LWaist 2 and a WaistFit other than 3. LWaist 2 with WaistFit
                ' 1 adds it; LWaist 2 with WaistFit 3, or LWaist 1 with any fit, does not.
                If udtStyle.LWaist = 2 And udtStyle.WaistFit <> 3 Then
                    Call PantWaistband()
                End If
        End Select

        ' Puts the indent back to 0 once drafting is done, so Fitting Leotard's 1 is not left set
        ' when this routine returns.
        gdCbIndent = 0

        ' Fits the view to every drafted piece before deciding whether the canvas is shown.
        gActiveCAD.ZoomAllTool()
        ' The canvas is revealed when InterfaceStyle is 0 or gbReleaseMode is False. So in release
        ' mode with any other interface style it stays hidden after drafting; every routine in
        ' this module ends with this same rule.
        If udtGlobal.InterfaceStyle = 0 Or gbReleaseMode = False Then
            gActiveCAD.Visible = True
        End If

    End Sub
    ''' <summary>
    ''' Drafts foundation garments chosen by UStyle: bras, pasties, body shapers, teddies,
    ''' historical corsets and stays. Styleline picks the front cut for Body Shaper and Teddy. It
    ''' sets gdCbIndent only for Body Shaper and zeroes it at the end; the body-side selectors are
    ''' not touched here.
    ''' </summary>
    Friend Sub DrawFoundation()
        ' Same body width as the other routines, half of chest circumference plus ease, computed
        ' before the canvas is hidden or cleared.
        gdBodyWidth = (modStructures.udtMeas.ChestCir + modStructures.udtSetting.ChestEase) / 2
        gActiveCAD.Visible = False
        gActiveCAD.ClearDrawing()
        Select Case udtStyleText.UStyle
            Case "No Bra"
                ' In release mode No Bra draws nothing, leaving a cleared canvas. The vertical bra
                ' sloper appears only when gbReleaseMode is False.
                If gbReleaseMode = False Then VerticalBraSloper()
            Case "Underwire Bra"
                Call UnderwireBraBase()
            ' Unwired Bra reaches the same UnderwireBraBase call as Underwire Bra; this dispatch
            ' draws no distinction between them.
            Case "Unwired Bra"
                Call UnderwireBraBase()
            Case "Full Coverage Bra"
                Call FullCoverageBra()
            Case "Longline Bra"
                Call LonglineBra()
            Case "Seamless Bra"
                Call SeamlessBra()
            ' Decollete is drafted with StringBikini, the routine DrawSwimwear also uses for a
            ' String bikini top.
            Case "Decollete"
                Call StringBikini()
            Case "Pasties"
                Call PastiesFront()
            Case "Body Shaper"
                ' Body Shaper is the only foundation style that sets an indent, and it is set
                ' before either front is drafted. A Styleline other than 1 or 2 drafts no body
                ' shaper piece at all, though the indent is still set until the reset below.
                gdCbIndent = 1
                Select Case udtStyle.Styleline
                    Case 1
                        Call BodyShaperStraightFront()
                    Case 2
                        Call BodyShaperVFront()
                End Select
            Case "Teddy"

                ' Styleline 1, 2 and 3 choose the straight, V or bra-top teddy front; any other
                ' value drafts nothing for Teddy.
                Select Case udtStyle.Styleline
                    Case 1
                        Call TeddyStraightFront()
                    Case 2
                        Call TeddyVFront()
                    Case 3
                        Call TeddyBraTopFront()
                End Select

            ' Each corset style drafts its front before its back. None of the corset branches read
            ' Styleline or the dart settings.
            Case "16th Early Corset 1"
                Call SixteenEarlyCorsetFront()
                Call SixteenEarlyCorsetBack()

            Case "16th Early Corset 2"
                Call TabbedCorsetFront()
                Call TabbedCorsetBack()

            Case "16th Late Corset"
                Call SixteenLateCorsetFront()
                Call SixteenLateCorsetBack()

            Case "17th Corset 1"
                Call SeventeenCorsetFront()
                Call SeventeenCorsetBack()
                ' The tab for this corset is 1.5 by 2. Its size and piece name go into the shared
                ' facing globals just before GeneralFacing is called with both flags False.
                gdFacingLength = 1.5
                gdFacingWidth = 2

                gsPieceName = "Corset Tab"
                Call GeneralFacing(False, False)
                Dim pt As Point2d
                pt.X = 3 : pt.Y = 3
                ' Called once the tab exists, with 129 and the point (3, 3); Corset Stay 1 uses
                ' the same arguments after its own tab.
                Call SeparatePieces(129, pt)

            Case "17th Corset 2"
                Call SeventeenCorset2Front()
                Call SeventeenCorset2Back()

            Case "18th Corset"
                Call EighteenCorsetFront()
                Call EighteenCorsetBack()

            Case "Waist Cincher"
                Call WaistCincher()

            Case "Bra Top Corset"
                Call BraTopCorsetFront()

            ' Bustier has no piece of its own here and reuses the panel corset front.
            Case "Bustier"
                Call PanelCorsetFront()


            Case "Corset Stay 1"
                Call RenaissanceStay()
                ' Corset Stay 1 follows the 17th Corset 1 sequence with a larger tab: 2.5 by 3
                ' instead of 1.5 by 2, under the same piece name.
                gdFacingLength = 2.5
                gdFacingWidth = 3

                gsPieceName = "Corset Tab"
                Call GeneralFacing(False, False)
                Dim pt As Point2d
                pt.X = 3 : pt.Y = 3
                Call SeparatePieces(129, pt)

            Case "Corset Stay 2"
                Call TabbedRenaissanceStay()


        End Select

        ' Zeroes the indent after drafting, so the Body Shaper's 1 does not outlast this routine.
        gdCbIndent = 0

        gActiveCAD.ZoomAllTool()
        ' Same visibility rule as every routine here: shown when InterfaceStyle is 0 or release
        ' mode is off.
        If udtGlobal.InterfaceStyle = 0 Or gbReleaseMode = False Then
            gActiveCAD.Visible = True
        End If
    End Sub
    ''' <summary>
    ''' Drafts activewear tops and, for ULength 1 or 2, an attached skirt. It then adds hem
    ''' treatments, a centre back gusset and an optional arm-drop sloper.
    ''' </summary>
    Friend Sub DrawActivewear()
        ' Bodysuit and Leotard are handed off before the canvas is hidden or cleared, because
        ' DrawBodysuit and DrawLeotard do that themselves. Exit Sub keeps this routine's skirt,
        ' hem and gusset steps from running a second time.
        Select Case udtStyleText.UStyle
            Case "Bodysuit" : Call DrawBodysuit()
                Exit Sub
            Case "Leotard" : Call DrawLeotard()
                Exit Sub
        End Select

        gActiveCAD.Visible = False

        gdBodyWidth = (udtMeas.ChestCir + udtSetting.ChestEase) / 2
        ' The indent is 0 for every style drafted here, unlike DrawLeotard and DrawBodysuit, which
        ' take it from GetCbIndent.
        gdCbIndent = 0
        gActiveCAD.ClearDrawing()
        Select Case udtStyleText.UStyle
            ' Classic, Tee Shirt and Scarf Wrap share one bodice dispatch keyed on BodiceStyle.
            ' Within it, ULength 1 or 2 picks the Dress family of pieces and any other value,
            ' including 0, picks the Sheath family.
            Case "Classic", "Tee Shirt", "Scarf Wrap"
                Select Case udtStyleText.BodiceStyle
                    Case "Classic"
                        Select Case udtStyle.ULength
                            Case 1, 2
                                ' FDarts 1, 2 and 3 pick the shoulder, armscye or neckline
                                ' princess front; any other value gives the plain front.
                                Select Case udtStyle.FDarts
                                    Case 1 : Call DressShoulderPrincessFront()
                                    Case 2 : Call DressArmscyePrincessFront()
                                    Case 3 : Call DressNecklinePrincessFront()
                                    Case Else : Call DressFront()
                                End Select

                                ' BDarts uses the same numbering and adds 4 for the princess panel
                                ' back. Front and back are chosen independently, so FDarts 1 with
                                ' BDarts 0 pairs a shoulder princess front with a plain back.
                                Select Case udtStyle.BDarts
                                    Case 1 : Call DressShoulderPrincessBack()
                                    Case 2 : Call DressArmscyePrincessBack()
                                    Case 3 : Call DressNecklinePrincessBack()
                                    Case 4 : Call DressPrincessPanelBack()
                                    Case Else : Call DressBack()
                                End Select
                            Case Else
                                Select Case udtStyle.FDarts
                                    Case 1 : Call SheathShoulderPrincessFront()
                                    Case 2 : Call SheathArmscyePrincessFront()
                                    Case 3 : Call SheathNecklinePrincessFront()
                                    Case Else : Call SheathFront()
                                End Select
                                Select Case udtStyle.BDarts
                                    Case 1 : Call SheathShoulderPrincessBack()
                                    Case 2 : Call SheathArmscyePrincessBack()
                                    Case 3 : Call SheathNecklinePrincessBack()
                                    Case 4 : Call SheathPrincessPanelBack()
                                    Case Else : Call SheathBack()
                                End Select


                        End Select

                    ' Halter knows only the armscye princess option, numbered 2 for both front and
                    ' back here; every other dart value gives the plain halter pieces. HalterTie
                    ' is added after either family.
                    Case "Halter"
                        Select Case udtStyle.ULength
                            Case 1, 2
                                Select Case udtStyle.FDarts
                                    Case 2 : Call DressHalterArmscyePrincessFront()
                                    Case Else : Call DressHalterFront()
                                End Select
                                Select Case udtStyle.BDarts
                                    Case 2 : Call DressHalterArmscyePrincessBack()
                                    Case Else : Call DressHalterBack()
                                End Select
                            Case Else
                                Select Case udtStyle.FDarts
                                    Case 2 : Call HalterSheathArmscyePrincessFront()
                                    Case Else : Call HalterSheathFront()
                                End Select
                                Select Case udtStyle.BDarts
                                    Case 2 : Call HalterSheathArmscyePrincessBack()
                                    Case Else : Call HalterSheathBack()
                                End Select

                        End Select

                        Call HalterTie()
                    ' Bandeau knows only the shoulder princess option, value 1, for front and
                    ' back. No straps are added, unlike the Bandeau maillot in DrawSwimwear.
                    Case "Bandeau"
                        Select Case udtStyle.ULength
                            Case 1, 2
                                Select Case udtStyle.FDarts
                                    Case 1 : Call DressBandeauShoulderPrincessFront()
                                    Case Else : Call DressBandeauFront()
                                End Select

                                Select Case udtStyle.BDarts
                                    Case 1 : Call DressBandeauShoulderPrincessBack()
                                    Case Else : Call DressBandeauBack()
                                End Select

                            Case Else
                                Select Case udtStyle.FDarts
                                    Case 1 : Call SheathBandeauShoulderPrincessFront()
                                    Case Else : Call SheathBandeauFront()
                                End Select
                                Select Case udtStyle.BDarts
                                    Case 1 : Call SheathBandeauShoulderPrincessBack()
                                    Case Else : Call SheathBandeauBack()
                                End Select

                        End Select


                    ' One Shoulder has no dart options; each length family drafts one fixed front
                    ' and back pair.
                    Case "One Shoulder"
                        Select Case udtStyle.ULength
                            Case 1, 2
                                Call DressOneShoulderFront()
                                Call DressOneShoulderBack()
                            Case Else
                                Call SheathOneShoulderFront()
                                Call SheathOneShoulderBack()
                        End Select

                    ' Ballerina drafts only a front here, with no back routine called.
                    Case "Ballerina"
                        Select Case udtStyle.ULength
                            Case 1, 2
                                Call DressBallerinaFront()
                            Case Else
                                Call SheathBallerinaFront()
                        End Select

                    ' Spaghetti Strap pairs off-shoulder fronts with halter backs. Value 2 gives
                    ' the armscye princess variant of each.
                    Case "Spaghetti Strap"
                        Select Case udtStyle.ULength
                            Case 1, 2
                                Select Case udtStyle.FDarts
                                    Case 2 : Call DressOffShoulderArmscyePrincessFront()
                                    Case Else : Call DressOffShoulderFront()
                                End Select
                                Select Case udtStyle.BDarts
                                    Case 2 : Call DressHalterArmscyePrincessBack()
                                    Case Else : Call DressHalterBack()
                                End Select
                            Case Else
                                Select Case udtStyle.FDarts
                                    Case 2 : Call SheathOffShoulderArmscyePrincessFront()
                                    Case Else : Call SheathOffShoulderFront()
                                End Select
                                Select Case udtStyle.BDarts
                                    Case 2 : Call HalterSheathArmscyePrincessBack()
                                    Case Else : Call HalterSheathBack()
                                End Select


                        End Select
                        ' StrapStyle is written into the shared udtStyle before Straps runs. That
                        ' forces style 2 for this bodice, and the value remains 2 in udtStyle
                        ' after the routine returns.
                        udtStyle.StrapStyle = 2
                        ' Every Straps call in this module passes 15 and 25.
                        Call Straps(15, 25)

                    Case "Raglan"
                        Select Case udtStyle.ULength
                            Case 1, 2
                                Call DressRaglanFront()
                            Case Else
                                Call SheathRaglanFront()
                        End Select

                    ' Tank pairs the plain front with a tank back; a UStyle of Tank below makes
                    ' the same ULength split.
                    Case "Tank"
                        Select Case udtStyle.ULength
                            Case 1, 2
                                Call DressFront()
                                Call DressTankBack()
                            Case Else
                                Call SheathFront()
                                Call SheathTankBack()
                        End Select

                End Select
            ' Sweatshirt always gets a ribbing hem here, whatever HemlineTreatment holds.
            Case "Sweatshirt"
                Call SheathFront()
                Call SheathBack()
                Call RibbingHem()

            Case "Tank"
                Select Case udtStyle.ULength
                    Case 1, 2
                        Call DressFront()
                        Call DressTankBack()
                    Case Else
                        Call SheathFront()
                        Call SheathTankBack()
                End Select
            ' Bike Shirt, Yoga Top and Sport Bra each draft their top from one routine, regardless
            ' of BodiceStyle and the dart settings.
            Case "Bike Shirt"
                Call BikeShirtFront()
            Case "Yoga Top"
                Call YogaShirtFront()
            Case "Sport Bra"
                Call SportBraFront()
            ' Sports Top always uses the Dress family, whatever ULength is, with the usual FDarts
            ' and BDarts numbering.
            Case "Sports Top"
                Select Case udtStyle.FDarts
                    Case 1 : Call DressShoulderPrincessFront()
                    Case 2 : Call DressArmscyePrincessFront()
                    Case 3 : Call DressNecklinePrincessFront()
                    Case Else : Call DressFront()
                End Select

                Select Case udtStyle.BDarts
                    Case 1 : Call DressShoulderPrincessBack()
                    Case 2 : Call DressArmscyePrincessBack()
                    Case 3 : Call DressNecklinePrincessBack()
                    Case 4 : Call DressPrincessPanelBack()
                    Case Else : Call DressBack()
                End Select
            Case "Panel Shirt"
                Call SheathPanelFront()
            Case "Warm Up"
                Call WarmUpFront()
            ' Dolman uses the Sheath family only; value 1 gives the shoulder princess pieces and
            ' anything else the plain ones.
            Case "Dolman"
                Select Case udtStyle.FDarts
                    Case 1 : Call SheathDolmanShoulderPrincessFront()
                    Case Else : Call SheathDolmanFront()
                End Select

                Select Case udtStyle.BDarts
                    Case 1 : Call SheathDolmanShoulderPrincessBack()
                    Case Else : Call SheathDolmanBack()
                End Select

            Case "Hoodie"
                Call HoodedCoverupFront()

        End Select

        ' A skirt is added only for ULength 1 or 2, the same values that pick the Dress bodice
        ' family. LStyle chooses the skirt, and an unlisted LStyle adds none.
        Select Case udtStyle.ULength
            Case 1, 2
                Select Case udtStyleText.LStyle
                    Case "Classic"
                        ' HemlineSweep 2 gives the flared pair and any other value the straight
                        ' pair; Gored below makes the same split between its flared and straight
                        ' forms.
                        If udtStyle.HemlineSweep = 2 Then
                            Call FlaredSkirtFront()
                            Call FlaredSkirtBack()
                        Else
                            Call StraightSkirtFront()
                            Call StraightSkirtback()
                        End If
                    Case "Gored"
                        If udtStyle.HemlineSweep = 2 Then
                            Call FlaredGoredSkirtFront()
                            Call FlaredGoredSkirtBack()
                        Else
                            Call StraightGoredSkirtFront()
                            Call StraightGoredSkirtBack
                        End If
                    Case "Gathered"
                        Call StraightGatheredSkirt()
                    Case "Flounced"
                        Call CircleSkirt()
                    Case "Handkerchief"
                        Call HandkerchiefSkirt()
                    Case "Scarf Hem"
                        Call ScarfHemSkirtFront()
                        Call ScarfHemSkirtBack()
                    Case "Slash Waist"
                        Call SlashWaistSkirt()
                End Select
        End Select
        ' Hem treatments are chosen by number: 2 hem band, 3 straight ruffles, 4 circular ruffles,
        ' 6 a godet, 7 a handkerchief flounce, 8 ribbing. Any other value adds nothing. This
        ' routine uses the skirt forms HemBand and RibbingHem; DrawBodysuit and DrawPants use the
        ' pant forms.
        Select Case udtStyle.HemlineTreatment
            Case 2
                Call HemBand()
            Case 6
                ' A GodetStyle outside 1 to 3 adds no godet, even though treatment 6 was chosen.
                Select Case udtStyle.GodetStyle
                    Case 1
                        Call TriangleGodet()
                    Case 2
                        Call SemiCircleGodet()
                    Case 3
                        Call CircularGodet()
                End Select
            Case 4
                ' Both ruffle routines and the flounce take their width from
                ' udtSetting.RuffleWidth rather than from a style field.
                Call CircularRuffles(udtSetting.RuffleWidth)
            Case 3
                Call StraightRuffles(udtSetting.RuffleWidth)
            Case 7
                Call HandkerchiefFlounce(udtSetting.RuffleWidth)
            Case 8
                Call RibbingHem()
        End Select

        ' BClosure 2 adds a centre back gusset after the hem pieces; DrawLeotard and DrawBodysuit
        ' use the same test.
        If udtStyle.BClosure = 2 Then Call CenterBackGusset()

        ' With ShowSloper on, only GetSloperArmDrop is called here. DrawLeotard and DrawSwimwear
        ' overlay SloperLeotardFront instead, and DrawBodysuit calls GetSloperArmDrop and then
        ' PantsSloperFront.
        If udtGlobal.ShowSloper = True Then
            Call GetSloperArmDrop()
        End If

        gActiveCAD.ZoomAllTool()
        If udtGlobal.InterfaceStyle = 0 Or gbReleaseMode = False Then
            gActiveCAD.Visible = True
        End If
    End Sub
    ''' <summary>
    ''' Drafts a leotard. It uses the bodice dispatch shared with DrawActivewear, adds panties for
    ''' ULength 1 or 2, then an optional skirt and centre back gusset, and a leotard sloper overlay.
    ''' DrawActivewear calls it when UStyle is Leotard.
    ''' </summary>
    Friend Sub DrawLeotard()
        gActiveCAD.Visible = False

        gdBodyWidth = (udtMeas.ChestCir + udtSetting.ChestEase) / 2
        ' The indent comes from GetCbIndent and is not zeroed before this routine returns.
        gdCbIndent = GetCbIndent()
        gActiveCAD.ClearDrawing()
        Select Case udtStyleText.BodiceStyle
            Case "Classic"
                Select Case udtStyle.ULength
                    Case 1, 2
                        Select Case udtStyle.FDarts
                            Case 1 : Call DressShoulderPrincessFront()
                            Case 2 : Call DressArmscyePrincessFront()
                            Case 3 : Call DressNecklinePrincessFront()
                            Case Else : Call DressFront()
                        End Select
                        Select Case udtStyle.BDarts
                            Case 1 : Call DressShoulderPrincessBack()
                            Case 2 : Call DressArmscyePrincessBack()
                            Case 3 : Call DressNecklinePrincessBack()
                            Case 4 : Call DressPrincessPanelBack()
                            Case Else : Call DressBack()
                        End Select


                    Case Else
                        Select Case udtStyle.FDarts
                            Case 1 : Call SheathShoulderPrincessFront()
                            Case 2 : Call SheathArmscyePrincessFront()
                            Case 3 : Call SheathNecklinePrincessFront()
                            Case Else : Call SheathFront()
                        End Select
                        Select Case udtStyle.BDarts
                            Case 1 : Call SheathShoulderPrincessBack()
                            Case 2 : Call SheathArmscyePrincessBack()
                            Case 3 : Call SheathNecklinePrincessBack()
                            Case 4 : Call SheathPrincessPanelBack()
                            Case Else : Call SheathBack()
                        End Select


                End Select
            ' In this dispatch the halter armscye princess front is chosen by FDarts 1, while the
            ' back still uses BDarts 2. So FDarts 1 with BDarts 2 gives the princess pair, and
            ' FDarts 2 gives a plain halter front.
            Case "Halter"
                Select Case udtStyle.ULength
                    Case 1, 2
                        Select Case udtStyle.FDarts
                            Case 1 : Call DressHalterArmscyePrincessFront()
                            Case Else : Call DressHalterFront()
                        End Select

                        Select Case udtStyle.BDarts
                            Case 2 : Call DressHalterArmscyePrincessBack()
                            Case Else : Call DressHalterBack()
                        End Select

                    Case Else
                        Select Case udtStyle.FDarts
                            Case 1 : Call HalterSheathArmscyePrincessFront()
                            Case Else : Call HalterSheathFront()
                        End Select

                        Select Case udtStyle.BDarts
                            Case 2 : Call HalterSheathArmscyePrincessBack()
                            Case Else : Call HalterSheathBack()
                        End Select


                End Select
                Call HalterTie()
            Case "Bandeau"
                Select Case udtStyle.ULength
                    Case 1, 2
                        ' Bandeau and the styles after it follow the same numbering as in
                        ' DrawActivewear.
                        Select Case udtStyle.FDarts
                            Case 1 : Call DressBandeauShoulderPrincessFront()
                            Case Else : Call DressBandeauFront()
                        End Select
                        Select Case udtStyle.BDarts
                            Case 1 : Call DressBandeauShoulderPrincessBack()
                            Case Else : Call DressBandeauBack()
                        End Select
                    Case Else
                        Select Case udtStyle.FDarts
                            Case 1 : Call SheathBandeauShoulderPrincessFront()
                            Case Else : Call SheathBandeauFront()
                        End Select
                        Select Case udtStyle.BDarts
                            Case 1 : Call SheathBandeauShoulderPrincessBack()
                            Case Else : Call SheathBandeauBack()
                        End Select
                End Select


            Case "One Shoulder"
                Select Case udtStyle.ULength
                    Case 1, 2
                        Call DressOneShoulderFront()
                        Call DressOneShoulderBack()
                    Case Else
                        Call SheathOneShoulderFront()
                        Call SheathOneShoulderBack()
                End Select

            Case "Ballerina"
                Select Case udtStyle.ULength
                    Case 1, 2
                        Call DressBallerinaFront()
                    Case Else
                        Call SheathBallerinaFront()
                End Select

            Case "Tank"
                Select Case udtStyle.ULength
                    Case 1, 2
                        Call DressFront()
                        Call DressTankBack()
                    Case Else
                        Call SheathFront()
                        Call SheathTankBack()
                End Select

            Case "Spaghetti Strap"
                Select Case udtStyle.ULength
                    Case 1, 2
                        Select Case udtStyle.FDarts
                            Case 2 : Call DressOffShoulderArmscyePrincessFront()
                            Case Else : Call DressOffShoulderFront()
                        End Select
                        Select Case udtStyle.BDarts
                            Case 2 : Call DressHalterArmscyePrincessBack()
                            Case Else : Call DressHalterBack()
                        End Select
                    Case Else
                        Select Case udtStyle.FDarts
                            Case 2 : Call SheathOffShoulderArmscyePrincessFront()
                            Case Else : Call SheathOffShoulderFront()
                        End Select
                        Select Case udtStyle.BDarts
                            Case 2 : Call HalterSheathArmscyePrincessBack()
                            Case Else : Call HalterSheathBack()
                        End Select

                End Select
                ' As in DrawActivewear, the strap style is forced to 2 in the shared udtStyle
                ' before the straps are drafted.
                udtStyle.StrapStyle = 2
                Call Straps(15, 25)
            Case "Raglan"
                Select Case udtStyle.ULength
                    Case 1, 2
                        Call DressRaglanFront()
                    Case Else
                        Call SheathRaglanFront()
                End Select
        End Select

        ' Panties are drafted only for ULength 1 or 2. LDarts 1 or 2 picks princess panties and
        ' any other value plain panties.
        If udtStyle.ULength = 1 Or udtStyle.ULength = 2 Then
            Select Case udtStyle.LDarts
                Case 1, 2
                    ' The component flag is saved, set to 5 for the princess panties and restored
                    ' at once, so plain panties are drafted under the caller's flag. The save and
                    ' restore must stay paired, because the skirt step below reuses the same
                    ' temporary global.
                    giTempComponentFlag = giComponentFlag
                    giComponentFlag = 5
                    Call PrincessPantiesFront()
                    giComponentFlag = giTempComponentFlag

                Case Else
                    Call PantiesFront()

            End Select
        End If

        ' A second save covers the skirt and the centre back gusset. Both are drafted with
        ' giComponentFlag at 5, and the saved value is put back only after the gusset.
        giTempComponentFlag = giComponentFlag
        giComponentFlag = 5
        ' Unlike DrawActivewear, the skirt here does not depend on ULength, so any listed LStyle
        ' adds a skirt even when no panties were drafted.
        Select Case udtStyleText.LStyle
            Case "Classic"
                If udtStyle.HemlineSweep = 2 Then
                    Call FlaredSkirtFront()
                    Call FlaredSkirtBack()
                Else
                    Call StraightSkirtFront()
                    Call StraightSkirtback()
                End If

            Case "Gored"
                If udtStyle.HemlineSweep = 2 Then
                    Call FlaredGoredSkirtFront()
                    Call FlaredGoredSkirtBack()
                Else
                    Call StraightGoredSkirtFront()
                    Call StraightGoredSkirtBack
                End If
            Case "Gathered"
                Call StraightGatheredSkirt()
            Case "Flounced"
                Call CircleSkirt()
            Case "Handkerchief"
                Call HandkerchiefSkirt()
            Case "Scarf Hem"
                Call ScarfHemSkirtFront()
                Call ScarfHemSkirtBack()
            Case "Slash Waist"
                Call SlashWaistSkirt()
        End Select

        If udtStyle.BClosure = 2 Then Call CenterBackGusset()
        giComponentFlag = giTempComponentFlag

        ' With ShowSloper on, the leotard sloper front is overlaid; no arm drop is computed here.
        If udtGlobal.ShowSloper = True Then
            Call SloperLeotardFront()
        End If

        gActiveCAD.ZoomAllTool()
        If udtGlobal.InterfaceStyle = 0 Or gbReleaseMode = False Then
            gActiveCAD.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Drafts a bodysuit: the shared bodice dispatch, then pant-shaped lower pieces, then pant hem
    ''' treatments, gussets and sloper overlays. The lower pieces are chosen by ULength, the dart
    ''' settings and LStyle. DrawActivewear calls it when UStyle is Bodysuit.
    ''' </summary>
    Friend Sub DrawBodysuit()
        gActiveCAD.Visible = False

        gdBodyWidth = (udtMeas.ChestCir + udtSetting.ChestEase) / 2
        gActiveCAD.ClearDrawing()
        ' Set after the canvas is cleared but before any piece is drafted, from the same
        ' GetCbIndent used by DrawLeotard and DrawSwimwear.
        gdCbIndent = GetCbIndent()

        Select Case udtStyleText.BodiceStyle
            Case "Classic"
                Select Case udtStyle.ULength
                    Case 1, 2
                        Select Case udtStyle.FDarts
                            Case 1 : Call DressShoulderPrincessFront()
                            Case 2 : Call DressArmscyePrincessFront()
                            Case 3 : Call DressNecklinePrincessFront()
                            Case Else : Call DressFront()
                        End Select
                        Select Case udtStyle.BDarts
                            Case 1 : Call DressShoulderPrincessBack()
                            Case 2 : Call DressArmscyePrincessBack()
                            Case 3 : Call DressNecklinePrincessBack()
                            Case 4 : Call DressPrincessPanelBack()
                            Case Else : Call DressBack()
                        End Select


                    Case Else
                        Select Case udtStyle.FDarts
                            Case 1 : Call SheathShoulderPrincessFront()
                            Case 2 : Call SheathArmscyePrincessFront()
                            Case 3 : Call SheathNecklinePrincessFront()
                            Case Else : Call SheathFront()
                        End Select
                        Select Case udtStyle.BDarts
                            Case 1 : Call SheathShoulderPrincessBack()
                            Case 2 : Call SheathArmscyePrincessBack()
                            Case 3 : Call SheathNecklinePrincessBack()
                            Case 4 : Call SheathPrincessPanelBack()
                            Case Else : Call SheathBack()
                        End Select


                End Select
            ' As in DrawLeotard, the halter front takes FDarts 1 for its princess variant while
            ' the back takes BDarts 2.
            Case "Halter"
                Select Case udtStyle.ULength
                    Case 1, 2
                        Select Case udtStyle.FDarts
                            Case 1 : Call DressHalterArmscyePrincessFront()
                            Case Else : Call DressHalterFront()
                        End Select

                        Select Case udtStyle.BDarts
                            Case 2 : Call DressHalterArmscyePrincessBack()
                            Case Else : Call DressHalterBack()
                        End Select
                    Case Else
                        Select Case udtStyle.FDarts
                            Case 1 : Call HalterSheathArmscyePrincessFront()
                            Case Else : Call HalterSheathFront()
                        End Select

                        Select Case udtStyle.BDarts
                            Case 2 : Call HalterSheathArmscyePrincessBack()
                            Case Else : Call HalterSheathBack()
                        End Select


                End Select
                Call HalterTie()
            Case "Bandeau"
                Select Case udtStyle.ULength
                    Case 1, 2
                        Select Case udtStyle.FDarts
                            Case 1 : Call DressBandeauShoulderPrincessFront()
                            Case Else : Call DressBandeauFront()
                        End Select
                        Select Case udtStyle.BDarts
                            Case 1 : Call DressBandeauShoulderPrincessBack()
                            Case Else : Call DressBandeauBack()
                        End Select
                    Case Else
                        Select Case udtStyle.FDarts
                            Case 1 : Call SheathBandeauShoulderPrincessFront()
                            Case Else : Call SheathBandeauFront()
                        End Select
                        Select Case udtStyle.BDarts
                            Case 1 : Call SheathBandeauShoulderPrincessBack()
                            Case Else : Call SheathBandeauBack()
                        End Select
                End Select

            Case "One Shoulder"
                Select Case udtStyle.ULength
                    Case 1, 2
                        Call DressOneShoulderFront()
                        Call DressOneShoulderBack()
                    Case Else
                        Call SheathOneShoulderFront()
                        Call SheathOneShoulderBack()
                End Select

            Case "Ballerina"
                Select Case udtStyle.ULength
                    Case 1, 2
                        Call DressBallerinaFront()
                    Case Else
                        Call SheathBallerinaFront()
                End Select

            Case "Tank"
                Select Case udtStyle.ULength
                    Case 1, 2
                        Call DressFront()
                        Call DressTankBack()
                    Case Else
                        Call SheathFront()
                        Call SheathTankBack()
                End Select


            Case "Spaghetti Strap"
                Select Case udtStyle.ULength
                    Case 1, 2
                        Select Case udtStyle.FDarts
                            Case 2 : Call DressOffShoulderArmscyePrincessFront()
                            Case Else : Call DressOffShoulderFront()
                        End Select
                        Select Case udtStyle.BDarts
                            Case 2 : Call DressHalterArmscyePrincessBack()
                            Case Else : Call DressHalterBack()
                        End Select


                    Case Else
                        Select Case udtStyle.FDarts
                            Case 2 : Call SheathOffShoulderArmscyePrincessFront()
                            Case Else : Call SheathOffShoulderFront()
                        End Select
                        Select Case udtStyle.BDarts
                            Case 2 : Call HalterSheathArmscyePrincessBack()
                            Case Else : Call HalterSheathBack()
                        End Select

                End Select
                ' The strap style is forced to 2 here as well and stays in udtStyle afterwards.
                udtStyle.StrapStyle = 2
                Call Straps(15, 25)

            Case "Raglan"
                Select Case udtStyle.ULength
                    Case 1, 2
                        Call DressRaglanFront()
                    Case Else
                        Call SheathRaglanFront()
                End Select

        End Select


        ' With ULength 0, the dart settings override LStyle. A positive FDarts or BDarts gives
        ' princess seam pieces on that side and plain slacks on the other, and LStyle chooses only
        ' when neither is positive. For example, FDarts 0 and BDarts 3 draft SlacksFront with
        ' PrincessSeamPantBack.
        Select Case udtStyle.ULength
            Case 0
                If udtStyle.FDarts > 0 Or udtStyle.BDarts > 0 Then
                    If udtStyle.FDarts > 0 And udtStyle.BDarts = 0 Then
                        Call PrincessSeamPantFront()
                        Call SlacksBack()
                    ElseIf udtStyle.FDarts = 0 And udtStyle.BDarts > 0 Then
                        Call SlacksFront()
                        Call PrincessSeamPantBack()
                    Else
                        ' Reached when neither single-sided test matched, which for non-negative
                        ' values means both sides have darts.
                        Call PrincessSeamPantFront()
                        Call PrincessSeamPantBack()
                    End If
                Else
                    Select Case udtStyleText.LStyle
                        Case "Chevron"
                            Call ChevronSlacksFront()
                            Call ChevronSlacksBack()
                        Case "Briefs"
                            Call BriefsFront()
                            Call BriefsBack()
                        ' Bike Pants drafts slacks front, then bike shorts front, then slacks
                        ' back. The ULength branch below drafts both slacks pieces before the bike
                        ' shorts front.
                        Case "Bike Pants"
                            Call SlacksFront()
                            Call BikeShortsFront()
                            Call SlacksBack()
                        Case "Booty Shorts"
                            Call BootyShortsFront()
                            Call BootyShortsBack()
                        Case Else
                            Call SlacksFront()
                            Call SlacksBack()
                    End Select
                End If

            ' For any other ULength the darts are ignored and LStyle alone chooses. Princess and
            ' Side Panel are recognised only here; under ULength 0 those names fall to plain
            ' slacks unless darts are set.
            Case Else
                Select Case udtStyleText.LStyle
                    Case "Princess"
                        Call PrincessSeamPantFront()
                        Call PrincessSeamPantBack()
                    Case "Chevron"
                        Call ChevronSlacksFront()
                        Call ChevronSlacksBack()
                    Case "Side Panel"
                        Call SidePanelSlacksFront()
                        Call SidePanelSlacksBack()
                    Case "Briefs"
                        Call BriefsFront()
                        Call BriefsBack()
                    Case "Bike Pants"
                        Call SlacksFront()
                        Call SlacksBack()
                        Call BikeShortsFront()
                    Case "Booty Shorts"
                        Call BootyShortsFront()
                        Call BootyShortsBack()
                    Case Else
                        Call SlacksFront()
                        Call SlacksBack()
                End Select

        End Select


        ' Same hem numbering as DrawActivewear, but 2 and 8 use the pant forms DrawPantHemBand and
        ' PantRibbingHem.
        Select Case udtStyle.HemlineTreatment
            Case 2
                Call DrawPantHemBand()
            Case 6
                Select Case udtStyle.GodetStyle
                    Case 1
                        Call TriangleGodet()
                    Case 2
                        Call SemiCircleGodet()
                    Case 3
                        Call CircularGodet()
                End Select
            Case 4
                Call CircularRuffles(udtSetting.RuffleWidth)
            Case 3
                Call StraightRuffles(udtSetting.RuffleWidth)
            Case 7
                Call HandkerchiefFlounce(udtSetting.RuffleWidth)
            Case 8
                Call PantRibbingHem()
        End Select
        If udtStyle.BClosure = 2 Then Call CenterBackGusset()
        ' The pant gusset does not depend on BClosure, so both gussets are drafted when both
        ' settings ask for them.
        If udtStyle.PantGusset = True Then Call PantGusset()

        ' With ShowSloper on, both overlays are drawn, the arm drop before the pants sloper front.
        If udtGlobal.ShowSloper = True Then
            Call GetSloperArmDrop()
            Call PantsSloperFront()
        End If

        gActiveCAD.ZoomAllTool()
        If udtGlobal.InterfaceStyle = 0 Or gbReleaseMode = False Then
            gActiveCAD.Visible = True
        End If
    End Sub
    ''' <summary>
    ''' Drafts trousers, shorts and underwear bottoms chosen by LStyle. It then adds a skort panel,
    ''' waistband, pant hem treatment, pant gusset and, for non-underwear styles, a pants sloper.
    ''' </summary>
    Friend Sub DrawPants()
        ' Body sides and indent are zeroed at the start; gdBodyWidth is not computed in this
        ' routine.
        giFBodySide = 0
        giBBodySide = 0
        gdCbIndent = 0
        gActiveCAD.Visible = False
        gActiveCAD.ClearDrawing()

        Select Case udtStyleText.LStyle
            Case "Classic"
                Call SlacksFront()
                Call SlacksBack()
            Case "Princess"
                Call PrincessSeamPantFront()
                Call PrincessSeamPantBack()
            Case "Chevron"
                Call ChevronSlacksFront()
                Call ChevronSlacksBack()
            ' Leggings, No Sideseam, Sweat Pants, Dojo Pants and No Ss Boyfriend each draft from a
            ' single routine with no separate back call.
            Case "Leggings" : Call NoSideseamTightsFront()
            Case "Side Panel"
                Call SidePanelSlacksFront()
                Call SidePanelSlacksBack()
            Case "No Sideseam"
                Call NoSideseamElasticSlacksFront()
            Case "Sweat Pants" : Call SweatPants()
            Case "Stretch Yoke"
                Call StretchYokePantFront()
                Call StretchYokePantBack()
            Case "Bike Pants"
                Call SlacksFront()
                Call SlacksBack()
                Call BikeShortsFront()
            Case "Booty Shorts"
                Call BootyShortsFront()
                Call BootyShortsBack()
            Case "Running Shorts"
                Call WrapShortsFront()
                Call WrapShortsBack()
            Case "Boxers"
                ' Boxers add a fly front after the shorts are drafted.
                Call BoxerShorts()
                Call FlyFront()
            Case "Dojo Pants" : Call DojoPants()
            Case "Boyfriend"
                Call BoyfriendSlacks()
                Call BoyfriendSlacksBack()
            Case "No Ss Boyfriend" : Call NoSideseamBoyfriendSlacks()
            Case "Briefs", "Hip Huggers", "Bikinis"
                ' The chosen cut is copied into PantyStyle before the panty routines run. LDarts
                ' then decides only between princess panties (1 or 2) and plain panties.
                udtStyleText.PantyStyle = udtStyleText.LStyle
                Select Case udtStyle.LDarts
                    Case 1, 2
                        Call PrincessPantiesFront()
                    Case Else
                        Call PantiesFront()
                End Select

            Case "Thong"
                Call ThongFront()
            Case "String Bikini"
                Call StringBikiniPanties()
                ' Unlike the corset tabs in DrawFoundation, no facing length, width or piece name
                ' is assigned before this GeneralFacing call, and both its flags are True.
                Call GeneralFacing(True, True)
            Case "Waist Brief"
                Call WaistHeightPanties()
            Case "Bloomers"
                Call Bloomers()
            Case "Tap Pants"
                Call TapPantsFront()
                Call TapPantsBack()


        End Select

        ' The skort panel is added after the main pieces for any LStyle whose SkortPanel flag is
        ' set, underwear styles included.
        If udtStyle.SkortPanel = True Then Call SkortFrontPanel()

        ' Waistband rules: Dojo Pants never gets one, and Running Shorts always gets PantWaistband
        ' whatever LWaist is. Stretch Yoke gets its yoke front. Every other style uses LWaist 2
        ' for PantWaistband and 4 for ribbing, and any other value adds none.
        Select Case udtStyleText.LStyle
            Case "Dojo Pants"

            Case "Running Shorts" : Call PantWaistband()
            Case "Stretch Yoke" : Call StretchYokeFront()
            Case Else
                Select Case udtStyle.LWaist
                    Case 2 : Call PantWaistband()
                    Case 4 : Call RibbingWaistband()


                End Select
        End Select
        ' Pant hem forms again: DrawPantHemBand for 2 and PantRibbingHem for 8, with the same
        ' godet, ruffle and flounce choices as the other routines.
        Select Case udtStyle.HemlineTreatment
            Case 2
                Call DrawPantHemBand()
            Case 6
                Select Case udtStyle.GodetStyle
                    Case 1 : Call TriangleGodet()
                    Case 2 : Call SemiCircleGodet()
                    Case 3 : Call CircularGodet()
                End Select
            Case 4
                Call CircularRuffles(udtSetting.RuffleWidth)
            Case 3
                Call StraightRuffles(udtSetting.RuffleWidth)
            Case 7
                Call HandkerchiefFlounce(udtSetting.RuffleWidth)
            Case 8
                Call PantRibbingHem()

        End Select

        If udtStyle.PantGusset = True Then Call PantGusset()

        ' No pants sloper is overlaid for the underwear styles listed here, even with ShowSloper
        ' on; every other LStyle, unlisted ones included, gets it.
        Select Case udtStyleText.LStyle
            Case "Boxers", "Briefs", "Hip Huggers", "Bikinis", "Thong", "String Bikini", "Waist Brief", "Bloomers"
            Case Else
                If udtGlobal.ShowSloper = True Then Call PantsSloperFront()

        End Select

        gActiveCAD.ZoomAllTool()
        If udtGlobal.InterfaceStyle = 0 Or gbReleaseMode = False Then
            gActiveCAD.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Drafts a skirt chosen by LStyle, then a waistband, a skirt hem treatment and an optional
    ''' skirt sloper. Body sides and indent are zeroed first, and gdBodyWidth is not computed.
    ''' </summary>
    Friend Sub DrawSkirt()
        giFBodySide = 0
        giBBodySide = 0

        gdCbIndent = 0
        gActiveCAD.Visible = False
        gActiveCAD.ClearDrawing()
        Select Case udtStyleText.LStyle
            Case "Classic"
                ' The hem sweep's Flared (2) flares it, as DrawActivewear and DrawLeotard flare their Classic.
                If udtStyle.HemlineSweep = 2 Then
                    Call FlaredSkirtFront()
                    Call FlaredSkirtBack()
                Else
                    Call StraightSkirtFront()
                    Call StraightSkirtBack()
                End If
            ' Flared always drafts the flared pair, whatever HemlineSweep holds.
            Case "Flared"
                Call FlaredSkirtFront()
                Call FlaredSkirtBack()
            Case "Circle"
                Call CircleSkirt()
            Case "Handkerchief"
                Call HandkerchiefSkirt()
            Case "Scarf Hem"
                Call ScarfHemSkirtFront()
                Call ScarfHemSkirtBack()

            Case "Sarong"
                Call SarongSkirtFront()

            Case "Slash Waist"
                Call SlashWaistSkirt()
            Case "Side Panel"
                Call SidePanelSkirtFront()
                Call SidePanelSkirtBack()
            Case "Stretch Yoke"
                Call StretchYokeSkirtFront()
                Call StretchYokeSkirtBack()
            Case "One Seam"
                Call OneSeamSkirtFront()
            ' Cabana pairs its own front with the straight skirt back.
            Case "Cabana"
                Call CabanaSkirtFront()
                Call StraightSkirtBack()


        End Select
        ' Circle, Handkerchief and Slash Waist get PantWaistband for LWaist 1, 2 or 3 and ribbing
        ' for 4. Other styles get a waistband only for 2 and ribbing for 4. So LWaist 1 adds a
        ' waistband to a Circle skirt but not to a Classic one.
        Select Case udtStyleText.LStyle
            Case "Stretch Yoke"
                Call StretchYokeFront()
            Case "Circle", "Handkerchief", "Slash Waist"
                Select Case udtStyle.LWaist
                    Case 1, 2, 3 : Call PantWaistband()
                    Case 4 : Call RibbingWaistband()
                End Select
            Case Else
                Select Case udtStyle.LWaist
                    Case 2 : Call PantWaistband()
                    Case 4 : Call RibbingWaistband()
                End Select
        End Select


        ' Skirt hem forms, HemBand for 2 and RibbingHem for 8, matching DrawActivewear rather than
        ' the pant routines.
        Select Case udtStyle.HemlineTreatment
            Case 2
                Call HemBand()
            Case 6
                Select Case udtStyle.GodetStyle
                    Case 1
                        Call TriangleGodet()
                    Case 2
                        Call SemiCircleGodet()
                    Case 3
                        Call CircularGodet()
                End Select
            Case 4
                Call CircularRuffles(udtSetting.RuffleWidth)
            Case 3
                Call StraightRuffles(udtSetting.RuffleWidth)
            Case 7
                Call HandkerchiefFlounce(udtSetting.RuffleWidth)
            Case 8
                Call RibbingHem()

        End Select

        ' With ShowSloper on, a skirt sloper front is overlaid; no arm drop is computed.
        If udtGlobal.ShowSloper = True Then Call SkirtSloperFront()

        gActiveCAD.ZoomAllTool()
        If udtGlobal.InterfaceStyle = 0 Or gbReleaseMode = False Then
            gActiveCAD.Visible = True
        End If
    End Sub
    ''' <summary>
    ''' Drafts swimwear: a Maillot, Bikini or Tankini top chosen by BodiceStyle, Maillot panties, an
    ''' optional skirt, and for Bikini and Tankini a bottom chosen by PantyStyle. Strap style,
    ''' indent and component flag are all set inside this routine.
    ''' </summary>
    Friend Sub DrawSwimwear()
        gActiveCAD.Visible = False
        gdBodyWidth = (udtMeas.ChestCir + udtSetting.ChestEase) / 2
        ' Strap style is forced to 1 before any bodice is drafted. No swimwear branch changes it,
        ' so every Straps call in this routine runs with StrapStyle 1, Spaghetti Strap included.
        udtStyle.StrapStyle = 1
        gdCbIndent = GetCbIndent()
        gActiveCAD.ClearDrawing()
        Select Case udtStyleText.UStyle
            Case "Maillot"
                Select Case udtStyleText.BodiceStyle
                    Case "Tank"
                        ' In every swimwear bodice, both front and back are chosen from FDarts,
                        ' with 1 giving the princess variant; BDarts is not read anywhere in this
                        ' routine.
                        Select Case udtStyle.ULength
                            Case 1, 2
                                Select Case udtStyle.FDarts
                                    Case 1 : Call DressArmscyePrincessFront()
                                    Case Else : Call DressFront()
                                End Select
                                Select Case udtStyle.FDarts
                                    Case 1 : Call DressArmscyePrincessBack()
                                    Case Else : Call DressBack()
                                End Select
                            Case Else
                                Select Case udtStyle.FDarts
                                    Case 1 : Call SheathArmscyePrincessFront()
                                    Case Else : Call SheathFront()
                                End Select
                                Select Case udtStyle.FDarts
                                    Case 1 : Call SheathArmscyePrincessBack()
                                    Case Else : Call SheathBack()
                                End Select


                        End Select
                    Case "Bandeau"
                        Select Case udtStyle.ULength
                            Case 1, 2
                                Select Case udtStyle.FDarts
                                    Case 1 : Call DressBandeauShoulderPrincessFront()
                                    Case Else : Call DressBandeauFront()
                                End Select
                                Select Case udtStyle.FDarts
                                    Case 1 : Call DressBandeauShoulderPrincessBack()
                                    Case Else : Call DressBandeauBack()
                                End Select

                            Case Else
                                Select Case udtStyle.FDarts
                                    Case 1 : Call SheathBandeauShoulderPrincessFront()
                                    Case Else : Call SheathBandeauFront()
                                End Select
                                Select Case udtStyle.FDarts
                                    Case 1 : Call SheathBandeauShoulderPrincessBack()
                                    Case Else : Call SheathBandeauBack()
                                End Select

                        End Select

                        ' Bandeau maillots get straps, which the Bandeau bodice in the activewear
                        ' routines does not.
                        Call Straps(15, 25)
                    Case "Halter"
                        Select Case udtStyle.ULength
                            Case 1, 2
                                Select Case udtStyle.FDarts
                                    Case 1 : Call DressHalterArmscyePrincessFront()
                                    Case Else : Call DressHalterFront()
                                End Select
                                Select Case udtStyle.FDarts
                                    Case 1 : Call DressHalterArmscyePrincessBack()
                                    Case Else : Call DressHalterBack()
                                End Select

                            Case Else
                                Select Case udtStyle.FDarts
                                    Case 1 : Call HalterSheathArmscyePrincessFront()
                                    Case Else : Call HalterSheathFront()
                                End Select
                                Select Case udtStyle.FDarts
                                    Case 1 : Call HalterSheathArmscyePrincessBack()
                                    Case Else : Call HalterSheathBack()
                                End Select

                        End Select

                        ' HalterTie follows the halter pieces of either length family, as in the
                        ' other routines.
                        Call HalterTie()
                    ' Plunge, Cut Out and Inset Bra Top are each a single front routine with no
                    ' back call.
                    Case "Plunge" : Call MaillotPlungeFront()
                    Case "Cut Out" : Call MaillotCutOutFront()
                    Case "Inset Bra Top" : Call MaillotInsetBraFront()
                    Case "One Shoulder"
                        Select Case udtStyle.ULength
                            Case 1, 2
                                Call DressOneShoulderFront()
                                Call DressOneShoulderBack()
                            Case Else
                                Call SheathOneShoulderFront()
                                Call SheathOneShoulderBack()
                        End Select

                    Case "Ballerina"
                        Select Case udtStyle.ULength
                            Case 1, 2
                                Call DressBallerinaFront()
                            Case Else
                                Call SheathBallerinaFront()
                        End Select
                    Case "Spaghetti Strap"
                        Select Case udtStyle.ULength
                            Case 1, 2
                                Select Case udtStyle.FDarts
                                    Case 1 : Call DressOffShoulderArmscyePrincessFront()
                                    Case Else : Call DressOffShoulderFront()
                                End Select
                                Select Case udtStyle.FDarts
                                    Case 1 : Call DressHalterArmscyePrincessBack()
                                    Case Else : Call DressHalterBack()
                                End Select
                            Case Else
                                Select Case udtStyle.FDarts
                                    Case 1 : Call SheathOffShoulderArmscyePrincessFront()
                                    Case Else : Call SheathOffShoulderFront()
                                End Select
                                Select Case udtStyle.FDarts
                                    Case 1 : Call HalterSheathArmscyePrincessBack()
                                    Case Else : Call HalterSheathBack()
                                End Select

                        End Select
                        Call Straps(15, 25)
                End Select
                ' Maillot panties are drafted only for ULength 1 or 2. For princess panties the
                ' component flag is set to 5, then set to 1 afterwards rather than restored from a
                ' saved value as in DrawLeotard.
                If udtStyle.ULength = 2 Or udtStyle.ULength = 1 Then
                    Select Case udtStyle.LDarts
                        Case 1, 2
                            giComponentFlag = 5
                            Call PrincessPantiesFront()
                            giComponentFlag = 1
                        Case Else
                            Call PantiesFront()

                    End Select
                End If

            ' Bikini tops always use the Dress family; ULength is not consulted for any Bikini
            ' bodice.
            Case "Bikini"
                Select Case udtStyleText.BodiceStyle
                    Case "Tank"
                        Select Case udtStyle.FDarts
                            Case 1 : Call DressArmscyePrincessFront()
                            Case Else : Call DressFront()
                        End Select
                        Select Case udtStyle.FDarts
                            Case 1 : Call DressArmscyePrincessBack()
                            Case Else : Call DressBack()
                        End Select
                    Case "Bandeau"
                        Select Case udtStyle.FDarts
                            Case 1 : Call DressBandeauShoulderPrincessFront()
                            Case Else : Call DressBandeauFront()
                        End Select
                        Select Case udtStyle.FDarts
                            Case 1 : Call DressBandeauShoulderPrincessBack()
                            Case Else : Call DressBandeauBack()
                        End Select
                    Case "Halter"
                        Select Case udtStyle.FDarts
                            Case 1 : Call DressHalterArmscyePrincessFront()
                            Case Else : Call DressHalterFront()
                        End Select
                        Select Case udtStyle.FDarts
                            Case 1 : Call DressHalterArmscyePrincessBack()
                            Case Else : Call DressHalterBack()
                        End Select
                        Call HalterTie()
                    Case "One Shoulder" : Call DressOneShoulderFront() : Call DressOneShoulderBack()
                    Case "Spaghetti Strap"
                        Select Case udtStyle.FDarts
                            Case 1 : Call DressOffShoulderArmscyePrincessFront()
                            Case Else : Call DressOffShoulderFront()
                        End Select
                        Select Case udtStyle.FDarts
                            Case 1 : Call DressHalterArmscyePrincessBack()
                            Case Else : Call DressHalterBack()
                        End Select
                        Call Straps(15, 25)
                    ' Seamless, String, Horizontal Band and Gathered Band each draft one top
                    ' routine; Seamless and String reuse the routines DrawFoundation calls for
                    ' Seamless Bra and Decollete.
                    Case "Seamless" : Call SeamlessBra()
                    Case "String"
                        Call StringBikini()
                    Case "Horizontal Band" : Call HorizontalBraTop()
                    Case "Gathered Band" : Call GatheredBraTop()

                End Select

            ' Tankini repeats the Maillot bodice dispatch without Plunge and Cut Out, and without
            ' straps for Bandeau. Its bottom is drafted with the Bikini ones further down rather
            ' than by the ULength test used for Maillot.
            Case "Tankini"
                Select Case udtStyleText.BodiceStyle
                    Case "Tank"
                        Select Case udtStyle.ULength
                            Case 1, 2
                                Select Case udtStyle.FDarts
                                    Case 1 : Call DressArmscyePrincessFront()
                                    Case Else : Call DressFront()
                                End Select

                                Select Case udtStyle.FDarts
                                    Case 1 : Call DressArmscyePrincessBack()
                                    Case Else : Call DressBack()
                                End Select
                            Case Else
                                Select Case udtStyle.FDarts
                                    Case 1 : Call SheathArmscyePrincessFront()
                                    Case Else : Call SheathFront()
                                End Select

                                Select Case udtStyle.FDarts
                                    Case 1 : Call SheathArmscyePrincessBack()
                                    Case Else : Call SheathBack()
                                End Select

                        End Select
                    Case "Bandeau"
                        Select Case udtStyle.ULength
                            Case 1, 2
                                Select Case udtStyle.FDarts
                                    Case 1 : Call DressBandeauShoulderPrincessFront()
                                    Case Else : Call DressBandeauFront()
                                End Select

                                Select Case udtStyle.FDarts
                                    Case 1 : Call DressBandeauShoulderPrincessBack()
                                    Case Else : Call DressBandeauBack
                                End Select
                            Case Else
                                Select Case udtStyle.FDarts
                                    Case 1 : Call SheathBandeauShoulderPrincessFront()
                                    Case Else : Call SheathBandeauFront()
                                End Select

                                Select Case udtStyle.FDarts
                                    Case 1 : Call SheathBandeauShoulderPrincessBack()
                                    Case Else : Call SheathBandeauBack()
                                End Select

                        End Select
                    Case "Halter"
                        Select Case udtStyle.ULength
                            Case 1, 2
                                Select Case udtStyle.FDarts
                                    Case 1 : Call DressHalterArmscyePrincessFront()
                                    Case Else : Call DressHalterFront()
                                End Select

                                Select Case udtStyle.FDarts
                                    Case 1 : Call DressHalterArmscyePrincessBack()
                                    Case Else : Call DressHalterBack()
                                End Select
                            Case Else
                                Select Case udtStyle.FDarts
                                    Case 1 : Call HalterSheathArmscyePrincessFront()
                                    Case Else : Call HalterSheathFront()
                                End Select

                                Select Case udtStyle.FDarts
                                    Case 1 : Call HalterSheathArmscyePrincessBack()
                                    Case Else : Call HalterSheathBack()
                                End Select

                        End Select
                        Call HalterTie()
                    Case "Inset Bra Top" : Call MaillotInsetBraFront()
                    Case "One Shoulder"
                        Select Case udtStyle.ULength
                            Case 1, 2
                                Call DressOneShoulderFront()
                                Call DressOneShoulderBack()
                            Case Else
                                Call SheathOneShoulderFront()
                                Call SheathOneShoulderBack()
                        End Select

                    Case "Ballerina"
                        Select Case udtStyle.ULength
                            Case 1, 2
                                Call DressBallerinaFront()
                            Case Else
                                Call SheathBallerinaFront()
                        End Select
                    Case "Spaghetti Strap"
                        Select Case udtStyle.ULength
                            Case 1, 2
                                Select Case udtStyle.FDarts
                                    Case 1 : Call DressOffShoulderArmscyePrincessFront()
                                    Case Else : Call DressOffShoulderFront()
                                End Select

                                Select Case udtStyle.FDarts
                                    Case 1 : Call DressHalterArmscyePrincessBack()
                                    Case Else : Call DressHalterBack()
                                End Select
                            Case Else
                                Select Case udtStyle.FDarts
                                    Case 1 : Call SheathOffShoulderArmscyePrincessFront()
                                    Case Else : Call SheathOffShoulderFront()
                                End Select

                                Select Case udtStyle.FDarts
                                    Case 1 : Call HalterSheathArmscyePrincessBack()
                                    Case Else : Call HalterSheathBack()
                                End Select
                        End Select
                        Call Straps(15, 25)
                End Select
        End Select


        ' Component flag 5 stays in force for the skirt and for any Bikini or Tankini bottom
        ' below, and is set to 1 only after both.
        giComponentFlag = 5
        ' Swimwear skirts are always straight, because Classic and Gored ignore HemlineSweep here.
        ' This step runs for every UStyle, Bikini included, and an unlisted LStyle adds nothing.
        Select Case udtStyleText.LStyle
            Case "Classic"
                Call StraightSkirtFront()
                Call StraightSkirtBack()
            Case "Gored"
                Call StraightGoredSkirtFront()
                Call StraightGoredSkirtBack()
            Case "Gathered" : Call StraightGatheredSkirt()
            Case "Flounced" : Call CircleSkirt()
            Case "Handkerchief" : Call HandkerchiefSkirt()
            Case "Scarf Hem" : Call ScarfHemSkirtFront() : Call ScarfHemSkirtBack()
            Case "Slash Waist" : Call SlashWaistSkirt()
        End Select

        ' Bikini and Tankini bottoms follow PantyStyle. Thong drafts a thong, Shorty drafts a
        ' briefs front and back, String Bikini drafts string panties, and anything else drafts
        ' panties chosen by LDarts. A Maillot's bottom was already drafted in its own branch.
        If udtStyleText.UStyle = "Bikini" Or udtStyleText.UStyle = "Tankini" Then
            Select Case udtStyleText.PantyStyle
                Case "Thong"
                    Call ThongFront()
                Case "Shorty"
                    Call BriefsFront()
                    Call BriefsBack()
                Case "String Bikini"
                    ' No facing follows the string bikini panties here, unlike the String Bikini
                    ' style in DrawPants.
                    Call StringBikiniPanties()


                Case Else
                    Select Case udtStyle.LDarts
                        Case 1, 2
                            Call PrincessPantiesFront()
                        Case Else
                            Call PantiesFront()
                    End Select
            End Select

        End If



        ' The component flag ends at 1 whatever its value was on entry.
        giComponentFlag = 1

        ' With ShowSloper on, the leotard sloper front is overlaid, as in DrawLeotard.
        If udtGlobal.ShowSloper = True Then Call SloperLeotardFront()


        gActiveCAD.ZoomAllTool()
        If udtGlobal.InterfaceStyle = 0 Or gbReleaseMode = False Then
            gActiveCAD.Visible = True
        End If
    End Sub


End Module
