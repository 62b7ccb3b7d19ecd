' Sets which sleeve controls on the style form are enabled, and brings the stored sleeve choices
' back into line, after the user changes sleeve style, underarm seam, hem shape, detachable, cuff
' or raglan options. The Set* routines turn controls on or off for the chosen option. They then
' call the Enable* helpers, and those helpers may also overwrite udtStyle, udtStyleText and
' udtSetting and tick the matching button. SetSleeveStyles, SetSleeveUnderarmStyles and
' SetSleeveHemShape always finish with EnableSleeveCuffs, which can go on to clear the placket and
' reload the cuff list. While gbLoadStyle is True, most of these resets are skipped so that a
' loaded style keeps its stored values, but several forced resets ignore the flag. Because the
' helpers change shared state, the order of calls inside each routine decides the final selection.
Imports DevExpress.XtraEditors

Module modSleevesNavigation
    '*******************************************************************************************
    '*
    '* SUBROUTINE:  SetSleeveStyles
    '*
    '* DESCRIPTION:  Set the sleeve style options and buttons
    '*
    '*  March 19, 1998
      '**************************************************************************************************************************************
  '*
  '*  Description : sets the sleeve form controls based on the
  '*                sleeve style selected.
  '*
  '*  Changes:      December 15, 2019
  '*                Added new raglan and sleeve style check to disable and enable cuff controls. Removed call to  SetCuffStyle
  '*
  '------------------------------------------------------------------------------------------------------------------------------------------

    Friend Sub SetSleeveStyles()

    ' bSleeveCuff starts True and is cleared only for styles 0, 1, 15, 3, 6 and 7; it decides
    ' whether EnableSleeveCuffs gets True or False at the end. bEnabled is False on every call
    ' until a case assigns it, so in case 11, which never assigns it, the cap buttons receive
    ' False.
    Dim bEnabled, bSleeveCuff As Boolean

        bSleeveCuff = True

        Try

        ' gbShirtSleeve is cleared on every call, before the style is examined.
        gbShirtSleeve = False

        ' All eight sleeve measurement combos and the three cap buttons are switched off first, so
        ' each style case only turns on what it uses. Any control a case never mentions stays
        ' disabled; for example, cmbSleevePleatWidth is turned back on only for style 8.
        cmbSleeveLength.Enabled = False
        cmbSleeveHemCir.Enabled = False
        cmbSleeveHemWidth.Enabled = False
        cmbSleeveCapHeight.Enabled = False
        cmbSleeveFlare.Enabled = False
        cmbSleevePleatWidth.Enabled = False
        cmbSleeveElbowCir.Enabled = False
        cmbSleeveElbowDepth.Enabled = False

        cmdCapUp.Enabled = False
        cmdCapDown.Enabled = False
        cmdCapReset.Enabled = False

        ' While a saved style is loading, the detachable and gusset checkboxes are left untouched,
        ' so the loaded values are not cleared before they are applied.
        If Not gbLoadStyle Then
            Select Case udtStyle.SleeveStyle

                ' Only styles 2, 11, 12 and 13 allow a detachable sleeve; any other style clears
                ' the stored flag and the checkbox together. Style 12 can disable it again further
                ' down for the "Warm Up" upper style.
                Case 2, 11, 12, 13

                    chkDetachableSleeve.Enabled = True
                Case Else
                    udtStyle.SleeveDetachable = False
                    chkDetachableSleeve.Checked = False
                    chkDetachableSleeve.Enabled = False
            End Select

            ' set gusset  and elbow seam options
            Select Case udtStyle.SleeveStyle

                ' Styles on this list may have a gusset; for any other style the checkbox is
                ' disabled and the stored flag is cleared, so a gusset can't carry over from an
                ' earlier style.
                Case 2, 3, 4, 5, 8, 9, 10, 11, 12, 14, 17, 18, 100

                    chkSleeveGusset.Enabled = True
                Case Else
                    chkSleeveGusset.Enabled = False

                    chkSleeveGusset.Checked = False
                    udtStyle.SleeveGusset = False
            End Select

        End If

        ' set sleeve length options
        ChangeSleeveLength()

        ' Each case calls the three helpers before setting the combos. When a helper disables its
        ' buttons and no style is loading, it resets the stored choice (length to Wrist, hem to
        ' Straight, seam to Tapered). A style number not listed here leaves everything disabled
        ' from above, and cuffs are still enabled at the end.
        Select Case udtStyle.SleeveStyle

            ' no sleeve
            Case 0, 1, 15

                ' With no sleeve, bSleeveCuff is False, so the final EnableSleeveCuffs call
                ' disables the cuff combos and, unless a style is loading, sets the cuff to 0 "No
                ' Cuff" and clears the placket.
                bSleeveCuff = False
                EnableSleeveLengths(False)
                EnableSleeveHemShape(False)
                EnableSleeveUnderarmSeam(False)

                ' standard 2 piece sleeves
            Case 2

                EnableSleeveLengths(True)

                EnableSleeveHemShape(True)

                EnableSleeveUnderarmSeam(True)

                cmbSleeveLength.Enabled = True


                ' Hem circumference can be edited only when no cuff is chosen (SleeveCuff 0); with
                ' a cuff, the combo stays disabled from the top of the routine.
                If udtStyle.SleeveCuff = 0 Then

                    cmbSleeveHemCir.Enabled = True

                End If

                ' Hem width is offered only when SeamAll is above zero; with SeamAll 0 it stays
                ' disabled.
                If udtSetting.SeamAll > 0 Then cmbSleeveHemWidth.Enabled = True

                cmbSleeveCapHeight.Enabled = True
                cmbSleeveFlare.Enabled = False

                cmdCapUp.Enabled = True
                cmdCapDown.Enabled = True
                cmdCapReset.Enabled = True

            ' This case is like style 2, except that the hem shape and underarm seam buttons are
            ' disabled, which (when not loading) forces the hem to Straight and the seam to
            ' Tapered.
            Case 18

                EnableSleeveLengths(True)

                EnableSleeveHemShape(False)

                EnableSleeveUnderarmSeam(False)

                cmbSleeveLength.Enabled = True

                If udtStyle.SleeveCuff = 0 Then
                    cmbSleeveHemCir.Enabled = True
                End If

                If udtSetting.SeamAll > 0 Then cmbSleeveHemWidth.Enabled = True

                cmbSleeveCapHeight.Enabled = True
                cmbSleeveFlare.Enabled = False

                cmdCapUp.Enabled = True
                cmdCapDown.Enabled = True
                cmdCapReset.Enabled = True

            ' EnableSleeveLengths(False) takes a separate branch for style 100: it only moves
            ' length options 1 and 2 to Wrist, and does so even while loading. Cap height stays
            ' off here, yet the three cap buttons are enabled.
            Case 100

                EnableSleeveLengths(False)
                EnableSleeveHemShape(False)
                EnableSleeveUnderarmSeam(False)
                bEnabled = True
                cmbSleeveLength.Enabled = bEnabled
                If udtStyle.SleeveCuff = 0 Then
                    cmbSleeveHemCir.Enabled = bEnabled
                End If
                If udtSetting.SeamAll > 0 Then cmbSleeveHemWidth.Enabled = True
                cmbSleeveCapHeight.Enabled = False

                cmdCapUp.Enabled = bEnabled
                cmdCapDown.Enabled = bEnabled
                cmdCapReset.Enabled = bEnabled

                '' Sleeveless (burkha)

            Case 17


                ' EnableSleeveUnderarmSeam(True) still applies its own style 17 rule: seam buttons
                ' 3 and 4 are disabled and Tapered is forced, even during loading.
                EnableSleeveLengths(True)
                EnableSleeveHemShape(False)

                EnableSleeveUnderarmSeam(True)
                bEnabled = True
                cmbSleeveLength.Enabled = bEnabled
                If udtStyle.SleeveCuff = 0 Then
                    cmbSleeveHemCir.Enabled = bEnabled
                End If
                If udtSetting.SeamAll > 0 Then cmbSleeveHemWidth.Enabled = True
                cmbSleeveCapHeight.Enabled = False

                cmdCapUp.Enabled = bEnabled
                cmdCapDown.Enabled = bEnabled
                cmdCapReset.Enabled = bEnabled

                ' kimono sleeves

            Case 3

                ' bEnabled is switched from False to True partway through, so the first group (hem
                ' circumference, flare) is disabled and the cap buttons are enabled.
                bSleeveCuff = False
                EnableSleeveLengths(True)
                EnableSleeveHemShape(False)

                EnableSleeveUnderarmSeam(False)
                bEnabled = False
                cmbSleeveLength.Enabled = True
                cmbSleeveHemCir.Enabled = bEnabled
                cmbSleeveHemWidth.Enabled = False
                cmbSleeveCapHeight.Enabled = True
                cmbSleeveFlare.Enabled = bEnabled
                bEnabled = True

                cmdCapUp.Enabled = bEnabled
                cmdCapDown.Enabled = bEnabled
                cmdCapReset.Enabled = bEnabled

                ' forearm length sleeves

            Case 4

                ' Hem circumference is disabled here whatever the cuff, unlike style 2. A cuff is
                ' still allowed, but EnableSleeveCuffs later drops cuff 5 for this style.
                EnableSleeveLengths(True)
                EnableSleeveHemShape(False)

                EnableSleeveUnderarmSeam(False)
                bEnabled = False

                cmbSleeveLength.Enabled = True
                cmbSleeveHemCir.Enabled = bEnabled
                cmbSleeveHemWidth.Enabled = False
                cmbSleeveCapHeight.Enabled = True

                cmbSleeveFlare.Enabled = bEnabled
                bEnabled = True
                cmdCapUp.Enabled = bEnabled
                cmdCapDown.Enabled = bEnabled
                cmdCapReset.Enabled = bEnabled

            Case 5

                EnableSleeveLengths(True)
                EnableSleeveHemShape(False)
                EnableSleeveUnderarmSeam(False)
                ' Only this case calls EnableSleevePlacket(False) directly; that routine does not
                ' check gbLoadStyle, so the placket is reset to "No Placket" even while loading.
                EnableSleevePlacket(False)
                bEnabled = False
                cmbSleeveLength.Enabled = True
                If udtStyle.SleeveCuff = 0 Then
                    cmbSleeveHemCir.Enabled = True
                End If
                If udtSetting.SeamAll > 0 Then cmbSleeveHemWidth.Enabled = True
                cmbSleeveCapHeight.Enabled = True
                cmbSleeveFlare.Enabled = bEnabled
                cmdCapUp.Enabled = True
                cmdCapDown.Enabled = True
                cmdCapReset.Enabled = True

                ' cap sleeves

            Case 6

                ' Length controls are off for this style, but cap height and the cap up/down/reset
                ' buttons stay usable.
                bSleeveCuff = False
                EnableSleeveLengths(False)
                EnableSleeveHemShape(False)
                EnableSleeveUnderarmSeam(False)
                bEnabled = False
                cmbSleeveLength.Enabled = bEnabled
                cmbSleeveHemCir.Enabled = bEnabled
                cmbSleeveHemWidth.Enabled = False
                cmbSleeveCapHeight.Enabled = True
                cmbSleeveFlare.Enabled = bEnabled
                cmdCapUp.Enabled = True
                cmdCapDown.Enabled = True
                cmdCapReset.Enabled = True

                ' no sleeve

            Case 7
                ' Every sleeve control stays off for this style, and cuffs are disabled at the
                ' end.
                bSleeveCuff = False
                EnableSleeveLengths(False)
                EnableSleeveHemShape(False)
                EnableSleeveUnderarmSeam(False)
                bEnabled = False
                cmbSleeveLength.Enabled = bEnabled
                cmbSleeveHemCir.Enabled = bEnabled
                cmbSleeveHemWidth.Enabled = False
                cmbSleeveCapHeight.Enabled = bEnabled
                cmbSleeveFlare.Enabled = bEnabled
                cmdCapUp.Enabled = bEnabled
                cmdCapDown.Enabled = bEnabled
                cmdCapReset.Enabled = bEnabled

                ' puffed sleeves

            Case 8

                ' This is the only case that re-enables the pleat width combo after it was
                ' switched off at the top.
                EnableSleeveLengths(True)
                EnableSleeveHemShape(True)
                EnableSleeveUnderarmSeam(True)
                bEnabled = True
                cmbSleeveLength.Enabled = bEnabled

                If udtStyle.SleeveCuff = 0 Then
                    cmbSleeveHemCir.Enabled = bEnabled
                End If
                If udtSetting.SeamAll > 0 Then cmbSleeveHemWidth.Enabled = True
                cmbSleeveCapHeight.Enabled = True

                cmbSleeveFlare.Enabled = False
                cmbSleevePleatWidth.Enabled = True

                cmdCapUp.Enabled = bEnabled
                cmdCapDown.Enabled = bEnabled
                cmdCapReset.Enabled = bEnabled

                ' leg o mutton

            Case 9

                ' Elbow depth can be edited here, but elbow circumference and flare stay disabled
                ' because bEnabled is False.
                EnableSleeveLengths(False)
                EnableSleeveHemShape(False)
                EnableSleeveUnderarmSeam(False)
                cmbSleeveElbowDepth.Enabled = True
                cmbSleeveLength.Enabled = True

                If udtStyle.SleeveCuff = 0 Then
                    cmbSleeveHemCir.Enabled = True
                End If
                If udtSetting.SeamAll > 0 Then cmbSleeveHemWidth.Enabled = True
                cmbSleeveCapHeight.Enabled = True
                bEnabled = False
                cmbSleeveFlare.Enabled = bEnabled
                cmbSleeveElbowCir.Enabled = bEnabled
                cmdCapUp.Enabled = True
                cmdCapDown.Enabled = True
                cmdCapReset.Enabled = True

                ' one piece sleeves

            Case 10

                ' The underarm seam helper runs after the length and hem helpers. It already
                ' forces Tapered for style 10, and seam button 4 is disabled again here so that
                ' option can't be picked.
                EnableSleeveLengths(True)
                EnableSleeveHemShape(False)
                bEnabled = True
                cmbSleeveLength.Enabled = bEnabled
                If udtStyle.SleeveCuff = 0 Then
                    cmbSleeveHemCir.Enabled = bEnabled
                End If
                If udtSetting.SeamAll > 0 Then cmbSleeveHemWidth.Enabled = True
                cmbSleeveCapHeight.Enabled = False
                cmbSleeveFlare.Enabled = False

                EnableSleeveUnderarmSeam(True)
                SleeveSeamBtns(4).Enabled = False
                ' A stored seam option 4 is moved to 1, with the text "Tapered", and that button
                ' is ticked, so the selection never rests on a disabled button.
                If udtStyle.SleeveSeam = 4 Then

                    udtStyle.SleeveSeam = 1
                    udtStyleText.SleeveSeam = "Tapered"
                    SleeveSeamBtns(udtStyle.SleeveSeam).Checked = True
                End If

                cmdCapUp.Enabled = bEnabled
                cmdCapDown.Enabled = bEnabled
                cmdCapReset.Enabled = bEnabled

                ' magyk or dolman sleeves

            Case 11

                ' As with style 10, seam option 4 is taken away and a stored 4 becomes Tapered.
                ' The cap buttons below get bEnabled, which is still False in this case.
                EnableSleeveLengths(True)

                EnableSleeveUnderarmSeam(True)
                EnableSleeveHemShape(True)
                cmbSleeveLength.Enabled = True

                If udtStyle.SleeveCuff = 0 Then
                    cmbSleeveHemCir.Enabled = True

                End If
                If udtSetting.SeamAll > 0 Then cmbSleeveHemWidth.Enabled = True
                cmbSleeveCapHeight.Enabled = False
                cmbSleeveFlare.Enabled = False
                SleeveSeamBtns(4).Enabled = False

                If udtStyle.SleeveSeam = 4 Then
                    udtStyle.SleeveSeam = 1
                    udtStyleText.SleeveSeam = "Tapered"
                    SleeveSeamBtns(udtStyle.SleeveSeam).Checked = True
                End If
                cmdCapUp.Enabled = bEnabled
                cmdCapDown.Enabled = bEnabled
                cmdCapReset.Enabled = bEnabled

                ' raglan sleeves

            Case 12

                ' For the "Warm Up" upper style, detachable is forced off and both hem shape and
                ' seam are disabled. Otherwise hem shape depends on the raglan style text, and
                ' seam and detachable are enabled.
                EnableSleeveLengths(True)

                If udtStyleText.UStyle = "Warm Up" Then

                    chkDetachableSleeve.Enabled = False
                    chkDetachableSleeve.Checked = False
                    udtStyle.SleeveDetachable = False
                    EnableSleeveHemShape(False)
                    EnableSleeveUnderarmSeam(False)
                Else


                    Select Case udtStyleText.RaglanStyle

                        ' A "Two Piece" raglan has its hem shape buttons disabled, which (when not
                        ' loading) forces a Straight hem; every other raglan text keeps them
                        ' enabled.
                        Case "Two Piece"
                            EnableSleeveHemShape(False)
                        Case Else
                            EnableSleeveHemShape(True)
                    End Select
                    EnableSleeveUnderarmSeam(True)
                    chkDetachableSleeve.Enabled = True
                End If


                cmbSleeveLength.Enabled = True

                If udtStyle.SleeveCuff = 0 Then
                    cmbSleeveHemCir.Enabled = True
                End If
                If udtSetting.SeamAll > 0 Then cmbSleeveHemWidth.Enabled = True
                ' Raglan sleeves have no cap to adjust, so cap height, flare and all three cap
                ' buttons stay off.
                cmbSleeveCapHeight.Enabled = False

                cmbSleeveFlare.Enabled = False
                cmdCapUp.Enabled = False
                cmdCapDown.Enabled = False
                cmdCapReset.Enabled = False


                ' normal sleeve with elbow seams

            Case 13

                ' Length and hem circumference follow the usual pattern; cap height, flare and the
                ' cap buttons are all off because bEnabled stays False.
                EnableSleeveLengths(True)
                EnableSleeveHemShape(False)

                EnableSleeveUnderarmSeam(False)
                bEnabled = False

                cmbSleeveLength.Enabled = True

                If udtStyle.SleeveCuff = 0 Then
                    cmbSleeveHemCir.Enabled = True
                End If
                If udtSetting.SeamAll > 0 Then cmbSleeveHemWidth.Enabled = True
                cmbSleeveCapHeight.Enabled = bEnabled
                cmbSleeveFlare.Enabled = bEnabled
                cmdCapUp.Enabled = bEnabled
                cmdCapDown.Enabled = bEnabled
                cmdCapReset.Enabled = bEnabled


            Case 16

                ' puffed leg o mutton sleees

                EnableSleeveLengths(True)

                EnableSleeveHemShape(False)

                EnableSleeveUnderarmSeam(False)
                ' Like style 13, this style keeps cap and flare controls off while length, hem
                ' circumference and hem width follow the usual rules.
                bEnabled = False

                cmbSleeveLength.Enabled = True
                If udtStyle.SleeveCuff = 0 Then
                    cmbSleeveHemCir.Enabled = True
                End If
                If udtSetting.SeamAll > 0 Then cmbSleeveHemWidth.Enabled = True
                cmbSleeveCapHeight.Enabled = bEnabled
                cmbSleeveFlare.Enabled = bEnabled
                cmdCapUp.Enabled = bEnabled
                cmdCapDown.Enabled = bEnabled
                cmdCapReset.Enabled = bEnabled


            Case 14

                ' The length buttons are disabled first, which (when not loading) also forces
                ' Wrist; buttons 3 and 4 are then turned back on below, so only options 1 and 2
                ' stay unavailable.
                EnableSleeveLengths(False)
                EnableSleeveHemShape(False)

                EnableSleeveUnderarmSeam(False)
                bEnabled = True

                cmbSleeveLength.Enabled = bEnabled

                If udtStyle.SleeveCuff = 0 Then
                    cmbSleeveHemCir.Enabled = bEnabled
                End If
                If udtSetting.SeamAll > 0 Then cmbSleeveHemWidth.Enabled = True
                cmbSleeveCapHeight.Enabled = bEnabled

                cmbSleeveFlare.Enabled = False
                ' Both elbow combos are enabled only for this style, so elbow circumference and
                ' elbow depth can be set.
                cmbSleeveElbowCir.Enabled = True
                cmbSleeveElbowDepth.Enabled = True
                cmdCapUp.Enabled = bEnabled
                cmdCapDown.Enabled = bEnabled
                cmdCapReset.Enabled = bEnabled
                SleeveLengthBtns(3).Enabled = True
                SleeveLengthBtns(4).Enabled = True

                ' A length that does not reach past the elbow depth is replaced by the default
                ' wrist length and the Wrist option. For example, SleeveLength 10 with
                ' SleeveElbowDepth 12 becomes SleeveWristLen, and button 4 is ticked.
                If udtSetting.SleeveLength <= udtSetting.SleeveElbowDepth Then
                    udtSetting.SleeveLength = udtDefault.SleeveWristLen
                    ' The displayed text is the stored length multiplied by dUnits and rounded to
                    ' RoundUnits decimals; with dUnits 1 and RoundUnits 2, a length of 23.456
                    ' shows as "23.46".
                    cmbSleeveLength.Text = Math.Round(udtSetting.SleeveLength * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString()
                    udtStyle.SleeveLenOption = 4
                    udtStyleText.SleeveLenOption = "Wrist"
                    SleeveLengthBtns(udtStyle.SleeveLenOption).Checked = True

                End If
        End Select

        ' The "Swing Cape" upper style always has an editable sleeve length, overriding whatever
        ' the style case decided.
        Select Case udtStyleText.UStyle

            Case "Swing Cape"

                cmbSleeveLength.Enabled = True

        End Select

        ' Cuffs are handled last so that they see the final SleeveStyle and hem state; a False
        ' value here clears the cuff and placket unless a style is loading.
        EnableSleeveCuffs(bSleeveCuff)

        Catch ex As Exception

        ' Any exception goes to GeneralError with this routine's name; controls set before the
        ' failure keep their new state.
        Dim MethodName As String

        MethodName = System.Reflection.MethodBase.GetCurrentMethod.Name
        GeneralError(MethodName, ex)

        End Try

    End Sub

    '******************************************************************************************************************************************
    '*
    '*  Description : EnableSleeveLength enables or disables the sleeve length buttons
    '*
    '* 31 Dec 2000
    '*
    '******************************************************************************************************************************************

    Friend Sub EnableSleeveLengths(bEnabled As Boolean)

        Try

            ' Buttons 1 to 4 all follow bEnabled first. Button 4 is the one tied to the text
            ' "Wrist" and the default wrist length.
            SleeveLengthBtns(1).Enabled = bEnabled
            SleeveLengthBtns(2).Enabled = bEnabled
            SleeveLengthBtns(3).Enabled = bEnabled
            SleeveLengthBtns(4).Enabled = bEnabled

            Select Case udtStyle.SleeveStyle

                ' For style 100, options 1 and 2 are always moved to Wrist with the default wrist
                ' length, whatever bEnabled or gbLoadStyle is; options 3 and 4 are kept.
                Case 100
                    Select Case udtStyle.SleeveLenOption

                        Case 1, 2
                            udtStyle.SleeveLenOption = 4
                            udtStyleText.SleeveLenOption = "Wrist"
                            SleeveLengthBtns(udtStyle.SleeveLenOption).Checked = True
                            udtSetting.SleeveLength = udtDefault.SleeveWristLen
                            cmbSleeveLength.Text = Math.Round(udtSetting.SleeveLength * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString()
                    End Select

                Case Else

                    ' For other styles, the choice changes only when the buttons are being
                    ' disabled and no style is loading; enabling never alters the stored option.
                    If Not bEnabled And Not gbLoadStyle Then

                        ' An option already at 4 is left alone, so the user's current length in
                        ' the combo is not overwritten by the default.
                        If udtStyle.SleeveLenOption <> 4 Then

                            udtStyle.SleeveLenOption = 4
                            udtStyleText.SleeveLenOption = "Wrist"
                            SleeveLengthBtns(udtStyle.SleeveLenOption).Checked = True
                            udtSetting.SleeveLength = udtDefault.SleeveWristLen
                            cmbSleeveLength.Text = Math.Round(udtSetting.SleeveLength * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString()
                        End If

                    End If

            End Select

        Catch ex As Exception

            Dim MethodName As String

            MethodName = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(MethodName, ex)

        End Try

    End Sub

    '***********************************************************************************************************************************************
    '*
    '*
    '*  Description : EnableSleeveCuffs enables or disables the sleeve cuff controls
    '*
    '*   September 17 2001
    '*
    '************************************************************************************************************************************************

    Friend Sub EnableSleeveCuffs(bEnabled As Boolean)
        ' disable buttons if not currently enabled or applicable


        Try

            ' Cuff width and cuff length can be edited only when cuffs are allowed.
            cmbSleeveCuffWidth.Enabled = bEnabled
            cmbSleeveCuffLength.Enabled = bEnabled

            ' Disabling cuffs outside loading resets the stored cuff to 0 "No Cuff"; the list
            ' selection is brought in line further down.
            If bEnabled = False And Not gbLoadStyle Then
                ' No Cuff

                udtStyle.SleeveCuff = 0
                udtStyleText.SleeveCuff = "No Cuff"

            End If

            Select Case udtStyle.SleeveStyle

                ' Cuff 5 is not kept for these styles and becomes 0 "No Cuff". This happens even
                ' while loading and even when cuffs are enabled.
                Case 4, 5, 8, 10, 11, 13, 14, 16, 17, 18, 100 ' no suitable band / stand cuff to pair with hem circ values

                    If udtStyle.SleeveCuff = 5 Then

                        udtStyle.SleeveCuff = 0
                        udtStyleText.SleeveCuff = "No Cuff"
                    End If


                ' Styles 6, 7, 9, 12 and 15 are listed with no action, so they keep cuff 5 just as
                ' unlisted styles do.
                Case 6

                Case 7

                Case 9

                Case 12

                Case 15


            End Select

            ' The placket is cleared only when cuffs are disabled outside loading;
            ' EnableSleevePlacket also resets it by itself whenever SleeveCuff is 0.
            If Not bEnabled And Not gbLoadStyle Then EnableSleevePlacket(False)

            ' The list selection is set from the cuff's text name before the list is reloaded with
            ' the same enabled flag.
            lstSleeveCuffStyles.SelectedItem = udtStyleText.SleeveCuff

            LoadSleeveCuffsListBox(bEnabled)

            Exit Sub

        Catch ex As Exception


            Dim MethodName As String

            MethodName = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(MethodName, ex)

        End Try

    End Sub

    '*****************************************************************************************************************************************************
    '*
    '  Description : enables sleeve plackets
    '*
    '* March 31, 2003
    '*
    '*  2 April 2003
    '
    '******************************************************************************************************************************************************

    Friend Sub EnableSleevePlacket(bEnabled As Boolean)

        ' Placket buttons are indexed 0 to 2, and index 0 is the "No Placket" choice used for
        ' resets below. There is no Try here; every caller in this module calls it inside its own
        ' Try.
        SleevePlacketBtns(0).Enabled = bEnabled
        SleevePlacketBtns(1).Enabled = bEnabled
        SleevePlacketBtns(2).Enabled = bEnabled

        ' A placket needs a cuff, so disabling or having cuff 0 always resets it to "No Placket".
        ' This does not check gbLoadStyle and so also runs while a style is loading.
        If Not bEnabled Or udtStyle.SleeveCuff = 0 Then

            udtStyle.SleevePlacket = 0
            udtStyleText.SleevePlacket = "No Placket"
            SleevePlacketBtns(udtStyle.SleevePlacket).Checked = True

        End If


    End Sub

    '*****************************************************************************************************************************************************
    '*
    '*
    '* Description : EnableSleeveHemShape enables or disables the sleeve hem shape buttons
    '*
    '* April 3, 1998
    '
    '******************************************************************************************************************************************************

    Friend Sub EnableSleeveHemShape(bEnabled As Boolean)
        ' disable buttons if not currently enabled or applicable

        Try
            ' The "Side Placket" upper style overrides the caller and always disables hem shaping.
            Select Case udtStyleText.UStyle

                Case "Side Placket"

                    bEnabled = False

            End Select

            ' Hem shape buttons are indexed 1 to 4; index 1 is "Straight", the fallback used
            ' below.
            SleeveHemShapeBtns(1).Enabled = bEnabled
            SleeveHemShapeBtns(2).Enabled = bEnabled
            SleeveHemShapeBtns(3).Enabled = bEnabled
            SleeveHemShapeBtns(4).Enabled = bEnabled

            ' Outside loading, disabled hem shaping resets the stored shape to 1 "Straight" and
            ' ticks that button.
            If bEnabled = False And Not gbLoadStyle Then
                ' straight hem

                udtStyle.SleeveHemShape = 1
                udtStyleText.SleeveHemShape = "Straight"
                SleeveHemShapeBtns(udtStyle.SleeveHemShape).Checked = True

            End If

            ' A detachable sleeve overrides the steps above: shapes 1, 2 and 4 are always
            ' available and shape 3 never is, even when the caller passed False.
            If udtStyle.SleeveDetachable Then

                bEnabled = True

                SleeveHemShapeBtns(1).Enabled = bEnabled
                SleeveHemShapeBtns(2).Enabled = bEnabled

                SleeveHemShapeBtns(4).Enabled = bEnabled

                ' kimono hem shape
                bEnabled = False
                SleeveHemShapeBtns(3).Enabled = bEnabled

            End If



        Catch ex As Exception

            Dim MethodName As String

            MethodName = System.Reflection.MethodBase.GetCurrentMethod.Name
            ' This helper reports errors through GeneralErrorNoDialog, while the Set* routines use
            ' GeneralError.
            GeneralErrorNoDialog(MethodName, ex)

        End Try

    End Sub

    '*****************************************************************************************************************************************************
    '*
    '* Description : EnableSleeveUnderarmSeam enables or disables the sleeve underarm seam buttons
    '*
    '*   September 13, 1999
    '********************************************************************************************************************************************************
    Friend Sub EnableSleeveUnderarmSeam(bEnabled As Boolean)
        ' disable buttons if not currently enabled or applicable

        Try

            ' Seam buttons are indexed 1 to 4; index 1 is "Tapered", the fallback used throughout
            ' this routine.
            SleeveSeamBtns(1).Enabled = bEnabled
            SleeveSeamBtns(2).Enabled = bEnabled
            SleeveSeamBtns(3).Enabled = bEnabled
            SleeveSeamBtns(4).Enabled = bEnabled

            ' Outside loading, disabled seam options reset the stored seam to 1 "Tapered".
            If Not bEnabled And Not gbLoadStyle Then
                ' enable tapered

                udtStyle.SleeveSeam = 1
                udtStyleText.SleeveSeam = "Tapered"
                SleeveSeamBtns(udtStyle.SleeveSeam).Checked = True

            End If

            ' A detachable sleeve allows only seams 1 and 2 (only 1 for the "Dolman" upper style),
            ' whatever the caller passed.
            If udtStyle.SleeveDetachable Then

                SleeveSeamBtns(1).Enabled = True
                SleeveSeamBtns(2).Enabled = True

                If udtStyleText.UStyle = "Dolman" Then
                    SleeveSeamBtns(2).Enabled = False

                End If

                SleeveSeamBtns(3).Enabled = False
                SleeveSeamBtns(4).Enabled = False


            End If

            ' The style 17 rule runs after the detachable block, so it wins: seams 3 and 4 are
            ' off, and Tapered is forced on every call, including during loading.
            If udtStyle.SleeveStyle = 17 Then ' sleeveless dress

                SleeveSeamBtns(3).Enabled = False

                SleeveSeamBtns(4).Enabled = False

                udtStyle.SleeveSeam = 1
                udtStyleText.SleeveSeam = "Tapered"
                SleeveSeamBtns(udtStyle.SleeveSeam).Checked = True

            End If

            ' For style 10, seam 4 is removed and the seam is set to Tapered on every call, so a
            ' stored seam of 2 or 3 is also replaced.
            If udtStyle.SleeveStyle = 10 Then  ' 1 piece...leg o mutton

                SleeveSeamBtns(4).Enabled = False

                udtStyle.SleeveSeam = 1
                udtStyleText.SleeveSeam = "Tapered"
                SleeveSeamBtns(udtStyle.SleeveSeam).Checked = True

            End If

            ' side placket has only tapered side seams

            Select Case udtStyleText.UStyle

                ' Side Placket styles support only tapered underarm seams, so buttons 3 and 4 are
                ' off and Tapered is forced, again regardless of loading.
                Case "Side Placket"
                    SleeveSeamBtns(3).Enabled = False
                    SleeveSeamBtns(4).Enabled = False

                    udtStyle.SleeveSeam = 1
                    udtStyleText.SleeveSeam = "Tapered"
                    SleeveSeamBtns(udtStyle.SleeveSeam).Checked = True
            End Select

            Exit Sub

        Catch ex As Exception

            Dim MethodName As String

            MethodName = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralErrorNoDialog(MethodName, ex)

        End Try

    End Sub

    '*****************************************************************************************************************************************************
    '*
    '* Description : SetSleeveUnderarmStyles  sets the underarm style controls
    '*
    '*  last modified  February 28, 2005
    '*******************************************************************************************************************************************************
    Friend Sub SetSleeveUnderarmStyles()

        ' bDetachable is the constant True, used as a Case value so that the Select below acts as
        ' an If on SleeveDetachable. bSeamOption is cleared only for seam 4 and decides whether
        ' cuffs are enabled at the end.
        Dim bSeamOption, bDetachable As Boolean

        bDetachable = True
        bSeamOption = True

        Try

        ' The bicep arm drop and cap increment globals are reset to zero whenever underarm options
        ' are applied; SetSleeveHemShape does the same.
        gdBicepArmDrop = 0
        gdCapIncrement = 0

        ' The elbow and flare combos start disabled; only seam option 4 below turns them back on.
        cmbSleeveElbowDepth.Enabled = False
        cmbSleeveFlare.Enabled = False
        cmbSleeveElbowCir.Enabled = False

        ' set general sleeve length defaults and buttons for current tab

        EnableSleeveLengths(True)

        ' After all length buttons are enabled, detachable sleeves lose options 1 and 2 again.
        Select Case udtStyle.SleeveDetachable
            Case bDetachable

                SleeveLengthBtns(1).Enabled = False
                SleeveLengthBtns(2).Enabled = False

            Case Else
                SleeveLengthBtns(1).Enabled = True
                SleeveLengthBtns(2).Enabled = True

        End Select

        ' The detachable checkbox is re-enabled on each call; seams 3 and 4 below disable and
        ' clear it again.
        chkDetachableSleeve.Enabled = True

        Select Case udtStyle.SleeveStyle

            ' Only styles 2, 8, 10, 12 and 100 get per-seam handling. Styles 9 and 11, and any
            ' others, leave the hem and length controls as they were and still reach
            ' EnableSleeveCuffs(True).
            Case 2, 8, 10, 12, 100

                Select Case udtStyle.SleeveSeam

                    Case 1

                        ' A raglan sleeve (style 12) with RaglanStyle 2 has hem shaping disabled
                        ' for every seam option; all other combinations enable it.
                        If udtStyle.SleeveStyle = 12 And udtStyle.RaglanStyle = 2 Then

                            EnableSleeveHemShape(False)

                        Else

                            EnableSleeveHemShape(True)

                        End If

                        cmbSleeveLength.Enabled = True
                        cmbSleeveHemCir.Enabled = True

                    Case 2

                        If udtStyle.SleeveStyle = 12 And udtStyle.RaglanStyle = 2 Then

                            EnableSleeveHemShape(False)

                        Else


                            EnableSleeveHemShape(True)

                        End If

                        cmbSleeveLength.Enabled = True
                        ' Seam option 2 keeps the length editable but disables hem circumference.
                        cmbSleeveHemCir.Enabled = False

                    Case 3

                        If udtStyle.SleeveStyle = 12 And udtStyle.RaglanStyle = 2 Then

                            EnableSleeveHemShape(False)

                        Else
                            ' enable straight, downhill and uphill hemshaping
                            EnableSleeveHemShape(True)

                        End If

                        ' Seam option 3 never allows hem shape 3; a stored 3 becomes 1 "Straight".
                        ' The sleeve also can't be detachable with this seam.
                        SleeveHemShapeBtns(3).Enabled = False
                        If udtStyle.SleeveHemShape = 3 Then

                            udtStyle.SleeveHemShape = 1
                            udtStyleText.SleeveHemShape = "Straight"
                            SleeveHemShapeBtns(udtStyle.SleeveHemShape).Checked = True
                        End If
                        cmbSleeveLength.Enabled = True
                        cmbSleeveHemCir.Enabled = True
                        chkDetachableSleeve.Enabled = False
                        chkDetachableSleeve.Checked = False
                        udtStyle.SleeveDetachable = False


                    Case 4

                        ' elbow seam so can't have 3 / 4 or elbow length  sleeves

                        bSeamOption = False

                        ' Seam option 4 disables all length buttons. For style 100 this only moves
                        ' options 1 and 2 to Wrist; for other styles it forces Wrist when not
                        ' loading. Clearing bSeamOption disables cuffs at the end.
                        Call EnableSleeveLengths(False)
                        EnableSleeveHemShape(False)

                        ' The hem is forced to Straight here directly, because
                        ' EnableSleeveHemShape skips that reset while loading; this line runs even
                        ' during loading.
                        udtStyle.SleeveHemShape = 1
                        udtStyleText.SleeveHemShape = "Straight"
                        SleeveHemShapeBtns(udtStyle.SleeveHemShape).Checked = True

                        cmbSleeveLength.Enabled = False
                        cmbSleeveHemCir.Enabled = False
                        cmbSleeveFlare.Enabled = True
                        cmbSleeveElbowDepth.Enabled = True
                        cmbSleeveElbowCir.Enabled = True

                        ' Wrist length is forced here whatever gbLoadStyle is, so the length combo
                        ' (now disabled) always shows the default wrist length for this seam.
                        udtStyle.SleeveLenOption = 4
                        udtStyleText.SleeveLenOption = "Wrist"
                        SleeveLengthBtns(udtStyle.SleeveLenOption).Checked = True
                        udtSetting.SleeveLength = udtDefault.SleeveWristLen
                        cmbSleeveLength.Text = Math.Round(udtSetting.SleeveLength * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString()
                        chkDetachableSleeve.Enabled = False
                        chkDetachableSleeve.Checked = False
                        udtStyle.SleeveDetachable = False


                End Select


            Case 9

            Case 11

        End Select

        ' Cuffs are enabled unless seam 4 was chosen; when they are disabled outside loading, the
        ' cuff becomes "No Cuff" and the placket is cleared.
        EnableSleeveCuffs(bSeamOption)

        Catch ex As Exception

        Dim MethodName As String

        MethodName = System.Reflection.MethodBase.GetCurrentMethod.Name
        GeneralError(MethodName, ex)

        End Try

    End Sub

    '  *****************************************************************************************************************************************
    '*
    '*
    '*
    '* Description :  SetSleeveHemShape sets the sleeve hemshaping options
    '*
    '*
    '*      last modified July 18, 2018
    '*******************************************************************************************************************************
    Friend Sub SetSleeveHemShape()

        ' bSleeveCuff is never changed, so this routine always enables cuffs and keeps the current
        ' cuff, apart from EnableSleeveCuffs' cuff 5 rule.
        Dim bSleeveCuff As Boolean


        bSleeveCuff = True

        Try

        gdBicepArmDrop = 0
        gdCapIncrement = 0

        ' even if hem is straight,  not all cuffs are pleated
        ' to simply..allow for pleats when a rectangle cuff is selected  too
        cmbSleeveHemCir.Enabled = True

        ' Length options 1 and 2 are offered only for non-detachable sleeves; options 3 and 4 are
        ' always enabled here.
        If udtStyle.SleeveDetachable = False Then
            SleeveLengthBtns(1).Enabled = True
            SleeveLengthBtns(2).Enabled = True
        Else
            SleeveLengthBtns(1).Enabled = False
            SleeveLengthBtns(2).Enabled = False
        End If


        SleeveLengthBtns(3).Enabled = True
        SleeveLengthBtns(4).Enabled = True

        ' Hem shape 3 disables the hem circumference combo that was enabled just above; every
        ' other shape leaves it editable.
        Select Case udtStyle.SleeveHemShape

            Case 3

                cmbSleeveHemCir.Enabled = False


        End Select

        EnableSleeveCuffs(bSleeveCuff)

        Catch ex As Exception

        Dim MethodName As String


        MethodName = System.Reflection.MethodBase.GetCurrentMethod.Name
        GeneralError(MethodName, ex)

        End Try

    End Sub

    ''' <summary>
    ''' Applies the detachable checkbox to the sleeve controls; there is no Try, so errors go to the
    ''' caller. When detachable, hem shape and seam are disabled; outside loading that resets them
    ''' to Straight and Tapered, and the helpers then re-open hem shapes 1, 2 and 4 and seams 1 and
    ''' 2. Length options 1 and 2 are moved to Wrist. When not detachable, all these buttons are
    ''' enabled again and the stored choices are kept.
    ''' </summary>
    Friend Sub SetSleeveConvertible()


        Dim bDetachable As Boolean

        bDetachable = True

        Select Case udtStyle.SleeveDetachable

            Case bDetachable

                EnableSleeveHemShape(False)
                EnableSleeveUnderarmSeam(False)
                SleeveLengthBtns(1).Enabled = False
                SleeveLengthBtns(2).Enabled = False

                If Not gbLoadStyle Then

                    If udtStyle.SleeveLenOption = 1 Or udtStyle.SleeveLenOption = 2 Then

                        udtStyle.SleeveLenOption = 4
                        udtStyleText.SleeveLenOption = "Wrist"
                        SleeveLengthBtns(udtStyle.SleeveLenOption).Checked = True
                        udtSetting.SleeveLength = udtDefault.SleeveWristLen
                        cmbSleeveLength.Text = Math.Round(udtSetting.SleeveLength * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString()

                    End If

                End If

            Case Else
                EnableSleeveHemShape(True)
                EnableSleeveUnderarmSeam(True)
                SleeveLengthBtns(1).Enabled = True
                SleeveLengthBtns(2).Enabled = True


        End Select

    End Sub


    '*******************************************************************************************
    '*
    '* SUBROUTINE:  SetSleeveCuffStyles
    '*
    '* DESCRIPTION:  Set the sleeve cuff style options and buttons
    '*
    '*  July 25, 1999
    '  November 13, 2000
    '  July 11, 2023
    ' April 13, 2024
    '*
    '*******************************************************************************************

    Friend Sub SetSleeveCuffStyles()

        Try

        ' Pleat width starts off and is re-enabled only for cuff 100, so running this after
        ' SetSleeveStyles turns off the pleat width that style 8 enabled, unless the cuff is 100.
        cmbSleevePleatWidth.Enabled = False

        Select Case udtStyle.SleeveCuff

            ' These cuffs use both cuff dimensions, take no hem circumference or width, and allow
            ' a placket; the cuff is not 0, so EnableSleevePlacket(True) keeps the current
            ' placket.
            Case 1, 4, 7, 9, 11 ' tailored  and straight cuffs  and ..french cuff style for plackets

                cmbSleeveCuffLength.Enabled = True
                cmbSleeveCuffWidth.Enabled = True

                ' plackets
                cmbSleeveHemCir.Enabled = False
                cmbSleeveHemWidth.Enabled = False

                EnableSleevePlacket(True)

            ' A zippered cuff allows plackets except button 1, and a placket stored as "Tailored"
            ' is reset to "No Placket". The test uses the text name, not the number.
            Case 8 ' zippered cuff

                cmbSleeveCuffLength.Enabled = True
                cmbSleeveCuffWidth.Enabled = True
                ' placket
                cmbSleeveHemCir.Enabled = False
                cmbSleeveHemWidth.Enabled = False

                EnableSleevePlacket(True)

                ' placket for cod collar
                SleevePlacketBtns(1).Enabled = False

                Select Case udtStyleText.SleevePlacket

                    Case "Tailored" 'used for pants and shirt

                        udtStyle.SleevePlacket = 0
                        udtStyleText.SleevePlacket = "No Placket"

                        SleevePlacketBtns(udtStyle.SleevePlacket).Checked = True

                End Select


            ' A rectangle cuff sets both dimensions but has no hem circumference, hem width or
            ' placket.
            Case 2 ' rectangle cuff

                cmbSleeveCuffLength.Enabled = True
                cmbSleeveCuffWidth.Enabled = True

                ' hem circ..width not used
                cmbSleeveHemCir.Enabled = False
                cmbSleeveHemWidth.Enabled = False

                ' no sleeve placket
                EnableSleevePlacket(False)

            ' A pleated cuff takes width, hem circumference and pleat width but no cuff length,
            ' and clears any placket.
            Case 100 ' pleated 

                cmbSleeveCuffLength.Enabled = False
                cmbSleeveCuffWidth.Enabled = True

                cmbSleeveHemCir.Enabled = True
                cmbSleeveHemWidth.Enabled = False

                cmbSleevePleatWidth.Enabled = True
                ' no sleeve placket
                EnableSleevePlacket(False)

            ' Band, stand, turnback and shirt cuffs use only cuff width plus hem circumference,
            ' and clear any placket.
            Case 3, 5, 6, 10, 15, 16 ' band, stand, turnback and shirt cuffs

                cmbSleeveCuffLength.Enabled = False
                cmbSleeveCuffWidth.Enabled = True

                cmbSleeveHemCir.Enabled = True
                cmbSleeveHemWidth.Enabled = False

                ' no sleeve placket
                EnableSleevePlacket(False)

            ' Cat cuffs take only a cuff width; both hem combos and the placket are off.
            Case 12 ' cat cuffs

                cmbSleeveCuffLength.Enabled = False
                cmbSleeveCuffWidth.Enabled = True

                cmbSleeveHemCir.Enabled = False
                cmbSleeveHemWidth.Enabled = False

                ' no sleeve placket
                EnableSleevePlacket(False)

            ' This branch also handles cuff 0. Hem circumference is editable and hem width follows
            ' SeamAll, the same rule the sleeve styles use when there is no cuff.
            Case Else  ' no cuff or cod cuff

                cmbSleeveCuffLength.Enabled = False
                cmbSleeveCuffWidth.Enabled = False

                cmbSleeveHemCir.Enabled = True

                ' no sleeve placket
                EnableSleevePlacket(False)

                If udtSetting.SeamAll > 0 Then cmbSleeveHemWidth.Enabled = True

        End Select

        Catch ex As Exception

        Dim MethodName As String

        MethodName = System.Reflection.MethodBase.GetCurrentMethod.Name

        GeneralError(MethodName, ex)

        End Try

    End Sub

    ' ****************************************************************************
    '*
    '*
    '*
    '* Description :  Enable raglan sleeve styles
    '*
    '* Last modified: July 4, 2005
    '*******************************************************************************

    Friend Sub EnableRaglanSleeveStyles()

        Try

        ' The detachable checkbox is enabled first; raglan style 2 below disables it and clears
        ' the stored flag.
        chkDetachableSleeve.Enabled = True

        ' Raglan styles 1 and 3 allow hem shaping and style 2 does not; all three remove seam
        ' option 4 and move a stored 4 to Tapered. Any other value only enables the detachable
        ' checkbox.
        Select Case udtStyle.RaglanStyle

            ' set back sleeve options
            Case 1, 3

                EnableSleeveHemShape(True)

                SleeveSeamBtns(4).Enabled = False

                If udtStyle.SleeveSeam = 4 Then

                    udtStyle.SleeveSeam = 1
                    udtStyleText.SleeveSeam = "Tapered"
                    SleeveSeamBtns(udtStyle.SleeveSeam).Checked = True

                End If

            Case 2


                EnableSleeveHemShape(False)
                SleeveSeamBtns(4).Enabled = False

                If udtStyle.SleeveSeam = 4 Then

                    udtStyle.SleeveSeam = 1
                    udtStyleText.SleeveSeam = "Tapered"
                    SleeveSeamBtns(udtStyle.SleeveSeam).Checked = True

                End If

                chkDetachableSleeve.Enabled = False
                udtStyle.SleeveDetachable = False
                chkDetachableSleeve.Checked = False

        End Select

        Catch ex As Exception

        Dim MethodName As String

        MethodName = System.Reflection.MethodBase.GetCurrentMethod.Name
        GeneralError(MethodName, ex)

        End Try

    End Sub

End Module
