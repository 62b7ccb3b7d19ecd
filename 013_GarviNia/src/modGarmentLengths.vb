''' <summary>
''' Keeps a garment's finished lengths, hem circumferences and length option buttons consistent with
''' the garment type in giGarmentType and the chosen style. Get* methods turn a numbered length
''' option in udtStyle into a value in udtSetting and a name in udtStyleText. The GetDefault*
''' methods do the same on udtDefault, filling zero defaults from body measurements. Set*Options and
''' SetComboGarmentLength read or write the combo boxes, dividing by udtGlobal.dUnits on the way in
''' and multiplying on the way out. While gbLoadStyle is True, the Get* methods leave current
''' settings untouched, so a Set* call then only re-displays them and adjusts dependent buttons.
''' </summary>
Module modGarmentLengths
    ''' <summary>
    ''' Turns the length option buttons for the current garment type on or off. For some garment
    ''' types, turning them off while no style is loading also forces the ankle length option (5,
    ''' "Pant") and redisplays its length and hem circumference.
    ''' </summary>
    Friend Sub EnableLengthOptions(ByVal bEnabled As Boolean)

        ' Garment types not listed here fall through and change nothing, the same result as the
        ' explicit Return for 17 and 19.
        Select Case giGarmentType
            Case 20
                Select Case udtStyleText.UStyle
                    ' For these type 20 styles the sheath length buttons are always disabled,
                    ' whatever bEnabled is, because their length is driven by the pant length
                    ' option instead.
                    Case "Afghan Pants", "Churidaar Pants", "Dhoti Pants", "Harem Pants", "Leggings",
                         "Patiala Pants", "Patiyala Salwaar Pants", "Pegged Harem Pants", "Salwaar Pants",
                         "Slim Harem Pants",
                         "Tulip Pants", "Wrap Over Pants", "Yoked Harem Pants"
                        SheathLengthBtns(1).Enabled = False
                        SheathLengthBtns(2).Enabled = False
                        SheathLengthBtns(3).Enabled = False
                        SheathLengthBtns(4).Enabled = False
                        SheathLengthBtns(5).Enabled = False
                        SheathLengthBtns(6).Enabled = False
                        ' Only when disabling outside style loading is the pant option reset;
                        ' enabling leaves the current pant length alone.
                        If Not bEnabled And Not gbLoadStyle Then
                            udtStyle.PantLenOption = 5
                            udtStyleText.PantLenOption = "Pant"
                            GetPantLength()
                            ' GetPantLength must run first so PantsFinLength and PantHemCir hold
                            ' the ankle values before they are scaled for display.
                            cmbPantLength.Text = CInt(udtSetting.PantsFinLength * udtGlobal.dUnits).ToString
                            cmbHemCir.Text = CInt(udtSetting.PantHemCir * udtGlobal.dUnits).ToString
                        End If
                    ' Any other type 20 style treats the sheath buttons like garment types 7 and
                    ' 16.
                    Case Else
                        SheathLengthBtns(1).Enabled = bEnabled
                        SheathLengthBtns(2).Enabled = bEnabled
                        SheathLengthBtns(3).Enabled = bEnabled
                        SheathLengthBtns(4).Enabled = bEnabled
                        SheathLengthBtns(5).Enabled = bEnabled
                        SheathLengthBtns(6).Enabled = bEnabled
                End Select

            ' All six sheath length buttons follow bEnabled.
            Case 7, 16
                SheathLengthBtns(1).Enabled = bEnabled
                SheathLengthBtns(2).Enabled = bEnabled
                SheathLengthBtns(3).Enabled = bEnabled
                SheathLengthBtns(4).Enabled = bEnabled
                SheathLengthBtns(5).Enabled = bEnabled
                SheathLengthBtns(6).Enabled = bEnabled

            ' Type 4 uses the six jacket length buttons.
            Case 4
                JacketLengthBtns(1).Enabled = bEnabled
                JacketLengthBtns(2).Enabled = bEnabled
                JacketLengthBtns(3).Enabled = bEnabled
                JacketLengthBtns(4).Enabled = bEnabled
                JacketLengthBtns(5).Enabled = bEnabled
                JacketLengthBtns(6).Enabled = bEnabled

            ' Skirt and kilt types have five length buttons, matching the five options in
            ' GetSkirtLength.
            Case 8, 18
                SkirtLengthBtns(1).Enabled = bEnabled
                SkirtLengthBtns(2).Enabled = bEnabled
                SkirtLengthBtns(3).Enabled = bEnabled
                SkirtLengthBtns(4).Enabled = bEnabled
                SkirtLengthBtns(5).Enabled = bEnabled

            ' Buttons are first set from bEnabled, and the leg style check below may then override
            ' the first three, so the order of these two steps matters.
            Case 5, 6
                PantLengthBtns(1).Enabled = bEnabled
                PantLengthBtns(2).Enabled = bEnabled
                PantLengthBtns(3).Enabled = bEnabled
                PantLengthBtns(4).Enabled = bEnabled
                PantLengthBtns(5).Enabled = bEnabled

                ' Leg styles 3 and 5 do not allow the three shortest pant lengths; a current
                ' option of 1, 2 or 3 is moved to 5 and its button checked so the display matches
                ' udtStyle.
                Select Case udtStyle.PantLegStyle
                    Case 3, 5
                        PantLengthBtns(1).Enabled = False
                        PantLengthBtns(2).Enabled = False
                        PantLengthBtns(3).Enabled = False
                        Select Case udtStyle.PantLenOption
                            Case 1, 2, 3
                                udtStyle.PantLenOption = 5
                                udtStyleText.PantLenOption = "Pant"
                                PantLengthBtns(udtStyle.PantLenOption).Checked = True
                        End Select
                End Select

                ' When disabled outside style loading, the pant length is forced to option 5 even
                ' if the leg style check above already did so, and the length and hem
                ' circumference combos are refreshed from the new settings.
                If Not bEnabled And Not gbLoadStyle Then
                    udtStyle.PantLenOption = 5
                    udtStyleText.PantLenOption = "Pant"
                    PantLengthBtns(udtStyle.PantLenOption).Checked = True
                    GetPantLength()
                    cmbLength.Text = CInt(udtSetting.PantsFinLength * udtGlobal.dUnits).ToString
                    cmbHemCir.Text = CInt(udtSetting.PantHemCir * udtGlobal.dUnits).ToString
                End If

            ' Types 17 and 19 have no length buttons to change here.
            Case 17
                Return
            Case 19
                Return
        End Select
    End Sub
    ''' <summary>
    ''' Reads the length the user typed into the combo box and stores it in udtSetting in internal
    ''' units, then clamps related values. Example with dUnits 1 and Cb 16: a length of 36 gives
    ''' FinLength 20 for the types that subtract Cb.
    ''' </summary>
    Friend Sub SetComboGarmentLength()

        Select Case giGarmentType
            Case 20 'Indian
                Select Case udtStyleText.UStyle
                    Case "Anarkali", "Lehenga Skirt"
                        ' Anarkali and Lehenga Skirt lengths are taken from cmbSkirtLength without
                        ' subtracting Cb, and both FinLength and SkirtFinLength get the same
                        ' value.
                        udtSetting.FinLength = CInt(CInt(cmbSkirtLength.Text) / udtGlobal.dUnits)
                        udtSetting.SkirtFinLength = CInt(CInt(cmbSkirtLength.Text) / udtGlobal.dUnits)
                        ' With HemlineSweep 2 the length must stay at least 3 beyond FlareDepth;
                        ' e.g. FlareDepth 20 and a typed length of 21 becomes 23 and the combo is
                        ' rewritten.
                        If udtStyle.HemlineSweep = 2 Then
                            If udtSetting.FinLength - 3 < udtSetting.FlareDepth Then
                                udtSetting.FinLength = udtSetting.FlareDepth + 3
                                udtSetting.SkirtFinLength = udtSetting.FinLength
                                cmbSkirtLength.Text = CInt(udtSetting.FinLength * udtGlobal.dUnits).ToString
                            End If
                        End If
                    Case Else
                        ' Other Indian styles subtract Cb, so FinLength is measured from below Cb;
                        ' the flare depth rule below is the same as for vest, coat and shirtdress.
                        udtSetting.FinLength = CInt(CInt(cmbLength.Text) / udtGlobal.dUnits) - CInt(udtMeas.Cb)
                        ' Flare depth is only enabled once the length passes HipDepth + 1, and is
                        ' then capped at FinLength − 3; e.g. FinLength 30 and FlareDepth 29 gives
                        ' FlareDepth 27. The combo is not disabled again for shorter lengths here.
                        If udtSetting.FinLength > udtSetting.HipDepth + 1 Then
                            cmbFlareDepth.Enabled = True
                            If udtSetting.FlareDepth > udtSetting.FinLength - 3 Then
                                udtSetting.FlareDepth = udtSetting.FinLength - 3
                                cmbFlareDepth.Text = CInt(udtSetting.FlareDepth * udtGlobal.dUnits).ToString
                            End If
                        End If
                End Select

            ' Bodice length also subtracts Cb.
            Case 14
                'bodice
                udtSetting.FinLength = CInt(CInt(cmbBodiceLength.Text) / udtGlobal.dUnits) - CInt(udtMeas.Cb)

            ' Jacket, skirt and kilt lengths are stored as typed, without subtracting Cb.
            Case 3, 8, 18
                'jacket,skirt,kilt
                udtSetting.FinLength = CInt(CInt(cmbLength.Text) / udtGlobal.dUnits)
                If udtStyle.HemlineSweep = 2 Then
                    If udtSetting.FinLength - 3 < udtSetting.FlareDepth Then
                        udtSetting.FinLength = udtSetting.FlareDepth + 3
                        cmbLength.Text = CInt(udtSetting.FinLength * udtGlobal.dUnits).ToString
                    End If
                End If

            ' Sheath and long vest lengths never go below HipDepth + 1; the combo is rewritten
            ' with Cb added back so it shows the full length, matching SetSheathLengthOptions.
            Case 16, 19
                'sheath,long vest
                udtSetting.FinLength = CInt(CInt(cmbLength.Text) / udtGlobal.dUnits) - CInt(udtMeas.Cb)
                If udtSetting.FinLength < udtSetting.HipDepth + 1 Then
                    udtSetting.FinLength = udtSetting.HipDepth + 1
                    ' Example with dUnits 1: Cb 16 and HipDepth 8 with a typed 20 gives FinLength
                    ' 4, raised to 9, and the combo shows 25.
                    cmbLength.Text = CInt((udtMeas.Cb + udtSetting.FinLength) * udtGlobal.dUnits).ToString
                End If

            Case 2, 4, 7
                'vest,coat,shirtdress
                udtSetting.FinLength = CInt(CInt(cmbLength.Text) / udtGlobal.dUnits) - CInt(udtMeas.Cb)
                If udtSetting.FinLength > udtSetting.HipDepth + 1 Then
                    cmbFlareDepth.Enabled = True
                    If udtSetting.FlareDepth > udtSetting.FinLength - 3 Then
                        udtSetting.FlareDepth = udtSetting.FinLength - 3
                        cmbFlareDepth.Text = CInt(udtSetting.FlareDepth * udtGlobal.dUnits).ToString
                    End If
                End If
                ' For hem shapes 3 and 4 the front torso darts need the garment to reach past
                ' LFDartLength.
                If udtStyle.HemShape = 4 Or udtStyle.HemShape = 3 Then
                    ' Negating both sides makes this FinLength <= LFDartLength; e.g. FinLength 6
                    ' with LFDartLength 7 disables dart buttons 1 and 2 and clears any chosen
                    ' darts back to button 0.
                    If -udtSetting.FinLength >= -udtSetting.LFDartLength Then
                        FTorsoDartBtns(1).Enabled = False
                        FTorsoDartBtns(2).Enabled = False
                        ' Any nonzero dart count counts as True here.
                        If udtStyle.NumFTorsoDarts Then
                            FTorsoDartBtns(0).Checked = True
                            udtStyle.NumFTorsoDarts = 0
                        End If
                    Else
                        FTorsoDartBtns(1).Enabled = True
                        FTorsoDartBtns(2).Enabled = True
                    End If
                End If

            ' Pant length is stored without subtracting Cb, and the leg style is then rechecked
            ' against the new inseam.
            Case 5, 6
                'pants
                udtSetting.PantsFinLength = CInt(CInt(cmbLength.Text) / udtGlobal.dUnits)
                SetPantLegStyleByInseam()

        End Select
    End Sub
    ''' <summary>
    ''' Applies the current pant length option: loads its length and hem circumference, shows them,
    ''' then limits leg styles, hemlines and hem move to what that length allows. Any exception is
    ''' passed to GeneralError with this method's name.
    ''' </summary>
    Friend Sub SetPantLengthOptions()

        Try

            ' With gbLoadStyle set, GetPantLength changes nothing, so the combos show the values
            ' already in udtSetting.
            GetPantLength()
            cmbLength.Text = CInt(udtSetting.PantsFinLength * udtGlobal.dUnits).ToString
            cmbHemCir.Text = CInt(udtSetting.PantHemCir * udtGlobal.dUnits).ToString

            ' Options outside 1–5 were already normalised to 5 by GetPantLength unless a style was
            ' loading, in which case no case below runs.
            Select Case udtStyle.PantLenOption

                Case 1, 2, 3
                    'inseam shorter than crotch length
                    Select Case udtStyleText.LStyle
                        Case "Culottes", "Side Placket"
                            EnablePantsLegStyle(False)
                        Case Else
                            ' Only leg styles 2 and 4 stay enabled; a current style of 1, 3 or 5
                            ' is replaced by 2, "Tapered", and its button checked.
                            PantLegStyleBtns(1).Enabled = False
                            PantLegStyleBtns(4).Enabled = True
                            PantLegStyleBtns(2).Enabled = True
                            PantLegStyleBtns(3).Enabled = False
                            PantLegStyleBtns(5).Enabled = False
                            Select Case udtStyle.PantLegStyle
                                Case 1, 3, 5
                                    udtStyle.PantLegStyle = 2
                                    udtStyleText.PantLegStyle = "Tapered"
                                    PantLegStyleBtns(udtStyle.PantLegStyle).Checked = True
                            End Select
                    End Select

                    ' Hemline 1 is not allowed at these lengths, so a selected hemline 1 falls
                    ' back to 0, "None"; the hem move is cleared too.
                    PantHemBtns(1).Enabled = False
                    If udtStyle.PantsHemline = 1 Then
                        udtStyle.PantsHemline = 0
                        udtStyleText.PantsHemline = "None"
                        PantHemBtns(udtStyle.PantsHemline).Checked = True
                    End If
                    cmbPantHemMove.Enabled = False
                    cmbPantHemMove.Text = "0"
                    udtSetting.PantHemMove = 0

                ' The leg style and hem move depend on garment type and LStyle; for type 6 styles
                ' not listed, both are left as they are.
                Case 4
                    'inseam longer than crotch length and shorter than length to knee
                    Select Case giGarmentType
                        ' Type 5 culottes and side placket styles lose leg style choices and hem
                        ' move; other styles get the default hem move, rounded to RoundUnits for
                        ' display.
                        Case 5
                            Select Case udtStyleText.LStyle
                                Case "Culottes", "Side Placket"
                                    EnablePantsLegStyle(False)
                                    cmbPantHemMove.Enabled = False
                                Case Else
                                    EnablePantsLegStyle(True)
                                    cmbPantHemMove.Enabled = True
                                    udtSetting.PantHemMove = udtDefault.PantHemMove
                                    cmbPantHemMove.Text = Math.Round(udtSetting.PantHemMove * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                            End Select
                        ' Type 6 splits its enabled styles: some get the default hem move, others
                        ' have it disabled and set to zero.
                        Case 6
                            Select Case udtStyleText.LStyle
                                Case "Culottes", "Side Placket"
                                    EnablePantsLegStyle(False)
                                    cmbPantHemMove.Enabled = False
                                Case "Classic", "Classic Jeans", "Hip Huggers", "Pull On", "No Sideseam",
                                    "Princess with Inset Panel", "Pegged", "Stretch Yoke", "Sailor", "Convertible"
                                    EnablePantsLegStyle(True)
                                    Select Case udtStyleText.LStyle
                                        Case "Classic", "Classic Jeans", "Hip Huggers", "Pull On",
                                            "Princess with Inset Panel", "Pegged", "Stretch Yoke"
                                            cmbPantHemMove.Enabled = True
                                            udtSetting.PantHemMove = udtDefault.PantHemMove
                                            cmbPantHemMove.Text = Math.Round(udtSetting.PantHemMove * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                                        Case "No Sideseam", "Sailor", "Convertible"
                                            cmbPantHemMove.Enabled = False
                                            cmbPantHemMove.Text = "0"
                                            udtSetting.PantHemMove = 0
                                    End Select
                            End Select
                    End Select
                    ' At this length hemline 1 is still disallowed for every garment type, as in
                    ' the shorter options.
                    PantHemBtns(1).Enabled = False
                    If udtStyle.PantsHemline = 1 Then
                        udtStyle.PantsHemline = 0
                        udtStyleText.PantsHemline = "None"
                        PantHemBtns(udtStyle.PantsHemline).Checked = True
                    End If

                ' Unlike option 4, type 5 here excludes only Culottes, so a Side Placket style
                ' keeps its leg styles and hem move.
                Case 5
                    'inseam longer than length to knee
                    Select Case giGarmentType
                        Case 5
                            If udtStyleText.LStyle = "Culottes" Then
                                EnablePantsLegStyle(False)
                                cmbPantHemMove.Enabled = False
                            Else
                                EnablePantsLegStyle(True)
                                cmbPantHemMove.Enabled = True
                                udtSetting.PantHemMove = udtDefault.PantHemMove
                                cmbPantHemMove.Text = Math.Round(udtSetting.PantHemMove * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                            End If
                        Case 6
                            Select Case udtStyleText.LStyle
                                Case "Culottes", "Side Placket"
                                    EnablePantsLegStyle(False)
                                    cmbPantHemMove.Enabled = False
                                Case "Classic", "Classic Jeans", "Hip Huggers", "Pull On", "No Sideseam",
                                    "Princess with Inset Panel", "Pegged", "Stretch Yoke", "Sailor", "Convertible"
                                    EnablePantsLegStyle(True)
                                    Select Case udtStyleText.LStyle
                                        Case "Classic", "Classic Jeans", "Hip Huggers", "Pull On",
                                            "Princess with Inset Panel", "Pegged", "Stretch Yoke"
                                            cmbPantHemMove.Enabled = True
                                            udtSetting.PantHemMove = udtDefault.PantHemMove
                                            cmbPantHemMove.Text = Math.Round(udtSetting.PantHemMove * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                                        Case "No Sideseam", "Sailor", "Convertible"
                                            cmbPantHemMove.Enabled = False
                                            cmbPantHemMove.Text = "0"
                                            udtSetting.PantHemMove = 0
                                    End Select
                            End Select
                    End Select
                    ' A skort panel rules out hemlines 1 and 5 and resets either one to 0; without
                    ' one, hemline 1 is re-enabled only for leg styles 1 and 2 on a figure that is
                    ' not seated, and is otherwise left as it was.
                    If udtStyle.SkortPanel Then
                        PantHemBtns(5).Enabled = False
                        PantHemBtns(1).Enabled = False
                        Select Case udtStyle.PantsHemline
                            Case 1, 5
                                udtStyle.PantsHemline = 0
                                udtStyleText.PantsHemline = "None"
                                PantHemBtns(udtStyle.PantsHemline).Checked = True
                        End Select
                    Else
                        Select Case udtStyle.PantLegStyle
                            Case 1, 2
                                If Not udtMeas.SeatedFigure Then PantHemBtns(1).Enabled = True
                        End Select
                    End If

            End Select


        Catch ex As Exception
            ' GetCurrentMethod reports the enclosing method, so the error names
            ' SetPantLengthOptions.
            Dim msg As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(msg, ex)
        End Try

    End Sub
    ''' <summary>
    ''' Loads the skirt length for the current option and displays it in cmbLength; type 20 also
    ''' gets a minimum length and its own combo.
    ''' </summary>
    Friend Sub SetSkirtLengthOptions()

        GetSkirtLength()
        Select Case giGarmentType
            Case 20 'Indian
                ' Example: KneeDepth 22 gives a minimum of 11, so a FinLength of 8 becomes 11.
                If udtSetting.FinLength < CInt(udtSetting.KneeDepth / 2) Then udtSetting.FinLength = udtSetting.KneeDepth / 2
                cmbSkirtLength.Text = CInt(udtSetting.FinLength * udtGlobal.dUnits).ToString
            Case Else
                'do nothing
        End Select
        ' The shared length combo is updated for every garment type, including type 20 after its
        ' minimum is applied.
        cmbLength.Text = CInt(udtSetting.FinLength * udtGlobal.dUnits).ToString

    End Sub
    ''' <summary>
    ''' Loads the sheath length for the current option, applies the half knee depth minimum for
    ''' types 16, 19 and 20, and shows the length with Cb added back.
    ''' </summary>
    Friend Sub SetSheathLengthOptions()

        GetSheathLength()
        Select Case giGarmentType
            Case 16, 19, 20
                ' Other types keep the option's length as it is, even below half of KneeDepth.
                If udtSetting.FinLength < CInt(udtSetting.KneeDepth / 2) Then udtSetting.FinLength = udtSetting.KneeDepth / 2
            Case Else
        End Select
        ' FinLength is stored below Cb, so Cb is added for display; e.g. Cb 16 and FinLength 22
        ' with dUnits 1 shows 38.
        cmbLength.Text = CInt((udtMeas.Cb + udtSetting.FinLength) * udtGlobal.dUnits).ToString

    End Sub
    ''' <summary>
    ''' Loads the sleeve length and hem circumference for the current option, shows them unless a
    ''' style is loading, then limits sleeve seam choices by length. Exceptions go to GeneralError
    ''' with this method's name.
    ''' </summary>
    Friend Sub SetSleeveLengthOptions()
        Try
            GetSleeveLength()
            ' The combos are not rewritten while a style loads.
            If Not gbLoadStyle Then
                ' Interface style 0 shows internal values unscaled; style 1 scales by dUnits and
                ' rounds to RoundUnits places. Other values leave the combos unchanged.
                Select Case udtGlobal.InterfaceStyle
                    Case 0
                        cmbSleeveLength.Text = udtSetting.SleeveLength.ToString
                        cmbSleeveHemCir.Text = udtSetting.SleeveHemCir.ToString
                    Case 1
                        cmbSleeveLength.Text = Math.Round(udtSetting.SleeveLength * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                        cmbSleeveHemCir.Text = Math.Round(udtSetting.SleeveHemCir * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                End Select
            End If

            ' Short, elbow and three quarter sleeves cannot use seams 4, 5 or 6; a selected one
            ' becomes seam 1, "Tapered".
            Select Case udtStyle.SleeveLenOption
                Case 1, 2, 3
                    SleeveSeamBtns(6).Enabled = False
                    SleeveSeamBtns(4).Enabled = False
                    SleeveSeamBtns(5).Enabled = False
                    Select Case udtStyle.SleeveSeam
                        Case 4, 5, 6
                            udtStyle.SleeveSeam = 1
                            udtStyleText.SleeveSeam = "Tapered"
                            SleeveSeamBtns(udtStyle.SleeveSeam).Checked = True
                    End Select
                Case Else
                    ' For longer sleeves, seams 4–6 are re-enabled only for these sleeve styles
                    ' and only when the sleeve is not detachable; otherwise their enabled state is
                    ' left as it was.
                    Select Case udtStyle.SleeveStyle
                        Case 2, 3, 10, 18, 38, 42
                            If Not udtStyle.SleeveDetachable Then
                                SleeveSeamBtns(6).Enabled = True
                                SleeveSeamBtns(4).Enabled = True
                                SleeveSeamBtns(5).Enabled = True
                            End If
                    End Select
            End Select
        Catch ex As Exception
            Dim msg As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(msg, ex)
        End Try

    End Sub
    ''' <summary>
    ''' Copies length and hem circumference for the chosen sleeve option from udtDefault into
    ''' udtSetting and sets the option name; nothing happens while a style loads.
    ''' </summary>
    Friend Sub GetSleeveLength()

        If Not gbLoadStyle Then
            Select Case udtStyle.SleeveLenOption
                Case 1
                    udtSetting.SleeveLength = udtDefault.SleeveShortLen
                    udtSetting.SleeveHemCir = udtDefault.SleeveShortHem
                    udtStyleText.SleeveLenOption = "Short"
                Case 2
                    udtSetting.SleeveLength = udtDefault.SleeveElbowLen
                    udtSetting.SleeveHemCir = udtDefault.SleeveElbowHem
                    udtStyleText.SleeveLenOption = "Elbow"
                Case 3
                    udtSetting.SleeveLength = udtDefault.SleeveThreeQtrLen
                    udtSetting.SleeveHemCir = udtDefault.SleeveThreeQtrHem
                    udtStyleText.SleeveLenOption = "Three Qtr"
                Case 4
                    udtSetting.SleeveLength = udtDefault.SleeveWristLen
                    udtSetting.SleeveHemCir = udtDefault.SleeveWristHem
                    udtStyleText.SleeveLenOption = "Wrist"
                ' Any option outside 1–4 is treated as wrist length and the option itself is reset
                ' to 4.
                Case Else
                    udtSetting.SleeveLength = udtDefault.SleeveWristLen
                    udtSetting.SleeveHemCir = udtDefault.SleeveWristHem
                    udtStyleText.SleeveLenOption = "Wrist"
                    udtStyle.SleeveLenOption = 4
            End Select
        End If

    End Sub
    ''' <summary>
    ''' Sets the default sleeve underarm length and hem circumference from the default option,
    ''' rounding each with CInt; an unknown option becomes 4, wrist.
    ''' </summary>
    Friend Sub GetDefaultSleeveLength()

        Select Case udtDefault.SleeveLengthOption
            Case 1
                udtDefault.SleeveUnderarmLength = CInt(udtDefault.SleeveShortLen)
                udtDefault.SleeveHemCir = CInt(udtDefault.SleeveShortHem)
            Case 2
                udtDefault.SleeveUnderarmLength = CInt(udtDefault.SleeveElbowLen)
                udtDefault.SleeveHemCir = CInt(udtDefault.SleeveElbowHem)
            Case 3
                udtDefault.SleeveUnderarmLength = CInt(udtDefault.SleeveThreeQtrLen)
                udtDefault.SleeveHemCir = CInt(udtDefault.SleeveThreeQtrHem)
            Case 4
                udtDefault.SleeveUnderarmLength = CInt(udtDefault.SleeveWristLen)
                udtDefault.SleeveHemCir = CInt(udtDefault.SleeveWristHem)
            Case Else
                udtDefault.SleeveUnderarmLength = CInt(udtDefault.SleeveWristLen)
                udtDefault.SleeveHemCir = CInt(udtDefault.SleeveWristHem)
                udtDefault.SleeveLengthOption = 4
        End Select

    End Sub
    ''' <summary>
    ''' Sets FinLength from the default length of the chosen sheath option; while a style loads,
    ''' current settings are kept.
    ''' </summary>
    Friend Sub GetSheathLength()

        If Not gbLoadStyle Then
            Select Case udtStyle.SheathLenOption
                Case 1
                    udtSetting.FinLength = udtDefault.SheathShortLen
                    udtStyleText.SheathLenOption = "Short"
                Case 2
                    udtSetting.FinLength = udtDefault.SheathMiniLen
                    udtStyleText.SheathLenOption = "Mini"
                Case 3
                    udtSetting.FinLength = udtDefault.SheathKneeLen
                    udtStyleText.SheathLenOption = "Knee"
                Case 4
                    udtSetting.FinLength = udtDefault.SheathMidiLen
                    udtStyleText.SheathLenOption = "Midi"
                Case 5
                    udtSetting.FinLength = udtDefault.SheathMaxiLen
                    udtStyleText.SheathLenOption = "Maxi"
                Case 6
                    udtSetting.FinLength = udtDefault.SheathFloorLen
                    udtStyleText.SheathLenOption = "Floor"
                ' Unknown options fall back to knee length and option 3.
                Case Else
                    udtSetting.FinLength = udtDefault.SheathKneeLen
                    udtStyle.SheathLenOption = 3
                    udtStyleText.SheathLenOption = "Knee"
            End Select
        End If

    End Sub
    ''' <summary>
    ''' Sets the default sheath length from the default option. A zero default for that option is
    ''' first derived from the current body settings, so a saved nonzero value is never replaced.
    ''' </summary>
    Friend Sub GetDefaultSheathLength()

        Select Case udtDefault.SheathLenOption
            Case 1
                ' Short length uses HipDepth; mini is KneeDepth − 6, knee is KneeDepth and midi is
                ' KneeDepth + 3. E.g. KneeDepth 22 gives 16, 22 and 25.
                If udtDefault.SheathShortLen = 0 Then udtDefault.SheathShortLen = CInt(udtSetting.HipDepth)
                udtDefault.FinLength = udtDefault.SheathShortLen
                udtDefault.SheathFinLength = udtDefault.SheathShortLen
                udtDefault.SheathLengthName = "Short"
            Case 2
                If udtDefault.SheathMiniLen = 0 Then udtDefault.SheathMiniLen = CInt(udtSetting.KneeDepth - 6)
                udtDefault.FinLength = udtDefault.SheathMiniLen
                udtDefault.SheathFinLength = udtDefault.SheathMiniLen
                udtDefault.SheathLengthName = "Mini"
            Case 3
                If udtDefault.SheathKneeLen = 0 Then udtDefault.SheathKneeLen = CInt(udtSetting.KneeDepth)
                udtDefault.FinLength = udtDefault.SheathKneeLen
                udtDefault.SheathFinLength = udtDefault.SheathKneeLen
                udtDefault.SheathLengthName = "Knee"
            Case 4
                If udtDefault.SheathMidiLen = 0 Then udtDefault.SheathMidiLen = CInt(udtSetting.KneeDepth + 3)
                udtDefault.FinLength = udtDefault.SheathMidiLen
                udtDefault.SheathFinLength = udtDefault.SheathMidiLen
                udtDefault.SheathLengthName = "Midi"
            Case 5
                ' Maxi and floor are measured from Height less Cb, minus 6 or 8; e.g. Height 64
                ' and Cb 16 gives maxi 42 and floor 40.
                If udtDefault.SheathMaxiLen = 0 Then udtDefault.SheathMaxiLen = CInt(udtMeas.Height - udtMeas.Cb - 6)
                udtDefault.FinLength = udtDefault.SheathMaxiLen
                udtDefault.SheathFinLength = udtDefault.SheathMaxiLen
                udtDefault.SheathLengthName = "Maxi"
            Case 6
                If udtDefault.SheathFloorLen = 0 Then udtDefault.SheathFloorLen = CInt(udtMeas.Height - udtMeas.Cb - 8)
                udtDefault.FinLength = udtDefault.SheathFloorLen
                udtDefault.SheathFinLength = udtDefault.SheathFloorLen
                udtDefault.SheathLengthName = "Floor"
            ' Unknown options use the knee length and reset the option to 3.
            Case Else
                If udtDefault.SheathKneeLen = 0 Then udtDefault.SheathKneeLen = CInt(udtSetting.KneeDepth)
                udtDefault.FinLength = udtDefault.SheathKneeLen
                udtDefault.SheathFinLength = udtDefault.SheathKneeLen
                udtDefault.SheathLenOption = 3
                udtDefault.SheathLengthName = "Knee"
        End Select

    End Sub
    ''' <summary>
    ''' Sets FinLength from the default length of the chosen skirt option; while a style loads,
    ''' current settings are kept.
    ''' </summary>
    Friend Sub GetSkirtLength()

        If Not gbLoadStyle Then
            Select Case udtStyle.SkirtLenOption
                Case 1
                    udtSetting.FinLength = udtDefault.SkirtMiniLen
                    udtStyleText.SkirtLenOption = "Mini"
                Case 2
                    udtSetting.FinLength = udtDefault.SkirtKneeLen
                    udtStyleText.SkirtLenOption = "Knee"
                Case 3
                    udtSetting.FinLength = udtDefault.SkirtMidiLen
                    udtStyleText.SkirtLenOption = "Midi"
                Case 4
                    udtSetting.FinLength = udtDefault.SkirtMaxiLen
                    udtStyleText.SkirtLenOption = "Maxi"
                Case 5
                    udtSetting.FinLength = udtDefault.SkirtFloorLen
                    udtStyleText.SkirtLenOption = "Floor"
                ' Skirt options have no short length, so knee is option 2, and unknown options
                ' fall back to it.
                Case Else
                    udtSetting.FinLength = udtDefault.SkirtKneeLen
                    udtStyle.SkirtLenOption = 2
                    udtStyleText.SkirtLenOption = "Knee"
            End Select
        End If

    End Sub
    ''' <summary>
    ''' Sets the default skirt length from the default option, deriving a zero length first from
    ''' KneeDepth or from Height less Cb, with the same offsets as the sheath defaults.
    ''' </summary>
    Friend Sub GetDefaultSkirtLength()

        Select Case udtDefault.SkirtLenOption
            Case 1
                ' With KneeDepth 22, a zero mini length becomes 16.
                If udtDefault.SkirtMiniLen = 0 Then udtDefault.SkirtMiniLen = CInt(udtSetting.KneeDepth - 6)
                udtDefault.FinLength = udtDefault.SkirtMiniLen
                udtDefault.SkirtLengthName = "Mini"
            Case 2
                If udtDefault.SkirtKneeLen = 0 Then udtDefault.SkirtKneeLen = CInt(udtSetting.KneeDepth)
                udtDefault.FinLength = udtDefault.SkirtKneeLen
                udtDefault.SkirtLengthName = "Knee"
            Case 3
                If udtDefault.SkirtMidiLen = 0 Then udtDefault.SkirtMidiLen = CInt(udtSetting.KneeDepth + 3)
                udtDefault.FinLength = udtDefault.SkirtMidiLen
                udtDefault.SkirtLengthName = "Midi"
            Case 4
                ' E.g. Height 64 and Cb 16 gives a maxi length of 42; floor would be 40.
                If udtDefault.SkirtMaxiLen = 0 Then udtDefault.SkirtMaxiLen = CInt(udtMeas.Height - udtMeas.Cb - 6)
                udtDefault.FinLength = udtDefault.SkirtMaxiLen
                udtDefault.SkirtLengthName = "Maxi"
            Case 5
                If udtDefault.SkirtFloorLen = 0 Then udtDefault.SkirtFloorLen = CInt(udtMeas.Height - udtMeas.Cb - 8)
                udtDefault.FinLength = udtDefault.SkirtFloorLen
                udtDefault.SkirtLengthName = "Floor"
            Case Else
                If udtDefault.SkirtKneeLen = 0 Then udtDefault.SkirtKneeLen = CInt(udtSetting.KneeDepth)
                udtDefault.FinLength = udtDefault.SkirtKneeLen
                udtDefault.SkirtLengthName = "Knee"
                udtDefault.SkirtLenOption = 2
        End Select

    End Sub
    ''' <summary>
    ''' Copies length and rounded hem circumference for the chosen pant option from udtDefault into
    ''' udtSetting and sets the option name; while a style loads, current settings are kept.
    ''' </summary>
    Friend Sub GetPantLength()

        If Not gbLoadStyle Then
            Select Case udtStyle.PantLenOption
                Case 1
                    udtSetting.PantsFinLength = udtDefault.PantShortsLen
                    udtSetting.PantHemCir = CInt(udtDefault.PantShortsHem)
                    udtStyleText.PantLenOption = "Shorts"
                Case 2
                    udtSetting.PantsFinLength = udtDefault.PantBermudaLen
                    udtSetting.PantHemCir = CInt(udtDefault.PantBermudaHem)
                    udtStyleText.PantLenOption = "Bermuda"
                Case 3
                    udtSetting.PantsFinLength = udtDefault.PantKneeLen
                    udtSetting.PantHemCir = CInt(udtDefault.PantKneeHem)
                    udtStyleText.PantLenOption = "Knee"
                Case 4
                    udtSetting.PantsFinLength = udtDefault.PantCapriLen
                    udtSetting.PantHemCir = CInt(udtDefault.PantCapriHem)
                    udtStyleText.PantLenOption = "Capri"
                Case 5
                    udtSetting.PantsFinLength = udtDefault.PantAnkleLen
                    udtSetting.PantHemCir = CInt(udtDefault.PantAnkleHem)
                    udtStyleText.PantLenOption = "Pant"
                ' Any option outside 1–5 is treated as ankle length, "Pant", and reset to 5.
                Case Else
                    udtSetting.PantsFinLength = udtDefault.PantAnkleLen
                    udtSetting.PantHemCir = CInt(udtDefault.PantAnkleHem)
                    udtStyle.PantLenOption = 5
                    udtStyleText.PantLenOption = "Pant"
            End Select
        End If

    End Sub
    ''' <summary>
    ''' Sets the default pant length, rounded hem circumference and name from the default pant
    ''' option; unlike the sheath and skirt defaults, zero lengths are not derived from
    ''' measurements.
    ''' </summary>
    Friend Sub GetDefaultPantLength()

        Select Case udtDefault.PantLengthOption
            Case 1
                udtDefault.PantsFinLength = udtDefault.PantShortsLen
                udtDefault.PantHemCir = CInt(udtDefault.PantShortsHem)
                udtDefault.PantLengthName = "Shorts"
            Case 2
                udtDefault.PantsFinLength = udtDefault.PantBermudaLen
                udtDefault.PantHemCir = CInt(udtDefault.PantBermudaHem)
                udtDefault.PantLengthName = "Bermuda"
            Case 3
                udtDefault.PantsFinLength = udtDefault.PantKneeLen
                udtDefault.PantHemCir = CInt(udtDefault.PantKneeHem)
                udtDefault.PantLengthName = "Knee"
            Case 4
                udtDefault.PantsFinLength = udtDefault.PantCapriLen
                udtDefault.PantHemCir = CInt(udtDefault.PantCapriHem)
                udtDefault.PantLengthName = "Capri"
            Case 5
                udtDefault.PantsFinLength = udtDefault.PantAnkleLen
                udtDefault.PantHemCir = CInt(udtDefault.PantAnkleHem)
                udtDefault.PantLengthName = "Pant"
            ' An unknown default option becomes 5, "Pant".
            Case Else
                udtDefault.PantsFinLength = udtDefault.PantAnkleLen
                udtDefault.PantHemCir = CInt(udtDefault.PantAnkleHem)
                udtDefault.PantLengthOption = 5
                udtDefault.PantLengthName = "Pant"
        End Select

    End Sub
End Module
