''' <summary>
''' Turns the current style selection into pattern pieces on the shared CAD canvas gActiveCAD. Each
''' Draw routine hides the canvas and, in most cases, clears it. It then picks drafting routines
''' from the text labels in udtStyleText and the numeric codes in udtStyle, and at the end shows the
''' canvas again under one fixed condition. State flows between routines through globals: the body
''' routines store SetCombinationFacing's result in gbComboFacing, DrawSleeve reads it later, and
''' DrawJumpsuit overwrites udtStyle.LStyle. Some routines call others that clear the canvas again
''' (DrawSleeve calls DrawJacket or DrawJumpsuit, DrawCollar calls DrawFacing), so the order of
''' calls decides which pieces survive on the canvas.
''' </summary>
Module modPatterns
#Region "Drafting Functions"
    ''' <summary>
    ''' Rebuilds the canvas with fitting slopers for three UStyle labels; any other label leaves it
    ''' empty. The shirt and leotard branches finish by calling SeparatePieces, but the pants branch
    ''' does not.
    ''' </summary>
    Friend Sub DrawSlopers()
        ' Offset handed to SeparatePieces; it is only set in the shirt and leotard branches, which
        ' are also the only ones that use it.
        Dim ptOffset As Point2d
        ' Hiding the canvas before clearing and redrawing means the user never sees the pieces
        ' being drawn one at a time; the last line decides whether it becomes visible again.
        gActiveCAD.Visible = False
        gActiveCAD.ClearDrawing()
        Select Case udtStyleText.UStyle
            Case "Fitting Shirt"
                ClassicShirtFront()
                ClassicShirtBack()
                Call FittedSleeve()
                ' Add SeparatePieces function call to the Sloper Drawing process.
                ptOffset.X = 12.0
                ptOffset.Y = -4.0
                Call SeparatePieces(119, ptOffset)
            ' Pants fitting draws front, back and waistband and skips SeparatePieces, so these
            ' pieces stay where their routines place them.
            Case "Fitting Pants"
                SlacksFront()
                SlacksBack()
                PantWaistband()
            Case "Fitting Leotard"
                LeotardFront()
                Call FittedSleeve()
                ' Add SeparatePieces function call to the Sloper Drawing process
                ptOffset.X = 12.0
                ptOffset.Y = -4.0
                Call SeparatePieces(119, ptOffset)
        End Select
        ' The canvas is shown again only when InterfaceStyle is 0 or gbReleaseMode is False; in
        ' release mode with any other interface style it stays hidden after drawing. Every Draw
        ' routine in this module ends with this same test, so changing the rule means changing it
        ' in each one.
        If udtGlobal.InterfaceStyle = 0 Or gbReleaseMode = False Then gActiveCAD.Visible = True
    End Sub

    ''' <summary>
    ''' Draws the body pieces for a shirt label. It first stores the combination-facing flag, then
    ''' picks front and back routines, then adds hem, back gusset and sloper pieces on top. For the
    ''' four basic labels the front and back are chosen independently from the yoke flags, YokeSeam
    ''' and the dart codes.
    ''' </summary>
    Friend Sub DrawShirt()
        gActiveCAD.Visible = False
        gActiveCAD.ClearDrawing()
        ' SetCombinationFacing resets gbComboFacing to False itself and then returns its decision,
        ' which is stored here. DrawSleeve's set-in sleeve case reads this stored flag rather than
        ' computing its own.
        gbComboFacing = SetCombinationFacing()
        Select Case udtStyleText.UStyle
            Case "Banded Tank"
                BandedTankFront()
                BandedTankBack()
            Case "Classic", "Tee Shirt", "Sweatshirt", "Tank"
                ' With a front yoke, only YokeSeam picks the front and FDarts is ignored. For
                ' example, YokeSeam 3 draws ShirtArmscyeYokeFront. A YokeSeam outside 1 to 5 draws
                ' no front piece at all.
                If udtStyle.FYoke = True Then
                    Select Case udtStyle.YokeSeam
                        Case 1
                            Call ShirtChestYokeFront()
                        Case 2
                            Call ShirtShoulderYokeFront()
                        Case 3
                            Call ShirtArmscyeYokeFront()
                        Case 4
                            Call ShirtNecklineYokeFront()
                        Case 5
                            Call ShirtTuxedoYokeFront()
                    End Select
                    ' When both yokes are set, any seam outside 1 to 4, including 5 (tuxedo
                    ' front), falls to Case Else and gets the armscye yoke back.
                    If udtStyle.BYoke = True Then
                        Select Case udtStyle.YokeSeam
                            Case 1
                                Call ShirtChestYokeBack()
                            Case 2
                                Call ShirtShoulderYokeBack()
                            Case 3
                                Call ShirtArmscyeYokeBack()
                            Case 4
                                Call ShirtNecklineYokeBack()
                            Case Else
                                Call ShirtArmscyeYokeBack()
                        End Select
                    Else
                        ' Without a back yoke, BDarts picks the back. Code 8 draws two routines,
                        ' the vent back first and then its overlay. Any code other than 5, 6, 8 or
                        ' 9 (0 included) gets the classic back.
                        Select Case udtStyle.BDarts
                            Case 5  '2D CAD_FW_01_22
                                Call ShoulderGoredBack()
                            Case 6
                                Call ArmscyeGoredBack()
                            Case 8  '2D CAD_FW_01_47
                                Call ShirtVentBack()
                                Call ShirtBackVentOverlay()
                            Case 9
                                Call ShirtActionPleatBack()
                            Case Else
                                Call ClassicShirtBack()
                        End Select
                    End If
                Else
                    ' Without a front yoke, FDarts 1 to 4 pick a gored front, and every other
                    ' value, 0 included, gets the classic front.
                    Select Case udtStyle.FDarts
                        Case 1
                            Call ShoulderGoredFront()
                        Case 2
                            Call ArmscyeGoredFront()
                        Case 3
                            Call NecklineGoredFront()
                        Case 4
                            Call CenterGoredFront()
                        Case Else
                            Call ClassicShirtFront()
                    End Select
                    ' This back-yoke Select has no Case Else. With no front yoke, a back yoke and
                    ' YokeSeam 5, no back piece is drawn, whereas the front-yoke branch above
                    ' would draw the armscye yoke back.
                    If udtStyle.BYoke = True Then
                        Select Case udtStyle.YokeSeam
                            Case 1
                                Call ShirtChestYokeBack()
                            Case 2
                                Call ShirtShoulderYokeBack()
                            Case 3
                                Call ShirtArmscyeYokeBack()
                            Case 4
                                Call ShirtNecklineYokeBack()
                        End Select
                    Else
                        Select Case udtStyle.BDarts
                            Case 5  '2D CAD_FW_01_22
                                Call ShoulderGoredBack()
                            Case 6
                                Call ArmscyeGoredBack()
                            Case 8  '2D CAD_FW_01_47
                                Call ShirtVentBack()
                                Call ShirtBackVentOverlay()
                            Case 9
                                Call ShirtActionPleatBack()
                            Case Else
                                Call ClassicShirtBack()
                        End Select
                    End If
                End If
            ' From here down to Panel Shirt each label calls fixed routines (Side Placket calls
            ' two). None of them reads the yoke flags or dart codes in this routine.
            Case "Dress Shirt"
                Call DressShirtFront()
            Case "Side Placket"
                Call ClassicShirtFront()
                Call ClassicShirtBack()
            Case "Casual Shirt"
                Call CasualShirtFront()
            Case "Oversized Shirt"
                Call OversizedShirtFront()
            Case "Caftan"
                Call CaftanFront()
            Case "Classic Vest"
                Call ClassicVestFront()
            Case "Bolero Vest"
                Call BoleroVestFront()
            Case "Formal Vest"
                Call FormalVest()
            ' For Dolman, FYoke chooses between the yoked and plain fronts, and FDarts 1 picks the
            ' princess or shoulder-gored variant. The back is chosen separately by BYoke and then
            ' BDarts 5. For example, FYoke False, FDarts 1, BYoke True and BDarts 0 draws
            ' DolmanShoulderGoredFront with YokedDolmanBack. The same nested block is repeated in
            ' DrawJacket, DrawJumpsuit and DrawSleeve.
            Case "Dolman"
                '_____________________ Yoke style for Dolman Shirt _______________________
                If udtStyle.FYoke = True Then
                    Select Case udtStyle.FDarts
                        Case 1
                            Call YokedDolmanPrincessFront()
                        Case Else
                            Call YokedDolmanFront()
                    End Select
                    If udtStyle.BYoke = True Then
                        Select Case udtStyle.BDarts
                            Case 5
                                Call YokedDolmanPrincessBack()
                            Case Else
                                Call YokedDolmanBack()
                        End Select
                    Else
                        Select Case udtStyle.BDarts
                            Case 5
                                Call DolmanShoulderGoredBack()
                            Case Else
                                Call DolmanBack()
                        End Select
                    End If
                Else
                    Select Case udtStyle.FDarts
                        Case 1
                            Call DolmanShoulderGoredFront()
                        Case Else
                            Call DolmanFront()
                    End Select
                    If udtStyle.BYoke = True Then
                        Select Case udtStyle.BDarts
                            Case 5
                                Call YokedDolmanPrincessBack()
                            Case Else
                                Call YokedDolmanBack()
                        End Select
                    Else
                        Select Case udtStyle.BDarts
                            Case 5
                                Call DolmanShoulderGoredBack()
                            Case Else
                                Call DolmanBack()
                        End Select
                    End If
                End If
            Case "Raglan"
                SheathRaglanNoDartFront()
            ' Kimono does not read FYoke or BYoke. Only FDarts 1 and BDarts 5 switch to the
            ' shoulder princess front and back.
            Case "Kimono"
                '_____________________ Yoke style for Kimono Shirt _______________________
                '___ Front
                Select Case udtStyle.FDarts
                    Case 1
                        SheathKimonoShoulderPrincessFront()
                    Case Else
                        SheathKimonoFront()
                End Select
                '___ Back
                Select Case udtStyle.BDarts
                    Case 5
                        SheathKimonoShoulderPrincessBack()
                    Case Else
                        SheathKimonoBack()
                End Select
            Case "Hoodie"
                HoodedCoverupFront()
            Case "Wrap Shirt"
                Call YogaShirtFront()
            Case "Bike Shirt"
                Call BikeShirtFront()
            Case "Panel Shirt"
                Call PanelShirtFront()
        End Select

        ' Shirts choose the hem piece from the text label, while DrawJacket reads the numeric
        ' HemlineTreatment code. Labels other than Ribbing and Band add no hem piece.
        Select Case udtStyleText.HemlineTreatment
            Case "Ribbing"
                RibbingHem()
            Case "Band"    '2d CAD_FW_01_26
                HemBand()
        End Select
        ' A back closure code of 2 adds the center back gusset after the main pieces, whatever the
        ' shirt label.
        If udtStyle.BClosure = 2 Then
            CenterBackGusset()
        End If
        ' The shirt sloper is drawn last so it lies over the finished pieces.
        If udtGlobal.ShowSloper = True Then Call SloperShirtFront()
        If udtGlobal.InterfaceStyle = 0 Or gbReleaseMode = False Then gActiveCAD.Visible = True
    End Sub

    ''' <summary>
    ''' Draws the body pieces for a jacket label, following the same sequence as DrawShirt: facing
    ''' flag, front and back, hem, back gusset, sloper, visibility. Several labels reuse shirt
    ''' routines.
    ''' </summary>
    Friend Sub DrawJacket()
        gActiveCAD.Visible = False
        gActiveCAD.ClearDrawing()
        gbComboFacing = SetCombinationFacing()

        Select Case udtStyleText.UStyle
            ' Classic jackets ignore the yoke flags. FDarts 1 to 4 pick a gored front, BDarts 5 or
            ' 6 a gored back, and all other codes the classic jacket pieces.
            Case "Classic"
                Select Case udtStyle.FDarts
                    Case 1
                        Call JacketShoulderGoredFront()
                    Case 2
                        Call JacketArmscyeGoredFront()
                    Case 3
                        Call JacketNecklineGoredFront()
                    Case 4
                        Call JacketCenterGoredFront()
                    Case Else
                        Call ClassicJacketFront()
                End Select
                Select Case udtStyle.BDarts
                    Case 5
                        Call JacketShoulderGoredBack()
                    Case 6
                        Call JacketArmscyeGoredBack()
                    Case Else
                        Call ClassicJacketBack()
                End Select
            Case "Side Placket"
                Call ClassicShirtFront()
                Call ClassicShirtBack()
            Case "Box"
                ' Box follows the shirt yoke logic with shirt routines, but only YokeSeam 1 to 4
                ' draw a yoke front. BDarts 8 and 9 are not handled here, so, for example, BDarts
                ' 9 draws ClassicShirtBack.
                If udtStyle.FYoke = True Then
                    Select Case udtStyle.YokeSeam
                        Case 1
                            Call ShirtChestYokeFront()
                        Case 2
                            Call ShirtShoulderYokeFront()
                        Case 3
                            Call ShirtArmscyeYokeFront()
                        Case 4
                            Call ShirtNecklineYokeFront()
                    End Select
                    If udtStyle.BYoke = True Then
                        Select Case udtStyle.YokeSeam
                            Case 1
                                Call ShirtChestYokeBack()
                            Case 2
                                Call ShirtShoulderYokeBack()
                            Case 3
                                Call ShirtArmscyeYokeBack()
                            Case 4
                                Call ShirtNecklineYokeBack()
                        End Select
                    Else
                        Select Case udtStyle.BDarts
                            Case 5
                                Call ShoulderGoredBack()
                            Case 6
                                Call ArmscyeGoredBack()
                            Case Else
                                Call ClassicShirtBack()
                        End Select
                    End If
                Else
                    Select Case udtStyle.FDarts
                        Case 1
                            Call ShoulderGoredFront()
                        Case 2
                            Call ArmscyeGoredFront()
                        Case 3
                            Call NecklineGoredFront()
                        Case 4
                            Call CenterGoredFront()
                        Case Else
                            Call ClassicShirtFront()
                    End Select
                    If udtStyle.BYoke = True Then
                        Select Case udtStyle.YokeSeam
                            Case 1
                                Call ShirtChestYokeBack()
                            Case 2
                                Call ShirtShoulderYokeBack()
                            Case 3
                                Call ShirtArmscyeYokeBack()
                            Case 4
                                Call ShirtNecklineYokeBack()
                        End Select
                    Else
                        Select Case udtStyle.BDarts
                            Case 5
                                Call ShoulderGoredBack()
                            Case 6
                                Call ArmscyeGoredBack()
                            Case Else
                                Call ClassicShirtBack()
                        End Select
                    End If
                End If
            Case "Blazer"
                Call BlazerFront()
            Case "Bolero"
                Call BoleroFront()
            Case "Cape"
                ' The cape is drawn before its facing placket.
                Call Cape()
                Call CapeFacingPlacket()
            Case "Panel"
                Call PanelShirtFront()
            Case "Oversized"
                Call OversizedShirtFront()
            Case "Casual"
                Call CasualShirtFront()
            ' Same Dolman front and back selection as in DrawShirt.
            Case "Dolman"
                '_____________________ Yoke styles for Dolman jacket _______________________
                If udtStyle.FYoke = True Then
                    Select Case udtStyle.FDarts
                        Case 1
                            Call YokedDolmanPrincessFront()
                        Case Else
                            Call YokedDolmanFront()
                    End Select
                    If udtStyle.BYoke = True Then
                        Select Case udtStyle.BDarts
                            Case 5
                                Call YokedDolmanPrincessBack()
                            Case Else
                                Call YokedDolmanBack()
                        End Select
                    Else
                        Select Case udtStyle.BDarts
                            Case 5
                                Call DolmanShoulderGoredBack()
                            Case Else
                                Call DolmanBack()
                        End Select
                    End If
                Else
                    Select Case udtStyle.FDarts
                        Case 1
                            Call DolmanShoulderGoredFront()
                        Case Else
                            Call DolmanFront()
                    End Select
                    If udtStyle.BYoke = True Then
                        Select Case udtStyle.BDarts
                            Case 5
                                Call YokedDolmanPrincessBack()
                            Case Else
                                Call YokedDolmanBack()
                        End Select
                    Else
                        Select Case udtStyle.BDarts
                            Case 5
                                Call DolmanShoulderGoredBack()
                            Case Else
                                Call DolmanBack()
                        End Select
                    End If
                End If
            Case "Raglan"
                SheathRaglanNoDartFront()
            ' Warm Up uses RaglanFront, not the no-dart sheath raglan used by the Raglan label.
            ' DrawSleeve also redraws this whole jacket when the sleeve code is 12 and the label
            ' is Warm Up.
            Case "Warm Up"
                RaglanFront()
            Case "Kimono"
                '_____________________ Yoke style for Kimono Shirt _______________________
                '___ Front
                Select Case udtStyle.FDarts
                    Case 1
                        SheathKimonoShoulderPrincessFront()
                    Case Else
                        SheathKimonoFront()
                End Select
                '___ Back
                Select Case udtStyle.BDarts
                    Case 5
                        SheathKimonoShoulderPrincessBack()
                    Case Else
                        SheathKimonoBack()
                End Select
            ' Peplum and Tail Coat share one block: FDarts 1 to 3 and BDarts 5 to 6 pick princess
            ' or gored variants, and other codes draw the plain peplum pieces.
            Case "Peplum", "Tail Coat"
                '_____________________ Darts for Jacket with Peplum _____________________
                '___ Front
                Select Case udtStyle.FDarts
                    Case 1
                        PeplumGoredFront()
                    Case 2
                        PeplumArmscyePrincessFront()
                    Case 3
                        PeplumNecklinePrincessFront()
                    Case Else
                        PeplumFront()
                End Select
                '___ Back
                Select Case udtStyle.BDarts
                    Case 5
                        PeplumGoredBack()
                    Case 6
                        PeplumArmscyePrincessBack()
                    Case Else
                        PeplumBack()
                End Select
            Case "Jeans"
                JeansJacketFront()
            Case "Cardigan"
                CardiganFront()
            Case "Hooded Wrap"
                HoodedJacketFront()
            Case "Trench Coat"
                TrenchCoatFront()
            Case "Poncho"
                Poncho()
        End Select

        ' Jackets read the numeric hem code: 2 adds a hem band, 4 ribbing, and any other code
        ' nothing.
        Select Case udtStyle.HemlineTreatment
            Case 2 '2d CAD_FW_01_26
                HemBand()
            Case 4  '2D CAD_FW_01_32
                RibbingHem()
        End Select

        If udtStyle.BClosure = 2 Then
            CenterBackGusset()
        End If
        If udtGlobal.ShowSloper = True Then Call SloperShirtFront()
        If udtGlobal.InterfaceStyle = 0 Or gbReleaseMode = False Then gActiveCAD.Visible = True
    End Sub

    ''' <summary>
    ''' Draws a jumpsuit: a top chosen by label, then, for every label except Leotard and Bodysuit,
    ''' pant pieces chosen by the dart codes, a pant hem, gussets and slopers.
    ''' </summary>
    Friend Sub DrawJumpsuit()
        gActiveCAD.Visible = False
        gActiveCAD.ClearDrawing()
        gbComboFacing = SetCombinationFacing()
        Select Case udtStyleText.UStyle
            ' The basic labels use the shirt yoke logic, but only YokeSeam 1 to 4 are handled and
            ' only BDarts 5 and 6 give a gored back.
            Case "Classic", "Tee Shirt", "Tank"
                If udtStyle.FYoke = True Then
                    Select Case udtStyle.YokeSeam
                        Case 1
                            Call ShirtChestYokeFront()
                        Case 2
                            Call ShirtShoulderYokeFront()
                        Case 3
                            Call ShirtArmscyeYokeFront()
                        Case 4
                            Call ShirtNecklineYokeFront()
                    End Select
                    If udtStyle.BYoke = True Then
                        Select Case udtStyle.YokeSeam
                            Case 1
                                Call ShirtChestYokeBack()
                            Case 2
                                Call ShirtShoulderYokeBack()
                            Case 3
                                Call ShirtArmscyeYokeBack()
                            Case 4
                                Call ShirtNecklineYokeBack()
                        End Select
                    Else
                        Select Case udtStyle.BDarts
                            Case 5              '2D CAD_FW_01_22
                                Call ShoulderGoredBack()
                            Case 6
                                Call ArmscyeGoredBack()
                            Case Else
                                Call ClassicShirtBack()
                        End Select
                    End If
                Else
                    Select Case udtStyle.FDarts
                        Case 1
                            Call ShoulderGoredFront()
                        Case 2
                            Call ArmscyeGoredFront()
                        Case 3
                            Call NecklineGoredFront()
                        Case 4
                            Call CenterGoredFront()
                        Case Else
                            Call ClassicShirtFront()
                    End Select
                    If udtStyle.BYoke = True Then
                        Select Case udtStyle.YokeSeam
                            Case 1
                                Call ShirtChestYokeBack()
                            Case 2
                                Call ShirtShoulderYokeBack()
                            Case 3
                                Call ShirtArmscyeYokeBack()
                            Case 4
                                Call ShirtNecklineYokeBack()
                        End Select
                    Else
                        Select Case udtStyle.BDarts
                            Case 5              '2D CAD_FW_01_22
                                Call ShoulderGoredBack()
                            Case 6
                                Call ArmscyeGoredBack()
                            Case Else
                                Call ClassicShirtBack()
                        End Select
                    End If
                End If
            ' The label mapping differs from DrawShirt: Casual draws the classic shirt front and
            ' back, and Oversized draws the casual shirt front.
            Case "Casual"
                Call ClassicShirtFront()
                Call ClassicShirtBack()
            Case "Oversized"
                Call CasualShirtFront()
            Case "Dolman"
                '_____________________ Yoke style for Dolman Jumpsuit _______________________
                If udtStyle.FYoke = True Then
                    Select Case udtStyle.FDarts
                        Case 1      'Princess
                            Call YokedDolmanPrincessFront()
                        Case Else
                            Call YokedDolmanFront()
                    End Select
                    If udtStyle.BYoke = True Then
                        Select Case udtStyle.BDarts
                            Case 5              '2D CAD_FW_01_23
                                Call YokedDolmanPrincessBack()
                            Case Else
                                Call YokedDolmanBack()
                        End Select
                    Else
                        Select Case udtStyle.BDarts
                            Case 5              '2D CAD_FW_01_22
                                Call DolmanShoulderGoredBack()
                            Case Else
                                Call DolmanBack()
                        End Select
                    End If
                Else
                    Select Case udtStyle.FDarts
                        Case 1      'Shoulder Gored
                            Call DolmanShoulderGoredFront()
                        Case Else
                            Call DolmanFront()
                    End Select
                    If udtStyle.BYoke = True Then
                        Select Case udtStyle.BDarts
                            Case 5      'Princess
                                Call YokedDolmanPrincessBack()
                            Case Else
                                Call YokedDolmanBack()
                        End Select
                    Else
                        Select Case udtStyle.BDarts
                            Case 5
                                Call DolmanShoulderGoredBack()
                            Case Else
                                Call DolmanBack()
                        End Select
                    End If
                End If
            Case "Raglan"
                SheathRaglanNoDartFront()
            Case "Kimono"
                '_____________________ Yoke style for Kimono Shirt _______________________
                '___ Front
                Select Case udtStyle.FDarts
                    Case 1
                        SheathKimonoShoulderPrincessFront()
                    Case Else
                        SheathKimonoFront()
                End Select
                '___ Back
                Select Case udtStyle.BDarts
                    Case 5
                        SheathKimonoShoulderPrincessBack()
                    Case Else
                        SheathKimonoBack()
                End Select
            Case "Overalls"
                Call OverallsFront()
            Case "Leotard"
                ' Leotard draws its own sloper right away. The sloper block at the end skips
                ' Leotard, so it receives no shirt or pants sloper as well.
                Call LeotardFront()
                If udtGlobal.ShowSloper = True Then Call SloperLeotardFront()
            Case "Bodysuit"
                Call BodysuitFront()
        End Select

        ' The empty Then branch means Leotard and Bodysuit get no pant pieces, and udtStyle.LStyle
        ' is left untouched for them.
        If udtStyleText.UStyle = "Leotard" OrElse udtStyleText.UStyle = "Bodysuit" Then
        Else
            ' udtStyle.LStyle is written before each pant routine is called: FDarts 1 to 4 store 2
            ' and draw the gored pant front, and any other code stores 1 and draws slacks.
            Select Case udtStyle.FDarts
                Case 1 To 4
                    udtStyle.LStyle = 2
                    Call JumpsuitGoredPantFront()
                Case Else
                    udtStyle.LStyle = 1
                    Call JumpsuitSlacks()
            End Select
            '_____________________ Darts for Jumpsuit Back _______________________
            Select Case udtStyle.BDarts
                Case 5, 6
                    udtStyle.LStyle = 2
                    Call JumpsuitGoredPantBack()
                Case Else
                    udtStyle.LStyle = 1
                    Call JumpsuitSlacksBack()
            End Select
            ' The pant hem comes from the text label here, while DrawPants reads the numeric
            ' PantsHemline code.
            Select Case udtStyleText.PantsHemline
                Case "Band"
                    DrawPantHemBand()
                Case "Ribbing"
                    PantRibbingHem()
            End Select
        End If
        ' The pant gusset flag is honoured for every label, Leotard and Bodysuit included.
        If udtStyle.PantGusset = True Then Call PantGusset()
        If udtStyle.BClosure = 2 Then
            CenterBackGusset()
        End If
        ' With ShowSloper set, a Bodysuit gets both the shirt and pants slopers even though no
        ' pant pieces were drawn. A Leotard gets neither here.
        If udtGlobal.ShowSloper = True Then
            If udtStyleText.UStyle = "Leotard" Then

            Else
                Call SloperShirtFront()
                Call PantsSloperFront()
            End If
        End If
        If udtGlobal.InterfaceStyle = 0 Or gbReleaseMode = False Then gActiveCAD.Visible = True
    End Sub

    ''' <summary>
    ''' Draws trousers chosen by the LStyle text label, then adds closure pieces, a waist finish
    ''' picked by label and LWaist, the gusset, the hem and the sloper. Unlike the body routines, it
    ''' does not touch gbComboFacing.
    ''' </summary>
    Friend Sub DrawPants()
        gActiveCAD.Visible = False
        gActiveCAD.ClearDrawing()
        Select Case udtStyleText.LStyle
            ' Classic trousers depend on LWaist first and then on the LDarts text. LWaist 5 pairs
            ' a pull-on front with the slacks back, and LWaist 4 pairs a darted or pleated front
            ' with the pull-on back. An LDarts text not listed draws nothing: for example, "Box
            ' Pleats" draws SlacksFront and PullOnPantsBack under LWaist 4 but no pieces under
            ' LWaist 3.
            Case "Classic"
                Select Case udtStyle.LWaist
                    Case 5
                        Call PullOnPantsFront()
                        Call SlacksBack()
                    Case 4
                        Select Case udtStyleText.LDarts
                            Case "Darts", "Box Pleats"
                                Call SlacksFront()
                                Call PullOnPantsBack()
                            Case "Trouser Pleats"
                                Call PleatedSlacksFront()
                                Call PullOnPantsBack()
                        End Select
                    Case Else
                        Select Case udtStyleText.LDarts
                            Case "Darts"
                                Call SlacksFront()
                                Call SlacksBack()
                            Case "Trouser Pleats"
                                Call PleatedSlacksFront()
                                Call SlacksBack()
                        End Select
                End Select
            Case "Side Placket"
                Call SidePlacketSlacksFront()
                Call SidePlacketSlacksBack()
            Case "Classic Jeans"
                Call YokeJeans()
                Call YokeJeansBack()
            Case "Sweat Pants"
                Call SweatPants()
            Case "Hip Huggers"
                Call HipHuggers()
                Call HipHuggersBack()
            Case "Convertible"
                SplitLegPantsFront()
                SplitLegPantsBack()
            Case "Dojo Pants"
                DojoPants()
            Case "Briefs"
                BriefsFront()
                BriefsBack()
            Case "Boxers"
                BoxerShorts()
                FlyFront()
            Case "Work Out"
                WorkOutPants()
            Case "Panel"
                SidePanelSlacksFront()
                SidePanelSlacksBack()
            ' LWaist 3, 7 or 8 draw the elastic no-sideseam front; every other code draws the
            ' darted one.
            Case "No Sideseam"
                Select Case udtStyle.LWaist
                    Case 3, 7 To 8
                        Call NoSideseamElasticSlacksFront()
                    Case Else
                        Call NoSideseamDartedSlacksFront()
                End Select
            Case "No Ss Boyfriend"
                Call NoSideseamBoyfriendSlacks()
            Case "Sailor"
                Call SailorPantFront()
                Call SlacksBack()
            Case "Tights"
                TightsFront()
            Case "Bikini Briefs"
                PantiesFront()
                If udtGlobal.ShowSloper = True Then Call SloperLeotardFront()
            Case "String Bikini"
                StringBikiniPanties()
            Case "Running Shorts"
                WrapShortsFront()
                WrapShortsBack()
            Case "Bike Shorts"
                ' Bike Shorts draws all three routines, the slacks front and back and then the
                ' bike shorts front, on the same canvas.
                Call SlacksFront()
                Call SlacksBack()
                Call BikeShortsFront()
            Case "Stretch Yoke"
                PullOnPantsFront()
                PullOnPantsBack()
            Case "Chevron"
                ChevronSlacksFront()
                ChevronSlacksBack()
            Case "Boyfriend"
                BoyfriendSlacks()
                BoyfriendSlacksBack()
        End Select
        '_________________ When certain types of Fly Front Centers are selected, an opening with zipper/button tape applied is shown ________________________
        Select Case udtStyle.LClosure
            ' Closure pieces are added after the style pieces whatever the label: code 9 adds the
            ' fly front and code 13 the side gusset.
            Case 9
                Call FlyFront()
            Case 13
                DrawSideGusset()
        End Select

        Select Case udtStyleText.LStyle
            Case "Sailor"
                ' Sailor trousers take a back facing for LWaist 2 or the sailor back waistband for
                ' 1 or 4. Any other code gets no waist piece.
                Select Case udtStyle.LWaist
                    Case 2
                        PantFacingBack()
                    Case 1, 4
                        SailorBackWaistband()
                End Select
            Case "Stretch Yoke"
                StretchYokeFront()
            Case "Hip Huggers"
                '_________________ The method by which the waistline is shaped for Hip Huggers, per the parameter "LWaist",
                '                  is highly dependent on any rise that is applied. For each ROC, waistline shaping must be
                '                  tried out. ________________________
                Select Case udtStyle.LWaist
                    Case 2  'Facing
                        HipHuggerFacing()
                    Case 6
                        ContouredWaistband()
                    Case Else
                        PantWaistband()
                End Select
            ' This empty case gives these knit and underwear labels no waist piece here.
            Case "Work Out", "Tights", "Bikini Briefs", "String Bikini", "Sweat Pants", "Dojo Pants"
            ' Running Shorts always get the plain waistband, whatever LWaist is.
            Case "Running Shorts"
                PantWaistband()
            Case Else
                ' Other labels map LWaist 1 to a waistband, 6 to a contoured band, 2 to a facing,
                ' 4 and 5 to elastic, and 8 to ribbing; 3, 7 and other codes add nothing. For code
                ' 2, a back dart count of 0 selects the no-dart facing.
                Select Case udtStyle.LWaist
                    Case 1
                        PantWaistband()
                    Case 6
                        ContouredWaistband()
                    Case 2
                        If udtStyle.NumBWaistDarts = 0 Then
                            PantNoDartFacing()
                        Else
                            PantFacing()
                        End If
                    Case 4 To 5
                        ElasticWaistband()
                    Case 8
                        RibbingWaistband()
                End Select
        End Select
        If udtStyle.PantGusset = True Then Call PantGusset()

        ' The numeric hem code works as in DrawJacket: 2 adds a band and 4 ribbing.
        Select Case udtStyle.PantsHemline
            Case 2
                DrawPantHemBand()
            Case 4
                PantRibbingHem()
        End Select

        Select Case udtStyleText.LStyle
            ' Bikini Briefs and Boxers skip the pants sloper. Bikini Briefs may already have drawn
            ' the leotard sloper in the style dispatch.
            Case "Bikini Briefs", "Boxers"
            Case Else
                If udtGlobal.ShowSloper = True Then
                    Call PantsSloperFront()
                End If
        End Select
        If udtGlobal.InterfaceStyle = 0 Or gbReleaseMode = False Then gActiveCAD.Visible = True

    End Sub

    ''' <summary>
    ''' Draws the collar for the numeric CollarStyle code. Several codes add CollarStand before the
    ''' collar when CollarBand is set. The lapel, shawl and revere codes (18, 20, 19) branch on the
    ''' label and the Lining code and may call DrawFacing, which clears the canvas again.
    ''' </summary>
    Friend Sub DrawCollar()
        gActiveCAD.Visible = False
        gActiveCAD.ClearDrawing()
        Select Case udtStyle.CollarStyle
            Case 23
                BindingCollar()
            Case 25
                CrossOverCollar()
            Case 24
                VeeRibbingCollar()
            Case 26
                ' Code 26 always draws the stand, whatever CollarBand says, and then the dress
                ' shirt collar.
                CollarStand()   'Fitted collar on a collar stand
                DressShirtCollar()
            Case 1
                If udtStyle.CollarBand = True Then
                    CollarStand()
                End If
                ConvertibleCollar()
            Case 2
                If udtStyle.CollarBand = True Then
                    CollarStand()
                End If
                ShirtCollar()
            Case 4
                Call MandarinCollar()
            Case 5
                ' For the band collar, a UClosure of 0 selects the no-closure band; any other
                ' closure draws the collar stand on its own, with no separate collar.
                If udtStyle.UClosure = 0 Then  '__ No Closure
                    BandCollarForNoClosure()
                Else
                    CollarStand()
                End If
            Case 6
                NehruCollar()
            Case 7
                If udtStyle.CollarBand = True Then
                    CollarStand()
                End If
                WingCollar()
            Case 8
                Call KnitBand()
            Case 3
                Call SportCollar()
            Case 9
                Call TurtleNeckCollar()
            Case 29
                Call MockTurtleNeckCollar()
            Case 10
                ' Code 10 draws three routines in order: the tab, an optional stand, then the
                ' shirt collar. Code 28 below pairs the tab with a binding collar.
                Call TabCollar()
                If udtStyle.CollarBand = True Then
                    CollarStand()
                End If
                ShirtCollar()
            Case 28
                Call TabCollar()
                BindingCollar()
            Case 16
                ItalianCollar()
            Case 12
                FittedHood()
            Case 27
                SportHood()
            Case 13
                VNeckCollar()
            Case 14
                SailorCollar()
            Case 15
                SailorInsetCollar()
            Case 17
                ' Codes 17 and 9 both call TurtleNeckCollar.
                TurtleNeckCollar()
            Case 11
                Call RibbingCollar()
            Case 22
                MockFlatCollar()
            Case 21
                StandFallCollar()
            Case 35
                CutOnBandCollar()
            Case 31
                VeeNotchedCollar()
            Case 32
                VeeStarCollar()
            Case 33
                VeeWingCollar()
            Case 34
                VeeCloverCollar()
            Case 18
                ' For codes 18, 19 and 20, the Formal Vest label redraws the vest itself and the
                ' Lining code is ignored.
                If udtStyleText.UStyle = "Formal Vest" Then
                    FormalVest()
                Else
                    ' Lining 1 draws only the lapel neckline facing. Lining 2 calls DrawFacing
                    ' first, which clears the canvas, and then draws the upper collar, so the
                    ' collar has to come after the facing to remain on the canvas. Other Lining
                    ' codes draw nothing.
                    Select Case udtStyle.Lining
                        Case 1 '___ With lining facing
                            LapelNecklineFacing()
                        Case 2
                            DrawFacing()
                            ' LapelStyle 3 selects the squared notched collar; every other style
                            ' draws the notched upper collar.
                            Select Case udtStyle.LapelStyle
                                Case 3
                                    'Reintegrated the new Lapel section - 1/15/2018
                                    SquaredNotchedCollar()
                                Case Else
                                    NotchedUpperCollar()
                            End Select
                    End Select
                End If
            Case 20
                If udtStyleText.UStyle = "Formal Vest" Then
                    FormalVest()
                Else
                    Select Case udtStyle.Lining
                        Case 1 '___ With lining facing
                            ' With Lining 1, ShawlType 1 to 3 pick the shawl facing and other
                            ' values draw nothing. Lining 2 draws only what DrawFacing produces,
                            ' with no shawl piece.
                            Select Case udtStyle.ShawlType
                                Case 1
                                    ShawlFacing()
                                Case 2
                                    WingShawlFacing()
                                Case 3
                                    NotchedShawlFacing()
                            End Select
                        Case 2
                            DrawFacing()
                    End Select
                End If
            Case 19
                If udtStyleText.UStyle = "Formal Vest" Then
                    FormalVest()
                Else
                    ' Revere collars draw the revere neckline facing for Lining 1 or the jacket
                    ' lining front for Lining 2.
                    Select Case udtStyle.Lining
                        Case 1
                            RevereNecklineFacing()
                        Case 2
                            JacketLiningFront()
                    End Select
                End If
            Case 0 'No Collar
                ' With no collar, neckline 13 draws a band neck facing, necklines 10 and 11 draw
                ' nothing (the empty Then branch), and every other neckline goes through
                ' DrawFacing.
                Select Case udtStyle.FNeckline
                    Case 13
                        BandNeckFacing()
                    Case Else
                        If udtStyle.FNeckline = 10 Or udtStyle.FNeckline = 11 Then
                        Else
                            DrawFacing()
                        End If
                End Select
        End Select
        If udtGlobal.InterfaceStyle = 0 Or gbReleaseMode = False Then gActiveCAD.Visible = True
    End Sub

    ''' <summary>
    ''' Draws the neckline facing or lining front for the current garment type and label. Collar
    ''' codes 9 to 11, 23 and 28 exit before the canvas is hidden or cleared, so the existing
    ''' drawing and the body-side globals are left as they were.
    ''' </summary>
    Friend Sub DrawFacing()
        Select Case udtStyle.CollarStyle
            Case 9 To 11, 23, 28
                Exit Sub
        End Select
        ' Both body-side globals are reset to 0 on every facing draw that gets past the early
        ' exit, before anything is drawn.
        giFBodySide = 0
        giBBodySide = 0
        gActiveCAD.Visible = False
        gActiveCAD.ClearDrawing()
        Select Case giGarmentType
            Case 2 'IF garmenttype = shirts, lining = facing, upper body
                Select Case udtStyleText.UStyle
                    Case "Classic", "Tee Shirt", "Tank", "Raglan", "Dolman", "Kimono", "Casual Shirt", "Oversized Shirt", "Caftan"
                        ' The following condition checks and prevents the Shirt Neckline Collar Facing from being drawn
                        ' for Front closure types of Button Placket Keys and Decorative Loops (since the application of
                        ' shirt necklines and collar facings will be redundant)
                        If udtStyle.UClosure <> 5 And udtStyle.UClosure <> 4 Then
                            ShirtNecklineFacings()
                        End If
                    ' Classic Vest draws its lining front whatever the closure code.
                    Case "Classic Vest"
                        ClassicVestLiningFront()
                End Select
            Case 4 'IF garmenttype = Jackets, lining = facing, upper body
                Select Case udtStyleText.UStyle
                    Case "Classic", "Blazer"
                        Select Case udtStyle.Lining
                            Case 1
                                If udtStyle.UClosure <> 5 And udtStyle.UClosure <> 4 Then
                                    ShirtNecklineFacings()
                                End If
                            Case 2
                                JacketLiningFront()
                        End Select
                    Case "Box", "Trench Coat"
                        Select Case udtStyle.Lining
                            Case 1
                                If udtStyle.UClosure <> 5 And udtStyle.UClosure <> 4 Then
                                    ShirtNecklineFacings()
                                End If
                            Case 2
                                BoxJacketLiningFront()
                        End Select
                    ' Panel jackets with Lining 1 call ShirtNecklineFacings without the closure
                    ' test used by the other jacket labels. Lining 2 draws the panel jacket
                    ' lining.
                    Case "Panel"
                        Select Case udtStyle.Lining
                            Case 1
                                ShirtNecklineFacings()
                            Case 2
                                PanelJacketLiningFront()
                        End Select
                    Case "Dolman"
                        Select Case udtStyle.Lining
                            Case 1
                                If udtStyle.UClosure <> 5 And udtStyle.UClosure <> 4 Then
                                    ShirtNecklineFacings()
                                End If
                            Case 2
                                LiningDolmanFront()
                        End Select
                    Case "Kimono"
                        Select Case udtStyle.Lining
                            Case 1
                                If udtStyle.UClosure <> 5 And udtStyle.UClosure <> 4 Then
                                    ShirtNecklineFacings()
                                End If
                            Case 2
                                LiningKimonoFront()
                        End Select
                    Case "Peplum", "Tail Coat"
                        Select Case udtStyle.Lining
                            Case 1
                                If udtStyle.UClosure <> 5 And udtStyle.UClosure <> 4 Then
                                    ShirtNecklineFacings()
                                End If
                            Case 2
                                LiningPeplumFront()
                        End Select
                    Case "Cape"
                        Select Case udtStyle.Lining
                            Case 1
                                If udtStyle.UClosure <> 5 And udtStyle.UClosure <> 4 Then
                                    ShirtNecklineFacings()
                                End If
                            Case 2
                                CapeLining()
                        End Select
                    ' These labels do not read Lining; only the closure test decides whether a
                    ' neckline facing is drawn.
                    Case "Jeans", "Raglan", "Oversized", "Warm Up"
                        If udtStyle.UClosure <> 5 And udtStyle.UClosure <> 4 Then
                            ShirtNecklineFacings()
                        End If
                End Select
            Case 5 'IF garmenttype = Jumpsuits, lining = facing, upper body
                ' Jumpsuit labels draw neckline facings under the same closure test; other
                ' jumpsuit labels draw nothing here.
                Select Case udtStyleText.UStyle
                    Case "Classic", "Tee Shirt", "Raglan", "Dolman", "Kimono", "Oversized", "Casual"
                        If udtStyle.UClosure <> 5 And udtStyle.UClosure <> 4 Then
                            ShirtNecklineFacings()
                        End If
                End Select
        End Select
        If udtGlobal.InterfaceStyle = 0 Or gbReleaseMode = False Then gActiveCAD.Visible = True
    End Sub

    ''' <summary>
    ''' Draws the sleeve for the numeric SleeveStyle code, then a gusset and sloper, and finally
    ''' adds the cuff to the same canvas. Dolman, kimono and Warm Up codes draw body pieces instead,
    ''' or call DrawJumpsuit or DrawJacket, which clear and redraw the whole canvas.
    ''' </summary>
    Friend Sub DrawSleeve()
        gActiveCAD.Visible = False
        gActiveCAD.ClearDrawing()
        Select Case udtStyle.SleeveStyle
            ' Value of 0 = No Sleeve
            Case 1       ' Set or sewn-in with integrated facing
                ' gbComboFacing holds whatever the last DrawShirt, DrawJacket or DrawJumpsuit
                ' stored, or the False that SetCombinationFacing writes first. DrawSleeve does not
                ' call SetCombinationFacing itself.
                If gbComboFacing = True Then
                    ' With a combination facing, neckline 10 draws the lapel facing whatever the
                    ' closure; other necklines draw the shirt neckline facing unless UClosure is 4
                    ' or 5.
                    Select Case udtStyle.FNeckline
                        Case 10
                            LapelNecklineFacing()
                        Case Else
                            If udtStyle.UClosure <> 5 And udtStyle.UClosure <> 4 Then
                                ShirtNecklineFacings()
                            End If
                    End Select
                Else
                    ' Without a combination facing, the set-in code draws a separate armhole
                    ' facing.
                    SheathArmholeFacingFront()
                End If
            ' Cording, Piping, or any kind of armhole binding
            Case 15
                BoundArmholeFacing()
            Case 18         ' Mock Two-Piece Raglan Sleeve
                Call MockTwoPcSleeve()
            Case 17         ' Short Center Placket
                CenterPlacketSleeve()
            Case 2          ' Fitted Sleeve
                FittedSleeve()
            Case 5          ' Notched Sleeve
                SplitSleeve()
            Case 3          ' Bell Sleeve
                BellSleeve()
            Case 4          ' Bishop Sleeve
                BishopSleeve()
            Case 10         ' Coat Sleeve
                Call CoatSleeve()
            Case 8          ' Gathered Sleeve
                Call PleatedSleeve()
            Case 9          ' Jacket Sleeve
                Call JacketUpperSleeve()
            Case 11         ' Oversized Sleeve
                OversizedSleeve()
            Case 6          ' Cap Sleeve
                CapSleeve()
            Case 7          ' Short Cap Sleeve
                ShortCapSleeve()
            Case 14         ' Darted Split Sleeve
                DartedSplitSleeve()
            Case 12
                ' For Warm Up, DrawJacket clears the canvas, redraws the complete jacket and
                ' applies the visibility rule, after which this routine continues with the gusset
                ' and sloper. For other labels, RaglanStyle 1 to 3 pick the raglan sleeve and any
                ' other value draws nothing.
                If udtStyleText.UStyle = "Warm Up" Then 'Warm Up Jacket
                    Call DrawJacket()
                Else
                    ' Raglan Sleeve
                    Select Case udtStyle.RaglanStyle
                        Case 1
                            RaglanOnePieceSleeve()
                        Case 2
                            RaglanTwoPieceSleeve()
                        Case 3
                            RaglanNoDartSleeve()
                    End Select
                End If
            Case 13 ' Dolman Sleeve
                ' Show Dolman Jumpsuit.
                If giGarmentType = 5 Then
                    DrawJumpsuit()
                Else
                    '_____________________ Yoke style for Dolman jacket _______________________
                    If udtStyle.FYoke = True Then
                        Select Case udtStyle.FDarts
                            Case 1
                                Call YokedDolmanPrincessFront()
                            Case Else
                                Call YokedDolmanFront()
                        End Select
                        If udtStyle.BYoke = True Then
                            Select Case udtStyle.BDarts
                                Case 5
                                    Call YokedDolmanPrincessBack()
                                Case Else
                                    Call YokedDolmanBack()
                            End Select
                        Else
                            Select Case udtStyle.BDarts
                                Case 5
                                    Call DolmanShoulderGoredBack()
                                Case Else
                                    Call DolmanBack()
                            End Select
                        End If
                    Else
                        Select Case udtStyle.FDarts
                            Case 1
                                Call DolmanShoulderGoredFront()
                            Case Else
                                Call DolmanFront()
                        End Select
                        If udtStyle.BYoke = True Then
                            Select Case udtStyle.BDarts
                                Case 5
                                    Call YokedDolmanPrincessBack()
                                Case Else
                                    Call YokedDolmanBack()
                            End Select
                        Else
                            Select Case udtStyle.BDarts
                                Case 5
                                    Call DolmanShoulderGoredBack()
                                Case Else
                                    Call DolmanBack()
                            End Select
                        End If
                    End If
                End If
            Case 16 ' Kimono Sleeve
                ' Kimono sleeves also redraw the whole jumpsuit for garment type 5; otherwise they
                ' draw the kimono front and back, chosen by FDarts 1 and BDarts 5.
                If giGarmentType = 5 Then
                    DrawJumpsuit()
                Else
                    '_____________________ Yoke style for Kimono Sleeve _______________________
                    '___ Front
                    Select Case udtStyle.FDarts
                        Case 1
                            SheathKimonoShoulderPrincessFront()
                        Case Else
                            SheathKimonoFront()
                    End Select
                    '___ Back
                    Select Case udtStyle.BDarts
                        Case 5
                            SheathKimonoShoulderPrincessBack()
                        Case Else
                            SheathKimonoBack()
                    End Select
                End If
        End Select
        If udtStyle.SleeveGusset = True Then Call SleeveGusset()

        If udtGlobal.ShowSloper = True Then
            ' The sleeve sloper needs a code above 1 that is not 13 or 16, since those codes draw
            ' body pieces rather than a sleeve. For example, code 1 gets no sloper, code 2 gets
            ' SleeveSloper, and code 13 gets none.
            If udtStyle.SleeveStyle > 1 Then
                Select Case udtStyle.SleeveStyle
                    Case 13, 16
                    Case Else
                        Call SleeveSloper()
                End Select
            End If
        End If
        ' Visibility is applied before the cuff; DrawSleeveCuff hides the canvas again and
        ' reapplies the same test at its end.
        If udtGlobal.InterfaceStyle = 0 Or gbReleaseMode = False Then gActiveCAD.Visible = True
        ' The cuff is added on top of the sleeve pieces because DrawSleeveCuff never clears the
        ' canvas. A cuff code of 0 skips it.
        If udtStyle.SleeveCuff > 0 Then DrawSleeveCuff()

    End Sub

    ''' <summary>
    ''' Adds the cuff and sleeve placket pieces for the current codes without clearing the canvas,
    ''' so they join whatever is already drawn.
    ''' </summary>
    Friend Sub DrawSleeveCuff()
        '._______________________ Sleeve Cuff in tabular form _________________________
        gActiveCAD.Visible = False
        Select Case udtStyle.SleeveCuff
            Case 17
                ' With the mock two-piece raglan sleeve (code 18), cuff code 17 draws nothing;
                ' otherwise the zipper facing is drawn with an argument of 0.0.
                If udtStyle.SleeveStyle = 18 Then
                Else ' zippered placket
                    DrawSleeveFacedZipperFacing(0.0)
                End If
            Case 13
                Call SleeveHemBinding()
            Case 14
                ' Mock Two-Piece Raglan Sleeve
                If udtStyle.SleeveStyle = 18 Then
                Else
                    ' The hem facing receives the current sleeve length setting and 0.0, and it
                    ' too is skipped for sleeve code 18.
                    Call DrawSleeveHemFacing(udtSetting.SleeveLength, 0.0)
                End If
            Case 1
                Call BarrelCuff()
            Case 2
                Call FrenchCuff()
                ' The French cuff draws its own FacingPlacket, which is why the placket block
                ' below skips cuff code 2 and avoids a second placket.
                Call FacingPlacket()
            Case 8
                Call MockFrenchCuff()
            Case 3
                Call KnitCuff()
            Case 4
                Call WesternCuff()
            ' Codes 5 and 12 draw no cuff piece, but still reach the placket block.
            Case 5
            Case 6
                Call WingCuff()
            Case 7
                Call AngledCuff()
            Case 9
                Call TabbedCuff()
            Case 10
                Call RibbingCuff()
            Case 11
                Call ShirtCuff()
            Case 12
        End Select
        If udtStyle.SleeveCuff <> 2 Then   ' If Sleeve Cuff is other than a French Cuff, display its own Sleeve Placket
            ' Placket codes 1 to 3 pick tailored, bias or facing plackets; any other code adds no
            ' placket.
            Select Case udtStyle.SleevePlacket
                Case 1
                    Call TailoredPlacket()
                Case 2
                    Call BiasPlacket()
                Case 3
                    Call FacingPlacket()
            End Select
        End If
        If udtGlobal.InterfaceStyle = 0 Or gbReleaseMode = False Then gActiveCAD.Visible = True
    End Sub

    ''' <summary>
    ''' Draws pockets in two fixed passes. Slots 1 to 4 hold pocket labels and slots 5 to 8 hold
    ''' flap labels; each used slot copies its size boxes into udtSetting and calls the routine with
    ''' its slot number. The numeric lower-pocket code adds one more piece, and blocks are then
    ''' built and symbols spread apart.
    ''' </summary>
    Friend Sub DrawPocket()
        Dim iPocket As Integer
        ' sPocket is overwritten from each slot's label at the top of every pass, so no label
        ' carries over from the previous slot.
        Dim sPocket As String = ""
        gActiveCAD.Visible = False
        gActiveCAD.ClearDrawing()
        For iPocket = 1 To 4
            Select Case iPocket
                Case 1
                    sPocket = udtStyleText.Pocket1
                Case 2
                    sPocket = udtStyleText.Pocket2
                Case 3
                    sPocket = udtStyleText.Pocket3
                Case 4
                    sPocket = udtStyleText.Pocket4
            End Select
            ' Only "No Pocket" is skipped. A label that matches no case below still has its size
            ' boxes parsed but draws nothing.
            If sPocket <> "No Pocket" Then
                ' CDbl throws InvalidCastException on non-numeric text, which ends the routine
                ' with the canvas still hidden. The value is divided by udtGlobal.dUnits: for
                ' example, a text of "6" with dUnits 2 stores 3. A Double division by zero gives
                ' Infinity rather than an error.
                udtSetting.UPocketHeight = CDbl(cmbPocketHeight(iPocket).Text) / udtGlobal.dUnits
                udtSetting.UPocketWidth = CDbl(cmbPocketWidth(iPocket).Text) / udtGlobal.dUnits
                Select Case sPocket
                    Case "Accordion"
                        ' Each pocket routine receives the slot number, and the UPocketHeight and
                        ' UPocketWidth settings just stored come from the same slot.
                        AccordionPocket(iPocket)
                    Case "Angled"
                        AngledPocket(iPocket)
                    Case "Banded"
                        BandedPocket(iPocket)
                    Case "Baseball"
                        BaseballPocket(iPocket)
                    Case "Bellows"
                        BellowsPocket(iPocket)
                    Case "Box"
                        BoxPocket(iPocket)
                    Case "Cargo"
                        UpperCargoPocket(iPocket)
                    Case "Chevron"
                        ChevronPocket(iPocket)
                    Case "Diamond"
                        DiamondPocket(iPocket)
                    Case "Gathered"
                        GatheredBandPocket(iPocket)
                    Case "Gusset"
                        GussetPatchPocket(iPocket)
                    Case "Hoodie"
                        HoodiePocket(iPocket)
                    Case "Jeans"
                        JeansPatchPocket(iPocket)
                    Case "Patch"
                        PatchPocket(iPocket)
                    Case "Pleated Horizontal"
                        PleatedHorizontalPocket(iPocket)
                    Case "Pleated Vertical"
                        PleatedVerticalPocket(iPocket)
                    Case "Pointed"
                        PointedPocket(iPocket)
                    Case "Round"
                        RoundPocket(iPocket)
                    Case "Scalloped"
                        ScallopedPocket(iPocket)
                    Case "Tab"
                        TabPocket(iPocket)
                    Case "Tulip"
                        TulipPocket(iPocket)
                    Case "Tucked"
                        BandedTuckedPocket(iPocket)
                    Case "Vee Patch"
                        VeePatchPocket(iPocket)
                    Case "Welt"
                        UpperWeltPocket(iPocket)
                    Case "Zip Patch"
                        ZipPatchPocket(iPocket)
                End Select
            End If
        Next
        '_____________________Flaps_____________________
        For iPocket = 5 To 8
            Select Case iPocket
                Case 5
                    sPocket = udtStyleText.Pocket5
                Case 6
                    sPocket = udtStyleText.Pocket6
                Case 7
                    sPocket = udtStyleText.Pocket7
                Case 8
                    sPocket = udtStyleText.Pocket8
            End Select
            ' Flap slots skip "No Flap". The Welt flap calls WeltPocket with no slot number, the
            ' same call used for lower pocket code 2.
            If sPocket <> "No Flap" Then
                udtSetting.UPocketHeight = CDbl(cmbPocketHeight(iPocket).Text) / udtGlobal.dUnits
                udtSetting.UPocketWidth = CDbl(cmbPocketWidth(iPocket).Text) / udtGlobal.dUnits
                Select Case sPocket
                    Case "Rectangle"
                        RectangleFlap(iPocket)
                    Case "Triangle"
                        TriangleFlap(iPocket)
                    Case "Chevron"
                        ChevronFlap(iPocket)
                    Case "Pleated"
                        PleatedFlap(iPocket)
                    Case "Angled"
                        SlantFlap(iPocket)
                    Case "Tucked"
                        TuckedFlap(iPocket)
                    Case "Bellows"
                        BellowsFlap(iPocket)
                    Case "Round"
                        RoundFlap(iPocket)
                    Case "Tulip"
                        TulipFlap(iPocket)
                    Case "Scalloped"
                        ScallopedFlap(iPocket)
                    Case "Pointed"
                        PointedFlap(iPocket)
                    Case "Diamond"
                        DiamondFlap(iPocket)
                    Case "Tab"
                        TabFlap(iPocket)
                    Case "Welt"
                        WeltPocket()
                End Select
            End If
        Next
        ' Interface style 1 passes the lower-pocket label and the lower pocket height and width
        ' settings to GetDefaultPocketSizes before the lower pocket is drawn.
        If udtGlobal.InterfaceStyle = 1 Then
            Call GetDefaultPocketSizes(udtStyleText.LPocket, udtSetting.LPocketHeight, udtSetting.LPocketWidth)
        End If
        ' The lower pocket comes from the numeric LPocket code; 0 and unlisted codes add nothing.
        Select Case udtStyle.LPocket
            Case 1
                ZipPouchPocket()
            Case 2
                WeltPocket()
            Case 8
                SlashPocket()
            Case 3
                Select Case giGarmentType
                    Case 2
                        ' For garment type 2, a finished length at most one unit past the hip
                        ' depth picks the upper inseam pocket. For example, HipDepth 8 with
                        ' FinLength 9 gives 9 <= 9 and the upper pocket, while FinLength 9.5 gives
                        ' InseamPocket.
                        If udtSetting.FinLength <= udtSetting.HipDepth + 1.0 Then
                            Call UpperInseamPocket()
                        Else
                            Call InseamPocket()
                        End If
                    Case Else
                        Call InseamPocket()
                End Select
            Case 10
                FrontHipPocket()
            Case 4
                ControlPocketBag()
            ' Codes 5, 6, 7 and 9 all share the plain pocket bag.
            Case 5, 6, 7, 9
                PocketBag()
        End Select

        ' Units17 is passed unchanged as 1 to NonOverlapSymbols.
        Dim Units17 As Double = 1
        ' CreateBlocks runs even on an empty canvas, but NonOverlapSymbols is called only when
        ' IsDrawingEmpty reports something drawn.
        Call CreateBlocks(gActiveCAD)
        If gActiveCAD.IsDrawingEmpty() = False Then
            gActiveCAD.NonOverlapSymbols(Units17)
        End If
        If udtGlobal.InterfaceStyle = 0 Or gbReleaseMode = False Then gActiveCAD.Visible = True
    End Sub

    ''' <summary>
    ''' Draws one accessory chosen by the UStyle label onto a cleared canvas; unlisted labels leave
    ''' it empty. Unlike the body routines, it does not touch gbComboFacing.
    ''' </summary>
    Friend Sub DrawAccessories()
        gActiveCAD.Visible = False
        gActiveCAD.ClearDrawing()
        Select Case udtStyleText.UStyle
            Case "Neck Tie"
                NeckTie()
            Case "Bow Tie"
                BowTie()
            Case "Tied Bow Tie"
                TiedBowTie()
            Case "Cummerbund"
                Cummerbund()
            Case "Garment Bag"
                GarmentBag()
            Case "Laundry Bag"
                DrawstringBag()
            Case "Bottle Carrier"
                BottleCarrier()
            Case "Locker Caddy"
                LockerCaddy()
            Case "Chair Caddy"
                ' Some labels call routines with different names: Chair Caddy calls BedCaddy,
                ' Phone/MP3 Case calls MP3Case, and Gadget Case calls CameraCase.
                BedCaddy()
            Case "Armband Case"
                ArmbandCase()
            Case "Laptop Case"
                LaptopCase()
            Case "Laptop Sleeve"
                LaptopSleeve()
            Case "Phone/MP3 Case"
                MP3Case()
            Case "Gadget Case"
                CameraCase()
        End Select
        If udtGlobal.InterfaceStyle = 0 Or gbReleaseMode = False Then gActiveCAD.Visible = True
    End Sub

    ''' <summary>
    ''' Decides whether the neckline and armhole use one combined facing. It resets gbComboFacing to
    ''' False as a side effect, then tests three rules in order, and the first rule that decides
    ''' ends the function. Paths that never assign the result return the Boolean default False, so
    ''' callers must store the return value to bring the flag up to date.
    ''' </summary>
    Friend Function SetCombinationFacing() As Boolean
        gbComboFacing = False

        ' These neckline codes return False before the other rules are checked. For example,
        ' neckline 13 with a shoulder length of -0.5 and sleeve code 1 still returns False.
        Select Case udtStyle.FNeckline
            Case 11, 13, 15, 100
                ' These necklines always have a separate, non-combination sleeve.
                SetCombinationFacing = False
                Exit Function
        End Select

        ' A negative shoulder length with sleeve code 1 returns True whatever the label. For
        ' example, -0.25 with neckline 2 returns True, while a length of exactly 0 is not negative
        ' and falls through to the label test.
        If (udtSetting.ShoulderLength < 0#) And (udtStyle.SleeveStyle = 1) Then
            SetCombinationFacing = True
            Exit Function
        End If

        ' Only these labels can return True here, and only with sleeve code 1. For example, Tank
        ' with code 1 returns True, Tank with code 2 returns False, and Classic always returns
        ' False at this step.
        Select Case udtStyleText.UStyle
            Case "Tank", "Sleeveless", "Strapped", "Halter", "Off Shoulder", "Ballet", "Jumper"
                If (udtStyle.SleeveStyle = 1) Then
                    SetCombinationFacing = True
                End If
        End Select
    End Function

#End Region

End Module
