' Keeps the skirt options on the pattern form consistent with the chosen style, waistline,
' closure, yoke, gores, inset pleats and hemline sweep. It enables or disables controls and
' replaces a choice that becomes unavailable with a fallback, often closure 4, Back Zipper. Each
' choice is held three ways that are kept in step: a number in udtStyle, a caption in udtStyleText
' and the checked button at that index in a control array. ResetSkirtStyles runs the style
' routines in an order where broad resets come first and per-style overrides last. gbLoadStyle
' suppresses most defaulting while a style loads, and gbSetHemShape and gbSetHemTreatment skip the
' hem routines.
Option Strict Off
Option Explicit On

Imports System.Reflection

''' <summary>
''' Every routine here is Friend and works through shared state and form controls, never through
''' parameters beyond an enable flag or return values. Callers must have udtStyle, udtStyleText and
''' the control arrays in place before calling.
''' </summary>
Module modSkirtNavigation

    '************************************************************************
    ' Name:     ResetSkirtStyles
    '
    ' Purpose: Reloads the current style settings to reflect the actual style.
    '
    ' Code Vers.:   8.0.0
    ' Updated:      04/11/2019
    '************************************************************************

    Friend Sub ResetSkirtStyles()

        ' One handler wraps every step, so an exception in any call stops the remaining steps.
        ' Controls already changed by earlier steps keep their new state.
        Try

            ' Runs first because it disables the tier, gore, inset, flounce and pleat controls and
            ' resets the pocket and train choices. The routines after it re-enable only what the
            ' current style allows.
            EnableSkirtStyleSettings()

            EnableSkirtWaistlinesByStyle()

            EnableSkirtClosuresByStyle()

            EnableHemSweepByStyle()

            EnableSkirtDartsByStyle()

            ' Runs after the closure routine above and calls EnableSkirtClosuresByStyle again for
            ' most waistlines. By the time it returns, the closure choice reflects both the style
            ' and the waistline.
            SetSkirtWaistlineOptions()

            ' When gbSetHemShape is set, the hem shape routine is skipped so a hem shape fixed
            ' elsewhere is not replaced by the style default. gbSetHemTreatment plays the same
            ' role for the hem treatment in the next check.
            If Not gbSetHemShape Then
                EnableHemShapeByStyle()
            End If

            If Not gbSetHemTreatment Then
                EnableHemlineTreatmentByStyle()
            End If

            EnableCenterExtensionByStyle()

            EnableTrainsByStyle()

            EnableSkirtPleatsByStyle()

            ' Disables the circle buttons and resets the circle choice to Full Circle for every
            ' style. EnableInitialSkirtStyleSettings re-enables them only for the Circle style,
            ' which is why it must come after this call.
            EnableCircleSkirts(False)

            ' Runs last so its per-style overrides become the final state, such as turning hip
            ' depth off after EnableSkirtStyleSettings turned it on. Its closing pass also decides
            ' whether cmbLYokeDepth ends up enabled, replacing what the waistline step set.
            EnableInitialSkirtStyleSettings()

        Catch excep As Exception
            ' Reflection supplies this method's own name, which GeneralError receives together
            ' with the exception.
            Dim strProcName As String = MethodBase.GetCurrentMethod.Name
            GeneralError(strProcName, excep)
        End Try

    End Sub

    '************************************************************************
    ' Name:     EnableInitialSkirtStyleSettings
    '
    ' Abstract:  Enable initial style settings based on style.
    '
    ' Code Vers.: 8.4.5
    ' Updated: 01/27/2025
    '************************************************************************

    Friend Sub EnableInitialSkirtStyleSettings()

        ' Cases compare the style caption held in udtStyleText, not a number, so the caption must
        ' match exactly. A style with no case leaves the controls as earlier routines set them.
        Select Case udtStyleText.LStyle

            Case "Trouser Pleats", "Box Pleats"

                cmbSkirtPleatWidth.Enabled = True

            Case "Pleated"

                ' Both conditions must hold. Any other length or garment type leaves the pleat
                ' width combo as EnableSkirtStyleSettings left it, disabled.
                If udtStyle.ULength = 1 And giGarmentType = 3 Then
                    cmbSkirtPleatWidth.Enabled = True
                End If

            Case "Gathered"

                cmbSkirtGathers.Enabled = True
                cmbHipDepth.Enabled = False

            Case "Gored"

                ' With ULength 3 the gore count is forced to 1 and its button is checked, while
                ' the gore buttons stay disabled, so two gores cannot be picked. Other lengths
                ' enable both gore buttons and keep the current count.
                Select Case udtStyle.ULength

                    Case 3

                        udtStyle.NumGores = 1
                        GoreBtns(udtStyle.NumGores).Checked = True

                    Case Else

                        GoreBtns(1).Enabled = True
                        GoreBtns(2).Enabled = True

                End Select

            ' Eight Panel, Circle and Handkerchief all switch off the hip depth, flare, hip ease,
            ' flare depth and gathers combos. Circle also turns its circle-type buttons on, which
            ' re-checks Full Circle as well.
            Case "Eight Panel"

                cmbHipDepth.Enabled = False
                cmbFlare.Enabled = False
                cmbHipEase.Enabled = False
                cmbFlareDepth.Enabled = False
                cmbSkirtGathers.Enabled = False
                cmbHipDepth.Enabled = False

            Case "Circle"

                EnableCircleSkirts(True)
                cmbHipDepth.Enabled = False
                cmbFlare.Enabled = False
                cmbHipEase.Enabled = False
                cmbFlareDepth.Enabled = False
                cmbSkirtGathers.Enabled = False
                cmbHipDepth.Enabled = False

            Case "Handkerchief"

                cmbHipDepth.Enabled = False
                cmbFlare.Enabled = False
                cmbHipEase.Enabled = False
                cmbFlareDepth.Enabled = False
                cmbSkirtGathers.Enabled = False
                cmbHipDepth.Enabled = False

            Case "Jeans"

                ' Pocket depth is capped, not rejected. A stored depth of 6.5 becomes 5, while 5
                ' or less is kept unchanged.
                If udtSetting.PktDepth > 5 Then
                    udtSetting.PktDepth = 5
                End If

            ' Yoked enables the yoke style group and forces a single gore, checking the gore
            ' button at index 1 to match.
            Case "Yoked"

                AllFormSettings.EnableSkirtYokeStyles(True)
                cmbHipDepth.Enabled = False

                udtStyle.NumGores = 1
                GoreBtns(udtStyle.NumGores).Checked = True

            Case "Knife Pleats"

                cmbHipDepth.Enabled = False
                cmbNumPleats.Enabled = True
                cmbSkirtPleatWidth.Enabled = True

            ' A-Line fixes the hemline sweep at 2 with caption Flared and sets two front and two
            ' back waist darts. Each button is checked through the array index equal to its new
            ' value, so those arrays must reach index 2.
            Case "A-Line"

                cmbFlare.Enabled = False
                udtStyle.HemlineSweep = 2
                udtStyleText.HemlineSweep = "Flared"
                HemSweepBtns(udtStyle.HemlineSweep).Checked = True

                udtStyle.NumFWaistDarts = 2
                udtStyle.NumBWaistDarts = 2

                FWaistDartBtns(udtStyle.NumFWaistDarts).Checked = True
                BWaistDartBtns(udtStyle.NumBWaistDarts).Checked = True

            ' Inset Hem, Tiered, Flounced and Chevron reopen the inset, tier and flounce buttons
            ' that EnableSkirtStyleSettings disabled. Only enabling is done here; the current
            ' selection in each group is not changed.
            Case "Inset Hem"

                InsetBtns(1).Enabled = True
                InsetBtns(2).Enabled = True

            Case "Tiered"

                TierBtns(1).Enabled = True
                TierBtns(2).Enabled = True
                TierBtns(3).Enabled = True

                cmbHipDepth.Enabled = False
                cmbSkirtGathers.Enabled = True

            Case "Paper Bag", "Asymmetrical", "Sarong"

                ' For these styles, belt loops are turned off only for garment type 8. This undoes
                ' the enable done for that garment type in EnableSkirtStyleSettings.
                If giGarmentType = 8 Then
                    chkBeltLoops.Enabled = False
                End If

            Case "Flounced"

                TierBtns(1).Enabled = True
                TierBtns(2).Enabled = True
                TierBtns(3).Enabled = True

                SkirtFlounceBtns(1).Enabled = True
                SkirtFlounceBtns(2).Enabled = True
                SkirtFlounceBtns(3).Enabled = True
                SkirtFlounceBtns(4).Enabled = True
                SkirtFlounceBtns(5).Enabled = True

                cmbHipDepth.Enabled = False

                If giGarmentType = 8 Then
                    chkBeltLoops.Enabled = False
                End If

            Case "Chevron"

                TierBtns(1).Enabled = True
                TierBtns(2).Enabled = True
                TierBtns(3).Enabled = True

            Case "Scarf Hem"

                ' Scarf Hem keeps flare depth adjustable but not flare position. For garment type
                ' 8 the side seam move combo is also locked.
                cmbHipDepth.Enabled = False
                cmbFlareDepth.Enabled = True
                cmbFlare.Enabled = False

                If giGarmentType = 8 Then
                    cmbSsMove.Enabled = False
                End If

        End Select

        ' This second pass depends only on the caption and covers every style through Case Else.
        ' The lower yoke depth combo therefore always ends either enabled or disabled here,
        ' whatever an earlier step set.
        Select Case udtStyleText.LStyle

            Case "Yoked", "Tiered", "Chevron", "Stretch Yoke", "Princess with Inset Panel", "Inset Panel"

                cmbLYokeDepth.Enabled = True

            Case Else

                cmbLYokeDepth.Enabled = False

        End Select

    End Sub

    ''' <summary>
    ''' Sets all four circle-type buttons to bEnabled, then for ULength 4 forces buttons 3 and 4 off
    ''' even when enabling. Whatever bEnabled is, the circle choice is reset to 1, Full Circle, and
    ''' its button is checked, so every call discards a previous circle type. For example, ULength 4
    ''' with bEnabled True leaves only buttons 1 and 2 usable, with button 1 selected.
    ''' </summary>
    Friend Sub EnableCircleSkirts(ByVal bEnabled As Boolean)

        SkirtCircleBtns(1).Enabled = bEnabled
        SkirtCircleBtns(2).Enabled = bEnabled
        SkirtCircleBtns(3).Enabled = bEnabled    'circle quarter
        SkirtCircleBtns(4).Enabled = bEnabled    'quarter
        Select Case udtStyle.ULength
            Case 4
                SkirtCircleBtns(3).Enabled = False
                SkirtCircleBtns(4).Enabled = False
        End Select

        udtStyle.CircleType = 1
        udtStyleText.CircleType = "Full Circle"
        SkirtCircleBtns(udtStyle.CircleType).Checked = True

    End Sub

    '************************************************************************
    ' Name:     EnableSkirtStyleSettings
    '
    ' Purpose: Disables/Enables style settings based on the style selected.
    '
    ' Code Vers.:   8.0.0
    ' Updated:      02/19/2018
    '************************************************************************

    Friend Sub EnableSkirtStyleSettings()

        'enable front wrap shape settings
        AllFormSettings.EnableSkirtYokeStyles(False)

        ' Garment types 8 and 3 get their own wrap shape and waist drop handling. Any other
        ' garment type skips this block and goes straight to the common resets below.
        Select Case giGarmentType

            Case 8

                ' For garment type 8 the wrap shape stays available only when the lower closure is
                ' 2; any other closure disables it.
                If udtStyle.LClosure <> 2 Then
                    AllFormSettings.EnableSkirtWrapShape(False)
                End If

                cmbCfDrop.Enabled = True
                cmbCbDrop.Enabled = True
                cmbSsDrop.Enabled = True

                ' Outside a load, the three drop combos revert to the stored defaults. During a
                ' load, the values already read from the style are kept.
                If Not gbLoadStyle Then
                    ResetWaistDropCombos(udtDefault.CfDrop, udtDefault.CbDrop, udtDefault.SsDrop)
                End If

                cmbSsMove.Enabled = True

                If Not gbLoadStyle Then
                    udtSetting.SSMove = udtDefault.SSMove
                End If

                ' The combo shows SSMove times dUnits, rounded to RoundUnits decimals by
                ' Math.Round's default round-half-to-even. For example, SSMove 1.25 with dUnits 2
                ' and RoundUnits 0 gives 2.5, shown as 2.
                cmbSsMove.Text = Math.Round(udtSetting.SSMove * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString()

            Case 3

                ' Here the numeric LStyle is compared, not the caption. The wrap shape is left
                ' alone only when that number is 18.
                If udtStyle.LStyle <> 18 Then
                    AllFormSettings.EnableSkirtWrapShape(False)
                End If

        End Select

        'disable pockets on skirts
        udtStyle.LPocket = 0
        ' Pockets are reset on every call, so a pocket chosen before a style refresh is lost.
        ' LPockets must have an element at index 0.
        udtStyleText.LPocket = "No Pocket"
        LPockets(udtStyle.LPocket).Checked = True

        'disable standard skirt settings
        TrainStyleBtns(0).Enabled = True
        ' Train style 1 is always disabled here, and all three train hem and train waist buttons
        ' are turned off. SetSkirtGores and SetSkirtWaistlineOptions re-enable train style 1 under
        ' their own conditions.
        TrainStyleBtns(1).Enabled = False
        TrainStyleBtns(2).Enabled = True
        TrainHemBtns(1).Enabled = False
        TrainHemBtns(2).Enabled = False
        TrainHemBtns(3).Enabled = False
        TrainWaistBtns(1).Enabled = False
        TrainWaistBtns(2).Enabled = False
        TrainWaistBtns(3).Enabled = False

        ' Button 1 has just been disabled, so a stored train style of 1 is moved to 0, No Train.
        ' This keeps the selection from resting on a disabled button.
        If udtStyle.TrainStyle = 1 Then

            udtStyle.TrainStyle = 0
            udtStyleText.TrainStyle = "No Train"
            TrainStyleBtns(0).Checked = True

        End If

        'disable tier depth fields
        InsetBtns(1).Enabled = False
        ' After these group resets, hip depth is the only combo in this block left enabled.
        ' Style-specific routines that run afterwards switch back on what each style needs.
        InsetBtns(2).Enabled = False
        GoreBtns(1).Enabled = False
        GoreBtns(2).Enabled = False
        TierBtns(1).Enabled = False
        TierBtns(2).Enabled = False
        TierBtns(3).Enabled = False
        SkirtFlounceBtns(1).Enabled = False
        SkirtFlounceBtns(2).Enabled = False
        SkirtFlounceBtns(3).Enabled = False
        SkirtFlounceBtns(4).Enabled = False
        SkirtFlounceBtns(5).Enabled = False
        cmbLYokeDepth.Enabled = False

        cmbHipDepth.Enabled = True
        cmbNumPleats.Enabled = False
        cmbSkirtPleatWidth.Enabled = False
        cmbSkirtGathers.Enabled = False
        cmbKickPleat.Enabled = False
        cmbZipperType.Enabled = False

        ' Garment type 8 also gets its waistband, low waist and belt loop controls enabled and the
        ' button combo disabled. SetSkirtClosureOptions re-enables the button combo for closures 1
        ' and 2.
        If giGarmentType = 8 Then    'plus-size skirt
            cmbButton.Enabled = False
            cmbLowWaist.Enabled = True
            cmbWaistband.Enabled = True
            chkBeltLoops.Enabled = True
        End If

    End Sub

    '************************************************************************
    ' Name:     EnableSkirtClosuresByStyle
    '
    ' Purpose: Enable skirt closure buttons based on the current style.
    '
    ' Code Vers.:   8.0.0
    ' Updated:      04/08/2019
    '************************************************************************

    Friend Sub EnableSkirtClosuresByStyle()

        ' Each style case either calls EnableLowerClosures(True), or calls
        ' EnableLowerClosures(False) and then reopens a short list of buttons by index. Styles not
        ' listed leave the closure buttons unchanged.
        Select Case udtStyleText.LStyle

            Case "Classic", "Gored", "Scarf Hem", "Trouser Pleats", "Box Pleats", "Jeans", "Yoked", "Hip Hugger",
                 "A-Line", "Inset Hem"

                EnableLowerClosures(True)

            Case "Gathered"

                EnableLowerClosures(True)
                ' Gathered removes the two low zipper options. A current choice of 21 or 22 falls
                ' back to 4, the back zipper, with the caption and checked button updated
                ' together.
                LClosureBtns(21).Enabled = False    'Low Back Zipper
                LClosureBtns(22).Enabled = False    'Low Center Zipper
                Select Case udtStyle.LClosure

                    Case 21, 22
                        udtStyle.LClosure = 4
                        udtStyleText.LClosure = "Back Zipper"
                        LClosureBtns(udtStyle.LClosure).Checked = True

                End Select

            Case "Circle", "Handkerchief"

                ' After EnableLowerClosures(False), only buttons 1, 3, 4 and 5 are enabled for
                ' Circle and Handkerchief. Outside a load the choice is reset to 4, even when the
                ' current closure is one of the allowed ones.
                EnableLowerClosures(False)

                LClosureBtns(1).Enabled = True
                LClosureBtns(3).Enabled = True
                LClosureBtns(4).Enabled = True
                LClosureBtns(5).Enabled = True

                If Not gbLoadStyle Then
                    udtStyle.LClosure = 4
                    udtStyleText.LClosure = "Back Zipper"
                    LClosureBtns(udtStyle.LClosure).Checked = True
                End If

            Case "Tiered"

                ' Tiered resets to the back zipper without checking gbLoadStyle, so even a loaded
                ' Tiered style always ends with closure 4.
                EnableLowerClosures(False)

                udtStyle.LClosure = 4
                udtStyleText.LClosure = "Back Zipper"
                LClosureBtns(udtStyle.LClosure).Checked = True

            ' These styles keep only buttons 4 and 5 enabled, and default to 4 outside a load.
            Case "Knife Pleats", "Slinky", "Chevron", "Flounced", "Eight Panel"

                EnableLowerClosures(False)

                LClosureBtns(4).Enabled = True
                LClosureBtns(5).Enabled = True

                If Not gbLoadStyle Then
                    udtStyle.LClosure = 4
                    udtStyleText.LClosure = "Back Zipper"
                    LClosureBtns(udtStyle.LClosure).Checked = True
                End If

            Case "Princess with Inset Panel", "Inset Panel"

                EnableLowerClosures(False)

                ' Inset panel styles allow closure 0 as well as 4 and 5, but still default to 4
                ' outside a load. SetSkirtWaistlineOptions later disables button 0 for most
                ' waistlines after calling this routine.
                LClosureBtns(0).Enabled = True

                LClosureBtns(4).Enabled = True
                LClosureBtns(5).Enabled = True

                If Not gbLoadStyle Then
                    udtStyle.LClosure = 4
                    udtStyleText.LClosure = "Back Zipper"
                    LClosureBtns(udtStyle.LClosure).Checked = True
                End If

            Case "Pull On"

                ' Pull On keeps every closure that EnableLowerClosures(True) opened except 1 and
                ' 2, and replaces either of those with 4.
                EnableLowerClosures(True)

                LClosureBtns(1).Enabled = False
                LClosureBtns(2).Enabled = False

                Select Case udtStyle.LClosure

                    Case 1, 2

                        udtStyle.LClosure = 4
                        udtStyleText.LClosure = "Back Zipper"
                        LClosureBtns(udtStyle.LClosure).Checked = True

                End Select

            Case "Paper Bag", "Asymmetrical", "Sarong"

                ' Paper Bag, Asymmetrical and Sarong reopen no closure buttons after
                ' EnableLowerClosures(False). Outside a load the value is still set to 4 and its
                ' button checked.
                EnableLowerClosures(False)
                If Not gbLoadStyle Then
                    udtStyle.LClosure = 4
                    udtStyleText.LClosure = "Back Zipper"
                    LClosureBtns(udtStyle.LClosure).Checked = True
                End If

        End Select

        ' The zipper type combo follows the resulting closure number: only 3, 4 and 5 enable it.
        ' SetSkirtClosureOptions applies the same rule.
        Select Case udtStyle.LClosure

            Case 3, 4, 5
                cmbZipperType.Enabled = True

            Case Else
                cmbZipperType.Enabled = False

        End Select

    End Sub

    ''' <summary>
    ''' Works from the waistline number. It first enables a base set of closure buttons (0 to 5, 9,
    ''' 10 and 22, with 21 off), then each waistline case removes options. When the current closure
    ''' becomes unavailable, a fallback is substituted and its caption is read back from the
    ''' button's Text, so the caption always matches the button.
    ''' </summary>
    Friend Sub EnableLowerClosuresByWaistline()

        LClosureBtns(0).Enabled = True
        LClosureBtns(1).Enabled = True
        LClosureBtns(2).Enabled = True
        LClosureBtns(3).Enabled = True
        LClosureBtns(4).Enabled = True
        LClosureBtns(5).Enabled = True
        LClosureBtns(9).Enabled = True
        LClosureBtns(10).Enabled = True
        LClosureBtns(21).Enabled = False
        LClosureBtns(22).Enabled = True

        ' For any waistline but 3, a stored closure of 21 falls back to 0. Waistline 3 handles 21
        ' in its own case below.
        If udtStyle.LWaist <> 3 Then
            LClosureBtns(21).Enabled = False
            Select Case udtStyle.LClosure

                Case 21

                    udtStyle.LClosure = 0
                    udtStyleText.LClosure = LClosureBtns(udtStyle.LClosure).Text
                    LClosureBtns(0).Checked = True

            End Select

        End If

        Select Case udtStyle.LWaist

            ' For waistlines 1, 2, 6, 8 and 9, the no-closure option is removed unless the style
            ' is Pull On. A closure of 0 becomes 4 either way, even for Pull On, where button 0
            ' stays enabled.
            Case 1, 2, 6, 8, 9

                If udtStyleText.LStyle <> "Pull On" Then
                    LClosureBtns(0).Enabled = False    'no closure
                End If

                Select Case udtStyle.LClosure

                    Case 0

                        udtStyle.LClosure = 4
                        udtStyleText.LClosure = LClosureBtns(udtStyle.LClosure).Text
                        LClosureBtns(udtStyle.LClosure).Checked = True

                End Select

            ' Waistline 4 removes closure 4 and moves a current 4 to 3.
            Case 4

                LClosureBtns(4).Enabled = False
                Select Case udtStyle.LClosure

                    Case 4

                        udtStyle.LClosure = 3
                        udtStyleText.LClosure = LClosureBtns(udtStyle.LClosure).Text
                        LClosureBtns(udtStyle.LClosure).Checked = True

                End Select

            ' Waistlines 7, 12 and 13 remove closures 1, 2, 3, 9 and 10, and any of those becomes
            ' 4. For example, closure 9 with waistline 12 ends as 4, with its caption taken from
            ' LClosureBtns(4).
            Case 7, 12, 13

                LClosureBtns(1).Enabled = False
                LClosureBtns(2).Enabled = False
                LClosureBtns(3).Enabled = False
                LClosureBtns(9).Enabled = False
                LClosureBtns(10).Enabled = False

                Select Case udtStyle.LClosure

                    Case 1, 2, 3, 9, 10

                        udtStyle.LClosure = 4
                        udtStyleText.LClosure = LClosureBtns(udtStyle.LClosure).Text
                        LClosureBtns(udtStyle.LClosure).Checked = True

                End Select

            Case 3    'full elastic

                LClosureBtns(0).Enabled = True

                LClosureBtns(21).Enabled = True    'low back zipper

                ' Styles in this list cannot use closure 22, and a current 22 becomes 4. Tiered
                ' appears in this list and in the unfitted list below, so it is affected by both.
                Select Case udtStyleText.LStyle

                    Case "Side Placket", "Stretch Yoke", "Pegged", "Side Panel", "Leggings", "No Sideseam",
                         "Dojo Pants", "Sweat Pants", "Wrap Shorts", "Hip Huggers", "Classic Jeans", "Contoured",
                         "Tiered", "Puzzle"

                        LClosureBtns(22).Enabled = False    'low center zipper
                        Select Case udtStyle.LClosure

                            Case 22

                                udtStyle.LClosure = 4    'back lower zipper
                                udtStyleText.LClosure = LClosureBtns(udtStyle.LClosure).Text
                                LClosureBtns(udtStyle.LClosure).Checked = True

                        End Select

                End Select

                ' For an unfitted waist, the listed styles lose closure 21 and a current 21 falls
                ' back to 0, while other styles keep 21 enabled. For a fitted waist, button 21 is
                ' disabled.
                If udtStyle.WaistFit = 2 Then    'unfitted

                    Select Case udtStyleText.LStyle

                        Case "Culottes", "Puzzle", "Tiered", "No Sideseam", "Running Shorts", "Boxers",
                             "Bloomers", "Tights"

                            LClosureBtns(21).Enabled = False

                            Select Case udtStyle.LClosure

                                Case 21

                                    udtStyle.LClosure = 0
                                    udtStyleText.LClosure = LClosureBtns(udtStyle.LClosure).Text
                                    LClosureBtns(udtStyle.LClosure).Checked = True

                            End Select

                        Case Else

                            If udtStyle.LWaist = 3 Then
                                LClosureBtns(21).Enabled = True
                            End If

                    End Select

                Else

                    LClosureBtns(21).Enabled = False

                End If

            ' Waistlines 5 and 11 remove closures 9 and 10, replacing either with 4.
            Case 5, 11    'pockets at sideseam

                LClosureBtns(9).Enabled = False
                LClosureBtns(10).Enabled = False

                Select Case udtStyle.LClosure

                    Case 9, 10

                        udtStyle.LClosure = 4
                        udtStyleText.LClosure = LClosureBtns(udtStyle.LClosure).Text
                        LClosureBtns(udtStyle.LClosure).Checked = True

                End Select

        End Select

    End Sub

    ''' <summary>
    ''' Reacts to a change of lower closure. It recomputes the pleat check boxes, may refresh the
    ''' hem treatment and forces a straight hem for closures 1, 2, 9 and 10. It then sets the
    ''' button, wrap shape and zipper type controls from the closure number. Any exception goes to
    ''' GeneralError with this method's name.
    ''' </summary>
    Friend Sub SetSkirtClosureOptions()

        Try

            ' The button combo and wrap shape start disabled on every call and are re-enabled
            ' below only for the closures that use them. A previous closure's settings therefore
            ' never carry over.
            cmbButton.Enabled = False

            AllFormSettings.EnableSkirtWrapShape(False)

            ' Pleat availability is computed from HemShape as it stands on entry, before the
            ' straight-hem rule below may change it.
            EnableSkirtPleatsByStyle()

            ' The hem treatment is refreshed only when the hem is already straight and
            ' gbSetHemTreatment is not set.
            If udtStyle.HemShape = 1 Then
                If Not gbSetHemTreatment Then
                    EnableHemlineTreatmentByStyle()
                End If
            End If

            Select Case udtStyle.LClosure

                ' Closures 1, 2, 9 and 10 disable hem shape 8 and force HemShape to 1, Straight.
                ' For example, closure 9 with HemShape 8 ends with HemShape 1 and button 1
                ' checked. Other closures reopen hem shape 8 but leave the current shape alone.
                Case 1, 2, 9, 10
                    HemShapeBtns(8).Enabled = False
                    udtStyle.HemShape = 1
                    udtStyleText.HemShape = "Straight"
                    HemShapeBtns(udtStyle.HemShape).Checked = True

                Case Else
                    HemShapeBtns(8).Enabled = True

            End Select

            Select Case udtStyle.LClosure

                Case 1, 2    'front button, full button placket

                    cmbButton.Enabled = True

            End Select

            ' Closure 2 reopens the wrap shape for every style except Yoked.
            If udtStyle.LClosure = 2 Then

                If udtStyleText.LStyle <> "Yoked" Then
                    AllFormSettings.EnableSkirtWrapShape(True)
                End If

            End If

            ' This is the same zipper rule as at the end of EnableSkirtClosuresByStyle: only
            ' closures 3, 4 and 5 enable the zipper type.
            Select Case udtStyle.LClosure

                Case 3, 4, 5
                    cmbZipperType.Enabled = True

                Case Else
                    cmbZipperType.Enabled = False

            End Select

        Catch excep As Exception

            Dim strProcName As String = MethodBase.GetCurrentMethod.Name
            GeneralError(strProcName, excep)

        End Try

    End Sub

    '************************************************************************
    ' Name:     EnableSkirtDartsByStyle()
    '
    ' Purpose: Enable skirt darts based on style
    '
    ' Code Vers.:   8.0.0
    ' Updated: 04/08/2019
    '************************************************************************

    Friend Sub EnableSkirtDartsByStyle()

        ' Each case sets the front and back dart groups through the two helpers.
        ' EnableSkirtFrontWaistDarts(False) also resets both dart counts to 1 outside a load (or 2
        ' and 2 for a two-gore Gored style), so cases that call it with False change the stored
        ' counts too. Styles without a case keep their previous dart controls.
        Select Case udtStyleText.LStyle

            Case "Classic", "Yoked", "Inset Hem", "Flounced", "Scarf Hem"

                EnableSkirtFrontWaistDarts(True)
                EnableSkirtBackWaistDarts(True)

            Case "Trouser Pleats"

                EnableSkirtFrontWaistDarts(True)
                EnableSkirtBackWaistDarts(True)

                ' Trouser Pleats enables both groups and then removes front option 3.
                FWaistDartBtns(3).Enabled = False

            Case "Box Pleats"

                EnableSkirtFrontWaistDarts(False)
                EnableSkirtBackWaistDarts(False)

                ' Box Pleats disables the dart groups but keeps both dart length combos usable.
                cmbFLDartLength.Enabled = True
                cmbBLDartLength.Enabled = True

            Case "Gathered", "Circle", "Jeans", "Knife Pleats", "Pull On", "Hip Hugger", "Slinky",
               "Handkerchief", "Tiered", "Paper Bag", "Sarong", "Asymmetrical", "Eight Panel", "Chevron",
               "Crinoline", "Petticoat", "Hoop Skirt", "Dirndl"

                EnableSkirtFrontWaistDarts(False)
                EnableSkirtBackWaistDarts(False)

            Case "Gored"

                EnableSkirtFrontWaistDarts(False)
                EnableSkirtBackWaistDarts(False)

                ' Gored disables the dart groups and keeps only the two dart position combos.
                cmbFDartPosition.Enabled = True
                cmbBDartPosition.Enabled = True

            Case "A-Line"

                EnableSkirtFrontWaistDarts(False)
                EnableSkirtBackWaistDarts(False)

                ' A-Line then sets 2 front and 2 back darts regardless of gbLoadStyle, replacing
                ' the count of 1 the disabling call may have set. It also reopens both dart length
                ' combos.
                udtStyle.NumFWaistDarts = 2
                FWaistDartBtns(udtStyle.NumFWaistDarts).Checked = True

                udtStyle.NumBWaistDarts = 2
                BWaistDartBtns(udtStyle.NumBWaistDarts).Checked = True

                cmbFLDartLength.Enabled = True
                cmbBLDartLength.Enabled = True

            Case "Princess with Inset Panel", "Inset Panel"

                ' Only the front helper touches dart counts, so the back darts are enabled with
                ' whatever count the front call left.
                EnableSkirtFrontWaistDarts(False)

                EnableSkirtBackWaistDarts(True)

        End Select

    End Sub

    '************************************************************************
    ' Name:     EnableSkirtWaistlinesByStyle
    '
    ' Purpose: Enable skirt waistline buttons based on style
    '
    ' Code Vers.:   8.0.0
    ' Updated:      03/12/2024
    '************************************************************************

    Friend Sub EnableSkirtWaistlinesByStyle()

        ' Makes two independent passes over the caption. The first sets the waist drop values and
        ' drop combos, and the second opens the waistline buttons.
        Select Case udtStyleText.LStyle

            Case "Jeans"
                ' Jeans fixes all three drops at 1.5 and Hip Hugger at 3, then pushes them to the
                ' combos in front, back, side order. Neither case changes whether the drop combos
                ' are enabled.
                udtSetting.SsDrop = 1.5
                udtSetting.CfDrop = 1.5
                udtSetting.CbDrop = 1.5
                ResetWaistDropCombos(udtSetting.CfDrop, udtSetting.CbDrop, udtSetting.SsDrop)

            Case "Hip Hugger"
                udtSetting.SsDrop = 3
                udtSetting.CfDrop = 3
                udtSetting.CbDrop = 3
                ResetWaistDropCombos(udtSetting.CfDrop, udtSetting.CbDrop, udtSetting.SsDrop)

            Case "Gathered", "Circle", "Handkerchief", "Knife Pleats", "Paper Bag", "Asymmetrical",
                 "Eight Panel", "Sarong", "Crinoline", "Petticoat", "Hoop Skirt", "Dirndl"

                ' The listed styles lock the side seam move and all drop combos and zero the three
                ' drops. Every other style except Jeans and Hip Hugger reopens those combos
                ' without changing their values.
                cmbSsMove.Enabled = False

                cmbCfDrop.Enabled = False
                cmbCbDrop.Enabled = False
                cmbSsDrop.Enabled = False

                ResetWaistDropCombos(0, 0, 0)

            Case Else
                cmbSsMove.Enabled = True

                cmbCfDrop.Enabled = True
                cmbCbDrop.Enabled = True
                cmbSsDrop.Enabled = True

        End Select

        ' Each case starts from EnableWaistlines(True) or EnableWaistlines(False) and then adjusts
        ' single buttons by index, so the exceptions listed after the call win. Styles without a
        ' case keep the earlier waistline buttons.
        Select Case udtStyleText.LStyle

            Case "Classic"

                EnableWaistlines(True)

            Case "Inset Hem"

                EnableWaistlines(True)

                WaistBtns(9).Enabled = False

            Case "Paper Bag", "Sarong", "Asymmetrical", "Eight Panel", "Crinoline", "Petticoat",
                 "Hoop Skirt", "Dirndl"

                EnableWaistlines(False)

            Case "Trouser Pleats"

                EnableWaistlines(False)

                WaistBtns(1).Enabled = True    'curved
                WaistBtns(2).Enabled = True    'elastic
                WaistBtns(4).Enabled = True    'drawstring
                WaistBtns(6).Enabled = True    'box pleats

            Case "Box Pleats", "Hip Hugger", "Slinky", "Chevron"

                EnableWaistlines(False)

                WaistBtns(1).Enabled = True    'curved
                WaistBtns(2).Enabled = True    'elastic
                WaistBtns(6).Enabled = True    'box pleats

            Case "Gathered"

                EnableWaistlines(False)

                WaistBtns(1).Enabled = True    'curved
                WaistBtns(3).Enabled = True    'gathers
                WaistBtns(6).Enabled = True    '2-in-1 tie

            Case "Gored"

                EnableWaistlines(True)

                WaistBtns(8).Enabled = False    'yoke
                WaistBtns(5).Enabled = False    'gathers
                WaistBtns(9).Enabled = False    'elastic gathers
                WaistBtns(11).Enabled = False    'corded elastic with ties

            Case "A-Line"

                EnableWaistlines(True)

                WaistBtns(3).Enabled = False    'gathers
                WaistBtns(4).Enabled = False    'drawstring
                WaistBtns(7).Enabled = False    'yoke
                WaistBtns(8).Enabled = False    'side button
                WaistBtns(5).Enabled = False    'knife panel
                WaistBtns(9).Enabled = False    'elastic gathers
                WaistBtns(11).Enabled = False    'corded elastic with ties

            Case "Circle", "Handkerchief", "Jeans", "Knife Pleats"

                EnableWaistlines(False)

                WaistBtns(1).Enabled = True
                WaistBtns(6).Enabled = True

            Case "Yoked"

                EnableWaistlines(True)

                WaistBtns(5).Enabled = False    'gathers
                WaistBtns(9).Enabled = False    'elastic gathers

            Case "Pull On"

                ' Pull On calls EnableWaistlines(False) and forces waistline 3 with caption Full
                ' Elastic, checking its button while the group stays as that call left it.
                EnableWaistlines(False)

                'set default values
                udtStyle.LWaist = 3
                udtStyleText.LWaistline = "Full Elastic"
                WaistBtns(udtStyle.LWaist).Checked = True

            Case "Princess with Inset Panel", "Inset Panel"    'waistband, darted, gathered

                EnableWaistlines(False)

                WaistBtns(1).Enabled = True    'curved
                WaistBtns(3).Enabled = True
                WaistBtns(6).Enabled = True    'gathers

            Case "Tiered", "Flounced"

                EnableWaistlines(False)

                WaistBtns(1).Enabled = True
                WaistBtns(2).Enabled = True
                WaistBtns(3).Enabled = True
                WaistBtns(6).Enabled = True

            Case "Scarf Hem"

                EnableWaistlines(True)

                WaistBtns(9).Enabled = False    'casing with elastic, wraps once

        End Select

    End Sub

    '************************************************************************
    ' Name:     SetSkirtYokeOptions
    '
    ' Purpose: Disables appropriate form objects based on skirt style.
    '
    ' Code Vers.:   8.0.0
    ' Updated:      03/12/2024
    '************************************************************************

    Friend Sub SetSkirtYokeOptions()

        ' The circle buttons are reset first and the circle type returns to Full Circle; only yoke
        ' 7 turns the buttons back on. Gathers, pleat count and pleat width are disabled for both
        ' garment types before each yoke case reopens what it needs.
        EnableCircleSkirts(False)

        Select Case giGarmentType

            Case 3

                cmbSkirtGathers.Enabled = False
                cmbNumPleats.Enabled = False
                cmbSkirtPleatWidth.Enabled = False

                ' For garment type 3, the yoke only governs hemline sweep, hem shape and the
                ' gather or pleat combos. Closures are not touched.
                Select Case udtStyle.LYoke

                    Case 1    'straight

                        'back closures
                        AllFormSettings.EnableHemlineSweep(True)
                        AllFormSettings.EnableHemShape(True)

                    Case 3    'gored

                        'back closures
                        AllFormSettings.EnableHemlineSweep(True)
                        AllFormSettings.EnableHemShape(True)

                        ' Yoke 3 removes hem shapes 8 and 9, and a current 8 or 9 becomes 1,
                        ' Straight.
                        HemShapeBtns(8).Enabled = False
                        HemShapeBtns(9).Enabled = False

                        If (udtStyle.HemShape = 8) Or _
                           (udtStyle.HemShape = 9) Then

                            udtStyle.HemShape = 1
                            udtStyleText.HemShape = "Straight"
                            HemShapeBtns(udtStyle.HemShape).Checked = True

                        End If

                    Case 2    'gathered

                        AllFormSettings.EnableHemlineSweep(False)
                        AllFormSettings.EnableHemShape(False)

                        'back closures
                        cmbSkirtGathers.Enabled = True

                    Case 4    'pleats

                        AllFormSettings.EnableHemlineSweep(False)
                        AllFormSettings.EnableHemShape(False)

                        'back closures
                        cmbNumPleats.Enabled = True
                        cmbSkirtPleatWidth.Enabled = True    'pleat width

                    Case 5, 6    'flounced yoke, tiered yoke

                        AllFormSettings.EnableHemlineSweep(False)
                        AllFormSettings.EnableHemShape(False)

                        'back closures

                    Case 7    'circle

                        AllFormSettings.EnableHemlineSweep(False)
                        AllFormSettings.EnableHemShape(False)
                        EnableCircleSkirts(True)

                        'back closures

                End Select

            Case 8

                cmbSkirtGathers.Enabled = False
                cmbNumPleats.Enabled = False
                cmbSkirtPleatWidth.Enabled = False

                ' For garment type 8, the yoke also sets closures and the centre front and back
                ' extensions. Yokes 1, 2 and 3 call EnableLowerClosures(True) and open both
                ' extensions. Yokes 4, 5, 6 and 7 call EnableLowerClosures(False), force 4, the
                ' back zipper, and disable both extensions.
                Select Case udtStyle.LYoke

                    Case 1    'straight

                        'back closures
                        AllFormSettings.EnableHemlineSweep(True)
                        AllFormSettings.EnableHemShape(True)

                        EnableLowerClosures(True)

                        ' Here yoke 1 removes only hem shape 8, unlike yoke 3, which also removes
                        ' 9.
                        HemShapeBtns(8).Enabled = False

                        If udtStyle.HemShape = 8 Then

                            udtStyle.HemShape = 1
                            udtStyleText.HemShape = "Straight"
                            HemShapeBtns(udtStyle.HemShape).Checked = True

                        End If

                        cmbCfExtension.Enabled = True
                        cmbCbExtension.Enabled = True

                    Case 2    'gathered yoke

                        AllFormSettings.EnableHemlineSweep(False)
                        AllFormSettings.EnableHemShape(False)

                        EnableLowerClosures(True)

                        'back closures
                        cmbSkirtGathers.Enabled = True

                        cmbCfExtension.Enabled = True
                        cmbCbExtension.Enabled = True

                    Case 3    'gored

                        AllFormSettings.EnableHemlineSweep(True)
                        ' Yoke 3 is the only yoke case that also enables the hem treatment.
                        AllFormSettings.EnableHemTreatment(True)

                        'back closures
                        AllFormSettings.EnableHemShape(True)

                        EnableLowerClosures(True)

                        HemShapeBtns(8).Enabled = False
                        HemShapeBtns(9).Enabled = False

                        If (udtStyle.HemShape = 8) Or _
                          (udtStyle.HemShape = 9) Then

                            udtStyle.HemShape = 1
                            udtStyleText.HemShape = "Straight"
                            HemShapeBtns(udtStyle.HemShape).Checked = True

                        End If

                        cmbCfExtension.Enabled = True
                        cmbCbExtension.Enabled = True

                    Case 4    'pleated yoke

                        AllFormSettings.EnableHemlineSweep(False)
                        AllFormSettings.EnableHemShape(False)

                        EnableLowerClosures(False)
                        udtStyle.LClosure = 4    'back lower zipper
                        udtStyleText.LClosure = "Back Zipper"
                        LClosureBtns(udtStyle.LClosure).Checked = True

                        cmbCfExtension.Enabled = False
                        cmbCbExtension.Enabled = False

                        'back closures
                        cmbNumPleats.Enabled = True
                        cmbSkirtPleatWidth.Enabled = True    'pleat width

                    Case 7    'circle yoke

                        EnableCircleSkirts(True)
                        AllFormSettings.EnableHemlineSweep(False)
                        AllFormSettings.EnableHemShape(False)

                        EnableLowerClosures(False)
                        udtStyle.LClosure = 4    'back lower zipper
                        udtStyleText.LClosure = "Back Zipper"
                        LClosureBtns(udtStyle.LClosure).Checked = True

                        cmbCfExtension.Enabled = False
                        cmbCbExtension.Enabled = False

                    Case 5, 6    'tiered yoke

                        AllFormSettings.EnableHemlineSweep(False)
                        AllFormSettings.EnableHemShape(False)

                        EnableLowerClosures(False)
                        udtStyle.LClosure = 4    'back lower zipper
                        udtStyleText.LClosure = "Back Zipper"
                        LClosureBtns(udtStyle.LClosure).Checked = True

                        cmbCfExtension.Enabled = False
                        cmbCbExtension.Enabled = False

                End Select

        End Select

    End Sub


    '************************************************************************
    ' Name:     SetSkirtGores
    '
    ' Abstract: Disables hip depth options for gored skirts, because
    '           the gores create the fullness.
    '
    ' Code Vers.:   8.0.0
    ' Updated:      02/19/2018
    '************************************************************************

    Friend Sub SetSkirtGores()

        ' The gore count controls train style 1. One gore enables it; two gores disable it and
        ' change a current train style 1 to 0, No Train. Other garment types and gore counts
        ' change nothing.
        Select Case giGarmentType

            Case 3

                Select Case udtStyle.NumGores

                    Case 1

                        TrainStyleBtns(1).Enabled = True

                    Case 2

                        TrainStyleBtns(1).Enabled = False
                        If udtStyle.TrainStyle = 1 Then    'usu train
                            udtStyle.TrainStyle = 0
                            udtStyleText.TrainStyle = "No Train"    'no train
                            TrainStyleBtns(udtStyle.TrainStyle).Checked = True
                        End If

                End Select

            Case 8

                Select Case udtStyle.NumGores

                    Case 1

                        ' For garment type 8, the dart counts follow the gore count: 1 gore gives
                        ' 1 front and 1 back dart, and 2 gores give 2 and 2. Closures 1 and 2 are
                        ' reopened in both cases.
                        LClosureBtns(1).Enabled = True
                        LClosureBtns(2).Enabled = True

                        udtStyle.NumFWaistDarts = 1
                        FWaistDartBtns(udtStyle.NumFWaistDarts).Checked = True

                        udtStyle.NumBWaistDarts = 1
                        BWaistDartBtns(udtStyle.NumBWaistDarts).Checked = True

                        TrainStyleBtns(1).Enabled = True

                    Case 2

                        LClosureBtns(1).Enabled = True
                        LClosureBtns(2).Enabled = True

                        udtStyle.NumFWaistDarts = 2
                        FWaistDartBtns(udtStyle.NumFWaistDarts).Checked = True

                        udtStyle.NumBWaistDarts = 2
                        BWaistDartBtns(udtStyle.NumBWaistDarts).Checked = True

                        TrainStyleBtns(1).Enabled = False
                        If udtStyle.TrainStyle = 1 Then    'usu train
                            udtStyle.TrainStyle = 0
                            udtStyleText.TrainStyle = "No Train"
                            TrainStyleBtns(udtStyle.TrainStyle).Checked = True
                        End If

                End Select

        End Select

    End Sub

    '************************************************************************
    ' Name:     SetSkirtInsetPleatsOptions
    '
    ' Abstract: Disables form objects based on skirt style.
    '
    ' Code Vers.:   8.0.0
    ' Updated:      04/08/2019
    '************************************************************************

    Friend Sub SetSkirtInsetPleatsOptions()

        Try

            ' Garment type 8 adjusts the waistline buttons as well as the darts, while other
            ' garment types only switch the darts. InsetPleats values other than 1 and 2 do
            ' nothing.
            If giGarmentType = 8 Then

                Select Case udtStyle.InsetPleats

                    Case 1

                        ' EnableSkirtFrontWaistDarts is called with True, so dart counts are not
                        ' reset here except by that helper's two-gore Gored rule.
                        EnableSkirtFrontWaistDarts(True)
                        EnableSkirtBackWaistDarts(True)
                        WaistBtns(9).Enabled = False    'elastic gathers
                        WaistBtns(5).Enabled = True    'knife panel
                        WaistBtns(11).Enabled = True    'corded elastic with ties

                        Select Case udtStyle.LWaist

                            ' A waistline that has just become unavailable falls back to 1,
                            ' Waistband, and ResetWaistFit is called after the change.
                            Case 9    'elastic gathers

                                udtStyle.LWaist = 1
                                udtStyleText.LWaistline = "Waistband"
                                WaistBtns(udtStyle.LWaist).Checked = True

                                ResetWaistFit()

                        End Select

                    Case 2 'yoked inset pleats

                        EnableSkirtFrontWaistDarts(False)
                        EnableSkirtBackWaistDarts(False)

                        WaistBtns(5).Enabled = False
                        WaistBtns(9).Enabled = False
                        WaistBtns(11).Enabled = False

                        Select Case udtStyle.LWaist

                            Case 5, 9, 11 'elastic gathers, knife panel, corded elastic with ties

                                udtStyle.LWaist = 1
                                udtStyleText.LWaistline = "Waistband"
                                WaistBtns(udtStyle.LWaist).Checked = True

                                ResetWaistFit()

                        End Select
                        ' Yoked inset pleats always end with one front and one back dart. These
                        ' counts are set after the disabling calls, so this explicit count stands.
                        udtStyle.NumFWaistDarts = 1
                        FWaistDartBtns(udtStyle.NumFWaistDarts).Checked = True

                        udtStyle.NumBWaistDarts = 1
                        BWaistDartBtns(udtStyle.NumBWaistDarts).Checked = True

                End Select

            Else

                Select Case udtStyle.InsetPleats

                    Case 1

                        EnableSkirtFrontWaistDarts(True)
                        EnableSkirtBackWaistDarts(True)

                    Case 2 'yoked inset pleats

                        EnableSkirtFrontWaistDarts(False)
                        EnableSkirtBackWaistDarts(False)

                        udtStyle.NumFWaistDarts = 1
                        FWaistDartBtns(udtStyle.NumFWaistDarts).Checked = True

                        udtStyle.NumBWaistDarts = 1
                        BWaistDartBtns(udtStyle.NumBWaistDarts).Checked = True

                End Select

            End If

        Catch excep As Exception
            Dim strProcName As String = MethodBase.GetCurrentMethod.Name
            GeneralError(strProcName, excep)
        End Try

    End Sub

    '************************************************************************
    ' Name:     SetSkirtHemSweepOptions
    '
    ' Purpose: Disables appropriate form obj-ects based on skirt style.
    '
    ' Code Vers.:   8.0.0
    ' Updated:      03/12/2024
    '************************************************************************

    Friend Sub SetSkirtHemSweepOptions()

        ' The wrap shape opens when either the upper or the lower closure is 2 and closes
        ' otherwise, before the sweep rules run. Sweep 2 then resets the wrap shape choice to 1.
        Try

            'skirt dart options
            If (udtStyle.UClosure = 2) Or (udtStyle.LClosure = 2) Then
                AllFormSettings.EnableSkirtWrapShape(True)
            Else
                AllFormSettings.EnableSkirtWrapShape(False)
            End If

            ' Pleat check boxes are recomputed on every sweep change, which clears their checks
            ' outside a load.
            EnableSkirtPleatsByStyle()

            Select Case udtStyle.HemlineSweep

                ' Sweeps 1 and 3 restore the hem shape (unless gbSetHemShape is set) and the
                ' trains, and for three styles also the waistline buttons and darts; the flare
                ' controls are then disabled. Sweep 2 takes the other branch.
                Case 1, 3

                    If Not gbSetHemShape Then
                        EnableHemShapeByStyle()
                    End If

                    EnableTrainsByStyle()

                    Select Case udtStyleText.LStyle

                        Case "Classic", "Trouser Pleats", "Inset Hem"

                            If udtStyleText.LStyle = "Trouser Pleats" Then    'trouser pleats
                                WaistBtns(3).Enabled = False    'gathers
                                WaistBtns(5).Enabled = False    'knife panel
                            Else
                                WaistBtns(3).Enabled = True    'gathers
                                WaistBtns(5).Enabled = True    'knife panel
                            End If

                            Select Case udtStyle.LWaist

                                ' Front and back darts are enabled from two different waistline
                                ' lists: 4 enables only front darts and 7 only back darts. For
                                ' example, waistline 3 enables neither and waistline 1 enables
                                ' both. Nothing here disables darts for the other waistlines.
                                Case 1, 2, 4, 5, 6, 8, 11    'curved, elastic, drawstring, box pleats, yoked, waistband, plus size yoked

                                    EnableSkirtFrontWaistDarts(True)

                            End Select

                            Select Case udtStyle.LWaist

                                Case 1, 2, 5, 6, 7, 8, 11    'Curved waistband, elastic, gathers, box pleats, yoked, closed gathers with elastic, corded elastic with ties

                                    EnableSkirtBackWaistDarts(True)

                            End Select

                    End Select

                    cmbFlare.Enabled = False
                    cmbFlareDepth.Enabled = False

                Case 2

                    ' Sweep 2 disables the hem shape and, except for Yoked, both dart groups,
                    ' which also resets the dart counts outside a load.
                    AllFormSettings.EnableHemShape(False)

                    If udtStyleText.LStyle <> "Yoked" Then
                        EnableSkirtFrontWaistDarts(False)
                        EnableSkirtBackWaistDarts(False)
                    End If

                    ' Wrap shape 6 is removed and the wrap shape is reset to 1, Straight,
                    ' unconditionally, even when the current shape is another enabled one.
                    WrapShapeBtns(6).Enabled = False
                    udtStyle.SkirtWrapShape = 1
                    udtStyleText.SkirtWrapShape = "Straight"
                    WrapShapeBtns(1).Checked = True

                    WaistBtns(5).Enabled = False    'gathers
                    WaistBtns(9).Enabled = False    'elastic gathers
                    WaistBtns(8).Enabled = False    'side button
                    WaistBtns(11).Enabled = False    'corded elastic w/ties

                    ' Waistlines 5, 8, 9 and 11 are disabled for a flared sweep, and any of them
                    ' falls back to 1, Waistband.
                    Select Case udtStyle.LWaist

                        Case 5, 8, 9, 11    'gathers

                            udtStyle.LWaist = 1    'waistband
                            udtStyleText.LWaistline = "Waistband"
                            WaistBtns(udtStyle.LWaist).Checked = True

                    End Select

                    ' Box Pleats keeps both dart length combos, while other styles lose the dart
                    ' length and dart position combos.
                    If udtStyleText.LStyle = "Box Pleats" Then
                        cmbFLDartLength.Enabled = True    'hip depth
                        cmbBLDartLength.Enabled = True    'front dart length
                    Else
                        cmbFLDartLength.Enabled = False    'hip depth
                        cmbBLDartLength.Enabled = False    'back dart length
                        cmbFDartPosition.Enabled = False    'box pleat position
                        cmbBDartPosition.Enabled = False    'box pleat position
                    End If

                    Select Case udtStyleText.LStyle

                        Case "Gored"

                            cmbFlareDepth.Enabled = True    'flare depth
                            ' Flare depth is capped at three less than FinLength, and the combo
                            ' then shows the capped value times dUnits through CInt, which rounds
                            ' half to even. For example, FinLength 20 and FlareDepth 18 give 17,
                            ' shown as 17 when dUnits is 1. A depth within the cap leaves the
                            ' combo text unchanged.
                            If udtSetting.FlareDepth > udtSetting.FinLength - 3 Then
                                udtSetting.FlareDepth = udtSetting.FinLength - 3
                                cmbFlareDepth.Text = CInt(udtSetting.FlareDepth * udtGlobal.dUnits).ToString
                            End If

                            ' Gored sets the dart counts equal to NumGores, overriding the count
                            ' of 1 the disabling calls above may have set. The position combos
                            ' reopen afterwards.
                            Select Case udtStyle.NumGores    '2 darts front, 2 darts back

                                Case 1

                                    udtStyle.NumFWaistDarts = 1
                                    FWaistDartBtns(udtStyle.NumFWaistDarts).Checked = True

                                    udtStyle.NumBWaistDarts = 1
                                    BWaistDartBtns(udtStyle.NumBWaistDarts).Checked = True

                                Case 2

                                    udtStyle.NumFWaistDarts = 2
                                    FWaistDartBtns(udtStyle.NumFWaistDarts).Checked = True

                                    udtStyle.NumBWaistDarts = 2
                                    BWaistDartBtns(udtStyle.NumBWaistDarts).Checked = True

                            End Select
                            cmbFDartPosition.Enabled = True    'position
                            cmbBDartPosition.Enabled = True    'position

                        Case "Yoked"

                            ' Yoked forces a single gore. Flare depth stays adjustable only for a
                            ' gored yoke, checked by its caption.
                            udtStyle.NumGores = 1
                            GoreBtns(udtStyle.NumGores).Checked = True

                            If udtStyleText.LYoke = "Gored" Then
                                cmbFlareDepth.Enabled = True    'flare depth
                            Else
                                cmbFlareDepth.Enabled = False    'flare depth
                            End If

                        Case Else    'straight, gathered yokes without skirt flare

                            cmbFlareDepth.Enabled = True    'flare depth

                    End Select

                    ' Every flared sweep opens flare position and drops train style 1, converting
                    ' a current 1 to No Train.
                    cmbFlare.Enabled = True    'flare position
                    TrainStyleBtns(1).Enabled = False    'usu train
                    If udtStyle.TrainStyle = 1 Then    'usu train
                        udtStyle.TrainStyle = 0    'no train
                        udtStyleText.TrainStyle = "No Train"
                        TrainStyleBtns(udtStyle.TrainStyle).Checked = True
                    End If

            End Select    'hemline sweep

        Catch excep As Exception
            Dim strProcName As String = MethodBase.GetCurrentMethod.Name
            GeneralError(strProcName, excep)
        End Try

    End Sub

    '************************************************************************
    ' Name:     SetSkirtWaistlineOptions
    '
    ' Abstract: Disables appropriate form objects based on skirt style.
    '
    ' Code Vers.:   8.0.0
    ' Updated:      03/12/2024
    '************************************************************************

    Friend Sub SetSkirtWaistlineOptions()

        Try

            ' The drop combos and waistband start enabled on each call. The waistline cases below
            ' disable them again where a waistline fixes those values.
            cmbCfDrop.Enabled = True
            cmbCbDrop.Enabled = True
            cmbSsDrop.Enabled = True
            cmbWaistband.Enabled = True

            'enable/disable waistline buttons
            Select Case udtStyleText.LStyle

                ' These styles have an empty case, so their closure buttons are left as earlier
                ' routines set them. Only styles falling to Case Else get
                ' EnableLowerClosures(True).
                Case "Tiered", "Knife Pleats", "Slinky", "Flounced", "Sarong", "Paper Bag", "Asymmetrical", "Eight Panel",
                     "Swirl", "Chevron", "Side Button", "Princess with Inset Panel", "Inset Panel", "Crinoline", "Hoop Skirt", "Dirndl",
                     "Petticoat"

                Case "Circle", "Handkerchief"

                    ' Circle and Handkerchief allow no closure only with waistline 3. For any
                    ' other waistline, a closure of 0 becomes 4, Back Zipper.
                    Select Case udtStyle.LWaist

                        Case 3

                            LClosureBtns(0).Enabled = True    'no closure

                        Case Else

                            LClosureBtns(0).Enabled = False    'no closure
                            Select Case udtStyle.LClosure

                                Case 0

                                    udtStyle.LClosure = 4
                                    udtStyleText.LClosure = "Back Zipper"
                                    LClosureBtns(udtStyle.LClosure).Checked = True

                            End Select

                    End Select

                Case Else

                    EnableLowerClosures(True)

            End Select

            Select Case udtStyle.LWaist

                ' Waistlines 5 and 9 rule out train style 1 and turn a current 1 into No Train.
                ' Every other waistline reopens it.
                Case 5, 9
                    TrainStyleBtns(1).Enabled = False    'usu train
                    If udtStyle.TrainStyle = 1 Then    'usu train
                        udtStyle.TrainStyle = 0    'no train
                        udtStyleText.TrainStyle = "No Train"
                        TrainStyleBtns(udtStyle.TrainStyle).Checked = True
                    End If

                Case Else
                    TrainStyleBtns(1).Enabled = True

            End Select

            'set lower closure options based on waist options
            Select Case udtStyle.LWaist    'lower waistline

                ' Waistlines 1, 6 and 10 keep closure 22 but not 21. A 21 first becomes 0 and
                ' then, by the check at the end of this case, 4, Back Zipper. For example, a
                ' stored 21 with waistline 6 ends as 4.
                Case 1, 6, 10

                    LClosureBtns(22).Enabled = True
                    LClosureBtns(21).Enabled = False

                    Select Case udtStyle.LClosure    'low back zipper

                        Case 21

                            udtStyle.LClosure = 0
                            udtStyleText.LClosure = "No Closure"
                            LClosureBtns(udtStyle.LClosure).Checked = True

                    End Select

                    Select Case udtStyleText.LStyle

                        ' For these styles, darts are enabled unless the sweep is 2, flared. The
                        ' flared case leaves the dart controls as they are.
                        Case "Classic", "Pleated", "A-Line", "Inset Hem"

                            Select Case udtStyle.HemlineSweep    'hemline sweep

                                Case 2    'flared
                                    'do nothing
                                Case Else

                                    EnableSkirtFrontWaistDarts(True)
                                    EnableSkirtBackWaistDarts(True)

                            End Select

                    End Select

                    If udtStyle.LClosure = 0 Then    'no side zipper

                        udtStyle.LClosure = 4    'back lower zipper
                        udtStyleText.LClosure = "Back Zipper"
                        LClosureBtns(udtStyle.LClosure).Checked = True

                    End If

                Case 2

                    ' Waistline 2 removes the waistband combo and closures 9, 10 and 21. Any of
                    ' those becomes 0 and then 4 by the check below.
                    cmbWaistband.Enabled = False
                    LClosureBtns(9).Enabled = False    'n/a
                    LClosureBtns(10).Enabled = False    'n/a

                    LClosureBtns(21).Enabled = False    'Low back zipper
                    Select Case udtStyle.LClosure    'draw closure

                        Case 9, 10, 21

                            udtStyle.LClosure = 0
                            udtStyleText.LClosure = "No Closure"
                            LClosureBtns(udtStyle.LClosure).Checked = True

                    End Select

                    Select Case udtStyleText.LStyle

                        Case "Classic", "A-Line", "Inset Hem"

                            Select Case udtStyle.HemlineSweep    'hemline sweep

                                Case 2    'flared
                                    'do nothing
                                Case Else

                                    EnableSkirtFrontWaistDarts(True)
                                    EnableSkirtBackWaistDarts(True)

                            End Select

                    End Select

                    If udtStyle.LClosure = 0 Then    'no side zipper
                        udtStyle.LClosure = 4    'back lower zipper
                        udtStyleText.LClosure = "Back Zipper"
                        LClosureBtns(udtStyle.LClosure).Checked = True
                    End If

                Case 3

                    ' For the elastic waistline, unless the style is Pull On or the sweep is
                    ' flared, the front and back drops are locked to the side drop. With SsDrop 2,
                    ' both CfDrop and CbDrop become 2 and the combos are refreshed.
                    If (udtStyleText.LStyle <> "Pull On") And (udtStyle.HemlineSweep <> 2) Then
                        cmbCfDrop.Enabled = False
                        cmbCbDrop.Enabled = False
                        udtSetting.CfDrop = udtSetting.SsDrop
                        udtSetting.CbDrop = udtSetting.SsDrop
                        ResetWaistDropCombos(udtSetting.CfDrop, udtSetting.CbDrop, udtSetting.SsDrop)

                    End If

                    ' Waistline 3 disables both dart groups, calls EnableLowerClosures(False) and
                    ' sets the closure to 0, which the closing block leaves in place.
                    EnableSkirtFrontWaistDarts(False)
                    EnableSkirtBackWaistDarts(False)

                    EnableLowerClosures(False)

                    udtStyle.LClosure = 0 'no closure
                    udtStyleText.LClosure = "No Closure"
                    LClosureBtns(udtStyle.LClosure).Checked = True

                Case 7    'drawstring
                    ' Waistline 7 removes closure 2 and moves it to 0; the closing block later
                    ' turns that 0 into 4. Front darts are disabled, and back darts are enabled
                    ' unless the sweep is flared or the style is Gored.
                    LClosureBtns(2).Enabled = False    'side placket
                    Select Case udtStyle.LClosure    'draw closure

                        Case 2

                            udtStyle.LClosure = 0
                            udtStyleText.LClosure = "No Closure"
                            LClosureBtns(udtStyle.LClosure).Checked = True

                    End Select

                    EnableSkirtFrontWaistDarts(False)    'hip dart position
                    If (udtStyle.HemlineSweep <> 2) And (udtStyleText.LStyle <> "Gored") Then
                        EnableSkirtBackWaistDarts(True)    'back hip dart position
                    End If    'flared

                Case 4    'zipper

                    ' Waistline 4 swaps a back zipper for the front zipper, 3. Only the back darts
                    ' are disabled outright.
                    If (udtStyle.LClosure = 4) Then    'back zipper
                        udtStyle.LClosure = 3    'front lower zipper
                        udtStyleText.LClosure = "Front Zipper"
                        LClosureBtns(udtStyle.LClosure).Checked = True
                    End If

                    If (udtStyle.HemlineSweep <> 2) And (udtStyleText.LStyle <> "Gored") Then
                        EnableSkirtFrontWaistDarts(True)
                    End If    'flared
                    EnableSkirtBackWaistDarts(False)

                Case 5

                    ' Waistline 5 disables the darts, the waistband and closure 2, sets one front
                    ' and one back dart, and keeps the dart length combos. It also removes sweep 2
                    ' and turns a flared sweep into 1, Straight.
                    EnableSkirtFrontWaistDarts(False)
                    EnableSkirtBackWaistDarts(False)

                    cmbWaistband.Enabled = False
                    LClosureBtns(2).Enabled = False    'side placket
                    Select Case udtStyle.LClosure    'draw closure

                        Case 2

                            udtStyle.LClosure = 4
                            udtStyleText.LClosure = "Back Zipper"
                            LClosureBtns(udtStyle.LClosure).Checked = True

                    End Select

                    udtStyle.NumFWaistDarts = 1
                    FWaistDartBtns(udtStyle.NumFWaistDarts).Checked = True

                    udtStyle.NumBWaistDarts = 1
                    BWaistDartBtns(udtStyle.NumBWaistDarts).Checked = True

                    cmbFLDartLength.Enabled = True    'hip depth
                    cmbBLDartLength.Enabled = True    'back dart length

                    HemSweepBtns(2).Enabled = False    'flared
                    If udtStyle.HemlineSweep = 2 Then    'flared
                        udtStyle.HemlineSweep = 1
                        udtStyleText.HemlineSweep = "Straight"
                        HemSweepBtns(udtStyle.HemlineSweep).Checked = True
                    End If

                Case 8    'princess (without inset panel)

                    ' Waistline 8 removes closures 0 and 2 and moves 0, 1 or 2 to 4, and the dart
                    ' counts become 1 and 1. For Classic or Inset Hem with a non-flared sweep, the
                    ' dart groups are disabled while the dart length combos remain.
                    LClosureBtns(0).Enabled = False    'no closure
                    LClosureBtns(2).Enabled = False    'side placket
                    Select Case udtStyle.LClosure

                        Case 0, 1, 2

                            udtStyle.LClosure = 4
                            udtStyleText.LClosure = "Back Zipper"
                            LClosureBtns(udtStyle.LClosure).Checked = True

                    End Select

                    udtStyle.NumFWaistDarts = 1
                    FWaistDartBtns(udtStyle.NumFWaistDarts).Checked = True

                    udtStyle.NumBWaistDarts = 1
                    BWaistDartBtns(udtStyle.NumBWaistDarts).Checked = True

                    Select Case udtStyleText.LStyle

                        Case "Classic", "Inset Hem"
                            Select Case udtStyle.HemlineSweep    'hemline sweep

                                Case 2    'flared
                                    ' do nothing

                                Case Else
                                    EnableSkirtFrontWaistDarts(False)
                                    EnableSkirtBackWaistDarts(False)
                                    cmbFLDartLength.Enabled = True    'hip depth
                                    cmbBLDartLength.Enabled = True    'back waist length

                            End Select

                    End Select

                    If udtStyle.LClosure = 0 Then
                        'no side zipper

                        udtStyle.LClosure = 4    'back zipper
                        udtStyleText.LClosure = "Back Zipper"
                        LClosureBtns(udtStyle.LClosure).Checked = True

                    End If

                Case 9    '3-in-1 move

                    ' Waistline 9 opens the lower yoke depth combo. When this runs inside
                    ' ResetSkirtStyles, EnableInitialSkirtStyleSettings decides that combo again
                    ' afterwards.
                    cmbLYokeDepth.Enabled = True
                    cmbWaistband.Enabled = False
                    LClosureBtns(1).Enabled = False    'n/a
                    LClosureBtns(2).Enabled = False    'n/a
                    Select Case udtStyle.LClosure

                        Case 1, 2

                            udtStyle.LClosure = 4    'back zipper
                            udtStyleText.LClosure = "Back Zipper"
                            LClosureBtns(udtStyle.LClosure).Checked = True

                    End Select

                    udtStyle.NumFWaistDarts = 1
                    FWaistDartBtns(udtStyle.NumFWaistDarts).Checked = True

                    udtStyle.NumBWaistDarts = 1
                    BWaistDartBtns(udtStyle.NumBWaistDarts).Checked = True

                    Select Case udtStyleText.LStyle

                        Case "Classic", "Inset Hem"
                            Select Case udtStyle.HemlineSweep    'hemline sweep

                                Case 2    'flared
                                    ' do nothing

                                Case Else
                                    EnableSkirtFrontWaistDarts(False)
                                    EnableSkirtBackWaistDarts(False)
                                    cmbFLDartLength.Enabled = True    'hip depth
                                    cmbBLDartLength.Enabled = True    'back waist length

                            End Select

                    End Select

                Case 11

                    ' Waistline 11 removes closures 0, 1 and 2, moves any of them to 4, and
                    ' enables darts for every style except A-Line.
                    LClosureBtns(0).Enabled = False    'no closure
                    LClosureBtns(1).Enabled = False    'n/a
                    LClosureBtns(2).Enabled = False    'n/a

                    Select Case udtStyle.LClosure

                        Case 0, 1, 2

                            udtStyle.LClosure = 4
                            udtStyleText.LClosure = "Back Zipper"
                            LClosureBtns(udtStyle.LClosure).Checked = True

                    End Select

                    If udtStyleText.LStyle <> "A-Line" Then
                        EnableSkirtFrontWaistDarts(True)
                        EnableSkirtBackWaistDarts(True)
                    End If

                    cmbFLDartLength.Enabled = True    'hip depth
                    cmbBLDartLength.Enabled = True    'back waist length

                    ' Only the front drop stays editable, and the back and side drops are copied
                    ' from it, so CfDrop 1.5 makes all three 1.5.
                    cmbCfDrop.Enabled = True
                    cmbCbDrop.Enabled = False
                    cmbSsDrop.Enabled = False

                    udtSetting.CbDrop = udtSetting.CfDrop
                    udtSetting.SsDrop = udtSetting.CfDrop
                    ResetWaistDropCombos(udtSetting.CfDrop, udtSetting.CbDrop, udtSetting.SsDrop)

                Case 13

                    ' Waistline 13 turns the low zippers 21 and 22 into 0 and disables both. The
                    ' closing block then calls EnableLowerClosures(False) for this waistline.
                    Select Case udtStyle.LClosure

                        Case 21, 22    'low back zipper, low center zipper
                            udtStyle.LClosure = 0    'no closure
                            udtStyleText.LClosure = "No Closure"
                            LClosureBtns(udtStyle.LClosure).Checked = True

                    End Select

                    LClosureBtns(21).Enabled = False    'Low back zipper
                    LClosureBtns(22).Enabled = False    'Low center zipper

            End Select

            ' Waist fit follows the waistline alone. Waistline 3 gives 2, Unfitted, and also
            ' clears and disables the front and back box pleats; every other waistline gives 1,
            ' Fitted.
            If udtStyle.LWaist = 3 Then    'elastic waistband

                udtStyle.WaistFit = 2    'unfitted
                udtStyleText.WaistFit = "Unfitted"
                chkCfBoxPleat.Enabled = False
                chkCfBoxPleat.Checked = False
                udtStyle.CFBoxPleat = False
                chkCbBoxPleat.Enabled = False
                chkCbBoxPleat.Checked = False
                udtStyle.CbBoxPleat = False

            Else

                udtStyle.WaistFit = 1    'fitted
                udtStyleText.WaistFit = "Fitted"

            End If

            Select Case udtStyle.LWaist

                ' Waistlines 3, 12 and 13 end with EnableLowerClosures(False) and the closure
                ' number left from the cases above. All others rerun EnableSkirtClosuresByStyle,
                ' then remove the no-closure option and move a 0 to 4.
                Case 3, 12, 13
                    EnableLowerClosures(False)

                Case Else

                    ' This applies the style's closure rules after the waistline rules, so where
                    ' both set the closure, the style rule decides.
                    EnableSkirtClosuresByStyle()

                    LClosureBtns(0).Enabled = False    'no closure

                    If udtStyle.LClosure = 0 Then
                        udtStyle.LClosure = 4    'back lower zip
                    End If

            End Select

            ' The checked button and the caption are synchronised from the final closure number.
            ' The caption therefore equals that button's Text even where a case above wrote a
            ' different caption.
            LClosureBtns(udtStyle.LClosure).Checked = True
            udtStyleText.LClosure = LClosureBtns(udtStyle.LClosure).Text

        Catch excep As Exception
            Dim strProcName As String = MethodBase.GetCurrentMethod.Name
            GeneralError(strProcName, excep)
        End Try

    End Sub

    '************************************************************************
    ' Name:     SetSkirtNumFWaistDarts
    '
    ' Purpose: Select by default 0 waist darts when the style has no hip darts.
    '
    ' Code Vers.:   8.0.0
    ' Updated:      02/22/2018
    '************************************************************************

    Friend Sub SetSkirtNumFWaistDarts()

        ' Acts only for an unfitted waist. With no front torso darts the count drops to 0,
        ' otherwise the current count is kept, and either way the button at that count is checked,
        ' so FWaistDartBtns needs an element at index 0. A fitted waist changes nothing.
        If udtStyle.WaistFit = 2 Then    'unfitted - no waist darts

            If udtStyle.NumFTorsoDarts = 0 Then    'front
                udtStyle.NumFWaistDarts = 0
            End If

            FWaistDartBtns(udtStyle.NumFWaistDarts).Checked = True

        End If

    End Sub

    '************************************************************************
    ' Name:     SetSkirtNumBWaistDarts
    '
    ' Purpose: Select by default 0 waist darts when the style has no hip darts.
    '
    ' Code Vers.:   8.0.0
    ' Updated:      02/22/2018
    '************************************************************************

    Friend Sub SetSkirtNumBWaistDarts()

        ' This is the back-side twin of SetSkirtNumFWaistDarts, keyed on NumBTorsoDarts. For
        ' example, an unfitted waist with 0 back torso darts and 2 back waist darts ends with 0
        ' waist darts and button 0 checked.
        If udtStyle.WaistFit = 2 Then    'unfitted - no waist darts

            If udtStyle.NumBTorsoDarts = 0 Then    'back
                udtStyle.NumBWaistDarts = 0
            End If

            BWaistDartBtns(udtStyle.NumBWaistDarts).Checked = True

        End If

    End Sub

    '************************************************************************
    ' Name:     EnableSkirtFrontWaistDarts
    '
    ' Purpose: Disables buttons, labels and boxes for front waist dart options.
    '
    ' Code Vers.:   8.0.0
    ' Updated:      02/20/2018
    '************************************************************************

    Friend Sub EnableSkirtFrontWaistDarts(ByVal bEnabled As Boolean)

        ' Each control is tested with IsNot Nothing before use, so the method can run before those
        ' controls are assigned without raising an exception for them.
        Try
            If FWaistDartBtns(1) IsNot Nothing Then FWaistDartBtns(1).Enabled = bEnabled    'full
            If FWaistDartBtns(2) IsNot Nothing Then FWaistDartBtns(2).Enabled = bEnabled    'pinch
            If FWaistDartBtns(3) IsNot Nothing Then FWaistDartBtns(3).Enabled = bEnabled    'box pleats
            If cmbFLDartLength IsNot Nothing Then cmbFLDartLength.Enabled = bEnabled    'waist-to-hip
            If cmbFDartPosition IsNot Nothing Then cmbFDartPosition.Enabled = bEnabled    'waist dart position

            ' Besides enabling, this helper sets the dart counts for both front and back. A
            ' two-gore Gored style always gets 2 and 2, whatever bEnabled is. Other styles are
            ' reset to 1 and 1 only when disabling outside a load; enabling leaves the counts
            ' alone.
            Select Case udtStyleText.LStyle

                Case "Gored"

                    If udtStyle.NumGores = 2 Then

                        udtStyle.NumFWaistDarts = 2
                        FWaistDartBtns(udtStyle.NumFWaistDarts).Checked = True

                        udtStyle.NumBWaistDarts = 2
                        BWaistDartBtns(udtStyle.NumBWaistDarts).Checked = True

                    End If

                Case Else

                    If (Not bEnabled) And (Not gbLoadStyle) Then

                        udtStyle.NumFWaistDarts = 1
                        FWaistDartBtns(udtStyle.NumFWaistDarts).Checked = True

                        udtStyle.NumBWaistDarts = 1
                        BWaistDartBtns(udtStyle.NumBWaistDarts).Checked = True

                    End If

            End Select

        Catch excep As Exception
            Dim strProcName As String = MethodBase.GetCurrentMethod.Name
            ' Errors here are reported through GeneralErrorNoDialog instead of GeneralError.
            GeneralErrorNoDialog(strProcName, excep)
        End Try

    End Sub

    '************************************************************************
    ' Name:     EnableSkirtBackWaistDarts
    '
    ' Purpose: Disables buttons, labels and boxes for back waist dart options.
    '
    ' Code Vers.:   8.0.0
    ' Updated:      02/20/2018
    '************************************************************************

    Friend Sub EnableSkirtBackWaistDarts(ByVal bEnabled As Boolean)

        Try

            ' Unlike the front helper, this one only toggles the back controls and never changes
            ' dart counts. Callers that need the counts reset rely on the front call.
            If BWaistDartBtns(1) IsNot Nothing Then BWaistDartBtns(1).Enabled = bEnabled    'full
            If BWaistDartBtns(2) IsNot Nothing Then BWaistDartBtns(2).Enabled = bEnabled    'pinch
            If BWaistDartBtns(3) IsNot Nothing Then BWaistDartBtns(3).Enabled = bEnabled    'box pleats
            If cmbBLDartLength IsNot Nothing Then cmbBLDartLength.Enabled = bEnabled    'waist-to-hip
            If cmbBDartPosition IsNot Nothing Then cmbBDartPosition.Enabled = bEnabled    'waist dart position

        Catch excep As Exception
            Dim strProcName As String = MethodBase.GetCurrentMethod.Name
            GeneralErrorNoDialog(strProcName, excep)
        End Try

    End Sub

    '************************************************************************
    ' Name:     EnableSkirtPleatsByStyle
    '
    ' Purpose: Disables check boxes for pleats.
    '
    ' Code Vers.:   8.0.0
    ' Updated:      02/20/2018
    '************************************************************************

    Friend Sub EnableSkirtPleatsByStyle()

        Try

            ' Outside a load, all five pleat check boxes are disabled and unchecked and their
            ' udtStyle flags cleared, so each call starts from no pleats. During a load the checks
            ' are kept and only the enabling below applies. chkSfBoxPleat is paired with
            ' udtStyle.SsBoxPleat.
            If Not gbLoadStyle Then
                chkCfBoxPleat.Enabled = False    'box pleats
                chkCfBoxPleat.Checked = False
                udtStyle.CFBoxPleat = False
                chkCbBoxPleat.Enabled = False    'box pleats
                chkCbBoxPleat.Checked = False
                udtStyle.CbBoxPleat = False
                chkFKickPleat.Enabled = False    'kick pleats
                chkFKickPleat.Checked = False
                udtStyle.FKickPleat = False
                chkBKickPleat.Enabled = False    'kick pleats
                chkBKickPleat.Checked = False
                udtStyle.BKickPleat = False
                chkSfBoxPleat.Enabled = False    'skirt front box pleat
                chkSfBoxPleat.Checked = False
                udtStyle.SsBoxPleat = False
            End If

            ' Pleat options exist only for hem shape 1. Any other hem shape leaves the boxes as
            ' the reset above left them.
            If udtStyle.HemShape = 1 Then

                ' The closure number picks which pleats fit. Closures 1, 2, 8 and 14 allow a back
                ' box pleat; 3, 9 and 10 add a front kick pleat; 4 gives a front box pleat with a
                ' back kick pleat; 0 or 5 allow both box pleats. The hem box pleat also needs
                ' sweep 1, so closure 4 with Classic and sweep 1 enables front box, back kick and
                ' hem box pleats.
                Select Case udtStyle.LClosure

                    Case 1, 2, 8, 14    'front button, full button placket, open pleats, and skirt with trousers lower body

                        Select Case udtStyleText.LStyle

                            Case "Yoked"

                                ' For Yoked, the yoke caption must be Straight or Gored; other
                                ' yokes get no pleats.
                                Select Case udtStyleText.LYoke

                                    Case "Straight", "Gored"

                                        chkCbBoxPleat.Enabled = True
                                        If udtStyle.HemlineSweep = 1 Then    'hem pleats only available with a straight hem
                                            chkSfBoxPleat.Enabled = True
                                        End If

                                End Select

                            Case "Classic", "Gored", "Jeans", "Pull On", "Hip Hugger"

                                ' In this closure group, a train style of 1 also blocks the back
                                ' box pleat for these styles.
                                If udtStyle.TrainStyle <> 1 Then    'usu train
                                    chkCbBoxPleat.Enabled = True
                                End If
                                If udtStyle.HemlineSweep = 1 Then    'hem pleats only available with a straight hem
                                    chkSfBoxPleat.Enabled = True
                                End If

                            Case "Gathered", "A-Line", "Trouser Pleats"

                                chkCbBoxPleat.Enabled = True

                        End Select

                    Case 3, 9, 10    'back lower zipper, side zipper, pleats at sideseam

                        Select Case udtStyleText.LStyle

                            Case "Yoked"

                                Select Case udtStyleText.LYoke

                                    Case "Straight", "Gored"

                                        chkCbBoxPleat.Enabled = True
                                        chkFKickPleat.Enabled = True
                                        If udtStyle.HemlineSweep = 1 Then    'hem pleats only available with a straight hem
                                            chkSfBoxPleat.Enabled = True
                                        End If

                                End Select

                            Case "Classic", "Gored", "Jeans", "Pull On", "Hip Hugger"

                                chkCbBoxPleat.Enabled = True
                                chkFKickPleat.Enabled = True
                                If udtStyle.HemlineSweep = 1 Then    'hem pleats only available with a straight hem
                                    chkSfBoxPleat.Enabled = True
                                End If

                            Case "Gathered", "A-Line", "Trouser Pleats"

                                chkCbBoxPleat.Enabled = True
                                chkFKickPleat.Enabled = True

                        End Select

                    Case 4

                        Select Case udtStyleText.LStyle

                            Case "Yoked"

                                Select Case udtStyleText.LYoke

                                    Case "Straight", "Gored"

                                        chkCfBoxPleat.Enabled = True
                                        chkBKickPleat.Enabled = True
                                        If udtStyle.HemlineSweep = 1 Then    'hem pleats only available with a straight hem
                                            chkSfBoxPleat.Enabled = True
                                        End If

                                End Select

                            Case "Classic", "Gored", "Jeans", "Pull On", "Hip Hugger"

                                chkCfBoxPleat.Enabled = True    '1 front pleat for classic (+1 inch) & pull on(+1/4")
                                chkBKickPleat.Enabled = True
                                If udtStyle.HemlineSweep = 1 Then    'hem pleats only available with a straight hem
                                    chkSfBoxPleat.Enabled = True
                                End If

                            Case "Gathered", "A-Line", "Trouser Pleats"

                                chkCfBoxPleat.Enabled = True    '1 front pleat for classic (+1 inch) & pull on(+1/4")
                                chkBKickPleat.Enabled = True

                            Case "Asymmetrical", "Princess with Inset Panel", "Inset Panel"

                                chkBKickPleat.Enabled = True

                        End Select

                    Case 0, 5    'no closure and side closure

                        Select Case udtStyleText.LStyle

                            Case "Classic", "Gored", "Jeans", "Pull On", "Hip Hugger", "Yoked"

                                chkCfBoxPleat.Enabled = True
                                chkCbBoxPleat.Enabled = True
                                If udtStyle.HemlineSweep = 1 Then    'hem pleats only available with a straight hem
                                    chkSfBoxPleat.Enabled = True
                                End If

                            Case "Gathered", "A-Line", "Trouser Pleats"

                                chkCfBoxPleat.Enabled = True    '1 front pleat for classic (+1 inch) & pull on(+1/4")
                                chkCbBoxPleat.Enabled = True

                        End Select
                End Select

                ' An elastic waistline disables both box pleats again, whatever the closure
                ' allowed above.
                If udtStyle.LWaist = 3 Then    'elastic waistband
                    chkCfBoxPleat.Enabled = False
                    chkCbBoxPleat.Enabled = False
                End If

                ' Train style 1 removes and clears the hem box pleat, even during a load.
                If udtStyle.TrainStyle = 1 Then    'usu-train
                    chkSfBoxPleat.Enabled = False
                    chkSfBoxPleat.Checked = False
                    udtStyle.SsBoxPleat = False
                End If

            End If

        Catch excep As Exception
            Dim strProcName As String = MethodBase.GetCurrentMethod.Name
            GeneralError(strProcName, excep)
        End Try

    End Sub

End Module
