''' <summary>
''' Sets up the garment-editing form for the style named in udtStyleText.UStyle. The routines match
''' that name against fixed lists and turn controls on or off. When an option is turned off, most of
''' them also zero or uncheck its control and the matching udtSetting or udtStyle field, so the
''' screen and the stored data agree. The routines share the global style, setting and garment-type
''' state and depend on one another through it: hem shape and hemline treatment block each other, a
''' positive tummy adjustment forces the waist fit, and casing reads the waist fit. Later writes
''' win, so the order in which callers run these routines, and the order of blocks inside each one,
''' decides the final enabled state.
''' </summary>
Module modEnableByStyle

    ''' <summary>
    ''' Most branches set ArmholeType and call EnableArmShape first, then individual Enabled lines
    ''' follow, so those later lines override whatever the group call set. A style matching no Case
    ''' changes nothing except clearing gbResetShoulderLength. Shown values are the stored value
    ''' times udtGlobal.dUnits, rounded to udtGlobal.RoundUnits places; for example a stored 1.25
    ''' with dUnits 2 and RoundUnits 1 shows as 2.5.
    ''' </summary>
    Friend Sub EnableArmShapeByStyle()

        Try

            Select Case udtStyleText.UStyle
                ' These styles keep their current ArmholeType unless a shoulder reset was
                ' requested. The reset to type 1 and to the default shoulder length happens only
                ' when gbLoadStyle is False, so a loaded style keeps its saved values.
                Case "Classic", "Box", "Cardigan", "Trench Coat", "Peplum", "Tail Coat"
                    EnableArmShape(True)
                    If gbLoadStyle = False And gbResetShoulderLength = True Then
                        udtStyle.ArmholeType = 1
                        udtSetting.ShoulderLength = udtDefault.ShoulderLength
                        ' Only the displayed text is rounded; udtSetting keeps the unrounded
                        ' default.
                        cmbShoulderLength.Text = Math.Round(udtSetting.ShoulderLength * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString()
                    End If

                ' Blazer matches the group above but also locks the side arm point at 0, whatever
                ' gbLoadStyle is.
                Case "Blazer"
                    EnableArmShape(True)
                    If gbLoadStyle = False And gbResetShoulderLength = True Then
                        udtStyle.ArmholeType = 1
                        udtSetting.ShoulderLength = udtDefault.ShoulderLength
                        cmbShoulderLength.Text = Math.Round(udtSetting.ShoulderLength * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString()
                    End If
                    cmbSideArmPoint.Enabled = False
                    udtSetting.SideArmPoint = 0
                    cmbSideArmPoint.Text = "0"

                ' ArmholeType 2 and the group lock are applied even while loading; only the
                ' shoulder-length repair is skipped then. When not loading, a zero or negative
                ' shoulder length becomes 1, so these styles leave this branch with a positive
                ' value.
                Case "Tee Shirt", "Bike Shirt", "Side Placket"
                    udtStyle.ArmholeType = 2
                    EnableArmShape(False)
                    If gbLoadStyle = False Then
                        If udtSetting.ShoulderLength <= 0 Then
                            udtSetting.ShoulderLength = 1
                            cmbShoulderLength.Text = Math.Round(udtSetting.ShoulderLength * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString()
                        End If

                    End If

                ' This is like the tee group but with type 3. When not loading, it also sets
                ' ArmDropSetting to 1 unconditionally, replacing any arm drop the user had.
                ' cmbRuffleWidth is enabled after EnableArmShape(False), so it ends up enabled
                ' here whatever that call did to it.
                Case "Sweatshirt"
                    udtStyle.ArmholeType = 3
                    EnableArmShape(False)
                    cmbRuffleWidth.Enabled = True
                    If gbLoadStyle = False Then
                        If udtSetting.ShoulderLength <= 0 Then
                            udtSetting.ShoulderLength = 1
                            cmbShoulderLength.Text = Math.Round(udtSetting.ShoulderLength * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString()

                        End If
                        udtSetting.ArmDropSetting = 1
                        cmbArmhole.Text = Math.Round(udtSetting.ArmDropSetting * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString()
                    End If


                ' Panel styles lock both the side arm point and the shoulder point at 0 but leave
                ' shoulder length and shoulder height as they were.
                Case "Panel", "Panel Shirt"
                    udtStyle.ArmholeType = 1
                    EnableArmShape(True)
                    cmbSideArmPoint.Enabled = False
                    udtSetting.SideArmPoint = 0
                    cmbSideArmPoint.Text = "0"
                    cmbShoulderPoint.Enabled = False
                    cmbShoulderPoint.Text = "0"
                    udtSetting.ShoulderPoint = 0

                ' Wrap Shirt turns off the armhole combo and all four shoulder and arm-point
                ' combos, and zeroes their values both stored and shown; unlike the tee group,
                ' this runs even while a style is loading.
                Case "Wrap Shirt"
                    udtStyle.ArmholeType = 0
                    EnableArmShape(False)
                    cmbArmhole.Enabled = False
                    cmbShoulderHeight.Enabled = False
                    cmbShoulderLength.Enabled = False
                    cmbShoulderPoint.Enabled = False
                    cmbSideArmPoint.Enabled = False
                    udtSetting.SideArmPoint = 0
                    cmbSideArmPoint.Text = "0"
                    udtSetting.ShoulderHeight = 0
                    cmbShoulderHeight.Text = "0"
                    udtSetting.ShoulderLength = 0
                    cmbShoulderLength.Text = "0"
                    udtSetting.ShoulderPoint = 0
                    cmbShoulderPoint.Text = "0"

                ' Bolero keeps shoulder length editable but locks shoulder height and shoulder
                ' point at 0.
                Case "Bolero"
                    udtStyle.ArmholeType = 1
                    EnableArmShape(True)
                    cmbShoulderHeight.Enabled = False
                    udtSetting.ShoulderHeight = 0
                    cmbShoulderHeight.Text = "0"
                    cmbShoulderPoint.Enabled = False
                    cmbShoulderPoint.Text = "0"
                    udtSetting.ShoulderPoint = 0

                ' Vests and tanks push shoulder length the opposite way from the tee group: when
                ' not loading, a zero or positive value is forced to -1, so 0.5 becomes -1 and the
                ' branch leaves it negative.
                Case "Classic Vest", "Bolero Vest", "Tank", "Formal Vest", "Banded Tank"
                    udtStyle.ArmholeType = 4
                    EnableArmShape(True)
                    cmbDartWidth.Enabled = False
                    cmbSideArmPoint.Enabled = False
                    udtSetting.SideArmPoint = 0
                    cmbSideArmPoint.Text = "0"
                    If gbLoadStyle = False Then
                        If udtSetting.ShoulderLength >= 0 Then
                            udtSetting.ShoulderLength = -1
                            cmbShoulderLength.Text = Math.Round(udtSetting.ShoulderLength * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString()
                        End If
                    End If

                ' Dress Shirt enables the arm group, then switches off dart width, shoulder
                ' height, shoulder point and side arm point, zeroing the last three; shoulder
                ' length stays editable.
                Case "Dress Shirt"
                    udtStyle.ArmholeType = 2
                    EnableArmShape(True)
                    cmbDartWidth.Enabled = False
                    cmbShoulderHeight.Enabled = False
                    cmbShoulderPoint.Enabled = False
                    cmbSideArmPoint.Enabled = False
                    cmbSideArmPoint.Text = "0"
                    udtSetting.SideArmPoint = 0
                    cmbShoulderHeight.Text = "0"
                    udtSetting.ShoulderHeight = 0
                    cmbShoulderPoint.Text = "0"
                    udtSetting.ShoulderPoint = 0

                ' Coveralls only disable shoulder height and dart width and do not zero
                ' ShoulderHeight, so a previous height stays in udtSetting.
                Case "Coveralls"
                    udtStyle.ArmholeType = 2
                    EnableArmShape(True)
                    cmbShoulderHeight.Enabled = False
                    cmbDartWidth.Enabled = False
                ' Jeans repair shoulder length only when it is exactly 0, and they do so even
                ' during style loading; a negative value, such as the -1 set by the vest branch,
                ' is kept.
                Case "Jeans"
                    udtStyle.ArmholeType = 2
                    EnableArmShape(False)
                    cmbDartWidth.Enabled = False
                    cmbSideArmPoint.Enabled = False
                    udtSetting.SideArmPoint = 0
                    cmbSideArmPoint.Text = "0"
                    If udtSetting.ShoulderLength = 0 Then
                        udtSetting.ShoulderLength = 1 'default shoulder length to 1 for jeans since there is no front/back shoulder notch
                        cmbShoulderLength.Text = Math.Round(udtSetting.ShoulderLength * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString()
                    End If

                ' These styles force ArmholeType 5 and set the sleeve style text to Oversized,
                ' replacing any sleeve text chosen earlier. Only the text form is set; the numeric
                ' udtStyle.SleeveStyle is left as it is. All shoulder and arm-point inputs are
                ' then disabled and zeroed.
                Case "Casual Shirt", "Caftan", "Casual", "Oversized Shirt", "Oversized", "Hoodie"
                    udtStyle.ArmholeType = 5
                    udtStyleText.SleeveStyle = "Oversized"
                    EnableArmShape(False)
                    cmbArmhole.Enabled = False
                    cmbDartWidth.Enabled = False
                    cmbShoulderLength.Enabled = False
                    cmbShoulderHeight.Enabled = False
                    cmbShoulderPoint.Enabled = False
                    cmbSideArmPoint.Enabled = False
                    udtSetting.SideArmPoint = 0
                    cmbSideArmPoint.Text = "0"
                    cmbShoulderLength.Text = "0"
                    udtSetting.ShoulderLength = 0
                    cmbShoulderHeight.Text = "0"
                    udtSetting.ShoulderHeight = 0
                    cmbShoulderPoint.Text = "0"
                    udtSetting.ShoulderPoint = 0

                ' Leotard and Bodysuit share type 3 with Sweatshirt but get none of its ruffle or
                ' arm-drop handling; only the side arm point is locked at 0.
                Case "Leotard", "Bodysuit"
                    udtStyle.ArmholeType = 3
                    EnableArmShape(False)
                    cmbSideArmPoint.Enabled = False
                    udtSetting.SideArmPoint = 0
                    cmbSideArmPoint.Text = "0"

                ' The Kimono, Dolman and Raglan branches set the numeric udtStyle.SleeveStyle and
                ' its text together, so the two stay matched, and then lock the shoulder inputs at
                ' 0.
                Case "Kimono", "Hooded Wrap"
                    udtStyle.ArmholeType = 8
                    udtStyle.SleeveStyle = 16
                    udtStyleText.SleeveStyle = "Kimono"
                    EnableArmShape(False)
                    cmbArmhole.Enabled = False
                    cmbShoulderLength.Enabled = False
                    cmbShoulderHeight.Enabled = False
                    cmbShoulderPoint.Enabled = False
                    cmbSideArmPoint.Enabled = False
                    udtSetting.SideArmPoint = 0
                    cmbSideArmPoint.Text = "0"
                    cmbShoulderLength.Text = "0"
                    udtSetting.ShoulderLength = 0
                    cmbShoulderHeight.Text = "0"
                    udtSetting.ShoulderHeight = 0
                    cmbShoulderPoint.Text = "0"
                    udtSetting.ShoulderPoint = 0

                Case "Dolman"
                    udtStyle.ArmholeType = 7
                    udtStyle.SleeveStyle = 13
                    udtStyleText.SleeveStyle = "Dolman"
                    EnableArmShape(False)
                    cmbArmhole.Enabled = False
                    cmbShoulderLength.Enabled = False
                    cmbShoulderHeight.Enabled = False
                    cmbShoulderPoint.Enabled = False
                    cmbSideArmPoint.Enabled = False
                    udtSetting.SideArmPoint = 0
                    cmbSideArmPoint.Text = "0"
                    cmbShoulderLength.Text = "0"
                    udtSetting.ShoulderLength = 0
                    cmbShoulderHeight.Text = "0"
                    udtSetting.ShoulderHeight = 0
                    cmbShoulderPoint.Text = "0"
                    udtSetting.ShoulderPoint = 0

                ' Raglan also sets RaglanStyle to One Piece. Unlike Kimono and Dolman, it leaves
                ' cmbArmhole as EnableArmShape(False) left it.
                Case "Raglan", "Warm Up"
                    udtStyle.ArmholeType = 6
                    udtStyle.SleeveStyle = 12
                    udtStyleText.SleeveStyle = "Raglan"
                    udtStyleText.RaglanStyle = "One Piece"
                    EnableArmShape(False)
                    cmbShoulderLength.Enabled = False
                    cmbShoulderHeight.Enabled = False
                    cmbShoulderPoint.Enabled = False
                    cmbSideArmPoint.Enabled = False
                    udtSetting.SideArmPoint = 0
                    cmbSideArmPoint.Text = "0"
                    cmbShoulderLength.Text = "0"
                    udtSetting.ShoulderLength = 0
                    cmbShoulderHeight.Text = "0"
                    udtSetting.ShoulderHeight = 0
                    cmbShoulderPoint.Text = "0"
                    udtSetting.ShoulderPoint = 0

                ' Cape, Overalls and Poncho get ArmholeType 0 like Wrap Shirt, and they also
                ' disable dart width.
                Case "Cape", "Overalls", "Poncho"
                    udtStyle.ArmholeType = 0
                    EnableArmShape(False)
                    cmbArmhole.Enabled = False
                    cmbDartWidth.Enabled = False
                    cmbShoulderLength.Enabled = False
                    cmbShoulderHeight.Enabled = False
                    cmbShoulderPoint.Enabled = False
                    cmbSideArmPoint.Enabled = False
                    udtSetting.SideArmPoint = 0
                    cmbSideArmPoint.Text = "0"
                    cmbShoulderLength.Text = "0"
                    udtSetting.ShoulderLength = 0
                    cmbShoulderHeight.Text = "0"
                    udtSetting.ShoulderHeight = 0
                    cmbShoulderPoint.Text = "0"
                    udtSetting.ShoulderPoint = 0

            End Select
            ' The reset request is cleared on every pass that ends without an exception, whether
            ' or not a branch used it, so shoulder length is not reset again until the flag is set
            ' anew. If an exception is thrown, the flag stays set.
            gbResetShoulderLength = False
        Catch ex As Exception
            ' The method name from reflection labels the report passed to GeneralError; this catch
            ' does not rethrow, so the caller carries on with whatever state was reached before
            ' the failure.
            Dim sModuleName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sModuleName, ex)
        End Try

    End Sub

    ''' <summary>
    ''' This only turns the yoke checkboxes on, and only for four styles; every other style leaves
    ''' them in their previous state, so this routine never disables them.
    ''' </summary>
    Friend Sub EnableYokesByStyle()

        Select Case udtStyleText.UStyle

            Case "Classic", "Tee Shirt", "Dolman", "Box"

                chkFYoke.Enabled = True
                chkBYoke.Enabled = True

        End Select

    End Sub

    ''' <summary>
    ''' For the listed styles the tummy adjustment is zeroed and locked. Every other style
    ''' re-enables it but keeps its current value. Run before EnableWaistFitByStyle, this zeroing
    ''' stops a stale positive TummyAdj from forcing waist fit 3 there.
    ''' </summary>
    Friend Sub EnableTummyAdjByStyle()

        Select Case udtStyleText.UStyle

            Case "Sweatshirt", "Oversized Shirt", "Casual Shirt", "Classic Vest", "Formal Vest", "Bolero Vest", "Dolman", "Kimono", "Raglan", "Wrap Shirt", "Hoodie", "Bike Shirt", "Panel Shirt", "Bolero", "Cape", "Panel", "Oversized", "Warm Up", "Tail Coat", "Jeans", "Cardigan", "Hooded Wrap", "Trench Coat", "Poncho"
                cmbTummyAdj.Text = "0"
                udtSetting.TummyAdj = 0
                cmbTummyAdj.Enabled = False
            Case Else
                cmbTummyAdj.Enabled = True
        End Select

    End Sub

    ''' <summary>
    ''' Listed styles uncheck casing, clear udtStyle.Casing and disable the width box, then exit
    ''' without changing chkCasing.Enabled. Every other style goes on to the waist-fit test.
    ''' </summary>
    Friend Sub EnableCasingByStyle()

        Select Case udtStyleText.UStyle

            Case "Oversized Shirt", "Caftan", "Classic Vest", "Formal Vest", "Bolero Vest", "Wrap Shirt", "Bike Shirt", "Panel Shirt", "Bolero", "Cape", "Panel", "Oversized", "Cardigan", "Trench Coat", "Poncho"
                chkCasing.Checked = False
                udtStyle.Casing = False
                cmbCasingWidth.Enabled = False

                Exit Sub

        End Select

        ' Casing is offered only for waist fit 3; any other fit disables, unchecks and clears it.
        ' Enabling here does not enable cmbCasingWidth, which this routine only ever disables.
        Select Case udtStyle.WaistFit
            Case 3
                chkCasing.Enabled = True
            Case Else
                chkCasing.Enabled = False
                chkCasing.Checked = False
                udtStyle.Casing = False

        End Select

    End Sub

    ''' <summary>
    ''' A positive tummy adjustment overrides the style lists: it calls EnableWaistFit(False, 3) and
    ''' returns. Zero or negative values fall through to the style test. The vest and leotard group
    ''' is locked to fit 1, and unlisted styles keep the current udtStyle.WaistFit with the control
    ''' enabled.
    ''' </summary>
    Friend Sub EnableWaistFitByStyle()

        If udtSetting.TummyAdj > 0 Then
            EnableWaistFit(False, 3)
            Exit Sub
        End If

        Select Case udtStyleText.UStyle

            Case "Box", "Cardigan", "Blazer", "Warm Up", "Jeans", "Oversized Shirt", "Casual Shirt", "Casual", "Sweatshirt", "Side Placket", "Caftan", "Wrap Shirt", "Hoodie", "Bike Shirt", "Panel Shirt", "Bolero", "Cape", "Panel", "Oversized", "Hooded Wrap", "Trench Coat", "Poncho", "Overalls"
                EnableWaistFit(False, 3)

            Case "Classic Vest", "Formal Vest", "Bolero Vest", "Leotard", "Bodysuit"
                EnableWaistFit(False, 1)

            Case Else
                EnableWaistFit(True, udtStyle.WaistFit)

        End Select

    End Sub

    ''' <summary>
    ''' Hem sweep is turned off for the listed styles; Classic turns it off only for garment type 4.
    ''' </summary>
    Friend Sub EnableHemSweepByStyle()

        Select Case udtStyleText.UStyle

            Case "Sweatshirt", "Side Placket", "Casual Shirt", "Oversized Shirt", "Caftan", "Classic Vest", "Formal Vest", "Bolero Vest", "Wrap Shirt", "Hoodie", "Bike Shirt", "Panel Shirt", "Blazer", "Bolero", "Cape", "Panel", "Oversized", "Casual", "Warm Up", "Tail Coat", "Peplum", "Jeans", "Cardigan", "Hooded Wrap", "Poncho"
                EnableHemlineSweep(False)

            Case "Classic"
                Select Case giGarmentType
                    Case 4
                        EnableHemlineSweep(False)
                    Case Else
                        EnableHemlineSweep(True)
                End Select

            ' Trench Coat disables the control and also forces sweep value 2 with the text Flared,
            ' then checks the button at that index, so HemSweepBtns must contain index 2.
            Case "Trench Coat"
                'Trench Coat should be flared style
                EnableHemlineSweep(False)
                udtStyle.HemlineSweep = 2
                udtStyleText.HemlineSweep = "Flared"
                HemSweepBtns(udtStyle.HemlineSweep).Checked = True

            Case Else
                EnableHemlineSweep(True)

        End Select

    End Sub

    ''' <summary>
    ''' Decides which hem-shape buttons are usable. When the current shape is no longer available,
    ''' it resets it to 1, Straight, updating the number, the text and the checked button together.
    ''' For example, Banded Tank with HemShape 5 ends with HemShape 1 and button 1 checked.
    ''' </summary>
    Friend Sub EnableHemShapeByStyle()

        Select Case udtStyleText.UStyle

            Case "Sweatshirt", "Oversized Shirt", "Caftan", "Classic Vest", "Formal Vest", "Bolero Vest", "Wrap Shirt", "Hoodie", "Bike Shirt", "Panel Shirt", "Bolero", "Cape", "Oversized", "Tail Coat", "Peplum", "Jeans", "Hooded Wrap", "Trench Coat", "Poncho"
                EnableHemShape(False)

            Case "Banded Tank"
                EnableHemShape(True)
                HemShapeBtns(5).Enabled = False
                HemShapeBtns(4).Enabled = False
                Select Case udtStyle.HemShape
                    Case 4, 5
                        udtStyle.HemShape = 1
                        udtStyleText.HemShape = "Straight"
                        HemShapeBtns(1).Checked = True
                    Case Else
                        'hem shape is valid
                End Select

            Case "Side Placket"
                EnableHemShape(True)
                HemShapeBtns(5).Enabled = False
                Select Case udtStyle.HemShape
                    Case 5
                        udtStyle.HemShape = 1
                        udtStyleText.HemShape = "Straight"
                        HemShapeBtns(1).Checked = True
                    Case Else
                        'hem shape is valid
                End Select

            ' Dress Shirt never calls EnableHemShape, so every button except 4 keeps whatever
            ' state an earlier call left.
            Case "Dress Shirt"
                HemShapeBtns(4).Enabled = False
                Select Case udtStyle.HemShape
                    Case 4
                        udtStyle.HemShape = 1
                        udtStyleText.HemShape = "Straight"
                        HemShapeBtns(1).Checked = True
                    Case Else
                        'hem shape is valid
                End Select

            ' For garment type 4 these styles allow only Straight, plus button 4 when UClosure is
            ' 1, 2, 3 or 14; other closures reset shapes 2 to 5 to Straight. Any other garment
            ' type enables every shape.
            Case "Classic", "Blazer", "Panel", "Cardigan"
                Select Case giGarmentType
                    Case 4
                        HemShapeBtns(1).Enabled = True
                        HemShapeBtns(2).Enabled = False
                        HemShapeBtns(3).Enabled = False
                        HemShapeBtns(5).Enabled = False
                        Select Case udtStyle.UClosure
                            Case 1, 2, 3, 14
                                'closure is valid
                                HemShapeBtns(4).Enabled = True
                            Case Else
                                HemShapeBtns(4).Enabled = False
                                Select Case udtStyle.HemShape
                                    Case 2, 3, 4, 5
                                        udtStyle.HemShape = 1
                                        udtStyleText.HemShape = "Straight"
                                        HemShapeBtns(udtStyle.HemShape).Checked = True
                                    Case Else
                                        'hem shape is valid
                                End Select

                        End Select

                    Case Else
                        EnableHemShape(True)
                End Select

            Case Else 'most styles
                EnableHemShape(True)
        End Select

        'disable for applied hemline treatments
        If udtStyle.HemlineTreatment > 0 Then
            ' This runs after the style choice, so an applied treatment overrides every branch
            ' above, including those that enabled buttons. It pairs with
            ' EnableHemlineTreatmentByStyle, which blocks treatments when HemShape is above 1, so
            ' shape and treatment exclude each other.
            EnableHemShape(False)
        End If

    End Sub

    ''' <summary>
    ''' Listed styles never offer hem treatments. For the others, a HemShape above 1, which is
    ''' anything but Straight, blocks treatments, while 0 or 1 enables them.
    ''' </summary>
    Friend Sub EnableHemlineTreatmentByStyle()

        Select Case udtStyleText.UStyle

            Case "Cape", "Sweatshirt", "Dress Shirt", "Caftan", "Classic Vest", "Formal Vest", "Bolero Vest", "Wrap Shirt", "Bike Shirt", "Bolero", "Tail Coat", "Jeans", "Hooded Wrap", "Poncho"
                EnableHemTreatment(False)
                Exit Sub
        End Select

        If udtStyle.HemShape > 1 Then
            EnableHemTreatment(False)
        Else
            EnableHemTreatment(True)
        End If

    End Sub

    ''' <summary>
    ''' Front and back center extensions always switch together: both off for the listed styles,
    ''' both on for all others.
    ''' </summary>
    Friend Sub EnableCenterExtensionByStyle()

        Select Case udtStyleText.UStyle

            Case "Dress Shirt", "Caftan", "Sweatshirt", "Oversized Shirt", "Classic Vest", "Formal Vest", "Bolero Vest", "Wrap Shirt", "Box", "Oversized", "Blazer", "Jeans", "Bolero", "Hoodie", "Hooded Wrap", "Motorcycle", "Peplum", "Poncho", "Bike Shirt", "Tail Coat"
                EnableCfExtension(False)
                EnableCbExtension(False)

            Case Else
                EnableCfExtension(True)
                EnableCbExtension(True)

        End Select

    End Sub

    ''' <summary>
    ''' Only garment type 4 is handled; for any other garment type the center-back shape control is
    ''' left untouched. The first list and Case Else both enable, so only the second list changes
    ''' the outcome.
    ''' </summary>
    Friend Sub EnableCenterBackShapeByStyle()

        Select Case giGarmentType
            Case 4
                Select Case udtStyleText.UStyle
                    Case "Classic", "Tee Shirt", "Casual Shirt", "Classic Vest", "Formal Vest", "Bolero Vest", "Wrap Shirt", "Sweatshirt", "Panel Shirt", "Dress Shirt", "Oversized Shirt", "Caftan", "Casual", "Bike Shirt"
                        EnableCbShape(True)
                    Case "Box", "Cape", "Oversized", "Panel", "Jeans", "Bolero", "Peplum", "Warm Up", "Hoodie", "Hooded Wrap", "Motorcycle", "Trench Coat", "Poncho", "Tail Coat", "Cardigan"
                        EnableCbShape(False)
                    Case Else
                        EnableCbShape(True)
                End Select

        End Select

    End Sub

    ''' <summary>
    ''' A chain of checks in which each later block can override an earlier one. Example: Classic,
    ''' garment type 4, BClosure 1, HemShape 2. The first block enables the kick pleat, BClosure 1
    ''' clears only the box pleat, and the hem-shape check at the end disables and unchecks the kick
    ''' pleat.
    ''' </summary>
    Friend Sub EnablePleatsByStyle()

        Try

            If giGarmentType = 4 Then
                Select Case udtStyleText.UStyle
                    Case "Peplum", "Tail Coat", "Bolero", "Jeans", "Hooded Wrap", "Poncho"
                        chkBKickPleat.Enabled = False
                        chkBKickPleat.Checked = False
                        udtStyle.BKickPleat = False

                    Case Else
                        chkBKickPleat.Enabled = True

                End Select
            End If

            ' Only BClosure 0 enables the center-back box pleat. A value of 1 clears it, and 2 to
            ' 4 clear both it and the kick pleat. Other values leave both as they were.
            Select Case udtStyle.BClosure
                Case 0
                    chkCbBoxPleat.Enabled = True
                Case 1
                    chkCbBoxPleat.Enabled = False
                    chkCbBoxPleat.Checked = False
                    udtStyle.CbBoxPleat = False
                Case 2, 3, 4
                    chkCbBoxPleat.Enabled = False
                    chkCbBoxPleat.Checked = False
                    udtStyle.CbBoxPleat = False
                    chkBKickPleat.Enabled = False
                    chkBKickPleat.Checked = False
                    udtStyle.BKickPleat = False
            End Select

            ' Back necklines 2 to 4 also clear the box pleat, even if BClosure 0 enabled it just
            ' above.
            Select Case udtStyle.BNeckline
                Case 2, 3, 4
                    chkCbBoxPleat.Enabled = False
                    chkCbBoxPleat.Checked = False
                    udtStyle.CbBoxPleat = False
                Case Else

            End Select

            ' The front box pleat is only ever disabled in this routine; no path here turns it
            ' back on.
            Select Case udtStyle.CollarStyle
                Case 10, 28 'full collar, vee collar
                    chkCfBoxPleat.Enabled = False
                    chkCfBoxPleat.Checked = False
                    udtStyle.CFBoxPleat = False
                Case Else

            End Select

            ' This style-based clearing comes after the closure and neckline checks, so for these
            ' styles the box pleat ends up off even when BClosure is 0.
            Select Case udtStyleText.UStyle
                Case "Sweatshirt", "Classic Vest", "Formal Vest", "Bolero Vest", "Wrap Shirt", "Hoodie", "Bike Shirt", "Bolero", "Jeans", "Banded Tank", "Hooded Wrap", "Poncho"
                    chkCbBoxPleat.Enabled = False
                    chkCbBoxPleat.Checked = False
                    udtStyle.CbBoxPleat = False
                Case Else

            End Select

            ' This block runs after the closure check. For the listed styles with garment type 4
            ' it enables the kick pleat, except for Peplum and for BClosure 2, 3 or 4, which
            ' disabled it above.
            If giGarmentType = 4 AndAlso Not (udtStyle.BClosure >= 2 AndAlso udtStyle.BClosure <= 4) Then
                Select Case udtStyleText.UStyle
                    Case "Classic", "Box", "Blazer", "Weskit", "Panel", "Dolman", "Kimono", "Raglan", "Side Placket", "Cape", "Trench Coat"
                        chkBKickPleat.Enabled = True
                    Case Else

                End Select
            End If

            ' HemShape 2 or 100 clears the kick pleat at the very end, overriding every enable
            ' above for any garment type and style.
            Select Case udtStyle.HemShape
                Case 2, 100
                    chkBKickPleat.Enabled = False
                    chkBKickPleat.Checked = False
                    udtStyle.BKickPleat = False
                Case Else
            End Select

        Catch ex As Exception
            Dim sModuleName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sModuleName, ex)
        End Try

    End Sub

End Module
