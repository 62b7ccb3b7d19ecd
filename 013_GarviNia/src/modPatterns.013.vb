' UpdateStyle (modDraw) and CreatePatternFiles (modShowAllPatterns) call DrawSheath for garment type
' 7; no part held it. Written as 005's modPatterns dispatchers are: the sheath's upper style
' (udtStyleText.UStyle, the styles GetSheathDrawing draws) picks the drafting module, and the front
' and back dart options of frmSheaths (udtStyle.FDarts 0 No Darts, 1 Side, 2 French, 3 Waist,
' 4-7 Shoulder/Armscye/Neckline/Center Front, 8 Shoulder Princess, 9 Armscye Princess, 10 Panel
' Styleline, 12 Neckline Princess, 13 Princess Panel, 14 Asymmetric, 15 Intersecting, 16 Side/Waist,
' 17 X Dart, 18 Intersecting Gathered; udtStyle.BDarts 5 Shoulder Princess, 6 Armscye Princess,
' 7 Neckline Princess, 8 Princess Panel; FDartShape/BDartShape 2 Gathers) pick the variant. The
' darts SheathFront draws itself (1, 2, 4-7) and styles no case names get SheathFront/SheathBack.
' A front routine that drafts its own back (halter, sundress, raglan, off/one shoulder, kimono robe,
' peasant, caftan, tie top, jumper, belted, slant seam, panel styleline) is called alone, so each
' back piece is drafted once.
Partial Module modPatterns

    Friend Sub DrawSheath()
        Dim bGathered As Boolean
        BeginPattern()
        ' A Yoked sheath is drafted with its yokes only when its front yoke is on (chkFYoke), as its
        ' side seam (DrawSheathFrontSideseam), front view and front dart choices take it; else plain.
        Select Case If(udtStyleText.UStyle = "Yoked" And Not udtStyle.FYoke, "", udtStyleText.UStyle)
            Case "Halter"
                Select Case udtStyle.FDarts
                    Case 0 : Call HalterSheathFront()
                    Case 3 : Call HalterSheathWaistFront()
                    Case 8, 9 : Call HalterSheathArmscyePrincessFront()
                    Case Else
                        If udtStyle.FDartShape = 2 Then Call HalterSheathGathersFront() Else Call HalterSheathFrontDarts()
                End Select
                Call HalterTie()
            Case "Strapped"
                Select Case udtStyle.FDarts
                    Case 0, 1, 2 : Call StrappedSheathFront()
                    Case 3 : Call StrappedSheathWaistFront()
                    Case 8, 9 : Call StrappedSheathArmscyePrincessFront()
                    Case Else
                        If udtStyle.FDartShape = 2 Then Call StrappedSheathGathersFront() Else Call StrappedSheathFrontDarts()
                End Select
                Select Case udtStyle.BDarts
                    Case 5, 6 : Call StrappedSheathArmscyePrincessBack()
                    Case Else
                        If udtStyle.BDartShape = 2 Then Call StrappedSheathGathersBack() Else Call StrappedSheathBack()
                End Select
            Case "Sundress"
                Select Case udtStyle.FDarts
                    Case 3 : Call SundressSheathWaistFront()
                    Case 8, 9, 12, 13 : Call SundressSheathPrincessFront()
                    Case Else
                        If udtStyle.FDartShape = 2 Then Call SheathSundressGathersFront() Else Call modSheathSundress.SundressSheathFront()
                End Select
            Case "Strapless"
                ' StraplessSheathFront drafts its back from the front side seam itself.
                Call StraplessSheathFront()
            Case "Dolman"
                If udtStyle.FDarts = 8 Then Call SheathDolmanShoulderPrincessFront() Else Call SheathDolmanFront()
                If udtStyle.BDarts = 5 Then Call SheathDolmanShoulderPrincessBack() Else Call SheathDolmanBack()
            Case "Kimono"
                If udtStyle.FDarts = 8 Then Call SheathKimonoShoulderPrincessFront() Else Call SheathKimonoFront()
                If udtStyle.BDarts = 5 Then Call SheathKimonoShoulderPrincessBack() Else Call SheathKimonoBack()
            Case "Kimono Robe"
                Call KimonoRobeFront()
            Case "Peasant"
                Call SheathPeasantFront()
            Case "Caftan"
                Call CaftanFront()
            Case "Tie Top"
                Call TieTopSheathFront()
            Case "Jumper"
                Call JumperSheathFront()
            Case "Raglan"
                Select Case udtStyle.FDarts
                    Case 0
                        Call SheathRaglanNoDartFront()
                    Case 3
                        Call SheathRaglanWaistDartFront()
                    Case 11
                        Call SheathRaglanBlousonFront()
                    Case Else
                        Call SheathRaglanFront()
                End Select
            Case "Off Shoulder"
                Select Case udtStyle.FDarts
                    Case 8 : Call SheathOffShoulderPrincessFront()
                    Case 9 : Call SheathOffShoulderArmscyePrincessFront()
                    Case Else : Call SheathOffShoulderFront()
                End Select
            Case "One Shoulder"
                If udtStyle.FDarts = 0 Then Call SheathOneShoulderNoDarts() Else Call SheathOneShoulderFront()
            Case "Criss Cross"
                If udtStyle.FDarts = 0 Then Call SheathCrissCrossNoDarts() Else Call SheathCrissCrossFront()
                Call SheathBack()
            Case "Asian"
                Call AsianSheathFront()
                Call SheathBack()
            Case "Wrap Dress"
                Select Case udtStyle.FDarts
                    Case 0 : Call SheathWrapNoDartsFront()
                    Case 8, 9 : Call SheathWrapArmscyePrincessFront()
                    Case Else : Call SheathWrapSideDartFront()
                End Select
                Call SheathBack()
            Case "Pleated"
                Call SheathStitchedPleatsFront()
                Call SheathBack()
            Case "Inset Yoke"
                Call InsetYokeSheathFront()
                Call SheathBack()
            Case "Belted"
                Call SheathBeltedFront()
            Case "Slant Seam"
                Call SheathSlantedSideseamFront()
            Case "Cowl"
                Call SheathCowlFront()
                Call SheathCowlBack()
            Case "Yoked"
                ' Only the armscye seam offers front darts; the other seams' buttons are off (dartless).
                Select Case If(udtStyle.YokeSeam = 1, udtStyle.FDarts, 0)
                    Case 0
                        ' A dartless yoke's seam is the yoke seam button's (YokeSeam 1 Armscye, 2 Shoulder,
                        ' 3 Chest, 4 Neckline, 5 Tuxedo with the armscye back its back view shows); each draft
                        ' reads the yoke style (Straight, Curved, Vee) itself.
                        Select Case udtStyle.YokeSeam
                            Case 1
                                Call SheathNoDartArmscyeYokeFront()
                                Call SheathNoDartArmscyeYokeBack()
                            Case 3
                                Call SheathNoDartChestYokeFront()
                                Call SheathNoDartChestYokeBack()
                            Case 4
                                Call SheathNoDartNeckYokeFront()
                                Call SheathNoDartNeckYokeBack()
                            Case 5
                                Call SheathTuxedoYoke()
                                Call SheathNoDartArmscyeYokeBack()
                            Case Else
                                Call SheathNoDartShoulderYokeFront()
                                Call SheathNoDartShoulderYokeBack()
                        End Select
                    Case 8
                        Call SheathShoulderPrincessYokedFront()
                        Call SheathShoulderPrincessYokedBack()
                    Case Else
                        Call SheathGathersYokedFront()
                        Call SheathYokedBack()
                End Select
            Case Else
                Select Case udtStyle.FDarts
                    Case 0 : Call SheathNoDartsFront()
                    Case 3 : Call SheathWaistFront()
                    Case 8 : Call SheathShoulderPrincessFront()
                    Case 9 : Call SheathArmscyePrincessFront()
                    Case 10 : Call SheathPanelStyleFront()
                    Case 12 : Call SheathNecklinePrincessFront()
                    Case 13 : Call SheathPrincessPanelFront()
                    Case 14 : Call BodiceAsymmetricDartsFront()
                    Case 15 : Call BodiceIntersectingDartsFront()
                    Case 16 : Call SheathSideWaistFront()
                    Case 17 : Call SheathXDartFront()
                    Case 18 : Call BodiceIntersectingGatheredFront()
                    Case Else
                        ' Gathers (dart style 2) on the front or the back draft the gathered front and
                        ' back together: each flares its side seam to the other's length (SheathGathersBack
                        ' takes the gathered front's), so neither closes against a fitted partner.
                        bGathered = udtStyle.FDartShape = 2 Or udtStyle.BDartShape = 2
                        If bGathered Then Call SheathGathersFront() Else Call SheathFront()
                End Select
                ' SheathPanelStyleFront (10) drafts its back and side panel itself.
                If udtStyle.FDarts <> 10 Then
                    Select Case udtStyle.BDarts
                        Case 5 : Call SheathShoulderPrincessBack()
                        Case 6 : Call SheathArmscyePrincessBack()
                        Case 7 : Call SheathNecklinePrincessBack()
                        Case 8 : Call SheathPrincessPanelBack()
                        Case Else
                            If bGathered Then Call SheathGathersBack() Else Call SheathBack()
                    End Select
                End If
        End Select
        ' The pieces the hem and train buttons add, and the overlay, as 004's dispatchers add them:
        ' the godet of the Godet Style buttons (hem treatment 6 Godets), the detachable train (train
        ' style 2; the cut-on train is the skirt's own), the sheath sloper.
        If udtStyle.HemlineTreatment = 6 Then
            Select Case udtStyle.GodetStyle
                Case 1 : Call TriangleGodet()
                Case 2 : Call SemiCircleGodet()
                Case 3 : Call CircularGodet()
            End Select
        End If
        If udtStyle.TrainStyle = 2 Then
            Call DrawTrain()
            ' DrawTrain draws the train's template (layer 200) at the origin, over the front's centre front:
            ' it goes beside the train's waist, between the train and its moved copy.
            SeparatePieces(200, New Point2d With {.X = 5, .Y = 3})
        End If
        If udtGlobal.ShowSloper = True Then Call GetSloperArmDrop()
        EndPattern()
    End Sub

    ' 004's DrawSleeve (linked: 004_SolsaNix/src/modPatterns.components.vb) redraws the whole
    ' garment through DrawActivewear for the sleeves cut on with the bodice, and calls RaglanSleeve
    ' (005's modSleeves.raglan.vb) for a raglan sleeve. 013 has no activewear screen: the garment's
    ' own dispatcher (giGarmentType as UpdateStyle reads it) redraws it with the Style tab's flag 1
    ' (GetLayer gives a dress piece its layer only for that flag); a collection's screen (Deco Tops,
    ' Wearable Art, Ethnic Styles) by its collection, as UpdateCollectionsStyle draws it.
    Friend Sub DrawActivewear()
        Dim iTabFlag As Integer = giComponentFlag
        giComponentFlag = 1
        Select Case giGarmentType
            Case 2 : Call DrawBlouse()
            Case 3 : Call DrawDressBodice()
            Case 4 : Call DrawJacket()
            Case 5 : Call DrawJumpsuit()
            Case 7 : Call DrawSheath()
            Case Else
                Select Case udtStyle.CollectionName
                    Case "PMB05" : Call DrawPMB05()
                    Case "PMB07" : Call DrawPMB07()
                    Case "PMB08" : Call DrawPMB08()
                End Select
        End Select
        giComponentFlag = iTabFlag
    End Sub

    ' UpdateStyle and UpdateDesignerPatterns call DrawSlopers for the fitting garments (type 1) by the
    ' names 013's sloper code gives (ResetSloperStyles, GetSloperDrawing); 005's DrawSlopers knows only
    ' the children's. Each is drafted as the classic screens draft it: the sheath with its set-in sleeve,
    ' the strapless sheath (its front drafts the back), the straight darted skirt and the slacks.
    Friend Sub DrawSlopers()
        BeginPattern()
        Select Case udtStyleText.UStyle
            Case "Fitting Dress"
                Call SheathFront()
                Call SheathBack()
                Call FittedSleeve()
            Case "Strapless Fitting Dress"
                Call StraplessSheathFront()
            Case "Fitting Skirt"
                Call StraightDartedSkirtFront()
                Call StraightDartedSkirtBack()
            Case "Fitting Pants"
                Call SlacksFront()
                Call SlacksBack()
        End Select
        EndPattern()
    End Sub

End Module
