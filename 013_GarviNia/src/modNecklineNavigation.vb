''' <summary>
''' Keeps a garment's front and back neckline choices consistent with each other and with the
''' closures, collars, darts and current fashion style, then enables or disables the matching
''' neckline controls. The numeric codes live in the module-level udtStyle, their display names in
''' udtStyleText and the measurements in udtSetting. The gbLoadStyle flag suppresses most resets so
''' that a loaded style keeps its saved values. SetFrontNeckStyles and SetBackNeckStyles first apply
''' their pairings, then call the ByStyle enablers, and finally recompute the combos with
''' EnableNecklineCombos, whose later stages override its earlier enable states.
''' SetNecklinesForLoadStyle applies only the front-to-back, closure and collar pairings and leaves
''' most controls alone.
''' </summary>
Module modNecklineNavigation
    ''' <summary>
    ''' Applies the consequences of a newly chosen front neckline code in udtStyle.FNeckline. It
    ''' pairs a back neckline, forces or clears closures and collars, re-runs the style enablers and
    ''' refreshes the neckline combos. Exceptions go to GeneralError, and the flag raised next is
    ''' cleared only when the body finishes normally.
    ''' </summary>
    Friend Sub SetFrontNeckStyles()

        Try
            gbSetFrontNeck = True

            ' These pre-pass rules run only when no style is loading, and their order matters.
            ' Front 33 first forces back 17, so the next rule only catches a back 17 left over
            ' from an earlier front choice. For example, if the front changes from 33 to 5 while
            ' the back is still 17, ResetBackNecklineOption runs. The 56/47 pair below works the
            ' same way.
            If Not gbLoadStyle And udtStyle.FNeckline = 33 Then udtStyle.BNeckline = 17
            If Not gbLoadStyle And udtStyle.BNeckline = 17 And udtStyle.FNeckline <> 33 Then ResetBackNecklineOption()
            If Not gbLoadStyle And udtStyle.FNeckline = 56 Then udtStyle.BNeckline = 47
            If Not gbLoadStyle And udtStyle.BNeckline = 47 And udtStyle.FNeckline <> 56 Then ResetBackNecklineOption()
            ' Front 22 pairs with back 16 and front 23 pairs with back 13. In this pre-pass only a
            ' stale back 16 is reset; a stale 13 is not reset here.
            If Not gbLoadStyle And udtStyle.FNeckline = 22 Then udtStyle.BNeckline = 16
            If Not gbLoadStyle And udtStyle.FNeckline = 23 Then udtStyle.BNeckline = 13
            If Not gbLoadStyle And udtStyle.BNeckline = 16 And udtStyle.FNeckline <> 22 Then ResetBackNecklineOption()
            ' Collar and shoulder placket states are recomputed before the switch below, so the
            ' collar assignments for fronts 11, 12 and 34/35/57 are made after this reset.
            ResetCollarOption()
            EnableShoulderPlacketByStyle()

            ' Unlike the pre-pass, this switch runs during loading too. Here the front neckline
            ' drives the back neckline, the closures and the collar.
            Select Case udtStyle.FNeckline
                Case 33
                    udtStyle.BNeckline = 17
                    udtStyleText.BNeckline = "Crew"

                Case 29
                    ' Vee Front (29) forces both the upper and lower closure to code 11 and
                    ' unlocks front hem depth except for garment type 5. It also disables the
                    ' front closure and hemline sweep controls.
                    udtStyle.UClosure = 11
                    udtStyle.LClosure = 11

                    udtStyleText.UClosure = "Vee Front"
                    udtStyleText.LClosure = "Vee Front"

                    If giGarmentType <> 5 Then cmbFHemDepth.Enabled = True

                    EnableFrontClosures(False)
                    EnableHemlineSweep(False)

                Case 30, 59
                    udtStyle.UClosure = 12
                    udtStyle.LClosure = 12
                    udtStyleText.UClosure = "Diagonal"
                    udtStyleText.LClosure = "Diagonal"

                Case 17
                    udtStyle.BNeckline = 4

                Case 4
                    udtStyle.BNeckline = 4

                Case 15
                    udtStyle.BNeckline = 11
                    ' Fronts 15 and 7 make back closure button 4 unavailable. A back closure
                    ' already set to 4 is reset, so the stored choice never points at the disabled
                    ' button.
                    BClosureBtns(4).Enabled = False

                    If udtStyle.BClosure = 4 Then ResetBackClosureOption()

                Case 7
                    udtStyle.BNeckline = 10
                    BClosureBtns(4).Enabled = False

                    If udtStyle.BClosure = 4 Then ResetBackClosureOption()

                Case 11
                    ' Front 11 assigns the Notched collar (26) unless collar 28 is already chosen;
                    ' a collar of 28 is kept.
                    If udtStyle.CollarStyle <> 28 Then
                        udtStyle.CollarStyle = 26
                        udtStyleText.CollarStyle = "Notched"
                    End If

                Case 12
                    udtStyle.CollarStyle = 27
                    udtStyleText.CollarStyle = "Shawl"

                Case 34, 35, 57
                    cmbCollar.Enabled = True

                Case 13
                    udtStyle.UClosure = 13
                    udtStyleText.UClosure = "Surplice"
                    udtStyle.LClosure = 13
                    udtStyleText.LClosure = "Surplice"

                Case 14
                    udtStyle.UClosure = 14
                    udtStyleText.UClosure = "Band"
                    udtStyle.LClosure = 14
                    udtStyleText.LClosure = "Band"

                Case 22
                    udtStyle.BNeckline = 16
                    ' Back neck depth is recalculated right after front 22 is paired with back 16.
                    ChangeBackNeckDepth()

                Case 23
                    udtStyle.BNeckline = 13

                Case 56
                    udtStyle.BNeckline = 47
                    udtStyleText.BNeckline = "Tunic"

            End Select

            ' Clears a closure that belongs to a different neckline: closure 13 needs front 13, 12
            ' needs front 30 or 59, 11 needs 29, and 14 needs 14. For example, if the front
            ' changes from 29 to 5 while UClosure is still 11, ResetFrontClosureOption runs.
            ' Closures set by the switch above always pass this check.
            Select Case udtStyle.UClosure
                Case 13
                    If udtStyle.FNeckline <> 13 Then ResetFrontClosureOption()

                Case 12
                    If udtStyle.FNeckline <> 30 And udtStyle.FNeckline <> 59 Then ResetFrontClosureOption()

                Case 11
                    If udtStyle.FNeckline <> 29 Then ResetFrontClosureOption()

                Case 14
                    If udtStyle.FNeckline <> 14 Then ResetFrontClosureOption()

            End Select

            ' Garment types 3 and 5 get the dress waist length controls enabled; other types leave
            ' them unchanged here.
            Select Case giGarmentType
                Case 3, 5
                    EnableDressWaistLengths(True)
            End Select

            ' Each enabler below is skipped while its own gbSet flag is True. Hem shape and
            ' hemline treatment are also skipped for garment type 5.
            EnableHemSweepByStyle()
            If Not gbSetFrontClosure Then EnableFrontClosuresByStyle()
            If Not gbSetBackClosure Then EnableBackClosuresByStyle()
            If Not gbSetBackNeck Then EnableBackNecklinesByStyle()
            If Not gbSetFrontDarts Then EnableFrontDartsByStyle()
            If Not gbSetBackDarts Then EnableBackDartsByStyle()
            If Not gbSetHemShape And giGarmentType <> 5 Then EnableHemShapeByStyle()
            If Not gbSetHemTreatment And giGarmentType <> 5 Then EnableHemlineTreatmentByStyle()

            ' Whatever gbLoadStyle is, a back neckline of 4, 10, 11, 13 or 16 is passed to
            ' ResetBackNecklineOption here, after the enablers have run. These are the codes the
            ' first switch pairs with fronts 4/17, 7, 15, 23 and 22.
            Select Case udtStyle.BNeckline
                Case 4, 10, 11, 13, 16
                    ResetBackNecklineOption()

            End Select

            ' Collar width, front depth, neck shape and combos are recomputed only after every
            ' code change above.
            ChangeCollarWidth()
            ChangeFrontNeckDepth()
            EnableNeckShape()

            EnableNecklineCombos()

            ' The collar list is selected by display text, so udtStyleText.CollarStyle must match
            ' an item in lstCollarStyles for the selection to show.
            lstCollarStyles.SelectedItem = udtStyleText.CollarStyle

            gbSetFrontNeck = False

        Catch ex As Exception
            GeneralError(Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try

    End Sub

    ' Sets the appropriate attributes for an entered back neckline style
    Friend Sub SetBackNeckStyles()

        ' Starts False, and only the second switch can set it True. Because the final
        ' EnableBackDarts call uses it, any back neckline not listed there ends with back darts
        ' disabled and reset.
        Dim bEnableBackDart As Boolean

        Try
            gbSetBackNeck = True

            ' The back neckline decides which back closures remain. Each group either simply
            ' refreshes the closures, refreshes them but blocks buttons 2 and 4 (resetting a
            ' current closure of 2 or 4), or disables closures entirely.
            Select Case udtStyle.BNeckline
                Case 1, 4, 17
                    EnableBackClosuresByStyle()

                Case 2, 3, 5, 6, 10, 31, 33, 34, 39, 41, 42, 47
                    EnableBackClosuresByStyle()
                    BClosureBtns(4).Enabled = False
                    BClosureBtns(2).Enabled = False

                    Select Case udtStyle.BClosure
                        Case 2, 4
                            ResetBackClosureOption()

                    End Select

                Case 16
                    EnableBackDarts(False)

                ' Back neckline 8 disables back darts and closures and clears the back dart
                ' choice. It also resets front necklines 20 and 21 and blocks front dart buttons
                ' 10 and 11, resetting a front dart already set to either.
                Case 8
                    EnableBackDarts(False)
                    EnableBackClosures(False)

                    ResetBackDartOption()

                    If udtStyle.FNeckline = 20 Or udtStyle.FNeckline = 21 Then ResetFrontNecklineOption()

                    UFDartBtns(11).Enabled = False
                    UFDartBtns(10).Enabled = False

                    Select Case udtStyle.FDarts
                        Case 10, 11
                            ResetFrontDartOption()

                    End Select

                ' These necklines allow no back closure, so the closure group is disabled and the
                ' stored closure is reset.
                Case 22, 23, 24, 30, 44, 45
                    EnableBackClosures(False)

                    ResetBackClosureOption()

                Case 7, 14, 18, 25, 26, 27, 28, 29, 32, 35, 36, 37, 38, 40, 43, 46

                    ' Unlike the earlier group, closures here are explicitly enabled rather than
                    ' recomputed by EnableBackClosuresByStyle; buttons 2 and 4 are then blocked.
                    EnableBackClosures(True)
                    BClosureBtns(4).Enabled = False
                    BClosureBtns(2).Enabled = False

                    Select Case udtStyle.BClosure
                        Case 2, 4
                            ResetBackClosureOption()

                    End Select

            End Select

            ' For the listed necklines, back darts are allowed only when udtSetting.ShoulderLength
            ' is 0. For example, neckline 3 with ShoulderLength 0 enables darts, while 1.5 leaves
            ' the flag False, so darts are disabled and reset at the end. The 8/13/16 group forces
            ' BDarts to 0 with the text "No Darts".
            Select Case udtStyle.BNeckline
                Case 1
                    If udtSetting.ShoulderLength = 0 Then bEnableBackDart = True
                Case 2, 3, 5, 6, 18, 28, 31, 33, 34, 37, 38, 41, 42, 43
                    If udtSetting.ShoulderLength = 0 Then bEnableBackDart = True
                Case 8, 13, 16, 25, 26, 27, 30, 39, 40, 44, 45
                    bEnableBackDart = False
                    udtStyle.BDarts = 0
                    udtStyleText.BDarts = "No Darts"
                Case 22, 23, 24
                    If udtSetting.ShoulderLength = 0 Then bEnableBackDart = True

            End Select

            ' Besides the usual in-progress flag check, front closures are refreshed only when no
            ' collar is chosen (CollarStyle 0).
            If Not gbSetFrontClosure And udtStyle.CollarStyle = 0 Then EnableFrontClosuresByStyle()
            If Not gbSetBackClosure Then EnableBackClosuresByStyle()
            If Not gbSetBackDarts Then EnableBackDartsByStyle()

            ResetCollarOption()
            ChangeBackNeckDepth()
            EnableNecklineCombos()

            ' Reset Torso Back Darts
            Select Case udtStyle.BNeckline
                Case 35, 36, 37

                    ' Necklines 35 to 37 zero both dart counts for upper lengths 1 to 3 and
                    ' otherwise restore the udtDefault counts. When a style is loading, the saved
                    ' counts are kept instead of the defaults.
                    Select Case udtStyle.ULength
                        Case 1, 2, 3
                            udtStyle.NumBTorsoDarts = 0
                            udtStyle.NumBWaistDarts = 0
                        Case Else
                            If Not gbLoadStyle Then udtStyle.NumBTorsoDarts = udtDefault.NumBTorsoDarts
                            If Not gbLoadStyle Then udtStyle.NumBWaistDarts = udtDefault.NumBWaistDarts
                    End Select

                ' Necklines 25, 26, 28 and 46 zero the counts even while loading; every other
                ' neckline restores the defaults unless a style is loading.
                Case 25, 26, 28, 46
                    udtStyle.NumBTorsoDarts = 0
                    udtStyle.NumBWaistDarts = 0
                Case Else
                    If Not gbLoadStyle Then udtStyle.NumBTorsoDarts = udtDefault.NumBTorsoDarts
                    If Not gbLoadStyle Then udtStyle.NumBWaistDarts = udtDefault.NumBWaistDarts
            End Select

            ' NumBTorsoDarts is used as an index into BTorsoDartBtns, so every count stored above,
            ' including 0, needs a matching button.
            BTorsoDartBtns(udtStyle.NumBTorsoDarts).Checked = True

            ' Front neckline 56 clears the back closure to 0 and "No Closure" after the closure
            ' refreshes above have run.
            Select Case udtStyle.FNeckline
                Case 56
                    udtStyle.BClosure = 0
                    udtStyleText.BClosure = "No Closure"

            End Select

            ' Applied last, so it decides the final dart state over any EnableBackDarts(False)
            ' call in the first switch. For example, back 16 was disabled there, and because it
            ' belongs to the dart-off group it stays disabled and is reset.
            EnableBackDarts(bEnableBackDart)

            If Not bEnableBackDart Then ResetBackDartOption()

            gbSetBackNeck = False

        Catch ex As Exception
            GeneralError(Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Applies the fashion style's front neckline rules. It decides whether the front neckline list
    ''' is selectable, fixes neck width or depth for some styles, chooses the neck point mode and
    ''' refreshes the combos.
    ''' </summary>
    Friend Sub EnableFrontNecklinesByStyle()

        ' Stays True unless a style rule or front dart 12 turns it off. Both the final reset and
        ' the list's Enabled state follow it.
        Dim bEnableFrontNecklines As Boolean = True

        Try
            ' Based on the Fashion Style, enable or disable the default necklines
            Select Case udtStyleText.UStyle

                Case "One Shoulder", "Criss Cross", "Belted", "Layered Cape", "Crossover Wrap", _
                     "Deco Cape", "Pleated Capelet", "Petal Capelet", "Wench Cape", "Evening Cloak", "Mock Wrap", "Scarf Wrap", "Wrap Dress", "Tie Top", _
                     "Bib Top", "Jeans", "Shrug", "Overalls", "Pleated", "Bias Cut Slip", "Asian", "Warm Up", "Hoodie", "Hooded Wrap", _
                     "Motorcycle", "Chemise"
                    ' Styles listed here lock the list; the reset itself happens once near the
                    ' end, not in each case.
                    bEnableFrontNecklines = False

                Case "Bolero Vest", "Bolero", "Kimono Robe"
                    bEnableFrontNecklines = False
                    ' Bolero styles and Kimono Robe keep front neckline 1 and reset any other, and
                    ' the neck width is fixed at 1.
                    If udtStyle.FNeckline <> 1 Then ResetFrontNecklineOption()

                    udtSetting.NeckWidth = 1
                    ' Settings are stored unscaled and shown multiplied by udtGlobal.dUnits,
                    ' rounded to RoundUnits digits. For example, width 1 with dUnits 2 and
                    ' RoundUnits 0 shows "2". Math.Round rounds midpoints to the even digit.
                    cmbNeckWidth.Text = Math.Round(udtSetting.NeckWidth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString()

                    If udtStyleText.UStyle = "Kimono Robe" Then cmbNeckSplit.Enabled = False

                Case "Twist"
                    bEnableFrontNecklines = False
                    ' Twist resets the back neckline and fixes the front neck depth at 6 and the
                    ' width at 1.
                    ResetBackNecklineOption()

                    udtSetting.FNeckDepth = 6
                    cmbFNeckDepth.Text = Math.Round(udtSetting.FNeckDepth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString()

                    udtSetting.NeckWidth = 1
                    cmbNeckWidth.Text = Math.Round(udtSetting.NeckWidth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString()

                Case "Trench Coat"
                    udtSetting.NeckWidth = 1
                    cmbNeckWidth.Text = Math.Round(udtSetting.NeckWidth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString()

                Case "Peasant", "Empire Sundress", "Camisole", "Empire Peasant"
                    bEnableFrontNecklines = False
                    ' These styles fix a front neck depth of 0.5 and lock the list.
                    udtSetting.FNeckDepth = 0.5
                    cmbFNeckDepth.Text = Math.Round(udtSetting.FNeckDepth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString()

                Case "Victorian"
                    bEnableFrontNecklines = False

                    udtStyle.FNeckline = 31

                Case "Bustier"
                    bEnableFrontNecklines = False
                    udtSetting.FNeckDepth = 5
                    cmbFNeckDepth.Text = Math.Round(udtSetting.FNeckDepth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString()

                Case "Strapless"
                    ' Strapless forces Straight (22) without locking the list. For code 22,
                    ' EnableNecklineCombos then zeroes the neck width.
                    udtStyle.FNeckline = 22
                    udtStyleText.FNeckline = "Straight"

            End Select

            ' Independent second pass: the listed styles get ResetNeckPoint(False) and every other
            ' style gets ResetNeckPoint(True). Styles that appear in both switches receive both
            ' effects.
            Select Case udtStyleText.UStyle
                Case "Strapped", "Off Shoulder", "Sundress", "Halter", "Poncho", "Cape", "Pinafore Vest", "Dolman", "Raglan", "Kimono", "Strapless", "Caftan", "Victorian", "Bustier", "Tie Front", "Oversized Shirt", _
                     "Oversized", "Casual Shirt", "Casual", "Bias Cut Slip", "Peasant", "Hoodie", "Hooded Wrap", "Kimono Robe", "Chemise", "Warm Up", "Shrug", "Layered Cape", "Crossover Wrap", "Deco Cape", _
                     "Pleated Capelet", "Petal Capelet", "Evening Cloak"

                    ResetNeckPoint(False)

                Case Else
                    ResetNeckPoint(True)

            End Select

            ' Front dart 12 locks the front neckline list regardless of style.
            Select Case udtStyle.FDarts
                Case 12
                    bEnableFrontNecklines = False

            End Select

            ' During loading the saved front neckline is kept even when the list is locked.
            If Not bEnableFrontNecklines And Not gbLoadStyle Then ResetFrontNecklineOption()

            ChangeFrontNeckDepth()
            EnableNecklineCombos()
            EnableNeckShape()
            EnableShoulderPlacketByStyle()

            ' Selected by display text, so the list shows whatever FNeckline text is current after
            ' the cases above.
            lstFNeckStyles.SelectedItem = udtStyleText.FNeckline

            ' A front yoke with yoke seam 4 locks the list even when the style allows it; FYoke is
            ' tested as a Boolean.
            If udtStyle.FYoke And udtStyle.YokeSeam = 4 Then
                lstFNeckStyles.Enabled = False

            Else
                lstFNeckStyles.Enabled = bEnableFrontNecklines

            End If

        Catch ex As Exception
            GeneralError(Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Enables or disables the back neckline list by fashion style, often depending on the front
    ''' neckline. For a few styles it forces or resets specific back necklines, then refreshes
    ''' depth, shape and combos.
    ''' </summary>
    Friend Sub EnableBackNecklinesByStyle()

        Try
            ' Based on the Fashion Style, enable or disable the default necklines
            Select Case udtStyleText.UStyle

                Case "Classic", "Weskit", "Sleeveless", "Box", "Panel", "Tee Shirt", "Criss Cross", "Scarf Wrap"
                    Select Case udtStyle.FNeckline
                        ' For these styles, fronts 8, 22, 23, 34, 35 and 57 lock the back neckline
                        ' list.
                        Case 8, 22, 23, 34, 35, 57
                            EnableBackNecklines(False)

                        Case Else
                            EnableBackNecklines(True)

                    End Select

                Case "Slant Seam", "Peplum", "Crop Top", "Capelet", "Swing Cape", "Poncho", "Cropped", "Cape", "Tank", "Swing", "Tent", "Waistband", "Dolman", "Kimono", "Jumper"
                    Select Case udtStyle.FNeckline
                        ' Same rule with front 33 added. With a back yoke, EnableBackNecklines is
                        ' not called at all, so neither its list state nor its front-based resets
                        ' are applied.
                        Case 8, 22, 23, 33, 34, 35, 57
                            EnableBackNecklines(False)

                        Case Else
                            If Not udtStyle.BYoke Then EnableBackNecklines(True)

                    End Select

                Case "Wrap Dress", "Sundress", "Halter", "Empire Sundress", "Camisole", "Empire Peasant", "Layered Cape", "Crossover Wrap", "Deco Cape", "Pleated Capelet", "Petal Capelet", "Wench Cape", "Chemise"
                    EnableBackNecklines(False)

                Case "Evening Cloak", "Kimono Robe"
                    EnableBackNecklines(False)

                Case "Yoked"
                    ' For the Yoked style, a back neckline can be chosen only when there is no
                    ' back yoke.
                    EnableBackNecklines(Not udtStyle.BYoke)

                Case "Bolero Vest", "Dress Shirt", "Peasant", "Tie Top", "Bustier", "Bib Top", "Strapless", "One Shoulder", "Asian", "Yoked Swing", "Jeans", "Bolero", "Shrug", "Overalls", "Bias Cut Slip", "Warm Up", "Hoodie", "Hooded Wrap", "Motorcycle", "Pinafore Vest"
                    EnableBackNecklines(False)

                Case "Victorian"
                    EnableBackNecklines(False)

                    ' EnableBackNecklines runs before this assignment, so any reset it makes comes
                    ' before back neckline 12 is set.
                    udtStyle.BNeckline = 12

                Case "Trench Coat"
                    EnableBackNecklines(False)

                Case "Tie Front", "Casual Shirt", "Casual", "Caftan", "Classic Vest", "Oversized Shirt", "Inset Yoke", "Pleated", "Belted"
                    EnableBackNecklines(True)

                Case "Strapped"
                    EnableBackNecklines(True)
                    If Not gbLoadStyle Then
                        ' Strapped allows only back necklines 2 and 6; any other is reset, except
                        ' while loading.
                        If udtStyle.BNeckline <> 2 And udtStyle.BNeckline <> 6 Then ResetBackNecklineOption()
                    End If

                Case "Off Shoulder"
                    EnableBackNecklines(True)

                    ' Off Shoulder allows only back necklines 2 and 3. Unlike Strapped, any other
                    ' value is reset even while loading.
                    Select Case udtStyle.BNeckline
                        Case 2, 3

                        Case Else
                            ResetBackNecklineOption()

                    End Select

            End Select

            ChangeBackNeckDepth()
            EnableNeckShape()
            EnableNecklineCombos()

        Catch ex As Exception
            GeneralError(Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try

    End Sub

    ' This proc sets the backneckline combobox to enabled or disabled, according to style
    Friend Sub EnableBackNecklines(ByVal bEnabled As Boolean)
        ' The caller's bEnabled is only a request. Fronts in the list below force it to False, and
        ' when the list ends up locked outside loading, the current back neckline is reset unless
        ' the style or front neckline keeps it.
        Try
            ' These fronts lock the list and reset the back neckline even during loading.
            Select Case udtStyle.FNeckline
                Case 4, 7, 11, 12, 14, 15, 17, 19, 20, 21, 22, 23, 33, 34, 35, 56, 57
                    bEnabled = False
                    ResetBackNecklineOption()

            End Select

            ' Exceptions that keep the back neckline: the Strapped, Off Shoulder, Sundress and
            ' Bustier styles, fronts 7, 15, 22, 23 and 31, and the pairs 33 with back 17 and 56
            ' with back 47. For example, Wrap Dress with front 5 and back 9 is reset.
            If Not bEnabled And Not gbLoadStyle Then

                Select Case udtStyleText.UStyle
                    Case "Strapped", "Off Shoulder", "Sundress", "Bustier"

                    Case Else
                        Select Case udtStyle.FNeckline
                            Case 7, 15, 22, 23, 31
                                'Disable Back Neckline

                            Case Else
                                If Not gbLoadStyle Then
                                    If udtStyle.FNeckline = 33 And udtStyle.BNeckline = 17 Then
                                        'Disable Back Neckline
                                    ElseIf udtStyle.FNeckline = 56 And udtStyle.BNeckline = 47 Then
                                        'Disable Back Neckline
                                    Else
                                        ResetBackNecklineOption()

                                    End If
                                End If

                        End Select
                End Select
            End If

            ' The combos are refreshed before the list's Enabled state is set from bEnabled, which
            ' may have been overridden above.
            EnableNecklineCombos()

            lstBNeckStyles.Enabled = bEnabled

        Catch ex As Exception
            GeneralError(Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Sets the neck combos in three stages, each later stage overriding the earlier ones. First
    ''' the front neckline decides front depth, neck point, width and split. Next the back neckline
    ''' decides back depth, and finally a few fashion styles override everything. There is no Try,
    ''' so exceptions reach the caller's handler.
    ''' </summary>
    Friend Sub EnableNecklineCombos()
        Select Case udtStyle.FNeckline
            Case 33
                cmbFNeckDepth.Enabled = False
                cmbBNeckDepth.Enabled = False

            ' Fronts 22 and 20/21 have no neck width: it is zeroed in udtSetting, shown as "0",
            ' and its combo is locked along with the others.
            Case 22
                ResetNeckPoint(False)

                cmbFNeckDepth.Enabled = False
                cmbNeckPoint.Enabled = False
                cmbNeckWidth.Enabled = False
                cmbNeckSplit.Enabled = False

                udtSetting.NeckWidth = 0
                cmbNeckWidth.Text = "0"

            Case 29
                ResetNeckPoint(True)

                cmbFNeckDepth.Enabled = False
                cmbNeckPoint.Enabled = True
                cmbNeckWidth.Enabled = True
                cmbNeckSplit.Enabled = True

            Case 14
                ResetNeckPoint(False)

                cmbFNeckDepth.Enabled = True
                cmbNeckWidth.Enabled = True
                cmbNeckPoint.Enabled = False
                cmbNeckSplit.Enabled = True

            Case 13
                ResetNeckPoint(False)

                cmbFNeckDepth.Enabled = False
                cmbNeckPoint.Enabled = False
                cmbNeckWidth.Enabled = True
                cmbNeckSplit.Enabled = True

            Case 20, 21
                ResetNeckPoint(False)

                cmbFNeckDepth.Enabled = False
                cmbNeckWidth.Enabled = False
                cmbNeckPoint.Enabled = False
                cmbNeckSplit.Enabled = False

                udtSetting.NeckWidth = 0
                cmbNeckWidth.Text = "0"

            Case 38, 43, 48
                cmbFNeckDepth.Enabled = False

            Case 4, 7, 15, 23
                ResetNeckPoint(False)

                cmbFNeckDepth.Enabled = False
                cmbBNeckDepth.Enabled = False
                cmbNeckWidth.Enabled = False
                cmbNeckPoint.Enabled = False
                cmbNeckSplit.Enabled = False

            Case Else
                ' The neck point is reset only when no style is loading, so a loaded neck point is
                ' kept while the combos are enabled.
                If Not gbLoadStyle Then ResetNeckPoint(True)

                cmbFNeckDepth.Enabled = True
                cmbNeckWidth.Enabled = True
                cmbNeckPoint.Enabled = True
                cmbNeckSplit.Enabled = True

        End Select

        ' Back depth is assigned here for every front neckline, replacing the first stage's
        ' setting for fronts 33 and 4/7/15/23. For example, front 4 with back 1 ends with back
        ' depth enabled.
        Select Case udtStyle.BNeckline
            Case 1, 2, 3, 5, 6, 7, 14, 34, 36
                cmbBNeckDepth.Enabled = True

            Case 25, 27, 29, 31, 32, 33, 35, 41, 42, 43
                cmbBNeckDepth.Enabled = True

            Case Else
                cmbBNeckDepth.Enabled = False

        End Select

        ' Bustier and Sundress keep the neckline-based states. For example, Victorian with front
        ' 22 ends with front depth enabled again, while width, point and split stay locked.
        Select Case udtStyleText.UStyle
            Case "Bustier", "Sundress"

            Case "Victorian", "Strapped"
                ResetNeckPoint(False)

                cmbFNeckDepth.Enabled = True
                cmbBNeckDepth.Enabled = True
                cmbNeckWidth.Enabled = False
                cmbNeckPoint.Enabled = False
                cmbNeckSplit.Enabled = False

            Case "Criss Cross", "Wrap Dress"
                ResetNeckPoint(False)

                cmbFNeckDepth.Enabled = False
                cmbBNeckDepth.Enabled = True
                cmbNeckWidth.Enabled = True
                cmbNeckPoint.Enabled = False
                cmbNeckSplit.Enabled = False

            Case "One Shoulder"
                ResetNeckPoint(False)

                cmbFNeckDepth.Enabled = False
                cmbBNeckDepth.Enabled = False
                cmbNeckWidth.Enabled = True
                cmbNeckPoint.Enabled = False
                cmbNeckSplit.Enabled = False

            Case "Warm Up", "Off Shoulder", "Inset Yoke", "Scarf Wrap", "Tie Top", "Bib Top", "Shrug", "Overalls", "Pleated", "Bias Cut Slip", "Hoodie", "Hooded Wrap", "Strapless", "Chemise", "Bolero Vest", "Bolero", "Kimono Robe", "Twist", "Peasant", "Empire Sundress", "Camisole", "Empire Peasant", "Belted", "Layered Cape", "Crossover Wrap", "Deco Cape", "Pleated Capelet", "Petal Capelet", "Wench Cape"
                ResetNeckPoint(False)

                cmbFNeckDepth.Enabled = False
                cmbBNeckDepth.Enabled = False
                cmbNeckWidth.Enabled = False
                cmbNeckPoint.Enabled = False
                cmbNeckSplit.Enabled = False

        End Select

    End Sub

    ''' <summary>
    ''' Lapel style 2 enables peak depth and both notch buttons. Style 3 locks them and forces notch
    ''' shape 1 "Straight". Any other lapel allows both notch shapes without peak depth.
    ''' </summary>
    Friend Sub EnableLapelStyles()
        Select Case udtStyle.LapelStyle
            Case 2
                cmbPeakDepth.Enabled = True
                CollarNotchBtns(1).Enabled = True
                CollarNotchBtns(2).Enabled = True

            Case 3
                cmbPeakDepth.Enabled = False
                CollarNotchBtns(1).Enabled = False
                CollarNotchBtns(2).Enabled = False

                udtStyle.NotchShape = 1
                udtStyleText.NotchShape = "Straight"

                ' Checked after NotchShape is set, so button 1 is the one checked, and
                ' CollarNotchBtns must contain index 1.
                CollarNotchBtns(udtStyle.NotchShape).Checked = True

            Case Else
                cmbPeakDepth.Enabled = False
                CollarNotchBtns(1).Enabled = True
                CollarNotchBtns(2).Enabled = True

        End Select
    End Sub

    ''' <summary>
    ''' Applies only the front-to-back neckline, closure and collar pairings of SetFrontNeckStyles,
    ''' without its pre-pass, resets, button changes or enablers. Front 11 sets Notched
    ''' unconditionally here, and fronts 15 and 7 leave the back closure buttons alone. It neither
    ''' reads gbLoadStyle nor raises a gbSet flag, and it has no Try.
    ''' </summary>
    Friend Sub SetNecklinesForLoadStyle()

        ' Closures based solely on openings
        Select Case udtStyle.FNeckline
            Case 33
                udtStyle.BNeckline = 17
                udtStyleText.BNeckline = "Crew"

            Case 29
                udtStyle.UClosure = 11
                udtStyle.LClosure = 11
                udtStyleText.UClosure = "Vee Front"
                udtStyleText.LClosure = "Vee Front"

            Case 30, 59
                udtStyle.UClosure = 12
                udtStyle.LClosure = 12
                udtStyleText.UClosure = "Diagonal"
                udtStyleText.LClosure = "Diagonal"

            Case 17
                udtStyle.BNeckline = 4

            Case 4
                udtStyle.BNeckline = 4

            Case 15
                udtStyle.BNeckline = 11

            Case 7
                udtStyle.BNeckline = 10

            Case 56
                udtStyle.BNeckline = 47
                udtStyleText.BNeckline = "Tunic"

            Case 11
                udtStyle.CollarStyle = 26
                udtStyleText.CollarStyle = "Notched"

            Case 12
                udtStyle.CollarStyle = 27
                udtStyleText.CollarStyle = "Shawl"

            Case 34, 35, 57
                cmbCollar.Enabled = True

            Case 13
                udtStyle.UClosure = 13
                udtStyleText.UClosure = "Surplice"
                udtStyle.LClosure = 13
                udtStyleText.LClosure = "Surplice"

            Case 14
                udtStyle.UClosure = 14
                udtStyleText.UClosure = "Band"
                udtStyle.LClosure = 14
                udtStyleText.LClosure = "Band"

            Case 22
                udtStyle.BNeckline = 16

            Case 23
                udtStyle.BNeckline = 13

        End Select

    End Sub

End Module
