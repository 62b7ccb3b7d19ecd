''' <summary>
''' Drives the collar controls from the current garment choices held in udtStyle, udtStyleText,
''' udtSetting and giGarmentType. EnableCollarsTab runs the steps in order: LoadCollarsListBox
''' decides whether lstCollarStyles is usable and fills it through one of the builder routines.
''' SetCollarStyles then enables the width, points, spread and band combos for the chosen collar
''' style and brings front closures and back necklines into line with it. The collar width is then
''' shown in display units. The shared flag gbSetCollars is True while SetCollarStyles runs, and
''' LoadCollarsListBox does not rebuild the list items while it is True. Each builder clears the
''' list before adding names, so a neckline code with no matching case leaves an empty list, and
''' most routines pass exceptions to GeneralError with their own method name.
''' </summary>
Module modCollarsNavigation

    ''' <summary>
    ''' The list is loaded before SetCollarStyles raises gbSetCollars, so this first call can still
    ''' rebuild the items; running SetCollarStyles first would leave the old items in place until
    ''' the flag dropped again.
    ''' </summary>
    Friend Sub EnableCollarsTab()

        LoadCollarsListBox()

        SetCollarStyles()

        ' A width of zero counts as unset and is replaced by the default, so the combo shows the
        ' default width rather than 0.
        If udtSetting.CollarWidth = 0 Then
            udtSetting.CollarWidth = udtDefault.CollarWidth
        End If

        ' The stored width is multiplied by udtGlobal.dUnits and rounded to udtGlobal.RoundUnits
        ' decimal places. Math.Round sends exact halves to the even digit, so a width of 0.625
        ' with dUnits 1 and RoundUnits 2 shows as 0.62.
        cmbCollar.Text = Math.Round(udtSetting.CollarWidth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
    End Sub

    ''' <summary>
    ''' Sets which collar combos apply to udtStyle.CollarStyle and brings closures and back
    ''' necklines into line with it. Every combo starts disabled and only the matching case turns
    ''' some back on. For example, style 0 has no case and leaves all five off, unless the front
    ''' neckline check below enabled cmbCollar.
    ''' </summary>
    Friend Sub SetCollarStyles()

        Try

            ' Raised for the whole routine so that LoadCollarsListBox, if any call below reaches
            ' it, leaves the current list items alone instead of clearing and refilling them.
            gbSetCollars = True

            ' Garment type 12 skips both closure refreshes and the width change. For the other
            ' types, each closure side is re-enabled by style only when its gbSetFrontClosure or
            ' gbSetBackClosure flag is False.
            If giGarmentType <> 12 And gbSetFrontClosure = False Then
                modClosuresNavigation.EnableFrontClosuresByStyle()
            End If

            If giGarmentType <> 12 And gbSetBackClosure = False Then
                modClosuresNavigation.EnableBackClosuresByStyle()
            End If

            If giGarmentType <> 12 Then
                modChangeSettings.ChangeCollarWidth()
            End If

            ' Unlike the width change, the band change runs for every garment type, including 12.
            modChangeSettings.ChangeCollarBand()

            ' Clearing all five first means each case below only lists the combos it needs. Any
            ' combo a case does not name stays off.
            cmbCollar.Enabled = False
            cmbCollarPoints.Enabled = False
            cmbCollarSpread.Enabled = False
            cmbCollarBandHeight.Enabled = False
            cmbCollarBandWidth.Enabled = False

            ' Front necklines 17, 20 and 24 enable the width combo no matter which collar style is
            ' chosen. Style 31 below still switches it back off, because it runs later.
            Select Case udtStyle.FNeckline
                Case 17, 20, 24
                    cmbCollar.Enabled = True
            End Select

            ' Each collar style code picks its combos. Codes with no case here keep only what the
            ' front neckline check allowed.
            Select Case udtStyle.CollarStyle

                Case 1
                    cmbCollar.Enabled = True
                    cmbCollarPoints.Enabled = True
                    cmbCollarSpread.Enabled = True

                Case 2
                    cmbCollar.Enabled = True
                    cmbCollarPoints.Enabled = True

                Case 30

                    cmbCollar.Enabled = True
                    cmbCollarSpread.Enabled = True

                Case 3, 4, 6, 7, 12, 13, 14, 18, 21, 22, 24, 25, 29, 32, 34, 41, 44, 45, 46, 47, 48, 49

                    cmbCollar.Enabled = True

                Case 36

                    cmbCollar.Enabled = True
                    cmbCollarSpread.Enabled = True
                    ' Style 36 always overwrites any earlier spread with -2. The value is written
                    ' back scaled by dUnits but not rounded, so with dUnits 1 the combo reads
                    ' "-2".
                    udtSetting.CollarSpread = -2
                    cmbCollarSpread.Text = (udtSetting.CollarSpread * udtGlobal.dUnits).ToString

                Case 9

                    ' Style 9 turns front closures off as well as enabling the width combo.
                    EnableFrontClosures(False)

                    cmbCollar.Enabled = True

                Case 5

                    ' For style 5 the back neckline decides: the open-back codes get the width
                    ' combo, and every other back neckline gets band width and height instead.
                    Select Case udtStyle.BNeckline

                        Case 2, 3, 5, 6, 23, 26, 28, 29, 32, 33, 36, 37, 38, 44

                            cmbCollar.Enabled = True

                        Case Else

                            cmbCollarBandWidth.Enabled = True
                            cmbCollarBandHeight.Enabled = True
                    End Select

                Case 63

                    ' Besides disabling front closures, style 63 resets the front closure option
                    ' when a closure code is already set. With UClosure 0 there is nothing to
                    ' reset.
                    EnableFrontClosures(False)

                    If udtStyle.UClosure <> 0 Then
                        modResetComponentOptions.ResetFrontClosureOption()
                    End If

                    cmbCollar.Enabled = True

                Case 8, 37

                    cmbCollar.Enabled = True

                Case 11, 40

                    ' cmbButton is enabled here but is not in the group disabled at the top, so
                    ' for every other style it keeps whatever state other code left it in.
                    EnableFrontClosures(False)

                    cmbCollar.Enabled = True
                    cmbCollarPoints.Enabled = True
                    cmbButton.Enabled = True

                ' These two styles use band height and width only, and the width combo stays off
                ' unless the front neckline check enabled it.
                Case 16, 39

                    cmbCollarBandHeight.Enabled = True
                    cmbCollarBandWidth.Enabled = True

                Case 17

                    ' Style 17 exposes only band height; band width stays disabled.
                    cmbCollarBandHeight.Enabled = True

                Case 19

                    cmbCollar.Enabled = True

                Case 20

                    EnableFrontClosures(False)
                    ' Style 20 is the only case that enables back closures, while front closures
                    ' are turned off.
                    EnableBackClosures(True)

                    cmbCollar.Enabled = True  ' arbitrarily enable the combo, but do not add any collars

                Case 31

                    ' Overrides the front neckline rule above, so style 31 never leaves the width
                    ' combo enabled.
                    cmbCollar.Enabled = False

            End Select

            ' Any chosen collar (code above 0) lets the back neckline limit closures and
            ' necklines. A code of 0 or below restores both back necklines and front closures by
            ' style.
            If udtStyle.CollarStyle > 0 Then

                Select Case udtStyle.BNeckline

                    ' For open-back codes, front closures are disabled and UClosure is forced to
                    ' 0. The text is set to "No Closure" and the button at index 0 of UClosureBtns
                    ' is checked, so the stored value, its text and the radio buttons agree.
                    Case 2, 3, 5, 6, 23, 26, 28, 29, 32, 33, 36, 37, 38, 44

                        EnableBackNecklinesByStyle()
                        EnableFrontClosures(False)
                        udtStyle.UClosure = 0
                        udtStyleText.UClosure = "No Closure"
                        UClosureBtns(udtStyle.UClosure).Checked = True

                    ' These back necklines keep their style-based choices and the front closure is
                    ' left as it is.
                    Case 14, 15, 17, 18, 19, 20, 22, 25, 31

                        modNecklineNavigation.EnableBackNecklinesByStyle()
                    ' Any other back neckline is disabled and its chosen option reset, because it
                    ' cannot be combined with a collar.
                    Case Else
                        modNecklineNavigation.EnableBackNecklines(False)
                        modResetComponentOptions.ResetBackNecklineOption()

                End Select
            Else
                modNecklineNavigation.EnableBackNecklinesByStyle()
                modClosuresNavigation.EnableFrontClosuresByStyle()

            End If

            ' Dropping the flag lets later LoadCollarsListBox calls rebuild the items again.
            gbSetCollars = False

        Catch ex As Exception
            Dim sFunctName As String = Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sFunctName, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Decides whether lstCollarStyles is usable from UStyle, BodiceStyle, FNeckline, BNeckline and
    ''' BClosure, and rebuilds its items only through the two builders. When the list ends up
    ''' disabled, its current items are not cleared.
    ''' </summary>
    Friend Sub LoadCollarsListBox()

        Try

            ' Starts True, and every rule below can only set it False. The list stays enabled only
            ' on paths that also reach a builder, subject to the back closure check at the end.
            Dim IsEnabled As Boolean = True

            ' "Classic" and "Leotard"/"Bodysuit" apply identical rules. Yoga Top, Hoodie, Scarf
            ' Wrap and Sport Bra always disable the list, and any other style skips the bodice
            ' check and the first front neckline filter.
            Select Case udtStyleText.UStyle
                Case "Classic"

                    Select Case udtStyleText.BodiceStyle
                        ' These bodice styles disable collars whatever the necklines are.
                        Case "Bandeau", "Halter", "One Shoulder", "Ballerina",
                        "Spaghetti Strap", "Tank"

                            IsEnabled = False

                        Case Else

                            ' First front neckline filter. The nested Select below repeats several
                            ' of these codes and adds 7, 21, 33, 34, 35, 40, 41, 43, 44, 47 to 50
                            ' and 100, so a code in either set disables the list.
                            Select Case udtStyle.FNeckline
                                Case 8, 16, 17, 19, 20, 22, 23, 24, 27, 28, 29
                                    IsEnabled = False
                                Case Else
                                    Select Case udtStyle.FNeckline
                                        Case 7, 8 ' disable collars behind necklines
                                            IsEnabled = False
                                        Case 16
                                            IsEnabled = False
                                        Case 17 ' disable collars behind necklines
                                            IsEnabled = False
                                        Case 19
                                            IsEnabled = False
                                        Case 20
                                            IsEnabled = False
                                        Case 21
                                            IsEnabled = False
                                        Case 24
                                            IsEnabled = False
                                        Case 27
                                            IsEnabled = False
                                        Case 28
                                            IsEnabled = False
                                        Case 29
                                            IsEnabled = False
                                        Case 33
                                            IsEnabled = False
                                        Case 35
                                            IsEnabled = False
                                        Case 40
                                            IsEnabled = False
                                        Case 41
                                            IsEnabled = False
                                        Case 43
                                            IsEnabled = False
                                        Case 44
                                            IsEnabled = False
                                        Case 47
                                            IsEnabled = False
                                        Case 48
                                            IsEnabled = False
                                        Case 49
                                            IsEnabled = False
                                        Case 50
                                            IsEnabled = False
                                        Case 34
                                            IsEnabled = False
                                        Case 100
                                            IsEnabled = False
                                        Case Else
                                            ' With the front neckline allowed, the back neckline
                                            ' decides. Open-back codes allow collars only with
                                            ' front neckline 1 and get the short open-back list,
                                            ' the second set gets the full list by front neckline,
                                            ' and anything else disables. For example, FNeckline 1
                                            ' with BNeckline 14 loads the full list, while
                                            ' FNeckline 3 with BNeckline 2 disables it.
                                            Select Case udtStyle.BNeckline
                                                Case 2, 3, 5, 6, 23, 26, 28, 29, 32, 33, 36, 37, 38, 44

                                                    If udtStyle.FNeckline <> 1 Then
                                                        IsEnabled = False
                                                    Else
                                                        ' Skipped while SetCollarStyles is running, so the
                                                        ' enable decision still applies but the items stay
                                                        ' as they are.
                                                        If gbSetCollars = False Then
                                                            LoadCollarsListBoxForOpenBackNecklines()
                                                        End If
                                                    End If

                                                Case 1, 14, 15, 17, 18, 19, 20, 21, 22, 24, 25, 27, 30, 31, 35, 40, 41
                                                    If gbSetCollars = False Then
                                                        ' BNeckline codes in this set never overlap the
                                                        ' open-back set, so LoadCollarsListBoxByNeckline
                                                        ' goes straight to its front neckline list from
                                                        ' here.
                                                        LoadCollarsListBoxByNeckline()
                                                    End If
                                                Case Else
                                                    IsEnabled = False
                                            End Select
                                    End Select
                            End Select
                    End Select

                Case "Yoga Top", "Hoodie", "Scarf Wrap", "Sport Bra"
                    IsEnabled = False
                ' Same bodice, front neckline and back neckline rules as "Classic", repeated case
                ' for case.
                Case "Leotard", "Bodysuit"

                    Select Case udtStyleText.BodiceStyle
                        Case "Bandeau", "Halter", "One Shoulder", "Ballerina",
                        "Spaghetti Strap", "Tank"

                            IsEnabled = False

                        Case Else

                            Select Case udtStyle.FNeckline
                                Case 8, 16, 17, 19, 20, 22, 23, 24, 27, 28, 29
                                    IsEnabled = False
                                Case Else
                                    Select Case udtStyle.FNeckline
                                        Case 7, 8 ' disable collars behind necklines
                                            IsEnabled = False
                                        Case 16
                                            IsEnabled = False
                                        Case 17 ' disable collars behind necklines
                                            IsEnabled = False
                                        Case 19
                                            IsEnabled = False
                                        Case 20
                                            IsEnabled = False
                                        Case 21
                                            IsEnabled = False
                                        Case 24
                                            IsEnabled = False
                                        Case 27
                                            IsEnabled = False
                                        Case 28
                                            IsEnabled = False
                                        Case 29
                                            IsEnabled = False
                                        Case 33
                                            IsEnabled = False
                                        Case 35
                                            IsEnabled = False
                                        Case 40
                                            IsEnabled = False
                                        Case 41
                                            IsEnabled = False
                                        Case 43
                                            IsEnabled = False
                                        Case 44
                                            IsEnabled = False
                                        Case 47
                                            IsEnabled = False
                                        Case 48
                                            IsEnabled = False
                                        Case 49
                                            IsEnabled = False
                                        Case 50
                                            IsEnabled = False
                                        Case 34
                                            IsEnabled = False
                                        Case 100
                                            IsEnabled = False
                                        Case Else
                                            Select Case udtStyle.BNeckline
                                                Case 2, 3, 5, 6, 23, 26, 28, 29, 32, 33, 36, 37, 38, 44
                                                    If udtStyle.FNeckline <> 1 Then
                                                        IsEnabled = False
                                                    Else
                                                        If gbSetCollars = False Then
                                                            LoadCollarsListBoxForOpenBackNecklines()
                                                        End If
                                                    End If
                                                Case 1, 14, 15, 17, 18, 19, 20, 21, 22, 24, 25, 27, 30, 31, 35, 40, 41
                                                    If gbSetCollars = False Then
                                                        LoadCollarsListBoxByNeckline()
                                                    End If

                                                Case Else
                                                    IsEnabled = False

                                            End Select
                                    End Select
                            End Select
                    End Select
                ' Any other style runs only the second front neckline filter, so codes 22 and 23
                ' are not excluded here. For example, FNeckline 22 with BNeckline 14 loads the
                ' list for these styles but disables it under "Classic".
                Case Else

                    Select Case udtStyle.FNeckline

                        Case 7, 8 ' disable collars behind necklines
                            IsEnabled = False
                        Case 16
                            IsEnabled = False
                        Case 17 ' disable collars behind necklines
                            IsEnabled = False
                        Case 19
                            IsEnabled = False
                        Case 20
                            IsEnabled = False
                        Case 21
                            IsEnabled = False
                        Case 24
                            IsEnabled = False
                        Case 27
                            IsEnabled = False
                        Case 28
                            IsEnabled = False
                        Case 29
                            IsEnabled = False
                        Case 33
                            IsEnabled = False
                        Case 35
                            IsEnabled = False
                        Case 40
                            IsEnabled = False
                        Case 41
                            IsEnabled = False
                        Case 43
                            IsEnabled = False
                        Case 44
                            IsEnabled = False
                        Case 47
                            IsEnabled = False
                        Case 48
                            IsEnabled = False
                        Case 49
                            IsEnabled = False
                        Case 50
                            IsEnabled = False
                        Case 34
                            IsEnabled = False
                        Case 100
                            IsEnabled = False
                        Case Else
                            Select Case udtStyle.BNeckline
                                Case 2, 3, 5, 6, 23, 26, 28, 29, 32, 33, 36, 37, 38, 44

                                    If udtStyle.FNeckline <> 1 Then
                                        IsEnabled = False
                                    Else
                                        If gbSetCollars = False Then
                                            LoadCollarsListBoxForOpenBackNecklines()
                                        End If
                                    End If
                                Case 1, 14, 15, 17, 18, 19, 20, 21, 22, 24, 25, 27, 30, 31, 35, 40, 41 ' 12/02/22 disable collar for more necklines
                                    If gbSetCollars = False Then
                                        LoadCollarsListBoxByNeckline()
                                    End If
                                Case Else
                                    IsEnabled = False

                            End Select
                    End Select

            End Select

            ' Back closure 4 disables the list after all other rules, even where a builder has
            ' just filled it.
            If udtStyle.BClosure = 4 Then
                IsEnabled = False
            End If
            lstCollarStyles.Enabled = IsEnabled

            ' Reselects the stored collar name so the list shows the current choice whether or not
            ' it was rebuilt.
            lstCollarStyles.SelectedItem = udtStyleText.CollarStyle

        Catch ex As Exception
            Dim sFunctName As String = Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sFunctName, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Gives open-back necklines the three collar choices that suit them. The list is cleared
    ''' first, so a BNeckline outside the open-back set leaves it empty.
    ''' </summary>
    Friend Sub LoadCollarsListBoxForOpenBackNecklines()
        ' Every entry is added with the same image index.
        Dim ImageIndex As Integer = 3

        Try

            lstCollarStyles.Items.Clear()

            Select Case udtStyle.BNeckline
                Case 2, 3, 5, 6, 23, 26, 28, 29, 32, 33, 36, 37, 38, 44
                    lstCollarStyles.Items.Add("No Collar", ImageIndex)
                    lstCollarStyles.Items.Add("Band", ImageIndex)
                    lstCollarStyles.Items.Add("Back Tie", ImageIndex)
            End Select
        Catch ex As Exception
            Dim sFunctName As String = Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sFunctName, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Builds the collar names allowed for the current front neckline, refined by the UClosure and
    ''' BClosure codes. The guard sends front neckline 1 with an open-back BNeckline to the short
    ''' open-back list and returns, so those combinations never get the full list.
    ''' </summary>
    Friend Sub LoadCollarsListBoxByNeckline()
        Dim ImageIndex As Integer = 3

        Select Case udtStyle.BNeckline
            Case 2, 3, 5, 6, 23, 26, 28, 29, 32, 33, 36, 37, 38, 44
                If udtStyle.FNeckline = 1 Then
                    LoadCollarsListBoxForOpenBackNecklines()
                    Exit Sub
                End If
        End Select

        Try

            ' Cleared before adding, so FNeckline 2, and any code without a case here, leaves an
            ' empty list.
            lstCollarStyles.Items.Clear()

            Select Case udtStyle.FNeckline
                ' 12/12/2022 changed case 11 to include V neck collar options

                Case 1, 11 ' add neck and Mandarin

                    ' UClosure 21 swaps the stand-collar names for shirt-style ones; any other
                    ' closure gets the longer stand and knit list.
                    Select Case udtStyle.UClosure

                        Case 21 'V Necklines

                            lstCollarStyles.Items.Add("No Collar", ImageIndex)
                            lstCollarStyles.Items.Add("Binding", ImageIndex)
                            lstCollarStyles.Items.Add("Band", ImageIndex)
                            lstCollarStyles.Items.Add("Convertible", ImageIndex)
                            lstCollarStyles.Items.Add("Shirt", ImageIndex)
                            lstCollarStyles.Items.Add("Wing Tip", ImageIndex)
                            If udtStyle.BClosure = 0 Then
                                lstCollarStyles.Items.Add("Sport", ImageIndex)
                            End If

                        Case Else

                            lstCollarStyles.Items.Add("No Collar", ImageIndex)
                            lstCollarStyles.Items.Add("Binding", ImageIndex)
                            lstCollarStyles.Items.Add("Mandarin", ImageIndex)
                            lstCollarStyles.Items.Add("Nehru", ImageIndex)

                            ' And binds tighter than Or, so this reads as (garment type not 5 and
                            ' UClosure 0) or (UClosure 4 and BClosure 0). For example, garment
                            ' type 5 with UClosure 4 and BClosure 0 still adds these three, but
                            ' garment type 5 with UClosure 0 does not.
                            If giGarmentType <> 5 And udtStyle.UClosure = 0 Or
                                (udtStyle.UClosure = 4 And udtStyle.BClosure = 0) Then
                                lstCollarStyles.Items.Add("Turtleneck", ImageIndex)
                                lstCollarStyles.Items.Add("Henley", ImageIndex)
                                lstCollarStyles.Items.Add("Tab", ImageIndex)
                            End If
                            lstCollarStyles.Items.Add("Mock Turtleneck", ImageIndex)

                            ' Sport appears only when there is a front closure and no back
                            ' closure.
                            If udtStyle.UClosure <> 0 And udtStyle.BClosure = 0 Then
                                lstCollarStyles.Items.Add("Sport", ImageIndex)
                            End If
                            lstCollarStyles.Items.Add("Flat", ImageIndex)
                            lstCollarStyles.Items.Add("Peter Pan", ImageIndex)
                            lstCollarStyles.Items.Add("Ribbing", ImageIndex)
                            ' Vee Ribbing needs both closure codes at 0.
                            If udtStyle.UClosure = 0 And udtStyle.BClosure = 0 Then
                                lstCollarStyles.Items.Add("Vee Ribbing", ImageIndex)
                            End If
                            lstCollarStyles.Items.Add("Ruffle", ImageIndex)
                            lstCollarStyles.Items.Add("Flounce", ImageIndex)
                            ' Hoods are offered only when there is no back closure.
                            If udtStyle.BClosure = 0 Then
                                lstCollarStyles.Items.Add("Fitted Hood", ImageIndex)
                                lstCollarStyles.Items.Add("Loose Hood", ImageIndex)
                                lstCollarStyles.Items.Add("Sport Hood", ImageIndex)
                            End If
                    End Select

                Case 4, 5 ' add v neck and sweetheart necks

                    lstCollarStyles.Items.Add("No Collar", ImageIndex)
                    lstCollarStyles.Items.Add("Binding", ImageIndex)
                    lstCollarStyles.Items.Add("Ribbing", ImageIndex)

                    ' Henley, Crossover and Sailor are added only for UClosure 0 or 4; any other
                    ' front closure keeps just the first three names.
                    Select Case udtStyle.UClosure
                        Case 0, 4
                            lstCollarStyles.Items.Add("Henley", ImageIndex)
                            lstCollarStyles.Items.Add("Crossover", ImageIndex)
                            lstCollarStyles.Items.Add("Sailor", ImageIndex)
                    End Select

                Case 3

                    lstCollarStyles.Items.Add("No Collar", ImageIndex)
                    lstCollarStyles.Items.Add("Binding", ImageIndex)
                    lstCollarStyles.Items.Add("Cowl", ImageIndex)
                    lstCollarStyles.Items.Add("Scoop Neck", ImageIndex)
                    lstCollarStyles.Items.Add("Ribbing", ImageIndex)
                    ' Henley requires both closure codes at 0.
                    If udtStyle.UClosure = 0 And udtStyle.BClosure = 0 Then
                        lstCollarStyles.Items.Add("Henley", ImageIndex)
                    End If

                Case 15

                    lstCollarStyles.Items.Add("No Collar", ImageIndex)
                    lstCollarStyles.Items.Add("Binding", ImageIndex)
                    lstCollarStyles.Items.Add("Ribbing", ImageIndex)
                    lstCollarStyles.Items.Add("Cowl", ImageIndex)
                    lstCollarStyles.Items.Add("Mock Turtleneck", ImageIndex)
                    ' Turtleneck, Henley and Tab need both closure codes at 0; the other names are
                    ' always added for neckline 15.
                    If udtStyle.UClosure = 0 And udtStyle.BClosure = 0 Then
                        lstCollarStyles.Items.Add("Turtleneck", ImageIndex)
                        lstCollarStyles.Items.Add("Henley", ImageIndex)
                        lstCollarStyles.Items.Add("Tab", ImageIndex)
                    End If

                ' No names are added, so front neckline 2 yields an empty list.
                Case 2

            End Select

        Catch ex As Exception
            Dim sFunctName As String = Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sFunctName, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Uses the same guard and clearing as LoadCollarsListBoxByNeckline but offers more names per
    ''' front neckline. It also covers codes 6, 9, 30, 25 and 26, and the group 10, 11, 12, 36 to
    ''' 39, 42 and 45.
    ''' </summary>
    Friend Sub TEMPLoadCollarsListBoxByNeckline()
        Dim ImageIndex As Integer = 3

        Select Case udtStyle.BNeckline
            Case 2, 3, 5, 6, 23, 26, 28, 29, 32, 33, 36, 37, 38, 44
                If udtStyle.FNeckline = 1 Then
                    LoadCollarsListBoxForOpenBackNecklines()
                    Exit Sub
                End If
        End Select

        Try

            ' Front neckline codes without a case leave the list empty.
            lstCollarStyles.Items.Clear()

            Select Case udtStyle.FNeckline
                ' 12/12/2022 changed case 11 to include V neck collar options

                Case 1 ' add neck and Mandarin

                    lstCollarStyles.Items.Add("No Collar", ImageIndex)

                    ' Binding is added only for UClosure 0, 2 or 4.
                    Select Case udtStyle.UClosure
                        Case 0, 2, 4
                            lstCollarStyles.Items.Add("Binding", ImageIndex)
                    End Select

                    ' Band and Cut On Band need UClosure 1 or 20, or UClosure 0 with a back
                    ' closure of 1 to 4. For example, UClosure 0 with BClosure 2 gets both, while
                    ' UClosure 0 with BClosure 0 gets neither.
                    Select Case udtStyle.UClosure
                        ' 05/10/2023
                        Case 1, 20 ' = Neck/Front Center Closure and sleeveless
                            lstCollarStyles.Items.Add("Band", ImageIndex)
                            lstCollarStyles.Items.Add("Cut On Band", ImageIndex)
                        Case 0
                            Select Case udtStyle.BClosure
                                Case 1, 2, 3, 4
                                    lstCollarStyles.Items.Add("Band", ImageIndex)
                                    lstCollarStyles.Items.Add("Cut On Band", ImageIndex)
                                Case Else

                            End Select
                    End Select

                    lstCollarStyles.Items.Add("Convertible", ImageIndex)
                    lstCollarStyles.Items.Add("Shirt", ImageIndex)
                    lstCollarStyles.Items.Add("Mandarin", ImageIndex)
                    lstCollarStyles.Items.Add("Nehru", ImageIndex)
                    lstCollarStyles.Items.Add("Wing Tip", ImageIndex)
                    lstCollarStyles.Items.Add("Stand/Fall", ImageIndex)
                    lstCollarStyles.Items.Add("Darted", ImageIndex)
                    lstCollarStyles.Items.Add("Gathered", ImageIndex)

                    ' Knit Band, Sport and the hoods below all need BClosure 0. With UClosure 0
                    ' and BClosure 2 none of them appear, and neither do Turtleneck, Henley and
                    ' Tab.
                    If udtStyle.BClosure = 0 Then
                        lstCollarStyles.Items.Add("Knit Band", ImageIndex)
                    End If

                    If udtStyle.UClosure = 0 And udtStyle.BClosure = 0 Then
                        lstCollarStyles.Items.Add("Turtleneck", ImageIndex)
                        lstCollarStyles.Items.Add("Henley", ImageIndex)
                        lstCollarStyles.Items.Add("Tab", ImageIndex)
                    End If

                    lstCollarStyles.Items.Add("Mock Turtleneck", ImageIndex)

                    If udtStyle.BClosure = 0 Then
                        lstCollarStyles.Items.Add("Sport", ImageIndex)
                    End If

                    ' The tie collars need a front closure and no back closure.
                    If udtStyle.UClosure <> 0 And udtStyle.BClosure = 0 Then
                        lstCollarStyles.Items.Add("Bow Tie", ImageIndex)
                        lstCollarStyles.Items.Add("Wrapped Tie", ImageIndex)
                    End If
                    lstCollarStyles.Items.Add("Flat", ImageIndex)
                    lstCollarStyles.Items.Add("Peter Pan", ImageIndex)
                    Select Case udtStyle.BClosure
                        Case 0
                            lstCollarStyles.Items.Add("Fitted Hood", ImageIndex)
                            lstCollarStyles.Items.Add("Loose Hood", ImageIndex)
                            lstCollarStyles.Items.Add("Sport Hood", ImageIndex)
                    End Select
                    lstCollarStyles.Items.Add("Ribbing", ImageIndex)
                    lstCollarStyles.Items.Add("Ruffle", ImageIndex)
                    lstCollarStyles.Items.Add("Flounce", ImageIndex)

                Case 2

                    lstCollarStyles.Items.Add("No Collar", ImageIndex)
                    lstCollarStyles.Items.Add("Convertible", ImageIndex)
                    lstCollarStyles.Items.Add("Shirt", ImageIndex)
                    lstCollarStyles.Items.Add("Mandarin", ImageIndex)
                    lstCollarStyles.Items.Add("Nehru", ImageIndex)
                    lstCollarStyles.Items.Add("Wing Tip", ImageIndex)
                    lstCollarStyles.Items.Add("Knit Band", ImageIndex)
                    lstCollarStyles.Items.Add("Darted", ImageIndex)
                    lstCollarStyles.Items.Add("Gathered", ImageIndex)
                    lstCollarStyles.Items.Add("Stand/Fall", ImageIndex)

                    lstCollarStyles.Items.Add("Sport", ImageIndex)

                    ' The first test adds nothing, so these two tie collars appear only when
                    ' UClosure is 4.
                    If udtStyle.UClosure <> 0 And udtStyle.UClosure = 4 Then
                        lstCollarStyles.Items.Add("Bow Tie", ImageIndex)
                        lstCollarStyles.Items.Add("Wrapped Tie", ImageIndex)
                    End If

                    lstCollarStyles.Items.Add("Ruffle", ImageIndex)
                    lstCollarStyles.Items.Add("Flounce", ImageIndex)

                Case 4, 5 ' add v neck

                    lstCollarStyles.Items.Add("No Collar", ImageIndex)
                    lstCollarStyles.Items.Add("Binding", ImageIndex)
                    lstCollarStyles.Items.Add("Convertible", ImageIndex)
                    lstCollarStyles.Items.Add("Shirt", ImageIndex)
                    lstCollarStyles.Items.Add("Mandarin", ImageIndex)
                    lstCollarStyles.Items.Add("Nehru", ImageIndex)
                    lstCollarStyles.Items.Add("Wing Tip", ImageIndex)
                    lstCollarStyles.Items.Add("Stand/Fall", ImageIndex)
                    lstCollarStyles.Items.Add("Flounce", ImageIndex)
                    lstCollarStyles.Items.Add("Ribbing", ImageIndex)
                    lstCollarStyles.Items.Add("Vee Ribbing", ImageIndex)

                    ' Henley and Crossover are added only for UClosure 0 or 4; the Vee and Sailor
                    ' names after them are always added.
                    Select Case udtStyle.UClosure
                        Case 0, 4
                            lstCollarStyles.Items.Add("Henley", ImageIndex)
                            lstCollarStyles.Items.Add("Crossover", ImageIndex)
                    End Select

                    lstCollarStyles.Items.Add("Italian", ImageIndex)
                    lstCollarStyles.Items.Add("Vee Neck", ImageIndex)
                    lstCollarStyles.Items.Add("Vee Notched", ImageIndex)
                    lstCollarStyles.Items.Add("Vee Star", ImageIndex)
                    lstCollarStyles.Items.Add("Vee Wing", ImageIndex)
                    lstCollarStyles.Items.Add("Vee Clover", ImageIndex)
                    lstCollarStyles.Items.Add("Sailor", ImageIndex)
                    lstCollarStyles.Items.Add("Sailor Inset", ImageIndex)

                Case 3

                    lstCollarStyles.Items.Add("No Collar", ImageIndex)
                    lstCollarStyles.Items.Add("Binding", ImageIndex)
                    lstCollarStyles.Items.Add("Scoop Neck", ImageIndex)
                    lstCollarStyles.Items.Add("Ribbing", ImageIndex)
                    lstCollarStyles.Items.Add("Ruffle", ImageIndex)
                    lstCollarStyles.Items.Add("Flounce", ImageIndex)
                    ' Henley needs UClosure 0 or 4; the back closure is not checked here.
                    If udtStyle.UClosure = 0 Or udtStyle.UClosure = 4 Then
                        lstCollarStyles.Items.Add("Henley", ImageIndex)
                    End If

                Case 6

                    lstCollarStyles.Items.Add("No Collar", ImageIndex)
                    lstCollarStyles.Items.Add("Binding", ImageIndex)
                    lstCollarStyles.Items.Add("Boat Neck", ImageIndex)

                Case 9

                    lstCollarStyles.Items.Add("No Collar", ImageIndex)
                    lstCollarStyles.Items.Add("Square Neck", ImageIndex)

                Case 15

                    lstCollarStyles.Items.Add("No Collar", ImageIndex)
                    lstCollarStyles.Items.Add("Binding", ImageIndex)
                    lstCollarStyles.Items.Add("Ribbing", ImageIndex)
                    lstCollarStyles.Items.Add("Cowl", ImageIndex)
                    lstCollarStyles.Items.Add("Mock Turtleneck", ImageIndex)
                    ' Unlike the neckline 15 case in LoadCollarsListBoxByNeckline, only UClosure
                    ' is tested, so a back closure does not remove these three.
                    If udtStyle.UClosure = 0 Then
                        lstCollarStyles.Items.Add("Turtleneck", ImageIndex)
                        lstCollarStyles.Items.Add("Henley", ImageIndex)
                        lstCollarStyles.Items.Add("Tab", ImageIndex)
                    End If

                Case 30

                    lstCollarStyles.Items.Add("No Collar", ImageIndex)
                    lstCollarStyles.Items.Add("Convertible", ImageIndex)
                    lstCollarStyles.Items.Add("Shirt", ImageIndex)
                    lstCollarStyles.Items.Add("Mandarin", ImageIndex)
                    lstCollarStyles.Items.Add("Nehru", ImageIndex)
                    lstCollarStyles.Items.Add("Wing Tip", ImageIndex)
                    lstCollarStyles.Items.Add("Stand/Fall", ImageIndex)
                    lstCollarStyles.Items.Add("Sport", ImageIndex)
                    lstCollarStyles.Items.Add("Darted", ImageIndex)
                    lstCollarStyles.Items.Add("Gathered", ImageIndex)
                    lstCollarStyles.Items.Add("Knit Band", ImageIndex)
                    lstCollarStyles.Items.Add("Mock Turtleneck", ImageIndex)
                    lstCollarStyles.Items.Add("Flat", ImageIndex)
                    lstCollarStyles.Items.Add("Peter Pan", ImageIndex)
                    lstCollarStyles.Items.Add("Ruffle", ImageIndex)
                    lstCollarStyles.Items.Add("Flounce", ImageIndex)
                    ' As in the other full lists, hoods need BClosure 0.
                    If udtStyle.BClosure = 0 Then
                        lstCollarStyles.Items.Add("Fitted Hood", ImageIndex)
                        lstCollarStyles.Items.Add("Sport Hood", ImageIndex)
                        lstCollarStyles.Items.Add("Loose Hood", ImageIndex)
                    End If

                ' These two necklines only offer No Collar and Binding.
                Case 25, 26  ' add neck and ruffle

                    lstCollarStyles.Items.Add("No Collar", ImageIndex)
                    lstCollarStyles.Items.Add("Binding", ImageIndex)

                Case 10, 11, 12, 36, 37, 38, 39, 42, 45

                    lstCollarStyles.Items.Add("No Collar", ImageIndex)
                    lstCollarStyles.Items.Add("Binding", ImageIndex)
                    lstCollarStyles.Items.Add("Convertible", ImageIndex)
                    lstCollarStyles.Items.Add("Shirt", ImageIndex)
                    lstCollarStyles.Items.Add("Mandarin", ImageIndex)
                    lstCollarStyles.Items.Add("Band", ImageIndex)
                    lstCollarStyles.Items.Add("Nehru", ImageIndex)
                    lstCollarStyles.Items.Add("Wing Tip", ImageIndex)
                    lstCollarStyles.Items.Add("Knit Band", ImageIndex)
                    lstCollarStyles.Items.Add("Stand/Fall", ImageIndex)
                    lstCollarStyles.Items.Add("Sport", ImageIndex)
                    lstCollarStyles.Items.Add("Mock Turtleneck", ImageIndex)
                    lstCollarStyles.Items.Add("Darted", ImageIndex)
                    lstCollarStyles.Items.Add("Gathered", ImageIndex)
                    ' In this group the hoods are the only names that depend on a closure code.
                    If udtStyle.BClosure = 0 Then
                        lstCollarStyles.Items.Add("Fitted Hood", ImageIndex)
                        lstCollarStyles.Items.Add("Loose Hood", ImageIndex)
                        lstCollarStyles.Items.Add("Sport Hood", ImageIndex)
                    End If

            End Select
        Catch ex As Exception
            Dim sFunctName As String = Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sFunctName, ex)
        End Try

    End Sub

End Module
