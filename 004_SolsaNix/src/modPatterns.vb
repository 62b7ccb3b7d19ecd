''' <summary>
''' Sends the current style selections in udtStyle and udtStyleText to the routines that draw each
''' pattern piece on gActiveCAD. Pieces are added to the canvas in the order they are called.
''' Globals such as gdBodyWidth, gdCbIndent, giComponentFlag and the body-side indices are set here
''' before the piece calls, and they keep their values after a routine ends.
''' </summary>
Friend Module modPatterns
    ''' <summary>
    ''' Draws the fitting shells for the upper style chosen in udtStyleText.UStyle. An unlisted
    ''' style leaves the canvas empty.
    ''' </summary>
    Friend Sub DrawSlopers()

        ' Both body-side indices are reset so that a value from a previous draw does not reach
        ' these pieces.
        giFBodySide = 0
        giBBodySide = 0

        ' The canvas is hidden while the pieces are drawn. It is shown again only when
        ' InterfaceStyle is 0 or outside release mode; otherwise this routine leaves it hidden.
        gActiveCAD.Visible = False
        gActiveCAD.ClearDrawing()
        ' Half of the eased chest, set before any piece call. For example, ChestCir 36 with
        ' ChestEase 2 gives 19.
        gdBodyWidth = (udtMeas.ChestCir + udtSetting.ChestEase) / 2
        gdCbIndent = 0
        Select Case udtStyleText.UStyle
            Case "Fitting Bra"
                Call UnderwireBraBase()
            Case "Fitting Leotard"
                ' The leotard shell uses centre-back indent 1 and the top uses 0. The reset after
                ' the Select stops the 1 from reaching a later draw.
                gdCbIndent = 1
                Call SheathFront()
                Call SheathBack()
                Call FittedSleeve()
                ' A Dim inside a Case block is scoped to that block, so each branch declares its
                ' own pt.
                Dim pt As Point2d
                pt.X = 15 : pt.Y = -5
                ' SeparatePieces runs last in the branch, after every piece of the style has been
                ' drawn.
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
                ' The waistband is drawn only when LWaist is 2 and WaistFit is not 3. And does not
                ' short-circuit, so both sides are always evaluated.
                If udtStyle.LWaist = 2 And udtStyle.WaistFit <> 3 Then
                    Call PantWaistband()
                End If
        End Select

        gdCbIndent = 0

        ' Zooms to fit all pieces before the canvas can become visible.
        gActiveCAD.ZoomAllTool()
        If udtGlobal.InterfaceStyle = 0 Or gbReleaseMode = False Then
            gActiveCAD.Visible = True
        End If

    End Sub
    ''' <summary>
    ''' Draws bras, shapers, teddies and corsets for udtStyleText.UStyle.
    ''' </summary>
    Friend Sub DrawFoundation()
        gdBodyWidth = (modStructures.udtMeas.ChestCir + modStructures.udtSetting.ChestEase) / 2
        gActiveCAD.Visible = False
        gActiveCAD.ClearDrawing()
        Select Case udtStyleText.UStyle
            Case "No Bra"
                ' "No Bra" draws the vertical sloper only outside release mode. In release mode
                ' the canvas stays empty.
                If gbReleaseMode = False Then VerticalBraSloper()
            Case "Underwire Bra"
                Call UnderwireBraBase()
            Case "Unwired Bra"
                Call UnderwireBraBase()
            Case "Full Coverage Bra"
                Call FullCoverageBra()
            Case "Longline Bra"
                Call LonglineBra()
            Case "Seamless Bra"
                Call SeamlessBra()
            Case "Decollete"
                Call StringBikini()
            Case "Pasties"
                Call PastiesFront()
            Case "Body Shaper"
                ' Body Shaper draws with centre-back indent 1, and the reset after the Select
                ' returns it to 0. A Styleline other than 1 or 2 draws no piece.
                gdCbIndent = 1
                Select Case udtStyle.Styleline
                    Case 1
                        Call BodyShaperStraightFront()
                    Case 2
                        Call BodyShaperVFront()
                End Select
            Case "Teddy"

                ' A Styleline outside 1 to 3 draws no teddy.
                Select Case udtStyle.Styleline
                    Case 1
                        Call TeddyStraightFront()
                    Case 2
                        Call TeddyVFront()
                    Case 3
                        Call TeddyBraTopFront()
                End Select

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
                ' The facing size and piece name are set ahead of GeneralFacing, which draws the
                ' Corset Tab. The tab is 1.5 by 2 here and 2.5 by 3 for Corset Stay 1.
                gdFacingLength = 1.5
                gdFacingWidth = 2

                gsPieceName = "Corset Tab"
                Call GeneralFacing(False, False)
                Dim pt As Point2d
                pt.X = 3 : pt.Y = 3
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

            Case "Bustier"
                Call PanelCorsetFront()


            Case "Corset Stay 1"
                Call RenaissanceStay()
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

        gdCbIndent = 0

        gActiveCAD.ZoomAllTool()
        If udtGlobal.InterfaceStyle = 0 Or gbReleaseMode = False Then
            gActiveCAD.Visible = True
        End If
    End Sub
    ''' <summary>
    ''' Draws activewear tops, with an optional skirt, hem treatment and gusset. Bodysuit and
    ''' Leotard are handed off to their own routines.
    ''' </summary>
    Friend Sub DrawActivewear()
        Select Case udtStyleText.UStyle
            ' Bodysuit and Leotard have their own routines, which hide, clear, zoom and show the
            ' canvas themselves. Exit Sub stops this routine from clearing and redrawing over
            ' their pieces.
            Case "Bodysuit" : Call DrawBodysuit()
                Exit Sub
            Case "Leotard" : Call DrawLeotard()
                Exit Sub
        End Select

        gActiveCAD.Visible = False

        gdBodyWidth = (udtMeas.ChestCir + udtSetting.ChestEase) / 2
        gdCbIndent = 0
        gActiveCAD.ClearDrawing()
        Select Case udtStyleText.UStyle
            ' These three upper styles share one dispatch. BodiceStyle picks the neckline family,
            ' ULength picks Dress or Sheath, and FDarts and BDarts pick the dart variant.
            Case "Classic", "Tee Shirt", "Scarf Wrap"
                Select Case udtStyleText.BodiceStyle
                    Case "Classic"
                        Select Case udtStyle.ULength
                            Case 1, 2
                                ' FDarts 1 to 3 pick the shoulder, armscye or neckline princess
                                ' front. BDarts adds 4 for a princess panel back. Any other value
                                ' gives the plain piece.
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

                        ' The halter tie is drawn for every length.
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

                    Case "Spaghetti Strap"
                        Select Case udtStyle.ULength
                            Case 1, 2
                                Select Case udtStyle.FDarts
                                    Case 2 : Call DressOffShoulderArmscyePrincessFront()
                                    Case Else : Call DressOffShoulderFront()
                                End Select
                                Select Case udtStyle.BDarts
                                    Case 1 : Call DressHalterArmscyePrincessBack()
                                    Case Else : Call DressHalterBack()
                                End Select
                            Case Else
                                Select Case udtStyle.FDarts
                                    Case 2 : Call SheathOffShoulderArmscyePrincessFront()
                                    Case Else : Call SheathOffShoulderFront()
                                End Select
                                Select Case udtStyle.BDarts
                                    Case 1 : Call HalterSheathArmscyePrincessBack()
                                    Case Else : Call HalterSheathBack()
                                End Select


                        End Select
                        ' Writes StrapStyle 2 into the stored style before Straps is called; the
                        ' value stays in udtStyle after the draw.
                        udtStyle.StrapStyle = 2
                        Call Straps(15, 25)

                    Case "Raglan"
                        Select Case udtStyle.ULength
                            Case 1, 2
                                Call DressRaglanFront()
                            Case Else
                                Call SheathRaglanFront()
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

                End Select
            Case "Sweatshirt"
                Call SheathFront()
                Call SheathBack()
                Call RibbingHem()

            ' Tank as an upper style draws the same pieces as the Tank bodice under the shared
            ' styles.
            Case "Tank"
                Select Case udtStyle.ULength
                    Case 1, 2
                        Call DressFront()
                        Call DressTankBack()
                    Case Else
                        Call SheathFront()
                        Call SheathTankBack()
                End Select
            Case "Bike Shirt"
                Call BikeShirtFront()
            Case "Yoga Top"
                Call YogaShirtFront()
            Case "Sport Bra"
                Call SportBraFront()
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

        ' A skirt is added only for ULength 1 or 2. These are the same values that pick the Dress
        ' bodices above; other lengths get Sheath bodices and no skirt, so the two checks must
        ' agree.
        Select Case udtStyle.ULength
            Case 1, 2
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
        End Select
        ' The hem treatment is added after the skirt. GodetStyle is read only for treatment 6, and
        ' values outside 1 to 3 add no godet. Unlisted treatments add nothing.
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

        ' BClosure 2 adds a centre-back gusset.
        If udtStyle.BClosure = 2 Then Call CenterBackGusset()

        If udtGlobal.ShowSloper = True Then
            ' Only the arm-drop sloper is drawn here; DrawLeotard draws SloperLeotardFront
            ' instead.
            Call GetSloperArmDrop()
        End If

        gActiveCAD.ZoomAllTool()
        If udtGlobal.InterfaceStyle = 0 Or gbReleaseMode = False Then
            gActiveCAD.Visible = True
        End If
    End Sub
    ''' <summary>
    ''' Draws a leotard. gdCbIndent comes from GetCbIndent, a skirt from LStyle is added whatever
    ''' the length, and panties are added for ULength 1 or 2.
    ''' </summary>
    Friend Sub DrawLeotard()
        gActiveCAD.Visible = False

        gdBodyWidth = (udtMeas.ChestCir + udtSetting.ChestEase) / 2
        ' gdCbIndent is not reset at the end of this routine, so the GetCbIndent value stays set
        ' after the draw.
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
            Case "Halter"
                Select Case udtStyle.ULength
                    Case 1, 2
                        Select Case udtStyle.FDarts
                            Case 1 : Call DressHalterArmscyePrincessFront()
                            Case Else : Call DressHalterFront()
                        End Select

                        Select Case udtStyle.BDarts
                            Case 1 : Call DressHalterArmscyePrincessBack()
                            Case Else : Call DressHalterBack()
                        End Select

                    Case Else
                        Select Case udtStyle.FDarts
                            Case 1 : Call HalterSheathArmscyePrincessFront()
                            Case Else : Call HalterSheathFront()
                        End Select

                        Select Case udtStyle.BDarts
                            Case 1 : Call HalterSheathArmscyePrincessBack()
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

        ' Panties are added only for ULength 1 or 2. LDarts 1 or 2 gives princess panties.
        If udtStyle.ULength = 1 Or udtStyle.ULength = 2 Then
            Select Case udtStyle.LDarts
                Case 1, 2
                    ' giComponentFlag is 5 only for the princess panties and is then restored from
                    ' giTempComponentFlag. The two save-and-restore pairs in this routine never
                    ' overlap, so one shared temp variable is enough.
                    giTempComponentFlag = giComponentFlag
                    giComponentFlag = 5
                    Call PrincessPantiesFront()
                    giComponentFlag = giTempComponentFlag

                Case Else
                    Call PantiesFront()

            End Select
        End If

        giTempComponentFlag = giComponentFlag
        giComponentFlag = 5
        ' The skirt does not depend on ULength. An LStyle outside this list draws no skirt.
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

        ' The centre-back gusset is drawn before the flag is restored, so it is drawn with
        ' giComponentFlag 5, like the skirt.
        If udtStyle.BClosure = 2 Then Call CenterBackGusset()
        giComponentFlag = giTempComponentFlag

        If udtGlobal.ShowSloper = True Then
            Call SloperLeotardFront()
        End If

        gActiveCAD.ZoomAllTool()
        If udtGlobal.InterfaceStyle = 0 Or gbReleaseMode = False Then
            gActiveCAD.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Draws a bodysuit: a bodice as in DrawLeotard, with pant legs instead of a skirt.
    ''' </summary>
    Friend Sub DrawBodysuit()
        gActiveCAD.Visible = False

        gdBodyWidth = (udtMeas.ChestCir + udtSetting.ChestEase) / 2
        gActiveCAD.ClearDrawing()
        ' gdCbIndent comes from GetCbIndent and is left set after the draw.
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


        Select Case udtStyle.ULength
            ' With ULength 0, the dart settings decide princess seams instead of LStyle. Front and
            ' back are chosen separately, so one side can be princess-seamed while the other is
            ' plain. LStyle is read only when neither dart value is above 0.
            Case 0
                If udtStyle.FDarts > 0 Or udtStyle.BDarts > 0 Then
                    If udtStyle.FDarts > 0 And udtStyle.BDarts = 0 Then
                        Call PrincessSeamPantFront()
                        Call SlacksBack()
                    ElseIf udtStyle.FDarts = 0 And udtStyle.BDarts > 0 Then
                        Call SlacksFront()
                        Call PrincessSeamPantBack()
                    Else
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

            ' For every other length the pant cut comes from LStyle alone, and the dart values are
            ' not read.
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


        ' The hem band and the ribbing use the pant routines here because the lower piece is a
        ' pant. DrawActivewear and DrawSkirt use HemBand and RibbingHem instead.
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
        ' The pant gusset is drawn after the centre-back gusset whenever PantGusset is set.
        If udtStyle.PantGusset = True Then Call PantGusset()

        If udtGlobal.ShowSloper = True Then
            ' Draws the arm-drop sloper and the pants sloper, one after the other.
            Call GetSloperArmDrop()
            Call PantsSloperFront()
        End If

        gActiveCAD.ZoomAllTool()
        If udtGlobal.InterfaceStyle = 0 Or gbReleaseMode = False Then
            gActiveCAD.Visible = True
        End If
    End Sub
    ''' <summary>
    ''' Draws the pant or panty cut for udtStyleText.LStyle, then any skort panel, waistband, hem
    ''' treatment and gusset.
    ''' </summary>
    Friend Sub DrawPants()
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
                Call BoxerShorts()
                Call FlyFront()
            Case "Dojo Pants" : Call DojoPants()
            Case "Boyfriend"
                Call BoyfriendSlacks()
                Call BoyfriendSlacksBack()
            Case "No Ss Boyfriend" : Call NoSideseamBoyfriendSlacks()
            Case "Briefs", "Hip Huggers", "Bikinis"
                ' Copies the lower style into PantyStyle before the panty calls. The copy stays in
                ' udtStyleText after the draw.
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
                Call GeneralFacing(True, True)
            Case "Waist Brief"
                Call WaistHeightPanties()
            Case "Bloomers"
                Call Bloomers()
            Case "Tap Pants"
                Call TapPantsFront()
                Call TapPantsBack()


        End Select

        ' The skort panel is added on top of whichever cut was drawn.
        If udtStyle.SkortPanel = True Then Call SkortFrontPanel()

        ' Dojo Pants get no waistband piece. Running Shorts and Stretch Yoke always get theirs,
        ' whatever LWaist holds. Every other cut adds a waistband only for LWaist 2, or ribbing
        ' for 4.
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

        ' Underwear cuts get no pants sloper even when ShowSloper is on.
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
    ''' Draws the skirt cut for udtStyleText.LStyle, then any waistband, hem treatment and skirt
    ''' sloper.
    ''' </summary>
    Friend Sub DrawSkirt()
        giFBodySide = 0
        giBBodySide = 0

        gdCbIndent = 0
        gActiveCAD.Visible = False
        gActiveCAD.ClearDrawing()
        Select Case udtStyleText.LStyle
            Case "Classic"
                Call StraightSkirtFront()
                Call StraightSkirtBack()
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
            Case "Cabana"
                Call CabanaSkirtFront()
                ' Cabana pairs its own front with the plain straight skirt back.
                Call StraightSkirtBack()


        End Select
        Select Case udtStyleText.LStyle
            Case "Stretch Yoke"
                Call StretchYokeFront()
            ' These three cuts get a waistband for LWaist 1, 2 or 3, while all other cuts get one
            ' only for 2. Both groups get ribbing for 4.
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

        If udtGlobal.ShowSloper = True Then Call SkirtSloperFront()

        gActiveCAD.ZoomAllTool()
        If udtGlobal.InterfaceStyle = 0 Or gbReleaseMode = False Then
            gActiveCAD.Visible = True
        End If
    End Sub
    ''' <summary>
    ''' Draws swimwear: a Maillot, Bikini or Tankini top, then any skirt and bikini panties, and a
    ''' leotard sloper when asked.
    ''' </summary>
    Friend Sub DrawSwimwear()
        gActiveCAD.Visible = False
        gdBodyWidth = (udtMeas.ChestCir + udtSetting.ChestEase) / 2
        ' Writes StrapStyle 1 into the stored style before any Straps call below, replacing
        ' whatever strap style was chosen earlier. The value stays in udtStyle after the draw.
        udtStyle.StrapStyle = 1
        ' gdCbIndent comes from GetCbIndent and is left set after the draw.
        gdCbIndent = GetCbIndent()
        gActiveCAD.ClearDrawing()
        Select Case udtStyleText.UStyle
            Case "Maillot"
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

                        Call HalterTie()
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
                ' Only Maillot takes its panties from this ULength check. Bikini and Tankini take
                ' theirs from PantyStyle further down.
                If udtStyle.ULength = 2 Or udtStyle.ULength = 1 Then
                    Select Case udtStyle.LDarts
                        Case 1, 2
                            ' The Maillot princess panties are drawn with flag 5, and the flag is
                            ' then set to 1 rather than restored.
                            giComponentFlag = 5
                            Call PrincessPantiesFront()
                            giComponentFlag = 1
                        Case Else
                            Call PantiesFront()

                    End Select
                End If

            ' Bikini bodices ignore ULength and always use the Dress pieces.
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
                    Case "Seamless" : Call SeamlessBra()
                    Case "String"
                        Call StringBikini()
                    Case "Horizontal Band" : Call HorizontalBraTop()
                    Case "Gathered Band" : Call GatheredBraTop()

                End Select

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


        ' The skirt and the bikini or tankini panties are drawn with giComponentFlag 5. Afterwards
        ' the flag is set to 1, not to its earlier value, so it is always 1 when this routine
        ' ends.
        giComponentFlag = 5
        ' The skirt follows LStyle for all three upper styles. A Gored swimwear skirt is always
        ' the straight version, because HemlineSweep is not read here.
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

        ' Bikini and Tankini panties follow PantyStyle. Any value other than Thong, Shorty or
        ' String Bikini falls through to the LDarts choice: 1 or 2 gives princess panties,
        ' anything else gives plain panties.
        If udtStyleText.UStyle = "Bikini" Or udtStyleText.UStyle = "Tankini" Then
            Select Case udtStyleText.PantyStyle
                Case "Thong"
                    Call ThongFront()
                Case "Shorty"
                    Call BriefsFront()
                    Call BriefsBack()
                Case "String Bikini"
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



        giComponentFlag = 1

        If udtGlobal.ShowSloper = True Then Call SloperLeotardFront()


        gActiveCAD.ZoomAllTool()
        If udtGlobal.InterfaceStyle = 0 Or gbReleaseMode = False Then
            gActiveCAD.Visible = True
        End If
    End Sub
    ''' <summary>
    ''' Draws the collar pieces. The choice depends on the back neckline first and then on
    ''' CollarStyle. Unlike the garment routines, it does not zoom to fit.
    ''' </summary>
    Friend Sub DrawCollar()
        giFBodySide = 0
        giBBodySide = 0

        gActiveCAD.Visible = False
        gActiveCAD.ClearDrawing()
        Select Case udtStyle.BNeckline
            ' For these back necklines, only the five open-back collar styles are drawn. Any other
            ' CollarStyle leaves the canvas empty.
            Case 2, 3, 5, 6, 23, 26, 28, 29, 32, 33, 34, 36, 37, 38, 44
                Select Case udtStyle.CollarStyle
                    Case 5 : Call BandCollarOpenBack()
                    Case 48 : Call CutOnBandCollarOpenBack()
                    Case 4 : Call MandarinCollarOpenBack()
                    Case 6 : Call NehruCollarOpenBack()
                    Case 63 : Call TieCollarOpenBack()
                End Select
            Case Else
                Select Case udtStyle.CollarStyle
                    Case 1
                        Call ConvertibleCollar()
                        If udtStyle.CollarBand = True Then Call CollarStand()
                    Case 2
                        Call ShirtCollar()
                        If udtStyle.CollarBand = True Then Call CollarStand()
                    Case 3 : Call CrossOverCollar()
                    Case 4 : Call MandarinCollar()
                    Case 7 : Call WingCollar()
                    Case 5
                        ' A band collar with no upper closure (UClosure 0) gets its own piece.
                        ' With any closure, it is drawn as a collar stand.
                        If udtStyle.UClosure = 0 Then
                            Call BandCollarForNoClosure()
                        Else
                            Call CollarStand()
                        End If
                    Case 6 : Call NehruCollar()
                    Case 23 : Call VeeRibbingCollar()
                    Case 8 : Call KnitBand()
                    Case 9 : Call TurtleNeckCollar()
                    Case 41 : Call MockTurtleNeckCollar()
                    Case 37 : Call SportCollar()
                    Case 11
                        Call TabCollar()
                        Call ShirtCollar()
                        If udtStyle.CollarBand = True Then Call CollarStand()
                    Case 40
                        Call TabCollar()
                        Call BindingCollar()
                    Case 12 : Call RuffleCollar()
                    Case 13 : Call FlatCollar()
                    Case 14 : Call PeterPanCollar()
                    Case 49 : Call SquareCollar()
                    Case 15 : Call OffShoulderCollar()
                    Case 16 : Call FittedHood()
                    Case 17 : Call DrapedHood()
                    Case 39 : Call SportHood()
                    Case 18 : Call VNeckCollar()
                    Case 19 : Call SailorCollar()
                    Case 20 : Call SailorInsetCollar()
                    Case 21 : Call ItalianCollar()
                    Case 22 : Call FlounceCollar()
                    Case 38 : Call BindingCollar()
                    Case 24 : Call CowlCollar()
                    Case 25 : Call SquareNeckCollar()
                    Case 30 : Call DartedCollar()
                    Case 43 : Call PleatedCollar()
                    Case 10
                        ' When a band is wanted, the stand is drawn before the tie collar.
                        If udtStyle.CollarBand = True Then Call CollarStand()
                        Call TieCollar()
                    Case 32 : Call WrappedTieCollar()
                    Case 33 : Call TriangleDrapeCollar()
                    Case 31 : Call InsetCowlCollar()
                    Case 34 : Call MockFlatCollar()
                    Case 29 : Call RibbingCollar()
                    Case 35 : Call GatheredCollar()
                    Case 36 : Call StandFallCollar()
                    Case 48 : Call CutOnBandCollar()
                    Case 44 : Call VeeNotchedCollar()
                    Case 45 : Call VeeStarCollar()
                    Case 46 : Call VeeWingCollar()
                    Case 47 : Call VeeCloverCollar()
                    ' Collar style 0 means no collar and draws nothing.
                    Case 0
                End Select
        End Select
        If udtGlobal.InterfaceStyle = 0 Or gbReleaseMode = False Then
            gActiveCAD.Visible = True
        End If
    End Sub
    ''' <summary>
    ''' Draws the sleeve for udtStyle.SleeveStyle, an optional gusset and sloper, and then any cuff.
    ''' </summary>
    Friend Sub DrawSleeve()
        giFBodySide = 0
        giBBodySide = 0
        gActiveCAD.Visible = False

        gActiveCAD.ClearDrawing()
        Select Case udtStyle.SleeveStyle
            Case 1 : Call BoundArmholeFacing()
            Case 2 : Call FittedSleeve()
            Case 41 : Call ShapedTwoPieceSleeve()
            Case 4 : Call PetalSleeve()
            Case 5 : Call BellSleeve()
            Case 12 : Call BishopSleeve()
            Case 6 : Call SplitSleeve()
            Case 3 : Call DartedCapSleeve()
            Case 7 : Call CapSleeve()
            ' Sleeve styles 16, 20, 33 and 34 (and 32 with a Warm Up upper style) redraw the whole
            ' activewear garment. DrawActivewear clears the canvas itself and draws its own
            ' sleeves, so no separate sleeve piece is drawn for these styles.
            Case 16 : Call DrawActivewear()
            Case 20 : Call DrawActivewear()
            Case 21 : Call ShortCapSleeve()
            Case 9 : Call DartedSplitSleeve()
            Case 28 : Call HalfCircleSleeve()
            Case 15 : Call FlangeSleeve()
            Case 24 : Call FitFlareSleeve()
            Case 30 : Call TwoPcCurvedSeamSleeve()
            Case 31 : Call ThreePcCurvedSleeve()
            Case 26 : Call FlaredGoredSleeve()
            Case 42 : Call PuffedCapSleeve()
            Case 8 : Call PuffSleeve()
            Case 10 : Call CowlSleeve()
            Case 11 : Call PleatedSleeve()
            Case 13 : Call OffsetCircleSleeve()
            Case 35 : Call OffsetCircleSleeve()
            Case 14, 38 : Call JulietSleeve()
            ' Sleeve style 37 draws nothing.
            Case 37

            Case 23 : Call RuchedSleeve()
            Case 18 : Call LegOMuttonSleeve()
            Case 17 : Call OffShoulderSleeve()
            Case 29 : Call OversizedSleeve()
            Case 19 : Call LanternSleeve()

            ' For style 32, a Warm Up upper style redraws the whole garment; any other upper style
            ' gets a raglan sleeve.
            Case 32
                Select Case udtStyleText.UStyle
                    Case "Warm Up" : Call DrawActivewear()
                    Case Else : Call RaglanSleeve()
                End Select

            Case 33 : Call DrawActivewear()
            Case 34 : Call DrawActivewear()
            Case 25 : Call RuffleSleeve()
            Case 27 : Call ShortFlangeSleeve()
            Case 22 : Call SlitSleeve()
            Case 40 : Call CenterPlacketSleeve()
        End Select
        ' The gusset is drawn even for the styles that redrew the whole garment.
        If udtStyle.SleeveGusset = True Then Call SleeveGusset()

        If udtGlobal.ShowSloper = True Then
            ' Style 1 is an armhole facing rather than a sleeve, so it never gets a sleeve sloper.
            If udtStyle.SleeveStyle > 1 Then
                Select Case udtStyle.SleeveStyle
                    ' These styles were drawn through DrawActivewear, so no SleeveSloper is added.
                    ' Keep this list in step with the DrawActivewear cases above, or a sloper will
                    ' be drawn over a full garment.
                    Case 16, 20, 33, 34
                    Case 32
                        If udtStyleText.UStyle <> "Warm Up" And udtStyleText.UStyle <> "Warm Up" Then
                            Call SleeveSloper()
                        End If
                    Case Else
                        Call SleeveSloper()
                End Select
            End If

        End If

        If udtGlobal.InterfaceStyle = 0 Or gbReleaseMode = False Then
            gActiveCAD.Visible = True
        End If

        ' DrawSleeveCuff does not clear the canvas, so the cuff and placket pieces are added to
        ' the sleeve drawing above. It runs after the canvas has been shown, hides it again while
        ' drawing, and shows it at the end under the same rule.
        If udtStyle.SleeveCuff > 0 Then
            Call DrawSleeveCuff()
        End If


    End Sub
    ''' <summary>
    ''' Draws the cuff for udtStyle.SleeveCuff and the sleeve placket onto the current canvas. Cuff
    ''' 7 and unlisted values draw no cuff.
    ''' </summary>
    Friend Sub DrawSleeveCuff()
        gActiveCAD.Visible = False

        Select Case udtStyle.SleeveCuff
            Case 23
                ' Cuff 23 draws the faced zipper facing for every sleeve style except 100.
                If udtStyle.SleeveStyle <> 100 Then
                    Call DrawSleeveFacedZipperFacing(0)
                End If
            Case 21 : Call SleeveHemBinding()
            Case 20 : Call DrawSleeveHemFacing(udtSetting.SleeveLength, 0)
            Case 22 : Call FoldBackCuff()
            Case 1 : Call BarrelCuff()
            Case 2
                Call FrenchCuff()
                Call FacingPlacket()
            Case 3 : Call KnitCuff()
            Case 4 : Call WesternCuff()
            Case 5 : Call FlounceCuff()
            Case 6 : Call OffsetFlounceCuff()
            Case 7
            Case 8 : Call RibbingCuff()
            Case 9 : Call WingCuff()
            Case 10 : Call HandkerchiefCuff()
            Case 11 : Call StandOutCuff()
            Case 12 : Call AngledCuff()
            Case 13 : Call TabbedCuff()
            Case 14 : Call MockFrenchCuff()
            Case 15 : Call PetalCuff()
            Case 16 : Call RuffleCuff()
            Case 17 : Call TieCuff()
            Case 18 : Call PleatedCuff()
            Case 19 : Call ShirtCuff()
        End Select

        ' The French cuff (2) has already drawn FacingPlacket, so the placket choice is ignored
        ' for it and only one placket piece is drawn.
        If udtStyle.SleeveCuff <> 2 Then
            Select Case udtStyle.SleevePlacket
                Case 1 : Call TailoredPlacket()
                Case 2 : Call BiasPlacket()
                Case 3 : Call FacingPlacket()
            End Select
        End If

        If udtGlobal.InterfaceStyle = 0 Or gbReleaseMode = False Then
            gActiveCAD.Visible = True
        End If

    End Sub
    ''' <summary>
    ''' Draws up to four pockets and four flaps from the slot settings, then the lower pocket, and
    ''' spreads the pieces so they do not overlap.
    ''' </summary>
    Friend Sub DrawPocket()
        Dim i As Integer
        Dim sPocket As String = ""

        gActiveCAD.Visible = False
        gActiveCAD.ClearDrawing()
        For i = 1 To 4
            Select Case i
                Case 1 : sPocket = udtStyleText.Pocket1
                Case 2 : sPocket = udtStyleText.Pocket2
                Case 3 : sPocket = udtStyleText.Pocket3
                Case 4 : sPocket = udtStyleText.Pocket4

            End Select
            ' Slots 1 to 4 hold pockets and are skipped when set to "No Pocket". Slots 5 to 8 hold
            ' flaps and are skipped when set to "No Flap". The slot number i indexes the size
            ' combos and is passed to the piece routine, so names shared by both lists, such as
            ' Chevron or Tab, stay apart.
            If sPocket <> "No Pocket" Then
                ' The size is the combo text divided by udtGlobal.dUnits: text 10 with dUnits 2
                ' stores 5. CDbl parses in the current culture and throws InvalidCastException on
                ' empty or non-numeric text. The values go into the shared udtSetting and are
                ' overwritten by each drawn slot, so after the loop they hold the last drawn
                ' slot's size.
                udtSetting.UPocketHeight = CDbl(cmbPocketHeight(i).Text) / udtGlobal.dUnits
                udtSetting.UPocketWidth = CDbl(cmbPocketWidth(i).Text) / udtGlobal.dUnits
                Select Case sPocket
                    Case "Accordion" : Call AccordionPocket(i)
                    Case "Angled" : Call AngledPocket(i)
                    Case "Banded" : Call BandedPocket(i)
                    Case "Baseball" : Call BaseballPocket(i)
                    Case "Bellows" : Call BellowsPocket(i)
                    Case "Box" : Call BoxPocket(i)
                    Case "Cargo" : Call UpperCargoPocket(i)
                    Case "Chevron" : Call ChevronPocket(i)
                    Case "Diamond" : Call DiamondPocket(i)
                    Case "Gathered" : Call GatheredBandPocket(i)
                    Case "Gusset" : Call GussetPatchPocket(i)
                    Case "Hoodie" : Call HoodiePocket(i)
                    Case "Jeans" : Call JeansPatchPocket(i)
                    Case "Patch" : Call PatchPocket(i)
                    Case "Pleated Horizontal" : Call PleatedHorizontalPocket(i)
                    Case "Pleated Vertical" : Call PleatedVerticalPocket(i)
                    Case "Pointed" : Call PointedPocket(i)
                    Case "Round" : Call RoundPocket(i)
                    Case "Scalloped" : Call ScallopedPocket(i)
                    Case "Tab" : Call TabPocket(i)
                    Case "Tulip" : Call TulipPocket(i)
                    Case "Tucked" : Call BandedTuckedPocket(i)
                    Case "Vee Patch" : Call VeePatchPocket(i)
                    Case "Welt" : Call UpperWeltPocket(i)
                    Case "Zip Patch" : Call ZipPatchPocket(i)
                End Select
            End If
        Next i
        For i = 5 To 8
            Select Case i
                Case 5 : sPocket = udtStyleText.Pocket5
                Case 6 : sPocket = udtStyleText.Pocket6
                Case 7 : sPocket = udtStyleText.Pocket7
                Case 8 : sPocket = udtStyleText.Pocket8

            End Select
            If sPocket <> "No Flap" Then
                ' Flap sizes come from the same combos, indexed 5 to 8, and overwrite the pocket
                ' values in udtSetting.
                udtSetting.UPocketHeight = CDbl(cmbPocketHeight(i).Text) / udtGlobal.dUnits
                udtSetting.UPocketWidth = CDbl(cmbPocketWidth(i).Text) / udtGlobal.dUnits
                Select Case sPocket
                    Case "Rectangle" : Call RectangleFlap(i)
                    Case "Triangle" : Call TriangleFlap(i)
                    Case "Chevron" : Call ChevronFlap(i)
                    Case "Pleated" : Call PleatedFlap(i)
                    Case "Angled" : Call SlantFlap(i)
                    Case "Tucked" : Call TuckedFlap(i)
                    Case "Bellows" : Call BellowsFlap(i)
                    Case "Round" : Call RoundFlap(i)
                    Case "Tulip" : Call TulipFlap(i)
                    Case "Scalloped" : Call ScallopedFlap(i)
                    Case "Pointed" : Call PointedFlap(i)
                    Case "Diamond" : Call DiamondFlap(i)
                    Case "Tab" : Call TabFlap(i)
                End Select


            End If


        Next i
        ' Runs only for InterfaceStyle 1, before the lower pocket is drawn. The lower pocket is
        ' not part of the slot loop.
        If udtGlobal.InterfaceStyle = 1 Then
            Call GetDefaultPocketSizes(udtStyleText.LPocket, udtSetting.LPocketHeight, udtSetting.LPocketWidth)
        End If
        ' LPocket values 5, 6, 7 and 9 share PocketBag; any unlisted value draws no lower pocket.
        Select Case udtStyle.LPocket
            Case 1 : Call ZipPouchPocket()
            Case 2 : Call WeltPocket()
            Case 8 : Call SlashPocket()
            Case 3
                Select Case giGarmentType
                    Case 2
                        ' For garment type 2, a finished length no more than 1 past HipDepth uses
                        ' the upper inseam pocket. With HipDepth 8, a FinLength of 9 gives
                        ' UpperInseamPocket and 9.5 gives InseamPocket.
                        If udtSetting.FinLength <= udtSetting.HipDepth + 1 Then
                            Call UpperInseamPocket()
                        Else
                            Call InseamPocket()
                        End If
                    Case Else
                        Call InseamPocket()
                End Select
            Case 10 : Call FrontHipPocket()
            Case 4 : Call ControlPocketBag()
            Case 5, 6, 7, 9 : Call PocketBag()
        End Select

        ' This local dUnits of 1 is separate from udtGlobal.dUnits used above, and it is the value
        ' NonOverlapSymbols receives.
        Dim dUnits As Double = 1

        ' Blocks are created before the overlap pass, and that pass is skipped when nothing was
        ' drawn.
        Call modConvertPatterns.CreateBlocks(gActiveCAD)

        If gActiveCAD.IsDrawingEmpty() = False Then gActiveCAD.NonOverlapSymbols(dUnits)

        If udtGlobal.InterfaceStyle = 0 Or gbReleaseMode = False Then
            gActiveCAD.Visible = True
        End If
    End Sub
    ''' <summary>
    ''' Draws the accessory named by udtStyleText.UStyle, either drafted by a routine or loaded from
    ''' a stored drawing. This routine does not zoom to fit.
    ''' </summary>
    Friend Sub DrawAccessories()
        gActiveCAD.Visible = False
        gActiveCAD.ClearDrawing()
        Dim sDraw As String
        ' An unlisted UStyle leaves the canvas cleared and empty.
        Select Case udtStyleText.UStyle
            Case "Bath Wrap" : Call SpaWrap()
            ' Neck Roll, Eye Mask, Bath Mitt and Turban load a stored .las drawing from
            ' Drawings\Accessories under gsSystemPath instead of drafting from measurements. sDraw
            ' is assigned only in these cases.
            Case "Neck Roll" : sDraw = gsSystemPath & "\Drawings\Accessories\NeckRoll.las" : gActiveCAD.LoadLAS(sDraw)
            Case "Neck Pillow" : Call NeckPillow()
            Case "Eye Mask" : sDraw = gsSystemPath & "\Drawings\Accessories\EyeMask.las" : gActiveCAD.LoadLAS(sDraw)
            Case "Bath Mitt" : sDraw = gsSystemPath & "\Drawings\Accessories\BathMitt.las" : gActiveCAD.LoadLAS(sDraw)
            Case "Turban" : sDraw = gsSystemPath & "\Drawings\Accessories\Turban.las" : gActiveCAD.LoadLAS(sDraw)
            Case "Thumbed Mitts" : Call ThumbedMitts()
            Case "Sun Hat" : Call SunHat()
            Case "Rain Hat" : Call RainHat()
            Case "Winter Hat" : Call WinterHat()
            Case "Armband Case" : Call ArmbandCase()
            Case "Garment Bag" : Call GarmentBag()
            Case "Bottle Carrier" : Call BottleCarrier()
            Case "Locker Caddy" : Call LockerCaddy()
            Case "Yoga Mat Bag" : Call YogaBag()
            Case "Laundry Bag" : Call DrawstringBag()
            Case "Hand Warmer" : Call MuffReticule()
        End Select
        If udtGlobal.InterfaceStyle = 0 Or gbReleaseMode = False Then
            gActiveCAD.Visible = True
        End If


    End Sub


End Module
